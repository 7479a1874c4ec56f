' The texts of the menus, the status bar and the boxes, in the language chosen.
Public Class TextData

    ''' <summary>
    ''' Holds the language code last passed to New or SetLanguage; only the exact value "fr" changes
    ''' which texts are chosen.
    ''' </summary>
    Public DefaultLanguage As String
    ''' <summary>
    ''' These menu texts, like every text field below, stay Nothing until SetLanguage runs, because
    ''' New only stores the code.
    ''' </summary>
    Public File, SaveAs, Close, Edit, Copy, Cut, Delete, Undo, Language, English, French, Help, About As String
    ''' <summary>
    ''' One status bar text for each action that reports itself there: running, paused, reset,
    ''' saved, copied and undone.
    ''' </summary>
    Public StatusStripRunnig, StatusStripPaused, StatusStripReseted, StatusStripSaved, StatusStripCopied, StatusStripUndone As String
    ''' <summary>
    ''' AboutTxt is what the About box shows; the tests compare the box's label with it after each
    ''' language switch.
    ''' </summary>
    Public MsgBoxSaveError2, AboutTxt As String

    Public Sub New(ByVal languageCode As String)
        ' No text is filled here, so a caller must call SetLanguage before reading any text field.
        DefaultLanguage = languageCode
    End Sub

    ' "fr" gives the French texts, any other value the English ones.
    Public Sub SetLanguage(ByVal languageCode As String)
        DefaultLanguage = languageCode

        ' Any code other than exactly "fr", such as "en" or "de", takes the English branch.
        If languageCode = "fr" Then
            ' Both branches assign the same 21 fields, so a switch never leaves a text from the
            ' previous language behind.
            File = "Fichier"
            SaveAs = "Enregistrer sous..."
            Close = "Fermer"
            Edit = "Édition"
            Copy = "Copier"
            Cut = "Couper"
            Delete = "Supprimer"
            Undo = "Annuler"
            Language = "Langue"
            English = "Anglais"
            French = "Français"
            Help = "Aide"
            About = "À propos"
            StatusStripRunnig = "En marche"
            StatusStripPaused = "En pause"
            StatusStripReseted = "Remis à zéro"
            StatusStripSaved = "Enregistré"
            StatusStripCopied = "Copié"
            StatusStripUndone = "Annulé"
            MsgBoxSaveError2 = "Impossible d'écrire dans le fichier."
            AboutTxt = "Chronomètre : démarrer, mettre en pause, noter des temps intermédiaires, les copier et les enregistrer."
        Else
            File = "File"
            SaveAs = "Save As..."
            Close = "Close"
            Edit = "Edit"
            Copy = "Copy"
            Cut = "Cut"
            Delete = "Delete"
            Undo = "Undo"
            Language = "Language"
            English = "English"
            French = "French"
            Help = "Help"
            About = "About"
            StatusStripRunnig = "Running"
            StatusStripPaused = "Paused"
            StatusStripReseted = "Reset"
            StatusStripSaved = "Saved"
            StatusStripCopied = "Copied"
            StatusStripUndone = "Undone"
            MsgBoxSaveError2 = "The file cannot be written."
            AboutTxt = "Stopwatch: start, pause, take lap times, copy and save them."
        End If
    End Sub
End Class
