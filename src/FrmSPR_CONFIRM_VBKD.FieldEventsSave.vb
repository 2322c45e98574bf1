' Handles the input events of this form's fields: keyboard navigation, date and sum formatting,
' paired code/name combo boxes, and which dependent fields are enabled. Most text boxes and combos
' share one pattern, where KeyDown on Enter moves focus to the next tab stop and KeyPress swallows
' the carriage-return character. The choice in cmbKODD drives the enabled state of cmbDIRECTION,
' cmbPRIZ_POST, cmbKODS and the bill button, and cmbPRIZ_POST in turn drives tbD_OZHID and the two
' expected-sum boxes. The document date in tbD_DOC can lock cmbPRIZ_138 and refill cmbKODD. Save
' picks one of two add routines or the edit routine, and Check_D_OZHID_D_END asks the database
' about the date typed in tbD_OZHID.
Option Explicit On
Option Strict On

Imports System.Data.SqlClient

Partial Public Class FrmSPR_CONFIRM_VBKD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the stored procedure CHECK_D_OZHID_D_END for the current bank, RESIDENT_ID, PS_ID and
    ''' the date in tbD_OZHID. It returns the procedure's D_END through sD_END as "dd.MM.yyyy", or
    ''' "" when the column is NULL. sD_END is assigned before RC is examined, so callers get it even
    ''' when RC is 10 or 100; if an exception occurs first, sD_END keeps the caller's value.
    ''' </summary>
    Private Function Check_D_OZHID_D_END(ByRef sD_END As String) As Boolean

        ' RC 10, RC 100 and an exception (after its message) make the check fail. RC 0 and any
        ' other RC leave the result True.
        Check_D_OZHID_D_END = True
        Dim DS As New DataSet
        Dim SQLquery As String
        Dim rc As Integer

        Try
            ' The call is one text batch. Only @BANK_ID, @RESIDENT_ID, @PS_ID and @D_OZHID carry
            ' values, and the date goes through Common.FormatDateForSQL so the server gets it in
            ' the form it expects.
            SQLquery = "EXECUTE CHECK_D_OZHID_D_END " & _
             " @BANK_ID" & Chr(9) & "   = " & BCCAS.Current.Bank.ID.ToString & _
             ",  @RESIDENT_ID  = " & RESIDENT_ID.ToString & _
             ",  @PS_ID        = " & PS_ID.ToString & _
             ",  @DOG_ID       = NULL" & _
             ",  @DOG_NPP      = NULL" & _
             ",  @D_OZHID      = " & Common.FormatDateForSQL(Me.tbD_OZHID.Text.Trim) & _
             ",  @D_END        = NULL " & _
             ",  @RC           = 0"

            Dim SDA As New SqlDataAdapter(SQLquery, Common.gConString)
            ' Common.gCommandTimeout is converted with CInt because Option Strict forbids an
            ' implicit narrowing to the Integer that CommandTimeout takes.
            SDA.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
            SDA.Fill(DS)

            ' This expects at least one row in the first result table. An empty result throws and
            ' ends up in the Catch below, which returns False.
            If IsDBNull(DS.Tables(0).Rows(0)("D_END")) Then
                sD_END = ""
            Else
                sD_END = Format(DS.Tables(0).Rows(0)("D_END"), "dd.MM.yyyy")
            End If
            ' The RC column of the same first row selects the outcome. Only RC 10 shows a message,
            ' and RC 100 fails silently so the caller can decide what to tell the user.
            rc = CInt(DS.Tables(0).Rows(0)("RC"))
            Select Case rc
                Case 0
                    Check_D_OZHID_D_END = True
                Case 10
                    Check_D_OZHID_D_END = False
                    Common.MsgError("Не указаны идентификаторы договора и УК.", Me.Text)
                    Exit Function
                Case 100
                    Check_D_OZHID_D_END = False
                    Exit Function
            End Select
        Catch ex As Exception
            Check_D_OZHID_D_END = False
            Common.MsgError("Ошибка при выполнении процедуры CHECK_D_OZHID_D_END." + Chr(13) + Chr(10) + ex.ToString, Me.Text)
        Finally
            ' Runs on success and on failure, so the shared Common.gConString is closed after
            ' every call.
            Common.gConString.Close()
        End Try

    End Function

#Region " cmbPRIZ_138 "

    ''' <summary>
    ''' Enter is marked handled and focus moves to the next tab stop (forward, tab stops only,
    ''' nested controls, wrapping). The same handler shape repeats for most fields below.
    ''' </summary>
    Private Sub cmbPRIZ_138_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPRIZ_138.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbPRIZ_138_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPRIZ_138.SelectedIndexChanged
        ' Any change of cmbPRIZ_138 re-applies the field layout through TunerFields138I.
        TunerFields138I()
    End Sub

#End Region ' cmbPRIZ_138 

#Region " tbN_GTD "

    Private Sub tbN_GTD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_GTD.GotFocus
        ' Clears the selection that a text box gets on entry, so typing does not overwrite the
        ' whole number.
        Me.tbN_GTD.SelectionLength = 0
    End Sub

    Private Sub tbN_GTD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_GTD.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbN_GTD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbN_GTD.KeyPress
        ' Drops the Enter character itself so the control does not act on it; KeyDown has already
        ' moved focus.
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

#End Region ' tbN_GTD 

#Region " tbD_DOC "

    Private Sub tbD_DOC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOC.GotFocus
        Me.tbD_DOC.SelectionLength = 0
        ' Snapshot of the date on entry; tbD_DOC_LostFocus compares against it to decide whether
        ' cmbKODD needs refilling. This relies on GotFocus always running before LostFocus.
        strD_DOC = Me.tbD_DOC.Text.Trim
    End Sub

    Private Sub tbD_DOC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_DOC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_DOC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbD_DOC.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbD_DOC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOC.LostFocus
        ' The date is normalised first, so the cutoff test and the change test both see the
        ' formatted text.
        Common.FormatInputDate(Me.tbD_DOC, True)
        If prPD Then
            If Me.tbD_DOC.Text.Trim.Length > 0 Then
                ' Both sides go through Common.FormatDateForEqual so they are compared in the same
                ' form. On or after the cutoff, cmbPRIZ_138 is forced to item 2 and locked; an
                ' earlier date unlocks it; an empty date leaves it as it was.
                If Common.FormatDateForEqual(Me.tbD_DOC.Text.Trim) >= Common.FormatDateForEqual("01.03.2018") Then
                    Me.cmbPRIZ_138.SelectedIndex = 2
                    Me.cmbPRIZ_138.Enabled = False
                Else
                    Me.cmbPRIZ_138.Enabled = True
                End If
            End If
            ' cmbKODD is reloaded only when the date actually changed during this visit to the
            ' field, so tabbing through without editing keeps the chosen code.
            If strD_DOC <> Me.tbD_DOC.Text.Trim Then
                Call FillCmbKODD()
            End If
        End If
    End Sub

    Private Sub tbD_DOC_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOC.TextChanged
        ' Filters keystrokes in the date box on every change; the final formatting happens on
        ' LostFocus.
        Common.FiltrInputDate(Me.tbD_DOC)
    End Sub

#End Region ' tbD_DOC 

#Region " cmbKODD "

    Private Sub cmbKODD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODD.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODD.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKODD_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODD.SelectedIndexChanged

        ' All dependent-field rules below apply only when prPD is set; otherwise a code change
        ' leaves the other controls untouched.
        If prPD Then

            Dim str As String

            If Me.cmbKODD.SelectedIndex >= 0 Then
                Me.ToolTipKODD.Active = False
                ' Looks up the tooltip text by row position in DS_CONFIRM_DOC.Tables(0), so the
                ' combo items must be in the same order as that table's rows. Deactivating and
                ' reactivating the tooltip makes the new text show.
                Me.ToolTipKODD.SetToolTip(Me.cmbKODD, CStr(Me.DS_CONFIRM_DOC.Tables(0).Rows(Me.cmbKODD.SelectedIndex).Item("NAMED")))
                Me.ToolTipKODD.Active = True
            End If

            str = Me.cmbKODD.Text.Trim

            Me.cmbDIRECTION.Items.Clear()

            ' Direction depends on an exact match with the whole code. "01", "02", "04" and "14"
            ' each get two direction items, and any other code leaves the combo empty and
            ' disabled. For example "01_3" matches none of them and disables direction, although
            ' it does enable cmbPRIZ_POST below.
            If str = "01" OrElse str = "02" Then
                Me.cmbDIRECTION.Enabled = True
                Me.cmbDIRECTION.Items.Add("1 - ВВОЗ ТОВАРОВ НА ТАМОЖ.ТЕРРИТОРИЮ РФ")
                Me.cmbDIRECTION.Items.Add("2 - ВЫВОЗ ТОВАРОВ С ТАМОЖ.ТЕРРИТОРИИ РФ")
            ElseIf str = "04" Then
                Me.cmbDIRECTION.Enabled = True
                Me.cmbDIRECTION.Items.Add("1 - ПОЛУЧЕНИЕ РЕЗИДЕНТОМ УСЛУГ")
                Me.cmbDIRECTION.Items.Add("2 - ОКАЗАНИЕ РЕЗИДЕНТОМ УСЛУГ")
            ElseIf str = "14" Then
                Me.cmbDIRECTION.Enabled = True
                Me.cmbDIRECTION.Items.Add("1 - ИСПОЛНЕНИЕ ОБЯЗАТЕЛЬСТВ РЕЗИДЕНТОМ")
                Me.cmbDIRECTION.Items.Add("2 - ИСПОЛНЕНИЕ ОБЯЗАТЕЛЬСТВ НЕРЕЗИДЕНТОМ")
            Else
                Me.cmbDIRECTION.Enabled = False
            End If
            ' The selection is reset after every rebuild, so a direction chosen for the previous
            ' code never carries over.
            Me.cmbDIRECTION.SelectedIndex = -1

            If Me.cmbKODD.Text.Trim = "01_3" _
            Or Me.cmbKODD.Text.Trim = "01_4" _
            Or Me.cmbKODD.Text.Trim = "02_3" _
            Or Me.cmbKODD.Text.Trim = "02_4" _
            Or Me.cmbKODD.Text.Trim = "03_3" _
            Or Me.cmbKODD.Text.Trim = "03_4" _
            Or Me.cmbKODD.Text.Trim = "04_3" _
            Or Me.cmbKODD.Text.Trim = "04_4" _
            Or Me.cmbKODD.Text.Trim = "15_3" _
            Or Me.cmbKODD.Text.Trim = "15_4" _
        Then
                ' For any code outside this list of ten, cmbPRIZ_POST is cleared and disabled.
                Me.cmbPRIZ_POST.Enabled = True
            Else
                Me.cmbPRIZ_POST.SelectedIndex = -1
                Me.cmbPRIZ_POST.Enabled = False
            End If
            ' Repeats the rule from cmbPRIZ_POST_SelectedIndexChanged, so tbD_OZHID matches the
            ' current posting sign even when the combo's selection did not change here.
            If Me.cmbPRIZ_POST.Text.Trim.Length > 0 Then
                If Me.cmbPRIZ_POST.Text.Substring(0, 1) = "2" Then
                    Me.tbD_OZHID.Enabled = True
                Else
                    Me.tbD_OZHID.Text = ""
                    Me.tbD_OZHID.Enabled = False
                End If
            Else
                Me.tbD_OZHID.Text = ""
                Me.tbD_OZHID.Enabled = False
            End If

            If Me.cmbKODD.Text.Trim = "02_3" _
            Or Me.cmbKODD.Text.Trim = "02_4" _
            Then
                ' Country fields are used only for codes "02_3" and "02_4"; every other code
                ' clears the country selection.
                Me.cmbKODS.Enabled = True
                Me.cmbName_KODS.Enabled = True
            Else
                Me.cmbKODS.SelectedIndex = -1
                Me.cmbKODS.Enabled = False
                Me.cmbName_KODS.Enabled = False
            End If

            If Me.cmbKODD.Text.Trim = "10_3" _
            Or Me.cmbKODD.Text.Trim = "10_4" _
            Then
                Me.btnVEKSEL_Info.Enabled = True
            Else
                Me.btnVEKSEL_Info.Enabled = False
                ' Leaving a bill code also clears tbVEKSEL, so no stale bill text is saved with
                ' another code.
                Me.tbVEKSEL.Text = ""
            End If

            ' Called last, after all dependent fields have their final state for the new code.
            Call MakePrimVBK()

        End If

    End Sub

#End Region ' cmbKODD

#Region " cmbDIRECTION "

    Private Sub cmbDIRECTION_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDIRECTION.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbDIRECTION_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDIRECTION.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

#End Region ' cmbDIRECTION

#Region " VALP "

    Private Sub cmbVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALP.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter jumps straight to the amount box instead of following tab order. The key is
            ' not marked handled here; KeyPress discards the character.
            Me.tbSUMP.Focus()
        End If
    End Sub

    Private Sub cmbVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALP.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbVALP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVALP.SelectedIndexChanged
        ' Keeps the code combo and the name combo on the same index; the mirror handler below sets
        ' it back. The pair stops because a ComboBox raises SelectedIndexChanged only when the
        ' index really changes.
        Me.cmbNameVALP.SelectedIndex = Me.cmbVALP.SelectedIndex
    End Sub

    Private Sub cmbVALP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.Validated
        If Len(Me.cmbVALP.Text.Trim) <> 0 Then
            ' Typed text is matched exactly against the list. With no match the index becomes -1,
            ' an error is shown, focus returns to the combo and the name combo is cleared. An
            ' empty box just clears the name.
            Me.cmbVALP.SelectedIndex = Me.cmbVALP.FindStringExact(Me.cmbVALP.Text.Trim)
            If Me.cmbVALP.SelectedIndex < 0 Then
                Call Common.MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                Me.cmbVALP.Focus()
                Me.cmbNameVALP.SelectedIndex = -1
            End If
        Else
            Me.cmbNameVALP.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbNameVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALP.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbSUMP.Focus()
        End If
    End Sub

    Private Sub cmbNameVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALP.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbNameVALP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNameVALP.SelectedIndexChanged
        Me.cmbVALP.SelectedIndex = Me.cmbNameVALP.SelectedIndex
    End Sub

#End Region ' VALP

#Region " tbSUMP "

    Private Sub tbSUMP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbSUMP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.LostFocus
        ' Formats the amount when leaving the box, passing 16 to Common.FormatInputSum;
        ' TextChanged filters the input while typing.
        Common.FormatInputSum(Me.tbSUMP, 16)
    End Sub

    Private Sub tbSUMP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.TextChanged
        Common.FiltrInputSum(Me.tbSUMP)
    End Sub

#End Region ' tbSUMP

#Region " VALK "

    Private Sub cmbVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbSUMK.Focus()
        End If
    End Sub

    Private Sub cmbVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbVALK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.LostFocus
        ' VALP = VALK - то SUMK = SUMP
        If Trim(Me.cmbVALP.Text) = Trim(Me.cmbVALK.Text) Then
            ' The trimmed comparison also matches when both currency boxes are empty, so in that
            ' case the payment sum is copied too.
            Me.tbSUMK.Text = Me.tbSUMP.Text
        End If
    End Sub

    Private Sub cmbVALK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVALK.SelectedIndexChanged
        Me.cmbNameVALK.SelectedIndex = Me.cmbVALK.SelectedIndex
    End Sub

    Private Sub cmbVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.Validated
        If Len(Me.cmbVALK.Text.Trim) <> 0 Then
            Me.cmbVALK.SelectedIndex = Me.cmbVALK.FindStringExact(Me.cmbVALK.Text.Trim)
            If Me.cmbVALK.SelectedIndex < 0 Then
                ' Same exact-match check as for cmbVALP, but the error wording depends on whether
                ' tbN_PS has text.
                If Me.tbN_PS.Text.Trim.Length = 0 Then
                    Call Common.MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                Else
                    Call Common.MsgError("Код валюты отсутствует в списке.", "Сообщение")
                End If
                Me.cmbVALK.Focus()
                Me.cmbNameVALK.SelectedIndex = -1
            End If
        Else
            Me.cmbNameVALK.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbNameVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbNameVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbSUMK.Focus()
        End If
    End Sub

    Private Sub cmbNameVALK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        Me.cmbVALK.SelectedIndex = Me.cmbNameVALK.SelectedIndex
    End Sub

#End Region ' VALK

#Region " tbSUMK "

    Private Sub tbSUMK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbSUMK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.LostFocus
        ' The formatting is applied first, but when the currencies match the box is overwritten
        ' with tbSUMP's text, which was formatted on its own LostFocus.
        Common.FormatInputSum(Me.tbSUMK, 16)
        ' VALP = VALK - то SUMK = SUMP
        If Trim(Me.cmbVALP.Text) = Trim(Me.cmbVALK.Text) Then
            Me.tbSUMK.Text = Me.tbSUMP.Text
        End If
    End Sub

    Private Sub tbSUMK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.TextChanged
        Common.FiltrInputSum(Me.tbSUMK)
    End Sub

#End Region ' tbSUMK

#Region " chkKOR "

    Private Sub chkKOR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkKOR.CheckedChanged
        ' When cmbPRIZ_138 is on item 0, tbN_KOR stays disabled whatever the checkbox says;
        ' otherwise it follows the checkbox.
        If Me.cmbPRIZ_138.SelectedIndex = 0 Then
            Me.tbN_KOR.Enabled = False
        Else
            Me.tbN_KOR.Enabled = Me.chkKOR.Checked
        End If
    End Sub

    Private Sub chkKOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

#End Region ' chkKOR   

#Region " cmbPRIZ_POST "

    Private Sub cmbPRIZ_POST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPRIZ_POST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbPRIZ_POST_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPRIZ_POST.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbPRIZ_POST_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRIZ_POST.SelectedIndexChanged

        ' The first character of the posting sign decides the dependent fields. "2" enables
        ' tbD_OZHID, and anything else, or no selection, clears and disables it.
        If Me.cmbPRIZ_POST.Text.Trim.Length > 0 Then
            If Me.cmbPRIZ_POST.Text.Substring(0, 1) = "2" Then
                Me.tbD_OZHID.Enabled = True
            Else
                Me.tbD_OZHID.Text = ""
                Me.tbD_OZHID.Enabled = False
            End If
        Else
            Me.tbD_OZHID.Text = ""
            Me.tbD_OZHID.Enabled = False
        End If
        ' Expected sums are open for signs starting with "2" or "3". For example a sign starting
        ' with "3" enables both sum boxes but clears and disables tbD_OZHID. The SelectedIndex
        ' guard comes first, so Substring is not reached with no selection.
        If Me.cmbPRIZ_POST.SelectedIndex >= 0 AndAlso (Me.cmbPRIZ_POST.Text.Substring(0, 1) = "2" Or Me.cmbPRIZ_POST.Text.Substring(0, 1) = "3") Then
            Me.tbSUMP_OZHID.Enabled = True
            Me.tbSUMK_OZHID.Enabled = True
        Else
            Me.tbSUMP_OZHID.Enabled = False
            Me.tbSUMK_OZHID.Enabled = False
            Me.tbSUMP_OZHID.Text = ""
            Me.tbSUMK_OZHID.Text = ""
        End If
    End Sub

#End Region ' cmbPRIZ_POST   

#Region " tbD_OZHID "

    Private Sub tbD_OZHID_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.EnabledChanged
        ' Returns early when EnabledChangedByForm reports True. Otherwise, disabling the expected
        ' date always empties it.
        If EnabledChangedByForm() Then Exit Sub
        If Me.tbD_OZHID.Enabled = False Then
            Me.tbD_OZHID.Text = ""
        End If
    End Sub

    Private Sub tbD_OZHID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_OZHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.LostFocus
        ' The formatted text here is what Check_D_OZHID_D_END later passes to
        ' Common.FormatDateForSQL.
        Common.FormatInputDate(Me.tbD_OZHID, True)
    End Sub

    Private Sub tbD_OZHID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.TextChanged
        Common.FiltrInputDate(Me.tbD_OZHID)
    End Sub

#End Region ' tbD_OZHID

#Region " KODS "

    Private Sub cmbKODS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODS.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKODS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODS.SelectedIndexChanged
        ' Same code/name mirroring as the currency pairs; the Validated handler below applies the
        ' same exact-match check to country codes.
        Me.cmbName_KODS.SelectedIndex = Me.cmbKODS.SelectedIndex
    End Sub

    Private Sub cmbKODS_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.Validated
        If Len(Me.cmbKODS.Text.Trim) <> 0 Then
            Me.cmbKODS.SelectedIndex = Me.cmbKODS.FindStringExact(Me.cmbKODS.Text.Trim)
            If Me.cmbKODS.SelectedIndex < 0 Then
                Call Common.MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                Me.cmbKODS.Focus()
                Me.cmbName_KODS.SelectedIndex = -1
            End If
        Else
            Me.cmbName_KODS.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbName_KODS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbName_KODS.SelectedIndexChanged
        Me.cmbKODS.SelectedIndex = Me.cmbName_KODS.SelectedIndex
    End Sub

#End Region ' KODS

#Region " PRIM_VBK "

    Private Sub tbPRIM_VBK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_VBK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbPRIM_VBK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPRIM_VBK.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

#End Region ' PRIM_VBK

#Region " REGNB1 "

    Private Sub tbREGNB1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbREGNB1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbREGNB1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbREGNB1.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

#End Region ' REGNB1

#Region " REGNB2 "

    Private Sub tbREGNB2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbREGNB2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter skips to a fixed target instead of tab order: cmbPRIZ_138 when it is enabled,
            ' otherwise tbN_GTD, since tbD_DOC_LostFocus can lock cmbPRIZ_138.
            If Me.cmbPRIZ_138.Enabled = False Then
                Me.tbN_GTD.Focus()
            Else
                Me.cmbPRIZ_138.Focus()
            End If
        End If
    End Sub

    Private Sub tbREGNB2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbREGNB2.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

#End Region ' REGNB2

#Region " btnSave "

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim b As String = ""

        If Me.tbN_PS.Text.Length > 0 Then
            ' The routine is chosen from the character at index 19 of tbN_PS, the twentieth
            ' character. With an empty tbN_PS, b stays "".
            b = Me.tbN_PS.Text.Substring(19, 1)
        End If
        ' PD_ID 0 means a new record. For example, a twentieth character of "5" or "6" goes to
        ' AddSPR_COINFRIM_VBK_KREDIT, and any other character, or an empty tbN_PS, goes to
        ' AddSPR_CONFIRM_VBK_CONTRACT. A non-zero PD_ID always edits.
        If PD_ID = 0 Then
            If b = "5" Or b = "6" Then
                Call AddSPR_COINFRIM_VBK_KREDIT()
            Else
                Call AddSPR_CONFIRM_VBK_CONTRACT()
            End If
        Else
            Call EditSPR_CONFIRM_VBK()
        End If

    End Sub

#End Region ' btnSave

End Class
