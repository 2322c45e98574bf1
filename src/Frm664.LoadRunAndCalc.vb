' Drives the form that builds report 0409664. On load it defaults the month and year pickers to
' the previous month and restores signers, contacts, routing IDs, output paths and the TU code
' from saved settings. The Run button turns the chosen month and year into the shared sMonth and
' sYear strings and blocks periods at or after the support-refusal cutoff. It then validates input
' through CheckReadyDataForOtchet and runs either the date-range calculation (after CheckPeriod)
' or the monthly CalcOtchet664_012019, which fills sections one to six in order before writing
' optional XML and PTK PSD message files.
Imports System.IO
Imports BCCAS.Data
Imports VK.GLOBAL
Imports VK.Report664
Imports VK.constant
Imports BCCAS
Imports VK.SWIFTInf202

Partial Public Class Frm664
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the form's controls. The month and year are preselected so that the report defaults
    ''' to the month before the current one.
    ''' </summary>
    Private Sub Frm664_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i, iY_End As Integer

        ' Audit users cannot open the tuner dialogs that adjust the report data.
        If Current.User.IsAUDIT Then
            Me.btnFillRest.Enabled = False
        End If

        ' Monthly mode is the starting mode, and the rbtnDec option can never be chosen from this
        ' form.
        rbtnMon.Checked = True
        rbtnDec.Enabled = False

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
        ' Picks the previous month: in January this wraps to December (index 11). In any other
        ' month, index Now.Month - 2 is the prior month, e.g. March (3) gives index 1, February.
        If Now.Month = 1 Then
            cmbMonth.SelectedIndex = 11
        Else
            cmbMonth.SelectedIndex = Now.Month - 2
        End If

        cmbYear.Items.Clear()
        iY_End = Now.Year
        ' The year list always starts at 2019 and ends at the current year, so later code can rely
        ' on cmbYear holding a four-digit year.
        For i = 2019 To iY_End
            cmbYear.Items.Add(CStr(i))
        Next
        ' In January the previous month belongs to last year, so that year is looked up by exact
        ' text. Otherwise the last entry, the current year, is used.
        If Now.Month = 1 Then
            cmbYear.SelectedIndex = cmbYear.FindStringExact(CStr(Now.Year - 1).Trim)
        Else
            cmbYear.SelectedIndex = cmbYear.Items.Count - 1
        End If

        Dim svMonth As String = CStr(IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1)))

        ' Each of the three signer combos is loaded by VK.ReadUpolnomB with the same "PR_664" key.
        ' Its text is then overwritten with the name saved for this bank, so a saved name shows
        ' even if it is not among the loaded items.
        VK.ReadUpolnomB(cmbFIO_BOSS, DS_FIO_BOSS, "FIO", "PR_664")
        cmbFIO_BOSS.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_664_OTV_FIO")
        tbDOL_BOSS.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_664_OTV_DOL")

        VK.ReadUpolnomB(cmbFIO_ACC, DS_FIO_ACC, "FIO", "PR_664")
        cmbFIO_ACC.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_664_ACC_FIO")
        tbDOL_ACC.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_664_ACC_DOL")

        VK.ReadUpolnomB(cmbFIO_ISPOLNITEL, DS_FIO_ISPOLNITEL, "FIO", "PR_664")
        cmbFIO_ISPOLNITEL.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_664_ISP_FIO")
        tbDOL_ISPOLNITEL.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_664_ISP_DOL")
        tbTELEFON.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_664_TEL")
        tbE_MAIL.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_664_E_MAIL")
        tbDATA.Text = Format(DateTime.Now, "dd.MM.yyyy")

        ' The PTK PSD path and the XML path both start from the same configured folder,
        ' Common.gPathF664.
        tbPath.Text = Common.gPathF664.Trim()
        tbPathXML_CB.Text = Common.gPathF664.Trim()

        tbBIK_OTPRAVITEL.Text = Current.Bank.BIK
        tbID_OTPRAVITEL.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_664_ID_OTPRAVITEL")
        tbID_POLUCHATEL.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_664_ID_POLUCHATEL")
        tbBIK_POLUCHATEL.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_664_BIK_POLUCHATEL")

        ' FillTU runs before the TU code is restored, and the TU name is then found among
        ' cmbTUName's DataRowView items by matching their Code column. FirstOrDefault yields
        ' Nothing when no row matches, which leaves no name selected.
        Call Make_Report_FileName()
        Call FillTU()
        ' The TU code is stored per bank under the key "<bank ID>_F664_TU_CODE"; an absent key
        ' gives an empty code.
        cmbTUCode.Text = Current.Inifile.Read(Current.Bank.ID.ToString & "_F664_TU_CODE", "")
        cmbTUName.SelectedItem = cmbTUName.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("Code") = cmbTUCode.Text)

        ' For a report year before 2019 the XML file option is switched off together with its
        ' related controls.
        If CInt(cmbYear.Text) < 2019 Then
            chkXML_CB.Enabled = False
            EnabledXML_CB(False)
        End If
    End Sub

    ''' <summary>
    ''' Opens the matching tuner dialog modally. For month mode it is FrmTuner664, which receives
    ''' the period through the shared Tuner664_Year and Tuner664_Month. For period mode it is
    ''' Frm664_PeriodTuner, which receives the two date strings.
    ''' </summary>
    Private Sub btnFillRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFillRest.Click
        If rbtnPeriod.Checked = False Then
            ' Month index 0..11 becomes a two-digit string: index 0 gives "1", which is padded to
            ' "01", while index 11 gives "12" unchanged.
            sMonth = CStr(IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1)))
            sYear = cmbYear.Text.Trim
            Tuner664_Year = sYear
            Tuner664_Month = sMonth
            Dim newForm As New FrmTuner664()
            newForm.ShowDialog()
        Else
            ' Only emptiness is checked here. Date order and the lower bound are checked by
            ' CheckPeriod, and only on Run.
            If tbD_BEG.Text.Length = 0 Or tbD_END.Text.Length = 0 Then
                Message.Information("Укажите временной период.", Me.Text)
                tbD_BEG.Focus()
            Else
                Dim Frm252_PeriodTuner As New Frm664_PeriodTuner(tbD_BEG.Text, tbD_END.Text)
                Frm252_PeriodTuner.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Order matters: sMonth and sYear are set first because the cutoff check,
    ''' CheckReadyDataForOtchet and the calculations all read them. Parameters are saved only after
    ''' validation passes, whatever the calculation outcome.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRun.Click
        sMonth = CStr(IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1)))
        sYear = cmbYear.Text.Trim

        ' The comparison works on strings, so year and month joined as yyyyMM (e.g. "2024" & "03"
        ' = "202403") are compared against the cutoff. That cutoff's first four characters are its
        ' year and the next two its month, as the message below shows.
        If gPR_OTKAZ And sYear & sMonth >= gDateOTKAZMakeReports Then
            Beep()
            MsgBox("Из-за отказа от технической поддержки Вы не можете формировать отчёт по форме 0409664 начиная с 01." + gDateOTKAZMakeReports.Trim.Substring(4, 2) + "." + gDateOTKAZMakeReports.Trim.Substring(0, 4), MsgBoxStyle.Critical, "Сообщение")
            Exit Sub
        End If

        If CheckReadyDataForOtchet() Then
            ' In period mode the date range must also pass CheckPeriod. Monthly mode skips that
            ' check and uses the month and year alone.
            If rbtnPeriod.Checked Then
                If CheckPeriod() Then
                    CalcOtchet664_Period_022022()
                End If
            Else
                CalcOtchet664_012019()
            End If
            SaveParamToIni()
        End If
    End Sub

    ''' <summary>
    ''' Outside period mode this always returns True. Otherwise it rejects an empty start or end
    ''' date, a start later than the end, and a start before 28.02.2022, focusing the offending
    ''' field each time.
    ''' </summary>
    Private Function CheckPeriod() As Boolean
        If rbtnPeriod.Checked Then
            If tbD_BEG.Text.Trim.Length = 0 Then
                Message.Information("Укажите дату начала временного периода.", "", Me.Text)
                tbD_BEG.Focus()
                Return False
            End If
            If tbD_END.Text.Trim.Length = 0 Then
                Message.Information("Укажите дату окончания временного периода.", "", Me.Text)
                tbD_END.Focus()
                Return False
            End If
            ' Both dates pass through Common.FormatDateForEqual before comparing, the same
            ' conversion used for the fixed lower bound below.
            If Common.FormatDateForEqual(tbD_BEG.Text.Trim) > Common.FormatDateForEqual(tbD_END.Text.Trim) Then
                Message.Information("Начальная дата интервала превышает конечную.", "", Me.Text)
                tbD_BEG.Focus()
                Return False
            End If
            If Common.FormatDateForEqual(tbD_BEG.Text.Trim) < Common.FormatDateForEqual("28.02.2022") Then
                Message.Information("Согласно письму ЦБ № ИН-019-12/18 от 28.02.2022 г. начальный период " & _
                                    "возможен не ранее 28.02.2022 г.", "", Me.Text)
                tbD_BEG.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' The return value starts as False, and each failed check exits leaving it False. Only
    ''' reaching the end sets True. It also refreshes the shared sMonth and sYear from the pickers
    ''' as a side effect.
    ''' </summary>
    Private Function CheckReadyDataForOtchet() As Boolean
        Dim strMessage As String = ""
        sMonth = CStr(IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(cmbMonth.SelectedIndex + 1), CStr(cmbMonth.SelectedIndex + 1)))
        sYear = cmbYear.Text.Trim
        CheckReadyDataForOtchet = False

        If gPathProtokol.Trim.Length = 0 Then
            MsgBox("Неверный путь к каталогу протоколов." & vbCrLf & vbCrLf & _
                   "Зайдите в пункт главного меню" & vbCrLf & _
                   "Файл -> Настройка - > Рабочие каталоги" & vbCrLf & _
                   "и укажите путь к каталогу протоколов" & vbCrLf & _
                   "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbCrLf, MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        ' Dir with vbDirectory returns an empty string when the folder does not exist, so a
        ' configured but missing protocol folder is caught here.
        If Dir(gPathProtokol, vbDirectory).Trim.Length = 0 Then
            Beep()
            MsgBox("Каталог для протоколов (указанный в настройке программных средств) не найден.", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        If chkPTK_PCD.Checked Then
            If tbPath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите каталог файла электронного сообщения.", MsgBoxStyle.Exclamation, Me.Text)
                tbPath.Focus()
                Exit Function
            End If
            ' A bare file name such as "F664.txt" has an empty directory part and is rejected
            ' here, as is an empty path. A drive root such as "C:\" has no parent and is taken as it is.
            If If(Path.GetDirectoryName(tbPath.Text.Trim()), tbPath.Text).Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите каталог файла электронного сообщения.", MsgBoxStyle.Exclamation, Me.Text)
                tbPath.Focus()
                Exit Function
            End If
        End If
        ' Signer, contact, routing and bank requisites are required only for periods from July
        ' 2015 onward. The period is built as "01.mm.yyyy" from the shared month and year.
        If Common.FormatDateForEqual("01." & sMonth & "." & sYear) >= Common.FormatDateForEqual("01.07.2015") Then
            If tbDOL_BOSS.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите Должность Руководителя.", MsgBoxStyle.Exclamation, Me.Text)
                tbDOL_BOSS.Focus()
                Exit Function
            End If
            If cmbFIO_BOSS.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите Ф.И.О. Руководителя.", MsgBoxStyle.Exclamation, Me.Text)
                cmbFIO_BOSS.Focus()
                Exit Function
            End If
            ' The chief accountant's position and name are required only for periods before 2019.
            If Common.FormatDateForEqual("01." & sMonth & "." & sYear) < Common.FormatDateForEqual("01.01.2019") Then
                If tbDOL_ACC.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Укажите Должность Главного Бухгалтера.", MsgBoxStyle.Exclamation, Me.Text)
                    tbDOL_ACC.Focus()
                    Exit Function
                End If
                If cmbFIO_ACC.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Укажите Ф.И.О. Главного Бухгалтера.", MsgBoxStyle.Exclamation, Me.Text)
                    cmbFIO_ACC.Focus()
                    Exit Function
                End If
            End If
            If tbTELEFON.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите Телефон Исполнителя.", MsgBoxStyle.Exclamation, Me.Text)
                tbTELEFON.Focus()
                Exit Function
            End If
            If tbDATA.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите Дату.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATA.Focus()
                Exit Function
            End If

            ' The sender and receiver identifiers must be exactly three characters after trimming;
            ' a longer or shorter value is rejected.
            If tbID_OTPRAVITEL.Text.Trim.Length <> 3 Then
                Beep()
                MsgBox("Укажите уникальный в пределах региона идентификатор" & vbCrLf & _
                       "абонента-отправителя сообщения." & vbCrLf & vbCrLf & _
                       "В качестве идентификатора абонента отправителя рекомендуется" & vbCrLf & _
                       "использовать последние три знака банковского" & vbCrLf & _
                       "идентификационного кода (БИК) или уникальный код, если нет" & vbCrLf & _
                       "БИКа, при условии сохранения его уникальности в рамках региона.", MsgBoxStyle.Exclamation, Me.Text)
                tbID_OTPRAVITEL.Focus()
                Exit Function
            End If

            If tbID_POLUCHATEL.Text.Trim.Length <> 3 Then
                Beep()
                MsgBox("Укажите уникальный в пределах региона идентификатор" & vbCrLf & _
                       "абонента-получателя сообщения." & vbCrLf & vbCrLf & _
                       "В качестве идентификатора абонента получателя рекомендуется" & vbCrLf & _
                       "использовать последние три знака банковского" & vbCrLf & _
                       "идентификационного кода (БИК) или уникальный код, если нет" & vbCrLf & _
                       "БИКа, при условии сохранения его уникальности в рамках региона.", MsgBoxStyle.Exclamation, Me.Text)
                tbID_POLUCHATEL.Focus()
                Exit Function
            End If

            If tbBIK_OTPRAVITEL.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите БИК абонента отправителя.", MsgBoxStyle.Exclamation, Me.Text)
                tbBIK_OTPRAVITEL.Focus()
                Exit Function
            End If
            ' The sender BIK is only required to have at least 5 characters, while the receiver
            ' BIK below must be exactly 9.
            If tbBIK_OTPRAVITEL.Text.Trim.Length < 5 Then
                Beep()
                MsgBox("БИК абонента отправителя указан не полностью.", MsgBoxStyle.Exclamation, Me.Text)
                tbBIK_OTPRAVITEL.Focus()
                Exit Function
            End If

            If tbBIK_POLUCHATEL.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите БИК абонента получателя.", MsgBoxStyle.Exclamation, Me.Text)
                tbBIK_POLUCHATEL.Focus()
                Exit Function
            End If
            If tbBIK_POLUCHATEL.Text.Trim.Length <> 9 Then
                Beep()
                MsgBox("БИК абонента получателя указан не полностью." & vbCrLf & _
                       "БИК абонента получателя должен быть 9 разрядов.", MsgBoxStyle.Exclamation, Me.Text)
                tbBIK_POLUCHATEL.Focus()
                Exit Function
            End If
            ' The receiver BIK is compared with the bank's own BIK from Current.Bank rather than
            ' with the sender text box, so editing the sender field cannot bypass this check.
            If tbBIK_POLUCHATEL.Text.Trim = Current.Bank.BIK.Trim Then
                Beep()
                MsgBox("БИК абонента получателя не может совпадать с БИК абонента отправителя.", MsgBoxStyle.Exclamation, Me.Text)
                tbBIK_POLUCHATEL.Focus()
                Exit Function
            End If

            ' The bank registration number must be present and exactly 9 characters. OKATO must be
            ' present and at least 2 characters. These come from Current.Bank, not from the form,
            ' so the message tells the user to fix them in the admin application and restart.
            If Current.Bank.REGNB.Trim.Length = 0 Then
                Beep()
                strMessage += "Не указан регистрационный номер Банка." & vbCrLf
                strMessage += "Стартуйте приложение ""Администратор пользователей"" (USER_ADM.EXE)" & vbCrLf & _
                "и заполните ""Регистрационный номер Банка""." & vbCrLf & _
                "Закройте приложение ""Валютный контроль"" (VK.EXE)" & vbCrLf & _
                "и стартуйте его снова." & vbCrLf & _
                "Повторите действия по подготовке информации для отчёта по форме 0409664."
                MsgBox(strMessage, MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
            If Current.Bank.REGNB.Trim.Length <> 9 Then
                Beep()
                strMessage += "Регистрационный номер Банка указан не полностью." & vbCrLf & _
                "Регистрационный номер Банка должен быть 9 разрядов." & vbCrLf
                strMessage += "Стартуйте приложение ""Администратор пользователей"" (USER_ADM.EXE)" & vbCrLf & _
                "и заполните ""Регистрационный номер Банка""." & vbCrLf & _
                "Закройте приложение ""Валютный контроль"" (VK.EXE)" & vbCrLf & _
                "и стартуйте его снова." & vbCrLf & _
                "Повторите действия по подготовке информации для отчёта по форме 0409664."
                MsgBox(strMessage, MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
            If Current.Bank.OKATO.Trim.Length = 0 Then
                Beep()
                strMessage += "Не указан OKATO Банка." & vbCrLf
                strMessage += "Стартуйте приложение ""Администратор пользователей"" (USER_ADM.EXE)" & vbCrLf & _
                "и заполните ""OKATO Банка""." & vbCrLf & _
                "Закройте приложение ""Валютный контроль"" (VK.EXE)" & vbCrLf & _
                "и стартуйте его снова." & vbCrLf & _
                "Повторите действия по подготовке информации для отчёта по форме 0409664."
                MsgBox(strMessage, MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
            If Current.Bank.OKATO.Trim.Length < 2 Then
                Beep()
                strMessage += "OKATO Банка указан не полностью." & vbCrLf & _
                "OKATO Банка должен быть не менее 2 разрядов." & vbCrLf
                strMessage += "Стартуйте приложение ""Администратор пользователей"" (USER_ADM.EXE)" & vbCrLf & _
                "и заполните ""OKATO Банка""." & vbCrLf & _
                "Закройте приложение ""Валютный контроль"" (VK.EXE)" & vbCrLf & _
                "и стартуйте его снова." & vbCrLf & _
                "Повторите действия по подготовке информации для отчёта по форме 0409664."
                MsgBox(strMessage, MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
        End If

        If chkXML_CB.Checked Then
            If tbPathXML_CB.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите каталог XML файла электронного сообщения.", MsgBoxStyle.Exclamation, Me.Text)
                tbPathXML_CB.Focus()
                Exit Function
            End If
            ' Uses the same directory-part test as the PTK PSD path, applied to the XML path.
            If If(Path.GetDirectoryName(tbPathXML_CB.Text.Trim()), tbPathXML_CB.Text).Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите каталог XML файла электронного сообщения.", MsgBoxStyle.Exclamation, Me.Text)
                tbPathXML_CB.Focus()
                Exit Function
            End If
            ' A TU code is demanded for the XML file only when the period starts in 2019 or later.
            If Common.FormatDateForEqual("01." & sMonth & "." & sYear) >= Common.FormatDateForEqual("01.01.2019") Then
                If cmbTUCode.Text.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Укажите код ТУ Банка России.", MsgBoxStyle.Exclamation, Me.Text)
                    cmbTUCode.Focus()
                    Exit Function
                End If
            End If
        End If

        CheckReadyDataForOtchet = True
    End Function

    ''' <summary>
    ''' Builds the monthly report. Sections one to six are filled by FillF664_4_R1 through R6 and
    ''' then the print table. Each step runs only while every earlier step succeeded, so the first
    ''' failure skips everything after it, including both output files.
    ''' </summary>
    Private Sub CalcOtchet664_012019()
        Dim strMessage As String = ""
        Dim bOkR As Boolean = True
        Dim res As Integer
        Dim dateOTV As String = ""
        ' The warning flag is computed before any section is filled. It later decides whether the
        ' summary points to F664WARN.TXT in the protocol folder.
        Dim bEditY_M As Boolean = ErrorForEdit(gBANK_ID.ToString, sYear, sMonth, cmbDec, "", "")
        Dim fnameXML As String

        If rbtnMon.Checked Then
            ' The style flags OR together to the value 3 of YesNoCancel, so the box offers Yes, No
            ' and Cancel, with No as the default. Yes stamps the run with the current time, Cancel
            ' aborts before anything is filled, and No stores no stamp.
            Select Case MsgBox("Зафиксировать состояние отчётности после её формирования?" _
                        + vbCrLf + vbCrLf + "Данная информация может понадобиться в следующем отчётном периоде" + vbCrLf + _
                        "для выявления предыдущих отчётных периодов, в которых произошли изменения.", _
                    MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, Me.Text)
                Case MsgBoxResult.Yes
                    dateOTV = FormatDateForSQL4(DateTime.Now)
                Case MsgBoxResult.Cancel
                    Exit Sub
                Case Else
                    dateOTV = ""
            End Select
        End If

        'заполняем 1 раздел
        If bOkR Then
            ' All six section fillers receive the same bank ID, period, stamp and cmbDec text, and
            ' report progress in StatusBarPanel1.
            bOkR = FillF664_4_R1(gBANK_ID.ToString, sYear, sMonth, dateOTV, cmbDec.Text.Trim, StatusBarPanel1)
        End If

        'заполняем 2 раздел
        If bOkR Then
            bOkR = FillF664_4_R2(gBANK_ID.ToString, sYear, sMonth, dateOTV, cmbDec.Text.Trim, StatusBarPanel1)
        End If

        'заполняем 3 раздел
        If bOkR Then
            bOkR = FillF664_4_R3(gBANK_ID.ToString, sYear, sMonth, dateOTV, cmbDec.Text.Trim, StatusBarPanel1)
        End If

        'заполняем 4 раздел
        If bOkR Then
            bOkR = FillF664_4_R4(gBANK_ID.ToString, sYear, sMonth, dateOTV, cmbDec.Text.Trim, StatusBarPanel1)
        End If

        'заполняем 5 раздел
        If bOkR Then
            bOkR = FillF664_4_R5(gBANK_ID.ToString, sYear, sMonth, dateOTV, cmbDec.Text.Trim, StatusBarPanel1)
        End If

        'заполняем 6 раздел
        If bOkR Then
            bOkR = FillF664_4_R6(gBANK_ID.ToString, sYear, sMonth, dateOTV, cmbDec.Text.Trim, StatusBarPanel1)
        End If

        If bOkR Then
            ' The print table is built from the year and month alone, after all six sections
            ' succeed.
            bOkR = FillF664_4_ALL_R_PRINT(sYear, sMonth)
        End If

        fnameXML = ""
        If chkXML_CB.Checked Then
            If bOkR Then
                ' cmbDec's selected position plus one is passed when its text is non-empty,
                ' otherwise -1. For example, the first item gives 1. An empty returned file name
                ' means the XML was not produced.
                fnameXML = CreateXml(sYear, sMonth, IIf(cmbDec.Text.Trim.Length > 0, cmbDec.SelectedIndex + 1, -1))
                If fnameXML.Trim.Length = 0 Then
                    Common.MsgError("Ошибка при формировании xml файла отчёта.",
                                    "Формирование отчёта по форме 0409664")
                End If
            End If
        End If

        ' res stays -1 unless the PTK PSD file is attempted, so the success line below appears
        ' only when Make_Report_664_5 returns 0.
        res = -1
        If chkPTK_PCD.Checked Then
            If bOkR Then
                res = Make_Report_664_5()
                ' Codes of the form -N6 name the failed section N (e.g. -36 is section 3), and -4
                ' is a file-open failure. Any other non-zero code shows no message here.
                Select Case res
                    Case -16
                        Common.MsgError("Электронное сообщение не сформировано: ошибка формирования 1 раздела",
                                        "Формирование электронного сообщения по форме 0409664")
                    Case -26
                        Common.MsgError("Электронное сообщение не сформировано: ошибка формирования 2 раздела",
                                        "Формирование электронного сообщения по форме 0409664")
                    Case -36
                        Common.MsgError("Электронное сообщение не сформировано: ошибка формирования 3 раздела",
                                        "Формирование электронного сообщения по форме 0409664")
                    Case -46
                        Common.MsgError("Электронное сообщение не сформировано: ошибка формирования 4 раздела",
                                        "Формирование электронного сообщения по форме 0409664")
                    Case -56
                        Common.MsgError("Электронное сообщение не сформировано: ошибка формирования 5 раздела",
                                        "Формирование электронного сообщения по форме 0409664")
                    Case -66
                        Common.MsgError("Электронное сообщение не сформировано: ошибка формирования 6 раздела",
                                        "Формирование электронного сообщения по форме 0409664")
                    Case -4
                        Common.MsgError("Ошибка открытия файла",
                                        "Формирование электронного сообщения по форме 0409664")
                End Select
            End If
        End If

        strMessage = ""
        ' The summary depends only on bOkR. An XML or PTK PSD failure does not clear it, so the
        ' report is still announced as formed and only that file's line is left out.
        If bOkR Then
            strMessage = "Отчёт по форме 0409664 сформирован."
            If fnameXML.Length > 0 Then strMessage += vbCrLf & "Сформирован XML файл ЭС в формате Банка России."
            If res = 0 Then strMessage += vbCrLf & "Сформирован файл ЭС в формате ПТК ПСД."
            If bEditY_M Then
                Dim fname As String
                ' A trailing backslash is added when the protocol path lacks one, so the file name
                ' joins as "<folder>\F664WARN.TXT".
                If Not Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) = "\" Then
                    fname = gPathProtokol & "\"
                Else
                    fname = gPathProtokol
                End If

                strMessage += vbCrLf & "Протокол с предупреждениями в файле: " & fname & "F664WARN.TXT"
            End If

        Else
            strMessage = "Отчёт по форме 0409664 не сформирован."
        End If

        MsgBox(strMessage, MsgBoxStyle.Information, Me.Text)
    End Sub

End Class
