' Stands in for Telerik Reporting's WinForms report viewer: a preview of the rendered pages with export and print.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.Windows.Forms
Imports Telerik.Reporting.Processing

Namespace Telerik.ReportViewer.Common

    ''' <summary>Raised before the viewer prints; Cancel stops the printing.</summary>
    Public Class PrintBeginEventArgs
        Inherits CancelEventArgs
    End Class

    ''' <summary>Raised before the viewer exports; Format names the format ("PDF"), Cancel stops the export.</summary>
    Public Class ExportBeginEventArgs
        Inherits CancelEventArgs

        Private ReadOnly _format As String

        Public Sub New(format As String)
            _format = format
        End Sub

        Public ReadOnly Property Format As String
            Get
                Return _format
            End Get
        End Property
    End Class

End Namespace

Namespace Telerik.ReportViewer.Common.Accessibility

    ''' <summary>A keyboard shortcut of the viewer.</summary>
    Public Class ShortcutKeys
        Public Property Keys As Keys
    End Class

End Namespace

Namespace Telerik.ReportViewer.WinForms

    Public Enum ViewMode
        Interactive = 0
        PrintPreview = 1
    End Enum

    ''' <summary>The texts of the viewer's tool bar; setting one shows it at once.</summary>
    Public Class TextResources
        Private ReadOnly _texts As New Dictionary(Of String, String)()
        Friend Event Changed As EventHandler

        Private Function GetText(name As String, fallback As String) As String
            Dim text As String = Nothing
            Return If(_texts.TryGetValue(name, text), text, fallback)
        End Function

        Private Sub SetText(name As String, value As String)
            _texts(name) = value
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Property CurrentPageToolTip As String
            Get
                Return GetText("CurrentPageToolTip", "Current page")
            End Get
            Set(value As String)
                SetText("CurrentPageToolTip", value)
            End Set
        End Property

        Public Property ExportToolTip As String
            Get
                Return GetText("ExportToolTip", "Export")
            End Get
            Set(value As String)
                SetText("ExportToolTip", value)
            End Set
        End Property

        Public Property FirstPageToolTip As String
            Get
                Return GetText("FirstPageToolTip", "First page")
            End Get
            Set(value As String)
                SetText("FirstPageToolTip", value)
            End Set
        End Property

        Public Property LastPageToolTip As String
            Get
                Return GetText("LastPageToolTip", "Last page")
            End Get
            Set(value As String)
                SetText("LastPageToolTip", value)
            End Set
        End Property

        Public Property NextPageToolTip As String
            Get
                Return GetText("NextPageToolTip", "Next page")
            End Get
            Set(value As String)
                SetText("NextPageToolTip", value)
            End Set
        End Property

        Public Property PreviousPageToolTip As String
            Get
                Return GetText("PreviousPageToolTip", "Previous page")
            End Get
            Set(value As String)
                SetText("PreviousPageToolTip", value)
            End Set
        End Property

        Public Property PageSetupToolTip As String
            Get
                Return GetText("PageSetupToolTip", "Page setup")
            End Get
            Set(value As String)
                SetText("PageSetupToolTip", value)
            End Set
        End Property

        Public Property ParametersToolTip As String
            Get
                Return GetText("ParametersToolTip", "Parameters")
            End Get
            Set(value As String)
                SetText("ParametersToolTip", value)
            End Set
        End Property

        Public Property DocumentMapToolTip As String
            Get
                Return GetText("DocumentMapToolTip", "Document map")
            End Get
            Set(value As String)
                SetText("DocumentMapToolTip", value)
            End Set
        End Property

        Public Property PrintToolTip As String
            Get
                Return GetText("PrintToolTip", "Print")
            End Get
            Set(value As String)
                SetText("PrintToolTip", value)
            End Set
        End Property

        Public Property RefreshToolTip As String
            Get
                Return GetText("RefreshToolTip", "Refresh")
            End Get
            Set(value As String)
                SetText("RefreshToolTip", value)
            End Set
        End Property

        Public Property BackToolTip As String
            Get
                Return GetText("BackToolTip", "Back")
            End Get
            Set(value As String)
                SetText("BackToolTip", value)
            End Set
        End Property

        Public Property ForwardToolTip As String
            Get
                Return GetText("ForwardToolTip", "Forward")
            End Get
            Set(value As String)
                SetText("ForwardToolTip", value)
            End Set
        End Property

        Public Property StopToolTip As String
            Get
                Return GetText("StopToolTip", "Stop")
            End Get
            Set(value As String)
                SetText("StopToolTip", value)
            End Set
        End Property

        Public Property TotalPagesToolTip As String
            Get
                Return GetText("TotalPagesToolTip", "Total pages")
            End Get
            Set(value As String)
                SetText("TotalPagesToolTip", value)
            End Set
        End Property

        Public Property LabelOf As String
            Get
                Return GetText("LabelOf", "of")
            End Get
            Set(value As String)
                SetText("LabelOf", value)
            End Set
        End Property

        Public Property PrintPreviewToolTip As String
            Get
                Return GetText("PrintPreviewToolTip", "Print preview")
            End Get
            Set(value As String)
                SetText("PrintPreviewToolTip", value)
            End Set
        End Property

        Public Property ZoomToolTip As String
            Get
                Return GetText("ZoomToolTip", "Zoom")
            End Get
            Set(value As String)
                SetText("ZoomToolTip", value)
            End Set
        End Property

        Public Property ZoomToPageWidth As String
            Get
                Return GetText("ZoomToPageWidth", "Page width")
            End Get
            Set(value As String)
                SetText("ZoomToPageWidth", value)
            End Set
        End Property

        Public Property ZoomToWholePage As String
            Get
                Return GetText("ZoomToWholePage", "Whole page")
            End Get
            Set(value As String)
                SetText("ZoomToWholePage", value)
            End Set
        End Property

        Public Property SearchToolTip As String
            Get
                Return GetText("SearchToolTip", "Search")
            End Get
            Set(value As String)
                SetText("SearchToolTip", value)
            End Set
        End Property

        Public Property SearchMatchCaseToolTip As String
            Get
                Return GetText("SearchMatchCaseToolTip", "Match case")
            End Get
            Set(value As String)
                SetText("SearchMatchCaseToolTip", value)
            End Set
        End Property

        Public Property SearchMatchWholeWord As String
            Get
                Return GetText("SearchMatchWholeWord", "Match whole word")
            End Get
            Set(value As String)
                SetText("SearchMatchWholeWord", value)
            End Set
        End Property

        Public Property SearchUseRegexToolTip As String
            Get
                Return GetText("SearchUseRegexToolTip", "Use regular expressions")
            End Get
            Set(value As String)
                SetText("SearchUseRegexToolTip", value)
            End Set
        End Property

        Public Property SearchStopToolTip As String
            Get
                Return GetText("SearchStopToolTip", "Stop search")
            End Get
            Set(value As String)
                SetText("SearchStopToolTip", value)
            End Set
        End Property

        Public Property SearchCaptionLabel As String
            Get
                Return GetText("SearchCaptionLabel", "Find:")
            End Get
            Set(value As String)
                SetText("SearchCaptionLabel", value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Shows a report's pages as the renderer lays them out, one page at a time, with a tool bar to
    ''' page, refresh, zoom, export to PDF and print. Export and print raise ExportBegin and
    ''' PrintBegin first; a handler that sets Cancel stops them.
    ''' </summary>
    Public Class ReportViewer
        Inherits UserControl

        Public Event ExportBegin As EventHandler(Of Telerik.ReportViewer.Common.ExportBeginEventArgs)
        Public Event PrintBegin As EventHandler(Of Telerik.ReportViewer.Common.PrintBeginEventArgs)

        Private ReadOnly _resources As New TextResources()
        Private ReadOnly _tools As New ToolStrip() With {.LayoutStyle = ToolStripLayoutStyle.Flow}
        Private ReadOnly _first As New ToolStripButton("«")
        Private ReadOnly _previous As New ToolStripButton("‹")
        Private ReadOnly _pageBox As New ToolStripComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 50}
        Private ReadOnly _ofLabel As New ToolStripLabel()
        Private ReadOnly _next As New ToolStripButton("›")
        Private ReadOnly _last As New ToolStripButton("»")
        Private ReadOnly _refresh As New ToolStripButton()
        Private ReadOnly _print As New ToolStripButton()
        Private ReadOnly _preview As New ToolStripButton() With {.CheckOnClick = True}
        Private ReadOnly _export As New ToolStripDropDownButton()
        Private ReadOnly _zoom As New ToolStripComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 110}
        ''' <summary>
        ''' This button only toggles its checked state and starts no search, whereas Telerik's
        ''' viewer searches the report's text.
        ''' </summary>
        Private ReadOnly _search As New ToolStripButton() With {.Name = "toggleSearch", .CheckOnClick = True}
        Private ReadOnly _area As New Panel() With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = SystemColors.AppWorkspace}
        Private ReadOnly _canvas As New PageCanvas()

        Private _reportSource As Telerik.Reporting.ReportSource
        Private _layout As LayoutResult
        Private _message As String
        Private _pageIndex As Integer
        Private _viewMode As ViewMode = ViewMode.Interactive
        Private _showExport As Boolean = True
        Private _showPrint As Boolean = True

        Private Shared ReadOnly ZoomPercents As Integer() = {50, 75, 100, 125, 150, 200}

        Public Sub New()
            _canvas.Owner = Me
            _area.Controls.Add(_canvas)
            ' The export menu offers PDF alone, whereas Telerik's viewer also lists its other
            ' rendering formats.
            _export.DropDownItems.Add("PDF", Nothing, Sub(s, e) ExportPdf())
            ' The tool bar has no parameters, document map, back, forward or stop buttons, so
            ' those texts in Resources are stored but shown nowhere, unlike Telerik's viewer,
            ' which has these tools.
            _tools.Items.AddRange(New ToolStripItem() {_first, _previous, _pageBox, _ofLabel, _next, _last,
                New ToolStripSeparator(), _refresh, New ToolStripSeparator(), _print, _preview,
                New ToolStripSeparator(), _export, New ToolStripSeparator(), _zoom, _search})
            AddHandler _first.Click, Sub(s, e) ShowPage(0)
            AddHandler _previous.Click, Sub(s, e) ShowPage(_pageIndex - 1)
            AddHandler _next.Click, Sub(s, e) ShowPage(_pageIndex + 1)
            AddHandler _last.Click, Sub(s, e) ShowPage(PageCount - 1)
            AddHandler _pageBox.SelectedIndexChanged, Sub(s, e) If _pageBox.SelectedIndex >= 0 AndAlso _pageBox.SelectedIndex <> _pageIndex Then ShowPage(_pageBox.SelectedIndex)
            AddHandler _refresh.Click, Sub(s, e) RefreshReport()
            AddHandler _print.Click, Sub(s, e) PrintReport()
            AddHandler _preview.Click, Sub(s, e) ViewMode = If(_preview.Checked, ViewMode.PrintPreview, ViewMode.Interactive)
            AddHandler _zoom.SelectedIndexChanged, Sub(s, e) ArrangeCanvas()
            AddHandler _area.Resize, Sub(s, e) ArrangeCanvas()
            AddHandler _resources.Changed, Sub(s, e) ApplyTexts()
            AddHandler ParentChanged, Sub(s, e) LeaveRowToFormControls()
            AddHandler Resize, Sub(s, e) LeaveRowToFormControls()
            _tools.Dock = DockStyle.Top
            Controls.Add(_area)
            Controls.Add(_tools)
            ApplyTexts()
            _zoom.SelectedIndex = ZoomPercents.Length
            UpdateView()
        End Sub

        ''' <summary>The viewer's texts (tool tips and labels).</summary>
        Public ReadOnly Property Resources As TextResources
            Get
                Return _resources
            End Get
        End Property

        Public Property ReportSource As Telerik.Reporting.ReportSource
            Get
                Return _reportSource
            End Get
            Set(value As Telerik.Reporting.ReportSource)
                _reportSource = value
            End Set
        End Property

        Public Property ViewMode As ViewMode
            Get
                Return _viewMode
            End Get
            Set(value As ViewMode)
                _viewMode = value
                _preview.Checked = value = ViewMode.PrintPreview
                UpdateView()
            End Set
        End Property

        Public Property ShowExportButton As Boolean
            Get
                Return _showExport
            End Get
            Set(value As Boolean)
                _showExport = value
                _export.Visible = value
            End Set
        End Property

        Public Property ShowPrintButton As Boolean
            Get
                Return _showPrint
            End Get
            Set(value As Boolean)
                _showPrint = value
                _print.Visible = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing in this stub reads the map, so shortcuts set in it have no effect, unlike
        ''' Telerik's viewer, which uses it for keyboard navigation.
        ''' </summary>
        Public Property AccessibilityKeyMap As Dictionary(Of Integer, Telerik.ReportViewer.Common.Accessibility.ShortcutKeys)

        Friend ReadOnly Property PageCount As Integer
            Get
                Return If(_layout Is Nothing, 0, _layout.Pages.Count)
            End Get
        End Property

        Friend ReadOnly Property CurrentPage As PageModel
            Get
                If _layout Is Nothing OrElse _pageIndex < 0 OrElse _pageIndex >= _layout.Pages.Count Then Return Nothing
                Return _layout.Pages(_pageIndex)
            End Get
        End Property

        Friend ReadOnly Property Message As String
            Get
                Return _message
            End Get
        End Property

        ''' <summary>Lays the report of ReportSource out again and shows its first page.</summary>
        Public Sub RefreshReport()
            _layout = Nothing
            _message = Nothing
            If _reportSource IsNot Nothing Then
                Try
                    _layout = ReportLayout.Run(ReportProcessor.ReportOf(_reportSource))
                Catch ex As Exception
                    _message = ex.Message
                End Try
            End If
            _pageIndex = 0
            UpdateView()
        End Sub

        ''' <summary>
        ''' Leaves the part of the tool bar row free that the form's own controls in front of the viewer
        ''' cover (buttons the form places on that row, shown or hidden), as Telerik's bar stops short of
        ''' them: the items stand left of them, on a further row where they need more room.
        ''' </summary>
        Private Sub LeaveRowToFormControls()
            If Parent Is Nothing Then Return
            Dim row As New Rectangle(Left, Top + _tools.Top, Width, _tools.Height)
            Dim free = Right
            For Each c As Control In Parent.Controls
                If c IsNot Me AndAlso Parent.Controls.GetChildIndex(c) < Parent.Controls.GetChildIndex(Me) AndAlso
                    c.Bounds.IntersectsWith(row) Then free = Math.Min(free, c.Left)
            Next
            If _tools.Padding.Right <> Right - free Then _tools.Padding = New Padding(0, 0, Right - free, 0)
        End Sub

        Private Sub ShowPage(index As Integer)
            If PageCount = 0 Then Return
            _pageIndex = Math.Max(0, Math.Min(PageCount - 1, index))
            UpdateView()
        End Sub

        Private Sub ApplyTexts()
            _first.ToolTipText = _resources.FirstPageToolTip
            _previous.ToolTipText = _resources.PreviousPageToolTip
            _next.ToolTipText = _resources.NextPageToolTip
            _last.ToolTipText = _resources.LastPageToolTip
            _pageBox.ToolTipText = _resources.CurrentPageToolTip
            _ofLabel.ToolTipText = _resources.TotalPagesToolTip
            _refresh.Text = _resources.RefreshToolTip
            _refresh.ToolTipText = _resources.RefreshToolTip
            _print.Text = _resources.PrintToolTip
            _print.ToolTipText = _resources.PrintToolTip
            _preview.Text = _resources.PrintPreviewToolTip
            _preview.ToolTipText = _resources.PrintPreviewToolTip
            _export.Text = _resources.ExportToolTip
            _export.ToolTipText = _resources.ExportToolTip
            _zoom.ToolTipText = _resources.ZoomToolTip
            _search.Text = _resources.SearchToolTip
            _search.ToolTipText = _resources.SearchToolTip
            Dim selected = _zoom.SelectedIndex
            _zoom.Items.Clear()
            For Each percent In ZoomPercents
                _zoom.Items.Add(percent & " %")
            Next
            _zoom.Items.Add(_resources.ZoomToPageWidth)
            _zoom.Items.Add(_resources.ZoomToWholePage)
            If selected >= 0 Then _zoom.SelectedIndex = selected
            UpdatePageLabel()
        End Sub

        Private Sub UpdatePageLabel()
            If _pageBox.Items.Count <> PageCount Then
                _pageBox.Items.Clear()
                For number = 1 To PageCount
                    _pageBox.Items.Add(number.ToString())
                Next
            End If
            If PageCount > 0 AndAlso _pageBox.SelectedIndex <> _pageIndex Then _pageBox.SelectedIndex = _pageIndex
            _ofLabel.Text = _resources.LabelOf.Trim() & " " & PageCount.ToString()
            _first.Enabled = _pageIndex > 0
            _previous.Enabled = _pageIndex > 0
            _next.Enabled = _pageIndex < PageCount - 1
            _last.Enabled = _pageIndex < PageCount - 1
            _print.Enabled = PageCount > 0
            _export.Enabled = _reportSource IsNot Nothing
        End Sub

        Private Sub UpdateView()
            UpdatePageLabel()
            ArrangeCanvas()
            _canvas.Invalidate()
        End Sub

        ''' <summary>Sizes the page canvas for the zoom: a percentage, the page width or the whole page.</summary>
        Private Sub ArrangeCanvas()
            Dim page = CurrentPage
            Dim pixels = 96.0R / 72.0R
            Dim pageW = If(page Is Nothing, 595.0R, page.Width), pageH = If(page Is Nothing, 842.0R, page.Height)
            Dim roomW = Math.Max(50, _area.ClientSize.Width - 40), roomH = Math.Max(50, _area.ClientSize.Height - 40)
            Dim index = _zoom.SelectedIndex
            Dim zoom As Double
            If index >= 0 AndAlso index < ZoomPercents.Length Then
                zoom = ZoomPercents(index) / 100.0R
            ElseIf index = ZoomPercents.Length Then
                zoom = roomW / (pageW * pixels)
            Else
                zoom = Math.Min(roomW / (pageW * pixels), roomH / (pageH * pixels))
            End If
            _canvas.Zoom = CSng(zoom)
            Dim w = CInt(pageW * pixels * zoom), h = CInt(pageH * pixels * zoom)
            _area.AutoScrollMinSize = New Size(w + 40, h + 40)
            _canvas.Bounds = New Rectangle(Math.Max(20, (_area.ClientSize.Width - w) \ 2) + _area.AutoScrollPosition.X,
                                           20 + _area.AutoScrollPosition.Y, w, h)
            ' The view mode changes only the background here, and the page border drawn by
            ' PageCanvas; both modes show the same laid-out pages, while Telerik's interactive
            ' mode pages the report differently from its print preview.
            _area.BackColor = If(_viewMode = ViewMode.PrintPreview, SystemColors.AppWorkspace, SystemColors.Window)
        End Sub

        ''' <summary>Asks ExportBegin, then a file name, and writes the report as PDF.</summary>
        Private Sub ExportPdf()
            Dim args As New Telerik.ReportViewer.Common.ExportBeginEventArgs("PDF")
            RaiseEvent ExportBegin(Me, args)
            If args.Cancel OrElse _reportSource Is Nothing Then Return
            Dim report = ReportProcessor.ReportOf(_reportSource)
            Using dialog As New SaveFileDialog()
                dialog.Filter = "PDF (*.pdf)|*.pdf"
                dialog.DefaultExt = "pdf"
                dialog.FileName = SafeFileName(report.Name) & ".pdf"
                If dialog.ShowDialog(FindForm()) <> DialogResult.OK Then Return
                Dim result = New ReportProcessor().RenderReport("PDF", _reportSource, Nothing)
                File.WriteAllBytes(dialog.FileName, result.DocumentBytes)
            End Using
        End Sub

        Private Shared Function SafeFileName(name As String) As String
            Dim text = If(String.IsNullOrWhiteSpace(name), "Report", name)
            For Each c In Path.GetInvalidFileNameChars()
                text = text.Replace(c, "_"c)
            Next
            Return text
        End Function

        ''' <summary>Asks PrintBegin, then the print dialog, and prints every page.</summary>
        Private Sub PrintReport()
            If _layout Is Nothing OrElse _layout.Pages.Count = 0 Then Return
            Dim args As New Telerik.ReportViewer.Common.PrintBeginEventArgs()
            RaiseEvent PrintBegin(Me, args)
            If args.Cancel Then Return
            Dim pages = _layout.Pages
            Dim report = ReportProcessor.ReportOf(_reportSource)
            Using document As New PrintDocument()
                document.DocumentName = report.Name
                document.DefaultPageSettings.Landscape = report.PageSettings.Landscape
                Dim index = 0
                AddHandler document.BeginPrint, Sub(s, e) index = 0
                AddHandler document.PrintPage,
                    Sub(s, e)
                        GdiRenderer.Paint(e.Graphics, pages(index), e.Graphics.DpiX / 72.0F)
                        index += 1
                        e.HasMorePages = index < pages.Count
                    End Sub
                Using dialog As New PrintDialog() With {.Document = document, .UseEXDialog = True}
                    If dialog.ShowDialog(FindForm()) = DialogResult.OK Then document.Print()
                End Using
            End Using
        End Sub

        ''' <summary>Paints the viewer's current page, or the reason there is none.</summary>
        Private Class PageCanvas
            Inherits Control

            Friend Owner As ReportViewer
            Friend Zoom As Single = 1

            Public Sub New()
                SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint Or ControlStyles.ResizeRedraw, True)
                BackColor = Color.White
            End Sub

            Protected Overrides Sub OnPaint(e As PaintEventArgs)
                MyBase.OnPaint(e)
                Dim page = Owner.CurrentPage
                If page Is Nothing Then
                    If Not String.IsNullOrEmpty(Owner.Message) Then
                        TextRenderer.DrawText(e.Graphics, Owner.Message, Font, ClientRectangle, Color.DarkRed, TextFormatFlags.WordBreak)
                    End If
                    Return
                End If
                GdiRenderer.Paint(e.Graphics, page, Zoom * 96.0F / 72.0F)
                If Owner.ViewMode = ViewMode.PrintPreview Then
                    Using pen As New Pen(Color.DimGray)
                        e.Graphics.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
                    End Using
                End If
            End Sub
        End Class
    End Class

End Namespace
