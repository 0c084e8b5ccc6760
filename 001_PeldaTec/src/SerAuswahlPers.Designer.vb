<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SerAuswahlPers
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
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim GridViewSummaryItem5 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim GridViewSummaryItem6 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SerAuswahlPers))
        Me.RadGridView10a = New Telerik.WinControls.UI.RadGridView()
        Me.RadMenuItem8 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem11 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem10 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem9 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem6 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem4 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem12 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem13 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem14 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem15 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        CType(Me.RadGridView10a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView10a.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGridView10a
        '
        Me.RadGridView10a.AutoSizeRows = True
        Me.RadGridView10a.BackColor = System.Drawing.Color.White
        Me.RadGridView10a.ColumnChooserSortOrder = Telerik.WinControls.UI.RadSortOrder.Ascending
        Me.RadGridView10a.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView10a.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadGridView10a.ForeColor = System.Drawing.Color.Black
        Me.RadGridView10a.HideSelection = True
        Me.RadGridView10a.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView10a.Location = New System.Drawing.Point(0, 31)
        '
        'RadGridView10a.MasterTemplate
        '
        Me.RadGridView10a.MasterTemplate.AllowSearchRow = True
        Me.RadGridView10a.MasterTemplate.AutoExpandGroups = True
        Me.RadGridView10a.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        Me.RadGridView10a.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView10a.MasterTemplate.EnableFiltering = True
        Me.RadGridView10a.MasterTemplate.PageSize = 30
        SortDescriptor1.PropertyName = "Notiz"
        Me.RadGridView10a.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1})
        GridViewSummaryItem5.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Count
        GridViewSummaryItem5.AggregateExpression = Nothing
        GridViewSummaryItem5.FormatString = "Gesamt: {0:C2}"
        GridViewSummaryItem5.Name = "Betrag"
        Me.RadGridView10a.MasterTemplate.SummaryRowsBottom.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem5}))
        GridViewSummaryItem6.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Count
        GridViewSummaryItem6.AggregateExpression = Nothing
        GridViewSummaryItem6.FormatString = "Gesamt: {0:C2}"
        GridViewSummaryItem6.Name = "Betrag"
        Me.RadGridView10a.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem6}))
        Me.RadGridView10a.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.RadGridView10a.Name = "RadGridView10a"
        Me.RadGridView10a.ReadOnly = True
        Me.RadGridView10a.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView10a.Size = New System.Drawing.Size(1420, 776)
        Me.RadGridView10a.TabIndex = 4
        Me.RadGridView10a.TabStop = False
        '
        'RadMenuItem8
        '
        Me.RadMenuItem8.Name = "RadMenuItem8"
        Me.RadMenuItem8.Text = "Aktuellen Filter speichern"
        '
        'RadMenuItem11
        '
        Me.RadMenuItem11.Name = "RadMenuItem11"
        Me.RadMenuItem11.Text = " | "
        '
        'RadMenuItem10
        '
        Me.RadMenuItem10.Name = "RadMenuItem10"
        Me.RadMenuItem10.Text = "Filter abrufen/anwenden"
        '
        'RadMenuItem9
        '
        Me.RadMenuItem9.Name = "RadMenuItem9"
        Me.RadMenuItem9.Text = " | "
        '
        'RadMenuItem6
        '
        Me.RadMenuItem6.Name = "RadMenuItem6"
        Me.RadMenuItem6.Text = "Serienbrief erstellen"
        '
        'RadMenuItem4
        '
        Me.RadMenuItem4.Enabled = False
        Me.RadMenuItem4.Name = "RadMenuItem4"
        Me.RadMenuItem4.Text = "|"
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
        Me.RadMenuItem2.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem12, Me.RadMenuItem13})
        Me.RadMenuItem2.Name = "RadMenuItem2"
        Me.RadMenuItem2.Text = "Excel XLSX"
        Me.RadMenuItem2.UseCompatibleTextRendering = False
        '
        'RadMenuItem12
        '
        Me.RadMenuItem12.Name = "RadMenuItem12"
        Me.RadMenuItem12.Text = "Alle Daten"
        '
        'RadMenuItem13
        '
        Me.RadMenuItem13.Name = "RadMenuItem13"
        Me.RadMenuItem13.Text = "Adressenliste"
        '
        'RadMenuItem3
        '
        Me.RadMenuItem3.AccessibleDescription = "RadMenuItem3"
        Me.RadMenuItem3.AccessibleName = "RadMenuItem3"
        Me.RadMenuItem3.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem14, Me.RadMenuItem15})
        Me.RadMenuItem3.Name = "RadMenuItem3"
        Me.RadMenuItem3.Text = "Text CSV"
        Me.RadMenuItem3.UseCompatibleTextRendering = False
        '
        'RadMenuItem14
        '
        Me.RadMenuItem14.Name = "RadMenuItem14"
        Me.RadMenuItem14.Text = "Alle Daten"
        '
        'RadMenuItem15
        '
        Me.RadMenuItem15.Name = "RadMenuItem15"
        Me.RadMenuItem15.Text = "Adressenliste"
        '
        'RadGridView1
        '
        Me.RadGridView1.Location = New System.Drawing.Point(446, 233)
        '
        'RadGridView1.MasterTemplate
        '
        Me.RadGridView1.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.Size = New System.Drawing.Size(240, 150)
        Me.RadGridView1.TabIndex = 7
        Me.RadGridView1.Visible = False
        '
        'RadMenu1
        '
        Me.RadMenu1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem8, Me.RadMenuItem11, Me.RadMenuItem10, Me.RadMenuItem9, Me.RadMenuItem6, Me.RadMenuItem4, Me.RadMenuItem1})
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(1452, 26)
        Me.RadMenu1.TabIndex = 6
        '
        'SerAuswahlPers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1452, 896)
        Me.Controls.Add(Me.RadGridView1)
        Me.Controls.Add(Me.RadMenu1)
        Me.Controls.Add(Me.RadGridView10a)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(181, 0)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SerAuswahlPers"
        Me.Text = "SerAuswahlPers"
        CType(Me.RadGridView10a.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView10a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadGridView10a As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem4 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem6 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem8 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem9 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem11 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem10 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem12 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem13 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem14 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem15 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
End Class
