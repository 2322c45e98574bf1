' Reads reference lists from SQL Server stored procedures into combo boxes or a DataTable. It also
' checks the character layout of registration numbers, escapes XML special characters, fetches
' next free numbers, and creates or removes protocol files. The readers share the gConString
' connection and gCommandTimeout, and most of them close the connection in Finally. Most report
' their outcome through a code (0 success, 8 no rows, 16 error, or -1 for the next-number
' functions) and show a message box instead of throwing. MakeProtokol hands out a Visual Basic
' file number that FileCloseKill later closes before deleting the file.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports BCCAS
Imports System.Linq

Partial Module VK

    ''' <summary>
    ''' Чтение справочника "Перечень валютных операций клиентов уполномоченных банков"
    ''' </summary>
    ''' <param name="CmbVIDOP">Комбобокс для заполнения данными о перечне валютных операций</param>
    ''' <param name="DS">Набор данных предназначенных для работы с источником данных</param>
    ''' <param name="strTypePS">Код способа перевода, по которому отбираются виды валютных операций</param>    
    ''' <returns>16 - Ошибка чтения таблицы VIDOP, 
    ''' 8 - в таблице VIDOP нет данных, 
    ''' 0 - чтение  выполнено успешно</returns>
    ''' <remarks></remarks>
    Public Function Read_VIDOP_DS_2(ByRef CmbVIDOP As ComboBox, _
                                    ByRef DS As DataSet, _
                                    ByVal strTypePS As String, ByVal sDATE_OPR As String) As Integer
        ' comm is assigned in every branch of the Select below, since Case Else catches whatever
        ' the listed cases miss.
        Dim comm As SqlDataAdapter
        Dim strMess As String
        Dim i As Integer
        Try
            'чтение справочника Перечень валютных операций клиентов уполномоченных банков
            Select Case strTypePS
                Case 0
                    'все способы перевода
                    comm = New SqlDataAdapter("EXECUTE VIDOP_SELECT  @TYPE = 0, @D_DOC = " + FormatDateForSQL(sDATE_OPR), gConString)
                Case "1", "2", "3", "4", "9"
                    'не входящие в бюджетные ПС
                    comm = New SqlDataAdapter("EXECUTE VIDOP_SELECT  @TYPE = 1, @D_DOC = " + FormatDateForSQL(sDATE_OPR), gConString)
                Case "5", "6"
                    'входящие в бюджетные ПС
                    comm = New SqlDataAdapter("EXECUTE VIDOP_SELECT  @TYPE = 2, @D_DOC = " + FormatDateForSQL(sDATE_OPR), gConString)
                Case Else
                    'все способы перевода
                    comm = New SqlDataAdapter("EXECUTE VIDOP_SELECT  @TYPE = 0, @D_DOC = " + FormatDateForSQL(sDATE_OPR), gConString)
            End Select
            ' Clearing the caller's DataSet ensures that Tables(0) holds only this call's rows.
            ' The combo box itself is not cleared here, so repeated calls append to its items.
            DS.Clear()
            comm.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill opens gConString if it is closed and returns it to its prior state, so the
            ' Close in Finally only matters when the connection was already open.
            comm.Fill(DS)

            ' Indexing Tables(0) relies on the procedure returning a result set; if it returns
            ' none, the exception path returns 16.
            If DS.Tables(0).Rows.Count <= 0 Then
                Read_VIDOP_DS_2 = 8
                ' The message text follows the same grouping of codes as the query above, so for
                ' the "5"/"6" group the user is told the usage flag may be cleared for all
                ' credit-agreement codes.
                Select Case strTypePS
                    Case 0
                        strMess = "В Перечне валютных операций клиентов " + _
                               "уполномоченных банков отсутствует информация."
                    Case "1", "2", "3", "4", "9"
                        strMess = "В Перечне валютных операций клиентов " + _
                                 "уполномоченных банков отсутствует информация или" + Chr(13) + Chr(10) + _
                                 "для всех кодов видов валютных операций снят признак использования в платежах по ПС (контракты)."
                    Case "5", "6"
                        strMess = "В Перечне валютных операций клиентов " + _
                             "уполномоченных банков отсутствует информация или" + Chr(13) + Chr(10) + _
                             "для всех кодов видов валютных операций снят признак использования в платежах по ПС (кредитные договоры)."
                    Case Else
                        strMess = "В Перечне валютных операций клиентов " + _
                       "уполномоченных банков отсутствует информация."
                End Select
                MsgError((strMess), "Сообщение")
            Else
                ' перегружаем содержимое комбо
                For i = 0 To DS.Tables(0).Rows.Count - 1 Step 1
                    ' Only the KOD column goes into the combo, in procedure order, so item i
                    ' matches row i of DS.Tables(0) only when the combo started empty.
                    CmbVIDOP.Items.Add(DS.Tables(0).Rows(i).Item("KOD"))
                Next
                Read_VIDOP_DS_2 = 0
            End If

        Catch ex As Exception
            Read_VIDOP_DS_2 = 16
            ' ex.ToString puts the exception type, message and stack trace into the box shown to
            ' the user.
            MsgError("Ошибка чтения информации из таблицы  VIDOP." + Chr(13) + Chr(10) + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Чтение справочника подтверждающих документов
    ''' </summary>
    ''' <param name="CmbKOD">Комбобокс для заполнения данными о кодах подтверждающих документов</param>
    ''' <returns>16 - ошибка чтения,
    ''' 8 - в таблице нет данных, 
    ''' 0 - чтение  выполнено успешно</returns>
    ''' <remarks></remarks>
    Public Function Read_CONFIRM_DOC(ByRef CmbKOD As ComboBox) As Integer
        ' A local DataSet is used here, so the caller receives the codes only through the combo
        ' box items.
        Dim ds As New DataSet
        Dim i As Integer

        Try

            Dim comm As New SqlDataAdapter("EXECUTE CONFIRM_DOC_SELECT ", gConString)
            comm.SelectCommand.CommandTimeout = gCommandTimeout
            comm.Fill(ds)

            If ds.Tables(0).Rows.Count <= 0 Then
                Read_CONFIRM_DOC = 8
                MsgError("Справочник подтверждающих документов пуст.", "Сообщение")
            Else
                For i = 0 To ds.Tables(0).Rows.Count - 1 Step 1
                    CmbKOD.Items.Add(ds.Tables(0).Rows(i).Item("KOD"))
                Next
                Read_CONFIRM_DOC = 0
            End If

        Catch ex As Exception
            Read_CONFIRM_DOC = 16
            MsgError("Ошибка чтения информации из таблицы CONFIRM_DOC." + Chr(13) + Chr(10) + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    '''  Чтение наименования страны по коду 
    ''' </summary>
    ''' <param name="KODE">Код страны</param>
    ''' <param name="NAIM">Наименование страны</param>
    ''' <returns>16 - ошибка чтения ,
    ''' 8 - в таблице OKSM нет данных,  
    ''' 0 - чтение  выполнено успешно</returns>
    ''' <remarks></remarks>
    Public Function OKSMT_GetName(ByVal KODE As String, ByRef NAIM As String, Optional ByRef PR_RISK As Boolean = False) As Integer
        Dim comm As New SqlDataAdapter()
        Dim ds As New DataSet

        Try

            ' The code is sent as the @KOD parameter rather than spliced into the text. If(KODE,
            ' "") turns Nothing into an empty string, so the parameter always carries a string
            ' value.
            comm = New SqlDataAdapter("EXECUTE OKSMT_SELECT_NAME @KOD = @KOD", gConString)
            comm.SelectCommand.Parameters.AddWithValue("@KOD", If(KODE, ""))
            comm.SelectCommand.CommandTimeout = gCommandTimeout
            comm.Fill(ds)

            If ds.Tables(0).Rows.Count <= 0 Then
                NAIM = ""
                OKSMT_GetName = 8
            Else
                ' Only the first row is read; any further rows the procedure returns are ignored.
                NAIM = ds.Tables(0).Rows(0)("NAMES").ToString.Trim
                ' PR_RISK becomes True for any non-null value in the first row, whatever that
                ' value is. It is never set to False here, so a caller's preset value survives a
                ' null column or an empty result.
                If Not Convert.IsDBNull(ds.Tables(0).Rows(0)("PR_RISK")) Then
                    PR_RISK = True
                End If
                OKSMT_GetName = 0
            End If

        Catch ex As Exception
            OKSMT_GetName = 16
            MsgError("Ошибка чтения информации из таблицы OKSMT." + Chr(13) + Chr(10) + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns Nothing when both flags are False or when Fill throws, so callers must test for
    ''' Nothing before using the table. Errors are not shown to the user here.
    ''' </summary>
    Public Function GetVidKontr(ByVal includeContract As Boolean, ByVal includeCredit As Boolean) As DataTable
        If (Not includeContract) And (Not includeCredit) Then
            Return Nothing
        End If

        Dim sql As SqlCommand = New SqlCommand("VID_KONTR_SELECT", gConString)
        sql.CommandType = CommandType.StoredProcedure
        sql.CommandTimeout = CInt(gCommandTimeout)

        Dim type As Integer
        ' Maps the flags to @TYPE: both True gives 0, contract only gives 1, credit only gives 2.
        ' These match the Type values documented for Vid_KontrRead.
        If includeContract And includeCredit Then
            type = 0
        Else
            If includeContract Then
                type = 1
            Else
                type = 2
            End If
        End If
        sql.Parameters.AddWithValue("@TYPE", type)
        Dim da As SqlDataAdapter = New SqlDataAdapter(sql)
        Dim dt As DataTable = New DataTable()
        Try
            ' There is no explicit Close here; Fill opens and closes gConString itself when it
            ' starts closed.
            da.Fill(dt)
            Return dt
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Чтение справочника видов контрактов (кредитных договоров) 
    ''' </summary>
    ''' <param name="CmbName">Комбобокс для заполнения данными о видах контрактов</param>
    ''' <param name="Type">0 - все,  1 - контракты,  2 - кредитные договоры</param>
    ''' <returns>16 - ошибка чтения ,
    ''' 8 - в таблице VID_KONTR нет данных,  
    ''' 0 - чтение  выполнено успешно</returns>
    ''' <remarks></remarks>
    Public Function Vid_KontrRead(ByRef CmbName As ComboBox, ByVal Type As Integer) As Integer
        Dim ds As New DataSet
        Dim i As Integer

        Try

            ' The tab between @TYPE and "=" is ordinary whitespace to SQL Server. For Type = 1,
            ' the batch is EXECUTE VID_KONTR_SELECT @TYPE<tab>= 1.
            Dim comm As New SqlDataAdapter("EXECUTE VID_KONTR_SELECT @TYPE" & vbTab & _
                                         "= " & Type, gConString)
            comm.SelectCommand.CommandTimeout = gCommandTimeout
            comm.Fill(ds)

            If ds.Tables(0).Rows.Count <= 0 Then
                Vid_KontrRead = 8
                MsgError("Заполните справочник видов контрактов (кредитных договоров).", "Сообщение")
            Else

                ' перегружаем содержимое комбо
                For i = 0 To ds.Tables(0).Rows.Count - 1 Step 1
                    ' The comparison is exact and case-sensitive, so only "S" takes this branch.
                    ' Such rows are shown as KOD-NAMEVID (KOD 3 with name X gives "3-X"), while
                    ' the others show NAMEVID alone. Code that parses the selected text must
                    ' therefore accept both shapes.
                    If ds.Tables(0).Rows(i).Item("SYSTEM_FLAG").ToString() = "S" Then
                        'значения из классификатора изменять нельзя, но можно добавлять в него свои
                        CmbName.Items.Add(ds.Tables(0).Rows(i).Item("KOD").ToString & "-" & ds.Tables(0).Rows(i).Item("NAMEVID").ToString)
                    Else
                        'значения можно добавлять в НАШ справочник видов контрактов
                        'и изменять в нем тоже можно
                        CmbName.Items.Add(ds.Tables(0).Rows(i).Item("NAMEVID").ToString)

                    End If
                Next
                Vid_KontrRead = 0
            End If

        Catch ex As Exception
            Vid_KontrRead = 16
            MsgError("Ошибка чтения информации из таблицы VID_KONTR." + Chr(13) + Chr(10) + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' проверка правильности формата Паспорта сделки
    ''' </summary>
    ''' <param name="PS"></param>
    ''' <param name="Message"></param>
    ''' <param name="PR_138I"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Check_Format_PS(ByVal PS As String, ByRef Message As String, _
                                    Optional ByVal PR_138I As Boolean = False) As Boolean
        Dim id As String
        Dim IS_NUM As Integer
        Dim YEAR As Integer
        Dim MONTH As Integer
        Dim sList As String

        ' The result starts True, and each rule below sets False, fills Message and exits. Message
        ' therefore describes only the first rule the string breaks.
        Check_Format_PS = True
        Message = ""


        ' Positions are 1-based through Mid, and Mid returns "" past the end of the string. Any
        ' string shorter than 21 characters therefore fails here. Characters after position 22 are
        ' never examined.
        If Mid(PS, 9, 1) <> "/" Or Mid(PS, 14, 1) <> "/" Or _
           Mid(PS, 19, 1) <> "/" Or Mid(PS, 21, 1) <> "/" Then

            Check_Format_PS = False
            Message = "В разрядах 9, 14, 19, 21 должен быть указан символ ""/""."
            Exit Function
        End If

        ' если первая цифра не "#"
        If Mid(PS, 1, 1) <> "#" Then
            'проверяем номер УК
            'год 
            id = Mid(PS, 1, 2)

            Try
                YEAR = CInt(id)

                ' The two-digit year may not exceed the last two digits of the current year. For
                ' example, when the year ends in 24, "25" fails while "24" and "00" pass.
                If YEAR > Today.Year Mod 100 Then
                    Check_Format_PS = False
                    Message = "Некорректное значение года в номере УК."
                    Exit Function
                End If

            Catch ex As Exception
                Check_Format_PS = False
                Message = "Некорректное значение года в номере УК."
                Exit Function
            End Try

            'месяц 
            id = Mid(PS, 3, 2)
            Try
                MONTH = CInt(id)

                If MONTH < 1 Or MONTH > 12 Then
                    Check_Format_PS = False
                    Message = "Некорректное значение месяца в номере УК."
                    Exit Function
                End If

            Catch ex As Exception
                Check_Format_PS = False
                Message = "Некорректное значение месяца в номере УК."
                Exit Function
            End Try

            ' смотрим что номер УК не равен нулю
            id = Mid(PS, 5, 4)
            Try
                ' This is a plain string comparison: positions 5–8 fail only when all four are the
                ' character "0".
                If id = "0000" Then
                    Check_Format_PS = False
                    Message = "Некорректное значение порядкового номера УК."
                    Exit Function
                End If
            Catch ex As Exception
                Check_Format_PS = False
                Message = "Некорректное значение порядкового номера УК."
                Exit Function
            End Try

            ' смотрим что номер УК целое число от 0 до 99
            id = Mid(PS, 5, 2)
            Try
                ' CInt rejects a non-numeric pair such as "A1" through the Catch, and the range
                ' test rejects a converted value such as "-1".
                IS_NUM = CInt(id)
                If IS_NUM < 0 Or IS_NUM > 99 Then
                    Check_Format_PS = False
                    Message = "Некорректное значение номера УК (разряды 5 и 6)."
                    Exit Function
                End If
            Catch ex As Exception
                Check_Format_PS = False
                Message = "Некорректное значение номера УК (разряды 5 и 6)."
                Exit Function
            End Try

            'проверяем значение 3 части номера УК  AA  0-9  A-Z
            id = Mid(PS, 7, 1)
            sList = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"
            Try
                ' vbBinaryCompare makes the lookup case-sensitive, so a lowercase letter at
                ' position 7 is not found and fails.
                If 0 = InStr(1, sList, id, vbBinaryCompare) Then

                    Check_Format_PS = False
                    Message = "Некорректное значение номера УК (разряд 7)."
                    Exit Function
                End If

            Catch ex As Exception
                Check_Format_PS = False
                Message = "Некорректное значение номера УК (разряд 7)."
                Exit Function
            End Try

            id = Mid(PS, 8, 1)
            sList = "0123456789"
            Try
                ' Position 8 must be a single decimal digit.
                If 0 = InStr(1, sList, id, vbBinaryCompare) Then

                    Check_Format_PS = False
                    Message = "Некорректное значение порядкового номера УК (разряд 8)."
                    Exit Function

                End If

            Catch ex As Exception
                Check_Format_PS = False
                Message = "Некорректное значение порядкового номера УК (разряд 8)."
                Exit Function
            End Try

        End If

        ' проверяем регистрационный номер банка в номере УК
        id = Mid(PS, 10, 4)
        ' An exact "0000" at positions 10–13 is accepted without conversion. Anything else must
        ' convert to a non-zero integer, so "0012" passes, "00AB" fails, and another spelling of
        ' zero such as "000 " also fails.
        If id <> "0000" Then
            Try
                IS_NUM = CInt(id)
                If IS_NUM = 0 Then
                    Check_Format_PS = False
                    Message = "Некорректное значение регистрационного номера банка в номере УК."
                    Exit Function
                End If

            Catch ex As Exception
                Check_Format_PS = False
                Message = "Некорректное значение регистрационного номера банка в номере УК."
                Exit Function
            End Try
        End If

        ' проверяем цифровой код территории в номере УК
        ' если в 15 и 16 разрядах НЕ "GU"
        If UCase(Mid(PS, 15, 2)) <> "GU" Then
            id = Mid(PS, 15, 4)
            Try
                IS_NUM = CInt(id)
            Catch ex As Exception
                Check_Format_PS = False
                Message = "Некорректное значение регистрационного номера банка в номере УК."
                Exit Function
            End Try
        Else
            id = Mid(PS, 17, 2)
            Try
                IS_NUM = CInt(id)
            Catch ex As Exception
                Check_Format_PS = False
                Message = "Некорректное значение цифрового кода территории в третьей части номера УК."
                Exit Function
            End Try
        End If


        ' проверяем код вида контракта в номере УК
        id = Mid(PS, 20, 1)
        Try
            ' Position 20 must be a digit from 1 to 9, so "0" fails.
            IS_NUM = CInt(id)
            If IS_NUM < 1 Or IS_NUM > 9 Then
                Check_Format_PS = False
                Message = "Некорректное значение кода вида контракта в номере УК."
                Exit Function
            End If

        Catch ex As Exception
            Check_Format_PS = False
            Message = "Некорректное значение кода вида контракта в номере УК."
            Exit Function
        End Try

        ' проверяем резервную позицию номера УК
        If Mid(PS, 1, 4) >= "0407" And PR_138I = False Then
            id = Mid(PS, 22, 1)
            Try
                IS_NUM = CInt(id)
                If IS_NUM <> 0 Then
                    Check_Format_PS = False
                    Message = "Некорректное значение резервной позиции в номере УК."
                    Exit Function
                End If
            Catch ex As Exception
                Check_Format_PS = False
                Message = "Некорректное значение резервной позиции в номере УК."
                Exit Function
            End Try
        ElseIf PR_138I = False Then
            ' Here any digit at position 22 is accepted. For a 21-character string, Mid returns ""
            ' and the conversion fails.
            id = Mid(PS, 22, 1)
            Try
                IS_NUM = CInt(id)
            Catch ex As Exception
                Check_Format_PS = False
                Message = "Некорректное значение резервной позиции в номере УК."
                Exit Function
            End Try
        ElseIf PR_138I = True Then
            ' With PR_138I set, position 22 must be 0–3 regardless of the year prefix. The message
            ' lists the meaning of each allowed value.
            id = Mid(PS, 22, 1)
            Try
                IS_NUM = CInt(id)
                If IS_NUM < 0 Or IS_NUM > 3 Then
                    Check_Format_PS = False
                    Message = "Укажите в резервной позиции номера УК одно из значений:" + Chr(13) + Chr(10) + _
                              "     0 - УК оформлен до 01.10.2012;" + Chr(13) + Chr(10) + _
                              "     1 – юридическое лицо или его филиал;" + Chr(13) + Chr(10) + _
                              "     2 – физическое лицо – индивидуальный предприниматель; " + Chr(13) + Chr(10) + _
                              "     3 – физическое лицо, занимающееся в установленном законодательством РФ порядке частной практикой."
                    Exit Function
                End If
            Catch ex As Exception
                Check_Format_PS = False
                Message = "Некорректное значение резервной позиции в номере УК."
                Exit Function
            End Try
        End If

    End Function

    ''' <summary>
    ''' Замена специальных символов XML в наименовании ЮЛ нерезидента
    ''' для корректного формирования XML-файла
    ''' </summary>
    ''' <param name="str"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ReplaceXml(ByVal str As String) As String
        Dim st1 As String = ""
        Dim st2 As String = ""
        Dim i As Integer

        ' Builds the result one character at a time. Len(Nothing) is 0, so a Nothing input returns
        ' "".
        For i = 1 To Len(str)
            st1 = Mid(str, i, 1)
            If st1 = Chr(34) Then
                st1 = "&quot;"
            End If
            ' Once a character has been replaced, st1 holds the whole entity, and the later
            ' single-character tests cannot match it. For example, "&" yields "&amp;" only once,
            ' and a<"b" yields a&lt;&quot;b&quot;.
            If st1 = "&" Then
                st1 = "&amp;"
            End If
            If st1 = "'" Then
                st1 = "&apos;"
            End If
            If st1 = ">" Then
                st1 = "&gt;"
            End If
            If st1 = "<" Then
                st1 = "&lt;"
            End If

            st2 = st2 + st1
        Next

        ReplaceXml = st2

    End Function

    Public Function CheckND(ByVal strND As String) As Boolean

        ' The length test uses the trimmed text, but the regex below checks the untrimmed text.
        ' Leading or trailing spaces therefore fail at the regex.
        If (strND.Trim.Length <> 23) Then
            Return False
        End If

        ' проверка формата
        If Not System.Text.RegularExpressions.Regex.IsMatch(strND, "^([0-9]{8}/[0-9]{6}/[0-9,А-Я][0-9]{6})$") Then
            Return False
        End If

        Return True

    End Function

    Public Function CheckGTD(ByVal strN_GTD As String) As Boolean

        Return True

    End Function

    Public Sub ConfirmPodpisVBK()

        ' The signature form opens only when both [GLOBAL] flags are set. ShowDialog blocks until
        ' it closes, and its result is not examined.
        If [GLOBAL].blnConfirm_Podpis_VBK And [GLOBAL].blnPrint_Podpis_VBK Then
            Dim FormPodpis As New FrmPodpisVBK
            FormPodpis.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Получение следующего свободного номера платежной системы
    ''' </summary>
    ''' <param name="sprID"></param>
    ''' <returns></returns>
    Public Function NextFreeNPP(ByVal sprID As Integer, ByVal residentID As Integer) As Integer

        Dim ds As New DataSet
        Dim comm As SqlDataAdapter
        ' -1 is the failure value. It is also what the caller gets when the procedure returns no
        ' row or a null NPP, because Rows(0) or Convert.ToInt32 then throws into the Catch.
        NextFreeNPP = -1

        Try
            ' The bank comes from gBANK_ID here and in NextFreeNSPR, while NextFreeOplataNPP takes
            ' it from Current.Bank.ID.
            comm = New SqlDataAdapter("EXECUTE SPR_VAL_OPR_DEF_NPP @BANK_ID = " & gBANK_ID & ", @RESIDENT_ID = " + residentID.ToString() + ", @SPR_ID = " + sprID.ToString(), gConString)
            comm.SelectCommand.CommandTimeout = gCommandTimeout
            comm.Fill(ds)
            ' Only the NPP column of the first row is used.
            NextFreeNPP = Convert.ToInt32(ds.Tables(0).Rows(0)("NPP"))
        Catch ex As Exception
            NextFreeNPP = -1
            MsgError("Ошибка чтения информации из таблицы SPR_VAL_OPR." + Chr(13) + Chr(10) + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Получение следующего свободного внутреннего кода платежной системы
    ''' </summary>
    ''' <returns></returns>
    Public Function NextFreeNSPR(ByVal residentID As Integer) As Integer

        Dim ds As New DataSet
        Dim comm As SqlDataAdapter
        NextFreeNSPR = -1

        Try
            comm = New SqlDataAdapter("EXECUTE SPR_VAL_OPR_DEF_SPR_ID @BANK_ID = " + gBANK_ID.ToString + ", @RESIDENT_ID = " + residentID.ToString(), gConString)
            comm.SelectCommand.CommandTimeout = gCommandTimeout
            comm.Fill(ds)
            ' As in NextFreeNPP, an empty result or a null SPR_ID ends in the Catch and returns -1
            ' with an error message.
            NextFreeNSPR = Convert.ToInt32(ds.Tables(0).Rows(0)("SPR_ID"))
        Catch ex As Exception
            NextFreeNSPR = -1
            MsgError("Ошибка чтения информации из таблицы SPR_VAL_OPR." + Chr(13) + Chr(10) + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Получение следующего свободного кода оплаты документов
    ''' </summary>
    ''' <returns></returns>   
    Public Function NextFreeOplataNPP(ByVal residentID As Integer) As Integer

        Dim ds As New DataSet
        Dim comm As SqlDataAdapter
        NextFreeOplataNPP = -1

        Try

            comm = New SqlDataAdapter("EXECUTE OPLATA_DEF_NPP @BANK_ID = " & Current.Bank.ID & ", @RESIDENT_ID = " & residentID, gConString)
            comm.SelectCommand.CommandTimeout = gCommandTimeout
            comm.Fill(ds)
            ' Only the NPP column of the first row is used. A missing row or a null value gives -1
            ' through the Catch.
            NextFreeOplataNPP = Convert.ToInt32(ds.Tables(0).Rows(0)("NPP"))

        Catch ex As Exception
            NextFreeOplataNPP = -1
            MsgError("Ошибка чтения информации из таблицы OPLATA." + Chr(13) + Chr(10) + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Открытие файла протокола
    ''' </summary>
    ''' <param name="strNameFileProtokol">Наименование открываемого файла</param>
    ''' <param name="intNFileProtokol">Номер файла при открытии</param>
    ''' <returns>-16 - ошибка создания файла,
    ''' 0 - создание файла выполнено успешно</returns>
    ''' <remarks></remarks>
    Public Function MakeProtokol(ByVal strNameFileProtokol As String, ByRef intNFileProtokol As Integer) As Integer

        Try
            ' Any earlier protocol file is removed first. A failure here, such as the file not
            ' existing, is ignored, and a real problem surfaces when FileOpen fails below.
            Kill(strNameFileProtokol)
        Catch Err As Exception
            '''ошибка обрабатывается позже
        End Try

        ' FreeFile returns a file number not currently in use. It is stored in the ByRef argument
        ' before opening, so on failure the caller still holds a number with no file open on it.
        intNFileProtokol = FreeFile()


        Try
            ' OpenMode.Output creates the file or truncates an existing one. The caller later
            ' writes through intNFileProtokol and releases it with FileClose or FileCloseKill.
            FileOpen(intNFileProtokol, strNameFileProtokol, OpenMode.Output)
        Catch err As Exception
            Beep()
            MsgBox("Ошибка при создании файла " & strNameFileProtokol & vbNewLine & err.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            MakeProtokol = -16
            Exit Function
        End Try

        MakeProtokol = 0
    End Function

    ''' <summary>
    ''' Закрытие и удаление файла
    ''' </summary>
    ''' <param name="strFileXMLName">наименование файла</param>
    ''' <param name="intNFileXML">номер файла</param>
    ''' <remarks></remarks>
    Public Sub FileCloseKill(ByVal strFileXMLName As String, ByVal intNFileXML As Integer)
        ' The file number is closed before Kill because Visual Basic cannot delete a file that is
        ' still open. FileClose sits outside the Try, so its errors reach the caller.
        FileClose(intNFileXML)
        Try
            ' Deletion failures are ignored, so the file may still exist after this call.
            Kill(strFileXMLName)
        Catch err As Exception
            '''ошибка обрабатывается позже
        End Try
    End Sub

End Module
