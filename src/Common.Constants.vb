' Collects helpers and fixed values shared across the program. These include a date-entry
' validator that normalises a TextBox to dd.MM.yyyy, a value structure of counters, and regulation
' cut-over dates kept both as dd.MM.yyyy strings and as DateTime fields. The rest are integer
' layout constants, message templates, and parallel lists of closure codes with their
' descriptions. GetVKLowType turns a calendar date into a LowType by testing it against the
' cut-over dates from the latest downwards. Option Strict Off is in force, which lets
' FormatInputDateWithValidating assign substrings straight to Integer variables through implicit
' conversion.
Option Strict Off
Option Explicit On

Imports System.Text
Imports System.Text.RegularExpressions

Partial Module Common

    ''' <summary>
    ''' Validates and rewrites the date typed into tbDate. It returns True for blank input and
    ''' leaves the box untouched. For a valid date it returns True after replacing the text with its
    ''' dd.MM.yyyy form. It returns False after a message through BCCAS.Message.Information when the
    ''' digit count, the calendar value or the 01.01.1900 to 05.06.2079 range fails. The box's Text
    ''' is the only state changed, and only on success.
    ''' </summary>
    Public Function FormatInputDateWithValidating(ByRef tbDate As System.Windows.Forms.TextBox) As Boolean
        Const ProcName As String = "Форматный контроль даты"
        Dim iDay, iMonth, iYear As Integer
        Dim dateString As String
        Dim tmpDate As Date

        ' Setting False first means every Exit Function below returns False.
        FormatInputDateWithValidating = False
        dateString = tbDate.Text.Trim
        If dateString.Length = 0 Then
            FormatInputDateWithValidating = True
        Else
            ' Every non-digit is dropped, so any separator or none is accepted: 05.03.24, 05/03/24
            ' and 050324 all reduce to 050324.
            dateString = System.Text.RegularExpressions.Regex.Replace(dateString, "[^0-9]", "")
            ' Only six digits (day, month, two-digit year) or eight (day, month, four-digit year)
            ' pass. For example, 5.3.24 reduces to four digits and is rejected.
            If dateString.Length <> 6 And dateString.Length <> 8 Then
                BCCAS.Message.Information("Неверный формат даты", ProcName)
                Exit Function
            End If

            Try
                ' A six-digit value always gets the century 20, so 050324 yields year 2024, month
                ' 03 and day 05. In the same way, 010199 becomes 2099 rather than 1999 and then
                ' fails the upper bound.
                iYear = If(dateString.Length = 6, "20" & dateString.Substring(4, 2), dateString.Substring(4, 4))
                iMonth = dateString.Substring(2, 2)
                iDay = dateString.Substring(0, 2)
                ' The Date constructor throws for an impossible day or month, and the Catch turns
                ' that into the invalid-value message. Examples are 310224 (31 February 2024) and
                ' 5.3.2024, whose digits 532024 give day 53 and month 20.
                tmpDate = New Date(iYear, iMonth, iDay)
            Catch ex As Exception
                BCCAS.Message.Information("Неверное значение даты.", ProcName)
                Exit Function
            End Try

            ' The upper limit 05.06.2079 is inclusive. Any six-digit entry with a year of 80 to 99
            ' ends up rejected here.
            If tmpDate > New Date(2079, 6, 5) Then
                BCCAS.Message.Information("Дата превышает 05.06.2079 г.", ProcName)
                Exit Function
            End If

            ' The lower limit 01.01.1900 is inclusive. A six-digit entry always has a year of at
            ' least 2000, so only eight-digit input can fail this check.
            If tmpDate < New Date(1900, 1, 1) Then
                BCCAS.Message.Information("Дата ранее 01.01.1900 г.", ProcName)
                Exit Function
            End If
            ' The text is rewritten with dots, two-digit day and month, and a four-digit year:
            ' 050324 ends up as 05.03.2024. Anything reading tbDate.Text afterwards therefore sees
            ' one format.
            tbDate.Text = Format(tmpDate, "dd.MM.yyyy")
            FormatInputDateWithValidating = True
        End If
    End Function

#Region "СТАТИЧЕСКИЕ ВЕЛИЧИНЫ"
    ''' <summary>
    ''' A value type holding only counters. Assigning it copies every field, and a new instance
    ''' starts with every counter at zero.
    ''' </summary>
    Public Structure gCountInf
        Dim COUNT_RESIDENT As Integer
        Dim COUNT_PARTNER As Integer
        Dim COUNT_UPOLNOMR As Integer
        Dim COUNT_SCHET As Integer
        Dim COUNT_PS_ALL As Integer
        Dim COUNT_PS_KONTR As Integer
        Dim COUNT_PS_KRED As Integer
        Dim COUNT_PS_HISTORY As Integer
        Dim COUNT_RAZRESH As Integer
        Dim COUNT_ZAIM As Integer
        Dim COUNT_OPLATA_ALL As Integer
        Dim COUNT_OPLATA_PS As Integer
        Dim COUNT_OPLATA_NO_PS As Integer
        Dim COUNT_REZER_VNES As Integer
        Dim COUNT_REZER_VOZVR As Integer
        Dim COUNT_ISPOLNEN As Integer
        Dim COUNT_OBESPECH As Integer
        Dim COUNT_KREDIT As Integer
        Dim COUNT_SPR_VAL_OPR_ALL As Integer
        Dim COUNT_SPR_VAL_OPR_ROWS As Integer
        Dim COUNT_SPR_CONFIRM_ALL As Integer
        Dim COUNT_SPR_CONFIRM_ROWS As Integer
        Dim COUNT_SPR_RUB_ALL As Integer
        Dim COUNT_SPR_RUB_ROWS As Integer
        Dim COUNT_TRANSH As Integer
        Dim COUNT_GRAF_PLAT As Integer
        Dim COUNT_GRAF_VOZVR As Integer
        Dim COUNT_PD_ALL As Integer
        Dim COUNT_PD_UK As Integer
        Dim COUNT_PD_DOG As Integer
        Dim COUNT_DOGOVOR_ALL As Integer
        Dim COUNT_DOGOVOR_UNK As Integer
        Dim COUNT_DOGOVOR_NO_UNK As Integer
        Dim COUNT_GRAFIC_FILES As Integer
    End Structure
#End Region

End Module

''' <summary>
''' Module members are reachable without qualification throughout the project, so every constant and
''' field below acts as a program-wide value.
''' </summary>
Module constant

#Region "КОНСТАНТЫ"

        'СИМВОЛЬНЫЕ КОНСТАНТЫ
        Public Const gCRLF As String = vbCrLf
        Public Const gTAB As Char = vbTab

        'API SHOWWINDOW
        Public Const gWinStateNothing As Integer = -1
        Public Const gWinStateNormal As Integer = 0
        Public Const gWinStateMin As Integer = 1
        Public Const gWinStateMax As Integer = 2
        Public Const gWinStateHide As Integer = 3
        Public Const gWinStateHideFromMin As Integer = 4

        ''' <summary>
        ''' Holds three ampersand characters, so its Length is 3.
        ''' </summary>
        Public Const gLenStr As String = "&" & "&" & "&" 'Длина для проверки записей файла Фонда Помощи

        ''' <summary>
        ''' Cut-over dates in this group are dd.MM.yyyy strings. CDate parses text by the current
        ''' culture settings, so converting them needs a culture that reads the day first. Several
        ''' of them have DateTime twins in the region further down.
        ''' </summary>
        Public Const gDateChangeCurControl As String = "28.10.2008"
        Public Const gDateChangeCurControl_138I As String = "01.10.2012"
        Public Const gDate138I_MinusOneDay As String = "30.09.2012"
        Public Const gDate138I_LastDay As String = "28.02.2018"
        Public Const gDateChangeCurControl_138I_3865U As String = "28.12.2015"
        Public Const gDateChangeCurControl_138I_3671U As String = "02.08.2015"
        Public Const gDateChangeCurControl_138I_3438U As String = "23.02.2015"
        Public Const gDateChangeCurControl_138I_3016U As String = "01.10.2013"
        Public Const gDateChangeCurControl_138I_4360U As String = "22.07.2017"
        Public Const gDateChangeCurControl_181I As String = "01.03.2018"
        ''' <summary>
        ''' 01.01.2079 lies inside the 05.06.2079 ceiling that FormatInputDateWithValidating
        ''' enforces.
        ''' </summary>
        Public Const gDate181I_LastDay As String = "01.01.2079"
        Public Const gDateChangeCurControl_181I_4855U As String = "20.11.2018"
        Public Const gDateChangeCurControl_181I_6062U_May As String = "31.05.2022"
        Public Const gDateChangeCurControl_181I_6062U_October As String = "01.10.2022"
        Public Const gDateChangeCurControl_181I_5139U As String = "16.09.2019"
        Public Const gDate172U As String = "01.04.2022"
        Public Const gDate172U_010224 As String = "01.02.2024"
        Public Const gDate347P As String = "01.01.2023"
        Public Const gDateChangeCurControl_181I_6663U As String = "01.04.2024"
        Public Const gDateChangeCurControl_168T As String = "03.10.2014"

        Public Const gDateChangeCurControl_014_12_1_4609 As String = "14.06.2016"

        ''' <summary>
        ''' In the 402 and 664 groups, the suffix gives the month and year of the value, so _072011
        ''' holds 01.07.2011. A bare year suffix such as _2010 means 1 January of that year.
        ''' </summary>
        Public Const gDate402P As String = "06.11.2013"
        Public Const gDateChangeCurControl402_2008 As String = "01.10.2008"
        Public Const gDateChangeCurControl402_2010 As String = "01.01.2010"
        Public Const gDateChangeCurControl402_2011 As String = "01.01.2011"
        Public Const gDateChangeCurControl402_072011 As String = "01.07.2011"
        Public Const gDateChangeCurControl402_2012 As String = "01.01.2012"
        Public Const gDateChangeCurControl402_072012 As String = "01.07.2012"
        Public Const gDateChangeCurControl402_012013 As String = "01.01.2013"
        Public Const gDateChangeCurControl402_012015 As String = "01.01.2015"
        Public Const gDateChangeCurControl402_072016 As String = "01.07.2016"
        Public Const gDateChangeCurControl402_012017 As String = "01.01.2017"
        Public Const gDateChangeCurControl402_012023 As String = "01.01.2023"
        Public Const gDateChangeCurControl402_012024 As String = "01.01.2024"

        ''' <summary>
        ''' Six digits without dots, unlike the neighbouring dd.MM.yyyy strings, so it needs
        ''' different handling from them. gDateOTKAZMakeReports holds the same text.
        ''' </summary>
        Public Const gDateChangeCurControl308 As String = "200912"

        Public Const gDateChangeCurControl664_2010 As String = "01.01.2010"
        Public Const gDateChangeCurControl664_102010 As String = "01.10.2010"
        Public Const gDateChangeCurControl664_102012 As String = "01.10.2012"
        Public Const gDateChangeCurControl664_012013 As String = "01.01.2013"
        Public Const gDateChangeCurControl664_072015 As String = "01.07.2015"
        Public Const gDateChangeCurControl664_012017 As String = "01.01.2017"
        Public Const gDateChangeCurControl664_012019 As String = "01.01.2019"
        Public Const gDateChangeCurControl664_012024 As String = "01.01.2024"

        Public Const gDateChangeCurControl665_2010 As String = "01.01.2010"

        Public Const gDateChangeCurControl_2557_U As String = "27.02.2011"

        Public Const gstrHeaderConfirm As String = "Запрос на подтверждение действия"

        'ФЛАГИ МИРОВОЕ 
        'xlAlignment
        Public Const xlCenter As Integer = -4108
      
        'xlVAlign
        Public Const xlBottom As Integer = -4107

        'xlHAlign
        Public Const xlHorizontal As Integer = -4128
        Public Const xlLeft As Integer = -4131
        Public Const xlRight As Integer = -4152
      

        'xlBorderWeight
        'Толщина линий
        Public Const xlThin As Integer = 2

        'xlColorIndex
        'шаблон для заливки
        Public Const xlAutomatic As Integer = -4105

        Public Const xlTop As Integer = -4160

        Public Const xlMedium As Integer = -4138
        Public Const xlNormal As Integer = -4143
        Public Const xlNone As Integer = -4142
        Public Const xlDown As Integer = -4121
        Public Const xlDouble As Integer = -4119


        'Для диаграммы
        ' xlChartType
        Public Const xlColumnClustered As Integer = 51
        Public Const xlColumnStacked As Integer = 52
        Public Const xlColumnStacked100 As Integer = 53
        Public Const xl3DColumnClustered As Integer = 54
        Public Const xl3DColumnStacked As Integer = 55
        Public Const xl3DColumnStacked100 As Integer = 56
        Public Const xl3DColumn As Integer = -4100
        Public Const xlLine As Integer = 4
        Public Const xl3DLine As Integer = -4101
        Public Const xl3DPie As Integer = -4102

        ' xlDataLabelsType
        Public Const xlDataLabelsShowNone As Integer = -4142
        Public Const xlDataLabelsShowValue As Integer = 2
        Public Const xlDataLabelsShowPercent As Integer = 3
        Public Const xlDataLabelsShowLabel As Integer = 4
        Public Const xlDataLabelsShowLabelAndPercent As Integer = 5
        Public Const xlDataLabelsShowBubbleSizes As Integer = 6
        'xlLocation
        Public Const xlLocationAsNewSheet As Integer = 1
        Public Const xlLocationAsObject As Integer = 2
        Public Const xlLocationAutomatic As Integer = 3

        ' xlAxisType
        Public Const xlCategory As Integer = 1
        Public Const xlSeriesAxis As Integer = 3
        Public Const xlSeries As Integer = 3
        Public Const xlValue As Integer = 2

        'Общий, Денежный, процентный
        'xlCLB_CellFormat
        ' Старое имя: xlGeneral
        Public Const xlGeneral As Integer = 1

        'По центру, сквозная граница
        ' Горизонт. выравнивание по всей ширине - Constants - Ниже - значение, используемое большинством макросов; Старое имя: xlCenterAcrossSelection
        Public Const xlCenterAcrossSelection As Integer = 7
        'Внутр. Горизонт.
        ' Только для горизонт. вставок в диапазон ячеек - Constants
        ' Ниже - значение, используемое большинством макросов; Старое имя: xlInsideHorz
        Public Const xlInsideHorizontal As Integer = 12

        'Внутр. вертикальные линии
        ' Только для вертикальных вставок в диапазон ячеек - Constants
        'Ниже - значение, используемое большинством макросов; Старое имя: xlInsideVert
        Public Const xlInsideVertical As Integer = 11

        'Диагонаяльно вниз
        'Только для вертикальных и горизонтальных вставок - Constants
        Public Const xlDiagonalDown As Integer = 5
        'Диагональ вверх
        'Зарезервировано для последующего использования; Старое имя: xlDiagonalUp
        Public Const xlDiagonalUp As Integer = 6
        'нижняя граница
        'Старое имя: xlEdgeBottom
        Public Const xlEdgeBottom As Integer = 9
        'леваая граница
        'Старое имя: xlEdgeLeft
        Public Const xlEdgeLeft As Integer = 7
        'правая граница
        'Старое имя: xlEdgeRight
        Public Const xlEdgeRight As Integer = 10
        'Верхняя граница
        'Старое имя: xlEdgeTop
        Public Const xlEdgeTop As Integer = 8

        'Границы ячейки
        'Сплошной
        Public Const xlContinuous As Integer = 1
        'пунктирный
        Public Const xlDash As Integer = -4115
        'Штрих-пунктир
        Public Const xlDashDot As Integer = 4
        'штрих-пунктир с двойным шагом
        Public Const xlDashDotDot As Integer = 5
        'точечный
        Public Const xlDot As Integer = -4118
        ' Только для границ по диагонали - Constants
        Public Const xlSlantDashDot As Integer = 13
        'нет 
        'Только для ячеек диаграммы; Старое имя: xlNoLine
        Public Const xlLineStyleNone As Integer = -4142
        'Сплошная заливка
        'Устарело. Предусмотрена обратная совместимость
        Public Const xlSolid As Integer = 1

        'Ориентация страницы 
        'xlPageOrientation
        Public Const xlLandscape As Integer = 2
        Public Const xlPortrait As Integer = 1

        'Формат бумаги
        Public Const xlPaperA3 As Integer = 8
        Public Const xlPaperA4 As Integer = 9
        Public Const xlPaperA5 As Integer = 11
        Public Const xlPaperB4 As Integer = 12
        Public Const xlPaperB5 As Integer = 13

        ' МАКСИМАЛЬНЫЙ РАЗМЕР АРХИВОВ, несжатых данных, прилагаемых к подтверждениям
        Public Const gMaxSizeGF As Long = 5242880 ' в байтах 5мб
        ''' <summary>
        ''' Both archive limits are 5242880 bytes, which is 5 × 1024 × 1024, the 5 MB noted beside
        ''' them.
        ''' </summary>
        Public Const gMaxSizeARJ As Long = 5242880 ' в байтах 5мб

#Region "Дата для контроля изменений прав доступа"
        ''' <summary>
        ''' VB date literals read month first, so #10/01/2012# is 1 October 2012, the same day as
        ''' the string gDateChangeCurControl_138I, and #2/23/2015# is 23 February 2015. These
        ''' ReadOnly fields are set once by their initialisers and cannot be reassigned afterwards.
        ''' </summary>
        Public ReadOnly gDateTimeChangeCurControl_138I As DateTime = #10/01/2012#
        Public ReadOnly gDateTimeChangeCurControl_138I_3016U As DateTime = #10/01/2013#
        Public ReadOnly gDateTimeChangeCurControl_138I_3438U As DateTime = #2/23/2015#
        Public ReadOnly gDateTimeChangeCurControl_138I_3671U As DateTime = #8/2/2015#
        Public ReadOnly gDateTimeChangeCurControl_138I_3865U As DateTime = #12/28/2015#
        Public ReadOnly gDateTimeChangeCurControl_181I As DateTime = #3/1/2018#
        Public ReadOnly gDateTimeChangeCurControl_181I_6062U_May As DateTime = #5/31/2022#
        Public ReadOnly gDateTimeChangeCurControl_181I_6062U_October As DateTime = #10/1/2022#
        Public ReadOnly gDateTimeChangeCurControl_181I_6663U As DateTime = #04/01/2024#

        ''' <summary>
        ''' 29 October 2020 falls between the 181-I date and the October 6062-U date, and
        ''' GetVKLowType tests it in that position.
        ''' </summary>
        Public ReadOnly gDateTimeChangeCurControl_181I_FZ265 As DateTime = #10/29/2020# ' изменения в ведомости в связис р вящтием ФЗ 265
#End Region

#Region "СООБЩЕНИЯ"
        ''' <summary>
        ''' These are public fields rather than constants, so any code can replace the text.
        ''' gOptionsNo contains a {0} placeholder for composite formatting with an option name.
        ''' </summary>
        Public gMessageNotReady As String = "Данная функциональность отключена и станет доступной в ближайших версиях АСВКБ." + vbCrLf + vbCrLf + _
                                            "Следите за обновлениями на нашем сайте www.vendor.example." + vbCrLf + _
                                            "Приносим свои извинения за временные неудобства."
        Public gOptionsNo As String = "Опция «{0}» недоступна для данного Банка (Филиала Банка)." + vbCrLf + vbCrLf + _
                                      "Для приобретения опции обратитесь в отдел по работе с клиентами компании-разработчика." + vbCrLf + vbCrLf + _
                                      "               Телефон:    (000) 000-00-00" + vbCrLf + _
                                      "               E-mail:         support@vendor.example"


#End Region

        ''' <summary>
        ''' These are also mutable public strings, and they use two different date forms: dd.MM.yyyy
        ''' and the six-digit form shared with gDateChangeCurControl308.
        ''' </summary>
        Public sDateBeginInputTypesConfirm As String = "01.06.2004"
        Public gDateOTKAZMakeReports As String = "200912"

        ''' <summary>
        ''' Each code list has a parallel _DESC list. The description at index i starts with the
        ''' code at index i of its code list, and the pairs have matching counts of 4, 11, 10 and
        ''' 12. Adding or removing a code needs the same change at the same position in the matching
        ''' _DESC list. Because these IList values are backed by String arrays, they have a fixed
        ''' size: Add and Remove throw NotSupportedException, though items can be overwritten and
        ''' the fields themselves can be reassigned.
        ''' </summary>
        Public O_CLOSE_117I As IList = New String() {"3.18.1", "3.18.2", "3.18.3", "2557-У"}
        Public O_CLOSE_117I_DESC As IList = New String() { _
            "3.18.1 - в связи с переводом контракта (договора) на обслуживанием в другой банк", _
            "3.18.2 - в связи с исполнением сторонами всех обязательств по контракту (договору)", _
            "3.18.3 - по истечении 180 календарных дней, с завершения исполнения обязательств по контракту (договору)", _
            "2557-У - на основании Указания Банка России №2557-У от 29 декабря 2010 года"}

        ''' <summary>
        ''' Code 13.1 here has a different description from 13.1 in O_CLOSE_181I, so a code alone
        ''' does not identify its description without knowing which list it came from.
        ''' </summary>
        Public O_CLOSE_138I As IList = New String() {"7.1.1", "7.1.2", "7.1.3", "7.1.4", "7.1.5", "7.1.6", "7.9", "13.1", "15.1", "20.4", "3671-У"}
        Public O_CLOSE_138I_DESC As IList = New String() { _
            "7.1.1 - Перевод ПС из банка ПС в связи с переводом контракта (кредитного договора) на обслуживание в другой УБ (в другой филиал этого УБ, из ГО в филиал этого УБ, из филиала в ГО этого УБ), а также закрытие", _
            "7.1.2 - Исполнение сторонами всех обязательств по контракту (кредитному договору), включая исполнение обязательств третьим лицом - резидентом (другим лицом - резидентом)", _
            "7.1.3 - Уступка резидентом требования по контракту (кредитному договору) другому лицу - резиденту или перевод долга резидентом по контракту (кредитному договору) на другое лицо - резидента", _
            "7.1.4 - Уступка резидентом требования по контракту (кредитному договору) нерезиденту", _
            "7.1.5 - Исполнение (прекращение) обязательств по контракту (кредитному договору) по иным, не указанным в подпунктах 7.1.2 - 7.1.4, основаниям, предусмотренным законодательством РФ", _
            "7.1.6 - Прекращение или отсутствие оснований в контракте (кредитном договоре), требующих оформления ПС", _
            "7.9 - Истечение 180 календарных дней, следующих за датой завершения исполнения всех обязательств по контракту (кредитному договору)", _
            "13.1 - Отзыв лицензии на осуществление банковских операций у уполномоченного банка", _
            "15.1 - Перевод ПС в случае реорганизации банка ПС или закрытия филиала уполномоченного банка, являющегося банком ПС", _
            "20.4 - Общая сумма обязательств кредитного договора не превышает в эквиваленте 50 тыс. долларов США или ПС оформлен физическим лицом - резидентом (не являющимся индивидуальным", _
            "3671-У - Указание Банка России № 3671-У от 11 июня 2015 года"}

        Public O_CLOSE_181I As IList = New String() {"6.1.1", "6.1.2", "6.1.3", "6.1.4", "6.1.5", "6.1.6", "6.7", "6.8", "11.1", "13.1"}
        Public O_CLOSE_181I_DESC As IList = New String() { _
            "6.1.1 - Перевод из банка УК контракта (кредитного договора) на обслуживание в другой уполномоченный банк (включая перевод из одного филиала в другой филиал банка УК, из головного офиса банка УК в филиал банка УК, из филиала банка УК в головной офис банка УК), а также закрытие резидентом всех расчетных счетов в банке УК", _
            "6.1.2 - Исполнение сторонами всех обязательств по контракту (кредитному договору), включая исполнение обязательств третьим лицом", _
            "6.1.3 - Уступка резидентом требования по контракту (кредитному договору) другому лицу – резиденту либо при переводе долга резидентом по контракту (кредитному договору) на другое лицо – резидента", _
            "6.1.4 - Уступка резидентом требования по контракту (кредитному договору) нерезиденту либо при переводе долга резидентом по контракту (кредитному договору) на нерезидента", _
            "6.1.5 - Исполнение (прекращение) обязательств по контракту (кредитному договору) по иным, не указанным в подпункте 6.1.2 основаниям, предусмотренным законодательством РФ", _
            "6.1.6 - Прекращение оснований постановки на учет контракта (кредитного договора) в соответствии с Инструкцией Банка России № 181-И, в том числе вследствие внесения соответствующих изменений и (или) дополнений в контракт (кредитный договор), а также в случае если контракт (кредитный договор) был ошибочно принят на учет при отсутствии в контракте (кредитном договоре) оснований его принятия на учет", _
            "6.7 - Истечение 90 календарных дней, следующих за датой, указанной в графе 6 пункта 3 раздела I ведомости банковского контроля", _
            "6.8 - Закрытие в банке УК всех расчетных счетов без снятия с учета контракта (кредитного договора) либо ликвидация юридического лица – резидента, прекращение деятельности физическим лицом – индивидуальным предпринимателем и физическим лицом, занимающимся в установленном законодательством РФ порядке частной практикой", _
            "11.1 - Отзыв лицензии на осуществление банковских операций у банка УК", _
            "13.1 - Перевод контракта (кредитного договора) из реорганизуемого банка УК на учет во вновь созданный в результате реорганизации банк УК или в присоединяющий уполномоченный банк, а также в случае перевода контракта (кредитного договора) из закрываемого филиала банка УК (в том числе в случае изменения его статуса) на учет в иное подразделение уполномоченного банка (головной офис или другой филиал), в результате которых изменяются сведения об уполномоченном банке (филиале уполномоченного банка), указанные в разделе I ведомости банковского контроля"}

        ''' <summary>
        ''' The combined list takes only 3.18.1 from the 117-I set, then every 138-I code in the
        ''' same order. Its descriptions are copied verbatim from the two source lists.
        ''' </summary>
        Public O_CLOSE_117I_and_138I As IList = New String() {"3.18.1", "7.1.1", "7.1.2", "7.1.3", "7.1.4", "7.1.5", "7.1.6", "7.9", "13.1", "15.1", "20.4", "3671-У"}
        Public O_CLOSE_117I_and_138I_DESC As IList = New String() { _
            "3.18.1 - в связи с переводом контракта (договора) на обслуживанием в другой банк", _
            "7.1.1 - Перевод ПС из банка ПС в связи с переводом контракта (кредитного договора) на обслуживание в другой УБ (в другой филиал этого УБ, из ГО в филиал этого УБ, из филиала в ГО этого УБ), а также закрытие", _
            "7.1.2 - Исполнение сторонами всех обязательств по контракту (кредитному договору), включая исполнение обязательств третьим лицом - резидентом (другим лицом - резидентом)", _
            "7.1.3 - Уступка резидентом требования по контракту (кредитному договору) другому лицу - резиденту или перевод долга резидентом по контракту (кредитному договору) на другое лицо - резидента", _
            "7.1.4 - Уступка резидентом требования по контракту (кредитному договору) нерезиденту", _
            "7.1.5 - Исполнение (прекращение) обязательств по контракту (кредитному договору) по иным, не указанным в подпунктах 7.1.2 - 7.1.4, основаниям, предусмотренным законодательством РФ", _
            "7.1.6 - Прекращение или отсутствие оснований в контракте (кредитном договоре), требующих оформления ПС", _
            "7.9 - Истечение 180 календарных дней, следующих за датой завершения исполнения всех обязательств по контракту (кредитному договору)", _
            "13.1 - Отзыв лицензии на осуществление банковских операций у уполномоченного банка", _
            "15.1 - Перевод ПС в случае реорганизации банка ПС или закрытия филиала уполномоченного банка, являющегося банком ПС", _
            "20.4 - Общая сумма обязательств кредитного договора не превышает в эквиваленте 50 тыс. долларов США или ПС оформлен физическим лицом - резидентом (не являющимся индивидуальным", _
            "3671-У - Указание Банка России № 3671-У от 11 июня 2015 года"}

#End Region

#Region "СВОЙСТВА"
    ''' <summary>
    ''' Read from BCCAS.Current on every access; nothing is cached here.
    ''' </summary>
    Public ReadOnly Property gASVKB_FullName() As String
        Get
            Return BCCAS.Current.ProductName
        End Get
    End Property

    ''' <summary>
    ''' Looked up through BCCAS.Current.Application each time it is read.
    ''' </summary>
    Public ReadOnly Property gAppFullName() As String
        Get
            Return BCCAS.Current.Application.Name
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Maps a date to the regime in force by testing thresholds from the latest, 01.04.2024, down
    ''' to the earliest, 01.10.2012. The first threshold the date reaches wins, so the chain must
    ''' stay in descending date order, or an earlier regime would capture later dates. Only the date
    ''' part is compared, so any time on a cut-over day counts as that day. For example, 15.06.2016
    ''' fails every test down to 28.12.2015 and returns U3865, 29.10.2020 returns FZ265, and
    ''' anything before 01.10.2012 returns None.
    ''' </summary>
    Public Function GetVKLowType(ByVal dateValue As DateTime) As LowType
        If dateValue.Date >= gDateTimeChangeCurControl_181I_6663U Then
            GetVKLowType = LowType.U6663
        ElseIf dateValue.Date >= gDateTimeChangeCurControl_181I_6062U_October Then
            GetVKLowType = LowType.U6062
        ElseIf dateValue.Date >= gDateTimeChangeCurControl_181I_FZ265 Then
            GetVKLowType = LowType.FZ265
        ElseIf dateValue.Date >= CDate(gDateChangeCurControl_181I) Then
            GetVKLowType = LowType.U4512
        ElseIf dateValue.Date >= gDateTimeChangeCurControl_138I_3865U Then
            GetVKLowType = LowType.U3865
        ElseIf dateValue.Date >= gDateTimeChangeCurControl_138I_3671U Then
            GetVKLowType = LowType.U3671
        ElseIf dateValue.Date >= gDateTimeChangeCurControl_138I_3438U Then
            GetVKLowType = LowType.U3438
        ElseIf dateValue.Date >= gDateTimeChangeCurControl_138I_3016U Then
            GetVKLowType = LowType.U3016
        ElseIf dateValue.Date >= gDateTimeChangeCurControl_138I Then
            GetVKLowType = LowType.I138
        Else
            GetVKLowType = LowType.None
        End If
    End Function

    ''' <summary>
    ''' The underlying values rise with each later threshold in GetVKLowType (0, 3 to 8, 10, 11,
    ''' 12), so ordered comparisons on LowType follow date order. The values 1, 2 and 9 have no
    ''' name. Every member after U6663 is an alias of one of the values above, not a separate
    ''' regime.
    ''' </summary>
    Public Enum LowType As Integer
        None = 0
        I138 = 3
        U3016 = 4
        U3438 = 5
        U3671 = 6
        U3865 = 7
        U4512 = 8
        FZ265 = 10
        U6062 = 11
        U6663 = 12
        ''' <summary>
        ''' An alias is equal to its target: LowType.Z = LowType.U6062 is True, and Select Case
        ''' cannot tell them apart. Turning such a value into text yields one of its several names,
        ''' not necessarily the one written in the code.
        ''' </summary>
        UKAZ_3260U_from_2014 = U3016
        UKAZ_5025U_from_2023 = U6062
        UKAZ_5034U_from_2023 = U6062
        DateLow_V04 = U3016
        DateLow_V10 = FZ265
        DateLow_V11 = U6062
        low4 = U3016
        low11 = U6062
        VK_20131007 = U3016
        VK_20200101 = U4512
        _014_с_04_03_2014 = U3016
        _020_17_12_2024_с_01_01_2025 = U6663
        _027_с_15_01_2016 = U3865
        Pril4_603p_2013 = U3016
        Pril4_603p_2014 = U3438
        Dog = U3016
        VBK_From_KredDogovor_v20 = U3016
        VBK_From_KredDogovor_v30 = U3438
        VbkIndef = U4512
        VbkIndef_5fzVersion = FZ265
        VbkIndef_6fzVersion = U6062
        VbkIndef_7fzVersion = U6663
        КР = U4512
        ПС_пополнения_13_1 = U6062
        ПС_пополнения_13_1_и_ВЭД_13_2 = U6663
        U = FZ265
        Z = U6062
        v130049U = FZ265
        v130111U = U6062
    End Enum

End Module
