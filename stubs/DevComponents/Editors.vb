' Stand-in for the commercial DevComponents DotNetBar library, written from the program's callers.
' Namespaces DevComponents.Editors and DevComponents.Editors.DateTimeAdv: combo items, the numeric input and
' the date/time input, on NumericUpDown and DateTimePicker.
Imports System.ComponentModel
Imports DevComponents.DotNetBar

Namespace DevComponents.Editors

    ''' <summary>Settings of a button inside an input control (drop-down, clear, custom...).</summary>
    Public Class InputButtonSettings
        ''' <summary>
        ''' Nothing in this stub reads these settings, so setting Visible here draws no button,
        ''' unlike DotNetBar, whose input controls show the matching button when Visible is True.
        ''' </summary>
        Public Property Visible As Boolean
        Public Property Shortcut As eShortcut
        Public Property Image As Image
        Public Property Text As String
        Public Property Enabled As Boolean = True
        Public Property Tooltip As String
    End Class

    ''' <summary>Entry of a ComboBoxEx; shows its Text.</summary>
    Public Class ComboItem
        Public Sub New()
        End Sub
        Public Sub New(ByVal text As String)
            Me.Text = text
        End Sub
        Public Property Text As String
        Public Property Value As Object
        Public Property Tag As Object
        Public Property Name As String
        Public Property Image As Image
        Public Property ForeColor As Color
        Public Property TextAlignment As StringAlignment
        Public Overrides Function ToString() As String
            Return If(Text, "")
        End Function
    End Class

    ''' <summary>Number input with a Double value.</summary>
    Public Class DoubleInput
        Inherits NumericUpDown
        Private _Format As String
        Public Sub New()
            Minimum = -999999999999D
            Maximum = 999999999999D
            DecimalPlaces = 2
            ThousandsSeparator = True
            TextAlign = HorizontalAlignment.Right
        End Sub
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property ButtonFreeText As New InputButtonSettings
        Public ReadOnly Property ButtonClear As New InputButtonSettings
        ''' <summary>
        ''' Only stored in this stub: the NumericUpDown arrows stay shown whatever this holds,
        ''' whereas DotNetBar's DoubleInput shows its spin buttons only when it is True.
        ''' </summary>
        Public Property ShowUpDown As Boolean
        Public Property Style As eDotNetBarStyle
        Public Property IsInputReadOnly As Boolean
            Get
                Return [ReadOnly]
            End Get
            Set(ByVal value As Boolean)
                [ReadOnly] = value
            End Set
        End Property
        Public Shadows Property Value As Double
            Get
                Return CDbl(MyBase.Value)
            End Get
            Set(ByVal v As Double)
                Dim d As Decimal = CDec(v)
                If d < Minimum Then d = Minimum
                If d > Maximum Then d = Maximum
                MyBase.Value = d
            End Set
        End Property
        Public Property MinValue As Double
            Get
                Return CDbl(Minimum)
            End Get
            Set(ByVal v As Double)
                Minimum = CDec(v)
            End Set
        End Property
        Public Property MaxValue As Double
            Get
                Return CDbl(Maximum)
            End Get
            Set(ByVal v As Double)
                Maximum = CDec(v)
            End Set
        End Property
        ''' <summary>.NET number format ("N2", "F0"...); its digits give the decimal places shown.</summary>
        Public Property DisplayFormat As String
            Get
                Return _Format
            End Get
            Set(ByVal v As String)
                _Format = v
                Dim n As Integer
                If v IsNot Nothing AndAlso v.Length > 1 AndAlso Integer.TryParse(v.Substring(1), n) Then DecimalPlaces = n
                ThousandsSeparator = v IsNot Nothing AndAlso v.StartsWith("N", StringComparison.OrdinalIgnoreCase)
            End Set
        End Property
    End Class

End Namespace

Namespace DevComponents.Editors.DateTimeAdv

    ''' <summary>Settings of the drop-down month calendar.</summary>
    Public Class MonthCalendarItem
        ''' <summary>
        ''' The marked dates and days here are only stored: the DateTimePicker's drop-down never
        ''' shows them marked, unlike DotNetBar's calendar, which draws them marked.
        ''' </summary>
        Public Property AnnuallyMarkedDates As Date()
        Public Property MonthlyMarkedDates As Date()
        Public Property MarkedDates As Date()
        Public Property WeeklyMarkedDays As DayOfWeek()
        Public Property CalendarDimensions As Size
        Public Property ClearButtonVisible As Boolean
        Public Property TodayButtonVisible As Boolean
        Public Property DisplayMonth As Date
        Public Property FirstDayOfWeek As DayOfWeek
        Public Property DayClickAutoClosePopup As Boolean = True
        Public Property Visible As Boolean = True
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property CommandsBackgroundStyle As New ElementStyle
        Public ReadOnly Property NavigationBackgroundStyle As New ElementStyle
    End Class

    ''' <summary>Date/time input on DateTimePicker; a value outside MinDate..MaxDate (e.g. Nothing) leaves it empty.</summary>
    Public Class DateTimeInput
        Inherits DateTimePicker
        Implements ISupportInitialize
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
        Private _Format As eDateTimePickerFormat = eDateTimePickerFormat.Short
        Private _Empty As Boolean
        Public Sub New()
            MyBase.Format = DateTimePickerFormat.Short
        End Sub
        Public ReadOnly Property MonthCalendar As New MonthCalendarItem
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property ButtonDropDown As New InputButtonSettings
        Public ReadOnly Property ButtonClear As New InputButtonSettings
        Public ReadOnly Property ButtonFreeText As New InputButtonSettings
        Public Property IsPopupCalendarOpen As Boolean
        Public Property Style As eDotNetBarStyle
        Public Property DateTimeSelectorVisibility As eDateTimeSelectorVisibility
        Public Property DefaultInputValues As Boolean
        Public Property AutoResolveFreeTextEntries As Boolean
        Public Property TimeSelectorTimeFormat As eTimeSelectorFormat
        Public Shadows Property Format As eDateTimePickerFormat
            Get
                Return _Format
            End Get
            Set(ByVal value As eDateTimePickerFormat)
                _Format = value
                Select Case value
                    Case eDateTimePickerFormat.Long : MyBase.Format = DateTimePickerFormat.Long
                    Case eDateTimePickerFormat.Short : MyBase.Format = DateTimePickerFormat.Short
                    Case eDateTimePickerFormat.Time, eDateTimePickerFormat.LongTime : MyBase.Format = DateTimePickerFormat.Time
                    Case eDateTimePickerFormat.ShortTime
                        MyBase.Format = DateTimePickerFormat.Custom
                        MyBase.CustomFormat = "HH:mm"
                    Case Else : MyBase.Format = DateTimePickerFormat.Custom
                End Select
                If value = eDateTimePickerFormat.Time OrElse value = eDateTimePickerFormat.ShortTime OrElse value = eDateTimePickerFormat.LongTime Then ShowUpDown = True
            End Set
        End Property
        Public Shadows Property Value As Date
            Get
                If _Empty Then Return Date.MinValue
                Return MyBase.Value
            End Get
            Set(ByVal v As Date)
                If v < MinDate OrElse v > MaxDate Then
                    _Empty = True
                    OnValueChanged(EventArgs.Empty)
                Else
                    _Empty = False
                    MyBase.Value = v
                End If
            End Set
        End Property
        ''' <summary>The value as its format shows it, also before the control is shown (Mono's is empty until then); empty when it holds no value.</summary>
        Public Overrides Property Text As String
            Get
                If _Empty Then Return ""
                Select Case MyBase.Format
                    Case DateTimePickerFormat.Long : Return MyBase.Value.ToString("D")
                    Case DateTimePickerFormat.Short : Return MyBase.Value.ToString("d")
                    Case DateTimePickerFormat.Time : Return MyBase.Value.ToString("T")
                    Case Else : Return MyBase.Value.ToString(CustomFormat)
                End Select
            End Get
            Set(ByVal v As String)
                MyBase.Text = v
            End Set
        End Property
        ''' <summary>A change of value changes the text too (Mono's picker never raises TextChanged).</summary>
        Protected Overrides Sub OnValueChanged(ByVal eventargs As EventArgs)
            MyBase.OnValueChanged(eventargs)
            OnTextChanged(eventargs)
        End Sub
        Protected Overrides Sub OnCloseUp(ByVal eventargs As EventArgs)
            _Empty = False
            MyBase.OnCloseUp(eventargs)
        End Sub
    End Class
End Namespace
