' Handles field-level behaviour of a data-entry form: Enter-key navigation between inputs,
' filtering while typing and formatting on leave for dates, sums and numbers, and keeping paired
' code/name combo boxes on the same item. Choosing an entry in cmbPS drives most of the rest. It
' reloads the operation list in cmbKODOP and the currency lists in cmbVALK/cmbNameVALK, and
' toggles the contract fields; both it and the operation handlers then call SetEnabled_D_OZHID and
' SetEnabled_D_AVANS. Several lookups index DS_PS and DS_KODOP by a combo's item position, so each
' combo and its DataSet table must hold the same rows in the same order. Database reads go through
' gConString, which each query closes in its Finally block.
Imports BCCAS
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing


Partial Public Class FrmSPR_VAL_OPRD_181I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs CHECK_D_OZHID_D_END for the current bank, resident, selected PS row and the date sDate.
    ''' It writes the returned D_END into sD_END as dd.MM.yyyy, or an empty string when it is NULL.
    ''' The returned RC sets the result: 0 gives True, 10 gives False with a message, 100 gives
    ''' False silently, and any other code leaves True. Only the first row of the first result table
    ''' is read.
    ''' </summary>
    Private Function Check_DATE_and_D_END(ByRef sD_END As String, ByVal sDate As String) As Boolean

        Dim sPS_ID As String
        Dim sDog_ID As String
        Dim sDog_NPP As String
        Dim rc As Integer
        Dim DS As New DataSet
        Dim DA As SqlDataAdapter

        ' Starts as True, so a return code other than 10 or 100 leaves the result True; an
        ' exception caught below sets it False.
        Check_DATE_and_D_END = True

        Try

            ' A non-empty PS text takes PS_ID from the DS_PS row at the combo's selected index. If
            ' the text is non-empty but no item is selected, the index is -1, Rows(-1) throws and
            ' the Catch returns False. An empty text sends the SQL literal NULL.
            If cmbPS.Text.Trim.Length > 0 Then
                sPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex).Item("PS_ID").ToString
            Else
                sPS_ID = "NULL"
            End If

            ' The contract identifiers are always sent as NULL, so the procedure only gets the
            ' bank, resident, PS and date to work with.
            sDog_ID = "NULL"
            sDog_NPP = "NULL"

            ' The command is built as plain text, so the NULL placeholders and the output of
            ' FormatDateForSQL are inserted verbatim. @D_END and @RC are passed as NULL and 0, and
            ' the code reads the results from the D_END and RC columns of the returned row.
            DA = New SqlDataAdapter("EXECUTE CHECK_D_OZHID_D_END " _
                                     & " @BANK_ID	   = " + BCCAS.Current.Bank.ID.ToString + "," _
                                     & "  @RESIDENT_ID  = " + _resident_id.ToString + "," _
                                     & "  @PS_ID        = " + sPS_ID + "," _
                                     & "  @DOG_ID       = " + sDog_ID + "," _
                                     & "  @DOG_NPP      = " + sDog_NPP + "," _
                                     & "  @D_OZHID      = " + FormatDateForSQL(sDate) + "," _
                                     & "  @D_END        = NULL " _
                                     & ",  @RC           = 0", gConString)

            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            If IsDBNull(DS.Tables(0).Rows(0).Item("D_END")) Then
                sD_END = ""
            Else
                sD_END = Format(DS.Tables(0).Rows(0).Item("D_END"), "dd.MM.yyyy")
            End If

            ' RC is read straight into an Integer; a NULL in that column would fail the conversion
            ' and end in the Catch with a False result.
            rc = DS.Tables(0).Rows(0).Item("RC")
            Select Case rc
                Case 0
                    Check_DATE_and_D_END = True
                Case 10
                    Check_DATE_and_D_END = False
                    MsgError("Не указаны идентификаторы договора и УК.", Me.Text)
                Case 100
                    Check_DATE_and_D_END = False
            End Select
            ' Exit Function inside Try still runs the Finally, so the connection is closed on
            ' every path out of this function.
            Exit Function

        Catch ex As Exception
            Check_DATE_and_D_END = False
            MsgError("Ошибка при выполнении процедуры Check_DATE_and_D_END." + vbCrLf + ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Function
    ''' <summary>
    ''' Returns the NAMEOP text for an operation code. It finds the exact item in cmbKODOP and reads
    ''' the DS_KODOP row at the same position. An unknown code gives index -1 and an empty string.
    ''' This relies on cmbKODOP items and DS_KODOP rows being loaded together in the same order, as
    ''' Read_VIDOP_DS_2 is given both.
    ''' </summary>
    Private Function KodopName(ByVal pKOD As String) As String
        Dim pWhereRec As Integer
        KodopName = ""
        pWhereRec = cmbKODOP.FindStringExact(pKOD)
        If pWhereRec >= 0 Then
            KodopName = DS_KODOP.Tables(0).Rows(pWhereRec).Item("NAMEOP").ToString.Trim
        End If
    End Function
    ''' <summary>
    ''' Each edit is only filtered through FiltrInputDate; full formatting waits for the LostFocus
    ''' handler below.
    ''' </summary>
    Private Sub tbD_PRED_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PRED.TextChanged
        FiltrInputDate(tbD_PRED)
    End Sub

    Private Sub tbD_PRED_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED.LostFocus
        FormatInputDate(tbD_PRED, True)
    End Sub

    ''' <summary>
    ''' Enter here jumps straight to tbD_PRED rather than following the tab order.
    ''' </summary>
    Private Sub tbNumberSpravki_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNumberSpravki.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_PRED.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter jumps directly to tbD_PRED_BANK. Unlike the handlers that use SelectNextControl, this
    ''' one does not mark the key handled.
    ''' </summary>
    Private Sub tbD_PRED_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            tbD_PRED_BANK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Marking the key handled stops the control from acting on Enter itself. SelectNextControl
    ''' then moves forward to the next tab stop, looks inside nested containers, and wraps to the
    ''' first control after the last one.
    ''' </summary>
    Private Sub tbNPP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNPP.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Clears the selection so the text is not left highlighted once focus has moved away.
    ''' </summary>
    Private Sub tbN_UVED_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_UVED.LostFocus
        tbN_UVED.SelectionLength = 0
    End Sub

    Private Sub tbN_UVED_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_UVED.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' cmbKODS_IN_BANK is skipped when disabled, because a disabled control cannot take focus;
    ''' focus goes to tbNPP instead.
    ''' </summary>
    Private Sub cmbNumSchet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNumSchet.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            If cmbKODS_IN_BANK.Enabled Then
                cmbKODS_IN_BANK.Focus()
            Else
                tbNPP.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zeroes the selection on entry so the existing date is not highlighted as a whole and
    ''' replaced by the first key typed.
    ''' </summary>
    Private Sub tbD_SPR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR.GotFocus
        tbD_SPR.SelectionLength = 0
    End Sub

    Private Sub tbD_SPR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SPR.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbDIRECTION_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDIRECTION.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODOP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODOP.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALP.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbSUMP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMP.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Owner-draw routine for cmbPS items. Rows whose PRIZ_NOT_USE is non-NULL are drawn grey and
    ''' the others black. The highlighted item in the open list is drawn white over the selection
    ''' background. An index of -1 means there is no item to draw and is skipped.
    ''' </summary>
    Private Sub cmbPS_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cmbPS.DrawItem
        If e.Index > -1 Then
            ' The background, including the selection highlight, is painted only while the list is
            ' open; the closed combo draws text without it.
            If cmbPS.DroppedDown = True Then e.DrawBackground()
            Dim MyBrush As Brush = Nothing
            ' In VB a Boolean used with And converts to -1 (all bits set) for True and to 0 for
            ' False. Example: with Selected set and the list open, State And Selected And -1
            ' equals Selected, so the text is white. With the list closed the result is 0, so the
            ' closed box never uses white text.
            If (e.State And DrawItemState.Selected And cmbPS.DroppedDown) = DrawItemState.Selected Then
                MyBrush = New SolidBrush(Color.White)
            Else
                ' The colour test reads DS_PS at the item index, so the combo's items must line up
                ' with the DS_PS rows.
                If IsDBNull(DS_PS.Tables(0).Rows(e.Index).Item("PRIZ_NOT_USE")) Then
                    MyBrush = New SolidBrush(Color.Black)
                Else
                    MyBrush = New SolidBrush(Color.Gray)
                End If
            End If
            e.Graphics.DrawString(cmbPS.Items(e.Index).ToString(), cmbPS.Font, MyBrush, e.Bounds.X, e.Bounds.Y + 1)
            ' A new brush is created on every draw, so it is disposed at once rather than left for
            ' the garbage collector.
            MyBrush.Dispose()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbSUMK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Marks the carriage-return character handled at form level, so an Enter already acted on in
    ''' KeyDown is not processed again.
    ''' </summary>
    Private Sub FrmSPR_VAL_OPRD_138I_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter is handled in KeyDown; marking the matching carriage-return character handled here
    ''' stops the combo from taking it as text input.
    ''' </summary>
    Private Sub cmbNumSchet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNumSchet.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbDIRECTION_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDIRECTION.KeyPress
        If e.KeyChar = Chr(13) Then ' нажата клавиша Enter
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKODOP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODOP.KeyPress
        If e.KeyChar = Chr(13) Then ' нажата клавиша Enter
            e.Handled = True
        End If
    End Sub

    Private Sub cmbVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALP.KeyPress
        If e.KeyChar = Chr(13) Then ' нажата клавиша Enter
            e.Handled = True
        End If
    End Sub

    Private Sub cmbNameVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALP.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbNameVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALP.KeyPress
        If e.KeyChar = Chr(13) Then ' нажата клавиша Enter
            e.Handled = True
        End If
    End Sub

    Private Sub cmbPS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPS.KeyPress
        If e.KeyChar = Chr(13) Then ' нажата клавиша Enter
            e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' After the operation-code combo is validated, this refreshes the name in tbKODOP and clears
    ''' the tooltip for an empty code. It then calls SetEnabled_D_OZHID and SetEnabled_D_AVANS, as
    ''' every change of operation code or PS does.
    ''' </summary>
    Private Sub cmbKODOP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.Validated
        If cmbKODOP.Text.Trim.Length > 0 Then
            tbKODOP.Text = KodopName(cmbKODOP.Text.Trim)
        Else
            tbKODOP.Text = ""
        End If
        If cmbKODOP.Text.Trim.Length <= 0 Then
            ToolTipKODOP.SetToolTip(cmbKODOP, "")
        End If
        SetEnabled_D_OZHID()
        SetEnabled_D_AVANS()
    End Sub

    ''' <summary>
    ''' Snaps typed text to the exactly matching list item, so SelectedIndex agrees with the text
    ''' and can serve as a DS_KODOP row position. Text with no exact match sets the index to -1.
    ''' </summary>
    Private Sub cmbKODOP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODOP.LostFocus
        cmbKODOP.SelectionLength = 0
        If Len(cmbKODOP.Text.Trim) <> 0 Then
            cmbKODOP.SelectedIndex = cmbKODOP.FindStringExact(cmbKODOP.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the code and name combos on the same item, so both lists must be loaded in the same
    ''' order. Setting the other combo to the index it already holds raises no further change event,
    ''' so the pair does not loop.
    ''' </summary>
    Private Sub cmbVALP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVALP.SelectedIndexChanged
        cmbNameVALP.SelectedIndex = cmbVALP.SelectedIndex
    End Sub

    Private Sub cmbNameVALP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNameVALP.SelectedIndexChanged
        cmbVALP.SelectedIndex = cmbNameVALP.SelectedIndex
    End Sub

    ''' <summary>
    ''' A non-empty code that is not an exact list item shows an error, returns focus to cmbVALP and
    ''' clears the name combo. An empty code only clears the name combo.
    ''' </summary>
    Private Sub cmbVALP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.Validated
        If Len(cmbVALP.Text.Trim) <> 0 Then
            cmbVALP.SelectedIndex = cmbVALP.FindStringExact(cmbVALP.Text.Trim)
            If cmbVALP.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                cmbVALP.Focus()
                cmbNameVALP.SelectedIndex = -1
                Exit Sub
            End If
        Else
            cmbNameVALP.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the lists that depend on the chosen PS. The operation list is reloaded for a date
    ''' passed through DefProvDate: tbD_PRED's text when filled, otherwise tbD_SPR's. With a PS
    ''' selected, the currency lists are limited to that PS and preset from its KVALK and NAMEV
    ''' columns, and the contract number and date are cleared and disabled. With no PS, the full
    ''' currency list is loaded and those fields are enabled.
    ''' </summary>
    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPS.SelectedIndexChanged


        Dim index As Integer
        Dim sDate As String = ""

        sDate = DefProvDate(2, IIf(tbD_PRED.Text.Trim.Length > 0, tbD_PRED.Text.Trim, tbD_SPR.Text.Trim))

        index = cmbPS.SelectedIndex
        ' With a PS selected, the filter passed to Read_VIDOP_DS_2 is the single character at
        ' zero-based position 19 of the PS combo's text. That text must therefore be at least 20
        ' characters long, or Substring throws. When the call returns 0, the operation selection
        ' is cleared.
        If index >= 0 Then
            'тут шаманство так как date operacii может быть или дата платежного документа, или дата справки
            cmbKODOP.Items.Clear()
            'очищаем стартовый набор видов операции
            DS_KODOP.Clear()
            'добовляем нужный в соответствии с указанным типом справки
            If Read_VIDOP_DS_2(cmbKODOP, DS_KODOP, cmbPS.Text.Substring(19, 1), sDate) = 0 Then
                cmbKODOP.SelectedIndex = -1
            End If

            btnTuningKODOP.Enabled = True
            cmbVALK.Items.Clear()
            cmbNameVALK.Items.Clear()
            ' PSVALWRead refills cmbVALK and cmbNameVALK for this resident and the PS_ID of the
            ' selected DS_PS row; its return value is not acted on.
            If PSVALWRead(_resident_id, Convert.ToInt32(DS_PS.Tables(0).Rows(index).Item("PS_ID")), cmbVALK, cmbNameVALK) = 0 Then
            End If
            ' A NULL KVALK leaves no currency selected; otherwise the code text is set directly
            ' into the freshly refilled list.
            If IsDBNull(DS_PS.Tables(0).Rows(index).Item("KVALK")) Then
                cmbVALK.SelectedIndex = -1
            Else
                cmbVALK.Text = DS_PS.Tables(0).Rows(index).Item("KVALK").ToString.Trim()
            End If
            'ю кожис - тенгесин олкосино керышля текст наименование валюты кода "Кодс" текущего платежного счета 16.04.09
            If IsDBNull(DS_PS.Tables(0).Rows(index).Item("NAMEV")) Then
                cmbNameVALK.Text = ""
            Else
                cmbNameVALK.Text = DS_PS.Tables(0).Rows(index).Item("NAMEV").ToString.Trim
            End If

            'добавляем по неоформленому (по идее) договору
            tbN_DOG.Text = ""
            tbD_DOG.Text = ""
            tbN_DOG.Enabled = False
            tbD_DOG.Enabled = False
        Else
            'тут шаманство так как date operacii может быть или дата платежного документа, или дата справки
            cmbKODOP.Items.Clear()
            'очищаем стартовый набор видов операции
            DS_KODOP.Clear()
            'добовляем нужный в соответствии с указанным типом справки
            If Read_VIDOP_DS_2(cmbKODOP, DS_KODOP, "0", sDate) = 0 Then
                ' On the no-PS branch the operation list is reloaded with "0" in place of the
                ' character read from the PS text, and a 0 result from Read_VIDOP_DS_2 clears the
                ' selection.
                cmbKODOP.SelectedIndex = -1
            End If
            'Тут шаманство для того чтобы валюта стерлась пока не будет выбран пс
            btnTuningKODOP.Enabled = False
            ' The selection is cleared before the items so the previous currency does not stay on
            ' screen. The texts are blanked only when VALWRead_For_2 returns 0.
            cmbVALK.SelectedIndex = -1
            cmbVALK.Items.Clear()
            cmbNameVALK.Items.Clear()
            If VALWRead_For_2(cmbVALK, cmbNameVALK) = 0 Then
                cmbVALK.Text = ""
                cmbNameVALK.Text = ""
            End If
            'добавляем по договору сделка
            tbN_DOG.Enabled = True
            tbD_DOG.Enabled = True
        End If

        ' Called on both branches so these fields follow the new PS state.
        SetEnabled_D_OZHID()
        SetEnabled_D_AVANS()

    End Sub

    Private Sub cmbPS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPS.TextChanged
    End Sub

    Private Sub cmbPS_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPS.Validated
    End Sub

    Private Sub cmbExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        Me.Close()
    End Sub

    Private Sub tbD_SPR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR.TextChanged
        FiltrInputDate(tbD_SPR)
    End Sub

    Private Sub tbD_SPR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR.LostFocus
        FormatInputDate(tbD_SPR, True)
    End Sub

    Private Sub tbSUMP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSUMP.TextChanged
        FiltrInputSum(tbSUMP)
    End Sub

    ''' <summary>
    ''' Reformats the sum through FormatInputSum with the argument 16 when the user leaves the
    ''' field; TextChanged only filters characters.
    ''' </summary>
    Private Sub tbSUMP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.LostFocus
        FormatInputSum(tbSUMP, 16)

    End Sub

    Private Sub tbSUMK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSUMK.TextChanged
        FiltrInputSum(tbSUMK)
    End Sub

    ''' <summary>
    ''' Clears the selection on entry, as tbD_SPR does, so the first keystroke does not replace the
    ''' whole sum.
    ''' </summary>
    Private Sub tbSUMK_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.GotFocus
        tbSUMK.SelectionLength = 0
    End Sub

    Private Sub tbSUMK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.LostFocus

        FormatInputSum(tbSUMK, 16)
        '04.11.2010 Копирование сумы в платежном документе в сумму в справке.
        If Len(Trim(cmbVALP.Text)) > 0 And Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            ' When both currency codes match, the payment sum replaces whatever was typed into the
            ' certificate sum, after formatting. Two empty codes do not count as a match.
            tbSUMK.Text = tbSUMP.Text
        End If


    End Sub

    Private Sub tbNumberSpravki_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNumberSpravki.TextChanged
        FiltrInputNumber(tbNumberSpravki)
    End Sub

    Private Sub tbNPP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNPP.TextChanged
        FiltrInputNumber(tbNPP)
    End Sub
    Private Sub cmbVALK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVALK.SelectedIndexChanged
        cmbNameVALK.SelectedIndex = cmbVALK.SelectedIndex
    End Sub

    Private Sub cmbVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub cmbVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK.KeyPress
        If e.KeyChar = Chr(13) Then ' нажата клавиша Enter
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Copies the payment sum into tbSUMK whenever the trimmed codes are equal. Unlike
    ''' tbSUMK_LostFocus and cmbNameVALK_LostFocus, there is no non-empty check, so two empty codes
    ''' ("" = "") also copy.
    ''' </summary>
    Private Sub cmbVALK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.LostFocus
        '04.11.2010 Копирование сумы в платежном документе в сумму в справке.
        If Trim(cmbVALP.Text) = Trim(cmbVALK.Text) Then
            tbSUMK.Text = tbSUMP.Text
        End If
    End Sub

    ''' <summary>
    ''' Applies the same check as cmbVALP_Validated, but the message depends on cmbPS. With no PS
    ''' the list is the full set from VALWRead_For_2; with a PS it is the restricted set from
    ''' PSVALWRead. The error text tells which of the two lacks the code.
    ''' </summary>
    Private Sub cmbVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.Validated
        If Len(cmbVALK.Text.Trim) <> 0 Then
            cmbVALK.SelectedIndex = cmbVALK.FindStringExact(cmbVALK.Text.Trim)
            If cmbVALK.SelectedIndex < 0 Then
                If Len(cmbPS.Text.Trim) = 0 Then
                    MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                Else
                    MsgError("Код валюты отсутствует в списке.", "Сообщение")
                End If
                cmbVALK.Focus()
                cmbNameVALK.SelectedIndex = -1
                Exit Sub
            End If
        Else
            cmbNameVALK.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Copies the payment sum only when both codes match and are non-empty. Leaving either currency
    ''' combo can therefore overwrite a sum already typed in tbSUMK.
    ''' </summary>
    Private Sub cmbNameVALK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALK.LostFocus
        If cmbVALP.Text.Trim = cmbVALK.Text.Trim And cmbVALK.Text.Trim.Length > 0 Then
            tbSUMK.Text = tbSUMP.Text
        End If
    End Sub

    Private Sub cmbNameVALK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        cmbVALK.SelectedIndex = cmbNameVALK.SelectedIndex
    End Sub

    Private Sub cmbNameVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameVALK.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbNameVALK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNameVALK.KeyPress
        If e.KeyChar = Chr(13) Then ' нажата клавиша Enter
            e.Handled = True
        End If
    End Sub

    Private Sub cmbNumberSpravki_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNumberSpravki.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Enter goes straight to tbNPP; the KeyPress handler below swallows the carriage return.
    ''' </summary>
    Private Sub cmbNumberSpravki_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNumberSpravki.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            tbNPP.Focus()
        End If
    End Sub
    Private Sub cmbNumberSpravki_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNumberSpravki.KeyPress
        If e.KeyChar = Chr(13) Then ' нажата клавиша Enter
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Shows the NAMEOP of the exactly matching operation as cmbKODOP's tooltip, switching the
    ''' tooltip off and on around the update; no match clears the tooltip. It then fills tbKODOP
    ''' through KodopName and calls the two SetEnabled routines.
    ''' </summary>
    Private Sub cmbKODOP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODOP.SelectedIndexChanged
        Dim iPOSTATSchetToolTip As Integer

        'показать текстовые значения наименование вида операции
        iPOSTATSchetToolTip = cmbKODOP.FindStringExact(cmbKODOP.Text.Trim)
        If iPOSTATSchetToolTip >= 0 Then
            ToolTipKODOP.Active = False
            ToolTipKODOP.SetToolTip(cmbKODOP, DS_KODOP.Tables(0).Rows(iPOSTATSchetToolTip).Item("NAMEOP").ToString)
            ToolTipKODOP.Active = True
        Else
            ToolTipKODOP.SetToolTip(cmbKODOP, "")
        End If

        If cmbKODOP.Text.Trim.Length > 0 Then
            tbKODOP.Text = KodopName(cmbKODOP.Text.Trim)
        Else
            tbKODOP.Text = ""
        End If

        SetEnabled_D_OZHID()
        SetEnabled_D_AVANS()

    End Sub

    ''' <summary>
    ''' Every edit blanks the tooltip and tbKODOP. SelectedIndexChanged refills both once the text
    ''' matches a list item, and Validated refills tbKODOP.
    ''' </summary>
    Private Sub cmbKODOP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODOP.TextChanged

        ToolTipKODOP.SetToolTip(cmbKODOP, "")
        tbKODOP.Text = ""

    End Sub

    ''' <summary>
    ''' When chkPRIZ_BCARD is disabled, the TabDopInfo page is selected first, because a control on
    ''' a page that is not shown is not visible and cannot take focus; tbU_ISB_ID is then focused.
    ''' </summary>
    Private Sub tbPrim_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPrim.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            If chkPRIZ_BCARD.Enabled Then
                chkPRIZ_BCARD.Focus()
            Else
                TabSPR_VAL_OPR.SelectedTab = TabDopInfo
                tbU_ISB_ID.Focus()
            End If
        End If
    End Sub

    Private Sub tbD_PRED_BANK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.TextChanged
        FiltrInputDate(tbD_PRED_BANK)
    End Sub

    Private Sub tbD_PRED_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_BANK.KeyDown
        If e.KeyCode = Keys.Enter Then ' нажата клавиша Enter
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PRED_BANK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BANK.LostFocus
        FormatInputDate(tbD_PRED_BANK, True)
    End Sub

    ''' <summary>
    ''' Copies the stored names and positions into the three FIO/DOL pairs only when editing, or
    ''' when inserting with a positive _spr_id; otherwise the fields keep their current content. The
    ''' row must carry the columns FIO_BANK, DOL_BANK, FIO_RES_1, DOL_RES_1, FIO_RES_2 and
    ''' DOL_RES_2.
    ''' </summary>
    Private Sub Fill_TabUpolnom(ByVal row As DataRow)

        If (_userOperation = Action.Insert And _spr_id > 0) Or _userOperation = Action.Edit Then
            cmbFIOUpolnomB.Text = row("FIO_BANK").ToString()
            tbDOLUpolnomB.Text = row("DOL_BANK").ToString()

            cmbFIOUpolnomR1.Text = row("FIO_RES_1").ToString()
            tbDOLUpolnomR1.Text = row("DOL_RES_1").ToString()

            cmbFIOUpolnomR2.Text = row("FIO_RES_2").ToString()
            tbDOLUpolnomR2.Text = row("DOL_RES_2").ToString()
        End If

    End Sub

    ''' <summary>
    ''' Reloads the name lists. UPOLNOMB_SELECT for the bank fills cmbFIOUpolnomB, then
    ''' UPOLNOMR_SELECT for the bank and resident fills both cmbFIOUpolnomR1 and cmbFIOUpolnomR2.
    ''' All three lists are cleared first, so a failed query leaves its lists empty, and a failure
    ''' in the first query shows an error and skips the second.
    ''' </summary>
    Private Sub FillTabPodpisi()
        Dim i As Integer

        cmbFIOUpolnomB.Items.Clear()
        cmbFIOUpolnomR1.Items.Clear()
        cmbFIOUpolnomR2.Items.Clear()

        Try
            Dim DA As New SqlDataAdapter("EXECUTE UPOLNOMB_SELECT " _
                                       & "@BANK_ID = " + BCCAS.Current.Bank.ID.ToString + "," _
                                       & "                         @PR_SPR  = '*'," _
                                       & "                         @BLOCK   = '*' ", gConString)
            ' The shared DataSet is cleared before Fill so a repeated call does not append rows to
            ' those already loaded.
            DS_UpolnomBID.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS_UpolnomBID, "UPOLNOMB")

            If DS_UpolnomBID.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS_UpolnomBID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomB.Items.Add(DS_UpolnomBID.Tables(0).Rows(i).Item("FIO"))
                Next
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMB." + vbCrLf + ex.ToString, Me.Text)
            ' Exit Sub inside Catch still runs the Finally, so the connection is closed before
            ' returning.
            Exit Sub
        Finally
            gConString.Close()
        End Try

        Try
            Dim DA As New SqlDataAdapter("EXECUTE UPOLNOMR_SELECT " _
                                       & "@BANK_ID       = " + BCCAS.Current.Bank.ID.ToString + "," _
                                       & "                         @RESIDENT_ID   = " + _resident_id.ToString + "," _
                                       & "                         @BLOCK         = '*' ", gConString)


            DS_UpolnomRID.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS_UpolnomRID, "UPOLNOMR")
            ' Both resident combos receive the same names in the same order, so either signer can
            ' be picked from the full list.
            If DS_UpolnomRID.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS_UpolnomRID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomR1.Items.Add(DS_UpolnomRID.Tables(0).Rows(i).Item("FIO"))
                    cmbFIOUpolnomR2.Items.Add(DS_UpolnomRID.Tables(0).Rows(i).Item("FIO"))
                Next
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMR." + vbCrLf + ex.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub

End Class
