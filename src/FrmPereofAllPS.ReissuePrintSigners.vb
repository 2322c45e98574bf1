' Runs a bulk change over selected registered contracts and keeps the form's inputs in step with
' it. FillListPS loads the candidates through a stored procedure and remembers the change date and
' basis it used. btnPereof_Click applies PereofPS to each chosen grid row, builds a fixed-width
' text protocol, writes it to the protocol folder, and can print or save reports per row through
' PrintPS_AND_VBK. FillTabPodpisi fills the bank and resident signatory lists whenever the
' resident filter changes. The remaining handlers format and filter dates, turn dependent controls
' on or off, and move focus on Enter.
Imports System.IO
Imports System.Text
Imports BCCAS
Imports System.Data.SqlClient

Partial Public Class FrmPereofAllPS
    Inherits Form

    Private Sub FillListPS(pRESIDENT_ID As String, ByRef DS_PS As DataSet, pFILTR_D_BEG As String, pFILTR_D_END As String, pGROUP_ID As String)
        Dim dset As New DataSet
        Dim da As SqlDataAdapter
        Try
            ' Whatever happens in the Try, the Finally block closes this shared connection.
            gConString.Open()
            da = New SqlDataAdapter("EXECUTE PS_SELECT_FOR_PEREOF         @BANK_ID        = " & gBANK_ID.ToString & ",         @GROUP_ID       = @pGROUP_ID, " &
                                  "        @RESIDENT_ID    = @pRESIDENT_ID, " &
                                  "        @D_PS_MOD       = " & Common.FormatDateForSQL(tbD_PS_MOD.Text.Trim) & ", " &
                                  "        @PRIZ_PEREOF    = " & currentRbPereofOsn.Tag.ToString & ", " &
                                  "        @PRIZ_138       = '2'" & IIf(pFILTR_D_BEG.Length > 0, ", @FILTR_D_BEG    =   " & Common.FormatDateForSQL(pFILTR_D_BEG), "") & IIf(pFILTR_D_END.Length > 0, ", @FILTR_D_END    =   " & Common.FormatDateForSQL(pFILTR_D_END), ""),
                                  gConString)
            ' A blank or whitespace-only value is sent as DBNull, so the procedure receives NULL
            ' rather than an empty string. Otherwise the untrimmed value is sent.
            da.SelectCommand.Parameters.AddWithValue("@pGROUP_ID", IIf(pGROUP_ID.Trim.Length = 0, DBNull.Value, pGROUP_ID))
            da.SelectCommand.Parameters.AddWithValue("@pRESIDENT_ID", IIf(pRESIDENT_ID.Trim.Length = 0, DBNull.Value, pRESIDENT_ID))
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(dset)
            DS_PS = dset

            ' These remembered values let tbD_PS_MOD_Leave tell whether the date really changed
            ' before it reloads the list.
            remD_PS_MOD = tbD_PS_MOD.Text.Trim
            remPEREOF_OSN = currentRbPereofOsn.Tag.ToString
            ' The caption is chosen only by whether a begin date was given, and the end date text
            ' is inserted as it stands.
            If pFILTR_D_BEG.Length > 0 Then
                grbPS_OPEN.Text = "Список контрактов (договоров), состоящих на учете, за исключением содержащих записи о внесении изменений в период с " & pFILTR_D_BEG & " по " & pFILTR_D_END
            Else
                grbPS_OPEN.Text = "Список контрактов (договоров), состоящих на учете"
            End If
        Catch ex As Exception
            ' Errors are shown to the user and not rethrown, so the caller continues with the old
            ' DS_PS.
            Common.MsgError("Ошибка чтения информации из таблицы PS." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub
    Private Sub btnPereof_Click(sender As Object, e As EventArgs) Handles btnPereof.Click
        If Check() Then
            ' The count is taken before the loop and reused for the progress maximum and the
            ' "changed X of Y" totals.
            Dim CHOSEN_COUNT As Integer = gridPS.ChosenRowCount
            If Message.Question("При выполнении данного действия будут внесены изменения в УК в количестве: " & CHOSEN_COUNT.ToString & ".", "Данная операция необратима." & vbCrLf & "Продолжить внесение изменений?", Me.Text, True) _
               <> DialogResult.No Then
                ' The second question is asked only for the p8_8 basis. Answering No leaves before
                ' any control is disabled or any record is changed.
                If rbPEREOF_OSN_p8_8.Checked AndAlso Message.Question(IIf(chkFromDogovor.Checked, "При внесении изменений на основании пункта 7.9 в качестве номера и даты документа-основания будут указаны номер и дата контракта (договора)." & vbCrLf, "") &
                  "Новая дата завершения исполнения обязательств по контракту (договору) будет указана для всех выбранных учтенных контрактов (договоров).",
                  "Продолжить?", Me.Text, True) = DialogResult.No Then Exit Sub

                ' Both buttons stay disabled while the loop runs, and the Finally block turns them
                ' back on.
                btnPereof.Enabled = False
                BtnExit.Enabled = False
                Dim RESIDENT_ID, PS_ID, N_PS, RESIDENT_NAMER As String
                pbPereofPS.Minimum = 0
                pbPereofPS.Maximum = gridPS.ChosenRowCount
                pbPereofPS.Value = 0
                Dim mod_count As Integer = 0
                Dim protokol As New List(Of String)

                Try
                    ' Each chosen row is read by column name and changed through PereofPS. If
                    ' PereofPS returns False, Exit Sub is taken inside the Try, so Finally still
                    ' runs: it writes the protocol for the rows already done, refreshes the grid
                    ' and re-enables the buttons.
                    For Each rowIndex As Integer In gridPS.ChosenRowsIndex
                        pbPereofPS.Value += 1 'Счетчик прогресса
                        'отбираем из строки только ID, чтобы не перепутать порядок столбцов
                        RESIDENT_ID = CType(gridPS, DataGridView).Rows(rowIndex).Cells("RESIDENT_ID").FormattedValue
                        PS_ID = CType(gridPS, DataGridView).Rows(rowIndex).Cells("PS_ID").FormattedValue
                        N_PS = CType(gridPS, DataGridView).Rows(rowIndex).Cells("N_PS").FormattedValue ' N_PS
                        ' The name is followed by a space and the INN only when the INN is
                        ' non-empty, so "Alpha" with INN "123" gives "Alpha 123". PrintPS_AND_VBK
                        ' uses this value as a folder name.
                        RESIDENT_NAMER = CType(gridPS, DataGridView).Rows(rowIndex).Cells("NAMER").FormattedValue & IIf(CType(gridPS, DataGridView).Rows(rowIndex).Cells("INN").FormattedValue.Length > 0, " " & CType(gridPS, DataGridView).Rows(rowIndex).Cells("INN").FormattedValue, "") ' REZIDENT

                        ' A failure stops the whole batch, and the rows after it stay untouched.
                        If Not PereofPS(RESIDENT_ID, PS_ID) Then
                            pbPereofPS.Value = 0
                            Exit Sub
                        End If

                        ' Only successful changes are counted. The count numbers the protocol
                        ' lines and feeds the final totals.
                        mod_count += 1

                        'если название резидента не влезает в строку - разбиваем его на несколько строк в пределах длины столбца
                        Dim row_txt As String = ""
                        ' A name of up to 43 characters fits on one protocol line: the number
                        ' right-aligned in 4 characters, six spaces, the name padded to 43, the
                        ' INN padded to 15, then the contract number. For example, mod_count 7
                        ' becomes "   7".
                        If CType(gridPS, DataGridView).Rows(rowIndex).Cells("NAMER").FormattedValue.Trim.Length <= 43 Then
                            row_txt = mod_count.ToString.PadLeft(4) & "      " & CType(gridPS, DataGridView).Rows(rowIndex).Cells("NAMER").FormattedValue.PadRight(43) & " " & CType(gridPS, DataGridView).Rows(rowIndex).Cells("INN").FormattedValue.PadRight(15) & " " & N_PS
                        Else
                            ' Longer names are split by SplitText2 into pieces of at most 43
                            ' characters. The first piece shares the line with the INN and number,
                            ' and pieces 1 to UBound-1 go on continuation lines padded with
                            ' spaces. If the split yields a single element, row_txt stays empty
                            ' and an empty line enters the protocol.
                            Dim RowArray(0) As String
                            SplitText2(CType(gridPS, DataGridView).Rows(rowIndex).Cells("NAMER").FormattedValue.Trim, 43, RowArray)
                            If UBound(RowArray) >= 1 Then
                                row_txt = mod_count.ToString.PadLeft(4) & "      " & RowArray(0).ToString.Trim.PadRight(43) & " " & CType(gridPS, DataGridView).Rows(rowIndex).Cells("INN").FormattedValue.PadRight(15) & " " & N_PS
                                For i = 1 To UBound(RowArray) - 1
                                    row_txt += vbCrLf & Space(4) & "      " & RowArray(i).ToString.Trim.PadRight(43) & " " & Space(10) & " " & Space(6) & " " & Space(19)
                                Next
                            End If
                        End If
                        ' A line is added only after PereofPS has succeeded, so the protocol lists
                        ' changed records only.
                        protokol.Add(row_txt)


                        ' Printing happens per row, right after that record is changed, when
                        ' either output option is checked.
                        If ChkPrintToFile.Checked Or ChkPrintToPrinter.Checked Then
                            PrintPS_AND_VBK(RESIDENT_ID, PS_ID, N_PS, RESIDENT_NAMER)
                        End If

                    Next
                Catch ex As Exception
                    ' An exception ends the loop, and the Finally block below still reports what
                    ' was done before it.
                    Message.Information("Произошла ошибка при выполнении массового внесения изменений:" & vbCrLf & ex.ToString, Me.Text)
                Finally
                    ' This block always runs, whether the loop completed, stopped on a PereofPS
                    ' failure or threw an exception.
                    Dim protokolCreated As Boolean = False
                    ' The same timestamp appears in the protocol header and in the file name. In
                    ' the file name its colons are replaced with underscores, so an HH:mm:ss part
                    ' becomes HH_mm_ss, because colons are not allowed in Windows file names.
                    Dim protokolDateTime As String = Format(DateTime.Now, "dd.MM.yyyy HH:mm:ss")
                    Try
                        'Формируем протокол и сохраняем его в папку протоколов
                        Dim protokolText As String = "=============================================================================================" & vbCrLf &
                  "Протокол массового внесения изменений от " & protokolDateTime & vbCrLf &
                  vbCrLf & "Дата внесения изменений: " & tbD_PS_MOD.Text & vbCrLf &
                  "Основание для внесения изменений: " & currentRbPereofOsn.Text & vbCrLf &
                  vbCrLf & "Внесены изменения в " & mod_count.ToString & " из " & CHOSEN_COUNT.ToString & " УК." & vbCrLf & vbCrLf &
                  "Список измененных УК:" & vbCrLf &
                  "=============================================================================================" & vbCrLf &
                  "| Номер |      Клиент Банка                         |      ИНН      |       Номер УК       |" & vbCrLf &
                  "|  п/п  |                                           |               |                       |" & vbCrLf &
                  "=============================================================================================" & vbCrLf &
                  String.Join(vbCrLf, protokol.ToArray) & vbCrLf &
                  "============================================================================================="

                        ' Append is False, so an existing file with the same name is overwritten.
                        ' Encoding.Default writes in the system ANSI code page. The path is
                        ' rebuilt with the same expression three more times below, and all copies
                        ' must stay identical.
                        Dim sw As New StreamWriter(gPathProtokol & "\Протокол массового внесения изменений от " & protokolDateTime.Replace(":", "_") & ".txt", False, Encoding.Default)
                        sw.Write(protokolText)
                        sw.Close()
                        ' The flag is set only after the write completes, and it chooses which
                        ' closing message is shown.
                        protokolCreated = True

                    Catch ex As Exception
                        Message.Information("Произошла ошибка при формировании протокола массового внесения изменений:" & vbCrLf & ex.ToString, Me.Text)
                    End Try
                    ' When the file exists, the user is offered a look at it, and its path is kept
                    ' so btnProtokol can open it later.
                    If protokolCreated Then
                        If Message.Question("Массовое внесение изменений завершено." & vbCrLf & vbCrLf &
                                        "Внесены изменения в " & mod_count.ToString & " из " & CHOSEN_COUNT.ToString & " УК." & vbCrLf &
                                        "Файл протокола: " & gPathProtokol & "\Протокол массового внесения изменений от " & protokolDateTime.Replace(":", "_") & ".txt" & " .", "Просмотреть протокол?", Me.Text, True) = DialogResult.Yes Then
                            Dim REESTR_FILE As String = gPathProtokol & "\Протокол массового внесения изменений от " & protokolDateTime.Replace(":", "_") & ".txt"
                            VK.ShowByViewerFromReestr(REESTR_FILE, Me.Handle, False)
                        End If
                        ' The kept path in remPathProtokol is the one btnProtokol relies on.
                        btnProtokol.Visible = True
                        remPathProtokol = gPathProtokol & "\Протокол массового внесения изменений от " & protokolDateTime.Replace(":", "_") & ".txt"
                    Else
                        ' When no protocol file was written, only the totals are reported.
                        Message.Information("Массовое внесение изменений завершено.", "Внесены изменения в " & mod_count.ToString & " из " & CHOSEN_COUNT.ToString & " УК.", Me.Text)
                    End If
                    pbPereofPS.Value = 0
                    ' The grid is reloaded so that the changed records show their new state.
                    FillGridPS("", "")

                    ' The combo index is one ahead of the DS_Residents rows because item 0 has no
                    ' row, so index 3 reads table row 2. The call is made when all residents are
                    ' listed or when the selected resident equals MDI.CurrentID.RESIDENT_ID.
                    If (cmbResidents.SelectedIndex = 0) Or (cmbResidents.SelectedIndex > 0 AndAlso CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) = MDI.CurrentID.RESIDENT_ID) Then
                        MDI.EditDocument(MDI.MDIForm.UK)
                    End If


                    btnPereof.Enabled = True
                    BtnExit.Enabled = True
                End Try
            End If
        End If
    End Sub
    ''' <summary>
    ''' The output folder, file suffix and format are worked out only when saving to a file.
    ''' IsNumberPSKontract(N_PS) then chooses between the contract and the credit report variants.
    ''' Printing uses the copies from nudCopies, while each saved file is written once.
    ''' </summary>
    Private Sub PrintPS_AND_VBK(RESIDENT_ID As String, PS_ID As String, N_PS As String, RESIDENT_NAMER As String)
        Dim pathToFile As String = ""
        Dim fileSuffix As String = ""
        Dim fileExtention As String = ""
        If ChkPrintToFile.Checked Then
            If chkCreateDirectory.Checked Then
                ' With this option, each resident gets its own subfolder, created on demand.
                pathToFile = CheckAndCreateDir(RESIDENT_NAMER)
            Else
                pathToFile = tbPathToFile.Text
                ' The path must be non-empty, and a trailing backslash is added so file names can
                ' be appended directly.
                If pathToFile.Substring(pathToFile.Length - 1, 1) <> "\" Then pathToFile += "\"
            End If
            ' Slashes in the contract number cannot appear in a file name. For example, "123/45"
            ' gives the suffix "_123_45", so the files become PS_123_45 and VBK_123_45.
            fileSuffix = "_" & N_PS.Replace("/", "_")
            If rbPdf.Checked Then
                fileExtention = "PDF"
            Else
                fileExtention = "DOC"
            End If
        End If
        ' The NumericUpDown value is a Decimal, so it is converted to the Integer copy count the
        ' report calls take.
        Dim numberOfCopies As Integer = CInt(nudCopies.Value)
        If IsNumberPSKontract(N_PS) Then
            If ChkPrintPS.Checked And ChkPrintToPrinter.Checked Then FrmReportViewer.Print_UK_CONTRACT(prmReportType.printReport, RESIDENT_ID, PS_ID, N_PS, "", "", numberOfCopies)
            If ChkPrintPS.Checked And ChkPrintToFile.Checked Then FrmReportViewer.Print_UK_CONTRACT(prmReportType.SaveToFile, RESIDENT_ID, PS_ID, N_PS, pathToFile & "PS" & fileSuffix, fileExtention, 1)
            Cursor.Current = Cursors.WaitCursor
            If ChkPrintVBK.Checked And ChkPrintToPrinter.Checked Then FrmReportViewer.Print_VBK_CONTRAKT(prmReportType.printReport, RESIDENT_ID, PS_ID, "", "", numberOfCopies, False, 0)
            If ChkPrintVBK.Checked And ChkPrintToFile.Checked Then FrmReportViewer.Print_VBK_CONTRAKT(prmReportType.SaveToFile, RESIDENT_ID, PS_ID, pathToFile & "VBK" & fileSuffix, fileExtention, 1, False, 0)
        Else
            If ChkPrintPS.Checked And ChkPrintToPrinter.Checked Then FrmReportViewer.Print_UK_CREDIT(prmReportType.printReport, RESIDENT_ID, PS_ID, N_PS, "", "", numberOfCopies)
            If ChkPrintPS.Checked And ChkPrintToFile.Checked Then FrmReportViewer.Print_UK_CREDIT(prmReportType.SaveToFile, RESIDENT_ID, PS_ID, N_PS, pathToFile & "PS" & fileSuffix, fileExtention, 1)
            If ChkPrintVBK.Checked And ChkPrintToPrinter.Checked Then FrmReportViewer.Print_VBK_KREDIT(prmReportType.printReport, RESIDENT_ID, PS_ID, "", "", numberOfCopies, False)
            If ChkPrintVBK.Checked And ChkPrintToFile.Checked Then FrmReportViewer.Print_VBK_KREDIT(prmReportType.SaveToFile, RESIDENT_ID, PS_ID, pathToFile & "VBK" & fileSuffix, fileExtention, 1, False)
        End If
    End Sub
    ''' <summary>
    ''' Bank signatories are always reloaded. Resident signatories are loaded only for a non-empty
    ''' resident ID; otherwise the resident groups are disabled and cleared. An error while loading
    ''' the bank list ends the method, so the resident part is skipped.
    ''' </summary>
    Private Sub FillTabPodpisi(pRESIDENT_ID As String)

        ' Datasets and combos are cleared first because this runs on every resident change, and
        ' filling again would otherwise add duplicate rows and items.
        DS_UpolnomBID.Clear()
        DS_UpolnomRID.Clear()
        cmbFIOUpolnomB.Items.Clear()
        cmbFIOUpolnomR1.Items.Clear()
        cmbFIOUpolnomR2.Items.Clear()
        Dim da As SqlDataAdapter

        Try
            da = New SqlDataAdapter("EXECUTE UPOLNOMB_SELECT @BANK_ID = " & BCCAS.Current.Bank.ID.ToString & "," &
                                    "                        @PR_PS   = '*', " &
                                    "                        @BLOCK   = '*' ",
                                    gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_UpolnomBID, "UPOLNOMB")
            Dim i As Integer
            ' Clear keeps the table and removes only its rows, so Tables(0) is the UPOLNOMB table
            ' on every call.
            If DS_UpolnomBID.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS_UpolnomBID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomB.Items.Add(DS_UpolnomBID.Tables(0).Rows(i).Item("FIO"))
                Next
            End If

        Catch ex As Exception
            Common.MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbCrLf & ex.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try

        ' An empty ID comes from the "all residents" choice, where no resident signatory applies.
        If pRESIDENT_ID.Length > 0 Then
            gbUpolnomR1.Enabled = True
            gbUpolnomR2.Enabled = True
            Try
                da = New SqlDataAdapter("EXECUTE UPOLNOMR_SELECT @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & "," &
                                        "                        @RESIDENT_ID = @pRESIDENT_ID," &
                                        "                        @BLOCK       = '*' ",
                                        gConString)
                da.SelectCommand.Parameters.AddWithValue("@pRESIDENT_ID", pRESIDENT_ID)
                da.SelectCommand.CommandTimeout = gCommandTimeout
                da.Fill(DS_UpolnomRID, "UPOLNOMR")

                Dim i As Integer
                If DS_UpolnomRID.Tables(0).Rows.Count > 0 Then
                    For i = 0 To DS_UpolnomRID.Tables(0).Rows.Count - 1
                        ' Both combos get the same list, so the two resident signatories can be
                        ' chosen independently.
                        cmbFIOUpolnomR1.Items.Add(DS_UpolnomRID.Tables(0).Rows(i).Item("FIO"))
                        cmbFIOUpolnomR2.Items.Add(DS_UpolnomRID.Tables(0).Rows(i).Item("FIO"))
                    Next

                End If

            Catch ex As Exception
                Common.MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & vbCrLf & ex.ToString, Me.Text)
                Exit Sub
            Finally
                gConString.Close()

            End Try
        Else
            ' Disabling alone would keep old values, so names, positions and signature dates are
            ' cleared as well.
            gbUpolnomR1.Enabled = False
            gbUpolnomR2.Enabled = False

            cmbFIOUpolnomR1.Text = ""
            cmbFIOUpolnomR2.Text = ""

            tbDOLUpolnomR1.Text = ""
            tbDOLUpolnomR2.Text = ""

            tbDatePodpisiR1.Text = ""
            tbDatePodpisiR2.Text = ""

        End If

    End Sub
    ''' <summary>
    ''' On uncheck the fields are emptied as well as disabled, so stale values are not carried into
    ''' the change.
    ''' </summary>
    Private Sub rbAddInformation_CheckedChanged(sender As Object, e As EventArgs) Handles rbAddInformation.CheckedChanged
        If rbAddInformation.Checked Then
            tbDATE_DOC_PRED.Enabled = True
            cmbTYPE_DOC_PRED.Enabled = True
        Else
            tbDATE_DOC_PRED.Enabled = False
            cmbTYPE_DOC_PRED.Enabled = False
            tbDATE_DOC_PRED.Text = ""
            cmbTYPE_DOC_PRED.SelectedIndex = -1
        End If
    End Sub
    ''' <summary>
    ''' The resident name is made safe for the file system with RemoveInvalidFileNameSymbols, which
    ''' replaces invalid characters with "_", and then appended to the base path as a subfolder. The
    ''' folder is created if it is absent. The returned path ends with a backslash, so callers add
    ''' file names directly.
    ''' </summary>
    Private Function CheckAndCreateDir(residentName As String) As String
        Dim pathToFile As String = tbPathToFile.Text
        If pathToFile.Substring(pathToFile.Length - 1, 1) <> "\" Then pathToFile += "\"
        residentName = RemoveInvalidFileNameSymbols(residentName, "_")
        pathToFile += "\" & residentName & "\"
        If Not Directory.Exists(pathToFile) Then
            Directory.CreateDirectory(pathToFile)
        End If
        Return pathToFile
    End Function


    ''' <summary>
    ''' A date before the fixed cutoff disables the basis group. The list is reloaded only when the
    ''' valid date differs from remD_PS_MOD, which avoids repeating the query each time focus leaves
    ''' the box.
    ''' </summary>
    Private Sub tbD_PS_MOD_Leave(sender As Object, e As EventArgs) Handles tbD_PS_MOD.Leave
        FormatInputDate(tbD_PS_MOD, True)
        If CheckDate(tbD_PS_MOD.Text) Then
            If tbD_PS_MOD.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_PS_MOD.Text.Trim) < FormatDateForEqual("01.10.2012") Then
                gbPEREOF_OSN.Enabled = False
            Else
                gbPEREOF_OSN.Enabled = True
            End If
            If tbD_PS_MOD.Text.Trim.Length > 0 AndAlso tbD_PS_MOD.Text.Trim <> remD_PS_MOD Then
                FillGridPS("", "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Filtering runs on every keystroke, and full formatting waits for Leave.
    ''' </summary>
    Private Sub tbD_PS_MOD_TextChanged(sender As Object, e As EventArgs) Handles tbD_PS_MOD.TextChanged
        FiltrInputDate(tbD_PS_MOD)
    End Sub

    Private Sub tbD_PRED_PEREOF_Leave(sender As Object, e As EventArgs) Handles tbD_PRED_PEREOF.Leave
        FormatInputDate(tbD_PRED_PEREOF, True)
    End Sub

    Private Sub tbD_PRED_PEREOF_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED_PEREOF.TextChanged
        FiltrInputDate(tbD_PRED_PEREOF)
    End Sub

    Private Sub tbD_SIGN_PEREOF_TextChanged(sender As Object, e As EventArgs) Handles tbD_SIGN_PEREOF.TextChanged
        FiltrInputDate(tbD_SIGN_PEREOF)
    End Sub

    Private Sub tbD_SIGN_PEREOF_Leave(sender As Object, e As EventArgs) Handles tbD_SIGN_PEREOF.Leave
        FormatInputDate(tbD_SIGN_PEREOF, True)

        ' The checkbox makes sense only when a signing date exists, so it follows whether the text
        ' is empty.
        cbD_SIGN_EQ_D_BEGIN.Enabled = Not String.IsNullOrEmpty(tbD_SIGN_PEREOF.Text)
    End Sub

    ''' <summary>
    ''' The same rule is reapplied when the box is enabled or disabled by other code.
    ''' </summary>
    Private Sub tbD_SIGN_PEREOF_EnabledChanged(sender As Object, e As EventArgs) Handles tbD_SIGN_PEREOF.EnabledChanged
        cbD_SIGN_EQ_D_BEGIN.Enabled = Not String.IsNullOrEmpty(tbD_SIGN_PEREOF.Text)
    End Sub

    ''' <summary>
    ''' Changes driven by EnabledChangedByForm are ignored. Otherwise a disabled checkbox is also
    ''' unchecked, so a hidden choice cannot stay active.
    ''' </summary>
    Private Sub cbD_SIGN_EQ_D_BEGIN_EnabledChanged(sender As Object, e As EventArgs) Handles cbD_SIGN_EQ_D_BEGIN.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If cbD_SIGN_EQ_D_BEGIN.Enabled = False Then cbD_SIGN_EQ_D_BEGIN.Checked = False
    End Sub

    ''' <summary>
    ''' Enter moves on to the list tab only when a change date and one of the three bases are set.
    ''' Otherwise the user is sent back to tabPereof, and the key is left unhandled.
    ''' </summary>
    Private Sub tbD_END_NEW_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_END_NEW.KeyDown
        If e.KeyCode = Keys.Enter Then
            If tbD_PS_MOD.Text.Length = 0 Then
                Message.Information("Укажите дату внесения изменений.", Me.Text)
                Me.tabPS_Pereof.SelectedTab = Me.tabPereof
                tbD_PS_MOD.Focus()
                Exit Sub
            End If

            If Not rbChangeResidentInfo.Checked And Not rbPEREOF_OSN_p8_9.Checked And Not rbPEREOF_OSN_p8_8.Checked Then
                Message.Information("Укажите основание для внесения изменений.", Me.Text)
                Me.tabPS_Pereof.SelectedTab = Me.tabPereof
                Exit Sub
            End If
            e.Handled = True
            Me.tabPS_Pereof.SelectedTab = Me.tabListPS
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub tbD_END_NEW_Leave(sender As Object, e As EventArgs) Handles tbD_END_NEW.Leave
        FormatInputDate(tbD_END_NEW, True)
    End Sub

    Private Sub tbD_END_NEW_TextChanged(sender As Object, e As EventArgs) Handles tbD_END_NEW.TextChanged
        FiltrInputDate(tbD_END_NEW)
    End Sub

    ''' <summary>
    ''' The grid is reloaded for the new filter first, then the signatory lists. Index 0 (all
    ''' residents) passes an empty ID.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbResidents.SelectedIndexChanged
        FillGridPS("", "")

        If cmbResidents.SelectedIndex > 0 Then
            FillTabPodpisi(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString)
        Else
            FillTabPodpisi("")
        End If

    End Sub

    ''' <summary>
    ''' Enter acts like Tab here: SelectNextControl moves forward over tab stops, into nested
    ''' containers, and wraps around.
    ''' </summary>
    Private Sub tbPRIM_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPRIM.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter first switches to tabVBKInfo so the next control in the tab order is visible when it
    ''' gets focus.
    ''' </summary>
    Private Sub tbNAMEB_OFORM_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNAMEB_OFORM.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.tabPS_Pereof.SelectedTab = Me.tabVBKInfo
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbTYPE_DOC_PRED_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbTYPE_DOC_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_DOC_PRED_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_DOC_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' As with tbNAMEB_OFORM, the tab is switched before focus moves on.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.tabPS_Pereof.SelectedTab = Me.tabVBKInfo
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The copy count appears only for printer output and resets to 1 each time printing is turned
    ''' on.
    ''' </summary>
    Private Sub ChkPrintToPrinter_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPrintToPrinter.CheckedChanged
        If ChkPrintToPrinter.Checked Then
            lbCopies.Visible = True
            nudCopies.Visible = True
            nudCopies.Value = 1
        Else
            lbCopies.Visible = False
            nudCopies.Visible = False
        End If
    End Sub

    Private Sub ChkPrintToPrinter_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkPrintToPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkPrintToFile_KeyDown(sender As Object, e As KeyEventArgs) Handles ChkPrintToFile.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PS_MOD_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PS_MOD.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PRED_PEREOF_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PRED_PEREOF.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

End Class
