' Adds a new payment record by running the OPLATA_VBK_INSERT stored procedure, with the values
' written straight into the SQL text. Each optional form field first becomes a SQL fragment:
' either the literal NULL or a quoted value with its apostrophes escaped. It also fills the
' form-level pKODOP_XML, and Check() must pass before anything is sent. The first result row
' supplies RC and U_ISB_ID: an RC of 0 confirms the insert and closes the form, while any other RC
' shows the returned ERR_MSG.
Imports System.Data.SqlClient

Partial Public Class FrmOplata_VBKD
    Inherits System.Windows.Forms.Form

    Private Sub AddOPLATA_VBK()

        ' The result set is kept outside the Try so that ERR_MSG can still be read after the
        ' connection is closed.
        Dim ds As New DataSet
        ' This stays 0 unless Fill succeeds, and the RC check below is reached only on that path.
        Dim lRc As Integer
        Dim pDirection As String = ""
        ' This keeps the literal NULL unless both registration-number boxes hold text.
        Dim pRegn As String = "NULL"
        Dim pTYPE As String = "" '* если тип документа = "23", "24" то TYPE = 1-й символ (M, I, A), ост. поля = NULL
        Dim pTYPE_99010 As String = "" '* если тип документа = "99010", то TYPE_99010 = 1-й символ (D, R, I) 

        '* определяем направление
        If cmbDIRECTION.Text.Trim.Length = 0 Then pDirection = "NULL" Else pDirection = "'" & Common.FormatApostropheForSQL(cmbDIRECTION.Text.Trim.Substring(0, 1)) & "'"

        '* проверяем рег. номер, если заполнено, то рег. номер на кого + рег. номер проходимости
        If tbREGNB1.Text.Length > 0 And tbREGNB2.Text.Length > 0 Then
            ' For example, "123" and "45" become '123/45'. The slash-joined pair is escaped as a
            ' whole.
            pRegn = "'" & Common.FormatApostropheForSQL(tbREGNB1.Text & "/" & tbREGNB2.Text) & "'"
        End If

        '* определяем тип
        If cmbTYPE.Text.Trim.Length = 0 Then pTYPE = "NULL" Else pTYPE = "'" & Common.FormatApostropheForSQL(cmbTYPE.Text.Trim.Substring(0, 1)) & "'"
        '* определяем тип 99010
        If cmbTYPE_99010.Text.Trim.Length = 0 Then pTYPE_99010 = "NULL" Else pTYPE_99010 = "'" & Common.FormatApostropheForSQL(cmbTYPE_99010.Text.Trim.Substring(0, 1)) & "'"

        ' A type code is present if either combo has text. When both do, pTYPE wins below.
        If pTYPE <> "NULL" Or pTYPE_99010 <> "NULL" Then
            ' pTYPE holds a quoted letter such as 'M', so Substring(1, 1) takes the letter inside
            ' the quotes. For example, KODOP "23010" with type M gives '23010_M'.
            pKODOP_XML = "'" & Common.FormatApostropheForSQL(cmbKODOP.Text.Trim & "_" & IIf(pTYPE = "NULL", pTYPE_99010.Substring(1, 1), pTYPE.Substring(1, 1))) & "'"
        Else
            ' With no type chosen, the XML code is just the trimmed operation code.
            pKODOP_XML = "'" & Common.FormatApostropheForSQL(cmbKODOP.Text.Trim) & "'"
        End If

        ' If Check() returns False, nothing is sent and the form stays open.
        If Check() Then
            Try
                ' @NPP_VBK is passed as NULL, and @OPL_VBK_ID and @RC are passed as 0. For the
                ' foreign-account and third-party combos, a SelectedValue of Nothing or -1 (the
                ' placeholder) becomes NULL, and a disabled foreign-account combo also gives NULL.
                Dim sq As New SqlDataAdapter("EXECUTE OPLATA_VBK_INSERT @BANK_ID	    = " & BCCAS.Current.Bank.ID.ToString & ", " & _
                                             " @RESIDENT_ID  = " & RESIDENT_ID.ToString & ", " & _
                                             " @PS_ID        = " & PS_ID.ToString & ", " & _
                                             " @NPP_VBK      = NULL, " & _
                                             " @DIRECTION    = " & pDirection & ", " & _
                                             " @KODOP        = '" & Common.FormatApostropheForSQL(cmbKODOP.Text) + "', " & _
                                             " @KODOP_XML    = " & pKODOP_XML & ", " & _
                                             " @VALP         = '" & Common.FormatApostropheForSQL(cmbVALP.Text) + "', " & _
                                             " @SUMP         = " & Common.FormatSumForSQL(tbSUMP.Text.Trim) + "," & _
                                             " @VALK         = " & IIf(Len(Trim(cmbVALK.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(cmbVALK.Text)) & "'") & ", " & _
                                             " @SUMK         = " & Common.FormatSumForSQL(tbSUMK.Text.Trim) + "," & _
                                             " @KODS         = '" & Common.FormatApostropheForSQL(Trim(cmbCountry.Text)) & "'," & _
                                             " @D_REFER      = " & Common.FormatDateForSQL(tbD_REFER.Text.Trim) + ", " & _
                                             " @PRIM         = " & IIf(Len(Trim(tbPRIM.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbPRIM.Text)) & "'") & ", " & _
                                             " @TYPE         = " & pTYPE & " , " & _
                                             " @TYPE_99010   = " & pTYPE_99010 & " , " & _
                                             " @KODS_IN_BANK = " & IIf(cmbKODS_IN_BANK.Enabled = False Or Len(cmbKODS_IN_BANK.Text.Trim) = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbKODS_IN_BANK.Text.Trim) & "'") & ", " & _
                                             " @D_OZHID      = " & IIf(tbD_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_OZHID.Text.Trim)) & ", " & _
                                             " @PRIZ_138     = " & "'" & cmbPRIZ_138.SelectedIndex.ToString & "', " & _
                                             " @KOR          = " & IIf(chkKOR.Checked = True, "'*'", "NULL") & ", " & _
                                             " @REGNB        = " & pRegn + ", " & _
                                             " @REGNB_KOR    = " & "'" & Common.gBankRegNumber & "'" + ", " & _
                                             " @PRIZ_FIX     = " & IIf(chkPRIZ_FIX.Checked = True, "'*'", "NULL") & ", " & _
                                             " @UID		    = " & BCCAS.Current.User.UID.ToString & "," & _
                                             " @N_KOR        = " & IIf(tbN_KOR.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbN_KOR.Text.Trim) & "'") & ", " & _
                                             " @D_AVANS      = " & IIf(tbD_AVANS.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_AVANS.Text.Trim)) & ", " & _
                                             " @KOD_VAL      = " & IIf(cmbKOD_VAL.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbKOD_VAL.Text.Trim) & "'") & ", " & _
                                             " @PR_PRED_DOC  = " & If(cmbPR_PRED_DOC.Text.Length > 0, cmbPR_PRED_DOC.Text.Substring(0, 1), "NULL") & ", " & _
                                             " @PRIM_BANK    = " & IIf(tbPRIM_BANK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM_BANK.Text.Trim) & "'") & ", " & _
                                             " @D_SPR_PRED   = " & IIf(tbD_SPR_PRED.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_SPR_PRED.Text.Trim)) & ", " & _
                                             " @PR_CASH      = " & If(cmbPR_CASH.Text.Length > 0, "'" & Common.FormatApostropheForSQL(cmbPR_CASH.Text.Substring(0, 2)) & "'", "NULL") & ", " & _
                                             " @VID_USLUG    = " & If(cmbVID_USLUG.Text.Length > 0, "'" & Common.FormatApostropheForSQL(cmbVID_USLUG.Text) & "'", "NULL") & ", " & _
                                             " @ZARUBEZH_SCHET_ID = " & If((Not cmbZARUBEZH_SCHET.Enabled) Or (If(cmbZARUBEZH_SCHET.SelectedValue, -1) = -1), "NULL", cmbZARUBEZH_SCHET.SelectedValue) & ", " & _
                                             " @THIRD_PARTY_ID    = " & If(If(cmbTHIRD_PARTY.SelectedValue, -1) = -1, "NULL", cmbTHIRD_PARTY.SelectedValue) & ", " & _
                                             " @OPL_VBK_ID   = 0, " & _
                                             " @RC           = 0", gConString)
                ds.Clear()
                ' The shared timeout applies so that a long procedure is not cut off by the
                ' default.
                sq.SelectCommand.CommandTimeout = Common.gCommandTimeout
                sq.Fill(ds)
                ' This assumes at least one returned row that has an RC column. An empty result
                ' throws, and the Catch handles it.
                lRc = ds.Tables(0).Rows(0)("RC")
                ' The new U_ISB_ID is shown on the form as soon as the insert returns.
                tbU_ISB_ID.Text = ds.Tables(0).Rows(0)("U_ISB_ID").ToString
            Catch err As System.Exception

                Common.MsgError("Ошибка при добавлении Платежа." & vbNewLine & err.ToString, Me.Text)
                ' Exit Sub skips the RC handling, but the Finally block still runs first.
                Exit Sub

            Finally

                ' The shared connection is closed on both the success path and the failure path.
                gConString.Close()

            End Try

            If lRc <> 0 Then
                ' On a nonzero RC the procedure is expected to supply ERR_MSG in the same row. The
                ' form stays open so the user can correct the input.
                BCCAS.Message.Error("Ошибка при добавлении информации платежа." & vbNewLine & ds.Tables(0).Rows(0)("ERR_MSG").ToString, Me.Text)
            Else
                BCCAS.Message.Information("Платеж добавлен.", Me.Text)
                ' The form closes only after a confirmed insert with RC 0.
                Me.Close()
            End If
        End If
    End Sub

End Class
