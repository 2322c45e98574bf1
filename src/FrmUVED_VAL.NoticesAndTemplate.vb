Imports System.IO
Imports BCCAS.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports BCCAS
Imports System.Globalization.CultureInfo
Partial Public Class FrmUVED_VAL
    Inherits System.Windows.Forms.Form

#Region "Формирование уведомлений по выбранным строкам"


    Private Sub MakeUVED_VAL()

        ' Nothing happens while GridDocCount is 0.
        If GridDocCount > 0 Then

            Dim iOK As Integer = 0
            Dim iError As Integer = 0
            Dim iRowToRestoreFocus As Integer = 0

            'Проверяем наличие каталога для временных файлов
            If Common.gPathTemp.Trim().Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If

            LbNAMER.Visible = False
            ProgressBar1.Visible = True
            ProgressBar1.Value = 0
            ProgressBar1.Minimum = 0
            ProgressBar1.Maximum = GridDoc.ChosenRows.Count
            iOK = 0
            iError = 0
            ' This row is refocused after the run, because ChooseAllRows changes the selection.
            iRowToRestoreFocus = GridDoc.CurrentRowIndex

            ' The chosen rows are read before the current row is unchosen on the next line.
            Dim lstRows As List(Of DataGridViewRow) = GridDoc.ChosenRows
            Dim iRow As Integer = 0
            GridDoc.ChooseRow(GridDoc.CurrentRowIndex, False)
            While iRow < lstRows.Count
                ' Value is raised before each row is processed, so the counter shows "1 / N" while
                ' the first row runs.
                ProgressBar1.Value += 1
                LbCount.Text = ProgressBar1.Value.ToString() & " / " & ProgressBar1.Maximum.ToString
                ' DoEvents lets the progress bar and counter repaint between rows. Other form
                ' events can also run while the loop is active.
                System.Windows.Forms.Application.DoEvents()
                If (MakeUVED_VAL_SELECTED(lstRows(iRow).Index) = True) Then
                    iOK += 1
                Else
                    iError += 1
                    ' Cancel stops the remaining rows. They are counted neither as done nor as
                    ' failed.
                    If (MsgBox("Продолжить формирование уведомлений ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, Me.Text) <> MsgBoxResult.Ok) Then
                        Exit While
                    End If
                End If
                iRow += 1
            End While

            ProgressBar1.Value = 0
            ProgressBar1.Visible = False

            ' All rows are unchosen afterwards, including rows skipped after Cancel.
            GridDoc.ChooseAllRows(False)
            GridDoc.SetCurrentRow(iRowToRestoreFocus)
            LbNAMER.Visible = True


            Dim strMsg As String = ""
            If iOK = 0 Then
                strMsg = "Формирование Уведомлений о поступлении иностранной валюты не выполнено."
            Else
                strMsg = "Формирование Уведомлений о поступлении иностранной валюты выполнено." & vbCrLf & vbCrLf & "Успешно сформировано уведомлений: " & iOK.ToString
                If (iError > 0) Then
                    strMsg &= vbCrLf & "Не сформировано уведомлений из-за ошибок: " & iError.ToString
                End If

            End If

            Beep()
            MsgBox(strMsg, MsgBoxStyle.Information, Me.Text)

        End If

    End Sub


    'Функция формирования уведомления для указанной строки таблицы
    Private Function MakeUVED_VAL_SELECTED(ByVal intRowIndex As Integer) As Boolean

        ' Exit Function returns the function's own implicit value, which is False, not FnResult.
        ' Only the final Return passes FnResult, so every early exit reports failure whatever
        ' FnResult holds.
        Dim FnResult As Boolean = False
        Dim strName_Template As String = ""
        Dim strName_Msg As String = ""
        Dim strName_Msg_File As String = ""  'имя файла, получающего путь к каталогу писем и уведомлений
        Dim strTempFilePath_Msg As String = "" 'полный путь к файлу в каталоге временных файлов

        ' TxtTemplatePath must not be empty. Substring(Length - 1, 1) on an empty string throws,
        ' and this method does not check for it the way Preview does. Only one trailing backslash
        ' is stripped, so "C:\T\" becomes "C:\T\TEMPLATE_UVED_VAL_181I.DOC".
        Common.gPathTemplate = TxtTemplatePath.Text
        'Проверяем наличие слеша в конце строки
        If (Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\") Then
            'убираем слеш в конце строки
            Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
        End If

        strName_Template = Common.gPathTemplate & "\" & "TEMPLATE_UVED_VAL_181I.DOC"


        Try
            'Проверяем наличие файла шаблона письма
            If (System.IO.File.Exists(strName_Template) = False) Then
                FnResult = False
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbCrLf & strName_Template, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Function
            End If

        Catch ex As Exception
            FnResult = False
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbCrLf & strName_Template & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try

        'Проверяем наличие слеша в конце строки
        If (Common.gPathTemp.Substring(Common.gPathTemp.Length - 1, 1) = "\") Then
            'убираем слеш в конце строки
            Common.gPathTemp = Common.gPathTemp.Substring(0, Common.gPathTemp.Length - 1)
        End If

        'Формируем имя файла с уведомлением. 
        strName_Msg = MakeFileNameUVED(intRowIndex)  'Функция перенесена в модуль ModuleReestr
        strTempFilePath_Msg = Common.gPathTemp & "\" & strName_Msg
        ' Paths whose trimmed length is over 250 are cut to their first 250 characters. For
        ' example, a 260-character path loses its last 10 characters, which can include the
        ' extension.
        If (strTempFilePath_Msg.Trim().Length > 250) Then
            strTempFilePath_Msg = strTempFilePath_Msg.Substring(0, 250)
        End If

        Try
            'Удаляем предыдущую версию файла (если таковая имеется)
            Kill(strTempFilePath_Msg)
        Catch ex As Exception
            'В случае если документ открыт - будет ошибка, а нам это надо! ;)
        End Try

        Try
            'делаем копию шаблона
            FileCopy(strName_Template, strTempFilePath_Msg)
        Catch ex As Exception
            FnResult = False
            Beep()

            ' The destination still exists after a failed copy, so the likely cause is a previewed
            ' copy left open. The message then omits the exception text.
            If System.IO.File.Exists(strTempFilePath_Msg) Then
                MsgBox("Внимание!" & vbCrLf & "Возможно открыто уведомление на просмотр." & vbCrLf & vbCrLf & "Ошибка при копировании файла шаблона " & vbCrLf & strName_Template & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strTempFilePath_Msg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & strName_Template & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strTempFilePath_Msg & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            Exit Function
        End Try

        ' This must run before ReplaceInWordDocStruct, which reads aStructReplWord for this row.
        Set_Find_Replace_StuctArray(intRowIndex) 'Заменяемые элементы 

        ' This code treats a zero return from the VK calls as success and anything else as
        ' failure.
        If GALDELIX.ReplaceInWordDocStruct(strTempFilePath_Msg, aStructReplWord, True) = 0 Then

            If chkboxToPrint.Checked Then
                'Собираемся печатать только при наличии на форме отметки печатать файлы уведомлений.

                If GALDELIX.PrintWordDoc(strTempFilePath_Msg, True) = 0 Then
                    'отправили на печать
                Else
                    FnResult = False
                    Exit Function
                End If
            End If


            '----Блок переноса уведомления в каталог файлов уведомлений (файлы писем при этом не переносятся)-------
            If chkboxToFile.Checked Then

                Common.gPathLetters = TxtFilePath.Text  'см. описание рабочего каталога в Инструкции по работе с Реестром. 

                If (Common.gPathLetters.Substring(Common.gPathLetters.Length - 1, 1) = "\") Then
                    'убираем слеш в конце строки
                    Common.gPathLetters = Common.gPathLetters.Substring(0, Common.gPathLetters.Length - 1)
                End If


                strName_Msg_File = Common.gPathLetters & "\" & strName_Msg


                ' The copy is skipped when the output folder is the temp folder itself. It runs
                ' only for DOC output; PDF output is handled below.
                If (strTempFilePath_Msg.Trim() <> strName_Msg_File.Trim()) And rbtnDOC.Checked = True Then

                    Try
                        Try
                            'Удаляем предыдущую версию файла (если таковая имеется)
                            Kill(strName_Msg_File)
                        Catch ex As Exception
                            'В случае если документ открыт - будет ошибка, а нам это надо! ;)
                        End Try

                        FileCopy(strTempFilePath_Msg, strName_Msg_File)

                    Catch ex As Exception
                        FnResult = False
                        Beep()

                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbCrLf & strTempFilePath_Msg & _
                               vbCrLf & "в каталог для писем и уведомлений в файл " & vbCrLf & strName_Msg_File & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Function
                    End Try

                End If


                '============При конвертации - копируем только то, что проконвертировали====
                If rbtnPDF.Checked = True Then
                    Dim strName_Msg_File_PDF As String = strName_Msg_File.Trim
                    'Формируем имя файла с уведомлением. 
                    strName_Msg_File_PDF = strName_Msg_File_PDF.Replace(".DOC", ".PDF")
                    ' A failed PDF export shows a message and fails the row before logging.
                    If GALDELIX.ExportWordDocToPDF(strTempFilePath_Msg, True, strName_Msg_File_PDF) <> 0 Then
                        MsgBox("Ошибка при копировании из каталога временных файлов файла " & vbCrLf & strTempFilePath_Msg & _
                               vbCrLf & "в каталог для писем и уведомлений в файл " & vbCrLf & strName_Msg_File_PDF, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        FnResult = False
                        Exit Function
                    End If
                End If
                '=============================================================================

            End If

            If chkboxToLog.Checked Then
                ' strName_Msg_File is set only when saving to file is on. With saving off, an
                ' empty path is passed to WriteToLog.
                Dim strName_Msg_File_Temp As String = strName_Msg_File.Trim
                'Формируем имя файла с уведомлением. 
                If rbtnPDF.Checked = True Then
                    strName_Msg_File_Temp = strName_Msg_File_Temp.Replace(".DOC", ".PDF")
                End If

                'Сохраняем расположение файла в базе. ----------------------------
                If (WriteToLog(intRowIndex, strName_Msg_File_Temp.Trim()) <> 0) Then
                    FnResult = False
                    Exit Function
                End If
                GridDoc.Rows(intRowIndex).Cells("DATE_MAKE").Value = Date.Now
            End If

        Else
            FnResult = False
            Exit Function

        End If

        ' This point is reached only when every requested step succeeded. All early exits leave
        ' the filled copy in the temp folder.
        Try
            'Удаляем временный файл уведомления
            ' A DOC letter written straight into the temp folder is that file, so it is kept.
            If rbtnDOC.Checked = False OrElse strTempFilePath_Msg.Trim() <> strName_Msg_File.Trim() Then Kill(strTempFilePath_Msg)
        Catch ex As Exception
            'В случае если документ открыт - будет ошибка, а нам это надо! ;)
        End Try

        FnResult = True

EndFn:

        Return FnResult

    End Function


#End Region


''' <summary>
''' Disables the same four group boxes that SetFormEnabled turns back on.
''' </summary>
Private Sub SetFormDisabled()
    GbTuner.Enabled = False
    GbUslOtbora.Enabled = False
    GbContent.Enabled = False
    GBTypeDoing.Enabled = False
End Sub

Private Sub SetFormEnabled()
    GbTuner.Enabled = True
    GbUslOtbora.Enabled = True
    GbContent.Enabled = True
    GBTypeDoing.Enabled = True
End Sub


'Просмотреть редактируемые документ, действия не более Печати, ничего сохранять в базе(кроме даты создания уведомления?) НЕ НАДО.
Private Sub Preview()
    If GridDoc.CurrentRowIndex >= 0 Then

        Dim strName_Template As String = ""
        Dim strName_Msg As String = ""

        ' This check guards the Substring below, which throws on an empty path.
        If TxtTemplatePath.Text.Trim().Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderTemplateBrowser.Focus()
            Exit Sub
        End If


        Common.gPathTemplate = TxtTemplatePath.Text
        'Проверяем наличие слеша в конце строки
        If (Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\") Then
            'убираем слеш в конце строки
            Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
        End If

        'Формируем имя файла с шаблоном уведомления. 
        strName_Template = Common.gPathTemplate & "\" & "TEMPLATE_UVED_VAL_181I.DOC"


        Try
            'Проверяем наличие файла шаблона уведомления
            If (System.IO.File.Exists(strName_Template) = False) Then
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbCrLf & strName_Template, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex2 As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbCrLf & strName_Template & vbCrLf & ex2.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        'Проверяем наличие каталога для временных файлов
        If Common.gPathTemp.Trim().Length = 0 Then
            Beep()
            MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If

        'Проверяем наличие слеша в конце строки
        If (Common.gPathTemp.Substring(Common.gPathTemp.Length - 1, 1) = "\") Then
            'убираем слеш в конце строки
            Common.gPathTemp = Common.gPathTemp.Substring(0, Common.gPathTemp.Length - 1)
        End If

        '---Работаем с временными файлами в для просмотра в подкаталоге _Preview---
        Try
            'Проверяем наличие каталога для временных файлов
            If (Directory.Exists(Common.gPathTemp + "\_Preview") = False) Then
                ' Previews go to a _Preview subfolder. This keeps a preview file apart from the
                ' same-named file that notification generation creates and deletes in the temp
                ' root.
                Directory.CreateDirectory(Common.gPathTemp + "\_Preview")
            End If
        Catch ex As Exception
            'Не получилось создать каталог _Preview - подставим вместо него self-путь.
        End Try

        If (Directory.Exists(Common.gPathTemp + "\_Preview") = True) Then
            ' strDirPreview is a form field. It keeps any earlier value when the subfolder is
            ' missing now.
            strDirPreview = Common.gPathTemp + "\_Preview"
        End If

        ' The temp root is used only while strDirPreview is empty. IIf evaluates both arguments
        ' and returns an Object, which is converted to String.
        Dim strTempPPath As String = IIf(strDirPreview.Trim().Length > 0, strDirPreview, Common.gPathTemp)
        '---Конец блока работы с временными файлами в для просмотра в подкаталоге _Preview---


        'Формируем имя файла с уведомлением. 
        strName_Msg = MakeFileNameUVED(GridDoc.CurrentRowIndex)
        ' Unlike notification generation, this path is not cut to 250 characters.
        strName_Msg = strTempPPath & "\" & strName_Msg

        Try
            'Удаляем предыдущую версию файла (если таковая имеется)
            Kill(strName_Msg)
        Catch ex As Exception
            'В случае если документ открыт - будет ошибка, а нам это надо! ;)
        End Try


        Try
            'делаем копию шаблона
            FileCopy(strName_Template, strName_Msg)
        Catch ex As Exception
            Beep()
            If System.IO.File.Exists(strName_Msg) Then
                MsgBox("Внимание! Возможно уведомление уже открыто на просмотр." & vbCrLf & vbCrLf & "Ошибка при копировании файла шаблона " & vbCrLf & strName_Template & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strName_Msg, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & strName_Template & vbCrLf & "в каталог для временных файлов в файл " & vbCrLf & strName_Msg & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            End If
            Exit Sub
        End Try


        ' Preview uses the same replacement list as generation, so the preview shows the same text
        ' as the produced notification.
        Set_Find_Replace_StuctArray(GridDoc.CurrentRowIndex)

        If GALDELIX.ReplaceInWordDocStruct(strName_Msg, aStructReplWord, True) = 0 Then

            'Показать подготовленный документ на просмотр!
            VK.ShowByViewerFromReestr(strName_Msg, Me.Handle, False)

        End If

    End If

End Sub

Private Sub Set_Find_Replace_StuctArray(ByVal intRowIndex As Integer)

    Dim strTELEX As String = ""   'телекс, признак терробанка и самого БВЦБ
    Dim strNPP As String = ""   'номер платежного документа
    Dim strVALP As String = ""  'цифровой код валюты операции
    Dim strKOD_LAT As String = ""  'буквенный код валюты операции
    Dim strSUMP As String = ""   'сумма в валюте операции 
    Dim strSumPrinScriptum As String = "" 'сумма - прописью

    Dim strNAMER As String = "" 'наименование ЮЛ
    Dim strNAMER_S As String = "" 'наименование ЮЛ
    Dim strN_SCHET As String = ""  'номер счета клиента в БВЦБ
    Dim strKODOP As String = ""  'код банковской операции (CHARACTER 5)
    Dim strINN As String = ""  'ИНН клиента
    Dim strKPP As String = ""  'КПП клиента
    Dim strPOST_ADRESS As String = ""  'Почтовый адрес получателя денежных средств
    Dim strSERVICE_OFFICE As String = "" 'Поле DEP, зачисление производит ОО ЦАБР (если не пусто)
    Dim strNAMEP As String = ""   'наименование компании-нерезидента
    Dim strKODS As String = ""    'код страны
    Dim strD_REFER As String = ""    'дата платежного поручения
    Dim strN_REFER As String = ""    'номер платежного поручения
    Dim strN_PPORUCH As String = ""  'номер платежного поручения из выписки PAYORDER (CHARACTER)
    Dim dtD_15 As Date 'Дата уведомления + 15 рабочих дней.
    Dim strD_15 As String = "" 'Дата уведомления + 15 рабочих дней.



    aStructReplWord = New [GLOBAL].StructReplWord(0) {}

    ' FormattedValue takes the text as the grid displays it, so the grid's display formats go
    ' straight into the document.
    strTELEX = GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString().Trim
    strNPP = GridDoc.Rows(intRowIndex).Cells("NPP").FormattedValue.ToString().Trim
    strNAMER_S = GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString().Trim
    strNAMER = GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString().Trim
    strVALP = GridDoc.Rows(intRowIndex).Cells("VALP").FormattedValue.ToString().Trim
    strKOD_LAT = GridDoc.Rows(intRowIndex).Cells("KOD_LAT").FormattedValue.ToString().Trim
    strSUMP = GridDoc.Rows(intRowIndex).Cells("SUMP").FormattedValue.ToString().Trim
    strN_SCHET = GridDoc.Rows(intRowIndex).Cells("N_SCHET").FormattedValue.ToString().Trim
    strKODOP = GridDoc.Rows(intRowIndex).Cells("KODOP").FormattedValue.ToString().Trim

    ' SUMP is parsed from its displayed text with the current culture. An empty or non-numeric
    ' cell makes Convert.ToDecimal throw, and nothing here or in the callers at this point catches
    ' it.
    strSumPrinScriptum = VK.NumberToTextVal(Convert.ToDouble(Convert.ToDecimal(GridDoc.Rows(intRowIndex).Cells("SUMP").FormattedValue.ToString().Trim)))

    strINN = GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString().Trim
    strKPP = GridDoc.Rows(intRowIndex).Cells("KPP").FormattedValue.ToString().Trim
    strPOST_ADRESS = GridDoc.Rows(intRowIndex).Cells("POST_ADRESS").FormattedValue.ToString().Trim

    strSERVICE_OFFICE = GridDoc.Rows(intRowIndex).Cells("SERVICE_OFFICE").FormattedValue.ToString().Trim
    strNAMEP = GridDoc.Rows(intRowIndex).Cells("NAMEP").FormattedValue.ToString().Trim
    strKODS = GridDoc.Rows(intRowIndex).Cells("KODS").FormattedValue.ToString().Trim
    strD_REFER = GridDoc.Rows(intRowIndex).Cells("D_REFER").FormattedValue.ToString().Trim
    strN_REFER = GridDoc.Rows(intRowIndex).Cells("N_REFER").FormattedValue.ToString().Trim
    strN_PPORUCH = GridDoc.Rows(intRowIndex).Cells("N_PLAT").FormattedValue.ToString().Trim

    'готовим данные и заполняем ими структуру перед заменой в шаблоне.
    If CALC_D_CHECK(GridDoc.Rows(intRowIndex).Cells("D_REFER").FormattedValue.ToString().Trim, dtD_15) = True Then
        strD_15 = Common.FormatDateForDDdotMMdotYYYY(dtD_15)
    Else
        strD_15 = "??.??.????"
    End If

    aStructReplWord = New [GLOBAL].StructReplWord(0) {}

    ' Only this final 31-element array (indices 0 to 29 filled, 30 left empty) is used. The earlier allocations are
    ' replaced.
    aStructReplWord = New [GLOBAL].StructReplWord(30) {}

    ' Each FindString must match the template text exactly, including brackets and letters such as
    ' "ё" in "[номер счёта]".
    aStructReplWord(0).FindString = "[полное наименование банка]"
    aStructReplWord(0).ReplString = Common.gBankName.Trim()

    aStructReplWord(1).FindString = "[краткое наименование банка]"
    aStructReplWord(1).ReplString = Common.gBankName_S.Trim()

    aStructReplWord(2).FindString = "[международное наименование банка]"
    aStructReplWord(2).ReplString = Common.gBankName_F.Trim()

    aStructReplWord(3).FindString = "[обслуживающий офис банка]"
    aStructReplWord(3).ReplString = strSERVICE_OFFICE

    aStructReplWord(4).FindString = "[юридический адрес банка]"
    aStructReplWord(4).ReplString = Common.gBankAdres.Trim()

    aStructReplWord(5).FindString = "[почтовый адрес банка]"
    aStructReplWord(5).ReplString = Common.gBankPostAdres.Trim()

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
    aStructReplWord(11).ReplString = strPOST_ADRESS

    aStructReplWord(12).FindString = "[дата платежа]"
    aStructReplWord(12).ReplString = strD_REFER

    aStructReplWord(13).FindString = "[номер референса]"
    aStructReplWord(13).ReplString = strN_REFER

    aStructReplWord(14).FindString = "[номер платежа]"
    aStructReplWord(14).ReplString = strNPP

    aStructReplWord(15).FindString = "[цифровой код валюты]"
    aStructReplWord(15).ReplString = strVALP

    aStructReplWord(16).FindString = "[буквенный код валюты]"
    aStructReplWord(16).ReplString = strKOD_LAT

    aStructReplWord(17).FindString = "[сумма платежа цифрами]"
    aStructReplWord(17).ReplString = strSUMP

    aStructReplWord(18).FindString = "[сумма платежа прописью]"
    aStructReplWord(18).ReplString = strSumPrinScriptum

    aStructReplWord(19).FindString = "[номер счёта]"
    aStructReplWord(19).ReplString = strN_SCHET


    aStructReplWord(20).FindString = "[код вида валютной операции]"
    aStructReplWord(20).ReplString = strKODOP

    aStructReplWord(21).FindString = "[дата платежа + 15 рабочих дней]"
    aStructReplWord(21).ReplString = strD_15

    aStructReplWord(22).FindString = "[номер платежного поручения]"
    aStructReplWord(22).ReplString = strN_PPORUCH

    aStructReplWord(23).FindString = "[наименование компании-нерезидента]"
    aStructReplWord(23).ReplString = strNAMEP

    aStructReplWord(24).FindString = "[код страны компании-нерезидента]"
    aStructReplWord(24).ReplString = strKODS

    aStructReplWord(25).FindString = "[ответственное лицо, сформировавшее уведомление]"
    aStructReplWord(25).ReplString = TxtFIO.Text.Trim()

    aStructReplWord(26).FindString = "[должность ответственного лица, сформировавшего уведомление]"
    aStructReplWord(26).ReplString = TxtDOLGNOST.Text.Trim()

    aStructReplWord(27).FindString = "[дата формирования уведомления]"
    ' This is the text typed on the form, not the DATE_MAKE cell that logging sets.
    aStructReplWord(27).ReplString = TxtDATE_MAKE.Text.Trim()

    aStructReplWord(28).FindString = "[текущая дата]"
    ' The date is written with a two-digit day and month and a four-digit year.
    aStructReplWord(28).ReplString = Format(Common.gBaseDate, "dd.MM.yyyy")

    aStructReplWord(29).FindString = "[контактный телефон]"
    aStructReplWord(29).ReplString = txtTELEFON.Text.Trim()


End Sub

Private Sub TunerTemplate()

    'Настроить шаблон уведомления. По сути - просмотр в любой программе.
    Dim strName_Template As String = ""

    ' An empty TxtTemplatePath makes the Substring below throw, because nothing checks for it
    ' here.
    Common.gPathTemplate = TxtTemplatePath.Text
    'Проверяем наличие слеша в конце строки
    If (Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\") Then
        'убираем слеш в конце строки
        Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
    End If
    strName_Template = Common.gPathTemplate & "\" & "TEMPLATE_UVED_VAL_181I.DOC"

    Try
        'Проверяем наличие файла шаблона письма
        If (System.IO.File.Exists(strName_Template) = False) Then
            Beep()
            MsgBox("Не найден файл с шаблоном уведомления:" & vbCrLf & strName_Template, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If
    Catch ex As Exception
        Beep()
        MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbCrLf & strName_Template & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        Exit Sub
    End Try

    ' This opens the template itself, not a copy. Changes saved in the viewer affect every later
    ' notification.
    VK.ShowByViewerFromReestr(strName_Template, Me.Handle, False)

End Sub

Private Sub RestoreTemplate()

    'Восстановить шаблон из резервной копии.
    Dim strName_Template As String = ""
    Dim strName_Backup As String = ""

    ' The backup is looked for in the application folder, not in the template folder.
    strName_Backup = Common.gAppBCCASPath & "\" & "TEMPLATE_UVED_VAL_181I.BAC"

    Try
        'Проверяем наличие файла резервной копии шаблона письма
        If (System.IO.File.Exists(strName_Backup) = False) Then
            Beep()
            MsgBox("Не найден файл с резерной копией шаблона уведомления:" & vbCrLf & strName_Backup, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If
    Catch ex As Exception
        Beep()
        MsgBox("Ошибка при поиске файла с резерной копией шаблона уведомления:" & vbCrLf & strName_Backup & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        Exit Sub
    End Try

    ' Unlike the other methods, the path is trimmed here before the trailing backslash is checked.
    Common.gPathTemplate = TxtTemplatePath.Text.Trim()
    'Проверяем наличие слеша в конце строки
    If (Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\") Then
        'убираем слеш в конце строки
        Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
    End If
    strName_Template = Common.gPathTemplate & "\" & "TEMPLATE_UVED_VAL_181I.DOC"


    ' Confirmation is asked only when the template exists. If the existence check throws,
    ' replacement goes ahead without asking.
    Try
        'Проверяем наличие файла шаблона письма, запрашиваем подтверждение на его замену.
        If (System.IO.File.Exists(strName_Template)) Then
            Beep()
            If (MsgBox("Существующий шаблон уведомления:" & vbCrLf & strName_Template & vbCrLf & "будет заменён резерной копией шаблона уведомления:" & vbCrLf & strName_Backup & vbCrLf & vbCrLf & "Выполнить замену ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Запрос на подтверждение выполнения операции") <> MsgBoxResult.Ok) Then
                Exit Sub
            End If
        End If
    Catch ex As Exception
        'не будем заплетать ноги на старом шаблоне, его возможно и нет.
    End Try


    ' If deletion fails, FileCopy below replaces the file. If the template is open, the copy fails
    ' and the error is shown.
    Try
        'Удаляем старый шаблон (если таковой имеется)
        Kill(strName_Template)
    Catch ex As Exception
        'Если удаление не проходит - это достигается позднее копированием с заменой.
    End Try

    Try
        'делаем копию бэкапа
        FileCopy(strName_Backup, strName_Template)
    Catch ex As Exception
        Beep()
        MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & strName_Backup & vbCrLf & "в файл " & vbCrLf & strName_Template & vbCrLf & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        Exit Sub
    End Try

    MsgBox("Шаблон уведомления восстановлен из резервной копии.", MsgBoxStyle.Information, Me.Text)

End Sub

Private Sub BtnFolderBrowser_Click(sender As System.Object, e As System.EventArgs) Handles BtnFolderBrowser.Click

    Dim strFilePath As String = TxtFilePath.Text.Trim()
    If strFilePath.Length > 0 Then
        If (strFilePath.Substring(strFilePath.Length - 1, 1) = "\") Then
            'Проверяем наличие слеша в конце строки и если он есть - то убираем его слеш в конце строки.
            strFilePath = strFilePath.Substring(0, strFilePath.Length - 1)
        End If
        Try
            ' The start folder is set only when Dir finds the directory. Errors such as an invalid
            ' path are ignored, and the dialog opens at its default.
            If (Dir(strFilePath, FileAttribute.Directory).Trim().Length <> 0) Then
                'Устанавливаем начальный путь, если найден непустой каталог с таким именем.
                FolderBrowserDialog1.SelectedPath = strFilePath
            End If
        Catch ex As Exception

        End Try
    End If

    If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
        TxtFilePath.Text = FolderBrowserDialog1.SelectedPath
    End If
    FolderBrowserDialog1.Dispose()

End Sub


Private Sub btnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect.Click

    'Заполнение реестра подготовленных уведомлений из ранее сформированных и сохраненных
    GbTuner.Enabled = False
    GbUslOtbora.Enabled = False
    btnPreview.Enabled = False
    btnMake.Enabled = False

    ' With GridDocCount at 0, MakeUVED_VAL does nothing until the grid is filled again.
    GridDocCount = 0
    LbCount.Text = ""
    LbNAMER.Text = ""

    If CheckUslOtbora() Then
        ' Any sender other than btnSelect fills the grid for the full period.
        If sender Is btnSelect Then
            FillGrid(False) 'Заполнить грид за ВЫБРАННЫЙ период
        Else
            FillGrid(True) 'Заполнить грид за Полный период
        End If
    End If

    ' Only the two group boxes are re-enabled here. btnPreview and btnMake stay disabled.
    GbTuner.Enabled = True
    GbUslOtbora.Enabled = True

End Sub

End Class
