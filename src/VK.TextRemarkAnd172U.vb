Imports BCCAS

Partial Module VK

    ''' <summary>
    ''' Holds every folder made by CreateTemporaryDirectory.
    ''' </summary>
    Public listTemporaryDirectory As New List(Of String)

#Region "СРАВНЕНИЕ СУММЫ ПЛАТЕЖЕЙ И КОЛИЧЕСТВА ПЛАТЕЖЕЙ В ФАЙЛЕ С ТЕКСТОВОЙ РЕМАРКОЙ"
    ''' <summary>
    ''' Суммируем по валютам суммы платежей и их количество из кода XML формата 
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Partial Public Class DocumentsSum

        ''' <summary>
        ''' Общее количество документов
        ''' </summary>
        ''' <remarks>
        ''' </remarks>
        Public DocCount As Integer
        ''' <summary>
        ''' Суммарная величина всех платежей заданного кода валюты.
        ''' </summary>
        ''' <remarks>
        ''' Ключ - код валюты, значение - суммарная величина платежей.
        ''' </remarks>
        Private dicVAL_SUM As Dictionary(Of String, Double)
        ''' <summary>
        ''' Количество платежей с учетом кода валюты.
        ''' </summary>
        ''' <remarks>
        ''' Ключ - код валюты, значение - количество платежей.
        ''' </remarks>
        Private dicVAL_COUNT As Dictionary(Of String, Integer)

        ''' <summary>
        ''' Объявление экземпляра класса
        ''' </summary>
        ''' <remarks>
        ''' Экземпляры класса необходимо объявить до вызова метода <see cref="Add"/> и использования свойств класса.
        ''' </remarks>
        Public Sub New(Optional ByVal _docCount As Integer = -1)
            ' DocCount is only stored here and is never touched by Add, so it is independent of
            ' the per-currency counts. It stays -1 when the caller passes nothing.
            Me.DocCount = _docCount
            Me.dicVAL_COUNT = New Dictionary(Of String, Integer)
            Me.dicVAL_SUM = New Dictionary(Of String, Double)
        End Sub

        ''' <summary>
        ''' Добавляем значение к списку
        ''' </summary>
        ''' <param name="_val">Код валюты</param>
        ''' <param name="_sum">Сумма в денежных единицах</param>
        ''' <remarks>
        ''' Сумма добавляется к существующему значению суммарной величины платежей для заданного кода валюты.
        ''' Количество увеличивается на 1
        ''' </remarks>
        Public Sub Add(ByVal _val As String, ByVal _sum As String)
            ' An empty currency code or empty sum is skipped silently. Both arguments must not be
            ' Nothing, because .Length is read before any other check.
            If _val.Length = 0 Or _sum.Length = 0 Then Exit Sub
            Dim dum_d As Double
            Try
                ' CDbl parses with the current culture's number format, so the decimal separator
                ' in _sum must match it. A sum that fails to parse drops the whole entry: neither
                ' the count nor the total for that currency changes.
                dum_d = CDbl(_sum)
            Catch ex As Exception
                Exit Sub
            End Try
            ' Both dictionaries always gain the same key at the same time, so checking only
            ' dicVAL_COUNT is enough. Example: Add("840", "10.5") twice gives a count of 2 and a
            ' sum of 21 for "840".
            If dicVAL_COUNT.ContainsKey(_val) Then
                dicVAL_COUNT(_val) += 1
                ' Totals are Double, so long runs of fractional sums can pick up binary rounding
                ' error in the last digits.
                dicVAL_SUM(_val) += dum_d
            Else
                dicVAL_COUNT.Add(_val, 1)
                dicVAL_SUM.Add(_val, dum_d)
            End If
        End Sub

    End Class

#End Region

    Public Function ReadU172_Info(intRESIDENT_ID As Integer, intPS_ID As Integer, intNPP As Integer, ByRef strInfoNum As String, ByRef strInfoDate As String, ByRef strInfoRes As String, ByRef strError As String) As Integer

        '--------------------------------------------------------------------------------------------------------------------------------------------
        'ВЫХОД    : 0 - OK
        '          -4 - Таблица U172_INFO пуста (нет информации о взаимодействии с правоохр. органами) для заданных РЕЗИДЕНТА, ЭС и Номера строки
        '          -16 - ошибка при работе с БД
        'ВХОД     : intRESIDENT_ID - Внутренний код Резидента
        '           intPS_ID - Внутренний код ЭС
        '           intNPP   - Номер строки нарушения
        '           strInfoNum    - номер документа для передачи информации о нарушении законодательства РФ
        '           strInfoDate   - дата документа для передачи информации о нарушении законодательства РФ
        '           strInfoRes    - информация о выполнении решений соответствующих государственных органов
        'НАЗНАЧЕНИЕ: Формирует информацию о передаче информации о наруш. в пр. органы
        'ПРИМЕЧАНИЕ: 
        '--------------------------------------------------------------------------------------------------------------------------------------------
        Dim daInfo As SqlClient.SqlDataAdapter
        Dim dsInfo As New DataSet
        Dim strQuery As String

        strError = ""
        ' On -4 and -16 the ByRef outputs strInfoNum, strInfoDate and strInfoRes are left as the
        ' caller passed them.
        ReadU172_Info = 0
        Try
            strQuery = "EXECUTE U172_INFO_SELECT_BY_ID           @BANK_ID     = @BANK_ID" & _
                               ",         @RESIDENT_ID = @RESIDENT_ID" & _
                               ",         @PS_ID       = @PS_ID" & _
                               ",         @NPP         = @NPP"
            daInfo = New SqlClient.SqlDataAdapter(strQuery, gConString)
            ' The bank id comes from the global gBANK_ID, not from a parameter, so this always
            ' reads the current bank.
            daInfo.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            daInfo.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            daInfo.SelectCommand.Parameters.AddWithValue("@PS_ID", intPS_ID)
            daInfo.SelectCommand.Parameters.AddWithValue("@NPP", intNPP)
            daInfo.SelectCommand.CommandTimeout = gCommandTimeout
            daInfo.Fill(dsInfo)
            ' Only the first returned row is used. Any further rows are ignored.
            If dsInfo.Tables(0).Rows.Count > 0 Then
                'нашли результат
                'N_PS InfoNum
                If (Convert.IsDBNull(dsInfo.Tables(0).Rows(0).Item("N_PS"))) Or _
                   (Convert.IsDBNull(dsInfo.Tables(0).Rows(0).Item("INFO_DATE"))) Then
                    strInfoNum = ""
                Else
                    strInfoNum = dsInfo.Tables(0).Rows(0).Item("N_PS").ToString.Trim & "/" & Format(dsInfo.Tables(0).Rows(0).Item("INFO_DATE"), "dd.MM.yyyy") & "/" & intNPP.ToString
                End If
                'InfoDate
                If Convert.IsDBNull(dsInfo.Tables(0).Rows(0).Item("INFO_DATE")) Then
                    strInfoDate = ""
                Else
                    strInfoDate = ChangeSepDate(Format(dsInfo.Tables(0).Rows(0).Item("INFO_DATE"), "dd.MM.yyyy"))
                End If
                'InfoRes
                If Convert.IsDBNull(dsInfo.Tables(0).Rows(0).Item("INFO_RESULT")) Then
                    strInfoRes = ""
                Else
                    strInfoRes = dsInfo.Tables(0).Rows(0).Item("INFO_RESULT").ToString
                End If
                ReadU172_Info = 0
            Else
                'не нашли информации о взаимодействии с пр-х органами
                ReadU172_Info = -4
            End If
        Catch Exp As Exception
            'ошибка при работе с БД
            ReadU172_Info = -16
            ' strError receives the full exception text including the stack trace, not just the
            ' message.
            strError = Exp.ToString
        Finally
            ' Closing the shared connection in Finally leaves it closed on every path, including a
            ' failed Fill.
            gConString.Close()
        End Try

    End Function

#Region "СОЗДАНИЕ ФАЙЛА ТЕКСТОВОЙ РЕМАРКИ ДЛЯ ОТЧЕТНЫХ ФОРМ ПО 4927-У"

    ''' <summary>
    ''' Создание файла ремарки к архивному файлу отчетности с ЭС 
    ''' </summary>
    ''' <param name="sVBKPath">Путь к каталогу с файлами отчетности.</param>
    ''' <param name="sArcName">Имя будущего архива без расширения (сюда передаем имя каталога sVBKPath)</param>
    ''' <param name="filesCount">Количество файлов отчетности в каталоге</param>
    ''' <param name="sPrim">Примечание из реестра.</param>
    ''' <returns>Путь к созданному файлу, если файл создан, иначе возвращается пустая строка</returns>
    ''' <remarks>
    ''' Если возникли проблемы при создании файла, то
    ''' выдаем сообщение об этом.
    ''' </remarks>
    Public Function CreateFileRemark4927U(sVBKPath As String, sArcName As String, filesCount As Integer, sPrim As String) As String
        ' Сборка строк
        Dim sSb As New System.Text.StringBuilder
        With sSb
            .AppendFormat("БАНК :{0}", Current.Bank.FullName).AppendLine()
            .AppendFormat("Адрес:{0}", Current.Bank.LegalAddress).AppendLine()
            .AppendFormat("Рег.N:{0}", Current.Bank.REGNB).AppendLine()
            .AppendFormat("ОГРН :{0}", Current.Bank.OGRN).AppendLine()
            ' sArcName is passed without an extension. The .arj suffix is added only in this text.
            .AppendFormat("Архив:{0}", sArcName & ".arj").AppendLine()
            .AppendFormat("Вcего файлов в архиве:{0}", filesCount.ToString).AppendLine()
            ' The size is taken before the remark file is written, so a newly created remark is
            ' not counted in the total.
            .AppendFormat("Общий объем:{0}", DefFilesSizeInDir(sVBKPath).ToString).AppendLine()
            ' The date is the program's working date gBaseDate, not the system clock.
            .AppendFormat("Дата создания:{0}", Format(gBaseDate, "dd.MM.yyyy")).AppendLine()
            .AppendFormat("ОС   :{0}", Environment.OSVersion.ToString()).AppendLine()
            .AppendFormat("CPU  :{0}", Environment.GetEnvironmentVariable("PROCESSOR_IDENTIFIER")).AppendLine()
            .AppendFormat("ПО   :{0}", Current.ProductName).AppendLine()
            .AppendFormat("СУБД :MS SQL Server {0}", Current.Sql.ServerVersion.ToString).AppendLine()
            ' The last line has no trailing line break.
            .AppendFormat("Примечание:{0}", sPrim)
        End With

        ' The trailing backslash is trimmed so exactly one separator is inserted. For example,
        ' "C:\VBK\" with "ARC1" gives "C:\VBK\re_ARC1.txt".
        Dim sFullFilename As String = sVBKPath.TrimEnd("\"c) & "\" & "re_" & sArcName & ".txt"
        Try
            ' WriteAllText replaces any existing remark file with the same name.
            IO.File.WriteAllText(sFullFilename, sSb.ToString)
        Catch ex As Exception
            Message.Error("Ошибка при создании файла ремарки.", ex, "")
            ' Callers tell failure apart by the empty string. The error has already been shown to
            ' the user.
            Return ""
        End Try
        Return sFullFilename
    End Function

#End Region

    Public Function CheckBankRegNumber(ByVal regn1 As String, ByVal regn2 As String) As Boolean
        ' Both arguments must not be Nothing. The length checks below run on the trimmed values,
        ' so surrounding spaces are allowed.
        regn1 = regn1.Trim
        regn2 = regn2.Trim
        Const sMsgTitle As String = "Проверка корректности регистрационного номера банка"
        ' Checks stop at the first failure, so the user sees one message per call.
        If regn1.Length <> 4 Then
            Message.Information("Регистрационный номер банка должен состоять из четырех символов.", sMsgTitle)
            Return False
        End If
        If regn2.Length <> 4 Then
            Message.Information("Порядковый номер банка должен состоять из четырех символов.", sMsgTitle)
            Return False
        End If

        Dim iTmp As Integer
        Try
            iTmp = CInt(regn1)
        Catch ex As Exception
            Message.Information("Регистрационный номер банка должен состоять из четырех цифр.", sMsgTitle)
            Return False
        End Try

        ' The length is already known to be 4 here, so Substring(0, 2) cannot fail. The "GU" test
        ' is case-sensitive: "GU12" passes on its last two characters, while "gu12" must parse as
        ' a whole number and fails.
        If regn2.Substring(0, 2) <> "GU" Then
            Try
                iTmp = CInt(regn2)
            Catch ex As Exception
                Message.Information("Порядковый номер банка должен состоять из четырех цифр.", sMsgTitle)
                Return False
            End Try
        Else
            Try
                iTmp = CInt(regn2.Substring(2, 2))
            Catch ex As Exception
                Message.Information("Некорректное значение 3 и 4 символов в порядковом номере банка.", sMsgTitle)
                Return False
            End Try
        End If
        Return True
    End Function

    Public Function DefFileSize(strFullPathFile As String, ByRef lngFileSize As Int64) As Boolean
        ' Возвращает True, если размер файла определен. Параметру lngFileSize присваивается размер файла.
        ' Если возвращается False, то размер файла определить не удалось.
        Try
            Dim FI As New IO.FileInfo(strFullPathFile)
            ' On failure lngFileSize is left as the caller passed it. Test the Boolean result, not
            ' the size.
            lngFileSize = FI.Length
            Return True
        Catch ex As Exception
            MsgError("Ошибка при определении размера файла : " & vbNewLine & strFullPathFile & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Создаем каталог в каталоге временных файлов Windows (обычно %LOCALAPPDATA%\Temp)
    ''' </summary>
    ''' <param name="sDirectoryName">Имя создаваемого подкаталога. Если имя не задано, используется Guid</param>
    ''' <returns>В случае ошибки возвращается пустая строка иначе полный путь к созданному подкаталогу</returns>
    ''' <remarks>
    ''' Создаваемые каталоги добавляются в глобальную переменную listTemporaryDirectory, 
    ''' которая должна быть инициализирована до вызова.
    ''' </remarks>
    Public Function CreateTemporaryDirectory(Optional ByVal sDirectoryName As String = "") As String
        ' Trailing separators and spaces are removed so that exactly one "\" is added when the
        ' subfolder path is built below.
        Dim sTempDir As String = System.IO.Path.GetTempPath.TrimEnd(System.IO.Path.DirectorySeparatorChar, " "c)
        If sTempDir.Length = 0 Then
            Message.Information("Не удалось определить путь к системному каталогу временных файлов.", "")
            Return ""
        End If
        If Not IO.Directory.Exists(sTempDir) Then
            Message.Information("Не найден системный каталог временных файлов:" & vbNewLine & sTempDir, "")
            Return ""
        End If
        ' Создаем подкаталог в каталоге временных файлов
        Dim sNewDir As String = sTempDir & "\" & _
                                  If(sDirectoryName.Length > 0, _
                                  sDirectoryName, Guid.NewGuid.ToString)
        Try
            ' CreateDirectory does not fail if the folder already exists. Passing the same
            ' sDirectoryName twice returns the same path and adds it to the list a second time.
            IO.Directory.CreateDirectory(sNewDir)
        Catch ex As Exception
            Message.Information("Ошибка создания подкаталога в каталоге временных файлов:" & vbNewLine & sTempDir, "")
            Return ""
        End Try
        ' Добавляем путь в список временных каталогов для последующей очистки
        listTemporaryDirectory.Add(sNewDir)
        Return sNewDir
    End Function

    Public Function Check_ARHOS_EXISTS(ByVal intBANK_ID As Integer, _
                                       ByVal strYEAR As String, _
                                       ByVal strMONTH As String, _
                                       ByVal intDECADE As Integer) As Boolean

        '-----------------------------------------------------------------------------------------------------------
        'ВЫХОД     : True/False
        'ВХОД      : intBANK_ID - внутр. код БАНК'а
        '            strYEAR  - Год
        '            strMONTH - месяц
        '            intDECADE - декада
        'НАЗНАЧЕНИЕ: Проверяет наличие записей в таблице U4498_ARHOS
        '            за указанный период
        'ПРИМЕЧАНИЕ:   
        '-----------------------------------------------------------------------------------------------------------

        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim intRC As Integer
        Dim strQuery As String

        Check_ARHOS_EXISTS = False

        Try

            ' @RC is passed as a literal 0. The answer is read from the RC column of the result
            ' set, not from an output parameter.
            strQuery = "EXECUTE U4498_ARHOS_EXISTS " & _
                        "@BANK_ID  = @BANK_ID" & _
                       ", @YEAR     = @YEAR" & _
                       ", @MONTH    = @MONTH" & _
                       ", @DECADE   = @DECADE" & _
                       ", @RC       = 0"

            da = New SqlClient.SqlDataAdapter(strQuery, gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", intBANK_ID)
            da.SelectCommand.Parameters.AddWithValue("@YEAR", strYEAR.ToString)
            da.SelectCommand.Parameters.AddWithValue("@MONTH", strMONTH.ToString)
            da.SelectCommand.Parameters.AddWithValue("@DECADE", intDECADE)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)

            ' If the procedure returns no rows, Rows(0) throws. The Catch then reports an error
            ' and the result is False.
            intRC = CInt(ds.Tables(0).Rows(0).Item("RC"))

            ' Only RC = 10 gives True. Any RC other than 0 or 10 also leaves the result False,
            ' without a message.
            Select Case intRC
                Case 0
                    'информация о формировании архив. файла (ов) с ЭС по нарушениям за выделенный отчётный период
                    'в таблице U4498_ARHOS - отсутствует
                    Check_ARHOS_EXISTS = False
                Case 10
                    '- информация о формировании архив. файла (ов)с ЭС по нарушениям за выделенный отчётный период
                    'в таблице U4498_ARHOS - присутствует
                    Check_ARHOS_EXISTS = True
            End Select

        Catch exp As Exception
            MsgError("Ошибка при проверки наличия информации о формировании архивного файла (ов) " & _
                     "с ЭС по нарушениям для Отчёта по 4498-У за указанный отчётный период в таблице U4498_ARHOS." & vbNewLine & _
                      exp.Message.ToString, "Сообщение об ошибке")
            Check_ARHOS_EXISTS = False
        Finally
            gConString.Close()
        End Try

    End Function

    Public Sub ViewHelp(ByVal NameHelpFile As String)
        ' показываем справку
        Dim sFilename As String = gAppBCCASPath & "\" & NameHelpFile
        ' The help file is looked up only in the program folder gAppBCCASPath, so NameHelpFile
        ' must be a name relative to it.
        If Not IO.File.Exists(sFilename) Then
            Beep()
            MsgBox("Не найден файл " & sFilename, vbInformation, "Сообщение")
        Else
            ShowByViewerFromReestr(sFilename, IntPtr.Zero, False)
        End If
    End Sub

    ''' <summary>
    ''' Замена символьной последовательности "$A" на "$A[Номер счёта]".
    ''' </summary>
    ''' <param name="strCustomText">Строка, в которой нужно произвести замену</param>
    ''' <returns>Строка, в которой изменения произведены или строка, в которой ничего заменять не нужно</returns>
    Public Function AddAccountNumberPreview(ByVal strCustomText As String) As String

        '****************************************************************************************************
        '* ВЫХОД     : строка, в которой изменения произведены или строка, в которой ничего заменять не нужно
        '* ВХОД      :   strCustomText - строка, в которой нужно изменения произвести
        '*           :                   выходной результат: входная строка с изменениями или без них
        '* НАЗНАЧЕНИЕ: предварительное отображение замены символьной последовательности "$A" на "$A[Номер счёта]"
        '****************************************************************************************************

        If InStr(1, strCustomText, "$A") = 0 Then
            AddAccountNumberPreview = strCustomText
        Else
            ' Every occurrence of "$A" is replaced, and the marker itself is kept. For example,
            ' "Счёт $A" becomes "Счёт $A[Номер счёта]".
            AddAccountNumberPreview = Replace(strCustomText, "$A", "$A[Номер счёта]")
        End If

    End Function

    ''' <summary>
    ''' Замена символьной последовательности "$A" на "$A[НОМЕР_СЧЕТА]".
    ''' </summary>
    ''' <param name="intBANK_ID"></param>
    ''' <param name="intRESIDENT_ID">Внутренний код резидента</param>
    ''' <param name="strCustomText">Строка, в которой нужно произвести замену</param>
    ''' <returns>Строка, в которой изменения произведены или строка, в которой ничего заменять не нужно</returns>
    ''' <remarks>
    ''' </remarks>
    Public Function AddAccountNumber(ByVal intBANK_ID As Integer, ByVal intRESIDENT_ID As Integer, ByVal strCustomText As String) As String

        '****************************************************************************************************
        '* ВЫХОД     : строка, в которой изменения произведены или строка, в которой ничего заменять не нужно
        '* ВХОД      :   strCustomText - строка, в которой нужно изменения произвести
        '*           :                   выходной результат: входная строка с изменениями или без них
        '* НАЗНАЧЕНИЕ: замена символьной последовательности "$A" на "$A[НОМЕР_СЧЕТА]"
        '****************************************************************************************************

        ' Проверяем наличие шаблона $A
        If InStr(1, strCustomText, "$A") = 0 Then
            ' Without the "$A" marker there is no database round trip.
            AddAccountNumber = strCustomText
            Exit Function
        End If

        Dim da As SqlClient.SqlDataAdapter
        Dim ds As New DataSet

        Try
            da = New SqlClient.SqlDataAdapter("EXECUTE SCHET_SELECT_FOR_UVED " & _
                                              " @BANK_ID = @BANK_ID" & _
                                              ", @RESIDENT_ID = @RESIDENT_ID", _
                                              gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", intBANK_ID)
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)

            ' Only the first account row is used. With no row or a NULL number, the text is
            ' returned unchanged.
            If ds.Tables(0).Rows.Count <= 0 Then
                Return strCustomText
            End If

            If Convert.IsDBNull(ds.Tables(0).Rows(0).Item("N_SCHET")) Then
                Return strCustomText
            Else
                Dim strNumberSCHET As String = ds.Tables(0).Rows(0).Item("N_SCHET").ToString
                ' The account number is appended right after the kept marker, for example "$A"
                ' becomes "$A12345". Every occurrence is changed.
                Return Replace(strCustomText, "$A", "$A" & strNumberSCHET)
            End If

        Catch exp As Exception
            ' On a database error the original text is still returned, so callers always get a
            ' usable string.
            AddAccountNumber = strCustomText
            MsgError("Ошибка чтения информации из таблицы SCHET." & _
                     vbNewLine & vbNewLine & exp.ToString, "Сообщение об ошибке")
        Finally
            ' Finally runs even after the Return statements above, so the shared connection is
            ' always closed.
            gConString.Close()
        End Try

    End Function

    Public Function Make_XML_172U( _
        ByVal strN_PS As String, _
        ByVal intRESIDENT_ID As Integer, _
        ByVal intPS_ID As Integer, _
        ByVal dateCreate As Date, _
        ByVal intNPP As Integer, _
        ByRef sFileNameDop As String, _
        ByRef sXMLFile As String) As Integer
        '-----------------------------------------------------------------------------------------------------------
        'ВЫХОД     : 0           - формирование файла - Ок
        '            -1100       - Не найдена информация о взаимодействии резидента с правоохр. органами
        '            -1110       - ошибка при чтении информации о взаимодействии с правоохр. органами
        '            -100        - Не заведена информация об осуществлении валютных операций
        '            -110        - ошибка при чтении информации об осуществлении валютных операций
        '            -10         - ошибка формирования XML файла
        '            -8          - ошибка при закрытии файла
        '            -4          - ошибка при открытии или создании файла
        'ВХОД     : 
        '           strN_PS    - номер паспорта сделки
        '           intRESIDENT_ID - внутренний код резидента
        '           intPS_ID - внутренний код ПС
        '           dateCreate - дата и время создания файла
        '           intNPP   - номер строки нарушения
        'ВЫХОД    : sFileNameDop - имя файла с доп сведениями
        '           sXMLFile   - имя файла XML
        'НАЗНАЧЕНИЕ: генерация файла с доп. сведениями
        'ПРИМЕЧАНИЕ: 
        '-----------------------------------------------------------------------------------------------------------
        ' показатели из файла
        Dim strResident As String = "", strRegNum As String = "", strInn As String = "", strNam_Contragent As String = ""
        Dim strNstr_Contragent As String = "", strKstr_Contragent As String = "", strNom_Plat As String = "", strDate_Plat As String = ""
        Dim strKod_Plat As String = "", strVal_Plat As String = "", strSum_Plat As String = ""

        Dim intRc As Integer  'переменная возвращаемых кодов

        Dim intFile As Integer  'номер открываемого файла
        Dim sFile As String = ""  'ИМЯ ОТКРЫВАЕМОГО файла
        Dim strError As String = ""

        ' ЗАПОЛНЕНИЕ ФАЙЛА ДОП СВЕДЕНИЙ
        Dim strResident_ As String = ""
        Dim strTemp As String
        Dim strInfNum As String
        Dim strInfDat As String
        Dim strInfRes As String
        Dim strPath As String    'имя родительского каталога из полного пути с файлом
        Dim strFileName As String   'имя файла из полного пути с файлом
        Dim strBASENAME As String

        Make_XML_172U = 0

        ' формируем секцию с информацией о нарушении
        strTemp = ""
        strInfNum = ""
        strInfDat = ""
        strInfRes = ""

        ' The breach information is read before any file is opened. A missing or unreadable record
        ' ends the run with -1100 or -1110 before anything is written.
        intRc = ReadU172_Info(intRESIDENT_ID, intPS_ID, intNPP, strInfNum, strInfDat, strInfRes, strError)

        Select Case intRc

            Case Is = -16
                ' ошибка при чтении таблицы U172_INFO
                Make_XML_172U = -1110
                GoTo err_
            Case Is = -4
                ' не нашли информации о взаимодействии с пр-х органами
                Make_XML_172U = -1100
                GoTo err_

            Case Is = 0
                ' Each element ends with vbCrLf, so strTemp can be printed later as a finished
                ' block without extra line breaks.
                strTemp = "<InfoNum>" & strInfNum & "</InfoNum>" & vbCrLf
                strTemp = strTemp & "<InfoDate>" & strInfDat & "</InfoDate>" & vbCrLf
                strTemp = strTemp & "<InfoRes>" & strInfRes & "</InfoRes>" & vbCrLf

        End Select

        ' The file name is built from InfoNum. Slashes become underscores and dots are dropped, so
        ' "123/dd.MM.yyyy/2" gives "INFO123_ddMMyyyy_2.xml". An empty InfoNum gives "INFO.xml".
        strInfNum = strInfNum.Replace("/", "_")
        strInfNum = strInfNum.Replace(".", "")

        sFileNameDop = "INFO" & strInfNum & ".xml"
        sXMLFile = SpecialDirectory.CreateTempFile(sFileNameDop)
        strPath = IO.Path.GetDirectoryName(sXMLFile)
        strFileName = IO.Path.GetFileName(sXMLFile)

        strBASENAME = "ufts_info"

        ' строим имя файла для открытия
        sFile = strPath & "\" & strFileName
        ' Удаляем файл, если существует
        Try
            ' A leftover file with the same name is removed first. A failure to delete, such as a
            ' missing file, is ignored on purpose.
            Kill(sFile)
        Catch
        End Try

        ' открываем файл
        intFile = FreeFile()
        Try
            FileOpen(intFile, sFile, OpenMode.Output)
        Catch becauseExp As Exception
            Make_XML_172U = -4
            MsgBox("Ошибка создания и открытия файла" & vbNewLine & sFile & vbNewLine & vbNewLine & becauseExp.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try

        ' формируем файл
        Try
            Print(intFile, "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "windows-1251" & Chr(34) & "?>" & vbCrLf)
            Print(intFile, "<TRANSPORT " & "verspo=" & Chr(34) & gASVKB_FullName & Chr(34) & ">" & vbCrLf)
            ' The header carries the same name as sFileNameDop in its file attribute. The time
            ' uses the 24-hour HH:mm:ss format.
            Print(intFile, "<FTSINFO date=" & Chr(34) & ChangeSepDate(Format(dateCreate, "dd.MM.yyyy")) & Chr(34) & " time=" & Chr(34) & Format(dateCreate, "HH:mm:ss") & Chr(34) & " regn=" & Chr(34) & gBankRegNumber & Chr(34) & " file=" & Chr(34) & sFileNameDop & Chr(34) & ">" & vbCrLf)

            Print(intFile, "<RepType>" & strBASENAME & "</RepType>" & vbCrLf)

            ' секция с информацией о нарушении
            Print(intFile, strTemp)

            Print(intFile, "<Pasport>" & strN_PS.Trim & "</Pasport>" & vbCrLf)

            ' читаем информацию о платеже
            intRc = ReadInfoOplata172U( _
                intRESIDENT_ID, _
                intPS_ID, _
                strError, _
                strResident, _
                strRegNum, _
                strInn, _
                strNam_Contragent, _
                strNstr_Contragent, _
                strKstr_Contragent, _
                strNom_Plat, _
                strDate_Plat, _
                strKod_Plat, _
                strVal_Plat, _
                strSum_Plat)

            Select Case intRc
                Case Is = -16
                    ' ошибка при чтении информации о платеже
                    Make_XML_172U = -110
                    GoTo err_
                Case Is = -4
                    ' не нашли информации о платеже
                    Make_XML_172U = -100
                    GoTo err_
                Case Is = 0
                    strResident_ = ""
                    strResident_ = "<Resident>" & strResident & "</Resident>" & vbCrLf
                    strResident_ = strResident_ & "<RegNum>" & strRegNum & "</RegNum>" & vbCrLf
                    strResident_ = strResident_ & "<Inn>" & strInn & "</Inn>" & vbCrLf
                    strResident_ = strResident_ & "<Nam_Contragent>" & strNam_Contragent & "</Nam_Contragent>" & vbCrLf
                    strResident_ = strResident_ & "<Nstr_Contragent>" & strNstr_Contragent & "</Nstr_Contragent>" & vbCrLf
                    strResident_ = strResident_ & "<Kstr_Contragent>" & strKstr_Contragent & "</Kstr_Contragent>" & vbCrLf
                    strResident_ = strResident_ & "<Nom_Plat>" & strNom_Plat & "</Nom_Plat>" & vbCrLf
                    strResident_ = strResident_ & "<Date_Plat>" & strDate_Plat & "</Date_Plat>" & vbCrLf
                    strResident_ = strResident_ & "<Kod_Plat>" & strKod_Plat & "</Kod_Plat>" & vbCrLf
                    strResident_ = strResident_ & "<Val_Plat>" & strVal_Plat & "</Val_Plat>" & vbCrLf
                    strResident_ = strResident_ & "<Sum_Plat>" & strSum_Plat & "</Sum_Plat>"

                    ' вывод в файл
                    Print(intFile, strResident_ & vbCrLf)

                    ' закрываем тег
                    Print(intFile, "</FTSINFO>" & vbCrLf)
                ' Any unexpected code from ReadInfoOplata172U is returned unchanged as this
                ' function's result.
                Case Else
                    Make_XML_172U = intRc
                    GoTo err_

            End Select

            Print(intFile, "</TRANSPORT>" & vbCrLf)

        Catch becauseExp As Exception
            Make_XML_172U = -10
            MsgBox("Ошибка формирования файла" & vbNewLine & sFile & vbNewLine & vbNewLine & becauseExp.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            GoTo err_

        End Try

        ' закрываем файл
        Try
            FileClose(intFile)
            System.IO.File.WriteAllBytes(sFile, System.Text.Encoding.Convert(System.Text.Encoding.Default, System.Text.Encoding.GetEncoding(1251), System.IO.File.ReadAllBytes(sFile)))
        Catch becauseExp As Exception
            Make_XML_172U = -8
            MsgBox("Ошибка закрытия файла" & vbNewLine & sFile & vbNewLine & vbNewLine & becauseExp.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try

        ' Reached only after the file closes successfully. All error exits return earlier with
        ' their own code.
        Make_XML_172U = 0
        Exit Function

err_:
        FileCloseKill(sFile, intFile)

    End Function

    Public Function ReadInfoOplata172U(ByVal intRESIDENT_ID As Integer, _
                                       ByVal intPS_ID As Integer, _
                                       ByRef strError As String, _
                                       ByRef strResident As String, _
                                       ByRef strRegNum As String, _
                                       ByRef strInn As String, _
                                       ByRef strNam_Contragent As String, _
                                       ByRef strNstr_Contragent As String, _
                                       ByRef strKstr_Contragent As String, _
                                       ByRef strNom_Plat As String, _
                                       ByRef strDate_Plat As String, _
                                       ByRef strKod_Plat As String, _
                                       ByRef strVal_Plat As String, _
                                       ByRef strSum_Plat As String) As Integer
        '-----------------------------------------------------------------------------------------------------------
        'ВЫХОД     : 0 - OK
        '            -4 - Таблица информации о документ. об опер. пуста, что недопустимо
        '            -16 - проблемы работы с БД
        'ВХОД     : intRESIDENT_ID  - внутренний код резидента
        '           intPS_ID        - внутренний код ПС
        'ВЫХОД    : strResident   - Резидент
        '           strRegNum     - Гос Рег Номер
        '           strInn        - ИНН/КПП
        '           strNam_Contragent - Наименование контрагента
        '           strNstr_Contragent - Страна контрагента
        '           strKstr_Contragent - Код страны контрагента
        '           strNom_Plat   - Ном_Платежа
        '           strDate_Plat  - Дата_Платежа
        '           strKod_Plat   - Код_Платежа
        '           strVal_Plat   - Валюта_Платежа
        '           strSum_Plat   - Сумма_Платежа
        'НАЗНАЧЕНИЕ: Чтение информации о платеже для файла с доп. сведениями.
        'ПРИМЕЧАНИЕ: 
        '-----------------------------------------------------------------------------------------------------------
        Dim daOplata As SqlClient.SqlDataAdapter
        Dim dsOplata As New DataSet

        Dim strQuery As String

        Dim strINN_ As String = ""   'временная переменная для ИНН
        Dim strKPP_ As String = ""   'временная переменная для КПП

        strError = ""
        ReadInfoOplata172U = 0
        Try
            strQuery = "EXECUTE OPLATA_SELECT_172U @BANK_ID = @BANK_ID, " & _
                        "@RESIDENT_ID = @RESIDENT_ID, " & _
                        "@PS_ID = @PS_ID"

            daOplata = New SqlClient.SqlDataAdapter(strQuery, gConString)
            daOplata.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            daOplata.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            daOplata.SelectCommand.Parameters.AddWithValue("@PS_ID", intPS_ID)
            daOplata.SelectCommand.CommandTimeout = gCommandTimeout
            daOplata.Fill(dsOplata)

            If dsOplata.Tables(0).Rows.Count > 0 Then

                ' Резидент
                If Convert.IsDBNull(dsOplata.Tables(0).Rows(0).Item("NAMER")) Then
                    strResident = ""
                Else
                    ' Only the resident and counterparty names go through ReplaceXml. The other
                    ' fields go into the XML as read.
                    strResident = ReplaceXml(dsOplata.Tables(0).Rows(0).Item("NAMER").ToString.Trim)
                End If

                ' Гос. рег. номер - ОГРН плательщика
                If Convert.IsDBNull(dsOplata.Tables(0).Rows(0).Item("OGRN")) Then
                    strRegNum = ""
                Else
                    strRegNum = dsOplata.Tables(0).Rows(0).Item("OGRN").ToString.Trim
                End If

                ' ИНН
                strInn = ""

                If Convert.IsDBNull(dsOplata.Tables(0).Rows(0).Item("INN")) Then
                    strINN_ = ""
                Else
                    strINN_ = Convert.ToString(dsOplata.Tables(0).Rows(0).Item("INN")).Trim
                End If

                If Convert.IsDBNull(dsOplata.Tables(0).Rows(0).Item("KPP")) Then
                    strKPP_ = ""
                Else
                    strKPP_ = Convert.ToString(dsOplata.Tables(0).Rows(0).Item("KPP")).Trim
                End If

                ' INN and KPP are joined with "/" when both exist, for example "7700000000" and
                ' "770001001" give "7700000000/770001001". If only one is present, it is used
                ' alone. If neither is present, the result is "".
                If Len(Trim(strINN_)) > 0 Then
                    strInn = strINN_
                End If

                If Len(Trim(strKPP_)) > 0 Then
                    If Len(Trim(strInn)) > 0 Then
                        strInn = strInn & "/" & strKPP_
                    Else
                        strInn = strKPP_
                    End If
                End If

                ' Полное имя контрагента
                If Convert.IsDBNull(dsOplata.Tables(0).Rows(0).Item("NAMEP")) Then
                    strNam_Contragent = ""
                Else
                    strNam_Contragent = ReplaceXml(dsOplata.Tables(0).Rows(0).Item("NAMEP").ToString.Trim)
                End If

                ' Страна  контрагента
                If Convert.IsDBNull(dsOplata.Tables(0).Rows(0).Item("NAMES")) Then
                    strNstr_Contragent = ""
                Else
                    strNstr_Contragent = dsOplata.Tables(0).Rows(0).Item("NAMES").ToString.Trim
                End If

                ' Код Страны  контрагента
                If Convert.IsDBNull(dsOplata.Tables(0).Rows(0).Item("KODS")) Then
                    strKstr_Contragent = ""
                Else
                    strKstr_Contragent = dsOplata.Tables(0).Rows(0).Item("KODS").ToString.Trim
                End If


                ' Номер Платежа
                If Convert.IsDBNull(dsOplata.Tables(0).Rows(0).Item("NPP_VBK")) Then
                    strNom_Plat = ""
                Else
                    ' A value that is only whitespace is treated as empty, the same as NULL.
                    If dsOplata.Tables(0).Rows(0).Item("NPP_VBK").ToString.Trim.Length = 0 Then
                        strNom_Plat = ""
                    Else
                        strNom_Plat = dsOplata.Tables(0).Rows(0).Item("NPP_VBK").ToString.Trim
                    End If
                End If

                ' Дата Платежа
                If Convert.IsDBNull(dsOplata.Tables(0).Rows(0).Item("D_REFER")) Then
                    strDate_Plat = ""
                Else
                    strDate_Plat = ChangeSepDate(Format(dsOplata.Tables(0).Rows(0).Item("D_REFER"), "dd.MM.yyyy"))
                End If

                ' Код Платежа
                If Convert.IsDBNull(dsOplata.Tables(0).Rows(0).Item("KODOP")) Then
                    strKod_Plat = ""
                Else
                    strKod_Plat = dsOplata.Tables(0).Rows(0).Item("KODOP").ToString.Trim
                End If

                ' Валюта Платежа
                If Convert.IsDBNull(dsOplata.Tables(0).Rows(0).Item("VALP")) Then
                    strVal_Plat = ""
                Else
                    strVal_Plat = dsOplata.Tables(0).Rows(0).Item("VALP").ToString.Trim
                End If

                ' Сумма Платежа
                If Convert.IsDBNull(dsOplata.Tables(0).Rows(0).Item("SUMP")) Then
                    strSum_Plat = ""
                Else
                    ' A zero payment sum is written as the literal "БС" instead of a formatted
                    ' number.
                    If Convert.ToDecimal(dsOplata.Tables(0).Rows(0).Item("SUMP")) = 0 Then
                        strSum_Plat = "БС"
                    Else
                        strSum_Plat = FormatSumForXML(Convert.ToDecimal(dsOplata.Tables(0).Rows(0).Item("SUMP")))
                    End If
                End If

                ReadInfoOplata172U = 0

            Else

                ' On -4 every ByRef output field keeps the value the caller passed in.
                ReadInfoOplata172U = -4

            End If

        Catch Exp As Exception
            ReadInfoOplata172U = -16
            ' Unlike ReadU172_Info, only the exception message is returned here, without the stack
            ' trace.
            strError = Exp.Message.ToString
        Finally
            gConString.Close()
        End Try

    End Function

End Module
