' Keeps a journal of archive files. The user filters the list, which the U172_ES_SELECT procedure
' fills into the grid. For the selected file, the user edits its status, send date and note, and
' can attach a notice file whose bytes go to U172_ES_UPDATE. Form load and the filter buttons call
' FillGrid. FillGrid rebuilds the shared table style, repositions the grid and calls
' FillFieldsCurFile. Each change of the current cell calls FillFieldsCurFile again, which loads
' the edit panel from the current row and writes any stored notice to a temp file. Saving runs
' Check, then Check_UVED, then Save172U, and refills the grid on the same FILE_ID. Almost every
' row read goes through ts and tsColumnsCount, so these must match the columns added in FillGrid.
Option Explicit On

Public Class Frm172U_ES_JOURNAL

    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' One style object is reused for the life of the form. FillGrid clears its column styles and
    ''' refills them on each load, so the grid never holds two styles for the table.
    ''' </summary>
    Dim ts As New DataGridTableStyle                        'таблица, показываемая в DataGrid1
    ''' <summary>
    ''' Counts the column styles added to ts. It is passed with ts to TSGrids.GetColNumberByName and
    ''' Common.PositionInGrid for column lookups, so it must be reset and recounted together with
    ''' ts.GridColumnStyles.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0
    Dim GridDocCount As Integer = 0                         'количество строк в DataGrid1
    ''' <summary>
    ''' The colour mode handed to every ClsStyle4512U_JOURNAL column. FillGrid passes it when
    ''' building styles, MnuColorOff_Click flips it, and the context menu caption reflects it.
    ''' </summary>
    Dim Priz_Color As Boolean = True
    ''' <summary>
    ''' Set by a click on a column header and consumed by the next Paint, so the selection is
    ''' restored once after each sort.
    ''' </summary>
    Dim FlagForPaint As Boolean = False
    ''' <summary>
    ''' Column index of the last header click, used in Paint to put the current cell back in that
    ''' column.
    ''' </summary>
    Dim CurrentColumn As Integer

    ''' <summary>
    ''' Order matters here: both combos are filled before FillGrid, because FillFieldsCurFile sets
    ''' cmbPR_KVITOK.SelectedIndex. The buttons start disabled and FillGrid enables them only when
    ''' rows come back.
    ''' </summary>
    Private Sub Frm172_JOURNAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmbPR_KVITOK_USL.Items.Clear()
        cmbPR_KVITOK_USL.Items.Add("")
        cmbPR_KVITOK_USL.Items.Add("Отправлен")
        cmbPR_KVITOK_USL.Items.Add("Принят")
        cmbPR_KVITOK_USL.Items.Add("Не принят")
        ' The blank item at index 0 means "any status"; FillGrid sends NULL for it.
        cmbPR_KVITOK_USL.SelectedIndex = 0
        ' The edit combo has no blank item, so its indexes 0, 1 and 2 map directly to the status
        ' codes "0", "1" and "2", and -1 means no status is chosen.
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

        ' Passing 0 gives FillGrid no FILE_ID to move to, and False suppresses the "nothing found"
        ' message on first open.
        FillGrid(0, False)

        ' Repeats the audit lock after the initial fill, because FillGrid enables btnSave whenever
        ' rows exist.
        If BCCAS.Current.User.IsAUDIT Then
            btnDelReplyInDB.Enabled = False
            btnSave.Enabled = False
        End If

        tbNUM_F_BEG.Focus()
        Common.SetLabelsBold(CType(Me, Control))
    End Sub

    ''' <summary>
    ''' Returns False at the first bad range, after a beep, a message and focus on that range's
    ''' start box. A range with either end blank is not checked at all.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False

        ' Both ends must be filled for the order check. With only one end filled, the condition
        ' goes to the procedure as given.
        If tbNUM_F_BEG.Text.Trim.Length <> 0 And tbNUM_F_END.Text.Trim.Length <> 0 Then
            ' Both boxes pass through Common.FiltrInputNumber on every text change before this
            ' conversion. Example: start 5 and end 3 is rejected, while 3 and 3 passes.
            If CInt(tbNUM_F_BEG.Text.Trim) > CInt(tbNUM_F_END.Text.Trim) Then
                Beep()
                MsgBox("Неверный диапазон Порядкового номера архивного файла за день.", MsgBoxStyle.Exclamation, Text)
                tbNUM_F_BEG.Focus()
                Exit Function
            End If
        End If

        If tbDATE_F_BEG.Text.Trim.Length <> 0 And tbDATE_F_END.Text.Trim.Length <> 0 Then
            ' The dd.MM.yyyy texts are compared through Common.FormatDateForEqual rather than as
            ' raw text, where day-first strings would order wrongly across months.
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
        Close()
    End Sub

    ''' <summary>
    ''' Reloads the grid from the current filter. pID is the FILE_ID to position on after the load
    ''' (0 for none), and pFlagShowMsg controls the message shown when nothing matches. The edit
    ''' panel is cleared first, so a failed load leaves no stale values.
    ''' </summary>
    Private Sub FillGrid(ByVal pID As Integer, ByVal pFlagShowMsg As Boolean)
        Try
            ClearFieldsCurFile()
            'Приведение в первоначальное состояние окна ****************************************************************
            GridDoc.CaptionVisible = False
            GridDoc.CaptionText = ""                    'очистка надписи лист-бокса
            LbCount.Text = ""                           'очистка количества строк
            GridDocCount = 0                            'очистка количества строк
            GridDoc.DataSource = Nothing                'очистка DataGrid
            GridDoc.TableStyles.Clear()                 'очистка таблиц
            'Приведение в первоначальное состояние  *******************************************************************
            Dim Ind As Integer
            ' Every criterion starts as DBNull, so a blank box reaches the procedure as SQL NULL
            ' rather than an empty string.
            Dim s_NUM_F_BEG As Object = DBNull.Value
            Dim s_NUM_F_END As Object = DBNull.Value
            Dim s_DATE_F_BEG As Object = DBNull.Value
            Dim s_DATE_F_END As Object = DBNull.Value
            Dim s_PR_KVITOK As Object = DBNull.Value
            Dim s_STATUS_MINUS_CHECK As Object = DBNull.Value
            Dim s_STATUS_NULL As Object = DBNull.Value

            If tbNUM_F_BEG.Text.Trim.Length > 0 Then
                s_NUM_F_BEG = tbNUM_F_BEG.Text.Trim
            End If
            If tbNUM_F_END.Text.Trim.Length > 0 Then
                s_NUM_F_END = tbNUM_F_END.Text.Trim
            End If
            If tbDATE_F_BEG.Text.Trim.Length > 0 Then
                s_DATE_F_BEG = Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_F_BEG.Text.Trim)
            End If
            If tbDATE_F_END.Text.Trim.Length > 0 Then
                s_DATE_F_END = Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_F_END.Text.Trim)
            End If
            ' Maps the filter combo to status codes. For example, index 1 ("Отправлен") sends "0",
            ' index 2 ("Принят") sends "1", index 3 ("Не принят") sends "2", and index 0 leaves
            ' NULL.
            If cmbPR_KVITOK_USL.SelectedIndex = 1 Then s_PR_KVITOK = "0"
            If cmbPR_KVITOK_USL.SelectedIndex = 2 Then s_PR_KVITOK = "1"
            If cmbPR_KVITOK_USL.SelectedIndex = 3 Then s_PR_KVITOK = "2"
            ' The two flags go as 1 when checked and NULL otherwise. The first flag can only be
            ' checked while "Принят" is chosen, because of the SelectedIndexChanged handler.
            If chkSTATUS_MINUS_CHECK.Checked Then s_STATUS_MINUS_CHECK = 1
            If chkSTATUS_NULL.Checked Then s_STATUS_NULL = 1

            ' The adapter opens the connection for Fill if it is closed and closes it again
            ' afterwards; the Finally block closes it as well.
            Dim DAU As New SqlClient.SqlDataAdapter("U172_ES_SELECT", Common.gConString)
            DAU.SelectCommand.CommandType = CommandType.StoredProcedure
            DAU.SelectCommand.Parameters.AddWithValue("@BANK_ID", Common.gBANK_ID)
            DAU.SelectCommand.Parameters.AddWithValue("@NUM_F_BEG", s_NUM_F_BEG)
            DAU.SelectCommand.Parameters.AddWithValue("@NUM_F_END", s_NUM_F_END)
            DAU.SelectCommand.Parameters.AddWithValue("@DATE_F_BEG", s_DATE_F_BEG)
            DAU.SelectCommand.Parameters.AddWithValue("@DATE_F_END", s_DATE_F_END)
            DAU.SelectCommand.Parameters.AddWithValue("@PR_KVITOK", s_PR_KVITOK)
            DAU.SelectCommand.Parameters.AddWithValue("@STATUS_MINUS_CHECK", s_STATUS_MINUS_CHECK)
            DAU.SelectCommand.Parameters.AddWithValue("@STATUS_NULL", s_STATUS_NULL)
            ' Clearing the rows before Fill keeps the "172U" table from collecting results of
            ' earlier selections on top of the new ones.
            DS.Clear()                      ' Уничтожение старых строк в DS
            DAU.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
            DAU.Fill(DS, "172U")
            GridDoc.Enabled = True
            GridDoc.DataSource = DS
            GridDoc.DataMember = "172U"
            ' ts is reused, so its count and column styles are reset before the columns are added
            ' again.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' The style applies only while this name equals the table name given to Fill and used
            ' as DataMember.
            ts.MappingName = "172U"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, _
                                                                System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19
            ' Tables(0) is "172U", the only table filled into DS.
            GridDocCount = DS.Tables(0).Rows.Count
            ' Shows "current / total". For example, 25 rows with the first row selected shows "1 /
            ' 25", and an empty result shows "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
            ' Only result columns named in the Select Case get a style. With a table style in
            ' place, the grid shows no other column, such as REPLY.
            For Ind = 0 To DS.Tables(0).Columns.Count - 1
                ' A new style object per column. Each one is handed the PR_KVITOK column name, the
                ' grid and the current Priz_Color.
                Dim TextColumn0 As New ClsStyle4512U_JOURNAL
                TextColumn0.Style4512U_JOURNAL("PR_KVITOK", GridDoc, Priz_Color)
                TextColumn0.ReadOnly = True
                TextColumn0.NullText = ""
                TextColumn0.Alignment = HorizontalAlignment.Left
                Select Case DS.Tables(0).Columns(Ind).ColumnName.Trim
                    ' Service columns get width 0, which keeps them hidden but still in ts.
                    ' GetColNumberByName can then find FILE_ID, BANK_ID, PR_KVITOK and ARJFILEPATH
                    ' by name.
                    Case "BANK_ID" 'Служебный элемент
                        TextColumn0.HeaderText = ""
                        TextColumn0.MappingName = "BANK_ID"
                        TextColumn0.Width = 0
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "FILE_ID" 'Служебный элемент
                        TextColumn0.HeaderText = ""
                        TextColumn0.MappingName = "FILE_ID"
                        TextColumn0.Width = 0
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "NUM_F" 'Номер файла за день
                        TextColumn0.HeaderText = "Номер" & vbCrLf & "файла" & vbCrLf & "за день"
                        TextColumn0.MappingName = "NUM_F"
                        TextColumn0.Width = 80
                        TextColumn0.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "DATE_F" 'Дата формирования файла
                        TextColumn0.HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & "файла"
                        TextColumn0.MappingName = "DATE_F"
                        TextColumn0.Width = 110
                        TextColumn0.Alignment = HorizontalAlignment.Center
                        TextColumn0.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "DATE_O" 'Дата отправки файла в ФТС
                        TextColumn0.HeaderText = "Дата" & vbCrLf & "отправки" & vbCrLf & "файла в ФТС"
                        TextColumn0.MappingName = "DATE_O"
                        TextColumn0.Width = 110
                        TextColumn0.Alignment = HorizontalAlignment.Center
                        TextColumn0.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "ARJFILENAME" 'Имя архивного файла
                        TextColumn0.HeaderText = "Имя" & vbCrLf & "архивного" & vbCrLf & "файла"
                        TextColumn0.MappingName = "ARJFILENAME"
                        TextColumn0.Width = 210
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "COUNT_PS" 'Количество ЭС в файле
                        TextColumn0.HeaderText = "Всего ЭС" & vbCrLf & "в" & vbCrLf & "файле"
                        TextColumn0.MappingName = "COUNT_PS"
                        TextColumn0.Width = 80
                        TextColumn0.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "COUNT_ES_SEND"
                        TextColumn0.HeaderText = "Всего ЭС в файле" & vbCrLf & "со статусом" & vbCrLf & "Отправлено"
                        TextColumn0.MappingName = "COUNT_ES_SEND"
                        TextColumn0.Width = 130
                        TextColumn0.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "COUNT_ES_ACSEPT"
                        TextColumn0.HeaderText = "Всего ЭС в файле" & vbCrLf & "со статусом" & vbCrLf & _
                                                 "Получена квитанция" & vbCrLf & "о принятии"
                        TextColumn0.MappingName = "COUNT_ES_ACSEPT"
                        TextColumn0.Width = 130
                        TextColumn0.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "COUNT_ES_ERROR"
                        TextColumn0.HeaderText = "Всего ЭС в файле" & vbCrLf & "со статусом" & vbCrLf & _
                                                 "Получена квитанция" & vbCrLf & "о непринятии"
                        TextColumn0.MappingName = "COUNT_ES_ERROR"
                        TextColumn0.Width = 130
                        TextColumn0.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "PR_KVITOK_NAME"
                        TextColumn0.HeaderText = "Статус" & vbCrLf & "архивного" & vbCrLf & "файла"
                        TextColumn0.MappingName = "PR_KVITOK_NAME"
                        TextColumn0.Width = 80
                        TextColumn0.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "ARJFILEPATH" 'Путь к архивному файлу
                        TextColumn0.HeaderText = "Путь к" & vbCrLf & "архивному" & vbCrLf & "файлу"
                        TextColumn0.MappingName = "ARJFILEPATH"
                        TextColumn0.Width = 0
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "FIO" 'ФИО составителя
                        TextColumn0.HeaderText = "ФИО" & vbCrLf & "ответственного" & vbCrLf & "лица"
                        TextColumn0.MappingName = "FIO"
                        TextColumn0.Width = 110
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "DOLGNOST"
                        TextColumn0.HeaderText = "Должность" & vbCrLf & "ответственного" & vbCrLf & "лица"
                        TextColumn0.MappingName = "DOLGNOST"
                        TextColumn0.Width = 110
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    Case "STATUS_CHECK_DESCR"
                        TextColumn0.HeaderText = "Наличие" & vbCrLf & "квитанции(й)" & vbCrLf & "о непринятии ЭС"
                        TextColumn0.MappingName = "STATUS_CHECK_DESCR"
                        TextColumn0.Width = 180
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                    ' Hidden, but FillFieldsCurFile reads this code to set the edit combo, and the
                    ' column styles are told to use it.
                    Case "PR_KVITOK" 'первый символ статуса архивного файла
                        TextColumn0.HeaderText = ""
                        TextColumn0.MappingName = "PR_KVITOK"
                        TextColumn0.Width = 0
                        TextColumn0.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1

                    Case "PRIM" 'Примечание
                        TextColumn0.HeaderText = "Примечание"
                        TextColumn0.MappingName = "PRIM"
                        TextColumn0.Width = 100
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1

                    Case "DKOR"
                        TextColumn0.HeaderText = "Дата" & vbCrLf & "корректировки"
                        TextColumn0.MappingName = "DKOR"
                        TextColumn0.Width = 110
                        TextColumn0.Alignment = HorizontalAlignment.Center
                        TextColumn0.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1

                    Case "UID_NAME"
                        TextColumn0.HeaderText = "Пользователь," & vbCrLf & "выполнявший" & vbCrLf & "корректировку"
                        TextColumn0.MappingName = "UID_NAME"
                        TextColumn0.Width = 110
                        TextColumn0.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1

                    Case "REPLY_FILENAME"
                        TextColumn0.HeaderText = "Имя" & vbCrLf & "файла" & vbCrLf & "уведомления"
                        TextColumn0.MappingName = "REPLY_FILENAME"
                        TextColumn0.Width = 220
                        TextColumn0.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1

                    Case "D_REPLY"
                        TextColumn0.HeaderText = "Дата" & vbCrLf & "формирования" & vbCrLf & "уведомления"
                        TextColumn0.MappingName = "D_REPLY"
                        TextColumn0.Width = 110
                        TextColumn0.Alignment = HorizontalAlignment.Center
                        TextColumn0.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(TextColumn0)
                        tsColumnsCount += 1
                End Select
            Next
            ' A styles collection refuses a second style with the same mapping name, so it is
            ' emptied before ts is added again.
            GridDoc.TableStyles.Clear()                 'очистка таблиц
            GridDoc.TableStyles.Add(ts)
            GridDoc.Refresh()
            '--------------------------------------------------------------------
            Call Common.PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", pID)

            ' Runs after positioning, so the edit panel describes the row left current by
            ' PositionInGrid.
            FillFieldsCurFile()
            If GridDocCount > 0 Then
                btnEdit.Enabled = True
                btnDel.Enabled = True
                btnSave.Enabled = True
            Else
                btnEdit.Enabled = False
                btnDel.Enabled = False
                btnSave.Enabled = False
                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", _
                           MsgBoxStyle.Information, Me.Text)
                End If
            End If
            ' Audit users get no delete or save, whatever the row count.
            If BCCAS.Current.User.IsAUDIT Then
                btnDelReplyInDB.Enabled = False
                btnDel.Enabled = False
                btnSave.Enabled = False
            End If
        Catch ex As Exception
            Common.MsgError("Ошибка при отборе архивных файлов." & vbCrLf & ex.ToString, Me.Text)
        Finally
            'Закрытие соединения
            Common.gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The "minus check" flag is only offered with the "Принят" filter. Any other choice unchecks
    ''' it, so FillGrid sends NULL for it.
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
    ''' The grid is emptied before validation, so a rejected filter leaves an empty list rather than
    ''' rows that do not match the shown conditions.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        btnEdit.Enabled = False
        btnDel.Enabled = False
        GridDoc.DataSource = Nothing
        GridDoc.TableStyles.Clear()
        GridDocCount = 0
        LbCount.Text = ""

        If CheckUslOtbora() Then
            ' True asks FillGrid to tell the user when the filter matched nothing.
            FillGrid(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Resets every criterion to "any" and reruns the selection, which loads the full list for the
    ''' bank.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbNUM_F_BEG.Text = ""
        tbNUM_F_END.Text = ""
        tbDATE_F_BEG.Text = ""
        tbDATE_F_END.Text = ""
        cmbPR_KVITOK_USL.SelectedIndex = 0
        chkSTATUS_MINUS_CHECK.Checked = False
        chkSTATUS_NULL.Checked = False
        Call btnSelect_Click(sender, e)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditZAPROS()
    End Sub

    ''' <summary>
    ''' Does nothing without a current row. After a confirmed delete the list is reloaded with no
    ''' FILE_ID to return to, because the deleted row no longer exists.
    ''' </summary>
    Private Sub DelZAPROS()
        If GridDoc.CurrentRowIndex >= 0 Then
            If BCCAS.Message.Question("Вы действительно хотите удалить текущий архивный файл из Журнала регистрации?", Me.Text, True) = DialogResult.Yes Then
                ' The FILE_ID cell of the current row is found by column name and passed as text
                ' to Frm172U_ES_ARJ.DeleteNUM_F.
                Frm172U_ES_ARJ.DeleteNUM_F(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID")).ToString)
                FillGrid(0, False)
            End If
        End If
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
    ''' Passes the FILE_ID through shared members of the details form, because the dialog is created
    ''' without arguments. The shared update flag is read after the dialog closes to decide whether
    ''' to reload.
    ''' </summary>
    Private Sub EditZAPROS()
        If GridDoc.CurrentRowIndex >= 0 Then
            Frm172U_ES_JOURNAL_DETAILS.saveFILE_ID = GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID")).ToString
            ' Reset before showing the dialog, so a True left over from an earlier edit cannot
            ' trigger a reload.
            Frm172U_ES_JOURNAL_DETAILS.saveFlag_Update_OK = False

            Dim frm As New Frm172U_ES_JOURNAL_DETAILS
            frm.ShowDialog()

            ' Reloads on the FILE_ID held by the details form, so the edited row stays current.
            If Frm172U_ES_JOURNAL_DETAILS.saveFlag_Update_OK Then
                FillGrid(CInt(Frm172U_ES_JOURNAL_DETAILS.saveFILE_ID), True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Edit and delete are enabled only with a current row, and audit users never get delete. The
    ''' colour item caption names the action the next click performs.
    ''' </summary>
    Private Sub CntMnu172U_JOURNAL_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu172U_JOURNAL.Popup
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
        ' While colouring is off the item reads "Включить", otherwise "Отключить".
        If Priz_Color = False Then
            MnuColorOff.Text = "Включить"
        Else
            MnuColorOff.Text = "Отключить"
        End If

    End Sub

    Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
        Priz_Color = Not Priz_Color
        ' The column styles keep the flag they were built with, so each gets the new one.
        For Each cs As DataGridColumnStyle In ts.GridColumnStyles
            If TypeOf cs Is ClsStyle4512U_JOURNAL Then CType(cs, ClsStyle4512U_JOURNAL).Style4512U_JOURNAL("PR_KVITOK", GridDoc, Priz_Color)
        Next
        ' Repaints with the re-styled columns without reloading data.
        GridDoc.Refresh()
    End Sub

    Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
        Dim frm As New FrmLegenda4512U_JOURNAL
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds the status code from the edit combo and saves only after Check passes.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Stays the four-letter text "NULL" when no status is chosen, that is, when SelectedIndex
        ' is -1 after ClearFieldsCurFile.
        Dim s_PR_KVITOK As String = "NULL"
        If Check() Then
            Select Case cmbPR_KVITOK.SelectedIndex
                Case 0
                    s_PR_KVITOK = "0"
                Case 1
                    s_PR_KVITOK = "1"
                Case 2
                    s_PR_KVITOK = "2"
            End Select
            Call Save172U(s_PR_KVITOK)
        End If
    End Sub

    ''' <summary>
    ''' The send date is required, and it may not be earlier than the formation date of the current
    ''' row. For example, a file formed on 10.03.2020 accepts a send date of 10.03.2020 but rejects
    ''' 09.03.2020.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        ' Проверка даты отправки
        If tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Text)
            tbDATE_O.Focus()
            Exit Function
        Else
            ' DATE_F from the grid is first formatted as dd.MM.yyyy, so both sides go through
            ' Common.FormatDateForEqual in the same text form.
            If Common.FormatDateForEqual(Format(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_F")), "dd.MM.yyyy")) > Common.FormatDateForEqual(tbDATE_O.Text.Trim) Then
                Beep()
                MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Text)
                tbDATE_O.Focus()
                Exit Function
            End If
        End If
        Check = True
    End Function


    Private Sub Save172U(ByVal pPR_KVITOK As String)
        Dim DS = New DataSet
        Dim RC As Integer
        ' A one-element placeholder, sent only when a notice path is set, in which case it is
        ' replaced by the file contents.
        Dim b As Byte() = New Byte(0) {}
        If Check_UVED() Then
            ' The path is either the file picked by the user, set in Check_UVED, or the temp copy
            ' of the stored notice, set in FillFieldsCurFile. The latter means saving an unchanged
            ' row sends the stored notice again.
            If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                ' Чтение данных из файла на диск
                Dim MF As New IO.FileStream(strFULLNAME_FILE_FOR_DB.Trim, IO.FileMode.OpenOrCreate, IO.FileAccess.Read)
                ' ReDim takes an upper bound, so b gets exactly MF.Length elements and the file is
                ' stored as it is. FillFieldsCurFile writes back all of b.
                ReDim b(CInt(MF.Length) - 1)
                Try
                    MF.Read(b, 0, CInt(MF.Length)) 'Чтение файла уведомления и запись в переменную b
                Catch ex As IO.IOException
                    ' A read failure ends the save before the connection is opened, so the
                    ' database is not updated.
                    b = Nothing
                    Common.MsgError("Ошибка при чтении файла с уведомлением:" & vbCrLf & _
                        strFULLNAME_FILE_FOR_DB.Trim & vbCrLf & ex.Message & vbCrLf & ex.Source.ToString, _
                        "Чтение файла с уведомлением.")
                    Exit Sub
                Finally
                    MF.Close()
                End Try
            End If

            Try
                ' A bare SqlCommand does not open its connection, unlike the adapter in FillGrid,
                ' so it is opened here and closed in Finally.
                Common.gConString.Open()
                Dim CMD As New SqlClient.SqlCommand
                CMD.CommandType = CommandType.StoredProcedure
                CMD.CommandText = "U172_ES_UPDATE"
                CMD.Connection = Common.gConString
                ' @RC is an output int set by the procedure: 0 for success, 10 for an update
                ' error, 15 when the file is not found.
                CMD.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, (CType(10, Byte)), (CType(0, Byte)), "", DataRowVersion.Current, Nothing))
                CMD.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
                CMD.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))
                CMD.Parameters.Add(New SqlClient.SqlParameter("@FILE_ID", CInt(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID")))))
                CMD.Parameters.Add(New SqlClient.SqlParameter("@PR_KVITOK", pPR_KVITOK))
                ' An empty note is sent as DBNull, so the note column is cleared rather than set
                ' to an empty string.
                CMD.Parameters.Add(New SqlClient.SqlParameter("@PRIM", IIf(tbPRIM.Text.Trim.Length = 0, DBNull.Value, tbPRIM.Text.Trim)))
                If tbDATE_O.Text.Trim.Length > 0 Then
                    CMD.Parameters.Add(New SqlClient.SqlParameter("@DATE_O", Common.Convert_DDdotMMdotYYYY_To_Date(tbDATE_O.Text.Trim)))
                End If
                ' The reply date parameter is added only when the box has text. With a blank box
                ' the call carries no @D_REPLY at all.
                If tbD_REPLY.Text.Trim.Length > 0 Then
                    CMD.Parameters.Add(New SqlClient.SqlParameter("@D_REPLY", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY.Text.Trim)))
                End If
                If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                    ' Only the file name goes in @REPLY_FILENAME, not the folder.
                    ' FillFieldsCurFile later uses that name for the temp copy.
                    CMD.Parameters.Add(New SqlClient.SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(strFULLNAME_FILE_FOR_DB.Trim)))
                    CMD.Parameters.Add(New SqlClient.SqlParameter("@REPLY", b))
                End If

                CMD.ExecuteNonQuery()
                ' The output value is valid only after ExecuteNonQuery has run.
                RC = CType(CMD.Parameters("@RC").Value, Integer)
                Select Case RC
                    Case 10
                        Common.MsgError("Ошибка при обновлении информации об архивном файле.", Me.Text)
                        Exit Sub
                    Case 15
                        Common.MsgError("Архивный файл не найден в базе данных. Обновите список архивных файлов.", Me.Text)
                        Exit Sub
                    Case 0
                        ' Reloads positioned on the saved FILE_ID before the confirmation, so the
                        ' grid shows the stored values when the message appears.
                        FillGrid(CInt(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                End Select
            Catch ex As Exception
                Common.MsgError("Ошибка при коррекции информации в таблице U172_ES." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
            Finally
                Common.gConString.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Loads the edit panel from the current grid row. It runs after every FillGrid and on each
    ''' current-cell change. CurrentFILE_ID and the save path are reset first, so a row without a
    ''' notice never keeps the previous row's path.
    ''' </summary>
    Private Sub FillFieldsCurFile()
        CurrentFILE_ID = 0
        strFULLNAME_FILE_FOR_DB = ""

        tbReplyFile.Text = ""
        ' Both tests are needed: the grid may report row 0 while the list is empty.
        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then
            CurrentFILE_ID = CInt(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID")))
            ' Codes "0", "1" and "2" select combo items 0, 1 and 2. A NULL or any other code
            ' leaves the combo's previous selection.
            If Not IsDBNull(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "PR_KVITOK"))) Then
                Select Case GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "PR_KVITOK")).ToString
                    Case "0"
                        cmbPR_KVITOK.SelectedIndex = 0
                    Case "1"
                        cmbPR_KVITOK.SelectedIndex = 1
                    Case "2"
                        cmbPR_KVITOK.SelectedIndex = 2
                End Select
            End If
            If IsDBNull(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "PRIM"))) Then
                tbPRIM.Text = ""
            Else
                tbPRIM.Text = GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "PRIM")).ToString
            End If
            ' DATE_O is formatted without a NULL check. A NULL comes out as empty text from
            ' Format.
            tbDATE_O.Text = Format(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "DATE_O")), "dd.MM.yyyy")

            If IsDBNull(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) Then
                tbD_REPLY.Text = ""
            Else
                tbD_REPLY.Text = Format(CDate(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))), "dd.MM.yyyy")
            End If

            ' REPLY is not among the styled columns, so it is read from DS. CurRowInDS finds the
            ' DataSet row by FILE_ID, because a sorted grid's row index can differ from the row
            ' order in DS.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")) Then
                LblImageInDB.Text = ""
            Else
                ' Setting this text fires LblImageInDB_TextChanged, which enables the buttons to
                ' view the stored notice and, for non-audit users, to delete it.
                LblImageInDB.Text = "В базе данных есть файл с уведомлением: "
                If IsDBNull(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) Then
                    LblImageInDB.Text += "<без имени>.txt"
                Else
                    LblImageInDB.Text += GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
                End If
            End If

            ' The stored bytes are written to a temp file named after REPLY_FILENAME. The viewer
            ' button opens that file, and Save172U can send it back unchanged.
            If Not IsDBNull(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY")) Then
                Dim FULLNAME_FILE_FROM_DB As String = ""
                Dim b As Byte()
                b = CType(DS.Tables(0).Rows(CurRowInDS(CInt(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))).Item("REPLY"), Byte())
                Dim m As Long
                ' The whole stored value is written back.
                m = b.Length

                ' Создание временного файла
                FULLNAME_FILE_FROM_DB = BCCAS.SpecialDirectory.CreateTempFile(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)

                ' An empty path from CreateTempFile means no temp file, so nothing is written and
                ' both path fields keep their earlier values.
                If FULLNAME_FILE_FROM_DB.Length <> 0 Then
                    ' Запись данных в файл на диск
                    Dim MF As New IO.FileStream(FULLNAME_FILE_FROM_DB, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
                    Try
                        MF.Write(b, 0, CInt(m)) 'Запись в файл
                    Catch ex As IO.IOException
                        Common.MsgError("Ошибка при записи файла на диск. " & vbCrLf & ex.Message & vbCrLf & ex.Source.ToString, "Сообщение об ошибке")
                        ' On a write error the method leaves with the save path still empty, as it
                        ' was reset at the start.
                        Exit Sub
                    Finally
                        MF.Close()
                    End Try
                    ' The first field serves the stored-notice viewer; the second makes the next
                    ' save resend these bytes.
                    strFULLNAME_FILE_FROM_DB_TEMP = FULLNAME_FILE_FROM_DB
                    strFULLNAME_FILE_FOR_DB = FULLNAME_FILE_FROM_DB
                End If
            End If

        Else
            ' No usable row, so the panel is blanked.
            ClearFieldsCurFile()
        End If
    End Sub

    ''' <summary>
    ''' Blanks the edit panel. Emptying the label also disables the stored-notice buttons through
    ''' its TextChanged handler.
    ''' </summary>
    Private Sub ClearFieldsCurFile()
        tbPRIM.Text = ""
        ' -1 leaves no status chosen, which btnSave_Click sends as "NULL".
        cmbPR_KVITOK.SelectedIndex = -1
        tbDATE_O.Text = ""
        tbD_REPLY.Text = ""
        tbReplyFile.Text = ""
        LblImageInDB.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the receipt dialog, then reloads positioned on the current file. The reload is skipped
    ''' when the list is empty, since there is no row to read a FILE_ID from.
    ''' </summary>
    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click
        Dim frm As New Frm172U_ES_KVIT
        frm.ShowDialog()
        If GridDocCount > 0 Then
            FillGrid(CInt(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
        End If
    End Sub

    ''' <summary>
    ''' A header click sorts the grid, and the next paint restores the selection: back to the row
    ''' with CurrentFILE_ID and into the clicked column. The flag is cleared so this happens once
    ''' per click.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        If FlagForPaint Then
            If CurrentFILE_ID > 0 Then Call Common.PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "FILE_ID", CurrentFILE_ID)
            ' Keeps whatever row is now current and moves only the column.
            GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)
            FlagForPaint = False
        End If
    End Sub

    ''' <summary>
    ''' Updates the "current / total" counter and reloads the edit panel for the new row.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
        FillFieldsCurFile()
    End Sub

    ''' <summary>
    ''' Enter on the status filter jumps to the first enabled flag box. The "minus check" box can be
    ''' disabled, in which case focus goes to the NULL flag.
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
    ''' Enter acts like Tab here and in the matching handlers below, moving to the next tab stop and
    ''' wrapping at the end.
    ''' </summary>
    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles tbDATE_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles tbDATE_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_BANK_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles tbNUM_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_BANK_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles tbNUM_F_END.KeyDown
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
    ''' Date boxes are filtered on each change and formatted by Common.FormatInputDate when focus
    ''' leaves.
    ''' </summary>
    Private Sub tbDATE_F_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.LostFocus
        Common.FormatInputDate(tbDATE_F_BEG, True)
    End Sub

    Private Sub tbDATE_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.TextChanged
        Common.FiltrInputDate(tbDATE_F_BEG)
    End Sub

    Private Sub tbDATE_F_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.LostFocus
        Common.FormatInputDate(tbDATE_F_END, True)
    End Sub

    Private Sub tbDATE_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.TextChanged
        Common.FiltrInputDate(tbDATE_F_END)
    End Sub

    Private Sub tbNUM_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_BEG.TextChanged
        Common.FiltrInputNumber(tbNUM_F_BEG)
    End Sub

    Private Sub tbNUM_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_END.TextChanged
        Common.FiltrInputNumber(tbNUM_F_END)
    End Sub

    Private Sub tbDATE_O_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        Common.FiltrInputDate(tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        Common.FormatInputDate(tbDATE_O, True)
    End Sub


    ''' <summary>
    ''' Enter on the last filter control wraps focus back to the first filter box.
    ''' </summary>
    Private Sub chkSTATUS_NULL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSTATUS_NULL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbNUM_F_BEG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The calendar opens on the current text. If it returns an empty date, the box keeps its old
    ''' text.
    ''' </summary>
    Private Sub btnMonth_DATE_F_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F_BEG.Click
        Dim frmM As FrmMonth = New FrmMonth(tbDATE_F_BEG.Text.Trim, False)
        frmM.ShowDialog()
        tbDATE_F_BEG.Text = IIf(frmM.sDate.Trim.Length > 0, frmM.sDate.Trim, tbDATE_F_BEG.Text)
    End Sub

    Private Sub btnMonth_DATE_F_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_F_END.Click
        Dim frmM As FrmMonth = New FrmMonth(tbDATE_F_END.Text.Trim, False)
        frmM.ShowDialog()
        tbDATE_F_END.Text = IIf(frmM.sDate.Trim.Length > 0, frmM.sDate.Trim, tbDATE_F_END.Text)
    End Sub

    Private Sub btnMonth_DATE_O_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_O.Click
        Dim frmM As FrmMonth = New FrmMonth(tbDATE_O.Text.Trim, False)
        frmM.ShowDialog()
        tbDATE_O.Text = IIf(frmM.sDate.Trim.Length > 0, frmM.sDate.Trim, tbDATE_O.Text)
    End Sub

    ''' <summary>
    ''' Only header clicks are recorded: they set the column and the flag that the next Paint uses
    ''' to restore the selection.
    ''' </summary>
    Private Sub GridDoc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridDoc.MouseUp
        Dim ht As DataGrid.HitTestInfo = GridDoc.HitTest(e.X, e.Y)
        If ht.Type = DataGrid.HitTestType.ColumnHeader Then
            FlagForPaint = True
            CurrentColumn = ht.Column
        End If
    End Sub

    Private Sub MnuKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuKVITOK.Click
        btnKVITOK.PerformClick()
    End Sub

    ''' <summary>
    ''' With a current row, the dialog filter is built from the archive name. The part before the
    ''' first dot gets a "UV" prefix. For example, "ABC.ARJ" offers UVABC.TXT, UVABC.RTF and
    ''' UVABC.XML. Without a row, any TXT, RTF or XML file is offered.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim Filter As String = ""
        Dim FULLNAME_ARJFILE As String = ""
        Dim FileNameUv As String = ""

        If GridDoc.CurrentRowIndex >= 0 Then
            FULLNAME_ARJFILE = GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "ARJFILENAME")).ToString
            ' The archive name must contain a dot. With none, IndexOf returns -1 and Substring
            ' throws.
            FileNameUv = "UV" & FULLNAME_ARJFILE.Substring(0, FULLNAME_ARJFILE.IndexOf("."))
            Filter = "Text Format (" & _
                      FileNameUv & ".TXT;" & FileNameUv & ".RTF;" & FileNameUv & ".XML;)|" & _
                      FileNameUv & ".TXT;" & FileNameUv & ".RTF;" & FileNameUv & ".XML|" & _
                      "All files (*.*)|*.*"
        Else
            Filter = _
                "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|" & _
                "All files (*.*)|*.*"
        End If

        OpenFileDialog1.Title = "Выбор файла с уведомлением о принятии/непринятии "
        OpenFileDialog1.Filter = Filter
        ' The configured notice folder is used as the start folder only when it is set and exists.
        If Not Common.gPathToES172U_UVED.ToString.Trim.Length = 0 Then
            If System.IO.Directory.Exists(Common.gPathToES172U_UVED.ToString) = True Then
                OpenFileDialog1.InitialDirectory = Common.gPathToES172U_UVED.ToString
            End If
        End If

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            If OpenFileDialog1.FileName.Trim.Length > 0 Then
                tbReplyFile.Text = OpenFileDialog1.FileName.Trim
                ' A picked file is also read as XML, to prefill the status and reply date.
                AutoFillStatusEM(tbReplyFile.Text)
            End If
        End If

        OpenFileDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Prefills the edit panel from a notice file. REZ_ARH sets the status combo, and DATE_UV,
    ''' after validation, sets the reply date. When GetValueFromXML returns an empty string, the
    ''' panel is left unchanged.
    ''' </summary>
    Private Sub AutoFillStatusEM(ByVal FullPathToUved As String)
        Dim s As String = ""
        '--------------------------------------------
        s = GetValueFromXML(FullPathToUved, "REZ_ARH")
        If s.Trim.Length >= 0 Then
            ' "не принят" is tested first because it contains "принят". Testing in the other order
            ' would mark rejected files as accepted.
            If s.Trim.IndexOf("не принят") >= 0 Then
                cmbPR_KVITOK.SelectedIndex = 2  '''"Не прошла форматно-логический контроль"
            ElseIf s.Trim.IndexOf("принят") >= 0 Then
                cmbPR_KVITOK.SelectedIndex = 1  '''"Прошла форматно-логический контроль"
            End If
        End If

        '-------------------------------------------- 
        s = GetValueFromXML(FullPathToUved, "DATE_UV")
        ' Only a non-empty value that passes Common.CheckDatDDMMYYYY is written, in dotted form.
        If s.Trim.Length > 0 Then
            If Common.CheckDatDDMMYYYY(s) Then
                tbD_REPLY.Text = Common.SetDotForDate(s)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the trimmed text of the UV/&lt;Tag&gt; element, or an empty string after showing a
    ''' message. A message is shown for an unreadable file, a missing element, or an empty REZ_ARH
    ''' or DATE_UV. Each call reads the file again, so AutoFillStatusEM reads it twice.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String) As String
        Dim DS_CheckError As New DataSet
        Dim xmlDoc As New System.Xml.XmlDocument()
        Dim xNode As System.Xml.XmlNode
        Dim s As String
        GetValueFromXML = ""
        ' With no resolver, the XmlDocument load does not fetch external DTDs or entities named in
        ' the file.
        xmlDoc.XmlResolver = Nothing
        Try
            ' The DataSet reads act as an extra parse check: any exception from them, or from the
            ' XmlDocument load, ends the call with an empty result.
            DS_CheckError.ReadXmlSchema(XmlFile)
            DS_CheckError.ReadXml(XmlFile)
            xmlDoc.Load(XmlFile)
        Catch exp As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & vbCrLf & exp.Message.ToString _
                   , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            DS_CheckError.Clear()
            Exit Function
        End Try
        Try
            ' The path is relative to the document node, so the root element must be UV.
            xNode = xmlDoc.SelectSingleNode("UV/" & Tag)
            If xNode Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & "." _
                       , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                Select Case Tag
                    Case "REZ_ARH"
                        ' Значение не может быть пустым
                        If xNode.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = xNode.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & "." _
                               , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case "DATE_UV"
                        If xNode.InnerText.Trim.Length > 0 Then
                            s = xNode.InnerText.Trim
                            GetValueFromXML = Common.ChangeSepDateToDot(s)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & "." _
                               , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    ' Other tags are returned as found, even when empty, without a message.
                    Case Else
                        GetValueFromXML = xNode.InnerText.Trim
                End Select
            End If
        Catch exp As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & vbCrLf & exp.Message.ToString _
                   , MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try

    End Function

    ''' <summary>
    ''' Linear scan that returns the index of the first DataSet row whose FILE_ID equals the
    ''' argument.
    ''' </summary>
    Private Function CurRowInDS(ByVal FILE_ID As Integer) As Integer
        Dim i As Integer = 0
        Do While Not i > DS.Tables(0).Rows.Count - 1
            If DS.Tables(0).Rows(i).Item("FILE_ID") = FILE_ID Then
                CurRowInDS = i
                Exit Do
            End If
            i += 1
        Loop
    End Function

    Private Sub btnShowReply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        VK.ShowByViewerFromReestr(tbReplyFile.Text.Trim, Handle, False)
    End Sub

    Private Sub btnShowReplyInDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        ' The temp path is set only when FillFieldsCurFile wrote a stored notice to disk.
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then
            VK.ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Handle, False)
        End If
    End Sub

    Private Sub btnDelReplyInDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        If BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с уведомлением о принятии/непринятии архивного файла ?", Me.Text, True) = DialogResult.Yes Then
            DeleteReplyFromDB()
        End If
    End Sub

    Private Sub DeleteReplyFromDB()
        Dim DS As New DataSet
        Dim RC As Integer
        Try
            Dim DAU As New SqlClient.SqlDataAdapter("U172_ES_DELETE_REPLY", Common.gConString)
            DAU.SelectCommand.CommandType = CommandType.StoredProcedure
            DAU.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            DAU.SelectCommand.Parameters.AddWithValue("@FILE_ID", CInt(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))))
            DAU.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            DAU.SelectCommand.Parameters.AddWithValue("@RC", 0)
            DAU.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
            DAU.Fill(DS)
            ' Expects the procedure to return a row with an RC column. With no result table or no
            ' row, the indexing throws and the Catch shows the error.
            RC = CInt(DS.Tables(0).Rows(0)("RC"))
            Select Case RC
                Case 0
                    FillGrid(CInt(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                    ' Cleared after the reload, so the next save cannot resend the notice that was
                    ' just deleted.
                    strFULLNAME_FILE_FOR_DB = ""
                Case 10
                    Common.MsgError("Ошибка при удалении из базы данных файла c уведомлением о принятии/непринятии архивного файла.", _
                                    "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
                    Exit Sub
                Case 15
                    Common.MsgError("Архивный файл не найден. Обновите список архивных файлов.", _
                                   "Удаление из базы данных файла с уведомлением о принятии/непринятии архивного файла")
                    Exit Sub
            End Select
        Catch ex As Exception
            Common.MsgError("Ошибка при удалении из базы данных файла с уведомлением о принятии/непринятии архивного файла." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            Common.gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' An empty box passes without changing the save path, so a temp copy set by FillFieldsCurFile
    ''' stays in place. A path that does not exist fails with a message and focus on the browse
    ''' button.
    ''' </summary>
    Private Function Check_UVED() As Boolean
        ' Only a file that exists becomes the path Save172U reads from.
        If tbReplyFile.Text.Trim.Length > 0 Then
            If Not IO.File.Exists(tbReplyFile.Text.Trim) Then
                Beep()
                MsgBox("Указанный файл с уведомлением о принятии/непринятии архивного файла не найден.", MsgBoxStyle.Exclamation, Text)
                BtnFolderBrowser.Focus()
                Return False
            Else
                strFULLNAME_FILE_FOR_DB = tbReplyFile.Text.Trim
            End If
        End If
        Check_UVED = True

    End Function

    ''' <summary>
    ''' The view button tracks the box: it is enabled only while the text names an existing file.
    ''' </summary>
    Private Sub tbReplyFile_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged
        btnShowReply.Enabled = False
        If tbReplyFile.Text.Trim.Length > 0 Then
            If IO.File.Exists(tbReplyFile.Text.Trim) Then
                btnShowReply.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The label text controls the show and delete buttons for the stored notice; audit users never
    ''' get delete. Clearing the label disables both.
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
    ''' Enter on the reply date moves straight to the status combo.
    ''' </summary>
    Private Sub tbD_REPLY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPR_KVITOK.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus
        Common.FormatInputDate(tbD_REPLY, True)
    End Sub

    Private Sub tbD_REPLY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
        Common.FiltrInputDate(tbD_REPLY)
    End Sub

    ''' <summary>
    ''' Opens the archive-receipt dialog, then reloads positioned on the current file when the list
    ''' is not empty.
    ''' </summary>
    Private Sub btnUV_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUV.Click
        Dim frm As New Frm172U_ES_ARJ_KVIT
        frm.ShowDialog()
        If GridDocCount > 0 Then
            FillGrid(CInt(GridDoc(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "FILE_ID"))), False)
        End If
    End Sub

    ''' <summary>
    ''' FILE_ID of the row shown in the edit panel. It is set by FillFieldsCurFile and read by the
    ''' Paint handler to restore the row after a sort.
    ''' </summary>
    Dim CurrentFILE_ID As Integer
    ''' <summary>
    ''' Holds the "172U" table shown in the grid. Save172U and DeleteReplyFromDB declare their own
    ''' local DS, so they do not touch this one.
    ''' </summary>
    Dim DS As New DataSet
    ''' <summary>
    ''' Path of the last temp copy of a stored notice, opened by the stored-notice view button.
    ''' </summary>
    Dim strFULLNAME_FILE_FROM_DB_TEMP As String = ""
    ''' <summary>
    ''' Path whose bytes Save172U sends as the notice: either the user's picked file or the temp
    ''' copy of the stored notice. An empty value means no notice is sent.
    ''' </summary>
    Dim strFULLNAME_FILE_FOR_DB As String = ""


End Class
