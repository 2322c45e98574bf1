' Works as a date calculator with three independent sections: the gap between DateTimePicker1 and
' DateTimePicker2 shown in Label1, DateTimePicker4 plus a day count from TextBox1 written to
' DateTimePicker3, and DateTimePicker6 plus a month count from TextBox2 written to
' DateTimePicker5. Calendar arithmetic is done locally with the Visual Basic DateDiff/DateAdd
' functions. Working-day variants call the stored procedures dbo.DATE_DIFF_WORK_DAYS and
' dbo.DATE_ADD_WORK_DAYS through BCCAS with the current bank ID. No calculate button exists: every
' picker change, text change or radio toggle recomputes its section at once. Enter handlers move
' focus through the controls like Tab.
Imports BCCAS
Imports System.Data.SqlClient

Public Class FrmTimerCalc

    ''' <summary>
    ''' DateTimePicker1 is always passed as the later date (DateVal / dDATE_END) and DateTimePicker2
    ''' as the earlier one, so a positive result means picker 1 is after picker 2.
    ''' </summary>
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged
        If (RBCalenDays.Checked) Then
            Label1.Text = CalcTimer(DateTimePicker1.Value, DateTimePicker2.Value)
        Else
            Label1.Text = DateDiffInDaysWork(DateTimePicker1.Value, DateTimePicker2.Value)
        End If
    End Sub

    ''' <summary>
    ''' Returns DateVal minus DateVal2 in days as text, e.g. DateVal = 10 March and DateVal2 = 1
    ''' March (both midnight) gives "9", and swapping them gives "-9".
    ''' </summary>
    Private Function CalcTimer(ByVal DateVal As DateTime, ByVal DateVal2 As DateTime) As String
        CalcTimer = DateDiff(DateInterval.Day, DateVal2, DateVal).ToString
    End Function

    ''' <summary>
    ''' A negative day count moves backwards, e.g. 1 March with days = 30 gives 31 March, and with
    ''' days = -1 gives 28 or 29 February.
    ''' </summary>
    Private Function CalcTimerDay(ByVal DateVal As DateTime, ByVal days As Double) As DateTime
        CalcTimerDay = DateAdd(DateInterval.Day, days, DateVal)
    End Function

    ''' <summary>
    ''' Writes straight into DateTimePicker5 instead of returning a value; DateAdd by month keeps
    ''' the day number but clamps it to the target month's end, so 31 January plus 1 gives the last
    ''' day of February.
    ''' </summary>
    Private Sub CalcTimerMounth(ByVal DateVal As DateTime, ByVal mounth As Double)
        DateTimePicker5.Value = DateAdd(DateInterval.Month, mounth, DateVal)
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged
        If (RBCalenDays.Checked) Then
            Label1.Text = CalcTimer(DateTimePicker1.Value, DateTimePicker2.Value)
        Else
            Label1.Text = DateDiffInDaysWork(DateTimePicker1.Value, DateTimePicker2.Value)
        End If
    End Sub

    ''' <summary>
    ''' A blank TextBox1 counts as zero days; calendar mode converts the text to Double, working-day
    ''' mode hands the string to DatePlusDaysWork for its own parsing.
    ''' </summary>
    Private Sub DateTimePicker4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker4.ValueChanged
        If (RBCalenDays1.Checked) Then
            DateTimePicker3.Value = CalcTimerDay(DateTimePicker4.Value, IIf(TextBox1.Text.Trim.Length = 0, 0, CDbl(TextBox1.Text)))
        Else
            DateTimePicker3.Value = DatePlusDaysWork(DateTimePicker4.Value, IIf(TextBox1.Text.Trim.Length = 0, "0", TextBox1.Text))
        End If
    End Sub

    Private Sub DateTimePicker6_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker4.ValueChanged

        CalcTimerDay(DateTimePicker6.Value, IIf(TextBox2.Text.ToString.Length = 0, "0", TextBox2.Text))
    End Sub

    ''' <summary>
    ''' Blank or non-numeric text is replaced by "0"; that assignment fires this handler again,
    ''' which then sets DateTimePicker3 equal to DateTimePicker4. In working-day mode a value such
    ''' as "1.5" passes IsNumeric but fails the Integer parse in DatePlusDaysWork, so the date is
    ''' left unchanged.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If (TextBox1.Text.Trim.Length = 0) Then TextBox1.Text = "0"
        If (IsNumeric(TextBox1.Text)) Then
            If (RBCalenDays1.Checked) Then
                DateTimePicker3.Value = CalcTimerDay(DateTimePicker4.Value, CDbl(TextBox1.Text))
            Else
                DateTimePicker3.Value = DatePlusDaysWork(DateTimePicker4.Value, TextBox1.Text)
            End If
        Else
            TextBox1.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Text boxes get "0" before the pickers are set, so the ValueChanged handlers fired by the
    ''' assignments below already find a numeric count.
    ''' </summary>
    Private Sub FrmTimerCalc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = "0"
        TextBox2.Text = "0"
        ' Rebuilding the date from year, month and day of Now drops the time of day, so all
        ' pickers hold midnight and the initial difference is 0; the week arguments do not affect
        ' these three parts.
        Me.DateTimePicker1.Value = DateSerial(DatePart(DateInterval.Year, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1), _
                                              DatePart(DateInterval.Month, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1), _
                                              DatePart(DateInterval.Day, Now, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1))

        ' Each assignment fires that picker's ValueChanged handler, recomputing its section with
        ' the current radio states.
        DateTimePicker2.Value = DateTimePicker1.Value
        DateTimePicker4.Value = DateTimePicker1.Value
        DateTimePicker6.Value = DateTimePicker1.Value

        RBFullFormat.Checked = True
        RBShortFormat.Checked = False
        RBCalenDays.Checked = True
        RBCalenDays1.Checked = True
        RBWorkDays.Checked = False
        RBWorkDays1.Checked = False
        ' The result pickers are disabled because their values are only written by the
        ' calculations.
        DateTimePicker3.Enabled = False
        DateTimePicker5.Enabled = False

        ' Appends today's date in short form to the caption, showing what the short format looks
        ' like.
        RBShortFormat.Text = RBShortFormat.Text & " " & Format(Now, "Short Date")

        Common.SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Fires both when the short option gains and when it loses its check; the decision is read
    ''' from RBFullFormat, so either transition ends in the matching format.
    ''' </summary>
    Private Sub RBShortFormat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBShortFormat.CheckedChanged
        ChangeFormatDate(RBFullFormat)
    End Sub
    ''' <summary>
    ''' Only the display format of the six pickers changes; their values stay the same.
    ''' </summary>
    Private Sub ChangeFormatDate(ByVal RbFull As RadioButton)
        If (RbFull.Checked) Then
            RBShortFormat.Checked = False
            DateTimePicker4.Format = DateTimePickerFormat.Long
            DateTimePicker2.Format = DateTimePickerFormat.Long
            DateTimePicker1.Format = DateTimePickerFormat.Long
            DateTimePicker3.Format = DateTimePickerFormat.Long
            DateTimePicker5.Format = DateTimePickerFormat.Long
            DateTimePicker6.Format = DateTimePickerFormat.Long
        Else
            DateTimePicker4.Format = DateTimePickerFormat.Short
            DateTimePicker2.Format = DateTimePickerFormat.Short
            DateTimePicker1.Format = DateTimePickerFormat.Short
            DateTimePicker3.Format = DateTimePickerFormat.Short
            DateTimePicker5.Format = DateTimePickerFormat.Short
            DateTimePicker6.Format = DateTimePickerFormat.Short
        End If
    End Sub
    ''' <summary>
    ''' Mirrors TextBox1's handling: blank or non-numeric text becomes "0", which re-fires this
    ''' handler and sets DateTimePicker5 equal to DateTimePicker6.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Len(Trim(TextBox2.Text)) = 0 Then
            TextBox2.Text = "0"
        End If
        If IsNumeric(TextBox2.Text) Then
            CalcTimerMounth(DateTimePicker6.Value, CDbl(TextBox2.Text))
        Else
            TextBox2.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' The IIf result is an Object and is converted to Double on the call; TextBox2 is kept numeric
    ''' by its TextChanged handler.
    ''' </summary>
    Private Sub DateTimePicker6_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker6.ValueChanged
        CalcTimerMounth(DateTimePicker6.Value, IIf(TextBox2.Text.Trim.Length = 0, "0", TextBox2.Text))
    End Sub

    ''' <summary>
    ''' Marking the carriage return handled stops the character from being processed further.
    ''' </summary>
    Private Sub FrmTimerCalc_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter acts like Tab: SelectNextControl moves forward through tab stops, including nested
    ''' controls, and wraps from the last control to the first.
    ''' </summary>
    Private Sub RBShortFormat_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RBShortFormat.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub RBFullFormat_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RBFullFormat.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub DateTimePicker1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub DateTimePicker2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub DateTimePicker4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker4.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub DateTimePicker3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker3.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub DateTimePicker6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker6.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub DateTimePicker5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker5.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub DateTimePicker8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub DateTimePicker7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Function DateDiffInDaysWork(ByVal dDATE_END As DateTime, ByVal dDATE_START As DateTime) As String
        Dim strDateInDaysWork As String = ""
        Dim cmdDATE_DIFF_WORK_DAYS As SqlCommand
        Dim strectError As BCCAS.Security.ExecuteFunctionInfo
        Dim sqPars As SqlParameterCollection

        ' The bank ID parameter scopes the working-day calendar used by the procedure to the
        ' current bank.
        cmdDATE_DIFF_WORK_DAYS = BCCAS.Current.Sql.NewSqlCommand("dbo.DATE_DIFF_WORK_DAYS", CommandType.StoredProcedure)
        sqPars = cmdDATE_DIFF_WORK_DAYS.Parameters
        sqPars.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        sqPars.AddWithValue("@DATE_START", dDATE_START)
        sqPars.AddWithValue("@DATE_END", dDATE_END)

        ' The result is requested as an Int; Status, Error.Message and ReturnValue are then read
        ' from the returned info.
        strectError = BCCAS.Security.Sql.ExecuteFunction(cmdDATE_DIFF_WORK_DAYS, SqlDbType.Int)

        If strectError.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при расчёте даты: " & strectError.Error.Message, _
                                "Расчёт числа рабочих дней между датами")
        Else
            strDateInDaysWork = strectError.ReturnValue
        End If
        Return strDateInDaysWork
    End Function

    Private Function DatePlusDaysWork(ByVal FDate As DateTime, ByVal Days As String) As DateTime

        ' Starting from FDate means a failed database call also returns the start date, after the
        ' error box.
        Dim DatePlusDaysW As DateTime = FDate
        If Days.Trim.Length = 0 Or Days.Trim = "0" Then
            DatePlusDaysWork = FDate
            Exit Function
        End If

        Dim DayCount As Integer
        If Not Integer.TryParse(Days.Trim, DayCount) Then
            DatePlusDaysWork = FDate
            Exit Function
        End If

        Dim cmdDATE_ADD_WORK_DAYS As SqlCommand
        Dim strectError As BCCAS.Security.ExecuteFunctionInfo
        Dim sqPars As SqlParameterCollection

        cmdDATE_ADD_WORK_DAYS = BCCAS.Current.Sql.NewSqlCommand("dbo.DATE_ADD_WORK_DAYS", CommandType.StoredProcedure)
        sqPars = cmdDATE_ADD_WORK_DAYS.Parameters
        sqPars.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        sqPars.AddWithValue("@DATE", FDate)
        sqPars.AddWithValue("@N_DAYS", DayCount)

        ' The return is requested as SmallDateTime and converted with CDate before being returned.
        strectError = BCCAS.Security.Sql.ExecuteFunction(cmdDATE_ADD_WORK_DAYS, SqlDbType.SmallDateTime)

        If strectError.Status <> 0 Then
            BCCAS.Message.Error("Ошибка при расчёте даты: " & strectError.Error.Message, _
                                "Расчёт даты, отстоящей на заданное число дней")
        Else
            DatePlusDaysW = CDate(strectError.ReturnValue)
        End If
        Return DatePlusDaysW
    End Function

    ''' <summary>
    ''' The calendar and working-day options each recompute Label1 from their own check state, so
    ''' either handler produces the result for whichever option is now checked.
    ''' </summary>
    Private Sub RBCalenDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBCalenDays.CheckedChanged
        If (RBCalenDays.Checked) Then
            Label1.Text = CalcTimer(DateTimePicker1.Value, DateTimePicker2.Value)
        Else
            Label1.Text = DateDiffInDaysWork(DateTimePicker1.Value, DateTimePicker2.Value)
        End If
    End Sub

    Private Sub RBWorkDays_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBWorkDays.CheckedChanged
        If (RBWorkDays.Checked) Then
            Label1.Text = DateDiffInDaysWork(DateTimePicker1.Value, DateTimePicker2.Value)
        Else
            Label1.Text = CalcTimer(DateTimePicker1.Value, DateTimePicker2.Value)
        End If
    End Sub

    Private Sub FrmTimerCalc_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
    End Sub

    Private Sub DateTimePicker3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker3.ValueChanged

    End Sub

    ''' <summary>
    ''' Same pattern for the add-days section, driven by RBCalenDays1 and RBWorkDays1 and writing
    ''' DateTimePicker3.
    ''' </summary>
    Private Sub RBCalenDays1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBCalenDays1.CheckedChanged
        If (RBCalenDays1.Checked) Then
            DateTimePicker3.Value = CalcTimerDay(DateTimePicker4.Value, CDbl(IIf(TextBox1.Text.Trim.Length = 0, 0, CDbl(TextBox1.Text))))
        Else
            DateTimePicker3.Value = DatePlusDaysWork(DateTimePicker4.Value, IIf(TextBox1.Text.Trim.Length = 0, "0", TextBox1.Text))
        End If
    End Sub

    Private Sub RBWorkDays1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBWorkDays1.CheckedChanged
        If (RBWorkDays1.Checked) Then
            DateTimePicker3.Value = DatePlusDaysWork(DateTimePicker4.Value, IIf(TextBox1.Text.Trim.Length = 0, "0", TextBox1.Text))
        Else
            DateTimePicker3.Value = CalcTimerDay(DateTimePicker4.Value, CDbl(IIf(TextBox1.Text.Trim.Length = 0, 0, CDbl(TextBox1.Text))))
        End If
    End Sub


End Class
