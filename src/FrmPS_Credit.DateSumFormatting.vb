' Keeps the credit form's edit controls in step with the current rows of gridGRAF_VOZVR and
' gridZAIM, and checks and formats typed dates and sums. Data flows one way, from a grid cell into
' a text box or combo. Paired code/name combos stay aligned by copying SelectedIndex in both
' directions. Pressing Enter is split between two handlers: KeyDown moves focus along a fixed
' chain, and KeyPress marks Chr(13) handled so the control does not process it. When a tab is
' selected, its currency lists are refilled through PSVALWRead before its Load_ routine runs.
Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies five columns of the selected schedule row into the editors below the grid. Each
    ''' access looks up the column index by name through TSGrids.GetColNumberByName, so the columns
    ''' can be in any order. A DBNull cell blanks its text box, or sets the combo to no selection.
    ''' </summary>
    Private Sub gridGRAF_VOZVR_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridGRAF_VOZVR.CurrentCellChanged
        ' CurrentRowIndex is negative when the grid has no current row, so the handler leaves
        ' before Item is called with an invalid row.
        If gridGRAF_VOZVR.CurrentRowIndex < 0 Then Exit Sub
        If IsDBNull(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_VOZV"))) Then
            tbD_VOZV.Text = ""
        Else
            ' CDate converts the cell value and the "dd.MM.yyyy" pattern pads with leading zeros:
            ' day 5 of month 3 shows as "05.03." followed by the four-digit year.
            tbD_VOZV.Text = Format(CDate(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_VOZV"))), "dd.MM.yyyy")
        End If
        If IsDBNull(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_VOZV"))) Then
            tbSUM_VOZV.Text = ""
        Else
            ' Assigning Text raises tbSUM_VOZV.TextChanged, so FiltrInputSum runs on the grid
            ' value too. FormatInputSum runs only on LostFocus, so it is not applied here.
            tbSUM_VOZV.Text = gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_VOZV"))
        End If
        If IsDBNull(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_PROC"))) Then
            tbD_PROC.Text = ""
        Else
            tbD_PROC.Text = Format(CDate(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_PROC"))), "dd.MM.yyyy")
        End If
        If IsDBNull(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_PROC"))) Then
            tbSUM_PROC.Text = ""
        Else
            tbSUM_PROC.Text = gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_PROC"))
        End If
        If IsDBNull(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "VALK"))) Then
            cmbVALK64.SelectedIndex = -1
        Else
            ' The trimmed code must match an item exactly. If it doesn't, FindStringExact returns
            ' -1 and the combo is left empty. Either way, cmbVALK64_SelectedIndexChanged copies
            ' the resulting index to cmbNameVALK64.
            cmbVALK64.SelectedIndex = cmbVALK64.FindStringExact(Trim(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "VALK"))))
        End If
    End Sub

    ''' <summary>
    ''' Clears any selection made as the box takes focus, so the first keystroke inserts rather than
    ''' replaces the whole date.
    ''' </summary>
    Private Sub tbD_VOZV_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_VOZV.GotFocus
        tbD_VOZV.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' The Enter chain for the schedule editors runs tbD_VOZV, tbSUM_VOZV, tbD_PROC, tbSUM_PROC,
    ''' cmbVALK64, and back to tbD_VOZV, closing the loop in cmbVALK64_KeyDown.
    ''' </summary>
    Private Sub tbD_VOZV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_VOZV.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUM_VOZV.Focus()
        End If
    End Sub

    Private Sub tbSUM_VOZV_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_VOZV.GotFocus
        tbSUM_VOZV.SelectionLength = 0
    End Sub

    Private Sub tbSUM_VOZV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUM_VOZV.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_PROC.Focus()
        End If
    End Sub

    Private Sub tbD_PROC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PROC.GotFocus
        tbD_PROC.SelectionLength = 0
    End Sub

    Private Sub tbD_PROC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PROC.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUM_PROC.Focus()
        End If
    End Sub

    Private Sub tbSUM_PROC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_PROC.GotFocus
        tbSUM_PROC.SelectionLength = 0
    End Sub

    Private Sub tbSUM_PROC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUM_PROC.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbVALK64.Focus()
        End If
    End Sub


    ''' <summary>
    ''' The selected index is used directly as a row number in DS_InPartner.Tables(0). This relies
    ''' on the combo items being in the same order as that table's rows, with cmbInPartner_ID kept
    ''' at the same index. A negative index, meaning nothing is selected, clears both text boxes and
    ''' stops before any row is read.
    ''' </summary>
    Private Sub cmbInPartner_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbInPartner.SelectedIndexChanged
        cmbInPartner_ID.SelectedIndex = cmbInPartner.SelectedIndex
        Dim i As Integer = cmbInPartner.SelectedIndex
        If i < 0 Then
            tbKODSTR.Text = ""
            tbNameSTRZaim.Text = ""
            Exit Sub
        End If
        ' NAMES and KODS are each checked for DBNull separately, so a row missing one value still
        ' shows the other, trimmed.
        If IsDBNull(DS_InPartner.Tables(0).Rows(i).Item("NAMES")) Then
            tbNameSTRZaim.Text = ""
        Else
            tbNameSTRZaim.Text = Trim(DS_InPartner.Tables(0).Rows(i).Item("NAMES"))
        End If
        If IsDBNull(DS_InPartner.Tables(0).Rows(i).Item("KODS")) Then
            tbKODSTR.Text = ""
        Else
            tbKODSTR.Text = Trim(DS_InPartner.Tables(0).Rows(i).Item("KODS"))
        End If
    End Sub

    ''' <summary>
    ''' Enter on the partner combo starts the loan-tab chain: cmbVALK68, then tbSUMPZaim, then
    ''' tbSUM_PROCZaim, which returns to cmbInPartner.
    ''' </summary>
    Private Sub cmbInPartner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbInPartner.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbVALK68.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same selection clearing as the schedule boxes, so typing adds to the loaded sum instead of
    ''' overwriting it.
    ''' </summary>
    Private Sub tbSUMPZaim_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMPZaim.GotFocus
        tbSUMPZaim.SelectionLength = 0
    End Sub

    Private Sub tbSUMPZaim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMPZaim.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUM_PROCZaim.Focus()
        End If
    End Sub

    Private Sub tbSUM_PROCZaim_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_PROCZaim.GotFocus
        tbSUM_PROCZaim.SelectionLength = 0
    End Sub

    Private Sub tbSUM_PROCZaim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUM_PROCZaim.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbInPartner.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills the loan-tab editors from the selected row of gridZAIM. A negative CurrentRowIndex
    ''' means there is no row, so nothing is read.
    ''' </summary>
    Private Sub gridZAIM_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridZAIM.CurrentCellChanged
        If gridZAIM.CurrentRowIndex < 0 Then Exit Sub

        ' The partner is found by exact match of the trimmed PARTNER_ID in the ID combo. Its index
        ' then drives the visible partner combo.
        cmbInPartner_ID.SelectedIndex = cmbInPartner_ID.FindStringExact(Trim(gridZAIM.Item(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "PARTNER_ID"))))
        ' Setting cmbInPartner.SelectedIndex fires cmbInPartner_SelectedIndexChanged, which fills
        ' tbKODSTR and tbNameSTRZaim from DS_InPartner. That handler writes the same index back to
        ' cmbInPartner_ID, which leaves it unchanged.
        cmbInPartner.SelectedIndex = cmbInPartner_ID.SelectedIndex

        If IsDBNull(gridZAIM.Item(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUMP"))) Then
            tbSUMPZaim.Text = ""
        Else
            ' The raw cell value goes in, and tbSUMPZaim_TextChanged then applies FiltrInputSum to
            ' it.
            tbSUMPZaim.Text = gridZAIM.Item(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUMP"))
        End If

        If IsDBNull(gridZAIM.Item(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUM_PROC"))) Then
            tbSUM_PROCZaim.Text = ""
        Else
            tbSUM_PROCZaim.Text = gridZAIM.Item(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "SUM_PROC"))
        End If

        ' FindString matches the first item that begins with the text, unlike the exact match used
        ' for cmbVALK64. For example, a trimmed "12" selects the first entry starting with "12".
        ' The new index is copied to cmbNameVALK68 by cmbVALK68_SelectedIndexChanged.
        cmbVALK68.SelectedIndex = cmbVALK68.FindString(Trim(gridZAIM.Item(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "VALK"))))

    End Sub

    ''' <summary>
    ''' Date boxes share one pattern: FiltrInputDate on every text change, and a formatter on
    ''' LostFocus. Most use FormatInputDate with True as the second argument.
    ''' </summary>
    Private Sub tbD_KONTR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR.TextChanged
        Common.FiltrInputDate(tbD_KONTR)
    End Sub

    Private Sub tbD_KONTR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR.LostFocus
        Common.FormatInputDate(tbD_KONTR, True)
    End Sub

    Private Sub tbD_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        Common.FiltrInputDate(tbD_END)
    End Sub

    ''' <summary>
    ''' tbD_END uses FormatInputDateDateTime instead of FormatInputDate, as do tbD_VOZV and
    ''' tbD_PROC.
    ''' </summary>
    Private Sub tbD_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        Common.FormatInputDateDateTime(tbD_END)
    End Sub

    Private Sub tbD_RAZR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_RAZR.TextChanged
        Common.FiltrInputDate(tbD_RAZR)
    End Sub

    Private Sub tbD_RAZR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_RAZR.LostFocus
        Common.FormatInputDate(tbD_RAZR, True)
    End Sub

    Private Sub tbDEND_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDEND.TextChanged
        Common.FiltrInputDate(tbDEND)
    End Sub

    Private Sub tbDEND_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDEND.LostFocus
        Common.FormatInputDate(tbDEND, True)
    End Sub

    Private Sub tbD_PS_MOD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD.TextChanged
        Common.FiltrInputDate(tbD_PS_MOD)
    End Sub

    Private Sub tbD_PS_MOD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD.LostFocus
        Common.FormatInputDate(tbD_PS_MOD, True)
    End Sub

    Private Sub tbD_CLOSE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE.TextChanged
        Common.FiltrInputDate(tbD_CLOSE)
    End Sub

    Private Sub tbD_CLOSE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE.LostFocus
        Common.FormatInputDate(tbD_CLOSE, True)
    End Sub

    Private Sub tbD_PLAT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PLAT.TextChanged
        Common.FiltrInputDate(tbD_PLAT)
    End Sub

    Private Sub tbD_PLAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PLAT.LostFocus
        Common.FormatInputDate(tbD_PLAT, True)
    End Sub

    ''' <summary>
    ''' The grid handler's Text assignment also passes through this filter, in addition to typed
    ''' input.
    ''' </summary>
    Private Sub tbD_VOZV_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_VOZV.TextChanged
        Common.FiltrInputDate(tbD_VOZV)
    End Sub

    Private Sub tbD_VOZV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_VOZV.LostFocus
        Common.FormatInputDateDateTime(tbD_VOZV)
    End Sub

    Private Sub tbD_PROC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PROC.TextChanged
        Common.FiltrInputDate(tbD_PROC)
    End Sub

    Private Sub tbD_PROC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PROC.LostFocus
        Common.FormatInputDateDateTime(tbD_PROC)
    End Sub

    Private Sub tbDatePodpisiB_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiB.TextChanged
        Common.FiltrInputDate(tbDatePodpisiB)
    End Sub

    Private Sub tbDatePodpisiB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiB.LostFocus
        Common.FormatInputDate(tbDatePodpisiB, True)
    End Sub

    Private Sub tbDatePodpisiR1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR1.TextChanged
        Common.FiltrInputDate(tbDatePodpisiR1)
    End Sub

    Private Sub tbDatePodpisiR1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR1.LostFocus
        Common.FormatInputDate(tbDatePodpisiR1, True)
    End Sub

    Private Sub tbDatePodpisiR2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR2.TextChanged
        Common.FiltrInputDate(tbDatePodpisiR2)
    End Sub

    Private Sub tbDatePodpisiR2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR2.LostFocus
        Common.FormatInputDate(tbDatePodpisiR2, True)
    End Sub

    ''' <summary>
    ''' Marking the Enter character handled stops the control from acting on Chr(13) itself. Focus
    ''' moves, where any move is coded, happen in a KeyDown handler.
    ''' </summary>
    Private Sub cmbKodContract_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKodContract.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The Handles clause, not the cmb prefix in the name, binds this handler, and it is wired to
    ''' the text box tbKVALK.
    ''' </summary>
    Private Sub cmbKVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbKVALK.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Bound to the text box tbF2_R3_G10 despite the cmb prefix in the handler name.
    ''' </summary>
    Private Sub cmbF2_R3_G10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbF2_R3_G10.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbKODS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODS.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbF2_R61_G2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbF2_R61_G2.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbInPartner_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbInPartner.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbFIOUpolnomB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomB.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbFIOUpolnomR1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR1.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR2.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Sum boxes pair FiltrInputSum on change with FormatInputSum on LostFocus. tbSUMK, tbR3_G7 and
    ''' tbF2_R3_G8 pass 22 as the second argument. tbSUM_RAZR, tbF2_R62_G2, tbSUMP, tbSUM_VOZV,
    ''' tbSUM_PROC, tbF2_R67_SUM and tbSUMPZaim pass 16.
    ''' </summary>
    Private Sub tbSUMK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.TextChanged
        Common.FiltrInputSum(tbSUMK)
    End Sub

    Private Sub tbSUMK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.LostFocus
        Common.FormatInputSum(tbSUMK, 22)
    End Sub

    Private Sub tbR3_G7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbR3_G7.TextChanged
        Common.FiltrInputSum(tbR3_G7)
    End Sub

    Private Sub tbR3_G7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbR3_G7.LostFocus
        Common.FormatInputSum(tbR3_G7, 22)
    End Sub

    Private Sub tbF2_R3_G8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R3_G8.TextChanged
        Common.FiltrInputSum(tbF2_R3_G8)
    End Sub

    Private Sub tbF2_R3_G8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R3_G8.LostFocus
        Common.FormatInputSum(tbF2_R3_G8, 22)
    End Sub

    Private Sub tbSUM_RAZR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_RAZR.TextChanged
        Common.FiltrInputSum(tbSUM_RAZR)
    End Sub

    Private Sub tbSUM_RAZR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_RAZR.LostFocus
        Common.FormatInputSum(tbSUM_RAZR, 16)
    End Sub

    ''' <summary>
    ''' The tbF2_R61_G1 and tbF2_R61_G4 handlers have empty bodies. Their events stay wired, but
    ''' those boxes get no filtering or formatting.
    ''' </summary>
    Private Sub tbF2_R61_G1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R61_G1.TextChanged
    End Sub

    Private Sub tbF2_R61_G1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R61_G1.LostFocus
    End Sub

    Private Sub tbF2_R61_G4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R61_G4.TextChanged
    End Sub

    Private Sub tbF2_R61_G4_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R61_G4.LostFocus
    End Sub

    Private Sub tbF2_R62_G2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R62_G2.TextChanged
        Common.FiltrInputSum(tbF2_R62_G2)
    End Sub

    Private Sub tbF2_R62_G2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R62_G2.LostFocus
        Common.FormatInputSum(tbF2_R62_G2, 16)
    End Sub

    Private Sub tbSUMP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.TextChanged
        Common.FiltrInputSum(tbSUMP)
    End Sub

    Private Sub tbSUMP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.LostFocus
        Common.FormatInputSum(tbSUMP, 16)
    End Sub

    Private Sub tbSUM_VOZV_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_VOZV.TextChanged
        Common.FiltrInputSum(tbSUM_VOZV)
    End Sub

    Private Sub tbSUM_VOZV_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_VOZV.LostFocus
        Common.FormatInputSum(tbSUM_VOZV, 16)
    End Sub

    Private Sub tbSUM_PROC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_PROC.TextChanged
        Common.FiltrInputSum(tbSUM_PROC)
    End Sub

    Private Sub tbSUM_PROC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_PROC.LostFocus
        Common.FormatInputSum(tbSUM_PROC, 16)
    End Sub


    Private Sub tbF2_R67_SUM_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R67_SUM.TextChanged
        Common.FiltrInputSum(tbF2_R67_SUM)
    End Sub

    Private Sub tbF2_R67_SUM_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R67_SUM.LostFocus
        Common.FormatInputSum(tbF2_R67_SUM, 16)
    End Sub

    Private Sub tbSUMPZaim_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMPZaim.TextChanged
        Common.FiltrInputSum(tbSUMPZaim)
    End Sub

    Private Sub tbSUMPZaim_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMPZaim.LostFocus
        Common.FormatInputSum(tbSUMPZaim, 16)
    End Sub

    ''' <summary>
    ''' The interest field on the loan tab uses FiltrInputSumKURS and FormatInputKURS rather than
    ''' the plain sum helpers used by tbSUMPZaim.
    ''' </summary>
    Private Sub tbSUM_PROCZaim_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_PROCZaim.TextChanged
        Common.FiltrInputSumKURS(tbSUM_PROCZaim)
    End Sub

    Private Sub tbSUM_PROCZaim_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_PROCZaim.LostFocus
        Common.FormatInputKURS(tbSUM_PROCZaim)
    End Sub

    ''' <summary>
    ''' The number is filtered first, and the label text is then built from whatever the box holds.
    ''' Empty or whitespace-only text clears the label instead of calling ConvertN_PS_MOD_To_Str.
    ''' </summary>
    Private Sub tbN_PS_MOD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_MOD.TextChanged
        Common.FiltrInputNumber(tbN_PS_MOD)
        If tbN_PS_MOD.Text.Trim.Length > 0 Then
            lbN_PS_MOD.Text = Common.ConvertN_PS_MOD_To_Str(tbN_PS_MOD.Text)
            lbN_PS_MOD.Text += " - для печатной формы"
        Else
            lbN_PS_MOD.Text = ""
        End If
        ' Refresh repaints the label at once, rather than waiting for the next paint message while
        ' the user keeps typing.
        lbN_PS_MOD.Refresh()
    End Sub

    Private Sub tbF2_R61_G3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R61_G3.TextChanged

    End Sub

    Private Sub cmbSave_ContextMenuChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSave.ContextMenuChanged

    End Sub


    ''' <summary>
    ''' This handler and cmbNameVALK68_SelectedIndexChanged copy the index to each other. The echo
    ''' stops because the second assignment sets the index the combo already has.
    ''' </summary>
    Private Sub cmbVALK68_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK68.SelectedIndexChanged
        cmbNameVALK68.SelectedIndex = cmbVALK68.SelectedIndex
    End Sub

    ''' <summary>
    ''' Enter on either the code or the name combo goes to tbSUMPZaim, so both entry points continue
    ''' the same loan-tab chain.
    ''' </summary>
    Private Sub cmbVALK68_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK68.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUMPZaim.Focus()
        End If
    End Sub

    Private Sub cmbVALK68_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK68.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Runs after the currency code loses focus. Typed text that is not blank must match an item
    ''' exactly. If it doesn't, an error message is shown, focus returns to the combo, and the name
    ''' combo is emptied.
    ''' </summary>
    Private Sub cmbVALK68_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK68.Validated
        If Len(cmbVALK68.Text.Trim) <> 0 Then
            ' FindStringExact returns -1 when there is no match, so this line also clears the
            ' selection when the code is not found.
            cmbVALK68.SelectedIndex = cmbVALK68.FindStringExact(cmbVALK68.Text.Trim)
            If cmbVALK68.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в списке.", "Сообщение")
                cmbVALK68.Focus()
                cmbNameVALK68.SelectedIndex = -1
            End If
        Else
            ' Blank text leaves no currency chosen, so the name combo is cleared to match.
            cmbNameVALK68.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbNameVALK68_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALK68.SelectedIndexChanged
        cmbVALK68.SelectedIndex = cmbNameVALK68.SelectedIndex
    End Sub

    Private Sub cmbNameVALK68_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALK68.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUMPZaim.Focus()
        End If
    End Sub

    Private Sub cmbNameVALK68_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK68.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Each of the four ifs handles one tab. It runs only when that tab is selected (names compared
    ''' trimmed and upper-cased) and enabled, and then reloads the tab's currency lists and its
    ''' data.
    ''' </summary>
    Private Sub TabPS_Credit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPS_Credit.SelectedIndexChanged
        If TabPS_Credit.SelectedTab.Name.Trim.ToUpper = "TabZAIM".Trim.ToUpper And TabZAIM.Enabled = True Then
            ' Both lists are cleared before PSVALWRead refills them with _resident_id and _ps_id,
            ' so items from an earlier visit do not pile up.
            cmbVALK68.Items.Clear()
            cmbNameVALK68.Items.Clear()
            ' A return of 0 leaves the combo with no selection and no text, so an old code does
            ' not show against an empty list.
            If PSVALWRead(_resident_id, _ps_id, cmbVALK68, cmbNameVALK68) = 0 Then
                cmbVALK68.SelectedIndex = -1
                cmbVALK68.Text = ""
            End If
            ' The lists are filled before Load_ZAIM is called, so lookups into cmbVALK68 during or
            ' after loading search the current items.
            Call Load_ZAIM()
        End If

        ' Same steps for the repayment schedule tab, with cmbVALK64/cmbNameVALK64 and then
        ' Load_GRAF_VOZVR.
        If TabPS_Credit.SelectedTab.Name.Trim.ToUpper = "TabGRAF_VOZVRAT".Trim.ToUpper And TabGRAF_VOZVRAT.Enabled = True Then
            cmbVALK64.Items.Clear()
            cmbNameVALK64.Items.Clear()
            If PSVALWRead(_resident_id, _ps_id, cmbVALK64, cmbNameVALK64) = 0 Then
                cmbVALK64.SelectedIndex = -1
                cmbVALK64.Text = ""
            End If
            Call Load_GRAF_VOZVR()
        End If

        ' Same steps for the payment schedule tab, with CmbVALK63/cmbNameVALK63 and then
        ' Load_GRAF_PLAT.
        If TabPS_Credit.SelectedTab.Name.Trim.ToUpper = "TabGrafPayment".Trim.ToUpper And TabGrafPayment.Enabled = True Then
            CmbVALK63.Items.Clear()
            cmbNameVALK63.Items.Clear()
            If PSVALWRead(_resident_id, _ps_id, CmbVALK63, cmbNameVALK63) = 0 Then
                CmbVALK63.SelectedIndex = -1
                CmbVALK63.Text = ""
            End If
            Call Load_GRAF_PLAT()
        End If

        ' Same steps for the permissions tab, with cmbVALK4/cmbNameVALK4 and then Load_Razresh.
        If TabPS_Credit.SelectedTab.Name.Trim.ToUpper = "TabRazreshenia".Trim.ToUpper And TabRazreshenia.Enabled = True Then
            cmbVALK4.Items.Clear()
            cmbNameVALK4.Items.Clear()
            If PSVALWRead(_resident_id, _ps_id, cmbVALK4, cmbNameVALK4) = 0 Then
                cmbVALK4.SelectedIndex = -1
                cmbVALK4.Text = ""
            End If
            Call Load_Razresh()
        End If

    End Sub

    ''' <summary>
    ''' Copies the code combo's index to the name combo, including -1, so both show the same
    ''' currency or neither does.
    ''' </summary>
    Private Sub cmbVALK64_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK64.SelectedIndexChanged
        cmbNameVALK64.SelectedIndex = cmbVALK64.SelectedIndex
    End Sub

    ''' <summary>
    ''' Enter on the currency combo sends focus back to tbD_VOZV, closing the schedule editors'
    ''' loop.
    ''' </summary>
    Private Sub cmbVALK64_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK64.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_VOZV.Focus()
        End If
    End Sub

End Class
