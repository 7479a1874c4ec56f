' Drives the Chrono form as a user does: a shown form, its buttons and menus clicked.
Public Class ChronoTests

    ''' <summary>
    ''' Showing the form raises its Load event, so each test starts from a loaded form; the caller
    ''' owns it and disposes it with Using.
    ''' </summary>
    Private Shared Function Show() As Chrono
        Dim f As New Chrono()
        f.Show()
        Return f
    End Function

    ' A running chrono holding three laps, taken apart from each other.
    Private Shared Function WithLaps() As Chrono
        ' The laps are taken while the chrono is running and 50 ms apart, about 5 hundredths, so
        ' the three lap texts differ and A, B and C can be told apart by value.
        Dim f As Chrono = Show()
        f.StartButton.PerformClick()
        For lap = 1 To 3
            Wait(50)
            f.GetButton.PerformClick()
        Next
        Return f
    End Function

    ''' <summary>
    ''' Pumps the message loop while waiting so the form's timer ticks and its labels update; a
    ''' plain Sleep would block the UI thread and the shown time would not move.
    ''' </summary>
    Private Shared Sub Wait(ByVal ms As Integer)
        Dim until As DateTime = DateTime.Now.AddMilliseconds(ms)
        While DateTime.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        End While
    End Sub

    ' Hundredths of a second in a "mm:ss:cc" display.
    Private Shared Function Hundredths(ByVal text As String) As Integer
        ' For example, "01:23:45" gives (1 * 60 + 23) * 100 + 45 = 8345.
        Dim parts As String() = text.Split(":"c)
        Return (CInt(parts(0)) * 60 + CInt(parts(1))) * 100 + CInt(parts(2))
    End Function

    ' Runs answer on the modal box that the click opens (the last open form), once it shows.
    Private Shared Sub ClickAndAnswer(ByVal click As Action, ByVal answer As Action(Of Form))
        ' ShowDialog blocks the click until the box closes, so the answer has to run from a timer
        ' tick inside the modal loop; 300 ms leaves time for the box to show.
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick, Sub()
                                   ' Stopping first makes the answer run only once, even if the
                                   ' box stays open longer than one interval.
                                   timer.Stop()
                                   answer(Application.OpenForms(Application.OpenForms.Count - 1))
                               End Sub
        timer.Start()
        click()
        ' Reached only after the click returns, that is, after the answer has closed the box.
        timer.Dispose()
    End Sub

    Private Shared Function Laps(ByVal f As Chrono) As String()
        ' Copies the list items into an array so Assert.Equal can compare them with array literals
        ' in order.
        Return f.ListBoxTimes.Items.Cast(Of String)().ToArray()
    End Function

    <Fact>
    Public Sub Start_OpensAtZeroWithSavedLanguageAndIgnoresClicksBeforeStart()
        Using f As Chrono = Show()
            ' Expects English at start, which holds because the language test ends by saving
            ' English again.
            Assert.Equal("Simple Chrono", f.Text)
            Assert.Equal("00:00:00", f.TimeLabel.Text)
            Assert.Equal("File", f.FileToolStripMenuItem.Text)
            Assert.True(f.EnglishToolStripMenuItem.Checked)

            ' None of these clicks comes before a Start, so the list must stay empty and Undo and
            ' Save As must stay disabled.
            f.GetButton.PerformClick()
            f.ResetButton.PerformClick()
            f.DeleteButton.PerformClick()
            Assert.Empty(f.ListBoxTimes.Items)
            Assert.False(f.UndoToolStripMenuItem.Enabled)
            Assert.False(f.SaveAsToolStripMenuItem.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub StartPauseResume_RunsFreezesAndLeavesThePauseOut()
        Using f As Chrono = Show()
            f.StartButton.PerformClick()
            Wait(200)
            Assert.NotEqual("00:00:00", f.TimeLabel.Text)
            Assert.Equal("Running", f.ToolStripStatusLabel1.Text)

            f.StartButton.PerformClick()
            Dim frozen As String = f.TimeLabel.Text
            ' One full second paused, with the label unchanged, shows that a pause freezes the
            ' display.
            Wait(1000)
            Assert.Equal(frozen, f.TimeLabel.Text)
            Assert.Equal("Paused", f.ToolStripStatusLabel1.Text)

            f.StartButton.PerformClick()
            Wait(200)
            Assert.Equal("Running", f.ToolStripStatusLabel1.Text)
            Dim resumed As Integer = Hundredths(f.TimeLabel.Text)
            ' About 20 hundredths after resuming, the range 1 to 60 allows for timer slack but
            ' fails if the 100 paused hundredths had been counted.
            Assert.InRange(resumed, Hundredths(frozen) + 1, Hundredths(frozen) + 60)
        End Using
    End Sub

    <Fact>
    Public Sub Lap_AddsTheTimeShownWhilePausedAndEnablesDeleteAndCut()
        Using f As Chrono = Show()
            f.StartButton.PerformClick()
            Wait(100)
            f.StartButton.PerformClick()
            f.GetButton.PerformClick()
            ' A lap taken while paused must equal the frozen label text exactly.
            Assert.Equal({f.TimeLabel.Text}, Laps(f))
            Assert.True(f.DeleteToolStripMenuItem.Enabled)
            Assert.True(f.CutToolStripMenuItem.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Reset_ClearsTimeAndLapsAndCountsOnFromZero()
        Using f As Chrono = WithLaps()
            ' Waiting a second first means that any time kept from before the reset would exceed
            ' the 60 hundredths allowed below.
            Wait(1000)
            f.ResetButton.PerformClick()
            Assert.Equal("00:00:00", f.TimeLabel.Text)
            Assert.Empty(f.ListBoxTimes.Items)
            Assert.Equal("Reset", f.ToolStripStatusLabel1.Text)
            Wait(200)
            ' A value in the range shows that the count restarts from zero and keeps running
            ' rather than stopping.
            Assert.InRange(Hundredths(f.TimeLabel.Text), 1, 60)
        End Using
    End Sub

    <Fact>
    Public Sub Delete_RemovesTheSelectedLapElseTheLastAndNothingWhenEmpty()
        Using f As Chrono = WithLaps()
            Dim A As String = Laps(f)(0), B As String = Laps(f)(1), C As String = Laps(f)(2)
            f.ListBoxTimes.SelectedIndex = 0
            ' With index 0 selected, A goes; the next click, with no selection, removes the last
            ' lap, C.
            f.DeleteToolStripMenuItem.PerformClick()
            Assert.Equal({B, C}, Laps(f))
            f.DeleteButton.PerformClick()
            Assert.Equal({B}, Laps(f))
            f.DeleteButton.PerformClick()
            ' The third delete finds one lap and the fourth finds none, which must do nothing.
            f.DeleteButton.PerformClick()
            Assert.Empty(f.ListBoxTimes.Items)
        End Using
    End Sub

    <Fact>
    Public Sub Undo_PutsBackDeletesAndResetsInPlaceOneGroupAtATime()
        Using f As Chrono = WithLaps()
            Dim A As String = Laps(f)(0), B As String = Laps(f)(1), C As String = Laps(f)(2)
            f.ListBoxTimes.SelectedIndex = 1
            f.DeleteButton.PerformClick()
            f.ResetButton.PerformClick()

            ' The reset is undone first and brings back A and C in one step; undoing the delete
            ' then puts B back at index 1, not at the end.
            f.UndoToolStripMenuItem.PerformClick()
            Assert.Equal({A, C}, Laps(f))
            Assert.Equal("Undone", f.ToolStripStatusLabel1.Text)
            f.UndoToolStripMenuItem.PerformClick()
            Assert.Equal({A, B, C}, Laps(f))
            ' With nothing left to undo, the list stays as it is.
            f.UndoToolStripMenuItem.PerformClick()
            Assert.Equal({A, B, C}, Laps(f))
        End Using
    End Sub

    <Fact>
    Public Sub Copy_TakesTheSelectedLapElseAllLapsElseTheTimeShown()
        Using f As Chrono = WithLaps()
            Dim A As String = Laps(f)(0), B As String = Laps(f)(1), C As String = Laps(f)(2)
            f.ListBoxTimes.SelectedIndex = 1
            ' Copying the selection also clears it, so the following copy takes all laps.
            f.CopyToolStripMenuItem.PerformClick()
            Assert.Equal(B, Clipboard.GetText())
            Assert.Equal(-1, f.ListBoxTimes.SelectedIndex)
            Assert.Equal("Copied", f.ToolStripStatusLabel1.Text)

            f.CopyButton.PerformClick()
            ' Each lap ends with CrLf, the last one included.
            Assert.Equal(A & vbCrLf & B & vbCrLf & C & vbCrLf, Clipboard.GetText())

            f.ResetButton.PerformClick()
            ' After a reset the list is empty, so the shown time is copied instead.
            f.CopyButton.PerformClick()
            Assert.Equal(f.TimeLabel.Text, Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub Cut_CopiesAndRemovesTheSameLap()
        Using f As Chrono = WithLaps()
            Dim A As String = Laps(f)(0), B As String = Laps(f)(1), C As String = Laps(f)(2)
            f.ListBoxTimes.SelectedIndex = 1
            f.CutToolStripMenuItem.PerformClick()
            Assert.Equal(B, Clipboard.GetText())
            Assert.Equal({A, C}, Laps(f))
            ' The cut is undone as one step and puts B back in its place.
            f.UndoToolStripMenuItem.PerformClick()
            Assert.Equal({A, B, C}, Laps(f))
        End Using
    End Sub

    <Fact>
    Public Sub SaveAs_WritesTheLapsWithCrLfElseTheTimeShown()
        ' A new file each time: the dialog would ask before overwriting one.
        Dim save = Function(f As Chrono) As String
                       ' A Guid name gives a new file in the temp folder for each save.
                       Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
                       ClickAndAnswer(AddressOf f.SaveAsToolStripMenuItem.PerformClick,
                                      Sub(box)
                                          ' Searches the whole control tree of the box because the
                                          ' file name box and the Save button can sit inside
                                          ' nested controls.
                                          Dim all = AllControls(box)
                                          all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                                          all.OfType(Of Button)().First(Function(c) c.Text = "Save").PerformClick()
                                      End Sub)
                       Return IO.File.ReadAllText(path)
                   End Function
        Using f As Chrono = WithLaps()
            Dim A As String = Laps(f)(0), B As String = Laps(f)(1), C As String = Laps(f)(2)
            ' The file holds the laps with a CrLf after each, the last one included.
            Assert.Equal(A & vbCrLf & B & vbCrLf & C & vbCrLf, save(f))
            Assert.Equal("Saved", f.ToolStripStatusLabel1.Text)

            f.StartButton.PerformClick()
            ' Start pauses the running chrono and Reset empties the list, so the file must hold
            ' only the shown time.
            f.ResetButton.PerformClick()
            Assert.Equal(f.TimeLabel.Text, save(f))
        End Using
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        ' Flattens the tree depth first, each control before its children.
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    <Fact>
    Public Sub Language_SwitchesTextsAndTheNextStartOpensInIt()
        Using f As Chrono = Show()
            ' Choosing French switches the texts, checks only the French item and saves the choice
            ' as the default language.
            f.FrenchToolStripMenuItem.PerformClick()
            Assert.Equal({"Fichier", "Édition", "Langue", "Aide"}, {f.FileToolStripMenuItem.Text, f.EditToolStripMenuItem.Text, f.LanguageToolStripMenuItem.Text, f.HelpToolStripMenuItem.Text})
            Assert.True(f.FrenchToolStripMenuItem.Checked)
            Assert.False(f.EnglishToolStripMenuItem.Checked)
            Assert.Equal("Langue par défaut : français enregistrée", f.ToolStripStatusLabel1.Text)
            f.StartButton.PerformClick()
            Assert.Equal("En marche", f.ToolStripStatusLabel1.Text)
        End Using

        ' Reload rereads the stored settings and drops in-memory values, so the next form opens in
        ' French only if the choice was really saved.
        WindowsApplication2.My.MySettings.Default.Reload()
        Using f As Chrono = Show()
            Assert.Equal("Fichier", f.FileToolStripMenuItem.Text)
            ' Saving English again leaves the stored default as the other tests expect it.
            f.EnglishToolStripMenuItem.PerformClick()
            Assert.Equal("Default language : English saved", f.ToolStripStatusLabel1.Text)
        End Using

        WindowsApplication2.My.MySettings.Default.Reload()
        Using f As Chrono = Show()
            Assert.Equal("File", f.FileToolStripMenuItem.Text)
            Assert.Equal("Save As...", f.SaveAsToolStripMenuItem.Text)
        End Using
    End Sub

    <Fact>
    Public Sub About_ShowsTheTextInTheCurrentLanguageAndOpensAgain()
        Using f As Chrono = Show()
            ' English, French and English again, each time opening the box anew, checks that it
            ' reopens after OK and follows the current language.
            For Each language In {f.EnglishToolStripMenuItem, f.FrenchToolStripMenuItem, f.EnglishToolStripMenuItem}
                language.PerformClick()
                Dim shown As String = Nothing
                ClickAndAnswer(AddressOf f.AboutToolStripMenuItem.PerformClick,
                               Sub(box)
                                   shown = box.Controls("AboutLabel").Text
                                   CType(box.Controls("OKButton"), Button).PerformClick()
                               End Sub)
                ' Read after the box has closed; shown stays Nothing if the answer never ran.
                Assert.Equal(f.textData.AboutTxt, shown)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TimeToStr_IsAlwaysEightCharactersOfMinutesSecondsHundredths()
        Dim t As New Time()
        t.duration = 83456
        ' 83456 ms gives Int(8345.6) = 8345 hundredths: 8345 \ 6000 = 1 minute, (8345 \ 100) Mod
        ' 60 = 23 seconds and 8345 Mod 100 = 45.
        Assert.Equal("01:23:45", t.time_to_str())
        t.duration = 100 * 60000 + 5
        ' 6000005 ms gives 600000 hundredths, or 100 minutes, and Mod 100 wraps that to
        ' "00:00:00", which still has eight characters.
        Assert.Equal(8, t.time_to_str().Length)
    End Sub
End Class
