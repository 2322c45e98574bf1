' Holds the record structures that describe a loaded document field by field, plus helper routines
' used while importing such documents into the database. The PS lookup scans the field array for
' the PS.N_PS entry, calls a stored procedure on the shared connection, and returns an error text
' instead of throwing. The contract partner routines run stored procedures through the BCCAS
' command executor. They write each failure to a StreamWriter log using the small Write helpers at
' the end, and they return False at the first failure. Amount strings are normalised to a
' two-decimal form.
Imports BCCAS
Imports BCCAS.Data
Imports System.Data.SqlClient
Imports System.Xml
Imports ClosedXML.Excel
Imports System.Web
Imports BCCAS.Security

Partial Module IMPORT_EXPORT_DATA

    ''' <summary>
    ''' One loaded document: its field descriptors in Fields, along with the file name, version and
    ''' last-check date and time, which are all kept as strings.
    ''' </summary>
    Structure strLoad_Documents
        Dim LoadDoc As String
        Dim Index As Integer
        Dim Fields As strLoad_Document()
        Dim FileName As String
        Dim prNotError As Boolean
        Dim Version As String
        Dim DateLastCheck As String
        Dim TimeLastCheck As String
        Dim LastWriteTime As String
    End Structure

    ''' <summary>
    ''' Describes one field of a load document and where it goes. NameTable and NameColumn locate
    ''' the target column. ValueForSQL holds the value as text, and ValueForSQL_CMD holds it as an
    ''' object for command parameters; DEF_PS_ID_BY_N_PS sends Nothing there as DBNull.
    ''' </summary>
    Structure strLoad_Document
        Dim LoadDoc As String
        Dim NameField As String
        Dim NameColumn As String
        Dim NameTable As String
        Dim Length As Integer
        Dim Type As String
        Dim Value As String
        Dim ISNull As String
        Dim ValueForSQL As String
        Dim ValueForSQL_CMD As Object
        Dim Row As Integer
        Dim PRExistInfoSchet As Boolean
        Dim PRExistInfoZARUBEZH_Schet As Boolean
        Dim PRExistInfoPS As Boolean
        Dim PRExistInfoInPart As Boolean
        Dim PRExistInfoInPartBanks As Boolean
        Dim PRExistInfoDogovor As Boolean
        Dim PRExistInfoRazresh As Boolean
        Dim PRExistInfoTransh As Boolean
        Dim PRExistInfoZaim As Boolean
        Dim PRExistInfoGraf_Vozvr As Boolean
        Dim PRExistInfoGraf_Plat As Boolean
        Dim PRExistInfoPS_MOD As Boolean
        Dim PRExistInfoPS_PEREVOD As Boolean
        Dim PRExistInfoTHIRD_PARTY As Boolean
    End Structure

    ''' <summary>
    ''' Has the same leading fields as strLoad_Document but a shorter set of flags, one of them
    ''' named PRExistRazresh. It is a separate type, so values cannot be assigned between the two
    ''' directly.
    ''' </summary>
    Structure strTemp
        Dim LoadDoc As String
        Dim NameField As String
        Dim NameColumn As String
        Dim NameTable As String
        Dim Length As Integer
        Dim Type As String
        Dim Value As String
        Dim ISNull As String
        Dim ValueForSQL As String
        Dim ValueForSQL_CMD As Object
        Dim Row As Integer
        Dim PRExistInfoSchet As Boolean
        Dim PRExistInfoPS As Boolean
        Dim PRExistInfoInPart As Boolean
        Dim PRExistInfoInPartBanks As Boolean
        Dim PRExistInfoDogovor As Boolean
        Dim PRExistRazresh As Boolean
    End Structure

    ''' <summary>
    ''' Identifies a contract by DOG_ID and DOG_NPP together with one partner; arrays of it feed the
    ''' partner insert and delete routines below.
    ''' </summary>
    Structure IN_PART_ID_FOR_DOGOVOR
        Dim DOG_ID As Integer
        Dim DOG_NPP As Integer
        Dim PARTNER_ID As Integer
    End Structure

    ''' <summary>
    ''' Finds PS_ID for the N_PS value taken from the field array, for the current bank and the
    ''' given resident. It returns an empty string when a record is found that is neither closed nor
    ''' deregistered; otherwise it returns a message beginning with "!". sN_PS comes back ByRef and
    ''' is "NULL" when no N_PS field exists. intPS_ID is set only when a row is found.
    ''' </summary>
    Public Function DEF_PS_ID_BY_N_PS(ByVal arLoad_DOC() As strLoad_Document, ByVal intRESIDENT_ID As Integer, ByRef intPS_ID As Integer, ByRef sN_PS As String) As String

        Dim Sql_SELECT As String
        Dim dSet As New DataSet
        Dim dAdapt As SqlClient.SqlDataAdapter
        Dim cmdSelect As SqlClient.SqlCommand
        Dim oN_PS As Object = DBNull.Value
        Dim i As Integer
        sN_PS = "NULL"

        DEF_PS_ID_BY_N_PS = ""

        Try

            ' If several fields match PS.N_PS, the last one wins; if none match, the parameter
            ' stays DBNull.
            For i = 0 To arLoad_DOC.Length - 1
                If arLoad_DOC(i).NameTable = "PS" And arLoad_DOC(i).NameColumn = "N_PS" Then
                    sN_PS = arLoad_DOC(i).ValueForSQL
                    oN_PS = If(arLoad_DOC(i).ValueForSQL_CMD, DBNull.Value)
                End If
            Next i

            Sql_SELECT = "PS_SELECT_BY_N_PS"

            cmdSelect = New SqlClient.SqlCommand(Sql_SELECT, gConString)
            cmdSelect.CommandType = CommandType.StoredProcedure
            cmdSelect.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            cmdSelect.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            cmdSelect.Parameters.AddWithValue("@N_PS", oN_PS)

            dAdapt = New SqlClient.SqlDataAdapter(cmdSelect)
            dAdapt.SelectCommand.CommandTimeout = gCommandTimeout
            dAdapt.Fill(dSet)

            ' Only the first returned row is read.
            If dSet.Tables(0).Rows.Count > 0 Then
                intPS_ID = dSet.Tables(0).Rows(0).Item("PS_ID").ToString

                ' Проверим PR_CLOSE и D_CLOSE найденного ПС
                If Not IsDBNull(dSet.Tables(0).Rows(0).Item("PR_CLOSE")) Then
                    DEF_PS_ID_BY_N_PS = DEF_PS_ID_BY_N_PS & "УК (ПС) с номером " & sN_PS & " закрыт для редактирования."
                End If
                ' Both messages can accumulate: a record that is both closed and deregistered
                ' yields both sentences behind the single "!" added below.
                If Not IsDBNull(dSet.Tables(0).Rows(0).Item("D_CLOSE")) Then
                    DEF_PS_ID_BY_N_PS = DEF_PS_ID_BY_N_PS & "УК (ПС) с номером " & sN_PS & " снят с учёта."
                End If

                ' Если DEF_PS_ID_BY_N_PS не пустая - добавляется "!" в её начало
                If DEF_PS_ID_BY_N_PS.Trim.Length > 0 Then
                    DEF_PS_ID_BY_N_PS = "!" & DEF_PS_ID_BY_N_PS
                End If
            Else
                DEF_PS_ID_BY_N_PS = "!" & "УК (ПС) с номером " & sN_PS & " отсутствует в базе данных валютного контроля или у указанного Клиента."
            End If

        Catch ex As Exception
            ' Any exception, including a result without a PS_ID column, becomes an error message
            ' carrying the full exception text instead of propagating.
            DEF_PS_ID_BY_N_PS = "!" & "Ошибка чтения информации из таблицы PS." & vbNewLine & ex.ToString
        Finally
            ' The shared gConString is closed whether or not the lookup succeeded, so callers
            ' cannot expect it to stay open afterwards.
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Turns an amount typed with any separators into a decimal string by keeping only digits and
    ''' minus signs and treating the last two digits as the fraction. For example, " 1 234,56 "
    ''' becomes "123456" and then "1234.56". Blank input returns " NULL " with surrounding spaces,
    ''' ready to be placed into SQL text.
    ''' </summary>
    Public Function FormatSumAfterWord(ByVal strSum As String) As String
        Dim i As Integer
        Dim one_char As String = ""
        Dim strRet As String = ""

        strSum = strSum.Trim
        If strSum.Trim.Length = 0 Then
            Return " NULL "
        End If

        For i = 1 To strSum.Length
            one_char = Mid(strSum, i, 1)
            If InStr(1, "0123456789-", one_char) Then
                strRet = strRet & one_char
            End If
        Next

        ' Fewer than three kept characters cannot hold an integer digit plus two fraction digits,
        ' so ".00" is appended and the user is warned. For example, "5" gives "5.00", and input
        ' with no digits at all gives ".00".
        If strRet.Length >= 3 Then
            strRet = strRet.Insert(strRet.Length - 2, ".")
        Else
            strRet = strRet & ".00"
            MsgBox("В Сумме " & strSum & " не указан разделитель целой и дробной части и/или не указаны 2 знака после запятой.")
        End If

        Return strRet

    End Function

    ''' <summary>
    ''' Sets the two module-level strings ending in _FROM_XML back to empty.
    ''' </summary>
    Public Sub ClearGlobalPerem()
        sD_OFORM_PEREOFORM_FROM_XML = ""
        sD_PRED_OFORM_PEREOFORM_FROM_XML = ""
    End Sub

    ''' <summary>
    ''' Adds each partner in the array to the contract for the current bank, one stored procedure
    ''' call per element. The loop starts at index 1, so element 0 is never inserted. It stops at
    ''' the first failed call or nonzero return code, logs an indented reason and returns False;
    ''' inserts already done are not undone here. It returns True when all elements succeed,
    ''' including when the array holds only element 0.
    ''' </summary>
    Private Function DOGOVOR_IN_PART_INSERT(ByVal sw As System.IO.StreamWriter, ByVal intRESIDENT_ID As Integer, ByVal arDOG_IN_PART_ID() As IN_PART_ID_FOR_DOGOVOR) As Boolean

        Dim command As SqlCommand
        Dim rc As BCCAS.Security.ExecuteInfo
        Dim i As Integer

        For i = 1 To UBound(arDOG_IN_PART_ID)

            command = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_IN_PART_INSERT", CommandType.StoredProcedure)
            command.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
            command.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            command.Parameters.AddWithValue("@DOG_ID", arDOG_IN_PART_ID(i).DOG_ID)
            command.Parameters.AddWithValue("@DOG_NPP", arDOG_IN_PART_ID(i).DOG_NPP)
            command.Parameters.AddWithValue("@PARTNER_ID", arDOG_IN_PART_ID(i).PARTNER_ID)
            command.Parameters.AddWithValue("@NPP", DBNull.Value)

            rc = BCCAS.Security.Sql.ExecuteCommand(command)

            If rc.Status <> Security.ExecuteCommandStatus.Successfull Then

                WriteTab(sw)
                WriteRow(sw, "Ошибка при добавлении дополнительного иностранного контрагента к " & _
                            "Контракту (Договору) / Доп. соглашению к Контракту (Договору). " & rc.Error.Message)
                Return False

            Else

                ' Return code 0 is success and moves on to the next element. Codes 10, 20
                ' (duplicate) and 100 (contract service data not updated) each have their own log
                ' text, and any other code is logged with its value.
                Select Case rc.ReturnValue
                    Case 0
                    Case 10
                        WriteTab(sw)
                        WriteRow(sw, "Ошибка при добавлении дополнительного иностранного контрагента к " & _
                                    "Контракту (Договору) / Доп. соглашению к Контракту (Договору).")
                        Return False
                    Case 20
                        WriteTab(sw)
                        WriteRow(sw, "Ошибка при добавлении дополнительного иностранного контрагента к " & _
                                    "Контракту (Договору) / Доп. соглашению к Контракту (Договору). " & _
                                    "Дублирование информации.")
                        Return False
                    Case 100
                        WriteTab(sw)
                        WriteRow(sw, "Ошибка при добавлении дополнительного иностранного контрагента к " & _
                                    "Контракту (Договору) / Доп. соглашению к Контракту (Договору). " & _
                                    "Не удалось обновить служебные сведения Контракта (Договора).")
                        Return False
                    Case Else
                        WriteTab(sw)
                        WriteRow(sw, "Ошибка при добавлении дополнительного иностранного контрагента к " & _
                                    "Контракту (Договору) / Доп. соглашению к Контракту (Договору). " & _
                                    "Необработанный код возврата: " & rc.ReturnValue)
                        Return False
                End Select

            End If

        Next

        Return True

    End Function

    ''' <summary>
    ''' Removes all partners of the contract identified by element 0's DOG_ID and DOG_NPP in a
    ''' single stored procedure call; no other element is read. An empty array throws
    ''' IndexOutOfRangeException. A failure logs an indented line and returns False, and code 10
    ''' means the contract was not found.
    ''' </summary>
    Private Function DOGOVOR_IN_PART_DELETE_BEFOR_LOAD(ByVal sw As System.IO.StreamWriter, ByVal intRESIDENT_ID As Integer, ByVal arDOG_IN_PART_ID() As IN_PART_ID_FOR_DOGOVOR) As Boolean

        Dim command As SqlCommand
        Dim rc As BCCAS.Security.ExecuteInfo

        command = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_IN_PART_DELETE_ALL", CommandType.StoredProcedure)
        command.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        command.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
        command.Parameters.AddWithValue("@DOG_ID", arDOG_IN_PART_ID(0).DOG_ID)
        command.Parameters.AddWithValue("@DOG_NPP", arDOG_IN_PART_ID(0).DOG_NPP)

        rc = BCCAS.Security.Sql.ExecuteCommand(command)

        If rc.Status <> Security.ExecuteCommandStatus.Successfull Then

            WriteTab(sw)
            WriteRow(sw, "Ошибка при удалении дополнительных иностранных контрагентов к " & _
                        "Контракту (Договору) / Доп. соглашению к Контракту (Договору).")
            Return False

        Else

            Select Case rc.ReturnValue
                Case 0
                Case 10
                    WriteTab(sw)
                    WriteRow(sw, "Ошибка при удалении дополнительных иностранных контрагентов к " & _
                                "Контракту (Договору) / Доп. соглашению к Контракту (Договору). " & _
                                "Контракт (Договор) не найден.")
                    Return False
                Case 100
                    WriteTab(sw)
                    WriteRow(sw, "Ошибка при удалении дополнительных иностранных контрагентов к " & _
                                "Контракту (Договору) / Доп. соглашению к Контракту (Договору). " & _
                                "Не удалось обновить служебные сведения Контракта (Договора).")
                    Return False
                Case Else
                    WriteTab(sw)
                    WriteRow(sw, "Ошибка при удалении дополнительных иностранных контрагентов к " & _
                                "Контракту (Договору) / Доп. соглашению к Контракту (Договору). " & _
                                "Необработанный код возврата: " & rc.ReturnValue)
                    Return False
            End Select

        End If

        Return True

    End Function

    ''' <summary>
    ''' The log helpers write straight to the StreamWriter without calling Flush. Calling WriteTab
    ''' before WriteRow produces the indented entries used for errors above.
    ''' </summary>
    Public Sub WriteString(ByVal sw As System.IO.StreamWriter, ByVal str As String)
        sw.Write(str)
    End Sub

    Public Sub WriteRow(ByVal sw As System.IO.StreamWriter, ByVal str As String)
        sw.Write(str & vbNewLine)
    End Sub

    ''' <summary>
    ''' The dash and asterisk lines serve as section separators in the log.
    ''' </summary>
    Public Sub WriteLine(ByVal sw As System.IO.StreamWriter)
        sw.Write("--------------------------------------------------------------------------------------------------------------------" & vbNewLine)
    End Sub

    Public Sub WriteLineStar(ByVal sw As System.IO.StreamWriter)
        sw.Write("********************************************************************************************************************" & vbNewLine)
    End Sub

    Public Sub WriteEnter(ByVal sw As System.IO.StreamWriter)
        sw.Write(vbNewLine)
    End Sub

    Public Sub WriteEnter2(ByVal sw As System.IO.StreamWriter)
        sw.Write(vbNewLine & vbNewLine)
    End Sub

    Public Sub WriteTab(ByVal sw As System.IO.StreamWriter)
        sw.Write(ControlChars.Tab)
    End Sub

    ''' <summary>
    ''' Writes the message line and then a tab-indented line with the exception text; when ex is
    ''' omitted, an indented blank line is still written.
    ''' </summary>
    Public Sub WriteError(ByVal sw As System.IO.StreamWriter, ByVal str As String, Optional ByVal ex As String = "")
        WriteRow(sw, str)
        WriteTab(sw)
        WriteRow(sw, ex)
    End Sub

End Module
