<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Infoboard_vb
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
        Dim TableViewDefinition27 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim CartesianArea10 As Telerik.WinControls.UI.CartesianArea = New Telerik.WinControls.UI.CartesianArea()
        Dim CategoricalAxis10 As Telerik.WinControls.UI.CategoricalAxis = New Telerik.WinControls.UI.CategoricalAxis()
        Dim LinearAxis10 As Telerik.WinControls.UI.LinearAxis = New Telerik.WinControls.UI.LinearAxis()
        Dim BarSeries10 As Telerik.WinControls.UI.BarSeries = New Telerik.WinControls.UI.BarSeries()
        Dim TableViewDefinition29 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition30 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Infoboard_vb))
        Me.RadPanel6 = New Telerik.WinControls.UI.RadPanel()
        Me.RadGridView4 = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadChartView2 = New Telerik.WinControls.UI.RadChartView()
        Me.RadPanel5 = New Telerik.WinControls.UI.RadPanel()
        Me.RadGridView3 = New Telerik.WinControls.UI.RadGridView()
        Me.RadGridView2 = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel4 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel3 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPictureBox1 = New Telerik.WinControls.UI.RadPictureBox()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.RadPanel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel6.SuspendLayout()
        CType(Me.RadGridView4.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadChartView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel5.SuspendLayout()
        CType(Me.RadGridView3.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView2.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel4.SuspendLayout()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel3.SuspendLayout()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadPanel6
        '
        Me.RadPanel6.BackColor = System.Drawing.Color.White
        Me.RadPanel6.Controls.Add(Me.RadGridView4)
        Me.RadPanel6.Controls.Add(Me.RadLabel11)
        Me.RadPanel6.Controls.Add(Me.RadChartView2)
        Me.RadPanel6.Location = New System.Drawing.Point(722, 227)
        Me.RadPanel6.Name = "RadPanel6"
        Me.RadPanel6.Size = New System.Drawing.Size(680, 550)
        Me.RadPanel6.TabIndex = 11
        '
        'RadGridView4
        '
        Me.RadGridView4.Location = New System.Drawing.Point(525, 515)
        '
        'RadGridView4.MasterTemplate
        '
        Me.RadGridView4.MasterTemplate.AllowAddNewRow = False
        Me.RadGridView4.MasterTemplate.AllowDeleteRow = False
        Me.RadGridView4.MasterTemplate.AllowEditRow = False
        Me.RadGridView4.MasterTemplate.AllowRowResize = False
        Me.RadGridView4.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.RadGridView4.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView4.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.FullRowSelect
        Me.RadGridView4.MasterTemplate.ShowFilteringRow = False
        TableViewDefinition27.ColumnWidth = 80
        Me.RadGridView4.MasterTemplate.ViewDefinition = TableViewDefinition27
        Me.RadGridView4.Name = "RadGridView4"
        Me.RadGridView4.ReadOnly = True
        Me.RadGridView4.ShowGroupPanel = False
        Me.RadGridView4.Size = New System.Drawing.Size(135, 24)
        Me.RadGridView4.TabIndex = 13
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel11.Location = New System.Drawing.Point(23, 34)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(55, 30)
        Me.RadLabel11.TabIndex = 5
        Me.RadLabel11.Text = "Info2"
        '
        'RadChartView2
        '
        CartesianArea10.GridDesign.AlternatingVerticalColor = False
        CartesianArea10.GridDesign.DrawHorizontalFills = False
        CartesianArea10.GridDesign.DrawVerticalFills = False
        CartesianArea10.GridDesign.DrawVerticalStripes = False
        CartesianArea10.ShowGrid = True
        Me.RadChartView2.AreaDesign = CartesianArea10
        CategoricalAxis10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        CategoricalAxis10.IsPrimary = True
        CategoricalAxis10.LabelFitMode = Telerik.Charting.AxisLabelFitMode.Rotate
        CategoricalAxis10.LabelRotationAngle = 300.0R
        CategoricalAxis10.Title = "Monat/Jahr"
        LinearAxis10.AxisType = Telerik.Charting.AxisType.Second
        LinearAxis10.IsPrimary = True
        LinearAxis10.LabelRotationAngle = 300.0R
        LinearAxis10.TickOrigin = Nothing
        LinearAxis10.Title = "Spenden mtl."
        Me.RadChartView2.Axes.AddRange(New Telerik.WinControls.UI.Axis() {CategoricalAxis10, LinearAxis10})
        Me.RadChartView2.Location = New System.Drawing.Point(23, 77)
        Me.RadChartView2.Name = "RadChartView2"
        BarSeries10.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(19, Byte), Integer))
        BarSeries10.BorderColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(19, Byte), Integer))
        BarSeries10.CategoryMember = "Periode"
        BarSeries10.DataMember = "Spendenstatistikmonatlich"
        BarSeries10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        BarSeries10.HorizontalAxis = CategoricalAxis10
        BarSeries10.LabelMode = Telerik.WinControls.UI.BarLabelModes.Both
        BarSeries10.LegendTitle = Nothing
        BarSeries10.SyncLinesToLabelsColor = False
        BarSeries10.ValueMember = "Summe"
        BarSeries10.VerticalAxis = LinearAxis10
        Me.RadChartView2.Series.AddRange(New Telerik.WinControls.UI.ChartSeries() {BarSeries10})
        Me.RadChartView2.ShowTitle = True
        Me.RadChartView2.Size = New System.Drawing.Size(637, 432)
        Me.RadChartView2.TabIndex = 12
        Me.RadChartView2.Title = "Gesamtspenden mtl. (2 Jahre)"
        '
        'RadPanel5
        '
        Me.RadPanel5.BackColor = System.Drawing.Color.White
        Me.RadPanel5.Controls.Add(Me.RadGridView3)
        Me.RadPanel5.Controls.Add(Me.RadGridView2)
        Me.RadPanel5.Controls.Add(Me.RadLabel10)
        Me.RadPanel5.Location = New System.Drawing.Point(17, 227)
        Me.RadPanel5.Name = "RadPanel5"
        Me.RadPanel5.Size = New System.Drawing.Size(680, 550)
        Me.RadPanel5.TabIndex = 10
        '
        'RadGridView3
        '
        Me.RadGridView3.Location = New System.Drawing.Point(18, 309)
        '
        'RadGridView3.MasterTemplate
        '
        Me.RadGridView3.MasterTemplate.AllowAddNewRow = False
        Me.RadGridView3.MasterTemplate.AllowDeleteRow = False
        Me.RadGridView3.MasterTemplate.AllowEditRow = False
        Me.RadGridView3.MasterTemplate.AllowRowResize = False
        Me.RadGridView3.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.RadGridView3.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView3.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.FullRowSelect
        Me.RadGridView3.MasterTemplate.ShowFilteringRow = False
        TableViewDefinition29.ColumnWidth = 80
        Me.RadGridView3.MasterTemplate.ViewDefinition = TableViewDefinition29
        Me.RadGridView3.Name = "RadGridView3"
        Me.RadGridView3.ReadOnly = True
        Me.RadGridView3.ShowGroupPanel = False
        Me.RadGridView3.Size = New System.Drawing.Size(637, 200)
        Me.RadGridView3.TabIndex = 10
        Me.RadGridView3.Visible = False
        '
        'RadGridView2
        '
        Me.RadGridView2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadGridView2.Location = New System.Drawing.Point(18, 77)
        '
        'RadGridView2.MasterTemplate
        '
        Me.RadGridView2.MasterTemplate.AllowAddNewRow = False
        Me.RadGridView2.MasterTemplate.AllowDeleteRow = False
        Me.RadGridView2.MasterTemplate.AllowEditRow = False
        Me.RadGridView2.MasterTemplate.AllowRowResize = False
        Me.RadGridView2.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.RadGridView2.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView2.MasterTemplate.SelectionMode = Telerik.WinControls.UI.GridViewSelectionMode.FullRowSelect
        Me.RadGridView2.MasterTemplate.ShowFilteringRow = False
        TableViewDefinition30.ColumnWidth = 80
        Me.RadGridView2.MasterTemplate.ViewDefinition = TableViewDefinition30
        Me.RadGridView2.Name = "RadGridView2"
        Me.RadGridView2.ReadOnly = True
        Me.RadGridView2.ShowGroupPanel = False
        Me.RadGridView2.Size = New System.Drawing.Size(637, 200)
        Me.RadGridView2.TabIndex = 8
        Me.RadGridView2.Visible = False
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI Semibold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel10.Location = New System.Drawing.Point(18, 34)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(52, 30)
        Me.RadLabel10.TabIndex = 4
        Me.RadLabel10.Text = "Info1"
        '
        'RadPanel4
        '
        Me.RadPanel4.BackColor = System.Drawing.Color.White
        Me.RadPanel4.Controls.Add(Me.RadLabel7)
        Me.RadPanel4.Controls.Add(Me.RadLabel9)
        Me.RadPanel4.Controls.Add(Me.RadLabel8)
        Me.RadPanel4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadPanel4.Location = New System.Drawing.Point(952, 51)
        Me.RadPanel4.Name = "RadPanel4"
        Me.RadPanel4.Size = New System.Drawing.Size(450, 150)
        Me.RadPanel4.TabIndex = 8
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(25, 17)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(47, 24)
        Me.RadLabel7.TabIndex = 6
        Me.RadLabel7.Text = "Firma"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel9.Location = New System.Drawing.Point(25, 94)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(108, 24)
        Me.RadLabel9.TabIndex = 5
        Me.RadLabel9.Text = "Herr Mustermann"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.Location = New System.Drawing.Point(25, 64)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(46, 24)
        Me.RadLabel8.TabIndex = 4
        Me.RadLabel8.Text = "Hallo,"
        '
        'RadPanel3
        '
        Me.RadPanel3.BackColor = System.Drawing.Color.White
        Me.RadPanel3.Controls.Add(Me.RadLabel6)
        Me.RadPanel3.Controls.Add(Me.RadLabel5)
        Me.RadPanel3.Controls.Add(Me.RadLabel4)
        Me.RadPanel3.Location = New System.Drawing.Point(485, 51)
        Me.RadPanel3.Name = "RadPanel3"
        Me.RadPanel3.Size = New System.Drawing.Size(450, 150)
        Me.RadPanel3.TabIndex = 9
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(26, 94)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(64, 24)
        Me.RadLabel6.TabIndex = 5
        Me.RadLabel6.Text = "16:30:45"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(26, 64)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(141, 24)
        Me.RadLabel5.TabIndex = 4
        Me.RadLabel5.Text = "05. November 2023"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(24, 17)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(66, 24)
        Me.RadLabel4.TabIndex = 3
        Me.RadLabel4.Text = "Sonntag"
        '
        'RadPanel2
        '
        Me.RadPanel2.BackColor = System.Drawing.Color.White
        Me.RadPanel2.Controls.Add(Me.RadLabel13)
        Me.RadPanel2.Controls.Add(Me.RadLabel3)
        Me.RadPanel2.Controls.Add(Me.RadLabel2)
        Me.RadPanel2.Controls.Add(Me.RadLabel1)
        Me.RadPanel2.Controls.Add(Me.RadPictureBox1)
        Me.RadPanel2.Location = New System.Drawing.Point(17, 51)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(450, 150)
        Me.RadPanel2.TabIndex = 7
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(128, 94)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(281, 24)
        Me.RadLabel3.TabIndex = 3
        Me.RadLabel3.Text = "Support / Helpdesk: Tel. 01234-567890"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadLabel2.Location = New System.Drawing.Point(128, 45)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(38, 24)
        Me.RadLabel2.TabIndex = 2
        Me.RadLabel2.Text = "1.0.0"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI Semibold", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadLabel1.Location = New System.Drawing.Point(127, 17)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(65, 24)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "PeldaTec"
        '
        'RadPictureBox1
        '
        Me.RadPictureBox1.Image = CType(resources.GetObject("RadPictureBox1.Image"), System.Drawing.Image)
        Me.RadPictureBox1.ImageLayout = Telerik.WinControls.UI.RadImageLayout.Center
        Me.RadPictureBox1.Location = New System.Drawing.Point(18, 4)
        Me.RadPictureBox1.Name = "RadPictureBox1"
        Me.RadPictureBox1.Size = New System.Drawing.Size(100, 100)
        Me.RadPictureBox1.TabIndex = 0
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 20.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.RadLabel12.Location = New System.Drawing.Point(660, 9)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(142, 41)
        Me.RadLabel12.TabIndex = 12
        Me.RadLabel12.Text = "Infoboard"
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel13.Location = New System.Drawing.Point(128, 69)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(172, 24)
        Me.RadLabel13.TabIndex = 4
        Me.RadLabel13.Text = "Datenablage: Filesystem"
        '
        'Infoboard_vb
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1444, 956)
        Me.Controls.Add(Me.RadLabel12)
        Me.Controls.Add(Me.RadPanel6)
        Me.Controls.Add(Me.RadPanel5)
        Me.Controls.Add(Me.RadPanel4)
        Me.Controls.Add(Me.RadPanel3)
        Me.Controls.Add(Me.RadPanel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(181, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Infoboard_vb"
        Me.Text = "Infoboard_vb"
        CType(Me.RadPanel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel6.ResumeLayout(False)
        Me.RadPanel6.PerformLayout()
        CType(Me.RadGridView4.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadChartView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel5.ResumeLayout(False)
        Me.RadPanel5.PerformLayout()
        CType(Me.RadGridView3.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView2.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel4.ResumeLayout(False)
        Me.RadPanel4.PerformLayout()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel3.ResumeLayout(False)
        Me.RadPanel3.PerformLayout()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        Me.RadPanel2.PerformLayout()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadPanel6 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadGridView4 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadChartView2 As Telerik.WinControls.UI.RadChartView
    Friend WithEvents RadPanel5 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadGridView3 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGridView2 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel4 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel3 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPictureBox1 As Telerik.WinControls.UI.RadPictureBox
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
End Class
