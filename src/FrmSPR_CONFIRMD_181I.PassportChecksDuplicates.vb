' Runs pre-save validations for a confirming-document record by calling SQL Server stored
' procedures and asking the user whether to continue when a check fails. ControlMsgForDifrMode
' selects a check by a type key and gets its verdict from one of the CHECK_* functions. Each
' CHECK_* function reads a single result row whose RC column sets its Boolean result and whose
' other columns feed the warning text. ControlDouble builds a duplicate search from whichever
' fields the per-mode settings enable, and CheckControlDouble returns its verdict. The file also
' rebuilds the document-kind list and handles two events of the PR_NOT_CALC checkbox.
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Imports BCCAS

Imports VK.Common
Imports VK.GLOBAL

Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

#Region " Объявление переменных ..."

#End Region



#Region " Предупреждающие сообщения ... "

    ''' <summary>
    ''' Runs one check chosen by TypeMsg and reports through the ByRef REC, which the caller must
    ''' set beforehand because every branch can leave it untouched. Both sides of each Case are
    ''' upper-cased, so the key is matched case-insensitively. A failed check with a non-empty
    ''' detail value shows an OK/Cancel prompt, and OK turns REC back to True. If the check fails
    ''' and its detail value is empty, no prompt appears and REC stays False.
    ''' </summary>
    Private Sub ControlMsgForDifrMode(ByVal Mode As String, ByVal TypeMsg As String, ByRef REC As Boolean)
        ' These locals only receive the ByRef outputs of the CHECK_* calls. In the contract-sum
        ' branch they hold sums rather than dates: the contract sum, then the plus total, then the
        ' minus total.
        Dim SrokZavIspUSLOBY As String = ""
        Dim SrokZakrUK As String = ""
        Dim DatePS As String = ""
        Dim DatePDPred As String = ""
        Select Case TypeMsg.ToUpper
            Case "CHECK_D_END_PS".ToUpper
                ' The date checks run only when a contract record is chosen. With cmbUK empty, REC
                ' keeps whatever value the caller passed.
                If Not (cmbUK.Text.Trim.Length = 0) Then
                    REC = CHECK_D_END_PS(SrokZavIspUSLOBY)
                    ' A non-empty detail value means the procedure returned a limit date to
                    ' compare with. CHECK_D_END_PS leaves D_END filled even when it reports code
                    ' 10, so that case shows both the error and this prompt.
                    If REC = False And SrokZavIspUSLOBY.Trim.Length > 0 Then
                        If MsgBox("Дата подтверждающего документа: " & tbD_DOC.Text & vbCrLf & _
                                  "превышает дату завершения исполнения" & vbCrLf & _
                                  "обязательств по контракту: " & Format(CDate(SrokZavIspUSLOBY.Trim), "dd.MM.yyyy") & "." & vbCrLf & vbCrLf & _
                                  "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                            REC = True
                        End If
                    End If
                End If
            Case "CHECK_D_CLOSE_PS".ToUpper
                If Not (cmbUK.Text.Trim.Length = 0) Then
                    REC = CHECK_D_CLOSE_PS(SrokZakrUK)
                    If REC = False And SrokZakrUK.Trim.Length > 0 Then
                        If MsgBox("Дата подтверждающего документа: " & tbD_DOC.Text & vbCrLf & _
                                  "превышает дату снятия с учёта УК: " & Format(CDate(SrokZakrUK.Trim), "dd.MM.yyyy") & "." & vbCrLf & vbCrLf & _
                                  "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                            REC = True
                        End If
                    End If
                End If
            ' The sum check runs only when a contract is chosen, PR_NOT_CALC is unchecked, and the
            ' 20th character of the contract text is one of 1, 2, 3, 4 or 9. Any other character
            ' at that position, for example "5", skips the check and leaves REC unchanged.
            Case "CHECK_SUMK_PS".ToUpper
                If Not cmbUK.Text.Trim.Length = 0 _
                    AndAlso Not chkPR_NOT_CALC.Checked _
                    AndAlso (Mid(cmbUK.Text.Trim, 20, 1) = "1" _
                            Or Mid(cmbUK.Text.Trim, 20, 1) = "2" _
                            Or Mid(cmbUK.Text.Trim, 20, 1) = "3" _
                            Or Mid(cmbUK.Text.Trim, 20, 1) = "4" _
                            Or Mid(cmbUK.Text.Trim, 20, 1) = "9") _
                Then
                    REC = CHECK_SUMK_PS(Mode, SrokZavIspUSLOBY, DatePS, DatePDPred)
                    ' CHECK_SUMK_PS clears the contract sum on code 10, so that case returns False
                    ' with no prompt. The code 10 error is the only message the user sees then.
                    If REC = False And SrokZavIspUSLOBY.Trim.Length > 0 Then
                        If MsgBox("Общая сумма подтверждающих документов, " & vbCrLf & _
                                    "с учетом данного подтверждающего документа, " & vbCrLf & _
                                    "превышает сумму контракта по УК." & vbCrLf & vbCrLf & _
                                    "Cумма контракта по УК: " & SrokZavIspUSLOBY & vbCrLf & _
                                    "Общая сумма предыдущих подтверждающиих документов, " & vbCrLf & _
                                    "с учетом детализации со знаком плюс : " & DatePS & vbCrLf & _
                                    "Общая сумма предыдущих подтверждающиих документов, " & vbCrLf & _
                                    "с учетом детализации со знаком минус: " & DatePDPred & vbCrLf & vbCrLf & vbCrLf & _
                                    "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                            REC = True
                        End If
                    End If
                End If
            Case "CHECK_D_PS".ToUpper
                If Not (cmbUK.Text.Trim.Length = 0) Then
                    REC = CHECK_D_PS(SrokZavIspUSLOBY)
                    If REC = False And SrokZavIspUSLOBY.Trim.Length > 0 Then
                        If MsgBox("Дата подтверждающего документа: " & tbD_DOC.Text & vbCrLf & _
                                  "меньше даты УК: " & Format(CDate(SrokZavIspUSLOBY.Trim), "dd.MM.yyyy") & "." & vbCrLf & vbCrLf & _
                                  "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                            REC = True
                        End If
                    End If
                End If
            ' Only shows a reminder when the correction flag is checked. This branch never writes
            ' REC.
            Case "PR_NOT_CALC".ToUpper
                If chkKOR.Checked = True Then
                    MsgBox("Внимание!" & vbCrLf & _
                         "Указан признак корректировки записи." & vbCrLf & vbCrLf & _
                         "Не забудьте в прежнем подтверждающем документе, который был скорректирован данным подтверждающим документом," & vbCrLf & _
                         "указать признак ""Не учитывать в расчёте сальдо и в расчёте раздела 3.1 формы 0409665 и не показывать в ВБК""" & vbCrLf, MsgBoxStyle.Information, "Предупреждающее сообщение")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Returns True unless the procedure reports code 10 or 100, or the call fails. Any other code
    ''' leaves the initial True, so the operation is not blocked. The three ByRef outputs stay as
    ''' passed in if the call fails before they are read.
    ''' </summary>
    Private Function CHECK_SUMK_PS(ByVal Mode As String, _
                                   ByRef SUMK_PS As String, _
                                   ByRef SUM_CONFIRM_PLUS As String, _
                                   ByRef SUM_CONFIRM_MINUS As String) As Boolean
        Dim DS As New DataSet
        CHECK_SUMK_PS = True
        Try
            Dim Rc As Integer
            Dim strPD_ID As String
            ' In ADD mode @PD_ID is sent as SQL NULL, and in any other mode the form's _pd_id is
            ' sent.
            If Mode = "ADD" Then
                strPD_ID = "NULL"
            Else
                strPD_ID = _pd_id.ToString
            End If
            ' Each checkbox becomes the SQL literal NULL when unchecked or '*' when checked. The
            ' output-style arguments are passed as NULL, and the procedure is expected to return
            ' their values as columns of one result row.
            Dim cmdCHECK_SUMK_PS As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter( _
                      "EXECUTE SPR_CONFIRM_CHECK_SUMK " & _
                      " @BANK_ID	            = " & BCCAS.Current.Bank.ID.ToString & _
                      ",  @RESIDENT_ID           = " & _resident_id.ToString & _
                      ",  @PS_ID                 = " & _ps_id.ToString & _
                      ", @VALK_SPR_CONFIRM      = @VALK_VAL" & _
                      ",  @SUMK_SPR_CONFIRM      = " & FormatSumForSQL(tbSUMK.Text.Trim) & _
                      ", @KODD_SPR_CONFIRM      = @KODD_VAL" & _
                      ",  @DIRECTION_SPR_CONFIRM = NULL" & _
                      ",  @TYPE_SPR_CONFIRM      = NULL" & _
                      ",  @PD_ID                 = " & strPD_ID & _
                      ",  @PR_NOT_CALC           = " & IIf(chkPR_NOT_CALC.Checked = False, "NULL", "'*'").ToString & _
                      ", @PR_NOT_SALDO          = " & IIf(chkPR_NOT_SALDO.Checked = False, "NULL", "'*'").ToString & _
                      ", @PR_PROC_PLAT          = " & IIf(chkPR_PROC_PLAT.Checked = False, "NULL", "'*'").ToString & _
                      ", @SUMK_PS               = NULL" & _
                      ",  @SUM_CONFIRM_PLUS      = NULL" & _
                      ",  @SUM_CONFIRM_MINUS     = NULL" & _
                      ",  @RC                    = 0" _
                    , gConString)
            ' Only currency and document-kind come from free text in a combo box, so they are
            ' bound as parameters. The other values are built into the command text.
            cmdCHECK_SUMK_PS.SelectCommand.Parameters.AddWithValue("@VALK_VAL", cmbVALK.Text.Trim)
            cmdCHECK_SUMK_PS.SelectCommand.Parameters.AddWithValue("@KODD_VAL", cmbKODD.Text.Trim)
            cmdCHECK_SUMK_PS.SelectCommand.CommandTimeout = CInt(gCommandTimeout)

            ' Fill opens and closes the connection itself. If the procedure returns no table or no
            ' row, the indexing below throws, which the Catch turns into a False result.
            cmdCHECK_SUMK_PS.Fill(DS)

            ' A DBNull column becomes an empty string. The caller uses an empty string to skip its
            ' prompt.
            If IsDBNull(DS.Tables(0).Rows(0).Item("SUMK_PS")) = True Then
                SUMK_PS = ""
            Else
                SUMK_PS = DS.Tables(0).Rows(0).Item("SUMK_PS").ToString
            End If
            If IsDBNull(DS.Tables(0).Rows(0).Item("SUM_CONFIRM_PLUS")) = True Then
                SUM_CONFIRM_PLUS = ""
            Else
                SUM_CONFIRM_PLUS = DS.Tables(0).Rows(0).Item("SUM_CONFIRM_PLUS").ToString
            End If
            If IsDBNull(DS.Tables(0).Rows(0).Item("SUM_CONFIRM_MINUS")) = True Then
                SUM_CONFIRM_MINUS = ""
            Else
                SUM_CONFIRM_MINUS = DS.Tables(0).Rows(0).Item("SUM_CONFIRM_MINUS").ToString
            End If

            Rc = CInt(DS.Tables(0).Rows(0).Item("RC"))
            Select Case Rc
                Case 0   ' - успешное завершение
                    CHECK_SUMK_PS = True
                ' Clearing SUMK_PS here makes the caller skip its continue prompt, so code 10
                ' blocks the operation after this error message.
                Case 10
                    CHECK_SUMK_PS = False
                    SUMK_PS = ""
                    MsgError("УК или предыдущее условие контракта" & vbCrLf & "c указанным кодом валюты не найдены в базе данных.", Me.Text)
                ' Code 100 returns False but keeps the sums already read. If SUMK_PS is non-empty,
                ' the caller still offers its prompt.
                Case 100   ' - не был задан параметр @BANK_ID или @RESIDENT_ID
                    CHECK_SUMK_PS = False
                    Exit Function
            End Select
        Catch ex As Exception
            CHECK_SUMK_PS = False
            MsgError("Ошибка при выполнении процедуры SPR_CONFIRM_CHECK_SUMK." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Asks CHECK_D_END whether the document date in tbD_DOC falls within the end date for the
    ''' current contract, and returns that end date through D_END. The function starts as True, so
    ''' an RC other than 0, 10 or 100 does not block the operation, while an exception returns
    ''' False. The date is formatted into the command text by FormatDateForSQL.
    ''' </summary>
    Private Function CHECK_D_END_PS(ByRef D_END As String) As Boolean
        Dim DS As New DataSet
        CHECK_D_END_PS = True
        Try
            Dim Rc As Integer
            Dim cmdCHECK_D_END As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter( _
                      "EXECUTE CHECK_D_END " & _
                      " @BANK_ID	   = " & BCCAS.Current.Bank.ID.ToString & _
                      ",  @RESIDENT_ID  = " & _resident_id.ToString & _
                      ",  @PS_ID        = " & _ps_id.ToString & _
                      ", @D_OPER       = " & FormatDateForSQL(tbD_DOC.Text.Trim) & _
                      ",  @D_END        = NULL" & _
                      " ,  @RC           = 0" _
                    , gConString)
            cmdCHECK_D_END.SelectCommand.CommandTimeout = CInt(gCommandTimeout)

            cmdCHECK_D_END.Fill(DS)

            ' D_END is filled before RC is examined, so the caller gets the date even when RC is
            ' 10 or 100.
            If IsDBNull(DS.Tables(0).Rows(0).Item("D_END")) = True Then
                D_END = ""
            Else
                D_END = DS.Tables(0).Rows(0).Item("D_END").ToString
            End If

            Rc = CInt(DS.Tables(0).Rows(0).Item("RC"))
            Select Case Rc
                Case 0   ' - успешное завершение
                    CHECK_D_END_PS = True
                Case 10
                    CHECK_D_END_PS = False
                    MsgError("УК не найден в базе данных.", Me.Text)
                Case 100   ' - не был задан параметр 
                    CHECK_D_END_PS = False
            End Select
        Catch ex As Exception
            CHECK_D_END_PS = False
            MsgError("Ошибка при выполнении процедуры CHECK_D_END." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Works the same way as CHECK_D_END_PS, but calls CHECK_D_CLOSE and returns the contract's
    ''' close date in D_CLOSE for the caller's later-than-close-date warning. RC 0 or an unknown
    ''' code gives True, while 10, 100 and any exception give False. Only code 10 and the exception
    ''' show an error message.
    ''' </summary>
    Private Function CHECK_D_CLOSE_PS(ByRef D_CLOSE As String) As Boolean
        Dim DS As New DataSet
        CHECK_D_CLOSE_PS = True
        Try
            Dim Rc As Integer
            Dim cmdCHECK_D_CLOSE As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter( _
                      "EXECUTE CHECK_D_CLOSE " & _
                      " @BANK_ID	    = " & BCCAS.Current.Bank.ID.ToString & _
                      ",  @RESIDENT_ID  = " & _resident_id.ToString & _
                      ",  @PS_ID        = " & _ps_id.ToString & _
                      ", @D_OPER       = " & FormatDateForSQL(tbD_DOC.Text.Trim) & _
                      ",  @D_CLOSE      = NULL" & _
                      " ,  @RC           = 0" _
                    , gConString)
            cmdCHECK_D_CLOSE.SelectCommand.CommandTimeout = CInt(gCommandTimeout)

            cmdCHECK_D_CLOSE.Fill(DS)

            ' The close date is read before RC is examined, so on 10 or 100 the caller still gets
            ' a value it can show.
            If IsDBNull(DS.Tables(0).Rows(0).Item("D_CLOSE")) = True Then
                D_CLOSE = ""
            Else
                D_CLOSE = DS.Tables(0).Rows(0).Item("D_CLOSE").ToString
            End If

            Rc = CInt(DS.Tables(0).Rows(0).Item("RC"))
            Select Case Rc
                Case 0   ' - успешное завершение
                    CHECK_D_CLOSE_PS = True
                Case 10
                    CHECK_D_CLOSE_PS = False
                    MsgError("УК не найден в базе данных.", Me.Text)
                Case 100   ' - не был задан параметр 
                    CHECK_D_CLOSE_PS = False
            End Select
        Catch ex As Exception
            CHECK_D_CLOSE_PS = False
            MsgError("Ошибка при выполнении процедуры CHECK_D_CLOSE." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Works like the other date checks, but calls CHECK_D_PS, whose D_PS column is the contract
    ''' date that the document date must not precede. On code 10 the date stays filled, so the
    ''' caller can show both the error and its prompt.
    ''' </summary>
    Private Function CHECK_D_PS(ByRef D_PS As String) As Boolean
        Dim DS As New DataSet
        CHECK_D_PS = True
        Try
            Dim Rc As Integer
            Dim cmdCHECK_D_PS As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter( _
                      "EXECUTE CHECK_D_PS " & _
                      " @BANK_ID	    = " & BCCAS.Current.Bank.ID.ToString & _
                      ",  @RESIDENT_ID  = " & _resident_id.ToString & _
                      ",  @PS_ID        = " & _ps_id.ToString & _
                      ", @D_OPER       = " & FormatDateForSQL(tbD_DOC.Text.Trim) & _
                      ",  @D_PS         = NULL" & _
                      " ,  @RC           = 0" _
                    , gConString)
            cmdCHECK_D_PS.SelectCommand.CommandTimeout = CInt(gCommandTimeout)

            cmdCHECK_D_PS.Fill(DS)

            If IsDBNull(DS.Tables(0).Rows(0).Item("D_PS")) = True Then
                D_PS = ""
            Else
                D_PS = DS.Tables(0).Rows(0).Item("D_PS").ToString
            End If

            Rc = CInt(DS.Tables(0).Rows(0).Item("RC"))
            Select Case Rc
                Case 0   ' - успешное завершение
                    CHECK_D_PS = True
                Case 10
                    CHECK_D_PS = False
                    MsgError("УК не найден в базе данных.", Me.Text)
                Case 100   ' - не был задан параметр 
                    CHECK_D_PS = False
            End Select
        Catch ex As Exception
            CHECK_D_PS = False
            MsgError("Ошибка при выполнении процедуры CHECK_D_PS." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

#End Region

#Region " Проверка на дублирование информации ..."

    ''' <summary>
    ''' Returns the ControlDouble verdict. A search that never runs, a search with no duplicates, or
    ''' a failed call all give True, and only a Cancel on the duplicate prompt gives False.
    ''' </summary>
    Private Function CheckControlDouble(ByVal Mode As String) As Boolean
        CheckControlDouble = True
        Dim REC As Boolean = True
        ControlDouble(Mode, REC)
        CheckControlDouble = REC
    End Function

    ''' <summary>
    ''' Every comparison field is switched on per mode by a setting flag tested through
    ''' CheckParamForIncludeFunDoble. An enabled field with text is sent, and also added as a line
    ''' to Mess for the warning, while an enabled empty field is sent as NULL. A disabled field is
    ''' always NULL. The procedure runs only if at least one field was enabled.
    ''' </summary>
    Private Sub ControlDouble(ByVal Mode As String, ByRef REC As Boolean)
        Dim PS_ID_ORIGINAL As String = ""
        Dim SPR_ID_ORIGINAL As String = ""
        Dim NPP_ORIGINAL As String = ""
        Dim PS_ID As String
        Dim D_DOC As String = ""
        Dim KODD As String = ""
        Dim DIRECTION As String = ""
        Dim N_GTD As String = "NULL"
        Dim VALP As String = ""
        Dim SUMP As String = ""
        Dim VALK As String = ""
        Dim SUMK As String = ""
        Dim DS As New DataSet
        Dim Rc As Int32
        Dim Mess As String = ""
        Dim IsControlDouble As Boolean = False
        REC = True
        ' Outside ADD mode the record being edited is identified by its contract, record and
        ' sequence number, while in ADD mode all three are NULL. The sequence number is a bound
        ' parameter, so its placeholder name goes into the text.
        If Mode = "ADD" Then
            PS_ID_ORIGINAL = "NULL"
            SPR_ID_ORIGINAL = "NULL"
            NPP_ORIGINAL = "NULL"
        Else
            PS_ID_ORIGINAL = (_ps_id.ToString)
            SPR_ID_ORIGINAL = (_spr_id.ToString)
            NPP_ORIGINAL = "@NPP_ORIGINAL_VAL"
        End If

        ' Marking IsControlDouble here does not depend on the field having text. An enabled but
        ' empty field still makes the procedure run, with NULL for that field.
        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoublePS) = True Then
            If Not cmbUK.Text.Trim.Length = 0 Then
                PS_ID = _ps_id.ToString
                Mess = Mess & "УК: " & cmbUK.Text.Trim & vbCrLf
            Else
                PS_ID = "NULL"
            End If
            IsControlDouble = True
        Else
            PS_ID = "NULL"
        End If
        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleD_DOC) = True Then
            If Not tbD_DOC.Text.Trim.Length = 0 Then
                D_DOC = FormatDateForSQL(tbD_DOC.Text.Trim)
                Mess = Mess & "Дата подтверждающего документа: " & tbD_DOC.Text.Trim & vbCrLf
            Else
                D_DOC = "NULL"
            End If
            IsControlDouble = True
        Else
            D_DOC = "NULL"
        End If
        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleKODD) = True Then
            If Not cmbKODD.Text.Trim.Length = 0 Then
                KODD = "@KODD_VAL"
                Mess = Mess & "Код вида документа: " & cmbKODD.Text.Trim & vbCrLf
            Else
                KODD = "NULL"
            End If
            IsControlDouble = True
        Else
            KODD = "NULL"
        End If
        ' Direction is never part of the duplicate search. It is always sent as NULL.
        DIRECTION = "NULL"
        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleVALP) = True Then
            If Not cmbVALP.Text.Trim.Length = 0 Then
                VALP = "@VALP_VAL"
                Mess = Mess & "Валюта документа: " & cmbVALP.Text.Trim & vbCrLf
            Else
                VALP = "NULL"
            End If
            IsControlDouble = True
        Else
            VALP = "NULL"
        End If
        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleSUMP) = True Then
            If Not tbSUMP.Text.Trim.Length = 0 Then
                SUMP = FormatSumForSQL(tbSUMP.Text.Trim)
                Mess = Mess & "Сумма документа: " & tbSUMP.Text.Trim & vbCrLf
            Else
                SUMP = "NULL"
            End If
            IsControlDouble = True
        Else
            SUMP = "NULL"
        End If
        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleVALK) = True Then
            If Not cmbVALK.Text.Trim.Length = 0 Then
                VALK = "@VALK_VAL"
                Mess = Mess & "Валюта цены контракта: " & cmbVALK.Text.Trim & vbCrLf
            Else
                VALK = "NULL"
            End If
            IsControlDouble = True
        Else
            VALK = "NULL"
        End If
        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleSUMK) = True Then
            If Not tbSUMK.Text.Trim.Length = 0 Then
                SUMK = FormatSumForSQL(tbSUMK.Text.Trim)
                Mess = Mess & "Сумма в валюте цены контракта: " & tbSUMK.Text.Trim & vbCrLf
            Else
                SUMK = "NULL"
            End If
            IsControlDouble = True
        Else
            SUMK = "NULL"
        End If
        ' The document number is handled differently from the other fields. With text, it is bound
        ' as a parameter. When it is empty but earlier fields added lines to Mess, it is sent as
        ' an empty string literal rather than NULL, and the search is enabled. When it is empty
        ' and Mess is empty, N_GTD keeps its initial NULL and the flag is left as it is. For
        ' example, if only this field is enabled and it is empty, nothing is searched and REC
        ' stays True.
        If CheckParamForIncludeFunDoble(Mode, blnTunerSPR_CONFIRMDDoubleN_GTD) = True Then
            If Not tbN_GTD.Text.Trim.Length = 0 Then
                IsControlDouble = True
                N_GTD = "@N_GTD_VAL"
                Mess = Mess & "Номер подтверждающего документа: " & tbN_GTD.Text.Trim & vbCrLf
            ElseIf Mess.Trim.Length > 0 Then
                IsControlDouble = True
                N_GTD = "''"
            End If
        Else
            N_GTD = "NULL"
        End If
        If IsControlDouble = True Then
            Try
                Dim cmdCHECK_Double As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter( _
                      "EXECUTE SPR_CONFIRM_CHECK_DOUBLE " & _
                      " @BANK_ID	       = " & BCCAS.Current.Bank.ID.ToString & _
                      ",  @RESIDENT_ID     = " & _resident_id.ToString & _
                      ",  @PS_ID_ORIGINAL  = " & PS_ID_ORIGINAL & _
                      ",  @SPR_ID_ORIGINAL = " & SPR_ID_ORIGINAL & _
                      ",  @NPP_ORIGINAL    = " & NPP_ORIGINAL & _
                      ",  @PS_ID           = " & [PS_ID] & _
                      ",  @D_DOC           = " & D_DOC & _
                      ",  @KODD            = " & KODD & _
                      ",  @DIRECTION       = " & DIRECTION & _
                      ",  @N_GTD           = " & N_GTD & _
                      ",  @VALP            = " & VALP & _
                      ",  @SUMP            = " & SUMP & _
                      ", @VALK            = " & VALK & _
                      ",  @SUMK            = " & SUMK & _
                      ", @RC              = 0" _
                    , gConString)
                ' All five parameters are added every time. The command text refers only to those
                ' whose placeholders were chosen above.
                cmdCHECK_Double.SelectCommand.Parameters.AddWithValue("@NPP_ORIGINAL_VAL", tbNPP.Text.Trim)
                cmdCHECK_Double.SelectCommand.Parameters.AddWithValue("@KODD_VAL", cmbKODD.Text.Trim)
                cmdCHECK_Double.SelectCommand.Parameters.AddWithValue("@VALP_VAL", cmbVALP.Text.Trim)
                cmdCHECK_Double.SelectCommand.Parameters.AddWithValue("@VALK_VAL", cmbVALK.Text.Trim)
                cmdCHECK_Double.SelectCommand.Parameters.AddWithValue("@N_GTD_VAL", tbN_GTD.Text.Trim)
                cmdCHECK_Double.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
                cmdCHECK_Double.Fill(DS)
                Rc = CInt(DS.Tables(0).Rows(0).Item("RC"))
                ' Only RC 100, which the procedure returns when two or more rows match, asks the
                ' user. Any other non-zero code leaves REC True.
                If Not (Rc = 0) Then   '- есть варианты
                    If Rc = 100 Then ' выдаем предупреждающее сообщение. Две и более строки.
                        If MsgBox("Выявлено дублирование информации по реквизитам: " & vbCrLf & Mess & vbCrLf & "Продолжить выполнение операции?" & vbCrLf, MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                            REC = True
                        Else
                            REC = False
                        End If
                    End If
                Else
                    REC = True
                End If
            Catch ex As Exception
                ' On an error the message is shown but REC keeps its initial True, so a failed
                ' duplicate search does not block saving.
                MsgError("Ошибка при выполнении процедуры SPR_CONFIRM_CHECK_DOUBLE." & vbCrLf & ex.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Reloads the document-kind list for the selected contract and the relevant date, then tries
    ''' to keep the user's current choice. The text is saved before Items.Clear, because clearing
    ''' the list also clears the selection.
    ''' </summary>
    Private Sub FillCmbKODD()

        Dim catCmbKODD As String

        Dim KPD As String = ""

        catCmbKODD = Me.cmbKODD.Text

        ' The 20th character of the contract text is the same position that ControlMsgForDifrMode
        ' tests with Mid. A non-empty cmbUK text shorter than 20 characters makes Substring throw.
        If cmbUK.Text.Length > 0 Then KPD = cmbUK.Text.Substring(19, 1)

        cmbKODD.Items.Clear()
        Dim PS As String = ""
        ' The earlier date field tbD_PRED is used when it is filled, and tbD_DOC otherwise.
        PS = VK.DefProvDate(2, CStr(IIf(tbD_PRED.Text.Trim.Length > 0, tbD_PRED.Text.Trim, tbD_DOC.Text.Trim)))
        If VK.Read_CONFIRM_DOC_NAMES(cmbKODD, DS_CONFIRM_DOC, PS, KPD) = 0 Then
            cmbKODD.SelectedIndex = -1
        End If
        ' FindStringExact returns -1 when the saved text is not in the new list, so a choice that
        ' no longer applies ends up cleared.
        cmbKODD.SelectedIndex = cmbKODD.FindStringExact(catCmbKODD)

    End Sub

    ''' <summary>
    ''' Unless EnabledChangedByForm reports that the form itself is changing enabled states,
    ''' disabling the checkbox also unchecks it. A disabled flag therefore never stays set and never
    ''' reaches CHECK_SUMK_PS as '*'.
    ''' </summary>
    Private Sub chkPR_NOT_CALC_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_NOT_CALC.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If chkPR_NOT_CALC.Enabled = False Then
            chkPR_NOT_CALC.Checked = False
        End If
    End Sub

    Private Sub chkPR_NOT_CALC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_NOT_CALC.KeyDown
        ' Enter moves focus forward to the next tab-stop control, searching nested controls and
        ' wrapping around, in the same way as Tab.
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

End Class
