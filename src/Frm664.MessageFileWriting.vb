' Builds the form 0409664 electronic message as a GESMES/EDIFACT text file in code page 1251, at
' the folder from tbPath plus the name from tbFileNameES. Make_Report_664_5 first runs a fixed set
' of stored procedures, because their row counts decide which empty-section markers are written.
' It then writes the header segments, the markers, the optional currency list and the data ARR
' segments, and its loops run further per-currency and per-row procedures. Every command gets its
' shared parameters from AddParams_664_5, which reads the form fields sYear and sMonth, so those
' must be set before the first query. A segment counter kept beside every write becomes the count
' in the closing UNT segment, and each caught failure jumps to the CloseFile label to close the
' writer.
Imports System.IO
Imports System.Data.SqlClient
Imports ClosedXML.Excel

Partial Public Class Frm664
    Inherits System.Windows.Forms.Form

    Private Sub AddParams_664_5(ByVal cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@BANK_ID", Common.gBANK_ID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        cmd.Parameters.AddWithValue("@YEAR", sYear.Trim)
        cmd.Parameters.AddWithValue("@MONTH", sMonth.Trim)
        ' An empty decade selection is sent as DBNull, so the procedures receive SQL NULL rather
        ' than an empty string. IIf evaluates both branches, which is harmless here because both
        ' are plain values.
        cmd.Parameters.AddWithValue("@N_DEC", IIf(cmbDec.Text.Trim.Length > 0, cmbDec.Text.Trim, DBNull.Value))
    End Sub

    ''' <summary>
    ''' Returns 0 when the whole message is written. It returns -4 if the output file cannot be
    ''' created, with no message shown. It returns -16, -26, -36, -46, -56 or -66 when a procedure
    ''' of the F664_4_R1, R2, R3, R4, R5 or R6 family fails, after showing the exception text
    ''' through Common.MsgError.
    ''' </summary>
    Private Function Make_Report_664_5() As Integer
        Dim sString As String = ""
        ' Holds the output file path first, and is then reused as the buffer for each segment line
        ' before it is written.
        Dim str_im_bic As String
        Dim str_im_kobic As String
        Dim IM_CORSCHET As String = ""
        Dim iCount As Integer = 0
        Dim i, j, k, l As Integer
        ' Created once in the Try below and closed only at the CloseFile label. Each segment is
        ' exactly one WriteLine on it.
        Dim sw As IO.StreamWriter
        ' Set only when all three sections are empty. In that case the single pr00 marker replaces
        ' all per-section markers.
        Dim bNoAlphaFile As Boolean = False
        ' Each DataSet holds one procedure's result. The ones refilled inside loops are cleared
        ' before every Fill, because Fill adds rows to the existing tables and would otherwise
        ' write rows from an earlier currency or row code a second time.
        Dim ds_For_Edi_Reestr As New DataSet
        ' Filled by F664_4_R1_EXPORT. Tables(0) rows carry KVAL, REST_BEGIN and REST_END, and
        ' Tables(1) at the same row index carries TOTAL_SUM_OUT and TOTAL_SUM_IN for the Rit
        ' segments.
        Dim ds_For_Edi_ES_Kval As New DataSet
        ' Receives the KODOP rows of F664_4_R1_EXPORT_KODOP for one currency at a time, for the
        ' Rvo segments.
        Dim ds_For_Edi_ES_KodOp As New DataSet
        ' Filled by F664_4_R3_EXPORT. Its Tables(0) rows carry KVAL plus the totals written
        ' directly into the Sit segments.
        Dim ds_For_Edi_YL4_Kstr As New DataSet
        ' Receives F664_4_R3_EXPORT_KODOP rows for one KVAL of the R3 list, for the Svo segments.
        Dim ds_For_Edi_YL4_KodOp As New DataSet
        ' Filled by F664_4_R2_EXPORT_KVAL. Its KVAL values drive the Rst loop.
        Dim ds_For_Edi_SS_Kval As New DataSet
        ' Despite its name, this receives the KSTR list from F664_4_R2_EXPORT_KSTR for one
        ' currency.
        Dim ds_For_Edi_SS_KodOp As New DataSet
        ' Filled by F664_4_R4_EXPORT_KVAL. Its KVAL values drive the Sst loop.
        Dim ds_For_Edi_SL6_Kstr As New DataSet
        ' Receives F664_4_R2_EXPORT_KODOP rows for one KVAL and KSTR pair, used by the Rst
        ' segments.
        Dim ds_For_Edi_SL6_KodOp As New DataSet
        ' Receives the KSTR list from F664_4_R4_EXPORT_KSTR for one currency of the R4 list.
        Dim ds_For_Edi_R4_Kstr As New DataSet
        ' Receives F664_4_R4_EXPORT_KODOP rows for one KVAL and KSTR pair, used by the Sst
        ' segments.
        Dim ds_For_Edi_R4_KodOp As New DataSet
        ' Filled by F664_4_R5_EXPORT with four tables. Tables(0) and Tables(2) hold KODOP rows for
        ' groups 01 and 02, and Tables(1) and Tables(3) each hold one totals row for those groups.
        Dim ds_For_Edi_YL7_Table_2 As New DataSet
        ' Filled by F664_4_R6_EXPORT_KSTR with TYPE_SCHET 'БН'. Its KSTR rows drive the group 01
        ' Nst loop.
        Dim ds_For_Edi_YL8_Table_2 As New DataSet
        ' Receives F664_4_R6_EXPORT_KODOP rows for one 'БН' KSTR.
        Dim ds_For_Edi_YL8_Table_4 As New DataSet
        ' Filled by F664_4_R6_EXPORT_KSTR with TYPE_SCHET 'ЮН'. Its KSTR rows drive the group 02
        ' Nst loop.
        Dim ds_For_Edi_YL9_Table_2 As New DataSet
        ' Receives F664_4_R6_EXPORT_KODOP rows for one 'ЮН' KSTR.
        Dim ds_For_Edi_YL9_Table_4 As New DataSet
        Dim c_Segment As String = ""
        Dim n_Segment As Int64 = 0
        ' Empty-section flags, computed once after the fixed queries. They choose which pr markers
        ' are written and whether the Nit totals segments are skipped.
        Dim isPustEs As Boolean = False
        Dim isPustSs As Boolean = False
        Dim isPustYL4 As Boolean = False
        Dim isPustYL4Table1 As Boolean = False
        Dim isPustYL4Table2 As Boolean = False
        Dim iskval As Boolean = False
        Dim iskstr As Boolean = False
        Dim s_pr_Rs As String = ""
        ' Counts every segment written from UNH onward. Every WriteLine must be followed by an
        ' increment, or the count in UNT will not match the lines in the file.
        Dim i_CountSegment As Integer = 0
        ' Set from the dialog answer; it alone decides whether the kv currency-list segments are
        ' written.
        Dim bEDI As Boolean
        ' Appended after F664 in every ARR segment name. It is empty for monthly reports and "D"
        ' otherwise, so a segment reads F664Rvo or F664DRvo.
        Dim sTypeArrC As String = ""

        ' Reused as a found flag while merging the R3 currencies into the kv list.
        Dim bEdifact As Boolean = False

        Make_Report_664_5 = 0

        ' Only an explicit Yes sets bEDI. No, or any other dialog result, leaves the kv segments
        ' out.
        If BCCAS.Message.Question("Внимание!" + vbCrLf + vbCrLf + "Если сформированный файл электронного сообщения будет " + _
                            "загружен в программно-технологический комплекс подготовки и сбора данных (ПТК ПСД), " + _
                            "установленный в УБ (филиале УБ), нажмите кнопку ""Да"", если направлен в территориальные" + _
                            " учреждения Банка Росии нажмите кнопку ""Нет""." _
                            , Me.Text, False) = Windows.Forms.DialogResult.Yes Then
            bEDI = True
        Else
            bEDI = False
        End If

        ' Any state other than the monthly button being checked, including neither button checked,
        ' produces the D variant.
        If rbtnMon.Checked = True Then
            sTypeArrC = ""
        Else
            sTypeArrC = "D"
        End If

        ' Текст

        str_im_bic = tbPath.Text.Trim & _
                    IIf(tbPath.Text.Trim.Substring(tbPath.Text.Trim.Length - 1, 1) = "\", "", "\") & _
                    tbFileNameES.Text

        ' The path is tbPath, plus a backslash unless it already ends in one, plus the file name;
        ' an empty tbPath makes that Substring call throw, because the start index would be -1.
        ' Any error from deleting a previous file, including a missing file, is ignored. If the
        ' file is still in use, the writer creation below fails and returns -4.
        Try
            Kill(str_im_bic)
        Catch ex As Exception

        End Try

        Try
            ' With append set to False the file is created or overwritten. If it cannot be opened,
            ' the function returns -4 before the status bar is touched and without any message.
            sw = New IO.StreamWriter(str_im_bic, False, System.Text.Encoding.GetEncoding(1251))
        Catch ex As Exception
            Make_Report_664_5 = -4
            Exit Function
        End Try


        StatusBarPanel1.Text = "... Ждите. Формируется электронное сообщение по форме 0409664..."


        ' Turns the zero-based month index into two digits. Index 0 gives "1", which is padded to
        ' "01", and index 11 gives "12". With no selection the index is -1, which gives "00".
        sMonth = IIf((cmbMonth.SelectedIndex + 1).ToString.Length < 2, "0" & (cmbMonth.SelectedIndex + 1).ToString, _
                      (cmbMonth.SelectedIndex + 1).ToString)


        ' sYear and sMonth must be assigned here, before the first AddParams_664_5 call below
        ' reads them.
        sYear = cmbYear.Text.Trim

        ' *****************************************************************
        ' Выполняем процедуру для отчета 664-а Блок 4
        ' *****************************************************************
        Try
            ' The fixed queries run before any segment is written, because the empty-section
            ' markers that follow the header depend on the row counts of all of them.
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R1_EXPORT " + _
                                                   " @BANK_ID = @BANK_ID" + _
                                                   ", @UID     = @UID" + _
                                                   ", @YEAR    = @YEAR" + _
                                                   ", @MONTH   = @MONTH" + _
                                                   ", @N_DEC   = @N_DEC" _
                                                       , Common.gConString)
            AddParams_664_5(da.SelectCommand)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ' Outside a loop this Clear only guarantees an empty set; the same pattern inside
            ' loops is what prevents stale rows from being reused.
            ds_For_Edi_ES_Kval.Clear()
            da.Fill(ds_For_Edi_ES_Kval)
        Catch ex As Exception
            ' The jump to CloseFile closes the writer, so a failed query still releases the file
            ' handle.
            Make_Report_664_5 = -16
            Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R1_EXPORT." + vbCrLf + ex.ToString, Me.Text)
            GoTo CloseFile
        End Try

        ' *****************************************************************
        ' Выполняем процедуру для отчета 664-а Блок 2 таблица 1
        ' *****************************************************************
        Try
            ' The currencies returned here drive the three-level Rst loop later: currency, then
            ' row code, then operation code.
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R2_EXPORT_KVAL " + _
                                                   " @BANK_ID  = @BANK_ID" + _
                                                   ", @UID      = @UID" + _
                                                   ", @YEAR     = @YEAR" + _
                                                   ", @MONTH    = @MONTH" + _
                                                   ", @N_DEC    = @N_DEC" _
                                                       , Common.gConString)
            AddParams_664_5(da.SelectCommand)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ds_For_Edi_SS_Kval.Clear()
            da.Fill(ds_For_Edi_SS_Kval)
        Catch ex As Exception
            Make_Report_664_5 = -26
            Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R2_EXPORT_KVAL." + vbCrLf + ex.ToString, Me.Text)
            GoTo CloseFile
        End Try

        ' *****************************************************************
        ' Выполняем процедуру для отчета 664-а Блок 2 таблица 2
        ' *****************************************************************
        Try
            ' Its rows both drive the Svo loop and supply the Sit totals, and its KVALs are merged
            ' into the kv list.
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R3_EXPORT " + _
                                                   " @BANK_ID = @BANK_ID" + _
                                                   ", @UID     = @UID" + _
                                                   ", @YEAR    = @YEAR" + _
                                                   ", @MONTH   = @MONTH" + _
                                                   ", @N_DEC   = @N_DEC" _
                                                       , Common.gConString)
            AddParams_664_5(da.SelectCommand)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ds_For_Edi_YL4_Kstr.Clear()
            da.Fill(ds_For_Edi_YL4_Kstr)
        Catch ex As Exception
            Make_Report_664_5 = -36
            Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R3_EXPORT." + vbCrLf + ex.ToString, Me.Text)
            GoTo CloseFile
        End Try

        ' *****************************************************************
        ' Выполняем процедуру для отчета 664-а Блок 4 таблица 1
        ' *****************************************************************
        Try
            ' The currencies returned here drive the Sst loop, which mirrors the Rst loop with the
            ' R4 procedures.
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R4_EXPORT_KVAL " + _
                                                   " @BANK_ID  = @BANK_ID" + _
                                                   ", @UID      = @UID" + _
                                                   ", @YEAR     = @YEAR" + _
                                                   ", @MONTH    = @MONTH" + _
                                                   ", @N_DEC    = @N_DEC" _
                                                       , Common.gConString)
            AddParams_664_5(da.SelectCommand)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ds_For_Edi_SL6_Kstr.Clear()
            da.Fill(ds_For_Edi_SL6_Kstr)
        Catch ex As Exception
            Make_Report_664_5 = -46
            Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R4_EXPORT_KVAL." + vbCrLf + ex.ToString, Me.Text)
            GoTo CloseFile
        End Try

        ' *****************************************************************
        ' Выполняем процедуру для отчета 664-а Блок 6 таблица 1
        ' *****************************************************************
        Try
            ' Its four result tables feed the Nvo and Nit segments for groups 01 and 02.
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R5_EXPORT " + _
                                                   " @BANK_ID  = @BANK_ID" + _
                                                   ", @UID      = @UID" + _
                                                   ", @YEAR     = @YEAR" + _
                                                   ", @MONTH    = @MONTH" + _
                                                   ", @N_DEC    = @N_DEC" _
                                                       , Common.gConString)
            AddParams_664_5(da.SelectCommand)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ds_For_Edi_YL7_Table_2.Clear()
            da.Fill(ds_For_Edi_YL7_Table_2)
        Catch ex As Exception
            Make_Report_664_5 = -56
            Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R5_EXPORT." + vbCrLf + ex.ToString, Me.Text)
            GoTo CloseFile
        End Try

        ' *****************************************************************
        ' Выполняем процедуру для отчета 664-а Блок 6 таблица 2
        ' *****************************************************************
        Try
            ' The account type is a literal 'БН' in the SQL text. The same procedure runs again
            ' with 'ЮН' just below to fill the YL9 set.
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R6_EXPORT_KSTR " + _
                                                   " @BANK_ID      = @BANK_ID" + _
                                                   ",  @UID          = @UID" + _
                                                   ", @YEAR         = @YEAR" + _
                                                   ", @MONTH        = @MONTH" + _
                                                   ", @TYPE_SCHET   = 'БН', @N_DEC        = @N_DEC" _
                                                       , Common.gConString)
            AddParams_664_5(da.SelectCommand)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ds_For_Edi_YL8_Table_2.Clear()
            da.Fill(ds_For_Edi_YL8_Table_2)
        Catch ex As Exception
            Make_Report_664_5 = -66
            Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R6_EXPORT_KSTR." + vbCrLf + ex.ToString, Me.Text)
            GoTo CloseFile
        End Try

        ' *****************************************************************
        ' Выполняем процедуру для отчета 664-а Блок 6 таблица 3
        ' *****************************************************************
        Try
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R6_EXPORT_KSTR " + _
                                                   " @BANK_ID      = @BANK_ID" + _
                                                   ",  @UID          = @UID" + _
                                                   ", @YEAR         = @YEAR" + _
                                                   ", @MONTH        = @MONTH" + _
                                                   ", @TYPE_SCHET   = 'ЮН', @N_DEC        = @N_DEC" _
                                                       , Common.gConString)
            AddParams_664_5(da.SelectCommand)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ds_For_Edi_YL9_Table_2.Clear()
            da.Fill(ds_For_Edi_YL9_Table_2)
        Catch ex As Exception
            ' This step fails with the same -66 code as the 'БН' call above, so the code alone
            ' does not say which of the two calls failed.
            Make_Report_664_5 = -66
            Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R6_EXPORT_KSTR." + vbCrLf + ex.ToString, Me.Text)
            GoTo CloseFile
        End Try

        '********************************************************************
        ' Проверки на пустые отчеты
        '********************************************************************

        If ds_For_Edi_ES_Kval.Tables(0).Rows.Count = 0 And ds_For_Edi_SS_Kval.Tables(0).Rows.Count = 0 Then
            ' Section pr12 counts as empty only when neither the R1 nor the R2 currency list has
            ' rows.
            isPustEs = True
        End If
        If ds_For_Edi_YL4_Kstr.Tables(0).Rows.Count = 0 And ds_For_Edi_SL6_Kstr.Tables(0).Rows.Count = 0 Then
            ' Section pr34 counts as empty only when neither the R3 nor the R4 currency list has
            ' rows.
            isPustSs = True
        End If

        ' Group 01 counts as empty only when it has no KODOP rows and all four totals in Tables(1)
        ' row 0 are zero. VB's And evaluates every operand, so Tables(1) must contain a row with
        ' non-null values even when Tables(0) is empty, since CDec cannot convert DBNull.
        If ds_For_Edi_YL7_Table_2.Tables(0).Rows.Count = 0 And _
            CDec(ds_For_Edi_YL7_Table_2.Tables(1).Rows(0)("REST_BEGIN")) = 0 And _
          CDec(ds_For_Edi_YL7_Table_2.Tables(1).Rows(0)("REST_END")) = 0 And _
          CDec(ds_For_Edi_YL7_Table_2.Tables(1).Rows(0)("TOTAL_SUM_OUT")) = 0 And _
          CDec(ds_For_Edi_YL7_Table_2.Tables(1).Rows(0)("TOTAL_SUM_IN")) = 0 Then

            isPustYL4Table1 = True
        End If

        ' Group 02 uses the same test, with its KODOP rows in Tables(2) and its totals row in
        ' Tables(3).
        If ds_For_Edi_YL7_Table_2.Tables(2).Rows.Count = 0 And _
            CDec(ds_For_Edi_YL7_Table_2.Tables(3).Rows(0)("REST_BEGIN")) = 0 And _
          CDec(ds_For_Edi_YL7_Table_2.Tables(3).Rows(0)("REST_END")) = 0 And _
          CDec(ds_For_Edi_YL7_Table_2.Tables(3).Rows(0)("TOTAL_SUM_OUT")) = 0 And _
          CDec(ds_For_Edi_YL7_Table_2.Tables(3).Rows(0)("TOTAL_SUM_IN")) = 0 Then

            isPustYL4Table2 = True
        End If

        ' Set when the 'БН' query returned no KSTR rows; it selects the pr61 marker.
        If ds_For_Edi_YL8_Table_2.Tables(0).Rows.Count = 0 Then
            iskstr = True
        End If
        ' Set when the 'ЮН' query returned no KSTR rows; it selects the pr62 marker.
        If ds_For_Edi_YL9_Table_2.Tables(0).Rows.Count = 0 Then
            iskval = True
        End If


        ' pr56 replaces the four markers pr51, pr52, pr61 and pr62 only when all four parts are
        ' empty. Otherwise each empty part gets its own marker below.
        If isPustYL4Table1 = True And _
            isPustYL4Table2 = True And _
            iskstr = True And _
            iskval = True Then
            isPustYL4 = True
        End If

        ' When all three sections are empty, the message carries the header, a single pr00 marker,
        ' any kv lines and the attribute segment.
        If isPustEs = True And _
           isPustSs = True And _
           isPustYL4 = True Then
            bNoAlphaFile = True
        End If

        ' s_pr_Rs is "pk" for monthly and "pl" for decade reports, and stays empty if neither
        ' button is checked. It prefixes the message reference in both UNH and UNT and the BGM
        ' code.
        If rbtnMon.Checked = True Then
            s_pr_Rs = "pk"
        End If

        If rbtnDec.Checked = True Then
            s_pr_Rs = "pl"
        End If

        ' Уникальный номер сообщения в пределах года формирования
        ' получателя
        str_im_bic = "UNH" + "+" + s_pr_Rs + _
                                Common.ConvertDateToYYMMDD(Common.gBaseDate) + "1" + _
                                Me.tbBIK_OTPRAVITEL.Text.Trim.Substring(Me.tbBIK_OTPRAVITEL.Text.Trim.Length - 5, 5) + _
                                "+" + "GESMES" + "'"
        ' Take sender BIK 123456789 and a monthly report as an example: the reference is pk, then
        ' the base date as YYMMDD, then 1, then the last five BIK characters 56789. The BIK must
        ' have at least five characters, or Substring throws. UNT repeats this same reference.
        sw.WriteLine(str_im_bic)


        ' UNH is counted, so the count includes the header segment itself.
        i_CountSegment += 1

        ' Номер (код) отчётного периода
        str_im_bic = "BGM" + "+" + s_pr_Rs + ":" + _
                    "0409664'"
        ' A monthly report gives BGM+pk:0409664 followed by the segment terminator.
        sw.WriteLine(str_im_bic)
        i_CountSegment += 1


        ' Дата-время создания сообщения
        str_im_bic = "DTM" + "+97:" + Common.ConvertDateToYYYYMMDDHHMMSS(Now) + _
                                                ":204'"
        ' The creation timestamp comes from Now at the moment of writing, not from the reporting
        ' period. The trailing 204, and 102 on the reporting date below, are EDIFACT date-format
        ' qualifiers.
        sw.WriteLine(str_im_bic)
        i_CountSegment += 1


        ' Код, присвоенный Банку России получателю Сообщения  и его регистрационный номер у получателя
        ' Код, присвоенный получателю Сообщения - отправителем
        ' Код формы документа по ОКУД 

        Dim vRegnoZ As String
        ' REGNB must have at least nine characters. The first four and the four starting at index
        ' 5 are taken, and the character at index 4 is skipped.
        Dim vRegnom As String
        ' Built once here and reused in NAD+MS, DSI and the regnom attribute, so all three carry
        ' the same value.
        Dim sREGNOM As String = ""
        ' Сначала получаем код ТУ без нулей сокращаем)
        vRegnoZ = BCCAS.Current.Bank.REGNB.Substring(0, 4)
        ' Потом Номер филиала (без нулей)
        vRegnom = BCCAS.Current.Bank.REGNB.Substring(5, 4)
        ' Приведение полученного значения к виду ХХХХTTTT, где
        ' первые четыре позиции - код ТУ с ведущими нулями,
        ' четыре последние позиции - номер филиала с ведущими нулями;
        If vRegnom.TrimStart(New Char() {"0"}).Length = 0 Then
            ' When the first four REGNB characters are 0012 and the next group is 0000, the result
            ' is 12 with no slash; when that group is 0034, the result is 12/34.
            sREGNOM = vRegnoZ.TrimStart(New Char() {"0"})
        Else
            sREGNOM = vRegnoZ.TrimStart(New Char() {"0"}) + "/" + vRegnom.TrimStart(New Char() {"0"})
        End If

        ' The BIK, OKPO, sREGNOM and OGRN values are written without Common.MaskEdifact, unlike
        ' the free-text fields below.
        str_im_bic = "NAD" + "+MS+" + Me.tbBIK_OTPRAVITEL.Text.Trim + ":" + BCCAS.Current.Bank.OKPO + ":" + _
                      sREGNOM + ":" + BCCAS.Current.Bank.OGRN + ":25'"
        sw.WriteLine(str_im_bic)
        i_CountSegment += 1

        ' Код, присвоенный отправителем  получателю Сообщения
        str_im_bic = "NAD" + "+MR+" + Me.tbBIK_POLUCHATEL.Text.Trim + ":25'"
        ' The receiver BIK is taken from the form as entered and trimmed.
        sw.WriteLine(str_im_bic)
        i_CountSegment += 1

        ' ОКАТО 
        str_im_bic = "NAD" + "+FT+" + BCCAS.Current.Bank.OKATO.Substring(0, 2) + ":140'"
        ' Only the first two OKATO characters are written, so OKATO must have at least two
        ' characters at this point.
        sw.WriteLine(str_im_bic)
        i_CountSegment += 1

        ' Текст сообщения
        If tbFTX.Text.Trim.Length > 0 Then
            ' FTX is written, and counted, only when comment text is present.
            str_im_bic = "FTX" + "++++" + Common.MaskEdifact(Me.tbFTX.Text.Trim) + "'"
            sw.WriteLine(str_im_bic)
            i_CountSegment += 1
        End If

        ' Информация об ответственных лицах
        str_im_bic = "CTA" + "+IC+" + Common.MaskEdifact(Me.tbDOL_ISPOLNITEL.Text.Trim) + ":" + Common.MaskEdifact(Me.cmbFIO_ISPOLNITEL.Text.Trim) + ":" + Common.MaskEdifact(Me.tbTELEFON.Text.Trim) + "'"
        ' CTA is always written. Empty position, name or phone fields produce empty components
        ' between the colons.
        sw.WriteLine(str_im_bic)
        i_CountSegment += 1


        ' Отчетная дата
        str_im_bic = "DTM+273:" + _
                      Common.Convert_DDdotMMdotYYYY_To_YYYYMMDD(GetOtchetDate()) + ":102'"
        ' The reporting date from GetOtchetDate is reformatted to year, month and day before it is
        ' written with qualifier 102.
        sw.WriteLine(str_im_bic)
        i_CountSegment += 1

        ' Версия сообщения АС ВКБ
        str_im_bic = "GIS+/10.АСВКБ_" + BCCAS.Current.Application.MainVersion + "'"
        ' The application's MainVersion is embedded after the fixed prefix.
        sw.WriteLine(str_im_bic)
        i_CountSegment += 1

        ' Код УБР 5 знаков
        str_im_bic = "DSI+" + Me.tbBIK_OTPRAVITEL.Text.Trim + ":" + sREGNOM + "'"
        ' Uses the same BIK and sREGNOM as the NAD+MS segment.
        sw.WriteLine(str_im_bic)
        i_CountSegment += 1


        '*************************************************************************
        '*************************************************************************
        '*************************************************************************
        ' Обработка пустых отчетов ДЛЯ файла КРИПТО

        If bNoAlphaFile = True Then
            ' A monthly report gives ARR+F664Rpr:$empty$:pr00:~val=0~; closed by the segment
            ' terminator. A decade report gives F664DRpr instead.
            str_im_bic = "ARR" + "+F664" + sTypeArrC + "Rpr:" + "$empty$" + ":" + "pr00:" + "~val=0~;" + "'"
            sw.WriteLine(str_im_bic)
            i_CountSegment += 1
        Else

            If isPustEs = True Then
                ' Each empty marker follows the same pattern and differs only in its pr code.
                str_im_bic = "ARR" + "+F664" + sTypeArrC + "Rpr:" + "$empty$" + ":" + "pr12:" + "~val=0~;" + "'"
                sw.WriteLine(str_im_bic)
                i_CountSegment += 1
            End If


            If isPustSs = True Then
                str_im_bic = "ARR" + "+F664" + sTypeArrC + "Rpr:" + "$empty$" + ":" + "pr34:" + "~val=0~;" + "'"
                sw.WriteLine(str_im_bic)
                i_CountSegment += 1
            End If

            If isPustYL4 = True Then
                ' Written instead of the four part markers in the Else branch, never together with
                ' them.
                str_im_bic = "ARR" + "+F664" + sTypeArrC + "Rpr:" + "$empty$" + ":" + "pr56:" + "~val=0~;" + "'"
                sw.WriteLine(str_im_bic)
                i_CountSegment += 1

            Else
                If isPustYL4Table1 = True Then
                    str_im_bic = "ARR" + "+F664" + sTypeArrC + "Rpr:" + "$empty$" + ":" + "pr51:" + "~val=0~;" + "'"
                    sw.WriteLine(str_im_bic)
                    i_CountSegment += 1
                End If
                If isPustYL4Table2 = True Then
                    str_im_bic = "ARR" + "+F664" + sTypeArrC + "Rpr:" + "$empty$" + ":" + "pr52:" + "~val=0~;" + "'"
                    sw.WriteLine(str_im_bic)
                    i_CountSegment += 1
                End If

                If iskstr = True Then
                    str_im_bic = "ARR" + "+F664" + sTypeArrC + "Rpr:" + "$empty$" + ":" + "pr61:" + "~val=0~;" + "'"
                    sw.WriteLine(str_im_bic)
                    i_CountSegment += 1
                End If

                If iskval = True Then
                    str_im_bic = "ARR" + "+F664" + sTypeArrC + "Rpr:" + "$empty$" + ":" + "pr62:" + "~val=0~;" + "'"
                    sw.WriteLine(str_im_bic)
                    i_CountSegment += 1
                End If

            End If
        End If
        '*************************************************************************
        '*************************************************************************
        '*************************************************************************
        ' АРРАНЖИРОВКА "Кода валюты

        If bEDI = True Then

            ' Lists every currency of the R1 set first, as ARR+F664kv:$empty$:KVAL:~kv=KVAL~; with
            ' the KVAL repeated.
            For i = 0 To ds_For_Edi_ES_Kval.Tables(0).Rows.Count - 1

                str_im_bic = "ARR" + "+F664" + sTypeArrC + "kv:" + "$empty$"

                str_im_bic = str_im_bic + ":" + _
                                          ds_For_Edi_ES_Kval.Tables(0).Rows(i)("KVAL").ToString.Trim + ":"


                str_im_bic = str_im_bic + "~kv=" + ds_For_Edi_ES_Kval.Tables(0).Rows(i)("KVAL").ToString.Trim + "~;"
                str_im_bic = str_im_bic + "'"

                sw.WriteLine(str_im_bic)
                i_CountSegment += 1
            Next

            ' Adds currencies from the R3 list that are not already in the R1 list, using a linear
            ' scan. For example, R1 {111, 222} and R3 {222, 333} give kv segments for 111, 222 and
            ' 333.
            For i = 0 To ds_For_Edi_YL4_Kstr.Tables(0).Rows.Count - 1
                ' Reset for each R3 row, so one match does not suppress the next currency.
                bEdifact = False
                For k = 0 To ds_For_Edi_ES_Kval.Tables(0).Rows.Count - 1
                    If ds_For_Edi_YL4_Kstr.Tables(0).Rows(i)("KVAL").ToString.Trim = ds_For_Edi_ES_Kval.Tables(0).Rows(k)("KVAL").ToString.Trim Then
                        bEdifact = True
                        Exit For
                    End If
                Next
                If bEdifact = False Then
                    str_im_bic = "ARR" + "+F664" + sTypeArrC + "kv:" + "$empty$"

                    str_im_bic = str_im_bic + ":" + _
                                              ds_For_Edi_YL4_Kstr.Tables(0).Rows(i)("KVAL").ToString.Trim + ":"


                    str_im_bic = str_im_bic + "~kv=" + ds_For_Edi_YL4_Kstr.Tables(0).Rows(i)("KVAL").ToString.Trim + "~;"
                    str_im_bic = str_im_bic + "'"

                    sw.WriteLine(str_im_bic)
                    i_CountSegment += 1
                End If
            Next

        End If


        '*************************************************************************
        '*************************************************************************
        '*************************************************************************

        str_im_bic = ""

        ' Runs one F664_4_R1_EXPORT_KODOP query per R1 currency and writes one Rvo segment per
        ' returned operation code.
        For i = 0 To ds_For_Edi_ES_Kval.Tables(0).Rows.Count - 1
            str_im_bic = ""

            Try
                '  ВСТРЕЧНОЕ САЛЬДО
                Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R1_EXPORT_KODOP " + _
                                                               " @BANK_ID  = @BANK_ID" + _
                                                               ", @UID      = @UID" + _
                                                               ", @YEAR     = @YEAR" + _
                                                               ", @MONTH    = @MONTH" + _
                                                               ", @KVAL     = @KVAL" + _
                                                               ", @N_DEC    = @N_DEC" _
                                                                   , Common.gConString)
                AddParams_664_5(da.SelectCommand)
                ' @KVAL is added after the shared parameters, so this procedure gets all six of
                ' the names in its EXECUTE text.
                da.SelectCommand.Parameters.AddWithValue("@KVAL", ds_For_Edi_ES_Kval.Tables(0).Rows(i)("KVAL").ToString.Trim)
                da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                ' Cleared on every iteration; without it, each currency's Rvo lines would also
                ' repeat the earlier currencies' operation codes.
                ds_For_Edi_ES_KodOp.Clear()
                da.Fill(ds_For_Edi_ES_KodOp)
            Catch ex As Exception
                Make_Report_664_5 = -16
                Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R1_EXPORT_KODOP." + vbCrLf + ex.ToString, Me.Text)
                GoTo CloseFile
            End Try

            For k = 0 To ds_For_Edi_ES_KodOp.Tables(0).Rows.Count - 1
                ' For KVAL 111 and KODOP 05 the line is
                ' ARR+F664Rvo:111:05:~kvo=05~;~s1=SUM_OUT~;~s2=SUM_IN~; with both sums formatted
                ' by Common.FormatSumForXML3.
                str_im_bic = "ARR" + "+F664" + sTypeArrC + "Rvo:"
                str_im_bic = str_im_bic + _
                     ds_For_Edi_ES_Kval.Tables(0).Rows(i)("KVAL").ToString.Trim

                str_im_bic = str_im_bic + ":" + _
                                          ds_For_Edi_ES_KodOp.Tables(0).Rows(k)("KODOP").ToString.Trim + ":"

                str_im_bic = str_im_bic + "~kvo=" + ds_For_Edi_ES_KodOp.Tables(0).Rows(k)("KODOP").ToString.Trim + "~;"
                str_im_bic = str_im_bic + "~s1=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_ES_KodOp.Tables(0).Rows(k)("SUM_OUT"))) + "~;"
                str_im_bic = str_im_bic + "~s2=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_ES_KodOp.Tables(0).Rows(k)("SUM_IN"))) + "~;"
                str_im_bic = str_im_bic + "'"

                sw.WriteLine(str_im_bic)
                i_CountSegment += 1

            Next
        Next

        '*************************************************************************
        '*************************************************************************
        '*************************************************************************

        ' Остатки средств в банкоматах, сети валюты счета ячеек Банка России и на других банковских счетах 

        str_im_bic = ""

        ' One Rit segment per R1 currency, with 1 as a fixed component. The totals come from
        ' Tables(1) at the same row index, so R1 must return at least as many total rows as
        ' currency rows.
        For i = 0 To ds_For_Edi_ES_Kval.Tables(0).Rows.Count - 1
            str_im_bic = "ARR" + "+F664" + sTypeArrC + "Rit:"
            str_im_bic = str_im_bic + _
                 ds_For_Edi_ES_Kval.Tables(0).Rows(i)("KVAL").ToString.Trim + ":1:"

            ' For code 643 the opening (vx) and closing (ix) balances are left out, and only s1
            ' and s2 are written.
            If ds_For_Edi_ES_Kval.Tables(0).Rows(i)("KVAL").ToString.Trim <> "643" Then
                str_im_bic = str_im_bic + "~vx=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_ES_Kval.Tables(0).Rows(i)("REST_BEGIN"))) + "~;"
            End If

            str_im_bic = str_im_bic + "~s1=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_ES_Kval.Tables(1).Rows(i)("TOTAL_SUM_OUT"))) + "~;"
            str_im_bic = str_im_bic + "~s2=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_ES_Kval.Tables(1).Rows(i)("TOTAL_SUM_IN"))) + "~;"

            If ds_For_Edi_ES_Kval.Tables(0).Rows(i)("KVAL").ToString.Trim <> "643" Then
                str_im_bic = str_im_bic + "~ix=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_ES_Kval.Tables(0).Rows(i)("REST_END"))) + "~;"
            End If

            str_im_bic = str_im_bic + "'"
            sw.WriteLine(str_im_bic)
            i_CountSegment += 1
        Next

        '*************************************************************************
        '*************************************************************************
        '*************************************************************************

        ' Остатки средств по трансфертным счетам 

        str_im_bic = ""

        ' Three nested levels: each R2 currency gets its KSTR list, each KSTR gets its operation
        ' codes, and each operation code becomes one Rst segment. This makes one query per
        ' currency plus one per KSTR.
        For i = 0 To ds_For_Edi_SS_Kval.Tables(0).Rows.Count - 1

            Try
                '  ВСТРЕЧНОЕ САЛЬДО
                Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R2_EXPORT_KSTR " + _
                                                               " @BANK_ID  = @BANK_ID" + _
                                                               ", @UID      = @UID" + _
                                                               ", @YEAR     = @YEAR" + _
                                                               ", @MONTH    = @MONTH" + _
                                                               ", @KVAL     = @KVAL" + _
                                                               ", @N_DEC    = @N_DEC" _
                                                                   , Common.gConString)
                AddParams_664_5(da.SelectCommand)
                ' The currency value is trimmed, just as when it is written into the segment, so
                ' the query key and the output match.
                da.SelectCommand.Parameters.AddWithValue("@KVAL", ds_For_Edi_SS_Kval.Tables(0).Rows(i)("KVAL").ToString.Trim)
                da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                ds_For_Edi_SS_KodOp.Clear()
                da.Fill(ds_For_Edi_SS_KodOp)
            Catch ex As Exception
                Make_Report_664_5 = -26
                Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R2_EXPORT_KSTR." + vbCrLf + ex.ToString, Me.Text)
                GoTo CloseFile
            End Try
            str_im_bic = ""

            ' Each KSTR query passes both the currency and the row code, so the operation codes
            ' are specific to that pair.
            For j = 0 To ds_For_Edi_SS_KodOp.Tables(0).Rows.Count - 1


                Try
                    '  ВСТРЕЧНОЕ САЛЬДО
                    Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R2_EXPORT_KODOP " + _
                                                                   " @BANK_ID  = @BANK_ID" + _
                                                                   ", @UID      = @UID" + _
                                                                   ", @YEAR     = @YEAR" + _
                                                                   ", @MONTH    = @MONTH" + _
                                                                   ", @KVAL     = @KVAL" + _
                                                                   ", @KSTR     = @KSTR" + _
                                                                   ", @N_DEC    = @N_DEC" _
                                                                       , Common.gConString)
                    AddParams_664_5(da.SelectCommand)
                    da.SelectCommand.Parameters.AddWithValue("@KVAL", ds_For_Edi_SS_Kval.Tables(0).Rows(i)("KVAL").ToString.Trim)
                    da.SelectCommand.Parameters.AddWithValue("@KSTR", ds_For_Edi_SS_KodOp.Tables(0).Rows(j)("KSTR").ToString.Trim)
                    da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                    ' Cleared per KSTR, so operation codes of a previous row code are not written
                    ' again.
                    ds_For_Edi_SL6_KodOp.Clear()
                    da.Fill(ds_For_Edi_SL6_KodOp)
                Catch ex As Exception
                    Make_Report_664_5 = -26
                    Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R2_EXPORT_KODOP." + vbCrLf + ex.ToString, Me.Text)
                    GoTo CloseFile
                End Try

                For k = 0 To ds_For_Edi_SL6_KodOp.Tables(0).Rows.Count - 1
                    ' The KSTR and KODOP are joined without a separator in the second component.
                    ' KSTR 10 and KODOP 05 give ARR+F664Rst:111:1005:~kstr=10~;~kvo=05~; followed
                    ' by s1 and s2.
                    str_im_bic = "ARR" + "+F664" + sTypeArrC + "Rst:"
                    str_im_bic = str_im_bic + _
                         ds_For_Edi_SS_Kval.Tables(0).Rows(i)("KVAL").ToString.Trim

                    str_im_bic = str_im_bic + ":" + _
                        ds_For_Edi_SS_KodOp.Tables(0).Rows(j)("KSTR").ToString.Trim + ds_For_Edi_SL6_KodOp.Tables(0).Rows(k)("KODOP").ToString.Trim + ":"

                    str_im_bic = str_im_bic + "~kstr=" + ds_For_Edi_SS_KodOp.Tables(0).Rows(j)("KSTR").ToString.Trim + "~;"

                    str_im_bic = str_im_bic + "~kvo=" + ds_For_Edi_SL6_KodOp.Tables(0).Rows(k)("KODOP").ToString.Trim + "~;"
                    str_im_bic = str_im_bic + "~s1=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_SL6_KodOp.Tables(0).Rows(k)("SUM_OUT"))) + "~;"
                    str_im_bic = str_im_bic + "~s2=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_SL6_KodOp.Tables(0).Rows(k)("SUM_IN"))) + "~;"
                    str_im_bic = str_im_bic + "'"

                    sw.WriteLine(str_im_bic)
                    i_CountSegment += 1
                Next
            Next

        Next

        '*************************************************************************
        '*************************************************************************
        '*************************************************************************

        ' Остатки на счетах в Банке России 

        str_im_bic = ""

        ' One F664_4_R3_EXPORT_KODOP query per R3 currency, writing Svo segments in the same
        ' layout as Rvo.
        For i = 0 To ds_For_Edi_YL4_Kstr.Tables(0).Rows.Count - 1
            str_im_bic = ""

            Try
                '  ВСТРЕЧНОЕ САЛЬДО
                Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R3_EXPORT_KODOP " + _
                                                               " @BANK_ID  = @BANK_ID" + _
                                                               ", @UID      = @UID" + _
                                                               ", @YEAR     = @YEAR" + _
                                                               ", @MONTH    = @MONTH" + _
                                                               ", @KVAL     = @KVAL" + _
                                                               ", @N_DEC    = @N_DEC" _
                                                                   , Common.gConString)
                AddParams_664_5(da.SelectCommand)
                da.SelectCommand.Parameters.AddWithValue("@KVAL", ds_For_Edi_YL4_Kstr.Tables(0).Rows(i)("KVAL").ToString.Trim)
                da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                ds_For_Edi_YL4_KodOp.Clear()
                da.Fill(ds_For_Edi_YL4_KodOp)
            Catch ex As Exception
                Make_Report_664_5 = -36
                Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R3_EXPORT_KODOP." + vbCrLf + ex.ToString, Me.Text)
                GoTo CloseFile
            End Try

            For k = 0 To ds_For_Edi_YL4_KodOp.Tables(0).Rows.Count - 1
                str_im_bic = "ARR" + "+F664" + sTypeArrC + "Svo:"
                str_im_bic = str_im_bic + _
                     ds_For_Edi_YL4_Kstr.Tables(0).Rows(i)("KVAL").ToString.Trim

                str_im_bic = str_im_bic + ":" + _
                                          ds_For_Edi_YL4_KodOp.Tables(0).Rows(k)("KODOP").ToString.Trim + ":"

                str_im_bic = str_im_bic + "~kvo=" + ds_For_Edi_YL4_KodOp.Tables(0).Rows(k)("KODOP").ToString.Trim + "~;"
                str_im_bic = str_im_bic + "~s1=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL4_KodOp.Tables(0).Rows(k)("SUM_OUT"))) + "~;"
                str_im_bic = str_im_bic + "~s2=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL4_KodOp.Tables(0).Rows(k)("SUM_IN"))) + "~;"
                str_im_bic = str_im_bic + "'"

                sw.WriteLine(str_im_bic)
                i_CountSegment += 1
            Next

        Next


        '*************************************************************************
        '*************************************************************************
        '*************************************************************************

        ' Остатки на счетах в Банке России 

        str_im_bic = ""

        ' Sit takes its totals straight from the R3 rows without a further query. Unlike Rit, it
        ' never writes vx or ix.
        For i = 0 To ds_For_Edi_YL4_Kstr.Tables(0).Rows.Count - 1
            str_im_bic = "ARR" + "+F664" + sTypeArrC + "Sit:"
            str_im_bic = str_im_bic + _
                 ds_For_Edi_YL4_Kstr.Tables(0).Rows(i)("KVAL").ToString.Trim + ":1:"

            str_im_bic = str_im_bic + "~s1=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL4_Kstr.Tables(0).Rows(i)("TOTAL_SUM_OUT"))) + "~;"
            str_im_bic = str_im_bic + "~s2=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL4_Kstr.Tables(0).Rows(i)("TOTAL_SUM_IN"))) + "~;"
            str_im_bic = str_im_bic + "'"

            sw.WriteLine(str_im_bic)
            i_CountSegment += 1
        Next


        '*************************************************************************
        '*************************************************************************
        '*************************************************************************
        ' КАССОВОЕ ИСПОЛНЕНИЕ НЕТ

        str_im_bic = ""

        ' Mirrors the Rst loop using the R4 procedures, with the same KSTR plus KODOP key and
        ' error code -46 at every level.
        For i = 0 To ds_For_Edi_SL6_Kstr.Tables(0).Rows.Count - 1

            Try
                '  ВСТРЕЧНОЕ САЛЬДО
                Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R4_EXPORT_KSTR " + _
                                                               " @BANK_ID  = @BANK_ID" + _
                                                               ", @UID      = @UID" + _
                                                               ", @YEAR     = @YEAR" + _
                                                               ", @MONTH    = @MONTH" + _
                                                               ", @KVAL     = @KVAL" + _
                                                               ", @N_DEC    = @N_DEC" _
                                                                   , Common.gConString)
                AddParams_664_5(da.SelectCommand)
                da.SelectCommand.Parameters.AddWithValue("@KVAL", ds_For_Edi_SL6_Kstr.Tables(0).Rows(i)("KVAL").ToString.Trim)
                da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                ds_For_Edi_R4_Kstr.Clear()
                da.Fill(ds_For_Edi_R4_Kstr)
            Catch ex As Exception
                Make_Report_664_5 = -46
                Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R4_EXPORT_KSTR." + vbCrLf + ex.ToString, Me.Text)
                GoTo CloseFile
            End Try
            str_im_bic = ""

            ' One F664_4_R4_EXPORT_KODOP query per row code of the current currency.
            For j = 0 To ds_For_Edi_R4_Kstr.Tables(0).Rows.Count - 1
                Try
                    '  ВСТРЕЧНОЕ САЛЬДО
                    Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R4_EXPORT_KODOP " + _
                                                                   " @BANK_ID  = @BANK_ID" + _
                                                                   ", @UID      = @UID" + _
                                                                   ", @YEAR     = @YEAR" + _
                                                                   ", @MONTH    = @MONTH" + _
                                                                   ", @KVAL     = @KVAL" + _
                                                                   ", @KSTR     = @KSTR" + _
                                                                   ", @N_DEC    = @N_DEC" _
                                                                       , Common.gConString)
                    AddParams_664_5(da.SelectCommand)
                    da.SelectCommand.Parameters.AddWithValue("@KVAL", ds_For_Edi_SL6_Kstr.Tables(0).Rows(i)("KVAL").ToString.Trim)
                    da.SelectCommand.Parameters.AddWithValue("@KSTR", ds_For_Edi_R4_Kstr.Tables(0).Rows(j)("KSTR").ToString.Trim)
                    da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                    ds_For_Edi_R4_KodOp.Clear()
                    da.Fill(ds_For_Edi_R4_KodOp)
                Catch ex As Exception
                    Make_Report_664_5 = -46
                    Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R4_EXPORT_KODOP." + vbCrLf + ex.ToString, Me.Text)
                    GoTo CloseFile
                End Try

                For k = 0 To ds_For_Edi_R4_KodOp.Tables(0).Rows.Count - 1
                    ' The second component again joins KSTR and KODOP with no separator, for
                    ' example 10 and 05 give 1005.
                    str_im_bic = "ARR" + "+F664" + sTypeArrC + "Sst:"
                    str_im_bic = str_im_bic + _
                         ds_For_Edi_SL6_Kstr.Tables(0).Rows(i)("KVAL").ToString.Trim

                    str_im_bic = str_im_bic + ":" + _
                        ds_For_Edi_R4_Kstr.Tables(0).Rows(j)("KSTR").ToString.Trim + ds_For_Edi_R4_KodOp.Tables(0).Rows(k)("KODOP").ToString.Trim + ":"

                    str_im_bic = str_im_bic + "~kstr=" + ds_For_Edi_R4_Kstr.Tables(0).Rows(j)("KSTR").ToString.Trim + "~;"

                    str_im_bic = str_im_bic + "~kvo=" + ds_For_Edi_R4_KodOp.Tables(0).Rows(k)("KODOP").ToString.Trim + "~;"
                    str_im_bic = str_im_bic + "~s1=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_R4_KodOp.Tables(0).Rows(k)("SUM_OUT"))) + "~;"
                    str_im_bic = str_im_bic + "~s2=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_R4_KodOp.Tables(0).Rows(k)("SUM_IN"))) + "~;"
                    str_im_bic = str_im_bic + "'"

                    sw.WriteLine(str_im_bic)
                    i_CountSegment += 1
                Next
            Next

        Next

        '*************************************************************************
        '*************************************************************************
        '*************************************************************************


        ' Начальный остаток по счету Суммируем по уровней 1-02

        str_im_bic = ""

        ' Nvo segments carry the group code 01 where the currency would be in Rvo. Rows come from
        ' Tables(0) of the R5 result.
        For i = 0 To ds_For_Edi_YL7_Table_2.Tables(0).Rows.Count - 1
            str_im_bic = "ARR" + "+F664" + sTypeArrC + "Nvo"

            str_im_bic = str_im_bic + ":01"

            str_im_bic = str_im_bic + ":" + ds_For_Edi_YL7_Table_2.Tables(0).Rows(i)("KODOP").ToString.Trim + ":"

            str_im_bic = str_im_bic + "~kvo=" + ds_For_Edi_YL7_Table_2.Tables(0).Rows(i)("KODOP").ToString.Trim + "~;"
            str_im_bic = str_im_bic + "~s1=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL7_Table_2.Tables(0).Rows(i)("SUM_OUT"))) + "~;"
            str_im_bic = str_im_bic + "~s2=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL7_Table_2.Tables(0).Rows(i)("SUM_IN"))) + "~;"

            str_im_bic = str_im_bic + "'"
            sw.WriteLine(str_im_bic)
            i_CountSegment += 1
        Next

        str_im_bic = ""

        ' Group 02 takes its rows from Tables(2) and writes them in the same layout.
        For i = 0 To ds_For_Edi_YL7_Table_2.Tables(2).Rows.Count - 1
            str_im_bic = "ARR" + "+F664" + sTypeArrC + "Nvo"
            str_im_bic = str_im_bic + ":02"

            str_im_bic = str_im_bic + ":" + ds_For_Edi_YL7_Table_2.Tables(2).Rows(i)("KODOP").ToString.Trim + ":"

            str_im_bic = str_im_bic + "~kvo=" + ds_For_Edi_YL7_Table_2.Tables(2).Rows(i)("KODOP").ToString.Trim + "~;"
            str_im_bic = str_im_bic + "~s1=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL7_Table_2.Tables(2).Rows(i)("SUM_OUT"))) + "~;"
            str_im_bic = str_im_bic + "~s2=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL7_Table_2.Tables(2).Rows(i)("SUM_IN"))) + "~;"

            str_im_bic = str_im_bic + "'"
            sw.WriteLine(str_im_bic)
            i_CountSegment += 1

        Next


        ' Общий дебетовый оборот по субсчету, усл. обозначение 1-13

        str_im_bic = ""

        ' The group 01 totals are skipped when that group was flagged empty, matching the pr51
        ' marker written earlier. Unlike Rit, vx and ix are always included here.
        If isPustYL4Table1 = False Then
            str_im_bic = "ARR" + "+F664" + sTypeArrC + "Nit"

            str_im_bic = str_im_bic + ":01"


            str_im_bic = str_im_bic + ":1:"

            str_im_bic = str_im_bic + "~vx=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL7_Table_2.Tables(1).Rows(0)("REST_BEGIN"))) + "~;"
            str_im_bic = str_im_bic + "~s1=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL7_Table_2.Tables(1).Rows(0)("TOTAL_SUM_OUT"))) + "~;"
            str_im_bic = str_im_bic + "~s2=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL7_Table_2.Tables(1).Rows(0)("TOTAL_SUM_IN"))) + "~;"
            str_im_bic = str_im_bic + "~ix=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL7_Table_2.Tables(1).Rows(0)("REST_END"))) + "~;"
            str_im_bic = str_im_bic + "'"

            sw.WriteLine(str_im_bic)
            i_CountSegment += 1
        End If

        ' Общий кредитовый оборот по субсчету, усл. обозначение 1-14

        If isPustYL4Table2 = False Then
            ' The group 02 totals come from Tables(3) row 0 and are skipped together with the pr52
            ' case.
            str_im_bic = "ARR" + "+F664" + sTypeArrC + "Nit"

            str_im_bic = str_im_bic + ":02"


            str_im_bic = str_im_bic + ":1:"

            str_im_bic = str_im_bic + "~vx=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL7_Table_2.Tables(3).Rows(0)("REST_BEGIN"))) + "~;"
            str_im_bic = str_im_bic + "~s1=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL7_Table_2.Tables(3).Rows(0)("TOTAL_SUM_OUT"))) + "~;"
            str_im_bic = str_im_bic + "~s2=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL7_Table_2.Tables(3).Rows(0)("TOTAL_SUM_IN"))) + "~;"
            str_im_bic = str_im_bic + "~ix=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL7_Table_2.Tables(3).Rows(0)("REST_END"))) + "~;"
            str_im_bic = str_im_bic + "'"

            sw.WriteLine(str_im_bic)
            i_CountSegment += 1
        End If

        '************************************************************

        '************************************************************

        ' НЕТ Оборот по кроду строки Суммируем по уровней 1-14 06 группа

        str_im_bic = ""

        ' For each 'БН' row code, F664_4_R6_EXPORT_KODOP runs with that KSTR and the same literal
        ' account type, and its rows are written as Nst segments of group 01.
        For i = 0 To ds_For_Edi_YL8_Table_2.Tables(0).Rows.Count - 1

            '  ВСТРЕЧНОЕ САЛЬДО
            Try
                '  ВСТРЕЧНОЕ САЛЬДО
                Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R6_EXPORT_KODOP " + _
                                                               " @BANK_ID      = @BANK_ID" + _
                                                               ",  @UID          = @UID" + _
                                                               ", @YEAR         = @YEAR" + _
                                                               ", @MONTH        = @MONTH" + _
                                                               ", @KSTR         = @KSTR" + _
                                                               ", @TYPE_SCHET   = 'БН', @N_DEC        = @N_DEC" _
                                                                   , Common.gConString)
                AddParams_664_5(da.SelectCommand)
                da.SelectCommand.Parameters.AddWithValue("@KSTR", ds_For_Edi_YL8_Table_2.Tables(0).Rows(i)("KSTR").ToString.Trim)
                da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                ds_For_Edi_YL8_Table_4.Clear()
                da.Fill(ds_For_Edi_YL8_Table_4)
            Catch ex As Exception
                Make_Report_664_5 = -66
                Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R6_EXPORT_KODOP." + vbCrLf + ex.ToString, Me.Text)
                GoTo CloseFile
            End Try

            ' An example line is ARR+F664Nst:01:1005:~kstr=10~;~kvo=05~; followed by s1 and s2,
            ' with KSTR and KODOP joined as in Rst.
            For k = 0 To ds_For_Edi_YL8_Table_4.Tables(0).Rows.Count - 1

                str_im_bic = "ARR" + "+F664" + sTypeArrC + "Nst"


                str_im_bic = str_im_bic + ":01"


                str_im_bic = str_im_bic + ":" + ds_For_Edi_YL8_Table_2.Tables(0).Rows(i)("KSTR").ToString.Trim + _
                                          ds_For_Edi_YL8_Table_4.Tables(0).Rows(k)("KODOP").ToString.Trim + ":"

                str_im_bic = str_im_bic + "~kstr=" + ds_For_Edi_YL8_Table_2.Tables(0).Rows(i)("KSTR").ToString.Trim + "~;"

                str_im_bic = str_im_bic + "~kvo=" + ds_For_Edi_YL8_Table_4.Tables(0).Rows(k)("KODOP").ToString.Trim + "~;"
                str_im_bic = str_im_bic + "~s1=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL8_Table_4.Tables(0).Rows(k)("SUM_OUT"))) + "~;"
                str_im_bic = str_im_bic + "~s2=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL8_Table_4.Tables(0).Rows(k)("SUM_IN"))) + "~;"
                str_im_bic = str_im_bic + "'"

                sw.WriteLine(str_im_bic)
                i_CountSegment += 1
            Next

        Next

        ' Оборот по кроду строки Суммируем по уровней 1-14 07 группа

        str_im_bic = ""

        ' Same as the 'БН' loop but with 'ЮН', and the segments carry group 02.
        For i = 0 To ds_For_Edi_YL9_Table_2.Tables(0).Rows.Count - 1

            '  ВСТРЕЧНОЕ САЛЬДО
            Try
                '  ВСТРЕЧНОЕ САЛЬДО
                Dim da As New SqlClient.SqlDataAdapter("EXECUTE F664_4_R6_EXPORT_KODOP " + _
                                                               " @BANK_ID      = @BANK_ID" + _
                                                               ",  @UID          = @UID" + _
                                                               ", @YEAR         = @YEAR" + _
                                                               ", @MONTH        = @MONTH" + _
                                                               ", @KSTR         = @KSTR" + _
                                                               ", @TYPE_SCHET   = 'ЮН', @N_DEC        = @N_DEC" _
                                                                   , Common.gConString)
                AddParams_664_5(da.SelectCommand)
                da.SelectCommand.Parameters.AddWithValue("@KSTR", ds_For_Edi_YL9_Table_2.Tables(0).Rows(i)("KSTR").ToString.Trim)
                da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                ds_For_Edi_YL9_Table_4.Clear()
                da.Fill(ds_For_Edi_YL9_Table_4)
            Catch ex As Exception
                Make_Report_664_5 = -66
                Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_R6_EXPORT_KODOP." + vbCrLf + ex.ToString, Me.Text)
                GoTo CloseFile
            End Try

            For k = 0 To ds_For_Edi_YL9_Table_4.Tables(0).Rows.Count - 1

                str_im_bic = "ARR" + "+F664" + sTypeArrC + "Nst"


                str_im_bic = str_im_bic + ":02"


                str_im_bic = str_im_bic + ":" + ds_For_Edi_YL9_Table_2.Tables(0).Rows(i)("KSTR").ToString.Trim + _
                                          ds_For_Edi_YL9_Table_4.Tables(0).Rows(k)("KODOP").ToString.Trim + ":"

                str_im_bic = str_im_bic + "~kstr=" + ds_For_Edi_YL9_Table_2.Tables(0).Rows(i)("KSTR").ToString.Trim + "~;"

                str_im_bic = str_im_bic + "~kvo=" + ds_For_Edi_YL9_Table_4.Tables(0).Rows(k)("KODOP").ToString.Trim + "~;"
                str_im_bic = str_im_bic + "~s1=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL9_Table_4.Tables(0).Rows(k)("SUM_OUT"))) + "~;"
                str_im_bic = str_im_bic + "~s2=" + Common.FormatSumForXML3(Convert.ToDecimal(ds_For_Edi_YL9_Table_4.Tables(0).Rows(k)("SUM_IN"))) + "~;"
                str_im_bic = str_im_bic + "'"

                sw.WriteLine(str_im_bic)
                i_CountSegment += 1
            Next

        Next

        '*************************************************************************
        '*************************************************************************
        '*************************************************************************
        ' ГРУППА
        str_im_bic = "ARR" + "+$attrib$2" + ":F664" + sTypeArrC + "Rvo" + ":$attrib$:"
        ' The attribute segment is always written, even for an empty report. Each attribute is
        ' added only when its value is non-empty after trimming, and is escaped through
        ' Common.MaskEdifact. With only OKPO and BIK filled, the line is
        ' ARR+$attrib$2:F664Rvo:$attrib$:~okpo=…~;~bik=…~; closed by the terminator.
        If BCCAS.Current.Bank.OKATO.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~soato=" + Common.MaskEdifact(BCCAS.Current.Bank.OKATO.Trim) + "~;"
        End If

        If BCCAS.Current.Bank.OKPO.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~okpo=" + Common.MaskEdifact(BCCAS.Current.Bank.OKPO.Trim) + "~;"
        End If

        If BCCAS.Current.Bank.OGRN.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~ogrn=" + Common.MaskEdifact(BCCAS.Current.Bank.OGRN.Trim) + "~;"
        End If

        If sREGNOM.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~regnom=" + Common.MaskEdifact(sREGNOM.Trim) + "~;"
        End If

        If Me.tbBIK_OTPRAVITEL.Text.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~bik=" + Common.MaskEdifact(Me.tbBIK_OTPRAVITEL.Text.Trim) + "~;"
        End If


        If BCCAS.Current.Bank.FullName.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~fullname=" + Common.MaskEdifact(BCCAS.Current.Bank.FullName.Trim) + "~;"
        End If

        If BCCAS.Current.Bank.PostalAddress.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~address=" + Common.MaskEdifact(BCCAS.Current.Bank.PostalAddress.Trim) + "~;"
        End If

        If Me.cmbFIO_BOSS.Text.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~chiefname=" + Common.MaskEdifact(Me.cmbFIO_BOSS.Text.Trim) + "~;"
        End If

        If Me.tbDOL_BOSS.Text.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~chiefpost=" + Common.MaskEdifact(Me.tbDOL_BOSS.Text.Trim) + "~;"
        End If

        If Me.tbDOL_ACC.Text.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~accpost=" + Common.MaskEdifact(Me.tbDOL_ACC.Text.Trim) + "~;"
        End If

        If Me.cmbFIO_ACC.Text.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~accname=" + Common.MaskEdifact(Me.cmbFIO_ACC.Text.Trim) + "~;"
        End If

        If Me.tbDOL_ISPOLNITEL.Text.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~execpost=" + Common.MaskEdifact(Me.tbDOL_ISPOLNITEL.Text.Trim) + "~;"
        End If

        If Me.cmbFIO_ISPOLNITEL.Text.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~exec=" + Common.MaskEdifact(Me.cmbFIO_ISPOLNITEL.Text.Trim) + "~;"
        End If

        If Me.tbTELEFON.Text.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~exectlf=" + Common.MaskEdifact(Me.tbTELEFON.Text.Trim) + "~;"
        End If

        If Me.tbDATA.Text.Trim.Length > 0 Then
            ' The execution date is passed through Common.ChangeSepDate before escaping.
            str_im_bic = str_im_bic + "~exedate=" + Common.MaskEdifact(Common.ChangeSepDate(Me.tbDATA.Text.Trim)) + "~;"
        End If

        If Me.tbE_MAIL.Text.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~mail=" + Common.MaskEdifact(Me.tbE_MAIL.Text.Trim) + "~;"
        End If
        If Me.tbFTX.Text.Trim.Length > 0 Then
            str_im_bic = str_im_bic + "~ftx=" + Common.MaskEdifact(Me.tbFTX.Text.Trim) + "~;"
        End If

        str_im_bic = str_im_bic + "'"
        sw.WriteLine(str_im_bic)
        ' This is the last counted segment; UNT adds itself through the +1 below.
        i_CountSegment += 1


        '*************************************************************************
        '*************************************************************************
        '*************************************************************************
        ' КОНЕЦ Сообщения

        If rbtnMon.Checked = True Then
            ' s_pr_Rs is recomputed from the same buttons with the same rule, so the UNT reference
            ' matches the UNH one while the buttons are unchanged.
            s_pr_Rs = "pk"
        End If

        If rbtnDec.Checked = True Then
            s_pr_Rs = "pl"
        End If

        ' The count covers UNH through the attribute segment, plus one for UNT itself. If 20
        ' segments were written, the line is UNT+21+ followed by the same reference as in UNH.
        str_im_bic = "UNT" + "+" +
                            (i_CountSegment + 1).ToString.Trim + "+" + s_pr_Rs + _
                            Common.ConvertDateToYYMMDD(Common.gBaseDate) + "1" + _
                            Me.tbBIK_OTPRAVITEL.Text.Trim.Substring(Me.tbBIK_OTPRAVITEL.Text.Trim.Length - 5, 5) + _
                            "'"
        sw.WriteLine(str_im_bic)

        ' Закрытие fileES

CloseFile:
        ' Reached after a normal finish and from each caught query failure, so the writer is
        ' flushed and closed on both paths. The status text is cleared afterwards on both; the -4
        ' exit never gets here.
        sw.Close()

        '*************************************************************************
        '*************************************************************************
        '*************************************************************************
        ' OK

        StatusBarPanel1.Text = ""

    End Function

End Class
