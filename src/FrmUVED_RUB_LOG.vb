' Shows a filterable log of generated notifications and lets the user delete either the current
' row or every row that matches the filter. Filter values come from a resident list, a start and
' end date, a user name and an action type (printer or file). They go to the UVED_RUB_LOG_SELECT
' procedure for display, and to UVED_RUB_LOG_DELETE with RC read back as the result. DS_Residents
' maps each resident combo entry to its id, offset by one for the leading "all" entry. The mem*
' fields snapshot the filter whenever the grid is loaded, and both delete handlers refuse to run
' if the controls no longer match that snapshot. That keeps deletes tied to what the grid shows.
Imports System.Data
Imports System.Data.SqlClient
Imports ELSANOR.REFRESH
Public Class FrmUVED_RUB_LOG
    ''' <summary>
    ''' Number of grid rows from the last FillGrid. It feeds the "current / total" label and decides
    ''' whether NAMER is shown.
    ''' </summary>
    Dim Items_Count As Integer = 0
    ''' <summary>
    ''' Filled by DefParam as ready-made SQL literal text, with the word NULL for any filter left
    ''' unset.
    ''' </summary>
    Dim sRESIDENT_ID As String = "", sDATE_MAKE_C As String = "", sDATE_MAKE_PO As String = "", sUSER As String = "", sTypeDoing As String = ""
    ''' <summary>
    ''' Snapshot of the filter controls taken by LastVariantFiltr and checked by
    ''' CompareWithLastVariantFiltr. The resident is kept as its id text, and the other filters as
    ''' the trimmed control text.
    ''' </summary>
    Dim memRESIDENT_ID As String = "", memDATE_MAKE_C As String = "", memDATE_MAKE_PO As String = "", memUSER As String = "", memTypeDoing As String = ""
    ''' <summary>
    ''' Resident rows in the same order as cmbResidents entries after "&lt; все &gt;". Combo index N
    ''' therefore maps to table row N - 1.
    ''' </summary>
    Dim DS_Residents As New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Setup order matters: fill the combos, take the filter snapshot, then load the grid, so the
    ''' first delete compares against the filter actually used.
    ''' </summary>
    Private Sub FrmUVED_RUB_LOG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' A nonzero result is treated as failure. Exiting here skips the user and type lists, the
        ' snapshot and the grid load.
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            Exit Sub
        End If
        cmbResidents.SelectedIndex = 0
        cmbUSER.Items.Clear()
        cmbUSER.Items.Add("< все >")
        ' If the user list fails it is emptied, but loading continues. The user filter then stays
        ' unset because SelectedIndex is never above 0.
        If USERSReadForUVED_RUB_LOG(cmbUSER) = 0 Then
            cmbUSER.SelectedIndex = 0
        Else
            cmbUSER.Items.Clear()
        End If
        cmbTypeDoing.Items.Clear()
        ' The empty entry at index 0 means no type filter. Indexes 1 and 2 become TYPE codes 1 and
        ' 2 in FillGrid, DefParam and BtnDelAll.
        cmbTypeDoing.Items.Add("")
        cmbTypeDoing.Items.Add("ПЕЧАТЬ НА ПРИНТЕР")
        cmbTypeDoing.Items.Add("ЗАПИСЬ В ФАЙЛ")
        cmbTypeDoing.SelectedIndex = 0
        LastVariantFiltr()
        FillGrid(False)
        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Runs the select procedure with the current filter, binds the result to GridDoc, and
    ''' refreshes labels and delete buttons. pFlagShowMsg only controls the "nothing found" message.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        LbCount.Text = ""
        LbNAMER.Text = ""
        Items_Count = 0
        Cursor.Current = Cursors.WaitCursor
        Dim intResidents_Id As Integer = 0
        Dim shTypeDoing As Short = 0
        If cmbResidents.SelectedIndex > 0 Then
            ' Minus one skips the "all" entry. For example, combo index 3 reads row 2 of
            ' DS_Residents.
            intResidents_Id = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")
        End If
        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                shTypeDoing = 1
            Case 2
                shTypeDoing = 2
            Case Else
                shTypeDoing = 0
        End Select
        Try
            Dim cmd As SqlCommand
            cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.UVED_RUB_LOG_SELECT ", System.Data.CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                ' A resident id of 0 (the "all" entry) is sent as DBNull, so the procedure gets no
                ' resident filter.
                .AddWithValue("@RESIDENT_ID", IIf(intResidents_Id > 0, intResidents_Id, System.Convert.DBNull.Value))
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), System.Convert.DBNull.Value))
                ' The day after the entered end date is sent, the same one-day widening BtnDel
                ' uses around a single row's day. An empty field sends DBNull.
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), System.Convert.DBNull.Value))
                .AddWithValue("@TYPE", IIf(shTypeDoing > 0, shTypeDoing, System.Convert.DBNull.Value))
                ' A name is sent only for a real list entry (index above 0) with non-blank text.
                ' Otherwise the user filter is DBNull.
                .AddWithValue("@UID_NAME", IIf(((cmbUSER.SelectedIndex > 0) And (cmbUSER.Text.Trim.Length > 0)), cmbUSER.Text.Trim, System.Convert.DBNull.Value))
            End With
            Dim qir As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
            ' On a failed query the error is shown and the grid keeps its old data. The Finally
            ' block still closes the connection and restores the cursor.
            If qir.Status <> BCCAS.Security.ExecuteCommandStatus.Complete Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", qir.Error, Me.Text)
                Exit Sub
            End If
            GridDoc.UpdateDataSource(qir.DT)
            Items_Count = GridDoc.RowCount
            ' Label shows position over total; with 12 rows and the first row current it reads "1
            ' / 12", and with no rows "0 / 0".
            LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
            LbNAMER.Text = ""
            If Items_Count > 0 Then
                LbNAMER.Text = IIf(Items_Count = 0, "", IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
            End If
            ' The delete buttons are enabled only when rows are loaded.
            If Items_Count > 0 Then
                BtnDel.Enabled = True
                BtnDelAll.Enabled = True
            Else
                BtnDel.Enabled = False
                BtnDelAll.Enabled = False
                If pFlagShowMsg Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If
            ' Audit users can never delete, whatever the row count.
            If BCCAS.Current.User.IsAUDIT Then
                BtnDel.Enabled = False
                BtnDelAll.Enabled = False
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_ALL_RUB_LOG." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' The shared gConString connection is closed on every exit path, including the early
            ' exit after a failed query.
            gConString.Close()
            Cursor.Current = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Turns each filter into SQL literal text. An unset filter gives NULL, and the end date gets
    ''' the same one-day widening as FillGrid.
    ''' </summary>
    Sub DefParam()
        If cmbResidents.SelectedIndex > 0 Then
            sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
        Else
            sRESIDENT_ID = "NULL"
        End If
        If tbDATE_MAKE_C.Text.Trim.Length > 0 Then
            sDATE_MAKE_C = FormatDateForSQL(tbDATE_MAKE_C.Text.Trim)
        Else
            sDATE_MAKE_C = "NULL"
        End If
        If tbDATE_MAKE_PO.Text.Trim.Length > 0 Then
            sDATE_MAKE_PO = FormatDateForSQL(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1))
        Else
            sDATE_MAKE_PO = "NULL"
        End If
        If cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0 Then
            ' Single quotes are doubled inside the quoted name, so ab'c becomes 'ab''c'.
            sUSER = "'" & cmbUSER.Text.Trim.Replace("'", "''") & "'"
        Else
            sUSER = "NULL"
        End If
        Select Case cmbTypeDoing.SelectedIndex
            Case 1
                sTypeDoing = "1"
            Case 2
                sTypeDoing = "2"
            Case Else
                sTypeDoing = "NULL"
        End Select
    End Sub
    ''' <summary>
    ''' Deletes the row under the grid cursor. The row is identified by resident, OPL_ID, UVED_ID,
    ''' user and type, plus a one-day window around its DATE_MAKE.
    ''' </summary>
    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        Dim DS As New DataSet
        Dim answer As Integer
        ' This local sTypeDoing hides the field of the same name, so DefParam's value is not used
        ' here.
        Dim strTitle As String = "Удаление информации из Журнала формирования уведомлений о поступлении валюты РФ", sTypeDoing As String = ""
        ' Stops when the filter controls differ from the last load, so the current row really
        ' belongs to the shown filter.
        If CompareWithLastVariantFiltr() = False Then Exit Sub
        If MsgBox("Вы действительно хотите удалить текущую строку из Журнала формирования уведомлений о поступлении валюты РФ ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, strTitle) <> MsgBoxResult.Ok Then Exit Sub
        Try
            ' The type code comes from the displayed text: the file-writing label gives 2, and any
            ' other text gives 1.
            If GridDoc.CurrentRow.Cells("TYPE_DOING").FormattedValue.ToString.ToUpper = "ЗАПИСЬ В ФАЙЛ" Then
                sTypeDoing = "2"
            Else
                sTypeDoing = "1"
            End If

            Dim dDATE_MAKE As Date = CDate(GridDoc.CurrentRow.Cells("DATE_MAKE").Value).Date

            ' The procedure is called through an EXECUTE text batch with named parameters. @RC is
            ' passed as the literal 0, and the result is read from an RC column in the first
            ' returned row.
            Dim sSQL As String = "EXECUTE UVED_RUB_LOG_DELETE  @BANK_ID         =  @BANK_ID" & _
                         ", @RESIDENT_ID     =  @RESIDENT_ID" & _
                         ",  @OPL_ID          =  @OPL_ID" & _
                         ",  @UVED_ID         =  @UVED_ID" & _
                         ",  @DATE_MAKE_BEG   =  @DATE_MAKE_BEG" & _
                         ", @DATE_MAKE_END   =  @DATE_MAKE_END" & _
                         ", @TYPE            =  @TYPE" & _
                         ", @UID_NAME        =  @UID_NAME" & _
                         ", @RC              = 0"
            Dim da As New SqlDataAdapter(sSQL, gConString)
            With da.SelectCommand.Parameters
                .AddWithValue("@BANK_ID", gBANK_ID)
                .AddWithValue("@RESIDENT_ID", GridDoc.CurrentRow.Cells("RESIDENT_ID").Value)
                .AddWithValue("@OPL_ID", GridDoc.CurrentRow.Cells("OPL_ID").Value)
                .AddWithValue("@UVED_ID", GridDoc.CurrentRow.Cells("UVED_ID").Value)
                .AddWithValue("@DATE_MAKE_BEG", dDATE_MAKE)
                .AddWithValue("@DATE_MAKE_END", dDATE_MAKE.AddDays(1))
                .AddWithValue("@TYPE", CShort(sTypeDoing))
                .AddWithValue("@UID_NAME", GridDoc.CurrentRow.Cells("UID_NAME").FormattedValue.ToString)
            End With
            DS.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS)
            answer = Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC"))
            ' RC 0 means success: the grid is reloaded, then confirmed. RC 10 shows an error, and
            ' any other nonzero value leaves the grid as it was with no message.
            If answer <> 0 Then
                If answer = 10 Then
                    MsgError("Ошибка при удалении информации.", strTitle)
                End If
            Else
                FillGrid(False)
                MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, strTitle)
            End If

        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о поступлении валюты РФ." & vbCrLf & ex.ToString, strTitle)
        Finally
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Deletes every log row matching the current filter. OPL_ID and UVED_ID are sent as NULL, so
    ''' no single document is singled out.
    ''' </summary>
    Private Sub BtnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelAll.Click
        Dim DS As New DataSet
        Dim answer As Integer
        Dim strTitle As String = "Удаление информации из Журнала формирования уведомлений о поступлении валюты РФ"

        ' The filter passed to the procedure is rebuilt from the controls. This check guarantees
        ' those controls still match the filter that produced the grid.
        If CompareWithLastVariantFiltr() = False Then Exit Sub
        If MsgBox("Вы действительно хотите удалить все строки ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, strTitle) <> MsgBoxResult.Ok Then Exit Sub
        Try
            Dim objRESIDENT_ID As Object = System.Convert.DBNull
            If cmbResidents.SelectedIndex > 0 Then
                objRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")
            End If
            ' Stays DBNull for the empty type entry. Indexes 1 and 2 send Short codes, matching
            ' the CShort used in BtnDel.
            Dim objTypeDoing As Object = System.Convert.DBNull
            Select Case cmbTypeDoing.SelectedIndex
                Case 1
                    objTypeDoing = CShort(1)
                Case 2
                    objTypeDoing = CShort(2)
            End Select
            Dim da As New SqlDataAdapter("EXECUTE UVED_RUB_LOG_DELETE  @BANK_ID         =  @BANK_ID" & _
                         ", @RESIDENT_ID     =  @RESIDENT_ID" & _
                         ", @OPL_ID          =  NULL" & _
                         ", @UVED_ID         =  NULL" & _
                         ", @DATE_MAKE_BEG   =  @DATE_MAKE_BEG" & _
                         ", @DATE_MAKE_END   =  @DATE_MAKE_END" & _
                         ", @TYPE            =  @TYPE" & _
                         ", @UID_NAME        =  @UID_NAME" & _
                         ", @RC              = 0", gConString)
            With da.SelectCommand.Parameters
                .AddWithValue("@BANK_ID", gBANK_ID)
                .AddWithValue("@RESIDENT_ID", objRESIDENT_ID)
                .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), System.Convert.DBNull.Value))
                ' Same one-day widening of the end date as in FillGrid, so the delete covers the
                ' same rows the grid showed.
                .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), System.Convert.DBNull.Value))
                .AddWithValue("@TYPE", objTypeDoing)
                .AddWithValue("@UID_NAME", IIf(((cmbUSER.SelectedIndex > 0) And (cmbUSER.Text.Trim.Length > 0)), cmbUSER.Text.Trim, System.Convert.DBNull.Value))
            End With
            DS.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS)
            ' RC handling mirrors BtnDel: 0 reloads and confirms, 10 reports an error, other
            ' values do nothing.
            answer = Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC"))
            If answer <> 0 Then
                If answer = 10 Then
                    MsgError("Ошибка при удалении информации.", strTitle)
                End If
            Else
                FillGrid(False)
                MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, strTitle)
            End If

        Catch ex As Exception
            MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о поступлении валюты РФ." & vbCrLf & ex.ToString, strTitle)
        Finally
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Records the filter just used to load the grid. The resident is stored as its id text, or
    ''' empty for "all", and the other four are the trimmed control text.
    ''' </summary>
    Private Sub LastVariantFiltr()
        If cmbResidents.SelectedIndex > 0 Then
            memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
        Else
            memRESIDENT_ID = ""
        End If
        memDATE_MAKE_C = tbDATE_MAKE_C.Text.Trim
        memDATE_MAKE_PO = tbDATE_MAKE_PO.Text.Trim
        memUSER = cmbUSER.Text.Trim
        memTypeDoing = cmbTypeDoing.Text.Trim
    End Sub

    ''' <summary>
    ''' Returns True only when all five filters match the snapshot. They are checked in a fixed
    ''' order (resident, start date, end date, user, type), and only the first difference is
    ''' reported and focused.
    ''' </summary>
    Private Function CompareWithLastVariantFiltr() As Boolean
        CompareWithLastVariantFiltr = True
        ' Covers both cases: a resident now selected whose id differs, or "all" selected while the
        ' snapshot held an id.
        If cmbResidents.SelectedIndex > 0 Then
            If memRESIDENT_ID <> DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim Then
                Beep()
                MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
                cmbResidents.Focus()
                CompareWithLastVariantFiltr = False
                Exit Function
            End If
        ElseIf memRESIDENT_ID <> "" Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            CompareWithLastVariantFiltr = False
            Exit Function
        End If
        If memDATE_MAKE_C <> tbDATE_MAKE_C.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_C.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memDATE_MAKE_PO <> tbDATE_MAKE_PO.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_MAKE_PO.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memUSER <> cmbUSER.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbUSER.Focus()
            CompareWithLastVariantFiltr = False
        ElseIf memTypeDoing <> cmbTypeDoing.Text.Trim Then
            Beep()
            MsgBox("Условия отбора информации были изменены." & vbCrLf & "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
            cmbTypeDoing.Focus()
            CompareWithLastVariantFiltr = False
        End If

    End Function

    ''' <summary>
    ''' The grid is reloaded with the "nothing found" message only when the date range passes Check.
    ''' The snapshot is retaken after every click.
    ''' </summary>
    Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        If Check() Then FillGrid(True)
        LastVariantFiltr()
    End Sub

    ''' <summary>
    ''' Only checks when both dates are filled. A start later than the end, compared through
    ''' FormatDateForEqual, is rejected and focus moves to the start field. Equal dates pass.
    ''' </summary>
    Private Function Check() As Boolean
        If tbDATE_MAKE_C.Text.Trim.Length > 0 And tbDATE_MAKE_PO.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbDATE_MAKE_C.Text) > FormatDateForEqual(tbDATE_MAKE_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_MAKE_C.Focus()
                Check = False
                Exit Function
            End If
        End If
        Check = True
    End Function

    ''' <summary>
    ''' The Enter handlers move focus in a loop: resident, start date, end date, user, type, then
    ''' back to resident.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_C.Focus()
        End If
    End Sub

    Private Sub cmbTypeDoing_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTypeDoing.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks carriage-return key presses as handled at the form level, leaving Enter to the KeyDown
    ''' focus handlers.
    ''' </summary>
    Private Sub FrmUVED_RUB_LOG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If (e.KeyChar) = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbDATE_make_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_C.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_PO.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Leaving either date box passes it to FormatInputDate, and each text change passes it to
    ''' FiltrInputDate.
    ''' </summary>
    Private Sub tbDATE_make_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.LostFocus
        FormatInputDate(tbDATE_MAKE_C, True)
    End Sub
    Private Sub tbDATE_make_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.TextChanged
        FiltrInputDate(tbDATE_MAKE_C)
    End Sub
    Private Sub tbDATE_make_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_PO.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmbUSER.Focus()
        End If
    End Sub

    Private Sub tbDATE_make_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_PO.LostFocus
        FormatInputDate(tbDATE_MAKE_PO, True)
    End Sub
    Private Sub tbDATE_make_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_PO.TextChanged
        FiltrInputDate(tbDATE_MAKE_PO)
    End Sub
    Private Sub cmbUSER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbUSER.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmbTypeDoing.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Typed text that exactly matches a list item becomes the selection, so FillGrid and BtnDelAll
    ''' see SelectedIndex above 0 and send the name.
    ''' </summary>
    Private Sub cmbUSER_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.LostFocus
        If cmbUSER.Text.Trim.Length > 0 Then
            cmbUSER.SelectedIndex = cmbUSER.FindStringExact(cmbUSER.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' After validation, non-blank text that matches no list item triggers a warning and focus
    ''' returns to the user box.
    ''' </summary>
    Private Sub cmbUSER_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.Validated
        If cmbUSER.Text.Trim.Length > 0 Then
            If cmbUSER.FindStringExact(cmbUSER.Text.Trim) < 0 Then
                Beep()
                MsgBox("Данный пользователь отсутствует в списке.", MsgBoxStyle.Exclamation, Me.Text)
                cmbUSER.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps the position label and NAMER in step with the grid cursor. The check skips updates
    ''' while no row is current.
    ''' </summary>
    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        If Not GridDoc.CurrentRow Is Nothing Then
            LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
            LbNAMER.Text = IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Resets every filter to its default, reloads with the "nothing found" message enabled, then
    ''' retakes the snapshot so deletes are allowed again.
    ''' </summary>
    Private Sub BtnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearAll.Click
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If
        tbDATE_MAKE_C.Text = ""
        tbDATE_MAKE_PO.Text = ""
        If cmbUSER.Items.Count > 0 Then
            cmbUSER.SelectedIndex = 0
        End If
        cmbTypeDoing.SelectedIndex = 0
        FillGrid(True)
        LastVariantFiltr()
    End Sub

    ''' <summary>
    ''' Opens the month picker on the current start date text. An empty sDate from the dialog keeps
    ''' the existing text.
    ''' </summary>
    Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_C.Click
        Dim frmMont As FrmMonth = New FrmMonth(tbDATE_MAKE_C.Text.Trim, False)
        frmMont.ShowDialog()
        tbDATE_MAKE_C.Text = IIf(frmMont.sDate.Trim.Length > 0, frmMont.sDate.Trim, tbDATE_MAKE_C.Text)
    End Sub

    ''' <summary>
    ''' Same as the start date picker, applied to the end date box.
    ''' </summary>
    Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_PO.Click
        Dim frmMont As FrmMonth = New FrmMonth(tbDATE_MAKE_PO.Text.Trim, False)
        frmMont.ShowDialog()
        tbDATE_MAKE_PO.Text = IIf(frmMont.sDate.Trim.Length > 0, frmMont.sDate.Trim, tbDATE_MAKE_PO.Text)
    End Sub

End Class
