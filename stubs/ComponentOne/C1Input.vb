' Stand-in for the ComponentOne input controls (C1.Win.C1Input), built on the standard Windows
' Forms DateTimePicker and NumericUpDown; Value is an Object so that DBNull, a Date or a time
' string can be given. The option objects the designers fill from resources are only stored.
' Only the members that the program calls are here.
Imports System.ComponentModel

Namespace C1.Win.C1Input

    Public Enum FormatTypeEnum
        DefaultFormat = 0
        CustomFormat = 1
        ShortDate = 2
        LongDate = 3
        ShortTime = 4
        LongTime = 5
        GeneralNumber = 6
    End Enum
    <Flags()> Public Enum FormatInfoInheritFlags
        None = 0
    End Enum
    Public Enum VerticalAlignEnum
        Top = 0
    End Enum
    Public Enum ShowLiteralsEnum
        FreeFormat = 0
    End Enum
    <Flags()> Public Enum RegexOptionFlags
        None = 0
    End Enum
    Public Enum PreValidationTypeEnum
        ExactList = 0
    End Enum
    <Flags()> Public Enum PreValidationInheritFlags
        None = 0
    End Enum
    Public Enum PostValidationTypeEnum
        ValuesAndIntervals = 0
    End Enum
    <Flags()> Public Enum PostValidationInheritFlags
        None = 0
    End Enum
    <Flags()> Public Enum ParseInfoInheritFlags
        None = 0
    End Enum
    <Flags()> Public Enum MaskInfoInheritFlags
        None = 0
    End Enum
    Public Enum InitialSelectionEnum
        SelectAll = 0
    End Enum
    Public Enum DropDownFormAlignmentEnum
        Left = 0
    End Enum
    <Flags()> Public Enum DropDownControlButtonFlags
        None = 0
    End Enum
    Public Enum DaylightTimeAdjustmentEnum
        NoAdjustment = 0
    End Enum
    <Flags()> Public Enum DateTimeStyleFlags
        None = 0
    End Enum
    <Flags()> Public Enum NumberStyleFlags
        None = 0
    End Enum

    Public Class FormatInfo
        Friend Changed As Action
        Private _custom As String = ""
        Private _type As FormatTypeEnum
        Public Property CustomFormat As String
            Get
                Return _custom
            End Get
            Set(ByVal value As String)
                _custom = If(value, "")
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property
        Public Property FormatType As FormatTypeEnum
            Get
                Return _type
            End Get
            Set(ByVal value As FormatTypeEnum)
                _type = value
                If Changed IsNot Nothing Then Changed()
            End Set
        End Property
        Public Property Inherit As FormatInfoInheritFlags
        Public Property NullText As String
        Public Property TrimEnd As Boolean
        Public Property TrimStart As Boolean
    End Class

    Public Class ErrorInfo
        Public Property BeepOnError As Boolean
        Public Property ErrorMessage As String
        Public Property ErrorMessageCaption As String
        Public Property ShowErrorMessage As Boolean
        Public Property ValueOnError As Object
    End Class

    Public Class MaskInfo
        Public Property AutoTabWhenFilled As Boolean
        Public Property CaseSensitive As Boolean
        Public Property CopyWithLiterals As Boolean
        Public Property EditMask As String
        Public Property EmptyAsNull As Boolean
        Public Property ErrorMessage As String
        Public Property Inherit As MaskInfoInheritFlags
        Public Property PromptChar As Char
        Public Property ShowLiterals As ShowLiteralsEnum
        Public Property StoredEmptyChar As Char
    End Class

    Public Class ParseInfo
        Public Property CaseSensitive As Boolean
        Public Property CustomFormat As String
        Public Property DateTimeStyle As DateTimeStyleFlags
        Public Property EmptyAsNull As Boolean
        Public Property ErrorMessage As String
        Public Property FormatType As FormatTypeEnum
        Public Property Inherit As ParseInfoInheritFlags
        Public Property NullText As String
        Public Property NumberStyle As NumberStyleFlags
        Public Property TrimEnd As Boolean
        Public Property TrimStart As Boolean
    End Class

    Public Class PostValidation
        Public Property CaseSensitive As Boolean
        Public Property ErrorMessage As String
        Public Property Inherit As PostValidationInheritFlags
        Public Property Validation As PostValidationTypeEnum
        Public Property Values As Array
        Public Property ValuesExcluded As Array
    End Class

    Public Class PreValidation
        Public Property CaseSensitive As Boolean
        Public Property ErrorMessage As String
        Public Property Inherit As PreValidationInheritFlags
        Public Property ItemSeparator As String
        Public Property PatternString As String
        Public Property RegexOptions As RegexOptionFlags
        Public Property TrimEnd As Boolean
        Public Property TrimStart As Boolean
        Public Property Validation As PreValidationTypeEnum
    End Class

    Public Class CalendarInfo
        Public Property AccessibleDescription As String
        Public Property AccessibleName As String
        Public Property AnnuallyBoldedDates As DateTime()
        Public Property BackgroundImage As Image
        Public Property BoldedDates As DateTime()
        Public Property CalendarDimensions As Size
        Public Property Enabled As Boolean
        Public Property FirstDayOfWeek As Day
        Public Property Font As Font
        Public Property ImeMode As ImeMode
        Public Property MonthlyBoldedDates As DateTime()
        Public Property RightToLeft As RightToLeft
        Public Property ShowClearButton As Boolean
        Public Property ShowTodayButton As Boolean
        Public Property ShowWeekNumbers As Boolean
        Public ReadOnly Property UIStrings As New C1.Win.C1Command.UIStringsInfo
    End Class

    Public Class CalculatorInfo
        Public Property AccessibleDescription As String
        Public Property AccessibleName As String
        Public Property BackgroundImage As Image
        Public Property ButtonFlatStyle As FlatStyle
        Public Property DisplayFormat As String
        Public Property Font As Font
        Public Property FormatOnClose As Boolean
        Public Property RightToLeft As RightToLeft
        Public Property StoredFormat As String
        Public ReadOnly Property UIStrings As New C1.Win.C1Command.UIStringsInfo
    End Class

    ''' <summary>A date or time edit on a DateTimePicker. Value is a Date, or DBNull when empty.</summary>
    Public Class C1DateEdit
        Inherits DateTimePicker
        Implements ISupportInitialize

        Private _null As Boolean
        Private _setting As Boolean
        Private _formatType As FormatTypeEnum
        Private _custom As String = ""

        Public Sub New()
            DisplayFormat.Changed = AddressOf UpdateFormat
            EditFormat.Changed = AddressOf UpdateFormat
        End Sub

        Public ReadOnly Property Calendar As New CalendarInfo
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property ErrorInfo As New ErrorInfo
        ''' <summary>
        ''' These mask, parse, error and validation settings are only kept in this stub, and nothing
        ''' masks, parses or validates the entry, where the C1Input controls apply them while the
        ''' value is typed and left.
        ''' </summary>
        Public ReadOnly Property MaskInfo As New MaskInfo
        Public ReadOnly Property ParseInfo As New ParseInfo
        Public ReadOnly Property PostValidation As New PostValidation
        Public ReadOnly Property PreValidation As New PreValidation
        Public Property AcceptsEscape As Boolean
        Public Property AllowDbNull As Boolean
        Public Property BorderStyle As BorderStyle
        Public Property CaseSensitive As Boolean
        Public Property CopyWithLiterals As Boolean
        Public Property Culture As Integer
        Public Property CurrentTimeZone As Boolean
        Public Property DaylightTimeAdjustment As DaylightTimeAdjustmentEnum
        Public Property DropDownFormAlign As DropDownFormAlignmentEnum
        Public Property EditMask As String
        Public Property EmptyAsNull As Boolean
        Public Property GMTOffset As TimeSpan
        Public Property GapHeight As Integer
        Public Property InitialSelection As InitialSelectionEnum
        Public Property MaxLength As Integer
        Public Property NullText As String
        Public Property PasswordChar As Char
        Public Property ShowDropDownButton As Boolean = True
        Public Property ShowFocusRectangle As Boolean
        Public Property TextAlign As HorizontalAlignment
        Public Property TrimEnd As Boolean
        Public Property TrimStart As Boolean
        Public Property UserCultureOverride As Boolean
        Public Property VerticalAlign As VerticalAlignEnum
        Public Property VisibleButtons As DropDownControlButtonFlags

        Public Property FormatType As FormatTypeEnum
            Get
                Return _formatType
            End Get
            Set(ByVal value As FormatTypeEnum)
                _formatType = value
                UpdateFormat()
            End Set
        End Property

        Public Shadows Property CustomFormat As String
            Get
                Return _custom
            End Get
            Set(ByVal value As String)
                _custom = If(value, "")
                UpdateFormat()
            End Set
        End Property

        ''' <summary>Shows the value as the format settings say: a custom pattern, a time (with
        ''' up-down buttons) or a date.</summary>
        Private Sub UpdateFormat()
            If _null Then
                Format = DateTimePickerFormat.Custom
                ' An empty value shows as a blank field here whatever NullText holds, while
                ' C1DateEdit shows its NullText when the value is DBNull.
                MyBase.CustomFormat = " "
                Return
            End If
            Format = DateTimePickerFormat.Short
            ShowUpDown = False
            Dim pattern As String = If(DisplayFormat.CustomFormat <> "", DisplayFormat.CustomFormat, _custom)
            Dim ft As FormatTypeEnum = If(DisplayFormat.FormatType <> FormatTypeEnum.DefaultFormat, DisplayFormat.FormatType, _formatType)
            Select Case ft
                Case FormatTypeEnum.ShortTime
                    pattern = "HH:mm"
                Case FormatTypeEnum.LongTime
                    pattern = "HH:mm:ss"
                Case FormatTypeEnum.LongDate
                    If pattern = "" Then Format = DateTimePickerFormat.Long
            End Select
            If pattern <> "" Then
                Format = DateTimePickerFormat.Custom
                MyBase.CustomFormat = pattern
                ShowUpDown = Not (pattern.Contains("d") OrElse pattern.Contains("M") OrElse pattern.Contains("y"))
            End If
        End Sub

        ''' <summary>A Date, or DBNull.Value when empty. Accepts a Date, a date or time string, DBNull or Nothing.</summary>
        Public Shadows Property Value As Object
            Get
                If _null Then Return DBNull.Value
                Return MyBase.Value
            End Get
            Set(ByVal v As Object)
                _setting = True
                Try
                    If v Is Nothing OrElse IsDBNull(v) OrElse (TypeOf v Is String AndAlso Trim(CStr(v)) = "") Then
                        _null = True
                    Else
                        Dim d As Date = CDate(v)
                        ' A time alone keeps the date the picker can show.
                        If d < MinDate Then d = #12/30/1899#.Add(d.TimeOfDay)
                        If d > MaxDate Then d = MaxDate
                        _null = False
                        MyBase.Value = d
                    End If
                Finally
                    _setting = False
                End Try
                UpdateFormat()
            End Set
        End Property

        Protected Overrides Sub OnValueChanged(ByVal e As EventArgs)
            If Not _setting AndAlso _null Then
                _null = False
                UpdateFormat()
            End If
            MyBase.OnValueChanged(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>A number edit on a NumericUpDown. Value is the number, or DBNull when left empty.</summary>
    Public Class C1NumericEdit
        Inherits NumericUpDown

        Public Sub New()
            Minimum = -1000000000D
            Maximum = 1000000000D
        End Sub

        ''' <summary>
        ''' Only kept here, and this NumericUpDown has no calculator, while C1NumericEdit can drop
        ''' down a calculator set up by these settings.
        ''' </summary>
        Public ReadOnly Property Calculator As New CalculatorInfo
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property ErrorInfo As New ErrorInfo
        Public ReadOnly Property MaskInfo As New MaskInfo
        Public ReadOnly Property ParseInfo As New ParseInfo
        Public ReadOnly Property PostValidation As New PostValidation
        Public ReadOnly Property PreValidation As New PreValidation
        Public Property AcceptsEscape As Boolean
        Public Property CaseSensitive As Boolean
        Public Property CopyWithLiterals As Boolean
        Public Property Culture As Integer
        Public Property CustomFormat As String
        ''' <summary>
        ''' Only kept in this stub: Value is a Decimal (or DBNull) whatever type is set here, while
        ''' C1NumericEdit gives its value in this type.
        ''' </summary>
        Public Property DataType As Type
        Public Property DropDownFormAlign As DropDownFormAlignmentEnum
        Public Property EditMask As String
        Public Property EmptyAsNull As Boolean
        Public Property FormatType As FormatTypeEnum
        Public Property GapHeight As Integer
        Public Property InitialSelection As InitialSelectionEnum
        Public Property MaxLength As Integer
        Public Property NullText As String
        Public Property PasswordChar As Char
        Public Property ShowFocusRectangle As Boolean
        Public Property TrimEnd As Boolean
        Public Property TrimStart As Boolean
        Public Property UserCultureOverride As Boolean
        Public Property VerticalAlign As VerticalAlignEnum
        Public Property VisibleButtons As DropDownControlButtonFlags

        Public Shadows Property Increment As Object
            Get
                Return MyBase.Increment
            End Get
            Set(ByVal v As Object)
                If v IsNot Nothing AndAlso IsNumeric(v) AndAlso CDec(v) > 0 Then MyBase.Increment = CDec(v)
            End Set
        End Property

        Public Shadows Property Value As Object
            Get
                If Trim(Text) = "" Then Return DBNull.Value
                Return MyBase.Value
            End Get
            Set(ByVal v As Object)
                If v Is Nothing OrElse IsDBNull(v) OrElse Not IsNumeric(v) Then
                    Text = ""
                Else
                    MyBase.Value = Math.Min(Math.Max(CDec(v), Minimum), Maximum)
                    Text = MyBase.Value.ToString()
                End If
            End Set
        End Property
    End Class

End Namespace
