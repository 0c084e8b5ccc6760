Partial Class Kontakte
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PLZ As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel6 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel50 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel8 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel51 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel7 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel52 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CommandBarButton20 As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator26 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents RadButton7 As Telerik.WinControls.UI.RadButton
    Friend WithEvents PeldatecDataSet11 As PeldaTec.PELDATECDataSet1
    Friend WithEvents BankdatenTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.bankdatenTableAdapter
    Friend WithEvents KampagnenTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.kampagnenTableAdapter
    Friend WithEvents EinrichtungTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.einrichtungTableAdapter
    Friend WithEvents SpendenartTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.spendenartTableAdapter
    Friend WithEvents SpendenzweckTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.spendenzweckTableAdapter
    Friend WithEvents ZahlungsmethodeTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.zahlungsmethodeTableAdapter
    Friend WithEvents StatusTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.statusTableAdapter
    Friend WithEvents KontaktlisteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents KontaktlisteBindingSource2 As System.Windows.Forms.BindingSource
    Friend WithEvents VeranstaltungsteilnehmerabfrageBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents VeranstaltungsteilnehmerabfrageTableAdapter As PeldaTec.PELDATECDataSet1TableAdapters.veranstaltungsteilnehmerabfrageTableAdapter
    Friend WithEvents RechnungslisteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RechnungslisteTableAdapter As PeldaTec.PELDATECDataSet1TableAdapters.rechnungslisteTableAdapter
    Friend WithEvents SonstigedatenBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents SonstigedatenTableAdapter As PeldaTec.PELDATECDataSet1TableAdapters.sonstigedatenTableAdapter
    Friend WithEvents Auswahl1 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadButton8 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPanel9 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadButton9 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton10 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton12 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton13 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton14 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPdfViewer1 As Telerik.WinControls.UI.RadPdfViewer
    Friend WithEvents RadGridView2 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadPdfViewerNavigator1 As Telerik.WinControls.UI.RadPdfViewerNavigator
End Class
