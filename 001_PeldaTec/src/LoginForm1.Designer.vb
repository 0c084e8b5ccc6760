<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm1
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
    Friend WithEvents UsernameLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PasswordLabel As Telerik.WinControls.UI.RadLabel

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoginForm1))
        Me.UsernameLabel = New Telerik.WinControls.UI.RadLabel()
        Me.PasswordLabel = New Telerik.WinControls.UI.RadLabel()
        Me.But_OK = New Telerik.WinControls.UI.RadButton()
        Me.VButton1 = New Telerik.WinControls.UI.RadButton()
        Me.RoundRectShape1 = New Telerik.WinControls.RoundRectShape(Me.components)
        Me.VTextBox1 = New Telerik.WinControls.UI.RadTextBox()
        Me.VTextBox2 = New Telerik.WinControls.UI.RadTextBox()
        Me.VButton2 = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ApplicationTitle = New Telerik.WinControls.UI.RadLabel()
        Me.Version = New Telerik.WinControls.UI.RadLabel()
        Me.Copyright = New Telerik.WinControls.UI.RadLabel()
        Me.RadButton2 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton4 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton3 = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.UsernameLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PasswordLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.But_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VTextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ApplicationTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Version, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Copyright, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UsernameLabel
        '
        Me.UsernameLabel.AutoSize = False
        Me.UsernameLabel.BackColor = System.Drawing.Color.Transparent
        Me.UsernameLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UsernameLabel.Location = New System.Drawing.Point(12, 321)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(76, 32)
        Me.UsernameLabel.TabIndex = 0
        Me.UsernameLabel.Text = "Benutzer"
        '
        'PasswordLabel
        '
        Me.PasswordLabel.AutoSize = False
        Me.PasswordLabel.BackColor = System.Drawing.Color.Transparent
        Me.PasswordLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PasswordLabel.Location = New System.Drawing.Point(12, 355)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(76, 32)
        Me.PasswordLabel.TabIndex = 2
        Me.PasswordLabel.Text = "Kennwort"
        '
        'But_OK
        '
        Me.But_OK.BackColor = System.Drawing.SystemColors.Control
        Me.But_OK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.But_OK.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_OK.Location = New System.Drawing.Point(466, 357)
        Me.But_OK.Name = "But_OK"
        Me.But_OK.Size = New System.Drawing.Size(84, 32)
        Me.But_OK.TabIndex = 3
        Me.But_OK.Text = "Start"
        '
        'VButton1
        '
        Me.VButton1.BackColor = System.Drawing.SystemColors.Control
        Me.VButton1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VButton1.Location = New System.Drawing.Point(380, 357)
        Me.VButton1.Name = "VButton1"
        Me.VButton1.RootElement.Shape = Me.RoundRectShape1
        Me.VButton1.Size = New System.Drawing.Size(84, 32)
        Me.VButton1.TabIndex = 4
        Me.VButton1.Text = "Beenden"
        '
        'RoundRectShape1
        '
        Me.RoundRectShape1.Radius = 10
        '
        'VTextBox1
        '
        Me.VTextBox1.AutoSize = False
        Me.VTextBox1.BackColor = System.Drawing.Color.White
        Me.VTextBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VTextBox1.Location = New System.Drawing.Point(99, 321)
        Me.VTextBox1.MaxLength = 30
        Me.VTextBox1.Name = "VTextBox1"
        Me.VTextBox1.Size = New System.Drawing.Size(178, 32)
        Me.VTextBox1.TabIndex = 1
        '
        'VTextBox2
        '
        Me.VTextBox2.AutoSize = False
        Me.VTextBox2.BackColor = System.Drawing.Color.White
        Me.VTextBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VTextBox2.Location = New System.Drawing.Point(99, 357)
        Me.VTextBox2.MaxLength = 20
        Me.VTextBox2.Name = "VTextBox2"
        Me.VTextBox2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.VTextBox2.Size = New System.Drawing.Size(178, 32)
        Me.VTextBox2.TabIndex = 2
        '
        'VButton2
        '
        Me.VButton2.BackColor = System.Drawing.SystemColors.Control
        Me.VButton2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VButton2.Location = New System.Drawing.Point(294, 357)
        Me.VButton2.Name = "VButton2"
        Me.VButton2.RootElement.ApplyShapeToControl = False
        Me.VButton2.RootElement.BorderHighlightThickness = 0
        Me.VButton2.RootElement.Shape = Me.RoundRectShape1
        Me.VButton2.RootElement.ShouldPaint = True
        Me.VButton2.Size = New System.Drawing.Size(84, 32)
        Me.VButton2.TabIndex = 5
        Me.VButton2.Text = "Kennwort"
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(12, 286)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(76, 32)
        Me.RadLabel1.TabIndex = 5
        Me.RadLabel1.Text = "Datenbank"
        '
        'RadLabel2
        '
        Me.RadLabel2.AutoSize = False
        Me.RadLabel2.BackColor = System.Drawing.Color.DimGray
        Me.RadLabel2.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(1, 400)
        Me.RadLabel2.TabIndex = 8
        '
        'RadLabel3
        '
        Me.RadLabel3.AutoSize = False
        Me.RadLabel3.BackColor = System.Drawing.Color.DimGray
        Me.RadLabel3.Location = New System.Drawing.Point(562, 0)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(2, 400)
        Me.RadLabel3.TabIndex = 9
        '
        'RadLabel4
        '
        Me.RadLabel4.AutoSize = False
        Me.RadLabel4.BackColor = System.Drawing.Color.DimGray
        Me.RadLabel4.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(564, 1)
        Me.RadLabel4.TabIndex = 10
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.BackColor = System.Drawing.Color.DimGray
        Me.RadLabel5.Location = New System.Drawing.Point(0, 398)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(564, 2)
        Me.RadLabel5.TabIndex = 11
        '
        'RadDropDownList1
        '
        Me.RadDropDownList1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.RadDropDownList1.AutoSize = False
        Me.RadDropDownList1.DropDownAnimationEnabled = True
        Me.RadDropDownList1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDropDownList1.Location = New System.Drawing.Point(99, 286)
        Me.RadDropDownList1.Name = "RadDropDownList1"
        Me.RadDropDownList1.Size = New System.Drawing.Size(178, 32)
        Me.RadDropDownList1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(489, 201)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(55, 55)
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'ApplicationTitle
        '
        Me.ApplicationTitle.AutoSize = False
        Me.ApplicationTitle.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationTitle.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ApplicationTitle.ForeColor = System.Drawing.Color.Black
        Me.ApplicationTitle.Location = New System.Drawing.Point(64, 1)
        Me.ApplicationTitle.Name = "ApplicationTitle"
        Me.ApplicationTitle.Size = New System.Drawing.Size(400, 48)
        Me.ApplicationTitle.TabIndex = 13
        Me.ApplicationTitle.Text = "AppName-Management"
        '
        'Version
        '
        Me.Version.AutoSize = False
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.ForeColor = System.Drawing.Color.Black
        Me.Version.Location = New System.Drawing.Point(294, 304)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(254, 18)
        Me.Version.TabIndex = 14
        Me.Version.Text = "Version {0}.{1:00}.{2}.{3}"
        '
        'Copyright
        '
        Me.Copyright.AutoSize = False
        Me.Copyright.BackColor = System.Drawing.Color.Transparent
        Me.Copyright.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Copyright.ForeColor = System.Drawing.Color.Black
        Me.Copyright.Location = New System.Drawing.Point(294, 329)
        Me.Copyright.Name = "Copyright"
        Me.Copyright.Size = New System.Drawing.Size(267, 18)
        Me.Copyright.TabIndex = 15
        Me.Copyright.Text = "Copyright"
        '
        'RadButton2
        '
        Me.RadButton2.AutoSize = True
        Me.RadButton2.BackColor = System.Drawing.Color.Transparent
        Me.RadButton2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RadButton2.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.RadButton2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButton2.Image = CType(resources.GetObject("RadButton2.Image"), System.Drawing.Image)
        Me.RadButton2.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadButton2.Location = New System.Drawing.Point(521, 19)
        Me.RadButton2.Name = "RadButton2"
        Me.RadButton2.Size = New System.Drawing.Size(30, 30)
        Me.RadButton2.TabIndex = 16
        Me.RadButton2.Text = "Einstellungen"
        CType(Me.RadButton2.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        CType(Me.RadButton2.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadButton2.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.RadButton2.GetChildAt(0).Text = "Einstellungen"
        Me.RadButton2.GetChildAt(0).Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.RadButton2.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).GradientAngle = 266.0!
        CType(Me.RadButton2.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).GradientStyle = Telerik.WinControls.GradientStyles.Radial
        CType(Me.RadButton2.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Enabled = True
        CType(Me.RadButton2.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'RadButton4
        '
        Me.RadButton4.AutoSize = True
        Me.RadButton4.BackColor = System.Drawing.Color.Transparent
        Me.RadButton4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RadButton4.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.RadButton4.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButton4.Image = CType(resources.GetObject("RadButton4.Image"), System.Drawing.Image)
        Me.RadButton4.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadButton4.Location = New System.Drawing.Point(521, 91)
        Me.RadButton4.Name = "RadButton4"
        Me.RadButton4.Size = New System.Drawing.Size(30, 30)
        Me.RadButton4.TabIndex = 17
        Me.RadButton4.Text = "Lizenzierung"
        CType(Me.RadButton4.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
        CType(Me.RadButton4.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadButton4.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.RadButton4.GetChildAt(0).Text = "Lizenzierung"
        Me.RadButton4.GetChildAt(0).Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.RadButton4.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).GradientAngle = 266.0!
        CType(Me.RadButton4.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).GradientStyle = Telerik.WinControls.GradientStyles.Radial
        CType(Me.RadButton4.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Enabled = True
        CType(Me.RadButton4.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'RadButton3
        '
        Me.RadButton3.AutoSize = True
        Me.RadButton3.BackColor = System.Drawing.Color.Transparent
        Me.RadButton3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.RadButton3.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.RadButton3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadButton3.Image = CType(resources.GetObject("RadButton3.Image"), System.Drawing.Image)
        Me.RadButton3.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadButton3.Location = New System.Drawing.Point(521, 56)
        Me.RadButton3.Name = "RadButton3"
        Me.RadButton3.Size = New System.Drawing.Size(30, 30)
        Me.RadButton3.TabIndex = 18
        Me.RadButton3.Text = "Hilfe"
        CType(Me.RadButton3.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image2"), System.Drawing.Image)
        CType(Me.RadButton3.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.RadButton3.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.RadButton3.GetChildAt(0).Text = "Hilfe"
        Me.RadButton3.GetChildAt(0).Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.RadButton3.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).GradientAngle = 266.0!
        CType(Me.RadButton3.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).GradientStyle = Telerik.WinControls.GradientStyles.Radial
        CType(Me.RadButton3.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Enabled = True
        CType(Me.RadButton3.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'RadLabel6
        '
        Me.RadLabel6.AutoSize = False
        Me.RadLabel6.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.ForeColor = System.Drawing.Color.Black
        Me.RadLabel6.Location = New System.Drawing.Point(64, 47)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(400, 12)
        Me.RadLabel6.TabIndex = 19
        Me.RadLabel6.Text = "Demoversion"
        Me.RadLabel6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LoginForm1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(564, 400)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.RadButton3)
        Me.Controls.Add(Me.RadButton4)
        Me.Controls.Add(Me.RadButton2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Copyright)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.ApplicationTitle)
        Me.Controls.Add(Me.RadDropDownList1)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.VButton2)
        Me.Controls.Add(Me.VButton1)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.But_OK)
        Me.Controls.Add(Me.VTextBox2)
        Me.Controls.Add(Me.UsernameLabel)
        Me.Controls.Add(Me.VTextBox1)
        Me.Controls.Add(Me.RadLabel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.DimGray
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LoginForm1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Anmeldung"
        CType(Me.UsernameLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PasswordLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.But_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VTextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ApplicationTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Version, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Copyright, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents But_OK As Telerik.WinControls.UI.RadButton
    Friend WithEvents VButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents VTextBox1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents VTextBox2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents VButton2 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadDropDownList1 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RoundRectShape1 As Telerik.WinControls.RoundRectShape
    Friend WithEvents ApplicationTitle As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Version As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Copyright As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadButton2 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton4 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton3 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
End Class
