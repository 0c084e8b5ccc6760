<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Auswertungslink14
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
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim GridViewSummaryItem1 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim GridViewSummaryItem2 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim CartesianArea1 As Telerik.WinControls.UI.CartesianArea = New Telerik.WinControls.UI.CartesianArea()
        Dim CategoricalAxis1 As Telerik.WinControls.UI.CategoricalAxis = New Telerik.WinControls.UI.CategoricalAxis()
        Dim LinearAxis1 As Telerik.WinControls.UI.LinearAxis = New Telerik.WinControls.UI.LinearAxis()
        Dim BarSeries1 As Telerik.WinControls.UI.BarSeries = New Telerik.WinControls.UI.BarSeries()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Auswertungslink14))
        Me.SpendenstatistikmonatlichBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PeldatecDataSet11 = New PeldaTec.PELDATECDataSet1()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem5 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem4 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadGridView23 = New Telerik.WinControls.UI.RadGridView()
        Me.RadChartView2 = New Telerik.WinControls.UI.RadChartView()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList2 = New Telerik.WinControls.UI.RadDropDownList()
        Me.SpendenstatistikmonatlichTableAdapter = New PeldaTec.PELDATECDataSet1TableAdapters.spendenstatistikmonatlichTableAdapter()
        CType(Me.SpendenstatistikmonatlichBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView23.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadChartView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SpendenstatistikmonatlichBindingSource
        '
        Me.SpendenstatistikmonatlichBindingSource.DataMember = "spendenstatistikmonatlich"
        Me.SpendenstatistikmonatlichBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'PeldatecDataSet11
        '
        Me.PeldatecDataSet11.DataSetName = "PELDATECDataSet1"
        Me.PeldatecDataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RadMenu1
        '
        Me.RadMenu1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem1, Me.RadMenuItem5, Me.RadMenuItem4})
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(1460, 26)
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
        'RadMenuItem5
        '
        Me.RadMenuItem5.Enabled = False
        Me.RadMenuItem5.Name = "RadMenuItem5"
        Me.RadMenuItem5.Text = "|"
        Me.RadMenuItem5.TextOrientation = System.Windows.Forms.Orientation.Horizontal
        '
        'RadMenuItem4
        '
        Me.RadMenuItem4.Name = "RadMenuItem4"
        Me.RadMenuItem4.Text = "Grafik drucken"
        '
        'RadGridView23
        '
        Me.RadGridView23.AutoSizeRows = True
        Me.RadGridView23.BackColor = System.Drawing.Color.White
        Me.RadGridView23.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.None
        Me.RadGridView23.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView23.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView23.ForeColor = System.Drawing.Color.Black
        Me.RadGridView23.HideSelection = True
        Me.RadGridView23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView23.Location = New System.Drawing.Point(12, 90)
        '
        'RadGridView23.MasterTemplate
        '
        Me.RadGridView23.MasterTemplate.AllowSearchRow = True
        GridViewDecimalColumn1.DataType = GetType(Integer)
        GridViewDecimalColumn1.EnableExpressionEditor = False
        GridViewDecimalColumn1.FieldName = "Jahr"
        GridViewDecimalColumn1.HeaderText = "Jahr"
        GridViewDecimalColumn1.IsAutoGenerated = True
        GridViewDecimalColumn1.Name = "Jahr"
        GridViewDecimalColumn1.SortOrder = Telerik.WinControls.UI.RadSortOrder.None
        GridViewDecimalColumn1.Width = 123
        GridViewDecimalColumn2.DataType = GetType(Integer)
        GridViewDecimalColumn2.EnableExpressionEditor = False
        GridViewDecimalColumn2.FieldName = "Monat"
        GridViewDecimalColumn2.HeaderText = "Monat"
        GridViewDecimalColumn2.IsAutoGenerated = True
        GridViewDecimalColumn2.Name = "Monat"
        GridViewDecimalColumn2.Width = 123
        GridViewDecimalColumn3.DataType = GetType(Double)
        GridViewDecimalColumn3.EnableExpressionEditor = False
        GridViewDecimalColumn3.FieldName = "Summe"
        GridViewDecimalColumn3.FormatString = "{0:c2}"
        GridViewDecimalColumn3.HeaderText = "Summe €"
        GridViewDecimalColumn3.IsAutoGenerated = True
        GridViewDecimalColumn3.Name = "Summe"
        GridViewDecimalColumn3.Width = 246
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "Periode"
        GridViewTextBoxColumn1.HeaderText = "Periode"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.IsVisible = False
        GridViewTextBoxColumn1.Name = "Periode"
        GridViewTextBoxColumn1.ReadOnly = True
        Me.RadGridView23.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewDecimalColumn3, GridViewTextBoxColumn1})
        Me.RadGridView23.MasterTemplate.DataSource = Me.SpendenstatistikmonatlichBindingSource
        Me.RadGridView23.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView23.MasterTemplate.EnableGrouping = False
        Me.RadGridView23.MasterTemplate.PageSize = 30
        Me.RadGridView23.MasterTemplate.ShowGroupedColumns = True
        SortDescriptor1.PropertyName = "Jahr"
        Me.RadGridView23.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1})
        GridViewSummaryItem1.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem1.AggregateExpression = Nothing
        GridViewSummaryItem1.FormatString = "{0:C2}"
        GridViewSummaryItem1.Name = "Summe"
        Me.RadGridView23.MasterTemplate.SummaryRowsBottom.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem1}))
        GridViewSummaryItem2.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem2.AggregateExpression = Nothing
        GridViewSummaryItem2.FormatString = "{0:C2}"
        GridViewSummaryItem2.Name = "Summe"
        Me.RadGridView23.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem2}))
        Me.RadGridView23.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView23.Name = "RadGridView23"
        Me.RadGridView23.ReadOnly = True
        Me.RadGridView23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView23.Size = New System.Drawing.Size(511, 717)
        Me.RadGridView23.TabIndex = 10
        Me.RadGridView23.TabStop = False
        '
        'RadChartView2
        '
        CartesianArea1.GridDesign.AlternatingVerticalColor = False
        CartesianArea1.GridDesign.DrawHorizontalFills = False
        CartesianArea1.GridDesign.DrawVerticalFills = False
        CartesianArea1.GridDesign.DrawVerticalStripes = False
        CartesianArea1.ShowGrid = True
        Me.RadChartView2.AreaDesign = CartesianArea1
        CategoricalAxis1.IsPrimary = True
        CategoricalAxis1.LabelRotationAngle = 300.0R
        CategoricalAxis1.Title = "Monat/Jahr"
        LinearAxis1.AxisType = Telerik.Charting.AxisType.Second
        LinearAxis1.IsPrimary = True
        LinearAxis1.LabelRotationAngle = 300.0R
        LinearAxis1.MajorStep = 0.1R
        LinearAxis1.TickOrigin = Nothing
        LinearAxis1.Title = "Spenden mtl."
        Me.RadChartView2.Axes.AddRange(New Telerik.WinControls.UI.Axis() {CategoricalAxis1, LinearAxis1})
        Me.RadChartView2.Location = New System.Drawing.Point(537, 173)
        Me.RadChartView2.Name = "RadChartView2"
        BarSeries1.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(19, Byte), Integer))
        BarSeries1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(19, Byte), Integer))
        BarSeries1.CategoryMember = "Periode"
        BarSeries1.DataSource = Me.SpendenstatistikmonatlichBindingSource
        BarSeries1.HorizontalAxis = CategoricalAxis1
        BarSeries1.LabelMode = Telerik.WinControls.UI.BarLabelModes.Center
        BarSeries1.LegendTitle = Nothing
        BarSeries1.ValueMember = "Summe"
        BarSeries1.VerticalAxis = LinearAxis1
        Me.RadChartView2.Series.AddRange(New Telerik.WinControls.UI.ChartSeries() {BarSeries1})
        Me.RadChartView2.ShowTitle = True
        Me.RadChartView2.Size = New System.Drawing.Size(853, 469)
        Me.RadChartView2.TabIndex = 11
        Me.RadChartView2.Title = "Gesamtspenden mtl. (2 Jahre)"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(12, 50)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(88, 24)
        Me.RadLabel1.TabIndex = 22
        Me.RadLabel1.Text = "Einrichtung:"
        '
        'RadDropDownList2
        '
        Me.RadDropDownList2.AutoSize = False
        Me.RadDropDownList2.EnableAlternatingItemColor = True
        Me.RadDropDownList2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDropDownList2.Location = New System.Drawing.Point(108, 47)
        Me.RadDropDownList2.Name = "RadDropDownList2"
        Me.RadDropDownList2.NullText = "--- Alle ---"
        Me.RadDropDownList2.Size = New System.Drawing.Size(250, 27)
        Me.RadDropDownList2.TabIndex = 21
        Me.RadDropDownList2.Text = "--- Alle ---"
        CType(Me.RadDropDownList2.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'SpendenstatistikmonatlichTableAdapter
        '
        Me.SpendenstatistikmonatlichTableAdapter.ClearBeforeFill = True
        '
        'Auswertungslink14
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1460, 956)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.RadDropDownList2)
        Me.Controls.Add(Me.RadChartView2)
        Me.Controls.Add(Me.RadGridView23)
        Me.Controls.Add(Me.RadMenu1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(181, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Auswertungslink14"
        Me.Text = "Auswertungslink14"
        CType(Me.SpendenstatistikmonatlichBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView23.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadChartView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem5 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem4 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents SpendenstatistikmonatlichBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SpendenstatistikmonatlichTableAdapter As PELDATECDataSet1TableAdapters.spendenstatistikmonatlichTableAdapter
    Friend WithEvents RadGridView23 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadChartView2 As Telerik.WinControls.UI.RadChartView
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadDropDownList2 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents PeldatecDataSet11 As PELDATECDataSet1
End Class
