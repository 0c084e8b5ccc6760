Imports Telerik.WinControls.UI

Namespace GermanLocalizations
    ''' <summary>German buttons of the calendar and of the date pickers' drop-down; other ids keep the built-in wording.</summary>
    Public Class GermanCalendarLocalizationProvider
        Inherits CalendarLocalizationProvider

        Public Overrides Function GetLocalizedString(id As String) As String
            Select Case id
                Case "CalendarTodayButton"
                    Return "Heute"
                Case "CalendarClearButton"
                    Return "Löschen"
            End Select

            Return MyBase.GetLocalizedString(id)
        End Function
    End Class
End Namespace
