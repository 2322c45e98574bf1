' Reads contract lists, PS records, named setting values and dates for the current gBANK_ID from
' stored procedures and SQL functions, and hands the results to combo boxes, caller DataSets or
' return values. Each data method builds a SqlDataAdapter on the shared gConString, applies
' gCommandTimeout, runs Fill, inspects only the first result table, and closes gConString in a
' Finally block on every exit. The list readers return 0 when rows were loaded, 8 when there were
' none and 16 on an exception. The string and Boolean readers fall back to an empty string or
' False. Most methods report failures through MsgError.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data

Partial Module VK
    ''' <summary>
    ''' Loads contracts for a resident through DOGOVOR_SELECT into DS and appends one caption per
    ''' row to Cmb. It returns 0, 8 or 16 in the same way as Read_PS_O_CLOSE. When RESIDENT_ID is
    ''' zero or negative, no query runs, Cmb is cleared and the result is 0. Rows are appended
    ''' without clearing Cmb first, so the caller must clear it if the list should not grow.
    ''' </summary>
    Function Read_DOGOVORS_BY_RESIDENT_ID2(ByRef Cmb As ComboBox, ByRef DS As DataSet, RESIDENT_ID As Int32, VID_KONTR As String) As Integer
        If RESIDENT_ID > 0 Then
            Try
                ' BANK_ID and RESIDENT_ID are numeric and are concatenated into the command text,
                ' while VID_KONTR is bound as a parameter.
                Dim MyDataAdapter As New System.Data.SqlClient.SqlDataAdapter("EXECUTE DOGOVOR_SELECT  @BANK_ID     = " & gBANK_ID.ToString & ", @RESIDENT_ID = " & RESIDENT_ID.ToString & ", @VID_KONTR   = @VID_KONTR", gConString)
                MyDataAdapter.SelectCommand.Parameters.AddWithValue("@VID_KONTR", VID_KONTR.ToString)
                MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout

                Dim i As Int32

                ' Clearing DS first removes rows left by an earlier call, so the combo indices
                ' line up with DS.Tables(0) rows.
                DS.Clear()
                MyDataAdapter.Fill(DS)


                ' When there are no rows, the method returns 8 and leaves Cmb untouched.
                If DS.Tables(0).Rows.Count <= 0 Then
                    Return (8)
                Else
                    For i = 0 To DS.Tables(0).Rows.Count - 1
                        ' Rows whose trimmed VID_KONTR is "5" or "6" are labelled "Договор", and
                        ' all others "Контракт". For example, N_KONTR "12 " and NAMEP " Alpha" on
                        ' a "5" row give "Договор № 12  от <D_KONTR as dd.MM.yyyy>  с Alpha".
                        If DS.Tables(0).Rows(i).Item("VID_KONTR").ToString.Trim = "5" Or DS.Tables(0).Rows(i).Item("VID_KONTR").ToString.Trim = "6" Then
                            Cmb.Items.Add("Договор № " + DS.Tables(0).Rows(i).Item("N_KONTR").ToString.Trim + "  от " + Format(DS.Tables(0).Rows(i).Item("D_KONTR"), "dd.MM.yyyy") + "  с " + DS.Tables(0).Rows(i).Item("NAMEP").ToString.Trim)
                        Else
                            Cmb.Items.Add("Контракт № " + DS.Tables(0).Rows(i).Item("N_KONTR").ToString.Trim + "  от " + Format(DS.Tables(0).Rows(i).Item("D_KONTR"), "dd.MM.yyyy") + "  с " + DS.Tables(0).Rows(i).Item("NAMEP").ToString.Trim)
                        End If

                    Next i
                    Return (0)
                End If

            Catch ex As Exception
                Call MsgError("Ошибка чтения информации из таблицы  DOGOVOR." + vbCrLf + ex.ToString, "Сообщение об ошибке")
                Return (16)
            Finally
                ' The Finally block runs even after the Return statements inside Try, so the
                ' shared connection is closed on success, on an empty result and on an error.
                gConString.Close()
            End Try
        Else
            Cmb.Items.Clear()
        End If
        Return (0)
    End Function

    ''' <summary>
    ''' Works the same way as Read_DOGOVORS_BY_RESIDENT_ID2, but calls DOGOVOR_SELECT_BY_VID_KONTR
    ''' and has its own handling of an empty kind filter. It uses the same return codes, the same
    ''' captions and the same cleared combo when RESIDENT_ID is not positive.
    ''' </summary>
    Function Read_DOGOVORS_BY_RESIDENT_ID_AND_VID_KONTR(ByRef Cmb As ComboBox, ByRef DS As DataSet, RESIDENT_ID As Int32, VID_KONTR As String) As Integer
        If RESIDENT_ID > 0 Then ' если определен код
            Try
                Dim MyDataAdapter As New System.Data.SqlClient.SqlDataAdapter("EXECUTE DOGOVOR_SELECT_BY_VID_KONTR  @BANK_ID     = " & gBANK_ID.ToString & ", @RESIDENT_ID = " & RESIDENT_ID.ToString & ", @VID_KONTR   = @VID_KONTR", gConString)
                ' An empty VID_KONTR is sent as SQL NULL rather than as an empty string, so the
                ' filtering for that case is left to the stored procedure.
                MyDataAdapter.SelectCommand.Parameters.AddWithValue("@VID_KONTR", IIf(VID_KONTR = "", DBNull.Value, VID_KONTR.ToString))
                MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout

                Dim i As Int32

                DS.Clear()
                MyDataAdapter.Fill(DS)

                If DS.Tables(0).Rows.Count <= 0 Then
                    Return (8)
                Else
                    For i = 0 To DS.Tables(0).Rows.Count - 1
                        If DS.Tables(0).Rows(i).Item("VID_KONTR").ToString.Trim = "5" Or DS.Tables(0).Rows(i).Item("VID_KONTR").ToString.Trim = "6" Then
                            Cmb.Items.Add("Договор № " + DS.Tables(0).Rows(i).Item("N_KONTR").ToString.Trim + "  от " + Format(DS.Tables(0).Rows(i).Item("D_KONTR"), "dd.MM.yyyy") + "  с " + DS.Tables(0).Rows(i).Item("NAMEP").ToString.Trim)
                        Else
                            Cmb.Items.Add("Контракт № " + DS.Tables(0).Rows(i).Item("N_KONTR").ToString.Trim + "  от " + Format(DS.Tables(0).Rows(i).Item("D_KONTR"), "dd.MM.yyyy") + "  с " + DS.Tables(0).Rows(i).Item("NAMEP").ToString.Trim)
                        End If
                    Next i
                    Return (0)
                End If

            Catch ex As Exception
                Call MsgError("Ошибка чтения информации из таблицы  DOGOVOR." + vbCrLf + ex.ToString, "Сообщение об ошибке")
                Return (16)
            Finally
                gConString.Close()
            End Try
        Else
            Cmb.Items.Clear()
        End If
        Return (0)
    End Function
    Function Read_PS_For_Otchet_DS(ByRef CmbPS As ComboBox, ByRef DS As DataSet, RESIDENT_ID As Int32) As Integer
        If RESIDENT_ID > 0 Then
            Try
                Dim MyDataAdapter As New System.Data.SqlClient.SqlDataAdapter("EXECUTE PS_SELECT  @BANK_ID     = " & gBANK_ID & ", " & _
                                                                               "@RESIDENT_ID = " & RESIDENT_ID & ", " & _
                                                                               "@TYPE        = 0", gConString)

                MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                DS.Clear()
                MyDataAdapter.Fill(DS)
                If DS.Tables(0).Rows.Count <= 0 Then
                    Return (8)
                Else
                    Dim i As Int32
                    For i = 0 To DS.Tables(0).Rows.Count - 1
                        CmbPS.Items.Add(DS.Tables(0).Rows(i).Item("N_PS").ToString.Trim)
                    Next i
                    Return (0)
                End If

            Catch ex As Exception
                Call MsgError("Ошибка чтения информации из таблицы  PS." + vbCrLf + ex.ToString, "Сообщение об ошибке")
                Return (16)
            Finally
                gConString.Close()
            End Try
        Else
            CmbPS.Items.Clear()
        End If
        Return (0)
    End Function
    ''' <summary>
    ''' Does the same as Read_PS_For_Otchet_DS but calls PS_SELECT_BY_VID_KONTR. An empty VID_KONTR
    ''' is passed as NULL.
    ''' </summary>
    Function Read_PS_BY_RESIDENT_ID_AND_VID_KONTR(ByRef CmbPS As ComboBox, ByRef DS As DataSet, RESIDENT_ID As Int32, VID_KONTR As String) As Integer
        If RESIDENT_ID > 0 Then
            Try
                Dim MyDataAdapter As New System.Data.SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_BY_VID_KONTR  @BANK_ID     = " & gBANK_ID & ", " & _
                                                                              "@RESIDENT_ID = " & RESIDENT_ID & ", " & _
                                                                              "@VID_KONTR   = @VID_KONTR", gConString)
                MyDataAdapter.SelectCommand.Parameters.AddWithValue("@VID_KONTR", IIf(VID_KONTR = "", DBNull.Value, VID_KONTR.ToString))


                MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                DS.Clear()
                MyDataAdapter.Fill(DS)
                If DS.Tables(0).Rows.Count <= 0 Then
                    Return (8)
                Else
                    Dim i As Int32
                    For i = 0 To DS.Tables(0).Rows.Count - 1
                        CmbPS.Items.Add(DS.Tables(0).Rows(i).Item("N_PS").ToString.Trim)
                    Next i
                    Return (0)
                End If

            Catch ex As Exception
                Call MsgError("Ошибка чтения информации из таблицы  PS." + vbCrLf + ex.ToString, "Сообщение об ошибке")
                Return (16)
            Finally
                gConString.Close()
            End Try
        Else
            CmbPS.Items.Clear()
        End If
        Return (0)
    End Function
    ''' <summary>
    ''' Returns the trimmed DOG_ID of the first PS row matching the bank, resident and PS_ID. An
    ''' empty string covers three cases: no row, a NULL DOG_ID, or an exception, and only the
    ''' exception also shows a message.
    ''' </summary>
    Function Read_DOG_ID_by_PS_ID(RESIDENT_ID As Int32, PS_ID As Int32) As String
        Dim DS As New DataSet
        Try
            Dim MyDataAdapter As New System.Data.SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_BY_ID  @BANK_ID     = " & gBANK_ID & ", " & _
                                                                          "@RESIDENT_ID = " & RESIDENT_ID.ToString & ", " & _
                                                                          "@PS_ID       = " & PS_ID.ToString, gConString)

            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                Return ("")
            Else
                If Convert.IsDBNull(DS.Tables(0).Rows(0).Item("DOG_ID")) Then
                    Return ("")
                Else
                    Return (DS.Tables(0).Rows(0).Item("DOG_ID").ToString.Trim)
                End If
            End If

        Catch ex As Exception
            Call MsgError("Ошибка чтения информации из таблицы PS." + vbCrLf + ex.ToString, "Сообщение об ошибке")
            Return ("")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' процедура чтения списка O_CLOSE (хранимая процедура PS_SELECT_LIST_O_CLOSE)
    ''' </summary>
    ''' <param name="CmbO_CLOSE">ComboBox для заполнения</param>
    ''' <returns>0 - ВСЕ ОК, 8 - нет данных, 16 - ошибка</returns>
    Function Read_PS_O_CLOSE(ByRef CmbO_CLOSE As ComboBox) As Integer
        Dim DS As New DataSet
        Try
            ' Only the bank is passed, so the list does not depend on any resident. The existing
            ' items in CmbO_CLOSE are kept and the new values are appended after them.
            Dim MyDataAdapter As New System.Data.SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_LIST_O_CLOSE  @BANK_ID     = " & gBANK_ID, gConString)
            DS.Clear()
            '... Номер таймаута задается в грид настроечных параметров
            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                Return (8)
            Else
                Dim i As Integer
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    CmbO_CLOSE.Items.Add(DS.Tables(0).Rows(i).Item("O_CLOSE").ToString.Trim)
                Next
                Return (0)
            End If

        Catch ex As Exception
            Call MsgError("Ошибка чтения информации из таблицы PS." + vbCrLf + ex.ToString, "Сообщение об ошибке")
            Return (16)
        Finally
            gConString.Close()
        End Try

        Return (0)
    End Function

    ''' <summary>
    ''' Reads one setting by name and writes its trimmed P_VALUE into strP_VALUE. It returns 0 when
    ''' a row is found, including when the value is NULL and strP_VALUE becomes "". It returns 8
    ''' with "" when no row is found. It returns 16 on an exception, and in that case strP_VALUE
    ''' keeps whatever the caller passed in.
    ''' </summary>
    Public Function TUNER_DATA_GetValue(strP_NAME As String, ByRef strP_VALUE As String) As Integer
        Dim MyDataAdapter As New System.Data.SqlClient.SqlDataAdapter
        Dim DS As New DataSet
        Try
            ' Only @P_NAME is bound. The other procedure arguments are fixed literals, and the
            ' value is read back from the P_VALUE column of the returned row, not from those
            ' arguments.
            MyDataAdapter = New System.Data.SqlClient.SqlDataAdapter("EXECUTE TUNER_DATA_SELECT_BY_NAME   @BANK_ID       =  " & gBANK_ID.ToString & ",    @P_NAME        = @P_NAME,    @P_VALUE		 = '',    @P_VALUE_TYPE	 = 0,    @P_VALUE_MIN	 = 0,    @P_VALUE_MAX	 = 0,    @P_VALUE_NOTES = ''", gConString)
            ' A Nothing name is sent as "", so AddWithValue always receives a string.
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("@P_NAME", If(strP_NAME, ""))
            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(DS)

            If DS.Tables(0).Rows.Count <= 0 Then
                strP_VALUE = ""
                TUNER_DATA_GetValue = 8
            Else
                If Convert.IsDBNull(DS.Tables(0).Rows(0).Item("P_VALUE")) Then
                    strP_VALUE = ""
                Else
                    strP_VALUE = DS.Tables(0).Rows(0).Item("P_VALUE").ToString.Trim
                End If
                TUNER_DATA_GetValue = 0
            End If

        Catch ex As Exception
            Call MsgError("Ошибка чтения информации из таблицы TUNER_DATA." + vbCrLf + ex.ToString, "Сообщение об ошибке")
            TUNER_DATA_GetValue = 16
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Stores sP_VALUE under sP_NAME. Fill is used only to run the update and to read the RC column
    ''' of its first row. The caller receives no status; outcomes are reported only as messages.
    ''' </summary>
    Public Sub TUNER_DATA_SetValue(
    sP_NAME As String,
    sP_VALUE As String)
        Dim DS As New DataSet
        Try
            Dim MyDataAdapter As New System.Data.SqlClient.SqlDataAdapter("EXECUTE TUNER_DATA_UPDATE_VALUE_BY_NAME   @BANK_ID =  " & gBANK_ID.ToString & ",    @P_NAME  = @P_NAME,    @P_VALUE = @P_VALUE,    @RC	   = 0", gConString)
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("@P_NAME", If(sP_NAME, ""))
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("@P_VALUE", If(sP_VALUE, ""))

            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(DS)

            ' RC 0 shows nothing, 10 and 20 show their own messages, and any other RC is silently
            ' ignored. If no row comes back, Rows(0) throws and the generic message in Catch is
            ' shown.
            Select Case Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC"))
                Case 0 ' Все Ок
                Case 10 ' ошибка при изменении настроек
                    Call MsgError("Ошибка при изменении значения настроечного параметра:" & sP_NAME, "Сохранение параметра в таблице TUNER_DATA.")
                    Exit Sub
                Case 20
                    Call MsgError("Параметр: " & sP_NAME & " не найден по имени.", "Сохранение параметра в таблице TUNER_DATA.")
            End Select
            Exit Sub

        Catch ex As Exception
            ' Unlike the readers, this message leaves out the exception text and names only the
            ' parameter.
            Call MsgError("Ошибка при при изменении значения настроечного параметра: " & sP_NAME, "Сохранение параметра в таблице TUNER_DATA.")
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Returns the result of the scalar function VALUTA_LAST_DATEK formatted as dd.MM.yyyy. It
    ''' returns "" when the value is NULL or when reading fails.
    ''' </summary>
    Function LastLoadValuta() As String
        Dim DS As New DataSet
        LastLoadValuta = ""
        Try
            Dim MyDataAdapter As New SqlClient.SqlDataAdapter("SELECT " + "[dbo].[VALUTA_LAST_DATEK] () ", gConString)
            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(DS)
            If DS.Tables.Count > 0 Then
                If Not Convert.IsDBNull(DS.Tables(0).Rows(0).Item(0)) Then
                    LastLoadValuta = Format(DS.Tables(0).Rows(0).Item(0), "dd.MM.yyyy")
                End If
            End If
        Catch ex As Exception
            Call MsgError("Ошибка при чтении информации из таблицы VALUTA." + vbCrLf + ex.ToString, "Определение даты последнего обновления справочника курсов валют")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Процедура "Перенести реквизиты в УБК (ПС)"
    ''' </summary>
    ''' <param name="intPriz">признак переноса</param>
    ''' <param name="sRESIDENT_ID">код контры</param>
    ''' <returns> "" - ничего не обновлено,
    ''' сообщение с количеством обновленных УК (ПС) - реквизиты обновлены,
    ''' иначе - текст ошибки</returns>
    Function MoveRekvResidentToPS(intPriz As Integer, sRESIDENT_ID As String) As String
        ' Result values follow the summary above. When RC is 0 but RCOUNT is 0, and for any RC
        ' other than 0 or 10, the result stays "".
        Dim DS As New DataSet
        MoveRekvResidentToPS = ""
        Try
            ' BANK_ID and intPriz are concatenated into the text, while the resident code is bound
            ' as a parameter because it arrives as a string.
            Dim MyDataAdapter As New SqlClient.SqlDataAdapter("EXECUTE MOVE_REKVIZIT_TO_PS   @BANK_ID     = " & gBANK_ID.ToString & ", @RESIDENT_ID = @RESIDENT_ID, @PRIZ        = " & intPriz.ToString & ", @RC          = 0, @RCOUNT      = 0", gConString)
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", sRESIDENT_ID)
            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(DS)
            ' With Option Strict Off, the RC column value is converted to Integer implicitly.
            Dim intRC As Integer = DS.Tables(0).Rows(0).Item("RC")
            Select Case intRC
                Case 0
                    If Convert.ToInt32(DS.Tables(0).Rows(0).Item("RCOUNT")) > 0 Then
                        MoveRekvResidentToPS = "Обновлено УК (ПС) (изменены реквизиты Клиента Банка): " & DS.Tables(0).Rows(0).Item("RCOUNT").ToString
                    End If
                Case 10
                    MoveRekvResidentToPS = "Ошибка при переносе реквизитов Клиента Банка в УК (ПС)."
            End Select

        Catch ex As Exception
            ' Exceptions are not shown here: the text, with ex.Message, goes back to the caller,
            ' which decides how to show it.
            MoveRekvResidentToPS = "Ошибка при выполнении процедуры MOVE_REKVIZIT_TO_PS." + vbCrLf + ex.Message
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns True only when a PS row with this number exists for the resident and its D_CLOSE is
    ''' NULL. A missing row, a filled D_CLOSE or an exception all give False.
    ''' </summary>
    Function IsPSOpen(RESIDENT_ID As Int32, N_PS As String) As Boolean
        Dim DS As New DataSet
        IsPSOpen = False
        Try
            Dim MyDataAdapter As New System.Data.SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_BY_N_PS  @BANK_ID     = " & gBANK_ID & ", " & _
                                                                          "@RESIDENT_ID = " & RESIDENT_ID.ToString & ", " & _
                                                                          "@N_PS        = @N_PS", gConString)
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("@N_PS", If(N_PS, ""))

            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                Exit Function
            Else
                If Convert.IsDBNull(DS.Tables(0).Rows(0).Item("D_CLOSE")) Then
                    IsPSOpen = True
                End If
            End If

        Catch ex As Exception
            Call MsgError("Ошибка чтения информации из таблицы PS." + vbCrLf + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Opens a new FrmReportViewer window titled "Просмотр УК", then calls Print_UK_CONTRACT on
    ''' FrmReportViewer with the resident, PS id and PS number, and the remaining arguments are
    ''' fixed.
    ''' </summary>
    Sub Show_UK_Contract(RESIDENT_ID As String, PS_ID As String, N_PS As String)
        Dim F As New FrmReportViewer
        F.Text = "Просмотр УК"
        F.Show()
        FrmReportViewer.Print_UK_CONTRACT(0, RESIDENT_ID, PS_ID, N_PS, "", "", 1)
    End Sub
    ''' <summary>
    ''' Does the same as Show_UK_Contract, but calls Print_UK_CREDIT.
    ''' </summary>
    Sub Show_UK_Credit(RESIDENT_ID As String, PS_ID As String, N_PS As String)
        Dim F As New FrmReportViewer
        F.Text = "Просмотр УК"
        F.Show()
        FrmReportViewer.Print_UK_CREDIT(0, RESIDENT_ID, PS_ID, N_PS, "", "", 1)
    End Sub

    ''' <summary>
    ''' Fills the caller's DS with the PS row found by number for the bank alone, without a resident
    ''' filter. It returns True when at least one row arrived. DS is not cleared here, so rows
    ''' already in it stay beside the new ones.
    ''' </summary>
    Function Read_PS_BY_N_PS(N_PS As String, ByRef DS As DataSet) As Boolean
        Read_PS_BY_N_PS = False
        Try
            Dim MyDataAdapter As New System.Data.SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_BY_N_PS  @BANK_ID     = " & gBANK_ID.ToString & ", @N_PS        = @N_PS", gConString)
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("@N_PS", If(N_PS, ""))
            '... Номер таймаута задается в грид настроечных параметров
            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then
                Read_PS_BY_N_PS = True
            Else
                ' A missing PS is reported to the user here, so callers only need to check the
                ' Boolean result.
                Call MsgError("Не найден УК " + N_PS, "Сообщение об ошибке")
            End If

        Catch ex As Exception
            Call MsgError("Ошибка при выполнении хранимой процедуры PS_SELECT_BY_N_PS." + vbCrLf + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Works like Read_PS_BY_N_PS but looks the row up by resident and PS_ID. DS is filled without
    ''' clearing, and the method returns True only when the first table has rows.
    ''' </summary>
    Function Read_PS_BY_PS_ID(intRESIDENT_ID As Integer, intPS_ID As Integer, ByRef DS As DataSet) As Boolean
        Read_PS_BY_PS_ID = False
        Try
            Dim MyDataAdapter As New System.Data.SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_BY_ID  @BANK_ID     = " & gBANK_ID.ToString & ", @RESIDENT_ID = " & intRESIDENT_ID.ToString & ", @PS_ID       = " & intPS_ID.ToString, gConString)
            '... Номер таймаута задается в грид настроечных параметров
            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then
                Read_PS_BY_PS_ID = True
            Else
                Call MsgError("ПС по указанным идентификаторам не найден.", "Сообщение об ошибке")
            End If

        Catch ex As Exception
            Call MsgError("Ошибка при выполнении хранимой процедуры PS_SELECT_BY_ID." + vbCrLf + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Asks the SQL function DATE_ADD_WORK_DAYS for the date a given number of working days after
    ''' startDate, using the current bank. It returns that date as dd.MM.yyyy, or "" when the value
    ''' is NULL or the call fails.
    ''' </summary>
    Function DATE_ADD_WORK_DAYS(workDaysCount As String, startDate As String) As String
        Dim DS As New DataSet
        DATE_ADD_WORK_DAYS = ""
        Try
            Dim MyDataAdapter As New SqlClient.SqlDataAdapter( _
            "SELECT " + _
            "[dbo].[DATE_ADD_WORK_DAYS] ( " + gBANK_ID.ToString + ", @WORK_DAYS_COUNT, " + FormatDateForSQL(startDate) + " ) AS  DATE_END", gConString)
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("@WORK_DAYS_COUNT", workDaysCount)
            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 And Not Convert.IsDBNull(DS.Tables(0).Rows(0).Item("DATE_END")) Then
                DATE_ADD_WORK_DAYS = Format(DS.Tables(0).Rows(0).Item("DATE_END"), "dd.MM.yyyy")
            End If

        Catch ex As Exception
            Call MsgError("Ошибка при выполнении функции DATE_ADD_WORK_DAYS." + vbCrLf + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function
End Module
