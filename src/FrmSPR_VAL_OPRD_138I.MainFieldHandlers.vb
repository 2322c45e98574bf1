' Handles field-level behaviour of the currency-operation certificate form: Enter-key navigation,
' filtering and formatting of date and sum input, and keeping paired code and name combo boxes in
' step. Choosing an entry in cmbPS refills the operation-code and contract-currency lists from
' that entry's row in DS_PS. Many handlers then call SetEnabled_D_OZHID and SetEnabled_D_AVANS so
' that dependent fields follow the values just changed. Check_DATE_and_D_END and FillTabPodpisi
' run stored procedures over the shared connection Common.gConString and leave it closed when they
' finish. Fill_TabUpolnom copies person names and positions from a data row into the signature
' fields.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports ClosedXML
Imports ClosedXML.Excel
Imports ClosedXML.Excel.XLColor

Partial Public Class FrmSPR_VAL_OPRD_138I
    Inherits System.Windows.Forms.Form

    Private Function Check_DATE_and_D_END(ByRef sD_END As String, ByVal sDate As String) As Boolean

        Dim dtCheck As New DataSet
        ' This default is never reset on failure, so an exception, or an RC other than 10 or 100,
        ' still returns True.
        Check_DATE_and_D_END = True
        Dim myReturn As Int32
        Dim DB78_ID As String
        Dim DB79_ID As String
        Dim DSCH_ID As String

        Try

            ' PS_ID is read from the DS_PS row at the combo's selected index, so the combo items
            ' and the DS_PS rows must be in the same order; with no PS chosen, the literal NULL
            ' goes into the SQL text.
            If Me.cmbPS.Text.Trim.Length > 0 Then
                DB78_ID = DS_PS.Tables(0).Rows(Me.cmbPS.SelectedIndex)("PS_ID").ToString
            Else
                DB78_ID = "NULL"
            End If
            ' The contract id and number are always sent as SQL NULL, so the check relies only on
            ' the bank, the resident, the PS and the date.
            DB79_ID = "NULL"

            DSCH_ID = "NULL"

            Dim strSQL As String
            ' The call is built as plain text, with IDs inserted as they are and the date passed
            ' through Common.FormatDateForSQL. D_END and RC are read from the first row of the
            ' returned result set, not from output parameters.
            strSQL = "EXECUTE CHECK_D_OZHID_D_END " &
                          " @BANK_ID	   = " & BCCAS.Current.Bank.ID.ToString &
                          ",  @RESIDENT_ID  = " & _resident_id.ToString &
                          ",  @PS_ID        = " + DB78_ID +
                          ",  @DOG_ID       = " + DB79_ID +
                          ",  @DOG_NPP      = " + DSCH_ID +
                          ",  @D_OZHID      = " & Common.FormatDateForSQL(sDate) &
                          ",  @D_END        = NULL " &
                          ",  @RC           = 0"

            ' Fill opens the connection if it is closed and restores the state it found, so the
            ' connection is only left open here if it was already open before the call.
            With New SqlClient.SqlDataAdapter(strSQL, Common.gConString)
                .SelectCommand.CommandTimeout = Common.gCommandTimeout
                .Fill(dtCheck)
            End With

            ' Вчитываем данные о договоре в компоненты
            If IsDBNull(dtCheck.Tables(0).Rows(0)("D_END")) Then
                sD_END = ""
            Else
                ' A non-NULL D_END is formatted as day, month and four-digit year separated by
                ' dots; a NULL gives an empty string.
                sD_END = Format(dtCheck.Tables(0).Rows(0)("D_END"), "dd.MM.yyyy")
            End If


            ' This needs at least one result row; an empty result throws on Rows(0) and ends up in
            ' the Catch below.
            myReturn = dtCheck.Tables(0).Rows(0)("RC")

            Select Case myReturn

                Case 0
                    Check_DATE_and_D_END = True

                Case 10
                    Check_DATE_and_D_END = False
                    Common.MsgError("Не указаны идентификаторы договора и ПС.", Me.Text)

                Case 100
                    Check_DATE_and_D_END = False

            End Select

        Catch exp As Exception
            Common.MsgError("Ошибка при выполнении процедуры Check_DATE_and_D_END." & Chr(13) & Chr(10) & exp.ToString, Me.Text)
        Finally
            ' Runs on success and on failure, so the shared connection is closed for later callers
            ' even if it was open before this function ran.
            If Common.gConString.State = ConnectionState.Open Then Common.gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns the NAMEOP description for an operation code, or an empty string. FindStringExact
    ''' ignores case, and the matched item's index is used directly as a DS_KODOP row index, so the
    ''' items and the rows must share one order.
    ''' </summary>
    Private Function KodopName(ByVal pKOD As String) As String
        Dim indx As Integer

        KodopName = ""

        indx = Me.cmbKODOP.FindStringExact(pKOD)
        If indx >= 0 Then
            KodopName = DS_KODOP.Tables(0).Rows(indx)("NAMEOP").ToString.Trim
        End If

    End Function

    ''' <summary>
    ''' Input is filtered on each change; normalising happens separately in LostFocus through
    ''' FormatInputDate.
    ''' </summary>
    Private Sub tbD_PRED_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED.TextChanged
        Common.FiltrInputDate(Me.tbD_PRED)
    End Sub

    Private Sub tbD_PRED_LostFocus(sender As Object, e As EventArgs) Handles tbD_PRED.LostFocus
        Common.FormatInputDate(Me.tbD_PRED)
        ' The availability of the advance date depends on this date, so it is recomputed after the
        ' text has been formatted.
        SetEnabled_D_AVANS()
    End Sub

    ''' <summary>
    ''' Enter (key code 13) follows a fixed path here, to tbD_PRED and then to tbD_PRED_BANK,
    ''' whatever the tab order is.
    ''' </summary>
    Private Sub tbNumberSpravki_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNumberSpravki.KeyDown
        If e.KeyCode = 13 Then
            Me.tbD_PRED.Focus()
        End If
    End Sub

    Private Sub tbD_PRED_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PRED.KeyDown
        If e.KeyCode = 13 Then
            Me.tbD_PRED_BANK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves to the next tab stop, stepping into nested containers and wrapping at the end;
    ''' setting Handled stops the control's own processing of the key.
    ''' </summary>
    Private Sub tbNPP_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNPP.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbN_UVED_LostFocus(sender As Object, e As EventArgs) Handles tbN_UVED.LostFocus
        Me.tbN_UVED.SelectionLength = 0
    End Sub

    Private Sub tbN_UVED_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_UVED.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' cmbKODS_IN_BANK is skipped when it is disabled, because a disabled control cannot take
    ''' focus.
    ''' </summary>
    Private Sub cmbNumSchet_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbNumSchet.KeyDown
        If e.KeyCode = 13 Then
            If Me.cmbKODS_IN_BANK.Enabled = True Then
                Me.cmbKODS_IN_BANK.Focus()
            Else
                Me.tbNPP.Focus()
            End If
        End If
    End Sub

    Private Sub tbD_SPR_GotFocus(sender As Object, e As EventArgs) Handles tbD_SPR.GotFocus
        Me.tbD_SPR.SelectionLength = 0
    End Sub

    Private Sub tbD_SPR_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_SPR.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbDIRECTION_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbDIRECTION.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODOP_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbKODOP.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbVALP_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbVALP.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbSUMP_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUMP.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub


    ''' <summary>
    ''' Owner-draws the PS list. Rows whose PRIZ_NOT_USE is not NULL are drawn gray and the rest
    ''' black, while the highlighted row of the open list is drawn white over the selection
    ''' background. Index -1 draws nothing.
    ''' </summary>
    Private Sub cmbPS_DrawItem(sender As Object, e As DrawItemEventArgs) Handles cmbPS.DrawItem
        If e.Index > -1 Then
            ' The background is painted only while the list is open, so the closed edit area keeps
            ' the text drawn on the control's own background.
            If Me.cmbPS.DroppedDown Then e.DrawBackground()

            Dim br As Brush = Nothing
            If (e.State And DrawItemState.Selected) And Me.cmbPS.DroppedDown Then
                br = New SolidBrush(Color.White)
            Else
                ' The row is taken from DS_PS by item index, the same ordering rule as in
                ' Check_DATE_and_D_END.
                If IsDBNull(DS_PS.Tables(0).Rows(e.Index)("PRIZ_NOT_USE")) Then
                    br = New SolidBrush(Color.Black)
                Else
                    br = New SolidBrush(Color.Gray)
                End If
            End If
            e.Graphics.DrawString(Me.cmbPS.Items(e.Index).ToString(), Me.cmbPS.Font, br, e.Bounds.X, e.Bounds.Y + 1)
            ' A new brush is created for each drawn item, so it is disposed here each time.
            br.Dispose()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbSUMK_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' KeyDown has already acted on Enter, so the matching carriage-return character is swallowed
    ''' here and in the KeyPress handlers below.
    ''' </summary>
    Private Sub FrmSPR_VAL_OPRD_138I_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbNumSchet_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbNumSchet.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbDIRECTION_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbDIRECTION.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbKODOP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbKODOP.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbVALP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbVALP.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbNameVALP_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbNameVALP.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbNameVALP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbNameVALP.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbPS_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbPS.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Typing a code without picking it from the list raises no SelectedIndexChanged, so this
    ''' repeats that handler's refresh of the description and the dependent fields.
    ''' </summary>
    Private Sub cmbKODOP_Validated(sender As Object, e As EventArgs) Handles cmbKODOP.Validated
        If Me.cmbKODOP.Text.Trim.Length > 0 Then
            Me.tbKODOP.Text = KodopName(Me.cmbKODOP.Text.Trim)
        Else
            Me.tbKODOP.Text = ""
        End If
        If Me.cmbKODOP.Text.Trim.Length <= 0 Then Me.ToolTipKODOP.SetToolTip(Me.cmbKODOP, "")
        SetEnabled_D_OZHID()
        SetEnabled_D_AVANS()

    End Sub

    ''' <summary>
    ''' On leaving the box, typed text becomes a selection through an exact, case-insensitive match;
    ''' no match gives index -1. Empty text leaves the selection untouched.
    ''' </summary>
    Private Sub cmbKODOP_LostFocus(sender As Object, e As EventArgs) Handles cmbKODOP.LostFocus
        Me.cmbKODOP.SelectionLength = 0
        If Len(Me.cmbKODOP.Text.Trim) = 0 Then
            Exit Sub
        End If
        Me.cmbKODOP.SelectedIndex = Me.cmbKODOP.FindStringExact(Me.cmbKODOP.Text.Trim)

    End Sub

    ''' <summary>
    ''' The code and name combos mirror each other's index. Assigning an index equal to the current
    ''' one raises no further event, which stops the two handlers calling each other endlessly. Both
    ''' lists must hold matching entries in the same order.
    ''' </summary>
    Private Sub cmbVALP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVALP.SelectedIndexChanged
        Me.cmbNameVALP.SelectedIndex = Me.cmbVALP.SelectedIndex
    End Sub

    Private Sub cmbNameVALP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNameVALP.SelectedIndexChanged
        Me.cmbVALP.SelectedIndex = Me.cmbNameVALP.SelectedIndex
    End Sub

    ''' <summary>
    ''' A non-empty payment currency code must match a list item exactly. If it does not, the error
    ''' is shown, focus goes back and the name combo is cleared; an empty code clears the name.
    ''' </summary>
    Private Sub cmbVALP_Validated(sender As Object, e As EventArgs) Handles cmbVALP.Validated
        If Len(Me.cmbVALP.Text.Trim) <> 0 Then
            Me.cmbVALP.SelectedIndex = Me.cmbVALP.FindStringExact(Me.cmbVALP.Text.Trim)
            If Me.cmbVALP.SelectedIndex < 0 Then
                Common.MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                Me.cmbVALP.Focus()
                Me.cmbNameVALP.SelectedIndex = -1
                Exit Sub
            End If
        Else
            Me.cmbNameVALP.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the fields that depend on the PS. With a PS chosen, the operation codes and
    ''' contract currencies are reloaded for it, the currency is preset from the row's KVALK and
    ''' NAMEV, and the contract number and date are cleared and locked. With none chosen, the
    ''' general lists are loaded and the contract fields are unlocked.
    ''' </summary>
    Private Sub cmbPS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPS.SelectedIndexChanged
        Dim indexPS As Integer
        Dim DATE_ As String = ""

        ' The date given to VK.DefProvDate is tbD_PRED when filled, otherwise tbD_SPR. Both IIf
        ' branches are evaluated, which is harmless here because both are plain text reads.
        DATE_ = VK.DefProvDate(1, CStr(IIf(Me.tbD_PRED.Text.Trim.Length > 0, Me.tbD_PRED.Text.Trim, Me.tbD_SPR.Text.Trim)))

        indexPS = Me.cmbPS.SelectedIndex
        If indexPS >= 0 Then
            Me.cmbKODOP.Items.Clear()
            DS_KODOP.Clear()
            ' Substring(19, 1) is the 20th character of the PS item text, so the item text must
            ' have at least 20 characters; the branch with no PS passes "0" in its place.
            If VK.Read_VIDOP_DS_2(Me.cmbKODOP, DS_KODOP, CStr(Me.cmbPS.Text.Substring(19, 1)), DATE_) = 0 Then
                Me.cmbKODOP.SelectedIndex = -1
            End If

            Me.btnTuningKODOP.Enabled = True
            Me.cmbVALK.Items.Clear() : Me.cmbNameVALK.Items.Clear()
            VK.PSVALWRead(Me._resident_id, Convert.ToInt32(DS_PS.Tables(0).Rows(indexPS)("PS_ID")), Me.cmbVALK, Me.cmbNameVALK)
            If IsDBNull(DS_PS.Tables(0).Rows(indexPS)("KVALK")) Then
                Me.cmbVALK.SelectedIndex = -1
            Else
                ' The code is set through Text, so the currency combos' own handlers decide
                ' whether it lines up with a list item.
                Me.cmbVALK.Text = DS_PS.Tables(0).Rows(indexPS)("KVALK").ToString.Trim
            End If
            If IsDBNull(DS_PS.Tables(0).Rows(indexPS)("NAMEV")) Then
                Me.cmbNameVALK.Text = ""
            Else
                Me.cmbNameVALK.Text = DS_PS.Tables(0).Rows(indexPS)("NAMEV").ToString.Trim
            End If
            ' These fields are re-enabled only in the no-PS branch below.
            Me.tbN_DOG.Text = ""
            Me.tbD_DOG.Text = ""
            Me.tbN_DOG.Enabled = False
            Me.tbD_DOG.Enabled = False
        Else
            Me.cmbKODOP.Items.Clear() : DS_KODOP.Clear()
            If VK.Read_VIDOP_DS_2(Me.cmbKODOP, DS_KODOP, "0", DATE_) = 0 Then
                Me.cmbKODOP.SelectedIndex = -1
            End If
            Me.btnTuningKODOP.Enabled = False
            Me.cmbVALK.SelectedIndex = -1
            Me.cmbVALK.Items.Clear() : Me.cmbNameVALK.Items.Clear()
            If VK.VALWRead_For_2(Me.cmbVALK, Me.cmbNameVALK) = 0 Then
                Me.cmbVALK.Text = ""
                Me.cmbNameVALK.Text = ""
            End If
            Me.tbN_DOG.Enabled = True
            Me.tbD_DOG.Enabled = True
        End If
        ' Both branches end here, so the enabled state of the dependent dates always reflects the
        ' new PS.
        SetEnabled_D_OZHID()
        SetEnabled_D_AVANS()
    End Sub

    Private Sub cmbPS_TextChanged(sender As Object, e As EventArgs) Handles cmbPS.TextChanged
    End Sub

    Private Sub cmbPS_Validated(sender As Object, e As EventArgs) Handles cmbPS.Validated
    End Sub

    Private Sub cmbExit_Click(sender As Object, e As EventArgs) Handles cmbExit.Click
        Close()
    End Sub

    Private Sub tbD_SPR_TextChanged(sender As Object, e As EventArgs) Handles tbD_SPR.TextChanged
        Common.FiltrInputDate(Me.tbD_SPR)
    End Sub

    ''' <summary>
    ''' Unlike tbD_PRED and tbD_PRED_BANK, this date is only formatted; nothing is recomputed.
    ''' </summary>
    Private Sub tbD_SPR_LostFocus(sender As Object, e As EventArgs) Handles tbD_SPR.LostFocus
        Common.FormatInputDate(Me.tbD_SPR)
    End Sub

    Private Sub tbSUMP_TextChanged(sender As Object, e As EventArgs) Handles tbSUMP.TextChanged
        Common.FiltrInputSum(Me.tbSUMP)
    End Sub

    ''' <summary>
    ''' The sum is filtered while typing and formatted through Common.FormatInputSum when focus
    ''' leaves.
    ''' </summary>
    Private Sub tbSUMP_LostFocus(sender As Object, e As EventArgs) Handles tbSUMP.LostFocus
        Common.FormatInputSum(Me.tbSUMP, 16)
    End Sub

    Private Sub tbSUMK_TextChanged(sender As Object, e As EventArgs) Handles tbSUMK.TextChanged
        Common.FiltrInputSum(Me.tbSUMK)
    End Sub

    Private Sub tbSUMK_GotFocus(sender As Object, e As EventArgs) Handles tbSUMK.GotFocus
        Me.tbSUMK.SelectionLength = 0
    End Sub

    Private Sub tbSUMK_LostFocus(sender As Object, e As EventArgs) Handles tbSUMK.LostFocus
        Common.FormatInputSum(Me.tbSUMK, 16)
        ' When the payment and contract currencies match, the contract sum is overwritten with the
        ' payment sum. Two empty codes do not count as a match.
        If Len(Trim(Me.cmbVALP.Text)) > 0 And Trim(Me.cmbVALP.Text) = Trim(Me.cmbVALK.Text) Then Me.tbSUMK.Text = Me.tbSUMP.Text
    End Sub

    Private Sub tbNumberSpravki_TextChanged(sender As Object, e As EventArgs) Handles tbNumberSpravki.TextChanged
        Common.FiltrInputNumber(Me.tbNumberSpravki)
    End Sub

    Private Sub tbNPP_TextChanged(sender As Object, e As EventArgs) Handles tbNPP.TextChanged
        Common.FiltrInputNumber(Me.tbNPP)
    End Sub

    ''' <summary>
    ''' The contract currency pair mirrors indexes in the same way as the payment pair, with the
    ''' same ordering rule.
    ''' </summary>
    Private Sub cmbVALK_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVALK.SelectedIndexChanged
        Me.cmbNameVALK.SelectedIndex = Me.cmbVALK.SelectedIndex
    End Sub

    Private Sub cmbVALK_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbVALK.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbVALK_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbVALK.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' This comparison does not check for empty codes, so two empty currency codes also copy tbSUMP
    ''' into tbSUMK.
    ''' </summary>
    Private Sub cmbVALK_LostFocus(sender As Object, e As EventArgs) Handles cmbVALK.LostFocus
        If Trim(Me.cmbVALP.Text) = Trim(Me.cmbVALK.Text) Then Me.tbSUMK.Text = Me.tbSUMP.Text
    End Sub

    ''' <summary>
    ''' With a PS chosen, the list holds only that PS's currencies, hence the different wording;
    ''' either way, focus goes back and the name is cleared.
    ''' </summary>
    Private Sub cmbVALK_Validated(sender As Object, e As EventArgs) Handles cmbVALK.Validated
        If Len(Me.cmbVALK.Text.Trim) <> 0 Then
            Me.cmbVALK.SelectedIndex = Me.cmbVALK.FindStringExact(Me.cmbVALK.Text.Trim)
            If Me.cmbVALK.SelectedIndex < 0 Then
                If Len(Me.cmbPS.Text.Trim) = 0 Then
                    Common.MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                Else
                    Common.MsgError("Код валюты отсутствует в списке.", "Сообщение")
                End If
                Me.cmbVALK.Focus()
                Me.cmbNameVALK.SelectedIndex = -1
                Exit Sub
            End If
        Else
            Me.cmbNameVALK.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbNameVALK_LostFocus(sender As Object, e As EventArgs) Handles cmbNameVALK.LostFocus
        ' Copies the payment sum only when the codes match and the contract code is not empty, the
        ' same rule as tbSUMK_LostFocus.
        If Me.cmbVALP.Text.Trim = Me.cmbVALK.Text.Trim And Me.cmbVALK.Text.Trim.Length > 0 Then Me.tbSUMK.Text = Me.tbSUMP.Text
    End Sub

    Private Sub cmbNameVALK_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        Me.cmbVALK.SelectedIndex = Me.cmbNameVALK.SelectedIndex
    End Sub

    Private Sub cmbNameVALK_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbNameVALK.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbNameVALK_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbNameVALK.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbNumberSpravki_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNumberSpravki.SelectedIndexChanged
    End Sub

    Private Sub cmbNumberSpravki_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbNumberSpravki.KeyDown
        If e.KeyCode = 13 Then
            Me.tbNPP.Focus()
        End If
    End Sub

    Private Sub cmbNumberSpravki_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbNumberSpravki.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' The tooltip and the description box both show NAMEOP for an exact code match and are cleared
    ''' otherwise, after which the dependent fields are recomputed.
    ''' </summary>
    Private Sub cmbKODOP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKODOP.SelectedIndexChanged
        Dim flagIND As Integer
        flagIND = Me.cmbKODOP.FindStringExact(Me.cmbKODOP.Text.Trim)
        If flagIND >= 0 Then
            Me.ToolTipKODOP.Active = False
            Me.ToolTipKODOP.SetToolTip(Me.cmbKODOP, DS_KODOP.Tables(0).Rows(flagIND)("NAMEOP").ToString)
            Me.ToolTipKODOP.Active = True
        Else
            Me.ToolTipKODOP.SetToolTip(Me.cmbKODOP, "")
        End If
        If Me.cmbKODOP.Text.Trim.Length > 0 Then
            Me.tbKODOP.Text = KodopName(Me.cmbKODOP.Text.Trim)
        Else
            Me.tbKODOP.Text = ""
        End If
        SetEnabled_D_OZHID()
        SetEnabled_D_AVANS()
    End Sub

    ''' <summary>
    ''' Any edit clears the tooltip and the description until SelectedIndexChanged or Validated
    ''' fills them again.
    ''' </summary>
    Private Sub cmbKODOP_TextChanged(sender As Object, e As EventArgs) Handles cmbKODOP.TextChanged
        ToolTipKODOP.SetToolTip(Me.cmbKODOP, "")
        Me.tbKODOP.Text = ""
    End Sub

    ''' <summary>
    ''' When the checkbox is disabled, the other tab is selected before focusing, since a control on
    ''' a hidden tab page cannot take focus.
    ''' </summary>
    Private Sub tbPrim_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPrim.KeyDown
        If e.KeyCode = 13 Then
            If Me.chkPRIZ_BCARD.Enabled = True Then
                Me.chkPRIZ_BCARD.Focus()
            Else
                TabSPR_VAL_OPR.SelectedTab = TabDopInfo
                tbU_ISB_ID.Focus()
            End If
        End If
    End Sub

    Private Sub tbD_PRED_BANK_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED_BANK.TextChanged
        Common.FiltrInputDate(Me.tbD_PRED_BANK)
    End Sub

    Private Sub tbD_PRED_BANK_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PRED_BANK.KeyDown
        If e.KeyCode = 13 Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' As with tbD_PRED, this date feeds the advance-date rule, so availability is recomputed after
    ''' formatting.
    ''' </summary>
    Private Sub tbD_PRED_BANK_LostFocus(sender As Object, e As EventArgs) Handles tbD_PRED_BANK.LostFocus
        Common.FormatInputDate(Me.tbD_PRED_BANK)
        SetEnabled_D_AVANS()
    End Sub

    ''' <summary>
    ''' And binds tighter than Or, so this fills the fields for (Insert with _spr_id &gt; 0) or for
    ''' any Edit. A plain new insert with _spr_id 0 leaves them unchanged.
    ''' </summary>
    Private Sub Fill_TabUpolnom(ByVal row As DataRow)

        If _userOperation = Action.Insert And _spr_id > 0 Or _userOperation = Action.Edit Then

            Me.cmbFIOUpolnomB.Text = row("FIO_BANK").ToString
            Me.tbDOLUpolnomB.Text = row("DOL_BANK").ToString

            Me.cmbFIOUpolnomR1.Text = row("FIO_RES_1").ToString
            Me.tbDOLUpolnomR1.Text = row("DOL_RES_1").ToString

            Me.cmbFIOUpolnomR2.Text = row("FIO_RES_2").ToString
            Me.tbDOLUpolnomR2.Text = row("DOL_RES_2").ToString

        End If

    End Sub

    ''' <summary>
    ''' Loads the bank name list from UPOLNOMB_SELECT and then the resident name lists from
    ''' UPOLNOMR_SELECT. An exception in the first load exits before the second runs. An empty
    ''' result leaves through Exit Try, which still runs Finally and then goes on to the next load.
    ''' </summary>
    Private Sub FillTabPodpisi()

        ' The lists are cleared first, so repeated calls do not duplicate names.
        Me.cmbFIOUpolnomB.Items.Clear()
        Me.cmbFIOUpolnomR1.Items.Clear()
        Me.cmbFIOUpolnomR2.Items.Clear()

        Dim i As Integer

        Try

            Dim sELECT_UPOLNOMB As String
            sELECT_UPOLNOMB = "EXECUTE UPOLNOMB_SELECT @BANK_ID = " & BCCAS.Current.Bank.ID.ToString & _
                         ",                         @PR_SPR  = '*'" & _
                         ",                         @BLOCK   = '*' "

            With New SqlClient.SqlDataAdapter(sELECT_UPOLNOMB, Common.gConString)
                ' The DataSet is cleared before Fill so old rows do not pile up; Tables(0) assumes
                ' the named table is its first table.
                Me.DS_UpolnomBID.Clear()
                .SelectCommand.CommandTimeout = Common.gCommandTimeout
                .Fill(Me.DS_UpolnomBID, "UPOLNOMB")

                If Not Me.DS_UpolnomBID.Tables(0).Rows.Count > 0 Then
                    Exit Try
                End If

                For i = 0 To DS_UpolnomBID.Tables(0).Rows.Count - 1
                    Me.cmbFIOUpolnomB.Items.Add(Me.DS_UpolnomBID.Tables(0).Rows(i)("FIO"))
                Next i

            End With

        Catch exp As Exception
            Common.MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbNewLine & exp.ToString, Me.Text)
            Exit Sub
        Finally
            ' Finally runs even after Exit Sub in Catch, so the connection is closed on every
            ' path; Close on an already closed SqlConnection has no effect.
            Common.gConString.Close()
        End Try


        Try

            Dim sELECT_UPOLNOMR As String
            sELECT_UPOLNOMR = "EXECUTE UPOLNOMR_SELECT @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                         ",                         @RESIDENT_ID   = " & _resident_id.ToString & _
                         ",                         @BLOCK         = '*' "

            With New SqlClient.SqlDataAdapter(sELECT_UPOLNOMR, Common.gConString)
                Me.DS_UpolnomRID.Clear()
                .SelectCommand.CommandTimeout = Common.gCommandTimeout
                .Fill(Me.DS_UpolnomRID, "UPOLNOMR")

                If Not Me.DS_UpolnomRID.Tables(0).Rows.Count > 0 Then
                    Exit Try
                End If

                For i = 0 To DS_UpolnomRID.Tables(0).Rows.Count - 1
                    Me.cmbFIOUpolnomR1.Items.Add(Me.DS_UpolnomRID.Tables(0).Rows(i)("FIO"))
                    ' Both resident combos get the same names, so each can be chosen independently
                    ' of the other.
                    Me.cmbFIOUpolnomR2.Items.Add(Me.DS_UpolnomRID.Tables(0).Rows(i)("FIO"))
                Next i

            End With

        Catch exp As Exception
            Common.MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & vbNewLine & exp.ToString, Me.Text)
            Exit Sub
        Finally
            Common.gConString.Close()
        End Try

    End Sub

End Class
