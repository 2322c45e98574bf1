' Calendar picker that receives an initial date as a dd.MM.yyyy string and returns the choice
' through sDate. Clicking a date stores it in the same format and closes the form. Cancel sets
' sDate to an empty string before closing.
Option Strict Off
Imports ELSANOR.Common

Public NotInheritable Class FrmMonth

    Dim _sDate As String = ""
    Dim _PrDateTime As Boolean = False


    Sub New(ByRef sDate As String, Optional PrDateTime As Boolean = False)
        InitializeComponent()

        _sDate = sDate
        _PrDateTime = PrDateTime

    End Sub


    Private Sub FrmMonth_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        MonthCalendar.TodayDate = gBaseDate
        MonthCalendar.MinDate = Convert_DDdotMMdotYYYY_To_Date("01.01.1900")
        ' When PrDateTime is true, the upper limit widens to DateTimePicker.MaximumDateTime.
        ' Otherwise it uses the fixed earlier bound.
        If _PrDateTime = True Then
            MonthCalendar.MaxDate = DateTimePicker.MaximumDateTime
        Else
            MonthCalendar.MaxDate = Convert_DDdotMMdotYYYY_To_Date("05.06.2079")
        End If

        ' A blank input date leaves the calendar on its default selection.
        If _sDate.Trim.Length > 0 Then
            MonthCalendar.SetDate(Common.Convert_DDdotMMdotYYYY_To_Date(_sDate))
        End If
    End Sub


    Property sDate() As String
        Get
            Return _sDate
        End Get
        Private Set(ByVal Value As String)
            _sDate = Value
        End Set
    End Property

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        _sDate = ""
        Me.Close()
    End Sub


    Private Sub MonthCalendar_DateSelected(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar.DateSelected
        _sDate = Format(MonthCalendar.SelectionRange.Start, "dd.MM.yyyy")
        Me.Close()
    End Sub

End Class
