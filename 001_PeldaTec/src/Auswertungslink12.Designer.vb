<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Auswertungslink12
    Inherits Telerik.WinControls.UI.RadForm

    'WICHTIG: Der folgende Code ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Private components As System.ComponentModel.IContainer

    'Als Formular überschreibt "Dispose" den Löschvorgang zum Bereinigen der Komponentenliste.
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim GridViewSummaryItem1 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim GridViewSummaryItem2 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Auswertungslink12))
        Me.RadGridView21 = New Telerik.WinControls.UI.RadGridView()
        Me.DauerspendenlisteBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PeldatecDataSet11 = New PeldaTec.PELDATECDataSet1()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.DauerspendenlisteTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.dauerspendenlisteTableAdapter()
        CType(Me.RadGridView21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView21.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DauerspendenlisteBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGridView21
        '
        Me.RadGridView21.AutoSizeRows = True
        Me.RadGridView21.BackColor = System.Drawing.Color.White
        Me.RadGridView21.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        Me.RadGridView21.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView21.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView21.ForeColor = System.Drawing.Color.Black
        Me.RadGridView21.HideSelection = True
        Me.RadGridView21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView21.Location = New System.Drawing.Point(0, 31)
        '
        'RadGridView21.MasterTemplate
        '
        Me.RadGridView21.MasterTemplate.AllowSearchRow = True
        Me.RadGridView21.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewDecimalColumn1.DataType = GetType(Integer)
        GridViewDecimalColumn1.EnableExpressionEditor = False
        GridViewDecimalColumn1.FieldName = "KontaktID"
        GridViewDecimalColumn1.HeaderText = "Ident-Nr."
        GridViewDecimalColumn1.IsAutoGenerated = True
        GridViewDecimalColumn1.Name = "KontaktID"
        GridViewDecimalColumn1.Width = 86
        GridViewTextBoxColumn1.DataType = GetType(System.ComponentModel.IBindingList)
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "Einrichtung"
        GridViewTextBoxColumn1.HeaderText = "Einrichtung"
        GridViewTextBoxColumn1.Name = "Einrichtung"
        GridViewTextBoxColumn1.Width = 126
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "Name"
        GridViewTextBoxColumn2.HeaderText = "Name"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "Name"
        GridViewTextBoxColumn2.SortOrder = Telerik.WinControls.UI.RadSortOrder.Descending
        GridViewTextBoxColumn2.Width = 157
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "Firma"
        GridViewTextBoxColumn3.HeaderText = "Firma"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.Name = "Firma"
        GridViewTextBoxColumn3.Width = 157
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "PLZ"
        GridViewTextBoxColumn4.HeaderText = "PLZ"
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.Name = "PLZ"
        GridViewTextBoxColumn4.Width = 83
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "Ort"
        GridViewTextBoxColumn5.HeaderText = "Ort"
        GridViewTextBoxColumn5.IsAutoGenerated = True
        GridViewTextBoxColumn5.Name = "Ort"
        GridViewTextBoxColumn5.Width = 136
        GridViewTextBoxColumn6.EnableExpressionEditor = False
        GridViewTextBoxColumn6.FieldName = "Spendenart"
        GridViewTextBoxColumn6.HeaderText = "Spendenart"
        GridViewTextBoxColumn6.IsAutoGenerated = True
        GridViewTextBoxColumn6.Name = "Spendenart"
        GridViewTextBoxColumn6.Width = 136
        GridViewDecimalColumn2.DataType = GetType(Double)
        GridViewDecimalColumn2.EnableExpressionEditor = False
        GridViewDecimalColumn2.FieldName = "Betrag"
        GridViewDecimalColumn2.FormatString = "{0:c2}"
        GridViewDecimalColumn2.HeaderText = "Betrag €"
        GridViewDecimalColumn2.IsAutoGenerated = True
        GridViewDecimalColumn2.Name = "Betrag"
        GridViewDecimalColumn2.Width = 105
        GridViewTextBoxColumn7.EnableExpressionEditor = False
        GridViewTextBoxColumn7.FieldName = "Zahlweise"
        GridViewTextBoxColumn7.HeaderText = "Zahlweise"
        GridViewTextBoxColumn7.IsAutoGenerated = True
        GridViewTextBoxColumn7.Name = "Zahlweise"
        GridViewTextBoxColumn7.Width = 105
        GridViewDateTimeColumn1.EnableExpressionEditor = False
        GridViewDateTimeColumn1.FieldName = "Erste Zahlung"
        GridViewDateTimeColumn1.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn1.HeaderText = "Erste Zahlung"
        GridViewDateTimeColumn1.IsAutoGenerated = True
        GridViewDateTimeColumn1.Name = "Erste Zahlung"
        GridViewDateTimeColumn1.Width = 126
        GridViewDateTimeColumn2.EnableExpressionEditor = False
        GridViewDateTimeColumn2.FieldName = "Letzte Zahlung"
        GridViewDateTimeColumn2.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn2.HeaderText = "Nächste Zahlung"
        GridViewDateTimeColumn2.IsAutoGenerated = True
        GridViewDateTimeColumn2.Name = "Letzte Zahlung"
        GridViewDateTimeColumn2.Width = 126
        GridViewCheckBoxColumn1.EnableExpressionEditor = False
        GridViewCheckBoxColumn1.FieldName = "Bezahlt"
        GridViewCheckBoxColumn1.HeaderText = "Bezahlt"
        GridViewCheckBoxColumn1.IsAutoGenerated = True
        GridViewCheckBoxColumn1.MinWidth = 20
        GridViewCheckBoxColumn1.Name = "Bezahlt"
        GridViewCheckBoxColumn1.Width = 67
        Me.RadGridView21.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewDecimalColumn2, GridViewTextBoxColumn7, GridViewDateTimeColumn1, GridViewDateTimeColumn2, GridViewCheckBoxColumn1})
        Me.RadGridView21.MasterTemplate.DataSource = Me.DauerspendenlisteBindingSource
        Me.RadGridView21.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView21.MasterTemplate.EnableFiltering = True
        Me.RadGridView21.MasterTemplate.PageSize = 30
        Me.RadGridView21.MasterTemplate.ShowGroupedColumns = True
        SortDescriptor1.Direction = System.ComponentModel.ListSortDirection.Descending
        SortDescriptor1.PropertyName = "Name"
        Me.RadGridView21.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1})
        GridViewSummaryItem1.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem1.AggregateExpression = Nothing
        GridViewSummaryItem1.FormatString = "{0:C2}"
        GridViewSummaryItem1.Name = "Betrag"
        Me.RadGridView21.MasterTemplate.SummaryRowsBottom.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem1}))
        GridViewSummaryItem2.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem2.AggregateExpression = Nothing
        GridViewSummaryItem2.FormatString = "{0:C2}"
        GridViewSummaryItem2.Name = "Betrag"
        Me.RadGridView21.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem2}))
        Me.RadGridView21.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView21.Name = "RadGridView21"
        Me.RadGridView21.ReadOnly = True
        Me.RadGridView21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView21.Size = New System.Drawing.Size(1420, 776)
        Me.RadGridView21.TabIndex = 8
        Me.RadGridView21.TabStop = False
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
        'Auswertungslink12
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1420, 866)
        Me.Controls.Add(Me.RadMenu1)
        Me.Controls.Add(Me.RadGridView21)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(181, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Auswertungslink12"
        Me.Text = "Auswertungslink12"
        CType(Me.RadGridView21.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DauerspendenlisteBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadGridView21 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents DauerspendenlisteBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PeldatecDataSet11 As PELDATECDataSet1
    Friend WithEvents DauerspendenlisteTableAdapter1 As PELDATECDataSet1TableAdapters.dauerspendenlisteTableAdapter
End Class
