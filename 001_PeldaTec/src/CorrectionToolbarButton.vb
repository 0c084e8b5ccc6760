' Adds a custom "create correction invoice" image button to a ReportViewer's toolbar and takes it
' off again. Install and Remove both locate the target strip through FindToolbar, a recursive
' search for the ToolStrip that holds the "toggleSearch" item, and address the custom button by
' its fixed item name. CreateImage draws the icon at runtime, and the button's Disposed event
' frees that bitmap, so Remove's Dispose call also releases the image.
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D

''' <summary>
''' ReportViewer-Anbindung fuer die Korrekturrechnung. Die Aktion wird
''' als normales ToolStripButton neben dem Suchsymbol eingesetzt,
''' ohne die Dock-/Padding-Struktur der Toolbar zu veraendern.
''' </summary>
Public NotInheritable Class CorrectionToolbarButton

    ''' <summary>
    ''' A second call returns the first button unchanged, so the click handler passed then is never
    ''' attached.
    ''' </summary>
    Public Shared Function Install(viewer As Control, click As EventHandler) As ToolStripButton
        Dim tToolbar = FindToolbar(viewer)
        If tToolbar Is Nothing Then
            Throw New InvalidOperationException("Suchschaltflaeche in der ReportViewer-Symbolleiste nicht gefunden.")
        End If

        Dim existing = tToolbar.Items("RenverelCorrectionCreateButton")
        If existing IsNot Nothing Then
            Return DirectCast(existing, ToolStripButton)
        End If

        Dim tSearchButton = tToolbar.Items("toggleSearch")
        Dim tImage = CreateImage()

        Dim tButton = New ToolStripButton() With {
                            .Name = "RenverelCorrectionCreateButton",
                            .Text = "",
                            .DisplayStyle = ToolStripItemDisplayStyle.Image,
                            .Image = tImage,
                            .ImageScaling = ToolStripItemImageScaling.SizeToFit,
                            .AutoToolTip = False,
                            .ToolTipText = "Korrekturrechnung anlegen",
                            .AccessibleName = "Korrekturrechnung anlegen"
                            }
        AddHandler tButton.Click, click
        ' The button owns the bitmap; disposing the button disposes the image.
        AddHandler tButton.Disposed, Sub() tImage.Dispose()

        ' FindToolbar only returns a strip containing "toggleSearch", so IndexOf is at least 0 and
        ' the button lands directly after the search button.
        tToolbar.Items.Insert(tToolbar.Items.IndexOf(tSearchButton) + 1, tButton)

        ' The auto-sized size is read after insertion, then frozen 2 pixels larger each way, e.g.
        ' 23x22 becomes 25x24.
        Dim tSize = tButton.Size
        tButton.AutoSize = False
        tButton.Size = New Size(tSize.Width + 2, tSize.Height + 2)
        Return tButton
    End Function

    ''' <summary>
    ''' Does nothing when the toolbar or the button is absent, so it can be called repeatedly.
    ''' </summary>
    Public Shared Sub Remove(viewer As Control)
        Dim tToolbar = FindToolbar(viewer)
        If tToolbar Is Nothing Then
            Return
        End If

        Dim tButton = tToolbar.Items("RenverelCorrectionCreateButton")
        If tButton Is Nothing Then
            Return
        End If

        tButton.Enabled = False
        tButton.Visible = False
        tToolbar.Items.Remove(tButton)
        tButton.Dispose()
    End Sub

    ''' <summary>
    ''' Depth-first, pre-order search; the first matching strip wins, and Nothing is returned when
    ''' none exists.
    ''' </summary>
    Private Shared Function FindToolbar(control As Control) As ToolStrip
        If TypeOf control Is ToolStrip Then
            Dim tToolStrip = DirectCast(control, ToolStrip)
            If tToolStrip.Items.ContainsKey("toggleSearch") Then
                Return tToolStrip
            End If
        End If

        For Each tChild As Control In control.Controls
            Dim tResult = FindToolbar(tChild)
            If tResult IsNot Nothing Then
                Return tResult
            End If
        Next

        Return Nothing
    End Function

    Private Shared Function CreateImage() As Bitmap
        ' Zeichne ein stabiles 20px Symbol.
        Dim tBitmap = New Bitmap(20, 20)
        Using tGraphics = Graphics.FromImage(tBitmap)
            tGraphics.SmoothingMode = SmoothingMode.AntiAlias
            tGraphics.Clear(Color.Transparent)

            Using fill As New SolidBrush(Color.White)
                Using outline As New Pen(Color.DimGray, 1.2F),
                      arrow As New Pen(Color.Firebrick, 2.2F)
                    tGraphics.FillRectangle(fill, 7, 2, 10, 15)
                    tGraphics.DrawRectangle(outline, 7, 2, 10, 15)
                    tGraphics.DrawLine(outline, 10, 5, 14, 5)
                    tGraphics.DrawLine(outline, 10, 8, 14, 8)
                    ' Red arc from -100 degrees sweeping 260 degrees, with two short lines at
                    ' (3,10) forming an arrowhead over the page.
                    tGraphics.DrawArc(arrow, 3, 9, 11, 8, -100, 260)
                    tGraphics.DrawLine(arrow, 3, 10, 7, 10)
                    tGraphics.DrawLine(arrow, 3, 10, 3, 14)
                End Using
            End Using
        End Using
        Return tBitmap
    End Function
End Class
