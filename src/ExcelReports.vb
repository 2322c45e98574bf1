' Builds three Excel reports from stored-procedure results on a background thread while a modal
' progress form waits in front of the caller. Each public Excel_ method packs its arguments into
' an ordered List(Of Object), starts a new BackgroundWorker with a report key and shows a progress
' form. wTransfer_DoWork sends the key to the matching private builder. The builder reads the list
' by position, queries the database, copies an embedded workbook template to disk, fills it
' through late-bound Excel automation and returns the file path, "-1" for no data, or "" with
' error text. wTransfer_RunWorkerCompleted turns that result into a message, opens the file and
' closes the form. The two module fields are replaced on every call, and each public method's Add
' order must match the indexes its builder reads.
Imports System.IO
Imports BCCAS

Module ExcelReports

    ''' <summary>
    ''' Recreated by every public export method before it starts, so each run gets a fresh worker
    ''' with its own DoWork and RunWorkerCompleted handlers attached.
    ''' </summary>
    Private wExportExcel As System.ComponentModel.BackgroundWorker
    ''' <summary>
    ''' Progress dialog shown modally by the public methods; the completion handler sets its
    ''' DialogResult, then closes and disposes whatever form this field holds at that moment.
    ''' </summary>
    Private frmProc As FrmProcess

    ''' <summary>
    ''' Runs on the worker thread. e.Argument is the two-element array built by a public method: the
    ''' report key, then the parameter list. The result becomes {0, text} whenever the builder
    ''' returns a non-empty string, including "-1" for no data, and {10, error text} when it returns
    ''' an empty string.
    ''' </summary>
    Private Sub wTransfer_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)

        Dim Worker As System.ComponentModel.BackgroundWorker = CType(sender, System.ComponentModel.BackgroundWorker)
        ' Late-bound indexing into the Object argument; index 0 must be one of the three keys
        ' handled below and index 1 the list in the order that builder expects.
        Dim ProcessKey As String = e.Argument(0)
        Dim Params As List(Of Object) = e.Argument(1)

        Dim res As String = ""
        Dim errstr As String = ""

        ' A key that matches no case leaves res and errstr empty, so the result becomes status 10
        ' with an empty error text.
        Select Case ProcessKey
            Case "OTCHET_PD"
                res = PD_OTCHET(Params, errstr)
            Case "OTCHET_OPLATA"
                res = OPLATA_OTCHET(Params, errstr)
            Case "OTCHET_UK_PROLONG"
                res = UK_PROLONG_OTCHET(Params, errstr)
        End Select

        ' Builders signal failure only by returning an empty string; at the same time they fill
        ' errstr through their ByRef parameter, so the two always travel together.
        If res.Length > 0 Then
            e.Result = {0, res}
        Else
            e.Result = {10, errstr}
        End If
        ' Forces a collection and waits for finalizers so the COM wrappers left from Excel
        ' automation are released on this thread before it finishes.
        GC.Collect()
        GC.WaitForPendingFinalizers()

    End Sub

    ''' <summary>
    ''' Runs after DoWork ends, on the thread that created the worker. If DoWork itself threw,
    ''' e.Error is set and e.Result must not be read, so the code falls back to status 10 and uses
    ''' the exception text as the message detail.
    ''' </summary>
    Private Sub wTransfer_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' e.Result(0) is a late-bound index into the Object array that DoWork stored.
        Dim ResExecute As Integer = If(e.Error Is Nothing, CInt(e.Result(0)), 10)
        Dim ResFile As String = If(e.Error Is Nothing, e.Result(1).ToString, e.Error.ToString)

        ' Status 0 with "-1" means the query found no rows; status 0 with any other text is the
        ' path of the saved workbook, which is shown to the user.
        If ResExecute = 0 Then
            ' Успешное выполнение
            If ResFile = "-1" Then
                'Нет данных по условию отбора
                Message.Information("Данных по условиям отбора не найдено.", "Экспорт инфрмации в Excel")
            Else
                Message.Information("Экспорт информации выполнен.", "Экспорт инфрмации в Excel")
                VK.ShowByViewerFromReestr(ResFile, IntPtr.Zero, False)
            End If
        Else
            ' Ошибка выполнения
            Message.Error("Экспорт информации не выполнен.",
                        ResFile,
                        "Экспорт инфрмации в Excel")
        End If
        ' When the export is started from the UI thread, completion is queued to that thread and
        ' only runs once ShowDialog starts pumping messages, so frmProc already holds this run's
        ' form. Setting DialogResult ends the modal loop that keeps the public method waiting.
        If Not (frmProc Is Nothing) Then
            frmProc.DialogResult = DialogResult.OK
            frmProc.Close()
            frmProc.Dispose()
        End If


    End Sub

#Region "Excel Отчет по ПС"

    ''' <summary>
    ''' Entry point for the PD report. The order of the Params.Add calls fixes the indexes PD_OTCHET
    ''' reads, 0 to 12, so adding or moving an argument means changing both places. FileName is a
    ''' path without extension; empty means a timestamped temp file.
    ''' </summary>
    Public Sub Excel_PD_OTCHET(ByVal RESIDENT_ID As Integer, ByVal DOG_ID As Integer,
                               ByVal PS_ID As Integer, ByVal sKODD As String,
                               ByVal sD_DOC_S As String, ByVal sD_DOC_PO As String, ByVal sVALP As String,
                               ByVal sDIRECTION As String, ByVal sFLAG_NO_PS As String,
                               ByVal sFLAG_NO_SPR As String, GROUP_ID As Integer, ByVal PR1_DU As Boolean,
                               Optional ByVal FileName As String = "")

        Dim Params As New List(Of Object)
        Params.Add(RESIDENT_ID)
        Params.Add(DOG_ID)
        Params.Add(PS_ID)
        Params.Add(sKODD)
        Params.Add(sD_DOC_S)
        Params.Add(sD_DOC_PO)
        Params.Add(sVALP)
        Params.Add(sDIRECTION)
        Params.Add(sFLAG_NO_PS)
        Params.Add(sFLAG_NO_SPR)
        Params.Add(GROUP_ID)
        Params.Add(PR1_DU)
        Params.Add(FileName)

        ' RunWorkerAsync returns at once; the modal ShowDialog below is what keeps this method
        ' from returning until the completion handler closes the form.
        wExportExcel = New System.ComponentModel.BackgroundWorker
        AddHandler wExportExcel.DoWork, AddressOf wTransfer_DoWork
        AddHandler wExportExcel.RunWorkerCompleted, AddressOf wTransfer_RunWorkerCompleted
        wExportExcel.RunWorkerAsync(New Object() {"OTCHET_PD", Params})

        frmProc = New FrmProcess("Экспорт информации ПД в Excel", 0, False)
        frmProc.ShowDialog()

    End Sub

    ''' <summary>
    ''' Builds the PD report on the worker thread. It runs a detail query for sheet 1 and a totals
    ''' query for sheet 2, then fills a copy of the template. It returns the saved .xlsx path, "-1"
    ''' when the detail query returns no rows, or "" with sErr set on any exception.
    ''' </summary>
    Private Function PD_OTCHET(ByVal Params As List(Of Object), ByRef sErr As String) As String

        Dim Res As String = ""
        Dim oExcelApp As Object = Nothing
        Try

            ' ================================================================
            Dim RESIDENT_ID As Integer = DirectCast(Params(0), Integer)
            ' Indexes match the Add order in Excel_PD_OTCHET; DirectCast needs the boxed values to
            ' be exactly Integer or Boolean, and any mismatch throws into the Catch below.
            Dim DOG_ID As Integer = DirectCast(Params(1), Integer)
            Dim PS_ID As Integer = DirectCast(Params(2), Integer)
            Dim sKODD As String = Params(3).ToString
            Dim sD_DOC_S As String = Params(4).ToString
            Dim sD_DOC_PO As String = Params(5).ToString
            Dim sVALP As String = Params(6).ToString
            Dim sDIRECTION As String = Params(7).ToString
            Dim sFLAG_NO_PS As String = Params(8).ToString
            Dim sFLAG_NO_SPR As String = Params(9).ToString
            Dim GROUP_ID As Integer = DirectCast(Params(10), Integer)
            Dim PR1_DU As Boolean = DirectCast(Params(11), Boolean)
            Dim FileName As String = Params(12).ToString


            Dim dtData As New DataTable
            Dim dtItogi As New DataTable
            ' Выбираем информацию из БД
            Dim SQLQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("SPR_CONFIRM_SELECT_PD_OTCHET", CommandType.StoredProcedure)
            ' Zero or empty arguments are sent as DBNull so the procedure receives NULL for them.
            ' PS_ID tests for a negative value instead, so a PS_ID of 0 is passed on as the value
            ' 0.
            With SQLQuery.Parameters
                .AddWithValue("@NSET", Current.User.NSet)
                .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                .AddWithValue("@RESIDENT_ID", CType(If(RESIDENT_ID = 0, DBNull.Value, RESIDENT_ID), Object))
                .AddWithValue("@DOG_ID", CType(If(DOG_ID = 0, DBNull.Value, DOG_ID), Object))
                .AddWithValue("@PS_ID", CType(If(PS_ID < 0, DBNull.Value, PS_ID), Object))
                ' Date text must be in dd.MM.yyyy form for the converter; an empty string skips
                ' the conversion and sends NULL.
                .AddWithValue("@D_DOC_S", CType(If(sD_DOC_S.Length = 0, DBNull.Value, Common.Convert_DDdotMMdotYYYY_To_Date(sD_DOC_S)), Object))
                .AddWithValue("@D_DOC_PO", CType(If(sD_DOC_PO.Length = 0, DBNull.Value, Common.Convert_DDdotMMdotYYYY_To_Date(sD_DOC_PO)), Object))

                .AddWithValue("@FLAG_NO_PS", CType(If(sFLAG_NO_PS.Length = 0, DBNull.Value, CInt(sFLAG_NO_PS)), Object))
                ' Both an empty string and "-1" become NULL; any other text must parse as an
                ' integer, or CInt throws and the run ends in the Catch.
                .AddWithValue("@FLAG_NO_SPR", CType(If(sFLAG_NO_SPR.Length = 0 Or sFLAG_NO_SPR = "-1", DBNull.Value, CInt(sFLAG_NO_SPR)), Object))

                .AddWithValue("@KODD", CType(If(sKODD.Length <> 0, sKODD, DBNull.Value), Object))
                .AddWithValue("@VALP", CType(If(sVALP.Length <> 0, sVALP, DBNull.Value), Object))
                .AddWithValue("@DIRECTION", CType(If(sDIRECTION.Length <> 0, sDIRECTION, DBNull.Value), Object))
                .AddWithValue("@GROUP_ID", CType(If(GROUP_ID = 0, DBNull.Value, GROUP_ID), Object))
                ' The Boolean is sent as the text "*" when true and as NULL when false.
                .AddWithValue("@PR1_DU", CType(If(PR1_DU = True, "*", DBNull.Value), Object))
            End With

            ' ExecuteQuery reports its outcome through Status and Error. A status other than OK is
            ' turned into an exception here so the Catch handles it like any other failure.
            Dim SQLexec As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(SQLQuery)
            If SQLexec.Status = Security.ExecuteCommandStatus.OK Then
                ' An empty detail result returns "-1" before Excel is started; the Finally block
                ' still runs but finds no Excel instance to close.
                If SQLexec.DT.Rows.Count = 0 Then
                    ' нет данных по отбору
                    Return "-1"
                Else
                    dtData = SQLexec.DT

                    ' Reuses the same command and its filled parameter collection for the totals
                    ' procedure and only adds @PR_NOT_CALC, so the totals call receives every
                    ' filter the detail call received.
                    SQLQuery.CommandText = "OTCHET_SPR_CONFIRM_ITOGI"
                    SQLQuery.Parameters.AddWithValue("@PR_NOT_CALC", "*")
                    SQLexec = Security.Sql.ExecuteQuery(SQLQuery)
                    If SQLexec.Status = Security.ExecuteCommandStatus.OK Then
                        dtItogi = SQLexec.DT
                    Else
                        Throw New Exception("Ошибка чтения информации ПД (итоги)." & vbCrLf & SQLexec.Error.ToString)
                    End If
                End If
            Else
                ' Ошибка работы с БД
                Throw New Exception("Ошибка чтения информации ПД." & vbCrLf & SQLexec.Error.ToString)
            End If


            ' -------------------------------------------------------------------------------
            oExcelApp = CreateObject("Excel.Application")
            ' With alerts off Excel does not stop on prompts, such as when saving, while it runs
            ' without a user.
            oExcelApp.DisplayAlerts = False

            ' With no caller name the workbook goes to a temp file stamped to the second. With a
            ' name, underscores are appended until the name is free: if "report.xlsx" exists the
            ' result is "report_.xlsx", and if that exists too, "report__.xlsx".
            If FileName.Length = 0 Then
                Res = SpecialDirectory.CreateTempFile("PD_OTCHET_" & Format(Date.Now, "ddMMyyyyHHmmss") & ".xlsx")
            Else
                While File.Exists(FileName & ".xlsx")
                    FileName = FileName & "_"
                End While
                Res = FileName & ".xlsx"
            End If
            ' Writes the embedded template bytes to the chosen path, replacing any content there,
            ' and opens that copy, so the template resource itself is never changed.
            My.Computer.FileSystem.WriteAllBytes(Res, My.Resources.CONFIRM_DOC_OTCHET, False)
            oExcelApp.Workbooks.Open(Res)

            ' -------------------------------------
            ' Блок с общей и порядковой информацией
            Dim oSheet = oExcelApp.Workbooks(1).WorkSheets(1)
            ' Every cell written here is found through named ranges in the template, so those
            ' names must match the keys used in this method. The date range is added to the title
            ' only when both bounds are given; one bound alone leaves the plain title.
            oSheet.Range("REPORT_NAME").Value = "Список ПД" & If(sD_DOC_S.Length > 0 AndAlso sD_DOC_PO.Length > 0, " с датами с " & sD_DOC_S & " по " & sD_DOC_PO, "")
            oSheet.Range("REPORT_DATE").Value = Format(Common.gBaseDate, "dd.MM.yyyy")

            '' Колонка с клиентом банка, удалим если не нужна
            Dim COL_COUNT As Integer
            ' For a single client the client column is removed and the name is written once above
            ' the table instead. COL_COUNT equals the number of keys added to ReportColumns below:
            ' 17 with NAMER, 16 without.
            If RESIDENT_ID = 0 Then
                COL_COUNT = 17
            Else
                COL_COUNT = 16
                ' Deleting column 1 shifts every later column, and the named ranges in them, one
                ' column to the left.
                oSheet.Columns(1).Delete()
                ' The N_PS header is looked up after the deletion; the label goes two rows above
                ' it, and the client name is taken from the first data row.
                oSheet.Cells(oSheet.Range("N_PS").Row - 2, 1).Value = "Клиент Банка:"
                oSheet.Cells(oSheet.Range("N_PS").Row - 2, 2).Value = dtData.Rows(0)("NAMER").ToString
            End If

            '' Список колонок (отличается для один/все клиенты банка)
            Dim ReportColumns As New Dictionary(Of String, Integer)
            ' Each named column minus 1 gives a zero-based index into arr, whose column 0 is sheet
            ' column A. The indexes are read after any deletion, so they already match the shifted
            ' layout. NAMER is looked up only when its column was kept.
            If RESIDENT_ID = 0 Then
                ReportColumns.Add("NAMER", oSheet.Range("NAMER").Column - 1)
            End If
            ReportColumns.Add("N_PS", oSheet.Range("N_PS").Column - 1)
            ReportColumns.Add("N_KONTR", oSheet.Range("N_KONTR").Column - 1)
            ReportColumns.Add("D_PRED", oSheet.Range("D_PRED").Column - 1)
            ReportColumns.Add("D_PRED_BANK", oSheet.Range("D_PRED_BANK").Column - 1)
            ReportColumns.Add("SPR_ID", oSheet.Range("SPR_ID").Column - 1)
            ReportColumns.Add("NPP", oSheet.Range("NPP").Column - 1)
            ReportColumns.Add("KODD", oSheet.Range("KODD").Column - 1)
            ReportColumns.Add("DIRECTION", oSheet.Range("DIRECTION").Column - 1)
            ReportColumns.Add("D_DOC", oSheet.Range("D_DOC").Column - 1)
            ReportColumns.Add("N_GTD", oSheet.Range("N_GTD").Column - 1)
            ReportColumns.Add("KOR", oSheet.Range("KOR").Column - 1)
            ReportColumns.Add("PR_NOT_CALC", oSheet.Range("PR_NOT_CALC").Column - 1)
            ReportColumns.Add("VALP", oSheet.Range("VALP").Column - 1)
            ReportColumns.Add("SUMP", oSheet.Range("SUMP").Column - 1)
            ReportColumns.Add("VALK", oSheet.Range("VALK").Column - 1)
            ReportColumns.Add("SUMK", oSheet.Range("SUMK").Column - 1)

            ' Основной блок данных
            Dim iFirstRow As Integer = oSheet.Range("N_PS").Row + 3
            ' The template holds one formatted data row three rows below the N_PS header. For n
            ' rows that row is copied and n-1 copies are inserted at it. With n = 5 and the header
            ' on row 10, rows 13:16 are inserted, which leaves rows 13 to 17 formatted. A single
            ' row needs no insert.
            If dtData.Rows.Count > 1 Then
                ' Копируем строку
                oSheet.Rows(iFirstRow).Copy()
                ' Добавляем строки на нужное количество - 1
                oSheet.Rows(iFirstRow.ToString & ":" & (iFirstRow + dtData.Rows.Count - 2).ToString).Insert(-4121)
            End If
            ' The empty filter keeps every row; sorting is by client, PD number, document date
            ' newest first, then PD_ID.
            Dim dr() As DataRow = dtData.Select("", "NAMER, N_PS, D_DOC DESC, PD_ID")
            ' VB array bounds are upper limits, so this array is (rows+1) by (COL_COUNT+1); the
            ' Resize below writes only the first rows by COL_COUNT part to the sheet.
            Dim arr(dr.Length, COL_COUNT) As Object
            For row As Integer = 0 To dr.Length - 1
                With dr(row)
                    If RESIDENT_ID = 0 Then
                        arr(row, ReportColumns("NAMER")) = .Item("NAMER").ToString
                    End If
                    arr(row, ReportColumns("N_PS")) = .Item("N_PS").ToString
                    ' Contract text is built only when N_KONTR is present, in the form "№
                    ' <N_KONTR> от <D_KONTR as dd.MM.yyyy> с <NAMEP>"; otherwise the cell is left
                    ' blank.
                    arr(row, ReportColumns("N_KONTR")) = If(.Item("N_KONTR").ToString.Length = 0, "", "№ " & .Item("N_KONTR").ToString & " от " & Format(.Item("D_KONTR"), "dd.MM.yyyy") & " с " & .Item("NAMEP").ToString)
                    ' ToString of DBNull is empty, so this length test gives null dates an empty
                    ' cell and sends only real values through Format.
                    arr(row, ReportColumns("D_PRED")) = If(.Item("D_PRED").ToString.Length > 0, Format(.Item("D_PRED"), "dd.MM.yyyy"), "")
                    arr(row, ReportColumns("D_PRED_BANK")) = If(.Item("D_PRED_BANK").ToString.Length > 0, Format(.Item("D_PRED_BANK"), "dd.MM.yyyy"), "")
                    arr(row, ReportColumns("SPR_ID")) = .Item("SPR_ID")
                    arr(row, ReportColumns("NPP")) = .Item("NPP")
                    arr(row, ReportColumns("KODD")) = .Item("KODD").ToString
                    arr(row, ReportColumns("DIRECTION")) = .Item("DIRECTION").ToString
                    arr(row, ReportColumns("D_DOC")) = If(.Item("D_DOC").ToString.Length > 0, Format(.Item("D_DOC"), "dd.MM.yyyy"), "")
                    arr(row, ReportColumns("N_GTD")) = .Item("N_GTD").ToString
                    ' Appends the correction number in parentheses when present, so KOR "1" with
                    ' N_KOR "3" becomes "1(3)".
                    arr(row, ReportColumns("KOR")) = .Item("KOR").ToString & If(.Item("N_KOR").ToString.Length > 0, "(" & .Item("N_KOR").ToString & ")", "")
                    arr(row, ReportColumns("PR_NOT_CALC")) = .Item("PR_NOT_CALC").ToString
                    arr(row, ReportColumns("VALP")) = .Item("VALP").ToString
                    ' Amounts are stored as raw values rather than text so Excel keeps them
                    ' numeric.
                    arr(row, ReportColumns("SUMP")) = .Item("SUMP")
                    arr(row, ReportColumns("VALK")) = .Item("VALK").ToString
                    arr(row, ReportColumns("SUMK")) = .Item("SUMK")
                End With
            Next
            ' One bulk assignment of the 2-D array starting at column A of the first data row, in
            ' place of one COM call per cell.
            oSheet.Range("A" & iFirstRow.ToString()).Resize(dr.Length, COL_COUNT).Value = arr


            ' --------------------------------------------------
            ' Блок с информацией об итогах
            oSheet = oExcelApp.Workbooks(1).WorkSheets(2)
            ' The dictionary is reused for the totals sheet. That layout has three columns, and
            ' its first data row lies directly under the KODVAL header.
            ReportColumns.Clear()
            ReportColumns.Add("KODVAL", oSheet.Range("KODVAL").Column - 1)
            ReportColumns.Add("SUMMA_VALP", oSheet.Range("SUMMA_VALP").Column - 1)
            ReportColumns.Add("SUMMA_VALK", oSheet.Range("SUMMA_VALK").Column - 1)

            ' Same copy-and-insert step as sheet 1, with the template row at KODVAL row + 1. With
            ' KODVAL on row 4 and 3 totals rows, rows 5:6 are inserted and the data fills rows 5
            ' to 7.
            If dtItogi.Rows.Count > 1 Then
                oSheet.Rows(oSheet.Range("KODVAL").Row + 1).Copy()
                oSheet.Rows((oSheet.Range("KODVAL").Row + 1).ToString & ":" & (oSheet.Range("KODVAL").Row + 1 + dtItogi.Rows.Count - 2).ToString).Insert(-4121)
            End If
            ' Totals are written in the order the procedure returns them, without sorting; the
            ' array is sized (rows+1) by 4 and only rows by 3 of it is written.
            Dim arr2(dtItogi.Rows.Count, 3) As Object
            For row As Integer = 0 To dtItogi.Rows.Count - 1
                With dtItogi.Rows(row)
                    arr2(row, ReportColumns("KODVAL")) = .Item("KODVAL").ToString
                    arr2(row, ReportColumns("SUMMA_VALP")) = .Item("SUMMA_VALP")
                    arr2(row, ReportColumns("SUMMA_VALK")) = .Item("SUMMA_VALK")
                End With
            Next
            oSheet.Range("A" & (oSheet.Range("KODVAL").Row + 1).ToString).Resize(dtItogi.Rows.Count, 3).Value = arr2


            ' -----------------------------------------------
            ' переходим на лист данных  и сохраняем результаты
            oExcelApp.Workbooks(1).WorkSheets(1).Activate()

            ' Sheet 1 is activated before saving so the file opens on the data sheet. Setting
            ' oExcelApp to Nothing afterwards tells the Finally block that Excel is already
            ' released.
            oExcelApp.Workbooks(1).Save()
            oExcelApp.Workbooks(1).Close()
            oExcelApp.Quit()
            oExcelApp.DisplayAlerts = True
            oExcelApp = Nothing
            ' -------------------------------------------------


        Catch ex As Exception
            ' sErr carries the full exception text back to DoWork, which shows it as the error
            ' detail when the return value is empty.
            sErr = ex.ToString

            ' When Excel was started, any open workbook is saved and closed and Excel quits. The
            ' partly filled file is then deleted, and a failed delete is ignored.
            If Not oExcelApp Is Nothing Then
                ' Workbooks.Count is checked because the failure may come before Open succeeded.
                If oExcelApp.Workbooks.Count > 0 Then
                    oExcelApp.Workbooks(1).Save()
                    oExcelApp.Workbooks(1).Close()
                End If
                oExcelApp.Quit()
                oExcelApp.DisplayAlerts = True
                oExcelApp = Nothing

                If File.Exists(Res) Then
                    Try
                        File.Delete(Res)
                    Catch ex2 As Exception

                    End Try
                End If
            End If

            ' The empty string marks failure; the Finally block still runs before this value
            ' reaches DoWork.
            Return ""
        Finally
            ' The success path and the Catch both set oExcelApp to Nothing after quitting, so this
            ' branch acts only if one of them stopped before that assignment.
            If Not oExcelApp Is Nothing Then
                If oExcelApp.Workbooks.Count > 0 Then oExcelApp.Workbooks(1).Close()

                oExcelApp.Quit()
                oExcelApp.DisplayAlerts = True
                oExcelApp = Nothing
            End If
            ' Runs on every exit, including the early "-1" return, so leftover COM wrappers are
            ' finalized before the worker thread finishes.
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Try


        ' Reached only when the Try block completes normally, with Res holding the saved path.
        Return Res
    End Function

#End Region
#Region "Отчет по зачислению средств в оплату ПС - ДУ"
    ''' <summary>
    ''' Entry point for the payments report. As with the PD report, the Add order below defines the
    ''' indexes OPLATA_OTCHET reads, here 0 to 22 with FileName last.
    ''' </summary>
    Public Sub Excel_OPLATA_OTCHET(ByVal pRESIDENT_ID As Integer, ByVal pDOG_ID As Integer, ByVal pPS_ID As Integer, _
                                 ByVal pN_PS As String, ByVal pDIRECTION As String, ByVal pVALP As String, _
                                 ByVal pKODOP_S As String, ByVal pKODOP_PO As String, ByVal pTYPE As String, _
                                 ByVal pTYPE_99010 As String, ByVal pNPP_S As String, ByVal pNPP_PO As String, _
                                 ByVal pD_REFER_S As String, ByVal pD_REFER_PO As String, ByVal pKODS As String, _
                                 ByVal pKODS_IN_BANK As String, ByVal pFLAG_BANK As String, ByVal pFLAG_PS As String, _
                                 ByVal pN_SCHET As String, ByVal pVID_KONTR As String, ByVal pSWIFT As String, _
                                 ByVal pGROUP_ID As Integer, Optional ByVal FileName As String = "")

        Dim Params As New List(Of Object)
        Params.Add(pRESIDENT_ID)
        Params.Add(pDOG_ID)
        Params.Add(pPS_ID)
        Params.Add(pN_PS)
        Params.Add(pDIRECTION)
        Params.Add(pVALP)
        Params.Add(pKODOP_S)
        Params.Add(pKODOP_PO)
        Params.Add(pTYPE)
        Params.Add(pTYPE_99010)
        Params.Add(pNPP_S)
        Params.Add(pNPP_PO)
        Params.Add(pD_REFER_S)
        Params.Add(pD_REFER_PO)
        Params.Add(pKODS)
        Params.Add(pKODS_IN_BANK)
        Params.Add(pFLAG_BANK)
        Params.Add(pFLAG_PS)
        Params.Add(pN_SCHET)
        Params.Add(pVID_KONTR)
        Params.Add(pSWIFT)
        Params.Add(pGROUP_ID)
        Params.Add(FileName)

        wExportExcel = New System.ComponentModel.BackgroundWorker
        AddHandler wExportExcel.DoWork, AddressOf wTransfer_DoWork
        AddHandler wExportExcel.RunWorkerCompleted, AddressOf wTransfer_RunWorkerCompleted
        wExportExcel.RunWorkerAsync(New Object() {"OTCHET_OPLATA", Params})

        frmProc = New FrmProcess("Экспорт информации платежей в Excel", 0, False)
        frmProc.ShowDialog()

    End Sub

    ''' <summary>
    ''' Builds the payments report. A detail query fills sheet 1 and a totals query fills sheet 2,
    ''' using the same template steps and the same return contract as the PD report: path, "-1", or
    ''' "" with sErr.
    ''' </summary>
    Private Function OPLATA_OTCHET(ByVal Params As List(Of Object), ByRef sErr As String) As String
        Dim Res As String = ""
        Dim oExcelApp As Object = Nothing
        Try


            ' ================================================================
            Dim pRESIDENT_ID As Integer = DirectCast(Params(0), Integer)
            Dim pDOG_ID As Integer = DirectCast(Params(1), Integer)
            Dim pPS_ID As Integer = DirectCast(Params(2), Integer)
            ' Declared As Object, so the .Length calls below are late-bound and resolve on the
            ' string at run time.
            Dim pN_PS As Object = Params(3).ToString
            Dim pDIRECTION As Object = Params(4).ToString
            Dim pVALP As Object = Params(5).ToString
            Dim pKODOP_S As Object = Params(6).ToString
            Dim pKODOP_PO As Object = Params(7).ToString
            Dim pTYPE As Object = Params(8).ToString
            Dim pTYPE_99010 As Object = Params(9).ToString
            Dim pNPP_S As Object = Params(10).ToString
            Dim pNPP_PO As Object = Params(11).ToString
            Dim pD_REFER_S As Object = Params(12).ToString
            Dim pD_REFER_PO As Object = Params(13).ToString
            Dim pKODS As Object = Params(14).ToString
            Dim pKODS_IN_BANK As Object = Params(15).ToString
            Dim pFLAG_BANK As Object = Params(16).ToString
            Dim pFLAG_PS As Object = Params(17).ToString
            Dim pN_SCHET As Object = Params(18).ToString
            Dim pVID_KONTR As Object = Params(19).ToString
            Dim pSWIFT As Object = Params(20).ToString
            Dim pGROUP_ID As Integer = DirectCast(Params(21), Integer)
            Dim FileName As String = Params(22).ToString


            ' Assigned only from successful query results; every path that would leave them unset
            ' returns or throws before they are read.
            Dim dtData, dtItogi As DataTable
            ' Выбираем информацию из БД
            Dim SQLQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("OPLATA_SELECT_FOR_OTCHET", CommandType.StoredProcedure)
            With SQLQuery.Parameters
                .AddWithValue("@NSET", Current.User.NSet)
                .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                .AddWithValue("@RESIDENT_ID", CType(If(pRESIDENT_ID = 0, DBNull.Value, pRESIDENT_ID), Object))
                .AddWithValue("@DOG_ID", CType(If(pDOG_ID = 0, DBNull.Value, pDOG_ID), Object))
                ' Here a PS_ID of 0 becomes NULL, unlike the PD report, which tests for a negative
                ' value. pN_PS is not sent to this procedure, only to the totals call below.
                .AddWithValue("@PS_ID", CType(If(pPS_ID = 0, DBNull.Value, pPS_ID), Object))
                .AddWithValue("@DIRECTION", CType(If(pDIRECTION.Length = 0, DBNull.Value, pDIRECTION), Object))
                .AddWithValue("@VALP", CType(If(pVALP.Length = 0, DBNull.Value, pVALP), Object))
                .AddWithValue("@KODOP_S", CType(If(pKODOP_S.Length = 0, DBNull.Value, pKODOP_S), Object))
                .AddWithValue("@KODOP_PO", CType(If(pKODOP_PO.Length = 0, DBNull.Value, pKODOP_PO), Object))
                .AddWithValue("@TYPE", CType(If(pTYPE.Length = 0, DBNull.Value, pTYPE), Object))
                .AddWithValue("@TYPE_99010", CType(If(pTYPE_99010.Length = 0, DBNull.Value, pTYPE_99010), Object))
                .AddWithValue("@NPP_S", CType(If(pNPP_S.Length = 0, DBNull.Value, pNPP_S), Object))
                .AddWithValue("@NPP_PO", CType(If(pNPP_PO.Length = 0, DBNull.Value, pNPP_PO), Object))
                ' Reference dates follow the same rule as the PD dates: dd.MM.yyyy text, or NULL
                ' when empty.
                .AddWithValue("@D_REFER_S", CType(If(pD_REFER_S.Length = 0, DBNull.Value, Common.Convert_DDdotMMdotYYYY_To_Date(pD_REFER_S)), Object))
                .AddWithValue("@D_REFER_PO", CType(If(pD_REFER_PO.Length = 0, DBNull.Value, Common.Convert_DDdotMMdotYYYY_To_Date(pD_REFER_PO)), Object))
                .AddWithValue("@KODS", CType(If(pKODS.Length = 0, DBNull.Value, pKODS), Object))
                .AddWithValue("@KODS_IN_BANK", CType(If(pKODS_IN_BANK.Length = 0, DBNull.Value, pKODS_IN_BANK), Object))
                .AddWithValue("@FLAG_BANK", CType(If(pFLAG_BANK.Length = 0, DBNull.Value, pFLAG_BANK), Object))
                .AddWithValue("@FLAG_PS", CType(If(pFLAG_PS.Length = 0, DBNull.Value, pFLAG_PS), Object))
                .AddWithValue("@N_SCHET", CType(If(pN_SCHET.Length = 0, DBNull.Value, pN_SCHET), Object))
                .AddWithValue("@VID_KONTR", CType(If(pVID_KONTR.Length = 0, DBNull.Value, pVID_KONTR), Object))
                .AddWithValue("@SWIFT", CType(If(pSWIFT.Length = 0, DBNull.Value, pSWIFT), Object))
                .AddWithValue("@GROUP_ID", CType(If(pGROUP_ID = 0, DBNull.Value, pGROUP_ID), Object))
            End With

            Dim SQLexec As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(SQLQuery)
            If SQLexec.Status = Security.ExecuteCommandStatus.OK Then
                If SQLexec.DT.Rows.Count = 0 Then
                    ' нет данных по отбору
                    Return "-1"
                Else
                    dtData = SQLexec.DT
                End If
            Else
                ' Ошибка работы с БД
                Throw New Exception("Ошибка чтения информации платежей." & vbCrLf & SQLexec.Error.ToString)
            End If

            ' The parameters are cleared and rebuilt because the totals set differs from the
            ' detail set: it takes @N_PS in place of @PS_ID, and pTYPE is sent as @TYPE_35.
            SQLQuery.CommandText = "ITOGI_OPLATA"
            SQLQuery.Parameters.Clear()
            With SQLQuery.Parameters
                .AddWithValue("@NSET", Current.User.NSet)
                .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                .AddWithValue("@RESIDENT_ID", CType(If(pRESIDENT_ID = 0, DBNull.Value, pRESIDENT_ID), Object))
                .AddWithValue("@DOG_ID", CType(If(pDOG_ID = 0, DBNull.Value, pDOG_ID), Object))
                .AddWithValue("@N_PS", CType(If(pN_PS.Length = 0, DBNull.Value, pN_PS), Object))
                .AddWithValue("@DIRECTION", CType(If(pDIRECTION.Length = 0, DBNull.Value, pDIRECTION), Object))
                .AddWithValue("@VALP", CType(If(pVALP.Length = 0, DBNull.Value, pVALP), Object))
                .AddWithValue("@KODOP_S", CType(If(pKODOP_S.Length = 0, DBNull.Value, pKODOP_S), Object))
                .AddWithValue("@KODOP_PO", CType(If(pKODOP_PO.Length = 0, DBNull.Value, pKODOP_PO), Object))
                .AddWithValue("@TYPE_35", CType(If(pTYPE.Length = 0, DBNull.Value, pTYPE), Object))
                .AddWithValue("@TYPE_99010", CType(If(pTYPE_99010.Length = 0, DBNull.Value, pTYPE_99010), Object))
                .AddWithValue("@NPP_S", CType(If(pNPP_S.Length = 0, DBNull.Value, pNPP_S), Object))
                .AddWithValue("@NPP_PO", CType(If(pNPP_PO.Length = 0, DBNull.Value, pNPP_PO), Object))
                .AddWithValue("@D_REFER_S", CType(If(pD_REFER_S.Length = 0, DBNull.Value, Common.Convert_DDdotMMdotYYYY_To_Date(pD_REFER_S)), Object))
                .AddWithValue("@D_REFER_PO", CType(If(pD_REFER_PO.Length = 0, DBNull.Value, Common.Convert_DDdotMMdotYYYY_To_Date(pD_REFER_PO)), Object))
                .AddWithValue("@KODS", CType(If(pKODS.Length = 0, DBNull.Value, pKODS), Object))
                .AddWithValue("@KODS_IN_BANK", CType(If(pKODS_IN_BANK.Length = 0, DBNull.Value, pKODS_IN_BANK), Object))
                .AddWithValue("@FLAG_BANK", CType(If(pFLAG_BANK.Length = 0, DBNull.Value, pFLAG_BANK), Object))
                .AddWithValue("@FLAG_PS", CType(If(pFLAG_PS.Length = 0, DBNull.Value, pFLAG_PS), Object))
                .AddWithValue("@N_SCHET", CType(If(pN_SCHET.Length = 0, DBNull.Value, pN_SCHET), Object))
                .AddWithValue("@VID_KONTR", CType(If(pVID_KONTR.Length = 0, DBNull.Value, pVID_KONTR), Object))
                .AddWithValue("@SWIFT", CType(If(pSWIFT.Length = 0, DBNull.Value, pSWIFT), Object))
                .AddWithValue("@GROUP_ID", CType(If(pGROUP_ID = 0, DBNull.Value, pGROUP_ID), Object))
            End With

            ' Unlike the detail query, an empty totals table is not treated as no data; the report
            ' is still built.
            SQLexec = Security.Sql.ExecuteQuery(SQLQuery)
            If SQLexec.Status = Security.ExecuteCommandStatus.OK Then
                dtItogi = SQLexec.DT
            Else
                Throw New Exception("Ошибка чтения информации платежей (итоги)." & vbCrLf & SQLexec.Error.ToString)
            End If

            '-------------------------------------------------------------------------------
            oExcelApp = CreateObject("Excel.Application")
            oExcelApp.DisplayAlerts = False

            If FileName.Length = 0 Then
                ' Same naming rules as the PD report; only the temp-file prefix differs.
                Res = SpecialDirectory.CreateTempFile("OPLATA_OTCHET_" & Format(Date.Now, "ddMMyyyyHHmmss") & ".xlsx")
            Else
                While File.Exists(FileName & ".xlsx")
                    FileName = FileName & "_"
                End While
                Res = FileName & ".xlsx"
            End If


            ' Copies the payments template resource to the chosen path before opening it.
            My.Computer.FileSystem.WriteAllBytes(Res, My.Resources.OPLATA_OTCHET, False)
            oExcelApp.Workbooks.Open(Res)

            ' -------------------------------------
            ' Блок с общей и порядковой информацией
            Dim oSheet = oExcelApp.Workbooks(1).WorkSheets(1)
            ' The title takes the reference-date bounds, again only when both are given.
            oSheet.Range("REPORT_NAME").Value = "Список платежей" & If(pD_REFER_S.Length > 0 AndAlso pD_REFER_PO.Length > 0, " с датами с " & pD_REFER_S & " по " & pD_REFER_PO, "")
            oSheet.Range("REPORT_DATE").Value = Format(Common.gBaseDate, "dd.MM.yyyy")

            ' Колонка с клиентом банка, удалим если не нужна
            Dim COL_COUNT As Integer
            ' Same single-client switch as the PD report; 17 and 16 again equal the number of keys
            ' added to ReportColumns below.
            If pRESIDENT_ID = 0 Then
                COL_COUNT = 17
            Else
                COL_COUNT = 16
                oSheet.Columns(1).Delete()
                oSheet.Cells(oSheet.Range("N_PS").Row - 2, 1).Value = "Клиент Банка:"
                oSheet.Cells(oSheet.Range("N_PS").Row - 2, 2).Value = dtData.Rows(0)("NAMER").ToString
            End If

            ' Список колонок (отличается для один/все клиенты банка)
            Dim ReportColumns As New Dictionary(Of String, Integer)
            ' Indexes are read after any deletion of column 1, so they match the shifted layout;
            ' NAMER is looked up only when its column was kept.
            If pRESIDENT_ID = 0 Then
                ReportColumns.Add("NAMER", oSheet.Range("NAMER").Column - 1)
            End If
            ReportColumns.Add("N_PS", oSheet.Range("N_PS").Column - 1)
            ReportColumns.Add("N_KONTR", oSheet.Range("N_KONTR").Column - 1)
            ReportColumns.Add("N_SCHET", oSheet.Range("N_SCHET").Column - 1)
            ReportColumns.Add("D_REFER", oSheet.Range("D_REFER").Column - 1)
            ReportColumns.Add("N_REFER", oSheet.Range("N_REFER").Column - 1)
            ReportColumns.Add("DIRECTION", oSheet.Range("DIRECTION").Column - 1)
            ReportColumns.Add("KODOP", oSheet.Range("KODOP").Column - 1)
            ReportColumns.Add("TYPE", oSheet.Range("TYPE").Column - 1)
            ReportColumns.Add("TYPE_99010", oSheet.Range("TYPE_99010").Column - 1)
            ReportColumns.Add("VALP", oSheet.Range("VALP").Column - 1)
            ReportColumns.Add("SUMP", oSheet.Range("SUMP").Column - 1)
            ReportColumns.Add("VALK", oSheet.Range("VALK").Column - 1)
            ReportColumns.Add("SUMK", oSheet.Range("SUMK").Column - 1)
            ReportColumns.Add("KODS", oSheet.Range("KODS").Column - 1)
            ReportColumns.Add("KODS_IN_BANK", oSheet.Range("KODS_IN_BANK").Column - 1)
            ReportColumns.Add("SWIFT", oSheet.Range("SWIFT").Column - 1)

            ' Основной блок данных
            Dim iFirstRow As Integer = oSheet.Range("N_PS").Row + 3
            ' Same row-copy step as the PD report: one template row three rows under the N_PS
            ' header, plus n-1 inserted copies for n rows.
            If dtData.Rows.Count > 1 Then
                ' Копируем строку
                oSheet.Rows(iFirstRow).Copy()
                ' Добавляем строки на нужное количество - 1
                oSheet.Rows(iFirstRow.ToString & ":" & (iFirstRow + dtData.Rows.Count - 2).ToString).Insert(-4121)
            End If
            ' Sorting is by client, PS number, reference date newest first, then OPL_ID.
            Dim dr() As DataRow = dtData.Select("", "NAMER, N_PS, D_REFER DESC, OPL_ID")
            ' Sized (rows+1) by 18; only rows by COL_COUNT is written by the Resize below.
            Dim arr(dr.Length, COL_COUNT) As Object
            For row As Integer = 0 To dr.Length - 1
                With dr(row)
                    If pRESIDENT_ID = 0 Then
                        arr(row, ReportColumns("NAMER")) = .Item("NAMER").ToString
                    End If
                    arr(row, ReportColumns("N_PS")) = .Item("N_PS").ToString
                    ' Same contract text as the PD report, left blank when N_KONTR is empty.
                    arr(row, ReportColumns("N_KONTR")) = If(.Item("N_KONTR").ToString.Length = 0, "", "№ " & .Item("N_KONTR").ToString & " от " & Format(.Item("D_KONTR"), "dd.MM.yyyy") & " с " & .Item("NAMEP").ToString)
                    arr(row, ReportColumns("N_SCHET")) = .Item("N_SCHET").ToString
                    arr(row, ReportColumns("D_REFER")) = If(.Item("D_REFER").ToString.Length > 0, Format(.Item("D_REFER"), "dd.MM.yyyy"), "")
                    arr(row, ReportColumns("N_REFER")) = .Item("N_REFER").ToString
                    arr(row, ReportColumns("DIRECTION")) = .Item("DIRECTION").ToString
                    arr(row, ReportColumns("KODOP")) = .Item("KODOP").ToString
                    arr(row, ReportColumns("TYPE")) = .Item("TYPE").ToString
                    arr(row, ReportColumns("TYPE_99010")) = .Item("TYPE_99010").ToString
                    arr(row, ReportColumns("VALP")) = .Item("VALP").ToString
                    arr(row, ReportColumns("SUMP")) = .Item("SUMP")
                    arr(row, ReportColumns("VALK")) = .Item("VALK").ToString
                    arr(row, ReportColumns("SUMK")) = .Item("SUMK")
                    arr(row, ReportColumns("KODS")) = .Item("KODS").ToString
                    arr(row, ReportColumns("KODS_IN_BANK")) = .Item("KODS_IN_BANK").ToString
                    arr(row, ReportColumns("SWIFT")) = .Item("SWIFT").ToString
                End With
            Next
            ' Bulk write of the detail block starting at column A of the first data row.
            oSheet.Range("A" & iFirstRow.ToString()).Resize(dr.Length, COL_COUNT).Value = arr

            ' --------------------------------------------------
            ' Блок с информацией об итогах
            oSheet = oExcelApp.Workbooks(1).WorkSheets(2)
            ' The payments totals sheet has seven columns, and its first data row is two rows
            ' under the KODVAL header, so both the insert and the write start at KODVAL row + 2.
            ' With KODVAL on row 4 and 3 totals rows, rows 6:7 are inserted and rows 6 to 8 are
            ' written.
            ReportColumns.Clear()
            ReportColumns.Add("KODVAL", oSheet.Range("KODVAL").Column - 1)
            ReportColumns.Add("NACH_VALP", oSheet.Range("NACH_VALP").Column - 1)
            ReportColumns.Add("SPIS_VALP", oSheet.Range("SPIS_VALP").Column - 1)
            ReportColumns.Add("RAZN_VALP", oSheet.Range("RAZN_VALP").Column - 1)
            ReportColumns.Add("NACH_VALK", oSheet.Range("NACH_VALK").Column - 1)
            ReportColumns.Add("SPIS_VALK", oSheet.Range("SPIS_VALK").Column - 1)
            ReportColumns.Add("RAZN_VALK", oSheet.Range("RAZN_VALK").Column - 1)

            If dtItogi.Rows.Count > 1 Then
                oSheet.Rows(oSheet.Range("KODVAL").Row + 2).Copy()
                oSheet.Rows((oSheet.Range("KODVAL").Row + 2).ToString & ":" & (oSheet.Range("KODVAL").Row + 2 + dtItogi.Rows.Count - 2).ToString).Insert(-4121)
            End If
            ' Sized (rows+1) by 8; the Resize below writes rows by 7.
            Dim arr2(dtItogi.Rows.Count, 7) As Object
            For row As Integer = 0 To dtItogi.Rows.Count - 1
                With dtItogi.Rows(row)
                    arr2(row, ReportColumns("KODVAL")) = .Item("KODVAL").ToString
                    arr2(row, ReportColumns("NACH_VALP")) = .Item("NACH_VALP")
                    arr2(row, ReportColumns("SPIS_VALP")) = .Item("SPIS_VALP")
                    arr2(row, ReportColumns("RAZN_VALP")) = .Item("RAZN_VALP")
                    arr2(row, ReportColumns("NACH_VALK")) = .Item("NACH_VALK")
                    arr2(row, ReportColumns("SPIS_VALK")) = .Item("SPIS_VALK")
                    arr2(row, ReportColumns("RAZN_VALK")) = .Item("RAZN_VALK")
                End With
            Next
            oSheet.Range("A" & (oSheet.Range("KODVAL").Row + 2).ToString).Resize(dtItogi.Rows.Count, 7).Value = arr2

            ' Sheet 1 is active in the saved file, and clearing oExcelApp afterwards leaves the
            ' Finally block nothing to close.
            oExcelApp.Workbooks(1).WorkSheets(1).Activate()
            oExcelApp.Workbooks(1).Save()
            oExcelApp.Workbooks(1).Close()
            oExcelApp.Quit()
            oExcelApp.DisplayAlerts = True
            oExcelApp = Nothing


        Catch ex As Exception
            ' Same cleanup as the PD report: save and close any open workbook, quit Excel, then
            ' delete the partial file and ignore a failed delete.
            sErr = ex.ToString

            If Not oExcelApp Is Nothing Then
                If oExcelApp.Workbooks.Count > 0 Then
                    oExcelApp.Workbooks(1).Save()
                    oExcelApp.Workbooks(1).Close()
                End If
                oExcelApp.Quit()
                oExcelApp.DisplayAlerts = True
                oExcelApp = Nothing

                If File.Exists(Res) Then
                    Try
                        File.Delete(Res)
                    Catch ex2 As Exception

                    End Try
                End If
            End If

            ' Failure is signalled by the empty string together with sErr.
            Return ""
        Finally
            ' Acts only if the success path or the Catch stopped before setting oExcelApp to
            ' Nothing.
            If Not oExcelApp Is Nothing Then
                If oExcelApp.Workbooks.Count > 0 Then oExcelApp.Workbooks(1).Close()

                oExcelApp.Quit()
                oExcelApp.DisplayAlerts = True
                oExcelApp = Nothing
            End If

            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Try

        ' Reached only after a normal finish, with Res holding the saved path.
        Return Res
    End Function

#End Region
#Region "Контроль продления ОВОК у УК с автоматической пролонгацией"

    ''' <summary>
    ''' Entry point for the UK report; the Add order below fills indexes 0 to 7 read by
    ''' UK_PROLONG_OTCHET, with FileName last.
    ''' </summary>
    Public Sub Excel_UK_PROLONG_OTCHET(ByVal pRESIDENT_ID As Integer, ByVal pN_PS_S As String, ByVal pN_PS_PO As String, ByVal pGROUP_ID As Integer, ByVal pVID_KONTR As String, ByVal pD_END_S As String, ByVal pD_END_PO As String, Optional ByVal FileName As String = "")

        Dim Params As New List(Of Object)
        Params.Add(pRESIDENT_ID)
        Params.Add(pN_PS_S)
        Params.Add(pN_PS_PO)
        Params.Add(pGROUP_ID)
        Params.Add(pVID_KONTR)
        Params.Add(pD_END_S)
        Params.Add(pD_END_PO)
        Params.Add(FileName)

        wExportExcel = New System.ComponentModel.BackgroundWorker
        AddHandler wExportExcel.DoWork, AddressOf wTransfer_DoWork
        AddHandler wExportExcel.RunWorkerCompleted, AddressOf wTransfer_RunWorkerCompleted
        wExportExcel.RunWorkerAsync(New Object() {"OTCHET_UK_PROLONG", Params})

        frmProc = New FrmProcess("Экспорт информации УК в Excel", 0, False)
        frmProc.ShowDialog()

    End Sub

    ''' <summary>
    ''' Builds the single-sheet UK report. The query returns candidate rows that carry a PR_SELECT
    ''' column, and only rows with PR_SELECT = 1 are written. Returns the path, "-1" when nothing is
    ''' selected, or "" with sErr on failure.
    ''' </summary>
    Private Function UK_PROLONG_OTCHET(ByVal Params As List(Of Object), ByRef sErr As String) As String

        Dim Res As String = ""
        Dim oExcelApp As Object = Nothing
        Try

            Dim pRESIDENT_ID As Integer = DirectCast(Params(0), Integer)
            Dim pN_PS_S As Object = Params(1).ToString
            Dim pN_PS_PO As Object = Params(2).ToString
            Dim pGROUP_ID As Integer = DirectCast(Params(3), Integer)
            Dim pVID_KONTR As Object = Params(4).ToString
            Dim pD_END_S As Object = Params(5).ToString
            Dim pD_END_PO As Object = Params(6).ToString
            Dim FileName As String = Params(7).ToString


            ' Выбираем информацию из БД
            Dim SQLQuery As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("UK_SELECT_FOR_PROLONG", CommandType.StoredProcedure)
            With SQLQuery.Parameters
                ' Unlike the other queries this one sends no @NSET but does send the user's UID.
                ' The type filter goes as @TYPE_UK and the end-date bounds as @D_END_BEG and
                ' @D_END_END.
                .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                .AddWithValue("@GROUP_ID", CType(If(pGROUP_ID = 0, DBNull.Value, pGROUP_ID), Object))
                .AddWithValue("@RESIDENT_ID", CType(If(pRESIDENT_ID = 0, DBNull.Value, pRESIDENT_ID), Object))
                .AddWithValue("@TYPE_UK", CType(If(pVID_KONTR.Length = 0, DBNull.Value, pVID_KONTR), Object))
                .AddWithValue("@N_PS_S", CType(If(pN_PS_S.Length = 0, DBNull.Value, pN_PS_S), Object))
                .AddWithValue("@N_PS_PO", CType(If(pN_PS_PO.Length = 0, DBNull.Value, pN_PS_PO), Object))
                ' CStr turns the Object-typed text back into a String for the date converter; an
                ' empty value sends NULL without converting.
                .AddWithValue("@D_END_BEG", CType(If(pD_END_S.Length = 0, DBNull.Value, Common.Convert_DDdotMMdotYYYY_To_Date(CStr(pD_END_S))), Object))
                .AddWithValue("@D_END_END", CType(If(pD_END_PO.Length = 0, DBNull.Value, Common.Convert_DDdotMMdotYYYY_To_Date(CStr(pD_END_PO))), Object))
                .AddWithValue("@UID", Current.User.UID)
            End With

            Dim SQLexec As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(SQLQuery)
            If SQLexec.Status = Security.ExecuteCommandStatus.OK Then
                ' This check counts every returned row before the PR_SELECT filter. Rows that
                ' exist but are all unselected pass it and are caught after the filter below.
                If SQLexec.DT.Rows.Count = 0 Then
                    ' нет данных по отбору
                    Return "-1"
                End If
            Else
                ' Ошибка работы с БД
                Throw New Exception("Ошибка чтения информации УК." & vbCrLf & SQLexec.Error.ToString)
            End If

            ' Отбираем, только "выбранные" записи для вывода в отчет
            Dim V As DataView = SQLexec.DT.DefaultView
            ' PR_SELECT is compared with the value 1, so rows holding 0 or NULL are left out of
            ' V.Count.
            V.RowFilter = "PR_SELECT = 1"
            If V.Count = 0 Then
                ' нет данных по отбору
                Return "-1"
            End If

            '-------------------------------------------------------------------------------

            oExcelApp = CreateObject("Excel.Application")
            oExcelApp.DisplayAlerts = False

            If FileName.Length = 0 Then
                ' Same naming rules as the other builders, with the UK temp-file prefix.
                Res = SpecialDirectory.CreateTempFile("UK_PROLONG_OTCHET_" & Format(Date.Now, "ddMMyyyyHHmmss") & ".xlsx")
            Else
                While File.Exists(FileName & ".xlsx")
                    FileName = FileName & "_"
                End While
                Res = FileName & ".xlsx"
            End If


            ' Copies the UK template resource to the chosen path before opening it.
            My.Computer.FileSystem.WriteAllBytes(Res, My.Resources.UK_PROLONG_OTCHET, False)
            oExcelApp.Workbooks.Open(Res)


            Dim oSheet = oExcelApp.Workbooks(1).WorkSheets(1)
            oSheet.Range("REPORT_NAME").Value = "Контроль продления даты завершения исполнения обязательств у УК с признаком автоматической пролонгации"
            oSheet.Range("REPORT_DATE").Value = Format(Common.gBaseDate, "dd.MM.yyyy")

            ' 13 columns, matching the 13 keys below. This report has no single-client layout, so
            ' no column is removed and NAMER is always present.
            Dim COL_COUNT As Integer = 13

            Dim ReportColumns As New Dictionary(Of String, Integer)
            ReportColumns.Add("NAMER", oSheet.Range("NAMER").Column - 1)
            ReportColumns.Add("INN", oSheet.Range("INN").Column - 1)
            ReportColumns.Add("OGRN", oSheet.Range("OGRN").Column - 1)
            ReportColumns.Add("TELEX", oSheet.Range("TELEX").Column - 1)
            ReportColumns.Add("N_PS", oSheet.Range("N_PS").Column - 1)
            ReportColumns.Add("D_PS", oSheet.Range("D_PS").Column - 1)
            ReportColumns.Add("N_KONTR", oSheet.Range("N_KONTR").Column - 1)
            ReportColumns.Add("D_KONTR", oSheet.Range("D_KONTR").Column - 1)
            ReportColumns.Add("KVALK", oSheet.Range("KVALK").Column - 1)
            ReportColumns.Add("SUMK", oSheet.Range("SUMK").Column - 1)
            ReportColumns.Add("D_END", oSheet.Range("D_END").Column - 1)
            ReportColumns.Add("KOL_DAY", oSheet.Range("KOL_DAY").Column - 1)
            ReportColumns.Add("PRIM", oSheet.Range("PRIM").Column - 1)

            ' Основной блок данных
            Dim iFirstRow As Integer = oSheet.Range("N_PS").Row + 3
            ' Row insertion uses V.Count, which equals dr.Length below because both apply the same
            ' PR_SELECT = 1 filter to the same table.
            If V.Count > 1 Then
                ' Копируем строку
                oSheet.Rows(iFirstRow).Copy()
                ' Добавляем строки на нужное количество - 1
                oSheet.Rows(iFirstRow.ToString & ":" & (iFirstRow + V.Count - 2).ToString).Insert(-4121)
            End If
            ' Selects from the underlying table again with the same filter, this time sorted by
            ' client then PS number; the DataView's own order is not used.
            Dim dr() As DataRow = V.Table.Select("PR_SELECT = 1", "NAMER, N_PS")
            Dim arr(dr.Length, COL_COUNT) As Object
            For row As Integer = 0 To dr.Length - 1
                With dr(row)
                    arr(row, ReportColumns("NAMER")) = .Item("NAMER").ToString
                    arr(row, ReportColumns("INN")) = .Item("INN").ToString
                    arr(row, ReportColumns("OGRN")) = .Item("OGRN").ToString
                    arr(row, ReportColumns("TELEX")) = .Item("TELEX").ToString
                    arr(row, ReportColumns("N_PS")) = .Item("N_PS").ToString
                    ' Null dates give an empty cell because DBNull.ToString is empty; real dates
                    ' are formatted dd.MM.yyyy.
                    arr(row, ReportColumns("D_PS")) = If(.Item("D_PS").ToString.Length > 0, Format(.Item("D_PS"), "dd.MM.yyyy"), "")
                    arr(row, ReportColumns("N_KONTR")) = .Item("N_KONTR").ToString
                    arr(row, ReportColumns("D_KONTR")) = If(.Item("D_KONTR").ToString.Length > 0, Format(.Item("D_KONTR"), "dd.MM.yyyy"), "")
                    arr(row, ReportColumns("KVALK")) = .Item("KVALK").ToString
                    ' The amount stays a raw value, while KOL_DAY below is written as text through
                    ' ToString.
                    arr(row, ReportColumns("SUMK")) = .Item("SUMK")
                    arr(row, ReportColumns("D_END")) = If(.Item("D_END").ToString.Length > 0, Format(.Item("D_END"), "dd.MM.yyyy"), "")
                    arr(row, ReportColumns("KOL_DAY")) = .Item("KOL_DAY").ToString
                    arr(row, ReportColumns("PRIM")) = .Item("PRIM").ToString
                End With
            Next
            ' Bulk write of the selected rows starting at column A of the first data row; only
            ' rows by 13 of the (rows+1) by 14 array reaches the sheet.
            oSheet.Range("A" & iFirstRow.ToString()).Resize(dr.Length, COL_COUNT).Value = arr


            ' -----------------------------------------------
            ' переходим на лист данных  и сохраняем результаты
            oExcelApp.Workbooks(1).WorkSheets(1).Activate()

            ' After Quit, clearing oExcelApp tells the Finally block that Excel is already
            ' released.
            oExcelApp.Workbooks(1).Save()
            oExcelApp.Workbooks(1).Close()
            oExcelApp.Quit()
            oExcelApp.DisplayAlerts = True
            oExcelApp = Nothing
            ' -------------------------------------------------

        Catch ex As Exception
            ' Same cleanup as the other builders: save and close any open workbook, quit Excel,
            ' delete the partial file and ignore a failed delete.
            sErr = ex.ToString

            If Not oExcelApp Is Nothing Then
                If oExcelApp.Workbooks.Count > 0 Then
                    oExcelApp.Workbooks(1).Save()
                    oExcelApp.Workbooks(1).Close()
                End If
                oExcelApp.Quit()
                oExcelApp.DisplayAlerts = True
                oExcelApp = Nothing

                If File.Exists(Res) Then
                    Try
                        File.Delete(Res)
                    Catch ex2 As Exception

                    End Try
                End If
            End If

            Return ""
        Finally
            ' Acts only if the success path or the Catch stopped before setting oExcelApp to
            ' Nothing; the early "-1" returns never start Excel.
            If Not oExcelApp Is Nothing Then
                If oExcelApp.Workbooks.Count > 0 Then oExcelApp.Workbooks(1).Close()

                oExcelApp.Quit()
                oExcelApp.DisplayAlerts = True
                oExcelApp = Nothing
            End If

            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Try

        ' Reached only after a normal finish, with Res holding the saved path.
        Return Res
    End Function
#End Region



End Module
