' Shows a journal of archive files of electronic records (ЭСВТ) sent on behalf of the bank, and
' edits the send status, send date, note and reply notice of the selected file. FillGrid runs the
' U4512_ESVT_SELECT procedure with the filter controls into the shared DataSet DS, then rebuilds
' the table style ts. Grid cell reads go through GetColNumberByName(ts, tsColumnsCount, ...), so
' ts and tsColumnsCount must describe the current grid. Each change of current cell calls
' FillFieldsCurFile, which copies the row into the edit controls and writes any stored notice to a
' temporary file. Save4512U writes back through U4512_ESVT_UPDATE and DeleteReplyFromDB removes
' the stored notice; both then reload through FillGrid.
Imports System.IO
Imports System.Data.SqlClient

Public Class Frm4512U_ESVT_JOURNAL

#Region "Объявление переменных"

    ''' <summary>
    ''' FillGrid empties and refills this one table style object on every reload instead of creating
    ''' a new one, so every column lookup in the form reads the same instance.
    ''' </summary>
    Dim ts As New DataGridTableStyle
    ''' <summary>
    ''' Number of column styles added to ts by the last FillGrid. It is passed with ts to
    ''' GetColNumberByName and PositionInGrid, so it must be reset whenever ts is rebuilt.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count of the last query result. It is zero while the grid is cleared, and
    ''' FillFieldsCurFile, btnKVITOK_Click and btnUV_Click use that to skip reading cells.
    ''' </summary>
    Dim GridDocCount As Integer = 0
    ''' <summary>
    ''' Passed to every column style when FillGrid builds them. MnuColorOff_Click flips it and
    ''' rebuilds the grid so the new styles receive the new value.
    ''' </summary>
    Dim Priz_Color As Boolean = True
    ''' <summary>
    ''' Set by GridDoc_MouseUp when a column header is clicked and cleared by GridDoc_Paint after it
    ''' has acted once, so the repositioning runs on only one repaint.
    ''' </summary>
    Dim FlagForPaint As Boolean = False
    ''' <summary>
    ''' Index of the header column last clicked; GridDoc_Paint makes it the current cell's column.
    ''' </summary>
    Dim CurrentColumn As Integer
    ''' <summary>
    ''' FILE_ID of the row last loaded by FillFieldsCurFile, or 0 when no row is current. It lets a
    ''' rebuild or a header-sort repaint bring the same file back into view.
    ''' </summary>
    Dim CurrentFILE_ID As Integer
    ''' <summary>
    ''' Form-level query result, refilled in place by FillGrid. CurRowInDS and FillFieldsCurFile
    ''' read the REPLY column from it, because that column has no grid style.
    ''' </summary>
    Dim DS As New DataSet

    ''' <summary>
    ''' Temporary copy of the notice stored in the database for the current row. btnShowReplyInDB
    ''' opens this file, and FillFieldsCurFile resets it to empty on each row change.
    ''' </summary>
    Dim strFULLNAME_FILE_FROM_DB_TEMP As String = ""
    ''' <summary>
    ''' File whose bytes Save4512U uploads as the notice. FillFieldsCurFile sets it to the temporary
    ''' copy of the stored notice, Check_UVED replaces it with a newly chosen file, and an empty
    ''' value means no notice is sent.
    ''' </summary>
    Dim strFULLNAME_FILE_FOR_DB As String = ""

#End Region

    ''' <summary>
    ''' On load, the filter and edit combos get their items, the editing buttons start disabled, and
    ''' the unfiltered journal is loaded without a "nothing found" message.
    ''' </summary>
    Private Sub Frm4512_JOURNAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbPR_KVITOK_USL.Items.Clear()
        ' The empty first item means "no status filter"; FillGrid turns indexes 1 to 3 into the
        ' status codes '0', '1' and '2'.
        cmbPR_KVITOK_USL.Items.Add("")
        cmbPR_KVITOK_USL.Items.Add("Отправлен")
        cmbPR_KVITOK_USL.Items.Add("Принят")
        cmbPR_KVITOK_USL.Items.Add("Не принят")
        cmbPR_KVITOK_USL.SelectedIndex = 0

        ' This combo has no empty item, so its indexes 0, 1 and 2 are the status codes themselves.
        ' btnSave_Click and FillFieldsCurFile both depend on this order.
        cmbPR_KVITOK.Items.Clear()
        cmbPR_KVITOK.Items.Add("Отправлен")
        cmbPR_KVITOK.Items.Add("Принят")
        cmbPR_KVITOK.Items.Add("Не принят")

        btnShowReply.Enabled = False
        btnDelReplyInDB.Enabled = False
        btnShowReplyInDB.Enabled = False
        btnEdit.Enabled = False
        btnDel.Enabled = False
        btnSave.Enabled = False

        ' FillGrid enables edit, delete and save when rows are found, so the audit restriction is
        ' applied again after it returns.
        FillGrid(0, False)
        If BCCAS.Current.User.IsAUDIT Then
            btnDelReplyInDB.Enabled = False
            btnSave.Enabled = False
        End If

        tbNUM_F_BEG.Focus()
        Common.SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Returns False after warning the user and focusing the offending box if either range is
    ''' reversed. A bound left empty disables that check.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False
        ' The numbers are compared as integers, so a start of 5 with an end of 3 is rejected,
        ' while 5 to 5 passes.
        If tbNUM_F_BEG.Text.Trim.Length <> 0 And tbNUM_F_END.Text.Trim.Length <> 0 Then
            If CInt(tbNUM_F_BEG.Text.Trim) > CInt(tbNUM_F_END.Text.Trim) Then
                Beep()
                MsgBox("Неверный диапазон Порядкового номера архивного файла за день.", MsgBoxStyle.Exclamation, Text)
                tbNUM_F_BEG.Focus()
                Exit Function
            End If
        End If
        ' Dates are compared through Common.FormatDateForEqual on both sides, so its output order
        ' decides whether a range counts as reversed.
        If tbDATE_F_BEG.Text.Trim.Length <> 0 And tbDATE_F_END.Text.Trim.Length <> 0 Then
            If Common.FormatDateForEqual(tbDATE_F_BEG.Text) > Common.FormatDateForEqual(tbDATE_F_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                tbDATE_F_BEG.Focus()
                Exit Function
            End If
        End If
        CheckUslOtbora = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the journal with the current filters, rebuilds the column styles, selects the row
    ''' with FILE_ID pID through PositionInGrid, and refreshes the detail fields. pFlagShowMsg
    ''' controls whether an empty result is reported to the user.
    ''' </summary>
    Private Sub FillGrid(ByVal pID As Integer, ByVal pFlagShowMsg As Boolean)
        Try

            ' Detail controls are blanked first, so they do not keep values from the old row if
            ' the query fails.
            ClearFieldsCurFile()

            GridDoc.CaptionVisible = False
            GridDoc.CaptionText = ""
            LbCount.Text = ""
            GridDocCount = 0
            ' Unbinding and dropping the style before the DataSet is cleared and refilled keeps
            ' the grid from painting rows of a half-loaded table.
            GridDoc.DataSource = Nothing
            GridDoc.TableStyles.Clear()

            Dim I As Integer
            ' The literal text NULL stands for "no condition". The dates and status flags are
            ' pasted into the command as NULL or as their value, while the two numbers become real
            ' parameters below.
            Dim strNUM_F_BEG As String = "NULL"
            Dim strNUM_F_END As String = "NULL"
            Dim strDATE_F_BEG As String = "NULL"
            Dim strDATE_F_END As String = "NULL"
            Dim strPR_KVITOK As String = "NULL"
            Dim strSTATUS_MINUS_CHECK As String = "NULL"
            Dim strSTATUS_NULL As String = "NULL"

            If tbNUM_F_BEG.Text.Trim.Length > 0 Then
                strNUM_F_BEG = tbNUM_F_BEG.Text.Trim
            End If
            If tbNUM_F_END.Text.Trim.Length > 0 Then
                strNUM_F_END = tbNUM_F_END.Text.Trim
            End If
            If tbDATE_F_BEG.Text.Trim.Length > 0 Then
                strDATE_F_BEG = Common.FormatDateForSQL(tbDATE_F_BEG.Text.Trim)
            End If
            If tbDATE_F_END.Text.Trim.Length > 0 Then
                strDATE_F_END = Common.FormatDateForSQL(tbDATE_F_END.Text.Trim)
            End If

            ' Filter index 1, 2 or 3 becomes the quoted code '0', '1' or '2'; index 0, the empty
            ' item, keeps NULL.
            If cmbPR_KVITOK_USL.SelectedIndex = 1 Then
                strPR_KVITOK = "'0'"
            End If
            If cmbPR_KVITOK_USL.SelectedIndex = 2 Then
                strPR_KVITOK = "'1'"
            End If
            If cmbPR_KVITOK_USL.SelectedIndex = 3 Then
                strPR_KVITOK = "'2'"
            End If
            ' Each checkbox sends 1 when ticked and NULL otherwise, never 0.
            If chkSTATUS_MINUS_CHECK.Checked Then
                strSTATUS_MINUS_CHECK = "1"
            End If

            If chkSTATUS_NULL.Checked Then
                strSTATUS_NULL = "1"
            End If

            ' The bank ID is taken from Common.gBANK_ID here, while Save4512U and
            ' DeleteReplyFromDB use BCCAS.Current.Bank.ID.
            Dim DA As New SqlDataAdapter("EXECUTE U4512_ESVT_SELECT  @BANK_ID              = " & Common.gBANK_ID.ToString & _
                                         ",  @NUM_F_BEG            = @NUM_F_BEG" & _
                                         ",  @NUM_F_END            = @NUM_F_END" & _
                                         ",  @DATE_F_BEG           = " & strDATE_F_BEG & _
                                         ",  @DATE_F_END           = " & strDATE_F_END & _
                                         ",  @PR_KVITOK            = " & strPR_KVITOK & _
                                         ",  @STATUS_MINUS_CHECK   = " & strSTATUS_MINUS_CHECK & _
                                         ",  @STATUS_NULL          = " & strSTATUS_NULL, _
                                         Common.gConString)
            ' The "NULL" marker is turned into DBNull, so an empty number box sends a database
            ' NULL rather than the text.
            DA.SelectCommand.Parameters.AddWithValue("@NUM_F_BEG", IIf(strNUM_F_BEG = "NULL", DBNull.Value, strNUM_F_BEG))
            DA.SelectCommand.Parameters.AddWithValue("@NUM_F_END", IIf(strNUM_F_END = "NULL", DBNull.Value, strNUM_F_END))

            ' Only the rows are cleared, not the tables, so the refill lands in the same "4512U"
            ' table that ts.MappingName names.
            DS.Clear()
            DA.SelectCommand.CommandTimeout = Common.gCommandTimeout
            DA.Fill(DS, "4512U")
            GridDoc.Enabled = True
            GridDoc.DataSource = DS
            GridDoc.DataMember = "4512U"

            ' Counter and column styles are reset together because GetColNumberByName relies on
            ' both matching the same rebuild.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ts.MappingName = "4512U"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' The label reads "current / total": with three rows and the cursor on the first it
            ' shows "1 / 3", and with no rows it shows "0 / 0".
            GridDocCount = DS.Tables(0).Rows.Count
            LbCount.Text = CStr(IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString)) & " / " & GridDocCount.ToString

            ' One style object is created for each result column. Only columns named in the Select
            ' Case are added to ts, so any other column, REPLY among them, has no grid column and
            ' is read from DS instead.
            Dim IDCol As ClsStyle4512U_JOURNAL
            For I = 0 To DS.Tables(0).Columns.Count - 1
                IDCol = New ClsStyle4512U_JOURNAL

                ' Every column style gets the PR_KVITOK column name, the grid and the current
                ' colour flag at creation, so a change of Priz_Color takes effect only after a
                ' rebuild.
                IDCol.Style4512U_JOURNAL("PR_KVITOK", GridDoc, Priz_Color)

                IDCol.ReadOnly = True
                IDCol.NullText = ""
                IDCol.Alignment = HorizontalAlignment.Left

                Select Case DS.Tables(0).Columns(I).ColumnName.Trim
                    ' BANK_ID, FILE_ID, ARJFILEPATH and PR_KVITOK are added with width 0. They
                    ' stay invisible but keep a column index, so GridDoc.Item can still read them
                    ' by name.
                    Case "BANK_ID"
                        IDCol.HeaderText = ""
                        IDCol.MappingName = "BANK_ID"
                        IDCol.Width = 0
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "FILE_ID"
                        IDCol.HeaderText = ""
                        IDCol.MappingName = "FILE_ID"
                        IDCol.Width = 0
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "NUM_F"
                        IDCol.HeaderText = "Номер" & vbCrLf & "файла" & vbCrLf & "за день"
                        IDCol.MappingName = "NUM_F"
                        IDCol.Width = 80
                        IDCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "DATE_F"
                        IDCol.HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & "файла"
                        IDCol.MappingName = "DATE_F"
                        IDCol.Width = 110
                        IDCol.Alignment = HorizontalAlignment.Center
                        IDCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "DATE_O"
                        IDCol.HeaderText = "Дата" & vbCrLf & "отправки" & vbCrLf & "файла в ФТС"
                        IDCol.MappingName = "DATE_O"
                        IDCol.Width = 110
                        IDCol.Alignment = HorizontalAlignment.Center
                        IDCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "ARJFILENAME"
                        IDCol.HeaderText = "Имя" & vbCrLf & "архивного" & vbCrLf & "файла"
                        IDCol.MappingName = "ARJFILENAME"
                        IDCol.Width = 200
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "COUNT_PS"
                        IDCol.HeaderText = "Всего ЭСВТ" & vbCrLf & "в" & vbCrLf & "файле"
                        IDCol.MappingName = "COUNT_PS"
                        IDCol.Width = 80
                        IDCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "COUNT_ES_SEND"
                        IDCol.HeaderText = "Всего ЭСВТ в файле" & vbCrLf & "со статусом" & vbCrLf & "Отправлено"
                        IDCol.MappingName = "COUNT_ES_SEND"
                        IDCol.Width = 130
                        IDCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "COUNT_ES_ACSEPT"
                        IDCol.HeaderText = "Всего ЭСВТ в файле" & vbCrLf & "со статусом" & vbCrLf & "Получена квитанция" & vbCrLf & "о принятии"
                        IDCol.MappingName = "COUNT_ES_ACSEPT"
                        IDCol.Width = 130
                        IDCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "COUNT_ES_ERROR"
                        IDCol.HeaderText = "Всего ЭСВТ в файле" & vbCrLf & "со статусом" & vbCrLf & "Получена квитанция" & vbCrLf & "о непринятии"
                        IDCol.MappingName = "COUNT_ES_ERROR"
                        IDCol.Width = 130
                        IDCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "PR_KVITOK_NAME"
                        IDCol.HeaderText = "Статус" & vbCrLf & "архивного" & vbCrLf & "файла"
                        IDCol.MappingName = "PR_KVITOK_NAME"
                        IDCol.Width = 80
                        IDCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "ARJFILEPATH"
                        IDCol.HeaderText = "Путь к" & vbCrLf & "архивному" & vbCrLf & "файлу"
                        IDCol.MappingName = "ARJFILEPATH"
                        IDCol.Width = 0
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "FIO"
                        IDCol.HeaderText = "ФИО" & vbCrLf & "ответственного" & vbCrLf & "лица"
                        IDCol.MappingName = "FIO"
                        IDCol.Width = 110
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "DOLGNOST"
                        IDCol.HeaderText = "Должность" & vbCrLf & "ответственного" & vbCrLf & "лица"
                        IDCol.MappingName = "DOLGNOST"
                        IDCol.Width = 110
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK_DESCR"
                        IDCol.HeaderText = "Наличие" & vbCrLf & "квитанции(й)" & vbCrLf & "о непринятии ЭСВТ"
                        IDCol.MappingName = "STATUS_CHECK_DESCR"
                        IDCol.Width = 180
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    ' PR_KVITOK holds the raw status code that FillFieldsCurFile maps back to
                    ' cmbPR_KVITOK indexes; PR_KVITOK_NAME is its visible text.
                    Case "PR_KVITOK"
                        IDCol.HeaderText = ""
                        IDCol.MappingName = "PR_KVITOK"
                        IDCol.Width = 0
                        IDCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "PRIM"
                        IDCol.HeaderText = "Примечание"
                        IDCol.MappingName = "PRIM"
                        IDCol.Width = 100
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "DKOR"
                        IDCol.HeaderText = "Дата" & vbCrLf & "корректировки"
                        IDCol.MappingName = "DKOR"
                        IDCol.Width = 110
                        IDCol.Alignment = HorizontalAlignment.Center
                        IDCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "UID_NAME"
                        IDCol.HeaderText = "Пользователь," & vbCrLf & "выполнявший" & vbCrLf & "корректировку"
                        IDCol.MappingName = "UID_NAME"
                        IDCol.Width = 110
                        IDCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "REPLY_FILENAME"
                        IDCol.HeaderText = "Имя" & vbCrLf & "файла" & vbCrLf & "уведомления"
                        IDCol.MappingName = "REPLY_FILENAME"
                        IDCol.Width = 220
                        IDCol.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                    Case "D_REPLY"
                        IDCol.HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & "уведомления"
                        IDCol.MappingName = "D_REPLY"
                        IDCol.Width = 110
                        IDCol.Alignment = HorizontalAlignment.Center
                        IDCol.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(IDCol)
                        tsColumnsCount += 1
                End Select
            Next

            ' The collection is cleared again just before adding, so it never holds ts twice.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()

            ' Called with FILE_ID as the key column and pID as the wanted value; Load and
            ' btnSelect pass 0. FillFieldsCurFile runs after it, so the detail fields describe
            ' whichever row is current once positioning is done.
            PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", pID)

            FillFieldsCurFile()

            ' Edit, delete and save are tied to a non-empty result; with no rows, only the
            ' optional message remains.
            If GridDocCount > 0 Then
                btnEdit.Enabled = True
                btnDel.Enabled = True
                btnSave.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDel.Enabled = False
                btnSave.Enabled = False
                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Text)
                End If
            End If

            ' After FillFieldsCurFile; setting LblImageInDB.Text there keeps btnDelReplyInDB closed to
            ' audit users through its TextChanged handler too.
            If BCCAS.Current.User.IsAUDIT Then
                btnDelReplyInDB.Enabled = False
                btnDel.Enabled = False
                btnSave.Enabled = False
            End If

        Catch ex As Exception
            Common.MsgError("Ошибка при отборе архивных файлов." & vbCrLf & ex.ToString, Text)
        Finally
            ' The connection is closed only if something left it open; this also covers a call
            ' from Save4512U, which opens the same connection before reloading.
            If gConString.State <> ConnectionState.Closed Then
                gConString.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The "accepted ЭСВТ with check status" filter applies only when the status filter is "Принят"
    ''' (index 2). For any other choice the box is unticked as well as disabled, so FillGrid never
    ''' sends a leftover 1.
    ''' </summary>
    Private Sub cmbPR_KVITOK_USL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPR_KVITOK_USL.SelectedIndexChanged
        If cmbPR_KVITOK_USL.SelectedIndex = 2 Then
            chkSTATUS_MINUS_CHECK.Enabled = True
        Else
            chkSTATUS_MINUS_CHECK.Checked = False
            chkSTATUS_MINUS_CHECK.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The old result is dropped before validation, so a reversed range leaves an empty grid rather
    ''' than stale rows.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        btnEdit.Enabled = False
        btnDel.Enabled = False
        btnSave.Enabled = False
        GridDoc.DataSource = Nothing
        GridDoc.TableStyles.Clear()
        GridDocCount = 0
        LbCount.Text = ""
        If CheckUslOtbora() Then
            ' Passing True makes an empty result produce the "nothing found" message.
            FillGrid(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Resets every filter control to its blank state and reruns the selection, which reloads the
    ''' whole journal.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbNUM_F_BEG.Text = ""
        tbNUM_F_END.Text = ""
        tbDATE_F_BEG.Text = ""
        tbDATE_F_END.Text = ""
        cmbPR_KVITOK_USL.SelectedIndex = 0
        chkSTATUS_MINUS_CHECK.Checked = False
        chkSTATUS_NULL.Checked = False
        btnSelect_Click(sender, e)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditZAPROS()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, has Frm4512U_ESVT_ARJ.DeleteNUM_F act on the current FILE_ID, and
    ''' reloads with pID 0.
    ''' </summary>
    Private Sub DelZAPROS()
        If GridDoc.CurrentRowIndex < 0 Then Exit Sub
        If BCCAS.Message.Question("Вы действительно хотите удалить текущий архивный файл из Журнала регистрации?", Text, True) <> DialogResult.Yes Then Exit Sub

        Frm4512U_ESVT_ARJ.DeleteNUM_F(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")).ToString)

        FillGrid(0, False)
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        DelZAPROS()
    End Sub

    Private Sub GridDoc_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.DoubleClick
        EditZAPROS()
    End Sub

    Private Sub MnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDel.Click
        DelZAPROS()
    End Sub

    Private Sub MnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEdit.Click
        EditZAPROS()
    End Sub

    ''' <summary>
    ''' Opens the details dialog for the current row. Its FILE_ID and result flag are exchanged
    ''' through members accessed by the Frm4512U_ESVT_JOURNAL_DETAILS class name, set before
    ''' ShowDialog and read after it.
    ''' </summary>
    Private Sub EditZAPROS()
        If GridDoc.CurrentRowIndex < 0 Then Exit Sub

        Frm4512U_ESVT_JOURNAL_DETAILS.saveFILE_ID = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")).ToString
        ' The flag is cleared before the dialog opens, so only an update confirmed during this
        ' dialog triggers a reload.
        Frm4512U_ESVT_JOURNAL_DETAILS.saveFlag_Update_OK = False
        Dim FormAdd As New Frm4512U_ESVT_JOURNAL_DETAILS
        FormAdd.ShowDialog()
        ' The reload passes the same FILE_ID, so PositionInGrid can return to the edited file
        ' after the rows are refreshed.
        If Frm4512U_ESVT_JOURNAL_DETAILS.saveFlag_Update_OK Then
            FillGrid(CInt(Frm4512U_ESVT_JOURNAL_DETAILS.saveFILE_ID), True)
        End If
    End Sub

    ''' <summary>
    ''' Edit and delete are offered only when a row is current, delete never for audit users, and
    ''' the colour item's caption names the action that a click will take.
    ''' </summary>
    Private Sub CntMnu4512U_JOURNAL_Popup(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CntMnu4512U_JOURNAL.Popup
        MnuEdit.Enabled = False
        MnuDel.Enabled = False
        If GridDoc.CurrentRowIndex >= 0 Then
            MnuEdit.Enabled = True
            MnuDel.Enabled = True
        End If
        If BCCAS.Current.User.IsAUDIT Then
            MnuDel.Enabled = False
        End If

        MnuColor.Enabled = True
        If Priz_Color = False Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If
    End Sub

    ''' <summary>
    ''' Flips the colour flag, then rebuilds the grid, because the style objects only take the flag
    ''' when created. CurrentFILE_ID is passed so the same file stays selected.
    ''' </summary>
    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not (Priz_Color)
        FillGrid(CurrentFILE_ID, False)
        GridDoc.Refresh()
    End Sub

    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        Dim FormLeg As New FrmLegenda4512U_JOURNAL
        FormLeg.ShowDialog()
    End Sub

    ''' <summary>
    ''' Validates the send date, then turns the status combo index into its code. Index -1 (no
    ''' status) keeps "NULL", which Save4512U sends as DBNull.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim strPR_KVITOK As String = "NULL"

        If Check() Then
            Select Case cmbPR_KVITOK.SelectedIndex
                Case 0
                    strPR_KVITOK = "0"
                Case 1
                    strPR_KVITOK = "1"
                Case 2
                    strPR_KVITOK = "2"
            End Select
            Save4512U(strPR_KVITOK)
        End If
    End Sub

    ''' <summary>
    ''' Requires a send date that is not earlier than the row's formation date DATE_F. For example,
    ''' a send date one day before DATE_F is rejected, while the same day passes.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        If Me.tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Text)
            Me.tbDATE_O.Focus()
            Exit Function
        ElseIf Common.FormatDateForEqual(CStr(Format(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "DATE_F")), "dd.MM.yyyy"))) > Common.FormatDateForEqual(Me.tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Text)
            Me.tbDATE_O.Focus()
            Exit Function
        End If
        Check = True
    End Function

    ''' <summary>
    ''' Saves status, note, send date, notice date and notice file of the current row through
    ''' U4512_ESVT_UPDATE, then reloads on success. pPR_KVITOK is "0", "1", "2" or "NULL".
    ''' </summary>
    Private Sub Save4512U(ByVal pPR_KVITOK As String)
        ' This local DataSet hides the form field DS; FillGrid and CurRowInDS still work on the
        ' field.
        Dim DS As New DataSet
        Dim mRC As Integer
        ' Holds the notice bytes to upload. The bytes are sent only when strFULLNAME_FILE_FOR_DB
        ' names a file, so this one-byte starting array is never uploaded.
        Dim mREPLY() As Byte = New Byte(0) {}

        ' Check_UVED returns False only for a named notice file that does not exist. With an empty
        ' box it returns True and leaves strFULLNAME_FILE_FOR_DB as FillFieldsCurFile set it, so a
        ' stored notice is re-sent from its temporary copy.
        If Check_UVED() Then
            ' считывание файла с УВЕДОМЛЕНИЕМ в массив
            If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                ' Opened read-only and closed in the Finally below, also on the early Exit Sub
                ' after a read error.
                Dim fsArcFile As New FileStream(strFULLNAME_FILE_FOR_DB.Trim, FileMode.OpenOrCreate, FileAccess.Read)
                ' VB array bounds are upper bounds, so the bound is Length - 1 and the array holds
                ' exactly the file. FillFieldsCurFile writes back the whole buffer, so the two
                ' sizes must change together.
                mREPLY = New Byte(CInt(fsArcFile.Length) - 1) {}
                Try
                    fsArcFile.Read(mREPLY, 0, CInt(fsArcFile.Length))
                Catch er As IOException
                    ' An IOException abandons the whole save before the connection is opened, so
                    ' nothing is written to the database.
                    mREPLY = Nothing
                    MsgError("Ошибка при чтении файла с уведомлением:" & vbCrLf & strFULLNAME_FILE_FOR_DB.Trim & vbCrLf & _
                             er.Message & vbCrLf & er.Source.ToString, "Чтение файла с уведомлением.")
                    Exit Sub
                Finally
                    fsArcFile.Close()
                End Try
            End If
            ' Сохранение в базе данных 
            Try
                ' The global connection is opened here and closed in Finally, even though the
                ' FillGrid called on success has already closed it.
                gConString.Open()
                Dim cmd As New SqlCommand
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = "U4512_ESVT_UPDATE"
                cmd.Connection = gConString
                ' @RC is an output parameter the procedure fills; it is read after ExecuteNonQuery
                ' to choose the message.
                cmd.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
                cmd.Parameters.Add(New SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
                cmd.Parameters.Add(New SqlParameter("@UID", BCCAS.Current.User.UID))
                cmd.Parameters.Add(New SqlParameter("@FILE_ID", CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")))))
                ' Both optional text values map to DBNull: a status of "NULL" and an empty note.
                cmd.Parameters.Add(New SqlParameter("@PR_KVITOK", IIf(pPR_KVITOK = "NULL", DBNull.Value, pPR_KVITOK)))
                cmd.Parameters.Add(New SqlParameter("@PRIM", IIf(Me.tbPRIM.Text.Trim.Length = 0, DBNull.Value, Me.tbPRIM.Text.Trim)))
                ' The two date parameters are added only when their boxes have text, so an empty
                ' notice date sends no @D_REPLY parameter at all.
                If tbDATE_O.Text.Trim.Length > 0 Then
                    cmd.Parameters.Add(New SqlParameter("@DATE_O", Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_O.Text.Trim)))
                End If
                If tbD_REPLY.Text.Trim.Length > 0 Then
                    cmd.Parameters.Add(New SqlParameter("@D_REPLY", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY.Text.Trim)))
                End If

                ' Filename and bytes are sent together or not at all; the filename is only the
                ' name part of the path, which for a stored notice is the temporary copy's name.
                If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                    cmd.Parameters.Add(New SqlParameter("@REPLY_FILENAME", IO.Path.GetFileName(strFULLNAME_FILE_FOR_DB.Trim)))
                    cmd.Parameters.Add(New SqlParameter("@REPLY", mREPLY))
                End If

                cmd.ExecuteNonQuery()

                mRC = CInt(cmd.Parameters("@RC").Value)
                ' 10 is a general update failure and 15 means the file row is gone. 0 reloads the
                ' grid on the same FILE_ID before confirming. Any other code shows nothing.
                Select Case mRC
                    Case 10
                        Common.MsgError("Ошибка при обновлении информации об архивном файле.", Text)
                    Case 15
                        Common.MsgError("Архивный файл не найден в базе данных. Обновите список архивных файлов.", Text)
                    Case 0
                        FillGrid(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Text)
                End Select
            Catch er As Exception
                MsgError("Ошибка при коррекции информации в таблице U4512_ESVT." & vbCrLf & er.Message.ToString, "Сообщение об ошибке")
            Finally
                ' Close is also reached after FillGrid has closed the connection; closing a closed
                ' SqlConnection is allowed.
                gConString.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Copies the current grid row into the edit controls and, when the row has a stored notice,
    ''' writes it to a temporary file that the show button and a later save use. It runs after each
    ''' FillGrid and on every change of current cell.
    ''' </summary>
    Private Sub FillFieldsCurFile()
        ' State from the previous row is dropped first, including a notice file the user had
        ' picked, so a row change never carries a chosen file over to another file record.
        CurrentFILE_ID = 0
        tbReplyFile.Text = ""
        strFULLNAME_FILE_FROM_DB_TEMP = ""
        strFULLNAME_FILE_FOR_DB = ""
        ' With no rows CurrentRowIndex can still be 0, so the row count is checked as well.
        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then

            ' Kept so the grid can be rebuilt or re-sorted onto this same file.
            CurrentFILE_ID = CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")))

            ' A NULL status clears the combo.
            If Not IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PR_KVITOK"))) Then
                ' Codes "0", "1" and "2" select items 0 to 2 of cmbPR_KVITOK, the order built in
                ' Load. Any other code leaves the previous selection unchanged.
                Select Case GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PR_KVITOK")).ToString
                    Case "0"
                        cmbPR_KVITOK.SelectedIndex = 0
                    Case "1"
                        cmbPR_KVITOK.SelectedIndex = 1
                    Case "2"
                        cmbPR_KVITOK.SelectedIndex = 2
                End Select
            Else
                cmbPR_KVITOK.SelectedIndex = -1
            End If
            ' A NULL note becomes an empty box rather than DBNull text.
            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM"))) Then
                tbPRIM.Text = ""
            Else
                tbPRIM.Text = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString
            End If
            ' DATE_O is formatted straight from the cell; unlike D_REPLY, it is not checked for
            ' DBNull first.
            tbDATE_O.Text = Format(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "DATE_O")), "dd.MM.yyyy")

            If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) Then
                tbD_REPLY.Text = ""
            Else
                tbD_REPLY.Text = Format(CDate(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))), "dd.MM.yyyy")
            End If

            ' REPLY has no grid column, so its row is found in DS by FILE_ID. The grid can be
            ' sorted, and then its row index no longer matches the DataTable's.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")) Then
                LblImageInDB.Text = ""
            Else
                LblImageInDB.Text = "В базе данных есть файл с уведомлением: "
                If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) Then
                    LblImageInDB.Text &= "<без имени>.txt"
                Else
                    LblImageInDB.Text &= GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If
            End If

            ' The same REPLY cell is looked up again to extract the notice bytes once the label is
            ' set.
            If Not (IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY"))) Then
                Dim ms As Stream
                Dim buffer() As Byte
                Dim size As Long
                Dim stTempFile As String = ""
                buffer = DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")
                ' The whole stored notice is written, as Save4512U stores exactly the file.
                size = buffer.Length

                ' The temporary file is named after REPLY_FILENAME. An empty returned path skips
                ' the write and leaves both path fields empty, so the stored notice cannot be
                ' shown or re-sent from this row.
                stTempFile = BCCAS.SpecialDirectory.CreateTempFile(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)
                If stTempFile.Length <> 0 Then

                    ' Closed in Finally. After a write error the method exits before the path
                    ' fields are set, so a partly written file is never offered.
                    Dim fsFlagTracker As New FileStream(stTempFile, FileMode.OpenOrCreate, FileAccess.Write)
                    Try
                        fsFlagTracker.Write(buffer, 0, CInt(size))
                    Catch er As IOException
                        MsgError("Ошибка при записи файла на диск. " & vbCrLf & er.Message & vbCrLf & er.Source.ToString, "Сообщение об ошибке")
                        Exit Sub
                    Finally
                        fsFlagTracker.Close()
                    End Try

                    ' Both paths point at the same copy: one for viewing, and one that Save4512U
                    ' uploads unless the user picks another file.
                    strFULLNAME_FILE_FROM_DB_TEMP = stTempFile
                    strFULLNAME_FILE_FOR_DB = stTempFile

                End If

            End If

        Else
            ' Reached when no row is current or the result is empty.
            ClearFieldsCurFile()
        End If
    End Sub

    ''' <summary>
    ''' Blanks only the visible detail controls; CurrentFILE_ID and the two path fields are left for
    ''' FillFieldsCurFile to reset. Emptying LblImageInDB disables the stored-notice buttons through
    ''' its TextChanged handler.
    ''' </summary>
    Private Sub ClearFieldsCurFile()
        tbPRIM.Text = ""
        cmbPR_KVITOK.SelectedIndex = -1
        tbDATE_O.Text = ""
        tbD_REPLY.Text = ""
        tbReplyFile.Text = ""
        LblImageInDB.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the receipt dialog, then reloads the journal on the current FILE_ID, because the
    ''' dialog may have changed statuses. With an empty grid there is no row to return to, so
    ''' nothing is reloaded.
    ''' </summary>
    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click
        Dim FKVIT As New Frm4512U_ESVT_KVIT
        FKVIT.ShowDialog()
        If GridDocCount > 0 Then
            FillGrid(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
        End If
    End Sub

    ''' <summary>
    ''' Runs once after a header click: it puts the grid back on the file held in CurrentFILE_ID and
    ''' on the clicked column. FlagForPaint is then cleared so later repaints do nothing.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        If FlagForPaint Then
            If CurrentFILE_ID > 0 Then
                PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", CurrentFILE_ID)
            End If
            ' Setting CurrentCell raises CurrentCellChanged, which refreshes the counter and the
            ' detail fields for the repositioned row.
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)
            FlagForPaint = False
        End If
    End Sub

    ''' <summary>
    ''' Keeps the "current / total" label and the detail controls in step with the current row, by
    ''' the same rule FillGrid uses.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = CStr(IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString)) & " / " & GridDocCount.ToString
        FillFieldsCurFile()
    End Sub


    ''' <summary>
    ''' Enter leaves the status filter and moves to the check-status box only when that box is
    ''' enabled, which is only for "Принят"; otherwise it goes straight to the NULL-status box.
    ''' </summary>
    Private Sub cmbReply_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPR_KVITOK_USL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If chkSTATUS_MINUS_CHECK.Enabled Then
                chkSTATUS_MINUS_CHECK.Focus()
            Else
                chkSTATUS_NULL.Focus()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Enter in this and the other filter and edit boxes below moves to the next tab stop in tab
    ''' order, nested controls included, wrapping at the end; e.Handled keeps the key from the box
    ''' itself.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_BANK_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_BANK_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub ChkSTATUS_MINUS_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSTATUS_MINUS_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Each date box pairs Common's input filter on every text change with FormatInputDate when it
    ''' loses focus.
    ''' </summary>
    Private Sub tbDATE_F_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.LostFocus
        FormatInputDate(tbDATE_F_BEG, True)
    End Sub

    Private Sub tbDATE_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.TextChanged
        FiltrInputDate(tbDATE_F_BEG)
    End Sub

    Private Sub tbDATE_F_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.LostFocus
        FormatInputDate(tbDATE_F_END, True)
    End Sub

    Private Sub tbDATE_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.TextChanged
        FiltrInputDate(tbDATE_F_END)
    End Sub

    Private Sub tbNUM_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_BEG.TextChanged
        FiltrInputNumber(tbNUM_F_BEG)
    End Sub

    Private Sub tbNUM_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_END.TextChanged
        FiltrInputNumber(tbNUM_F_END)
    End Sub

    Private Sub tbDATE_O_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        FiltrInputDate(tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        FormatInputDate(tbDATE_O, True)
    End Sub

    ''' <summary>
    ''' Enter on the last filter box returns focus to the first one, tbNUM_F_BEG.
    ''' </summary>
    Private Sub chkSTATUS_NULL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSTATUS_NULL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbNUM_F_BEG.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Opens the month picker seeded with the box's current text. An empty sDate keeps the old
    ''' text, so closing the picker without a choice changes nothing.
    ''' </summary>
    Private Sub btnMonth_DATE_F_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F_BEG.Click
        Dim strStartDate = Me.tbDATE_F_BEG.Text.Trim
        Dim FormMonth = New FrmMonth(strStartDate, False)
        FormMonth.ShowDialog()
        Me.tbDATE_F_BEG.Text = IIf(FormMonth.sDate.Trim.Length > 0, FormMonth.sDate.Trim, Me.tbDATE_F_BEG.Text)
    End Sub

    Private Sub btnMonth_DATE_F_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F_END.Click
        Dim strStartDate = Me.tbDATE_F_END.Text.Trim
        Dim FormMonth = New FrmMonth(strStartDate, False)
        FormMonth.ShowDialog()
        Me.tbDATE_F_END.Text = IIf(FormMonth.sDate.Trim.Length > 0, FormMonth.sDate.Trim, Me.tbDATE_F_END.Text)
    End Sub

    Private Sub btnMonth_DATE_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_O.Click
        Dim strStartDate = Me.tbDATE_O.Text.Trim
        Dim FormMonth = New FrmMonth(strStartDate, False)
        FormMonth.ShowDialog()
        Me.tbDATE_O.Text = IIf(FormMonth.sDate.Trim.Length > 0, FormMonth.sDate.Trim, Me.tbDATE_O.Text)
    End Sub

    ''' <summary>
    ''' Only a hit on a column header arms GridDoc_Paint; clicks on cells or row headers do not.
    ''' </summary>
    Private Sub GridDoc_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles GridDoc.MouseUp
        Dim myInfo As DataGrid.HitTestInfo
        myInfo = GridDoc.HitTest(e.X, e.Y)
        If myInfo.Type = DataGrid.HitTestType.ColumnHeader Then
            FlagForPaint = True
            CurrentColumn = myInfo.Column
        End If
    End Sub

    Private Sub MnuKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuKVITOK.Click
        btnKVITOK.PerformClick()
    End Sub

    ''' <summary>
    ''' Lets the user pick the reply notice file, with the filter narrowed to the name expected for
    ''' the current archive file, then fills status and notice date from it.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim strFilter As String = ""
        Dim strNameFileUved As String = ""
        Dim strUVED As String = ""

        If GridDoc.CurrentRowIndex >= 0 Then
            strNameFileUved = GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "ARJFILENAME")).ToString
            ' The expected name is "UV" plus the archive name up to its first dot: "ABC.ARJ" gives
            ' "UVABC", matched as UVABC.TXT, UVABC.RTF or UVABC.XML.
            strUVED = "UV" & strNameFileUved.Substring(0, strNameFileUved.IndexOf("."))
            strFilter = "Text Format (" & strUVED & ".TXT;" & strUVED & ".RTF;" & strUVED & ".XML;)|" & _
                        strUVED & ".TXT;" & strUVED & ".RTF;" & strUVED & ".XML|All files (*.*)|*.*"
        Else
            strFilter = "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|All files (*.*)|*.*"
        End If

        OpenFileDialog1.Title = "Выбор файла с уведомлением о принятии/непринятии "
        OpenFileDialog1.Filter = strFilter

        ' The configured notice folder is used as the start folder only if it is set and exists;
        ' otherwise the dialog keeps its default.
        If gPathToESC4512U_UVED.ToString.Trim.Length > 0 AndAlso IO.Directory.Exists(gPathToESC4512U_UVED.ToString) Then
            OpenFileDialog1.InitialDirectory = gPathToESC4512U_UVED.ToString
        End If

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If OpenFileDialog1.FileName.Trim.Length > 0 Then
                tbReplyFile.Text = OpenFileDialog1.FileName.Trim
                ' Setting tbReplyFile enables the show button through its TextChanged handler
                ' before the XML is parsed.
                AutoFillStatusEM(tbReplyFile.Text)
            End If
        End If
        OpenFileDialog1.Dispose()
    End Sub

    ''' <summary>
    ''' Reads REZ_ARH and DATE_UV from the chosen notice and presets the status combo and notice
    ''' date. A missing or empty tag leaves the matching control unchanged.
    ''' </summary>
    Private Sub AutoFillStatusEM(ByVal FullPathToUved As String)
        Dim strTextFromXML As String = ""

        strTextFromXML = GetValueFromXML(FullPathToUved, "REZ_ARH")
        If strTextFromXML.Trim.Length >= 0 Then
            ' "не принят" is tested before "принят" because the second is contained in the first;
            ' "файл не принят" would otherwise select "Принят".
            If strTextFromXML.Trim.IndexOf("не принят") >= 0 Then
                cmbPR_KVITOK.SelectedIndex = 2
            ElseIf strTextFromXML.Trim.IndexOf("принят") >= 0 Then
                cmbPR_KVITOK.SelectedIndex = 1
            End If
        End If

        ' The value arrives from GetValueFromXML already with dot separators; it is written only
        ' if CheckDatDDMMYYYY accepts it.
        strTextFromXML = GetValueFromXML(FullPathToUved, "DATE_UV")
        If strTextFromXML.Trim.Length > 0 AndAlso CheckDatDDMMYYYY(strTextFromXML) Then
            tbD_REPLY.Text = SetDotForDate(strTextFromXML)
        End If

    End Sub

    ''' <summary>
    ''' Returns the trimmed text of the element Tag directly under the root UV, or an empty string
    ''' after showing a message when the file cannot be read, the tag is missing, or a required tag
    ''' is empty.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String) As String
        Dim DS As New DataSet
        Dim doc As New Xml.XmlDocument
        Dim ValueNode As Xml.XmlNode

        ' With no resolver, XmlDocument.Load does not fetch external entities or DTDs named in the
        ' file.
        doc.XmlResolver = Nothing
        GetValueFromXML = ""

        Try
            ' The file must load into a DataSet, with its inline schema, as well as into the
            ' XmlDocument; a failure in any of the three loads ends the function with an empty
            ' result.
            DS.ReadXmlSchema(XmlFile)
            DS.ReadXml(XmlFile)
            doc.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & vbCrLf & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            DS.Clear()
            Exit Function
        End Try

        Try
            ' The path is relative to the document root, so it matches only a direct child of a
            ' root element named UV.
            ValueNode = doc.SelectSingleNode("UV/" & Tag)
            If ValueNode Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                ' REZ_ARH and DATE_UV are required and reported when empty. DATE_UV is converted
                ' by ChangeSepDateToDot, and any other tag is returned as found.
                Select Case Tag
                    Case "REZ_ARH"
                        If ValueNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = ValueNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "DATE_UV"
                        If ValueNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = ChangeSepDateToDot(ValueNode.InnerText.Trim)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case Else
                        GetValueFromXML = ValueNode.InnerText.Trim
                End Select
            End If
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & vbCrLf & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try

    End Function

    ''' <summary>
    ''' Linear search of DS for FILE_ID. If no row matches, the function returns 0, the default of
    ''' an unassigned Integer result, which is the first row's index.
    ''' </summary>
    Private Function CurRowInDS(ByVal FILE_ID As Integer) As Integer
        Dim I As Integer
        With DS.Tables(0)
            For I = 0 To .Rows.Count - 1
                ' The cell is compared as Object with late binding, so the column's type decides
                ' how the equality is evaluated.
                If .Rows(I).Item("FILE_ID") = FILE_ID Then
                    CurRowInDS = I
                    Exit For
                End If
            Next
        End With
    End Function

    ''' <summary>
    ''' Opens the file the user picked, not the stored notice.
    ''' </summary>
    Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        ShowByViewerFromReestr(tbReplyFile.Text.Trim, Me.Handle, False)
    End Sub

    ''' <summary>
    ''' Opens the temporary copy FillFieldsCurFile wrote for the stored notice; it does nothing if
    ''' no copy exists.
    ''' </summary>
    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the stored notice only after a Yes answer.
    ''' </summary>
    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        If BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с уведомлением о принятии/непринятии архивного файла ?", Text, True) = DialogResult.Yes Then
            DeleteReplyFromDB()
        End If
    End Sub

    ''' <summary>
    ''' Runs U4512_ESVT_DELETE_REPLY for the current FILE_ID. Unlike Save4512U, it reads the return
    ''' code from column RC of the first result row, not from an output parameter.
    ''' </summary>
    Private Sub DeleteReplyFromDB()
        Dim DS As New DataSet
        Try
            ' @RC is passed as a literal 0; the code result is read from the returned row below.
            Dim DA As New SqlDataAdapter("EXECUTE U4512_ESVT_DELETE_REPLY " & _
                                         "@BANK_ID          = @BANK_ID, " & _
                                         "@FILE_ID          = @FILE_ID, " & _
                                         "@UID              = @UID, " & _
                                         "@RC               = 0", _
                                         gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            DA.SelectCommand.Parameters.AddWithValue("@FILE_ID", GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID")).ToString)
            DA.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            ' A result without rows or without an RC column raises an error here, which the Catch
            ' below reports.
            Dim mRC As Integer = CInt(DS.Tables(0).Rows(0)("RC"))
            Select Case mRC
                Case 0
                    FillGrid(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Text)
                    ' Cleared after the reload, so a later save does not re-upload the old
                    ' temporary copy of the notice just deleted.
                    strFULLNAME_FILE_FOR_DB = ""
                Case 10
                    MsgError("Ошибка при удалении из базы данных файла c уведомлением о принятии/непринятии архивного файла.", "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
                Case 15
                    MsgError("Архивный файл не найден. Обновите список архивных файлов.", "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
            End Select
        Catch ex As Exception
            MsgError("Ошибка при удалении из базы данных файла с уведомлением о принятии/непринятии архивного файла." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fails only when a notice file is named but missing. Otherwise it returns True, and a named
    ''' file that exists becomes the one Save4512U uploads.
    ''' </summary>
    Private Function Check_UVED() As Boolean
        Check_UVED = True
        If tbReplyFile.Text.Trim.Length > 0 Then
            If Not (IO.File.Exists(tbReplyFile.Text.Trim)) Then
                Beep()
                MsgBox("Указанный файл с уведомлением о принятии/непринятии архивного файла не найден.", MsgBoxStyle.Exclamation, Text)
                BtnFolderBrowser.Focus()
                Check_UVED = False
                Exit Function
            Else
                strFULLNAME_FILE_FOR_DB = tbReplyFile.Text.Trim
            End If
        End If
    End Function

    ''' <summary>
    ''' The show button is enabled only when the box names an existing file, so a typed or stale
    ''' path cannot be opened.
    ''' </summary>
    Private Sub tbReplyFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged
        btnShowReply.Enabled = False
        If tbReplyFile.Text.Trim.Length > 0 AndAlso IO.File.Exists(tbReplyFile.Text.Trim) Then
            btnShowReply.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The label's text is the switch for the stored-notice buttons: any text means a notice
    ''' exists. Delete is still withheld from audit users.
    ''' </summary>
    Private Sub LblImageInDB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblImageInDB.TextChanged
        If LblImageInDB.Text.Trim.Length > 0 Then
            btnShowReplyInDB.Enabled = True
            btnDelReplyInDB.Enabled = Not BCCAS.Current.User.IsAUDIT
        Else
            btnShowReplyInDB.Enabled = False
            btnDelReplyInDB.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Enter in the notice date jumps straight to the status combo.
    ''' </summary>
    Private Sub tbD_REPLY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPR_KVITOK.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus
        FormatInputDate(tbD_REPLY, True)
    End Sub

    Private Sub tbD_REPLY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
        FiltrInputDate(tbD_REPLY)
    End Sub

    ''' <summary>
    ''' Opens the archive receipt dialog and then reloads on the current FILE_ID, as btnKVITOK_Click
    ''' does.
    ''' </summary>
    Private Sub btnUV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUV.Click
        Dim FKVIT As New Frm4512U_ESVT_ARJ_KVIT
        FKVIT.ShowDialog()
        If GridDocCount > 0 Then
            FillGrid(CInt(GridDoc.Item(GridDoc.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
        End If
    End Sub

End Class
