' Partial form code for the signatures tab and several input fields of the confirmation form.
' FillTabPodpisi loads the people lists into DS_UpolnomBID and DS_UpolnomRID, and the combo
' handlers later read those same datasets by row index, so the lists must be filled before any
' selection. Enter-key handlers pair KeyDown, which moves focus, with KeyPress, which swallows the
' carriage return, so Enter walks a fixed field order. Check_D_OZHID_D_END and
' Check_F1_VBK_R7_2_1_PRIZ call stored procedures and return True or False to their callers.
' SelectGTD and SelectSTAT open a picker dialog and reload the document fields from whichever
' source the user chose.
Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports ClosedXML
Imports ClosedXML.Excel


Partial Public Class FrmSPR_CONFIRMD_181I
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    '---------------------------------------------Занчения полей--------------------------------------------------
    '-------------------------------------------------------------------------------------------------------------
    '------------------------------------------------------------------------------------------
#End Region

    ''' <summary>
    ''' Fills cmbFIOUpolnomB from UPOLNOMB and both resident combos from UPOLNOMR. Each combo item
    ''' is added in dataset row order, so item i always matches Tables(0) row i; the
    ''' SelectedIndexChanged handlers depend on that.
    ''' </summary>
    Private Sub FillTabPodpisi()
        Dim I As Integer

        '----------------------
        '-- Заполняем ComboBox для ФИО полномочного
        '----------------------
        cmbFIOUpolnomB.Items.Clear()
        cmbFIOUpolnomR1.Items.Clear()
        cmbFIOUpolnomR2.Items.Clear()

        Try
            ' The bank ID is written into the SQL text, and both @PR_SPR and @BLOCK get the
            ' literal '*'.
            Dim cmd As New SqlDataAdapter("EXECUTE UPOLNOMB_SELECT @BANK_ID = " & BCCAS.Current.Bank.ID.ToString & _
                        ",                         @PR_SPR  = '*'," & _
                        "                         @BLOCK   = '*' ", gConString)
            ' Clearing before Fill keeps rows from a previous call from piling up ahead of the new
            ' ones, which would shift the index mapping.
            DS_UpolnomBID.Clear()
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(DS_UpolnomBID, "UPOLNOMB")

            If DS_UpolnomBID.Tables(0).Rows.Count > 0 Then    ' Если есть
                For I = 0 To DS_UpolnomBID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomB.Items.Add(DS_UpolnomBID.Tables(0).Rows(I)("FIO"))
                Next I
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbCrLf & ex.ToString, Text)
            ' A failure here leaves the UPOLNOMR query unrun and both resident combos empty; the
            ' Finally block still closes the connection before leaving.
            Exit Sub
        Finally
            gConString.Close()
        End Try

        ' --------------------------------------------------------

        Try
            Dim cmd As New SqlDataAdapter("EXECUTE UPOLNOMR_SELECT @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                        ",                         @RESIDENT_ID   = " & _resident_id.ToString & _
                        ",                         @BLOCK         = '*' ", gConString)
            DS_UpolnomRID.Clear()
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(DS_UpolnomRID, "UPOLNOMR")

            If DS_UpolnomRID.Tables(0).Rows.Count > 0 Then    ' Если есть
                For I = 0 To DS_UpolnomRID.Tables(0).Rows.Count - 1
                    ' Both resident combos get the same rows, so the index of either one addresses
                    ' DS_UpolnomRID.
                    cmbFIOUpolnomR1.Items.Add(DS_UpolnomRID.Tables(0).Rows(I)("FIO"))
                    cmbFIOUpolnomR2.Items.Add(DS_UpolnomRID.Tables(0).Rows(I)("FIO"))
                Next I
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & vbCrLf & ex.ToString, Text)
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Checks the expected date against the term of the selected passport. Returns True when the
    ''' check passes and False when it fails. sD_END receives the end date as dd.MM.yyyy, or "" when
    ''' the procedure returns no end date. If an exception occurs, a message is shown, False is
    ''' returned and sD_END may be left unchanged.
    ''' </summary>
    Private Function Check_D_OZHID_D_END(ByRef sD_END As String) As Boolean
        Dim RC As Integer
        Dim tmpPS_ID As String
        Dim tmpDOG_ID As String
        Dim tmpDOG_NPP As String
        Dim cmd As SqlDataAdapter
        Dim ds As New DataSet

        ' Starts as True, so an RC value other than 0, 10 or 100 also counts as a pass.
        Check_D_OZHID_D_END = True

        Try
            ' A PS ID of zero or below is sent as SQL NULL instead of a number.
            If _ps_id > 0 Then
                tmpPS_ID = _ps_id.ToString
            Else
                tmpPS_ID = "NULL"
            End If
            tmpDOG_ID = "NULL"      ' всегда NULL
            tmpDOG_NPP = "NULL"      ' всегда NULL
            ' @D_END and @RC are sent as NULL and 0. The results are read back from the D_END and
            ' RC columns of the first returned row, not from output parameters.
            cmd = New SqlDataAdapter("EXECUTE CHECK_D_OZHID_D_END  @BANK_ID" & vbTab & "   = " & BCCAS.Current.Bank.ID.ToString & _
                     ",  @RESIDENT_ID  = " & _resident_id.ToString & _
                     ",  @PS_ID        = " & tmpPS_ID & _
                     ",  @DOG_ID       = " & tmpDOG_ID & _
                     ",  @DOG_NPP      = " & tmpDOG_NPP & _
                     ",  @D_OZHID      = " & FormatDateForSQL(tbD_OZHID.Text.Trim) & _
                     ",  @D_END        = NULL ,  @RC           = 0", gConString)
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(ds)
            ' Assumes the procedure returns at least one row. An empty result throws, lands in
            ' Catch and the check fails.
            If IsDBNull(ds.Tables(0).Rows(0).Item("D_END")) Then 'если D_END IS NULL
                sD_END = ""
            Else
                sD_END = Format(ds.Tables(0).Rows(0).Item("D_END"), "dd.MM.yyyy")
            End If
            ' A NULL RC fails the implicit Integer conversion, throws, and ends in the Catch
            ' branch as a failed check.
            RC = ds.Tables(0).Rows(0).Item("RC")
            Select Case RC
                Case 0 ' поле D_END заполнено, D_OZHID между D_BEGIN и D_END включительно, все ОК
                    Check_D_OZHID_D_END = True
                Case 10 ' -- Не указаны идентификаторы договора и ПС.
                    Check_D_OZHID_D_END = False
                    MsgError("Не указаны идентификаторы договора и ПС.", Text)
                ' No message is shown in this case; the caller receives False together with the
                ' end date in sD_END.
                Case 100 ' поле D_OZHID не между D_BEGIN и D_END
                    Check_D_OZHID_D_END = False
            End Select

        Catch ex As Exception
            Check_D_OZHID_D_END = False
            MsgError("Ошибка при выполнении процедуры CHECK_D_OZHID_D_END." & vbCrLf & ex.ToString, Text)
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Enter on the signatures tab follows this order: tbDOLUpolnomB, cmbFIOUpolnomB,
    ''' tbDOLUpolnomR1, cmbFIOUpolnomR1, tbDOLUpolnomR2, cmbFIOUpolnomR2, and then back to the main
    ''' tab.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbDOLUpolnomR1.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomB.KeyPress
        ' Marking the Enter character handled stops the combo from processing it after KeyDown has
        ' already moved focus.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbFIOUpolnomB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged
        Dim I As Integer

        ' The selected index is used directly as a row number in DS_UpolnomBID. An index of -1 (no
        ' match or no selection) leaves the position text as it was.
        I = cmbFIOUpolnomB.SelectedIndex
        If I >= 0 Then
            If IsDBNull(DS_UpolnomBID.Tables(0).Rows(I).Item("DOL")) Then
                tbDOLUpolnomB.Text = ""
            Else
                tbDOLUpolnomB.Text = DS_UpolnomBID.Tables(0).Rows(I).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbDOLUpolnomR2.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR1.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged
        Dim I As Integer

        I = cmbFIOUpolnomR1.SelectedIndex
        If I >= 0 Then
            ' Reads DS_UpolnomRID at the same index that FillTabPodpisi used when it added the
            ' item; a NULL position becomes an empty string.
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(I).Item("DOL")) Then
                tbDOLUpolnomR1.Text = ""
            Else
                tbDOLUpolnomR1.Text = DS_UpolnomRID.Tables(0).Rows(I).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    Private Sub tbDOLUpolnomR2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomR2.GotFocus
        ' Clearing the selection on focus keeps the first keystroke from replacing the whole
        ' existing text.
        tbDOLUpolnomR2.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbFIOUpolnomR2.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the last signatures field switches to TabOSNOV. Focus goes to the
            ' certificate number when it is editable, and to tbNPP otherwise.
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            If tbNumberSpravki.Enabled = True Then
                tbNumberSpravki.Focus()
            Else
                tbNPP.Focus()
            End If
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR2.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
        Dim I As Integer

        I = cmbFIOUpolnomR2.SelectedIndex
        If I >= 0 Then
            ' Same row lookup as R1: both resident combos share DS_UpolnomRID, so the same index
            ' gives the same person's position.
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(I).Item("DOL")) Then
                tbDOLUpolnomR2.Text = ""
            Else
                tbDOLUpolnomR2.Text = DS_UpolnomRID.Tables(0).Rows(I).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    Private Sub tbDOLUpolnomB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomB.GotFocus
        tbDOLUpolnomB.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbFIOUpolnomB.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomR1.GotFocus
        tbDOLUpolnomR1.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbFIOUpolnomR1.Focus()
        End If
    End Sub

    Private Sub tbD_IZM_FOR_KOR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.GotFocus
        tbD_IZM_FOR_KOR.SelectionLength = 0
    End Sub

    Private Sub tbD_IZM_FOR_KOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_IZM_FOR_KOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Moves forward through tab-stop controls, including nested containers, and wraps
            ' around after the last control.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_IZM_FOR_KOR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbD_IZM_FOR_KOR.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbD_IZM_FOR_KOR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.LostFocus
        FormatInputDate(tbD_IZM_FOR_KOR, True) ' Форматируем и проверяем дату
    End Sub

    ''' <summary>
    ''' TextChanged filters each edit while the user types; the LostFocus handler above formats and
    ''' checks the full date only when the field is left.
    ''' </summary>
    Private Sub tbD_IZM_FOR_KOR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.TextChanged
        FiltrInputDate(tbD_IZM_FOR_KOR) ' Фильтруем ввод для даты
    End Sub

    Private Sub tbD_OZHID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.GotFocus
        tbD_OZHID.SelectionLength = 0
    End Sub

    Private Sub tbD_OZHID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_OZHID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbD_OZHID.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbD_OZHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.LostFocus
        FormatInputDate(tbD_OZHID, True) ' Форматируем и проверяем дату
    End Sub

    Private Sub tbD_OZHID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.TextChanged
        FiltrInputDate(tbD_OZHID) ' Фильтруем ввод для даты
    End Sub

    ''' <summary>
    ''' Enabled_gb168T also runs from SelectedIndexChanged, so the group is refreshed both when the
    ''' selection changes and when typed text loses focus.
    ''' </summary>
    Private Sub cmbKODS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.LostFocus
        Enabled_gb168T()
    End Sub

    Private Sub cmbKODS_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.Validated
        If Len(cmbKODS.Text.Trim) <> 0 Then
            ' FindStringExact maps the typed code to a list item and returns -1 when no item
            ' matches. In that case focus is sent back to the field and the name combo is cleared.
            cmbKODS.SelectedIndex = cmbKODS.FindStringExact(cmbKODS.Text.Trim)
            If cmbKODS.SelectedIndex < 0 Then
                MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                cmbKODS.Focus()
                cmbName_KODS.SelectedIndex = -1
            End If
        Else
            ' An empty code clears the paired name combo so the two lists do not disagree.
            cmbName_KODS.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbPRIZ_POST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPRIZ_POST.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbPRIZ_POST_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPRIZ_POST.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbPRIZ_POST_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRIZ_POST.SelectedIndexChanged

        ' Активизация и очистка поля "Дата ожидаемого поступления".
        If cmbPRIZ_POST.Text.Trim.Length > 0 Then
            ' Only the first character of the selected text matters: "2" enables the expected-date
            ' field, and any other value, or an empty text, clears and disables it.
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


        ' Активизация и очистка полей суммы таможенных пошлин "По описанию" и "К вычету".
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

    Private Sub tbPRIM_VBK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_VBK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbPRIM_VBK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPRIM_VBK.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKODS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter skips disabled fields, trying tbD_IZM_FOR_KOR, then tbPRIM_VBK, then tbPrim.
            If tbD_IZM_FOR_KOR.Enabled Then
                tbD_IZM_FOR_KOR.Focus()
            ElseIf tbPRIM_VBK.Enabled Then
                tbPRIM_VBK.Focus()
            Else
                tbPrim.Focus()
            End If
        End If
    End Sub

    Private Sub cmbKODS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODS.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKODS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.SelectedIndexChanged
        ' The code and name lists are kept aligned by index. SelectedIndexChanged fires only when
        ' the index actually changes, so this mutual assignment stops after one round.
        cmbName_KODS.SelectedIndex = cmbKODS.SelectedIndex
        Enabled_gb168T() ' делаем доступной группу полей на вкладке [Показатели раздела 7 ВБК] 
    End Sub

    Private Sub cmbName_KODS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbName_KODS.SelectedIndexChanged
        cmbKODS.SelectedIndex = cmbName_KODS.SelectedIndex
    End Sub

    Private Sub tbD_ACCEPT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.GotFocus
        tbD_ACCEPT.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Enter on the acceptance date always goes to tbNPP instead of following tab order.
    ''' </summary>
    Private Sub tbD_ACCEPT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ACCEPT.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbNPP.Focus()
        End If
    End Sub

    Private Sub tbD_ACCEPT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbD_ACCEPT.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbD_ACCEPT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.LostFocus
        FormatInputDate(tbD_ACCEPT, True) ' Форматируем и проверяем дату
    End Sub

    ''' <summary>
    ''' Returns False only when the PS row has a non-NULL F1_VBK_R7_2_1_PRIZ. It returns True when
    ''' no PS is selected, when character 20 of cmbUK.Text is "5" or "6", and when the read fails
    ''' after showing a message.
    ''' </summary>
    Private Function Check_F1_VBK_R7_2_1_PRIZ() As Boolean
        Dim cmd As SqlDataAdapter
        Dim ex As System.Exception
        Dim ds As New DataSet

        Check_F1_VBK_R7_2_1_PRIZ = True
        If _ps_id = 0 Then Exit Function ' ПС не выбран
        ' This needs cmbUK.Text to be at least 20 characters long, because Substring(19, 1) runs
        ' outside the Try block.
        If cmbUK.Text.Substring(19, 1) = "5" Or cmbUK.Text.Substring(19, 1) = "6" Then Exit Function ' форма 1.0 | 1.1 3-КА4

        Try ' читаем значение признака F1_VBK_R7_2_1_PRIZ в таблице PS
            ' This query takes the bank ID from gBANK_ID, while the other queries here use
            ' BCCAS.Current.Bank.ID.
            cmd = New SqlDataAdapter("EXECUTE PS_SELECT_BY_ID  " & _
                "@BANK_ID     = " & gBANK_ID & ", " & _
                "@RESIDENT_ID = " & _resident_id.ToString & ", " & _
                "@PS_ID       = " & _ps_id.ToString, gConString)
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(ds)
            If ds.Tables(0).Rows.Count = 0 Then
                MsgError("Ошибка чтения информации из таблицы  PS. ", Text)
                Exit Function
            End If
            If IsDBNull(ds.Tables(0).Rows(0).Item("F1_VBK_R7_2_1_PRIZ")) = False Then
                Check_F1_VBK_R7_2_1_PRIZ = False
            End If
        Catch ex
            MsgError("Ошибка чтения информации из таблицы  PS." & vbCrLf & ex.ToString, Text)
        Finally
            gConString.Close()
        End Try

    End Function

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        ' An empty document code, "01_3" or "01_4" routes to SelectGTD; any other code routes to
        ' SelectSTAT.
        If cmbKODD.Text.Length = 0 Or cmbKODD.Text = "01_3" Or cmbKODD.Text = "01_4" Then
            SelectGTD()
        Else
            SelectSTAT()
        End If
    End Sub

    Private Sub SelectGTD()
        Dim F As FrmGTD_ListView

        ' The dialog receives the current PD_ID_GTD_ID and the UK text. After it closes, an empty
        ' pFrom means nothing was chosen.
        F = New FrmGTD_ListView(_resident_id, _ps_id, PD_ID_GTD_ID, cmbUK.Text.Trim)
        F.ShowDialog()

        If F.pFrom.Trim.Length() > 0 Then
            ' Reloads only when a new positive ID differs from the current one or the source
            ' changed. Picking the same ID from the same source skips the reload, but MakePrimVBK
            ' still runs.
            If (F.pPD_ID_GTD_ID > 0 And F.pPD_ID_GTD_ID <> PD_ID_GTD_ID) Or sFrom <> F.pFrom Then
                PD_ID_GTD_ID = F.pPD_ID_GTD_ID
                sFrom = F.pFrom

                ' Fields are locked first. A SPR_CONFIRM source unlocks them, GTD keeps them
                ' locked, and SPR_CONFIRM_VBK unlocks them only if the read filled
                ' tbPRIM_VBK_GR12.
                SetDTFieldsReadOnly(True)
                If F.pFrom = "SPR_CONFIRM" Then
                    Read_DT_FROM_SPR_CONFIRM()
                    SetDTFieldsReadOnly(False)
                ElseIf F.pFrom = "GTD" Then
                    Read_DT_FROM_GTD()
                ElseIf F.pFrom = "SPR_CONFIRM_VBK" Then
                    Read_DT_FROM_SPR_CONFIRM_VBK()
                    If Me.tbPRIM_VBK_GR12.Text.Trim.Length > 0 Then
                        SetDTFieldsReadOnly(False)
                    End If
                    BCCAS.Message.Information("После добавления справки на основе ДТ из другого Банка по переводному УК, не забудьте в прежнем подтверждающем документе, который был скорректирован данным подтверждающим документом, установить признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"".", Me.Text)
                Else
                    MsgError("Нет обработки для " & F.pFrom & " в процедуре SelectGTD.", "Информация для разработчиков")
                End If
            End If
        End If
        ' The dialog's properties are read before Dispose. MakePrimVBK runs whether or not
        ' anything was chosen.
        F.Dispose()
        Call MakePrimVBK()
    End Sub

    Private Sub SelectSTAT()
        Dim F As FrmSTAT_ListView

        F = New FrmSTAT_ListView(_resident_id, _ps_id, PD_ID_GTD_ID, cmbUK.Text.Trim)
        F.ShowDialog()

        If F.pFrom.Trim.Length() > 0 Then
            If (F.pPD_ID_STAT_ID > 0 And F.pPD_ID_STAT_ID <> PD_ID_GTD_ID) Or sFrom <> F.pFrom Then
                ' The picked ID is stored in the same PD_ID_GTD_ID field that SelectGTD uses, so
                ' both pickers share one current-document ID.
                PD_ID_GTD_ID = F.pPD_ID_STAT_ID
                sFrom = F.pFrom

                SetDTFieldsReadOnly(True)
                If F.pFrom = "SPR_CONFIRM" Then
                    Read_DT_FROM_SPR_CONFIRM()
                    SetDTFieldsReadOnly(False)
                ElseIf F.pFrom = "SPR_CONFIRM_VBK" Then
                    Read_DT_FROM_SPR_CONFIRM_VBK()
                    If Me.tbPRIM_VBK_GR12.Text.Trim.Length > 0 Then
                        SetDTFieldsReadOnly(False)
                    End If
                    BCCAS.Message.Information("После добавления справки на основе статформы из другого Банка по переводному УК, не забудьте в прежнем подтверждающем документе, который был скорректирован данным подтверждающим документом, установить признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"".", Me.Text)
                Else
                    MsgError("Нет обработки для " & F.pFrom & " в процедуре SelectSTAT.", "Информация для разработчиков")
                End If
            End If
        End If
        F.Dispose()
        Call MakePrimVBK()
    End Sub

End Class
