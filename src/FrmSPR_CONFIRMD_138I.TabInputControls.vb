' Handles data entry on the confirmation-document form. Date fields are formatted and filtered
' through Common helpers, the Enter key moves focus along fixed chains, and dependent fields are
' enabled or cleared according to the reason code, the correction checkbox and the country code.
' FillTabPodpisi loads the signer datasets DS_UpolnomBID and DS_UpolnomRID and adds their FIO
' values to the combos in row order. The SelectedIndexChanged handlers then read a combo's
' SelectedIndex as a row index into those datasets, so the datasets must be filled before a
' selection is made. Two stored-procedure checks and the document selection dialog read
' _resident_id, _ps_id and LN_PS from the form.
Imports BCCAS

Partial Public Class FrmSPR_CONFIRMD_138I
    Inherits System.Windows.Forms.Form

    '   Переменные для определения свойств процедуры отображения на компоненте на Форме
    '   Завершение оперделений свойств
    '   Датасеты для обработки спаравочников - Upolnom....


#Region "Процедуры обработок событий на компонентах Формы"

#Region "Контроли введения данных для даты и проверки кода страны"

    ''' <summary>
    ''' After a control date passes validation, FormatInputDate normalises the text and clears
    ''' bNoError on failure, which stops the handler. When the control date, the document date and
    ''' an enabled term combo are all present, the control date must be later than the document
    ''' date. If it is, the term combo receives the day count between the two dates. Example: a
    ''' control date 30 days after the document date gives DateDiff 30, which is stored as "0030".
    ''' </summary>
    Private Sub tbD_KONTR_SROK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR_SROK.Validated
        Dim bNoError As Boolean = True

        Common.FormatInputDate(tbD_KONTR_SROK, bNoError)
        If bNoError = False Then Exit Sub
        Dim nKDD As Long
        If tbD_KONTR_SROK.Text.Trim.Length > 0 And cmbKONTR_SROK.Enabled And tbD_DOC.Text.Trim.Length > 0 Then
            ' Both branches run the same check and recomputation, so a term already typed in the
            ' combo is overwritten by the computed day count.
            If cmbKONTR_SROK.Text.Trim.Length = 0 Then
                ' The >= comparison rejects equal dates as well as earlier ones. On rejection the
                ' term combo keeps its previous text, and focus returns to the date field on the
                ' TabDopInfo tab.
                If Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual(tbD_KONTR_SROK.Text.Trim) Then
                    Beep()
                    MsgBox("Контрольная дата не может быть меньше или равна Дате ПД.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_KONTR_SROK.Focus()
                Else
                    nKDD = DateDiff(DateInterval.Day, Common.Convert_DDdotMMdotYYYY_To_Date(tbD_DOC.Text.Trim), Common.Convert_DDdotMMdotYYYY_To_Date(tbD_KONTR_SROK.Text.Trim))
                    cmbKONTR_SROK.Text = nKDD.ToString
                    ' PadLeft only lengthens shorter strings: 7 becomes "0007", while a count
                    ' above 9999 keeps all of its digits.
                    cmbKONTR_SROK.Text = cmbKONTR_SROK.Text.PadLeft(4, "0")
                End If
            Else
                If Common.FormatDateForEqual(tbD_DOC.Text.Trim) >= Common.FormatDateForEqual(tbD_KONTR_SROK.Text.Trim) Then
                    Beep()
                    MsgBox("Контрольная дата не может быть меньше или равна Дате ПД.", MsgBoxStyle.Exclamation, Me.Text)
                    TabSPR_CONFIRM.SelectedTab = TabDopInfo
                    tbD_KONTR_SROK.Focus()
                Else
                    nKDD = DateDiff(DateInterval.Day, Common.Convert_DDdotMMdotYYYY_To_Date(tbD_DOC.Text.Trim), Common.Convert_DDdotMMdotYYYY_To_Date(tbD_KONTR_SROK.Text.Trim))
                    cmbKONTR_SROK.Text = nKDD.ToString
                    cmbKONTR_SROK.Text = cmbKONTR_SROK.Text.PadLeft(4, "0")
                End If
            End If
        ElseIf tbD_KONTR_SROK.Text.Trim.Length = 0 And (cmbKONTR_SROK.Text.Trim.ToUpper <> "НДАН" And cmbKONTR_SROK.Text.Trim.ToUpper <> "СВТР" And cmbKONTR_SROK.Text.Trim.ToUpper <> "0000") Then
            cmbKONTR_SROK.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter advances to the next tab stop, including controls inside nested containers, and wraps
    ''' past the last control.
    ''' </summary>
    Private Sub cmbKONTR_SROK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKONTR_SROK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter jumps straight to tbU_ISB_ID instead of following the tab order.
    ''' </summary>
    Private Sub tbD_KONTR_SROK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_KONTR_SROK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbU_ISB_ID.Focus()
        End If
    End Sub

#End Region

#Region "Заполнение данными вкладки Юр.и Финансовые подписи"

    ''' <summary>
    ''' Rebuilds the three signer combos from two stored procedures: bank signers go into
    ''' cmbFIOUpolnomB, and resident signers go into both cmbFIOUpolnomR1 and cmbFIOUpolnomR2. If
    ''' the bank query fails, the method exits after the message, so the resident combos are left
    ''' empty.
    ''' </summary>
    Private Sub FillTabPodpisi()

        ' The combos are cleared before querying, so after a failure they hold no stale names that
        ' would point at wrong dataset rows.
        cmbFIOUpolnomB.Items.Clear()
        cmbFIOUpolnomR1.Items.Clear()
        cmbFIOUpolnomR2.Items.Clear()

        Try
            Dim indx As Integer
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE UPOLNOMB_SELECT @BANK_ID = " & Current.Bank.ID.ToString & _
                                                    ",                         @PR_SPR  = '*',                         @BLOCK   = '*' ", gConString)
            ' The dataset is cleared before Fill so that rows from an earlier call do not pile up
            ' and break the match between item index and row index.
            DS_UpolnomBID.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_UpolnomBID, "UPOLNOMB")
            If DS_UpolnomBID.Tables(0).Rows.Count > 0 Then
                For indx = 0 To DS_UpolnomBID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomB.Items.Add(DS_UpolnomBID.Tables(0).Rows(indx).Item("FIO"))
                Next
            End If
        Catch ex As Exception
            Common.MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbCrLf & ex.ToString, Me.Text)
            Exit Sub
        Finally
            gConSTring.Close()
        End Try

        Try
            Dim indx As Integer
            ' The resident list depends on _resident_id, so that field must be set before this
            ' method runs.
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE UPOLNOMR_SELECT @BANK_ID       = " & Current.Bank.ID.ToString & _
                                                    ",                         @RESIDENT_ID   = " & _resident_id.ToString & _
                                                    ",                         @BLOCK         = '*' ", gConString)
            DS_UpolnomRID.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_UpolnomRID, "UPOLNOMR")
            If DS_UpolnomRID.Tables(0).Rows.Count > 0 Then
                For indx = 0 To DS_UpolnomRID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomR1.Items.Add(DS_UpolnomRID.Tables(0).Rows(indx).Item("FIO"))
                    ' Both resident combos get the same rows in the same order, so each of them
                    ' indexes DS_UpolnomRID directly.
                    cmbFIOUpolnomR2.Items.Add(DS_UpolnomRID.Tables(0).Rows(indx).Item("FIO"))
                Next
            End If
        Catch ex As Exception
            Common.MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & vbCrLf & ex.ToString, Me.Text)
            Exit Sub
        Finally
            gConSTring.Close()
        End Try
    End Sub

#End Region

#Region "Функция контроля наличия вал.контроля"

    ' Проверка на наличие у ПС добавлений по валютному контролю одновременно с существующим D_OZHID
    Private Function Check_D_OZHID_D_END(ByRef sD_END As String) As Boolean
        ' Returns True only for RC 0 and False for RC 10 or 100, with a message only for 10. Any
        ' other RC leaves the default True; an exception (including an empty result) gives False. sD_END
        ' is set only when a row was read: "" for a NULL D_END, otherwise dd.MM.yyyy.
        Dim ds As New DataSet
        Dim da As SqlClient.SqlDataAdapter
        Dim sSQLParams, sps_id, sdog_id, sdog_npp As String
        Dim nRC As Integer

        Check_D_OZHID_D_END = True
        Try
            ' A PS id of zero or below is sent as SQL NULL, and the contract id and number are
            ' always NULL.
            If _ps_id > 0 Then sps_id = _ps_id.ToString Else sps_id = "NULL"
            sdog_id = "NULL"        ' Пока не надо
            sdog_npp = "NULL"        ' Пока не надо
            sSQLParams = "@BANK_ID" & vbTab & "   = " & Current.Bank.ID.ToString & _
                         ",  @RESIDENT_ID  = " & _resident_id.ToString & _
                         ",  @PS_ID        = " & sps_id & _
                         ",  @DOG_ID       = " & sdog_id & _
                         ",  @DOG_NPP      = " & sdog_npp & _
                         ",  @D_OZHID      = " & FormatDateForSQL(tbD_OZHID.Text.Trim) & _
                         ",  @D_END        = NULL" & _
                         " ,  @RC           = 0"
            ' D_END and RC are passed as NULL and 0; the values read back come from the D_END and
            ' RC columns of the first returned row.
            da = New SqlClient.SqlDataAdapter("EXECUTE CHECK_D_OZHID_D_END  " & sSQLParams, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)
            If IsDBNull(ds.Tables(0).Rows(0).Item("D_END")) Then
                sD_END = ""
            Else
                sD_END = Format(ds.Tables(0).Rows(0).Item("D_END"), "dd.MM.yyyy")
            End If
            nRC = CInt(ds.Tables(0).Rows(0).Item("RC"))
            Select Case nRC
                Case 0
                    Check_D_OZHID_D_END = True
                Case 10
                    Check_D_OZHID_D_END = False
                    MsgError("Не указаны идентификаторы договора и ПС.", Me.Text)
                Case 100
                    Check_D_OZHID_D_END = False
            End Select

        Catch ex As Exception
            Check_D_OZHID_D_END = False
            MsgError("Ошибка при выполнении процедуры CHECK_D_OZHID_D_END." + vbCrLf + ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Function

#End Region

#Region "Контроли введения данных для вкладки основания"

    ''' <summary>
    ''' Enter from the bank signer name moves on to the first resident signer's position field.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbDOLUpolnomR1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Suppresses the carriage-return character so the combo does not handle it itself; KeyDown has
    ''' already moved the focus.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomB.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True    'Turn off the Enter key press
        End If
    End Sub

    ''' <summary>
    ''' Shows the position (DOL) from the dataset row at the selected index. DBNull gives an empty
    ''' field, and no selection (-1) leaves the field unchanged. This relies on FillTabPodpisi
    ''' having added the items in row order.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged
        Dim nSelectInx As Integer
        nSelectInx = cmbFIOUpolnomB.SelectedIndex
        If nSelectInx >= 0 Then
            If IsDBNull(DS_UpolnomBID.Tables(0).Rows(nSelectInx).Item("DOL")) Then
                tbDOLUpolnomB.Text = ""
            Else
                tbDOLUpolnomB.Text = DS_UpolnomBID.Tables(0).Rows(nSelectInx).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter chain across the signatures tab: bank position, bank name, R1 position, R1 name, R2
    ''' position, R2 name, then the TabOSNOV tab.
    ''' </summary>
    Private Sub cmbFIOUpolnomR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbDOLUpolnomR2.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR1.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True    'Turn off the Enter key press
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged
        Dim nSelectInx As Integer
        nSelectInx = cmbFIOUpolnomR1.SelectedIndex
        If nSelectInx >= 0 Then
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(nSelectInx).Item("DOL")) Then
                tbDOLUpolnomR1.Text = ""
            Else
                tbDOLUpolnomR1.Text = DS_UpolnomRID.Tables(0).Rows(nSelectInx).Item("DOL").ToString.Trim
            End If
        End If
    End Sub

    ''' <summary>
    ''' On focus, the selection length is set to zero, so the position text is not highlighted and
    ''' typing does not replace it.
    ''' </summary>
    Private Sub tbDOLUpolnomR2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomR2.GotFocus
        tbDOLUpolnomR2.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbFIOUpolnomR2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Leaves the signatures tab for TabOSNOV and focuses tbNumberSpravki when it is enabled,
    ''' otherwise tbNPP.
    ''' </summary>
    Private Sub cmbFIOUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabSPR_CONFIRM.SelectedTab = TabOSNOV
            If tbNumberSpravki.Enabled Then
                tbNumberSpravki.Focus()
            Else
                tbNPP.Focus()
            End If
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR2.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True    'Turn off the Enter key press
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
        Dim nSelectInx As Integer
        nSelectInx = cmbFIOUpolnomR2.SelectedIndex
        If nSelectInx >= 0 Then
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(nSelectInx).Item("DOL")) Then
                tbDOLUpolnomR2.Text = ""
            Else
                tbDOLUpolnomR2.Text = DS_UpolnomRID.Tables(0).Rows(nSelectInx).Item("DOL").ToString.Trim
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

#End Region

#Region "Контроли введения данных для вкладки свидетельств и решений"

    Private Sub tbD_IZM_FOR_KOR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.GotFocus
        tbD_IZM_FOR_KOR.SelectionLength = 0
    End Sub

    Private Sub tbD_IZM_FOR_KOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_IZM_FOR_KOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_IZM_FOR_KOR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbD_IZM_FOR_KOR.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True    'Turn off the Enter key press
        End If
    End Sub

    ''' <summary>
    ''' The error flag from FormatInputDate is not checked here, unlike in tbD_KONTR_SROK_Validated,
    ''' so leaving the field goes ahead either way.
    ''' </summary>
    Private Sub tbD_IZM_FOR_KOR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.LostFocus
        Dim bNoError As Boolean = True

        Common.FormatInputDate(tbD_IZM_FOR_KOR, bNoError)
    End Sub

    ''' <summary>
    ''' Runs FiltrInputDate on every text change, including programmatic clears such as the one in
    ''' chkKOR_CheckedChanged.
    ''' </summary>
    Private Sub tbD_IZM_FOR_KOR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_IZM_FOR_KOR.TextChanged
        Common.FiltrInputDate(tbD_IZM_FOR_KOR)
    End Sub

#End Region

#Region "Контроли введения данных для вкладки дополнительной информации"

    Private Sub tbD_OZHID_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.GotFocus
        tbD_OZHID.SelectionLength = 0
    End Sub

    Private Sub tbD_OZHID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_OZHID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbD_OZHID.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True    'Turn off the Enter key press
        End If
    End Sub

    ''' <summary>
    ''' Formats the expected date when focus leaves. Check_D_OZHID_D_END passes this field's trimmed
    ''' text to FormatDateForSQL.
    ''' </summary>
    Private Sub tbD_OZHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.LostFocus
        Dim bNoError As Boolean = True

        Common.FormatInputDate(tbD_OZHID, bNoError)
    End Sub

    Private Sub tbD_OZHID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OZHID.TextChanged
        Common.FiltrInputDate(tbD_OZHID)
    End Sub

#End Region

#End Region

#Region "Код страны"

#Region "Обработка событий на компоненте код страны"

    ''' <summary>
    ''' Enabled_gb168T also runs from cmbKODS_SelectedIndexChanged, so the dependent group follows
    ''' the code whether the code was picked or typed.
    ''' </summary>
    Private Sub cmbKODS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.LostFocus

        Enabled_gb168T()

    End Sub

    ''' <summary>
    ''' Empty text clears the country name. Otherwise FindStringExact, which ignores case, selects
    ''' the matching item, and that raises SelectedIndexChanged to sync the name. A code not found
    ''' shows a message, returns focus to the field and clears the name.
    ''' </summary>
    Private Sub cmbKODS_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.Validated
        Dim nIndx As Integer

        If Len(cmbKODS.Text.Trim) = 0 Then
            cmbName_KODS.SelectedIndex = -1
        Else
            cmbKODS.SelectedIndex = cmbKODS.FindStringExact(cmbKODS.Text.Trim)
            nIndx = cmbKODS.SelectedIndex
            If nIndx < 0 Then
                MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                cmbKODS.Focus()
                cmbName_KODS.SelectedIndex = -1
                Exit Sub
            End If
        End If
    End Sub

#End Region

#End Region

#Region "Применение подтверждения при причине неподтверждения"
    Private Sub cmbPRIZ_POST_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPRIZ_POST.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    Private Sub cmbPRIZ_POST_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPRIZ_POST.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True    'Turn off the Enter key press
        End If
    End Sub

    ''' <summary>
    ''' A reason code starting with "2" enables the expected date; any other code, or empty text,
    ''' clears and disables it. The expected sums are enabled for codes starting with "2" or "3",
    ''' but only when an item is actually selected. Example: an item beginning with "3" clears and
    ''' disables the date but enables both sums.
    ''' </summary>
    Private Sub cmbPRIZ_POST_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPRIZ_POST.SelectedIndexChanged

        If cmbPRIZ_POST.Text.Trim.Length > 0 Then             '4.2017
            If cmbPRIZ_POST.Text.Substring(0, 1) = "2" Then tbD_OZHID.Enabled = True Else tbD_OZHID.Text = "" : tbD_OZHID.Enabled = False
        Else
            tbD_OZHID.Text = "" : tbD_OZHID.Enabled = False
        End If
        ' When SelectedIndex is -1, as with text typed by hand, the sums are always cleared and
        ' disabled, whatever the text starts with.
        If cmbPRIZ_POST.SelectedIndex >= 0 AndAlso (cmbPRIZ_POST.Text.Substring(0, 1) = "2" Or cmbPRIZ_POST.Text.Substring(0, 1) = "3") Then tbSUMP_OZHID.Enabled = True : tbSUMK_OZHID.Enabled = True Else tbSUMP_OZHID.Enabled = False : tbSUMK_OZHID.Enabled = False : tbSUMP_OZHID.Text = "" : tbSUMK_OZHID.Text = ""

    End Sub

#End Region

#Region "Контроль для примечания ПС для внутреннего картотеки"
    Private Sub tbPRIM_VBK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_VBK.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    Private Sub tbPRIM_VBK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPRIM_VBK.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True    'Turn off the Enter key press
        End If
    End Sub

#End Region

#Region "Код страны и Имя страны"
    ''' <summary>
    ''' Enter goes to the first enabled field among tbD_IZM_FOR_KOR and tbPRIM_VBK, and falls back
    ''' to tbPrim.
    ''' </summary>
    Private Sub cmbKODS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS.KeyDown
        If e.KeyCode = Keys.Enter Then
            If tbD_IZM_FOR_KOR.Enabled = True Then
                tbD_IZM_FOR_KOR.Focus()
            ElseIf tbPRIM_VBK.Enabled = True Then
                tbPRIM_VBK.Focus()
            Else
                tbPrim.Focus()
            End If
        End If
    End Sub

    Private Sub cmbKODS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODS.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True    'Turn off the Enter key press
        End If
    End Sub

    ''' <summary>
    ''' The code and name combos mirror each other's index, so both lists must hold countries in the
    ''' same order. The echo stops because the second assignment finds the index already equal and
    ''' raises no further event.
    ''' </summary>
    Private Sub cmbKODS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.SelectedIndexChanged
        cmbName_KODS.SelectedIndex = cmbKODS.SelectedIndex
        Enabled_gb168T()
    End Sub

    Private Sub cmbName_KODS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbName_KODS.SelectedIndexChanged
        cmbKODS.SelectedIndex = cmbName_KODS.SelectedIndex
    End Sub

#End Region

#Region "Контроли введения дат подтверждения"

    Private Sub tbD_ACCEPT_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.GotFocus
        tbD_ACCEPT.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Enter goes to the correction checkbox when it is enabled, otherwise straight to tbNPP.
    ''' </summary>
    Private Sub tbD_ACCEPT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ACCEPT.KeyDown
        If e.KeyCode = Keys.Enter Then
            If chkKOR.Enabled Then
                chkKOR.Focus()
            Else
                tbNPP.Focus()
            End If
        End If
    End Sub

    Private Sub tbD_ACCEPT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbD_ACCEPT.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True    'Turn off the Enter key press
        End If
    End Sub

    Private Sub tbD_ACCEPT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT.LostFocus
        Dim bNoError As Boolean = True

        Common.FormatInputDate(tbD_ACCEPT, bNoError)
    End Sub

#End Region

#Region "Определение, как вести себя при установении чек-бокса корректировки"

    ''' <summary>
    ''' Unchecking clears and disables the correction date and disables the correction number; the
    ''' number's text is kept. Checking enables the date, and enables the number except when
    ''' inserting with a positive _spr_id.
    ''' </summary>
    Private Sub chkKOR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkKOR.CheckedChanged
        If chkKOR.Checked = False Then
            tbD_IZM_FOR_KOR.Text = ""
            tbD_IZM_FOR_KOR.Enabled = False
            tbN_KOR.Enabled = False
            Exit Sub
        End If
        tbD_IZM_FOR_KOR.Enabled = True
        If _userOperation = Action.Insert And _spr_id > 0 Then
            tbN_KOR.Enabled = False
        Else
            tbN_KOR.Enabled = True
        End If
    End Sub

    Private Sub chkKOR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles chkKOR.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True    'Turn off the Enter key press
        End If
    End Sub

    Private Sub chkKOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkKOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter from the checkbox always continues at tbNPP.
            tbNPP.Focus()
        End If
    End Sub

#End Region

#Region "Функция контроля выставленного ПД из Конфигуратора ПИ через форму 166-Т признака ""Не использовать в расчётах показателей разделов IV и V ВБК"""
    ' Если PS выставлен с использованием формы 166-Т, то контролируем, чтобы F1_VBK_R7_2_1_PRIZ <> NULL только в случае, когда она не используется для корректирующей операции
    Private Function Check_F1_VBK_R7_2_1_PRIZ() As Boolean

        ' Stays True unless the PS row has a non-null F1_VBK_R7_2_1_PRIZ. A zero _ps_id, or a
        ' character 5 or 6 at position 20 of LN_PS, skips the check. When _ps_id is nonzero,
        ' LN_PS.Text must have at least 20 characters.
        Check_F1_VBK_R7_2_1_PRIZ = True
        If _ps_id <> 0 Then
            If LN_PS.Text.Substring(19, 1) <> "5" And LN_PS.Text.Substring(19, 1) <> "6" Then
                Dim ds As New DataSet
                Try
                    ' This query takes the bank id from gBANK_ID, while the other queries in this
                    ' form use Current.Bank.ID.
                    Dim da As New SqlClient.SqlDataAdapter("EXECUTE PS_SELECT_BY_ID " & " @BANK_ID     = " & gBANK_ID & ", @RESIDENT_ID = " & _resident_id.ToString & ", @PS_ID       = " & _ps_id.ToString, gConString)
                    da.SelectCommand.CommandTimeout = gCommandTimeout
                    da.Fill(ds)
                    If ds.Tables(0).Rows.Count = 0 Then
                        MsgError("Ошибка чтения информации из таблицы  PS. ", Me.Text)
                        ' A missing PS row or a read error shows a message, and the function
                        ' returns its default True.
                        Exit Function
                    Else
                        If Not IsDBNull(ds.Tables(0).Rows(0).Item("F1_VBK_R7_2_1_PRIZ")) Then Check_F1_VBK_R7_2_1_PRIZ = False
                    End If
                Catch ex As Exception
                    MsgError("Ошибка чтения информации из таблицы  PS." + vbCrLf + ex.ToString, Me.Text)
                    Exit Function
                Finally
                    gConSTring.Close()
                End Try
            End If
        End If
    End Function
#End Region

#Region "Выбор ГТД из списка для ведения справки на ее основе"
    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        SelectGTD()

    End Sub

    ''' <summary>
    ''' Opens the document list for the current resident, PS, selected id and PS number. A result is
    ''' applied only when the dialog returns a source and either a new positive id that differs from
    ''' the current one or a different source. Example: the same id from the same source reloads
    ''' nothing. The dialog is disposed and MakePrimVBK runs even when nothing is applied.
    ''' </summary>
    Private Sub SelectGTD()
        Dim Frm As New FrmGTD_ListView(_resident_id, _ps_id, PD_ID_GTD_ID, LN_PS.Text.Trim)
        Frm.ShowDialog()
        If Frm.pFrom.Trim.Length > 0 AndAlso ((Frm.pPD_ID_GTD_ID > 0 And Frm.pPD_ID_GTD_ID <> PD_ID_GTD_ID) Or (sFrom <> Frm.pFrom)) Then
            PD_ID_GTD_ID = Frm.pPD_ID_GTD_ID
            sFrom = Frm.pFrom
            ' The DT fields are locked before reading. A SPR_CONFIRM source unlocks them, a GTD
            ' source leaves them read-only, and SPR_CONFIRM_VBK unlocks them only when
            ' tbPRIM_VBK_GR12 has text after the read.
            SetDTFieldsReadOnly(True)
            If Frm.pFrom = "SPR_CONFIRM" Then
                Read_DT_FROM_SPR_CONFIRM()
                SetDTFieldsReadOnly(False)
            ElseIf Frm.pFrom = "GTD" Then
                Read_DT_FROM_GTD()
            ElseIf Frm.pFrom = "SPR_CONFIRM_VBK" Then        ' 01.2022
                Read_DT_FROM_SPR_CONFIRM_VBK()
                If tbPRIM_VBK_GR12.Text.Trim.Length > 0 Then SetDTFieldsReadOnly(False)
                BCCAS.Message.Information("После добавления справки на основе ДТ из другого Банка по переводному ПС, не забудьте в прежнем подтверждающем документе, который был скорректирован данным подтверждающим документом, установить признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"".", Me.Text)
            Else
                ' An unhandled source still has its id and sFrom stored and the DT fields locked,
                ' because both happen before the source is dispatched.
                MsgError("Нет обработки для " + Frm.pFrom + " в процедуре SelectGTD.", "Информация для разработчиков")
            End If
        End If
        Frm.Dispose()
        MakePrimVBK()
    End Sub

#End Region

End Class
