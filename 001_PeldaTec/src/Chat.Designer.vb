<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Chat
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
        Me.RadChat1 = New Telerik.WinControls.UI.RadChat()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabelKI = New Telerik.WinControls.UI.RadLabel()
        Me.ddlTextStyle = New Telerik.WinControls.UI.RadDropDownList()
        CType(Me.RadChat1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabelKI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlTextStyle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadChat1
        '
        Me.RadChat1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RadChat1.Location = New System.Drawing.Point(21, 99)
        Me.RadChat1.Name = "RadChat1"
        Me.RadChat1.Size = New System.Drawing.Size(1148, 515)
        Me.RadChat1.TabIndex = 1
        Me.RadChat1.Text = "RadChat1"
        Me.RadChat1.TimeSeparatorInterval = System.TimeSpan.Parse("1.00:00:00")
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(21, 59)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(798, 24)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "Wählen Sie einen Textstil aus, geben Sie unten Ihren Text ein und klicken Sie dan" &
    "n auf den Sendenpfeil unten rechts:"
        '
        'RadLabelKI
        '
        Me.RadLabelKI.AutoSize = False
        Me.RadLabelKI.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabelKI.Location = New System.Drawing.Point(21, 12)
        Me.RadLabelKI.Name = "RadLabelKI"
        Me.RadLabelKI.Size = New System.Drawing.Size(1148, 25)
        Me.RadLabelKI.TabIndex = 0
        Me.RadLabelKI.Text = "KI-Assistent"
        Me.RadLabelKI.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ddlTextStyle
        '
        Me.ddlTextStyle.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddlTextStyle.Location = New System.Drawing.Point(825, 58)
        Me.ddlTextStyle.Name = "ddlTextStyle"
        Me.ddlTextStyle.Size = New System.Drawing.Size(195, 25)
        Me.ddlTextStyle.TabIndex = 0
        Me.ddlTextStyle.Text = "Textstil auswählen"
        '
        'Chat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1183, 644)
        Me.Controls.Add(Me.ddlTextStyle)
        Me.Controls.Add(Me.RadLabelKI)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.RadChat1)
        Me.Name = "Chat"
        Me.Text = "KI-Assistent"
        CType(Me.RadChat1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabelKI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlTextStyle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadChat1 As Telerik.WinControls.UI.RadChat
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabelKI As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ddlTextStyle As Telerik.WinControls.UI.RadDropDownList
End Class
