' Stand-in for FarPoint Spread for WinForms: cell types, which turn a cell value into the text shown
' and parse typed text back into a value. Written from this program's calls.
Imports System.Globalization

Namespace FarPoint.Win.Spread

    Public Interface ICellType
    End Interface

End Namespace

Namespace FarPoint.Win.Spread.CellType

    Public Enum DateTimeFormat
        ShortDate
        LongDate
        ShortDateWithTime
        TimeOnly
    End Enum

    Public Enum LeadingZero
        UseRegional
        [Yes]
        [No]
    End Enum

    Public MustInherit Class BaseCellType
        Implements ICellType

        ' Text shown for a value.
        Friend Overridable Function Format(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Return Convert.ToString(value, CultureInfo.CurrentCulture)
        End Function

        ' Turns typed text into a value; False when the text is not acceptable for this type.
        Friend Overridable Function TryParse(text As String, ByRef value As Object) As Boolean
            value = text
            Return True
        End Function

        Friend Overridable ReadOnly Property DefaultAlignment As CellHorizontalAlignment
            Get
                Return CellHorizontalAlignment.Left
            End Get
        End Property
    End Class

    Public Class EditBaseCellType
        Inherits BaseCellType
        Public Property AllowEditorVerticalAlign As Boolean
        Public Property HorizontalAlignment As CellHorizontalAlignment = CellHorizontalAlignment.General
        Public Property WordWrap As Boolean
    End Class

    Public Class GeneralCellType
        Inherits EditBaseCellType
        Public Property FormatString As String = ""
        Public Property IsDateFormat As Boolean

        Friend Overrides Function Format(value As Object) As String
            If IsDateFormat AndAlso value IsNot Nothing AndAlso IsDate(value) Then
                Dim d = CDate(value)
                Return If(FormatString = "", d.ToShortDateString(), d.ToString(FormatString))
            End If
            Return MyBase.Format(value)
        End Function

        ' A date-formatted general cell keeps text it cannot read as a date, so the program's own
        ' check (IsInvalidDate) sees it.
        Friend Overrides Function TryParse(text As String, ByRef value As Object) As Boolean
            Dim d As Date
            If IsDateFormat AndAlso Date.TryParse(text, d) Then value = d Else value = text
            Return True
        End Function

        Friend Overrides ReadOnly Property DefaultAlignment As CellHorizontalAlignment
            Get
                Return If(IsDateFormat, CellHorizontalAlignment.Right, CellHorizontalAlignment.Left)
            End Get
        End Property
    End Class

    Public Class TextCellType
        Inherits EditBaseCellType
        ''' <summary>
        ''' Multiline is only stored here. The stub always edits in a single-line box where Enter
        ''' ends editing, whereas Spread's text cell accepts several lines of text when this is set.
        ''' </summary>
        Public Property Multiline As Boolean
    End Class

    Public Class NumberCellType
        Inherits EditBaseCellType
        Public Property DecimalPlaces As Integer = 2
        Public Property DecimalSeparator As String = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        Public Property Separator As String = CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator
        Public Property ShowSeparator As Boolean
        ''' <summary>
        ''' LeadingZero is only stored. Format below always writes a zero before the decimal
        ''' separator, giving 0.5 and never .5, whereas Spread uses this setting to choose between
        ''' the two.
        ''' </summary>
        Public Property LeadingZero As LeadingZero
        Public Property MinimumValue As Double = -99999999999999.0
        Public Property MaximumValue As Double = 99999999999999.0

        Friend Overridable ReadOnly Property Symbol As String
            Get
                Return ""
            End Get
        End Property

        Friend Overrides Function Format(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            If TypeOf value Is String AndAlso Not IsNumeric(value) Then Return CStr(value)
            If TypeOf value Is Boolean OrElse TypeOf value Is Date Then Return MyBase.Format(value)
            Dim n = Convert.ToDouble(value, CultureInfo.CurrentCulture)
            Dim nf = CType(CultureInfo.CurrentCulture.NumberFormat.Clone(), NumberFormatInfo)
            nf.NumberDecimalSeparator = If(String.IsNullOrEmpty(DecimalSeparator), nf.NumberDecimalSeparator, DecimalSeparator)
            nf.NumberGroupSeparator = If(Separator, "")
            nf.NegativeSign = "-"
            Dim s = Math.Abs(n).ToString(If(ShowSeparator, "N", "F") & Math.Max(0, DecimalPlaces), nf)
            Return If(n < 0 AndAlso s.Trim("0"c, "."c, ","c, " "c) <> "", "-", "") & Symbol & s
        End Function

        Friend Overrides Function TryParse(text As String, ByRef value As Object) As Boolean
            Dim t = If(text, "").Trim()
            If t = "" Then value = Nothing : Return True
            If Symbol <> "" Then t = t.Replace(Symbol, "")
            If ShowSeparator AndAlso Not String.IsNullOrEmpty(Separator) AndAlso Separator <> DecimalSeparator Then t = t.Replace(Separator, "")
            If Not String.IsNullOrEmpty(DecimalSeparator) AndAlso DecimalSeparator <> CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator Then
                t = t.Replace(DecimalSeparator, CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
            End If
            Dim n As Double
            If Not Double.TryParse(t, NumberStyles.Any, CultureInfo.CurrentCulture, n) Then Return False
            If n < MinimumValue OrElse n > MaximumValue Then Return False
            value = n
            Return True
        End Function

        Friend Overrides ReadOnly Property DefaultAlignment As CellHorizontalAlignment
            Get
                Return CellHorizontalAlignment.Right
            End Get
        End Property
    End Class

    Public Class CurrencyCellType
        Inherits NumberCellType
        Public Property CurrencySymbol As String = CultureInfo.CurrentCulture.NumberFormat.CurrencySymbol
        Public Property ShowCurrencySymbol As Boolean = True

        Public Sub New()
            DecimalPlaces = CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalDigits
        End Sub

        Friend Overrides ReadOnly Property Symbol As String
            Get
                Return If(ShowCurrencySymbol, If(CurrencySymbol, ""), "")
            End Get
        End Property
    End Class

    Public Class DateTimeCellType
        Inherits EditBaseCellType
        Public Property DateTimeFormat As DateTimeFormat
        Public Property MinimumDate As Date = New Date(1, 1, 1)
        Public Property MaximumDate As Date = New Date(9999, 12, 31)

        Friend Overrides Function Format(value As Object) As String
            If value Is Nothing OrElse Not IsDate(value) Then Return MyBase.Format(value)
            Dim d = CDate(value)
            Select Case DateTimeFormat
                Case DateTimeFormat.LongDate : Return d.ToLongDateString()
                Case DateTimeFormat.ShortDateWithTime : Return d.ToShortDateString() & " " & d.ToShortTimeString()
                Case DateTimeFormat.TimeOnly : Return d.ToShortTimeString()
                Case Else : Return d.ToShortDateString()
            End Select
        End Function

        Friend Overrides Function TryParse(text As String, ByRef value As Object) As Boolean
            If If(text, "").Trim() = "" Then value = Nothing : Return True
            Dim d As Date
            If Not Date.TryParse(text, d) OrElse d < MinimumDate OrElse d > MaximumDate Then Return False
            value = d
            Return True
        End Function

        Friend Overrides ReadOnly Property DefaultAlignment As CellHorizontalAlignment
            Get
                Return CellHorizontalAlignment.Right
            End Get
        End Property
    End Class

    Public Class CheckBoxCellType
        Inherits BaseCellType
        ''' <summary>
        ''' ThreeState is only stored. Checked and the click toggle in FpSpread know only checked
        ''' and unchecked, while Spread's three-state check box also cycles through an indeterminate
        ''' state.
        ''' </summary>
        Public Property ThreeState As Boolean

        Friend Overrides Function Format(value As Object) As String
            Return If(Checked(value), "True", "False")
        End Function

        Friend Overrides Function TryParse(text As String, ByRef value As Object) As Boolean
            Dim b As Boolean
            value = Boolean.TryParse(text, b) AndAlso b
            Return True
        End Function

        Friend Shared Function Checked(value As Object) As Boolean
            If value Is Nothing OrElse IsDBNull(value) Then Return False
            If TypeOf value Is Boolean Then Return CBool(value)
            Dim b As Boolean
            If Boolean.TryParse(value.ToString(), b) Then Return b
            Return IsNumeric(value) AndAlso CDbl(value) <> 0
        End Function

        Friend Overrides ReadOnly Property DefaultAlignment As CellHorizontalAlignment
            Get
                Return CellHorizontalAlignment.Center
            End Get
        End Property
    End Class

    Public Class ComboBoxCellType
        Inherits BaseCellType
        Public Property Items As String() = New String() {}
        ''' <summary>
        ''' ItemData and AutoSearch are only stored. This stub's combo editor fills itself from
        ''' Items alone and puts the item text into the cell. In Spread, AutoSearch lets typing jump
        ''' to a matching item.
        ''' </summary>
        Public Property ItemData As String() = New String() {}
        Public Property MaxDrop As Integer = 8
        Public Property AutoSearch As FarPoint.Win.AutoSearch
        Public Property Editable As Boolean

        Public Sub New()
        End Sub

        Public Sub New(source As ComboBoxCellType)
            Items = CType(source.Items?.Clone(), String())
            ItemData = CType(source.ItemData?.Clone(), String())
            MaxDrop = source.MaxDrop
            AutoSearch = source.AutoSearch
            Editable = source.Editable
        End Sub
    End Class

    Public Class ButtonCellType
        Inherits BaseCellType
        Public Property Text As String = ""
        Public Property TextDown As String = ""
        Public Property TwoState As Boolean
        Public Property ButtonColor2 As Color = SystemColors.ButtonFace

        Friend Overrides Function Format(value As Object) As String
            If TwoState AndAlso CheckBoxCellType.Checked(value) AndAlso Not String.IsNullOrEmpty(TextDown) Then Return TextDown
            Return If(Text, "")
        End Function

        Friend Overrides ReadOnly Property DefaultAlignment As CellHorizontalAlignment
            Get
                Return CellHorizontalAlignment.Center
            End Get
        End Property
    End Class

    Public Class EnhancedColumnHeaderRenderer
        Public Property WordWrap As Boolean
    End Class

    Public Class EnhancedRowHeaderRenderer
        Public Property WordWrap As Boolean
    End Class

End Namespace
