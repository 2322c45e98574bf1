' Builds a tab-separated text file in code page 1251 that holds the F665 data for one year and
' month. It first deletes any earlier file of the same name and opens a writer. Then it runs a
' fixed series of stored procedures into separate DataSets: one call each for sections 1 and 2,
' and five calls each, one per currency code, for subsections 3.1 and 3.2. Flags set from empty
' results decide whether the file ends after the attribute lines or goes on to section markers and
' per-row data lines. Every line starts with the same header of bank identifier and report date.
' The caller gets the file path on success and an empty string after any error the method reports.
Imports ELSANOR.Common
Imports BCCAS.Message
Imports System.IO
Imports ClosedXML.Excel
Imports System.Data.SqlClient
Imports BCCAS.ModuleGlobal
Imports BCCAS

Partial Public Class Frm665_2018
    Inherits System.Windows.Forms.Form


    Private Function ExportToPTK_PCD(pYear As String, pMonth As String) As String
        ' A single row counter shared by every section loop below; each For header resets it, so
        ' no value carries over between sections.
        Dim i As Int32 = 0
        Dim sw As StreamWriter

        ' The leading fields shared by every written line: the chosen bank identifier, a tab, the
        ' report date and a tab. It is built once before the attribute lines and then reused as
        ' the base of each section prefix.
        Dim sZAPHead As String = ""

        ' The current line prefix: the header plus either the two attribute markers or a section
        ' tag. It is reassigned from sZAPHead at the start of each section, so tags never pile up
        ' from one section to the next.
        Dim s As String = ""
        ' The complete line being assembled, rebuilt from s before each WriteLine so that no field
        ' from the previous line survives.
        Dim sStr As String = ""

        ' One DataSet per stored procedure call. The _31_ and _32_ sets hold the subsection 3.1
        ' and 3.2 results fetched separately for the code in each name, and only Tables(0) of each
        ' set is ever read.
        Dim dsF665_1 As New DataSet
        Dim dsF665_2 As New DataSet
        Dim dsF665_31_840 As New DataSet
        Dim dsF665_31_978 As New DataSet
        Dim dsF665_31_392 As New DataSet
        Dim dsF665_31_826 As New DataSet
        Dim dsF665_31_643 As New DataSet
        Dim dsF665_32_840 As New DataSet
        Dim dsF665_32_978 As New DataSet
        Dim dsF665_32_392 As New DataSet
        Dim dsF665_32_826 As New DataSet
        Dim dsF665_32_643 As New DataSet

        ' Emptiness flags, filled once all data is loaded: True means the matching section
        ' returned no rows. fl_F665_3 combines 3.1 and 3.2, and fl_F665 combines sections 1, 2 and
        ' 3.
        Dim fl_F665 As Boolean = False
        Dim fl_F665_1 As Boolean = False
        Dim fl_F665_2 As Boolean = False
        Dim fl_F665_3 As Boolean = False
        Dim fl_F665_31 As Boolean = False
        Dim fl_F665_32 As Boolean = False

        ' Per-row key parts for the section loops. Each loop reassigns them on every iteration, so
        ' a value never leaks from one row or block into the next.
        Dim sKVAL As String = ""
        Dim sKODOP As String = ""
        Dim sDIRECTION As String = ""
        Dim sKODD As String = ""

        ' The function-name variable stays empty until the Exit_Step label assigns the file path,
        ' so every Return before that point hands the caller an empty string.
        ExportToPTK_PCD = ""

        ' TrimEnd strips trailing backslashes before one is added, so a folder typed with or
        ' without a final backslash gives the same path. Slashes in the registration number become
        ' underscores because a slash cannot appear in a file name. Example: folder "C:\Out\",
        ' REGNB "1234/5", pYear "2018" and pMonth "03" give
        ' "C:\Out\F0409665_1234_5_201803_PTKPSD.txt".
        Dim stFileName As String = tbPTK_PCDFilePath.Text.TrimEnd("\") + "\F0409665_" + Current.Bank.REGNB.Trim.Replace("/", "_") & "_" & pYear & pMonth & "_PTKPSD.txt"
        ' Removes any file left by an earlier export of the same period. The exception from Kill,
        ' for instance when no such file exists yet, is swallowed so that a first export is not
        ' treated as an error.
        Try
            Kill(stFileName)
        Catch ex As Exception

        End Try

        Try
            ' Opens the file for overwrite (append False) with Windows code page 1251, so Cyrillic
            ' text from the bank details and form fields is written in that single-byte encoding.
            ' If the file cannot be created, the error is shown and the method returns before any
            ' query runs.
            sw = New StreamWriter(stFileName, False, System.Text.Encoding.GetEncoding(1251))
        Catch ex As Exception
            [Error]("Ошибка при создании файла на файловой системе (экспорт в ПТК ПСД)." & vbCrLf, ex, "")
            Return ""
        End Try

        ' Every fetch below follows one pattern. Bank id and user UID are written into the EXECUTE
        ' text, year and month go in as parameters, and Fill opens and closes the connection
        ' itself. A failure reports the procedure name, closes the writer and returns an empty
        ' string, which leaves the newly created file on disk with nothing written to it.
        Try
            Dim Adapter As New SqlClient.SqlDataAdapter("EXECUTE F665_3_SELECT_R1  @BANK_ID = " & gBANK_ID.ToString & ", " & " @UID     = " & Current.User.UID & ", " & " @YEAR    = @YEAR, " & " @MONTH   = @MONTH ", gConString)
            ' gCommandTimeout applies per command, so each of the twelve calls gets the full
            ' timeout on its own rather than sharing one budget.
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            ' AddWithValue sends the strings as given, so the procedures receive exactly the text
            ' that was also used in the file name.
            Adapter.SelectCommand.Parameters.AddWithValue("@YEAR", pYear.ToString)
            Adapter.SelectCommand.Parameters.AddWithValue("@MONTH", pMonth.ToString)
            dsF665_1.Clear()
            Adapter.Fill(dsF665_1)
        Catch ex As Exception
            [Error]("Ошибка при выполнении хранимой процедуры F665_3_SELECT_R1." & vbCrLf, ex, "")
            ' The writer must be closed here by hand, because the Finally further down covers only
            ' the writing block and not these fetches.
            sw.Close()
            Return ""
        End Try


        Try
            ' Section 2 is fetched exactly like section 1, with the R2 procedure in place of R1.
            Dim Adapter As New SqlClient.SqlDataAdapter("EXECUTE F665_3_SELECT_R2  @BANK_ID = " & gBANK_ID.ToString & ", " & " @UID     = " & Current.User.UID & ", " & " @YEAR    = @YEAR, " & " @MONTH   = @MONTH ", gConString)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.SelectCommand.Parameters.AddWithValue("@YEAR", pYear.ToString)
            Adapter.SelectCommand.Parameters.AddWithValue("@MONTH", pMonth.ToString)
            dsF665_2.Clear()
            Adapter.Fill(dsF665_2)
        Catch ex As Exception
            [Error]("Ошибка при выполнении хранимой процедуры F665_3_SELECT_R2." & vbCrLf, ex, "")
            sw.Close()
            Return ""
        End Try


        Try
            ' Subsection 3.1 is fetched once per currency code, with the code passed as the
            ' literal @KVAL value, so each result set holds rows for that one code. The writing
            ' loops rely on this and take the code from the loop rather than from the row.
            Dim Adapter As New SqlClient.SqlDataAdapter("EXECUTE F665_3_SELECT_R3_1_BY_VAL  @BANK_ID = " & gBANK_ID.ToString & ", " & " @UID     = " & Current.User.UID & ", " & " @YEAR    = @YEAR, " & " @MONTH   = @MONTH, " & " @KVAL    = '840' ", gConString)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.SelectCommand.Parameters.AddWithValue("@YEAR", pYear.ToString)
            Adapter.SelectCommand.Parameters.AddWithValue("@MONTH", pMonth.ToString)
            dsF665_31_840.Clear()
            Adapter.Fill(dsF665_31_840)
        Catch ex As Exception
            [Error]("Ошибка при выполнении хранимой процедуры F665_3_SELECT_R3_1_BY_VAL." & vbCrLf, ex, "")
            sw.Close()
            Return ""
        End Try

        Try
            ' Same call with code '978'. Its rows go into a DataSet of their own, and the 3.1
            ' output later writes the blocks in this same call order.
            Dim Adapter As New SqlClient.SqlDataAdapter("EXECUTE F665_3_SELECT_R3_1_BY_VAL  @BANK_ID = " & gBANK_ID.ToString & ", " & " @UID     = " & Current.User.UID & ", " & " @YEAR    = @YEAR, " & " @MONTH   = @MONTH, " & " @KVAL    = '978' ", gConString)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.SelectCommand.Parameters.AddWithValue("@YEAR", pYear.ToString)
            Adapter.SelectCommand.Parameters.AddWithValue("@MONTH", pMonth.ToString)
            dsF665_31_978.Clear()
            Adapter.Fill(dsF665_31_978)
        Catch ex As Exception
            [Error]("Ошибка при выполнении хранимой процедуры F665_3_SELECT_R3_1_BY_VAL." & vbCrLf, ex, "")
            sw.Close()
            Return ""
        End Try

        Try
            ' Run for '392'. An error in any of the five runs aborts the whole export, even when
            ' the earlier runs succeeded.
            Dim Adapter As New SqlClient.SqlDataAdapter("EXECUTE F665_3_SELECT_R3_1_BY_VAL  @BANK_ID = " & gBANK_ID.ToString & ", " & " @UID     = " & Current.User.UID & ", " & " @YEAR    = @YEAR, " & " @MONTH   = @MONTH, " & " @KVAL    = '392' ", gConString)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.SelectCommand.Parameters.AddWithValue("@YEAR", pYear.ToString)
            Adapter.SelectCommand.Parameters.AddWithValue("@MONTH", pMonth.ToString)
            dsF665_31_392.Clear()
            Adapter.Fill(dsF665_31_392)
        Catch ex As Exception
            [Error]("Ошибка при выполнении хранимой процедуры F665_3_SELECT_R3_1_BY_VAL." & vbCrLf, ex, "")
            sw.Close()
            Return ""
        End Try

        Try
            ' Run for '826'. Each run builds its own adapter and connection from gConString, so
            ' the calls are independent and run one after another.
            Dim Adapter As New SqlClient.SqlDataAdapter("EXECUTE F665_3_SELECT_R3_1_BY_VAL  @BANK_ID = " & gBANK_ID.ToString & ", " & " @UID     = " & Current.User.UID & ", " & " @YEAR    = @YEAR, " & " @MONTH   = @MONTH, " & " @KVAL    = '826' ", gConString)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.SelectCommand.Parameters.AddWithValue("@YEAR", pYear.ToString)
            Adapter.SelectCommand.Parameters.AddWithValue("@MONTH", pMonth.ToString)
            dsF665_31_826.Clear()
            Adapter.Fill(dsF665_31_826)
        Catch ex As Exception
            [Error]("Ошибка при выполнении хранимой процедуры F665_3_SELECT_R3_1_BY_VAL." & vbCrLf, ex, "")
            sw.Close()
            Return ""
        End Try

        Try
            ' Last 3.1 run, with code '643'. After it, all five 3.1 sets are filled.
            Dim Adapter As New SqlClient.SqlDataAdapter("EXECUTE F665_3_SELECT_R3_1_BY_VAL  @BANK_ID = " & gBANK_ID.ToString & ", " & " @UID     = " & Current.User.UID & ", " & " @YEAR    = @YEAR, " & " @MONTH   = @MONTH, " & " @KVAL    = '643' ", gConString)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.SelectCommand.Parameters.AddWithValue("@YEAR", pYear.ToString)
            Adapter.SelectCommand.Parameters.AddWithValue("@MONTH", pMonth.ToString)
            dsF665_31_643.Clear()
            Adapter.Fill(dsF665_31_643)
        Catch ex As Exception
            [Error]("Ошибка при выполнении хранимой процедуры F665_3_SELECT_R3_1_BY_VAL." & vbCrLf, ex, "")
            sw.Close()
            Return ""
        End Try

        Try
            ' Subsection 3.2 repeats the same five-code pattern with the R3_2 procedure. Its rows
            ' are read through KODD instead of KODOP and DIRECTION.
            Dim Adapter As New SqlClient.SqlDataAdapter("EXECUTE F665_3_SELECT_R3_2_BY_VAL  @BANK_ID = " & gBANK_ID.ToString & ", " & " @UID     = " & Current.User.UID & ", " & " @YEAR    = @YEAR, " & " @MONTH   = @MONTH, " & " @KVAL    = '840' ", gConString)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.SelectCommand.Parameters.AddWithValue("@YEAR", pYear.ToString)
            Adapter.SelectCommand.Parameters.AddWithValue("@MONTH", pMonth.ToString)
            dsF665_32_840.Clear()
            Adapter.Fill(dsF665_32_840)
        Catch ex As Exception
            [Error]("Ошибка при выполнении хранимой процедуры F665_3_SELECT_R3_2_BY_VAL." & vbCrLf, ex, "")
            sw.Close()
            Return ""
        End Try

        Try
            Dim Adapter As New SqlClient.SqlDataAdapter("EXECUTE F665_3_SELECT_R3_2_BY_VAL  @BANK_ID = " & gBANK_ID.ToString & ", " & " @UID     = " & Current.User.UID & ", " & " @YEAR    = @YEAR, " & " @MONTH   = @MONTH, " & " @KVAL    = '978' ", gConString)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.SelectCommand.Parameters.AddWithValue("@YEAR", pYear.ToString)
            Adapter.SelectCommand.Parameters.AddWithValue("@MONTH", pMonth.ToString)
            dsF665_32_978.Clear()
            Adapter.Fill(dsF665_32_978)
        Catch ex As Exception
            [Error]("Ошибка при выполнении хранимой процедуры F665_3_SELECT_R3_2_BY_VAL." & vbCrLf, ex, "")
            sw.Close()
            Return ""
        End Try

        Try
            ' Run for '392' in 3.2; the order of these calls matches the order of the 3.2 writing
            ' blocks.
            Dim Adapter As New SqlClient.SqlDataAdapter("EXECUTE F665_3_SELECT_R3_2_BY_VAL  @BANK_ID = " & gBANK_ID.ToString & ", " & " @UID     = " & Current.User.UID & ", " & " @YEAR    = @YEAR, " & " @MONTH   = @MONTH, " & " @KVAL    = '392' ", gConString)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.SelectCommand.Parameters.AddWithValue("@YEAR", pYear.ToString)
            Adapter.SelectCommand.Parameters.AddWithValue("@MONTH", pMonth.ToString)
            dsF665_32_392.Clear()
            Adapter.Fill(dsF665_32_392)
        Catch ex As Exception
            [Error]("Ошибка при выполнении хранимой процедуры F665_3_SELECT_R3_2_BY_VAL." & vbCrLf, ex, "")
            sw.Close()
            Return ""
        End Try

        Try
            Dim Adapter As New SqlClient.SqlDataAdapter("EXECUTE F665_3_SELECT_R3_2_BY_VAL  @BANK_ID = " & gBANK_ID.ToString & ", " & " @UID     = " & Current.User.UID & ", " & " @YEAR    = @YEAR, " & " @MONTH   = @MONTH, " & " @KVAL    = '826' ", gConString)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.SelectCommand.Parameters.AddWithValue("@YEAR", pYear.ToString)
            Adapter.SelectCommand.Parameters.AddWithValue("@MONTH", pMonth.ToString)
            dsF665_32_826.Clear()
            Adapter.Fill(dsF665_32_826)
        Catch ex As Exception
            [Error]("Ошибка при выполнении хранимой процедуры F665_3_SELECT_R3_2_BY_VAL." & vbCrLf, ex, "")
            sw.Close()
            Return ""
        End Try

        Try
            ' Last 3.2 run, with code '643'. All twelve DataSets are now filled before any data
            ' line is written.
            Dim Adapter As New SqlClient.SqlDataAdapter("EXECUTE F665_3_SELECT_R3_2_BY_VAL  @BANK_ID = " & gBANK_ID.ToString & ", " & " @UID     = " & Current.User.UID & ", " & " @YEAR    = @YEAR, " & " @MONTH   = @MONTH, " & " @KVAL    = '643' ", gConString)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.SelectCommand.Parameters.AddWithValue("@YEAR", pYear.ToString)
            Adapter.SelectCommand.Parameters.AddWithValue("@MONTH", pMonth.ToString)
            dsF665_32_643.Clear()
            Adapter.Fill(dsF665_32_643)
        Catch ex As Exception
            [Error]("Ошибка при выполнении хранимой процедуры F665_3_SELECT_R3_2_BY_VAL." & vbCrLf, ex, "")
            sw.Close()
            Return ""
        End Try

        ' Tables(0) is read without checking Tables.Count, so each procedure is expected to return
        ' at least one result set, even when that set has no rows.
        If dsF665_1.Tables(0).Rows.Count = 0 Then
            fl_F665_1 = True
        End If

        If dsF665_2.Tables(0).Rows.Count = 0 Then
            fl_F665_2 = True
        End If

        ' Subsection 3.1 counts as empty only when all five currency runs returned no rows; a
        ' single row under any code makes it non-empty. VB's And evaluates every operand, which
        ' does no harm here because each operand is a plain count comparison.
        If dsF665_31_840.Tables(0).Rows.Count = 0 And dsF665_31_978.Tables(0).Rows.Count = 0 And dsF665_31_392.Tables(0).Rows.Count = 0 And dsF665_31_826.Tables(0).Rows.Count = 0 And dsF665_31_643.Tables(0).Rows.Count = 0 Then
            fl_F665_31 = True
        End If

        ' The same all-five rule applies to subsection 3.2.
        If dsF665_32_840.Tables(0).Rows.Count = 0 And dsF665_32_978.Tables(0).Rows.Count = 0 And dsF665_32_392.Tables(0).Rows.Count = 0 And dsF665_32_826.Tables(0).Rows.Count = 0 And dsF665_32_643.Tables(0).Rows.Count = 0 Then
            fl_F665_32 = True
        End If

        ' Example: with 3.1 empty and 3.2 holding two rows, fl_F665_31 is True and fl_F665_32 is
        ' False, so fl_F665_3 stays False and section 3 is written as present.
        If fl_F665_31 And fl_F665_32 Then
            fl_F665_3 = True
        End If

        ' fl_F665 is True only when sections 1, 2 and 3 all returned nothing. It switches the file
        ' to the short form, which ends after the attribute lines.
        If fl_F665_1 And fl_F665_2 And fl_F665_3 Then
            fl_F665 = True
        End If

        sZAPHead = ""

        ' Everything from here to the last section runs inside one Try whose Finally closes the
        ' writer, so the file is released on normal completion, on an error in this block and on
        ' the early GoTo exit.
        Try
            ' The first header field depends on the chosen radio button: the BIK, the registration
            ' number without slashes, or free text from tbBIK_REGNB. If none is checked, the field
            ' and its tab are missing and every line starts with the date. If more than one were
            ' checked, the last assignment would win.
            If rbtnBIK.Checked Then
                sZAPHead = ChangeApostrophe(DeleteQuestion(DeletePlus(Current.Bank.BIK))) & vbTab
            End If

            If rbtnREGNB.Checked Then
                ' Here the slash is removed entirely, unlike in the file name, where it becomes an
                ' underscore: "1234/5" is written as "12345".
                sZAPHead = ChangeApostrophe(DeleteQuestion(DeletePlus(Current.Bank.REGNB.Trim.Replace("/", "")))) & vbTab
            End If

            If rbtnOther.Checked Then
                sZAPHead = ChangeApostrophe(DeleteQuestion(DeletePlus(tbBIK_REGNB.Text.Trim))) & vbTab
            End If

            ' The report date from GetOtchetDate is converted by Convert_DDdotMMdotYYYY_To_Date
            ' before it is appended, and a tab always follows it, so the data fields start at the
            ' same position on every line.
            sZAPHead = sZAPHead & Convert_DDdotMMdotYYYY_To_Date(GetOtchetDate()) & vbTab

            ' Attribute lines take the form header, "$attrib$2", "$attrib$", key, value and a
            ' closing "F665" field, all separated by tabs. The two markers are appended to s just
            ' below.
            s = s & sZAPHead
            'F0409665
            s = s & "$attrib$2" & vbTab
            '$attrib$
            s = s & "$attrib$" & vbTab

            ' Attribute lines are optional. A bank code or form field is written only when its
            ' trimmed text is not empty, so a blank value drops the line instead of producing an
            ' empty value. Free text first goes through ChangeApostrophe, DeleteQuestion and
            ' DeletePlus.
            If Current.Bank.OKATO.Trim.Length > 0 Then
                sStr = s & "soato" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(Current.Bank.OKATO.Trim))) & vbTab & "F665"
                sw.WriteLine(sStr)
            End If
            If Current.Bank.OKPO.Trim.Length > 0 Then
                sStr = s & "okpo" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(Current.Bank.OKPO.Trim))) & vbTab & "F665"
                sw.WriteLine(sStr)
            End If
            If Current.Bank.OGRN.Trim.Length > 0 Then
                sStr = s & "ogrn" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(Current.Bank.OGRN.Trim))) & vbTab & "F665"
                sw.WriteLine(sStr)
            End If
            ' The registration number line is the only attribute that is always written. When
            ' tbRegN is blank, its value comes from FormatRegNumberBank applied to the bank's
            ' REGNB; otherwise the typed value is used.
            If tbRegN.Text.Trim.Length = 0 Then
                sStr = s & "regnom" & vbTab & FormatRegNumberBank(Current.Bank.REGNB.Trim) & vbTab & "F665"
            Else
                ' IndexOf finds the first slash, and a "0" is appended only when that slash is
                ' also the last character. Example: "1234/" becomes "1234/0", while "1234/1" and
                ' "1234" are written unchanged. "12/3/" is also unchanged, because its first slash
                ' is at index 2 and not at the end.
                If tbRegN.Text.Trim.IndexOf("/") = tbRegN.Text.Trim.Trim.Length - 1 Then
                    sStr = s & "regnom" & vbTab & tbRegN.Text.Trim & "0" & vbTab & "F665"
                Else
                    sStr = s & "regnom" & vbTab & tbRegN.Text.Trim & vbTab & "F665"
                End If
            End If

            ' The WriteLine sits outside the If so that all three branches share it.
            sw.WriteLine(sStr)

            If Current.Bank.BIK.Trim.Length > 0 Then
                sStr = s & "bik" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(Current.Bank.BIK.Trim))) & vbTab & "F665"
                sw.WriteLine(sStr)
            End If

            If Current.Bank.FullName.Trim.Length > 0 Then
                sStr = s & "fullname" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(Current.Bank.FullName.Trim))) & vbTab & "F665"
                sw.WriteLine(sStr)
            End If

            If Current.Bank.PostalAddress.Trim.Length > 0 Then
                sStr = s & "address" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(Current.Bank.PostalAddress.Trim))) & vbTab & "F665"
                sw.WriteLine(sStr)
            End If

            If cmbH_FIO.Text.Trim.Length > 0 Then
                sStr = s & "chiefname" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(cmbH_FIO.Text.Trim))) & vbTab & "F665"
                sw.WriteLine(sStr)
            End If

            If tbH_DOL.Text.Trim.Length > 0 Then
                sStr = s & "chiefpost" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(tbH_DOL.Text.Trim))) & vbTab & "F665"
                sw.WriteLine(sStr)
            End If

            ' The signing date goes through Convert_DDdotMMdotYYYY_To_Date rather than the text
            ' filters used for the other fields.
            If tbD_SIGN.Text.Trim.Length > 0 Then
                sStr = s & "chiefdate" & vbTab & Convert_DDdotMMdotYYYY_To_Date(tbD_SIGN.Text.Trim) & vbTab & "F665"
                sw.WriteLine(sStr)
            End If

            If tbPRIM.Text.Trim.Length > 0 Then
                sStr = s & "ftx" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(tbPRIM.Text.Trim))) & vbTab & "F665"
                sw.WriteLine(sStr)
            End If

            If cmbE_FIO.Text.Trim.Length > 0 Then
                sStr = s & "exec" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(cmbE_FIO.Text.Trim))) & vbTab & "F665"
                sw.WriteLine(sStr)
            End If

            If tbE_DOL.Text.Trim.Length > 0 Then
                sStr = s & "execpost" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(tbE_DOL.Text.Trim))) & vbTab & "F665"
                sw.WriteLine(sStr)
            End If

            If tbE_TEL.Text.Trim.Length > 0 Then
                sStr = s & "exectlf" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(tbE_TEL.Text.Trim))) & vbTab & "F665"
                sw.WriteLine(sStr)
            End If

            ' When every section is empty, the file gets one "prnpr12" line with value "1" and the
            ' method jumps to Exit_Step. Leaving the Try through GoTo still runs Finally, so the
            ' writer is closed and the path is returned just as on success.
            If fl_F665 Then
                sStr = s & "prnpr12" & vbTab & "1" & vbTab & "F665"
                sw.WriteLine(sStr)
                GoTo Exit_Step
            End If

            ' The attribute markers are dropped here. From now on, data lines use the bare header
            ' followed by a section tag.
            s = sZAPHead

            s = s & "F665" & vbTab

            ' Section presence lines hold "1" when the section has rows and "0" when it is empty,
            ' the reverse of the flags. IIf returns Object, which the & operator turns into text.
            sStr = s & "1" & vbTab & "1" & vbTab & IIf(fl_F665_1, "0", "1") & vbTab & "$empty$"
            sw.WriteLine(sStr)

            sStr = s & "2" & vbTab & "1" & vbTab & IIf(fl_F665_2, "0", "1") & vbTab & "$empty$"
            sw.WriteLine(sStr)

            sStr = s & "3" & vbTab & "1" & vbTab & IIf(fl_F665_3, "0", "1") & vbTab & "$empty$"
            sw.WriteLine(sStr)

            ' Row 3 uses fl_F665_3, the combined flag, while rows 3.1 and 3.2 use their own flags.
            ' If either subsection has data, row 3 is marked "1".
            sStr = s & "3.1" & vbTab & "1" & vbTab & IIf(fl_F665_31, "0", "1") & vbTab & "$empty$"
            sw.WriteLine(sStr)

            sStr = s & "3.2" & vbTab & "1" & vbTab & IIf(fl_F665_32, "0", "1") & vbTab & "$empty$"
            sw.WriteLine(sStr)

            'F665_1 ================================================================================
            s = sZAPHead
            ' The section 1 prefix. Every line in this loop is header, "F665_1", the currency code
            ' from KVAL, a line code, a value and "$empty$".
            s = s & "F665_1" & vbTab

            ' Each result row yields 23 lines: a "0" line holding the code itself, then 22 amount
            ' lines. Column names map to line codes through their last three digits: S1010 gives
            ' "1", S1021 gives "2.1" and S1131 gives "13.1". With no rows the loop body never
            ' runs, and only the presence line written above marks the section.
            For i = 0 To dsF665_1.Tables(0).Rows.Count - 1
                ' The trimmed KVAL serves both as the row key and as the value of the "0" line. A
                ' DBNull value becomes an empty string through ToString.
                sKVAL = dsF665_1.Tables(0).Rows(i).Item("KVAL").ToString.Trim
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "0" & vbTab
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "1" & vbTab
                ' Convert.ToDecimal throws InvalidCastException on DBNull, so a null amount ends
                ' the export through the outer Catch. The text from FormatSumForXML3 is trimmed
                ' before the tab is added.
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1010"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "2" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1020"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "2.1" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1021"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "3" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1030"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "4" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1040"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "5" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1050"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "6" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1060"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "7" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1070"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "7.1" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1071"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "7.2" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1072"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                ' The lines go out exactly in the order of these blocks, so moving a block changes
                ' where its line code appears in the file.
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "7.3" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1073"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "8" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1080"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "8.1" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1081"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "8.2" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1082"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "8.3" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1083"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "9" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1090"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "10" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1100"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "11" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1110"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "12" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1120"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "13" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1130"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "13.1" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1131"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "13.2" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_1.Tables(0).Rows(i).Item("S1132"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
            Next i

            'F665_2 ================================================================================
            s = sZAPHead
            ' Section 2 uses the same row layout as section 1, with S2 columns in place of S1.
            s = s & "F665_2" & vbTab

            ' Each row yields 18 lines: the "0" code line plus 17 amounts. Here the codes run 1,
            ' 2, 2.1, 3 to 7.3, 8, 9, 10, 11, 11.1 and 11.2, so there is no 8.x, 12 or 13 group.
            For i = 0 To dsF665_2.Tables(0).Rows.Count - 1
                sKVAL = dsF665_2.Tables(0).Rows(i).Item("KVAL").ToString.Trim
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "0" & vbTab
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "1" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2010"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "2" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2020"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "2.1" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2021"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "3" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2030"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "4" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2040"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "5" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2050"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "6" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2060"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "7" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2070"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "7.1" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2071"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "7.2" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2072"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "7.3" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2073"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "8" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2080"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "9" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2090"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "10" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2100"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "11" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2110"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "11.1" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2111"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "11.2" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_2.Tables(0).Rows(i).Item("S2112"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
            Next i

            'F665_31_840 ================================================================================
            s = sZAPHead
            ' All five 3.1 loops write under the same "F665_31" tag, so their rows follow one
            ' another in the file in code order 840, 978, 392, 826, 643.
            s = s & "F665_31" & vbTab

            ' Each row yields 8 lines that share one key made of KODOP, the code and DIRECTION
            ' joined with no separator. Example: KODOP "12", code "840" and DIRECTION "1" give the
            ' key "128401". Lines "1" to "3" repeat the three key parts, and lines "4" to "8"
            ' carry S3040 to S3080.
            For i = 0 To dsF665_31_840.Tables(0).Rows.Count - 1
                ' The code is fixed for this loop to match the @KVAL the DataSet was fetched with,
                ' instead of being read from the row.
                sKVAL = "840"
                sKODOP = dsF665_31_840.Tables(0).Rows(i).Item("KODOP").ToString.Trim
                sDIRECTION = dsF665_31_840.Tables(0).Rows(i).Item("DIRECTION").ToString.Trim

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "1" & vbTab
                sStr = sStr & sKODOP & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "2" & vbTab
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "3" & vbTab
                sStr = sStr & sDIRECTION & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "4" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_840.Tables(0).Rows(i).Item("S3040"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "5" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_840.Tables(0).Rows(i).Item("S3050"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "6" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_840.Tables(0).Rows(i).Item("S3060"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "7" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_840.Tables(0).Rows(i).Item("S3070"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "8" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_840.Tables(0).Rows(i).Item("S3080"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
            Next

            'F665_31_978 ================================================================================
            s = sZAPHead
            ' Second 3.1 block, for code '978'. The tag is added again because s is rebuilt from
            ' the header for each block.
            s = s & "F665_31" & vbTab

            ' Same 8-line layout; a row with KODOP "12" and DIRECTION "2" gets the key "129782".
            For i = 0 To dsF665_31_978.Tables(0).Rows.Count - 1
                sKVAL = "978"
                sKODOP = dsF665_31_978.Tables(0).Rows(i).Item("KODOP").ToString.Trim
                sDIRECTION = dsF665_31_978.Tables(0).Rows(i).Item("DIRECTION").ToString.Trim

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "1" & vbTab
                sStr = sStr & sKODOP & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "2" & vbTab
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "3" & vbTab
                sStr = sStr & sDIRECTION & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "4" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_978.Tables(0).Rows(i).Item("S3040"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "5" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_978.Tables(0).Rows(i).Item("S3050"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "6" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_978.Tables(0).Rows(i).Item("S3060"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "7" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_978.Tables(0).Rows(i).Item("S3070"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "8" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_978.Tables(0).Rows(i).Item("S3080"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
            Next

            'F665_31_392 ================================================================================
            s = sZAPHead
            ' Third 3.1 block, for code '392'.
            s = s & "F665_31" & vbTab

            ' Example key: KODOP "5" with DIRECTION "1" gives "53921"; line "2" of each row holds
            ' "392".
            For i = 0 To dsF665_31_392.Tables(0).Rows.Count - 1
                sKVAL = "392"
                sKODOP = dsF665_31_392.Tables(0).Rows(i).Item("KODOP").ToString.Trim
                sDIRECTION = dsF665_31_392.Tables(0).Rows(i).Item("DIRECTION").ToString.Trim

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "1" & vbTab
                sStr = sStr & sKODOP & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "2" & vbTab
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "3" & vbTab
                sStr = sStr & sDIRECTION & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "4" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_392.Tables(0).Rows(i).Item("S3040"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "5" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_392.Tables(0).Rows(i).Item("S3050"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "6" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_392.Tables(0).Rows(i).Item("S3060"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "7" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_392.Tables(0).Rows(i).Item("S3070"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "8" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_392.Tables(0).Rows(i).Item("S3080"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
            Next

            'F665_31_826 ================================================================================
            s = sZAPHead
            ' Fourth 3.1 block, for code '826'.
            s = s & "F665_31" & vbTab

            ' Rows here come only from the '826' fetch, so the fixed code set below matches every
            ' row in this set.
            For i = 0 To dsF665_31_826.Tables(0).Rows.Count - 1
                sKVAL = "826"
                sKODOP = dsF665_31_826.Tables(0).Rows(i).Item("KODOP").ToString.Trim
                sDIRECTION = dsF665_31_826.Tables(0).Rows(i).Item("DIRECTION").ToString.Trim

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "1" & vbTab
                sStr = sStr & sKODOP & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "2" & vbTab
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "3" & vbTab
                sStr = sStr & sDIRECTION & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "4" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_826.Tables(0).Rows(i).Item("S3040"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "5" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_826.Tables(0).Rows(i).Item("S3050"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "6" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_826.Tables(0).Rows(i).Item("S3060"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "7" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_826.Tables(0).Rows(i).Item("S3070"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "8" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_826.Tables(0).Rows(i).Item("S3080"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
            Next


            'F665_31_643 ================================================================================
            s = sZAPHead
            ' Last 3.1 block, for code '643'.
            s = s & "F665_31" & vbTab

            ' After this loop, the 3.1 lines of all five codes are in the file, each row
            ' contributing 8 lines.
            For i = 0 To dsF665_31_643.Tables(0).Rows.Count - 1
                sKVAL = "643"
                sKODOP = dsF665_31_643.Tables(0).Rows(i).Item("KODOP").ToString.Trim
                sDIRECTION = dsF665_31_643.Tables(0).Rows(i).Item("DIRECTION").ToString.Trim

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "1" & vbTab
                sStr = sStr & sKODOP & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "2" & vbTab
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "3" & vbTab
                sStr = sStr & sDIRECTION & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "4" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_643.Tables(0).Rows(i).Item("S3040"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "5" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_643.Tables(0).Rows(i).Item("S3050"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "6" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_643.Tables(0).Rows(i).Item("S3060"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "7" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_643.Tables(0).Rows(i).Item("S3070"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODOP & sKVAL & sDIRECTION & vbTab
                sStr = sStr & "8" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_31_643.Tables(0).Rows(i).Item("S3080"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
            Next

            'F665_32_840 ================================================================================
            s = sZAPHead
            ' The 3.2 blocks use a two-part key, KODD then the code, and write 7 lines per row:
            ' "1" holds KODD, "2" the code, and "3" to "7" the amounts from S3030 to S3070.
            ' Example: KODD "7" with '840' gives the key "7840".
            s = s & "F665_32" & vbTab

            ' Unlike 3.1, line "3" here carries an amount (S3030) rather than a direction, so the
            ' two subsections cannot share a writing routine without remapping the codes.
            For i = 0 To dsF665_32_840.Tables(0).Rows.Count - 1
                sKVAL = "840"
                sKODD = dsF665_32_840.Tables(0).Rows(i).Item("KODD").ToString.Trim

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "1" & vbTab
                sStr = sStr & sKODD & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "2" & vbTab
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "3" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_840.Tables(0).Rows(i).Item("S3030"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "4" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_840.Tables(0).Rows(i).Item("S3040"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "5" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_840.Tables(0).Rows(i).Item("S3050"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "6" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_840.Tables(0).Rows(i).Item("S3060"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "7" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_840.Tables(0).Rows(i).Item("S3070"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
            Next

            'F665_32_978 ================================================================================
            s = sZAPHead
            ' Second 3.2 block, for code '978'; its key for KODD "7" would be "7978".
            s = s & "F665_32" & vbTab

            For i = 0 To dsF665_32_978.Tables(0).Rows.Count - 1
                sKVAL = "978"
                sKODD = dsF665_32_978.Tables(0).Rows(i).Item("KODD").ToString.Trim

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "1" & vbTab
                sStr = sStr & sKODD & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "2" & vbTab
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "3" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_978.Tables(0).Rows(i).Item("S3030"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "4" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_978.Tables(0).Rows(i).Item("S3040"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "5" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_978.Tables(0).Rows(i).Item("S3050"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "6" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_978.Tables(0).Rows(i).Item("S3060"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "7" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_978.Tables(0).Rows(i).Item("S3070"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
            Next

            'F665_32_392 ================================================================================
            s = sZAPHead
            ' Third 3.2 block, for code '392'.
            s = s & "F665_32" & vbTab

            For i = 0 To dsF665_32_392.Tables(0).Rows.Count - 1
                sKVAL = "392"
                sKODD = dsF665_32_392.Tables(0).Rows(i).Item("KODD").ToString.Trim

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "1" & vbTab
                sStr = sStr & sKODD & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "2" & vbTab
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "3" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_392.Tables(0).Rows(i).Item("S3030"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "4" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_392.Tables(0).Rows(i).Item("S3040"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "5" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_392.Tables(0).Rows(i).Item("S3050"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "6" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_392.Tables(0).Rows(i).Item("S3060"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "7" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_392.Tables(0).Rows(i).Item("S3070"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
            Next

            'F665_32_826 ================================================================================
            s = sZAPHead
            ' Fourth 3.2 block, for code '826'.
            s = s & "F665_32" & vbTab

            For i = 0 To dsF665_32_826.Tables(0).Rows.Count - 1
                sKVAL = "826"
                sKODD = dsF665_32_826.Tables(0).Rows(i).Item("KODD").ToString.Trim

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "1" & vbTab
                sStr = sStr & sKODD & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "2" & vbTab
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "3" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_826.Tables(0).Rows(i).Item("S3030"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "4" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_826.Tables(0).Rows(i).Item("S3040"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "5" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_826.Tables(0).Rows(i).Item("S3050"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "6" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_826.Tables(0).Rows(i).Item("S3060"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "7" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_826.Tables(0).Rows(i).Item("S3070"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
            Next

            'F665_32_643 ================================================================================
            s = sZAPHead
            ' Last 3.2 block, for code '643'. It is the final data written before the writer is
            ' closed.
            s = s & "F665_32" & vbTab

            For i = 0 To dsF665_32_643.Tables(0).Rows.Count - 1
                sKVAL = "643"
                sKODD = dsF665_32_643.Tables(0).Rows(i).Item("KODD").ToString.Trim

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "1" & vbTab
                sStr = sStr & sKODD & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "2" & vbTab
                sStr = sStr & sKVAL & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)

                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "3" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_643.Tables(0).Rows(i).Item("S3030"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "4" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_643.Tables(0).Rows(i).Item("S3040"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "5" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_643.Tables(0).Rows(i).Item("S3050"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "6" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_643.Tables(0).Rows(i).Item("S3060"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
                sStr = s
                sStr = sStr & sKODD & sKVAL & vbTab
                sStr = sStr & "7" & vbTab
                sStr = sStr & FormatSumForXML3(Convert.ToDecimal(dsF665_32_643.Tables(0).Rows(i).Item("S3070"))).Trim & vbTab
                sStr = sStr & "$empty$"
                sw.WriteLine(sStr)
            Next

        Catch ex As Exception
            [Error]("Ошибка при выполнении экспорта информации в программно-технологический комплекс подготовки и сбора данных (ПТК ПСД)." & vbCrLf, ex, "")
            Return ""
        Finally
            ' Runs on normal completion, on the Catch return and on the GoTo from the all-empty
            ' branch.
            sw.Close()
        End Try


' Reached either by leaving the Try after the last section or through the GoTo for an all-empty
' report; both paths return the path.
Exit_Step:

        ExportToPTK_PCD = stFileName

Exit_Function:

        ' Returns the path assigned just above. The earlier Return statements bypass this line and
        ' give an empty string.
        Return ExportToPTK_PCD

    End Function

End Class
