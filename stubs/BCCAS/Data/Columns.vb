' Stands in for the platform library BCCAS: the GridView's column classes.
Imports System.Globalization

Namespace BCCAS.Data

    ''' <summary>A text column that shows its values in the format of its ContentStyle, aligned by ContentAligment.</summary>
    Public Class GridViewTextBoxColumn
        Inherits DataGridViewTextBoxColumn

        ''' <summary>How the column shows its values. The date kinds show dd.MM.yyyy, the date-time kinds add the time,
        ''' the money kinds two decimals with group separators, the number kinds up to two decimals.</summary>
        Public Enum StyleFormat
            Text = 0
            [Date]
            D
            Data
            DATE_STYLE
            DateFormat
            DateFormat2
            DateString
            ShortDate
            ShortDateY4
            StyleDate
            FormatDate
            GridDateStyle
            Date_DDMMYYYY
            DateFl1
            DayMonthYear
            DateTime
            Date_Time
            Date_DateAndTime
            DateTime_DateAndTime
            DateTimeStyle
            DateTime_Format
            StandartDateTime
            DateDMYHms
            G
            DateTime_DDMMYYYY_HHMM
            DateTimeFix4
            DateYearMonthDay
            DateYYYYMMDD
            Money
            MoneyString
            Currency
            [Decimal]
            Float
            BigNumber
            Number2
            Num2
            NumericFormat2Delimetr
            FormatNumber
            Num3Digits
            Number
            Numeric
            Numerical
            NumericFormat
            NumericString
            NumberFormat
            NumberStyle
            StyleNumber
            NUMERIC_STYLE
            Number_WithThousandSeparator
            Font
            Local
        End Enum

        Public Property ContentStyle As StyleFormat = StyleFormat.Text
        Public Property ContentAligment As DataGridViewContentAlignment = DataGridViewContentAlignment.NotSet
        Public Property ContentSpaceChar As Char
        Public Property HeaderAlignment As DataGridViewContentAlignment
            Get
                Return HeaderCell.Style.Alignment
            End Get
            Set(value As DataGridViewContentAlignment)
                HeaderCell.Style.Alignment = value
            End Set
        End Property
        ''' <summary>Whether the user may show the column through the grid's settings.</summary>
        Public Property AllowUserToSee As Boolean = True
        ''' <summary>The column is part of the key of a row (GridView keeps the current row by it).</summary>
        Public Property IsPrimaryKey As Boolean

        ''' <summary>The .NET format string of a style, Nothing for plain text.</summary>
        Public Shared Function FormatOf(style As StyleFormat) As String
            Select Case style
                Case StyleFormat.Date, StyleFormat.D, StyleFormat.Data, StyleFormat.DATE_STYLE, StyleFormat.DateFormat, StyleFormat.DateFormat2,
                     StyleFormat.DateString, StyleFormat.ShortDate, StyleFormat.ShortDateY4, StyleFormat.StyleDate, StyleFormat.FormatDate,
                     StyleFormat.GridDateStyle, StyleFormat.Date_DDMMYYYY, StyleFormat.DateFl1, StyleFormat.DayMonthYear, StyleFormat.DateTime_Format, StyleFormat.DateYearMonthDay
                    ' (DATETIME_FORMAT: the UK card's transfer dates, which the card reads back as dd.MM.yyyy, FrmUK_Contract.SaveUkInfo.vb;
                    ' DateYearMonthDay, a date without its time: the periods of Frm664_RestSelect, read back so by Frm664_PeriodTuner.)
                    Return "dd.MM.yyyy"
                Case StyleFormat.DateTime, StyleFormat.Date_Time, StyleFormat.Date_DateAndTime, StyleFormat.DateTime_DateAndTime,
                     StyleFormat.DateTimeStyle, StyleFormat.StandartDateTime, StyleFormat.DateDMYHms, StyleFormat.G
                    Return "dd.MM.yyyy HH:mm:ss"
                Case StyleFormat.DateTime_DDMMYYYY_HHMM, StyleFormat.DateTimeFix4
                    Return "dd.MM.yyyy HH:mm"
                Case StyleFormat.DateYYYYMMDD
                    Return "yyyy.MM.dd"
                Case StyleFormat.Money, StyleFormat.MoneyString, StyleFormat.Currency, StyleFormat.Decimal, StyleFormat.Float, StyleFormat.BigNumber,
                     StyleFormat.Number2, StyleFormat.Num2, StyleFormat.NumericFormat2Delimetr, StyleFormat.FormatNumber
                    Return "#,##0.00"
                Case StyleFormat.Num3Digits
                    Return "#,##0.000"
                Case StyleFormat.Number, StyleFormat.Numeric, StyleFormat.Numerical, StyleFormat.NumericFormat, StyleFormat.NumericString,
                     StyleFormat.NumberFormat, StyleFormat.NumberStyle, StyleFormat.StyleNumber, StyleFormat.NUMERIC_STYLE, StyleFormat.Number_WithThousandSeparator
                    Return "#,##0.##"
                Case Else
                    Return Nothing
            End Select
        End Function

        ''' <summary>The value as the column shows it; Nothing when its style does not apply to the value.</summary>
        Friend Function FormatValue(value As Object) As String
            Dim format As String = FormatOf(ContentStyle)
            If format Is Nothing OrElse value Is Nothing OrElse IsDBNull(value) Then Return Nothing
            Dim isDateFormat As Boolean = format.Contains("yyyy")
            If TypeOf value Is Date Then
                If isDateFormat Then Return DirectCast(value, Date).ToString(format, CultureInfo.InvariantCulture)
            ElseIf Not isDateFormat AndAlso (TypeOf value Is Decimal OrElse TypeOf value Is Double OrElse TypeOf value Is Single OrElse
                                             TypeOf value Is Integer OrElse TypeOf value Is Long OrElse TypeOf value Is Short OrElse TypeOf value Is Byte) Then
                Return DirectCast(value, IFormattable).ToString(format, CultureInfo.CurrentCulture)
            End If
            Return Nothing
        End Function
    End Class

    ''' <summary>An image column whose header text can be hidden.</summary>
    Public Class GridViewImageColumn
        Inherits DataGridViewImageColumn

        Private _headerText As String = ""
        Private _columnHeaderVisible As Boolean = True

        Public Property ColumnHeaderVisible As Boolean
            Get
                Return _columnHeaderVisible
            End Get
            Set(value As Boolean)
                _columnHeaderVisible = value
                MyBase.HeaderText = If(value, _headerText, "")
            End Set
        End Property

        ''' <summary>The header's text, shown only while ColumnHeaderVisible.</summary>
        Public Shadows Property HeaderText As String
            Get
                Return _headerText
            End Get
            Set(value As String)
                _headerText = value
                MyBase.HeaderText = If(_columnHeaderVisible, value, "")
            End Set
        End Property

        Public Property HeaderAlignment As DataGridViewContentAlignment
            Get
                Return HeaderCell.Style.Alignment
            End Get
            Set(value As DataGridViewContentAlignment)
                HeaderCell.Style.Alignment = value
            End Set
        End Property
    End Class

    ''' <summary>A check box column; a cell without a value shows (and reads as) unchecked.</summary>
    Public Class GridViewDisableCheckBoxColumn
        Inherits DataGridViewCheckBoxColumn

        Public Sub New()
            CellTemplate = New GridViewDisableCheckBoxCell()
        End Sub
    End Class

    ''' <summary>The cell of GridViewDisableCheckBoxColumn: NULL is formatted as False (Mono gives DBNull).</summary>
    Public Class GridViewDisableCheckBoxCell
        Inherits DataGridViewCheckBoxCell

        Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle,
                                                       valueTypeConverter As System.ComponentModel.TypeConverter,
                                                       formattedValueTypeConverter As System.ComponentModel.TypeConverter,
                                                       context As DataGridViewDataErrorContexts) As Object
            If value Is Nothing OrElse IsDBNull(value) Then value = False
            Return MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context)
        End Function
    End Class

End Namespace
