' Handles requests for information about compliance with the payment procedure for natural gas
' supply on this contract form: checking compliance, creating a request with its electronic
' messages, deleting a request, and exporting or viewing its stored documents. Creating a request
' first inserts a database row to get its sequence number (NPP). It then builds the XML message,
' an optional extra XML and a PDF in temp files, and stores their bytes in that row. Any failure
' after the insert deletes the row again. Stored documents come back from U172GetRequestDocuments
' as a list ordered XML, PDF, then the optional extra XML, and the export and view handlers read
' them by position.
Imports System.IO
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Convert
Imports BCCAS.Security
Imports BCCAS.Message
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class FrmUK_Contract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the row is inserted, every file is generated and the file bytes are
    ''' saved; on every False path after the insert the row is deleted so no half-filled request
    ''' remains. info_result is passed to both the insert and the printed form.
    ''' </summary>
    Private Function U172CreateRequest(ByVal info_result As Integer) As Boolean
        ' -1 means no row has been inserted yet, so the Catch block knows whether there is
        ' anything to delete.
        Dim nRequestNPP As Integer = -1
        Try
            Cursor = Cursors.WaitCursor
            ' The tab stays disabled for the whole operation and is re-enabled in Finally,
            ' including on the early Return paths.
            tab172U.Enabled = False

            'достаем номер запроса из БД
            Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.U172_INFO_INSERT", CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", _resident_id)
                .AddWithValue("@PS_ID", _ps_id)
                .AddWithValue("@INFO_DATE", gBaseDate)
                .AddWithValue("@INFO_RESULT", info_result)
                ' The procedure returns the new request's NPP here; it keys the XML, the PDF, the
                ' update and any rollback delete.
                .Add("@NPP", SqlDbType.Int).Direction = ParameterDirection.Output
            End With

            Dim result As ExecuteInfo = Sql.ExecuteCommand(cmd)
            ' Either a failed execution or a nonzero procedure return value counts as failure;
            ' each known return value maps to its own message, for example an existing request or
            ' a request already made for the base date.
            If result.Status <> 0 Or result.ReturnValue <> 0 Then
                Select Case result.ReturnValue
                    Case 5
                        Message.Error("Запрос на предоставление сведений уже создан.", "Сформируйте ЭС с информацией о соблюдении порядка оплаты поставки природного газа или удалите существующий запрос.", "Формирование запроса")
                    Case 6
                        Message.Error("Запрос на предоставление сведений доступен только УК с кодом вида контракта 1 или 9.", "")
                    Case 7
                        Message.Error("Запрос на предоставление сведений от " & Format(gBaseDate, "dd.MM.yyyy") & " уже создан.", "Для повторного формирования запроса удалите существующий запрос.", "Формирование запроса")
                    Case 10
                        Message.Error("Ошибка при создании запроса на предоставление сведений.", "")
                    Case Else
                        Message.Error("Ошибка при создании запроса на предоставление сведений." & If(result.Error Is Nothing, "", vbCrLf & result.Error.Message), "")
                End Select
                Return False
            End If
            ' The Catch block can roll back from this point, because nRequestNPP now holds the
            ' inserted row's number.
            nRequestNPP = CInt(cmd.Parameters("@NPP").Value)

            '---формируем ВБК----
            Dim aUKNumWithoutDop As String = tbN_UK.Text + "/" + tbRegN1.Text.Trim + "/" + tbRegN2.Text.Trim + "/" + cmbContractCode.Text.Substring(0, 1) + "/" + cmbPR_RES.Text.Substring(0, 1)
            ' The file name is cut from fixed positions, so it needs segments of 8, 4, 4, 1 and 1
            ' characters. For example "12345678/0001/0002/1/2" with bank number "1234/0001" gives
            ' "VBK12345678_0001_0002_1_2_1234_0001". Shorter input throws
            ' ArgumentOutOfRangeException, which the Catch block handles by deleting the request.
            Dim sFileNameWithoutExt As String = "VBK" + aUKNumWithoutDop.Substring(0, 8) + "_" + aUKNumWithoutDop.Substring(9, 4) + "_" + aUKNumWithoutDop.Substring(14, 4) + "_" + aUKNumWithoutDop.Substring(19, 1) + "_" + aUKNumWithoutDop.Substring(21, 1) + "_" + gBankRegNumber.Substring(0, 4) + "_" + gBankRegNumber.Substring(5, 4)

            ' Only the temp path is taken here; the XML writer is given its directory and file
            ' name separately.
            Dim sVBKXmlPath As String = SpecialDirectory.CreateTempFile(sFileNameWithoutExt + ".xml")
            If Make_XML_VBK_KONTRAKT_181I(aUKNumWithoutDop, _resident_id, _ps_id, Path.GetDirectoryName(sVBKXmlPath), Path.GetFileName(sVBKXmlPath), Now, constant.LowType.None, "", nRequestNPP) <> 0 Then
                Message.Error("Ошибка при формировании электронного сообщения.", "")
                U172DeleteRequest(nRequestNPP)
                Return False
            End If
            '--------------------
            '---формируем дополнительную ВБК----
            Dim dopPacketName As String = ""
            Dim dopPacketPath As String = ""
            ' The extra XML is built only when the base date is on or after the fixed cutoff; the
            ' same test is repeated at the update, and both must agree, because dopPacketPath is
            ' filled only inside this branch.
            If Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.02.2024") Then
                If Make_XML_172U(aUKNumWithoutDop, _resident_id, _ps_id, Now, nRequestNPP, dopPacketName, dopPacketPath) <> 0 Then
                    Message.Error("Ошибка при формировании дополнительного электронного сообщения.", "")
                    U172DeleteRequest(nRequestNPP)
                    Return False
                End If
            End If
            '--------------------

            '---формируем pdf----
            Dim sVBKPdfPath As String = SpecialDirectory.CreateTempFile(sFileNameWithoutExt + ".pdf")
            ' The report receives the temp PDF path without its extension plus the "PDF" format;
            ' the later ReadAllBytes on sVBKPdfPath expects the printed file at that exact path.
            FrmReportViewer.Print_VBK_CONTRAKT_181I_172U(
                2,
                _resident_id.ToString,
                _ps_id.ToString,
                Path.GetDirectoryName(sVBKPdfPath).TrimEnd("\"c) + "\" + Path.GetFileNameWithoutExtension(sVBKPdfPath),
                "PDF",
                nRequestNPP,
                aUKNumWithoutDop,
                Format(gBaseDate, "dd.MM.yyyy"),
                info_result,
                1,
                False)
            '--------------------

            cmd.CommandText = "dbo.U172_INFO_UPDATE"
            ' The same command object is reused for the update, so the insert's parameters must be
            ' cleared first.
            cmd.Parameters.Clear()
            With cmd.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@NPP", nRequestNPP)
                .AddWithValue("@ES_XML", System.IO.File.ReadAllBytes(sVBKXmlPath))
                .AddWithValue("@ES_PDF", System.IO.File.ReadAllBytes(sVBKPdfPath))

                ' Without this matching condition an empty dopPacketPath would be read and throw.
                If Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= Common.FormatDateForEqual("01.02.2024") Then
                    .AddWithValue("@ES_XML_DOP", System.IO.File.ReadAllBytes(dopPacketPath))
                    .AddWithValue("@ES_XML_DOP_FILENAME", dopPacketName)
                End If
            End With

            result = Sql.ExecuteCommand(cmd)
            If result.Status <> 0 Or result.ReturnValue <> 0 Then
                Select Case result.ReturnValue
                    Case 5
                        Message.Error("Запрос на предоставление сведений не найден.", "")
                    Case 10
                        Message.Error("Ошибка при добавлении данных файлов ЭС.", "")

                    Case 15
                        Message.Error("Cформированное по данному запросу ЭС включено в архив для отправки в ФТС России.", "")

                    Case Else
                        Message.Error("Ошибка при добавлении информации файлов ЭС." & If(result.Error Is Nothing, "", vbCrLf & result.Error.Message), "")
                End Select
                ' An update failure also discards the inserted row, so a failed attempt leaves no
                ' request without documents.
                U172DeleteRequest(nRequestNPP)
                Return False
            End If

            Information("Запрос на предоставление сведений сформирован.",
                        "Для передачи Клиенту Банку печатной формы (PDF-файл) Информации о соблюдении требований и ЭС (XML-файлы) воспользуйтесь пунктом контекстного меню ""Сформировать документы для Клиента Банка""." & vbCrLf & vbCrLf & "Для формирования и отправки в ФТС России ЭС с информацией о соблюдении порядка оплаты поставки природного газа воспользуйтесь соответствующими пунктами меню в разделе ""Обмен с ФТС / ФНС России -> Представление в ФТС России информации о соблюдении порядка оплаты поставки природного газа"".",
                        "Запрос на предоставление сведений")

            Return True

        Catch ex As Exception
            ' An exception before the insert leaves nRequestNPP at -1, so nothing is deleted.
            Message.Error("Ошибка при формировании запроса на предоставление сведений.", ex, Text)
            If nRequestNPP <> -1 Then
                U172DeleteRequest(nRequestNPP)
            End If
            Return False
        Finally
            Cursor = Cursors.Default
            tab172U.Enabled = True
        End Try
    End Function

    ''' <summary>
    ''' The result combo must have a selection text; index 1 is sent as 1 and any other index as 0,
    ''' matching how btnU172Check_Click sets index 1 for compliant and index 2 for not compliant.
    ''' </summary>
    Private Sub btnU172CreateRequest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnU172CreateRequest.Click
        If cmbU172InfoResult.Text.Length = 0 Then
            Information("Укажите результат проверки соблюдения порядка оплаты природного газа.", "Формирование запроса")
            cmbU172InfoResult.Focus()
            Return
        End If

        If Question("Сформировать запрос на предоставление сведений о соблюдении порядка оплаты природного газа с результатом проверки """ + cmbU172InfoResult.Text.ToUpper + """?", "Формирование запроса", True) = Windows.Forms.DialogResult.Yes Then
            If U172CreateRequest(If(cmbU172InfoResult.SelectedIndex = 1, 1, 0)) Then
                ' The grid is reloaded only after a fully successful creation.
                ReadU172()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Shows its own success message, so during a rollback from U172CreateRequest the user also
    ''' sees the deletion notice after the error. Returns False with a specific message for each
    ''' known return value.
    ''' </summary>
    Private Function U172DeleteRequest(ByVal npp As Integer) As Boolean
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.U172_INFO_DELETE", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@NPP", npp)
        End With

        Dim result As ExecuteInfo = Sql.ExecuteCommand(cmd)
        If result.Status <> 0 Or result.ReturnValue <> 0 Then
            Select Case result.ReturnValue
                Case 5 : Message.Error("Запрос на предоставление сведений не найден.", "")
                Case 10 : Message.Error("Ошибка при удалении запроса на предоставление сведений.", "")

                Case 15
                    Message.Error("Cформированное по данному запросу ЭС включено в архив для отправки в ФТС России.", "")

                Case Else
                    Message.Error("Ошибка при удалении запроса на предоставление сведений." & If(result.Error Is Nothing, "", vbCrLf & result.Error.Message), "")
            End Select
            Return False
        Else
            Information("Запрос на предоставление сведений удален.", "")
            Return True
        End If
    End Function

    ''' <summary>
    ''' The compliance check only fills the form; it stores nothing and does not create a request.
    ''' </summary>
    Private Sub btnU172Check_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnU172Check.Click
        '---Зполняем инфу проверки----
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.U172_INFO_CHECK_COMPLIANCE", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
            ' An empty start-date box is sent as DBNull, leaving the start of the checked period
            ' to the procedure.
            .AddWithValue("@D_BEG", If(tbU172D_BEG.Text.Length > 0, CObj([Date].FromString(tbU172D_BEG.Text, "dd.MM.yyyy")), DBNull.Value))

            .Add("@INFO_RESULT", SqlDbType.Int).Direction = ParameterDirection.Output
            ' Size -1 declares nvarchar(max), so the details text is not truncated.
            .Add("@INFO_RESULT_DETAILS", SqlDbType.NVarChar, -1).Direction = ParameterDirection.Output
        End With

        Dim result As ExecuteInfo = Sql.ExecuteCommand(cmd)
        ' Only the execution status is checked here, not the procedure's return value.
        If result.Status <> 0 Then
            Message.Error("Ошибка при проверке соблюдения порядка оплаты природного газа." & If(result.Error Is Nothing, "", vbCrLf & result.Error.Message), "")
            Return
        End If
        Dim info_result As Integer = CInt(cmd.Parameters("@INFO_RESULT").Value)
        Dim info_result_details As String = cmd.Parameters("@INFO_RESULT_DETAILS").Value.ToString
        ' The details text is kept in the button's Tag for btnU172CheckInfo_Click and is replaced
        ' on each check.
        btnU172CheckInfo.Tag = info_result_details

        ' A result of 1 selects "compliant" at index 1; any other value selects index 2.
        cmbU172InfoResult.SelectedIndex = If(info_result = 1, 1, 2)
        Information("Проверка выполнена.", "Результат проверки соблюдения порядка оплаты природного газа:" & vbCrLf & "ТРЕБОВАНИЯ " & If(info_result = 1, "СОБЛЮДЕНЫ", "НЕ СОБЛЮДЕНЫ") & ".", Me.Text)
        btnU172CheckInfo.Visible = True

    End Sub

    ''' <summary>
    ''' The Tag stays Nothing until a check has run, and then nothing is shown.
    ''' </summary>
    Private Sub btnU172CheckInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnU172CheckInfo.Click
        If btnU172CheckInfo.Tag IsNot Nothing Then
            Information(btnU172CheckInfo.Tag.ToString(), "Проверка соблюдения порядка оплаты природного газа")
        End If
    End Sub

    ''' <summary>
    ''' A request whose message already has an archive file name is not deleted. DBNull converts to
    ''' an empty string, so only a real name blocks the deletion.
    ''' </summary>
    Private Sub mnuRequestDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRequestDelete.Click
        If gridU172Info.CurrentRow Is Nothing Then
            Return
        End If

        'проверяем наличие файла ЭС в архиве для отправки в ФТС России
        If gridU172Info.CurrentRow.Cells("U172_ARJFILENAME").Value.ToString.Length > 0 Then
            Message.Information("Удаление запроса прервано." & vbCrLf & "Cформированное по данному запросу ЭС включено в архив для отправки в ФТС России.", "")
            Return
        End If

        ' After confirmation the grid is reloaded only when the deletion succeeded.
        If Question("Если по данному запросу уже сформировано ЭС, после удаления запроса добавление сформированного ЭС в архив для отправки в ФТС России будет недоступно.", "Удалить запрос на предоставление сведений?", "Удаление запроса", True) = Windows.Forms.DialogResult.Yes Then
            If U172DeleteRequest(CInt(gridU172Info.CurrentRow.Cells("NPP").Value)) Then
                ReadU172()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns an empty list on error or when no row matches, two arrays (XML, PDF) normally, and
    ''' three when the extra XML exists. sNameDopFile is set only in that last case.
    ''' </summary>
    Private Function U172GetRequestDocuments(ByVal npp As Integer, Optional ByRef sNameDopFile As String = "") As List(Of Byte())
        Dim ret As New List(Of Byte())
        Try
            Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.U172_INFO_SELECT_BY_ID", CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID", _resident_id)
                .AddWithValue("@PS_ID", _ps_id)
                .AddWithValue("@NPP", npp)
            End With

            Dim result As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
            If result.Status <> 0 Then
                Message.Error("Произошла ошибка при считывании данных запроса из БД.", result.Error, Me.Text)
                Return ret
            End If

            ' Only the first row is read; the procedure is expected to return at most one row per
            ' NPP.
            If result.DT.Rows.Count > 0 Then
                ret.Add(CType(result.DT.Rows(0)("ES_XML"), Byte()))
                ret.Add(CType(result.DT.Rows(0)("ES_PDF"), Byte()))
                ' A NULL extra XML means the request was created before the cutoff date, so the
                ' list stays at two items.
                If Not IsDBNull(result.DT.Rows(0)("ES_XML_DOP")) Then
                    ret.Add(CType(result.DT.Rows(0)("ES_XML_DOP"), Byte()))
                    sNameDopFile = result.DT.Rows(0)("ES_XML_DOP_FILENAME").ToString.Trim
                End If

            End If
            Return ret

        Catch ex As Exception
            Message.Error("Произошла ошибка при считывании данных запроса из БД.", ex, Me.Text)
            Return ret
        End Try

    End Function
#Region "Реквизит:дата на которую формируется ВБК"
    ''' <summary>
    ''' Filters typed characters in the date box on every change.
    ''' </summary>
    Private Sub tbU172D_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbU172D_BEG.TextChanged
        Call FiltrInputDate(tbU172D_BEG)
    End Sub

    ''' <summary>
    ''' Cancelling keeps focus in the box until the date passes validation.
    ''' </summary>
    Private Sub tbU172D_BEG_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbU172D_BEG.Validating
        If Not FormatInputDateWithValidating(CType(sender, TextBox)) Then
            e.Cancel = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Writes the stored files into a folder the user picks, under the same name scheme as at
    ''' creation. Existing files with those names are overwritten.
    ''' </summary>
    Private Sub mnuRequestCreateDocs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRequestCreateDocs.Click
        If gridU172Info.CurrentRow Is Nothing Then
            Return
        End If

        Dim sNameDopFile As String = ""
        Dim aPacket As List(Of Byte()) = U172GetRequestDocuments(CInt(gridU172Info.CurrentRow.Cells("NPP").Value), sNameDopFile)

        ' Fewer than two arrays means an error or a missing row; the error case has already shown
        ' a message.
        If aPacket.Count >= 2 Then
            Dim dlg As New FolderBrowserDialog()
            dlg.Description = "Выбор каталога для формирования документов"
            ' The dialog result is ignored; an empty SelectedPath is treated as no choice.
            dlg.ShowDialog()
            If dlg.SelectedPath.Length > 0 Then
                Dim aUKNumWithoutDop As String = tbN_UK.Text + "/" + tbRegN1.Text.Trim + "/" + tbRegN2.Text.Trim + "/" + cmbContractCode.Text.Substring(0, 1) + "/" + cmbPR_RES.Text.Substring(0, 1)
                'получаем UKNumWithoutDop
                Dim sFileNameWithoutExt As String = "VBK" + aUKNumWithoutDop.Substring(0, 8) + "_" + aUKNumWithoutDop.Substring(9, 4) + "_" + aUKNumWithoutDop.Substring(14, 4) + "_" + aUKNumWithoutDop.Substring(19, 1) + "_" + aUKNumWithoutDop.Substring(21, 1) + "_" + gBankRegNumber.Substring(0, 4) + "_" + gBankRegNumber.Substring(5, 4)
                ' The third file is written only when a name was stored; a blank stored name skips
                ' the extra XML even if its bytes exist.
                If sNameDopFile.Trim.Length > 0 Then
                    System.IO.File.WriteAllBytes(dlg.SelectedPath + "\" + sFileNameWithoutExt + ".xml", aPacket(0))
                    System.IO.File.WriteAllBytes(dlg.SelectedPath + "\" + sFileNameWithoutExt + ".pdf", aPacket(1))
                    System.IO.File.WriteAllBytes(dlg.SelectedPath + "\" + sNameDopFile, aPacket(2))

                    Message.Information($"В каталоге {dlg.SelectedPath} сформированы файлы:" & vbCrLf & vbCrLf & sFileNameWithoutExt + ".xml" & vbCrLf & sFileNameWithoutExt + ".pdf" & vbCrLf & sNameDopFile, "Формирование документов для Клиента Банка")
                Else
                    System.IO.File.WriteAllBytes(dlg.SelectedPath + "\" + sFileNameWithoutExt + ".xml", aPacket(0))
                    System.IO.File.WriteAllBytes(dlg.SelectedPath + "\" + sFileNameWithoutExt + ".pdf", aPacket(1))

                    Message.Information($"В каталоге {dlg.SelectedPath} сформированы файлы:" & vbCrLf & vbCrLf & sFileNameWithoutExt + ".xml" & vbCrLf & sFileNameWithoutExt + ".pdf", "Формирование документов для Клиента Банка")
                End If

            End If
        Else
            Information("Документы по запросу не найдены в базе данных.", "")
        End If
    End Sub

    ''' <summary>
    ''' Writes only the stored PDF (index 1) to a temp file and opens it with the registered viewer;
    ''' the XML files are not used.
    ''' </summary>
    Private Sub mnuRequestViewVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRequestViewVBK.Click
        If gridU172Info.CurrentRow Is Nothing Then
            Return
        End If

        Dim npp As Integer = CInt(gridU172Info.CurrentRow.Cells("NPP").Value)
        Dim sNameDopFile As String = ""
        Dim aPacket As List(Of Byte()) = U172GetRequestDocuments(npp, sNameDopFile)

        If aPacket.Count >= 2 Then
            Dim aUKNumWithoutDop As String = tbN_UK.Text + "/" + tbRegN1.Text.Trim + "/" + tbRegN2.Text.Trim + "/" + cmbContractCode.Text.Substring(0, 1) + "/" + cmbPR_RES.Text.Substring(0, 1)
            'получаем UKNumWithoutDop
            Dim sPdfPath As String = SpecialDirectory.CreateTempFile("VBK" + aUKNumWithoutDop.Substring(0, 8) + "_" + aUKNumWithoutDop.Substring(9, 4) + "_" + aUKNumWithoutDop.Substring(14, 4) + "_" + aUKNumWithoutDop.Substring(19, 1) + "_" + aUKNumWithoutDop.Substring(21, 1) + "_" + gBankRegNumber.Substring(0, 4) + "_" + gBankRegNumber.Substring(5, 4) + ".pdf")
            ' Any earlier temp copy under the same name is overwritten with the stored bytes.
            System.IO.File.WriteAllBytes(sPdfPath, aPacket(1))

            ' Passes the form's window handle to the viewer call.
            ShowByViewerFromReestr(sPdfPath, Me.Handle, False)
        Else
            Information("Документы по запросу не найдены в базе данных.", "")
        End If
    End Sub

End Class
