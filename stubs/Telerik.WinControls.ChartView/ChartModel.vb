' Stand-in for Telerik UI for WinForms (not served by any registry): the chart model of RadChartView (area, axes, series).
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Telerik.Charting

    Public Enum AxisType
        First = 0
        Second = 1
    End Enum

    Public Enum AxisLabelFitMode
        None = 0
        MultiLine = 1
        Rotate = 2
    End Enum

End Namespace

Namespace Telerik.WinControls.UI

    Public Enum BarLabelModes
        Top = 0
        Center = 1
        OutsideBase = 2
        Both = 3
    End Enum

    ''' <summary>How the grid lines and stripes of a cartesian area are drawn.</summary>
    Public Class CartesianGrid
        ''' <summary>
        ''' Of these six switches, only DrawHorizontalFills is read when this stub draws the chart.
        ''' The other five are stored and change nothing. Telerik's CartesianGrid does draw vertical
        ''' fills, stripes and alternating colours from these settings.
        ''' </summary>
        Public Property DrawHorizontalFills As Boolean = True
        Public Property DrawVerticalFills As Boolean = True
        Public Property DrawHorizontalStripes As Boolean = True
        Public Property DrawVerticalStripes As Boolean = True
        Public Property AlternatingVerticalColor As Boolean = True
        Public Property AlternatingHorizontalColor As Boolean = True
    End Class

    ''' <summary>The plot area of a chart with two axes.</summary>
    Public Class CartesianArea
        Public Property ShowGrid As Boolean
        Public ReadOnly Property GridDesign As New CartesianGrid()
    End Class

    ''' <summary>An axis of a chart: title, labels and their looks.</summary>
    Public MustInherit Class Axis
        Private _title As String = ""
        Private _showLabels As Boolean = True
        Friend Owner As RadChartView

        Public Property Title As String
            Get
                Return _title
            End Get
            Set(value As String)
                _title = If(value, "")
                Owner?.Invalidate()
            End Set
        End Property

        Public Property ShowLabels As Boolean
            Get
                Return _showLabels
            End Get
            Set(value As Boolean)
                _showLabels = value
                Owner?.Invalidate()
            End Set
        End Property

        Public Property ForeColor As Color = Color.Empty
        Public Property IsPrimary As Boolean
        Public Property AxisType As Charting.AxisType = Charting.AxisType.First
        Public Property LabelRotationAngle As Double = 300.0
        Public Property LabelFitMode As Charting.AxisLabelFitMode = Charting.AxisLabelFitMode.None
    End Class

    ''' <summary>An axis of categories, one slot per data point.</summary>
    Public Class CategoricalAxis
        Inherits Axis
    End Class

    ''' <summary>A numeric axis from a round minimum to a round maximum.</summary>
    Public Class LinearAxis
        Inherits Axis

        Public Sub New()
            AxisType = Charting.AxisType.Second
        End Sub

        ''' <summary>The distance of the ticks; 0 picks a round step.</summary>
        Public Property MajorStep As Double
        Public Property TickOrigin As Double?
    End Class

    ''' <summary>A series of data points bound to a data source.</summary>
    Public MustInherit Class ChartSeries
        Private _dataSource As Object
        Private _dataMember As String = ""
        Private _valueMember As String = ""
        Private _backColor As Color = Color.Empty
        Private _borderColor As Color = Color.Empty
        Friend Owner As RadChartView

        ''' <summary>The series' own data; without one the series shows the chart's DataSource.</summary>
        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Owner?.DataChanged()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _dataMember
            End Get
            Set(value As String)
                _dataMember = If(value, "")
                Owner?.DataChanged()
            End Set
        End Property

        Public Property ValueMember As String
            Get
                Return _valueMember
            End Get
            Set(value As String)
                _valueMember = If(value, "")
                Owner?.Invalidate()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value
                Owner?.Invalidate()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value
                Owner?.Invalidate()
            End Set
        End Property

        Public Property ForeColor As Color = Color.Empty
        Public Property LegendTitle As String
        ''' <summary>
        ''' Drawing never reads HorizontalAxis or VerticalAxis. Every series is plotted against the
        ''' first categorical axis and the first linear axis in the chart's Axes collection. In
        ''' Telerik, each series is placed on the axes assigned to it here.
        ''' </summary>
        Public Property HorizontalAxis As Axis
        Public Property VerticalAxis As Axis

        Friend Overridable ReadOnly Property CategoryName As String
            Get
                Return ""
            End Get
        End Property

        ''' <summary>The data points: category text and value, in the order of the data source.</summary>
        Friend Function GetPoints(chartSource As Object) As List(Of KeyValuePair(Of String, Double))
            Dim points As New List(Of KeyValuePair(Of String, Double))
            Dim source As Object = If(_dataSource, chartSource)
            If source Is Nothing Then Return points
            Dim list As IEnumerable = Nothing
            If _dataMember <> "" Then
                Try
                    list = TryCast(ListBindingHelper.GetList(source, _dataMember), IEnumerable)
                Catch ex As ArgumentException
                    list = Nothing
                End Try
            End If
            If list Is Nothing Then list = TryCast(ListBindingHelper.GetList(source), IEnumerable)
            If list Is Nothing Then Return points
            Dim props As PropertyDescriptorCollection = ListBindingHelper.GetListItemProperties(list)
            Dim valueProp As PropertyDescriptor = If(_valueMember = "", Nothing, props.Find(_valueMember, True))
            Dim categoryProp As PropertyDescriptor = If(CategoryName = "", Nothing, props.Find(CategoryName, True))
            Dim index As Integer = 0
            For Each item As Object In list
                index += 1
                Dim value As Double = 0
                Dim raw As Object = If(valueProp Is Nothing, Nothing, valueProp.GetValue(item))
                If raw IsNot Nothing AndAlso Not TypeOf raw Is DBNull Then
                    Try
                        value = Convert.ToDouble(raw)
                    Catch ex As FormatException
                    Catch ex As InvalidCastException
                    End Try
                End If
                Dim category As Object = If(categoryProp Is Nothing, Nothing, categoryProp.GetValue(item))
                Dim text As String = If(category Is Nothing OrElse TypeOf category Is DBNull, index.ToString(), Convert.ToString(category))
                points.Add(New KeyValuePair(Of String, Double)(text, value))
            Next
            Return points
        End Function
    End Class

    ''' <summary>A series drawn as bars, one per category.</summary>
    Public Class BarSeries
        Inherits ChartSeries

        Private _categoryMember As String = ""

        Public Property CategoryMember As String
            Get
                Return _categoryMember
            End Get
            Set(value As String)
                _categoryMember = If(value, "")
                Owner?.Invalidate()
            End Set
        End Property

        Public Property LabelMode As BarLabelModes = BarLabelModes.Top
        Public Property SyncLinesToLabelsColor As Boolean = True

        Friend Overrides ReadOnly Property CategoryName As String
            Get
                Return _categoryMember
            End Get
        End Property
    End Class

    Public Class ChartSeriesCollection
        Inherits ObjectModel.Collection(Of ChartSeries)

        Private ReadOnly _owner As RadChartView

        Friend Sub New(owner As RadChartView)
            _owner = owner
        End Sub

        Public Sub AddRange(series As IEnumerable(Of ChartSeries))
            For Each s As ChartSeries In series
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As ChartSeries)
            item.Owner = _owner
            MyBase.InsertItem(index, item)
            _owner.DataChanged()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As ChartSeries)
            item.Owner = _owner
            MyBase.SetItem(index, item)
            _owner.DataChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            _owner.DataChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            _owner.DataChanged()
        End Sub
    End Class

    Public Class ChartAxisCollection
        Inherits ObjectModel.Collection(Of Axis)

        Private ReadOnly _owner As RadChartView

        Friend Sub New(owner As RadChartView)
            _owner = owner
        End Sub

        Public Sub AddRange(axes As IEnumerable(Of Axis))
            For Each a As Axis In axes
                Add(a)
            Next
        End Sub

        ''' <summary>The axis at index as the axis type T.</summary>
        Public Function [Get](Of T As Axis)(index As Integer) As T
            Return DirectCast(Items(index), T)
        End Function

        Protected Overrides Sub InsertItem(index As Integer, item As Axis)
            item.Owner = _owner
            MyBase.InsertItem(index, item)
            _owner.Invalidate()
        End Sub

        Protected Overrides Sub SetItem(index As Integer, item As Axis)
            item.Owner = _owner
            MyBase.SetItem(index, item)
            _owner.Invalidate()
        End Sub
    End Class

End Namespace
