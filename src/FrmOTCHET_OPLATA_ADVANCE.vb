''' <summary>
''' Collects filter criteria for a report on advance payments, checks them, and hands them to
''' FrmReportViewer through public shared string fields. Groups, residents and PS form a chain:
''' choosing a group reloads residents, and choosing a resident reloads its PS. Each code combo is
''' kept paired with its name combo by list index. On Print, Check must pass before
''' FillSelectionFormula resets and refills the shared fields, and only then is
''' Print_OPLATA_OTCHET_ADVANCE called: with 0 after opening a viewer window, or with 1 otherwise.
''' Most controls move focus forward on Enter.
''' </summary>
Public Class FrmOTCHET_OPLATA_ADVANCE

    ''' <summary>
    ''' Shared report parameters are read by the report code after FillSelectionFormula runs. An
    ''' empty string, or "0" for the two flags, means that filter is not applied. Because the fields
    ''' are shared, their values stay set between report runs until the next FillSelectionFormula.
    ''' </summary>
    Public Shared GROUP_IDForRep As String
    Public Shared RESIDENT_IDForRep As String = ""
    Public Shared PS_IDForRep As String = ""
    Public Shared DIRECTIONForRep As String = ""
    Public Shared VALPForRep As String = ""
    Public Shared TYPE_35ForRep As String = ""
    Public Shared TYPE_99010ForRep As String = ""
    Public Shared NPP_SForRep As String = ""
    Public Shared NPP_POForRep As String = ""
    Public Shared D_REFER_SForRep As String = ""
    Public Shared D_REFER_POForRep As String = ""
    Public Shared KONTR_SROK_SForRep As String = ""
    Public Shared KONTR_SROK_POForRep As String = ""

    ''' <summary>
    ''' There is one field per supported operation code. Each field holds its own code when that
    ''' code is checked in ChkLstBoxKODOP, and an empty string otherwise, so the report gets a fixed
    ''' set of slots instead of a list.
    ''' </summary>
    Public Shared KODOPForRep11030 As String = ""
    Public Shared KODOPForRep11040 As String = ""
    Public Shared KODOPForRep11050 As String = ""
    Public Shared KODOPForRep11060 As String = ""
    Public Shared KODOPForRep21020 As String = ""
    Public Shared KODOPForRep21030 As String = ""
    Public Shared KODOPForRep11100 As String = ""
    Public Shared KODOPForRep21100 As String = ""
    Public Shared KODOPForRep23100 As String = ""
    Public Shared KODOPForRep23110 As String = ""
    Public Shared KODOPForRep21300 As String = ""

    ''' <summary>
    ''' KODSForRep holds the country code typed or chosen in CmbCountry. KODS_IN_BANKForRep holds
    ''' the one from cmbKODS_IN_BANK.
    ''' </summary>
    Public Shared KODSForRep As String = ""
    Public Shared KODS_IN_BANKForRep As String = ""

    ''' <summary>
    ''' The flags take "0" for no restriction, or "1"/"2" depending on which radio button is checked
    ''' in FillSelectionFormula.
    ''' </summary>
    Public Shared FLAG_BANKForRep As String = "0"
    Public Shared FLAG_PSForRep As String = "0"

    ''' <summary>
    ''' These datasets back the lookup combos. Each combo has a "&lt; все &gt;" placeholder at index
    ''' 0, so combo index N matches table row N-1.
    ''' </summary>
    Dim DS_Groups As New DataSet
    Dim DS_Residents As New DataSet
    Dim DS_PS As New DataSet
    Dim DS_KODOP As New DataSet

    ''' <summary>
    ''' Fills every lookup list when the form opens. Currency loading must succeed before operation
    ''' codes and countries are loaded. Operation codes must load before countries and label
    ''' formatting are reached.
    ''' </summary>
    Private Sub FrmOTCHET_OPLATA_ADVANCE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        ' Read_Groups appends the groups after the placeholder. Setting SelectedIndex to 0 on the
        ' next line then raises cmbGroups_SelectedIndexChanged, which fills the resident list
        ' through FillResidents.
        Dim Read_GroupsRes As Integer = Read_Groups(cmbGroups, DS_Groups)
        cmbGroups.SelectedIndex = 0

        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

        ' The direction list is not reloaded here, so its items come from the designer and index 0
        ' is the "all" entry that FillSelectionFormula compares against.
        cmbNaprav.SelectedIndex = 0

        cmbKVALP.Items.Clear()
        Dim RES As Integer = VALWRead(cmbKVALP)

        ' The remaining setup runs only when VALWRead reports 0. On any other result, the
        ' operation codes, countries and SetLabelsBold are all skipped.
        If RES = 0 Then
            cmbKVALP.SelectedIndex = -1

            ChkLstBoxKODOP.Items.Clear()

            ' The operation code list is filtered by the current text of the end date box. If the
            ' read fails, the list is left empty and the load stops. If it succeeds, every code
            ' starts checked, so Check passes its "no codes" test by default.
            Dim Read_KODOP_AdvanceRes As Integer = Read_KODOP_Advance(ChkLstBoxKODOP, txtDREF_PO.Text.Trim)

            If Read_KODOP_AdvanceRes <> 0 Then
                ChkLstBoxKODOP.Items.Clear()
                Exit Sub
            Else
                Call ChkLstBoxSelectAll(ChkLstBoxKODOP)
            End If

            Dim i As Integer

            CmbCountry.Items.Clear()
            CmbNameCountry.Items.Clear()

            ' CountryRead fills the code combo and the name combo in parallel. That way item i in
            ' one is the same country as item i in the other, which the index-syncing handlers
            ' rely on.
            Dim rc As Integer = CountryRead(CmbNameCountry, CmbCountry)

            If rc = 0 Then
                CmbCountry.SelectedIndex = -1
                CmbNameCountry.SelectedIndex = -1
            End If

            ' The in-bank country pair is filled item by item from the first pair in the same
            ' order, so it keeps the same index alignment without a second read.
            For i = 0 To CmbCountry.Items.Count - 1
                cmbKODS_IN_BANK.Items.Add(CmbCountry.Items(i))
                cmbNameCountry_IN_BANK.Items.Add(CmbNameCountry.Items(i))
            Next

            SetLabelsBold(Me)
        End If

    End Sub

    ''' <summary>
    ''' Runs the report only when Check returns True. The shared fields are refilled first because
    ''' the report reads them during the Print_OPLATA_OTCHET_ADVANCE call.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Check() Then
            Call FillSelectionFormula()
            ' In view mode, a viewer window titled like this form is shown before the report call
            ' with argument 0. In print mode, only the call with argument 1 is made.
            If RadioBtnView.Checked Then
                Dim Frm As New FrmReportViewer
                Frm.Text = Me.Text
                Frm.Show()
                FrmReportViewer.Print_OPLATA_OTCHET_ADVANCE(0)
            Else
                Call FrmReportViewer.Print_OPLATA_OTCHET_ADVANCE(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears every shared parameter to its "no filter" value, then sets only those the user
    ''' specified. Values from a previous run therefore never leak into the next one.
    ''' </summary>
    Private Sub FillSelectionFormula()
        GROUP_IDForRep = ""
        RESIDENT_IDForRep = ""
        PS_IDForRep = ""
        DIRECTIONForRep = ""
        VALPForRep = ""
        D_REFER_SForRep = ""
        D_REFER_POForRep = ""
        KONTR_SROK_SForRep = ""
        KONTR_SROK_POForRep = ""

        KODOPForRep11030 = ""
        KODOPForRep11040 = ""
        KODOPForRep11050 = ""
        KODOPForRep11060 = ""
        KODOPForRep21020 = ""
        KODOPForRep21030 = ""
        KODOPForRep11100 = ""
        KODOPForRep21100 = ""
        KODOPForRep23100 = ""
        KODOPForRep23110 = ""
        KODOPForRep21300 = ""

        KODS_IN_BANKForRep = ""
        FLAG_BANKForRep = "0"
        FLAG_PSForRep = "0"
        KODSForRep = ""

        ' A specific resident takes priority over the group. The group id is sent only when the
        ' resident combo shows "< все >". For example, resident index 3 reads DS_Residents row 2,
        ' and GROUP_IDForRep stays empty.
        If cmbResidents.Text.Trim.Length <> 0 Then
            If cmbResidents.Text <> "< все >" Then
                'контрагент
                RESIDENT_IDForRep = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            Else
                If cmbGroups.Text <> "< все >" Then
                    'Группа клиентов банка
                    GROUP_IDForRep = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim
                End If
            End If
        End If

        ' Index 0 is the placeholder and -1 is no selection, so only a real PS row sets
        ' PS_IDForRep. Index 2, for example, reads DS_PS row 1.
        If (cmbPS.SelectedIndex) > 0 Then
            'указан УК
            PS_IDForRep = Trim(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID"))
        End If

        ' Only the first character of the chosen direction text is sent. An item whose text starts
        ' with "X", for example, gives DIRECTIONForRep = "X".
        If cmbNaprav.Text.Trim <> "< все >" Then
            DIRECTIONForRep = Mid(cmbNaprav.Text.Trim, 1, 1)
        End If

        If cmbKVALP.Text.Trim.Length <> 0 Then
            VALPForRep = cmbKVALP.Text.Trim
        End If

        Dim i As Integer

        ' CheckedItems and CheckedIndices have the same count, so the loop visits each checked
        ' item once. The first five characters of each trimmed item are taken as its code.
        For i = 0 To ChkLstBoxKODOP.CheckedIndices.Count - 1
            Dim code As String = ChkLstBoxKODOP.CheckedItems(i).ToString.Trim.Substring(0, 5)
            ' A code outside the eleven listed is silently ignored. Checking the same code twice
            ' just assigns the same value again.
            Select Case code
                Case "11030"
                    KODOPForRep11030 = "11030"
                Case "11040"
                    KODOPForRep11040 = "11040"
                Case "11050"
                    KODOPForRep11050 = "11050"
                Case "11060"
                    KODOPForRep11060 = "11060"
                Case "21020"
                    KODOPForRep21020 = "21020"
                Case "21030"
                    KODOPForRep21030 = "21030"
                Case "11100"
                    KODOPForRep11100 = "11100"
                Case "21100"
                    KODOPForRep21100 = "21100"
                Case "23100"
                    KODOPForRep23100 = "23100"
                Case "23110"
                    KODOPForRep23110 = "23110"
                Case "21300"
                    KODOPForRep21300 = "21300"
            End Select
        Next

        ' The dates are passed on as text after trimming. Their format comes from FormatInputDate,
        ' which runs when each box loses focus.
        If txtDREF_C.Text.Trim.Length <> 0 Then
            'дата платежа с
            D_REFER_SForRep = txtDREF_C.Text.Trim
        End If

        If txtDREF_PO.Text.Trim.Length <> 0 Then
            'дата платежа по
            D_REFER_POForRep = txtDREF_PO.Text.Trim
        End If
        If tbKONTR_SROK_C.Text.Trim.Length <> 0 Then
            KONTR_SROK_SForRep = tbKONTR_SROK_C.Text.Trim
        End If
        If tbKONTR_SROK_PO.Text.Trim.Length <> 0 Then
            KONTR_SROK_POForRep = tbKONTR_SROK_PO.Text.Trim
        End If
        ' Country codes are sent as typed. Check has already required any non-empty code to match
        ' a list item exactly.
        If CmbCountry.Text.Trim.Length <> 0 Then
            KODSForRep = CmbCountry.Text.Trim
        End If

        If cmbKODS_IN_BANK.Text.Trim.Length <> 0 Then
            KODS_IN_BANKForRep = cmbKODS_IN_BANK.Text.Trim
        End If

        ' When neither of these is checked, FLAG_BANKForRep keeps "0", which is the any-bank
        ' choice restored by btnClear.
        If RadioBtnBankNotRF.Checked Then
            FLAG_BANKForRep = "2" 'в банках за пределами территории РФ
        ElseIf RadioBtnBankPS.Checked Then
            FLAG_BANKForRep = "1" 'в банках УК
        End If

        ' When neither of these is checked, FLAG_PSForRep keeps "0", which is the all-payments
        ' choice restored by btnClear.
        If RadioBtnNoPS.Checked Then
            FLAG_PSForRep = "2" 'платежи без УК
        ElseIf RadiobtnPS.Checked Then
            FLAG_PSForRep = "1" 'платежи по УК
        End If


    End Sub

    ''' <summary>
    ''' Tests the conditions in a fixed order and stops at the first one that fails. It shows a
    ''' message, moves focus to the offending control and returns False. The function returns True
    ''' only when every test passes.
    ''' </summary>
    Private Function Check() As Boolean

        ' The return value is preset to True, so running past the whole ElseIf chain with no
        ' failure gives True.
        Check = True
        If cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", vbExclamation, Me.Text)
            cmbResidents.Focus()
            Return False

        ElseIf ChkLstBoxKODOP.CheckedIndices.Count = 0 Then
            Beep()
            MsgBox("Не указаны коды видов операций.", vbExclamation, Me.Text)
            ChkLstBoxKODOP.Focus()
            Return False

        ElseIf (cmbKVALP.Text.Trim.Length <> 0) AndAlso (cmbKVALP.FindStringExact(cmbKVALP.Text.Trim) < 0) Then
            ' An empty currency is allowed and means no currency filter. Non-empty text must match
            ' a list item exactly.
            Beep()
            MsgBox("Код валюты отсутствует в справочнике.", vbExclamation, Me.Text)
            cmbKVALP.Focus()
            Return False

        ElseIf (Len(txtDREF_C.Text.Trim) <> 0) And (Len(txtDREF_PO.Text.Trim) <> 0) AndAlso (FormatDateForEqual(txtDREF_C.Text) > FormatDateForEqual(txtDREF_PO.Text)) Then
            ' A date range is checked only when both ends are filled. The ends are compared
            ' through FormatDateForEqual, and a start later than the end is rejected. A range with
            ' one open end passes.
            Beep()
            MsgBox("Неверный диапазон дат.", vbExclamation, Me.Text)
            txtDREF_C.Focus()
            Return False

        ElseIf tbKONTR_SROK_C.Text.Trim.Length > 0 And tbKONTR_SROK_PO.Text.Trim.Length > 0 AndAlso _
           (FormatDateForEqual(tbKONTR_SROK_C.Text) > FormatDateForEqual(tbKONTR_SROK_PO.Text)) Then
            ' The contract-term range follows the same rule as the payment date range: it is
            ' tested only when both boxes are non-empty.
            Beep()
            MsgBox("Неверный диапазон дат.", vbExclamation, Me.Text)
            tbKONTR_SROK_C.Focus()
            Return False

        ElseIf (CmbCountry.Text.Trim.Length > 0) AndAlso (CmbCountry.FindStringExact(CmbCountry.Text.Trim) < 0) Then
            Beep()
            MsgBox("Код страны отсутствует в справочнике.", vbExclamation, Me.Text)
            CmbCountry.Focus()
            Return False

        ElseIf cmbKODS_IN_BANK.Text.Trim.Length > 0 AndAlso cmbKODS_IN_BANK.FindStringExact(cmbKODS_IN_BANK.Text.Trim) < 0 Then
            ' The in-bank country code gets the same exact-match test as CmbCountry, with the same
            ' message.
            Beep()
            MsgBox("Код страны отсутствует в справочнике.", vbExclamation, Me.Text)
            cmbKODS_IN_BANK.Focus()
            Return False

        End If
    End Function

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the PS list for the chosen resident. Index 0 ("&lt; все &gt;") and -1 leave only
    ''' the placeholder. This handler also decides whether the PS search button is usable.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        If cmbResidents.SelectedIndex > 0 Then
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0

            Dim res As Integer
            ' A RESIDENT_ID of zero or less gets no PS lookup. The list is emptied and the handler
            ' returns early, so btnFindPS keeps its previous enabled state.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then
                res = Read_PS_By_Resident2(cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")), 0)
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If

            ' Read_PS_By_Resident2 keeps the placeholder at index 0 and fills DS_PS so that row =
            ' index - 1. On a failed read the list is emptied entirely.
            If res = 0 Then
                cmbPS.SelectedIndex = 0

            Else
                cmbPS.Items.Clear()
            End If

        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If

        ' The search button is enabled only when there is at least one real PS beyond the
        ' placeholder.
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the currency name for the selected code. A failed lookup just blanks the name box,
    ''' without any message.
    ''' </summary>
    Private Sub cmbKVALP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKVALP.SelectedIndexChanged
        Dim NAMEV As String = ""
        If VALW_GetName(Trim(cmbKVALP.Text), NAMEV) = 0 Then
            txtNameV.Text = NAMEV
        Else
            txtNameV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Unlike SelectedIndexChanged, this handler also catches typed codes. An unknown non-empty
    ''' code shows a message and sends focus back to the currency combo.
    ''' </summary>
    Private Sub cmbKVALP_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKVALP.Validated
        Dim NAMEV As String = ""
        If Len(cmbKVALP.Text.Trim) <> 0 Then
            If VALW_GetName(Trim(cmbKVALP.Text), NAMEV) = 0 Then
                txtNameV.Text = NAMEV
            Else
                txtNameV.Text = ""
                MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, "Список УК")
                cmbKVALP.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the name box when the code is erased, since neither of the other currency handlers
    ''' clears it for empty text.
    ''' </summary>
    Private Sub cmbKVALP_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKVALP.LostFocus
        If Len(cmbKVALP.Text.Trim) = 0 Then
            txtNameV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Restores the default filters. Setting the group to index 0 can raise FillResidents, and
    ''' setting the resident to index 0 resets the PS list through its own handler. Operation codes
    ''' are all unchecked here, so Check will demand at least one before printing.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        cmbGroups.SelectedIndex = 0
        cmbResidents.SelectedIndex = 0
        cmbPS.SelectedIndex = 0
        cmbNaprav.SelectedIndex = 0
        cmbKVALP.Text = ""
        txtNameV.Text = ""
        txtDREF_C.Text = ""
        txtDREF_PO.Text = ""
        Call ChkLstBoxUnSelectAll(ChkLstBoxKODOP)
        tbKONTR_SROK_C.Text = ""
        tbKONTR_SROK_PO.Text = ""
        RadioBtnView.Checked = True
        RadioBtnAll.Checked = True
        RadioBtnAnyBank.Checked = True

        ' Setting -1 on one combo of each pair also clears its partner through the index-syncing
        ' handlers.
        CmbCountry.SelectedIndex = -1
        CmbNameCountry.SelectedIndex = -1
        cmbKODS_IN_BANK.SelectedIndex = -1
        cmbNameCountry_IN_BANK.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' FiltrInputDate runs on each text change and FormatInputDate on leaving the box. This applies
    ''' to both payment date boxes and both contract-term boxes.
    ''' </summary>
    Private Sub txtDREF_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDREF_C.TextChanged
        FiltrInputDate(txtDREF_C)
    End Sub

    Private Sub txtDREF_C_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDREF_C.LostFocus
        FormatInputDate(txtDREF_C, True)
    End Sub

    Private Sub txtDREF_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDREF_PO.TextChanged
        FiltrInputDate(txtDREF_PO)
    End Sub

    Private Sub txtDREF_PO_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDREF_PO.LostFocus
        FormatInputDate(txtDREF_PO, True)
    End Sub

    ''' <summary>
    ''' The code and name combos mirror each other's index. Setting an index that is already
    ''' selected raises no event, so the two handlers do not loop.
    ''' </summary>
    Private Sub CmbCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCountry.SelectedIndexChanged
        CmbNameCountry.SelectedIndex = CmbCountry.SelectedIndex
    End Sub

    ''' <summary>
    ''' Typed text is turned into a list position by exact match. On no match, the index becomes -1,
    ''' the name is cleared and focus returns to the combo.
    ''' </summary>
    Private Sub CmbCountry_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCountry.Validated
        If Len(CmbCountry.Text.Trim) <> 0 Then
            CmbCountry.SelectedIndex = CmbCountry.FindStringExact(CmbCountry.Text.Trim)
            If CmbCountry.SelectedIndex < 0 Then
                MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                CmbCountry.Focus()
                CmbNameCountry.SelectedIndex = -1
                Exit Sub
            End If
        Else
            CmbNameCountry.SelectedIndex = -1
        End If
    End Sub

    Private Sub CmbNameCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbNameCountry.SelectedIndexChanged
        CmbCountry.SelectedIndex = CmbNameCountry.SelectedIndex
    End Sub

    ''' <summary>
    ''' Enter key presses reaching this handler are marked handled. Enter is used for focus movement
    ''' in the KeyDown handlers.
    ''' </summary>
    Private Sub FrmOTCHET_OPLATA_ADVANCE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus straight from the resident to the PS combo rather than to the next tab
    ''' stop.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' SelectNextControl moves forward through tab stops, including nested containers, and wraps at
    ''' the end. Most of the Enter handlers below repeat this pattern.
    ''' </summary>
    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbNaprav_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNaprav.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKVALP.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtNameV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNameV.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODOP_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODOP_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtNPP_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtNPP_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtDREF_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDREF_C.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtDREF_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDREF_PO.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub CmbCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbCountry.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub CmbNameCountry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbNameCountry.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnAll_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnAll.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadiobtnPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnPS.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnNoPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnNoPS.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter on either output mode button sends focus back to the resident combo, which starts
    ''' another pass through the filters.
    ''' </summary>
    Private Sub RadioBtnView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnView.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrint.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    ''' <summary>
    ''' FindInCmb searches within the given combo. The resident search passes extra arguments that
    ''' the PS and group searches leave as False and empty.
    ''' </summary>
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' The in-bank code/name pair mirrors its index the same way as CmbCountry and CmbNameCountry.
    ''' </summary>
    Private Sub cmbNameCountry_IN_BANK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNameCountry_IN_BANK.SelectedIndexChanged
        cmbKODS_IN_BANK.SelectedIndex = cmbNameCountry_IN_BANK.SelectedIndex
    End Sub

    Private Sub cmbKODS_IN_BANK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.SelectedIndexChanged
        cmbNameCountry_IN_BANK.SelectedIndex = cmbKODS_IN_BANK.SelectedIndex
    End Sub

    ''' <summary>
    ''' Typed in-bank country codes are resolved by exact match. An unknown code clears the name
    ''' combo and keeps focus on the code combo.
    ''' </summary>
    Private Sub cmbKODS_IN_BANK_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODS_IN_BANK.Validated
        If Len(cmbKODS_IN_BANK.Text.Trim) <> 0 Then
            cmbKODS_IN_BANK.SelectedIndex = cmbKODS_IN_BANK.FindStringExact(cmbKODS_IN_BANK.Text.Trim)

            If cmbKODS_IN_BANK.SelectedIndex < 0 Then
                MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                cmbKODS_IN_BANK.Focus()
                cmbNameCountry_IN_BANK.SelectedIndex = -1
                Exit Sub
            End If
        Else
            cmbNameCountry_IN_BANK.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Enter on the last in-bank country field jumps to the group combo, so the focus path goes
    ''' round in a circle.
    ''' </summary>
    Private Sub cmbNameCountry_IN_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNameCountry_IN_BANK.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True

            cmbGroups.Focus()

        End If
    End Sub

    Private Sub cmbKODS_IN_BANK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS_IN_BANK.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbTYPE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbTYPE_99010_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnAnyBank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnAnyBank.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnBankNotRF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnBankNotRF.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnBankPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnBankPS.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtNameV_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNameV.TextChanged

    End Sub

    Private Sub ChkLstBoxKODOP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkLstBoxKODOP.SelectedIndexChanged

    End Sub

    Private Sub ChkLstBoxKODOP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkLstBoxKODOP.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' FrmMonth is shown modally, starting from the current text. An empty sDate on return keeps
    ''' the old text, so cancelling leaves the box unchanged. The other three date buttons follow
    ''' the same pattern.
    ''' </summary>
    Private Sub btnMonth_DREF_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DREF_C.Click
        Dim frmM As New FrmMonth(txtDREF_C.Text.Trim, False)
        frmM.ShowDialog()
        txtDREF_C.Text = IIf(frmM.sDate.Trim.Length > 0, frmM.sDate.Trim, txtDREF_C.Text)
    End Sub

    Private Sub btnMonth_DREF_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DREF_PO.Click
        Dim frmM As New FrmMonth(txtDREF_PO.Text.Trim, False)
        frmM.ShowDialog()
        txtDREF_PO.Text = IIf(frmM.sDate.Trim.Length > 0, frmM.sDate.Trim, txtDREF_PO.Text)
    End Sub

    Private Sub btnMonth_KONTR_SROK_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_KONTR_SROK_C.Click
        Dim frmM As New FrmMonth(tbKONTR_SROK_C.Text.Trim, False)
        frmM.ShowDialog()
        tbKONTR_SROK_C.Text = IIf(frmM.sDate.Trim.Length > 0, frmM.sDate.Trim, tbKONTR_SROK_C.Text)
    End Sub

    Private Sub btnMonth_KONTR_SROK_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_KONTR_SROK_PO.Click
        Dim frmM As New FrmMonth(tbKONTR_SROK_PO.Text.Trim, False)
        frmM.ShowDialog()
        tbKONTR_SROK_PO.Text = IIf(frmM.sDate.Trim.Length > 0, frmM.sDate.Trim, tbKONTR_SROK_PO.Text)
    End Sub

    Private Sub TBKONTR_SROK_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbKONTR_SROK_C.TextChanged
        FiltrInputDate(tbKONTR_SROK_C)
    End Sub

    Private Sub TBKONTR_SROK_C_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbKONTR_SROK_C.LostFocus
        FormatInputDate(tbKONTR_SROK_C, True)
    End Sub

    Private Sub TBKONTR_SROK_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbKONTR_SROK_PO.TextChanged
        FiltrInputDate(tbKONTR_SROK_PO)
    End Sub

    Private Sub TBKONTR_SROK_PO_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbKONTR_SROK_PO.LostFocus
        FormatInputDate(tbKONTR_SROK_PO, True)
    End Sub

    Private Sub tbKONTR_SROK_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKONTR_SROK_C.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbKONTR_SROK_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKONTR_SROK_PO.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Any change of group, including the programmatic one during Load and btnClear, reloads the
    ''' resident list.
    ''' </summary>
    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        Call FillResidents()
    End Sub

    ''' <summary>
    ''' Reloads the resident list for the chosen group. Rebuilding it resets the resident to "&lt;
    ''' все &gt;", which in turn resets the PS list.
    ''' </summary>
    Private Sub FillResidents()
        ' -1 is passed to Read_Residents when the group is "< все >" or nothing is selected. Group
        ' index 2, for example, reads DS_Groups row 1 instead.
        Dim Group_ID As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then
            'указана Группа Клиентов
            Group_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID")
        End If
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' Read_Residents appends residents after the placeholder and fills DS_Residents in the
        ' same order, so that row = index - 1.
        Dim res As Integer = Read_Residents(cmbResidents, DS_Residents, True, Group_ID)
        ' On a failed read the list is emptied, with no placeholder, and the resident search is
        ' disabled. Check will then refuse to print because no resident text is present.
        If res <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
        Else
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Group search passes the same arguments as the PS search.
    ''' </summary>
    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

End Class
