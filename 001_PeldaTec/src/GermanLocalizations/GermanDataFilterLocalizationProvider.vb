Imports Telerik.WinControls.UI

Namespace GermanLocalizations
    ''' <summary>German texts of the data filter; other ids keep the built-in wording.</summary>
    Public Class GermanDataFilterLocalizationProvider
        Inherits DataFilterLocalizationProvider

        ''' <summary>
        ''' The data filter asks for each of its texts by id; the three Cases cover the add button
        ''' and the And/Or connectors, and every other id falls through to the base provider's own
        ''' wording.
        ''' </summary>
        Public Overrides Function GetLocalizedString(id As String) As String
            Select Case id
                Case "AddNewButtonText"
                    Return "Hinzufügen"
                Case "DataFilterAndText"
                    Return "Und"
                Case "DataFilterOrText"
                    Return "Oder"
            End Select

            Return MyBase.GetLocalizedString(id)
        End Function
    End Class
End Namespace
