' Saves a confirming document from the Add button, either inserting a new record or updating the
' one in _pd_id. The save passes, in order, a declaration-date gate, Check(), CheckControlMsg,
' CheckControlDouble and CheckSPR_CONFIRMViolations, and stops at the first refusal. It then
' builds an EXECUTE text for SPR_CONFIRM_INSERT or SPR_CONFIRM_UPDATE from the form fields, binds
' a few values as parameters, and reads RC, ERR_MSG, SPR_GUID and U_ISB_ID (plus PD_ID on insert)
' from the first result row. Afterwards it records violations, notifies the MDI host and clears or
' closes the form. State carried between saves lives in _userOperation, _pd_id, _spr_id and
' NPP_Saved.
Imports System.Data.SqlClient
Imports BCCAS

Partial Public Class FrmSPR_CONFIRMD_138I
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' bErr and bErrDouble start True, so a check that is skipped does not block by itself; the
    ''' save runs only when bOK, bErr and bErrDouble are all True.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim bErr As Boolean = True
        Dim bErrDouble As Boolean = True
        Dim dsGTD As New DataSet
        Dim sTypeDRPS As String = "NULL"
        Dim ViolationCode As Integer = 0
        Dim sNPP As String = "NULL"

        Dim nResult As Integer
        Dim PR_PRED_NADO As String
        ' bFirst marks a brand-new record and decides whether the violation check receives NULL or
        ' the current _pd_id as the record id.
        Dim bFirst As Boolean = False
        If Action.Insert = _userOperation Then
            bFirst = True
        End If
        '*************************
        If PD_ID_GTD_ID > 0 And sFrom = "SPR_CONFIRM" Then
            _pd_id = CInt(PD_ID_GTD_ID)
            _userOperation = Action.Edit
            bFirst = False
        Else
            ' For kinds 01_3 and 01_4 with an empty PRIM_VBK_GR12, the date is read from a
            ' 23-character declaration number. Zero-based characters 9–10 give the day, 11–12 the
            ' month, and 13–14 the year within 2000–2099, so "14" becomes 2014. Numbers of another
            ' length skip the gate; an impossible date shows a message and cancels the save.
            If (cmbKODD.Text.Trim = "01_3" Or cmbKODD.Text.Trim = "01_4") AndAlso tbPRIM_VBK_GR12.Text.Trim.Length = 0 Then
                Dim dat As String = ""
                If tbN_GTD.Text.Length = 23 Then
                    Try
                        dat = Format(New Date(CInt("20" & tbN_GTD.Text.Trim.Substring(13, 2)), CInt(tbN_GTD.Text.Trim.Substring(11, 2)), CInt(tbN_GTD.Text.Trim.Substring(9, 2))), "dd.MM.yyyy")
                    Catch ex As Exception
                        Call Message.Information("В номере ДТ содержатся некорректные сведения о дате.", Me.Text)
                        Exit Sub
                    End Try
                End If

                ' Declarations dated on or after the fixed cutoff may be entered by hand only when
                ' PR_911, PR_134 or PR_PDT is ticked. Otherwise the user is pointed to the
                ' automatic loading and the save stops.
                If dat.Length > 0 AndAlso Common.FormatDateForEqual(dat) >= Common.FormatDateForEqual("01.10.2013") Then
                    If chkPR_911.Checked = False AndAlso chkPR_134.Checked = False AndAlso chkPR_PDT.Checked = False Then
                        Call Message.Information("Ввод или коррекция информации о зарегистрированных таможенными органами декларациях на товары с 01.10.2013 г. осуществляется в автоматическом режиме.", "В случае ввода СПД по ДТ, загруженной из ФТС России, воспользуйтесь соответствующим функционалом выбора ДТ из списка загруженных (для ввода корректирующей СПД сбросьте признак ""Не показывать ДТ, включенные в справку о подтверждающих документах"")." & vbNewLine & vbNewLine & "В случае ввода или корректировки ДТ по пунктам 9.1.1, 13.4 Инструкции 138-И Банка России или при предварительном декларировании товаров, установите соответствующий признак на вкладке ""Дополнительная информация"".", Me.Text)
                        Exit Sub
                    End If
                End If
            End If
        End If

        '*************************
        Dim bOK As Boolean = Check()

        ' Each check runs only when the previous one passed. The mode string follows
        ' _userOperation: "ADD" for Insert, "EDIT" otherwise.
        If bOK = True Then
            If Action.Insert = _userOperation Then
                bErr = CheckControlMsg("ADD")
            Else
                bErr = CheckControlMsg("EDIT")
            End If

            If bErr = True Then
                If Action.Insert = _userOperation Then
                    bErrDouble = CheckControlDouble("ADD")
                Else
                    bErrDouble = CheckControlDouble("EDIT")
                End If
            End If
        End If
        Dim sPriz_Post As String

        If bOK And bErr And bErrDouble Then
            ' sNPP gives the violation check the stored NPP of the record being edited
            ' (NPP_Saved), or NULL for a new record.
            If Action.Insert = _userOperation Then
                sNPP = "NULL"
            Else
                sNPP = NPP_Saved.ToString
            End If

            ' Only the first character of PRIZ_POST is sent, quoted; an empty combo sends NULL.
            ' The same sPriz_Post goes to the violation check and to the save.
            If cmbPRIZ_POST.Text.Trim.Length = 0 Then
                sPriz_Post = "NULL"
            Else
                sPriz_Post = "'" & cmbPRIZ_POST.Text.Trim.Substring(0, 1) & "'"
            End If

            ' The violation check gets NULL as the record id for a new record and the current
            ' _pd_id otherwise. Its result is kept: 3 aborts here, and 1 makes the code call
            ' ViolationAdd after a successful save.
            ViolationCode = CheckSPR_CONFIRMViolations(sNPP, CStr(IIf(bFirst, "NULL", _pd_id.ToString)), sPriz_Post)
            If ViolationCode = 3 Then 'Отменено добавление из-за реакции пользователя на диалоговое окно при проверке нарушений для СПД
                Exit Sub
            End If

            Dim sDATE_ALL As String
            '---*****************************Добавление Справки
            If _userOperation = Action.Insert Then
                Dim PD_ID As Integer

                ' An insert needs a selected client; without one the user is told and nothing is
                ' written.
                If _resident_id <= 0 Then
                    Common.MsgError("Выберите Клиента Банка.", Me.Text)
                    Exit Sub
                End If

                Try
                    sDATE_ALL = ""
                    ' These extra arguments are added only when the form came from SPR_CONFIRM_VBK
                    ' or SPR_CONFIRM_KOR. Each fragment ends with a comma so it fits before @RC.
                    ' @PR_N_RAZDEL_VBK is "2" for the section text "III.II" and "1" for anything
                    ' else. pLAST_D_LOAD_GTD and pGTD_ID are spliced in as they stand, so they
                    ' must already hold SQL literals.
                    If sFrom = "SPR_CONFIRM_VBK" Or sFrom = "SPR_CONFIRM_KOR" Then
                        sDATE_ALL = " @PR_N_RAZDEL_VBK = '" & IIf(tbPR_N_RAZDEL_VBK.Text.Trim = "III.II", "2", "1") & "'," & _
                                    " @LAST_D_LOAD_GTD = " & pLAST_D_LOAD_GTD & "," & _
                                    " @PRIM_VBK_GR12   = " & IIf(tbPRIM_VBK_GR12.Text.Trim.Length > 0, "'" & Common.FormatApostropheForSQL(tbPRIM_VBK_GR12.Text.Trim) & "'", "NULL") & "," & _
                                    " @GTD_ID          = " & pGTD_ID & "," & _
                                    " @KOR_GTD         = " & IIf(chkKOR_GTD.Checked = False, "NULL", "'*'").ToString & "," & _
                                    " @N_KOR_GTD       = " & IIf(tbN_KOR_GTD.Text.Trim.Length = 0, "NULL", "@vN_KOR_GTD") & ", " & _
                                    " @PR_DU           = " & IIf(tbPR_DU.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPR_DU.Text.Trim) & "'") & ", " & _
                                    " @PR1_DU          = " & IIf(tbPR1_DU.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPR1_DU.Text.Trim) & "'") & ", "

                    End If
                    sNPP = tbNPP.Text.Trim

                    '******************************

                    Dim da As New SqlDataAdapter("EXECUTE SPR_CONFIRM_INSERT @BANK_ID       = " & Current.Bank.ID.ToString & _
                        ", @RESIDENT_ID   = " & _resident_id.ToString & _
                        ", @PS_ID         = " & _ps_id.ToString & _
                        ", @SPR_ID        = @vSPR_ID" & _
                        ", @NPP           = @vNPP" & _
                        ", @KODD          = '" & Common.FormatApostropheForSQL(cmbKODD.Text.Trim) & _
                        "', @DIRECTION     = NULL " & _
                        ",  @D_PRED        = " & Common.FormatDateForSQL(tbD_PRED.Text.Trim) & _
                        ", @D_PRED_BANK   = " & IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_BANK.Text.Trim)).ToString & _
                        ", @D_ACCEPT      = " & IIf(tbD_ACCEPT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_ACCEPT.Text.Trim)).ToString & _
                        ", @D_DOC         = " & Common.FormatDateForSQL(tbD_DOC.Text.Trim) & _
                        ", @N_GTD         = " & IIf(tbN_GTD.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbN_GTD.Text)) & "'").ToString & _
                        ", @SUMP          = " & Common.FormatSumForSQL(tbSUMP.Text.Trim) & _
                        ", @VALP          = '" & Common.FormatApostropheForSQL(cmbVALP.Text.Trim) & _
                        "', @VALK          = " & IIf(cmbVALK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbVALK.Text)) & "'").ToString & _
                        ",  @SUMK          = " & Common.FormatSumForSQL(tbSUMK.Text.Trim) & _
                        ", @KOR           = " & IIf(chkKOR.Checked = False, "NULL", "'*'").ToString & _
                        ", @N_KOR         = " & IIf(tbN_KOR.Text.Trim.Length = 0, "NULL", "@vN_KOR") & ", " & _
                        " @PR_NOT_CALC   = " & IIf(chkPR_NOT_CALC.Checked = False, "NULL", "'*'").ToString & "," & _
                        " @PRIM          = " & IIf(tbPrim.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPrim.Text.Trim) & "'").ToString & "," & _
                        " @FIO_UPOLNOMR1 = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomR1.Text)) & "'").ToString & "," & _
                        " @DOL_UPOLNOMR1 = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbDOLUpolnomR1.Text)) & "'").ToString & "," & _
                        " @FIO_UPOLNOMR2 = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomR2.Text)) & "'").ToString & "," & _
                        " @DOL_UPOLNOMR2 = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbDOLUpolnomR2.Text)) & "'").ToString & "," & _
                        " @FIO_UPOLNOMB  = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomB.Text)) & "'").ToString & "," & _
                        " @DOL_UPOLNOMB  = " & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbDOLUpolnomB.Text)) & "'").ToString & "," & _
                        " @KKURS         = NULL, " & _
                        " @UNI_ID        = NULL, " & _
                        " @SPR_ID_SELNEZO" & vbTab & "= NULL, " & _
                        " @NPP_SELNEZO" & vbTab & "    = NULL, " & _
                        " @D_LOAD        = NULL, " & _
                        " @D_AUTHORISE" & vbTab & "= NULL, " & _
                        " @SPR_GUID      = " & IIf(tbSPR_GUID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbSPR_GUID.Text.Trim) & "'") & "," & _
                        " @U_ISB_ID      = " & IIf(tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbU_ISB_ID.Text.Trim) & "'") & "," & _
                        " @KONTR_SROK    = " & IIf(cmbKONTR_SROK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbKONTR_SROK.Text.Trim.ToUpper) & "'") & ", " & _
                        " @UID" & vbTab & vbTab & "    = " & Current.User.UID.ToString & _
                        ", @TYPE          = NULL" & _
                        " , " & _
                        " @TYPE_DR_PS    = " & sTypeDRPS & _
                        " , " & _
                        " @DOG_ID        = NULL, " & _
                        " @DOG_NPP       = NULL, " & _
                        " @FRAG_ADD_SPR  = " & IIf(_userOperation = Action.Insert And _spr_id = 0, "1", "NULL") & _
                        ", " & _
                        " @PRIZ_138      = '1'" & _
                        "," & _
                        " @PRIZ_POST     = " & sPriz_Post & _
                        ", " & _
                        " @D_OZHID       = " & IIf(tbD_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_OZHID.Text.Trim)) & _
                        ", " & _
                        " @KODS          = " & IIf(cmbKODS.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbKODS.Text)) & "'").ToString & _
                        ", " & _
                        " @PRIM_VBK      = " & IIf(tbPRIM_VBK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM_VBK.Text.Trim) & "'").ToString & "," & _
                        " @D_IZM_FOR_KOR = " & IIf(tbD_IZM_FOR_KOR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim)).ToString & "," & _
                        " @SUMP_OZHID    = " & IIf(tbSUMP_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(tbSUMP_OZHID.Text.Trim)) & "," & _
                        " @SUMK_OZHID    = " & IIf(tbSUMK_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(tbSUMK_OZHID.Text.Trim)) & "," & _
                        " @PR_NOT_SALDO  = " & IIf(chkPR_NOT_SALDO.Checked = False, "NULL", "'*'").ToString & "," & _
                        " @PR_911        = " & IIf(chkPR_911.Checked = False, "NULL", "'*'").ToString & "," & _
                        " @PR_134        = " & IIf(chkPR_134.Checked = False, "NULL", "'*'").ToString & "," & _
                        " @D_VVOZ_TOV    = " & IIf(tbD_VVOZ_TOV.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_VVOZ_TOV.Text.Trim)) & _
                        ", " & _
                        " @D_PRED_TAX    = " & IIf(tbD_PRED_TAX.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_TAX.Text.Trim)) & _
                        ", " & _
                        " @D_TAX         = " & IIf(tbD_TAX.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_TAX.Text.Trim)) & _
                        ", " & _
                        " @D_PRED_STAT   = " & IIf(tbD_PRED_STAT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_STAT.Text.Trim)) & _
                        ", " & _
                        " @PR_PDT        = " & IIf(chkPR_PDT.Checked = False, "NULL", "'*'").ToString & "," & _
                        " @PR_PERERAB    = " & IIf(chkPR_PERERAB.Checked = False, "NULL", "'*'").ToString & "," & _
                        " @VEKSEL        = " & IIf(tbVEKSEL.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbVEKSEL.Text.Trim) & "'").ToString & ", " & _
                        " @PD_ID         = 0, " & _
                        sDATE_ALL & _
                        " @RC            = 0" _
                        , Common.gConString)

                    ' The certificate number, NPP and correction numbers are bound as parameters.
                    ' @vN_KOR and @vN_KOR_GTD are added even when the text uses NULL instead, and
                    ' are then simply not referenced. CInt throws on a non-numeric certificate
                    ' number or NPP, which the Catch reports as an add error. @FRAG_ADD_SPR is 1
                    ' only while _spr_id is still 0.
                    da.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
                    da.SelectCommand.Parameters.AddWithValue("@vSPR_ID", CInt(tbNumberSpravki.Text.Trim))
                    da.SelectCommand.Parameters.AddWithValue("@vNPP", CInt(tbNPP.Text.Trim))
                    da.SelectCommand.Parameters.AddWithValue("@vN_KOR", tbN_KOR.Text.Trim)
                    da.SelectCommand.Parameters.AddWithValue("@vN_KOR_GTD", tbN_KOR_GTD.Text.Trim)
                    da.Fill(dsGTD)
                    ' The first result row carries RC, PD_ID, ERR_MSG, SPR_GUID and U_ISB_ID.
                    Dim ReturnCode As Integer = System.Convert.ToInt32(dsGTD.Tables(0).Rows(0)("RC"))

                    ' PD_ID is converted before RC is checked, so even a failing call must return
                    ' a convertible PD_ID; a DBNull there throws and ends in the Catch.
                    PD_ID = System.Convert.ToInt32(dsGTD.Tables(0).Rows(0)("PD_ID"))

                    ' A non-zero RC shows the procedure's ERR_MSG and stops, leaving the fields as
                    ' entered.
                    If ReturnCode <> 0 Then
                        ' Ошибки при выполнении хранимой процедуры
                        Call Message.Error(dsGTD.Tables(0).Rows(0)("ERR_MSG").ToString, Me.Text)
                        Exit Sub
                    End If

                    ' Copies the values returned by the procedure into the form and remembers the
                    ' correction number just saved in prevN_KOR.
                    tbSPR_GUID.Text = dsGTD.Tables(0).Rows(0)("SPR_GUID").ToString
                    tbU_ISB_ID.Text = dsGTD.Tables(0).Rows(0)("U_ISB_ID").ToString
                    prevN_KOR = tbN_KOR.Text.Trim

                    ' A violation result of 1 is recorded against the new PD_ID, and only after
                    ' the insert succeeded.
                    If ViolationCode = 1 Then
                        ViolationAdd(PD_ID.ToString, _ps_id.ToString)
                    End If
                    '--------------------------------------------------------------------------------------------------------------------------
                    '*******************************************************


                    nResult = 2 ^ 13 '8192

                    ' nResult is 2^13 = 8192, computed as a Double and narrowed to Integer. It
                    ' goes to MDI.AddDocument with the client, passport, certificate number and
                    ' new PD_ID.
                    MDI.AddDocument(nResult, Nothing, Nothing, _
                    _resident_id, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _
                    Nothing, _ps_id, Nothing, Nothing, Nothing, Nothing, _
                    CInt(tbNumberSpravki.Text.Trim), _
                    PD_ID, Nothing)

                    ' When _spr_id was 0, the number in tbNumberSpravki becomes _spr_id and
                    ' TabUpolnom is locked, so later adds send @FRAG_ADD_SPR as NULL. Either way
                    ' ClsFields empties the fields for the next entry.
                    If _userOperation = Action.Insert And _spr_id = 0 Then
                        MsgBox("Справка добавлена.", MsgBoxStyle.Information, Me.Text)
                        ClsFields()
                        _spr_id = CInt(tbNumberSpravki.Text.Trim)
                        TabUpolnom.Enabled = False

                    Else
                        MsgBox("Подтверждающий документ добавлен.", MsgBoxStyle.Information, Me.Text)
                        ClsFields()
                    End If


                    tbNPP.Focus()


                Catch exp As Exception

                    ' Exit Sub inside Catch still runs Finally, which closes gConString.
                    Call Common.MsgError("Ошибка при добавлении." & vbNewLine & exp.ToString, Me.Text)
                    Exit Sub

                Finally
                    Common.gConString.Close()
                End Try
            End If

            ' Edit updates the record in _pd_id. Unlike the insert, it always sends KOR_GTD,
            ' N_KOR_GTD, PRIM_VBK_GR12, UNI_ID and the SELNEZO pair, whatever sFrom is.
            If _userOperation = Action.Edit Then

                Try

                    Dim daG As New SqlDataAdapter("EXECUTE SPR_CONFIRM_UPDATE @BANK_ID       = " & Current.Bank.ID.ToString & _
                        ", @RESIDENT_ID   = " & _resident_id.ToString & _
                        ", @PD_ID         = " & _pd_id.ToString & _
                        ", @PS_ID         = " & _ps_id.ToString & _
                        ", @SPR_ID        = @vSPR_ID" & _
                        ", @NPP           = @vNPP" & _
                        ", @KODD          = '" & Common.FormatApostropheForSQL(cmbKODD.Text.Trim) & _
                        "', @DIRECTION     = NULL " & _
                        ",  @D_PRED        = " & Common.FormatDateForSQL(tbD_PRED.Text.Trim) & _
                        ", @D_PRED_BANK   = " & IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_BANK.Text.Trim)).ToString & _
                        ", @D_ACCEPT      = " & IIf(tbD_ACCEPT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_ACCEPT.Text.Trim)).ToString & _
                        ", @D_DOC         = " & Common.FormatDateForSQL(tbD_DOC.Text.Trim) & _
                        ", @N_GTD         = " & IIf(tbN_GTD.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbN_GTD.Text.Trim) & "'").ToString & _
                        ", @SUMP          = " & Common.FormatSumForSQL(tbSUMP.Text.Trim) & _
                        ", @VALP          = '" & Common.FormatApostropheForSQL(cmbVALP.Text.Trim) & _
                        "', @VALK          = " & IIf(cmbVALK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbVALK.Text.Trim) & "'").ToString & _
                        ",  @SUMK          = " & Common.FormatSumForSQL(tbSUMK.Text.Trim) & _
                        ", @KOR           = " & IIf(chkKOR.Checked = False, "NULL", "'*'").ToString & _
                        ", @N_KOR         = " & IIf(tbN_KOR.Text.Trim.Length = 0, "NULL", "@vN_KOR") & ", " & _
                        " @PR_NOT_CALC   = " & IIf(chkPR_NOT_CALC.Checked = False, "NULL", "'*'").ToString & "," & _
                        " @KKURS         = NULL, " & _
                        " @PRIM          = " & IIf(tbPrim.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPrim.Text.Trim) & "'").ToString & "," & _
                        " @FIO_UPOLNOMR1 = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomR1.Text)) & "'").ToString & "," & _
                        " @DOL_UPOLNOMR1 = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbDOLUpolnomR1.Text)) & "'").ToString & "," & _
                        " @FIO_UPOLNOMR2 = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomR2.Text)) & "'").ToString & "," & _
                        " @DOL_UPOLNOMR2 = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbDOLUpolnomR2.Text)) & "'").ToString & "," & _
                        " @FIO_UPOLNOMB  = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbFIOUpolnomB.Text)) & "'").ToString & "," & _
                        " @DOL_UPOLNOMB  = " & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbDOLUpolnomB.Text)) & "'").ToString & "," & _
                        " @UNI_ID        = " & IIf(tbUNI_ID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbUNI_ID.Text.Trim) & "'").ToString & "," & _
                        " @SPR_ID_SELNEZO" & vbTab & "= " & IIf(tbSPR_ID_SELNEZO.Text.Trim.Length = 0, "NULL", "@vSPR_ID_SELNEZO") & "," & _
                        " @NPP_SELNEZO" & vbTab & vbTab & "= " & IIf(tbNPP_SELNEZO.Text.Trim.Length = 0, "NULL", "@vNPP_SELNEZO") & "," & _
                        " @SPR_GUID      = " & IIf(tbSPR_GUID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbSPR_GUID.Text.Trim) & "'") & "," & _
                        " @U_ISB_ID      = " & IIf(tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbU_ISB_ID.Text.Trim) & "'") & "," & _
                        " @UID" & vbTab & vbTab & "    = " & Current.User.UID.ToString & _
                        ", @KONTR_SROK    = " & IIf(cmbKONTR_SROK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbKONTR_SROK.Text.Trim.ToUpper) & "'") & _
                        ", @TYPE          = NULL" & _
                        " , " & _
                        " @TYPE_DR_PS    = " & sTypeDRPS & _
                        " , " & _
                        " @DOG_ID        = NULL, " & _
                        " @DOG_NPP       = NULL, " & _
                        " @PRIZ_138      = '1'" & _
                        "," & " @PRIZ_POST     = " & sPriz_Post & _
                        ", " & _
                        " @D_OZHID       = " & IIf(tbD_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_OZHID.Text.Trim)) & _
                        ", " & _
                                            " @KODS          = " & IIf(cmbKODS.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbKODS.Text)) & "'").ToString & _
                                            ", " & _
                        " @PRIM_VBK      = " & IIf(tbPRIM_VBK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM_VBK.Text.Trim) & "'").ToString & "," & _
                        " @D_IZM_FOR_KOR = " & IIf(tbD_IZM_FOR_KOR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_IZM_FOR_KOR.Text.Trim)).ToString & "," & _
                        " @SUMP_OZHID    = " & IIf(tbSUMP_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(tbSUMP_OZHID.Text.Trim)) & "," & _
                        " @SUMK_OZHID    = " & IIf(tbSUMK_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(tbSUMK_OZHID.Text.Trim)) & "," & _
                        " @PR_NOT_SALDO  = " & IIf(chkPR_NOT_SALDO.Checked = False, "NULL", "'*'").ToString & "," & _
                        " @KOR_GTD       = " & IIf(chkKOR_GTD.Checked = False, "NULL", "'*'").ToString & "," & _
                        " @N_KOR_GTD     = " & IIf(tbN_KOR_GTD.Text.Trim.Length = 0, "NULL", "@vN_KOR_GTD") & "," & _
                        " @PRIM_VBK_GR12 = " & IIf(tbPRIM_VBK_GR12.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM_VBK_GR12.Text.Trim) & "'").ToString & "," & _
                        " @PR_911        = " & IIf(chkPR_911.Checked = False, "NULL", "'*'").ToString & "," & _
                        " @PR_134        = " & IIf(chkPR_134.Checked = False, "NULL", "'*'").ToString & "," & _
                        " @D_VVOZ_TOV    = " & IIf(tbD_VVOZ_TOV.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_VVOZ_TOV.Text.Trim)) & _
                        ", " & _
                        " @D_PRED_TAX    = " & IIf(tbD_PRED_TAX.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_TAX.Text.Trim)) & _
                        ", " & _
                        " @D_TAX         = " & IIf(tbD_TAX.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_TAX.Text.Trim)) & _
                        ", " & _
                        " @D_PRED_STAT   = " & IIf(tbD_PRED_STAT.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_STAT.Text.Trim)) & _
                        ", " & _
                        " @PR_PDT        = " & IIf(chkPR_PDT.Checked = False, "NULL", "'*'").ToString & "," & _
                        " @PR_PERERAB    = " & IIf(chkPR_PERERAB.Checked = False, "NULL", "'*'").ToString & "," & _
                        " @VEKSEL        = " & IIf(tbVEKSEL.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbVEKSEL.Text.Trim) & "'").ToString & ", " & _
                        " @RC            = 0" _
                        , Common.gConString)

                    ' The dataset is emptied so that Tables(0).Rows(0) below reads this call's row
                    ' rather than an appended one.
                    dsGTD.Clear()

                    daG.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
                    ' Binds the same values as the insert plus the SELNEZO pair, which go as
                    ' strings; each is referenced only when its box is non-empty.
                    daG.SelectCommand.Parameters.AddWithValue("@vSPR_ID", CInt(tbNumberSpravki.Text.Trim))
                    daG.SelectCommand.Parameters.AddWithValue("@vNPP", CInt(tbNPP.Text.Trim))
                    daG.SelectCommand.Parameters.AddWithValue("@vN_KOR", tbN_KOR.Text.Trim)
                    daG.SelectCommand.Parameters.AddWithValue("@vN_KOR_GTD", tbN_KOR_GTD.Text.Trim)
                    daG.SelectCommand.Parameters.AddWithValue("@vSPR_ID_SELNEZO", tbSPR_ID_SELNEZO.Text.Trim)
                    daG.SelectCommand.Parameters.AddWithValue("@vNPP_SELNEZO", tbNPP_SELNEZO.Text.Trim)
                    daG.Fill(dsGTD)
                    Dim ReturnCode As Integer = System.Convert.ToInt32(dsGTD.Tables(0).Rows(0)("RC"))

                    ' A non-zero RC shows ERR_MSG and stops, and NPP_Saved keeps its earlier
                    ' value.
                    If ReturnCode <> 0 Then
                        ' Ошибки при выполнении хранимой процедуры
                        Call Message.Error(dsGTD.Tables(0).Rows(0)("ERR_MSG").ToString, Me.Text)
                        Exit Sub
                    End If

                    tbSPR_GUID.Text = dsGTD.Tables(0).Rows(0)("SPR_GUID").ToString
                    tbU_ISB_ID.Text = dsGTD.Tables(0).Rows(0)("U_ISB_ID").ToString


                    If ViolationCode = 1 Then
                        ViolationAdd(_pd_id.ToString, _ps_id.ToString)
                    End If

                    ' NPP_Saved now holds the stored NPP, so a following edit passes it to the
                    ' violation check.
                    NPP_Saved = CInt(tbNPP.Text.Trim)
                    ' Notifies the MDI host through EditDocument with MDI.MDIForm.SPD.
                    MDI.EditDocument(MDI.MDIForm.SPD)

                    MsgBox("Подтверждающий документ изменён.", MsgBoxStyle.Information, Me.Text)

                    ' Edits started through PD_ID_GTD_ID close the form; other edits stay open
                    ' with focus on tbNPP.
                    If PD_ID_GTD_ID > 0 And sFrom = "SPR_CONFIRM" Then
                        Me.Close()
                    End If

                    tbNPP.Focus()

                Catch exp As Exception

                    Call Common.MsgError("Ошибка при изменении подтверждающего документа." & vbNewLine & exp.ToString, Me.Text)

                Finally
                    ' Closes the shared connection on every path, including the early exits after
                    ' an RC error.
                    Common.gConString.Close()
                End Try
            End If
        End If
    End Sub
#End Region

End Class
