' Stand-in for Telerik UI for WinForms (not served by any registry): date picker, calendar and
' masked edit box. RadDateTimePicker is a WinForms DateTimePicker that can also hold no date;
' RadCalendar a MonthCalendar; RadMaskedEditBox a MaskedTextBox that also takes date masks.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Globalization
Imports System.Windows.Forms

Namespace Telerik.WinControls.UI

    ''' <summary>Telerik's calendar: a WinForms MonthCalendar with today and clear buttons.</summary>
    Public Class RadCalendar
        Inherits MonthCalendar

        Private ReadOnly _today As New RadButtonElement()
        Private ReadOnly _clear As New RadButtonElement()

        Public Sub New()
            Dim p = Global.Telerik.WinControls.Localization.LocalizationProvider(Of CalendarLocalizationProvider).CurrentProvider
            _today.Text = p.GetLocalizedString(CalendarStringId.CalendarTodayButton)
            _clear.Text = p.GetLocalizedString(CalendarStringId.CalendarClearButton)
            MaxSelectionCount = 1
        End Sub

        Public Property ThemeName As String = ""
        Public Property ShowFooter As Boolean
        Public Property AllowMultipleSelect As Boolean

        Public ReadOnly Property TodayButton As RadButtonElement
            Get
                Return _today
            End Get
        End Property

        Public ReadOnly Property ClearButton As RadButtonElement
            Get
                Return _clear
            End Get
        End Property

        Public Property SelectedDate As Date
            Get
                Return SelectionStart
            End Get
            Set(value As Date)
                SetDate(value)
            End Set
        End Property

        Public Property FocusedDate As Date
            Get
                Return SelectionStart
            End Get
            Set(value As Date)
                SetDate(value)
            End Set
        End Property
    End Class

    ''' <summary>How the date picker edits: here always through its drop-down calendar.</summary>
    Public Class RadDateTimePickerBehaviorDirector
    End Class

    ''' <summary>The drop-down calendar of a date picker.</summary>
    Public Class RadDateTimePickerCalendar
        Inherits RadDateTimePickerBehaviorDirector

        Private ReadOnly _calendar As New RadCalendar()

        Public ReadOnly Property Calendar As RadCalendar
            Get
                Return _calendar
            End Get
        End Property

        Public Property ShowTimePicker As Boolean
        Public Property DropDownMinSize As Size
        Public Property DropDownMaxSize As Size
    End Class

    ''' <summary>The element of a date picker (and of the grid's date editor).</summary>
    Public Class RadDateTimePickerElement
        Inherits RadItem

        Private ReadOnly _behavior As New RadDateTimePickerCalendar()

        Public Sub New()
        End Sub

        Public Sub New(owner As Control)
            OwnerControl = owner
        End Sub

        Public Overridable Function GetCurrentBehavior() As RadDateTimePickerBehaviorDirector
            Return _behavior
        End Function

        Public ReadOnly Property Calendar As RadCalendar
            Get
                Return _behavior.Calendar
            End Get
        End Property

        Public Property NullText As String = ""
        Public Property Format As DateTimePickerFormat = DateTimePickerFormat.Long
        Public Property CustomFormat As String = ""
        Public Property Value As Date = Date.Today
        Public Property NullableValue As Date?
        Public Property MinDate As Date = DateTimePicker.MinimumDateTime
        Public Property MaxDate As Date = DateTimePicker.MaximumDateTime
    End Class

    ''' <summary>Telerik's date picker: a WinForms DateTimePicker whose value can also be empty
    ''' (NullableValue Nothing), shown as a blank field until a date is picked.</summary>
    Public Class RadDateTimePicker
        Inherits DateTimePicker
        Implements ISupportInitialize

        Private _seeThrough As Boolean

        ''' <summary>Telerik controls take a transparent background (their fill is drawn over it); the
        ''' WinForms control cannot show through, so it keeps its colour and reports the transparent one.</summary>
        Public Overrides Property BackColor As Color
            Get
                Return If(_seeThrough, Color.Transparent, MyBase.BackColor)
            End Get
            Set(value As Color)
                _seeThrough = (value.A < 255 AndAlso Not value.IsEmpty)
                If Not _seeThrough Then MyBase.BackColor = value
            End Set
        End Property

        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadDateTimePickerElement
        Private _isNull As Boolean
        Private _shownFormat As DateTimePickerFormat = DateTimePickerFormat.Long
        Private _shownCustom As String
        Private _switching As Boolean

        Public Sub New()
            _element = New RadDateTimePickerElement(Me)
            _root = RadControlSupport.MakeRoot(Me, _element)
            ' Mono raises no CloseUp. A date picked in its drop-down calendar comes as ValueChanged, the
            ' date the calendar showed only as DateSelected of that calendar (Mono's month_calendar).
            Dim calendar = TryCast(GetType(DateTimePicker).GetField("month_calendar", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)?.GetValue(Me), MonthCalendar)
            If calendar IsNot Nothing Then AddHandler calendar.DateSelected, Sub() If _isNull Then OnValueChanged(EventArgs.Empty)
        End Sub

        Public Property ThemeName As String = ""
        Public Property NullText As String = ""
        Public Property NullDate As Date = New Date(1980, 1, 1)
        Public Property CalendarSize As Size = New Size(250, 250)
        Public Property CalendarLocation As Point

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property DateTimePickerElement As RadDateTimePickerElement
            Get
                Return _element
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            Return _root.GetChildAt(index)
        End Function

        Public Property Culture As CultureInfo = CultureInfo.CurrentCulture

        ''' <summary>The date, or Nothing while the picker is empty.</summary>
        Public Property NullableValue As Date?
            Get
                If _isNull Then Return Nothing
                Return Value
            End Get
            Set(value As Date?)
                If value.HasValue Then
                    Me.Value = value.Value
                Else
                    SetToNullValue()
                End If
            End Set
        End Property

        Public Shadows Property Format As DateTimePickerFormat
            Get
                Return If(_isNull, _shownFormat, MyBase.Format)
            End Get
            Set(value As DateTimePickerFormat)
                _shownFormat = value
                If Not _isNull Then MyBase.Format = value
            End Set
        End Property

        Public Shadows Property CustomFormat As String
            Get
                Return If(_isNull, _shownCustom, MyBase.CustomFormat)
            End Get
            Set(value As String)
                _shownCustom = value
                If Not _isNull Then MyBase.CustomFormat = value
            End Set
        End Property

        ''' <summary>Empties the picker: the field shows blank until a date is set or picked.</summary>
        Public Sub SetToNullValue()
            If _isNull Then Return
            _shownFormat = MyBase.Format
            _shownCustom = MyBase.CustomFormat
            _isNull = True
            _switching = True
            Try
                MyBase.CustomFormat = " "
                MyBase.Format = DateTimePickerFormat.Custom
            Finally
                _switching = False
            End Try
            ' Mono repaints on a new Format, not on a new CustomFormat.
            Invalidate()
            MyBase.OnValueChanged(EventArgs.Empty)
        End Sub

        Private Sub LeaveNull()
            If Not _isNull Then Return
            _isNull = False
            _switching = True
            Try
                MyBase.CustomFormat = _shownCustom
                MyBase.Format = _shownFormat
            Finally
                _switching = False
            End Try
            Invalidate()
        End Sub

        Public Shadows Property Value As Date
            Get
                Return MyBase.Value
            End Get
            Set(value As Date)
                Dim wasNull = _isNull
                LeaveNull()
                If MyBase.Value = value AndAlso wasNull Then
                    OnValueChanged(EventArgs.Empty)
                Else
                    MyBase.Value = value
                End If
            End Set
        End Property

        ''' <summary>The shown text; empty while the picker holds no date.</summary>
        Public Overrides Property Text As String
            Get
                If _isNull Then Return ""
                Return MyBase.Text
            End Get
            Set(value As String)
                If String.IsNullOrEmpty(value) Then
                    SetToNullValue()
                Else
                    LeaveNull()
                    MyBase.Text = value
                End If
            End Set
        End Property

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.Delete OrElse e.KeyCode = Keys.Back Then
                SetToNullValue()
                e.Handled = True
                Return
            End If
            MyBase.OnKeyDown(e)
        End Sub

        ''' <summary>A date the user picks or types ends the empty state.</summary>
        Protected Overrides Sub OnValueChanged(eventargs As EventArgs)
            If _switching Then Return
            LeaveNull()
            MyBase.OnValueChanged(eventargs)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Enum MaskType
        None = 0
        DateTime = 1
        Numeric = 2
        Standard = 3
        Regex = 4
        IP = 5
        EMail = 6
        TimeSpan = 7
        FreeFormDateTime = 8
    End Enum

    ''' <summary>What turns typed text into a value for a masked edit box.</summary>
    Public Interface IMaskProvider
        ReadOnly Property Mask As String
        ReadOnly Property Culture As CultureInfo
        Function Validate(text As String) As Boolean
    End Interface

    ''' <summary>The date mask: the text is read as a date and shown in the mask's date format.</summary>
    Public Class MaskDateTimeProvider
        Implements IMaskProvider

        Public Sub New(mask As String, culture As CultureInfo)
            Me.Mask = mask
            Me.Culture = culture
        End Sub

        Public ReadOnly Property Mask As String Implements IMaskProvider.Mask
        Public ReadOnly Property Culture As CultureInfo Implements IMaskProvider.Culture
        Public Property AutoSelectNextPart As Boolean
        Public Property Value As Object

        ''' <summary>The date the text stands for, read with the mask's format first, then freely.</summary>
        Public Function TryParse(text As String, ByRef result As Date) As Boolean
            If String.IsNullOrWhiteSpace(text) Then Return False
            Dim t = text.Trim()
            If Not String.IsNullOrEmpty(Mask) AndAlso Date.TryParseExact(t, Mask, Culture, DateTimeStyles.AllowWhiteSpaces, result) Then Return True
            Return Date.TryParse(t, Culture, DateTimeStyles.AllowWhiteSpaces, result)
        End Function

        Public Function Validate(text As String) As Boolean Implements IMaskProvider.Validate
            Dim d As Date
            Return TryParse(text, d)
        End Function

        Public Function ToText(value As Date) As String
            Return value.ToString(If(String.IsNullOrEmpty(Mask), "d", Mask), Culture)
        End Function
    End Class

    ''' <summary>The element of a masked edit box.</summary>
    Public Class RadMaskedEditBoxElement
        Inherits RadItem

        Private ReadOnly _box As RadMaskedEditBox

        Public Sub New(box As RadMaskedEditBox)
            _box = box
            OwnerControl = box
        End Sub

        Public ReadOnly Property Provider As IMaskProvider
            Get
                Return _box.CurrentProvider
            End Get
        End Property
    End Class

    ''' <summary>Telerik's masked edit box: a WinForms MaskedTextBox; date mask types take any
    ''' date the user types and show it in the mask's format when the box is left.</summary>
    Public Class RadMaskedEditBox
        Inherits MaskedTextBox
        Implements ISupportInitialize

        Private _seeThrough As Boolean

        ''' <summary>Telerik controls take a transparent background (their fill is drawn over it); the
        ''' WinForms control cannot show through, so it keeps its colour and reports the transparent one.</summary>
        Public Overrides Property BackColor As Color
            Get
                Return If(_seeThrough, Color.Transparent, MyBase.BackColor)
            End Get
            Set(value As Color)
                _seeThrough = (value.A < 255 AndAlso Not value.IsEmpty)
                If Not _seeThrough Then MyBase.BackColor = value
            End Set
        End Property

        Private ReadOnly _root As RootRadElement
        Private ReadOnly _element As RadMaskedEditBoxElement
        Private _maskType As MaskType = MaskType.Standard
        Private _mask As String = ""
        Private _dateProvider As MaskDateTimeProvider

        Public Sub New()
            _element = New RadMaskedEditBoxElement(Me)
            _root = RadControlSupport.MakeRoot(Me, _element)
        End Sub

        Public Property ThemeName As String = ""
        Public Property NullText As String = ""
        Public Property Culture As CultureInfo = CultureInfo.CurrentCulture

        Public ReadOnly Property RootElement As RootRadElement
            Get
                Return _root
            End Get
        End Property

        Public ReadOnly Property MaskedEditBoxElement As RadMaskedEditBoxElement
            Get
                Return _element
            End Get
        End Property

        Public Function GetChildAt(index As Integer) As RadElement
            Return _root.GetChildAt(index)
        End Function

        Private ReadOnly Property IsDateMask As Boolean
            Get
                Return _maskType = MaskType.DateTime OrElse _maskType = MaskType.FreeFormDateTime
            End Get
        End Property

        Friend ReadOnly Property CurrentProvider As IMaskProvider
            Get
                If IsDateMask Then
                    If _dateProvider Is Nothing Then _dateProvider = New MaskDateTimeProvider(_mask, Culture)
                    Return _dateProvider
                End If
                Return Nothing
            End Get
        End Property

        Public Property MaskType As MaskType
            Get
                Return _maskType
            End Get
            Set(value As MaskType)
                _maskType = value
                ApplyMask()
            End Set
        End Property

        ''' <summary>For Standard masks the WinForms mask; for date masks a date format such as dd.MM.yyyy.</summary>
        Public Shadows Property Mask As String
            Get
                Return _mask
            End Get
            Set(value As String)
                _mask = If(value, "")
                ApplyMask()
            End Set
        End Property

        Private Sub ApplyMask()
            _dateProvider = Nothing
            If _maskType = MaskType.Standard Then
                MyBase.Mask = _mask
            Else
                MyBase.Mask = ""
            End If
        End Sub

        ''' <summary>The typed value: a date for date masks, else the text.</summary>
        Public Property Value As Object
            Get
                If IsDateMask Then
                    Dim d As Date
                    If DirectCast(CurrentProvider, MaskDateTimeProvider).TryParse(Text, d) Then Return d
                    Return Nothing
                End If
                Return Text
            End Get
            Set(value As Object)
                If IsDateMask AndAlso TypeOf value Is Date Then
                    Text = DirectCast(CurrentProvider, MaskDateTimeProvider).ToText(CDate(value))
                Else
                    Text = If(value Is Nothing, "", value.ToString())
                End If
            End Set
        End Property

        Protected Overrides Sub OnLeave(e As EventArgs)
            If IsDateMask Then
                Dim p = DirectCast(CurrentProvider, MaskDateTimeProvider)
                Dim d As Date
                If p.TryParse(Text, d) Then
                    Dim shown = p.ToText(d)
                    If shown <> Text Then Text = shown
                End If
            End If
            MyBase.OnLeave(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
