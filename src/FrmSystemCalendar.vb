' Loads one bank's calendar entries into an in-memory array, bolds the non-working days on a
' MonthCalendar, and lets the user mark the selected date as a working or non-working day with a
' note. On load, ReadSystemCalendar fills aBCCAS_Calendar, then every day in the allowed range is
' bolded when its stored status is "H" or, with no stored row, it falls on Saturday or Sunday.
' DateChanged uses the same lookup and weekend rule to set the label, radio buttons and note.
' Saving runs a stored procedure and, on success, rereads the array and rebolds the date.
Imports System.Data.SqlClient

Public Class FrmSystemCalendar

    ''' <summary>
    ''' One calendar row: the date, a status code where "H" means non-working and anything else is
    ''' treated as working, and a free-text note.
    ''' </summary>
    Private Structure BCCAS_Calendar

        Dim DATE_HW As Date
        Dim STATUS As String
        Dim PRIM As String

    End Structure

    ''' <summary>
    ''' Valid entries are at indexes 0 to UBound-1 and the last slot is always empty, so UBound = 0
    ''' means no stored rows.
    ''' </summary>
    Private aBCCAS_Calendar() As BCCAS_Calendar

    ''' <summary>
    ''' Shows the selected date with its weekday name and sets the radio buttons and note from the
    ''' stored row, or from the weekend rule when no row exists.
    ''' </summary>
    Private Sub MonthCalendar1_DateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateChanged

        Dim W_Date As Date
        Dim W_DW As Integer
        Dim W_D_W As String = ""

        W_Date = MonthCalendar1.SelectionStart

        Dim W_Index As Integer
        Dim W_Day As String = ""

        'Неделя начинается с понедельника
        W_DW = DatePart(DateInterval.Weekday, W_Date, vbMonday)

        Select Case W_DW
            Case 1
                W_D_W = "Понедельник"
            Case 2
                W_D_W = "Вторник"
            Case 3
                W_D_W = "Среда"
            Case 4
                W_D_W = "Четверг"
            Case 5
                W_D_W = "Пятница"
            Case 6
                W_D_W = "Суббота"
            Case 7
                W_D_W = "Воскресенье"
        End Select

        lblSelectedDate.Text = Format(W_Date, "Long Date") & " - " & W_D_W

        lblSelectedDate.Refresh()

        If UBound(aBCCAS_Calendar) > 0 Then
            For W_Index = 0 To UBound(aBCCAS_Calendar) - 1
                ' This is a full Date comparison, so a stored value with a time part will not
                ' match the midnight SelectionStart.
                If aBCCAS_Calendar(W_Index).DATE_HW = W_Date Then
                    W_Day = aBCCAS_Calendar(W_Index).STATUS
                    tbPrim.Text = aBCCAS_Calendar(W_Index).PRIM
                    Exit For
                End If
            Next
        End If

        ' With no stored row, or a blank status, the note is cleared and Saturday or Sunday counts
        ' as a holiday.
        If W_Day.Trim.Length = 0 Then
            tbPrim.Text = ""

            'СУББОТА = 6, ВОСКРЕСЕНЬЕ = 7
            If (W_DW = 6) Or (W_DW = 7) Then
                W_Day = "H"
            Else
                W_Day = "W"
            End If
        End If

        ' Only "H" selects the non-working button; any other status shows as a working day.
        If W_Day = "H" Then
            rbNoWorkDay.Checked = True
            rbWorkDay.Checked = False
        Else
            rbNoWorkDay.Checked = False
            rbWorkDay.Checked = True
        End If

    End Sub

    Private Sub MonthCalendar1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthCalendar1.DateSelected

    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub FrmSystemCalendar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim ds As DataSet = New DataSet
        Dim Index As Integer
        Dim W_Date As Date
        Dim W_DW As Integer
        Dim W_Day As String = ""
        Dim W_From_Date As Date
        Dim W_To_Date As Date

        ' Audit users can browse the calendar but cannot save.
        If BCCAS.Current.User.IsAUDIT Then
            btnSave.Enabled = False
        End If

        W_From_Date = DateSerial(2004, 6, 1)
        ' The upper bound is two years from the current moment, including the current time of day.
        W_To_Date = DateAdd(DateInterval.Year, 2, Now())

        ' Max года в календаре
        MonthCalendar1.MaxDate = W_To_Date

        ' Min года в календаре
        MonthCalendar1.MinDate = W_From_Date

        ' With one-day selection, SelectionStart is the only date that Save and DateChanged act
        ' on.
        MonthCalendar1.MaxSelectionCount = 1

        ReDim aBCCAS_Calendar(0)

        ReadSystemCalendar()

        MonthCalendar1.RemoveAllAnnuallyBoldedDates()
        MonthCalendar1.RemoveAllMonthlyBoldedDates()
        MonthCalendar1.RemoveAllBoldedDates()

        W_Date = W_From_Date
        W_Day = ""

        ' Applies the same rule as DateChanged to every day from the minimum to the maximum date,
        ' with a linear search of the array for each day.
        Do While W_Date <= W_To_Date

            If UBound(aBCCAS_Calendar) > 0 Then
                For Index = 0 To UBound(aBCCAS_Calendar) - 1
                    If aBCCAS_Calendar(Index).DATE_HW = W_Date Then
                        W_Day = aBCCAS_Calendar(Index).STATUS
                        Exit For
                    End If
                Next
            End If

            If W_Day.Trim.Length = 0 Then
                W_DW = DatePart(DateInterval.Weekday, W_Date, vbMonday)
                If (W_DW = 6) Or (W_DW = 7) Then
                    W_Day = "H"
                Else
                    W_Day = "W"
                End If
            End If

            If W_Day = "H" Then
                MonthCalendar1.AddBoldedDate(W_Date)
            End If

            ' Resetting the status here keeps one day's stored value from carrying over to the
            ' next day.
            W_Day = ""
            W_Date = DateAdd(DateInterval.Day, 1, W_Date)

        Loop

        MonthCalendar1.UpdateBoldedDates()

        ' Selects today; when this changes the selection, DateChanged fills the label and buttons.
        MonthCalendar1.SetDate(Now())

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub MonthCalendar1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthCalendar1.LostFocus

    End Sub

    Private Sub MonthCalendar1_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthCalendar1.LocationChanged

    End Sub

    Private Sub MonthCalendar1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MonthCalendar1.Validated

    End Sub

    ''' <summary>
    ''' Sends the selected date, the status from the radio buttons and the note to CALENDAR_UPDATE,
    ''' then reads its return code from the first result row.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim ds As DataSet = New DataSet
        Dim PRC As Integer

        Try

            Dim strSelectCMD As String = "EXECUTE CALENDAR_UPDATE @BANK_ID  = " & gBANK_ID.ToString & ", @DATE_HW  = " & _
                FormatDateForSQL(FormatDateForDDdotMMdotYYYY(MonthCalendar1.SelectionStart)) & _
                ",  @STATUS   = '" & IIf(rbWorkDay.Checked, "W", "H") & "'," & " @PRIM     = @P_PRIM" & "," & _
                " @RC       = 0"

            Dim sqlAdapter As SqlDataAdapter = New SqlDataAdapter(strSelectCMD, gConString)

            ' A blank note is sent as NULL, which ReadSystemCalendar reads back as "".
            sqlAdapter.SelectCommand.Parameters.AddWithValue("@P_PRIM", IIf(tbPrim.Text.Trim.Length = 0, DBNull.Value, tbPrim.Text.Trim))
            sqlAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            sqlAdapter.Fill(ds)

            PRC = CType(ds.Tables(0).Rows(0)("RC"), Integer)

            ' RC 10 shows an error and RC 0 applies the change locally; any other code does
            ' nothing.
            Select Case PRC
                Case 10
                    MsgError("Ошибка коррекции Календаря системы.", Text)
                Case 0

                    ' Rereading the array lets later DateChanged lookups see the saved status and
                    ' note.
                    ReDim aBCCAS_Calendar(0)
                    ReadSystemCalendar()

                    ' Only the saved date is rebolded, without rescanning the whole range.
                    If rbWorkDay.Checked Then
                        MonthCalendar1.RemoveBoldedDate(MonthCalendar1.SelectionStart)
                    Else
                        MonthCalendar1.AddBoldedDate(MonthCalendar1.SelectionStart)
                    End If

                    MonthCalendar1.UpdateBoldedDates()

                    MsgBox("Изменения внесены в Календарь системы.", MsgBoxStyle.Information, Text)
            End Select

        Catch ex As Exception
            MsgError("Ошибка коррекции Календаря системы." & vbCrLf & ex.ToString, Text)
        Finally
            ' Finally runs after success and after an error, so gConString is closed in both
            ' cases.
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds aBCCAS_Calendar from CALENDAR_SELECT for gBANK_ID and keeps the empty trailing
    ''' slot.
    ''' </summary>
    Private Sub ReadSystemCalendar()

        Dim ds As DataSet = New DataSet
        Dim Index As Integer

        ReDim aBCCAS_Calendar(0)

        Try

            Dim strSelectCMD As String = "EXECUTE  CALENDAR_SELECT @BANK_ID = " & gBANK_ID.ToString
            Dim sqlAdapter As SqlDataAdapter = New SqlDataAdapter(strSelectCMD, gConString)

            sqlAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            sqlAdapter.Fill(ds)

            If ds.Tables(0).Rows.Count > 0 Then
                For Index = 0 To ds.Tables(0).Rows.Count - 1
                    ' The array grows one slot per row and the row is written to the slot before
                    ' the new last one. For example, with UBound 0 the first row makes UBound 1
                    ' and is written to index 0.
                    ReDim Preserve aBCCAS_Calendar(UBound(aBCCAS_Calendar) + 1)
                    aBCCAS_Calendar(UBound(aBCCAS_Calendar) - 1).DATE_HW = ds.Tables(0).Rows(Index)("DATE_HW")
                    aBCCAS_Calendar(UBound(aBCCAS_Calendar) - 1).STATUS = ds.Tables(0).Rows(Index)("STATUS")

                    ' A NULL note is stored as "", so the note box never receives DBNull.
                    If IsDBNull(ds.Tables(0).Rows(Index)("PRIM")) Then
                        aBCCAS_Calendar(UBound(aBCCAS_Calendar) - 1).PRIM = ""
                    Else
                        aBCCAS_Calendar(UBound(aBCCAS_Calendar) - 1).PRIM = ds.Tables(0).Rows(Index)("PRIM")
                    End If
                Next
            End If

        Catch ex As Exception
            ' Rows read before the error stay in the array, and dates without a row fall back to
            ' the weekend rule.
            MsgError("Ошибка чтения информации из таблицы Календаря системы ( таблица CALENDAR )." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Sub

End Class
