<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Auswertungslink8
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewCheckBoxColumn2 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewDateTimeColumn3 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn22 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn23 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn24 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn4 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn25 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewSummaryItem31 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim GridViewSummaryItem32 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Auswertungslink8))
        Me.RadGridView17 = New Telerik.WinControls.UI.RadGridView()
        Me.AustrittslisteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PeldatecDataSet11 = New PeldaTec.PELDATECDataSet1()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.AustrittslisteTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.austrittslisteTableAdapter()
        CType(Me.RadGridView17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView17.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AustrittslisteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGridView17
        '
        Me.RadGridView17.AutoSizeRows = True
        Me.RadGridView17.BackColor = System.Drawing.Color.White
        Me.RadGridView17.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.None
        Me.RadGridView17.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView17.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView17.ForeColor = System.Drawing.Color.Black
        Me.RadGridView17.HideSelection = True
        Me.RadGridView17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView17.Location = New System.Drawing.Point(0, 31)
        '
        'RadGridView17.MasterTemplate
        '
        Me.RadGridView17.MasterTemplate.AllowSearchRow = True
        Me.RadGridView17.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewDecimalColumn5.DataType = GetType(Integer)
        GridViewDecimalColumn5.EnableExpressionEditor = False
        GridViewDecimalColumn5.FieldName = "KontaktID"
        GridViewDecimalColumn5.HeaderText = "Ident-Nr."
        GridViewDecimalColumn5.IsAutoGenerated = True
        GridViewDecimalColumn5.Name = "KontaktID"
        GridViewDecimalColumn5.Width = 95
        GridViewDateTimeColumn2.EnableExpressionEditor = False
        GridViewDateTimeColumn2.FieldName = "Austrittsdatum"
        GridViewDateTimeColumn2.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn2.HeaderText = "Austrittsdatum"
        GridViewDateTimeColumn2.IsAutoGenerated = True
        GridViewDateTimeColumn2.Name = "Austrittsdatum"
        GridViewDateTimeColumn2.Width = 119
        GridViewDecimalColumn6.DataType = GetType(Double)
        GridViewDecimalColumn6.EnableExpressionEditor = False
        GridViewDecimalColumn6.FieldName = "Beitrag"
        GridViewDecimalColumn6.FormatString = "{0:C2}"
        GridViewDecimalColumn6.HeaderText = "Beitrag €"
        GridViewDecimalColumn6.IsAutoGenerated = True
        GridViewDecimalColumn6.Name = "Beitrag"
        GridViewDecimalColumn6.Width = 176
        GridViewCheckBoxColumn2.EnableExpressionEditor = False
        GridViewCheckBoxColumn2.FieldName = "Bezahlt"
        GridViewCheckBoxColumn2.HeaderText = "Bezahlt"
        GridViewCheckBoxColumn2.IsAutoGenerated = True
        GridViewCheckBoxColumn2.MinWidth = 20
        GridViewCheckBoxColumn2.Name = "Bezahlt"
        GridViewCheckBoxColumn2.Width = 95
        GridViewDateTimeColumn3.EnableExpressionEditor = False
        GridViewDateTimeColumn3.FieldName = "Letzte_Zahlung"
        GridViewDateTimeColumn3.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn3.HeaderText = "Letzte Zahlg. am"
        GridViewDateTimeColumn3.IsAutoGenerated = True
        GridViewDateTimeColumn3.Name = "Letzte_Zahlung"
        GridViewDateTimeColumn3.Width = 95
        GridViewTextBoxColumn22.EnableExpressionEditor = False
        GridViewTextBoxColumn22.FieldName = "Empf"
        GridViewTextBoxColumn22.HeaderText = "Name"
        GridViewTextBoxColumn22.IsAutoGenerated = True
        GridViewTextBoxColumn22.Name = "Empf"
        GridViewTextBoxColumn22.Width = 176
        GridViewTextBoxColumn23.EnableExpressionEditor = False
        GridViewTextBoxColumn23.FieldName = "PLZ"
        GridViewTextBoxColumn23.HeaderText = "PLZ"
        GridViewTextBoxColumn23.IsAutoGenerated = True
        GridViewTextBoxColumn23.Name = "PLZ"
        GridViewTextBoxColumn23.Width = 143
        GridViewTextBoxColumn24.EnableExpressionEditor = False
        GridViewTextBoxColumn24.FieldName = "Ort"
        GridViewTextBoxColumn24.HeaderText = "Ort"
        GridViewTextBoxColumn24.IsAutoGenerated = True
        GridViewTextBoxColumn24.Name = "Ort"
        GridViewTextBoxColumn24.Width = 176
        GridViewDateTimeColumn4.EnableExpressionEditor = False
        GridViewDateTimeColumn4.FieldName = "Geburtsdatum"
        GridViewDateTimeColumn4.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn4.HeaderText = "Geburtsdatum"
        GridViewDateTimeColumn4.IsAutoGenerated = True
        GridViewDateTimeColumn4.Name = "Geburtsdatum"
        GridViewDateTimeColumn4.Width = 95
        GridViewTextBoxColumn25.EnableExpressionEditor = False
        GridViewTextBoxColumn25.FieldName = "Landesverband"
        GridViewTextBoxColumn25.HeaderText = "Landesverband"
        GridViewTextBoxColumn25.IsAutoGenerated = True
        GridViewTextBoxColumn25.Name = "Landesverband"
        GridViewTextBoxColumn25.Width = 238
        Me.RadGridView17.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn5, GridViewDateTimeColumn2, GridViewDecimalColumn6, GridViewCheckBoxColumn2, GridViewDateTimeColumn3, GridViewTextBoxColumn22, GridViewTextBoxColumn23, GridViewTextBoxColumn24, GridViewDateTimeColumn4, GridViewTextBoxColumn25})
        Me.RadGridView17.MasterTemplate.DataSource = Me.AustrittslisteBindingSource
        Me.RadGridView17.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView17.MasterTemplate.EnableFiltering = True
        Me.RadGridView17.MasterTemplate.PageSize = 30
        Me.RadGridView17.MasterTemplate.ShowGroupedColumns = True
        GridViewSummaryItem31.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem31.AggregateExpression = Nothing
        GridViewSummaryItem31.FormatString = "{0:C2}"
        GridViewSummaryItem31.Name = "Beitrag"
        Me.RadGridView17.MasterTemplate.SummaryRowsBottom.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem31}))
        GridViewSummaryItem32.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem32.AggregateExpression = Nothing
        GridViewSummaryItem32.FormatString = "{0:C2}"
        GridViewSummaryItem32.Name = "Beitrag"
        Me.RadGridView17.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem32}))
        Me.RadGridView17.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.RadGridView17.Name = "RadGridView17"
        Me.RadGridView17.ReadOnly = True
        Me.RadGridView17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView17.Size = New System.Drawing.Size(1420, 776)
        Me.RadGridView17.TabIndex = 6
        Me.RadGridView17.TabStop = False
        '
        'AustrittslisteBindingSource
        '
        Me.AustrittslisteBindingSource.DataMember = "austrittsliste"
        Me.AustrittslisteBindingSource.DataSource = Me.PeldatecDataSet11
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
        Me.RadMenu1.TabIndex = 7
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
        'AustrittslisteTableAdapter1
        '
        Me.AustrittslisteTableAdapter1.ClearBeforeFill = True
        '
        'Auswertungslink8
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1420, 866)
        Me.Controls.Add(Me.RadMenu1)
        Me.Controls.Add(Me.RadGridView17)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(181, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Auswertungslink8"
        Me.Text = "Auswertungslink8"
        CType(Me.RadGridView17.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AustrittslisteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadGridView17 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents AustrittslisteBindingSource As BindingSource
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents PeldatecDataSet11 As PELDATECDataSet1
    Friend WithEvents AustrittslisteTableAdapter1 As PELDATECDataSet1TableAdapters.austrittslisteTableAdapter
End Class
