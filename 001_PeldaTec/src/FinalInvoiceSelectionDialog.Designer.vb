Imports Telerik.WinControls.UI

Partial NotInheritable Class FinalInvoiceSelectionDialog
Inherits RadForm
Private ReadOnly payments As New RadGridView(), summary As New RadLabel() With {.Dock = DockStyle.Fill, .AutoSize = False}
Private ReadOnly nextButton As New RadButton() With {.Text = "Zuordnung speichern", .Size = New Size(170, 32), .Enabled = False}
Private ReadOnly pdfButton As New RadButton() With {.Text = "XML/PDF-Test speichern", .Size = New Size(190, 32), .Enabled = False}
Private ReadOnly previewButton As New RadButton() With {.Text = "Vorschau öffnen", .Size = New Size(150, 32), .Enabled = False}
End Class
