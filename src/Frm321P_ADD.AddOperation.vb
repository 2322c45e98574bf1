' Saves one operation entered or corrected in Frm321P_ADD and then updates the grids on Frm321P.
' BtnAdd_Click validates the form with Check and turns each field into a SQL literal or the bare
' word NULL. It then runs ZAPROS_KFM_ALL_INSERT when PRAdd is True or ZAPROS_KFM_ALL_UPDATE
' otherwise, reading the outcome from the RC column of the first returned row. For an edit, the
' record id comes from the current row of Frm321P.FGrid, so the calling form must set FGrid and
' CurrentGrid before showing this one. After a successful insert, ClsFields empties the inputs so
' the next operation can be typed straight away.
Imports System.Data.SqlClient
Imports BCCAS

Partial Public Class Frm321P_ADD
    Inherits System.Windows.Forms.Form

#Region "Обработка событий на форме"

#Region "Обработка событий на кнопках"

    ''' <summary>
    ''' RC 0 means success, 10 leads to an error message and 100 to a duplicate-NUMB_P message; any
    ''' other value shows nothing. Each field variable starts empty and ends holding text ready to
    ''' place in the command: a quoted value, an unquoted id, or NULL.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim ds_save As New DataSet
        Dim Rez As Integer

        '*** Переменные для заполнения информации перед INSERT
        Dim RESIDENT_ID As String = ""
        Dim TYPE_DOC As String = ""
        Dim SPR_NUMBER As String = ""
        Dim SPR_NPP As String = ""
        Dim OPL_ID As String = ""
        Dim PS_ID As String = ""
        Dim PRIZ6001 As String = ""
        Dim TERROR As String = ""
        Dim VP_0 As String = ""
        Dim DIRECTION As String = ""
        Dim PARTNER_ID As String = "" 'PARTNER_ID
        Dim IN_PART_BANK_ID As String = "" 'IN_PART_BANK_ID
        Dim NUM_PAY_D As String = "" 'NUM_PAY_D
        Dim REFER_R2 As String = "" 'REFER_R2

        If Check() Then
            ' cmbResident's SelectedIndex is used directly as the row index into ds_Residents, so
            ' the combo items and the table rows must be in the same order. An id of 0 or less is
            ' refused, and focus returns to the resident combo on the main tab.
            RESIDENT_ID = ds_Residents.Tables(0).Rows(cmbResident.SelectedIndex)("RESIDENT_ID")

            If Convert.ToInt32(RESIDENT_ID) <= 0 Then
                MsgError("Выберите Клиента Банка.", Me.Text)
                tab321P.SelectedTab = tabOPER_OSN
                cmbResident.Focus()
                Exit Sub
            End If

            'PARTNER_ID
            If cmbListInPartner.Text.Trim.Length > 0 Then
                ' This combo is offset by one against its table, so SelectedIndex 3 reads row 2 of
                ' ds_InPart. Empty combo text sends NULL.
                PARTNER_ID = ds_InPart.Tables(0).Rows(cmbListInPartner.SelectedIndex - 1)("PARTNER_ID")
            Else
                PARTNER_ID = "NULL"
            End If

            'IN_PART_BANK_ID
            If cmbIN_PART_BANKS.Text.Trim.Length > 0 Then
                ' Uses the same one-item offset as the partner combo: index 1 reads row 0 of
                ' ds_InPartBank, and empty text sends NULL.
                IN_PART_BANK_ID = ds_InPartBank.Tables(0).Rows(cmbIN_PART_BANKS.SelectedIndex - 1)("IN_PART_BANK_ID")
            Else
                IN_PART_BANK_ID = "NULL"
            End If

            'Направление перевода средств
            If cmbDIRECTION.SelectedIndex > 0 Then
                ' Index 1 sends '1', any higher index sends '2', and index 0 or no selection (-1)
                ' sends NULL.
                DIRECTION = "'" & IIf(cmbDIRECTION.SelectedIndex = 1, "1", "2") & "'"
            Else
                DIRECTION = "NULL"
            End If

            'TERROR
            If cmbTERROR.Text.Trim().Length = 0 Then
                TERROR = "NULL"
            Else
                ' Only the first character of the combo text is stored, quoted after
                ' FormatApostropheForSQL; empty text sends NULL. VP_0 below follows the same rule.
                TERROR = "'" & Common.FormatApostropheForSQL(cmbTERROR.Text.Trim().Substring(0, 1)) & "'"
            End If

            'VP_0
            If cmbVP_0.Text.Trim().Length = 0 Then
                VP_0 = "NULL"
            Else
                VP_0 = "'" & Common.FormatApostropheForSQL(cmbVP_0.Text.Trim().Substring(0, 1)) & "'"
            End If

            'NUM_PAY_D
            If tbNUM_PAY_D.Text.Trim.Length > 0 Then
                '*** Проверяем реквизит 8. Номер расчетного документа, если балансовый счет 60302
                Try
                    ' A positive whole number goes to NUM_PAY_D only, with REFER_R2 set to NULL.
                    ' Zero, a negative number, non-numeric text or a number beyond Int64 either
                    ' fails the test or throws, and puts the same quoted text in both. For
                    ' example, "123" gives NUM_PAY_D '123' and REFER_R2 NULL, while "0" or "A-12"
                    ' fill both.
                    If Convert.ToInt64(tbNUM_PAY_D.Text) > 0 Then
                        NUM_PAY_D = "'" & Common.FormatApostropheForSQL(tbNUM_PAY_D.Text.Trim) & "'"
                        REFER_R2 = "NULL"
                    Else
                        REFER_R2 = "'" & Common.FormatApostropheForSQL(tbNUM_PAY_D.Text.Trim) & "'"
                        NUM_PAY_D = "'" & Common.FormatApostropheForSQL(tbNUM_PAY_D.Text.Trim) & "'"
                    End If
                Catch ex As Exception
                    REFER_R2 = "'" & Common.FormatApostropheForSQL(tbNUM_PAY_D.Text.Trim) & "'"
                    NUM_PAY_D = "'" & Common.FormatApostropheForSQL(tbNUM_PAY_D.Text.Trim) & "'"
                End Try
            Else
                ' An empty document number sends NULL for both NUM_PAY_D and REFER_R2.
                NUM_PAY_D = "NULL"
                REFER_R2 = "NULL"
            End If

            'Заполняем ID в таблице Ref_Priz6001
            DefPRIZ6001(PRIZ6001)

            'Заполняем ID в таблице Ref_OPL_PS
            FillIDForRefereceDoc(TYPE_DOC, SPR_NUMBER, SPR_NPP, OPL_ID, PS_ID)

            ' PRIZ6001 and the five reference-document strings are filled by DefPRIZ6001 and
            ' FillIDForRefereceDoc just above. PRIZ6001 is quoted below, or sent as NULL when
            ' empty, while TYPE_DOC, SPR_NUMBER, SPR_NPP, OPL_ID and PS_ID go in unquoted, so they
            ' must already be SQL-ready text.
            If PRAdd Then
                '*** Добавление КФМ
                Try
                    ' The insert is sent with @ZAPROS_KFM_ALL_ID = 0, and the returned row carries
                    ' the new id as well as RC. VO takes the first four characters of cmbVO, so
                    ' shorter text raises an exception that the Catch reports. Optional texts and
                    ' dates become NULL when empty, and @PR_CON is 1 only when chkPR_CON is
                    ' ticked.
                    Dim StrQuery As String = "EXECUTE ZAPROS_KFM_ALL_INSERT @BANK_ID" & vbTab & "           = " & Common.gBANK_ID.ToString & _
                                            ",  @RESIDENT_ID         = " & RESIDENT_ID.ToString & _
                                            ",  @PARTNER_ID          = " & PARTNER_ID & _
                                            ",  @IN_PART_BANK_ID     = " & IN_PART_BANK_ID & _
                                            ",  @OPL_ID              = " & OPL_ID & _
                                            ",  @PS_ID               = " & PS_ID & _
                                            ",  @SPR_NUMBER          = " & SPR_NUMBER & _
                                            ",  @SPR_NPP             = " & SPR_NPP & _
                                            ",  @TYPE_DOC            = " & TYPE_DOC & _
                                            ",  @NUMB_P              = '" & Common.FormatApostropheForSQL(tbNUMB_P.Text.Trim()) & "'" & _
                                            ",  @DATE_S              = " & IIf(tbDATE_DEF_OPER.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDATE_DEF_OPER.Text.Trim)) & _
                                            ",  @TERROR              = " & TERROR & _
                                            ",  @VO                  = '" & Common.FormatApostropheForSQL(cmbVO.Text.Trim.Substring(0, 4)) & "'" & _
                                            ",  @DOP_V               = " & IIf(tbDOP_V.Text.Trim().Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbDOP_V.Text.Trim) & "'") & _
                                            ",  @DIRECTION           = " & DIRECTION & _
                                            ",  @DATA                = " & Common.FormatDateForSQL(tbDATA.Text.Trim) & _
                                            ",  @SUME                = " & Common.FormatSumForSQL(tbSUM_RUB.Text.Trim) & _
                                            ",  @SUM                 = " & Common.FormatSumForSQL(tbSUM.Text.Trim) & _
                                            ",  @CURREN              = '" & Common.FormatApostropheForSQL(cmbKVALW.Text) & "'" & _
                                            ",  @PRIM                = '" & Common.FormatApostropheForSQL((tbPRIM.Text)) & "'" & _
                                            ",  @NUM_PAY_D           = " & NUM_PAY_D & _
                                            ",  @REFER_R2            = " & REFER_R2 & _
                                            ",  @DATE_PAY_D          = " & IIf(tbDATE_PAY_DAY.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDATE_PAY_DAY.Text.Trim)) & _
                                            ",  @VP_0                = " & VP_0 & _
                                            ",  @ACC_B0              = " & IIf(cmbACC_B0.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbACC_B0.Text.Trim) & "'") & _
                                            ",  @ACC_COR_B0          = " & IIf(tbACC_COR_B0.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbACC_COR_B0.Text.Trim) & "'") & _
                                            ",  @PRIZ6001            = " & IIf(PRIZ6001.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(PRIZ6001.Trim) & "'") & _
                                            ",  @DESCR               = " & IIf(tbDESCR.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbDESCR.Text.Trim) & "'") & _
                                            ",  @ZAPROS_KFM_ALL_ID   = 0, " & _
                                            " @UID                 = " & Current.User.UID.ToString & _
                                                    "," & _
                                            " @PR_CON              = " & IIf(chkPR_CON.Checked = False, "NULL", 1) & _
                                            ",  @RC                  = 0"

                    Dim SqlDS_save As New SqlDataAdapter(StrQuery, gConString)
                    SqlDS_save.SelectCommand.CommandTimeout = gCommandTimeout
                    ' Fill opens and closes a closed connection by itself; the Finally still
                    ' closes gConString however the Try ends.
                    SqlDS_save.Fill(ds_save)
                    Rez = ds_save.Tables(0).Rows(0)("RC")
                    Select Case Rez
                        Case 0
                            ' The Tag is set before the filter button on Frm321P is clicked
                            ' programmatically. Only after that click is the not-sent grid
                            ' searched for the new id returned by the procedure.
                            Frm321P.psbtnFilter.Tag = "Обновляем фильтр"
                            Frm321P.psbtnFilter.PerformClick()
                            Frm321P.ChangeOperInForm(Frm321P.FGridNotSend, ds_save.Tables(0).Rows(0)("ZAPROS_KFM_ALL_ID"), TSGrids.GetColNumberByName(Frm321P.FTS_NOTSEND, Frm321P.FTS_NOTSENDColumnsCount, "ZAPROS_KFM_ALL_ID"), Frm321P.CountNotSend)

                            ' The form stays open after an insert: fields are cleared, NUMB_P is
                            ' advanced, and the main tab is shown for the next entry.
                            ClsFields()
                            tab321P.SelectedTab = tabOPER_OSN
                            MsgBox("Информация добавлена в базу данных.", MsgBoxStyle.Information, Me.Text)

                        Case 10
                            MsgError("Ошибка при добавлении записи.", Me.Text)
                        ' A duplicate NUMB_P keeps all entered values and puts focus on the number
                        ' field for correction.
                        Case 100
                            MsgError("Дублирование № п/п.", Me.Text)
                            tab321P.SelectedTab = tabOPER_OSN
                            tbNUMB_P.Focus()
                    End Select
                Catch ex As Exception
                    MsgError("Ошибка при добавлении информации в таблицу ZAPROS_KFM_ALL." & vbCrLf & ex.ToString, Me.Text)
                Finally
                    gConString.Close()
                End Try
            Else
                '*** Корректировка КФМ
                Try
                    Dim ZAPROS_KFM_ALL_ID As String
                    Dim PR_USER_ADD As String
                    ' The record being edited is the current row of Frm321P.FGrid, read with the
                    ' sent or not-sent column layout according to CurrentGrid. Sent rows send
                    ' PR_USER_ADD as NULL. Not-sent rows send "1" when their PR_USER_ADD column
                    ' reads "Ручной ввод" and "0" otherwise.
                    If CurrentGrid = "Send" Then
                        ZAPROS_KFM_ALL_ID = Frm321P.FGrid.Item(Frm321P.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, "ZAPROS_KFM_ALL_ID"))
                        PR_USER_ADD = "NULL"
                    Else
                        ZAPROS_KFM_ALL_ID = Frm321P.FGrid.Item(Frm321P.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(Frm321P.FTS_NOTSEND, Frm321P.FTS_NOTSENDColumnsCount, "ZAPROS_KFM_ALL_ID"))
                        PR_USER_ADD = IIf(Frm321P.FGrid.Item(Frm321P.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(Frm321P.FTS_NOTSEND, Frm321P.FTS_NOTSENDColumnsCount, "PR_USER_ADD")).ToString.Trim = "Ручной ввод", "1", "0")
                    End If

                    ' Takes the same arguments as the insert, but the record is addressed by
                    ' ZAPROS_KFM_ALL_ID and PR_USER_ADD is added. The id goes in unquoted, exactly
                    ' as read from the grid.
                    Dim StrQuery As String = "EXECUTE ZAPROS_KFM_ALL_UPDATE @BANK_ID" & vbTab & "           = " & Common.gBANK_ID.ToString & _
                                             ",  @ZAPROS_KFM_ALL_ID   = " & ZAPROS_KFM_ALL_ID & _
                                            ",  @RESIDENT_ID         = " & RESIDENT_ID.ToString & _
                                            ",  @PARTNER_ID          = " & PARTNER_ID & _
                                            ",  @IN_PART_BANK_ID     = " & IN_PART_BANK_ID & _
                                            ",  @OPL_ID              = " & OPL_ID & _
                                            ",  @PS_ID               = " & PS_ID & _
                                            ",  @SPR_NUMBER          = " & SPR_NUMBER & _
                                            ",  @SPR_NPP             = " & SPR_NPP & _
                                            ",  @TYPE_DOC            = " & TYPE_DOC & _
                                            ",  @NUMB_P              = '" & Common.FormatApostropheForSQL(tbNUMB_P.Text.Trim()) & "'" & _
                                            ",  @DATE_S              = " & IIf(tbDATE_DEF_OPER.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDATE_DEF_OPER.Text.Trim)) & _
                                            ",  @TERROR              = " & TERROR & _
                                            ",  @VO                  = '" & Common.FormatApostropheForSQL(cmbVO.Text.Trim.Substring(0, 4)) & "'" & _
                                            ",  @DOP_V               = " & IIf(tbDOP_V.Text.Trim().Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbDOP_V.Text.Trim) & "'") & _
                                            ",  @DIRECTION           = " & DIRECTION & _
                                            ",  @DATA                = " & Common.FormatDateForSQL(tbDATA.Text.Trim) & _
                                            ",  @SUME                = " & Common.FormatSumForSQL(tbSUM_RUB.Text.Trim) & _
                                            ",  @SUM                 = " & Common.FormatSumForSQL(tbSUM.Text.Trim) & _
                                            ",  @CURREN              = '" & Common.FormatApostropheForSQL(cmbKVALW.Text) & "'" & _
                                            ",  @PRIM                = '" & Common.FormatApostropheForSQL((tbPRIM.Text)) & "'" & _
                                            ",  @NUM_PAY_D           = " & NUM_PAY_D & _
                                            ",  @REFER_R2            = " & REFER_R2 & _
                                            ",  @DATE_PAY_D          = " & IIf(tbDATE_PAY_DAY.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDATE_PAY_DAY.Text.Trim)) & _
                                            ",  @VP_0                = " & VP_0 & _
                                            ",  @ACC_B0              = " & IIf(cmbACC_B0.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbACC_B0.Text.Trim) & "'") & _
                                            ",  @ACC_COR_B0          = " & IIf(tbACC_COR_B0.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbACC_COR_B0.Text.Trim) & "'") & _
                                            ",  @PRIZ6001            = " & IIf(PRIZ6001.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(PRIZ6001.Trim) & "'") & _
                                            ",  @DESCR               = " & IIf(tbDESCR.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbDESCR.Text.Trim) & "'") & _
                                            ",  @UID                 = " & Current.User.UID.ToString & _
                                                    "," & _
                                            " @PR_USER_ADD         = " & PR_USER_ADD & ", " & _
                                            " @PR_CON              = " & IIf(chkPR_CON.Checked = False, "NULL", 1) & _
                                            ",  @RC                  = 0"

                    Dim SqlDS_save As New SqlDataAdapter(StrQuery, gConString)
                    ds_save.Clear()
                    SqlDS_save.SelectCommand.CommandTimeout = gCommandTimeout
                    SqlDS_save.Fill(ds_save)
                    Rez = ds_save.Tables(0).Rows(0)("RC")
                    Select Case Rez
                        Case 0
                            ' After a successful edit from the sent grid, the sent list is
                            ' refreshed through psbtnRefreshGridSend, the cursor returns to the
                            ' edited id and the form closes. From the not-sent grid, the filter is
                            ' re-run and the cursor is repositioned, but the form stays open.
                            If CurrentGrid = "Send" Then
                                'Для журнала (первая вкладка) отправленных запросов
                                Frm321P.psbtnRefreshGridSend.PerformClick()
                                Frm321P.ChangeOperInForm(Frm321P.FGridSend, ZAPROS_KFM_ALL_ID, TSGrids.GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, "ZAPROS_KFM_ALL_ID"), Frm321P.CountSend)
                                MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)

                                Me.Close()
                            Else
                                'Для журнала (вторая вкладка) неотправленных запросов
                                Frm321P.psbtnFilter.Tag = "Обновляем фильтр"
                                Frm321P.psbtnFilter.PerformClick()
                                Frm321P.ChangeOperInForm(Frm321P.FGridNotSend, ZAPROS_KFM_ALL_ID, TSGrids.GetColNumberByName(Frm321P.FTS_NOTSEND, Frm321P.FTS_NOTSENDColumnsCount, "ZAPROS_KFM_ALL_ID"), Frm321P.CountNotSend)
                                MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)

                            End If

                        Case 10
                            MsgError("Ошибка при коррекции записи.", Me.Text)
                        ' As with inserts, a duplicate number leaves the form open with focus on
                        ' NUMB_P, and the Finally closes the connection in every case.
                        Case 100
                            MsgError("Дублирование № п/п.", Me.Text)
                            tab321P.SelectedTab = tabOPER_OSN
                            tbNUMB_P.Focus()
                    End Select
                Catch ex As Exception
                    MsgError("Ошибка при коррекции записи." & vbCrLf & ex.ToString, Me.Text)
                Finally
                    gConString.Close()
                End Try
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Resets the input controls after a successful insert. NUMB_P is advanced by one, so "41"
    ''' becomes "42", while an empty or non-numeric value becomes empty. The partner and
    ''' partner-bank lists are refilled last, after the selections have been cleared.
    ''' </summary>
    Private Sub ClsFields()
        cmbResident.SelectedIndex = -1
        cmbDocument.SelectedIndex = -1
        Try
            tbNUMB_P.Text = (Convert.ToInt32(tbNUMB_P.Text) + 1).ToString
        Catch ex As Exception
            tbNUMB_P.Text = ""
        End Try

        tbDATA.Text = ""  'Дата выполнения операции
        tbDATE_DEF_OPER.Text = ""  'Дата совершения финансовой операции
        cmbDIRECTION.SelectedIndex = -1  'Направление перевода средств
        cmbKVALW.Text = ""  'Обозначение валюты согласно ОКВ
        tbNameVal.Text = ""
        tbSUM.Text = ""  'Номинальная сумма в иностранной валюте согласно ОКВ или номинальная сумма в рублях (для валюты Российской Федерации)
        tbSUM_RUB.Text = ""  'Эквивалент в российских рублях суммы операции в иностранной валюте по курсу ЦБР на день операции

        cmbTERROR.SelectedIndex = -1
        cmbVO.SelectedIndex = -1  'Вид операции

        tbDOP_V.Text = ""
        tbDATE_PAY_DAY.Text = ""
        tbNUM_PAY_D.Text = ""
        cmbVP_0.SelectedIndex = -1
        ChkLstBoxUnSelectAll(chklbPRIZ6001)
        cmbACC_B0.Text = ""
        tbACC_COR_B0.Text = ""
        tbPRIM.Text = ""
        tbDESCR.Text = ""
        cmbListInPartner.SelectedIndex = -1
        chkPR_CON.Checked = False

        FillFieldsIn_Partner()
        FillFieldsIn_Part_Bank()
    End Sub

#End Region

End Class
