' Two form actions each insert one confirming document by building a single EXECUTE statement for
' a stored procedure from the form's controls and running it through a SqlDataAdapter. Each first
' calls Check(), then turns the direction, post flag, registration number and checkbox flags into
' quoted SQL literals or NULL, and stores the KODD_XML literal in the form field pKODD_XML. The
' first returned row supplies RC, U_ISB_ID and, on failure, ERR_MSG. A nonzero RC shows that error
' and keeps the form open; zero shows a success message and closes the form.
Imports System.Data.SqlClient

Partial Public Class FrmSPR_CONFIRM_VBKD
    Inherits System.Windows.Forms.Form

    '.Добавить
    Private Sub AddSPR_CONFIRM_VBK_CONTRACT()
        ' Declared outside the Try so the RC check after it can still read ERR_MSG from the same
        ' result row.
        Dim DS As New DataSet
        ' RC is assigned only inside the Try, and the Catch exits, so the RC check below is
        ' reached only with the value the procedure returned.
        Dim RC As Integer
        Dim cDIRECTION As String = ""
        Dim cPRIZ_POST As String = ""
        Dim cREGNB As String = ""
        Dim cPR_NOT_CALC As String = ""
        Dim cPR_NOT_SALDO As String = ""

        ' When validation fails nothing is sent to the database and the form stays open for
        ' correction.
        If Check() = False Then Exit Sub

        '* *** Коррекция направления  ***
        If Me.cmbDIRECTION.Text.Trim.Length = 0 Then
            ' The literal text "NULL" also acts as the marker tested below when choosing how
            ' KODD_XML is built, so both spots must use the same spelling.
            cDIRECTION = "NULL"
        Else
            ' Only the first character of the direction text is kept, wrapped in quotes: a
            ' direction text starting with "X" yields 'X'.
            cDIRECTION = "'" + Me.cmbDIRECTION.Text.Trim.Substring(0, 1) + "'"
        End If
        '* *********************************
        If cDIRECTION <> "NULL" Then
            ' Substring(1, 1) skips the opening quote of cDIRECTION to reach the direction
            ' character. For example, code ABC with direction 'X' gives 'ABC_X'. pKODD_XML is a
            ' form field, so the value stays after this method returns.
            pKODD_XML = "'" & Common.FormatApostropheForSQL(Me.cmbKODD.Text.Trim) & "_" & cDIRECTION.Substring(1, 1) + "'"
        Else
            ' Without a direction, KODD_XML is simply the quoted, apostrophe-escaped code.
            pKODD_XML = "'" & Common.FormatApostropheForSQL(Me.cmbKODD.Text.Trim) & "'"
        End If


        If Me.cmbPRIZ_POST.Text.Trim.Length = 0 Then
            cPRIZ_POST = "NULL"
        Else
            ' Same first-character rule as the direction: only the leading character of the
            ' selected text is sent.
            cPRIZ_POST = "'" + Me.cmbPRIZ_POST.Text.Trim.Substring(0, 1) + "'"
        End If

        If Me.chkPR_NOT_CALC.Checked = False Then
            cPR_NOT_CALC = "NULL"
        Else
            ' Checkboxes throughout this statement map to '*' when checked and NULL otherwise.
            cPR_NOT_CALC = "'*'"
        End If

        ' The registration number is built only when both parts are filled; the parts are not
        ' trimmed, and for example "123" and "4" become '123/4'.
        If Me.tbREGNB1.Text.Length > 0 And Me.tbREGNB2.Text.Length > 0 Then
            cREGNB = "'" + Common.FormatApostropheForSQL(Me.tbREGNB1.Text) + "/" + Common.FormatApostropheForSQL(Me.tbREGNB2.Text) + "'"
        End If

        If Me.chkPR_NOT_SALDO.Checked = False Then
            cPR_NOT_SALDO = "NULL"
        Else
            cPR_NOT_SALDO = "'*'"
        End If

        Try
            ' Parameters are passed by name, so their order in the text does not matter to the
            ' procedure. PD_VBK_ID 0 and NPP_VBK NULL are fixed for a new record. PRIZ_138 sends
            ' the combo's SelectedIndex as a quoted string, so no selection sends '-1'. For the
            ' third party, a Nothing SelectedValue is first turned into -1, and -1 becomes NULL.
            ' D_DOC and SUMK have no NULL branch, unlike the optional fields.
            Dim ReportSql As String = "EXECUTE SPR_CONFIRM_VBK_CONTRACT_INSERT @BANK_ID	    = " & _
                           BCCAS.Current.Bank.ID.ToString & ",  @RESIDENT_ID  = " & Me.RESIDENT_ID.ToString & _
                          ",  @PD_VBK_ID    = 0,  @PS_ID        = " & Me.PS_ID.ToString & _
                          ", @NPP_VBK      = NULL,  @KODD         = '" & Common.FormatApostropheForSQL(Me.cmbKODD.Text.Trim) & "', @KODD_XML     = " & pKODD_XML & " , " & _
                          " @DIRECTION    = " & cDIRECTION & _
                          " ,  @D_DOC        = " & Common.FormatDateForSQL(Me.tbD_DOC.Text.Trim) & _
                          ", @N_GTD        = " & IIf(Me.tbN_GTD.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbN_GTD.Text.Trim) & "'").ToString & _
                          ", @SUMP         = " & IIf(Me.tbSUMP.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(Me.tbSUMP.Text.Trim)) & "," & _
                          " @SUMP_OZHID   = " & IIf(Me.tbSUMP_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(Me.tbSUMP_OZHID.Text.Trim)) & "," & _
                          " @VALP         = " & IIf(Me.cmbVALP.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.cmbVALP.Text.Trim) & "'") & "," & _
                          " @VALK         = " & IIf(Me.cmbVALK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.cmbVALK.Text.Trim) & "'").ToString & ", " & _
                          " @SUMK         = " & Common.FormatSumForSQL(Me.tbSUMK.Text.Trim) & "," & _
                          " @SUMK_OZHID   = " & IIf(Me.tbSUMK_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(Me.tbSUMK_OZHID.Text.Trim)) & "," & _
                          " @KOR          = " & IIf(Me.chkKOR.Checked = False, "NULL", "'*'").ToString & "," & _
                          " @PRIZ_138     = " & "'" & Me.cmbPRIZ_138.SelectedIndex.ToString & "'," & _
                          " @PRIZ_POST    = " & cPRIZ_POST & " , " & _
                          " @D_OZHID      = " & IIf(Me.tbD_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_OZHID.Text.Trim)) & ", " & _
                          " @KODS         = " & IIf(Me.cmbKODS.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.cmbKODS.Text)) & "'").ToString & ", " & _
                           " @PRIM_VBK     = " & IIf(Me.tbPRIM_VBK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbPRIM_VBK.Text.Trim) & "'").ToString & "," & _
                          " @VEKSEL        = " & IIf(Me.tbVEKSEL.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbVEKSEL.Text.Trim) & "'").ToString & ", " & _
                          " @REGNB        = " & cREGNB & ", " & " @REGNB_KOR    = " & "'" & Common.gBankRegNumber & "'" & ", " & _
                          " @PR_NOT_CALC  = " & cPR_NOT_CALC & ", " & " @PR_NOT_SALDO = " & cPR_NOT_SALDO & ", " & _
                          " @PR_911       = " & IIf(Me.chkPR_911.Checked = False, "NULL", "'*'").ToString & "," & " @PR_134       = " & _
                          IIf(Me.chkPR_134.Checked = False, "NULL", "'*'").ToString & "," & " @N_KOR        = " & _
                           IIf(Me.tbN_KOR.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbN_KOR.Text.Trim) & "'") & ", " & " @FTS_LETTER_NUMBER = " & _
                           IIf(Me.tbFTS_LETTER_NUMBER.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbFTS_LETTER_NUMBER.Text.Trim) & "'").ToString & "," & " @FTS_LETTER_DATE = " & _
                           IIf(Me.tbFTS_LETTER_DATE.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbFTS_LETTER_DATE.Text.Trim)) & ", " & _
                           " @THIRD_PARTY_ID = " & If(If(Me.cmbTHIRD_PARTY.SelectedValue, -1) = -1, "NULL", Me.cmbTHIRD_PARTY.SelectedValue) & ", " & _
                           " @UID		    = " & BCCAS.Current.User.UID.ToString & "," & " @RC           = 0"

            ' The shared command timeout is applied to the adapter's select command before Fill
            ' runs the statement.
            Dim Da As New SqlDataAdapter(ReportSql, Common.gConString)
            DS.Clear()

            Da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ' The procedure reports its outcome as a result row rather than through an output
            ' parameter; the @RC = 0 in the text is only an input value.
            Da.Fill(DS)
            'Берем RC хранимки
            RC = Convert.ToInt32(DS.Tables(0).Rows(0)("RC"))
            ' The new record's U_ISB_ID is copied into the form before RC is examined, so the
            ' field is filled even when the procedure reports an error.
            Me.tbU_ISB_ID.Text = DS.Tables(0).Rows(0)("U_ISB_ID").ToString
        Catch ex As Exception
            ' Any failure, including a missing result table or row, is shown with the full
            ' exception text, and the method leaves the form open.
            Common.MsgError("Ошибка при добавлении подтверждающего документа." & vbNewLine & ex.ToString, Me.Text)
            Exit Sub
        Finally
            ' Runs on success and on error, so the shared connection is closed before either
            ' message appears.
            Common.gConString.Close()
        End Try

        '5. Смотрим возвращенное значение RC.
        If RC <> 0 Then
            ' ERR_MSG comes from the same first row that held RC; the form stays open so the user
            ' can change the input and retry.
            BCCAS.Message.Error("Ошибка при добавлении информации ПД." & vbNewLine & DS.Tables(0).Rows(0)("ERR_MSG").ToString, Me.Text)
            Exit Sub
        End If

        BCCAS.Message.Information("Подтверждающий документ добавлен.", Me.Text)
        ' The form closes only after a zero RC.
        Me.Close()
    End Sub

    '.Добавить(кредит)
    Private Sub AddSPR_COINFRIM_VBK_KREDIT()
        Dim DS As New DataSet
        Dim RC As Integer
        Dim cDIRECTION As String = ""
        Dim cPRIZ_POST As String = ""
        Dim cREGNB As String = ""
        Dim cPR_NOT_CALC As String = ""

        ' Same validation gate as the contract insert: a failed Check() sends nothing.
        If Check() = False Then Exit Sub
        '* *** Коррекция направления  ***
        If Me.cmbDIRECTION.Text.Trim.Length = 0 Then
            cDIRECTION = "NULL"
        Else
            cDIRECTION = "'" + Me.cmbDIRECTION.Text.Trim.Substring(0, 1) + "'"
        End If
        '* *********************************
        If cDIRECTION <> "NULL" Then
            ' Same KODD_XML derivation as the contract insert: the direction character is appended
            ' after an underscore.
            pKODD_XML = "'" & Common.FormatApostropheForSQL(Me.cmbKODD.Text.Trim) & "_" & cDIRECTION.Substring(1, 1) + "'"
        Else
            pKODD_XML = "'" & Common.FormatApostropheForSQL(Me.cmbKODD.Text.Trim) & "'"
        End If

        If Me.cmbPRIZ_POST.Text.Trim.Length = 0 Then
            cPRIZ_POST = "NULL"
        Else
            ' PRIZ_POST again uses only the first character of the selected text.
            cPRIZ_POST = "'" & Me.cmbPRIZ_POST.Text.Trim.Substring(0, 1) & "'"
        End If

        If Me.chkPR_NOT_CALC.Checked = False Then
            cPR_NOT_CALC = "NULL"
        Else
            ' Unlike the contract insert, this one has no PR_NOT_SALDO flag.
            cPR_NOT_CALC = "'*'"
        End If

        If Me.tbREGNB1.Text.Length > 0 And Me.tbREGNB2.Text.Length > 0 Then
            ' Built only when both registration parts are present, joined with "/".
            cREGNB = "'" & Common.FormatApostropheForSQL(Me.tbREGNB1.Text) & "/" & Common.FormatApostropheForSQL(Me.tbREGNB2.Text) & "'"
        End If

        Try
            ' Same shape as the contract statement but for the credit procedure. It drops
            ' SUMP_OZHID, SUMK_OZHID, PR_NOT_SALDO, PR_911, PR_134 and the FTS letter fields, and
            ' adds the PR_PROC_PLAT and PR_NEVOZVR checkbox flags. THIRD_PARTY_ID and PRIZ_138
            ' follow the same rules as in the contract insert.
            Dim ReportSql As String = "EXECUTE SPR_CONFIRM_VBK_KREDIT_INSERT @BANK_ID	    = " & _
                           BCCAS.Current.Bank.ID.ToString & ",  @RESIDENT_ID  = " & Me.RESIDENT_ID.ToString & _
                          ",  @PD_VBK_ID    = 0,  @PS_ID        = " & Me.PS_ID.ToString & _
                           ", @NPP_VBK      = NULL,  @KODD         = '" & Common.FormatApostropheForSQL(Me.cmbKODD.Text.Trim) & "', @KODD_XML     = " & pKODD_XML & " , " & _
                          " @DIRECTION    = " & cDIRECTION & _
                          " ,  @D_DOC        = " & Common.FormatDateForSQL(Me.tbD_DOC.Text.Trim) & _
                          ", @N_GTD        = " & IIf(Me.tbN_GTD.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbN_GTD.Text.Trim) & "'").ToString & _
                          ", @SUMP         = " & IIf(Me.tbSUMP.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(Me.tbSUMP.Text.Trim)) & "," & _
                          " @VALP         = " & IIf(Me.cmbVALP.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.cmbVALP.Text.Trim) & "'") & "," & _
                          " @VALK         = " & IIf(Me.cmbVALK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.cmbVALK.Text.Trim) & "'").ToString & ", " & _
                          " @SUMK         = " & Common.FormatSumForSQL(Me.tbSUMK.Text.Trim) & "," & _
                         " @KOR          = " & IIf(Me.chkKOR.Checked = False, "NULL", "'*'").ToString & "," & _
                         " @PRIZ_138     = " & "'" & Me.cmbPRIZ_138.SelectedIndex.ToString & "'," & _
                         " @PRIZ_POST    = " & cPRIZ_POST & " , " & _
                         " @D_OZHID      = " & IIf(Me.tbD_OZHID.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(Me.tbD_OZHID.Text.Trim)) & ", " & _
                         " @KODS         = " & IIf(Me.cmbKODS.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(Me.cmbKODS.Text)) & "'").ToString & ", " & _
                         " @REGNB        = " & cREGNB & ", " & " @REGNB_KOR    = " & "'" & Common.gBankRegNumber & "'" & ", " & _
                         " @PR_NOT_CALC  = " & cPR_NOT_CALC & ", " & _
                          " @N_KOR        = " & IIf(Me.tbN_KOR.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbN_KOR.Text.Trim) & "'") & ", " & _
                          " @PRIM_VBK     = " & IIf(Me.tbPRIM_VBK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbPRIM_VBK.Text.Trim) & "'").ToString & "," & _
                          " @VEKSEL        = " & IIf(Me.tbVEKSEL.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(Me.tbVEKSEL.Text.Trim) & "'").ToString & ", " & _
                           " @PR_PROC_PLAT  = " & IIf(Me.chkPR_PROC_PLAT.Checked = False, "NULL", "'*'").ToString & "," & _
                           " @PR_NEVOZVR    = " & IIf(Me.chkPR_NEVOZVR.Checked = False, "NULL", "'*'").ToString & "," & _
                           " @THIRD_PARTY_ID = " & If(If(Me.cmbTHIRD_PARTY.SelectedValue, -1) = -1, "NULL", Me.cmbTHIRD_PARTY.SelectedValue) & ", " & _
                           " @UID		    = " & BCCAS.Current.User.UID.ToString & "," & " @RC           = 0"

            Dim Da As New SqlDataAdapter(ReportSql, Common.gConString)
            DS.Clear()
            Da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ' Fill runs the procedure, and its first result table must hold RC, U_ISB_ID and
            ' ERR_MSG, as in the contract insert.
            Da.Fill(DS)
            'Берем RC хранимки
            RC = Convert.ToInt32(DS.Tables(0).Rows(0)("RC"))
            ' Filled before the RC check, so it shows the returned identifier even on a reported
            ' failure.
            Me.tbU_ISB_ID.Text = DS.Tables(0).Rows(0)("U_ISB_ID").ToString
        Catch ex As Exception
            Common.MsgError("Ошибка при добавлении подтверждающего документа." & vbNewLine & ex.ToString, Me.Text)
            Exit Sub
        Finally
            ' Closes the shared connection on both the success and the exception path.
            Common.gConString.Close()
        End Try

        '5. Смотрим возвращенное значение RC.
        If RC <> 0 Then
            ' A nonzero RC shows the procedure's own ERR_MSG and returns without closing the form.
            BCCAS.Message.Error("Ошибка при добавлении информации ПД." & vbNewLine & DS.Tables(0).Rows(0)("ERR_MSG").ToString, Me.Text)
            Exit Sub
        End If

        BCCAS.Message.Information("Подтверждающий документ добавлен.", Me.Text)
        ' Reached only with RC zero, after the success message.
        Me.Close()
    End Sub

End Class
