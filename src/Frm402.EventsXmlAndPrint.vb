' Prepares, exports and prints the 0409402 report from the values entered on this form. CreateXml
' sends the period, signatories and options to a stored procedure and writes the returned XML to
' the folder in tbPath. PrintMonthOtchet402 copies the form inputs into report fields and opens
' FrmReportViewer; its branch counts come from the marked grid rows and from a database function.
' The fields sMonth and sYear are recomputed from the month combo by several handlers, and
' CountFilialsInclude reads them. The remaining handlers move focus on Enter, keep the bank grid
' selection, and keep paired combos and text boxes in step.
Imports System.Data.SqlClient

Partial Public Class Frm402
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Events"

    ''' <summary>
    ''' The viewer is shown modally with its Tag set to the string "Frm402" before the call, so this
    ''' handler returns only after that dialog is closed.
    ''' </summary>
    Private Sub btnViewTelex_Click(sender As System.Object, e As System.EventArgs) Handles btnViewTelex.Click
        Dim frmSTC As FrmViewSendToCB = New FrmViewSendToCB
        frmSTC.Tag = "Frm402"
        frmSTC.ShowDialog()
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' Returns the first day of the month after the selected one, as dd.MM.yyyy. It also overwrites
    ''' the fields sMonth and sYear. For month index 4 and year text Y, sMonth is "05" and the
    ''' result is "01.06.Y".
    ''' </summary>
    Private Function GetOtchetDate() As String
        'Определение даты, которой будет соответствовать отчёт
        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & (cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        sYear = cmbYear.Text.Trim
        ' December rolls over into January of the next year: "12" with year Y gives "01.01.(Y+1)".
        ' CInt throws if the year text is not numeric.
        If sMonth = "12" Then
            GetOtchetDate = "01.01." & (CInt(sYear) + 1).ToString()
        Else
            GetOtchetDate = "01." & (CInt(sMonth) + 1).ToString().PadLeft(2, "0"c) & "." & sYear
        End If
    End Function

    ''' <summary>
    ''' Both combos show the same rows, but cmbTUName is bound to a copy of the table. Two controls
    ''' bound to one object share a single binding position, and the copy keeps their positions
    ''' separate. The two TU text-change handlers below match the combos to each other by Code.
    ''' </summary>
    Private Sub FillTU()
        Dim tbl = VK.ReadTU
        cmbTUCode.Items.Clear()
        cmbTUName.Items.Clear()
        cmbTUCode.DataSource = tbl
        cmbTUName.DataSource = tbl.Copy
        ' Both combos start with nothing selected, so CreateXml sends DBNull for @TU_CODE until a
        ' code is chosen.
        cmbTUCode.SelectedIndex = -1
        cmbTUName.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Runs dbo.F402_EXPORT_XML and saves its XML output as a file in the tbPath folder. Returns
    ''' the full file path only when the command succeeds, the procedure returns 0 and the file is
    ''' written. Every other path shows an error and returns "".
    ''' </summary>
    Private Function CreateXml(pYear As String, pMonth As String, intCountFilial As Integer) As String
        'вызов storedProcedure для создания таблицы данных по отчёту
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.F402_EXPORT_XML", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@UID", BCCAS.Current.User.UID)
            .AddWithValue("@YEAR", pYear)
            .AddWithValue("@MONTH", pMonth)
            ' The signing date is parsed from tbDATA with the exact pattern dd.MM.yyyy, so the
            ' text box must already hold a date in that form.
            .AddWithValue("@D_SIGN", BCCAS.Convert.Date.FromString(tbDATA.Text, "dd.MM.yyyy"))
            .AddWithValue("@HEAD_FIO", cmbFIO_BOSS.Text.Trim())
            .AddWithValue("@HEAD_DOL", tbDOL_BOSS.Text.Trim())
            .AddWithValue("@EXECUTOR_FIO", cmbFIO_ISPOLNITEL.Text.Trim())
            ' Optional fields that are blank after trimming are sent as DBNull rather than as
            ' empty strings. The same rule applies to e-mail, note and TU code.
            .AddWithValue("@EXECUTOR_DOL", If(tbDOL_ISPOLNITEL.Text.Trim.Length > 0, tbDOL_ISPOLNITEL.Text.Trim(), DBNull.Value))
            .AddWithValue("@EXECUTOR_TEL", tbTELEFON.Text.Trim())
            .AddWithValue("@EXECUTOR_EMAIL", If(tbE_MAIL.Text.Trim.Length > 0, tbE_MAIL.Text.Trim(), DBNull.Value))
            .AddWithValue("@PRIM", If(tbFTX.Text.Trim.Length > 0, tbFTX.Text.Trim(), DBNull.Value))
            .AddWithValue("@TU_CODE", If(cmbTUCode.Text.Trim.Length > 0, cmbTUCode.Text.Trim(), DBNull.Value))
            .AddWithValue("@COUNT_FIL", intCountFilial)
            ' Two output parameters carry the result: the file name (up to 50 characters) and the
            ' XML body. Both are read after execution.
            .Add("@XML_FILENAME", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
            .Add("@XML_CONTENT", SqlDbType.Xml).Direction = ParameterDirection.Output
        End With
        Dim exec = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If exec.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            ' A non-zero return value from the procedure counts as a failure. It gets the generic
            ' message below, without exception detail.
            If exec.ReturnValue = 0 Then
                ' Trailing backslashes and null characters are trimmed from tbPath before exactly
                ' one "\" is added. For example, "D:\Rep\\" plus name N gives "D:\Rep\N".
                Dim strXMLFileName = tbPath.Text.TrimEnd(New Char() {"\"c, CChar(vbNullChar)}) & "\" & cmd.Parameters("@XML_FILENAME").Value.ToString
                Dim strXMLContent = cmd.Parameters("@XML_CONTENT").Value.ToString
                Try
                    ' The XML is parsed with whitespace preserved, so the file keeps the layout
                    ' returned by the procedure.
                    Dim d = XDocument.Parse(strXMLContent, LoadOptions.PreserveWhitespace)
                    ' The declaration is replaced so that Save writes the file in the windows-1251
                    ' encoding named here.
                    d.Declaration = New XDeclaration("1.0", "windows-1251", Nothing)
                    d.Save(strXMLFileName, SaveOptions.None)
                    Return strXMLFileName
                Catch ex As Exception
                    BCCAS.Message.[Error]("Ошибка при создании xml файла отчёта на файловой системе.", ex, "")
                    Return ""
                End Try
            Else
                BCCAS.Message.[Error]("Ошибка при формировании xml файла отчёта по форме 0409402.", "")
            End If
        Else
            ' The command itself failed to execute, so the error object from the execution result
            ' is passed on to the message.
            BCCAS.Message.[Error]("Ошибка при формировании xml файла отчёта по форме 0409402.", exec.[Error], "")
        End If
        Return ""
    End Function


#Region "Печать отчёта"



    ''' <summary>
    ''' Opens the warnings file F402WARN.TXT from the protocol directory in Notepad. It first checks
    ''' that gPathProtokol is set and that the directory exists, and tells the user which setting is
    ''' missing.
    ''' </summary>
    Private Sub btnProtokol_Click(sender As System.Object, e As System.EventArgs) Handles btnProtokol.Click
        Dim strMessage As String = ""
        Dim PathFile As String = ""

        If Len(Trim(gPathProtokol)) = 0 Then
            If Len(Trim(gPathProtokol)) = 0 Then
                strMessage = strMessage & "Не указан путь к каталогу протоколов." & vbCrLf
            End If
            strMessage = strMessage & "Укажите каталог для протоколов (пункт главного меню Файл -> Настройка -> Рабочие каталоги -> раздел ""Прочие каталоги для хранения и обработки информации"")." & vbCrLf & _
                         "Повторите действия по подготовке информации для отчёта по форме 0409402."
            MsgBox(strMessage, MsgBoxStyle.Information, Me.Text)
            Return
        End If


        ' Dir with the Directory attribute returns an empty name when the configured path does not
        ' exist.
        If Len(Trim(Dir(gPathProtokol, FileAttribute.Directory))) = 0 Then
            Beep()
            MsgBox("Каталог для протоколов (указанный в настройке рабочих каталогов) не найден.", MsgBoxStyle.Information, Me.Text)
            Return
        End If

        Try
            ' Adds a trailing backslash when the trimmed path lacks one, so the file name can be
            ' appended directly.
            If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
                PathFile = gPathProtokol & "\"
            Else
                PathFile = gPathProtokol
            End If

            If IO.File.Exists(PathFile & "F402WARN.TXT") Then
                ' The path is quoted in case it contains spaces. NormalNoFocus opens Notepad
                ' without taking focus from this form.
                Shell("notepad.exe """ & PathFile & "F402WARN.TXT""", AppWinStyle.NormalNoFocus)
            Else
                ' A missing file means the preparation step has not produced its warnings yet, as
                ' the message tells the user.
                MsgBox("Сначала необходимо запустить на выполнение, подготовку информации для отчёта.", MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As Exception
            MsgError("Ошибка при открытии файла." & PathFile & "F402WARN.TXT" & vbCrLf & ex.ToString, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Collects the form inputs into the report fields and opens the viewer for the selected month.
    ''' Users whose network number is not "000" are warned first and may cancel.
    ''' </summary>
    Private Sub PrintMonthOtchet402()
        Dim MonthName As String = ""
        Dim Kvarth As Boolean = False

        If gUserNSet <> "000" Then
            Dim intReply As Integer
            intReply = MsgBox("Внимание !!!" + vbCrLf + vbCrLf + "Вы не имеете доступа ко всей информации." + vbCrLf + "Ваш сетевой номер - """ + gUserNSet + """" + vbCrLf + vbCrLf + "Отчёт, содержащий всю информацию, формируется Пользователем с сетевым номером - ""000""." + vbCrLf + vbCrLf + "Продолжить формирование отчёта ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, Me.Text)
            If intReply <> MsgBoxResult.Ok Then
                Exit Sub
            End If
        End If

        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & (cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
        sYear = cmbYear.Text.Trim

        ' Sets the Russian month name for the viewer title. Kvarth is True only for the
        ' quarter-end months 03, 06, 09 and 12.
        Select Case sMonth.Trim
            Case "01"
                MonthName = "январь"
            Case "02"
                MonthName = "февраль"
            Case "03"
                MonthName = "март"
                Kvarth = True
            Case "04"
                MonthName = "апрель"
            Case "05"
                MonthName = "май"
            Case "06"
                MonthName = "июнь"
                Kvarth = True
            Case "07"
                MonthName = "июль"
            Case "08"
                MonthName = "август"
            Case "09"
                MonthName = "сентябрь"
                Kvarth = True
            Case "10"
                MonthName = "октябрь"
            Case "11"
                MonthName = "ноябрь"
            Case "12"
                MonthName = "декабрь"
                Kvarth = True
        End Select

        Try

            MonthForRep = sMonth.Trim
            YearForRep = sYear.Trim

            ' tbDATA is split by fixed positions for the pattern dd.MM.yyyy: day from 0, month
            ' from 3, year from 6. Shorter text makes Substring throw, and the Catch below handles
            ' it.
            DateRunRep = tbDATA.Text.Trim.Substring(0, 2)
            MonthRunRep = tbDATA.Text.Trim.Substring(3, 2)
            YearRunRep = tbDATA.Text.Trim.Substring(6, 4)

            DolOtvLico = tbDOL_BOSS.Text.Trim
            OtvLico = cmbFIO_BOSS.Text.Trim
            Ispolnit = cmbFIO_ISPOLNITEL.Text.Trim
            Telefon = tbTELEFON.Text.Trim

            ' sMonth and sYear were set just above, and CountFilialsInclude reads them, so they
            ' must be assigned before this call.
            BanksCount = CountFilials()
            BanksIncludeCount = CountFilialsInclude()

            ' When the four characters from position 5 of gBankRegNumber are anything other than
            ' "0000", both counts are blanked.
            If gBankRegNumber.Substring(5, 4) <> "0000" Then
                BanksCount = ""
                BanksIncludeCount = ""
            End If

            Dim sf As New FrmReportViewer()
            sf.Text = "Отчёт по форме 0409402 за " & MonthName & " " & sYear.Trim & " г."
            sf.Show()
            ' The report is requested for the first day of the selected month, for example
            ' "01.03.Y" with Kvarth True for March.
            FrmReportViewer.Print_MOTCH402("01." & sMonth & "." & sYear, Kvarth)

        Catch ex As System.Exception
            StatusBarPanel1.Text = ""
            MsgError("Ошибка просмотра формы 0409402 за " & MonthName & " " & sYear.Trim() & " г." & vbCrLf & ex.ToString, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Counts the marked grid rows whose REGNB characters at positions 5 to 8 are not "0000".
    ''' Returns "" instead of "0" when none match, so the report shows a blank. The column indexes
    ''' are looked up by name for each row.
    ''' </summary>
    Private Function CountFilials() As String
        Dim CountF As Short = 0
        For rw As Short = 0 To lngBANKSCount - 1
            If [Convert].ToBoolean(grdBANKS(rw, GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then
                If grdBANKS(rw, GetColNumberByName(ts, tsColumnsCount, "REGNB")).ToString.Substring(5, 4) <> "0000" Then
                    CountF = CountF + 1
                End If
            End If
        Next
        CountFilials = IIf(CountF = 0, "", CountF.ToString)
    End Function

    ''' <summary>
    ''' Asks the scalar function F402_BANKS_COUNT for a count for the current user and for the sYear
    ''' and sMonth fields. Returns "" when the count is zero or the query fails; in the failure case
    ''' an error message has already been shown.
    ''' </summary>
    Private Function CountFilialsInclude() As String
        Dim dsFilial As New DataSet
        Dim StrSql As String = ""
        Dim CountF As Short = 0
        Try
            StrSql = " SELECT [dbo].[F402_BANKS_COUNT]   (@UID,@YEAR,@MONTH) AS COUNT"
            Dim daQuery As New SqlDataAdapter(StrSql, gConString)
            daQuery.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            daQuery.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
            daQuery.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
            daQuery.Fill(dsFilial)
            ' The query returns one row with one column. The value is converted into the Short
            ' counter.
            CountF = dsFilial.Tables(0).Rows(0)("COUNT")
        Catch ex As System.Exception
            MsgError("Ошибка при определении количества филиалов отчитывающейся кредитной организации, включенных в отчёт." & vbCrLf & ex.ToString, Me.Text)
        End Try
        Return IIf(CountF = 0, "", CountF.ToString)
    End Function

#End Region

    ''' <summary>
    ''' Keeps sMonth as a two-digit string: index 0 gives "01" and index 9 gives "10".
    ''' </summary>
    Private Sub cmbMonth_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged
        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & (cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
    End Sub

    ''' <summary>
    ''' Enter moves focus to the next tab stop, wrapping around at the end. The other Enter handlers
    ''' below do the same for their controls.
    ''' </summary>
    Private Sub cmbMonth_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Also discards the Enter character in KeyPress, because KeyDown has already moved focus.
    ''' </summary>
    Private Sub cmbMonth_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbMonth.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Changing the year recomputes only sMonth. sYear is read from cmbYear when the report is
    ''' printed or exported.
    ''' </summary>
    Private Sub cmbYear_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbYear.SelectedIndexChanged
        sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & (cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1))
    End Sub

    Private Sub cmbYear_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbFIO_BOSS_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO_BOSS.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbFIO_ISPOLNITEL_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO_ISPOLNITEL.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbTELEFON_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tbTELEFON.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The calendar button is enabled or disabled together with the date box it fills.
    ''' </summary>
    Private Sub tbDATA_EnabledChanged(sender As System.Object, e As System.EventArgs) Handles tbDATA.EnabledChanged
        btnMonth_DATA.Enabled = tbDATA.Enabled
    End Sub

    Private Sub tbDATA_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tbDATA.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbE_MAIL_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tbE_MAIL.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Input is filtered on every edit, and the full date formatting runs only when focus leaves
    ''' the box.
    ''' </summary>
    Private Sub tbDATA_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbDATA.TextChanged
        FiltrInputDate(tbDATA)
    End Sub

    Private Sub tbDATA_LostFocus(sender As System.Object, e As System.EventArgs) Handles tbDATA.LostFocus
        FormatInputDate(tbDATA, True)
    End Sub

    ''' <summary>
    ''' Keeps the current row highlighted when the current cell changes. The guard skips this when
    ''' the grid has no rows.
    ''' </summary>
    Private Sub grdBANKS_CurrentCellChanged(sender As Object, e As System.EventArgs) Handles grdBANKS.CurrentCellChanged
        If lngBANKSCount > 0 Then
            grdBANKS.Select(grdBANKS.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Reselects the current row on every repaint, so the highlight survives redraws.
    ''' </summary>
    Private Sub grdBANKS_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles grdBANKS.Paint
        If grdBANKS.CurrentRowIndex >= 0 Then
            grdBANKS.Select(grdBANKS.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' A click in column 1 toggles that row's mark. The current row is then restored, so ticking a
    ''' box does not move the grid's current row.
    ''' </summary>
    Private Sub grdBANKS_Click(sender As Object, e As System.EventArgs) Handles grdBANKS.Click
        Dim ii As Integer = 1 ' позиция значения СWBS_ID в строке определяемой кликом мышки
        Dim ptMP As Point = grdBANKS.PointToClient(Control.MousePosition)
        Dim htiMP As System.Windows.Forms.DataGrid.HitTestInfo = grdBANKS.HitTest(ptMP)
        Dim RowSelect As Integer ' Строка отмеченная ранее маркером как текущая

        RowSelect = grdBANKS.CurrentRowIndex
        ' The hit test returns row -1 outside the data rows, so clicks on headers or empty space
        ' change nothing.
        If htiMP.Row >= 0 And htiMP.Column = ii Then
            Dim blMark As Boolean
            blMark = Not CBool(grdBANKS(htiMP.Row, ii))
            grdBANKS(htiMP.Row, ii) = blMark
            grdBANKS.CurrentRowIndex = RowSelect
        End If
    End Sub

    ''' <summary>
    ''' Marks only the rows whose REGNB equals gBankRegNumber, and unmarks and deselects all others.
    ''' The last matching row becomes current; with no match, the current row is left as it was.
    ''' </summary>
    Private Sub btnCurBank_Click(sender As System.Object, e As System.EventArgs) Handles btnCurBank.Click
        Dim pos As Integer
        Dim posBank As Integer = -1
        For pos = 0 To lngBANKSCount - 1
            If grdBANKS(pos, GetColNumberByName(ts, tsColumnsCount, "REGNB")) = gBankRegNumber Then
                grdBANKS(pos, GetColNumberByName(ts, tsColumnsCount, "MARK")) = True
                posBank = pos
            Else
                grdBANKS(pos, GetColNumberByName(ts, tsColumnsCount, "MARK")) = False
                grdBANKS.UnSelect(pos)
            End If
        Next
        If posBank >= 0 Then grdBANKS.CurrentRowIndex = posBank
    End Sub

    ''' <summary>
    ''' Fills position and phone from DS_FIO_ISPOLNITEL using the combo's SelectedIndex as the row
    ''' number. This requires the combo items to be in the same order as the table rows. Both boxes
    ''' are cleared first, so DBNull values leave them empty.
    ''' </summary>
    Private Sub cmbFIO_ISPOLNITEL_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbFIO_ISPOLNITEL.SelectedIndexChanged
        tbDOL_ISPOLNITEL.Text = ""
        tbTELEFON.Text = ""
        Dim dsPos As Integer = cmbFIO_ISPOLNITEL.SelectedIndex
        If dsPos >= 0 Then
            If Not IsDBNull(DS_FIO_ISPOLNITEL.Tables(0).Rows(dsPos).Item("DOL")) Then
                tbDOL_ISPOLNITEL.Text = DS_FIO_ISPOLNITEL.Tables(0).Rows(dsPos).Item("DOL").ToString.Trim
            End If
            If Not IsDBNull(DS_FIO_ISPOLNITEL.Tables(0).Rows(dsPos).Item("TEL")) Then
                tbTELEFON.Text = DS_FIO_ISPOLNITEL.Tables(0).Rows(dsPos).Item("TEL").ToString.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens FrmMonth with the current date text. Its sDate is read before Dispose, and the old
    ''' text is kept when sDate comes back blank.
    ''' </summary>
    Private Sub btnMonth_DATA_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_DATA.Click
        Dim sDATE As String = tbDATA.Text.Trim
        Dim f As New FrmMonth(sDATE, False)
        f.ShowDialog()
        tbDATA.Text = IIf(f.sDate.Trim.Length > 0, f.sDate.Trim, tbDATA.Text)
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Same lookup as for the executor, but only the position comes from DS_FIO_BOSS.
    ''' </summary>
    Private Sub cmbFIO_BOSS_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbFIO_BOSS.SelectedIndexChanged
        tbDOL_BOSS.Text = ""
        Dim dsPos As Integer = cmbFIO_BOSS.SelectedIndex
        If dsPos >= 0 Then
            If Not IsDBNull(DS_FIO_BOSS.Tables(0).Rows(dsPos).Item("DOL")) Then
                tbDOL_BOSS.Text = DS_FIO_BOSS.Tables(0).Rows(dsPos).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Focused check limits matching to changes made by the user in this combo, so the other
    ''' combo's handler does not start it again. FirstOrDefault clears the name selection when no
    ''' row has the typed code.
    ''' </summary>
    Private Sub cmbTUCode_TextChanged(sender As System.Object, e As System.EventArgs) Handles cmbTUCode.TextChanged
        If cmbTUCode.Focused Then
            cmbTUName.SelectedItem = cmbTUName.Items.Cast(Of Data.DataRowView)().FirstOrDefault(Function(r) r("Code") = cmbTUCode.Text)
        End If
    End Sub

    Private Sub cmbTUName_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles cmbTUName.SelectedValueChanged
        If cmbTUName.Focused Then
            ' Unlike the handler above, First expects a row with this Code to exist in the code
            ' list.
            cmbTUCode.SelectedItem = cmbTUCode.Items.Cast(Of Data.DataRowView)().First(Function(r) r("Code") = cmbTUName.SelectedValue)
        End If
    End Sub

    ''' <summary>
    ''' Offers the current path as the starting folder when it exists. The result is applied by the
    ''' Disposed handler below, which runs because of the Dispose call here.
    ''' </summary>
    Private Sub BtnFind_Click(sender As System.Object, e As System.EventArgs) Handles BtnFind.Click
        If tbPath.Text.Length > 0 AndAlso IO.Directory.Exists(tbPath.Text) Then
            FolderBrowserDialog.SelectedPath = tbPath.Text
        End If
        FolderBrowserDialog.ShowDialog()
        FolderBrowserDialog.Dispose()
    End Sub

    Private Sub FolderBrowserDialog_Disposed(sender As System.Object, e As System.EventArgs) Handles FolderBrowserDialog.Disposed
        ' Copies a non-blank chosen folder into tbPath. SelectedPath is then cleared, so a later
        ' Dispose without a new choice leaves tbPath unchanged.
        If FolderBrowserDialog.SelectedPath.Trim.Length > 0 Then
            tbPath.Text = FolderBrowserDialog.SelectedPath
            FolderBrowserDialog.SelectedPath = ""
        End If
    End Sub

    Private Sub tbDOL_BOSS_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tbDOL_BOSS.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDOL_ISPOLNITEL_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tbDOL_ISPOLNITEL.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbTUCode_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbTUCode.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the note field sends focus back to the month combo instead of the next control, so
    ''' the input order starts over.
    ''' </summary>
    Private Sub tbFTX_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tbFTX.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            cmbMonth.Focus()
        End If
    End Sub

    Private Sub cmbTUName_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbTUName.KeyDown
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

#End Region

End Class
