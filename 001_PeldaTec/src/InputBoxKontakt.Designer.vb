<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputBoxKontakt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InputBoxKontakt))
        Me.But_OK = New Telerik.WinControls.UI.RadButton()
        Me.But_Cancel = New Telerik.WinControls.UI.RadButton()
        Me.VTextBox1 = New Telerik.WinControls.UI.RadTextBox()
        Me.Lbl_Prompt = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadTextBox1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.But_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.But_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lbl_Prompt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'But_OK
        '
        Me.But_OK.BackColor = System.Drawing.Color.Transparent
        Me.But_OK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_OK.Location = New System.Drawing.Point(376, 229)
        Me.But_OK.Name = "But_OK"
        Me.But_OK.Size = New System.Drawing.Size(100, 36)
        Me.But_OK.TabIndex = 6
        Me.But_OK.Text = "OK"
        CType(Me.But_OK.GetChildAt(0), Telerik.WinControls.RadItem).Text = "OK"
        CType(Me.But_OK.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'But_Cancel
        '
        Me.But_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.But_Cancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Cancel.Location = New System.Drawing.Point(270, 229)
        Me.But_Cancel.Name = "But_Cancel"
        Me.But_Cancel.Size = New System.Drawing.Size(100, 36)
        Me.But_Cancel.TabIndex = 5
        Me.But_Cancel.Text = "Abbruch"
        CType(Me.But_Cancel.GetChildAt(0), Telerik.WinControls.RadItem).Text = "Abbruch"
        CType(Me.But_Cancel.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'VTextBox1
        '
        Me.VTextBox1.BackColor = System.Drawing.Color.White
        Me.VTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VTextBox1.Location = New System.Drawing.Point(33, 103)
        Me.VTextBox1.Name = "VTextBox1"
        Me.VTextBox1.Size = New System.Drawing.Size(150, 25)
        Me.VTextBox1.TabIndex = 3
        '
        'Lbl_Prompt
        '
        Me.Lbl_Prompt.AutoSize = False
        Me.Lbl_Prompt.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_Prompt.Location = New System.Drawing.Point(29, 30)
        Me.Lbl_Prompt.Name = "Lbl_Prompt"
        Me.Lbl_Prompt.Size = New System.Drawing.Size(447, 59)
        Me.Lbl_Prompt.TabIndex = 4
        Me.Lbl_Prompt.Text = "Bitte eingeben:"
        '
        'RadDropDownList1
        '
        Me.RadDropDownList1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.RadDropDownList1.AutoSize = False
        Me.RadDropDownList1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDropDownList1.Location = New System.Drawing.Point(198, 102)
        Me.RadDropDownList1.Name = "RadDropDownList1"
        Me.RadDropDownList1.Size = New System.Drawing.Size(278, 27)
        Me.RadDropDownList1.TabIndex = 7
        Me.RadDropDownList1.Text = "--- Auswahl ---"
        CType(Me.RadDropDownList1.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'RadTextBox1
        '
        Me.RadTextBox1.BackColor = System.Drawing.Color.White
        Me.RadTextBox1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadTextBox1.Location = New System.Drawing.Point(33, 173)
        Me.RadTextBox1.Name = "RadTextBox1"
        Me.RadTextBox1.Size = New System.Drawing.Size(443, 25)
        Me.RadTextBox1.TabIndex = 8
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(29, 145)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(174, 25)
        Me.RadLabel1.TabIndex = 9
        Me.RadLabel1.Text = "Projektname:"
        '
        'InputBoxKontakt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(498, 284)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.RadTextBox1)
        Me.Controls.Add(Me.RadDropDownList1)
        Me.Controls.Add(Me.But_OK)
        Me.Controls.Add(Me.But_Cancel)
        Me.Controls.Add(Me.VTextBox1)
        Me.Controls.Add(Me.Lbl_Prompt)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InputBoxKontakt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Kontaktauswahl"
        CType(Me.But_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.But_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lbl_Prompt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents But_OK As Telerik.WinControls.UI.RadButton
    Friend WithEvents But_Cancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents VTextBox1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Lbl_Prompt As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadDropDownList1 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadTextBox1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
End Class
