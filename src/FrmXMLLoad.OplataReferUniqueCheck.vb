' Before payments from an XML file are loaded, this finds payments already in the database that
' share a reference date and reference number with any node of the current node list. It lists
' them in the load log and, in a real load, deletes them. The function reads the form's
' XMLCurNodeList and writes through the shared log writer sw, so both must be set before it is
' called. It validates each node's reference pair and queries each distinct pair once with
' OPLATA_SEL_BY_N_REFER_D_REFER. It collects the matching rows into an array and prints them, and
' only then deletes them one by one with OPLATA_DELETE.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Collections
Imports VB = Microsoft.VisualBasic
Imports ClosedXML.Excel
Imports System.Xml

Partial Public Class FrmXMLLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when every reference value was valid and every lookup and deletion succeeded.
    ''' With OnlyCheck True this is a dry run: invalid values and failed lookups are logged and set
    ''' the result to False, but scanning goes on and no payment is deleted. With OnlyCheck False,
    ''' the first invalid value or failed lookup returns False at once, before anything is deleted.
    ''' </summary>
    Private Function DEF_OPLATA_D_REFER_AND_N_REFER_UNIQ(ByVal OnlyCheck As Boolean) As Boolean
        Dim Result As Boolean
        Dim ds As New DataSet
        Dim Opl() As OPL_ID
        Dim i As Integer
        Dim D_REFER As String = ""
        Dim N_REFER As String = ""
        Dim idx As Integer = -1
        ' Starts as an empty array, so UBound returns -1 and the first found row lands at index 0.
        ReDim Opl(-1)
        Result = True
        ' Holds each date#number pair already queried, so a pair repeated in several nodes is
        ' looked up and listed only once. It is sized to the node count, which is the most
        ' distinct pairs there can be.
        Dim Keys As New Hashtable(XMLCurNodeList.Count)

        For Each XMLCurNode In XMLCurNodeList
            ' Reset for each node so that a node lacking either child, or holding an invalid one,
            ' keeps an empty value. The lookup below then skips that node instead of reusing the
            ' previous node's pair.
            D_REFER = ""
            N_REFER = ""
            For i = 0 To XMLCurNode.ChildNodes.Count - 1
                If XMLCurNode.ChildNodes.Item(i).Name = "OPLATA__D_REFER" Then
                    ' The trimmed text must pass the YYYYMMDD check for the smalldatetime type;
                    ' otherwise D_REFER stays empty for this node.
                    If IMPORT_EXPORT_DATA.CheckDatYYYYMMDD(XMLCurNode.ChildNodes.Item(i).InnerText.Trim(), "smalldatetime") Then
                        D_REFER = XMLCurNode.ChildNodes.Item(i).InnerText.Trim()
                    Else
                        IMPORT_EXPORT_DATA.WriteLine(sw)
                        IMPORT_EXPORT_DATA.WriteRow(sw, "Предварительная проверка существования в базе данных загружаемых из XML-файла платежей по дате платежа и номеру референса:")
                        IMPORT_EXPORT_DATA.WriteRow(sw, "Некорректная дата референса: """ & XMLCurNode.ChildNodes.Item(i).InnerText & """")
                        ' In a real load, the first bad date aborts before any lookup or deletion.
                        ' In check mode it is logged and marks the run as failed.
                        Result = False
                        If Not OnlyCheck Then
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Загрузка платежей прервана. Исправьте дату и осуществите загрузку повторно.")
                            Return Result
                        End If
                        IMPORT_EXPORT_DATA.WriteLine(sw)
                    End If
                End If
                If XMLCurNode.ChildNodes.Item(i).Name = "OPLATA__N_REFER" Then
                    ' Length is measured after trimming, so 100 characters pass and 101 are
                    ' rejected. A rejected number leaves N_REFER empty, so this node is not looked
                    ' up.
                    If XMLCurNode.ChildNodes.Item(i).InnerText.Trim().Length <= 100 Then
                        N_REFER = XMLCurNode.ChildNodes.Item(i).InnerText.Trim()
                    Else
                        IMPORT_EXPORT_DATA.WriteLine(sw)
                        IMPORT_EXPORT_DATA.WriteRow(sw, "Предварительная проверка существования в базе данных загружаемых из XML-файла платежей по дате платежа и номеру референса:")
                        IMPORT_EXPORT_DATA.WriteRow(sw, "Длина номера референса,более 100 символов: """ & XMLCurNode.ChildNodes.Item(i).InnerText & """")
                        Result = False
                        If Not OnlyCheck Then
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Загрузка платежей прервана. Исправьте длину и осуществите загрузку повторно.")
                            Return Result
                        End If
                        IMPORT_EXPORT_DATA.WriteLine(sw)
                    End If
                End If
            Next
            ' Both values must be present, and they are joined with "#", so date D and number N
            ' give the key "D#N". The key is added before the query runs, so a pair whose lookup
            ' fails in check mode is not retried for later nodes.
            If D_REFER.Length > 0 AndAlso N_REFER.Length > 0 AndAlso Not Keys.ContainsKey(D_REFER & "#" & N_REFER) Then
                Keys.Add(D_REFER & "#" & N_REFER, True)
                Try
                    ' The reference number is passed as a parameter. The bank ID and the date,
                    ' formatted by FormatDateForSQL6, are concatenated into the command text.
                    Dim da As New SqlDataAdapter("EXECUTE OPLATA_SEL_BY_N_REFER_D_REFER  @BANK_ID     = " & CStr(Common.gBANK_ID) & ", @D_REFER     = " & Common.FormatDateForSQL6(D_REFER) & ", @N_REFER     = @N_REFER", Common.gConString)
                    da.SelectCommand.Parameters.AddWithValue("@N_REFER", N_REFER)
                    ' The DataSet is shared by every query, so it is cleared before each Fill.
                    ' This keeps Tables(0) limited to the current pair's rows instead of piling up
                    ' rows from earlier pairs.
                    ds.Clear()
                    da.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
                    da.Fill(ds)
                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        ' Grows the array by one element per returned row. Each element keeps the
                        ' resident, the payment ID used for deletion and the payment number shown
                        ' in the log.
                        idx = UBound(Opl, 1) + 1
                        ReDim Preserve Opl(idx)
                        Opl(idx).RESIDENT_ID = CInt(ds.Tables(0).Rows(i)("RESIDENT_ID"))
                        Opl(idx).OplId = CInt(ds.Tables(0).Rows(i)("OPL_ID"))
                        Opl(idx).NPP = CInt(ds.Tables(0).Rows(i)("NPP"))
                    Next
                Catch ex As Exception
                    Result = False
                    IMPORT_EXPORT_DATA.WriteRow(sw, "Предварительная проверка существования в базе данных загружаемых из XML-файла платежей по дате платежа и номеру референса:")
                    IMPORT_EXPORT_DATA.WriteRow(sw, "Дата референса """ & D_REFER & """ номер референса """ & N_REFER & """")
                    IMPORT_EXPORT_DATA.WriteRow(sw, "Ошибка при выполнении процедуры OPLATA_SEL_BY_N_REFER_D_REFER." & vbCrLf & ex.Message.ToString())
                    Common.MsgError("Ошибка при выполнении процедуры OPLATA_SEL_BY_N_REFER_D_REFER." & vbCrLf & ex.Message.ToString(), "Сообщение об ошибке")
                    ' In a real load a failed lookup aborts before any deletion; in check mode the
                    ' loop moves on to the next node.
                    If Not OnlyCheck Then
                        IMPORT_EXPORT_DATA.WriteRow(sw, "Загрузка платежей прервана.")
                        Result = False
                        Return Result
                    End If
                Finally
                    ' Runs after both success and failure, so the shared connection is closed
                    ' after every lookup.
                    Common.gConString.Close()
                End Try
            End If
        Next

        ' The header and closing separator are written only when something was found, so an empty
        ' result leaves no block in the log. The warning line differs between a real load and
        ' check mode.
        If Opl.Length > 0 Then
            IMPORT_EXPORT_DATA.WriteLine(sw)
            IMPORT_EXPORT_DATA.WriteRow(sw, "Предварительная проверка существования в базе данных загружаемых из XML-файла платежей по дате платежа и номеру референса:")
            If Not OnlyCheck Then
                IMPORT_EXPORT_DATA.WriteRow(sw, "Внимание! Следующие платежи будут удалены:")
            Else
                IMPORT_EXPORT_DATA.WriteRow(sw, "Внимание! Перед загрузкой следующие платежи будут удалены:")
            End If
        End If
        For i = 0 To Opl.Length - 1
            ' Entries are numbered from 1, so the third collected row prints as "3.". The client's
            ' name is looked up by resident ID for each entry.
            IMPORT_EXPORT_DATA.WriteRow(sw, (i + 1).ToString() & ". Клиент Банка """ & VK.Read_ResidentsName_by_ID(Opl(i).RESIDENT_ID) & """ Платёж № " & CStr(Opl(i).NPP))
        Next
        If Opl.Length > 0 Then
            IMPORT_EXPORT_DATA.WriteLine(sw)
        End If

        ' Deletion starts only after the whole node list has been scanned and reported. Because of
        ' this, no payment is removed while a later invalid value could still abort the load.
        If Not OnlyCheck Then
            For i = 0 To Opl.Length - 1
                Try
                    ' @RC is passed as 0, and the procedure's outcome is read back from the RC
                    ' column of the first returned row.
                    Dim daDel As New SqlDataAdapter("EXECUTE OPLATA_DELETE  @BANK_ID     = " & Common.gBANK_ID.ToString() & ", @RESIDENT_ID = " & Opl(i).RESIDENT_ID.ToString() & ", @OPL_ID      = " & Opl(i).OplId.ToString() & ", @UID" & vbTab & vbTab & "   = " & BCCAS.Current.User.UID.ToString() & ", @RC          = 0", Common.gConString)
                    ds.Clear()
                    daDel.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
                    daDel.Fill(ds)
                    ' Each listed code shows a message, logs the failing payment and stops further
                    ' deletions with Exit For. Any other code lets the loop continue to the next
                    ' payment. Payments deleted before the failing one are not restored here.
                    Select Case CInt(ds.Tables(0).Rows(0)("RC"))
                        Case 30
                            Common.MsgError("Ошибка при удалении ссылок в таблице нарушений.", "Предварительное удаление Платежа")
                            Result = False
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Предварительное удаление уже существующих в базе данных загружаемых из XML-файла платежей, найденных по дате платежа и номеру референса:")
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Ошибка при удалении платежа Клиента Банка """ & VK.Read_ResidentsName_by_ID(Opl(i).RESIDENT_ID) & """ Платёж № " & CStr(Opl(i).NPP) & " :")
                            IMPORT_EXPORT_DATA.WriteRow(sw, """Ошибка при удалении ссылок в таблице нарушений.""")
                            Exit For
                        Case 50
                            Common.MsgError("Ошибка при удалении ссылок на графические документы.", "Предварительное удаление Платежа")
                            Result = False
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Предварительное удаление уже существующих в базе данных загружаемых из XML-файла платежей, найденных по дате платежа и номеру референса:")
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Ошибка при удалении платежа Клиента Банка """ & VK.Read_ResidentsName_by_ID(Opl(i).RESIDENT_ID) & """ Платёж № " & CStr(Opl(i).NPP) & " :")
                            IMPORT_EXPORT_DATA.WriteRow(sw, """Ошибка при удалении ссылок на графические документы.""")
                            Exit For
                        Case 51
                            Common.MsgError("Ошибка при удалении записей в Журнале формирования уведомлений о поступлении валюты РФ.", "Предварительное удаление Платежа")
                            Result = False
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Предварительное удаление уже существующих в базе данных загружаемых из XML-файла платежей, найденных по дате платежа и номеру референса:")
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Ошибка при удалении платежа Клиента Банка """ & VK.Read_ResidentsName_by_ID(Opl(i).RESIDENT_ID) & """ Платёж № " & CStr(Opl(i).NPP) & " :")
                            IMPORT_EXPORT_DATA.WriteRow(sw, """Ошибка при удалении записей в Журнале формирования уведомлений о поступлении валюты РФ.""")
                            Exit For
                        Case 52
                            Common.MsgError("Ошибка при удалении записей в Журнале формирования уведомлений о поступлении иностранной валюты.", "Предварительное удаление Платежа")
                            Result = False
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Предварительное удаление уже существующих в базе данных загружаемых из XML-файла платежей, найденных по дате платежа и номеру референса:")
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Ошибка при удалении платежа Клиента Банка """ & VK.Read_ResidentsName_by_ID(Opl(i).RESIDENT_ID) & """ Платёж № " & CStr(Opl(i).NPP) & " :")
                            IMPORT_EXPORT_DATA.WriteRow(sw, """Ошибка при удалении записей в Журнале формирования уведомлений о поступлении иностранной валюты.""")
                            Exit For
                        Case 250
                            Common.MsgError("Ошибка при удалении ссылок в Журнале регистрации входящих и исходящих документов валютного контроля.", "Предварительное удаление Платежа")
                            Result = False
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Предварительное удаление уже существующих в базе данных загружаемых из XML-файла платежей, найденных по дате платежа и номеру референса:")
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Ошибка при удалении платежа Клиента Банка """ & VK.Read_ResidentsName_by_ID(Opl(i).RESIDENT_ID) & """ Платёж № " & CStr(Opl(i).NPP) & " :")
                            IMPORT_EXPORT_DATA.WriteRow(sw, """Ошибка при удалении ссылок в Журнале регистрации входящих и исходящих документов валютного контроля.""")
                            Exit For
                        Case 300
                            Common.MsgError("Удаление невозможно - Платеж распределен на ПД.", "Предварительное удаление Платежа")
                            Result = False
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Предварительное удаление уже существующих в базе данных загружаемых из XML-файла платежей, найденных по дате платежа и номеру референса:")
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Ошибка при удалении платежа Клиента Банка """ & VK.Read_ResidentsName_by_ID(Opl(i).RESIDENT_ID) & """ Платёж № " & CStr(Opl(i).NPP) & " :")
                            IMPORT_EXPORT_DATA.WriteRow(sw, """Удаление невозможно - Платеж распределен на ПД.""")
                            Exit For
                        Case 310
                            Common.MsgError("Удаление невозможно - Платеж распределен на Возврат.", "Предварительное удаление Платежа")
                            Result = False
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Предварительное удаление уже существующих в базе данных загружаемых из XML-файла платежей, найденных по дате платежа и номеру референса:")
                            IMPORT_EXPORT_DATA.WriteRow(sw, "Ошибка при удалении платежа Клиента Банка """ & VK.Read_ResidentsName_by_ID(Opl(i).RESIDENT_ID) & """ Платёж № " & CStr(Opl(i).NPP) & " :")
                            IMPORT_EXPORT_DATA.WriteRow(sw, """Удаление невозможно - Платеж распределен на Возврат.""")
                            Exit For
                    End Select
                Catch ex As Exception
                    ' Also reached when the delete procedure returns no rows, because Rows(0) then
                    ' throws.
                    Result = False
                    IMPORT_EXPORT_DATA.WriteRow(sw, "Предварительная проверка существования в базе данных загружаемых из XML-файла платежей по дате платежа и номеру референса:")
                    IMPORT_EXPORT_DATA.WriteRow(sw, "Дата референса """ & D_REFER & """ номер референса """ & N_REFER & """")
                    IMPORT_EXPORT_DATA.WriteRow(sw, "Ошибка при выполнении процедуры OPLATA_SEL_BY_N_REFER_D_REFER." & vbCrLf & ex.Message.ToString())
                    Common.MsgError("Ошибка при выполнении процедуры OPLATA_SEL_BY_N_REFER_D_REFER." & vbCrLf & ex.Message.ToString(), "Сообщение об ошибке")
                    ' OnlyCheck is always False inside this deletion block, so any exception stops
                    ' the remaining deletions.
                    If Not OnlyCheck Then
                        IMPORT_EXPORT_DATA.WriteRow(sw, "Загрузка платежей прервана.")
                        Result = False
                        Exit For
                    End If
                Finally
                    ' Closes the shared connection after each delete attempt, whether it
                    ' succeeded, returned an error code or threw.
                    Common.gConString.Close()
                End Try
            Next
        End If

        ' False if any validation, lookup or deletion error was logged; True otherwise, including
        ' when no existing payment matched.
        Return Result
    End Function

End Class
