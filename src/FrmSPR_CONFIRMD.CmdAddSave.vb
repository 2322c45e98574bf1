' Saves one confirming-document record by building a single EXECUTE statement for a stored
' procedure and running it through a SqlDataAdapter. Field values are written into the text as SQL
' literals. The click handler first runs the form's validation checks in a fixed order, then
' inserts with SPR_CONFIRM_INSERT or updates with SPR_CONFIRM_UPDATE, depending on _userOperation.
' Each procedure returns a result row whose RC column is turned into a user message, often with
' focus moved to the field at fault; only RC 0 goes on to notify the MDI parent and confirm
' success. After the first insert creates a certificate, _spr_id keeps its number, so later
' inserts add records to that same certificate. The shared connection gConString is closed in a
' Finally block after every database attempt.
Imports System.Net.Mail
Imports BCCAS
Imports System.Data.SqlClient
Imports DataBase
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared


Partial Public Class FrmSPR_CONFIRMD
    Inherits System.Windows.Forms.Form

#Region " CmdOK "


    ''' <summary>
    ''' Validates the form, then sends exactly one stored-procedure call for the current operation.
    ''' It returns early without saving if a check fails, no client is chosen, the procedure returns
    ''' a non-zero RC, or an exception is thrown.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        ' Both flags start as True so that, when an earlier check fails and the later ones are
        ' skipped, the combined test below fails only because of the check that actually ran and
        ' failed.
        Dim ControlMsgRet As Boolean = True
        Dim ControlDoubleRet As Boolean = True
        ' Filled by whichever procedure runs. Row 0 of table 0 carries RC, and on insert it also
        ' carries PD_ID.
        Dim ds As DataSet = New DataSet
        Dim RC As Integer
        Dim [TYPE] As String
        Dim DIRECTION As String
        ' Holds SQL literal text rather than a value: the bare word NULL unless a confirm type is
        ' picked further down.
        Dim TYPE_DR_PS As String = "NULL"
        ' Id of the newly inserted document as returned by the insert procedure; it is passed on
        ' to the MDI parent.
        Dim PD_ID As Integer
        ' Check runs here as part of the declaration, before every other step. The two control
        ' checks run only when it returns True.
        Dim CheckRet As Boolean = Check()
        If CheckRet Then
            ' The mode string depends on _userOperation: exactly 0 gives ADD, and any other value
            ' gives EDIT. The save branches below compare against Action.Insert and Action.Edit
            ' instead.
            If _userOperation = 0 Then
                ControlMsgRet = CheckControlMsg("ADD")
            Else
                ControlMsgRet = CheckControlMsg("EDIT")
            End If

            ' CheckControlDouble is reached only when CheckControlMsg passed, so the two control
            ' checks always run in this order and the second is skipped on the first's failure.
            If ControlMsgRet Then
                If _userOperation = 0 Then
                    ControlDoubleRet = CheckControlDouble("ADD")
                Else
                    ControlDoubleRet = CheckControlDouble("EDIT")
                End If
            End If

        End If

        ' And (not AndAlso) is harmless here, because all three operands are Boolean values that
        ' have already been computed.
        If CheckRet And ControlMsgRet And ControlDoubleRet Then

            ' TYPE and DIRECTION become SQL literals holding only the first character of the
            ' trimmed combo text, or NULL when the combo is blank. For example, the text "  Xyz "
            ' trims to "Xyz" and yields 'X' with its quotes. The length test guarantees that
            ' Substring(0, 1) has a character to take.
            If Len(Trim(cmbTYPE.Text)) = 0 Then
                [TYPE] = "NULL"
            Else
                [TYPE] = "'" + cmbTYPE.Text.Trim.Substring(0, 1) + "'"
            End If

            If Len(Trim(cmbDIRECTION.Text)) = 0 Then
                DIRECTION = "NULL"
            Else
                DIRECTION = "'" + cmbDIRECTION.Text.Trim.Substring(0, 1) + "'"
            End If

            ' The list is read only when the combo is enabled and an entry past index 0 is chosen,
            ' so index 0 never maps to a row. Entries are offset by one from the rows of
            ' DS_TYPES_CONFIRM_DOC: SelectedIndex 3 reads TYPE_DR_PS from row 2.
            If cmbTYPES_CONFIRM.Enabled And cmbTYPES_CONFIRM.SelectedIndex > 0 Then
                TYPE_DR_PS = "'" + DS_TYPES_CONFIRM_DOC.Tables(0).Rows(cmbTYPES_CONFIRM.SelectedIndex - 1)("TYPE_DR_PS").ToString + "'"
            End If

            ' Insert path: it needs a chosen client, sends every field as a literal in one EXECUTE
            ' string, and reads both RC and the new PD_ID back.
            If _userOperation = Action.Insert Then

                'Проверк выбора клиента
                If _resident_id <= 0 Then
                    ' A client id of zero or below counts as no client chosen; the handler stops
                    ' before anything is sent to the database.
                    MsgError("Выберите Клиента Банка.", Me.Text)
                    Exit Sub
                End If

                ' Any exception in this block ends in the Catch below and leaves the form as it
                ' was. This includes CInt on non-numeric number boxes and missing result rows or
                ' columns.
                Try
                    Dim TEXT_NPP As String = tbNPP.Text.Trim
                    ' Text values are quoted, with apostrophes doubled by Replace or
                    ' FormatApostropheForSQL, and blank optional fields become NULL. IIf evaluates
                    ' both arguments, so FormatDateForSQL runs on an empty D_PRED_BANK too before
                    ' NULL is chosen. The certificate and record numbers pass through CInt. KOR
                    ' and PR_NOT_CALC are '*' when ticked, otherwise NULL. KONTR_SROK is
                    ' upper-cased. UNI_ID, both SELNEZO values, D_ACCEPT, D_LOAD and D_AUTHORISE
                    ' are always NULL here. FRAG_ADD_SPR is 1 only while _spr_id is 0, that is,
                    ' for the record that creates a new certificate.
                    Dim TextSQL As String = "EXECUTE SPR_CONFIRM_INSERT " _
                                            & "@BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                                                               ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                                               ", @PS_ID         = " & _ps_id.ToString & _
                                                               ", @SPR_ID        = " & CInt(tbNumberSpravki.Text.Trim).ToString & _
                                                               ", @NPP           = " & CInt(tbNPP.Text.Trim).ToString & _
                                                               ", @KODD          = '" & cmbKODD.Text.Trim.Replace("'", "''") & "'" & _
                                                               ", @DIRECTION     = " & DIRECTION & _
                                                               " ,  @D_PRED        = " & FormatDateForSQL(tbD_PRED.Text.Trim) & _
                                                               ", @D_PRED_BANK   = " & IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_BANK.Text.Trim)).ToString & _
                                                               ", @D_ACCEPT      =  NULL" & _
                                                               ", @D_DOC         = " & FormatDateForSQL(tbD_DOC.Text.Trim) & _
                                                               ", @N_GTD         = " & IIf((tbN_GTD.Text.Trim.Length = 0), "NULL", "'" & Trim(tbN_GTD.Text).Replace("'", "''") & "'").ToString & _
                                                               ", @SUMP          = " & FormatSumForSQL(tbSUMP.Text.Trim) & _
                                                               ", @VALP          = '" & cmbVALP.Text.Trim.Replace("'", "''") & "'" & _
                                                               ", @VALK          = " & IIf((cmbVALK.Text.Trim.Length = 0), "NULL", "'" & Trim(cmbVALK.Text).Replace("'", "''") & "'").ToString & _
                                                               ",  @SUMK          = " & FormatSumForSQL(tbSUMK.Text.Trim) & _
                                                               ", @KOR           = " & IIf(chkKOR.Checked = False, "NULL", "'*'").ToString & _
                                                               ", @PR_NOT_CALC   = " & IIf(chkPR_NOT_CALC.Checked = False, "NULL", "'*'").ToString & _
                                                               ", @PRIM          = " & IIf(tbPrim.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPrim.Text.Trim) & "'").ToString & _
                                                               ", @FIO_UPOLNOMR1 = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbFIOUpolnomR1.Text)) & "'").ToString & _
                                                               ", @DOL_UPOLNOMR1 = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbDOLUpolnomR1.Text)) & "'").ToString & _
                                                               ", @FIO_UPOLNOMR2 = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbFIOUpolnomR2.Text)) & "'").ToString & _
                                                               ", @DOL_UPOLNOMR2 = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbDOLUpolnomR2.Text)) & "'").ToString & _
                                                               ", @FIO_UPOLNOMB  = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbFIOUpolnomB.Text)) & "'").ToString & _
                                                               ", @DOL_UPOLNOMB  = " & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbDOLUpolnomB.Text)) & "'").ToString & _
                                                               ", @KKURS         = " & FormatSumForSQL(tbKKURS.Text.Trim) & _
                                                               ", @UNI_ID        = NULL" & _
                                                               ",  @SPR_ID_SELNEZO	 = NULL" & _
                                                               ",  @NPP_SELNEZO	 = NULL" & _
                                                               ",  @D_LOAD        = NULL" & _
                                                               ",  @D_AUTHORISE	 = NULL" & _
                                                               ",  @KONTR_SROK    = " & IIf(cmbKONTR_SROK.Text.Trim.Length = 0, "NULL", ("'" & cmbKONTR_SROK.Text.Trim.ToUpper.Replace("'", "''") & "'")) & _
                                                               ", " & _
                                                               " @UID		     = " & BCCAS.Current.User.UID.ToString & _
                                                               "," & _
                                                               " @TYPE          = " & [TYPE] & _
                                                               " , " & _
                                                               " @TYPE_DR_PS    = " & TYPE_DR_PS & _
                                                               " , " & _
                                                               " @DOG_ID        = NULL, " & _
                                                               " @DOG_NPP       = NULL, " & _
                         " @FRAG_ADD_SPR  = " & IIf(_userOperation = Action.Insert And _spr_id = 0, "1", "NULL") & ", " & _
                                                               " @PRIZ_138      = '0'" & _
                                                               "," & _
                                                               " @PRIZ_POST     = NULL" & _
                                                               ", " & _
                                                               " @D_OZHID       = NULL" & _
                                                               ", " & _
                                                               " @KODS          = NULL" & _
                                                               ", " & _
                                                               " @PRIM_VBK      = NULL" & _
                                                               "," & _
                                                               " @D_IZM_FOR_KOR = NULL" & _
                                                               "," & _
                                                               " @PD_ID         = 0, " & _
                                                               " @RC            = 0"

                    ' gConString serves as the adapter's connection. Fill opens it itself when it
                    ' is closed, and the Finally block closes it afterwards.
                    Dim da As New SqlDataAdapter(TextSQL, gConString)
                    ' gCommandTimeout limits how long the procedure may run; if it runs longer,
                    ' the call throws into the Catch.
                    da.SelectCommand.CommandTimeout = gCommandTimeout
                    da.Fill(ds)
                    ' Only the first row of the first result set is read. An empty result or a
                    ' DBNull RC makes this line throw.
                    RC = Convert.ToInt32(ds.Tables(0).Rows(0)("RC"))
                    ' PD_ID is converted before RC is examined, so even a failing call must return
                    ' a non-null PD_ID, or the conversion throws into the Catch instead of showing
                    ' the RC message.
                    PD_ID = Convert.ToInt32(ds.Tables(0).Rows(0)("PD_ID"))

                    ' Each non-zero code shows its message and, where one field is to blame, moves
                    ' focus there. Exit Sub still runs Finally, so the connection is closed and
                    ' nothing after the Select executes. Codes not listed are reported with their
                    ' number.
                    Select Case RC

                        ' Zero is success. It falls out of the Select to the notify, message and
                        ' reset steps.
                        Case 0

                        ' Codes 10 and 20 are general failures: the insert itself failed, or the
                        ' new identifier could not be computed. No field gets focus.
                        Case 10
                            MsgError("Ошибка при добавлении.", Me.Text)
                            Exit Sub
                        Case 20
                            MsgError("Ошибка при вычислении идентификатора.", Me.Text)
                            Exit Sub
                        ' Contract-currency sum missing; focus goes to the contract sum box.
                        Case 30
                            MsgError("Отсутствует сумма в валюте цены контракта.", Me.Text)
                            tbSUMK.Focus()
                            Exit Sub
                        Case 40
                            MsgError("Код валюты документа отсутствует в справочнике.", Me.Text)
                            cmbVALP.Focus()
                            Exit Sub
                        ' Codes 41 and 47 both concern the contract currency: it is missing from
                        ' the currency list, or it is not among the contract's currencies.
                        Case 41
                            MsgError("Код валюты цены контракта отсутствует в справочнике.", Me.Text)
                            cmbVALK.Focus()
                            Exit Sub
                        Case 47
                            MsgError("Код валюты цены контракта не найден среди кодов валют в условиях контракта.", Me.Text)
                            cmbVALK.Focus()
                            Exit Sub
                        ' Codes 48 to 50 concern what the document refers to: neither a deal
                        ' passport nor a contract, or the referenced one was not found.
                        Case 48
                            MsgError("Документ не ссылается ни на Паспорт сделки ни на Контракт (Договор).", Me.Text)
                            Exit Sub
                        Case 49
                            MsgError("Паспорт сделки, на который ссылается документ не найден.", Me.Text)
                            Exit Sub
                        Case 50
                            MsgError("Контракт (Договор), на который ссылается документ не найден.", Me.Text)
                            Exit Sub
                        Case 60
                            MsgError("Код вида документа отсутствует в справочнике.", Me.Text)
                            cmbKODD.Focus()
                            Exit Sub
                        ' The document kind code is not among the codes valid on the certificate's
                        ' fill date, so focus returns to the kind combo.
                        Case 65
                            MsgError("Код вида подтверждающего документа не входит в перечень кодов" + vbNewLine + _
                                     "действующих на дату заполнения справки.", Me.Text)
                            cmbKODD.Focus()
                            Exit Sub
                        Case 70
                            ' The customs code taken from the declaration number is unknown, so
                            ' focus goes to the declaration number box.
                            MsgError("Код таможни отсутствует в справочнике.", Me.Text)
                            tbN_GTD.Focus()
                            Exit Sub
                        Case 80
                            MsgError("Ошибка добавления уполномоченного лица Клиента Банка.", Me.Text)
                            Exit Sub
                        Case 90
                            MsgError("Ошибка добавления уполномоченного лица Банка.", Me.Text)
                            Exit Sub
                        Case 100
                            MsgError("Ошибка при регистрации события.", Me.Text)
                            Exit Sub
                        Case 130
                            ' On insert, both the certificate number and the record number come
                            ' from the form, so the duplicate message names both.
                            MsgError("Дублирование порядковых номеров справки и записи в справке.", Me.Text)
                            tbNPP.Focus()
                            Exit Sub
                        Case 140
                            ' The customs declaration number already exists in the database, and
                            ' focus goes to that box.
                            MsgError("Дублирование номера ТД в справке." + vbNewLine + _
                                     "Подтверждающий документ с таким номером ТД уже есть в базе данных.", Me.Text)
                            tbN_GTD.Focus()
                            Exit Sub
                        Case Else
                            MsgError("Необработанный код возврата : " + RC.ToString, Me.Text)
                            Exit Sub
                    End Select

                    ' Tells the MDI parent about the new document, passing the client, _ps_id, the
                    ' certificate number from the box and the PD_ID returned by the procedure. All
                    ' other slots are Nothing.
                    MDI.AddDocument(MDI.MDIForm.SPD, Nothing, Nothing, _resident_id, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, _ps_id, Nothing, Nothing, Nothing, Nothing, CInt(tbNumberSpravki.Text.Trim), PD_ID, Nothing)

                    ' _spr_id still being 0 means this insert created the certificate itself, not
                    ' just a record in an existing one.
                    If _userOperation = Action.Insert And _spr_id = 0 Then
                        MsgBox("Справка добавлена.", MsgBoxStyle.Information, Me.Text)
                        ' The fields are cleared before the certificate number box is read into
                        ' _spr_id on the next line. What gets stored is whatever that box holds
                        ' after ClsFields.
                        ClsFields()
                        ' From here on, _spr_id is non-zero, so later inserts take the else branch
                        ' and send FRAG_ADD_SPR as NULL.
                        _spr_id = tbNumberSpravki.Text
                        ' Once the certificate exists, the authorised-persons tab is disabled, so
                        ' its fields can no longer be edited on this form for later records.
                        TabUpolnom.Enabled = False
                    Else
                        ' Adding a further record to an existing certificate only clears the
                        ' fields; _spr_id and the tab are left as they are.
                        MsgBox("Подтверждающий документ добавлен.", MsgBoxStyle.Information, Me.Text)
                        ClsFields()
                    End If

                    ' Focus returns to the record-number box, ready for the next entry.
                    tbNPP.Focus()

                Catch ex As Exception
                    ' The full exception text, including the stack trace, is shown in the error
                    ' message.
                    MsgError("Ошибка при добавлении." + vbNewLine + ex.ToString, Me.Text)
                    Exit Sub
                Finally
                    ' Runs on every exit from the Try, including each Exit Sub inside the Select
                    ' above.
                    gConString.Close()
                End Try

            End If

            ' This is a separate If, not an ElseIf, so the two branches are exclusive only because
            ' _userOperation holds one value. An operation that is neither Insert nor Edit passes
            ' the checks yet saves nothing.
            If _userOperation = Action.Edit Then

                ' Failures in this branch use Exit Try rather than Exit Sub. That jumps to Finally
                ' and skips the MDI notify and the success message. The update returns no PD_ID,
                ' and only RC is read back.
                Try
                    ' The certificate and document ids come from _spr_id and _pd_id held by the
                    ' form, not from the number box. UNI_ID, SPR_ID_SELNEZO and NPP_SELNEZO are sent
                    ' from their fields here, whereas the insert always sends NULL for them. The
                    ' two SELNEZO values use If rather than IIf, so CInt runs only on non-empty
                    ' text. Non-numeric text still throws and is caught below.
                    Dim TextSQL As String = "EXECUTE SPR_CONFIRM_UPDATE " _
                                            & "@BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                                                               ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                                               ", @PD_ID         = " & _pd_id.ToString & _
                                                               ", @PS_ID         = " & _ps_id.ToString & _
                                                               ", @SPR_ID        = " & _spr_id.ToString & _
                                                               ", @NPP           = " & CInt(tbNPP.Text.Trim).ToString & _
                                                               ", @KODD          = '" & cmbKODD.Text.Trim.Replace("'", "''") & "'" & _
                                                               ", @DIRECTION     = " & DIRECTION & _
                                                               " ,  @D_PRED        = " & FormatDateForSQL(tbD_PRED.Text.Trim) & _
                                                               ", @D_PRED_BANK   = " & IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_BANK.Text.Trim)).ToString & _
                                                               ", @D_ACCEPT      =  NULL" & _
                                                               ", @D_DOC         = " & FormatDateForSQL(tbD_DOC.Text.Trim) & _
                                                               ", @N_GTD         = " & IIf(tbN_GTD.Text.Trim.Length = 0, "NULL", "'" & tbN_GTD.Text.Trim.Replace("'", "''") & "'").ToString & _
                                                               ", @SUMP          = " & FormatSumForSQL(tbSUMP.Text.Trim) & _
                                                               ", @VALP          = '" & cmbVALP.Text.Trim.Replace("'", "''") & "'" & _
                                                               ", @VALK          = " & IIf(cmbVALK.Text.Trim.Length = 0, "NULL", "'" & cmbVALK.Text.Trim.Replace("'", "''") & "'").ToString & _
                                                               ",  @SUMK          = " & FormatSumForSQL(tbSUMK.Text.Trim) & _
                                                               ", @KOR           = " & IIf(chkKOR.Checked = False, "NULL", "'*'").ToString & _
                                                               ", @PR_NOT_CALC   = " & IIf(chkPR_NOT_CALC.Checked = False, "NULL", "'*'").ToString & _
                                                               ", @KKURS         = " & FormatSumForSQL(tbKKURS.Text.Trim) & _
                                                               ", @PRIM          = " & IIf(tbPrim.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPrim.Text.Trim) & "'").ToString & _
                                                               ", @FIO_UPOLNOMR1 = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbFIOUpolnomR1.Text)) & "'").ToString & _
                                                               ", @DOL_UPOLNOMR1 = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbDOLUpolnomR1.Text)) & "'").ToString & _
                                                               ", @FIO_UPOLNOMR2 = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbFIOUpolnomR2.Text)) & "'").ToString & _
                                                               ", @DOL_UPOLNOMR2 = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbDOLUpolnomR2.Text)) & "'").ToString & _
                                                               ", @FIO_UPOLNOMB  = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbFIOUpolnomB.Text)) & "'").ToString & _
                                                               ", @DOL_UPOLNOMB  = " & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbDOLUpolnomB.Text)) & "'").ToString & _
                                                               ", @UNI_ID        = " & IIf(tbUNI_ID.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbUNI_ID.Text.Trim) & "'").ToString & _
                                                               ", @SPR_ID_SELNEZO	= " & If(tbSPR_ID_SELNEZO.Text.Trim.Length = 0, "NULL", CInt(tbSPR_ID_SELNEZO.Text.Trim).ToString) & "," & _
                                                               " @NPP_SELNEZO		= " & If(tbNPP_SELNEZO.Text.Trim.Length = 0, "NULL", CInt(tbNPP_SELNEZO.Text.Trim).ToString) & "," & _
                                                               " @UID		     = " & BCCAS.Current.User.UID.ToString & _
                                                               "," & _
                                                               " @KONTR_SROK    = " & IIf(cmbKONTR_SROK.Text.Trim.Length = 0, "NULL", ("'" & cmbKONTR_SROK.Text.Trim.ToUpper.Replace("'", "''") & "'")) & _
                                                               ", " & _
                                                               " @TYPE          = " & [TYPE] & _
                                                               " , " & _
                                                               " @TYPE_DR_PS    = " & TYPE_DR_PS & _
                                                               " , " & _
                                                               " @DOG_ID        = NULL, " & _
                                                               " @DOG_NPP       = NULL, " & _
                                                               " @PRIZ_138      = '0'" & _
                                                               "," & _
                                                               " @PRIZ_POST     = NULL" & _
                                                               ", " & _
                                                               " @D_OZHID       = NULL" & _
                                                               ", " & _
                                                               " @KODS          = NULL" & _
                                                               ", " & _
                                                               " @PRIM_VBK      = NULL" & _
                                                               "," & _
                                                               " @D_IZM_FOR_KOR = NULL" & _
                                                               "," & _
                                                               " @RC            = 0"


                    ' Built the same way as the insert adapter, on the shared connection and with
                    ' the same timeout.
                    Dim da As New SqlDataAdapter(TextSQL, gConString)
                    ' Removes any rows already in the set, so row 0 of table 0 is this call's
                    ' result.
                    ds.Clear()
                    da.SelectCommand.CommandTimeout = gCommandTimeout
                    da.Fill(ds)
                    ' Only RC is read; a missing row or a DBNull value throws into the Catch.
                    RC = Convert.ToInt32(ds.Tables(0).Rows(0)("RC"))

                    ' Uses the same codes as the insert, plus 5 for a missing document. Code 130
                    ' here concerns only the record number, since the certificate number comes
                    ' from _spr_id.
                    Select Case RC

                        Case 0

                        ' The stored document matching the ids sent was not found, so nothing was
                        ' changed.
                        Case 5
                            MsgError("Документ не найден.", Me.Text)
                            Exit Try
                        ' Code 10 is the general update failure, with no field to focus.
                        Case 10
                            MsgError("Ошибка при редактировании подтверждающего документа.", Me.Text)
                            Exit Try
                        Case 30
                            MsgError("Отсутствует сумма в валюте цены контракта.", Me.Text)
                            tbSUMK.Focus()
                            Exit Try
                        Case 40
                            MsgError("Код валюты документа отсутствует в справочнике.", Me.Text)
                            cmbVALP.Focus()
                            Exit Try
                        Case 41
                            MsgError("Код валюты цены контракта отсутствует в справочнике.", Me.Text)
                            cmbVALK.Focus()
                            Exit Try
                        Case 47
                            MsgError("Код валюты цены контракта не найден среди кодов валют в условиях контракта.", Me.Text)
                            cmbVALK.Focus()
                            Exit Try
                        Case 48
                            MsgError("Документ не ссылается ни на Паспорт сделки ни на Контракт (Договор).", Me.Text)
                            Exit Try
                        Case 49
                            MsgError("Паспорт сделки, на который ссылается документ не найден.", Me.Text)
                            Exit Try
                        Case 50
                            MsgError("Контракт (Договор), на который ссылается документ не найден.", Me.Text)
                            Exit Try
                        Case 60
                            MsgError("Код вида документа отсутствует в справочнике.", Me.Text)
                            cmbKODD.Focus()
                            Exit Try
                        Case 65
                            MsgError("Код вида подтверждающего документа не входит в перечень кодов" + vbNewLine + _
                                     "действующих на дату заполнения справки.", Me.Text)
                            cmbKODD.Focus()
                            Exit Try
                        Case 70
                            MsgError("Код таможни отсутствует в справочнике.", Me.Text)
                            tbN_GTD.Focus()
                            Exit Try
                        ' Codes 80 and 90 are failures while updating the client's or the bank's
                        ' authorised person.
                        Case 80
                            MsgError("Ошибка при редактировании уполномоченного лица Клиента Банка.", Me.Text)
                            Exit Try
                        Case 90
                            MsgError("Ошибка при редактировании уполномоченного лица Банка.", Me.Text)
                            Exit Try
                        Case 100
                            MsgError("Ошибка при регистрации события.", Me.Text)
                            Exit Try
                        ' Only the record number can clash here, so focus goes to its box.
                        Case 130
                            MsgError("Дублирование порядкового номера записи в справке.", Me.Text)
                            tbNPP.Focus()
                            Exit Try
                        Case 140
                            MsgError("Дублирование номера ТД в справке." + vbNewLine + _
                                     "Подтверждающий документ с таким номером ТД уже есть в базе данных.", Me.Text)
                            tbN_GTD.Focus()
                            Exit Try
                        Case Else
                            MsgError("Необработанный код возврата : " + RC.ToString, Me.Text)
                            Exit Try
                    End Select

                    ' Tells the MDI parent that a document of this kind changed. It is reached
                    ' only when RC is 0.
                    MDI.EditDocument(MDI.MDIForm.SPD)

                    ' Unlike the insert, a successful edit keeps the fields on screen without
                    ' calling ClsFields.
                    MsgBox("Подтверждающий документ изменён.", MsgBoxStyle.Information, Me.Text)

                    tbNPP.Focus()

                Catch ex As Exception
                    ' CInt errors from the record-number or SELNEZO boxes also arrive here, as do
                    ' errors from the database call itself.
                    MsgError("Ошибка при изменении подтверждающего документа." + vbNewLine + ex.ToString, Me.Text)
                Finally
                    ' Closes the shared connection whether the update succeeded, stopped on an RC
                    ' code or threw.
                    gConString.Close()
                End Try

            End If

        End If
    End Sub


#End Region


End Class
