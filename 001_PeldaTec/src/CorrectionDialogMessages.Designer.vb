Imports System.Globalization
Imports System.Windows.Forms
Imports Telerik.WinControls
Imports Telerik.WinControls.Localization
Imports Telerik.WinControls.UI

Public NotInheritable Class CorrectionDialogMessages

    Private Class GermanCorrectionMessages
        Inherits RadMessageLocalizationProvider

        Public Overrides Function GetLocalizedString(id As String) As String
            Select Case id
                Case "Yes" : Return "Ja"
                Case "No" : Return "Nein"
                Case "OK" : Return "OK"
                Case "Cancel" : Return "Abbrechen"
                Case "Abort" : Return "Abbrechen"
                Case "Retry" : Return "Wiederholen"
                Case "Ignore" : Return "Ignorieren"
                Case Else : Return MyBase.GetLocalizedString(id)
            End Select
        End Function
    End Class

    Public Shared Function ShowExistingCorrection(owner As IWin32Window, originalNumber As String, existingNumber As Long) As DialogResult
        Return Show(owner, _
         "Die Erstellung wurde gesperrt, weil zur Rechnung " & originalNumber & " bereits eine Korrekturrechnung existiert." & Environment.NewLine & Environment.NewLine & _
         "Vorhandene Korrekturrechnung: R" & existingNumber.ToString(CultureInfo.InvariantCulture) & Environment.NewLine & Environment.NewLine & _
         "Es wurde keine neue Korrekturrechnung angelegt. Die vorhandene Korrektur bleibt unverändert." & Environment.NewLine & _
         "Bitte öffnen Sie den vorhandenen Beleg bei Bedarf über die Rechnungsliste.", _
         "Erstellung gesperrt – Korrektur bereits vorhanden", _
         MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
    End Function

    Public Shared Function Show(owner As IWin32Window, text As String, caption As String, _
                                Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, _
                                Optional icon As MessageBoxIcon = MessageBoxIcon.None, _
                                Optional defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        Dim previousTheme As String = RadMessageBox.ThemeName
        Dim previousProvider As RadMessageLocalizationProvider = LocalizationProvider(Of RadMessageLocalizationProvider).CurrentProvider
        Try
            Dim ownerForm As RadForm = TryCast(owner, RadForm)
            RadMessageBox.ThemeName = If(ownerForm Is Nothing OrElse String.IsNullOrWhiteSpace(ownerForm.ThemeName), ThemeResolutionService.ApplicationThemeName, ownerForm.ThemeName)
            LocalizationProvider(Of RadMessageLocalizationProvider).CurrentProvider = New GermanCorrectionMessages()
            Dim radIcon As RadMessageIcon = RadMessageIcon.None
            Select Case icon
                Case MessageBoxIcon.Information
                    radIcon = RadMessageIcon.Info
                Case MessageBoxIcon.Question
                    radIcon = RadMessageIcon.Question
                Case MessageBoxIcon.Warning
                    radIcon = RadMessageIcon.Exclamation
                Case MessageBoxIcon.Error
                    radIcon = RadMessageIcon.Error
            End Select
            Return RadMessageBox.Show(owner, text, caption, buttons, radIcon, defaultButton)
        Finally
            LocalizationProvider(Of RadMessageLocalizationProvider).CurrentProvider = previousProvider
            RadMessageBox.ThemeName = previousTheme
        End Try
    End Function
End Class
