<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Auswertungslink17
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
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn18 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn19 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim GridViewSummaryItem1 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim GridViewSummaryItem2 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Auswertungslink17))
        Me.RadGridView26 = New Telerik.WinControls.UI.RadGridView()
        Me.DauerspendenlisteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PeldatecDataSet11 = New PeldaTec.PELDATECDataSet1()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.DauerspendenlisteTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.dauerspendenlisteTableAdapter()
        CType(Me.RadGridView26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView26.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DauerspendenlisteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGridView26
        '
        Me.RadGridView26.AutoSizeRows = True
        Me.RadGridView26.BackColor = System.Drawing.Color.White
        Me.RadGridView26.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        Me.RadGridView26.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView26.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView26.ForeColor = System.Drawing.Color.Black
        Me.RadGridView26.HideSelection = True
        Me.RadGridView26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView26.Location = New System.Drawing.Point(0, 31)
        '
        '
        '
        Me.RadGridView26.MasterTemplate.AllowSearchRow = True
        Me.RadGridView26.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewDecimalColumn2.DataType = GetType(Integer)
        GridViewDecimalColumn2.EnableExpressionEditor = False
        GridViewDecimalColumn2.FieldName = "KontaktID"
        GridViewDecimalColumn2.HeaderText = "KontaktID"
        GridViewDecimalColumn2.IsAutoGenerated = True
        GridViewDecimalColumn2.Name = "KontaktID"
        GridViewDecimalColumn2.SortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        GridViewDecimalColumn2.Width = 119
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "Einrichtung"
        GridViewTextBoxColumn2.HeaderText = "Einrichtung"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "Einrichtung"
        GridViewTextBoxColumn2.Width = 119
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "Name"
        GridViewTextBoxColumn3.HeaderText = "Name"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.Name = "Name"
        GridViewTextBoxColumn3.Width = 119
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "Firma"
        GridViewTextBoxColumn5.HeaderText = "Firma"
        GridViewTextBoxColumn5.IsAutoGenerated = True
        GridViewTextBoxColumn5.Name = "Firma"
        GridViewTextBoxColumn5.Width = 119
        GridViewTextBoxColumn9.EnableExpressionEditor = False
        GridViewTextBoxColumn9.FieldName = "PLZ"
        GridViewTextBoxColumn9.HeaderText = "PLZ"
        GridViewTextBoxColumn9.IsAutoGenerated = True
        GridViewTextBoxColumn9.Name = "PLZ"
        GridViewTextBoxColumn9.Width = 119
        GridViewTextBoxColumn11.EnableExpressionEditor = False
        GridViewTextBoxColumn11.FieldName = "Ort"
        GridViewTextBoxColumn11.HeaderText = "Ort"
        GridViewTextBoxColumn11.IsAutoGenerated = True
        GridViewTextBoxColumn11.Name = "Ort"
        GridViewTextBoxColumn11.Width = 119
        GridViewTextBoxColumn18.EnableExpressionEditor = False
        GridViewTextBoxColumn18.FieldName = "Spendenart"
        GridViewTextBoxColumn18.HeaderText = "Art"
        GridViewTextBoxColumn18.IsAutoGenerated = True
        GridViewTextBoxColumn18.Name = "Spendenart"
        GridViewTextBoxColumn18.Width = 119
        GridViewDecimalColumn3.DataType = GetType(Double)
        GridViewDecimalColumn3.EnableExpressionEditor = False
        GridViewDecimalColumn3.FieldName = "Betrag"
        GridViewDecimalColumn3.HeaderText = "Betrag €"
        GridViewDecimalColumn3.IsAutoGenerated = True
        GridViewDecimalColumn3.Name = "Betrag"
        GridViewDecimalColumn3.Width = 119
        GridViewTextBoxColumn19.EnableExpressionEditor = False
        GridViewTextBoxColumn19.FieldName = "Zahlweise"
        GridViewTextBoxColumn19.HeaderText = "Zahlweise"
        GridViewTextBoxColumn19.IsAutoGenerated = True
        GridViewTextBoxColumn19.Name = "Zahlweise"
        GridViewTextBoxColumn19.Width = 119
        GridViewDateTimeColumn.EnableExpressionEditor = False
        GridViewDateTimeColumn.FieldName = "Erste Zahlung"
        GridViewDateTimeColumn.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn.HeaderText = "Erste Zahlung"
        GridViewDateTimeColumn.IsAutoGenerated = True
        GridViewDateTimeColumn.Name = "Erste Zahlung"
        GridViewDateTimeColumn.Width = 119
        GridViewDateTimeColumn1.EnableExpressionEditor = False
        GridViewDateTimeColumn1.FieldName = "Letzte Zahlung"
        GridViewDateTimeColumn1.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn1.HeaderText = "Nächste Zahlung"
        GridViewDateTimeColumn1.IsAutoGenerated = True
        GridViewDateTimeColumn1.Name = "Letzte Zahlung"
        GridViewDateTimeColumn1.Width = 119
        GridViewCheckBoxColumn1.EnableExpressionEditor = False
        GridViewCheckBoxColumn1.FieldName = "Bezahlt"
        GridViewCheckBoxColumn1.HeaderText = "Bezahlt"
        GridViewCheckBoxColumn1.IsAutoGenerated = True
        GridViewCheckBoxColumn1.MinWidth = 20
        GridViewCheckBoxColumn1.Name = "Bezahlt"
        GridViewCheckBoxColumn1.Width = 101
        Me.RadGridView26.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn2, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn5, GridViewTextBoxColumn9, GridViewTextBoxColumn11, GridViewTextBoxColumn18, GridViewDecimalColumn3, GridViewTextBoxColumn19, GridViewDateTimeColumn, GridViewDateTimeColumn1, GridViewCheckBoxColumn1})
        Me.RadGridView26.MasterTemplate.DataSource = Me.DauerspendenlisteBindingSource
        Me.RadGridView26.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView26.MasterTemplate.EnableFiltering = True
        Me.RadGridView26.MasterTemplate.PageSize = 30
        Me.RadGridView26.MasterTemplate.ShowGroupedColumns = True
        SortDescriptor1.PropertyName = "KontaktID"
        Me.RadGridView26.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1})
        GridViewSummaryItem1.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem1.AggregateExpression = Nothing
        GridViewSummaryItem1.FormatString = "{0:C2}"
        GridViewSummaryItem1.Name = "Betrag"
        Me.RadGridView26.MasterTemplate.SummaryRowsBottom.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem1}))
        GridViewSummaryItem2.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem2.AggregateExpression = Nothing
        GridViewSummaryItem2.FormatString = "{0:C2}"
        GridViewSummaryItem2.Name = "Betrag"
        Me.RadGridView26.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem2}))
        Me.RadGridView26.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView26.Name = "RadGridView26"
        Me.RadGridView26.ReadOnly = True
        Me.RadGridView26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView26.Size = New System.Drawing.Size(1420, 776)
        Me.RadGridView26.TabIndex = 8
        Me.RadGridView26.TabStop = False
        '
        'DauerspendenlisteBindingSource
        '
        Me.DauerspendenlisteBindingSource.DataMember = "dauerspendenliste"
        Me.DauerspendenlisteBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'PeldatecDataSet11
        '
        Me.PeldatecDataSet11.DataSetName = "PELDATECDataSet1"
        Me.PeldatecDataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RadMenu1
        '
        Me.RadMenu1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem1})
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(1420, 26)
        Me.RadMenu1.TabIndex = 9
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
        'DauerspendenlisteTableAdapter1
        '
        Me.DauerspendenlisteTableAdapter1.ClearBeforeFill = True
        '
        'Auswertungslink17
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1420, 836)
        Me.Controls.Add(Me.RadMenu1)
        Me.Controls.Add(Me.RadGridView26)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(181, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Auswertungslink17"
        Me.Text = "Auswertungslink17"
        CType(Me.RadGridView26.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DauerspendenlisteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadGridView26 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents DauerspendenlisteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PeldatecDataSet11 As PELDATECDataSet1
    Friend WithEvents DauerspendenlisteTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.dauerspendenlisteTableAdapter
End Class
