' Writes a tab-separated export file in the Windows-1251 code page, with one block of lines for
' each bank row marked in the grid. The lines are built from a chain of stored procedures that run
' per bank, per currency and per row code. The form supplies every call: the year and month, the
' optional N_DEC from cmbDec, the signer and contact fields, and radio buttons that choose the
' identifier at the start of each line and the tag suffix. For each bank, eight top-level calls
' fill datasets and emptiness flags are derived from them. Attribute lines, empty-section markers,
' currency lists and the blocks Rvo, Rit, Rst, Svo, Sit, Sst, Nvo, Nit and Nst are then written in
' that fixed order, with nested calls fetching detail rows. Any failure shows an error, stops the
' export, closes the file and returns False.
Imports System.Data.SqlClient
Imports BCCAS.BccasMgr

Imports System.Data.OleDb
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO

Partial Public Class Frm664_PTK_PCD
    Inherits System.Windows.Forms.Form


#Region "Процедура Экспорта информации в программно-технологический комплекс подготовки и сбора данных (ПТК ПСД) за < 2019_01_01 "

    ''' <summary>
    ''' Процедура Экспорта информации в программно-технологический комплекс подготовки и сбора данных (ПТК ПСД)
    ''' </summary>
    Private Function ExportToPTKPCD_2019_01_01() As Boolean

        ' Result of the export. It is set True before any work and only a Catch block sets it back
        ' to False. Each Catch also ends the function, so False always means the file was either
        ' never opened or was left holding only the lines written before the failure.
        Dim IsOk As Boolean = False


        ' Requisites of the current bank from BANKS_SELECT_BY_ID. The code reads Tables(0).Rows(0)
        ' directly for BIK, REGNB, OKATO, OKPOB, OGRNB, NAMEB and POST_ADRES, so the procedure
        ' must return a row for every marked bank. Without that row the outer Catch ends the
        ' export.
        Dim ds_tmp_bank_rekv As New DataSet
        ' Currency rows of section R1. Tables(0) holds KVAL, REST_BEGIN and REST_END for each
        ' currency. Tables(1) holds TOTAL_SUM_OUT and TOTAL_SUM_IN, and the Rit block pairs its
        ' rows with Tables(0) by position.
        Dim ds_tmp_F664_4_r1 As New DataSet
        ' Operation codes with SUM_OUT and SUM_IN for a single R1 currency, refilled inside the
        ' Rvo loop for each KVAL.
        Dim ds_tmp_F664_4_r1_kodop As New DataSet
        ' Currency list of R2 from F664_4_R2_EXPORT_KVAL. Only its KVAL column is read: it feeds
        ' the merged kv list and is the outer loop of the Rst block.
        Dim ds_tmp_F664_4_r2_kstr As New DataSet
        ' Row codes (KSTR) for a single R2 currency, refilled for each KVAL in the Rst block.
        Dim ds_tmp_F664_4_r2_kstr_kodop As New DataSet
        ' Operation codes with SUM_OUT and SUM_IN for a single R2 currency and KSTR pair, refilled
        ' in the innermost Rst loop.
        Dim ds_tmp_F664_4_r2_kodop As New DataSet
        ' Currency rows of R3. Unlike R1, TOTAL_SUM_OUT and TOTAL_SUM_IN sit in the same Tables(0)
        ' row as KVAL, so the Sit block needs no second table.
        Dim ds_tmp_F664_4_r3 As New DataSet
        ' Operation codes with sums for a single R3 currency, refilled for each KVAL in the Svo
        ' block.
        Dim ds_tmp_F664_4_r3_kodop As New DataSet
        ' Currency list of R4 from F664_4_R4_EXPORT_KVAL. It is used like the R2 list, but only
        ' for the Sst block and the r2_is_empty test, never for the kv lines.
        Dim ds_tmp_F664_4_r4_kstr As New DataSet
        ' Row codes (KSTR) for a single R4 currency, refilled for each KVAL in the Sst block.
        Dim ds_tmp_F664_4_r4_kstr_kodop As New DataSet
        ' Operation codes with sums for a single R4 currency and KSTR pair, refilled in the
        ' innermost Sst loop.
        Dim ds_tmp_F664_4_r4_kodop As New DataSet
        ' R5 data read as four result sets. Tables(0) and Tables(2) hold operation rows, written
        ' with the trailing field 01 and 02. Tables(1) and Tables(3) each hold one totals row for
        ' the same two groups, and that row is read by Rows(0) without a count check.
        Dim ds_tmp_F664_4_r5 As New DataSet
        ' Operation codes with sums for a single BN row code, refilled for each KSTR in the first
        ' Nst pass.
        Dim ds_tmp_F664_4_r6_BN_kstr_kodop As New DataSet
        ' Operation codes with sums for a single UN row code, refilled for each KSTR in the second
        ' Nst pass.
        Dim ds_tmp_F664_4_r6_UN_kstr_kodop As New DataSet
        ' KSTR rows returned by F664_4_R6_EXPORT_KSTR when it is called with TYPE_SCHET 'БН'.
        ' Their lines carry the trailing field 01, and an empty result sets r61_IsEmpty.
        Dim ds_tmp_F664_4_r6_BN As New DataSet
        ' KSTR rows returned by the same procedure with TYPE_SCHET 'ЮН'. Their lines carry the
        ' trailing field 02, and an empty result sets r62_IsEmpty.
        Dim ds_tmp_F664_4_r6_UN As New DataSet

        ' Despite its name, this flag only records that sections R1 through R6 are all empty for
        ' the current bank. When it is set, the single pr00 marker replaces all the finer markers.
        Dim last_kval_is_exist As Boolean = False
        ' Scratch flag for the R2 currency merge. It becomes True when the current R2 KVAL was
        ' already found in R1, so no second kv line is written for it.
        Dim kval_in_old_kval_is_exist As Boolean = False

        ' True when both R1 and the R2 currency list returned no rows; it drives the pr12 marker.
        Dim r1_is_empty As Boolean = False
        ' True when both R3 and the R4 currency list returned no rows; it drives the pr34 marker.
        Dim r2_is_empty As Boolean = False
        ' True only when all four R5 and R6 subgroups are empty. It makes pr56 replace the pr51,
        ' pr52, pr61 and pr62 markers.
        Dim r56_is_empty As Boolean = False

        ' Flags for R5 group 01 and group 02 and for the BN and UN row lists of R6. r51 and r52
        ' also decide whether the Nit totals are written. The R6 lists need no such gate, because
        ' an empty table makes its loop write nothing.
        Dim r51_IsEmpty As Boolean = False
        Dim r52_IsEmpty As Boolean = False
        Dim r61_IsEmpty As Boolean = False
        Dim r62_IsEmpty As Boolean = False

        ' Suffix inserted after F664 in every section tag. It is empty when rbtnMon is checked and
        ' D for any other choice, so the attribute tag becomes F664Rvo in the first case and
        ' F664DRvo in the second.
        Dim bIsBN As String = ""

        ' Prefix shared by every line of the current bank: identifier, tab, reporting date, tab.
        ' It is rebuilt twice per bank: once for the attribute lines and once for the data lines.
        Dim sOccurrence As String = ""
        ' Line buffer. Each output line is built by copying the current base string here and
        ' appending fields, then it is written; the next line starts again from a fresh copy.
        Dim sAttributeVALUES As String = ""
        ' Prefix plus the tag of the block being written. It is reassigned before each block, so
        ' every line of a block starts with the same leading fields.
        Dim sAttributeCOMMENTS As String = ""
        ' Complete attribute line: attribute base, attribute name, value, then the F664 tag with
        ' bIsBN and Rvo.
        Dim sAttribute As String = ""

        ' Loop indexes shared by all blocks. i walks the outer rows of a section, k1 walks KSTR
        ' rows, and j walks operation codes or, in the currency merge, the R1 rows. The bank index
        ' k is declared by its own For.
        Dim i, j, k1 As Integer

        IsOk = True

        ' The status text stays until the Finally clears it. The file-open failure path clears it
        ' early, because that path returns before the main Try.
        StatusBarPanel1.Text = "... Ждите. Выполняется экспорт информации ..."
        ' Only rbtnMon is tested here, so every other selection gives the D suffix.
        If rbtnMon.Checked = True Then
            bIsBN = ""
        Else
            bIsBN = "D"
        End If

        ' Deletes the previous output first. Any failure here, such as a missing file, is ignored.
        ' A file that is still in use then fails at the StreamWriter open below and is reported
        ' there.
        Try
            FileSystem.Kill(tbPath.Text.Trim)
        Catch exp As Exception
        End Try

        Dim sw As StreamWriter
        Try
            ' Passing False for append creates or overwrites the file. Code page 1251 is the
            ' Windows Cyrillic encoding, so Cyrillic text from the database and the form is
            ' written one byte per character.
            sw = New StreamWriter(tbPath.Text.Trim, False, System.Text.Encoding.GetEncoding(1251))
        Catch exp As Exception
            ' This failure returns before the main Try is entered, so its Finally does not run. sw
            ' was never assigned and nothing needs closing.
            IsOk = False
            StatusBarPanel1.Text = ""
            MsgError("Файл с экспортом данных не сформирован." & vbNewLine & "Ошибка открытия файла " & tbPath.Text.Trim & vbNewLine & _
                     "Возможно файл открыт или используется другим Пользователем или каталог, в котором формируется файл имеет разрешение только на чтение." & vbNewLine & _
                     exp.ToString, Me.Text)
            Exit Function
        End Try
        ' The main Try wraps the whole bank loop. Its Finally closes the writer on every exit,
        ' including the Exit Function calls made from the inner Catch blocks.
        Try
            ' Walks all lngBANKSCount grid rows. Columns are found by name through
            ' GetColNumberByName, so the grid's column order does not matter. Only rows whose MARK
            ' cell converts to True are exported, and each writes its whole block of lines before
            ' the next bank starts.
            For k As Integer = 0 To lngBANKSCount - 1
                If Convert.ToBoolean(grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "MARK"))) = True Then
                    Try
                        ' Each top-level call sends the same five values: the bank id as a string,
                        ' the user's UID, the trimmed year and month strings, and N_DEC. The
                        ' EXECUTE text binds every placeholder by name, so the order of the
                        ' Parameters collection is irrelevant.
                        Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                        ("EXECUTE " & _
                        "F664_4_R1_EXPORT " & _
                        " @BANK_ID = @BANK_ID" & _
                        ", @UID     = @UID" & _
                        ", @YEAR    = @YEAR" & _
                        " , @MONTH   = @MONTH" & _
                        ",  @N_DEC   = @N_DEC", gConString)
                        cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                        cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                        cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                        ' When cmbDec is blank, DBNull.Value is sent, so the procedure receives
                        ' SQL NULL rather than an empty string. Any non-blank text is sent
                        ' trimmed.
                        cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                        cmd.SelectCommand.CommandTimeout = gCommandTimeout
                        ' Clear removes the rows left from the previous bank but keeps the tables.
                        ' Without it, Fill would add this bank's rows after the old ones, and the
                        ' earlier bank's data would be exported again.
                        ds_tmp_F664_4_r1.Clear()
                        cmd.Fill(ds_tmp_F664_4_r1)
                    Catch exp As Exception
                        IsOk = False
                        MsgError("Ошибка при выполнении хранимой процедуры F664_4_R1_EXPORT." & vbNewLine & _
                                 exp.ToString, Me.Text)
                        Exit Function
                    End Try

                    Try
                        ' This call fills only the R2 currency list. Its KVAL values are later
                        ' sent back as @KVAL to fetch row codes and operations.
                        Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                        ("EXECUTE " & _
                        "F664_4_R2_EXPORT_KVAL " & _
                        " @BANK_ID  = @BANK_ID" & _
                        ", @UID      = @UID" & _
                        ", @YEAR     = @YEAR" & _
                        " , @MONTH    = @MONTH" & _
                        ", @N_DEC    = @N_DEC", gConString)
                        cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                        cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                        cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                        cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                        cmd.SelectCommand.CommandTimeout = gCommandTimeout
                        ds_tmp_F664_4_r2_kstr.Clear()
                        cmd.Fill(ds_tmp_F664_4_r2_kstr)
                    Catch exp As Exception
                        IsOk = False
                        MsgError("Ошибка при выполнении хранимой процедуры F664_4_R2_EXPORT_KVAL." & vbNewLine & _
                                 exp.ToString, Me.Text)
                        Exit Function
                    End Try

                    Try
                        ' The R3 result serves the Svo and Sit blocks and, together with the R4
                        ' list, the r2_is_empty test.
                        Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                        ("EXECUTE " & _
                        "F664_4_R3_EXPORT " & _
                        " @BANK_ID = @BANK_ID" & _
                        ", @UID     = @UID" & _
                        ", @YEAR    = @YEAR" & _
                        " , @MONTH   = @MONTH" & _
                        ",  @N_DEC   = @N_DEC", gConString)
                        cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                        cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                        cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                        cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                        cmd.SelectCommand.CommandTimeout = gCommandTimeout
                        ds_tmp_F664_4_r3.Clear()
                        cmd.Fill(ds_tmp_F664_4_r3)
                    Catch exp As Exception
                        IsOk = False
                        MsgError("Ошибка при выполнении хранимой процедуры F664_4_R3_EXPORT." & vbNewLine & _
                                 exp.ToString, Me.Text)
                        Exit Function
                    End Try

                    Try
                        ' The R4 currency list is used only by the Sst block and the r2_is_empty
                        ' test.
                        Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                        ("EXECUTE " & _
                        "F664_4_R4_EXPORT_KVAL " & _
                        " @BANK_ID  = @BANK_ID" & _
                        ", @UID      = @UID" & _
                        ", @YEAR     = @YEAR" & _
                        " , @MONTH    = @MONTH" & _
                        ", @N_DEC    = @N_DEC", gConString)
                        cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                        cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                        cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                        cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                        cmd.SelectCommand.CommandTimeout = gCommandTimeout
                        ds_tmp_F664_4_r4_kstr.Clear()
                        cmd.Fill(ds_tmp_F664_4_r4_kstr)
                    Catch exp As Exception
                        IsOk = False
                        MsgError("Ошибка при выполнении хранимой процедуры F664_4_R4_EXPORT_KVAL." & vbNewLine & _
                                 exp.ToString, Me.Text)
                        Exit Function
                    End Try

                    Try
                        ' This procedure must return four result sets, with at least one row in
                        ' Tables(1) and in Tables(3). The emptiness tests and the Nit block read
                        ' Rows(0) of both directly.
                        Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                        ("EXECUTE " & _
                        "F664_4_R5_EXPORT " & _
                        " @BANK_ID  = @BANK_ID" & _
                        ", @UID      = @UID" & _
                        ", @YEAR     = @YEAR" & _
                        " , @MONTH    = @MONTH" & _
                        ", @N_DEC    = @N_DEC", gConString)
                        cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                        cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                        cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                        cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                        cmd.SelectCommand.CommandTimeout = gCommandTimeout
                        ds_tmp_F664_4_r5.Clear()
                        cmd.Fill(ds_tmp_F664_4_r5)
                    Catch exp As Exception
                        IsOk = False
                        MsgError("Ошибка при выполнении хранимой процедуры F664_4_R5_EXPORT." & vbNewLine & _
                                 exp.ToString, Me.Text)
                        Exit Function
                    End Try

                    Try
                        ' The same procedure is called twice, with the literal TYPE_SCHET values
                        ' 'БН' and 'ЮН' written into the command text. The first result feeds r61
                        ' and the 01 lines of Nst; the second feeds r62 and the 02 lines.
                        Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                        ("EXECUTE " & _
                        "F664_4_R6_EXPORT_KSTR " & _
                        " @BANK_ID      = @BANK_ID" & _
                        ",  @UID          = @UID" & _
                        ", @YEAR         = @YEAR" & _
                        ",  @MONTH        = @MONTH" & _
                        ",  @TYPE_SCHET   = 'БН', @N_DEC        = @N_DEC", gConString)
                        cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                        cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                        cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                        cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                        cmd.SelectCommand.CommandTimeout = gCommandTimeout
                        ds_tmp_F664_4_r6_BN.Clear()
                        cmd.Fill(ds_tmp_F664_4_r6_BN)
                    Catch exp As Exception
                        IsOk = False
                        MsgError("Ошибка при выполнении хранимой процедуры F664_4_R6_EXPORT_KSTR." & vbNewLine & _
                                 exp.ToString, Me.Text)
                        Exit Function
                    End Try

                    Try
                        ' Second R6 call, differing from the previous one only in the literal
                        ' TYPE_SCHET value and the dataset it fills.
                        Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                        ("EXECUTE " & _
                        "F664_4_R6_EXPORT_KSTR " & _
                        " @BANK_ID      = @BANK_ID" & _
                        ",  @UID          = @UID" & _
                        ", @YEAR         = @YEAR" & _
                        ",  @MONTH        = @MONTH" & _
                        ",  @TYPE_SCHET   = 'ЮН', @N_DEC        = @N_DEC", gConString)
                        cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                        cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                        cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                        cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                        cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                        cmd.SelectCommand.CommandTimeout = gCommandTimeout
                        ds_tmp_F664_4_r6_UN.Clear()
                        cmd.Fill(ds_tmp_F664_4_r6_UN)
                    Catch exp As Exception
                        IsOk = False
                        MsgError("Ошибка при выполнении хранимой процедуры F664_4_R6_EXPORT_KSTR." & vbNewLine & _
                                 exp.ToString, Me.Text)
                        Exit Function
                    End Try

                    ' All flags are reset for each marked bank. The code below only ever sets them
                    ' to True, so without this reset a previous bank's empty sections would carry
                    ' over.
                    last_kval_is_exist = False
                    r1_is_empty = False
                    r2_is_empty = False
                    r56_is_empty = False
                    r51_IsEmpty = False
                    r52_IsEmpty = False
                    r61_IsEmpty = False
                    r62_IsEmpty = False

                    ' проверяем пустой ли раздел F664_4_R1 и F664_4_R2
                    If ds_tmp_F664_4_r1.Tables(0).Rows.Count = 0 And ds_tmp_F664_4_r2_kstr.Tables(0).Rows.Count = 0 Then
                        r1_is_empty = True
                    End If

                    ' проверяем пустой ли раздел F664_4_R3 и F664_4_R4
                    If ds_tmp_F664_4_r3.Tables(0).Rows.Count = 0 And ds_tmp_F664_4_r4_kstr.Tables(0).Rows.Count = 0 Then
                        r2_is_empty = True
                    End If

                    '===============================================================================
                    ' проверяем пустой ли раздел F664_4_R51
                    If ds_tmp_F664_4_r5.Tables(0).Rows.Count = 0 And CDec(ds_tmp_F664_4_r5.Tables(1).Rows(0)("REST_BEGIN")) = 0 And CDec(ds_tmp_F664_4_r5.Tables(1).Rows(0)("REST_END")) = 0 And CDec(ds_tmp_F664_4_r5.Tables(1).Rows(0)("TOTAL_SUM_OUT")) = 0 And CDec(ds_tmp_F664_4_r5.Tables(1).Rows(0)("TOTAL_SUM_IN")) = 0 Then
                        r51_IsEmpty = True
                    End If

                    ' проверяем пустой ли раздел F664_4_R52
                    If ds_tmp_F664_4_r5.Tables(2).Rows.Count = 0 And CDec(ds_tmp_F664_4_r5.Tables(3).Rows(0)("REST_BEGIN")) = 0 And CDec(ds_tmp_F664_4_r5.Tables(3).Rows(0)("REST_END")) = 0 And CDec(ds_tmp_F664_4_r5.Tables(3).Rows(0)("TOTAL_SUM_OUT")) = 0 And CDec(ds_tmp_F664_4_r5.Tables(3).Rows(0)("TOTAL_SUM_IN")) = 0 Then
                        r52_IsEmpty = True
                    End If

                    ' проверяем пустой ли раздел F664_4_R61
                    If ds_tmp_F664_4_r6_BN.Tables(0).Rows.Count = 0 Then
                        r61_IsEmpty = True
                    End If

                    ' проверяем пустой ли раздел F664_4_R62
                    If ds_tmp_F664_4_r6_UN.Tables(0).Rows.Count = 0 Then
                        r62_IsEmpty = True
                    End If

                    '===============================================================================

                    ' проверяем пустые ли разделы F664_4_R5 и F664_4_R6
                    If (r51_IsEmpty = True) And (r52_IsEmpty = True) And (r61_IsEmpty = True) And (r62_IsEmpty = True) Then
                        r56_is_empty = True
                    End If

                    ' проверяем пустые ли все разделы
                    If (r1_is_empty = True) And (r2_is_empty = True) And (r56_is_empty = True) Then
                        last_kval_is_exist = True
                    End If


                    ' This call has no Try of its own. A failure here reaches the outer Catch,
                    ' which shows the general export error rather than a procedure name.
                    Dim cmd_bank_rekv As SqlDataAdapter = New SqlDataAdapter _
                                ("EXECUTE " & _
                                "BANKS_SELECT_BY_ID " & _
                                " @BANK_ID     = @BANK_ID", gConString)
                    cmd_bank_rekv.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                    cmd_bank_rekv.SelectCommand.CommandTimeout = gCommandTimeout
                    ds_tmp_bank_rekv.Clear()
                    cmd_bank_rekv.Fill(ds_tmp_bank_rekv)
                    ' First prefix build, used for the attribute lines. rbtnOther takes the
                    ' identifier typed into tbBIK_REGNB, rbtnBIK takes the bank's BIK, and any
                    ' other choice takes REGNB. A null or blank BIK or REGNB drops the identifier
                    ' and its tab, so the lines then begin with the date.
                    sOccurrence = ""
                    If rbtnOther.Checked = True Then
                        sOccurrence = ChangeApostrophe(DeleteQuestion(DeletePlus(tbBIK_REGNB.Text.Trim))) & vbTab
                    Else
                        If rbtnBIK.Checked = True Then
                            ' The value is checked for DBNull and then for blank after trimming
                            ' before use. Each accepted value passes through DeletePlus, then
                            ' DeleteQuestion, then ChangeApostrophe.
                            If IsDBNull(ds_tmp_bank_rekv.Tables(0).Rows(0)("BIK")) = False Then
                                If ds_tmp_bank_rekv.Tables(0).Rows(0)("BIK").ToString.Trim.Length > 0 Then
                                    sOccurrence = ChangeApostrophe(DeleteQuestion(DeletePlus(ds_tmp_bank_rekv.Tables(0).Rows(0)("BIK").ToString.Trim))) & vbTab
                                End If
                            End If
                        Else
                            If IsDBNull(ds_tmp_bank_rekv.Tables(0).Rows(0)("REGNB")) = False Then
                                If ds_tmp_bank_rekv.Tables(0).Rows(0)("REGNB").ToString.Trim.Length > 0 Then
                                    ' Slashes are removed after the three helpers have run. For
                                    ' example, a REGNB of 1234/5 becomes 12345 before its tab is
                                    ' appended.
                                    sOccurrence = ChangeApostrophe(DeleteQuestion(DeletePlus(ds_tmp_bank_rekv.Tables(0).Rows(0)("REGNB").ToString.Trim))).Replace("/", "") & vbTab
                                End If
                            End If
                        End If
                    End If

                    ' The reporting date from GetOtchetDate, converted by
                    ' Convert_DDdotMMdotYYYY_To_Date, closes the prefix. The same value is used on
                    ' every line of this bank.
                    sOccurrence = sOccurrence & Convert_DDdotMMdotYYYY_To_Date(GetOtchetDate()) & vbTab

                    ' Attribute lines have the tab-separated layout: prefix, $attrib$2, attribute
                    ' name, value, then F664 plus bIsBN plus Rvo. This differs from the data
                    ' lines, which end with $empty$.
                    sAttributeVALUES = sOccurrence
                    sAttributeVALUES = sAttributeVALUES & "$attrib$2" & vbTab
                    sAttributeCOMMENTS = sOccurrence
                    sAttributeCOMMENTS = sAttributeCOMMENTS & "$attrib$" & vbTab

                    ' Bank attributes are written only when the column is non-null and non-blank
                    ' after trimming. Each value goes through the same three helpers. OKATO is
                    ' written under the name soato.
                    If IsDBNull(ds_tmp_bank_rekv.Tables(0).Rows(0)("OKATO")) = False Then
                        If ds_tmp_bank_rekv.Tables(0).Rows(0)("OKATO").ToString.Trim.Length > 0 Then
                            sAttribute = sAttributeVALUES & "soato" & vbTab & _
                                         ChangeApostrophe(DeleteQuestion(DeletePlus(ds_tmp_bank_rekv.Tables(0).Rows(0)("OKATO").ToString.Trim))) & _
                                         vbTab & "F664" & bIsBN & "Rvo"
                            sw.WriteLine(sAttribute)
                        End If
                    End If

                    ' OKPOB is written under the name okpo, skipped when null or blank.
                    If IsDBNull(ds_tmp_bank_rekv.Tables(0).Rows(0)("OKPOB")) = False Then
                        If ds_tmp_bank_rekv.Tables(0).Rows(0)("OKPOB").ToString.Trim.Length > 0 Then
                            sAttribute = sAttributeVALUES & "okpo" & vbTab & _
                                         ChangeApostrophe(DeleteQuestion(DeletePlus(ds_tmp_bank_rekv.Tables(0).Rows(0)("OKPOB").ToString.Trim))) & _
                                         vbTab & "F664" & bIsBN & "Rvo"
                            sw.WriteLine(sAttribute)
                        End If
                    End If

                    ' OGRNB is written under the name ogrn, skipped when null or blank.
                    If IsDBNull(ds_tmp_bank_rekv.Tables(0).Rows(0)("OGRNB")) = False Then
                        If ds_tmp_bank_rekv.Tables(0).Rows(0)("OGRNB").ToString.Trim.Length > 0 Then
                            sAttribute = sAttributeVALUES & "ogrn" & vbTab & _
                                         ChangeApostrophe(DeleteQuestion(DeletePlus(ds_tmp_bank_rekv.Tables(0).Rows(0)("OGRNB").ToString.Trim))) & _
                                         vbTab & "F664" & bIsBN & "Rvo"
                            sw.WriteLine(sAttribute)
                        End If
                    End If

                    ' regnom is the only attribute that is always written. With tbRegN blank it
                    ' uses the bank's REGNB, formatted by FormatRegNumberBank. A null REGNB
                    ' reaches that helper as an empty string, because DBNull.ToString returns one.
                    If tbRegN.Text.Trim.Length = 0 Then
                        sAttribute = sAttributeVALUES & "regnom" & vbTab & _
                                     FormatRegNumberBank(ds_tmp_bank_rekv.Tables(0).Rows(0)("REGNB").ToString.Trim) & _
                                     vbTab & "F664" & bIsBN & "Rvo"
                    Else
                        ' A typed value whose first slash is its last character gets a 0 appended,
                        ' so 1234/ becomes 1234/0. Values such as 12/34, values with no slash, and
                        ' 1/2/ (whose first slash is not last) are written unchanged. The typed
                        ' value bypasses the three cleanup helpers.
                        If (tbRegN.Text.Trim.IndexOf("/") = (tbRegN.Text.Trim.Trim.Length - 1)) Or (tbRegN.Text.Trim.IndexOf("/") = (tbRegN.Text.Trim.Trim.Length - 1)) Then
                            sAttribute = sAttributeVALUES & "regnom" & vbTab & tbRegN.Text.Trim & "0" & vbTab & "F664" & bIsBN & "Rvo"
                        Else
                            sAttribute = sAttributeVALUES & "regnom" & vbTab & tbRegN.Text.Trim & vbTab & "F664" & bIsBN & "Rvo"
                        End If
                    End If
                    sw.WriteLine(sAttribute)

                    ' BIK is written under the name bik, skipped when null or blank.
                    If IsDBNull(ds_tmp_bank_rekv.Tables(0).Rows(0)("BIK")) = False Then
                        If ds_tmp_bank_rekv.Tables(0).Rows(0)("BIK").ToString.Trim.Length > 0 Then
                            sAttribute = sAttributeVALUES & "bik" & vbTab & _
                                         ChangeApostrophe(DeleteQuestion(DeletePlus(ds_tmp_bank_rekv.Tables(0).Rows(0)("BIK").ToString.Trim))) & _
                                         vbTab & "F664" & bIsBN & "Rvo"
                            sw.WriteLine(sAttribute)
                        End If
                    End If


                    ' NAMEB is written under the name fullname, skipped when null or blank.
                    If IsDBNull(ds_tmp_bank_rekv.Tables(0).Rows(0)("NAMEB")) = False Then
                        If ds_tmp_bank_rekv.Tables(0).Rows(0)("NAMEB").ToString.Trim.Length > 0 Then
                            sAttribute = sAttributeVALUES & "fullname" & vbTab & _
                                         ChangeApostrophe(DeleteQuestion(DeletePlus(ds_tmp_bank_rekv.Tables(0).Rows(0)("NAMEB").ToString.Trim))) & _
                                         vbTab & "F664" & bIsBN & "Rvo"
                            sw.WriteLine(sAttribute)
                        End If
                    End If




                    ' POST_ADRES is written under the name address, skipped when null or blank.
                    If IsDBNull(ds_tmp_bank_rekv.Tables(0).Rows(0)("POST_ADRES")) = False Then
                        If ds_tmp_bank_rekv.Tables(0).Rows(0)("POST_ADRES").ToString.Trim.Length > 0 Then
                            sAttribute = sAttributeVALUES & "address" & vbTab & _
                                         ChangeApostrophe(DeleteQuestion(DeletePlus(ds_tmp_bank_rekv.Tables(0).Rows(0)("POST_ADRES").ToString.Trim))) & _
                                         vbTab & "F664" & bIsBN & "Rvo"
                            sw.WriteLine(sAttribute)
                        End If
                    End If

                    ' The signer and contact attributes come from form fields rather than the bank
                    ' row. Each is skipped when blank after trimming, and each goes through the
                    ' same three helpers.
                    If tbDOL_BOSS.Text.Trim.Length > 0 Then
                        sAttribute = sAttributeVALUES & "chiefpost" & vbTab & _
                                     ChangeApostrophe(DeleteQuestion(DeletePlus(tbDOL_BOSS.Text.Trim))) & _
                                     vbTab & "F664" & bIsBN & "Rvo"
                        sw.WriteLine(sAttribute)
                    End If

                    ' chiefname takes the typed or selected text of cmbFIO_BOSS.
                    If cmbFIO_BOSS.Text.Trim.Length > 0 Then
                        sAttribute = sAttributeVALUES & "chiefname" & vbTab & _
                                     ChangeApostrophe(DeleteQuestion(DeletePlus(cmbFIO_BOSS.Text.Trim))) & _
                                     vbTab & "F664" & bIsBN & "Rvo"
                        sw.WriteLine(sAttribute)
                    End If

                    If tbDOL_ISPOLNITEL.Text.Trim.Length > 0 Then
                        sAttribute = sAttributeVALUES & "execpost" & vbTab & _
                                     ChangeApostrophe(DeleteQuestion(DeletePlus(tbDOL_ISPOLNITEL.Text.Trim))) & _
                                     vbTab & "F664" & bIsBN & "Rvo"
                        sw.WriteLine(sAttribute)
                    End If

                    ' exec takes the typed or selected text of cmbFIO_ISPOLNITEL.
                    If cmbFIO_ISPOLNITEL.Text.Trim.Length > 0 Then
                        sAttribute = sAttributeVALUES & "exec" & vbTab & _
                                     ChangeApostrophe(DeleteQuestion(DeletePlus(cmbFIO_ISPOLNITEL.Text.Trim))) & _
                                     vbTab & "F664" & bIsBN & "Rvo"
                        sw.WriteLine(sAttribute)
                    End If

                    If tbDOL_ACC.Text.Trim.Length > 0 Then
                        sAttribute = sAttributeVALUES & "accpost" & vbTab & _
                                     ChangeApostrophe(DeleteQuestion(DeletePlus(tbDOL_ACC.Text.Trim))) & _
                                     vbTab & "F664" & bIsBN & "Rvo"
                        sw.WriteLine(sAttribute)
                    End If

                    ' accname takes the typed or selected text of cmbFIO_ACC.
                    If cmbFIO_ACC.Text.Trim.Length > 0 Then
                        sAttribute = sAttributeVALUES & "accname" & vbTab & _
                                     ChangeApostrophe(DeleteQuestion(DeletePlus(cmbFIO_ACC.Text.Trim))) & _
                                     vbTab & "F664" & bIsBN & "Rvo"
                        sw.WriteLine(sAttribute)
                    End If

                    If tbTELEFON.Text.Trim.Length > 0 Then
                        sAttribute = sAttributeVALUES & "exectlf" & vbTab & _
                                     ChangeApostrophe(DeleteQuestion(DeletePlus(tbTELEFON.Text.Trim))) & _
                                     vbTab & "F664" & bIsBN & "Rvo"
                        sw.WriteLine(sAttribute)
                    End If

                    ' exedate is converted by Convert_DDdotMMdotYYYY_To_Date and, unlike the text
                    ' attributes, skips the three cleanup helpers.
                    If tbDATA.Text.Trim.Length > 0 Then
                        sAttribute = sAttributeVALUES & "exedate" & vbTab & _
                     Convert_DDdotMMdotYYYY_To_Date(tbDATA.Text.Trim) & _
                     vbTab & "F664" & bIsBN & "Rvo"
                        sw.WriteLine(sAttribute)
                    End If

                    ' Second prefix build, used by every data line below. It repeats the first
                    ' build but reads BIK or REGNB without the null and blank checks. A missing
                    ' value therefore gives an empty identifier followed by a tab instead of
                    ' dropping the field, so data lines keep a fixed field count.
                    sOccurrence = ""
                    '============================================================
                    If rbtnOther.Checked = True Then '  Формирование строки префикса из реквизитов Банка ============
                        sOccurrence = ChangeApostrophe(DeleteQuestion(DeletePlus(tbBIK_REGNB.Text.Trim))) & vbTab
                    Else
                        If rbtnBIK.Checked = True Then
                            sOccurrence = ChangeApostrophe(DeleteQuestion(DeletePlus(ds_tmp_bank_rekv.Tables(0).Rows(0)("BIK").ToString.Trim))) & vbTab
                        Else
                            sOccurrence = ChangeApostrophe(DeleteQuestion(DeletePlus(ds_tmp_bank_rekv.Tables(0).Rows(0)("REGNB").ToString.Trim))).Replace("/", "") & vbTab
                        End If
                    End If
                    sOccurrence = sOccurrence & Convert_DDdotMMdotYYYY_To_Date(GetOtchetDate()) & vbTab
                    '============================================================================================

                    sAttributeCOMMENTS = sOccurrence
                    ' Marker lines have the layout: prefix, F664 plus bIsBN plus Rpr, marker code,
                    ' val, 0, $empty$. Every data line from here on ends with the $empty$ field.
                    sAttributeCOMMENTS = sAttributeCOMMENTS & "F664" & bIsBN & "Rpr" & vbTab

                    ' Markers are exclusive at the top level: pr00 alone when every section is
                    ' empty. Otherwise pr12 and pr34 are decided independently, followed by either
                    ' pr56 for all of R5 and R6 or one marker for each empty subgroup.
                    If last_kval_is_exist = True Then
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & "pr00" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "val" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "0" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                    Else
                        ' For example, if R1 and R2 are empty, R3 has rows, R5 has data and only
                        ' the BN list of R6 is empty, the markers written are pr12 and pr61.
                        If r1_is_empty = True Then
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & "pr12" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "val" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "0" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                        End If
                        If r2_is_empty = True Then
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & "pr34" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "val" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "0" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                        End If
                        If r56_is_empty = True Then
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & "pr56" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "val" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "0" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                        Else
                            ' These four markers are written only when at least one R5 or R6
                            ' subgroup has data. Otherwise pr56 above covers them all.
                            If r51_IsEmpty = True Then
                                sAttributeVALUES = sAttributeCOMMENTS
                                sAttributeVALUES = sAttributeVALUES & "pr51" & vbTab
                                sAttributeVALUES = sAttributeVALUES & "val" & vbTab
                                sAttributeVALUES = sAttributeVALUES & "0" & vbTab
                                sAttributeVALUES = sAttributeVALUES & "$empty$"
                                sw.WriteLine(sAttributeVALUES)
                            End If
                            If r52_IsEmpty = True Then
                                sAttributeVALUES = sAttributeCOMMENTS
                                sAttributeVALUES = sAttributeVALUES & "pr52" & vbTab
                                sAttributeVALUES = sAttributeVALUES & "val" & vbTab
                                sAttributeVALUES = sAttributeVALUES & "0" & vbTab
                                sAttributeVALUES = sAttributeVALUES & "$empty$"
                                sw.WriteLine(sAttributeVALUES)
                            End If
                            If r61_IsEmpty = True Then
                                sAttributeVALUES = sAttributeCOMMENTS
                                sAttributeVALUES = sAttributeVALUES & "pr61" & vbTab
                                sAttributeVALUES = sAttributeVALUES & "val" & vbTab
                                sAttributeVALUES = sAttributeVALUES & "0" & vbTab
                                sAttributeVALUES = sAttributeVALUES & "$empty$"
                                sw.WriteLine(sAttributeVALUES)
                            End If
                            If r62_IsEmpty = True Then
                                sAttributeVALUES = sAttributeCOMMENTS
                                sAttributeVALUES = sAttributeVALUES & "pr62" & vbTab
                                sAttributeVALUES = sAttributeVALUES & "val" & vbTab
                                sAttributeVALUES = sAttributeVALUES & "0" & vbTab
                                sAttributeVALUES = sAttributeVALUES & "$empty$"
                                sw.WriteLine(sAttributeVALUES)
                            End If
                        End If
                    End If

                    ' kv lines list the currencies as: prefix, F664 plus bIsBN plus kv, KVAL as
                    ' row key, kv, KVAL again, $empty$. Currencies that appear only in R3 or R4
                    ' get no kv line.
                    sAttributeCOMMENTS = sOccurrence
                    sAttributeCOMMENTS = sAttributeCOMMENTS & "F664" & bIsBN & "kv" & vbTab

                    ' Every R1 currency is written as it comes, including any repeats within R1
                    ' itself.
                    For i = 0 To ds_tmp_F664_4_r1.Tables(0).Rows.Count - 1   ' Вывод кодов валют из F664_4_R1
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r1.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "kv" & vbTab
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r1.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                    Next

                    For i = 0 To ds_tmp_F664_4_r2_kstr.Tables(0).Rows.Count - 1   ' Вывод кодов валют из F664_4_R2_KSTR
                        kval_in_old_kval_is_exist = False
                        ' проверяем имеется ли код валют в предыдущем D.SET(R1)
                        For j = 0 To ds_tmp_F664_4_r1.Tables(0).Rows.Count - 1
                            If ds_tmp_F664_4_r2_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim = ds_tmp_F664_4_r1.Tables(0).Rows(j)("KVAL").ToString.Trim Then
                                kval_in_old_kval_is_exist = True
                                Exit For
                            End If
                        Next
                        If kval_in_old_kval_is_exist = False Then
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r2_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "kv" & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r2_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                        End If
                    Next

                    ' Rvo block. For each R1 currency, operation codes are fetched and three lines
                    ' are written per code, each keyed by KODOP and ending with the currency.
                    sAttributeCOMMENTS = sOccurrence
                    sAttributeCOMMENTS = sAttributeCOMMENTS & "F664" & bIsBN & "Rvo" & vbTab

                    ' One call is made per R1 currency. A currency with no operation rows writes
                    ' nothing in this block, but it still gets its totals in Rit.
                    For i = 0 To ds_tmp_F664_4_r1.Tables(0).Rows.Count - 1   ' Вывод фактических кодов операций для каждой валюты  F664_021  F664_021_kstr
                        Try
                            Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                            ("EXECUTE " & _
                            "F664_4_R1_EXPORT_KODOP " & _
                            " @BANK_ID  = @BANK_ID" & _
                            ", @UID      = @UID" & _
                            ", @YEAR     = @YEAR" & _
                            " , @MONTH    = @MONTH" & _
                            ", @KVAL     = @KVAL" & _
                            ", @N_DEC    = @N_DEC", gConString)
                            cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                            cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                            cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                            ' @KVAL adds the currency to the usual five parameters. The trimmed
                            ' KVAL string is sent exactly as it appears in the R1 list.
                            cmd.SelectCommand.Parameters.AddWithValue("@KVAL", ds_tmp_F664_4_r1.Tables(0).Rows(i)("KVAL").ToString.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                            cmd.SelectCommand.CommandTimeout = gCommandTimeout
                            ds_tmp_F664_4_r1_kodop.Clear()
                            cmd.Fill(ds_tmp_F664_4_r1_kodop)
                        Catch exp As Exception
                            IsOk = False
                            MsgError("Ошибка при выполнении хранимой процедуры F664_4_R1_EXPORT_KODOP." & vbNewLine & _
                                     exp.ToString, Me.Text)
                            Exit Function
                        End Try
                        ' For each code, kvo carries the code itself, s1 carries SUM_OUT and s2
                        ' carries SUM_IN. Each sum is converted by CDec, formatted by
                        ' Common.FormatSumForXML3 and trimmed.
                        For j = 0 To ds_tmp_F664_4_r1_kodop.Tables(0).Rows.Count - 1
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r1_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "kvo" & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r1_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r1.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r1_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "s1" & vbTab
                            sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r1_kodop.Tables(0).Rows(j)("SUM_OUT"))).Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r1.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r1_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "s2" & vbTab
                            sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r1_kodop.Tables(0).Rows(j)("SUM_IN"))).Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r1.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                        Next ' j
                    Next ' i

                    ' Rit block, holding totals for each R1 currency, all with row key 1.
                    sAttributeCOMMENTS = sOccurrence
                    sAttributeCOMMENTS = sAttributeCOMMENTS & "F664" & bIsBN & "Rit" & vbTab

                    ' The line order for a currency is vx from REST_BEGIN, s1 and s2 from the
                    ' matching Tables(1) row, and ix from REST_END. For the literal KVAL 643, the
                    ' vx and ix lines are skipped, so that currency gets only s1 and s2.
                    For i = 0 To ds_tmp_F664_4_r1.Tables(0).Rows.Count - 1  ' Вывод сумм из  F664_021 для шаблона  F664_022
                        If ds_tmp_F664_4_r1.Tables(0).Rows(i)("KVAL").ToString.Trim = "643" Then
                            ' Выводить остаток в рублях только в D.SETе.
                        Else
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "vx" & vbTab
                            sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r1.Tables(0).Rows(i)("REST_BEGIN"))).Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r1.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                        End If
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "s1" & vbTab
                        ' Tables(1) is indexed by the same i as Tables(0). Both tables must list
                        ' currencies in the same order, and Tables(1) needs at least as many rows;
                        ' otherwise totals attach to the wrong currency or the index fails into
                        ' the outer Catch.
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r1.Tables(1).Rows(i)("TOTAL_SUM_OUT"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r1.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "s2" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r1.Tables(1).Rows(i)("TOTAL_SUM_IN"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r1.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                        If ds_tmp_F664_4_r1.Tables(0).Rows(i)("KVAL").ToString.Trim = "643" Then
                            ' Выводить остаток в рублях только в D.SETе.
                        Else
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "ix" & vbTab
                            sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r1.Tables(0).Rows(i)("REST_END"))).Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r1.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                        End If
                    Next ' i

                    ' Rst block, with row-code detail for the R2 currencies.
                    sAttributeCOMMENTS = sOccurrence
                    sAttributeCOMMENTS = sAttributeCOMMENTS & "F664" & bIsBN & "Rst" & vbTab

                    ' Three levels of procedure calls: the KSTR list for each R2 currency, the
                    ' operation codes for each KSTR, then four lines per code. The number of
                    ' database calls grows with currencies times row codes.
                    For i = 0 To ds_tmp_F664_4_r2_kstr.Tables(0).Rows.Count - 1   ' Вывод строк, коров операций и сумм из F664_4_R2_KSTR_KODOP
                        Try
                            Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                            ("EXECUTE " & _
                            "F664_4_R2_EXPORT_KSTR " & _
                            " @BANK_ID  = @BANK_ID" & _
                            ", @UID      = @UID" & _
                            ", @YEAR     = @YEAR" & _
                            " , @MONTH    = @MONTH" & _
                            ", @KVAL     = @KVAL" & _
                            ", @N_DEC    = @N_DEC", gConString)
                            cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                            cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                            cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@KVAL", ds_tmp_F664_4_r2_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                            cmd.SelectCommand.CommandTimeout = gCommandTimeout
                            ds_tmp_F664_4_r2_kstr_kodop.Clear()
                            cmd.Fill(ds_tmp_F664_4_r2_kstr_kodop)
                        Catch exp As Exception
                            IsOk = False
                            MsgError("Ошибка при выполнении хранимой процедуры F664_4_R2_EXPORT_KSTR." & vbNewLine & _
                                     exp.ToString, Me.Text)
                            Exit Function
                        End Try
                        ' k1 walks the KSTR rows and j walks the codes, while i still selects the
                        ' currency. The inner call therefore sends both KVAL and KSTR.
                        For k1 = 0 To ds_tmp_F664_4_r2_kstr_kodop.Tables(0).Rows.Count - 1
                            Try
                                Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                                ("EXECUTE " & _
                                "F664_4_R2_EXPORT_KODOP " & _
                                " @BANK_ID  = @BANK_ID" & _
                                ", @UID      = @UID" & _
                                ", @YEAR     = @YEAR" & _
                                " , @MONTH    = @MONTH" & _
                                ", @KVAL     = @KVAL" & _
                                ", @KSTR     = @KSTR" & _
                                ", @N_DEC    = @N_DEC", gConString)
                                cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                                cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                                cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                                cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                                cmd.SelectCommand.Parameters.AddWithValue("@KVAL", ds_tmp_F664_4_r2_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim)
                                cmd.SelectCommand.Parameters.AddWithValue("@KSTR", ds_tmp_F664_4_r2_kstr_kodop.Tables(0).Rows(k1)("KSTR").ToString.Trim)
                                cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                                cmd.SelectCommand.CommandTimeout = gCommandTimeout
                                ds_tmp_F664_4_r2_kodop.Clear()
                                cmd.Fill(ds_tmp_F664_4_r2_kodop)
                            Catch exp As Exception
                                IsOk = False
                                MsgError("Ошибка при выполнении хранимой процедуры F664_4_R2_EXPORT_KODOP." & vbNewLine & _
                                         exp.ToString, Me.Text)
                                Exit Function
                            End Try
                            For j = 0 To ds_tmp_F664_4_r2_kodop.Tables(0).Rows.Count - 1
                                sAttributeVALUES = sAttributeCOMMENTS
                                ' The row key joins KSTR and KODOP with no separator, so KSTR 10
                                ' and KODOP 205 give 10205. The four lines per code carry kstr,
                                ' kvo, s1 and s2, each ending with the currency.
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r2_kstr_kodop.Tables(0).Rows(k1)("KSTR").ToString.Trim & _
                                                   ds_tmp_F664_4_r2_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "kstr" & vbTab
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r2_kstr_kodop.Tables(0).Rows(k1)("KSTR").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r2_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "$empty$"
                                sw.WriteLine(sAttributeVALUES)

                                sAttributeVALUES = sAttributeCOMMENTS
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r2_kstr_kodop.Tables(0).Rows(k1)("KSTR").ToString.Trim & _
                                                   ds_tmp_F664_4_r2_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "kvo" & vbTab
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r2_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r2_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "$empty$"
                                sw.WriteLine(sAttributeVALUES)

                                sAttributeVALUES = sAttributeCOMMENTS
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r2_kstr_kodop.Tables(0).Rows(k1)("KSTR").ToString.Trim & _
                                                   ds_tmp_F664_4_r2_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "s1" & vbTab
                                sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r2_kodop.Tables(0).Rows(j)("SUM_OUT"))).Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r2_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "$empty$"
                                sw.WriteLine(sAttributeVALUES)

                                sAttributeVALUES = sAttributeCOMMENTS
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r2_kstr_kodop.Tables(0).Rows(k1)("KSTR").ToString.Trim & _
                                                   ds_tmp_F664_4_r2_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "s2" & vbTab
                                sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r2_kodop.Tables(0).Rows(j)("SUM_IN"))).Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r2_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "$empty$"
                                sw.WriteLine(sAttributeVALUES)
                            Next ' j
                        Next ' k1
                    Next ' i

                    ' Svo block: the same three-line pattern as Rvo, applied to the R3 currencies
                    ' and their operation codes.
                    sAttributeCOMMENTS = sOccurrence
                    sAttributeCOMMENTS = sAttributeCOMMENTS & "F664" & bIsBN & "Svo" & vbTab

                    ' One F664_4_R3_EXPORT_KODOP call is made per R3 currency. A currency with no
                    ' codes writes nothing here, but still gets its Sit totals.
                    For i = 0 To ds_tmp_F664_4_r3.Tables(0).Rows.Count - 1   ' Вывод фактических кодов операций для каждой валюты  F664_031  F664_031_kstr
                        Try
                            Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                            ("EXECUTE " & _
                            "F664_4_R3_EXPORT_KODOP " & _
                            " @BANK_ID  = @BANK_ID" & _
                            ", @UID      = @UID" & _
                            ", @YEAR     = @YEAR" & _
                            " , @MONTH    = @MONTH" & _
                            ", @KVAL     = @KVAL" & _
                            ", @N_DEC    = @N_DEC", gConString)
                            cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                            cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                            cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@KVAL", ds_tmp_F664_4_r3.Tables(0).Rows(i)("KVAL").ToString.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                            cmd.SelectCommand.CommandTimeout = gCommandTimeout
                            ds_tmp_F664_4_r3_kodop.Clear()
                            cmd.Fill(ds_tmp_F664_4_r3_kodop)
                        Catch exp As Exception
                            IsOk = False
                            MsgError("Ошибка при выполнении хранимой процедуры F664_4_R3_EXPORT_KODOP." & vbNewLine & _
                                     exp.ToString, Me.Text)
                            Exit Function
                        End Try
                        For j = 0 To ds_tmp_F664_4_r3_kodop.Tables(0).Rows.Count - 1
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r3_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "kvo" & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r3_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r3.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r3_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "s1" & vbTab
                            sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r3_kodop.Tables(0).Rows(j)("SUM_OUT"))).Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r3.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r3_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "s2" & vbTab
                            sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r3_kodop.Tables(0).Rows(j)("SUM_IN"))).Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r3.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                        Next ' j
                    Next ' i

                    ' Sit block: only s1 and s2 are written for each R3 currency, taken from the
                    ' same Tables(0) row, with row key 1. There are no vx or ix lines, so the KVAL
                    ' 643 exception of Rit does not arise.
                    sAttributeCOMMENTS = sOccurrence
                    sAttributeCOMMENTS = sAttributeCOMMENTS & "F664" & bIsBN & "Sit" & vbTab

                    For i = 0 To ds_tmp_F664_4_r3.Tables(0).Rows.Count - 1  ' Вывод сумм из  F664_031 для шаблона  F664_032
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "s1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r3.Tables(0).Rows(i)("TOTAL_SUM_OUT"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r3.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "s2" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r3.Tables(0).Rows(i)("TOTAL_SUM_IN"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r3.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                    Next ' i

                    ' Sst block: the same three-level pattern as Rst, applied to the R4 currency
                    ' list.
                    sAttributeCOMMENTS = sOccurrence
                    sAttributeCOMMENTS = sAttributeCOMMENTS & "F664" & bIsBN & "Sst" & vbTab

                    For i = 0 To ds_tmp_F664_4_r4_kstr.Tables(0).Rows.Count - 1   ' Вывод строк, коров операций и сумм из F664_4_R4_KSTR_KODOP
                        Try
                            Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                            ("EXECUTE " & _
                            "F664_4_R4_EXPORT_KSTR " & _
                            " @BANK_ID  = @BANK_ID" & _
                            ", @UID      = @UID" & _
                            ", @YEAR     = @YEAR" & _
                            " , @MONTH    = @MONTH" & _
                            ", @KVAL     = @KVAL" & _
                            ", @N_DEC    = @N_DEC", gConString)
                            cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                            cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                            cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@KVAL", ds_tmp_F664_4_r4_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                            cmd.SelectCommand.CommandTimeout = gCommandTimeout
                            ds_tmp_F664_4_r4_kstr_kodop.Clear()
                            cmd.Fill(ds_tmp_F664_4_r4_kstr_kodop)
                        Catch exp As Exception
                            IsOk = False
                            MsgError("Ошибка при выполнении хранимой процедуры F664_4_R4_EXPORT_KSTR." & vbNewLine & _
                                     exp.ToString, Me.Text)
                            Exit Function
                        End Try
                        ' The inner call again sends both the current KVAL and the current KSTR.
                        ' The R4 operation rows are refilled for each pair.
                        For k1 = 0 To ds_tmp_F664_4_r4_kstr_kodop.Tables(0).Rows.Count - 1
                            Try
                                Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                                ("EXECUTE " & _
                                "F664_4_R4_EXPORT_KODOP " & _
                                " @BANK_ID  = @BANK_ID" & _
                                ", @UID      = @UID" & _
                                ", @YEAR     = @YEAR" & _
                                " , @MONTH    = @MONTH" & _
                                ", @KVAL     = @KVAL" & _
                                ", @KSTR     = @KSTR" & _
                                ", @N_DEC    = @N_DEC", gConString)
                                cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                                cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                                cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                                cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                                cmd.SelectCommand.Parameters.AddWithValue("@KVAL", ds_tmp_F664_4_r4_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim)
                                cmd.SelectCommand.Parameters.AddWithValue("@KSTR", ds_tmp_F664_4_r4_kstr_kodop.Tables(0).Rows(k1)("KSTR").ToString.Trim)
                                cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                                cmd.SelectCommand.CommandTimeout = gCommandTimeout
                                ds_tmp_F664_4_r4_kodop.Clear()
                                cmd.Fill(ds_tmp_F664_4_r4_kodop)
                            Catch exp As Exception
                                IsOk = False
                                MsgError("Ошибка при выполнении хранимой процедуры F664_4_R4_EXPORT_KODOP." & vbNewLine & _
                                         exp.ToString, Me.Text)
                                Exit Function
                            End Try
                            For j = 0 To ds_tmp_F664_4_r4_kodop.Tables(0).Rows.Count - 1
                                sAttributeVALUES = sAttributeCOMMENTS
                                ' The row key again joins KSTR and KODOP with no separator. The
                                ' kstr, kvo, s1 and s2 lines each end with the R4 currency.
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r4_kstr_kodop.Tables(0).Rows(k1)("KSTR").ToString.Trim & _
                                                   ds_tmp_F664_4_r4_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "kstr" & vbTab
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r4_kstr_kodop.Tables(0).Rows(k1)("KSTR").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r4_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "$empty$"
                                sw.WriteLine(sAttributeVALUES)

                                sAttributeVALUES = sAttributeCOMMENTS
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r4_kstr_kodop.Tables(0).Rows(k1)("KSTR").ToString.Trim & _
                                                   ds_tmp_F664_4_r4_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "kvo" & vbTab
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r4_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r4_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "$empty$"
                                sw.WriteLine(sAttributeVALUES)
                                sAttributeVALUES = sAttributeCOMMENTS
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r4_kstr_kodop.Tables(0).Rows(k1)("KSTR").ToString.Trim & _
                                                   ds_tmp_F664_4_r4_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "s1" & vbTab
                                sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r4_kodop.Tables(0).Rows(j)("SUM_OUT"))).Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r4_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "$empty$"
                                sw.WriteLine(sAttributeVALUES)
                                sAttributeVALUES = sAttributeCOMMENTS
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r4_kstr_kodop.Tables(0).Rows(k1)("KSTR").ToString.Trim & _
                                                   ds_tmp_F664_4_r4_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "s2" & vbTab
                                sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r4_kodop.Tables(0).Rows(j)("SUM_IN"))).Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r4_kstr.Tables(0).Rows(i)("KVAL").ToString.Trim & vbTab
                                sAttributeVALUES = sAttributeVALUES & "$empty$"
                                sw.WriteLine(sAttributeVALUES)
                            Next ' j
                        Next ' k1
                    Next ' i

                    ' Nvo block. R5 lines carry no currency; their trailing field is the literal
                    ' group code, 01 for Tables(0) and 02 for Tables(2). Each operation writes
                    ' kvo, s1 and s2.
                    sAttributeCOMMENTS = sOccurrence
                    sAttributeCOMMENTS = sAttributeCOMMENTS & "F664" & bIsBN & "Nvo" & vbTab

                    For i = 0 To ds_tmp_F664_4_r5.Tables(0).Rows.Count - 1
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r5.Tables(0).Rows(i)("KODOP").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "kvo" & vbTab
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r5.Tables(0).Rows(i)("KODOP").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "01" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r5.Tables(0).Rows(i)("KODOP").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "s1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r5.Tables(0).Rows(i)("SUM_OUT"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "01" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r5.Tables(0).Rows(i)("KODOP").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "s2" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r5.Tables(0).Rows(i)("SUM_IN"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "01" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                    Next

                    ' Group 02 operations from Tables(2), written after all of group 01.
                    For i = 0 To ds_tmp_F664_4_r5.Tables(2).Rows.Count - 1
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r5.Tables(2).Rows(i)("KODOP").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "kvo" & vbTab
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r5.Tables(2).Rows(i)("KODOP").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "02" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r5.Tables(2).Rows(i)("KODOP").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "s1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r5.Tables(2).Rows(i)("SUM_OUT"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "02" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r5.Tables(2).Rows(i)("KODOP").ToString.Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "s2" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r5.Tables(2).Rows(i)("SUM_IN"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "02" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                    Next

                    ' Nit block: totals are written only for groups not flagged empty, in the
                    ' order vx, s1, s2, ix, all with row key 1. For example, group 01 with no rows
                    ' but a TOTAL_SUM_IN of 100 is not empty, so all four of its totals are
                    ' written, zeros included.
                    sAttributeCOMMENTS = sOccurrence
                    sAttributeCOMMENTS = sAttributeCOMMENTS & "F664" & bIsBN & "Nit" & vbTab

                    ' Вывод сумм из  F664_041 для шаблона  F664_042
                    If r51_IsEmpty = False Then
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "vx" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r5.Tables(1).Rows(0)("REST_BEGIN"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "01" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "s1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r5.Tables(1).Rows(0)("TOTAL_SUM_OUT"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "01" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "s2" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r5.Tables(1).Rows(0)("TOTAL_SUM_IN"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "01" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "ix" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r5.Tables(1).Rows(0)("REST_END"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "01" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                    End If

                    ' The same four totals for group 02, read from Rows(0) of Tables(3).
                    If r52_IsEmpty = False Then
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "vx" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r5.Tables(3).Rows(0)("REST_BEGIN"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "02" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "s1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r5.Tables(3).Rows(0)("TOTAL_SUM_OUT"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "02" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "s2" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r5.Tables(3).Rows(0)("TOTAL_SUM_IN"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "02" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                        sAttributeVALUES = sAttributeCOMMENTS
                        sAttributeVALUES = sAttributeVALUES & "1" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "ix" & vbTab
                        sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r5.Tables(3).Rows(0)("REST_END"))).Trim & vbTab
                        sAttributeVALUES = sAttributeVALUES & "02" & vbTab
                        sAttributeVALUES = sAttributeVALUES & "$empty$"
                        sw.WriteLine(sAttributeVALUES)
                    End If

                    ' Nst block: BN row codes first with trailing field 01, then UN row codes with
                    ' 02.
                    sAttributeCOMMENTS = sOccurrence
                    sAttributeCOMMENTS = sAttributeCOMMENTS & "F664" & bIsBN & "Nst" & vbTab

                    ' For each BN KSTR, a separate call fetches operation codes using @KSTR and
                    ' TYPE_SCHET 'БН'. Four lines are written per code, keyed by KSTR joined with
                    ' KODOP.
                    For i = 0 To ds_tmp_F664_4_r6_BN.Tables(0).Rows.Count - 1
                        Try
                            Dim cmd_kstr_kodop As SqlDataAdapter = New SqlDataAdapter _
                            ("EXECUTE " & _
                            "F664_4_R6_EXPORT_KODOP " & _
                            " @BANK_ID      = @BANK_ID" & _
                            ",  @UID          = @UID" & _
                            ", @YEAR         = @YEAR" & _
                            ",  @MONTH        = @MONTH" & _
                            ",  @KSTR         = @KSTR" & _
                            ",  @TYPE_SCHET   = 'БН', @N_DEC        = @N_DEC", gConString)
                            cmd_kstr_kodop.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                            cmd_kstr_kodop.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                            cmd_kstr_kodop.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                            cmd_kstr_kodop.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                            cmd_kstr_kodop.SelectCommand.Parameters.AddWithValue("@KSTR", ds_tmp_F664_4_r6_BN.Tables(0).Rows(i)("KSTR").ToString.Trim)
                            cmd_kstr_kodop.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                            cmd_kstr_kodop.SelectCommand.CommandTimeout = gCommandTimeout
                            ds_tmp_F664_4_r6_BN_kstr_kodop.Clear()
                            cmd_kstr_kodop.Fill(ds_tmp_F664_4_r6_BN_kstr_kodop)
                        Catch exp As Exception
                            IsOk = False
                            MsgError("Ошибка при выполнении хранимой процедуры F664_4_R6_EXPORT_KODOP." & vbNewLine & _
                                     exp.ToString, Me.Text)
                            Exit Function
                        End Try

                        For j = 0 To ds_tmp_F664_4_r6_BN_kstr_kodop.Tables(0).Rows.Count - 1
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r6_BN.Tables(0).Rows(i)("KSTR").ToString.Trim & _
                                               ds_tmp_F664_4_r6_BN_kstr_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "kstr" & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r6_BN.Tables(0).Rows(i)("KSTR").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "01" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r6_BN.Tables(0).Rows(i)("KSTR").ToString.Trim & _
                                               ds_tmp_F664_4_r6_BN_kstr_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "kvo" & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r6_BN_kstr_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "01" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r6_BN.Tables(0).Rows(i)("KSTR").ToString.Trim & _
                                               ds_tmp_F664_4_r6_BN_kstr_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "s1" & vbTab
                            sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r6_BN_kstr_kodop.Tables(0).Rows(j)("SUM_OUT"))).Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "01" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r6_BN.Tables(0).Rows(i)("KSTR").ToString.Trim & _
                                               ds_tmp_F664_4_r6_BN_kstr_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "s2" & vbTab
                            sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r6_BN_kstr_kodop.Tables(0).Rows(j)("SUM_IN"))).Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "01" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                        Next ' j
                    Next ' i


                    ' The UN pass mirrors the BN pass, with TYPE_SCHET 'ЮН' and trailing field 02.
                    ' A KSTR present in both lists is written in each pass, and only the trailing
                    ' field tells the two apart.
                    For i = 0 To ds_tmp_F664_4_r6_UN.Tables(0).Rows.Count - 1
                        Try
                            Dim cmd As SqlDataAdapter = New SqlDataAdapter _
                            ("EXECUTE " & _
                            "F664_4_R6_EXPORT_KODOP " & _
                            " @BANK_ID      = @BANK_ID" & _
                            ",  @UID          = @UID" & _
                            ", @YEAR         = @YEAR" & _
                            ",  @MONTH        = @MONTH" & _
                            ",  @KSTR         = @KSTR" & _
                            ",  @TYPE_SCHET   = 'ЮН', @N_DEC        = @N_DEC", gConString)
                            cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "BANK_ID")).ToString)
                            cmd.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                            cmd.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@KSTR", ds_tmp_F664_4_r6_UN.Tables(0).Rows(i)("KSTR").ToString.Trim)
                            cmd.SelectCommand.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
                            cmd.SelectCommand.CommandTimeout = gCommandTimeout
                            ds_tmp_F664_4_r6_UN_kstr_kodop.Clear()
                            cmd.Fill(ds_tmp_F664_4_r6_UN_kstr_kodop)
                        Catch exp As Exception
                            IsOk = False
                            MsgError("Ошибка при выполнении хранимой процедуры F664_4_R6_EXPORT_KODOP." & vbNewLine & _
                                     exp.ToString, Me.Text)
                            Exit Function
                        End Try

                        For j = 0 To ds_tmp_F664_4_r6_UN_kstr_kodop.Tables(0).Rows.Count - 1
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r6_UN.Tables(0).Rows(i)("KSTR").ToString.Trim & _
                                               ds_tmp_F664_4_r6_UN_kstr_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "kstr" & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r6_UN.Tables(0).Rows(i)("KSTR").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "02" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r6_UN.Tables(0).Rows(i)("KSTR").ToString.Trim & _
                                               ds_tmp_F664_4_r6_UN_kstr_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "kvo" & vbTab
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r6_UN_kstr_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "02" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r6_UN.Tables(0).Rows(i)("KSTR").ToString.Trim & _
                                               ds_tmp_F664_4_r6_UN_kstr_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "s1" & vbTab
                            sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r6_UN_kstr_kodop.Tables(0).Rows(j)("SUM_OUT"))).Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "02" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                            sAttributeVALUES = sAttributeCOMMENTS
                            sAttributeVALUES = sAttributeVALUES & ds_tmp_F664_4_r6_UN.Tables(0).Rows(i)("KSTR").ToString.Trim & _
                                               ds_tmp_F664_4_r6_UN_kstr_kodop.Tables(0).Rows(j)("KODOP").ToString.Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "s2" & vbTab
                            sAttributeVALUES = sAttributeVALUES & Common.FormatSumForXML3(CDec(ds_tmp_F664_4_r6_UN_kstr_kodop.Tables(0).Rows(j)("SUM_IN"))).Trim & vbTab
                            sAttributeVALUES = sAttributeVALUES & "02" & vbTab
                            sAttributeVALUES = sAttributeVALUES & "$empty$"
                            sw.WriteLine(sAttributeVALUES)
                        Next ' j
                    Next ' i


                End If ' If Convert.ToBoolean(grdBANKS(k, GetColNumberByName(ts, tsColumnsCount, "MARK"))) = True Then

            Next ' k

        Catch exp As Exception
            ' Reached by errors that no inner Try catches, such as a BANKS_SELECT_BY_ID failure, a
            ' missing Rows(0), CDec on a null or a write error. The export stops where the error
            ' occurred.
            IsOk = False
            MsgError("Ошибка при выполнении экспорта информации в программно-технологический комплекс подготовки и сбора данных (ПТК ПСД)." & vbNewLine & exp.ToString, Me.Text)
        Finally
            ' Runs on every path through the main Try, including the inner Exit Function calls.
            ' The writer is flushed and closed, and after an error the partial file stays on disk.
            sw.Close()
            StatusBarPanel1.Text = ""
        End Try

        ' True only when every marked bank was written completely. With no marked banks, the file
        ' is created empty and True is returned.
        Return IsOk
    End Function
#End Region

End Class
