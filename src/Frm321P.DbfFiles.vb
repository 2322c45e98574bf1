' Builds the DBF file of electronic messages for operations chosen on the form and writes it in
' dBASE III layout. MakeFileZapros (ticked operations, new records) and MakeRepDBFFile (one sent
' operation, chosen action) both lead into MakeDBFFile. MakeDBFFile first registers the file in
' the journal to get its id, then fills one DataTable row per operation from two stored procedures
' read through ReadKFM, saves each operation's presentation date, and hands the table to WriteDBF.
' DbfFields defines both the DataTable columns and the binary layout, so a field added there
' appears in both.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class Frm321P
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fields of a record of the DBF file of electronic messages (ОЭС): name, type (C, N, D),
    ''' length, decimals. The values come from ZAPROS_KFM_ALL_SEL_BY_ID (the operation) and
    ''' ZAPROS_KFM_CHECK_LENGTH_FIELDS (its participants: U0 - Клиент Банка or counterparty as
    ''' B_RECIP says, U3 - the other one); the lengths are the ones CheckLengthFields checks.
    ''' ACTION is 1 - new record, 2 - correction, 3 - replacement, 4 - deletion (Frm321PRepDBFQuestion).
    ''' </summary>
    Private Shared ReadOnly DbfFields As Object(,) = {
        {"ACTION", "C", 1, 0}, {"NUMB_P", "N", 10, 0}, {"DATE_P", "D", 8, 0},
        {"TERROR", "C", 1, 0}, {"VO", "C", 4, 0}, {"DOP_V", "C", 40, 0}, {"DIRECTION", "C", 1, 0},
        {"DATA", "D", 8, 0}, {"SUME", "N", 20, 2}, {"SUM", "N", 20, 2}, {"CURREN", "C", 3, 0},
        {"PR_CON", "C", 1, 0}, {"PRIZ6001", "C", 1, 0}, {"DATE_S", "D", 8, 0},
        {"NUM_PAY_D", "C", 20, 0}, {"DATE_PAY_D", "D", 8, 0}, {"VP_0", "C", 3, 0},
        {"PRIM", "C", 254, 0}, {"DESCR", "C", 254, 0}, {"B_RECIP", "N", 1, 0},
        {"NAMEU0", "C", 254, 0}, {"AMR_R0", "C", 40, 0}, {"AMR_G0", "C", 40, 0}, {"AMR_U0", "C", 40, 0},
        {"AMR_D0", "C", 7, 0}, {"AMR_K0", "C", 7, 0}, {"AMR_O0", "C", 7, 0},
        {"ADRESS_R0", "C", 40, 0}, {"ADRESS_G0", "C", 40, 0}, {"ADRESS_U0", "C", 40, 0},
        {"ADRESS_D0", "C", 7, 0}, {"ADRESS_K0", "C", 7, 0}, {"ADRESS_O0", "C", 7, 0},
        {"ACC_B0", "C", 34, 0}, {"ACC_COR_B0", "C", 34, 0},
        {"NAMEU3", "C", 254, 0}, {"AMR_R3", "C", 40, 0}, {"AMR_G3", "C", 40, 0}, {"AMR_U3", "C", 40, 0},
        {"AMR_D3", "C", 7, 0}, {"AMR_K3", "C", 7, 0}, {"AMR_O3", "C", 7, 0},
        {"ADRESS_R3", "C", 40, 0}, {"ADRESS_G3", "C", 40, 0}, {"ADRESS_U3", "C", 40, 0},
        {"ADRESS_D3", "C", 7, 0}, {"ADRESS_K3", "C", 7, 0}, {"ADRESS_O3", "C", 7, 0},
        {"ACC_B3", "C", 34, 0}}

    ''' <summary>
    ''' Makes the DBF file TxtFilePath\TxtFileName of the operations ticked for the file
    ''' (PR_TO_REP) on the "not sent" list, as new records. Each one gets the file row (ZAPROS_KFM)
    ''' and the date of presenting TxtDATE_Z; an operation whose date cannot be saved is left out.
    ''' Col is the number of records written, cntZ the last operation written. 0 - done.
    ''' </summary>
    Private Function MakeFileZapros(ByRef Col As Integer, ByRef cntZ As Integer) As Integer
        ' Collects ZAPROS_KFM_ALL_ID of every row whose PR_TO_REP cell is True, in grid order,
        ' which is also the order in which records are written.
        Dim ids As New List(Of String)
        Dim k As Integer

        For k = 0 To CountNotSend - 1
            If FGridNotSend.Item(k, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "PR_TO_REP")) = True Then
                ids.Add(GridNotSend.Item(k, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "ZAPROS_KFM_ALL_ID")).ToString)
            End If
        Next
        If ids.Count = 0 Then
            MsgBox("Нет операций, отмеченных для включения в ОЭС.", MsgBoxStyle.Information, Text)
            Return -1
        End If
        ' Action "1" marks every record as new. Col and cntZ are passed through, so the caller
        ' sees the count and the last id that MakeDBFFile sets.
        Return MakeDBFFile(ids, "1", Col, cntZ)
    End Function

    ''' <summary>
    ''' Makes the DBF file again for the current operation of the "sent" list, with the record
    ''' action chosen in Frm321PRepDBFQuestion (sACTION). 0 - done.
    ''' </summary>
    Private Function MakeRepDBFFile() As Integer
        Dim Col As Integer
        Dim cntZ As Integer

        ' A missing or blank action from the question form ends here with -1 and no message.
        If sACTION Is Nothing OrElse sACTION.Trim.Length = 0 Then Return -1
        ' Col and cntZ are locals here, so the record count and last id are discarded; only the
        ' 0/-1 result reaches the caller.
        Return MakeDBFFile(New List(Of String) From {GridSend.Item(GridSend.CurrentRowIndex, GetColNumberByName(FTS_SEND, FTS_SENDColumnsCount, "ZAPROS_KFM_ALL_ID")).ToString}, sACTION, Col, cntZ)
    End Function

    ''' <summary>
    ''' Shared body of both entry points. It returns 0 after the file is written and -1 on any
    ''' failure, after showing a message. Col is zeroed first, so it reads 0 on every failure path.
    ''' cntZ keeps what the caller passed until an operation is written.
    ''' </summary>
    Private Function MakeDBFFile(ByVal ids As List(Of String), ByVal sAction As String, ByRef Col As Integer, ByRef cntZ As Integer) As Integer
        Dim ZAPROS_KFM_ID As Integer
        Dim dt As New DataTable("DBF")
        Dim strFileName As String = Path.Combine(TxtFilePath.Text.Trim, TxtFileName.Text.Trim)

        Col = 0
        ' One untyped column per DbfFields entry, named as the field, so WriteDBF can look every
        ' field up by name. Columns that are never set stay DBNull and are written as blanks.
        For k As Integer = 0 To DbfFields.GetUpperBound(0)
            dt.Columns.Add(CStr(DbfFields(k, 0)), GetType(Object))
        Next

        Try
            ' Строка файла ОЭС в журнале
            Dim cmd As New SqlCommand("ZAPROS_KFM_INSERT", gConString) With {.CommandType = CommandType.StoredProcedure, .CommandTimeout = CInt(gCommandTimeout)}
            cmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            cmd.Parameters.AddWithValue("@NUM_Z", TxtNUM_Z.Text.Trim)
            cmd.Parameters.AddWithValue("@DATE_Z", CDate(TxtDATE_Z.Text.Trim))
            cmd.Parameters.AddWithValue("@DBFFILENAME", TxtFileName.Text.Trim)
            cmd.Parameters.AddWithValue("@DBFFILEPATH", TxtFilePath.Text.Trim)
            cmd.Parameters.AddWithValue("@ACTION", sAction)
            cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            cmd.Parameters.Add("@ZAPROS_KFM_ID", SqlDbType.Int).Direction = ParameterDirection.Output
            gConString.Open()
            cmd.ExecuteNonQuery()
            ZAPROS_KFM_ID = CInt(cmd.Parameters("@ZAPROS_KFM_ID").Value)
        Catch ex As Exception
            MsgError("Ошибка при добавлении информации о DBF-файле ОЭС (процедура ZAPROS_KFM_INSERT)." & vbCrLf & ex.Message, Text)
            ' A failure here returns before any operation is read, so no file is made and
            ' SaveDATE_P is never called; the Finally still closes the shared connection.
            Return -1
        Finally
            gConString.Close()
        End Try

        Try
            For Each id As String In ids
                Dim rec As DataRow = dt.NewRow
                ' Values of both results are copied only where the column name matches a DBF field
                ' and the value is not null. For a name both results carry, the second procedure's
                ' value wins, and an empty result adds nothing.
                For Each src As DataTable In {ReadKFM("ZAPROS_KFM_ALL_SEL_BY_ID", id), ReadKFM("ZAPROS_KFM_CHECK_LENGTH_FIELDS", id)}
                    If src.Rows.Count = 0 Then Continue For
                    For Each c As DataColumn In src.Columns
                        If dt.Columns.Contains(c.ColumnName) AndAlso Not IsDBNull(src.Rows(0)(c)) Then rec(c.ColumnName) = src.Rows(0)(c)
                    Next
                Next
                ' ACTION and DATE_P are set after the copying, so values coming from the
                ' procedures cannot override the action and presentation date.
                rec("ACTION") = sAction
                rec("DATE_P") = CDate(TxtDATE_Z.Text.Trim)
                ' A record is kept only when SaveDATE_P returns 0; otherwise the operation is
                ' dropped without a message and the loop goes on. cntZ therefore ends as the id of
                ' the last operation kept.
                If SaveDATE_P(id, ZAPROS_KFM_ID.ToString, TxtDATE_Z.Text.Trim) = 0 Then
                    dt.Rows.Add(rec)
                    cntZ = CInt(id)
                End If
            Next
            ' When every operation was dropped, this exception takes the same path as a write
            ' failure: a message, KillFileZapros with the journal id, and -1.
            If dt.Rows.Count = 0 Then Throw New Exception("Нет записей для DBF-файла.")
            DSdbf.Tables.Clear()
            DSdbf.Tables.Add(dt)
            WriteDBF(strFileName, dt)
            ' Col is set only after WriteDBF returns, so a failed write leaves it at 0.
            Col = dt.Rows.Count
            Return 0
        Catch ex As Exception
            MsgError("Ошибка при формировании DBF-файла ОЭС " & strFileName & "." & vbCrLf & ex.Message, Text)
            KillFileZapros(ZAPROS_KFM_ID.ToString)
            Return -1
        End Try
    End Function

    Private Function ReadKFM(ByVal sProc As String, ByVal ZAPROS_KFM_ALL_ID As String) As DataTable
        Dim DS As New DataSet
        Try
            ' The procedure name is joined into the command text, while the two values go in as
            ' parameters. Errors are not caught here and reach MakeDBFFile's handler. Fill opens
            ' the closed connection itself, and the Finally closes it again.
            Dim DA As New SqlDataAdapter("EXECUTE " & sProc & " @BANK_ID = @BANK_ID, @ZAPROS_KFM_ALL_ID = @ZAPROS_KFM_ALL_ID", gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            DA.SelectCommand.Parameters.AddWithValue("@ZAPROS_KFM_ALL_ID", ZAPROS_KFM_ALL_ID)
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
        Finally
            gConString.Close()
        End Try
        Return DS.Tables(0)
    End Function

    ''' <summary>
    ''' Writes a dBASE III table (code page 866) with the fields of DbfFields; longer values are cut
    ''' to the field length.
    ''' </summary>
    Friend Shared Sub WriteDBF(ByVal strFileName As String, ByVal dt As DataTable)
        Dim enc As System.Text.Encoding = System.Text.Encoding.GetEncoding(866)
        ' Worked sizes for the current table: 49 fields whose lengths sum to 1840, so recLen is
        ' 1841 with the deletion-flag byte. The header is 32 + 32 × 49 + 1 = 1601 bytes.
        Dim nFields As Integer = DbfFields.GetUpperBound(0) + 1
        Dim recLen As Integer = 1
        For k As Integer = 0 To nFields - 1
            recLen += CInt(DbfFields(k, 2))
        Next

        Using bw As New BinaryWriter(File.Create(strFileName))
            Dim d As Date = Date.Today
            ' Header, 32 bytes in all: version byte 3, the year minus 1900, month and day, then
            ' the record count as a little-endian UInt32. Header and record lengths follow as
            ' UInt16, then 17 reserved zero bytes, the code page marker and two more zeros.
            bw.Write(CByte(3))
            bw.Write(CByte(d.Year - 1900)) : bw.Write(CByte(d.Month)) : bw.Write(CByte(d.Day))
            bw.Write(CUInt(dt.Rows.Count))
            bw.Write(CUShort(32 + 32 * nFields + 1))
            bw.Write(CUShort(recLen))
            bw.Write(New Byte(16) {})
            bw.Write(CByte(&H65))           ' язык: cp866
            bw.Write(New Byte(1) {})
            For k As Integer = 0 To nFields - 1
                ' Each field descriptor is 32 bytes: the name in 11 zero-filled ASCII bytes, the
                ' type letter, 4 zero bytes, length, decimals and 14 zero bytes. The longest name
                ' has 10 characters, so every name keeps a trailing zero; a name over 11
                ' characters would make CopyTo throw.
                Dim name(10) As Byte
                System.Text.Encoding.ASCII.GetBytes(CStr(DbfFields(k, 0))).CopyTo(name, 0)
                bw.Write(name)
                bw.Write(CByte(AscW(CStr(DbfFields(k, 1)))))
                bw.Write(New Byte(3) {})
                bw.Write(CByte(DbfFields(k, 2)))
                bw.Write(CByte(DbfFields(k, 3)))
                bw.Write(New Byte(13) {})
            Next
            bw.Write(CByte(&HD))

            For Each row As DataRow In dt.Rows
                ' A leading space is the dBASE flag for a record that is not deleted.
                bw.Write(CByte(AscW(" "c)))
                For k As Integer = 0 To nFields - 1
                    Dim len As Integer = CInt(DbfFields(k, 2))
                    Dim v As Object = row(CStr(DbfFields(k, 0)))
                    Dim s As String = ""
                    If Not IsDBNull(v) AndAlso v IsNot Nothing Then
                        Select Case CStr(DbfFields(k, 1))
                            Case "D" : s = CDate(v).ToString("yyyyMMdd")
                            ' Numbers use the field's decimal count and an invariant decimal
                            ' point. For example, SUME 1234.5 becomes "1234.50" and is then
                            ' right-aligned in 20 characters. Dates become 8 digits, and text is
                            ' trimmed.
                            Case "N" : s = CDec(v).ToString("F" & CStr(DbfFields(k, 3)), Globalization.CultureInfo.InvariantCulture)
                            Case Else : s = v.ToString.Trim
                        End Select
                    End If
                    ' Values are cut before padding, so a number too long for its field loses its
                    ' rightmost characters. Code page 866 is single-byte, so each padded string
                    ' gives exactly len bytes and every record stays recLen long.
                    If s.Length > len Then s = s.Substring(0, len)
                    s = If(CStr(DbfFields(k, 1)) = "N", s.PadLeft(len), s.PadRight(len))
                    bw.Write(enc.GetBytes(s))
                Next
            Next
            ' A 0x1A byte after the last record marks the end of the file.
            bw.Write(CByte(&H1A))
        End Using
    End Sub

End Class
