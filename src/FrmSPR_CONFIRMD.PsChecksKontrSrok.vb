' Validates a confirming-document entry against the database and keeps the control-period fields
' of the form consistent with each other. Each CHECK_* function builds an EXECUTE text from form
' fields and the shared _resident_id, _ps_id and _pd_id values. It fills a DataSet through the
' shared gConString connection, copies output columns from the first result row into ByRef
' strings, maps the RC column to a Boolean and closes the connection in Finally. ControlDouble
' puts only the fields enabled by Tuner settings into a duplicate lookup and lets the user decide
' when a match is found. The control-period code in cmbKONTR_SROK and the control date in
' tbD_KONTR_SROK update each other through their event handlers, both measured from the document
' date in tbD_DOC.
Imports BCCAS
Partial Public Class FrmSPR_CONFIRMD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the stored procedure accepts the contract-currency amount, and fills the
    ''' three ByRef strings from its result row, using "" for DB nulls. RC 0 keeps True; 10 clears
    ''' SUMK_PS, shows a not-found message and returns False; 100 returns False with no message; any
    ''' other code leaves the initial True. Any exception shows the error text and returns False;
    ''' this includes an empty result set, where Rows(0) throws.
    ''' </summary>
    Private Function CHECK_SUMK_PS(ByVal Mode As String, ByRef SUMK_PS As String, ByRef SUM_CONFIRM_PLUS As String, ByRef SUM_CONFIRM_MINUS As String) As Boolean
        Dim SQLText As String
        Dim TestCom As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim RC As Integer
        Dim PS_ID_Str As String

        CHECK_SUMK_PS = True

        Try

            ' In ADD mode there is no stored record yet, so @PD_ID is sent as NULL; in any other
            ' mode the current _pd_id is passed.
            If Mode = "ADD" Then
                PS_ID_Str = "NULL"
            Else
                PS_ID_Str = _pd_id.ToString
            End If

            Dim DIRECTION As String
            ' Only the first character of the trimmed combo text is sent, quoted with apostrophes
            ' doubled; a text starting with "1" becomes '1'. An empty combo sends NULL.
            If Not cmbDIRECTION.Text.Trim.Length > 0 Then
                DIRECTION = "NULL"
            Else
                DIRECTION = "'" & cmbDIRECTION.Text.Trim.Substring(0, 1).Replace("'", "''") & "'"
            End If

            Dim [TYPE] As String
            ' TYPE uses the same first-character encoding as DIRECTION, with NULL for an empty
            ' combo.
            If Not cmbTYPE.Text.Trim.Length > 0 Then
                [TYPE] = "NULL"
            Else
                [TYPE] = "'" & cmbTYPE.Text.Trim.Substring(0, 1).Replace("'", "''") & "'"
            End If


            ' The output parameters are passed as NULL/0 literals; the code reads the results from
            ' columns of the first returned row, not from these parameters.
            SQLText = "EXECUTE SPR_CONFIRM_CHECK_SUMK " & _
                " @BANK_ID" & ChrW(9) & "            = " & Current.Bank.ID.ToString & _
                ",  @RESIDENT_ID           = " & _resident_id.ToString & _
                ",  @PS_ID                 = " & _ps_id.ToString & _
                ", @VALK_SPR_CONFIRM      = '" & cmbVALK.Text.Trim.Replace("'", "''") & "'" & _
                ",  @SUMK_SPR_CONFIRM      = " & FormatSumForSQL(tbSUMK.Text.Trim) & _
                ", @KODD_SPR_CONFIRM      = '" & cmbKODD.Text.Trim.Replace("'", "''") & "'" & _
                ",  @DIRECTION_SPR_CONFIRM = " & DIRECTION & _
                ",  @TYPE_SPR_CONFIRM      = " & [TYPE] & _
                ",  @PD_ID                 = " & PS_ID_Str & _
                ",  @PR_NOT_CALC           = " & IIf(chkPR_NOT_CALC.Checked = False, "NULL", "'*'").ToString & _
                ", @PR_NOT_SALDO          = NULL" & _
                ",  @PR_PROC_PLAT          = NULL" & _
                ",  @SUMK_PS               = NULL" & _
                ",  @SUM_CONFIRM_PLUS      = NULL" & _
                ",  @SUM_CONFIRM_MINUS     = NULL"
            SQLText = SQLText & _
                ",  @RC                    = 0"

            ' Fill opens gConString if it is closed; the Finally block closes it on every path, so
            ' the next check starts from a closed connection.
            TestCom = New SqlClient.SqlDataAdapter(SQLText, gConString)
            TestCom.SelectCommand.CommandTimeout = gCommandTimeout
            TestCom.Fill(ds)

            ' Each DB null becomes an empty string, so callers can test Length instead of handling
            ' DBNull.
            If IsDBNull(ds.Tables(0).Rows(0).Item("SUMK_PS")) Then
                SUMK_PS = ""
            Else
                SUMK_PS = ds.Tables(0).Rows(0).Item("SUMK_PS").ToString
            End If

            If IsDBNull(ds.Tables(0).Rows(0).Item("SUM_CONFIRM_PLUS")) Then
                SUM_CONFIRM_PLUS = ""
            Else
                SUM_CONFIRM_PLUS = ds.Tables(0).Rows(0).Item("SUM_CONFIRM_PLUS").ToString
            End If

            If IsDBNull(ds.Tables(0).Rows(0).Item("SUM_CONFIRM_MINUS")) Then
                SUM_CONFIRM_MINUS = ""
            Else
                SUM_CONFIRM_MINUS = ds.Tables(0).Rows(0).Item("SUM_CONFIRM_MINUS").ToString
            End If

            ' RC comes from the same row; assigning the Object to an Integer relies on implicit
            ' conversion.
            RC = ds.Tables(0).Rows(0).Item("RC")

            If RC = 0 Then

                CHECK_SUMK_PS = True

            ElseIf RC = 10 Then

                ' A not-found result discards any amount already copied, so the caller sees an
                ' empty SUMK_PS while the other two outputs keep what the row held.
                CHECK_SUMK_PS = False
                SUMK_PS = ""
                MsgError("Паспорт сделки или предыдущее условие контракта" & ControlChars.NewLine & _
                         "c указанным кодом валюты не найдены в базе данных.", Me.Text)

            ElseIf RC = 100 Then

                ' Code 100 fails with no message of its own; the caller still receives the three
                ' ByRef values and can explain the refusal.
                CHECK_SUMK_PS = False

            End If

        Catch ex As Exception
            CHECK_SUMK_PS = False
            MsgError("Ошибка при выполнении процедуры SPR_CONFIRM_CHECK_SUMK." & ControlChars.NewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Fetches D_END for the deal passport as of the document date in tbD_DOC and returns True on
    ''' RC 0. RC 10 shows a passport-not-found message; 100 fails silently. Other codes keep True,
    ''' and exceptions return False after an error message. D_END is "" when the column is null.
    ''' </summary>
    Private Function CHECK_D_END_PS(ByRef D_END As String) As Boolean
        Dim SQLText As String
        Dim TestCom As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim RC As Integer

        CHECK_D_END_PS = True

        Try
            ' @D_OPER is the document date from tbD_DOC, turned into a SQL literal by
            ' FormatDateForSQL; the output parameters are placeholders and the results come from
            ' the returned row.
            SQLText = "EXECUTE CHECK_D_END " & _
                " @BANK_ID" & ChrW(9) & "   = " & Current.Bank.ID.ToString & _
                ",  @RESIDENT_ID  = " & _resident_id.ToString & _
                ",  @PS_ID        = " & _ps_id.ToString & _
                ", @D_OPER       = " & FormatDateForSQL(tbD_DOC.Text.Trim) & _
                ",  @D_END        = NULL "
            SQLText = SQLText & _
                ",  @RC           = 0"

            TestCom = New SqlClient.SqlDataAdapter(SQLText, gConString)
            TestCom.SelectCommand.CommandTimeout = gCommandTimeout
            TestCom.Fill(ds)

            If IsDBNull(ds.Tables(0).Rows(0).Item("D_END")) Then
                D_END = ""
            Else
                D_END = ds.Tables(0).Rows(0).Item("D_END").ToString
            End If

            RC = ds.Tables(0).Rows(0).Item("RC")

            If RC = 0 Then

                CHECK_D_END_PS = True

            ElseIf RC = 10 Then

                CHECK_D_END_PS = False
                MsgError("Паспорт сделки не найден в базе данных.", Me.Text)

            ElseIf RC = 100 Then

                CHECK_D_END_PS = False

            End If

        Catch ex As Exception
            CHECK_D_END_PS = False
            MsgError("Ошибка при выполнении процедуры CHECK_D_END." & ControlChars.NewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Follows the same pattern as CHECK_D_END_PS but calls CHECK_D_CLOSE and returns the D_CLOSE
    ''' column. The return codes map the same way: 0 is True, 10 shows a message and gives False,
    ''' 100 is False.
    ''' </summary>
    Private Function CHECK_D_CLOSE_PS(ByRef D_CLOSE As String) As Boolean
        Dim SQLText As String
        Dim TestCom As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim RC As Integer

        CHECK_D_CLOSE_PS = True

        Try
            SQLText = "EXECUTE CHECK_D_CLOSE " & _
                " @BANK_ID" & ChrW(9) & "    = " & Current.Bank.ID.ToString & _
                ",  @RESIDENT_ID  = " & _resident_id.ToString & _
                ",  @PS_ID        = " & _ps_id.ToString & _
                ", @D_OPER       = " & FormatDateForSQL(tbD_DOC.Text.Trim) & _
                ",  @D_CLOSE      = NULL "
            SQLText = SQLText & _
                ",  @RC           = 0"

            TestCom = New SqlClient.SqlDataAdapter(SQLText, gConString)
            TestCom.SelectCommand.CommandTimeout = gCommandTimeout
            TestCom.Fill(ds)

            If IsDBNull(ds.Tables(0).Rows(0).Item("D_CLOSE")) Then
                D_CLOSE = ""
            Else
                D_CLOSE = ds.Tables(0).Rows(0).Item("D_CLOSE").ToString
            End If

            RC = ds.Tables(0).Rows(0).Item("RC")

            If RC = 0 Then

                CHECK_D_CLOSE_PS = True

            ElseIf RC = 10 Then

                CHECK_D_CLOSE_PS = False
                MsgError("Паспорт сделки не найден в базе данных.", Me.Text)

            ElseIf RC = 100 Then

                CHECK_D_CLOSE_PS = False

            End If

        Catch ex As Exception
            CHECK_D_CLOSE_PS = False
            MsgError("Ошибка при выполнении процедуры CHECK_D_CLOSE." & ControlChars.NewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Follows the same pattern again for CHECK_D_PS and returns the D_PS column; RC 10 reports the
    ''' passport as not found.
    ''' </summary>
    Private Function CHECK_D_PS(ByRef D_PS As String) As Boolean
        Dim SQLText As String
        Dim TestCom As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim RC As Integer

        CHECK_D_PS = True

        Try
            SQLText = "EXECUTE CHECK_D_PS " & _
                " @BANK_ID" & ChrW(9) & "    = " & Current.Bank.ID.ToString & _
                ",  @RESIDENT_ID  = " & _resident_id.ToString & _
                ",  @PS_ID        = " & _ps_id.ToString & _
                ", @D_OPER       = " & FormatDateForSQL(tbD_DOC.Text.Trim) & _
                ",  @D_PS         = NULL "
            SQLText = SQLText & _
                ",  @RC           = 0"

            TestCom = New SqlClient.SqlDataAdapter(SQLText, gConString)
            TestCom.SelectCommand.CommandTimeout = gCommandTimeout
            TestCom.Fill(ds)

            If IsDBNull(ds.Tables(0).Rows(0).Item("D_PS")) Then
                D_PS = ""
            Else
                D_PS = ds.Tables(0).Rows(0).Item("D_PS").ToString
            End If

            RC = ds.Tables(0).Rows(0).Item("RC")

            If RC = 0 Then

                CHECK_D_PS = True

            ElseIf RC = 10 Then

                CHECK_D_PS = False
                MsgError("Паспорт сделки не найден в базе данных.", Me.Text)

            ElseIf RC = 100 Then

                CHECK_D_PS = False

            End If

        Catch ex As Exception
            CHECK_D_PS = False
            MsgError("Ошибка при выполнении процедуры CHECK_D_PS." & ControlChars.NewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns False only when ControlDouble finds a duplicate and the user presses Cancel. Every
    ''' other outcome returns True, including a disabled check, no match, an unhandled return code
    ''' or an error.
    ''' </summary>
    Private Function CheckControlDouble(ByVal Mode As String) As Boolean
        Dim REC As Boolean

        REC = True

        ControlDouble(Mode, REC)

        Return REC

    End Function

    ''' <summary>
    ''' Builds a duplicate search from the fields enabled in the Tuner settings, each tested through
    ''' CheckParamForIncludeFunDoble. SPR_CONFIRM_CHECK_DOUBLE runs only if at least one field took
    ''' part. Str_POVOD collects one readable line per included non-empty field for the warning.
    ''' Disabled fields are sent as NULL, and in EDIT mode the current _ps_id, _spr_id and NPP also
    ''' go as the ORIGINAL values.
    ''' </summary>
    Private Sub ControlDouble(ByVal Mode As String, ByRef REC As Boolean)

        Dim SQLText As String
        Dim D_DOC, KODD, DIRECTION, N_GTD, VALP, SUMP, VALK, SUMK As String
        Dim PS_ID_ORIGINAL_Str, SPR_ID_ORIGINAL_Str, NPP_ORIGINAL_Str As String
        Dim RC_Ret As Integer
        Dim PS_ID_STR As String

        D_DOC = ""
        KODD = ""
        N_GTD = "NULL"
        DIRECTION = ""
        VALP = ""
        SUMP = ""
        VALK = ""
        SUMK = ""

        Dim Str_POVOD As String = ""
        Dim IncludeFun As Boolean = False

        Dim ds As New DataSet

        REC = True


        ' ADD has no stored record, so the original ids are NULL. NPP_ORIGINAL_Str stays Nothing
        ' and becomes DBNull when bound as a parameter.
        If Mode = "ADD" Then
            PS_ID_ORIGINAL_Str = "NULL"
            SPR_ID_ORIGINAL_Str = "NULL"
            NPP_ORIGINAL_Str = Nothing
        Else
            PS_ID_ORIGINAL_Str = _ps_id.ToString
            SPR_ID_ORIGINAL_Str = _spr_id.ToString
            NPP_ORIGINAL_Str = tbNPP.Text.Trim
        End If

        'Если в таблице Tuner значение поля CheckInclude для SPR_CONFIRMDDoublePS =1
        'то включаем реквизит "Паспорт сделки" в проверку на дублирование
        If CheckParamForIncludeFunDoble(Mode, [GLOBAL].blnTunerSPR_CONFIRMDDoublePS) = True Then
            ' The passport criterion takes _ps_id only when LN_PS shows a number; otherwise it is
            ' NULL, although the check still counts as enabled.
            If LN_PS.Text.Trim.Length > 0 Then
                PS_ID_STR = _ps_id.ToString
                Str_POVOD = Str_POVOD & "Паспорт сделки: " & LN_PS.Text.Trim & ControlChars.NewLine
            Else
                PS_ID_STR = "NULL"
            End If
            IncludeFun = True
        Else
            PS_ID_STR = "NULL"
        End If

        'Если в таблице Tuner значение поля CheckInclude для SPR_CONFIRMDDoubleD_DOC =1
        'то включаем реквизит "D_DOC" в проверку на дублирование
        If CheckParamForIncludeFunDoble(Mode, [GLOBAL].blnTunerSPR_CONFIRMDDoubleD_DOC) = True Then
            ' The document date is included as a SQL date literal when filled, NULL when empty;
            ' either way the enabled setting sets IncludeFun.
            If Not tbD_DOC.Text.Trim.Length = 0 Then
                D_DOC = FormatDateForSQL(tbD_DOC.Text.Trim)
                Str_POVOD = Str_POVOD & "Дата подтверждающего документа: " & tbD_DOC.Text.Trim & ControlChars.NewLine
            Else
                D_DOC = "NULL"
            End If
            IncludeFun = True
        Else
            D_DOC = "NULL"
        End If

        'Если в таблице Tuner значение поля CheckInclude для SPR_CONFIRMDDoubleKODD =1
        'то включаем реквизит "KODD" в проверку на дублирование
        If CheckParamForIncludeFunDoble(Mode, [GLOBAL].blnTunerSPR_CONFIRMDDoubleKODD) = True Then
            If cmbKODD.Text.Trim.Length > 0 Then
                KODD = "'" & cmbKODD.Text.Trim.Replace("'", "''") & "'"
                Str_POVOD = Str_POVOD & "Код вида документа: " & cmbKODD.Text.Trim & ControlChars.NewLine
            Else
                KODD = "NULL"
            End If
            IncludeFun = True
        Else
            KODD = "NULL"
        End If

        'Если в таблице Tuner значение поля CheckInclude для SPR_CONFIRMDDoubleDIRECTION =1
        'то включаем реквизит "DIRECTION" в проверку на дублирование
        If CheckParamForIncludeFunDoble(Mode, [GLOBAL].blnTunerSPR_CONFIRMDDoubleDIRECTION) = True Then
            ' Unlike the other fields, an enabled but empty DIRECTION is sent as an empty string
            ' literal rather than NULL, so the procedure gets a value different from the disabled
            ' case.
            If cmbDIRECTION.Text.Trim.Length > 0 Then
                DIRECTION = "'" & cmbDIRECTION.Text.Trim.Substring(0, 1).Replace("'", "''") & "'"
                Str_POVOD = Str_POVOD & "Детализация кода вида документа: " & cmbDIRECTION.Text.Trim & ControlChars.NewLine
            Else
                DIRECTION = "''"
            End If
            IncludeFun = True
        Else
            DIRECTION = "NULL"
        End If

        'Если в таблице Tuner значение поля CheckInclude для SPR_CONFIRMDDoubleVALP =1
        'то включаем реквизит "Валюта документа" в проверку на дублирование
        If CheckParamForIncludeFunDoble(Mode, [GLOBAL].blnTunerSPR_CONFIRMDDoubleVALP) = True Then
            If cmbVALP.Text.Trim.Length > 0 Then
                VALP = "'" & cmbVALP.Text.Trim.Replace("'", "''") & "'"
                Str_POVOD = Str_POVOD & "Валюта документа: " & cmbVALP.Text.Trim & ControlChars.NewLine
            Else
                VALP = "NULL"
            End If
            IncludeFun = True
        Else
            VALP = "NULL"
        End If

        'Если в таблице Tuner значение поля CheckInclude для SPR_CONFIRMDDoubleSUMP =1
        'то включаем реквизит "Summa документа" в проверку на дублирование
        If CheckParamForIncludeFunDoble(Mode, [GLOBAL].blnTunerSPR_CONFIRMDDoubleSUMP) = True Then
            ' Sums are passed unquoted through FormatSumForSQL, as in CHECK_SUMK_PS.
            If tbSUMP.Text.Trim.Length > 0 Then
                SUMP = FormatSumForSQL(tbSUMP.Text.Trim)
                Str_POVOD = Str_POVOD & "Сумма документа: " & tbSUMP.Text.Trim & ControlChars.NewLine
            Else
                SUMP = "NULL"
            End If
            IncludeFun = True
        Else
            SUMP = "NULL"
        End If

        'Если в таблице Tuner значение поля CheckInclude для SPR_CONFIRMDDoubleVALK =1
        'то включаем реквизит "Валюта цены контракта" в проверку на дублирование
        If CheckParamForIncludeFunDoble(Mode, [GLOBAL].blnTunerSPR_CONFIRMDDoubleVALK) = True Then
            If cmbVALK.Text.Trim.Length > 0 Then
                VALK = "'" & cmbVALK.Text.Trim.Replace("'", "''") & "'"
                Str_POVOD = Str_POVOD & "Валюта цены контракта: " & cmbVALK.Text.Trim & ControlChars.NewLine
            Else
                VALK = "NULL"
            End If
            IncludeFun = True
        Else
            VALK = "NULL"
        End If

        'Если в таблице Tuner значение поля CheckInclude для SPR_CONFIRMDDoubleSUMK =1
        'то включаем реквизит "Сумма в валюте цены контракта" в проверку на дублирование
        If CheckParamForIncludeFunDoble(Mode, [GLOBAL].blnTunerSPR_CONFIRMDDoubleSUMK) = True Then
            If tbSUMK.Text.Trim.Length > 0 Then
                SUMK = FormatSumForSQL(tbSUMK.Text.Trim)
                Str_POVOD = Str_POVOD & "Сумма в валюте цены контракта: " & tbSUMK.Text.Trim & ControlChars.NewLine
            Else
                SUMK = "NULL"
            End If
            IncludeFun = True
        Else
            SUMK = "NULL"
        End If

        'Если в таблице Tuner значение поля CheckInclude для SPR_CONFIRMDDoubleN_GTD =1
        'то включаем реквизит "Номер таможенной декларации" в проверку на дублирование
        If CheckParamForIncludeFunDoble(Mode, [GLOBAL].blnTunerSPR_CONFIRMDDoubleN_GTD) = True Then
            ' N_GTD differs from the other fields. An empty number enables the check only if an
            ' earlier field already added a line to Str_POVOD, and then sends an empty string.
            ' With nothing earlier it stays NULL and leaves IncludeFun as it was. With only this
            ' setting on and the box empty, no procedure call is made.
            If tbN_GTD.Text.Trim.Length > 0 Then
                IncludeFun = True
                N_GTD = "'" & tbN_GTD.Text.Trim.Replace("'", "''") & "'"
                Str_POVOD = Str_POVOD & "Номер таможенной декларации: " & tbN_GTD.Text.Trim & ControlChars.NewLine
            Else
                If Str_POVOD.Trim.Length > 0 Then
                    IncludeFun = True
                    N_GTD = "''"
                End If
            End If
        Else
            N_GTD = "NULL"
        End If

        ' If no field was included, the procedure is skipped and REC keeps True.
        If IncludeFun = True Then
            Try
                ' @NPP_ORIGINAL is the only value bound as a SqlParameter; all the others are
                ' spliced in as the literals prepared above.
                SQLText = "EXECUTE SPR_CONFIRM_CHECK_DOUBLE " & _
                    " @BANK_ID" & ChrW(9) & "       = " & Current.Bank.ID.ToString & _
                    ",  @RESIDENT_ID     = " & _resident_id.ToString & _
                    ",  @PS_ID_ORIGINAL  = " & PS_ID_ORIGINAL_Str & _
                    ",  @SPR_ID_ORIGINAL = " & SPR_ID_ORIGINAL_Str & _
                    ",  @NPP_ORIGINAL    = @NPP_ORIGINAL_VALUE" & _
                    ",  @PS_ID           = " & PS_ID_STR & _
                    ",  @D_DOC           = " & D_DOC & _
                    ",  @KODD            = " & KODD & _
                    ",  @DIRECTION       = " & DIRECTION & _
                    ",  @N_GTD           = " & N_GTD & _
                    ",  @VALP            = " & VALP & _
                    ",  @SUMP            = " & SUMP & _
                    ", @VALK            = " & VALK & _
                    ",  @SUMK            = " & SUMK
                SQLText = SQLText & _
                    ", @RC              = 0"

                Dim Com As New SqlClient.SqlDataAdapter(SQLText, gConString)
                Com.SelectCommand.CommandTimeout = gCommandTimeout
                ' CObj on both branches gives If() one common Object type, so DBNull and a String
                ' can share the expression.
                Com.SelectCommand.Parameters.AddWithValue("@NPP_ORIGINAL_VALUE", If(NPP_ORIGINAL_Str Is Nothing, CObj(DBNull.Value), CObj(NPP_ORIGINAL_Str)))
                Com.Fill(ds)

                ' Only RC 0 and 100 are handled; any other code leaves REC True.
                RC_Ret = ds.Tables(0).Rows(0).Item("RC")

                If RC_Ret = 0 Then

                    REC = True

                ElseIf RC_Ret = 100 Then

                    ' OK keeps REC True and lets the save go on; Cancel sets it False. Exit Sub
                    ' still runs the Finally block and closes the connection.
                    If MsgBox("Выявлено дублирование информации по реквизитам: " & ControlChars.NewLine & Str_POVOD & ControlChars.NewLine & _
                              "Продолжить выполнение операции?" & ControlChars.NewLine, MsgBoxStyle.Information + MsgBoxStyle.OkCancel, _
                              "Предупреждающее сообщение") = MsgBoxResult.Ok Then
                        REC = True
                        Exit Sub
                    Else
                        REC = False
                        Exit Sub
                    End If

                End If

            Catch ex As Exception
                ' An error is only reported; REC keeps the True set at the start, so the caller
                ' carries on.
                MsgError("Ошибка при выполнении процедуры SPR_CONFIRM_CHECK_DOUBLE." & ControlChars.NewLine & ex.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the cmbKODD list through Read_CONFIRM_DOC_NAMES, then restores the previous KODD
    ''' and DIRECTION selections by exact text. Entries missing from the new list end up unselected.
    ''' </summary>
    Private Sub FillCmbKODD()
        Dim REC As Integer
        Dim CurrText_CmbKODD As String
        Dim CurrText_cmbDIRECTION As String
        Dim PS_BALANS As String

        PS_BALANS = ""

        CurrText_CmbKODD = cmbKODD.Text
        CurrText_cmbDIRECTION = cmbDIRECTION.Text

        ' The balance character is the 20th character of the passport number (zero-based index
        ' 19), the same position SetDisFieldsForRaspred reads with the 1-based Mid.
        If LN_PS.Text.Length > 0 Then
            PS_BALANS = LN_PS.Text.Substring(19, 1)
        End If

        cmbKODD.Items.Clear()

        ' When a previous-confirmation date is present, it filters the document kinds offered.
        If tbD_PRED.Text.Trim.Length > 0 Then

            'Заполняем cmbKODD
            REC = Read_CONFIRM_DOC_NAMES(cmbKODD, DS_CONFIRM_DOC, tbD_PRED.Text.Trim, PS_BALANS)
        Else

            'Дата предыдущего подтверждения не заполнена. Сокращаем список видов документов датой 30.09.2012.
            REC = Read_CONFIRM_DOC_NAMES(cmbKODD, DS_CONFIRM_DOC, "30.09.2012", PS_BALANS)
        End If

        ' A zero result clears the combo. The FindStringExact calls below return -1 when the saved
        ' text is not in the list, which leaves nothing selected.
        If REC = 0 Then
            cmbKODD.Text = ""
            cmbKODD.SelectedIndex = -1
        End If

        cmbKODD.SelectedIndex = cmbKODD.FindStringExact(CurrText_CmbKODD)
        cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindStringExact(CurrText_cmbDIRECTION)

    End Sub

    ''' <summary>
    ''' Enter acts like Tab. Handled stops the combo's own processing, and SelectNextControl moves
    ''' forward through tab stops, nested containers included, wrapping at the end.
    ''' </summary>
    Private Sub cmbTYPES_CONFIRM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPES_CONFIRM.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Same Enter-as-Tab handling for the checkbox.
    ''' </summary>
    Private Sub chkPR_NOT_CALC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_NOT_CALC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Mid is 1-based, so position 20 is the character FillCmbKODD reads with Substring(19, 1),
    ''' although here the text is trimmed first.
    ''' </summary>
    Private Sub SetDisFieldsForRaspred()
        'Код валюты может быть только BYN
        cmbVALK.Enabled = False
        cmbNameVALK.Enabled = False

        cmbKODD.Enabled = False
        cmbDIRECTION.Enabled = False

        'При переходе на алгоритм распределения блокируем тип для ПС с признаком 9 в 20-й позиции номера
        If Mid(LN_PS.Text.Trim, 20, 1) = "9" Then
            cmbTYPE.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Derives tbD_KONTR_SROK from the four-character period code, counted in days, and the
    ''' document date. Code "0045" gives the date 45 days after tbD_DOC, formatted dd.MM.yyyy. The
    ''' date is left empty for the special codes НДАН, СВТР and 0000, a code of any other length, an
    ''' empty document date, a non-positive number or any parse failure.
    ''' </summary>
    Private Sub CalcKONTR_SROK()
        Dim dt As DateTime

        ' Проверяем если KONTR_SROK заполнен правильно, то дата окончания = Дата подтверждения + KONTR_SROK
        If cmbKONTR_SROK.Text.Trim.Length = 4 And tbD_DOC.Text.Trim.Length > 0 And cmbKONTR_SROK.Text.Trim.ToUpper <> "НДАН" And cmbKONTR_SROK.Text.Trim.ToUpper <> "СВТР" And cmbKONTR_SROK.Text.Trim.ToUpper <> "0000" Then
            Try
                ' Convert.ToInt32 throws for a code that is not a number, and the Catch turns that
                ' into an empty date. A code such as "-001" parses to -1 and takes the Else
                ' branch.
                If Convert.ToInt32(cmbKONTR_SROK.Text.Trim) > 0 Then
                    dt = DateAdd(DateInterval.Day, CInt(cmbKONTR_SROK.Text.Trim), Convert_DDdotMMdotYYYY_To_Date(tbD_DOC.Text.Trim))
                    tbD_KONTR_SROK.Text = Format(dt, "dd.MM.yyyy")
                Else
                    tbD_KONTR_SROK.Text = ""
                End If
            Catch ex As Exception
                tbD_KONTR_SROK.Text = ""
            End Try
        Else
            tbD_KONTR_SROK.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the date on entering the additional-info tab, so it reflects a document date
    ''' changed on another tab.
    ''' </summary>
    Private Sub TabSPR_CONFIRM_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabSPR_CONFIRM.SelectedIndexChanged
        If Me.TabSPR_CONFIRM.SelectedTab Is Me.TabDopInfo Then
            CalcKONTR_SROK()
        End If
    End Sub

    Private Sub cmbKONTR_SROK_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKONTR_SROK.EnabledChanged
        ' When EnabledChangedByForm() returns True, the handler does nothing.
        If EnabledChangedByForm() Then Exit Sub
        ' The date box follows the code combo's Enabled state; disabling also clears both values.
        tbD_KONTR_SROK.Enabled = cmbKONTR_SROK.Enabled
        If cmbKONTR_SROK.Enabled = False Then
            cmbKONTR_SROK.Text = ""
            tbD_KONTR_SROK.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' A four-character code is shown in upper case, and the control date is recalculated after
    ''' every change of the text.
    ''' </summary>
    Private Sub cmbKONTR_SROK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKONTR_SROK.TextChanged
        If cmbKONTR_SROK.Text.Trim.Length = 4 Then
            cmbKONTR_SROK.Text = cmbKONTR_SROK.Text.ToUpper
        End If

        CalcKONTR_SROK()
    End Sub

    ''' <summary>
    ''' On leaving the field, a 1–3 character code is padded with leading zeros; "45" becomes
    ''' "0045". The resulting TextChanged then recomputes the control date.
    ''' </summary>
    Private Sub cmbKONTR_SROK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKONTR_SROK.LostFocus
        If cmbKONTR_SROK.Text.Trim.Length > 0 And cmbKONTR_SROK.Text.Trim.Length < 4 Then
            Dim st As String = cmbKONTR_SROK.Text.PadLeft(4, "0"c)
            cmbKONTR_SROK.Text = st
        End If
    End Sub

    Private Sub tbD_KONTR_SROK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR_SROK.TextChanged
        Call FiltrInputDate(tbD_KONTR_SROK)
    End Sub

    Private Sub tbD_KONTR_SROK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR_SROK.LostFocus
        ' The result is kept in the form field RCFortbDATE_KONTR_SROK; when FormatInputDateForTab
        ' reports False, focus goes back to the date box.
        RCFortbDATE_KONTR_SROK = FormatInputDateForTab(tbD_KONTR_SROK)
        If Not RCFortbDATE_KONTR_SROK Then
            tbD_KONTR_SROK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Works the other way from CalcKONTR_SROK: a control date later than tbD_DOC becomes a day
    ''' count, written back as a zero-padded code, and this happens whether or not a code was
    ''' already entered. A control date 120 days after the document date gives "0120". A control
    ''' date on or before the document date beeps, warns and returns the user to the date box on
    ''' TabDopInfo.
    ''' </summary>
    Private Sub tbD_KONTR_SROK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR_SROK.Validated
        Dim R As Long
        FormatInputDate(tbD_KONTR_SROK, True)

        If tbD_KONTR_SROK.Text.Trim.Length > 0 And cmbKONTR_SROK.Enabled = True And tbD_DOC.Text.Trim.Length > 0 Then
            If cmbKONTR_SROK.Text.Trim.Length = 0 Then
                If FormatDateForEqual(tbD_DOC.Text.Trim) < FormatDateForEqual(tbD_KONTR_SROK.Text.Trim) Then
                    R = DateDiff(DateInterval.Day, Convert_DDdotMMdotYYYY_To_Date(tbD_DOC.Text.Trim), Convert_DDdotMMdotYYYY_To_Date(tbD_KONTR_SROK.Text.Trim))
                    ' Writing the unpadded count first fires TextChanged. For counts under 1000
                    ' the shorter text makes CalcKONTR_SROK clear the date. The padded value on
                    ' the next line fires it again and restores the same date: document date plus
                    ' the count.
                    cmbKONTR_SROK.Text = R.ToString
                    cmbKONTR_SROK.Text = cmbKONTR_SROK.Text.PadLeft(4, "0"c)
                Else
                    Beep()
                    MsgBox("Контрольная дата не может быть меньше или равна Дате ПД.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_KONTR_SROK.Focus()
                End If
            Else
                If FormatDateForEqual(tbD_DOC.Text.Trim) < FormatDateForEqual(tbD_KONTR_SROK.Text.Trim) Then
                    R = DateDiff(DateInterval.Day, Convert_DDdotMMdotYYYY_To_Date(tbD_DOC.Text.Trim), Convert_DDdotMMdotYYYY_To_Date(tbD_KONTR_SROK.Text.Trim))
                    cmbKONTR_SROK.Text = R.ToString
                    cmbKONTR_SROK.Text = cmbKONTR_SROK.Text.PadLeft(4, "0"c)
                Else
                    Beep()
                    MsgBox("Контрольная дата не может быть меньше или равна Дате ПД.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_KONTR_SROK.Focus()
                End If
            End If
        Else
            ' With the date cleared, an ordinary numeric code is dropped too. НДАН, СВТР and 0000
            ' are kept, since CalcKONTR_SROK never produces a date for them.
            If tbD_KONTR_SROK.Text.Trim.Length = 0 And cmbKONTR_SROK.Text.Trim.ToUpper <> "НДАН" And cmbKONTR_SROK.Text.Trim.ToUpper <> "СВТР" And cmbKONTR_SROK.Text.Trim.ToUpper <> "0000" Then
                cmbKONTR_SROK.Text = ""
            End If
        End If


    End Sub

    ''' <summary>
    ''' Same Enter-as-Tab handling as the other combos.
    ''' </summary>
    Private Sub cmbKONTR_SROK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKONTR_SROK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_KONTR_SROK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_KONTR_SROK.KeyDown
        ' Enter sends focus to LbForFocus; as focus leaves this box, the LostFocus and Validated
        ' handlers above run.
        If e.KeyCode = Keys.Enter Then
            LbForFocus.Focus()
        End If
    End Sub
End Class
