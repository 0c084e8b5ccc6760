<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungslink1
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

    'Für Windows Form-Designer erforderlich
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Friend WithEvents RadGridView4 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents EinrichtungBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents PeldatecDataSet11 As PELDATECDataSet1
    Friend WithEvents EinrichtungTableAdapter1 As PELDATECDataSet1TableAdapters.einrichtungTableAdapter

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungslink1))
        Me.RadGridView4 = New Telerik.WinControls.UI.RadGridView()
        Me.EinrichtungBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PeldatecDataSet11 = New PeldaTec.PELDATECDataSet1()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.EinrichtungTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.einrichtungTableAdapter()
        CType(Me.RadGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView4.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EinrichtungBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGridView4
        '
        Me.RadGridView4.AutoSizeRows = True
        Me.RadGridView4.BackColor = System.Drawing.Color.White
        Me.RadGridView4.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        Me.RadGridView4.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView4.ForeColor = System.Drawing.Color.Black
        Me.RadGridView4.HideSelection = True
        Me.RadGridView4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView4.Location = New System.Drawing.Point(0, 31)
        '
        '
        '
        Me.RadGridView4.MasterTemplate.AllowDragToGroup = False
        Me.RadGridView4.MasterTemplate.AllowSearchRow = True
        Me.RadGridView4.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewDecimalColumn1.DataType = GetType(Integer)
        GridViewDecimalColumn1.EnableExpressionEditor = False
        GridViewDecimalColumn1.FieldName = "id"
        GridViewDecimalColumn1.HeaderText = "Nr."
        GridViewDecimalColumn1.IsAutoGenerated = True
        GridViewDecimalColumn1.Name = "id"
        GridViewDecimalColumn1.SortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        GridViewDecimalColumn1.Width = 88
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "Name"
        GridViewTextBoxColumn1.HeaderText = "Name"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.Name = "Name"
        GridViewTextBoxColumn1.Width = 384
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "Beschreibung"
        GridViewTextBoxColumn2.HeaderText = "Beschreibung"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "Beschreibung"
        GridViewTextBoxColumn2.Width = 493
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "Spendenkonto"
        GridViewTextBoxColumn3.HeaderText = "Spendenkonto"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.Name = "Spendenkonto"
        GridViewTextBoxColumn3.Width = 274
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "Status"
        GridViewTextBoxColumn4.HeaderText = "Status"
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.Name = "Status"
        GridViewTextBoxColumn4.Width = 164
        Me.RadGridView4.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4})
        Me.RadGridView4.MasterTemplate.DataSource = Me.EinrichtungBindingSource
        Me.RadGridView4.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView4.MasterTemplate.EnableFiltering = True
        Me.RadGridView4.MasterTemplate.EnableGrouping = False
        Me.RadGridView4.MasterTemplate.PageSize = 30
        SortDescriptor1.PropertyName = "id"
        Me.RadGridView4.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1})
        Me.RadGridView4.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView4.Name = "RadGridView4"
        Me.RadGridView4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView4.ShowGroupPanel = False
        Me.RadGridView4.Size = New System.Drawing.Size(1420, 776)
        Me.RadGridView4.TabIndex = 4
        Me.RadGridView4.TabStop = False
        '
        'EinrichtungBindingSource
        '
        Me.EinrichtungBindingSource.DataMember = "einrichtung"
        Me.EinrichtungBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'PeldatecDataSet11
        '
        Me.PeldatecDataSet11.DataSetName = "PELDATECDataSet1"
        Me.PeldatecDataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RadMenuItem1
        '
        Me.RadMenuItem1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem2, Me.RadMenuItem3})
        Me.RadMenuItem1.Name = "RadMenuItem1"
        Me.RadMenuItem1.Text = "Datenexport"
        '
        'RadMenuItem2
        '
        Me.RadMenuItem2.AccessibleDescription = "RadMenuItem2"
        Me.RadMenuItem2.AccessibleName = "RadMenuItem2"
        Me.RadMenuItem2.Name = "RadMenuItem2"
        Me.RadMenuItem2.Text = "Excel XLSX"
        '
        'RadMenuItem3
        '
        Me.RadMenuItem3.AccessibleDescription = "RadMenuItem3"
        Me.RadMenuItem3.AccessibleName = "RadMenuItem3"
        Me.RadMenuItem3.Name = "RadMenuItem3"
        Me.RadMenuItem3.Text = "Text CSV"
        '
        'RadMenu1
        '
        Me.RadMenu1.BackColor = System.Drawing.Color.White
        Me.RadMenu1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem1})
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(1420, 26)
        Me.RadMenu1.TabIndex = 5
        '
        'EinrichtungTableAdapter1
        '
        Me.EinrichtungTableAdapter1.ClearBeforeFill = True
        '
        'Einstellungslink1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1420, 866)
        Me.Controls.Add(Me.RadMenu1)
        Me.Controls.Add(Me.RadGridView4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(181, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einstellungslink1"
        Me.Text = "Einstellungslink1"
        CType(Me.RadGridView4.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EinrichtungBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
