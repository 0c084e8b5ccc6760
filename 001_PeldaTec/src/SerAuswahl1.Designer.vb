<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SerAuswahl1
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
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewImageColumn1 As Telerik.WinControls.UI.GridViewImageColumn = New Telerik.WinControls.UI.GridViewImageColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn16 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn17 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn18 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn19 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn20 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn21 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn22 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn23 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn24 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn25 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor2 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim GridViewSummaryItem1 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim GridViewSummaryItem2 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SerAuswahl1))
        Me.RadGridView10a = New Telerik.WinControls.UI.RadGridView()
        Me.FirmenspenderauswahlBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PeldatecDataSet11 = New PeldaTec.PELDATECDataSet1()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem5 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem7 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem8 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem11 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem10 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem9 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem6 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem4 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem12 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem13 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem14 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem15 = New Telerik.WinControls.UI.RadMenuItem()
        Me.FirmenspenderauswahlTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.firmenspenderauswahlTableAdapter()
        CType(Me.RadGridView10a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView10a.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirmenspenderauswahlBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGridView10a
        '
        Me.RadGridView10a.AutoSizeRows = True
        Me.RadGridView10a.BackColor = System.Drawing.Color.White
        Me.RadGridView10a.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        Me.RadGridView10a.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView10a.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView10a.ForeColor = System.Drawing.Color.Black
        Me.RadGridView10a.HideSelection = True
        Me.RadGridView10a.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView10a.Location = New System.Drawing.Point(0, 31)
        '
        '
        '
        Me.RadGridView10a.MasterTemplate.AllowSearchRow = True
        Me.RadGridView10a.MasterTemplate.AutoExpandGroups = True
        Me.RadGridView10a.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewDecimalColumn3.DataType = GetType(Integer)
        GridViewDecimalColumn3.EnableExpressionEditor = False
        GridViewDecimalColumn3.FieldName = "ID"
        GridViewDecimalColumn3.HeaderText = "ID"
        GridViewDecimalColumn3.IsAutoGenerated = True
        GridViewDecimalColumn3.IsVisible = False
        GridViewDecimalColumn3.Name = "ID"
        GridViewDecimalColumn2.DataType = GetType(Integer)
        GridViewDecimalColumn2.EnableExpressionEditor = False
        GridViewDecimalColumn2.FieldName = "KontaktNr"
        GridViewDecimalColumn2.HeaderText = "Ident-Nr."
        GridViewDecimalColumn2.IsAutoGenerated = True
        GridViewDecimalColumn2.Name = "KontaktNr"
        GridViewDecimalColumn2.Width = 42
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "Firma"
        GridViewTextBoxColumn3.HeaderText = "Firma"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.Name = "Firma"
        GridViewTextBoxColumn3.Width = 95
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "Anr_Titel"
        GridViewTextBoxColumn4.HeaderText = "Anr_Titel"
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "Anr_Titel"
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "Name"
        GridViewTextBoxColumn5.HeaderText = "Name"
        GridViewTextBoxColumn5.IsAutoGenerated = True
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "Name"
        GridViewTextBoxColumn6.EnableExpressionEditor = False
        GridViewTextBoxColumn6.FieldName = "Adresse"
        GridViewTextBoxColumn6.HeaderText = "Adresse"
        GridViewTextBoxColumn6.IsAutoGenerated = True
        GridViewTextBoxColumn6.Name = "Adresse"
        GridViewTextBoxColumn6.Width = 127
        GridViewTextBoxColumn7.EnableExpressionEditor = False
        GridViewTextBoxColumn7.FieldName = "PLZ"
        GridViewTextBoxColumn7.HeaderText = "PLZ"
        GridViewTextBoxColumn7.IsAutoGenerated = True
        GridViewTextBoxColumn7.Name = "PLZ"
        GridViewTextBoxColumn7.Width = 86
        GridViewTextBoxColumn8.EnableExpressionEditor = False
        GridViewTextBoxColumn8.FieldName = "Ort"
        GridViewTextBoxColumn8.HeaderText = "Ort"
        GridViewTextBoxColumn8.IsAutoGenerated = True
        GridViewTextBoxColumn8.Name = "Ort"
        GridViewTextBoxColumn8.Width = 86
        GridViewTextBoxColumn9.EnableExpressionEditor = False
        GridViewTextBoxColumn9.FieldName = "Land"
        GridViewTextBoxColumn9.HeaderText = "Land"
        GridViewTextBoxColumn9.IsAutoGenerated = True
        GridViewTextBoxColumn9.IsVisible = False
        GridViewTextBoxColumn9.Name = "Land"
        GridViewDecimalColumn4.DataType = GetType(Single)
        GridViewDecimalColumn4.EnableExpressionEditor = False
        GridViewDecimalColumn4.FieldName = "Betrag"
        GridViewDecimalColumn4.FormatString = "{0:C2}"
        GridViewDecimalColumn4.HeaderText = "Betrag"
        GridViewDecimalColumn4.IsAutoGenerated = True
        GridViewDecimalColumn4.Name = "Betrag"
        GridViewDecimalColumn4.Width = 72
        GridViewDateTimeColumn2.EnableExpressionEditor = False
        GridViewDateTimeColumn2.FieldName = "Tag_der_Zuwendung"
        GridViewDateTimeColumn2.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn2.HeaderText = "Spende am"
        GridViewDateTimeColumn2.IsAutoGenerated = True
        GridViewDateTimeColumn2.Name = "Tag_der_Zuwendung"
        GridViewDateTimeColumn2.Width = 129
        GridViewTextBoxColumn10.EnableExpressionEditor = False
        GridViewTextBoxColumn10.FieldName = "Bemerkungen"
        GridViewTextBoxColumn10.HeaderText = "Verwendungszweck"
        GridViewTextBoxColumn10.IsAutoGenerated = True
        GridViewTextBoxColumn10.Name = "Bemerkungen"
        GridViewTextBoxColumn10.Width = 89
        GridViewImageColumn1.DataType = GetType(String)
        GridViewImageColumn1.EnableExpressionEditor = False
        GridViewImageColumn1.FieldName = "Notiz"
        GridViewImageColumn1.HeaderText = "Bemerkung"
        GridViewImageColumn1.IsAutoGenerated = True
        GridViewImageColumn1.Name = "Notiz"
        GridViewImageColumn1.SortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        GridViewImageColumn1.Width = 86
        GridViewTextBoxColumn11.EnableExpressionEditor = False
        GridViewTextBoxColumn11.FieldName = "Bezeichnung"
        GridViewTextBoxColumn11.HeaderText = "Bezeichnung"
        GridViewTextBoxColumn11.IsAutoGenerated = True
        GridViewTextBoxColumn11.Name = "Bezeichnung"
        GridViewTextBoxColumn11.Width = 86
        GridViewTextBoxColumn12.EnableExpressionEditor = False
        GridViewTextBoxColumn12.FieldName = "Spendenart"
        GridViewTextBoxColumn12.HeaderText = "Spendenart"
        GridViewTextBoxColumn12.IsAutoGenerated = True
        GridViewTextBoxColumn12.Name = "Spendenart"
        GridViewTextBoxColumn12.Width = 86
        GridViewTextBoxColumn13.EnableExpressionEditor = False
        GridViewTextBoxColumn13.FieldName = "Zweck"
        GridViewTextBoxColumn13.HeaderText = "Zweck"
        GridViewTextBoxColumn13.IsAutoGenerated = True
        GridViewTextBoxColumn13.Name = "Zweck"
        GridViewTextBoxColumn13.Width = 86
        GridViewTextBoxColumn14.EnableExpressionEditor = False
        GridViewTextBoxColumn14.FieldName = "Email"
        GridViewTextBoxColumn14.HeaderText = "Email"
        GridViewTextBoxColumn14.IsAutoGenerated = True
        GridViewTextBoxColumn14.IsVisible = False
        GridViewTextBoxColumn14.Name = "Email"
        GridViewTextBoxColumn15.EnableExpressionEditor = False
        GridViewTextBoxColumn15.FieldName = "Tel_gesch"
        GridViewTextBoxColumn15.HeaderText = "Tel_gesch"
        GridViewTextBoxColumn15.IsAutoGenerated = True
        GridViewTextBoxColumn15.IsVisible = False
        GridViewTextBoxColumn15.Name = "Tel_gesch"
        GridViewTextBoxColumn16.EnableExpressionEditor = False
        GridViewTextBoxColumn16.FieldName = "Tel_priv"
        GridViewTextBoxColumn16.HeaderText = "Tel_priv"
        GridViewTextBoxColumn16.IsAutoGenerated = True
        GridViewTextBoxColumn16.IsVisible = False
        GridViewTextBoxColumn16.Name = "Tel_priv"
        GridViewTextBoxColumn17.EnableExpressionEditor = False
        GridViewTextBoxColumn17.FieldName = "Mobil"
        GridViewTextBoxColumn17.HeaderText = "Mobil"
        GridViewTextBoxColumn17.IsAutoGenerated = True
        GridViewTextBoxColumn17.IsVisible = False
        GridViewTextBoxColumn17.Name = "Mobil"
        GridViewTextBoxColumn18.EnableExpressionEditor = False
        GridViewTextBoxColumn18.FieldName = "Fax"
        GridViewTextBoxColumn18.HeaderText = "Fax"
        GridViewTextBoxColumn18.IsAutoGenerated = True
        GridViewTextBoxColumn18.IsVisible = False
        GridViewTextBoxColumn18.Name = "Fax"
        GridViewTextBoxColumn19.EnableExpressionEditor = False
        GridViewTextBoxColumn19.FieldName = "Anredetext"
        GridViewTextBoxColumn19.HeaderText = "Anredetext"
        GridViewTextBoxColumn19.IsAutoGenerated = True
        GridViewTextBoxColumn19.IsVisible = False
        GridViewTextBoxColumn19.Name = "Anredetext"
        GridViewTextBoxColumn20.EnableExpressionEditor = False
        GridViewTextBoxColumn20.FieldName = "CuraPatNr"
        GridViewTextBoxColumn20.HeaderText = "CuraPatNr"
        GridViewTextBoxColumn20.IsAutoGenerated = True
        GridViewTextBoxColumn20.IsVisible = False
        GridViewTextBoxColumn20.Name = "CuraPatNr"
        GridViewTextBoxColumn21.EnableExpressionEditor = False
        GridViewTextBoxColumn21.FieldName = "Angeh_Name"
        GridViewTextBoxColumn21.HeaderText = "Angeh_Name"
        GridViewTextBoxColumn21.IsAutoGenerated = True
        GridViewTextBoxColumn21.IsVisible = False
        GridViewTextBoxColumn21.Name = "Angeh_Name"
        GridViewTextBoxColumn22.EnableExpressionEditor = False
        GridViewTextBoxColumn22.FieldName = "Kampagne"
        GridViewTextBoxColumn22.HeaderText = "Kampagne"
        GridViewTextBoxColumn22.IsAutoGenerated = True
        GridViewTextBoxColumn22.Name = "Kampagne"
        GridViewTextBoxColumn22.Width = 86
        GridViewTextBoxColumn23.EnableExpressionEditor = False
        GridViewTextBoxColumn23.FieldName = "Einrichtung"
        GridViewTextBoxColumn23.HeaderText = "Einrichtung"
        GridViewTextBoxColumn23.IsAutoGenerated = True
        GridViewTextBoxColumn23.Name = "Einrichtung"
        GridViewTextBoxColumn23.ReadOnly = True
        GridViewTextBoxColumn23.Width = 86
        GridViewTextBoxColumn24.EnableExpressionEditor = False
        GridViewTextBoxColumn24.FieldName = "Kategorie1"
        GridViewTextBoxColumn24.HeaderText = "Kategorie1"
        GridViewTextBoxColumn24.IsAutoGenerated = True
        GridViewTextBoxColumn24.Name = "Kategorie1"
        GridViewTextBoxColumn24.Width = 86
        GridViewTextBoxColumn25.EnableExpressionEditor = False
        GridViewTextBoxColumn25.FieldName = "Kategorie2"
        GridViewTextBoxColumn25.HeaderText = "Kategorie2"
        GridViewTextBoxColumn25.IsAutoGenerated = True
        GridViewTextBoxColumn25.Name = "Kategorie2"
        GridViewTextBoxColumn25.Width = 86
        Me.RadGridView10a.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn3, GridViewDecimalColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewDecimalColumn4, GridViewDateTimeColumn2, GridViewTextBoxColumn10, GridViewImageColumn1, GridViewTextBoxColumn11, GridViewTextBoxColumn12, GridViewTextBoxColumn13, GridViewTextBoxColumn14, GridViewTextBoxColumn15, GridViewTextBoxColumn16, GridViewTextBoxColumn17, GridViewTextBoxColumn18, GridViewTextBoxColumn19, GridViewTextBoxColumn20, GridViewTextBoxColumn21, GridViewTextBoxColumn22, GridViewTextBoxColumn23, GridViewTextBoxColumn24, GridViewTextBoxColumn25})
        Me.RadGridView10a.MasterTemplate.DataSource = Me.FirmenspenderauswahlBindingSource
        Me.RadGridView10a.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView10a.MasterTemplate.EnableFiltering = True
        Me.RadGridView10a.MasterTemplate.PageSize = 30
        SortDescriptor2.PropertyName = "Notiz"
        Me.RadGridView10a.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor2})
        GridViewSummaryItem1.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem1.AggregateExpression = Nothing
        GridViewSummaryItem1.FormatString = "Gesamt: {0:C2}"
        GridViewSummaryItem1.Name = "Betrag"
        Me.RadGridView10a.MasterTemplate.SummaryRowsBottom.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem1}))
        GridViewSummaryItem2.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem2.AggregateExpression = Nothing
        GridViewSummaryItem2.FormatString = "Gesamt: {0:C2}"
        GridViewSummaryItem2.Name = "Betrag"
        Me.RadGridView10a.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem2}))
        Me.RadGridView10a.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.RadGridView10a.Name = "RadGridView10a"
        Me.RadGridView10a.ReadOnly = True
        Me.RadGridView10a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView10a.Size = New System.Drawing.Size(1420, 776)
        Me.RadGridView10a.TabIndex = 4
        Me.RadGridView10a.TabStop = False
        '
        'FirmenspenderauswahlBindingSource
        '
        Me.FirmenspenderauswahlBindingSource.DataMember = "firmenspenderauswahl"
        Me.FirmenspenderauswahlBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'PeldatecDataSet11
        '
        Me.PeldatecDataSet11.DataSetName = "PELDATECDataSet1"
        Me.PeldatecDataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RadGridView1
        '
        Me.RadGridView1.AutoSize = True
        Me.RadGridView1.Location = New System.Drawing.Point(850, 138)
        '
        '
        '
        Me.RadGridView1.MasterTemplate.AllowAddNewRow = False
        Me.RadGridView1.MasterTemplate.AllowDeleteRow = False
        Me.RadGridView1.MasterTemplate.AllowEditRow = False
        Me.RadGridView1.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.RadGridView1.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.Size = New System.Drawing.Size(2, 3)
        Me.RadGridView1.TabIndex = 7
        Me.RadGridView1.TabStop = False
        Me.RadGridView1.Visible = False
        '
        'RadMenu1
        '
        Me.RadMenu1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem5, Me.RadMenuItem7, Me.RadMenuItem8, Me.RadMenuItem11, Me.RadMenuItem10, Me.RadMenuItem9, Me.RadMenuItem6, Me.RadMenuItem4, Me.RadMenuItem1})
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(1444, 26)
        Me.RadMenu1.TabIndex = 6
        '
        'RadMenuItem5
        '
        Me.RadMenuItem5.Name = "RadMenuItem5"
        Me.RadMenuItem5.Text = "Nach Spenden filtern"
        '
        'RadMenuItem7
        '
        Me.RadMenuItem7.Name = "RadMenuItem7"
        Me.RadMenuItem7.Text = "|"
        '
        'RadMenuItem8
        '
        Me.RadMenuItem8.Name = "RadMenuItem8"
        Me.RadMenuItem8.Text = "Aktuellen Filter speichern"
        '
        'RadMenuItem11
        '
        Me.RadMenuItem11.Name = "RadMenuItem11"
        Me.RadMenuItem11.Text = " | "
        '
        'RadMenuItem10
        '
        Me.RadMenuItem10.Name = "RadMenuItem10"
        Me.RadMenuItem10.Text = "Filter abrufen/anwenden"
        '
        'RadMenuItem9
        '
        Me.RadMenuItem9.Name = "RadMenuItem9"
        Me.RadMenuItem9.Text = " | "
        '
        'RadMenuItem6
        '
        Me.RadMenuItem6.Name = "RadMenuItem6"
        Me.RadMenuItem6.Text = "Serienbrief erstellen"
        '
        'RadMenuItem4
        '
        Me.RadMenuItem4.Enabled = False
        Me.RadMenuItem4.Name = "RadMenuItem4"
        Me.RadMenuItem4.Text = "|"
        '
        'RadMenuItem1
        '
        Me.RadMenuItem1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem2, Me.RadMenuItem3})
        Me.RadMenuItem1.Name = "RadMenuItem1"
        Me.RadMenuItem1.Text = "Datenexport"
        Me.RadMenuItem1.UseCompatibleTextRendering = False
        '
        'RadMenuItem2
        '
        Me.RadMenuItem2.AccessibleDescription = "RadMenuItem2"
        Me.RadMenuItem2.AccessibleName = "RadMenuItem2"
        Me.RadMenuItem2.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem12, Me.RadMenuItem13})
        Me.RadMenuItem2.Name = "RadMenuItem2"
        Me.RadMenuItem2.Text = "Excel XLSX"
        Me.RadMenuItem2.UseCompatibleTextRendering = False
        '
        'RadMenuItem12
        '
        Me.RadMenuItem12.Name = "RadMenuItem12"
        Me.RadMenuItem12.Text = "Alle Daten"
        '
        'RadMenuItem13
        '
        Me.RadMenuItem13.Name = "RadMenuItem13"
        Me.RadMenuItem13.Text = "Adressenliste"
        '
        'RadMenuItem3
        '
        Me.RadMenuItem3.AccessibleDescription = "RadMenuItem3"
        Me.RadMenuItem3.AccessibleName = "RadMenuItem3"
        Me.RadMenuItem3.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem14, Me.RadMenuItem15})
        Me.RadMenuItem3.Name = "RadMenuItem3"
        Me.RadMenuItem3.Text = "Text CSV"
        Me.RadMenuItem3.UseCompatibleTextRendering = False
        '
        'RadMenuItem14
        '
        Me.RadMenuItem14.Name = "RadMenuItem14"
        Me.RadMenuItem14.Text = "Alle Daten"
        '
        'RadMenuItem15
        '
        Me.RadMenuItem15.Name = "RadMenuItem15"
        Me.RadMenuItem15.Text = "Adressenliste"
        '
        'FirmenspenderauswahlTableAdapter1
        '
        Me.FirmenspenderauswahlTableAdapter1.ClearBeforeFill = True
        '
        'SerAuswahl1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1444, 866)
        Me.Controls.Add(Me.RadMenu1)
        Me.Controls.Add(Me.RadGridView10a)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(181, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SerAuswahl1"
        Me.Text = "SerAuswahl1"
        CType(Me.RadGridView10a.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView10a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirmenspenderauswahlBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadGridView10a As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem4 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem5 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem7 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem6 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents FirmenspenderauswahlBindingSource As BindingSource
    Friend WithEvents RadMenuItem8 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem9 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem11 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem10 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem12 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem13 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem14 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem15 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents PeldatecDataSet11 As PELDATECDataSet1
    Friend WithEvents FirmenspenderauswahlTableAdapter1 As PELDATECDataSet1TableAdapters.firmenspenderauswahlTableAdapter
End Class
