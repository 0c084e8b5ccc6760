' Stand-in for Telerik UI for WinForms (not served by any registry): printing support.
' RadPrintDocument is a WinForms PrintDocument that asks its IPrintable for the pages;
' RadPrintPreviewDialog shows the pages it draws into bitmaps, under a command bar.
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    ''' <summary>Something that can print itself page by page through a RadPrintDocument.</summary>
    Public Interface IPrintable
        ''' <summary>Prepares printing and returns the number of pages.</summary>
        Function BeginPrint(sender As RadPrintDocument, args As PrintEventArgs) As Integer
        ''' <summary>Ends printing; returns whether it went well.</summary>
        Function EndPrint(sender As RadPrintDocument, args As PrintEventArgs) As Boolean
        ''' <summary>Draws page pageNumber (from 1); returns whether more pages follow.</summary>
        Function PrintPage(pageNumber As Integer, sender As RadPrintDocument, args As PrintPageEventArgs) As Boolean
        ''' <summary>A dialog with the object's print settings, or Nothing.</summary>
        Function GetSettingsDialog(document As RadPrintDocument) As Form
    End Interface

    ''' <summary>A PrintDocument whose pages come from its AssociatedObject.</summary>
    Public Class RadPrintDocument
        Inherits PrintDocument

        ''' <summary>
        ''' Prints through WinForms' PrintDocument by handing each page to the associated
        ''' IPrintable. OnBeginPrint restarts at page 1 and records the page count the object
        ''' reports. OnPrintPage draws the header and footer, lets the object draw the current page,
        ''' then advances the counter. OnEndPrint tells the object that printing is over.
        ''' RenderPreviewPages runs the same sequence against bitmaps, using A4 with one-inch
        ''' margins when no valid printer exists, so RadPrintPreviewDialog can show pages without
        ''' printing. The dialog renders when first shown and again after its settings dialog
        ''' closes, and it hands real printing to a standard PrintDialog.
        ''' </summary>
        Private _page As Integer

        Public Property AssociatedObject As IPrintable
        Public Property HeaderFont As Font
        Public Property FooterFont As Font
        Public Property LeftHeader As String = ""
        Public Property MiddleHeader As String = ""
        Public Property RightHeader As String = ""
        Public Property LeftFooter As String = ""
        Public Property MiddleFooter As String = ""
        Public Property RightFooter As String = ""
        Public Property Landscape As Boolean
        Public Property Watermark As String = ""

        ''' <summary>The number of pages the associated object reported at the start of printing.</summary>
        Public ReadOnly Property PageCount As Integer

        ''' <summary>The page being printed, from 1.</summary>
        Public ReadOnly Property PrintedPage As Integer
            Get
                Return _page
            End Get
        End Property

        Protected Overrides Sub OnBeginPrint(e As PrintEventArgs)
            MyBase.OnBeginPrint(e)
            Try
                DefaultPageSettings.Landscape = Landscape
            Catch ex As InvalidPrinterException
                ' Without a printer there are no page settings to turn.
            End Try
            _page = 1
            _PageCount = If(AssociatedObject Is Nothing, 0, AssociatedObject.BeginPrint(Me, e))
        End Sub

        Protected Overrides Sub OnPrintPage(e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            If AssociatedObject Is Nothing Then
                e.HasMorePages = False
                Return
            End If
            DrawHeaderFooter(e)
            e.HasMorePages = AssociatedObject.PrintPage(_page, Me, e)
            _page += 1
        End Sub

        Protected Overrides Sub OnEndPrint(e As PrintEventArgs)
            If AssociatedObject IsNot Nothing Then AssociatedObject.EndPrint(Me, e)
            MyBase.OnEndPrint(e)
        End Sub

        ''' <summary>Draws every page into a bitmap (1/100 inch per pixel), as a preview does; it needs no
        ''' printer. Without a usable printer the pages are A4 with one-inch margins.</summary>
        Friend Function RenderPreviewPages() As List(Of Bitmap)
            Dim pages As New List(Of Bitmap)
            Dim pageBounds As New Rectangle(0, 0, 827, 1169)
            Dim margins As New Rectangle(100, 100, 627, 969)
            Dim settings As New PageSettings()
            Try
                If PrinterSettings.IsValid Then
                    settings = DirectCast(DefaultPageSettings.Clone(), PageSettings)
                    pageBounds = New Rectangle(Point.Empty, settings.Bounds.Size)
                    margins = New Rectangle(settings.Margins.Left, settings.Margins.Top, pageBounds.Width - settings.Margins.Left - settings.Margins.Right, pageBounds.Height - settings.Margins.Top - settings.Margins.Bottom)
                End If
            Catch ex As InvalidPrinterException
                ' No printer: the A4 page above stands.
            End Try
            If Landscape AndAlso pageBounds.Height > pageBounds.Width Then
                pageBounds = New Rectangle(0, 0, pageBounds.Height, pageBounds.Width)
                margins = New Rectangle(margins.Top, margins.Left, pageBounds.Width - 2 * margins.Top, pageBounds.Height - 2 * margins.Left)
            End If
            Dim start As New PrintEventArgs()
            OnBeginPrint(start)
            If start.Cancel Then Return pages
            Dim more As Boolean
            Do
                Dim bmp As New Bitmap(Math.Max(1, pageBounds.Width), Math.Max(1, pageBounds.Height))
                bmp.SetResolution(100, 100)
                Using g = Graphics.FromImage(bmp)
                    g.Clear(Color.White)
                    Dim e As New PrintPageEventArgs(g, margins, pageBounds, settings)
                    OnPrintPage(e)
                    more = e.HasMorePages AndAlso Not e.Cancel
                End Using
                pages.Add(bmp)
            Loop While more AndAlso pages.Count < 2000
            OnEndPrint(start)
            Return pages
        End Function

        Private Sub DrawHeaderFooter(e As PrintPageEventArgs)
            Dim m = e.MarginBounds
            Dim hf = If(HeaderFont, SystemFonts.DefaultFont)
            Dim ff = If(FooterFont, SystemFonts.DefaultFont)
            Dim top = m.Top - hf.GetHeight(e.Graphics) - 4
            Dim bottom = m.Bottom + 4
            DrawAligned(e.Graphics, LeftHeader, hf, m, top, StringAlignment.Near)
            DrawAligned(e.Graphics, MiddleHeader, hf, m, top, StringAlignment.Center)
            DrawAligned(e.Graphics, RightHeader, hf, m, top, StringAlignment.Far)
            DrawAligned(e.Graphics, LeftFooter, ff, m, bottom, StringAlignment.Near)
            DrawAligned(e.Graphics, MiddleFooter, ff, m, bottom, StringAlignment.Center)
            DrawAligned(e.Graphics, RightFooter, ff, m, bottom, StringAlignment.Far)
        End Sub

        Private Sub DrawAligned(g As Graphics, text As String, font As Font, m As Rectangle, y As Single, align As StringAlignment)
            If String.IsNullOrEmpty(text) Then Return
            Dim shown = text.Replace("[Page #]", _page.ToString()).Replace("[Total Pages]", PageCount.ToString()).Replace("[Date Printed]", Date.Now.ToShortDateString())
            Using sf As New StringFormat() With {.Alignment = align}
                g.DrawString(shown, font, Brushes.Black, New RectangleF(m.Left, y, m.Width, font.GetHeight(g) + 2), sf)
            End Using
        End Sub
    End Class

    ''' <summary>Shows one page bitmap of a preview, scaled by the zoom, on a grey background.</summary>
    Friend Class PreviewPagePanel
        Inherits Panel

        Private _pages As New List(Of Bitmap)
        Private _page As Integer
        Private _zoom As Double = 1.0
        Private _fit As Boolean = True

        Public Sub New()
            AutoScroll = True
            BackColor = Color.DimGray
            DoubleBuffered = True
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property Pages As List(Of Bitmap)
            Get
                Return _pages
            End Get
            Set(value As List(Of Bitmap))
                For Each b In _pages
                    b.Dispose()
                Next
                _pages = If(value, New List(Of Bitmap))
                _page = 0
                Relayout()
            End Set
        End Property

        Public Property Page As Integer
            Get
                Return _page
            End Get
            Set(value As Integer)
                _page = Math.Max(0, Math.Min(_pages.Count - 1, value))
                Relayout()
            End Set
        End Property

        ''' <summary>The scale; zooming ends fitting the page to the window.</summary>
        Public Property Zoom As Double
            Get
                Return EffectiveZoom()
            End Get
            Set(value As Double)
                _fit = False
                _zoom = Math.Max(0.1, Math.Min(5.0, value))
                Relayout()
            End Set
        End Property

        Private Function EffectiveZoom() As Double
            If _pages.Count = 0 Then Return _zoom
            If Not _fit Then Return _zoom
            Dim b = _pages(_page)
            Return Math.Max(0.1, Math.Min((ClientSize.Width - 40) / b.Width, (ClientSize.Height - 40) / b.Height))
        End Function

        Private Sub Relayout()
            If _pages.Count = 0 Then
                AutoScrollMinSize = Size.Empty
            Else
                Dim z = EffectiveZoom()
                Dim b = _pages(_page)
                AutoScrollMinSize = If(_fit, Size.Empty, New Size(CInt(b.Width * z) + 40, CInt(b.Height * z) + 40))
            End If
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If _pages.Count = 0 Then Return
            Dim b = _pages(_page)
            Dim z = EffectiveZoom()
            Dim w = CInt(b.Width * z), h = CInt(b.Height * z)
            Dim x = Math.Max(20, (ClientSize.Width - w) \ 2) + AutoScrollPosition.X
            Dim y = 20 + AutoScrollPosition.Y
            e.Graphics.FillRectangle(Brushes.Black, x + 3, y + 3, w, h)
            e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            e.Graphics.DrawImage(b, New Rectangle(x, y, w, h))
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                For Each b In _pages
                    b.Dispose()
                Next
                _pages.Clear()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>Print preview of a RadPrintDocument with print, zoom and page buttons. The pages are
    ''' drawn into bitmaps by the document itself, so the preview needs no printer.</summary>
    Public Class RadPrintPreviewDialog
        Inherits RadForm

        Private ReadOnly _preview As New PreviewPagePanel()
        Private ReadOnly _bar As New RadCommandBar()
        Private ReadOnly _menu As New RadMenu()
        Private ReadOnly _pageBox As New CommandBarTextBox()
        Private ReadOnly _pagesLabel As New CommandBarLabel()
        Private _document As RadPrintDocument

        Public Sub New()
            Dim p = Global.Telerik.WinControls.Localization.LocalizationProvider(Of PrintDialogsLocalizationProvider).CurrentProvider
            Text = p.GetLocalizedString(PrintDialogsStringId.PreviewDialogTitle)
            Size = New Size(900, 700)
            StartPosition = FormStartPosition.CenterParent
            ShowInTaskbar = False

            Dim printButton As New CommandBarButton() With {.Name = "buttonPrint", .Text = p.GetLocalizedString(PrintDialogsStringId.PreviewDialogPrint), .DrawText = True}
            Dim settingsButton As New CommandBarButton() With {.Name = "buttonSettings", .Text = p.GetLocalizedString(PrintDialogsStringId.PreviewDialogPrintSettings), .DrawText = True}
            Dim prevButton As New CommandBarButton() With {.Name = "buttonPrevPage", .Text = "<", .ToolTipText = p.GetLocalizedString(PrintDialogsStringId.PreviewDialogPreviousPage), .DrawText = True}
            Dim nextButton As New CommandBarButton() With {.Name = "buttonNextPage", .Text = ">", .ToolTipText = p.GetLocalizedString(PrintDialogsStringId.PreviewDialogNextPage), .DrawText = True}
            Dim zoomIn As New CommandBarButton() With {.Name = "buttonZoomIn", .Text = "+", .ToolTipText = p.GetLocalizedString(PrintDialogsStringId.PreviewDialogZoomIn), .DrawText = True}
            Dim zoomOut As New CommandBarButton() With {.Name = "buttonZoomOut", .Text = "-", .ToolTipText = p.GetLocalizedString(PrintDialogsStringId.PreviewDialogZoomOut), .DrawText = True}
            Dim closeButton As New CommandBarButton() With {.Name = "buttonClose", .Text = p.GetLocalizedString(PrintDialogsStringId.PreviewDialogClose), .DrawText = True}
            _pageBox.Name = "textBoxCurrentPage"
            _pageBox.Text = "1"
            _pagesLabel.Name = "labelTotalPages"

            Dim tools As New CommandBarStripElement() With {.Name = "stripTools", .DisplayName = p.GetLocalizedString(PrintDialogsStringId.PreviewDialogStripTools)}
            tools.Items.AddRange(printButton, settingsButton, New CommandBarSeparator(), closeButton)
            Dim navigation As New CommandBarStripElement() With {.Name = "stripNavigation", .DisplayName = p.GetLocalizedString(PrintDialogsStringId.PreviewDialogStripNavigation)}
            navigation.Items.AddRange(prevButton, _pageBox, _pagesLabel, nextButton, New CommandBarSeparator(), zoomOut, zoomIn)
            Dim row As New CommandBarRowElement()
            row.Strips.AddRange(tools, navigation)
            _bar.Rows.Add(row)

            AddHandler printButton.Click, Sub(s, e) PrintDocument()
            AddHandler settingsButton.Click, Sub(s, e) ShowSettings()
            AddHandler closeButton.Click, Sub(s, e) Close()
            AddHandler prevButton.Click, Sub(s, e) ShowPage(_preview.Page - 1)
            AddHandler nextButton.Click, Sub(s, e) ShowPage(_preview.Page + 1)
            AddHandler zoomIn.Click, Sub(s, e) _preview.Zoom = _preview.Zoom * 1.25
            AddHandler zoomOut.Click, Sub(s, e) _preview.Zoom = _preview.Zoom * 0.8
            AddHandler _pageBox.KeyDown,
                Sub(s, e)
                    Dim n As Integer
                    If e.KeyCode = Keys.Enter AndAlso Integer.TryParse(_pageBox.Text, n) Then ShowPage(n - 1)
                End Sub

            _preview.Dock = DockStyle.Fill
            ' The menu is created empty and hidden, so ToolMenu returns a menu with no items;
            ' Telerik's preview dialog shows a menu of its own above the command bar.
            _menu.Visible = False
            _bar.Dock = DockStyle.Top
            Controls.Add(_preview)
            Controls.Add(_bar)
            Controls.Add(_menu)
        End Sub

        Public Sub New(document As RadPrintDocument)
            Me.New()
            Me.Document = document
        End Sub

        Public Property Document As RadPrintDocument
            Get
                Return _document
            End Get
            Set(value As RadPrintDocument)
                _document = value
            End Set
        End Property

        Public ReadOnly Property ToolCommandBar As RadCommandBar
            Get
                Return _bar
            End Get
        End Property

        Public ReadOnly Property ToolMenu As RadMenu
            Get
                Return _menu
            End Get
        End Property

        Protected Overrides Sub OnShown(e As EventArgs)
            MyBase.OnShown(e)
            Dim area = Screen.FromControl(Me).WorkingArea
            Location = New Point(Math.Max(area.Left, Math.Min(Left, area.Right - Width)), Math.Max(area.Top, Math.Min(Top, area.Bottom - Height)))
            RenderPages()
        End Sub

        ''' <summary>Lets the document draw its pages again and shows the first one.</summary>
        Private Sub RenderPages()
            If _document Is Nothing Then Return
            Cursor = Cursors.WaitCursor
            Try
                _preview.Pages = _document.RenderPreviewPages()
            Finally
                Cursor = Cursors.Default
            End Try
            Dim p = Global.Telerik.WinControls.Localization.LocalizationProvider(Of PrintDialogsLocalizationProvider).CurrentProvider
            _pagesLabel.Text = String.Format(p.GetLocalizedString(PrintDialogsStringId.PreviewDialogPageOf), Math.Max(1, _preview.Pages.Count))
            ShowPage(0)
        End Sub

        Private Sub ShowPage(index As Integer)
            _preview.Page = index
            _pageBox.Text = (_preview.Page + 1).ToString()
        End Sub

        Private Sub PrintDocument()
            If _document Is Nothing OrElse PrinterMissing() Then Return
            Using dlg As New PrintDialog() With {.Document = _document, .UseEXDialog = True}
                If dlg.ShowDialog(Me) = DialogResult.OK Then _document.Print()
            End Using
        End Sub

        Private Sub ShowSettings()
            If _document Is Nothing Then Return
            Dim f = If(_document.AssociatedObject Is Nothing, Nothing, _document.AssociatedObject.GetSettingsDialog(_document))
            If f IsNot Nothing Then
                f.ShowDialog(Me)
            ElseIf Not PrinterMissing() Then
                Using dlg As New PageSetupDialog() With {.Document = _document}
                    dlg.ShowDialog(Me)
                End Using
            End If
            RenderPages()
        End Sub

        ''' <summary>Without a usable printer there is nothing to print on or to set up; the preview says so
        ''' in a message box (the pages stay shown).</summary>
        Private Function PrinterMissing() As Boolean
            If _document.PrinterSettings.IsValid Then Return False
            RadMessageBox.Show(Me, New InvalidPrinterException(_document.PrinterSettings).Message, Text, MessageBoxButtons.OK, RadMessageIcon.Exclamation)
            Return True
        End Function
    End Class

End Namespace
