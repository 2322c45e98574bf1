' Shows a send log in a grid. The rows are fetched by a stored procedure and filtered by report
' type, item type, year, month, a sub-month period and a send-date range. The constructor fills
' the filter combos, applies any preselected report and item type, then loads the grid. Changing
' the report type rebuilds the period list. The filter buttons reload the grid. A right-click
' menu, offered only after a load for report type 1, deletes the current row through a second
' procedure and reloads.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Current
Public Class FrmSendCB_LOG

    ''' <summary>
    ''' Holds the report type of the last successful load and stays -1 until then. It gates the
    ''' delete menu, so it follows the rows on screen rather than the current combo selection.
    ''' </summary>
    Private _reportType As Integer = -1

    Private Sub FillCmbReportPeriod()
        Dim dt As New DataTable
        dt.Columns.Add("Name", GetType(System.String))
        dt.Columns.Add("Value", GetType(System.Int32))
        ' The combo's ValueMember is the Value column, so SelectedValue yields 2, 1 or 0. Those
        ' are the numbers that FillPeriod, FillGrid and the grid click handler compare against.
        ' Row 0, selected by default, has value 2.
        dt.Rows.Add({"Строка 13 Приложения 2 к Указанию Банка России №6406-У", 2})
        dt.Rows.Add({"Строка 141 Приложения 2 к Указанию Банка России №6406-У", 1})
        dt.Rows.Add({"Пункт 14 Приложения 2 к Указанию Банка России №4927-У (архив)", 0})

        Me.cmbReportType.Items.Clear()
        Me.cmbReportType.DisplayMember = "Name"
        Me.cmbReportType.ValueMember = "Value"
        Me.cmbReportType.DataSource = dt
        Me.cmbReportType.SelectedIndex = 0

        Me.cmbVBK_Type.Items.Clear()
        ' Index 0 means "all". FillGrid sends the index minus one as the type, so the second entry
        ' sends 0 and the third sends 1, and the constructor adds one to VBKType to match.
        Me.cmbVBK_Type.Items.Add("< все >")
        Me.cmbVBK_Type.Items.Add("контракты")
        Me.cmbVBK_Type.Items.Add("кредитные договора")
        Me.cmbVBK_Type.SelectedIndex = 0

        Me.cmbYear.Items.Clear()
        ' Years run from 2018 to the base date's year, and the last one is selected.
        Dim startYear As Integer = 2018
        For st As Integer = startYear To Common.gBaseDate.Year
            Me.cmbYear.Items.Add(st.ToString())
        Next
        Me.cmbYear.SelectedIndex = Me.cmbYear.Items.Count - 1

        Me.cmbMonth.Items.Clear()
        ' With "all" at index 0, each month's index equals its number. So selecting
        ' gBaseDate.Month picks the base date's month, e.g. March is index 3.
        Me.cmbMonth.Items.Add("< все >")
        Me.cmbMonth.Items.Add("январь")
        Me.cmbMonth.Items.Add("февраль")
        Me.cmbMonth.Items.Add("март")
        Me.cmbMonth.Items.Add("апрель")
        Me.cmbMonth.Items.Add("май")
        Me.cmbMonth.Items.Add("июнь")
        Me.cmbMonth.Items.Add("июль")
        Me.cmbMonth.Items.Add("август")
        Me.cmbMonth.Items.Add("сентябрь")
        Me.cmbMonth.Items.Add("октябрь")
        Me.cmbMonth.Items.Add("ноябрь")
        Me.cmbMonth.Items.Add("декабрь")
        Me.cmbMonth.SelectedIndex = Common.gBaseDate.Month

        ' Builds the period list for the report type just selected.
        Call FillPeriod()
    End Sub

    Public Sub New(Optional ReportType As Integer = -1, Optional VBKType As Integer = -1)
        InitializeComponent()
        Call FillCmbReportPeriod()

        AddHandlerKeyDown(Me)
        Common.SetLabelsBold(Me)

        ' Selects the row whose Value matches, e.g. 1 selects the second row. The change also
        ' rebuilds the period list through the SelectedIndexChanged handler.
        If ReportType > -1 Then
            cmbReportType.SelectedValue = ReportType
        End If
        If VBKType > -1 Then
            cmbVBK_Type.SelectedIndex = VBKType + 1
        End If

        ' The first load passes no flag, so an empty result shows no message.
        Call FillGrid()
    End Sub

    Private Sub FillPeriod()
        ' Report type 1 has no sub-month period, so the period controls are hidden. FillGrid also
        ' sends no period for this type.
        If Me.cmbReportType.SelectedValue = 1 Then
            Me.Label2.Visible = False
            Me.cmbPeriod.Visible = False
            Me.cmbPeriod.SelectedIndex = 0
        Else
            Me.Label2.Visible = True
            Me.cmbPeriod.Visible = True
            Me.cmbPeriod.Items.Clear()
            Me.cmbPeriod.Items.Add("< все >")
            ' Type 0 splits the month into three periods and type 2 into four. The selected index
            ' is then the period number, and 0 means all.
            If Me.cmbReportType.SelectedValue = 0 Then
                Me.cmbPeriod.Items.Add("1  (1   -   10 число месяца)")
                Me.cmbPeriod.Items.Add("2  (11  -   20 число месяца)")
                Me.cmbPeriod.Items.Add("3  (21  -   последнее число месяца)")
            End If
            If Me.cmbReportType.SelectedValue = 2 Then
                Me.cmbPeriod.Items.Add("1  - 7 число месяца")
                Me.cmbPeriod.Items.Add("8  - 14 число месяца")
                Me.cmbPeriod.Items.Add("15 - 21 число месяца")
                Me.cmbPeriod.Items.Add("22 - последнее число месяца")
            End If
            Me.cmbPeriod.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Only the filter button passes True, so the other reloads stay silent when nothing is found.
    ''' </summary>
    Private Sub FillGrid(Optional isMsgEmpty As Boolean = False)
        Dim command As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("SEND_LOG_VBK_4212U_SELECT", CommandType.StoredProcedure)
        Dim param As SqlParameterCollection = command.Parameters
        param.AddWithValue("@BANK_ID", Bank.ID)
        param.AddWithValue("@REPORT_TYPE", cmbReportType.SelectedValue)
        ' Index 0 sends DBNull for no filter, and e.g. index 2 sends 1.
        param.AddWithValue("@VBK_TYPE", If(Me.cmbVBK_Type.SelectedIndex > 0, (Me.cmbVBK_Type.SelectedIndex - 1), DBNull.Value))
        ' The year is parsed from the combo text, which always comes from the year list.
        param.AddWithValue("@YEAR", CInt(Me.cmbYear.Text))
        param.AddWithValue("@MONTH", If(Me.cmbMonth.SelectedIndex > 0, Me.cmbMonth.SelectedIndex, DBNull.Value))
        ' A period number is sent only when the report type uses periods and a specific period is
        ' chosen. For example, type 2 with the third period at index 3 sends 3.
        param.AddWithValue("@DEKADE", If(
                                       Me.cmbReportType.SelectedValue <> 1 AndAlso Me.cmbPeriod.SelectedIndex > 0,
                                        Me.cmbPeriod.SelectedIndex, DBNull.Value))
        ' A blank date box sends DBNull, and text that is not blank is parsed as dd.MM.yyyy.
        param.AddWithValue("@D_SEND_BEG", If(Me.tbD_SEND_BEG.Text.Trim().Length > 0, BCCAS.Convert.Date.FromString(Me.tbD_SEND_BEG.Text.Trim(), "dd.MM.yyyy"), DBNull.Value))
        param.AddWithValue("@D_SEND_END", If(Me.tbD_SEND_END.Text.Trim().Length > 0, BCCAS.Convert.Date.FromString(Me.tbD_SEND_END.Text.Trim(), "dd.MM.yyyy"), DBNull.Value))

        Dim rez As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(command)
        If (rez.Status = ExecuteCommandStatus.Success) Then
            ' The grid is rebound even for an empty result, so earlier rows disappear.
            Me.gridLOG.UpdateDataSource(rez.DT)
            If (rez.DT.Rows.Count = 0) Then

                If (isMsgEmpty) Then
                    Message.Information("По заданным условиям отбора информации не найдено.", "")
                End If
            End If
            ' This is set only on success. After a failure both the grid and _reportType keep the
            ' previous load.
            _reportType = Me.cmbReportType.SelectedValue
        Else
            Message.Error("Ошибка чтения информации из таблицы журнала.", rez.Error, "")
        End If
    End Sub

    ''' <summary>
    ''' Fails, with an error message, if the command fails or the procedure returns anything but 0.
    ''' The caller reloads the grid in either case.
    ''' </summary>
    Private Function DeleteLogByID(_ID As Integer) As Boolean
        Dim command As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.SEND_LOG_VBK_4212U_DELETE", CommandType.StoredProcedure)
        command.Parameters.AddWithValue("@ID", _ID)

        Dim rez As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(command)
        If (rez.Status <> ExecuteCommandStatus.Success) Or (rez.ReturnValue <> 0) Then
            Message.Error("Ошибка при удалении информации из журнала.", rez.Error, "")
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Recursive: it attaches the Enter handler to every tab-stop control that is not a button, at
    ''' any nesting depth. It runs once from the constructor, and a second call would attach
    ''' duplicate handlers.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As System.Windows.Forms.Control)
        For Each CTR As System.Windows.Forms.Control In parent.Controls
            If CTR.TabStop And TypeOf CTR IsNot System.Windows.Forms.Button Then AddHandler CTR.KeyDown, AddressOf Control_KeyDown
            If CTR.Controls.Count > 0 Then Call AddHandlerKeyDown(CTR)
        Next
    End Sub
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If TypeOf sender Is System.Windows.Forms.Button Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' The end-date box is the last input, so Enter jumps back to the item type combo.
            ' Every other control moves forward to the next tab stop, including nested ones, and
            ' wraps at the end.
            If sender.Equals(Me.tbD_SEND_END) Then
                Me.cmbVBK_Type.Focus()
                Exit Sub
            Else
                Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
            End If
        End If
    End Sub

    Private Sub cmbReportType_SelectedIndexChanged(sender As Object, e As EventArgs) _
            Handles cmbReportType.SelectedIndexChanged
        Call Me.FillPeriod()
    End Sub

    Private Sub tbD_SEND_BEG_LostFocus(sender As Object, e As EventArgs) Handles tbD_SEND_BEG.LostFocus
        Call Common.FormatInputDate(Me.tbD_SEND_BEG, True)
    End Sub
    Private Sub tbD_SEND_BEG_TextChanged(sender As Object, e As EventArgs) Handles tbD_SEND_BEG.TextChanged
        Call Common.FiltrInputDate(Me.tbD_SEND_BEG)
    End Sub

    Private Sub tbD_SEND_END_LostFocus(sender As Object, e As EventArgs) Handles tbD_SEND_END.LostFocus
        Call Common.FormatInputDate(Me.tbD_SEND_END, True)
    End Sub
    Private Sub tbD_SEND_END_TextChanged(sender As Object, e As EventArgs) Handles tbD_SEND_END.TextChanged
        Call Common.FiltrInputDate(Me.tbD_SEND_END)
    End Sub

    ''' <summary>
    ''' The picker opens on the current text. The box changes only if it returns a date that is not
    ''' blank, so closing it without one keeps the old value.
    ''' </summary>
    Private Sub btnSelD_SEND_BEG_Click(sender As Object, e As EventArgs) Handles btnSelD_SEND_BEG.Click
        Dim dt As String = Me.tbD_SEND_BEG.Text.Trim()
        Dim frmDate As FrmMonth = New FrmMonth(dt, False)
        frmDate.ShowDialog()
        Me.tbD_SEND_BEG.Text = IIf(frmDate.sDate.Trim().Length > 0, frmDate.sDate.Trim(), Me.tbD_SEND_BEG.Text)
        frmDate.Dispose()
    End Sub

    Private Sub btnSelD_SEND_END_Click(sender As Object, e As EventArgs) Handles btnSelD_SEND_END.Click
        Dim dt As String = Me.tbD_SEND_END.Text.Trim()
        Dim frmDate As FrmMonth = New FrmMonth(dt, False)
        frmDate.ShowDialog()
        Me.tbD_SEND_END.Text = IIf(frmDate.sDate.Trim().Length > 0, frmDate.sDate.Trim(), Me.tbD_SEND_END.Text)
        frmDate.Dispose()
    End Sub

    Private Sub btnClearConditions_Click(sender As Object, e As EventArgs) Handles btnClearConditions.Click
        ' Year and report type are kept, and only the other filters are reset. The period goes to
        ' index 0 even when it is hidden.
        Me.cmbMonth.SelectedIndex = 0
        Me.cmbPeriod.SelectedIndex = 0
        Me.cmbVBK_Type.SelectedIndex = 0
        Me.tbD_SEND_BEG.Text = ""
        Me.tbD_SEND_END.Text = ""

        Call FillGrid(False)
    End Sub

    Private Sub btnConditions_Click(sender As Object, e As EventArgs) Handles btnConditions.Click
        Call FillGrid(True)
    End Sub

    Private Sub mnuDeleteFromLog_Click(sender As Object, e As EventArgs) Handles mnuDeleteFromLog.Click
        If (Me.gridLOG.CurrentRow Is Nothing) Then
            Exit Sub
        End If
        ' Any answer except No goes on to delete.
        Dim msg As DialogResult = Message.Question("Вы уверены, что хотите удалить информацию о передаче ВБК по УК " & Me.gridLOG.CurrentRow.Cells("N_PS").FormattedValue & " ?", "", True)
        If msg <> DialogResult.No Then
            ' The ID comes from the cell's formatted value and is converted implicitly to Integer.
            If DeleteLogByID(Me.gridLOG.CurrentRow.Cells("ID").FormattedValue) Then
                Message.Information("Информация из журнала регистрации переданных ВБК удалена.", "")
            End If
            ' The grid is reloaded whether or not the delete succeeded.
            FillGrid()
        End If
    End Sub

    Private Sub gridLOG_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles gridLOG.CellMouseClick
        ' The menu appears only when the loaded rows are of report type 1 and a row is current. It
        ' opens at the screen position of the mouse.
        If _reportType = 1 Then
            If e.Button = MouseButtons.Right Then
                If Not Me.gridLOG.CurrentRow Is Nothing Then
                    Me.cntMnuDel.Show(MousePosition.X, MousePosition.Y)
                End If
            End If
        End If

    End Sub
End Class
