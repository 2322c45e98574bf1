' Builds the text message for form 0409664 over the period D_BEG to D_END and writes it to a file
' in code page 1251. It also fills the server-side print tables for the same form.
' Make_Report_664_PERIOD reads per-currency rows and totals from F664_4_PERIOD_R1_EXPORT, and for
' each currency calls F664_4_PERIOD_R1_EXPORT_KODOP to get its operation-code lines. It writes
' header segments, data lines, an attribute line and a closing UNT segment, whose count relies on
' counter z being incremented after every write. FillF664_4_ALL_R_PRINT makes one call to
' F664_4_FILL_ALL_R_PRINT with the signer fields from the form and turns its scalar return code
' into messages. Both methods read the form's controls directly and show progress in
' StatusBarPanel1.
Imports BCCAS
Imports BCCAS.Data

Imports System.Xml
Imports System.IO
Imports System.Text

Partial Public Class Frm664
    Inherits System.Windows.Forms.Form

    ' Формирование ЭС 0409664 
    Private Function Make_Report_664_PERIOD() As Integer
        ' Returned through the Exit_ label: 0 on success, -4 when the output file cannot be
        ' created, -16 when either export procedure fails.
        Dim RC As Integer = 0 ' Код возврата функции

        ' Holds the constant "pk" prefix, which is reused in both the UNH and UNT references, so
        ' those two references always match.
        Dim ES_Line As String = "" ' Строка электронного сообщения
        Dim dsEs_2 As New DataSet
        Dim sTitle As String        ' Поя титула
        Dim sOKPO As String
        Dim sKodReg As String
        ' Never assigned here, so every ARR key is "F664" followed directly by the section name,
        ' e.g. "F664Rvo".
        Dim sBranch As String = ""
        Dim dsR1 As New DataSet     ' Для хранения таблицы R1
        Dim dsR2 As New DataSet     ' Для хранения таблицы R2
        Dim Empty_form As Boolean = False ' Признак пустой формы

        ' Set by the question below: Yes adds one "kv" ARR line per currency, No leaves those
        ' lines out.
        Dim CG_Found As Boolean = False

        RC = 0

        If BCCAS.Message.Question("Внимание!" & vbCrLf & vbCrLf & "Если сформированный файл электронного сообщения будет загружен в программно-технологический комплекс подготовки и сбора данных (ПТК ПСД), установленный в УБ (филиале УБ), нажмите кнопку ""Да"", если направлен в территориальные учреждения Банка Росии нажмите кнопку ""Нет"".", Me.Text, False) = System.Windows.Forms.DialogResult.Yes Then
            CG_Found = True
        Else
            CG_Found = False
        End If

        ' Определяем файл, в который будем писать сообщение
        Dim ES_Full_Name As String   ' Полное имя файла
        Dim i_r As Integer
        Dim i_k As Integer

        ' Путь
        ES_Full_Name = tbPath.Text.Trim & IIf(tbPath.Text.Trim.Substring(tbPath.Text.Trim.Length - 1, 1) = "\", "", "\") & tbFileNameES.Text

        ' Удаляем старый файл
        Try
            ' Any failure here, such as the file not existing, is ignored. The StreamWriter below
            ' opens with append False, so it overwrites the file anyway.
            Kill(ES_Full_Name)
        Catch exDelFile As Exception
        End Try

        ' Открываем выходной XML файл
        Dim xmlfile As StreamWriter
        Try
            xmlfile = New StreamWriter(ES_Full_Name, False, System.Text.Encoding.GetEncoding(1251))
        Catch eCreateFile As Exception
            ' Jumps past Err_ because there is no writer to close and the status bar has not been
            ' changed yet.
            RC = -4 ' Ошибка при создании файла
            GoTo Exit_
        End Try

        Me.StatusBarPanel1.Text = "... Ждите. Формируется электронное сообщение по форме 0409664..."

        '----------------------------------------------------
        ' Формируем строки ЭС
        '----------------------------------------------------
        ' Заполняем обязательную часть 

        ' Начало файла
        Dim z As Integer

        ' Заполняем таблицы итогов
        Try
            ' Table 0 must have one row per currency with KVAL, REST_BEGIN and REST_END. Table 1
            ' must hold TOTAL_SUM_OUT and TOTAL_SUM_IN in the same row order, because the Rit loop
            ' reads both tables with the same index.
            Dim myDA As New SqlClient.SqlDataAdapter("EXECUTE F664_4_PERIOD_R1_EXPORT " _
                                                                       & " @BANK_ID = " & gBANK_ID.ToString _
                                                                       & ", @UID     = " & Current.User.UID.ToString _
                                                                       & ", @D_BEG   = " & FormatDateForSQL(tbD_BEG.Text.Trim) _
                                                                       & ",  @D_END   = " & FormatDateForSQL(tbD_END.Text.Trim), gConString)
            myDA.SelectCommand.CommandTimeout = gCommandTimeout
            dsR1.Clear()
            myDA.Fill(dsR1)
        Catch e As Exception
            RC = -16
            MsgError("Ошибка при выполнении хранимой процедуры F664_4_PERIOD_R1_EXPORT." + vbCrLf + e.ToString, Me.Text)
            ' No line has been written yet, so Err_ closes an empty file and RC stays -16.
            GoTo Err_
        End Try
        ' With no currency rows, a single Rpr line with val=0 is written and every loop over dsR1
        ' runs zero times.
        If dsR1.Tables(0).Rows.Count = 0 Then ' Пустая форма
            Empty_form = True
        Else
            Empty_form = False
        End If

        ' Write or conversion errors inside this block close the writer and rethrow. RC is not
        ' set, so the caller receives an exception rather than a return code.
        Try
        ES_Line = "pk" ' Константная часть

        ' Строка с начальным кодом
        sTitle = "UNH+" & ES_Line & ConvertDateToYYMMDD(gBaseDate) & "1" & tbBIK_OTPRAVITEL.Text.Trim.Substring(tbBIK_OTPRAVITEL.Text.Trim.Length - 5, 5) & "+GESMES'"
        xmlfile.WriteLine(sTitle)
        ' z counts every segment from UNH onward, and the UNT total depends on each WriteLine
        ' being followed by this increment.
        z = z + 1

        ' Обязательные теги титула
        sTitle = "BGM+" + ES_Line + ":0409664" & "'"
        xmlfile.WriteLine(sTitle)
        z = z + 1

        sTitle = "DTM+97:" & ConvertDateToYYYYMMDDHHMMSS(Now) & ":204'"
        xmlfile.WriteLine(sTitle)
        z = z + 1

        ' REGNB must have at least nine characters. Characters 0-3 and 5-8 are taken and the one
        ' at index 4 is skipped.
        sOKPO = Current.Bank.REGNB.Substring(0, 4)
        sKodReg = Current.Bank.REGNB.Substring(5, 4)

        ' Leading zeros are dropped and the second part is kept only if it is non-zero; e.g.
        ' "0123/0045" gives "123/45" and "0123/0000" gives "123".
        If sKodReg.TrimStart("0"c).Length = 0 Then
            sKodReg = sOKPO.TrimStart("0"c)
        Else
            sKodReg = sOKPO.TrimStart("0"c) & "/" & sKodReg.TrimStart("0"c)
        End If

        sTitle = "NAD+MS+" + tbBIK_OTPRAVITEL.Text.Trim + ":" & Current.Bank.OKPO & ":" & sKodReg & ":" & Current.Bank.OGRN & ":25" & "'"
        xmlfile.WriteLine(sTitle)
        z = z + 1

        sTitle = "NAD+MR+" + tbBIK_POLUCHATEL.Text.Trim + ":25" & "'"
        xmlfile.WriteLine(sTitle)
        z = z + 1

        ' Only the first two characters of OKATO are sent here, while the full value goes into the
        ' soato attribute.
        sTitle = "NAD+FT+" + Current.Bank.OKATO.Substring(0, 2) + ":140" & "'"
        xmlfile.WriteLine(sTitle)
        z = z + 1

        ' Written only when there is text; the same text is also repeated later as the ftx
        ' attribute.
        If (tbFTX.Text.Trim.Length > 0) Then
            sTitle = "FTX++++" & MaskEdifact(tbFTX.Text.Trim) & "'"
            xmlfile.WriteLine(sTitle)
            z = z + 1
        End If

        sTitle = "CTA+IC+" _
                & MaskEdifact(tbDOL_ISPOLNITEL.Text.Trim) & ":" _
                & MaskEdifact(cmbFIO_ISPOLNITEL.Text.Trim) & ":" _
                & MaskEdifact(tbTELEFON.Text.Trim) _
                & "'"
        xmlfile.WriteLine(sTitle)
        z = z + 1

        ' Uses one working day after D_END (as DD.MM.YYYY, from DATE_ADD_WORK_DAYS), converted to
        ' YYYYMMDD with qualifier 102.
        sTitle = "DTM+273:" & Convert_DDdotMMdotYYYY_To_YYYYMMDD(DATE_ADD_WORK_DAYS(1, tbD_END.Text)) & ":102" & "'"
        xmlfile.WriteLine(sTitle)
        z = z + 1

        sTitle = "GIS+/10.АСВКБ_" & Current.Application.MainVersion & "'"
        xmlfile.WriteLine(sTitle)
        z = z + 1

        sTitle = "DSI+" & tbBIK_OTPRAVITEL.Text.Trim & ":" & sKodReg & "'"
        xmlfile.WriteLine(sTitle)
        z = z + 1

        If Empty_form Then
            sTitle = "ARR+F664" & sBranch & "Rpr:$empty$:pr00" _
                & ":~val=0~;" _
                & "'"
            xmlfile.WriteLine(sTitle)
            z = z + 1
        End If

        ' One line per currency, with KVAL used both as the element and as the kv value, e.g.
        ' "ARR+F664kv:$empty$:840:~kv=840~;'".
        If CG_Found = True Then
            For i_k = 0 To dsR1.Tables(0).Rows.Count - 1

                sTitle = "ARR+F664" & sBranch & "kv:$empty$" _
                  & ":" + dsR1.Tables(0).Rows(i_k)("KVAL").ToString.Trim() + ":" _
                  & "~" + "kv" + "=" + dsR1.Tables(0).Rows(i_k)("KVAL").ToString.Trim() + "~;" _
                  & "'"

                xmlfile.WriteLine(sTitle)
                z = z + 1

            Next i_k
        End If

        sTitle = ""

        For i_k = 0 To dsR1.Tables(0).Rows.Count - 1

            sTitle = ""

            Try
                ' Called once per currency with the same period plus that row's KVAL. A failure
                ' for any currency stops the whole export with RC -16 and leaves a partly written
                ' file.
                Dim myDA2 As New SqlClient.SqlDataAdapter("EXECUTE F664_4_PERIOD_R1_EXPORT_KODOP " _
                                 & " @BANK_ID  = " & gBANK_ID.ToString _
                                 & ", @UID      = " & Current.User.UID.ToString _
                                 & ", @D_BEG    = " & FormatDateForSQL(tbD_BEG.Text.Trim) _
                                 & ",  @D_END    = " & FormatDateForSQL(tbD_END.Text.Trim) _
                                 & ",  @KVAL     = '" & FormatApostropheForSQL(dsR1.Tables(0).Rows(i_k)("KVAL").ToString.Trim()) & "'",
                                 gConString)

                myDA2.SelectCommand.CommandTimeout = gCommandTimeout
                ' Fill adds rows to the existing table, so without Clear the previous currency's
                ' operation codes would be repeated under this one.
                dsR2.Clear()
                myDA2.Fill(dsR2)

            Catch e As Exception
                RC = -16
                MsgError("Ошибка при выполнении хранимой процедуры F664_4_PERIOD_R1_EXPORT_KODOP." + vbCrLf + e.ToString, Me.Text)
                GoTo Err_
            End Try

            For i_r = 0 To dsR2.Tables(0).Rows.Count - 1

                ' Each line has the form
                ' "ARR+F664Rvo:<KVAL>:<KODOP>:~kvo=<KODOP>~;~s1=<SUM_OUT>~;~s2=<SUM_IN>~;'". A
                ' null sum makes Convert.ToDecimal throw, and the outer Catch handles it.
                sTitle = "ARR+F664" & sBranch & "Rvo:"
                sTitle = sTitle + dsR1.Tables(0).Rows(i_k)("KVAL").ToString.Trim()
                sTitle = sTitle & ":" & dsR2.Tables(0).Rows(i_r)("KODOP").ToString.Trim() + ":" _
                & "~" + "kvo" + "=" + dsR2.Tables(0).Rows(i_r)("KODOP").ToString.Trim() + "~;" _
                & "~" + "s1" + "=" + FormatSumForXML3(Convert.ToDecimal(dsR2.Tables(0).Rows(i_r)("SUM_OUT"))) + "~;" _
                & "~" + "s2" + "=" + FormatSumForXML3(Convert.ToDecimal(dsR2.Tables(0).Rows(i_r)("SUM_IN"))) + "~;"

                sTitle = sTitle & "'"
                xmlfile.WriteLine(sTitle)
                z = z + 1

            Next i_r

        Next i_k  ' Сроки итоговой таблицы

        sTitle = ""

        ' One totals line per currency, in the form "ARR+F664Rit:<KVAL>:1:". Table 1 must have at
        ' least as many rows as table 0.
        For i_r = 0 To dsR1.Tables(0).Rows.Count - 1
            sTitle = "ARR+F664" & sBranch & "Rit:"
            sTitle = sTitle & dsR1.Tables(0).Rows(i_r)("KVAL").ToString.Trim & ":1:"

            ' For currency 643 the opening (vx) and closing (ix) balances are left out. Any other
            ' code, e.g. 840, gets vx before s1/s2 and ix after them.
            If dsR1.Tables(0).Rows(i_r)("KVAL").ToString.Trim <> "643" Then
                sTitle = sTitle _
                    & "~vx=" + FormatSumForXML3(Convert.ToDecimal(dsR1.Tables(0).Rows(i_r)("REST_BEGIN"))) + "~;"
            End If

            sTitle = sTitle _
                & "~s1=" + FormatSumForXML3(Convert.ToDecimal(dsR1.Tables(1).Rows(i_r)("TOTAL_SUM_OUT"))) + "~;" _
                & "~s2=" + FormatSumForXML3(Convert.ToDecimal(dsR1.Tables(1).Rows(i_r)("TOTAL_SUM_IN"))) + "~;"

            If dsR1.Tables(0).Rows(i_r)("KVAL").ToString.Trim <> "643" Then
                sTitle = sTitle _
                    & "~ix=" + FormatSumForXML3(Convert.ToDecimal(dsR1.Tables(0).Rows(i_r)("REST_END"))) + "~;"
            End If

            sTitle = sTitle & "'"

            xmlfile.WriteLine(sTitle)
            z = z + 1
        Next ' Итоговая строка таблицы

        ' --------------------------------------------------
        ' Заполнение титула
        ' --------------------------------------------------

        sTitle = "ARR+$attrib$2:F664" + sBranch + "Rvo" + ":$attrib$:"

        If Current.Bank.OKATO.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "soato" & "=" & MaskEdifact(Current.Bank.OKATO.Trim) & "~;"
        End If

        If Current.Bank.OKPO.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "okpo" & "=" & MaskEdifact(Current.Bank.OKPO.Trim) & "~;"
        End If

        If Current.Bank.OGRN.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "ogrn" & "=" & MaskEdifact(Current.Bank.OGRN.Trim) & "~;"
        End If

        If sKodReg.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "regnom" & "=" & MaskEdifact(sKodReg.Trim) & "~;"
        End If

        If tbBIK_OTPRAVITEL.Text.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "bik" & "=" & MaskEdifact(tbBIK_OTPRAVITEL.Text.Trim) & "~;"
        End If

        If Current.Bank.FullName.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "fullname" & "=" & MaskEdifact(Current.Bank.FullName.Trim) & "~;"
        End If

        If Current.Bank.PostalAddress.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "address" & "=" & MaskEdifact(Current.Bank.PostalAddress.Trim) & "~;"
        End If

        If cmbFIO_BOSS.Text.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "chiefname" & "=" & MaskEdifact(cmbFIO_BOSS.Text.Trim) & "~;"
        End If

        If tbDOL_BOSS.Text.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "chiefpost" & "=" & MaskEdifact(tbDOL_BOSS.Text.Trim) & "~;"
        End If

        If tbDOL_ACC.Text.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "accpost" & "=" & MaskEdifact(tbDOL_ACC.Text.Trim) & "~;"
        End If

        If cmbFIO_ACC.Text.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "accname" & "=" & MaskEdifact(cmbFIO_ACC.Text.Trim) & "~;"
        End If

        If tbDOL_ISPOLNITEL.Text.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "execpost" & "=" & MaskEdifact(tbDOL_ISPOLNITEL.Text.Trim) & "~;"
        End If

        If cmbFIO_ISPOLNITEL.Text.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "exec" & "=" & MaskEdifact(cmbFIO_ISPOLNITEL.Text.Trim) & "~;"
        End If

        If tbTELEFON.Text.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "exectlf" & "=" & MaskEdifact(tbTELEFON.Text.Trim) & "~;"
        End If

        If tbDATA.Text.Trim.Length > 0 Then
            ' ChangeSepDate is applied to the date before MaskEdifact.
            sTitle = sTitle & "~" & "exedate" & "=" & MaskEdifact(ChangeSepDate(tbDATA.Text.Trim)) & "~;"
        End If

        If tbE_MAIL.Text.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "mail" & "=" & MaskEdifact(tbE_MAIL.Text.Trim) & "~;"
        End If

        If tbFTX.Text.Trim.Length > 0 Then
            sTitle = sTitle & "~" & "ftx" & "=" & MaskEdifact(tbFTX.Text.Trim) & "~;"
        End If

        sTitle = sTitle & "'"
        xmlfile.WriteLine(sTitle)
        z = z + 1

        '-- Конец файла
        sTitle = "UNT+" & (z + 1).ToString.Trim & "+" & ES_Line & ConvertDateToYYMMDD(gBaseDate) & "1" & tbBIK_OTPRAVITEL.Text.Trim.Substring(tbBIK_OTPRAVITEL.Text.Trim.Length - 5, 5) & "'"
        xmlfile.WriteLine(sTitle)
        Catch exWrite As Exception
            ' Releases the file handle before the exception leaves the method.
            xmlfile.Close()
            Throw
        End Try

' Reached both after a normal run and after a procedure failure, so the writer is always closed
' here when it exists.
Err_: ' Ошибка
        ' Закрываем выходной файл
        xmlfile.Close()

        ' Очищаем строку статуса
        Me.StatusBarPanel1.Text = ""

' On RC -4 this is reached straight after the failed open, so the status bar never showed the
' progress text.
Exit_:
        Make_Report_664_PERIOD = RC
    End Function

    ' Наполнение таблиц для отчетной формы 0409664 АСВ
    Private Function FillF664_4_ALL_R_PRINT(ByVal myYear As String, ByVal myMonth As String) As Boolean

        Dim cmd As New SqlClient.SqlCommand ' commands for SQL
        Dim RC As Integer   ' код возврата хранимой процедуры

        ' Предполагаем успешное выполение
        FillF664_4_ALL_R_PRINT = True

        ' Очищаем строку статуса
        Me.StatusBarPanel1.Text = "... Ждите. Выполняется формирование таблиц для печати формы 0409664 ..."

        Try
            ' gConString is used as a connection object here; it is opened below and closed in
            ' Finally.
            cmd.Connection = gConString
            ' @N_DEC is sent as a bare number when cmbDec holds a numeric value, and as NULL
            ' otherwise; @RC is always passed as 0.
            cmd.CommandText = " EXECUTE F664_4_FILL_ALL_R_PRINT  " _
               & " @BANK_ID = " & gBANK_ID _
               & ", @UID     = " & Current.User.UID _
               & ", @YEAR    = '" & FormatApostropheForSQL(Trim(myYear)) & "'" _
               & ", @MONTH   = '" & FormatApostropheForSQL(Trim(myMonth)) & "'" _
               & ", @FIO1    = '" & FormatApostropheForSQL(cmbFIO_BOSS.Text.Trim) & "'" _
               & ", @DOL1    = '" & FormatApostropheForSQL(tbDOL_BOSS.Text.Trim) & "'" _
               & ", @FIO2    = '" & FormatApostropheForSQL(cmbFIO_ISPOLNITEL.Text.Trim) & "'" _
               & ", @TEL     = '" & FormatApostropheForSQL(tbTELEFON.Text.Trim) & "'" _
               & ", @DATEO   = '" & FormatApostropheForSQL(tbDATA.Text.Trim) & "'" _
               & ", @N_DEC    = " & IIf(IsNumeric(cmbDec.Text.Trim), cmbDec.Text.Trim, "NULL") _
               & "," & " @RC      = 0"

            cmd.CommandTimeout = gCommandTimeout
            cmd.Connection.Open()

            RC = -999
            ' ExecuteScalar returns the first column of the first row; If(...) replaces Nothing
            ' (no rows) with -999 so the case below can report it.
            RC = If(cmd.ExecuteScalar, -999) ' Выполняется только одна строка

            ' Codes 10-60 report a delete failure in print tables R1-R6 and codes 120-620 an
            ' insert failure. Any other value, including 0, is treated as success.
            Select Case RC
                Case -999
                    MsgError("Процедура F664_4_FILL_ALL_R_PRINT не вернула код возврата.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case -1
                    MsgError("Процедура F664_4_FILL_ALL_R_PRINT не выполнилась.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case 10
                    MsgError("Ошибка удаления информации из таблицы F664_3_R1_PRINT.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case 20
                    MsgError("Ошибка удаления информации из таблицы F664_3_R2_PRINT.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case 30
                    MsgError("Ошибка удаления информации из таблицы F664_3_R3_PRINT.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case 40
                    MsgError("Ошибка удаления информации из таблицы F664_3_R4_PRINT.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case 50
                    MsgError("Ошибка удаления информации из таблицы F664_3_R5_PRINT.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case 60
                    MsgError("Ошибка удаления информации из таблицы F664_3_R6_PRINT.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case 120
                    MsgError("Ошибка добавления строки в таблицу F664_3_R1_PRINT.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case 220
                    MsgError("Ошибка добавления строки в таблицу F664_3_R2_PRINT.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case 320
                    MsgError("Ошибка добавления строки в таблицу F664_3_R3_PRINT.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case 420
                    MsgError("Ошибка добавления строки в таблицу F664_3_R4_PRINT.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case 520
                    MsgError("Ошибка добавления строки в таблицу F664_3_R5_PRINT.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case 620
                    MsgError("Ошибка добавления строки в таблицу F664_3_R6_PRINT.", Me.Text)
                    FillF664_4_ALL_R_PRINT = False
                    Exit Function
                Case Else
                    Exit Try
            End Select

        Catch ex As Exception
            ' Any exception, including a failed Open, clears the status and makes the function
            ' return False.
            Me.StatusBarPanel1.Text = ""
            MsgError("Ошибка при формировании таблиц для печати формы №0409664." + vbCrLf + ex.ToString, Me.Text)
            FillF664_4_ALL_R_PRINT = False
            Exit Try
        Finally
            ' Runs on every path, including the Exit Function calls in the Select, so the
            ' connection is always closed.
            cmd.Connection.Close()
        End Try

        ' Очищаем строку статуса
        Me.StatusBarPanel1.Text = ""
    End Function

End Class
