<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class VA_Erfassung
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.PanelContainer = New Telerik.WinControls.UI.DataEntryScrollablePanelContainer()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RENR = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.Text89 = New Telerik.WinControls.UI.RadLabel()
        Me.Artikel_Nr = New Telerik.WinControls.UI.RadDropDownList()
        Me.Text91 = New Telerik.WinControls.UI.RadLabel()
        Me.Menge = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.Label3 = New Telerik.WinControls.UI.RadLabel()
        Me.PosNR = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.ArtHinzu = New Telerik.WinControls.UI.RadButton()
        Me.Label1 = New Telerik.WinControls.UI.RadLabel()
        Me.DataGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.RechnungenBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.PeldatecDataSet11 = New PeldaTec.PELDATECDataSet1()
        Me.RechnungenTableAdapter1 = New PeldaTec.PELDATECDataSet1TableAdapters.rechnungenTableAdapter()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelContainer.SuspendLayout()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RENR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text89, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Artikel_Nr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text91, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PosNR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ArtHinzu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RechnungenBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadMenu1
        '
        Me.RadMenu1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem1})
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(1300, 28)
        Me.RadMenu1.TabIndex = 0
        '
        'RadMenuItem1
        '
        Me.RadMenuItem1.AccessibleDescription = "RadMenuItem1"
        Me.RadMenuItem1.AccessibleName = "RadMenuItem1"
        Me.RadMenuItem1.Name = "RadMenuItem1"
        Me.RadMenuItem1.Text = "Speichern und schließen"
        Me.RadMenuItem1.UseCompatibleTextRendering = False
        '
        'PanelContainer
        '
        Me.PanelContainer.Controls.Add(Me.RadLabel1)
        Me.PanelContainer.Controls.Add(Me.RadLabel8)
        Me.PanelContainer.Controls.Add(Me.RadLabel2)
        Me.PanelContainer.Controls.Add(Me.RadLabel5)
        Me.PanelContainer.Controls.Add(Me.RadLabel4)
        Me.PanelContainer.Controls.Add(Me.RadLabel9)
        Me.PanelContainer.Controls.Add(Me.RadLabel6)
        Me.PanelContainer.Controls.Add(Me.RadDropDownList1)
        Me.PanelContainer.Controls.Add(Me.RadLabel3)
        Me.PanelContainer.Controls.Add(Me.RENR)
        Me.PanelContainer.Controls.Add(Me.RadLabel11)
        Me.PanelContainer.Controls.Add(Me.RadLabel10)
        Me.PanelContainer.Controls.Add(Me.Text89)
        Me.PanelContainer.Controls.Add(Me.Artikel_Nr)
        Me.PanelContainer.Controls.Add(Me.Text91)
        Me.PanelContainer.Controls.Add(Me.Menge)
        Me.PanelContainer.Controls.Add(Me.Label3)
        Me.PanelContainer.Controls.Add(Me.PosNR)
        Me.PanelContainer.Controls.Add(Me.ArtHinzu)
        Me.PanelContainer.Controls.Add(Me.Label1)
        Me.PanelContainer.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelContainer.Location = New System.Drawing.Point(0, 28)
        Me.PanelContainer.Name = "PanelContainer"
        Me.PanelContainer.Size = New System.Drawing.Size(1300, 172)
        Me.PanelContainer.TabIndex = 1
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(10, 8)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(100, 23)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Kontakt-Nr.:"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.Location = New System.Drawing.Point(160, 8)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(80, 23)
        Me.RadLabel8.TabIndex = 1
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(300, 8)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(70, 23)
        Me.RadLabel2.TabIndex = 2
        Me.RadLabel2.Text = "Kontakt:"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(420, 8)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(540, 23)
        Me.RadLabel5.TabIndex = 3
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(10, 40)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(110, 23)
        Me.RadLabel4.TabIndex = 4
        Me.RadLabel4.Text = "Mitglieds-Nr.:"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel9.Location = New System.Drawing.Point(160, 40)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(80, 23)
        Me.RadLabel9.TabIndex = 5
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(300, 40)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(90, 23)
        Me.RadLabel6.TabIndex = 6
        Me.RadLabel6.Text = "Preisgruppe:"
        '
        'RadDropDownList1
        '
        Me.RadDropDownList1.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.RadDropDownList1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDropDownList1.Location = New System.Drawing.Point(420, 38)
        Me.RadDropDownList1.Name = "RadDropDownList1"
        Me.RadDropDownList1.Size = New System.Drawing.Size(170, 26)
        Me.RadDropDownList1.TabIndex = 7
        RadListDataItem1.Text = "Mitglied"
        RadListDataItem2.Text = "Nichtmitglied"
        Me.RadDropDownList1.Items.Add(RadListDataItem1)
        Me.RadDropDownList1.Items.Add(RadListDataItem2)
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(680, 40)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(110, 23)
        Me.RadLabel3.TabIndex = 8
        Me.RadLabel3.Text = "Rechnung Nr.:"
        '
        'RENR
        '
        Me.RENR.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RENR.Location = New System.Drawing.Point(800, 38)
        Me.RENR.Name = "RENR"
        Me.RENR.ReadOnly = True
        Me.RENR.Size = New System.Drawing.Size(160, 26)
        Me.RENR.TabIndex = 9
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel11.Location = New System.Drawing.Point(10, 72)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(125, 23)
        Me.RadLabel11.TabIndex = 10
        Me.RadLabel11.Text = "Rechnungsdatum:"
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel10.Location = New System.Drawing.Point(160, 72)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(90, 23)
        Me.RadLabel10.TabIndex = 11
        '
        'Text89
        '
        Me.Text89.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text89.Location = New System.Drawing.Point(10, 104)
        Me.Text89.Name = "Text89"
        Me.Text89.Size = New System.Drawing.Size(100, 23)
        Me.Text89.TabIndex = 12
        Me.Text89.Text = "Veranstaltung:"
        '
        'Artikel_Nr
        '
        Me.Artikel_Nr.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Artikel_Nr.Location = New System.Drawing.Point(160, 102)
        Me.Artikel_Nr.Name = "Artikel_Nr"
        Me.Artikel_Nr.Size = New System.Drawing.Size(480, 26)
        Me.Artikel_Nr.TabIndex = 13
        '
        'Text91
        '
        Me.Text91.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text91.Location = New System.Drawing.Point(655, 104)
        Me.Text91.Name = "Text91"
        Me.Text91.Size = New System.Drawing.Size(55, 23)
        Me.Text91.TabIndex = 14
        Me.Text91.Text = "Menge:"
        '
        'Menge
        '
        Me.Menge.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Menge.Location = New System.Drawing.Point(715, 102)
        Me.Menge.Name = "Menge"
        Me.Menge.Size = New System.Drawing.Size(60, 26)
        Me.Menge.TabIndex = 15
        Me.Menge.Text = "1"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(785, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 23)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Pos.-Nr.:"
        '
        'PosNR
        '
        Me.PosNR.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PosNR.Location = New System.Drawing.Point(855, 102)
        Me.PosNR.Name = "PosNR"
        Me.PosNR.Size = New System.Drawing.Size(105, 26)
        Me.PosNR.TabIndex = 17
        '
        'ArtHinzu
        '
        Me.ArtHinzu.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArtHinzu.Location = New System.Drawing.Point(975, 100)
        Me.ArtHinzu.Name = "ArtHinzu"
        Me.ArtHinzu.Size = New System.Drawing.Size(220, 30)
        Me.ArtHinzu.TabIndex = 18
        Me.ArtHinzu.Text = "Veranstaltung hinzufügen"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 140)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 23)
        Me.Label1.TabIndex = 19
        '
        'DataGridView1
        '
        Me.DataGridView1.BackColor = System.Drawing.Color.White
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.DataGridView1.ForeColor = System.Drawing.Color.Black
        Me.DataGridView1.Location = New System.Drawing.Point(0, 200)
        '
        'DataGridView1.MasterTemplate
        '
        Me.DataGridView1.MasterTemplate.AllowDragToGroup = False
        Me.DataGridView1.MasterTemplate.DataSource = Me.RechnungenBindingSource
        Me.DataGridView1.MasterTemplate.EnableAlternatingRowColor = True
        Me.DataGridView1.MasterTemplate.EnableGrouping = False
        Me.DataGridView1.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ShowGroupPanel = False
        Me.DataGridView1.Size = New System.Drawing.Size(1300, 620)
        Me.DataGridView1.TabIndex = 2
        '
        'RechnungenBindingSource
        '
        Me.RechnungenBindingSource.DataMember = "rechnungen"
        Me.RechnungenBindingSource.DataSource = Me.PeldatecDataSet11
        '
        'PeldatecDataSet11
        '
        Me.PeldatecDataSet11.DataSetName = "PELDATECDataSet1"
        Me.PeldatecDataSet11.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'RechnungenTableAdapter1
        '
        Me.RechnungenTableAdapter1.ClearBeforeFill = True
        '
        'VA_Erfassung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1300, 820)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.PanelContainer)
        Me.Controls.Add(Me.RadMenu1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VA_Erfassung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rechnungserfassung Veranstaltung"
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RENR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text89, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Artikel_Nr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text91, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PosNR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ArtHinzu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelContainer.ResumeLayout(False)
        Me.PanelContainer.PerformLayout()
        CType(Me.DataGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RechnungenBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeldatecDataSet11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RechnungenBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Text89 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Text91 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Menge As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents Artikel_Nr As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents DataGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents Label3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PosNR As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents Label1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PanelContainer As Telerik.WinControls.UI.DataEntryScrollablePanelContainer
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadDropDownList1 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents ArtHinzu As Telerik.WinControls.UI.RadButton
    Friend WithEvents RENR As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents PeldatecDataSet11 As PELDATECDataSet1
    Friend WithEvents RechnungenTableAdapter1 As PeldaTec.PELDATECDataSet1TableAdapters.rechnungenTableAdapter
End Class
