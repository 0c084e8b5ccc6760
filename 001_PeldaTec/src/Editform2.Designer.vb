<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Editform2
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Editform2))
        Me.But_OK = New Telerik.WinControls.UI.RadButton()
        Me.But_Cancel = New Telerik.WinControls.UI.RadButton()
        CType(Me.But_OK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.But_Cancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'But_OK
        '
        Me.But_OK.BackColor = System.Drawing.Color.Transparent
        Me.But_OK.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_OK.Location = New System.Drawing.Point(442, 436)
        Me.But_OK.Name = "But_OK"
        Me.But_OK.Size = New System.Drawing.Size(100, 36)
        Me.But_OK.TabIndex = 2
        Me.But_OK.Text = "Speichern"
        CType(Me.But_OK.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "Speichern"
        CType(Me.But_OK.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'But_Cancel
        '
        Me.But_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.But_Cancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.But_Cancel.Location = New System.Drawing.Point(327, 436)
        Me.But_Cancel.Name = "But_Cancel"
        Me.But_Cancel.Size = New System.Drawing.Size(100, 36)
        Me.But_Cancel.TabIndex = 3
        Me.But_Cancel.Text = "Abbrechen"
        CType(Me.But_Cancel.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "Abbrechen"
        CType(Me.But_Cancel.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Font = New System.Drawing.Font("Segoe UI", 11.25!)
        '
        'Editform2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(561, 495)
        Me.Controls.Add(Me.But_OK)
        Me.Controls.Add(Me.But_Cancel)
        Me.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Editform2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bearbeiten"
        CType(Me.But_OK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.But_Cancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents But_OK As Telerik.WinControls.UI.RadButton
    Friend WithEvents But_Cancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents EditBindingSource As BindingSource
End Class
