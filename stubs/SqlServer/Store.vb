' Stands in for Microsoft SQL Server's database BCC_2240: its stored procedures answered generically from one
' in-memory table per entity (the name before the verb), saved to a data file after each change.
' procedures.tsv names per procedure what its name does not say; seed.tsv holds the first rows.
Imports System.Reflection

''' <summary>What one call answers.</summary>
Public Class CallResult
    Public ReadOnly Sets As New List(Of ResultSet)
    Public Status As Integer
    Public ReadOnly Outputs As New Dictionary(Of String, Object)
    Public IsFunction As Boolean
    Public FunctionValue As Object = DBNull.Value
    Public FunctionType As TdsType
End Class

Public Class SqlStore
    Public Const DatabaseName As String = "BCC_2240"
    Public ReadOnly DataFile As String

    Private Class ProcInfo
        Public Table As String
        Public Key As String
        Public Sets As New List(Of List(Of String))
        ''' <summary>Result columns given as NAME=COLUMN: the column of the table the name answers (NAME='text': that text).</summary>
        Public Aliases As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>A later set written TABLE/COLUMN:first,...: the rows of TABLE whose COLUMN is that of a selected row; the first
        ''' set written TABLE/COLUMN=OWN:first,...: the rows whose OWN is the COLUMN of a row of TABLE the passed parameters select.</summary>
        Public Links As New Dictionary(Of Integer, String())
        ''' <summary>What refuses a delete, in order (the fifth column): PR_CLOSE=code, TABLE=code or TABLE/COLUMN=code (Refused).</summary>
        Public Refusals As New List(Of String)
    End Class

    Private Class Table
        Public ReadOnly Columns As New List(Of String)
        Public Rows As New List(Of Dictionary(Of String, Object))
    End Class

    Private tables As New Dictionary(Of String, Table)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly procs As New Dictionary(Of String, ProcInfo)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly keys As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly gate As New Object()
    Private snapshot As Dictionary(Of String, Table)
    Private snapshotOwner As Object

    Private Shared ReadOnly Verbs As String() = {"SELECT", "SEL", "INSERT", "UPDATE", "SET", "DELETE", "CLOSE", "AUTHORISE"}
    ''' <summary>The columns of a receipt on a 4512-У message that an FNS receipt keeps apart (with _FNS).</summary>
    Private Shared ReadOnly FnsReceipt As String() = {"REPLY", "REPLY_FILENAME", "D_REPLY", "STATUS_CHECK", "OPER", "TEL_OPER"}
    ''' <summary>Columns a table keeps unique beside its key, led by the bank: a group's name (FrmEDIT_GROUP's RC 30).</summary>
    Private Shared ReadOnly UniqueColumns As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {{"RESIDENTS_GROUP", "BANK_ID+GROUP_NAME"}}

    Public Sub New(folder As String)
        DataFile = Path.Combine(folder, DatabaseName & ".tsv")
        For Each line In Resource("procedures.tsv")
            If line.StartsWith("#") OrElse line.Trim() = "" Then Continue For
            Dim f = line.Split(ControlChars.Tab)
            Dim p As New ProcInfo With {.Table = f(1), .Key = f(2)}
            If f.Length > 3 AndAlso f(3) <> "" Then
                For Each part In f(3).Split("|"c)
                    If part.Split(","c)(0).Contains(":") Then
                        p.Links(p.Sets.Count) = part.Substring(0, part.IndexOf(":"c)).Split("/"c) : part = part.Substring(part.IndexOf(":"c) + 1)
                    End If
                    p.Sets.Add(part.Split(","c).Where(Function(x) x <> "").Select(Function(x) x.Split("="c)(0)).ToList())
                    For Each spec In part.Split(","c).Where(Function(x) x.Contains("="))
                        p.Aliases(spec.Split("="c)(0)) = spec.Split("="c)(1)
                    Next
                Next
            End If
            If f.Length > 4 Then p.Refusals = f(4).Split(","c).Where(Function(x) x <> "").ToList()
            procs(f(0)) = p
            Dim ent = If(p.Table <> "", p.Table, Split(f(0)).Item1)
            If p.Key <> "" AndAlso ent <> "" AndAlso Not keys.ContainsKey(ent) Then keys(ent) = p.Key
        Next
        If File.Exists(DataFile) Then
            tables = Load(File.ReadAllLines(DataFile, Encoding.UTF8))
        Else
            tables = Load(Resource("seed.tsv"))
            Save()
        End If
    End Sub

    Private Shared Function Resource(name As String) As String()
        Using s = Assembly.GetExecutingAssembly().GetManifestResourceStream(name), r As New StreamReader(s, Encoding.UTF8)
            Return r.ReadToEnd().Split({ControlChars.Lf}, StringSplitOptions.None).Select(Function(l) l.TrimEnd(ControlChars.Cr)).ToArray()
        End Using
    End Function

    ''' <summary>The entity (name before the verb) and the verb of a procedure name.</summary>
    Private Shared Function Split(name As String) As Tuple(Of String, String)
        Dim t = name.Split("_"c)
        For i = 1 To t.Length - 1
            If Verbs.Contains(t(i)) Then Return Tuple.Create(String.Join("_", t.Take(i)), t(i))
        Next
        Return Tuple.Create("", "")
    End Function

    ' ---------------------------------------------------------------- calls

    Public Function [Call](name As String, args As List(Of SqlArg)) As CallResult
        SyncLock gate
            Dim res As New CallResult()
            If name = "RESIDENTS_MOVE_REKVIZIT_TO_UK" Then Return MoveRequisitesToUK(args)
            If name = "COUNT_INF" Then Return CountInf(args)
            If name.StartsWith("PS_UK_CONVERT_") Then Return ConvertAllTo181(name, args)
            ' A line of a text file loaded (RESIDENTS_LOAD_FROM_CSV, LOG_IN_OUT_LOAD_FROM_CSV) is a new row of its table.
            If name.EndsWith("_LOAD_FROM_CSV") Then name = name.Substring(0, name.Length - "_LOAD_FROM_CSV".Length) & "_INSERT"
            ' THIRD_PARTY_LOCK closes or opens a third party for editing as the *_CLOSE_OPEN procedures do (@PR_CLOSE).
            If name = "THIRD_PARTY_LOCK" Then name = "THIRD_PARTY_CLOSE_OPEN"
            ' An FNS receipt on a 4512-У message (*_UPDATE_KVIT_FNS, *_UPDATE_STATUS_FNS, *_DELETE_REPLY_FNS) is kept beside the Bank
            ' of Russia's: the procedure without _FNS, on the receipt's columns named with _FNS (FnsReceipt).
            Dim fns = name.EndsWith("_FNS") AndAlso Not name.Contains("_SELECT_")
            If fns Then name = name.Substring(0, name.Length - "_FNS".Length)
            If name = "RESIDENTS_MOVE" OrElse name = "PS_MOVE" OrElse name = "DOGOVOR_MOVE" Then Return MoveToClient(args)
            If name = "EXPORT_TO_SELNEZO" OrElse name = "EXPORT_TO_SELNEZO_BY_PART" OrElse name.EndsWith("_CHECK_BEFORE_EXPORT_TO_SELNEZO") Then Return ExportToClient(name, args)
            If CallFunction(name, args, res) Then Return res
            If name = "DOCUMENTS_CLOSE_OPEN" Then Return CloseOpenDocuments(args)
            If name.EndsWith("_SAVE_VALUE") Then Return SaveValue(name.Substring(0, name.Length - "_SAVE_VALUE".Length), args)
            If name = "PS_SELECT_DOUBLE" Then Return DoubleContracts()
            If name = "MAKE_N_PS" Then Return NewContractNumber(args)
            If name = "PRINT_VBK_SPD" Then Return DocumentsToPrint(args)
            If name = "XML_LOAD_RESIDENTS" OrElse name = "XML_LOAD_PS" OrElse name = "XML_LOAD_SPR_CONFIRM" Then FindLoaded(name, args)
            ' A PD of a customs declaration loaded from an АСВКБ file (XML_LOAD_SPR_CONFIRM_DT) is a new PD row.
            If name = "XML_LOAD_SPR_CONFIRM_DT" Then name = "SPR_CONFIRM_INSERT"
            ' A UK's change received from the client bank (PS_MOD_LOAD_SELNEZO) is kept among the UK's changes, as the UK card keeps its own.
            If name = "PS_MOD_LOAD_SELNEZO" Then name = "UK_MOD_INSERT"
            ' A UK received from the client bank (PS_LOAD_SELNEZO) answers the PS_ID of the client's UK of its number (FindLoaded);
            ' a PD, currency operation or ПВРФ certificate received (SPR_CONFIRM_LOAD_SELNEZO, SPR_VAL_OPR_LOAD_SELNEZO, SPR_RUB_LOAD_SELNEZO) is kept as the client's under
            ' the UK of its PS__N_PS (an operation's none when empty), as SPR_CONFIRM_INSERT, SPR_VAL_OPR_INSERT and SPR_RUB_INSERT keep theirs, with
            ' the client programme's certificate id and row (ClientNumbers). A UK number the client does not hold (PS_ID 0; a PD's
            ' empty one too: a PD is kept per UK) is not taken: RC 10. The UK received
            ' changes only the load date (D_LOAD) of the client's UK (procedures.tsv: PS by PS_ID): the UK's data stays the bank's.
            Dim received = name.EndsWith("_LOAD_SELNEZO")
            If received Then
                FindLoaded(name, args)
                If Normal(args.First(Function(a) a.Name.Equals("PS_ID", StringComparison.OrdinalIgnoreCase)).Value) = "0" Then Return StatusAnswer(10)
                If name <> "PS_LOAD_SELNEZO" Then ClientNumbers(name.Replace("_LOAD_SELNEZO", ""), args)
                If name = "PS_LOAD_SELNEZO" Then args.RemoveAll(Function(a) Not {"PS_ID", "UID"}.Contains(a.Name.ToUpperInvariant())) Else name = name.Replace("_LOAD_SELNEZO", "_INSERT")
            End If
            If name.StartsWith("XML_VBK_LOAD_VBK_") Then Return LoadVbk(name, args)
            If name = "PS_ALL_PEREOF" Then Return ChangeUk(args)
            If name = "XML_VBK_MOVE_SELECT" Then Return VbkToMove(args)
            If name = "XML_VBK_CONTRACT_IMPORT" OrElse name = "XML_VBK_CREDIT_IMPORT" Then Return ImportVbk(args)
            If name = "U172_INFO_CHECK_COMPLIANCE" Then Return GasPaymentCheck(args)
            If name = "SPR_SELECT_BY_RESIDENT_ID" Then Return CertificatesOf(args)
            If name.EndsWith("_CLEAR") Then Return Cleared(name.Substring(0, name.Length - "_CLEAR".Length), args)
            If name.EndsWith("_DECADE_DELETE") Then Return Cleared(name.Substring(0, name.Length - "_DECADE_DELETE".Length), args)
            If name = "RESIDENTS_GROUP_DELETE" Then Cleared("RESIDENTS_GROUPS", args)
            Dim refusal = Refused(name, args)
            If refusal IsNot Nothing Then Return refusal
            If name = "RESIDENTS_DELETE" OrElse name = "RESIDENTS_DELETE_ALL" Then ClientRowsDeleted(args)
            If name = "SPR_CONFIRM_DELETE" Then Return DeleteCertificate(args)
            ' DOGOVOR_SELECT_NO_UK (11.37) lists the client's contracts no UK is registered on, as the contract list's «без УК» (@FLAG_UK 0);
            ' so does DOGOVOR_SELECT_TO_UK (12.8, those to be registered), a contract list report (CheckReport).
            If name = "DOGOVOR_SELECT_NO_UK" OrElse name = "DOGOVOR_SELECT_TO_UK" Then args.Add(New SqlArg With {.Name = "FLAG_UK", .Value = 0})
            ' DOGOVOR_SELECT_LIST_OPLATA_ALL (the contract report of 11.37) answers all the contract's payments.
            If name = "DOGOVOR_SELECT_LIST_OPLATA_ALL" Then Return PaymentsOf("DOGOVOR_SELECT_LIST_OPLATA", args)
            ' VK_INFORMER_SELECT's second set (D_FINISH, read as the analysis time) is the finish of the bank's last analysis.
            If name = "VK_INFORMER_SELECT" Then args.Add(New SqlArg With {.Name = "D_FINISH", .Value = LastAnalysis(args)})
            If name = "DOGOVOR_SELECT_LIST_OPLATA" OrElse name = "UK_OPLATA_SELECT" OrElse name = "CRP_VBK_OPLATA_138" OrElse name = "UK_PD_SELECT" Then Return PaymentsOf(name, args)
            If name = "XML_VBK_ZAPROS_DFMVK_LOAD_KVIT" OrElse name = "XML_VBK_ZAPROS_DFMVK_DETAILS_LOAD_KVIT" Then Return VbkRequestReceipt(name, args)
            If name.EndsWith("_LOG_USERS_SELECT") Then Return LogUsers(name.Substring(0, name.Length - "_USERS_SELECT".Length), args)
            Dim journal = EventLog(name, args)
            If journal IsNot Nothing Then Return journal
            If name = "U4498_ARHOS_MAKE_ARH_AND_ONE_OS" OrElse name = "U4498_ARHOS_MAKE_PROTOCOL" Then Return ViolationsArchive(name, args)
            ' VIOLATIONS_SET_PR_TO_REPORT / _UNSET_ (13.21 «Включить в ЭС» / «Исключить из ЭС») mark the violation of the passed keys
            ' included in the ES (PR_TO_REPORT 1) or not (0), as a change of its row.
            If name = "VIOLATIONS_SET_PR_TO_REPORT" OrElse name = "VIOLATIONS_UNSET_PR_TO_REPORT" Then args.Add(New SqlArg With {.Name = "PR_TO_REPORT", .Value = If(name = "VIOLATIONS_SET_PR_TO_REPORT", 1, 0)}) : name = "VIOLATIONS_SET_PR_TO_REPORT"
            If name = "U172_INFO_CHECK_EXIST" Then Return GasRequestExists(args)
            If name = "P788_QUERY_MAKE" OrElse name = "P788_ES_MAKE" Then Return DtMessage(name, args)
            If Text.RegularExpressions.Regex.IsMatch(name, "^F664_4_R\d_EXPORT") AndAlso procs.ContainsKey(name) AndAlso procs(name).Table = "" Then Return FiguresNotKept(procs(name))
            If name = "VBK_LIST_TO_CB_S102" Then Return ClosedUksToSend(args)
            If name = "VBK_LIST_TO_CB_S8A" OrElse name = "VBK_LIST_TO_CB_S8A_PREVIEW" Then Return UksToReport(args)
            If name = "P788_INFO_SELECT" OrElse name = "P788_OPLATA_INFO_SELECT" Then Return PaymentsWithDt(name, args)
            If name = "VIOLATIONS_CHECK_RESIDENTS_TYPE" Then Return ClientsWithoutTypeOrResidence(args)
            If name = "F664_4_PERIOD_CALC_R1" Then Return PeriodSectionI(args, False)
            If name = "F664_4_CALC_R1" Then FixedReport(args) : PeriodSectionI(args, True)
            If name.EndsWith("_FILL_PREVIOUS") Then Return FilledFromPrevious(name.Substring(0, name.Length - "_FILL_PREVIOUS".Length), args)
            If name = "F664_PERIOD_TUNER_SELECT_PREV" Then Return EarlierPeriods(args)
            ' A VBK logged as sent to the Bank of Russia is stamped with the time it was logged, a statistical form or DT received
            ' from the FTS (STAT_INSERT, GTD_INSERT) or a record received from the client bank (*_LOAD_SELNEZO) with the time it is stored (D_LOAD),
            ' a message received from the FTS (*_ARJ_FTS_DETAILS_INSERT) with the time it is loaded (D_LOAD_FROM_FTS, «Дата последней загрузки ЭС»).
            ' A notice logged in a journal of letters and notices (UVED_*_LOG_INSERT) is stamped with the time it is made when its generator passes none.
            If name.StartsWith("UVED_") AndAlso name.EndsWith("_LOG_INSERT") AndAlso Not args.Any(Function(a) a.Name.Equals("DATE_MAKE", StringComparison.OrdinalIgnoreCase)) Then args.Add(New SqlArg With {.Name = "DATE_MAKE", .Value = Now})
            Dim stamp = If(name = "SEND_LOG_VBK_4212U_INSERT", "D_SEND", If(name = "STAT_INSERT" OrElse name = "GTD_INSERT" OrElse received, "D_LOAD",
                                                                        If(name.EndsWith("_ARJ_FTS_DETAILS_INSERT"), "D_LOAD_FROM_FTS", Nothing)))
            If stamp IsNot Nothing AndAlso Not args.Any(Function(a) a.Name.Equals(stamp, StringComparison.OrdinalIgnoreCase)) Then args.Add(New SqlArg With {.Name = stamp, .Value = Now})
            If name = "GTD_INSERT" Then Return GtdInsert(args)
            If name.StartsWith("XML_VBK_") AndAlso Not name.StartsWith("XML_VBK_ZAPROS") AndAlso (name.EndsWith("_INSERT") OrElse name = "XML_VBK_UPDATE") Then name = VbkSections(name, args)
            Dim formed = FormedReport(name, args)
            If formed IsNot Nothing Then Return formed
            Dim totals = ListTotals(name, args)
            If totals IsNot Nothing Then Return totals
            Dim details = F665Details(name, args)
            If details IsNot Nothing Then Return details
            If name = "OTCHET_OPLATA_2" Then Return PaymentsReport(args)
            If name.StartsWith("CRP_RASPRED_") Then Return DistributionControl(name, args)
            If CheckReports.Contains(name) Then Return CheckReport(name, args)
            If name.StartsWith("PRINT_WARN_PS_") AndAlso name.EndsWith("_DETAILS") Then Return WarningDetails(name, args)
            If name = "UK_U4512_SELECT" Then Return UkExchange(name, args)
            If name = "CRP_LIST_CONFIRM_PLUS" OrElse name = "CRP_LIST_CONFIRM_MINUS" Then Return DocumentsBySide(name, args)
            If name = "CRP_VBK_CONFIRM_138" AndAlso args.Any(Function(x) x.Name.Equals("PR_N_RAZDEL_VBK", StringComparison.OrdinalIgnoreCase) AndAlso Not TypeOf x.Value Is DBNull) Then Return DocumentsOfSubsection(name, args)
            If name = "VK_INFORMER_UPDATE" OrElse name = "VK_INFORMER_GET_UPDATE_RESULTS" Then Return InformerAnalysis(name, args)
            If name = "TUNER_PATH_SAVE" OrElse name = "TUNER_PATH_SAVE_ALL_BANKS" OrElse name = "TUNER_PATH_SELECT_BY_NAME" Then Return TunerPath(name, args)
            If name = "GRAFIC_FILES_LIST_CHANGE_TYPE_SAVE" OrElse name = "GRAFIC_FILES_CHANGE_TYPE_SAVE" Then Return ChangeTypeSave(name, args)
            Dim listed = Raspred(name, args)
            If listed IsNot Nothing Then Return listed
            Dim info As ProcInfo = Nothing
            procs.TryGetValue(name, info)
            If name = "VIDOP_UPDATE_PR" Then Return SetOperationCodeFlag(args)
            If name = "SPR_CONFIRM_EXCLUDE_PD_FROM_SPR" Then Return ExcludeFromCertificate(args)
            Dim def = name.IndexOf("_DEF_", StringComparison.Ordinal)
            If def < 0 Then def = name.IndexOf("_SELECT_NEXT_", StringComparison.Ordinal)
            If def > 0 AndAlso procs.ContainsKey(name) AndAlso procs(name).Sets.Count = 1 AndAlso procs(name).Sets(0).Count = 1 Then
                Return NextNumber(name.Substring(0, def), procs(name).Sets(0)(0), args)
            End If
            If info Is Nothing Then info = New ProcInfo With {.Table = ""}
            Dim tableName = TableOf(name, info)
            Dim verb = Split(name).Item2
            ' PS_UK_CONVERT brings a passport to the form of 181-И or back: its row takes the passed PRIZ_138.
            If name = "PS_UK_CONVERT" Then tableName = "PS" : verb = "UPDATE"
            ' A name without a verb whose line names a table (the schema queries) reads that table; naming its key
            ' too, it updates the key's row (PS_D_REC_SEND_FTS).
            If verb = "" AndAlso info.Table <> "" Then verb = If(info.Key <> "", "UPDATE", "SELECT")
            Dim passed As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each a In args
                If Not a.Name.StartsWith("#") Then passed(a.Name) = a.Value
            Next
            ' A filter value sent quoted inside its parameter ("'2'": the 4498-У journal's status, for the IN (...) its procedure
            ' builds) is read without its quotes, as @PR_N_RAZDEL_VBK is (DocumentsOfSubsection).
            If verb = "SELECT" Then
                For Each k In passed.Keys.Where(Function(x) TypeOf passed(x) Is String AndAlso Text.RegularExpressions.Regex.IsMatch(CStr(passed(x)), "^'[^']*'$")).ToList()
                    passed(k) = CStr(passed(k)).Trim("'"c)
                Next
            End If
            ' *_DELETE_REPLY (and U4498_ARHOS_DETAILS_DELETE_KVIT) delete the reply stored on the keyed row, not the row: the
            ' file, its name and date the loaders wrote are cleared, and its operator (OPER, TEL_OPER) where the row keeps one.
            ' U4498_ARHOS_KVIT_UPDATE sets the archive's notice as passed: a part not passed is cleared («Удалить информацию ИЭС»
            ' passes none; a save sends the stored notice again).
            Dim replyCleared = If(name.EndsWith("_DELETE_REPLY"), {"REPLY", "REPLY_FILENAME", "D_REPLY", "OPER", "TEL_OPER"}, If(name.EndsWith("_DELETE_KVIT"), {"KVIT", "KVIT_FILENAME", "KVIT_DATE"},
                               If(name = "U4498_ARHOS_KVIT_UPDATE", {"KVIT", "KVIT_FILENAME", "KVIT_FILEPATH", "KVIT_DATE", "KVIT_REZ_ARH", "KVIT_OPER", "KVIT_TEL_OPER", "PRIM"}, Nothing)))
            If replyCleared IsNot Nothing Then
                verb = "UPDATE"
                For Each c In replyCleared.Where(Function(x) Not passed.ContainsKey(x) AndAlso (Not x.EndsWith("OPER") OrElse tables.ContainsKey(tableName) AndAlso
                                                     tables(tableName).Columns.Contains(If(fns, x & "_FNS", x), StringComparer.OrdinalIgnoreCase)))
                    passed(c) = DBNull.Value
                Next
            End If
            If fns Then passed = passed.ToDictionary(Function(kv) If(FnsReceipt.Contains(kv.Key.ToUpperInvariant()), kv.Key & "_FNS", kv.Key), Function(kv) kv.Value, StringComparer.OrdinalIgnoreCase)
            ' A change of the FNS receipt is stamped with its time and the @UID who made it (DKOR_FNS, UID_FNS; its name UID_FNS_NAME).
            If fns AndAlso passed.ContainsKey("UID") Then passed("DKOR_FNS") = Now : passed("UID_FNS") = passed("UID")
            ' So is any other change with @UID of a row whose list shows its «Дата корректировки» and user (reads DKOR and UID_NAME:
            ' the archive journals and their «Детализация»), with DKOR and UID.
            Dim corrected = Not fns AndAlso verb = "UPDATE" AndAlso passed.ContainsKey("UID") AndAlso Not passed.ContainsKey("DKOR") AndAlso
                            procs.Any(Function(p) p.Value.Sets.Count > 0 AndAlso TableOf(p.Key, p.Value).Equals(tableName, StringComparison.OrdinalIgnoreCase) AndAlso
                                          {"DKOR", "UID_NAME"}.All(Function(c) p.Value.Sets(0).Contains(c, StringComparer.OrdinalIgnoreCase)))
            If corrected Then passed("DKOR") = Now
            ' A header of the journals' «Детализация» (*_SELECT_BY_FILE_ID) gets its archive as @FILE: its FILE_ID.
            If name.EndsWith("_SELECT_BY_FILE_ID") AndAlso passed.ContainsKey("FILE") Then passed("FILE_ID") = passed("FILE")
            ' A control date asked of a payment's date (@D_CHECK NULL with @D_REFER: VIOLATIONS_CALC_DATE_CHECK_117_1_3) is a payment's (Computed).
            If verb = "" AndAlso passed.ContainsKey("D_CHECK") AndAlso TypeOf passed("D_CHECK") Is DBNull Then passed("D_CHECK") = Computed("D_CHECK", passed)
            ' PS_UK_CONVERT brings back to 138-И (@PRIZ_138 1) only a contract registered before 01.03.2018; a later one: return 30.
            If name = "PS_UK_CONVERT" AndAlso passed.ContainsKey("PRIZ_138") AndAlso Normal(passed("PRIZ_138")) = "1" AndAlso passed.ContainsKey("PS_ID") Then
                Dim registered = Lookup("PS", "PS_ID", passed("PS_ID"), "D_PS")
                If Not TypeOf registered Is DBNull AndAlso TdsType.ToDate(registered) >= New Date(2018, 3, 1) Then
                    Dim refused = StatusAnswer(30)
                    refused.Status = 30
                    Return refused
                End If
            End If
            ' STAT_INSERT: a statistical form received is kept with the client and UK of its UK number (@N_PC), which it answers.
            If name = "STAT_INSERT" Then UkOfNumber(passed)
            ' The kinds of contracts are read by type (VK.Vid_KontrRead): 0 all, 1 contracts, 2 credit agreements (3, 4: NarrowedBy).
            If name = "VID_KONTR_SELECT" AndAlso passed.ContainsKey("TYPE") AndAlso Normal(passed("TYPE")) = "0" Then passed.Remove("TYPE")
            ' A letter window's list answers each row's latest notice (DATE_MAKE) in the window's journal (LastNotice).
            Dim journaled = If(verb = "SELECT" AndAlso name.Contains("_SELECT_UVED_"), LastNotice(name, passed), Nothing)
            Dim narrow = NarrowedBy(name, info, passed)
            narrow = Unauthorised(narrow, passed)
            narrow = Filtered(name, narrow, passed)
            ' UK_PERIODIC_GROUPS_DELETE: a UK's editors send its earlier registration records again in full, so all but its
            ' current (last) one are cleared first; so are a credit UK's tranches, repayments and loans.
            If name = "UK_PERIODIC_GROUPS_DELETE" AndAlso passed.ContainsKey("PS_ID") Then
                If tables.ContainsKey("PS_PEREVOD") Then
                    Dim own = tables("PS_PEREVOD").Rows.Where(Function(x) Normal(Cell(x, "PS_ID")) = Normal(passed("PS_ID"))).ToList()
                    tables("PS_PEREVOD").Rows.RemoveAll(Function(x) own.IndexOf(x) >= 0 AndAlso own.IndexOf(x) < own.Count - 1)
                End If
                For Each g In {"UK_TRANSH", "UK_GRAF_VOZV", "UK_ZAIM"}
                    If tables.ContainsKey(g) Then tables(g).Rows.RemoveAll(Function(x) Normal(Cell(x, "PS_ID")) = Normal(passed("PS_ID")))
                Next
                Save()
            End If
            ' PR211_ARJ_DELETE: the 211-П queries packed into the archive deleted are free again (Frm211PR_ARJ_JOURNAL's question).
            If name = "PR211_ARJ_DELETE" AndAlso passed.ContainsKey("ARJ_ID") AndAlso tables.ContainsKey("PR211") Then
                For Each q In tables("PR211").Rows.Where(Function(x) Normal(Cell(x, "ARJ_ID")) = Normal(passed("ARJ_ID")))
                    q("ARJ_ID") = DBNull.Value
                Next
                Save()
            End If
            ' U4498_ARHOS_DELETE: the archive's messages (U4498_ARHOS_DETAILS) go with it.
            If name = "U4498_ARHOS_DELETE" AndAlso passed.ContainsKey("ARJ_ID") AndAlso tables.ContainsKey("U4498_ARHOS_DETAILS") Then tables("U4498_ARHOS_DETAILS").Rows.RemoveAll(Function(x) Normal(Cell(x, "ARJ_ID")) = Normal(passed("ARJ_ID")))
            Dim key As String = Nothing
            If tableName <> "" Then keys.TryGetValue(tableName, key)
            ' A change whose line names its own key (a receipt finds its archive by file name) looks the row up by it.
            If info.Key <> "" AndAlso verb <> "INSERT" Then key = info.Key
            ' A key passed under another name (KEY=PARAMETER: a receipt names its e-copy's ND by @ES) is the key.
            If key IsNot Nothing AndAlso key.Contains("=") Then
                If passed.ContainsKey(key.Split("="c)(1)) Then passed(key.Split("="c)(0)) = passed(key.Split("="c)(1)) : passed.Remove(key.Split("="c)(1))
                key = key.Split("="c)(0)
            End If
            Dim t As Table = Nothing
            If tableName <> "" AndAlso Not tables.TryGetValue(tableName, t) Then t = New Table()
            ' SPR_CONFIRM_INSERT_FROM_STAT (14.7), _FROM_GTD (14.1): a statistical form (a DT) changes its UK's PD of the same
            ' registration number (REGNUM; the DT's ND) or of the form it annuls (REGNUM_CANCEL), answered as PD_ID; when the UK
            ' has none, the PD it adds is answered as PD_NEW_ID (PD_ID 0).
            Dim fromDt = name = "SPR_CONFIRM_INSERT_FROM_GTD", fromFts = fromDt OrElse name = "SPR_CONFIRM_INSERT_FROM_STAT", number = If(fromDt, "ND", "REGNUM")
            Dim annulled = If(passed.ContainsKey("REGNUM_CANCEL") AndAlso Not TypeOf passed("REGNUM_CANCEL") Is DBNull, Normal(passed("REGNUM_CANCEL")), Nothing)
            Dim formPd = If(fromFts, t.Rows.FirstOrDefault(Function(x) Normal(Cell(x, "PS_ID")) = Normal(passed("PS_ID")) AndAlso
                                                               (Normal(Cell(x, number)) = Normal(passed(number)) OrElse annulled IsNot Nothing AndAlso Normal(Cell(x, number)) = annulled)), Nothing)
            If formPd IsNot Nothing Then passed("PD_ID") = formPd("PD_ID") : verb = "UPDATE"
            ' The PD holds the form's number, its date (the number's middle part), kind 22_4 (ИМ, goods brought in) or 22_3, the
            ' kinds the PD card leaves to this automatic load (FrmPDD.Validation.vb:1027-1031; a DT: 01_4 or 01_3), currency (G07_KOD; a DT's G221, by its letter code) and value (G07_STOIM; G222), under its UK's
            ' instruction (PRIZ_138 as the PD card counts it; none: 0), in its UK's contract currency (VALK), and where that is
            ' the form's, of the form's value (SUMK; else none: the contract's sum is not the PD's).
            If fromFts Then
                passed("N_GTD") = passed(number) : passed("SUMP") = passed(If(fromDt, "G222", "G07_STOIM")) : passed("KODD") = If(fromDt, "01_", "22_") & If(Normal(passed(If(fromDt, "G011", "G04"))) = "ИМ", "4", "3")
                passed("D_DOC") = DateInNumber(passed(number))
                passed("VALP") = Lookup("VALW", "KOD_LAT", passed(If(fromDt, "G221", "G07_KOD")), "KOD")
                passed("VALK") = Value(passed, "KVALK")
                passed("SUMK") = If(Normal(passed("VALK")) = Normal(passed("VALP")), passed("SUMP"), DBNull.Value)
                Dim instruction = Lookup("PS", "PS_ID", passed("PS_ID"), "PRIZ_138") : passed("PRIZ_138") = If(TypeOf instruction Is DBNull, "0", instruction)
            End If
            Dim current As Dictionary(Of String, Object) = Nothing
            Dim newKey As Object = Nothing
            Dim selected As List(Of Dictionary(Of String, Object)) = Nothing
            ' The report forms' bank lists: BANKS_SELECT_WITH_MARK answers every bank marked, ..._WITHOUT_MARK none.
            Dim mark As Object = If(name.EndsWith("_WITHOUT_MARK"), CObj(False), If(name.EndsWith("_WITH_MARK"), CObj(True), Nothing))

            ' A key of parts led by the bank (a bank's month: F664_TUNER's balance of a currency and account type) is given
            ' whole by the caller: an insert onto a key already kept, or a change onto another row's key, is a duplicate (RC 30,
            ' FrmTuner664D's «Дублирование информации»); so are the columns a table keeps unique beside its key (UniqueColumns).
            Dim unique = If(key IsNot Nothing AndAlso key.StartsWith("BANK_ID+"), key, If(UniqueColumns.ContainsKey(tableName), UniqueColumns(tableName), Nothing))
            If (verb = "INSERT" OrElse verb = "UPDATE") AndAlso unique IsNot Nothing Then
                Dim changed = If(verb = "UPDATE", t.Rows.Where(Function(r) IsKeyRow(r, passed, key)).ToList(), New List(Of Dictionary(Of String, Object)))
                Dim moved = passed.Where(Function(kv) Not kv.Key.EndsWith("_ORIGINAL")).ToDictionary(Function(kv) kv.Key, Function(kv) kv.Value, StringComparer.OrdinalIgnoreCase)
                If t.Rows.Any(Function(r) Not changed.Contains(r) AndAlso IsKeyRow(r, moved, unique)) Then
                    Dim duplicate = StatusAnswer(30)
                    duplicate.Status = 30
                    Return duplicate
                End If
            End If
            Select Case verb
                Case "SELECT", "SEL"
                    Dim rows = t.Rows.Where(Function(r) Matches(r, passed, t) AndAlso narrow(r)).ToList()
                    ' A first set written TABLE/COLUMN=OWN: (Links(0)): the receipts of a bank's archive, *_ARJ_FTS[_DETAILS]_KVIT_SELECT
                    ' with @GTD_ARJ_BANK_ID / @STAT_ARJ_BANK_ID, whose KVIT_FILENAME is a FILENAME of the archive's file list
                    ' (*_ARJ_BANK_DETAILS); the clients of the bank's 321-П records (ZAPROS_KFM_CHECK_RESIDENTS).
                    If info.Links.ContainsKey(0) Then
                        Dim within As Table = Nothing, by = info.Links(0)(1).Split("="c)
                        If Not tables.TryGetValue(info.Links(0)(0), within) Then within = New Table()
                        Dim inList = New HashSet(Of String)(within.Rows.Where(Function(x) Matches(x, passed, within)).Select(Function(x) Normal(Cell(x, by(0)))))
                        rows.RemoveAll(Function(r) Not inList.Contains(Normal(Cell(r, by(1)))))
                    End If
                    ' ZAIM_SELECT: a credit UK's loans are those its card keeps (UK_ZAIM), besides a passport's (ZAIM).
                    If name = "ZAIM_SELECT" AndAlso tables.ContainsKey("UK_ZAIM") Then rows.AddRange(tables("UK_ZAIM").Rows.Where(Function(r) Matches(r, passed, tables("UK_ZAIM")) AndAlso narrow(r)))
                    ' RESIDENTS_GROUP_SELECT_181 (the main window's groups) lists first the standard group «Все Клиенты Банка» (-1, no filter).
                    If name = "RESIDENTS_GROUP_SELECT_181" Then rows.Insert(0, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                        {"GROUP_ID", -1}, {"BANK_ID", If(passed.ContainsKey("BANK_ID"), passed("BANK_ID"), DBNull.Value)}, {"GROUP_NAME", "Все Клиенты Банка"}, {"GROUP_PUBLIC", True}, {"GROUP_CONTROL", False}, {"GROUP_RESIDENTS", False}})
                    Dim cols As New List(Of String)
                    If info.Sets.Count > 0 Then cols.AddRange(info.Sets(0))
                    cols.AddRange(t.Columns.Where(Function(c) Not cols.Contains(c, StringComparer.OrdinalIgnoreCase)))
                    If cols.Count = 0 Then cols.Add("RC")
                    Dim rs As New ResultSet()
                    rs.Columns.AddRange(cols)
                    For Each r In rows
                        ' (A result column given as NAME='text' answers that text on every row: the norm a 173-FZ warning names.)
                        ' (NAME=COLUMN the row's COLUMN, kept or joined: an SVO certificate's N_PS its N_PS_N_DOG_D_DOG.)
                        rs.Rows.Add(cols.Select(Function(c) If(mark IsNot Nothing AndAlso c = "MARK", mark, If(info.Aliases.ContainsKey(c) AndAlso info.Aliases(c).StartsWith("'"), CObj(info.Aliases(c).Trim("'"c)),
                                                            If(Not TypeOf Cell(r, c) Is DBNull, Cell(r, c), If(info.Aliases.ContainsKey(c), Value(r, info.Aliases(c)), Computed(c, r)))))).ToArray())
                    Next
                    res.Sets.Add(rs)
                    current = rows.FirstOrDefault()
                    selected = rows
                Case "INSERT"
                    current = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                    ' (An electronic VBK's staging rows, XML_VBK*, keep its values as written, which the review forms check: a sum too.)
                    Dim asWritten = tableName.StartsWith("XML_VBK") AndAlso Not tableName.StartsWith("XML_VBK_ZAPROS")
                    For Each kv In passed
                        If Not IsStatus(kv.Key) Then current(kv.Key) = If(asWritten, kv.Value, Typed(kv.Key, kv.Value))
                    Next
                    ' A key of parts hands out its first part; led by the bank (a bank's month), the caller gives it whole.
                    If key IsNot Nothing AndAlso key.Contains("+") Then key = If(key.StartsWith("BANK_ID+"), Nothing, key.Split("+"c)(0))
                    If key IsNot Nothing Then
                        Dim max = 0L
                        For Each r In t.Rows
                            Dim v = Cell(r, key)
                            Dim n As Long
                            If Not TypeOf v Is DBNull AndAlso Long.TryParse(TdsType.ToText(v), n) Then max = Math.Max(max, n)
                        Next
                        newKey = If(key.EndsWith("_ID", StringComparison.OrdinalIgnoreCase), NextKey(tableName, max), CInt(max + 1))
                        current(key) = newKey
                    End If
                    ' PR211_INSERT: the query's file is named by the prefix passed and its number in six digits (the replies
                    ' and the archive builder read the number back there); its number of the day counts that day's queries.
                    If name.Equals("PR211_INSERT", StringComparison.OrdinalIgnoreCase) AndAlso newKey IsNot Nothing AndAlso passed.ContainsKey("FILENAME") AndAlso passed.ContainsKey("ES_D_CREATE") Then
                        current("ES_FILENAME") = TdsType.ToText(passed("FILENAME")) & CInt(newKey).ToString("000000")
                        Dim day = TdsType.ToDate(passed("ES_D_CREATE")).Date
                        current("ES_NO_FOR_DAY") = 1 + t.Rows.Where(Function(r) Not TypeOf Cell(r, "ES_D_CREATE") Is DBNull AndAlso TdsType.ToDate(Cell(r, "ES_D_CREATE")).Date = day).Count()
                    End If
                    If name = "DOGOVOR_INSERT" Then newKey = ContractVersion(t, current)
                    ' A VBK payment or PD inserted without its number in the VBK (NPP_VBK NULL) is its UK's next line.
                    If (tableName = "OPLATA_VBK" OrElse tableName = "SPR_CONFIRM_VBK") AndAlso current.ContainsKey("NPP_VBK") AndAlso TypeOf current("NPP_VBK") Is DBNull Then
                        current("NPP_VBK") = CInt(1 + t.Rows.Where(Function(x) Normal(Cell(x, "PS_ID")) = Normal(Cell(current, "PS_ID"))).Select(Function(x) Amount(Cell(x, "NPP_VBK"))).DefaultIfEmpty(0).Max())
                    End If
                    If name = "PR211_ARJ_INSERT" Then FnsArchiveName(t, current, passed)
                    ' An archive inserted without its status (the PR_KVITOK its journal reads: 4512-У, 172-У, 788-П, the FTS/FNS bank
                    ' archives' STATUS_CHECK) is sent: 0, «Отправлен» in the journal's filter and in the combo it saves from.
                    Dim listing As ProcInfo = Nothing
                    If procs.TryGetValue(tableName & "_SELECT", listing) AndAlso listing.Sets.Count > 0 AndAlso listing.Sets(0).Contains("PR_KVITOK") Then
                        Dim status = If(listing.Aliases.ContainsKey("PR_KVITOK"), listing.Aliases("PR_KVITOK"), "PR_KVITOK")
                        If TypeOf Cell(current, status) Is DBNull Then current(status) = 0
                    End If
                    AddRow(tableName, t, current)
                    If name = "UK_INSERT" AndAlso passed.ContainsKey("D_OFORM_PEREVOD") Then CurrentRegistration(current, passed)
                    ' An earlier record (UK_PEREVOD_INSERT) goes before the UK's current one, which stays its last.
                    If name = "UK_PEREVOD_INSERT" Then
                        Dim own = t.Rows.Where(Function(x) Normal(Cell(x, "PS_ID")) = Normal(Cell(current, "PS_ID"))).ToList()
                        If own.Count > 1 Then t.Rows.Remove(own(own.Count - 2)) : t.Rows.Add(own(own.Count - 2)) : own(own.Count - 2)("NPP") = own.Count : Save()
                    End If
                Case "UPDATE", "SET", "DELETE", "CLOSE", "AUTHORISE"
                    Dim rows = t.Rows.Where(Function(r) IsKeyRow(r, passed, key)).ToList()
                    ' A journal's «Удалить все» (UVED_*_LOG_DELETE) removes the rows its list shows, «Действия» @TYPE too; a summary
                    ' notice (its journal counts its items: NoticeCount) goes whole: every row of its client and DATE_MAKE (Notice).
                    If name.StartsWith("UVED_") AndAlso name.EndsWith("_LOG_DELETE") Then
                        Dim list = name.Replace("_DELETE", "_SELECT")
                        rows = rows.Where(Filtered(list, Function(r) True, passed)).ToList()
                        If NoticeCount(procs(list).Sets(0), rows) >= 0 Then
                            Dim notices = New HashSet(Of String)(rows.Select(AddressOf Notice))
                            rows = t.Rows.Where(Function(r) notices.Contains(Notice(r))).ToList()
                        End If
                    End If
                    ' A delete by residents (a report window's marks, TUNER_REPORTS_DELETE_BY_RESIDENTS) removes the marks of
                    ' @REPORT_NAME of @RESIDENT_ID, or with @GROUP_ID alone of the group's clients by the clients' list's group rule
                    ' (RESIDENTS_SELECT in Filtered), whatever group a mark was saved under.
                    If name.EndsWith("_DELETE_BY_RESIDENTS") Then
                        Dim ofGroup = Filtered("RESIDENTS_SELECT", Function(r) True, passed)
                        rows = t.Rows.Where(Function(r) Matches(r, passed, t) AndAlso ofGroup(r)).ToList()
                    End If
                    For Each r In rows
                        Select Case verb
                            Case "UPDATE", "SET"
                                ' @UID names who makes the change, not a value of the row (a correction stamped above keeps it); nor do the *_ORIGINAL keys, nor, in a change
                                ' by <key>_ORIGINAL, the columns the procedure answers (VIOLATIONS_UPDATE's VIOLATION_ID, VIOLATION_NPP).
                                Dim answered = If(key IsNot Nothing AndAlso passed.ContainsKey(key & "_ORIGINAL") AndAlso info.Sets.Count > 0, info.Sets(0), New List(Of String))
                                For Each kv In passed
                                    If Not IsStatus(kv.Key) AndAlso (corrected OrElse Not kv.Key.Equals("UID", StringComparison.OrdinalIgnoreCase)) AndAlso Not kv.Key.EndsWith("_ORIGINAL", StringComparison.OrdinalIgnoreCase) AndAlso
                                       Not answered.Contains(kv.Key, StringComparer.OrdinalIgnoreCase) Then r(kv.Key) = Typed(kv.Key, kv.Value) : AddColumn(t, kv.Key)
                                Next
                                If name = "UK_UPDATE" AndAlso passed.ContainsKey("D_OFORM_PEREVOD") Then CurrentRegistration(r, passed)
                            Case "DELETE"
                                t.Rows.Remove(r)
                            Case "CLOSE"
                                ' A closing keeps what it is given: the flag, or the date, basis and signers (UK_CLOSE).
                                For Each kv In passed
                                    If Not IsStatus(kv.Key) AndAlso Not kv.Key.Equals("UID", StringComparison.OrdinalIgnoreCase) Then r(kv.Key) = kv.Value : AddColumn(t, kv.Key)
                                Next
                                ' A UK deregistered here ends its last registration record (the VBK's section I, table 3).
                                Dim transfers As Table = Nothing
                                If name = "UK_CLOSE" AndAlso passed.ContainsKey("D_CLOSE") AndAlso tables.TryGetValue("PS_PEREVOD", transfers) Then
                                    Dim last = transfers.Rows.Where(Function(x) Normal(Cell(x, "PS_ID")) = Normal(Cell(r, "PS_ID"))).LastOrDefault()
                                    If last IsNot Nothing Then last("D_CLOSE") = passed("D_CLOSE") : last("O_CLOSE") = passed("O_CLOSE") : AddColumn(transfers, "D_CLOSE") : AddColumn(transfers, "O_CLOSE")
                                End If
                            Case "AUTHORISE"
                                Dim authorised = passed.ContainsKey("AUTHORISE") AndAlso Not TypeOf passed("AUTHORISE") Is DBNull AndAlso TdsType.ToBool(passed("AUTHORISE"))
                                r("D_AUTHORISE") = If(authorised, CObj(Now), DBNull.Value) : AddColumn(t, "D_AUTHORISE")
                        End Select
                    Next
                    If rows.Count > 0 Then Save()
                    current = rows.FirstOrDefault()
                    ' A receipt or notice (*_UPDATE_KVIT) that fits no message or archive kept changes nothing and answers RC 15
                    ' («… не найдено в Журнале регистрации …»).
                    If current Is Nothing AndAlso name.EndsWith("_UPDATE_KVIT") Then
                        Dim missing = StatusAnswer(15)
                        missing.Status = 15
                        missing.Outputs("RC") = 15
                        Return missing
                    End If
                    ' A row named by a key the caller gives, not a number handed out here (a calendar day), is made when missing.
                    If current Is Nothing AndAlso verb = "UPDATE" AndAlso key IsNot Nothing AndAlso Not key.EndsWith("ID", StringComparison.OrdinalIgnoreCase) AndAlso
                       passed.ContainsKey(key) AndAlso Not TypeOf passed(key) Is DBNull Then
                        current = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                        For Each kv In passed.Where(Function(x) Not IsStatus(x.Key))
                            current(kv.Key) = kv.Value
                        Next
                        AddRow(tableName, t, current)
                    End If
            End Select

            If current IsNot Nothing AndAlso verb <> "SELECT" AndAlso verb <> "SEL" Then Audit(tableName, verb, current, passed)
            If name = "LOG_IN_OUT_SELECT" AndAlso res.Sets.Count > 0 Then CodeNames(res.Sets(0))
            If name = "XML_VBK_ZAPROS_DFMVK_SELECT" AndAlso selected IsNot Nothing Then VbkRequestArchiveStatus(res.Sets(0), selected, passed)
            If name.StartsWith("PS_SELECT_UVED_") AndAlso selected IsNot Nothing Then UkSaldoLetters(res.Sets(0), selected, passed)
            If journaled IsNot Nothing AndAlso res.Sets(0).Columns.Contains("DATE_MAKE") Then
                Dim letters = res.Sets(0)
                For Each row In letters.Rows
                    row(letters.Columns.IndexOf("DATE_MAKE")) = journaled(Function(c) If(letters.Columns.Contains(c), row(letters.Columns.IndexOf(c)), DBNull.Value))
                Next
            End If
            ' A summary list of letters (*_SELECT_UVED_* counting the client's payments, UK, DT, forms or violations: NoticeCount)
            ' lists each client once per record of NoticeKeys its line answers (12.17's period), its letter covering all those records
            ' (its window reads them with _FOR_RESIDENT / _LIST*).
            If name.Contains("_SELECT_UVED_") AndAlso selected IsNot Nothing Then OnePer(res.Sets(0), NoticeCount(res.Sets(0).Columns, selected),
                selected.Select(Function(r) String.Join("|", {"RESIDENT_ID"}.Concat(NoticeKeys.Where(Function(c) info.Sets.Count > 0 AndAlso info.Sets(0).Contains(c))).Select(Function(c) Normal(Cell(r, c))))).ToList())
            If (name = "SPR_CONFIRM_SELECT_SPD" OrElse name = "SPR_VAL_OPR_SELECT_SVO" OrElse name = "SPR_CONFIRM_SELECT_HEADER_SPR") AndAlso res.Sets.Count > 0 Then OnePerCertificate(res.Sets(0), name.StartsWith("SPR_CONFIRM"))
            ' An electronic copy's NAME_PATH_URL, as its lists show it: the path or URL, else the name of the file kept here.
            If tableName = "GRAFIC_FILES" AndAlso res.Sets.Count > 0 Then
                Dim url = res.Sets(0).Columns.IndexOf("NAME_PATH_URL"), p = res.Sets(0).Columns.IndexOf("PATH"), n = res.Sets(0).Columns.IndexOf("NAME_FILE")
                If url >= 0 AndAlso p >= 0 AndAlso n >= 0 Then
                    For Each row In res.Sets(0).Rows
                        If TypeOf row(url) Is DBNull Then row(url) = If(TypeOf row(p) Is DBNull, row(n), row(p))
                    Next
                End If
            End If
            If (name = "U4512_LIST_ECVT" OrElse name = "U4512_LIST_ECKR") AndAlso res.Sets.Count > 0 Then
                CopyExtensions(res.Sets(0))
                ' The program names each copy's file by its UK's number (N_PS): a copy of no UK is not listed.
                Dim nPs = res.Sets(0).Columns.IndexOf("N_PS")
                If nPs >= 0 Then res.Sets(0).Rows.RemoveAll(Function(x) TypeOf x(nPs) Is DBNull)
            End If
            ' A 173-FZ warning's D_OZHID_WORK is the working day after its expected date (D_OZHID=D_END in procedures.tsv).
            If name.StartsWith("CRP_WARNING_173_19_1_") AndAlso selected IsNot Nothing Then
                For Each row In res.Sets(0).Rows.Where(Function(x) TypeOf x(res.Sets(0).Columns.IndexOf("D_OZHID")) Is Date)
                    row(res.Sets(0).Columns.IndexOf("D_OZHID_WORK")) = AddWorkDays(CDate(row(res.Sets(0).Columns.IndexOf("D_OZHID"))).Date, 1)
                Next
            End If
            If name.EndsWith("_DETAILS_SELECT_WITH_KVIT_FNS") AndAlso res.Sets.Count > 0 Then MessagesWithArchive(name, res.Sets(0), passed)
            If selected IsNot Nothing Then ArchiveJournal(name, res.Sets(0), passed)
            If name.StartsWith("UVED_") AndAlso name.EndsWith("_LOG_SELECT") AndAlso selected IsNot Nothing Then OnePerNotice(res.Sets(0), selected)

            ' Every other result set, and every set of the other verbs, is one row of the status answer.
            Dim firstExtra = If(verb = "SELECT" OrElse verb = "SEL", 1, 0)
            For s = firstExtra To info.Sets.Count - 1
                Dim cols = If(info.Sets(s).Count > 0, info.Sets(s), New List(Of String) From {"RC"})
                Dim rs As New ResultSet()
                rs.Columns.AddRange(cols)
                If selected IsNot Nothing AndAlso info.Links.ContainsKey(s) Then
                    ' A set of another table: its rows that belong to the selected ones (a UK's transfers, re-registrations, ...).
                    Dim link = info.Links(s), lt As Table = Nothing
                    Dim owners = selected.Select(Function(r) Normal(Cell(r, link(1)))).Where(Function(v) v <> ChrW(0)).ToList()
                    If tables.TryGetValue(link(0), lt) Then
                        ' (ID, the key of the list's rows in the program's grid, is the row's number in the set, as the database's list numbers it.)
                        ' (A column given as NAME=COLUMN answers that column of the row.)
                        For Each r In lt.Rows.Where(Function(x) owners.Contains(Normal(Cell(x, link(1)))))
                            rs.Rows.Add(cols.Select(Function(c) If(c.Equals("ID", StringComparison.OrdinalIgnoreCase), CObj(rs.Rows.Count + 1), Cell(r, If(info.Aliases.ContainsKey(c), info.Aliases(c), c)))).ToArray())
                        Next
                    End If
                ElseIf selected IsNot Nothing AndAlso info.Table <> "" Then
                    ' A procedure whose line names its table answers each set from the same rows (linked sets, row by row).
                    For Each r In selected
                        rs.Rows.Add(cols.Select(Function(c) Cell(r, c)).ToArray())
                    Next
                ElseIf (s = 0 OrElse Not name.EndsWith("_CHECK_EXISTS")) AndAlso Not (name.EndsWith("_CHECK_VIOLATIONS") AndAlso cols.Contains("VIOLATION_ID")) Then
                    ' (A *_CHECK_EXISTS check answers RC = 0 and, in its later sets, nothing missing: no rows; a *_CHECK_VIOLATIONS
                    ' list of the violations found has none: no rule data is kept here to find one.)
                    rs.Rows.Add(cols.Select(Function(c) Answer(c, key, newKey, current, passed)).ToArray())
                End If
                res.Sets.Add(rs)
            Next
            If name = "DB_VAL_OPER_181I" AndAlso selected IsNot Nothing AndAlso res.Sets.Count > 1 Then res.Sets(1) = LoanSchedules(res.Sets(1).Columns, selected)
            If fromFts AndAlso newKey IsNot Nothing Then
                res.Sets(0).Rows(0)(res.Sets(0).Columns.IndexOf("PD_ID")) = 0 : res.Sets(0).Rows(0)(res.Sets(0).Columns.IndexOf("PD_NEW_ID")) = newKey
            End If
            If res.Sets.Count = 0 Then
                Dim rs As New ResultSet()
                rs.Columns.Add("RC")
                rs.Rows.Add(New Object() {0})
                res.Sets.Add(rs)
            End If
            For Each a In args.Where(Function(x) x.IsOutput)
                res.Outputs(a.Name) = Answer(a.Name, key, newKey, current, passed)
            Next
            Return res
        End SyncLock
    End Function

    ''' <summary>The value an answer column or output parameter gets: the new key, RC = 0, empty messages,
    ''' else the row's value or what was passed.</summary>
    Private Shared Function Answer(column As String, key As String, newKey As Object, row As Dictionary(Of String, Object), passed As Dictionary(Of String, Object)) As Object
        If newKey IsNot Nothing AndAlso column.Equals(key, StringComparison.OrdinalIgnoreCase) Then Return newKey
        If column.Equals("RC", StringComparison.OrdinalIgnoreCase) Then Return 0
        If IsMessage(column) Then Return ""
        If row IsNot Nothing AndAlso row.ContainsKey(column) Then Return row(column)
        If passed.ContainsKey(column) Then Return passed(column)
        Return DBNull.Value
    End Function

    Private Shared ReadOnly NoArgs As New Dictionary(Of String, Object)

    ''' <summary>A column the selecting procedures compute, not stored: the days left to D_END (KOL_DAY; a UK's, its contract's; 0 without
    ''' one), the user's mark PR_SELECT (1 for a UK marked for a report in TUNER_REPORTS) or MARK, SELECT_FLAG (False, none ticked), the sum of a PD or payment distributed (SUMK_RASP, onto
    ''' refunds SUMK_RASP_VOZV, both SUMK_RASP_ALL) and left (SUMK_OSTATOK), whether a contract is free for a new UK (PR_READY_SELECT) and its last addendum (PR_LAST), a foreign account's last FNS query (ES_D_CREATE, FNS_REPLY_TYPE), a row's maker's name (UID_NAME), a notice journal's row its actions and payment, a payment notice's control date (D_CHECK, ADD_WORK_DAYS, D_15_NEXT_MONTH), an FNS receipt's its changer's name (UID_FNS_NAME); any other as Joined answers it.</summary>
    Private Function Computed(column As String, r As Dictionary(Of String, Object)) As Object
        Select Case column.ToUpperInvariant()
            Case "SUMK_RASP", "SUMK_RASP_PD"
                Return Distributed(r)
            Case "SUMK_OSTATOK"
                Return Remainder(r)
            Case "SUMK_RASP_VOZV"
                Return Refunded(r)
            Case "SUMK_RASP_ALL"
                Return Distributed(r) + Refunded(r)
            Case "KOL_DAY"
                Dim d = Value(r, "D_END")
                Return If(TypeOf d Is Date, CInt((DirectCast(d, Date).Date - Today).TotalDays), 0)
            Case "D_END_SAN_PERIOD", "DAYS_BEFORE"
                ' A 173-FZ warning's «предполагаемая дата выявления нарушения»: 34 working days after the month of its expected
                ' date (D_OZHID, the UK's D_END); DAYS_BEFORE the days from today to it.
                Dim d = Value(r, "D_END")
                If Not TypeOf d Is Date Then Return DBNull.Value
                Dim found = AddWorkDays(New Date(DirectCast(d, Date).Year, DirectCast(d, Date).Month, 1).AddMonths(1).AddDays(-1), 34)
                Return If(column.ToUpperInvariant() = "DAYS_BEFORE", CObj(CInt((found - Today).TotalDays)), found)
            Case "D_CHECK", "ADD_WORK_DAYS", "D_15_NEXT_MONTH"
                ' A notice's control date of a payment, «[дата платежа + 15 рабочих дней]» (ADD_WORK_DAYS where the notice
                ' answers both): its D_REFER and 15 working days; D_15_NEXT_MONTH «[дата = 15 день, следующий за месяцем
                ' совершения платежа]», the D_CHECK of the roubles' summary notice.
                Dim d = Cell(r, "D_REFER")
                If TypeOf d Is DBNull Then Return DBNull.Value
                If column.ToUpperInvariant() = "D_15_NEXT_MONTH" Then Return New Date(TdsType.ToDate(d).Year, TdsType.ToDate(d).Month, 15).AddMonths(1)
                Return AddWorkDays(TdsType.ToDate(d).Date, 15)
            Case "PR_SELECT"
                ' A UK the user marked for a report (its PS_ID kept in TUNER_REPORTS), 0 for the others.
                Dim marks As Table = Nothing
                Return If(tables.TryGetValue("TUNER_REPORTS", marks) AndAlso Not TypeOf Cell(r, "PS_ID") Is DBNull AndAlso marks.Rows.Any(Function(x) Normal(Cell(x, "PS_ID")) = Normal(Cell(r, "PS_ID"))), 1, 0)
            Case "PR_READY_SELECT"
                ' A contract is ready to be chosen for a new UK while no UK of its client names it.
                Dim ps As Table = Nothing
                Return If(tables.TryGetValue("PS", ps) AndAlso ps.Rows.Any(Function(x) Normal(Cell(x, "DOG_ID")) = Normal(Cell(r, "DOG_ID")) AndAlso Normal(Cell(x, "RESIDENT_ID")) = Normal(Cell(r, "RESIDENT_ID"))), DBNull.Value, CObj(1))
            Case "PR_LAST"
                ' The last addendum of a contract: no row of its DOG_ID with a higher DOG_NPP.
                Dim dogovor As Table = Nothing
                Return If(tables.TryGetValue("DOGOVOR", dogovor) AndAlso dogovor.Rows.Any(Function(x) Normal(Cell(x, "DOG_ID")) = Normal(Cell(r, "DOG_ID")) AndAlso Amount(Cell(x, "DOG_NPP")) > Amount(Cell(r, "DOG_NPP"))), 0, 1)
            Case "MARK", "SELECT_FLAG"
                Return False
            Case "UID_NAME", "TYPE_DOING", "NPP", "D_REFER", "N_REFER"
                ' A row that keeps who made it (UID): the user's name (in USERS). A row of the journals of letters and notices
                ' made (UVED_*_LOG, by UVED_ID): the actions done as the generator's boxes name them (PRINT_FLAG, FILE_FLAG), the
                ' payment's number, date and reference (OPL_ID in OPLATA).
                If column.ToUpperInvariant() = "UID_NAME" Then Return Lookup("USERS", "UID", Cell(r, "UID"), "NAME")
                If r.ContainsKey("UVED_ID") Then
                    If column.ToUpperInvariant() <> "TYPE_DOING" Then Return Lookup("OPLATA", "OPL_ID", Cell(r, "OPL_ID"), column)
                    Dim done = {If(Normal(Cell(r, "PRINT_FLAG")) = "1", "Печать на принтер", ""), If(Normal(Cell(r, "FILE_FLAG")) = "1", "Запись в файл", "")}.Where(Function(x) x <> "")
                    Return If(done.Any(), CObj(String.Join(", ", done)), DBNull.Value)
                End If
            Case "UID_FNS_NAME"
                Return Lookup("USERS", "UID", Cell(r, "UID_FNS"), "NAME")
            Case "ES_D_CREATE", "FNS_REPLY_TYPE"
                ' A foreign account's last query to the FNS (PR211 of its SCHET_ID): when it was made and the reply to it.
                Dim queries As Table = Nothing
                Dim last = If(tables.TryGetValue("PR211", queries) AndAlso r.ContainsKey("SCHET_ID"), queries.Rows.LastOrDefault(Function(x) Normal(Cell(x, "SCHET_ID")) = Normal(Cell(r, "SCHET_ID"))), Nothing)
                Return If(last Is Nothing, DBNull.Value, Cell(last, column))
        End Select
        Return Joined(column, r)
    End Function

    Private Shared Function IsMessage(name As String) As Boolean
        Dim n = name.ToUpperInvariant()
        Return n.Contains("ERR") OrElse n = "MSG" OrElse n.EndsWith("_MSG") OrElse n.Contains("MESSAGE")
    End Function

    Private Shared Function IsStatus(name As String) As Boolean
        Return name.Equals("RC", StringComparison.OrdinalIgnoreCase) OrElse name.Equals("RETURN_VALUE", StringComparison.OrdinalIgnoreCase) OrElse IsMessage(name)
    End Function

    Private Shared Function Cell(r As Dictionary(Of String, Object), column As String) As Object
        Dim v As Object = Nothing
        If r.TryGetValue(column, v) AndAlso v IsNot Nothing Then Return v
        Return DBNull.Value
    End Function

    ''' <summary>The date in a DT's or statistical form's number (ND, REGNUM: its middle part, ddMMyy); else NULL.</summary>
    Private Shared Function DateInNumber(number As Object) As Object
        Dim d As Date, parts = TdsType.ToText(number).Split("/"c)
        Return If(parts.Length > 1 AndAlso Date.TryParseExact(parts(1), "ddMMyy", CultureInfo.InvariantCulture, DateTimeStyles.None, d), CObj(d), DBNull.Value)
    End Function

    ''' <summary>A row matches when every passed parameter that is a column of the table has its value (NULL, '', an id
    ''' of 0 and a contract's version DOG_NPP 0 match all; a list "*A*# *B*" any of its codes). @UID names the user who asks (one user signs in here), not a filter.
    ''' A row kept under a UK without a contract of its own (a PD of the 181-И card: PS_ID, DOG_ID NULL) is on its UK's
    ''' contract: it matches @DOG_ID (and -1, no contract) by the UK's DOG_ID, @DOG_NPP by the UK's DOG_NPP, also where its
    ''' table keeps no DOG_ID column (an e-copy the e-copy card typed under a UK: PS_ID only). A row kept by its document's
    ''' id without a UK or contract of its own (an e-copy of a payment: OPL_ID only; of a PD: PD_ID; of an operation: VO_ID)
    ''' is on its document's UK and contract: it matches @PS_ID, @DOG_ID, @DOG_NPP as the document answers them.</summary>
    Private Function Matches(r As Dictionary(Of String, Object), passed As Dictionary(Of String, Object), t As Table) As Boolean
        For Each kv In passed
            If kv.Key.Equals("UID", StringComparison.OrdinalIgnoreCase) Then Continue For
            If TypeOf kv.Value Is DBNull OrElse kv.Value Is Nothing OrElse TdsType.ToText(kv.Value) = "" Then Continue For
            ' The net number 000 is the operator who sees every client's records.
            If kv.Key.Equals("NSET", StringComparison.OrdinalIgnoreCase) AndAlso TdsType.ToText(kv.Value).Trim() = "000" Then Continue For
            ' The row's contract is its own, else its UK's (Value: Joined), also in a table that keeps PS_ID but no contract; a
            ' row kept by its document's id answers its document's UK and contract.
            Dim contract = {"DOG_ID", "DOG_NPP"}.Contains(kv.Key.ToUpperInvariant())
            Dim document = If(contract OrElse kv.Key.Equals("PS_ID", StringComparison.OrdinalIgnoreCase), DocumentOf(r), Nothing)
            If Not t.Columns.Contains(kv.Key, StringComparer.OrdinalIgnoreCase) AndAlso Not (contract AndAlso t.Columns.Contains("PS_ID", StringComparer.OrdinalIgnoreCase)) AndAlso document Is Nothing Then Continue For
            Dim own = If(document IsNot Nothing, Value(document, kv.Key), If(contract, Value(r, kv.Key), Cell(r, kv.Key)))
            ' @D_END passed with @D_BEG ends the period asked for (U4512_LIST_ESVT), not a UK's end date D_END.
            If kv.Key.Equals("D_END", StringComparison.OrdinalIgnoreCase) AndAlso passed.ContainsKey("D_BEG") Then Continue For
            ' An id of 0 is the report filters' «все» (keys start at 1): it matches all.
            If kv.Key.EndsWith("_ID", StringComparison.OrdinalIgnoreCase) AndAlso Normal(kv.Value) = "0" Then Continue For
            ' A contract's version (DOG_NPP, from 1) of 0 is the contract as a whole (CountPS_For_DOGOVOR's count of its UK).
            If kv.Key.Equals("DOG_NPP", StringComparison.OrdinalIgnoreCase) AndAlso Normal(kv.Value) = "0" Then Continue For
            ' A contract of -1 asks for the rows under no contract (FrmRaspOplata, a client without contracts).
            If kv.Key.Equals("DOG_ID", StringComparison.OrdinalIgnoreCase) AndAlso Normal(kv.Value) = "-1" Then
                If TypeOf own Is DBNull OrElse Normal(own) = "0" Then Continue For Else Return False
            End If
            ' A list of codes as the selection forms pass it, "*A*# *B*": the row's value is one of them.
            Dim text = TdsType.ToText(kv.Value).Trim()
            If text.Length > 1 AndAlso text.StartsWith("*") AndAlso text.EndsWith("*") Then
                If Not text.Split("#"c).Any(Function(c) Normal(c.Trim().Trim("*"c)) = Normal(own)) Then Return False
                Continue For
            End If
            If Normal(own) <> Normal(kv.Value) Then Return False
        Next
        Return True
    End Function

    ''' <summary>The document (payment, PD, operation) a row of another table is kept by (OPL_ID, PD_ID, VO_ID) where the
    ''' row keeps no UK or contract of its own (PS_ID, DOG_ID); else Nothing.</summary>
    Private Function DocumentOf(r As Dictionary(Of String, Object)) As Dictionary(Of String, Object)
        If Not TypeOf Cell(r, "PS_ID") Is DBNull OrElse Not TypeOf Cell(r, "DOG_ID") Is DBNull Then Return Nothing
        Dim documents = {Tuple.Create("OPL_ID", "OPLATA"), Tuple.Create("PD_ID", "SPR_CONFIRM"), Tuple.Create("VO_ID", "SPR_VAL_OPR")}
        If documents.Any(Function(d) tables.ContainsKey(d.Item2) AndAlso tables(d.Item2).Rows.Contains(r)) Then Return Nothing
        For Each d In documents.Where(Function(x) Not TypeOf Cell(r, x.Item1) Is DBNull AndAlso tables.ContainsKey(x.Item2))
            Dim found = tables(d.Item2).Rows.FirstOrDefault(Function(x) Normal(Cell(x, d.Item1)) = Normal(Cell(r, d.Item1)))
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>The row of the passed key; without a known key, the row of every passed *_ID.</summary>
    Private Shared Function IsKeyRow(r As Dictionary(Of String, Object), passed As Dictionary(Of String, Object), key As String) As Boolean
        ' A key passed as NULL or not at all (delete by the journal's filter): the other keys filter, a NULL one skipping its condition.
        Dim byFilter = key IsNot Nothing AndAlso (Not passed.ContainsKey(key) OrElse TypeOf passed(key) Is DBNull)
        ' A key of parts (a contract's DOG_ID+DOG_NPP): the row of every part passed, all versions when only the first is; a
        ' part passed also as <part>_ORIGINAL (a change of the part itself) by that; NULL and '' the same.
        Dim part = Function(k As String) Normal(If(passed.ContainsKey(k & "_ORIGINAL"), passed(k & "_ORIGINAL"), passed(k))).Replace(ChrW(0), "")
        If key IsNot Nothing AndAlso key.Contains("+") AndAlso passed.ContainsKey(key.Split("+"c)(0)) Then Return key.Split("+"c).All(Function(k) Not passed.ContainsKey(k) OrElse Normal(Cell(r, k)).Replace(ChrW(0), "") = part(k))
        ' A single key passed also as <key>_ORIGINAL (the row's key, the key itself its output: a violation's card) by the original.
        If key IsNot Nothing AndAlso passed.ContainsKey(key) AndAlso Not byFilter Then Return Normal(Cell(r, key)) = Normal(If(passed.ContainsKey(key & "_ORIGINAL"), passed(key & "_ORIGINAL"), passed(key)))
        Dim any = False
        For Each kv In passed
            If Not kv.Key.EndsWith("_ID", StringComparison.OrdinalIgnoreCase) OrElse Not r.ContainsKey(kv.Key) Then Continue For
            If byFilter AndAlso TypeOf kv.Value Is DBNull Then Continue For
            If Normal(r(kv.Key)) <> Normal(kv.Value) Then Return False
            any = True
        Next
        Return any
    End Function

    ''' <summary>A value as text for comparing: numbers without trailing zeros, dates as yyyyMMdd HH:mm:ss.</summary>
    Private Shared Function Normal(v As Object) As String
        If v Is Nothing OrElse TypeOf v Is DBNull Then Return ChrW(0)
        If TypeOf v Is Date Then Return TdsType.ToText(v)
        Dim s = TdsType.ToText(v).Trim()
        Dim d As Decimal
        If Decimal.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return (d / 1.0000000000000000000000000000D).ToString(CultureInfo.InvariantCulture)
        If Text.RegularExpressions.Regex.IsMatch(s, "^\d{8}( \d{2}:\d{2}(:\d{2})?)?$") Then Return TdsType.ToText(TdsType.ToDate(s))
        Return s.ToUpperInvariant()
    End Function

    Private Shared Sub AddColumn(t As Table, column As String)
        If Not t.Columns.Contains(column, StringComparer.OrdinalIgnoreCase) Then t.Columns.Add(column)
    End Sub

    Private Sub AddRow(name As String, t As Table, row As Dictionary(Of String, Object))
        For Each c In row.Keys
            AddColumn(t, c)
        Next
        t.Rows.Add(row)
        tables(name) = t
        Save()
    End Sub

    ''' <summary>The distribution of PD over payments, kept as links (table RASPRED: RESIDENT_ID, OPL_ID, PD_ID, SUMK, and
    ''' D_RASPR the time the link was made). OPLATA_SPR_CONFIRM_RASPRED adds a link, OPLATA_SPR_CONFIRM_CANCEL_RASPRED takes
    ''' its sum off the links of the payment and PD, CANCEL_RASPRED drops the client's links (all, no client given) whose
    ''' payment is on @DOG_ID (its own or its UK's contract; NULL: all) and whose time lies in @DATE_BEGIN..@DATE_END (a
    ''' NULL bound open; RC 5 when a bound is passed and no link is dropped); these answer Nothing (the status follows as usual). OPLATA_SELECT_(NOT)RASPRED list the payments
    ''' distributed onto the PD (the client's payments with a remainder), SPR_CONFIRM_SELECT_(NOT)RASPRED the PD the payment
    ''' went to (the client's PD with a remainder), each with its columns as the lists join them (D_RASPR_THIS_*: the time
    ''' of the latest link with the PD or payment passed).</summary>
    Private Function Raspred(name As String, args As List(Of SqlArg)) As CallResult
        Dim passed As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each a In args
            passed(a.Name) = a.Value
        Next
        Dim links As Table = Nothing
        If Not tables.TryGetValue("RASPRED", links) Then links = New Table()
        Dim same = Function(r As Dictionary(Of String, Object), c As String) Not passed.ContainsKey(c) OrElse IsDBNull(passed(c)) OrElse Normal(Cell(r, c)) = Normal(passed(c))
        Select Case name
            Case "OPLATA_SPR_CONFIRM_RASPRED"
                Dim link As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                For Each c In {"RESIDENT_ID", "OPL_ID", "PD_ID", "SUMK"}
                    link(c) = If(passed.ContainsKey(c), passed(c), DBNull.Value)
                Next
                link("D_RASPR") = Date.Now
                AddRow("RASPRED", links, link)
            Case "OPLATA_SPR_CONFIRM_CANCEL_RASPRED"
                TakeOff(links, links.Rows.Where(Function(r) same(r, "OPL_ID") AndAlso same(r, "PD_ID")).ToList(), If(passed.ContainsKey("SUMK"), passed("SUMK"), DBNull.Value))
            Case "CANCEL_RASPRED"
                Dim payments As Table = Nothing
                If Not tables.TryGetValue("OPLATA", payments) Then payments = New Table()
                Dim onContract = Function(l As Dictionary(Of String, Object)) Not passed.ContainsKey("DOG_ID") OrElse IsDBNull(passed("DOG_ID")) OrElse
                                     payments.Rows.Any(Function(p) Normal(Cell(p, "OPL_ID")) = Normal(Cell(l, "OPL_ID")) AndAlso Normal(Value(p, "DOG_ID")) = Normal(passed("DOG_ID")))
                ' A bound passed keeps the links made at or after @DATE_BEGIN, at or before @DATE_END (none kept without a time).
                Dim within = Function(l As Dictionary(Of String, Object), bound As String, after As Boolean) Not passed.ContainsKey(bound) OrElse IsDBNull(passed(bound)) OrElse
                                 (TypeOf Cell(l, "D_RASPR") Is Date AndAlso If(after, CDate(Cell(l, "D_RASPR")) >= ToDate(passed(bound)), CDate(Cell(l, "D_RASPR")) <= ToDate(passed(bound))))
                Dim removed = links.Rows.RemoveAll(Function(r) same(r, "RESIDENT_ID") AndAlso onContract(r) AndAlso within(r, "DATE_BEGIN", True) AndAlso within(r, "DATE_END", False))
                Save()
                ' RC 5: no link made within the range passed (FrmCancelRaspredAll: «распределений не выявлено»).
                If removed = 0 AndAlso {"DATE_BEGIN", "DATE_END"}.Any(Function(b) passed.ContainsKey(b) AndAlso Not IsDBNull(passed(b))) Then Return StatusAnswer(5)
            Case "RASPRED_EXPORT_TOV", "RASPRED_EXPORT_USL", "RASPRED_IMPORT_TOV", "RASPRED_IMPORT_USL"
                RaspredAll(name, passed)
            Case "OPLATA_OPLATA_RASPRED", "OPLATA_OPLATA_CANCEL_RASPRED", "OPLATA_SELECT_RASPRED_VOZV", "OPLATA_SELECT_NOTRASPRED_VOZV"
                Return RaspredVozv(name, passed)
            Case "OPLATA_SELECT_RASPRED", "OPLATA_SELECT_NOTRASPRED", "SPR_CONFIRM_SELECT_RASPRED", "SPR_CONFIRM_SELECT_NOTRASPRED"
                Dim onPayments = name.StartsWith("OPLATA")
                Dim own = If(onPayments, "OPL_ID", "PD_ID"), other = If(onPayments, "PD_ID", "OPL_ID")
                Dim docs As Table = Nothing
                If Not tables.TryGetValue(If(onPayments, "OPLATA", "SPR_CONFIRM"), docs) Then docs = New Table()
                Dim withOther = Function(r As Dictionary(Of String, Object)) links.Rows.Where(Function(l) Normal(Cell(l, own)) = Normal(Cell(r, own)) AndAlso same(l, other))
                Dim here = Function(r As Dictionary(Of String, Object)) withOther(r).Sum(Function(l) Amount(l("SUMK")))
                Dim picked = If(name.Contains("NOTRASPRED"),
                                docs.Rows.Where(Function(r) same(r, "RESIDENT_ID") AndAlso Remainder(r) > 0),
                                docs.Rows.Where(Function(r) here(r) > 0))
                Dim rs As New ResultSet()
                rs.Columns.AddRange(procs(name).Sets(0))
                For Each r In picked
                    rs.Rows.Add(rs.Columns.Select(Function(c)
                                                      If c.StartsWith("SUM_RASPR_THIS") Then Return CObj(here(r))
                                                      If c.StartsWith("D_RASPR_THIS") Then Return If(withOther(r).Select(Function(l) Cell(l, "D_RASPR")).LastOrDefault(Function(d) TypeOf d Is Date), DBNull.Value)
                                                      If c = "SUM_RASPR_ALL" OrElse c = "SUM_RASPR" Then Return Distributed(r) + Refunded(r)
                                                      If c = "SUM_OST" Then Return Remainder(r)
                                                      If c.EndsWith("_DOG_ID") Then Return Value(r, "DOG_ID")
                                                      Return Value(r, c)
                                                  End Function).ToArray())
                Next
                Dim res As New CallResult()
                res.Sets.Add(rs)
                Return res
        End Select
        Return Nothing
    End Function

    ''' <summary>RASPRED_EXPORT_TOV, RASPRED_EXPORT_USL, RASPRED_IMPORT_TOV, RASPRED_IMPORT_USL (the mass distribution): what
    ''' is left of the client's PD (every client's, none given) of the procedure's kind (DocumentKind: 1, 2, 3, 4) goes onto
    ''' what is left of the payments of that kind on the same contract (the document's own, else its UK's; @DOG_ID given,
    ''' that one only) in the same currency (VALK), earliest first (PD by D_DOC, payments by D_REFER); closed documents
    ''' (PR_CLOSE) are left as they are. Each link is added as OPLATA_SPR_CONFIRM_RASPRED adds it.</summary>
    Private Sub RaspredAll(name As String, passed As Dictionary(Of String, Object))
        Dim kind = ProcedureKind(name)
        Dim asked = Function(c As String) passed.ContainsKey(c) AndAlso Not IsDBNull(passed(c))
        Dim arg = Function(c As String, v As Object) New SqlArg With {.Name = c, .Value = v}
        ' The open documents of the kind on a contract (the one passed), of the client passed, the earliest first.
        Dim open = Function(tableName As String, definer As String, dated As String)
                       Dim t As Table = Nothing
                       If Not tables.TryGetValue(tableName, t) Then t = New Table()
                       Return t.Rows.Where(Function(r) TypeOf Cell(r, "PR_CLOSE") Is DBNull AndAlso Not TypeOf Value(r, "DOG_ID") Is DBNull AndAlso
                                               (Not asked("RESIDENT_ID") OrElse Normal(Cell(r, "RESIDENT_ID")) = Normal(passed("RESIDENT_ID"))) AndAlso
                                               (Not asked("DOG_ID") OrElse Normal(Value(r, "DOG_ID")) = Normal(passed("DOG_ID"))) AndAlso
                                               DocumentKind(definer, r) = kind).
                                    OrderBy(Function(r) If(TypeOf Value(r, dated) Is DBNull, Date.MaxValue, ToDate(Value(r, dated)))).ToList()
                   End Function
        Dim payments = open("OPLATA", "DEF_RASPRED_OPLATA", "D_REFER")
        For Each document In open("SPR_CONFIRM", "DEF_RASPRED_PD", "D_DOC")
            Dim pd = document
            For Each p In payments.Where(Function(x) Normal(Value(x, "DOG_ID")) = Normal(Value(pd, "DOG_ID")) AndAlso Normal(Value(x, "VALK")) = Normal(Value(pd, "VALK")))
                Dim sum = Math.Min(Remainder(pd), Remainder(p))
                If sum <= 0 Then Continue For
                Raspred("OPLATA_SPR_CONFIRM_RASPRED", New List(Of SqlArg) From {arg("RESIDENT_ID", Cell(pd, "RESIDENT_ID")), arg("OPL_ID", Cell(p, "OPL_ID")), arg("PD_ID", Cell(pd, "PD_ID")), arg("SUMK", sum)})
            Next
        Next
    End Sub

    ''' <summary>The distribution of a refund over payments, kept as links (table RASPRED_VOZV: RESIDENT_ID, OPL_ID the
    ''' refund, OPL_ID2 the payment, SUMK). OPLATA_OPLATA_RASPRED adds a link, OPLATA_OPLATA_CANCEL_RASPRED takes its sum
    ''' off the links of the refund and payment; both answer RC = 0. OPLATA_SELECT_RASPRED_VOZV lists the payments the
    ''' refund went to, OPLATA_SELECT_NOTRASPRED_VOZV the client's other payments with a remainder.</summary>
    Private Function RaspredVozv(name As String, passed As Dictionary(Of String, Object)) As CallResult
        Dim links As Table = Nothing
        If Not tables.TryGetValue("RASPRED_VOZV", links) Then links = New Table()
        Dim refund = Normal(If(passed.ContainsKey("OPL_ID"), passed("OPL_ID"), DBNull.Value))
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        rs.Columns.AddRange(procs(name).Sets(0))
        res.Sets.Add(rs)
        Select Case name
            Case "OPLATA_OPLATA_RASPRED"
                Dim link As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                For Each c In {"RESIDENT_ID", "OPL_ID", "OPL_ID2", "SUMK"}
                    link(c) = If(passed.ContainsKey(c), passed(c), DBNull.Value)
                Next
                AddRow("RASPRED_VOZV", links, link)
                rs.Rows.Add({CObj(0)})
            Case "OPLATA_OPLATA_CANCEL_RASPRED"
                TakeOff(links, links.Rows.Where(Function(r) Normal(Cell(r, "OPL_ID")) = refund AndAlso Normal(Cell(r, "OPL_ID2")) = Normal(passed("OPL_ID2"))).ToList(), If(passed.ContainsKey("SUMK"), passed("SUMK"), DBNull.Value))
                rs.Rows.Add({CObj(0)})
            Case Else
                Dim docs As Table = Nothing
                If Not tables.TryGetValue("OPLATA", docs) Then docs = New Table()
                Dim here = Function(r As Dictionary(Of String, Object)) links.Rows.Where(Function(l) Normal(Cell(l, "OPL_ID")) = refund AndAlso Normal(Cell(l, "OPL_ID2")) = Normal(Cell(r, "OPL_ID"))).Sum(Function(l) Amount(l("SUMK")))
                Dim picked = If(name.Contains("NOTRASPRED"),
                                docs.Rows.Where(Function(r) Normal(Cell(r, "RESIDENT_ID")) = Normal(passed("RESIDENT_ID")) AndAlso Normal(Cell(r, "OPL_ID")) <> refund AndAlso Remainder(r) > 0),
                                docs.Rows.Where(Function(r) here(r) > 0))
                For Each r In picked
                    rs.Rows.Add(rs.Columns.Select(Function(c)
                                                      If c = "SUM_RASPR_THIS_VOZV" Then Return CObj(here(r))
                                                      If c = "SUM_RASPR_ALL" Then Return Distributed(r) + Refunded(r)
                                                      If c = "SUM_OST" Then Return Remainder(r)
                                                      If c = "OPL_DOG_ID" Then Return Value(r, "DOG_ID")
                                                      Return Value(r, c)
                                                  End Function).ToArray())
                Next
        End Select
        Return res
    End Function

    ''' <summary>The sum of a payment distributed onto refunds or of a refund onto payments (0 for a PD).</summary>
    Private Function Refunded(r As Dictionary(Of String, Object)) As Decimal
        Dim links As Table = Nothing
        If Not r.ContainsKey("OPL_ID") OrElse Not tables.TryGetValue("RASPRED_VOZV", links) Then Return 0
        Dim own = Normal(Cell(r, "OPL_ID"))
        Return links.Rows.Where(Function(l) Normal(Cell(l, "OPL_ID")) = own OrElse Normal(Cell(l, "OPL_ID2")) = own).Sum(Function(l) Amount(l("SUMK")))
    End Function

    ''' <summary>What is left of a payment or PD: its sum less what went onto PD, payments or refunds.</summary>
    Private Function Remainder(r As Dictionary(Of String, Object)) As Decimal
        Return Amount(Cell(r, "SUMK")) - Distributed(r) - Refunded(r)
    End Function

    ''' <summary>The sum distributed of a payment (a row with OPL_ID) or a PD.</summary>
    Private Function Distributed(r As Dictionary(Of String, Object)) As Decimal
        Dim links As Table = Nothing
        If Not tables.TryGetValue("RASPRED", links) Then Return 0
        Dim own = If(r.ContainsKey("OPL_ID"), "OPL_ID", "PD_ID")
        Return links.Rows.Where(Function(l) Normal(Cell(l, own)) = Normal(Cell(r, own))).Sum(Function(l) Amount(l("SUMK")))
    End Function

    ''' <summary>The status answer of a change: one row of RC.</summary>
    Private Shared Function StatusAnswer(rc As Integer) As CallResult
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        rs.Columns.Add("RC")
        rs.Rows.Add(New Object() {rc})
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>The next number of a key column: one more than the highest of the table's rows (1 for none).</summary>
    Private Shared Function NextId(t As Table, column As String) As Integer
        Return 1 + t.Rows.Select(Function(r) Cell(r, column)).Where(Function(v) Not TypeOf v Is DBNull).Select(Function(v) CInt(v)).DefaultIfEmpty(0).Max()
    End Function

    ''' <summary>A cancelled part of a distribution: @SUMK taken off the given links in turn, a link left with nothing dropped.</summary>
    Private Sub TakeOff(links As Table, rows As List(Of Dictionary(Of String, Object)), sum As Object)
        Dim left = Amount(sum)
        For Each link In rows
            Dim taken = Math.Min(left, Amount(link("SUMK")))
            link("SUMK") = Amount(link("SUMK")) - taken
            left -= taken
            If Amount(link("SUMK")) <= 0 Then links.Rows.Remove(link)
        Next
        Save()
    End Sub

    Private Shared Function Amount(v As Object) As Decimal
        If v Is Nothing OrElse IsDBNull(v) Then Return 0
        Return Decimal.Parse(TdsType.ToText(v), NumberStyles.Float, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Each document table's own date: the one DOCUMENTS_CLOSE_OPEN bounds by @D_BEG..@D_END and STAT_OVK dates a record by.</summary>
    Private Shared ReadOnly OwnDates As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"DOGOVOR", "D_KONTR"}, {"PS", "D_PS"}, {"OPLATA", "D_REFER"}, {"SPR_CONFIRM", "D_DOC"}, {"SPR_VAL_OPR", "D_SPR"}, {"VIOLATIONS", "DATE_VIOLATION"}}

    ''' <summary>DOCUMENTS_CLOSE_OPEN: each kind flagged 1 gets PR_CLOSE ('*' passed, else NULL) on its rows of the given client, of
    ''' all clients when none is given: the documents (@DOGOVOR, @PS, @OPLATA, @SPR_CONFIRM, @SPR_VAL_OPR, @VIOLATIONS) whose own
    ''' date lies in @D_BEG..@D_END, the requisites (@RESIDENTS, @UPOLNOMR, @SCHET, @IN_PART, @IN_PART_BANKS), the UK (@VBK_PS)
    ''' and the payments and PD kept under a UK (@VBK_OPLATA, @VBK_PD: its own and its VBK's) whose UK's D_PS lies in
    ''' @D_PS_BEG..@D_PS_END and D_CLOSE in @D_CLOSE_BEG..@D_CLOSE_END; each bound only when passed.</summary>
    Private Function CloseOpenDocuments(args As List(Of SqlArg)) As CallResult
        Dim passed As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each a In args
            passed(a.Name) = a.Value
        Next
        ' A date within the bounds passed; a row without the date is within none.
        Dim within = Function(v As Object, first As String, last As String) (Not passed.ContainsKey(first) OrElse If(DayOf(v) >= DayOf(passed(first)), False)) AndAlso
                                                                            (Not passed.ContainsKey(last) OrElse If(DayOf(v) <= DayOf(passed(last)), False))
        Dim uks As Table = Nothing
        Dim inRange = New HashSet(Of String)(If(tables.TryGetValue("PS", uks), uks.Rows, New List(Of Dictionary(Of String, Object))).
            Where(Function(u) within(Cell(u, "D_PS"), "D_PS_BEG", "D_PS_END") AndAlso within(Cell(u, "D_CLOSE"), "D_CLOSE_BEG", "D_CLOSE_END")).Select(Function(u) Normal(Cell(u, "PS_ID"))))
        ' Each kind: its flag, its table and the row's own date (none for the requisites; a VBK kind's is its UK's).
        For Each kind In OwnDates.Select(Function(d) Tuple.Create(d.Key, d.Key, d.Value)).Concat({
                          Tuple.Create("RESIDENTS", "RESIDENTS", ""), Tuple.Create("UPOLNOMR", "UPOLNOMR", ""), Tuple.Create("SCHET", "SCHET", ""), Tuple.Create("IN_PART", "IN_PART", ""),
                          Tuple.Create("IN_PART_BANKS", "IN_PART_BANKS", ""), Tuple.Create("VBK_PS", "PS", ""), Tuple.Create("VBK_OPLATA", "OPLATA", ""),
                          Tuple.Create("VBK_OPLATA", "OPLATA_VBK", ""), Tuple.Create("VBK_PD", "SPR_CONFIRM", ""), Tuple.Create("VBK_PD", "SPR_CONFIRM_VBK", "")})
            Dim t As Table = Nothing
            If Not passed.ContainsKey(kind.Item1) OrElse Normal(passed(kind.Item1)) <> "1" OrElse Not tables.TryGetValue(kind.Item2, t) Then Continue For
            For Each r In t.Rows.Where(Function(x) (Not passed.ContainsKey("RESIDENT_ID") OrElse Normal(Cell(x, "RESIDENT_ID")) = Normal(passed("RESIDENT_ID"))) AndAlso
                                           (kind.Item3 = "" OrElse within(Cell(x, kind.Item3), "D_BEG", "D_END")) AndAlso
                                           (Not kind.Item1.StartsWith("VBK_") OrElse inRange.Contains(Normal(Cell(x, "PS_ID")))))
                r("PR_CLOSE") = If(passed.ContainsKey("PR_CLOSE"), passed("PR_CLOSE"), DBNull.Value)
            Next
            AddColumn(t, "PR_CLOSE")
        Next
        Save()
        Return StatusAnswer(0)
    End Function

    ''' <summary>*_SAVE_VALUE (the settings tables TUNER_0409XXX, TUNER_PS_BY_DATE): the row of the passed ids, UID and
    ''' names gets the other passed values; without one, a row of all of them is added.</summary>
    Private Function SaveValue(tableName As String, args As List(Of SqlArg)) As CallResult
        Dim keysPassed As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each a In args.Where(Function(x) Not x.Name.StartsWith("#") AndAlso Not IsStatus(x.Name))
            Dim n = a.Name.ToUpperInvariant()
            If n.EndsWith("_ID") OrElse n = "UID" OrElse n.EndsWith("NAME") Then keysPassed(a.Name) = a.Value Else values(a.Name) = a.Value
        Next
        Dim t As Table = Nothing
        If Not tables.TryGetValue(tableName, t) Then t = New Table()
        Dim row = t.Rows.FirstOrDefault(Function(r) keysPassed.All(Function(kv) Normal(Cell(r, kv.Key)) = Normal(kv.Value)))
        If row Is Nothing Then
            row = New Dictionary(Of String, Object)(keysPassed, StringComparer.OrdinalIgnoreCase)
            For Each kv In values
                row(kv.Key) = kv.Value
            Next
            AddRow(tableName, t, row)
        Else
            For Each kv In values
                row(kv.Key) = kv.Value : AddColumn(t, kv.Key)
            Next
            Save()
        End If
        Return StatusAnswer(0)
    End Function

    ''' <summary>RESIDENTS_MOVE_REKVIZIT_TO_UK: the client's requisites copied into its UK (PS) open for editing, with
    ''' @PRIZ 1 only those on register (no D_CLOSE); @UCOUNT the number updated.</summary>
    Private Function MoveRequisitesToUK(args As List(Of SqlArg)) As CallResult
        Dim passed As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each a In args
            passed(a.Name) = a.Value
        Next
        Dim residents As Table = Nothing, ps As Table = Nothing, count = 0
        Dim client = If(tables.TryGetValue("RESIDENTS", residents), residents.Rows.FirstOrDefault(Function(r) Normal(Cell(r, "RESIDENT_ID")) = Normal(passed("RESIDENT_ID"))), Nothing)
        If client IsNot Nothing AndAlso tables.TryGetValue("PS", ps) Then
            For Each r In ps.Rows.Where(Function(x) Normal(Cell(x, "RESIDENT_ID")) = Normal(passed("RESIDENT_ID")) AndAlso TypeOf Cell(x, "PR_CLOSE") Is DBNull AndAlso
                                                   (Normal(passed("PRIZ")) <> "1" OrElse TypeOf Cell(x, "D_CLOSE") Is DBNull))
                For Each c In {"NAMER", "INN", "KPP", "OGRN", "DGR", "SUB", "REGION", "CITY", "PUNKT", "STREET", "HOUSE", "KORPUS", "OFFICE"}
                    r(c) = Cell(client, c) : AddColumn(ps, c)
                Next
                count += 1
            Next
            Save()
        End If
        Dim res = StatusAnswer(0)
        res.Outputs("UCOUNT") = count
        Return res
    End Function

    ''' <summary>The mass conversion of the bank's deal passports to the form of 181-И. Those it takes are the open ones
    ''' (no PR_CLOSE, no D_CLOSE) in another form (PRIZ_138 given, not 2): PS_UK_CONVERT_COUNT counts them into
    ''' @COUNT_FOR_CONVERT, PS_UK_CONVERT_ALL brings them to 181-И (PRIZ_138 = 2) and marks them converted (PR_CONVERT_ALL),
    ''' PS_UK_CONVERT_LIST lists the marked ones still in 181-И with their client's name, INN and KPP.</summary>
    Private Function ConvertAllTo181(name As String, args As List(Of SqlArg)) As CallResult
        Dim bank = Normal(args.First(Function(a) a.Name.Equals("BANK_ID", StringComparison.OrdinalIgnoreCase)).Value)
        Dim ps As Table = Nothing, residents As Table = Nothing
        If Not tables.TryGetValue("PS", ps) Then ps = New Table()
        tables.TryGetValue("RESIDENTS", residents)
        Dim ofBank = ps.Rows.Where(Function(r) TypeOf Cell(r, "BANK_ID") Is DBNull OrElse Normal(Cell(r, "BANK_ID")) = bank).ToList()
        Dim open = ofBank.Where(Function(r) TypeOf Cell(r, "PR_CLOSE") Is DBNull AndAlso TypeOf Cell(r, "D_CLOSE") Is DBNull AndAlso
                                           Not TypeOf Cell(r, "PRIZ_138") Is DBNull AndAlso Normal(Cell(r, "PRIZ_138")) <> "2").ToList()
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        Select Case name
            Case "PS_UK_CONVERT_COUNT"
                res.Outputs("COUNT_FOR_CONVERT") = open.Count
            Case "PS_UK_CONVERT_ALL"
                For Each r In open
                    r("PRIZ_138") = "2"
                    r("PR_CONVERT_ALL") = 1 : AddColumn(ps, "PR_CONVERT_ALL")
                Next
                Save()
            Case "PS_UK_CONVERT_LIST"
                rs.Columns.AddRange(procs(name).Sets(0))
                For Each r In ofBank.Where(Function(x) Normal(Cell(x, "PR_CONVERT_ALL")) = "1" AndAlso Normal(Cell(x, "PRIZ_138")) = "2")
                    Dim client = If(residents Is Nothing, Nothing, residents.Rows.FirstOrDefault(Function(c) Normal(Cell(c, "RESIDENT_ID")) = Normal(Cell(r, "RESIDENT_ID"))))
                    rs.Rows.Add(rs.Columns.Select(Function(c) If(client IsNot Nothing AndAlso (c = "NAMER" OrElse c = "INN" OrElse c = "KPP"), Cell(client, c), Cell(r, c))).ToArray())
                Next
                res.Sets.Add(rs)
                Return res
        End Select
        rs.Columns.Add("RC")
        rs.Rows.Add(New Object() {0})
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>COUNT_INF: how many records of each kind client @RESIDENT_ID has, each COUNT_<TABLE>[_ALL|_ROWS] counting
    ''' the client's rows of that table (_PS those under a UK, _NO_PS the others); a kind not kept here counts 0.</summary>
    Private Function CountInf(args As List(Of SqlArg)) As CallResult
        Dim client = Normal(args.First(Function(a) a.Name.Equals("RESIDENT_ID", StringComparison.OrdinalIgnoreCase)).Value)
        Dim rs As New ResultSet()
        rs.Columns.AddRange(procs("COUNT_INF").Sets(0))
        rs.Rows.Add(rs.Columns.Select(Function(c) CObj(CountOf(c.Substring("COUNT_".Length), client))).ToArray())
        Dim res As New CallResult()
        res.Sets.Add(rs)
        Return res
    End Function

    Private Function CountOf(kind As String, client As String) As Integer
        Dim underUk As Boolean? = Nothing
        If kind.EndsWith("_NO_PS") Then underUk = False : kind = kind.Substring(0, kind.Length - 6)
        If kind.EndsWith("_PS") AndAlso kind <> "PS" Then underUk = True : kind = kind.Substring(0, kind.Length - 3)
        For Each suffix In {"_ALL", "_ROWS"}
            If kind.EndsWith(suffix) Then kind = kind.Substring(0, kind.Length - suffix.Length)
        Next
        Dim t As Table = Nothing
        If Not tables.TryGetValue(kind, t) Then Return 0
        Return t.Rows.Where(Function(r) Normal(Cell(r, "RESIDENT_ID")) = client AndAlso
                                 (Not underUk.HasValue OrElse underUk.Value <> TypeOf Cell(r, "PS_ID") Is DBNull)).Count()
    End Function

    ''' <summary>RESIDENTS_MOVE, PS_MOVE, DOGOVOR_MOVE: the records of client @RESIDENT_ID_FROM (with @PS_ID_FROM or
    ''' @DOG_ID_FROM only those of that UK or contract) pass to client @RESIDENT_ID_TO; the client's own row stays.</summary>
    Private Function MoveToClient(args As List(Of SqlArg)) As CallResult
        Dim passed As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each a In args
            passed(a.Name) = a.Value
        Next
        Dim only = passed.Keys.FirstOrDefault(Function(k) k.EndsWith("_ID_FROM", StringComparison.OrdinalIgnoreCase) AndAlso Not k.Equals("RESIDENT_ID_FROM", StringComparison.OrdinalIgnoreCase))
        For Each kv In tables.Where(Function(x) Not x.Key.Equals("RESIDENTS", StringComparison.OrdinalIgnoreCase))
            For Each r In kv.Value.Rows.Where(Function(x) Normal(Cell(x, "RESIDENT_ID")) = Normal(passed("RESIDENT_ID_FROM")) AndAlso
                                                   (only Is Nothing OrElse Normal(Cell(x, only.Substring(0, only.Length - 5))) = Normal(passed(only))))
                r("RESIDENT_ID") = passed("RESIDENT_ID_TO")
            Next
        Next
        Save()
        Return StatusAnswer(0)
    End Function

    ''' <summary>The tables handed to the client programme (ВК УВЭД), in the order of the result sets of EXPORT_TO_SELNEZO.</summary>
    Private Shared ReadOnly ExportedToClient As String() = {"VER_DB", "PS", "SPR_CONFIRM", "SPR_VAL_OPR", "SPR_RUB", "OPLATA", "RAZRESH",
        "DOGOVOR", "ZAIM", "KREDIT", "OBESPECH", "ISPOLNEN", "TRANSH", "GRAF_PLAT", "GRAF_VOZVR", "PS_IZMEN_ZADOL", "PS_MOD", "PS_PEREVOD",
        "OPLATA_VBK", "SPR_CONFIRM_VBK", "PS_THIRD_PARTY", "STAT_ASVKB_ALL", "STAT_ASVKB_PS", "PS_DELETED", "SPR_CONFIRM_DELETED",
        "SPR_VAL_OPR_DELETED", "SPR_RUB_DELETED", "OPLATA_DELETED", "RAZRESH_DELETED", "DOGOVOR_DELETED", "ZAIM_DELETED", "KREDIT_DELETED",
        "OBESPECH_DELETED", "ISPOLNEN_DELETED", "TRANSH_DELETED", "GRAF_PLAT_DELETED", "GRAF_VOZVR_DELETED", "PS_IZMEN_ZADOL_DELETED",
        "PS_MOD_DELETED", "PS_PEREVOD_DELETED", "OPLATA_VBK_DELETED", "SPR_CONFIRM_VBK_DELETED", "PS_THIRD_PARTY_DELETED", "DOGOVOR_IN_PART",
        "PS_IV_I", "PS_IV_II", "PS_IV_I_VBK", "PS_IV_II_VBK", "GTD_ERRORS"}

    ''' <summary>EXPORT_TO_SELNEZO (and by parts): one result set per exported table, the client's rows of it (of the one UK when @PS_ID
    ''' is given), with the columns of its line in procedures.tsv besides its own; tables kept nowhere here (the
    ''' version, the statistics, the deleted rows) are empty. The checks before it (*_CHECK_BEFORE_EXPORT_TO_SELNEZO)
    ''' list the conflicting UK; none are kept here, so their lists are empty.</summary>
    Private Function ExportToClient(name As String, args As List(Of SqlArg)) As CallResult
        Dim passed As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each a In args
            passed(a.Name) = a.Value
        Next
        Dim info As ProcInfo = Nothing
        procs.TryGetValue(name, info)
        Dim named = If(info IsNot Nothing AndAlso info.Sets.Count > 0, info.Sets(0), New List(Of String))
        Dim res As New CallResult()
        ' By parts (EXPORT_TO_SELNEZO_BY_PART): each call answers the rows not yet handed out for the export @D_UNLOAD_FIX,
        ' at most @REC_COUNT_LIMIT of them, and marks them handed out (D_UNLOAD_SELNEZO), so the calls end with no rows.
        Dim byPart = name = "EXPORT_TO_SELNEZO_BY_PART"
        Dim left = If(byPart AndAlso passed.ContainsKey("REC_COUNT_LIMIT"), CInt(Amount(passed("REC_COUNT_LIMIT"))), Integer.MaxValue)
        For Each tableName In If(name.StartsWith("EXPORT_TO_SELNEZO"), ExportedToClient, {""})
            Dim t As Table = Nothing
            If Not tables.TryGetValue(tableName, t) Then t = New Table()
            Dim rs As New ResultSet()
            rs.Columns.AddRange(named.Concat(t.Columns.Where(Function(c) Not named.Contains(c, StringComparer.OrdinalIgnoreCase))))
            If rs.Columns.Count = 0 Then rs.Columns.Add("RC")
            For Each r In t.Rows.Where(Function(x) Normal(Cell(x, "RESIDENT_ID")) = Normal(passed("RESIDENT_ID")) AndAlso
                                           (Not passed.ContainsKey("PS_ID") OrElse TypeOf passed("PS_ID") Is DBNull OrElse Normal(Cell(x, "PS_ID")) = Normal(passed("PS_ID"))) AndAlso
                                           (Not byPart OrElse Normal(Cell(x, "D_UNLOAD_SELNEZO")) <> Normal(passed("D_UNLOAD_FIX")))).ToList()
                If left <= 0 Then Exit For
                If byPart Then r("D_UNLOAD_SELNEZO") = passed("D_UNLOAD_FIX") : AddColumn(t, "D_UNLOAD_SELNEZO") : left -= 1
                rs.Rows.Add(rs.Columns.Select(Function(c) Cell(r, c)).ToArray())
            Next
            res.Sets.Add(rs)
        Next
        If byPart Then Save()
        Return res
    End Function

    ''' <summary>A PD or currency operation received from the client programme (SPR_CONFIRM_LOAD_SELNEZO, SPR_VAL_OPR_LOAD_SELNEZO)
    ''' keeps the client's certificate id and row it sends (@SPR_ID, @NPP) as SPR_ID_SELNEZO and NPP_SELNEZO, the PD card's
    ''' «Информация о документе в ВК УВЭД»; its SPR_ID and NPP are the bank's, numbered as its cards number them (NextNumber,
    ''' a PD's per UK): the bank's certificate of that client certificate received before, else the next, and its next row.</summary>
    Private Sub ClientNumbers(tableName As String, args As List(Of SqlArg))
        Dim owner = args.Where(Function(a) {"BANK_ID", "RESIDENT_ID", If(tableName = "SPR_CONFIRM", "PS_ID", "")}.Contains(a.Name.ToUpperInvariant())).
            Select(Function(a) New SqlArg With {.Name = a.Name, .Value = a.Value}).ToList()
        For Each a In args.Where(Function(x) {"SPR_ID", "NPP"}.Contains(x.Name.ToUpperInvariant()))
            a.Value = Typed(a.Name, a.Value) : a.Name &= "_SELNEZO"
        Next
        Dim client = args.FirstOrDefault(Function(a) a.Name.Equals("SPR_ID_SELNEZO", StringComparison.OrdinalIgnoreCase)), t As Table = Nothing
        Dim passed = owner.ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim kept = If(client Is Nothing OrElse Not tables.TryGetValue(tableName, t), Nothing,
                      t.Rows.FirstOrDefault(Function(r) Matches(r, passed, t) AndAlso Normal(Cell(r, "SPR_ID_SELNEZO")) = Normal(client.Value)))
        owner.Add(New SqlArg With {.Name = "SPR_ID", .Value = If(kept Is Nothing, CObj(NextNumber(tableName, "SPR_ID", owner).Status), Cell(kept, "SPR_ID"))})
        args.Add(owner.Last())
        args.Add(New SqlArg With {.Name = "NPP", .Value = NextNumber(tableName, "NPP", owner).Status})
    End Sub

    ''' <summary>XML_LOAD_RESIDENTS, XML_LOAD_PS: the checks of a record of an АСВКБ file answer the record already kept
    ''' that it names, else 0 (a new one): the bank's client of the INN passed (and of the KPP, when passed), the UK of the
    ''' number passed (the client's, when the client is known) with its number and date; for a PD, the client's PD of that
    ''' UK with the declaration number passed (its certificate SPR_ID, NPP and PD_ID), else a new certificate number; for a record
    ''' received from the client bank (*_LOAD_SELNEZO), the client's UK of its number.</summary>
    Private Sub FindLoaded(name As String, args As List(Of SqlArg))
        Dim passed As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each a In args
            passed(a.Name) = a.Value
        Next
        Dim given = Function(k As String) passed.ContainsKey(k) AndAlso Not TypeOf passed(k) Is DBNull AndAlso TdsType.ToText(passed(k)).Trim() <> ""
        Dim answer = Sub(k As String, v As Object)
                         For Each a In args.Where(Function(x) x.Name.Equals(k, StringComparison.OrdinalIgnoreCase))
                             a.Value = v
                         Next
                     End Sub
        Dim t As Table = Nothing
        If name = "XML_LOAD_RESIDENTS" Then
            If Not given("RESIDENTS__INN") OrElse Not tables.TryGetValue("RESIDENTS", t) Then Return
            Dim found = t.Rows.FirstOrDefault(Function(r) Normal(Cell(r, "BANK_ID")) = Normal(passed("BANK_ID")) AndAlso
                                                  Normal(Cell(r, "INN")) = Normal(passed("RESIDENTS__INN")) AndAlso
                                                  (Not given("RESIDENTS__KPP") OrElse Normal(Cell(r, "KPP")) = Normal(passed("RESIDENTS__KPP"))))
            If found IsNot Nothing Then answer("RESIDENT_ID_OUT", Cell(found, "RESIDENT_ID"))
        ElseIf name = "XML_LOAD_SPR_CONFIRM" Then
            If Not tables.TryGetValue("SPR_CONFIRM", t) Then t = New Table()
            Dim bank = t.Rows.Where(Function(r) Normal(Cell(r, "BANK_ID")) = Normal(passed("BANK_ID"))).ToList()
            Dim found = bank.FirstOrDefault(Function(r) given("SPR_CONFIRM__N_GTD") AndAlso Normal(Cell(r, "N_GTD")) = Normal(passed("SPR_CONFIRM__N_GTD")) AndAlso
                                                Normal(Cell(r, "RESIDENT_ID")) = Normal(passed("RESIDENT_ID")) AndAlso
                                                (Not given("PS_ID") OrElse Normal(Cell(r, "PS_ID")) = Normal(passed("PS_ID"))))
            If found IsNot Nothing Then
                answer("SPR_ID", Cell(found, "SPR_ID")) : answer("NPP", Cell(found, "NPP")) : answer("PD_ID", Cell(found, "PD_ID"))
            Else
                Dim last = bank.Select(Function(r) Cell(r, "SPR_ID")).Where(Function(v) Not TypeOf v Is DBNull).Select(Function(v) CInt(Decimal.Parse(Normal(v), CultureInfo.InvariantCulture))).DefaultIfEmpty(0).Max()
                answer("SPR_ID", last + 1) : answer("NPP", DBNull.Value) : answer("PD_ID", DBNull.Value)
            End If
        Else
            ' A record received from the client bank (*_LOAD_SELNEZO) names its UK by N_PS (a UK) or PS__N_PS and is answered in
            ' @PS_ID: that UK's, none without a number (a PD's 0: it is kept per UK), 0 for a number the client does not hold.
            Dim received = name.EndsWith("_LOAD_SELNEZO"), number = If(name = "PS_LOAD_SELNEZO", "N_PS", "PS__N_PS")
            If received Then
                If Not args.Any(Function(a) a.Name.Equals("PS_ID", StringComparison.OrdinalIgnoreCase)) Then args.Add(New SqlArg With {.Name = "PS_ID"})
                answer("PS_ID", If(given(number) OrElse name = "SPR_CONFIRM_LOAD_SELNEZO", CObj(0), DBNull.Value))
            End If
            If Not given(number) OrElse Not tables.TryGetValue("PS", t) Then Return
            Dim found = t.Rows.FirstOrDefault(Function(r) Normal(Cell(r, "BANK_ID")) = Normal(passed("BANK_ID")) AndAlso
                                                  Normal(Cell(r, "N_PS")) = Normal(passed(number)) AndAlso
                                                  (Not given("RESIDENT_ID") OrElse Normal(Cell(r, "RESIDENT_ID")) = Normal(passed("RESIDENT_ID"))))
            If found IsNot Nothing AndAlso received Then answer("PS_ID", Cell(found, "PS_ID"))
            If found IsNot Nothing Then
                answer("PS_ID_OUT", Cell(found, "PS_ID"))
                answer("N_PS_OUT", Cell(found, "N_PS"))
                answer("D_PS_OUT", Cell(found, "D_PS"))
            End If
        End If
    End Sub

    ''' <summary>PRINT_VBK_SPD: the documents of the bank's registered contracts (of client @RESIDENT_ID when given) to print,
    ''' per UK its VBK and its section I, per certificate (SPR_ID of the PD rows) its SPD; the file-name kind says contract
    ''' (type 1-4, 9 in the UK number) or credit. The period bounds passed are not kept columns here and filter nothing.</summary>
    Private Function DocumentsToPrint(args As List(Of SqlArg)) As CallResult
        Dim passed As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each a In args.Where(Function(x) Not x.Name.StartsWith("#"))
            passed(a.Name) = a.Value
        Next
        Dim rs As New ResultSet()
        rs.Columns.AddRange(procs("PRINT_VBK_SPD").Sets(0))
        Dim clients As Table = Nothing, uk As Table = Nothing, pd As Table = Nothing
        If Not tables.TryGetValue("RESIDENTS", clients) Then clients = New Table()
        If Not tables.TryGetValue("PS", uk) Then uk = New Table()
        If Not tables.TryGetValue("SPR_CONFIRM", pd) Then pd = New Table()
        Dim add = Sub(kind As String, fileKind As String, r As Dictionary(Of String, Object), sprID As Object)
                      Dim client = clients.Rows.FirstOrDefault(Function(c) Normal(Cell(c, "RESIDENT_ID")) = Normal(Cell(r, "RESIDENT_ID")))
                      Dim ukRow = uk.Rows.FirstOrDefault(Function(u) Normal(Cell(u, "PS_ID")) = Normal(Cell(r, "PS_ID")))
                      Dim values As New Dictionary(Of String, Object) From {
                          {"REC_TYPE_PRINT", kind}, {"REC_UK", If(ukRow Is Nothing, DBNull.Value, Cell(ukRow, "N_PS"))},
                          {"REC_NAMER", If(client Is Nothing, DBNull.Value, Cell(client, "NAMER"))}, {"REC_RESIDENT_ID", Cell(r, "RESIDENT_ID")},
                          {"REC_PS_ID", Cell(r, "PS_ID")}, {"REC_SPR_ID", sprID}, {"REC_TYPE_FILE_NAME", fileKind},
                          {"REC_TELEX", If(client Is Nothing, DBNull.Value, Cell(client, "TELEX"))}, {"ID", rs.Rows.Count + 1}, {"SPR_GUID", DBNull.Value}}
                      rs.Rows.Add(rs.Columns.Select(Function(c) If(values.ContainsKey(c), values(c), DBNull.Value)).ToArray())
                  End Sub
        For Each r In uk.Rows.Where(Function(x) Matches(x, passed, uk))
            Dim type = KindOf(r)
            Dim contract = type <> "" AndAlso "12349".Contains(type)
            add("ВБК", If(contract, "VBKC", "VBKK"), r, DBNull.Value)
            add("Раздел I ВБК", If(contract, "IVBKC", "IVBKK"), r, DBNull.Value)
        Next
        Dim certificates = pd.Rows.Where(Function(x) Matches(x, passed, pd) AndAlso Not TypeOf Cell(x, "SPR_ID") Is DBNull)
        For Each g In certificates.GroupBy(Function(x) Normal(Cell(x, "RESIDENT_ID")) & "|" & Normal(Cell(x, "SPR_ID")))
            add("СПД", "SPD", g.First(), Cell(g.First(), "SPR_ID"))
        Next
        Dim res As New CallResult()
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>MAKE_N_PS: the first part of a new unique number, the year and month of @BASE_DATE (YYMM) and the next
    ''' four-digit number after the numbers of that month.</summary>
    Private Function NewContractNumber(args As List(Of SqlArg)) As CallResult
        Dim passed = args.ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim month = TdsType.ToDate(passed("BASE_DATE")).ToString("yyMM", CultureInfo.InvariantCulture)
        Dim t As Table = Nothing
        If Not tables.TryGetValue("PS", t) Then t = New Table()
        Dim last = t.Rows.Select(Function(r) TdsType.ToText(Cell(r, "N_PS"))).Where(Function(n) n.Length >= 8 AndAlso n.StartsWith(month) AndAlso IsNumeric(n.Substring(4, 4))).
            Select(Function(n) CInt(n.Substring(4, 4))).DefaultIfEmpty(0).Max()
        Dim rs As New ResultSet()
        rs.Columns.Add("N_PS")
        rs.Rows.Add(New Object() {month & (last + 1).ToString("0000")})
        Dim res As New CallResult()
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>PS_SELECT_DOUBLE: the registered contracts (no D_CLOSE) whose number another registered contract has too.</summary>
    Private Function DoubleContracts() As CallResult
        Dim t As Table = Nothing
        If Not tables.TryGetValue("PS", t) Then t = New Table()
        Dim registered = t.Rows.Where(Function(r) TypeOf Cell(r, "D_CLOSE") Is DBNull).ToList()
        Dim rs As New ResultSet()
        rs.Columns.AddRange(t.Columns)
        For Each r In registered.Where(Function(x) registered.Where(Function(y) Normal(Cell(y, "N_PS")) = Normal(Cell(x, "N_PS"))).Count() > 1)
            rs.Rows.Add(t.Columns.Select(Function(c) Cell(r, c)).ToArray())
        Next
        If rs.Columns.Count = 0 Then rs.Columns.Add("N_PS")
        Dim res As New CallResult()
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>PS_ALL_PEREOF: a change made to the UK @PS_ID among many (FrmPereofAllPS), kept among the UK's changes
    ''' (UK_MOD: the next number, its date, basis, document and dates; with a new end date @D_END_NEW the former one as
    ''' D_END_PREV); the UK takes the new end date, the bank's new name @NAMEB_OFORM and the way and date the documents were
    ''' presented (@DOC_PRED_CLEAR: none). Returns 10 when there is no such UK.</summary>
    Private Function ChangeUk(args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim given = Function(k As String) passed.ContainsKey(k) AndAlso Not TypeOf passed(k) Is DBNull
        Dim res As New CallResult()
        Dim ps As Table = Nothing, mods As Table = Nothing
        If Not tables.TryGetValue("PS", ps) Then ps = New Table()
        If Not tables.TryGetValue("UK_MOD", mods) Then mods = New Table()
        Dim uk = ps.Rows.FirstOrDefault(Function(r) Normal(Cell(r, "PS_ID")) = Normal(passed("PS_ID")))
        If uk Is Nothing Then res.Status = 10 : Return res
        Dim last = Function(column As String, rows As IEnumerable(Of Dictionary(Of String, Object))) rows.Select(Function(r) Cell(r, column)).
            Where(Function(v) Not TypeOf v Is DBNull).Select(Function(v) CInt(v)).DefaultIfEmpty(0).Max()
        Dim change As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
            {"MOD_ID", last("MOD_ID", mods.Rows) + 1}, {"BANK_ID", passed("BANK_ID")}, {"RESIDENT_ID", passed("RESIDENT_ID")}, {"PS_ID", passed("PS_ID")},
            {"N_PS_MOD", last("N_PS_MOD", mods.Rows.Where(Function(r) Normal(Cell(r, "PS_ID")) = Normal(passed("PS_ID")))) + 1}}
        For Each k In {"D_PS_MOD", "N_DOC_PEREOF", "D_SIGN_PEREOF", "D_PRED_PEREOF", "PRIZ_PEREOF", "PRIZ_D_SIGN_EQ_D_BEGIN", "PRIM", "D_MOD_EGRUL"}
            If passed.ContainsKey(k) Then change(k) = passed(k)
        Next
        Dim put = Sub(column As String, v As Object)
                      uk(column) = v : AddColumn(ps, column)
                  End Sub
        If given("D_END_NEW") Then change("D_END_PREV") = Cell(uk, "D_END") : put("D_END", passed("D_END_NEW"))
        If given("NAMEB_OFORM") Then put("NAMEB_OFORM", passed("NAMEB_OFORM"))
        If passed.ContainsKey("TYPE_DOC_PRED") Then put("TYPE_DOC_PRED", passed("TYPE_DOC_PRED")) : put("DATE_DOC_PRED", passed("DATE_DOC_PRED"))
        If given("DOC_PRED_CLEAR") Then put("TYPE_DOC_PRED", DBNull.Value) : put("DATE_DOC_PRED", DBNull.Value)
        AddRow("UK_MOD", mods, change)
        Return res
    End Function

    ''' <summary>The lists of a contract's and a credit's VBK: section/table of the file, the table that keeps them, its columns.</summary>
    Private Shared ReadOnly VbkContractLists As Tuple(Of String, String, String)() = {Tuple.Create("R1/Table1", "XML_VBK_IN_PART", "D101 D102 D103 PRIZ_AFFILIATED=F103"), Tuple.Create("R1/Table3", "XML_VBK_PS_PEREVOD", "D111 D112 D113 D114"),
                         Tuple.Create("R1/Table4", "XML_VBK_PS_MOD", "D115 D116 D117 D118 TIP"), Tuple.Create("R1/Razdel9", "XML_VBK_PS_THIRD_PARTY", "NAME=D120 INN=D121 KODS=D122"),
                         Tuple.Create("R2/Table6", "XML_VBK_OPLATA", "D201 D202 D203 F203 D204 F204 D205 D206 D207 D208 D209 D210 D211 D212 ZARUBEZH_SCHET_NAMEB=F212 ZARUBEZH_SCHET_SWIFT=F213 ZARUBEZH_SCHET_N_SCHET=F214 D213 D214 D298 REGN0 DATE FIXPL"),
                         Tuple.Create("R3/Table7", "XML_VBK_SPR_CONFIRM", "D301 D302 D303 D304 F304 D305 D306 D307 D308 D309 D310 D311 D312 D398 PR_265FZ SUM1_265FZ SUM1_N_265FZ SUM2_265FZ SUM2_N_265FZ REGN0 DATE N_RAZDEL_VBK='1'"),
                         Tuple.Create("R3/Table71", "XML_VBK_SPR_CONFIRM2", "D341 D342 D343 D344 D345 D346 D347 D348 D349 D350 D351 D352 D397 PR_265FZ SUM1_265FZ SUM1_N_265FZ SUM2_265FZ SUM2_N_265FZ REGN0 DATE N_RAZDEL_VBK='2'"),
                         Tuple.Create("R4/Table8", "XML_VBK_PS_IV_I_VBK", "D402 D403 D404 D405 D406 D407 D408 D499 REGN0 DATE"), Tuple.Create("R4/Table9", "XML_VBK_PS_IV_II_VBK", "D422 D423 D424 D425 D426 D427 D428 D429 REGN0 DATE")}
    Private Shared ReadOnly VbkCreditLists As Tuple(Of String, String, String)() = {Tuple.Create("R1/Table1", "XML_VBK_IN_PART", "D101 D102 D103 PRIZ_AFFILIATED=D146"), Tuple.Create("R1/Table3", "XML_VBK_TRANSH", "D113 D114 D115 D116 D117"),
                       Tuple.Create("R1/Table4", "XML_VBK_PS_PEREVOD", "D119 D120 D121 D122"), Tuple.Create("R1/Table5", "XML_VBK_PS_MOD", "D123 D124 D125 D126 TIP"),
                       Tuple.Create("R1/Table8", "XML_VBK_GRAF_VOZVR", "D135 D136 D137 D138 D139 D140"), Tuple.Create("R1/Table9", "XML_VBK_ZAIM", "D142 D143 D144 D145"),
                       Tuple.Create("R1/Razdel9", "XML_VBK_PS_THIRD_PARTY", "NAME=D148 INN=D149 KODS=D150"),
                       Tuple.Create("R3/Table11", "XML_VBK_SPR_CONFIRM", "D301 D302 D303 D304 F304 D305 D306 D307 D308 D309 D398 REGN0 DATE"),
                       Tuple.Create("R4/Table12", "XML_VBK_RIV", "D401 D402 D403 D404 D405 D406 D407 REGN0 DATE")}

    ''' <summary>The columns of a VBK's transfer rows (XML_VBK_PS_PEREVOD) as its list names them, a contract's or a credit's:
    ''' the bank, the date it took the UK, the closing date and its basis.</summary>
    Private Shared Function VbkTransferColumns(contract As Boolean) As String()
        Return If(contract, VbkContractLists, VbkCreditLists).Single(Function(l) l.Item2 = "XML_VBK_PS_PEREVOD").Item3.Split(" "c)
    End Function

    ''' <summary>XML_VBK_LOAD_VBK_CONTRACT_181_..., _CREDIT_..., _138_...: an electronic VBK (@XML_VBK, its file @FILENAME of
    ''' @FILESIZE) pre-loaded as a row of XML_VBK: its UK, bank, resident and last registration record (closing date and
    ''' basis), of the act and kind the procedure's name says, loaded now, and the lists of the sections its name lists
    ''' (payments, documents, ...) in the tables the loader's own reader fills; @XML_VBK_ID is the new row. A text that is
    ''' no VBK is refused (return 1, the reason in @ERROR_MSG).</summary>
    Private Function LoadVbk(name As String, args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim res As New CallResult()
        Dim row As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        Dim text = Function(e As Xml.Linq.XElement, tag As String) If(e Is Nothing OrElse e.Element(tag) Is Nothing, "", e.Element(tag).Value.Trim())
        Dim contract = name.Contains("_CONTRACT_")
        Dim details As New List(Of Tuple(Of String, Dictionary(Of String, Object)))
        Dim lists = If(contract, VbkContractLists, VbkCreditLists)
        Try
            Dim root = Xml.Linq.XDocument.Parse(TdsType.ToText(passed("XML_VBK"))).Root
            Dim header = root.Element("THEADER"), r1 = root.Element("TBODY").Element("R1")
            Dim last = r1.Element(If(contract, "Table3", "Table4")).Elements("Rec").LastOrDefault()
            Dim inn = text(r1, "Inn")
            row("BANK_ID") = passed("BANK_ID") : row("FILE_NAME") = passed("FILENAME") : row("FILE_SIZE") = passed("FILESIZE")
            row("DATE_LOAD") = Now : row("ACT") = If(name.Contains("_181_"), "181-И", "138-И") : row("IS_CONTRACT") = If(contract, 1, 0)
            row("DATE_MOVE_TO_BCC") = DBNull.Value
            row("PASPORT") = text(header, "Pasport") : row("BANK") = text(header, "Bank")
            row("RESIDENT") = text(r1, "Resident") : row("REG_NUM") = text(r1, "RegNum")
            row("INN") = If(inn.Contains("/"), inn.Remove(inn.IndexOf("/"c)), inn) : row("KPP") = If(inn.Contains("/"), inn.Substring(inn.IndexOf("/"c) + 1), "")
            Dim own = VbkTransferColumns(contract)
            row("D_CLOSE") = XmlDay(text(last, own(2))) : row("O_CLOSE") = text(last, own(3))
            ' The staging row keeps the VBK's values as written (dates dd/mm/yyyy), as the review forms read them.
            row("DATE") = text(header, "Date") : row("INN_INN") = row("INN") : row("INN_KPP") = row("KPP") : row("REG_DATE") = text(r1, "RegDate")
            For Each tag In {"Subject", "Rajon", "Gorod", "NPunkt", "Ulica", "Dom", "Korpus", "Ofis", "Pasport0"}
                row(tag.ToUpperInvariant()) = text(r1, tag)
            Next
            ' A credit's Table2 also D110-D112.
            For Each tag In {"D104", "D105", "D106", "D107", "D108", "D109", "D110", "D111", "D112"}.Take(If(contract, 6, 9))
                row(tag) = text(r1.Element("Table2").Element("Rec"), tag)
            Next
            ' The lists of each section the procedure's name lists (_R4_R3_R2_R1_), kept as the program's own reader sends them
            ' row by row (FrmXmlDoc_PsLoad): COLUMN is the Rec's tag (else attribute) of that name, COLUMN=TAG another's,
            ' COLUMN='text' that text. A credit's own lists: tranches (table 3), repayment schedule (8), loans (9).
            For Each list In lists.Where(Function(l) name.Contains("_" & l.Item1.Split("/"c)(0) & "_"))
                Dim path = list.Item1.Split("/"c)
                If root.Element("TBODY").Element(path(0))?.Element(path(1)) Is Nothing Then Continue For
                For Each rec In root.Element("TBODY").Element(path(0)).Element(path(1)).Elements("Rec")
                    Dim item As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                    For Each spec In list.Item3.Split(" "c).Select(Function(c) c.Split("="c))
                        Dim source = spec(spec.Length - 1)
                        item(spec(0)) = If(source.StartsWith("'"), source.Trim("'"c),
                                           If(rec.Element(source) Is Nothing, If(rec.Attribute(source.ToLowerInvariant())?.Value, ""), text(rec, source)))
                    Next
                    details.Add(Tuple.Create(list.Item2, item))
                Next
            Next
        Catch ex As Exception When TypeOf ex Is Xml.XmlException OrElse TypeOf ex Is NullReferenceException
            res.Status = 1
            For Each a In args.Where(Function(x) x.IsOutput)
                res.Outputs(a.Name) = If(IsMessage(a.Name), CObj(ex.Message), DBNull.Value)
            Next
            Return res
        End Try
        Dim t As Table = Nothing
        If Not tables.TryGetValue("XML_VBK", t) Then t = New Table()
        row("XML_VBK_ID") = NextId(t, "XML_VBK_ID")
        AddRow("XML_VBK", t, row)
        ' The lists of a VBK deleted before under the same number go with it.
        For Each listName In VbkContractLists.Concat(VbkCreditLists).Select(Function(l) l.Item2).Distinct()
            Dim old As Table = Nothing
            If tables.TryGetValue(listName, old) Then old.Rows.RemoveAll(Function(r) Normal(Cell(r, "XML_VBK_ID")) = Normal(row("XML_VBK_ID")))
        Next
        For Each d In details
            Dim lt As Table = Nothing
            If Not tables.TryGetValue(d.Item1, lt) Then lt = New Table()
            d.Item2(keys(d.Item1)) = NextId(lt, keys(d.Item1))
            d.Item2("XML_VBK_ID") = row("XML_VBK_ID")
            AddRow(d.Item1, lt, d.Item2)
        Next
        For Each a In args.Where(Function(x) x.IsOutput)
            res.Outputs(a.Name) = If(IsMessage(a.Name), "", row("XML_VBK_ID"))
        Next
        Return res
    End Function

    ''' <summary>XML_VBK_INSERT, XML_VBK_UPDATE and the sections' inserts (XML_VBK_IN_PART_INSERT, ...) as the loader sends
    ''' them without the pre-load (FrmXmlDoc_PsLoad, «Загрузить» with Ctrl held) and the review forms send them back: a
    ''' value named for both forms (@F1_D111___F2_D119) is kept under the name of the VBK's own (F1 a contract, F2 a
    ''' credit), the resident's numbers also under the names the list and review read; a new VBK is stamped as LoadVbk
    ''' stamps one (loaded now, of 181-И from @VER_REPTYPE 4512-У on, a credit where F2 values are passed); its contract
    ''' and the closing date and basis of its last registration record are kept on its row, as LoadVbk keeps them.</summary>
    Private Function VbkSections(name As String, args As List(Of SqlArg)) As String
        Dim arg = Function(n As String) args.FirstOrDefault(Function(a) a.Name.Equals(n, StringComparison.OrdinalIgnoreCase))
        Dim value = Function(n As String) If(arg(n) Is Nothing, DBNull.Value, arg(n).Value)
        Dim t As Table = Nothing
        tables.TryGetValue("XML_VBK", t)
        Dim vbk = If(t Is Nothing OrElse name = "XML_VBK_INSERT", Nothing, t.Rows.FirstOrDefault(Function(r) Normal(Cell(r, "XML_VBK_ID")) = Normal(value("XML_VBK_ID"))))
        Dim form = If(If(vbk Is Nothing, args.Any(Function(a) a.Name.StartsWith("F2_")), Normal(Cell(vbk, "IS_CONTRACT")) = "0"), "F2_", "F1_")
        For Each a In args.Where(Function(x) Not x.IsOutput).ToList()
            Dim own = a.Name.Split({"___"}, StringSplitOptions.None).FirstOrDefault(Function(n) n.StartsWith(form) OrElse Not (n.StartsWith("F1_") OrElse n.StartsWith("F2_")))
            If own IsNot Nothing Then a.Name = If(own.StartsWith(form), own.Substring(3), own)
            ' A value named for both subsections III.I and III.II (@D301_D341) by the subsection's @N_RAZDEL_VBK.
            Dim pair = Text.RegularExpressions.Regex.Match(a.Name, "^(D\d+)_(D\d+)$")
            If pair.Success Then a.Name = pair.Groups(If(Normal(value("N_RAZDEL_VBK")) = "2", 2, 1)).Value
        Next
        For Each twin In {"XML_VBK_INSERT REGNUM REG_NUM", "XML_VBK_INSERT REGDATE REG_DATE", "XML_VBK_INSERT INN INN_INN", "XML_VBK_INSERT KPP INN_KPP",
                          "XML_VBK_INSERT PERIOD_PL_181 PERIOD_PL_CODE"}.Select(Function(c) c.Split(" "c))
            If (name = twin(0) OrElse name = "XML_VBK_UPDATE" AndAlso twin(0) = "XML_VBK_INSERT") AndAlso arg(twin(1)) IsNot Nothing Then args.Add(New SqlArg With {.Name = twin(2), .Value = arg(twin(1)).Value})
        Next
        If name = "XML_VBK_INSERT" Then
            Dim version As Integer
            Integer.TryParse(Normal(value("VER_REPTYPE")), version)
            args.AddRange({New SqlArg With {.Name = "DATE_LOAD", .Value = Now}, New SqlArg With {.Name = "ACT", .Value = If(version >= 8, "181-И", "138-И")},
                           New SqlArg With {.Name = "IS_CONTRACT", .Value = If(form = "F1_", 1, 0)}})
        End If
        If vbk Is Nothing Then Return name
        ' A review's save (XML_VBK_UPDATE) sends the counterparties, transfers and modifications again in full, a contract's
        ' or a credit's (the lists of a contract's section I tables): the VBK's earlier rows of them go first.
        If name = "XML_VBK_UPDATE" Then
            For Each list In VbkContractLists.Where(Function(l) l.Item1 Like "R1/Table*" AndAlso tables.ContainsKey(l.Item2))
                tables(list.Item2).Rows.RemoveAll(Function(r) Normal(Cell(r, "XML_VBK_ID")) = Normal(Cell(vbk, "XML_VBK_ID")))
            Next
        End If
        Dim keep = Sub(c As String, v As Object)
                       vbk(c) = v
                       AddColumn(t, c)
                   End Sub
        If name = "XML_VBK_DOGOVOR_INSERT" Then
            For Each a In args.Where(Function(x) Text.RegularExpressions.Regex.IsMatch(x.Name, "^D1\d\d$")).ToList()
                keep(a.Name, a.Value)
            Next
        ElseIf name = "XML_VBK_PS_PEREVOD_INSERT" Then
            Dim own = VbkTransferColumns(form = "F1_")
            keep("D_CLOSE", XmlDay(value(own(2)))) : keep("O_CLOSE", value(own(3)))
        End If
        ' Subsection III.II and section V (a contract's, XML_VBK_RV; a credit's, XML_VBK_RIV) have tables of their own.
        If name = "XML_VBK_SPR_CONFIRM_INSERT" AndAlso Normal(value("N_RAZDEL_VBK")) = "2" Then Return "XML_VBK_SPR_CONFIRM2_INSERT"
        If name = "XML_VBK_F1_RV_F2_RIV_INSERT" Then Return If(form = "F1_", "XML_VBK_RV_INSERT", "XML_VBK_RIV_INSERT")
        Return name
    End Function

    ''' <summary>XML_VBK_MOVE_SELECT: the pre-loaded VBK @XML_VBK_ID as the acceptance form reads it: its UK and its resident,
    ''' the last registration record (deregistration date and basis, the date it was taken; a contract's or a credit's
    ''' columns), the kind of resident from the UK's number.</summary>
    Private Function VbkToMove(args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        rs.Columns.AddRange({"IS_CONTRACT", "H_D_PS", "H_N_PS", "PS_O_CLOSE", "PS_D_CLOSE", "H_D_MOVE", "H_USER_ID", "PS_D_OFORM_PEREVOD", "DATE", "PASPORT", "P_TYPE",
                             "RESIDENT", "INN", "KPP", "REG_NUM", "P_RESIDENT", "P_INN", "P_KPP", "P_REG_NUM"})
        Dim t As Table = Nothing, transfers As Table = Nothing
        tables.TryGetValue("XML_VBK", t)
        tables.TryGetValue("XML_VBK_PS_PEREVOD", transfers)
        Dim vbk = If(t Is Nothing, Nothing, t.Rows.FirstOrDefault(Function(r) Normal(Cell(r, "XML_VBK_ID")) = Normal(passed("XML_VBK_ID"))))
        If vbk IsNot Nothing Then
            Dim last = If(transfers Is Nothing, Nothing, transfers.Rows.LastOrDefault(Function(r) Normal(Cell(r, "XML_VBK_ID")) = Normal(Cell(vbk, "XML_VBK_ID"))))
            Dim lastCell = Function(c As String) If(last Is Nothing, DBNull.Value, Cell(last, c))
            Dim nPS = TdsType.ToText(Cell(vbk, "PASPORT")), own = VbkTransferColumns(Normal(Cell(vbk, "IS_CONTRACT")) <> "0")
            rs.Rows.Add({Cell(vbk, "IS_CONTRACT"), DBNull.Value, DBNull.Value, lastCell(own(3)), XmlDay(lastCell(own(2))), DBNull.Value, DBNull.Value, XmlDay(lastCell(own(1))),
                         XmlDay(Cell(vbk, "DATE")), nPS, If(nPS.Length > 21, CObj(CInt(nPS.Substring(21, 1))), DBNull.Value),
                         Cell(vbk, "RESIDENT"), Cell(vbk, "INN"), Cell(vbk, "KPP"), Cell(vbk, "REG_NUM"), DBNull.Value, DBNull.Value, DBNull.Value, DBNull.Value})
        End If
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>A date as the VBK writes it (dd/mm/yyyy); NULL when it is none.</summary>
    Private Shared Function XmlDay(v As Object) As Object
        Dim d As Date
        Return If(Date.TryParseExact(TdsType.ToText(v), "dd'/'MM'/'yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, d), CObj(d), DBNull.Value)
    End Function

    ''' <summary>XML_VBK_CONTRACT_IMPORT, XML_VBK_CREDIT_IMPORT: the pre-loaded VBK @XML_VBK_ID accepted for servicing: a UK of
    ''' the client @RESIDENT_ID (else a new client made of the VBK's resident) under the VBK's number (or the new @N_PS of
    ''' @D_PS), with its contract, counterparties and registration records, and the record of this bank from
    ''' @D_OFORM_PEREVOD; the VBK is marked moved. Returns 1 when there is no such VBK.</summary>
    Private Function ImportVbk(args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim given = Function(k As String) passed.ContainsKey(k) AndAlso Not TypeOf passed(k) Is DBNull
        Dim res As New CallResult()
        Dim table = Function(n As String)
                        Dim x As Table = Nothing
                        If Not tables.TryGetValue(n, x) Then x = New Table()
                        Return x
                    End Function
        Dim vbk = table("XML_VBK").Rows.FirstOrDefault(Function(r) Normal(Cell(r, "XML_VBK_ID")) = Normal(passed("XML_VBK_ID")))
        For Each a In args.Where(Function(x) x.IsOutput)
            res.Outputs(a.Name) = If(a.Name = "ERROR_MSG", CObj(""), If(a.Name = "WARNING_SALDO" OrElse a.Name = "WARNING_ZADOL", CObj(False), CObj(0)))
        Next
        If vbk Is Nothing Then res.Status = 1 : Return res
        Dim clients = table("RESIDENTS"), ps = table("PS")
        Dim client As Object = If(given("RESIDENT_ID"), passed("RESIDENT_ID"), Nothing)
        If client Is Nothing Then
            client = NextId(clients, "RESIDENT_ID")
            AddRow("RESIDENTS", clients, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                {"RESIDENT_ID", client}, {"BANK_ID", passed("BANK_ID")}, {"TYPE", "U"}, {"NAMER", Cell(vbk, "RESIDENT")}, {"NAMER_FOR_LIST", Cell(vbk, "RESIDENT")},
                {"INN", Cell(vbk, "INN")}, {"KPP", Cell(vbk, "KPP")}, {"OGRN", Cell(vbk, "REG_NUM")}})
        End If
        Dim sum As Decimal
        Dim uk As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
            {"PS_ID", NextId(ps, "PS_ID")}, {"BANK_ID", passed("BANK_ID")}, {"RESIDENT_ID", client}, {"PRIZ_138", "2"},
            {"N_PS", If(given("N_PS"), passed("N_PS"), Cell(vbk, "PASPORT"))}, {"D_PS", If(given("D_PS"), passed("D_PS"), XmlDay(Cell(vbk, "DATE")))},
            {"N_KONTR", Cell(vbk, "D104")}, {"D_KONTR", XmlDay(Cell(vbk, "D105"))}, {"KVALK", Cell(vbk, "D107")}, {"D_END", XmlDay(Cell(vbk, "D109"))},
            {"SUMK", If(Decimal.TryParse(TdsType.ToText(Cell(vbk, "D108")), NumberStyles.Float, CultureInfo.InvariantCulture, sum), CObj(sum), DBNull.Value)}}
        For Each k In {"TYPE_DOC_PRED", "DATE_DOC_PRED"}
            If given(k) Then uk(k) = passed(k)
        Next
        AddRow("PS", ps, uk)
        Dim partners = table("IN_PART")
        For Each p In table("XML_VBK_IN_PART").Rows.Where(Function(r) Normal(Cell(r, "XML_VBK_ID")) = Normal(Cell(vbk, "XML_VBK_ID"))).ToList()
            AddRow("IN_PART", partners, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                {"PARTNER_ID", NextId(partners, "PARTNER_ID")}, {"BANK_ID", passed("BANK_ID")}, {"RESIDENT_ID", client},
                {"NAMEP", Cell(p, "D101")}, {"NAMES", Cell(p, "D102")}, {"KODS", Cell(p, "D103")}})
        Next
        Dim transfers = table("PS_PEREVOD"), own = VbkTransferColumns(Normal(Cell(vbk, "IS_CONTRACT")) <> "0")
        Dim records = table("XML_VBK_PS_PEREVOD").Rows.Where(Function(r) Normal(Cell(r, "XML_VBK_ID")) = Normal(Cell(vbk, "XML_VBK_ID"))).
            Select(Function(r) New Object() {Cell(r, own(0)), XmlDay(Cell(r, own(1))), XmlDay(Cell(r, own(2))), Cell(r, own(3))}).ToList()
        records.Add(New Object() {BankRegNumber(passed("BANK_ID")), If(given("D_OFORM_PEREVOD"), passed("D_OFORM_PEREVOD"), DBNull.Value), DBNull.Value, DBNull.Value})
        For i = 0 To records.Count - 1
            AddRow("PS_PEREVOD", transfers, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                {"PEREVOD_ID", NextId(transfers, "PEREVOD_ID")}, {"BANK_ID", passed("BANK_ID")}, {"RESIDENT_ID", client}, {"PS_ID", uk("PS_ID")},
                {"NPP", i + 1}, {"REGNB", records(i)(0)}, {"D_OFORM_PEREVOD", records(i)(1)}, {"D_CLOSE", records(i)(2)}, {"O_CLOSE", records(i)(3)}})
        Next
        vbk("DATE_MOVE_TO_BCC") = Now
        Save()
        res.Outputs("RESIDENT_ID_NEW") = client
        res.Outputs("PS_ID_NEW") = uk("PS_ID")
        Return res
    End Function

    ''' <summary>UK_INSERT / UK_UPDATE from the UK cards and the UK import: the dates and basis passed are those of the last
    ''' transfer row, this bank's registration record, which they send to no UK_PEREVOD_INSERT. They are the UK's last row in
    ''' PS_PEREVOD (made, with this bank's number, when it has none), where the VBK's section I, table 3 reads it.</summary>
    Private Sub CurrentRegistration(uk As Dictionary(Of String, Object), passed As Dictionary(Of String, Object))
        Dim transfers As Table = Nothing
        If Not tables.TryGetValue("PS_PEREVOD", transfers) Then transfers = New Table()
        Dim last = transfers.Rows.LastOrDefault(Function(x) Normal(Cell(x, "PS_ID")) = Normal(Cell(uk, "PS_ID")))
        If last Is Nothing Then
            last = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                {"PEREVOD_ID", NextId(transfers, "PEREVOD_ID")},
                {"BANK_ID", Cell(uk, "BANK_ID")}, {"RESIDENT_ID", Cell(uk, "RESIDENT_ID")}, {"PS_ID", Cell(uk, "PS_ID")}, {"NPP", 1}, {"REGNB", BankRegNumber(Cell(uk, "BANK_ID"))}}
            AddRow("PS_PEREVOD", transfers, last)
        End If
        For Each c In {"D_OFORM_PEREVOD", "D_CLOSE", "O_CLOSE"}
            If passed.ContainsKey(c) Then last(c) = passed(c) : AddColumn(transfers, c)
        Next
        Save()
    End Sub

    ''' <summary>The registration number (REGNB) of the bank @BANK_ID.</summary>
    Private Function BankRegNumber(bank As Object) As Object
        Dim banks As Table = Nothing
        If Not tables.TryGetValue("BANKS", banks) Then Return DBNull.Value
        Dim b = banks.Rows.FirstOrDefault(Function(r) Normal(Cell(r, "BANK_ID")) = Normal(bank))
        Return If(b Is Nothing, DBNull.Value, Cell(b, "REGNB"))
    End Function

    ''' <summary>GRAFIC_FILES_LIST_CHANGE_TYPE_SAVE: the e-copies of the passed client (contract, UK) kept as a path or a
    ''' link (TYPE_SAVE other than 2), unmarked, with their client's name; GRAFIC_FILES_CHANGE_TYPE_SAVE: the copy @FILES_ID
    ''' is kept in the database from now on, the file's bytes @PIC under its name @NAME_FILE (TYPE_SAVE 2, no path).</summary>
    Private Function ChangeTypeSave(name As String, args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim t As Table = Nothing
        If Not tables.TryGetValue("GRAFIC_FILES", t) Then t = New Table()
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        If name = "GRAFIC_FILES_CHANGE_TYPE_SAVE" Then
            For Each r In t.Rows.Where(Function(x) Normal(Cell(x, "FILES_ID")) = Normal(passed("FILES_ID")))
                r("TYPE_SAVE") = 2 : r("PATH") = DBNull.Value : r("NAME_FILE") = passed("NAME_FILE") : r("PIC") = passed("PIC")
            Next
            For Each c In {"TYPE_SAVE", "PATH", "NAME_FILE", "PIC"}
                AddColumn(t, c)
            Next
            Save()
            rs.Columns.Add("RC")
            rs.Rows.Add(New Object() {0})
            For Each a In args.Where(Function(x) x.IsOutput)
                res.Outputs(a.Name) = ""
            Next
        Else
            Dim clients As Table = Nothing
            If Not tables.TryGetValue("RESIDENTS", clients) Then clients = New Table()
            rs.Columns.AddRange({"RESIDENT_ID", "FILES_ID", "TYPE_SAVE", "MARK", "NAME_DOC", "DOP_INFO", "TYPE_SAVE_INF", "PATH", "NAMER", "PRIM"})
            For Each r In t.Rows.Where(Function(x) Matches(x, passed, t) AndAlso Normal(Cell(x, "TYPE_SAVE")) <> "2")
                Dim client = clients.Rows.FirstOrDefault(Function(c) Normal(Cell(c, "RESIDENT_ID")) = Normal(Cell(r, "RESIDENT_ID")))
                rs.Rows.Add({Cell(r, "RESIDENT_ID"), Cell(r, "FILES_ID"), Cell(r, "TYPE_SAVE"), False, Cell(r, "NAME_DOC"), DBNull.Value, DBNull.Value,
                             Cell(r, "PATH"), If(client Is Nothing, DBNull.Value, Cell(client, "NAMER")), Cell(r, "PRIM")})
            Next
        End If
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>The journal of incoming and outgoing documents lists its direction and format by name: a code kept in a
    ''' column named in LOG_IN_OUT_CODES (COLUMN_NAME, KOD, NAME) is answered as its name.</summary>
    Private Sub CodeNames(rs As ResultSet)
        Dim codes As Table = Nothing
        If Not tables.TryGetValue("LOG_IN_OUT_CODES", codes) Then Return
        For Each row In rs.Rows
            For Each c In codes.Rows.Where(Function(x) rs.Columns.Contains(TdsType.ToText(Cell(x, "COLUMN_NAME"))))
                Dim i = rs.Columns.IndexOf(TdsType.ToText(Cell(c, "COLUMN_NAME")))
                If Normal(row(i)) = Normal(Cell(c, "KOD")) Then row(i) = Cell(c, "NAME")
            Next
        Next
    End Sub

    ''' <summary>VBK_LIST_TO_CB_S102: the bank's UK closed from @D_CLOSE_BEG to @D_CLOSE_END, of contracts (@TYPE_PS 0: kind 1-4,
    ''' 9 in the UK number) or of credit agreements (1), with their client's name; then ARJ_NPP, the next number of the day
    ''' after the archives logged as sent today (SEND_LOG_VBK_4212U, D_SEND).</summary>
    Private Function ClosedUksToSend(args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim uk As Table = Nothing, clients As Table = Nothing, sent As Table = Nothing
        If Not tables.TryGetValue("PS", uk) Then uk = New Table()
        tables.TryGetValue("RESIDENTS", clients)
        Dim bank = Normal(passed("BANK_ID"))
        Dim first = TdsType.ToDate(passed("D_CLOSE_BEG")).Date, last = TdsType.ToDate(passed("D_CLOSE_END")).Date
        Dim contracts = Normal(passed("TYPE_PS")) = "0"
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        rs.Columns.AddRange(procs("VBK_LIST_TO_CB_S102").Sets(0))
        For Each r In uk.Rows.Where(Function(x) (TypeOf Cell(x, "BANK_ID") Is DBNull OrElse Normal(Cell(x, "BANK_ID")) = bank) AndAlso TypeOf Cell(x, "D_CLOSE") Is Date AndAlso
                                        CDate(Cell(x, "D_CLOSE")).Date >= first AndAlso CDate(Cell(x, "D_CLOSE")).Date <= last AndAlso
                                        "12349".Contains(KindOf(x)) = contracts)
            Dim client = If(clients Is Nothing, Nothing, clients.Rows.FirstOrDefault(Function(c) Normal(Cell(c, "RESIDENT_ID")) = Normal(Cell(r, "RESIDENT_ID"))))
            rs.Rows.Add(rs.Columns.Select(Function(c) If(c = "NAMER" AndAlso client IsNot Nothing, Cell(client, c), Cell(r, c))).ToArray())
        Next
        res.Sets.Add(rs)
        Dim number As New ResultSet()
        number.Columns.Add("ARJ_NPP")
        Dim ofToday = If(tables.TryGetValue("SEND_LOG_VBK_4212U", sent), sent.Rows.Where(Function(x) Normal(Cell(x, "BANK_ID")) = bank AndAlso TypeOf Cell(x, "D_SEND") Is Date AndAlso CDate(Cell(x, "D_SEND")).Date = Date.Today), Enumerable.Empty(Of Dictionary(Of String, Object))())
        number.Rows.Add(New Object() {1 + ofToday.Select(Function(x) CInt(Amount(Cell(x, "ARJ_NPP")))).DefaultIfEmpty(0).Max()})
        res.Sets.Add(number)
        Return res
    End Function

    ''' <summary>The totals of a list report (its subreport «Итоги»): per currency (KODVAL: every VALP, VALK or KVALK of
    ''' the rows) the sums of the rows its list procedure answers for the same filters (where the totals name them apart:
    ''' @TYPE_35 is the list's @TYPE, @N_PS the UK of that number). A column *_VALP sums SUMP of the rows paid in the
    ''' currency, any other SUMK of those whose contract is in it; NACH_ the credits (directions 1, 7, 8, as the payment
    ''' card pairs them), SPIS_ the debits (2, 9, 0), RAZN_ credits less debits, SUMMA_ all, KOL_ counts the rows.
    ''' OTCHET_SPR_CONFIRM_ITOGI's @PR_NOT_CALC '*' leaves out the PD marked not to be calculated. No rows, no currency.
    ''' The UK reports' totals CRP_&lt;list&gt;_ITOG sum so the rows of CRP_&lt;list&gt; (a UK's payments, its PD), _ITOG_0105 and
    ''' _ITOG_1014 those of PD codes 01 to 05 and 10 to 14.</summary>
    Private Function ListTotals(name As String, args As List(Of SqlArg)) As CallResult
        Dim list = If(name = "ITOGI_OPLATA", "OPLATA_SELECT_FOR_OTCHET", If(name = "OTCHET_SPR_CONFIRM_ITOGI", "SPR_CONFIRM_SELECT_PD_OTCHET", If(name = "OTCHET_PS_ITOGI", "OTCHET_PS", Nothing)))
        ' A UK report's totals CRP_<list>_ITOG[_<from><to>]: of the rows of CRP_<list>, those of PD codes from..to (the 01-05, 10-14 of the VBK's section III).
        Dim codes = Text.RegularExpressions.Regex.Match(name, "^(CRP_\w+?)_ITOG(?:_(\d\d)(\d\d))?$")
        If list Is Nothing AndAlso codes.Success Then list = codes.Groups(1).Value
        If list Is Nothing OrElse Not procs.ContainsKey(name) Then Return Nothing
        Dim notCalc = args.FirstOrDefault(Function(a) a.Name.Equals("PR_NOT_CALC", StringComparison.OrdinalIgnoreCase))
        Dim listArgs As New List(Of SqlArg)
        For Each a In args.Where(Function(x) x IsNot notCalc AndAlso Not x.IsOutput)
            If a.Name.Equals("TYPE_35", StringComparison.OrdinalIgnoreCase) Then
                listArgs.Add(New SqlArg With {.Name = "TYPE", .Value = a.Value})
            ElseIf name = "ITOGI_OPLATA" AndAlso a.Name.Equals("N_PS", StringComparison.OrdinalIgnoreCase) Then
                Dim ps = If(TypeOf a.Value Is DBNull OrElse TdsType.ToText(a.Value).Trim() = "", a.Value, Lookup("PS", "N_PS", a.Value, "PS_ID"))
                listArgs.Add(New SqlArg With {.Name = "PS_ID", .Value = If(TypeOf ps Is DBNull AndAlso Not TypeOf a.Value Is DBNull, CObj(-1), ps)})
            Else
                listArgs.Add(a)
            End If
        Next
        Dim listed = [Call](list, listArgs).Sets(0)
        Dim at = Function(r As Object(), c As String) If(listed.Columns.IndexOf(c) >= 0, r(listed.Columns.IndexOf(c)), DBNull.Value)
        Dim valk = Function(r As Object()) If(TypeOf at(r, "VALK") Is DBNull, at(r, "KVALK"), at(r, "VALK"))
        Dim rows = listed.Rows.Where(Function(r) notCalc Is Nothing OrElse TypeOf notCalc.Value Is DBNull OrElse Normal(at(r, "PR_NOT_CALC")) <> Normal(notCalc.Value)).
                           Where(Function(r) Not codes.Groups(2).Success OrElse (TdsType.ToText(at(r, "KODD")).Trim().Length >= 2 AndAlso
                                 String.CompareOrdinal(TdsType.ToText(at(r, "KODD")).Trim().Substring(0, 2), codes.Groups(2).Value) >= 0 AndAlso
                                 String.CompareOrdinal(TdsType.ToText(at(r, "KODD")).Trim().Substring(0, 2), codes.Groups(3).Value) <= 0)).ToList()
        Dim currencies = rows.SelectMany(Function(r) {at(r, "VALP"), valk(r)}).Select(Function(v) If(TypeOf v Is DBNull, "", TdsType.ToText(v).Trim())).
                             Where(Function(v) v <> "").Distinct().OrderBy(Function(v) v, StringComparer.Ordinal).ToList()
        Dim credit As Func(Of Object(), Boolean) = Function(r) {"1", "7", "8"}.Contains(Normal(at(r, "DIRECTION")))
        Dim debit As Func(Of Object(), Boolean) = Function(r) {"2", "9", "0"}.Contains(Normal(at(r, "DIRECTION")))
        Dim rs As New ResultSet()
        rs.Columns.AddRange(procs(name).Sets(0))
        For Each kodval In currencies
            Dim row As New List(Of Object)
            For Each c In rs.Columns
                If c = "KODVAL" Then row.Add(kodval) : Continue For
                Dim inValp = c.EndsWith("_VALP")
                Dim own = rows.Where(Function(r) Normal(If(inValp, at(r, "VALP"), valk(r))) = Normal(kodval)).ToList()
                Dim sum = Function(kind As Func(Of Object(), Boolean)) own.Where(kind).Sum(Function(r) Amount(at(r, If(inValp, "SUMP", "SUMK"))))
                Select Case c.Split("_"c)(0)
                    Case "NACH" : row.Add(sum(credit))
                    Case "SPIS" : row.Add(sum(debit))
                    Case "RAZN" : row.Add(sum(credit) - sum(debit))
                    Case "KOL" : row.Add(own.Count)
                    Case Else : row.Add(sum(Function(r) True))
                End Select
            Next
            rs.Rows.Add(row.ToArray())
        Next
        Dim res As New CallResult()
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>CRP_VBK_CONFIRM_138 with @PR_N_RAZDEL_VBK: the UK's PD of that subsection of the VBK's section III, as the PD
    ''' card keeps it (PR_N_RAZDEL_VBK '2' for III.II; '1' or, from a card that does not ask, none for III.I). The value is read
    ''' as the list of an IN (...): "1", "'1'", "'1','2'"; "NULL" asks for every subsection.</summary>
    Private Function DocumentsOfSubsection(name As String, args As List(Of SqlArg)) As CallResult
        Dim asked = args.First(Function(x) x.Name.Equals("PR_N_RAZDEL_VBK", StringComparison.OrdinalIgnoreCase))
        Dim res = [Call](name, args.Where(Function(x) x IsNot asked).ToList())
        Dim kept = res.Sets(0).Columns.FindIndex(Function(c) c.Equals("PR_N_RAZDEL_VBK", StringComparison.OrdinalIgnoreCase))
        Dim listed = TdsType.ToText(asked.Value).Split(","c).Select(Function(v) Normal(v.Trim().Trim("'"c))).ToList()
        If listed.Contains("NULL") Then Return res
        res.Sets(0).Rows.RemoveAll(Function(r) Not listed.Contains(If(kept < 0 OrElse TypeOf r(kept) Is DBNull OrElse TdsType.ToText(r(kept)).Trim() = "", "1", Normal(r(kept)))))
        Return res
    End Function

    ''' <summary>CRP_LIST_CONFIRM_PLUS / _MINUS, the UK report's PD lists: the UK's PD (as CRP_VBK_CONFIRM lists them) whose sign of
    ''' delivery PRIZ_POST is, as the PD card names it, the non-resident's performance (3, 4: the resident's obligations grow) /
    ''' the resident's (1, 2: the non-resident's grow).</summary>
    Private Function DocumentsBySide(name As String, args As List(Of SqlArg)) As CallResult
        Dim res = [Call]("CRP_VBK_CONFIRM", args)
        Dim sign = res.Sets(0).Columns.IndexOf("PRIZ_POST")
        res.Sets(0).Rows.RemoveAll(Function(r) sign < 0 OrElse Not If(name.EndsWith("_PLUS"), {"3", "4"}, {"1", "2"}).Contains(Normal(r(sign))))
        Return res
    End Function

    ''' <summary>The calculation details of 0409665 (11.2), drawn from the rows kept. F665_DETAILS_LIST_PS: the bank's UK of the
    ''' month @YEAR/@MONTH (registered, D_PS, by its end and not deregistered, D_CLOSE, before its start), by number.
    ''' F665_3_S&lt;graph&gt;_ALL: the rows a graph of the form is drawn from, for the bank, the user's network number and the
    ''' period @D_BEG-@D_END: a graph of section 1 the UK of contracts of the period, of section 2 those of credit agreements
    ''' (the kind digit of N_PS; the graph list's types 1 and 5/6 split them so), of the UK @N_PS and contract currency @VAL
    ''' when given; 3100 the payments under those UK made in the period (of @KODOP, @DIRECTION, currency @VAL paid or of the
    ''' contract), 3200 their PD dated in the period (of @KODD, @VAL). The graph's own figure (column S&lt;graph&gt;) is the
    ''' database's calculation, not kept here: NULL. Section 4 (no UK, no currency asked) names no rows in src: none.</summary>
    Private Function F665Details(name As String, args As List(Of SqlArg)) As CallResult
        Dim graph = Text.RegularExpressions.Regex.Match(name, "^F665_3_S(\d{4})_ALL$")
        If name <> "F665_DETAILS_LIST_PS" AndAlso Not graph.Success Then Return Nothing
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#") AndAlso Not a.IsOutput).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim given = Function(k As String) passed.ContainsKey(k) AndAlso Not TypeOf passed(k) Is DBNull AndAlso TdsType.ToText(passed(k)).Trim() <> ""
        Dim first = Date.MinValue, last = Date.MaxValue
        If Not graph.Success Then
            first = New Date(CInt(TdsType.ToText(passed("YEAR"))), CInt(TdsType.ToText(passed("MONTH"))), 1) : last = first.AddMonths(1).AddDays(-1)
        Else
            If given("D_BEG") Then first = TdsType.ToDate(passed("D_BEG")).Date
            If given("D_END") Then last = TdsType.ToDate(passed("D_END")).Date
        End If
        Dim within = Function(v As Object) TypeOf v Is Date AndAlso CDate(v).Date >= first AndAlso CDate(v).Date <= last
        Dim ofUser As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each k In {"BANK_ID", "NSET", "N_PS"}
            If passed.ContainsKey(k) Then ofUser(k) = passed(k)
        Next
        Dim uk As Table = Nothing
        If Not tables.TryGetValue("PS", uk) Then uk = New Table()
        Dim kind = Function(r As Dictionary(Of String, Object)) KindOf(r)
        Dim section = If(graph.Success, graph.Groups(1).Value.Substring(0, 1), "")
        Dim uks = uk.Rows.Where(Function(r) Matches(r, ofUser, uk) AndAlso TypeOf Cell(r, "D_PS") Is Date AndAlso CDate(Cell(r, "D_PS")).Date <= last AndAlso
                                            (Not TypeOf Cell(r, "D_CLOSE") Is Date OrElse CDate(Cell(r, "D_CLOSE")).Date >= first) AndAlso
                                            (section <> "1" OrElse (kind(r) <> "" AndAlso "12349".Contains(kind(r)))) AndAlso
                                            (section <> "2" OrElse (kind(r) <> "" AndAlso "56".Contains(kind(r)))) AndAlso
                                            (section = "3" OrElse Not given("VAL") OrElse Normal(Value(r, "KVALK")) = Normal(passed("VAL")))).
                                OrderBy(Function(r) TdsType.ToText(Cell(r, "N_PS")), StringComparer.Ordinal).ToList()
        Dim rs As New ResultSet()
        Dim rows As IEnumerable(Of Dictionary(Of String, Object)) = uks
        Select Case If(graph.Success, graph.Groups(1).Value, "")
            Case ""
                rs.Columns.AddRange({"N_PS", "RESIDENT_ID", "PS_ID"})
            Case "3100", "3200"
                Dim payments = graph.Groups(1).Value = "3100"
                Dim t As Table = Nothing
                If Not tables.TryGetValue(If(payments, "OPLATA", "SPR_CONFIRM"), t) Then t = New Table()
                Dim asked As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                For Each k In If(payments, {"KODOP", "DIRECTION"}, {"KODD"})
                    If passed.ContainsKey(k) Then asked(k) = passed(k)
                Next
                Dim ids = uks.Select(Function(r) Normal(Cell(r, "PS_ID"))).ToList()
                rows = t.Rows.Where(Function(r) ids.Contains(Normal(Cell(r, "PS_ID"))) AndAlso (payments OrElse Not TypeOf Cell(r, "PD_ID") Is DBNull) AndAlso
                                                within(Cell(r, If(payments, "D_REFER", "D_DOC"))) AndAlso Matches(r, asked, t) AndAlso
                                                (Not given("VAL") OrElse {"VALP", "VALK"}.Any(Function(c) Normal(Cell(r, c)) = Normal(passed("VAL"))))).ToList()
                rs.Columns.AddRange(If(payments, {"N_PS", "NAMER", "D_REFER", "DIRECTION", "KODOP", "VALP", "SUMP", "VALK", "SUMK"},
                                                 {"N_PS", "NAMER", "N_GTD", "D_DOC", "KODD", "VALP", "SUMP", "VALK", "SUMK"}))
            Case Else
                If section <> "1" AndAlso section <> "2" Then rows = {}
                rs.Columns.AddRange({"N_PS", "NAMER", "D_PS", "D_CLOSE", "KVALK", "SUMK", "S" & graph.Groups(1).Value})
        End Select
        For Each r In rows
            rs.Rows.Add(rs.Columns.Select(Function(c) If(c = "NAMER", Lookup("RESIDENTS", "RESIDENT_ID", Cell(r, "RESIDENT_ID"), "NAMER"),
                                                      If(c = "N_PS" AndAlso section = "3", Lookup("PS", "PS_ID", Cell(r, "PS_ID"), "N_PS"),
                                                      If(c = "S" & graph.Groups(1).Value, DBNull.Value, Value(r, c))))).ToArray())
        Next
        Dim res As New CallResult()
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>CRP_RASPRED_<kind>__OPLATA_PD / __PD_OPLATA (16.27), the distribution control: the payments / PD of the
    ''' client and contract (@RESIDENT_ID, @DOG_ID; 0 all) of the procedure's kind (ProcedureKind, DocumentKind), each with
    ''' its sums as the distribution lists answer them (SUMK_RASP_PD / SUMK_RASP, SUMK_OSTATOK), once per link (table
    ''' RASPRED) with the other document's number and date (a PD's N_GTD, D_DOC; a payment's NPP, D_REFER) and the
    ''' link's sum (SUM_RASPR_THIS_*), once with none when it has no link; @RASPRED 1 those distributed with nothing left, 2
    ''' distributed with something left, 3 not distributed, 4 all.</summary>
    Private Function DistributionControl(name As String, args As List(Of SqlArg)) As CallResult
        Dim passed As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each a In args
            passed(a.Name) = a.Value
        Next
        Dim onPayments = name.EndsWith("__OPLATA_PD")
        Dim own = If(onPayments, "OPL_ID", "PD_ID"), other = If(onPayments, "PD_ID", "OPL_ID")
        Dim otherColumns = If(onPayments, {"N_GTD", "D_DOC"}, {"NPP", "D_REFER"})
        Dim docs As Table = Nothing, others As Table = Nothing, links As Table = Nothing
        If Not tables.TryGetValue(If(onPayments, "OPLATA", "SPR_CONFIRM"), docs) Then docs = New Table()
        If Not tables.TryGetValue(If(onPayments, "SPR_CONFIRM", "OPLATA"), others) Then others = New Table()
        If Not tables.TryGetValue("RASPRED", links) Then links = New Table()
        Dim kind = ProcedureKind(name)
        Dim state = Normal(If(passed.ContainsKey("RASPRED"), passed("RASPRED"), 4))
        Dim wanted = Function(r As Dictionary(Of String, Object)) state = "4" OrElse state = If(Distributed(r) = 0, "3", If(Remainder(r) > 0, "2", "1"))
        Dim rs As New ResultSet()
        rs.Columns.AddRange(procs(name).Sets(0))
        For Each r In docs.Rows.Where(Function(x) Matches(x, passed, docs) AndAlso DocumentKind(If(onPayments, "DEF_RASPRED_OPLATA", "DEF_RASPRED_PD"), x) = kind AndAlso wanted(x))
            Dim linked = links.Rows.Where(Function(l) Normal(Cell(l, own)) = Normal(Cell(r, own))).ToList()
            ' A document with no link is listed once, without the other document.
            If linked.Count = 0 Then linked.Add(Nothing)
            For Each link In linked
                Dim otherDoc = If(link Is Nothing, Nothing, others.Rows.FirstOrDefault(Function(x) Normal(Cell(x, other)) = Normal(Cell(link, other))))
                rs.Rows.Add(rs.Columns.Select(Function(c)
                                                  If otherColumns.Contains(c) Then Return If(otherDoc Is Nothing, DBNull.Value, Value(otherDoc, c))
                                                  If c.StartsWith("SUM_RASPR_THIS") Then Return If(link Is Nothing, DBNull.Value, Cell(link, "SUMK"))
                                                  Return Value(r, c)
                                              End Function).ToArray())
            Next
        Next
        Dim res As New CallResult()
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>A row's TABLE.COLUMN: that column of the row of TABLE by the table's key (procedures.tsv) the row holds, NULL
    ''' without one; an answer column NAME=TABLE.COLUMN of procedures.tsv is joined so (Joined), as are OTCHET_OPLATA_2's fragments.</summary>
    Private Function RecordColumn(r As Dictionary(Of String, Object), tableName As String, column As String) As Object
        Dim t As Table = Nothing, key As String = Nothing
        If Not tables.TryGetValue(tableName, t) OrElse Not keys.TryGetValue(tableName, key) Then Return DBNull.Value
        Dim parts = key.Split("+"c).Where(Function(k) Not TypeOf Value(r, k) Is DBNull).ToList()
        Dim row = If(parts.Count = 0, Nothing, t.Rows.FirstOrDefault(Function(x) parts.All(Function(k) Normal(Cell(x, k)) = Normal(Value(r, k)))))
        Return If(row Is Nothing, DBNull.Value, Value(row, column))
    End Function

    ''' <summary>OTCHET_OPLATA_2 (11.20), the payments' additional list: the stored payments (OPLATA) narrowed by the WHERE
    ''' fragments @S1..@S22 the form FrmOTСHET_OPLATA_2 builds (" And TABLE.COLUMN op literal", IS [NOT] NULL, And/Or in
    ''' brackets, CHARINDEX, IN (SELECT T.C FROM T WHERE ...)), in the order of the sort @S21 (" ORDER BY TABLE.COLUMN [ASC|DESC], ...",
    ''' NULL first when ascending; else as kept).
    ''' A payment's TABLE.COLUMN is its own (OPLATA) or that of the row of TABLE by the table's key the payment holds
    ''' (RESIDENTS, PS, SCHET, DOGOVOR, IN_PART_BANKS; NULL without one); the answer columns NAME=TABLE.COLUMN of its
    ''' procedures.tsv line are joined so, then every column of the payments.</summary>
    Private Function PaymentsReport(args As List(Of SqlArg)) As CallResult
        Dim part = Function(n As String)
                       Dim a = args.FirstOrDefault(Function(x) x.Name = n)
                       Return If(a Is Nothing OrElse TypeOf a.Value Is DBNull, "", TdsType.ToText(a.Value))
                   End Function
        Dim tokens = WhereTokens("1 = 1" & String.Concat(Enumerable.Range(1, 22).Where(Function(n) n <> 21).Select(Function(n) part("S" & n))))
        Dim pos = 0
        Dim test = WhereOr(tokens, pos)
        If pos < tokens.Count Then Throw New FormatException("Incorrect syntax near '" & tokens(pos) & "'.")
        Dim payments As Table = Nothing
        If Not tables.TryGetValue("OPLATA", payments) Then payments = New Table()
        Dim columnsOf = Function(r As Dictionary(Of String, Object)) As Func(Of String, String, Object)
                            Return Function(tb, c) If(tb.Equals("OPLATA", StringComparison.OrdinalIgnoreCase), Value(r, c), RecordColumn(r, tb, c))
                        End Function
        Dim rows = payments.Rows.Where(Function(r) test(columnsOf(r))).ToList()
        For Each term In Text.RegularExpressions.Regex.Matches(part("S21"), "(\w+)\.(\w+)(\s+DESC\b)?", Text.RegularExpressions.RegexOptions.IgnoreCase).Cast(Of Text.RegularExpressions.Match)().Reverse()
            Dim tb = term.Groups(1).Value, c = term.Groups(2).Value, sign = If(term.Groups(3).Success, -1, 1)
            Dim order = Function(a As Object, b As Object) sign * If(CompareValues(a, b), If(TypeOf b Is DBNull, 1, 0) - If(TypeOf a Is DBNull, 1, 0))
            rows = rows.OrderBy(Function(r) r, Comparer(Of Dictionary(Of String, Object)).Create(Function(x, y) order(columnsOf(x)(tb, c), columnsOf(y)(tb, c)))).ToList()
        Next
        Dim info = procs("OTCHET_OPLATA_2")
        Dim rs As New ResultSet()
        rs.Columns.AddRange(info.Sets(0))
        rs.Columns.AddRange(payments.Columns.Where(Function(c) Not rs.Columns.Contains(c, StringComparer.OrdinalIgnoreCase)))
        For Each r In rows
            rs.Rows.Add(rs.Columns.Select(Function(c) If(info.Aliases.ContainsKey(c), columnsOf(r)(info.Aliases(c).Split("."c)(0), info.Aliases(c).Split("."c)(1)), Value(r, c))).ToArray())
        Next
        Dim res As New CallResult()
        res.Sets.Add(rs)
        Return res
    End Function

    Private Shared Function WhereTokens(clause As String) As List(Of String)
        Dim found = Text.RegularExpressions.Regex.Matches(clause, "N?'(?:[^']|'')*'|-?\d+(?:\.\d+)?|[A-Za-z_][\w.]*|<>|>=|<=|[=<>(),]|\S")
        Dim tokens = found.Cast(Of Text.RegularExpressions.Match).Select(Function(m) m.Value).ToList()
        Dim odd = tokens.FirstOrDefault(Function(t) t.Length = 1 AndAlso Not "=<>(),".Contains(t) AndAlso Not Char.IsLetterOrDigit(t(0)))
        If odd IsNot Nothing Then Throw New FormatException("Incorrect syntax near '" & odd & "'.")
        Return tokens
    End Function

    Private Shared Sub WhereExpect(t As List(Of String), ByRef i As Integer, word As String)
        If i >= t.Count OrElse Not t(i).Equals(word, StringComparison.OrdinalIgnoreCase) Then Throw New FormatException("Incorrect syntax near '" & If(i < t.Count, t(i), "") & "': '" & word & "' expected.")
        i += 1
    End Sub

    ''' <summary>A condition of a WHERE clause: Or of And of comparisons; a row's TABLE.COLUMN is what the function passed answers.</summary>
    Private Function WhereOr(t As List(Of String), ByRef i As Integer, Optional isAnd As Boolean = False) As Func(Of Func(Of String, String, Object), Boolean)
        Dim terms As New List(Of Func(Of Func(Of String, String, Object), Boolean)) From {If(isAnd, WhereFactor(t, i), WhereOr(t, i, True))}
        While i < t.Count AndAlso t(i).Equals(If(isAnd, "AND", "OR"), StringComparison.OrdinalIgnoreCase)
            i += 1
            terms.Add(If(isAnd, WhereFactor(t, i), WhereOr(t, i, True)))
        End While
        If isAnd Then Return Function(col) terms.All(Function(x) x(col))
        Return Function(col) terms.Any(Function(x) x(col))
    End Function

    Private Function WhereFactor(t As List(Of String), ByRef i As Integer) As Func(Of Func(Of String, String, Object), Boolean)
        If i < t.Count AndAlso t(i) = "(" Then
            i += 1
            Dim inner = WhereOr(t, i)
            WhereExpect(t, i, ")")
            Return inner
        End If
        Dim left = WhereOperand(t, i)
        Dim op = If(i < t.Count, t(i).ToUpperInvariant(), "")
        i += 1
        If op = "IS" Then
            Dim negated = i < t.Count AndAlso t(i).Equals("NOT", StringComparison.OrdinalIgnoreCase)
            If negated Then i += 1
            WhereExpect(t, i, "NULL")
            Return Function(col) (TypeOf left(col) Is DBNull) <> negated
        End If
        If op = "IN" Then
            WhereExpect(t, i, "(") : WhereExpect(t, i, "SELECT")
            Dim selected = t(i).Split("."c) : i += 1
            WhereExpect(t, i, "FROM")
            Dim fromTable = t(i) : i += 1
            If t(i) = "(" Then WhereExpect(t, i, "(") : WhereExpect(t, i, "NOLOCK") : WhereExpect(t, i, ")")
            Dim condition As Func(Of Func(Of String, String, Object), Boolean) = Function(col) True
            If t(i).Equals("WHERE", StringComparison.OrdinalIgnoreCase) Then i += 1 : condition = WhereOr(t, i)
            WhereExpect(t, i, ")")
            Return Function(col)
                       Dim v = left(col), source As Table = Nothing
                       If TypeOf v Is DBNull OrElse Not tables.TryGetValue(fromTable, source) Then Return False
                       Return source.Rows.Any(Function(s)
                                                  Dim scoped As Func(Of String, String, Object) = Function(tb, c) If(tb.Equals(fromTable, StringComparison.OrdinalIgnoreCase), Cell(s, c), col(tb, c))
                                                  Return condition(scoped) AndAlso CompareValues(v, scoped(selected(0), selected(selected.Length - 1))) = 0
                                              End Function)
                   End Function
        End If
        If Not {"=", "<>", ">=", "<=", ">", "<"}.Contains(op) Then Throw New FormatException("Incorrect syntax near '" & op & "'.")
        Dim right = WhereOperand(t, i)
        Return Function(col)
                   Dim c = CompareValues(left(col), right(col))
                   If Not c.HasValue Then Return False
                   Return If(op = "=", c = 0, If(op = "<>", c <> 0, If(op = ">=", c >= 0, If(op = "<=", c <= 0, If(op = ">", c > 0, c < 0)))))
               End Function
    End Function

    ''' <summary>A literal ('text', number, NULL), a column TABLE.COLUMN or CHARINDEX(what, where).</summary>
    Private Function WhereOperand(t As List(Of String), ByRef i As Integer) As Func(Of Func(Of String, String, Object), Object)
        If i >= t.Count Then Throw New FormatException("Incorrect syntax near the end of the condition.")
        Dim token = t(i)
        i += 1
        Dim n As Decimal
        If token.EndsWith("'") Then
            Dim text = token.Substring(token.IndexOf("'"c) + 1, token.Length - token.IndexOf("'"c) - 2).Replace("''", "'")
            Return Function(col) text
        End If
        If Decimal.TryParse(token, NumberStyles.Float, CultureInfo.InvariantCulture, n) Then Return Function(col) n
        If token.Equals("NULL", StringComparison.OrdinalIgnoreCase) Then Return Function(col) DBNull.Value
        If token.Equals("CHARINDEX", StringComparison.OrdinalIgnoreCase) Then
            WhereExpect(t, i, "(")
            Dim what = WhereOperand(t, i)
            WhereExpect(t, i, ",")
            Dim within = WhereOperand(t, i)
            WhereExpect(t, i, ")")
            Return Function(col)
                       Dim a = what(col), b = within(col)
                       If TypeOf a Is DBNull OrElse TypeOf b Is DBNull Then Return DBNull.Value
                       Return CDec(TdsType.ToText(b).IndexOf(TdsType.ToText(a), StringComparison.OrdinalIgnoreCase) + 1)
                   End Function
        End If
        If Not token.Contains(".") Then Throw New FormatException("Invalid column name '" & token & "'.")
        Dim tc = token.Split("."c)
        Return Function(col) col(tc(0), tc(tc.Length - 1))
    End Function

    ''' <summary>Two values compared as SQL Server converts them: dates as dates, numbers as numbers, else as text
    ''' (case and trailing blanks aside); Nothing when either is NULL.</summary>
    Private Shared Function CompareValues(a As Object, b As Object) As Integer?
        If TypeOf a Is DBNull OrElse TypeOf b Is DBNull Then Return Nothing
        If TypeOf a Is Date OrElse TypeOf b Is Date Then Return TdsType.ToDate(a).CompareTo(TdsType.ToDate(b))
        Dim x, y As Decimal
        If Decimal.TryParse(TdsType.ToText(a).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, x) AndAlso
           Decimal.TryParse(TdsType.ToText(b).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, y) Then Return x.CompareTo(y)
        Return String.Compare(TdsType.ToText(a).TrimEnd(), TdsType.ToText(b).TrimEnd(), StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>A report's figures the database computes and keeps (the monthly sections II-VI of 0409664, F664_4_R*_EXPORT*
    ''' without a table; section I: PeriodSectionI) are
    ''' not kept here: each list of the answer has no rows, each set of totals (every column a sum: TOTAL_*, REST_*, SUM_*)
    ''' one row of zeros, the sums of no rows.</summary>
    Private Shared Function FiguresNotKept(info As ProcInfo) As CallResult
        Dim res As New CallResult()
        For Each cols In info.Sets
            Dim rs As New ResultSet()
            rs.Columns.AddRange(cols)
            If cols.All(Function(c) c.StartsWith("TOTAL_") OrElse c.StartsWith("REST_") OrElse c.StartsWith("SUM_")) Then rs.Rows.Add(cols.Select(Function(c) CObj(0D)).ToArray())
            res.Sets.Add(rs)
        Next
        Return res
    End Function

    ''' <summary>The reports 0409665 and 0409664 formed: their calculation (F665_3_CALC_R*, F664_4_CALC_R*,
    ''' F664_4_FILL_ALL_R_PRINT) is kept as a record of the bank, year, month and decade (table REPORTS_FORMED) and answers
    ''' as usual (Nothing here); F665_3_CHECK_REPORT and F664_4_CHECK_REPORT answer RC 10 for a period formed, else 0;
    ''' F665_3_TO_KLIKO names the file of the bank and period as the form names its print file (its content is the
    ''' database's own).</summary>
    Private Function FormedReport(name As String, args As List(Of SqlArg)) As CallResult
        Dim form = If(name.StartsWith("F665_3_"), "F665_3", If(name.StartsWith("F664_4_"), "F664_4", Nothing))
        If form Is Nothing Then Return Nothing
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim value = Function(k As String) If(passed.ContainsKey(k), Normal(passed(k)), ChrW(0))
        Dim done As Table = Nothing
        If Not tables.TryGetValue("REPORTS_FORMED", done) Then done = New Table()
        Dim rest = name.Substring(form.Length + 1)
        If Text.RegularExpressions.Regex.IsMatch(rest, "^CALC_R\d+$") OrElse rest = "FILL_ALL_R_PRINT" Then
            Dim record As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"FORM", form}}
            For Each k In {"BANK_ID", "YEAR", "MONTH", "N_DEC"}
                record(k) = If(passed.ContainsKey(k), passed(k), DBNull.Value)
            Next
            AddRow("REPORTS_FORMED", done, record)
            Return Nothing
        End If
        If rest = "CHECK_REPORT" Then
            Dim isFormed = done.Rows.Any(Function(r) CStr(r("FORM")) = form AndAlso {"BANK_ID", "YEAR", "MONTH"}.All(Function(k) Normal(Cell(r, k)) = value(k)) AndAlso
                                             (value("N_DEC") = ChrW(0) OrElse TypeOf Cell(r, "N_DEC") Is DBNull OrElse Normal(Cell(r, "N_DEC")) = value("N_DEC")))
            Dim res = StatusAnswer(If(isFormed, 10, 0))
            res.Outputs("RC") = If(isFormed, 10, 0)
            Return res
        End If
        If name = "F665_3_TO_KLIKO" Then
            Dim res = StatusAnswer(0)
            res.Outputs("FILENAME") = "F0409665_" & TdsType.ToText(BankRegNumber(passed("BANK_ID"))).Trim().Replace("/", "_") & "_" & TdsType.ToText(passed("YEAR")).Trim() & TdsType.ToText(passed("MONTH")).Trim() & ".txt"
            res.Outputs("FILE_CONTENT") = DBNull.Value
            Return res
        End If
        Return Nothing
    End Function

    ''' <summary>XML_VBK_ZAPROS_DFMVK_LOAD_KVIT (an ES of non-acceptance of an archive of VBK requests) and
    ''' XML_VBK_ZAPROS_DFMVK_DETAILS_LOAD_KVIT (a conclusion on one request's VBK): the receipt is kept on the bank's archive
    ''' (request) of that file name and size, the last sent, which the answer names (@ARJ_FILEPATH, @VBK_FILEPATH: the
    ''' archive's request folder); RETURN 10 with @ERROR_MSG when none was sent.</summary>
    Private Function VbkRequestReceipt(name As String, args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim archive = name = "XML_VBK_ZAPROS_DFMVK_LOAD_KVIT"
        Dim prefix = If(archive, "ARJ", "VBK")
        Dim tableName = If(archive, "XML_VBK_ZAPROS_DFMVK", "XML_VBK_ZAPROS_DFMVK_DETAILS")
        Dim row = SentVbkRequests(tableName, passed, prefix).LastOrDefault()
        Dim res As CallResult
        If row Is Nothing Then
            res = StatusAnswer(10)
            res.Status = 10
            res.Outputs("ERROR_MSG") = If(archive, "Архивный файл ", "Файл запроса ВБК ") & TdsType.ToText(passed(prefix & "_FILENAME")) & " не направлялся в Банк России."
            res.Outputs(prefix & "_FILEPATH") = DBNull.Value
            Return res
        End If
        For Each kv In passed.Where(Function(x) x.Key.StartsWith("KVIT", StringComparison.OrdinalIgnoreCase))
            row(kv.Key) = kv.Value : AddColumn(tables(tableName), kv.Key)
        Next
        Save()
        res = StatusAnswer(0)
        res.Outputs("ERROR_MSG") = ""
        res.Outputs(prefix & "_FILEPATH") = If(archive, Cell(row, "ARJ_FILEPATH"), Lookup("XML_VBK_ZAPROS_DFMVK", "ARJ_ID", Cell(row, "ARJ_ID"), "VBK_PATH"))
        Return res
    End Function

    ''' <summary>The bank's rows of an archive of VBK requests (prefix ARJ) or of a request in one (VBK) of the passed file
    ''' name and size; a request only while its archive is kept.</summary>
    Private Function SentVbkRequests(tableName As String, passed As Dictionary(Of String, Object), prefix As String) As List(Of Dictionary(Of String, Object))
        Dim t As Table = Nothing, archives As Table = Nothing
        If Not tables.TryGetValue(tableName, t) Then Return New List(Of Dictionary(Of String, Object))
        tables.TryGetValue("XML_VBK_ZAPROS_DFMVK", archives)
        Dim given = Function(c As String) If(passed.ContainsKey(c), Normal(passed(c)), Nothing)
        Return t.Rows.Where(Function(r) Normal(Cell(r, prefix & "_FILENAME")) = given(prefix & "_FILENAME") AndAlso Normal(Cell(r, prefix & "_SIZE")) = given(prefix & "_SIZE") AndAlso
                                (given("BANK_ID") Is Nothing OrElse TypeOf Cell(r, "BANK_ID") Is DBNull OrElse Normal(Cell(r, "BANK_ID")) = given("BANK_ID")) AndAlso
                                (prefix = "ARJ" OrElse (archives IsNot Nothing AndAlso archives.Rows.Any(Function(a) Normal(Cell(a, "ARJ_ID")) = Normal(Cell(r, "ARJ_ID")))))).ToList()
    End Function

    ''' <summary>XML_VBK_ZAPROS_DFMVK_DETAILS_GET_ZAPROS_STATUS: -1 for a VBK request never sent (no request of that file name
    ''' and size in a kept archive), 20 for one whose archive came back not accepted, else 11 (sent).</summary>
    Private Function VbkRequestStatus(args As List(Of SqlArg)) As Integer
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim last = SentVbkRequests("XML_VBK_ZAPROS_DFMVK_DETAILS", passed, "VBK").LastOrDefault()
        If last Is Nothing Then Return -1
        Return If(TdsType.ToText(Lookup("XML_VBK_ZAPROS_DFMVK", "ARJ_ID", Cell(last, "ARJ_ID"), "KVIT_FILENAME")).Trim() <> "", 20, 11)
    End Function

    ''' <summary>XML_VBK_ZAPROS_DFMVK_SELECT: an archive's ARJ_STATUS, «Не принят» once an ES of its non-acceptance is loaded,
    ''' «Обработан» once a conclusion on one of its requests is, else «Отправлен»; @ARJ_STATUS -1, 0, 1 keeps those.</summary>
    Private Sub VbkRequestArchiveStatus(rs As ResultSet, selected As List(Of Dictionary(Of String, Object)), passed As Dictionary(Of String, Object))
        Dim details As Table = Nothing
        tables.TryGetValue("XML_VBK_ZAPROS_DFMVK_DETAILS", details)
        Dim names = {"Отправлен", "Обработан", "Не принят"}
        Dim column = rs.Columns.IndexOf("ARJ_STATUS")
        For i = selected.Count - 1 To 0 Step -1
            Dim a = selected(i)
            Dim status = If(TdsType.ToText(Cell(a, "KVIT_FILENAME")).Trim() <> "", 2,
                            If(details IsNot Nothing AndAlso details.Rows.Any(Function(d) Normal(Cell(d, "ARJ_ID")) = Normal(Cell(a, "ARJ_ID")) AndAlso TdsType.ToText(Cell(d, "KVIT_FILENAME")).Trim() <> ""), 1, 0))
            If passed.ContainsKey("ARJ_STATUS") AndAlso Not TypeOf passed("ARJ_STATUS") Is DBNull AndAlso CInt(passed("ARJ_STATUS")) + 1 <> status Then
                rs.Rows.RemoveAt(i)
            ElseIf column >= 0 Then
                rs.Rows(i)(column) = names(status)
            End If
        Next
    End Sub

    ''' <summary>The list and check reports (CheckReport).</summary>
    Private Shared ReadOnly CheckReports As String() = {"OTCHET_OPLATA_ADVANCE", "PS_CHECK_F2_R62_G3_DATE", "SPR_CONFIRM_CHECK_SUMK_2", "OTCHET_VIOLATIONS", "STAT_OVK",
        "PS_LIST_SALDO", "PS_LIST_ZADOL", "DOGOVOR_LIST_SALDO", "DOGOVOR_LIST_ZADOL", "DOGOVOR_SELECT_TO_UK", "PS_RPT_PS_OPEN", "PS_RPT_PS_WORK", "PS_RPT_PS_TO_CLOSE"}

    ''' <summary>The list and check reports, from the rows kept (ReportRows: the report's filters), each row with the
    ''' columns of its procedures.tsv line as the selecting procedures answer them (stored, else joined).
    ''' OTCHET_OPLATA_ADVANCE (11.21): the payments of the advance operation codes checked (@KODOP_&lt;code&gt;) with an advance
    ''' date D_AVANS («Контрольная дата» @KONTR_SROK_S..@KONTR_SROK_PO) not yet covered by PD or refunds (SUMK_OSTATOK above 0);
    ''' @FLAG_PS 1 those of a UK, 2 of none (as the payment reports' filter in Filtered); @FLAG_BANK 2 those through a bank outside Russia (KODS_IN_BANK not 643), 1 the others.
    ''' PS_CHECK_F2_R62_G3_DATE (11.26): the credit UK whose initial-debt date (section 6.2, F2_R62_G3_DATE) is later than D_PS.
    ''' SPR_CONFIRM_CHECK_SUMK_2 (11.27): the UK (@STATE 1 on register, 2 taken off) whose PD dated (D_DOC) up to @D_CALC (all
    ''' without one) sum (SUM_PD of their SUMK, in the contract's currency) above the contract's SUMK; SUM_PREV the excess.
    ''' OTCHET_VIOLATIONS (11.31): the violations; @PR_USER_ADD 2 those recommended by the program (PR_USER_ADD 2 or so named),
    ''' 1 the others (entered by hand); @PR_TO_REPORT 1 those included in the ES (PR_IN, as VIOLATIONS_SELECT's), 2 the others.
    ''' STAT_OVK (11.28): per user (UID, LOGIN, UID_NAME) and register (TABLE_NAME) the records the user entered (KOL: the event
    ''' journal's additions) from @D_BEGIN to @D_END by the time of entry (@BY_DATE_ENTER 1) or by the record's own date (0:
    ''' OwnDates: D_REFER of a payment, D_SPR of an operation, ...).
    ''' The UK and contract lists, each row with the client's name and its Settlement sums at @D_CALC (NULL: today), of the bank (rows of no bank:
    ''' every bank's): PS_LIST_SALDO (11.32) the UK of the clients the user marked for the saldo report (TUNER_REPORTS, report
    ''' PS_SALDO, as its form saves them); PS_LIST_ZADOL (11.34) the UK of credit agreements, @PR_CLOSE 1 on register (no
    ''' D_CLOSE), 2 taken off, @FLAG_PEREOF 1 those whose currency changed (PS_IZMEN_ZADOL); DOGOVOR_LIST_SALDO (11.33; so
    ''' DOGOVOR_SELECT_TO_UK, 12.8) / _ZADOL (11.35): the last version of each contract / credit agreement (@NO_PS '*': with no UK on it), @SALDO_VALUE /
    ''' @ZADOL_VALUE 1 zero, 2 not zero, 3 positive, 4 negative. PS_RPT_PS_OPEN / _TO_CLOSE (11.38): the UK on register at
    ''' @D_CALC (D_PS by it, no D_CLOSE before it), _TO_CLOSE those whose contract ended (D_END) before it; DAYS_COUNT the days
    ''' since that end; PS_RPT_PS_WORK the UK with payments (D_REFER) or PD (D_DOC) from @D_CALC_BEG to @D_CALC_END,
    ''' OPER_COUNT their number.</summary>
    Private Function CheckReport(name As String, args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#") AndAlso Not a.IsOutput).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim take = Function(k As String) As String
                       Dim v As Object = Nothing
                       If passed.TryGetValue(k, v) Then passed.Remove(k)
                       Return If(v Is Nothing OrElse TypeOf v Is DBNull OrElse TdsType.ToText(v).Trim() = "" OrElse Normal(v) = "0", Nothing, Normal(v))
                   End Function
        Dim rows As IEnumerable(Of Dictionary(Of String, Object))
        Select Case name
            Case "OTCHET_OPLATA_ADVANCE"
                Dim codes = passed.Keys.Where(Function(k) k.StartsWith("KODOP_", StringComparison.OrdinalIgnoreCase)).ToList().Select(Function(k) take(k)).ToList()
                Dim abroad = take("FLAG_BANK")
                For Each s In {"_S", "_PO"}
                    If passed.ContainsKey("KONTR_SROK" & s) Then passed("D_AVANS" & s) = passed("KONTR_SROK" & s) : passed.Remove("KONTR_SROK" & s)
                Next
                rows = ReportRows(name, "OPLATA", passed).Where(Function(r) codes.Contains(Normal(Cell(r, "KODOP"))) AndAlso Not TypeOf Cell(r, "D_AVANS") Is DBNull AndAlso Remainder(r) > 0 AndAlso
                    (abroad Is Nothing OrElse (TdsType.ToText(Cell(r, "KODS_IN_BANK")).Trim() <> "" AndAlso Normal(Cell(r, "KODS_IN_BANK")) <> "643") = (abroad = "2")))
            Case "PS_CHECK_F2_R62_G3_DATE"
                rows = ReportRows(name, "PS", passed).Where(Function(r) IsCredit(KindOf(r)) AndAlso CompareValues(Cell(r, "F2_R62_G3_DATE"), Cell(r, "D_PS")).GetValueOrDefault() > 0)
            Case "SPR_CONFIRM_CHECK_SUMK_2"
                Dim till = take("D_CALC"), state = take("STATE"), pd As Table = Nothing
                If Not tables.TryGetValue("SPR_CONFIRM", pd) Then pd = New Table()
                rows = ReportRows(name, "PS", passed).Where(Function(r) state Is Nothing OrElse (TypeOf Cell(r, "D_CLOSE") Is DBNull) = (state = "1")).Select(
                    Function(r)
                        Dim x As New Dictionary(Of String, Object)(r, StringComparer.OrdinalIgnoreCase)
                        x("SUM_PD") = pd.Rows.Where(Function(p) Normal(Cell(p, "PS_ID")) = Normal(Cell(r, "PS_ID")) AndAlso
                                                        (till Is Nothing OrElse CompareValues(Cell(p, "D_DOC"), TdsType.ToDate(till)).GetValueOrDefault(1) <= 0)).Sum(Function(p) Amount(Cell(p, "SUMK")))
                        x("SUM_PREV") = x("SUM_PD") - Amount(Value(r, "SUMK"))
                        Return x
                    End Function).Where(Function(x) Not TypeOf Value(x, "SUMK") Is DBNull AndAlso x("SUM_PREV") > 0)
            Case "OTCHET_VIOLATIONS"
                Dim recommended = take("PR_USER_ADD"), sent = take("PR_TO_REPORT")
                rows = ReportRows(name, "VIOLATIONS", passed).Where(Function(r) (recommended Is Nothing OrElse (Normal(Cell(r, "PR_USER_ADD")) = "2" OrElse Normal(Cell(r, "PR_USER_ADD")).StartsWith("РЕКОМЕНДОВАНО")) = (recommended = "2")) AndAlso
                                                                  (sent Is Nothing OrElse (TypeOf Value(r, "PR_IN") Is DBNull) = (sent = "2")))
            Case "STAT_OVK"
                Dim first = TdsType.ToDate(passed("D_BEGIN")).Date, last = TdsType.ToDate(passed("D_END")).Date, log As Table = Nothing
                If Not tables.TryGetValue("EVENT_LOG", log) Then log = New Table()
                ' A record's own date (OwnDates): that of its row (found by the ids the journal keeps) in its table.
                Dim dated = Function(e As Dictionary(Of String, Object)) As Object
                                Dim t As Table = Nothing, own As String = Nothing
                                If Normal(passed("BY_DATE_ENTER")) <> "0" Then Return Cell(e, "EVENT_TIME")
                                Dim row = If(tables.TryGetValue(TdsType.ToText(Cell(e, "TABLE_NAME")), t), t.Rows.FirstOrDefault(Function(x) e.Keys.Where(Function(k) k.EndsWith("_ID") AndAlso x.ContainsKey(k)).All(Function(k) Normal(x(k)) = Normal(e(k)))), Nothing)
                                Return If(row Is Nothing OrElse Not OwnDates.TryGetValue(TdsType.ToText(Cell(e, "TABLE_NAME")), own), Nothing, Cell(row, own))
                            End Function
                rows = log.Rows.Where(Function(e) Normal(Cell(e, "EVENT_NAME")) = Normal("Добавление записи") AndAlso (TypeOf Cell(e, "BANK_ID") Is DBNull OrElse Normal(Cell(e, "BANK_ID")) = Normal(passed("BANK_ID"))) AndAlso
                                                  TypeOf dated(e) Is Date AndAlso CDate(dated(e)).Date >= first AndAlso CDate(dated(e)).Date <= last).
                    GroupBy(Function(e) Normal(Cell(e, "UID")) & "|" & Normal(Cell(e, "TABLE_NAME"))).
                    Select(Function(g) New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"UID", Cell(g.First(), "UID")}, {"LOGIN", Cell(g.First(), "LOGIN")},
                        {"UID_NAME", Cell(g.First(), "LOGIN_FULL")}, {"TABLE_NAME", Cell(g.First(), "TABLE_NAME")}, {"KOL", g.Count()}})
            Case Else
                Dim rowsOf = Function(t As String) If(tables.ContainsKey(t), tables(t).Rows, New List(Of Dictionary(Of String, Object)))
                Dim day = Function(v As Object) TdsType.ToDate(v).Date
                Dim marked = If(name = "PS_LIST_SALDO", MarkedClients("PS_SALDO", passed), Nothing)
                Dim contracts = name.StartsWith("DOGOVOR"), debt = name.EndsWith("ZADOL"), calc = If(take("D_CALC"), CObj(Today)), bank = take("BANK_ID"), closed = take("PR_CLOSE")
                Dim changed = take("FLAG_PEREOF"), noUk = take("NO_PS"), since = take("D_CALC_BEG"), till = take("D_CALC_END"), wanted = If(take("SALDO_VALUE"), take("ZADOL_VALUE"))
                Dim ended = Function(x As Dictionary(Of String, Object)) Not TypeOf Value(x, "D_END") Is DBNull AndAlso day(Value(x, "D_END")) < day(calc)
                Dim open = Function(x As Dictionary(Of String, Object)) (TypeOf Cell(x, "D_PS") Is DBNull OrElse day(Cell(x, "D_PS")) <= day(calc)) AndAlso
                               (TypeOf Cell(x, "D_CLOSE") Is DBNull OrElse day(Cell(x, "D_CLOSE")) > day(calc)) AndAlso (name <> "PS_RPT_PS_TO_CLOSE" OrElse ended(x))
                Dim worked = Function(o As Dictionary(Of String, Object))
                                 Dim d = If(TypeOf Cell(o, "D_REFER") Is DBNull, Cell(o, "D_DOC"), Cell(o, "D_REFER"))
                                 Return Not TypeOf d Is DBNull AndAlso (since Is Nothing OrElse day(d) >= day(since)) AndAlso (till Is Nothing OrElse day(d) <= day(till))
                             End Function
                rows = ReportRows(name, If(contracts, "DOGOVOR", "PS"), passed).Where(Function(x) (Not contracts OrElse Normal(Value(x, "PR_LAST")) = "1") AndAlso
                    (bank Is Nothing OrElse TypeOf Cell(x, "BANK_ID") Is DBNull OrElse Normal(Cell(x, "BANK_ID")) = bank) AndAlso (marked Is Nothing OrElse marked.Contains(Normal(Cell(x, "RESIDENT_ID")))) AndAlso
                    ((name.StartsWith("PS_") AndAlso Not debt) OrElse IsCredit(KindOf(x)) = debt) AndAlso ((Not name.EndsWith("_OPEN") AndAlso Not name.EndsWith("_TO_CLOSE")) OrElse open(x)) AndAlso
                    (closed Is Nothing OrElse name <> "PS_LIST_ZADOL" OrElse TypeOf Cell(x, "D_CLOSE") Is DBNull = (closed = "1")) AndAlso
                    (changed Is Nothing OrElse rowsOf("PS_IZMEN_ZADOL").Any(Function(z) Normal(Cell(z, "PS_ID")) = Normal(Cell(x, "PS_ID")))) AndAlso
                    (noUk Is Nothing OrElse Not rowsOf("PS").Any(Function(u) Normal(Cell(u, "DOG_ID")) = Normal(Cell(x, "DOG_ID"))))).Select(
                    Function(x)
                        Dim e As New Dictionary(Of String, Object)(x, StringComparer.OrdinalIgnoreCase)
                        For Each kv In If(Not name.StartsWith("PS_RPT"), Settlement(x, If(contracts, "DOG_ID", "PS_ID"), calc, debt), New Dictionary(Of String, Object) From {
                                {"DAYS_COUNT", If(ended(x), CObj(CInt((day(calc) - day(Value(x, "D_END"))).TotalDays)), DBNull.Value)},
                                {"OPER_COUNT", rowsOf("OPLATA").Concat(rowsOf("SPR_CONFIRM")).Count(Function(o) Normal(Cell(o, "PS_ID")) = Normal(Cell(x, "PS_ID")) AndAlso worked(o))}})
                            e(kv.Key) = kv.Value
                        Next
                        e("NAMER") = Lookup("RESIDENTS", "RESIDENT_ID", Cell(x, "RESIDENT_ID"), "NAMER")
                        Return e
                    End Function).Where(Function(e) (name <> "PS_RPT_PS_WORK" OrElse CInt(e("OPER_COUNT")) > 0) AndAlso
                        (wanted Is Nothing OrElse {"1:0", "2:1", "2:-1", "3:1", "4:-1"}.Contains(wanted & ":" & Math.Sign(CDec(e(If(debt, "SUM_ZADOL", "SUM_SALDO")))))))
        End Select
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        rs.Columns.AddRange(procs(name).Sets(0))
        For Each r In rows
            rs.Rows.Add(rs.Columns.Select(Function(c) Value(r, c)).ToArray())
        Next
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>The settlement sums of a UK (its payments, PD and currency changes by key PS_ID) or of a contract (DOG_ID,
    ''' its UK's included) up to @D_CALC (payments by D_REFER, PD by D_DOC, changes by D_IZM; NULL: all), in the contract's
    ''' currency (SUMK): SUM_OPL_G3 credited (directions 1, 7, 8), SUM_OPL_G4 debited (2, 9, 0); the PD not kept out of the
    ''' saldo (PR_NOT_SALDO) by the sign PRIZ_POST the PD card names: SUM_PD_G5 2 (the non-resident's obligations grow), G6 4
    ''' (the resident's grow), G7 3 (the non-resident's shrink), G8 1 (the resident's shrink); SUM_SALDO = (G3 + G6 + G7) -
    ''' (G4 + G5 + G8), as the saldo's workbook footnotes it. The debt folds the PD in two, G5 the resident's performance
    ''' (1, 2), G6 the non-resident's (3, 4); SUM_R7_3 (_DATE) the initial debt the credit UK card keeps (F2_R62_G2,
    ''' F2_R62_G3_DATE), SUM_IZM_VALK_PLUS/_MINUS the debt accrued in the new currency / written off in the old (FrmZADOLD:
    ''' PS_IZMEN_ZADOL, KOD 00151 / 00152); SUM_ZADOL = initial + the saldo + plus - minus.</summary>
    Private Function Settlement(r As Dictionary(Of String, Object), key As String, calc As Object, debt As Boolean) As Dictionary(Of String, Object)
        Dim kept = Function(t As String, dated As String) RecordsOf(t, dated, key, r, calc)
        Dim sum = Function(rows As List(Of Dictionary(Of String, Object)), column As String, codes As String()) rows.Where(Function(x) codes.Contains(Normal(Cell(x, column)))).Sum(Function(x) Amount(Cell(x, "SUMK")))
        Dim paid = kept("OPLATA", "D_REFER"), pd = kept("SPR_CONFIRM", "D_DOC").Where(Function(x) TypeOf Cell(x, "PR_NOT_SALDO") Is DBNull).ToList(), changed = kept("PS_IZMEN_ZADOL", "D_IZM")
        Dim g3 = sum(paid, "DIRECTION", {"1", "7", "8"}), g4 = sum(paid, "DIRECTION", {"2", "9", "0"}), p = {"1", "2", "3", "4"}.Select(Function(k) sum(pd, "PRIZ_POST", {k})).ToArray()
        Dim s As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"SUM_OPL_G3", g3}, {"SUM_OPL_G4", g4}, {"SUM_SALDO", g3 + p(3) + p(2) - g4 - p(1) - p(0)}}
        If Not debt Then
            s("SUM_PD_G5") = p(1) : s("SUM_PD_G6") = p(3) : s("SUM_PD_G7") = p(2) : s("SUM_PD_G8") = p(0)
            Return s
        End If
        Dim plus = sum(changed, "KOD", {"151"}), minus = sum(changed, "KOD", {"152"})
        s("SUM_PD_G5") = p(0) + p(1) : s("SUM_PD_G6") = p(2) + p(3) : s("SUM_IZM_VALK_PLUS") = plus : s("SUM_IZM_VALK_MINUS") = minus
        s("SUM_R7_3") = Cell(r, "F2_R62_G2") : s("SUM_R7_3_DATE") = Cell(r, "F2_R62_G3_DATE")
        s("SUM_ZADOL") = Amount(Cell(r, "F2_R62_G2")) + g3 + p(3) + p(2) - g4 - p(1) - p(0) + plus - minus
        Return s
    End Function

    ''' <summary>The records of a table (payments, PD, ...) of a UK (key PS_ID) or contract (DOG_ID) dated (column dated) up to calc
    ''' (NULL: all; a record without a date too).</summary>
    Private Function RecordsOf(t As String, dated As String, key As String, r As Dictionary(Of String, Object), calc As Object) As List(Of Dictionary(Of String, Object))
        Return If(tables.ContainsKey(t), tables(t).Rows, New List(Of Dictionary(Of String, Object))).Where(
            Function(x) Normal(Value(x, key)) = Normal(Cell(r, key)) AndAlso (TypeOf calc Is DBNull OrElse TypeOf Cell(x, dated) Is DBNull OrElse TdsType.ToDate(Cell(x, dated)).Date <= TdsType.ToDate(calc).Date)).ToList()
    End Function

    ''' <summary>The records a letter's journal (UVED_*_LOG) names beside the client (RESIDENT_ID), as the windows log them: a
    ''' payment (OPL_ID), a UK (PS_ID), a period of violations (YEAR, MONTH, DECADE).</summary>
    Private Shared ReadOnly NoticeKeys As String() = {"OPL_ID", "PS_ID", "YEAR", "MONTH", "DECADE"}

    ''' <summary>A letter window's list (X_SELECT_UVED_Y, its client's records Y_FOR_RESIDENT and Y_LIST*) and the window's journal
    ''' UVED_Y_LOG: the latest DATE_MAKE the journal keeps of a row (its columns as the function given reads them; NULL: none).
    ''' A journal's row is the list's row's by the client and the records of NoticeKeys that the window's list Y answers or is
    ''' asked of (12.18's month @YEAR, @MONTH); a summary list, answering none, by the client alone.</summary>
    Private Function LastNotice(name As String, passed As Dictionary(Of String, Object)) As Func(Of Func(Of String, Object), Object)
        Dim m = Text.RegularExpressions.Regex.Match(name, "^(.*_SELECT_(UVED_.+?))(_FOR_RESIDENT|_LIST.*)?$")
        Dim list As ProcInfo = Nothing, journal As Table = Nothing
        Dim answered = If(procs.TryGetValue(m.Groups(1).Value, list) AndAlso list.Sets.Count > 0, list.Sets(0), New List(Of String))
        Dim asked = NoticeKeys.Where(Function(c) TdsType.ToText(Cell(passed, c)).Trim() <> "").ToDictionary(Function(c) c, Function(c) passed(c))
        Dim by = {"RESIDENT_ID"}.Concat(NoticeKeys.Where(Function(c) answered.Contains(c) OrElse asked.ContainsKey(c))).ToList()
        Dim latest = If(tables.TryGetValue(m.Groups(2).Value & "_LOG", journal), journal.Rows, New List(Of Dictionary(Of String, Object))).Where(Function(j) TypeOf Cell(j, "DATE_MAKE") Is Date).
            GroupBy(Function(j) String.Join("|", by.Select(Function(c) Normal(Cell(j, c))))).ToDictionary(Function(g) g.Key, Function(g) g.Max(Function(j) CDate(Cell(j, "DATE_MAKE"))))
        Return Function(row)
                   Dim key = String.Join("|", by.Select(Function(c) Normal(If(TypeOf row(c) Is DBNull AndAlso asked.ContainsKey(c), asked(c), row(c)))))
                   Return If(latest.ContainsKey(key), CObj(latest(key)), DBNull.Value)
               End Function
    End Function

    ''' <summary>The letters of UK (PS_SELECT_UVED_*), of the UK @SALDO keeps (Filtered): each UK's Settlement sums as of @D_CALC
    ''' where the list answers them, SALDO (12.14's PS_SELECT_UVED_SALDO_LIST_PS, 12.15's PS_SELECT_UVED_ENDPS, 12.16's
    ''' _ALL_ENDPS_LIST_PS), 12.14's SUM_ZACH the credits (G3), SUM_SPIS the debits (G4), SPR_CONFIRM_PLUS the PD that raise the
    ''' saldo (G6 + G7), _MINUS those that lower it (G5 + G8); on its client's row (OnePer) COUNT_PS_EQ_NULL / _GT_NULL / _LT_NULL
    ''' the client's UK of a zero, positive, negative saldo.</summary>
    Private Sub UkSaldoLetters(rs As ResultSet, selected As List(Of Dictionary(Of String, Object)), passed As Dictionary(Of String, Object))
        Dim calc = If(passed.ContainsKey("D_CALC"), passed("D_CALC"), DBNull.Value)
        Dim sums = selected.Select(Function(r) Settlement(r, "PS_ID", calc, False)).ToList()
        Dim client = Function(i As Integer) Normal(Cell(selected(i), "RESIDENT_ID"))
        For i = 0 To rs.Rows.Count - 1
            Dim s = sums(i), row = rs.Rows(i), at = i
            Dim put = Sub(c As String, v As Object)
                          If rs.Columns.Contains(c) Then row(rs.Columns.IndexOf(c)) = v
                      End Sub
            put("SUM_ZACH", s("SUM_OPL_G3")) : put("SUM_SPIS", s("SUM_OPL_G4")) : put("SALDO", s("SUM_SALDO"))
            put("SPR_CONFIRM_PLUS", CDec(s("SUM_PD_G6")) + CDec(s("SUM_PD_G7"))) : put("SPR_CONFIRM_MINUS", CDec(s("SUM_PD_G5")) + CDec(s("SUM_PD_G8")))
            Dim signs = Enumerable.Range(0, sums.Count).Where(Function(j) client(j) = client(at)).Select(Function(j) Math.Sign(CDec(sums(j)("SUM_SALDO"))))
            put("COUNT_PS_EQ_NULL", signs.Count(Function(x) x = 0)) : put("COUNT_PS_GT_NULL", signs.Count(Function(x) x > 0)) : put("COUNT_PS_LT_NULL", signs.Count(Function(x) x < 0))
        Next
    End Sub

    ''' <summary>The graphs of a 173-FZ warning's «Подробности» (PRINT_WARN_PS_&lt;norm&gt;_G_&lt;graph&gt;_DETAILS) that list a UK's
    ''' payments (by DIRECTION) or PD (by PRIZ_POST), by their titles: the expected receipts (IV_I 4) the PD of the resident's
    ''' performance (1, 2); the expected repayment of an advance or a loan (IV_II 4, V_I 4) the debits (2, 9, 0); the sums credited
    ''' (IV_I 5, V_I 5, V_II 5) and returned (IV_II 6) the credits (1, 7, 8); the goods received (IV_II 5) the PD of the
    ''' non-resident's performance (3, 4).</summary>
    Private Shared ReadOnly WarningGraphs As New Dictionary(Of String, String()) From {
        {"IV_I_G_234", {"1", "2"}}, {"IV_II_G_234", {"2", "9", "0"}}, {"V_I_G_234", {"2", "9", "0"}}, {"IV_II_G_5", {"3", "4"}},
        {"IV_I_G_5", {"1", "7", "8"}}, {"V_I_G_5", {"1", "7", "8"}}, {"V_II_G_5", {"1", "7", "8"}}, {"IV_II_G_6", {"1", "7", "8"}}}

    ''' <summary>PRINT_WARN_PS_*_DETAILS (FrmWARN_173_19_1's «Подробности»): the payments (OPLATA) or PD (SPR_CONFIRM), as its
    ''' procedures.tsv line names, of the UK @PS_ID up to @D_OZHID (RecordsOf: payments by D_REFER, PD by D_DOC) its graph
    ''' takes (WarningGraphs); a graph the stand-in keeps nothing for (the interest expected, the obligations fulfilled
    ''' otherwise) lists none.</summary>
    Private Function WarningDetails(name As String, args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#") AndAlso Not a.IsOutput).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim graph = name.Substring("PRINT_WARN_PS_".Length, name.Length - "PRINT_WARN_PS_".Length - "_DETAILS".Length), table = procs(name).Table
        Dim uk As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"PS_ID", passed("PS_ID")}}
        Dim rows = If(WarningGraphs.ContainsKey(graph), RecordsOf(table, If(table = "OPLATA", "D_REFER", "D_DOC"), "PS_ID", uk, passed("D_OZHID")).Where(
            Function(x) WarningGraphs(graph).Contains(Normal(Cell(x, If(table = "OPLATA", "DIRECTION", "PRIZ_POST"))))), Enumerable.Empty(Of Dictionary(Of String, Object))())
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        rs.Columns.AddRange(procs(name).Sets(0))
        For Each r In rows
            rs.Rows.Add(rs.Columns.Select(Function(c) Value(r, c)).ToArray())
        Next
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>UK_U4512_SELECT (the UK card's «Ежедневная передача (4512-У)»): the UK's (@PS_ID) messages (set 1: the details
    ''' of the ЭСВТ and ЭСКР archives, U4512_ESVT_DETAILS, U4512_ESKR_DETAILS) and e-copies (set 2: U4512_ECVT_DETAILS,
    ''' U4512_ECKR_DETAILS), each with its archive's (by FILE_ID) DATE_F, ARJFILENAME and receipt PR_KVITOK_NAME as the journals
    ''' name it (StatusNames), its own columns (its STATUS_CHECK_DESCR named) as the details journals show them; a detail whose archive is gone lists none.</summary>
    Private Function UkExchange(name As String, args As List(Of SqlArg)) As CallResult
        Dim ps = args.First(Function(a) a.Name.Equals("PS_ID", StringComparison.OrdinalIgnoreCase)).Value
        Dim kvitok = StatusNames("PR_KVITOK_NAME").Split("|"c), check = StatusNames("_DETAILS_SELECT_BY_FILE_ID STATUS_CHECK_DESCR").Split("|"c)
        Dim res As New CallResult()
        For Each sent In {"ES", "EC"}
            Dim rs As New ResultSet()
            rs.Columns.AddRange(procs(name).Sets(res.Sets.Count))
            For Each kind In {"VT", "KR"}
                Dim archives As Table = Nothing, details As Table = Nothing
                If Not tables.TryGetValue("U4512_" & sent & kind, archives) OrElse Not tables.TryGetValue("U4512_" & sent & kind & "_DETAILS", details) Then Continue For
                For Each d In details.Rows.Where(Function(x) Normal(Cell(x, "PS_ID")) = Normal(ps))
                    Dim archive = archives.Rows.FirstOrDefault(Function(x) Normal(Cell(x, "FILE_ID")) = Normal(Cell(d, "FILE_ID")))
                    If archive Is Nothing Then Continue For
                    rs.Rows.Add(rs.Columns.Select(Function(c) If(c = "PR_KVITOK_NAME", If(StatusName(kvitok, Cell(archive, "PR_KVITOK")), CObj(DBNull.Value)),
                                                              If(c = "STATUS_CHECK_DESCR", If(StatusName(check, Cell(d, "STATUS_CHECK")), CObj(DBNull.Value)),
                                                              If(c = "DATE_F" OrElse c = "ARJFILENAME", Cell(archive, c), Value(d, c))))).ToArray())
                Next
            Next
            res.Sets.Add(rs)
        Next
        Return res
    End Function

    ''' <summary>The rows of a table a report's filters ask for: those Filtered takes (the clients of the group @GROUP_ID, a pair
    ''' @X_S/@X_PO or @X_BEG/@X_END the range of the row's X, the kind @VID_KONTR), an id that is no column of the rows (a violation's
    ''' @DOG_ID) or a contract's column (a UK's @KVALK) the row's joined one (its UK's, its contract's), every other passed value as
    ''' Matches takes it.</summary>
    Private Function ReportRows(name As String, tableName As String, passed As Dictionary(Of String, Object)) As IEnumerable(Of Dictionary(Of String, Object))
        Dim t As Table = Nothing
        If Not tables.TryGetValue(tableName, t) Then t = New Table()
        Dim narrow = Filtered(name, Function(r) True, passed)
        Dim joined = passed.Where(Function(kv) (ContractColumns.Contains(kv.Key.ToUpperInvariant()) OrElse kv.Key.EndsWith("_ID") AndAlso Not t.Columns.Contains(kv.Key, StringComparer.OrdinalIgnoreCase)) AndAlso
                                      Normal(kv.Value) <> ChrW(0) AndAlso Normal(kv.Value) <> "0").ToList()
        joined.ForEach(Sub(kv) passed.Remove(kv.Key))
        Return t.Rows.Where(Function(r) Matches(r, passed, t) AndAlso narrow(r) AndAlso joined.All(Function(kv) Normal(Value(r, kv.Key)) = Normal(kv.Value))).ToList()
    End Function

    ''' <summary>The clients (RESIDENT_ID) the user (@UID, none: any) marked in TUNER_REPORTS for the bank's report, as its
    ''' form saves them (PS_SALDO; RESIDENTS_SELECT_OTCHET's @REPORT_NAME).</summary>
    Private Function MarkedClients(report As String, passed As Dictionary(Of String, Object)) As List(Of String)
        Dim marks As Table = Nothing
        If Not tables.TryGetValue("TUNER_REPORTS", marks) Then Return New List(Of String)
        Return marks.Rows.Where(Function(m) Normal(Cell(m, "REPORT_NAME")) = Normal(report) AndAlso Normal(Cell(m, "BANK_ID")) = Normal(passed("BANK_ID")) AndAlso
                                    (Not passed.ContainsKey("UID") OrElse Normal(Cell(m, "UID")) = Normal(passed("UID")))).Select(Function(m) Normal(Cell(m, "RESIDENT_ID"))).ToList()
    End Function

    ''' <summary>The registers whose «Журнал событий» (FrmLOG) reads LOG_<name>_SELECT, by that name: their tables.</summary>
    Private Shared ReadOnly Journaled As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
        {"UPOLNOMB", "UPOLNOMB"}, {"RESIDENTS", "RESIDENTS"}, {"UPOLNOMR", "UPOLNOMR"}, {"SCHET", "SCHET"}, {"IN_PART", "IN_PART"},
        {"IN_PART_BANKS", "IN_PART_BANKS"}, {"THIRD_PARTY", "THIRD_PARTY"}, {"DOGOVOR", "DOGOVOR"}, {"PS", "PS"}, {"OPLATA", "OPLATA"},
        {"SPR_VAL_OPR", "SPR_VAL_OPR"}, {"PD", "SPR_CONFIRM"}, {"GRAFIC_FILE", "GRAFIC_FILES"}}

    ''' <summary>The audit row the database writes on each change of a journaled register (table EVENT_LOG): who (@UID
    ''' and that user's login and name), when, what, and the record's ids.</summary>
    Private Sub Audit(tableName As String, verb As String, row As Dictionary(Of String, Object), passed As Dictionary(Of String, Object))
        If Not Journaled.ContainsValue(tableName.ToUpperInvariant()) Then Return
        Dim log As Table = Nothing, users As Table = Nothing
        If Not tables.TryGetValue("EVENT_LOG", log) Then log = New Table()
        tables.TryGetValue("USERS", users)
        Dim uid = If(passed.ContainsKey("UID"), passed("UID"), DBNull.Value)
        Dim user = If(users Is Nothing, Nothing, users.Rows.FirstOrDefault(Function(u) Normal(Cell(u, "UID")) = Normal(uid)))
        Dim what = If(verb = "INSERT", "Добавление записи", If(verb = "DELETE", "Удаление записи", If(verb = "CLOSE", "Закрытие/открытие для редактирования", If(verb = "AUTHORISE", "Авторизация", "Изменение записи"))))
        Dim entry As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
            {"ID", log.Rows.Count + 1}, {"TABLE_NAME", tableName.ToUpperInvariant()}, {"EVENT_TIME", Now}, {"EVENT_NAME", what}, {"UID", uid},
            {"LOGIN", If(user Is Nothing, DBNull.Value, Cell(user, "LOGIN"))}, {"LOGIN_FULL", If(user Is Nothing, DBNull.Value, Cell(user, "NAME"))}}
        For Each kv In row.Where(Function(x) x.Key.EndsWith("_ID", StringComparison.OrdinalIgnoreCase) OrElse x.Key.EndsWith("_NPP", StringComparison.OrdinalIgnoreCase))
            entry(kv.Key) = kv.Value
        Next
        AddRow("EVENT_LOG", log, entry)
    End Sub

    ''' <summary>LOG_<register>_SELECT: the audit rows of that register's record named by the passed ids, oldest first.</summary>
    Private Function EventLog(name As String, args As List(Of SqlArg)) As CallResult
        If Not name.StartsWith("LOG_") OrElse Not name.EndsWith("_SELECT") Then Return Nothing
        Dim table As String = Nothing
        If Not Journaled.TryGetValue(name.Substring(4, name.Length - 4 - "_SELECT".Length), table) Then Return Nothing
        Dim log As Table = Nothing
        If Not tables.TryGetValue("EVENT_LOG", log) Then log = New Table()
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        rs.Columns.AddRange(procs(name).Sets(0))
        For Each r In log.Rows.Where(Function(x) Normal(Cell(x, "TABLE_NAME")) = Normal(table) AndAlso
                                         args.All(Function(a) a.Name.StartsWith("#") OrElse TypeOf Cell(x, a.Name) Is DBNull OrElse Normal(Cell(x, a.Name)) = Normal(a.Value)))
            rs.Rows.Add(rs.Columns.Select(Function(c) Cell(r, c)).ToArray())
        Next
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>*_LOG_USERS_SELECT (the journals of letters and notices made): the users who made the bank's records of the
    ''' journal (its table *_LOG, by UID), each once, by name (UID_NAME from USERS).</summary>
    Private Function LogUsers(logTable As String, args As List(Of SqlArg)) As CallResult
        Dim bank = Normal(args.First(Function(a) a.Name.Equals("BANK_ID", StringComparison.OrdinalIgnoreCase)).Value)
        Dim log As Table = Nothing, users As Table = Nothing
        If Not tables.TryGetValue(logTable, log) Then log = New Table()
        tables.TryGetValue("USERS", users)
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        rs.Columns.AddRange({"UID", "UID_NAME"})
        For Each uid In log.Rows.Where(Function(r) TypeOf Cell(r, "BANK_ID") Is DBNull OrElse Normal(Cell(r, "BANK_ID")) = bank).Select(Function(r) Cell(r, "UID")).
                Where(Function(v) Not TypeOf v Is DBNull).GroupBy(Function(v) Normal(v)).Select(Function(g) g.First())
            Dim user = If(users Is Nothing, Nothing, users.Rows.FirstOrDefault(Function(u) Normal(Cell(u, "UID")) = Normal(uid)))
            rs.Rows.Add(New Object() {uid, If(user Is Nothing, DBNull.Value, Cell(user, "NAME"))})
        Next
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>U172_INFO_CHECK_COMPLIANCE: the check of a UK's payments for gas (172-У): @INFO_RESULT 1 when the UK @PS_ID
    ''' has payments credited to the client (DIRECTION 1) from @D_BEG on (all, when not given), else 0; @INFO_RESULT_DETAILS
    ''' names the payments counted.</summary>
    Private Function GasPaymentCheck(args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim payments As Table = Nothing
        If Not tables.TryGetValue("OPLATA", payments) Then payments = New Table()
        Dim since = If(passed.ContainsKey("D_BEG") AndAlso Not IsDBNull(passed("D_BEG")), CObj(TdsType.ToDate(passed("D_BEG")).Date), Nothing)
        Dim counted = payments.Rows.Where(Function(r) Normal(Cell(r, "PS_ID")) = Normal(passed("PS_ID")) AndAlso Normal(Cell(r, "DIRECTION")) = "1" AndAlso
                                              (since Is Nothing OrElse (TypeOf Cell(r, "D_REFER") Is Date AndAlso CDate(Cell(r, "D_REFER")).Date >= CDate(since)))).ToList()
        Dim res = StatusAnswer(0)
        res.Outputs("INFO_RESULT") = If(counted.Count > 0, 1, 0)
        res.Outputs("INFO_RESULT_DETAILS") = "Зачислено платежей по УК: " & counted.Count &
            String.Concat(counted.Select(Function(r) vbCrLf & TdsType.ToText(Cell(r, "N_REFER")).Trim() & " " & Amount(Cell(r, "SUMK")).ToString("0.00", CultureInfo.InvariantCulture) & " " & TdsType.ToText(Cell(r, "VALK")).Trim()))
        Return res
    End Function

    ''' <summary>A *_CLEAR procedure (RESIDENTS_GROUPS_CLEAR: a group's members before those chosen are written again;
    ''' VK_INF_TUNER_CLEAR: the user's informer filter before it is saved again) removes the rows of its table that hold
    ''' every passed value that is one of its columns (@UID where the rows keep whose they are); RESIDENTS_GROUP_DELETE so
    ''' removes the deleted group's members, *_DECADE_DELETE («Очистка журнала» of 4498-У) the archives of the period
    ''' (@BANK_ID, @YEAR, @MONTH, @DECADE) with their lines (*_DETAILS of their key). (No notice is kept on the VBK and SPD
    ''' archives, so none is refused: 10.)</summary>
    Private Function Cleared(tableName As String, args As List(Of SqlArg)) As CallResult
        Dim t As Table = Nothing, details As Table = Nothing
        If tables.TryGetValue(tableName, t) Then
            Dim given = args.Where(Function(a) Not a.Name.StartsWith("#") AndAlso Not IsStatus(a.Name) AndAlso t.Columns.Contains(a.Name, StringComparer.OrdinalIgnoreCase)).ToList()
            Dim gone = t.Rows.Where(Function(r) given.Count > 0 AndAlso given.All(Function(a) Normal(Cell(r, a.Name)) = Normal(a.Value))).ToList()
            If gone.Count > 0 AndAlso tables.TryGetValue(tableName & "_DETAILS", details) Then details.Rows.RemoveAll(Function(d) gone.Any(Function(r) Normal(Cell(r, keys(tableName))) = Normal(Cell(d, keys(tableName)))))
            If t.Rows.RemoveAll(Function(r) gone.Contains(r)) > 0 Then Save()
        End If
        Return StatusAnswer(0)
    End Function

    ''' <summary>The table a procedure works on: its line's, else the name before the verb; registered contracts (UK_*) are
    ''' the rows of the deal passports' table PS under the forms of 181-И.</summary>
    Private Shared Function TableOf(name As String, info As ProcInfo) As String
        Dim tableName = If(info.Table <> "", info.Table, Split(name).Item1)
        Return If(tableName.Equals("UK", StringComparison.OrdinalIgnoreCase), "PS", tableName)
    End Function

    ''' <summary>A delete its register refuses (procedures.tsv's fifth column, the first found), the rows left as they are: a row to
    ''' delete closed for editing (PR_CLOSE=code: a payment 20, a client 2, ...), or held by a row of the same bank in another table
    ''' (TABLE=code: with the row's key; TABLE/COLUMN=code: with it in COLUMN): a client's own records (RESIDENTS_DELETE: UK (PS)
    ''' 400, PD 410, ...), a payment's or PD's distribution links (RASPRED 300; a refund's, RASPRED_VOZV, 310). Nothing when
    ''' none refuses (the delete goes on).</summary>
    Private Function Refused(name As String, args As List(Of SqlArg)) As CallResult
        Dim info As ProcInfo = Nothing
        If Not procs.TryGetValue(name, info) OrElse info.Refusals.Count = 0 Then Return Nothing
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#") AndAlso Not IsStatus(a.Name)).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim tableName = TableOf(name, info)
        Dim key As String = info.Key, t As Table = Nothing
        If key = "" Then keys.TryGetValue(tableName, key)
        If Not tables.TryGetValue(tableName, t) Then Return Nothing
        Dim rows = t.Rows.Where(Function(r) IsKeyRow(r, passed, key)).ToList()
        Dim sameBank = Function(h As Dictionary(Of String, Object)) Not passed.ContainsKey("BANK_ID") OrElse TypeOf Cell(h, "BANK_ID") Is DBNull OrElse Normal(Cell(h, "BANK_ID")) = Normal(passed("BANK_ID"))
        For Each refusal In info.Refusals
            Dim what = refusal.Split("="c)(0).Split("/"c), code = CInt(refusal.Split("="c)(1)), holders As Table = Nothing
            Dim column = If(what.Length > 1, what(1), key)
            If If(what(0) = "PR_CLOSE", rows.Any(Function(r) Not TypeOf Cell(r, "PR_CLOSE") Is DBNull),
                  tables.TryGetValue(what(0), holders) AndAlso rows.Any(Function(r) holders.Rows.Any(Function(h) Normal(Cell(h, column)) = Normal(Cell(r, key)) AndAlso sameBank(h)))) Then
                Dim res = StatusAnswer(code)
                res.Status = code
                res.Outputs("RC") = code
                Return res
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>RESIDENTS_DELETE (not refused) and RESIDENTS_DELETE_ALL (the dossier) take the client's own rows with it: those
    ''' of its @BANK_ID + @RESIDENT_ID in every table but RESIDENTS (its row goes by key) and EVENT_LOG (the history).</summary>
    Private Sub ClientRowsDeleted(args As List(Of SqlArg))
        Dim client = args.FirstOrDefault(Function(a) a.Name.Equals("RESIDENT_ID", StringComparison.OrdinalIgnoreCase))
        Dim bank = args.FirstOrDefault(Function(a) a.Name.Equals("BANK_ID", StringComparison.OrdinalIgnoreCase))
        If client Is Nothing OrElse TypeOf client.Value Is DBNull Then Return
        For Each kv In tables.Where(Function(x) Not {"RESIDENTS", "EVENT_LOG"}.Contains(x.Key.ToUpperInvariant()))
            kv.Value.Rows.RemoveAll(Function(r) Normal(Cell(r, "RESIDENT_ID")) = Normal(client.Value) AndAlso
                                        (bank Is Nothing OrElse TypeOf Cell(r, "BANK_ID") Is DBNull OrElse Normal(Cell(r, "BANK_ID")) = Normal(bank.Value)))
        Next
        Save()
    End Sub

    ''' <summary>The next key (*_ID) of a table, as an identity column gives it: one more than the highest of its rows and of
    ''' the keys it gave before (kept in table IDENT_CURRENT, so in the data file), so a deleted row's key is not given again.</summary>
    Private Function NextKey(tableName As String, max As Long) As Integer
        Dim given As Table = Nothing
        If Not tables.TryGetValue("IDENT_CURRENT", given) Then given = New Table() : tables("IDENT_CURRENT") = given
        Dim last = given.Rows.FirstOrDefault(Function(r) Normal(Cell(r, "TABLE_NAME")) = Normal(tableName))
        If last Is Nothing Then last = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"TABLE_NAME", tableName.ToUpperInvariant()}} : given.Rows.Add(last)
        last("IDENT") = CInt(Math.Max(max, Amount(Cell(last, "IDENT"))) + 1)
        AddColumn(given, "TABLE_NAME") : AddColumn(given, "IDENT")
        Return CInt(last("IDENT"))
    End Function

    ''' <summary>SPR_CONFIRM_DELETE: the PD of the certificate (the rows of every passed *_ID: @SPR_ID of the client's @PS_ID)
    ''' are deleted, but a PD that came from a DT received from the FTS (its GTD_ID, as SPR_CONFIRM_INSERT_FROM_GTD keeps it)
    ''' only leaves the certificate (SPR_ID and NPP cleared); those are counted in @EXCLUDE_DT_COUNT.</summary>
    Private Function DeleteCertificate(args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#") AndAlso Not IsStatus(a.Name)).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim t As Table = Nothing
        Dim kept = 0
        If tables.TryGetValue("SPR_CONFIRM", t) Then
            Dim own = t.Rows.Where(Function(r) IsKeyRow(r, passed, Nothing)).ToList()
            For Each r In own
                Dim fromDt = Cell(r, "GTD_ID")
                If TypeOf fromDt Is DBNull OrElse TdsType.ToText(fromDt).Trim() = "" OrElse Normal(fromDt) = "0" Then
                    t.Rows.Remove(r)
                Else
                    r("SPR_ID") = DBNull.Value
                    r("NPP") = DBNull.Value
                    kept += 1
                End If
            Next
            If own.Count > 0 Then Save() : Audit("SPR_CONFIRM", "DELETE", own(0), passed)
        End If
        Dim res = StatusAnswer(0)
        For Each a In args.Where(Function(x) x.IsOutput)
            res.Outputs(a.Name) = If(a.Name.Equals("EXCLUDE_DT_COUNT", StringComparison.OrdinalIgnoreCase), kept, 0)
        Next
        Return res
    End Function

    ''' <summary>The finish of the bank's last informer analysis (VK_INFORMER_RUNS), NULL before the first.</summary>
    Private Function LastAnalysis(args As List(Of SqlArg)) As Object
        Dim bank = args.FirstOrDefault(Function(a) a.Name.Equals("BANK_ID", StringComparison.OrdinalIgnoreCase))
        Dim runs As Table = Nothing
        If bank Is Nothing OrElse Not tables.TryGetValue("VK_INFORMER_RUNS", runs) Then Return DBNull.Value
        Dim last = runs.Rows.LastOrDefault(Function(r) Normal(Cell(r, "BANK_ID")) = Normal(bank.Value))
        Return If(last Is Nothing, DBNull.Value, Cell(last, "D_FINISH"))
    End Function

    ''' <summary>The currency-control informer's analysis: VK_INFORMER_UPDATE keeps a record of the run for @BANK_ID (table
    ''' VK_INFORMER_RUNS: its start and finish; the messages it finds are the database's own); VK_INFORMER_GET_UPDATE_RESULTS
    ''' returns the last run's length in seconds with its finish in @D_FINISH, -1 while the bank has none.</summary>
    Private Function InformerAnalysis(name As String, args As List(Of SqlArg)) As CallResult
        Dim bank = Normal(args.First(Function(a) a.Name.Equals("BANK_ID", StringComparison.OrdinalIgnoreCase)).Value)
        Dim runs As Table = Nothing
        If Not tables.TryGetValue("VK_INFORMER_RUNS", runs) Then runs = New Table()
        If name = "VK_INFORMER_UPDATE" Then
            Dim started = Now
            AddRow("VK_INFORMER_RUNS", runs, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"BANK_ID", CInt(bank)}, {"D_START", started}, {"D_FINISH", Now}})
            Return StatusAnswer(0)
        End If
        Dim last = runs.Rows.LastOrDefault(Function(r) Normal(Cell(r, "BANK_ID")) = bank)
        Dim res = StatusAnswer(0)
        res.Status = If(last Is Nothing, -1, CInt((CDate(last("D_FINISH")) - CDate(last("D_START"))).TotalSeconds))
        res.Outputs("D_FINISH") = If(last Is Nothing, DBNull.Value, last("D_FINISH"))
        Return res
    End Function

    ''' <summary>GTD_INSERT: a DT received from the FTS, kept under its own @GTD_ID (a DT received again replaces it), with
    ''' the client and UK of the bank whose UK number is @N_PC (0 and 0 when there is none), which it answers.</summary>
    Private Function GtdInsert(args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#") AndAlso Not IsStatus(a.Name)).ToDictionary(Function(a) a.Name, Function(a) Typed(a.Name, a.Value), StringComparer.OrdinalIgnoreCase)
        Dim t As Table = Nothing
        If Not tables.TryGetValue("GTD", t) Then t = New Table()
        UkOfNumber(passed)
        If passed.ContainsKey("GTD_ID") Then t.Rows.RemoveAll(Function(r) Normal(Cell(r, "BANK_ID")) = Normal(passed("BANK_ID")) AndAlso Normal(Cell(r, "GTD_ID")) = Normal(passed("GTD_ID")))
        AddRow("GTD", t, New Dictionary(Of String, Object)(passed, StringComparer.OrdinalIgnoreCase))
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        rs.Columns.AddRange({"RC", "RESIDENT_ID", "PS_ID"})
        rs.Rows.Add(New Object() {0, passed("RESIDENT_ID"), passed("PS_ID")})
        res.Sets.Add(rs)
        For Each a In args.Where(Function(x) x.IsOutput)
            res.Outputs(a.Name) = If(passed.ContainsKey(a.Name), passed(a.Name), CObj(0))
        Next
        Return res
    End Function

    ''' <summary>The client and UK (RESIDENT_ID, PS_ID) of the bank's UK whose number is the passed @N_PC, put among the
    ''' passed values (0 and 0 when there is none): a DT or statistical form received from the FTS names its UK so.</summary>
    Private Sub UkOfNumber(passed As Dictionary(Of String, Object))
        Dim ps As Table = Nothing
        Dim uk = If(tables.TryGetValue("PS", ps), ps.Rows.FirstOrDefault(Function(r) (TypeOf Cell(r, "BANK_ID") Is DBNull OrElse Normal(Cell(r, "BANK_ID")) = Normal(passed("BANK_ID"))) AndAlso
                                                                   passed.ContainsKey("N_PC") AndAlso Normal(Cell(r, "N_PS")) = Normal(passed("N_PC"))), Nothing)
        passed("RESIDENT_ID") = If(uk Is Nothing, CObj(0), Cell(uk, "RESIDENT_ID"))
        passed("PS_ID") = If(uk Is Nothing, CObj(0), Cell(uk, "PS_ID"))
    End Sub

    ''' <summary>The working folders (table TUNER_PATH: BANK_ID, NAME, PATH). TUNER_PATH_SAVE keeps @PATH under @BANK_ID
    ''' and @NAME (BANK_ID 0: for every bank), TUNER_PATH_SAVE_ALL_BANKS under each bank; TUNER_PATH_SELECT_BY_NAME
    ''' answers the bank's own row of the name, else the one kept for every bank.</summary>
    Private Function TunerPath(name As String, args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim t As Table = Nothing, banks As Table = Nothing
        If Not tables.TryGetValue("TUNER_PATH", t) Then t = New Table()
        Dim rowOf = Function(bank As String) t.Rows.FirstOrDefault(Function(r) Normal(Cell(r, "BANK_ID")) = bank AndAlso Normal(Cell(r, "NAME")) = Normal(passed("NAME")))
        If name = "TUNER_PATH_SELECT_BY_NAME" Then
            Dim res As New CallResult()
            Dim rs As New ResultSet()
            rs.Columns.Add("PATH")
            Dim found = If(rowOf(Normal(passed("BANK_ID"))), rowOf("0"))
            If found IsNot Nothing Then rs.Rows.Add(New Object() {Cell(found, "PATH")})
            res.Sets.Add(rs)
            Return res
        End If
        Dim forBanks = If(name = "TUNER_PATH_SAVE", {Normal(passed("BANK_ID"))},
                          If(tables.TryGetValue("BANKS", banks), banks.Rows.Select(Function(b) Normal(Cell(b, "BANK_ID"))).Distinct().ToArray(), {}))
        For Each bank In forBanks
            Dim row = rowOf(bank)
            If row Is Nothing Then
                AddRow("TUNER_PATH", t, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {{"BANK_ID", CInt(bank)}, {"NAME", passed("NAME")}, {"PATH", passed("PATH")}})
            Else
                row("PATH") = passed("PATH") : Save()
            End If
        Next
        Return StatusAnswer(0)
    End Function

    ''' <summary>VIDOP_UPDATE_PR: the code @KOD of the operation codes gets @PR in its flag column named by @PR_NAME
    ''' (the list of codes a form offers, FrmTunerVIDOP).</summary>
    Private Function SetOperationCodeFlag(args As List(Of SqlArg)) As CallResult
        Dim passed = args.ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim t As Table = Nothing
        If tables.TryGetValue("VIDOP", t) Then
            Dim column = TdsType.ToText(passed("PR_NAME")).Trim()
            For Each r In t.Rows.Where(Function(x) Normal(Cell(x, "KOD")) = Normal(passed("KOD")))
                r(column) = passed("PR")
            Next
            AddColumn(t, column)
            Save()
        End If
        Return StatusAnswer(0)
    End Function

    ''' <summary>SPR_CONFIRM_EXCLUDE_PD_FROM_SPR: the document @PD_ID leaves its certificate (SPR_ID and NPP cleared);
    ''' returns 15 when there is no such document, 20 when it is in no certificate.</summary>
    Private Function ExcludeFromCertificate(args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim t As Table = Nothing
        Dim rc = 15
        If tables.TryGetValue("SPR_CONFIRM", t) Then
            For Each r In t.Rows.Where(Function(x) Normal(Cell(x, "PD_ID")) = Normal(passed("PD_ID")))
                rc = If(TypeOf Cell(r, "SPR_ID") Is DBNull, 20, 0)
                r("SPR_ID") = DBNull.Value
                r("NPP") = DBNull.Value
            Next
            Save()
        End If
        Dim res = StatusAnswer(rc)
        res.Status = rc
        Return res
    End Function

    ''' <summary>A *_DEF_* or *_SELECT_NEXT_* procedure of one answer column (SPR_VAL_OPR_DEF_SPR_ID, OPLATA_DEF_NPP,
    ''' SPR_CONFIRM_SELECT_NEXT_SPR_ID, ...): the next free number of that column among the rows of its table that match
    ''' the passed parameters, as its answer, its OUTPUT parameter and its return value (the 4498-У archive forms read
    ''' it there).</summary>
    Private Function NextNumber(tableName As String, column As String, args As List(Of SqlArg)) As CallResult
        Dim passed As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each a In args
            If Not a.Name.StartsWith("#") Then passed(a.Name) = a.Value
        Next
        passed.Remove(column)
        Dim max = 0L
        Dim t As Table = Nothing
        If tables.TryGetValue(tableName, t) Then
            For Each r In t.Rows.Where(Function(x) Matches(x, passed, t))
                Dim v = Cell(r, column)
                Dim n As Long
                If Not TypeOf v Is DBNull AndAlso Long.TryParse(TdsType.ToText(v), n) Then max = Math.Max(max, n)
            Next
        End If
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        rs.Columns.Add(column)
        rs.Rows.Add(New Object() {CInt(max + 1)})
        res.Sets.Add(rs)
        For Each a In args.Where(Function(x) x.IsOutput)
            res.Outputs(a.Name) = CInt(max + 1)
        Next
        res.Status = CInt(max + 1)
        Return res
    End Function

    ' ---------------------------------------------------------------- contracts, their kinds and the names joined to a row

    ''' <summary>What a selecting procedure narrows beyond the passed columns (the parameters it reads otherwise are taken
    ''' out of passed): a line naming a key reads that key's row only (an id of 0, a code '' none: a new UK card, a
    ''' counterparty without a country); VID_KONTR_SELECT @TYPE 3 and 4 (the contract cards' lists) the kinds that are not
    ''' credit agreements (TYPE 2); DOGOVOR_SELECT_BY_ID's and DOGOVOR_SELECT's @VID_KONTR a class (1 contracts, 5 credit agreements; DOGOVOR_SELECT's '' all); the
    ''' *_LAST_NPP procedures each contract's last version; IN_PART_SELECT_BY_PS, for a UK on a contract, the counterparties of the UK and of its contract;
    ''' ZAPROS_KFM_ALL_SEND_SELECT the 321-П operations written into a DBF file (ZAPROS_KFM_ID, kept by ZAPROS_KFM_ALL_SAVE_DATE_P),
    ''' ZAPROS_KFM_ALL_SELECT and its export the others.</summary>
    Private Function NarrowedBy(name As String, info As ProcInfo, passed As Dictionary(Of String, Object)) As Func(Of Dictionary(Of String, Object), Boolean)
        Dim keyValue = If(info.Key <> "" AndAlso Not info.Key.Contains("+") AndAlso passed.ContainsKey(info.Key), passed(info.Key), Nothing)
        Dim notCredit = name = "VID_KONTR_SELECT" AndAlso passed.ContainsKey("TYPE") AndAlso (Normal(passed("TYPE")) = "3" OrElse Normal(passed("TYPE")) = "4")
        If notCredit Then passed.Remove("TYPE")
        Dim credit As Boolean? = Nothing
        If (name = "DOGOVOR_SELECT_BY_ID" OrElse name = "DOGOVOR_SELECT" AndAlso Normal(Cell(passed, "VID_KONTR")) <> "") AndAlso passed.ContainsKey("VID_KONTR") AndAlso Not TypeOf passed("VID_KONTR") Is DBNull Then
            credit = IsCredit(passed("VID_KONTR"))
            passed.Remove("VID_KONTR")
        End If
        ' The 4512-У forming lists are each of one kind of UK, as their windows' titles say: ЭСВТ's and ЭКВТ's contracts' (IS_CONTRACT
        ' 1), ЭСКР's and ЭККР's credit agreements' (0); their UK boxes' PS_SELECT @TYPE 1 and 2 so (Filtered, as UK_SELECT_181).
        Dim kind = If(name.StartsWith("U4512_LIST_"), If(name.EndsWith("KR"), "0", "1"), Nothing)
        Dim last = name.EndsWith("_LAST_NPP")
        Dim sent As Boolean? = If(name = "ZAPROS_KFM_ALL_SEND_SELECT", True, If(name = "ZAPROS_KFM_ALL_SELECT" OrElse name = "ZAPROS_KFM_EXPORT_EXCEL", False, CType(Nothing, Boolean?)))
        ' ZAPROS_KFM_CHECK_RESIDENTS (Frm321P's protocol on opening; the clients of the 321-П records: procedures.tsv) lists
        ' those without the client card's mark «Включать информацию … в ОЭС» (CHECK321P '*').
        Dim unmarked = name = "ZAPROS_KFM_CHECK_RESIDENTS"
        Dim partner As Object = Nothing, ofUk As Object = Nothing
        If name = "IN_PART_SELECT_BY_PS" AndAlso passed.ContainsKey("PS_ID") Then
            Dim ps As Table = Nothing
            ofUk = passed("PS_ID")
            Dim uk = If(tables.TryGetValue("PS", ps), ps.Rows.FirstOrDefault(Function(x) Normal(Cell(x, "PS_ID")) = Normal(ofUk)), Nothing)
            partner = If(uk Is Nothing, DBNull.Value, Value(uk, "PARTNER_ID"))
            If TypeOf partner Is DBNull Then partner = Nothing Else passed.Remove("PS_ID")
        End If
        Return Function(r) (keyValue Is Nothing OrElse Normal(Cell(r, info.Key)) = Normal(keyValue)) AndAlso
                           (partner Is Nothing OrElse Normal(Cell(r, "PARTNER_ID")) = Normal(partner) OrElse Normal(Cell(r, "PS_ID")) = Normal(ofUk)) AndAlso
                           (Not notCredit OrElse Normal(Cell(r, "TYPE")) <> "2") AndAlso
                           (Not credit.HasValue OrElse IsCredit(Value(r, "VID_KONTR")) = credit.Value) AndAlso
                           (kind Is Nothing OrElse Normal(Value(r, "IS_CONTRACT")) = kind) AndAlso
                           (Not last OrElse CInt(Computed("PR_LAST", r)) = 1) AndAlso
                           (Not sent.HasValue OrElse (TypeOf Cell(r, "ZAPROS_KFM_ID") Is DBNull) <> sent.Value) AndAlso
                           (Not unmarked OrElse Normal(Cell(r, "CHECK321P")) <> "*")
    End Function

    ''' <summary>@FLAG_NO_AUTHORISE 1, the lists' filter «not authorised» (payments, PD, VO, UK, contracts): only the rows
    ''' without D_AUTHORISE.</summary>
    Private Shared Function Unauthorised(narrow As Func(Of Dictionary(Of String, Object), Boolean), passed As Dictionary(Of String, Object)) As Func(Of Dictionary(Of String, Object), Boolean)
        If Not passed.ContainsKey("FLAG_NO_AUTHORISE") OrElse Normal(passed("FLAG_NO_AUTHORISE")) <> "1" Then Return narrow
        Return Function(r) narrow(r) AndAlso TypeOf Cell(r, "D_AUTHORISE") Is DBNull
    End Function

    ''' <summary>The other filters the register lists and their filter windows pass that are no columns of the rows (1.25),
    ''' applied to the stored rows and taken out of passed: @BLOCK_STATUS 1 the blocked authorised persons (BLOCK set),
    ''' 0 the others; @FLAG_DOGOVOR, @FLAG_UK, @FLAG_SPD, @FLAG_KOR 1 the rows with a contract, a UK (a contract: a UK
    ''' registered on it), a certificate, a correction, 0 those without; @FLAG_OTHER_DOCUMENT the payments identified on
    ''' another document (N_KONTR, D_KONTR); @FLAG_DIRECTION 1 the credits (directions 1, 7, 8), -1 the debits (2, 9, 0);
    ''' @FLAG_STATUS 1 the UK on register (no D_CLOSE), 0 those taken off; UK_SELECT_181 and PS_SELECT @TYPE 1 contracts, 2 credit
    ''' agreements (any other: all), @FLAG_ACCEPT 1 the UK accepted from another bank; the lists' @VID_KONTR a list of kinds; VIDOP_SELECT
    ''' @TYPE the operation codes for contracts (1) or credit agreements (2); the advanced payment filter's X_BEG..X_END ranges (the search's X..X_END; the payment report's X_S..X_PO; a report's of the column as the row answers it, text by its order), X_LIST lists "A#B" (currencies by their first three
    ''' characters), @FLAG_PRIZ_OUT 1 set, 2 not set, @TYPE_SCHET_ID the account's type, @NAMEP a part of the counterparty's
    ''' name; PS_SELECT_FOR_PEREOF (16.2) leaves out the UK that already hold a change (UK_MOD) of @D_PS_MOD on the basis
    ''' @PRIZ_PEREOF (the change about to be made, no columns of the UK), or of any basis from @FILTR_D_BEG to @FILTR_D_END.</summary>
    Private Function Filtered(name As String, narrow As Func(Of Dictionary(Of String, Object), Boolean), passed As Dictionary(Of String, Object)) As Func(Of Dictionary(Of String, Object), Boolean)
        ' The reports over joined rows (a check report, the search, the 173-FZ warnings, the prolongation list): their ranges
        ' read a row's column as it answers it (Value), their @GROUP_ID keeps the group's clients.
        Dim joinedReport = CheckReports.Contains(name) OrElse name.StartsWith("FIND_") OrElse name.StartsWith("CRP_WARNING_173_19_1_") OrElse name = "UK_SELECT_FOR_PROLONG"
        If Not name.Contains("SELECT") AndAlso Not joinedReport Then Return narrow
        Dim rules As New List(Of Func(Of Dictionary(Of String, Object), Boolean))
        Dim take = Function(k As String) As String
                       Dim v As Object = Nothing
                       If Not passed.TryGetValue(k, v) Then Return Nothing
                       passed.Remove(k)
                       Return If(TypeOf v Is DBNull OrElse TdsType.ToText(v).Trim() = "", Nothing, Normal(v))
                   End Function
        Dim mods As Table = Nothing
        If name = "PS_SELECT_FOR_PEREOF" Then
            Dim changed = take("D_PS_MOD"), basis = take("PRIZ_PEREOF"), since = take("FILTR_D_BEG"), till = take("FILTR_D_END")
            Dim day = Function(v As Object) TdsType.ToDate(v).Date
            Dim done = New HashSet(Of String)(If(tables.TryGetValue("UK_MOD", mods), mods.Rows, New List(Of Dictionary(Of String, Object))).
                Where(Function(m) Not TypeOf Cell(m, "D_PS_MOD") Is DBNull AndAlso
                          ((changed IsNot Nothing AndAlso day(Cell(m, "D_PS_MOD")) = day(changed) AndAlso Normal(Cell(m, "PRIZ_PEREOF")) = If(basis, ChrW(0))) OrElse
                           (since IsNot Nothing AndAlso day(Cell(m, "D_PS_MOD")) >= day(since) AndAlso (till Is Nothing OrElse day(Cell(m, "D_PS_MOD")) <= day(till))))).
                Select(Function(m) Normal(Cell(m, "PS_ID"))))
            rules.Add(Function(r) Not done.Contains(Normal(Cell(r, "PS_ID"))))
        End If
        ' RESIDENTS_SELECT @GROUP_ID (the main window's «Группа») the group's members (-1, the standard group: all), so the
        ' rows of the group's clients of a joined report (the search's FIND_*: clients, contracts, UK, PD, payments) and of
        ' the mass windows' UK lists PS_SELECT_FOR_* (16.2, 16.3, 16.5) (by RESIDENT_ID; NULL: all);
        ' RESIDENTS_GROUP_SELECT_BY_RESIDENT_ID (the client card's groups) the groups of @RESIDENT_ID: by RESIDENTS_GROUPS.
        If name = "RESIDENTS_SELECT" OrElse joinedReport OrElse name.StartsWith("PS_SELECT_FOR_") OrElse name = "RESIDENTS_GROUP_SELECT_BY_RESIDENT_ID" Then
            Dim own = name = "RESIDENTS_GROUP_SELECT_BY_RESIDENT_ID"
            Dim by = If(own, "RESIDENT_ID", "GROUP_ID"), listed = If(own, "GROUP_ID", "RESIDENT_ID")
            Dim v = take(by), members As Table = Nothing
            If v IsNot Nothing AndAlso v <> "0" AndAlso v <> "-1" Then
                Dim kept = New HashSet(Of String)(If(tables.TryGetValue("RESIDENTS_GROUPS", members), members.Rows, New List(Of Dictionary(Of String, Object))).
                    Where(Function(m) Normal(Cell(m, by)) = v).Select(Function(m) Normal(Cell(m, listed))))
                rules.Add(Function(r) kept.Contains(Normal(Cell(r, listed))))
            End If
        End If
        ' FIND_PS (the search's UK tab) sends the UK number's parts apart (@N_PS the first, @REGN_1 and @REGN_2 the bank's):
        ' the UK whose number's first three parts (split on «/») are those passed.
        If name = "FIND_PS" Then
            Dim parts = {take("N_PS"), take("REGN_1"), take("REGN_2")}
            rules.Add(Function(r) Enumerable.Range(0, 3).All(Function(i) parts(i) Is Nothing OrElse Normal((TdsType.ToText(Cell(r, "N_PS")) & "//").Split("/"c)(i)) = parts(i)))
        End If
        ' RESIDENTS_SELECT_OTCHET (11.16) lists the clients the user marked for its @REPORT_NAME.
        If name = "RESIDENTS_SELECT_OTCHET" Then
            Dim report = take("REPORT_NAME")
            If report IsNot Nothing Then
                Dim marked = MarkedClients(report, passed)
                rules.Add(Function(r) marked.Contains(Normal(Cell(r, "RESIDENT_ID"))))
            End If
        End If
        Dim has = Function(r As Dictionary(Of String, Object), c As String) Not TypeOf Cell(r, c) Is DBNull AndAlso TdsType.ToText(Cell(r, c)).Trim() <> "" AndAlso Normal(Cell(r, c)) <> "0"
        ' The payment reports' @FLAG_PS (11.19): 1 the payments with a UK, 2 those without, as @FLAG_UK 1 / 0; 0 all.
        Dim byUk = take("FLAG_PS")
        If byUk = "1" OrElse byUk = "2" Then passed("FLAG_UK") = If(byUk = "1", 1, 0)
        ' @WITHOUT_CLOSE_PS "*" (16.5) the UK on register, as @FLAG_STATUS 1; PS_SELECT_FOR_CLOSE (16.3) lists only those.
        If take("WITHOUT_CLOSE_PS") = "*" OrElse name = "PS_SELECT_FOR_CLOSE" Then passed("FLAG_STATUS") = 1
        ' The DT / form letters' (12.19, 12.20) «Только ДТ (СФ), которые перенесены в ВБК» (@FLAG_DT_VBK, @FLAG_STAT_VBK 1) those a
        ' PD was made from (SPR_CONFIRM_PD_ID), «… по которым не предоставлены СПД» (@FLAG_DT_SPD, @FLAG_STAT_SPD 1) those whose PD
        ' is in no certificate presented to the bank (its D_PRED_BANK, the letters' «Дата представления СПД в банк»).
        For Each f In {"BLOCK_STATUS:BLOCK", "FLAG_DOGOVOR:DOG_ID", "FLAG_UK:PS_ID", "FLAG_SPD:SPR_ID", "FLAG_KOR:KOR", "FLAG_STATUS:D_CLOSE", "FLAG_DT_VBK:SPR_CONFIRM_PD_ID",
                       "FLAG_STAT_VBK:SPR_CONFIRM_PD_ID", "FLAG_DT_SPD:SPR_CONFIRM_D_PRED_BANK", "FLAG_STAT_SPD:SPR_CONFIRM_D_PRED_BANK"}
            Dim column = f.Split(":"c)(1), v = take(f.Split(":"c)(0))
            If v Is Nothing Then Continue For
            ' A currency operation names its contract by number and date (N_DOG, D_DOG), not by DOG_ID.
            If column = "DOG_ID" AndAlso name = "SPR_VAL_OPR_SELECT_VO" Then column = "N_DOG"
            Dim wanted = (v <> "0") Xor {"D_CLOSE", "SPR_CONFIRM_D_PRED_BANK"}.Contains(column)
            Dim ps As Table = Nothing
            If column = "PS_ID" AndAlso name.StartsWith("DOGOVOR") AndAlso tables.TryGetValue("PS", ps) Then
                Dim registered = New HashSet(Of String)(ps.Rows.Where(Function(x) has(x, "DOG_ID")).Select(Function(x) Normal(Cell(x, "DOG_ID"))))
                rules.Add(Function(r) registered.Contains(Normal(Cell(r, "DOG_ID"))) = wanted)
            Else
                rules.Add(Function(r) If(column.StartsWith("SPR_CONFIRM_"), Not TypeOf Value(r, column) Is DBNull, has(r, column)) = wanted)
            End If
        Next
        Dim other = take("FLAG_OTHER_DOCUMENT"), direction = take("FLAG_DIRECTION")
        If other IsNot Nothing Then rules.Add(Function(r) (has(r, "N_KONTR") OrElse has(r, "D_KONTR")) = (other <> "0"))
        If direction IsNot Nothing Then rules.Add(Function(r) If(direction = "1", {"1", "7", "8"}, {"2", "9", "0"}).Contains(Normal(Cell(r, "DIRECTION"))))
        ' The lists of contracts, payments and PD send the kinds their «код вида» menus name as one string of digits
        ' ("12349", "56", "1"): the rows whose contract (UK) is of one of those kinds.
        If name = "DOGOVOR_SELECT_LAST_NPP" OrElse name = "OPLATA_SELECT_181" OrElse name = "SPR_CONFIRM_SELECT_PD_181I" OrElse CheckReports.Contains(name) Then
            Dim kinds = take("VID_KONTR")
            If kinds IsNot Nothing AndAlso kinds <> "0" Then rules.Add(Function(r) KindOf(r) <> "" AndAlso kinds.Contains(KindOf(r)))
        End If
        ' The journals of letters and notices (UVED_*_LOG_SELECT) by «Действия» (@TYPE): 1 the notices printed (PRINT_FLAG 1),
        ' 2 those written to a file (FILE_FLAG 1), as their generators log them.
        If name.StartsWith("UVED_") AndAlso name.EndsWith("_LOG_SELECT") Then
            Dim done = take("TYPE")
            If done = "1" OrElse done = "2" Then rules.Add(Function(r) Normal(Cell(r, If(done = "1", "PRINT_FLAG", "FILE_FLAG"))) = "1")
            ' «Пользователь» (@UID_NAME) the notices that user made; @DATE_MAKE_BEG..@DATE_MAKE_END by the range rule below, the
            ' end sent as the next day's midnight (DATE_MAKE holds the time) ending the day before.
            Dim user = take("UID_NAME"), till = take("DATE_MAKE_END")
            If user IsNot Nothing Then rules.Add(Function(r) Normal(Computed("UID_NAME", r)) = user)
            If till IsNot Nothing Then passed("DATE_MAKE_END") = TdsType.ToDate(till).AddDays(-1)
        End If
        ' The notices of payments (OPLATA_SELECT_UVED_*, 12.10-12.13): the roubles' (_RUB) of payments in roubles (VALP 643), the
        ' currency ones (_VAL) of the others; «Только платежи без идентификации на УК» (@FLAG_NO_PS 1) those without a UK, «… с
        ' кодом вида валютной операции '00000'» (@FLAG_NO_KODOP 1) those of that code, «… на сумму равную или превышающую 6 000 000
        ' рублей» (@FLAG_MORE_6M 1) those so.
        If name.StartsWith("OPLATA_SELECT_UVED_") Then
            rules.Add(Function(r) (Normal(Cell(r, "VALP")) = "643") = name.Contains("_RUB"))
            If take("FLAG_NO_PS") = "1" Then rules.Add(Function(r) Not has(r, "PS_ID"))
            If take("FLAG_NO_KODOP") = "1" Then rules.Add(Function(r) TdsType.ToText(Cell(r, "KODOP")).Trim() = "00000")
            If take("FLAG_MORE_6M") = "1" Then rules.Add(Function(r) Amount(Cell(r, "SUMP")) >= 6000000D)
        End If
        ' Every letter window's list (*_SELECT_UVED_*) by «Статус уведомления» (@STATUS_UVED): 1 the rows not in the window's
        ' journal («не формировались»), 2 those in it («уже формировались»), as LastNotice finds them.
        Dim status = If(name.Contains("_SELECT_UVED_"), take("STATUS_UVED"), Nothing)
        If status = "1" OrElse status = "2" Then
            Dim notices = LastNotice(name, passed)
            rules.Add(Function(r) (TypeOf notices(Function(c) Cell(r, c)) Is DBNull) = (status = "1"))
        End If
        ' The letter windows' «Настройка» (FrmUVED_TunerRekvResident) sends @PR_REZ / @PR_NOTREZ and @TYPE_B, _F, _I, _P, _U: 0
        ' leaves out the clients (the row's RESIDENT_ID) that are residents (PR_REZ R) / non-residents (N) / of that TYPE.
        If passed.ContainsKey("PR_NOTREZ") Then
            Dim off = {"PR_REZ:PR_REZ:R", "PR_NOTREZ:PR_REZ:N"}.Concat("BFIPU".Select(Function(c) "TYPE_" & c & ":TYPE:" & c)).Select(Function(f) f.Split(":"c)).Where(Function(f) take(f(0)) = "0").ToList()
            If off.Count > 0 Then rules.Add(Function(r) Not off.Any(Function(f) Normal(Lookup("RESIDENTS", "RESIDENT_ID", Cell(r, "RESIDENT_ID"), f(1))) = f(2)))
        End If
        ' An archive journal's status filter (@PR_KVITOK, the 4498-У journal's @KVIT_REZ_ARH) keeps the rows the journal names
        ' alike (StatusNames: no status and 0 are both «Отправлен»).
        For Each entry In StatusNames.Where(Function(x) Not x.Key.Contains(" ") AndAlso procs.ContainsKey(name) AndAlso procs(name).Sets.Count > 0 AndAlso procs(name).Sets(0).Contains(x.Key))
            Dim spec = entry.Value.Split("|"c), asked = take(spec(0))
            If asked IsNot Nothing Then rules.Add(Function(r) If(StatusName(spec, Cell(r, spec(0))), Normal(Cell(r, spec(0)))) = If(StatusName(spec, asked), asked))
        Next
        ' A filter sent under an answer column joined from another table (NAME=TABLE.COLUMN, no column of the rows: the receipts'
        ' lists' «Статус архивного файла» @STATUS_CHECK, their archive's) keeps the rows that answer it; those lists' «Квитанции,
        ' не включенные в архивный файл» (@PR_NO_ARJ '*') the receipts of no archive (Joined).
        Dim listing As ProcInfo = Nothing
        If procs.TryGetValue(name, listing) Then
            For Each answered In listing.Aliases.Where(Function(x) x.Value.Contains(".") AndAlso passed.ContainsKey(x.Key)).ToList()
                Dim asked = take(answered.Key)
                If asked IsNot Nothing Then rules.Add(Function(r) Normal(Value(r, answered.Value)) = asked)
            Next
        End If
        If take("PR_NO_ARJ") = "*" Then rules.Add(Function(r) TypeOf Value(r, name.Replace("KVIT_SELECT", "ARJ_BANK_ID")) Is DBNull)
        ' VIDOP_SELECT @TYPE (Read_VIDOP_DS_2): 1 the operation codes used in payments under contracts, 2 under credit agreements,
        ' leaving out those whose flag the codes' tuner (FrmTunerVIDOP: KODOP_FOR_KONTRAKT, KODOP_FOR_KREDIT) removed; 0 all.
        If name = "VIDOP_SELECT" Then
            Dim list = take("TYPE")
            If list = "1" OrElse list = "2" Then rules.Add(Function(r) Normal(Cell(r, If(list = "1", "KODOP_FOR_KONTRAKT", "KODOP_FOR_KREDIT"))) <> "0")
        End If
        ' A contract list passed a UK (@PS_ID: DOGOVOR_SELECT_BY_PS_ID, the payment card's contract; _LIST_KVALK, its currencies;
        ' _LAST_NPP, the register's «текущий УК») keeps the contract that UK is registered on (its DOG_ID).
        If name.StartsWith("DOGOVOR_SELECT") Then
            Dim uk = take("PS_ID")
            If uk IsNot Nothing AndAlso uk <> "0" Then
                Dim contract = Normal(Lookup("PS", "PS_ID", uk, "DOG_ID"))
                rules.Add(Function(r) Normal(Cell(r, "DOG_ID")) = contract)
            End If
        End If
        ' The lists of PD entered more than once (11.24, 11.25) keep a PD whose document another PD of the bank has too:
        ' SPR_CONFIRM_SELECT_DOUBLE by its number and date (N_GTD, D_DOC: the PD card's «Номер ПД», «Дата ПД»), the DT lists
        ' by the DT number and what «Кроме номера ДТ совпадают также» ticks (@FLAG_KODD, @FLAG_SUMK, @FLAG_D_DOC), _DIF_PS
        ' on another UK.
        If name.StartsWith("SPR_CONFIRM_SELECT_DOUBLE") Then
            Dim same = If(name = "SPR_CONFIRM_SELECT_DOUBLE", {"N_GTD", "D_DOC"}, {"N_GTD"}.Concat({"KODD", "SUMK", "D_DOC"}.Where(Function(c) take("FLAG_" & c) = "1")).ToArray())
            Dim apart = name.EndsWith("_DIF_PS"), pd As Table = Nothing
            Dim all = If(tables.TryGetValue("SPR_CONFIRM", pd), pd.Rows, New List(Of Dictionary(Of String, Object)))
            Dim document = Function(r As Dictionary(Of String, Object)) Normal(Cell(r, "BANK_ID")) & "|" & String.Join("|", same.Select(Function(c) Normal(Cell(r, c))))
            rules.Add(Function(r) has(r, "N_GTD") AndAlso all.Any(Function(x) x IsNot r AndAlso document(x) = document(r) AndAlso (Not apart OrElse Normal(Cell(x, "PS_ID")) <> Normal(Cell(r, "PS_ID")))))
        End If
        ' The 173-FZ warnings of art. 19 part 1 para. 1 (receipts) and 2 (advances for imports) are of contracts' UK, para. 3
        ' (a loan's principal, _OSN, and interest, _PROC) of credit agreements'.
        If name.StartsWith("CRP_WARNING_173_19_1_") Then
            rules.Add(Function(r) Normal(Value(r, "IS_CONTRACT")) = If(name.StartsWith("CRP_WARNING_173_19_1_3"), "0", "1"))
            ' Their day filters: @DAYS_BEFORE_D_OZHID N the UK whose expected date (D_OZHID, the UK's D_END) is at most N days
            ' from today (0: reached); @PR_NOT_SHOW_END_SAN_PERIOD 1 not those whose D_END_SAN_PERIOD has come (@DAYS_BEFORE_S..
            ' @DAYS_BEFORE_PO: the ranges below).
            Dim most = take("DAYS_BEFORE_D_OZHID")
            If most IsNot Nothing Then rules.Add(Function(r) TypeOf Value(r, "D_END") Is Date AndAlso CDate(Value(r, "D_END")).Date <= Today.AddDays(CInt(most)))
            If take("PR_NOT_SHOW_END_SAN_PERIOD") = "1" Then rules.Add(Function(r) TypeOf Value(r, "D_END_SAN_PERIOD") Is Date AndAlso CDate(Value(r, "D_END_SAN_PERIOD")) > Today)
        End If
        ' UK_SELECT_FOR_PROLONG (12.9) lists the UK whose contract carries the prolongation sign (PRIZ_PROLONG '*'), of the
        ' kind @TYPE_UK when given (its @D_END_BEG..@D_END_END, the contract's D_END, and @N_PS_S..@N_PS_PO: the ranges below).
        If name = "UK_SELECT_FOR_PROLONG" Then
            Dim kind = take("TYPE_UK")
            rules.Add(Function(r) Not TypeOf Value(r, "PRIZ_PROLONG") Is DBNull AndAlso (kind Is Nothing OrElse KindOf(r) = kind))
        End If
        If name = "UK_SELECT_181" OrElse name = "PS_SELECT" Then
            Dim kind = take("TYPE")
            If kind = "1" OrElse kind = "2" Then rules.Add(Function(r) Normal(Value(r, "IS_CONTRACT")) = If(kind = "2", "0", "1"))
            ' «Принятые на обслуживание из другого банка» (@FLAG_ACCEPT 1): the UK with a registration record dated as accepted
            ' for servicing on a transfer (D_OFORM_PEREVOD, which a UK's first record never has; the acceptance 16.12 and the
            ' card's transfer records write it).
            Dim records As Table = Nothing
            If take("FLAG_ACCEPT") = "1" Then
                Dim accepted = New HashSet(Of String)(If(tables.TryGetValue("PS_PEREVOD", records), records.Rows, New List(Of Dictionary(Of String, Object))).
                    Where(Function(x) Not TypeOf Cell(x, "D_OFORM_PEREVOD") Is DBNull).Select(Function(x) Normal(Cell(x, "PS_ID"))))
                rules.Add(Function(r) accepted.Contains(Normal(Cell(r, "PS_ID"))))
            End If
        End If
        ' VIOLATIONS_SELECT @PR_TO_REPORT (the list's «Запись включена в ЭС», ЭВБК's violations): 1 the violations included in
        ' the ES (PR_IN, Joined), 2 the others; @PR_CLOSE («Запись открыта для коррекции» / «закрыта»): 1 those open (no
        ' PR_CLOSE), 2 those closed.
        If name = "VIOLATIONS_SELECT" Then
            Dim included = take("PR_TO_REPORT"), closed = take("PR_CLOSE")
            If included = "1" OrElse included = "2" Then rules.Add(Function(r) (TypeOf Value(r, "PR_IN") Is DBNull) = (included = "2"))
            If closed = "1" OrElse closed = "2" Then rules.Add(Function(r) has(r, "PR_CLOSE") = (closed = "2"))
        End If
        ' RESIDENTS_SELECT_UVED_NO_VIOLATIONS (12.18) leaves out the clients with a violation (VIOLATIONS) of the month @YEAR /
        ' @MONTH sent: of the 4498-У period its card keeps (YEAR, MONTH), by which 12.17's list selects them.
        If name = "RESIDENTS_SELECT_UVED_NO_VIOLATIONS" Then
            Dim year = take("YEAR"), month = take("MONTH"), violations As Table = Nothing
            Dim found = If(tables.TryGetValue("VIOLATIONS", violations), violations.Rows, New List(Of Dictionary(Of String, Object))).
                Where(Function(v) Normal(Cell(v, "YEAR")) = year AndAlso Normal(Cell(v, "MONTH")) = month).Select(Function(v) Normal(Cell(v, "RESIDENT_ID"))).ToList()
            rules.Add(Function(r) Not found.Contains(Normal(Cell(r, "RESIDENT_ID"))))
        End If
        ' The letters of UK with their saldo (12.14: PS_SELECT_UVED_SALDO, _LIST_PS; 12.15, 12.16: PS_SELECT_UVED_ENDPS,
        ' _ALL_ENDPS, _LIST_PS, _LIST_PS_ID) keep the UK whose saldo as of @D_CALC (Settlement, 11.32's) is as @SALDO asks: 1 zero,
        ' 2 positive, 3 negative, 4 not zero (the window's «Ненулевое»); 0 any.
        If name.StartsWith("PS_SELECT_UVED_") Then
            Dim wanted = take("SALDO"), calc = If(passed.ContainsKey("D_CALC"), passed("D_CALC"), DBNull.Value)
            If wanted IsNot Nothing AndAlso wanted <> "0" Then rules.Add(Function(r) {"1:0", "2:1", "3:-1", "4:1", "4:-1"}.Contains(wanted & ":" & Math.Sign(CDec(Settlement(r, "PS_ID", calc, False)("SUM_SALDO")))))
        End If
        ' The search (FIND_*) sends a date as @X and @X_END (the start day again when no range is shown; NULL: open): @X is
        ' the range's start, as @X_BEG.
        If name.StartsWith("FIND_") Then
            For Each k In passed.Keys.Where(Function(x) x.EndsWith("_END") AndAlso passed.ContainsKey(x.Substring(0, x.Length - 4))).ToList()
                passed(k.Substring(0, k.Length - 4) & "_BEG") = passed(k.Substring(0, k.Length - 4))
                passed.Remove(k.Substring(0, k.Length - 4))
            Next
        End If
        ' The expired-UK letters (12.15, 12.16: PS_SELECT_UVED_ENDPS, _ALL_ENDPS and their _LIST_PS, _LIST_PS_ID) send «Дата
        ' завершения исполнения обязательств» as @D_BEG..@D_END: the range of the UK's D_END, as @D_END_BEG..@D_END_END.
        Dim expiredUk = name.StartsWith("PS_SELECT_UVED_") AndAlso name.Contains("ENDPS")
        If expiredUk Then
            For Each b In {"BEG", "END"}.Where(Function(x) passed.ContainsKey("D_" & x))
                passed("D_END_" & b) = passed("D_" & b) : passed.Remove("D_" & b)
            Next
        End If
        ' The ranges X_BEG..X_END and X_S..X_PO and the lists X_LIST, also of the mass windows' lists: PS_SELECT_FOR_CLOSE's UK
        ' numbers @N_PS_S..@N_PS_PO (16.3), PD_SELECT_FOR_SET_*'s PD dates @D_DOC_BEG..@D_DOC_END (16.6), the 173-FZ warnings'
        ' @DAYS_BEFORE_S..@DAYS_BEFORE_PO, the FTS lists' (GTD_ and STAT_SELECT_FOR_REPORT, 11.30, 14.9; the DT / form letters',
        ' 12.19, 12.20) «Дата загрузки информации из ФТС» @D_LOAD_BEG..@D_LOAD_END and «Дата ДТ» @D_DT_BEG..@D_DT_END («Дата
        ' статистической формы» @D_SF_*), the receipts' lists' (GTD_ and STAT_KVIT_SELECT, 14.5, 14.8) «Дата создания файла ЭС»
        ' @D_ESDT_BEG..@D_ESDT_END (@D_ESSF_*) and «Дата последней загрузки ЭС» @D_LOAD_FROM_FTS_BEG..@D_LOAD_FROM_FTS_END, read as
        ' the row answers them, and the expired-UK letters' UK end date (its contract's). A text bound is its value's start (a
        ' UK number's first eight digits).
        Dim fromFts = name.EndsWith("_SELECT_FOR_REPORT") OrElse name.Contains("_ARJ_FTS_DETAILS_SELECT_UVED_ALL_") OrElse name = "GTD_KVIT_SELECT" OrElse name = "STAT_KVIT_SELECT"
        If joinedReport OrElse fromFts OrElse name.StartsWith("OPLATA_SELECT") OrElse (name.StartsWith("UVED_") AndAlso name.EndsWith("_LOG_SELECT")) OrElse name = "SPR_SELECT_BY_RESIDENT_ID" OrElse
           name.StartsWith("PS_SELECT_FOR_") OrElse name.StartsWith("PD_SELECT_FOR_") OrElse expiredUk Then
            For Each k In passed.Keys.Where(Function(x) x.EndsWith("_BEG") OrElse x.EndsWith("_END") OrElse x.EndsWith("_LIST") OrElse x.EndsWith("_S") OrElse x.EndsWith("_PO")).ToList()
                Dim bound = passed(k), column = k.Substring(0, k.LastIndexOf("_"c))
                passed.Remove(k)
                If TypeOf bound Is DBNull OrElse TdsType.ToText(bound).Trim() = "" Then Continue For
                If k.EndsWith("_LIST") Then
                    Dim items = TdsType.ToText(bound).Split("#"c).Select(Function(x) Normal(x)).ToList()
                    rules.Add(Function(r) items.Contains(Normal(Cell(r, column))) OrElse (column.StartsWith("VAL") AndAlso items.Contains(Normal(Left(TdsType.ToText(Cell(r, column)).Trim(), 3)))))
                Else
                    Dim upper = k.EndsWith("_END") OrElse k.EndsWith("_PO")
                    rules.Add(Function(r)
                                  Dim v = If(joinedReport OrElse fromFts OrElse expiredUk, Value(r, column), Cell(r, column))
                                  If TypeOf v Is DBNull Then Return False
                                  Dim c = If(TypeOf bound Is Date OrElse TypeOf v Is Date, TdsType.ToDate(v).Date.CompareTo(TdsType.ToDate(bound).Date),
                                             If(Decimal.TryParse(TdsType.ToText(v), NumberStyles.Float, CultureInfo.InvariantCulture, Nothing), Amount(v).CompareTo(Amount(bound)), String.CompareOrdinal(Left(Normal(v), Normal(bound).Length), Normal(bound))))
                                  Return If(upper, c <= 0, c >= 0)
                              End Function)
                End If
            Next
            Dim out = take("FLAG_PRIZ_OUT"), account = take("TYPE_SCHET_ID"), partner = take("NAMEP")
            If out IsNot Nothing Then rules.Add(Function(r) has(r, "PRIZ_OUT") = (out = "1"))
            If account IsNot Nothing Then rules.Add(Function(r) Normal(Lookup("SCHET", "SCHET_ID", Cell(r, "SCHET_ID"), "TYPE_SCHET_ID")) = account)
            If partner IsNot Nothing Then rules.Add(Function(r) TdsType.ToText(Value(r, "NAMEP")).ToUpperInvariant().Contains(partner))
        End If
        Return Function(r) narrow(r) AndAlso rules.All(Function(x) x(r))
    End Function

    ''' <summary>The kind of contract (one digit) of a contract's row, or of a payment's or PD's contract or UK (the UK's
    ''' contract, else the kind digit of its number, VK.ReferenceListReads.vb:86); "" when it has none.</summary>
    Private Function KindOf(r As Dictionary(Of String, Object)) As String
        Dim kind = Value(r, "VID_KONTR")
        If TypeOf kind Is DBNull AndAlso Not TypeOf Cell(r, "DOG_ID") Is DBNull Then kind = Lookup("DOGOVOR", "DOG_ID", Cell(r, "DOG_ID"), "VID_KONTR")
        Dim ps As Table = Nothing
        If TypeOf kind Is DBNull AndAlso Not TypeOf Cell(r, "PS_ID") Is DBNull AndAlso Not r.ContainsKey("N_PS") AndAlso tables.TryGetValue("PS", ps) Then
            Dim uk = ps.Rows.FirstOrDefault(Function(x) Normal(Cell(x, "PS_ID")) = Normal(Cell(r, "PS_ID")))
            If uk IsNot Nothing AndAlso uk IsNot r Then Return KindOf(uk)
        End If
        Dim number = TdsType.ToText(Cell(r, "N_PS"))
        If TypeOf kind Is DBNull AndAlso number.Length >= 20 Then kind = number.Substring(19, 1)
        Return If(TypeOf kind Is DBNull, "", TdsType.ToText(kind).Trim())
    End Function

    ''' <summary>Whether a kind of contract is a credit agreement's (its VID_KONTR row of TYPE 2).</summary>
    Private Function IsCredit(kind As Object) As Boolean
        Return Normal(Lookup("VID_KONTR", "KOD", kind, "TYPE")) = "2"
    End Function

    ''' <summary>DOGOVOR_INSERT: a new contract is version (DOG_NPP) 1 of its new DOG_ID; an addendum, sent with
    ''' @DOG_ID_ORIGINAL of a kept contract, the next version of that contract. Returns the DOG_ID.</summary>
    Private Shared Function ContractVersion(t As Table, row As Dictionary(Of String, Object)) As Object
        Dim original = Normal(Cell(row, "DOG_ID_ORIGINAL"))
        Dim versions = t.Rows.Where(Function(x) Normal(Cell(x, "DOG_ID")) = original).ToList()
        If versions.Count > 0 Then row("DOG_ID") = versions(0)("DOG_ID")
        row("DOG_NPP") = 1 + versions.Select(Function(x) CInt(Amount(Cell(x, "DOG_NPP")))).DefaultIfEmpty(0).Max()
        Return row("DOG_ID")
    End Function

    ''' <summary>A key or number column (*_ID, NPP) kept as int when the program passes its text, a sum (SUM*) as decimal
    ''' when it passes a whole number or text, a date column as a date when it passes yyyyMMdd [HH:mm[:ss]] (SQL Server converts to
    ''' the column's type).</summary>
    Private Shared Function Typed(column As String, v As Object) As Object
        Dim n As Integer, d As Decimal
        If column.StartsWith("SUM", StringComparison.OrdinalIgnoreCase) AndAlso (TypeOf v Is String OrElse TypeOf v Is Integer OrElse TypeOf v Is Long OrElse TypeOf v Is Double) AndAlso
           Decimal.TryParse(TdsType.ToText(v).Trim(), NumberStyles.Float, CultureInfo.InvariantCulture, d) Then Return d
        If TypeOf v Is String AndAlso (column.EndsWith("_ID", StringComparison.OrdinalIgnoreCase) OrElse column.Equals("NPP", StringComparison.OrdinalIgnoreCase)) AndAlso
           Integer.TryParse(DirectCast(v, String).Trim(), NumberStyles.None, CultureInfo.InvariantCulture, n) Then Return n
        ' A date column (D_*, *_D_*, *DATE*, DATA and DATA_* of 321-П, DKOR, GD1 of a DT, UPD_SF the time a statistical form was changed) passed as
        ' its text yyyyMMdd [HH:mm[:ss]] (FrmGTD_ES, a literal of STAT_INSERT, of ZAPROS_KFM_ALL_INSERT) or dd.MM.yyyy HH:mm[:ss] (FrmSTAT_ES) is kept as a date.
        If TypeOf v Is String AndAlso Text.RegularExpressions.Regex.IsMatch(column, "^(D_.*|.*_D_.*|.*DATE.*|DATA(_.*)?|DKOR|GD\d|UPD_.*)$", Text.RegularExpressions.RegexOptions.IgnoreCase) AndAlso
           Text.RegularExpressions.Regex.IsMatch(DirectCast(v, String).Trim(), "^(\d{8}( \d{2}:\d{2}(:\d{2})?)?|\d{2}\.\d{2}\.\d{4} \d{2}:\d{2}(:\d{2})?)$") Then Return TdsType.ToDate(DirectCast(v, String).Trim())
        ' A receipt's file (REPLY, varbinary) passed as its text (the 788-П receipt loaders read it as windows-1251) is kept
        ' as the bytes of that text in code page 1251.
        If TypeOf v Is String AndAlso column.Equals("REPLY", StringComparison.OrdinalIgnoreCase) Then Return Text.Encoding.GetEncoding(1251).GetBytes(DirectCast(v, String))
        Return v
    End Function

    ''' <summary>The answer column of the first row of a table whose column has the value (NULL when none).</summary>
    Private Function Lookup(tableName As String, column As String, v As Object, answer As String) As Object
        Dim t As Table = Nothing
        If TypeOf v Is DBNull OrElse Not tables.TryGetValue(tableName, t) Then Return DBNull.Value
        Dim row = t.Rows.FirstOrDefault(Function(x) Normal(Cell(x, column)) = Normal(v))
        Return If(row Is Nothing, DBNull.Value, Cell(row, answer))
    End Function

    ''' <summary>A row's column as the selecting procedures answer it: stored, else computed or joined.</summary>
    Private Function Value(r As Dictionary(Of String, Object), column As String) As Object
        Dim v = Cell(r, column)
        Return If(TypeOf v Is DBNull, Computed(column, r), v)
    End Function

    ''' <summary>The columns of a registered contract (UK) that are those of its contract's version (DOG_ID, DOG_NPP).</summary>
    Private Shared ReadOnly ContractColumns As String() = {"VID_KONTR", "PARTNER_ID", "N_KONTR", "D_KONTR", "N_DOPSOGL", "D_DOPSOGL", "KVALK", "SUMK",
        "D_BEGIN", "D_END", "R3_G7", "F2_R3_G8", "F2_R3_G9", "F2_R3_G10", "VID_USLUG", "CHECK_321P", "KONTR_SROK", "PRIZ_PROLONG"}

    ''' <summary>The columns of a UK the rows of its records answer from it (by PS_ID).</summary>
    Private Shared ReadOnly UkColumns As String() = {"N_PS", "D_PS"}

    ''' <summary>The columns of a PD the rows that refer to it answer from it (by PD_ID).</summary>
    Private Shared ReadOnly PdColumns As String() = {"SPR_ID", "NPP", "D_PRED", "D_DOC"}

    ''' <summary>The columns of a client the rows of its records that keep none of their own answer from it (by RESIDENT_ID).</summary>
    Private Shared ReadOnly ClientColumns As String() = {"NAMER", "NAMER_S", "INN", "KPP", "OGRN", "OKPOR", "TELEX", "FIO_F", "FIO_I", "FIO_O", "D_ROGD",
        "ID_SERIA", "ID_NUMBER", "ID_DATE", "ID_DOC"}

    ''' <summary>A column a row does not keep that the selecting procedures join: names by code (types of clients, of
    ''' counterparties and of accounts, countries, currencies and a payment's currency's letter code, the client's residence),
    ''' the row's short name for lists, the counterparty's name (a contract's too: IN_PART_NAMEP) and country, a UK's contract columns, the UK's and the client's columns of their records (the UK's of a row kept by its document: its document's), a violation's UK (SPR_PS_ID) and match to an e-copy (GF_FILES_ID_INFO), a group's number of clients (RESIDENTS_COUNT), the last version of a contract (LAST_DOG_NPP) and
    ''' whether its kind is a contract's (IS_CONTRACT: 1, a credit agreement's 0; a UK's from its contract, else from the
    ''' kind digit of its number, as the row answers it: a row kept by its document its document's UK's); a TABLE.COLUMN that of its row of TABLE (RecordColumn); any other is NULL (RC 0, messages empty).</summary>
    Private Function Joined(column As String, r As Dictionary(Of String, Object)) As Object
        If column.Contains(".") Then Return RecordColumn(r, column.Split("."c)(0), column.Split("."c)(1))
        Select Case column.ToUpperInvariant()
            Case "LAST_DOG_NPP"
                Dim t As Table = Nothing
                If Not tables.TryGetValue("DOGOVOR", t) OrElse TypeOf Cell(r, "DOG_ID") Is DBNull Then Return DBNull.Value
                Return t.Rows.Where(Function(x) Normal(Cell(x, "DOG_ID")) = Normal(Cell(r, "DOG_ID"))).Select(Function(x) CInt(Amount(Cell(x, "DOG_NPP")))).DefaultIfEmpty(0).Max()
            Case "IS_CONTRACT"
                Dim kind = Value(r, "VID_KONTR")
                If TypeOf kind Is DBNull AndAlso TdsType.ToText(Value(r, "N_PS")).Length >= 20 Then kind = TdsType.ToText(Value(r, "N_PS")).Substring(19, 1)
                Dim kindType = Lookup("VID_KONTR", "KOD", kind, "TYPE")
                Return If(TypeOf kindType Is DBNull, DBNull.Value, CObj(If(Normal(kindType) = "2", 0, 1)))
            Case "NAMER_FOR_LIST"
                ' (A client's record that keeps no name of its own answers its client's.)
                Return If(TdsType.ToText(Value(r, "NAMER_S")).Trim() <> "", Value(r, "NAMER_S"), Value(r, "NAMER"))
            Case "NAME_TYPE"
                If r.ContainsKey("TYPE_SCHET_ID") Then Return Lookup("TYPES_SCHETS", "TYPE_SCHET_ID", Cell(r, "TYPE_SCHET_ID"), "NAME_TYPE")
                Return Lookup(If(r.ContainsKey("PARTNER_ID"), "TYPES_IN_PART", "TYPES_RESIDENTS"), "TYPE", Cell(r, "TYPE"), "NAME_TYPE")
            Case "NAME_PR_REZ"
                ' The names the client card gives the codes (FrmRESIDENT.ConstructorDeleteKeys.vb).
                Return If(Normal(Cell(r, "PR_REZ")) = "R", "Резидент", If(Normal(Cell(r, "PR_REZ")) = "N", CObj("Нерезидент"), DBNull.Value))
            Case "PRIZ_138_TEXT", "ACT", "PS_TYPE"
                ' The instruction a document's card identifies it by (PRIZ_138), named as the cards' list names it
                ' (VK.FillInstructionIdentification): 2 «181-И», 1 «138-И», 0 «117-И» (a PD's: «258-П»); a UK's act (ACT) so
                ' too, its kind of document (PS_TYPE) as the UK list names it (FrmMDI_UK.EditLockViewAuthorise.vb:437): 2 «УК», else «ПС».
                Dim form = Normal(Cell(r, "PRIZ_138"))
                If {"0", "1", "2"}.Contains(form) AndAlso column.ToUpperInvariant() = "PS_TYPE" Then Return If(form = "2", "УК", "ПС")
                If {"0", "1", "2"}.Contains(form) Then Return {If(r.ContainsKey("PD_ID"), "258-П", "117-И"), "138-И", "181-И"}(CInt(form))
            Case "N_PS_N_DOG_D_DOG"
                ' A currency operation's UK number, else the number and date of the contract it names (N_DOG, D_DOG): «номер / дата».
                If TdsType.ToText(Value(r, "N_PS")).Trim() <> "" Then Return Value(r, "N_PS")
                Dim contract = String.Join(" / ", {TdsType.ToText(Cell(r, "N_DOG")).Trim(), If(TypeOf Cell(r, "D_DOG") Is DBNull, "", TdsType.ToDate(Cell(r, "D_DOG")).ToString("dd.MM.yyyy"))}.Where(Function(x) x <> ""))
                Return If(contract = "", DBNull.Value, CObj(contract))
            Case "NAME_KSTR", "KSTR_NAME"
                Return Lookup("OKSMT", "KOD", Cell(r, "KSTR"), "NAMES")
            Case "NAMES", "KODS_NAME"
                Return Lookup("OKSMT", "KOD", Value(r, "KODS"), "NAMES")
            Case "NAMEV"
                Dim code = Value(r, "KVALK")
                If TypeOf code Is DBNull AndAlso TypeOf Cell(r, "KODV") Is DBNull Then code = Cell(r, "VALK") ' a tranche's currency (UK_TRANSH)
                If TypeOf code Is DBNull AndAlso TypeOf Cell(r, "KODV") Is DBNull Then code = Cell(r, "KVAL") ' a 0409664 balance's (F664_TUNER, F664_PERIOD_TUNER)
                Return Lookup("VALW", "KOD", If(TypeOf code Is DBNull, Cell(r, "KODV"), code), "NAMEV")
            Case "KODV_NAME"
                Return Lookup("VALW", "KOD", Cell(r, "KODV"), "NAMEV")
            Case "KOD_LAT"
                ' A payment's currency's letter code (the currency notices', 12.12 / 12.13).
                Return Lookup("VALW", "KOD", Cell(r, "VALP"), "KOD_LAT")
            Case "NAMEP", "KODS", "IN_PART_NAMEP"
                Return Lookup("IN_PART", "PARTNER_ID", Value(r, "PARTNER_ID"), column.ToUpperInvariant().Replace("IN_PART_", ""))
            Case "F2_R3_G10___F2_R3_1_G9"
                Return Value(r, "F2_R3_G10")
            Case "NAMEVID"
                Return Lookup("VID_KONTR", "KOD", Value(r, "VID_KONTR"), "NAMEVID")
            Case "N_SCHET"
                ' A document's account is the client's account it names (SCHET_ID, as the payment and operation cards keep
                ' it); a UK's, the account its payments went through.
                If Not r.ContainsKey(column) Then
                    Dim account = Cell(r, "SCHET_ID")
                    If Not r.ContainsKey("SCHET_ID") AndAlso Not TypeOf Cell(r, "PS_ID") Is DBNull AndAlso tables.ContainsKey("OPLATA") Then
                        account = tables("OPLATA").Rows.Where(Function(x) Normal(Cell(x, "PS_ID")) = Normal(Cell(r, "PS_ID"))).Select(Function(x) Cell(x, "SCHET_ID")).
                            FirstOrDefault(Function(x) Not TypeOf x Is DBNull)
                    End If
                    If account IsNot Nothing Then Return Lookup("SCHET", "SCHET_ID", account, "N_SCHET")
                End If
            Case "N_ACCEPT_AKT", "D_ACCEPT_AKT", "N_PUNKT", "NPA"
                ' A violation's norm, by its type (TYPES_VIOLATIONS).
                If r.ContainsKey("VIOLATION_TYPE") AndAlso Not r.ContainsKey(column) Then Return Lookup("TYPES_VIOLATIONS", "VIOLATION_TYPE", Cell(r, "VIOLATION_TYPE"), If(column.ToUpperInvariant() = "NPA", "NAME_REGULATORY_ACT", column))
            Case "D_DT", "D_SF"
                ' A DT's (statistical form's) date, the FTS lists' «Дата ДТ»: the date in its number (ND, REGNUM), as its PD keeps it.
                Return DateInNumber(Cell(r, If(column.ToUpperInvariant() = "D_DT", "ND", "REGNUM")))
            Case "SPR_CONFIRM_PD_ID", "SPR_CONFIRM_D_PRED_BANK"
                ' A statistical form's PD (STAT_SELECT_FOR_REPORT): the PD that keeps the form's STAT_ID; a DT's (GTD_SELECT_FOR_REPORT) so its GTD_ID;
                ' so the date its certificate was presented to the bank (the DT / form letters' D_PRED_BANK, 12.19, 12.20).
                If r.ContainsKey("STAT_ID") Then Return Lookup("SPR_CONFIRM", "STAT_ID", Cell(r, "STAT_ID"), column.Substring(12))
                If r.ContainsKey("GTD_ID") Then Return Lookup("SPR_CONFIRM", "GTD_ID", Cell(r, "GTD_ID"), column.Substring(12))
            Case "GTD_ARJ_BANK_ID", "STAT_ARJ_BANK_ID"
                ' A message received from the FTS (the receipts' lists, 14.5, 14.8): the bank's archive whose file list
                ' (*_ARJ_BANK_DETAILS) holds its receipt (KVIT_FILENAME), as the re-send finds an archive's receipts.
                If r.ContainsKey("KVIT_FILENAME") Then Return Lookup(column.Replace("_ID", "_DETAILS"), "FILENAME", Cell(r, "KVIT_FILENAME"), column)
            Case "SPR_PS_ID"
                ' A violation's UK, which the violation card keeps as PS_ID.
                If r.ContainsKey("VIOLATION_ID") Then Return Cell(r, "PS_ID")
            Case "GF_FILES_ID_INFO"
                ' A violation's document matched to an electronic copy (GF_FILES_ID kept): ticked.
                If r.ContainsKey("VIOLATION_ID") Then Return Not TypeOf Cell(r, "GF_FILES_ID") Is DBNull
            Case "PR_IN"
                ' A violation's «Включено в ЭС»: 1 unless «Исключить из ЭС» took it out (PR_TO_REPORT 0); one never marked is included.
                If r.ContainsKey("VIOLATION_ID") Then Return If(Normal(Cell(r, "PR_TO_REPORT")) = "0", DBNull.Value, CObj(1))
            Case "RESIDENTS_COUNT", "RESIDENTS_COUNT_NSET"
                Dim members As Table = Nothing
                If Normal(Cell(r, "GROUP_ID")) = "-1" AndAlso tables.TryGetValue("RESIDENTS", members) Then Return members.Rows.Where(Function(x) Normal(Cell(x, "BANK_ID")) = Normal(Cell(r, "BANK_ID"))).Count()
                Return If(tables.TryGetValue("RESIDENTS_GROUPS", members), members.Rows.Where(Function(x) Normal(Cell(x, "GROUP_ID")) = Normal(Cell(r, "GROUP_ID"))).Count(), 0)
        End Select
        ' (The same column with _DOG, as DOGOVOR_SELECT_LIST_PS lists them: the UK's contract's, even where the UK keeps its own.)
        Dim contractColumn = If(column.ToUpperInvariant().EndsWith("_DOG"), column.Substring(0, column.Length - 4), column)
        If ContractColumns.Contains(contractColumn.ToUpperInvariant()) AndAlso r.ContainsKey("PS_ID") AndAlso Not TypeOf Cell(r, "DOG_ID") Is DBNull Then
            Dim t As Table = Nothing
            Dim version = If(tables.TryGetValue("DOGOVOR", t), t.Rows.FirstOrDefault(Function(x) Normal(Cell(x, "DOG_ID")) = Normal(Cell(r, "DOG_ID")) AndAlso
                                                                                         (TypeOf Cell(r, "DOG_NPP") Is DBNull OrElse Normal(Cell(x, "DOG_NPP")) = Normal(Cell(r, "DOG_NPP")))), Nothing)
            If version IsNot Nothing Then Return Cell(version, contractColumn)
        End If
        ' A row of a UK's records (PS_ID) answers the UK's number and date, and, under no contract of its own, the UK's
        ' contract (DOG_ID, DOG_NPP) and its columns (but SUMK where the row keeps its own, even NULL: a PD's or payment's sum
        ' in the contract's currency), as the UK row answers them.
        Dim uk = If(TypeOf Cell(r, "PS_ID") Is DBNull OrElse Not tables.ContainsKey("PS"), Nothing,
                    tables("PS").Rows.FirstOrDefault(Function(x) Normal(Cell(x, "PS_ID")) = Normal(Cell(r, "PS_ID"))))
        ' A contract's row (a version of DOGOVOR) answers so the contract's latest UK (the last of its DOG_ID), with the UK's
        ' closing date (D_CLOSE); a record kept without a UK under a contract (a payment's, a PD's) answers none.
        If tables.ContainsKey("PS") AndAlso tables.ContainsKey("DOGOVOR") AndAlso tables("DOGOVOR").Rows.Contains(r) Then
            uk = tables("PS").Rows.LastOrDefault(Function(x) Normal(Cell(x, "DOG_ID")) = Normal(Cell(r, "DOG_ID")))
            If uk IsNot Nothing AndAlso column.ToUpperInvariant() = "D_CLOSE" Then Return Cell(uk, column)
        End If
        If uk IsNot Nothing AndAlso uk IsNot r Then
            If UkColumns.Contains(column.ToUpperInvariant()) Then Return Cell(uk, column)
            If TypeOf Cell(r, "DOG_ID") Is DBNull AndAlso Not (column.ToUpperInvariant() = "SUMK" AndAlso r.ContainsKey(column)) AndAlso (ContractColumns.Contains(column.ToUpperInvariant()) OrElse {"DOG_ID", "DOG_NPP"}.Contains(column.ToUpperInvariant())) Then Return Value(uk, column)
        End If
        ' A row kept by its document (an e-copy typed for a payment or a PD: OPL_ID, PD_ID only) answers its document's
        ' UK's number and date, as it matches that UK (DocumentOf).
        If uk Is Nothing AndAlso UkColumns.Contains(column.ToUpperInvariant()) Then
            Dim document = DocumentOf(r)
            If document IsNot Nothing Then Return Value(document, column)
        End If
        ' A row that refers to a PD (PD_ID) and keeps no such column answers the PD's certificate and document.
        If PdColumns.Contains(column.ToUpperInvariant()) AndAlso Not r.ContainsKey(column) AndAlso Not TypeOf Cell(r, "PD_ID") Is DBNull AndAlso tables.ContainsKey("SPR_CONFIRM") Then
            Dim pd = tables("SPR_CONFIRM").Rows.FirstOrDefault(Function(x) Normal(Cell(x, "PD_ID")) = Normal(Cell(r, "PD_ID")))
            If pd IsNot Nothing AndAlso pd IsNot r Then Return Cell(pd, column)
        End If
        ' A row of a client's records (RESIDENT_ID) that keeps no such column answers the client's own (its identity
        ' document ID_DOC: series and number).
        If ClientColumns.Contains(column.ToUpperInvariant()) AndAlso Not r.ContainsKey(column) AndAlso Not TypeOf Cell(r, "RESIDENT_ID") Is DBNull Then
            Dim client = If(tables.ContainsKey("RESIDENTS"), tables("RESIDENTS").Rows.FirstOrDefault(Function(x) Normal(Cell(x, "RESIDENT_ID")) = Normal(Cell(r, "RESIDENT_ID"))), Nothing)
            If client IsNot Nothing AndAlso client IsNot r Then
                If column.Equals("ID_DOC", StringComparison.OrdinalIgnoreCase) Then
                    Dim document = String.Join(" ", {"ID_SERIA", "ID_NUMBER"}.Select(Function(k) TdsType.ToText(Cell(client, k)).Trim()).Where(Function(x) x <> ""))
                    Return If(document = "", DBNull.Value, CObj(document))
                End If
                Return Cell(client, column)
            End If
        End If
        Return Answer(column, Nothing, Nothing, Nothing, NoArgs)
    End Function

    ''' <summary>DB_VAL_OPER_181I: its second set, the loan repayment schedule of each payment listed, is the schedule of the
    ''' payment's UK as the credit UK card keeps it (UK_GRAF_VOZV by PS_ID), each row with the payment's BANK_ID, RESIDENT_ID
    ''' and OPL_ID (the export files it under the payment); a payment of no UK, or of a UK without one, has none.</summary>
    Private Function LoanSchedules(columns As List(Of String), payments As List(Of Dictionary(Of String, Object))) As ResultSet
        Dim rs As New ResultSet()
        rs.Columns.AddRange(columns)
        Dim schedule As Table = Nothing
        If Not tables.TryGetValue("UK_GRAF_VOZV", schedule) Then Return rs
        For Each p In payments.Where(Function(x) Not TypeOf Cell(x, "PS_ID") Is DBNull)
            For Each g In schedule.Rows.Where(Function(x) Normal(Cell(x, "PS_ID")) = Normal(Cell(p, "PS_ID")))
                rs.Rows.Add(columns.Select(Function(c) If({"BANK_ID", "RESIDENT_ID", "OPL_ID"}.Contains(c.ToUpperInvariant()), Cell(p, c), Cell(g, c))).ToArray())
            Next
        Next
        Return rs
    End Function

    ''' <summary>PR211_ARJ_INSERT: the archive of 211-П queries is named by the name the form proposes (@FILENAME: Z, the
    ''' bank's BIK part and the day) and its number of the day in two digits, one more than that of the day's last archive
    ''' of the same name (the journal's details read the number back there).</summary>
    Private Shared Sub FnsArchiveName(t As Table, row As Dictionary(Of String, Object), passed As Dictionary(Of String, Object))
        If Not passed.ContainsKey("FILENAME") OrElse TypeOf passed("FILENAME") Is DBNull Then Return
        Dim prefix = TdsType.ToText(passed("FILENAME")).Trim()
        Dim n As Integer
        Dim last = t.Rows.Select(Function(r) TdsType.ToText(Cell(r, "ARJ_FILENAME"))).
            Where(Function(f) f.StartsWith(prefix, StringComparison.OrdinalIgnoreCase) AndAlso f.Length >= prefix.Length + 2 AndAlso Integer.TryParse(f.Substring(prefix.Length, 2), n)).
            Select(Function(f) CInt(f.Substring(prefix.Length, 2))).DefaultIfEmpty(0).Max()
        row("ARJ_FILENAME") = prefix & (last + 1).ToString("00")
    End Sub

    ''' <summary>U172_INFO_CHECK_EXIST: RC 1 when the UK @PS_ID of the client @RESIDENT_ID has a 172-У request (a U172_INFO
    ''' row, made in the UK card), else 0.</summary>
    Private Function GasRequestExists(args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim requests As Table = Nothing
        Dim found = tables.TryGetValue("U172_INFO", requests) AndAlso
            requests.Rows.Any(Function(r) {"RESIDENT_ID", "PS_ID"}.All(Function(k) Normal(Cell(r, k)) = Normal(Cell(passed, k))))
        Dim res = StatusAnswer(If(found, 1, 0))
        res.Outputs("RC") = If(found, 1, 0)
        Return res
    End Function

    ' ---------------------------------------------------------------- archives sent to the Bank of Russia (4498-У)

    ''' <summary>U4498_ARHOS_MAKE_ARH_AND_ONE_OS: the violations of the passed period (@YEAR, @MONTH, @DECADE) included in the
    ''' ES (PR_IN) and not yet in an archive go into a new one (RETURN 10 when there are none, 20 past 999 archives of the day @DATE_F): a U4498_ARHOS row
    ''' with the passed values, the next ARJ_ID, the next NUM_ARJ of the day, the archive's name as the form shows it
    ''' (ARHOS, period, bank's number, day, number), the message's name (the archive's, .xml), COUNT_OS 1 and the message's
    ''' U4498_ARHOS_DETAILS row (its OS_ID, name and VIOLATIONS_COUNT), and a plain message listing
    ''' the violations by their stored columns (the real message's text is the database's). U4498_ARHOS_MAKE_PROTOCOL:
    ''' the archive @ARJ_ID with its creation time, performer and the period's counts, and its violations with the client,
    ''' UK and norm joined.</summary>
    Private Function ViolationsArchive(name As String, args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim archives As Table = Nothing, violations As Table = Nothing
        If Not tables.TryGetValue("U4498_ARHOS", archives) Then archives = New Table()
        If Not tables.TryGetValue("VIOLATIONS", violations) Then violations = New Table()
        Dim number = Function(v As Object) If(TypeOf v Is DBNull OrElse v Is Nothing, -1, CInt(Amount(v)))
        Dim inPeriod = Function(r As Dictionary(Of String, Object), a As Dictionary(Of String, Object)) _
            {"YEAR", "MONTH", "DECADE"}.All(Function(k) number(Cell(r, k)) = number(Cell(a, k))) AndAlso Normal(Cell(r, "BANK_ID")) = Normal(Cell(a, "BANK_ID"))
        Dim res As CallResult
        If name = "U4498_ARHOS_MAKE_ARH_AND_ONE_OS" Then
            Dim chosen = violations.Rows.Where(Function(r) inPeriod(r, passed) AndAlso TypeOf Cell(r, "ARJ_ID") Is DBNull AndAlso Not TypeOf Value(r, "PR_IN") Is DBNull).ToList()
            Dim day = TdsType.ToDate(passed("DATE_F")).Date
            Dim numArj = 1 + archives.Rows.Where(Function(r) Not TypeOf Cell(r, "DATE_F") Is DBNull AndAlso TdsType.ToDate(Cell(r, "DATE_F")).Date = day).
                                          Select(Function(r) number(Cell(r, "NUM_ARJ"))).DefaultIfEmpty(0).Max()
            If chosen.Count = 0 OrElse numArj > 999 Then
                res = StatusAnswer(If(chosen.Count = 0, 10, 20))
                res.Status = If(chosen.Count = 0, 10, 20)
                Return res
            End If
            Dim row As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each kv In passed.Where(Function(x) Not IsStatus(x.Key) AndAlso Not {"ARJ_ID", "NUM_ARJ", "ARJ_FILENAME", "OS_FILENAME", "OS_XML"}.Contains(x.Key.ToUpperInvariant()))
                row(kv.Key) = kv.Value
            Next
            For Each k In {"YEAR", "MONTH", "DECADE"}
                row(k) = number(passed(k))
            Next
            row("ARJ_ID") = NextId(archives, "ARJ_ID")
            row("NUM_ARJ") = numArj
            row("ARJ_D_CREATE") = Now
            row("FIO") = String.Join(" ", {"FIO_F", "FIO_I", "FIO_O"}.Select(Function(k) TdsType.ToText(Cell(passed, k)).Trim()).Where(Function(x) x <> ""))
            Dim stem = "ARHOS" & CInt(row("YEAR")).ToString("0000").Substring(2) & CInt(row("MONTH")).ToString("00") & "0" & CInt(row("DECADE")) & "_" &
                       TdsType.ToText(BankRegNumber(passed("BANK_ID"))).Trim().Replace("/", "_") & "_" & day.ToString("yyyyMMdd") & "_" & numArj.ToString("000")
            row("ARJ_FILENAME") = stem & ".arj"
            row("OS_FILENAME") = stem & ".xml"
            row("COUNT_V_ALL") = chosen.Count
            row("COUNT_OS") = 1
            Dim message As New XElement("U4498_ARHOS", New XAttribute("ARJ_ID", row("ARJ_ID")), New XAttribute("NUM_ARJ", numArj))
            For Each v In chosen
                v("ARJ_ID") = row("ARJ_ID")
                message.Add(New XElement("VIOLATIONS", v.Where(Function(kv) Not TypeOf kv.Value Is DBNull AndAlso Not IsStatus(kv.Key)).Select(Function(kv) New XAttribute(kv.Key, TdsType.ToText(kv.Value)))))
            Next
            AddColumn(violations, "ARJ_ID")
            AddRow("U4498_ARHOS", archives, row)
            Dim details As Table = Nothing
            If Not tables.TryGetValue("U4498_ARHOS_DETAILS", details) Then details = New Table()
            AddRow("U4498_ARHOS_DETAILS", details, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                {"BANK_ID", Cell(row, "BANK_ID")}, {"ARJ_ID", row("ARJ_ID")}, {"OS_ID", NextId(details, "OS_ID")}, {"OS_FILENAME", row("OS_FILENAME")}, {"VIOLATIONS_COUNT", chosen.Count},
                {"NUM_OS", numArj}, {"DATE_OS", day}, {"OS_D_MAKE", row("ARJ_D_CREATE")}})
            res = StatusAnswer(0)
            For Each k In {"ARJ_ID", "NUM_ARJ", "ARJ_FILENAME", "OS_FILENAME"}
                res.Outputs(k) = row(k)
            Next
            res.Outputs("OS_XML") = message.ToString()
            Return res
        End If
        Dim archive = archives.Rows.FirstOrDefault(Function(r) Normal(Cell(r, "ARJ_ID")) = Normal(Cell(passed, "ARJ_ID")))
        res = New CallResult()
        Dim head As New ResultSet(), listed As New ResultSet()
        head.Columns.AddRange(procs(name).Sets(0))
        listed.Columns.AddRange(procs(name).Sets(1))
        res.Sets.Add(head) : res.Sets.Add(listed)
        If archive Is Nothing Then Return res
        Dim period = violations.Rows.Where(Function(r) inPeriod(r, archive)).ToList()
        Dim asDate = Function(v As Object) If(TypeOf v Is DBNull, v, CObj(TdsType.ToDate(v)))
        head.Rows.Add(head.Columns.Select(Function(c)
                                              Select Case c
                                                  Case "VIOLATION_TOTAL_COUNT" : Return CObj(period.Count)
                                                  Case "VIOLATION_ARH_COUNT" : Return CObj(period.Where(Function(r) Normal(Cell(r, "ARJ_ID")) = Normal(archive("ARJ_ID"))).Count())
                                                  Case "VIOLATION_BEFORE_COUNT" : Return CObj(period.Where(Function(r) Not TypeOf Cell(r, "ARJ_ID") Is DBNull AndAlso Normal(Cell(r, "ARJ_ID")) <> Normal(archive("ARJ_ID"))).Count())
                                                  Case Else : Return Cell(archive, c)
                                              End Select
                                          End Function).ToArray())
        For Each v In period.Where(Function(r) Normal(Cell(r, "ARJ_ID")) = Normal(archive("ARJ_ID")))
            Dim uk = Cell(v, "PS_ID")
            listed.Rows.Add(listed.Columns.Select(Function(c)
                                                      Select Case c
                                                          Case "NAMER" : Return Lookup("RESIDENTS", "RESIDENT_ID", Cell(v, "RESIDENT_ID"), "NAMER")
                                                          Case "NPA" : Return Lookup("TYPES_VIOLATIONS", "VIOLATION_TYPE", Cell(v, "VIOLATION_TYPE"), "NAME_REGULATORY_ACT")
                                                          Case "N_PS" : Return Lookup("PS", "PS_ID", uk, "N_PS")
                                                          Case "D_PS" : Return asDate(Lookup("PS", "PS_ID", uk, "D_PS"))
                                                          Case "DATE_VIOLATION", "D_PRED", "D_KONTR" : Return asDate(Cell(v, c))
                                                          Case "SUM_VIOLATION" : Return If(TypeOf Cell(v, c) Is DBNull, Cell(v, c), CObj(Amount(Cell(v, c))))
                                                          Case Else : Return Cell(v, c)
                                                      End Select
                                                  End Function).ToArray())
        Next
        Return res
    End Function

    ''' <summary>P788_QUERY_MAKE and P788_ES_MAKE (788-П): the ДТ just marked (OPLATA_DT rows of STATUS_DT 1, queried, or 7,
    ''' message formed) and not yet in a query or message go into a new one (RETURN 20 or 10 when there are none): a
    ''' P788_QUERY or P788_ES row with the passed values, its next id, the time made and its file's name as the archive
    ''' builders look for it (UKDT_ or NALKO_, the bank's number, the day and its number of the day, .xml), and a plain
    ''' document listing the ДТ by their stored columns (the real text is the database's).</summary>
    Private Function DtMessage(name As String, args As List(Of SqlArg)) As CallResult
        Dim query = name = "P788_QUERY_MAKE"
        Dim tableName = If(query, "P788_QUERY", "P788_ES"), key = If(query, "QUERY_ID", "ES_ID"), prefix = If(query, "UKDT_", "NALKO_")
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim made As Table = Nothing, dts As Table = Nothing
        If Not tables.TryGetValue(tableName, made) Then made = New Table()
        If Not tables.TryGetValue("OPLATA_DT", dts) Then dts = New Table()
        Dim chosen = dts.Rows.Where(Function(r) Normal(Cell(r, "STATUS_DT")) = If(query, "1", "7") AndAlso TypeOf Cell(r, key) Is DBNull).ToList()
        Dim res As CallResult
        If chosen.Count = 0 Then
            res = StatusAnswer(If(query, 20, 10))
            res.Status = If(query, 20, 10)
            res.Outputs("RC") = res.Status
            Return res
        End If
        Dim row As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each kv In passed.Where(Function(x) Not IsStatus(x.Key) AndAlso Not x.Key.EndsWith("_XML", StringComparison.OrdinalIgnoreCase) AndAlso Not x.Key.EndsWith("_FILENAME", StringComparison.OrdinalIgnoreCase))
            row(kv.Key) = kv.Value
        Next
        row(key) = NextId(made, key)
        row("D_CREATE") = Now
        Dim number = 1 + made.Rows.Where(Function(r) Not TypeOf Cell(r, "D_CREATE") Is DBNull AndAlso TdsType.ToDate(Cell(r, "D_CREATE")).Date = Today).Count()
        row(If(query, "QUERY_FILENAME", "ES_FILENAME")) = prefix & TdsType.ToText(BankRegNumber(passed("BANK_ID"))).Trim().Replace("/", "_") & "_" & Today.ToString("yyyyMMdd") & "_" & number.ToString("000") & ".xml"
        Dim document As New XElement(tableName, New XAttribute(key, row(key)))
        For Each dt In chosen
            dt(key) = row(key)
            document.Add(New XElement("OPLATA_DT", dt.Where(Function(kv) Not TypeOf kv.Value Is DBNull).Select(Function(kv) New XAttribute(kv.Key, TdsType.ToText(kv.Value)))))
        Next
        AddColumn(dts, key)
        AddRow(tableName, made, row)
        res = StatusAnswer(0)
        res.Outputs("RC") = 0
        res.Outputs(If(query, "QUERY_FILENAME", "ES_FILENAME")) = row(If(query, "QUERY_FILENAME", "ES_FILENAME"))
        res.Outputs(If(query, "QUERY_XML", "ES_XML")) = document.ToString()
        Return res
    End Function

    ' ---------------------------------------------------------------- lists of the exchange jobs

    ''' <summary>A column's value as a day (Nothing: NULL or no date).</summary>
    Private Shared Function DayOf(v As Object) As Date?
        If v Is Nothing OrElse TypeOf v Is DBNull OrElse TdsType.ToText(v).Trim() = "" Then Return Nothing
        Return TdsType.ToDate(v).Date
    End Function

    ''' <summary>VBK_LIST_TO_CB_S8A and _PREVIEW: the bank's UK of the class (@VBK_TYPE 0: contracts, kind 1-4, 9 in the UK
    ''' number; 1: credit agreements, 5, 6) to report for the period @YEAR, @MONTH, @DEKADE (the week of the 6406-У form:
    ''' 1-7, 8-14, 15-21, 22 to the month's end; before April 2021 the 4927-У dekade: 1-10, 11-20, 21 to the end) that
    ''' has in it a payment (OPLATA: D_REFER), a PD (SPR_CONFIRM: D_DOC or
    ''' D_PRED) or a change of its own (registered D_PS, changed D_PS_MOD, deregistered D_CLOSE). STATUS 1: on the books at
    ''' the period's end; 2: deregistered in it, not on the bases 6.1.1 / 6.1.3; 3: deregistered earlier, listed for its
    ''' payments and PD only. KOR_OPLATA and KOR_PD count the period's payments and PD (NULL: none).</summary>
    Private Function UksToReport(args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim bank = Normal(passed("BANK_ID"))
        Dim week = CInt(Amount(passed("DEKADE")))
        Dim month = New Date(CInt(Amount(passed("YEAR"))), CInt(Amount(passed("MONTH"))), 1)
        Dim span = If(month < #4/1/2021#, 10, 7)
        Dim first = month.AddDays(span * (week - 1))
        Dim last = If(week >= If(span = 10, 3, 4), month.AddMonths(1).AddDays(-1), first.AddDays(span - 1))
        Dim kinds = If(Normal(passed("VBK_TYPE")) = "0", "12349", "56")
        Dim inPeriod = Function(r As Dictionary(Of String, Object), c As String) DayOf(Cell(r, c)).HasValue AndAlso DayOf(Cell(r, c)).Value >= first AndAlso DayOf(Cell(r, c)).Value <= last
        Dim count = Function(uk As Dictionary(Of String, Object), tableName As String, dates As String())
                        Dim t As Table = Nothing
                        If Not tables.TryGetValue(tableName, t) Then Return 0
                        Return t.Rows.Where(Function(x) Normal(Cell(x, "PS_ID")) = Normal(Cell(uk, "PS_ID")) AndAlso dates.Any(Function(c) inPeriod(x, c))).Count()
                    End Function
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        rs.Columns.AddRange(procs("VBK_LIST_TO_CB_S8A").Sets(0))
        Dim uks As Table = Nothing
        If Not tables.TryGetValue("PS", uks) Then uks = New Table()
        For Each r In uks.Rows.Where(Function(x) (TypeOf Cell(x, "BANK_ID") Is DBNull OrElse Normal(Cell(x, "BANK_ID")) = bank) AndAlso KindOf(x) <> "" AndAlso kinds.Contains(KindOf(x)) AndAlso
                                         DayOf(Cell(x, "D_PS")).HasValue AndAlso DayOf(Cell(x, "D_PS")).Value <= last)
            Dim payments = count(r, "OPLATA", {"D_REFER"}), documents = count(r, "SPR_CONFIRM", {"D_DOC", "D_PRED"})
            Dim closed = DayOf(Cell(r, "D_CLOSE"))
            Dim status As Integer
            If closed.HasValue AndAlso closed.Value < first Then
                If payments + documents = 0 Then Continue For
                status = 3
            ElseIf closed.HasValue AndAlso closed.Value <= last Then
                If {"6.1.1", "6.1.3"}.Contains(TdsType.ToText(Cell(r, "O_CLOSE")).Trim()) Then Continue For
                status = 2
            Else
                If payments + documents = 0 AndAlso Not inPeriod(r, "D_PS") AndAlso Not inPeriod(r, "D_PS_MOD") Then Continue For
                status = 1
            End If
            rs.Rows.Add(rs.Columns.Select(Function(c) If(c = "STATUS", CObj(status), If(c = "KOR_OPLATA", If(payments > 0, CObj(payments), DBNull.Value),
                                                          If(c = "KOR_PD", If(documents > 0, CObj(documents), DBNull.Value), Cell(r, c))))).ToArray())
        Next
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>P788_INFO_SELECT and P788_OPLATA_INFO_SELECT (788-П): the bank's payments credited (DIRECTION 1, 7, 8) from
    ''' @D_BEG to @D_END (NULL: open), of the client @RESIDENT_ID (NULL: all), that have a ДТ (OPLATA_DT). P788_INFO_SELECT
    ''' answers each ДТ not yet queried (STATUS_DT 0) with its payment's columns, P788_OPLATA_INFO_SELECT each payment with a
    ''' ДТ not yet in a message (STATUS_DT other than 7); unticked (SELECT_FLAG), with the payment's joined columns (NAMER).</summary>
    Private Function PaymentsWithDt(name As String, args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim given = Function(k As String) If(passed.ContainsKey(k), passed(k), DBNull.Value)
        Dim bank = Normal(given("BANK_ID")), client = Normal(given("RESIDENT_ID"))
        Dim since = DayOf(given("D_BEG")), till = DayOf(given("D_END"))
        Dim payments As Table = Nothing, dts As Table = Nothing
        If Not tables.TryGetValue("OPLATA", payments) Then payments = New Table()
        If Not tables.TryGetValue("OPLATA_DT", dts) Then dts = New Table()
        Dim perDt = name = "P788_INFO_SELECT"
        Dim res As New CallResult()
        Dim rs As New ResultSet()
        rs.Columns.AddRange(procs(name).Sets(0))
        For Each p In payments.Rows.Where(Function(x) (TypeOf Cell(x, "BANK_ID") Is DBNull OrElse Normal(Cell(x, "BANK_ID")) = bank) AndAlso
                                              (client = ChrW(0) OrElse Normal(Cell(x, "RESIDENT_ID")) = client) AndAlso {"1", "7", "8"}.Contains(Normal(Cell(x, "DIRECTION"))) AndAlso
                                              DayOf(Cell(x, "D_REFER")).HasValue AndAlso (Not since.HasValue OrElse DayOf(Cell(x, "D_REFER")).Value >= since.Value) AndAlso
                                              (Not till.HasValue OrElse DayOf(Cell(x, "D_REFER")).Value <= till.Value))
            Dim own = dts.Rows.Where(Function(d) Normal(Cell(d, "OPL_ID")) = Normal(Cell(p, "OPL_ID")) AndAlso
                                                 If(perDt, Normal(Cell(d, "STATUS_DT")) = "0", Normal(Cell(d, "STATUS_DT")) <> "7")).ToList()
            For Each d In If(perDt, own, own.Take(1))
                rs.Rows.Add(rs.Columns.Select(Function(c) If(c = "SELECT_FLAG", CObj(False),
                                                              If(perDt AndAlso Not TypeOf Cell(d, c) Is DBNull, Cell(d, c), Value(p, c)))).ToArray())
            Next
        Next
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>U4512_LIST_ECVT and U4512_LIST_ECKR: an e-copy's DOCUMENT_EXT is the extension its card gave (EXTENSION), else
    ''' that of its file's name or path, without the dot (NULL: none). (Their rows without a UK number, N_PS, the caller drops.)</summary>
    Private Shared Sub CopyExtensions(rs As ResultSet)
        Dim ext = rs.Columns.IndexOf("DOCUMENT_EXT")
        Dim from = {"EXTENSION", "NAME_FILE", "PATH"}.Select(Function(c) rs.Columns.IndexOf(c)).ToArray()
        If ext < 0 Then Return
        For Each row In rs.Rows.Where(Function(x) TypeOf x(ext) Is DBNull)
            Dim given = If(from(0) >= 0, TdsType.ToText(row(from(0))).Trim().TrimStart("."c), "")
            For Each i In from.Skip(1).Where(Function(x) x >= 0 AndAlso given = "")
                given = Path.GetExtension(TdsType.ToText(row(i)).Trim().Replace("\"c, "/"c)).TrimStart("."c)
            Next
            If given <> "" Then row(ext) = given
        Next
    End Sub

    ''' <summary>A status column's names by its code (blank: NULL, *: any other), as the windows' own lists name them: an
    ''' archive's (the journals' combos, Frm4512U_ESVT_JOURNAL.vb:59-62, Frm788P_ZAPROS_JOURNAL.vb:81-84,
    ''' Frm4498U_ARHOS_JOURNAL.vb:68-70), a 4498-У message's (Frm4498U_ARHOS_JOURNAL_DETAILS.vb:46-47: any receipt the second),
    ''' a 4512-У and 788-П message's (their details' combos, Frm4512U_ESVT_JOURNAL_DETAILS.vb:39-43; a 788-П query's its own,
    ''' applied after), an FNS receipt's (Frm4512U_ESVT_JOURNAL_KVIT_RECEIVE.vb:657), and in the FTS receipts' lists their
    ''' archive's status (FrmGTD_KVIT_UNLOAD.vb:45-48; an archive is kept with one, Call) and whether the receipt's file is kept
    ''' («*», as the program marks a file present: PR_UKEP). Keyed by the name column, or by a part of the procedure's name and
    ''' the column (the name column may be the code's own).</summary>
    Private Shared ReadOnly StatusNames As New Dictionary(Of String, String) From {
        {"PR_KVITOK_NAME", "PR_KVITOK|=Отправлен|0=Отправлен|1=Принят|2=Не принят"},
        {"KVIT_REZ_ARH_DESCR", "KVIT_REZ_ARH|=Отправлен|0=Отправлен|1=Принят|2=Не принят"},
        {"KVIT_REZ_ES_DESCR", "KVIT_REZ_ES|=Отправлено, ожидает ИЭС о принятии ( об отказе в принятии )|*=Получено ИЭС о принятии ( об отказе в принятии )"},
        {"_DETAILS_SELECT_BY_FILE_ID STATUS_CHECK_DESCR", "STATUS_CHECK|=Отправлено (ожидает квитанции о принятии/непринятии)|1=Получена квитанция о непринятии|0=Получена квитанция о принятии"},
        {"P788_QUERY_ARJ_DETAILS_ STATUS_CHECK_DESCR", "STATUS_CHECK|=Отправлено (ожидается ЭС / Уведомление)|1=Получено Уведомление|0=Получено ЭС"},
        {"_WITH_KVIT_FNS STATUS_CHECK_DESCR", "STATUS_CHECK|0=Квитанция получена из ФНС России"},
        {"_KVIT_SELECT STATUS_CHECK", "STATUS_CHECK|0=Отправлен|1=Принят|2=Не принят"},
        {"_KVIT_SELECT KVIT", "KVIT|*=*"}}

    ''' <summary>The name a status code has in a StatusNames list (its parts after the code column), Nothing when unnamed.</summary>
    Private Shared Function StatusName(spec As String(), v As Object) As String
        Dim code = If(TypeOf v Is DBNull, "", Normal(v))
        Dim named = spec.Skip(1).FirstOrDefault(Function(x) x.Split("="c)(0) = code OrElse (x.StartsWith("*=") AndAlso code <> ""))
        Return If(named Is Nothing, Nothing, named.Substring(named.IndexOf("="c) + 1))
    End Function

    ''' <summary>The exchange journals (4512-У, 788-П, 172-У, 4498-У) and their details: a status column answered by its name
    ''' (StatusNames); an archive journal (U4512_*_SELECT, P788_*_ARJ_SELECT, U172_ES_SELECT) counts each archive's messages
    ''' (its rows of the _DETAILS table by FILE_ID): all (COUNT_PS, COUNT_EC, COUNT_ES), sent (_SEND: STATUS_CHECK NULL),
    ''' accepted (_ACSEPT: 0) and refused (_ERROR: 1), and tells whether one was refused (STATUS_CHECK_DESCR «Есть», else
    ''' «Нет»); the 4498-У one (U4498_ARHOS_SELECT) keeps its messages by ARJ_ID, their status in KVIT_REZ_ES, and counts
    ''' nothing here.</summary>
    Private Sub ArchiveJournal(name As String, rs As ResultSet, passed As Dictionary(Of String, Object))
        Dim status = Function(v As Object) If(TypeOf v Is DBNull, "", Normal(v))
        For Each entry In StatusNames.Where(Function(x) x.Key.Split(" "c).Length = 1 OrElse name.Contains(x.Key.Split(" "c)(0)))
            Dim spec = entry.Value.Split("|"c), column = rs.Columns.IndexOf(entry.Key.Split(" "c).Last()), code = rs.Columns.IndexOf(spec(0))
            If column < 0 OrElse code < 0 Then Continue For
            For Each row In rs.Rows
                Dim named = StatusName(spec, row(code))
                If named IsNot Nothing Then row(column) = named
            Next
        Next
        Dim es = name = "U4498_ARHOS_SELECT", key = If(es, "ARJ_ID", "FILE_ID"), check = If(es, "KVIT_REZ_ES", "STATUS_CHECK")
        Dim details As Table = Nothing, file = rs.Columns.IndexOf(key)
        If Not (name.StartsWith("U4512_") OrElse name.StartsWith("P788_") OrElse name.StartsWith("U172_") OrElse es) OrElse Not name.EndsWith("_SELECT") OrElse file < 0 Then Return
        If Not tables.TryGetValue(name.Substring(0, name.Length - "_SELECT".Length) & "_DETAILS", details) Then details = New Table()
        Dim owned = Function(row As Object()) details.Rows.Where(Function(d) Normal(Cell(d, key)) = Normal(row(file))).ToList()
        For Each row In rs.Rows.Where(Function(x) Not es)
            Dim own = owned(row)
            For Each c In rs.Columns.Where(Function(x) x.StartsWith("COUNT_")).ToList()
                Dim wanted = If(c.EndsWith("_SEND"), "", If(c.EndsWith("_ACSEPT"), "0", If(c.EndsWith("_ERROR"), "1", "*")))
                row(rs.Columns.IndexOf(c)) = own.Where(Function(d) wanted = "*" OrElse status(Cell(d, "STATUS_CHECK")) = wanted).Count()
            Next
            If rs.Columns.Contains("STATUS_CHECK_DESCR") Then row(rs.Columns.IndexOf("STATUS_CHECK_DESCR")) = If(own.Any(Function(d) status(Cell(d, "STATUS_CHECK")) = "1"), "Есть", "Нет")
        Next
        ' «Только … квитанция(и) (ИЭС) о непринятии (об отказе)» (@STATUS_MINUS_CHECK 1) keeps the archives with a message
        ' refused (status 1), «Только … Отправлено, ожидает …» (@STATUS_NULL 1) those with a message still waiting (NULL).
        For Each flag In {"STATUS_MINUS_CHECK:1", "STATUS_NULL:"}.Where(Function(x) passed.ContainsKey(x.Split(":"c)(0)) AndAlso Normal(passed(x.Split(":"c)(0))) = "1")
            rs.Rows.RemoveAll(Function(row) Not owned(row).Any(Function(d) status(Cell(d, check)) = flag.Split(":"c)(1)))
        Next
    End Sub

    ''' <summary>U4512_ESVT_DETAILS_SELECT_WITH_KVIT_FNS and the ECVT one: each message with its archive's NUM_F, DATE_F, DATE_O
    ''' and ARJFILENAME (the U4512_ESVT / U4512_ECVT row of its FILE_ID), only those of the archives numbered @NUM_F_BEG to
    ''' @NUM_F_END, made @DATE_F_BEG to @DATE_F_END and sent @DATE_O_BEG to @DATE_O_END (NULL: open); its receipt is the FNS one.</summary>
    Private Sub MessagesWithArchive(name As String, rs As ResultSet, passed As Dictionary(Of String, Object))
        Dim archives As Table = Nothing
        If Not tables.TryGetValue(name.Substring(0, name.IndexOf("_DETAILS_", StringComparison.Ordinal)), archives) Then archives = New Table()
        Dim fileID = rs.Columns.IndexOf("FILE_ID")
        If fileID < 0 Then Return
        For Each row In rs.Rows.ToList()
            ' The receipt this list shows is the FNS one (kept with _FNS), not the Bank of Russia's.
            For Each c In FnsReceipt.Where(Function(x) rs.Columns.Contains(x))
                row(rs.Columns.IndexOf(c)) = If(rs.Columns.Contains(c & "_FNS"), row(rs.Columns.IndexOf(c & "_FNS")), DBNull.Value)
            Next
            Dim archive = archives.Rows.FirstOrDefault(Function(a) Normal(Cell(a, "FILE_ID")) = Normal(row(fileID)))
            For Each c In {"NUM_F", "DATE_F", "DATE_O", "ARJFILENAME"}.Where(Function(x) rs.Columns.Contains(x) AndAlso archive IsNot Nothing)
                row(rs.Columns.IndexOf(c)) = Cell(archive, c)
            Next
            For Each c In {"NUM_F", "DATE_F", "DATE_O"}
                Dim v = If(archive Is Nothing, DBNull.Value, Cell(archive, c))
                Dim beg = If(passed.ContainsKey(c & "_BEG"), passed(c & "_BEG"), DBNull.Value), [end] = If(passed.ContainsKey(c & "_END"), passed(c & "_END"), DBNull.Value)
                Dim outside As Boolean
                If c = "NUM_F" Then
                    outside = (Not TypeOf beg Is DBNull AndAlso (TypeOf v Is DBNull OrElse Amount(v) < Amount(beg))) OrElse (Not TypeOf [end] Is DBNull AndAlso (TypeOf v Is DBNull OrElse Amount(v) > Amount([end])))
                Else
                    outside = (DayOf(beg).HasValue AndAlso (Not DayOf(v).HasValue OrElse DayOf(v).Value < DayOf(beg).Value)) OrElse (DayOf([end]).HasValue AndAlso (Not DayOf(v).HasValue OrElse DayOf(v).Value > DayOf([end]).Value))
                End If
                If outside Then rs.Rows.Remove(row) : Exit For
            Next
        Next
    End Sub

    ' ---------------------------------------------------------------- scalar functions

    Private Function CallFunction(name As String, args As List(Of SqlArg), res As CallResult) As Boolean
        Dim v As Object
        Dim type As New TdsType(TdsType.INTN, 4)
        Select Case name
            Case "DATE_ADD_WORK_DAYS"
                v = AddWorkDays(ToDate(Arg(args, "DATE", 2)), CInt(Arg(args, "N_DAYS", 1, "WORK_DAYS_COUNT")))
                type = New TdsType(TdsType.DATETIMN, 8)
            Case "DATE_MINUS_WORK_DAYS_DATETIME"
                v = AddWorkDays(ToDate(Arg(args, "DATE", 2)), -CInt(Arg(args, "N_DAYS", 1)))
                type = New TdsType(TdsType.DATETIMN, 8)
            Case "DATE_DIFF_WORK_DAYS"
                v = WorkDaysBetween(ToDate(Arg(args, "DATE_START", 1)), ToDate(Arg(args, "DATE_END", 2)))
            Case "VALUTA_LAST_DATEK"
                v = Today
                type = New TdsType(TdsType.DATETIMN, 8)
            Case "F402_BANKS_COUNT"
                Dim banks As Table = Nothing
                v = If(tables.TryGetValue("BANKS", banks), banks.Rows.Count, 0)
            Case "OPLATA_LOGIC_CHECK_DOUBLE"
                v = ""
                type = New TdsType(TdsType.NVARCHAR, 8000)
            Case "DEF_RASPRED_OPLATA", "DEF_RASPRED_OPLATA_VOZV", "DEF_RASPRED_PD"
                v = DistributionKind(name, args)
            Case "XML_VBK_ZAPROS_DFMVK_DETAILS_GET_ZAPROS_STATUS"
                v = VbkRequestStatus(args)
            Case Else
                Return False
        End Select
        res.IsFunction = True
        res.FunctionValue = v
        res.FunctionType = type
        Return True
    End Function

    ''' <summary>DEF_RASPRED_OPLATA, DEF_RASPRED_OPLATA_VOZV, DEF_RASPRED_PD: what a payment, refund or PD is distributed as:
    ''' 1 export of goods, 2 export of works and services, 3 import of goods, 4 import of works and services, 0 none. A
    ''' payment's is the group of its operation code @KODOP in the Bank of Russia's list (10 exported goods, 11 imported
    ''' goods, 20 exported works and services, 21 imported ones); a PD's is its kind @KODD (01, 02 goods, 03 works and
    ''' services) with its @DIRECTION as the PD card lists it (1 import, 2 export), else its contract's kind @VID_KONTR
    ''' (1 export, 2 import).</summary>
    Private Shared Function DistributionKind(name As String, args As List(Of SqlArg)) As Integer
        Dim value = Function(n As String)
                        Dim a = args.FirstOrDefault(Function(x) x.Name.Equals(n, StringComparison.OrdinalIgnoreCase))
                        Return If(a Is Nothing OrElse a.Value Is Nothing OrElse IsDBNull(a.Value), "", TdsType.ToText(a.Value).Trim())
                    End Function
        If name <> "DEF_RASPRED_PD" Then
            Dim group = Left(value("KODOP"), 2)
            Return Array.IndexOf({"10", "20", "11", "21"}, group) + 1
        End If
        Dim kind = Left(value("KODD"), 2)
        Dim direction = If(value("DIRECTION") <> "", CStr(3 - Val(value("DIRECTION"))), value("VID_KONTR")) ' as a contract's kind
        If direction <> "1" AndAlso direction <> "2" Then Return 0
        Dim goods = kind = "01" OrElse kind = "02"
        If Not goods AndAlso kind <> "03" Then Return 0
        Return If(goods, 1, 2) + If(direction = "2", 2, 0)
    End Function

    ''' <summary>A stored payment's or PD's kind as DEF_RASPRED_OPLATA / DEF_RASPRED_PD (@definer) answer it from its columns,
    ''' its contract's kind by KindOf (the mass distribution and its control report).</summary>
    Private Function DocumentKind(definer As String, r As Dictionary(Of String, Object)) As Integer
        Return DistributionKind(definer, {"KODOP", "KODD", "DIRECTION"}.Select(Function(c) New SqlArg With {.Name = c, .Value = Value(r, c)}).
                                          Append(New SqlArg With {.Name = "VID_KONTR", .Value = KindOf(r)}).ToList())
    End Function

    ''' <summary>The kind a distribution procedure handles (RASPRED_<kind>, CRP_RASPRED_<kind>__...), numbered as
    ''' DistributionKind numbers it: export of goods 1, of works and services 2, import of goods 3, of works and services 4.</summary>
    Private Shared Function ProcedureKind(name As String) As Integer
        Return 1 + Array.FindIndex({"_EXPORT_TOV", "_EXPORT_USL", "_IMPORT_TOV", "_IMPORT_USL"}, Function(k) name.Contains(k))
    End Function

    Private Shared Function Arg(args As List(Of SqlArg), name As String, position As Integer, Optional otherName As String = Nothing) As Object
        Dim a = args.FirstOrDefault(Function(x) x.Name = name OrElse x.Name = otherName)
        If a Is Nothing Then a = args.FirstOrDefault(Function(x) x.Name = "#" & position)
        If a Is Nothing OrElse TypeOf a.Value Is DBNull Then Throw New ArgumentException("Function parameter @" & name & " was not supplied.")
        Return a.Value
    End Function

    Private Shared Function ToDate(v As Object) As Date
        Return TdsType.ToDate(v)
    End Function

    Private Shared Function IsWorkDay(d As Date) As Boolean
        Return d.DayOfWeek <> DayOfWeek.Saturday AndAlso d.DayOfWeek <> DayOfWeek.Sunday
    End Function

    ''' <summary>The date n working days after (n &lt; 0: before) the given one.</summary>
    Public Shared Function AddWorkDays(d As Date, n As Integer) As Date
        Dim stepDays = Math.Sign(n)
        While n <> 0
            d = d.AddDays(stepDays)
            If IsWorkDay(d) Then n -= stepDays
        End While
        Return d
    End Function

    ''' <summary>The working days after the start up to and including the end (negative when the end is earlier).</summary>
    Public Shared Function WorkDaysBetween(start As Date, [end] As Date) As Integer
        Dim sign = If([end] >= start, 1, -1)
        Dim a = If(sign > 0, start.Date, [end].Date), b = If(sign > 0, [end].Date, start.Date)
        Dim count = 0
        Dim d = a.AddDays(1)
        While d <= b
            If IsWorkDay(d) Then count += 1
            d = d.AddDays(1)
        End While
        Return sign * count
    End Function

    ' ---------------------------------------------------------------- transactions

    Public Sub Begin(owner As Object)
        SyncLock gate
            snapshot = Copy(tables)
            snapshotOwner = owner
        End SyncLock
    End Sub

    Public Sub Commit(owner As Object)
        SyncLock gate
            If snapshotOwner Is owner Then snapshot = Nothing : snapshotOwner = Nothing
        End SyncLock
    End Sub

    Public Sub Rollback(owner As Object)
        SyncLock gate
            If snapshotOwner IsNot owner OrElse snapshot Is Nothing Then Return
            tables = snapshot
            snapshot = Nothing : snapshotOwner = Nothing
            Save()
        End SyncLock
    End Sub

    Private Shared Function Copy(source As Dictionary(Of String, Table)) As Dictionary(Of String, Table)
        Dim result As New Dictionary(Of String, Table)(StringComparer.OrdinalIgnoreCase)
        For Each kv In source
            Dim t As New Table()
            t.Columns.AddRange(kv.Value.Columns)
            t.Rows = kv.Value.Rows.Select(Function(r) New Dictionary(Of String, Object)(r, StringComparer.OrdinalIgnoreCase)).ToList()
            result(kv.Key) = t
        Next
        Return result
    End Function

    ' ---------------------------------------------------------------- data file
    ' [TABLE], then a header of COLUMN:type (i int, l bigint, n decimal, f float, b bit, d datetime, g guid,
    ' x binary as base64, s text), then one line per row; \N is NULL; \\ \t \n \r escape text.

    Private Shared Function Load(lines As String()) As Dictionary(Of String, Table)
        Dim result As New Dictionary(Of String, Table)(StringComparer.OrdinalIgnoreCase)
        Dim t As Table = Nothing
        Dim types As String() = Nothing
        Dim names As String() = Nothing
        For Each line In lines
            If line = "" OrElse line.StartsWith("#") Then Continue For
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                ' A table named again (rows added at the end of the seed) takes more rows, under their own header.
                If Not result.TryGetValue(line.Substring(1, line.Length - 2), t) Then
                    t = New Table()
                    result(line.Substring(1, line.Length - 2)) = t
                End If
                types = Nothing
            ElseIf types Is Nothing Then
                Dim header = line.Split(ControlChars.Tab)
                names = header.Select(Function(h) h.Split(":"c)(0)).ToArray()
                For Each n In names
                    AddColumn(t, n)
                Next
                types = header.Select(Function(h) If(h.Contains(":"), h.Split(":"c)(1), "s")).ToArray()
            Else
                Dim cells = line.Split(ControlChars.Tab)
                Dim row As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                For c = 0 To Math.Min(cells.Length, types.Length) - 1
                    row(names(c)) = FromCell(cells(c), types(c))
                Next
                t.Rows.Add(row)
            End If
        Next
        Return result
    End Function

    Private Sub Save()
        Dim sb As New StringBuilder()
        For Each kv In tables
            sb.Append("[").Append(kv.Key).Append("]").Append(ControlChars.Lf)
            Dim t = kv.Value
            Dim types = t.Columns.Select(Function(c) CellType(t.Rows.Select(Function(r) Cell(r, c)).FirstOrDefault(Function(v) Not TypeOf v Is DBNull))).ToArray()
            sb.Append(String.Join(ControlChars.Tab, t.Columns.Select(Function(c, i) c & ":" & types(i)))).Append(ControlChars.Lf)
            For Each r In t.Rows
                sb.Append(String.Join(ControlChars.Tab, t.Columns.Select(Function(c, i) ToCell(Cell(r, c), types(i))))).Append(ControlChars.Lf)
            Next
        Next
        Dim temp = DataFile & ".tmp"
        File.WriteAllText(temp, sb.ToString(), New UTF8Encoding(False))
        If File.Exists(DataFile) Then File.Delete(DataFile)
        File.Move(temp, DataFile)
    End Sub

    Private Shared Function CellType(v As Object) As String
        Select Case True
            Case v Is Nothing : Return "s"
            Case TypeOf v Is Integer, TypeOf v Is Short, TypeOf v Is Byte : Return "i"
            Case TypeOf v Is Long : Return "l"
            Case TypeOf v Is Decimal : Return "n"
            Case TypeOf v Is Double, TypeOf v Is Single : Return "f"
            Case TypeOf v Is Boolean : Return "b"
            Case TypeOf v Is Date : Return "d"
            Case TypeOf v Is Guid : Return "g"
            Case TypeOf v Is Byte() : Return "x"
        End Select
        Return "s"
    End Function

    Private Shared Function ToCell(v As Object, type As String) As String
        If TypeOf v Is DBNull Then Return "\N"
        If type = "x" AndAlso TypeOf v Is Byte() Then Return Convert.ToBase64String(DirectCast(v, Byte()))
        If TypeOf v Is Date Then Return DirectCast(v, Date).ToString("yyyy-MM-ddTHH:mm:ss.fff", CultureInfo.InvariantCulture)
        Return TdsType.ToText(v).Replace("\", "\\").Replace(ControlChars.Tab, "\t").Replace(ControlChars.Lf, "\n").Replace(ControlChars.Cr, "\r")
    End Function

    Private Shared Function FromCell(cell As String, type As String) As Object
        If cell = "\N" Then Return DBNull.Value
        Dim inv = CultureInfo.InvariantCulture
        Try
            Select Case type
                Case "i" : Return Integer.Parse(cell, inv)
                Case "l" : Return Long.Parse(cell, inv)
                Case "n" : Return Decimal.Parse(cell, NumberStyles.Float, inv)
                Case "f" : Return Double.Parse(cell, inv)
                Case "b" : Return cell = "1" OrElse cell.Equals("true", StringComparison.OrdinalIgnoreCase)
                Case "d" : Return TdsType.ToDate(cell)
                Case "g" : Return New Guid(cell)
                Case "x" : Return Convert.FromBase64String(cell)
            End Select
        Catch ex As FormatException
        End Try
        Dim sb As New StringBuilder()
        Dim i = 0
        While i < cell.Length
            If cell(i) = "\"c AndAlso i + 1 < cell.Length Then
                Select Case cell(i + 1)
                    Case "t"c : sb.Append(ControlChars.Tab)
                    Case "n"c : sb.Append(ControlChars.Lf)
                    Case "r"c : sb.Append(ControlChars.Cr)
                    Case Else : sb.Append(cell(i + 1))
                End Select
                i += 2
            Else
                sb.Append(cell(i)) : i += 1
            End If
        End While
        Return sb.ToString()
    End Function

    ''' <summary>DOGOVOR_SELECT_LIST_OPLATA: the payments (OPLATA) of a contract: those of its DOG_ID or of a UK (PS) on it,
    ''' of the version @DOG_NPP (a UK's payment: its UK's; 0, NULL or none: all), @TYPE 1 those written off to a UK, 2 the others (none: all, so _ALL). UK_OPLATA_SELECT: a UK's payments,
    ''' OPLATA rows (OPLATA_TYPE 0) and those of its VBK, OPLATA_VBK rows (OPLATA_TYPE 1, OPL_ID their OPL_VBK_ID); CRP_VBK_OPLATA_138
    ''' (a credit VBK's operations) the same, those up to @D_CALC, by date. UK_PD_SELECT: a UK's PD so, SPR_CONFIRM rows (PD_TYPE 0)
    ''' and SPR_CONFIRM_VBK rows (PD_TYPE 1, PD_ID their PD_VBK_ID), each of its subsection of section III; a credit UK's
    ''' by the credit card's codes (5, 3), with its debt changes (2) and other fulfilment (4).</summary>
    Private Function PaymentsOf(name As String, args As List(Of SqlArg)) As CallResult
        Dim passed As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each a In args
            passed(a.Name) = a.Value
        Next
        Dim arg = Function(n As String) If(passed.ContainsKey(n), Normal(passed(n)), "")
        Dim rowsOf = Function(t As String) If(tables.ContainsKey(t), tables(t).Rows, New List(Of Dictionary(Of String, Object)))
        Dim found As New List(Of Tuple(Of Integer, Dictionary(Of String, Object)))
        Dim pds = name = "UK_PD_SELECT"
        Dim own = If(pds, "SPR_CONFIRM", "OPLATA"), vbk = If(pds, "SPR_CONFIRM_VBK", "OPLATA_VBK")
        Dim kind = If(pds, "PD_TYPE", "OPLATA_TYPE"), id = If(pds, "PD_ID", "OPL_ID"), vbkId = If(pds, "PD_VBK_ID", "OPL_VBK_ID")
        ' A credit UK's card knows its PD by codes of its own: 5 the bank's, 3 those of a transferred VBK.
        Dim uk = rowsOf("PS").FirstOrDefault(Function(x) Normal(Cell(x, "PS_ID")) = arg("PS_ID"))
        Dim ownKind = 0, vbkKind = 1
        If pds AndAlso uk IsNot Nothing AndAlso Normal(Value(uk, "IS_CONTRACT")) = "0" Then ownKind = 5 : vbkKind = 3
        ' ... and lists with them its debt changes (2, PS_IZMEN_ZADOL) and other fulfilment (4, ISPOLNEN) under the PD's names.
        For Each k In {Tuple.Create(2, "PS_IZMEN_ZADOL", "IZM_ID", "D_IZM", "KOD"), Tuple.Create(4, "ISPOLNEN", "IS_ID", "D_DOC", "KODZ")}.Where(Function(x) ownKind = 5)
            For Each r In rowsOf(k.Item2).Where(Function(x) Normal(Cell(x, "PS_ID")) = arg("PS_ID"))
                found.Add(Tuple.Create(k.Item1, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                    {"PD_ID", Cell(r, k.Item3)}, {"D_DOC", Cell(r, k.Item4)}, {"KODD", Cell(r, k.Item5)}, {"VALK", Cell(r, "VALK")}, {"SUMK", Cell(r, "SUMK")}, {"PRIM_VBK", Cell(r, "PRIM")}}))
            Next
        Next
        If name <> "DOGOVOR_SELECT_LIST_OPLATA" Then
            For Each r In rowsOf(own).Where(Function(x) Normal(Cell(x, "PS_ID")) = arg("PS_ID"))
                found.Add(Tuple.Create(ownKind, r))
            Next
            For Each r In rowsOf(vbk).Where(Function(x) Normal(Cell(x, "PS_ID")) = arg("PS_ID"))
                found.Add(Tuple.Create(vbkKind, r))
            Next
        Else
            Dim uks = rowsOf("PS").Where(Function(x) Normal(Cell(x, "DOG_ID")) = arg("DOG_ID")).Select(Function(x) Normal(Cell(x, "PS_ID"))).ToList()
            For Each r In rowsOf("OPLATA").Where(Function(x) Normal(Cell(x, "DOG_ID")) = arg("DOG_ID") OrElse uks.Contains(Normal(Cell(x, "PS_ID"))))
                If arg("DOG_NPP") <> "" AndAlso arg("DOG_NPP") <> ChrW(0) AndAlso arg("DOG_NPP") <> "0" AndAlso Normal(Value(r, "DOG_NPP")) <> arg("DOG_NPP") Then Continue For
                Dim toUk = Not TypeOf Cell(r, "PS_ID") Is DBNull AndAlso Normal(Cell(r, "PS_ID")) <> "0"
                If (arg("TYPE") = "1" AndAlso Not toUk) OrElse (arg("TYPE") = "2" AndAlso toUk) Then Continue For
                found.Add(Tuple.Create(0, r))
            Next
        End If
        If name = "CRP_VBK_OPLATA_138" AndAlso passed.ContainsKey("D_CALC") AndAlso Not TypeOf passed("D_CALC") Is DBNull Then
            Dim calc = TdsType.ToDate(passed("D_CALC")).Date
            found.RemoveAll(Function(f) Not TypeOf Cell(f.Item2, "D_REFER") Is DBNull AndAlso TdsType.ToDate(Cell(f.Item2, "D_REFER")).Date > calc)
            found = found.OrderBy(Function(f) If(TypeOf Cell(f.Item2, "D_REFER") Is DBNull, Date.MinValue, TdsType.ToDate(Cell(f.Item2, "D_REFER")))).ToList()
        End If
        Dim cols As New List(Of String)
        If procs.ContainsKey(name) AndAlso procs(name).Sets.Count > 0 Then cols.AddRange(procs(name).Sets(0))
        For Each t In {own, vbk}
            If tables.ContainsKey(t) Then cols.AddRange(tables(t).Columns.Where(Function(c) Not cols.Contains(c, StringComparer.OrdinalIgnoreCase)))
        Next
        Dim rs As New ResultSet()
        rs.Columns.AddRange(cols)
        For Each f In found
            rs.Rows.Add(cols.Select(Function(c) If(c.Equals(kind, StringComparison.OrdinalIgnoreCase), CObj(f.Item1),
                                               If(f.Item1 = vbkKind AndAlso c.Equals(id, StringComparison.OrdinalIgnoreCase), Cell(f.Item2, vbkId),
                                               If(TypeOf Cell(f.Item2, c) Is DBNull, Computed(c, f.Item2), Cell(f.Item2, c))))).ToArray())
        Next
        ' A PD's subsection of section III as its card keeps it ('2' III.II; '1' or, from a card that does not ask, none: III.I).
        Dim part = cols.FindIndex(Function(c) c.Equals("PR_N_RAZDEL_VBK", StringComparison.OrdinalIgnoreCase))
        If pds AndAlso part >= 0 Then
            For Each row In rs.Rows.Where(Function(x) TdsType.ToText(x(part)).Trim() = "")
                row(part) = "1"
            Next
        End If
        Dim res As New CallResult()
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>A summary notice's journal (UVED_*_LOG_SELECT answering a count of payments, DT, forms or UK: NoticeCount) lists
    ''' each notice once, its generator logging one row per item.</summary>
    Private Shared Sub OnePerNotice(rs As ResultSet, rows As List(Of Dictionary(Of String, Object)))
        OnePer(rs, NoticeCount(rs.Columns, rows), rows.Select(AddressOf Notice).ToList())
    End Sub

    ''' <summary>The count a summary list of letters or a summary notice's journal answers (of its columns, X_COUNT or COUNT_X),
    ''' its rows keeping nothing under it; none: -1.</summary>
    Private Shared Function NoticeCount(columns As List(Of String), rows As List(Of Dictionary(Of String, Object))) As Integer
        Return columns.FindIndex(Function(c) (c.EndsWith("_COUNT") OrElse c.StartsWith("COUNT_")) AndAlso rows.All(Function(r) TypeOf Cell(r, c) Is DBNull))
    End Function

    ''' <summary>The rows of a set with a count (its column count; none: -1) one per key (keys: the rows', in order): the first,
    ''' with their number.</summary>
    Private Shared Sub OnePer(rs As ResultSet, count As Integer, keys As List(Of String))
        If count < 0 Then Return
        Dim seen As New HashSet(Of String)
        For i = 0 To rs.Rows.Count - 1
            rs.Rows(i)(count) = keys.Where(Function(n) n = keys(i)).Count()
        Next
        Dim kept = rs.Rows.Where(Function(r, i) seen.Add(keys(i))).ToList()
        rs.Rows.Clear() : rs.Rows.AddRange(kept)
    End Sub

    ''' <summary>The summary notice a journal's row belongs to: one client's rows logged at one moment (DATE_MAKE, taken once per
    ''' notice by its generator).</summary>
    Private Shared Function Notice(r As Dictionary(Of String, Object)) As String
        Return Normal(Cell(r, "RESIDENT_ID")) & "/" & Normal(Cell(r, "DATE_MAKE"))
    End Function

    ''' <summary>SPR_CONFIRM_SELECT_SPD / SPR_VAL_OPR_SELECT_SVO list certificates, not their PD / operations: one row per
    ''' certificate (an SPD by PS_ID + SPR_ID, the 181-И card numbers them per UK; an SVO by SPR_ID, numbered per client), its
    ''' first PD's or operation's, with, where asked, the count of its rows (N_ROWS), their sum in the contract's currency
    ''' (TOTAL_VALK the rows' VALK, TOTAL_SUMK their SUMK) and the lowest and highest of their numbers (NPP_FIRST, NPP_LAST:
    ''' SPR_CONFIRM_SELECT_HEADER_SPR, the header of one); none for the rows outside any certificate.</summary>
    Private Shared Sub OnePerCertificate(rs As ResultSet, perUk As Boolean)
        Dim at = Function(c As String) rs.Columns.FindIndex(Function(x) x.Equals(c, StringComparison.OrdinalIgnoreCase))
        Dim i = at("SPR_ID"), u = If(perUk, at("PS_ID"), -1)
        If i < 0 Then Return
        Dim key = Function(r As Object()) If(u >= 0, Normal(r(u)) & "/", "") & Normal(r(i))
        For Each g In rs.Rows.Where(Function(r) Not TypeOf r(i) Is DBNull).GroupBy(key).ToList()
            If at("N_ROWS") >= 0 Then g.First()(at("N_ROWS")) = g.Count()
            If at("TOTAL_VALK") >= 0 AndAlso at("VALK") >= 0 Then g.First()(at("TOTAL_VALK")) = g.First()(at("VALK"))
            If at("TOTAL_SUMK") >= 0 AndAlso at("SUMK") >= 0 Then g.First()(at("TOTAL_SUMK")) = g.Sum(Function(r) Amount(r(at("SUMK"))))
            Dim npp = If(at("NPP") < 0, New List(Of Integer), g.Where(Function(r) Not TypeOf r(at("NPP")) Is DBNull).Select(Function(r) CInt(Amount(r(at("NPP"))))).ToList())
            If at("NPP_FIRST") >= 0 AndAlso npp.Count > 0 Then g.First()(at("NPP_FIRST")) = npp.Min()
            If at("NPP_LAST") >= 0 AndAlso npp.Count > 0 Then g.First()(at("NPP_LAST")) = npp.Max()
        Next
        Dim seen As New HashSet(Of String)
        rs.Rows.RemoveAll(Function(r) TypeOf r(i) Is DBNull OrElse Not seen.Add(key(r)))
    End Sub

    ''' <summary>SPR_SELECT_BY_RESIDENT_ID (16.20, FrmStreamPrintSPR_138I): the client's certificates, one row per certificate
    ''' (its first PD's or operation's) for @SPR_TYPE 0 both kinds, 1 those of supporting documents (SPR_CONFIRM, «СПД», one
    ''' per UK and SPR_ID, with the UK's PS_ID and N_PS), 2 those of currency operations (SPR_VAL_OPR, «СВО», no UK number: the
    ''' form prints them as such); @RESIDENT_ID, @PS_ID, the date ranges and @SPR_KOR narrow both; none for @RESIDENT_ID 0 (no client chosen yet).</summary>
    Private Function CertificatesOf(args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) {"RESIDENT_ID", "PS_ID"}.Contains(a.Name.ToUpperInvariant())).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim kind = args.Where(Function(a) a.Name.Equals("SPR_TYPE", StringComparison.OrdinalIgnoreCase)).Select(Function(a) Normal(a.Value)).DefaultIfEmpty("0").First()
        ' The form's date boxes send ranges of the certificate's date D_PRED (@SPR_DATE_BEG/_END), its presentation to the bank
        ' D_PRED_BANK (@SPR_D_PRED_*) and its acceptance D_ACCEPT (@SPR_D_ACCEPT_*): kept as the lists' X_BEG..X_END (none: open).
        Dim ranges = args.Where(Function(a) a.Name.ToUpperInvariant().StartsWith("SPR_D")).ToDictionary(Function(a) a.Name.ToUpperInvariant().Replace("SPR_DATE", "D_PRED").Replace("SPR_D_PRED", "D_PRED_BANK").Replace("SPR_D_ACCEPT", "D_ACCEPT"), Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim inRange = Filtered("SPR_SELECT_BY_RESIDENT_ID", Function(x) True, ranges)
        ' @SPR_KOR 1 the primary certificates (no line with a correction, KOR), 2 those with one.
        Dim kor = args.Where(Function(a) a.Name.Equals("SPR_KOR", StringComparison.OrdinalIgnoreCase)).Select(Function(a) Normal(a.Value)).FirstOrDefault()
        Dim rs As New ResultSet()
        rs.Columns.AddRange(procs("SPR_SELECT_BY_RESIDENT_ID").Sets(0))
        For Each k In {"1:SPR_CONFIRM:СПД", "2:SPR_VAL_OPR:СВО"}
            Dim f = k.Split(":"c), t As Table = Nothing, seen As New HashSet(Of String)
            If (kind <> "0" AndAlso kind <> f(0)) OrElse Not tables.TryGetValue(f(1), t) OrElse (passed.ContainsKey("RESIDENT_ID") AndAlso Normal(passed("RESIDENT_ID")) = "0") Then Continue For
            Dim key = Function(x As Dictionary(Of String, Object)) If(f(0) = "1", Normal(Cell(x, "PS_ID")), "") & "/" & Normal(Cell(x, "SPR_ID"))
            Dim corrected = New HashSet(Of String)(t.Rows.Where(Function(x) TdsType.ToText(Cell(x, "KOR")).Trim() <> "").Select(key))
            For Each r In t.Rows.Where(Function(x) Not TypeOf Cell(x, "SPR_ID") Is DBNull AndAlso Matches(x, passed, t) AndAlso inRange(x) AndAlso
                                           (kor <> "1" AndAlso kor <> "2" OrElse corrected.Contains(key(x)) = (kor = "2")) AndAlso seen.Add(key(x)))
                rs.Rows.Add(rs.Columns.Select(Function(c) If(c = "SPR_TYPE", CObj(f(2)), If(c = "N_PS" AndAlso f(0) = "2", DBNull.Value, Value(r, c)))).ToArray())
            Next
        Next
        Dim res As New CallResult()
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>VIOLATIONS_CHECK_RESIDENTS_TYPE (the 173-FZ warning's check, FrmWARN_173_19_1): the bank's clients
    ''' (@BANK_ID; a NULL bank is the one bank's) of the user's net number (@NSET; 000 or none sees all) whose type of
    ''' client (TYPE, named in TYPES_RESIDENTS) or residence (PR_REZ R/N) is not filled; none when all are.</summary>
    Private Function ClientsWithoutTypeOrResidence(args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim clients As Table = Nothing
        If Not tables.TryGetValue("RESIDENTS", clients) Then clients = New Table()
        Dim bank = If(passed.ContainsKey("BANK_ID"), Normal(passed("BANK_ID")), ChrW(0))
        Dim nset = If(passed.ContainsKey("NSET"), TdsType.ToText(passed("NSET")).Trim(), "")
        Dim rs As New ResultSet()
        rs.Columns.AddRange(procs("VIOLATIONS_CHECK_RESIDENTS_TYPE").Sets(0))
        For Each r In clients.Rows.Where(Function(x) (TypeOf Cell(x, "BANK_ID") Is DBNull OrElse Normal(Cell(x, "BANK_ID")) = bank) AndAlso
                                             (nset = "" OrElse nset = "000" OrElse TypeOf Cell(x, "NSET") Is DBNull OrElse Normal(Cell(x, "NSET")) = Normal(nset)) AndAlso
                                             (TypeOf Joined("NAME_TYPE", x) Is DBNull OrElse Not {"R", "N"}.Contains(Normal(Cell(x, "PR_REZ")))))
            rs.Rows.Add(rs.Columns.Select(Function(c) Value(r, c)).ToArray())
        Next
        Dim res As New CallResult()
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>F664_4_PERIOD_CALC_R1, section I of 0409664 for a period (@BANK_ID, @D_BEG, @D_END; Frm664): the bank's
    ''' payments (OPLATA; a NULL bank is the one bank's) with an operation code dated (D_REFER) in the period, per currency
    ''' of payment (VALP) and every currency of the period's opening balances (F664_PERIOD_TUNER): credited (directions
    ''' 1, 7, 8, as ListTotals pairs them) TOTAL_SUM_IN, debited (2, 9, 0) TOTAL_SUM_OUT, the balance REST_BEGIN (0 without
    ''' one) and REST_END = REST_BEGIN + in - out, kept in F664_4_PERIOD_R1 (and the balance row corrected or added, as the
    ''' form's return codes 30/40 tell), per operation code SUM_IN/SUM_OUT in F664_4_PERIOD_R1_KODOP; the period's earlier
    ''' results of the bank go first. Its exports (F664_4_PERIOD_R1_EXPORT*) read those tables. F664_4_CALC_R1 (monthly):
    ''' the same for the month (@YEAR, @MONTH) or its decade (@N_DEC 1-3: days 1-10, 11-20, 21 on), with the month's
    ''' opening balances of no type of account (F664_TUNER, TYPE_SCHET empty; not written back), kept in F664_4_R1 and
    ''' F664_4_R1_KODOP, read by F664_4_R1_EXPORT*.</summary>
    Private Function PeriodSectionI(args As List(Of SqlArg), monthly As Boolean) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim bank = Normal(passed("BANK_ID"))
        Dim first, last As Date
        If monthly Then
            Dim decade = If(passed.ContainsKey("N_DEC") AndAlso Not TypeOf passed("N_DEC") Is DBNull AndAlso TdsType.ToText(passed("N_DEC")).Trim() <> "", CInt(Amount(passed("N_DEC"))), 0)
            first = New Date(CInt(Amount(passed("YEAR"))), CInt(Amount(passed("MONTH"))), 1)
            last = first.AddMonths(1).AddDays(-1)
            If decade > 0 Then first = first.AddDays(10 * (decade - 1)) : If decade < 3 Then last = first.AddDays(9)
        Else
            first = TdsType.ToDate(passed("D_BEG")).Date : last = TdsType.ToDate(passed("D_END")).Date
        End If
        Dim kept = If(monthly, "F664_4_R1", "F664_4_PERIOD_R1"), tuner = If(monthly, "F664_TUNER", "F664_PERIOD_TUNER")
        Dim ofBank = Function(r As Dictionary(Of String, Object)) TypeOf Cell(r, "BANK_ID") Is DBNull OrElse Normal(Cell(r, "BANK_ID")) = bank
        Dim dated = Function(r As Dictionary(Of String, Object), c As String) TypeOf Cell(r, c) Is Date OrElse TypeOf Cell(r, c) Is String AndAlso TdsType.ToText(Cell(r, c)).Trim() <> ""
        Dim payments As Table = Nothing, balances As Table = Nothing, results As Table = Nothing, codes As Table = Nothing
        If Not tables.TryGetValue("OPLATA", payments) Then payments = New Table()
        If Not tables.TryGetValue(tuner, balances) Then balances = New Table()
        If Not tables.TryGetValue(kept, results) Then results = New Table()
        If Not tables.TryGetValue(kept & "_KODOP", codes) Then codes = New Table()
        Dim paid = payments.Rows.Where(Function(r) ofBank(r) AndAlso dated(r, "D_REFER") AndAlso TdsType.ToDate(Cell(r, "D_REFER")).Date >= first AndAlso
                                           TdsType.ToDate(Cell(r, "D_REFER")).Date <= last AndAlso TdsType.ToText(Cell(r, "KODOP")).Trim() <> "" AndAlso
                                           TdsType.ToText(Cell(r, "VALP")).Trim() <> "").ToList()
        Dim ofMonth = Function(r As Dictionary(Of String, Object)) Normal(Cell(r, "YEAR")) = Normal(passed("YEAR")) AndAlso Normal(Cell(r, "MONTH")) = Normal(passed("MONTH"))
        Dim own = balances.Rows.Where(Function(r) ofBank(r) AndAlso If(monthly, ofMonth(r) AndAlso TdsType.ToText(Cell(r, "TYPE_SCHET")).Trim() = "",
                                          dated(r, "D_BEG") AndAlso TdsType.ToDate(Cell(r, "D_BEG")).Date = first AndAlso dated(r, "D_END") AndAlso TdsType.ToDate(Cell(r, "D_END")).Date = last)).ToList()
        Dim currencies = own.Select(Function(r) TdsType.ToText(Cell(r, "KVAL")).Trim()).Concat(paid.Select(Function(r) TdsType.ToText(Cell(r, "VALP")).Trim())).
                             Where(Function(v) v <> "").Distinct().OrderBy(Function(v) v, StringComparer.Ordinal).ToList()
        Dim period = Function(r As Dictionary(Of String, Object)) ofBank(r) AndAlso If(monthly, ofMonth(r), dated(r, "D_BEG") AndAlso TdsType.ToDate(Cell(r, "D_BEG")).Date = first)
        ' The keys of a result row: the period's dates, or the month and decade.
        Dim keyed = Function(values As Dictionary(Of String, Object))
                        If monthly Then
                            values("YEAR") = passed("YEAR") : values("MONTH") = passed("MONTH") : values("N_DEC") = If(passed.ContainsKey("N_DEC"), passed("N_DEC"), DBNull.Value)
                        Else
                            values("D_BEG") = first : values("D_END") = last
                        End If
                        Return values
                    End Function
        results.Rows.RemoveAll(Function(r) period(r))
        codes.Rows.RemoveAll(Function(r) period(r))
        Dim sums = Function(rows As IEnumerable(Of Dictionary(Of String, Object)), directions As String()) rows.Where(Function(r) directions.Contains(Normal(Cell(r, "DIRECTION")))).Sum(Function(r) Amount(Cell(r, "SUMP")))
        Dim credit = {"1", "7", "8"}, debit = {"2", "9", "0"}
        For Each kval In currencies
            Dim ofCurrency = paid.Where(Function(r) TdsType.ToText(Cell(r, "VALP")).Trim() = kval).ToList()
            Dim balance = own.FirstOrDefault(Function(r) TdsType.ToText(Cell(r, "KVAL")).Trim() = kval)
            Dim restBegin = If(balance Is Nothing, 0D, Amount(Cell(balance, "REST_BEGIN")))
            Dim restEnd = restBegin + sums(ofCurrency, credit) - sums(ofCurrency, debit)
            If monthly Then
            ElseIf balance Is Nothing Then
                AddRow("F664_PERIOD_TUNER", balances, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                    {"BANK_ID", passed("BANK_ID")}, {"D_BEG", first}, {"D_END", last}, {"KVAL", kval}, {"REST_BEGIN", 0D}, {"REST_END", restEnd}})
            Else
                balance("REST_END") = restEnd : AddColumn(balances, "REST_END")
            End If
            AddRow(kept, results, keyed(New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                {"BANK_ID", passed("BANK_ID")}, {"KVAL", kval}, {"NAMEV", Lookup("VALW", "KOD", kval, "NAMEV")},
                {"REST_BEGIN", restBegin}, {"REST_END", restEnd}, {"TOTAL_SUM_OUT", sums(ofCurrency, debit)}, {"TOTAL_SUM_IN", sums(ofCurrency, credit)}}))
            For Each code In ofCurrency.GroupBy(Function(r) TdsType.ToText(Cell(r, "KODOP")).Trim()).OrderBy(Function(g) g.Key, StringComparer.Ordinal)
                AddRow(kept & "_KODOP", codes, keyed(New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
                    {"BANK_ID", passed("BANK_ID")}, {"KVAL", kval}, {"KODOP", code.Key}, {"SUM_OUT", sums(code, debit)}, {"SUM_IN", sums(code, credit)}}))
            Next
        Next
        tables(kept) = results : tables(kept & "_KODOP") = codes : tables(tuner) = balances
        Save()
        Dim res = StatusAnswer(0)
        res.Outputs("RC") = 0
        Return res
    End Function

    ''' <summary>A *_FILL_PREVIOUS of a month (F664_TUNER_FILL_PREVIOUS: «Заполнить информацией из предыдущего отчётного
    ''' периода» of FrmTuner664) copies the bank's rows of the month before @YEAR, @MONTH (January's: December of the year
    ''' before) into that month, a row of the same key replaced; RC 30 (nothing found) when that month has none. Of a period
    ''' (F664_PERIOD_TUNER_FILL_PREVIOUS, Frm664_PeriodTuner): the rows of the period chosen, @D_BEG_PREV..@D_END_PREV, into
    ''' @D_BEG..@D_END.</summary>
    Private Function FilledFromPrevious(tableName As String, args As List(Of SqlArg)) As CallResult
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        Dim t As Table = Nothing
        Dim monthly = passed.ContainsKey("MONTH"), period = If(monthly, {"YEAR", "MONTH"}, {"D_BEG", "D_END"})
        Dim before = If(monthly, New Date(CInt(Amount(passed("YEAR"))), CInt(Amount(passed("MONTH"))), 1).AddMonths(-1), Nothing)
        Dim earlier = If(monthly, {CObj(before.Year), CObj(before.Month)}, {passed("D_BEG_PREV"), passed("D_END_PREV")})
        Dim rows = If(tables.TryGetValue(tableName, t), t.Rows.Where(Function(r) Normal(Cell(r, "BANK_ID")) = Normal(passed("BANK_ID")) AndAlso
                                                                            Normal(Cell(r, period(0))) = Normal(earlier(0)) AndAlso Normal(Cell(r, period(1))) = Normal(earlier(1))).ToList(), Nothing)
        If rows Is Nothing OrElse rows.Count = 0 Then Return StatusAnswer(30)
        For Each r In rows
            Dim copy As New Dictionary(Of String, Object)(r, StringComparer.OrdinalIgnoreCase)
            copy(period(0)) = passed(period(0)) : copy(period(1)) = passed(period(1))
            t.Rows.RemoveAll(Function(x) IsKeyRow(x, copy, keys(tableName)))
            AddRow(tableName, t, copy)
        Next
        Return StatusAnswer(0)
    End Function

    ''' <summary>F664_PERIOD_TUNER_SELECT_PREV (Frm664_RestSelect): the bank's periods with balances that begin before @D_BEG,
    ''' each once (D_BEG, D_END).</summary>
    Private Function EarlierPeriods(args As List(Of SqlArg)) As CallResult
        Dim rs As New ResultSet(), t As Table = Nothing, bank = Normal(Arg(args, "BANK_ID", 0)), start = ToDate(Arg(args, "D_BEG", 1))
        rs.Columns.AddRange({"D_BEG", "D_END"})
        If tables.TryGetValue("F664_PERIOD_TUNER", t) Then
            For Each p In t.Rows.Where(Function(r) Normal(Cell(r, "BANK_ID")) = bank AndAlso Not TypeOf Cell(r, "D_BEG") Is DBNull AndAlso ToDate(Cell(r, "D_BEG")) < start).
                                 GroupBy(Function(r) Normal(Cell(r, "D_BEG")) & Normal(Cell(r, "D_END"))).Select(Function(g) g.First()).OrderBy(Function(r) ToDate(Cell(r, "D_BEG")))
                rs.Rows.Add(New Object() {p("D_BEG"), Cell(p, "D_END")})
            Next
        End If
        Dim res As New CallResult()
        res.Sets.Add(rs)
        Return res
    End Function

    ''' <summary>F664_4_CALC_R1 with a @DATE_FIX (the 0409664 report of a month formed with «Зафиксировать состояние
    ''' отчётности»: Frm664, Frm664_KLIKO) records the fix in the journal the comparison of earlier periods lists
    ''' (F664_4_R1_FIX, Frm664CalcAmountPrevMonth): bank, year, month, the time, the user (UID, FIO his name, N_SET his
    ''' net number), not deleted. The calculation then goes on as usual.</summary>
    Private Sub FixedReport(args As List(Of SqlArg))
        Dim passed = args.Where(Function(a) Not a.Name.StartsWith("#")).ToDictionary(Function(a) a.Name, Function(a) a.Value, StringComparer.OrdinalIgnoreCase)
        If Not passed.ContainsKey("DATE_FIX") OrElse TypeOf passed("DATE_FIX") Is DBNull OrElse TdsType.ToText(passed("DATE_FIX")).Trim() = "" Then Return
        Dim journal As Table = Nothing
        If Not tables.TryGetValue("F664_4_R1_FIX", journal) Then journal = New Table()
        Dim uid = If(passed.ContainsKey("UID"), passed("UID"), DBNull.Value)
        AddRow("F664_4_R1_FIX", journal, New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase) From {
            {"BANK_ID", passed("BANK_ID")}, {"UID", uid}, {"MARK", False}, {"DATE_FIX", TdsType.ToDate(passed("DATE_FIX"))}, {"YEAR", passed("YEAR")},
            {"MONTH", passed("MONTH")}, {"N_SET", Lookup("USERS", "UID", uid, "NSET")}, {"FIO", Lookup("USERS", "UID", uid, "NAME")}, {"DEL_FLAG", False}})
    End Sub

End Class
