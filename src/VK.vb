' Loads reference data (countries, accounts, PS records, clients, groups, operation types) from
' stored procedures into combo boxes and, in several routines, into a caller's DataSet as well.
' Most integer-returning routines share one code scheme: 0 when rows were loaded, 8 when the query
' returned no rows, and 16 when an exception was caught and its text shown through MsgError. Every
' routine that queries through the shared connection gConString closes it in a Finally block,
' whatever the outcome. Read_Residents also rebuilds the module array aCmbRESIDENT_ID in step with
' the combo items it adds.
Imports System.Data.SqlClient
Imports BCCAS
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Collections.Generic

Partial Module VK


    '-------------------------------------------------------------------------------
    '   Чтение справочника OKSMT
    '-------------------------------------------------------------------------------
    Public Function CountryRead(ByRef CmbName As ComboBox, ByRef CmbKod As ComboBox) As Integer

        ' CountryRead fills CmbName and CmbKod from one OKSMT_SELECT result, so the same index in
        ' both combos refers to the same row, provided both started empty; items are appended,
        ' never replaced.
        Dim gDS As System.Data.DataSet = New System.Data.DataSet
        Dim gDA As System.Data.SqlClient.SqlDataAdapter
        Dim i As Integer

        Try
            'читаем таблицу OKSMT
            gDA = New System.Data.SqlClient.SqlDataAdapter("EXECUTE OKSMT_SELECT", gConString)
            gDA.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill opens the closed shared connection itself and closes it again afterwards; the
            ' Close in Finally guarantees the connection is also left closed after an exception.
            gDA.Fill(gDS)

            If gDS.Tables(0).Rows.Count > 0 Then
                For i = 0 To gDS.Tables(0).Rows.Count - 1
                    CmbName.Items.Add(gDS.Tables(0).Rows(i).Item("NAMES"))
                    CmbKod.Items.Add(gDS.Tables(0).Rows(i).Item("KOD"))
                Next

            Else
                ' An empty table yields 8 and a prompt to fill the reference; the successful path
                ' never assigns CountryRead, so Return hands back the Integer default 0.
                CountryRead = 8
                MsgError("Заполните справочник Стран мира.", "Сообщение")
                Exit Function

            End If

        Catch EX As Exception
            ' Any exception, including a missing NAMES or KOD column, yields 16 after the full
            ' exception text is shown.
            CountryRead = 16
            MsgError("Ошибка чтения информации из таблицы OKSMT." & vbCrLf & EX.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try

        Return CountryRead

    End Function

    Public Function ReadCountryNames_By_KOD(KOD As String) As List(Of String)
        ' Only codes of exactly three characters, matching the Char(3) parameter, reach the
        ' database; null, blank or other lengths return an empty list at once.
        If String.IsNullOrWhiteSpace(KOD) OrElse KOD.Length <> 3 Then
            Return New List(Of String)
        End If

        ' The command is bound to the shared gConString, so the Close in Finally closes that
        ' shared connection.
        Dim Cmd As New SqlCommand With {
            .Connection = gConString,
            .CommandType = CommandType.StoredProcedure,
            .CommandTimeout = gCommandTimeout,
            .CommandText = "OKSMT_SELECT_NAMES"
        }

        Cmd.Parameters.Add(New SqlParameter("@KOD", SqlDbType.Char, 3) With {.Value = KOD})

        Dim DA As New SqlDataAdapter(Cmd)

        Dim DT As New DataTable

        ' The result is either empty or exactly two items: index 0 holds NAMES and index 1 holds
        ' NAMES_FULL.
        Dim Values As New List(Of String)(2)

        Try
            DA.Fill(DT)
            ' Zero rows and more than one row for the code both leave the list empty, the same
            ' result as invalid input or an error.
            If DT.Rows.Count = 1 Then
                Values.Add(DT.Rows(0).Item("NAMES").ToString)
                Values.Add(DT.Rows(0).Item("NAMES_FULL").ToString)
            End If
        Catch EX As Exception
            ' On an exception the message is shown and the empty list is still returned; nothing
            ' is rethrown.
            Message.Error("Ошибка чтения информации из таблицы OKSMT.", EX, "Сообщение об ошибке")
        Finally
            Cmd.Connection.Close()
        End Try

        Return Values

    End Function

    '-------------------------------------------------------------------------------
    '   Чтение справочника OKSMT
    '-------------------------------------------------------------------------------
    Public Function KODSRead(ByRef CmbKod As ComboBox) As Integer

        ' KODSRead follows the same flow as CountryRead but loads only KOD values: 8 on an empty
        ' table, 16 on an exception, otherwise the unassigned default 0.
        Dim gDS As System.Data.DataSet = New System.Data.DataSet
        Dim gDA As System.Data.SqlClient.SqlDataAdapter
        Dim i As Integer

        Try
            'читаем таблицу OKSMT
            gDA = New System.Data.SqlClient.SqlDataAdapter("EXECUTE OKSMT_SELECT", gConString)
            gDA.SelectCommand.CommandTimeout = gCommandTimeout
            gDA.Fill(gDS)

            If gDS.Tables(0).Rows.Count > 0 Then
                For i = 0 To gDS.Tables(0).Rows.Count - 1
                    CmbKod.Items.Add(gDS.Tables(0).Rows(i).Item("KOD"))
                Next

            Else
                KODSRead = 8
                MsgError("Заполните справочник Стран мира.", "Сообщение")
                Exit Function

            End If

        Catch EX As Exception
            KODSRead = 16
            MsgError("Ошибка чтения информации из таблицы OKSMT." & vbCrLf & EX.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try

        Return KODSRead

    End Function

    '
    '   Читаем счет
    '
    Public Sub Read_Schet2(ByVal residentID As Integer, ByRef cmbSchet As ComboBox, ByRef btnFind As Button, Optional ByVal selectSchetID As Integer = 0)
        ' Read_Schet2 rebinds cmbSchet to the client's accounts for the current bank, then
        ' restores or sets a selection.
        Dim Cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.SCHET_SELECT", CommandType.StoredProcedure)

        Cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)

        Dim ITog As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(Cmd)

        ' On a failed query the combo keeps its previous data source and btnFind is left
        ' unchanged.
        If ITog.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка чтения списка счетов клиента банка.", ITog.Error, "Сообщение об ошибке")
            Exit Sub
        End If

        ' A placeholder row with SCHET_ID -1 and an empty N_SCHET is inserted at index 0, so the
        ' bound list starts with a blank entry ahead of the real accounts.
        Dim NewRow As DataRow = ITog.DT.NewRow

        NewRow.Item("SCHET_ID") = -1
        NewRow.Item("N_SCHET") = ""

        ITog.DT.Rows.InsertAt(NewRow, 0)

        ' The earlier selection is read before DataSource is replaced; an empty selection converts
        ' to 0 under Visual Basic's Integer conversion.
        Dim ChosingSchetID As Integer = cmbSchet.SelectedValue

        cmbSchet.DataSource = ITog.DT
        ' SelectedIndex is cleared first, then -1 is assigned as the value, the same value the
        ' placeholder row carries.
        cmbSchet.SelectedIndex = -1
        cmbSchet.SelectedValue = -1

        ' An explicit selectSchetID takes precedence; with the default 0 the previously chosen ID
        ' is reapplied, for example an earlier 57 is assigned again after rebinding.
        If selectSchetID = 0 Then
            If ChosingSchetID <> 0 Then
                cmbSchet.SelectedValue = ChosingSchetID
            End If
        Else
            cmbSchet.SelectedValue = selectSchetID
        End If

        If btnFind IsNot Nothing Then
            ' A count above 1 means at least one real account exists besides the placeholder row.
            btnFind.Enabled = cmbSchet.Items.Count > 1
        End If

    End Sub


    Public Function Read_Schet_For_Otchet(ByRef CmbSchet As ComboBox, ByVal RESIDENT_ID As Integer) As Integer

        Dim gDS As System.Data.DataSet = New System.Data.DataSet

        ' A non-positive resident ID clears the combo and returns 0; a positive ID appends trimmed
        ' account numbers without clearing existing items.
        If RESIDENT_ID > 0 Then
            Try
                Dim gDA As System.Data.SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter("EXECUTE SCHET_SELECT  @BANK_ID     = " & gBANK_ID & ", @RESIDENT_ID = " & RESIDENT_ID, gConString)
                Dim i As Integer
                gDA.SelectCommand.CommandTimeout = gCommandTimeout
                gDA.Fill(gDS)

                If gDS.Tables(0).Rows.Count > 0 Then
                    For i = 0 To gDS.Tables(0).Rows.Count - 1
                        CmbSchet.Items.Add(gDS.Tables(0).Rows(i).Item("N_SCHET").ToString.Trim)
                    Next
                Else
                    ' An empty result gives 8 without any message, unlike CountryRead.
                    Read_Schet_For_Otchet = 8
                    Exit Function
                End If

            Catch EX As Exception

                Read_Schet_For_Otchet = 16
                Dim ErrMess As String = "Ошибка чтения информации из таблицы  SCHET." & Chr(13) & Chr(10) & EX.ToString
                MsgError(ErrMess, "Сообщение об ошибке")
                Exit Function

            Finally
                gConString.Close()
            End Try

        Else

            CmbSchet.Items.Clear()

        End If

        ' Return 0 covers both the loaded case and the non-positive-ID case.
        Return 0

    End Function

    Public Function Read_PS_For_Otchet(ByRef CmbPS As ComboBox, ByVal RESIDENT_ID As Integer) As Integer

        Dim gDS As System.Data.DataSet = New System.Data.DataSet

        ' Same pattern as Read_Schet_For_Otchet, listing trimmed N_PS values for the client with
        ' the type filter fixed at 0.
        If RESIDENT_ID > 0 Then

            Try
                Dim gDA As System.Data.SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter("EXECUTE PS_SELECT  @BANK_ID     = " & gBANK_ID & ", @RESIDENT_ID = " & RESIDENT_ID & ", @TYPE        = 0", gConString)
                Dim i As Integer
                gDA.SelectCommand.CommandTimeout = gCommandTimeout
                gDS.Clear()
                gDA.Fill(gDS)

                If gDS.Tables(0).Rows.Count > 0 Then
                    For i = 0 To gDS.Tables(0).Rows.Count - 1
                        CmbPS.Items.Add(gDS.Tables(0).Rows(i).Item("N_PS").ToString.Trim)
                    Next
                Else
                    Read_PS_For_Otchet = 8
                    Exit Function
                End If

            Catch EX As Exception

                Read_PS_For_Otchet = 16
                Dim ErrMess As String = "Ошибка чтения информации из таблицы  PS." & Chr(13) & Chr(10) & EX.ToString
                MsgError(ErrMess, "Сообщение об ошибке")
                Exit Function

            Finally
                gConString.Close()
            End Try

        Else

            CmbPS.Items.Clear()

        End If

        Return 0

    End Function
    '
    '   Читаем клиентов
    '
    Public Function Read_Residents(ByRef Residents As Object, ByRef DS As DataSet, Optional ByVal PR_Full As Boolean = True, Optional GROUP_ID As Integer = -1) As Integer
        Dim iCnt As Integer
        Try

            ' aCmbRESIDENT_ID is reset to a single element before loading, so after an empty
            ' result it holds one element with the value 0.
            ReDim aCmbRESIDENT_ID(0)

            ' A negative GROUP_ID, including the default -1, is sent as NULL; 0 or above is sent
            ' as the number, so GROUP_ID 5 produces "@GROUP_ID = 5".
            Dim DA As System.Data.SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter("EXECUTE RESIDENTS_SELECT  @BANK_ID = " & gBANK_ID & ",  @GROUP_ID = " & IIf(GROUP_ID < 0, "NULL", GROUP_ID) & ", " & " @NSET    = @NSET", gConString)
            ' Only NSet travels as a real parameter; a Nothing gUserNSet is passed as an empty
            ' string.
            DA.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then
                For iCnt = 0 To DS.Tables(0).Rows.Count - 1
                    ' With PR_Full True NAMER is shown; otherwise NAMER_S is used, falling back to
                    ' NAMER only where NAMER_S is DBNull.
                    If PR_Full = True Then
                        Residents.Items.Add(DS.Tables(0).Rows(iCnt).Item("NAMER").ToString.Trim)
                    Else
                        If Not Convert.IsDBNull(DS.Tables(0).Rows(iCnt).Item("NAMER_S")) Then
                            Residents.Items.Add(DS.Tables(0).Rows(iCnt).Item("NAMER_S").ToString.Trim)
                        Else
                            Residents.Items.Add(DS.Tables(0).Rows(iCnt).Item("NAMER").ToString.Trim)

                        End If
                    End If
                    ' ReDim Preserve grows the array to iCnt + 1 elements on each pass, so element
                    ' i holds RESIDENT_ID of row i, lining up with combo item i only when
                    ' Residents started empty.
                    ReDim Preserve aCmbRESIDENT_ID(iCnt)
                    aCmbRESIDENT_ID(iCnt) = Convert.ToInt32(DS.Tables(0).Rows(iCnt).Item("RESIDENT_ID"))
                Next
            Else
                Return 8
            End If

        Catch EX As Exception

            Read_Residents = 16
            Dim ErrMess As String = "Ошибка чтения информации из таблицы  RESIDENTS." & Chr(13) & Chr(10) & EX.ToString
            MsgError(ErrMess, "Сообщение об ошибке")
            Exit Function

        Finally
            gConString.Close()
        End Try

        Return 0

    End Function


    Public Function Read_Groups(ByRef Groups As Object, ByRef DS As DataSet) As Integer
        Dim iCnt As Integer
        Try

            ' The bank and user come from Current.Bank and Current.User here, not from gBANK_ID
            ' and gUserNSet as in Read_Residents.
            Dim DA As System.Data.SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter("EXECUTE RESIDENTS_GROUP_SELECT  @BANK_ID = " & Current.Bank.ID & ",@UID     = " & Current.User.UID & ",@NSET     = @NSET", gConString)
            DA.SelectCommand.Parameters.AddWithValue("@NSET", If(Current.User.NSet, ""))
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then
                For iCnt = 0 To DS.Tables(0).Rows.Count - 1
                    ' Only group names reach the combo; any other group columns remain available
                    ' only through the rows of DS.Tables(0).
                    Groups.Items.Add(DS.Tables(0).Rows(iCnt).Item("GROUP_NAME").ToString.Trim)
                Next
            Else
                Return 8
            End If

        Catch EX As Exception

            Read_Groups = 16
            Dim ErrMess As String = "Ошибка чтения информации из таблицы RESIDENTS_GROUP." & Chr(13) & Chr(10) & EX.ToString
            MsgError(ErrMess, "Сообщение об ошибке")
            Exit Function

        Finally
            gConString.Close()
        End Try

        Return 0

    End Function

    Public Function Read_PS(ByRef CmbPS As ComboBox, ByRef DS As DataSet, ByVal residentID As Integer) As Integer
        Try
            Dim countRows As Integer
            Dim DA As SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_LIST_PS_KVALK  @BANK_ID     = " & Current.Bank.ID & ", @RESIDENT_ID = " & residentID, gConString)
            ' The caller's DataSet is emptied before Fill so its rows correspond to the newly
            ' added items; the combo itself is not cleared.
            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            For countRows = 0 To DS.Tables(0).Rows.Count - 1
                CmbPS.Items.Add(DS.Tables(0).Rows(countRows).Item("N_PS").ToString.Trim)
            Next

            ' 0 is assigned only after the loop and replaced by 8 when there are no rows; Exit Try
            ' runs Finally, and the function returns the value held in Read_PS because it has no
            ' Return statement.
            Read_PS = 0
            If DS.Tables(0).Rows.Count <= 0 Then
                Read_PS = 8
                Exit Try
            End If

        Catch EX As Exception
            Read_PS = 16
            Dim ErrMess As String = "Ошибка чтения информации из таблицы  PS и DOGOVOR." & Chr(13) & Chr(10) & EX.ToString
            MsgError(ErrMess, "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function


    Public Function Read_PS_By_Resident(ByRef CmbPS As ComboBox, ByRef DS As DataSet, ByVal RESIDENT_ID As Integer) As Integer

        ' Same flow as Read_PS but through PS_SELECT with type 0 and gBANK_ID; N_PS is added as
        ' the raw cell value, not trimmed.
        Dim iCnt As Integer

        Try

            Dim DA As System.Data.SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter("EXECUTE PS_SELECT  @BANK_ID     = " & gBANK_ID & ", @RESIDENT_ID = " & RESIDENT_ID & ", @TYPE        = 0", gConString)
            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            For iCnt = 0 To DS.Tables(0).Rows.Count - 1
                CmbPS.Items.Add(DS.Tables(0).Rows(iCnt).Item("N_PS"))
            Next

            Read_PS_By_Resident = 0
            If DS.Tables(0).Rows.Count <= 0 Then
                Read_PS_By_Resident = 8
                Exit Try
            End If

        Catch EX As Exception

            Read_PS_By_Resident = 16
            Dim ErrMess As String = "Ошибка чтения информации из таблицы  PS." & Chr(13) & Chr(10) & EX.ToString
            MsgError(ErrMess, "Сообщение об ошибке")
            Exit Function

        Finally
            gConString.Close()
        End Try

    End Function

    Public Function Read_PS_By_Resident_by_Type(ByRef CmbPS As ComboBox, ByVal RESIDENT_ID As Integer, ByRef DS_PS As DataSet, ByVal sTYPE As String) As Integer

        Dim iCnt As Integer

        ' Only a positive resident ID is queried; otherwise the combo is cleared and 0 is
        ' returned.
        If RESIDENT_ID > 0 Then

            Try

                Dim DA As System.Data.SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter("EXECUTE PS_SELECT  @BANK_ID     = " & gBANK_ID & ", @RESIDENT_ID = " & RESIDENT_ID & ", @TYPE        = @TYPE", gConString)
                ' sTYPE is sent as a string parameter rather than concatenated, so the caller
                ' chooses the type filter.
                DA.SelectCommand.Parameters.AddWithValue("@TYPE", sTYPE)
                DS_PS.Clear()
                DA.SelectCommand.CommandTimeout = gCommandTimeout
                DA.Fill(DS_PS)

                If DS_PS.Tables(0).Rows.Count > 0 Then
                    For iCnt = 0 To DS_PS.Tables(0).Rows.Count - 1
                        CmbPS.Items.Add(DS_PS.Tables(0).Rows(iCnt).Item("N_PS").ToString.Trim)
                    Next
                Else
                    Read_PS_By_Resident_by_Type = 8
                    Exit Function
                End If

            Catch EX As Exception

                Read_PS_By_Resident_by_Type = 16
                Dim ErrMess As String = "Ошибка чтения информации из таблицы  PS." & Chr(13) & Chr(10) & EX.ToString
                MsgError(ErrMess, "Сообщение об ошибке")
                Exit Function

            Finally
                gConString.Close()
            End Try

        Else

            CmbPS.Items.Clear()

        End If

        Return 0

    End Function

    Public Function Read_PS_By_Resident2(ByRef CmbPS As ComboBox, ByRef DS As DataSet, ByVal RESIDENT_ID As Integer, ByVal TYPE_PS As Integer) As Integer

        Dim iCnt As Integer

        Try

            ' TYPE_PS selects the type filter as a number in the statement text, for example
            ' TYPE_PS 2 sends "@TYPE = 2".
            Dim DA As SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter("EXECUTE PS_SELECT  @BANK_ID     = " & gBANK_ID.ToString.Trim & ", @RESIDENT_ID = " & RESIDENT_ID.ToString.Trim & ", @TYPE        = " & TYPE_PS.ToString.Trim, gConString)
            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            For iCnt = 0 To DS.Tables(0).Rows.Count - 1
                CmbPS.Items.Add(DS.Tables(0).Rows(iCnt).Item("N_PS"))
            Next

            ' Same 0/8 handling as Read_PS, returned through the function variable after Finally
            ' runs.
            Read_PS_By_Resident2 = 0
            If DS.Tables(0).Rows.Count <= 0 Then
                Read_PS_By_Resident2 = 8
                Exit Try
            End If

        Catch EX As Exception

            Read_PS_By_Resident2 = 16
            Dim ErrMess As String = "Ошибка чтения информации из таблицы PS." & Chr(13) & Chr(10) & EX.ToString
            MsgError(ErrMess, "Сообщение об ошибке")
            Exit Function

        Finally
            gConString.Close()
        End Try

    End Function

    Public Function Read_VIDOP_DS(ByRef CmbVIDOP As ComboBox, ByRef DS As DataSet, ByVal sDATE_OPR As String) As Integer

        Try

            ' The operation date string is converted by FormatDateForSQL and concatenated as
            ' @D_DOC, with the type fixed at 0.
            Dim DA As SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter("EXECUTE VIDOP_SELECT @TYPE = 0, @D_DOC = " & FormatDateForSQL(sDATE_OPR), gConString)
            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            ' Only KOD values go into the combo; on success Read_VIDOP_DS is never assigned and
            ' has no Return, so it yields 0, while an empty table yields 8 with a message.
            If DS.Tables(0).Rows.Count > 0 Then
                Dim iCnt As Integer
                For iCnt = 0 To DS.Tables(0).Rows.Count - 1
                    CmbVIDOP.Items.Add(DS.Tables(0).Rows(iCnt).Item("KOD"))
                Next
            Else
                Read_VIDOP_DS = 8
                MsgError("Справочник видов операций пуст.", "Сообщение")
                Exit Function

            End If

        Catch EX As Exception

            Read_VIDOP_DS = 16
            Dim ErrMess As String = "Ошибка чтения информации из таблицы  VIDOP." & Chr(13) & Chr(10) & EX.ToString
            MsgError(ErrMess, "Сообщение об ошибке")
            Exit Function

        Finally
            gConString.Close()
        End Try

    End Function


End Module
