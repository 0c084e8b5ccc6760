<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Auswertungslink2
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
        Dim GridViewTextBoxColumn68 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn118 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn119 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn69 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn82 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn83 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn84 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn85 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn86 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn120 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn87 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCheckBoxColumn32 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewDateTimeColumn6 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn89 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn90 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn91 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn92 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn93 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn94 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewImageColumn5 As Telerik.WinControls.UI.GridViewImageColumn = New Telerik.WinControls.UI.GridViewImageColumn()
        Dim GridViewTextBoxColumn95 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn96 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn97 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn98 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn99 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn100 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn101 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn102 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn103 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn104 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn105 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn7 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim SortDescriptor10 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim GridViewSummaryItem10 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim GridViewSummaryItem11 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Auswertungslink2))
        Me.RadGridView11 = New Telerik.WinControls.UI.RadGridView()
        Me.SpenderabfrageBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PeldatecDataSet11 = New PeldaTec.PELDATECDataSet1()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem4 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem5 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem6 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem7 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem8 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem9 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.SpenderabfrageTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.spenderabfrageTableAdapter()
        CType(Me.RadGridView11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView11.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpenderabfrageBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGridView11
        '
        Me.RadGridView11.AutoSizeRows = True
        Me.RadGridView11.BackColor = System.Drawing.Color.White
        Me.RadGridView11.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.None
        Me.RadGridView11.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView11.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView11.ForeColor = System.Drawing.Color.Black
        Me.RadGridView11.HideSelection = True
        Me.RadGridView11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView11.Location = New System.Drawing.Point(0, 31)
        '
        '
        '
        Me.RadGridView11.MasterTemplate.AllowSearchRow = True
        Me.RadGridView11.MasterTemplate.AutoExpandGroups = True
        Me.RadGridView11.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn68.EnableExpressionEditor = False
        GridViewTextBoxColumn68.FieldName = "Zahlungsmethode"
        GridViewTextBoxColumn68.HeaderText = "Zahlungsmethode"
        GridViewTextBoxColumn68.IsAutoGenerated = True
        GridViewTextBoxColumn68.IsVisible = False
        GridViewTextBoxColumn68.Name = "Zahlungsmethode"
        GridViewTextBoxColumn68.Width = 108
        GridViewDecimalColumn118.DataType = GetType(Integer)
        GridViewDecimalColumn118.EnableExpressionEditor = False
        GridViewDecimalColumn118.FieldName = "ID"
        GridViewDecimalColumn118.HeaderText = "ID"
        GridViewDecimalColumn118.IsAutoGenerated = True
        GridViewDecimalColumn118.IsVisible = False
        GridViewDecimalColumn118.Name = "ID"
        GridViewDecimalColumn119.DataType = GetType(Integer)
        GridViewDecimalColumn119.EnableExpressionEditor = False
        GridViewDecimalColumn119.FieldName = "KontaktNr"
        GridViewDecimalColumn119.HeaderText = "Ident-Nr."
        GridViewDecimalColumn119.IsAutoGenerated = True
        GridViewDecimalColumn119.Name = "KontaktNr"
        GridViewDecimalColumn119.Width = 73
        GridViewTextBoxColumn69.EnableExpressionEditor = False
        GridViewTextBoxColumn69.FieldName = "Firma"
        GridViewTextBoxColumn69.HeaderText = "Firma"
        GridViewTextBoxColumn69.IsAutoGenerated = True
        GridViewTextBoxColumn69.IsVisible = False
        GridViewTextBoxColumn69.Name = "Firma"
        GridViewTextBoxColumn82.EnableExpressionEditor = False
        GridViewTextBoxColumn82.FieldName = "Anr_Titel"
        GridViewTextBoxColumn82.HeaderText = "Anr/Titel"
        GridViewTextBoxColumn82.IsAutoGenerated = True
        GridViewTextBoxColumn82.Name = "Anrede / Titel"
        GridViewTextBoxColumn82.Width = 88
        GridViewTextBoxColumn83.EnableExpressionEditor = False
        GridViewTextBoxColumn83.FieldName = "Name"
        GridViewTextBoxColumn83.HeaderText = "Name"
        GridViewTextBoxColumn83.IsAutoGenerated = True
        GridViewTextBoxColumn83.Name = "Name"
        GridViewTextBoxColumn83.SortOrder = Telerik.WinControls.UI.RadSortOrder.None
        GridViewTextBoxColumn83.Width = 88
        GridViewTextBoxColumn84.EnableExpressionEditor = False
        GridViewTextBoxColumn84.FieldName = "Adresse"
        GridViewTextBoxColumn84.HeaderText = "Adresse"
        GridViewTextBoxColumn84.IsAutoGenerated = True
        GridViewTextBoxColumn84.Name = "Adresse"
        GridViewTextBoxColumn84.Width = 88
        GridViewTextBoxColumn85.EnableExpressionEditor = False
        GridViewTextBoxColumn85.FieldName = "PLZ"
        GridViewTextBoxColumn85.HeaderText = "PLZ"
        GridViewTextBoxColumn85.IsAutoGenerated = True
        GridViewTextBoxColumn85.Name = "PLZ"
        GridViewTextBoxColumn85.Width = 88
        GridViewTextBoxColumn86.EnableExpressionEditor = False
        GridViewTextBoxColumn86.FieldName = "Ort"
        GridViewTextBoxColumn86.HeaderText = "Ort"
        GridViewTextBoxColumn86.IsAutoGenerated = True
        GridViewTextBoxColumn86.Name = "Ort"
        GridViewTextBoxColumn86.Width = 88
        GridViewDecimalColumn120.DataType = GetType(Single)
        GridViewDecimalColumn120.EnableExpressionEditor = False
        GridViewDecimalColumn120.FieldName = "Betrag"
        GridViewDecimalColumn120.FormatString = "{0:C2}"
        GridViewDecimalColumn120.HeaderText = "Betrag €"
        GridViewDecimalColumn120.IsAutoGenerated = True
        GridViewDecimalColumn120.Name = "Betrag"
        GridViewDecimalColumn120.Width = 114
        GridViewTextBoxColumn87.EnableExpressionEditor = False
        GridViewTextBoxColumn87.FieldName = "Betrag_in_Worten"
        GridViewTextBoxColumn87.HeaderText = "Betrag in Worten"
        GridViewTextBoxColumn87.IsAutoGenerated = True
        GridViewTextBoxColumn87.IsVisible = False
        GridViewTextBoxColumn87.Name = "Betrag_in_Worten"
        GridViewCheckBoxColumn32.EnableExpressionEditor = False
        GridViewCheckBoxColumn32.FieldName = "Bezahlt"
        GridViewCheckBoxColumn32.HeaderText = "Bezahlt"
        GridViewCheckBoxColumn32.IsAutoGenerated = True
        GridViewCheckBoxColumn32.IsVisible = False
        GridViewCheckBoxColumn32.MinWidth = 20
        GridViewCheckBoxColumn32.Name = "Bezahlt"
        GridViewDateTimeColumn6.EnableExpressionEditor = False
        GridViewDateTimeColumn6.FieldName = "Tag_der_Zuwendung"
        GridViewDateTimeColumn6.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn6.HeaderText = "Tag der Zuw."
        GridViewDateTimeColumn6.IsAutoGenerated = True
        GridViewDateTimeColumn6.Name = "Tag_der_Zuwendung"
        GridViewDateTimeColumn6.Width = 85
        GridViewTextBoxColumn89.EnableExpressionEditor = False
        GridViewTextBoxColumn89.FieldName = "Kontoinhaber"
        GridViewTextBoxColumn89.HeaderText = "Kontoinhaber"
        GridViewTextBoxColumn89.IsAutoGenerated = True
        GridViewTextBoxColumn89.IsVisible = False
        GridViewTextBoxColumn89.Name = "Kontoinhaber"
        GridViewTextBoxColumn90.EnableExpressionEditor = False
        GridViewTextBoxColumn90.FieldName = "IBAN"
        GridViewTextBoxColumn90.HeaderText = "IBAN"
        GridViewTextBoxColumn90.IsAutoGenerated = True
        GridViewTextBoxColumn90.IsVisible = False
        GridViewTextBoxColumn90.Name = "IBAN"
        GridViewTextBoxColumn91.EnableExpressionEditor = False
        GridViewTextBoxColumn91.FieldName = "Bemerkungen"
        GridViewTextBoxColumn91.HeaderText = "Bemerkungen"
        GridViewTextBoxColumn91.IsAutoGenerated = True
        GridViewTextBoxColumn91.Name = "Bemerkungen"
        GridViewTextBoxColumn91.Width = 90
        GridViewTextBoxColumn92.EnableExpressionEditor = False
        GridViewTextBoxColumn92.FieldName = "Spendenart"
        GridViewTextBoxColumn92.HeaderText = "Spendenart"
        GridViewTextBoxColumn92.IsAutoGenerated = True
        GridViewTextBoxColumn92.Name = "Spendenart"
        GridViewTextBoxColumn92.Width = 88
        GridViewTextBoxColumn93.EnableExpressionEditor = False
        GridViewTextBoxColumn93.FieldName = "Bezeichnung"
        GridViewTextBoxColumn93.HeaderText = "Bezeichnung"
        GridViewTextBoxColumn93.IsAutoGenerated = True
        GridViewTextBoxColumn93.IsVisible = False
        GridViewTextBoxColumn93.Name = "Bezeichnung"
        GridViewTextBoxColumn94.EnableExpressionEditor = False
        GridViewTextBoxColumn94.FieldName = "Zweck"
        GridViewTextBoxColumn94.HeaderText = "Zweck"
        GridViewTextBoxColumn94.IsAutoGenerated = True
        GridViewTextBoxColumn94.Name = "Zweck"
        GridViewTextBoxColumn94.Width = 88
        GridViewImageColumn5.DataType = GetType(String)
        GridViewImageColumn5.EnableExpressionEditor = False
        GridViewImageColumn5.FieldName = "Notiz"
        GridViewImageColumn5.HeaderText = "Notiz"
        GridViewImageColumn5.IsAutoGenerated = True
        GridViewImageColumn5.IsVisible = False
        GridViewImageColumn5.Name = "Notiz"
        GridViewTextBoxColumn95.EnableExpressionEditor = False
        GridViewTextBoxColumn95.FieldName = "Tel_gesch"
        GridViewTextBoxColumn95.HeaderText = "Tel_gesch"
        GridViewTextBoxColumn95.IsAutoGenerated = True
        GridViewTextBoxColumn95.IsVisible = False
        GridViewTextBoxColumn95.Name = "Tel_gesch"
        GridViewTextBoxColumn96.EnableExpressionEditor = False
        GridViewTextBoxColumn96.FieldName = "Tel_priv"
        GridViewTextBoxColumn96.HeaderText = "Tel_priv"
        GridViewTextBoxColumn96.IsAutoGenerated = True
        GridViewTextBoxColumn96.IsVisible = False
        GridViewTextBoxColumn96.Name = "Tel_priv"
        GridViewTextBoxColumn97.EnableExpressionEditor = False
        GridViewTextBoxColumn97.FieldName = "Mobil"
        GridViewTextBoxColumn97.HeaderText = "Mobil"
        GridViewTextBoxColumn97.IsAutoGenerated = True
        GridViewTextBoxColumn97.IsVisible = False
        GridViewTextBoxColumn97.Name = "Mobil"
        GridViewTextBoxColumn98.EnableExpressionEditor = False
        GridViewTextBoxColumn98.FieldName = "Fax"
        GridViewTextBoxColumn98.HeaderText = "Fax"
        GridViewTextBoxColumn98.IsAutoGenerated = True
        GridViewTextBoxColumn98.IsVisible = False
        GridViewTextBoxColumn98.Name = "Fax"
        GridViewTextBoxColumn99.EnableExpressionEditor = False
        GridViewTextBoxColumn99.FieldName = "Webseite"
        GridViewTextBoxColumn99.HeaderText = "Webseite"
        GridViewTextBoxColumn99.IsAutoGenerated = True
        GridViewTextBoxColumn99.IsVisible = False
        GridViewTextBoxColumn99.Name = "Webseite"
        GridViewTextBoxColumn100.EnableExpressionEditor = False
        GridViewTextBoxColumn100.FieldName = "CuraPatNr"
        GridViewTextBoxColumn100.HeaderText = "CuraPatNr"
        GridViewTextBoxColumn100.IsAutoGenerated = True
        GridViewTextBoxColumn100.IsVisible = False
        GridViewTextBoxColumn100.Name = "CuraPatNr"
        GridViewTextBoxColumn101.EnableExpressionEditor = False
        GridViewTextBoxColumn101.FieldName = "Angeh_Name"
        GridViewTextBoxColumn101.HeaderText = "Angeh_Name"
        GridViewTextBoxColumn101.IsAutoGenerated = True
        GridViewTextBoxColumn101.IsVisible = False
        GridViewTextBoxColumn101.Name = "Angeh_Name"
        GridViewTextBoxColumn102.EnableExpressionEditor = False
        GridViewTextBoxColumn102.FieldName = "Einrichtung"
        GridViewTextBoxColumn102.HeaderText = "Einrichtung"
        GridViewTextBoxColumn102.IsAutoGenerated = True
        GridViewTextBoxColumn102.Name = "Einrichtung"
        GridViewTextBoxColumn102.ReadOnly = True
        GridViewTextBoxColumn102.Width = 88
        GridViewTextBoxColumn103.EnableExpressionEditor = False
        GridViewTextBoxColumn103.FieldName = "Kampagne"
        GridViewTextBoxColumn103.HeaderText = "Kampagne"
        GridViewTextBoxColumn103.IsAutoGenerated = True
        GridViewTextBoxColumn103.Name = "Kampagne"
        GridViewTextBoxColumn103.Width = 88
        GridViewTextBoxColumn104.EnableExpressionEditor = False
        GridViewTextBoxColumn104.FieldName = "Email"
        GridViewTextBoxColumn104.HeaderText = "E-Mail"
        GridViewTextBoxColumn104.IsAutoGenerated = True
        GridViewTextBoxColumn104.Name = "Email"
        GridViewTextBoxColumn104.Width = 88
        GridViewTextBoxColumn105.EnableExpressionEditor = False
        GridViewTextBoxColumn105.FieldName = "Land"
        GridViewTextBoxColumn105.HeaderText = "Land"
        GridViewTextBoxColumn105.IsAutoGenerated = True
        GridViewTextBoxColumn105.Name = "Land"
        GridViewTextBoxColumn105.Width = 88
        GridViewDateTimeColumn7.EnableExpressionEditor = False
        GridViewDateTimeColumn7.FieldName = "Spendenbesch_am"
        GridViewDateTimeColumn7.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn7.HeaderText = "Besch. am"
        GridViewDateTimeColumn7.IsAutoGenerated = True
        GridViewDateTimeColumn7.Name = "Spendenbesch_am"
        GridViewDateTimeColumn7.Width = 84
        Me.RadGridView11.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn68, GridViewDecimalColumn118, GridViewDecimalColumn119, GridViewTextBoxColumn69, GridViewTextBoxColumn82, GridViewTextBoxColumn83, GridViewTextBoxColumn84, GridViewTextBoxColumn85, GridViewTextBoxColumn86, GridViewDecimalColumn120, GridViewTextBoxColumn87, GridViewCheckBoxColumn32, GridViewDateTimeColumn6, GridViewTextBoxColumn89, GridViewTextBoxColumn90, GridViewTextBoxColumn91, GridViewTextBoxColumn92, GridViewTextBoxColumn93, GridViewTextBoxColumn94, GridViewImageColumn5, GridViewTextBoxColumn95, GridViewTextBoxColumn96, GridViewTextBoxColumn97, GridViewTextBoxColumn98, GridViewTextBoxColumn99, GridViewTextBoxColumn100, GridViewTextBoxColumn101, GridViewTextBoxColumn102, GridViewTextBoxColumn103, GridViewTextBoxColumn104, GridViewTextBoxColumn105, GridViewDateTimeColumn7})
        Me.RadGridView11.MasterTemplate.DataSource = Me.SpenderabfrageBindingSource
        Me.RadGridView11.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView11.MasterTemplate.EnableFiltering = True
        Me.RadGridView11.MasterTemplate.PageSize = 30
        Me.RadGridView11.MasterTemplate.ShowGroupedColumns = True
        SortDescriptor10.PropertyName = "Name"
        Me.RadGridView11.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor10})
        GridViewSummaryItem10.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem10.AggregateExpression = Nothing
        GridViewSummaryItem10.FormatString = "{0:C2}"
        GridViewSummaryItem10.Name = "Betrag"
        Me.RadGridView11.MasterTemplate.SummaryRowsBottom.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem10}))
        GridViewSummaryItem11.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem11.AggregateExpression = Nothing
        GridViewSummaryItem11.FormatString = "{0:C2}"
        GridViewSummaryItem11.Name = "Betrag"
        Me.RadGridView11.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem11}))
        Me.RadGridView11.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.RadGridView11.Name = "RadGridView11"
        Me.RadGridView11.ReadOnly = True
        Me.RadGridView11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView11.Size = New System.Drawing.Size(1420, 776)
        Me.RadGridView11.TabIndex = 3
        Me.RadGridView11.TabStop = False
        '
        'SpenderabfrageBindingSource
        '
        Me.SpenderabfrageBindingSource.DataMember = "spenderabfrage"
        Me.SpenderabfrageBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'PeldatecDataSet11
        '
        Me.PeldatecDataSet11.DataSetName = "PELDATECDataSet1"
        Me.PeldatecDataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RadMenu1
        '
        Me.RadMenu1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem4, Me.RadMenuItem5, Me.RadMenuItem6, Me.RadMenuItem7, Me.RadMenuItem8, Me.RadMenuItem9, Me.RadMenuItem1})
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(1420, 26)
        Me.RadMenu1.TabIndex = 6
        '
        'RadMenuItem4
        '
        Me.RadMenuItem4.Name = "RadMenuItem4"
        Me.RadMenuItem4.Text = "Nach Spenden filtern"
        '
        'RadMenuItem5
        '
        Me.RadMenuItem5.Enabled = False
        Me.RadMenuItem5.Name = "RadMenuItem5"
        Me.RadMenuItem5.Text = "|"
        '
        'RadMenuItem6
        '
        Me.RadMenuItem6.Name = "RadMenuItem6"
        Me.RadMenuItem6.Text = "Aktuellen Filter speichern"
        '
        'RadMenuItem7
        '
        Me.RadMenuItem7.Name = "RadMenuItem7"
        Me.RadMenuItem7.Text = " | "
        '
        'RadMenuItem8
        '
        Me.RadMenuItem8.Name = "RadMenuItem8"
        Me.RadMenuItem8.Text = "Filter abrufen/anwenden"
        '
        'RadMenuItem9
        '
        Me.RadMenuItem9.Name = "RadMenuItem9"
        Me.RadMenuItem9.Text = " | "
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
        Me.RadMenuItem2.Name = "RadMenuItem2"
        Me.RadMenuItem2.Text = "Excel XLSX"
        Me.RadMenuItem2.UseCompatibleTextRendering = False
        '
        'RadMenuItem3
        '
        Me.RadMenuItem3.AccessibleDescription = "RadMenuItem3"
        Me.RadMenuItem3.AccessibleName = "RadMenuItem3"
        Me.RadMenuItem3.Name = "RadMenuItem3"
        Me.RadMenuItem3.Text = "Text CSV"
        Me.RadMenuItem3.UseCompatibleTextRendering = False
        '
        'SpenderabfrageTableAdapter1
        '
        Me.SpenderabfrageTableAdapter1.ClearBeforeFill = True
        '
        'Auswertungslink2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1420, 866)
        Me.Controls.Add(Me.RadMenu1)
        Me.Controls.Add(Me.RadGridView11)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(181, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Auswertungslink2"
        Me.Text = "Auswertungslink2"
        CType(Me.RadGridView11.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpenderabfrageBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadGridView11 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents SpenderabfrageBindingSource As BindingSource
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem4 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem5 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem6 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem7 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem8 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem9 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents PeldatecDataSet11 As PELDATECDataSet1
    Friend WithEvents SpenderabfrageTableAdapter1 As PELDATECDataSet1TableAdapters.spenderabfrageTableAdapter
End Class
