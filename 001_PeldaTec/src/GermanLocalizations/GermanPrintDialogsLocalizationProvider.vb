Imports Telerik.WinControls.UI

Namespace GermanLocalizations
    ''' <summary>German texts of the print preview dialog; other ids keep the built-in wording.</summary>
    Public Class GermanPrintDialogsLocalizationProvider
        Inherits PrintDialogsLocalizationProvider

        ''' <summary>
        ''' The print preview asks for its title, toolbar buttons, strip names and page counter by
        ''' id; eleven ids get German text here and the rest come from the base.
        ''' </summary>
        Public Overrides Function GetLocalizedString(id As String) As String
            Select Case id
                Case "PreviewDialogTitle"
                    Return "Druckvorschau"
                Case "PreviewDialogPrint"
                    Return "Drucken..."
                Case "PreviewDialogPrintSettings"
                    Return "Druckeinstellungen..."
                Case "PreviewDialogPreviousPage"
                    Return "Vorherige Seite"
                Case "PreviewDialogNextPage"
                    Return "Nächste Seite"
                Case "PreviewDialogZoomIn"
                    Return "Vergrößern"
                Case "PreviewDialogZoomOut"
                    Return "Verkleinern"
                Case "PreviewDialogStripTools"
                    Return "Werkzeuge"
                ' Navigation reads the same in German; the Case still fixes the text here instead
                ' of taking the base wording.
                Case "PreviewDialogStripNavigation"
                    Return "Navigation"
                Case "PreviewDialogClose"
                    Return "Schließen"
                ' {0} stays: the dialog puts the page count there.
                Case "PreviewDialogPageOf"
                    ' Example: for a 12-page document the label reads "von 12".
                    Return "von {0}"
            End Select

            Return MyBase.GetLocalizedString(id)
        End Function
    End Class
End Namespace
