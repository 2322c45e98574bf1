' Validates the fields of the VBK deregistration request form, builds the request as an XML
' element tree and saves it to the chosen folder, and adds Enter-key navigation and input
' filtering to the fields. The save button runs Check first, and only when Check returns True does
' MakeXML build the document, with partner rows taken from GetPartners. The click handler then
' wraps the result in a windows-1251 declaration and writes it to disk. Check and MakeXML read the
' same controls, so MakeXML relies on Check having already accepted values such as the ' - '
' separator in the close-reason text. Control_KeyDown has no Handles clause; AddHandlerKeyDown
' attaches it to the container controls it is given.
Partial Public Class FrmVBKRequest
  Inherits System.Windows.Forms.Form

#Region "Проверка данных запроса на снятие с учёта"

  ''' <summary>
  ''' Returns True only when every check passes; the first failing check throws an exception, and
  ''' the Catch block shows its message and moves the user to the offending tab and control. Before
  ''' each check, tabPageProblem and controlProblem are set to the tab and control being examined,
  ''' so a later throw carries the right location for the user.
  ''' </summary>
  Private Function Check() As Boolean
    Dim tabPageProblem As TabPage = Nothing
    Dim controlProblem As Control = Nothing
    Dim strD_UK As String
    Dim strCloseBasis As String
    Try
      ' The trimmed text is written back into the boxes, so the Substring calls below and the
      ' values in MakeXML see no leading or trailing spaces.
      tbN_UK.Text = tbN_UK.Text.Trim
      tbD_UK.Text = tbD_UK.Text.Trim

      ' проверка: указан каталог для запросов ВБК
      If tbFilePath.Text.Trim.Length = 0 Then
        controlProblem = tbFilePath
        Throw New Exception("Укажите каталог для запросов ВБК.")
      End If

      ' проверка: номер УК
      Dim problemText As String = ""
      ' Check_Format_PS fills problemText by reference, and that text becomes the warning shown to
      ' the user.
      If Not Check_Format_PS(tbN_UK.Text, problemText, True) Then
        controlProblem = tbN_UK
        Throw New Exception(problemText)
      End If

      ' проверка: указана дата постановки на учёт
      controlProblem = tbD_UK
      If tbD_UK.Text.Length = 0 Then
        If tbN_UK.Text.Substring(0, 4) >= "0611" Then
          Throw New Exception("Укажите дату постановки на учёт.")
        End If       ' если УК оформлен до 01.11.2006 г. (включительно) и не указана дата, то можно сделать подстановку
        ' Builds day 01, month from characters 3-4 and year 20 plus characters 1-2. For example, a
        ' number starting 0510 gives month 10 and year 2005.
        strD_UK = "01." & tbN_UK.Text.Substring(2, 2) & ".20" & tbN_UK.Text.Substring(0, 2)
        If BCCAS.Message.Question("Для УК ( ПС ), оформленных до 01.11.2006 г. следует указать дату постановки на учёт, как первое число месяца оформления.", "Указать дату постановки на учёт " & strD_UK & "?", Me.Text, True) = DialogResult.Yes Then
          tbD_UK.Text = strD_UK
        Else
          Throw New Exception("Укажите дату постановки на учёт.")
        End If

      Else
        ' указан номер и дата УК

        If FormatDateForEqual(tbD_UK.Text) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
          Throw New Exception("Дата постановки на учёт превышает текущую дату.")
        End If
        ' Characters 9-10 of a dd.MM.yyyy date are the last two year digits and characters 4-5 are
        ' the month. For example, 15.03.2019 yields 1903, which must equal the first four
        ' characters of the number, or the user is asked whether to continue.
        If (tbD_UK.Text.Substring(8, 2) & tbD_UK.Text.Substring(3, 2) <> tbN_UK.Text.Substring(0, 4)) Then
          If BCCAS.Message.Question("Дата постановки на учёт не соответствует дате в номере УК.", _
                              "Продолжить формирование запроса?", Me.Text, True) = DialogResult.No Then
            ' An empty message ends the check silently: the Catch block skips the warning but
            ' still focuses the control, because the user has already answered a question.
            Throw New Exception("")
          End If
        End If
      End If

      ' вкладка - 'Данные резидента состоявшие на учете'
      tabPageProblem = tabResident0

      ' проверка: указан ОГРН Резидента
      controlProblem = tbOGRN
      If tbOGRN.Text.Trim.Length = 0 Then
        Throw New Exception("Укажите ОГРН Резидента.")
      End If
      ' An OGRN passes if its third character is "/" or if its trimmed length is 13 or 15. For
      ' example, "12/345" is accepted by the slash rule, while a 14-character value with no slash
      ' is rejected.
      If (tbOGRN.Text.Trim.Length < 3 OrElse tbOGRN.Text.Trim.Substring(2, 1) <> "/") AndAlso _
         tbOGRN.Text.Trim.Length <> 13 AndAlso tbOGRN.Text.Trim.Length <> 15 Then
        Throw New Exception("ОГРН Резидента указан не полностью." & vbNewLine & "ОГРН Резидента должен состоять из 13 или 15 символов.")
      End If

      ' проверка: указана дата регистрации Резидента
      controlProblem = tbDGR
      If tbDGR.Text.Trim.Length = 0 Then
        Throw New Exception("Укажите дату внесения записи в государственный реестр.")
      End If
      ' проверка: дата < текущая дата
      If FormatDateForEqual(tbDGR.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
        Throw New Exception("Дата внесения записи в государственный реестр превышает текущую дату.")
      End If

      ' проверка: ИНН Резидента 1
      controlProblem = tbINN
      If tbINN.Text.Trim.Length = 0 Then
        Throw New Exception("Укажиет ИНН Резидента.")
      End If
      ' INN must be 10 or 12 characters; KPP below is optional, but when given it must be exactly
      ' 9.
      If (tbINN.Text.Length <> 10) And (tbINN.Text.Length <> 12) Then
        Throw New Exception("ИНН Резидента должен состоять из 10 или 12 символов.")
      End If

      ' проверка: КПП Резидента
      If tbKPP.Text.Trim.Length > 0 AndAlso tbKPP.Text.Trim.Length <> 9 Then
        controlProblem = tbKPP
        Throw New Exception("КПП Резидента должен состоять из 9 символов.")
      End If

      ' вкладка - 'Данные резидента'
      tabPageProblem = tabResident

      ' проверка: указан ОГРН Резидента
      controlProblem = tbOGRN1
      If tbOGRN1.Text.Trim.Length = 0 Then
        Throw New Exception("Укажите ОГРН Резидента.")
      End If
      If (tbOGRN1.Text.Trim.Length < 3 OrElse tbOGRN1.Text.Trim.Substring(2, 1) <> "/") AndAlso _
         tbOGRN1.Text.Trim.Length <> 13 AndAlso tbOGRN1.Text.Trim.Length <> 15 Then
        Throw New Exception("ОГРН Резидента указан не полностью." & vbNewLine & "ОГРН Резидента должен состоять из 13 или 15 символов.")
      End If

      ' проверка: указана дата регистрации Резидента
      controlProblem = tbDGR1
      If tbDGR1.Text.Trim.Length = 0 Then
        Throw New Exception("Укажите дату внесения записи в государственный реестр.")
      End If
      ' проверка: дата < текущая дата
      If FormatDateForEqual(tbDGR1.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
        Throw New Exception("Дата внесения записи в государственный реестр превышает текущую дату.")
      End If

      ' проверка: ИНН Резидента 1
      controlProblem = tbINN1
      If tbINN1.Text.Trim.Length = 0 Then
        Throw New Exception("Укажиет ИНН Резидента.")
      End If
      If (tbINN1.Text.Length <> 10) And (tbINN1.Text.Length <> 12) Then
        Throw New Exception("ИНН Резидента должен состоять из 10 или 12 символов.")
      End If

      ' проверка: КПП Резидента
      If tbKPP1.Text.Trim.Length > 0 AndAlso tbKPP1.Text.Trim.Length <> 9 Then
        controlProblem = tbKPP1
        Throw New Exception("КПП Резидента должен состоять из 9 символов.")
      End If

      ' вкладка - 'Сведения о нерезидентах'
      tabPageProblem = tabPartners

      ' проверка: не указаны реквизиты нерезидента
      If gvIN_PART.RowCount = 0 Then
        controlProblem = Nothing
        Throw New Exception("Укажите реквизиты нерезидента (нерезидентов).")
      End If

      ' вкладка - 'Сведения по кредитному договору (контракту)'
      tabPageProblem = tabDogovor

      ' проверка: номер договора (контракта)
      If tbN_KONTR.Text.Trim.Length = 0 Then
        ' Answering Yes puts "БН" in the contract number and continues; answering No aborts with
        ' an empty message and focuses the field.
        If BCCAS.Message.Question("Не указан номер контракта (кредитного договора).", "Указать ""БН""?", Me.Text, True) = DialogResult.Yes Then
          tbN_KONTR.Text = "БН"
        Else
          controlProblem = tbN_KONTR
          Throw New Exception("")
        End If
      End If

      ' проверка: укзана дата договора (контракта)
      controlProblem = tbD_KONTR
      If tbD_KONTR.Text.Trim.Length = 0 Then
        Throw New Exception("Укажите дату контракта (кредитного договора).")
      End If
      ' проверка: дата договора (контракта) <= текущая дата
      If FormatDateForEqual(tbD_KONTR.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
        Throw New Exception("Дата контракта (кредитного договора) превышает текущую дату.")
      End If

      ' проверка: указан код валюты договора (контракта)
      If cmbVALK.Text.Trim.Length = 0 Then
        controlProblem = cmbVALK
        Throw New Exception("Укажите код валюты контракта (кредитного договора)")
      End If

      ' проверка: указана сумма по договору (контракту)
      If tbSUMK.Text.Trim.Length = 0 Then
        ' Answering Yes only ticks chkWithoutSum; while it is ticked, MakeXML writes tbSUMK.Text
        ' unchanged instead of converting it to a decimal.
        If BCCAS.Message.Question("Не указана сумма контракта (кредитного договора).", "Указать ""БС""?", Me.Text, True) = DialogResult.Yes Then
          chkWithoutSum.Checked = True
        Else
          controlProblem = tbSUMK
          Throw New Exception("")
        End If
      End If

      ' проверка: указана дата завершения обязательств по договору (контракту)
      If tbD_END.Text.Trim.Length = 0 Then
        controlProblem = tbD_END
        Throw New Exception("Укажите дату завершения исполнения обязательств по контракту (кредитному договору).")
      End If

      ' вкладка - 'Сведения о закрытии Уполномоченного счета'
      tabPageProblem = tabCloseInfo

      ' проверка рег. номер
      controlProblem = tbREGNB1
      Dim UKregnB As String
      ' The two halves are joined with "/", so two empty boxes give exactly "/", which is treated
      ' as no number at all.
      UKregnB = tbREGNB1.Text.Trim & "/" & tbREGNB2.Text.Trim
      If UKregnB = "/" Then
        Throw New Exception("Отсутствует регистрационный номер банка.")
      Else
        ' Accepts four digits, "/", four digits, or "0000/GU" followed by two digits. For example,
        ' "1234/0001" and "0000/GU12" pass, while "123/0001" fails.
        If Not System.Text.RegularExpressions.Regex.IsMatch(UKregnB, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then
          Throw New Exception("Некорректное значение регистрационного номера банка.")
        End If
      End If

      ' проверка: указана дата снятия с учета
      controlProblem = tbD_CLOSE
      If tbD_CLOSE.Text.Trim.Length = 0 Then
        Throw New Exception("Укажите дату снятия с учёта контракта (кредитному договора).")
      End If
      ' проверка: дата снятия с учёта <= текущая дата
      If FormatDateForEqual(tbD_CLOSE.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
        Throw New Exception("Дата снятия с учёта контракта (кредитного договора) превышает текущую дату.")
      End If

      ' проверка: указано основание снятия с учета
      If cmbO_CLOSE.Text.Length = 0 Then
        controlProblem = cmbO_CLOSE
        Throw New Exception("Укажите основание снятия с учёта контракта (кредитному договора).")
      End If
      ' Проверка основания снятия с учета по Инструкции Банка России № 117-И (п. 8.1, обязательные сведения при положительном решении о снятии с учета)
      strCloseBasis = cmbO_CLOSE.Text.Substring(0, cmbO_CLOSE.Text.Trim.IndexOf(" - "))
      ' Each of the three instruction radio buttons allows only its own range of close dates. The
      ' 117-I and 181-I checks each test a single bound, and the 138-I check tests both bounds of
      ' its range; every bound is half-open, using >= or <.
      If rb117I.Checked AndAlso FormatDateForEqual(tbD_CLOSE.Text.Trim) >= FormatDateForEqual("01.10.2012") Then
        controlProblem = tbD_CLOSE
        Throw New Exception("Основания снятия с учёта в рамках Инструкции Банка России № 117-И указываются для ПС, закрытых до 01.10.2012 г.")
      End If
      ' Проверка основания снятия с учета по Инструкции Банка России № 138-И (п. 8.1, обязательные сведения при положительном решении о снятии с учета)
      If rb138I.Checked Then
        If FormatDateForEqual(tbD_CLOSE.Text.Trim) < FormatDateForEqual("01.10.2012") OrElse FormatDateForEqual(tbD_CLOSE.Text.Trim) >= FormatDateForEqual("01.03.2018") Then
          controlProblem = tbD_CLOSE
          Throw New Exception("Основания снятия с учёта в рамках Инструкции Банка России № 138-И указываются для ПС, закрытых c 01.10.2012 г. до 01.03.2018 г.")
        End If
      End If
      ' Проверка основания снятия с учета по Инструкции Банка России № 181-И (п.п. 1.5-4 таблицы 1.1 приложения № 1, обязательные сведения при положительном решении о снятии с учета)
      If rb181I.Checked AndAlso FormatDateForEqual(tbD_CLOSE.Text.Trim) < FormatDateForEqual("01.03.2018") Then
        controlProblem = tbD_CLOSE
        Throw New Exception("Основания снятия с учёта в рамках Инструкции Банка России № 181-И указываются для УК, снятых с учёта не ранее 01.03.2018 г.")
      End If

      ' вкладка - 'Резидент, которому уступаются требования (на которого переводится долг)'
      tabPageProblem = tabResidentN

      ' проверка  введены ли сведений в полях dsm_OGRN2/dsm_DGR2/dsm_INN2
      If tbOGRN2.Text.Trim.Length > 0 Or tbDGR2.Text.Trim.Length > 0 Or tbINN2.Text.Trim.Length > 0 Or _
         tbDOCUMENT_NUMBER.Text.Trim.Length > 0 Or tbDOCUMENT_DATE.Text.Trim.Length > 0 Then
        If strCloseBasis <> "6.1.3" Then
          controlProblem = tbOGRN2
          Throw New Exception("Сведения о резиденте, которому уступаются требования (на которого переводится долг), заполняются только при основании снятия с учета ""6.1.3"" .")
        End If
        ' проверка: указан ОГРН Резидента
        controlProblem = tbOGRN2
        If tbOGRN2.Text.Trim.Length = 0 Then
          Throw New Exception("Укажите ОГРН Резидента.")
        End If
        If (tbOGRN2.Text.Trim.Length < 3 OrElse tbOGRN2.Text.Trim.Substring(2, 1) <> "/") AndAlso _
           tbOGRN2.Text.Trim.Length <> 13 AndAlso tbOGRN2.Text.Trim.Length <> 15 Then
          Throw New Exception("ОГРН Резидента указан не полностью." & vbNewLine & "ОГРН Резидента должен состоять из 13 или 15 символов.")
        End If

        ' проверка: указана дата регистрации Резидента
        controlProblem = tbDGR2
        If tbDGR2.Text.Trim.Length = 0 Then
          Throw New Exception("Укажите дату внесения записи в государственный реестр.")
        End If
        ' проверка: дата < текущая дата
        If FormatDateForEqual(tbDGR2.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
          Throw New Exception("Дата внесения записи в государственный реестр превышает текущую дату.")
        End If

        ' проверка: ИНН Резидента 1
        controlProblem = tbINN2
        If tbINN2.Text.Trim.Length = 0 Then
          Throw New Exception("Укажиет ИНН Резидента.")
        End If
        If (tbINN2.Text.Length <> 10) And (tbINN2.Text.Length <> 12) Then
          Throw New Exception("ИНН Резидента должен состоять из 10 или 12 символов.")
        End If

        ' проверка: КПП Резидента
        If tbKPP2.Text.Trim.Length > 0 AndAlso tbKPP2.Text.Trim.Length <> 9 Then
          controlProblem = tbKPP2
          Throw New Exception("КПП Резидента должен состоять из 9 символов.")
        End If

        ' проверка: указан номер документа
        If tbDOCUMENT_NUMBER.Text.Trim.Length = 0 Then
          controlProblem = tbDOCUMENT_NUMBER
          Throw New Exception("Укажите номер документа.")
        End If

        ' проверка: указана дата документа
        controlProblem = tbDOCUMENT_DATE
        If tbDOCUMENT_DATE.Text.Trim.Length = 0 Then
          Throw New Exception("Укажите дату документа.")
        End If
        ' проверка: дата документа <= текущая дата
        If FormatDateForEqual(tbDOCUMENT_DATE.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
          Throw New Exception("Дата документа превышает текущую дату.")
        End If
      End If

      ' The staff-contact fields below sit outside the tabs, so no tab switch is made for them.
      tabPageProblem = Nothing
      ' проверка: ФИО сотрудника уполн. органа
      If cmbFIOUpolnomB.Text.Length = 0 Then
        controlProblem = cmbFIOUpolnomB
        Throw New Exception("Укажите ФИО сотрудника уполномоченного банка.")
      End If

      ' проверка: телефон сотрудника уполн. органа
      If tbTelefon.Text.Trim.Length = 0 Then
        controlProblem = tbTelefon
        Throw New Exception("Укажите телефон сотрудника уполномоченного банка.")
      End If

      ' проверка: email сотрудника уполн. органа
      If tbEMail.Text.Trim.Length = 0 Then
        controlProblem = tbEMail
        Throw New Exception("Укажите адрес электронной почты сотрудника уполномоченного банка.")
      End If

      Return True  ' проверки выполнены

    Catch ex As Exception
      ' Empty messages come from user refusals that have already been answered, so no warning is
      ' shown for them.
      If Not String.IsNullOrEmpty(ex.Message) Then
        BCCAS.Message.Warning(ex.Message, Me.Text)
      End If

      ' переход на вкладку, элемент управления с причиной ошибки
      If tabPageProblem IsNot Nothing Then
        tabRequest.SelectedTab = tabPageProblem
      End If
      If controlProblem IsNot Nothing Then
        SelectTextInControl(controlProblem)
      End If

      Return False
    End Try
  End Function

#End Region


#Region "Формирование XML-файла запроса на снятие с учёта"

  ''' <summary>
  ''' Создание коллекции элементов XML "контрагенты"
  ''' </summary>
  Private Function GetPartners() As XElement
    Return _
      <Table1 len="0" nRec=<%= gvIN_PART.RowCount %>>
        <%= From r As DataGridViewRow In gvIN_PART.Rows _
          Select <Rec RecID=<%= r.Index + 1 %> len="0">
                   <Firm_Name><%= r.Cells("D101").FormattedValue %></Firm_Name>
                   <Country_Name><%= r.Cells("D102").FormattedValue %></Country_Name>
                   <Country_Code><%= r.Cells("D103").FormattedValue %></Country_Code>
                 </Rec> _
        %>
      </Table1>
  End Function

  ''' <summary>
  ''' Создание XML-документа запроса на снятие с учёта
  ''' </summary>
  Private Function MakeXML(ByRef xmlFileName As String) As XElement
    ' Taken once so that the file name, Date_Req and Time_Req all describe the same moment.
    Dim dateReq As Date = Date.Now

    Try
      ' The name is the UKVBK prefix, the UK number and the bank REGNB with "/" replaced by "_",
      ' and the date as yyMMdd. For example, number 1903/0001 gives UKVBK1903_0001_ followed by
      ' the bank part and the date. The caller uses the name it receives through the ByRef
      ' parameter.
      xmlFileName = "UKVBK" & tbN_UK.Text.Trim.Replace("/", "_") & "_" & _
                    BCCAS.Current.Bank.REGNB.Replace("/", "_") & "_" & _
                    Format(dateReq, "yyMMdd") & ".xml"

      Return _
        <Vbk_Request>
          <VersFormat>1.0</VersFormat>
          <VersPO><%= BCCAS.Current.ProductName %></VersPO>
          <Date_Req><%= Format(dateReq, "dd.MM.yyyy").Replace(".", "/") %></Date_Req>
          <Time_Req><%= Format(dateReq, "HH:mm:ss") %></Time_Req>
          <Regn_Req><%= BCCAS.Current.Bank.REGNB %></Regn_Req>
          <File><%= xmlFileName %></File>
          <Pasport><%= tbN_UK.Text.Trim %></Pasport>
          <Date><%= tbD_UK.Text.Trim.Replace(".", "/") %></Date>
          <RegNum0><%= tbOGRN.Text.Trim %></RegNum0>
          <RegDate0><%= tbDGR.Text.Trim.Replace(".", "/") %></RegDate0>
          <Inn0><%= tbINN.Text.Trim & If(tbKPP.Text.Trim.Length > 0, "/" & tbKPP.Text.Trim, "") %></Inn0>
          <RegNum><%= tbOGRN1.Text.Trim %></RegNum>
          <RegDate><%= tbDGR1.Text.Trim.Replace(".", "/") %></RegDate>
          <Inn><%= tbINN1.Text.Trim & If(tbKPP1.Text.Trim.Length > 0, "/" & tbKPP1.Text.Trim, "") %></Inn>

          <%= GetPartners() %>

          <Contract_Num><%= tbN_KONTR.Text.Trim %></Contract_Num>
          <Contract_Date><%= tbD_KONTR.Text.Trim.Replace(".", "/") %></Contract_Date>
          <Currency_Code><%= cmbVALK.Text.Trim %></Currency_Code>
          <Contract_Sum><%= If(Not chkWithoutSum.Checked, FormatSumForXML(Convert.ToDecimal(tbSUMK.Text.Trim)), tbSUMK.Text) %></Contract_Sum>
          <Contract_End_Date><%= tbD_END.Text.Trim.Replace(".", "/") %></Contract_End_Date>

          <Regn_Close><%= tbREGNB1.Text & "/" & tbREGNB2.Text %></Regn_Close>
          <Close_Date><%= tbD_CLOSE.Text.Trim.Replace(".", "/") %></Close_Date>
          <Close_Reason><%= cmbO_CLOSE.Text.Substring(0, cmbO_CLOSE.Text.Trim.IndexOf(" - ")) %></Close_Reason>

          <RegNumN><%= tbOGRN2.Text.Trim %></RegNumN>
          <RegDateN><%= tbDGR2.Text.Trim.Replace(".", "/") %></RegDateN>
          <InnN><%= tbINN2.Text.Trim & If(tbKPP2.Text.Trim.Length > 0, "/" & tbKPP2.Text.Trim, "") %></InnN>

          <DocNum><%= tbDOCUMENT_NUMBER.Text.Trim %></DocNum>
          <DocDate><%= tbDOCUMENT_DATE.Text.Trim.Replace(".", "/") %></DocDate>

          <Comment><%= tbComment.Text %></Comment>
          <Oper><%= cmbFIOUpolnomB.Text.Trim %></Oper>
          <Tel_Oper><%= tbTelefon.Text.Trim %></Tel_Oper>
          <Email_Oper><%= tbEMail.Text.Trim %></Email_Oper>
        </Vbk_Request>
    Catch ex As Exception
      ' On any failure the name is cleared and Nothing is returned, and the click handler then
      ' skips saving.
      BCCAS.Message.Error("Ошибка при формировании xml-запроса", ex, "")
      xmlFileName = ""
      Return Nothing
    End Try
  End Function

#End Region

#Region "Обработчики событий"


#Region "Сохранение"

  ''' <summary>
  ''' The steps run in order: validate, build, save, then remember settings. A failed Check stops
  ''' everything, but the three ini writes at the end still run after a failed build or save, as
  ''' long as Check passed.
  ''' </summary>
  Private Sub btnMakeRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeRequest.Click
    Dim xmlFileName As String = ""
    Dim xmlDoc As XElement
    Dim path As String

    If Check() Then
      xmlDoc = MakeXML(xmlFileName)
      If xmlDoc IsNot Nothing Then         ' если документ сформирован, то сохраняем его в каталог

        Try
          path = tbFilePath.Text
          ' если "в подкаталог с номером сообщения" и наименование не пустое, то формируем путь до этого подкаталога
          If chkNewDirectory.Checked AndAlso tbNewDirectory.Text.Trim.Length > 0 Then
            path &= "\" & tbNewDirectory.Text.Trim
            If Not System.IO.Directory.Exists(path) Then
              System.IO.Directory.CreateDirectory(path)
            End If
          End If

          ' Wrapping the element in an XDocument adds a declaration whose windows-1251 encoding is
          ' used when Save writes the file.
          Dim xmlDoc2 As New XDocument(New XDeclaration("1.0", "windows-1251", ""), xmlDoc)
          xmlDoc2.Save(path & "\" & xmlFileName)

          BCCAS.Message.Information("В каталоге" & vbNewLine & path & vbNewLine & "сформирован файл запроса:" & vbNewLine & xmlFileName, "")
          ' Fields are cleared only after a successful save, so a failed save leaves the input in
          ' place for another attempt.
          ClearFields()
          ' The folder is stored through SetPath only when it differs from gPathToVBKRequest,
          ' which avoids writing an unchanged setting.
          If gPathToVBKRequest <> tbFilePath.Text Then
            gPathToVBKRequest = tbFilePath.Text
            SetPath(False, "PathToVBKRequest", gPathToVBKRequest)
          End If
        Catch ex As Exception
          BCCAS.Message.Error("Ошибка при сохранении файла запроса.", ex, "")
        End Try


      End If
      ' The keys are prefixed with gBANK_ID, so each bank keeps its own staff name, phone and
      ' e-mail.
      BCCAS.Current.Inifile.Write(CStr(gBANK_ID) & "_XML_VBK_REQUEST_FIO", cmbFIOUpolnomB.Text)
      BCCAS.Current.Inifile.Write(CStr(gBANK_ID) & "_XML_VBK_REQUEST_TEL", tbTelefon.Text)
      BCCAS.Current.Inifile.Write(CStr(gBANK_ID) & "_XML_VBK_REQUEST_MAIL", tbEMail.Text)
    End If
  End Sub

#End Region


  ''' <summary>
  ''' Добавляет контролам на вкладках обработчик KeyDown, который переводит фокус на следующий контрол по нажатию Entetr
  ''' </summary>
  ''' <param name="parent">контрол, среди дочерних которого нужно вызвать данные функции</param>
  Private Sub AddHandlerKeyDown(ByVal parent As Control)
    ' Walks the control tree depth-first and attaches Control_KeyDown to every tab-stop control
    ' that is not a Button, including controls nested inside panels and tab pages.
    For Each ctrl As Control In parent.Controls
      ' проверяем контрол
      If ctrl.TabStop And Not (TypeOf ctrl Is Button) Then
        AddHandler ctrl.KeyDown, AddressOf Me.Control_KeyDown
      End If
      ' если в контроле есть другие контролы, вызываем рекурсию для проверки
      If ctrl.Controls.Count > 0 Then
        AddHandlerKeyDown(ctrl)
      End If
    Next
  End Sub

  ''' <summary>
  ''' Обработчик события нажатия клавиш
  ''' </summary>
  Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    If TypeOf sender Is Button Then
      Exit Sub
    End If
    ' Enter is marked handled and moves focus. Certain last fields on a tab jump to the next tab,
    ' tbEMail wraps back to tbN_UK, and any other control moves to the next tab stop, descending
    ' into containers and wrapping at the end.
    If e.KeyCode = System.Windows.Forms.Keys.Enter Then
      e.Handled = True
      If sender.Equals(tbD_UK) Then
        If tabRequest.SelectedTab IsNot tabResident0 Then tabRequest.SelectedTab = tabResident0
        tbOGRN.Focus()
      ElseIf sender.Equals(tbKPP) Then
        tabRequest.SelectedTab = tabResident
        tbOGRN1.Focus()
      ElseIf sender.Equals(tbKPP1) Then
        tabRequest.SelectedTab = tabPartners
      ElseIf sender.Equals(tbD_END) Then
        tabRequest.SelectedTab = tabCloseInfo
        tbREGNB1.Focus()
      ElseIf sender.Equals(cmbO_CLOSE) Then
        tbComment.Focus()
      ElseIf sender.Equals(tbEMail) Then
        tbN_UK.Focus()
      Else
        SelectNextControl(CType(sender, Control), True, True, True, True)
      End If
    End If

  End Sub


  Private Sub tbD_UK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_UK.TextChanged
    Common.FiltrInputDate(tbD_UK)
  End Sub
  Private Sub tbD_UK_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_UK.LostFocus
    Common.FormatInputDateDateTime(tbD_UK)
  End Sub


  Private Sub tbDGR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDGR.TextChanged
    Common.FiltrInputDate(tbDGR)
  End Sub
  Private Sub tbDGR_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDGR.LostFocus
    Common.FormatInputDateDateTime(tbDGR)
  End Sub

  Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
    Common.FiltrInputNumber(tbINN)
  End Sub

  Private Sub tbKPP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbKPP.TextChanged
    Common.FiltrInputNumber(tbKPP)
  End Sub

  Private Sub tbDGR1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDGR1.TextChanged
    Common.FiltrInputDate(tbDGR1)
  End Sub
  Private Sub tbDGR1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDGR1.LostFocus
    Common.FormatInputDateDateTime(tbDGR1)
  End Sub

  Private Sub tbINN1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN1.TextChanged
    Common.FiltrInputNumber(tbINN1)
  End Sub

  Private Sub tbKPP1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbKPP1.TextChanged
    Common.FiltrInputNumber(tbKPP1)
  End Sub

  Private Sub tbDGR2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDGR2.TextChanged
    Common.FiltrInputDate(tbDGR2)
  End Sub
  Private Sub tbDGR2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDGR2.LostFocus
    Common.FormatInputDateDateTime(tbDGR2)
  End Sub

  Private Sub tbINN2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN2.TextChanged
    Common.FiltrInputNumber(tbINN2)
  End Sub

  Private Sub tbKPP2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbKPP2.TextChanged
    Common.FiltrInputNumber(tbKPP2)
  End Sub


  Private Sub tbD_KONTR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_KONTR.TextChanged
    Common.FiltrInputDate(tbD_KONTR)
  End Sub
  Private Sub tbD_KONTR_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_KONTR.LostFocus
    Common.FormatInputDateDateTime(tbD_KONTR)
  End Sub

  ''' <summary>
  ''' While chkWithoutSum is ticked, the box holds free text that MakeXML writes unchanged, so the
  ''' sum filter and sum formatting are skipped for it.
  ''' </summary>
  Private Sub tbSUMK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSUMK.TextChanged
    If Not chkWithoutSum.Checked Then
      Common.FiltrInputSum(tbSUMK)
    End If
  End Sub
  Private Sub tbSUMK_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSUMK.LostFocus
    If Not chkWithoutSum.Checked Then
      Common.FormatInputSum(tbSUMK, 22)
    End If
  End Sub

#End Region

End Class
