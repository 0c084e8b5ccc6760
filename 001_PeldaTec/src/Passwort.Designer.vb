<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Passwort
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Passwort))
        Me.But_OK = New Telerik.WinControls.UI.RadButton()
        Me.But_Cancel = New Telerik.WinControls.UI.RadButton()
        Me.altes_PW = New Telerik.WinControls.UI.RadTextBox()
        Me.Text56 = New Telerik.WinControls.UI.RadLabel()
        Me.VTextBox1 = New Telerik.WinControls.UI.RadTextBox()
        Me.Label1 = New Telerik.WinControls.UI.RadLabel()
        Me.VTextBox2 = New Telerik.WinControls.UI.RadTextBox()
        Me.Label2 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.But_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.But_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.altes_PW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VTextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'But_OK
        '
        Me.But_OK.BackColor = System.Drawing.Color.Transparent
        Me.But_OK.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_OK.Location = New System.Drawing.Point(334, 187)
        Me.But_OK.Name = "But_OK"
        Me.But_OK.Size = New System.Drawing.Size(101, 36)
        Me.But_OK.TabIndex = 10
        Me.But_OK.Text = "OK"
        CType(Me.But_OK.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "OK"
        CType(Me.But_OK.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'But_Cancel
        '
        Me.But_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.But_Cancel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Cancel.Location = New System.Drawing.Point(225, 187)
        Me.But_Cancel.Name = "But_Cancel"
        Me.But_Cancel.Size = New System.Drawing.Size(101, 36)
        Me.But_Cancel.TabIndex = 11
        Me.But_Cancel.Text = "Abbruch"
        CType(Me.But_Cancel.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "Abbruch"
        CType(Me.But_Cancel.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'altes_PW
        '
        Me.altes_PW.AutoSize = False
        Me.altes_PW.BackColor = System.Drawing.Color.White
        Me.altes_PW.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.altes_PW.Location = New System.Drawing.Point(187, 25)
        Me.altes_PW.MaxLength = 20
        Me.altes_PW.Name = "altes_PW"
        Me.altes_PW.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.altes_PW.Size = New System.Drawing.Size(250, 36)
        Me.altes_PW.TabIndex = 15
        '
        'Text56
        '
        Me.Text56.AutoSize = False
        Me.Text56.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Text56.ForeColor = System.Drawing.Color.Black
        Me.Text56.Location = New System.Drawing.Point(21, 33)
        Me.Text56.Name = "Text56"
        Me.Text56.Size = New System.Drawing.Size(160, 24)
        Me.Text56.TabIndex = 16
        Me.Text56.Text = "bisheriges Kennwort"
        '
        'VTextBox1
        '
        Me.VTextBox1.AutoSize = False
        Me.VTextBox1.BackColor = System.Drawing.Color.White
        Me.VTextBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VTextBox1.Location = New System.Drawing.Point(187, 78)
        Me.VTextBox1.MaxLength = 20
        Me.VTextBox1.Name = "VTextBox1"
        Me.VTextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.VTextBox1.Size = New System.Drawing.Size(250, 36)
        Me.VTextBox1.TabIndex = 17
        '
        'Label1
        '
        Me.Label1.AutoSize = False
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(51, 84)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 26)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "neues Kennwort"
        '
        'VTextBox2
        '
        Me.VTextBox2.AutoSize = False
        Me.VTextBox2.BackColor = System.Drawing.Color.White
        Me.VTextBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VTextBox2.Location = New System.Drawing.Point(187, 131)
        Me.VTextBox2.MaxLength = 20
        Me.VTextBox2.Name = "VTextBox2"
        Me.VTextBox2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.VTextBox2.Size = New System.Drawing.Size(250, 36)
        Me.VTextBox2.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.AutoSize = False
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(42, 119)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(131, 54)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "neues Kennwort wiederholen "
        Me.Label2.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        '
        'Passwort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(486, 250)
        Me.Controls.Add(Me.VTextBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.VTextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.altes_PW)
        Me.Controls.Add(Me.Text56)
        Me.Controls.Add(Me.But_OK)
        Me.Controls.Add(Me.But_Cancel)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Passwort"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Kennwortänderung"
        CType(Me.But_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.But_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.altes_PW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VTextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents But_OK As Telerik.WinControls.UI.RadButton
    Friend WithEvents But_Cancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents altes_PW As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Text56 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VTextBox1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VTextBox2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label2 As Telerik.WinControls.UI.RadLabel
End Class
