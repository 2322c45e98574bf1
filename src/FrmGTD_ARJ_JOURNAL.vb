' Shows the current bank's journal of archive files, lets the user filter it by per-day file
' number range, creation date range and status, and edit the status, note and sending date of the
' selected file. FillGrid runs the select procedure with the filter fields and rebinds GridDoc,
' and FillFieldsCurFile copies the current row into the edit fields on each change of the current
' cell. Saving, deleting, the receipt dialog and the resend dialog each finish by calling FillGrid
' again, so the grid is reloaded from the database rather than patched. GridDocCount, set by
' FillGrid, decides whether the edit fields are filled and which action buttons are enabled.
Option Strict Off

Imports BCCAS.Security
Imports BCCAS.Data

Public Class FrmGTD_ARJ_JOURNAL
    Public Shared Priz_Color As Boolean = True
    ''' <summary>
    ''' Row count of the last completed load. It is 0 while a load is running and when a load failed
    ''' or found nothing, and FillFieldsCurFile and the button logic treat 0 as "no current file".
    ''' </summary>
    Private GridDocCount As Integer = 0
    Private FlagForPaint As Boolean = False
    Private CurrentColumn As Integer

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Private Sub FrmGTD_JOURNAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The filter combo starts with a blank entry meaning "any status", so its indexes are
        ' shifted by one against the stored codes; FillGrid undoes that shift.
        cmbSTATUS_USL.Items.Clear()
        cmbSTATUS_USL.Items.Add("")
        cmbSTATUS_USL.Items.Add("Отправлен")
        cmbSTATUS_USL.Items.Add("Принят")
        cmbSTATUS_USL.Items.Add("Не принят")
        cmbSTATUS_USL.SelectedIndex = 0

        ' The edit combo has no blank entry, so its index equals the stored status code 0, 1 or 2.
        cmbSTATUS.Items.Clear()
        cmbSTATUS.Items.Add("Отправлен")
        cmbSTATUS.Items.Add("Принят")
        cmbSTATUS.Items.Add("Не принят")

        ' Action buttons stay disabled until FillGrid finds at least one row.
        btnSecondSend.Enabled = False
        btnDel.Enabled = False
        btnSave.Enabled = False

        Dim aLegend As Dictionary(Of Color, String) = New Dictionary(Of Color, String)
        aLegend.Add(Color.Black, "Архивный файл принят")
        aLegend.Add(Color.Red, "Архивный файл не принят")
        aLegend.Add(Color.Green, "Архивный файл отправлен")

        GridDoc.Legend = aLegend
        ' Row colour comes from PR_KVITOK: 0 gives green and 2 gives red, while 1, a null or any
        ' other value gives black, matching the legend above.
        GridDoc.GetRowColor = Function(index As Integer) As Color
                                  With GridDoc
                                      If Not IsDBNull(.Item("PR_KVITOK", index).Value) Then
                                          If (.Item("PR_KVITOK", index).FormattedValue.ToString = "0") Then Return Color.Green
                                          If (.Item("PR_KVITOK", index).FormattedValue.ToString = "2") Then Return Color.Red
                                      End If
                                      Return Color.Black
                                  End With
                              End Function

        ' Initial load with empty filters, no "nothing found" message and pID 0, so there is no
        ' file to return to.
        FillGrid(0, False)
        Me.tbNUM_F_BEG.Focus()

        Call SetLabelsBold(Me)
    End Sub

    ' Проверка условий отбора
    Private Function CheckUslOtbora() As Boolean
        ' A range is checked only when both of its ends are filled; a single bound is accepted as
        ' is. Example: numbers 5 and 3 fail with a message and focus on the start field, while 5
        ' with an empty end passes. Returns True only if neither check failed.
        CheckUslOtbora = False

        If Me.tbNUM_F_BEG.Text.Trim.Length <> 0 And Me.tbNUM_F_END.Text.Trim.Length <> 0 Then
            If CInt(Me.tbNUM_F_BEG.Text.Trim) > CInt(Me.tbNUM_F_END.Text.Trim) Then
                Beep()
                MsgBox("Неверный диапазон Порядкового номера архивного файла за день.", vbExclamation + vbOKOnly, Me.Text)
                Me.tbNUM_F_BEG.Focus()
                Exit Function
            End If
        End If

        If Me.tbDATE_F_BEG.Text.Trim.Length <> 0 And Me.tbDATE_F_END.Text.Trim.Length <> 0 Then
            ' Both sides go through FormatDateForEqual before comparing, because the raw
            ' dd.MM.yyyy text does not follow date order.
            If Common.FormatDateForEqual(Me.tbDATE_F_BEG.Text) > Common.FormatDateForEqual(Me.tbDATE_F_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", vbExclamation + vbOKOnly, Me.Text)
                Me.tbDATE_F_BEG.Focus()
                Exit Function
            End If
        End If

        CheckUslOtbora = True
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    'Заполнение списка архивных файлов уполномоченного банка
    ' pID - Текущий идентификатор изменяемой записи
    Private Sub FillGrid(ByVal pID As Integer, ByVal pFlagShowMsg As Boolean)
        ' Each blank filter field is sent as a database null. pID is the FILE_ID to reselect after
        ' reloading, and pFlagShowMsg enables the "nothing found" message.
        Try
            ' Reset before querying, so cell changes raised while the grid is rebound see no rows
            ' and clear the edit fields.
            GridDocCount = 0

            Dim tmp As String = ""

            Dim sNUM_F_BEG As String, sNUM_F_END As String, sDATE_F_BEG As String, sDATE_F_END As String
            Dim sSTATUS_CHECK As String

            sNUM_F_BEG = "" : sNUM_F_END = ""
            sDATE_F_BEG = "" : sDATE_F_END = ""

            If Me.tbNUM_F_BEG.Text.Trim.Length > 0 Then sNUM_F_BEG = Me.tbNUM_F_BEG.Text.Trim
            If Me.tbNUM_F_END.Text.Trim.Length > 0 Then sNUM_F_END = Me.tbNUM_F_END.Text.Trim
            If Me.tbDATE_F_BEG.Text.Trim.Length > 0 Then sDATE_F_BEG = Common.FormatDateForSQL(Me.tbDATE_F_BEG.Text.Trim)
            If Me.tbDATE_F_END.Text.Trim.Length > 0 Then sDATE_F_END = Common.FormatDateForSQL(Me.tbDATE_F_END.Text.Trim)

            sSTATUS_CHECK = ""
            ' Filter index to status code: 1 (sent) gives 0, 2 (accepted) gives 1 and 3 (not
            ' accepted) gives 2. Index 0, the blank entry, leaves the string empty, so
            ' @STATUS_CHECK becomes DBNull.
            If Me.cmbSTATUS_USL.SelectedIndex = 1 Then sSTATUS_CHECK = "0"
            If Me.cmbSTATUS_USL.SelectedIndex = 2 Then sSTATUS_CHECK = "1"
            If Me.cmbSTATUS_USL.SelectedIndex = 3 Then sSTATUS_CHECK = "2"

            Dim sqlComm As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.GTD_ARJ_BANK_SELECT", CommandType.StoredProcedure)

            With sqlComm.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                ' Numbers are converted with CInt and dates parsed as dd.MM.yyyy; text that does
                ' not convert throws and lands in the Catch below with an error message.
                .AddWithValue("@NUM_F_BEG", If(Me.tbNUM_F_BEG.Text.Trim.Length > 0, CObj(CInt(Me.tbNUM_F_BEG.Text)), DBNull.Value))
                .AddWithValue("@NUM_F_END", If(Me.tbNUM_F_END.Text.Trim.Length > 0, CObj(CInt(Me.tbNUM_F_END.Text)), DBNull.Value))
                .AddWithValue("@DATE_F_BEG", If(Me.tbDATE_F_BEG.Text.Trim.Length > 0, CObj(BCCAS.Convert.[Date].FromString(Me.tbDATE_F_BEG.Text.Trim, "dd.MM.yyyy")), DBNull.Value))
                .AddWithValue("@DATE_F_END", If(Me.tbDATE_F_END.Text.Trim.Length > 0, CObj(BCCAS.Convert.[Date].FromString(Me.tbDATE_F_END.Text.Trim, "dd.MM.yyyy")), DBNull.Value))
                .AddWithValue("@STATUS_CHECK", If(sSTATUS_CHECK.Trim.Length > 0, CObj(CInt(sSTATUS_CHECK)), DBNull.Value))
            End With

            Dim Result As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sqlComm)
            ' A true Status is handled as a failed query: the error is shown and the method
            ' returns. The Finally still closes the connection, and the button states below are
            ' left as they were.
            If Result.Status Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", Result.Error, Me.Text)
                Exit Sub
            End If

            With GridDoc
                ' With pID above 0 a FILE_ID key is passed so the grid can position on that file
                ' after rebinding. With 0 or less no key is given and RowSelect.FirstRow is used.
                .UpdateDataSource(Result.DT, BCCAS.Data.RowSelect.FirstRow, If(pID <= 0, Nothing, New BCCAS.Data.PrimaryKey From {{"FILE_ID", pID}}), BCCAS.Data.UpdateSettings.Default)
                GridDocCount = .RowCount
                ' Called explicitly after GridDocCount is set, because any cell change raised
                ' during rebinding saw a count of 0.
                Call FillFieldsCurFile()
            End With
        Catch ex As Exception
            Common.MsgError("Ошибка при отборе архивных файлов." & ControlChars.CrLf & ex.ToString, Me.Text)
            Exit Sub
        Finally
            ' Runs on every exit path, including the Exit Sub after a failed query and after an
            ' exception.
            Common.gConString.Close()
        End Try

        ' Buttons are enabled only when rows exist. An empty result disables them and, when
        ' pFlagShowMsg is set, tells the user nothing matched.
        If GridDocCount > 0 Then
            btnSecondSend.Enabled = True
            btnDel.Enabled = True
            btnSave.Enabled = True
        Else
            btnSecondSend.Enabled = False
            btnDel.Enabled = False
            btnSave.Enabled = False
            If pFlagShowMsg Then MsgBox("По заданным условиям отбора данных не найдено.", vbInformation + vbOKOnly, Me.Text)
        End If

        ' Audit users keep the resend button but can never delete or save, whatever the row count.
        If BCCAS.Current.User.IsAUDIT Then
            btnDel.Enabled = False
            btnSave.Enabled = False
        End If
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Buttons and the counter are cleared before validation, so a rejected filter leaves the
        ' form with no editable file until a valid search runs.
        Me.btnSave.Enabled = False : Me.btnDel.Enabled = False
        GridDocCount = 0
        LbCount.Text = ("")

        If Not CheckUslOtbora() Then Exit Sub

        Call FillGrid(0, True)
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Me.tbNUM_F_BEG.Text = ""
        Me.tbNUM_F_END.Text = ""
        Me.tbDATE_F_BEG.Text = ""
        Me.tbDATE_F_END.Text = ""
        Me.cmbSTATUS_USL.SelectedIndex = 0

        ' Reuses the search handler, so the cleared filters reload the full list and show the
        ' "nothing found" message if the journal is empty.
        Call btnSelect_Click(sender, e)
    End Sub

    'Удаление текущего архивного файла
    Private Sub DelARJ()
        ' Needs a current row, and the user must confirm before the file's FILE_ID goes to
        ' FrmGTD_ARJ.DeleteNUM_F. The reload uses pID 0 because the deleted row can no longer be
        ' reselected.
        If (GridDoc.CurrentRowIndex >= 0) Then
            If BCCAS.Message.Question("Вы действительно хотите удалить текущий архивный файл из Журнала регистрации?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                FrmGTD_ARJ.DeleteNUM_F(GridDoc.CurrentRow.Cells("FILE_ID").FormattedValue.ToString)
                FillGrid(0, False)
            End If
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Call DelARJ()
    End Sub

    Private Sub MnuDel_Click(ByVal sender As Object, ByVal e As EventArgs)
        Call DelARJ()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sSTATUS As String = "NULL"

        ' Save runs only after Check accepts the sending date.
        If Check() Then
            ' The combo index is the stored status code: 0 sent, 1 accepted, 2 not accepted. With
            ' nothing selected, the string "NULL" is passed on and stored as a database null.
            Select Case Me.cmbSTATUS.SelectedIndex
                Case 0
                    sSTATUS = "0"
                Case 1
                    sSTATUS = "1"
                Case 2
                    sSTATUS = "2"
            End Select

            Call Save(sSTATUS)
        End If
    End Sub

    ''' <summary>
    ''' Validates the sending date against the current row's DATE_F. Example: a sending date one day
    ''' before DATE_F is rejected, while the same day or later passes. On either failure focus
    ''' returns to the date field and False is returned.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If Me.tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", vbExclamation + vbOKOnly, Me.Text)
            Me.tbDATE_O.Focus()
            Exit Function
        ElseIf Common.FormatDateForEqual(GridDoc.CurrentRow.Cells("DATE_F").FormattedValue.ToString) > Common.FormatDateForEqual(Me.tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", vbExclamation + vbOKOnly, Me.Text)
            Me.tbDATE_O.Focus()
            Exit Function
        End If

        Check = True
    End Function

    Private Sub Save(ByVal pSTATUS As String)
        Dim sSQL As String
        Dim returnValue As Int32
        Dim comm_DataSet As New DataSet

        Try
            ' RC is passed to the procedure as a literal 0 in the command text; the outcome is
            ' read from an RC column of the result set it returns.
            sSQL = "EXECUTE GTD_ARJ_BANK_UPDATE @BANK_ID	        = @BANK_ID, " + _
                   "@GTD_ARJ_BANK_ID  = @GTD_ARJ_BANK_ID, " + _
                   "@STATUS_CHECK     = @STATUS_CHECK, " + _
                   "@PRIM             = @PRIM, " + _
                   " @DATE_O           = @DATE_O, " + _
                   " @UID              = @UID, " + _
                   " @RC               = 0"

            ' Uses the shared Common.gConString connection, which the Finally closes again
            ' whatever happens.
            Dim comm_DataAdapter As New SqlClient.SqlDataAdapter(sSQL, Common.gConString)
            With comm_DataAdapter.SelectCommand.Parameters
                .AddWithValue("@BANK_ID", Common.gBANK_ID)
                .AddWithValue("@GTD_ARJ_BANK_ID", CInt(GridDoc.CurrentRow.Cells("FILE_ID").FormattedValue.ToString))
                ' "NULL" from btnSave means no status was chosen and becomes a database null; any
                ' other code string is sent as is.
                .AddWithValue("@STATUS_CHECK", If(pSTATUS = "NULL", CObj(DBNull.Value), pSTATUS))
                .AddWithValue("@PRIM", If(Me.tbPRIM.Text.Trim.Length = 0, CObj(DBNull.Value), Me.tbPRIM.Text.Trim))
                .AddWithValue("@DATE_O", BCCAS.Convert.[Date].FromString(Me.tbDATE_O.Text.Trim, "dd.MM.yyyy"))
                .AddWithValue("@UID", BCCAS.Current.User.UID)
            End With
            comm_DataAdapter.SelectCommand.CommandTimeout = Common.gCommandTimeout
            comm_DataAdapter.Fill(comm_DataSet)

            ' Only the first row of the first returned table is read; Option Strict Off lets the
            ' RC value convert to Int32 implicitly.
            returnValue = comm_DataSet.Tables(0).Rows(0).Item("RC")

            ' 0 is success: the grid reloads with the current FILE_ID so the saved file stays
            ' selected, and only then is the confirmation shown. 10 and 15 report an update
            ' failure or a missing file, and any other code ends without a message.
            Select Case returnValue
                Case 0
                    Call FillGrid(CInt(GridDoc.CurrentRow.Cells("FILE_ID").FormattedValue.ToString), False)
                    MsgBox("Изменения внесены в базу данных.", vbOKOnly + vbInformation, Me.Text)

                Case 10
                    Common.MsgError("Ошибка при обновлении информации об архивном файле уполномоченного банка.", Me.Text)
                    Exit Sub

                Case 15
                    Common.MsgError("Архивный файл не найден в базе данных. Обновите список архивных файлов.", Me.Text)
                    Exit Sub
            End Select
        Catch E As Exception
            Common.MsgError("Ошибка при коррекции информации в таблице GTD_ARJ_BANK." + Chr(13) + Chr(10) + E.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            Common.gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' FILE_ID of the row shown in the edit fields, or 0 when none is shown.
    ''' </summary>
    Private CurrentFILE_ID As Integer
    Private Sub FillFieldsCurFile()
        ' Edit fields are filled only when a row is current and the last load produced rows.
        ' Otherwise they are cleared and the status combo is set to -1, which btnSave turns into a
        ' null status.
        CurrentFILE_ID = 0

        If (GridDoc.CurrentRowIndex >= 0) And (GridDocCount > 0) Then
            CurrentFILE_ID = CInt(GridDoc.CurrentRow.Cells("FILE_ID").FormattedValue.ToString)

            If Not IsDBNull(GridDoc.CurrentRow.Cells("PR_KVITOK").Value) Then
                ' PR_KVITOK maps straight to the combo index. A null or a value outside 0 to 2
                ' leaves the combo on whatever the previous row set.
                Select Case GridDoc.CurrentRow.Cells("PR_KVITOK").FormattedValue.ToString
                    Case "0"
                        cmbSTATUS.SelectedIndex = 0
                    Case "1"
                        cmbSTATUS.SelectedIndex = 1
                    Case "2"
                        cmbSTATUS.SelectedIndex = 2
                End Select
            End If

            If IsDBNull(GridDoc.CurrentRow.Cells("PRIM").Value) Then
                tbPRIM.Text = ""
            Else
                tbPRIM.Text = GridDoc.CurrentRow.Cells("PRIM").FormattedValue.ToString
            End If

            ' The sending date is copied as formatted text, which Check compares through
            ' FormatDateForEqual and Save parses as dd.MM.yyyy.
            tbDATE_O.Text = GridDoc.CurrentRow.Cells("DATE_O").FormattedValue.ToString
        Else
            tbPRIM.Text = "" : cmbSTATUS.SelectedIndex = -1 : tbDATE_O.Text = ""
        End If
    End Sub

    Private Sub btnKVITOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnKVITOK.Click
        ' The receipt dialog is modal. After it closes, the grid reloads keeping the current file,
        ' or is left as it is when the list was empty.
        Dim ShowGTD_ARJ_KVITOK As New FrmGTD_ARJ_KVITOK
        ShowGTD_ARJ_KVITOK.ShowDialog()

        If (GridDocCount > 0) Then FillGrid(CInt(GridDoc.CurrentRow.Cells("FILE_ID").FormattedValue.ToString), False)
    End Sub

    Private Sub btnSecondSend_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSecondSend.Click
        Dim tmp_ARJFILENAME As String = ""

        ' With no current row or an empty list, the resend dialog still opens, with an empty file
        ' name. After it closes, the list reloads from the first row.
        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then
            If Not IsDBNull(GridDoc.CurrentRow.Cells("ARJFILENAME").Value) Then tmp_ARJFILENAME = GridDoc.CurrentRow.Cells("ARJFILENAME").FormattedValue.ToString
        End If

        Dim tmp_FrmGTD_ARJ_SECOND_SEND As New FrmGTD_ARJ_SECOND_SEND(tmp_ARJFILENAME)
        tmp_FrmGTD_ARJ_SECOND_SEND.ShowDialog()

        Call FillGrid(0, False)
    End Sub

    Private Sub tbDATE_O_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown
        ' Enter moves focus to the next tab stop, wrapping at the end, and is marked handled so
        ' the text box does not process it.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.TextChanged
        ' Date fields are filtered on each text change and formatted when focus leaves; the
        ' creation date range fields below use the same pair.
        Common.FiltrInputDate(Me.tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_O.LostFocus
        Common.FormatInputDate(Me.tbDATE_O, True)
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonth_DATE_O.Click
        Dim ShowFrmMonth As FrmMonth
        ' Opens the month picker at the field's current text. A blank result keeps the field as it
        ' was, so closing the picker without a choice loses nothing.
        ShowFrmMonth = New FrmMonth(Me.tbDATE_O.Text.Trim, False)
        ShowFrmMonth.ShowDialog()

        Me.tbDATE_O.Text = IIf(ShowFrmMonth.sDate.Trim.Length > 0, ShowFrmMonth.sDate.Trim, Me.tbDATE_O.Text)
    End Sub

    Private Sub btnMonth_DATE_F_BEG_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonth_DATE_F_BEG.Click
        Dim ShowFrmMonth As FrmMonth
        ShowFrmMonth = New FrmMonth(Me.tbDATE_F_BEG.Text.Trim, False)
        ShowFrmMonth.ShowDialog()

        Me.tbDATE_F_BEG.Text = IIf(ShowFrmMonth.sDate.Trim.Length > 0, ShowFrmMonth.sDate.Trim, Me.tbDATE_F_BEG.Text)
    End Sub

    Private Sub btnMonth_DATE_F_END_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonth_DATE_F_END.Click
        Dim ShowFrmMonth As FrmMonth
        ShowFrmMonth = New FrmMonth(Me.tbDATE_F_END.Text.Trim, False)
        ShowFrmMonth.ShowDialog()

        Me.tbDATE_F_END.Text = IIf(ShowFrmMonth.sDate.Trim.Length > 0, ShowFrmMonth.sDate.Trim, Me.tbDATE_F_END.Text)
    End Sub

    Private Sub cmbReply_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbSTATUS.KeyDown
        ' On Enter, focus stays on the status combo while it is enabled and otherwise jumps back
        ' to the first filter field.
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True

            If (Me.cmbSTATUS.Enabled) Then
                Me.cmbSTATUS.Focus()
            Else
                Me.tbNUM_F_BEG.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same Enter handling as the sending date field, repeated for each filter field below.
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

    Private Sub tbDATE_F_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.LostFocus
        Common.FormatInputDate(Me.tbDATE_F_BEG, True)
    End Sub

    Private Sub tbDATE_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.TextChanged
        Common.FiltrInputDate(Me.tbDATE_F_BEG)
    End Sub

    Private Sub tbDATE_F_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.LostFocus
        Common.FormatInputDate(Me.tbDATE_F_END, True)
    End Sub

    Private Sub tbDATE_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.TextChanged
        Common.FiltrInputDate(Me.tbDATE_F_END)
    End Sub

    Private Sub tbNUM_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_BEG.TextChanged
        ' Number fields are filtered on each change; CheckUslOtbora and FillGrid later convert
        ' them with CInt.
        Common.FiltrInputNumber(Me.tbNUM_F_BEG)
    End Sub

    Private Sub tbNUM_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_END.TextChanged
        Common.FiltrInputNumber(Me.tbNUM_F_END)
    End Sub

    Private Sub DocumentsContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DocumentsContextMenu.Opening
        ' Menu items mirror the buttons, so delete and resend are unavailable whenever their
        ' buttons are, including for audit users; the receipt item is never disabled here.
        MnuDel.Enabled = Me.btnDel.Enabled
        MnuSecondSend.Enabled = Me.btnSecondSend.Enabled
    End Sub

    Private Sub DocumentsContextMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked
        ' The menu is closed unless the clicked item opens a submenu. Items are then dispatched by
        ' name: receipt and resend go through their buttons, while delete calls DelARJ directly.
        If Not (TypeOf (e.ClickedItem) Is ToolStripMenuItem AndAlso CType(e.ClickedItem, ToolStripMenuItem).HasDropDownItems) Then
            DocumentsContextMenu.Hide()
        End If

        Select Case e.ClickedItem.Name
            Case Me.MnuKVITOK.Name
                Me.btnKVITOK.PerformClick()
            Case Me.MnuDel.Name
                Call DelARJ()
            Case Me.MnuSecondSend.Name
                Me.btnSecondSend.PerformClick()
        End Select
    End Sub

    Private Sub GridDoc_new_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' Every change of the current cell refreshes the edit fields, including the changes raised
        ' while FillGrid rebinds the grid.
        Call FillFieldsCurFile()
    End Sub
End Class
