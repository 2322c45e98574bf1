' Prepares and starts the form 0409402 report. On load it fills the period, signer and office-code
' controls from defaults and saved settings, then loads the grid of banks the current user may
' choose. The run button checks a support-refusal cutoff period and the user's network number,
' validates every input through CheckReadyDataForOtchet, and calls Calc_0409402. Only after that
' does it save the signer, contact and office-code fields, so the next load restores them. sMonth
' and sYear are shared fields computed from the combos in both the click handler and the
' validator. lngBANKSCount, tsColumnsCount and ts are set by Load_Grid and used by the validator
' to find and count ticked banks, so Load_Grid must run before a report is started.
Imports System.IO
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
Imports ClosedXML.Excel
Imports BCCAS

Partial Public Class Frm402
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order matters here: the combos and text boxes get their defaults and saved values first, the
    ''' office-code combo is filled before its saved code is matched, and the bank grid is loaded
    ''' last, just before labels are styled.
    ''' </summary>
    Private Sub Frm402_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ExcelAvailable = VK.CheckExcel

        ' The twelve month names are added in calendar order, so SelectedIndex + 1 is the month
        ' number used later for sMonth.
        cmbMonth.Items.Clear()
        cmbMonth.Items.Add("Январь")
        cmbMonth.Items.Add("Февраль")
        cmbMonth.Items.Add("Март")
        cmbMonth.Items.Add("Апрель")
        cmbMonth.Items.Add("Май")
        cmbMonth.Items.Add("Июнь")
        cmbMonth.Items.Add("Июль")
        cmbMonth.Items.Add("Август")
        cmbMonth.Items.Add("Сентябрь")
        cmbMonth.Items.Add("Октябрь")
        cmbMonth.Items.Add("Ноябрь")
        cmbMonth.Items.Add("Декабрь")

        ' Defaults to the previous month. In March Now.Month is 3 and index 1 (the second month)
        ' is chosen. In January index 11 (the twelfth month) is chosen, and the year below also
        ' moves back one.
        If Now.Month = 1 Then
            cmbMonth.SelectedIndex = 11
        Else
            cmbMonth.SelectedIndex = Now.Month - 2
        End If

        cmbYear.Items.Clear()
        ' Years run from 2019 up to the current year in ascending order, so the last item is
        ' always the current year.
        For i = 2019 To Now.Year
            cmbYear.Items.Add(CStr(i))
        Next

        If Now.Month = 1 Then
            ' In January the previous year is looked up by its text. If that year is not in the
            ' list, FindStringExact gives -1 and no year is selected; this happens only when the
            ' current year is 2019.
            cmbYear.SelectedIndex = cmbYear.FindStringExact(CStr(Now.Year - 1).Trim)
        Else
            ' Otherwise the last item, the current year, is chosen.
            cmbYear.SelectedIndex = cmbYear.Items.Count - 1
        End If

        ' Each signer combo is filled first and its saved name is assigned afterwards. The
        ' position and contact text boxes are restored from settings keys with the same suffixes
        ' that SaveParamToIni writes.
        VK.ReadUpolnomB(cmbFIO_BOSS, DS_FIO_BOSS, "FIO", "PR_402")
        cmbFIO_BOSS.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_402_OTV_FIO")
        tbDOL_BOSS.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_402_OTV_DOL")

        VK.ReadUpolnomB(cmbFIO_ISPOLNITEL, DS_FIO_ISPOLNITEL, "FIO", "PR_402")
        cmbFIO_ISPOLNITEL.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_402_ISP_FIO")
        tbDOL_ISPOLNITEL.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_402_ISP_DOL")
        tbTELEFON.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_402_TEL")
        tbE_MAIL.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_402_E_MAIL")

        ' The report date defaults to today in dd.MM.yyyy form; the validator only checks that it
        ' is not blank.
        tbDATA.Text = Format(System.DateTime.Now, "dd.MM.yyyy")


        tbPath.Text = gPathF402.Trim

        FillTU()
        ' The saved office code is read from the key made of the bank ID plus "_F402_TU_CODE", the
        ' same key SaveParamToIni writes. An empty default leaves the combo blank.
        cmbTUCode.Text = Current.Inifile.Read(Current.Bank.ID.ToString & "_F402_TU_CODE", "")
        ' The name combo's items are DataRowView rows, so the row whose Code column equals the
        ' restored code is selected. If none matches, FirstOrDefault returns Nothing and no name
        ' is selected.
        cmbTUName.SelectedItem = cmbTUName.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("Code") = cmbTUCode.Text)

        Load_Grid()
        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Loads all banks from the BANKS_SELECT_WITHOUT_MARK procedure, shows only those in the
    ''' current user's bank list, and builds the column layout by column name. It also sets
    ''' lngBANKSCount and tsColumnsCount, which the validator relies on.
    ''' </summary>
    Public Sub Load_Grid()
        Const constGRDFont As String = "Microsoft Sans Serif"
        Dim dsGrd As New DataSet
        Dim dvGrd As New DataView
        Dim sSelect As String = ""
        Dim i As Integer

        ' Reset first so that a failed load leaves the count at zero, and the validator then loops
        ' over no rows.
        lngBANKSCount = 0
        Try
            Dim da As New SqlDataAdapter("EXECUTE BANKS_SELECT_WITHOUT_MARK", gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            ' The table name "BANKS_" must match ts.MappingName below, or the column styles would
            ' not be applied to this table.
            da.Fill(dsGrd, "BANKS_")
            dvGrd = dsGrd.Tables(0).DefaultView

            ' Builds an IN filter from the user's bank IDs; for example, banks 3 and 7 give
            ' "(BANK_ID in (3,7))". With no banks, the always-false "(1 = 0)" filter leaves the
            ' grid empty rather than showing every bank.
            sSelect = If(Current.User.Banks.Any(), $"(BANK_ID in ({String.Join(",", Current.User.Banks)}))", "(1 = 0)")

            dvGrd.RowFilter = sSelect

            grdBANKS.TableStyles.Clear()
            grdBANKS.DataSource = dvGrd
            ' Counted after filtering, so lngBANKSCount is the number of visible rows, not of rows
            ' fetched.
            lngBANKSCount = dvGrd.Count

            ' tsColumnsCount counts only the styles actually added below, so GetColNumberByName
            ' can locate the MARK column among them.
            tsColumnsCount = 0

            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = False
            ts.MappingName = "BANKS_"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font(constGRDFont, 8.25, FontStyle.Bold, GraphicsUnit.Point, 204)

            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke

            ts.PreferredRowHeight = 19

            With grdBANKS

                ' A column of the result gets a style only if its name matches one of the cases
                ' below; any other column gets none and is not shown. A text column and a bool
                ' column are both created on every pass, but only the one matching the case is
                ' used.
                For i = 0 To dsGrd.Tables(0).Columns.Count - 1

                    Dim col As New DataGridTextBoxColumn
                    Dim colb As New DataGridBoolColumn

                    col.ReadOnly = True
                    col.NullText = ""
                    col.Alignment = HorizontalAlignment.Left

                    colb.ReadOnly = True
                    colb.NullText = ""
                    colb.Alignment = HorizontalAlignment.Center
                    colb.AllowNull = False

                    Select Case Trim(CStr(dsGrd.Tables(0).Columns(i).ColumnName))
                        ' BANK_ID gets a zero-width column, which keeps the ID in the layout
                        ' without displaying it.
                        Case Is = "BANK_ID"
                            col.HeaderText = "BANK_ID"
                            col.MappingName = "BANK_ID"
                            col.Width = 0
                            ts.GridColumnStyles.Add(col)
                            tsColumnsCount += 1

                        ' MARK is the only bool column, and its ticks are what
                        ' CheckReadyDataForOtchet counts. AllowNull False keeps it to two states.
                        Case Is = "MARK"
                            colb.HeaderText = ""
                            colb.MappingName = "MARK"
                            colb.Width = 30
                            ts.GridColumnStyles.Add(colb)
                            tsColumnsCount += 1

                        Case Is = "NAMEB"
                            col.HeaderText = "Полное наименование"
                            col.MappingName = "NAMEB"
                            col.Width = 300
                            ts.GridColumnStyles.Add(col)
                            tsColumnsCount += 1

                        Case Is = "OGRNB"
                            col.HeaderText = "Основн.гос.рег.ном."
                            col.MappingName = "OGRNB"
                            col.Width = 100
                            ts.GridColumnStyles.Add(col)
                            tsColumnsCount += 1

                        Case Is = "REGNB"
                            col.HeaderText = "Рег.ном./пор.ном."
                            col.MappingName = "REGNB"
                            col.Width = 100
                            col.Alignment = HorizontalAlignment.Center
                            ts.GridColumnStyles.Add(col)
                            tsColumnsCount += 1

                        Case Is = "OKPOB"
                            col.HeaderText = "Код ОКПО"
                            col.MappingName = "OKPOB"
                            col.Width = 80
                            col.Alignment = HorizontalAlignment.Center
                            ts.GridColumnStyles.Add(col)
                            tsColumnsCount += 1

                        Case Is = "BIK"
                            col.HeaderText = "БИК"
                            col.MappingName = "BIK"
                            col.Width = 80
                            col.Alignment = HorizontalAlignment.Center
                            ts.GridColumnStyles.Add(col)
                            tsColumnsCount += 1

                        Case Is = "OKATO"
                            col.HeaderText = "ОКАТО"
                            col.MappingName = "OKATO"
                            col.Width = 100
                            col.Alignment = HorizontalAlignment.Center
                            ts.GridColumnStyles.Add(col)
                            tsColumnsCount += 1

                        Case Is = "ADRES"
                            col.HeaderText = "Юридический адрес"
                            col.MappingName = "ADRES"
                            col.Width = 300
                            ts.GridColumnStyles.Add(col)
                            tsColumnsCount += 1

                        Case Is = "POST_ADRES"
                            col.HeaderText = "Почтовый адрес"
                            col.MappingName = "POST_ADRES"
                            col.Width = 300
                            ts.GridColumnStyles.Add(col)
                            tsColumnsCount += 1

                    End Select
                Next

                ' The style list is cleared again before ts is added, so it holds exactly one
                ' style even when Load_Grid is called more than once.
                grdBANKS.TableStyles.Clear()
                grdBANKS.TableStyles.Add(ts)

                ' Puts the selection on the first row when any bank is visible.
                If lngBANKSCount > 0 Then
                    grdBANKS.Select(0)
                End If

                ' The current-bank button is enabled only when more than one bank is listed.
                If lngBANKSCount > 1 Then
                    btnCurBank.Enabled = True
                Else
                    btnCurBank.Enabled = False
                End If

            End With
        Catch e As Exception
            ' Any failure during loading or layout is reported with the full exception text, and
            ' the grid is left as far as it got.
            MsgError("Ошибка чтения информации из таблицы BANKS. " & vbCrLf & e.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub btnRun_Click(sender As Object, e As EventArgs) Handles btnRun.Click
        ' sMonth is padded to two digits, so index 0 gives "01" and index 11 gives "12". Joined
        ' with sYear, it forms a yyyyMM string.
        sMonth = CStr(IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1)))
        sYear = cmbYear.Text.Trim

        ' The & binds tighter than >=, so "2021" and "03" become "202103" before being compared as
        ' text with gDateOTKAZMakeReports; with equal-length yyyyMM strings this orders by period.
        ' The message takes the month from characters 5–6 of that value and the year from its
        ' first four.
        If gPR_OTKAZ And (sYear & sMonth >= gDateOTKAZMakeReports) Then
            Beep()
            MsgBox("Из-за отказа от технической поддержки Вы не можете формировать отчёт по форме 0409402 начиная с 01." & gDateOTKAZMakeReports.Trim.Substring(4, 2) & "." & gDateOTKAZMakeReports.Trim.Substring(0, 4), MsgBoxStyle.Critical, "Сообщение")
            Exit Sub
        End If

        ' OrElse skips the warning for network number "000"; any other user must confirm with OK
        ' before the run continues.
        If gUserNSet = "000" OrElse MsgBox("Внимание !!!" & vbCrLf & vbCrLf & "Вы не имеете доступа ко всей информации." & vbCrLf & "Ваш сетевой номер - " & Chr(34) & gUserNSet & Chr(34) & vbCrLf & vbCrLf & "Формирование отчёта со всей информации, выполняется Пользователем с сетевым номером - " & Chr(34) & "000" & Chr(34) & "." & vbCrLf & vbCrLf & "Продолжить формирование отчёта ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, Text) = MsgBoxResult.Ok Then
            ' Parameters are saved only after validation passes and Calc_0409402 returns, so a
            ' rejected run never overwrites the saved settings.
            If CheckReadyDataForOtchet() Then
                Calc_0409402()
                SaveParamToIni()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every check passes. The checks run in a fixed order, and the first
    ''' failure shows a message, usually focuses the offending control, and leaves the False set
    ''' below. sMonth and sYear are recomputed here, so the function does not depend on the caller
    ''' having set them.
    ''' </summary>
    Private Function CheckReadyDataForOtchet() As Boolean
        Dim PathN As String
        Dim sMsgErr As String = ""
        Dim iCheckBox = 0
        Dim i As Integer

        sMonth = CStr(IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1)))
        sYear = cmbYear.Text.Trim

        CheckReadyDataForOtchet = False

        If gPathProtokol.Trim.Length = 0 Then
            MsgBox("Неверный путь к каталогу протоколов." & vbCrLf & vbCrLf &
                   "Зайдите в пункт главного меню" & vbCrLf &
                   "Файл -> Настройка - > Рабочие каталоги" & vbCrLf &
                   "и укажите путь к каталогу протоколов" & vbCrLf &
                   "(раздел " & Chr(34) & "3. Прочие каталоги для хранения и обработки информации" & Chr(34) & ")." & vbCrLf,
                   MsgBoxStyle.Information, Text)
            Exit Function
        End If

        ' Dir with vbDirectory returns an empty string when the folder does not exist.
        If Dir(gPathProtokol, vbDirectory).Trim.Length = 0 Then
            Beep()
            MsgBox("Каталог для протоколов (указанный в настройке программных средств) не найден.", MsgBoxStyle.Information, Text)
            Exit Function
        End If

        If tbPath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите полный путь к файлу.", MsgBoxStyle.Exclamation, Text)
            tbPath.Focus()

            Exit Function
        Else
            ' GetDirectoryName strips the file name, so "C:\Out\f402.xls" gives "C:\Out". A bare
            ' file name gives an empty string and is rejected as not being a full path.
            PathN = Path.GetDirectoryName(tbPath.Text.Trim)

            If Len(PathN.Trim) = 0 Then
                Beep()
                MsgBox("Укажите полный путь к файлу.", MsgBoxStyle.Exclamation, Text)
                tbPath.Focus()

                Exit Function
            Else
                If Len(Trim(Dir(PathN, vbDirectory))) = 0 Then
                    Beep()
                    MsgBox("Указанный каталог не найден.", MsgBoxStyle.Information, Text)
                    Exit Function
                End If
            End If
        End If

        ' Walks only the visible rows, up to lngBANKSCount from Load_Grid, and counts those whose
        ' MARK cell is ticked; at least one is required.
        For i = 0 To lngBANKSCount - 1
            If Convert.ToBoolean(grdBANKS(i, GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then
                iCheckBox += 1
            End If
        Next

        If iCheckBox = 0 Then
            BCCAS.Message.Information("Не выбран Банк / Филиал Банка для формирования отчёта по форме №0409402.", Text)
            grdBANKS.Focus()

            Exit Function
        End If

        ' The executor's position and e-mail are not required; only the executor name, the head's
        ' position and name, the phone and the date are checked.
        If cmbFIO_ISPOLNITEL.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Ф.И.О. исполнителя.", MsgBoxStyle.Exclamation, Text)
            cmbFIO_ISPOLNITEL.Focus()

            Exit Function
        End If

        If tbDOL_BOSS.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите Должность Руководителя.", MsgBoxStyle.Exclamation, Text)
            tbDOL_BOSS.Focus()

            Exit Function
        End If

        If cmbFIO_BOSS.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите Ф.И.О. Руководителя.", MsgBoxStyle.Exclamation, Text)
            cmbFIO_BOSS.Focus()

            Exit Function
        End If

        If tbTELEFON.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите Телефон Исполнителя.", MsgBoxStyle.Exclamation, Text)
            tbTELEFON.Focus()

            Exit Function
        End If

        If tbDATA.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите Дату.", MsgBoxStyle.Exclamation, Text)
            tbDATA.Focus()

            Exit Function
        End If

        ' The empty case is checked before the length case, so each gets its own message. After
        ' trimming, the registration number must then be exactly 9 characters.
        If Current.Bank.REGNB.Trim.Length = 0 Then
            Beep()

            sMsgErr = sMsgErr & "Не указан регистрационный номер Банка." & vbCrLf
            sMsgErr = sMsgErr & "Стартуйте приложение " & Chr(34) & "Администратор пользователей" & Chr(34) & " (USER_ADM.EXE)" & vbCrLf &
                                "и заполните " & Chr(34) & "Регистрационный номер Банка" & Chr(34) & "." & vbCrLf &
                                "Закройте приложение " & Chr(34) & "Валютный контроль" & Chr(34) & " (VK.EXE)" & vbCrLf &
                                "и стартуйте его снова." & vbCrLf &
                                "Повторите действия по подготовке информации для отчёта по форме 0409402."

            MsgBox(sMsgErr, MsgBoxStyle.Information, Text)

            Exit Function
        End If

        If Current.Bank.REGNB.Trim.Length <> 9 Then
            Beep()

            sMsgErr = sMsgErr & "Регистрационный номер Банка указан не полностью." & vbCrLf &
                                "Регистрационный номер Банка должен быть 9 разрядов." & vbCrLf
            sMsgErr = sMsgErr & "Стартуйте приложение " & Chr(34) & "Администратор пользователей" & Chr(34) & " (USER_ADM.EXE)" & vbCrLf &
                                "и заполните " & Chr(34) & "Регистрационный номер Банка" & Chr(34) & "." & vbCrLf &
                                "Закройте приложение " & Chr(34) & "Валютный контроль" & Chr(34) & " (VK.EXE)" & vbCrLf &
                                "и стартуйте его снова." & vbCrLf &
                                "Повторите действия по подготовке информации для отчёта по форме 0409402."

            MsgBox(sMsgErr, MsgBoxStyle.Information, Text)

            Exit Function
        End If

        If Current.Bank.OKATO.Trim.Length = 0 Then
            Beep()

            sMsgErr = sMsgErr & "Не указан OKATO Банка." & vbCrLf
            sMsgErr = sMsgErr & "Стартуйте приложение " & Chr(34) & "Администратор пользователей" & Chr(34) & " (USER_ADM.EXE)" & vbCrLf &
                                "и заполните " & Chr(34) & "OKATO Банка" & Chr(34) & "." & vbCrLf &
                                "Закройте приложение " & Chr(34) & "Валютный контроль" & Chr(34) & " (VK.EXE)" & vbCrLf &
                                "и стартуйте его снова." & vbCrLf &
                                "Повторите действия по подготовке информации для отчёта по форме 0409402."

            MsgBox(sMsgErr, MsgBoxStyle.Information, Text)

            Exit Function
        End If

        ' After the empty check, only a one-character OKATO reaches this branch.
        If Current.Bank.OKATO.Trim.Length < 2 Then
            Beep()

            sMsgErr = sMsgErr & "OKATO Банка указан не полностью." & vbCrLf &
                                "OKATO Банка должен быть не менее 2 разрядов." & vbCrLf
            sMsgErr = sMsgErr & "Стартуйте приложение " & Chr(34) & "Администратор пользователей" & Chr(34) & " (USER_ADM.EXE)" & vbCrLf &
                                "и заполните " & Chr(34) & "OKATO Банка" & Chr(34) & "." & vbCrLf &
                                "Закройте приложение " & Chr(34) & "Валютный контроль" & Chr(34) & " (VK.EXE)" & vbCrLf &
                                "и стартуйте его снова." & vbCrLf &
                                "Повторите действия по подготовке информации для отчёта по форме 0409402."

            MsgBox(sMsgErr, MsgBoxStyle.Information, Text)

            Exit Function
        End If

        ' The office code is checked last, using the combo text rather than the selected name.
        If cmbTUCode.Text.Trim.Length = 0 Then
            Beep()

            MsgBox("Укажите код ТУ Банка России.", MsgBoxStyle.Exclamation, Text)
            cmbTUCode.Focus()

            Exit Function
        End If

        CheckReadyDataForOtchet = True
    End Function

    ''' <summary>
    ''' Writes each field to the settings file under the bank ID plus a fixed suffix, matching the
    ''' suffixes read back on load. Each write has its own Try, so a failed write is silently
    ''' ignored and the remaining ones still run.
    ''' </summary>
    Private Sub SaveParamToIni()
        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_402_OTV_FIO", cmbFIO_BOSS.Text.Trim, gBCCASSETFileName)
        Catch e As Exception
        End Try

        ' Должность ответственного лица Банка
        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_402_OTV_DOL", tbDOL_BOSS.Text.Trim, gBCCASSETFileName)
        Catch e As Exception
        End Try

        ' ФИО Исполнителя
        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_402_ISP_FIO", cmbFIO_ISPOLNITEL.Text.Trim, gBCCASSETFileName)
        Catch e As Exception
        End Try

        ' Должность Исполнителя
        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_402_ISP_DOL", tbDOL_ISPOLNITEL.Text.Trim, gBCCASSETFileName)
        Catch e As Exception
        End Try

        ' ТЕЛЕФОН Исполнителя
        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_402_TEL", tbTELEFON.Text.Trim, gBCCASSETFileName)
        Catch e As Exception
        End Try

        ' E-MAIL Исполнителя
        Try
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_REPORT_402_E_MAIL", tbE_MAIL.Text.Trim, gBCCASSETFileName)
        Catch e As Exception
        End Try

        ' код ТУ Банка России
        If cmbTUCode.Text.Length > 0 Then
            ' Written only when the combo has text, so an empty combo never erases a previously
            ' saved code. It uses the same key the load handler reads.
            Current.Inifile.Write(Current.Bank.ID.ToString & "_F402_TU_CODE", cmbTUCode.Text.Trim)
        End If
    End Sub

End Class
