<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Auswertungslink1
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn17 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn18 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn19 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn16 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn17 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn18 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn19 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewImageColumn1 As Telerik.WinControls.UI.GridViewImageColumn = New Telerik.WinControls.UI.GridViewImageColumn()
        Dim GridViewTextBoxColumn20 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn21 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn22 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn23 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn24 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn25 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor10 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim GridViewSummaryItem1 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim GridViewSummaryItem2 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim TableViewDefinition8 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Auswertungslink1))
        Me.RadGridView10 = New Telerik.WinControls.UI.RadGridView()
        Me.FirmenspenderabfrageBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PELDATECDataSet1 = New PeldaTec.PELDATECDataSet1()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem5 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem4 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem6 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem7 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem8 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem9 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.FirmenspenderabfrageTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.firmenspenderabfrageTableAdapter()
        CType(Me.RadGridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView10.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirmenspenderabfrageBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PELDATECDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGridView10
        '
        Me.RadGridView10.AutoSizeRows = True
        Me.RadGridView10.BackColor = System.Drawing.Color.White
        Me.RadGridView10.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        Me.RadGridView10.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView10.ForeColor = System.Drawing.Color.Black
        Me.RadGridView10.HideSelection = True
        Me.RadGridView10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView10.Location = New System.Drawing.Point(0, 31)
        Me.RadGridView10.MasterTemplate.AllowSearchRow = True
        Me.RadGridView10.MasterTemplate.AutoExpandGroups = True
        Me.RadGridView10.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.ColumnProperties
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "Zahlungsmethode"
        GridViewTextBoxColumn1.HeaderText = "Zahlungsmethode"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.IsVisible = False
        GridViewTextBoxColumn1.Name = "Zahlungsmethode"
        GridViewTextBoxColumn1.Width = 108
        GridViewDecimalColumn17.DataType = GetType(Integer)
        GridViewDecimalColumn17.EnableExpressionEditor = False
        GridViewDecimalColumn17.FieldName = "ID"
        GridViewDecimalColumn17.HeaderText = "ID"
        GridViewDecimalColumn17.IsAutoGenerated = True
        GridViewDecimalColumn17.IsVisible = False
        GridViewDecimalColumn17.Name = "ID"
        GridViewDecimalColumn18.DataType = GetType(Integer)
        GridViewDecimalColumn18.EnableExpressionEditor = False
        GridViewDecimalColumn18.FieldName = "KontaktNr"
        GridViewDecimalColumn18.HeaderText = "Ident-Nr."
        GridViewDecimalColumn18.IsAutoGenerated = True
        GridViewDecimalColumn18.Name = "KontaktNr"
        GridViewDecimalColumn18.SortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        GridViewDecimalColumn18.Width = 73
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "Firma"
        GridViewTextBoxColumn2.HeaderText = "Firma"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "Firma"
        GridViewTextBoxColumn2.Width = 171
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "Adresse"
        GridViewTextBoxColumn3.HeaderText = "Adresse"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.Name = "Adresse"
        GridViewTextBoxColumn3.Width = 87
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "PLZ"
        GridViewTextBoxColumn4.HeaderText = "PLZ"
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.Name = "PLZ"
        GridViewTextBoxColumn4.Width = 87
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "Ort"
        GridViewTextBoxColumn5.HeaderText = "Ort"
        GridViewTextBoxColumn5.IsAutoGenerated = True
        GridViewTextBoxColumn5.Name = "Ort"
        GridViewTextBoxColumn5.Width = 87
        GridViewDecimalColumn19.DataType = GetType(Single)
        GridViewDecimalColumn19.EnableExpressionEditor = False
        GridViewDecimalColumn19.FieldName = "Betrag"
        GridViewDecimalColumn19.FormatString = "{0:C2}"
        GridViewDecimalColumn19.HeaderText = "Betrag"
        GridViewDecimalColumn19.IsAutoGenerated = True
        GridViewDecimalColumn19.Name = "Betrag"
        GridViewDecimalColumn19.Width = 128
        GridViewDateTimeColumn1.EnableExpressionEditor = False
        GridViewDateTimeColumn1.FieldName = "Tag_der_Zuwendung"
        GridViewDateTimeColumn1.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn1.HeaderText = "Tag der Zuw."
        GridViewDateTimeColumn1.IsAutoGenerated = True
        GridViewDateTimeColumn1.Name = "Tag_der_Zuwendung"
        GridViewDateTimeColumn1.Width = 86
        GridViewTextBoxColumn7.EnableExpressionEditor = False
        GridViewTextBoxColumn7.FieldName = "Bemerkungen"
        GridViewTextBoxColumn7.HeaderText = "Bemerkungen"
        GridViewTextBoxColumn7.IsAutoGenerated = True
        GridViewTextBoxColumn7.Name = "Bemerkungen"
        GridViewTextBoxColumn7.Width = 90
        GridViewTextBoxColumn8.EnableExpressionEditor = False
        GridViewTextBoxColumn8.FieldName = "Spendenart"
        GridViewTextBoxColumn8.HeaderText = "Spendenart"
        GridViewTextBoxColumn8.IsAutoGenerated = True
        GridViewTextBoxColumn8.Name = "Spendenart"
        GridViewTextBoxColumn8.Width = 87
        GridViewTextBoxColumn9.EnableExpressionEditor = False
        GridViewTextBoxColumn9.FieldName = "Zweck"
        GridViewTextBoxColumn9.HeaderText = "Zweck"
        GridViewTextBoxColumn9.IsAutoGenerated = True
        GridViewTextBoxColumn9.Name = "Zweck"
        GridViewTextBoxColumn9.Width = 87
        GridViewTextBoxColumn10.EnableExpressionEditor = False
        GridViewTextBoxColumn10.FieldName = "Einrichtung"
        GridViewTextBoxColumn10.HeaderText = "Einrichtung"
        GridViewTextBoxColumn10.IsAutoGenerated = True
        GridViewTextBoxColumn10.Name = "Einrichtung"
        GridViewTextBoxColumn10.ReadOnly = True
        GridViewTextBoxColumn10.Width = 87
        GridViewTextBoxColumn11.EnableExpressionEditor = False
        GridViewTextBoxColumn11.FieldName = "Anr_Titel"
        GridViewTextBoxColumn11.HeaderText = "Anr_Titel"
        GridViewTextBoxColumn11.IsAutoGenerated = True
        GridViewTextBoxColumn11.IsVisible = False
        GridViewTextBoxColumn11.Name = "Anr_Titel"
        GridViewTextBoxColumn12.EnableExpressionEditor = False
        GridViewTextBoxColumn12.FieldName = "Name"
        GridViewTextBoxColumn12.HeaderText = "Name"
        GridViewTextBoxColumn12.IsAutoGenerated = True
        GridViewTextBoxColumn12.IsVisible = False
        GridViewTextBoxColumn12.Name = "Name"
        GridViewTextBoxColumn13.EnableExpressionEditor = False
        GridViewTextBoxColumn13.FieldName = "Kampagne"
        GridViewTextBoxColumn13.HeaderText = "Kampagne"
        GridViewTextBoxColumn13.IsAutoGenerated = True
        GridViewTextBoxColumn13.Name = "Kampagne"
        GridViewTextBoxColumn13.Width = 87
        GridViewTextBoxColumn14.EnableExpressionEditor = False
        GridViewTextBoxColumn14.FieldName = "Betrag_in_Worten"
        GridViewTextBoxColumn14.HeaderText = "Betrag_in_Worten"
        GridViewTextBoxColumn14.IsAutoGenerated = True
        GridViewTextBoxColumn14.IsVisible = False
        GridViewTextBoxColumn14.Name = "Betrag_in_Worten"
        GridViewCheckBoxColumn1.EnableExpressionEditor = False
        GridViewCheckBoxColumn1.FieldName = "Bezahlt"
        GridViewCheckBoxColumn1.HeaderText = "Bezahlt"
        GridViewCheckBoxColumn1.IsAutoGenerated = True
        GridViewCheckBoxColumn1.IsVisible = False
        GridViewCheckBoxColumn1.MinWidth = 20
        GridViewCheckBoxColumn1.Name = "Bezahlt"
        GridViewTextBoxColumn15.EnableExpressionEditor = False
        GridViewTextBoxColumn15.FieldName = "Kontoinhaber"
        GridViewTextBoxColumn15.HeaderText = "Kontoinhaber"
        GridViewTextBoxColumn15.IsAutoGenerated = True
        GridViewTextBoxColumn15.IsVisible = False
        GridViewTextBoxColumn15.Name = "Kontoinhaber"
        GridViewTextBoxColumn16.EnableExpressionEditor = False
        GridViewTextBoxColumn16.FieldName = "IBAN"
        GridViewTextBoxColumn16.HeaderText = "IBAN"
        GridViewTextBoxColumn16.IsAutoGenerated = True
        GridViewTextBoxColumn16.IsVisible = False
        GridViewTextBoxColumn16.Name = "IBAN"
        GridViewTextBoxColumn17.EnableExpressionEditor = False
        GridViewTextBoxColumn17.FieldName = "Email"
        GridViewTextBoxColumn17.HeaderText = "Email"
        GridViewTextBoxColumn17.IsAutoGenerated = True
        GridViewTextBoxColumn17.Name = "Email"
        GridViewTextBoxColumn17.Width = 87
        GridViewTextBoxColumn18.EnableExpressionEditor = False
        GridViewTextBoxColumn18.FieldName = "Land"
        GridViewTextBoxColumn18.HeaderText = "Land"
        GridViewTextBoxColumn18.IsAutoGenerated = True
        GridViewTextBoxColumn18.Name = "Land"
        GridViewTextBoxColumn18.Width = 87
        GridViewDateTimeColumn2.EnableExpressionEditor = False
        GridViewDateTimeColumn2.FieldName = "Spendenbesch_am"
        GridViewDateTimeColumn2.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn2.HeaderText = "Besch. am"
        GridViewDateTimeColumn2.IsAutoGenerated = True
        GridViewDateTimeColumn2.Name = "Spendenbesch_am"
        GridViewDateTimeColumn2.Width = 82
        GridViewTextBoxColumn19.EnableExpressionEditor = False
        GridViewTextBoxColumn19.FieldName = "Bezeichnung"
        GridViewTextBoxColumn19.HeaderText = "Bezeichnung"
        GridViewTextBoxColumn19.IsAutoGenerated = True
        GridViewTextBoxColumn19.IsVisible = False
        GridViewTextBoxColumn19.Name = "Bezeichnung"
        GridViewImageColumn1.DataType = GetType(String)
        GridViewImageColumn1.EnableExpressionEditor = False
        GridViewImageColumn1.FieldName = "Notiz"
        GridViewImageColumn1.HeaderText = "Notiz"
        GridViewImageColumn1.IsAutoGenerated = True
        GridViewImageColumn1.IsVisible = False
        GridViewImageColumn1.Name = "Notiz"
        GridViewTextBoxColumn20.EnableExpressionEditor = False
        GridViewTextBoxColumn20.FieldName = "Tel_gesch"
        GridViewTextBoxColumn20.HeaderText = "Tel_gesch"
        GridViewTextBoxColumn20.IsAutoGenerated = True
        GridViewTextBoxColumn20.IsVisible = False
        GridViewTextBoxColumn20.Name = "Tel_gesch"
        GridViewTextBoxColumn21.EnableExpressionEditor = False
        GridViewTextBoxColumn21.FieldName = "Tel_priv"
        GridViewTextBoxColumn21.HeaderText = "Tel_priv"
        GridViewTextBoxColumn21.IsAutoGenerated = True
        GridViewTextBoxColumn21.IsVisible = False
        GridViewTextBoxColumn21.Name = "Tel_priv"
        GridViewTextBoxColumn22.EnableExpressionEditor = False
        GridViewTextBoxColumn22.FieldName = "Mobil"
        GridViewTextBoxColumn22.HeaderText = "Mobil"
        GridViewTextBoxColumn22.IsAutoGenerated = True
        GridViewTextBoxColumn22.IsVisible = False
        GridViewTextBoxColumn22.Name = "Mobil"
        GridViewTextBoxColumn23.EnableExpressionEditor = False
        GridViewTextBoxColumn23.FieldName = "Fax"
        GridViewTextBoxColumn23.HeaderText = "Fax"
        GridViewTextBoxColumn23.IsAutoGenerated = True
        GridViewTextBoxColumn23.IsVisible = False
        GridViewTextBoxColumn23.Name = "Fax"
        GridViewTextBoxColumn24.EnableExpressionEditor = False
        GridViewTextBoxColumn24.FieldName = "Webseite"
        GridViewTextBoxColumn24.HeaderText = "Webseite"
        GridViewTextBoxColumn24.IsAutoGenerated = True
        GridViewTextBoxColumn24.IsVisible = False
        GridViewTextBoxColumn24.Name = "Webseite"
        GridViewTextBoxColumn6.EnableExpressionEditor = False
        GridViewTextBoxColumn6.FieldName = "CuraPatNr"
        GridViewTextBoxColumn6.HeaderText = "CuraPatNr"
        GridViewTextBoxColumn6.IsAutoGenerated = True
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.Name = "CuraPatNr"
        GridViewTextBoxColumn25.EnableExpressionEditor = False
        GridViewTextBoxColumn25.FieldName = "Angeh_Name"
        GridViewTextBoxColumn25.HeaderText = "Angeh_Name"
        GridViewTextBoxColumn25.IsAutoGenerated = True
        GridViewTextBoxColumn25.IsVisible = False
        GridViewTextBoxColumn25.Name = "Angeh_Name"
        Me.RadGridView10.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDecimalColumn17, GridViewDecimalColumn18, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewDecimalColumn19, GridViewDateTimeColumn1, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewTextBoxColumn11, GridViewTextBoxColumn12, GridViewTextBoxColumn13, GridViewTextBoxColumn14, GridViewCheckBoxColumn1, GridViewTextBoxColumn15, GridViewTextBoxColumn16, GridViewTextBoxColumn17, GridViewTextBoxColumn18, GridViewDateTimeColumn2, GridViewTextBoxColumn19, GridViewImageColumn1, GridViewTextBoxColumn20, GridViewTextBoxColumn21, GridViewTextBoxColumn22, GridViewTextBoxColumn23, GridViewTextBoxColumn24, GridViewTextBoxColumn6, GridViewTextBoxColumn25})
        Me.RadGridView10.MasterTemplate.DataSource = Me.FirmenspenderabfrageBindingSource
        Me.RadGridView10.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView10.MasterTemplate.EnableFiltering = True
        Me.RadGridView10.MasterTemplate.PageSize = 30
        SortDescriptor10.PropertyName = "KontaktNr"
        Me.RadGridView10.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor10})
        GridViewSummaryItem1.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem1.AggregateExpression = Nothing
        GridViewSummaryItem1.FormatString = "Gesamt: {0:C2}"
        GridViewSummaryItem1.Name = "Betrag"
        Me.RadGridView10.MasterTemplate.SummaryRowsBottom.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem1}))
        GridViewSummaryItem2.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem2.AggregateExpression = Nothing
        GridViewSummaryItem2.FormatString = "Gesamt: {0:C2}"
        GridViewSummaryItem2.Name = "Betrag"
        Me.RadGridView10.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem2}))
        Me.RadGridView10.MasterTemplate.ViewDefinition = TableViewDefinition8
        Me.RadGridView10.Name = "RadGridView10"
        Me.RadGridView10.ReadOnly = True
        Me.RadGridView10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView10.Size = New System.Drawing.Size(1420, 776)
        Me.RadGridView10.TabIndex = 4
        Me.RadGridView10.TabStop = False
        '
        'FirmenspenderabfrageBindingSource
        '
        Me.FirmenspenderabfrageBindingSource.DataMember = "firmenspenderabfrage"
        Me.FirmenspenderabfrageBindingSource.DataSource = Me.PELDATECDataSet1
        '
        'PELDATECDataSet1
        '
        Me.PELDATECDataSet1.DataSetName = "PELDATECDataSet1"
        Me.PELDATECDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RadMenu1
        '
        Me.RadMenu1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem5, Me.RadMenuItem4, Me.RadMenuItem6, Me.RadMenuItem7, Me.RadMenuItem8, Me.RadMenuItem9, Me.RadMenuItem1})
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(1420, 26)
        Me.RadMenu1.TabIndex = 6
        '
        'RadMenuItem5
        '
        Me.RadMenuItem5.Name = "RadMenuItem5"
        Me.RadMenuItem5.Text = "Nach Spenden filtern"
        '
        'RadMenuItem4
        '
        Me.RadMenuItem4.Enabled = False
        Me.RadMenuItem4.Name = "RadMenuItem4"
        Me.RadMenuItem4.Text = "|"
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
        Me.RadMenuItem9.Text = "| "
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
        'FirmenspenderabfrageTableAdapter1
        '
        Me.FirmenspenderabfrageTableAdapter1.ClearBeforeFill = True
        '
        'Auswertungslink1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1420, 866)
        Me.Controls.Add(Me.RadMenu1)
        Me.Controls.Add(Me.RadGridView10)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(181, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Auswertungslink1"
        Me.Text = "Auswertungslink1"
        CType(Me.RadGridView10.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirmenspenderabfrageBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PELDATECDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadGridView10 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents FirmenspenderabfrageBindingSource As Global.System.Windows.Forms.BindingSource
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
    Friend WithEvents PELDATECDataSet1 As PeldaTec.PELDATECDataSet1
    Friend WithEvents FirmenspenderabfrageTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.firmenspenderabfrageTableAdapter
End Class
