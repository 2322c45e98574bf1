' Checks whether an imported payment document already exists on the server by building one call to
' the SQL scalar function OPLATA_LOGIC_CHECK_DOUBLE and reading back its text result. The loop
' walks the document's field/value pairs; for each recognised field it reads that field's setting
' from TUNER_DATA through TUNER_DATA_GetValue. A setting of "1" or "2" puts the field's value, or
' an id passed in by the caller, into the argument list; any other setting leaves that argument as
' SQL NULL. The server's ERRORS_OUT text is returned, with "!" in front when no consulted field
' had setting "1" or when an exception was caught, and an empty string when no call was made or
' the server returned blank text.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports BCCAS
Imports BCCAS.COMMAND_SQL
Imports BCCAS.classDataBase

Partial Module IMPORT_EXPORT_DATA

#Region "Загрузка документов платежы"
    ''' <summary>
    ''' Returns "" when no field was enabled for comparison or the server found nothing; otherwise
    ''' it returns the server's ERRORS_OUT text, or "!" plus that text, or "!" plus the exception
    ''' text. intOPL_ID identifies the document being loaded and goes as NULL when zero or negative.
    ''' intSCHET_ID, intPARTNER_ID and intIN_PART_BANK_ID are sent instead of the raw text of the
    ''' SCHET__N_SCHET, IN_PART__NAMEP and IN_PART_BANKS__NAMEB fields, so the caller must have
    ''' resolved these ids first. The global gBANK_ID always goes as the first argument.
    ''' </summary>
    Private Function CheckDoubleOnServer(
                                    ByVal arLoad_OPLATA() As strLoad_Document,
                                    ByVal intOPL_ID As Integer,
                                    ByVal intRESIDENT_ID As Integer,
                                    ByVal intPS_ID As Integer,
                                    ByVal intSCHET_ID As Integer,
                                    ByVal intPARTNER_ID As Integer,
                                    ByVal intIN_PART_BANK_ID As Integer) As String


        ' Holds the single-row, single-column result of the SELECT; it is filled only when at
        ' least one field was enabled.
        Dim ds As New DataSet
        Dim strSQL As String = ""
        Dim I As Integer
        ' Becomes True as soon as any field's setting is "1" or "2". If it stays False, the
        ' function exits before touching the server.
        Dim bDouble As Boolean = False

        ' Every argument starts as the literal text NULL, so fields that are missing from the
        ' array, disabled in settings or not handled by the Select become SQL NULL in the call.
        ' Their position in the call is fixed by the concatenation order after the loop, not by
        ' the order of these declarations.
        Dim strPS__N_PS As String = "NULL"
        Dim strIN_PART__NAMEP As String = "NULL"
        Dim strIN_PART_BANKS__NAMEB As String = "NULL"
        Dim strOPLATA__DIRECTION As String = "NULL"
        Dim strOPLATA__KODOP As String = "NULL"
        Dim strOPLATA__VALP As String = "NULL"
        Dim strOPLATA__SUMP As String = "NULL"
        Dim strOPLATA__VALK As String = "NULL"
        Dim strOPLATA__SUMK As String = "NULL"
        Dim strOPLATA__D_REFER_SPRAV_PRED As String = "NULL"
        Dim strOPLATA__VID_USLUG As String = "NULL"
        Dim strOPLATA__KODS As String = "NULL"
        Dim strSCHET__N_SCHET As String = "NULL"
        Dim strOPLATA__N_REFER As String = "NULL"
        Dim strOPLATA__D_PLAT As String = "NULL"
        Dim strOPLATA__N_PLAT As String = "NULL"
        Dim strOPLATA__PRIZ_OUT As String = "NULL"
        Dim strOPLATA__TYPE As String = "NULL"
        Dim strOPLATA__TYPE_99010 As String = "NULL"
        Dim strOPLATA__KODS_IN_BANK As String = "NULL"
        Dim strOPLATA__D_VAL As String = "NULL"
        Dim strOPLATA__KOD_VAL As String = "NULL"
        Dim strOPLATA__SUM_VAL As String = "NULL"
        Dim strOPLATA__VID_DIRECTION As String = "NULL"
        Dim strOPLATA__D_SPR_PRED As String = "NULL"
        Dim strOPLATA__PRIM_USLUG As String = "NULL"
        Dim strOPLATA__PRIM_BANK As String = "NULL"

        'OPLATA__PRIM
        Dim strOPLATA__PRIM As String = "NULL"

        'Дубль 0-нет одинаковых документов в базе  1-Дубль известного контаргентом 2-дубль не найденного  контрагента
        Dim LOAD_OPLATA_DOUBLE As String = "0"

        Dim strError As String = ""
        ' Set when any consulted field has setting "1" and never cleared again. At the end it
        ' decides whether the server's text is returned as is or with a leading "!". Example: if
        ' only dates and sums are set to "2", it stays False, so any match comes back as "!" plus
        ' the server text.
        Dim bRuleLoad As Boolean = False

        Try

            ' The default result is an empty string, so both the early exit for "nothing to
            ' compare" and an empty server answer return "".
            CheckDoubleOnServer = ""
            ' The statement is a scalar function call inside a SELECT, so exactly one value comes
            ' back. The first four arguments are the bank id, the resident id, the document id or
            ' NULL, and a fixed NULL.
            strSQL = "SELECT [dbo].[OPLATA_LOGIC_CHECK_DOUBLE]"
            strSQL &= " (" & gBANK_ID.ToString & ", "
            strSQL &= intRESIDENT_ID.ToString & ", "
            ' IIf evaluates both branches, but both are plain conversions here. For example,
            ' intOPL_ID = 0 gives "NULL" and intOPL_ID = 57 gives "57".
            strSQL &= IIf(intOPL_ID <= 0, "NULL", intOPL_ID.ToString) & ", "
            ' The fourth argument is always NULL; no field or parameter fills it.
            strSQL &= "NULL"
            ' Field names are matched after ToUpper, so the case of NameField does not matter.
            ' Names not listed below are ignored. LOAD_OPLATA_DOUBLE is reused and overwritten by
            ' each settings read, so it only reflects the field currently being handled.
            For I = 0 To arLoad_OPLATA.Length - 1
                Select Case arLoad_OPLATA(I).NameField.ToUpper()
                    ' For the account field, the id passed as intSCHET_ID is sent, not the field's
                    ' own text.
                    Case "SCHET__N_SCHET"
                        ' номер счета ПС
                        'Если в настройках выбрали игнорировать номер счета партнера
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_SCHET", LOAD_OPLATA_DOUBLE) <> 0 Then
                            ' A non-zero return from TUNER_DATA_GetValue means the setting could
                            ' not be read. The user is warned and Exit For stops scanning the
                            ' remaining fields, but execution still falls through to build and run
                            ' the call with whatever was collected before the failure, provided
                            ' bDouble is already True.
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        ' Both "1" and "2" put the value into the comparison. Only "1" also sets
                        ' bRuleLoad, which suppresses the "!" prefix on a server match. Any other
                        ' value, including the "0" default, leaves the argument NULL.
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strSCHET__N_SCHET = intSCHET_ID.ToString
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' The partner field sends intPARTNER_ID rather than the partner name text.
                    Case "IN_PART__NAMEP"
                        'контрагент партнер
                        'Если в настройках выбрали игнорировать номер счета партнера
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_IN_PART", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strIN_PART__NAMEP = intPARTNER_ID.ToString
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' Enabling the partner-bank setting fills two arguments, the partner id and
                    ' the bank id. So the partner argument can be non-NULL even when the
                    ' IN_PART__NAMEP setting itself is not "1" or "2".
                    Case "IN_PART_BANKS__NAMEB"
                        'контрагент банк партнера
                        'Если в настройках выбрали игнорировать номер счета партнера
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_IN_PART_BANK", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strIN_PART__NAMEP = intPARTNER_ID.ToString
                            strIN_PART_BANKS__NAMEB = intIN_PART_BANK_ID.ToString
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If


                    ' From here on, most fields send ValueForSQL exactly as it is, concatenated
                    ' into the statement text. That value must therefore already be a complete SQL
                    ' literal, quoted where needed, or the word NULL.
                    Case "PS__N_PS"
                        '№ счета партнера
                        'Если в настройках выбрали игнорировать номер счета партнера
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_PS", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strPS__N_PS = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' The direction value is collected here but sits after the conversion sum in
                    ' the argument list, because the argument order after the loop differs from
                    ' the order of these cases.
                    Case "OPLATA__DIRECTION"
                        'Направление платежа
                        'Если в настройках выбрали игнорировать Направление платежа
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_DIRECTION", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__DIRECTION = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    Case "OPLATA__KODOP"
                        'Код Операции
                        'Если в настройках выбрали игнорировать Код Операции
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_KODOP", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__KODOP = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' The payment currency and payment sum are governed by separate settings, VALP
                    ' and SUMP, so one can be compared without the other.
                    Case "OPLATA__VALP"
                        '   Валюта платежа
                        'Если в настройках выбрали игнорировать валюту платежа
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_VALP", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__VALP = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    Case "OPLATA__SUMP"
                        '   Сумма платежа в валюте платежа
                        'Если в настройках выбрали игнорировать Сумма платежа в валюте платежа
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_SUMP", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__SUMP = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' The conversion currency and conversion sum have their own pair of settings,
                    ' VALK and SUMK, independent of the payment pair above.
                    Case "OPLATA__VALK"
                        '   Валюта конверсии
                        'Если в настройках выбрали игнорировать Валюта конверсии
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_VALK", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__VALK = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    Case "OPLATA__SUMK"
                        '   Сумма платежа в валюте конверсии
                        'Если в настройках выбрали игнорировать Сумма платежа в валюте конверсии
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_SUMK", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__SUMK = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' The field OPLATA__D_REFER is read with the setting key
                    ' LOAD_OPLATA_DOUBLE_D_REFER and fills the argument held in
                    ' strOPLATA__D_REFER_SPRAV_PRED.
                    Case "OPLATA__D_REFER"
                        '   дата справочная
                        'Если в настройках выбрали игнорировать дата справочная
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_D_REFER", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__D_REFER_SPRAV_PRED = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    Case "OPLATA__VID_USLUG"
                        '   Вид услуги (номер операции в АС ЦБ)
                        'Если в настройках выбрали игнорировать Вид услуги (номер операции в АС ЦБ)
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_VID_USLUG", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__VID_USLUG = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' The code field is compared only through its own setting KODS; the
                    ' partner-bank variant OPLATA__KODS_IN_BANK further down uses the separate key
                    ' KODS_IN_BANK.
                    Case "OPLATA__KODS"
                        'Код БКС
                        'Если в настройках выбрали игнорировать Код БКС
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_KODS", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__KODS = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    Case "OPLATA__N_REFER"
                        'номер договора
                        'Если в настройках выбрали игнорировать номер договора
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_N_REFER", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__N_REFER = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' The payment date goes exactly as ValueForSQL supplies it, so its format must
                    ' be one the server can convert to the function's date parameter.
                    Case "OPLATA__D_PLAT"
                        '   '#Дата платежа
                        'Если в настройках выбрали игнорировать Дата платежа
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_D_PLAT", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__D_PLAT = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    Case "OPLATA__N_PLAT"
                        '   '#Номер платежа
                        'Если в настройках выбрали игнорировать Номер платежа
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_N_PLAT", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__N_PLAT = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' Same pattern: the setting key is LOAD_OPLATA_DOUBLE_ followed by the part of
                    ' the field name after OPLATA__.
                    Case "OPLATA__PRIZ_OUT"
                        'Признак возврата
                        'Если в настройках выбрали игнорировать Признак возврата
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_PRIZ_OUT", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__PRIZ_OUT = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' A VB Select Case branch does not fall through, so an OPLATA__TYPE field is
                    ' matched here and nothing is done. strOPLATA__TYPE therefore always goes as
                    ' NULL.
                    Case "OPLATA__TYPE"
                    ' The field OPLATA__TYPE_99010 has its own setting, separate from OPLATA__TYPE
                    ' above.
                    Case "OPLATA__TYPE_99010"
                        'Тип документа по справочнику 99010
                        'Если в настройках выбрали игнорировать Тип документа по справочнику 99010
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_TYPE_99010", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__TYPE_99010 = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    Case "OPLATA__KODS_IN_BANK"
                        'Код БКС Контрагента в банке партнера
                        'Если в настройках выбрали игнорировать Код БКС Контрагента в банке партнера
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_KODS_IN_BANK", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__KODS_IN_BANK = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' The value date, currency code and sum below follow the same setting pattern,
                    ' each read from its own key.
                    Case "OPLATA__D_VAL"
                        '#   Дата валютирования
                        'Если в настройках выбрали игнорировать Дата валютирования
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_D_VAL", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__D_VAL = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    Case "OPLATA__KOD_VAL"
                        '#   к
                        'Если в настройках выбрали игнорировать к
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_KOD_VAL", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__KOD_VAL = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    Case "OPLATA__SUM_VAL"
                        '#   Сумма 
                        'Если в настройках выбрали игнорировать Сумма 
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_SUM_VAL", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__SUM_VAL = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' The direction-kind field fills its own argument, separate from
                    ' strOPLATA__DIRECTION.
                    Case "OPLATA__VID_DIRECTION"
                        '(Вид направления платежа)
                        'Если в настройках выбрали игнорировать Вид направления платежа
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_VID_DIRECTION", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__VID_DIRECTION = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' As with OPLATA__TYPE, this branch is empty, so an OPLATA__D_SPR_PRED field
                    ' is matched and skipped, and strOPLATA__D_SPR_PRED always goes as NULL.
                    Case "OPLATA__D_SPR_PRED"
                    ' The settings key here is LOAD_OPLATA_DOUBLE_PRIM_USL, which does not follow
                    ' the full-field-name pattern used by the other cases.
                    Case "OPLATA__PRIM_USLUG"
                        '   Примечание
                        'Если в настройках выбрали игнорировать Примечание
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_PRIM_USL", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__PRIM_USLUG = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' The bank note is compared independently of the general note handled in the
                    ' next case.
                    Case "OPLATA__PRIM_BANK"
                        '(Примечание в банке)
                        'Если в настройках выбрали игнорировать Примечание в банке
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_PRIM_BANK", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__PRIM_BANK = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If
                    ' The general note OPLATA__PRIM is the last recognised field. It has its own
                    ' setting and argument, separate from PRIM_USLUG and PRIM_BANK.
                    Case "OPLATA__PRIM"
                        'Примечание
                        'Если в настройках выбрали игнорировать Примечание
                        If TUNER_DATA_GetValue("LOAD_OPLATA_DOUBLE_PRIM", LOAD_OPLATA_DOUBLE) <> 0 Then
                            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
                            Exit For
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Or LOAD_OPLATA_DOUBLE = "2" Then
                            bDouble = True
                            strOPLATA__PRIM = arLoad_OPLATA(I).ValueForSQL
                        End If
                        If LOAD_OPLATA_DOUBLE = "1" Then
                            bRuleLoad = True
                        End If

                End Select

            Next
            ' These 28 appends, after the 4 leading arguments, give the 32-argument call. The
            ' order must match the server function's parameter list exactly: for example,
            ' DIRECTION goes after SUMK and before D_REFER. Reordering any line shifts every later
            ' value into the wrong parameter.
            strSQL &= ", " & strSCHET__N_SCHET
            strSQL &= ", " & strIN_PART__NAMEP
            strSQL &= ", " & strIN_PART_BANKS__NAMEB
            strSQL &= ", " & strPS__N_PS
            strSQL &= ", " & strOPLATA__VALP
            strSQL &= ", " & strOPLATA__SUMP
            strSQL &= ", " & strOPLATA__VALK
            strSQL &= ", " & strOPLATA__SUMK
            strSQL &= ", " & strOPLATA__DIRECTION
            strSQL &= ", " & strOPLATA__D_REFER_SPRAV_PRED
            strSQL &= ", " & strOPLATA__KODOP
            strSQL &= ", " & strOPLATA__VID_USLUG
            strSQL &= ", " & strOPLATA__KODS
            strSQL &= ", " & strOPLATA__N_REFER
            strSQL &= ", " & strOPLATA__D_PLAT
            strSQL &= ", " & strOPLATA__N_PLAT
            strSQL &= ", " & strOPLATA__PRIZ_OUT
            strSQL &= ", " & strOPLATA__TYPE
            strSQL &= ", " & strOPLATA__TYPE_99010
            strSQL &= ", " & strOPLATA__KODS_IN_BANK
            strSQL &= ", " & strOPLATA__D_VAL
            strSQL &= ", " & strOPLATA__KOD_VAL
            strSQL &= ", " & strOPLATA__SUM_VAL
            strSQL &= ", " & strOPLATA__VID_DIRECTION
            strSQL &= ", " & strOPLATA__D_SPR_PRED
            strSQL &= ", " & strOPLATA__PRIM_USLUG
            strSQL &= ", " & strOPLATA__PRIM_BANK
            strSQL &= ", " & strOPLATA__PRIM
            ' The alias ERRORS_OUT is the column name read back from the result row below.
            strSQL &= " ) AS  ERRORS_OUT"
            ' The query is built even when nothing is enabled, but it is sent only if at least one
            ' field's setting was "1" or "2". Otherwise the function returns "" without a server
            ' round trip.
            If bDouble = False Then Exit Function

            ' The adapter takes the statement text and the global connection string; Fill opens
            ' and closes the connection itself.
            Dim da As New SqlClient.SqlDataAdapter(strSQL, gConString)
            ' Clear followed by Reset empties the DataSet and drops any schema, so the result
            ' always lands in Tables(0).
            ds.Clear()
            ds.Reset()
            ' A scalar SELECT yields one table with one row, which the next line relies on when it
            ' reads Rows(0).
            da.Fill(ds)
            ' The length check uses the trimmed text, so a whitespace-only answer counts as no
            ' duplicate and leaves the result "". The text returned below is not trimmed.
            If ds.Tables(0).Rows(0)("ERRORS_OUT").ToString.Trim.Length > 0 Then
                ' When no field had setting "1", a found match is returned with a leading "!".
                ' Example: the server returns "X" with only "2" settings in use, so the caller
                ' gets "!X"; with at least one "1" setting, the caller gets "X".
                If Not bRuleLoad Then
                    CheckDoubleOnServer = "!" & ds.Tables(0).Rows(0)("ERRORS_OUT").ToString
                Else
                    CheckDoubleOnServer = ds.Tables(0).Rows(0)("ERRORS_OUT").ToString
                End If
            End If

        Catch ex As Exception
            ' Any exception from building or running the query, including SQL errors, becomes "!"
            ' plus the full exception text. A caller testing for the leading "!" handles it the
            ' same way as a match found without any "1" setting.
            CheckDoubleOnServer = "!" & ex.ToString
        End Try
    End Function
#End Region

End Module
