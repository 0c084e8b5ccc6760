' Stand-in for Telerik UI for WinForms (not served by any registry): RadChartView, a bar chart drawn with GDI+ from its series' data.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    ''' <summary>
    ''' A chart of bar series over a categorical and a linear axis: title, value ticks with grid lines, bars per
    ''' category, category labels (rotated by the axis' angle when they do not fit) and axis titles. It follows
    ''' changes of its data source and prints through the print preview.
    ''' </summary>
    Public Class RadChartView
        Inherits Control
        Implements ISupportInitialize, IPrintable

        Private Shared ReadOnly Palette As Color() = {Color.FromArgb(63, 81, 181), Color.FromArgb(239, 117, 19), Color.FromArgb(76, 175, 80), Color.FromArgb(233, 30, 99), Color.FromArgb(0, 150, 136)}

        Private ReadOnly _series As ChartSeriesCollection
        Private ReadOnly _axes As ChartAxisCollection
        Private _dataSource As Object
        Private _title As String = ""
        Private _showTitle As Boolean
        Private _area As New CartesianArea()
        Private ReadOnly _watched As New List(Of IBindingList)

        Public Sub New()
            _series = New ChartSeriesCollection(Me)
            _axes = New ChartAxisCollection(Me)
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property Series As ChartSeriesCollection
            Get
                Return _series
            End Get
        End Property

        Public ReadOnly Property Axes As ChartAxisCollection
            Get
                Return _axes
            End Get
        End Property

        Public Property AreaDesign As CartesianArea
            Get
                Return _area
            End Get
            Set(value As CartesianArea)
                _area = If(value, New CartesianArea())
                Invalidate()
            End Set
        End Property

        ''' <summary>The data of the series that have none of their own.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                DataChanged()
            End Set
        End Property

        Public Property Title As String
            Get
                Return _title
            End Get
            Set(value As String)
                _title = If(value, "")
                Invalidate()
            End Set
        End Property

        Public Property ShowTitle As Boolean
            Get
                Return _showTitle
            End Get
            Set(value As Boolean)
                _showTitle = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Shows the chart in a print preview, from where it can be printed.</summary>
        Public Sub PrintPreview()
            Using doc As New RadPrintDocument() With {.AssociatedObject = Me, .Landscape = Width >= Height}
                Using dialog As New RadPrintPreviewDialog(doc)
                    dialog.ShowDialog(FindForm())
                End Using
            End Using
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            DataChanged()
        End Sub

        ''' <summary>Follows the lists the series show, so sorting or refilling them redraws the chart.</summary>
        Friend Sub DataChanged()
            For Each l As IBindingList In _watched
                RemoveHandler l.ListChanged, AddressOf OnListChanged
            Next
            _watched.Clear()
            Dim sources As New List(Of Object)
            If _dataSource IsNot Nothing Then sources.Add(_dataSource)
            For Each s As ChartSeries In _series
                If s.DataSource IsNot Nothing Then sources.Add(s.DataSource)
            Next
            For Each source As Object In sources
                Dim list As IBindingList = TryCast(ListBindingHelper.GetList(source), IBindingList)
                If list IsNot Nothing AndAlso Not _watched.Contains(list) Then
                    AddHandler list.ListChanged, AddressOf OnListChanged
                    _watched.Add(list)
                End If
            Next
            Invalidate()
        End Sub

        Private Sub OnListChanged(sender As Object, e As ListChangedEventArgs)
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Render(e.Graphics, ClientRectangle)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                For Each l As IBindingList In _watched
                    RemoveHandler l.ListChanged, AddressOf OnListChanged
                Next
                _watched.Clear()
            End If
            MyBase.Dispose(disposing)
        End Sub

        ''' <summary>Draws the chart into bounds.</summary>
        Friend Sub Render(g As Graphics, bounds As Rectangle)
            g.SmoothingMode = SmoothingMode.AntiAlias
            g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Using back As New SolidBrush(If(BackColor.A = 0, Color.White, BackColor))
                g.FillRectangle(back, bounds)
            End Using
            Dim area As New RectangleF(bounds.X + 10, bounds.Y + 10, bounds.Width - 20, bounds.Height - 20)
            Dim textColor As Color = If(ForeColor.IsEmpty, Color.Black, ForeColor)

            If _showTitle AndAlso _title <> "" Then
                Using titleFont As New Font(Font.FontFamily, Font.Size * 1.4F, FontStyle.Bold), brush As New SolidBrush(textColor), sf As New StringFormat() With {.Alignment = StringAlignment.Center}
                    Dim h As Single = g.MeasureString(_title, titleFont, CInt(area.Width)).Height
                    g.DrawString(_title, titleFont, brush, New RectangleF(area.X, area.Y, area.Width, h), sf)
                    area = New RectangleF(area.X, area.Y + h + 8, area.Width, area.Height - h - 8)
                End Using
            End If
            If area.Width < 40 OrElse area.Height < 40 Then Return

            ' Only the first CategoricalAxis and the first LinearAxis in the collection are drawn,
            ' and any further axes are ignored. Telerik draws every axis in the collection.
            Dim categoryAxis As Axis = _axes.OfType(Of CategoricalAxis)().FirstOrDefault()
            Dim valueAxis As LinearAxis = _axes.OfType(Of LinearAxis)().FirstOrDefault()

            ' The points of every series, and the categories in the order they first appear.
            Dim data As New List(Of List(Of KeyValuePair(Of String, Double)))
            Dim categories As New List(Of String)
            For Each s As ChartSeries In _series
                Dim points As List(Of KeyValuePair(Of String, Double)) = s.GetPoints(_dataSource)
                data.Add(points)
                For Each p In points
                    If Not categories.Contains(p.Key) Then categories.Add(p.Key)
                Next
            Next

            Dim minValue As Double = 0, maxValue As Double = 0
            For Each points In data
                For Each p In points
                    minValue = System.Math.Min(minValue, p.Value)
                    maxValue = System.Math.Max(maxValue, p.Value)
                Next
            Next
            If maxValue = minValue Then maxValue = minValue + 1

            Using labelFont As New Font(Font.FontFamily, Font.Size * 0.9F), titleFont As New Font(Font.FontFamily, Font.Size, FontStyle.Bold)
                Dim valueColor As Color = If(valueAxis Is Nothing OrElse valueAxis.ForeColor.IsEmpty, textColor, valueAxis.ForeColor)
                Dim categoryColor As Color = If(categoryAxis Is Nothing OrElse categoryAxis.ForeColor.IsEmpty, textColor, categoryAxis.ForeColor)

                ' Value ticks: the axis' step when it gives a readable number of ticks, else a round one.
                Dim wanted As Integer = System.Math.Max(2, CInt(area.Height / 45))
                Dim [step] As Double = NiceStep((maxValue - minValue) / wanted)
                If valueAxis IsNot Nothing AndAlso valueAxis.MajorStep > 0 AndAlso (maxValue - minValue) / valueAxis.MajorStep <= 25 Then [step] = valueAxis.MajorStep
                Dim axisMin As Double = System.Math.Floor(minValue / [step]) * [step]
                Dim axisMax As Double = System.Math.Ceiling(maxValue / [step]) * [step]
                Dim decimals As Integer = If([step] >= 1, 0, CInt(System.Math.Ceiling(-System.Math.Log10([step]))))
                Dim ticks As New List(Of Double)
                Dim v As Double = axisMin
                While v <= axisMax + [step] / 2
                    ticks.Add(v)
                    v += [step]
                End While
                Dim tickTexts As List(Of String) = ticks.Select(Function(t) t.ToString("N" & decimals)).ToList()
                Dim tickWidth As Single = If(valueAxis Is Nothing OrElse valueAxis.ShowLabels, tickTexts.Max(Function(t) g.MeasureString(t, labelFont).Width), 0)

                ' Room for the axis titles and the category labels.
                Dim valueTitle As String = If(valueAxis Is Nothing, "", valueAxis.Title)
                Dim categoryTitle As String = If(categoryAxis Is Nothing, "", categoryAxis.Title)
                Dim left As Single = area.X + tickWidth + 6
                If valueTitle <> "" Then left += g.MeasureString(valueTitle, titleFont).Height + 4
                Dim bottom As Single = area.Bottom
                If categoryTitle <> "" Then bottom -= g.MeasureString(categoryTitle, titleFont).Height + 4

                Dim showCategories As Boolean = categoryAxis Is Nothing OrElse categoryAxis.ShowLabels
                Dim slot As Single = (area.Right - left) / System.Math.Max(1, categories.Count)
                Dim labelSizes As List(Of SizeF) = categories.Select(Function(c) g.MeasureString(c, labelFont)).ToList()
                Dim rotate As Boolean = False
                Dim angle As Single = 0
                Dim labelHeight As Single = 0
                If showCategories AndAlso categories.Count > 0 Then
                    ' This stub treats MultiLine the same as None. Under both modes, labels are
                    ' rotated as soon as one of them is wider than its slot. Telerik wraps the
                    ' labels for MultiLine and leaves them unrotated for None.
                    rotate = (categoryAxis IsNot Nothing AndAlso categoryAxis.LabelFitMode = Charting.AxisLabelFitMode.Rotate) OrElse labelSizes.Any(Function(s) s.Width > slot)
                    angle = If(rotate, CSng(If(categoryAxis Is Nothing, 300.0, categoryAxis.LabelRotationAngle)), 0)
                    Dim radians As Double = angle * System.Math.PI / 180.0
                    labelHeight = labelSizes.Max(Function(s) CSng(System.Math.Abs(s.Width * System.Math.Sin(radians)) + System.Math.Abs(s.Height * System.Math.Cos(radians))))
                    bottom -= labelHeight + 4
                End If
                Dim plot As New RectangleF(left, area.Y + labelFont.Height / 2.0F, area.Right - left, bottom - area.Y - labelFont.Height / 2.0F)
                If plot.Height < 10 OrElse plot.Width < 10 Then Return
                Dim yOf = Function(value As Double) CSng(plot.Bottom - (value - axisMin) / (axisMax - axisMin) * plot.Height)

                ' Grid, stripes and value labels.
                Using gridPen As New Pen(Color.FromArgb(220, 220, 220)), fill As New SolidBrush(Color.FromArgb(245, 245, 245)), valueBrush As New SolidBrush(valueColor), sf As New StringFormat() With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
                    For i As Integer = 0 To ticks.Count - 1
                        Dim y As Single = yOf(ticks(i))
                        If _area.GridDesign.DrawHorizontalFills AndAlso i Mod 2 = 1 AndAlso i > 0 Then
                            g.FillRectangle(fill, plot.X, y, plot.Width, yOf(ticks(i - 1)) - y)
                        End If
                        If _area.ShowGrid Then g.DrawLine(gridPen, plot.X, y, plot.Right, y)
                        If tickWidth > 0 Then g.DrawString(tickTexts(i), labelFont, valueBrush, New RectangleF(plot.X - tickWidth - 6, y - labelFont.Height, tickWidth + 2, labelFont.Height * 2), sf)
                    Next
                End Using

                ' Bars.
                Dim groupWidth As Single = slot * 0.7F
                Dim barWidth As Single = groupWidth / System.Math.Max(1, data.Count)
                Dim zero As Single = yOf(System.Math.Max(axisMin, System.Math.Min(0, axisMax)))
                For s As Integer = 0 To data.Count - 1
                    Dim series As ChartSeries = _series(s)
                    Dim fillColor As Color = If(series.BackColor.IsEmpty, Palette(s Mod Palette.Length), series.BackColor)
                    Dim borderColor As Color = If(series.BorderColor.IsEmpty, fillColor, series.BorderColor)
                    Using brush As New SolidBrush(fillColor), pen As New Pen(borderColor)
                        For Each p In data(s)
                            Dim c As Integer = categories.IndexOf(p.Key)
                            Dim x As Single = plot.X + c * slot + (slot - groupWidth) / 2 + s * barWidth
                            Dim y As Single = yOf(p.Value)
                            Dim rect As New RectangleF(x, System.Math.Min(y, zero), barWidth, System.Math.Abs(zero - y))
                            g.FillRectangle(brush, rect)
                            g.DrawRectangle(pen, rect.X, rect.Y, rect.Width, rect.Height)
                        Next
                    End Using
                Next

                ' Axes, category labels and axis titles.
                Using axisPen As New Pen(Color.Gray), categoryBrush As New SolidBrush(categoryColor), titleBrush As New SolidBrush(textColor)
                    g.DrawLine(axisPen, plot.X, plot.Y, plot.X, plot.Bottom)
                    g.DrawLine(axisPen, plot.X, zero, plot.Right, zero)
                    If showCategories Then
                        For c As Integer = 0 To categories.Count - 1
                            Dim x As Single = plot.X + c * slot + slot / 2
                            If rotate Then
                                Dim state As GraphicsState = g.Save()
                                g.TranslateTransform(x, plot.Bottom + 4)
                                g.RotateTransform(angle)
                                Using sf As New StringFormat() With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
                                    g.DrawString(categories(c), labelFont, categoryBrush, New PointF(0, 0), sf)
                                End Using
                                g.Restore(state)
                            Else
                                Using sf As New StringFormat() With {.Alignment = StringAlignment.Center}
                                    g.DrawString(categories(c), labelFont, categoryBrush, New PointF(x, plot.Bottom + 4), sf)
                                End Using
                            End If
                        Next
                    End If
                    If categoryTitle <> "" Then
                        Using sf As New StringFormat() With {.Alignment = StringAlignment.Center}
                            g.DrawString(categoryTitle, titleFont, titleBrush, New PointF(plot.X + plot.Width / 2, area.Bottom - g.MeasureString(categoryTitle, titleFont).Height), sf)
                        End Using
                    End If
                    If valueTitle <> "" Then
                        Dim state As GraphicsState = g.Save()
                        g.TranslateTransform(area.X, plot.Y + plot.Height / 2)
                        g.RotateTransform(-90)
                        Using sf As New StringFormat() With {.Alignment = StringAlignment.Center}
                            g.DrawString(valueTitle, titleFont, titleBrush, New PointF(0, 0), sf)
                        End Using
                        g.Restore(state)
                    End If
                End Using
            End Using
        End Sub

        ''' <summary>A round step (1, 2, 2.5 or 5 times a power of ten) at least as large as raw.</summary>
        Private Shared Function NiceStep(raw As Double) As Double
            If raw <= 0 OrElse Double.IsNaN(raw) OrElse Double.IsInfinity(raw) Then Return 1
            Dim magnitude As Double = System.Math.Pow(10, System.Math.Floor(System.Math.Log10(raw)))
            For Each f As Double In {1.0, 2.0, 2.5, 5.0, 10.0}
                If f * magnitude >= raw Then Return f * magnitude
            Next
            Return 10 * magnitude
        End Function

        Private Function BeginPrint(sender As RadPrintDocument, args As PrintEventArgs) As Integer Implements IPrintable.BeginPrint
            Return 1
        End Function

        Private Function EndPrint(sender As RadPrintDocument, args As PrintEventArgs) As Boolean Implements IPrintable.EndPrint
            Return True
        End Function

        ''' <summary>Prints the chart on one page, scaled into the margins with its proportions.</summary>
        Private Function PrintPage(pageNumber As Integer, sender As RadPrintDocument, args As PrintPageEventArgs) As Boolean Implements IPrintable.PrintPage
            Dim m As Rectangle = args.MarginBounds
            Dim w As Integer = System.Math.Max(1, Width), h As Integer = System.Math.Max(1, Height)
            Dim scale As Single = System.Math.Min(m.Width / CSng(w), m.Height / CSng(h))
            Dim state As GraphicsState = args.Graphics.Save()
            args.Graphics.TranslateTransform(m.X, m.Y)
            args.Graphics.ScaleTransform(scale, scale)
            Render(args.Graphics, New Rectangle(0, 0, w, h))
            args.Graphics.Restore(state)
            Return False
        End Function

        Private Function GetSettingsDialog(document As RadPrintDocument) As Form Implements IPrintable.GetSettingsDialog
            Return Nothing
        End Function
    End Class

End Namespace
