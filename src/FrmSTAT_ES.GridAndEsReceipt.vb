' Lists incoming SF*.xml files from a folder in the grid, stores validation error codes for a
' file's metadata record, and builds an XML receipt saying whether that file was accepted or
' rejected. FillGrid reads the directory into a sorted DataTable and binds it to GridDoc, which
' also sets which buttons are enabled. ErrorAdd writes each code in arError through
' STAT_ES_ERROR_INSERT. MakeXML_KVIT_ES reads the file's metadata and its stored errors and writes
' the receipt to disk. It then reads the file back as bytes and saves them with
' STAT_ARJ_FTS_DETAILS_UPDATE. All three methods share the gConString connection and close it when
' they finish, so each database step starts with it closed.
Imports System.Data.SqlClient
Imports System.Text
Imports System.IO

Partial Public Class FrmSTAT_ES
    Inherits System.Windows.Forms.Form

    Public Sub ErrorAdd(ByVal STAT_ARJ_FTS_DETAILS_ID As String, ByVal filePath As String)
        '------------------------------------------------------------------------------------------
        '                   Обработка массива arError() 
        '  Добавляет записи об ошибках процедурой STAT_ES_ERROR_INSERT
        '------------------------------------------------------------------------------------------
        Dim sqlErrID As New SqlParameter("RC", SqlDbType.Int)
        ' One return-value parameter object is reused for every insert and read after each
        ' execution; its value is the procedure's return code.
        sqlErrID.Direction = ParameterDirection.ReturnValue

        Dim sqlCommandErrorInsert As SqlCommand

        ' Шаг 5-1.   Последовательно построчно вставляем обнаруженные ошибки
        '            процедурой STAT_ES_ERROR_INSERT
        sqlCommandErrorInsert = New SqlCommand()
        sqlCommandErrorInsert.Connection = gConString
        sqlCommandErrorInsert.CommandType = CommandType.StoredProcedure
        sqlCommandErrorInsert.CommandTimeout = gCommandTimeout
        ' The connection stays open across the whole loop, so each code costs one round trip and
        ' no reconnect.
        sqlCommandErrorInsert.Connection.Open()
        With sqlCommandErrorInsert
            .CommandText = "STAT_ES_ERROR_INSERT"

            Dim i As Short
            ' Each element of arError becomes one insert, with the code passed as @KOD; an empty
            ' array performs no inserts and only opens and closes the connection.
            For Each i In arError
                ' Clearing the collection before re-adding sqlErrID is needed because a
                ' SqlParameter may belong to only one collection at a time, and the other values
                ' change per code.
                .Parameters.Clear()
                With .Parameters
                    .AddWithValue("@BANK_ID", gBANK_ID)
                    .AddWithValue("@STAT_ARJ_FTS_DETAILS_ID", STAT_ARJ_FTS_DETAILS_ID)
                    .AddWithValue("@KOD", i)
                    .Add(sqlErrID)
                End With
                sqlCommandErrorInsert.ExecuteNonQuery()
                ' A nonzero return code only shows a message; the loop goes on, so the remaining
                ' codes are still inserted.
                If CInt(sqlErrID.Value) <> 0 Then
                    MsgBox("Ошибка при добавлении записей в таблицу STAT_ES_ERROR_INSERT.Обработка файла : " & filePath, MsgBoxStyle.Exclamation, Me.Text)
                End If
            Next
        End With
        sqlCommandErrorInsert.Connection.Close()

    End Sub

    ''' <summary>
    ''' Rebuilds the grid's data source from scratch on every call, replacing whatever DSXml held
    ''' before.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)

        Dim dt As New DataTable()
        Dim dv As DataView

        ' Counters and the print button are reset first, so a failed or empty listing leaves the
        ' form in the "nothing to process" state.
        GridDocCount = 0
        btnPrint.Enabled = False

        'Table structure
        dt.Columns.Add("FileName")
        dt.Columns.Add("FileCreationTime", GetType(System.DateTime))
        dt.Columns.Add("FileLastWriteTime", GetType(System.DateTime))
        dt.Columns.Add("FileLegth", GetType(System.Int32))
        dt.Columns.Add("NPP")
        dt.Columns.Add("NES")

        dv = dt.DefaultView

        ' A blank path skips the directory scan, so the grid is bound to an empty table and both
        ' buttons end up disabled.
        If strDirPath.Trim.Length > 0 Then
            Dim filed As FileInfo

            Dim ofolder As New System.IO.DirectoryInfo(strDirPath)
            Dim arrayofiles() As FileInfo = ofolder.GetFiles

            For Each filed In arrayofiles

                ' Names shorter than 48 characters are skipped before any substring work on them.
                If filed.Name.ToString().Trim().Length >= 48 Then
                    ' The "SF" prefix check is case-sensitive, while the extension check compares
                    ' upper-cased values, so both ".xml" and ".XML" pass.
                    If filed.Name.ToString().Trim().Substring(0, 2) = "SF" And filed.Extension.ToUpper() = ".xml".ToUpper() Then

                        ' An upper-case ".XML" file is renamed on disk to end in ".xml" by
                        ' dropping the last four characters. MoveTo also updates this FileInfo, so
                        ' the row below stores the new name.
                        If filed.Extension = ".XML" Then
                            filed.MoveTo(strDirPath + "\" + filed.Name.Substring(0, filed.Name.Trim().Length - 4) + ".xml")
                        End If

                        Dim dr As DataRow

                        dr = dt.NewRow()
                        'Data we want to save for each file.

                        dr("FileName") = filed.Name.ToString().Trim()

                        ' Files whose creation year is before 2011 show their last write time in
                        ' the creation column instead.
                        If Year(filed.CreationTime) >= 2011 Then
                            dr("FileCreationTime") = filed.CreationTime
                        Else
                            dr("FileCreationTime") = filed.LastWriteTime
                        End If

                        dr("FileLastWriteTime") = filed.LastWriteTime
                        dr("FileLegth") = filed.Length

                        Dim intIndex As Int16 = 0

                        ' NPP and NES are located relative to the first underscore; if there is
                        ' none, IndexOf returns -1 and the offsets become 29 and 27.
                        intIndex = filed.Name.ToString().Trim().IndexOf("_")

                        ' NPP is the last 10 characters of the 12-character NES span. For example,
                        ' with the underscore at index 6, NES covers characters 34–45 and NPP
                        ' covers 36–45.
                        dr("NPP") = filed.Name.ToString().Trim().Substring(intIndex + 30, 10)
                        dr("NES") = filed.Name.ToString().Trim().Substring(intIndex + 28, 12)

                        dt.Rows.Add(dr)
                    End If
                End If
            Next filed
        End If
        ' Sorting is by the NES text, and ToTable below copies the rows in that sorted order into
        ' the new table.
        dv.Sort = "NES"
        ' The previous DataSet is disposed before a fresh one is created, so the grid never keeps
        ' a reference to the old table.
        Me.DSXml.Dispose()
        Me.DSXml = New DataSet()
        Me.DSXml.Tables.Add(dv.ToTable())
        Me.GridDoc.UpdateDataSource(Me.DSXml.Tables(0))
        ' The count is taken from the grid after binding, and it drives both button states.
        GridDocCount = Me.GridDoc.RowCount
        If GridDocCount > 0 Then
            btnSaveES.Enabled = True
            btnPrint.Enabled = True
        Else
            btnSaveES.Enabled = False
            btnPrint.Enabled = False
        End If
        ' Audit users can never save, even when files are listed; printing stays as set above.
        If BCCAS.Current.User.IsAUDIT Then
            btnSaveES.Enabled = False
        End If
    End Sub

    ' Подгрузка ES
    Private Sub btnSTAT_ARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTAT_ARJ.Click
        ' Opens the archive form modally; the file grid is not refreshed when it closes.
        Dim frmArj As New FrmSTAT_ARJ()
        frmArj.ShowDialog()
    End Sub

    ''' <summary>
    ''' Returns True only when the receipt has been written to disk and stored in
    ''' STAT_ARJ_FTS_DETAILS. ErrES, OkES, strOK and strBAD are ByRef accumulators that build totals
    ''' and report text across calls for several rows.
    ''' </summary>
    Public Function MakeXML_KVIT_ES(ByVal sFullPathToKVIT As String, ByVal sFileName As String, ByVal iRow As Integer, ByRef ErrES As Integer, ByRef OkES As Integer, ByRef strOK As String, ByRef strBAD As String,
     ByVal strOKInfo As String, ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, ByRef KvitName As String) As Boolean
        '----------------------------------------------------------------------------------------------------
        ' Создание Квитанции о принятии/непринятии ЭС в файловой системе на диске
        '----------------------------------------------------------------------------------------------------
        Dim sFullPathToKVITFILE As String = ""
        Dim sKVITFILE As String = ""
        Dim d_work As System.DateTime = Date.Now
        Dim REZ_ESSF As String = ""
        Dim OPER As String = ""
        Dim TEL_OPER As String = ""

        Dim N_ESSF As String = ""
        Dim D_ESSF As String = ""
        Dim T_ESSF As String = ""
        Dim NFILE_ESSF As String = ""
        Dim SIZE_ESSF As String = ""

        Dim dsFN As New DataSet()
        Dim STAT_ARJ_FTS_DETAILS_ID As String = ""
        ' Sets the indent for report lines so they line up under the file-name columns. For
        ' example, a 48-character name gives 48*2+4 = 100 spaces.
        Dim intERR_LEN As Integer = (sFileName.Length * 2) + 4
        Dim strERR As String = ""
        Dim strERR_CNT As Int16 = 0
        Dim sbXML As New System.Text.StringBuilder()          'Содержимое XML документа отправки АРМ
        ' Setting False first means every Exit Function below returns False.
        MakeXML_KVIT_ES = False
        KvitName = ""

        strERR_CNT = DSXml.Tables(0).Rows(iRow).Item("FileName").ToString.IndexOf("_")
        DSXml.Tables(0).Rows(iRow).Item("FileName").ToString.Substring(strERR_CNT + 28, 12)

        ' - 7 - Поиск информации о файле по FILENAME в метаданных
        Try
            ' BANK_ID is put straight into the command text, while the file name goes in as a
            ' parameter. Fill opens and closes the connection itself if it is closed.
            Dim da As New SqlDataAdapter("EXECUTE STAT_ARJ_FTS_DETAILS_SELECT @BANK_ID = " & gBANK_ID.ToString & ", @NFILE_ESSF = @NFILE_ESSF", gConString)
            da.SelectCommand.Parameters.AddWithValue("@NFILE_ESSF", sFileName)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(dsFN)
            ' Only the first matching row is used; no match shows a message and returns False
            ' before any file is touched.
            If dsFN.Tables(0).Rows.Count > 0 Then
                STAT_ARJ_FTS_DETAILS_ID = dsFN.Tables(0).Rows(0)("STAT_ARJ_FTS_DETAILS_ID").ToString()
                ' The number is left-padded with zeros to 10 characters, e.g. "123" becomes
                ' "0000000123".
                N_ESSF = dsFN.Tables(0).Rows(0)("N_ESSF").ToString().PadLeft(10, "0"c)
                ' The date and the time in the receipt both come from the single D_ESSF column,
                ' formatted two ways.
                D_ESSF = Format(dsFN.Tables(0).Rows(0)("D_ESSF"), "dd.MM.yyyy")
                T_ESSF = Format(dsFN.Tables(0).Rows(0)("D_ESSF"), "HH:mm:ss")
                NFILE_ESSF = dsFN.Tables(0).Rows(0)("NFILE_ESSF").ToString()
                SIZE_ESSF = dsFN.Tables(0).Rows(0)("SIZE_ESSF").ToString()

                ' Only these free-text fields pass through ReplaceXml before being embedded in the
                ' markup; the number, date, file name and size are inserted as they are.
                OPER = ReplaceXml(dsFN.Tables(0).Rows(0)("OPER").ToString())
                TEL_OPER = ReplaceXml(dsFN.Tables(0).Rows(0)("TEL_OPER").ToString())
                REZ_ESSF = ReplaceXml(dsFN.Tables(0).Rows(0)("REZ_ESSF").ToString())
            Else
                MsgBox("Информация о файле :" & vbNewLine & sFileName & vbNewLine & " не найдена в базе данных. Проверьте наличие данного файла в указанном каталоге и повторите принятие ЭС.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Function
            End If
        Catch expt As Exception
            MsgBox("Ошибка при выполнении процедуры STAT_ARJ_FTS_DETAILS_SELECT." & expt.ToString(), MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        Finally
            gConString.Close()
        End Try

        ' - 8 - Проверяем REZ_ESSF на предмет "Принято" или "Не принято"
        '       Если REZ_ESSF = '0', то "Принято" а код файла 'F'
        '       Если REZ_ESSF > '0', то "Не принято" а код файла 'E'
        '       Путь и имя файла на основании серии и номера ЭС (sFileName) а так же sFullPathToKVIT
        If REZ_ESSF.Trim.Substring(0, 1) = "0" Then
            ' The receipt name is the source name with its first character replaced by F
            ' (accepted, code "0") or E (rejected). For example, "SF…" becomes "FF…" or "EF…".
            ' REZ_ESSF must hold at least one character after trimming for the test to work.
            sFullPathToKVITFILE = sFullPathToKVIT.Trim + "\" + "F" + sFileName.Trim.Substring(1, sFileName.Trim.Length - 1)
            sKVITFILE = "F" + sFileName.Trim.Substring(1, sFileName.Trim.Length - 1)
        Else
            sFullPathToKVITFILE = sFullPathToKVIT.Trim + "\" + "E" + sFileName.Trim.Substring(1, sFileName.Trim.Length - 1)
            sKVITFILE = "E" + sFileName.Trim.Substring(1, sFileName.Trim.Length - 1)
        End If

        ' - 9 - Жесткое удаление старого файла квитанции из каталога

        Try
            ' Any earlier receipt with the same name is deleted first; a missing file raises an
            ' error that is ignored.
            Kill(sFullPathToKVITFILE)
        Catch expt As Exception
        End Try

        ' - 10 - Создаем объект FileStream для создания файла
        Dim fs As FileStream

        Try
            ' If the file cannot be created, a line is added to strBAD and False is returned
            ' before any XML is built.
            fs = New FileStream(sFullPathToKVITFILE, FileMode.Create, FileAccess.Write)
        Catch expt As Exception
            MsgBox("Ошибка при создании файла :" & vbNewLine & sFullPathToKVITFILE & vbNewLine & expt.ToString(), MsgBoxStyle.Exclamation, Me.Text)
            strBAD = strBAD & "".PadLeft(intERR_LEN) & " I " & "Ошибка при создании файла " & sFullPathToKVITFILE & vbNewLine
            Exit Function
        End Try

        ' - 11 - Формируем содержимое XML файла
        Try
            ' The declared encoding matches the code page 1251 StreamWriter used below, so the
            ' header and the written bytes agree.
            sbXML.Append("<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "windows-1251" & Chr(34) & "?>" & vbNewLine)
            sbXML.Append("<?xml-stylesheet type=" & Chr(34) & "text/xsl" & Chr(34) & " href=" & Chr(34) & "kvit_essf_bnk.xsl" & Chr(34) & "?>" & vbNewLine)
            sbXML.Append("<KVIT_ESSF_BNK>" & vbNewLine)

            sbXML.Append("<N_ESSF>" & N_ESSF & "</N_ESSF>" & vbNewLine)
            sbXML.Append("<D_ESSF>" & ChangeSepDate(D_ESSF) & "</D_ESSF>" & vbNewLine)
            sbXML.Append("<T_ESSF>" & T_ESSF & "</T_ESSF>" & vbNewLine)
            ' The region code is characters 0–3 and the branch code is characters 5–8 of
            ' gBankRegNumber, skipping the separator at index 4. For example, "1234/0001" gives
            ' "1234" and "0001".
            sbXML.Append("<RCP_ESSF_REGN_B>" & gBankRegNumber.Substring(0, 4) & "</RCP_ESSF_REGN_B>" & vbNewLine)
            sbXML.Append("<RCP_ESSF_FIL_B>" & gBankRegNumber.Substring(5, 4) & "</RCP_ESSF_FIL_B>" & vbNewLine)
            sbXML.Append("<NFILE_ESSF>" & NFILE_ESSF & "</NFILE_ESSF>" & vbNewLine)
            sbXML.Append("<SIZE_ESSF>" & SIZE_ESSF & "</SIZE_ESSF>" & vbNewLine)
            ' Only the first character of REZ_ESSF is written, the same character that chose F or
            ' E above.
            sbXML.Append("<REZ_ESSF>" & REZ_ESSF.Substring(0, 1) & "</REZ_ESSF>" & vbNewLine)

            ' Чтение информации об ошибках обнаруженных в процессе принятия ЭС
            Dim dsERROR_MSG As New DataSet()
            Try
                Dim da As New SqlDataAdapter("EXECUTE STAT_ES_ERROR_SELECT @BANK_ID = " & gBANK_ID.ToString & ", @STAT_ARJ_FTS_DETAILS_ID = @STAT_ARJ_FTS_DETAILS_ID", gConString)
                da.SelectCommand.Parameters.AddWithValue("@STAT_ARJ_FTS_DETAILS_ID", STAT_ARJ_FTS_DETAILS_ID)
                da.SelectCommand.CommandTimeout = gCommandTimeout
                da.Fill(dsERROR_MSG)

                ' With no error rows intL is -1, the loop does not run, and the receipt has no
                ' ERRORS_ESSF element at all.
                Dim intL As Integer = dsERROR_MSG.Tables(0).Rows.Count - 1
                Dim j As Integer
                Dim ERR_STR As String

                For j = 0 To intL

                    If j = 0 Then
                        ' The wrapper opens on the first record with the total count, and closes
                        ' after the last one (j = Count-1), so it always encloses every record.
                        sbXML.Append("<ERRORS_ESSF nRec=" & Chr(34) & dsERROR_MSG.Tables(0).Rows.Count.ToString() & Chr(34) & ">" & vbNewLine)
                    End If

                    ' RecId is 1-based and follows the order of the rows returned by
                    ' STAT_ES_ERROR_SELECT.
                    sbXML.Append("<ERR_ESSF_REC RecId=" & Chr(34) & (j + 1).ToString() & Chr(34) & ">" & vbNewLine)

                    ' Код ошибки выявленной при принятии ЭС
                    sbXML.Append("<KOD_ERR_ESSF>" & dsERROR_MSG.Tables(0).Rows(j).Item("KOD").ToString.PadLeft(3, "0"c) & "</KOD_ERR_ESSF>" & vbNewLine)

                    ' For code "31", when both IDs are positive, the receipt text is built from
                    ' the close date and close reason read by Read_PS_REKV_by_ID instead of the
                    ' stored NAME. VB's And evaluates all three conditions.
                    If dsERROR_MSG.Tables(0).Rows(j).Item("KOD").ToString.Trim() = "31" And intRESIDENT_ID > 0 And intPS_ID > 0 Then
                        sbXML.Append("<NAM_ERR_ESSF>" & ReplaceXml("УК с номером, указанным в теге <N_PC>, снят с учета ") &
                            Format(Read_PS_REKV_by_ID(intRESIDENT_ID, intPS_ID, "D_CLOSE"), "dd.MM.yyyy") & " по основанию " & ReplaceXml(CStr(Read_PS_REKV_by_ID(intRESIDENT_ID, intPS_ID, "O_CLOSE"))) & "</NAM_ERR_ESSF>" & vbNewLine)
                    Else
                        ' Наименование ошибки выявленной при принятии ЭС
                        sbXML.Append("<NAM_ERR_ESSF>" & ReplaceXml(dsERROR_MSG.Tables(0).Rows(j).Item("NAME").ToString()) & "</NAM_ERR_ESSF>" & vbNewLine)
                    End If
                    ' The report text always uses the stored NAME, even for code 31, with the code
                    ' padded to three digits, e.g. "7" becomes "007".
                    ERR_STR = Chr(34) & dsERROR_MSG.Tables(0).Rows(j).Item("KOD").ToString.PadLeft(3, "0"c) & Chr(34) & " - " & dsERROR_MSG.Tables(0).Rows(j).Item("NAME").ToString()

                    ' Errors up to 100 characters take one indented report line; longer ones are
                    ' split by SplitText2 into arrERR.
                    If ERR_STR.Trim().Length <= 100 Then
                        ' 1-я строка ошибки выявленной при принятии ЭС
                        strERR = strERR & "".PadLeft(intERR_LEN) & " I " & ERR_STR & vbNewLine
                    Else
                        Dim arrERR(0) As String
                        SplitText2(ERR_STR, 100, arrERR)
                        ' Split lines are taken from index 0 through UBound(arrERR)-1, each padded
                        ' to 100 columns; if only one element comes back, no report line is added
                        ' for this error.
                        If UBound(arrERR) >= 1 Then

                            For IntnERR As Integer = 0 To UBound(arrERR) - 1

                                strERR = strERR & "".PadLeft(intERR_LEN) & " I " & arrERR(IntnERR).ToString.Trim().PadRight(100) & vbNewLine

                            Next
                        End If
                    End If

                    sbXML.Append("</ERR_ESSF_REC>" & vbNewLine)

                    If j = dsERROR_MSG.Tables(0).Rows.Count - 1 Then
                        sbXML.Append("</ERRORS_ESSF>" & vbNewLine)
                    End If
                Next

            Catch expt As Exception
                ' If reading the errors fails, the open stream is closed and the partial file
                ' deleted, so no half-written receipt stays on disk.
                fs.Close()
                Try
                    Kill(sFullPathToKVITFILE)
                Catch ex2 As Exception
                End Try
                MsgError("Ошибка при считывании из БД информации об ошибках выявленых в процессе принятия ЭС." & vbNewLine & expt.ToString(), Me.Text)
                strBAD = strBAD & "".PadLeft(intERR_LEN) & " I " & "Ошибка при считывании из БД информации об ошибках выявленых в процессе принятия ЭС." & vbNewLine
                Exit Function
            Finally
                gConString.Close()
            End Try

            ' The receipt date and time come from d_work, which was captured once at entry and is
            ' also set as the file's creation time below.
            sbXML.Append("<DATE_KVIT_ESSF_BNK>" & ChangeSepDate(Format(d_work, "dd.MM.yyyy")) & "</DATE_KVIT_ESSF_BNK>" & vbNewLine)
            sbXML.Append("<TIME_KVIT_ESSF_BNK>" & Format(d_work, "HH:mm:ss") & "</TIME_KVIT_ESSF_BNK>" & vbNewLine)

            ' Выгрузка персоны а не печатного имени
            sbXML.Append("<OPER>" & OPER & "</OPER>" & vbNewLine)
            sbXML.Append("<TEL_OPER>" & TEL_OPER & "</TEL_OPER>" & vbNewLine)

            sbXML.Append("</KVIT_ESSF_BNK>" & vbNewLine)
            ' Closing the writer flushes the buffered text to fs; fs.Close afterwards has nothing
            ' left to write.
            Dim swXML As New StreamWriter(fs, System.Text.Encoding.GetEncoding(1251))
            swXML.Write(sbXML.ToString()) ' Записываем строку в файл
            swXML.Close() ' Закрываем StreamWriter
            fs.Close()
            ' - 13 - Устанавливаем в значение поля даты создания файла значение переменной d_work (Дата приема ЭС)
            File.SetCreationTime(sFullPathToKVITFILE, d_work)

            ' - 14 - Увеличиваем значение переменной OkES и добавляем в перемеyную strOK запись об успешно принятом ЭС
            If REZ_ESSF.Trim.Substring(0, 1) = "0" Then
                ' Accepted files add one formatted line to strOK. Rejected files add the error
                ' lines gathered in strERR to strBAD, so a rejection with no stored errors adds
                ' only a blank line.
                OkES = OkES + 1
                strOK = strOK & " " & sFileName & " I " & sKVITFILE & " I " & strOKInfo & vbNewLine
            Else
                ErrES = ErrES + 1
                strBAD = strBAD & strERR & vbNewLine
            End If
            ' KvitName is set only here; every earlier exit leaves it empty.
            KvitName = sKVITFILE
        Catch expt As Exception
            ' Any failure while building or writing the XML also removes the partial receipt and
            ' records a line in strBAD.
            fs.Close()
            Try
                Kill(sFullPathToKVITFILE)
            Catch ex2 As Exception
            End Try
            MsgBox("Ошибка при формировании квитанции о принятии/непринятии ЭС." & vbNewLine & expt.ToString(), MsgBoxStyle.Exclamation, Me.Text)
            strBAD = strBAD & "".PadLeft(intERR_LEN) & " I " & "Ошибка при формировании квитанции о принятии/непринятии ЭС." & vbNewLine
            Exit Function
        End Try

        ' - 15 - Записываем в поле KVIT таблицы STAT_ARJ_FTS_DETAILS содержимое файла квитанции
        ' - Формируем содержимое файла квитанции 

        Dim bXML(0) As Byte         'Содержимое XML документа отправки кВИту

        ' The finished file is read back so the stored KVIT column holds exactly the bytes written
        ' on disk.
        Dim f As New FileStream(sFullPathToKVITFILE, FileMode.OpenOrCreate, FileAccess.Read)
        ' The buffer is sized from the file length and filled by a single Read call.
        bXML = New Byte(CInt(f.Length) - 1) {}


        Try
            f.Read(bXML, 0, CInt(f.Length))
        Catch e As System.IO.IOException
            ' At this point OkES or ErrES, the report strings and KvitName have already been
            ' updated, so returning False here leaves those changes in place.
            bXML = Nothing
            MsgBox("Ошибка при чтении файла с квитанцией:" & vbNewLine & sFullPathToKVITFILE.Trim() & vbNewLine & e.Message & vbNewLine & e.Source.ToString(), MsgBoxStyle.Exclamation, "Чтение файла с квитанцией.")
            strBAD = strBAD & "".PadLeft(intERR_LEN) & " I " & "Ошибка при чтении файла с квитанцией " & sFullPathToKVITFILE & vbNewLine
            Exit Function
        Finally
            f.Close()
        End Try

        Try
            ' The shared connection is opened explicitly because SqlCommand, unlike the adapters
            ' above, does not open it by itself.
            gConString.Open()

            Dim cmdUpdate As New SqlCommand()
            cmdUpdate.CommandType = CommandType.StoredProcedure
            cmdUpdate.CommandText = "STAT_ARJ_FTS_DETAILS_UPDATE"
            cmdUpdate.Connection = gConString

            ' Adding SQL Parameters
            cmdUpdate.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            cmdUpdate.Parameters.Add(New SqlParameter("@BANK_ID", gBANK_ID))
            cmdUpdate.Parameters.Add(New SqlParameter("@STAT_ARJ_FTS_DETAILS_ID", STAT_ARJ_FTS_DETAILS_ID))
            cmdUpdate.Parameters.Add(New SqlParameter("@KVIT_FILEPATH", sFullPathToKVITFILE))
            cmdUpdate.Parameters.Add(New SqlParameter("@KVIT_FILENAME", Path.GetFileName(sFullPathToKVITFILE)))
            cmdUpdate.Parameters.Add(New SqlParameter("@KVIT", bXML))

            cmdUpdate.ExecuteNonQuery()

            ' Only a return code of 10 is treated as failure; any other value, including other
            ' nonzero codes, falls through to True.
            Dim intRes As Integer = CInt(cmdUpdate.Parameters("@RC").Value)

            If intRes <> 0 Then
                If intRes = 10 Then
                    MsgBox("Ошибка при сохранении квитанции " & sFullPathToKVITFILE, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                End If
            End If
        Catch expt As Exception
            MsgBox("Ошибка при коррекции информации в таблице STAT_ARJ_FTS_DETAILS." & vbNewLine & expt.ToString, MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        Finally
            gConString.Close()
        End Try

        ' 16
        MakeXML_KVIT_ES = True
    End Function
End Class
