' Loads one payment record into the form, reacts when the operation code is validated, and runs
' the pre-save checks. ReadOplataInfo fetches the row by bank, resident and payment ID through a
' stored procedure and writes it into the controls. It then re-derives which controls are enabled
' and fills _dog_id, _dog_npp, the F402_* fields and PrReadOnly, which the rest of the class
' shares. Because it selects items by index, text or value, the combo lists and DS_PS must already
' be filled when it runs. CheckControlMsg and CheckControlDouble wrap ControlMsg and ControlDouble
' and return one pass or fail result.
Partial Public Class FrmOplataD
    Inherits Form

#Region " Declarations "

#End Region

#Region " Procedures and Functions "

#Region " Common "

    ''' <summary>
    ''' With isCopy set, the record is loaded normally and then its load, authorisation and identity
    ''' fields are blanked so it can be saved as a new payment. On a query error or a missing row, a
    ''' message is shown and no control is changed.
    ''' </summary>
    Private Sub ReadOplataInfo(Optional ByVal isCopy As Boolean = False)
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_SEL_BY_ID", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@OPL_ID", _opl_id)
        End With

        ' The command goes through BCCAS.Security.Sql, so a failure comes back as a status instead
        ' of an exception and is handled just below.
        Dim eqi As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If eqi.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Произошла ошибка при считывании информации платежа из базы данных.", eqi.Error, Me.Text)
            Return
        End If

        ' Only the first row is used, so the procedure is expected to return at most one payment
        ' for these IDs.
        If eqi.DT.Rows.Count = 0 Then
            BCCAS.Message.Error("Информация о платеже не найдена в базе данных. Обновите список платежей.", eqi.Error, Me.Text)
            Return
        End If

        Dim dr As DataRow = eqi.DT.Rows(0)
        cmbPRIZ_138.SelectedIndex = 0 'без этого не заходит на изменение индекса (если стоит 0 или 1)
        ' PRIZ_138 is read without a null check, so the row must hold a number that is a valid
        ' index of cmbPRIZ_138.
        cmbPRIZ_138.SelectedIndex = CInt(dr("PRIZ_138"))

        ' Flag columns are read by presence alone: any non-null value checks the box, whatever the
        ' value is.
        chkKOR.Checked = Not IsDBNull(dr("KOR"))
        tbN_KOR.Text = dr("N_KOR").ToString
        ' Dates follow one pattern throughout: a null becomes empty text, otherwise the value is
        ' shown as dd.MM.yyyy.
        tbD_IZM_FOR_KOR.Text = If(IsDBNull(dr("D_IZM_FOR_KOR")) = False, Format(dr("D_IZM_FOR_KOR"), "dd.MM.yyyy"), "")

        ' A null reason maps to index 0 rather than to no selection.
        cmbPRIZ_REASON_KOR.SelectedIndex = CInt(If(Not IsDBNull(dr("PRIZ_REASON_KOR")), dr("PRIZ_REASON_KOR"), 0))

        chkPRIZ_FIX.Checked = Not IsDBNull(dr("PRIZ_FIX"))

        tbTypeSchet.Text = dr("NAME_TYPE").ToString
        tbVALWSchet.Text = dr("KODV").ToString
        tbD_AVANS.Text = If(IsDBNull(dr("D_AVANS")) = False, Format(dr("D_AVANS"), "dd.MM.yyyy"), "")
        tbD_OZHID.Text = If(IsDBNull(dr("D_OZHID")) = False, Format(dr("D_OZHID"), "dd.MM.yyyy"), "")
        tbD_SPR_DR_BANK.Text = If(IsDBNull(dr("D_SPR_DR_BANK")) = False, Format(dr("D_SPR_DR_BANK"), "dd.MM.yyyy"), "")

        F402_VID_USLUG = dr("VID_USLUG").ToString
        cmbVID_USLUG.Text = F402_VID_USLUG

        ' FindString matches a prefix and returns -1 when nothing matches, so an unknown stored
        ' value clears the selection. The combos filled with FindStringExact need a whole-text
        ' match.
        cmbVID_DIRECTION.SelectedIndex = If(IsDBNull(dr("VID_DIRECTION")) = False, cmbVID_DIRECTION.FindString(dr("VID_DIRECTION").ToString.Trim), -1)

        F402_KODOP = dr("F402_KODOP").ToString.Trim
        cmbF402_KODOP.Text = F402_KODOP

        tbD_VAL.Text = If(IsDBNull(dr("D_VAL")) = False, Format(dr("D_VAL"), "dd.MM.yyyy"), "")

        tbD_REFER_FIRST.Text = If(IsDBNull(dr("D_REFER_FIRST")) = False, Format(dr("D_REFER_FIRST"), "dd.MM.yyyy"), "")

        cmbVID_DIRECTION_FIRST.SelectedIndex = If(IsDBNull(dr("DIRECTION_FIRST")) = False, cmbVID_DIRECTION_FIRST.FindString(dr("DIRECTION_FIRST").ToString.Trim), -1)

        cmbKODOP_FIRST.SelectedIndex = If(IsDBNull(dr("KODOP_FIRST")) = False, cmbKODOP_FIRST.FindString(dr("KODOP_FIRST").ToString.Trim), -1)

        cmbKOD_VAL.SelectedIndex = If(IsDBNull(dr("KOD_VAL")) = False, cmbKOD_VAL.FindStringExact(dr("KOD_VAL").ToString.Trim), -1)

        tbSUM_VAL.Text = dr("SUM_VAL").ToString.Trim
        Common.FormatInputSum(tbSUM_VAL, 16)
        ' tbPRIM1 and tbPRIM2 get the BUILD_* columns first and are overwritten further down by
        ' PRIM_GOAL and PRIM_NAME_DOLG when those are not null.
        tbPRIM1.Text = dr("BUILD_NAME_USLUG").ToString.Trim
        tbPRIM2.Text = dr("BUILD_PLACE_USLUG").ToString.Trim

        cmbPRIM_KODS.SelectedIndex = If(IsDBNull(dr("PRIM_KODS")) = False, cmbPRIM_KODS.FindStringExact(dr("PRIM_KODS").ToString), -1)

        CmbKOD_IO_USLUG.Text = dr("KOD_IO_USLUG").ToString.Trim
        tbPRIM_USL.Text = dr("PRIM_USLUG").ToString.Trim
        tbPRIM_BANK.Text = dr("PRIM_BANK").ToString.Trim

        tbBIK_UPOLNOMB.Text = dr("BIK_UPOLNOMB").ToString.Trim
        tbPRIM_IN_PART_BANK_USLUG.Text = dr("PRIM_IN_PART_BANK_USLUG").ToString.Trim

        If Not IsDBNull(dr("PRIM_GOAL")) Then tbPRIM1.Text = dr("PRIM_GOAL").ToString.Trim

        ' A null here becomes 0, which keeps the contract lookup below from running.
        _dog_id = If(IsDBNull(dr("DOG_ID")) = False, CInt(dr("DOG_ID")), 0)
        _dog_npp = If(IsDBNull(dr("DOG_NPP")) = False, CInt(dr("DOG_NPP")), 0)

        cmbKONTR_SROK.Text = dr("KONTR_SROK").ToString

        tbN_KONTR_OTHER.Text = dr("N_KONTR").ToString.Trim
        tbD_KONTR_OTHER.Text = If(IsDBNull(dr("D_KONTR")) = False, Format(dr("D_KONTR"), "dd.MM.yyyy"), "")

        tbFIO_OPER.Text = dr("FIO_OPER").ToString.Trim
        tbD_ACCEPT.Text = If(IsDBNull(dr("D_ACCEPT")) = False, Format(dr("D_ACCEPT"), "dd.MM.yyyy"), "")
        chkPRIZ_BCARD.Checked = Not IsDBNull(dr("PRIZ_BCARD"))

        cmbPRIM_KODS_DOLG.SelectedIndex = If(IsDBNull(dr("PRIM_KODS_DOLG")) = False, cmbPRIM_KODS_DOLG.FindStringExact(dr("PRIM_KODS_DOLG").ToString), -1)
        tbPRIM_INN_DOLG.Text = dr("PRIM_INN_DOLG").ToString.Trim

        If Not IsDBNull(dr("PRIM_NAME_DOLG")) Then tbPRIM2.Text = dr("PRIM_NAME_DOLG").ToString.Trim

        chkPR_NO_DOCUMENTS.Checked = Not IsDBNull(dr("PR_NO_DOCUMENTS"))


        ' The contract is read only when both its ID and its sequence number are positive.
        If _dog_id > 0 And _dog_npp > 0 Then
            Read_DOGOVOR("BY_NPP", False, 0)
        End If

        'ВЕРХНЯЯ ЧАСТЬ
        tbNPP.Text = dr("NPP").ToString

        cmbDIRECTION.SelectedIndex = If(IsDBNull(dr("DIRECTION")) = False, cmbDIRECTION.FindString(dr("DIRECTION").ToString), -1)

        'Schet
        If IsDBNull(dr("SCHET_ID")) Then
            cmbNumSchet.SelectedValue = -1
        Else
            ' DirectCast requires the column to come back as a boxed Integer; any other numeric
            ' type would throw here.
            cmbNumSchet.SelectedValue = DirectCast(dr("SCHET_ID"), Integer)
        End If

        'Код операции
        If IsDBNull(dr("KODOP")) = True Then
            cmbKODOP.SelectedIndex = -1
        Else
            cmbKODOP.Text = dr("KODOP").ToString
        End If

        ' cmbPS is matched by position: the row index in DS_PS.Tables(0) is used as the combo
        ' index, so both must list the rows in the same order. For example, a PS_ID in row 3
        ' selects index 3. If no row matches, the selection stays as it was.
        If IsDBNull(dr("PS_ID")) Then
            cmbPS.SelectedIndex = -1
        Else
            'Find index
            For i As Integer = 0 To DS_PS.Tables(0).Rows.Count - 1 Step 1
                If CInt(dr("PS_ID")) = CInt(DS_PS.Tables(0).Rows(i)("PS_ID")) Then
                    cmbPS.SelectedIndex = i
                    Exit For
                End If
            Next
        End If

        'ВАЛ. ПЛАТЕЖА
        If IsDBNull(dr("VALP")) = True Then
            cmbVALP.SelectedIndex = -1
        Else
            cmbVALP.Text = dr("VALP").ToString
        End If
        'СУММА ВАЛ. ПЛАТЕЖА
        tbSUMP.Text = dr("SUMP").ToString
        Common.FormatInputSum(tbSUMP, 16)
        'ВАЛ. КОНТРАКТА И СУММА ВАЛ. КОНТРАКТА 
        If IsDBNull(dr("VALK")) = True Then
            cmbVALK.SelectedIndex = -1
        Else
            cmbVALK.Text = dr("VALK").ToString
        End If
        tbSUMK.Text = dr("SUMK").ToString
        Common.FormatInputSum(tbSUMK, 16)

        tbD_REFER.Text = If(IsDBNull(dr("D_REFER")) = False, Format(dr("D_REFER"), "dd.MM.yyyy"), "")
        tbN_REFER.Text = dr("N_REFER").ToString

        tbD_PLAT.Text = If(IsDBNull(dr("D_PLAT")) = False, Format(dr("D_PLAT"), "dd.MM.yyyy"), "")
        tbN_PLAT.Text = dr("N_PLAT").ToString

        tbN_PS_OLD.Text = dr("N_PS_OLD").ToString
        tbPRIM.Text = dr("PRIM").ToString.Trim
        chkPRIZ_OUT.Checked = Not IsDBNull(dr("PRIZ_OUT"))

        cmbTYPE.SelectedIndex = If(IsDBNull(dr("TYPE")) = False, cmbTYPE.FindString(dr("TYPE").ToString.Trim), -1)
        cmbTYPE_99010.SelectedIndex = If(IsDBNull(dr("TYPE_99010")) = False, cmbTYPE_99010.FindString(dr("TYPE_99010").ToString.Trim), -1)

        If IsDBNull(dr("KODS_IN_BANK")) = True Then
            cmbKODS_IN_BANK.SelectedIndex = -1
        Else
            cmbKODS_IN_BANK.Text = dr("KODS_IN_BANK").ToString
        End If


        If IsDBNull(dr("ZARUBEZH_SCHET_ID")) Then
            cmbZARUBEZH_SCHET.SelectedValue = -1
        Else
            cmbZARUBEZH_SCHET.SelectedValue = DirectCast(dr("ZARUBEZH_SCHET_ID"), Integer)
        End If

        If IsDBNull(dr("PARTNER_ID")) Then
            cmbListInPartner.SelectedValue = -1
        Else
            cmbListInPartner.SelectedValue = DirectCast(dr("PARTNER_ID"), Integer)
        End If

        If IsDBNull(dr("IN_PART_BANK_ID")) Then
            cmbIN_PART_BANK.SelectedValue = -1
        Else
            cmbIN_PART_BANK.SelectedValue = DirectCast(dr("IN_PART_BANK_ID"), Integer)
        End If

        If IsDBNull(dr("KODS")) = True Then
            cmbKODS.SelectedIndex = -1
        Else
            cmbKODS.Text = dr("KODS").ToString
        End If
        If IsDBNull(dr("THIRD_PARTY_ID")) Then
            cmbTHIRD_PARTY.SelectedValue = -1
        Else
            cmbTHIRD_PARTY.SelectedValue = DirectCast(dr("THIRD_PARTY_ID"), Integer)
        End If

        ' This runs after TYPE was loaded, so a stored TYPE stays only for these two operation
        ' codes. Otherwise it is cleared. Unlike the Validated handler, cmbPS is not checked here.
        If cmbKODOP.Text.Trim = "35010" Or cmbKODOP.Text.Trim = "35020" Then
            cmbTYPE.Enabled = True
        Else
            cmbTYPE.SelectedIndex = -1
            cmbTYPE.Enabled = False
        End If
        ' These calls re-derive control states from the values just loaded, so they must run after
        ' the fields above are filled.
        SetEnadledcmbTYPE_99010()

        Tuner_PRIZ_OUT()

        ' Load and authorisation stamps keep hours and minutes, unlike the other dates.
        tbD_LOAD.Text = If(IsDBNull(dr("D_LOAD")) = False, Format(dr("D_LOAD"), "dd.MM.yyyy HH:mm"), "")
        tbD_AUTHORISE.Text = If(IsDBNull(dr("D_AUTHORISE")) = False, Format(dr("D_AUTHORISE"), "dd.MM.yyyy HH:mm"), "")

        tbU_ISB_ID.Text = dr("U_ISB_ID").ToString
        tbPLAT_GUID.Text = dr("PLAT_GUID").ToString

        tbD_SPR_PRED.Text = If(IsDBNull(dr("D_SPR_PRED")) = False, Format(dr("D_SPR_PRED"), "dd.MM.yyyy"), "")

        ' These values are applied again after Read_DOGOVOR and the tuner calls, so the two
        ' controls end with the stored values. F402_KODOP is not trimmed this time.
        F402_VID_USLUG = dr("VID_USLUG").ToString
        cmbVID_USLUG.Text = F402_VID_USLUG
        F402_KODOP = dr("F402_KODOP").ToString
        cmbF402_KODOP.Text = F402_KODOP

        ' Any non-empty PR_CLOSE makes the form read-only. In this method, only the copy branch
        ' sets it back to False.
        If dr("PR_CLOSE").ToString.Length > 0 Then PrReadOnly = True

        ' A null here falls back to index 0, unlike most combos, which fall back to -1.
        cmbPR_PRED_DOC.SelectedIndex = If(IsDBNull(dr("PR_PRED_DOC")) = False, cmbPR_PRED_DOC.FindString(dr("PR_PRED_DOC").ToString), 0)

        tbD_VAL_PROD.Text = If(IsDBNull(dr("D_VAL_PROD")) = False, Format(dr("D_VAL_PROD"), "dd.MM.yyyy"), "")
        tbSUM_VAL_PROD.Text = dr("SUM_VAL_PROD").ToString
        tbCOUNT_DAYS_VAL_PROD.Text = dr("COUNT_DAYS_VAL_PROD").ToString
        tbPERCENT_VAL_PROD.Text = dr("PERCENT_VAL_PROD").ToString
        chkNOT_VAL_PROD.Checked = If(dr("NOT_VAL_PROD").ToString.Length > 0, True, False)

        ' This is called after all the *_VAL_PROD fields are filled, so it works from the loaded
        ' values.
        DefSumValProd()

        chkPR_NOT_BANK_UK.Checked = Not IsDBNull(dr("PR_NOT_BANK_UK"))
        ' Only a value of exactly 9 characters is split. Characters 0–3 go to the first box, 5–8
        ' go to the second, and the character at index 4 is skipped. For example, "1234/5678"
        ' gives "1234" and "5678".
        If dr("REGNB_NOT_BANK_UK").ToString.Length = 9 Then
            tbREGNB_NOT_BANK_UK1.Text = dr("REGNB_NOT_BANK_UK").ToString.Substring(0, 4)
            tbREGNB_NOT_BANK_UK2.Text = dr("REGNB_NOT_BANK_UK").ToString.Substring(5, 4)
        End If

        cmbPR_CASH.SelectedIndex = If(IsDBNull(dr("PR_CASH")) = False, cmbPR_CASH.FindString(dr("PR_CASH").ToString), 0)
        tbD_CASH_SCHET_KASSA.Text = If(IsDBNull(dr("D_CASH_SCHET_KASSA")) = False, Format(dr("D_CASH_SCHET_KASSA"), "dd.MM.yyyy"), "")
        chkCASH_PRIZ_OUT.Checked = Not IsDBNull(dr("CASH_PRIZ_OUT"))
        tbD_CASH_IMPORT.Text = If(IsDBNull(dr("D_CASH_IMPORT")) = False, Format(dr("D_CASH_IMPORT"), "dd.MM.yyyy"), "")

        ' The first two characters of the cash flag's text are combined with the trimmed note. Any
        ' non-empty text in cmbPR_CASH must therefore have at least two characters, or Substring
        ' throws.
        tbPRIM_Full.Text = MakeOPLATA_PRIM_VBK(If(cmbPR_CASH.Text.Length > 0, cmbPR_CASH.Text.Substring(0, 2), ""), tbPRIM.Text.Trim)


        'Поля ОЧИЩАЕМ для копирования платежа
        If (isCopy = True) Then
            tbU_ISB_ID.Text = ""
            tbD_LOAD.Text = ""
            tbD_AUTHORISE.Text = ""

            ' A copy is editable even when the source payment was closed.
            PrReadOnly = False

            ' For this one bank registration number, the correction fields are also reset on a
            ' copy.
            If BCCAS.Current.Bank.REGNB = "2440/0000" Then
                chkKOR.Checked = False
                tbN_KOR.Text = ""
                tbD_OZHID.Text = ""
                tbD_SPR_PRED.Text = ""
                cmbPRIZ_REASON_KOR.SelectedIndex = 0
            End If

        End If

    End Sub

#End Region

#End Region


#Region " Control event handlers "

    ''' <summary>
    ''' With a code present, cmbTYPE is enabled only for the two listed codes and only when a PS is
    ''' chosen. The first-operation fields and the service kind are then refreshed. With no code,
    ''' the type and first-operation fields are cleared and disabled.
    ''' </summary>
    Private Sub cmbKODOP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.Validated
        If cmbKODOP.Text.Trim.Length > 0 Then
            If (cmbKODOP.Text.Trim = "35010" Or cmbKODOP.Text.Trim = "35020") And Len(cmbPS.Text.Trim) > 0 Then
                cmbTYPE.Enabled = True
            Else
                cmbTYPE.SelectedIndex = -1
                cmbTYPE.Enabled = False
            End If

            SetEnadledcmbTYPE_99010()
            FIELDS_FIRST_ENABLED()
            ' The auto-fill mode is "ADD" while inserting and "EDIT" in every other action.
            AutoFillFields(IIf(_userOperation = Action.Insert, "ADD", "EDIT"), "VID_USLUG", [GLOBAL].blnTunerOplataDAutoFillVID_USLUG)
        Else
            cmbTYPE.SelectedIndex = -1
            cmbTYPE.Enabled = False

            SetEnadledcmbTYPE_99010()

            tbD_REFER_FIRST.Text = ""
            tbD_REFER_FIRST.Enabled = False
            cmbVID_DIRECTION_FIRST.Enabled = False
            cmbVID_DIRECTION_FIRST.SelectedIndex = -1
            cmbKODOP_FIRST.Enabled = False
            cmbKODOP_FIRST.SelectedIndex = -1
        End If

        ' The date passed to IsOplataAdvance is one of two fixed strings, chosen by whether
        ' cmbPRIZ_138 has a non-zero index. If the check fails, the contract term is cleared and
        ' locked.
        If IsOplataAdvance(Me.cmbKODOP.Text.Trim, IIf(Me.cmbPRIZ_138.SelectedIndex > 0, "01.10.2012", "28.10.2008")) Then
            cmbKONTR_SROK.Enabled = True
        Else
            cmbKONTR_SROK.Text = ""
            cmbKONTR_SROK.Enabled = False
        End If

        ' This runs last, after the code and the contract-term state are settled.
        Tuner_D_AVANS()
    End Sub

#End Region


#Region " Validation "

    ''' <summary>
    ''' Each check is given the shared blnRes together with its settings flag from [GLOBAL], and
    ''' blnRes is tested after every call. The first False stops the chain, focuses the related
    ''' control and returns False, so later checks are skipped. The order of the calls sets which
    ''' problem the user sees first.
    ''' </summary>
    Private Function CheckControlMsg(ByVal Mode As String) As Boolean
        Dim blnRes As Boolean = True

        ControlMsg(Mode, "CHECK_F2_R62_G3_DATE_PS", [GLOBAL].blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS, blnRes)

        If blnRes = False Then
            Me.tbD_REFER.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "CHECK_D_END_PS", [GLOBAL].blnTunerOplataDViewMsgCHECK_D_END_PS, blnRes)

        If blnRes = False Then
            Me.tbD_REFER.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "CHECK_D_CLOSE_PS", [GLOBAL].blnTunerOplataDViewMsgCHECK_D_CLOSE_PS, blnRes)

        If blnRes = False Then
            Me.tbD_REFER.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "CHECK_SUMK_PS", [GLOBAL].blnTunerOplataDViewMsgCHECK_SUMK_PS, blnRes)

        If blnRes = False Then
            Me.tbSUMK.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "CHECK_SUM_LIMIT", [GLOBAL].blnTunerOplataDViewMsgCHECK_SUM_LIMIT, blnRes)

        If blnRes = False Then
            Me.tbSUMK.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "CHECK_TYPE_SCHET", [GLOBAL].blnTunerOplataDViewMsgCHECK_TYPE_SCHET, blnRes)

        If blnRes = False Then
            Me.cmbNumSchet.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "CHECK_DIR_and_KODOP", [GLOBAL].blnTunerOplataDViewMsgCHECK_DIR_and_KODOP, blnRes)

        If blnRes = False Then
            Me.cmbDIRECTION.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "CHECK_D_PS", [GLOBAL].blnTunerOplataDViewMsgCHECK_D_PS, blnRes)

        If blnRes = False Then
            Me.tbD_REFER.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "KONTR_SROK", [GLOBAL].blnTunerOplataDViewMsgKONTR_SROK, blnRes)

        If blnRes = False Then
            ' This control sits on another tab, so the tab is selected first to let the focus land
            ' on a visible control.
            tabOPLATA_D.SelectedTab = tabDOP_INFO
            Me.cmbKONTR_SROK.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "IN_PART_BANK", [GLOBAL].blnTunerOplataDViewMsgIN_PART_BANK, blnRes)

        If blnRes = False Then
            tabOPLATA_D.SelectedTab = tabIN_PART
            Me.cmbIN_PART_BANK.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "CHECK_CUR_MONTH", [GLOBAL].blnTunerOplataDViewMsgCHECK_CUR_MONTH, blnRes)

        If blnRes = False Then
            Me.tbD_REFER.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "CHECK_00000", [GLOBAL].blnTunerOplataDViewMsgCHECK_00000, blnRes)

        If blnRes = False Then
            Me.cmbKODOP.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "CHECK_D_SPR_PRED", [GLOBAL].blnTunerOplataDViewMsgCHECK_D_SPR_PRED, blnRes)

        If blnRes = False Then
            Me.tbD_SPR_PRED.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "CHECK_D_ACCEPT", [GLOBAL].blnTunerOplataDViewMsgCHECK_D_ACCEPT, blnRes)

        If blnRes = False Then
            Me.tbD_ACCEPT.Focus()
            Return blnRes
        End If

        ControlMsg(Mode, "CHECK_402", [GLOBAL].blnTunerOplataDViewMsgCHECK_402, blnRes)

        If blnRes = False Then
            Me.tbD_ACCEPT.Focus()
            Return blnRes
        End If

        ' This is reached only when every check left blnRes True.
        Return blnRes
    End Function

    ''' <summary>
    ''' Unlike CheckControlMsg, the result of ControlDouble is returned without moving the focus.
    ''' </summary>
    Private Function CheckControlDouble(ByVal Mode As String) As Boolean
        Dim blnRes As Boolean = True
        ControlDouble(Mode, blnRes)

        Return blnRes
    End Function

#End Region

End Class
