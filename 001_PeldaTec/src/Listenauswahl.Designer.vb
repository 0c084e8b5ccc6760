<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Listenauswahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Listenauswahl))
        Me.But_OK = New Telerik.WinControls.UI.RadButton()
        Me.RadListControl1 = New Telerik.WinControls.UI.RadListControl()
        Me.Lbl_Prompt = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.But_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadListControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl_Prompt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'But_OK
        '
        Me.But_OK.BackColor = System.Drawing.Color.Transparent
        Me.But_OK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_OK.Location = New System.Drawing.Point(439, 362)
        Me.But_OK.Name = "But_OK"
        Me.But_OK.Size = New System.Drawing.Size(100, 36)
        Me.But_OK.TabIndex = 2
        Me.But_OK.Text = "OK"
        CType(Me.But_OK.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "OK"
        CType(Me.But_OK.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'RadListControl1
        '
        Me.RadListControl1.EnableAlternatingItemColor = True
        Me.RadListControl1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadListControl1.ItemHeight = 22
        Me.RadListControl1.Location = New System.Drawing.Point(12, 96)
        Me.RadListControl1.Name = "RadListControl1"
        Me.RadListControl1.Size = New System.Drawing.Size(527, 260)
        Me.RadListControl1.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
        Me.RadListControl1.TabIndex = 1
        '
        'Lbl_Prompt
        '
        Me.Lbl_Prompt.AutoSize = False
        Me.Lbl_Prompt.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Prompt.Location = New System.Drawing.Point(12, 12)
        Me.Lbl_Prompt.Name = "Lbl_Prompt"
        Me.Lbl_Prompt.Size = New System.Drawing.Size(527, 44)
        Me.Lbl_Prompt.TabIndex = 9
        Me.Lbl_Prompt.Text = "Bitte geben Sie einen Suchbegriff ein und wählen dann ein Element aus und klicken" &
    " Sie auf OK."
        '
        'RadTextBox1
        '
        Me.RadTextBox1.Location = New System.Drawing.Point(125, 65)
        Me.RadTextBox1.Name = "RadTextBox1"
        Me.RadTextBox1.Size = New System.Drawing.Size(414, 20)
        Me.RadTextBox1.TabIndex = 0
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(13, 62)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(90, 30)
        Me.RadLabel1.TabIndex = 11
        Me.RadLabel1.Text = "Suchbegriff:"
        '
        'Listenauswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(551, 410)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.RadTextBox1)
        Me.Controls.Add(Me.Lbl_Prompt)
        Me.Controls.Add(Me.RadListControl1)
        Me.Controls.Add(Me.But_OK)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Listenauswahl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Auswahl"
        CType(Me.But_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadListControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl_Prompt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents But_OK As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadListControl1 As Telerik.WinControls.UI.RadListControl
    Friend WithEvents Lbl_Prompt As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
End Class
