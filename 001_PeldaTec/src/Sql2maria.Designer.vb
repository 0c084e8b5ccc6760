<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Sql2maria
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
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim RadListDataItem82 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem83 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem84 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem85 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem86 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem87 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem88 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem89 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem90 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem91 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem92 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem93 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.RadTextBox2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadTextBox1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadButton2 = New Telerik.WinControls.UI.RadButton()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.RadDropDownList3 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.DBPeldaTecName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.AdminPW = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.Port = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.Admin = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.MSSQLDBServer = New Telerik.WinControls.UI.RadTextBox()
        CType(Me.RadTextBox2, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadDropDownList3, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.DBPeldaTecName, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.AdminPW, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Port, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.Admin, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.MSSQLDBServer, System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'RadTextBox2
        '
        Me.RadTextBox2.AutoSize = false
        Me.RadTextBox2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RadTextBox2.Location = New System.Drawing.Point(12, 598)
        Me.RadTextBox2.Multiline = true
        Me.RadTextBox2.Name = "RadTextBox2"
        Me.RadTextBox2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RadTextBox2.Size = New System.Drawing.Size(822, 146)
        Me.RadTextBox2.TabIndex = 18
        Me.RadTextBox2.Text = "Importergebnis: -"
        '
        'RadTextBox1
        '
        Me.RadTextBox1.AutoSize = false
        Me.RadTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RadTextBox1.Location = New System.Drawing.Point(12, 556)
        Me.RadTextBox1.Name = "RadTextBox1"
        Me.RadTextBox1.Size = New System.Drawing.Size(361, 36)
        Me.RadTextBox1.TabIndex = 17
        Me.RadTextBox1.Text = "Verarbeite Datensatz-Nr. "
        '
        'RadButton1
        '
        Me.RadButton1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RadButton1.Location = New System.Drawing.Point(653, 241)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Size = New System.Drawing.Size(181, 42)
        Me.RadButton1.TabIndex = 14
        Me.RadButton1.Text = "1. Datenvorschau laden"
        Me.RadButton1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadButton1.TextWrap = true
        CType(Me.RadButton1.GetChildAt(0),Telerik.WinControls.UI.RadButtonElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadButton1.GetChildAt(0).GetChildAt(1),Telerik.WinControls.RadItem).Text = "1. Datenvorschau laden"
        CType(Me.RadButton1.GetChildAt(0).GetChildAt(1),Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(12, 14)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(601, 24)
        Me.RadLabel1.TabIndex = 13
        Me.RadLabel1.Text = "Bitte wählen Sie die Tabelle aus und geben Sie die Parameter der MSSql-Datenbank "& _ 
    "an:"
        Me.RadLabel1.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadButton2
        '
        Me.RadButton2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RadButton2.Location = New System.Drawing.Point(653, 556)
        Me.RadButton2.Name = "RadButton2"
        Me.RadButton2.Size = New System.Drawing.Size(181, 36)
        Me.RadButton2.TabIndex = 12
        Me.RadButton2.Text = "2. Import starten"
        Me.RadButton2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadButton2.GetChildAt(0),Telerik.WinControls.UI.RadButtonElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.RadButton2.GetChildAt(0).GetChildAt(1),Telerik.WinControls.RadItem).Text = "2. Import starten"
        CType(Me.RadButton2.GetChildAt(0).GetChildAt(1),Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'RadGridView1
        '
        Me.RadGridView1.Location = New System.Drawing.Point(12, 307)
        TableViewDefinition1.Caption = Nothing
        TableViewDefinition1.ShowChildViewCaptions = false
        TableViewDefinition1.ShowColumnHeaders = true
        TableViewDefinition1.ShowFooter = false
        TableViewDefinition1.ShowGroupedColumns = false
        TableViewDefinition1.ShowRowHeaderColumn = true
        Me.RadGridView1.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.Size = New System.Drawing.Size(822, 234)
        Me.RadGridView1.TabIndex = 19
        Me.RadGridView1.TitleText = "Vorschau"
        '
        'RadDropDownList3
        '
        Me.RadDropDownList3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.RadDropDownList3.AutoSize = false
        Me.RadDropDownList3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        RadListDataItem82.Text = "Artikel"
        RadListDataItem83.Text = "Ausbildung"
        RadListDataItem84.Text = "Bankdaten"
        RadListDataItem85.Text = "Bereiche"
        RadListDataItem86.Text = "Einrichtung"
        RadListDataItem87.Text = "Kontaktliste"
        RadListDataItem88.Text = "Mitgliedsbeitraege"
        RadListDataItem89.Text = "Notizen"
        RadListDataItem90.Text = "Rechnungen"
        RadListDataItem91.Text = "Sonstigedaten"
        RadListDataItem92.Text = "Spenden"
        Me.RadDropDownList3.Items.Add(RadListDataItem82)
        Me.RadDropDownList3.Items.Add(RadListDataItem83)
        Me.RadDropDownList3.Items.Add(RadListDataItem84)
        Me.RadDropDownList3.Items.Add(RadListDataItem85)
        Me.RadDropDownList3.Items.Add(RadListDataItem86)
        Me.RadDropDownList3.Items.Add(RadListDataItem87)
        Me.RadDropDownList3.Items.Add(RadListDataItem88)
        Me.RadDropDownList3.Items.Add(RadListDataItem89)
        Me.RadDropDownList3.Items.Add(RadListDataItem90)
        Me.RadDropDownList3.Items.Add(RadListDataItem91)
        Me.RadDropDownList3.Items.Add(RadListDataItem92)
        Me.RadDropDownList3.Location = New System.Drawing.Point(243, 49)
        Me.RadDropDownList3.Name = "RadDropDownList3"
        Me.RadDropDownList3.NullText = "--- Auswahl ---"
        Me.RadDropDownList3.Size = New System.Drawing.Size(200, 27)
        Me.RadDropDownList3.TabIndex = 160
        CType(Me.RadDropDownList3.GetChildAt(0),Telerik.WinControls.UI.RadDropDownListElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(12, 49)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(227, 24)
        Me.RadLabel4.TabIndex = 162
        Me.RadLabel4.Text = "Import nach MariaDB-Tabelle:"
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel8
        '
        Me.RadLabel8.AutoSize = false
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RadLabel8.ForeColor = System.Drawing.Color.Black
        Me.RadLabel8.Location = New System.Drawing.Point(12, 225)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(309, 24)
        Me.RadLabel8.TabIndex = 174
        Me.RadLabel8.Text = "Datenbankname:"
        Me.RadLabel8.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'DBPeldaTecName
        '
        Me.DBPeldaTecName.AutoSize = false
        Me.DBPeldaTecName.BackColor = System.Drawing.Color.White
        Me.DBPeldaTecName.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.DBPeldaTecName.Location = New System.Drawing.Point(12, 250)
        Me.DBPeldaTecName.MaxLength = 30
        Me.DBPeldaTecName.Name = "DBPeldaTecName"
        Me.DBPeldaTecName.NullText = "z. B. PELDATEC"
        Me.DBPeldaTecName.Size = New System.Drawing.Size(400, 29)
        Me.DBPeldaTecName.TabIndex = 168
        '
        'RadLabel7
        '
        Me.RadLabel7.AutoSize = false
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RadLabel7.ForeColor = System.Drawing.Color.Black
        Me.RadLabel7.Location = New System.Drawing.Point(458, 166)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(102, 24)
        Me.RadLabel7.TabIndex = 173
        Me.RadLabel7.Text = "Passwort"
        Me.RadLabel7.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'AdminPW
        '
        Me.AdminPW.AutoSize = false
        Me.AdminPW.BackColor = System.Drawing.Color.White
        Me.AdminPW.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.AdminPW.Location = New System.Drawing.Point(459, 190)
        Me.AdminPW.MaxLength = 30
        Me.AdminPW.Name = "AdminPW"
        Me.AdminPW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.AdminPW.Size = New System.Drawing.Size(375, 29)
        Me.AdminPW.TabIndex = 166
        '
        'RadLabel3
        '
        Me.RadLabel3.AutoSize = false
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RadLabel3.ForeColor = System.Drawing.Color.Black
        Me.RadLabel3.Location = New System.Drawing.Point(12, 166)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(102, 24)
        Me.RadLabel3.TabIndex = 172
        Me.RadLabel3.Text = "Name"
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = false
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RadLabel5.ForeColor = System.Drawing.Color.Black
        Me.RadLabel5.Location = New System.Drawing.Point(719, 83)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(62, 24)
        Me.RadLabel5.TabIndex = 171
        Me.RadLabel5.Text = "Port"
        Me.RadLabel5.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'Port
        '
        Me.Port.AutoSize = false
        Me.Port.BackColor = System.Drawing.Color.White
        Me.Port.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Port.Location = New System.Drawing.Point(720, 109)
        Me.Port.MaxLength = 5
        Me.Port.Name = "Port"
        Me.Port.NullText = "z. B.1403"
        Me.Port.Size = New System.Drawing.Size(114, 29)
        Me.Port.TabIndex = 164
        '
        'RadLabel6
        '
        Me.RadLabel6.AutoSize = false
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RadLabel6.ForeColor = System.Drawing.Color.Black
        Me.RadLabel6.Location = New System.Drawing.Point(12, 85)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(288, 24)
        Me.RadLabel6.TabIndex = 170
        Me.RadLabel6.Text = "von MSSQL (Server=)"
        Me.RadLabel6.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'Admin
        '
        Me.Admin.AutoSize = false
        Me.Admin.BackColor = System.Drawing.Color.White
        Me.Admin.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Admin.Location = New System.Drawing.Point(12, 190)
        Me.Admin.MaxLength = 50
        Me.Admin.Name = "Admin"
        Me.Admin.Size = New System.Drawing.Size(400, 29)
        Me.Admin.TabIndex = 165
        '
        'RadLabel9
        '
        Me.RadLabel9.AutoSize = false
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.RadLabel9.ForeColor = System.Drawing.Color.Black
        Me.RadLabel9.Location = New System.Drawing.Point(12, 142)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(359, 24)
        Me.RadLabel9.TabIndex = 169
        Me.RadLabel9.Text = "Datenbankbenutzer mit Administrationsrechten"
        Me.RadLabel9.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'MSSQLDBServer
        '
        Me.MSSQLDBServer.AutoSize = false
        Me.MSSQLDBServer.BackColor = System.Drawing.Color.White
        Me.MSSQLDBServer.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.MSSQLDBServer.Location = New System.Drawing.Point(12, 110)
        Me.MSSQLDBServer.MaxLength = 255
        Me.MSSQLDBServer.Name = "MSSQLDBServer"
        Me.MSSQLDBServer.NullText = "<Servername/IP/Domainname>\<Instanzname>"
        Me.MSSQLDBServer.Size = New System.Drawing.Size(688, 29)
        Me.MSSQLDBServer.TabIndex = 163
        '
        'Sql2maria
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(862, 755)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.DBPeldaTecName)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.AdminPW)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.Port)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.Admin)
        Me.Controls.Add(Me.RadLabel9)
        Me.Controls.Add(Me.MSSQLDBServer)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.RadDropDownList3)
        Me.Controls.Add(Me.RadGridView1)
        Me.Controls.Add(Me.RadTextBox2)
        Me.Controls.Add(Me.RadTextBox1)
        Me.Controls.Add(Me.RadButton1)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.RadButton2)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "Sql2maria"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sql2maria"
        CType(Me.RadTextBox2, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadDropDownList3, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.DBPeldaTecName, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.AdminPW, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Port, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.Admin, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.MSSQLDBServer, System.ComponentModel.ISupportInitialize).EndInit
        CType(Me,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents RadTextBox2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadTextBox1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadButton2 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadDropDownList3 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents DBPeldaTecName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents AdminPW As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Port As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Admin As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents MSSQLDBServer As Telerik.WinControls.UI.RadTextBox
End Class
