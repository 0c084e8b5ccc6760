<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRegister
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmRegister))
        Me.But_OK = New Telerik.WinControls.UI.RadButton()
        Me.But_Cancel = New Telerik.WinControls.UI.RadButton()
        Me.Lbl_Prompt = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox3 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox4 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox5 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox7 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox6 = New Telerik.WinControls.UI.RadTextBox()
        CType(Me.But_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.But_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl_Prompt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'But_OK
        '
        Me.But_OK.BackColor = System.Drawing.Color.Transparent
        Me.But_OK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_OK.Location = New System.Drawing.Point(376, 372)
        Me.But_OK.Name = "But_OK"
        Me.But_OK.Size = New System.Drawing.Size(120, 36)
        Me.But_OK.TabIndex = 7
        Me.But_OK.Text = "Registrieren"
        CType(Me.But_OK.GetChildAt(0), Telerik.WinControls.RadItem).Text = "Registrieren"
        CType(Me.But_OK.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'But_Cancel
        '
        Me.But_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.But_Cancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Cancel.Location = New System.Drawing.Point(250, 372)
        Me.But_Cancel.Name = "But_Cancel"
        Me.But_Cancel.Size = New System.Drawing.Size(120, 36)
        Me.But_Cancel.TabIndex = 8
        Me.But_Cancel.Text = "Abbruch"
        CType(Me.But_Cancel.GetChildAt(0), Telerik.WinControls.RadItem).Text = "Abbruch"
        CType(Me.But_Cancel.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'Lbl_Prompt
        '
        Me.Lbl_Prompt.AutoSize = False
        Me.Lbl_Prompt.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Prompt.Location = New System.Drawing.Point(29, 12)
        Me.Lbl_Prompt.Name = "Lbl_Prompt"
        Me.Lbl_Prompt.Size = New System.Drawing.Size(467, 50)
        Me.Lbl_Prompt.TabIndex = 20
        Me.Lbl_Prompt.Text = "Bitte geben Sie Ihre Lizenzdaten und den Lizenzkey ein, den Sie für diese Angaben und diese PC-Kennung erhalten haben."
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(29, 72)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(120, 25)
        Me.RadLabel1.TabIndex = 21
        Me.RadLabel1.Text = "Name:"
        '
        'RadTextBox1
        '
        Me.RadTextBox1.BackColor = System.Drawing.Color.White
        Me.RadTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadTextBox1.Location = New System.Drawing.Point(156, 72)
        Me.RadTextBox1.Name = "RadTextBox1"
        Me.RadTextBox1.Size = New System.Drawing.Size(340, 25)
        Me.RadTextBox1.TabIndex = 0
        '
        'RadLabel2
        '
        Me.RadLabel2.AutoSize = False
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(29, 112)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(120, 25)
        Me.RadLabel2.TabIndex = 22
        Me.RadLabel2.Text = "Firma:"
        '
        'RadTextBox2
        '
        Me.RadTextBox2.BackColor = System.Drawing.Color.White
        Me.RadTextBox2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadTextBox2.Location = New System.Drawing.Point(156, 112)
        Me.RadTextBox2.Name = "RadTextBox2"
        Me.RadTextBox2.Size = New System.Drawing.Size(340, 25)
        Me.RadTextBox2.TabIndex = 1
        '
        'RadLabel3
        '
        Me.RadLabel3.AutoSize = False
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(29, 152)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(120, 25)
        Me.RadLabel3.TabIndex = 23
        Me.RadLabel3.Text = "Adresse:"
        '
        'RadTextBox3
        '
        Me.RadTextBox3.BackColor = System.Drawing.Color.White
        Me.RadTextBox3.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadTextBox3.Location = New System.Drawing.Point(156, 152)
        Me.RadTextBox3.Name = "RadTextBox3"
        Me.RadTextBox3.Size = New System.Drawing.Size(340, 25)
        Me.RadTextBox3.TabIndex = 2
        '
        'RadLabel4
        '
        Me.RadLabel4.AutoSize = False
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(29, 192)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(120, 25)
        Me.RadLabel4.TabIndex = 24
        Me.RadLabel4.Text = "PLZ:"
        '
        'RadTextBox4
        '
        Me.RadTextBox4.BackColor = System.Drawing.Color.White
        Me.RadTextBox4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadTextBox4.Location = New System.Drawing.Point(156, 192)
        Me.RadTextBox4.Name = "RadTextBox4"
        Me.RadTextBox4.Size = New System.Drawing.Size(340, 25)
        Me.RadTextBox4.TabIndex = 3
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(29, 232)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(120, 25)
        Me.RadLabel5.TabIndex = 25
        Me.RadLabel5.Text = "Ort:"
        '
        'RadTextBox5
        '
        Me.RadTextBox5.BackColor = System.Drawing.Color.White
        Me.RadTextBox5.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadTextBox5.Location = New System.Drawing.Point(156, 232)
        Me.RadTextBox5.Name = "RadTextBox5"
        Me.RadTextBox5.Size = New System.Drawing.Size(340, 25)
        Me.RadTextBox5.TabIndex = 4
        '
        'RadLabel7
        '
        Me.RadLabel7.AutoSize = False
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(29, 272)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(120, 25)
        Me.RadLabel7.TabIndex = 26
        Me.RadLabel7.Text = "PC-Kennung:"
        '
        'RadTextBox7
        '
        Me.RadTextBox7.BackColor = System.Drawing.Color.White
        Me.RadTextBox7.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadTextBox7.Location = New System.Drawing.Point(156, 272)
        Me.RadTextBox7.Name = "RadTextBox7"
        Me.RadTextBox7.ReadOnly = True
        Me.RadTextBox7.Size = New System.Drawing.Size(340, 25)
        Me.RadTextBox7.TabIndex = 5
        Me.RadTextBox7.TabStop = False
        '
        'RadLabel6
        '
        Me.RadLabel6.AutoSize = False
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(29, 312)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(120, 25)
        Me.RadLabel6.TabIndex = 27
        Me.RadLabel6.Text = "Lizenzkey:"
        '
        'RadTextBox6
        '
        Me.RadTextBox6.BackColor = System.Drawing.Color.White
        Me.RadTextBox6.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadTextBox6.Location = New System.Drawing.Point(156, 312)
        Me.RadTextBox6.Name = "RadTextBox6"
        Me.RadTextBox6.Size = New System.Drawing.Size(340, 25)
        Me.RadTextBox6.TabIndex = 5
        '
        'FrmRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(518, 426)
        Me.Controls.Add(Me.But_OK)
        Me.Controls.Add(Me.But_Cancel)
        Me.Controls.Add(Me.Lbl_Prompt)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.RadTextBox1)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.RadTextBox2)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.RadTextBox3)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.RadTextBox4)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.RadTextBox5)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.RadTextBox7)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.RadTextBox6)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registrierung / Lizenzierung"
        Me.TopMost = True
        CType(Me.But_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.But_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl_Prompt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents But_OK As Telerik.WinControls.UI.RadButton
    Friend WithEvents But_Cancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents Lbl_Prompt As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox3 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox4 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox5 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox7 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox6 As Telerik.WinControls.UI.RadTextBox
End Class
