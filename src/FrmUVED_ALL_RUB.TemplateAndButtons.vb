' Builds the Word notification for one resident and runs the form's template, folder and filter
' controls. Set_OPL_Table queries the payment procedure for the resident in a GridDoc row, using
' the filter controls, and keeps the rows in DT_Oplata. It then writes them into the first table
' of an existing Word file by copying a tagged template row. Set_Find_Replace_StuctArray fills
' aStructReplWord with bracketed tags and their replacement text for the same grid row. The
' template path box sets Common.gPathTemplate and turns the template buttons on or off, and
' TunerTemplate and RestoreTemplate use that path to find TEMPLATE_UVED_ALL_RUB_181I.DOC. The
' clear and journal buttons both reload through btnSelect_Click, and closing the form deletes the
' preview folder.
Imports BCCAS.Data

Partial Public Class FrmUVED_ALL_RUB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the query and the table fill both finish. It returns False when Word
    ''' cannot open strFileName or when any step throws, including CDate on unparsable filter dates.
    ''' RowIndex picks the GridDoc row whose RESIDENT_ID drives the query. Word is driven
    ''' late-bound, so WApp and WDoc are plain Objects, and the Finally block releases them on every
    ''' path.
    ''' </summary>
    Private Function Set_OPL_Table(ByVal strFileName As String, ByVal RowIndex As Integer) As Boolean
        Dim WApp            As Object = Nothing
        Dim WDoc            As Object = Nothing

        Try
            Dim RESIDENT_ID As String = GridDoc.Rows(RowIndex).Cells("RESIDENT_ID").FormattedValue.ToString.Trim
            Dim dD_REFER_BEG As Object = DBNull.Value
            Dim dD_REFER_END As Object = DBNull.Value
            ' sStatusUved's NULL is overwritten below. The three flag strings keep the SQL literal
            ' NULL, so an unchecked box passes NULL to the procedure, not 0.
            Dim sStatusUved As String = "NULL"
            Dim sNoPSFlag As String = "NULL"
            Dim sNoKODOPFlag As String = "NULL"
            Dim sMore6RUBFlag As String = "NULL"

            ' A blank date box leaves DBNull, so the procedure gets NULL for that bound. Non-blank
            ' text goes through CDate, which throws on unparsable text and ends in the outer
            ' Catch.
            If txtD_REFER_BEG.Text.Trim.Length > 0 Then
                dD_REFER_BEG = CDate(txtD_REFER_BEG.Text.Trim)
            End If
            If txtD_REFER_END.Text.Trim.Length > 0 Then
                dD_REFER_END = CDate(txtD_REFER_END.Text.Trim)
            End If

            ' Only combo indexes 1 and 2 map to their own status. Index 0, no selection (-1) or
            ' any later index all send 0.
            sStatusUved = "0"
            Select Case CmbStatusUved.SelectedIndex
                Case 1
                    sStatusUved = "1"
                Case 2
                    sStatusUved = "2"
            End Select

            If chkbBezPS.Checked Then
                sNoPSFlag = "1"
            End If

            If chkbBezKODOP.Checked Then
                sNoKODOPFlag = "1"
            End If

            If chkMore6M.Checked Then
                sMore6RUBFlag = "1"
            End If

            ' Bank id, user id, the type and residency settings and the flag strings are spliced
            ' into the SQL text as literals. The resident id, the two dates and the report name go
            ' in as parameters. The flag strings therefore have to stay the literals 1 or NULL for
            ' the statement to parse.
            Dim SqlDA As New SqlClient.SqlDataAdapter("EXECUTE [dbo].[OPLATA_SELECT_UVED_ALL_RUB_FOR_RESIDENT]  @BANK_ID          = " & Common.gBANK_ID.ToString & _
                                                                                               ",  @RESIDENT_ID      = @pRESIDENT_ID" & _
                                                                                               ",  @D_REFER_BEG      = @pD_REFER_BEG" & _
                                                                                               ",  @D_REFER_END      = @pD_REFER_END" & _
                                                                                               ",  @STATUS_UVED      = " & sStatusUved & _
                                                                                               ",  @FLAG_NO_PS       = " & sNoPSFlag & _
                                                                                               ",  @FLAG_NO_KODOP    = " & sNoKODOPFlag & _
                                                                                               ",  @FLAG_MORE_6M     = " & sMore6RUBFlag & _
                                                                                               ",  @PR_REZ           = " & PR_REZ & _
                                                                                               ",  @PR_NOTREZ        = " & PR_NOTREZ & _
                                                                                               ",  @TYPE_B           = " & TYPE_B & _
                                                                                               ",  @TYPE_F           = " & TYPE_F & _
                                                                                               ",  @TYPE_I           = " & TYPE_I & _
                                                                                               ",  @TYPE_P           = " & TYPE_P & _
                                                                                               ",  @TYPE_U           = " & TYPE_U & _
                                                                                               ",  @UID              = " & BCCAS.Current.User.UID.ToString & ",  @REPORT_NAME      = @pREPORT_NAME" _
                                                                                               , Common.gConString)
            SqlDA.SelectCommand.Parameters.AddWithValue("@pRESIDENT_ID", RESIDENT_ID)
            ' Typed as DateTime, so a DBNull value is still sent with a known type.
            SqlDA.SelectCommand.Parameters.Add("@pD_REFER_BEG", System.Data.SqlDbType.DateTime).Value = dD_REFER_BEG
            SqlDA.SelectCommand.Parameters.Add("@pD_REFER_END", System.Data.SqlDbType.DateTime).Value = dD_REFER_END
            ' A blank report name is sent as NULL; otherwise it is trimmed and upper-cased.
            SqlDA.SelectCommand.Parameters.AddWithValue("@pREPORT_NAME", IIf(NameReport.Trim.Length = 0, DBNull.Value, NameReport.Trim.ToUpper))
            SqlDA.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ' DT_Oplata is a form-level table replaced on every call. After this method it holds
            ' the last resident's payments, even if the Word step later fails.
            DT_Oplata = New System.Data.DataTable
            SqlDA.Fill(DT_Oplata)

            ' The order of this list is the contract with ArStringArray below: a tag found at
            ' index i in a template cell is replaced by the i-th value added for each payment row.
            ' The two lists must therefore grow together and in the same order. Tags are
            ' upper-cased here and cell text is upper-cased before lookup, so template tags match
            ' regardless of letter case.
            Dim arlTagsList As New ArrayList
            '[компания-нерезидент]
            '[сумма платежа]     
            '[дата платежа]
            '[номер счета]
            '[дата = 15 день, следующий за месяцем совершения платежа]             
            '[дата платежа + 15 рабочих дней]   
            '[номер платежного поручения]
            arlTagsList.Add("[компания-нерезидент]".ToUpper)
            arlTagsList.Add("[сумма платежа]".ToUpper)
            arlTagsList.Add("[дата платежа]".ToUpper)
            arlTagsList.Add("[номер счета]".ToUpper)
            arlTagsList.Add("[дата = 15 день, следующий за месяцем совершения платежа]".ToUpper)
            arlTagsList.Add("[дата платежа + 15 рабочих дней]".ToUpper)
            arlTagsList.Add("[номер платежного поручения]".ToUpper)

            ' Starts a new Word instance through COM. If that throws, the outer Catch reports it
            ' and the Finally block has nothing to close.
            WApp = CreateObject("Word.Application")
            Try
                ' The third argument opens the file writable, because the filled table is saved
                ' back on Close. An open failure returns False here, but the Finally block still
                ' quits the Word instance.
                WDoc = WApp.Documents.Open(strFileName.Trim, , False)
            Catch ex As Exception
                Common.MsgError("Ошибка открытия файла: " & strFileName.Trim & vbCrLf & vbCrLf & ex.ToString, "Сообщение об ошибке")
                Return False
            End Try

            ' The template row is taken to be the last row of the document's first table: its
            ' index equals the row count before any rows are added.
            Dim WTables As Object = WDoc.Tables(1)
            Dim nFirstRowIndex As Integer = WTables.Rows.Count()
            Dim nAddRowCount As Integer = 0
            Dim D_PAY As System.DateTime = Date.Now

            ' Example: a table with a header and a template row gives nFirstRowIndex 2. The first
            ' payment appends row 3 (2 + 1), the second row 4 (2 + 2), and each new cell is filled
            ' from the tag in the same column of row 2. With no payments nothing is appended, the
            ' template row is still deleted, and the method returns True.
            For nRowIdx As Integer = 0 To (DT_Oplata.Rows.Count() - 1)

                Dim ArStringArray As New ArrayList
                ArStringArray.Add(DT_Oplata.Rows(nRowIdx)("NAMEP"))
                ' CDec and CDate throw on DBNull, so a payment with an empty amount or date aborts
                ' the whole table through the outer Catch. N2 gives two decimals with the current
                ' culture's grouping.
                ArStringArray.Add(CDec(DT_Oplata.Rows(nRowIdx)("SUMP")).ToString("N2"))
                ArStringArray.Add(CDate(DT_Oplata.Rows(nRowIdx)("D_REFER")).ToString("dd.MM.yyyy"))
                ArStringArray.Add(DT_Oplata.Rows(nRowIdx)("N_SCHET"))
                ArStringArray.Add(CDate(DT_Oplata.Rows(nRowIdx)("D_CHECK")).ToString("dd.MM.yyyy"))
                ArStringArray.Add(CDate(DT_Oplata.Rows(nRowIdx)("ADD_WORK_DAYS")).ToString("dd.MM.yyyy"))
                ArStringArray.Add(DT_Oplata.Rows(nRowIdx)("N_PLAT"))

                ' Rows.Add with no argument appends after the last row, so the new rows stay in
                ' payment order below the template row.
                WTables.Rows.Add()
                nAddRowCount += 1

                For nColumnNum As Integer = 0 To WTables.Columns.Count() - 1
                    Dim Cell As Object = WTables.Cell(nFirstRowIndex, nColumnNum + 1)
                    ' Only the first "[" and the first "]" in the cell are used, so each template
                    ' cell carries at most one tag. Text around the brackets is ignored for
                    ' matching and is not copied into the new row.
                    Dim strWordCellText As String = Cell.Range.Text.Trim

                    Dim nStartIndex As Integer = strWordCellText.IndexOf("[")
                    Dim nEndIndex As Integer = strWordCellText.IndexOf("]")
                    If nStartIndex >= 0 And nEndIndex >= 0 Then
                        ' Substring keeps the brackets, because the tag list stores them too.
                        strWordCellText = strWordCellText.Substring(nStartIndex, nEndIndex - nStartIndex + 1)
                        Dim IndexOfStrTAGName As Integer = arlTagsList.IndexOf(strWordCellText.ToUpper)
                        ' Cells with no brackets, or with bracket text that is not a known tag,
                        ' are left empty in the new row.
                        If IndexOfStrTAGName > -1 Then
                            WTables.Cell(nFirstRowIndex + nAddRowCount, nColumnNum + 1).Range.Text = ArStringArray(IndexOfStrTAGName).ToString.Trim
                        End If
                    End If
                Next
            Next

            ' The template row is removed only after all copies are made, because every iteration
            ' reads its tags from it.
            WTables.Rows(nFirstRowIndex).Delete()

            Set_OPL_Table = True

        Catch ex As Exception
            Common.MsgError("Ошибка формирования таблицы платежей в файле уведомления." & vbCrLf & vbCrLf & ex.ToString, "Сообщение об ошибке")
            Set_OPL_Table = False
        Finally
            ' Close(True) saves the document, so on both the success and the error path whatever
            ' was already written to the table is stored in strFileName before Word quits.
            If WDoc IsNot Nothing Then WDoc.Close(True)
            If WApp IsNot Nothing Then WApp.Quit(True)
            WDoc = Nothing
            WApp = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds aStructReplWord as bracketed tag and replacement pairs for the grid row at
    ''' intRowIndex. It combines bank-wide values from Common, the client fields of that row and the
    ''' signer fields typed on the form. ReDim without Preserve discards the pairs left from a
    ''' previous row.
    ''' </summary>
    Private Sub Set_Find_Replace_StuctArray(ByVal intRowIndex As Integer)
        Dim NAMER As String = ""
        Dim NAMER_S As String = ""
        Dim TELEX As String = ""
        Dim INN As String = ""
        Dim KPP As String = ""
        Dim POST_ADRESS As String = ""
        Dim SERVICE_OFFICE As String = ""

        ReDim aStructReplWord(0)

        ' FormattedValue gives the text as shown in the grid, so a cell's display formatting
        ' carries into the document.
        NAMER = GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim
        NAMER_S = GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim
        TELEX = GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
        INN = GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
        KPP = GridDoc.Rows(intRowIndex).Cells("KPP").FormattedValue.ToString.Trim
        POST_ADRESS = GridDoc.Rows(intRowIndex).Cells("POST_ADRESS").FormattedValue.ToString.Trim
        SERVICE_OFFICE = GridDoc.Rows(intRowIndex).Cells("SERVICE_OFFICE").FormattedValue.ToString.Trim
        ReDim aStructReplWord(0)

        ' ReDim(17) gives 18 elements, indexes 0 to 17. Indexes 0 through 16 are assigned below,
        ' and 17 keeps the structure's default field values.
        ReDim aStructReplWord(17)
        aStructReplWord(0).FindString = "[полное наименование банка]"
        aStructReplWord(0).ReplString = Common.gBankName.Trim

        aStructReplWord(1).FindString = "[краткое наименование банка]"
        aStructReplWord(1).ReplString = Common.gBankName_S.Trim

        aStructReplWord(2).FindString = "[международное наименование банка]"
        aStructReplWord(2).ReplString = Common.gBankName_F.Trim

        aStructReplWord(3).FindString = "[обслуживающий офис банка]"
        aStructReplWord(3).ReplString = SERVICE_OFFICE

        aStructReplWord(4).FindString = "[юридический адрес банка]"
        aStructReplWord(4).ReplString = Common.gBankAdres.Trim

        aStructReplWord(5).FindString = "[почтовый адрес банка]"
        aStructReplWord(5).ReplString = Common.gBankPostAdres.Trim

        aStructReplWord(6).FindString = "[полное наименование клиента]"
        aStructReplWord(6).ReplString = NAMER

        aStructReplWord(7).FindString = "[краткое наименование клиента]"
        aStructReplWord(7).ReplString = NAMER_S

        aStructReplWord(8).FindString = "[базовый идентификатор клиента]"
        aStructReplWord(8).ReplString = TELEX

        aStructReplWord(9).FindString = "[ИНН клиента]"
        aStructReplWord(9).ReplString = INN

        aStructReplWord(10).FindString = "[КПП клиента]"
        aStructReplWord(10).ReplString = KPP

        aStructReplWord(11).FindString = "[почтовый адрес клиента]"
        aStructReplWord(11).ReplString = POST_ADRESS

        aStructReplWord(12).FindString = "[ответственное лицо, сформировавшее уведомление]"
        aStructReplWord(12).ReplString = TxtFIO.Text.Trim

        aStructReplWord(13).FindString = "[должность ответственного лица, сформировавшего уведомление]"
        aStructReplWord(13).ReplString = TxtDOLGNOST.Text.Trim

        aStructReplWord(14).FindString = "[дата формирования уведомления]"
        aStructReplWord(14).ReplString = TxtDATE_MAKE.Text.Trim

        aStructReplWord(15).FindString = "[текущая дата]"
        ' gBaseDate uses the same dd.MM.yyyy form as the dates Set_OPL_Table writes.
        aStructReplWord(15).ReplString = Common.gBaseDate.ToString("dd.MM.yyyy")

        aStructReplWord(16).FindString = "[контактный телефон]"
        aStructReplWord(16).ReplString = txtTELEFON.Text.Trim

    End Sub

    ''' <summary>
    ''' Opens TEMPLATE_UVED_ALL_RUB_181I.DOC from the template folder through ShowByViewerFromReestr
    ''' when the file exists. Common.gPathTemplate is overwritten from the text box before the
    ''' check. One trailing backslash is stripped so the joined path has a single separator.
    ''' </summary>
    Private Sub TunerTemplate()
        Dim strFullFileNameTemplate As String = ""

        Common.gPathTemplate = TxtTemplatePath.Text.Trim()
        If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
        strFullFileNameTemplate = Common.gPathTemplate & "\" & "TEMPLATE_UVED_ALL_RUB_181I.DOC"

        Try
            If System.IO.File.Exists(strFullFileNameTemplate) = False Then
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbCrLf & strFullFileNameTemplate, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbCrLf & strFullFileNameTemplate & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        ShowByViewerFromReestr(strFullFileNameTemplate, Handle, False)

    End Sub

    ''' <summary>
    ''' Replaces the template in the template folder with the .BAC copy kept in the application
    ''' folder. The steps run in this order: check that the backup exists, ask for confirmation only
    ''' when a current template exists, delete the current file, then copy the backup into its
    ''' place.
    ''' </summary>
    Private Sub RestoreTemplate()
        Dim strCurentTemplateFullFileName As String = ""
        Dim strBacTemplateFullFileName As String = ""

        strBacTemplateFullFileName = Common.gAppBCCASPath & "\" & "TEMPLATE_UVED_ALL_RUB_181I.BAC"

        Try
            If System.IO.File.Exists(strBacTemplateFullFileName) = False Then
                Beep()
                MsgBox("Не найден файл с резерной копией шаблона уведомления:" & vbCrLf & strBacTemplateFullFileName, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с резерной копией шаблона уведомления:" & vbCrLf & strBacTemplateFullFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Common.gPathTemplate = TxtTemplatePath.Text.Trim()
        If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
        strCurentTemplateFullFileName = Common.gPathTemplate & "\" & "TEMPLATE_UVED_ALL_RUB_181I.DOC"

        ' Errors while checking the current file are ignored, and the restore then goes ahead
        ' without a prompt.
        Try
            If System.IO.File.Exists(strCurentTemplateFullFileName) = True Then
                Beep()
                If MsgBox("Существующий шаблон уведомления:" & vbCrLf & strCurentTemplateFullFileName & vbCrLf & _
                          "будет заменён резерной копией шаблона уведомления:" & vbCrLf & strBacTemplateFullFileName & vbCrLf & vbCrLf & _
                          "Выполнить замену ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel, "Запрос на подтверждение выполнения операции") <> MsgBoxResult.Ok Then
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try

        Try
            ' Kill errors, such as a file that is not there, are swallowed. The copy below is
            ' attempted either way and reports its own failure.
            Kill(strCurentTemplateFullFileName)
        Catch ex As Exception
        End Try

        Try
            FileCopy(strBacTemplateFullFileName, strCurentTemplateFullFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & strBacTemplateFullFileName & _
                   vbCrLf & "в файл " & vbCrLf & strCurentTemplateFullFileName & vbCrLf & _
                   ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        MsgBox("Шаблон уведомления восстановлен из резервной копии.", MsgBoxStyle.Information, Me.Text)

    End Sub

    ''' <summary>
    ''' Opens the folder dialog at the output folder when that folder exists, and writes the choice
    ''' back to TxtFilePath. That assignment fires TxtFilePath_TextChanged, which stores the folder.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFolderBrowser.Click
        Dim sDir As String = TxtFilePath.Text.Trim()

        If sDir.Length > 0 Then
            If sDir.Substring(sDir.Length - 1, 1) = "\" Then
                sDir = sDir.Substring(0, sDir.Length - 1)
            End If
            Try
                ' Dir with vbDirectory returns an empty string when nothing matches, so only an
                ' existing path sets the dialog's start folder. Errors from malformed paths are
                ' ignored, and the dialog keeps its previous start folder.
                If Dir(sDir, vbDirectory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = sDir
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TxtFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Reloads the grid under the current filters. The filter and settings groups are disabled
    ''' during the load and enabled again afterwards, whether or not CheckUslOtbora passes; the
    ''' preview and make buttons are left disabled here. The sender decides FillGrid's argument:
    ''' btnSelect, including the call from btnClear, passes False, and any other sender, such as
    ''' btnShowJournal, passes True.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelect.Click
        GbTuner.Enabled = False
        GbUslOtbora.Enabled = False
        btnPreview.Enabled = False
        btnMake.Enabled = False
        GridDocCount = 0
        LbCount.Text = ""
        LbNAMER.Text = ""
        If CheckUslOtbora() = True Then
            If sender Is btnSelect Then
                FillGrid(False)
            Else
                FillGrid(True)
            End If
        End If
        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True

    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        ' The guard is needed because setting SelectedIndex to 0 throws on a combo with no items.
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If
        txtD_REFER_BEG.Text = ""
        txtD_REFER_END.Text = ""
        CmbStatusUved.SelectedIndex = 0

        chkbBezPS.Checked = False
        chkbBezKODOP.Checked = False
        chkMore6M.Checked = False
        ' Passing btnSelect as sender makes the reload call FillGrid(False), as a plain click
        ' would.
        btnSelect_Click(btnSelect, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Sets the dialog's start folder and takes the choice the same way as BtnFolderBrowser_Click,
    ''' but for the template folder. Setting TxtTemplatePath.Text fires TxtTemplatePath_TextChanged,
    ''' which runs its check at once unless the text box holds focus.
    ''' </summary>
    Private Sub BtnFolderTemplateBrowser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFolderTemplateBrowser.Click
        Dim sDir As String = TxtTemplatePath.Text.Trim()

        If sDir.Length > 0 Then
            If sDir.Substring(sDir.Length - 1, 1) = "\" Then
                sDir = sDir.Substring(0, sDir.Length - 1)
            End If
            Try
                If Dir(sDir, vbDirectory).Trim.Length <> 0 Then
                    FolderBrowserDialog1.SelectedPath = sDir
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TxtTemplatePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()

    End Sub

    Private Sub btnRestoreTemplate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRestoreTemplate.Click
        RestoreTemplate()
    End Sub

    ''' <summary>
    ''' Shows the settings dialog modally. saveFlag_Update_OK is reset to False before the dialog,
    ''' and ReadTunerFileName runs only when the flag is True after the dialog closes.
    ''' </summary>
    Private Sub btnTunerFileName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTunerFileName.Click
        Dim F As New FrmTunerUVED_ALL_RUB
        FrmTunerUVED_ALL_RUB.saveFlag_Update_OK = False

        F.ShowDialog()
        F.Dispose()
        If FrmTunerUVED_ALL_RUB.saveFlag_Update_OK = True Then
            ReadTunerFileName()
        End If
    End Sub

    Private Sub TxtTemplatePath_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtTemplatePath.TextChanged
        Dim strMsg As String = ""

        ' Runs on every keystroke. The buttons stay off and gPathTemplate stays empty unless the
        ' text, set in code or validated, names an existing folder, the setting is written and the
        ' template is present or copied.
        btnTunerTemplate.Enabled = False
        btnRestoreTemplate.Enabled = False
        Common.gPathTemplate = ""
        ' While the box has focus the text may be a partial path, so the check waits for Validated.
        If sender IsNot Nothing AndAlso TxtTemplatePath.Focused Then Exit Sub
        ' Because the trimmed text is known to be non-empty here, stripping its last character
        ' below cannot go out of range.
        If TxtTemplatePath.Text.Trim.Length > 0 Then
            If System.IO.Directory.Exists(TxtTemplatePath.Text.Trim) Then
                strMsg = "Ошибка записи информации в файл " & vbCrLf & Common.gBCCASSETFileName
                Try
                    ' A SetPath failure is reported as a write error for gBCCASSETFileName. The
                    ' handler then exits with the buttons disabled and gPathTemplate still empty.
                    SetPath(False, "PathTemplate", TxtTemplatePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(strMsg & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try

                Common.gPathTemplate = TxtTemplatePath.Text.Trim()
                If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
                ' A folder without the template gets a copy of the one in the application folder,
                ' so TunerTemplate finds a file after a successful change. A failed copy exits
                ' with the buttons disabled, although gPathTemplate has already been set.
                If Not System.IO.File.Exists(Common.gPathTemplate & "\TEMPLATE_UVED_ALL_RUB_181I.DOC") Then
                    Try
                        FileCopy(Common.gAppBCCASPath & "\TEMPLATE_UVED_ALL_RUB_181I.DOC", Common.gPathTemplate & "\TEMPLATE_UVED_ALL_RUB_181I.DOC")
                    Catch ex As Exception
                        Beep()
                        MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & Common.gAppBCCASPath & "\TEMPLATE_UVED_ALL_RUB_181I.DOC" & _
                                              vbCrLf & "в каталог с шаблонами в файл " & vbCrLf & Common.gPathTemplate & "\TEMPLATE_UVED_ALL_RUB_181I.DOC" & _
                                              vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        Exit Sub

                    End Try
                End If
                btnTunerTemplate.Enabled = True
                btnRestoreTemplate.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Passing Nothing as sender skips the focus guard, so leaving the box runs the full check on
    ''' the final text.
    ''' </summary>
    Private Sub TxtTemplatePath_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles TxtTemplatePath.Validated
        TxtTemplatePath_TextChanged(Nothing, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Unlike the template box, this has no focus guard. Each keystroke whose text names an
    ''' existing folder writes that folder through SetPath. gPathLetters is cleared first and set
    ''' only after a successful write, so a missing folder or a failed write leaves it empty.
    ''' </summary>
    Private Sub TxtFilePath_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TxtFilePath.TextChanged
        Dim strMsg As String = ""

        Common.gPathLetters = ""
        If TxtFilePath.Text.Trim.Length > 0 Then
            If System.IO.Directory.Exists(TxtFilePath.Text.Trim) Then
                strMsg = "Ошибка записи информации в файл " & vbCrLf & Common.gBCCASSETFileName
                Try
                    SetPath(False, "PathLetters", TxtFilePath.Text.Trim)
                Catch ex As Exception
                    Beep()
                    MsgBox(strMsg & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End Try
                Common.gPathLetters = TxtFilePath.Text.Trim
            End If
        End If

    End Sub

    ''' <summary>
    ''' After the journal dialog closes, the grid reloads with this button as sender, so FillGrid is
    ''' called with True.
    ''' </summary>
    Private Sub btnShowJournal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnShowJournal.Click
        Dim F As New FrmUVED_ALL_RUB_LOG
        F.ShowDialog()
        F.Dispose()

        btnSelect_Click(sender, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Deletes the preview folder and everything in it. Errors are caught and ignored, so a locked
    ''' file does not stop the form from closing.
    ''' </summary>
    Private Sub FrmUVED_RUB_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If strDirPreview.Trim.Length > 0 Then
            Try
                If System.IO.Directory.Exists(strDirPreview.Trim) Then
                    System.IO.Directory.Delete(strDirPreview.Trim, True)
                End If
            Catch ex As Exception
            End Try
        End If

    End Sub

End Class
