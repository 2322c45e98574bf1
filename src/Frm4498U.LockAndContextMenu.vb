' Handles the actions on the violations grid: opening and closing records for editing, showing
' detail reports, running the send-date reset and check procedures, changing a violation's type,
' excluding it from the VBK, and copying or moving records to another period. Most actions read
' their keys from GridVIOL.CurrentRow, while the bulk lock path reads from GridVIOL.ChosenRows.
' The reporting year and month come from psYear and psMonth. Every change that succeeds ends in
' FillGrid, so the grid reloads from the database. DocumentsContextMenu_Opening sets the enabled
' state, text and visibility of each menu item from the current row each time the menu opens.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports BCCAS.Data.SqlClientCustom
Imports ELSANOR.Common
Imports ClosedXML.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports BCCAS

Partial Public Class Frm4498U
    Inherits Form

    ''' <summary>
    ''' Sends one lock or unlock request to dbo.VIOLATIONS_CLOSE_OPEN and returns True only when the
    ''' command completes and the return value is 0. Return value 10 or 15, any other return value,
    ''' and connection or SQL errors each show a message and return False. Any other status leaves
    ''' rc at its default of False without a message.
    ''' </summary>
    Private Function Lock(residentID As Integer, violation_id As Integer, violation_npp As Integer, lockRecord As Boolean) As Boolean

        Const sTitle = "Информация о нарушениях актов валютного законодательства"

        Dim rc As Boolean
        Dim month As String
        Dim year As String

        ' Zero-pads the month taken from the list position. Index 0 gives "1", which is one
        ' character, so it becomes "01". Index 11 gives "12", which is kept as is.
        month = IIf(Len(CStr(psMonth.SelectedIndex + 1)) < 2, "0" & (psMonth.SelectedIndex + 1), CStr(psMonth.SelectedIndex + 1))
        year = psYear.Text.Trim()

        Dim sqlquery = Current.Sql.NewSqlCommand("dbo.VIOLATIONS_CLOSE_OPEN", CommandType.StoredProcedure)

        sqlquery.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sqlquery.Parameters.AddWithValue("@YEAR", year)
        sqlquery.Parameters.AddWithValue("@MONTH", month)
        sqlquery.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        sqlquery.Parameters.AddWithValue("@VIOLATION_ID", violation_id)
        sqlquery.Parameters.AddWithValue("@VIOLATION_NPP", violation_npp)
        ' The "*" marker closes the record and DBNull reopens it. The same PR_CLOSE column is read
        ' back in LockUnlock and in the context menu to decide which way to toggle.
        sqlquery.Parameters.AddWithValue("@PR_CLOSE", If(lockRecord, "*", DBNull.Value))

        sqlquery.Parameters.AddWithValue("@RC", SqlDbType.Int).Direction = ParameterDirection.Output

        Dim result = BCCAS.Security.Sql.ExecuteCommand(sqlquery)

        Select Case result.Status
            Case BCCAS.Security.ExecuteCommandStatus.Complete
                Select Case result.ReturnValue
                    Case 10
                        MsgError("Ошибка при закрытии/открытии документа для редактирования.", sTitle)
                        rc = False
                    Case 15
                        MsgError("Запись не найдена. Обновите списочную форму.", sTitle)
                        rc = False
                    Case 0
                        rc = True
                    Case Else
                        MsgError("Необработанный код возврата : " & result.ReturnValue.ToString(), sTitle)
                        rc = False
                End Select
            ' On NoConnect or SqlError rc is never assigned, so the function returns False after
            ' the message.
            Case BCCAS.Security.ExecuteCommandStatus.NoConnect
                MsgError(BCCAS.Message.Text.NoConnect & " " & result.Error.Message, "")
            Case BCCAS.Security.ExecuteCommandStatus.SqlError
                MsgError(BCCAS.Message.Text.ExecuteError & " " & result.Error.Message, "")
        End Select

        Return rc

    End Function

    ''' <summary>
    ''' In single-row mode the lockRecord argument is ignored and the direction is derived from the
    ''' current row's state. In bulk mode the same direction is applied to every chosen row. Lock's
    ''' result is not checked, so one failing row shows its own message and the loop goes on to the
    ''' next row. The grid is refilled once at the end.
    ''' </summary>
    Private Sub LockUnlock(PrLockUnlockAllItems As Boolean, Optional lockRecord As Boolean = True)

        If PrLockUnlockAllItems = False Then

            ' A null PR_CLOSE means the record is open, so the call closes it. A non-null value
            ' reopens it.
            lockRecord = IsDBNull(GridVIOL.CurrentRow.Cells("PR_CLOSE").Value)

            ' FormattedValue is passed to Integer parameters, which relies on VB's implicit
            ' conversion from the displayed text.
            Lock(GridVIOL.CurrentRow.Cells("RESIDENT_ID").FormattedValue,
                GridVIOL.CurrentRow.Cells("VIOLATION_ID").FormattedValue,
                GridVIOL.CurrentRow.Cells("VIOLATION_NPP").FormattedValue,
                lockRecord)

        Else
            For Each rw In GridVIOL.ChosenRows
                ' DirectCast succeeds only when the cell holds a boxed Integer. Any other stored
                ' type throws InvalidCastException instead of being converted.
                Lock(DirectCast(rw.Cells("RESIDENT_ID").Value, Integer),
                    DirectCast(rw.Cells("VIOLATION_ID").Value, Integer),
                    DirectCast(rw.Cells("VIOLATION_NPP").Value, Integer),
                    lockRecord)
            Next
        End If

        FillGrid()

    End Sub

    ''' <summary>
    ''' Picks the detail report from the row's N_PUNKT text, trimmed and upper-cased, using exact
    ''' matches. The viewer form is shown before the static Print_* call runs.
    ''' </summary>
    Private Sub btnVBK_IV_Details_Click(sender As Object, e As EventArgs) Handles btnVBK_IV_Details.Click
        Dim FRV As New FrmReportViewer
        FRV.Owner = Me

        'статья 19
        If GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString().Trim().ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 1" Or
           GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString().Trim().ToUpper() = "СТАТЬЯ 24, ЧАСТЬ 4" Then

            FRV.Text = "Подробности нарушения требований статьи 19 часть 1 пункт 1 и статьи 24 часть 4"
            FRV.Show()
            FrmReportViewer.Print_VBK_IV_I_DETAILS(Convert.ToInt64(GridVIOL.CurrentRow.Cells("RESIDENT_ID").FormattedValue), Convert.ToInt64(GridVIOL.CurrentRow.Cells("SPR_PS_ID").FormattedValue), Convert.ToInt64(GridVIOL.CurrentRow.Cells("PS_IV_I_ID").FormattedValue))

        ElseIf GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString().Trim().ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 2" Then
            FRV.Text = "Подробности нарушения требований статьи 19 часть 1 пункт 2"
            FRV.Show()
            FrmReportViewer.Print_VBK_IV_II_DETAILS(Convert.ToInt64(GridVIOL.CurrentRow.Cells("RESIDENT_ID").FormattedValue), Convert.ToInt64(GridVIOL.CurrentRow.Cells("SPR_PS_ID").FormattedValue), Convert.ToInt64(GridVIOL.CurrentRow.Cells("PS_IV_II_ID").FormattedValue))

        ElseIf GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString().Trim().ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" Then
            FRV.Text = "Подробности нарушения требований статьи 19 часть 1 пункт 3"
            FRV.Show()
            ' For article 19 part 1 item 3, the row's PS_IV_I_ID decides the report. When it is
            ' present the V_I report is used, otherwise the V_II report is used with PS_IV_II_ID.
            If Not IsDBNull(GridVIOL.CurrentRow.Cells("PS_IV_I_ID").Value) Then
                FrmReportViewer.Print_VBK_V_I_DETAILS(Convert.ToInt64(GridVIOL.CurrentRow.Cells("RESIDENT_ID").FormattedValue), Convert.ToInt64(GridVIOL.CurrentRow.Cells("SPR_PS_ID").FormattedValue), Convert.ToInt64(GridVIOL.CurrentRow.Cells("PS_IV_I_ID").FormattedValue))
            Else
                FrmReportViewer.Print_VBK_V_II_DETAILS(Convert.ToInt64(GridVIOL.CurrentRow.Cells("RESIDENT_ID").FormattedValue), Convert.ToInt64(GridVIOL.CurrentRow.Cells("SPR_PS_ID").FormattedValue), Convert.ToInt64(GridVIOL.CurrentRow.Cells("PS_IV_II_ID").FormattedValue))
            End If
        Else
            ' When no article matches, the viewer was never shown, so it is disposed here.
            FRV.Dispose()
        End If
    End Sub

    Private Function RESET_D_SENT_PS_IV_I(intRESIDENT_ID As Integer, intPS_ID As Integer, intPS_IV_I_ID As Integer,
                                          intVIOLATION_ID As Integer, intVIOLATION_NPP As Integer, strYear As String, strMonth As String) As Integer
        Dim dts As New DataSet
        RESET_D_SENT_PS_IV_I = 0
        Try
            Dim cm1 As New SqlDataAdapter("EXECUTE PS_IV_I_RESET_D_SENT  @BANK_ID = @BANK_ID,  @RESIDENT_ID = @RESIDENT_ID,  @PS_ID = @PS_ID,  @ID = @ID,  @YEAR = @YEAR,  @MONTH = @MONTH,  @VIOLATION_ID = @VIOLATION_ID,  @VIOLATION_NPP = @VIOLATION_NPP,  @RC = 0", gConString)
            cm1.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@PS_ID", intPS_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@ID", intPS_IV_I_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@YEAR", strYear.Trim)
            cm1.SelectCommand.Parameters.AddWithValue("@MONTH", strMonth.Trim)
            cm1.SelectCommand.Parameters.AddWithValue("@VIOLATION_ID", intVIOLATION_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@VIOLATION_NPP", intVIOLATION_NPP)
            cm1.SelectCommand.CommandTimeout = gCommandTimeout
            cm1.Fill(dts)
            RESET_D_SENT_PS_IV_I = CInt(dts.Tables(0).Rows(0).Item("RC"))
            ' Exit Function inside Try still runs the Finally block, so the shared connection is
            ' closed on every path.
            Exit Function
        Catch ex As Exception
            RESET_D_SENT_PS_IV_I = -10
            MsgError("Ошибка при выполнении хранимой процедуры PS_IV_I_RESET_D_SENT." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' gConString is shared by the methods in this file, and each of them closes it in
            ' Finally after use.
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Same pattern and return convention as RESET_D_SENT_PS_IV_I, but calls PS_IV_II_RESET_D_SENT
    ''' with the PS_IV_II record id.
    ''' </summary>
    Private Function RESET_D_SENT_PS_IV_II(intRESIDENT_ID As Integer, intPS_ID As Integer, intPS_IV_II_ID As Integer,
                                           intVIOLATION_ID As Integer, intVIOLATION_NPP As Integer, strYear As String, strMonth As String) As Integer
        Dim dts As New DataSet
        RESET_D_SENT_PS_IV_II = 0
        Try
            Dim cm1 As New SqlDataAdapter("EXECUTE PS_IV_II_RESET_D_SENT  @BANK_ID = @BANK_ID,  @RESIDENT_ID = @RESIDENT_ID,  @PS_ID = @PS_ID,  @ID = @ID,  @YEAR = @YEAR,  @MONTH = @MONTH,  @VIOLATION_ID = @VIOLATION_ID,  @VIOLATION_NPP = @VIOLATION_NPP,  @RC = 0", gConString)
            cm1.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@PS_ID", intPS_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@ID", intPS_IV_II_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@YEAR", strYear.Trim)
            cm1.SelectCommand.Parameters.AddWithValue("@MONTH", strMonth.Trim)
            cm1.SelectCommand.Parameters.AddWithValue("@VIOLATION_ID", intVIOLATION_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@VIOLATION_NPP", intVIOLATION_NPP)
            cm1.SelectCommand.CommandTimeout = gCommandTimeout
            cm1.Fill(dts)
            RESET_D_SENT_PS_IV_II = CInt(dts.Tables(0).Rows(0).Item("RC"))
            Exit Function
        Catch ex As Exception
            RESET_D_SENT_PS_IV_II = -10
            MsgError("Ошибка при выполнении хранимой процедуры PS_IV_II_RESET_D_SENT." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Uses the same RC-from-result-set convention and -10 on exception as the reset functions.
    ''' This call only passes bank, resident, PS and record id, with no period or violation keys.
    ''' </summary>
    Private Function EXISTS_D_SENT_PS_IV_I(intRESIDENT_ID As Integer, intPS_ID As Integer, intPS_IV_I_ID As Integer) As Integer
        Dim dts As New DataSet
        EXISTS_D_SENT_PS_IV_I = 0
        Try
            Dim cm1 As New SqlDataAdapter("EXECUTE PS_IV_I_EXISTS_D_SENT  @BANK_ID = @BANK_ID,  @RESIDENT_ID = @RESIDENT_ID,  @PS_ID = @PS_ID,  @ID = @ID,  @RC = 0", gConString)
            cm1.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@PS_ID", intPS_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@ID", intPS_IV_I_ID)
            cm1.SelectCommand.CommandTimeout = gCommandTimeout
            cm1.Fill(dts)
            EXISTS_D_SENT_PS_IV_I = CInt(dts.Tables(0).Rows(0).Item("RC"))
            Exit Function
        Catch ex As Exception
            EXISTS_D_SENT_PS_IV_I = -10
            MsgError("Ошибка при выполнении хранимой процедуры PS_IV_I_EXISTS_D_SENT." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Twin of EXISTS_D_SENT_PS_IV_I for PS_IV_II records, calling PS_IV_II_EXISTS_D_SENT.
    ''' </summary>
    Private Function EXISTS_D_SENT_PS_IV_II(intRESIDENT_ID As Integer, intPS_ID As Integer, intPS_IV_II_ID As Integer) As Integer
        Dim dts As New DataSet
        EXISTS_D_SENT_PS_IV_II = 0
        Try
            Dim cm1 As New SqlDataAdapter("EXECUTE PS_IV_II_EXISTS_D_SENT  @BANK_ID = @BANK_ID,  @RESIDENT_ID = @RESIDENT_ID,  @PS_ID = @PS_ID,  @ID = @ID,  @RC = 0", gConString)
            cm1.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@PS_ID", intPS_ID)
            cm1.SelectCommand.Parameters.AddWithValue("@ID", intPS_IV_II_ID)
            cm1.SelectCommand.CommandTimeout = gCommandTimeout
            cm1.Fill(dts)
            EXISTS_D_SENT_PS_IV_II = CInt(dts.Tables(0).Rows(0).Item("RC"))
            Exit Function
        Catch ex As Exception
            EXISTS_D_SENT_PS_IV_II = -10
            MsgError("Ошибка при выполнении хранимой процедуры PS_IV_II_EXISTS_D_SENT." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Function

    Private Sub btnMakeESPD_Click(sender As Object, e As EventArgs) Handles btnMakeESPD.Click

        ' Passes the selected indexes of the year, month and decade combo boxes, not their texts,
        ' and opens the form modally.
        Dim espd = New Frm4498U_ESPD(cmbYear.SelectedIndex, cmbMonth.SelectedIndex, cmbDecade.SelectedIndex)

        espd.ShowDialog()

    End Sub

    ''' <summary>
    ''' Asks VIOLATIONS_CHANGE_TYPE_173FZ to change the current row's violation type. It sends the
    ''' row's current VIOLATION_TYPE along with the period and violation keys. This uses gConString
    ''' and gBANK_ID, unlike Lock, which goes through Current.Sql and Current.Bank.
    ''' </summary>
    Private Sub ChangeType()

        Dim ds As New DataSet

        Dim Month As String
        Dim Year As String
        Dim rc As Integer

        Month = IIf(Len(CStr(psMonth.SelectedIndex + 1)) < 2, "0" & (psMonth.SelectedIndex + 1), CStr(psMonth.SelectedIndex + 1))
        Year = psYear.Text.Trim

        Try

            Dim sqlSelectCommand As New SqlDataAdapter("EXECUTE VIOLATIONS_CHANGE_TYPE_173FZ @BANK_ID = @BANK_ID" &
                                                       ", @YEAR            = @YEAR" &
                                                       ",  @MONTH           = @MONTH" &
                                                       ",  @RESIDENT_ID     = @RESIDENT_ID" &
                                                       ",  @VIOLATION_ID    = @VIOLATION_ID" &
                                                       ",  @VIOLATION_NPP   = @VIOLATION_NPP" &
                                                       ",  @VIOLATION_TYPE  = @VIOLATION_TYPE" &
                                                       ",  @RC              = 0",
                                                       gConString)
            sqlSelectCommand.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            sqlSelectCommand.SelectCommand.Parameters.AddWithValue("@YEAR", Trim(Year))
            sqlSelectCommand.SelectCommand.Parameters.AddWithValue("@MONTH", Trim(Month))
            ' Key values are sent as the grid's display strings, not as typed integers.
            sqlSelectCommand.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", GridVIOL.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString)
            sqlSelectCommand.SelectCommand.Parameters.AddWithValue("@VIOLATION_ID", GridVIOL.CurrentRow.Cells("VIOLATION_ID").FormattedValue.ToString)
            sqlSelectCommand.SelectCommand.Parameters.AddWithValue("@VIOLATION_NPP", GridVIOL.CurrentRow.Cells("VIOLATION_NPP").FormattedValue.ToString)
            sqlSelectCommand.SelectCommand.Parameters.AddWithValue("@VIOLATION_TYPE", GridVIOL.CurrentRow.Cells("VIOLATION_TYPE").FormattedValue.ToString)
            ds.Clear()
            sqlSelectCommand.SelectCommand.CommandTimeout = gCommandTimeout
            sqlSelectCommand.Fill(ds)
            rc = CInt(ds.Tables(0).Rows(0).Item("RC"))
            ' Only RC 0 refreshes the grid and confirms. Codes 10 and 15 and unknown codes show an
            ' error and leave the grid as it is.
            Select Case rc
                Case 10
                    MsgError("Ошибка при изменении типа нарушения.", Me.Text)
                    Exit Sub
                Case 15
                    MsgError("Запись не найдена. Обновите списочную форму.", Me.Text)
                    Exit Sub
                Case 0
                    FillGrid()
                    MsgBox("Тип нарушения изменен.", MsgBoxStyle.Information, Me.Text)
                Case Else
                    MsgError("Необработанный код возврата : " & rc.ToString, Me.Text)
                    Exit Sub
            End Select

        Catch ex As Exception
            MsgError("Ошибка при изменении типа нарушения." & vbCrLf & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    Public Sub ExcludeFromVBK()

        ' With no rows there is no current row whose cells could be read.
        If Count = 0 Then Exit Sub

        Dim intPS_IV_I_ID As Int64 = 0
        ' A null PS_IV_I_ID or PS_IV_II_ID is passed to the delete form as 0.
        If Not IsDBNull(GridVIOL.CurrentRow.Cells("PS_IV_I_ID").Value) Then intPS_IV_I_ID = Convert.ToInt64(GridVIOL.CurrentRow.Cells("PS_IV_I_ID").FormattedValue)
        Dim intPS_IV_II_ID As Int64 = 0
        If Not IsDBNull(GridVIOL.CurrentRow.Cells("PS_IV_II_ID").Value) Then intPS_IV_II_ID = Convert.ToInt64(GridVIOL.CurrentRow.Cells("PS_IV_II_ID").FormattedValue)
        Using Frm173FZdelete As New Frm4498U_VBK_173FZ_DELETE(
            Convert.ToInt64(GridVIOL.CurrentRow.Cells("RESIDENT_ID").FormattedValue),
            Convert.ToInt64(GridVIOL.CurrentRow.Cells("SPR_PS_ID").FormattedValue),
            intPS_IV_I_ID, intPS_IV_II_ID,
            Convert.ToInt64(GridVIOL.CurrentRow.Cells("VIOLATION_TYPE").FormattedValue))
            ' The dialog opens only if the form reports CanShow. The grid reloads only when the
            ' user confirms with OK. Using disposes the form either way.
            If Frm173FZdelete.CanShow AndAlso Frm173FZdelete.ShowDialog() = DialogResult.OK Then FillGrid()
        End Using

    End Sub

    'Copy/Move черновые данные в следующий месяц
    Private Sub CopyMoveToNextMonth(ByVal Action As Int16, ByVal CurAllItem As Int16)

        ' No copy or move is offered when there is no current row or the user is an auditor.
        If GridVIOL.CurrentRow Is Nothing Or Current.User.IsAUDIT = True Then Exit Sub
        ' The form receives the whole grid, the current row and CurAllItem, which the callers use
        ' to choose between the current item and all items.
        Dim FormCopyMoveNextMonth As New FrmMoveViolations(GridVIOL, GridVIOL.CurrentRow, CurAllItem)

        ' Action 0 sets the dialog up for COPY and Action 1 for MOVE. The chosen Action string and
        ' headers are set before ShowDialog.
        If Action = 0 Then
            FormCopyMoveNextMonth.sHeader = "Копировать в другой отчетный период"
            FormCopyMoveNextMonth.sPeriodHeader = "Отчётный год, месяц и декада, в который осуществляется копирование информации"
            FormCopyMoveNextMonth.Action = "COPY"
        ElseIf Action = 1 Then
            FormCopyMoveNextMonth.sHeader = "Перенести в другой отчетный период"
            FormCopyMoveNextMonth.sPeriodHeader = "Отчётный год, месяц и декада, в который осуществляется перенос информации"
            FormCopyMoveNextMonth.Action = "MOVE"
        End If

        FormCopyMoveNextMonth.ShowDialog()
        FormCopyMoveNextMonth.Dispose()

    End Sub

    ''' <summary>
    ''' Recomputes every menu item each time the menu opens, so the items always reflect the row
    ''' that is current at that moment.
    ''' </summary>
    Private Sub DocumentsContextMenu_Opening(sender As Object, e As CancelEventArgs) Handles DocumentsContextMenu.Opening

        ' Add, Edit and Delete mirror the toolbar buttons' enabled state, and their images come
        ' from the main form's buttons.
        menuAdd.Enabled = BtnAdd.Enabled
        menuEdit.Enabled = btnEdit.Enabled
        menuDelete.Enabled = btnDel.Enabled

        menuAdd.Image = VK.FFrmMain.btnAdd.Image
        menuEdit.Image = VK.FFrmMain.btnEdit.Image
        menuDelete.Image = VK.FFrmMain.btnDelete.Image
        menuLock.Image = VK.FFrmMain.btnCloseOpen.Image

        menuIncludeInES.Enabled = True
        ' The include or exclude text follows the row's PR_IN value: null offers include, anything
        ' else offers exclude. With no rows, or for an auditor, a neutral text is shown and the
        ' item is disabled.
        If Count > 0 And Not Current.User.IsAUDIT Then

            If IsDBNull(GridVIOL.CurrentRow.Cells("PR_IN").Value) Then
                menuIncludeInES.Text = "Включить в ЭС"
            Else
                menuIncludeInES.Text = "Исключить из ЭС"
            End If
        Else
            menuIncludeInES.Text = "Включить/исключить в/из ЭС"
            menuIncludeInES.Enabled = False
        End If

        menuLock.Enabled = True
        ' Uses the same PR_CLOSE test as LockUnlock, so the menu text matches the direction the
        ' single-row toggle will take.
        If Count > 0 And Not Current.User.IsAUDIT Then

            If IsDBNull(GridVIOL.CurrentRow.Cells("PR_CLOSE").Value) Then
                menuLock.Text = "Закрыть для редактирования"
            Else
                menuLock.Text = "Открыть для редактирования"
            End If
        Else
            menuLock.Text = "Открыть/закрыть для редактирования"
            menuLock.Enabled = False
        End If

        menuMoveToNextMonth.Enabled = GridVIOL.RowCount > 0 And Not Current.User.IsAUDIT
        menuCopyToNextMonth.Enabled = GridVIOL.RowCount > 0 And Not Current.User.IsAUDIT

        ' The bulk submenu is enabled only when rows are chosen, and its caption shows the count.
        ' For example, 3 chosen rows give "(3)". Bulk lock and unlock depend on CanOpenClose
        ' rather than on the auditor flag.
        If GridVIOL.ChosenRowCount > 0 Then
            menuMass.Text = "Операции с выбранными объектами (" & GridVIOL.ChosenRowCount & ")"
            menuMass.Enabled = True

            menuMassDelete.Enabled = btnDel.Enabled
            menuMassLock.Enabled = Current.User.CanOpenClose
            menuMassUnlock.Enabled = Current.User.CanOpenClose

            menuMassIncludeInES.Enabled = Not Current.User.IsAUDIT
            menuMassExcludeFromES.Enabled = Not Current.User.IsAUDIT

            menuMassMoveToNextMonth.Enabled = Not Current.User.IsAUDIT
            menuMassCopyToNextMonth.Enabled = Not Current.User.IsAUDIT
        Else
            menuMass.Text = "Операции с выбранными объектами"
            menuMass.Enabled = False
        End If

        ' The menu's screen location is converted to grid client coordinates, so the hit test
        ' tells whether the menu was opened over a data cell.
        Dim gridCoordinates = GridVIOL.PointToClient(DocumentsContextMenu.Location)
        Dim hitInfo = GridVIOL.HitTest(gridCoordinates.X, gridCoordinates.Y)

        ' The copy item appears only over a cell, when the grid has rows and the current cell is a
        ' text cell with non-blank formatted text.
        If hitInfo.ColumnIndex >= 0 AndAlso hitInfo.RowIndex >= 0 AndAlso
            GridVIOL.RowCount > 0 AndAlso TypeOf GridVIOL.CurrentCell Is DataGridViewTextBoxCell AndAlso
            Not String.IsNullOrWhiteSpace(GridVIOL.CurrentCell.FormattedValue) Then

            Dim cellValue = GridVIOL.CurrentCell.FormattedValue.ToString()
            ' Long values are cut for the caption only. A 60-character value shows its first 50
            ' characters followed by " ... ", while Tag keeps the full text for copying.
            If cellValue.Length <= 50 Then
                menuCopyValue.Text = String.Format("Копировать «{0}»", cellValue)
            Else
                menuCopyValue.Text = String.Format("Копировать «{0} ... »", cellValue.Substring(0, 50))
            End If
            menuCopyValue.Tag = cellValue
            menuCopyValue.Visible = True
        Else
            menuCopyValue.Visible = False
        End If

        menuSearch.Enabled = GridVIOL.RowCount > 0

        ' The 173-FZ items are hidden by default and shown only for system-recommended rows under
        ' the 173-ФЗ act.
        menuChangeType.Visible = False
        menuDelFromVBK.Visible = False
        menuSeparator173FZ.Visible = False

        If Count > 0 And Not Current.User.IsAUDIT AndAlso
            (GridVIOL.CurrentRow.Cells("PR_USER_ADD").FormattedValue.ToString().Trim().ToUpper() = "РЕКОМЕНДОВАНО СИСТЕМОЙ" And
            GridVIOL.CurrentRow.Cells("N_ACCEPT_AKT").FormattedValue.ToString().Trim().ToUpper() = "173-ФЗ") Then

            ' Changing the type is offered only between article 19 part 1 item 1 and article 24
            ' part 4.
            If GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString().Trim().ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 1" Or
                GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString().Trim().ToUpper() = "СТАТЬЯ 24, ЧАСТЬ 4" Then
                menuSeparator173FZ.Visible = True
                menuChangeType.Visible = True
            End If

            ' Excluding from the VBK needs at least one of the two PS_IV record ids, which are the
            ' ids ExcludeFromVBK passes to its form.
            If Not IsDBNull(GridVIOL.CurrentRow.Cells("PS_IV_I_ID").Value) Or Not IsDBNull(GridVIOL.CurrentRow.Cells("PS_IV_II_ID").Value) Then
                menuSeparator173FZ.Visible = True
                menuDelFromVBK.Visible = True
            End If

            ' The caption names the other type. A row at article 19 part 1 item 1 offers article
            ' 24 part 4, and every other row offers article 19 part 1 item 1.
            If GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString().Trim().ToUpper() = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 1" Then
                menuChangeType.Text = "Изменить тип нарушения на ""173-ФЗ статья 24, часть 4"""
            Else
                menuChangeType.Text = "Изменить тип нарушения на ""173-ФЗ статья 19, часть 1, пункт 1"""
            End If
        End If

    End Sub

End Class
