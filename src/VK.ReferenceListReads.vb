' Loads reference lists from stored procedures into a caller's DataSet and copies one column, or a
' "KOD - name" pair, into a ComboBox or checked list. Most loaders return 0 on success, 8 when the
' list comes back empty (usually after a message) and 16 on error, and close the shared gConString
' connection in Finally. Read_VID_USLUG_ForCheckedListBox instead goes through the BCCAS query
' helper. The module also holds small helpers. CheckExcel and CheckWord detect Office and store
' the file extension to use in ExcelExt and WordExt, using StrToDouble to parse the version.
Partial Module VK
    ''' <summary>
    ''' Fills ChkList with "KOD - name" entries for operation types valid on pD_DOC and pre-checks
    ''' rows flagged in the pPR_NAME column. SetItemChecked uses the row index, so ChkList must be
    ''' empty on entry for the checks to land on the matching items. ChkList is late-bound, so Items
    ''' and SetItemChecked are resolved at run time.
    ''' </summary>
    Public Function Read_VIDOP_ForCheckedListBox_2(ByRef ChkList As Object _
                                        , ByRef pDS_KODOP As DataSet _
                                        , ByVal pD_DOC As String _
                                        , ByVal pN_INS_IN_NAMEOP As Boolean _
                                        , ByVal pPR_NAME As String) As Integer
        Dim i As Integer = 0
        Dim vFF As String = "NAMEOP"
        ' The flag only chooses which name column is shown after the code.
        If pN_INS_IN_NAMEOP = True Then
            vFF = "NAMEOP_INS"
        End If

        pDS_KODOP.Clear()

        Try
            ' A blank or all-space date sends the SQL literal NULL. Otherwise the trimmed text is
            ' passed through FormatDateForSQL and spliced into the statement.
            Dim sqlCmd As New SqlClient.SqlDataAdapter("EXECUTE VIDOP_SELECT @TYPE  = 0, @D_DOC = " & IIf(pD_DOC.Trim.Length = 0, "NULL", FormatDateForSQL(pD_DOC.Trim)), Common.gConString)
            sqlCmd.SelectCommand.CommandTimeout = gCommandTimeout
            sqlCmd.Fill(pDS_KODOP)

            If pDS_KODOP.Tables(0).Rows.Count <= 0 Then
                Read_VIDOP_ForCheckedListBox_2 = 8
                MsgError("Справочник видов операций пуст.", "Сообщение")
                Exit Function
            End If

            For i = 0 To pDS_KODOP.Tables(0).Rows.Count - 1
                ChkList.Items.Add(pDS_KODOP.Tables(0).Rows(i)("KOD") & " - " & pDS_KODOP.Tables(0).Rows(i)(vFF))
                ' A null flag leaves the item unchecked. Only a value that trims to "1" checks it,
                ' so " 1 " checks and "2" does not.
                If Convert.IsDBNull(pDS_KODOP.Tables(0).Rows(i)(pPR_NAME)) = False Then
                    If pDS_KODOP.Tables(0).Rows(i)(pPR_NAME).ToString.Trim = "1" Then
                        ChkList.SetItemChecked(i, True)
                    End If
                End If
            Next

            Read_VIDOP_ForCheckedListBox_2 = 0
        Catch ex As Exception
            Read_VIDOP_ForCheckedListBox_2 = 16
            MsgError("Ошибка при выполнении хранимой процедуры VIDOP_SELECT: " & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            ' Finally also runs after the early Exit Function for an empty list, so the connection
            ' is closed on every path.
            gConString.Close()
        End Try
    End Function
    ''' <summary>
    ''' Returns PARTNER_ID from the PS row with this id for the current bank and resident. It
    ''' returns 0 unless exactly one row comes back, and also on error, so 0 covers both "not found"
    ''' and "failed".
    ''' </summary>
    Public Function DefPARTNER_ID(ByVal intNewPS_ID As Integer) As Integer
        Dim tmpDS As New DataSet

        DefPARTNER_ID = 0

        Try
            Dim sqlCmd As New SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_BY_ID " & " @BANK_ID     = " & gBANK_ID & ", @RESIDENT_ID = " & MDI.CurrentID.RESIDENT_ID & ", @PS_ID       = " & intNewPS_ID, gConString)
            sqlCmd.SelectCommand.CommandTimeout = gCommandTimeout
            sqlCmd.Fill(tmpDS)

            If tmpDS.Tables(0).Rows.Count = 1 Then
                DefPARTNER_ID = tmpDS.Tables(0).Rows(0)("PARTNER_ID")
            Else
                DefPARTNER_ID = 0
            End If
        Catch ex As Exception
            DefPARTNER_ID = 0
            MsgError("Ошибка чтения информации из таблицы  PS." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function
    ''' <summary>
    ''' Mid is 1-based and returns "" past the end, so strings shorter than 20 characters give
    ''' False. For example, a 20th character of "3" gives True and "5" gives False.
    ''' </summary>
    Public Function IsNumberPSKontract(ByVal NumberPS As String) As Boolean

        If Mid(NumberPS, 20, 1) = "1" Or Mid(NumberPS, 20, 1) = "2" Or Mid(NumberPS, 20, 1) = "3" Or Mid(NumberPS, 20, 1) = "4" Or Mid(NumberPS, 20, 1) = "9" Then
            Return True
        End If

        Return False
    End Function
    ''' <summary>
    ''' Accepts either comma or dot as the decimal mark by rewriting both to the current culture's
    ''' currency decimal separator before parsing.
    ''' </summary>
    Public Function StrToDouble(ByVal value As String) As Double
        StrToDouble = 0
        Dim numberSeporator As String = Globalization.NumberFormatInfo.CurrentInfo.CurrencyDecimalSeparator
        Dim Number As Double
        ' With a "," separator culture, "12.5" becomes "12,5" and parses to 12.5. If TryParse
        ' fails, Number keeps its default 0, which is returned.
        Double.TryParse(System.Text.RegularExpressions.Regex.Replace(value.Trim, ",|\.", numberSeporator), System.Globalization.NumberStyles.Any, System.Threading.Thread.CurrentThread.CurrentCulture, Number)
        Return Number
    End Function
    ''' <summary>
    ''' Set by CheckExcel and CheckWord, so they hold meaningful values only after the matching
    ''' check has run.
    ''' </summary>
    Public ExcelExt As String
    Public WordExt As String
    ''' <summary>
    ''' Detects Excel by starting an automation instance. It returns False when creation fails,
    ''' leaving ExcelExt at "xls".
    ''' </summary>
    Public Function CheckExcel() As Boolean
        Dim objExcel As Object

        CheckExcel = True
        ExcelExt = "xls"
        Try
            objExcel = CreateObject("Excel.Application")
        Catch ex As Exception
            objExcel = Nothing
            CheckExcel = False
            Exit Function
        End Try
        Try
            ' A Version of "16.0" parses to 16 and selects "xlsx", while "11.0" keeps "xls". Any
            ' failure while reading the version also keeps "xls".
            If StrToDouble(objExcel.Version.Trim) >= 12 Then
                ExcelExt = "xlsx"
            End If
        Catch ex As Exception
            ExcelExt = "xls"
        End Try
        ' The instance was started only for the check, so it is quit here.
        objExcel.Quit()
        objExcel = Nothing
    End Function
    ''' <summary>
    ''' Same detection as CheckExcel, for Word, choosing between "doc" and "docx" at version 12.
    ''' </summary>
    Public Function CheckWord() As Boolean
        Dim objWord As Object

        CheckWord = True
        WordExt = "doc"
        Try
            objWord = CreateObject("Word.Application")
        Catch ex As Exception
            objWord = Nothing
            CheckWord = False
            Exit Function
        End Try

        Try
            If StrToDouble(objWord.Version.Trim) >= 12 Then
                WordExt = "docx"
            End If
        Catch ex As Exception
            WordExt = "doc"
        End Try
        objWord.Quit()
        objWord = Nothing
    End Function
    ''' <summary>
    ''' Each call starts and quits Word through CheckWord before the file is shown. The trimmed name
    ''' is handed to ShowByViewerFromReestr with a zero IntPtr and False. Error messages show the
    ''' untrimmed name.
    ''' </summary>
    Public Sub ViewWinWordFile(ByVal strFileName As String)

        If Not CheckWord() Then
            Beep()
            MsgBox("На Вашем компьютере не установлен Microsoft Word.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If

        Try
            Dim sOldFile As String = strFileName.Trim
            Dim p As IntPtr
            ShowByViewerFromReestr(sOldFile, p, False)
        Catch ex As Exception
            MsgError("Ошибка при открытии файла: " & strFileName & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
        End Try
    End Sub
    ''' <summary>
    ''' Clears DS before filling but not the combo, so KOD values are appended to whatever items it
    ''' already holds. Unlike the operation-type loader, a blank date is not mapped to NULL here.
    ''' </summary>
    Public Function Read_VID_USLUG_DS(ByRef CmbVID_USLUG As System.Windows.Forms.ComboBox, ByRef DS As DataSet, ByVal sDATE_OPR As String) As Integer
        Dim i As Integer = 0
        Try
            Dim sqlCmd As New SqlClient.SqlDataAdapter("EXECUTE VID_USLUG_SELECT " & " @D_DOC = " & FormatDateForSQL(sDATE_OPR), gConString)
            DS.Clear()
            sqlCmd.SelectCommand.CommandTimeout = gCommandTimeout
            sqlCmd.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                Read_VID_USLUG_DS = 8
                MsgError("Справочник видов работ, услуг, результатов интеллектуальной деятельности пуст.", "Сообщение")
                Exit Function
            End If
            For i = 0 To DS.Tables(0).Rows.Count - 1
                CmbVID_USLUG.Items.Add(DS.Tables(0).Rows(i)("KOD"))
            Next
            Read_VID_USLUG_DS = 0
        Catch ex As Exception
            Read_VID_USLUG_DS = 16
            MsgError("Ошибка чтения информации из таблицы VID_USLUG." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as Read_VID_USLUG_DS, with no filter parameters.
    ''' </summary>
    Public Function Read_F402_KODOP_DS(ByRef Cmb As System.Windows.Forms.ComboBox, ByRef DS As DataSet) As Integer
        Dim i As Integer = 0
        Try
            Dim sqlCmd As New SqlClient.SqlDataAdapter("EXECUTE F402_KODOP_SELECT ", gConString)
            DS.Clear()
            sqlCmd.SelectCommand.CommandTimeout = gCommandTimeout
            sqlCmd.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                Read_F402_KODOP_DS = 8
                MsgError("Справочник кодов видов операций для 0409402 формы пуст.", "Сообщение")
                Exit Function
            End If
            For i = 0 To DS.Tables(0).Rows.Count - 1
                Cmb.Items.Add(DS.Tables(0).Rows(i)("KOD"))
            Next
            Read_F402_KODOP_DS = 0
        Catch ex As Exception
            Read_F402_KODOP_DS = 16
            MsgError("Ошибка чтения информации из таблицы F402_KODOP." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function
    Public Function Read_VID_DIRECTION(ByRef cmbVID_DIRECTION As System.Windows.Forms.ComboBox, ByRef DS As DataSet, ByVal sD_VAL As String, ByVal sTYPE As String) As Integer
        Dim i As Integer = 0
        Try
            Dim sqlCmd As New SqlClient.SqlDataAdapter("EXECUTE VID_DIRECTION_SELECT " & " @D_VAL      = " & FormatDateForSQL(sD_VAL) & ", @TYPE       = @TYPE", gConString)
            ' Nothing, blank text or the word NULL in any case is bound as DBNull. For example, "
            ' null " trims to "null" and becomes DBNull, while " 2 " is bound as "2".
            Dim vTYPE As String = If(sTYPE Is Nothing, "", sTYPE.Trim)
            If vTYPE.Length = 0 OrElse String.Equals(vTYPE, "NULL", StringComparison.OrdinalIgnoreCase) Then
                sqlCmd.SelectCommand.Parameters.AddWithValue("@TYPE", DBNull.Value)
            Else
                sqlCmd.SelectCommand.Parameters.AddWithValue("@TYPE", vTYPE)
            End If
            DS.Clear()
            sqlCmd.SelectCommand.CommandTimeout = gCommandTimeout
            sqlCmd.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                Read_VID_DIRECTION = 8
                MsgError("Справочник направлений платежа при оплате работ, услуг, результатов интеллектуальной деятельности пуст.", "Сообщение")
                Exit Function
            End If
            For i = 0 To DS.Tables(0).Rows.Count - 1
                cmbVID_DIRECTION.Items.Add(DS.Tables(0).Rows(i)("KOD"))
            Next
            Read_VID_DIRECTION = 0
        Catch ex As Exception
            Read_VID_DIRECTION = 16
            MsgError("Ошибка чтения информации из таблицы VID_DIRECTION." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function
    ''' <summary>
    ''' Shows NAME_TYPE rather than KOD. Combo index equals DS row index only if the combo was empty
    ''' beforehand.
    ''' </summary>
    Public Function TYPES_RESIDENTSRead(ByRef CmbTYPES As System.Windows.Forms.ComboBox, ByRef DS As DataSet) As Integer
        Dim i As Integer = 0
        Try
            Dim sqlCmd As New SqlClient.SqlDataAdapter("EXECUTE TYPES_RESIDENTS_SELECT ", gConString)
            DS.Clear()
            sqlCmd.SelectCommand.CommandTimeout = gCommandTimeout
            sqlCmd.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                TYPES_RESIDENTSRead = 8
                MsgError("Справочник типов Клиентов пуст.", "Сообщение")
                Exit Function
            End If
            For i = 0 To DS.Tables(0).Rows.Count - 1
                CmbTYPES.Items.Add(DS.Tables(0).Rows(i)("NAME_TYPE"))
            Next
            TYPES_RESIDENTSRead = 0
        Catch ex As Exception
            TYPES_RESIDENTSRead = 16
            MsgError("Ошибка чтения информации из таблицы  TYPES_RESIDENTS." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function
    ''' <summary>
    ''' Same pattern as TYPES_RESIDENTSRead for account types.
    ''' </summary>
    Public Function Types_SchetRead(ByRef CmbType As System.Windows.Forms.ComboBox, ByRef DS As DataSet) As Integer
        Dim i As Integer = 0
        Try
            Dim sqlCmd As New SqlClient.SqlDataAdapter("EXECUTE TYPES_SCHETS_SELECT ", gConString)
            DS.Clear()
            sqlCmd.SelectCommand.CommandTimeout = gCommandTimeout
            sqlCmd.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                Types_SchetRead = 8
                MsgError("Справочник видов счетов пуст.", "Сообщение")
                Exit Function
            End If
            For i = 0 To DS.Tables(0).Rows.Count - 1
                CmbType.Items.Add(DS.Tables(0).Rows(i)("NAME_TYPE"))
            Next
            Types_SchetRead = 0
        Catch ex As Exception
            Types_SchetRead = 16
            MsgError("Ошибка чтения информации из таблицы TYPES_SCHETS." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function
    ''' <summary>
    ''' Unlike the other loaders, this one has no Try block and no gConString. It returns 16 on
    ''' query failure, 8 on an empty result and 0 otherwise.
    ''' </summary>
    Public Function Read_VID_USLUG_ForCheckedListBox(ByRef ChkList As Object, ByRef DS As DataSet, Optional ByVal PR_VBK As String = "") As Integer
        Dim sn As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VID_USLUG_SELECT", CommandType.StoredProcedure)
        ' Any non-empty PR_VBK, whatever its text, sends "*". An empty string sends DBNull.
        sn.Parameters.AddWithValue("@PR_VBK", If(PR_VBK.Length > 0, "*", Convert.DBNull.Value))
        Dim er As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sn)
        ' A true Status is treated as a failed query, and er.Error is passed into the message.
        If er.Status Then
            BCCAS.Message.Error("Ошибка чтения справочника видов работ, услуг, результатов интеллектуальной деятельности.", er.Error, "")
            Return 16
        End If
        If er.DT.Rows.Count <= 0 Then
            BCCAS.Message.Error("Справочник видов работ, услуг, результатов интеллектуальной деятельности пуст.", "")
            Return 8
        End If
        For Each dr As DataRow In er.DT.Rows
            ChkList.Items.Add(dr("KOD") & " - " & dr("NAME_USLUG"))
        Next
        ' DS is ByRef, so the caller's variable is replaced with the helper's DataSet only on
        ' success. On either failure return, it is left as it was.
        DS = er.DS
        Return 0
    End Function
    ''' <summary>
    ''' DS is not cleared first, so Fill adds to any rows already present, and the items list is
    ''' built from the whole table.
    ''' </summary>
    Public Function Read_F402_KODOP_ForCheckedListBox(ByRef ChkList As Object, ByRef DS As DataSet) As Integer
        Dim i As Integer = 0
        Try
            Dim sqlCmd As New SqlClient.SqlDataAdapter("EXECUTE F402_KODOP_SELECT ", gConString)
            sqlCmd.SelectCommand.CommandTimeout = gCommandTimeout
            sqlCmd.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                Read_F402_KODOP_ForCheckedListBox = 8
                MsgError("Справочник кодов видов операций для 0409402 формы пуст.", "Сообщение")
                Exit Function
            End If
            For i = 0 To DS.Tables(0).Rows.Count - 1
                ChkList.Items.Add(DS.Tables(0).Rows(i)("KOD") & " - " & DS.Tables(0).Rows(i)("NAMEOP"))
            Next
            Read_F402_KODOP_ForCheckedListBox = 0
        Catch ex As Exception
            Read_F402_KODOP_ForCheckedListBox = 16
            MsgError("Ошибка чтения информации из таблицы F402_KODOP." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function
    Public Function Read_Schet_For_Otchet_With_DS(ByRef CmbSchet As System.Windows.Forms.ComboBox, ByVal RESIDENT_ID As Integer, ByRef DS As DataSet) As Integer
        ' A non-positive RESIDENT_ID runs no query, only clears the combo, and returns the default
        ' 0. DS is left untouched.
        If RESIDENT_ID > 0 Then
            Try
                Dim sqlCmd As New SqlClient.SqlDataAdapter("EXECUTE SCHET_SELECT " & " @BANK_ID     = " & gBANK_ID & ", @RESIDENT_ID = " & RESIDENT_ID, gConString)
                sqlCmd.SelectCommand.CommandTimeout = gCommandTimeout
                sqlCmd.Fill(DS)
                ' An empty account list returns 8 without a message, unlike the other loaders.
                If DS.Tables(0).Rows.Count <= 0 Then
                    Read_Schet_For_Otchet_With_DS = 8
                    Exit Function
                End If
                For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
                    CmbSchet.Items.Add(DS.Tables(0).Rows(i)("N_SCHET").ToString().Trim())
                Next
                Read_Schet_For_Otchet_With_DS = 0
            Catch ex As Exception
                Read_Schet_For_Otchet_With_DS = 16
                MsgError("Ошибка чтения информации из таблицы  SCHET." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            Finally
                gConString.Close()
            End Try
        Else
            CmbSchet.Items.Clear()
        End If
    End Function
End Module
