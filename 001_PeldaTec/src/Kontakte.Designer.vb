Partial Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadMenu2 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem6 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem7 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem8 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem9 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem10 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadGridView19 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGridView18 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGridView17 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadDropDownList1 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadTextBox22 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel21 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel20 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel18 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Angeh_Name As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel17 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Bemerkungen As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents CuraPatNr As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Webseite As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Firma As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Land As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Anr_Titel As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Vorname As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Nachname As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Firma_Zusatz As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents PELDATECDataSetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MitgliedsbeitraegeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MitgliedsbeitraegeTableAdapter As PeldaTec.PELDATECDataSet1TableAdapters.mitgliedsbeitraegeTableAdapter
    Friend WithEvents AusbildungBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RadGridView3 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents BankdatenBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents BankdatenTableAdapter As PeldaTec.PELDATECDataSet1TableAdapters.bankdatenTableAdapter

End Class
