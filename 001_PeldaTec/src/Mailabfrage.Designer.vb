<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Mailabfrage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Mailabfrage))
        Me.Label1 = New Telerik.WinControls.UI.RadLabel()
        Me.VTextBox1 = New Telerik.WinControls.UI.RadTextBox()
        Me.OK_Button = New Telerik.WinControls.UI.RadButton()
        Me.Cancel_Button = New Telerik.WinControls.UI.RadButton()
        Me.Lbl_Prompt = New Telerik.WinControls.UI.RadLabel()
        Me.VTextBox2 = New Telerik.WinControls.UI.RadTextBox()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OK_Button, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cancel_Button, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl_Prompt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VTextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 24)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Nachricht/Text:"
        '
        'VTextBox1
        '
        Me.VTextBox1.BackColor = System.Drawing.Color.White
        Me.VTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VTextBox1.Location = New System.Drawing.Point(15, 101)
        Me.VTextBox1.MaxLength = 1024
        Me.VTextBox1.Multiline = True
        Me.VTextBox1.Name = "VTextBox1"
        Me.VTextBox1.RootElement.StretchVertically = True
        Me.VTextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.VTextBox1.Size = New System.Drawing.Size(575, 411)
        Me.VTextBox1.TabIndex = 27
        '
        'OK_Button
        '
        Me.OK_Button.BackColor = System.Drawing.Color.Transparent
        Me.OK_Button.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK_Button.Location = New System.Drawing.Point(485, 518)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(105, 36)
        Me.OK_Button.TabIndex = 29
        Me.OK_Button.Text = "Senden"
        CType(Me.OK_Button.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "Senden"
        CType(Me.OK_Button.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'Cancel_Button
        '
        Me.Cancel_Button.BackColor = System.Drawing.Color.Transparent
        Me.Cancel_Button.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.Location = New System.Drawing.Point(374, 518)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(105, 36)
        Me.Cancel_Button.TabIndex = 28
        Me.Cancel_Button.Text = "Abbruch"
        CType(Me.Cancel_Button.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "Abbruch"
        CType(Me.Cancel_Button.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'Lbl_Prompt
        '
        Me.Lbl_Prompt.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Prompt.Location = New System.Drawing.Point(12, 9)
        Me.Lbl_Prompt.Name = "Lbl_Prompt"
        Me.Lbl_Prompt.Size = New System.Drawing.Size(92, 24)
        Me.Lbl_Prompt.TabIndex = 30
        Me.Lbl_Prompt.Text = "Mailadresse:"
        '
        'VTextBox2
        '
        Me.VTextBox2.BackColor = System.Drawing.Color.White
        Me.VTextBox2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VTextBox2.Location = New System.Drawing.Point(15, 33)
        Me.VTextBox2.MaxLength = 100
        Me.VTextBox2.Name = "VTextBox2"
        Me.VTextBox2.Size = New System.Drawing.Size(567, 25)
        Me.VTextBox2.TabIndex = 32
        '
        'Mailabfrage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(598, 570)
        Me.Controls.Add(Me.VTextBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.VTextBox1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.Lbl_Prompt)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Mailabfrage"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mailabfrage"
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OK_Button, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cancel_Button, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl_Prompt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VTextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VTextBox1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents OK_Button As Telerik.WinControls.UI.RadButton
    Friend WithEvents Cancel_Button As Telerik.WinControls.UI.RadButton
    Friend WithEvents Lbl_Prompt As Telerik.WinControls.UI.RadLabel
    Friend WithEvents VTextBox2 As Telerik.WinControls.UI.RadTextBox
End Class
