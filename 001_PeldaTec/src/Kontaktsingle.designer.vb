Partial Class Kontaktsingle
    Inherits Telerik.WinControls.UI.RadForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadMenu2 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem6 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem7 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem8 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem9 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem10 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadGridView19 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGridView18 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents PELDATECDataSetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MitgliedsbeitraegeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents MitgliedsbeitraegeTableAdapter As PeldaTec.PELDATECDataSet1TableAdapters.mitgliedsbeitraegeTableAdapter
    Friend WithEvents AusbildungBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents AusbildungTableAdapter As PeldaTec.PELDATECDataSet1TableAdapters.ausbildungTableAdapter
    Friend WithEvents RadGridView3 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents BankdatenBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents BankdatenTableAdapter As PeldaTec.PELDATECDataSet1TableAdapters.bankdatenTableAdapter
    Friend WithEvents RadGridView4 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadBindingNavigator2 As Telerik.WinControls.UI.RadBindingNavigator
    Friend WithEvents RadBindingNavigator2RowElement As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents RadBindingNavigator2FirstStrip As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents RadBindingNavigator2MoveFirstItem As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator9 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents RadBindingNavigator2MovePreviousItem As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator10 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents RadBindingNavigator2PositionItem As Telerik.WinControls.UI.CommandBarTextBox
    Friend WithEvents RadBindingNavigator2CountItem As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents CommandBarSeparator11 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents RadBindingNavigator2MoveNextItem As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator12 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents RadBindingNavigator2MoveLastItem As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents RadBindingNavigator2SecondStrip As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents CommandBarSeparator13 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents KampagnenBindingSource As System.Windows.Forms.BindingSource
End Class
