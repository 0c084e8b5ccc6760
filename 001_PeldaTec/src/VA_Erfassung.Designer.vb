<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class VA_Erfassung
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RechnungenBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Text89 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Text91 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Menge As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents Artikel_Nr As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents DataGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents Label3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PosNR As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents Label1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PanelContainer As Telerik.WinControls.UI.DataEntryScrollablePanelContainer
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadDropDownList1 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents ArtHinzu As Telerik.WinControls.UI.RadButton
    Friend WithEvents RENR As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents PeldatecDataSet11 As PELDATECDataSet1
    Friend WithEvents RechnungenTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.rechnungenTableAdapter
End Class
