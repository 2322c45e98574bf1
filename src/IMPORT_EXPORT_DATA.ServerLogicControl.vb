' Runs the server-side logical control for one loaded document and either stops, reports or hands
' it on for loading. The checks run in a fixed order, and all share one server DataSet and a set
' of index variables. Each check returns a message string, where a leading "!" marks an error.
' Every message goes to the StreamWriter under a header that is written once per document. If no
' check reported an error and this is not a check-only run, the collected indices and "new" flags
' are passed to Load_Documents, whose result becomes the return value.
Option Strict Off
Option Explicit On
Imports BCCAS.ВидОплаты
Imports BCCAS.ТипПлатежа
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports System.IO
Imports System.Data.SqlClient
Imports BCCAS.Data

Partial Module IMPORT_EXPORT_DATA

    ''' <summary>
    ''' Returns 2 if any check reported an error. Otherwise it returns 0 when OnlyCheck is set, or
    ''' the result of Load_Documents. Messages without "!" are only logged, so they never block the
    ''' load. For example, a warning-only document gives 0 under OnlyCheck and is loaded otherwise.
    ''' Only element 0 of arLoad_DOC is read here to choose the checks; the whole array goes to each
    ''' check.
    ''' </summary>
    Private Function LogicControlOnServer(ByVal arLoad_DOC() As strLoad_Document, ByVal NPP_DOC As String, _
                                          ByVal sw As System.IO.StreamWriter, ByVal OnlyCheck As Boolean, _
                                          ByVal sTypeDoc As String, _
                                          ByVal iTypeLoad As Integer) As Integer  ' OnlyCheck - признак проверки 
        ' dsSrv is the one DataSet that every check below receives.
        Dim dsSrv, ds As DataSet
        dsSrv = New DataSet()
        ds = New DataSet()

        ' Holds the message from the most recent check. Every block below reads it right after its
        ' own call.
        Dim Tmp_Str As String = ""
        ' Set by whichever block logs a message first, so the document header line is written at
        ' most once.
        Dim Tmp_PRexists As Boolean = False
        ' Sticky error flag: once any message starts with "!", no later result can clear it, and
        ' the function returns 2.
        Dim Tmp_PR_ERROR As Boolean = False
        Dim Tmp_REF_PS_NOTE As String = ""
        Dim Tmp_REF_INOTHERCURR_NOTE As String = ""
        ' These indices and IDs all start at -1 and are passed from check to check and then to
        ' Load_Documents. Later calls read the values left after earlier ones, so the order of the
        ' blocks matters. For example, the duplicate check runs only when iResid_idx is no longer
        ' negative at that point.
        Dim iResid_idx As Integer = -1
        Dim iSchet_idx As Integer = -1
        Dim iSchet_idx_zarub As Integer = -1
        Dim iSTR_VALOPER As String = ""
        Dim iIn_part_idx As Integer = -1
        Dim iIn_part_banks_idx As Integer = -1
        Dim iPayment_idx As Integer = -1
        Dim iPS_ID As Integer = -1
        Dim iOplata_idx As Integer = -1
        Dim iDog_idx As Integer = -1
        Dim iTranshID As Integer = -1
        Dim iZaimId As Integer = -1
        Dim iGrafVozvr As Integer = -1
        Dim iThird_partyId As Integer = -1
        ' These flags are True only when their check returned an empty message (SPR flags: no
        ' error). Load_Documents receives them.
        Dim PR_THIRD_PARTY_NEW As Boolean = False
        Dim PR_TRANSH_NEW As Boolean = False
        Dim PR_ZAIM_NEW As Boolean = False
        Dim PR_GRAF_VOZVR_NEW As Boolean = False
        Dim PR_PS_MOD_NEW As Boolean = False
        Dim PR_SPR_CONFIRM As Boolean = False
        Dim PR_SPR_VAL_OPR As Boolean = False
        Dim PR_SPR_RUB As Boolean = False
        Dim PR_PS_PEREVOD As Boolean = False


        ' The client check always runs, whatever LoadDoc is, and runs first, so every later check
        ' receives iResid_idx after it.
        Tmp_Str = CheckLogicOnServerResidents(arLoad_DOC, dsSrv, iResid_idx)
        If Tmp_Str.Trim.Length > 0 Then
            ' A leading "!" marks an error: it is stripped before logging and raises the error
            ' flag. Substring is only reached when the trimmed text is non-empty, so it cannot go
            ' out of range.
            If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                Tmp_PR_ERROR = True
            End If
            ' The same header-once pattern repeats in every block below.
            If Not Tmp_PRexists Then
                ' With iTypeLoad = 0 and NPP_DOC = "5", the header reads sTypeDoc followed by "
                ' порядковый № 5 (логический контроль):". Any other iTypeLoad joins sTypeDoc and
                ' the number with a single space.
                WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                        NPP_DOC & " (логический контроль):")
                Tmp_PRexists = True
            End If
            WriteRow(sw, "- Логический контроль информации о Клиенте Банка:")
            WriteTab(sw)
            WriteRow(sw, Tmp_Str.Trim)
        End If


        ' Runs when the document itself is an account, or when it carries account data alongside
        ' another type. iSTR_VALOPER is handed to this check and later to the SPR_VAL_OPR check.
        If arLoad_DOC(0).LoadDoc = "SCHET" Or (arLoad_DOC(0).PRExistInfoSchet) Then
            Tmp_Str = CheckLogicOnServerSchet(arLoad_DOC, dsSrv, iResid_idx, iSchet_idx, iSTR_VALOPER)

            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                End If
                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль информации о Счете:")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            End If
        End If
        'Логический контроль по информации о счетах(зарубеж)
        If arLoad_DOC(0).LoadDoc = "ZARUBEZH_SCHET" Or (arLoad_DOC(0).PRExistInfoZARUBEZH_Schet) Then
            ' Receives iResid_idx from the client check and uses its own index, iSchet_idx_zarub,
            ' separate from iSchet_idx.
            Tmp_Str = CheckLogicOnServerZARUBEZH_Schet(arLoad_DOC, dsSrv, iResid_idx, iSchet_idx_zarub)

            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                End If
                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль информации о Счёте, открытом в Банке за пределами территории РФ:")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            End If
        End If


        ' The foreign-party check runs before the foreign-bank check because the latter is given
        ' iIn_part_idx.
        If arLoad_DOC(0).LoadDoc = "IN_PART" Or (arLoad_DOC(0).PRExistInfoInPart) Then 'добавлена проверка (PRExistInfoInPart) для возможности загрузки из одного Xml-документа данных
            Tmp_Str = CheckLogicOnServerInPart(arLoad_DOC, dsSrv, iResid_idx, iIn_part_idx)
            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                End If
                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль информации об Иностранном Контрагенте:")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            End If
        End If

        If arLoad_DOC(0).LoadDoc = "IN_PART_BANKS" Or (arLoad_DOC(0).PRExistInfoInPartBanks) Then 'добавлена проверка (PRExistInfoInPartBanks) для возможности загрузки из одного Xml-документа данных
            ' Gets both iIn_part_idx and its own iIn_part_banks_idx. The contract and payment
            ' checks later receive both values.
            Tmp_Str = CheckLogicOnServerInPartBanks(arLoad_DOC, dsSrv, iResid_idx, iIn_part_idx, iIn_part_banks_idx)

            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                End If
                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль информации о Банке Иностранного Контрагента:")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            End If
        End If


        ' Cleared because the two PS calls below are conditional while the logging block after
        ' them always runs. Without this reset, the foreign-bank message would be logged a second
        ' time under the УК heading.
        Tmp_Str = ""
        ' Receives iIn_part_idx, iDog_idx and iTranshID before the contract and tranche checks
        ' have run. It also fills the two note strings that go to Load_Documents.
        If arLoad_DOC(0).LoadDoc = "PS" Then
            Tmp_Str = CheckLogicOnServerPS(arLoad_DOC, dsSrv, iResid_idx, iPS_ID, iIn_part_idx, iDog_idx, iTranshID, Tmp_REF_PS_NOTE, Tmp_REF_INOTHERCURR_NOTE)
        End If


        ' When the document is PS and PRExistInfoPS is also set, this call replaces the
        ' CheckLogicOnServerPS message, so only this result is logged.
        If (arLoad_DOC(0).PRExistInfoPS) Then
            Tmp_Str = DEF_PS_ID_BY_N_PS(arLoad_DOC, iResid_idx, iPS_ID, Tmp_REF_PS_NOTE)
        End If


        ' A single logging block covers whichever of the two PS calls ran last. If neither ran,
        ' Tmp_Str is empty and nothing is written.
        If Tmp_Str.Trim.Length > 0 Then
            If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                Tmp_PR_ERROR = True
            End If
            If Not Tmp_PRexists Then
                WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                         NPP_DOC & " (логический контроль):")
                Tmp_PRexists = True
            End If
            WriteRow(sw, "- Логический контроль информации о УК:")
            WriteTab(sw)
            WriteRow(sw, Tmp_Str.Trim)
        End If

        If arLoad_DOC(0).LoadDoc = "DOGOVOR" Or (arLoad_DOC(0).PRExistInfoDogovor) Then
            ' Runs after the PS step and receives iTranshID, iIn_part_idx and iIn_part_banks_idx
            ' from the earlier checks.
            Tmp_Str = CheckLogicOnServerDogovor(arLoad_DOC, dsSrv, iResid_idx, iDog_idx, iTranshID, iIn_part_idx, iIn_part_banks_idx)
            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                End If
                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль информации о Договоре:")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            End If
        End If
        'третьи лица
        If arLoad_DOC(0).LoadDoc = "THIRD_PARTY" Or (arLoad_DOC(0).PRExistInfoTHIRD_PARTY) Then
            ' Gets iPS_ID from the PS step, so a third party is checked against whatever that step
            ' found.
            Tmp_Str = CheckLogicOnServerTHIRD_PARTY(arLoad_DOC, dsSrv, iResid_idx, iPS_ID, iThird_partyId)
            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                End If
                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль информации о Третьем лице(ах):")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            Else
                ' An empty result means the check raised nothing, and the third-party data is
                ' flagged as new for loading. Any message, even one without "!", leaves the flag
                ' False.
                PR_THIRD_PARTY_NEW = True
            End If
        End If


        If arLoad_DOC(0).LoadDoc = "OPLATA" Then
            ' Runs only for payment documents and consumes almost every index collected above,
            ' including the foreign-account and third-party ones.
            Tmp_Str = CheckLogicOnServerOplata(arLoad_DOC, dsSrv, iResid_idx, iSchet_idx, iSchet_idx_zarub, iIn_part_idx, iIn_part_banks_idx, iPayment_idx,
                                               iOplata_idx, iDog_idx, iTranshID, iThird_partyId)
            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                End If
                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль информации о Платеже:")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            End If

            ' The duplicate check is skipped while iResid_idx is still negative. It runs whatever
            ' the payment check above returned.
            If iResid_idx >= 0 Then
                Tmp_Str = CheckDoubleOnServer(arLoad_DOC, iPayment_idx, iResid_idx, iPS_ID, iSchet_idx, iIn_part_idx, iIn_part_banks_idx)
                If Tmp_Str.Trim.Length > 0 Then
                    If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                        Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                        Tmp_PR_ERROR = True
                    End If
                    ' If nothing has been logged yet, the header itself names the duplicate check
                    ' and no section title follows. Otherwise a section title is added under the
                    ' existing logical-control header.
                    If Not Tmp_PRexists Then
                        WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                                 NPP_DOC & " (контроль дублирования на сервере):")
                        Tmp_PRexists = True
                    Else
                        WriteRow(sw, "- Контроль дублирования информации о Платеже:")
                    End If

                    WriteTab(sw)
                    WriteRow(sw, Tmp_Str.Trim)
                End If
            End If

        End If

        If arLoad_DOC(0).LoadDoc = "TRANSH" Or (arLoad_DOC(0).PRExistInfoTransh) Then
            ' The tranche, loan and schedule checks below all receive only iResid_idx and
            ' iDog_idx. Each sets its "new" flag only on an empty result.
            Tmp_Str = CheckLogicOnServerTransh(arLoad_DOC, dsSrv, iResid_idx, iDog_idx)
            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                End If
                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль информации о Транше(ах):")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            Else
                ' Same rule as the third-party flag: any message, warning or error, leaves
                ' PR_TRANSH_NEW False.
                PR_TRANSH_NEW = True
            End If
        End If

        If arLoad_DOC(0).LoadDoc = "ZAIM" Or (arLoad_DOC(0).PRExistInfoZaim) Then
            Tmp_Str = CheckLogicOnServerZaim(arLoad_DOC, dsSrv, iResid_idx, iDog_idx)
            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                End If
                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль информации о Займе(ах):")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            Else
                PR_ZAIM_NEW = True
            End If
        End If

        If arLoad_DOC(0).LoadDoc = "GRAF_VOZVR" Or (arLoad_DOC(0).PRExistInfoGraf_Vozvr) Then
            Tmp_Str = CheckLogicOnServerGraf_Vozvr(arLoad_DOC, dsSrv, iResid_idx, iDog_idx)
            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                End If
                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль информации о Графиках платежей по возврату основного долга и процентных платежей:")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            Else
                PR_GRAF_VOZVR_NEW = True
            End If
        End If

        If arLoad_DOC(0).LoadDoc = "PS_MOD" Or (arLoad_DOC(0).PRExistInfoPS_MOD) Then
            Tmp_Str = CheckLogicOnServerPS_MOD(arLoad_DOC, dsSrv, iResid_idx)
            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                End If
                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль информации о Переоформлении(ях) УК:")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            Else
                PR_PS_MOD_NEW = True
            End If
        End If

        If arLoad_DOC(0).LoadDoc = "PS_PEREVOD" Or (arLoad_DOC(0).PRExistInfoPS_PEREVOD) Then
            Tmp_Str = CheckLogicOnServerPS_PEREVOD(arLoad_DOC, dsSrv, iResid_idx)
            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                End If
                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль информации о Переводе(ах) УК:")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            Else
                PR_PS_PEREVOD = True
            End If
        End If

        If arLoad_DOC(0).LoadDoc = "SPR_CONFIRM" Then
            ' Unlike the checks above, iTypeLoad is passed in here. The check also receives
            ' iZaimId and iGrafVozvr, which are still -1 unless it sets them.
            Tmp_Str = CheckLogicOnServerSPR_CONFIRM(arLoad_DOC, dsSrv, iResid_idx, iPS_ID, iTypeLoad, iDog_idx, iTranshID, iZaimId, iGrafVozvr)
            If Tmp_Str.Trim.Length > 0 Then ' добавлено проверка на ввод сообщения и не ошибка Проверки актуальности справки о подтверждающих документах не пройдена (сотрудник может отменить эту операцию)
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                Else
                    ' A message without "!" still counts as passed: the flag is set and loading
                    ' can go ahead, as the existing comment allows for a warning the operator may
                    ' dismiss.
                    PR_SPR_CONFIRM = True
                End If

                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль Справки о подтверждающих документах (ПД):")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            Else
                ' No message at all also sets the flag, so PR_SPR_CONFIRM stays False only when
                ' the check returned an error.
                PR_SPR_CONFIRM = True
            End If
        End If

        If arLoad_DOC(0).LoadDoc = "SPR_VAL_OPR" Then
            ' Receives iSchet_idx and iSTR_VALOPER as left by the account check, which ran only if
            ' account data was present.
            Tmp_Str = CheckLogicOnServerSPR_VAL_OPR(arLoad_DOC, dsSrv, iResid_idx, iZaimId, iGrafVozvr, iSchet_idx, iSTR_VALOPER)

            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then

                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                Else
                    PR_SPR_VAL_OPR = True
                End If

                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль Справки о валютных операциях (ВО):")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            Else
                PR_SPR_VAL_OPR = True
            End If
        End If

        ' The flag follows the same rule as the other two certificate checks: True for a warning
        ' or no message, False only on an error.
        If arLoad_DOC(0).LoadDoc = "SPR_RUB" Then
            Tmp_Str = CheckLogicOnServerSPR_RUB(arLoad_DOC, dsSrv, iResid_idx, iSchet_idx, iZaimId, iGrafVozvr)

            If Tmp_Str.Trim.Length > 0 Then
                If Tmp_Str.Trim.Substring(0, 1) = "!" Then
                    Tmp_Str = Tmp_Str.Trim.Substring(1, Tmp_Str.Trim.Length - 1)
                    Tmp_PR_ERROR = True
                Else
                    PR_SPR_RUB = True
                End If
                If Not Tmp_PRexists Then
                    WriteRow(sw, sTypeDoc & IIf(iTypeLoad = 0, " порядковый № ", " ") & _
                             NPP_DOC & " (логический контроль):")
                    Tmp_PRexists = True
                End If
                WriteRow(sw, "- Логический контроль Справки о поступлении валюты РФ (ПВРФ):")
                WriteTab(sw)
                WriteRow(sw, Tmp_Str.Trim)
            Else
                PR_SPR_RUB = True
            End If
        End If

        ' The error check comes first, so an error yields 2 even when OnlyCheck is set.
        If Tmp_PR_ERROR Then
            LogicControlOnServer = 2
        ElseIf OnlyCheck Then
            LogicControlOnServer = 0
        Else
            ' Every index, note and flag gathered above is forwarded, and the load result is
            ' returned unchanged.
            LogicControlOnServer = Load_Documents(arLoad_DOC, NPP_DOC, sw, sTypeDoc, iTypeLoad, _
                                                  iResid_idx, iSchet_idx, _
                                                  iSchet_idx_zarub, iIn_part_idx, iIn_part_banks_idx, _
                                                  iPayment_idx, iPS_ID, _
                                                  Tmp_REF_PS_NOTE, Tmp_REF_INOTHERCURR_NOTE, _
                                                  iOplata_idx, iDog_idx, iTranshID, _
                                                  iZaimId, iGrafVozvr, iThird_partyId, _
                                                  PR_TRANSH_NEW, PR_ZAIM_NEW, _
                                                  PR_GRAF_VOZVR_NEW, PR_SPR_CONFIRM, PR_SPR_VAL_OPR, PR_SPR_RUB, _
                                                  PR_PS_MOD_NEW, PR_PS_PEREVOD, PR_THIRD_PARTY_NEW)
        End If
    End Function

End Module
