' Shows SPD records in an upper grid and the document rows of the selected SPD in a lower grid,
' and runs add, authorise, delete, exclude and lock actions on them. RefreshSPD runs a stored
' procedure filtered by bank, resident and the Filter flags, rebuilds GridSPD, then calls
' RefreshPD, which loads rows for whichever SPD is now current. A row change in GridSPD repeats
' that second step. Single-row actions read the current GridSPD row through Table, while batch
' actions loop over a grid's chosen rows with abort/retry/ignore prompts and a progress bar. Both
' paths share private Shared functions that call the server and turn its return codes into a
' status and a message.
Imports BCCAS.Data.GridViewTextBoxColumn


Partial Public Class FrmMDI_SPD
    Inherits System.Windows.Forms.Form
    Implements MDI.IMDI

    ''' <summary>
    ''' The Shared refresh methods below fetch this window with GetMDIForm(MDI.MDIForm.SPD) and cast
    ''' it to FrmMDI_SPD, so this value must stay SPD.
    ''' </summary>
    Public ReadOnly Property MDIType As MDI.MDIForm Implements MDI.IMDI.MDIType
        Get
            Return MDI.MDIForm.SPD
        End Get
    End Property

    ''' <summary>
    ''' The interface's main table is the SPD grid, so Authorise, Delete and the PD actions take
    ''' RESIDENT_ID from GridSPD's current row through this property, not from GridPD.
    ''' </summary>
    Public ReadOnly Property Table As BCCAS.Data.GridView Implements MDI.IMDI.Table
        Get
            Return GridSPD
        End Get
    End Property

    Public ReadOnly Property FilterMenu As ContextMenuStrip Implements MDI.IMDI.FilterMenu
        Get
            Return SPDContextMenuFilter
        End Get
    End Property


    ''' <summary>
    ''' Unlike FilterMenu, this menu is not part of IMDI; it is exposed as a plain public property.
    ''' </summary>
    Public ReadOnly Property AddMenu As ContextMenuStrip
        Get
            Return SPDContextMenuAdd
        End Get
    End Property


    ''' <summary>
    ''' Заполняет таблицу записями СПД
    ''' </summary>
    Public Shared Sub RefreshSPD(type As BCCAS.Data.RowSelect, Optional psID As Integer? = Nothing, Optional sprID As Integer? = Nothing, Optional pdID As Integer? = Nothing)
        ' Both refresh methods are Shared and find the open SPD window themselves, so they can be
        ' called without a form reference; if the window is not open they do nothing.
        If Not VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.SPD) Then Exit Sub
        Dim d As Date = DateTime.Now
        Dim _gridSPD As BCCAS.Data.GridView = DirectCast(VK.FFrmMain.GetMDIForm(MDI.MDIForm.SPD), FrmMDI_SPD).GridSPD
        Dim _gridPD As BCCAS.Data.GridView = DirectCast(VK.FFrmMain.GetMDIForm(MDI.MDIForm.SPD), FrmMDI_SPD).GridPD
        ' The current SPD keys are captured before the grid is rebuilt, so that after
        ' UpdateDataSource the code can tell whether the cursor moved to another SPD; -1 stands
        ' for an empty grid.
        Dim pdCurrentPSID As Integer = If(_gridSPD.RowCount > 0, DirectCast(_gridSPD.CurrentRow.Cells("PS_ID").Value, Integer), -1)
        Dim pdCurrentSPRID As Integer = If(_gridSPD.RowCount > 0, DirectCast(_gridSPD.CurrentRow.Cells("SPR_ID").Value, Integer), -1)

        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_SPD", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)

        ' Filter is a flag set, and zero sends only bank and resident. The three type flags are
        ' tested with ElseIf, so at most one @PRIZ_138 is sent; with I_181 and I_138 both set the
        ' value is "2". These are the same PRIZ_138 codes that Add uses to choose the 181I, 138I
        ' or plain form.
        If Filter <> 0 Then
            If Filter.HasFlag(FilterSPD.CurrentUK) Then cmd.Parameters.AddWithValue("@PS_ID", MDI.CurrentID.PS_ID)
            If Filter.HasFlag(FilterSPD.I_181) Then
                cmd.Parameters.AddWithValue("@PRIZ_138", "2")
            ElseIf Filter.HasFlag(FilterSPD.I_138) Then
                cmd.Parameters.AddWithValue("@PRIZ_138", "1")
            ElseIf Filter.HasFlag(FilterSPD.P_258) Then
                cmd.Parameters.AddWithValue("@PRIZ_138", "0")
            End If
            If Filter.HasFlag(FilterSPD.KOR) Then cmd.Parameters.AddWithValue("@FLAG_KOR", 1)
            If Filter.HasFlag(FilterSPD.NoAuthorise) Then cmd.Parameters.AddWithValue("@FLAG_NO_AUTHORISE", 1)
        End If

        ' On a failed query the grid keeps its old rows, and neither RefreshPD nor the title
        ' update runs.
        Dim qeSPD As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If qeSPD.Status <> BCCAS.Security.ExecuteCommandStatus.Complete Then
            BCCAS.Message.Error("Ошибка чтения информации СПД.", qeSPD.Error, "СПД")
            Exit Sub
        End If

        ' A row key is built only when sprID is given. psID goes into it with sprID as the
        ' PS_ID/SPR_ID pair, so the grid can put its cursor on that SPD. Without sprID, Nothing is
        ' passed as the key.
        _gridSPD.UpdateDataSource(qeSPD.DT, type, If(Not sprID Is Nothing, New BCCAS.Data.PrimaryKey() From {
                {"PS_ID", psID},
                {"SPR_ID", sprID}}, Nothing), BCCAS.Data.UpdateSettings.SelectFirstRow)

        Dim newPSID As Integer = If(_gridSPD.RowCount > 0, DirectCast(_gridSPD.CurrentRow.Cells("PS_ID").Value, Integer), -1)
        Dim newSPRID As Integer = If(_gridSPD.RowCount > 0, DirectCast(_gridSPD.CurrentRow.Cells("SPR_ID").Value, Integer), -1)
        ' Decides whether the requested PD row can still belong to the current SPD; it only
        ' matters when pdID is given. For EditRow it compares the SPD before and after the reload,
        ' and for NewRow it compares the SPD now current with the one requested. Example: NewRow
        ' with psID 5, sprID 7 and pdID 40, but the grid ends on PS_ID 5, SPR_ID 8; the test is
        ' true, pdID is cleared, and RefreshPD loads that SPD's rows with no PD key.
        Dim cursorChanged As Boolean? = pdID IsNot Nothing AndAlso
            (type = BCCAS.Data.RowSelect.EditRow And (pdCurrentPSID <> newPSID Or pdCurrentSPRID <> newSPRID) OrElse
            type = BCCAS.Data.RowSelect.NewRow AndAlso (newPSID <> psID OrElse newSPRID <> sprID))
        If cursorChanged Then pdID = Nothing
        ' PD is reloaded only after GridSPD has been repositioned, because RefreshPD reads its
        ' keys from GridSPD's current row.
        RefreshPD(type, pdID)

        ' The window title is recomputed after every successful reload, and the resident ID sent
        ' is written to the debug window.
        VK.FFrmMain.GetMDIForm(MDI.MDIForm.SPD).Text = GetFormName()
        VK.FFrmMain.FFrmDebug.AddText("MDI: СПД (RESIDENT_ID=" & cmd.Parameters.Item("@RESIDENT_ID").Value & ")")
    End Sub

    ''' <summary>
    ''' Заполняет таблицу записями документов по строкам СПД
    ''' </summary>
    Public Shared Sub RefreshPD(type As BCCAS.Data.RowSelect, Optional pdID As Integer? = Nothing)
        If Not VK.FFrmMain.IsMdiFormOpen(MDI.MDIForm.SPD) Then Exit Sub
        Dim _gridSPD As BCCAS.Data.GridView = DirectCast(VK.FFrmMain.GetMDIForm(MDI.MDIForm.SPD), FrmMDI_SPD).GridSPD
        Dim _gridPD As BCCAS.Data.GridView = DirectCast(VK.FFrmMain.GetMDIForm(MDI.MDIForm.SPD), FrmMDI_SPD).GridPD

        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_SPD_ROWS", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
        ' The keys come from GridSPD's current row at call time; on an empty SPD grid, -1 is sent
        ' for both PS_ID and SPR_ID.
        cmd.Parameters.AddWithValue("@PS_ID", If(_gridSPD.RowCount > 0, DirectCast(_gridSPD.CurrentRow.Cells("PS_ID").Value, Integer), -1))
        cmd.Parameters.AddWithValue("@SPR_ID", If(_gridSPD.RowCount > 0, DirectCast(_gridSPD.CurrentRow.Cells("SPR_ID").Value, Integer), -1))
        Dim qePD As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If qePD.Status <> BCCAS.Security.ExecuteCommandStatus.Complete Then
            BCCAS.Message.Error("Ошибка чтения информации строк СПД.", qePD.Error, "СПД")
            Exit Sub
        End If

        ' With pdID, the grid is given a PD_ID key to select that document row; otherwise Nothing
        ' is passed.
        _gridPD.UpdateDataSource(qePD.DT, type, If(Not pdID Is Nothing, New BCCAS.Data.PrimaryKey() From {
                            {"PD_ID", pdID}}, Nothing), BCCAS.Data.UpdateSettings.SelectFirstRow)
    End Sub


#Region "GRID"
    ''' <summary>
    ''' Sets up the legends and row colours for both grids, then does the first load.
    ''' </summary>
    Private Sub FrmSPD_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        Dim legendSPD As New Dictionary(Of Color, String)
        legendSPD.Add(Color.Black, "Авторизованные СПД")
        legendSPD.Add(Color.Blue, "СПД содержит загруженные и неавторизованные документы (операции)")
        GridSPD.Legend = legendSPD
        ' A row is blue when it has a load date but no authorisation date. Every other row,
        ' including one with neither date, is black. The PD grid below applies the same rule to
        ' its PD_ columns.
        GridSPD.GetRowColor = Function(index As Integer) As Color
                                  If Not IsDBNull(GridSPD("D_LOAD", index).Value) And IsDBNull(GridSPD("D_AUTHORISE", index).Value) Then
                                      Return Color.Blue
                                  Else
                                      Return Color.Black
                                  End If
                              End Function
        Dim legendPD As New Dictionary(Of Color, String)
        legendPD.Add(Color.Black, "Авторизованные документы (операции)")
        legendPD.Add(Color.Blue, "Документы (операции) загруженные и неавторизованные")
        GridPD.Legend = legendPD
        GridPD.GetRowColor = Function(index As Integer) As Color
                                 If Not IsDBNull(GridPD("PD_D_LOAD", index).Value) And IsDBNull(GridPD("PD_D_AUTHORISE", index).Value) Then
                                     Return Color.Blue
                                 Else
                                     Return Color.Black
                                 End If
                             End Function
        ' When the MDI holds a document's SPD key (PD_SPR_ID not zero), the first load uses NewRow
        ' with PD_PS_ID, PD_SPR_ID and PD_ID, so both grids open on that SPD and document.
        ' Otherwise a plain Reload is done.
        If MDI.CurrentID.PD_SPR_ID <> 0 Then
            RefreshSPD(BCCAS.Data.RowSelect.NewRow, MDI.CurrentID.PD_PS_ID, MDI.CurrentID.PD_SPR_ID, MDI.CurrentID.PD_ID)
        Else
            RefreshSPD(BCCAS.Data.RowSelect.Reload)
        End If
    End Sub


    Private Sub gridSPD_CurrentRowChanged(sender As Object, e As EventArgs) Handles GridSPD.CurrentRowChanged
        ' The IsActive check limits the PD reload and the MDI selection sync to times when the SPD
        ' grid is active. Reload passes no PD key, so no document row is preselected.
        If GridSPD.IsActive Then
            RefreshPD(BCCAS.Data.RowSelect.Reload)
            MDI.SelectDocument(MDI.MDIForm.SPD)
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking a row in either grid runs the same Edit action.
    ''' </summary>
    Private Sub GridSPD_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridSPD.CurrentRowDoubleClick
        Edit()
    End Sub

    ''' <summary>
    ''' A change of document row only syncs the MDI selection and reloads nothing.
    ''' </summary>
    Private Sub GridPD_CurrentRowChanged(sender As Object, e As BCCAS.Data.GridView.ChangesArgs) Handles GridPD.CurrentRowChanged
        If GridPD.IsActive Then
            MDI.SelectDocument(MDI.MDIForm.SPD)
        End If
    End Sub
    Private Sub GridPD_CurrentRowDoubleClick(sender As Object, e As EventArgs) Handles GridPD.CurrentRowDoubleClick
        Edit()
    End Sub
#End Region

#Region "ADD / EDIT"
    ''' <summary>
    ''' Добавление новой справки о подтверждающих документах
    ''' </summary>
    Public Sub Add() Implements MDI.IMDI.Add
        ' The parameterless interface Add opens the form for PRIZ_138 "2", the same code that the
        ' I_181 filter sends.
        Add("2")
    End Sub
    Public Sub Add(ByVal PRIZ_138 As String)
        ' Write access is checked first, then a client must exist. A RESIDENT_ID of 0 means no
        ' client is current, and the user is warned instead of a form being opened.
        If Not MDI.IsAccess(MDI.MDIForm.SPD, BCCAS.Security.User.Access.Write) Then Exit Sub
        If MDI.CurrentID.RESIDENT_ID = 0 Then
            BCCAS.Message.Warning("Создайте Клиента Банка, чтобы добавить справки о подтверждающих документах.", "Добавление СПД")
            Exit Sub
        End If

        Dim RESIDENT_ID As Integer = MDI.CurrentID.RESIDENT_ID
        Dim PS_ID As Integer = MDI.CurrentID.PS_ID
        Dim Form As System.Windows.Forms.Form = Nothing
        ' The new SPD gets the current resident and PS_ID, with zero SPD and PD IDs. Any code
        ' other than "2", "1" or "0" throws instead of opening a form.
        Select Case PRIZ_138
            Case "2"
                Form = New FrmSPR_CONFIRMD_181I(Action.Insert, RESIDENT_ID, PS_ID, 0, 0)
            Case "1"
                Form = New FrmSPR_CONFIRMD_138I(Action.Insert, RESIDENT_ID, PS_ID, 0, 0)
            Case "0"
                Form = New FrmSPR_CONFIRMD(Action.Insert, RESIDENT_ID, PS_ID, 0, 0)
            Case Else
                Throw New System.InvalidOperationException("Неизвестная форма СПД: " & PRIZ_138 & ".")
        End Select
        ' Using disposes the modal form once ShowDialog returns.
        Using Form
            Form.ShowDialog()
        End Using
    End Sub

    Public Sub AddPD()
        ' This needs a current SPD row and write access. The form type follows the PRIZ_138 of the
        ' current SPD, so the new document opens in the matching form with that SPD's PS_ID and
        ' SPR_ID and a zero PD ID.
        If GridSPD.RowCount = 0 Or Not MDI.IsAccess(MDI.MDIForm.SPD, BCCAS.Security.User.Access.Write) Then Exit Sub

        Dim RESIDENT_ID As Integer = MDI.CurrentID.RESIDENT_ID
        Dim PS_ID As Integer = DirectCast(GridSPD.CurrentRow.Cells("PS_ID").Value, Integer)
        Dim SPR_ID As Integer = DirectCast(GridSPD.CurrentRow.Cells("SPR_ID").Value, Integer)
        Dim Form As System.Windows.Forms.Form = Nothing
        Select Case GridSPD.CurrentRow.Cells("PRIZ_138").Value.ToString
            Case "0"
                Form = New FrmSPR_CONFIRMD(Action.Insert, RESIDENT_ID, PS_ID, SPR_ID, 0)
            Case "1"
                Form = New FrmSPR_CONFIRMD_138I(Action.Insert, RESIDENT_ID, PS_ID, SPR_ID, 0)
            Case "2"
                Form = New FrmSPR_CONFIRMD_181I(Action.Insert, RESIDENT_ID, PS_ID, SPR_ID, 0)
        End Select
        Using Form
            Form.ShowDialog()
        End Using
    End Sub
#End Region


#Region "SPR_CONFIRMD_AUTHORISE / SPR_CONFIRMD_UNAUTHORISE"
    ''' <summary>
    ''' Авторизация текущей строки таблицы
    ''' </summary>
    Public Sub Authorise() Implements MDI.IMDI.Authorise
        If Table.RowCount = 0 Then Exit Sub

        Dim errMsg As String = Nothing : Dim canRestore As Boolean
        ' The authoriseRecord argument is IsDBNull(D_AUTHORISE): an unauthorised row is
        ' authorised, and an authorised one has its authorisation removed, so the single-row
        ' action toggles. canIgnore is not checked here, and every status other than Complete is
        ' shown to the user.
        Dim operationStatus = Authorise(DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
                                            DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer), DirectCast(Table.CurrentRow.Cells("SPR_ID").Value, Integer), DirectCast(Table.CurrentRow.Cells("D_PRED").Value, Date),
                                            IsDBNull(Table.CurrentRow.Cells("D_AUTHORISE").Value), False, errMsg)
        If operationStatus = BCCAS.OperationStatus.Complete Then
            MDI.EditDocument(MDI.MDIForm.SPD)
        Else BCCAS.Message.ByType(operationStatus, errMsg, Me.Text)
        End If
    End Sub


    Public Sub Authorise(ByVal checkedTable As BCCAS.Data.GridView, ByVal authoriseRecord As Boolean)
        ' ChosenRows is copied into a local list before the loop starts, and each entry is handled
        ' with its own server call.
        Dim checkedRows As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim i As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        Progress.Value = 0 : Progress.Maximum = checkedRows.Count - 1 : Progress.Visible = True
        Dim canIgnore As Boolean

        ' The same authoriseRecord value is applied to every chosen row; it is not toggled per row
        ' as in the single-row Authorise.
        Do While (i < checkedRows.Count)
            Dim errorMsg As String = Nothing
            Dim operationStatus = Authorise(DirectCast(checkedRows(i).Cells("RESIDENT_ID").Value, Integer),
                                            DirectCast(checkedRows(i).Cells("PS_ID").Value, Integer), DirectCast(checkedRows(i).Cells("SPR_ID").Value, Integer), DirectCast(checkedRows(i).Cells("D_PRED").Value, Date),
                                            authoriseRecord, canIgnore, errorMsg)
            ' Failures with canIgnore set (return codes 5 and 20) are skipped without asking.
            ' Otherwise the failed row becomes current and the user chooses: Abort leaves the
            ' loop, Retry repeats the same row because i is not advanced, and Ignore falls through
            ' to the next row.
            If operationStatus <> BCCAS.OperationStatus.Complete AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(checkedRows(i).Index)
                Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Me.Text, operationStatus)
                    Case DialogResult.Abort : Exit Do
                    Case DialogResult.Retry : Continue Do
                End Select
            End If
            i = i + 1 : Progress.PerformStep()
        Loop
        Me.Cursor = Cursors.Default : Progress.Visible = False
        ' The MDI is notified once after the loop, including after Abort.
        MDI.EditDocument(MDI.MDIForm.SPD)
    End Sub

    ''' <summary>
    ''' Shared worker for both Authorise overloads. Return code 0 maps to Complete, and every other
    ''' outcome returns Error, with canIgnore and errorMsg filled in for the caller.
    ''' </summary>
    Private Shared Function Authorise(ByVal residentID As Integer, ByVal psID As Integer, ByVal sprID As Integer, ByVal sprDate As Date,
                                      ByVal authoriseRecord As Boolean, ByRef canIgnore As Boolean, ByRef errorMsg As String) As BCCAS.OperationStatus
        Dim opStatus As BCCAS.OperationStatus = BCCAS.OperationStatus.Error
        ' The ByRef outputs are reset so that values from the previous row of a batch loop cannot
        ' carry into this call.
        canIgnore = False : errorMsg = Nothing
        ' Without authorise rights the function returns Error with a bare message. The server is
        ' not contacted, and the message gets no formatted prefix.
        If Not MDI.IsAccess(MDI.MDIForm.SPD, BCCAS.Security.User.Access.Authorise) Then errorMsg = "У пользователя отсутствуют права на изменение Справок о подтверждающих документах Клиентов Банка." : Return BCCAS.OperationStatus.Error

        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_AUTHORISE_UNAUTHORISE_SPD", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@PS_ID", psID)
        cmd.Parameters.AddWithValue("@SPR_ID", sprID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        ' @AUTHORISE is 1 to authorise and 0 to remove authorisation; one procedure serves both.
        cmd.Parameters.AddWithValue("@AUTHORISE", If(authoriseRecord, 1, 0))

        Dim exInfo As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        Select Case exInfo.Status
            Case BCCAS.Security.ExecuteCommandStatus.Complete
                Select Case exInfo.ReturnValue

                    Case 0
                        Return BCCAS.OperationStatus.Complete

                    ' Codes 5 and 20 set canIgnore, so the batch loop passes over these rows
                    ' without a prompt.
                    Case 5
                        errorMsg = "Справка не была загружена из внешней системы"
                        canIgnore = True

                    Case 10
                        errorMsg = "Внутренняя ошибка"

                    Case 15
                        errorMsg = "Справка не найдена"

                    Case 20
                        errorMsg = "Справка была удалена"
                        canIgnore = True

                    Case 100
                        errorMsg = "Ошибка при регистрации события"

                    Case Else
                        errorMsg = "Необработанный код возврата: " & CStr(exInfo.ReturnValue)
                End Select
            Case BCCAS.Security.ExecuteCommandStatus.ConnectionFailed : errorMsg = BCCAS.Message.Text.NoConnect & " " & exInfo.Error.Message
            Case BCCAS.Security.ExecuteCommandStatus.CommandFailed : errorMsg = BCCAS.Message.Text.ExecuteError & " " & exInfo.Error.Message
        End Select

        ' Reached for every failure, including connection and command errors. It wraps the reason
        ' with the action, the SPD number and the date formatted dd.MM.yyyy. For example,
        ' authoriseRecord True with sprID 12 gives "Ошибка при авторизации Справки о
        ' подтверждающих документах № 12 от …" followed by the reason.
        errorMsg = String.Format("Ошибка при {0} Справки о подтверждающих документах № {1} от {2:dd.MM.yyyy}. {3}.", If(authoriseRecord, "авторизации", "отмене авторизации"), sprID, sprDate, errorMsg)
        Return opStatus
    End Function
#End Region


#Region "SPR_CONFIRMD_DELETE"
    ''' <summary>
    ''' Удаление текущей строки таблицы
    ''' </summary>
    Public Sub Delete() Implements MDI.IMDI.Delete
        ' A single deletion needs a current row and an explicit Yes.
        If Table.RowCount = 0 OrElse BCCAS.Message.Question("Вы действительно хотите удалить справку о подтверждающих документах?", "Удаление СПД", True) <> DialogResult.Yes Then Exit Sub

        Dim errorMsg As String = Nothing, canIgnore As Boolean
        Dim operationStatus = Delete(DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer),
                                     DirectCast(Table.CurrentRow.Cells("PS_ID").Value, Integer), DirectCast(Table.CurrentRow.Cells("SPR_ID").Value, Integer), DirectCast(Table.CurrentRow.Cells("D_PRED").Value, Date),
                                     canIgnore, errorMsg)
        If operationStatus = BCCAS.OperationStatus.Complete Then
            MDI.DeleteDocument(MDI.MDIForm.SPD)
            ' On success, errorMsg is not an error. It carries the note about excluded ДТ and is
            ' shown as information only when it is set.
            If errorMsg?.Length > 0 Then BCCAS.Message.Information("Справка успешно удалена.", errorMsg & ".", "Удаление СПД")
        Else BCCAS.Message.ByType(operationStatus, errorMsg, Me.Text)
        End If
    End Sub

    Public Sub Delete(ByVal checkedTable As BCCAS.Data.GridView)
        ' Batch delete asks once for the whole selection, then uses the same prompt loop as batch
        ' authorise. The delete worker never sets canIgnore, so every failed row prompts.
        If BCCAS.Message.Question("Вы действительно хотите удалить выбранные СПД?", "Массовое удаление СПД", True) <> DialogResult.Yes Then Exit Sub

        Dim checkedRows As List(Of DataGridViewRow) = checkedTable.ChosenRows
        Dim i As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        Progress.Value = 0 : Progress.Maximum = checkedRows.Count - 1 : Progress.Visible = True
        Dim canIgnore As Boolean

        Do While (i < checkedRows.Count)
            Dim errorMsg As String = Nothing
            Dim operationStatus = Delete(DirectCast(checkedRows(i).Cells("RESIDENT_ID").Value, Integer),
                                     DirectCast(checkedRows(i).Cells("PS_ID").Value, Integer), DirectCast(checkedRows(i).Cells("SPR_ID").Value, Integer), DirectCast(checkedRows(i).Cells("D_PRED").Value, Date),
                                     canIgnore, errorMsg)
            If operationStatus <> BCCAS.OperationStatus.Complete AndAlso Not canIgnore Then
                checkedTable.SetCurrentRow(checkedRows(i).Index)
                Select Case BCCAS.Message.AbortRetryIgnore(errorMsg, Me.Text, operationStatus)
                    Case DialogResult.Abort : Exit Do
                    Case DialogResult.Retry : Continue Do
                End Select
            End If
            i = i + 1 : Progress.PerformStep()
        Loop
        Me.Cursor = Cursors.Default : Progress.Visible = False
        ' DeleteDocument is called once after the loop, including after Abort.
        MDI.DeleteDocument(MDI.MDIForm.SPD)
    End Sub

    ''' <summary>
    ''' Shared delete worker. Return code 0 is Complete, codes 65 and 300 set the status to Warning,
    ''' and everything else returns Error.
    ''' </summary>
    Private Shared Function Delete(ByVal residentID As Integer, ByVal psID As Integer, ByVal sprID As Integer, ByVal sprDate As Date, ByRef canIgnore As Boolean, ByRef errorMsg As String) As BCCAS.OperationStatus
        Dim opStatus As BCCAS.OperationStatus = BCCAS.OperationStatus.Error
        canIgnore = False : errorMsg = Nothing
        ' Delete rights are checked before any server call; without them a bare message is
        ' returned with no number or date prefix.
        If Not MDI.IsAccess(MDI.MDIForm.SPD, BCCAS.Security.User.Access.Delete) Then errorMsg = "У пользователя отсутствуют права на удаление Справок о подтверждающих документах Клиентов Банка." : Return BCCAS.OperationStatus.Error


        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_DELETE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", residentID)
        cmd.Parameters.AddWithValue("@PS_ID", psID)
        cmd.Parameters.AddWithValue("@SPR_ID", sprID)
        cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        ' An output parameter that the procedure fills with the number of ДТ taken out of the SPD;
        ' it is read only on return code 0.
        cmd.Parameters.Add("@EXCLUDE_DT_COUNT", SqlDbType.Int).Direction = ParameterDirection.Output

        Dim exInfo As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        Select Case exInfo.Status
            Case BCCAS.Security.ExecuteCommandStatus.Complete
                Select Case exInfo.ReturnValue

                    Case 0
                        ' A count of 1 gives the singular sentence, 3 gives "3 ДТ, …", and 0
                        ' leaves errorMsg as Nothing, so the single Delete shows no extra message.
                        ' This path returns early and skips the formatting at the end.
                        Dim excludeDTCount As Integer = DirectCast(cmd.Parameters.Item("@EXCLUDE_DT_COUNT").Value, Integer)
                        If excludeDTCount > 0 Then
                            If excludeDTCount = 1 Then
                                errorMsg = "Одна ДТ, полученная из ФТС России, была исключена из СПД (без удаления из системы)"
                            Else
                                errorMsg = $"{excludeDTCount} ДТ, полученные из ФТС России, были исключены из СПД (без удаления из системы)"
                            End If
                        End If
                        Return BCCAS.OperationStatus.Complete

                    Case 10
                        errorMsg = "Внутренняя ошибка"

                    Case 15
                        errorMsg = "Справка не найдена"

                    ' Codes 65 and 300 return Warning instead of Error, and that status reaches
                    ' the caller's message routines.
                    Case 65
                        errorMsg = "Некоторые строки справки закрыты для редактирования"
                        opStatus = BCCAS.OperationStatus.Warning

                    Case 70
                        errorMsg = "Ошибка исключения ДТ из справки"

                    Case 30
                        errorMsg = "Ошибка при удалении ссылок в таблице нарушений"

                    Case 50
                        errorMsg = "Ошибка при удалении электронных копий документа"

                    Case 100
                        errorMsg = "Ошибка при регистрации события"

                    Case 250
                        errorMsg = "Ошибка при удалении ссылок в Журнале регистрации входящих и исходящих документов валютного контроля"

                    Case 300
                        errorMsg = "В справке есть документы с распределением на платежи"
                        opStatus = BCCAS.OperationStatus.Warning

                    Case Else
                        errorMsg = "Необработанный код возврата: " & CStr(exInfo.ReturnValue)
                End Select
            Case BCCAS.Security.ExecuteCommandStatus.ConnectionFailed : errorMsg = BCCAS.Message.Text.NoConnect & " " & exInfo.Error.Message
            Case BCCAS.Security.ExecuteCommandStatus.CommandFailed : errorMsg = BCCAS.Message.Text.ExecuteError & " " & exInfo.Error.Message
        End Select

        ' Applied to every non-zero code and to connection or command failures, because the
        ' success path has already returned.
        errorMsg = String.Format("Невозможно удалить Справку о подтверждающих документах № {0} от {1:dd.MM.yyyy}. {2}.", sprID, sprDate, errorMsg)
        Return opStatus
    End Function

    Public Sub DeletePD()
        ' Deleting a document needs rows in both grids and a confirmed Yes. The work is done by
        ' FrmMDI_PD.Delete, which gets RESIDENT_ID from the current SPD row and PD_ID, N_GTD and
        ' D_DOC from the current document row.
        If GridSPD.RowCount = 0 Or GridPD.RowCount = 0 OrElse BCCAS.Message.Question("Вы действительно хотите удалить подтверждающий документ?", "Удаление ПД", True) <> DialogResult.Yes Then Exit Sub

        FrmMDI_PD.Delete(DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), DirectCast(GridPD.CurrentRow.Cells("PD_ID").Value, Integer), GridPD.CurrentRow.Cells("N_GTD").Value.ToString(), DirectCast(GridPD.CurrentRow.Cells("D_DOC").Value, Date))
    End Sub

    Public Sub DeletePD(ByVal checkedTable As BCCAS.Data.GridView)
        ' The batch overload hands the whole checked grid to FrmMDI_PD.Delete and stops early only
        ' when that grid has no rows.
        If checkedTable.RowCount = 0 Then Exit Sub

        FrmMDI_PD.Delete(checkedTable)
    End Sub
#End Region


#Region "EXCLUDE_PD_FROM_SPR"
    ''' <summary>
    ''' Исключение текущей строки документа из СПР
    ''' </summary>
    Public Sub ExcludePD()
        ' Only the document grid is checked for rows and a confirmation is asked. RESIDENT_ID
        ' still comes from the SPD grid through Table, and the document's keys come from GridPD.
        If GridPD.RowCount = 0 OrElse BCCAS.Message.Question("Вы действительно хотите исключить подтверждающий документ из справки?", "Исключение ПД из справки", True) <> DialogResult.Yes Then Exit Sub

        FrmMDI_PD.Exclude(DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), DirectCast(GridPD.CurrentRow.Cells("PD_ID").Value, Integer), GridPD.CurrentRow.Cells("N_GTD").Value.ToString(), DirectCast(GridPD.CurrentRow.Cells("D_DOC").Value, Date))
    End Sub

    Public Sub ExcludePD(ByVal checkedTable As BCCAS.Data.GridView)
        ' The batch overload passes the whole checked grid to FrmMDI_PD.Exclude and does nothing
        ' when that grid is empty.
        If checkedTable.RowCount = 0 Then Exit Sub

        FrmMDI_PD.Exclude(checkedTable)
    End Sub
#End Region


#Region "LOCK_PD"
    ''' <summary>
    ''' Закрытие СПД от изменения
    ''' </summary>
    Public Sub LockPD()
        If GridPD.RowCount = 0 Then Exit Sub
        ' Whether the current document's PD_PR_CLOSE is empty is passed to FrmMDI_PD.Lock,
        ' together with the document's keys and the resident from the SPD grid.
        Dim isCurrentPrCloseNull As Boolean = IsDBNull(GridPD.CurrentRow.Cells("PD_PR_CLOSE").Value)
        FrmMDI_PD.Lock(DirectCast(Table.CurrentRow.Cells("RESIDENT_ID").Value, Integer), DirectCast(GridPD.CurrentRow.Cells("PD_ID").Value, Integer), GridPD.CurrentRow.Cells("N_GTD").Value.ToString(), DirectCast(GridPD.CurrentRow.Cells("D_DOC").Value, Date), isCurrentPrCloseNull)
    End Sub
#End Region


End Class
