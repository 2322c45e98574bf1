' Handles keyboard, focus and selection events for the FrmPDD form and runs one stored-procedure
' date check. Most KeyPress handlers mark the Enter character as handled, so the control does not
' process it. The paired KeyDown handlers move focus to a fixed next control or to the next tab
' stop. Date and sum boxes clear their selection on focus, are filtered while typing and are
' reformatted on leave through FiltrInputDate/FormatInputDate and FiltrInputSum/FormatInputSum.
' The selected index of cmbPRIZ_138 drives TunerFields138I, which enables fields, sets captions,
' refills cmbPS and the KODD list and reselects a stored PS id; chkKOR, cmbPRIZ_POST and tbN_KONTR
' then further enable or clear dependent fields.
Imports System.ComponentModel.DataObjectAttribute
Imports System.Windows.Forms
Imports System.Data.SqlClient          '- библиотека функиций работы с базой 
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports DocumentFormat.OpenXml.Office.CoverPageProps

Imports BCCAS
Imports BCCAS.Data
Imports System.Globalization.NumberStyles

Partial Public Class FrmPDD
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs CHECK_D_OZHID_D_END for the current bank, resident and either the PS id or the contract
    ''' id/npp, together with the tbD_OZHID date. It writes the returned D_END into the ByRef sD_END
    ''' as "dd.MM.yyyy", or "" when it is NULL, and then maps RC to the result. sD_END is set before
    ''' RC is examined, so it holds the returned date even when the function returns False for RC
    ''' 100. If an exception comes before that point, sD_END keeps the caller's value.
    ''' </summary>
    Private Function Check_D_OZHID_D_END(ByRef sD_END As String) As Boolean
        '12.07.2024 - проверка возможности ввода даты проведения операции в заданном периоде
        Dim DS_CHECK_D_OZHID_D_END As New DataSet
        ' This default stands for any RC value other than 10 and 100, because the Select Case
        ' below has no Case Else.
        Check_D_OZHID_D_END = True
        Try
            Dim current_STRING As String
            Dim current_PS_ID As String
            Dim current_DOG_ID As String
            Dim current_DOG_NPP As String
            ' Only one identity is sent to the procedure. With no stored PS id (0), @PS_ID gets
            ' the SQL literal NULL and the contract id/npp are used. Otherwise the PS id is sent
            ' and both contract parameters are NULL. For example, gCurID_PS_ID_Saved = 57 gives
            ' "@PS_ID = 57, @DOG_ID = NULL, @DOG_NPP = NULL".
            If gCurID_PS_ID_Saved = 0 Then
                current_PS_ID = "NULL"
                current_DOG_ID = _dog_id.ToString
                current_DOG_NPP = _dog_npp.ToString
            Else
                current_PS_ID = gCurID_PS_ID_Saved.ToString
                current_DOG_ID = "NULL"
                current_DOG_NPP = "NULL"
            End If

            ' The ids are put into the text unquoted, and the date goes through
            ' Common.FormatDateForSQL on the trimmed tbD_OZHID text. @D_END and @RC are passed as
            ' NULL and 0, and the outputs are read back from the first row of the returned result
            ' set, not from output parameters.
            current_STRING = "EXECUTE CHECK_D_OZHID_D_END " _
                & " @BANK_ID	   = " + Current.Bank.ID.ToString + ", " _
                & " @RESIDENT_ID  = " + _resident_id.ToString + ", " _
                & " @PS_ID        = " + current_PS_ID + ", " _
                & " @DOG_ID       = " + current_DOG_ID + ", " _
                & " @DOG_NPP      = " + current_DOG_NPP + ", " _
                & " @D_OZHID      = " + Common.FormatDateForSQL(tbD_OZHID.Text.Trim) + ", " _
                & " @D_END        = NULL " _
                & " ,  @RC           = 0"


            ' The command timeout is taken from the shared gCommandTimeout, so a slow procedure
            ' fails by the same rule as other queries that use that setting.
            Dim sqlAdapter As New SqlDataAdapter(current_STRING, gConString)
            sqlAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            sqlAdapter.Fill(DS_CHECK_D_OZHID_D_END)

            ' If the procedure returns no table or no row, Tables(0)/Rows(0) throws, and the Catch
            ' block below reports the error and returns False.
            If IsDBNull(DS_CHECK_D_OZHID_D_END.Tables(0).Rows(0)("D_END")) Then
                sD_END = ""
            Else
                ' For example, a returned date of 31 December 2024 becomes "31.12.2024".
                sD_END = Microsoft.VisualBasic.Strings.Format(DS_CHECK_D_OZHID_D_END.Tables(0).Rows(0)("D_END"), "dd.MM.yyyy")
            End If

            ' RC 0 passes. RC 10 fails with a message that the contract and PS identifiers are
            ' missing. RC 100 fails without a message, so the caller decides how to tell the user,
            ' possibly using sD_END.
            Select Case CInt(DS_CHECK_D_OZHID_D_END.Tables(0).Rows(0)("RC"))
                Case 0
                    Check_D_OZHID_D_END = True
                Case 10
                    Check_D_OZHID_D_END = False
                    Common.MsgError("Не указаны идентификаторы договора и УК.", Me.Text)
                Case 100
                    Check_D_OZHID_D_END = False
            End Select

        Catch ex As Exception
            Check_D_OZHID_D_END = False
            ' The message includes ex.ToString, so the user sees the full exception text and stack
            ' trace, not just the message.
            Common.MsgError("Ошибка при выполнении процедуры CHECK_D_OZHID_D_END." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' Runs on both success and failure, so the shared connection object is closed after
            ' every check.
            gConString.Close()
        End Try

    End Function

    Private Sub tbD_DOC_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbD_DOC.KeyPress
        ' Marking Enter as handled stops the text box from processing the character. Focus moves
        ' happen in the KeyDown handlers, not here.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub


    Private Sub cmbDIRECTION_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDIRECTION.SelectedIndexChanged

    End Sub

    Private Sub tbN_GTD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_GTD.TextChanged

    End Sub

    Private Sub tbN_GTD_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbN_GTD.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbSUMP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbSUMP.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbSUMK_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbSUMK.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, unlike its neighbours, so it receives events only where
    ''' it is attached with AddHandler.
    ''' </summary>
    Private Sub tbKKURS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' tbN_KOR and tbD_IZM_FOR_KOR are enabled only when a cmbPRIZ_138 item above index 0 is chosen
    ''' and the box is checked. TunerFields138I applies the same test, so the same state results
    ''' whichever of the two controls changes last.
    ''' </summary>
    Private Sub chkKOR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkKOR.CheckedChanged
        '16.07.2024
        If cmbPRIZ_138.SelectedIndex > 0 And chkKOR.Checked Then
            tbN_KOR.Enabled = True
            tbD_IZM_FOR_KOR.Enabled = True
        Else
            tbN_KOR.Enabled = False
            tbD_IZM_FOR_KOR.Enabled = False
        End If

        ' tbD_SPR_PREV is tied to index 2 alone. When it is disabled its text is cleared, so a
        ' value entered earlier does not stay in a field the user can no longer edit.
        If cmbPRIZ_138.SelectedIndex = 2 AndAlso chkKOR.Checked Then
            tbD_SPR_PREV.Enabled = True
        Else
            tbD_SPR_PREV.Enabled = False
            tbD_SPR_PREV.Text = ""
        End If

    End Sub

    Private Sub chkKOR_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkKOR.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub chkPR_NOT_CALC_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkPR_NOT_CALC.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbTYPE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTYPE.SelectedIndexChanged

    End Sub

    Private Sub cmbTYPE_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTYPE.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbTYPES_CONFIRM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTYPES_CONFIRM.SelectedIndexChanged
        ' Combo item 0 has no data row, so item i maps to row i - 1 of DS_TYPES_CONFIRM_DOC. For
        ' example, SelectedIndex 3 shows the NAME_TYPE of row 2 as the tooltip. Index 0 or -1
        ' clears the tooltip.
        If cmbTYPES_CONFIRM.SelectedIndex > 0 Then
            ToolTip.SetToolTip(cmbTYPES_CONFIRM, DS_TYPES_CONFIRM_DOC.Tables(0).Rows(cmbTYPES_CONFIRM.SelectedIndex - 1)("NAME_TYPE"))
        Else
            ToolTip.SetToolTip(cmbTYPES_CONFIRM, "")
        End If
    End Sub

    Private Sub cmbTYPES_CONFIRM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTYPES_CONFIRM.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbPrim_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPrim.TextChanged

    End Sub

    Private Sub tbPrim_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPrim.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub


    Private Sub cmbKONTR_SROK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKONTR_SROK.SelectedIndexChanged

    End Sub

    Private Sub cmbKONTR_SROK_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKONTR_SROK.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbD_KONTR_SROK_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbD_KONTR_SROK.KeyPress

    End Sub

    Private Sub tbD_PRED_BANK_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbD_PRED_BANK.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbD_PRED_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbD_PRED.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter moves focus along a fixed chain: tbD_PRED, tbD_PRED_BANK, tbD_ACCEPT, tbNPP,
    ''' tbDOLUpolnomB, cmbFIOUpolnomB, tbDOLUpolnomR1, cmbFIOUpolnomR1, tbDOLUpolnomR2 and
    ''' cmbFIOUpolnomR2, which ends on cmbPS in the TabOSNOV tab. Changing any link means editing
    ''' the KeyDown handler of the previous control.
    ''' </summary>
    Private Sub tbD_PRED_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbD_PRED_BANK.Focus()
        End If
    End Sub


    '------------- Уполномоченные лица -------------
    Private Sub tbNPP_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbNPP.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbNPP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNPP.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbDOLUpolnomB.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomB.TextChanged

    End Sub

    Private Sub tbDOLUpolnomB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbDOLUpolnomB.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbDOLUpolnomB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbFIOUpolnomB.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged
        ' The selected index is used directly as a row index into DS_UpolnomBID, so the combo
        ' items must be in the same order as the dataset rows. For example, choosing the second
        ' name copies the DOL of row 1 into tbDOLUpolnomB. With no selection (-1) the text box is
        ' left unchanged, and a NULL DOL clears it.
        Dim SI As Integer = cmbFIOUpolnomB.SelectedIndex
        If SI >= 0 Then
            If IsDBNull(DS_UpolnomBID.Tables(0).Rows(SI)("DOL")) Then
                Me.tbDOLUpolnomB.Text = ""
            Else
                Me.tbDOLUpolnomB.Text = DS_UpolnomBID.Tables(0).Rows(SI)("DOL").ToString.Trim
            End If
        End If
    End Sub

    Private Sub cmbFIOUpolnomB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomB.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbFIOUpolnomB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbDOLUpolnomR1.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged
        ' Reads DS_UpolnomRID, the same dataset that cmbFIOUpolnomR2 uses, so both R combos must
        ' list their names in that dataset's row order.
        Dim SI As Integer = cmbFIOUpolnomR1.SelectedIndex
        If SI >= 0 Then
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(SI)("DOL")) Then
                Me.tbDOLUpolnomR1.Text = ""
            Else
                Me.tbDOLUpolnomR1.Text = DS_UpolnomRID.Tables(0).Rows(SI)("DOL").ToString.Trim
            End If
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR1.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbFIOUpolnomR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbDOLUpolnomR2.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomR2.TextChanged

    End Sub

    Private Sub tbDOLUpolnomR2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbDOLUpolnomR2.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbDOLUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbFIOUpolnomR2.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
        ' Fills tbDOLUpolnomR2 from the shared DS_UpolnomRID rows by the same index-to-row rule as
        ' cmbFIOUpolnomR1.
        Dim SI As Integer = cmbFIOUpolnomR2.SelectedIndex
        If SI >= 0 Then
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(SI)("DOL")) Then
                Me.tbDOLUpolnomR2.Text = ""
            Else
                Me.tbDOLUpolnomR2.Text = DS_UpolnomRID.Tables(0).Rows(SI)("DOL").ToString.Trim
            End If
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR2.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The tab is switched before Focus is called because cmbPS is on TabOSNOV. A control
            ' on a tab page that is not selected is not visible and cannot take focus.
            Me.TabSPR_CONFIRM.SelectedTab = TabOSNOV
            Me.cmbPS.Focus()
        End If
    End Sub
    '--------------------

    Private Sub tbD_PRED_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbD_ACCEPT.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbDOLUpolnomR1.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbDOLUpolnomR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbFIOUpolnomR1.Focus()
        End If
    End Sub

    Private Sub tbD_PRED_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED.GotFocus
        ' Clearing the selection on entry keeps the date text from being fully selected, so the
        ' next keystroke does not overwrite the whole date.
        tbD_PRED.SelectionLength = 0
    End Sub

    Private Sub tbD_PRED_BANK_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.GotFocus
        tbD_PRED_BANK.SelectionLength = 0
    End Sub

    Private Sub tbD_LOAD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD.GotFocus
        tbD_LOAD.SelectionLength = 0
    End Sub

    Private Sub tbD_AUTHORISE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_AUTHORISE.GotFocus
        tbD_AUTHORISE.SelectionLength = 0
    End Sub

    Private Sub tbD_PRED_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED.LostFocus
        ' The date is reformatted when focus leaves, so the text is normalised before other code
        ' reads it; FiltrInputDate screens the input as it is typed.
        Call FormatInputDate(Me.tbD_PRED, True)
    End Sub

    Private Sub tbD_PRED_BANK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.LostFocus
        Call FormatInputDate(Me.tbD_PRED_BANK, True)
    End Sub

    Private Sub tbD_AUTHORISE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_AUTHORISE.LostFocus
        Call FormatInputDate(Me.tbD_AUTHORISE, True)
    End Sub

    Private Sub tbD_LOAD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD.LostFocus
        Call FormatInputDate(Me.tbD_LOAD, True)
    End Sub

    ''' <summary>
    ''' Sets the form up for the selected cmbPRIZ_138 index: 0, 1 or 2, with -1 and higher indexes
    ''' handled by the fallback paths. It enables or disables the dependent inputs, shows or hides
    ''' gbKOR_SPR_181, sets captions, refills the PS and KODD lists and reselects any stored PS id.
    ''' It is called each time cmbPRIZ_138 changes.
    ''' </summary>
    Private Sub TunerFields138I()
        '06,07,2024 - настройка полей в зависимости от выбранного признака формы - 9.1.1/13.4. ФЛ (138/181-И п.4) 
        '                                                                          0 - не заполняется
        '                                                                          1 - заполнение разрешено
        '26.07.2024
        cmbPRIZ_POST.Enabled = (cmbPRIZ_138.SelectedIndex > 0)
        ' These inputs, together with cmbPRIZ_POST on the line above, are enabled for any index
        ' above 0 and disabled for 0 or -1. The cmbPRIZ_POST handler can then disable tbD_OZHID
        ' again.
        tbD_OZHID.Enabled = (cmbPRIZ_138.SelectedIndex > 0)
        cmbKODS.Enabled = (cmbPRIZ_138.SelectedIndex > 0)
        cmbName_KODS.Enabled = (cmbPRIZ_138.SelectedIndex > 0)

        If cmbPRIZ_138.SelectedIndex > 0 And chkKOR.Checked Then
            tbN_KOR.Enabled = True
            tbD_IZM_FOR_KOR.Enabled = True
        Else
            tbN_KOR.Enabled = False
            tbD_IZM_FOR_KOR.Enabled = False
        End If

        ' Only index 2 shows gbKOR_SPR_181, at the fixed position (8, 173), and enables its two
        ' checkboxes. Any other index hides the group and also unchecks both boxes, so their flags
        ' are not kept while the group is hidden.
        If cmbPRIZ_138.SelectedIndex = 2 Then
            gbKOR_SPR_181.Visible = True
            gbKOR_SPR_181.Location = New Point(8, 173)
            chkPR_PROC_PLAT.Enabled = True
            chkPR_NEVOZVR.Enabled = True
        Else
            gbKOR_SPR_181.Visible = False
            chkPR_PROC_PLAT.Enabled = False
            chkPR_NEVOZVR.Enabled = False

            chkPR_PROC_PLAT.Checked = False
            chkPR_NEVOZVR.Checked = False
        End If

        ' Index 0 uses the customs declaration caption; every other index, including -1, shows
        ' "Номер ПД".
        If cmbPRIZ_138.SelectedIndex = 0 Then
            lbN_GTD.Text = "Номер таможенной декларации"
        Else
            lbN_GTD.Text = "Номер ПД"
        End If
        ' Case Else covers -1 and any index above 2. In that case only gbSPRInfo's caption
        ' changes, and Label48/Label45 keep whatever text they had before.
        Select Case cmbPRIZ_138.SelectedIndex
            Case 0
                gbSPRInfo.Text = "Справка о ПД, оформленная в соответствии с 258-П"
                Label48.Text = "Оформление на основании 138-И пункта 9.1.1"
                Label45.Text = "Оформление на основании 138-И пункта 13.4"
            Case 1
                gbSPRInfo.Text = "Справка о ПД, оформленная в соответствии с 138-И"
                Label48.Text = "Оформление на основании 138-И пункта 9.1.1"
                Label45.Text = "Оформление на основании 138-И пункта 13.4"
            Case 2
                gbSPRInfo.Text = "Справка о ПД, оформленная в соответствии с 181-И"
                Label48.Text = "Оформление на основании 181-И пункта 8.1.1"
                Label45.Text = "Оформление на основании 181-И пункта 11.3"
            Case Else
                gbSPRInfo.Text = "Справка о ПД"
        End Select

        ' The PS list is refilled before the stored PS id is selected again, so the selection
        ' applies to the freshly loaded items.
        FillcmbPS()
        If gCurID_PS_ID_Saved > 0 Then
            Call SetPS(gCurID_PS_ID_Saved)
        End If

        Call FillCmbKODD()

        ' For index 0, cmbTYPE is enabled when the 20th character (zero-based position 19) of the
        ' trimmed cmbPS text is "9". When cmbPS is empty, it is enabled instead when strVID_KONTR
        ' equals "9". This branch only ever enables the control and leaves it as it was otherwise.
        If cmbPRIZ_138.SelectedIndex = 0 Then
            If cmbPS.Text.Trim.Trim.Length > 0 Then
                If cmbPS.Text.Trim.Substring(19, 1) = "9" Then
                    cmbTYPE.Enabled = True
                End If
            End If

            If cmbPS.Text.Trim.Trim.Length = 0 And strVID_KONTR.Length > 0 Then
                If strVID_KONTR = "9" Then
                    cmbTYPE.Enabled = True
                End If
            End If
        Else
            ' Other indexes clear the type choice and lock the combo, so no type value stays in
            ' force.
            cmbTYPE.SelectedIndex = -1
            cmbTYPE.Enabled = False
        End If

        ' This runs after the gCurID_PS_ID_Saved reselect, so when both ids are set, _ps_id
        ' decides the final cmbPS selection. The cmbTYPE test above has already read the cmbPS
        ' text as it stood before this call.
        If _ps_id > 0 Then
            Call SetPS(_ps_id)
        End If

    End Sub

    Private Sub cmbKODS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.chkKOR.Focus()
        End If
    End Sub

    Private Sub cmbKODS_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODS.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbKODS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.LostFocus
        Call Enabled_gb168T()
    End Sub

    Private Sub cmbKODS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODS.SelectedIndexChanged
        ' cmbKODS and cmbName_KODS mirror each other by index, so both lists must be in the same
        ' order. The echo back from cmbName_KODS does not loop, because setting an unchanged
        ' SelectedIndex raises no further SelectedIndexChanged.
        cmbName_KODS.SelectedIndex = cmbKODS.SelectedIndex
        Call Enabled_gb168T()
    End Sub


    Private Sub cmbName_KODS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbName_KODS.SelectedIndexChanged
        cmbKODS.SelectedIndex = cmbName_KODS.SelectedIndex
    End Sub

    Private Sub cmbPRIZ_138_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPRIZ_138.SelectedIndexChanged
        '06,07,2024
        Call TunerFields138I()
    End Sub

    Private Sub tbD_IZM_FOR_KOR_EnabledChanged(sender As Object, e As EventArgs) Handles tbD_IZM_FOR_KOR.EnabledChanged
        ' When EnabledChangedByForm returns True, the text is kept. Otherwise, disabling the box
        ' clears the correction date, so it does not stay in a field the user cannot edit.
        If EnabledChangedByForm() Then Exit Sub
        '22,07,2024
        If tbD_IZM_FOR_KOR.Enabled = False Then
            tbD_IZM_FOR_KOR.Text = ""
        End If
    End Sub

    Private Sub tbD_IZM_FOR_KOR_GotFocus(sender As Object, e As EventArgs) Handles tbD_IZM_FOR_KOR.GotFocus
        tbD_IZM_FOR_KOR.SelectionLength = 0
    End Sub

    Private Sub tbD_IZM_FOR_KOR_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_IZM_FOR_KOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' SelectNextControl moves forward to the next tab-stop control, including controls
            ' nested in containers, and wraps around at the end of the tab order.
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_IZM_FOR_KOR_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbD_IZM_FOR_KOR.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbD_IZM_FOR_KOR_LostFocus(sender As Object, e As EventArgs) Handles tbD_IZM_FOR_KOR.LostFocus
        Call FormatInputDate(tbD_IZM_FOR_KOR, True)
    End Sub

    Private Sub tbD_IZM_FOR_KOR_TextChanged(sender As Object, e As EventArgs) Handles tbD_IZM_FOR_KOR.TextChanged
        ' Every edit goes through FiltrInputDate, and the final format is applied by
        ' FormatInputDate when focus leaves.
        Call FiltrInputDate(tbD_IZM_FOR_KOR)
    End Sub

    Private Sub tbD_OZHID_GotFocus(sender As Object, e As EventArgs) Handles tbD_OZHID.GotFocus
        tbD_OZHID.SelectionLength = 0
    End Sub

    Private Sub tbD_OZHID_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_OZHID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbD_OZHID.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbD_OZHID_LostFocus(sender As Object, e As EventArgs) Handles tbD_OZHID.LostFocus
        Call FormatInputDate(Me.tbD_OZHID, True)
    End Sub

    Private Sub tbD_OZHID_TextChanged(sender As Object, e As EventArgs) Handles tbD_OZHID.TextChanged
        Call FiltrInputDate(Me.tbD_OZHID)
    End Sub

    Private Sub cmbKODS_Validated(sender As Object, e As EventArgs) Handles cmbKODS.Validated
        ' Empty text means no country, so the name combo is cleared and no lookup is done.
        If Len(cmbKODS.Text.Trim) = 0 Then
            cmbName_KODS.SelectedIndex = -1
            Exit Sub
        End If

        ' The lookup uses the trimmed text with FindStringExact, so a listed code typed with
        ' surrounding spaces still matches. Setting the index raises cmbKODS_SelectedIndexChanged,
        ' which syncs the name combo and calls Enabled_gb168T.
        cmbKODS.SelectedIndex = cmbKODS.FindStringExact(cmbKODS.Text.Trim)
        If cmbKODS.SelectedIndex >= 0 Then
        Else
            ' When no item matches, the user is told and focus is returned to cmbKODS.
            Call MsgError("Код страны отсутствует в справочнике.", "Сообщение")
            cmbKODS.Focus()
            cmbName_KODS.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbPRIZ_POST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPRIZ_POST.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbPRIZ_POST_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPRIZ_POST.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbPRIZ_POST_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPRIZ_POST.SelectedIndexChanged
        ' The first character of the item text decides the state. "2" enables the expected date;
        ' any other first character, or empty text, clears and disables it. Because this handler
        ' can run after TunerFields138I, it can disable tbD_OZHID again after that method enabled
        ' it.
        If cmbPRIZ_POST.Text.Trim.Length > 0 Then
            If cmbPRIZ_POST.Text.Substring(0, 1) = "2" Then
                tbD_OZHID.Enabled = True
            Else
                tbD_OZHID.Text = ""
                tbD_OZHID.Enabled = False
            End If
        Else
            tbD_OZHID.Text = ""
            tbD_OZHID.Enabled = False
        End If

        ' The expected sums are enabled for items whose text starts with "2" or "3"; otherwise
        ' they are disabled and cleared. For example, an item starting with "3" enables both sums
        ' while the date above stays disabled and empty.
        If cmbPRIZ_POST.SelectedIndex >= 0 AndAlso (cmbPRIZ_POST.Text.Substring(0, 1) = "2" Or cmbPRIZ_POST.Text.Substring(0, 1) = "3") Then
            tbSUMP_OZHID.Enabled = True
            tbSUMK_OZHID.Enabled = True
        Else
            tbSUMP_OZHID.Enabled = False
            tbSUMK_OZHID.Enabled = False
            tbSUMP_OZHID.Text = ""
            tbSUMK_OZHID.Text = ""
        End If
    End Sub

    Private Sub tbVEKSEL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbVEKSEL.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbVEKSEL_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbVEKSEL.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbD_ACCEPT_GotFocus(sender As Object, e As EventArgs) Handles tbD_ACCEPT.GotFocus
        tbD_ACCEPT.SelectionLength = 0
    End Sub

    Private Sub tbD_ACCEPT_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_ACCEPT.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbNPP.Focus()
        End If
    End Sub

    Private Sub tbD_ACCEPT_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbD_ACCEPT.KeyPress
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub tbD_ACCEPT_LostFocus(sender As Object, e As EventArgs) Handles tbD_ACCEPT.LostFocus
        Call FormatInputDate(tbD_ACCEPT, True)
    End Sub


    ''' <summary>
    ''' Keeps the PS choice and the contract number from both being edited. If cmbPS has text, the
    ''' contract buttons are disabled. Otherwise, if tbN_KONTR has text, the PS controls are
    ''' disabled. If both are empty, all of them are enabled. For example, an empty cmbPS with
    ''' tbN_KONTR "123" disables cmbPS, BtnClrPS and btnFindPS. Each branch changes only the
    ''' controls it names, so the side that has text keeps its current state.
    ''' </summary>
    Private Sub Tuner_SELECT_PS_and_DOGOVOR()
        If cmbPS.Text.Trim.Length > 0 Then
            btnFindDogovor.Enabled = False
            BtnClrDogovor.Enabled = False
        Else
            If tbN_KONTR.Text.Trim.Length > 0 Then
                cmbPS.Enabled = False
                BtnClrPS.Enabled = False
                btnFindPS.Enabled = False
            Else
                btnFindDogovor.Enabled = True
                BtnClrDogovor.Enabled = True
                cmbPS.Enabled = True
                BtnClrPS.Enabled = True
                btnFindPS.Enabled = True
            End If
        End If
    End Sub

    Private Sub tbN_KONTR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_KONTR.TextChanged
        Call Tuner_SELECT_PS_and_DOGOVOR()
    End Sub

    Private Sub tbSUMP_OZHID_GotFocus(sender As Object, e As EventArgs) Handles tbSUMP_OZHID.GotFocus
        tbSUMP_OZHID.SelectionLength = 0
    End Sub

    Private Sub tbSUMP_OZHID_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUMP_OZHID.KeyDown
        ' Enter goes to the currency combo when it is enabled; otherwise it skips straight to
        ' tbSUMK.
        If e.KeyCode = Keys.Enter Then
            If cmbVALK.Enabled Then
                cmbVALK.Focus()
            Else
                tbSUMK.Focus()
            End If
        End If
    End Sub

    Private Sub tbSUMP_OZHID_TextChanged(sender As Object, e As EventArgs) Handles tbSUMP_OZHID.TextChanged
        ' Input is screened by FiltrInputSum while typing and formatted by FormatInputSum, with
        ' argument 16, when focus leaves.
        Call FiltrInputSum(tbSUMP_OZHID)
    End Sub

    Private Sub tbSUMP_OZHID_LostFocus(sender As Object, e As EventArgs) Handles tbSUMP_OZHID.LostFocus
        Call FormatInputSum(tbSUMP_OZHID, 16)
    End Sub

    Private Sub tbSUMK_OZHID_GotFocus(sender As Object, e As EventArgs) Handles tbSUMK_OZHID.GotFocus
        tbSUMK_OZHID.SelectionLength = 0
    End Sub

    Private Sub tbSUMK_OZHID_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUMK_OZHID.KeyDown
        ' Unlike tbSUMP_OZHID, this box does not name a target and relies on the form's tab order
        ' for the next field.
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
End Class
