<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SerAuswahl2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SerAuswahl2))
        Dim GridViewDecimalColumn13 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn14 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn15 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewImageColumn1 As Telerik.WinControls.UI.GridViewImageColumn = New Telerik.WinControls.UI.GridViewImageColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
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
        Dim SortDescriptor22 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim GridViewSummaryItem9 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim GridViewSummaryItem10 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadGridView10a = New Telerik.WinControls.UI.RadGridView()
        Me.AllespenderauswahlBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PeldatecDataSet11 = New PeldaTec.PELDATECDataSet1()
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
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.AllespenderauswahlTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.allespenderauswahlTableAdapter()
        CType(Me.RadGridView10a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView10a.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AllespenderauswahlBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'ALLE
        '
        Me.RadGridView10a.MasterTemplate.AllowSearchRow = True
        Me.RadGridView10a.MasterTemplate.AutoExpandGroups = True
        Me.RadGridView10a.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewDecimalColumn13.DataType = GetType(Integer)
        GridViewDecimalColumn13.EnableExpressionEditor = False
        GridViewDecimalColumn13.FieldName = "ID"
        GridViewDecimalColumn13.HeaderText = "ID"
        GridViewDecimalColumn13.IsAutoGenerated = True
        GridViewDecimalColumn13.IsVisible = False
        GridViewDecimalColumn13.Name = "ID"
        GridViewDecimalColumn14.DataType = GetType(Integer)
        GridViewDecimalColumn14.EnableExpressionEditor = False
        GridViewDecimalColumn14.FieldName = "KontaktNr"
        GridViewDecimalColumn14.HeaderText = "Ident-Nr."
        GridViewDecimalColumn14.IsAutoGenerated = True
        GridViewDecimalColumn14.Name = "KontaktNr"
        GridViewDecimalColumn14.Width = 40
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "Anr_Titel"
        GridViewTextBoxColumn1.HeaderText = "Anr/Titel"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.Name = "Anr_Titel"
        GridViewTextBoxColumn1.Width = 60
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "Name"
        GridViewTextBoxColumn2.HeaderText = "Name"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "Name"
        GridViewTextBoxColumn2.Width = 101
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "Firma"
        GridViewTextBoxColumn3.HeaderText = "Firma"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.Name = "Firma"
        GridViewTextBoxColumn3.Width = 101
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "Adresse"
        GridViewTextBoxColumn4.HeaderText = "Adresse"
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.Name = "Adresse"
        GridViewTextBoxColumn4.Width = 82
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "PLZ"
        GridViewTextBoxColumn5.HeaderText = "PLZ"
        GridViewTextBoxColumn5.IsAutoGenerated = True
        GridViewTextBoxColumn5.Name = "PLZ"
        GridViewTextBoxColumn5.Width = 82
        GridViewTextBoxColumn6.EnableExpressionEditor = False
        GridViewTextBoxColumn6.FieldName = "Ort"
        GridViewTextBoxColumn6.HeaderText = "Ort"
        GridViewTextBoxColumn6.IsAutoGenerated = True
        GridViewTextBoxColumn6.Name = "Ort"
        GridViewTextBoxColumn6.Width = 82
        GridViewTextBoxColumn7.EnableExpressionEditor = False
        GridViewTextBoxColumn7.FieldName = "Land"
        GridViewTextBoxColumn7.HeaderText = "Land"
        GridViewTextBoxColumn7.IsAutoGenerated = True
        GridViewTextBoxColumn7.IsVisible = False
        GridViewTextBoxColumn7.Name = "Land"
        GridViewDecimalColumn15.DataType = GetType(Single)
        GridViewDecimalColumn15.EnableExpressionEditor = False
        GridViewDecimalColumn15.FieldName = "Betrag"
        GridViewDecimalColumn15.FormatString = "{0:C2}"
        GridViewDecimalColumn15.HeaderText = "Betrag"
        GridViewDecimalColumn15.IsAutoGenerated = True
        GridViewDecimalColumn15.Name = "Betrag"
        GridViewDecimalColumn15.Width = 68
        GridViewDateTimeColumn1.EnableExpressionEditor = False
        GridViewDateTimeColumn1.FieldName = "Tag_der_Zuwendung"
        GridViewDateTimeColumn1.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn1.HeaderText = "Spende am"
        GridViewDateTimeColumn1.IsAutoGenerated = True
        GridViewDateTimeColumn1.Name = "Tag_der_Zuwendung"
        GridViewDateTimeColumn1.Width = 70
        GridViewTextBoxColumn8.EnableExpressionEditor = False
        GridViewTextBoxColumn8.FieldName = "Bemerkungen"
        GridViewTextBoxColumn8.HeaderText = "Verwendungszweck"
        GridViewTextBoxColumn8.IsAutoGenerated = True
        GridViewTextBoxColumn8.Name = "Bemerkungen"
        GridViewTextBoxColumn8.Width = 81
        GridViewImageColumn1.DataType = GetType(Byte())
        GridViewImageColumn1.EnableExpressionEditor = False
        GridViewImageColumn1.FieldName = "Notiz"
        GridViewImageColumn1.HeaderText = "Bemerkung"
        GridViewImageColumn1.IsAutoGenerated = True
        GridViewImageColumn1.Name = "Notiz"
        GridViewImageColumn1.Width = 81
        GridViewTextBoxColumn9.EnableExpressionEditor = False
        GridViewTextBoxColumn9.FieldName = "Bezeichnung"
        GridViewTextBoxColumn9.HeaderText = "Bezeichnung"
        GridViewTextBoxColumn9.IsAutoGenerated = True
        GridViewTextBoxColumn9.Name = "Bezeichnung"
        GridViewTextBoxColumn9.Width = 81
        GridViewTextBoxColumn10.EnableExpressionEditor = False
        GridViewTextBoxColumn10.FieldName = "Spendenart"
        GridViewTextBoxColumn10.HeaderText = "Spendenart"
        GridViewTextBoxColumn10.IsAutoGenerated = True
        GridViewTextBoxColumn10.Name = "Spendenart"
        GridViewTextBoxColumn10.Width = 82
        GridViewTextBoxColumn11.EnableExpressionEditor = False
        GridViewTextBoxColumn11.FieldName = "Zweck"
        GridViewTextBoxColumn11.HeaderText = "Zweck"
        GridViewTextBoxColumn11.IsAutoGenerated = True
        GridViewTextBoxColumn11.Name = "Zweck"
        GridViewTextBoxColumn11.Width = 82
        GridViewTextBoxColumn12.EnableExpressionEditor = False
        GridViewTextBoxColumn12.FieldName = "Email"
        GridViewTextBoxColumn12.HeaderText = "Email"
        GridViewTextBoxColumn12.IsAutoGenerated = True
        GridViewTextBoxColumn12.IsVisible = False
        GridViewTextBoxColumn12.Name = "Email"
        GridViewTextBoxColumn13.EnableExpressionEditor = False
        GridViewTextBoxColumn13.FieldName = "Tel_gesch"
        GridViewTextBoxColumn13.HeaderText = "Tel_gesch"
        GridViewTextBoxColumn13.IsAutoGenerated = True
        GridViewTextBoxColumn13.IsVisible = False
        GridViewTextBoxColumn13.Name = "Tel_gesch"
        GridViewTextBoxColumn14.EnableExpressionEditor = False
        GridViewTextBoxColumn14.FieldName = "Tel_priv"
        GridViewTextBoxColumn14.HeaderText = "Tel_priv"
        GridViewTextBoxColumn14.IsAutoGenerated = True
        GridViewTextBoxColumn14.IsVisible = False
        GridViewTextBoxColumn14.Name = "Tel_priv"
        GridViewTextBoxColumn15.EnableExpressionEditor = False
        GridViewTextBoxColumn15.FieldName = "Mobil"
        GridViewTextBoxColumn15.HeaderText = "Mobil"
        GridViewTextBoxColumn15.IsAutoGenerated = True
        GridViewTextBoxColumn15.IsVisible = False
        GridViewTextBoxColumn15.Name = "Mobil"
        GridViewTextBoxColumn16.EnableExpressionEditor = False
        GridViewTextBoxColumn16.FieldName = "Fax"
        GridViewTextBoxColumn16.HeaderText = "Fax"
        GridViewTextBoxColumn16.IsAutoGenerated = True
        GridViewTextBoxColumn16.IsVisible = False
        GridViewTextBoxColumn16.Name = "Fax"
        GridViewTextBoxColumn17.EnableExpressionEditor = False
        GridViewTextBoxColumn17.FieldName = "Anredetext"
        GridViewTextBoxColumn17.HeaderText = "Anredetext"
        GridViewTextBoxColumn17.IsAutoGenerated = True
        GridViewTextBoxColumn17.IsVisible = False
        GridViewTextBoxColumn17.Name = "Anredetext"
        GridViewTextBoxColumn18.EnableExpressionEditor = False
        GridViewTextBoxColumn18.FieldName = "CuraPatNr"
        GridViewTextBoxColumn18.HeaderText = "CuraPatNr"
        GridViewTextBoxColumn18.IsAutoGenerated = True
        GridViewTextBoxColumn18.IsVisible = False
        GridViewTextBoxColumn18.Name = "CuraPatNr"
        GridViewTextBoxColumn19.EnableExpressionEditor = False
        GridViewTextBoxColumn19.FieldName = "Angeh_Name"
        GridViewTextBoxColumn19.HeaderText = "Angeh_Name"
        GridViewTextBoxColumn19.IsAutoGenerated = True
        GridViewTextBoxColumn19.IsVisible = False
        GridViewTextBoxColumn19.Name = "Angeh_Name"
        GridViewTextBoxColumn20.EnableExpressionEditor = False
        GridViewTextBoxColumn20.FieldName = "Kampagne"
        GridViewTextBoxColumn20.HeaderText = "Kampagne"
        GridViewTextBoxColumn20.IsAutoGenerated = True
        GridViewTextBoxColumn20.Name = "Kampagne"
        GridViewTextBoxColumn20.Width = 82
        GridViewTextBoxColumn21.EnableExpressionEditor = False
        GridViewTextBoxColumn21.FieldName = "Einrichtung"
        GridViewTextBoxColumn21.HeaderText = "Einrichtung"
        GridViewTextBoxColumn21.IsAutoGenerated = True
        GridViewTextBoxColumn21.Name = "Einrichtung"
        GridViewTextBoxColumn21.ReadOnly = True
        GridViewTextBoxColumn21.SortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        GridViewTextBoxColumn21.Width = 82
        GridViewTextBoxColumn22.EnableExpressionEditor = False
        GridViewTextBoxColumn22.FieldName = "Kategorie1"
        GridViewTextBoxColumn22.HeaderText = "Kategorie1"
        GridViewTextBoxColumn22.IsAutoGenerated = True
        GridViewTextBoxColumn22.Name = "Kategorie1"
        GridViewTextBoxColumn22.Width = 82
        GridViewTextBoxColumn23.EnableExpressionEditor = False
        GridViewTextBoxColumn23.FieldName = "Kategorie2"
        GridViewTextBoxColumn23.HeaderText = "Kategorie2"
        GridViewTextBoxColumn23.IsAutoGenerated = True
        GridViewTextBoxColumn23.Name = "Kategorie2"
        GridViewTextBoxColumn23.Width = 77
        Me.RadGridView10a.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn13, GridViewDecimalColumn14, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewDecimalColumn15, GridViewDateTimeColumn1, GridViewTextBoxColumn8, GridViewImageColumn1, GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewTextBoxColumn11, GridViewTextBoxColumn12, GridViewTextBoxColumn13, GridViewTextBoxColumn14, GridViewTextBoxColumn15, GridViewTextBoxColumn16, GridViewTextBoxColumn17, GridViewTextBoxColumn18, GridViewTextBoxColumn19, GridViewTextBoxColumn20, GridViewTextBoxColumn21, GridViewTextBoxColumn22, GridViewTextBoxColumn23})
        Me.RadGridView10a.MasterTemplate.DataSource = Me.AllespenderauswahlBindingSource
        Me.RadGridView10a.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView10a.MasterTemplate.EnableFiltering = True
        Me.RadGridView10a.MasterTemplate.PageSize = 30
        SortDescriptor22.PropertyName = "Einrichtung"
        Me.RadGridView10a.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor22})
        GridViewSummaryItem9.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem9.AggregateExpression = Nothing
        GridViewSummaryItem9.FormatString = "Gesamt: {0:C2}"
        GridViewSummaryItem9.Name = "Betrag"
        Me.RadGridView10a.MasterTemplate.SummaryRowsBottom.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem9}))
        GridViewSummaryItem10.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem10.AggregateExpression = Nothing
        GridViewSummaryItem10.FormatString = "Gesamt: {0:C2}"
        GridViewSummaryItem10.Name = "Betrag"
        Me.RadGridView10a.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem10}))
        Me.RadGridView10a.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView10a.Name = "RadGridView10a"
        Me.RadGridView10a.ReadOnly = True
        Me.RadGridView10a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView10a.Size = New System.Drawing.Size(1420, 776)
        Me.RadGridView10a.TabIndex = 4
        Me.RadGridView10a.TabStop = False
        '
        'AllespenderauswahlBindingSource
        '
        Me.AllespenderauswahlBindingSource.DataMember = "allespenderauswahl"
        Me.AllespenderauswahlBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'PeldatecDataSet11
        '
        Me.PeldatecDataSet11.DataSetName = "PELDATECDataSet1"
        Me.PeldatecDataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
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
        'RadGridView1
        '
        Me.RadGridView1.Location = New System.Drawing.Point(446, 233)
        '
        'RadGridView1
        '
        Me.RadGridView1.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.Size = New System.Drawing.Size(240, 150)
        Me.RadGridView1.TabIndex = 7
        Me.RadGridView1.Visible = False
        '
        'AllespenderauswahlTableAdapter
        '
        Me.AllespenderauswahlTableAdapter.ClearBeforeFill = True
        '
        'SerAuswahl2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1444, 866)
        Me.Controls.Add(Me.RadGridView1)
        Me.Controls.Add(Me.RadMenu1)
        Me.Controls.Add(Me.RadGridView10a)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(181, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SerAuswahl2"
        Me.Text = "SerAuswahl2"
        CType(Me.RadGridView10a.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView10a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AllespenderauswahlBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents RadMenuItem8 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem9 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem11 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem10 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem12 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem13 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem14 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem15 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents AllespenderauswahlBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents PeldatecDataSet11 As PeldaTec.PELDATECDataSet1
    Friend WithEvents AllespenderauswahlTableAdapter As PeldaTec.PELDATECDataSet1TableAdapters.allespenderauswahlTableAdapter
End Class
