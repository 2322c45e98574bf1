' Builds a tab-separated export file for the banks ticked in grdBANKS and provides two form
' helpers. ExportToPTKPCD_2022_02_28 overwrites the file named in tbPath, encoded in code page
' 1251. For each marked bank it calls stored procedures for the currency list, the bank's details
' and the per-currency operation codes. It writes an attribute section first, then the Rpr, kv,
' Rvo and Rit data sections. GetOtchetDate builds a dd.MM.yyyy string from the month, year and
' decade controls and also sets the form fields sMonth and sYear. btnProtokol_Click opens the
' F664WARN.TXT log from the configured protocol folder in Notepad.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Common
Imports ClosedXML.Excel
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb


Partial Public Class Frm664_PTK_PCD
  Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


  ''' <summary>
  ''' Returns True only if every bank is written without error. On any failure it shows a message
  ''' and returns False, so the caller must not treat a partly written file as valid. Each output
  ''' line is built from a prefix (an identifier, then a date), a section name, a row key, a column
  ''' key, a value and a trailing token.
  ''' </summary>
  Private Function ExportToPTKPCD_2022_02_28() As Boolean

    ' Set to True before work starts. Each Catch sets it to False, and it is only returned at the
    ' end.
    Dim bReturn As Boolean
    Dim sLine As String = ""
    Dim sPref As String = ""
    Dim sParam As String = ""
    Dim sData As String = ""
    ' The three DataSets are reused for every bank and are cleared before each Fill, so rows from
    ' the previous bank never carry over.
    Dim bankdetails As DataSet = New DataSet
    Dim kodOP As DataSet = New DataSet
    Dim kodOPByKVAL As DataSet = New DataSet

    ' only_sing_999 ends up True only when the currency query returns no rows. It then makes the
    ' Rpr section write a single zero line for that bank.
    Dim only_sing_999 As Boolean = False
    Dim not_only_sing_999 As Boolean = False

    ' pr00 is placed between "F664" and each section suffix and is never changed in this function.
    Dim pr00 As String = ""

    bReturn = True
    StatusBarPanel1.Text = "... Ждите. Выполняется экспорт информации ..."
    ' Any old file is deleted, and any error is ignored (for example, the file does not exist).
    ' The writer below opens with append False, so it overwrites in either case.
    Try
      Kill(Trim(tbPath.Text))
    Catch ex As Exception
    End Try


    Dim sw As StreamWriter
    Try
      ' Code page 1251 is used for the whole file. If the file cannot be opened, the function
      ' leaves before the outer Try, so no Close is attempted on an unassigned writer.
      sw = New StreamWriter(Trim(tbPath.Text), False, System.Text.Encoding.GetEncoding(1251))
    Catch ex As Exception
      bReturn = False
      StatusBarPanel1.Text = ""
      Common.MsgError("Файл с экспортом данных не сформирован." & vbCrLf & _
            "Ошибка открытия файла " & Trim(tbPath.Text) & vbCrLf & _
            "Возможно файл открыт или используется другим Пользователем " & _
            "или каталог, в котором формируется файл имеет разрешение только на чтение." & vbCrLf & _
            ex.ToString, Me.Text)
      ' Exit Function returns the function's own implicit result, which is never assigned, so the
      ' caller receives False here.
      Exit Function
    End Try

    Dim H As Integer
    Dim I As Integer
    Dim J As Integer

    Try


      ' Only rows whose MARK cell converts to True are exported. Column positions are looked up by
      ' name on every access, so reordering grid columns does not break this.
      For I = 0 To lngBANKSCount - 1
        If Convert.ToBoolean( _
                    _
            grdBANKS.Item(I, _
                          TSGrids.GetColNumberByName(ts, tsColumnsCount, _
                                                     "MARK"))) Then

          Try
            ' Table 0 of the result is read as one row per currency, with KVAL, REST_BEGIN and
            ' REST_END. Table 1 supplies TOTAL_SUM_OUT and TOTAL_SUM_IN and is indexed by the same
            ' row number H below, so both tables must come back in the same order and count.
            Dim dt As New SqlDataAdapter( _
            "EXECUTE F664_4_PERIOD_R1_EXPORT  @BANK_ID = " & _
            grdBANKS.Item(I, _
                          TSGrids.GetColNumberByName(ts, tsColumnsCount, _
                                                     "BANK_ID")).ToString & _
            ", @UID     = " & _
            Current.User.UID.ToString & _
            ", @D_BEG   = " & _
            Common.FormatDateForSQL(tbD_BEG.Text.Trim) & _
            ",  @D_END   = " & _
            Common.FormatDateForSQL(tbD_END.Text.Trim) _
            , gConString)
            dt.SelectCommand.CommandTimeout = gCommandTimeout
            kodOP.Clear()
            dt.Fill(kodOP)
          Catch ex As Exception
            bReturn = False
            Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_PERIOD_R1_EXPORT." & vbCrLf & _
                            ex.ToString, Me.Text)
            ' The writer is already open here. Leaving inside the outer Try still runs its
            ' Finally, so the file is closed but left partly written.
            Exit Function
          End Try

          ' Both flags are reset per bank so that one bank's empty result does not affect the next
          ' bank.
          not_only_sing_999 = False
          only_sing_999 = False
          If kodOP.Tables(0).Rows.Count = 0 Then
            not_only_sing_999 = True
          End If

          If not_only_sing_999 Then only_sing_999 = True

          ' Only row 0 of the bank details is read. This call has no Catch of its own, so a
          ' failure or an empty result falls to the outer Catch and ends the export.
          Dim ds1 As SqlDataAdapter = New SqlDataAdapter( _
                  "EXECUTE BANKS_SELECT_BY_ID  @BANK_ID     = " & _
                  grdBANKS.Item(I, _
                          TSGrids.GetColNumberByName(ts, tsColumnsCount, _
                                                     "BANK_ID")).ToString _
                                                               , gConString)
          ds1.SelectCommand.CommandTimeout = gCommandTimeout
          bankdetails.Clear()
          ds1.Fill(bankdetails)

          sPref = ""

          ' The prefix's first field depends on the radio buttons: the typed tbBIK_REGNB value,
          ' the bank's BIK, or the bank's REGNB with slashes removed (e.g. "1234/5" becomes
          ' "12345"). If the chosen column is null or blank, the prefix gets no identifier field
          ' and no tab at all.
          If rbtnOther.Checked Then
            sPref = ChangeApostrophe(DeleteQuestion(DeletePlus(tbBIK_REGNB.Text.Trim))) & vbTab
          ElseIf rbtnBIK.Checked Then
            If Not IsDBNull(bankdetails.Tables(0).Rows(0).Item("BIK")) AndAlso _
            bankdetails.Tables(0).Rows(0).Item("BIK").ToString.Trim.Length > 0 Then
              sPref = ChangeApostrophe(DeleteQuestion(DeletePlus(bankdetails.Tables(0).Rows(0).Item("BIK").ToString.Trim))) & vbTab
            End If
          Else
            If Not IsDBNull(bankdetails.Tables(0).Rows(0).Item("REGNB")) AndAlso _
            bankdetails.Tables(0).Rows(0).Item("REGNB").ToString.Trim.Length > 0 Then
              sPref = ChangeApostrophe(DeleteQuestion(DeletePlus(bankdetails.Tables(0).Rows(0).Item("REGNB").ToString.Trim))).Replace("/", "") & vbTab
            End If
          End If

          sPref = sPref & VK.DATE_ADD_WORK_DAYS(1, tbD_END.Text) & vbTab
          sLine = sPref

          ' Attribute lines carry "$attrib$2" and "$attrib$" as two extra fields after the prefix,
          ' followed by the attribute name and value. Each value passes through DeletePlus,
          ' DeleteQuestion and ChangeApostrophe before it is written.
          sLine = sLine & "$attrib$" & "2" & vbTab
          sLine = sLine & "$attrib$" & vbTab

          ' Each bank attribute below is written only when the column is non-null and non-blank,
          ' so absent values produce no line rather than an empty one.
          If Not IsDBNull(bankdetails.Tables(0).Rows(0).Item("OKATO")) AndAlso _
          bankdetails.Tables(0).Rows(0).Item("OKATO").ToString.Trim.Length > 0 Then
            sData = sLine & "soato" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(bankdetails.Tables(0).Rows(0).Item("OKATO").ToString.Trim))) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If

          If Not IsDBNull(bankdetails.Tables(0).Rows(0).Item("OKPOB")) AndAlso _
          bankdetails.Tables(0).Rows(0).Item("OKPOB").ToString.Trim.Length > 0 Then
            sData = sLine & "okpo" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(bankdetails.Tables(0).Rows(0).Item("OKPOB").ToString.Trim))) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If

          If Not IsDBNull(bankdetails.Tables(0).Rows(0).Item("OGRNB")) AndAlso _
          bankdetails.Tables(0).Rows(0).Item("OGRNB").ToString.Trim.Length > 0 Then
            sData = sLine & "ogrn" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(bankdetails.Tables(0).Rows(0).Item("OGRNB").ToString.Trim))) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If

          ' regnom is always written. With tbRegN empty, it comes from the bank's REGNB through
          ' FormatRegNumberBank. Otherwise a "0" is appended when the first "/" is the last
          ' character: "1234/" has IndexOf 4 and Length-1 equal to 4, giving "1234/0". "12/34/"
          ' does not match, because its first slash is at index 2.
          If tbRegN.Text.Trim.Length = 0 Then
            sData = sLine & "regnom" & vbTab & FormatRegNumberBank(bankdetails.Tables(0).Rows(0).Item("REGNB").ToString.Trim) & vbTab & "F664" & pr00 & "Rvo"
          Else
            If tbRegN.Text.Trim.IndexOf("/") = tbRegN.Text.Trim.Trim.Length - 1 Or tbRegN.Text.Trim.IndexOf("/") = tbRegN.Text.Trim.Trim.Length - 1 Then
              sData = sLine & "regnom" & vbTab & tbRegN.Text.Trim & "0" & vbTab & "F664" & pr00 & "Rvo"
            Else
              sData = sLine & "regnom" & vbTab & tbRegN.Text.Trim & vbTab & "F664" & pr00 & "Rvo"
            End If

          End If

          sw.WriteLine(sData)

          If Not IsDBNull(bankdetails.Tables(0).Rows(0).Item("BIK")) AndAlso _
          bankdetails.Tables(0).Rows(0).Item("BIK").ToString.Trim.Length > 0 Then
            sData = sLine & "bik" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(bankdetails.Tables(0).Rows(0).Item("BIK").ToString.Trim))) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If

          If Not IsDBNull(bankdetails.Tables(0).Rows(0).Item("NAMEB")) AndAlso _
          bankdetails.Tables(0).Rows(0).Item("NAMEB").ToString.Trim.Length > 0 Then
            sData = sLine & "fullname" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(bankdetails.Tables(0).Rows(0).Item("NAMEB").ToString.Trim))) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If


          If Not IsDBNull(bankdetails.Tables(0).Rows(0).Item("POST_ADRES")) AndAlso _
          bankdetails.Tables(0).Rows(0).Item("POST_ADRES").ToString.Trim.Length > 0 Then
            sData = sLine & "address" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(bankdetails.Tables(0).Rows(0).Item("POST_ADRES").ToString.Trim))) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If

          ' The signatory and contact lines come from the form fields, not the database, and are
          ' skipped when the field is blank.
          If tbDOL_BOSS.Text.Trim.Length > 0 Then
            sData = sLine & "chiefpost" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(tbDOL_BOSS.Text.Trim))) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If
          If cmbFIO_BOSS.Text.Trim.Length > 0 Then
            sData = sLine & "chiefname" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(cmbFIO_BOSS.Text.Trim))) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If

          If tbDOL_ISPOLNITEL.Text.Trim.Length > 0 Then

            sData = sLine & "execpost" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(tbDOL_ISPOLNITEL.Text.Trim))) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If

          If cmbFIO_ISPOLNITEL.Text.Trim.Length > 0 Then


            sData = sLine & "exec" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(cmbFIO_ISPOLNITEL.Text.Trim))) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If

          If tbDOL_ACC.Text.Trim.Length > 0 Then
            sData = sLine & "accpost" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(tbDOL_ACC.Text.Trim))) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If

          If cmbFIO_ACC.Text.Trim.Length > 0 Then
            sData = sLine & "accname" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(cmbFIO_ACC.Text.Trim))) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If

          If tbTELEFON.Text.Trim.Length > 0 Then
            sData = sLine & "exectlf" & vbTab & ChangeApostrophe(DeleteQuestion(DeletePlus(tbTELEFON.Text.Trim))) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If

          If tbDATA.Text.Trim.Length > 0 Then
            ' The execution date is converted from dd.MM.yyyy text by
            ' Common.Convert_DDdotMMdotYYYY_To_Date before it is written.
            sData = sLine & "exedate" & vbTab & Common.Convert_DDdotMMdotYYYY_To_Date(tbDATA.Text.Trim) & _
            vbTab & "F664" & pr00 & "Rvo"
            sw.WriteLine(sData)
          End If

          ' The prefix is rebuilt for the data sections. In the BIK and REGNB branches there is no
          ' blank check here, so a null or empty column still yields an empty first field followed
          ' by a tab. The earlier block yields no field at all in that case.
          sPref = ""
          If rbtnOther.Checked Then
            sPref = ChangeApostrophe(DeleteQuestion(DeletePlus(tbBIK_REGNB.Text.Trim))) & vbTab
          ElseIf rbtnBIK.Checked Then
            sPref = ChangeApostrophe(DeleteQuestion(DeletePlus(bankdetails.Tables(0).Rows(0).Item("BIK").ToString.Trim))) & vbTab
          Else
            sPref = ChangeApostrophe( _
                    DeleteQuestion(DeletePlus(bankdetails.Tables(0). _
                                              Rows(0).Item("REGNB").ToString. _
                                              Trim()))).Replace("/", _
                                                               "") & _
                    vbTab
          End If

          sPref = sPref & VK.DATE_ADD_WORK_DAYS(1, tbD_END.Text) & vbTab

          sLine = sPref
          sLine = sLine & "F664" & pr00 & "Rpr" & vbTab

          ' Written only when the bank has no currency rows, so the Rpr section is never empty for
          ' such a bank.
          If only_sing_999 Then
            sData = sLine & "pr00" & vbTab & "val" & vbTab & "0" & vbTab & "$empty$"
            sw.WriteLine(sData)
          End If

          sLine = sPref
          ' The kv section writes one line per currency, with KVAL as both the row key and the
          ' value.
          sLine = sLine & "F664" & pr00 & "kv" & vbTab

          For H = 0 To kodOP.Tables(0).Rows.Count - 1
            sData = sLine
            sData = sData & kodOP.Tables(0).Rows(H).Item("KVAL").ToString.Trim & vbTab
            sData = sData & "kv" & vbTab
            sData = sData & kodOP.Tables(0).Rows(H).Item("KVAL").ToString.Trim & vbTab
            sData = sData & "$empty$"
            sw.WriteLine(sData)
          Next

          sLine = sPref
          sLine = sLine & "F664" & pr00 & "Rvo" & vbTab


          ' For each currency, the operation codes are fetched with KVAL passed as a real
          ' parameter. Each code then gets three lines in the Rvo section: kvo (the code itself),
          ' s1 (SUM_OUT) and s2 (SUM_IN), each tagged with the KVAL.
          For H = 0 To kodOP.Tables(0).Rows.Count - 1

            Try
              Dim ds As SqlDataAdapter = New SqlDataAdapter( _
                      "EXECUTE F664_4_PERIOD_R1_EXPORT_KODOP  @BANK_ID   = " & _
                      grdBANKS.Item(I, _
                              TSGrids.GetColNumberByName(ts, tsColumnsCount, _
                                                         "BANK_ID")).ToString & _
                      ", @UID       = " & _
                      Current.User.UID.ToString & _
                      ", @D_BEG     = " & _
                      Common.FormatDateForSQL(tbD_BEG.Text.Trim) & _
                      ",  @D_END     = " & _
                      Common.FormatDateForSQL(tbD_END.Text.Trim) & _
                      ",  @KVAL      = @KVAL" _
                      , gConString)
              ds.SelectCommand.Parameters.AddWithValue("@KVAL", kodOP.Tables(0).Rows(H).Item("KVAL").ToString.Trim)
              ds.SelectCommand.CommandTimeout = gCommandTimeout
              ' Cleared per currency, because Fill would otherwise append to the previous
              ' currency's rows.
              kodOPByKVAL.Clear()
              ds.Fill(kodOPByKVAL)
            Catch ex As Exception
              bReturn = False
              Common.MsgError("Ошибка при выполнении хранимой процедуры F664_4_PERIOD_R1_EXPORT_KODOP." & vbCrLf & _
                              ex.ToString, Me.Text)
              Exit Function
            End Try

            For J = 0 To kodOPByKVAL.Tables(0).Rows.Count - 1
              sData = sLine
              sData = sData & kodOPByKVAL.Tables(0).Rows(J).Item("KODOP").ToString.Trim & vbTab
              sData = sData & "kvo" & vbTab
              sData = sData & kodOPByKVAL.Tables(0).Rows(J).Item("KODOP").ToString.Trim & vbTab
              sData = sData & kodOP.Tables(0).Rows(H).Item("KVAL").ToString.Trim & vbTab
              sData = sData & "$empty$"
              sw.WriteLine(sData)

              sData = sLine
              sData = sData & kodOPByKVAL.Tables(0).Rows(J).Item("KODOP").ToString.Trim & vbTab
              sData = sData & "s1" & vbTab
              ' Convert.ToDecimal throws on a DBNull sum. That failure goes to the outer Catch and
              ' aborts the whole export.
              sData = sData & FormatSumForXML3( _
                      Convert.ToDecimal(kodOPByKVAL.Tables(0). _
                                        Rows(J).Item("SUM_OUT"))).Trim & _
                      vbTab
              sData = sData & kodOP.Tables(0).Rows(H).Item("KVAL").ToString.Trim & vbTab
              sData = sData & "$empty$"
              sw.WriteLine(sData)

              sData = sLine
              sData = sData & kodOPByKVAL.Tables(0).Rows(J).Item("KODOP").ToString.Trim & vbTab
              sData = sData & "s2" & vbTab
              sData = sData & FormatSumForXML3( _
                      Convert.ToDecimal(kodOPByKVAL.Tables(0). _
                                        Rows(J).Item("SUM_IN"))).Trim & vbTab
              sData = sData & kodOP.Tables(0).Rows(H).Item("KVAL").ToString.Trim & vbTab
              sData = sData & "$empty$"
              sw.WriteLine(sData)
            Next
          Next

          sLine = sPref
          ' The Rit section uses a fixed row key "1" and writes totals per currency. A null
          ' REST_BEGIN, REST_END or total again aborts the export through Convert.ToDecimal.
          sLine = sLine & "F664" & pr00 & "Rit" & vbTab

          For H = 0 To kodOP.Tables(0).Rows.Count - 1

            ' For KVAL "643" the opening (vx) and closing (ix) balance lines are skipped, so that
            ' currency gets only the s1 and s2 totals. Every other currency gets four lines.
            If Not kodOP.Tables(0).Rows(H).Item("KVAL").ToString.Trim = "643" Then
              sData = sLine
              sData = sData & "1" & vbTab
              sData = sData & "vx" & vbTab
              sData = sData & FormatSumForXML3( _
                    Convert.ToDecimal(kodOP.Tables(0).Rows(H).Item("REST_BEGIN"))).Trim & vbTab
              sData = sData & kodOP.Tables(0).Rows(H).Item("KVAL").ToString.Trim & vbTab
              sData = sData & "$empty$"
              sw.WriteLine(sData)
            End If


            sData = sLine
            sData = sData & "1" & vbTab
            sData = sData & "s1" & vbTab
            ' Totals come from table 1 at the same index H as the currency in table 0. A shorter
            ' table 1 raises an error that ends the export.
            sData = sData & FormatSumForXML3( _
                    Convert.ToDecimal(kodOP.Tables(1).Rows(H).Item("TOTAL_SUM_OUT"))).Trim & vbTab
            sData = sData & kodOP.Tables(0).Rows(H).Item("KVAL").ToString.Trim & vbTab
            sData = sData & "$empty$"
            sw.WriteLine(sData)

            sData = sLine
            sData = sData & "1" & vbTab
            sData = sData & "s2" & vbTab
            sData = sData & FormatSumForXML3( _
                    Convert.ToDecimal(kodOP.Tables(1).Rows(H).Item("TOTAL_SUM_IN"))).Trim & vbTab
            sData = sData & kodOP.Tables(0).Rows(H).Item("KVAL").ToString.Trim & vbTab
            sData = sData & "$empty$"
            sw.WriteLine(sData)

            If Not kodOP.Tables(0).Rows(H).Item("KVAL").ToString.Trim = "643" Then
              sData = sLine
              sData = sData & "1" & vbTab
              sData = sData & "ix" & vbTab
              sData = sData & FormatSumForXML3( _
                    Convert.ToDecimal(kodOP.Tables(0).Rows(H).Item("REST_END"))).Trim & vbTab
              sData = sData & kodOP.Tables(0).Rows(H).Item("KVAL").ToString.Trim & vbTab
              sData = sData & "$empty$"
              sw.WriteLine(sData)
            End If
          Next
        End If
      Next


    Catch ex As Exception
      ' This catches any error not handled by an inner Catch, including a missing bank row or a
      ' null sum. The file keeps whatever lines were written before the error.
      bReturn = False
      Common.MsgError("Ошибка при выполнении экспорта информации в программно-технологический комплекс " & _
        "подготовки и сбора данных (ПТК ПСД)." & vbCrLf & _
                      ex.ToString, Me.Text)

    Finally
      ' This runs on every path after the writer was opened, including the Exit Function calls
      ' inside this Try, so the file handle is always released.
      sw.Close()
      StatusBarPanel1.Text = ""
    End Try

    Return bReturn
  End Function

  ''' <summary>
  ''' Returns the report date as dd.MM.yyyy, or "" when no mode matches. As a side effect it
  ''' overwrites the form-level sMonth and sYear, which other code on the form may read.
  ''' </summary>
  Private Function GetOtchetDate() As String
    Dim s As String

    ' SelectedIndex is zero-based, so 1 is added and single digits are zero-padded. Index 4 gives
    ' "05", and index 11 gives "12".
    sMonth = IIf(Len(CStr(cmbMonth.SelectedIndex + 1)) < 2, "0" & cmbMonth.SelectedIndex + 1, CStr(cmbMonth.SelectedIndex + 1))
    sYear = cmbYear.Text.Trim

    ' Monthly mode and decade "3" both give the first day of the next month. December rolls over
    ' to 01.01 of the next year. With sMonth "05", the result is "01.06." followed by the year.
    If rbtnMon.Checked Or cmbDec.Text.Trim = "3" Then
      If sMonth = "12" Then
        s = "01.01." & (CInt(sYear) + 1).ToString
      Else
        s = "01." & (CInt(sMonth) + 1).ToString.PadLeft(2, "0"c) + "." & sYear
      End If
    ElseIf cmbDec.Text.Trim = "1" Then
      s = "11." & sMonth & "." & sYear
    ElseIf cmbDec.Text.Trim = "2" Then
      s = "21." & sMonth & "." & sYear
    Else
      s = ""
    End If

    Return s

  End Function

  ''' <summary>
  ''' Opens the F664WARN.TXT warning log in Notepad without taking focus. If the protocol folder is
  ''' not configured or does not exist, or the log has not been produced yet, it shows a message
  ''' instead.
  ''' </summary>
  Private Sub btnProtokol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtokol.Click
    Dim sPathProtokol As String = ""

    If Len(Trim(gPathProtokol)) = 0 Then
      MsgBox("Неверный путь к каталогу протоколов." & vbCrLf & vbCrLf & _
          "Зайдите в пункт главного меню" & vbCrLf & _
          "Файл -> Настройка - > Рабочие каталоги" & vbCrLf & _
          "и укажите путь к каталогу протоколов" & vbCrLf & _
          "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbCrLf, _
          MsgBoxStyle.Information, Text)
      Exit Sub
    End If

    ' Dir with the Directory attribute returns an empty string when the configured folder is not
    ' found, so this check stops before any file access.
    If Len(Trim(Dir(gPathProtokol, FileAttribute.Directory))) = 0 Then
      Beep()
      MsgBox("Каталог для протоколов (указанный в настройке программных средств) не найден.", MsgBoxStyle.Information, Text)
      Exit Sub
    End If

    Try
      ' A trailing backslash is added only when the path lacks one, so the file name can be
      ' appended directly in either case.
      If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
        sPathProtokol = gPathProtokol & "\"
      Else
        sPathProtokol = gPathProtokol
      End If

      If IO.File.Exists(sPathProtokol & "F664WARN.TXT") Then
        Shell("notepad.exe " & sPathProtokol & "F664WARN.TXT", AppWinStyle.NormalNoFocus)
      Else
        MsgBox("Сначала необходимо запустить на выполнение, подготовку информации для отчёта.", MsgBoxStyle.Exclamation, Text)
      End If

    Catch ex As Exception
      ' Shell failures, such as Notepad not starting, are reported with the full path, and the
      ' form stays open.
      Common.MsgError("Ошибка при открытии файла." & sPathProtokol & "F664WARN.TXT" & vbCrLf & ex.ToString, Text)
    End Try
  End Sub
End Class
