' Runs a bulk change over the UK records picked in gridPS, with one stored-procedure call per UK.
' On load the group list is filled and rbChangeResidentInfo is selected. Its CheckedChanged
' handler then calls ChangePereofOsnInformation, which enables, disables and clears the fields for
' the chosen basis and resets the resident combo's first item. FillGridPS reloads the UK grid from
' the chosen group and resident. Check validates every tab and focuses the first bad control, and
' PereofPS sends one UK's change to dbo.PS_ALL_PEREOF. Both read the same controls and the button
' held in currentRbPereofOsn.
Imports System.IO
Imports System.Text
Imports BCCAS.Message
Imports BCCAS.WinForms
Imports BCCAS.Convert
Imports System.Data.SqlClient

Partial Public Class FrmPereofAllPS
    Inherits System.Windows.Forms.Form

#Region "--- Массовое внесение изменений в УК ---"

    ''' <summary>
    ''' "&lt; все &gt;" goes in first, so index 0 means no group and FillGridPS subtracts one from
    ''' SelectedIndex to reach a DS_Groups row. Setting rbChangeResidentInfo.Checked raises its
    ''' CheckedChanged handler, so the basis-dependent fields start in a consistent state.
    ''' </summary>
    Private Sub FrmPereofAllPS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbGroups.Items.Clear()
        cmbGroups.Items.Add("< все >")
        DS_Groups.Clear()
        Dim GroupNum As Integer = Read_Groups(cmbGroups, DS_Groups)
        cmbGroups.SelectedIndex = 0

        rbChangeResidentInfo.Checked = True
        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Each failure is raised as an exception, and only the first one found is reported. tpg holds
    ''' the tab of the section being checked and ctrl the control at fault, so the Catch can show
    ''' that tab and focus that control. An empty message means the user answered No to a question,
    ''' so no warning is shown but focus still moves. Check can also change the form, for example by
    ''' writing "БН" into the document number.
    ''' </summary>
    Private Function Check() As Boolean
        Dim tpg As Control = Nothing    ' контейнер для ошибки (т.е. вкладка, на к-й обнаружена ошибка) // mpr378
        Dim ctrl As Control = Nothing   ' Элемент управления, где обнаружена ошибка # mpr425

        Try
            ' Проверка общих параметров
            tpg = tabPereof
            ' The protocol folder must be set and must exist, because the list of clients with an
            ' unknown registry date may be written there further down.
            If gPathProtokol.Trim.Length = 0 Then Throw New Exception("Не указан путь к каталогу протоколов." & vbCrLf & _
                                                                      "Укажите каталог для протоколов (пункт главного меню Файл -> Настройка -> Рабочие каталоги -> раздел ""Прочие каталоги для хранения и обработки информации"")." & vbCrLf & _
                                                                      "Повторите действия по массовому изменению сведений.")
            If Not System.IO.Directory.Exists(gPathProtokol) Then Throw New Exception("Каталог для протоколов (указанный в настройке рабочих каталогов) не найден.")

            ' One of the three basis buttons must be selected before any basis-specific rule below
            ' is applied.
            If Not (rbChangeResidentInfo.Checked Or rbPEREOF_OSN_p8_9.Checked Or rbPEREOF_OSN_p8_8.Checked) Then Throw New Exception("Укажите основание для внесения изменений.")
            If String.IsNullOrWhiteSpace(tbD_PS_MOD.Text) Then
                ctrl = tbD_PS_MOD : Throw New Exception("Отсутствует дата внесения изменений.")
            End If
            Dim CurTR As Date = BCCAS.Convert.Date.FromString(tbD_PS_MOD.Text, "dd.MM.yyyy")
            ' Both sides go through Common.FormatDateForEqual, so the entered date is compared
            ' with the fixed lower bound 01.03.2018 in the same form.
            If Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) < Common.FormatDateForEqual("01.03.2018") Then
                ctrl = tbD_PS_MOD : Throw New Exception("Дата внесения изменений должна быть больше, либо равна 01.03.2018 г.")
            End If
            ' A change date after gBaseDate is allowed only on confirmation. Answering No fails
            ' silently and returns focus to the date field.
            If CurTR > gBaseDate AndAlso BCCAS.Message.Question("Дата внесения изменений позже текущей даты.", "Продолжить?", True) = DialogResult.No Then
                ctrl = tbD_PS_MOD : Throw New Exception("")
            End If

            ' проверка основания для внесения изменений с дополнительной проверкой на заполнения даты и номера документа
            If gbPEREOF_OSN.Enabled AndAlso (rbPEREOF_OSN_p8_9.Checked Or rbPEREOF_OSN_p8_8.Checked) Then
                'контроль на дату и номер документа освнования не проверяем.
                'это можно проверить стандартной проверкой для rbPEREOF_OSN_p8_8
            ElseIf Not String.IsNullOrWhiteSpace(tbN_DOC_PEREOF.Text) OrElse Not String.IsNullOrWhiteSpace(tbD_SIGN_PEREOF.Text) Then
                ' This block is reached when either the document number or the signing date is
                ' filled, unless gbPEREOF_OSN is enabled and one of the two 7.x buttons is
                ' checked. Both fields are then required. A missing number can be replaced with
                ' "БН" if the user agrees.
                If String.IsNullOrWhiteSpace(tbN_DOC_PEREOF.Text) Then 'пользователь не вводил номер
                    If Question("Отсутствует номер документа, на основании которого внесены изменения.", "Указать БН?", Me.Text, True) = DialogResult.Yes Then
                        tbN_DOC_PEREOF.Text = "БН"
                    Else ' пользователь не выбрал БН
                        ctrl = tbN_DOC_PEREOF : Throw New Exception("Укажите номер документа-основания для внесения изменений или удалите дату подписания документа-основания для внесения изменений.")
                    End If
                End If
                If String.IsNullOrWhiteSpace(tbD_SIGN_PEREOF.Text) Then
                    ctrl = tbD_SIGN_PEREOF : Throw New Exception("Отсутствует дата документа, на основании которого внесены изменения.")
                End If
            End If

            ' Проверка основания внесения изменений
            If (rbPEREOF_OSN_p8_8.Checked AndAlso chkFromDogovor.Checked = False) AndAlso (tbN_DOC_PEREOF.Text.Trim.Length = 0 Or tbD_SIGN_PEREOF.Text.Trim.Length = 0) Then
                ' For rbPEREOF_OSN_p8_8 without chkFromDogovor, the number and the date are both
                ' required even if neither was typed. This matches PereofPS, which sends them
                ' exactly in that case.
                If String.IsNullOrWhiteSpace(tbN_DOC_PEREOF.Text) Then 'пользователь не вводил номер
                    If Question("Отсутствует номер документа, на основании которого внесены изменения.", "Указать БН?", Me.Text, True) = DialogResult.Yes Then
                        tbN_DOC_PEREOF.Text = "БН"
                    Else ' пользователь не выбрал БН
                        ctrl = tbN_DOC_PEREOF : Throw New Exception("Укажите номер документа-основания для внесения изменений.")
                    End If
                End If
                If String.IsNullOrWhiteSpace(tbD_SIGN_PEREOF.Text) Then
                    ctrl = tbD_SIGN_PEREOF : Throw New Exception("Отсутствует дата документа, на основании которого внесены изменения.")
                End If
            End If

            ' Проверка даты представления документов в банк
            If Not String.IsNullOrWhiteSpace(tbD_PRED_PEREOF.Text) AndAlso BCCAS.Convert.Date.FromString(tbD_PRED_PEREOF.Text, "dd.MM.yyyy") > CurTR Then
                ' When a presentation date is given it must not fall after CurTR. For example,
                ' 05.03.2018 against a change date of 04.03.2018 fails here.
                ctrl = tbD_PRED_PEREOF
                Throw New Exception("Дата представления документов в банк для внесения изменений должна быть раньше (или равна) даты внесения изменений.")
            End If

            ' Проверка поля D_MOD_EGRUL
            If rbChangeResidentInfo.Checked AndAlso tbD_MOD_EGRUL.Text.Trim.Length = 0 Then
                ' The EGRUL date is optional for the resident-info basis, but leaving it empty
                ' needs confirmation. PereofPS then sends it as DBNull.
                If Question("Не указана дата внесения изменений в ЕГРЮЛ.", "Продолжить?", Me.Text, True) = DialogResult.No Then
                    ctrl = tbD_MOD_EGRUL : Throw New Exception("")
                End If
            End If

            ' отдельная проверка Даты завершение исполнения обязательств для "7.8" основания (дата пролонгации)
            If rbPEREOF_OSN_p8_8.Checked AndAlso tbD_END_NEW.Text = "" Then
                ' The p8_8 basis always needs a new end date, which PereofPS sends as @D_END_NEW.
                ctrl = tbD_END_NEW : Throw New Exception("Укажите дату завершения исполнения обязательств после пролонгации контракта ( договора )")
            End If

            ' Проверка подсобранных Клиентов Банка
            tpg = tabListPS
            ' For these two bases, item 0 of cmbResidents is the "< выбор клиента Банка >"
            ' placeholder, so a real client must be picked. For p8_9, item 0 is "< все >" and is
            ' accepted.
            If rbChangeResidentInfo.Checked And cmbResidents.SelectedIndex = 0 Then ctrl = cmbResidents : Throw New Exception("При указании основания для внесения изменений по пункту 7.8 необходимо выбрать Клиента Банка.")
            If rbPEREOF_OSN_p8_8.Checked And cmbResidents.SelectedIndex = 0 Then ctrl = cmbResidents : Throw New Exception("При указании основания для внесения изменений по пункту 7.9 необходимо выбрать Клиента Банка.")

            If gridPS.ChosenRowCount = 0 Then
                ctrl = gridPS : Throw New Exception("Не выбран ни один УК для внесения изменений.")
            Else
                Dim ListUnknownResident As New Dictionary(Of String, String)
                For Each i In gridPS.ChosenRowsIndex
                    If (gridPS.Rows(i).Cells("TYPE").FormattedValue = "U" Or gridPS.Rows(i).Cells("TYPE").FormattedValue = "I" Or gridPS.Rows(i).Cells("TYPE").FormattedValue = "P") _
                       AndAlso gridPS.Rows(i).Cells("DGR").FormattedValue = "" AndAlso Not ListUnknownResident.ContainsKey(gridPS.Rows(i).Cells("RESIDENT_ID").FormattedValue) Then
                        ListUnknownResident.Add(gridPS.Rows(i).Cells("RESIDENT_ID").FormattedValue, ListUnknownResident.Count + 1 & ". " & gridPS.Rows(i).Cells("NAMER").FormattedValue)
                    End If
                Next

                ' If the user declines to continue, the list is written to a text file in
                ' gPathProtokol and opened in the viewer. Check then fails without a warning.
                ' Continuing lets the change go ahead for these clients.
                If ListUnknownResident.Count > 0 Then
                    If Question("Для " & ListUnknownResident.Count.ToString & " Клиента(ов) Банка по данным справочника Клиентов Банка не удалось определить значение поля ""1.4. Дата внесения записи в государственный реестр"" раздела I ВБК." & vbCrLf & vbCrLf & _
                                "Рекомендуется прервать массовое внесение изменений и заполнить данные о государственной регистрации этих Клиентов Банка в режиме коррекции Клиента Банка (при прерывании массового внесения изменений будет выведен список таких Клиентов Банка)." & vbCrLf & vbCrLf & _
                                "В случае продолжения действий по массовому внесению изменений для выбранных УК этих Клиентов Банка поле ""1.4. Дата внесения записи в государственный реестр"" будет сброшено.", "Продолжить?", Me.Text, False) = DialogResult.No Then
                        Dim s As String = "Список Клиентов Банка, у которых не заполнена Дата внесения записи в государственный реестр:" & vbCrLf & vbCrLf
                        s &= String.Join(vbCrLf, ListUnknownResident.Values)
                        ' The timestamp, precise to the second, gives each run its own file name
                        ' in the protocol folder.
                        Dim fn As String = gPathProtokol & "\" & "Список Клиентов Банка с незаполненной Датой внесения записи в гос реестр " & Format(Date.Now, "yyyyMMddHHmmss") & ".txt"
                        ' The file is written in the system default ANSI encoding, which the
                        ' viewer opened next must be able to read.
                        Dim sw As New StreamWriter(fn, False, System.Text.Encoding.Default)
                        sw.Write(s)
                        sw.Close()
                        ShowByViewerFromReestr(fn, Me.Handle, False)
                        Throw New Exception("")
                    End If
                End If
            End If


            ' Проверка ВБК
            tpg = tabVBKInfo
            ' The ВБК fields are checked only for rbAddInformation. The p8_9 basis disables that
            ' button and selects rbNotChange, so the block is skipped there.
            If rbAddInformation.Checked Then
                If cmbTYPE_DOC_PRED.Text.Length = 0 Then
                    ctrl = cmbTYPE_DOC_PRED
                    Throw New Exception("Укажите способ представления резидентом документов для внесения изменений.")
                End If
                If tbDATE_DOC_PRED.Text.Length = 0 Then
                    ctrl = tbDATE_DOC_PRED
                    Throw New Exception("Укажите дату представления резидентом документов для внесения изменений.")
                End If
                ' A presentation date later than the change date is allowed only after
                ' confirmation, unlike the hard rule for tbD_PRED_PEREOF above.
                If Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) < Common.FormatDateForEqual(tbDATE_DOC_PRED.Text) Then
                    If BCCAS.Message.Question("Дата представления резидентом документов для внесения изменений превышает дату внесения изменений.", "Продолжить?", True) = DialogResult.No Then
                        ctrl = tbDATE_DOC_PRED : Throw New Exception("")
                    End If
                End If
            End If

            ' For p8_9 an empty new bank name is allowed on confirmation. PereofPS then sends
            ' @NAMEB_OFORM as DBNull.
            If rbPEREOF_OSN_p8_9.Checked AndAlso tbNAMEB_OFORM.Text.Length = 0 Then
                ' 1.3.1.1 Доработка массового внесения изменений.xls
                If Question("Не заполнено поле ""Новое наименование и (или) новая организационно-правовая форма банка УК""." & vbCrLf & _
                            "В УК, выбранных для внесения изменений, будут оставлены прежние значения.", "Продолжить?", Me.Text, True) = DialogResult.No Then
                    ctrl = tbNAMEB_OFORM : Throw New Exception("")
                End If
            End If

            ' проверка параметров печати
            tpg = tabPrint
            ' A print destination needs at least one document kind, and the next check needs a
            ' destination for any chosen kind. With no print boxes ticked, both checks pass and
            ' nothing is printed.
            If (ChkPrintToFile.Checked Or ChkPrintToPrinter.Checked) AndAlso Not (ChkPrintPS.Checked Or ChkPrintVBK.Checked) Then
                ctrl = ChkPrintPS : Throw New Exception("Выберите вид документов для печати.")
            End If
            If (ChkPrintPS.Checked Or ChkPrintVBK.Checked) AndAlso Not (ChkPrintToPrinter.Checked Or ChkPrintToFile.Checked) Then
                ctrl = ChkPrintToPrinter : Throw New Exception("Выберите способ печати.")
            End If
            ' One trailing backslash is removed before Dir checks for a directory, so "C:\Out\" is
            ' tested as "C:\Out". An empty result from Dir, or any exception from it, gives the
            ' same message.
            If ChkPrintToFile.Checked Then ' запись в файл
                If tbPathToFile.Text.Trim.Length = 0 Then
                    ctrl = tbPathToFile : Throw New Exception("Укажите путь к каталогу с файлами.")
                Else
                    Try
                        Dim tmpstr As String = ""
                        If tbPathToFile.Text.Trim.Substring(tbPathToFile.Text.Trim.Length - 1, 1) = "\" Then
                            tmpstr = tbPathToFile.Text.Trim.Substring(0, tbPathToFile.Text.Trim.Length - 1)
                        Else
                            tmpstr = tbPathToFile.Text.Trim
                        End If
                        If Dir(tmpstr, FileAttribute.Directory).Trim.Length = 0 Then
                            ctrl = tbPathToFile : Throw New Exception("Неверный путь к каталогу с файлами.")
                        End If
                    Catch ex As Exception
                        ctrl = tbPathToFile : Throw New Exception("Неверный путь к каталогу с файлами.")
                    End Try
                End If
            End If

            Return True
        Catch ex As Exception
            ' Skipped for the empty messages thrown after a declined question, since the user
            ' already saw that dialog.
            If Not String.IsNullOrEmpty(ex.Message) Then BCCAS.Message.Warning(ex.Message, Me.Text)
            ' The tab that failed is opened so the focused control is visible (its text selected; the UK list is just focused).
            tabPS_Pereof.SelectedTab = tpg
            If ctrl Is gridPS Then gridPS.Focus() Else SelectTextInControl(ctrl)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' В зависимости от выбранного радиобаттона выставлем основание для внесения изменений
    ''' </summary>
    ''' <param name="rb">указатель на радиобатон</param>
    ''' <remarks></remarks>
    Private Sub ChangePereofOsnInformation(ByVal rb As RadioButton)
        ' The new basis button is coloured blue and the previous one, held in currentRbPereofOsn,
        ' goes back to black. Fields that do not belong to the new basis are disabled and cleared,
        ' so Check and PereofPS see them as empty. Layout is suspended so the many changes are
        ' drawn once.
        gbPEREOF_OSN.SuspendLayout()
        rb.ForeColor = Color.FromArgb(0, &H66, &HCC)

        ' Выставляем доступность тектового поля и даты изменения ЕГРЮЛ
        If rb Is rbChangeResidentInfo Then
            lbModEGRUL.Enabled = True
            tbD_MOD_EGRUL.Enabled = True
        Else
            lbModEGRUL.Enabled = False
            tbD_MOD_EGRUL.Enabled = False
            tbD_MOD_EGRUL.Text = ""
        End If

        If rb Is rbPEREOF_OSN_p8_8 Then
            txtPEREOF_OSN_p8_8.Enabled = True
            tbD_END_NEW.Enabled = True
            chkFromDogovor.Enabled = True
            ' Choosing p8_8 ticks chkFromDogovor by default. With it ticked, Check does not
            ' require the document number and date, and PereofPS does not send them.
            chkFromDogovor.Checked = True
        Else
            txtPEREOF_OSN_p8_8.Enabled = False
            tbD_END_NEW.Enabled = False
            tbD_END_NEW.Text = ""
            chkFromDogovor.Enabled = False
            chkFromDogovor.Checked = False
        End If

        ' Both 7.x bases clear and lock the document number and date and disable
        ' cbD_SIGN_EQ_D_BEGIN. The else branch does not touch that checkbox. Its Enabled state
        ' later decides whether PereofPS sends a 1/0 flag or DBNull.
        If rb Is rbPEREOF_OSN_p8_9 Or rb Is rbPEREOF_OSN_p8_8 Then
            txtN_DOC_PEREOF.Enabled = False
            tbN_DOC_PEREOF.Enabled = False
            tbN_DOC_PEREOF.Text = ""
            txtD_SIGN_PEREOF.Enabled = False
            tbD_SIGN_PEREOF.Enabled = False
            tbD_SIGN_PEREOF.Text = ""
            cbD_SIGN_EQ_D_BEGIN.Enabled = False
        Else
            txtN_DOC_PEREOF.Enabled = True
            tbN_DOC_PEREOF.Enabled = True
            txtD_SIGN_PEREOF.Enabled = True
            tbD_SIGN_PEREOF.Enabled = True
        End If
        ' p8_9 drops the presentation date, locks rbAddInformation and selects rbNotChange, and
        ' opens the new bank name field. Every other basis re-selects rbAddInformation, so
        ' switching bases resets the ВБК choice.
        If rb Is rbPEREOF_OSN_p8_9 Then
            txtD_PRED_PEREOF.Enabled = False
            tbD_PRED_PEREOF.Enabled = False
            tbD_PRED_PEREOF.Text = ""
            rbAddInformation.Enabled = False
            rbNotChange.Checked = True
            tbNAMEB_OFORM.Enabled = True
            btnFillNAMEB_OFORM.Enabled = True
        Else
            txtD_PRED_PEREOF.Enabled = True
            tbD_PRED_PEREOF.Enabled = True
            rbAddInformation.Enabled = True
            rbAddInformation.Checked = True
            tbNAMEB_OFORM.Enabled = False
            tbNAMEB_OFORM.Text = ""
            btnFillNAMEB_OFORM.Enabled = False
        End If

        ' currentRbPereofOsn also supplies the Tag that PereofPS sends as @PRIZ_PEREOF.
        If currentRbPereofOsn IsNot Nothing Then currentRbPereofOsn.ForeColor = Color.Black
        currentRbPereofOsn = rb

        ' RemoveAt(0) needs at least one item already in cmbResidents, including during the call
        ' made from Load. The "< все >" text is what FillGridPS tests to allow loading without a
        ' chosen client.
        If rbPEREOF_OSN_p8_9.Checked Then
            cmbResidents.Items.RemoveAt(0)
            cmbResidents.Items.Insert(0, "< все >")
        Else
            cmbResidents.Items.RemoveAt(0)
            cmbResidents.Items.Insert(0, "< выбор клиента Банка >")
        End If
        ' Going through -1 makes the move to index 0 a real change, so selection-change handling
        ' runs even when 0 was already selected.
        cmbResidents.SelectedIndex = -1
        cmbResidents.SelectedIndex = 0

        gbPEREOF_OSN.ResumeLayout()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on the button being cleared as well as the one being set. Acting only
    ''' when Checked is True makes each switch of basis run ChangePereofOsnInformation once, for the
    ''' new button. The two handlers below follow the same rule.
    ''' </summary>
    Private Sub rbPEREOF_OSN_p8_4_a3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbChangeResidentInfo.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            ChangePereofOsnInformation(DirectCast(sender, RadioButton))
        End If
    End Sub

    Private Sub rbPEREOF_OSN_p8_9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPEREOF_OSN_p8_9.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            ChangePereofOsnInformation(DirectCast(sender, RadioButton))
        End If
    End Sub

    Private Sub rbPEREOF_OSN_p8_8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbPEREOF_OSN_p8_8.CheckedChanged
        If DirectCast(sender, RadioButton).Checked Then
            ChangePereofOsnInformation(DirectCast(sender, RadioButton))
        End If
    End Sub

    ''' <summary>
    ''' Внесение изменений в УК
    ''' </summary>
    ''' <param name="pRESIDENT_ID">указатель на выбранного в форме Резидента</param>
    ''' <param name="pPS_ID">указатель на выбранного в форме УК</param>
    ''' <returns>TRUE - успешно / FALSE - ошибка</returns>
    ''' <remarks></remarks>
    Private Function PereofPS(ByVal pRESIDENT_ID As Integer, ByVal pPS_ID As Integer) As Boolean
        ' Builds one dbo.PS_ALL_PEREOF call for a single UK, adding only the parameters the
        ' current basis uses. Returns True only when execution succeeds and the return value is 0
        ' or 5. Return value 10 shows a warning. Any other return value gives False with no
        ' message.
        Dim res As Boolean = False

        Dim ihSQL As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_ALL_PEREOF", CommandType.StoredProcedure)
        With ihSQL
            .Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .Parameters.AddWithValue("@RESIDENT_ID", pRESIDENT_ID) : .Parameters.AddWithValue("@PS_ID", pPS_ID)
            ' The change date is parsed again from the text box, which Check has already required
            ' and bounded.
            .Parameters.AddWithValue("@D_PS_MOD", BCCAS.Convert.Date.FromString(tbD_PS_MOD.Text, "dd.MM.yyyy"))
            ' The document number and date are sent under the same condition that Check uses to
            ' require them.
            If rbChangeResidentInfo.Checked Or (rbPEREOF_OSN_p8_8.Checked AndAlso chkFromDogovor.Checked = False) Then
                .Parameters.AddWithValue("@N_DOC_PEREOF", BCCAS.Convert.SQL.StringFromString(tbN_DOC_PEREOF.Text))
                .Parameters.AddWithValue("@D_SIGN_PEREOF", BCCAS.Convert.SQL.DateTimeFromString(tbD_SIGN_PEREOF.Text, "dd.MM.yyyy"))
            End If
            ' The p8_9 basis sends neither a presentation date nor the sign flag.
            If Not rbPEREOF_OSN_p8_9.Checked Then
                .Parameters.AddWithValue("@D_PRED_PEREOF", BCCAS.Convert.SQL.DateTimeFromString(tbD_PRED_PEREOF.Text, "dd.MM.yyyy"))
                ' The flag is 1 or 0 from the checkbox when it is enabled or the basis is p8_8,
                ' and DBNull otherwise.
                If cbD_SIGN_EQ_D_BEGIN.Enabled Or rbPEREOF_OSN_p8_8.Checked Then
                    .Parameters.AddWithValue("@PRIZ_D_SIGN_EQ_D_BEGIN", IIf(cbD_SIGN_EQ_D_BEGIN.Checked, 1, 0))
                Else
                    .Parameters.AddWithValue("@PRIZ_D_SIGN_EQ_D_BEGIN", DBNull.Value)
                End If
            End If
            If rbChangeResidentInfo.Checked Then
                .Parameters.AddWithValue("@D_MOD_EGRUL", If(tbD_MOD_EGRUL.Text.Trim.Length = 0, DBNull.Value, BCCAS.Convert.Date.FromString(tbD_MOD_EGRUL.Text.Trim, "dd.MM.yyyy")))
            End If
            ' по 7.9
            If rbPEREOF_OSN_p8_8.Checked Then
                'D_END_NEW
                .Parameters.AddWithValue("@D_END_NEW", BCCAS.Convert.SQL.DateTimeFromString(tbD_END_NEW.Text, "dd.MM.yyyy"))
            End If
            .Parameters.AddWithValue("@PRIM", BCCAS.Convert.SQL.StringFromString(tbPRIM.Text))
            ' IIf evaluates both branches, so currentRbPereofOsn must already be set even when
            ' gbPEREOF_OSN is disabled. The basis chosen on load ensures this.
            .Parameters.AddWithValue("@PRIZ_PEREOF", IIf(gbPEREOF_OSN.Enabled, currentRbPereofOsn.Tag, DBNull.Value))
            .Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            ' основание - пункт 8.9
            .Parameters.AddWithValue("@NAMEB_OFORM", IIf(tbNAMEB_OFORM.Text.Length > 0 And tbNAMEB_OFORM.Enabled, BCCAS.Convert.SQL.StringFromString(tbNAMEB_OFORM.Text), DBNull.Value))

            'ВБК
            If rbAddInformation.Checked Then
                ' Only the first character of the chosen item's text is sent, so an item starting
                ' with "X" sends "X". Check has ensured the text is not empty.
                .Parameters.AddWithValue("@TYPE_DOC_PRED", cmbTYPE_DOC_PRED.Text.Substring(0, 1))
                .Parameters.AddWithValue("@DATE_DOC_PRED", BCCAS.Convert.SQL.DateTimeFromString(tbDATE_DOC_PRED.Text, "dd.MM.yyyy"))
            ElseIf rbClearInformation.Checked Then ' очистка информации
                ' Clearing sends a flag instead of values. rbNotChange adds neither parameter.
                .Parameters.AddWithValue("@DOC_PRED_CLEAR", 1)
            End If

            'Доверенности
            If rbChangeResidentInfo.Checked Or rbPEREOF_OSN_p8_8.Checked Then
                'Пр1 = ФИО
                .Parameters.AddWithValue("@FIO_UPOLNOMR1", IIf(cmbFIOUpolnomR1.Text.Length > 0, BCCAS.Convert.SQL.StringFromString(cmbFIOUpolnomR1.Text), DBNull.Value))
                ' The two resident-side proxies are sent only for the resident-info and p8_8
                ' bases. Each empty field goes as DBNull, not as an empty string.
                .Parameters.AddWithValue("@DOL_UPOLNOMR1", IIf(tbDOLUpolnomR1.Text.Length > 0, BCCAS.Convert.SQL.StringFromString(tbDOLUpolnomR1.Text), DBNull.Value))
                .Parameters.AddWithValue("@D_UPOLNOMR1", IIf(tbDatePodpisiR1.Text.Length > 0, BCCAS.Convert.SQL.DateTimeFromString(tbDatePodpisiR1.Text, "dd.MM.yyyy"), DBNull.Value))

                'Пр2 = ФИО
                .Parameters.AddWithValue("@FIO_UPOLNOMR2", IIf(cmbFIOUpolnomR2.Text.Length > 0, BCCAS.Convert.SQL.StringFromString(cmbFIOUpolnomR2.Text), DBNull.Value))
                .Parameters.AddWithValue("@DOL_UPOLNOMR2", IIf(tbDOLUpolnomR2.Text.Length > 0, BCCAS.Convert.SQL.StringFromString(tbDOLUpolnomR2.Text), DBNull.Value))
                .Parameters.AddWithValue("@D_UPOLNOMR2", IIf(tbDatePodpisiR2.Text.Length > 0, BCCAS.Convert.SQL.DateTimeFromString(tbDatePodpisiR2.Text, "dd.MM.yyyy"), DBNull.Value))
            End If

            'Пр.Б = ФИО
            .Parameters.AddWithValue("@FIO_UPOLNOMB", IIf(cmbFIOUpolnomB.Text.Length > 0, BCCAS.Convert.SQL.StringFromString(cmbFIOUpolnomB.Text), DBNull.Value))
            ' The bank-side proxy fields are sent for every basis, with the same DBNull rule for
            ' empty fields.
            .Parameters.AddWithValue("@DOL_UPOLNOMB", IIf(tbDOLUpolnomB.Text.Length > 0, BCCAS.Convert.SQL.StringFromString(tbDOLUpolnomB.Text), DBNull.Value))
            .Parameters.AddWithValue("@D_UPOLNOMB", IIf(tbDatePodpisiB.Text.Length > 0, BCCAS.Convert.SQL.DateTimeFromString(tbDatePodpisiB.Text, "dd.MM.yyyy"), DBNull.Value))
        End With

        Dim rc As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(ihSQL)


        ' A failed execution shows rc.Error. A successful execution is then judged by the
        ' procedure's ReturnValue.
        If rc.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            Select Case rc.ReturnValue
                Case 0, 5 ' все прошло успешно
                    res = True
                Case 10 ' выборка пустая
                    BCCAS.Message.Warning("Ошибка при выполнении массового внесения изменений.", Me.Text)
            End Select
        Else
            BCCAS.Message.Error("Ошибка при выполнении массового внесения изменений.", rc.Error, Me.Text)
        End If
        Return res
    End Function

    ''' <summary>
    ''' Заполняем грид УК
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillGridPS(Optional ByVal pD_BEG_PEREOF As String = "", Optional ByVal pD_END_PEREOF As String = "")
        ' The grid loads only when a real client is chosen or the combo shows the "< все >"
        ' placeholder used by p8_9. Otherwise it is emptied and marking is disabled.
        If cmbResidents.SelectedIndex > 0 Or cmbResidents.Text = "< все >" Then
            'Только в том случае, когда указана дата внесения изменений
            If tbD_PS_MOD.Text.Length > 0 Then
                Dim ds As DataSet = Nothing
                'Очищаем грид с УК
                Dim g As String = ""
                Dim r As String = ""
                ' Combo index minus one gives the DataSet row, because item 0 is the placeholder.
                ' Selected index 3 reads row 2. g and r stay empty when the placeholder is
                ' selected.
                If cmbGroups.SelectedIndex > 0 Then g = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString
                If cmbResidents.SelectedIndex > 0 Then r = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString
                FillListPS(r, ds, pD_BEG_PEREOF, pD_END_PEREOF, g)
                ' ds starts as Nothing and is checked after FillListPS, so if it is not filled the
                ' grid keeps its previous rows.
                If ds IsNot Nothing Then gridPS.UpdateDataSource(ds.Tables(0))
            End If

            'Разрешаем отметки в гриде УК
            grbPS_OPEN.Enabled = True
        Else
            'Очищаем и запрещаем отметки в гриде УК
            Dim b As New BindingSource
            ' Binding an empty DataTable through a new BindingSource removes every row, including
            ' any UKs that were marked.
            b.DataSource = New DataTable
            gridPS.DataSource = b
            grbPS_OPEN.Enabled = False
        End If
    End Sub


#End Region
End Class
