Imports Telerik.WinControls.Localization

Namespace GermanLocalizations
    ''' <summary>German texts of the chat: the input placeholder and the day separators. Other ids keep the built-in wording.</summary>
    Public Class GermanRadChatLocalizationProvider
        Inherits ChatLocalizationProvider

        Public Overrides Function GetLocalizedString(id As String) As String
            Select Case id
                Case "TypeAMessage"
                    Return "Nachricht eingeben..."
                Case "TodayStamp"
                    Return "HEUTE"
                Case "YesterdayStamp"
                    Return "GESTERN"
            End Select

            Return MyBase.GetLocalizedString(id)
        End Function
    End Class
End Namespace
