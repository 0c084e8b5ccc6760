Imports Telerik.WinControls.UI

Namespace GermanLocalizations
    ''' <summary>German context menu and messages of the picture boxes; other ids keep the built-in wording.</summary>
    Public Class GermanPictureBoxLocalizationProvider
        Inherits RadPictureBoxLocalizationProvider

        ''' <summary>
        ''' Answers the picture box's menu entries, its empty-box text and its load and save error
        ''' messages in German by id; an id with no Case falls through to the base.
        ''' </summary>
        Public Overrides Function GetLocalizedString(id As String) As String
            Select Case id
                Case "NoPictureText"
                    Return "Kein Bild"
                Case "CutMenuItem"
                    Return "Ausschneiden"
                Case "CopyMenuItem"
                    Return "Kopieren"
                Case "PasteMenuItem"
                    Return "Einfügen"
                Case "OpenMenuItem"
                    Return "Öffnen"
                Case "SaveMenuItem"
                    Return "Speichern"
                Case "RemoveMenuItem"
                    ' Remove is worded as Löschen, the same word the calendar provider uses for
                    ' its clear button.
                    Return "Löschen"
                Case "EditMenuItem"
                    Return "Bild bearbeiten"
                ' Also the proposed file name when an image is saved.
                Case "DefaultImageSaveName"
                    Return "Bild"
                ' Load and save errors share the caption Fehler and differ only in the message
                ' returned for their ...Text ids.
                Case "ErrorLoadingImageCaption"
                    Return "Fehler"
                Case "ErrorLoadingImageText"
                    Return "Das Bild konnte nicht geladen werden."
                Case "ErrorSavingImageCaption"
                    Return "Fehler"
                Case "ErrorSavingImageText"
                    Return "Das Bild konnte nicht gespeichert werden."
            End Select

            ' Any id not matched above returns the base provider's text unchanged, so a missing
            ' Case shows the default wording rather than nothing.
            Return MyBase.GetLocalizedString(id)
        End Function
    End Class
End Namespace
