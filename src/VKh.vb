' Gives the rest of the program small database helpers that run stored procedures and return one
' value, a list or a success flag. Most of them follow the same pattern. They build a
' SqlDataAdapter on the shared connection gConString, scope the call to the current bank through
' gBANK_ID, fill a DataSet and read its first table. Inside their Try blocks, exceptions are shown
' through MsgError, and gConString is closed in Finally, so the caller gets a fallback such as 0,
' an empty string or False. The report-settings helpers share TunerReportsParamValue to send blank
' or "NULL" text as a database NULL, and IsPS_138I builds on Read_PS_REKV_by_ID.
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports System.Runtime.InteropServices

Partial Module VK

    ''' <summary>
    ''' Asks the database procedure for the date that lies workDaysCount working days before
    ''' startDate for the current bank. It uses the BCCAS command helpers rather than gConString.
    ''' </summary>
    Public Function DATE_MINUS_WORK_DAYS(ByVal workDaysCount As Integer, ByVal startDate As Date) As Date
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.DATE_MINUS_WORK_DAYS_DATETIME", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@N_DAYS", workDaysCount)
        cmd.Parameters.AddWithValue("@DATE", startDate)
        ' ExecuteFunction runs the procedure as a scalar function, declaring its return value as
        ' SqlDbType.DateTime, and reports success or failure through Status instead of throwing.
        Dim res As BCCAS.Security.ExecuteFunctionInfo = BCCAS.Security.Sql.ExecuteFunction(cmd, SqlDbType.DateTime)
        If res.Status = BCCAS.Security.ExecuteCommandStatus.Succeeded Then
            DATE_MINUS_WORK_DAYS = CType(res.ReturnValue, Date)
        Else
            BCCAS.Message.Error("Ошибка при выполнении функции DATE_MINUS_WORK_DAYS_DATETIME.", res.Error, "Сообщение об ошибке")
            ' Date.MinValue is the failure result after the error message, so callers must test
            ' for it before using the date.
            Return Date.MinValue
        End If
    End Function

    ''' <summary>
    ''' Fills cmb with one column of every row that the UPOLNOMB select procedure returns. DS is
    ''' left holding the full result for the caller. NameField chooses the column, and NameForm
    ''' chooses which procedure parameter is set to "*".
    ''' </summary>
    Public Sub ReadUpolnomB(ByRef cmb As ComboBox, ByRef DS As DataSet,
                            ByVal NameField As String,
                            ByVal NameForm As String)
        '****************************************************************
        'Предназначение - чтение информации из таблицы UPOLNOMB
        '****************************************************************

        Dim cmd As SqlClient.SqlDataAdapter
        Dim i As Integer

        ' The list is cleared before the Try, so a failed query leaves an empty combo box rather
        ' than stale entries.
        cmb.Items.Clear()

        Try
            cmd = New SqlClient.SqlDataAdapter("UPOLNOMB_SELECT_181", gConString)
            cmd.SelectCommand.CommandType = CommandType.StoredProcedure
            cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' The parameter name is built from NameForm. For example, NameForm " ABC " becomes
            ' "@ABC" with the value "*", alongside BLOCK_STATUS 0.
            cmd.SelectCommand.Parameters.AddWithValue("@" & NameForm.Trim, "*")
            cmd.SelectCommand.Parameters.AddWithValue("@BLOCK_STATUS", 0)
            ' Fill adds rows to tables that already exist in DS, so the DataSet is cleared first
            ' to keep rows from an earlier call out of the combo box.
            Call DS.Clear()

            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    ' NameField is trimmed and upper-cased, so "fio " matches FIO. An unknown name
                    ' adds nothing and shows the programmer message once for every returned row,
                    ' because the check sits inside the loop.
                    Select Case NameField.Trim.ToUpper
                        Case "FIO".ToUpper
                            cmb.Items.Add(DS.Tables(0).Rows(i).Item("FIO"))
                        Case "DOL".ToUpper
                            cmb.Items.Add(DS.Tables(0).Rows(i).Item("DOL"))
                        Case "N_PECH".ToUpper
                            cmb.Items.Add(DS.Tables(0).Rows(i).Item("N_PECH"))
                        Case "PRIM".ToUpper
                            cmb.Items.Add(DS.Tables(0).Rows(i).Item("PRIM"))
                        Case "TEL".ToUpper
                            cmb.Items.Add(DS.Tables(0).Rows(i).Item("TEL"))
                        Case Else
                            MsgBox("Реквизит " & NameField & " отсутствует в процедуре ReadUpolnomB.",
                                    MsgBoxStyle.Information,
                                    "Сообщение для программистов")
                    End Select
                Next
            End If

        Catch exCMD As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbCrLf &
                     exCMD.ToString, "Сообщение об ошибке")
        Finally
            ' Closing in Finally returns the shared connection to the closed state on both success
            ' and failure.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the trimmed INI value, giving a bank-specific key priority over the plain key, and
    ''' returns "" when neither has text.
    ''' </summary>
    Public Function ReadValueFromSetFileByBank_ID(ByVal Name As String) As String
        '*****************************************************************************
        'Предназние : Читаем по имени (Name) значение из INI-файла
        '             Вначале читаем идентификатор банка + Name 
        '             если его нет то читаем просто Name
        '*****************************************************************************
        Dim Value As String = ""

        ReadValueFromSetFileByBank_ID = ""

        On Error Resume Next
        ' For gBANK_ID 5 and Name "PATH", the key read here is "5_PATH". Any error is ignored, so
        ' Value stays "" and the plain key is tried next.
        Value = GetPrivateIni(gAppName, gBANK_ID.ToString & "_" & Name, gBCCASSETFileName)
        On Error GoTo 0

        ' A value made only of spaces counts as missing, so it falls through to the plain key as
        ' well.
        If Value.Trim.Length > 0 Then
            ReadValueFromSetFileByBank_ID = Value.Trim
        Else
            On Error Resume Next
            Value = GetPrivateIni(gAppName, Name, gBCCASSETFileName)
            On Error GoTo 0

            If Value.Trim.Length > 0 Then
                ReadValueFromSetFileByBank_ID = Value.Trim
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns the NPP column of the first row from SPR_RUB_DEF_NPP for the given resident and
    ''' SPR_ID. It returns 0 when there is no row, when NPP is NULL or when the query fails.
    ''' </summary>
    Public Function DEF_SPR_RUB_NPP_BY_SPR_ID(ByVal RESIDENT_ID As Integer,
                                              ByVal SPR_ID As Integer) As Integer
        Dim DS As New DataSet
        Dim CMD As SqlClient.SqlDataAdapter

        DEF_SPR_RUB_NPP_BY_SPR_ID = 0

        Try
            ' The three integer values are written straight into the EXECUTE text, and the command
            ' runs as plain text on gConString.
            CMD = New SqlClient.SqlDataAdapter("EXECUTE SPR_RUB_DEF_NPP " &
                                               " @BANK_ID     = " & gBANK_ID &
                                               ", @RESIDENT_ID = " & RESIDENT_ID.ToString &
                                               ", @SPR_ID	    = " & SPR_ID.ToString,
                                               gConString)
            CMD.SelectCommand.CommandTimeout = gCommandTimeout
            CMD.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then
                If Not Convert.IsDBNull(DS.Tables(0).Rows(0).Item("NPP")) Then
                    DEF_SPR_RUB_NPP_BY_SPR_ID = CType(DS.Tables(0).Rows(0).Item("NPP"), Integer)
                End If
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы SPR_RUB." & vbCrLf &
                     ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Replaces arRESIDENT_ID with the RESIDENT_ID values that TUNER_REPORTS_SELECT returns for the
    ''' current bank, the current user and sReportName. The values keep the result order and are
    ''' held as strings.
    ''' </summary>
    Public Sub ReadTunerReports(ByRef arRESIDENT_ID() As String, ByVal sReportName As String)
        Dim i As Integer
        Dim DS As New DataSet
        Dim CMD As SqlClient.SqlDataAdapter

        Try
            ' The array is reset first, so with zero rows the caller gets a single element that is
            ' Nothing. The same happens if the query fails after this line.
            ReDim arRESIDENT_ID(0)

            CMD = New SqlClient.SqlDataAdapter("EXECUTE TUNER_REPORTS_SELECT " &
                                               " @BANK_ID       = " & gBANK_ID.ToString &
                                               ",  @UID           = " & BCCAS.Current.User.UID.ToString &
                                               ",  @REPORT_NAME   = @REPORT_NAME",
                                               gConString)
            ' If maps a Nothing report name to "", so the parameter always has a value.
            CMD.SelectCommand.Parameters.AddWithValue("@REPORT_NAME", If(sReportName, ""))
            CMD.SelectCommand.CommandTimeout = gCommandTimeout
            CMD.Fill(DS)

            For i = 0 To DS.Tables(0).Rows.Count - 1
                ' The array grows by one slot for each row. After three rows it has indices 0 to
                ' 2.
                ReDim Preserve arRESIDENT_ID(i)
                arRESIDENT_ID(i) = DS.Tables(0).Rows(i).Item("RESIDENT_ID").ToString
            Next

        Catch ex As Exception
            MsgError("Ошибка при чтение информации из настроечной таблицы отчетов." & vbCrLf & ex.Message.ToString,
                     "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the current user's settings rows for sReportName. It returns True only when the
    ''' procedure's result row has RC equal to "0".
    ''' </summary>
    Public Function TunerReportsDelete(ByVal sReportName As String) As Boolean
        Dim DS As New DataSet
        Dim CMD As SqlClient.SqlDataAdapter

        TunerReportsDelete = False

        Try
            CMD = New SqlClient.SqlDataAdapter("EXECUTE TUNER_REPORTS_DELETE " &
                                               " @BANK_ID       = " & gBANK_ID.ToString &
                                               ",  @UID           = " & BCCAS.Current.User.UID.ToString &
                                               ",  @REPORT_NAME   = @REPORT_NAME" &
                                               ",  @RC            = 0 ",
                                               gConString)
            CMD.SelectCommand.Parameters.AddWithValue("@REPORT_NAME", If(sReportName, ""))
            CMD.SelectCommand.CommandTimeout = gCommandTimeout
            CMD.Fill(DS)

            ' An empty result makes Rows(0) throw. The Catch below then shows the error and the
            ' function returns False.
            If DS.Tables(0).Rows(0).Item("RC").ToString = "0" Then
                TunerReportsDelete = True
            Else
                MsgBox("Ошибка при удалении информации из настроечной таблицы отчетов.", MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            MsgError("Ошибка при удалении информации из настроечной таблицы отчетов." & vbCrLf & ex.Message.ToString,
                     "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Deletes the settings rows for sReportName that are narrowed by a resident and a group, with
    ''' the same RC = "0" success rule as TunerReportsDelete.
    ''' </summary>
    Public Function TunerReportsDeleteByResidets(ByVal sReportName As String,
                                                 ByVal sRESIDENT_ID As String,
                                                 ByVal sGROUP_ID As String) As Boolean
        Dim DS As New DataSet
        Dim CMD As SqlClient.SqlDataAdapter

        TunerReportsDeleteByResidets = False

        ' A blank resident or group becomes the text "NULL". TunerReportsParamValue then turns
        ' that into DBNull.Value, so blank and "NULL" input reach the procedure the same way.
        sRESIDENT_ID = IIf(sRESIDENT_ID.Trim.Length = 0, "NULL", sRESIDENT_ID)
        sGROUP_ID = IIf(sGROUP_ID.Trim.Length = 0, "NULL", sGROUP_ID)

        Try
            CMD = New SqlClient.SqlDataAdapter("EXECUTE TUNER_REPORTS_DELETE_BY_RESIDENTS " &
                                               " @BANK_ID       = " & gBANK_ID.ToString &
                                               ",  @UID           = " & BCCAS.Current.User.UID.ToString &
                                               ",  @REPORT_NAME   = @REPORT_NAME" &
                                               ",  @RESIDENT_ID   = @RESIDENT_ID" &
                                               ",  @GROUP_ID      = @GROUP_ID" &
                                               ",  @RC            = 0 ",
                                               gConString)
            CMD.SelectCommand.Parameters.AddWithValue("@REPORT_NAME", If(sReportName, ""))
            CMD.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", TunerReportsParamValue(sRESIDENT_ID))
            CMD.SelectCommand.Parameters.AddWithValue("@GROUP_ID", TunerReportsParamValue(sGROUP_ID))
            CMD.SelectCommand.CommandTimeout = gCommandTimeout
            CMD.Fill(DS)

            If DS.Tables(0).Rows(0).Item("RC").ToString = "0" Then
                TunerReportsDeleteByResidets = True
            Else
                MsgBox("Ошибка при удалении информации из настроечной таблицы отчетов.", MsgBoxStyle.Exclamation)
            End If

        Catch ex As Exception
            MsgError("Ошибка при удалении информации из настроечной таблицы отчетов." & vbCrLf & ex.Message.ToString,
                     "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Adds one settings row tying a resident, and optionally a group and a PS_ID, to sReportName
    ''' for the current user. The optional arguments default to "NULL", which is sent as a database
    ''' NULL.
    ''' </summary>
    Public Function TunerReportsInsert(ByVal sRESIDENT_ID As String,
                                       ByVal sReportName As String,
                                       Optional ByVal sGROUP_ID As String = "NULL",
                                       Optional ByVal sPS_ID As String = "NULL") As Boolean
        Dim DS As New DataSet
        Dim CMD As SqlClient.SqlDataAdapter

        TunerReportsInsert = False

        Try
            CMD = New SqlClient.SqlDataAdapter("EXECUTE TUNER_REPORTS_INSERT " &
                                               " @BANK_ID       = " & gBANK_ID.ToString &
                                               ",  @UID           = " & BCCAS.Current.User.UID.ToString &
                                               ",  @REPORT_NAME   = @REPORT_NAME" &
                                               ",  @RESIDENT_ID   = @RESIDENT_ID" &
                                               ",  @GROUP_ID      = @GROUP_ID" & ", " &
                                               " @PS_ID         = @PS_ID" & ", " &
                                               " @RC            = 0 ",
                                               gConString)
            CMD.SelectCommand.Parameters.AddWithValue("@REPORT_NAME", If(sReportName, ""))
            CMD.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", TunerReportsParamValue(sRESIDENT_ID))
            CMD.SelectCommand.Parameters.AddWithValue("@GROUP_ID", TunerReportsParamValue(sGROUP_ID))
            CMD.SelectCommand.Parameters.AddWithValue("@PS_ID", TunerReportsParamValue(sPS_ID))
            CMD.SelectCommand.CommandTimeout = gCommandTimeout
            CMD.Fill(DS)

            ' A non-zero RC leaves the result False without any message, unlike the two delete
            ' helpers, so the caller must react to False itself.
            If DS.Tables(0).Rows(0).Item("RC").ToString = "0" Then
                TunerReportsInsert = True
            End If

        Catch ex As Exception
            MsgError("Ошибка при добавлении информации в настроечную таблицу отчетов." & vbCrLf & ex.Message.ToString,
                     "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Converts text for a nullable parameter. Nothing, whitespace or "null" in any letter case
    ''' gives DBNull.Value, and anything else is returned untrimmed, so " 12 " is sent as " 12 ".
    ''' </summary>
    Private Function TunerReportsParamValue(ByVal Value As String) As Object
        If Value Is Nothing OrElse Value.Trim.Length = 0 OrElse Value.Trim.ToUpper = "NULL" Then
            Return DBNull.Value
        End If
        Return Value
    End Function

    ''' <summary>
    ''' Answers True when the PS row's PRIZ_138 field is "1". A missing row, a NULL field or a
    ''' failed read gives "" from Read_PS_REKV_by_ID, and therefore False.
    ''' </summary>
    Public Function IsPS_138I(RESIDENT_ID As String, PS_ID As String) As Boolean

        ' The CInt conversions run outside any Try, so non-numeric RESIDENT_ID or PS_ID text
        ' throws to the caller instead of showing a message.
        If Read_PS_REKV_by_ID(CInt(RESIDENT_ID), CInt(PS_ID), "PRIZ_138").ToString = "1" Then
            IsPS_138I = True
        Else
            IsPS_138I = False
        End If
    End Function

    ''' <summary>
    ''' Reads one certificate row from the table named by TypeSPR and returns True only when its
    ''' PRIZ_138 field is "1".
    ''' </summary>
    Public Function IsSPR_138I(RESIDENT_ID As String, SPR_ID As String, TypeSPR As String, Optional PS_ID As String = "") As Boolean
        Dim CMD As String = ""
        Dim DS As New DataSet
        Dim CMD_SDA As SqlDataAdapter

        IsSPR_138I = False

        Try
            ' TypeSPR is matched case-sensitively against exactly two names. Any other value shows
            ' the programmer message and returns False.
            Select Case TypeSPR
                Case "SPR_CONFIRM"
                    CMD = "EXECUTE SPR_CONFIRM_SELECT_BY_ID " &
                          " @BANK_ID     = " & gBANK_ID &
                          ", @RESIDENT_ID = @RESIDENT_ID" &
                          ", @PS_ID       = @PS_ID" &
                          ", @SPR_ID      = @SPR_ID"
                Case "SPR_VAL_OPR"
                    CMD = "EXECUTE SPR_VAL_OPR_SELECT_BY_ID " &
                          " @BANK_ID     = " & gBANK_ID &
                          ", @RESIDENT_ID = @RESIDENT_ID" &
                          ", @SPR_ID      = @SPR_ID"
                Case Else
                    MsgBox("Не определен тип справки в функции IsSPR_138I", MsgBoxStyle.Exclamation, "Сообщение для программистов.")
                    ' Exit Function inside the Try still runs the Finally block, so gConString is
                    ' closed on this path too.
                    Exit Function
            End Select

            CMD_SDA = New SqlDataAdapter(CMD, gConString)
            CMD_SDA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            CMD_SDA.SelectCommand.Parameters.AddWithValue("@PS_ID", If(PS_ID, ""))
            ' All three parameters are added whichever command text was chosen. The SPR_VAL_OPR
            ' text does not refer to @PS_ID.
            CMD_SDA.SelectCommand.Parameters.AddWithValue("@SPR_ID", SPR_ID)
            CMD_SDA.SelectCommand.CommandTimeout = gCommandTimeout
            CMD_SDA.Fill(DS)

            ' With no rows, the initial False stands.
            If DS.Tables(0).Rows.Count > 0 Then
                If DS.Tables(0).Rows(0).Item("PRIZ_138").ToString = "1" Then
                    IsSPR_138I = True
                Else
                    IsSPR_138I = False
                End If
            End If

        Catch exSDA As Exception
            MsgError("Ошибка чтения информации из таблицы " & TypeSPR & "." & vbCrLf & _
                      exSDA.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Runs the same lookup as IsSPR_138I but adds conditions on the submission dates and on the
    ''' correction fields. PRIZ_138 "1" is still required.
    ''' </summary>
    Public Function IsSPR_138I_3865U(RESIDENT_ID As String, SPR_ID As String, TypeSPR As String, Optional PS_ID As String = "") As Boolean
        Dim CMD As String = ""
        Dim DS As New DataSet
        Dim CMD_SDA As SqlDataAdapter

        IsSPR_138I_3865U = False

        Try
            Select Case TypeSPR
                Case "SPR_CONFIRM"
                    CMD = "EXECUTE SPR_CONFIRM_SELECT_BY_ID " &
                          " @BANK_ID     = " & gBANK_ID &
                          ", @RESIDENT_ID = @RESIDENT_ID" &
                          ", @PS_ID       = @PS_ID" &
                          ", @SPR_ID      = @SPR_ID"
                Case "SPR_VAL_OPR"
                    CMD = "EXECUTE SPR_VAL_OPR_SELECT_BY_ID " &
                          " @BANK_ID     = " & gBANK_ID &
                          ", @RESIDENT_ID = @RESIDENT_ID" &
                          ", @SPR_ID      = @SPR_ID"
                Case Else
                    MsgBox("Не определен тип справки в функции IsSPR_138I_3865U", MsgBoxStyle.Exclamation, "Сообщение для программистов.")
                    Exit Function
            End Select

            CMD_SDA = New SqlDataAdapter(CMD, gConString)
            CMD_SDA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            CMD_SDA.SelectCommand.Parameters.AddWithValue("@PS_ID", If(PS_ID, ""))
            CMD_SDA.SelectCommand.Parameters.AddWithValue("@SPR_ID", SPR_ID)
            CMD_SDA.SelectCommand.CommandTimeout = gCommandTimeout
            CMD_SDA.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then
                If DS.Tables(0).Rows(0).Item("PRIZ_138").ToString = "1" Then
                    ' D_PRED_BANK takes priority. When it is present, only its date decides the
                    ' result, and the KOR check is never reached.
                    If Not Convert.IsDBNull(DS.Tables(0).Rows(0).Item("D_PRED_BANK")) Then
                        ' Both sides are formatted as dd.MM.yyyy and passed through
                        ' Common.FormatDateForEqual before the >= comparison against the fixed
                        ' cutoff. The date is on or after the cutoff when this comparison holds.
                        If Common.FormatDateForEqual(Format(DS.Tables(0).Rows(0).Item("D_PRED_BANK"), "dd.MM.yyyy")) >= Common.FormatDateForEqual("28.12.2015") Then
                            IsSPR_138I_3865U = True
                        End If
                    ElseIf Not Convert.IsDBNull(DS.Tables(0).Rows(0).Item("D_PRED")) Then
                        If Common.FormatDateForEqual(Format(DS.Tables(0).Rows(0).Item("D_PRED"), "dd.MM.yyyy")) >= Common.FormatDateForEqual("28.12.2015") Then
                            IsSPR_138I_3865U = True
                        ElseIf Not Convert.IsDBNull(DS.Tables(0).Rows(0).Item("KOR")) And Not Convert.IsDBNull(DS.Tables(0).Rows(0).Item("N_KOR")) Then
                            IsSPR_138I_3865U = True
                        End If
                    ElseIf Not Convert.IsDBNull(DS.Tables(0).Rows(0).Item("KOR")) And Not Convert.IsDBNull(DS.Tables(0).Rows(0).Item("N_KOR")) Then
                        IsSPR_138I_3865U = True
                    End If
                Else
                    IsSPR_138I_3865U = False
                End If
            End If

        Catch exSDA As Exception
            MsgError("Ошибка чтения информации из таблицы " & TypeSPR & "." & vbCrLf &
                      exSDA.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the NPP column of the first row from SPR_CONFIRM_DEF_NPP_BY_SPR_ID for the given
    ''' resident, PS_ID and SPR_ID. It returns 0 on no row, NULL or error.
    ''' </summary>
    Public Function DEF_SPR_CONFIRM_NPP_BY_SPR_ID(ByVal RESIDENT_ID As Integer,
                                                  ByVal PS_ID As Integer,
                                                  ByVal SPR_ID As Integer) As Integer
        Dim DS As New DataSet
        Dim CMD As SqlClient.SqlDataAdapter

        DEF_SPR_CONFIRM_NPP_BY_SPR_ID = 0

        Try
            ' @NPP is passed as a literal 0. The result is taken from the NPP column of the
            ' returned row, not from this parameter.
            CMD = New SqlClient.SqlDataAdapter("EXECUTE SPR_CONFIRM_DEF_NPP_BY_SPR_ID " &
                                               " @BANK_ID     = " & gBANK_ID &
                                               ", @RESIDENT_ID = " & RESIDENT_ID.ToString &
                                               ", @PS_ID       = " & PS_ID.ToString &
                                               ", @SPR_ID	    = " & SPR_ID.ToString &
                                               ", @NPP  	    = 0 ",
                                               gConString)
            CMD.SelectCommand.CommandTimeout = gCommandTimeout
            CMD.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then
                If Not Convert.IsDBNull(DS.Tables(0).Rows(0).Item("NPP")) Then
                    DEF_SPR_CONFIRM_NPP_BY_SPR_ID = CType(DS.Tables(0).Rows(0).Item("NPP"), Integer)
                End If
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & vbCrLf &
                     ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns the raw value of column REKV from the PS row for the given resident and PS_ID. It
    ''' returns "" when there is no row, the value is NULL or the read fails, so the result type is
    ''' Object.
    ''' </summary>
    Public Function Read_PS_REKV_by_ID(ByVal RESIDENT_ID As Integer,
                                       ByVal PS_ID As Integer,
                                       ByVal REKV As String) As Object
        Dim DS As New DataSet
        Dim CMD As SqlClient.SqlDataAdapter

        Read_PS_REKV_by_ID = ""

        Try
            CMD = New SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_BY_ID " &
                                               " @BANK_ID     = " & gBANK_ID &
                                               ", @RESIDENT_ID = " & RESIDENT_ID.ToString &
                                               ", @PS_ID       = " & PS_ID.ToString,
                                               gConString)
            CMD.SelectCommand.CommandTimeout = gCommandTimeout
            CMD.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then
                ' REKV is used as a column name. A name that the result does not contain throws
                ' inside the Try, which shows the error and yields "".
                If Not Convert.IsDBNull(DS.Tables(0).Rows(0).Item(REKV)) Then
                    Read_PS_REKV_by_ID = DS.Tables(0).Rows(0).Item(REKV)
                End If
            End If

        Catch ex As Exception
            ' The result is reset here because an exception raised after the value was assigned
            ' would otherwise leave that value as the return.
            Read_PS_REKV_by_ID = ""
            MsgError("Ошибка чтения информации из таблицы PS." & vbCrLf &
                     ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns the raw value of column REKV from the DOGOVOR row selected by resident, DOG_ID and
    ''' DOG_NPP. It uses the same "" fallback for a missing row, a NULL value or an error.
    ''' </summary>
    Public Function Read_DOGOVOR_REKV_by_ID(ByVal RESIDENT_ID As Integer,
                                            ByVal DOG_ID As Integer,
                                            ByVal DOG_NPP As Integer,
                                            ByVal REKV As String) As Object
        Dim DS As New DataSet
        Dim CMD As SqlClient.SqlDataAdapter

        Read_DOGOVOR_REKV_by_ID = ""

        Try
            CMD = New SqlClient.SqlDataAdapter("EXECUTE DOGOVOR_SELECT_BY_NPP " &
                                               " @BANK_ID     = " & gBANK_ID &
                                               ", @RESIDENT_ID = " & RESIDENT_ID.ToString &
                                               ", @DOG_ID      = " & DOG_ID.ToString &
                                               ", @DOG_NPP     = " & DOG_NPP.ToString,
                                               gConString)
            CMD.SelectCommand.CommandTimeout = gCommandTimeout
            CMD.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then
                If Not Convert.IsDBNull(DS.Tables(0).Rows(0).Item(REKV)) Then
                    Read_DOGOVOR_REKV_by_ID = DS.Tables(0).Rows(0).Item(REKV)
                End If
            End If

        Catch ex As Exception
            Read_DOGOVOR_REKV_by_ID = ""
            MsgError("Ошибка чтения информации из таблицы DOGOVOR." & vbCrLf &
                     ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

End Module
