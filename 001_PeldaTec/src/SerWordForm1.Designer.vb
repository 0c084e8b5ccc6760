<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SerWordForm1
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.RichTextEditorRibbonBar1 = New Telerik.WinControls.UI.RichTextEditorRibbonBar()
        Me.RibbonTab2 = New Telerik.WinControls.UI.RibbonTab()
        Me.RadRibbonBarGroup1 = New Telerik.WinControls.UI.RadRibbonBarGroup()
        Me.RibbonTab3 = New Telerik.WinControls.UI.RibbonTab()
        Me.RibbonTab1 = New Telerik.WinControls.UI.RibbonTab()
        Me.RadRichTextEditor1 = New Telerik.WinControls.UI.RadRichTextEditor()
        Me.RadRibbonFormBehavior1 = New Telerik.WinControls.UI.RadRibbonFormBehavior()
        CType(Me.RichTextEditorRibbonBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RichTextEditorRibbonBar1
        '
        Me.RichTextEditorRibbonBar1.AssociatedRichTextEditor = Me.RadRichTextEditor1
        Me.RichTextEditorRibbonBar1.CommandTabs.AddRange(New Telerik.WinControls.RadItem() {Me.RibbonTab2, Me.RibbonTab3, Me.RibbonTab1})
        Me.RichTextEditorRibbonBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RichTextEditorRibbonBar1.EnableKeyMap = False
        Me.RichTextEditorRibbonBar1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextEditorRibbonBar1.Location = New System.Drawing.Point(0, 0)
        Me.RichTextEditorRibbonBar1.Name = "RichTextEditorRibbonBar1"
        Me.RichTextEditorRibbonBar1.Size = New System.Drawing.Size(1200, 60)
        Me.RichTextEditorRibbonBar1.TabIndex = 0
        Me.RichTextEditorRibbonBar1.Text = "Serienbriefe"
        '
        'RibbonTab2
        '
        Me.RibbonTab2.IsSelected = True
        Me.RibbonTab2.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadRibbonBarGroup1})
        Me.RibbonTab2.Name = "RibbonTab2"
        Me.RibbonTab2.Text = "Speichern"
        Me.RibbonTab2.UseCompatibleTextRendering = False
        '
        'RadRibbonBarGroup1
        '
        Me.RadRibbonBarGroup1.Name = "RadRibbonBarGroup1"
        Me.RadRibbonBarGroup1.Text = "Dokument"
        Me.RadRibbonBarGroup1.UseCompatibleTextRendering = False
        '
        'RibbonTab3
        '
        Me.RibbonTab3.Name = "RibbonTab3"
        Me.RibbonTab3.Text = "Druckvorschau"
        Me.RibbonTab3.UseCompatibleTextRendering = False
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Name = "RibbonTab1"
        Me.RibbonTab1.Text = "Hilfe"
        Me.RibbonTab1.UseCompatibleTextRendering = False
        '
        'RadRichTextEditor1
        '
        Me.RadRichTextEditor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadRichTextEditor1.Location = New System.Drawing.Point(0, 60)
        Me.RadRichTextEditor1.Name = "RadRichTextEditor1"
        Me.RadRichTextEditor1.Size = New System.Drawing.Size(1200, 840)
        Me.RadRichTextEditor1.TabIndex = 1
        '
        'RadRibbonFormBehavior1
        '
        Me.RadRibbonFormBehavior1.Form = Me
        '
        'SerWordForm1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 900)
        Me.Controls.Add(Me.RadRichTextEditor1)
        Me.Controls.Add(Me.RichTextEditorRibbonBar1)
        Me.FormBehavior = Me.RadRibbonFormBehavior1
        Me.Name = "SerWordForm1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Serienbriefe"
        CType(Me.RichTextEditorRibbonBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadRichTextEditor1 As Telerik.WinControls.UI.RadRichTextEditor
    Friend WithEvents RichTextEditorRibbonBar1 As Telerik.WinControls.UI.RichTextEditorRibbonBar
    Friend WithEvents RadRibbonFormBehavior1 As Telerik.WinControls.UI.RadRibbonFormBehavior
    Friend WithEvents RibbonTab1 As Telerik.WinControls.UI.RibbonTab
    Friend WithEvents RibbonTab2 As Telerik.WinControls.UI.RibbonTab
    Friend WithEvents RadRibbonBarGroup1 As Telerik.WinControls.UI.RadRibbonBarGroup
    Friend WithEvents RibbonTab3 As Telerik.WinControls.UI.RibbonTab
End Class
