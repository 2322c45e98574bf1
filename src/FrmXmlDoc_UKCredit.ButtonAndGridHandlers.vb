' Handles the buttons and grids of a credit-contract document form. It covers saving, accepting
' the contract for servicing, and keeping three row lists (participants, transfers, modifications)
' through modal editor dialogs. Each editor dialog is given the grid itself, and focus goes back
' to that grid after the dialog closes. CurrentCellChanged handlers turn the edit, remove and move
' buttons on or off by the current row's position. A combo box picks which tab pages are shown,
' and currentTabs together with the combo's Tag remember the last active tab for each selection.
Imports BCCAS.Data
Imports BCCAS

Partial Public Class FrmXmlDoc_UKCredit
    Inherits System.Windows.Forms.Form

    Private Sub bSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSave.Click
        ' AndAlso means Save runs only when Check passes, and the message appears only when both
        ' return True.
        If Check() AndAlso Save() Then Message.Information("Информация успешно сохранена.", Text)
    End Sub

    ''' <summary>
    ''' False for checkVBK or saveVBK treats that step as already passed; bAccept_Click passes True
    ''' for both, so validation and saving always run before the move dialog.
    ''' </summary>
    Private Sub Accept(ByVal checkVBK As Boolean, ByVal saveVBK As Boolean)
        If Not checkVBK OrElse Check() Then
            If Not saveVBK OrElse Save() Then
                ' Acceptance stops when the last transfer row's D122 contains "6.1.4" or the
                ' country code is "2". For example, with three rows and the third row's D122
                ' holding "6.1.4", the warning shows and the method exits. Convert.ToString turns
                ' a Nothing cell into an empty string, so IndexOf returns -1 instead of failing.
                If (gvPS_PEREVOD.Rows.Count > 0 AndAlso
                        Convert.ToString(gvPS_PEREVOD.Rows(gvPS_PEREVOD.Rows.Count - 1).Cells("D122").Value).IndexOf("6.1.4") >= 0) _
                        Or tbP_CodeCountry.Text.Trim = "2" Then

                    Message.Warning(
                        "Невозможно принять на обслуживание контракт, снятый с учета на основании пункта 6.1.4 Инструкции БР № 181-И (переуступка прав в пользу нерезидента).",
                        Text)
                    Exit Sub
                End If

                ' The question appears only when cbPasport_20 is not "5" and grid V.I or V.II has
                ' rows; otherwise the move dialog opens directly. Answering No stops here, and any
                ' other answer continues.
                If Not (cbPasport_20.SelectedValue <> "5" And
                        (gvVIOLATIONS_V_I.RowCount > 0 Or gvVIOLATIONS_V_II.RowCount > 0)) OrElse
                        Message.Question(
                        "Раздел V (сведения об исполнении резидентом требований ст. 19 закона РФ 173-ФЗ) заполняется только для кредитных договоров с кодом вида ""5""." & vbCrLf & vbCrLf &
                        "Сведения, указанные в подразделах V.I и V.II, не будут перенесены в ВБК.",
                        "Продолжить прием кредитного договора на обслуживание?", Text, True) <> DialogResult.No Then
                    ' The form closes only if the move dialog reports IsAccepted, so cancelling
                    ' that dialog leaves this form open for more edits; Using disposes the dialog
                    ' either way.
                    Using FrmMove As New FrmXmlDoc_Move(XML_VBK_ID)
                        FrmMove.ShowDialog()
                        If FrmMove.IsAccepted Then Close()
                    End Using
                End If
            End If
        End If
    End Sub

    Private Sub bAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAccept.Click
        ' When the contract is already marked accepted, the user must confirm first; any answer
        ' except No goes on to the full check-save-accept path.
        If Not IsAccepted OrElse
                Message.Question("Кредитный договор уже был принят на обслуживание.",
                                 "Продолжить?", Text, False) <> DialogResult.No Then Accept(True, True)
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        Close()
    End Sub

#Region "Сведения об участнике договора - заемщике"
    Private Sub bAdd_InPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd_InPart.Click
        ' Adding uses Action.None and editing uses Action.Update; the dialog receives gvIN_PART
        ' itself, so row changes are made directly on the grid.
        Using FrmInPart As New FrmXmlDoc_InPart(Action.None, gvIN_PART, False)
            FrmInPart.ShowDialog()
        End Using
        gvIN_PART.Focus()
    End Sub

    Private Sub bEdit_InPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bEdit_InPart.Click
        Using FrmInPart As New FrmXmlDoc_InPart(Action.Update, gvIN_PART, False)
            FrmInPart.ShowDialog()
        End Using
        gvIN_PART.Focus()
    End Sub

    Private Sub bRemove_InPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bRemove_InPart.Click
        gvIN_PART.RemoveCurrentRow()
        gvIN_PART.Focus()
    End Sub

    Private Sub bUp_InPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bUp_InPart.Click
        ' CurrentRow is read without a Nothing check; the move buttons are disabled by
        ' gvIN_PART_CurrentCellChanged whenever there is no current row.
        gvIN_PART.RowUp(gvIN_PART.CurrentRow.Index)
        gvIN_PART.Focus()
    End Sub

    Private Sub bDown_InPart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDown_InPart.Click
        gvIN_PART.RowDown(gvIN_PART.CurrentRow.Index)
        gvIN_PART.Focus()
    End Sub


    ''' <summary>
    ''' Mirrors row 0 of the grid (the first participant, not the selected row) into
    ''' txtD101–txtD103; with no current row the group is disabled and shows "[не указан]".
    ''' </summary>
    Private Sub gvInParts_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles gvIN_PART.CellValueChanged
        If gvIN_PART.CurrentRow Is Nothing Then
            gbMainInPart.Enabled = False
            txtD101.Text = "[не указан]"
            txtD102.Text = ""
            txtD103.Text = ""
        Else
            gbMainInPart.Enabled = True
            txtD101.Text = gvIN_PART.Item("D101", 0).Value.ToString
            txtD102.Text = gvIN_PART.Item("D102", 0).Value.ToString
            txtD103.Text = gvIN_PART.Item("D103", 0).Value.ToString
        End If
    End Sub

    Private Sub gvIN_PART_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvIN_PART.CurrentCellChanged
        If gvIN_PART.CurrentRow Is Nothing Then
            bEdit_InPart.Enabled = False
            bRemove_InPart.Enabled = False
            bUp_InPart.Enabled = False
            bDown_InPart.Enabled = False

            gbMainInPart.Enabled = False
            txtD101.Text = "[не указан]"
            txtD102.Text = ""
            txtD103.Text = ""
        Else
            bEdit_InPart.Enabled = True
            bRemove_InPart.Enabled = True

            ' With 3 rows: index 0 gives up off and down on; index 2 gives down off and up on;
            ' index 1 gives both on. With a single row, index 0 matches first and RowCount > 1 is
            ' False, so both are off.
            Dim rowIndex = gvIN_PART.CurrentRow.Index
            If rowIndex = 0 Then
                bUp_InPart.Enabled = False
                bDown_InPart.Enabled = gvIN_PART.RowCount > 1
            ElseIf rowIndex = gvIN_PART.RowCount - 1 Then
                bDown_InPart.Enabled = False
                bUp_InPart.Enabled = gvIN_PART.RowCount > 1
            Else
                bUp_InPart.Enabled = True
                bDown_InPart.Enabled = True
            End If

            gbMainInPart.Enabled = True
            ' Row 0 again, so these fields show the first participant whichever row is selected.
            txtD101.Text = gvIN_PART.Item("D101", 0).Value.ToString
            txtD102.Text = gvIN_PART.Item("D102", 0).Value.ToString
            txtD103.Text = gvIN_PART.Item("D103", 0).Value.ToString
        End If

    End Sub
    Private Sub gvIN_PART_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles gvIN_PART.CellDoubleClick
        ' A double-click with no current row is ignored; otherwise it behaves like the edit
        ' button.
        If gvIN_PART.CurrentRow Is Nothing Then Exit Sub
        Using FrmInPart As New FrmXmlDoc_InPart(Action.Update, gvIN_PART, False)
            FrmInPart.ShowDialog()
        End Using
        gvIN_PART.Focus()
    End Sub


#End Region

#Region "Сведения о переводах"
    Private Sub bAdd_PsPerevod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bAdd_PsPerevod.Click

        Using FrmPerevod As New FrmXmlDoc_PsPerevod(Action.None, gvPS_PEREVOD)
            FrmPerevod.ShowDialog()
        End Using
        gvPS_PEREVOD.Focus()

    End Sub
    Private Sub bEdit_PsPerevod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bEdit_PsPerevod.Click

        Using FrmPerevod As New FrmXmlDoc_PsPerevod(Action.Update, gvPS_PEREVOD)
            FrmPerevod.ShowDialog()
        End Using
        gvPS_PEREVOD.Focus()

    End Sub

    Private Sub bRemove_PsPerevod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bRemove_PsPerevod.Click
        gvPS_PEREVOD.RemoveCurrentRow()
        gvPS_PEREVOD.Focus()
    End Sub
    Private Sub bUp_PsPerevod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bUp_PsPerevod.Click
        gvPS_PEREVOD.RowUp(gvPS_PEREVOD.CurrentRow.Index)
        gvPS_PEREVOD.Focus()
    End Sub
    Private Sub bDown_PsPerevod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bDown_PsPerevod.Click
        gvPS_PEREVOD.RowDown(gvPS_PEREVOD.CurrentRow.Index)
        gvPS_PEREVOD.Focus()
    End Sub

    Private Sub gvPS_PEREVOD_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvPS_PEREVOD.CurrentCellChanged
        If gvPS_PEREVOD.CurrentRow Is Nothing Then
            bEdit_PsPerevod.Enabled = False
            bRemove_PsPerevod.Enabled = False
            bUp_PsPerevod.Enabled = False
            bDown_PsPerevod.Enabled = False
        Else
            bEdit_PsPerevod.Enabled = True
            bRemove_PsPerevod.Enabled = True
            ' Same rule as the participant grid. Case 0 is tested before RowCount - 1, so a single
            ' row lands in Case 0 and both move buttons end up disabled.
            Select Case gvPS_PEREVOD.CurrentRow.Index
                Case 0
                    bUp_PsPerevod.Enabled = False
                    bDown_PsPerevod.Enabled = gvPS_PEREVOD.RowCount > 1
                Case gvPS_PEREVOD.RowCount - 1
                    bDown_PsPerevod.Enabled = False
                    bUp_PsPerevod.Enabled = gvPS_PEREVOD.RowCount > 1
                Case Else
                    bUp_PsPerevod.Enabled = True
                    bDown_PsPerevod.Enabled = True
            End Select
        End If
    End Sub
    Private Sub gvPS_PEREVOD_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles gvPS_PEREVOD.CellDoubleClick
        If gvPS_PEREVOD Is Nothing Then Exit Sub
        ' A double-click opens the editor in Update mode, the same as bEdit_PsPerevod.
        Using FrmPerevod As New FrmXmlDoc_PsPerevod(Action.Update, gvPS_PEREVOD)
            FrmPerevod.ShowDialog()
        End Using
        gvPS_PEREVOD.Focus()
    End Sub

#End Region

#Region "Сведения о переводах"
    ''' <summary>
    ''' The modifications list has add, edit and remove but no reordering, so its CurrentCellChanged
    ''' handler toggles only edit and remove.
    ''' </summary>
    Private Sub bAdd_PsMod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bAdd_PsMod.Click
        Using FrmForm As New FrmXmlDoc_PsMod(Action.None, gvPS_MOD)
            FrmForm.ShowDialog()
        End Using
        gvPS_MOD.Focus()
    End Sub
    Private Sub bEdit_PsMod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bEdit_PsMod.Click
        Using FrmForm As New FrmXmlDoc_PsMod(Action.Update, gvPS_MOD)
            FrmForm.ShowDialog()
        End Using
        gvPS_MOD.Focus()
    End Sub

    Private Sub bRemove_PsMod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bRemove_PsMod.Click
        gvPS_MOD.RemoveCurrentRow()
        gvPS_MOD.Focus()
    End Sub

    Private Sub gvPS_MOD_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvPS_MOD.CurrentCellChanged
        If gvPS_MOD.CurrentRow Is Nothing Then
            bEdit_PsMod.Enabled = False
            bRemove_PsMod.Enabled = False
        Else
            bEdit_PsMod.Enabled = True
            bRemove_PsMod.Enabled = True
        End If
    End Sub
    Private Sub gvPS_MOD_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles gvPS_MOD.CellDoubleClick
        If gvPS_MOD Is Nothing Then Exit Sub
        Using FrmForm As New FrmXmlDoc_PsMod(Action.Update, gvPS_MOD)
            FrmForm.ShowDialog()
        End Using
        gvPS_MOD.Focus()
    End Sub

#End Region

#Region "Что открывать в зависимости от выбранного  С3.8"
    ''' <summary>
    ''' Tag holds the previously selected index. Before the pages are rebuilt, the tab active under
    ''' that old index is stored in currentTabs, and afterwards the tab remembered for the new index
    ''' is restored. For example, at index 1 with tabDogovor active, switching to 2 stores
    ''' currentTabs(1)=tabDogovor and shows only tabOplata. Switching back to 1 re-adds the 14 pages
    ''' and selects tabDogovor.
    ''' </summary>
    Private Sub cbR1234_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cbR12345.SelectedIndexChanged
        Dim x As ComboBox = CType(sender, ComboBox)
        If Not x.Tag Is Nothing Then
            'пока мы не поменяем вид заявки, будем «запоминать» каждой вкладке, какой - были активными
            If x.Tag = x.SelectedIndex Then Exit Sub
            'Сохраняем ту вкладку, которую владелец задачи открыл
            If currentTabs.ContainsKey(x.Tag) Then
                ' An existing entry is overwritten, so only the latest active tab per index is
                ' kept.
                currentTabs.Item(x.Tag) = tabs.SelectedTab
            Else
                currentTabs.Add(x.Tag, tabs.SelectedTab)
            End If
            ' Tag is updated before the rebuild so the next change saves against this index.
            x.Tag = x.SelectedIndex
        End If


        ' SuspendLayout and ResumeLayout(False) wrap the clear-and-add so the control does not
        ' re-lay out after each page change. Clear only detaches the pages; the TabPage fields
        ' stay and are added again later.
        tabs.SuspendLayout()
        tabs.TabPages.Clear()
        ' Indices 0–5 map to page sets; any other index, such as -1 with nothing selected, leaves
        ' the tab control empty.
        Select Case CType(sender, ComboBox).SelectedIndex
            Case 0
                tabs.TabPages.Add(tabPS_7)
            Case 1
                tabs.TabPages.AddRange(New TabPage() _
                                           {tabResident, tabInPart, tabDogovor, tabTransh, tabPsPerevod, tabPsMod,
                                            tabPasport0, tab71_72, tab73, tab81_82, tab83_84, tab85, tabP_Resident,
                                            tabPsThirdParty})
            Case 2
                tabs.TabPages.Add(tabOplata)
            Case 3
                tabs.TabPages.Add(tabSprConfirm)
            Case 4
                tabs.TabPages.Add(tabR_IV)
            Case 5
                tabs.TabPages.AddRange(New TabPage() {tabR_V_I, tabR_V_II})
        End Select

        ' On the first call Tag is Nothing, so nothing is stored or restored; the index is only
        ' recorded. Later calls select the remembered tab if one exists for the new index.
        If x.Tag Is Nothing Then
            x.Tag = x.SelectedIndex
        ElseIf currentTabs.ContainsKey(x.SelectedIndex) Then
            tabs.SelectedTab = currentTabs.Item(x.SelectedIndex)
        End If
        tabs.ResumeLayout(False)
    End Sub
#End Region

    Private Sub cbD107_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbD107.TextChanged
        ' Only typing while the combo has focus updates txtD106, so text set from code (for
        ' example while loading) does not overwrite it.
        If Not cbD107.Focused Then Exit Sub
        Dim D108 As String = ""
        ' A return of 0 puts the text left in D108 by the call into txtD106; any other return
        ' clears the field.
        If VK.VALW_GetName(cbD107.Text.Trim, D108) = 0 Then
            txtD106.Text = D108
        Else
            txtD106.Text = ""
        End If
    End Sub


End Class
