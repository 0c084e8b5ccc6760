<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Auswertungslink3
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
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn7 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDateTimeColumn5 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn6 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn7 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn8 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn8 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewSummaryItem3 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim GridViewSummaryItem4 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Auswertungslink3))
        Me.RadGridView12 = New Telerik.WinControls.UI.RadGridView()
        Me.VeranstaltungsteilnehmerabfrageBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PeldatecDataSet11 = New PeldaTec.PELDATECDataSet1()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.VeranstaltungsteilnehmerabfrageTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.veranstaltungsteilnehmerabfrageTableAdapter()
        CType(Me.RadGridView12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView12.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VeranstaltungsteilnehmerabfrageBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGridView12
        '
        Me.RadGridView12.AutoSizeRows = True
        Me.RadGridView12.BackColor = System.Drawing.Color.White
        Me.RadGridView12.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        Me.RadGridView12.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView12.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView12.ForeColor = System.Drawing.Color.Black
        Me.RadGridView12.HideSelection = True
        Me.RadGridView12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView12.Location = New System.Drawing.Point(0, 27)
        Me.RadGridView12.Margin = New System.Windows.Forms.Padding(0)
        '
        'RadGridView12.MasterTemplate
        '
        Me.RadGridView12.MasterTemplate.AllowSearchRow = True
        Me.RadGridView12.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewDecimalColumn5.DataType = GetType(Integer)
        GridViewDecimalColumn5.EnableExpressionEditor = False
        GridViewDecimalColumn5.FieldName = "ID"
        GridViewDecimalColumn5.HeaderText = "ID"
        GridViewDecimalColumn5.IsAutoGenerated = True
        GridViewDecimalColumn5.IsVisible = False
        GridViewDecimalColumn5.Name = "ID"
        GridViewDecimalColumn5.Width = 42
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "KursNr"
        GridViewTextBoxColumn5.HeaderText = "Kurs-Nr."
        GridViewTextBoxColumn5.IsAutoGenerated = True
        GridViewTextBoxColumn5.Name = "KursNr"
        GridViewTextBoxColumn5.Width = 100
        GridViewDecimalColumn6.DataType = GetType(Integer)
        GridViewDecimalColumn6.EnableExpressionEditor = False
        GridViewDecimalColumn6.FieldName = "VeranstaltungsID"
        GridViewDecimalColumn6.HeaderText = "VA.-Nr."
        GridViewDecimalColumn6.IsAutoGenerated = True
        GridViewDecimalColumn6.Name = "VeranstaltungsID"
        GridViewDecimalColumn6.Width = 84
        GridViewTextBoxColumn6.EnableExpressionEditor = False
        GridViewTextBoxColumn6.FieldName = "Veranstaltung"
        GridViewTextBoxColumn6.HeaderText = "Veranstaltung"
        GridViewTextBoxColumn6.IsAutoGenerated = True
        GridViewTextBoxColumn6.Name = "Veranstaltung"
        GridViewTextBoxColumn6.Width = 151
        GridViewDecimalColumn7.DataType = GetType(Integer)
        GridViewDecimalColumn7.EnableExpressionEditor = False
        GridViewDecimalColumn7.FieldName = "KontaktID"
        GridViewDecimalColumn7.HeaderText = "Ident-Nr."
        GridViewDecimalColumn7.IsAutoGenerated = True
        GridViewDecimalColumn7.Name = "KontaktID"
        GridViewDecimalColumn7.Width = 117
        GridViewDateTimeColumn5.EnableExpressionEditor = False
        GridViewDateTimeColumn5.FieldName = "Beginn"
        GridViewDateTimeColumn5.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn5.HeaderText = "Beginn"
        GridViewDateTimeColumn5.IsAutoGenerated = True
        GridViewDateTimeColumn5.Name = "Beginn"
        GridViewDateTimeColumn5.Width = 120
        GridViewDateTimeColumn6.EnableExpressionEditor = False
        GridViewDateTimeColumn6.FieldName = "Ende"
        GridViewDateTimeColumn6.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn6.HeaderText = "Ende"
        GridViewDateTimeColumn6.IsAutoGenerated = True
        GridViewDateTimeColumn6.Name = "Ende"
        GridViewDateTimeColumn6.Width = 72
        GridViewTextBoxColumn7.EnableExpressionEditor = False
        GridViewTextBoxColumn7.FieldName = "Anr_Titel"
        GridViewTextBoxColumn7.HeaderText = "Anr/Titel"
        GridViewTextBoxColumn7.IsAutoGenerated = True
        GridViewTextBoxColumn7.Name = "Anr_Titel"
        GridViewTextBoxColumn7.Width = 76
        GridViewTextBoxColumn8.EnableExpressionEditor = False
        GridViewTextBoxColumn8.FieldName = "Vorname"
        GridViewTextBoxColumn8.HeaderText = "Vorname"
        GridViewTextBoxColumn8.IsAutoGenerated = True
        GridViewTextBoxColumn8.Name = "Vorname"
        GridViewTextBoxColumn8.Width = 151
        GridViewTextBoxColumn9.EnableExpressionEditor = False
        GridViewTextBoxColumn9.FieldName = "Name"
        GridViewTextBoxColumn9.HeaderText = "Name"
        GridViewTextBoxColumn9.IsAutoGenerated = True
        GridViewTextBoxColumn9.Name = "Name"
        GridViewTextBoxColumn9.Width = 151
        GridViewDateTimeColumn7.EnableExpressionEditor = False
        GridViewDateTimeColumn7.FieldName = "Anmeldedatum"
        GridViewDateTimeColumn7.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn7.HeaderText = "Anmeldung am"
        GridViewDateTimeColumn7.IsAutoGenerated = True
        GridViewDateTimeColumn7.Name = "Anmeldedatum"
        GridViewDateTimeColumn7.Width = 117
        GridViewDateTimeColumn8.EnableExpressionEditor = False
        GridViewDateTimeColumn8.FieldName = "Teilnahmebesch_am"
        GridViewDateTimeColumn8.FormatString = "{0:dd.MM.yyyy}"
        GridViewDateTimeColumn8.HeaderText = "TN-Besch am"
        GridViewDateTimeColumn8.IsAutoGenerated = True
        GridViewDateTimeColumn8.Name = "Teilnahmebesch_am"
        GridViewDateTimeColumn8.Width = 72
        GridViewTextBoxColumn10.EnableExpressionEditor = False
        GridViewTextBoxColumn10.FieldName = "Bemerkungen"
        GridViewTextBoxColumn10.HeaderText = "Bemerkungen"
        GridViewTextBoxColumn10.IsAutoGenerated = True
        GridViewTextBoxColumn10.Name = "Bemerkungen"
        GridViewTextBoxColumn10.Width = 93
        GridViewDecimalColumn8.EnableExpressionEditor = False
        GridViewDecimalColumn8.FieldName = "RENR"
        GridViewDecimalColumn8.HeaderText = "Re.-Nr."
        GridViewDecimalColumn8.IsAutoGenerated = True
        GridViewDecimalColumn8.Name = "RENR"
        GridViewDecimalColumn8.Width = 116
        Me.RadGridView12.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDecimalColumn5, GridViewTextBoxColumn5, GridViewDecimalColumn6, GridViewTextBoxColumn6, GridViewDecimalColumn7, GridViewDateTimeColumn5, GridViewDateTimeColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewDateTimeColumn7, GridViewDateTimeColumn8, GridViewTextBoxColumn10, GridViewDecimalColumn8})
        Me.RadGridView12.MasterTemplate.DataSource = Me.VeranstaltungsteilnehmerabfrageBindingSource
        Me.RadGridView12.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView12.MasterTemplate.EnableFiltering = True
        Me.RadGridView12.MasterTemplate.PageSize = 30
        Me.RadGridView12.MasterTemplate.ShowGroupedColumns = True
        GridViewSummaryItem3.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem3.AggregateExpression = Nothing
        GridViewSummaryItem3.FormatString = "Gesamt {0:C2}"
        GridViewSummaryItem3.Name = "Betrag"
        Me.RadGridView12.MasterTemplate.SummaryRowsBottom.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem3}))
        GridViewSummaryItem4.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Sum
        GridViewSummaryItem4.AggregateExpression = Nothing
        GridViewSummaryItem4.FormatString = "Gesamt: {0:C2}"
        GridViewSummaryItem4.Name = "Betrag"
        Me.RadGridView12.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem4}))
        Me.RadGridView12.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView12.Name = "RadGridView12"
        Me.RadGridView12.ReadOnly = True
        Me.RadGridView12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView12.Size = New System.Drawing.Size(1429, 951)
        Me.RadGridView12.TabIndex = 4
        Me.RadGridView12.TabStop = False
        '
        'VeranstaltungsteilnehmerabfrageBindingSource
        '
        Me.VeranstaltungsteilnehmerabfrageBindingSource.DataMember = "veranstaltungsteilnehmerabfrage"
        Me.VeranstaltungsteilnehmerabfrageBindingSource.DataSource = Me.PeldatecDataSet11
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
        Me.RadMenu1.Size = New System.Drawing.Size(1430, 26)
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
        'VeranstaltungsteilnehmerabfrageTableAdapter1
        '
        Me.VeranstaltungsteilnehmerabfrageTableAdapter1.ClearBeforeFill = True
        '
        'Auswertungslink3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1430, 955)
        Me.Controls.Add(Me.RadMenu1)
        Me.Controls.Add(Me.RadGridView12)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Auswertungslink3"
        Me.Text = "Auswertungslink3"
        CType(Me.RadGridView12.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VeranstaltungsteilnehmerabfrageBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadGridView12 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents VeranstaltungsteilnehmerabfrageBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents PeldatecDataSet11 As PELDATECDataSet1
    Friend WithEvents VeranstaltungsteilnehmerabfrageTableAdapter1 As PELDATECDataSet1TableAdapters.veranstaltungsteilnehmerabfrageTableAdapter
End Class
