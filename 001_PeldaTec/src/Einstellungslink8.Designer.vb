<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Einstellungslink8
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn7 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungslink8))
        Me.RadGridView10 = New Telerik.WinControls.UI.RadGridView()
        Me.ArtikelBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PeldatecDataSet11 = New PeldaTec.PELDATECDataSet1()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.ArtikelTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.artikelTableAdapter()
        CType(Me.RadGridView10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView10.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArtikelBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGridView10
        '
        Me.RadGridView10.AutoSizeRows = True
        Me.RadGridView10.BackColor = System.Drawing.Color.White
        Me.RadGridView10.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.None
        Me.RadGridView10.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView10.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView10.ForeColor = System.Drawing.Color.Black
        Me.RadGridView10.HideSelection = True
        Me.RadGridView10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView10.Location = New System.Drawing.Point(0, 31)
        '
        'RadGridView10
        '
        Me.RadGridView10.MasterTemplate.AllowDragToGroup = False
        Me.RadGridView10.MasterTemplate.AllowSearchRow = True
        Me.RadGridView10.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewDecimalColumn1.DataType = GetType(Integer)
        GridViewDecimalColumn1.EnableExpressionEditor = False
        GridViewDecimalColumn1.FieldName = "id"
        GridViewDecimalColumn1.HeaderText = "id"
        GridViewDecimalColumn1.IsAutoGenerated = True
        GridViewDecimalColumn1.IsVisible = False
        GridViewDecimalColumn1.Name = "id"
        GridViewDecimalColumn2.DataType = GetType(Integer)
        GridViewDecimalColumn2.EnableExpressionEditor = False
        GridViewDecimalColumn2.FieldName = "ArtNr"
        GridViewDecimalColumn2.HeaderText = "Art-Nr."
        GridViewDecimalColumn2.IsAutoGenerated = True
        GridViewDecimalColumn2.Name = "ArtNr"
        GridViewDecimalColumn2.Width = 86
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "Artikelname"
        GridViewTextBoxColumn1.HeaderText = "Artikelname"
        GridViewTextBoxColumn1.IsAutoGenerated = True
        GridViewTextBoxColumn1.Name = "Artikelname"
        GridViewTextBoxColumn1.Width = 233
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "Artikelname_2"
        GridViewTextBoxColumn2.HeaderText = "Artikelname 2"
        GridViewTextBoxColumn2.IsAutoGenerated = True
        GridViewTextBoxColumn2.Name = "Artikelname_2"
        GridViewTextBoxColumn2.Width = 169
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "Einheit"
        GridViewTextBoxColumn3.HeaderText = "Einheit"
        GridViewTextBoxColumn3.IsAutoGenerated = True
        GridViewTextBoxColumn3.Name = "Einheit"
        GridViewTextBoxColumn3.Width = 117
        GridViewDecimalColumn3.EnableExpressionEditor = False
        GridViewDecimalColumn3.FieldName = "VK-Preis"
        GridViewDecimalColumn3.FormatString = "{0:n2}"
        GridViewDecimalColumn3.HeaderText = "VK-Preis €"
        GridViewDecimalColumn3.IsAutoGenerated = True
        GridViewDecimalColumn3.Name = "VK-Preis"
        GridViewDecimalColumn3.Width = 126
        GridViewDecimalColumn4.EnableExpressionEditor = False
        GridViewDecimalColumn4.FieldName = "VK-Preis_MGL"
        GridViewDecimalColumn4.FormatString = "{0:n2}"
        GridViewDecimalColumn4.HeaderText = "VK-Preis_MGL"
        GridViewDecimalColumn4.IsAutoGenerated = True
        GridViewDecimalColumn4.Name = "VK-Preis Mitgl. €"
        GridViewDecimalColumn4.Width = 126
        GridViewDecimalColumn5.EnableExpressionEditor = False
        GridViewDecimalColumn5.FieldName = "EK-Preis"
        GridViewDecimalColumn5.FormatString = "{0:n2}"
        GridViewDecimalColumn5.HeaderText = "EK-Preis €"
        GridViewDecimalColumn5.IsAutoGenerated = True
        GridViewDecimalColumn5.Name = "EK-Preis"
        GridViewDecimalColumn5.Width = 126
        GridViewDateTimeColumn1.EnableExpressionEditor = False
        GridViewDateTimeColumn1.FieldName = "Letzte_Aenderung"
        GridViewDateTimeColumn1.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn1.HeaderText = "Letzte Änderung"
        GridViewDateTimeColumn1.IsAutoGenerated = True
        GridViewDateTimeColumn1.Name = "Letzte_Aenderung"
        GridViewDateTimeColumn1.Width = 126
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "Produktgruppe"
        GridViewTextBoxColumn4.HeaderText = "Produktgrp."
        GridViewTextBoxColumn4.IsAutoGenerated = True
        GridViewTextBoxColumn4.Name = "Produktgruppe"
        GridViewTextBoxColumn4.Width = 107
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "Tech_Daten"
        GridViewTextBoxColumn5.HeaderText = "Tech_Daten"
        GridViewTextBoxColumn5.IsAutoGenerated = True
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "Tech_Daten"
        GridViewTextBoxColumn6.EnableExpressionEditor = False
        GridViewTextBoxColumn6.FieldName = "Hersteller"
        GridViewTextBoxColumn6.HeaderText = "Hersteller"
        GridViewTextBoxColumn6.IsAutoGenerated = True
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.Name = "Hersteller"
        GridViewDecimalColumn6.EnableExpressionEditor = False
        GridViewDecimalColumn6.FieldName = "MWST"
        GridViewDecimalColumn6.FormatString = "{0:n2}"
        GridViewDecimalColumn6.HeaderText = "MwSt. %"
        GridViewDecimalColumn6.IsAutoGenerated = True
        GridViewDecimalColumn6.Name = "MWST"
        GridViewDecimalColumn6.Width = 95
        GridViewDecimalColumn7.EnableExpressionEditor = False
        GridViewDecimalColumn7.FieldName = "Lager"
        GridViewDecimalColumn7.HeaderText = "Lagerbestand"
        GridViewDecimalColumn7.IsAutoGenerated = True
        GridViewDecimalColumn7.Name = "Lager"
        GridViewDecimalColumn7.Width = 98
        Me.RadGridView10.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewDecimalColumn3, GridViewDecimalColumn4, GridViewDecimalColumn5, GridViewDateTimeColumn1, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewDecimalColumn6, GridViewDecimalColumn7})
        Me.RadGridView10.MasterTemplate.DataSource = Me.ArtikelBindingSource
        Me.RadGridView10.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView10.MasterTemplate.EnableFiltering = True
        Me.RadGridView10.MasterTemplate.PageSize = 30
        Me.RadGridView10.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView10.Name = "RadGridView10"
        Me.RadGridView10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView10.Size = New System.Drawing.Size(1420, 776)
        Me.RadGridView10.TabIndex = 5
        Me.RadGridView10.TabStop = False
        '
        'ArtikelBindingSource
        '
        Me.ArtikelBindingSource.DataMember = "artikel"
        Me.ArtikelBindingSource.DataSource = Me.PeldatecDataSet11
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
        Me.RadMenu1.TabIndex = 6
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
        'ArtikelTableAdapter1
        '
        Me.ArtikelTableAdapter1.ClearBeforeFill = True
        '
        'Einstellungslink8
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
        Me.Name = "Einstellungslink8"
        Me.Text = "Einstellungslink8"
        CType(Me.RadGridView10.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArtikelBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadGridView10 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents ArtikelBindingSource As BindingSource
    Friend WithEvents PeldatecDataSet11 As PELDATECDataSet1
    Friend WithEvents ArtikelTableAdapter1 As PELDATECDataSet1TableAdapters.artikelTableAdapter
End Class
