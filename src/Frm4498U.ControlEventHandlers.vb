' Handles the violations form's control events. The context menu and its mass submenu send each
' command to the matching button or batch routine. The year, month and decade combos reload the
' grid through FillGrid once all three have a selection. Enter moves focus through the filter
' controls. The paired date boxes are filtered as the user types, formatted when they lose focus,
' and can be filled from the FrmMonth picker. The grid's current cell decides whether
' btnVBK_IV_Details is enabled, and btnExportToExcel writes the visible grid to a temporary
' workbook and opens it.
Imports BCCAS.Data
Imports ClosedXML.Excel
Imports System.Diagnostics.Process
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Tab
Imports System.Drawing.Drawing2D

Partial Public Class Frm4498U
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves both the context menu and the drop-down of menuMass. The command is
    ''' chosen by comparing the clicked item's Name with the designer item names. Single-row and
    ''' mass variants call the same routines: LockUnlock and IncludeInES_All get False or True as
    ''' the first argument, and CopyMoveToNextMonth gets 0 or 1 as the second.
    ''' </summary>
    Private Sub DocumentsContextMenu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked, menuMass.DropDownItemClicked
        ' An item that owns sub-items, such as menuMass, must leave the menu open so its submenu
        ' can show. Any other click closes the menu before the command runs, so dialogs opened by
        ' the command do not appear under it.
        If TypeOf e.ClickedItem IsNot ToolStripMenuItem OrElse Not CType(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then DocumentsContextMenu.Hide()

        Select Case e.ClickedItem.Name
            ' Add, Edit and Delete reuse the buttons' own Click logic through PerformClick, so the
            ' menu and the toolbar stay in step, including the buttons' enabled state.
            Case menuAdd.Name
                BtnAdd.PerformClick()
            Case menuEdit.Name
                btnEdit.PerformClick()
            Case menuDelete.Name
                btnDel.PerformClick()
            ' The second argument selects the action: True for menuLock and menuMassLock, False
            ' for menuMassUnlock.
            Case menuLock.Name
                LockUnlock(False, True)
            Case menuIncludeInES.Name
                IncludeInES_All(False, False)
            ' The first argument is 1 for move and 0 for copy; the second is 0 here and 1 in the
            ' mass variants below.
            Case menuMoveToNextMonth.Name
                CopyMoveToNextMonth(1, 0)
            Case menuCopyToNextMonth.Name
                CopyMoveToNextMonth(0, 0)
            Case menuChangeType.Name
                ChangeType()
            Case menuDelFromVBK.Name
                ExcludeFromVBK()
            Case menuMassDelete.Name
                DeleteViolationAllSelect()
            Case menuMassLock.Name
                LockUnlock(True, True)
            Case menuMassUnlock.Name
                LockUnlock(True, False)
            Case menuMassIncludeInES.Name
                IncludeInES_All(True, True)
            Case menuMassExcludeFromES.Name
                IncludeInES_All(True, False)
            Case menuMassMoveToNextMonth.Name
                CopyMoveToNextMonth(1, 1)
            Case menuMassCopyToNextMonth.Name
                CopyMoveToNextMonth(0, 1)
            ' The text to copy must already be stored in menuCopyValue.Tag before the menu is
            ' shown; a Nothing Tag cannot be converted here.
            Case menuCopyValue.Name
                System.Windows.Forms.Clipboard.SetText(menuCopyValue.Tag.ToString)
            Case menuSearch.Name
                GridVIOL.OpenFindForm()
        End Select

    End Sub

    ''' <summary>
    ''' Enables the details button only when the current row meets all three tests: PR_USER_ADD is
    ''' the system-recommended marker, N_ACCEPT_AKT is "173-ФЗ", and N_PUNKT is one of the four
    ''' listed article texts. Each cell is trimmed and upper-cased first, so " статья 24, часть 4 "
    ''' still matches. When there is no current row the button keeps its previous state. Because And
    ''' and Or do not short-circuit, all four cells are read every time, so each named column must
    ''' exist in the grid.
    ''' </summary>
    Private Sub DefDopButtons_Enabled()
        If GridVIOL.CurrentRowIndex >= 0 Then

            If GridVIOL.CurrentRow.Cells("PR_USER_ADD").FormattedValue.ToString.Trim.ToUpper = "РЕКОМЕНДОВАНО СИСТЕМОЙ" And _
            GridVIOL.CurrentRow.Cells("N_ACCEPT_AKT").FormattedValue.ToString.Trim.ToUpper = "173-ФЗ" And _
            (GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 1" Or _
             GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 2" Or _
             GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 19, ЧАСТЬ 1, ПУНКТ 3" Or _
             GridVIOL.CurrentRow.Cells("N_PUNKT").FormattedValue.ToString.Trim.ToUpper = "СТАТЬЯ 24, ЧАСТЬ 4") Then
                btnVBK_IV_Details.Enabled = True
            Else
                btnVBK_IV_Details.Enabled = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' All three period combos must have a selection before the grid is queried. Setting one combo
    ''' while the others are still at -1 therefore causes no reload. The year and decade handlers
    ''' use the same guard.
    ''' </summary>
    Private Sub cmbMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged
        If Not (cmbYear.SelectedIndex = -1) And Not (cmbMonth.SelectedIndex = -1) And Not (cmbDecade.SelectedIndex = -1) Then
            FillGrid()
        End If
    End Sub

    Private Sub cmbYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbYear.SelectedIndexChanged
        If Not (cmbYear.SelectedIndex = -1) And Not (cmbMonth.SelectedIndex = -1) And Not (cmbDecade.SelectedIndex = -1) Then
            FillGrid()
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Marks the carriage-return character as handled so it goes no further. A form-level KeyPress
    ''' only receives keys while KeyPreview is on.
    ''' </summary>
    Private Sub Frm4498U_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter acts like Tab here: the arguments to SelectNextControl mean forward, tab stops only,
    ''' nested controls and wrap around. Setting Handled first stops the control from acting on
    ''' Enter itself.
    ''' </summary>
    Private Sub cmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' From the year combo, focus jumps to cmbResidents instead of following tab order. TabOsnov is
    ''' selected first because a control on a hidden tab page cannot take focus.
    ''' </summary>
    Private Sub cmbYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            TabFilter.SelectedTab = TabOsnov
            cmbResidents.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter passes focus from the residents combo straight to the violations combo.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbVIOLATIONS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' KeyDown alone still lets the carriage-return character through as a KeyPress, so it is also
    ''' swallowed here.
    ''' </summary>
    Private Sub cmbResidents_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbResidents.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbVIALATIONS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVIOLATIONS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbVIALATIONS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVIOLATIONS.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if it is attached with AddHandler.
    ''' </summary>
    Private Sub tbNOtchet_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(CObj(cmbResidents), True, True, "RESIDENT", Nothing)
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause either. The path chosen in the dialog is not read here.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As EventArgs)
        FolderBrowserDialog.ShowDialog()
        FolderBrowserDialog.Dispose()
    End Sub
    ''' <summary>
    ''' Check runs before the reload, and the grid is rebuilt even if the period guard used by the
    ''' combos is not met.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Check()
        FillGrid()
    End Sub

    Private Sub cmbStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStatus.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbStatus.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Each of the six date boxes (the _C and _PO pairs for VIOLATION, DEF_VIOLATION and
    ''' CRT_VIOLATION) follows the same pattern: FiltrInputDate on every text change, Enter moves
    ''' on, and FormatInputDate when focus leaves.
    ''' </summary>
    Private Sub tbDATE_VIOLATION_C_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_VIOLATION_C.TextChanged
        Common.FiltrInputDate(tbDATE_VIOLATION_C)
    End Sub

    Private Sub tbDATE_VIOLATION_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_VIOLATION_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Formatting is done on LostFocus, not TextChanged, so partial input is not reshaped while the
    ''' user is still typing.
    ''' </summary>
    Private Sub tbDATE_VIOLATION_C_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_VIOLATION_C.LostFocus
        Common.FormatInputDate(tbDATE_VIOLATION_C, True)
    End Sub

    Private Sub tbDATE_VIOLATION_PO_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_VIOLATION_PO.TextChanged
        Common.FiltrInputDate(tbDATE_VIOLATION_PO)
    End Sub

    Private Sub tbDATE_VIOLATION_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_VIOLATION_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_VIOLATION_PO_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_VIOLATION_PO.LostFocus
        Common.FormatInputDate(tbDATE_VIOLATION_PO, True)
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_C_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_DEF_VIOLATION_C.TextChanged
        Common.FiltrInputDate(tbDATE_DEF_VIOLATION_C)
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_DEF_VIOLATION_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_C_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_DEF_VIOLATION_C.LostFocus
        Common.FormatInputDate(tbDATE_DEF_VIOLATION_C, True)
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_PO_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_DEF_VIOLATION_PO.TextChanged
        Common.FiltrInputDate(tbDATE_DEF_VIOLATION_PO)
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_DEF_VIOLATION_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_PO_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_DEF_VIOLATION_PO.LostFocus
        Common.FormatInputDate(tbDATE_DEF_VIOLATION_PO, True)
    End Sub

    Private Sub tbDATE_CRT_VIOLATION_C_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_CRT_VIOLATION_C.TextChanged
        Common.FiltrInputDate(tbDATE_CRT_VIOLATION_C)
    End Sub

    Private Sub tbDATE_CRT_VIOLATION_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_CRT_VIOLATION_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_CRT_VIOLATION_C_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_CRT_VIOLATION_C.LostFocus
        Common.FormatInputDate(tbDATE_CRT_VIOLATION_C, True)
    End Sub

    Private Sub tbDATE_CRT_VIOLATION_PO_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_CRT_VIOLATION_PO.TextChanged
        Common.FiltrInputDate(tbDATE_CRT_VIOLATION_PO)
    End Sub

    Private Sub tbDATE_CRT_VIOLATION_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_CRT_VIOLATION_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_CRT_VIOLATION_PO_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_CRT_VIOLATION_PO.LostFocus
        Common.FormatInputDate(tbDATE_CRT_VIOLATION_PO, True)
    End Sub

    ''' <summary>
    ''' F1 opens the help topic "4498.htm" through VKHelp, with this form as the owner.
    ''' </summary>
    Private Sub Frm4498U_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        VKHelp.ShowHelp(Me, HelpNavigator.Topic, "4498.htm")
    End Sub

    ''' <summary>
    ''' Enter chains cmbPR_TO_REP to cmbLockUnlock and then to cmbMonth, in a fixed order that does
    ''' not follow the tab order.
    ''' </summary>
    Private Sub cmbPR_TO_REP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPR_TO_REP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbLockUnlock.Focus()
        End If
    End Sub

    Private Sub cmbLockUnlock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbLockUnlock.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbMonth.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Passes the combos' SelectedIndex values, not their text, converted to Short. An unselected
    ''' combo therefore passes -1; the first month passes 0.
    ''' </summary>
    Private Sub btnMakeVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeVBK.Click
        Dim frm = New Frm4498U_EVBK(CShort(cmbYear.SelectedIndex), CShort(cmbMonth.SelectedIndex), CShort(cmbDecade.SelectedIndex))
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Seeds FrmMonth with the current text and reads its sDate result before disposing the form.
    ''' An empty result keeps the old text. Assigning Text raises TextChanged, so the picked date
    ''' also goes through FiltrInputDate. IIf evaluates both branches and returns Object, which is
    ''' converted back to String on assignment. The five handlers below repeat this for the other
    ''' date boxes.
    ''' </summary>
    Private Sub btnMonth_DATE_VIOLATION_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_VIOLATION_C.Click
        Dim str As String = tbDATE_VIOLATION_C.Text.Trim
        Dim frm As New FrmMonth(str, False)
        frm.ShowDialog()
        tbDATE_VIOLATION_C.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDATE_VIOLATION_C.Text)
        frm.Dispose()
    End Sub

    Private Sub btnMonth_DATE_VIOLATION_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_VIOLATION_PO.Click
        Dim str As String = tbDATE_VIOLATION_PO.Text.Trim
        Dim frm As New FrmMonth(str, False)
        frm.ShowDialog()
        tbDATE_VIOLATION_PO.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDATE_VIOLATION_PO.Text)
        frm.Dispose()
    End Sub

    Private Sub btnMonth_DATE_DEF_VIOLATION_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_DEF_VIOLATION_C.Click
        Dim str As String = tbDATE_DEF_VIOLATION_C.Text.Trim
        Dim frm As New FrmMonth(str, False)
        frm.ShowDialog()
        tbDATE_DEF_VIOLATION_C.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDATE_DEF_VIOLATION_C.Text)
        frm.Dispose()
    End Sub

    Private Sub btnMonth_DATE_DEF_VIOLATION_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_DEF_VIOLATION_PO.Click
        Dim str As String = tbDATE_DEF_VIOLATION_PO.Text.Trim
        Dim frm As New FrmMonth(str, False)
        frm.ShowDialog()
        tbDATE_DEF_VIOLATION_PO.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDATE_DEF_VIOLATION_PO.Text)
        frm.Dispose()
    End Sub

    Private Sub btnMonth_DATE_CRT_VIOLATION_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_CRT_VIOLATION_C.Click
        Dim str As String = tbDATE_CRT_VIOLATION_C.Text.Trim
        Dim frm As New FrmMonth(str, False)
        frm.ShowDialog()
        tbDATE_CRT_VIOLATION_C.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDATE_CRT_VIOLATION_C.Text)
        frm.Dispose()
    End Sub

    Private Sub btnMonth_DATE_CRT_VIOLATION_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_CRT_VIOLATION_PO.Click
        Dim str As String = tbDATE_CRT_VIOLATION_PO.Text.Trim
        Dim frm As New FrmMonth(str, False)
        frm.ShowDialog()
        tbDATE_CRT_VIOLATION_PO.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDATE_CRT_VIOLATION_PO.Text)
        frm.Dispose()
    End Sub

    ''' <summary>
    ''' Re-evaluated on every cell move, so the button follows row changes made by mouse, keyboard
    ''' or code.
    ''' </summary>
    Private Sub GridVIOL_CurrentCellChanged(sender As Object, e As EventArgs) Handles GridVIOL.CurrentCellChanged
        DefDopButtons_Enabled()
    End Sub

    ''' <summary>
    ''' Uses the same three-combo guard as the year and month handlers.
    ''' </summary>
    Private Sub cmbDecade_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDecade.SelectedIndexChanged
        If Not (cmbYear.SelectedIndex = -1) And Not (cmbMonth.SelectedIndex = -1) And Not (cmbDecade.SelectedIndex = -1) Then
            FillGrid()
        End If
    End Sub

    Private Sub cmbDecade_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbDecade.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Edit opens only when Count is positive; otherwise a double-click on an empty grid does
    ''' nothing.
    ''' </summary>
    Private Sub GridVIOL_DoubleClick(sender As Object, e As EventArgs) Handles GridVIOL.DoubleClick
        If Count > 0 Then btnEdit.PerformClick()
    End Sub

    ''' <summary>
    ''' Exports what the user sees. Only visible, non-frozen columns are written, in on-screen order
    ''' by DisplayIndex rather than Columns order. Every grid row is written, with raw cell values
    ''' rather than formatted text.
    ''' </summary>
    Private Sub btnExportToExcel_Click(sender As Object, e As EventArgs) Handles btnExportToExcel.Click
        ' выгрузка таблицы в excel файл
        Dim dTable As New DataTable()
        ' The query is deferred, so each Count and each visibleColumns(i) below runs the filter
        ' and sort again.
        Dim visibleColumns = GridVIOL.Columns.Cast(Of DataGridViewColumn).
                Where(Function(c) c.Visible AndAlso Not c.Frozen).
                OrderBy(Function(c) c.DisplayIndex)
        Dim ExcelFileName As String
        For Each col As DataGridViewColumn In visibleColumns
            ' DataTable column names come from HeaderText, so two exported columns with the same
            ' header text cannot both be added.
            dTable.Columns.Add(col.HeaderText, col.ValueType)
        Next

        For Each row As DataGridViewRow In GridVIOL.Rows
            dTable.Rows.Add()
            For i As Integer = 0 To visibleColumns.Count - 1
                ' visibleColumns(i).Index is the column's position in the grid's Columns
                ' collection, while i is its position in the export. For example, a grid column
                ' with Index 5 shown first goes to export column 0.
                dTable.Rows(dTable.Rows.Count - 1)(i) = GridVIOL(visibleColumns(i).Index, row.Index).Value  ' выгрузка только видемых столбцов, невидимые стобцы не выгружаются (видимость регулируется пользователем)
            Next
        Next
        ' The name is built from the year text, the month text in lower case, the first character
        ' of the decade text and the current time. Dots separate the time parts because colons are
        ' not allowed in file names. Two exports of the same period within one second get the same
        ' name.
        ExcelFileName = System.IO.Path.GetTempPath & String.Format("\\АСВКБ_нарушения_{0}_{1}_{2}_время_{3:HH.mm.ss}.xlsx", cmbYear.Text, cmbMonth.Text.ToLower, cmbDecade.Text.Chars(0), Date.Now)
        ' The DataTable becomes a sheet whose header row comes from the column names. Every column
        ' is set to width 12, and the Using block releases the workbook after SaveAs.
        Using workbook As New XLWorkbook
            workbook.Worksheets.Add(dTable, "Список нарушений")
            workbook.Worksheet(1).Columns().Width = 12
            workbook.SaveAs(ExcelFileName)
        End Using
        ' Through the Imports of System.Diagnostics.Process, Start here is Process.Start, which is
        ' handed the saved file's path.
        Start(ExcelFileName)
    End Sub

End Class
