Imports Telerik.WinControls.FileDialogs

Namespace GermanLocalizations
    ''' <summary>German titles and buttons of the open, save and folder dialogs; other ids keep the built-in wording.</summary>
    Public Class GermanFileDialogsLocalizationProvider
        Inherits FileDialogsLocalizationProvider

        ''' <summary>
        ''' Each file dialog asks for its titles and button captions by id; the Cases answer seven
        ''' of them in German, and any id not listed returns what the base provider gives.
        ''' </summary>
        Public Overrides Function GetLocalizedString(id As String) As String
            Select Case id
                Case "OpenFileDialogHeader"
                    Return "Datei öffnen"
                Case "SaveFileDialogHeader"
                    Return "Speichern unter"
                Case "OpenFolderDialogHeader"
                    Return "Ordner auswählen"
                Case "OpenButton"
                    Return "Öffnen"
                Case "SaveButton"
                    Return "Speichern"
                Case "CancelButton"
                    Return "Abbrechen"
                ' Returned with its colon, unlike the button texts, so it reads as a field label.
                Case "FileName"
                    Return "Dateiname:"
            End Select

            Return MyBase.GetLocalizedString(id)
        End Function
    End Class
End Namespace
