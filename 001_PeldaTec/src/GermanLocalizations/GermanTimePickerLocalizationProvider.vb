Imports Telerik.WinControls.UI

Namespace GermanLocalizations
    ''' <summary>German texts of the time picker's drop-down; other ids keep the built-in wording.</summary>
    Public Class GermanTimePickerLocalizationProvider
        Inherits RadTimePickerLocalizationProvider

        ''' <summary>
        ''' The time picker's drop-down asks for its close button and for the hour and minute column
        ''' headers by id; those three are German, and any other id keeps the base provider's text.
        ''' </summary>
        Public Overrides Function GetLocalizedString(id As String) As String
            Select Case id
                Case "CloseButton"
                    Return "Schließen"
                Case "HourHeaderText"
                    Return "Stunden"
                Case "MinutesHeaderText"
                    Return "Minuten"
            End Select

            Return MyBase.GetLocalizedString(id)
        End Function
    End Class
End Namespace
