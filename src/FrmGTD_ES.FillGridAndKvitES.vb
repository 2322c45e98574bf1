' Lists incoming DT*.xml files from a directory in a grid, records error codes from arError in the
' database, and builds a KVIT_ESDT_BNK receipt XML for one listed file. FillGrid fills DSXml, and
' MakeXML_KVIT_ES later reads the file name back from DSXml.Tables(0) by row index, so FillGrid
' must have run first and the index must refer to its sorted table. MakeXML_KVIT_ES looks up the
' file's details row, writes an accepted (F) or rejected (E) receipt in windows-1251, and appends
' report lines to the caller's strOK/strBAD. It then reads the receipt back and stores its bytes
' through GTD_ARJ_FTS_DETAILS_UPDATE. Every database step shares Common.gConString, opening it and
' closing it around its own work.
Imports BCCAS
Imports BCCAS.Data
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlClient.SqlParameter
Imports System.IO
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Text

Partial Public Class FrmGTD_ES
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns False when DEL_ND has any non-blank text or GD0, trimmed, is one of the ten listed
    ''' codes; otherwise True. For example, ("", " 40 ") gives False and ("", "10") gives True.
    ''' </summary>
    Private Function NotDEL_ND(ByVal DEL_ND As String, ByVal GD0 As String) As Boolean
        NotDEL_ND = True
        ' Or (not OrElse) evaluates every comparison, and Trim is called on both arguments, so
        ' neither may be Nothing.
        If DEL_ND.Trim.Length > 0 Or GD0.Trim = "40" Or GD0.Trim = "50" Or GD0.Trim = "51" Or GD0.Trim = "52" Or _
                GD0.Trim = "60" Or GD0.Trim = "61" Or GD0.Trim = "81" Or GD0.Trim = "82" Or GD0.Trim = "90" Or GD0.Trim = "91" Then
            NotDEL_ND = False
        End If
    End Function
    ''' <summary>
    ''' Inserts one GTD_ES_ERROR_INSERT row per code in arError under the given details ID. A
    ''' nonzero return value only shows a message naming filePath, and the loop goes on with the
    ''' next code. An empty arError just opens and closes the connection.
    ''' </summary>
    Public Sub ErrorAdd(ByVal GTD_ARJ_FTS_DETAILS_ID As String, _
                        ByVal filePath As String)
        ' The same ReturnValue parameter object is re-added after each Parameters.Clear, so
        ' strp.Value holds the return value of the latest call.
        Dim strp As New SqlParameter("RC", System.Data.SqlDbType.Int)
        Dim gComm As New SqlClient.SqlCommand
        Dim gComm_ErrorAdd As SqlClient.SqlCommand
        strp.Direction = ParameterDirection.ReturnValue
        gComm.Connection = Common.gConString
        gComm.CommandType = CommandType.StoredProcedure
        gComm.CommandTimeout = Common.gCommandTimeout
        gComm.Connection.Open()
        ' gComm_ErrorAdd is the same command object as gComm, so the ExecuteNonQuery on gComm
        ' below runs with the parameters set through gComm_ErrorAdd.
        gComm_ErrorAdd = gComm
        gComm_ErrorAdd.CommandText = "GTD_ES_ERROR_INSERT"
        For Each intERR_CODE As Short In arError
            gComm_ErrorAdd.Parameters.Clear()
            With gComm_ErrorAdd.Parameters
                .AddWithValue("@BANK_ID", Common.gBANK_ID)
                .AddWithValue("@GTD_ARJ_FTS_DETAILS_ID", GTD_ARJ_FTS_DETAILS_ID)
                .AddWithValue("@KOD", intERR_CODE)
                .Add(strp)
            End With
            gComm.ExecuteNonQuery()
            If CInt(strp.Value) <> 0 Then
                MsgBox("Ошибка при добавлении записей в таблицу GTD_ES_ERROR_INSERT.Обработка файла : " + filePath, MsgBoxStyle.Exclamation, Me.Text)
            End If
        Next
        gComm_ErrorAdd = Nothing
        gComm.Connection.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds DSXml and the grid from the files in strDirPath, keeping only names of at least 48
    ''' trimmed characters that start with "DT" and have an .xml extension in any case. An empty
    ''' path gives an empty grid with both buttons disabled.
    ''' </summary>
    Private Sub FillGrid(ByVal strDirPath As String)
        Dim DBTable As DataTable = New DataTable()
        Dim DBView As DataView = DBTable.DefaultView
        Dim DBRow As DataRow
        Dim InfoDirectory As DirectoryInfo
        Dim arInfoFiles As FileInfo()
        Dim infoFile As FileInfo
        Dim t As Short

        GridDocCount = 0
        btnPrint.Enabled = False

        DBTable.Columns.Add("FileName")
        DBTable.Columns.Add("FileCreationTime", Type.GetType("System.DateTime"))
        DBTable.Columns.Add("FileLastWriteTime", Type.GetType("System.DateTime"))
        DBTable.Columns.Add("FileLegth", Type.GetType("System.Int32"))
        DBTable.Columns.Add("NPP")
        DBTable.Columns.Add("NES")

        If strDirPath.Trim.Length > 0 Then
            InfoDirectory = New DirectoryInfo(strDirPath)
            arInfoFiles = InfoDirectory.GetFiles
            For Each infoFile In arInfoFiles
                If infoFile.Name.ToString.Trim.Length >= 48 Then
                    If infoFile.Name.ToString.Trim.Substring(0, 2) = "DT" And infoFile.Extension.ToUpper = ".xml".ToUpper Then
                        If infoFile.Extension = ".XML" Then
                            ' An upper-case .XML file is renamed on disk to .xml. Name.Length - 4
                            ' cuts off the four-character extension, so "DT...X.XML" becomes
                            ' "DT...X.xml". MoveTo updates infoFile, so the row below records the
                            ' new name.
                            infoFile.MoveTo(strDirPath + "\" + infoFile.Name.Substring(0, infoFile.Name.Trim.Length - 4) + ".xml")
                        End If
                        DBRow = DBTable.NewRow()
                        DBRow.Item("FileName") = infoFile.Name.ToString.Trim
                        ' A creation time before 2011 is replaced by the last write time in the
                        ' FileCreationTime column.
                        If Year(infoFile.CreationTime) >= 2011 Then
                            DBRow.Item("FileCreationTime") = infoFile.CreationTime
                        Else
                            DBRow.Item("FileCreationTime") = infoFile.LastWriteTime
                        End If

                        DBRow.Item("FileLastWriteTime") = infoFile.LastWriteTime
                        DBRow.Item("FileLegth") = infoFile.Length
                        t = 0
                        ' t is the index of the first "_" (or -1 if there is none). NES is 12
                        ' characters starting at t+28, and NPP is the last 10 of those. With t =
                        ' 10, NES is characters 38-49, so the name must be at least t+40
                        ' characters long or Substring throws.
                        t = infoFile.Name.ToString.Trim.IndexOf("_")
                        DBRow.Item("NPP") = infoFile.Name.ToString.Trim.Substring(t + 30, 10)
                        DBRow.Item("NES") = infoFile.Name.ToString.Trim.Substring(t + 28, 12)
                        DBTable.Rows.Add(DBRow)
                    End If
                End If
            Next
        End If

        ' ToTable copies the rows in NES order, so row indexes into DSXml.Tables(0), such as iRow
        ' in MakeXML_KVIT_ES, refer to this sorted order.
        DBView.Sort = "NES"
        ' The previous DSXml is disposed and replaced, so it must already exist when FillGrid
        ' runs.
        DSXml.Dispose()
        DSXml = New DataSet
        DSXml.Tables.Add(DBView.ToTable)
        GridDoc.UpdateDataSource(DSXml.Tables(0))
        GridDocCount = GridDoc.RowCount
        If GridDocCount > 0 Then
            btnSaveES.Enabled = True
            btnPrint.Enabled = True
        Else
            btnSaveES.Enabled = False
            btnPrint.Enabled = False
        End If
        ' Audit users can never save, even when files are listed, but printing stays enabled.
        If Current.User.IsAUDIT Then
            btnSaveES.Enabled = False
        End If
    End Sub

    Private Sub btnGTD_ARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGTD_ARJ.Click
        Dim FrmGTD_ARJ As New FrmGTD_ARJ

        FrmGTD_ARJ.ShowDialog()

    End Sub
    ''' <summary>
    ''' Returns True only when the receipt file is written, read back and stored by
    ''' GTD_ARJ_FTS_DETAILS_UPDATE. Each failure shows a message and returns False. OkES or ErrES is
    ''' incremented and KvitName is set as soon as the file is written, so they can already be
    ''' updated when a later database step fails.
    ''' </summary>
    Public Function MakeXML_KVIT_ES(ByVal sFullPathToKVIT As String, _
                                    ByVal sFileName As String, _
                                    ByVal iRow As Integer, _
                                    ByRef ErrES As Integer, _
                                    ByRef OkES As Integer, _
                                    ByRef strOK As String, _
                                    ByRef strBAD As String, _
                                    ByVal strOKInfo As String, _
                                    ByVal intRESIDENT_ID As Integer, _
                                    ByVal intPS_ID As Integer, _
                                    ByRef KvitName As String) As Boolean
        Dim sFullFileName As String = ""
        Dim DocFileNameWithoutPath As String = ""
        Dim ds As New DataSet
        Dim sTempID As String = ""
        Dim iLengthCorrectFileName As Integer
        Dim shStart As Short
        Dim stxml As New StringBuilder
        Dim strERROR_TEXT As String = ""
        Dim fs As FileStream
        Dim fl As FileStream
        Dim binaryByte() As Byte

        Dim UserTime As DateTime = DateTime.Now
        Dim N_ESDT As String = ""
        Dim D_ESDT As String = ""
        Dim OPER As String = ""
        Dim TEL_OPER As String = ""
        Dim REZ_ESDT As String = ""
        Dim T_ESDT As String = ""
        Dim NFILE_ESDT As String = ""
        Dim SIZE_ESDT As String = ""

        MakeXML_KVIT_ES = False
        KvitName = ""
        ' This is the width of the first two report columns. A strOK line is " " + name + " I " +
        ' receipt name, and the receipt name has the same length as sFileName, giving 1+n+3+n =
        ' 2n+4. For a 50-character name that is 104 spaces, so strBAD lines line up under the
        ' third column.
        iLengthCorrectFileName = sFileName.Length * 2 + 4

        shStart = DSXml.Tables(0).Rows(iRow).Item("FileName").ToString.IndexOf("_")
        DocFileNameWithoutPath = DSXml.Tables(0).Rows(iRow).Item("FileName").ToString.Substring(shStart + 28, 12)

        Try
            ' Only the first row returned for NFILE_ESDT = sFileName is used. If no row is found,
            ' the function exits without adding to strBAD.
            Dim da As New SqlDataAdapter("EXECUTE GTD_ARJ_FTS_DETAILS_SELECT @BANK_ID = @BANK_ID, @NFILE_ESDT = @NFILE_ESDT", Common.gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", Common.gBANK_ID)
            da.SelectCommand.Parameters.AddWithValue("@NFILE_ESDT", sFileName)

            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            da.Fill(ds)
            If ds.Tables(0).Rows.Count > 0 Then
                sTempID = ds.Tables(0).Rows(0).Item("GTD_ARJ_FTS_DETAILS_ID").ToString
                ' The number is left-padded with zeros to 10 characters, so "123" becomes
                ' "0000000123".
                N_ESDT = ds.Tables(0).Rows(0).Item("N_ESDT").ToString.PadLeft(10, "0"c)
                D_ESDT = Format(ds.Tables(0).Rows(0).Item("D_ESDT"), "dd.MM.yyyy")
                T_ESDT = Format(ds.Tables(0).Rows(0).Item("D_ESDT"), "HH:mm:ss")
                NFILE_ESDT = ds.Tables(0).Rows(0).Item("NFILE_ESDT").ToString
                SIZE_ESDT = ds.Tables(0).Rows(0).Item("SIZE_ESDT").ToString

                ' These three text fields pass through ReplaceXml before being placed between
                ' tags.
                OPER = ReplaceXml(ds.Tables(0).Rows(0).Item("OPER").ToString)
                TEL_OPER = ReplaceXml(ds.Tables(0).Rows(0).Item("TEL_OPER").ToString)
                REZ_ESDT = ReplaceXml(ds.Tables(0).Rows(0).Item("REZ_ESDT").ToString)
            Else
                MsgBox("Информация о файле :" + Chr(13) + Chr(10) + sFileName + Chr(13) + Chr(10) + " не найдена в базе данных. " + _
                        "Проверьте наличие данного файла в указанном каталоге и повторите принятие ЭС.", MsgBoxStyle.Exclamation, Me.Text)
                Exit Function
            End If
        Catch Ex As Exception
            MsgBox("Ошибка при выполнении процедуры GTD_ARJ_FTS_DETAILS_SELECT." + Ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        Finally
            Common.gConString.Close()

        End Try

        ' REZ_ESDT must be non-empty, because Substring(0, 1) runs outside any Try. A leading "0"
        ' swaps the first character of the name to F (accepted); anything else swaps it to E. For
        ' example, "DT..." becomes "FT..." or "ET...".
        If REZ_ESDT.Trim.Substring(0, 1) = "0" Then
            sFullFileName = sFullPathToKVIT.Trim + "\F" + sFileName.Trim.Substring(1, sFileName.Trim.Length - 1)
            DocFileNameWithoutPath = "F" + sFileName.Trim.Substring(1, sFileName.Trim.Length - 1)
        Else
            sFullFileName = sFullPathToKVIT.Trim + "\E" + sFileName.Trim.Substring(1, sFileName.Trim.Length - 1)
            DocFileNameWithoutPath = "E" + sFileName.Trim.Substring(1, sFileName.Trim.Length - 1)
        End If
        Try
            ' Any existing receipt with this name is deleted first. Errors from Kill, such as the
            ' file not existing, are ignored.
            Kill(sFullFileName)
        Catch ex As Exception

        End Try
        '*********************************************************************************** Создаем файл **************
        Try
            fs = New FileStream(sFullFileName, FileMode.Create, FileAccess.Write)
        Catch Ex As Exception
            MsgBox("Ошибка при создании файла :" + Chr(13) + Chr(10) + sFullFileName + Chr(13) + Chr(10) + Ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
            strBAD = strBAD + "".PadLeft(iLengthCorrectFileName) + " I" + " Ошибка при создании файла " + sFullFileName + Chr(13) + Chr(10)
            Exit Function
        End Try
        '*********************************************************************************** Создаем текст XML файла **************
        Try
            stxml.Append("<?xml version=" + Chr(34) + "1.0" + Chr(34) + " encoding=" + Chr(34) + "windows-1251" + Chr(34) + "?>" + Chr(13) + Chr(10))
            stxml.Append("<?xml-stylesheet type=" + Chr(34) + "text/xsl" + Chr(34) + " href=" + Chr(34) + "kvit_esdt_bnk.xsl" + Chr(34) + "?>" + Chr(13) + Chr(10))
            stxml.Append("<KVIT_ESDT_BNK>" + Chr(13) + Chr(10))
            stxml.Append("<N_ESDT>" + N_ESDT + "</N_ESDT>" + Chr(13) + Chr(10))
            stxml.Append("<D_ESDT>" + ChangeSepDate(D_ESDT) + "</D_ESDT>" + Chr(13) + Chr(10))
            stxml.Append("<T_ESDT>" + T_ESDT + "</T_ESDT>" + Chr(13) + Chr(10))
            ' gBankRegNumber must have at least 9 characters. Characters 0-3 and 5-8 go into the
            ' two tags, and the character at index 4 is skipped.
            stxml.Append("<SND_ESDT_REGN_B>" + Common.gBankRegNumber.Substring(0, 4) + "</SND_ESDT_REGN_B>" + Chr(13) + Chr(10))
            stxml.Append("<SND_ESDT_FIL_B>" + Common.gBankRegNumber.Substring(5, 4) + "</SND_ESDT_FIL_B>" + Chr(13) + Chr(10))
            stxml.Append("<NFILE_ESDT>" + NFILE_ESDT + "</NFILE_ESDT>" + Chr(13) + Chr(10))
            stxml.Append("<SIZE_ESDT>" + SIZE_ESDT + "</SIZE_ESDT>" + Chr(13) + Chr(10))
            ' Only the first character of REZ_ESDT is written, which is the same character that
            ' chose the F or E prefix.
            stxml.Append("<REZ_ESDT>" + REZ_ESDT.Substring(0, 1) + "</REZ_ESDT>" + Chr(13) + Chr(10))

            Dim DS_ERROR As New DataSet
            Try
                Dim daERROR As New SqlDataAdapter("EXECUTE GTD_ES_ERROR_SELECT @BANK_ID = @BANK_ID, @GTD_ARJ_FTS_DETAILS_ID = @GTD_ARJ_FTS_DETAILS_ID", Common.gConString)
                daERROR.SelectCommand.Parameters.AddWithValue("@BANK_ID", Common.gBANK_ID)
                daERROR.SelectCommand.Parameters.AddWithValue("@GTD_ARJ_FTS_DETAILS_ID", sTempID)
                daERROR.SelectCommand.CommandTimeout = Common.gCommandTimeout
                daERROR.Fill(DS_ERROR)
                Dim i As Integer
                Dim StrNAME As String
                ' The ERRORS_ESDT wrapper opens on the first row and closes on the last, so when
                ' there are zero error rows the element is left out entirely. nRec is the row
                ' count, and RecId counts from 1.
                For i = 0 To DS_ERROR.Tables(0).Rows.Count - 1
                    If i = 0 Then
                        stxml.Append("<ERRORS_ESDT nRec=" + Chr(34) + DS_ERROR.Tables(0).Rows.Count.ToString + Chr(34) + ">" + Chr(13) + Chr(10))
                    End If
                    stxml.Append("<ERR_ESDT_REC RecId=" + Chr(34) + (i + 1).ToString + Chr(34) + ">" + Chr(13) + Chr(10))
                    stxml.Append("<KOD_ERR_ESDT>" + DS_ERROR.Tables(0).Rows(i).Item("KOD").ToString.PadLeft(3, "0"c) + "</KOD_ERR_ESDT>" + Chr(13) + Chr(10))
                    ' For code 30 with both IDs positive, the text is built from the D_CLOSE and
                    ' O_CLOSE values that Read_PS_REKV_by_ID returns. The fixed text passes
                    ' through ReplaceXml because it contains "<N_PC>".
                    If DS_ERROR.Tables(0).Rows(i).Item("KOD").ToString.Trim = "30" And intRESIDENT_ID > 0 And intPS_ID > 0 Then
                        stxml.Append("<NAM_ERR_ESDT>" + ReplaceXml("УК с номером, указанным в теге <N_PC>, снят с учета ") _
                                + Format(Read_PS_REKV_by_ID(intRESIDENT_ID, intPS_ID, "D_CLOSE"), "dd.MM.yyyy") _
                                + " по основанию " + ReplaceXml(Read_PS_REKV_by_ID(intRESIDENT_ID, intPS_ID, "O_CLOSE")) _
                                + "</NAM_ERR_ESDT>" + Chr(13) + Chr(10))
                    Else
                        stxml.Append("<NAM_ERR_ESDT>" + ReplaceXml(DS_ERROR.Tables(0).Rows(i).Item("NAME").ToString) + "</NAM_ERR_ESDT>" + Chr(13) + Chr(10))
                    End If
                    ' The report line uses the raw NAME column with a quoted three-digit code, so
                    ' KOD 5 gives "005" - name.
                    StrNAME = Chr(34) + DS_ERROR.Tables(0).Rows(i).Item("KOD").ToString.PadLeft(3, "0"c) + Chr(34) + " - " + DS_ERROR.Tables(0).Rows(i).Item("NAME").ToString
                    ' Texts up to 100 characters take one report line. Longer ones are split by
                    ' SplitText2 into [Variant], and each piece added is padded to 100 characters
                    ' behind the same column prefix.
                    If StrNAME.Trim.Length <= 100 Then
                        strERROR_TEXT = strERROR_TEXT + "".PadLeft(iLengthCorrectFileName) + " I " + StrNAME + Chr(13) + Chr(10)
                    Else
                        Dim [Variant](0) As String
                        SplitText2(StrNAME, 100, [Variant])

                        If UBound([Variant]) >= 1 Then
                            For k As Integer = 0 To UBound([Variant]) - 1
                                strERROR_TEXT = strERROR_TEXT + "".PadLeft(iLengthCorrectFileName) + " I " + [Variant](k).ToString.Trim.PadRight(100) + Chr(13) + Chr(10)
                            Next
                        End If

                    End If
                    stxml.Append("</ERR_ESDT_REC>" + Chr(13) + Chr(10))
                    If i = DS_ERROR.Tables(0).Rows.Count - 1 Then
                        stxml.Append("</ERRORS_ESDT>" + Chr(13) + Chr(10))
                    End If
                Next
            Catch Ex As Exception
                ' If reading the error rows fails, the partly created receipt is closed and
                ' deleted before returning False, so no incomplete file is left behind.
                fs.Close()
                Try
                    Kill(sFullFileName)
                Catch ex2 As Exception
                End Try
                Common.MsgError("Ошибка при считывании из БД информации об ошибках выявленых в процессе принятия ЭС." + Chr(13) + Chr(10) + Ex.ToString, Me.Text)
                strBAD = strBAD + "".PadLeft(iLengthCorrectFileName) + " I" + " Ошибка при считывании из БД информации об ошибках выявленых в процессе принятия ЭС." + Chr(13) + Chr(10)
                Exit Function
            Finally
                Common.gConString.Close()
            End Try
            stxml.Append("<DATE_KVIT_ESDT_BNK>" + ChangeSepDate(Format(UserTime, "dd.MM.yyyy")) + "</DATE_KVIT_ESDT_BNK>" + Chr(13) + Chr(10))
            stxml.Append("<TIME_KVIT_ESDT_BNK>" + Format(UserTime, "HH:mm:ss") + "</TIME_KVIT_ESDT_BNK>" + Chr(13) + Chr(10))
            stxml.Append("<OPER>" + OPER + "</OPER>" + Chr(13) + Chr(10))
            stxml.Append("<TEL_OPER>" + TEL_OPER + "</TEL_OPER>" + Chr(13) + Chr(10))
            stxml.Append("</KVIT_ESDT_BNK>" + Chr(13) + Chr(10))

            Dim sw As StreamWriter
            ' StreamWriter.Close also closes fs, so the fs.Close after it is a second close.
            sw = New StreamWriter(fs, System.Text.Encoding.GetEncoding(1251))
            sw.Write(stxml.ToString())
            sw.Close()
            fs.Close()
            File.SetCreationTime(sFullFileName, UserTime)
            ' An accepted file adds one strOK line: the file name, the receipt name and strOKInfo.
            ' A rejected file adds the collected error lines to strBAD, which is just a blank line
            ' when there were no error rows.
            If REZ_ESDT.Trim.Substring(0, 1) = "0" Then
                OkES += 1
                strOK = strOK + " " + sFileName + " I" + " " + DocFileNameWithoutPath + " I " + strOKInfo + Chr(13) + Chr(10)
            Else
                ErrES += 1
                strBAD = strBAD + strERROR_TEXT + Chr(13) + Chr(10)
            End If
            KvitName = DocFileNameWithoutPath
        Catch Ex As Exception
            fs.Close()
            Try
                Kill(sFullFileName)
            Catch ex2 As Exception
            End Try
            MsgBox("Ошибка при формировании квитанции о принятии/непринятии ЭС." + Chr(13) + Chr(10) + Ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
            strBAD = strBAD + "".PadLeft(iLengthCorrectFileName) + " I" + " Ошибка при формировании квитанции о принятии/непринятии ЭС." + Chr(13) + Chr(10)
            Exit Function
        End Try
        '*********************************************************************************** Считываем квитанцию в БИНАРНЫЙ ФАЙЛ **************
        ReDim binaryByte(0)
        ' The receipt is read back from disk, so the bytes stored in the database are exactly what
        ' was written, including the windows-1251 encoding.
        fl = New FileStream(sFullFileName, FileMode.OpenOrCreate, FileAccess.Read)
        ' ReDim takes an upper bound, so the array holds exactly the fl.Length bytes of the receipt,
        ' and the whole array is sent as @KVIT.
        ReDim binaryByte(CInt(fl.Length) - 1)
        Try
            fl.Read(binaryByte, 0, CInt((fl.Length)))
        Catch IO_Ex As IOException
            binaryByte = Nothing
            MsgBox("Ошибка при чтении файла с квитанцией:" & Chr(13) + Chr(10) + sFullFileName.Trim & Chr(13) + Chr(10) + _
                    IO_Ex.Message & Chr(13) + Chr(10) + IO_Ex.Source.ToString, MsgBoxStyle.Exclamation, "Чтение файла с квитанцией.")
            strBAD = strBAD + "".PadLeft(iLengthCorrectFileName) + " I" + " Ошибка при чтении файла с квитанцией " + sFullFileName + Chr(13) + Chr(10)
            Exit Function
        Finally
            fl.Close()
        End Try
        Try
            Common.gConString.Open()
            Dim gComm As New SqlClient.SqlCommand
            Dim retValue As Integer
            gComm.CommandType = CommandType.StoredProcedure
            gComm.CommandText = "GTD_ARJ_FTS_DETAILS_UPDATE"
            gComm.Connection = Common.gConString
            ' @RC is an Int output parameter. Only the value 10 is treated as a failure here; any
            ' other value still lets the function return True.
            gComm.Parameters.Add(New SqlParameter("@RC", System.Data.SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
            gComm.Parameters.Add(New SqlParameter("@BANK_ID", Common.gBANK_ID))
            gComm.Parameters.Add(New SqlParameter("@GTD_ARJ_FTS_DETAILS_ID", sTempID))
            gComm.Parameters.Add(New SqlParameter("@KVIT_FILEPATH", sFullFileName))
            gComm.Parameters.Add(New SqlParameter("@KVIT_FILENAME", System.IO.Path.GetFileName(sFullFileName)))
            gComm.Parameters.Add(New SqlParameter("@KVIT", binaryByte))
            gComm.ExecuteNonQuery()
            retValue = CInt(gComm.Parameters.Item("@RC").Value)
            If retValue <> 0 Then
                If retValue = 10 Then
                    MsgBox("Ошибка при сохранении квитанции " + sFullFileName, MsgBoxStyle.Exclamation, Me.Text)
                    Exit Function
                End If
            End If
        Catch Ex As Exception
            MsgBox("Ошибка при коррекции информации в таблице GTD_ARJ_FTS_DETAILS." + Chr(13) + Chr(10) + Ex.ToString, MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        Finally
            Common.gConString.Close()
        End Try
        ' This point is reached only after the database update, so True means both the file and
        ' its stored copy exist.
        MakeXML_KVIT_ES = True
    End Function
End Class
