Imports BCCAS
Imports BCCAS.Data
Partial Public Class FrmXmlDoc_UKContract
	Inherits System.Windows.Forms.Form

#Region "Проверка введенных данных"
#Region "Проверка таблиц"
#Region "Проверка таблицы (Раздел I ПС_ПЕРЕВОД)"
    ''' <summary>
    ''' The rows form a chain. Row 0 is the first registration and has no acceptance date. Each
    ''' later row is a transfer whose acceptance date (D112) must be no earlier than the previous
    ''' row's close date (D113) and no later than its own close date. Example: if row 1 closes
    ''' 10/03/2020, then row 2 accepted 15/03/2020 and closed 20/04/2020 passes, while row 2
    ''' accepted 05/03/2020 fails. The loop stops at the first bad row.
    ''' </summary>
    Private Function CheckPS_PEREVOD(ByRef gv As DataGridView) As Boolean
        Dim XmlCloseDate, XmlOpenDate As DateTime
        ' An empty grid is an error in itself, so at least one registration row is required.
        If gv.RowCount = 0 Then
            cbR12345.SelectedIndex = 1
            tabs.SelectedTab = tabPsPerevod
            Message.Warning("Отсутствуют сведения о постановке на учет, переводе и снятии с учета контракта.", Me.Text)
            Return False
        End If
        For iRow As Integer = 0 To gv.RowCount - 1
            Try
                ' k is the 1-based row number shown in the messages.
                Dim k As Integer = iRow + 1
                Dim XML_VBK_PS_BANK_REG_NUM As String = gv("D111", iRow).Value.ToString 'D111 - Регистрационный номер банка УК, в котором контракт поставлен на учет / принят на обслуживание
                If XML_VBK_PS_BANK_REG_NUM = "" Then Throw New Exception("Отсутствует регистрационный номер банка УК, в котором контракт поставлен на учет / принят на обслуживание (" + k.ToString + " строка).")
                ' The pattern accepts two groups of four digits joined by a slash, such as
                ' 1234/5678, or 0000/GU followed by exactly two digits, such as 0000/GU07.
                If Not ((System.Text.RegularExpressions.Regex.IsMatch(XML_VBK_PS_BANK_REG_NUM, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$"))) Then
                    Throw New Exception("Некорректное значение регистрационного номера банка УК, в котором контракт поставлен на учет / принят на обслуживание (" + k.ToString + " строка).")
                End If
                Dim XML_VBK_PS_ADDRESSEE_DATE As String = gv("D112", iRow).Value.ToString 'D112 - Дата принятия на обслуживание контракта при его переводе (дд/мм/гггг)
                ' This stays at its default for row 0, whose acceptance date must be empty. It is
                ' parsed only for later rows and is then used in the ordering checks below.
                Dim XmlOpenDate_k1 As DateTime = Nothing
                If iRow = 0 Then
                    If XML_VBK_PS_ADDRESSEE_DATE <> "" Then Throw New Exception("Дата принятия на обслуживание контракта при его переводе в первой строке не заполняется.")
                Else
                    If XML_VBK_PS_ADDRESSEE_DATE = "" Then Throw New Exception("Отсутствует дата принятия на обслуживание контракта при его переводе (" + k.ToString + " строка).")
                    ' IsCorrectXmlSmallDatetime validates the text and also returns the parsed
                    ' date through its ByRef argument.
                    If Not (IsCorrectXmlSmallDatetime(XML_VBK_PS_ADDRESSEE_DATE, XmlOpenDate_k1)) Then
                        Throw New Exception("Некорректное значение даты принятия на обслуживание контракта при его переводе (" + k.ToString + " строка). Необходимый формат даты дд/мм/гггг.")
                    ElseIf XmlOpenDate_k1 > gBaseDate Then
                        Throw New Exception("Дата принятия на обслуживание контракта при его переводе превышает текущую дату (" + k.ToString + " строка).")
                    End If
                End If
                Dim XML_VBK_PS_CLOSE_DATE As String = gv("D113", iRow).Value.ToString 'D113 - Дата снятия с учета контракта
                If XML_VBK_PS_CLOSE_DATE = "" Then Throw New Exception("Отсутствует дата снятия с учета контракта (" + k.ToString + " строка).")
                If Not (IsCorrectXmlSmallDatetime(XML_VBK_PS_CLOSE_DATE, XmlCloseDate)) Then
                    Throw New Exception("Некорректное значение даты снятия с учета контракта (" + k.ToString + " строка). Необходимый формат даты дд/мм/гггг.")
                ElseIf XmlCloseDate > gBaseDate Then
                    Throw New Exception("Дата снятия с учета контракта превышает текущую дату (" + k.ToString + " строка).")
                End If
                If iRow > 0 Then
                    ' The comparison is strict, so a transfer accepted and closed on the same day
                    ' passes.
                    If XmlOpenDate_k1 > XmlCloseDate Then Throw New Exception("Дата снятия с учета контракта раньше даты принятия на обслуживание контракта при его переводе (" + k.ToString + " строка).")
                    ' The previous row's close date is read again from the grid because
                    ' XmlCloseDate now holds this row's date. That row already passed its own date
                    ' check in the earlier pass of the loop.
                    Dim XmlCloseDate_k1 As DateTime = GetXmlDate(gv("D113", iRow - 1).Value.ToString)
                    ' Example: if the previous close is 10/03/2020, an acceptance date of
                    ' 10/03/2020 passes and 09/03/2020 fails.
                    If XmlOpenDate_k1 < XmlCloseDate_k1 Then Throw New Exception("Дата принятия на обслуживание контракта при его переводе раньше даты снятия с учета контракта предыдущим банком УК (" + k.ToString + " строка) .")
                End If
                ' Only the first row is compared with the contract date in tbDate. If tbDate is
                ' filled but cannot be parsed, this comparison is skipped.
                If iRow = 0 AndAlso IsDateExists(tbDate) Then
                    Dim XmlContractDate As DateTime
                    If IsCorrectXmlSmallDatetime(tbDate.Text, XmlContractDate) Then
                        If XmlContractDate > XmlCloseDate Then Throw New Exception("Дата снятия с учета контракта раньше даты постановки контракта на учет (1 строка).")
                    End If
                End If
                ' The close basis is required on every row, up to 50 characters. CheckP_RESIDENT
                ' later reads this column from the last row.
                Dim XML_VBK_PS_BASE_CLOSE As String = gv("D114", iRow).Value.ToString 'D114 - Основание снятия с учета контракта
                If XML_VBK_PS_BASE_CLOSE = "" Then Throw New Exception("Отсутствует основание снятия с учета контракта (" + k.ToString + " строка).")
                If XML_VBK_PS_BASE_CLOSE.Length > 50 Then Throw New Exception("Основание снятия с учета контракта превышает допустимую длину в 50 символов (" + k.ToString + " строка).")
            Catch ex As Exception
                cbR12345.SelectedIndex = 1
                tabs.SelectedTab = tabPsPerevod
                ' The grid passed in must be a GridView, because SetCurrentRow is reached only
                ' through this cast.
                CType(gv, GridView).SetCurrentRow(iRow)
                Message.Warning(ex.Message, Me.Text)
                gv.Focus()
                Return False
            End Try
        Next
        Return True
    End Function
#End Region
#Region "Проверка таблицы (Раздел I ПС_МОД)"
    ''' <summary>
    ''' An empty grid passes. Each row needs a change number from 1 to 359 that no other row uses, a
    ''' change date no later than gBaseDate, and a document number and date that are consistent with
    ''' each other. Once the number has been parsed, the messages name a row by its change number,
    ''' not by its position.
    ''' </summary>
    Private Function CheckPS_MOD(ByRef gv As DataGridView) As Boolean
        Dim XML_VBK_PS_MOD_CHANGE_NUM As Integer
        Dim XmlOpenDate, XmlContractDate As DateTime
        For iRow As Integer = 0 To gv.RowCount - 1
            Try
                XML_VBK_PS_MOD_CHANGE_NUM = Nothing
                Dim XML_VBK_PS_MOD_CARD_NUM As String = gv("D115", iRow).Value.ToString 'D115 - Порядковый номер изменений в разделе I
                If XML_VBK_PS_MOD_CARD_NUM = "" Then Throw New Exception("Отсутствует порядковый номер изменений в разделе I (" + (iRow + 1).ToString + " строка).")
                ' One to three digits are allowed, so "007" is read as 7. "0" and "000" pass the
                ' pattern but fail the range check.
                If Not (System.Text.RegularExpressions.Regex.IsMatch(XML_VBK_PS_MOD_CARD_NUM, "^[0-9]{1,3}$")) Then
                    Throw New Exception("Некорректное значение порядкового номера изменений в разделе I (" + (iRow + 1).ToString + " строка).")
                Else
                    XML_VBK_PS_MOD_CHANGE_NUM = Integer.Parse(XML_VBK_PS_MOD_CARD_NUM)
                    ' The pattern allows values up to 999, so this narrows the range: 359 passes
                    ' and 360 fails.
                    If XML_VBK_PS_MOD_CHANGE_NUM = 0 Or XML_VBK_PS_MOD_CHANGE_NUM > 359 Then Throw New Exception("Допустимый диапазон номеров изменений в разделе I с 1 до 359 (строка с № " + XML_VBK_PS_MOD_CHANGE_NUM.ToString + ").")
                End If
                Dim XML_VBK_PS_MOD_DATE As String = gv("D116", iRow).Value.ToString 'D116 - Дата изменений в разделе I
                If XML_VBK_PS_MOD_DATE = "" Then Throw New Exception("Отсутствует дата изменений в разделе I (строка с № " + XML_VBK_PS_MOD_CHANGE_NUM.ToString + ").")
                If Not (IsCorrectXmlSmallDatetime(XML_VBK_PS_MOD_DATE, XmlOpenDate)) Then
                    Throw New Exception("Некорректное значение даты изменений в разделе I (строка с № " + XML_VBK_PS_MOD_CHANGE_NUM.ToString + "). Необходимый формат даты дд/мм/гггг.")
                ElseIf XmlOpenDate > gBaseDate Then
                    Throw New Exception("Дата изменений в разделе I превышает текущую дату (строка с № " + XML_VBK_PS_MOD_CHANGE_NUM.ToString + ").")
                End If
                Dim XML_VBK_PS_MOD_DOC_NUMBER As String = gv("D117", iRow).Value.ToString 'D117 - Номер документа, на основании которого внесены изменения в раздел I
                If XML_VBK_PS_MOD_DOC_NUMBER.Length > 100 Then Throw New Exception("Номер документа, на основании которого внесены изменения в раздел I, превышает допустимую длину в 100 символов (строка с № " + XML_VBK_PS_MOD_CHANGE_NUM.ToString + ").")

                Dim XML_VBK_PS_MOD_DOC_DATE As String = gv("D118", iRow).Value.ToString 'D118 Дата документа, на основании которого внесены изменения в раздел I
                Dim XmlDocDate As DateTime
                ' There are three cases. A date that is filled but invalid is an error. An empty
                ' date with a document number is an error. A date without a number is an error
                ' only when the change date is on or after gDateTimeChangeCurControl_138I, and for
                ' that case the message asks for the placeholder text instead of a number. When
                ' the change date is earlier, a date alone passes.
                If XML_VBK_PS_MOD_DOC_DATE <> "" AndAlso Not (IsCorrectXmlSmallDatetime(XML_VBK_PS_MOD_DOC_DATE, XmlDocDate)) Then 'выдавать ошибку, только если введено что-то неверное, но не выдавать, если пересохраняем спецификацию
                    Throw New Exception("Некорректное значение даты документа, на основании которого внесены изменения в раздел I (строка с № " + XML_VBK_PS_MOD_CHANGE_NUM.ToString + "). Необходимый формат даты дд/мм/гггг.")
                ElseIf XML_VBK_PS_MOD_DOC_DATE = "" And XML_VBK_PS_MOD_DOC_NUMBER <> "" Then
                    Throw New Exception("Отсутствует дата документа, на основании которого внесены изменения в раздел I (строка с № " + XML_VBK_PS_MOD_CHANGE_NUM.ToString + ").")
                ElseIf XmlOpenDate >= gDateTimeChangeCurControl_138I AndAlso (XML_VBK_PS_MOD_DOC_DATE <> "" And XML_VBK_PS_MOD_DOC_NUMBER = "") Then
                    Throw New Exception("Отсутствует номер документа, на основании которого внесены изменения в раздел I (строка с № " & XML_VBK_PS_MOD_CHANGE_NUM.ToString & "). При отсутствии номера документа указывается символ «БН».")
                End If
                Dim XML_VBK_PS_MOD_CHANGE As String = gv("TIP", iRow).Value.ToString 'TIP - Признак внесения изменений в раздел I

                ' An empty flag passes.
                If XML_VBK_PS_MOD_CHANGE <> "" Then
                    ' The pattern accepts one to four digits from 0 to 4, separated by commas with
                    ' no spaces, such as "1,3" or "0,2,4,1". It rejects "1, 3", "5" and five
                    ' items. Repeated values such as "1,1" match the pattern.
                    If Not System.Text.RegularExpressions.Regex.IsMatch(XML_VBK_PS_MOD_CHANGE, "^([0-4](,[0-4]){0,3})$") Then
                        Throw New Exception("Некорректное значение признака внесения изменений в раздел I (строка с № " + XML_VBK_PS_MOD_CHANGE_NUM.ToString + ")." & vbCrLf & vbCrLf & "Допускаются символы 1, 2, 3, 4 и 0, разделенные запятыми. Символы пробела не допускаются.")
                    End If
                End If
                Dim otherChangeNum As Integer
                ' Each other row's D115 is compared after parsing, and rows whose value is not
                ' numeric are skipped by TryParse. Because "07" and "7" parse to the same number,
                ' they count as duplicates. The loop stops at the first error, so a duplicate pair
                ' is reported on the earlier of its two rows.
                If gv.Rows.Cast(Of DataGridViewRow).Any(Function(r) r.Index <> iRow AndAlso Integer.TryParse(r.Cells("D115").Value.ToString, otherChangeNum) AndAlso otherChangeNum = XML_VBK_PS_MOD_CHANGE_NUM) Then
                    Throw New Exception("Дублирование номера изменений в разделе I (строка с № " + XML_VBK_PS_MOD_CHANGE_NUM.ToString + ").")
                End If
            Catch ex As Exception
                cbR12345.SelectedIndex = 1
                tabs.SelectedTab = tabPsMod
                CType(gv, GridView).SetCurrentRow(iRow)
                Message.Warning(ex.Message, Me.Text)
                gv.Focus()
                Return False
            End Try
        Next
        Return True
    End Function
#End Region
#End Region
#Region "Проверка реквизитов стр.1 (поле 3)"
    ''' <summary>
    ''' The previously assigned number in tbPasport0 is optional. The pattern has four digits and
    ''' then four digits or capital letters, a slash, a bank number in the same form as D111, a
    ''' slash, one of 1, 2, 3, 4 or 9, a slash, and one of 0 to 3. For example,
    ''' "1234567A/1234/5678/1/0" matches.
    ''' </summary>
    Private Function CheckN_PS_DR() As Boolean
        Dim XML_VBK_PS_DR As String = tbPasport0.Text.Trim
        If XML_VBK_PS_DR <> "" Then
            If Not (System.Text.RegularExpressions.Regex.IsMatch(XML_VBK_PS_DR, "^[0-9]{4}[0-9A-Z]{4}/(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))/[12349]/[0123]$")) Then   '149-И ранее присвоенный контракту уникальный номер
                cbR12345.SelectedIndex = 1
                tabs.SelectedTab = tabPasport0
                Message.Warning("Некорректное значение ранее присвоенного контракту уникального номера.", Me.Text)
                SelectTextInControl(tbPasport0)
                Return False
            End If
        End If
        Return True
    End Function
#End Region
#Region "Проверки реквизитов 5.8.5 и 6.2"
    ''' <summary>
    ''' After trimming, tbPrk85 must be empty or exactly "*", and tbPeriodPl must be empty or a
    ''' single digit from 1 to 6. Both controls are on tabRazresh.
    ''' </summary>
    Private Function CheckOS_USL() As Boolean
        ' This records the control that failed so the Catch block can select its text. It is set
        ' just before each Throw in this function.
        Dim objControl As Control = Nothing
        Try
            Dim XML_VBK_PS_OS_USL_85 As String = tbPrk85.Text.Trim 'OS_USL-85 Признак наличия в контракте условий, соответствующих п.8.5 настоящей Инструкции
            If XML_VBK_PS_OS_USL_85 <> "" And XML_VBK_PS_OS_USL_85 <> "*" Then   'OS_USL-85 Признак наличия в контракте условий, соответствующих п.8.5 настоящей Инструкции
                objControl = tbPrk85
                Throw New Exception("Некорректное значение признака наличия в контракте условий, соответствующих п.8.5 настоящей Инструкции." & vbCrLf & vbCrLf & "Необходимо указать символ ""*"".")
            End If
            Dim XML_VBK_PS_PERIOD_PL As String = tbPeriodPl.Text.Trim 'PERIOD_PL - Код периодичности платежей
            If XML_VBK_PS_PERIOD_PL <> "" Then
                If Not (System.Text.RegularExpressions.Regex.IsMatch(XML_VBK_PS_PERIOD_PL, "^[1-6]$")) Then
                    objControl = tbPeriodPl
                    Throw New Exception("Некорректное значение кода периодичности платежей.")
                End If
            End If
        Catch ex As Exception
            cbR12345.SelectedIndex = 1
            tabs.SelectedTab = tabRazresh
            Message.Warning(ex.Message, Me.Text)
            SelectTextInControl(objControl)
            Return False
        End Try
        Return True
    End Function
#End Region
#Region "Проверка сведений о лице, которому переходят права"
    ''' <summary>
    ''' The rules depend on the close basis of the last transfer row. If the whole block for the
    ''' party receiving rights is empty, this is an error only when the basis requires such a party.
    ''' Otherwise the party type is taken from tbPriznak_L or inferred from the fields that are
    ''' filled: 0 is a resident, 1 is an individual new creditor, and 2 is a non-resident. Each type
    ''' has its own allowed fields.
    ''' </summary>
    Private Function CheckP_RESIDENT() As Boolean
        Dim objControl As Control = Nothing
        Try
            ' The basis is searched for the clause numbers as substrings, so any text that
            ' contains "6.1.3" triggers the resident rule.
            Dim lastSnat As String = gvPS_PEREVOD.Rows(gvPS_PEREVOD.Rows.Count - 1).Cells("D114").Value.ToString 'D114 - Основание снятия с учета контракта

            ' Every field of the block must be blank for this branch. The two date boxes are
            ' tested with IsDateExists rather than by their text.
            If tbPriznak_L.Text.Trim = "" And tbP_Resident.Text.Trim = "" And tbP_Subject.Text.Trim = "" And tbP_Rajon.Text.Trim = "" And tbP_Gorod.Text.Trim = "" And tbP_NPunkt.Text.Trim = "" And tbP_Ulica.Text.Trim = "" _
        And tbP_Dom.Text.Trim = "" And tbP_Korpus.Text.Trim = "" And tbP_Ofis.Text.Trim = "" And tbP_RegNum.Text.Trim = "" And Not IsDateExists(tbP_RegDate) And tbP_Inn.Text.Trim = "" And tbP_Kpp.Text.Trim = "" _
        And tbP_DocumentNumber.Text.Trim = "" And Not IsDateExists(tbP_DocumentDate) And tbP_CodeCountry.Text.Trim = "" Then
                ' A basis containing 7.1.3 is treated the same as 6.1.3, and both require a
                ' resident.
                If lastSnat.IndexOf("6.1.3") >= 0 Or lastSnat.IndexOf("7.1.3") >= 0 Then Throw New Exception("Необходимо указать сведения о резиденте, которому переходят права, при снятии контракта с учета на основании пункта 6.1.3 Инструкции БР № 181-И.")
                If lastSnat.IndexOf("6.1.4") >= 0 Then Throw New Exception("Необходимо указать сведения о нерезиденте, которому переходят права, при снятии контракта с учета на основании пункта 6.1.4 Инструкции БР № 181-И.")
            Else
                Dim Priznak_L As String = tbPriznak_L.Text.Trim
                ' A blank type is inferred in this order: a country code gives 2. A 12-character
                ' INN with no OGRN, registry date or KPP gives 1. Any 10- or 12-character INN, an
                ' OGRN, a registry date or a KPP gives 0. A basis containing 6.1.3 or 7.1.3 gives
                ' 0. Anything else gives 1. Example: a name alone with basis 6.1.4 is inferred as
                ' 1 and then fails the 6.1.4 rule below. The inferred type is kept only in the
                ' local variable.
                If Priznak_L.Length = 0 Then
                    If Not String.IsNullOrWhiteSpace(tbP_CodeCountry.Text) Then
                        Priznak_L = "2"
                    ElseIf tbP_Inn.Text.Trim.Length = 12 And tbP_RegNum.Text.Trim.Length = 0 And Not IsDateExists(tbP_RegDate) And tbP_Kpp.Text.Trim.Length = 0 Then
                        Priznak_L = "1"
                    ElseIf tbP_Inn.Text.Trim.Length = 10 Or tbP_Inn.Text.Trim.Length = 12 Or tbP_RegNum.Text.Trim.Length > 0 Or IsDateExists(tbP_RegDate) Or tbP_Kpp.Text.Trim.Length > 0 Then
                        Priznak_L = "0"
                    ElseIf lastSnat.IndexOf("6.1.3") >= 0 Or lastSnat.IndexOf("7.1.3") >= 0 Then
                        Priznak_L = "0"
                    Else
                        Priznak_L = "1"
                    End If
                Else
                    ' An explicit type must be exactly "0", "1" or "2".
                    If Priznak_L <> "0" And Priznak_L <> "1" And Priznak_L <> "2" Then
                        objControl = tbPriznak_L
                        Throw New Exception("Неизвестное значение признака лица, которому переходят права (требования) (на которое переводится долг)." & vbCrLf & "Допустимые значения:" & vbCrLf & "0 - резидент;" & vbCrLf & "1 - новый кредитор - физическое лицо;" & vbCrLf & "2 - нерезидент.")
                    End If
                End If
                ' This rule and the next one apply whether the type was typed in or inferred. In
                ' both cases the type box is the control that gets selected.
                If Priznak_L <> "0" And (lastSnat.IndexOf("6.1.3") >= 0 Or lastSnat.IndexOf("7.1.3") >= 0) Then
                    objControl = tbPriznak_L
                    Throw New Exception("При снятии контракта с учета на основании пункта 6.1.3 Инструкции БР № 181-И допускается указание только сведений резидента, которому переходят права (признак лица ""0"").")
                End If
                If Priznak_L <> "2" And lastSnat.IndexOf("6.1.4") >= 0 Then
                    objControl = tbPriznak_L
                    Throw New Exception("При снятии контракта с учета на основании пункта 6.1.4 Инструкции БР № 181-И допускается указание только сведений нерезидента, которому переходят права (признак лица ""2"").")
                End If
                ' The name is required for every type, up to 300 characters.
                Dim Resident As String = tbP_Resident.Text.Trim
                If Resident.Length = 0 Then
                    objControl = tbP_Resident
                    Throw New Exception("Отсутствует наименование резидента / нерезидента / Ф.И.О. нового кредитора-ФЛ, которому переходят права.")
                ElseIf Resident.Length > 300 Then
                    objControl = tbP_Resident
                    Throw New Exception("Наименование резидента / нерезидента / Ф.И.О. нового кредитора-ФЛ, которому переходят права, превышает допустимую длину (300 символов).")
                End If
                ' The address length limits apply only to type 1. The first field that is too long
                ' is reported.
                If Priznak_L = "1" Then
                    If tbP_Subject.Text.Trim.Length > 250 Then
                        objControl = tbP_Subject
                        Throw New Exception("Наименование субъекта РФ превышает допустимую длину (250 символов).")
                    ElseIf tbP_Rajon.Text.Trim.Length > 250 Then
                        objControl = tbP_Rajon
                        Throw New Exception("Наименование района превышает допустимую длину (250 символов).")
                    ElseIf tbP_Gorod.Text.Trim.Length > 250 Then
                        objControl = tbP_Gorod
                        Throw New Exception("Наименование города превышает допустимую длину (250 символов).")
                    ElseIf tbP_NPunkt.Text.Trim.Length > 250 Then
                        objControl = tbP_NPunkt
                        Throw New Exception("Наименование населенного пункта превышает допустимую длину (250 символов).")
                    ElseIf tbP_Ulica.Text.Trim.Length > 250 Then
                        objControl = tbP_Ulica
                        Throw New Exception("Наименование улицы превышает допустимую длину (250 символов).")
                    ElseIf tbP_Dom.Text.Trim.Length > 100 Then
                        objControl = tbP_Dom
                        Throw New Exception("Номер дома (владение) превышает допустимую длину (100 символов).")
                    ElseIf tbP_Korpus.Text.Trim.Length > 100 Then
                        objControl = tbP_Korpus
                        Throw New Exception("Корпус (строение) превышает допустимую длину (100 символов).")
                    ElseIf tbP_Ofis.Text.Trim.Length > 100 Then
                        objControl = tbP_Ofis
                        Throw New Exception("Офис (квартира) превышает допустимую длину (100 символов).")
                    End If
                End If
                ' For a resident, only the format of the registry date is checked here, and only
                ' when a date is present.
                If Priznak_L = "0" Then
                    'ОГРН
                    Dim OGRN As String = tbP_RegNum.Text.Trim

                    'Дата внесения записи в гос. реестр
                    Dim DataReg As String = tbP_RegDate.Text.Trim
                    Dim XmlDataReg As DateTime
                    If IsDateExists(tbP_RegDate) AndAlso Not IsCorrectXmlSmallDatetime(DataReg, XmlDataReg) Then
                        objControl = tbP_RegDate
                        Throw New Exception("Некорректное значение даты внесения записи в гос. реестр. Введите дату в формате дд/мм/гггг.")
                    End If

                    'ИНН
                    Dim INN As String = tbP_Inn.Text.Trim

                    'КПП
                    Dim KPP As String = tbP_Kpp.Text.Trim
                ElseIf Priznak_L = "1" Then
                    ' For an individual creditor, OGRN, registry date and KPP must be empty. The
                    ' registry date is tested by its raw text here, not with IsDateExists.
                    If tbP_RegNum.Text.Trim <> "" Then
                        objControl = tbP_RegNum
                        Throw New Exception("ОГРН не указывается для нового кредитора-ФЛ, которому переходят права.")
                    End If
                    If tbP_RegDate.Text.Trim <> "" Then
                        objControl = tbP_RegDate
                        Throw New Exception("Дата внесения записи в гос. реестр не указывается для нового кредитора-ФЛ, которому переходят права.")
                    End If
                    Dim INN As String = tbP_Inn.Text.Trim 'ИНН
                    If tbP_Kpp.Text.Trim <> "" Then
                        objControl = tbP_Kpp
                        Throw New Exception("КПП не указывается для нового кредитора-ФЛ, которому переходят права.")
                    End If
                Else
                    ' For a non-resident, OGRN and the registry date must be absent.
                    If tbP_RegNum.Text.Trim <> "" Then
                        objControl = tbP_RegNum
                        Throw New Exception("ОГРН не заполняется для нерезидента.")
                    End If
                    Dim DataReg As String = tbP_RegDate.Text.Trim
                    If IsDateExists(tbP_RegDate) Then
                        objControl = tbP_RegDate
                        Throw New Exception("Дата внесения записи в гос. реестр не заполняется для нерезидента.")
                    End If
                    Dim INN As String = tbP_Inn.Text.Trim 'ИНН
                    Dim KPP As String = tbP_Kpp.Text.Trim 'КПП
                End If
                ' The document number and date rules apply to every party type. The date is
                ' checked only when it is present.
                If tbP_DocumentNumber.Text.Trim.Length > 100 Then
                    objControl = tbP_DocumentNumber
                    Throw New Exception("Номер документа, подтверждающего переход прав по контракту, превышает допустимую длину (100 символов).")
                End If
                Dim DataDocument As String = tbP_DocumentDate.Text.Trim
                Dim XmlDataDocument As DateTime
                If IsDateExists(tbP_DocumentDate) AndAlso Not IsCorrectXmlSmallDatetime(DataDocument, XmlDataDocument) Then
                    objControl = tbP_DocumentDate
                    Throw New Exception("Некорректное значение даты документа, подтверждающего переход прав по контракту. Введите дату в формате дд/мм/гггг.")
                End If
                Dim CodeCountry As String = tbP_CodeCountry.Text.Trim
                ' The country code is required for a non-resident and must be exactly three
                ' digits. For any other type it must be blank.
                If Priznak_L = "2" Then
                    If CodeCountry = "" Then
                        objControl = tbP_CodeCountry
                        Throw New Exception("Отсутствует код страны гос. регистрации (места нахождения) нерезидента, которому переходят права.")
                    ElseIf Not (System.Text.RegularExpressions.Regex.IsMatch(CodeCountry, "^[0-9]{3}$")) Then
                        objControl = tbP_CodeCountry
                        Throw New Exception("Некорректное значение кода страны гос. регистрации (места нахождения) нерезидента, которому переходят права.")
                    End If
                ElseIf CodeCountry <> "" Then
                    objControl = tbP_CodeCountry
                    Throw New Exception("Код страны гос. регистрации (места нахождения) нерезидента указывается только при переуступке прав в пользу нерезидента.")
                End If
            End If
        Catch ex As Exception
            cbR12345.SelectedIndex = 1
            tabs.SelectedTab = tabP_Resident
            Message.Warning(ex.Message, Me.Text)
            ' The guard is needed because the empty-block branch throws without setting
            ' objControl.
            If objControl IsNot Nothing Then SelectTextInControl(objControl)
            Return False
        End Try
        Return True
    End Function
#End Region
#Region "Проверка сведений о третьем лице"
    ''' <summary>
    ''' An empty grid passes. Each row needs a name of 1 to 300 characters and a country code of
    ''' exactly three digits. The loop stops at the first bad row, which is focused through the
    ''' GridView cast in the Catch block.
    ''' </summary>
    Private Function CheckTHIRD_PARTY(ByRef gv As DataGridView) As Boolean
        For iRow As Integer = 0 To gv.RowCount - 1
            Try
                Dim k As Integer = iRow + 1
                Dim XML_VBK_PS_THIRD_PARTY_NAME As String = gv("XML_VBK_PS_THIRD_PARTY_NAME", iRow).Value.ToString
                If XML_VBK_PS_THIRD_PARTY_NAME = "" Then Throw New Exception("Отсутствует наименование третьего лица (" + k.ToString + " строка).")
                If XML_VBK_PS_THIRD_PARTY_NAME.Length > 300 Then Throw New Exception("Наименование третьего лица превышает допустимую длину в 300 символов (" + k.ToString + " строка).")
                Dim XML_VBK_PS_THIRD_PARTY_INN As String = gv("XML_VBK_PS_THIRD_PARTY_INN", iRow).Value.ToString
                Dim XML_VBK_PS_THIRD_PARTY_KODS As String = gv("XML_VBK_PS_THIRD_PARTY_KODS", iRow).Value.ToString
                If XML_VBK_PS_THIRD_PARTY_KODS = "" Then Throw New Exception("Отсутствует код страны места нахождения (места жительства) третьего лица (" + k.ToString + " строка).")
                If Not (System.Text.RegularExpressions.Regex.IsMatch(XML_VBK_PS_THIRD_PARTY_KODS, "^[0-9]{3}$")) Then
                    Throw New Exception("Некорректное значение кода страны гос. регистрации (места нахождения) третьего лица (" + k.ToString + " строка).")
                End If
            Catch ex As Exception
                cbR12345.SelectedIndex = 1
                tabs.SelectedTab = tabPsThirdParty
                CType(gv, GridView).SetCurrentRow(iRow)
                Message.Warning(ex.Message, Me.Text)
                gv.Focus()
                Return False
            End Try
        Next
        Return True
    End Function
#End Region
#End Region
End Class
