' Code for building a notice from a Word template that lists the ДТ records of one resident, taken
' from the grid row the user selected, plus template maintenance and input handling for the form.
' Set_DT_Table reads the filter controls and a GridDoc row, runs a stored procedure into the
' shared DT_DT table, and expands the template row of the document's first Word table into one row
' per record. Set_Find_Replace_StuctArray fills the shared aStructReplWord array with bracketed
' placeholders and their replacement text. TunerTemplate and RestoreTemplate both set
' Common.gPathTemplate from TxtTemplatePath before they work on TEMPLATE_UVED_ALL_DT_181I.DOC. The
' event handlers move focus on Enter, filter and format date text, and run the selection through
' CheckUslOtbora and FillGrid.
Imports BCCAS
Imports BCCAS.Data
Imports System.IO
Imports System.Data.SqlClient
Imports ClosedXML.Excel

Partial Public Class FrmUVED_ALL_DT
    Inherits System.Windows.Forms.Form

#Region "P R I V A T E"

    ''' <summary>
    ''' Returns True once every record has been written into the table. On a query, Word or table
    ''' error it shows the error and returns False. In both cases Finally closes the document with
    ''' changes saved and quits Word, so strFileName is edited in place. It also replaces the
    ''' form-level DT_DT with the fetched records.
    ''' </summary>
    Private Function Set_DT_Table(ByVal strFileName As String, ByVal RowIndex As Integer) As Boolean
        Dim objWord As Object = Nothing
        Dim objDoc As Object = Nothing
        Try

            ' The resident key comes from the grid row being processed, not from cmbResidents, so
            ' the caller decides which resident each file is built for.
            Dim RESIDENT_ID As String = GridDoc.Rows(RowIndex).Cells("RESIDENT_ID").FormattedValue.ToString.Trim
            Dim QueryString As String
            ' The date bounds stay DBNull when their text box is empty, so the procedure receives
            ' SQL NULL for an open-ended range. Filled boxes are converted with CDate, which
            ' throws on text that is not a date.
            Dim oD_LOAD_BEG As Object = DBNull.Value
            Dim oD_LOAD_END As Object = DBNull.Value
            Dim sSTATUS_UVED As String = "NULL"
            Dim sFLAG_DT_VBK As String = "NULL"
            Dim sFLAG_DT_SPD As String = "NULL"
            If txtD_LOAD_BEG.Text.Trim.Length > 0 Then oD_LOAD_BEG = CDate(txtD_LOAD_BEG.Text.Trim)
            If txtD_LOAD_END.Text.Trim.Length > 0 Then oD_LOAD_END = CDate(txtD_LOAD_END.Text.Trim)
            ' Any combo index other than 1 or 2 sends status 0. The two flags below send the
            ' literal NULL unless their box is checked, and then they send 1.
            sSTATUS_UVED = "0"
            Select Case CmbStatusUved.SelectedIndex
                Case 1 : sSTATUS_UVED = "1"
                Case 2 : sSTATUS_UVED = "2"
            End Select
            If chkDTinVBK.Checked Then sFLAG_DT_VBK = "1"
            If chkDTnoSPD.Checked Then sFLAG_DT_SPD = "1"

            ' Only the resident and the two dates go in as real parameters. Every other argument
            ' is spliced into the SQL text as a number, NULL or quoted literal. The report name is
            ' upper-cased and has each ' doubled, so O'Neil becomes 'O''NEIL'.
            QueryString = "EXECUTE [dbo].[GTD_ARJ_FTS_DETAILS_SELECT_UVED_ALL_DT_FOR_RESIDENT]  " & _
            "@BANK_ID          = " & Common.gBANK_ID.ToString & ", " & _
            " @RESIDENT_ID      = @P_RESIDENT_ID, " & _
            " @D_LOAD_BEG       = @P_D_LOAD_BEG, " & _
            " @D_LOAD_END       = @P_D_LOAD_END, " & _
            " @STATUS_UVED      = " & sSTATUS_UVED & ", " & _
            " @FLAG_DT_VBK      = " & sFLAG_DT_VBK & ", " & _
            " @FLAG_DT_SPD      = " & sFLAG_DT_SPD & ", " & _
            " @PR_REZ           = " & PR_REZ & ", " & _
            " @PR_NOTREZ        = " & PR_NOTREZ & ", " & _
            " @TYPE_B           = " & TYPE_B & ", " & _
            " @TYPE_F           = " & TYPE_F & ", " & _
            " @TYPE_I           = " & TYPE_I & ", " & _
            " @TYPE_P           = " & TYPE_P & ", " & _
            " @TYPE_U           = " & TYPE_U & ", " & _
            " @UID              = " & Current.User.UID.ToString & ", " & _
            " @REPORT_NAME      = " & IIf(NameReport.Trim.Length = 0, "NULL", "'" & NameReport.Trim.ToUpper.Replace("'", "''") & "'")
            Dim aDA As New SqlClient.SqlDataAdapter(QueryString, Common.gConString)
            aDA.SelectCommand.Parameters.AddWithValue("@P_RESIDENT_ID", RESIDENT_ID)
            aDA.SelectCommand.Parameters.AddWithValue("@P_D_LOAD_BEG", oD_LOAD_BEG)
            aDA.SelectCommand.Parameters.AddWithValue("@P_D_LOAD_END", oD_LOAD_END)
            aDA.SelectCommand.CommandTimeout = gCommandTimeout
            ' A fresh DataTable is created on every call, so records from an earlier resident
            ' never stay behind in DT_DT.
            DT_DT = New DataTable
            aDA.Fill(DT_DT)

            'подготовим массив заголовков таблицы ДТ
            Dim aText As New ArrayList
            ' The position of each placeholder in this list must match the position of the value
            ' added to arr below. The header text found in a template cell is looked up here, and
            ' the index found picks the value.
            aText.Add("[номер ДТ]".ToUpper)                        '0
            aText.Add("[номер УК]".ToUpper)                        '1
            aText.Add("[код валюты цены]".ToUpper)                 '2
            aText.Add("[общая стоимость товаров]".ToUpper)         '3
            aText.Add("[общая стоимость невыпущенных товаров]".ToUpper)         '4
            aText.Add("[дата выпуска товаров]".ToUpper)            '5
            aText.Add("[решение таможенного органа]".ToUpper)      '6
            aText.Add("[дата загрузки ДТ]".ToUpper)                '7
            aText.Add("[результат загрузки ДТ]".ToUpper)           '8
            aText.Add("[дата представления СПД в банк]".ToUpper)   '9
            aText.Add("[признак группы кодов единой ТН ВЭД]".ToUpper)  '10
            aText.Add("[стоимость товаров (п.1 ч.4 ст.2 265-ФЗ)]".ToUpper)   '11
            aText.Add("[стоимость невыпущенной части товаров (п.1 ч.4 ст.2 265-ФЗ)]".ToUpper)  '12
            aText.Add("[стоимость товаров (п.2 ч.4 ст.2 265-ФЗ)]".ToUpper)   '13
            aText.Add("[стоимость невыпущенной части товаров (п.2 ч.4 ст.2 265-ФЗ)]".ToUpper)  '14

            ' Word is late-bound through CreateObject, so every member call on objWord, objDoc and
            ' Tbl is resolved at run time.
            objWord = CreateObject("Word.Application", "")
            Try
                ' The third argument is False, so the document opens for editing rather than
                ' read-only. An open failure returns False here, but Finally still runs and quits
                ' the Word instance.
                objDoc = objWord.Documents.Open(strFileName.Trim, , False)
            Catch ex As Exception
                Call Common.MsgError("Ошибка открытия файла: " & strFileName.Trim & vbNewLine & vbNewLine & ex.ToString, "Сообщение об ошибке")
                Return False
            End Try
            ' Row count is read before any rows are added, so iRowCount points at the template's
            ' last row. That row holds the bracketed field names for each column.
            Dim Tbl As Object = objDoc.Tables(1) 'таблица №1 с тескстом заголовка таблицы ДТ
            Dim iRowCount As Integer = Tbl.Rows.Count
            Dim iRowIndex As Integer = 0

            Dim dtNowTime As DateTime = DateTime.Now
            For rw As Integer = 0 To DT_DT.Rows.Count - 1    'цикл по всем строкам таблицы ДТ
                Dim arr As New ArrayList

                ' ND, N_PC, G221 and G222 are added without a DBNull check. A null in those
                ' columns becomes an empty string when ToString is called at the write-back.
                arr.Add(DT_DT.Rows(rw)("ND"))                                   '0
                arr.Add(DT_DT.Rows(rw)("N_PC"))                                 '1
                arr.Add(DT_DT.Rows(rw)("G221"))                                 '2
                arr.Add(DT_DT.Rows(rw)("G222"))                                 '3

                ' A null unreleased-goods sum is stored as an empty string, so the cell stays
                ' blank instead of showing a value. The same rule applies to the 265-FZ fields
                ' below.
                If IsDBNull(DT_DT.Rows(rw)("SUM_N")) Then
                    arr.Add(String.Empty)
                Else
                    arr.Add(DT_DT.Rows(rw)("SUM_N"))
                End If

                arr.Add(DT_DT.Rows(rw)("GD1"))                                  '5
                ' The decision cell joins the code and its name, so a code of 10 named X is shown
                ' as "10 - X". If both are null the cell shows " - ".
                arr.Add(DT_DT.Rows(rw)("GD0").ToString & " - " & DT_DT.Rows(rw)("GD0_NAME").ToString)    '6
                arr.Add(DT_DT.Rows(rw)("D_LOAD_FROM_FTS"))                      '7
                arr.Add(DT_DT.Rows(rw)("VBK_STATUS_TEXT"))                      '8
                ' The date a document was presented to the bank is formatted as dd.MM.yyyy. A null
                ' date gives an empty cell.
                If Not IsDBNull(DT_DT.Rows(rw)("D_PRED_BANK")) Then
                    arr.Add(CDate(DT_DT.Rows(rw)("D_PRED_BANK")).ToString("dd.MM.yyyy"))     '9
                Else
                    arr.Add("")                                                               '9
                End If
                If IsDBNull(DT_DT.Rows(rw)("PR_265FZ")) Then
                    arr.Add(String.Empty)                                                     '10
                Else
                    arr.Add(DT_DT.Rows(rw)("PR_265FZ"))                                       '10
                End If
                If IsDBNull(DT_DT.Rows(rw)("SUM1_265FZ")) Then
                    arr.Add(String.Empty)                                                     '11
                Else
                    arr.Add(DT_DT.Rows(rw)("SUM1_265FZ"))                                     '11
                End If
                If IsDBNull(DT_DT.Rows(rw)("SUM1_N_265FZ")) Then
                    arr.Add(String.Empty)                                                     '12
                Else
                    arr.Add(DT_DT.Rows(rw)("SUM1_N_265FZ"))                                   '12
                End If
                If IsDBNull(DT_DT.Rows(rw)("SUM2_265FZ")) Then
                    arr.Add(String.Empty)                                                     '13
                Else
                    arr.Add(DT_DT.Rows(rw)("SUM2_265FZ"))                                     '13
                End If
                If IsDBNull(DT_DT.Rows(rw)("SUM2_N_265FZ")) Then
                    arr.Add(String.Empty)                                                     '14
                Else
                    arr.Add(DT_DT.Rows(rw)("SUM2_N_265FZ"))                                   '14
                End If

                ' Rows.Add appends at the bottom of the table. The k-th record therefore lands on
                ' row iRowCount + k, below the template row.
                Tbl.Rows.Add()      'нужна строка таблицы в документе Word
                iRowIndex += 1      'счётчик заполняемых строк

                'для разбора ячеек заголовка таблицы ДТ в документе Word и подстановки текста в нужные места
                For iColIndex As Integer = 0 To Tbl.Columns.Count - 1
                    ' The template cell in the same column of row iRowCount supplies the
                    ' placeholder. Word's Cell indexes are 1-based, hence iColIndex + 1.
                    Dim objRange = Tbl.Cell(iRowCount, iColIndex + 1)
                    Dim strText As String = objRange.Range.Text.Trim 'текст ячейки в документе Word 
                    ' Only the first [ and the first ] are used. A cell reading "Итого [номер ДТ]"
                    ' is cut down to "[номер ДТ]", and any text outside the brackets is ignored.
                    Dim i As Integer = strText.IndexOf("[")
                    Dim j As Integer = strText.IndexOf("]")
                    If i >= 0 And j >= 0 Then
                        strText = strText.Substring(i, j - i + 1)

                        ' Both sides are upper-cased, so the template's letter case does not
                        ' matter. "[Номер ДТ]" still finds index 0 and takes the ND value.
                        Dim iIndex As Integer = aText.IndexOf(strText.ToUpper)  'ищем индекс элемента массива
                        ' Columns whose placeholder is not in aText, or that have no brackets at
                        ' all, are left empty in the new rows.
                        If iIndex > -1 Then
                            Tbl.Cell(iRowCount + iRowIndex, iColIndex + 1).Range.Text = arr.Item(iIndex).ToString.Trim 'подставляем нужный текст в нужную ячейку
                        End If
                    End If
                Next iColIndex
            Next rw 'конец цикла по строкам таблицы ДТ

            ' Removing the template row leaves only the header rows and the data rows. With no
            ' records, the table ends up with just its header.
            Tbl.Rows(iRowCount).Delete() 'на случай если случайно вставилась строка c полями шаблона таблицы в документе Word 

            Return True

        Catch ex As Exception
            Call Common.MsgError("Ошибка формирования таблицы ДТ в файле уведомления." & vbNewLine & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return False
        Finally
            ' Close(True) saves the filled table into strFileName. Quit(True) then ends the Word
            ' process, and this runs on success, on failure and on the early return.
            If objDoc IsNot Nothing Then objDoc.Close(True)
            If objWord IsNot Nothing Then objWord.Quit(True)
            objDoc = Nothing
            objWord = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Rebuilds aStructReplWord from scratch for one grid row. Each entry pairs a bracketed
    ''' placeholder with the text that replaces it. Bank values come from Common globals, client
    ''' values from GridDoc cells, and the signer fields from the form's text boxes.
    ''' </summary>
    Private Sub Set_Find_Replace_StuctArray(ByVal intRowIndex As Integer)
        Dim strNAMER As String = ""
        Dim strNAMER_S As String = ""
        Dim strTELEX As String = ""
        Dim strINN As String = ""
        Dim strKPP As String = ""
        Dim strPostAdres As String = ""
        Dim strService_Office As String = ""

        'заполняем структуру подстановки в уведомление
        ReDim aStructReplWord(0)
        ' FormattedValue gives the text as the grid displays it, so an empty or null cell becomes
        ' an empty string, not DBNull.
        strNAMER = GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim
        strNAMER_S = GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim
        strTELEX = GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
        strINN = GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
        strKPP = GridDoc.Rows(intRowIndex).Cells("KPP").FormattedValue.ToString.Trim
        strPostAdres = GridDoc.Rows(intRowIndex).Cells("POST_ADRESS").FormattedValue.ToString.Trim
        strService_Office = GridDoc.Rows(intRowIndex).Cells("SERVICE_OFFICE").FormattedValue.ToString.Trim

        ReDim aStructReplWord(0)
        ' ReDim without Preserve discards the earlier entries. Bound 17 gives 18 slots, and 0 to
        ' 16 are filled below.
        ReDim aStructReplWord(17)
        ' Для замены
        aStructReplWord(0).FindString = "[полное наименование банка]"
        aStructReplWord(0).ReplString = Common.gBankName.Trim

        aStructReplWord(1).FindString = "[краткое наименование банка]"
        aStructReplWord(1).ReplString = Common.gBankName_S.Trim

        aStructReplWord(2).FindString = "[международное наименование банка]"
        aStructReplWord(2).ReplString = Common.gBankName_F.Trim

        aStructReplWord(3).FindString = "[обслуживающий офис банка]"
        aStructReplWord(3).ReplString = strService_Office

        aStructReplWord(4).FindString = "[юридический адрес банка]"
        aStructReplWord(4).ReplString = Common.gBankAdres.Trim

        aStructReplWord(5).FindString = "[почтовый адрес банка]"
        aStructReplWord(5).ReplString = Common.gBankPostAdres.Trim

        aStructReplWord(6).FindString = "[полное наименование клиента]"
        aStructReplWord(6).ReplString = strNAMER

        aStructReplWord(7).FindString = "[краткое наименование клиента]"
        aStructReplWord(7).ReplString = strNAMER_S

        aStructReplWord(8).FindString = "[базовый идентификатор клиента]"
        aStructReplWord(8).ReplString = strTELEX

        aStructReplWord(9).FindString = "[ИНН клиента]"
        aStructReplWord(9).ReplString = strINN

        aStructReplWord(10).FindString = "[КПП клиента]"
        aStructReplWord(10).ReplString = strKPP

        aStructReplWord(11).FindString = "[почтовый адрес клиента]"
        aStructReplWord(11).ReplString = strPostAdres

        aStructReplWord(12).FindString = "[ответственное лицо, сформировавшее уведомление]"
        aStructReplWord(12).ReplString = TxtFIO.Text.Trim

        aStructReplWord(13).FindString = "[должность ответственного лица, сформировавшего уведомление]"
        aStructReplWord(13).ReplString = TxtDOLGNOST.Text.Trim

        aStructReplWord(14).FindString = "[дата формирования уведомления]"
        aStructReplWord(14).ReplString = TxtDATE_MAKE.Text.Trim

        aStructReplWord(15).FindString = "[текущая дата]"
        ' The current-date placeholder uses Common.gBaseDate rather than the system clock. The
        ' generation date instead comes from TxtDATE_MAKE as the user typed it.
        aStructReplWord(15).ReplString = Common.gBaseDate.ToString("dd.MM.yyyy")

        aStructReplWord(16).FindString = "[контактный телефон]"
        aStructReplWord(16).ReplString = txtTELEFON.Text.Trim
    End Sub

#End Region

#Region "Р А З Л И Ч Н О Е"

    ''' <summary>
    ''' Builds the template path from TxtTemplatePath, storing it in Common.gPathTemplate, then
    ''' hands an existing template to ShowByViewerFromReestr with the form handle. A missing file,
    ''' or an error while checking for it, shows a message and stops.
    ''' </summary>
    Private Sub TunerTemplate()
        Dim strFileTemplate As String = ""
        Common.gPathTemplate = TxtTemplatePath.Text.Trim
        ' One trailing backslash is removed before "\" is appended, so "C:\T\" and "C:\T" both
        ' give "C:\T\TEMPLATE_UVED_ALL_DT_181I.DOC".
        If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then
            Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
        End If
        strFileTemplate = Common.gPathTemplate & "\" & "TEMPLATE_UVED_ALL_DT_181I.DOC"

        Try
            If Not System.IO.File.Exists(strFileTemplate) Then
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbNewLine & strFileTemplate, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch exp As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbNewLine & strFileTemplate & vbNewLine & exp.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ShowByViewerFromReestr(strFileTemplate, Handle, False)

    End Sub

    ''' <summary>
    ''' Replaces the working template with the .BAC backup kept in Common.gAppBCCASPath. The steps
    ''' must run in this order: check the backup, confirm if a template already exists, delete it,
    ''' then copy.
    ''' </summary>
    Private Sub RestoreTemplate()
        Dim strFileTemplate As String = ""
        Dim strFileReserveCopy As String = ""

        strFileReserveCopy = Common.gAppBCCASPath & "\" & "TEMPLATE_UVED_ALL_DT_181I.BAC"
        Try
            ' The backup is checked before anything is touched, so a missing backup leaves the
            ' current template in place.
            If Not System.IO.File.Exists(strFileReserveCopy) Then
                Beep()
                MsgBox("Не найден файл с резерной копией шаблона уведомления:" & vbNewLine & strFileReserveCopy, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch exp As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с резерной копией шаблона уведомления:" & vbNewLine & strFileReserveCopy & vbNewLine & exp.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Common.gPathTemplate = TxtTemplatePath.Text.Trim
        If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then
            Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
        End If
        strFileTemplate = Common.gPathTemplate & "\" & "TEMPLATE_UVED_ALL_DT_181I.DOC"
        Try
            ' The user is asked to confirm only when a template already exists, and Cancel leaves
            ' everything unchanged. An error during this check is swallowed, and the restore goes
            ' ahead without asking.
            If System.IO.File.Exists(strFileTemplate) Then
                Beep()
                If MsgBox("Существующий шаблон уведомления:" & vbNewLine & strFileTemplate & vbNewLine & _
                    "будет заменён резерной копией шаблона уведомления:" & vbNewLine & strFileReserveCopy & vbNewLine & vbNewLine & _
                    "Выполнить замену ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Запрос на подтверждение выполнения операции") <> MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        Catch exp As Exception

        End Try
        'удаляем существующий шаблон уведомления 
        Try
            ' Errors are ignored here so that a missing template, or one that cannot be deleted,
            ' does not stop the copy that follows.
            Kill(strFileTemplate)
        Catch exp As Exception

        End Try
        ' копируем резервную копию шаблона на место экземпляра шаблона, переименовав расширении, т.е. был BAC, стал DOC 
        Try
            ' The copy takes the template's .DOC name. If the copy fails, the success message is
            ' not shown.
            FileCopy(strFileReserveCopy, strFileTemplate)
        Catch exp As Exception
            Beep()
            MsgBox("Ошибка при копировании файла шаблона " & vbNewLine & strFileReserveCopy & vbNewLine & "в файл " & vbNewLine & strFileTemplate & vbNewLine & _
                    exp.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        MsgBox("Шаблон уведомления восстановлен из резервной копии.", MsgBoxStyle.Information, Text)
    End Sub

#End Region

#Region "Обработчики Событий формы"


    ''' <summary>
    ''' Opens the folder dialog for the output path, starting at the folder already typed in
    ''' TxtFilePath when that folder exists. OK writes the chosen path back into TxtFilePath.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click

        Dim strPathRoot As String = TxtFilePath.Text.Trim
        If strPathRoot.Length > 0 Then
            'проверка, может быть путь уже заканчивается на "\", тогда его убираем
            If strPathRoot.Substring(strPathRoot.Length - 1, 1) = "\" Then
                strPathRoot = strPathRoot.Substring(0, strPathRoot.Length - 1)
            End If
            Dim aStr As String
            Try

                ' Dir with the Directory attribute returns a non-empty name only when the path
                ' exists. Any error from a malformed path is ignored, and the dialog simply opens
                ' at its default folder.
                aStr = Dir(strPathRoot, FileAttribute.Directory)
                If aStr.Trim.Length > 0 Then
                    FolderBrowserDialog1.SelectedPath = strPathRoot
                End If
            Catch exp As Exception

            End Try
        End If

        If Me.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.TxtFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()

    End Sub


    Private Sub TxtDATE_Z_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDATE_MAKE.KeyDown
        ' Enter acts like Tab: Handled stops the key's default effect, and focus moves forward to
        ' the next tab stop, wrapping past the last control. The handlers below do the same for
        ' the other inputs.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtFIO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtFIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub TxtDOLGNOST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDOLGNOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtTELEFON_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTELEFON.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both start-date boxes.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_REFER_BEG.KeyDown, txtD_LOAD_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_LOAD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub


    ''' <summary>
    ''' Formats the date on leaving the box. The handler is raised by both txtD_REFER_BEG and
    ''' txtD_LOAD_BEG, but it always formats txtD_LOAD_BEG.
    ''' </summary>
    Private Sub txtD_REFER_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_REFER_BEG.LostFocus, txtD_LOAD_BEG.LostFocus
        Common.FormatInputDate(txtD_LOAD_BEG, True)
    End Sub

    ''' <summary>
    ''' Filters typed characters through Common.FiltrInputDate on each change. As with the LostFocus
    ''' handler, it always acts on txtD_LOAD_BEG.
    ''' </summary>
    Private Sub txtD_REFER_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtD_REFER_BEG.TextChanged, txtD_LOAD_BEG.TextChanged
        Common.FiltrInputDate(txtD_LOAD_BEG)
    End Sub

    ''' <summary>
    ''' The end date is formatted on leaving the box, in the same way as the start date.
    ''' </summary>
    Private Sub txtD_REFER_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_LOAD_END.LostFocus
        Common.FormatInputDate(txtD_LOAD_END, True)
    End Sub

    Private Sub txtD_REFER_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtD_LOAD_END.TextChanged
        Common.FiltrInputDate(txtD_LOAD_END)
    End Sub

    ''' <summary>
    ''' The generation date is formatted on leaving the box. Set_Find_Replace_StuctArray later uses
    ''' its text as typed.
    ''' </summary>
    Private Sub TxtDATE_MAKE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.LostFocus
        Common.FormatInputDate(TxtDATE_MAKE, True)
    End Sub

    Private Sub TxtDATE_MAKE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDATE_MAKE.TextChanged
        Common.FiltrInputDate(TxtDATE_MAKE)
    End Sub

    ''' <summary>
    ''' Searches the resident combo through ELSANOR.REFRESH.FindInCmb against DS_Residents, under
    ''' the "RESIDENT" key.
    ''' </summary>
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", DS_Residents)
    End Sub

    ''' <summary>
    ''' The settings and filter panels are disabled while the grid is reloaded, so the conditions
    ''' cannot change mid-query. Preview and Make are switched off and the counters cleared before
    ''' each selection.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        GbTuner.Enabled = False               'закроем панель настройки подстановки текста в шаблон уведомления
        GbUslOtbora.Enabled = False           'закроем панель условий отбора документов
        btnPreview.Enabled = False            'просмотр списка документов сформированных уведомлений
        btnMake.Enabled = False               'формирование выбранных строк подстановки в шаблон уведомления
        GridDocCount = 0
        LbCount.Text = ""                     'сколько строк согласно фильтру на соответствующей таблице
        LbNAMER.Text = ""                     'краткое имя резидента

        ' The grid is filled only when CheckUslOtbora accepts the filter. A click on btnSelect
        ' passes False to FillGrid, and any other sender routed to this handler passes True.
        If CheckUslOtbora() Then              'проверка условий отбора согласно фильтру
            If sender Is btnSelect Then
                FillGrid(False)                    'выбираем строки из базы данных согласно фильтру
            Else
                FillGrid(True)
            End If

        End If

        ' Both panels are switched back on whether or not the filter passed. Preview and Make are
        ' not re-enabled here.
        GbTuner.Enabled = True                          'включаем панель настройки подстановки текста в шаблон уведомления
        GbUslOtbora.Enabled = True                      'включаем панель условий отбора документов


    End Sub

#End Region

End Class
