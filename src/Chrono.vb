' A stopwatch form. The first Start click creates two Time objects and starts MainTimer, and each
' tick shows totalTm in TimeLabel. Later Start clicks alternate between pause and resume, and each
' pause span measured by stopTm is taken out of totalTm. Laps are added to ListBoxTimes. Reset and
' Delete push the entries they remove onto ListBoxRemoved, which works as an undo stack split by
' "#" or "&" markers, and Undo pops the newest group back. Menu text comes from TextData, and the
' chosen language is kept in My.Settings.
Imports System.IO
Imports System.String
Imports System.Drawing
Imports System.Windows.Forms
Public Class Chrono


    'Global vriables
    Public totalTm As Time 'Total time
    Public stopTm As Time 'Time during pause
    ''' <summary>
    ''' totalTm and stopTm stay Nothing until the first Start click, so the handlers that use them
    ''' return early while this is True.
    ''' </summary>
    Public firstStart As Boolean 'true only during first start 
    Public stopOn As Boolean 'paused
    Public textData As TextData

    Private Sub Chrono_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        firstStart = True
        ' The saved setting seeds TextData, and SetLanguage then applies whatever TextData reports
        ' as its default.
        textData = New TextData(GetDefaultLanguage())
        SetLanguage(textData.DefaultLanguage)
    End Sub

    Private Sub SetLanguage(ByVal language As String)

        textData.SetLanguage(language)

        ' Only "fr" checks French; any other value, including an unknown one, checks English.
        If language = "fr" Then
            EnglishToolStripMenuItem.Checked = False
            FrenchToolStripMenuItem.Checked = True
        Else
            EnglishToolStripMenuItem.Checked = True
            FrenchToolStripMenuItem.Checked = False
        End If

        FileToolStripMenuItem.Text = textData.File
        SaveAsToolStripMenuItem.Text = textData.SaveAs
        CloseToolStripMenuItem.Text = textData.Close
        EditToolStripMenuItem.Text = textData.Edit
        CopyToolStripMenuItem.Text = textData.Copy
        CutToolStripMenuItem.Text = textData.Cut
        DeleteToolStripMenuItem.Text = textData.Delete
        UndoToolStripMenuItem.Text = textData.Undo
        LanguageToolStripMenuItem.Text = textData.Language
        EnglishToolStripMenuItem.Text = textData.English
        FrenchToolStripMenuItem.Text = textData.French
        HelpToolStripMenuItem.Text = textData.Help
        AboutToolStripMenuItem.Text = textData.About

        Me.Refresh()
    End Sub

    Private Sub SaveDefaultLanguage()

        ' This persists textData.DefaultLanguage rather than a parameter, so SetLanguage must run
        ' first, as both language menu handlers do.
        My.Settings.Language = textData.DefaultLanguage
        My.Settings.Save()

        ' The confirmation text is fixed here rather than taken from TextData, and a language
        ' other than "en" or "fr" leaves the status bar unchanged.
        If textData.DefaultLanguage = "en" Then
            ToolStripStatusLabel1.Text = "Default language : English saved"
        ElseIf textData.DefaultLanguage = "fr" Then
            ToolStripStatusLabel1.Text = "Langue par défaut : français enregistrée"
        End If
    End Sub

    Private Function GetDefaultLanguage() As String

        Return My.Settings.Language

    End Function

    Private Sub StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click
        ' Every branch below sets a new image; the one it replaces is disposed at the end.
        Dim oldImage As Image = StartButton.Image

        ' Three states: the first click creates the timers and starts running, a click while
        ' running pauses, and a click while paused resumes.
        If (firstStart) Then
            totalTm = New Time()
            stopTm = New Time()
            firstStart = False

            StartButton.Image = Image.FromFile("./img/stop.png")
            stopOn = False
            ToolStripStatusLabel1.Text = textData.StatusStripRunnig
            SaveAsToolStripMenuItem.Enabled = True
            CopyToolStripMenuItem.Enabled = True
        Else
            If (Not stopOn) Then
                ' The pause begins here and is closed on the next click, so stopTm spans exactly
                ' one pause at a time.
                stopTm.set_start_dt()
                StartButton.Image = Image.FromFile("./img/start.png")
                ToolStripStatusLabel1.Text = textData.StatusStripPaused
                stopOn = True
            Else
                ' On resume the pause span is subtracted from totalTm, so the time spent paused is
                ' not counted in the display.
                stopTm.set_end_dt()
                'Remove elapsed time
                totalTm.set_remove_duration_ms(stopTm.duration)

                StartButton.Image = Image.FromFile("./img/stop.png")
                ToolStripStatusLabel1.Text = textData.StatusStripRunnig
                stopOn = False
            End If
        End If

        oldImage.Dispose()

        ' The timer stops ticking only while paused; after the first start stopOn is False, so it
        ' runs.
        MainTimer.Enabled = Not stopOn
    End Sub

    Private Sub ResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        If (firstStart) Then
            Return
        End If

        If Not (UndoToolStripMenuItem.Enabled) Then
            UndoToolStripMenuItem.Enabled = True
        End If

        totalTm.reset()
        stopTm.reset()

        ' "#" marks a reset group for Undo. Laps are pushed from last to first, each as its index
        ' followed by its text. For example, laps "00:00:05" and "00:00:09" push "#", "100:00:09",
        ' "000:00:05". Undo pops from the end, so index 0 is restored before index 1 and each
        ' Insert position is valid.
        ListBoxRemoved.Items.Add("#")
        For s = ListBoxTimes.Items.Count - 1 To 0 Step -1
            ListBoxRemoved.Items.Add(CStr(s) & ListBoxTimes.Items(s))
        Next

        ListBoxTimes.Items.Clear()

        ' The display is refreshed at once, and if the clock is running, the next tick keeps
        ' counting from the reset value.
        TimeLabel.Text = totalTm.time_to_str()
        ToolStripStatusLabel1.Text = textData.StatusStripReseted

    End Sub

    Private Sub GetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GetButton.Click
      
        If Not (firstStart) Then
            ListBoxTimes.Items.Add(totalTm.time_to_str())
            If Not (DeleteToolStripMenuItem.Enabled) Then
                DeleteToolStripMenuItem.Enabled = True
                CutToolStripMenuItem.Enabled = True
            End If
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Display(textData.AboutTxt)
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        End
    End Sub

    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click
        If (firstStart) Then
            Return
        End If

        Dim str As String = ""

        Dim index As Integer = 0
        Dim value As Char


        If SaveFileDialog.ShowDialog() = DialogResult.OK Then
            Dim fs As New FileStream(SaveFileDialog.FileName, FileMode.Create)

            If fs.CanWrite = True Then
                ' With no laps the current display is saved; otherwise each lap is written on its
                ' own CRLF-terminated line.
                If ListBoxTimes.Items.Count = 0 Then
                    str = TimeLabel.Text
                Else
                    For i As Integer = 0 To ListBoxTimes.Items.Count - 1 Step 1
                        str = str & CStr(ListBoxTimes.Items(i)) & vbCrLf
                    Next
                End If

                ' The array has room for str.Length + 2 bytes, but only the first index bytes are
                ' written, one byte per character from Asc.
                Dim output(str.Length + 1) As Byte

                For Each value In str.ToCharArray
                    output(index) = Asc(value)
                    index = index + 1
                Next

                fs.Position = 0
                fs.Write(output, 0, index)
            Else
                MsgBox(textData.MsgBoxSaveError2, vbOKOnly Or vbCritical, "Simple Chrono")
            End If
            ' The stream is disposed on both branches.
            fs.Dispose()
            ToolStripStatusLabel1.Text = textData.StatusStripSaved
        End If

    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        CopyButton.PerformClick()
    End Sub

    Private Sub CopyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyButton.Click
        Dim str As String = ""

        Clipboard.Clear()

        ' With no laps the display is copied. With a selected lap only that lap is copied and the
        ' selection is cleared. Otherwise every lap is copied, one per line.
        If ListBoxTimes.Items.Count = 0 Then
            str = TimeLabel.Text
        ElseIf ListBoxTimes.SelectedIndex <> -1 Then
            str = ListBoxTimes.Items(ListBoxTimes.SelectedIndex)
            ListBoxTimes.SelectedIndex = -1
        Else
            For i As Integer = 0 To ListBoxTimes.Items.Count - 1 Step 1
                str = str & CStr(ListBoxTimes.Items(i)) & vbCrLf
            Next
        End If

        Clipboard.SetText(str)
        ToolStripStatusLabel1.Text = textData.StatusStripCopied
    End Sub

    Private Sub MainTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainTimer.Tick
        ' Moving totalTm's end time on each tick makes the shown elapsed time grow.
        totalTm.set_end_dt()
        TimeLabel.Text = totalTm.time_to_str()
    End Sub

    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        SetLanguage("en")
        SaveDefaultLanguage()
    End Sub


    Private Sub FrenchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrenchToolStripMenuItem.Click
        SetLanguage("fr")
        SaveDefaultLanguage()
    End Sub

    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click

        If (firstStart) Then
            Return
        End If

        If ListBoxTimes.Items.Count = 0 Then
            Return
        End If

        If Not (UndoToolStripMenuItem.Enabled) Then
            UndoToolStripMenuItem.Enabled = True
        End If

        Dim itemNumber As Integer

        ' With nothing selected the newest lap is deleted.
        If ListBoxTimes.SelectedIndex < 0 Then
            itemNumber = ListBoxTimes.Items.Count - 1
        Else
            itemNumber = ListBoxTimes.SelectedIndex

        End If
        ' "&" marks a single deletion. For example, deleting index 2 holding "00:01:10" pushes "&"
        ' then "200:01:10".
        ListBoxRemoved.Items.Add("&")
        ListBoxRemoved.Items.Add(CStr(itemNumber) & ListBoxTimes.Items(itemNumber))
        ListBoxTimes.Items.RemoveAt(itemNumber)
      
    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        If ListBoxRemoved.Items.Count = 0 Then
            Return
        End If

        ' index walks down through the newest group, while i only looks ahead to find which marker
        ' closes it.
        Dim index As Integer = ListBoxRemoved.Items.Count - 1
        Dim i As Integer = index
        Dim value As String
        Dim itemNumber As Integer

        While Not (ListBoxRemoved.Items(i) = "&" OrElse ListBoxRemoved.Items(i) = "#")
            i = i - 1
        End While

        ' Undoing a reset restores the list as it was before the reset, so laps recorded since
        ' then are dropped first.
        If ListBoxRemoved.Items(i) = "#" Then
            ListBoxTimes.Items.Clear()
        End If

        While Not (ListBoxRemoved.Items(index) = "&" OrElse ListBoxRemoved.Items(index) = "#")
            ' Each entry ends with an 8-character time and starts with its index, so this
            ' round-trip relies on the stored times being 8 characters long. "1200:00:05" gives
            ' "00:00:05" at index 12.
            value = Microsoft.VisualBasic.Right(ListBoxRemoved.Items(index), 8)
            itemNumber = Microsoft.VisualBasic.Left(ListBoxRemoved.Items(index), Len(ListBoxRemoved.Items(index)) - 8)
            ListBoxTimes.Items.Insert(itemNumber, value)

            ListBoxRemoved.Items.RemoveAt(index)
            index = index - 1

        End While

        ' Removing the marker lets the next Undo reach the group below it.
        ListBoxRemoved.Items.RemoveAt(index) 'remove "&" or "#"
        ToolStripStatusLabel1.Text = textData.StatusStripUndone


    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        DeleteButton.PerformClick()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click

        ' Copy clears the selection, so the lap it copied is selected again for Delete.
        Dim itemNumber As Integer = ListBoxTimes.SelectedIndex
        CopyButton.PerformClick()
        ListBoxTimes.SelectedIndex = itemNumber
        ' If nothing was selected, itemNumber is -1, so Copy copies every lap and Delete removes
        ' the newest one.
        DeleteButton.PerformClick()
    End Sub
End Class
