Imports System.Text.RegularExpressions
Imports BCCAS


Partial Public Class FrmXmlDoc_UKCredit
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Returns True only when the resident name is present and every address part fits its length
  ''' limit. A filled registration date must also be valid.
  ''' </summary>
  Private Function CheckRESIDENT() As Boolean
    ' Each Throw below sets ctrl first, so the Catch can select the text of the field that failed.
    Dim ctrl As Control = Nothing
    Try
      Dim str As String

      ' Trimming before the checks means a name of only spaces counts as missing. Lengths are
      ' measured without outer spaces, so "  abc  " counts as 3 characters.
      str = tbResident.Text.Trim()
      If str = "" Then
        ctrl = tbResident
        Throw New Exception("Отсутствует наименование резидента.")
      ElseIf str.Length > 300 Then
        ctrl = tbResident
        Throw New Exception("Наименование резидента превышает допустимую длину (300 символов).")
      End If

      ' The region, district, city, locality and street limits are 250 characters. House, building
      ' and office are limited to 100. All of them are optional, so an empty box passes.
      If tbSubject.Text.Trim().Length > 250 Then
        ctrl = tbSubject
        Throw New Exception("Наименование субъекта РФ превышает допустимую длину (250 символов).")
      End If

      If tbRajon.Text.Trim().Length > 250 Then
        ctrl = tbRajon
        Throw New Exception("Наименование района превышает допустимую длину (250 символов).")
      End If

      If tbGorod.Text.Trim().Length > 250 Then
        ctrl = tbGorod
        Throw New Exception("Наименование города превышает допустимую длину (250 символов).")
      End If

      If tbNPunkt.Text.Trim().Length > 250 Then
        ctrl = tbNPunkt
        Throw New Exception("Наименование населенного пункта превышает допустимую длину (250 символов).")
      End If

      If tbUlica.Text.Trim().Length > 250 Then
        ctrl = tbUlica
        Throw New Exception("Наименование улицы превышает допустимую длину (250 символов).")
      End If

      If tbDom.Text.Trim().Length > 100 Then
        ctrl = tbDom
        Throw New Exception("Номер дома (владение) превышает допустимую длину (100 символов).")
      End If

      If tbKorpus.Text.Trim().Length > 100 Then
        ctrl = tbKorpus
        Throw New Exception("Корпус (строение) превышает допустимую длину (100 символов).")
      End If

      If tbOfis.Text.Trim().Length > 100 Then
        ctrl = tbOfis
        Throw New Exception("Офис (квартира) превышает допустимую длину (100 символов).")
      End If

      Dim regNum As String = tbRegNum.Text.Trim()

      Dim regDate As Date

      str = tbRegDate.Text.Trim()
      ' The registration date is optional: it is checked only when IsDateExists reports a value.
      ' An entry that exists but does not parse fails with the dd/mm/yyyy hint.
      If IsDateExists(tbRegDate) Then
        If Not IsCorrectXmlSmallDatetime(str, regDate) Then
          ctrl = tbRegDate
          Throw New Exception("Некорректное значение даты внесения записи в государственный реестр. Введите дату в формате дд/мм/гггг.")
        End If
      End If

      Dim inn As String = tbInn.Text.Trim()
      Dim kpp As String = tbKpp.Text.Trim()
    Catch ex As Exception
      ' Index 1 is set on the combo before the tab switch in every failure path of these checks,
      ' so the warning always appears in the same combo state.
      cbR12345.SelectedIndex = 1
      tabs.SelectedTab = tabResident
      Message.Warning(ex.Message, Text)
      SelectTextInControl(ctrl)
      Return False
    End Try
    Return True
  End Function

  ''' <summary>
  ''' Requires at least one non-resident row, because the message treats the first row as the main
  ''' non-resident. Then each row is checked in order, and the first bad row stops the loop.
  ''' </summary>
  Private Function CheckIN_PART(ByRef gv As DataGridView) As Boolean
    If gv.RowCount = 0 Then
      cbR12345.SelectedIndex = 1
      tabs.SelectedTab = tabInPart
      Message.Warning("Отсутствует основной (первый) нерезидент.", Text)
      Return False
    End If

    For i As Integer = 0 To gv.RowCount - 1
      ' The Try sits inside the loop so the Catch still knows i and can move the grid cursor to
      ' the failing row.
      Try
        Dim rowNo As Integer = i + 1

        ' Unlike the text-box checks, grid values are not trimmed, so surrounding spaces count
        ' toward the 300-character limit.
        Dim d101 As String = gv("D101", i).Value.ToString()
        If d101 = "" Then
          Throw New Exception($"Отсутствует наименование нерезидента ({rowNo} строка).")
        ElseIf d101.Length > 300 Then
          Throw New Exception($"Наименование нерезидента превышает допустимую длину в 300 символов ({rowNo} строка).")
        End If

        Dim d103 As String = gv("D103", i).Value.ToString()
        If d103 = "" Then
          Throw New Exception($"Отсутствует код страны места нахождения (места жительства) нерезидента ({rowNo} строка).")
        ElseIf Not Regex.IsMatch(d103, "^[0-9]{3}$") Then
          Throw New Exception($"Некорректное значение кода страны места нахождения (места жительства) нерезидента ({rowNo} строка).")
        End If

        Dim d102 As String = gv("D102", i).Value.ToString()

        Dim fPriz As String = gv("PRIZ_AFFILIATED", i).Value.ToString()
        ' The affiliation flag must be empty or the single character "*". Any other text,
        ' including a space, is rejected.
        If fPriz <> "" AndAlso fPriz <> "*" Then
          Throw New Exception($"Некорректное значение признака аффилированного лица нерезидента ({rowNo} строка).")
        End If

      Catch ex As Exception
        cbR12345.SelectedIndex = 1
        tabs.SelectedTab = tabInPart
        ' The grid must really be a BCCAS.Data.GridView. With a plain DataGridView this cast would
        ' throw from inside the Catch, and no warning would be shown.
        CType(gv, BCCAS.Data.GridView).SetCurrentRow(i)
        Message.Warning(ex.Message, Text)
        gv.Focus()
        Return False
      End Try
    Next
    Return True
  End Function

  ''' <summary>
  ''' Checks the contract number, signing date, currency, total amount, end date, optional amounts
  ''' and term code, in that order. The end date must not precede the signing date.
  ''' </summary>
  Private Function CheckDOGOVOR() As Boolean
    Dim ctrl As Control = Nothing
    Try

      Dim str As String

      str = tbD104.Text.Trim()
      If str = "" Then
        ctrl = tbD104
        ' An empty number is rejected; the message tells the user to enter «БН» instead.
        Throw New Exception("Отсутствует номер кредитного договора." + vbCrLf + vbCrLf + "При отсутствии номера кредитного договора указывается символ «БН».")
      ElseIf str.Length > 100 Then
        ctrl = tbD104
        Throw New Exception("Номер кредитного договора превышает допустимую длину (100 символов).")
      End If

      If Not IsDateExists(tbD105) Then
        ctrl = tbD105
        Throw New Exception("Отсутствует дата подписания кредитного договора.")
      End If

      Dim dt1 As Date
      ' The signing date is read untrimmed. dt1 receives the parsed date, which the end-date
      ' comparison further down relies on.
      str = tbD105.Text
      If Not IsCorrectXmlSmallDatetime(str, dt1) Then
        ctrl = tbD105
        Throw New Exception("Некорректное значение даты подписания кредитного договора. Необходимый формат даты дд/мм/гггг.")
      End If

      str = cbD107.Text.Trim()
      If str = "" Then
        ctrl = cbD107
        Throw New Exception("Отсутствует код валюты кредитного договора.")
      ElseIf Not Regex.IsMatch(str, "^[0-9a-zA-Z]{3}$") Then
        ctrl = cbD107
        Throw New Exception("Некорректное значение кода валюты кредитного договора.")
      End If

      str = tbD108.Text.Trim()
      If str = "" Then
        ctrl = tbD108
        Throw New Exception("Отсутствует общая сумма обязательства, предусмотренная кредитным договором. При невозможности определения суммы кредитного договора указывается символ «БС».")
      ElseIf Not Regex.IsMatch(str, "^(([0-9]{1,20}\.[0-9]{1,2})|([0-9]{1,20})|(БС))$") Then
        ctrl = tbD108
        Throw New Exception("Некорректное значение общей суммы обязательств, предусмотренной кредитным договором." + vbCrLf + vbCrLf + "Символом разделителем целой (до 20 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается." + vbCrLf + vbCrLf + "При невозможности определения суммы кредитного договора указывается символ «БС».")
      End If

      If Not IsDateExists(tbD109) Then
        ctrl = tbD109
        Throw New Exception("Отсутствует дата завершения исполнения обязательств по кредитному договору.")
      End If

      Dim dt2 As Date
      str = tbD109.Text
      ' The end date is parsed with IsCorrectXmlDate rather than the small-datetime check used for
      ' the signing date. It may equal the signing date but not precede it.
      If Not IsCorrectXmlDate(str, dt2) Then
        ctrl = tbD109
        Throw New Exception("Некорректное значение даты завершения исполнения обязательств по кредитному договору. Необходимый формат даты дд/мм/гггг.")
      ElseIf dt2 < dt1 Then
        ctrl = tbD109
        Throw New Exception("Дата завершения исполнения обязательств по кредитному договору должна быть позже (или равна) даты подписания кредитного договора.")
      End If

      str = tbD110.Text.Trim()
      ' Both optional amounts use the same pattern as the total, without the «БС» alternative. An
      ' empty string makes the Regex call return False harmlessly, so the non-short-circuit And
      ' gives the same outcome.
      If str <> "" And Not Regex.IsMatch(str, "^(([0-9]{1,20}\.[0-9]{1,2})|([0-9]{1,20}))$") Then
        ctrl = tbD110
        Throw New Exception("Некорректное значение суммы, которая подлежит зачислению на счета в банке-нерезиденте." + vbCrLf + vbCrLf + "Символом разделителем целой (до 20 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.")
      End If

      str = tbD111.Text.Trim()
      If str <> "" And Not Regex.IsMatch(str, "^(([0-9]{1,20}\.[0-9]{1,2})|([0-9]{1,20}))$") Then
        ctrl = tbD111
        Throw New Exception("Некорректное значение суммы погашения за счет валютной выручки." + vbCrLf + vbCrLf + "Символом разделителем целой (до 20 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.")
      End If

      str = cbD112.Text.Trim()
      If str = "" Then
        ctrl = cbD112
        Throw New Exception("Не указан код срока привлечения (предоставления) денежных средств в виде кредита (займа).")
      ElseIf Not Regex.IsMatch(str(0), "^[0-9]$") Then
        ctrl = cbD112
        Throw New Exception("Некорректное значение кода срока привлечения (предоставления) денежных средств в виде кредита (займа)")
      End If

    Catch ex As Exception
      cbR12345.SelectedIndex = 1
      tabs.SelectedTab = tabDogovor
      Message.Warning(ex.Message, Text)
      SelectTextInControl(ctrl)
      Return False
    End Try
    Return True
  End Function

  ''' <summary>
  ''' Unlike the other grids, this one may be empty and still pass. When it has rows, each must have
  ''' a currency, an amount of up to 14 integer digits, a one-digit term code, and an optional valid
  ''' expected date.
  ''' </summary>
  Private Function CheckTRANSH(ByRef gv As DataGridView) As Boolean
    For i As Integer = 0 To gv.RowCount - 1
      Try
        Dim rowNo As Integer = i + 1

        Dim d114 As String = gv("D114", i).Value.ToString()
        If d114 = "" Then
          Throw New Exception($"Отсутствует код валюты кредитного договора в сведениях о сумме и сроках привлечения (предоставления) траншей ({rowNo} строка).")
        ElseIf Not Regex.IsMatch(d114, "^[0-9a-zA-Z]{3}$") Then
          Throw New Exception($"Некорректное значение кода валюты кредитного договора в сведениях о сумме и сроках привлечения (предоставления) траншей ({rowNo} строка).")
        End If

        Dim d115 As String = gv("D115", i).Value.ToString()
        If d115 = "" Then
          Throw New Exception($"Отсутствует сумма транша в валюте кредитного договора ({rowNo} строка).")
        ElseIf Not Regex.IsMatch(d115, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
          Throw New Exception($"Некорректное значение суммы транша в валюте кредитного договора ({rowNo} строка).{vbCrLf}{vbCrLf}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.")
        End If

        Dim d116 As String = gv("D116", i).Value.ToString()
        If d116 = "" Then
          Throw New Exception($"Отсутствует код срока привлечения (предоставления) транша ({rowNo} строка).")
        ElseIf Not Regex.IsMatch(d116, "^[0-9]$") Then
          Throw New Exception($"Некорректное значение кода срока привлечения (предоставления) транша ({rowNo} строка).")
        End If

        Dim d117 As String = gv("D117", i).Value.ToString()
        Dim dt As Date
        ' The expected date is optional. It is parsed with IsCorrectXmlDatetime, a third date
        ' check distinct from those used elsewhere in this class.
        If d117 <> "" And Not IsCorrectXmlDatetime(d117, dt) Then
          Throw New Exception($"Некорректное значение ожидаемой даты поступления транша ({rowNo} строка). Необходимый формат даты дд/мм/гггг.")
        End If
      Catch ex As Exception
        cbR12345.SelectedIndex = 1
        tabs.SelectedTab = tabTransh
        CType(gv, BCCAS.Data.GridView).SetCurrentRow(i)
        Message.Warning(ex.Message, Text)
        gv.Focus()
        Return False
      End Try
    Next
    Return True
  End Function

  ''' <summary>
  ''' Requires at least one registration row. Rows form a chain: the first is the original bank, and
  ''' each later row is a transfer accepted no earlier than the previous row's deregistration.
  ''' </summary>
  Private Function CheckPS_PEREVOD(ByRef gv As DataGridView) As Boolean
    If gv.RowCount = 0 Then
      cbR12345.SelectedIndex = 1
      tabs.SelectedTab = tabPsPerevod
      Message.Warning("ООтсутствуют сведения о постановке на учет, переводе и снятии с учета кредитного договора.", Text)
      Return False
    End If

    For i As Integer = 0 To gv.RowCount - 1
      Try
        Dim rowNo As Integer = i + 1

        Dim d119 As String = gv("D119", i).Value.ToString()
        If d119 = "" Then
          Throw New Exception($"Отсутствует регистрационный номер банка УК, в котором контракт поставлен на учет / принят на обслуживание ({rowNo} строка).")
        ElseIf Not Regex.IsMatch(d119, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then
          Throw New Exception($"Некорректное значение регистрационного номера банка УК, в котором контракт поставлен на учет / принят на обслуживание ({rowNo} строка).")
        End If

        Dim d120 As String = gv("D120", i).Value.ToString()
        ' MinValue is only a placeholder: the first row never fills d120_dt, and the comparisons
        ' that read it run only for later rows.
        Dim d120_dt As Date = Date.MinValue
        ' The first row describes the original registration, so it must not carry a transfer
        ' acceptance date. Every later row must carry one, and it may not be after gBaseDate.
        If i = 0 Then
          If d120 <> "" Then
            Throw New Exception("Дата принятия на обслуживание кредитного договора при его переводе в первой строке не заполняется.")
          End If
        Else
          If d120 = "" Then
            Throw New Exception($"Отсутствует дата принятия на обслуживание кредитного договора при его переводе ({rowNo} строка).")
          ElseIf Not IsCorrectXmlSmallDatetime(d120, d120_dt) Then
            Throw New Exception($"Некорректное значение даты принятия на обслуживание кредитного договора при его переводе ({rowNo} строка). Необходимый формат даты дд/мм/гггг.")
          ElseIf d120_dt > gBaseDate Then
            Throw New Exception($"Дата принятия на обслуживание кредитного договора при его переводе превышает текущую дату ({rowNo} строка).")
          End If
        End If

        Dim d121 As String = gv("D121", i).Value.ToString()
        Dim d121_dt As Date
        ' Every row, including the first, needs a valid deregistration date no later than
        ' gBaseDate.
        If d121 = "" Then
          Throw New Exception($"Отсутствует дата снятия с учета кредитного договора ({rowNo} строка).")
        ElseIf Not IsCorrectXmlSmallDatetime(d121, d121_dt) Then
          Throw New Exception($"Некорректное значение даты снятия с учета кредитного договора ({rowNo} строка). Необходимый формат даты дд/мм/гггг.")
        ElseIf d121_dt > gBaseDate Then
          Throw New Exception($"Дата снятия с учета кредитного договора превышает текущую дату ({rowNo} строка).")
        End If

        If i > 0 Then
          ' Within a row, acceptance must not come after deregistration. Across rows, acceptance
          ' must not come before the previous row's deregistration, so handing over on the same
          ' day passes.
          If d120_dt > d121_dt Then
            Throw New Exception($"Дата снятия с учета кредитного договора раньше даты принятия на обслуживание контракта при его переводе ({rowNo} строка).")
          Else
            ' The previous row's D121 already passed validation on the prior iteration, so
            ' GetXmlDate parses a value known to be well formed.
            Dim dt As Date = GetXmlDate(gv("D121", i - 1).Value.ToString())
            If d120_dt < dt Then
              Throw New Exception($"Дата принятия на обслуживание кредитного договора при его переводе раньше даты снятия с учета кредитного договора предыдущим банком УК ({rowNo} строка) .")
            End If
          End If
        End If

        'проверка для случая, если не было внесения записи в разделе II
        If i = 0 Then
          Dim dt As Date
          ' AndAlso short-circuits here, so an empty or unparsable tbDate skips this comparison
          ' instead of raising a second error. A first-row deregistration earlier than a valid
          ' tbDate is rejected.
          If IsDateExists(tbDate) AndAlso IsCorrectXmlSmallDatetime(tbDate.Text, dt) AndAlso dt > d121_dt Then
            Throw New Exception("Дата снятия с учета кредитного договора раньше даты постановки кредитного договора на учет (1 строка).")
          End If
        End If


        Dim d122 As String = gv("D122", i).Value.ToString()
        If d122 = "" Then
          Throw New Exception($"Отсутствует основание снятия с учета кредитного договора ({rowNo} строка).")
        ElseIf d122.Length > 50 Then
          Throw New Exception($"Основание снятия с учета кредитного договора превышает допустимую длину в 50 символов ({rowNo} строка).")
        End If
      Catch ex As Exception
        cbR12345.SelectedIndex = 1
        tabs.SelectedTab = tabPsPerevod
        CType(gv, BCCAS.Data.GridView).SetCurrentRow(i)
        Message.Warning(ex.Message, Text)
        gv.Focus()
        Return False
      End Try
    Next
    Return True
  End Function

  Private Function CheckPS_MOD(ByRef gv As DataGridView) As Boolean
    Dim cka As ModNumberCheck = Nothing
    For i As Integer = 0 To gv.RowCount - 1
      Try
        ' Each row gets a new ModNumberCheck built from the previous one. The loop fills its
        ' npp_mod and i fields before the duplicate test.
        cka = New ModNumberCheck(cka)

        Dim d123 As String = gv("D123", i).Value.ToString()
        If d123 = "" Then
          Throw New Exception($"Отсутствует порядковый номер изменений в разделе I ({i + 1} строка).")
        ElseIf Not Regex.IsMatch(d123, "^[0-9]{1,3}$") Then
          Throw New Exception($"Некорректное значение порядкового номера изменений в разделе I ({i + 1} строка).")
        End If

        cka.npp_mod = Integer.Parse(d123)
        ' The three-digit pattern still admits "000" and values up to 999. This range test narrows
        ' them to 1–359, so "0", "000" and "360" fail.
        If cka.npp_mod = 0 Or cka.npp_mod > 359 Then
          Throw New Exception($"Допустимый диапазон номеров изменений в разделе I с 1 до 359 (строка с № {cka.npp_mod}).")
        End If

        Dim dt1 As Date
        Dim d124 As String = gv("D124", i).Value.ToString()
        If d124 = "" Then
          Throw New Exception($"Отсутствует дата изменений в разделе I (строка с № {cka.npp_mod}).")
        ElseIf Not IsCorrectXmlSmallDatetime(d124, dt1) Then
          Throw New Exception($"Некорректное значение даты изменений в разделе I (строка с № {cka.npp_mod}). Необходимый формат даты дд/мм/гггг.")
        ElseIf dt1 > gBaseDate Then
          Throw New Exception($"Дата изменений в разделе I превышает текущую дату (строка с № {cka.npp_mod}).")
        End If

        Dim d125 As String = gv("D125", i).Value.ToString()
        If d125.Length > 100 Then
          Throw New Exception($"Номер документа, на основании которого внесены изменения в раздел I, превышает допустимую длину в 100 символов (строка с № {cka.npp_mod}).")
        End If

        Dim dt2 As Date
        Dim d126 As String = gv("D126", i).Value.ToString()
        ' The document date is optional on its own. A document number without a date is rejected,
        ' and a date that is present must parse.
        If d126 <> "" AndAlso Not IsCorrectXmlSmallDatetime(d126, dt2) Then
          Throw New Exception($"Некорректное значение даты документа, на основании которого внесены изменения в раздел I (строка с № {cka.npp_mod}). Необходимый формат даты дд/мм/гггг.")
        ElseIf d126 = "" And d125 <> "" Then
          Throw New Exception($"Отсутствует дата документа, на основании которого внесены изменения в раздел I (строка с № {cka.npp_mod}).")
        End If

        ' For changes dated at or after gDateTimeChangeCurControl_138I, a document date without a
        ' number is also rejected, so number and date must be both filled or both empty. Earlier
        ' changes may carry a date alone.
        If dt1 >= gDateTimeChangeCurControl_138I Then
          If d126 <> "" And d125 = "" Then
            Throw New Exception($"Отсутствует номер документа, на основании которого внесены изменения в раздел I (строка с № {cka.npp_mod}). При отсутствии номера документа указывается символ «БН».")
          End If
        End If

        Dim d127 As String = gv("TIP", i).Value.ToString()
        ' The change type is one to four digits from 0 to 4, separated by commas with no spaces.
        ' "1,3" passes, while "1, 3", "5" and a five-item list fail.
        If d127 <> "" AndAlso Not Regex.IsMatch(d127, "^([0-4](,[0-4]){0,3})$") Then
          Throw New Exception($"Некорректное значение признака внесения изменений в раздел I (строка с № {cka.npp_mod}).{vbCrLf}{vbCrLf}Допускаются символы 1, 2, 3, 4 и 0, разделенные запятыми. Символы пробела не допускаются.")
        End If

        cka.i = i
        ' Every grid row, the current one included, is passed to cka.func. Any True result is
        ' reported as a duplicate of this row's change number.
        If gv.Rows.Cast(Of DataGridViewRow)().Any(AddressOf cka.func) Then
          Throw New Exception($"Дублирование номера изменений в разделе I (строка с № {cka.npp_mod}).")
        End If

      Catch ex As Exception
        cbR12345.SelectedIndex = 1
        tabs.SelectedTab = tabPsMod
        CType(gv, BCCAS.Data.GridView).SetCurrentRow(i)
        Message.Warning(ex.Message, Text)
        gv.Focus()
        Return False
      End Try
    Next
    Return True
  End Function

  ''' <summary>
  ''' The earlier unique number is optional. When filled, it must be four digits, four digits or
  ''' capital letters, a bank number in the D119 form, then 5 or 6, then 0–3, each part separated by
  ''' "/".
  ''' </summary>
  Private Function CheckN_PS_DR() As Boolean
    Dim str As String = tbPasport0.Text.Trim()
    ' There is no Try here, so the failure steps run directly and the text box is selected by
    ' name.
    If str <> "" AndAlso Not Regex.IsMatch(str, "^[0-9]{4}[0-9A-Z]{4}/(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))/[56]/[0123]$") Then
      cbR12345.SelectedIndex = 1
      tabs.SelectedTab = tabPasport0
      Message.Warning("Некорректное значение ранее присвоенного кредитному договору уникального номера.", Text)
      SelectTextInControl(tbPasport0)
      Return False
    End If
    Return True
  End Function

  ''' <summary>
  ''' Checks length limits on the interest fields, plus the pattern of the optional LIBOR rate code.
  ''' </summary>
  Private Function CheckPROC_PLATEZI() As Boolean
    Dim ctrl As Control = Nothing
    Try
      Dim str As String

      If tbD127.Text.Trim().Length > 250 Then
        ctrl = tbD127
        Throw New Exception("Фиксированный размер процентной ставки (% годовых) превышает допустимую длину (250 символов).")
      End If

      str = tbD128.Text.Trim()
      ' The code starts with Cyrillic «Л», then one of 01, 03, 06 or 12, then three Latin letters
      ' or digits, as in "Л06ABC". A Latin "L" at the start fails.
      If str <> "" AndAlso Not Regex.IsMatch(str, "^(Л(01|03|06|12)[0-9a-zA-Z]{3})$") Then
        ctrl = tbD128
        Throw New Exception("Некорректое значение кода ставки ""ЛИБОР"".")
      End If

      ' The two free-text fields allow 3000 characters; the rate and surcharge fields allow 250.
      If tbD129.Text.Trim().Length > 3000 Then
        ctrl = tbD129
        Throw New Exception("Другие методы определения процентной ставки превышают допустимую длину (3000 символов).")
      End If

      If tbD130.Text.Trim().Length > 250 Then
        ctrl = tbD130
        Throw New Exception("Размер процентной надбавки (дополнительных платежей) к базовой процентной ставке (% годовых) превышает допустимую длину (250 символов).")
      End If

      If tbD131.Text.Trim().Length > 3000 Then
        ctrl = tbD131
        Throw New Exception("Информация об иных платежах превышает допустимую длину (3000 символов).")
      End If
    Catch ex As Exception
      cbR12345.SelectedIndex = 1
      tabs.SelectedTab = tab71_72
      Message.Warning(ex.Message, Text)
      SelectTextInControl(ctrl)
      Return False
    End Try
    Return True
  End Function

End Class
