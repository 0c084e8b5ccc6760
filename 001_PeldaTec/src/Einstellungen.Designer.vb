Partial Class Einstellungen
    Inherits Telerik.WinControls.UI.RadForm

    'HINWEIS: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Einstellungen))
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.RoundRectShape1 = New Telerik.WinControls.RoundRectShape(Me.components)
        Me.MySqlDataAdapter1 = New Devart.Data.MySql.MySqlDataAdapter()
        Me.MySqlDataAdapter2 = New Devart.Data.MySql.MySqlDataAdapter()
        Me.RadPageViewPage4 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadDropDownList1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadDropDownList2 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.RadButton7 = New Telerik.WinControls.UI.RadButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.RadButton8 = New Telerik.WinControls.UI.RadButton()
        Me.RadPageViewPage3 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.RadButton5 = New Telerik.WinControls.UI.RadButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.DataGridView3 = New Telerik.WinControls.UI.RadGridView()
        Me.RadButton6 = New Telerik.WinControls.UI.RadButton()
        Me.RadPageViewPage1 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList3 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.DBPeldaTecName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.PWRenverelMgtuser = New Telerik.WinControls.UI.RadTextBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.AdminPW = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.MariaPort = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.Admin = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.MariaDBServer = New Telerik.WinControls.UI.RadTextBox()
        Me.RadPageView1 = New Telerik.WinControls.UI.RadPageView()
        Me.RadCheckBox1 = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadPageViewPage4.SuspendLayout()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageViewPage3.SuspendLayout()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageViewPage1.SuspendLayout()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DBPeldaTecName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PWRenverelMgtuser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdminPW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MariaPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Admin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MariaDBServer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageView1.SuspendLayout()
        CType(Me.RadCheckBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadPageViewPage4
        '
        Me.RadPageViewPage4.Controls.Add(Me.RadDropDownList1)
        Me.RadPageViewPage4.Controls.Add(Me.RadDropDownList2)
        Me.RadPageViewPage4.Controls.Add(Me.RadLabel21)
        Me.RadPageViewPage4.Controls.Add(Me.RadLabel19)
        Me.RadPageViewPage4.Controls.Add(Me.RadButton7)
        Me.RadPageViewPage4.Controls.Add(Me.Label3)
        Me.RadPageViewPage4.Controls.Add(Me.RadLabel20)
        Me.RadPageViewPage4.Controls.Add(Me.RadGridView1)
        Me.RadPageViewPage4.Controls.Add(Me.RadButton8)
        Me.RadPageViewPage4.ItemSize = New System.Drawing.SizeF(193.0!, 35.0!)
        Me.RadPageViewPage4.Location = New System.Drawing.Point(10, 44)
        Me.RadPageViewPage4.Name = "RadPageViewPage4"
        Me.RadPageViewPage4.Size = New System.Drawing.Size(871, 565)
        Me.RadPageViewPage4.Text = "Zugriffsbeschränkungen"
        '
        'RadDropDownList1
        '
        Me.RadDropDownList1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.RadDropDownList1.AutoSize = False
        Me.RadDropDownList1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDropDownList1.Location = New System.Drawing.Point(18, 154)
        Me.RadDropDownList1.Name = "RadDropDownList1"
        Me.RadDropDownList1.Size = New System.Drawing.Size(300, 29)
        Me.RadDropDownList1.TabIndex = 94
        Me.RadDropDownList1.Text = "Benutzer"
        '
        'RadDropDownList2
        '
        Me.RadDropDownList2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.RadDropDownList2.AutoSize = False
        Me.RadDropDownList2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDropDownList2.Location = New System.Drawing.Point(328, 154)
        Me.RadDropDownList2.Name = "RadDropDownList2"
        Me.RadDropDownList2.Size = New System.Drawing.Size(300, 29)
        Me.RadDropDownList2.TabIndex = 95
        Me.RadDropDownList2.Text = "Bereich"
        '
        'RadLabel21
        '
        Me.RadLabel21.AutoSize = False
        Me.RadLabel21.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel21.ForeColor = System.Drawing.Color.Black
        Me.RadLabel21.Location = New System.Drawing.Point(15, 124)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.Size = New System.Drawing.Size(306, 26)
        Me.RadLabel21.TabIndex = 92
        Me.RadLabel21.Text = "Benutzer und Bereich auswählen:"
        '
        'RadLabel19
        '
        Me.RadLabel19.AutoSize = False
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel19.ForeColor = System.Drawing.Color.Black
        Me.RadLabel19.Location = New System.Drawing.Point(3, 17)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(865, 24)
        Me.RadLabel19.TabIndex = 93
        Me.RadLabel19.Text = "Zugriffsbeschränkungen für Benutzer verwalten"
        Me.RadLabel19.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        '
        'RadButton7
        '
        Me.RadButton7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButton7.Location = New System.Drawing.Point(647, 154)
        Me.RadButton7.Name = "RadButton7"
        Me.RadButton7.Size = New System.Drawing.Size(210, 29)
        Me.RadButton7.TabIndex = 88
        Me.RadButton7.Text = "Beschränkung hinzufügen"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 532)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 20)
        Me.Label3.TabIndex = 92
        Me.Label3.Text = "Label3"
        '
        'RadLabel20
        '
        Me.RadLabel20.AutoSize = False
        Me.RadLabel20.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel20.ForeColor = System.Drawing.Color.Black
        Me.RadLabel20.Location = New System.Drawing.Point(14, 51)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(843, 67)
        Me.RadLabel20.TabIndex = 91
        Me.RadLabel20.Text = resources.GetString("RadLabel20.Text")
        '
        'RadGridView1
        '
        Me.RadGridView1.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGridView1.Location = New System.Drawing.Point(18, 190)
        '
        '
        '
        Me.RadGridView1.MasterTemplate.AllowAddNewRow = False
        Me.RadGridView1.MasterTemplate.AllowEditRow = False
        Me.RadGridView1.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView1.MasterTemplate.EnableGrouping = False
        Me.RadGridView1.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.Size = New System.Drawing.Size(839, 337)
        Me.RadGridView1.TabIndex = 90
        Me.RadGridView1.TabStop = False
        '
        'RadButton8
        '
        Me.RadButton8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButton8.Location = New System.Drawing.Point(647, 533)
        Me.RadButton8.Name = "RadButton8"
        Me.RadButton8.Size = New System.Drawing.Size(210, 29)
        Me.RadButton8.TabIndex = 89
        Me.RadButton8.Text = "Speichern"
        '
        'RadPageViewPage3
        '
        Me.RadPageViewPage3.Controls.Add(Me.RadLabel18)
        Me.RadPageViewPage3.Controls.Add(Me.RadButton5)
        Me.RadPageViewPage3.Controls.Add(Me.Label1)
        Me.RadPageViewPage3.Controls.Add(Me.RadLabel17)
        Me.RadPageViewPage3.Controls.Add(Me.DataGridView3)
        Me.RadPageViewPage3.Controls.Add(Me.RadButton6)
        Me.RadPageViewPage3.ItemSize = New System.Drawing.SizeF(159.0!, 35.0!)
        Me.RadPageViewPage3.Location = New System.Drawing.Point(10, 44)
        Me.RadPageViewPage3.Name = "RadPageViewPage3"
        Me.RadPageViewPage3.Size = New System.Drawing.Size(871, 565)
        Me.RadPageViewPage3.Text = "Bereichsverwaltung"
        '
        'RadLabel18
        '
        Me.RadLabel18.AutoSize = False
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel18.ForeColor = System.Drawing.Color.Black
        Me.RadLabel18.Location = New System.Drawing.Point(3, 19)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(865, 24)
        Me.RadLabel18.TabIndex = 87
        Me.RadLabel18.Text = "Bereiche verwalten"
        Me.RadLabel18.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        '
        'RadButton5
        '
        Me.RadButton5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButton5.Location = New System.Drawing.Point(19, 129)
        Me.RadButton5.Name = "RadButton5"
        Me.RadButton5.Size = New System.Drawing.Size(190, 29)
        Me.RadButton5.TabIndex = 13
        Me.RadButton5.Text = "Bereich hinzufügen"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 525)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 20)
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "Label1"
        '
        'RadLabel17
        '
        Me.RadLabel17.AutoSize = False
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel17.ForeColor = System.Drawing.Color.Black
        Me.RadLabel17.Location = New System.Drawing.Point(14, 45)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(843, 68)
        Me.RadLabel17.TabIndex = 83
        Me.RadLabel17.Text = "Hier verwalten Sie die Bereiche. Änderungen werden direkt in der Tabelle vorgenom" &
    "men. Sie löschen einen Bereich, in dem Sie die Zeile markieren (anklicken) und ü" &
    "ber die Taste 'Entf' löschen. "
        '
        'DataGridView3
        '
        Me.DataGridView3.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView3.Location = New System.Drawing.Point(18, 170)
        '
        '
        '
        Me.DataGridView3.MasterTemplate.AllowAddNewRow = False
        Me.DataGridView3.MasterTemplate.EnableAlternatingRowColor = True
        Me.DataGridView3.MasterTemplate.EnableGrouping = False
        Me.DataGridView3.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Size = New System.Drawing.Size(839, 350)
        Me.DataGridView3.TabIndex = 82
        Me.DataGridView3.TabStop = False
        '
        'RadButton6
        '
        Me.RadButton6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButton6.Location = New System.Drawing.Point(667, 530)
        Me.RadButton6.Name = "RadButton6"
        Me.RadButton6.Size = New System.Drawing.Size(190, 29)
        Me.RadButton6.TabIndex = 14
        Me.RadButton6.Text = "Speichern"
        '
        'RadPageViewPage1
        '
        Me.RadPageViewPage1.Controls.Add(Me.RadCheckBox1)
        Me.RadPageViewPage1.Controls.Add(Me.RadLabel11)
        Me.RadPageViewPage1.Controls.Add(Me.RadLabel6)
        Me.RadPageViewPage1.Controls.Add(Me.RadDropDownList3)
        Me.RadPageViewPage1.Controls.Add(Me.RadLabel13)
        Me.RadPageViewPage1.Controls.Add(Me.RadLabel9)
        Me.RadPageViewPage1.Controls.Add(Me.RadLabel8)
        Me.RadPageViewPage1.Controls.Add(Me.DBPeldaTecName)
        Me.RadPageViewPage1.Controls.Add(Me.RadLabel16)
        Me.RadPageViewPage1.Controls.Add(Me.PWRenverelMgtuser)
        Me.RadPageViewPage1.Controls.Add(Me.LinkLabel2)
        Me.RadPageViewPage1.Controls.Add(Me.RadLabel10)
        Me.RadPageViewPage1.Controls.Add(Me.RadButton1)
        Me.RadPageViewPage1.Controls.Add(Me.RadLabel7)
        Me.RadPageViewPage1.Controls.Add(Me.AdminPW)
        Me.RadPageViewPage1.Controls.Add(Me.RadLabel1)
        Me.RadPageViewPage1.Controls.Add(Me.RadLabel5)
        Me.RadPageViewPage1.Controls.Add(Me.MariaPort)
        Me.RadPageViewPage1.Controls.Add(Me.RadLabel4)
        Me.RadPageViewPage1.Controls.Add(Me.RadLabel3)
        Me.RadPageViewPage1.Controls.Add(Me.Admin)
        Me.RadPageViewPage1.Controls.Add(Me.RadLabel2)
        Me.RadPageViewPage1.Controls.Add(Me.MariaDBServer)
        Me.RadPageViewPage1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadPageViewPage1.ItemSize = New System.Drawing.SizeF(115.0!, 35.0!)
        Me.RadPageViewPage1.Location = New System.Drawing.Point(10, 44)
        Me.RadPageViewPage1.Name = "RadPageViewPage1"
        Me.RadPageViewPage1.Size = New System.Drawing.Size(871, 620)
        Me.RadPageViewPage1.Text = "Initialisierung"
        '
        'RadLabel11
        '
        Me.RadLabel11.AutoSize = False
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel11.ForeColor = System.Drawing.Color.Black
        Me.RadLabel11.Location = New System.Drawing.Point(11, 486)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(667, 24)
        Me.RadLabel11.TabIndex = 97
        Me.RadLabel11.Text = "(wird nur zum Initialisieren benötigt und kann danach in der 'Verwaltung' angepaß" &
    "t werden)"
        '
        'RadLabel6
        '
        Me.RadLabel6.AutoSize = False
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.ForeColor = System.Drawing.Color.Black
        Me.RadLabel6.Location = New System.Drawing.Point(12, 460)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(400, 24)
        Me.RadLabel6.TabIndex = 96
        Me.RadLabel6.Text = "Grundkonfiguration der Anwendung:"
        '
        'RadDropDownList3
        '
        Me.RadDropDownList3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.RadDropDownList3.AutoSize = False
        Me.RadDropDownList3.DropDownAnimationEnabled = False
        Me.RadDropDownList3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadListDataItem1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadListDataItem1.Selected = True
        RadListDataItem1.Text = "Kunden-/Artikelverwaltung, Fakturierung"
        RadListDataItem2.Text = "Kunden- und Spendenverwaltung"
        RadListDataItem3.Text = "Mitglieder-/Beiträge, Spenden/Artikel/Veranstaltungen"
        Me.RadDropDownList3.Items.Add(RadListDataItem1)
        Me.RadDropDownList3.Items.Add(RadListDataItem2)
        Me.RadDropDownList3.Items.Add(RadListDataItem3)
        Me.RadDropDownList3.Location = New System.Drawing.Point(458, 455)
        Me.RadDropDownList3.Name = "RadDropDownList3"
        Me.RadDropDownList3.Size = New System.Drawing.Size(399, 29)
        Me.RadDropDownList3.TabIndex = 7
        Me.RadDropDownList3.Text = "Kunden-/Artikelverwaltung, Fakturierung"
        '
        'RadLabel13
        '
        Me.RadLabel13.AutoSize = False
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel13.ForeColor = System.Drawing.Color.Black
        Me.RadLabel13.Location = New System.Drawing.Point(359, 272)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(445, 24)
        Me.RadLabel13.TabIndex = 74
        Me.RadLabel13.Text = "(wird nur zum Initialisieren benötigt und nicht gespeichert!):"
        '
        'RadLabel9
        '
        Me.RadLabel9.AutoSize = False
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel9.ForeColor = System.Drawing.Color.Black
        Me.RadLabel9.Location = New System.Drawing.Point(14, 23)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(843, 24)
        Me.RadLabel9.TabIndex = 78
        Me.RadLabel9.Text = "Initialisierung der Datenbank / Festlegung der Grundkonfiguration"
        Me.RadLabel9.TextAlignment = System.Drawing.ContentAlignment.TopCenter
        '
        'RadLabel8
        '
        Me.RadLabel8.AutoSize = False
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.ForeColor = System.Drawing.Color.Black
        Me.RadLabel8.Location = New System.Drawing.Point(458, 373)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(309, 24)
        Me.RadLabel8.TabIndex = 69
        Me.RadLabel8.Text = "Datenbankname:"
        '
        'DBPeldaTecName
        '
        Me.DBPeldaTecName.AutoSize = False
        Me.DBPeldaTecName.BackColor = System.Drawing.Color.White
        Me.DBPeldaTecName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DBPeldaTecName.Location = New System.Drawing.Point(458, 398)
        Me.DBPeldaTecName.MaxLength = 30
        Me.DBPeldaTecName.Name = "DBPeldaTecName"
        Me.DBPeldaTecName.NullText = "z. B. PELDATEC"
        Me.DBPeldaTecName.Size = New System.Drawing.Size(400, 29)
        Me.DBPeldaTecName.TabIndex = 6
        '
        'RadLabel16
        '
        Me.RadLabel16.AutoSize = False
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel16.ForeColor = System.Drawing.Color.Black
        Me.RadLabel16.Location = New System.Drawing.Point(12, 373)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(400, 24)
        Me.RadLabel16.TabIndex = 76
        Me.RadLabel16.Text = "Passwort - BDPMGTUSER (für alle Datenbanken):"
        '
        'PWRenverelMgtuser
        '
        Me.PWRenverelMgtuser.AutoSize = False
        Me.PWRenverelMgtuser.BackColor = System.Drawing.Color.White
        Me.PWRenverelMgtuser.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PWRenverelMgtuser.Location = New System.Drawing.Point(12, 398)
        Me.PWRenverelMgtuser.MaxLength = 30
        Me.PWRenverelMgtuser.Name = "PWRenverelMgtuser"
        Me.PWRenverelMgtuser.NullText = "z. B. PeldaTec$2024#"
        Me.PWRenverelMgtuser.Size = New System.Drawing.Size(400, 29)
        Me.PWRenverelMgtuser.TabIndex = 5
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(10, 117)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(288, 20)
        Me.LinkLabel2.TabIndex = 72
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "https://mariadb.org/mariadb/all-releases/"
        '
        'RadLabel10
        '
        Me.RadLabel10.AutoSize = False
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel10.ForeColor = System.Drawing.Color.Black
        Me.RadLabel10.Location = New System.Drawing.Point(10, 54)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(869, 63)
        Me.RadLabel10.TabIndex = 70
        Me.RadLabel10.Text = resources.GetString("RadLabel10.Text")
        '
        'RadButton1
        '
        Me.RadButton1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButton1.Location = New System.Drawing.Point(667, 570)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Size = New System.Drawing.Size(190, 29)
        Me.RadButton1.TabIndex = 8
        Me.RadButton1.TabStop = False
        Me.RadButton1.Text = "Datenbank initialisieren"
        '
        'RadLabel7
        '
        Me.RadLabel7.AutoSize = False
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.ForeColor = System.Drawing.Color.Black
        Me.RadLabel7.Location = New System.Drawing.Point(458, 295)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(102, 24)
        Me.RadLabel7.TabIndex = 68
        Me.RadLabel7.Text = "Passwort"
        '
        'AdminPW
        '
        Me.AdminPW.AutoSize = False
        Me.AdminPW.BackColor = System.Drawing.Color.White
        Me.AdminPW.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdminPW.Location = New System.Drawing.Point(459, 319)
        Me.AdminPW.MaxLength = 30
        Me.AdminPW.Name = "AdminPW"
        Me.AdminPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.AdminPW.Size = New System.Drawing.Size(400, 29)
        Me.AdminPW.TabIndex = 4
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.ForeColor = System.Drawing.Color.Black
        Me.RadLabel1.Location = New System.Drawing.Point(12, 295)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(102, 24)
        Me.RadLabel1.TabIndex = 67
        Me.RadLabel1.Text = "Name"
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.ForeColor = System.Drawing.Color.Black
        Me.RadLabel5.Location = New System.Drawing.Point(749, 194)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(62, 24)
        Me.RadLabel5.TabIndex = 65
        Me.RadLabel5.Text = "Port"
        '
        'MariaPort
        '
        Me.MariaPort.AutoSize = False
        Me.MariaPort.BackColor = System.Drawing.Color.White
        Me.MariaPort.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MariaPort.Location = New System.Drawing.Point(750, 220)
        Me.MariaPort.MaxLength = 5
        Me.MariaPort.Name = "MariaPort"
        Me.MariaPort.NullText = "z. B. 3306"
        Me.MariaPort.Size = New System.Drawing.Size(109, 29)
        Me.MariaPort.TabIndex = 2
        '
        'RadLabel4
        '
        Me.RadLabel4.AutoSize = False
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.ForeColor = System.Drawing.Color.Black
        Me.RadLabel4.Location = New System.Drawing.Point(12, 196)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(288, 24)
        Me.RadLabel4.TabIndex = 64
        Me.RadLabel4.Text = "MariaDB (Server=)"
        '
        'RadLabel3
        '
        Me.RadLabel3.AutoSize = False
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.ForeColor = System.Drawing.Color.Black
        Me.RadLabel3.Location = New System.Drawing.Point(10, 162)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(551, 24)
        Me.RadLabel3.TabIndex = 63
        Me.RadLabel3.Text = "Geben Sie die Serverdaten für Ihre Datenbank ein:"
        '
        'Admin
        '
        Me.Admin.AutoSize = False
        Me.Admin.BackColor = System.Drawing.Color.White
        Me.Admin.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Admin.Location = New System.Drawing.Point(12, 319)
        Me.Admin.MaxLength = 50
        Me.Admin.Name = "Admin"
        Me.Admin.Size = New System.Drawing.Size(400, 29)
        Me.Admin.TabIndex = 3
        '
        'RadLabel2
        '
        Me.RadLabel2.AutoSize = False
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.ForeColor = System.Drawing.Color.Black
        Me.RadLabel2.Location = New System.Drawing.Point(12, 272)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(359, 24)
        Me.RadLabel2.TabIndex = 62
        Me.RadLabel2.Text = "Datenbankbenutzer mit Administrationsrechten"
        '
        'MariaDBServer
        '
        Me.MariaDBServer.AutoSize = False
        Me.MariaDBServer.BackColor = System.Drawing.Color.White
        Me.MariaDBServer.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MariaDBServer.Location = New System.Drawing.Point(12, 221)
        Me.MariaDBServer.MaxLength = 255
        Me.MariaDBServer.Name = "MariaDBServer"
        Me.MariaDBServer.NullText = "<Servername/IP/Domainname>\<Instanzname>"
        Me.MariaDBServer.Size = New System.Drawing.Size(713, 29)
        Me.MariaDBServer.TabIndex = 1
        '
        'RadPageView1
        '
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage1)
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage3)
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage4)
        Me.RadPageView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPageView1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadPageView1.Location = New System.Drawing.Point(0, 0)
        Me.RadPageView1.Name = "RadPageView1"
        Me.RadPageView1.SelectedPage = Me.RadPageViewPage1
        Me.RadPageView1.Size = New System.Drawing.Size(892, 675)
        Me.RadPageView1.TabIndex = 0
        Me.RadPageView1.TabStop = False
        CType(Me.RadPageView1.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = CType(-1, Telerik.WinControls.UI.StripViewButtons)
        '
        'RadCheckBox1
        '
        Me.RadCheckBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadCheckBox1.Location = New System.Drawing.Point(12, 526)
        Me.RadCheckBox1.Name = "RadCheckBox1"
        Me.RadCheckBox1.Size = New System.Drawing.Size(345, 24)
        Me.RadCheckBox1.TabIndex = 98
        Me.RadCheckBox1.Text = "Dokumentenablage digital in der Datenbank"
        '
        'Einstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(892, 675)
        Me.Controls.Add(Me.RadPageView1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einstellungen"
        Me.RootElement.Shape = Me.RoundRectShape1
        Me.RootElement.ShouldPaint = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einstellungen"
        Me.RadPageViewPage4.ResumeLayout(False)
        Me.RadPageViewPage4.PerformLayout()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageViewPage3.ResumeLayout(False)
        Me.RadPageViewPage3.PerformLayout()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageViewPage1.ResumeLayout(False)
        Me.RadPageViewPage1.PerformLayout()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DBPeldaTecName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PWRenverelMgtuser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdminPW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MariaPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Admin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MariaDBServer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageView1.ResumeLayout(False)
        CType(Me.RadCheckBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
