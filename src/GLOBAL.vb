' Holds the process-wide shared state that the rest of the program reads and writes: option
' switches, print settings, check flags, window geometry and scratch values passed between forms.
' Because it is a Module, every member is shared and can be used from any file without
' qualification, and each field initializer runs once, before the first use of any member. The
' only computed member is gPR_OTKAZ, which reads the current bank key each time it is called.
' Every other member is a plain field, so whichever code assigns last wins, and nothing here
' orders, locks or validates those writes.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports BCCAS.Bank

''' <summary>
''' The brackets are needed because Global is a reserved word in Visual Basic. Other code still
''' refers to the module as GLOBAL or uses its members unqualified.
''' </summary>
Module [GLOBAL]
#Region "   OT"
   ''' <summary>
   ''' Pairs one search string with an array of fill strings. In a new instance FillString is
   ''' Nothing, so it must be dimensioned before it is indexed. Because this is a structure, copying
   ''' an instance copies the array reference, so two copies share one array.
   ''' </summary>
   Public Structure StructFillTableWord
        Public Dim FindString As String
        Public Dim FillString() As String
    End Structure
    ' Структура содержит информацию о удаляемом слове из ОПИСАНИЕ, ДОП.СВЕД.
    Public Structure StructReplWord
        ''' <summary>
        ''' Both fields start as Nothing, not as an empty string. VB's = operator treats Nothing and
        ''' "" as equal, but calling a member such as Length on an unset field throws.
        ''' </summary>
        Public Dim FindString As String
        Public Dim ReplString As String
    End Structure
    ''' <summary>
    ''' Recomputed on every read rather than cached, so it follows any change to the current bank
    ''' key. It is True only when the key type equals KeyType.Otkaz; every other KeyType value gives
    ''' False.
    ''' </summary>
    Public ReadOnly Property gPR_OTKAZ As Boolean
        Get
            ' Nothing is stored; each access walks BCCAS.Current.Bank.Key again, so code that
            ' checks the flag in a loop reads the key each time.
            Return BCCAS.Current.Bank.Key.Type = BCCAS.Bank.KeyType.Otkaz
        End Get
    End Property
#End Region

#Region "TEXT GLOBAL"

   
    ''' <summary>
    ''' A type despite the g prefix; each instance bundles the settings for one print stream.
    ''' ITEM_NAME and ITEM_CHEKED start as Nothing, and nothing in the type ties their lengths
    ''' together. Code that walks them by a shared index must therefore size them alike, or the
    ''' shorter one throws IndexOutOfRangeException.
    ''' </summary>
    Public Structure gFileNameStreamPrint
        Public Dim ITEM_NAME() As String
        Public Dim ITEM_CHEKED() As Boolean
        ''' <summary>
        ''' There are seven free-text slots, FreeText1 to FreeText7, kept as separate fields rather
        ''' than an array, so each one is addressed by name and they cannot be looped over.
        ''' </summary>
        Public Dim FreeText1 As String
        Public Dim FreeText2 As String
        Public Dim FreeText3 As String
        Public Dim FreeText4 As String
        Public Dim FreeText5 As String
        Public Dim FreeText6 As String
        Public Dim FreeText7 As String
        ''' <summary>
        ''' BASE_NUMBER and UK are strings, so leading zeros or other text survive as entered.
        ''' </summary>
        Public Dim BASE_NUMBER As String
        Public Dim UK As String
        ''' <summary>
        ''' The date and time format selectors are Integers, so a fresh instance holds 0 for both.
        ''' What each code means is decided by the code that reads it.
        ''' </summary>
        Public Dim FORMAT_CURRENT_DATE As Integer
        Public Dim FORMAT_CURRENT_TIME As Integer
        ''' <summary>
        ''' UID is a string, Nothing until assigned.
        ''' </summary>
        Public Dim UID As String
    End Structure


    ''' <summary>
    ''' Has the same ITEM_NAME / ITEM_CHEKED arrays and seven free-text slots as
    ''' gFileNameStreamPrint, plus fields of its own. The two types share no base type, so a value
    ''' of one cannot be passed where the other is expected.
    ''' </summary>
    Public Structure gFileNameUVED
        Public Dim ITEM_NAME() As String
        Public Dim ITEM_CHEKED() As Boolean
        Public Dim FreeText1 As String
        Public Dim FreeText2 As String
        Public Dim FreeText3 As String
        Public Dim FreeText4 As String
        Public Dim FreeText5 As String
        Public Dim FreeText6 As String
        Public Dim FreeText7 As String
        ''' <summary>
        ''' PADL_NPP_CHEKED and NPP_COUNT_SYMBOLS sit side by side. The count is an Integer that
        ''' starts at 0 in a new instance.
        ''' </summary>
        Public Dim PADL_NPP_CHEKED As Boolean
        Public Dim NPP_COUNT_SYMBOLS As Integer
        ''' <summary>
        ''' FORMAT_D_REFER, FORMAT_CURRENT_DATE and FORMAT_D_OZHID are separate Integer selectors,
        ''' so each date field can carry its own format. All three are 0 until set.
        ''' </summary>
        Public Dim FORMAT_D_REFER As Integer
        Public Dim FORMAT_CURRENT_DATE As Integer
        Public Dim BASE_NUMBER As String
        ''' <summary>
        ''' INN, NAMER and E_MAIL are free strings with no length or format enforced by the type.
        ''' </summary>
        Public Dim INN As String
        Public Dim NAMER As String
        Public Dim E_MAIL As String
        Public Dim FORMAT_D_OZHID As Integer
    End Structure



    ''' <summary>
    ''' There is one logo string per document kind: PS, VBK, SPD and SVO. They match the suffixes
    ''' used by the gPath_LOGO_* fields in the print regions below but are separate variables, so
    ''' setting one does not change the other.
    ''' </summary>
    Public Dim gPR_LOGO_PS As String
    Public Dim gPR_LOGO_VBK As String
    Public Dim gPR_LOGO_SPD As String
    Public Dim gPR_LOGO_SVO As String
#End Region

#Region "Ошибки ПС МОД"


    ''' <summary>
    ''' Created at module initialization, so it is an empty DataSet rather than Nothing. The same
    ''' instance is shared by every caller, so tables added by one part of the program are seen by
    ''' all the others until they are removed.
    ''' </summary>
    Public DS_VIOLATIONS_PS_MOD As DataSet = New DataSet   'Справочник Ошибки, выявленные программой при проверках для МОД

#End Region

#Region "TUNER"

    ''' <summary>
    ''' Despite the bln prefix, every Tuner switch here is a String seeded with "7" or "0", so
    ''' checks must compare strings. Assigning a Boolean stores "True" or "False", which matches
    ''' neither seed value.
    ''' </summary>
    Public blnTunerOplataDAutoFillInPartner As String = "7" 'Автоматически заполнять сведения о ПАРТНЕРЕ по оплате (произвольный вид договора - форма оплата)
    ''' <summary>
    ''' This switch and the ones at 91 and 98 to 101 start at "0", while most of their neighbours
    ''' start at "7". A reset to defaults must restore each switch's own seed, not one shared value.
    ''' </summary>
    Public blnTunerOplataDAutoFillD_SPR_PRED As String = "0" 'Автоматически заполнять поле ДАТА ПРЕДОСТАВЛЕНИЯ СПРАВКИ 
    Public blnTunerOplataDAutoFillVID_USLUG As String = "7" 'Автоматически заполнять поле ВИДЫ УСЛУГ 
    Public blnTunerOplataDAutoFillRekvDogovor As String = "7" 'Автоматически заполнять Реквизиты договора
    Public blnTunerOplataDViewMsgEditPS As String = "7" 'Выводить сообщение при изменении ПС вне системы
    Public blnTunerOplataDViewMsgCHECK_D_END_PS As String = "7" 'Сообщать, если диапазон дат ПС пересекает срок окончания контракта
    Public blnTunerOplataDViewMsgCHECK_D_CLOSE_PS As String = "7" 'Сообщать, если дата ПС пересекает дату закрытия контракта
    Public blnTunerOplataDViewMsgCHECK_SUMK_PS As String = "7" 'Сообщать, если сумма ПС превышает сумму контракта
    Public blnTunerOplataDViewMsgCHECK_TYPE_SCHET As String = "0" 'Предупреждать о том, что ТИП СЧЕТА не соответствует контракту
    ''' <summary>
    ''' These warning switches are read independently of one another. Setting one does not change
    ''' any other, so a check gated by one switch stays in effect when its neighbours change.
    ''' </summary>
    Public blnTunerOplataDViewMsgCHECK_DIR_and_KODOP As String = "7" 'Предупреждать о несоответствии НАПРАВЛЕНИЯ ДВИЖЕНИЯ СРЕДСТВ и ПРИЗНАКА ПРОВОДКИ
    Public blnTunerOplataDViewMsgCHECK_D_PS As String = "7" 'Предупреждать о несоответствии ДАТЫ ПС рабочему дню
    Public blnTunerOplataDViewMsgKONTR_SROK As String = "7" 'Выводить сообщение при нарушении контрольного срока по предоставлению декларации о товарах/паспорта сделки
    Public blnTunerOplataDViewMsgIN_PART_BANK As String = "7" 'Предупреждать, если признак вх. паспорта сделки не попадает в тип принятых документов, а ПБ не указан
    Public blnTunerOplataDViewMsgCHECK_F2_R62_G3_DATE_PS As String = "7" 'Предупреждать, если ДАТА ПС не попадает в ДИАПАЗОН ДАТ (При  операциях без декларации - ПС)
    Public blnTunerOplataDViewMsgCHECK_SUM_LIMIT As String = "7" 'Предупреждать, если сумма ПС + сумма находящаяся СЕГОДНЯ в подчиненных ПС контракта более Суммы Контракта 
    Public blnTunerOplataDViewMsgCHECK_CUR_MONTH As String = "0" 'Предупреждать, если НЕ выполняется условие: Режим даты ПС 'Текущий месяц' И ДАТА ПС относится к текущему месяцу
    Public blnTunerOplataDViewMsgCHECK_00000 As String = "0" 'Предупреждать о передаче контракта на обслуживание в подразделение, не соответствующее коду признака проводки (несоответствии признака проводки коду транзакции)
    Public blnTunerOplataDViewMsgCHECK_D_SPR_PRED As String = "0" 'Предупреждать, если ДАТА ПРЕДОСТАВЛЕНИЯ СПРАВКИ ОТСУТСТВУЕТ, а в поле ВИД УСЛУГ ОТМЕЧЕН ВИД УСЛУГ 9.2
    Public blnTunerOplataDViewMsgCHECK_D_ACCEPT As String = "0" 'Предупреждать, если ДАТА, НАХОДЯЩАЯСЯ В ПОЛЕ №31 ДОСЬЕ, МЕНЬШЕ ДАТЫ ПС
    Public blnTunerOplataDViewMsgCHECK_402 As String = "7" 'Предупреждать, если в ПС по операциям системы ПВРФ выбрано выходное направление и ПРИЗНАКА ПРОВОДКИ начинающийся на ««402», а в контракте ПРИЗНАК ОПЕРАЦИИ заканчивающийся на «8» 
    ''' <summary>
    ''' The comment marks this as the switch for field duplication in PS. The per-field Double
    ''' switches that follow are separate variables, and nothing in this module links them to it, so
    ''' any such link lives in the code that reads them.
    ''' </summary>
    Public blnTunerOplataDDoublePS As String = "0" 'ДУБЛИРОВАНИЕ ПОЛЕЙ В ПС
    ''' <summary>
    ''' Each per-field duplicate switch starts at "0".
    ''' </summary>
    Public blnTunerOplataDDoubleDIRECTION As String = "0" 'Дублировать НАПРАВЛЕНИЕ ДВИЖЕНИЯ СРЕДСТВ
    Public blnTunerOplataDDoubleKODOP As String = "0" 'Дублировать ПРИЗНАК ПРОВОДКИ
    Public blnTunerOplataDDoubleVALP As String = "0" 'Дублировать ВАЛЮТА РАЗМЕЩЕНИЯ (ЗАКУПКИ) 
    Public blnTunerOplataDDoubleSUMP As String = "0" 'Дублировать СУММА В ВАЛЮТЕ РАЗМЕЩЕНИЯ (ЗАКУПКИ) 
    Public blnTunerOplataDDoubleVALK As String = "0" 'Дублировать ВАЛЮТА КОНТРАКТА/ДОПОЛНИТЕЛЬНОГО СОГЛАШЕНИЯ 
    Public blnTunerOplataDDoubleSUMK As String = "0" 'Дублировать СУММА В ВАЛЮТЕ КОНТРАКТА/ДОПОЛНИТЕЛЬНОГО СОГЛАШЕНИЯК Режим даты ПС 'Текущий месяц' И ДАТА ПС относится к текущему месяцу 
    Public blnTunerOplataDDoubleD_REFER As String = "0" 'Дублировать ЭКВИВАЛЕНТ НА ДАТУ ЗАЧИСЛЕНИЯ В РУБЛЯХ 
    Public blnTunerOplataDDoubleVID_USLUG As String = "0" 'Дублировать ВИДЫ УСЛУГ
    ''' <summary>
    ''' The SPR_CONFIRM switches reuse the same suffixes as the Oplata switches above
    ''' (CHECK_D_END_PS, CHECK_D_CLOSE_PS, CHECK_SUMK_PS, CHECK_D_PS) but are distinct variables.
    ''' Changing one family leaves the other as it was.
    ''' </summary>
    Public blnTunerSPR_CONFIRMDViewMsgCHECK_D_END_PS As String = "7" 'Сообщать, если диапазон дат СВО пересекает срок окончания контракта
    Public blnTunerSPR_CONFIRMDViewMsgCHECK_D_CLOSE_PS As String = "7" 'Сообщать, если дата СВО пересекает дату закрытия контракта
    Public blnTunerSPR_CONFIRMDViewMsgCHECK_SUMK_PS As String = "7" 'Сообщать, если сумма СВО превышает сумму контракта
    Public blnTunerSPR_CONFIRMDViewMsgCHECK_D_PS As String = "7" 'Предупреждать о несоответствии ДАТЫ СВО рабочему дню
    ''' <summary>
    ''' PR_NOT_CALC has no counterpart in the Oplata family and starts at "7".
    ''' </summary>
    Public blnTunerSPR_CONFIRMDViewMsgPR_NOT_CALC As String = "7" 'Предупреждать о том, что система не рассчитывает поля : ДАТА ЗАКРЫТИЯ РАСЧЕТОВ и ДАТА ОКОНЧАНИЯ ТК
    ''' <summary>
    ''' This is the SVO counterpart of the switch at 103. It is a separate variable, and nothing
    ''' here links it to the per-field SPR_CONFIRM Double switches that follow.
    ''' </summary>
    Public blnTunerSPR_CONFIRMDDoublePS As String = "0" 'ДУБЛИРОВАНИЕ ПОЛЕЙ В СВО
    ''' <summary>
    ''' The D_DOC, KODD and N_GTD duplicate switches exist only in this family, while VALP, SUMP,
    ''' VALK and SUMK appear in both.
    ''' </summary>
    Public blnTunerSPR_CONFIRMDDoubleD_DOC As String = "0" 'Дублировать ДАТА СОСТАВЛЕНИЯ ПОР/РАСП
    Public blnTunerSPR_CONFIRMDDoubleKODD As String = "0" 'Дублировать ВИД ДОКУМЕНТА
    Public blnTunerSPR_CONFIRMDDoubleDIRECTION As String = "0" 'Дублировать НАПРАВЛЕНИЕ ДВИЖЕНИЯ СРЕДСТВ
    Public blnTunerSPR_CONFIRMDDoubleN_GTD As String = "0" 'Дублировать НОМЕР ГТД/БАНК. ПЕРЕВОДА
    Public blnTunerSPR_CONFIRMDDoubleVALP As String = "0" 'Дублировать ВАЛЮТА РАЗМЕЩЕНИЯ
    Public blnTunerSPR_CONFIRMDDoubleSUMP As String = "0" 'Дублировать СУММА В ВАЛЮТЕ РАЗМЕЩЕНИЯ
    Public blnTunerSPR_CONFIRMDDoubleVALK As String = "0" 'Дублировать ВАЛЮТА КОНТРАКТА/ДОП.СОГЛ.
    Public blnTunerSPR_CONFIRMDDoubleSUMK As String = "0" 'Дублировать СУММА В ВАЛЮТЕ КОНТРАКТА/ДОП.СОГЛ.

#End Region


    ' Курсор вокруг надписей на форме становится жирным(TRUE) или тонким(FALSE) [опция 3130.Метки на формах жирным шрифтом]
    Public LabelsBold As Boolean = False

    ' Опция 3179. Заполнение поля «Дата принятия» для СПД: 
    ' Поле копируется в СПД из поля 31 (TRUE) или Поле не заполняется в СПД (FALSE) . Значение по умолчанию: FALSE
    Public gSPD_Fill_D_ACCEPT As Boolean = False


    ' Опция 3180. Заполнение поля «Дата принятия» для СВО:
    ' Поле копируется в СВО из поля 31 (TRUE) или Поле не заполняется в СВО (FALSE) . Значение по умолчанию: FALSE
    Public gSVO_Fill_D_ACCEPT As Boolean = False

    ''' <summary>
    ''' This is the only option in this part seeded with a non-numeric string.
    ''' </summary>
    Public gExpUKEP As String = "SIG"

#Region "НАСТРОЙКА ПЕЧАТИ СВО"

    ''' <summary>
    ''' All SPD print settings are Strings and are Nothing until loaded, including the flags
    ''' gPR_EP_SPD and gPR_NO_PODPIS_SPD.
    ''' </summary>
    Public Dim gPath_LOGO_SPD As String
    Public Dim gPR_EP_SPD As String
    Public Dim gPath_EP_SPD As String
    Public Dim gPR_NO_PODPIS_SPD As String
    Public Dim gPR_CUR_SET_SPD As String
    ''' <summary>
    ''' gTOP_SPD and gLEFT_SPD are kept as text, so any arithmetic on them needs a conversion first.
    ''' </summary>
    Public Dim gTOP_SPD As String
    Public Dim gLEFT_SPD As String

#End Region

#Region "Настройка печати по ПС"

    ''' <summary>
    ''' The signature switch is a real Boolean, unlike the String gPR_* settings beside it, and it
    ''' starts False.
    ''' </summary>
    Public Dim blnPrint_Podpis_PS As Boolean
    ''' <summary>
    ''' The PS block repeats the SPD layout field for field: logo path, EP flag, EP path,
    ''' no-signature flag, current-set flag, top and left, all as Strings.
    ''' </summary>
    Public Dim gPath_LOGO_PS As String
    Public Dim gPR_EP_PS As String
    Public Dim gPath_EP_PS As String
    Public Dim gPR_NO_PODPIS_PS As String
    Public Dim gPR_CUR_SET_PS As String
    Public Dim gTOP_PS As String
    Public Dim gLEFT_PS As String

#End Region

#Region "Настройка печати по СВО"

    ''' <summary>
    ''' The SVO block has the same shape as the PS block, with its own Boolean signature switch and
    ''' seven String settings.
    ''' </summary>
    Public Dim blnPrint_Podpis_SPR_VO As Boolean
    Public Dim gPath_LOGO_SVO As String
    Public Dim gPR_EP_SVO As String
    Public Dim gPath_EP_SVO As String
    Public Dim gPR_NO_PODPIS_SVO As String
    Public Dim gPR_CUR_SET_SVO As String
    Public Dim gTOP_SVO As String
    Public Dim gLEFT_SVO As String

#End Region

#Region "Настройка печати по ПВРФ"

    ''' <summary>
    ''' The PVRF settings consist only of this signature switch; no logo, EP or offset fields are
    ''' declared for it here.
    ''' </summary>
    Public Dim blnPrint_Podpis_SPR_PVRF As Boolean

#End Region

#Region "Настройка печати по СПД"

    ''' <summary>
    ''' The SPD signature switch lives apart from the SPD String settings above.
    ''' </summary>
    Public Dim blnPrint_Podpis_SPR_PD As Boolean

#End Region

#Region "Настройка печати по ВБК"

    ''' <summary>
    ''' The VBK block has three extra Boolean switches beyond the common shape (page number, PS
    ''' number and TELEX), all False until set.
    ''' </summary>
    Public Dim blnPrint_Podpis_VBK As Boolean
    Public Dim blnPrint_N_Page As Boolean
    Public Dim blnPrint_N_PS As Boolean
    Public Dim blnPrint_TELEX As Boolean
    ''' <summary>
    ''' These String settings mirror the PS and SVO blocks and are Nothing until loaded.
    ''' </summary>
    Public Dim gPath_LOGO_VBK As String
    Public Dim gPR_EP_VBK As String
    Public Dim gPath_EP_VBK As String
    Public Dim gPR_NO_PODPIS_VBK As String
    Public Dim gPR_CUR_SET_VBK As String
    Public Dim gTOP_VBK As String
    Public Dim gLEFT_VBK As String
#End Region

    ''' <summary>
    ''' Neither field has an initializer; VB's Boolean default makes both start False.
    ''' </summary>
    Public blnPrintPS_1713U As Boolean
    Public blnPrintVBK_2080U As Boolean

    ''' <summary>
    ''' Both VBK text values are Nothing until assigned. The confirmation switch next to them starts
    ''' False.
    ''' </summary>
    Public Dim sDOLVBK As String
    Public Dim sFIOVBK As String
    Public Dim blnConfirm_Podpis_VBK As Boolean

    ''' <summary>
    ''' Each check has an AUTO and a HANDE flag that are independent variables, and nothing here
    ''' stops both being True at once. The explicit False matches the Boolean default, so every flag
    ''' in this run starts off.
    ''' </summary>
    Public Dim bln79_1_AUTO As Boolean = False
    Public Dim bln79_1_HANDE As Boolean = False

    Public Dim bln79_2_AUTO As Boolean = False
    Public Dim bln79_2_HANDE As Boolean = False

    ''' <summary>
    ''' The 2433 and 1681 checks have only a base AUTO/HANDE pair, with no SPR or OPL variants.
    ''' </summary>
    Public Dim bln2433_3_V_AUTO As Boolean = False
    Public Dim bln2433_3_V_HANDE As Boolean = False

    Public Dim bln2433_4_A_AUTO As Boolean = False
    Public Dim bln2433_4_A_HANDE As Boolean = False

    Public Dim bln1681_1_B_AUTO As Boolean = False
    Public Dim bln1681_1_B_HANDE As Boolean = False

    ''' <summary>
    ''' For the 181 checks in this range, each number comes in three forms: base, _SPR and _OPL,
    ''' each with its own AUTO and HANDE. That gives six flags per number, and a caller must set the
    ''' variant that matches the document it is handling.
    ''' </summary>
    Public Dim bln181_2_1_AUTO As Boolean = False
    Public Dim bln181_2_1_HANDE As Boolean = False

    Public Dim bln181_2_1_SPR_AUTO As Boolean = False
    Public Dim bln181_2_1_SPR_HANDE As Boolean = False

    Public Dim bln181_2_1_OPL_AUTO As Boolean = False
    Public Dim bln181_2_1_OPL_HANDE As Boolean = False

    ''' <summary>
    ''' The 181_2_20, 2_22, 2_23 and 2_24 groups repeat the same six-flag shape as 181_2_1.
    ''' </summary>
    Public Dim bln181_2_20_AUTO As Boolean = False
    Public Dim bln181_2_20_HANDE As Boolean = False

    Public Dim bln181_2_20_SPR_AUTO As Boolean = False
    Public Dim bln181_2_20_SPR_HANDE As Boolean = False

    Public Dim bln181_2_20_OPL_AUTO As Boolean = False
    Public Dim bln181_2_20_OPL_HANDE As Boolean = False

    Public Dim bln181_2_22_AUTO As Boolean = False
    Public Dim bln181_2_22_HANDE As Boolean = False

    Public Dim bln181_2_22_SPR_AUTO As Boolean = False
    Public Dim bln181_2_22_SPR_HANDE As Boolean = False

    Public Dim bln181_2_22_OPL_AUTO As Boolean = False
    Public Dim bln181_2_22_OPL_HANDE As Boolean = False

    Public Dim bln181_2_23_AUTO As Boolean = False
    Public Dim bln181_2_23_HANDE As Boolean = False

    Public Dim bln181_2_23_SPR_AUTO As Boolean = False
    Public Dim bln181_2_23_SPR_HANDE As Boolean = False

    Public Dim bln181_2_23_OPL_AUTO As Boolean = False
    Public Dim bln181_2_23_OPL_HANDE As Boolean = False

    Public Dim bln181_2_24_AUTO As Boolean = False
    Public Dim bln181_2_24_HANDE As Boolean = False

    Public Dim bln181_2_24_SPR_AUTO As Boolean = False
    Public Dim bln181_2_24_SPR_HANDE As Boolean = False

    Public Dim bln181_2_24_OPL_AUTO As Boolean = False
    Public Dim bln181_2_24_OPL_HANDE As Boolean = False


    ''' <summary>
    ''' The 181_5_7_1 to 181_5_7_4 groups have the full six flags; from 181_5_7_5 on, only the base
    ''' pair exists.
    ''' </summary>
    Public Dim bln181_5_7_1_AUTO As Boolean = False
    Public Dim bln181_5_7_1_HANDE As Boolean = False

    Public Dim bln181_5_7_1_SPR_AUTO As Boolean = False
    Public Dim bln181_5_7_1_SPR_HANDE As Boolean = False

    Public Dim bln181_5_7_1_OPL_AUTO As Boolean = False
    Public Dim bln181_5_7_1_OPL_HANDE As Boolean = False

    Public Dim bln181_5_7_2_AUTO As Boolean = False
    Public Dim bln181_5_7_2_HANDE As Boolean = False

    Public Dim bln181_5_7_2_SPR_AUTO As Boolean = False
    Public Dim bln181_5_7_2_SPR_HANDE As Boolean = False

    Public Dim bln181_5_7_2_OPL_AUTO As Boolean = False
    Public Dim bln181_5_7_2_OPL_HANDE As Boolean = False

    Public Dim bln181_5_7_3_AUTO As Boolean = False
    Public Dim bln181_5_7_3_HANDE As Boolean = False

    Public Dim bln181_5_7_3_SPR_AUTO As Boolean = False
    Public Dim bln181_5_7_3_SPR_HANDE As Boolean = False

    Public Dim bln181_5_7_3_OPL_AUTO As Boolean = False
    Public Dim bln181_5_7_3_OPL_HANDE As Boolean = False

    Public Dim bln181_5_7_4_AUTO As Boolean = False
    Public Dim bln181_5_7_4_HANDE As Boolean = False

    Public Dim bln181_5_7_4_SPR_AUTO As Boolean = False
    Public Dim bln181_5_7_4_SPR_HANDE As Boolean = False

    Public Dim bln181_5_7_4_OPL_AUTO As Boolean = False
    Public Dim bln181_5_7_4_OPL_HANDE As Boolean = False

    ''' <summary>
    ''' From here through 181_8_8, each check has only the base AUTO/HANDE pair, so there are no
    ''' _SPR or _OPL names to set.
    ''' </summary>
    Public Dim bln181_5_7_5_AUTO As Boolean = False
    Public Dim bln181_5_7_5_HANDE As Boolean = False

    Public Dim bln181_5_7_6_AUTO As Boolean = False
    Public Dim bln181_5_7_6_HANDE As Boolean = False

    Public Dim bln181_5_7_7_AUTO As Boolean = False
    Public Dim bln181_5_7_7_HANDE As Boolean = False

    Public Dim bln181_5_7_8_AUTO As Boolean = False
    Public Dim bln181_5_7_8_HANDE As Boolean = False

    Public Dim bln181_5_10_AUTO As Boolean = False
    Public Dim bln181_5_10_HANDE As Boolean = False

    Public Dim bln181_7_4_AUTO As Boolean = False
    Public Dim bln181_7_4_HANDE As Boolean = False

    Public Dim bln181_7_8_AUTO As Boolean = False
    Public Dim bln181_7_8_HANDE As Boolean = False

    Public Dim bln181_7_9_AUTO As Boolean = False
    Public Dim bln181_7_9_HANDE As Boolean = False

    Public Dim bln181_8_2_1_AUTO As Boolean = False
    Public Dim bln181_8_2_1_HANDE As Boolean = False

    Public Dim bln181_8_2_2_AUTO As Boolean = False
    Public Dim bln181_8_2_2_HANDE As Boolean = False

    Public Dim bln181_8_7_AUTO As Boolean = False
    Public Dim bln181_8_7_HANDE As Boolean = False

    Public Dim bln181_8_8_AUTO As Boolean = False
    Public Dim bln181_8_8_HANDE As Boolean = False

    ''' <summary>
    ''' The 181_10_x groups return to the six-flag shape: base, _SPR and _OPL, each with AUTO and
    ''' HANDE.
    ''' </summary>
    Public Dim bln181_10_2_5_AUTO As Boolean = False
    Public Dim bln181_10_2_5_HANDE As Boolean = False

    Public Dim bln181_10_2_5_SPR_AUTO As Boolean = False
    Public Dim bln181_10_2_5_SPR_HANDE As Boolean = False

    Public Dim bln181_10_2_5_OPL_AUTO As Boolean = False
    Public Dim bln181_10_2_5_OPL_HANDE As Boolean = False

    Public Dim bln181_10_4_AUTO As Boolean = False
    Public Dim bln181_10_4_HANDE As Boolean = False

    Public Dim bln181_10_4_SPR_AUTO As Boolean = False
    Public Dim bln181_10_4_SPR_HANDE As Boolean = False

    Public Dim bln181_10_4_OPL_AUTO As Boolean = False
    Public Dim bln181_10_4_OPL_HANDE As Boolean = False

    Public Dim bln181_10_5_AUTO As Boolean = False
    Public Dim bln181_10_5_HANDE As Boolean = False

    Public Dim bln181_10_5_SPR_AUTO As Boolean = False
    Public Dim bln181_10_5_SPR_HANDE As Boolean = False

    Public Dim bln181_10_5_OPL_AUTO As Boolean = False
    Public Dim bln181_10_5_OPL_HANDE As Boolean = False

    Public Dim bln181_10_11_AUTO As Boolean = False
    Public Dim bln181_10_11_HANDE As Boolean = False

    Public Dim bln181_10_11_SPR_AUTO As Boolean = False
    Public Dim bln181_10_11_SPR_HANDE As Boolean = False

    Public Dim bln181_10_11_OPL_AUTO As Boolean = False
    Public Dim bln181_10_11_OPL_HANDE As Boolean = False

    Public Dim bln181_10_13_AUTO As Boolean = False
    Public Dim bln181_10_13_HANDE As Boolean = False

    Public Dim bln181_10_13_SPR_AUTO As Boolean = False
    Public Dim bln181_10_13_SPR_HANDE As Boolean = False

    Public Dim bln181_10_13_OPL_AUTO As Boolean = False
    Public Dim bln181_10_13_OPL_HANDE As Boolean = False

    ''' <summary>
    ''' 181_12_1 has only the base pair. 181_14_2 after it has all six flags again.
    ''' </summary>
    Public Dim bln181_12_1_AUTO As Boolean = False
    Public Dim bln181_12_1_HANDE As Boolean = False

    Public Dim bln181_14_2_AUTO As Boolean = False
    Public Dim bln181_14_2_HANDE As Boolean = False

    Public Dim bln181_14_2_SPR_AUTO As Boolean = False
    Public Dim bln181_14_2_SPR_HANDE As Boolean = False

    Public Dim bln181_14_2_OPL_AUTO As Boolean = False
    Public Dim bln181_14_2_OPL_HANDE As Boolean = False

    ''' <summary>
    ''' The 173_19_1 checks have an AUTO flag only; this module declares no HANDE counterpart for
    ''' any of them.
    ''' </summary>
    Public Dim bln173_19_1_1_AUTO As Boolean = False

    Public Dim bln173_19_1_2_AUTO As Boolean = False

    Public Dim bln173_19_1_3_AUTO As Boolean = False

    ''' <summary>
    ''' From here the 138, 117 and 258 AUTO flags are declared as one run, and their HANDE
    ''' counterparts follow later as a second run. Adding a check means adding its name in both
    ''' places.
    ''' </summary>
    Public Dim bln138_2_3_AUTO As Boolean = False

    Public Dim bln138_2_5_AUTO As Boolean = False

    Public Dim bln138_2_6_AUTO As Boolean = False

    Public Dim bln138_2_9_AUTO As Boolean = False

    Public Dim bln138_3_8_AUTO As Boolean = False

    Public Dim bln138_3_10_AUTO As Boolean = False

    Public Dim bln138_3_11_AUTO As Boolean = False

    Public Dim bln138_3_15_AUTO As Boolean = False

    ''' <summary>
    ''' 138_6_5_1 through 138_6_5_7 are seven sibling flags; only the first three also get _SPR and
    ''' _OPL variants further down.
    ''' </summary>
    Public Dim bln138_6_5_1_AUTO As Boolean = False

    Public Dim bln138_6_5_2_AUTO As Boolean = False

    Public Dim bln138_6_5_3_AUTO As Boolean = False

    Public Dim bln138_6_5_4_AUTO As Boolean = False

    Public Dim bln138_6_5_5_AUTO As Boolean = False

    Public Dim bln138_6_5_6_AUTO As Boolean = False

    Public Dim bln138_6_5_7_AUTO As Boolean = False

    Public Dim bln138_6_12_1_AUTO As Boolean = False

    Public Dim bln138_6_12_4_AUTO As Boolean = False

    Public Dim bln138_8_4_AUTO As Boolean = False

    Public Dim bln138_8_8_AUTO As Boolean = False

    Public Dim bln138_9_1_2_AUTO As Boolean = False

    Public Dim bln138_9_2_1_AUTO As Boolean = False

    Public Dim bln138_9_2_2_AUTO As Boolean = False

    Public Dim bln138_9_7_AUTO As Boolean = False

    Public Dim bln138_9_8_AUTO As Boolean = False

    Public Dim bln138_11_10_AUTO As Boolean = False

    Public Dim bln138_12_5_AUTO As Boolean = False

    Public Dim bln138_12_6_AUTO As Boolean = False

    Public Dim bln138_14_2_AUTO As Boolean = False

    Public Dim bln138_16_3_AUTO As Boolean = False

    ''' <summary>
    ''' The 117 and 258 numbers are interleaved with 138 rather than grouped. 117_2_4 appears after
    ''' the 258 flags.
    ''' </summary>
    Public Dim bln117_1_3_AUTO As Boolean = False

    Public Dim bln117_3_14_AUTO As Boolean = False

    Public Dim bln117_3_15_AUTO As Boolean = False

    Public Dim bln117_4_10_AUTO As Boolean = False

    Public Dim bln258_2_4_AUTO As Boolean = False

    Public Dim bln258_2_7_AUTO As Boolean = False

    Public Dim bln258_2_17_AUTO As Boolean = False

    Public Dim bln117_2_4_AUTO As Boolean = False

    ''' <summary>
    ''' _SPR and _OPL AUTO variants exist only for part of the 138 list: 2_3, 2_5, 2_6, 2_9, 3_8,
    ''' 3_10, 3_11, 3_15, 6_5_1 to 6_5_3, 11_10, 12_5, 12_6 and 16_3. 138_6_5_4 to 6_5_7, 6_12_x,
    ''' 8_x, 9_x and 14_2 have none.
    ''' </summary>
    Public Dim bln138_2_3_SPR_AUTO As Boolean = False
    Public Dim bln138_2_3_OPL_AUTO As Boolean = False

    Public Dim bln138_2_5_SPR_AUTO As Boolean = False
    Public Dim bln138_2_5_OPL_AUTO As Boolean = False

    Public Dim bln138_2_6_SPR_AUTO As Boolean = False
    Public Dim bln138_2_6_OPL_AUTO As Boolean = False

    Public Dim bln138_2_9_SPR_AUTO As Boolean = False
    Public Dim bln138_2_9_OPL_AUTO As Boolean = False

    Public Dim bln138_3_8_SPR_AUTO As Boolean = False
    Public Dim bln138_3_8_OPL_AUTO As Boolean = False

    Public Dim bln138_3_10_SPR_AUTO As Boolean = False
    Public Dim bln138_3_10_OPL_AUTO As Boolean = False

    Public Dim bln138_3_11_SPR_AUTO As Boolean = False
    Public Dim bln138_3_11_OPL_AUTO As Boolean = False

    Public Dim bln138_3_15_SPR_AUTO As Boolean = False
    Public Dim bln138_3_15_OPL_AUTO As Boolean = False

    Public Dim bln138_6_5_1_SPR_AUTO As Boolean = False
    Public Dim bln138_6_5_1_OPL_AUTO As Boolean = False

    Public Dim bln138_6_5_2_SPR_AUTO As Boolean = False
    Public Dim bln138_6_5_2_OPL_AUTO As Boolean = False

    Public Dim bln138_6_5_3_SPR_AUTO As Boolean = False
    Public Dim bln138_6_5_3_OPL_AUTO As Boolean = False

    Public Dim bln138_11_10_SPR_AUTO As Boolean = False
    Public Dim bln138_11_10_OPL_AUTO As Boolean = False

    Public Dim bln138_12_5_SPR_AUTO As Boolean = False
    Public Dim bln138_12_5_OPL_AUTO As Boolean = False

    Public Dim bln138_12_6_SPR_AUTO As Boolean = False
    Public Dim bln138_12_6_OPL_AUTO As Boolean = False

    Public Dim bln138_16_3_SPR_AUTO As Boolean = False
    Public Dim bln138_16_3_OPL_AUTO As Boolean = False

    ''' <summary>
    ''' Only 117_1_3, 258_2_7 and 117_2_4 get _SPR and _OPL variants among the 117 and 258 checks.
    ''' </summary>
    Public Dim bln117_1_3_SPR_AUTO As Boolean = False
    Public Dim bln117_1_3_OPL_AUTO As Boolean = False

    Public Dim bln258_2_7_SPR_AUTO As Boolean = False
    Public Dim bln258_2_7_OPL_AUTO As Boolean = False

    Public Dim bln117_2_4_SPR_AUTO As Boolean = False
    Public Dim bln117_2_4_OPL_AUTO As Boolean = False

    ''' <summary>
    ''' This is the only String in the long run of check flags. It is seeded with "0", so it is
    ''' compared as text, not as a Boolean.
    ''' </summary>
    Public Dim str117_1_3_DIRECTION_AUTO As String = "0"

    ''' <summary>
    ''' The HANDE counterparts of the 117 and 258 AUTO flags start here, in a different order from
    ''' the AUTO run (117_2_4 last among the base flags).
    ''' </summary>
    Public Dim bln117_1_3_HANDE As Boolean = False

    Public Dim bln117_3_14_HANDE As Boolean = False

    Public Dim bln117_3_15_HANDE As Boolean = False

    Public Dim bln117_4_10_HANDE As Boolean = False

    Public Dim bln258_2_4_HANDE As Boolean = False

    Public Dim bln258_2_7_HANDE As Boolean = False

    Public Dim bln258_2_17_HANDE As Boolean = False

    Public Dim bln117_2_4_HANDE As Boolean = False

    ''' <summary>
    ''' These HANDE _SPR/_OPL pairs cover the same three checks as the AUTO pairs at 531 to 538.
    ''' </summary>
    Public Dim bln117_1_3_SPR_HANDE As Boolean = False
    Public Dim bln117_1_3_OPL_HANDE As Boolean = False

    Public Dim bln117_2_4_SPR_HANDE As Boolean = False
    Public Dim bln117_2_4_OPL_HANDE As Boolean = False

    Public Dim bln258_2_7_SPR_HANDE As Boolean = False
    Public Dim bln258_2_7_OPL_HANDE As Boolean = False

    ''' <summary>
    ''' The base HANDE flags for 138 follow the same order as the AUTO run at 412 to 468, one for
    ''' each AUTO flag there.
    ''' </summary>
    Public Dim bln138_2_3_HANDE As Boolean = False

    Public Dim bln138_2_5_HANDE As Boolean = False

    Public Dim bln138_2_6_HANDE As Boolean = False

    Public Dim bln138_2_9_HANDE As Boolean = False

    Public Dim bln138_3_8_HANDE As Boolean = False

    Public Dim bln138_3_10_HANDE As Boolean = False

    Public Dim bln138_3_11_HANDE As Boolean = False

    Public Dim bln138_3_15_HANDE As Boolean = False

    Public Dim bln138_6_5_1_HANDE As Boolean = False

    Public Dim bln138_6_5_2_HANDE As Boolean = False

    Public Dim bln138_6_5_3_HANDE As Boolean = False

    Public Dim bln138_6_5_4_HANDE As Boolean = False

    Public Dim bln138_6_5_5_HANDE As Boolean = False

    Public Dim bln138_6_5_6_HANDE As Boolean = False

    Public Dim bln138_6_5_7_HANDE As Boolean = False

    Public Dim bln138_6_12_1_HANDE As Boolean = False

    Public Dim bln138_6_12_4_HANDE As Boolean = False

    Public Dim bln138_8_4_HANDE As Boolean = False

    Public Dim bln138_8_8_HANDE As Boolean = False

    Public Dim bln138_9_1_2_HANDE As Boolean = False

    Public Dim bln138_9_2_1_HANDE As Boolean = False

    Public Dim bln138_9_2_2_HANDE As Boolean = False

    Public Dim bln138_9_7_HANDE As Boolean = False

    Public Dim bln138_9_8_HANDE As Boolean = False

    Public Dim bln138_11_10_HANDE As Boolean = False

    Public Dim bln138_12_5_HANDE As Boolean = False

    Public Dim bln138_12_6_HANDE As Boolean = False

    Public Dim bln138_14_2_HANDE As Boolean = False

    Public Dim bln138_16_3_HANDE As Boolean = False

    ''' <summary>
    ''' The _SPR/_OPL HANDE flags cover the same fifteen 138 checks as the AUTO variants at 486 to
    ''' 529, so each AUTO variant has exactly one HANDE partner.
    ''' </summary>
    Public Dim bln138_2_3_SPR_HANDE As Boolean = False
    Public Dim bln138_2_3_OPL_HANDE As Boolean = False

    Public Dim bln138_2_5_SPR_HANDE As Boolean = False
    Public Dim bln138_2_5_OPL_HANDE As Boolean = False

    Public Dim bln138_2_6_SPR_HANDE As Boolean = False
    Public Dim bln138_2_6_OPL_HANDE As Boolean = False

    Public Dim bln138_2_9_SPR_HANDE As Boolean = False
    Public Dim bln138_2_9_OPL_HANDE As Boolean = False

    Public Dim bln138_3_8_SPR_HANDE As Boolean = False
    Public Dim bln138_3_8_OPL_HANDE As Boolean = False

    Public Dim bln138_3_10_SPR_HANDE As Boolean = False
    Public Dim bln138_3_10_OPL_HANDE As Boolean = False

    Public Dim bln138_3_11_SPR_HANDE As Boolean = False
    Public Dim bln138_3_11_OPL_HANDE As Boolean = False

    Public Dim bln138_3_15_SPR_HANDE As Boolean = False
    Public Dim bln138_3_15_OPL_HANDE As Boolean = False

    Public Dim bln138_6_5_1_SPR_HANDE As Boolean = False
    Public Dim bln138_6_5_1_OPL_HANDE As Boolean = False

    Public Dim bln138_6_5_2_SPR_HANDE As Boolean = False
    Public Dim bln138_6_5_2_OPL_HANDE As Boolean = False

    Public Dim bln138_6_5_3_SPR_HANDE As Boolean = False
    Public Dim bln138_6_5_3_OPL_HANDE As Boolean = False

    Public Dim bln138_11_10_SPR_HANDE As Boolean = False
    Public Dim bln138_11_10_OPL_HANDE As Boolean = False

    Public Dim bln138_12_5_SPR_HANDE As Boolean = False
    Public Dim bln138_12_5_OPL_HANDE As Boolean = False

    Public Dim bln138_12_6_SPR_HANDE As Boolean = False
    Public Dim bln138_12_6_OPL_HANDE As Boolean = False

    Public Dim bln138_16_3_SPR_HANDE As Boolean = False
    Public Dim bln138_16_3_OPL_HANDE As Boolean = False

    ''' <summary>
    ''' Window size, position and state are stored as Strings and are Nothing until set, so they
    ''' need a conversion before use as numbers. The name sStartWight is spelled as declared.
    ''' </summary>
    Public sStartWight As String
    Public sStartHeight As String
    Public s_Top As String
    Public s_Left As String
    Public s_WinStatus As String
   

    'Переменные для работы выбора преимущество резидента в даталоге
    Public ABN_RESIDENT_ID As Integer
    ''' <summary>
    ''' All ABN_* fields are Strings except the two Integer IDs and the two Boolean flags further
    ''' down. Sums and dates carried here are therefore text that the reader converts. A 0 ID is
    ''' indistinguishable from an ID that was never set.
    ''' </summary>
    Public ABN_PARTNER_ID As Integer
    Public ABN_N_KONTR As String 'логические имена для загрузки в речную таблицу
    Public ABN_D_KONTR As String
    Public ABN_KVALK As String
    Public ABN_SUMK As String
    Public ABN_D_END As String
    ''' <summary>
    ''' ABN_R3_G7 has no F1 or F2 prefix, unlike its neighbours, so it is a single value rather than
    ''' one of a pair.
    ''' </summary>
    Public ABN_R3_G7 As String
    Public ABN_F1_R3_G8 As String
    Public ABN_F1_R3_G9 As String
    Public ABN_F1_R3_G10 As String
    Public ABN_F1_R61_USL As String
    Public ABN_F1_R62_SROK As String
    Public ABN_F2_R3_G8 As String
    Public ABN_F2_R3_G9 As String
    Public ABN_F2_R3_G10 As String
    ''' <summary>
    ''' The F2_R61, F2_R65, F2_R66 and F2_R67 fields have no F1 counterparts; only the R3_G8 to G10
    ''' columns exist for both F1 and F2.
    ''' </summary>
    Public ABN_F2_R61_G1 As String
    Public ABN_F2_R61_G2 As String
    Public ABN_F2_R61_G3 As String
    Public ABN_F2_R61_G4 As String
    Public ABN_F2_R65_MFK As String
    Public ABN_F2_R65_EBRR As String
    Public ABN_F2_R65_MB As String
    Public ABN_F2_R65_DMFO As String
    Public ABN_F2_R65_KRED As String
    Public ABN_F2_R66_INVEST As String
    Public ABN_F2_R67_SUM As String
    ''' <summary>
    ''' The address fields, from ABN_SUB down to ABN_OFFICE, are separate strings, so an address is
    ''' assembled piece by piece rather than held as one value.
    ''' </summary>
    Public ABN_NAMER As String
    Public ABN_INN As String
    Public ABN_KPP As String
    Public ABN_OGRN As String
    Public ABN_DGR As String
    Public ABN_SUB As String
    Public ABN_REGION As String
    Public ABN_CITY As String
    Public ABN_PUNKT As String
    Public ABN_STREET As String
    Public ABN_HOUSE As String
    Public ABN_KORPUS As String
    Public ABN_OFFICE As String
    Public ABN_VID_USLUG As String
    ''' <summary>
    ''' These are the only two Boolean fields in the ABN group. Both start False, and they are
    ''' independent of each other.
    ''' </summary>
    Public ABN_FLAG_ADD_PS As Boolean
    Public ABN_FLAG_ADD_NEXT_PS As Boolean
    Public ABN_N_PS As String
    Public ABN_TYPE_PS As String
    ''' <summary>
    ''' The three _DR values are kept as text, like the rest of the group.
    ''' </summary>
    Public ABN_D_CLOSE_DR As String
    Public ABN_SALDO_SUMK_DR As String
    Public ABN_SALDO_VALK_DR As String

    ''' <summary>
    ''' These Add and VIOLATION flags are plain Booleans that start False. ZadolCount is an Integer
    ''' that starts at 0.
    ''' </summary>
    Public TunerR3Add As Boolean
    Public Tuner664Add As Boolean
    Public TunerR1R2Add As Boolean
    Public VIOLATION_ADD As Boolean
    Public VIOLATION_EDIT As Boolean
    Public ZadolCount As Integer

    ' 3-ий раздел
    Public TunerR3D_Year As String
    ''' <summary>
    ''' The year and month for the third-section statistics are held as Strings, not as a Date.
    ''' </summary>
    Public TunerR3D_Month As String

    'Статистика по формам БК по 1 и 2 типам платежей МГС
    Public Count_F665_R3_TUNER As Integer
    ''' <summary>
    ''' Both statistics counters start at 0 and are shared, so every increment from any caller adds
    ''' to the same total.
    ''' </summary>
    Public Count_F665_2_TUNER As Integer


    'Статистика по формам БК
    Public TunerR1R2D_Year As String
    ''' <summary>
    ''' Each statistics block has its own year, month and counter; changing the R1R2 period does not
    ''' touch the 664 period.
    ''' </summary>
    Public TunerR1R2D_Month As String
    Public Tuner664_Year As String
    Public Tuner664_Month As String
    ''' <summary>
    ''' This counter starts at 0, separate from the two counters above.
    ''' </summary>
    Public Count_664_TUNER As Integer

    'Переменные краткосрочного кредита из контракта
    Public strKREDIT_D_BEG As String
    ''' <summary>
    ''' The credit values taken from the contract are all Strings, including the sum, and are
    ''' Nothing until a contract is loaded.
    ''' </summary>
    Public strKREDIT_VALK As String
    Public strKREDIT_SUMK As String
    Public strKREDIT_KODOP As String

    ''' <summary>
    ''' This is an Integer that starts at 0.
    ''' </summary>
    Public MOD_ID_V As Integer

    ''' <summary>
    ''' The PS and VBK variants of the GR31 print switch are independent and both start False.
    ''' </summary>
    Public blnPrint_GR31PS_N_DOPSOGL As Boolean = False
    Public blnPrint_GR31VBK_N_DOPSOGL As Boolean = False

    ''' <summary>
    ''' These switches have no initializer, so all three start False.
    ''' </summary>
    Public blnOpenFormAtCopy As Boolean
    Public blnCopyU_ISB_ID As Boolean
    Public blnAutoFillSwiftXXX As Boolean
    ''' <summary>
    ''' sPrint_Text and sDATEVBK start as "" rather than Nothing, so calling Length on them is valid
    ''' even before any assignment.
    ''' </summary>
    Public sPrint_Text As String = ""
    Public sDATEVBK As String = ""
    ''' <summary>
    ''' This print switch starts False.
    ''' </summary>
    Public blnPrintDuplex As Boolean

    ''' <summary>
    ''' It is held as a String, so comparisons use "0", "1" or "2". The default "2" selects the
    ''' behaviour that the comment lists last.
    ''' </summary>
    Public PS_62_RECALC As String = "2" '0-использовать форму счета 15622, 1-15622 только пересчет рублей, 2 - всегда открывать форму счета 
    ''' <summary>
    ''' The default is "", not "0". In a VB string comparison "" does not equal "0", so until this
    ''' is assigned it does not select the stream type that the comment marks as 0.
    ''' </summary>
    Public StreamPrintPSandVBKType As String = "" 'тип потока вывода данных ПС (0-прямой)
    ''' <summary>
    ''' This switch starts False.
    ''' </summary>
    Public blnPrintVBKAllDopSogl As Boolean


End Module
