' Saves edits to a transfer-card payment by building one EXECUTE statement for the stored
' procedure OPLATA_VBK_UPDATE, with every value spliced in as an SQL literal. Optional inputs
' become either the bare word NULL or a quoted value, and text has its apostrophes doubled. After
' the combined operation code is built and Check() passes, the procedure's first result row
' supplies RC, plus ERR_MSG on failure. When RC is 0, the form's correcting-bank registration
' fields are filled from gBankRegNumber.
Imports System.Data.SqlClient
Imports BCCAS.Data

Partial Public Class FrmOplata_VBKD
    Inherits System.Windows.Forms.Form

#Region "Исправление сведений в платеже"
    ' Исправить сведения о платеже
    Private Sub EditOPLATA_VBK()

        ' Declared outside the Try so the Select Case after it can still read ERR_MSG from the
        ' same result row.
        Dim sDataSet As New DataSet()

        Dim pDIRECTION As String = ""
        ' Stays the literal NULL unless both halves of the number are filled.
        Dim pREGNB As String = "NULL"
        Dim pTYPE As String = ""
        Dim pTYPE_99010 As String = ""

        ' Направление платежа: "В"/"И"
        If cmbDIRECTION.Text.Trim.Length = 0 Then
            pDIRECTION = "NULL"
        Else
            ' Only the first character of the combo text is sent, quoted, so a text such as "В
            ' ..." becomes 'В'.
            pDIRECTION = "'" & cmbDIRECTION.Text.Trim.Substring(0, 1) & "'"
        End If

        ' Рег. № в формате 9999/9999
        If tbREGNB1.Text.Length > 0 And tbREGNB2.Text.Length > 0 Then
            ' For example, parts "1234" and "5" give '1234/5'.
            pREGNB = "'" & tbREGNB1.Text.Replace("'", "''") & "/" & tbREGNB2.Text.Replace("'", "''") & "'"
        End If

        ' Общий вид операции "1" / "2"
        If cmbTYPE.Text.Trim.Length = 0 Then
            pTYPE = "NULL"
        Else
            pTYPE = "'" & cmbTYPE.Text.Trim.Substring(0, 1) & "'"
        End If

        ' Вид операции "A"/"B"/"C"
        If cmbTYPE_99010.Text.Trim.Length = 0 Then
            pTYPE_99010 = "NULL"
        Else
            pTYPE_99010 = "'" & cmbTYPE_99010.Text.Trim.Substring(0, 1) & "'"
        End If

        ' 2012.12.03 здесь уточняем вид операции, согласно Основному приложению 1 к Указанию Центробанка № 2008-У
        Call cmbKODOP_Validated(cmbKODOP, EventArgs.Empty)

        ' pTYPE and pTYPE_99010 were read before the validation call above, so they keep the
        ' values shown before it ran.
        If pTYPE <> "NULL" Or pTYPE_99010 <> "NULL" Then
            ' The letter is taken at index 1 because index 0 is the opening quote. For example,
            ' code "35010" with pTYPE '1' gives '35010_1'. pTYPE is used when set; otherwise
            ' pTYPE_99010 is used.
            pKODOP_XML = "'" & cmbKODOP.Text.Trim().Replace("'", "''") & "_" & IIf(pTYPE = "NULL", pTYPE_99010.Substring(1, 1), pTYPE.Substring(1, 1)) & "'"
        Else
            pKODOP_XML = "'" & cmbKODOP.Text.Trim().Replace("'", "''") & "'"
        End If


        ' A failed check leaves the form before anything is sent to the database.
        If Not Check() Then Exit Sub

        Dim lRetCode As Integer
        ' Вызов процедуры для исправления
        Try
            ' @RC is passed as a plain 0, and the return code is read from the result set rather
            ' than from an output parameter.
            Dim sTemp As String = "EXECUTE OPLATA_VBK_UPDATE @BANK_ID	    = " & CStr(BCCAS.Current.Bank.ID) & _
                                ",  @RESIDENT_ID  = " & CStr(RESIDENT_ID) & _
                                ",  @OPL_VBK_ID   = " & CStr(OPL_ID) & _
                                ",  @NPP_VBK      = " & pNPP_VBK & _
                                ",  @DIRECTION    = " & pDIRECTION & _
                                ",  @KODOP        = '" & cmbKODOP.Text.Replace("'", "''") & "'" & _
                                ",  @KODOP_XML    = " & pKODOP_XML & _
                                ",  @VALP         = '" & cmbVALP.Text.Replace("'", "''") & "'" & _
                                ",  @SUMP         = " & FormatSumForSQL(tbSUMP.Text.Trim)
            ' A combo box with no selected value counts as -1 and is sent as NULL. The foreign
            ' account is also sent as NULL whenever its combo box is disabled.
            sTemp = sTemp & _
                    ", @VALK         = " & IIf(Len(Trim(cmbVALK.Text)) = 0, "NULL", "'" & Trim(cmbVALK.Text).Replace("'", "''") & "'") & ", " & _
                    " @SUMK         = " & FormatSumForSQL(tbSUMK.Text.Trim) & "," & _
                    " @KODS         = '" & Trim(cmbCountry.Text).Replace("'", "''") & "'," & _
                    " @PS_ID        = " & PS_ID.ToString & ", " & _
                    " @D_REFER      = " & FormatDateForSQL(tbD_REFER.Text.Trim) & ", " & _
                    " @PRIM         = " & IIf(Len(Trim(tbPRIM.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbPRIM.Text)) & "'") & ", " & _
                    " @TYPE        = " & pTYPE & " , " & _
                    " @TYPE_99010  = " & pTYPE_99010 & " , " & _
                    " @KODS_IN_BANK = " & IIf(Not cmbKODS_IN_BANK.Enabled Or Len(cmbKODS_IN_BANK.Text.Trim) = 0, "NULL", "'" & cmbKODS_IN_BANK.Text.Trim.Replace("'", "''") & "'") & ", " & _
                    " @D_OZHID      = " & IIf(tbD_OZHID.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_OZHID.Text.Trim)) & ", " & _
                    " @PRIZ_138     = " & "'" & cmbPRIZ_138.SelectedIndex.ToString & "', " & _
                    " @KOR          = " & IIf(Not chkKOR.Checked, "NULL", "'*'") & ", " & _
                    " @REGNB        = " & pREGNB & ", " & _
                    " @REGNB_KOR    = " & "'" & gBankRegNumber & "'" & ", " & _
                    " @PRIZ_FIX     = " & IIf(chkPRIZ_FIX.Checked, "'*'", "NULL") & ", " & _
                    " @N_KOR        = " & IIf(tbN_KOR.Text.Trim.Length = 0, "NULL", "'" & tbN_KOR.Text.Trim.Replace("'", "''") & "'") & ", " & _
                    " @D_AVANS      = " & IIf(tbD_AVANS.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_AVANS.Text.Trim)) & ", " & _
                    " @KOD_VAL      = " & IIf(cmbKOD_VAL.Text.Trim.Length = 0, "NULL", "'" & cmbKOD_VAL.Text.Trim.Replace("'", "''") & "'") & ", " & _
                    " @PR_PRED_DOC  = " & If(cmbPR_PRED_DOC.Text.Length > 0, cmbPR_PRED_DOC.Text.Substring(0, 1), "NULL") & ", " & _
                    " @PRIM_BANK    = " & IIf(tbPRIM_BANK.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPRIM_BANK.Text.Trim) & "'") & ", " & _
                    " @D_SPR_PRED   = " & IIf(tbD_SPR_PRED.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_SPR_PRED.Text.Trim)) & ", " & _
                    " @PR_CASH      = " & If(cmbPR_CASH.Text.Length > 0, "'" & cmbPR_CASH.Text.Substring(0, 2).Replace("'", "''") & "'", "NULL") & ", " & _
                    " @VID_USLUG    = " & If(cmbVID_USLUG.Text.Length > 0, "'" & cmbVID_USLUG.Text.Replace("'", "''") & "'", "NULL") & ", " & _
                    " @ZARUBEZH_SCHET_ID = " & If(Not cmbZARUBEZH_SCHET.Enabled Or If(cmbZARUBEZH_SCHET.SelectedValue, -1) = -1, "NULL", cmbZARUBEZH_SCHET.SelectedValue) & ", " & _
                    " @THIRD_PARTY_ID    = " & If(If(cmbTHIRD_PARTY.SelectedValue, -1) = -1, "NULL", cmbTHIRD_PARTY.SelectedValue) & ", " & _
                    " @UID		    = " & CStr(BCCAS.Current.User.UID) & "," & _
                    " @RC           = " & CStr(0)
            Dim sqlAdapter As New SqlDataAdapter(sTemp, gConString)
            sDataSet.Clear()
            sqlAdapter.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            sqlAdapter.Fill(sDataSet)
            ' Only the first row of the first table is read, and it must contain an RC column.
            lRetCode = CInt(sDataSet.Tables(0).Rows(0).Item("RC"))
        Catch ex As Exception
            MsgError("Ошибка при коррекции информации о Платеже." & vbNewLine & ex.ToString, Me.Text)
            Exit Sub
        Finally
            ' Finally also runs after the Exit Sub in the Catch block, so the connection is closed
            ' on both paths.
            gConString.Close()
        End Try
        ' Проверка на ошибку в хранимой процедуре
        Select Case lRetCode
            ' Codes 0 and 15 both count as success. Any other code shows the procedure's ERR_MSG
            ' and stops before the success message.
            Case 0, 15
            Case Else
                BCCAS.Message.Error("Ошибка при коррекции информации платежа." & vbNewLine & sDataSet.Tables(0).Rows(0).Item("ERR_MSG").ToString, Me.Text)
                Exit Sub
        End Select

        BCCAS.Message.Information("Изменения внесены в базу данных.", Me.Text)

        ' Если прошла исправительная, занесем в поля Рег. № номер нашего банка.
        If lRetCode = 0 Then
            ' Assumes gBankRegNumber has at least nine characters with a separator at index 4. For
            ' example, "1234/0001" gives "1234" and "0001".
            tbREGNB_KOR1.Text = gBankRegNumber.Substring(0, 4)
            tbREGNB_KOR2.Text = gBankRegNumber.Substring(5, 4)
        End If

    End Sub
#End Region

End Class
