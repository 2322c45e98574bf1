' Runs the server-side checks this payment form makes before a record is kept. Each routine builds
' an EXECUTE statement for one stored procedure by pasting form values into the SQL text as
' literals, fills a DataSet over the shared gConString, and reads the RC column from the first row
' of the first table. In most routines RC 0 passes, RC 10 shows a message and fails, and RC 100
' fails with no message of its own; some routines also hand back a date or sums through ByRef
' arguments. The passport id always comes from the DS_PS row at cmbPS.SelectedIndex, so the
' combo's positions must match DS_PS row order. Every routine closes gConString in Finally.
Imports System.Data.SqlClient
Imports BCCAS
Imports System

Partial Public Class FrmOplataD
    Inherits System.Windows.Forms.Form

    'контроль на дублирование записей 
    Private Sub ControlDouble(ByVal Mode As String, ByRef REC As Boolean)
        Dim strPS_ID_double As String
        Dim strDIRECTION_double As String = ""
        Dim strKODOP_double As String = ""
        Dim strVALP_double As String = ""
        Dim strSUMP_double As String = ""
        Dim strVALK_double As String = ""
        Dim strSUMK_double As String = ""

        Dim strVID_USLUG_double As String = ""
        Dim strD_REFER_double As String = ""
        Dim tDataset As New Data.DataSet
        Dim RC As Integer
        Dim strOPL_ID As String
        Dim strMesError As String = ""
        ' Becomes True as soon as any field is part of the duplicate key. If no field is,
        ' OPLATA_CHECK_DOUBLE is never called and REC stays True.
        Dim REC_Double As Boolean = False

        ' REC starts True, so the record passes unless the procedure reports a duplicate and the
        ' user cancels.
        REC = True

        ' Each field block follows the same rule. VK.CheckParamForIncludeFunDoble, given Mode and
        ' a per-field setting, decides whether the field takes part. An excluded field is sent as
        ' NULL. An included field with a value is sent as a literal and adds a line to the message
        ' listing the matched details.
        If VK.CheckParamForIncludeFunDoble(Mode, blnTunerOplataDDoublePS) = True Then
            If cmbPS.Text.Trim.Length > 0 Then
                ' This lookup sits before the Try, so a SelectedIndex of -1 with non-empty combo
                ' text throws to the caller instead of reaching the catch below.
                strPS_ID_double = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex).Item("PS_ID").ToString()
                strMesError = strMesError & "Паспорт сделки: " & cmbPS.Text.Trim & vbNewLine
            Else
                ' An included but empty passport is sent as the empty string literal, not NULL, so
                ' the procedure can tell it apart from an excluded passport.
                strPS_ID_double = "''"
            End If
            REC_Double = True
        Else
            strPS_ID_double = "NULL"
        End If

        If VK.CheckParamForIncludeFunDoble(Mode, blnTunerOplataDDoubleDIRECTION) = True Then
            If cmbDIRECTION.Text.Trim.Length > 0 Then
                ' Only the first character of the direction text is sent, with any single quote
                ' doubled. For example, text "1 - payment" sends '1'.
                strDIRECTION_double = "'" & cmbDIRECTION.Text.Trim.Substring(0, 1).Replace("'", "''") & "'"
                strMesError = strMesError & "Направление платежа: " & cmbDIRECTION.Text.Trim & vbNewLine
            Else
                strDIRECTION_double = "NULL"
            End If
            REC_Double = True
        Else
            strDIRECTION_double = "NULL"
        End If

        If VK.CheckParamForIncludeFunDoble(Mode, blnTunerOplataDDoubleKODOP) = True Then
            If cmbKODOP.Text.Trim.Length > 0 Then
                strKODOP_double = "'" & cmbKODOP.Text.Trim.Replace("'", "''") & "'"
                strMesError = strMesError & "Код вида валютной операции: " & cmbKODOP.Text.Trim & vbNewLine
            Else
                strKODOP_double = "NULL"
            End If
            REC_Double = True
        Else
            strKODOP_double = "NULL"
        End If

        If VK.CheckParamForIncludeFunDoble(Mode, blnTunerOplataDDoubleVALP) = True Then
            If cmbVALP.Text.Trim.Length > 0 Then
                strVALP_double = "'" & cmbVALP.Text.Trim.Replace("'", "''") & "'"
                strMesError = strMesError & "Валюта платежа: " & cmbVALP.Text.Trim & vbNewLine
            Else
                strVALP_double = "NULL"
            End If
            REC_Double = True
        Else
            strVALP_double = "NULL"
        End If

        If VK.CheckParamForIncludeFunDoble(Mode, blnTunerOplataDDoubleSUMP) = True Then
            If tbSUMP.Text.Trim.Length > 0 Then
                ' FormatSumForSQL builds the SQL literal from the raw text. FormatInputSum then
                ' rewrites the box itself, so the message line shows the reformatted sum. The
                ' contract sum below is not rewritten this way.
                strSUMP_double = FormatSumForSQL(tbSUMP.Text.Trim)
                FormatInputSum(tbSUMP, 16)
                strMesError = strMesError & "Сумма платежа: " & tbSUMP.Text.Trim & vbNewLine
            Else
                strSUMP_double = "NULL"
            End If
            REC_Double = True
        Else
            strSUMP_double = "NULL"
        End If

        If VK.CheckParamForIncludeFunDoble(Mode, blnTunerOplataDDoubleVALK) = True Then
            If cmbVALK.Text.Trim.Length > 0 Then
                strVALK_double = "'" & cmbVALK.Text.Trim.Replace("'", "''") & "'"
                strMesError = strMesError & "Валюта цены контракта: " & cmbVALK.Text.Trim & vbNewLine
            Else
                strVALK_double = "NULL"
            End If
            REC_Double = True
        Else
            strVALK_double = "NULL"
        End If

        If VK.CheckParamForIncludeFunDoble(Mode, blnTunerOplataDDoubleSUMK) = True Then
            If tbSUMK.Text.Trim.Length > 0 Then
                strSUMK_double = FormatSumForSQL(tbSUMK.Text.Trim)
                strMesError = strMesError & "Сумма в валюте цены контракта: " & tbSUMK.Text.Trim & vbNewLine
            Else
                strSUMK_double = "NULL"
            End If
            REC_Double = True
        Else
            strSUMK_double = "NULL"
        End If

        ' The date literal comes from FormatDateForSQL, so tbD_REFER must hold text that helper
        ' can format.
        If VK.CheckParamForIncludeFunDoble(Mode, blnTunerOplataDDoubleD_REFER) = True Then
            If tbD_REFER.Text.Trim.Length > 0 Then
                strD_REFER_double = FormatDateForSQL(tbD_REFER.Text.Trim)
                strMesError = strMesError & "Дата операции: " & tbD_REFER.Text.Trim & vbNewLine
            Else
                strD_REFER_double = "NULL"
            End If
            REC_Double = True
        Else
            strD_REFER_double = "NULL"
        End If


        If VK.CheckParamForIncludeFunDoble(Mode, blnTunerOplataDDoubleVID_USLUG) = True Then
            If cmbVID_USLUG.Text.Trim.Length > 0 Then
                strVID_USLUG_double = "'" & cmbVID_USLUG.Text.Trim.Replace("'", "''") & "'"
                strMesError = strMesError & "Код услуг: " & cmbVID_USLUG.Text.Trim & vbNewLine
            Else
                ' Like the passport, an included but empty service code goes as the empty string
                ' literal rather than NULL.
                strVID_USLUG_double = "''"
            End If
            REC_Double = True
        Else
            strVID_USLUG_double = "NULL"
        End If

        ' A new record has no id yet, so "ADD" sends NULL. Any other mode sends the id of the
        ' record being edited.
        If Mode = "ADD" Then
            strOPL_ID = "NULL"
        Else
            strOPL_ID = _opl_id.ToString
        End If

        If REC_Double = True Then

            Try
                ' String values are quoted with embedded single quotes doubled. For example, O'K
                ' becomes 'O''K'. @RC is passed as 0 and read back from the result set, not from
                ' an output parameter.
                Dim sqlDA As New SqlDataAdapter("EXECUTE OPLATA_CHECK_DOUBLE  @BANK_ID" & vbTab & "    = " & BCCAS.Current.Bank.ID.ToString & ",  @RESIDENT_ID  = " & _resident_id.ToString & ",  @OPL_ID       = " & strOPL_ID & ",  @PS_ID        = " & strPS_ID_double & _
                                  ",  @VALP         = " & strVALP_double & ",  @SUMP         = " & strSUMP_double & ", @VALK         = " & strVALK_double & ",  @SUMK         = " & strSUMK_double & _
                                  ", @DIRECTION    = " & strDIRECTION_double & ",  @D_REFER      = " & strD_REFER_double & _
                                  ",  @KODOP        = " & strKODOP_double & ",  @VID_USLUG    = " & strVID_USLUG_double & ",  @RC           = 0", gConString)
                sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
                sqlDA.Fill(tDataset)

                ' Only RC 0 and 100 are handled. Any other code leaves REC True, as a pass.
                RC = tDataset.Tables(0).Rows(0).Item("RC")
                Select Case RC
                    Case 0
                        REC = True
                    ' A duplicate does not block on its own: the user sees every included field
                    ' and chooses whether to go on.
                    Case 100
                        'Выявлено дублирование записи по реквизитам
                        If MsgBox("Выявлено дублирование информации по реквизитам: " & vbNewLine & strMesError & vbNewLine & vbNewLine & "Продолжить выполнение операции?" & vbNewLine, MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                            REC = True
                        Else
                            ' Cancel is the only path that sets REC False.
                            REC = False
                        End If
                End Select
            Catch ex As Exception
                ' A failed call shows the error but leaves REC True, so the save is not blocked by
                ' it.
                MsgError("Ошибка при выполнении процедуры OPLATA_CHECK_DOUBLE." & vbNewLine & ex.ToString, Me.Text)
            Finally
                ' Closed whether the call succeeded or threw.
                gConString.Close()
            End Try
        End If
    End Sub

    'контроль контракта: D_END
    Private Function CHECK_D_END_PS(ByRef D_END As String) As Boolean
        Dim tDataset As New Data.DataSet
        Dim RC As Integer
        Dim strPS_ID As String
        Dim strDOG_ID As String
        Dim strDOG_NPP As String

        ' Starts True. RC 0 keeps True, RC 10 fails with a message, RC 100 fails silently, any
        ' other RC keeps True, and an exception fails.
        CHECK_D_END_PS = True
        Try

            ' With a passport chosen, only the passport id is sent and the contract ids go as
            ' NULL. Without one, the contract ids are sent instead.
            If cmbPS.Text.Trim.Length > 0 Then
                strPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex).Item("PS_ID").ToString()
                strDOG_ID = "NULL"
                strDOG_NPP = "NULL"
            Else
                strPS_ID = "NULL"
                ' Zero or negative ids become NULL. For example, _dog_id 0 sends NULL, while
                ' _dog_id 57 sends 57.
                strDOG_ID = CStr(IIf(_dog_id > 0, _dog_id.ToString, "NULL"))
                strDOG_NPP = CStr(IIf(_dog_npp > 0, _dog_npp.ToString, "NULL"))
            End If

            ' The operation date from tbD_REFER is passed as @D_OPER. D_END is asked for as a
            ' result column.
            Dim sqlDA As New SqlDataAdapter("EXECUTE OPLATA_CHECK_D_END  @BANK_ID" & vbTab & "   = " & BCCAS.Current.Bank.ID.ToString & ",  @RESIDENT_ID  = " & _resident_id.ToString & ",  @PS_ID        = " & strPS_ID & _
                              ",  @DOG_ID       = " & strDOG_ID & ",  @DOG_NPP      = " & strDOG_NPP & ",  @D_OPER       = " & FormatDateForSQL(tbD_REFER.Text.Trim) & _
                              ",  @D_END        = NULL ,  @RC           = 0", gConString)
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(tDataset)

            ' D_END is handed back as the raw ToString of the database value, or empty on NULL.
            ' Unlike Check_DATE_and_D_END, no date format is applied here.
            If IsDBNull(tDataset.Tables(0).Rows(0).Item("D_END")) = True Then
                D_END = ""
            Else
                D_END = tDataset.Tables(0).Rows(0).Item("D_END").ToString
            End If

            RC = tDataset.Tables(0).Rows(0).Item("RC")
            Select Case RC
                Case 0
                    CHECK_D_END_PS = True
                Case 10
                    CHECK_D_END_PS = False
                    MsgError("Контракт (договор) или УК не найден в базе данных.", Me.Text)
                Case 100
                    CHECK_D_END_PS = False
            End Select
        Catch ex As Exception
            CHECK_D_END_PS = False
            MsgError("Ошибка при выполнении процедуры CHECK_D_END." & vbNewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    'контроль уведомления: F2_R62_G3_DATE
    Private Function CHECK_F2_R62_G3_DATE_PS(ByRef F2_R62_G3_DATE As String) As Boolean
        Dim tDataset As New Data.DataSet
        Dim RC As Integer
        Dim strPS_ID As String

        ' RC 0 is not listed below, so it keeps this True along with any code other than 10 and
        ' 100.
        CHECK_F2_R62_G3_DATE_PS = True
        Try

            ' There is no branch for an empty passport here. An index of -1 throws, lands in the
            ' catch and returns False with the error text.
            strPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex).Item("PS_ID").ToString()

            Dim sqlDA As New SqlDataAdapter("EXECUTE OPLATA_CHECK_F2_R62_G3_DATE_PS  @BANK_ID" & vbTab & "   = " & BCCAS.Current.Bank.ID.ToString & ",  @RESIDENT_ID  = " & _resident_id.ToString & ",  @PS_ID        = " & strPS_ID & _
                              ",  @D_OPER       = " & FormatDateForSQL(tbD_REFER.Text.Trim) & _
                              ",  @F2_R62_G3_DATE = NULL ,  @RC           = 0", gConString)
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(tDataset)

            ' The date is returned as plain text, empty when the procedure gives NULL.
            If IsDBNull(tDataset.Tables(0).Rows(0).Item("F2_R62_G3_DATE")) = True Then
                F2_R62_G3_DATE = ""
            Else
                F2_R62_G3_DATE = tDataset.Tables(0).Rows(0).Item("F2_R62_G3_DATE").ToString
            End If

            RC = tDataset.Tables(0).Rows(0).Item("RC")
            Select Case RC
                Case 10
                    CHECK_F2_R62_G3_DATE_PS = False
                    MsgError("УК не найден в базе данных.", Me.Text)
                Case 100
                    CHECK_F2_R62_G3_DATE_PS = False
            End Select
        Catch ex As Exception
            CHECK_F2_R62_G3_DATE_PS = False
            MsgError("Ошибка при выполнении процедуры OPLATA_CHECK_F2_R62_G3_DATE_PS." & vbNewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    'контроль контракта: D_END
    Private Function Check_DATE_and_D_END(ByRef sD_END As String, ByVal sDate As String) As Boolean
        Dim tDataset As New Data.DataSet
        Dim RC As Integer
        Dim strPS_ID As String
        Dim strDOG_ID As String
        Dim strDOG_NPP As String

        ' Same result mapping as CHECK_D_END_PS: 0 passes, 10 fails with a message, 100 fails
        ' silently, and an exception fails.
        Check_DATE_and_D_END = True
        Try

            ' Unlike CHECK_D_END_PS, the passport and contract ids are sent together. Each one
            ' becomes NULL only when it is itself absent.
            If cmbPS.Text.Trim.Length > 0 Then
                strPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex).Item("PS_ID").ToString()
            Else
                strPS_ID = "NULL"
            End If

            If _dog_id > 0 Then
                strDOG_ID = _dog_id.ToString
            Else
                strDOG_ID = "NULL"
            End If

            If _dog_npp > 0 Then
                strDOG_NPP = _dog_npp.ToString
            Else
                strDOG_NPP = "NULL"
            End If

            ' The caller's sDate is checked as @D_OZHID, not the form's reference date.
            Dim sqlDA As New SqlDataAdapter("EXECUTE CHECK_D_OZHID_D_END  @BANK_ID" & vbTab & "   = " & BCCAS.Current.Bank.ID.ToString & ",  @RESIDENT_ID  = " & _resident_id.ToString & ",  @PS_ID        = " & strPS_ID & _
                              ",  @DOG_ID       = " & strDOG_ID & ",  @DOG_NPP      = " & strDOG_NPP & ",  @D_OZHID      = " & FormatDateForSQL(sDate) & _
                              ",  @D_END        = NULL ,  @RC           = 0", gConString)
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(tDataset)

            If IsDBNull(tDataset.Tables(0).Rows(0).Item("D_END")) = True Then
                sD_END = ""
            Else
                ' Formatted as day.month.year with two-digit day and month, so callers can show or
                ' compare it directly.
                sD_END = Format(tDataset.Tables(0).Rows(0).Item("D_END"), "dd.MM.yyyy")
            End If

            RC = tDataset.Tables(0).Rows(0).Item("RC")
            Select Case RC
                Case 0
                    Check_DATE_and_D_END = True
                Case 10
                    Check_DATE_and_D_END = False
                    ' Here RC 10 is reported as missing contract and passport identifiers.
                    MsgError("Не указаны идентификаторы договора и УК.", Me.Text)
                Case 100
                    Check_DATE_and_D_END = False
            End Select
        Catch ex As Exception
            Check_DATE_and_D_END = False
            MsgError("Ошибка при выполнении процедуры Check_DATE_and_D_END." & vbNewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    'контроль  D_CLOSE
    Private Function CHECK_D_CLOSE_PS(ByRef D_CLOSE As String) As Boolean
        Dim tDataset As New Data.DataSet
        Dim RC As Integer
        Dim intPS_ID As Integer

        CHECK_D_CLOSE_PS = True
        Try

            ' CInt on a DBNull PS_ID, or a SelectedIndex of -1, throws and lands in the catch, so
            ' the check fails with an error message.
            intPS_ID = CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex).Item("PS_ID"))

            Dim sqlDA As New SqlDataAdapter("EXECUTE CHECK_D_CLOSE  @BANK_ID" & vbTab & "   = " & BCCAS.Current.Bank.ID.ToString & ",  @RESIDENT_ID  = " & _resident_id.ToString & ",  @PS_ID        = " & intPS_ID & _
                              ",  @D_OPER       = " & FormatDateForSQL(tbD_REFER.Text.Trim) & _
                              ",  @D_CLOSE      = NULL ,  @RC           = 0", gConString)
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(tDataset)

            ' D_CLOSE is returned as raw text, empty on NULL.
            If IsDBNull(tDataset.Tables(0).Rows(0).Item("D_CLOSE")) = True Then
                D_CLOSE = ""
            Else
                D_CLOSE = tDataset.Tables(0).Rows(0).Item("D_CLOSE").ToString
            End If

            RC = tDataset.Tables(0).Rows(0).Item("RC")
            Select Case RC
                Case 0
                    CHECK_D_CLOSE_PS = True
                Case 10
                    CHECK_D_CLOSE_PS = False
                    MsgError("УК не найден в базе данных.", Me.Text)
                Case 100
                    CHECK_D_CLOSE_PS = False
            End Select
        Catch ex As Exception
            CHECK_D_CLOSE_PS = False
            MsgError("Ошибка при выполнении процедуры CHECK_D_CLOSE." & vbNewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    'контроль суммы в валюте контракта
    Private Function CHECK_SUMK_PS(ByVal Mode As String, ByRef SUMK_PS As String, ByRef SUMK_ZACH As String, ByRef SUMK_SPIS As String) As Boolean
        Dim tDataset As New Data.DataSet
        Dim RC As Integer
        Dim intPS_ID As Integer
        Dim strOPL_ID As String
        Dim strDIRECTION As String = ""

        CHECK_SUMK_PS = True
        Try
            ' Requires a selected passport. Without one, the row lookup throws and the function
            ' returns False.
            intPS_ID = CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex).Item("PS_ID"))

            If Mode = "ADD" Then
                strOPL_ID = "NULL"
            Else
                strOPL_ID = _opl_id.ToString
            End If

            ' An empty direction stays an empty string and is sent as ''. Otherwise only its first
            ' character is sent.
            If cmbDIRECTION.Text.Trim.Length > 0 Then
                strDIRECTION = cmbDIRECTION.Text.Trim.Substring(0, 1)
            End If


            'RC = 0  - ошибка не обнаружена
            'RC = 10 - УК или предыдущее условие контракта (кредитного договора) не найдены в базе данных
            'RC = 100 - ошибка превышения суммы в валюте контракта
            Dim sqlDA As New SqlDataAdapter("EXECUTE OPLATA_CHECK_SUMK  @BANK_ID" & vbTab & "      = " & BCCAS.Current.Bank.ID.ToString & ",  @RESIDENT_ID     = " & _resident_id.ToString & ",  @PS_ID           = " & intPS_ID & ",  @VALK_OPLATA     = '" & cmbVALK.Text.Trim.Replace("'", "''") & "',  @SUMK_OPLATA     = " & FormatSumForSQL(tbSUMK.Text.Trim) & ", @DIRECTION       = '" & strDIRECTION.Replace("'", "''") & "',  @OPL_ID          = " & strOPL_ID & ",  @KODOP           = '" & cmbKODOP.Text.Trim.Replace("'", "''") & "',  @SUMK_PS         = NULL ,  @SUMK_SPIS       = NULL ,  @SUMK_ZACH       = NULL ,  @RC              = 0", gConString)
            ' The procedure receives the contract currency, the contract sum, the direction, the
            ' record id and the operation code. It hands back three sums as result columns.
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(tDataset)

            ' Each sum is read by column name and returned as text, or empty on NULL. Note that
            ' the ByRef order in the signature is PS, ZACH, SPIS, which differs from the read
            ' order here.
            If IsDBNull(tDataset.Tables(0).Rows(0).Item("SUMK_PS")) = True Then
                SUMK_PS = ""
            Else
                SUMK_PS = tDataset.Tables(0).Rows(0).Item("SUMK_PS").ToString
            End If

            If IsDBNull(tDataset.Tables(0).Rows(0).Item("SUMK_SPIS")) = True Then
                SUMK_SPIS = ""
            Else
                SUMK_SPIS = tDataset.Tables(0).Rows(0).Item("SUMK_SPIS").ToString
            End If

            If IsDBNull(tDataset.Tables(0).Rows(0).Item("SUMK_ZACH")) = True Then
                SUMK_ZACH = ""
            Else
                SUMK_ZACH = tDataset.Tables(0).Rows(0).Item("SUMK_ZACH").ToString
            End If

            RC = tDataset.Tables(0).Rows(0).Item("RC")
            Select Case RC
                Case 0 'ошибка не обнаружена
                    CHECK_SUMK_PS = True
                Case 10
                    'УК или предыдущее условие контракта (кредитного договора) не найдены в базе данных
                    CHECK_SUMK_PS = False
                    MsgError("УК или предыдущее условие контракта (кредитного договора)" & vbNewLine & "c указанным кодом валюты не найдены в базе данных.", Me.Text)
                ' RC 100 fails without a message. The three returned sums are the only detail the
                ' caller gets about the excess.
                Case 100
                    'ошибка превышения суммы в валюте контракта
                    CHECK_SUMK_PS = False
            End Select
        Catch ex As Exception
            CHECK_SUMK_PS = False
            MsgError("Ошибка при выполнении процедуры OPLATA_CHECK_SUMK." & vbNewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    'контроль остатка по контракту
    Private Function CHECK_SUM_LIMIT(ByVal Mode As String) As Boolean
        Dim tDataset As New Data.DataSet
        Dim RC As Integer
        Dim strOPL_ID As String

        CHECK_SUM_LIMIT = True
        Try

            ' Same record-id rule as ControlDouble: NULL when adding, _opl_id otherwise.
            If Mode = "ADD" Then
                strOPL_ID = "NULL"
            Else
                strOPL_ID = _opl_id.ToString
            End If

            'RC = 0  - ошибка не обнаружена
            'RC = 10 - ошибка выбора суммы в валюте платежа, 
            Dim sqlDA As New SqlDataAdapter("EXECUTE OPLATA_CHECK_SUM_LIMIT  @BANK_ID" & vbTab & "      = " & BCCAS.Current.Bank.ID.ToString & ",  @RESIDENT_ID     = " & _resident_id.ToString & ",  @DOG_ID          = " & _dog_id.ToString & ",  @VALK_OPLATA     = '" & cmbVALK.Text.Trim.Replace("'", "''") & "',  @SUMK_OPLATA     = " & FormatSumForSQL(tbSUMK.Text.Trim) & ", @VALP_OPLATA     = '" & cmbVALP.Text.Trim.Replace("'", "''") & "',  @SUMP_OPLATA     = " & FormatSumForSQL(tbSUMP.Text.Trim) & ", @DIRECTION       = '" & cmbDIRECTION.Text.Trim.Substring(0, 1).Replace("'", "''") & "',  @D_REFER         = " & FormatDateForSQL(tbD_REFER.Text.Trim) & ",  @OPL_ID          = " & strOPL_ID & ",  @RC              = 0", gConString)
            ' _dog_id is always sent as a number, even 0. The direction's Substring(0, 1) throws
            ' on empty text, and that exception is caught, so the function returns False with the
            ' error text.
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(tDataset)

            ' Only RC 0 and 10 are handled. RC 10 fails without a message, and any other RC keeps
            ' the initial True.
            RC = tDataset.Tables(0).Rows(0).Item("RC")
            Select Case RC
                Case 0 'ошибка не обнаружена
                    CHECK_SUM_LIMIT = True
                Case 10
                    'ошибка выбора суммы в валюте платежа, 
                    CHECK_SUM_LIMIT = False
            End Select
        Catch ex As Exception
            CHECK_SUM_LIMIT = False
            MsgError("Ошибка при выполнении процедуры OPLATA_CHECK_SUM_LIMIT." & vbNewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    'контроль наличия типа счёта в справочнике юридических лиц со счетами 
    Private Function CHECK_TYPE_SCHET() As Boolean
        Dim tDataset As New Data.DataSet
        Dim RC As Integer
        Dim strSchet_ID As String

        CHECK_TYPE_SCHET = True
        Try
            ' DirectCast needs SelectedValue to be a boxed Integer. A value of another type
            ' throws, is caught here, and returns False.
            strSchet_ID = CStr(DirectCast(cmbNumSchet.SelectedValue, Integer))

            Dim sqlDA As New SqlDataAdapter("EXECUTE SCHET_CHECK_FILL_TYPE  @BANK_ID" & vbTab & "   = " & BCCAS.Current.Bank.ID.ToString & ",  @RESIDENT_ID  = " & _resident_id.ToString & ",  @SCHET_ID     = " & strSchet_ID & ",  @RC           = 0", gConString)
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(tDataset)

            ' RC 0 means the account was found. RC 10 means it was not found and shows a message.
            ' RC 100 fails silently.
            RC = tDataset.Tables(0).Rows(0).Item("RC")
            Select Case RC
                Case 0 'Счёт найден в справочнике
                    CHECK_TYPE_SCHET = True
                Case 10 'Счёт не найден в справочнике
                    CHECK_TYPE_SCHET = False
                    MsgError("Счёт не найден в базе данных.", Me.Text)
                Case 100
                    CHECK_TYPE_SCHET = False
            End Select
        Catch ex As Exception
            CHECK_TYPE_SCHET = False
            MsgError("Ошибка при выполнении процедуры SCHET_CHECK_FILL_TYPE." & vbNewLine & ex.ToString, Me.Text)
        Finally
            ' Closed in Finally like every other check in this file, so gConString is left closed
            ' after each call.
            gConString.Close()
        End Try
    End Function

End Class
