' Maps a database column name to a human-readable Russian caption, picking the wording according
' to the table the column belongs to. GetDescField first looks for a caption specific to the
' table, and if none matches it falls back to a single list shared by all tables. A local flag
' records whether the table-specific stage matched, and that decides whether the shared list is
' consulted. Column names that neither stage recognises raise an informational message box and
' produce an empty caption, so the caller always gets a String back.
Option Explicit On
Imports System.Data.OleDb
Imports BCCAS
Imports ClosedXML.Excel

Partial Module IMPORT_EXPORT_DATA

    ''' <summary>
    ''' Returns the caption for column NameField of table NameTable. The caption is chosen in two
    ''' passes: first a table-specific lookup, then a generic lookup by column name alone. The same
    ''' column name can therefore get different captions in different tables. For example, "KODS"
    ''' gives the IN_PART caption for the foreign counterparty's country, but "Код страны" when it
    ''' is looked up for DOGOVOR, which has no KODS entry. NameTable must not be Nothing, because
    ''' Trim is called on it directly.
    ''' </summary>
    Public Function GetDescField(ByVal NameField As String, ByVal NameTable As String) As String
        ' Every branch that can end the function assigns s1, so the returned value is never
        ' Nothing. A table-specific match sets it, and every Case of the generic Select, including
        ' Case Else, sets it as well.
        Dim s1 As String
        ' Set to True by every table-specific match. While it stays False, the generic column-name
        ' list is consulted, so a table-specific caption always wins over the generic one.
        Dim Flag As Boolean = False
        ' Only the table name is trimmed. "PS " and "PS" select the same group, but NameField is
        ' compared exactly as passed. A table name with no Case here, for example an unlisted
        ' table, matches nothing, leaves Flag False and goes straight to the generic list.
        Select Case NameTable.Trim
            ' Contract-level columns. None of these names appear in the generic list, so looking
            ' them up under any other table name reaches Case Else and shows the programmer
            ' message.
            Case "DOGOVOR"
                ' Each inner Select compares the whole column name against literal strings. A name
                ' with no Case here leaves Flag False and s1 unassigned until the generic pass.
                Select Case NameField
                    Case "R3_G7"
                        Flag = True
                        s1 = "Зачисление на счета за рубежом"
                    Case "F1_R3_G8"
                        Flag = True
                        s1 = "Валютная оговорка (символ X)"
                    Case "F1_R3_G9"
                        Flag = True
                        s1 = "ввоз\вывоз товаров 16,17,19 разделов Товарной номенклатуры ВЭД (символ X)"
                    Case "F1_R3_G10"
                        Flag = True
                        s1 = "Проведение строительных работ и подрядных работ за пределами РФ (символ X)"
                    Case "F2_R3_G8"
                        Flag = True
                        s1 = "Погашение за счет валютной выручки (форма 2 раздел 3 графа 8 )"
                    Case "F2_R3_G9"
                        Flag = True
                        s1 = "Валютная оговорка"
                    ' Column names joined by triple underscores are matched as one literal key.
                    ' Passing only one of the parts will not hit this Case.
                    Case "F2_R3_G10___F2_R3_1_G9"
                        Flag = True
                        s1 = "Код срока погашения по кредитному договору"
                End Select
            ' The largest group. Several names here also exist in the generic list with the same
            ' text, such as N_PS_MOD and D_PS_MOD. Others get wording that differs from the
            ' generic one, so the table name changes the result for them.
            Case "PS"
                Select Case NameField
                    Case "F1_R61_USL"
                        Flag = True
                        s1 = "Условия о сроках и порядке расчетов по контракту"
                    Case "F1_R62_SROK"
                        Flag = True
                        s1 = "Срок от даты выпуска товаров (экспорт) до даты зачисления денежных средств (отсрочка платежа) / срок от даты оплаты до даты ввоза товаров (импорт)"
                    Case "F1_R63_D_LIST2"
                        Flag = True
                        s1 = "Дата оформления листа 2"
                    Case "N_PS_DR"
                        Flag = True
                        s1 = "Номер ПС, ранее оформленного в другом банке"
                    Case "D_PS_MOD"
                        Flag = True
                        s1 = "Дата переоформления ПС"
                    Case "N_PS_MOD"
                        Flag = True
                        s1 = "Номер переоформления ПС"
                    Case "D_CLOSE"
                        Flag = True
                        s1 = "Дата закрытия ПС"
                    Case "O_CLOSE"
                        Flag = True
                        s1 = "Основание для закрытия ПС"
                    ' As with the other compound keys, the full underscored name must be passed
                    ' for this caption to be returned.
                    Case "F2_R61_G1___F2_R8_1_G1"
                        Flag = True
                        s1 = "Фиксированный размер процентной ставки"
                    Case "F2_R61_G2___F2_R8_1_G2"
                        Flag = True
                        s1 = "Код ставки ЛИБОР"
                    Case "F2_R61_G3___F2_R8_1_G3"
                        Flag = True
                        s1 = "Другие методы определения процентной ставки"
                    Case "F2_R61_G4___F2_R8_1_G4"
                        Flag = True
                        s1 = "Размер процентной надбавки"
                    Case "F2_R62_G1___F2_R8_3_G1"
                        Flag = True
                        s1 = "Код валюты цены кредитного договора (сумма задолженности)"
                    Case "F2_R62_G2___F2_R8_3_G2"
                        Flag = True
                        s1 = "Сумма задолженности по основному долгу"
                    Case "F2_R63_USL"
                        Flag = True
                        s1 = "Описание особых условий для графика платежей"
                    Case "F2_R64_USL"
                        Flag = True
                        s1 = "Описание особых условий для графика возвратов"
                    Case "F2_R65_MFK"
                        Flag = True
                        s1 = "Отметка о принадлежности к Международной валютной организации"
                    Case "F2_R65_EBRR"
                        Flag = True
                        s1 = "Отметка о принадлежности к ЕБРР"
                    Case "F2_R65_MB"
                        Flag = True
                        s1 = "Отметка о принадлежности к Мировому банку"
                    Case "F2_R65_DMFO"
                        Flag = True
                        s1 = "Отметка о принадлежности к Другим финансовым международные организации"
                    Case "F2_R65_KRED"
                        Flag = True
                        s1 = "Отметка  о принадлежности к Кредиторам "
                    Case "F2_R66_INVEST___F2_R9_3_INVEST"
                        Flag = True
                        s1 = "Отметка  о наличии отношений прямого инвестирования"
                    Case "F2_R67_SUM___F2_R9_4_SUM"
                        Flag = True
                        s1 = "Сумма залогового или другого обеспечения"
                    Case "D_UPOLNOMB"
                        Flag = True
                        s1 = "Дата подписи уполномоченного лица банка"
                    ' Under PS, "PRIM" yields the longer caption about the deal passport. Any
                    ' other table gets the generic "Примечание", because this Case sets Flag and
                    ' suppresses the fallback only for PS.
                    Case "PRIM"
                        Flag = True
                        s1 = "Примечания по ПС"
                    Case "D_CLOSE_DR"
                        Flag = True
                        s1 = "Дата закрытия паспорта сделки, ранее оформленного в др. уполн. банке"
                    Case "SALDO_SUMK_DR"
                        Flag = True
                        s1 = "Сальдо расчетов на момент закрытия паспорта сделки"
                    Case "SALDO_VALK_DR"
                        Flag = True
                        s1 = "Код валюты сальдо расчетов на момент закрытия паспорта сделки, ранее оформленного в др. уполн. банке"
                    ' Under PS, "D_PRED" means the date documents were presented for the passport.
                    ' Under any other table it falls through to the generic caption "Дата
                    ' заполнения".
                    Case "D_PRED"
                        Flag = True
                        s1 = "Дата представления документов для оформления ПС в банке"
                    Case "F2_R62_G3_DATE___F2_R8_3_G3_DATE"
                        Flag = True
                        s1 = "Дата, по состоянию на которую указывается задолженность по основному долгу"
                    ' This match deliberately yields an empty caption but still sets Flag. For PS,
                    ' therefore, D_PRED_PEREOF returns "" rather than the generic caption about
                    ' re-registration documents, and no message box appears.
                    Case "D_PRED_PEREOF"
                        Flag = True
                        s1 = ""
                    Case "F2_R8_2"
                        Flag = True
                        s1 = "Иные платежи, предусмотренные кредитным договором (за исключением платежей по возврату основного долга и процентных платежей, указанных в пункте 8.1)"
                    Case "F2_R9_1_1"
                        Flag = True
                        s1 = "Сведения из кредитного договора (Основания заполнения пункта 9.2)"
                    Case "F2_R9_1_2"
                        Flag = True
                        s1 = "Оценочные данные (Основания заполнения пункта 9.2)"
                End Select
            ' Permission-record columns. D_END and VALK both exist in the generic list with
            ' different wording, so the RAZRESH captions apply only when this table name is
            ' passed.
            Case "RAZRESH"
                Select Case NameField
                    Case "D_END"
                        Flag = True
                        s1 = "Срок окончания действия разрешения"
                    Case "VALK"
                        Flag = True
                        s1 = "Код валюты цены Контракта (Договора)"
                    Case "KODS"
                        Flag = True
                        s1 = "Код страны"
                End Select
            ' Under ZAIM, SUMP and SUM_PROC get loan-specific wording. Elsewhere they fall back to
            ' the generic operation-amount and interest-payment captions.
            Case "ZAIM"
                Select Case NameField
                    Case "SUMP"
                        Flag = True
                        s1 = "Сумма займа в валюте цены контракта"
                    Case "SUM_PROC"
                        Flag = True
                        s1 = "Доля в общей сумме кредита в валюте цены контракта"
                End Select
            ' Foreign-counterparty columns. TYPE has no generic entry, so a TYPE lookup under a
            ' table without its own TYPE Case ends in the programmer message. Examples are DOGOVOR
            ' or SCHET.
            Case "IN_PART"
                Select Case NameField
                    Case "KODS"
                        Flag = True
                        s1 = "Код страны регистрации Иностранного Контрагента"
                    Case "NAMEP"
                        Flag = True
                        s1 = "Наименование Иностранного Контрагента"
                    Case "TYPE"
                        Flag = True
                        s1 = "Тип Иностранного Контрагента"
                End Select
            ' KSTR, INDEX, VID_KOD and FLP_PRIZ are recognised only here. Looking them up with any
            ' other table name produces the message box and an empty caption.
            Case "RESIDENTS"
                Select Case NameField
                    Case "KSTR"
                        Flag = True
                        s1 = "Код страны регистрации Клиента Банка"
                    Case "TYPE"
                        Flag = True
                        s1 = "Тип Клиента Банка"
                    Case "INDEX"
                        Flag = True
                        s1 = "Почтовый индекс"
                    Case "VID_KOD"
                        Flag = True
                        s1 = "Вид деятельности резидента"
                    Case "FLP_PRIZ"
                        Flag = True
                        s1 = "Тип физического лица, занимающегося частной практикой"
                End Select
            ' Account columns. KODV and D_OPEN are known only in this group, so they need the
            ' SCHET table name to get a caption.
            Case "SCHET"
                Select Case NameField
                    Case "KODV"
                        Flag = True
                        s1 = "Код валюты Счета"
                    Case "D_OPEN"
                        Flag = True
                        s1 = "Дата открытия Счета"
                End Select
            ' Payment columns. D_PLAT, KODS, NPP, KOR and N_KOR override generic entries of the
            ' same name with payment-specific wording. TYPE, TYPE_99010 and the cash-related names
            ' exist only here.
            Case "OPLATA"
                Select Case NameField
                    Case "NPP"
                        Flag = True
                        s1 = "Номер платежа"
                    Case "KODS"
                        Flag = True
                        s1 = "Код страны банка - получателя (отправителя) платежа"
                    Case "D_PLAT"
                        Flag = True
                        s1 = "Дата платежного поручения"
                    Case "N_PLAT"
                        Flag = True
                        s1 = "Номер платежного поручения"
                    Case "PRIZ_OUT"
                        Flag = True
                        s1 = "Признак проведения расчетов через иностранные банки"
                    ' The TYPE caption differs by table. It is the detail for certain operation
                    ' codes here, the counterparty type under IN_PART, and the client type under
                    ' RESIDENTS.
                    Case "TYPE"
                        Flag = True
                        s1 = "Детализация для кодов 35010 и 35020"
                    Case "TYPE_99010"
                        Flag = True
                        s1 = "Детализация для кода 99010"
                    Case "KODS_IN_BANK"
                        Flag = True
                        s1 = "Код страны банка - нерезидента"
                    Case "D_OZHID"
                        Flag = True
                        s1 = "Ожидаемый срок"
                    Case "D_AVANS"
                        Flag = True
                        s1 = "Срок возврата аванса"
                    Case "KOR"
                        Flag = True
                        s1 = "Признак корректировки записи"
                    Case "N_KOR"
                        Flag = True
                        s1 = "Порядковый номер корректировки записи"
                    Case "VALS"
                        Flag = True
                        s1 = "Код валюты счёта"
                    Case "SUMS"
                        Flag = True
                        s1 = "Сумма в валюте счёта"
                    Case "D_IZM_FOR_KOR"
                        Flag = True
                        s1 = "Дата оформления документов, подтверждающих изменения для платежа"
                    Case "D_SPR_DR_BANK"
                        Flag = True
                        s1 = "Дата принятия СВО другим Банком"
                    Case "PRIZ_REASON_KOR"
                        Flag = True
                        s1 = "Причина корректировки"
                    Case "PR_CASH"
                        Flag = True
                        s1 = "Признак проведения расчётов с нерезидентами в наличной форме"
                    Case "D_CASH_SCHET_KASSA"
                        Flag = True
                        s1 = "Дата внесения/снятия резидентом на счёт/в кассу (из кассы) в уполномоченном банке наличных денежных средств"
                    Case "CASH_PRIZ_OUT"
                        Flag = True
                        s1 = "Признак проведения расчётов за пределами РФ"
                    Case "D_CASH_IMPORT"
                        Flag = True
                        s1 = "Дата ввоза наличных средств на территорию РФ"
                End Select
            ' Rouble certificate columns. D_ZACH and SUM_RUB have no generic entry, so they
            ' resolve only under this table name.
            Case "SPR_RUB"
                Select Case NameField
                    Case "D_ZACH"
                        Flag = True
                        s1 = "Дата зачисления"
                    Case "SUM_RUB"
                        Flag = True
                        s1 = "Cумма платежа в рублях"
                End Select
            ' Supporting-document certificate columns. D_AVANS and D_OZHID repeat the OPLATA
            ' wording, while DIRECTION and KODS replace the generic payment-direction and country
            ' captions.
            Case "SPR_CONFIRM"
                Select Case NameField
                    Case "PRIZ_POST"
                        Flag = True
                        s1 = "Признак поставки"
                    Case "D_AVANS"
                        Flag = True
                        s1 = "Срок возврата аванса"
                    Case "D_OZHID"
                        Flag = True
                        s1 = "Ожидаемый срок"
                    Case "PRIZ_138"
                        Flag = True
                        s1 = "Признак идентификации ПД по Инструкции 138-И"
                    Case "DIRECTION"
                        Flag = True
                        s1 = "Детализация кода вида документа"
                    Case "TYPE"
                        Flag = True
                        s1 = "Детализация смешанного контракта"
                    Case "KODS"
                        Flag = True
                        s1 = "Код страны грузоотправителя (грузополучателя)"
                    ' This caption describes how the flag is interpreted elsewhere, namely
                    ' exclusion from balance and report calculations. This function only returns
                    ' the text.
                    Case "PR_NOT_CALC"
                        Flag = True
                        s1 = "Не учитывать в расчёте сальдо и в расчёте раздела 3.1 формы 0409665 и не показывать в ВБК"
                    Case "TYPE_DR_PS"
                        Flag = True
                        s1 = "Тип подтверждающего документа (для переводных ПС)"
                    Case "D_SPR_PREV"
                        Flag = True
                        s1 = "Признак корректировки по 181-И"
                    Case "D_DOC"
                        Flag = True
                        s1 = "Дата оформления подтверждающего  документа"
                    Case "PRIM_VBK"
                        Flag = True
                        s1 = "Примечание для ВБК"
                End Select
            ' Currency-operation certificate columns. Several of them repeat OPLATA names with
            ' header-section wording. KOR and N_KOR get a note that they refer to the certificate
            ' header rather than a single record.
            Case "SPR_VAL_OPR"
                Select Case NameField
                    Case "D_UVED"
                        Flag = True
                        s1 = "Дата уведомления, распоряжения, расчётного или иного документа"
                    Case "N_UVED"
                        Flag = True
                        s1 = "Номер уведомления(зачисление)/номер расчетного документа (списание)"
                    Case "D_SPR"
                        Flag = True
                        s1 = "Дата зачисления/дата расчетного документа при списании"
                    Case "D_ZA"
                        Flag = True
                        s1 = "Дата заявления о резервировании"
                    Case "N_ZA"
                        Flag = True
                        s1 = "Номер заявления о резервировании"
                    Case "D_DOG"
                        Flag = True
                        s1 = "Дата договора (контракта)"
                    Case "N_DOG"
                        Flag = True
                        s1 = "Номер договора (контракта)"
                    Case "KODS_IN_BANK"
                        Flag = True
                        s1 = "Код страны банка-нерезидента (заголовочная часть справки)"
                    Case "KOR"
                        Flag = True
                        s1 = "Признак корректировки  (заголовочная часть справки)"
                    Case "N_KOR"
                        Flag = True
                        s1 = "Порядковый номер корректировки записи (заголовочная часть справки)"
                    Case "D_OZHID"
                        Flag = True
                        s1 = "Ожидаемый срок"
                    Case "D_AVANS"
                        Flag = True
                        s1 = "Срок возврата аванса"
                    Case "D_IZM_FOR_KOR"
                        Flag = True
                        s1 = "Дата оформления документов, подтверждающих изменения для корректирующий справки"
                    Case "D_SPR_DR_BANK"
                        Flag = True
                        s1 = "Дата принятия СВО другим Банком"
                    Case "D_ACCEPT"
                        Flag = True
                        s1 = "Дата принятия СВО Банком "
                End Select
            ' Only NAMEB is recognised for this table. Any other column of it goes to the generic
            ' list.
            Case "IN_PART_BANKS"
                Select Case NameField
                    Case "NAMEB"
                        Flag = True
                        s1 = "Наименование Банка Иностранного Контрагента"
                End Select
            ' Transferred passport columns. REGNB and D_OFORM_PEREVOD have no generic entry and
            ' resolve only here.
            Case "PS_PEREVOD"
                Select Case NameField
                    Case "REGNB"
                        Flag = True
                        s1 = "Рег.номер банка"
                    Case "D_OFORM_PEREVOD"
                        Flag = True
                        s1 = "Дата принятия ПС при его переводе"
                End Select
        End Select

        ' The generic pass runs only when no table-specific Case matched. This covers three
        ' situations: an unknown table name, a known table with an unlisted column, or a NameTable
        ' that only pads with spaces.
        If Flag = False Then
            ' The generic list keys on the column name alone, so every table that shares a column
            ' name shares this caption. Each Case assigns s1, which guarantees a non-Nothing
            ' return.
            Select Case NameField
                Case "N_PS"
                    Flag = True
                    s1 = "Номер ПС"
                Case "D_PS"
                    Flag = True
                    s1 = "Дата подписания ПС"
                Case "N_KONTR"
                    Flag = True
                    s1 = "Номер контракта"
                Case "D_KONTR"
                    Flag = True
                    s1 = "Дата подписания контракта"
                ' Two spellings of the contract currency code share one caption. Under RAZRESH,
                ' however, VALK was already handled above and never reaches this line.
                Case "KVALK", "VALK"
                    Flag = True
                    s1 = "Код валюты цены контракта"
                ' SUMK and SUM_VALK map to the same caption. SUM_VOZV and SUM_TR further down
                ' return identical text.
                Case "SUMK", "SUM_VALK"
                    Flag = True
                    s1 = "Сумма в валюте цены контракта"

                Case "TELEX"
                    s1 = "Базовый идентификатор Клиента Банка"
                Case "D_END"
                    s1 = "Дата завершения исполнения обязательств по Контракту"
                Case "N_RAZR"
                    s1 = "Номер разрешения"
                Case "D_RAZR"
                    s1 = "Дата разрешения"
                Case "SUM_RAZR"
                    s1 = "Сумма разрешения"
                Case "SUM_VOZV", "SUM_TR"
                    s1 = "Сумма в валюте цены контракта"
                Case "NAMER"
                    s1 = "Наименование Клиента Банка"
                Case "VID_USLUG"
                    s1 = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера"
                ' The two signatory positions and the two signatory names differ only in first
                ' versus second signature. The numeric suffix selects which one.
                Case "DOL_UPOLNOMR1"
                    Flag = True
                    s1 = "Должность уполномоченного лица резидента, наделенного правом первой подписи"
                Case "DOL_UPOLNOMR2"
                    Flag = True
                    s1 = "Должность уполномоченного лица резидента, наделенного правом второй подписи"
                Case "FIO_UPOLNOMR1"
                    Flag = True
                    s1 = "Ф.И.О. уполномоченного лица резидента, наделенного правом первой подписи"
                Case "FIO_UPOLNOMR2"
                    Flag = True
                    s1 = "Ф.И.О. уполномоченного лица резидента, наделенного правом второй подписи"
                Case "D_DOPSOGL"
                    s1 = "Дата дополнительного соглашения"
                Case "N_DOPSOGL"
                    s1 = "Номер дополнительного соглашения"
                Case "D_PLAT"
                    s1 = "Дата осуществления платежа"
                Case "D_VOZV"
                    s1 = "Дата осуществления возрата заемн.средств"
                Case "D_PROC"
                    s1 = "Дата осуществления процентых платежей"
                ' Under ZAIM, SUM_PROC is taken by the loan-share caption before this line. Only
                ' other tables see the interest-payment wording.
                Case "SUM_PROC"
                    s1 = "Сумма процентных платежей в валюте цены контракта"
                Case "KODP"
                    s1 = "Код  срока погашения"
                Case "DREG"
                    s1 = "Дата регистрации в Банке"
                Case "INN"
                    s1 = "ИНН"
                Case "KPP"
                    s1 = "КПП"
                Case "OKPOR"
                    s1 = "Код ОКПО "
                Case "OGRN"
                    s1 = "Основной гос.регистрационный номер"
                Case "DGR"
                    s1 = "Дата внесения записи в гос.реестр"
                Case "DGREG"
                    s1 = "Дата гос.регистрации"
                Case "SUB"
                    s1 = "Субъект РФ"
                Case "REGION"
                    s1 = "Район"
                Case "CITY"
                    s1 = "Город"
                Case "PUNKT"
                    s1 = "Населенный пункт"
                Case "STREET"
                    s1 = "Улица"
                Case "HOUSE"
                    s1 = "Дом"
                Case "KORPUS"
                    s1 = "Корпус"
                Case "OFFICE"
                    s1 = "Офис (квартира)"
                Case "TEL"
                    s1 = "Телефон"
                Case "TELG"
                    s1 = "Телеграф"
                Case "E_MAIL"
                    s1 = "Адрес электронной почты"
                Case "FAX"
                    s1 = "Факс"
                Case "NSET"
                    s1 = "Сетевой номер Операциониста"
                Case "PRIM"
                    s1 = "Примечание"
                Case "PR_REZ"
                    s1 = "Статус резидент\нерезидент"
                Case "NAMER_S"
                    s1 = "Сокращённое наименование Клиента Банка"
                Case "KIO"
                    s1 = "КИО"
                Case "PLACE_GREG"
                    s1 = "Место государственной регистрации"
                ' PLACE_LOCATION, ADRESS and PLACE_LIVE_ADRESS all produce the same full-address
                ' caption. PLACE_LOCATION_ADRESS is a separate key with actual-location wording.
                Case "PLACE_LOCATION"
                    s1 = "Полный адрес местонахождения / места жительства"
                Case "ADRESS", "PLACE_LIVE_ADRESS"
                    s1 = "Полный адрес местонахождения / места жительства"
                Case "POST_ADRESS"
                    s1 = "Почтовый адрес"
                Case "PLACE_LOCATION_ADRESS"
                    s1 = "Полный адрес фактического нахождения / места пребывания"
                ' Each pair names the same identity-document field under two column spellings.
                ' Both spellings return one caption.
                Case "KOD_CERTIF", "ID_TYPE"
                    s1 = "Вид документа, удостоверяющего личность"
                Case "NUMBER_CERTIF", "ID_NUMBER"
                    s1 = "Номер документа, удостоверяющего личность"
                Case "ID_SERIA"
                    s1 = "Серия документа, удостоверяющего личность"
                Case "DATE_CERTIF", "ID_DATE"
                    s1 = "Дата выдачи документа, удостоверяющего личность"
                Case "NAME_ORG_CERTIF"
                    s1 = "Наименование органа, выдавшего документ, удостоверяющего личность"
                Case "SERVICE_OFFICE"
                    s1 = "Обслуживающий офис Банка"
                Case "FIO_OPER1"
                    s1 = "ФИО Операциониста 1"
                Case "FIO_OPER2"
                    s1 = "ФИО Операциониста 2"
                Case "OKATO"
                    s1 = "ОКАТО"
                Case "OGRNIP"
                    s1 = "ОГРН"
                Case "N_SCHET"
                    s1 = "Номер счета"
                Case "DIRECTION"
                    s1 = "Направление платежа"
                Case "KODOP"
                    s1 = "Код вида валютной операции"
                Case "VALP"
                    s1 = "Код валюты операции"
                ' Generic operation amount. Under ZAIM this name is intercepted earlier and
                ' returns the loan-amount caption instead.
                Case "SUMP"
                    s1 = "Сумма операции"
                Case "N_PS_OLD"
                    s1 = "Номер ПС,оформленного до 18 июня 2004 г"
                Case "D_REFER"
                    s1 = "Дата референса"
                Case "N_REFER"
                    s1 = "Номер референса"
                Case "D_VAL"
                    s1 = "Дата валютирования (дата зачисления (списания) денежных средств на корреспондентский счет)"
                Case "KOD_VAL"
                    s1 = "Код валюты корреспондентского счета"
                Case "SUM_VAL"
                    s1 = "Сумма в валюте корреспондентского счета"
                Case "VID_DIRECTION"
                    s1 = "Направление платежа для формы 0409402"
                Case "PRIM_USLUG"
                    s1 = "Примечание для формы 0409402"
                Case "PRIM_BANK"
                    s1 = "Примечание для нужд Банка"
                Case "D_REFER_FIRST"
                    s1 = "Первоначальная дата операции"
                Case "DIRECTION_FIRST"
                    s1 = "Первоначальное направление операции"
                Case "KODOP_FIRST"
                    s1 = "Код вида валютной операции первоначального платежа"
                Case "BIK_UPOLNOMB"
                    s1 = "БИК уполномоченного Банка, в котором открыт корреспондентский счёт иностранного банка"
                Case "D_SPR_PRED"
                    s1 = "Дата представления справки (для автоматических рекомендаций выявления нарушений 308-П)"
                Case "KONTR_SROK"
                    s1 = "Контрактный срок"
                Case "PR_CLOSE"
                    s1 = "Признак закрытия документа для коррекции"
                Case "PRIM_IN_PART_BANK_USLUG"
                    s1 = "Наименование иностранного банка, обслуживающего контрагента-нерезидента"
                Case "D_PRED"
                    s1 = "Дата заполнения"
                Case "D_PRED_BANK"
                    s1 = "Дата представления в Банк"
                Case "NPP"
                    s1 = "Номер по порядку"
                Case "KODD"
                    s1 = "Код вида документа"
                Case "N_GTD"
                    s1 = "Номер ТД"
                ' Generic correction flag for a document. OPLATA and SPR_VAL_OPR return their own
                ' variants first when those table names are passed.
                Case "KOR"
                    s1 = "Признак корректировки документа"
                Case "N_KOR"
                    Flag = True
                    s1 = "Порядковый номер корректировки документа"
                ' Generic country code. RAZRESH, IN_PART, OPLATA and SPR_CONFIRM each supply a
                ' more specific country caption before this fallback.
                Case "KODS"
                    s1 = "Код страны"
                Case "BIK"
                    s1 = "БИК"
                Case "SWIFT"
                    s1 = "СВИФТ"
                Case "HP"
                    s1 = "Код НР - для других банков-нерезидентов"
                Case "N_PS_MOD"
                    s1 = "Номер переоформления ПС"
                Case "D_PS_MOD"
                    s1 = "Дата переоформления ПС"
                Case "D_SIGN_PEREOF"
                    s1 = "Дата подписания документа-основания для переоформления ПС"
                ' Reached for D_PRED_PEREOF under any table except PS. Under PS the table-specific
                ' Case returns an empty caption instead.
                Case "D_PRED_PEREOF"
                    s1 = "Дата представления документов для переоформления ПС"
                Case "VID_KONTR"
                    s1 = "Вид контракта (договора)"
                Case "D_BEGIN"
                    s1 = "Дата вступления в силу"
                Case "PRIM_PREDMET"
                    s1 = "Предмет контракта (договора)"
                Case "PRIM_FIO_OTV"
                    s1 = "Ответственные лица"
                ' An empty column name returns an empty caption without showing the programmer
                ' message. Callers can therefore pass blank names silently.
                Case ""
                    s1 = ""
                ' Any unrecognised non-empty name shows a modal information box naming the column
                ' and blocks until it is dismissed. It then returns "", so the caller continues
                ' with a blank caption. For example, GetDescField("TYPE", "SCHET") lands here,
                ' because SCHET has no TYPE Case and the generic list has none either.
                Case Else
                    MsgBox("Отсутствует описание поля " & NameField & " в функции GetDescField.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Сообщение для программистов")
                    s1 = ""
            End Select
        End If

        ' s1 is always assigned at this point, either by the table-specific pass or by some Case
        ' of the generic pass, including the empty-name and unknown-name cases.
        Return s1

    End Function

End Module
