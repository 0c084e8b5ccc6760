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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewDecimalColumn8 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn9 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn10 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDateTimeColumn7 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn8 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCheckBoxColumn2 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition6 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition7 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition8 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewDecimalColumn11 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn12 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDateTimeColumn9 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn16 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn10 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn11 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn12 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn17 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn18 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn19 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCheckBoxColumn3 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim TableViewDefinition9 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewDecimalColumn13 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn14 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDateTimeColumn13 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn20 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Me.PeldatecDataSet11 = New PeldaTec.PELDATECDataSet1()
        Me.PELDATECDataSetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KampagnenBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SpendenartBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SpendenzweckBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.ZahlungsmethodeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.EinrichtungBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.StatusBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SpendenBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KontaktlisteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.KontaktlisteBindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.VeranstaltungsteilnehmerabfrageBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.MitgliedsbeitraegeBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.AusbildungBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.BankdatenBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RechnungslisteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.SonstigedatenBindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.MitgliedsbeitraegeTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.mitgliedsbeitraegeTableAdapter()
        Me.BankdatenTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.bankdatenTableAdapter()
        Me.BankdatenTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.bankdatenTableAdapter()
        Me.KampagnenTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.kampagnenTableAdapter()
        Me.KampagnenTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.kampagnenTableAdapter()
        Me.SpendenartTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.spendenartTableAdapter()
        Me.SpendenartTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.spendenartTableAdapter()
        Me.SpendenzweckTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.spendenzweckTableAdapter()
        Me.SpendenzweckTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.spendenzweckTableAdapter()
        Me.ZahlungsmethodeTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.zahlungsmethodeTableAdapter()
        Me.ZahlungsmethodeTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.zahlungsmethodeTableAdapter()
        Me.EinrichtungTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.einrichtungTableAdapter()
        Me.EinrichtungTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.einrichtungTableAdapter()
        Me.StatusTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.statusTableAdapter()
        Me.StatusTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.statusTableAdapter()
        Me.SpendenTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.spendenTableAdapter()
        Me.VeranstaltungsteilnehmerabfrageTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.veranstaltungsteilnehmerabfrageTableAdapter()
        Me.RechnungslisteTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.rechnungslisteTableAdapter()
        Me.SonstigedatenTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.sonstigedatenTableAdapter()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.CommandBarSeparator7 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarLabel4 = New Telerik.WinControls.UI.CommandBarLabel()
        Me.CommandBarSeparator23 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton10 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarButton11 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator22 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton1 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator8 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.RadBindingNavigator1FirstStrip = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.CommandBarSeparator5 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarLabel2 = New Telerik.WinControls.UI.CommandBarLabel()
        Me.CommandBarButton2 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator6 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton20 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator26 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.RadBindingNavigator1SecondStrip = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.RadBindingNavigator1RowElement = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.RadBindingNavigator2MoveFirstItem = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator9 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.RadBindingNavigator2MovePreviousItem = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator10 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.RadBindingNavigator2PositionItem = New Telerik.WinControls.UI.CommandBarTextBox()
        Me.RadBindingNavigator2CountItem = New Telerik.WinControls.UI.CommandBarLabel()
        Me.CommandBarSeparator11 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.RadBindingNavigator2MoveNextItem = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator12 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.RadBindingNavigator2MoveLastItem = New Telerik.WinControls.UI.CommandBarButton()
        Me.RadBindingNavigator2FirstStrip = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.CommandBarSeparator13 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton4 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator14 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton5 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator15 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton3 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator16 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarLabel5 = New Telerik.WinControls.UI.CommandBarLabel()
        Me.CommandBarSeparator20 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarLabel3 = New Telerik.WinControls.UI.CommandBarLabel()
        Me.CommandBarButton6 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator17 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton7 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator18 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton8 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator19 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton9 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator21 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.RadBindingNavigator2SecondStrip = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.RadBindingNavigator2RowElement = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarButton12 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton13 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarTextBox1 = New Telerik.WinControls.UI.CommandBarTextBox()
        Me.CommandBarLabel1 = New Telerik.WinControls.UI.CommandBarLabel()
        Me.CommandBarSeparator3 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton14 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator4 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton15 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarStripElement1 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.CommandBarLabel6 = New Telerik.WinControls.UI.CommandBarLabel()
        Me.CommandBarButton16 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator24 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton17 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator25 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarButton18 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarButton19 = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarStripElement2 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.CommandBarRowElement1 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.RadBindingNavigator1 = New Telerik.WinControls.UI.RadBindingNavigator()
        Me.RadDropDownList1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadPanel4 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel38 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPictureBox1 = New Telerik.WinControls.UI.RadPictureBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox22 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList3 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.Anr_Titel = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.Vorname = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.Nachname = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.Firma = New Telerik.WinControls.UI.RadTextBox()
        Me.Firma_Zusatz = New Telerik.WinControls.UI.RadTextBox()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.RadPanel5 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel49 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.Adresse = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.Adresse_Zusatz = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.PLZ = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.Ort = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.Land = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.Email = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.Tel_gesch = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.Tel_priv = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.Mobil = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.Fax = New Telerik.WinControls.UI.RadTextBox()
        Me.RadPanel6 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel50 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.Webseite = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.CuraPatNr = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.Angeh_Name = New Telerik.WinControls.UI.RadTextBox()
        Me.Auswahl1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList2 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.Bemerkungen = New Telerik.WinControls.UI.RadTextBox()
        Me.RadMenuItem6 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem7 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem8 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem9 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem10 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenu2 = New Telerik.WinControls.UI.RadMenu()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.RadBindingNavigator2 = New Telerik.WinControls.UI.RadBindingNavigator()
        Me.RadPanel8 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel51 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel22 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox2_1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox2_2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel24 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox2_3 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel25 = New Telerik.WinControls.UI.RadLabel()
        Me.RadCheckBox2_1 = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel26 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox2_7 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadDateTimePicker2_1 = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel27 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList2_1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel28 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList2_2 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel29 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList2_3 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel30 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList2_4 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel31 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList2_5 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel32 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox2_4 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel33 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox2_5 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel34 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox2_9 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadDateTimePicker2_2 = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel35 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox2_6 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadPanel3 = New Telerik.WinControls.UI.RadPanel()
        Me.RadBindingNavigator3 = New Telerik.WinControls.UI.RadBindingNavigator()
        Me.RadPanel7 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel52 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel36 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList3_1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel39 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList3_2 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel40 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox3_1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadDateTimePicker3_1 = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel41 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList3_3 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel42 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList3_4 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel43 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList3_5 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel44 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList3_6 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel45 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList3_7 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel46 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox3_6 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadButton6 = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel47 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox3_2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadDateTimePicker3_2 = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel48 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox3_3 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadDateTimePicker3_3 = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel37 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox3_4 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadTextBox3_5 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGridView17 = New Telerik.WinControls.UI.RadGridView()
        Me.RadGridView18 = New Telerik.WinControls.UI.RadGridView()
        Me.RadGridView19 = New Telerik.WinControls.UI.RadGridView()
        Me.RadGridView3 = New Telerik.WinControls.UI.RadGridView()
        Me.RadGridView4 = New Telerik.WinControls.UI.RadGridView()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.RadButton4 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton5 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton2 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton3 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton7 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton8 = New Telerik.WinControls.UI.RadButton()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.RadPanel9 = New Telerik.WinControls.UI.RadPanel()
        Me.RadGridView2 = New Telerik.WinControls.UI.RadGridView()
        Me.RadButton12 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton9 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton14 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton10 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton13 = New Telerik.WinControls.UI.RadButton()
        Me.RadPdfViewerNavigator1 = New Telerik.WinControls.UI.RadPdfViewerNavigator()
        Me.RadPdfViewer1 = New Telerik.WinControls.UI.RadPdfViewer()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PELDATECDataSetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KampagnenBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpendenartBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpendenzweckBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZahlungsmethodeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EinrichtungBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpendenBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KontaktlisteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KontaktlisteBindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VeranstaltungsteilnehmerabfrageBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MitgliedsbeitraegeBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AusbildungBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BankdatenBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RechnungslisteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SonstigedatenBindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel4.SuspendLayout()
        CType(Me.RadLabel38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Anr_Titel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Vorname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Nachname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Firma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Firma_Zusatz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel5.SuspendLayout()
        CType(Me.RadLabel49, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adresse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Adresse_Zusatz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PLZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Land, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Email, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tel_gesch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tel_priv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mobil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Fax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel6.SuspendLayout()
        CType(Me.RadLabel50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Webseite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CuraPatNr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Angeh_Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Auswahl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Bemerkungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.RadBindingNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel8.SuspendLayout()
        CType(Me.RadLabel51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCheckBox2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox2_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDateTimePicker2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox2_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox2_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox2_9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDateTimePicker2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox2_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel3.SuspendLayout()
        CType(Me.RadBindingNavigator3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel7.SuspendLayout()
        CType(Me.RadLabel52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList3_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList3_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox3_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDateTimePicker3_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList3_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList3_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList3_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList3_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList3_7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox3_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox3_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDateTimePicker3_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox3_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDateTimePicker3_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox3_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox3_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView17.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView18.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView19.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView3.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView4.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.RadButton4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel9.SuspendLayout()
        CType(Me.RadGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView2.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadBindingNavigator1
        '
        Me.RadBindingNavigator1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadBindingNavigator1.Location = New System.Drawing.Point(0, 0)
        Me.RadBindingNavigator1.Name = "RadBindingNavigator1"
        Me.RadBindingNavigator1.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.RadBindingNavigator1RowElement})
        Me.RadBindingNavigator1.Size = New System.Drawing.Size(1425, 30)
        Me.RadBindingNavigator1.TabIndex = 0
        '
        'RadDropDownList1
        '
        Me.RadDropDownList1.DropDownAnimationEnabled = True
        Me.RadDropDownList1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList1.Location = New System.Drawing.Point(10, 38)
        Me.RadDropDownList1.Name = "RadDropDownList1"
        Me.RadDropDownList1.NullText = "--- Auswahl ---"
        Me.RadDropDownList1.Size = New System.Drawing.Size(1000, 24)
        Me.RadDropDownList1.TabIndex = 1
        '
        'RadPanel4
        '
        Me.RadPanel4.BackColor = System.Drawing.Color.White
        Me.RadPanel4.Controls.Add(Me.RadLabel38)
        Me.RadPanel4.Controls.Add(Me.RadPictureBox1)
        Me.RadPanel4.Controls.Add(Me.RadLabel1)
        Me.RadPanel4.Controls.Add(Me.RadTextBox22)
        Me.RadPanel4.Controls.Add(Me.RadLabel6)
        Me.RadPanel4.Controls.Add(Me.RadDropDownList3)
        Me.RadPanel4.Controls.Add(Me.RadLabel2)
        Me.RadPanel4.Controls.Add(Me.Anr_Titel)
        Me.RadPanel4.Controls.Add(Me.RadLabel3)
        Me.RadPanel4.Controls.Add(Me.Vorname)
        Me.RadPanel4.Controls.Add(Me.RadLabel4)
        Me.RadPanel4.Controls.Add(Me.Nachname)
        Me.RadPanel4.Controls.Add(Me.RadLabel5)
        Me.RadPanel4.Controls.Add(Me.Firma)
        Me.RadPanel4.Controls.Add(Me.Firma_Zusatz)
        Me.RadPanel4.Controls.Add(Me.RadButton1)
        Me.RadPanel4.Location = New System.Drawing.Point(5, 72)
        Me.RadPanel4.Name = "RadPanel4"
        Me.RadPanel4.Size = New System.Drawing.Size(460, 360)
        Me.RadPanel4.TabIndex = 2
        '
        'RadLabel38
        '
        Me.RadLabel38.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadLabel38.Location = New System.Drawing.Point(20, 12)
        Me.RadLabel38.Name = "RadLabel38"
        Me.RadLabel38.Size = New System.Drawing.Size(200, 24)
        Me.RadLabel38.TabIndex = 0
        Me.RadLabel38.Text = "Kontakt"
        '
        'RadPictureBox1
        '
        Me.RadPictureBox1.ImageLayout = Telerik.WinControls.UI.RadImageLayout.Zoom
        Me.RadPictureBox1.Location = New System.Drawing.Point(325, 12)
        Me.RadPictureBox1.Name = "RadPictureBox1"
        Me.RadPictureBox1.Size = New System.Drawing.Size(120, 120)
        Me.RadPictureBox1.TabIndex = 1
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel1.Location = New System.Drawing.Point(20, 50)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel1.TabIndex = 2
        Me.RadLabel1.Text = "Kontakt-Nr."
        '
        'RadTextBox22
        '
        Me.RadTextBox22.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox22.Location = New System.Drawing.Point(130, 48)
        Me.RadTextBox22.Name = "RadTextBox22"
        Me.RadTextBox22.Size = New System.Drawing.Size(100, 24)
        Me.RadTextBox22.TabIndex = 3
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel6.Location = New System.Drawing.Point(20, 85)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel6.TabIndex = 4
        Me.RadLabel6.Text = "Status"
        '
        'RadDropDownList3
        '
        Me.RadDropDownList3.DropDownAnimationEnabled = True
        Me.RadDropDownList3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList3.Location = New System.Drawing.Point(130, 83)
        Me.RadDropDownList3.Name = "RadDropDownList3"
        Me.RadDropDownList3.Size = New System.Drawing.Size(180, 24)
        Me.RadDropDownList3.TabIndex = 5
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel2.Location = New System.Drawing.Point(20, 120)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel2.TabIndex = 6
        Me.RadLabel2.Text = "Anrede/Titel"
        '
        'Anr_Titel
        '
        Me.Anr_Titel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Anr_Titel.Location = New System.Drawing.Point(130, 118)
        Me.Anr_Titel.Name = "Anr_Titel"
        Me.Anr_Titel.Size = New System.Drawing.Size(180, 24)
        Me.Anr_Titel.TabIndex = 7
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel3.Location = New System.Drawing.Point(20, 155)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel3.TabIndex = 8
        Me.RadLabel3.Text = "Vorname"
        '
        'Vorname
        '
        Me.Vorname.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Vorname.Location = New System.Drawing.Point(130, 153)
        Me.Vorname.Name = "Vorname"
        Me.Vorname.Size = New System.Drawing.Size(315, 24)
        Me.Vorname.TabIndex = 9
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel4.Location = New System.Drawing.Point(20, 190)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel4.TabIndex = 10
        Me.RadLabel4.Text = "Name"
        '
        'Nachname
        '
        Me.Nachname.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Nachname.Location = New System.Drawing.Point(130, 188)
        Me.Nachname.Name = "Nachname"
        Me.Nachname.Size = New System.Drawing.Size(315, 24)
        Me.Nachname.TabIndex = 11
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel5.Location = New System.Drawing.Point(20, 225)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel5.TabIndex = 12
        Me.RadLabel5.Text = "Firma"
        '
        'Firma
        '
        Me.Firma.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Firma.Location = New System.Drawing.Point(130, 223)
        Me.Firma.Name = "Firma"
        Me.Firma.Size = New System.Drawing.Size(315, 24)
        Me.Firma.TabIndex = 13
        '
        'Firma_Zusatz
        '
        Me.Firma_Zusatz.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Firma_Zusatz.Location = New System.Drawing.Point(130, 258)
        Me.Firma_Zusatz.Name = "Firma_Zusatz"
        Me.Firma_Zusatz.Size = New System.Drawing.Size(315, 24)
        Me.Firma_Zusatz.TabIndex = 14
        '
        'RadButton1
        '
        Me.RadButton1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton1.Location = New System.Drawing.Point(130, 300)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Size = New System.Drawing.Size(180, 30)
        Me.RadButton1.TabIndex = 15
        Me.RadButton1.Text = "Anrede erzeugen"
        '
        'RadPanel5
        '
        Me.RadPanel5.BackColor = System.Drawing.Color.White
        Me.RadPanel5.Controls.Add(Me.RadLabel49)
        Me.RadPanel5.Controls.Add(Me.RadLabel7)
        Me.RadPanel5.Controls.Add(Me.Adresse)
        Me.RadPanel5.Controls.Add(Me.RadLabel8)
        Me.RadPanel5.Controls.Add(Me.Adresse_Zusatz)
        Me.RadPanel5.Controls.Add(Me.RadLabel9)
        Me.RadPanel5.Controls.Add(Me.PLZ)
        Me.RadPanel5.Controls.Add(Me.RadLabel10)
        Me.RadPanel5.Controls.Add(Me.Ort)
        Me.RadPanel5.Controls.Add(Me.RadLabel11)
        Me.RadPanel5.Controls.Add(Me.Land)
        Me.RadPanel5.Controls.Add(Me.RadLabel12)
        Me.RadPanel5.Controls.Add(Me.Email)
        Me.RadPanel5.Controls.Add(Me.RadLabel13)
        Me.RadPanel5.Controls.Add(Me.Tel_gesch)
        Me.RadPanel5.Controls.Add(Me.RadLabel14)
        Me.RadPanel5.Controls.Add(Me.Tel_priv)
        Me.RadPanel5.Controls.Add(Me.RadLabel15)
        Me.RadPanel5.Controls.Add(Me.Mobil)
        Me.RadPanel5.Controls.Add(Me.RadLabel16)
        Me.RadPanel5.Controls.Add(Me.Fax)
        Me.RadPanel5.Location = New System.Drawing.Point(475, 72)
        Me.RadPanel5.Name = "RadPanel5"
        Me.RadPanel5.Size = New System.Drawing.Size(460, 360)
        Me.RadPanel5.TabIndex = 3
        '
        'RadLabel49
        '
        Me.RadLabel49.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadLabel49.Location = New System.Drawing.Point(20, 12)
        Me.RadLabel49.Name = "RadLabel49"
        Me.RadLabel49.Size = New System.Drawing.Size(300, 24)
        Me.RadLabel49.TabIndex = 0
        Me.RadLabel49.Text = "Anschrift und Kommunikation"
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel7.Location = New System.Drawing.Point(20, 47)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel7.TabIndex = 1
        Me.RadLabel7.Text = "Adresse"
        '
        'Adresse
        '
        Me.Adresse.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Adresse.Location = New System.Drawing.Point(130, 45)
        Me.Adresse.Name = "Adresse"
        Me.Adresse.Size = New System.Drawing.Size(315, 24)
        Me.Adresse.TabIndex = 2
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel8.Location = New System.Drawing.Point(20, 77)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel8.TabIndex = 3
        Me.RadLabel8.Text = "Adresse Zusatz"
        '
        'Adresse_Zusatz
        '
        Me.Adresse_Zusatz.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Adresse_Zusatz.Location = New System.Drawing.Point(130, 75)
        Me.Adresse_Zusatz.Name = "Adresse_Zusatz"
        Me.Adresse_Zusatz.Size = New System.Drawing.Size(315, 24)
        Me.Adresse_Zusatz.TabIndex = 4
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel9.Location = New System.Drawing.Point(20, 107)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel9.TabIndex = 5
        Me.RadLabel9.Text = "PLZ"
        '
        'PLZ
        '
        Me.PLZ.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.PLZ.Location = New System.Drawing.Point(130, 105)
        Me.PLZ.Name = "PLZ"
        Me.PLZ.Size = New System.Drawing.Size(100, 24)
        Me.PLZ.TabIndex = 6
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel10.Location = New System.Drawing.Point(20, 137)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel10.TabIndex = 7
        Me.RadLabel10.Text = "Ort"
        '
        'Ort
        '
        Me.Ort.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Ort.Location = New System.Drawing.Point(130, 135)
        Me.Ort.Name = "Ort"
        Me.Ort.Size = New System.Drawing.Size(315, 24)
        Me.Ort.TabIndex = 8
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel11.Location = New System.Drawing.Point(20, 167)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel11.TabIndex = 9
        Me.RadLabel11.Text = "Land"
        '
        'Land
        '
        Me.Land.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Land.Location = New System.Drawing.Point(130, 165)
        Me.Land.Name = "Land"
        Me.Land.Size = New System.Drawing.Size(200, 24)
        Me.Land.TabIndex = 10
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel12.Location = New System.Drawing.Point(20, 197)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel12.TabIndex = 11
        Me.RadLabel12.Text = "E-Mail"
        '
        'Email
        '
        Me.Email.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Email.Location = New System.Drawing.Point(130, 195)
        Me.Email.Name = "Email"
        Me.Email.Size = New System.Drawing.Size(315, 24)
        Me.Email.TabIndex = 12
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel13.Location = New System.Drawing.Point(20, 227)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel13.TabIndex = 13
        Me.RadLabel13.Text = "Tel. geschäftlich"
        '
        'Tel_gesch
        '
        Me.Tel_gesch.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Tel_gesch.Location = New System.Drawing.Point(130, 225)
        Me.Tel_gesch.Name = "Tel_gesch"
        Me.Tel_gesch.Size = New System.Drawing.Size(200, 24)
        Me.Tel_gesch.TabIndex = 14
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel14.Location = New System.Drawing.Point(20, 257)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel14.TabIndex = 15
        Me.RadLabel14.Text = "Tel. privat"
        '
        'Tel_priv
        '
        Me.Tel_priv.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Tel_priv.Location = New System.Drawing.Point(130, 255)
        Me.Tel_priv.Name = "Tel_priv"
        Me.Tel_priv.Size = New System.Drawing.Size(200, 24)
        Me.Tel_priv.TabIndex = 16
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel15.Location = New System.Drawing.Point(20, 287)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel15.TabIndex = 17
        Me.RadLabel15.Text = "Mobil"
        '
        'Mobil
        '
        Me.Mobil.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Mobil.Location = New System.Drawing.Point(130, 285)
        Me.Mobil.Name = "Mobil"
        Me.Mobil.Size = New System.Drawing.Size(200, 24)
        Me.Mobil.TabIndex = 18
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel16.Location = New System.Drawing.Point(20, 317)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel16.TabIndex = 19
        Me.RadLabel16.Text = "Fax"
        '
        'Fax
        '
        Me.Fax.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Fax.Location = New System.Drawing.Point(130, 315)
        Me.Fax.Name = "Fax"
        Me.Fax.Size = New System.Drawing.Size(200, 24)
        Me.Fax.TabIndex = 20
        '
        'RadPanel6
        '
        Me.RadPanel6.BackColor = System.Drawing.Color.White
        Me.RadPanel6.Controls.Add(Me.RadLabel50)
        Me.RadPanel6.Controls.Add(Me.RadLabel18)
        Me.RadPanel6.Controls.Add(Me.Webseite)
        Me.RadPanel6.Controls.Add(Me.RadLabel19)
        Me.RadPanel6.Controls.Add(Me.CuraPatNr)
        Me.RadPanel6.Controls.Add(Me.RadLabel20)
        Me.RadPanel6.Controls.Add(Me.Angeh_Name)
        Me.RadPanel6.Controls.Add(Me.Auswahl1)
        Me.RadPanel6.Controls.Add(Me.RadLabel21)
        Me.RadPanel6.Controls.Add(Me.RadDropDownList2)
        Me.RadPanel6.Controls.Add(Me.RadLabel17)
        Me.RadPanel6.Controls.Add(Me.Bemerkungen)
        Me.RadPanel6.Location = New System.Drawing.Point(945, 72)
        Me.RadPanel6.Name = "RadPanel6"
        Me.RadPanel6.Size = New System.Drawing.Size(470, 360)
        Me.RadPanel6.TabIndex = 4
        '
        'RadLabel50
        '
        Me.RadLabel50.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadLabel50.Location = New System.Drawing.Point(20, 12)
        Me.RadLabel50.Name = "RadLabel50"
        Me.RadLabel50.Size = New System.Drawing.Size(200, 24)
        Me.RadLabel50.TabIndex = 0
        Me.RadLabel50.Text = "Weitere Angaben"
        '
        'RadLabel18
        '
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel18.Location = New System.Drawing.Point(20, 47)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel18.TabIndex = 1
        Me.RadLabel18.Text = "Briefanrede"
        '
        'Webseite
        '
        Me.Webseite.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Webseite.Location = New System.Drawing.Point(130, 45)
        Me.Webseite.Name = "Webseite"
        Me.Webseite.Size = New System.Drawing.Size(325, 24)
        Me.Webseite.TabIndex = 2
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel19.Location = New System.Drawing.Point(20, 77)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel19.TabIndex = 3
        Me.RadLabel19.Text = "Pat.-Nr."
        '
        'CuraPatNr
        '
        Me.CuraPatNr.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.CuraPatNr.Location = New System.Drawing.Point(130, 75)
        Me.CuraPatNr.Name = "CuraPatNr"
        Me.CuraPatNr.Size = New System.Drawing.Size(150, 24)
        Me.CuraPatNr.TabIndex = 4
        '
        'RadLabel20
        '
        Me.RadLabel20.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel20.Location = New System.Drawing.Point(20, 107)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel20.TabIndex = 5
        Me.RadLabel20.Text = "Angehörige(r)"
        '
        'Angeh_Name
        '
        Me.Angeh_Name.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Angeh_Name.Location = New System.Drawing.Point(130, 105)
        Me.Angeh_Name.Name = "Angeh_Name"
        Me.Angeh_Name.Size = New System.Drawing.Size(150, 24)
        Me.Angeh_Name.TabIndex = 6
        '
        'Auswahl1
        '
        Me.Auswahl1.DropDownAnimationEnabled = True
        Me.Auswahl1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Auswahl1.Location = New System.Drawing.Point(290, 105)
        Me.Auswahl1.Name = "Auswahl1"
        Me.Auswahl1.Size = New System.Drawing.Size(165, 24)
        Me.Auswahl1.TabIndex = 7
        '
        'RadLabel21
        '
        Me.RadLabel21.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel21.Location = New System.Drawing.Point(20, 137)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel21.TabIndex = 8
        Me.RadLabel21.Text = "Einrichtung"
        '
        'RadDropDownList2
        '
        Me.RadDropDownList2.DropDownAnimationEnabled = True
        Me.RadDropDownList2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList2.Location = New System.Drawing.Point(130, 135)
        Me.RadDropDownList2.Name = "RadDropDownList2"
        Me.RadDropDownList2.Size = New System.Drawing.Size(325, 24)
        Me.RadDropDownList2.TabIndex = 9
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel17.Location = New System.Drawing.Point(20, 167)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(110, 20)
        Me.RadLabel17.TabIndex = 10
        Me.RadLabel17.Text = "Bemerkungen"
        '
        'Bemerkungen
        '
        Me.Bemerkungen.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.Bemerkungen.Location = New System.Drawing.Point(130, 165)
        Me.Bemerkungen.Multiline = True
        Me.Bemerkungen.Name = "Bemerkungen"
        Me.Bemerkungen.Size = New System.Drawing.Size(325, 180)
        Me.Bemerkungen.TabIndex = 11
        '
        'RadMenu2
        '
        Me.RadMenu2.AllowMerge = False
        Me.RadMenu2.Dock = System.Windows.Forms.DockStyle.None
        Me.RadMenu2.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RadMenu2.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem6, Me.RadMenuItem7, Me.RadMenuItem8, Me.RadMenuItem9, Me.RadMenuItem10, Me.RadMenuItem1, Me.RadMenuItem2, Me.RadMenuItem3})
        Me.RadMenu2.Location = New System.Drawing.Point(0, 440)
        Me.RadMenu2.Name = "RadMenu2"
        Me.RadMenu2.Size = New System.Drawing.Size(1423, 32)
        Me.RadMenu2.TabIndex = 5
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.RadGridView1)
        Me.RadPanel1.Controls.Add(Me.RadPanel2)
        Me.RadPanel1.Controls.Add(Me.RadPanel3)
        Me.RadPanel1.Controls.Add(Me.RadGridView17)
        Me.RadPanel1.Controls.Add(Me.RadGridView18)
        Me.RadPanel1.Controls.Add(Me.RadGridView19)
        Me.RadPanel1.Controls.Add(Me.RadGridView3)
        Me.RadPanel1.Controls.Add(Me.RadGridView4)
        Me.RadPanel1.Controls.Add(Me.SplitContainer1)
        Me.RadPanel1.Controls.Add(Me.RadPanel9)
        Me.RadPanel1.Location = New System.Drawing.Point(0, 478)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(1425, 420)
        Me.RadPanel1.TabIndex = 6
        '
        'RadGridView1
        '
        Me.RadGridView1.BackColor = System.Drawing.Color.White
        Me.RadGridView1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView1.ForeColor = System.Drawing.Color.Black
        Me.RadGridView1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView1.Location = New System.Drawing.Point(0, 0)
        Me.RadGridView1.MasterTemplate.AllowEditRow = False
        Me.RadGridView1.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView1.MasterTemplate.EnableGrouping = False
        Me.RadGridView1.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView1.ShowGroupPanel = False
        Me.RadGridView1.Size = New System.Drawing.Size(1425, 420)
        Me.RadGridView1.TabIndex = 0
        Me.RadGridView1.TabStop = False
        Me.RadGridView1.Visible = False
        '
        'RadPanel2
        '
        Me.RadPanel2.Controls.Add(Me.RadBindingNavigator2)
        Me.RadPanel2.Controls.Add(Me.RadPanel8)
        Me.RadPanel2.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(1425, 420)
        Me.RadPanel2.TabIndex = 1
        Me.RadPanel2.Visible = False
        '
        'RadBindingNavigator2
        '
        Me.RadBindingNavigator2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadBindingNavigator2.Location = New System.Drawing.Point(0, 0)
        Me.RadBindingNavigator2.Name = "RadBindingNavigator2"
        Me.RadBindingNavigator2.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.RadBindingNavigator2RowElement})
        Me.RadBindingNavigator2.Size = New System.Drawing.Size(1425, 30)
        Me.RadBindingNavigator2.TabIndex = 0
        '
        'RadPanel8
        '
        Me.RadPanel8.BackColor = System.Drawing.Color.White
        Me.RadPanel8.Controls.Add(Me.RadLabel51)
        Me.RadPanel8.Controls.Add(Me.RadLabel22)
        Me.RadPanel8.Controls.Add(Me.RadTextBox2_1)
        Me.RadPanel8.Controls.Add(Me.RadLabel23)
        Me.RadPanel8.Controls.Add(Me.RadTextBox2_2)
        Me.RadPanel8.Controls.Add(Me.RadLabel24)
        Me.RadPanel8.Controls.Add(Me.RadTextBox2_3)
        Me.RadPanel8.Controls.Add(Me.RadLabel25)
        Me.RadPanel8.Controls.Add(Me.RadCheckBox2_1)
        Me.RadPanel8.Controls.Add(Me.RadLabel26)
        Me.RadPanel8.Controls.Add(Me.RadTextBox2_7)
        Me.RadPanel8.Controls.Add(Me.RadDateTimePicker2_1)
        Me.RadPanel8.Controls.Add(Me.RadLabel27)
        Me.RadPanel8.Controls.Add(Me.RadDropDownList2_1)
        Me.RadPanel8.Controls.Add(Me.RadLabel28)
        Me.RadPanel8.Controls.Add(Me.RadDropDownList2_2)
        Me.RadPanel8.Controls.Add(Me.RadLabel29)
        Me.RadPanel8.Controls.Add(Me.RadDropDownList2_3)
        Me.RadPanel8.Controls.Add(Me.RadLabel30)
        Me.RadPanel8.Controls.Add(Me.RadDropDownList2_4)
        Me.RadPanel8.Controls.Add(Me.RadLabel31)
        Me.RadPanel8.Controls.Add(Me.RadDropDownList2_5)
        Me.RadPanel8.Controls.Add(Me.RadLabel32)
        Me.RadPanel8.Controls.Add(Me.RadTextBox2_4)
        Me.RadPanel8.Controls.Add(Me.RadLabel33)
        Me.RadPanel8.Controls.Add(Me.RadTextBox2_5)
        Me.RadPanel8.Controls.Add(Me.RadLabel34)
        Me.RadPanel8.Controls.Add(Me.RadTextBox2_9)
        Me.RadPanel8.Controls.Add(Me.RadDateTimePicker2_2)
        Me.RadPanel8.Controls.Add(Me.RadLabel35)
        Me.RadPanel8.Controls.Add(Me.RadTextBox2_6)
        Me.RadPanel8.Location = New System.Drawing.Point(5, 36)
        Me.RadPanel8.Name = "RadPanel8"
        Me.RadPanel8.Size = New System.Drawing.Size(1410, 378)
        Me.RadPanel8.TabIndex = 1
        '
        'RadLabel51
        '
        Me.RadLabel51.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadLabel51.Location = New System.Drawing.Point(20, 10)
        Me.RadLabel51.Name = "RadLabel51"
        Me.RadLabel51.Size = New System.Drawing.Size(200, 24)
        Me.RadLabel51.TabIndex = 0
        Me.RadLabel51.Text = "Spende"
        '
        'RadLabel22
        '
        Me.RadLabel22.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel22.Location = New System.Drawing.Point(20, 47)
        Me.RadLabel22.Name = "RadLabel22"
        Me.RadLabel22.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel22.TabIndex = 1
        Me.RadLabel22.Text = "Lfd.-Nr."
        '
        'RadTextBox2_1
        '
        Me.RadTextBox2_1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox2_1.Location = New System.Drawing.Point(160, 45)
        Me.RadTextBox2_1.Name = "RadTextBox2_1"
        Me.RadTextBox2_1.Size = New System.Drawing.Size(100, 24)
        Me.RadTextBox2_1.TabIndex = 2
        '
        'RadLabel23
        '
        Me.RadLabel23.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel23.Location = New System.Drawing.Point(20, 82)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel23.TabIndex = 3
        Me.RadLabel23.Text = "Betrag"
        '
        'RadTextBox2_2
        '
        Me.RadTextBox2_2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox2_2.Location = New System.Drawing.Point(160, 80)
        Me.RadTextBox2_2.Name = "RadTextBox2_2"
        Me.RadTextBox2_2.Size = New System.Drawing.Size(150, 24)
        Me.RadTextBox2_2.TabIndex = 4
        '
        'RadLabel24
        '
        Me.RadLabel24.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel24.Location = New System.Drawing.Point(20, 117)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel24.TabIndex = 5
        Me.RadLabel24.Text = "Betrag in Worten"
        '
        'RadTextBox2_3
        '
        Me.RadTextBox2_3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox2_3.Location = New System.Drawing.Point(160, 115)
        Me.RadTextBox2_3.Name = "RadTextBox2_3"
        Me.RadTextBox2_3.Size = New System.Drawing.Size(270, 24)
        Me.RadTextBox2_3.TabIndex = 6
        '
        'RadLabel25
        '
        Me.RadLabel25.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel25.Location = New System.Drawing.Point(20, 152)
        Me.RadLabel25.Name = "RadLabel25"
        Me.RadLabel25.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel25.TabIndex = 7
        Me.RadLabel25.Text = "Bezahlt"
        '
        'RadCheckBox2_1
        '
        Me.RadCheckBox2_1.Location = New System.Drawing.Point(160, 152)
        Me.RadCheckBox2_1.Name = "RadCheckBox2_1"
        Me.RadCheckBox2_1.Size = New System.Drawing.Size(20, 20)
        Me.RadCheckBox2_1.TabIndex = 8
        Me.RadCheckBox2_1.Text = ""
        '
        'RadLabel26
        '
        Me.RadLabel26.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel26.Location = New System.Drawing.Point(20, 187)
        Me.RadLabel26.Name = "RadLabel26"
        Me.RadLabel26.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel26.TabIndex = 9
        Me.RadLabel26.Text = "Tag der Zuwendung"
        '
        'RadTextBox2_7
        '
        Me.RadTextBox2_7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox2_7.Location = New System.Drawing.Point(160, 185)
        Me.RadTextBox2_7.Name = "RadTextBox2_7"
        Me.RadTextBox2_7.Size = New System.Drawing.Size(150, 24)
        Me.RadTextBox2_7.TabIndex = 10
        '
        'RadDateTimePicker2_1
        '
        Me.RadDateTimePicker2_1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDateTimePicker2_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.RadDateTimePicker2_1.Location = New System.Drawing.Point(320, 185)
        Me.RadDateTimePicker2_1.Name = "RadDateTimePicker2_1"
        Me.RadDateTimePicker2_1.Size = New System.Drawing.Size(120, 24)
        Me.RadDateTimePicker2_1.TabIndex = 11
        '
        'RadLabel27
        '
        Me.RadLabel27.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel27.Location = New System.Drawing.Point(470, 47)
        Me.RadLabel27.Name = "RadLabel27"
        Me.RadLabel27.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel27.TabIndex = 12
        Me.RadLabel27.Text = "Kampagne"
        '
        'RadDropDownList2_1
        '
        Me.RadDropDownList2_1.DropDownAnimationEnabled = True
        Me.RadDropDownList2_1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList2_1.Location = New System.Drawing.Point(610, 45)
        Me.RadDropDownList2_1.Name = "RadDropDownList2_1"
        Me.RadDropDownList2_1.Size = New System.Drawing.Size(300, 24)
        Me.RadDropDownList2_1.TabIndex = 13
        '
        'RadLabel28
        '
        Me.RadLabel28.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel28.Location = New System.Drawing.Point(470, 82)
        Me.RadLabel28.Name = "RadLabel28"
        Me.RadLabel28.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel28.TabIndex = 14
        Me.RadLabel28.Text = "Spendenzweck"
        '
        'RadDropDownList2_2
        '
        Me.RadDropDownList2_2.DropDownAnimationEnabled = True
        Me.RadDropDownList2_2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList2_2.Location = New System.Drawing.Point(610, 80)
        Me.RadDropDownList2_2.Name = "RadDropDownList2_2"
        Me.RadDropDownList2_2.Size = New System.Drawing.Size(300, 24)
        Me.RadDropDownList2_2.TabIndex = 15
        '
        'RadLabel29
        '
        Me.RadLabel29.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel29.Location = New System.Drawing.Point(470, 117)
        Me.RadLabel29.Name = "RadLabel29"
        Me.RadLabel29.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel29.TabIndex = 16
        Me.RadLabel29.Text = "Zahlungsmethode"
        '
        'RadDropDownList2_3
        '
        Me.RadDropDownList2_3.DropDownAnimationEnabled = True
        Me.RadDropDownList2_3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList2_3.Location = New System.Drawing.Point(610, 115)
        Me.RadDropDownList2_3.Name = "RadDropDownList2_3"
        Me.RadDropDownList2_3.Size = New System.Drawing.Size(300, 24)
        Me.RadDropDownList2_3.TabIndex = 17
        '
        'RadLabel30
        '
        Me.RadLabel30.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel30.Location = New System.Drawing.Point(470, 152)
        Me.RadLabel30.Name = "RadLabel30"
        Me.RadLabel30.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel30.TabIndex = 18
        Me.RadLabel30.Text = "Spendenart"
        '
        'RadDropDownList2_4
        '
        Me.RadDropDownList2_4.DropDownAnimationEnabled = True
        Me.RadDropDownList2_4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList2_4.Location = New System.Drawing.Point(610, 150)
        Me.RadDropDownList2_4.Name = "RadDropDownList2_4"
        Me.RadDropDownList2_4.Size = New System.Drawing.Size(300, 24)
        Me.RadDropDownList2_4.TabIndex = 19
        '
        'RadLabel31
        '
        Me.RadLabel31.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel31.Location = New System.Drawing.Point(470, 187)
        Me.RadLabel31.Name = "RadLabel31"
        Me.RadLabel31.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel31.TabIndex = 20
        Me.RadLabel31.Text = "Spende für"
        '
        'RadDropDownList2_5
        '
        Me.RadDropDownList2_5.DropDownAnimationEnabled = True
        Me.RadDropDownList2_5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList2_5.Location = New System.Drawing.Point(610, 185)
        Me.RadDropDownList2_5.Name = "RadDropDownList2_5"
        Me.RadDropDownList2_5.Size = New System.Drawing.Size(300, 24)
        Me.RadDropDownList2_5.TabIndex = 21
        '
        'RadLabel32
        '
        Me.RadLabel32.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel32.Location = New System.Drawing.Point(950, 47)
        Me.RadLabel32.Name = "RadLabel32"
        Me.RadLabel32.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel32.TabIndex = 22
        Me.RadLabel32.Text = "Kontoinhaber"
        '
        'RadTextBox2_4
        '
        Me.RadTextBox2_4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox2_4.Location = New System.Drawing.Point(1090, 45)
        Me.RadTextBox2_4.Name = "RadTextBox2_4"
        Me.RadTextBox2_4.Size = New System.Drawing.Size(300, 24)
        Me.RadTextBox2_4.TabIndex = 23
        '
        'RadLabel33
        '
        Me.RadLabel33.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel33.Location = New System.Drawing.Point(950, 82)
        Me.RadLabel33.Name = "RadLabel33"
        Me.RadLabel33.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel33.TabIndex = 24
        Me.RadLabel33.Text = "IBAN"
        '
        'RadTextBox2_5
        '
        Me.RadTextBox2_5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox2_5.Location = New System.Drawing.Point(1090, 80)
        Me.RadTextBox2_5.Name = "RadTextBox2_5"
        Me.RadTextBox2_5.Size = New System.Drawing.Size(300, 24)
        Me.RadTextBox2_5.TabIndex = 25
        '
        'RadLabel34
        '
        Me.RadLabel34.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel34.Location = New System.Drawing.Point(950, 117)
        Me.RadLabel34.Name = "RadLabel34"
        Me.RadLabel34.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel34.TabIndex = 26
        Me.RadLabel34.Text = "Spendenbesch. am"
        '
        'RadTextBox2_9
        '
        Me.RadTextBox2_9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox2_9.Location = New System.Drawing.Point(1090, 115)
        Me.RadTextBox2_9.Name = "RadTextBox2_9"
        Me.RadTextBox2_9.Size = New System.Drawing.Size(150, 24)
        Me.RadTextBox2_9.TabIndex = 27
        '
        'RadDateTimePicker2_2
        '
        Me.RadDateTimePicker2_2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDateTimePicker2_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.RadDateTimePicker2_2.Location = New System.Drawing.Point(1250, 115)
        Me.RadDateTimePicker2_2.Name = "RadDateTimePicker2_2"
        Me.RadDateTimePicker2_2.Size = New System.Drawing.Size(120, 24)
        Me.RadDateTimePicker2_2.TabIndex = 28
        '
        'RadLabel35
        '
        Me.RadLabel35.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel35.Location = New System.Drawing.Point(950, 152)
        Me.RadLabel35.Name = "RadLabel35"
        Me.RadLabel35.Size = New System.Drawing.Size(130, 20)
        Me.RadLabel35.TabIndex = 29
        Me.RadLabel35.Text = "Bemerkungen"
        '
        'RadTextBox2_6
        '
        Me.RadTextBox2_6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox2_6.Location = New System.Drawing.Point(1090, 150)
        Me.RadTextBox2_6.Multiline = True
        Me.RadTextBox2_6.Name = "RadTextBox2_6"
        Me.RadTextBox2_6.Size = New System.Drawing.Size(300, 150)
        Me.RadTextBox2_6.TabIndex = 30
        '
        'RadPanel3
        '
        Me.RadPanel3.Controls.Add(Me.RadBindingNavigator3)
        Me.RadPanel3.Controls.Add(Me.RadPanel7)
        Me.RadPanel3.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel3.Name = "RadPanel3"
        Me.RadPanel3.Size = New System.Drawing.Size(1425, 420)
        Me.RadPanel3.TabIndex = 2
        Me.RadPanel3.Visible = False
        '
        'RadBindingNavigator3
        '
        Me.RadBindingNavigator3.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadBindingNavigator3.Location = New System.Drawing.Point(0, 0)
        Me.RadBindingNavigator3.Name = "RadBindingNavigator3"
        Me.RadBindingNavigator3.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.CommandBarRowElement1})
        Me.RadBindingNavigator3.Size = New System.Drawing.Size(1425, 30)
        Me.RadBindingNavigator3.TabIndex = 0
        '
        'RadPanel7
        '
        Me.RadPanel7.BackColor = System.Drawing.Color.White
        Me.RadPanel7.Controls.Add(Me.RadLabel52)
        Me.RadPanel7.Controls.Add(Me.RadLabel36)
        Me.RadPanel7.Controls.Add(Me.RadDropDownList3_1)
        Me.RadPanel7.Controls.Add(Me.RadLabel39)
        Me.RadPanel7.Controls.Add(Me.RadDropDownList3_2)
        Me.RadPanel7.Controls.Add(Me.RadLabel40)
        Me.RadPanel7.Controls.Add(Me.RadTextBox3_1)
        Me.RadPanel7.Controls.Add(Me.RadDateTimePicker3_1)
        Me.RadPanel7.Controls.Add(Me.RadLabel41)
        Me.RadPanel7.Controls.Add(Me.RadDropDownList3_3)
        Me.RadPanel7.Controls.Add(Me.RadLabel42)
        Me.RadPanel7.Controls.Add(Me.RadDropDownList3_4)
        Me.RadPanel7.Controls.Add(Me.RadLabel43)
        Me.RadPanel7.Controls.Add(Me.RadDropDownList3_5)
        Me.RadPanel7.Controls.Add(Me.RadLabel44)
        Me.RadPanel7.Controls.Add(Me.RadDropDownList3_6)
        Me.RadPanel7.Controls.Add(Me.RadLabel45)
        Me.RadPanel7.Controls.Add(Me.RadDropDownList3_7)
        Me.RadPanel7.Controls.Add(Me.RadLabel46)
        Me.RadPanel7.Controls.Add(Me.RadTextBox3_6)
        Me.RadPanel7.Controls.Add(Me.RadButton6)
        Me.RadPanel7.Controls.Add(Me.RadLabel47)
        Me.RadPanel7.Controls.Add(Me.RadTextBox3_2)
        Me.RadPanel7.Controls.Add(Me.RadDateTimePicker3_2)
        Me.RadPanel7.Controls.Add(Me.RadLabel48)
        Me.RadPanel7.Controls.Add(Me.RadTextBox3_3)
        Me.RadPanel7.Controls.Add(Me.RadDateTimePicker3_3)
        Me.RadPanel7.Controls.Add(Me.RadLabel37)
        Me.RadPanel7.Controls.Add(Me.RadTextBox3_4)
        Me.RadPanel7.Controls.Add(Me.RadTextBox3_5)
        Me.RadPanel7.Location = New System.Drawing.Point(5, 36)
        Me.RadPanel7.Name = "RadPanel7"
        Me.RadPanel7.Size = New System.Drawing.Size(1410, 378)
        Me.RadPanel7.TabIndex = 1
        '
        'RadLabel52
        '
        Me.RadLabel52.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel52.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadLabel52.Location = New System.Drawing.Point(20, 10)
        Me.RadLabel52.Name = "RadLabel52"
        Me.RadLabel52.Size = New System.Drawing.Size(200, 24)
        Me.RadLabel52.TabIndex = 0
        Me.RadLabel52.Text = "Personaldaten"
        '
        'RadLabel36
        '
        Me.RadLabel36.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel36.Location = New System.Drawing.Point(20, 47)
        Me.RadLabel36.Name = "RadLabel36"
        Me.RadLabel36.Size = New System.Drawing.Size(135, 20)
        Me.RadLabel36.TabIndex = 1
        Me.RadLabel36.Text = "Geschlecht"
        '
        'RadDropDownList3_1
        '
        Me.RadDropDownList3_1.DropDownAnimationEnabled = True
        Me.RadDropDownList3_1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList3_1.Location = New System.Drawing.Point(160, 45)
        Me.RadDropDownList3_1.Name = "RadDropDownList3_1"
        Me.RadDropDownList3_1.Size = New System.Drawing.Size(250, 24)
        Me.RadDropDownList3_1.TabIndex = 2
        '
        'RadLabel39
        '
        Me.RadLabel39.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel39.Location = New System.Drawing.Point(20, 82)
        Me.RadLabel39.Name = "RadLabel39"
        Me.RadLabel39.Size = New System.Drawing.Size(135, 20)
        Me.RadLabel39.TabIndex = 3
        Me.RadLabel39.Text = "Familienstand"
        '
        'RadDropDownList3_2
        '
        Me.RadDropDownList3_2.DropDownAnimationEnabled = True
        Me.RadDropDownList3_2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList3_2.Location = New System.Drawing.Point(160, 80)
        Me.RadDropDownList3_2.Name = "RadDropDownList3_2"
        Me.RadDropDownList3_2.Size = New System.Drawing.Size(250, 24)
        Me.RadDropDownList3_2.TabIndex = 4
        '
        'RadLabel40
        '
        Me.RadLabel40.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel40.Location = New System.Drawing.Point(20, 117)
        Me.RadLabel40.Name = "RadLabel40"
        Me.RadLabel40.Size = New System.Drawing.Size(135, 20)
        Me.RadLabel40.TabIndex = 5
        Me.RadLabel40.Text = "Familienstand seit"
        '
        'RadTextBox3_1
        '
        Me.RadTextBox3_1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox3_1.Location = New System.Drawing.Point(160, 115)
        Me.RadTextBox3_1.Name = "RadTextBox3_1"
        Me.RadTextBox3_1.Size = New System.Drawing.Size(120, 24)
        Me.RadTextBox3_1.TabIndex = 6
        '
        'RadDateTimePicker3_1
        '
        Me.RadDateTimePicker3_1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDateTimePicker3_1.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.RadDateTimePicker3_1.Location = New System.Drawing.Point(290, 115)
        Me.RadDateTimePicker3_1.Name = "RadDateTimePicker3_1"
        Me.RadDateTimePicker3_1.Size = New System.Drawing.Size(120, 24)
        Me.RadDateTimePicker3_1.TabIndex = 7
        '
        'RadLabel41
        '
        Me.RadLabel41.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel41.Location = New System.Drawing.Point(20, 152)
        Me.RadLabel41.Name = "RadLabel41"
        Me.RadLabel41.Size = New System.Drawing.Size(135, 20)
        Me.RadLabel41.TabIndex = 8
        Me.RadLabel41.Text = "Vertragsform"
        '
        'RadDropDownList3_3
        '
        Me.RadDropDownList3_3.DropDownAnimationEnabled = True
        Me.RadDropDownList3_3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList3_3.Location = New System.Drawing.Point(160, 150)
        Me.RadDropDownList3_3.Name = "RadDropDownList3_3"
        Me.RadDropDownList3_3.Size = New System.Drawing.Size(250, 24)
        Me.RadDropDownList3_3.TabIndex = 9
        '
        'RadLabel42
        '
        Me.RadLabel42.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel42.Location = New System.Drawing.Point(20, 187)
        Me.RadLabel42.Name = "RadLabel42"
        Me.RadLabel42.Size = New System.Drawing.Size(135, 20)
        Me.RadLabel42.TabIndex = 10
        Me.RadLabel42.Text = "Stellung im Beruf"
        '
        'RadDropDownList3_4
        '
        Me.RadDropDownList3_4.DropDownAnimationEnabled = True
        Me.RadDropDownList3_4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList3_4.Location = New System.Drawing.Point(160, 185)
        Me.RadDropDownList3_4.Name = "RadDropDownList3_4"
        Me.RadDropDownList3_4.Size = New System.Drawing.Size(250, 24)
        Me.RadDropDownList3_4.TabIndex = 11
        '
        'RadLabel43
        '
        Me.RadLabel43.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel43.Location = New System.Drawing.Point(470, 47)
        Me.RadLabel43.Name = "RadLabel43"
        Me.RadLabel43.Size = New System.Drawing.Size(135, 20)
        Me.RadLabel43.TabIndex = 12
        Me.RadLabel43.Text = "Arbeitnehmerüberl."
        '
        'RadDropDownList3_5
        '
        Me.RadDropDownList3_5.DropDownAnimationEnabled = True
        Me.RadDropDownList3_5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList3_5.Location = New System.Drawing.Point(610, 45)
        Me.RadDropDownList3_5.Name = "RadDropDownList3_5"
        Me.RadDropDownList3_5.Size = New System.Drawing.Size(300, 24)
        Me.RadDropDownList3_5.TabIndex = 13
        '
        'RadLabel44
        '
        Me.RadLabel44.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel44.Location = New System.Drawing.Point(470, 82)
        Me.RadLabel44.Name = "RadLabel44"
        Me.RadLabel44.Size = New System.Drawing.Size(135, 20)
        Me.RadLabel44.TabIndex = 14
        Me.RadLabel44.Text = "Schulabschluss"
        '
        'RadDropDownList3_6
        '
        Me.RadDropDownList3_6.DropDownAnimationEnabled = True
        Me.RadDropDownList3_6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList3_6.Location = New System.Drawing.Point(610, 80)
        Me.RadDropDownList3_6.Name = "RadDropDownList3_6"
        Me.RadDropDownList3_6.Size = New System.Drawing.Size(300, 24)
        Me.RadDropDownList3_6.TabIndex = 15
        '
        'RadLabel45
        '
        Me.RadLabel45.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel45.Location = New System.Drawing.Point(470, 117)
        Me.RadLabel45.Name = "RadLabel45"
        Me.RadLabel45.Size = New System.Drawing.Size(135, 20)
        Me.RadLabel45.TabIndex = 16
        Me.RadLabel45.Text = "Ausbildungsabschluss"
        '
        'RadDropDownList3_7
        '
        Me.RadDropDownList3_7.DropDownAnimationEnabled = True
        Me.RadDropDownList3_7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDropDownList3_7.Location = New System.Drawing.Point(610, 115)
        Me.RadDropDownList3_7.Name = "RadDropDownList3_7"
        Me.RadDropDownList3_7.Size = New System.Drawing.Size(300, 24)
        Me.RadDropDownList3_7.TabIndex = 17
        '
        'RadLabel46
        '
        Me.RadLabel46.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel46.Location = New System.Drawing.Point(470, 152)
        Me.RadLabel46.Name = "RadLabel46"
        Me.RadLabel46.Size = New System.Drawing.Size(135, 20)
        Me.RadLabel46.TabIndex = 18
        Me.RadLabel46.Text = "Ausgeübte Tätigkeit"
        '
        'RadTextBox3_6
        '
        Me.RadTextBox3_6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox3_6.Location = New System.Drawing.Point(610, 150)
        Me.RadTextBox3_6.Name = "RadTextBox3_6"
        Me.RadTextBox3_6.Size = New System.Drawing.Size(260, 24)
        Me.RadTextBox3_6.TabIndex = 19
        '
        'RadButton6
        '
        Me.RadButton6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton6.Location = New System.Drawing.Point(875, 148)
        Me.RadButton6.Name = "RadButton6"
        Me.RadButton6.Size = New System.Drawing.Size(40, 28)
        Me.RadButton6.TabIndex = 20
        Me.RadButton6.Text = "..."
        '
        'RadLabel47
        '
        Me.RadLabel47.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel47.Location = New System.Drawing.Point(950, 47)
        Me.RadLabel47.Name = "RadLabel47"
        Me.RadLabel47.Size = New System.Drawing.Size(135, 20)
        Me.RadLabel47.TabIndex = 21
        Me.RadLabel47.Text = "Praktikum vom"
        '
        'RadTextBox3_2
        '
        Me.RadTextBox3_2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox3_2.Location = New System.Drawing.Point(1090, 45)
        Me.RadTextBox3_2.Name = "RadTextBox3_2"
        Me.RadTextBox3_2.Size = New System.Drawing.Size(120, 24)
        Me.RadTextBox3_2.TabIndex = 22
        '
        'RadDateTimePicker3_2
        '
        Me.RadDateTimePicker3_2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDateTimePicker3_2.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.RadDateTimePicker3_2.Location = New System.Drawing.Point(1220, 45)
        Me.RadDateTimePicker3_2.Name = "RadDateTimePicker3_2"
        Me.RadDateTimePicker3_2.Size = New System.Drawing.Size(120, 24)
        Me.RadDateTimePicker3_2.TabIndex = 23
        '
        'RadLabel48
        '
        Me.RadLabel48.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel48.Location = New System.Drawing.Point(950, 82)
        Me.RadLabel48.Name = "RadLabel48"
        Me.RadLabel48.Size = New System.Drawing.Size(135, 20)
        Me.RadLabel48.TabIndex = 24
        Me.RadLabel48.Text = "Praktikum bis"
        '
        'RadTextBox3_3
        '
        Me.RadTextBox3_3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox3_3.Location = New System.Drawing.Point(1090, 80)
        Me.RadTextBox3_3.Name = "RadTextBox3_3"
        Me.RadTextBox3_3.Size = New System.Drawing.Size(120, 24)
        Me.RadTextBox3_3.TabIndex = 25
        '
        'RadDateTimePicker3_3
        '
        Me.RadDateTimePicker3_3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadDateTimePicker3_3.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.RadDateTimePicker3_3.Location = New System.Drawing.Point(1220, 80)
        Me.RadDateTimePicker3_3.Name = "RadDateTimePicker3_3"
        Me.RadDateTimePicker3_3.Size = New System.Drawing.Size(120, 24)
        Me.RadDateTimePicker3_3.TabIndex = 26
        '
        'RadLabel37
        '
        Me.RadLabel37.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel37.Location = New System.Drawing.Point(950, 117)
        Me.RadLabel37.Name = "RadLabel37"
        Me.RadLabel37.Size = New System.Drawing.Size(135, 20)
        Me.RadLabel37.TabIndex = 27
        Me.RadLabel37.Text = "Weitere Infos"
        '
        'RadTextBox3_4
        '
        Me.RadTextBox3_4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox3_4.Location = New System.Drawing.Point(1090, 115)
        Me.RadTextBox3_4.Multiline = True
        Me.RadTextBox3_4.Name = "RadTextBox3_4"
        Me.RadTextBox3_4.Size = New System.Drawing.Size(300, 150)
        Me.RadTextBox3_4.TabIndex = 28
        '
        'RadTextBox3_5
        '
        Me.RadTextBox3_5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadTextBox3_5.Location = New System.Drawing.Point(20, 340)
        Me.RadTextBox3_5.Name = "RadTextBox3_5"
        Me.RadTextBox3_5.Size = New System.Drawing.Size(100, 24)
        Me.RadTextBox3_5.TabIndex = 29
        Me.RadTextBox3_5.Visible = False
        '
        'RadGridView17
        '
        Me.RadGridView17.BackColor = System.Drawing.Color.White
        Me.RadGridView17.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView17.ForeColor = System.Drawing.Color.Black
        Me.RadGridView17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView17.Location = New System.Drawing.Point(0, 0)
        GridViewDecimalColumn8.DataType = GetType(Integer)
        GridViewDecimalColumn8.EnableExpressionEditor = False
        GridViewDecimalColumn8.FieldName = "id"
        GridViewDecimalColumn8.HeaderText = "id"
        GridViewDecimalColumn8.IsVisible = False
        GridViewDecimalColumn8.Name = "id"
        GridViewDecimalColumn9.DataType = GetType(Integer)
        GridViewDecimalColumn9.EnableExpressionEditor = False
        GridViewDecimalColumn9.FieldName = "KontaktID"
        GridViewDecimalColumn9.HeaderText = "KontaktID"
        GridViewDecimalColumn9.IsVisible = False
        GridViewDecimalColumn9.Name = "KontaktID"
        GridViewTextBoxColumn11.EnableExpressionEditor = False
        GridViewTextBoxColumn11.FieldName = "Mitgliedsart"
        GridViewTextBoxColumn11.HeaderText = "Mitgliedsart"
        GridViewTextBoxColumn11.Name = "Mitgliedsart"
        GridViewTextBoxColumn11.Width = 200
        GridViewDecimalColumn10.DataType = GetType(Double)
        GridViewDecimalColumn10.EnableExpressionEditor = False
        GridViewDecimalColumn10.FieldName = "Beitrag"
        GridViewDecimalColumn10.FormatString = "{0:C2}"
        GridViewDecimalColumn10.HeaderText = "Beitrag"
        GridViewDecimalColumn10.Name = "Beitrag"
        GridViewDecimalColumn10.Width = 120
        GridViewDateTimeColumn7.EnableExpressionEditor = False
        GridViewDateTimeColumn7.FieldName = "Letzte_Zahlung"
        GridViewDateTimeColumn7.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn7.HeaderText = "Letzte Zahlung"
        GridViewDateTimeColumn7.Name = "Letzte_Zahlung"
        GridViewDateTimeColumn7.Width = 150
        GridViewDateTimeColumn8.EnableExpressionEditor = False
        GridViewDateTimeColumn8.FieldName = "Naechste_Zahlung"
        GridViewDateTimeColumn8.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn8.HeaderText = "Nächste Zahlung"
        GridViewDateTimeColumn8.Name = "Naechste_Zahlung"
        GridViewDateTimeColumn8.Width = 150
        GridViewTextBoxColumn12.EnableExpressionEditor = False
        GridViewTextBoxColumn12.FieldName = "Zahlung_Zeitraum"
        GridViewTextBoxColumn12.HeaderText = "Zahlungszeitraum"
        GridViewTextBoxColumn12.Name = "Zahlung_Zeitraum"
        GridViewTextBoxColumn12.Width = 150
        GridViewCheckBoxColumn2.EnableExpressionEditor = False
        GridViewCheckBoxColumn2.FieldName = "Bezahlt"
        GridViewCheckBoxColumn2.HeaderText = "Bezahlt"
        GridViewCheckBoxColumn2.Name = "Bezahlt"
        GridViewCheckBoxColumn2.Width = 80
        GridViewTextBoxColumn13.EnableExpressionEditor = False
        GridViewTextBoxColumn13.FieldName = "Status"
        GridViewTextBoxColumn13.HeaderText = "Status"
        GridViewTextBoxColumn13.Name = "Status"
        GridViewTextBoxColumn13.Width = 120
        Me.RadGridView17.MasterTemplate.AllowEditRow = False
        Me.RadGridView17.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn8, GridViewDecimalColumn9, GridViewTextBoxColumn11, GridViewDecimalColumn10, GridViewDateTimeColumn7, GridViewDateTimeColumn8, GridViewTextBoxColumn12, GridViewCheckBoxColumn2, GridViewTextBoxColumn13})
        Me.RadGridView17.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView17.MasterTemplate.EnableGrouping = False
        Me.RadGridView17.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.RadGridView17.Name = "RadGridView17"
        Me.RadGridView17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView17.ShowGroupPanel = False
        Me.RadGridView17.Size = New System.Drawing.Size(1425, 420)
        Me.RadGridView17.TabIndex = 3
        Me.RadGridView17.TabStop = False
        Me.RadGridView17.Visible = False
        '
        'RadGridView18
        '
        Me.RadGridView18.BackColor = System.Drawing.Color.White
        Me.RadGridView18.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView18.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView18.ForeColor = System.Drawing.Color.Black
        Me.RadGridView18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView18.Location = New System.Drawing.Point(0, 0)
        Me.RadGridView18.MasterTemplate.AllowEditRow = False
        Me.RadGridView18.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView18.MasterTemplate.EnableGrouping = False
        Me.RadGridView18.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.RadGridView18.Name = "RadGridView18"
        Me.RadGridView18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView18.ShowGroupPanel = False
        Me.RadGridView18.Size = New System.Drawing.Size(1425, 420)
        Me.RadGridView18.TabIndex = 4
        Me.RadGridView18.TabStop = False
        Me.RadGridView18.Visible = False
        '
        'RadGridView19
        '
        Me.RadGridView19.BackColor = System.Drawing.Color.White
        Me.RadGridView19.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView19.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView19.ForeColor = System.Drawing.Color.Black
        Me.RadGridView19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView19.Location = New System.Drawing.Point(0, 0)
        Me.RadGridView19.MasterTemplate.AllowEditRow = False
        Me.RadGridView19.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView19.MasterTemplate.EnableGrouping = False
        Me.RadGridView19.MasterTemplate.ViewDefinition = TableViewDefinition6
        Me.RadGridView19.Name = "RadGridView19"
        Me.RadGridView19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView19.ShowGroupPanel = False
        Me.RadGridView19.Size = New System.Drawing.Size(1425, 420)
        Me.RadGridView19.TabIndex = 5
        Me.RadGridView19.TabStop = False
        Me.RadGridView19.Visible = False
        '
        'RadGridView3
        '
        Me.RadGridView3.BackColor = System.Drawing.Color.White
        Me.RadGridView3.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView3.ForeColor = System.Drawing.Color.Black
        Me.RadGridView3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView3.Location = New System.Drawing.Point(0, 0)
        Me.RadGridView3.MasterTemplate.AllowEditRow = False
        Me.RadGridView3.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView3.MasterTemplate.EnableGrouping = False
        Me.RadGridView3.MasterTemplate.ViewDefinition = TableViewDefinition7
        Me.RadGridView3.Name = "RadGridView3"
        Me.RadGridView3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView3.ShowGroupPanel = False
        Me.RadGridView3.Size = New System.Drawing.Size(1425, 420)
        Me.RadGridView3.TabIndex = 6
        Me.RadGridView3.TabStop = False
        Me.RadGridView3.Visible = False
        '
        'RadGridView4
        '
        Me.RadGridView4.BackColor = System.Drawing.Color.White
        Me.RadGridView4.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView4.ForeColor = System.Drawing.Color.Black
        Me.RadGridView4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView4.Location = New System.Drawing.Point(0, 0)
        GridViewDecimalColumn11.DataType = GetType(Integer)
        GridViewDecimalColumn11.EnableExpressionEditor = False
        GridViewDecimalColumn11.FieldName = "id"
        GridViewDecimalColumn11.HeaderText = "id"
        GridViewDecimalColumn11.IsVisible = False
        GridViewDecimalColumn11.Name = "id"
        GridViewDecimalColumn12.DataType = GetType(Integer)
        GridViewDecimalColumn12.EnableExpressionEditor = False
        GridViewDecimalColumn12.FieldName = "KontaktID"
        GridViewDecimalColumn12.HeaderText = "KontaktID"
        GridViewDecimalColumn12.IsVisible = False
        GridViewDecimalColumn12.Name = "KontaktID"
        GridViewDateTimeColumn9.EnableExpressionEditor = False
        GridViewDateTimeColumn9.FieldName = "Geburtsdatum"
        GridViewDateTimeColumn9.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn9.HeaderText = "Geburtsdatum"
        GridViewDateTimeColumn9.Name = "Geburtsdatum"
        GridViewDateTimeColumn9.Width = 120
        GridViewTextBoxColumn14.EnableExpressionEditor = False
        GridViewTextBoxColumn14.FieldName = "Adresse Zusatz2"
        GridViewTextBoxColumn14.HeaderText = "Adresse Zusatz 2"
        GridViewTextBoxColumn14.Name = "Adresse Zusatz2"
        GridViewTextBoxColumn14.Width = 200
        GridViewTextBoxColumn15.EnableExpressionEditor = False
        GridViewTextBoxColumn15.FieldName = "Landesverband"
        GridViewTextBoxColumn15.HeaderText = "Landesverband"
        GridViewTextBoxColumn15.Name = "Landesverband"
        GridViewTextBoxColumn15.Width = 150
        GridViewTextBoxColumn16.EnableExpressionEditor = False
        GridViewTextBoxColumn16.FieldName = "Arbeitskreis"
        GridViewTextBoxColumn16.HeaderText = "Arbeitskreis"
        GridViewTextBoxColumn16.Name = "Arbeitskreis"
        GridViewTextBoxColumn16.Width = 150
        GridViewDateTimeColumn10.EnableExpressionEditor = False
        GridViewDateTimeColumn10.FieldName = "Eintrittsdatum"
        GridViewDateTimeColumn10.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn10.HeaderText = "Eintrittsdatum"
        GridViewDateTimeColumn10.Name = "Eintrittsdatum"
        GridViewDateTimeColumn10.Width = 120
        GridViewDateTimeColumn11.EnableExpressionEditor = False
        GridViewDateTimeColumn11.FieldName = "Eintrittsbest"
        GridViewDateTimeColumn11.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn11.HeaderText = "Eintrittsbest."
        GridViewDateTimeColumn11.Name = "Eintrittsbest"
        GridViewDateTimeColumn11.Width = 120
        GridViewDateTimeColumn12.EnableExpressionEditor = False
        GridViewDateTimeColumn12.FieldName = "Austrittsdatum"
        GridViewDateTimeColumn12.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn12.HeaderText = "Austrittsdatum"
        GridViewDateTimeColumn12.Name = "Austrittsdatum"
        GridViewDateTimeColumn12.Width = 120
        GridViewTextBoxColumn17.EnableExpressionEditor = False
        GridViewTextBoxColumn17.FieldName = "Vat_id"
        GridViewTextBoxColumn17.HeaderText = "USt-IdNr."
        GridViewTextBoxColumn17.Name = "Vat_id"
        GridViewTextBoxColumn17.Width = 120
        GridViewTextBoxColumn18.EnableExpressionEditor = False
        GridViewTextBoxColumn18.FieldName = "Sonstige_Merkmale"
        GridViewTextBoxColumn18.HeaderText = "Sonstige Merkmale"
        GridViewTextBoxColumn18.Name = "Sonstige_Merkmale"
        GridViewTextBoxColumn18.Width = 300
        GridViewTextBoxColumn19.EnableExpressionEditor = False
        GridViewTextBoxColumn19.FieldName = "KontaktNr_NAV"
        GridViewTextBoxColumn19.HeaderText = "Kontakt-Nr. NAV"
        GridViewTextBoxColumn19.Name = "KontaktNr_NAV"
        GridViewTextBoxColumn19.Width = 120
        GridViewCheckBoxColumn3.EnableExpressionEditor = False
        GridViewCheckBoxColumn3.FieldName = "Zeitung"
        GridViewCheckBoxColumn3.HeaderText = "Zeitung"
        GridViewCheckBoxColumn3.Name = "Zeitung"
        GridViewCheckBoxColumn3.Width = 80
        Me.RadGridView4.MasterTemplate.AllowEditRow = False
        Me.RadGridView4.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn11, GridViewDecimalColumn12, GridViewDateTimeColumn9, GridViewTextBoxColumn14, GridViewTextBoxColumn15, GridViewTextBoxColumn16, GridViewDateTimeColumn10, GridViewDateTimeColumn11, GridViewDateTimeColumn12, GridViewTextBoxColumn17, GridViewTextBoxColumn18, GridViewTextBoxColumn19, GridViewCheckBoxColumn3})
        Me.RadGridView4.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView4.MasterTemplate.EnableGrouping = False
        Me.RadGridView4.MasterTemplate.ViewDefinition = TableViewDefinition8
        Me.RadGridView4.Name = "RadGridView4"
        Me.RadGridView4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView4.ShowGroupPanel = False
        Me.RadGridView4.Size = New System.Drawing.Size(1425, 420)
        Me.RadGridView4.TabIndex = 7
        Me.RadGridView4.TabStop = False
        Me.RadGridView4.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.RadButton4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.RadButton5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.RadButton2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.RadButton3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.RadButton7)
        Me.SplitContainer1.Panel1.Controls.Add(Me.RadButton8)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListView1)
        Me.SplitContainer1.Size = New System.Drawing.Size(1425, 419)
        Me.SplitContainer1.SplitterDistance = 560
        Me.SplitContainer1.TabIndex = 8
        Me.SplitContainer1.Visible = False
        '
        'RadButton4
        '
        Me.RadButton4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton4.Location = New System.Drawing.Point(5, 5)
        Me.RadButton4.Name = "RadButton4"
        Me.RadButton4.Size = New System.Drawing.Size(175, 30)
        Me.RadButton4.TabIndex = 0
        Me.RadButton4.Text = "Aktualisieren"
        '
        'RadButton5
        '
        Me.RadButton5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton5.Location = New System.Drawing.Point(185, 5)
        Me.RadButton5.Name = "RadButton5"
        Me.RadButton5.Size = New System.Drawing.Size(175, 30)
        Me.RadButton5.TabIndex = 1
        Me.RadButton5.Text = "Neuer Ordner"
        '
        'RadButton2
        '
        Me.RadButton2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton2.Location = New System.Drawing.Point(365, 5)
        Me.RadButton2.Name = "RadButton2"
        Me.RadButton2.Size = New System.Drawing.Size(175, 30)
        Me.RadButton2.TabIndex = 2
        Me.RadButton2.Text = "Datei hinzufügen"
        '
        'RadButton3
        '
        Me.RadButton3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton3.Location = New System.Drawing.Point(5, 40)
        Me.RadButton3.Name = "RadButton3"
        Me.RadButton3.Size = New System.Drawing.Size(175, 30)
        Me.RadButton3.TabIndex = 3
        Me.RadButton3.Text = "Löschen"
        '
        'RadButton7
        '
        Me.RadButton7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton7.Location = New System.Drawing.Point(185, 40)
        Me.RadButton7.Name = "RadButton7"
        Me.RadButton7.Size = New System.Drawing.Size(175, 30)
        Me.RadButton7.TabIndex = 4
        Me.RadButton7.Text = "Scan importieren"
        Me.RadButton7.Visible = False
        '
        'RadButton8
        '
        Me.RadButton8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton8.Location = New System.Drawing.Point(365, 40)
        Me.RadButton8.Name = "RadButton8"
        Me.RadButton8.Size = New System.Drawing.Size(175, 30)
        Me.RadButton8.TabIndex = 5
        Me.RadButton8.Text = "Volltextsuche"
        '
        'TreeView1
        '
        Me.TreeView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TreeView1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.TreeView1.HideSelection = False
        Me.TreeView1.Location = New System.Drawing.Point(5, 76)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(550, 338)
        Me.TreeView1.TabIndex = 6
        '
        'ListView1
        '
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(861, 419)
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'RadPanel9
        '
        Me.RadPanel9.Controls.Add(Me.RadGridView2)
        Me.RadPanel9.Controls.Add(Me.RadButton12)
        Me.RadPanel9.Controls.Add(Me.RadButton9)
        Me.RadPanel9.Controls.Add(Me.RadButton14)
        Me.RadPanel9.Controls.Add(Me.RadButton10)
        Me.RadPanel9.Controls.Add(Me.RadButton13)
        Me.RadPanel9.Controls.Add(Me.RadPdfViewerNavigator1)
        Me.RadPanel9.Controls.Add(Me.RadPdfViewer1)
        Me.RadPanel9.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel9.Name = "RadPanel9"
        Me.RadPanel9.Size = New System.Drawing.Size(1425, 419)
        Me.RadPanel9.TabIndex = 9
        Me.RadPanel9.Visible = False
        '
        'RadGridView2
        '
        Me.RadGridView2.BackColor = System.Drawing.Color.White
        Me.RadGridView2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView2.ForeColor = System.Drawing.Color.Black
        Me.RadGridView2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView2.Location = New System.Drawing.Point(0, 0)
        GridViewCommandColumn1.FieldName = "Docid"
        GridViewCommandColumn1.HeaderText = "Anzeige"
        GridViewCommandColumn1.Name = "CommandColumn2_1"
        GridViewCommandColumn1.DefaultText = "Anzeige"
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 70
        GridViewDecimalColumn13.DataType = GetType(Integer)
        GridViewDecimalColumn13.EnableExpressionEditor = False
        GridViewDecimalColumn13.FieldName = "id"
        GridViewDecimalColumn13.HeaderText = "id"
        GridViewDecimalColumn13.IsVisible = False
        GridViewDecimalColumn13.Name = "id"
        GridViewDecimalColumn14.DataType = GetType(Integer)
        GridViewDecimalColumn14.EnableExpressionEditor = False
        GridViewDecimalColumn14.FieldName = "Docid"
        GridViewDecimalColumn14.HeaderText = "Docid"
        GridViewDecimalColumn14.IsVisible = False
        GridViewDecimalColumn14.Name = "Docid"
        GridViewDateTimeColumn13.EnableExpressionEditor = False
        GridViewDateTimeColumn13.FieldName = "Datum"
        GridViewDateTimeColumn13.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn13.HeaderText = "Datum"
        GridViewDateTimeColumn13.Name = "Datum"
        GridViewDateTimeColumn13.Width = 120
        GridViewTextBoxColumn20.EnableExpressionEditor = False
        GridViewTextBoxColumn20.FieldName = "Dateiname"
        GridViewTextBoxColumn20.HeaderText = "Dateiname"
        GridViewTextBoxColumn20.Name = "Dateiname"
        GridViewTextBoxColumn20.Width = 420
        Me.RadGridView2.MasterTemplate.AllowAddNewRow = False
        Me.RadGridView2.MasterTemplate.AllowDeleteRow = False
        Me.RadGridView2.MasterTemplate.AllowEditRow = False
        Me.RadGridView2.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCommandColumn1, GridViewDecimalColumn13, GridViewDecimalColumn14, GridViewDateTimeColumn13, GridViewTextBoxColumn20})
        Me.RadGridView2.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView2.MasterTemplate.EnableGrouping = False
        Me.RadGridView2.MasterTemplate.ViewDefinition = TableViewDefinition9
        Me.RadGridView2.Name = "RadGridView2"
        Me.RadGridView2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView2.ShowGroupPanel = False
        Me.RadGridView2.Size = New System.Drawing.Size(650, 419)
        Me.RadGridView2.TabIndex = 0
        Me.RadGridView2.TabStop = False
        Me.RadGridView2.Visible = True
        '
        'RadButton12
        '
        Me.RadButton12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton12.Location = New System.Drawing.Point(658, 10)
        Me.RadButton12.Name = "RadButton12"
        Me.RadButton12.Size = New System.Drawing.Size(170, 30)
        Me.RadButton12.TabIndex = 1
        Me.RadButton12.Text = "Dokumente anzeigen"
        '
        'RadButton9
        '
        Me.RadButton9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton9.Location = New System.Drawing.Point(658, 45)
        Me.RadButton9.Name = "RadButton9"
        Me.RadButton9.Size = New System.Drawing.Size(170, 30)
        Me.RadButton9.TabIndex = 2
        Me.RadButton9.Text = "Volltextsuche"
        '
        'RadButton14
        '
        Me.RadButton14.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton14.Location = New System.Drawing.Point(658, 80)
        Me.RadButton14.Name = "RadButton14"
        Me.RadButton14.Size = New System.Drawing.Size(170, 30)
        Me.RadButton14.TabIndex = 3
        Me.RadButton14.Text = "Dokumente hinzufügen"
        '
        'RadButton10
        '
        Me.RadButton10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton10.Location = New System.Drawing.Point(658, 115)
        Me.RadButton10.Name = "RadButton10"
        Me.RadButton10.Size = New System.Drawing.Size(170, 30)
        Me.RadButton10.TabIndex = 4
        Me.RadButton10.Text = "Scan importieren"
        '
        'RadButton13
        '
        Me.RadButton13.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton13.Location = New System.Drawing.Point(658, 150)
        Me.RadButton13.Name = "RadButton13"
        Me.RadButton13.Size = New System.Drawing.Size(170, 30)
        Me.RadButton13.TabIndex = 5
        Me.RadButton13.Text = "Dokument löschen"
        '
        'RadPdfViewerNavigator1
        '
        Me.RadPdfViewerNavigator1.AssociatedViewer = Me.RadPdfViewer1
        Me.RadPdfViewerNavigator1.Location = New System.Drawing.Point(835, 0)
        Me.RadPdfViewerNavigator1.Name = "RadPdfViewerNavigator1"
        Me.RadPdfViewerNavigator1.Size = New System.Drawing.Size(585, 38)
        Me.RadPdfViewerNavigator1.TabIndex = 6
        '
        'RadPdfViewer1
        '
        Me.RadPdfViewer1.Location = New System.Drawing.Point(835, 40)
        Me.RadPdfViewer1.Name = "RadPdfViewer1"
        Me.RadPdfViewer1.Size = New System.Drawing.Size(585, 378)
        Me.RadPdfViewer1.TabIndex = 7
        '
        'PeldatecDataSet11
        '
        Me.PeldatecDataSet11.DataSetName = "PELDATECDataSet1"
        Me.PeldatecDataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'PELDATECDataSetBindingSource
        '
        Me.PELDATECDataSetBindingSource.DataSource = Me.PeldatecDataSet11
        Me.PELDATECDataSetBindingSource.Position = 0
        '
        'KampagnenBindingSource
        '
        Me.KampagnenBindingSource.DataMember = "kampagnen"
        Me.KampagnenBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'SpendenartBindingSource
        '
        Me.SpendenartBindingSource.DataMember = "spendenart"
        Me.SpendenartBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'SpendenzweckBindingSource
        '
        Me.SpendenzweckBindingSource.DataMember = "spendenzweck"
        Me.SpendenzweckBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'ZahlungsmethodeBindingSource
        '
        Me.ZahlungsmethodeBindingSource.DataMember = "zahlungsmethode"
        Me.ZahlungsmethodeBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'EinrichtungBindingSource
        '
        Me.EinrichtungBindingSource.DataMember = "einrichtung"
        Me.EinrichtungBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'StatusBindingSource
        '
        Me.StatusBindingSource.DataMember = "status"
        Me.StatusBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'SpendenBindingSource
        '
        Me.SpendenBindingSource.DataMember = "spenden"
        Me.SpendenBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'KontaktlisteBindingSource
        '
        Me.KontaktlisteBindingSource.DataMember = "kontaktliste"
        Me.KontaktlisteBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'KontaktlisteBindingSource2
        '
        Me.KontaktlisteBindingSource2.DataMember = "kontaktliste"
        Me.KontaktlisteBindingSource2.DataSource = Me.PeldatecDataSet11
        '
        'VeranstaltungsteilnehmerabfrageBindingSource
        '
        Me.VeranstaltungsteilnehmerabfrageBindingSource.DataMember = "veranstaltungsteilnehmerabfrage"
        Me.VeranstaltungsteilnehmerabfrageBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'MitgliedsbeitraegeBindingSource
        '
        '
        'AusbildungBindingSource
        '
        '
        'BankdatenBindingSource
        '
        '
        'RechnungslisteBindingSource
        '
        '
        'SonstigedatenBindingSource1
        '
        '
        'MitgliedsbeitraegeTableAdapter
        '
        Me.MitgliedsbeitraegeTableAdapter.ClearBeforeFill = True
        '
        'BankdatenTableAdapter
        '
        Me.BankdatenTableAdapter.ClearBeforeFill = True
        '
        'BankdatenTableAdapter1
        '
        Me.BankdatenTableAdapter1.ClearBeforeFill = True
        '
        'KampagnenTableAdapter
        '
        Me.KampagnenTableAdapter.ClearBeforeFill = True
        '
        'KampagnenTableAdapter1
        '
        Me.KampagnenTableAdapter1.ClearBeforeFill = True
        '
        'SpendenartTableAdapter
        '
        Me.SpendenartTableAdapter.ClearBeforeFill = True
        '
        'SpendenartTableAdapter1
        '
        Me.SpendenartTableAdapter1.ClearBeforeFill = True
        '
        'SpendenzweckTableAdapter
        '
        Me.SpendenzweckTableAdapter.ClearBeforeFill = True
        '
        'SpendenzweckTableAdapter1
        '
        Me.SpendenzweckTableAdapter1.ClearBeforeFill = True
        '
        'ZahlungsmethodeTableAdapter
        '
        Me.ZahlungsmethodeTableAdapter.ClearBeforeFill = True
        '
        'ZahlungsmethodeTableAdapter1
        '
        Me.ZahlungsmethodeTableAdapter1.ClearBeforeFill = True
        '
        'EinrichtungTableAdapter
        '
        Me.EinrichtungTableAdapter.ClearBeforeFill = True
        '
        'EinrichtungTableAdapter1
        '
        Me.EinrichtungTableAdapter1.ClearBeforeFill = True
        '
        'StatusTableAdapter
        '
        Me.StatusTableAdapter.ClearBeforeFill = True
        '
        'StatusTableAdapter1
        '
        Me.StatusTableAdapter1.ClearBeforeFill = True
        '
        'SpendenTableAdapter
        '
        Me.SpendenTableAdapter.ClearBeforeFill = True
        '
        'VeranstaltungsteilnehmerabfrageTableAdapter
        '
        Me.VeranstaltungsteilnehmerabfrageTableAdapter.ClearBeforeFill = True
        '
        'RechnungslisteTableAdapter
        '
        Me.RechnungslisteTableAdapter.ClearBeforeFill = True
        '
        'SonstigedatenTableAdapter
        '
        Me.SonstigedatenTableAdapter.ClearBeforeFill = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'CommandBarSeparator7
        '
        Me.CommandBarSeparator7.DisplayName = "CommandBarSeparator7"
        Me.CommandBarSeparator7.Name = "CommandBarSeparator7"
        Me.CommandBarSeparator7.VisibleInOverflowMenu = False
        '
        'CommandBarLabel4
        '
        Me.CommandBarLabel4.DisplayName = "CommandBarLabel4"
        Me.CommandBarLabel4.Name = "CommandBarLabel4"
        Me.CommandBarLabel4.Text = "Kontakte:"
        '
        'CommandBarSeparator23
        '
        Me.CommandBarSeparator23.DisplayName = "CommandBarSeparator23"
        Me.CommandBarSeparator23.Name = "CommandBarSeparator23"
        Me.CommandBarSeparator23.VisibleInOverflowMenu = False
        '
        'CommandBarButton10
        '
        Me.CommandBarButton10.DisplayName = "CommandBarButton10"
        Me.CommandBarButton10.DrawText = True
        Me.CommandBarButton10.Name = "CommandBarButton10"
        Me.CommandBarButton10.Text = "Filter"
        '
        'CommandBarButton11
        '
        Me.CommandBarButton11.DisplayName = "CommandBarButton11"
        Me.CommandBarButton11.DrawText = True
        Me.CommandBarButton11.Name = "CommandBarButton11"
        Me.CommandBarButton11.Text = "Filter aufheben"
        '
        'CommandBarSeparator22
        '
        Me.CommandBarSeparator22.DisplayName = "CommandBarSeparator22"
        Me.CommandBarSeparator22.Name = "CommandBarSeparator22"
        Me.CommandBarSeparator22.VisibleInOverflowMenu = False
        '
        'CommandBarButton1
        '
        Me.CommandBarButton1.DisplayName = "CommandBarButton1"
        Me.CommandBarButton1.DrawText = True
        Me.CommandBarButton1.Name = "CommandBarButton1"
        Me.CommandBarButton1.Text = "Liste aktualisieren"
        '
        'CommandBarSeparator8
        '
        Me.CommandBarSeparator8.DisplayName = "CommandBarSeparator8"
        Me.CommandBarSeparator8.Name = "CommandBarSeparator8"
        Me.CommandBarSeparator8.VisibleInOverflowMenu = False
        '
        'RadBindingNavigator1FirstStrip
        '
        Me.RadBindingNavigator1FirstStrip.DisplayName = "RadBindingNavigator1FirstStrip"
        Me.RadBindingNavigator1FirstStrip.Items.AddRange(New Telerik.WinControls.RadItem() {Me.CommandBarSeparator7, Me.CommandBarLabel4, Me.CommandBarSeparator23, Me.CommandBarButton10, Me.CommandBarButton11, Me.CommandBarSeparator22, Me.CommandBarButton1, Me.CommandBarSeparator8})
        Me.RadBindingNavigator1FirstStrip.Name = "RadBindingNavigator1FirstStrip"
        '
        'CommandBarSeparator5
        '
        Me.CommandBarSeparator5.DisplayName = "CommandBarSeparator5"
        Me.CommandBarSeparator5.Name = "CommandBarSeparator5"
        Me.CommandBarSeparator5.VisibleInOverflowMenu = False
        '
        'CommandBarLabel2
        '
        Me.CommandBarLabel2.DisplayName = "CommandBarLabel2"
        Me.CommandBarLabel2.Name = "CommandBarLabel2"
        Me.CommandBarLabel2.Text = "Kontakt:"
        '
        'CommandBarButton2
        '
        Me.CommandBarButton2.DisplayName = "CommandBarButton2"
        Me.CommandBarButton2.DrawText = True
        Me.CommandBarButton2.Name = "CommandBarButton2"
        Me.CommandBarButton2.Text = "Speichern"
        '
        'CommandBarSeparator6
        '
        Me.CommandBarSeparator6.DisplayName = "CommandBarSeparator6"
        Me.CommandBarSeparator6.Name = "CommandBarSeparator6"
        Me.CommandBarSeparator6.VisibleInOverflowMenu = False
        '
        'CommandBarButton20
        '
        Me.CommandBarButton20.DisplayName = "CommandBarButton20"
        Me.CommandBarButton20.DrawText = True
        Me.CommandBarButton20.Name = "CommandBarButton20"
        Me.CommandBarButton20.Text = "Neuer Brief"
        '
        'CommandBarSeparator26
        '
        Me.CommandBarSeparator26.DisplayName = "CommandBarSeparator26"
        Me.CommandBarSeparator26.Name = "CommandBarSeparator26"
        Me.CommandBarSeparator26.VisibleInOverflowMenu = False
        '
        'RadBindingNavigator1SecondStrip
        '
        Me.RadBindingNavigator1SecondStrip.DisplayName = "RadBindingNavigator1SecondStrip"
        Me.RadBindingNavigator1SecondStrip.Items.AddRange(New Telerik.WinControls.RadItem() {Me.CommandBarSeparator5, Me.CommandBarLabel2, Me.CommandBarButton2, Me.CommandBarSeparator6, Me.CommandBarButton20, Me.CommandBarSeparator26})
        Me.RadBindingNavigator1SecondStrip.Name = "RadBindingNavigator1SecondStrip"
        '
        'RadBindingNavigator1RowElement
        '
        Me.RadBindingNavigator1RowElement.MinSize = New System.Drawing.Size(25, 25)
        Me.RadBindingNavigator1RowElement.Name = "RadBindingNavigator1RowElement"
        Me.RadBindingNavigator1RowElement.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.RadBindingNavigator1FirstStrip, Me.RadBindingNavigator1SecondStrip})
        '
        'RadBindingNavigator2MoveFirstItem
        '
        Me.RadBindingNavigator2MoveFirstItem.DisplayName = "RadBindingNavigator2MoveFirstItem"
        Me.RadBindingNavigator2MoveFirstItem.DrawText = True
        Me.RadBindingNavigator2MoveFirstItem.Name = "RadBindingNavigator2MoveFirstItem"
        Me.RadBindingNavigator2MoveFirstItem.Text = "|<"
        '
        'CommandBarSeparator9
        '
        Me.CommandBarSeparator9.DisplayName = "CommandBarSeparator9"
        Me.CommandBarSeparator9.Name = "CommandBarSeparator9"
        Me.CommandBarSeparator9.VisibleInOverflowMenu = False
        '
        'RadBindingNavigator2MovePreviousItem
        '
        Me.RadBindingNavigator2MovePreviousItem.DisplayName = "RadBindingNavigator2MovePreviousItem"
        Me.RadBindingNavigator2MovePreviousItem.DrawText = True
        Me.RadBindingNavigator2MovePreviousItem.Name = "RadBindingNavigator2MovePreviousItem"
        Me.RadBindingNavigator2MovePreviousItem.Text = "<"
        '
        'CommandBarSeparator10
        '
        Me.CommandBarSeparator10.DisplayName = "CommandBarSeparator10"
        Me.CommandBarSeparator10.Name = "CommandBarSeparator10"
        Me.CommandBarSeparator10.VisibleInOverflowMenu = False
        '
        'RadBindingNavigator2PositionItem
        '
        Me.RadBindingNavigator2PositionItem.DisplayName = "RadBindingNavigator2PositionItem"
        Me.RadBindingNavigator2PositionItem.Name = "RadBindingNavigator2PositionItem"
        '
        'RadBindingNavigator2CountItem
        '
        Me.RadBindingNavigator2CountItem.DisplayName = "RadBindingNavigator2CountItem"
        Me.RadBindingNavigator2CountItem.Name = "RadBindingNavigator2CountItem"
        Me.RadBindingNavigator2CountItem.Text = "von 0"
        '
        'CommandBarSeparator11
        '
        Me.CommandBarSeparator11.DisplayName = "CommandBarSeparator11"
        Me.CommandBarSeparator11.Name = "CommandBarSeparator11"
        Me.CommandBarSeparator11.VisibleInOverflowMenu = False
        '
        'RadBindingNavigator2MoveNextItem
        '
        Me.RadBindingNavigator2MoveNextItem.DisplayName = "RadBindingNavigator2MoveNextItem"
        Me.RadBindingNavigator2MoveNextItem.DrawText = True
        Me.RadBindingNavigator2MoveNextItem.Name = "RadBindingNavigator2MoveNextItem"
        Me.RadBindingNavigator2MoveNextItem.Text = ">"
        '
        'CommandBarSeparator12
        '
        Me.CommandBarSeparator12.DisplayName = "CommandBarSeparator12"
        Me.CommandBarSeparator12.Name = "CommandBarSeparator12"
        Me.CommandBarSeparator12.VisibleInOverflowMenu = False
        '
        'RadBindingNavigator2MoveLastItem
        '
        Me.RadBindingNavigator2MoveLastItem.DisplayName = "RadBindingNavigator2MoveLastItem"
        Me.RadBindingNavigator2MoveLastItem.DrawText = True
        Me.RadBindingNavigator2MoveLastItem.Name = "RadBindingNavigator2MoveLastItem"
        Me.RadBindingNavigator2MoveLastItem.Text = ">|"
        '
        'RadBindingNavigator2FirstStrip
        '
        Me.RadBindingNavigator2FirstStrip.DisplayName = "RadBindingNavigator2FirstStrip"
        Me.RadBindingNavigator2FirstStrip.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadBindingNavigator2MoveFirstItem, Me.CommandBarSeparator9, Me.RadBindingNavigator2MovePreviousItem, Me.CommandBarSeparator10, Me.RadBindingNavigator2PositionItem, Me.RadBindingNavigator2CountItem, Me.CommandBarSeparator11, Me.RadBindingNavigator2MoveNextItem, Me.CommandBarSeparator12, Me.RadBindingNavigator2MoveLastItem})
        Me.RadBindingNavigator2FirstStrip.Name = "RadBindingNavigator2FirstStrip"
        '
        'CommandBarSeparator13
        '
        Me.CommandBarSeparator13.DisplayName = "CommandBarSeparator13"
        Me.CommandBarSeparator13.Name = "CommandBarSeparator13"
        Me.CommandBarSeparator13.VisibleInOverflowMenu = False
        '
        'CommandBarButton4
        '
        Me.CommandBarButton4.DisplayName = "CommandBarButton4"
        Me.CommandBarButton4.DrawText = True
        Me.CommandBarButton4.Name = "CommandBarButton4"
        Me.CommandBarButton4.Text = "Neu"
        '
        'CommandBarSeparator14
        '
        Me.CommandBarSeparator14.DisplayName = "CommandBarSeparator14"
        Me.CommandBarSeparator14.Name = "CommandBarSeparator14"
        Me.CommandBarSeparator14.VisibleInOverflowMenu = False
        '
        'CommandBarButton5
        '
        Me.CommandBarButton5.DisplayName = "CommandBarButton5"
        Me.CommandBarButton5.DrawText = True
        Me.CommandBarButton5.Name = "CommandBarButton5"
        Me.CommandBarButton5.Text = "Löschen"
        '
        'CommandBarSeparator15
        '
        Me.CommandBarSeparator15.DisplayName = "CommandBarSeparator15"
        Me.CommandBarSeparator15.Name = "CommandBarSeparator15"
        Me.CommandBarSeparator15.VisibleInOverflowMenu = False
        '
        'CommandBarButton3
        '
        Me.CommandBarButton3.DisplayName = "CommandBarButton3"
        Me.CommandBarButton3.DrawText = True
        Me.CommandBarButton3.Name = "CommandBarButton3"
        Me.CommandBarButton3.Text = "Speichern"
        '
        'CommandBarSeparator16
        '
        Me.CommandBarSeparator16.DisplayName = "CommandBarSeparator16"
        Me.CommandBarSeparator16.Name = "CommandBarSeparator16"
        Me.CommandBarSeparator16.VisibleInOverflowMenu = False
        '
        'CommandBarLabel5
        '
        Me.CommandBarLabel5.DisplayName = "CommandBarLabel5"
        Me.CommandBarLabel5.Name = "CommandBarLabel5"
        Me.CommandBarLabel5.Text = "Gesamtbetrag: 0 €"
        '
        'CommandBarSeparator20
        '
        Me.CommandBarSeparator20.DisplayName = "CommandBarSeparator20"
        Me.CommandBarSeparator20.Name = "CommandBarSeparator20"
        Me.CommandBarSeparator20.VisibleInOverflowMenu = False
        '
        'CommandBarLabel3
        '
        Me.CommandBarLabel3.DisplayName = "CommandBarLabel3"
        Me.CommandBarLabel3.Name = "CommandBarLabel3"
        Me.CommandBarLabel3.Text = "Briefe:"
        '
        'CommandBarButton6
        '
        Me.CommandBarButton6.DisplayName = "CommandBarButton6"
        Me.CommandBarButton6.DrawText = True
        Me.CommandBarButton6.Name = "CommandBarButton6"
        Me.CommandBarButton6.Text = "Spendenbeschg."
        '
        'CommandBarSeparator17
        '
        Me.CommandBarSeparator17.DisplayName = "CommandBarSeparator17"
        Me.CommandBarSeparator17.Name = "CommandBarSeparator17"
        Me.CommandBarSeparator17.VisibleInOverflowMenu = False
        '
        'CommandBarButton7
        '
        Me.CommandBarButton7.DisplayName = "CommandBarButton7"
        Me.CommandBarButton7.DrawText = True
        Me.CommandBarButton7.Name = "CommandBarButton7"
        Me.CommandBarButton7.Text = "Dank Einzelspende"
        '
        'CommandBarSeparator18
        '
        Me.CommandBarSeparator18.DisplayName = "CommandBarSeparator18"
        Me.CommandBarSeparator18.Name = "CommandBarSeparator18"
        Me.CommandBarSeparator18.VisibleInOverflowMenu = False
        '
        'CommandBarButton8
        '
        Me.CommandBarButton8.DisplayName = "CommandBarButton8"
        Me.CommandBarButton8.DrawText = True
        Me.CommandBarButton8.Name = "CommandBarButton8"
        Me.CommandBarButton8.Text = "Dank Dauerspende"
        '
        'CommandBarSeparator19
        '
        Me.CommandBarSeparator19.DisplayName = "CommandBarSeparator19"
        Me.CommandBarSeparator19.Name = "CommandBarSeparator19"
        Me.CommandBarSeparator19.VisibleInOverflowMenu = False
        '
        'CommandBarButton9
        '
        Me.CommandBarButton9.DisplayName = "CommandBarButton9"
        Me.CommandBarButton9.DrawText = True
        Me.CommandBarButton9.Name = "CommandBarButton9"
        Me.CommandBarButton9.Text = "Sonstiger Brief"
        '
        'CommandBarSeparator21
        '
        Me.CommandBarSeparator21.DisplayName = "CommandBarSeparator21"
        Me.CommandBarSeparator21.Name = "CommandBarSeparator21"
        Me.CommandBarSeparator21.VisibleInOverflowMenu = False
        '
        'RadBindingNavigator2SecondStrip
        '
        Me.RadBindingNavigator2SecondStrip.DisplayName = "RadBindingNavigator2SecondStrip"
        Me.RadBindingNavigator2SecondStrip.Items.AddRange(New Telerik.WinControls.RadItem() {Me.CommandBarSeparator13, Me.CommandBarButton4, Me.CommandBarSeparator14, Me.CommandBarButton5, Me.CommandBarSeparator15, Me.CommandBarButton3, Me.CommandBarSeparator16, Me.CommandBarLabel5, Me.CommandBarSeparator20, Me.CommandBarLabel3, Me.CommandBarButton6, Me.CommandBarSeparator17, Me.CommandBarButton7, Me.CommandBarSeparator18, Me.CommandBarButton8, Me.CommandBarSeparator19, Me.CommandBarButton9, Me.CommandBarSeparator21})
        Me.RadBindingNavigator2SecondStrip.Name = "RadBindingNavigator2SecondStrip"
        '
        'RadBindingNavigator2RowElement
        '
        Me.RadBindingNavigator2RowElement.MinSize = New System.Drawing.Size(25, 25)
        Me.RadBindingNavigator2RowElement.Name = "RadBindingNavigator2RowElement"
        Me.RadBindingNavigator2RowElement.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.RadBindingNavigator2FirstStrip, Me.RadBindingNavigator2SecondStrip})
        '
        'CommandBarButton12
        '
        Me.CommandBarButton12.DisplayName = "CommandBarButton12"
        Me.CommandBarButton12.DrawText = True
        Me.CommandBarButton12.Name = "CommandBarButton12"
        Me.CommandBarButton12.Text = "|<"
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.DisplayName = "CommandBarSeparator1"
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'CommandBarButton13
        '
        Me.CommandBarButton13.DisplayName = "CommandBarButton13"
        Me.CommandBarButton13.DrawText = True
        Me.CommandBarButton13.Name = "CommandBarButton13"
        Me.CommandBarButton13.Text = "<"
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.DisplayName = "CommandBarSeparator2"
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'CommandBarTextBox1
        '
        Me.CommandBarTextBox1.DisplayName = "CommandBarTextBox1"
        Me.CommandBarTextBox1.Name = "CommandBarTextBox1"
        '
        'CommandBarLabel1
        '
        Me.CommandBarLabel1.DisplayName = "CommandBarLabel1"
        Me.CommandBarLabel1.Name = "CommandBarLabel1"
        Me.CommandBarLabel1.Text = "von 0"
        '
        'CommandBarSeparator3
        '
        Me.CommandBarSeparator3.DisplayName = "CommandBarSeparator3"
        Me.CommandBarSeparator3.Name = "CommandBarSeparator3"
        Me.CommandBarSeparator3.VisibleInOverflowMenu = False
        '
        'CommandBarButton14
        '
        Me.CommandBarButton14.DisplayName = "CommandBarButton14"
        Me.CommandBarButton14.DrawText = True
        Me.CommandBarButton14.Name = "CommandBarButton14"
        Me.CommandBarButton14.Text = ">"
        '
        'CommandBarSeparator4
        '
        Me.CommandBarSeparator4.DisplayName = "CommandBarSeparator4"
        Me.CommandBarSeparator4.Name = "CommandBarSeparator4"
        Me.CommandBarSeparator4.VisibleInOverflowMenu = False
        '
        'CommandBarButton15
        '
        Me.CommandBarButton15.DisplayName = "CommandBarButton15"
        Me.CommandBarButton15.DrawText = True
        Me.CommandBarButton15.Name = "CommandBarButton15"
        Me.CommandBarButton15.Text = ">|"
        '
        'CommandBarStripElement1
        '
        Me.CommandBarStripElement1.DisplayName = "CommandBarStripElement1"
        Me.CommandBarStripElement1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.CommandBarButton12, Me.CommandBarSeparator1, Me.CommandBarButton13, Me.CommandBarSeparator2, Me.CommandBarTextBox1, Me.CommandBarLabel1, Me.CommandBarSeparator3, Me.CommandBarButton14, Me.CommandBarSeparator4, Me.CommandBarButton15})
        Me.CommandBarStripElement1.Name = "CommandBarStripElement1"
        '
        'CommandBarLabel6
        '
        Me.CommandBarLabel6.DisplayName = "CommandBarLabel6"
        Me.CommandBarLabel6.Name = "CommandBarLabel6"
        Me.CommandBarLabel6.Text = "Personaldaten:"
        '
        'CommandBarButton16
        '
        Me.CommandBarButton16.DisplayName = "CommandBarButton16"
        Me.CommandBarButton16.DrawText = True
        Me.CommandBarButton16.Name = "CommandBarButton16"
        Me.CommandBarButton16.Text = "Neu"
        '
        'CommandBarSeparator24
        '
        Me.CommandBarSeparator24.DisplayName = "CommandBarSeparator24"
        Me.CommandBarSeparator24.Name = "CommandBarSeparator24"
        Me.CommandBarSeparator24.VisibleInOverflowMenu = False
        '
        'CommandBarButton17
        '
        Me.CommandBarButton17.DisplayName = "CommandBarButton17"
        Me.CommandBarButton17.DrawText = True
        Me.CommandBarButton17.Name = "CommandBarButton17"
        Me.CommandBarButton17.Text = "Löschen"
        '
        'CommandBarSeparator25
        '
        Me.CommandBarSeparator25.DisplayName = "CommandBarSeparator25"
        Me.CommandBarSeparator25.Name = "CommandBarSeparator25"
        Me.CommandBarSeparator25.VisibleInOverflowMenu = False
        '
        'CommandBarButton18
        '
        Me.CommandBarButton18.DisplayName = "CommandBarButton18"
        Me.CommandBarButton18.DrawText = True
        Me.CommandBarButton18.Name = "CommandBarButton18"
        Me.CommandBarButton18.Text = "Speichern"
        '
        'CommandBarButton19
        '
        Me.CommandBarButton19.DisplayName = "CommandBarButton19"
        Me.CommandBarButton19.DrawText = True
        Me.CommandBarButton19.Name = "CommandBarButton19"
        Me.CommandBarButton19.Text = ""
        Me.CommandBarButton19.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'CommandBarStripElement2
        '
        Me.CommandBarStripElement2.DisplayName = "CommandBarStripElement2"
        Me.CommandBarStripElement2.Items.AddRange(New Telerik.WinControls.RadItem() {Me.CommandBarLabel6, Me.CommandBarButton16, Me.CommandBarSeparator24, Me.CommandBarButton17, Me.CommandBarSeparator25, Me.CommandBarButton18, Me.CommandBarButton19})
        Me.CommandBarStripElement2.Name = "CommandBarStripElement2"
        '
        'CommandBarRowElement1
        '
        Me.CommandBarRowElement1.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement1.Name = "CommandBarRowElement1"
        Me.CommandBarRowElement1.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement1, Me.CommandBarStripElement2})
        '
        'RadMenuItem6
        '
        Me.RadMenuItem6.AccessibleDescription = "RadMenuItem6"
        Me.RadMenuItem6.AccessibleName = "RadMenuItem6"
        Me.RadMenuItem6.Name = "RadMenuItem6"
        Me.RadMenuItem6.Text = "| Kurse/Veranstaltungen |"
        Me.RadMenuItem6.UseCompatibleTextRendering = False
        '
        'RadMenuItem7
        '
        Me.RadMenuItem7.AccessibleDescription = "RadMenuItem7"
        Me.RadMenuItem7.AccessibleName = "RadMenuItem7"
        Me.RadMenuItem7.Name = "RadMenuItem7"
        Me.RadMenuItem7.Text = "| Spenden |"
        Me.RadMenuItem7.UseCompatibleTextRendering = False
        '
        'RadMenuItem8
        '
        Me.RadMenuItem8.AccessibleDescription = "RadMenuItem8"
        Me.RadMenuItem8.AccessibleName = "RadMenuItem8"
        Me.RadMenuItem8.Name = "RadMenuItem8"
        Me.RadMenuItem8.Text = "| Mitgliedschaft |"
        Me.RadMenuItem8.UseCompatibleTextRendering = False
        '
        'RadMenuItem9
        '
        Me.RadMenuItem9.AccessibleDescription = "RadMenuItem9"
        Me.RadMenuItem9.AccessibleName = "RadMenuItem9"
        Me.RadMenuItem9.Name = "RadMenuItem9"
        Me.RadMenuItem9.Text = "| Ausbildung |"
        Me.RadMenuItem9.UseCompatibleTextRendering = False
        '
        'RadMenuItem10
        '
        Me.RadMenuItem10.AccessibleDescription = "RadMenuItem10"
        Me.RadMenuItem10.AccessibleName = "RadMenuItem10"
        Me.RadMenuItem10.Name = "RadMenuItem10"
        Me.RadMenuItem10.Text = "| Rechnungen |"
        Me.RadMenuItem10.UseCompatibleTextRendering = False
        '
        'RadMenuItem1
        '
        Me.RadMenuItem1.AccessibleDescription = "RadMenuItem1"
        Me.RadMenuItem1.AccessibleName = "RadMenuItem1"
        Me.RadMenuItem1.Name = "RadMenuItem1"
        Me.RadMenuItem1.Text = "| Zahlungsdaten |"
        Me.RadMenuItem1.UseCompatibleTextRendering = False
        '
        'RadMenuItem2
        '
        Me.RadMenuItem2.AccessibleDescription = "RadMenuItem2"
        Me.RadMenuItem2.AccessibleName = "RadMenuItem2"
        Me.RadMenuItem2.Name = "RadMenuItem2"
        Me.RadMenuItem2.Text = "| Weitere Infos |"
        Me.RadMenuItem2.UseCompatibleTextRendering = False
        '
        'RadMenuItem3
        '
        Me.RadMenuItem3.AccessibleDescription = "RadMenuItem3"
        Me.RadMenuItem3.AccessibleName = "RadMenuItem3"
        Me.RadMenuItem3.Name = "RadMenuItem3"
        Me.RadMenuItem3.Text = "| Anlagen |"
        Me.RadMenuItem3.UseCompatibleTextRendering = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Name"
        Me.ColumnHeader1.Width = 450
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Typ"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Letzter Zugriff"
        Me.ColumnHeader3.Width = 200
        '
        'Kontakte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1423, 898)
        Me.Controls.Add(Me.RadPanel1)
        Me.Controls.Add(Me.RadMenu2)
        Me.Controls.Add(Me.RadPanel6)
        Me.Controls.Add(Me.RadPanel5)
        Me.Controls.Add(Me.RadPanel4)
        Me.Controls.Add(Me.RadDropDownList1)
        Me.Controls.Add(Me.RadBindingNavigator1)
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "Kontakte"
        Me.Text = "Kontakte"
        CType(Me.RadButton13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView2.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel9.ResumeLayout(False)
        Me.RadPanel9.PerformLayout()
        CType(Me.RadButton8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.RadGridView4.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView3.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView19.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView18.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView17.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox3_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox3_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDateTimePicker3_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox3_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDateTimePicker3_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox3_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox3_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList3_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList3_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList3_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList3_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList3_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDateTimePicker3_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox3_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList3_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList3_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel7.ResumeLayout(False)
        Me.RadPanel7.PerformLayout()
        CType(Me.RadBindingNavigator3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel3.ResumeLayout(False)
        Me.RadPanel3.PerformLayout()
        CType(Me.RadTextBox2_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDateTimePicker2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox2_9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox2_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList2_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList2_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDateTimePicker2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox2_7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadCheckBox2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel8.ResumeLayout(False)
        Me.RadPanel8.PerformLayout()
        CType(Me.RadBindingNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        Me.RadPanel2.PerformLayout()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.RadMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Bemerkungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Auswahl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Angeh_Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CuraPatNr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Webseite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel6.ResumeLayout(False)
        Me.RadPanel6.PerformLayout()
        CType(Me.Fax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mobil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tel_priv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tel_gesch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Email, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Land, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PLZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adresse_Zusatz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Adresse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel49, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel5.ResumeLayout(False)
        Me.RadPanel5.PerformLayout()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Firma_Zusatz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Firma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Nachname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Vorname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Anr_Titel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel4.ResumeLayout(False)
        Me.RadPanel4.PerformLayout()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SonstigedatenBindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RechnungslisteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BankdatenBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AusbildungBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MitgliedsbeitraegeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VeranstaltungsteilnehmerabfrageBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KontaktlisteBindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KontaktlisteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpendenBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EinrichtungBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZahlungsmethodeBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpendenzweckBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpendenartBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KampagnenBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PELDATECDataSetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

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
