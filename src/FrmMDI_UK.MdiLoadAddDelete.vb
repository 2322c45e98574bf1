' Shows the registered contracts and loans of the current resident in an MDI child form and keeps
' them in step with the main form's cmbUK combo box. RefreshUK reads the rows through a stored
' procedure. It binds them to the combo and, when this form is open, to GridUK, then picks the row
' to select. Grid row changes push the PS_ID back into the combo, and the context menu mirrors the
' main toolbar buttons. The actions (conversion, closing, adding, deleting) first check access
' rights. They then open a dialog or call a procedure, and report success to MDI through
' EditDocument or DeleteDocument.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security

Partial Public Class FrmMDI_UK
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

#Region "IMDI"
    ''' <summary>
    ''' Lets shared MDI helpers such as IsMdiFormOpen and GetMDIForm recognise this form as the UK
    ''' one.
    ''' </summary>
    Public Overloads ReadOnly Property MDIType As MDI.MDIForm Implements MDI.IMDI.MDIType
        Get
            Return MDI.MDIForm.UK
        End Get
    End Property

    ''' <summary>
    ''' RefreshUK reaches this grid through the IMDI cast and Table rather than GridUK. Every grid
    ''' lookup in the menu and action methods below also goes through Table.
    ''' </summary>
    Public Overloads ReadOnly Property Table As GridView Implements MDI.IMDI.Table
        Get
            Return GridUK
        End Get
    End Property

    Public ReadOnly Property FilterMenu As ContextMenuStrip Implements MDI.IMDI.FilterMenu
        Get
            Return DocumentsContextMenuFilter
        End Get
    End Property

    ''' <summary>
    ''' Not part of IMDI, unlike the properties above; it simply exposes the add menu strip.
    ''' </summary>
    Public ReadOnly Property AddMenu As ContextMenuStrip
        Get
            Return DocumentsContextMenuAdd
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Shared, so it works on FFrmMain.cmbUK even when this form is closed. The type flags decide
    ''' how the selection is restored, and psID, when given, names the row to select.
    ''' </summary>
    Public Shared Sub RefreshUK(type As RowSelect, Optional psID As Integer? = Nothing)
        With FFrmMain.cmbUK
            Dim currentGridUK As GridView = Nothing
            ' A combo with nothing selected yields -1 here, which later serves as a PS_ID that
            ' matches no row.
            Dim prevPS_ID As Integer = CInt(If(.SelectedValue, -1))
            Dim prevIndex As Integer = .SelectedIndex
            ' When the grid is open, its current row index replaces the combo index as the
            ' position to fall back to after a deletion.
            If FFrmMain.IsMdiFormOpen(MDI.MDIForm.UK) Then prevIndex = CType(FFrmMain.GetMDIForm(MDI.MDIForm.UK), FrmMDI_UK).GridUK.CurrentRowIndex
            Dim t1 As Date = Date.Now

            Dim cmdSelect As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UK_SELECT_181", CommandType.StoredProcedure)
            cmdSelect.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
            cmdSelect.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
            If FFrmMain.IsMdiFormOpen(MDI.MDIForm.UK) Then
                currentGridUK = CType(FFrmMain.GetMDIForm(MDI.MDIForm.UK), MDI.IMDI).Table
                ' Gives a grid without a data source an empty table, so the column checks below
                ' have a table to read.
                If currentGridUK.DataSource Is Nothing Then _
                    currentGridUK.UpdateDataSource(New DataTable, RowSelect.None, Nothing)
                ' Balances are requested (@FLAG_SALDO = 1) only when at least one balance column
                ' is visible in the grid.
                If currentGridUK.Columns("SALDO").Visible Or currentGridUK.Columns("SALDO_OPL").Visible _
                Or currentGridUK.Columns("SALDO_PD").Visible Or currentGridUK.Columns("ZADOL_DEBT").Visible Then
                    cmdSelect.Parameters.AddWithValue("@FLAG_SALDO", 1)
                Else
                    cmdSelect.Parameters.AddWithValue("@FLAG_SALDO", 0)
                    ' A grid with no columns yet is filled from a copy of the combo's current
                    ' table, selecting the combo's PS_ID, and the method returns. In this case no
                    ' query runs and the combo keeps its existing data.
                    If currentGridUK.GetDataSourceTable.Columns.Count = 0 Then
                        currentGridUK.UpdateDataSource(CType(FFrmMain.cmbUK.DataSource, DataTable).Copy, RowSelect.Custom,
                                            New PrimaryKey() From {{"PS_ID", FFrmMain.cmbUK.SelectedValue}})
                        Return
                    End If
                End If
            End If

            ' Within each group of Filter flags the first matching flag wins. For example, with
            ' both TypeContract and TypeCredit set, only @TYPE = 1 is sent. A group with none of
            ' its flags set adds no parameter at all.
            If Filter <> FilterUK.None Then
                If Filter.HasFlag(FilterUK.TypeContract) Then
                    cmdSelect.Parameters.AddWithValue("@TYPE", 1)
                ElseIf Filter.HasFlag(FilterUK.TypeCredit) Then
                    cmdSelect.Parameters.AddWithValue("@TYPE", 2)
                End If
                ' The I_181, I_138 and I_117 flags map to the PRIZ_138 codes "2", "1" and "0", the
                ' same codes described in DocumentsContextMenu_Opening.
                If Filter.HasFlag(FilterUK.I_181) Then
                    cmdSelect.Parameters.AddWithValue("@PRIZ_138", "2")
                ElseIf Filter.HasFlag(FilterUK.I_138) Then
                    cmdSelect.Parameters.AddWithValue("@PRIZ_138", "1")
                ElseIf Filter.HasFlag(FilterUK.I_117) Then
                    cmdSelect.Parameters.AddWithValue("@PRIZ_138", "0")
                End If
                If Filter.HasFlag(FilterUK.StatusOpen) Then
                    cmdSelect.Parameters.AddWithValue("@FLAG_STATUS", 1)
                ElseIf Filter.HasFlag(FilterUK.StatusClose) Then
                    cmdSelect.Parameters.AddWithValue("@FLAG_STATUS", 0)
                End If
                If Filter.HasFlag(FilterUK.Accept) Then
                    cmdSelect.Parameters.AddWithValue("@FLAG_ACCEPT", 1)
                End If
                If Filter.HasFlag(FilterUK.NoAuthorise) Then
                    cmdSelect.Parameters.AddWithValue("@FLAG_NO_AUTHORISE", 1)
                End If
            End If

            Dim query As ExecuteQueryInfo = Sql.ExecuteQuery(cmdSelect)
            ' On failure the error is shown and the method exits before rebinding, so the combo
            ' and grid keep their old rows.
            If query.Status <> ExecuteCommandStatus.Success Then Message.Error("Ошибка чтения информации Учтённых контрактов и договоров.", query.Error, "Учтённые контракты и договоры") : Exit Sub

            ' The combo stays hidden while it is rebound. SelectedIndex is reset to -1 so that the
            ' blocks below, not the binding, decide the selection.
            .Visible = False
            .ValueMember = "PS_ID"
            .DisplayMember = "N_PS"
            .DataSource = query.DT
            .SelectedIndex = -1

            Dim recordCount As Integer = query.DT.Rows.Count
            If FFrmMain.IsMdiFormOpen(MDI.MDIForm.UK) Then
                ' The grid receives a copy, so it and the combo hold separate tables. After the
                ' grid applies type and psID, any non-empty result overwrites psID with the grid's
                ' current row and forces Custom, so the combo follows the grid's choice.
                currentGridUK.UpdateDataSource(query.DT.Copy, type, If(psID.HasValue, New PrimaryKey() From {{"PS_ID", psID}}, Nothing))
                If recordCount > 0 Then
                    psID = CInt(currentGridUK.CurrentRow.Cells("PS_ID").Value)
                    type = RowSelect.Custom
                End If

                ' The caption is rebuilt after each reload.
                FFrmMain.GetMDIForm(MDI.MDIForm.UK).Text = GetFormName()
            End If

            ' An empty result leaves the combo visible with nothing selected and skips the debug
            ' trace.
            If recordCount = 0 Then
                .Visible = True
                Return
            End If

            ' A PS_ID that matches no row leaves SelectedIndex at -1, which the next block
            ' handles. Return (in Список, «Обновить») keeps the UK current before the reload.
            If type.HasFlag(RowSelect.Custom) _
            Or type.HasFlag(RowSelect.Restore) _
            Or type.HasFlag(RowSelect.Return) Then .SelectedValue = If(psID, prevPS_ID)
            ' Fallback when no PS_ID matched. After a deletion the old position is clamped to the
            ' last row: prevIndex 5 with 3 rows left selects index 2. Every other case selects the
            ' first row.
            If .SelectedIndex = -1 Then
                If type.HasFlag(RowSelect.Deleted) Then
                    .SelectedIndex = Math.Min(prevIndex, recordCount - 1)
                Else
                    .SelectedIndex = 0
                End If
            End If

            .Visible = True
            ' Records the resident whose rows were loaded in the debug window.
            FFrmMain.FFrmDebug.AddText("MDI: УК (RESIDENT_ID=" & cmdSelect.Parameters("@RESIDENT_ID").Value & ")")
        End With
    End Sub

#Region " Form events "
    ''' <summary>
    ''' Builds the colour legend and the row colouring rule, then loads the rows with Restore and
    ''' the current MDI PS_ID.
    ''' </summary>
    Private Sub FrmUK_MDI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim color_key As New Dictionary(Of System.Drawing.Color, String)
        color_key.Add(Drawing.Color.Black, "Стоящие на учете УК")
        color_key.Add(Drawing.Color.Purple, "Стоящие на учете УК с истекшей датой окончания исполнения обязательств")

        color_key.Add(Drawing.Color.Green, "Снятые с учета УК и закрытые ПС")
        color_key.Add(Drawing.Color.Red, "Контракты (Договоры) находятся под особым контролем")
        color_key.Add(Drawing.Color.Gray, "УК (ПС) не используются")

        color_key.Add(Drawing.Color.Blue, "УК загруженные и неавторизованные")
        GridUK.Legend = color_key
        GridUK.GetRowColor = Function(index As Integer) As Drawing.Color

                                 ' The checks run in order and the first match wins. A row with
                                 ' D_LOAD set, D_AUTHORISE empty and D_CLOSE set is therefore
                                 ' blue, not green.
                                 If Not IsDBNull(GridUK.Item("D_LOAD", index).Value) And IsDBNull(GridUK.Item("D_AUTHORISE", index).Value) Then
                                     Return Drawing.Color.Blue
                                 ElseIf Not IsDBNull(GridUK.Item("PRIZ_NOT_USE", index).Value) Then
                                     Return Drawing.Color.Gray
                                 ElseIf Not IsDBNull(GridUK.Item("D_CLOSE", index).Value) Then
                                     Return Drawing.Color.Green
                                 ElseIf Not IsDBNull(GridUK.Item("D_END", index).Value) AndAlso CDate(GridUK.Item("D_END", index).Value) <= Current.Date Then
                                     Return Drawing.Color.Purple
                                 ElseIf Not IsDBNull(GridUK.Item("CHECK_321P", index).Value) Then
                                     Return Drawing.Color.Red
                                 Else
                                     Return Drawing.Color.Black
                                 End If
                             End Function

        ' Refresh
        RefreshUK(RowSelect.Restore, MDI.CurrentID.PS_ID)
    End Sub
    ''' <summary>
    ''' Acts only while GridUK reports IsActive. It sets the combo to the current row's PS_ID, or
    ''' clears it when there is no row, then tells MDI the document selection changed.
    ''' </summary>
    Private Sub GridUK_CurrentRowChanged(sender As Object, e As EventArgs) Handles GridUK.CurrentRowChanged
        If GridUK.IsActive Then
            If Table.CurrentRow IsNot Nothing Then
                FFrmMain.cmbUK.SelectedValue = DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer)
            Else
                FFrmMain.cmbUK.SelectedIndex = -1
            End If
            MDI.SelectDocument(MDI.MDIForm.UK)
        End If
    End Sub

    Private Sub DocumentsContextMenu_Opening(sender As Object, e As CancelEventArgs) Handles DocumentsContextMenu.Opening
        ' Each value falls back to False or Date.MinValue when the grid is empty, so CurrentRow is
        ' read only when rows exist.
        Dim oneRow_ps_181 As Boolean = (Table.RowCount > 0 AndAlso Table.CurrentRow.Cells("PRIZ_138").Value.ToString = "2")
        Dim oneRow_d_ps_modify As Date = If(Table.RowCount > 0 AndAlso Not IsDBNull(Table.CurrentRow.Cells("D_PS").Value), DirectCast(Table.CurrentRow.Cells("D_PS").Value, Date), Date.MinValue)
        Dim oneRow_d_ps_mod_last As Date = If(Table.RowCount > 0 AndAlso Not IsDBNull(Table.CurrentRow.Cells("D_PS_MOD_LAST").Value), DirectCast(Table.CurrentRow.Cells("D_PS_MOD_LAST").Value, Date), Date.MinValue)
        Dim oneRow_d_pereod As Date = If(Table.RowCount > 0 AndAlso Not IsDBNull(Table.CurrentRow.Cells("D_OFORM_PEREVOD").Value), DirectCast(Table.CurrentRow.Cells("D_OFORM_PEREVOD").Value, Date), Date.MinValue)

        Dim oneRow_IS_CONTRACT As Boolean = Table.RowCount > 0 AndAlso DirectCast(Table.CurrentRow.Cells("IS_CONTRACT").Value, Integer) = 1

        'PRIZ_138= '0' –  строки выгрузки 1, 2, 3 заполнены признаком 2 (форма Инструкции Банка России № 117-И), строки 7 и 8 - пустые. 
        'PRIZ_138= '1' –  выгрузка строки 1 пустая, остальные строки заполнены в соответствии с Указанием от 03.11.2017 №4519-У. 
        'PRIZ_138= '2' –  выгрузка строки 1 заполнена значением "2" (форма Инструкции Банка России № 181-И), а остальные строки заполнены согласно Указанию от 15.01.2019 №5125-У. 
        menuAdd.Enabled = FFrmMain.btnAdd.Enabled
        ' The single-row items copy the enabled state, caption and image of the matching main
        ' toolbar buttons.
        menuEdit.Enabled = FFrmMain.btnEdit.Enabled
        menuEdit.Text = FFrmMain.btnEdit.Text
        menuDelete.Enabled = FFrmMain.btnDelete.Enabled
        menuDeleteAll.Enabled = FFrmMain.btnDelete.Enabled
        ' The delete-all items appear only when Shift is held as the menu opens.
        menuDeleteAll.Visible = (Control.ModifierKeys = Keys.Shift)
        menuAdd.Image = FFrmMain.btnAdd.Image
        menuEdit.Image = FFrmMain.btnEdit.Image
        menuDelete.Image = FFrmMain.btnDelete.Image
        menuDeleteAll.Image = FFrmMain.btnDelete.Image
        menuLock.Enabled = FFrmMain.btnCloseOpen.Enabled
        menuLock.Text = FFrmMain.btnCloseOpen.Text
        menuAuthorisation.Visible = FFrmMain.btnAuthorization.Enabled
        menuAuthorisation.Text = FFrmMain.btnAuthorization.Text
        menuLock.Image = FFrmMain.btnCloseOpen.Image
        menuAuthorisation.Image = FFrmMain.btnAuthorization.Image

        ' The bulk submenu is enabled only when rows are chosen, and its caption shows their
        ' count. Each bulk item is then enabled by the matching user right.
        If Table.ChosenRowCount > 0 Then
            menuMass.Text = "Операции с выбранными объектами (" & Table.ChosenRowCount & ")"
            menuMass.Enabled = True
            menuMassDelete.Enabled = IsAccess(MDI.MDIForm.UK, User.Access.Delete)
            menuMassDeleteAll.Enabled = IsAccess(MDI.MDIForm.UK, User.Access.Delete)
            menuMassDeleteAll.Visible = (Control.ModifierKeys = Keys.Shift)

            menuMassLock.Enabled = Current.User.CanOpenClose
            menuMassUnlock.Enabled = Current.User.CanOpenClose
            menuMassAuthorisation.Enabled = IsAccess(MDI.MDIForm.UK, User.Access.Modify)
            menuMassUnauthorisation.Enabled = IsAccess(MDI.MDIForm.UK, User.Access.Modify)
        Else
            menuMass.Text = "Операции с выбранными объектами"
            menuMass.Enabled = False
        End If

        menuViewVBK_R1.Enabled = Table.RowCount > 0
        menuViewVBK_R1.Text = If(oneRow_ps_181 Or Table.RowCount = 0, "Просмотр раздела I «Учетная информация» ВБК", "Просмотр ПС")
        menuPrintVBK_R1.Enabled = Table.RowCount > 0
        menuPrintVBK_R1.Text = If(oneRow_ps_181 Or Table.RowCount = 0, "Печать раздела I «Учетная информация» ВБК", "Печать ПС")
        menuViewVBK.Enabled = Table.RowCount > 0 AndAlso Current.User.Documents.VBK.HasFlag(User.Access.Read)
        menuPrintVBK.Enabled = Table.RowCount > 0 AndAlso Current.User.Documents.VBK.HasFlag(User.Access.Read)
        menuReportMain.Enabled = Table.RowCount > 0 AndAlso Current.User.Documents.VBK.HasFlag(User.Access.Read)
        menuReportMain.Text = If(oneRow_ps_181 Or Table.RowCount = 0, "Основная информация по УК", "Основная информация по ПС")
        menuViewVBK.Image = FFrmMain.btnView.Image
        menuPrintVBK.Image = FFrmMain.btnPrint.Image

        menuMakeXmlESKR.Enabled = Table.RowCount > 0
        ' The XML item is shown only for the "2" form or an empty grid. Its caption depends on
        ' IS_CONTRACT.
        menuMakeXmlESKR.Visible = (Table.RowCount = 0 Or oneRow_ps_181)
        menuMakeXmlVBK.Enabled = Table.RowCount > 0 AndAlso Current.User.Documents.VBK.HasFlag(User.Access.Read)
        menuMakeXmlESKR.Text = If(oneRow_IS_CONTRACT Or Table.RowCount = 0, "Сформировать XML-файл ЭСВТ", "Сформировать XML-файл ЭСКР")

        ' Closing needs the edit button in its "Изменить" state and a row whose D_CLOSE is still
        ' empty.
        menuClose.Enabled = Table.RowCount > 0 AndAlso FFrmMain.btnEdit.Text.StartsWith("Изменить") AndAlso IsDBNull(Table.CurrentRow.Cells("D_CLOSE").Value)
        ' A date compared with Nothing is compared with Date.MinValue, the same value used above
        ' for an empty cell. So the conversion item shows only when each of the three dates is
        ' empty or earlier than gDateTimeChangeCurControl_181I.
        If Table.RowCount > 0 And (oneRow_d_ps_modify = Nothing OrElse oneRow_d_ps_modify < constant.gDateTimeChangeCurControl_181I) And (oneRow_d_ps_mod_last = Nothing OrElse oneRow_d_ps_mod_last < constant.gDateTimeChangeCurControl_181I) And (oneRow_d_pereod = Nothing OrElse oneRow_d_pereod < constant.gDateTimeChangeCurControl_181I) Then
            menuToUK_ToPS.Enabled = (Current.User.IsOPER AndAlso IsAccess(MDI.MDIForm.UK, User.Access.Modify)) AndAlso IsDBNull(Table.CurrentRow.Cells("PR_CLOSE").Value)
            menuToUK_ToPS.Text = If(oneRow_ps_181, "Отмена приведения ПС к форме Инструкции № 181-И", "Приведение ПС к форме Инструкции № 181-И")
            menuToUK_ToPS.Visible = True
        Else
            menuToUK_ToPS.Visible = False
        End If

        ' The copy item depends on the cell under the mouse pointer and on a non-blank current
        ' text cell. A 70-character value shows its first 50 characters followed by " ... ", while
        ' Tag keeps the full text.
        Dim localPoint As Point = Table.PointToClient(Cursor.Position)
        Dim cellHit As DataGridView.HitTestInfo = Table.HitTest(localPoint.X, localPoint.Y)
        If cellHit.ColumnIndex >= 0 AndAlso cellHit.RowIndex >= 0 _
      AndAlso Table.RowCount > 0 AndAlso TypeOf Table.CurrentCell Is DataGridViewTextBoxCell AndAlso Not String.IsNullOrWhiteSpace(Table.CurrentCell.FormattedValue) Then
            Dim str As String = Table.CurrentCell.FormattedValue.ToString
            If str.Length <= 50 Then
                menuCopyValue.Text = String.Format("Копировать «{0}»", str)
            Else
                menuCopyValue.Text = String.Format("Копировать «{0} ... »", str.Substring(0, 50))
            End If
            menuCopyValue.Tag = str
            menuCopyValue.Visible = True
        Else
            menuCopyValue.Visible = False
        End If

        menuFilter.Enabled = True
        ' The filter item stays enabled even with no rows, so a filter that hides everything can
        ' still be changed.
        menuSearch.Enabled = Table.RowCount > 0
        menuLog.Enabled = Table.RowCount > 0
        menuSearch.Image = FFrmMain.btnFind.Image
        menuFilter.Image = FFrmMain.btnFilter.Image

    End Sub
#End Region

    ''' <summary>
    ''' Closing is refused without rows or Modify rights. It is also refused unless the current row
    ''' is already in the PRIZ_138 = "2" form. The dialog receives the IDs from MDI.CurrentID, not
    ''' from the grid row.
    ''' </summary>
    Public Sub Deregistration()
        If Table.RowCount = 0 Or Not IsAccess(MDI.MDIForm.UK, User.Access.Modify) Then Return
        If Not Table.CurrentRow.Cells("PRIZ_138").Value.ToString = "2" Then Message.Warning("Для закрытия Паспорта сделки необходимо выполнить приведение ПС к форме Инструкции № 181-И.", "Закрытие ПС") : Return

        Using dialog As New FrmUK_Close(MDI.CurrentID.RESIDENT_ID, MDI.CurrentID.PS_ID)
            dialog.ShowDialog()
        End Using
    End Sub
    ''' <summary>
    ''' Toggles the current row's form: a row at "2" is sent back as "1", and any other row is sent
    ''' as "2". The question wording follows the same choice.
    ''' </summary>
    Public Sub ToUK_ToPS()
        If Table.RowCount = 0 Or Not IsAccess(MDI.MDIForm.UK, User.Access.Modify) Then Return
        Dim ps_181 As Boolean = Table.CurrentRow.Cells("PRIZ_138").Value.ToString = "2"
        Dim resID As Integer = DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim psID As Integer = DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer)
        Dim nPS As String = DirectCast(Table.CurrentRow.Cells("N_PS").Value, String)
        If Message.Question($"Вы уверены, что хотите {If(ps_181, "отменить приведение", "привести")} ПС {nPS} к форме Инструкции Банка России № 181-И?", "", True) <> DialogResult.Yes Then Return

        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_UK_CONVERT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", resID)
        cmd.Parameters.AddWithValue("@PS_ID", psID)
        cmd.Parameters.AddWithValue("@PRIZ_138", If(ps_181, "1", "2"))
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)

        Dim execute As ExecuteInfo = Sql.ExecuteCommand(cmd)
        Dim msg As String = Nothing
        ' The status starts as Error, and only return value 0 sets Undefined, which here means
        ' success. Codes 15 and 30 downgrade the result to a warning; the remaining codes stay
        ' errors.
        Dim status As OperationStatus = OperationStatus.Error
        Select Case execute.Status
            Case ExecuteCommandStatus.Success
                Select Case execute.ReturnValue
                    Case 0      ' Success
                        status = OperationStatus.Undefined
                    Case 10     ' Error
                        msg = "Внутренняя ошибк"
                    Case 15     ' Locked
                        msg = "Документ закрыт для редактирования"
                        status = OperationStatus.Warning
                    Case 20     ' Not Found
                        msg = "Документ не найден"
                    Case 30     ' Date
                        msg = "Контракты (договоры), поставленные на учет (в том числе, принятые на обслуживание) после 01.03.2018, невозможно привести к форме Инструкции Банка России № 138-И"
                        status = OperationStatus.Warning
                    Case 100    ' Event
                        msg = "Ошибка при регистрации события"
                    Case Else
                        msg = "Необработанный код возврата: " & execute.ReturnValue
                End Select
            Case ExecuteCommandStatus.NoConnect
                ' Connection and execution failures append the exception text to the shared
                ' message prefix.
                msg = Message.Text.NoConnect & " " & execute.Error.Message
            Case ExecuteCommandStatus.ExecuteError
                msg = Message.Text.ExecuteError & " " & execute.Error.Message
        End Select
        ' On success MDI is told the document was edited. Otherwise the detail is wrapped in a
        ' sentence naming the PS number and the attempted direction.
        If status = OperationStatus.Undefined Then
            MDI.EditDocument(MDI.MDIForm.UK)
        Else
            msg = $"Невозможно {If(ps_181, "отменить приведение", "привести")} ПС {nPS} к форме Инструкции Банка России № 181-И. {msg}."
            Message.ByType(status, msg, Text)
        End If
    End Sub


    Public Sub Add() Implements MDI.IMDI.Add

    End Sub
    ''' <summary>
    ''' The contract or credit dialog opens in Insert mode for the current resident. Here
    ''' RESIDENT_ID = Nothing compares it with 0, meaning no client exists yet.
    ''' </summary>
    Public Sub Add(IsContract As Boolean)
        If Not IsAccess(MDI.MDIForm.UK, User.Access.Insert) Then Return
        If MDI.CurrentID.RESIDENT_ID = Nothing Then Message.Warning("Создайте Клиента Банка, чтобы добавить сведения об Учтённых контрактах и договорах.", "Добавление УК") : Return

        If IsContract Then
            Using dialog As New FrmUK_Contract(Action.Insert, MDI.CurrentID.RESIDENT_ID, Nothing)
                dialog.ShowDialog()
            End Using
        Else
            Using dialog As New FrmUK_Credit(Action.Insert, MDI.CurrentID.RESIDENT_ID, Nothing)
                dialog.ShowDialog()
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Deletes the current grid row after confirmation, using the shared five-argument Delete with
    ''' errors not ignored.
    ''' </summary>
    Public Sub Delete() Implements MDI.IMDI.Delete
        If Table.RowCount = 0 Then Return
        If Message.Question("Вы действительно хотите удалить УК?", "Удаление УК", True) <> DialogResult.Yes Then Return

        Dim msg As String = Nothing
        Dim status As OperationStatus = Delete(DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
                                 DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer),
                                 DirectCast(Table.CurrentRow.Cells("N_PS").Value, String),
                                 False, msg)
        ' Undefined means the deletion succeeded, so MDI is told to drop the document. Any other
        ' status is shown with its message.
        If status = OperationStatus.Undefined Then
            MDI.DeleteDocument(MDI.MDIForm.UK)
        Else
            Message.ByType(status, msg, Text)
        End If
    End Sub
    ''' <summary>
    ''' Deletes every chosen row in turn. A failure moves the grid to the failing row and asks
    ''' Abort, Retry or Ignore. Abort ends the loop, Retry repeats the same index without advancing,
    ''' and Ignore moves to the next row. MDI is told about the deletion once, after the loop,
    ''' whatever the outcome.
    ''' </summary>
    Public Sub Delete(checkedTable As GridView)
        Dim ignoreErrors As Boolean
        If Message.Question("Вы действительно хотите удалить выбранные УК?", "Массовое удаление УК", True) <> DialogResult.Yes Then Return

        Dim rows As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim index As Integer = 0

        ' The wait cursor and progress bar are shown for the whole loop and reset after it,
        ' including after Abort.
        Cursor = Cursors.WaitCursor
        Progress.Value = 0
        Progress.Maximum = rows.Count - 1
        Progress.Visible = True

        While index < rows.Count
            Dim msg As String = Nothing
            Dim status As OperationStatus = Delete(DirectCast(rows.Item(index).Cells("RESIDENT_ID").Value, Integer),
                                                   DirectCast(rows.Item(index).Cells("PS_ID").Value, Integer),
                                                   DirectCast(rows.Item(index).Cells("N_PS").Value, String),
                                                   ignoreErrors, msg)
            If status <> OperationStatus.Undefined AndAlso Not ignoreErrors Then
                ' Остановка при ошибке
                checkedTable.SetCurrentRow(rows.Item(index).Index)
                Select Case Message.AbortRetryIgnore(msg, Text, status)
                    Case DialogResult.Abort : Exit While
                    Case DialogResult.Retry : Continue While
                End Select
            End If

            index += 1
            Progress.PerformStep()
        End While

        Cursor = Cursors.Default
        Progress.Visible = False

        MDI.DeleteDocument(MDI.MDIForm.UK)
    End Sub
    ''' <summary>
    ''' A variant for callers that already hold the IDs. It shows any failure itself and returns
    ''' True only when the deletion succeeded and MDI was notified.
    ''' </summary>
    Public Function Delete(residentID As Integer, psID As Integer, psNumber As String) As Boolean
        Dim msg As String = Nothing
        Dim status As OperationStatus = Delete(residentID, psID, psNumber, False, msg)
        If status = OperationStatus.Undefined Then
            MDI.DeleteDocument(MDI.MDIForm.UK)
            Return True
        Else
            Message.ByType(status, msg, Text)
            Return False
        End If
    End Function
End Class
