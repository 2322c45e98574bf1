' Part of the import form that writes the load protocol file, checks grid selections, shows or
' prints report layouts for imported documents, and dispatches load and print actions. The
' protocol helpers all write through the shared fields sw and fsw, so StartWriteProtokol must run
' before any Write call and CloseProtokol after the last one. OpenProtokol then reuses
' strProtokolFileName to find the file. Preview, printing and file output share one path: each
' PrintTo routine walks a dataset table and calls the same Preview_ method as the grid button,
' passing "PRINTER" or "FILE" instead of "WINDOWS". The Preview_ methods read PRIZ_138 from the
' dataset to pick a report class, then hand it to FrmReportViewer.Print_SELNEZO.
Partial Public Class FrmSELNEZO_IMPORT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns one dataset value into text for an SQL statement, choosing the rule by the value's
    ''' runtime type name compared in upper case. DBNull gives the bare word NULL. Strings have
    ''' apostrophes handled by FormatApostropheForSQL and line breaks removed, then get single
    ''' quotes. Decimal and Guid values are quoted. Any other type is written unquoted, so an
    ''' Integer 42 becomes 42. The argument is ByRef but is not changed.
    ''' </summary>
    Private Function GetValueDSItem(ByRef pDSItem As Object) As String
        Dim strValue As String
        strValue = "NULL"

        If IsDBNull(pDSItem) = False Then
            Select Case pDSItem.GetType().ToString().Trim().ToUpper()
                Case Is = "System.DateTime".ToUpper() 'Дата


                    strValue = FormatDateForSQL(FormatDateForDDdotMMdotYYYY(CDate(pDSItem)))

                Case Is = "System.String".ToUpper() 'Строка
                    strValue = "'" & DeleteCRLF(FormatApostropheForSQL(pDSItem.ToString())) & "'"

                Case Is = "System.Decimal".ToUpper() 'Число
                    strValue = "'" & FormatSumForSQLLoad(pDSItem.ToString()) & "'"

                Case Is = "System.Guid".ToUpper() 'GUID

                    strValue = "'" & pDSItem.ToString() & "'"
                Case Else
                    strValue = pDSItem.ToString()
            End Select
        End If

        Return strValue
    End Function
    ''' <summary>
    ''' Same conversion as GetValueDSItem except for DateTime values, which go through
    ''' FormatDateForDDdotMMdotYYYY_HHMM and FormatDateForSQL2 instead. Keep the string, decimal and
    ''' Guid rules of the two functions in step when changing either.
    ''' </summary>
    Private Function GetValueDSItem2(ByRef pDSItem As Object) As String
        Dim strValue As String
        strValue = "NULL"

        If IsDBNull(pDSItem) = False Then
            Select Case pDSItem.GetType().ToString().Trim().ToUpper()
                Case Is = "System.DateTime".ToUpper() 'Дата


                    strValue = FormatDateForSQL2(FormatDateForDDdotMMdotYYYY_HHMM(CDate(pDSItem)))

                Case Is = "System.String".ToUpper() 'Строка
                    strValue = "'" & DeleteCRLF(FormatApostropheForSQL(pDSItem.ToString())) & "'"

                Case Is = "System.Decimal".ToUpper() 'Число
                    strValue = "'" & FormatSumForSQLLoad(pDSItem.ToString()) & "'"

                Case Is = "System.Guid".ToUpper() 'GUID

                    strValue = "'" & pDSItem.ToString() & "'"
                Case Else
                    strValue = pDSItem.ToString()
            End Select
        End If

        Return strValue
    End Function

#Region " Протокол "

    ''' <summary>
    ''' Opens a new protocol file and writes its header: the file name, gASVKB_FullName, the XML
    ''' file name, the time of receipt and the text of the checked selection radio button. Errors
    ''' are shown to the user and not rethrown, so the caller continues even if the file could not
    ''' be opened.
    ''' </summary>
    Private Sub StartWriteProtokol()
        Try
            ' The folder is created on demand so the FileStream below does not fail on a missing
            ' directory.
            If IO.Directory.Exists(gPathProtokol.Trim) = False Then
                IO.Directory.CreateDirectory(gPathProtokol.Trim)
            End If

            ' The name is the folder, the current time as yyyyMMdd_HHmmss, and "_Load.txt". It is
            ' stored in the field so OpenProtokol can find the same file later.
            strProtokolFileName = gPathProtokol.Trim() & "\" & Format(Now, "yyyyMMdd_HHmmss") & "_Load.txt"

            ' FileMode.Create replaces an existing file of the same name, which can only happen
            ' when two protocols start in the same second.
            fsw = New IO.FileStream(strProtokolFileName, IO.FileMode.Create, IO.FileAccess.Write)
            sw = New IO.StreamWriter(fsw, System.Text.Encoding.Default)

            WriteRow(strProtokolFileName)
            WriteLine()

            WriteRow(gASVKB_FullName)
            WriteEnter()
            WriteRow("Протокол приёма XML-файла от Клиента Банка.")
            WriteEnter()
            WriteRow("XML-файл              : " & strXmlFileName)
            WriteRow("Дата и время приёма   : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))

            ' The three checks are independent. The header gets one condition line per checked
            ' button, and none if no button is checked.
            If RadioBtn_AllChecked.Checked = True Then WriteRow("Заданные условия      : " & RadioBtn_AllChecked.Text)
            If RadioBtn_AllCheckedSelected.Checked = True Then WriteRow("Заданные условия      : " & RadioBtn_AllCheckedSelected.Text)
            If RadioBtn_AllSelected.Checked = True Then WriteRow("Заданные условия      : " & RadioBtn_AllSelected.Text)

            WriteLine()
            WriteEnter()
        Catch ex As Exception
            MsgError("Ошибка при подготовке протокола приёма: " & ex.Message.ToString(), "Сообщение об ошибке")
        End Try
    End Sub
    ''' <summary>
    ''' The Write helpers below all use the shared writer sw, which StartWriteProtokol must have
    ''' opened. WriteString adds no line break, while WriteRow adds CR LF.
    ''' </summary>
    Private Sub WriteString(ByVal str As String)
        sw.Write(str)
    End Sub
    Private Sub WriteRow(ByVal str As String)
        sw.Write(str + vbCrLf)
    End Sub
    Private Sub WriteLine()
        sw.Write("------------------------------------------------------------------------------------" & vbCrLf)
    End Sub
    Private Sub WriteEnter()
        sw.Write(vbCrLf)
    End Sub
    Private Sub WriteEnter2()
        sw.Write(vbCrLf + vbCrLf)
    End Sub
    Private Sub WriteTab()
        sw.Write(vbTab)
    End Sub
    ''' <summary>
    ''' An error entry is the message on one line, followed by the exception text on the next line
    ''' indented by one tab.
    ''' </summary>
    Private Sub WriteError(ByVal str As String, ByVal ex As String)
        WriteRow(str)
        WriteTab()
        WriteRow(ex)
    End Sub
    ''' <summary>
    ''' Writes the totals block only when at least one row was processed, so a table with nothing
    ''' selected leaves no totals. The operator-rejected line appears only for a positive count.
    ''' Example: 5 processed, 4 loaded, 1 failed and 0 rejected gives four lines plus a blank line.
    ''' </summary>
    Private Sub WriteSchet(ByVal intALL As Integer, ByVal intOK As Integer, ByVal intBAD As Integer, ByVal intIGNORE As Integer)
        If intALL > 0 Then
            WriteRow("Всего обработано строк     - " & intALL.ToString())
            WriteRow("из них:")
            WriteRow("загружено без ошибок       - " & intOK.ToString())
            WriteRow("не загружено из-за ошибок  - " & intBAD.ToString())

            If intIGNORE > 0 Then WriteRow("отклонено операционистом   - " & intIGNORE.ToString())

            WriteRow("")
        End If
    End Sub
    ''' <summary>
    ''' Writes the end time and the closing rule, then closes the writer before the stream beneath
    ''' it. Any exception here is swallowed, so a failed close is not reported.
    ''' </summary>
    Private Sub CloseProtokol()
        Try
            WriteRow("Конец приёма : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
            WriteLine()

            sw.Close()
            fsw.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnProt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProt.Click
        OpenProtokol()
    End Sub
    ''' <summary>
    ''' Shows the protocol in Notepad without taking focus from the form. If the stored file does
    ''' not exist, an error message is shown and Notepad is not started.
    ''' </summary>
    Private Sub OpenProtokol()
        If IO.File.Exists(strProtokolFileName.Trim()) = False Then
            MsgError("Не найден файл протокола: " & vbCrLf & strProtokolFileName.Trim().ToString(), "Сообщение об ошибке")
            Exit Sub
        End If

        Try
            Call Shell("notepad.exe " & strProtokolFileName, AppWinStyle.NormalNoFocus)
        Catch ex As Exception
            MsgError("Ошибка при открытии файла: " & strProtokolFileName & vbCrLf + ex.Message.ToString(), "Сообщение об ошибке")
        End Try
    End Sub

#End Region

#Region " Обработка таблиц "

    ''' <summary>
    ''' Returns True when a U_PS row has the given number (both sides trimmed) and SELECT_FLAG True,
    ''' and the first match ends the scan. On any exception, such as a missing table or column, the
    ''' message is shown and the result stays False.
    ''' </summary>
    Private Function IsPSSelectedInGrid(ByVal pN_PS As String) As Boolean
        Dim i As Integer
        i = 0

        IsPSSelectedInGrid = False

        Try
            For i = 0 To DSXml.Tables("U_PS").Rows.Count - 1
                If DSXml.Tables("U_PS").Rows(i).Item("N_PS").ToString().Trim() = pN_PS.Trim() And DSXml.Tables("U_PS").Rows(i).Item("SELECT_FLAG") = True Then
                    IsPSSelectedInGrid = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            MsgError("Ошибка при поиске УК в датасете: " & vbCrLf & ex.Message.ToString(), "Сообщение об ошибке")
        End Try
    End Function
    ''' <summary>
    ''' Same lookup in U_SPR_CONFIRM_ALL, where a row is identified by the pair PS_ID and SPR_ID.
    ''' Both are converted to Integer before comparing.
    ''' </summary>
    Private Function Is_SPR_CONFIRM_SelectedInGrid(ByVal intPS_ID As Integer, ByVal intSPR_ID As Integer) As Boolean
        Dim i As Integer
        i = 0

        Is_SPR_CONFIRM_SelectedInGrid = False

        Try
            For i = 0 To DSXml.Tables("U_SPR_CONFIRM_ALL").Rows.Count - 1
                If (Convert.ToInt32(DSXml.Tables("U_SPR_CONFIRM_ALL").Rows(i).Item("PS_ID")) = intPS_ID And
                   Convert.ToInt32(DSXml.Tables("U_SPR_CONFIRM_ALL").Rows(i).Item("SPR_ID")) = intSPR_ID) And
                   DSXml.Tables("U_SPR_CONFIRM_ALL").Rows(i).Item("SELECT_FLAG") = True Then
                    Is_SPR_CONFIRM_SelectedInGrid = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            MsgError("Ошибка при поиске Справки о ПД в датасете: " & vbCrLf & ex.Message.ToString(), "Сообщение об ошибке")
        End Try
    End Function
    ''' <summary>
    ''' Same lookup in U_SPR_RUB_ALL, keyed by SPR_ID alone.
    ''' </summary>
    Private Function Is_SPR_RUB_SelectedInGrid(ByVal intSPR_ID As Integer) As Boolean
        Dim i As Integer
        i = 0

        Is_SPR_RUB_SelectedInGrid = False

        Try
            For i = 0 To DSXml.Tables("U_SPR_RUB_ALL").Rows.Count - 1
                If Convert.ToInt32(DSXml.Tables("U_SPR_RUB_ALL").Rows(i).Item("SPR_ID")) = intSPR_ID And
                   DSXml.Tables("U_SPR_RUB_ALL").Rows(i).Item("SELECT_FLAG") = True Then
                    Is_SPR_RUB_SelectedInGrid = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            MsgError("Ошибка при поиске Справки о ПВРФ в датасете: " & vbCrLf & ex.Message.ToString(), "Сообщение об ошибке")
        End Try
    End Function
    ''' <summary>
    ''' Same lookup in U_SPR_VAL_OPR_ALL, keyed by SPR_ID alone.
    ''' </summary>
    Private Function Is_SPR_VAL_OPR_SelectedInGrid(ByVal intSPR_ID As Integer) As Boolean
        Dim i As Integer
        i = 0

        Is_SPR_VAL_OPR_SelectedInGrid = False

        Try
            For i = 0 To DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows.Count - 1
                If Convert.ToInt32(DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows(i).Item("SPR_ID")) = intSPR_ID And
                   DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows(i).Item("SELECT_FLAG") = True Then
                    Is_SPR_VAL_OPR_SelectedInGrid = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            MsgError("Ошибка при поиске Справки о ВО в датасете: " & vbCrLf & ex.Message.ToString(), "Сообщение об ошибке")
        End Try
    End Function

#End Region

#Region " Просмотр "

    Private Sub BtnPreviewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPreviewDoc.Click
        PreviewDoc()
    End Sub

    ''' <summary>
    ''' Previews the grid's current row. The table named by ts.MappingName decides which report is
    ''' built and which grid columns are read as identifiers. U_SPR_RUB_ALL and any other table have
    ''' no preview and return silently.
    ''' </summary>
    Private Sub PreviewDoc()

        ' CurrentRowIndex is negative when the grid has no current row, for example when it is
        ' empty.
        If GridDoc.CurrentRowIndex < 0 Then
            Exit Sub
        End If

        Select Case ts.MappingName.Trim().ToString()
            Case "U_PS"
                ' For U_PS, column 1 holds PS_ID and column 2 the contract number. For
                ' U_SPR_CONFIRM_ALL the two columns are PS_ID and SPR_ID. For U_SPR_VAL_OPR_ALL,
                ' column 1 is SPR_ID.
                Preview_UK(GridDoc(GridDoc.CurrentRowIndex, 1).ToString(), GridDoc(GridDoc.CurrentRowIndex, 2), "WINDOWS")
            Case "U_SPR_CONFIRM_ALL"
                Preview_SPR_CONFIRM(GridDoc(GridDoc.CurrentRowIndex, 1), GridDoc(GridDoc.CurrentRowIndex, 2), "WINDOWS")
            Case "U_SPR_VAL_OPR_ALL"
                Preview_SPR_VAL_OPR(GridDoc(GridDoc.CurrentRowIndex, 1), "WINDOWS")
            Case Else
                Exit Sub
        End Select
    End Sub
    ''' <summary>
    ''' Chooses one of the contract or credit report classes for a U_PS row and sends it to
    ''' FrmReportViewer.Print_SELNEZO. TypePrint is "WINDOWS", "PRINTER" or "FILE", as passed by the
    ''' callers in this class.
    ''' </summary>
    Private Sub Preview_UK(ByVal PS_ID As String, ByVal PS_NUMBER As String, ByVal TypePrint As String)
        Dim rpt_PS_Contract_SELNEZO As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rpt_PS_Credit_SELNEZO As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim strPriz_138 As String
        Dim strPriz_Kredit_3432 As String = "0"
        ' Falls back to the grid's current row when no U_PS row has this PS_ID. Otherwise the loop
        ' below replaces it with the matching row index.
        Dim intRow As Integer = GridDoc.CurrentRowIndex
        Dim j As Integer

        Try
            For j = 0 To DSXml.Tables("U_PS").Rows.Count - 1
                If DSXml.Tables("U_PS").Rows(j).Item("PS_ID").ToString().Trim() = PS_ID.Trim() Then
                    intRow = j
                    Exit For
                End If
            Next
            ' An empty PRIZ_138, or any error while reading it, counts as "0".
            strPriz_138 = DSXml.Tables("U_PS").Rows(intRow).Item("PRIZ_138").ToString()
            If strPriz_138.Trim().Length = 0 Then strPriz_138 = "0"
        Catch ex As Exception
            strPriz_138 = "0"
        End Try

        Try
            ' The flag ends up "1" whenever the P_PRIZ_CREDITOR column can be read for the row,
            ' whatever its content. It is "0" only when the read throws, for example when the
            ' column is absent.
            strPriz_Kredit_3432 = DSXml.Tables("U_PS").Rows(intRow).Item("P_PRIZ_CREDITOR").ToString()
            strPriz_Kredit_3432 = "1"
        Catch ex As Exception
            strPriz_Kredit_3432 = "0"
        End Try

        ' When IsNumberPSKontract is True for the contract number, the contract layouts are used.
        ' Otherwise the credit layouts are used, with the same PRIZ_138 rules.
        If IsNumberPSKontract(PS_NUMBER) = True Then
            ' PRIZ_138 "2" selects the _181I layouts, with _6062U added when the creditor flag is
            ' "1". "0" selects the base layout, and any other value selects the _138I layouts.
            If strPriz_138 = "2" Then
                If strPriz_Kredit_3432 = "1" Then
                    rpt_PS_Contract_SELNEZO = New PS_Contract_SELNEZO_181I_6062U()
                Else
                    rpt_PS_Contract_SELNEZO = New PS_Contract_SELNEZO_181I()
                End If
            ElseIf strPriz_138 = "0" Then
                rpt_PS_Contract_SELNEZO = New PS_Contract_SELNEZO()
            Else
                ' For other PRIZ_138 values the choice depends on gBaseDate. On or after the fixed
                ' cut-off date in the code the _3438U layout is used. Both dates go through
                ' FormatDateForEqual before the comparison.
                If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("23.02.2015") Then
                    rpt_PS_Contract_SELNEZO = New PS_Contract_SELNEZO_138I_3438U()  '23.02.2015
                Else
                    rpt_PS_Contract_SELNEZO = New PS_Contract_SELNEZO_138I()
                End If
            End If

            ' Only "WINDOWS" opens a new viewer window first. Printer and file output call
            ' Print_SELNEZO without one.
            If TypePrint = "WINDOWS" Then
                Dim frmViewer As New FrmReportViewer
                frmViewer.Text = "УК (контракт)"
                frmViewer.Show()
            End If
            ' The certificate argument is empty for a contract. The XML name, client name and
            ' output path from the form, plus the chosen PRIZ_138, go along with the report.
            FrmReportViewer.Print_SELNEZO(rpt_PS_Contract_SELNEZO, PS_ID, "", tbNameXmlFile.Text.Trim(), cmbNameR.Text.Trim(), TypePrint, tbPathToFile.Text.Trim(), strPriz_138, strXmlFileName)
        Else
            If strPriz_138 = "2" Then
                If strPriz_Kredit_3432 = "1" Then
                    rpt_PS_Credit_SELNEZO = New PS_Credit_SELNEZO_181I_6062U()
                Else
                    rpt_PS_Credit_SELNEZO = New PS_Credit_SELNEZO_181I()
                End If
            ElseIf strPriz_138 = "0" Then
                rpt_PS_Credit_SELNEZO = New PS_Credit_SELNEZO()
            Else
                ' Same gBaseDate cut-off as for contracts.
                If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("23.02.2015") Then
                    rpt_PS_Credit_SELNEZO = New PS_Credit_SELNEZO_138I_3438U()
                Else
                    rpt_PS_Credit_SELNEZO = New PS_Credit_SELNEZO_138I()
                End If
            End If

            If TypePrint = "WINDOWS" Then
                Dim frmViewer As New FrmReportViewer
                frmViewer.Text = "УК (кредит)"
                frmViewer.Show()
            End If
            FrmReportViewer.Print_SELNEZO(rpt_PS_Credit_SELNEZO, PS_ID, "", tbNameXmlFile.Text.Trim(), cmbNameR.Text.Trim(), TypePrint, tbPathToFile.Text.Trim(), strPriz_138, strXmlFileName)
        End If

    End Sub
    ''' <summary>
    ''' Picks the report for one certificate identified by PS_ID and SPR_ID and sends it to
    ''' Print_SELNEZO.
    ''' </summary>
    Private Sub Preview_SPR_CONFIRM(ByVal PS_ID As String, ByVal SPR_ID As String, ByVal TypePrint As String)
        Dim rpt_SPR_CONFIRM_SELNEZO As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim strPriz_138 As String
        Dim i As Integer

        i = 0

        strPriz_138 = ""

        Try
            ' The scan does not stop at a match, so if several rows share the pair, the PRIZ_138
            ' of the last one is used. With no match the value stays empty and becomes "0".
            For i = 0 To DSXml.Tables("U_SPR_CONFIRM").Rows.Count - 1
                If DSXml.Tables("U_SPR_CONFIRM").Rows(i).Item("PS_ID") = PS_ID And DSXml.Tables("U_SPR_CONFIRM").Rows(i).Item("SPR_ID") = SPR_ID Then
                    strPriz_138 = DSXml.Tables("U_SPR_CONFIRM").Rows(i).Item("PRIZ_138").ToString()
                End If
            Next
            If strPriz_138.Trim().Length = 0 Then strPriz_138 = "0"
        Catch ex As Exception
            strPriz_138 = "0"
        End Try

        ' Any PRIZ_138 other than "2" and "0" goes straight to the _138I layout here, with no date
        ' rule.
        If strPriz_138 = "2" Then
            rpt_SPR_CONFIRM_SELNEZO = New SPR_CONFIRM_SELNEZO_181I()
        ElseIf strPriz_138 = "0" Then
            rpt_SPR_CONFIRM_SELNEZO = New SPR_CONFIRM_SELNEZO()
        Else
            rpt_SPR_CONFIRM_SELNEZO = New SPR_CONFIRM_SELNEZO_138I()
        End If

        If TypePrint = "WINDOWS" Then
            Dim frmViewer As New FrmReportViewer
            frmViewer.Text = "Справка о подтверждающих документах"
            frmViewer.Show()
        End If
        FrmReportViewer.Print_SELNEZO(rpt_SPR_CONFIRM_SELNEZO, PS_ID, SPR_ID, tbNameXmlFile.Text.Trim(), cmbNameR.Text.Trim(), TypePrint, tbPathToFile.Text.Trim(), strPriz_138, strXmlFileName)
    End Sub
    ''' <summary>
    ''' Same pattern for a certificate keyed only by SPR_ID. Print_SELNEZO receives an empty string
    ''' for PS_ID.
    ''' </summary>
    Private Sub Preview_SPR_VAL_OPR(ByVal SPR_ID As String, ByVal TypePrint As String)
        Dim rpt_SPR_VAL_OPR_SELNEZO As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim strPriz_138 As String
        Dim i As Integer

        i = 0

        strPriz_138 = "0"

        Try
            For i = 0 To DSXml.Tables("U_SPR_VAL_OPR").Rows.Count - 1
                ' As in Preview_SPR_CONFIRM, the last matching row's PRIZ_138 wins.
                If DSXml.Tables("U_SPR_VAL_OPR").Rows(i).Item("SPR_ID") = SPR_ID Then
                    strPriz_138 = DSXml.Tables("U_SPR_VAL_OPR").Rows(i).Item("PRIZ_138").ToString()
                End If
            Next
            If strPriz_138.Trim().Length = 0 Then strPriz_138 = "0"
        Catch ex As Exception
            strPriz_138 = "0"
        End Try

        If strPriz_138 = "2" Then
            rpt_SPR_VAL_OPR_SELNEZO = New SPR_VAL_OPR_SELNEZO_181I()
        ElseIf strPriz_138 = "0" Then
            rpt_SPR_VAL_OPR_SELNEZO = New SPR_VAL_OPR_SELNEZO()
        ElseIf IsSPR_138I_3865U(SPR_ID) Then
            rpt_SPR_VAL_OPR_SELNEZO = New SPR_VAL_OPR_SELNEZO_138I_3865U()
        Else
            rpt_SPR_VAL_OPR_SELNEZO = New SPR_VAL_OPR_SELNEZO_138I()
        End If

        If TypePrint = "WINDOWS" Then
            Dim frmViewer As New FrmReportViewer
            frmViewer.Text = "Справка о валютных операциях"
            frmViewer.Show()
        End If
        FrmReportViewer.Print_SELNEZO(rpt_SPR_VAL_OPR_SELNEZO, "", SPR_ID, tbNameXmlFile.Text.Trim(), cmbNameR.Text.Trim(), TypePrint, tbPathToFile.Text.Trim(), strPriz_138, strXmlFileName)
    End Sub
    ''' <summary>
    ''' Decides from the first U_SPR_VAL_OPR row with this SPR_ID whether the _3865U layout applies,
    ''' and every branch leaves the loop after that row. A date typed in tbD_PRED_BANK_SPR overrides
    ''' the row's D_PRED_BANK. That column is year-month-day text, converted to dd.MM.yyyy so both
    ''' sources compare the same way. Errors leave the result False without a message.
    ''' </summary>
    Private Function IsSPR_138I_3865U(ByVal SPR_ID As String) As Boolean
        Dim strD_PRED_BANK_SPR As String
        Dim i As Integer
        i = 0

        IsSPR_138I_3865U = False
        Try

            For i = 0 To DSXml.Tables("U_SPR_VAL_OPR").Rows.Count - 1
                If DSXml.Tables("U_SPR_VAL_OPR").Rows(i).Item("SPR_ID") = SPR_ID Then

                    strD_PRED_BANK_SPR = ""
                    If tbD_PRED_BANK_SPR.Text.Trim().Length > 0 Then
                        strD_PRED_BANK_SPR = tbD_PRED_BANK_SPR.Text
                    Else
                        If IsDBNull(DSXml.Tables("U_SPR_VAL_OPR").Rows(i).Item("D_PRED_BANK")) = False Then strD_PRED_BANK_SPR = Format(Convert_YYYY_MM_DD_To_Date(CStr(DSXml.Tables("U_SPR_VAL_OPR").Rows(i).Item("D_PRED_BANK"))), "dd.MM.yyyy")
                    End If

                    ' With a date present, True means on or after the fixed cut-off. Without one,
                    ' a D_PRED on or after the cut-off gives True, and otherwise KOR and N_KOR
                    ' both being non-null gives True. Example: empty box, null D_PRED_BANK, an
                    ' earlier D_PRED and both KOR fields filled gives True.
                    If strD_PRED_BANK_SPR.Length > 0 Then
                        'решают по дате Пред.ПБ
                        If FormatDateForEqual(strD_PRED_BANK_SPR) < FormatDateForEqual("28.12.2015") Then
                            Exit For
                        Else
                            IsSPR_138I_3865U = True
                            Exit For
                        End If
                    Else
                        'решают по дате Пред.Справки
                        If IsDBNull(DSXml.Tables("U_SPR_VAL_OPR").Rows(i).Item("D_PRED")) = False Then
                            If FormatDateForEqual(Format(Convert_YYYY_MM_DD_To_Date(CStr(DSXml.Tables("U_SPR_VAL_OPR").Rows(i).Item("D_PRED"))), "dd.MM.yyyy")) >= FormatDateForEqual("28.12.2015") Then
                                IsSPR_138I_3865U = True
                                Exit For
                            ElseIf IsDBNull(DSXml.Tables("U_SPR_VAL_OPR").Rows(i).Item("KOR")) = False And IsDBNull(DSXml.Tables("U_SPR_VAL_OPR").Rows(i).Item("N_KOR")) = False Then
                                IsSPR_138I_3865U = True
                                Exit For
                            Else
                                Exit For
                            End If
                        Else
                            If IsDBNull(DSXml.Tables("U_SPR_VAL_OPR").Rows(i).Item("KOR")) = False And IsDBNull(DSXml.Tables("U_SPR_VAL_OPR").Rows(i).Item("N_KOR")) = False Then
                                IsSPR_138I_3865U = True
                                Exit For
                            Else
                                Exit For
                            End If
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
        End Try
    End Function

#End Region

#Region " Загрузка "

    ''' <summary>
    ''' The actions run in a fixed order, each only if its checkbox is set: load, then printer, then
    ''' file output. ForceToSPR_RUB offers loading only.
    ''' </summary>
    Private Sub ForceToPS()
        If chkLoad.Checked = True Then Load_PS()
        If chkPrintToPrinter.Checked = True Then PrintToPrinter_UK()
        If chkPrintToFile.Checked = True Then PrintToFile_UK()
    End Sub

    Private Sub ForceToSPR_CONFIRM()
        If chkLoad.Checked = True Then Load_SPR_CONFIRM()
        If chkPrintToPrinter.Checked = True Then PrintToPrinter_SPR_CONFIRM()
        If chkPrintToFile.Checked = True Then PrintToFile_SPR_CONFIRM()
    End Sub

    Private Sub ForceToSPR_VAL_OPER()
        If chkLoad.Checked = True Then Load_SPR_VAL_OPR()
        If chkPrintToPrinter.Checked = True Then PrintToPrinter_SPR_VAL_OPR()
        If chkPrintToFile.Checked = True Then PrintToFile_SPR_VAL_OPR()
    End Sub

    Private Sub ForceToSPR_RUB()
        If chkLoad.Checked = True Then Load_SPR_RUB()
    End Sub

    Private Sub PrintToPrinter_UK()
        Dim i As Integer
        i = 0

        ' Me.Refresh redraws the form before the batch starts and again after it ends.
        If DSXml.Tables("U_PS").Rows.Count > 0 Then
            Me.Refresh()
            For i = 0 To DSXml.Tables("U_PS").Rows.Count - 1
                ' With Flag_Check_List False every row is printed regardless of SELECT_FLAG.
                ' Otherwise only rows with SELECT_FLAG True are printed.
                If DSXml.Tables("U_PS").Rows(i).Item("SELECT_FLAG") = True Or Flag_Check_List = False Then
                    Preview_UK(DSXml.Tables("U_PS").Rows(i).Item("PS_ID").ToString(), DSXml.Tables("U_PS").Rows(i).Item("N_PS").ToString(), "PRINTER")
                End If
            Next
            Me.Refresh()
        End If
    End Sub

    Private Sub PrintToPrinter_SPR_CONFIRM()
        Dim i As Integer
        i = 0

        ' The guard counts the line table U_SPR_CONFIRM, but the loop walks U_SPR_CONFIRM_ALL,
        ' giving one report per row there keyed by PS_ID and SPR_ID.
        If DSXml.Tables("U_SPR_CONFIRM").Rows.Count > 0 Then
            Me.Refresh()
            For i = 0 To DSXml.Tables("U_SPR_CONFIRM_ALL").Rows.Count - 1
                If DSXml.Tables("U_SPR_CONFIRM_ALL").Rows(i).Item("SELECT_FLAG") = True Or Flag_Check_List = False Then
                    Preview_SPR_CONFIRM(DSXml.Tables("U_SPR_CONFIRM_ALL").Rows(i).Item("PS_ID").ToString(), DSXml.Tables("U_SPR_CONFIRM_ALL").Rows(i).Item("SPR_ID").ToString(), "PRINTER")
                End If
            Next
            Me.Refresh()
        End If
    End Sub

    Private Sub PrintToPrinter_SPR_VAL_OPR()
        Dim i As Integer
        i = 0

        ' Same pattern: the U_SPR_VAL_OPR count guards a walk over U_SPR_VAL_OPR_ALL, with one
        ' report per row.
        If DSXml.Tables("U_SPR_VAL_OPR").Rows.Count > 0 Then
            Me.Refresh()
            For i = 0 To DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows.Count - 1
                If DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows(i).Item("SELECT_FLAG") = True Or Flag_Check_List = False Then
                    Preview_SPR_VAL_OPR(DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows(i).Item("SPR_ID").ToString(), "PRINTER")
                End If
            Next
            Me.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same selection rule as PrintToPrinter_UK, but "FILE" is passed, so Print_SELNEZO gets the
    ''' file mode together with tbPathToFile.
    ''' </summary>
    Private Sub PrintToFile_UK()
        Dim i As Integer
        i = 0

        If DSXml.Tables("U_PS").Rows.Count > 0 Then
            Me.Refresh()
            For i = 0 To DSXml.Tables("U_PS").Rows.Count - 1
                If DSXml.Tables("U_PS").Rows(i).Item("SELECT_FLAG") = True Or Flag_Check_List = False Then
                    Preview_UK(DSXml.Tables("U_PS").Rows(i).Item("PS_ID").ToString(), DSXml.Tables("U_PS").Rows(i).Item("N_PS").ToString(), "FILE")
                End If
            Next
            Me.Refresh()
        End If
    End Sub

#End Region

#Region " Компоненты на форме "

#End Region

End Class
