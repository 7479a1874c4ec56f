Public Class AboutBox1

    ' Shows the box with the text given, until OK closes it.
    Public Sub Display(ByVal text As String)
        AboutLabel.Text = text
        ShowDialog()
    End Sub
End Class
