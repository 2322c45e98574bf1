' Builds the filter form for the confirming-documents report and sends its choices to a report
' viewer, a printer or an Excel export. Group, resident, contract and PS combo boxes form a
' cascade: each choice reloads the next list and the DataSet behind it. Every cascaded list starts
' with a "< все >" item, so combo index N maps to DataSet row N-1. Pressing Print runs Check
' first, then FillSelectionFormula copies the controls into the ...ForRep fields and flags, and
' only then is the chosen output routine called with those fields.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports BCCAS

Public Class FrmOTCHET_CONFIRM_DOC
    ''' <summary>
    ''' Report parameters are held as strings, and an empty string means "no filter".
    ''' FillSelectionFormula resets and refills them on every print, so values from a previous run
    ''' never carry over.
    ''' </summary>
    Private GROUP_IDForRep As String
    Private RESIDENT_IDForRep As String = ""
    Private DOGOVOR_IDForRep As String = ""
    Private PS_IDForRep As String = ""
    Private KODDForRep As String = ""
    Private D_DOC_SForRep As String = ""
    Private D_DOC_POForRep As String = ""
    Private VALPForRep As String = ""
    Private DIRECTIONForRep As String = ""
    ''' <summary>
    ''' FLAG_NO_PS and FLAG_NO_SPR start as "0" and "-1", and FillSelectionFormula resets them to
    ''' these same values before applying the radio buttons.
    ''' </summary>
    Private FLAG_NO_PS As String = "0"
    Private FLAG_NO_SPR As String = "-1"

    ''' <summary>
    ''' Each DataSet holds the rows for one combo box, in the same order as its items after the
    ''' leading "&lt; все &gt;" item.
    ''' </summary>
    Dim DS_Groups As New DataSet
    Dim DS_Residents As New DataSet
    Dim DS_DOGOVOR As New DataSet
    Dim DS_PS As New DataSet

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Setting cmbGroups.SelectedIndex to 0 raises cmbGroups_SelectedIndexChanged, which calls
    ''' FillResidents, so the resident list is filled as a side effect of that line. The helper
    ''' readers return 0 on success. If the currency list fails to load, the document-code list is
    ''' never filled. If the document-code load fails, that list is emptied and labels are not made
    ''' bold.
    ''' </summary>
    Private Sub FrmOTCHET_CONFIRM_DOC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        Read_Groups(cmbGroups, DS_Groups)
        cmbGroups.SelectedIndex = 0
        cmbDOGOVOR.Items.Clear()
        cmbDOGOVOR.Items.Add("< все >")
        cmbDOGOVOR.SelectedIndex = 0
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0
        cmbKVALK.Items.Clear()

        If VALWRead(cmbKVALK) = 0 Then
            ' With index -1 the currency box opens blank, which means no currency filter.
            cmbKVALK.SelectedIndex = -1
            cmbKODD.Items.Clear()
            cmbKODD.Items.Add("< все >")

            If Read_CONFIRM_DOC(cmbKODD) = 0 Then
                cmbKODD.SelectedIndex = 0

                SetLabelsBold(Me)
            Else
                cmbKODD.Items.Clear()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Suppresses the Enter character at form level, so Enter moves focus through the KeyDown
    ''' handlers below instead of reaching the controls as a keystroke.
    ''' </summary>
    Private Sub FrmOTCHET_CONFIRM_DOC_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' The three output modes are tested separately, in order: view (mode 0, shown in a new
    ''' FrmReportViewer), print (mode 1) and Excel. Nothing runs unless Check passes.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Check() Then
            FillSelectionFormula()
            If RadioBtnView.Checked = True Then
                Dim frm As New FrmReportViewer
                frm.Text = "Список подтверждающих документов"
                frm.Show()
                FrmReportViewer.Print_SPR_CONFIRM_PD_OTCHET(0, RESIDENT_IDForRep, DOGOVOR_IDForRep, PS_IDForRep, KODDForRep, D_DOC_SForRep, D_DOC_POForRep, VALPForRep, DIRECTIONForRep, FLAG_NO_PS, FLAG_NO_SPR, GROUP_IDForRep, chkPR1_DU.Checked)
            End If
            If RadioBtnPrint.Checked = True Then
                FrmReportViewer.Print_SPR_CONFIRM_PD_OTCHET(1, RESIDENT_IDForRep, DOGOVOR_IDForRep, PS_IDForRep, KODDForRep, D_DOC_SForRep, D_DOC_POForRep, VALPForRep, DIRECTIONForRep, FLAG_NO_PS, FLAG_NO_SPR, GROUP_IDForRep, chkPR1_DU.Checked)
            End If

            If rbExcel.Checked Then
                ' The Excel export takes integers, so empty strings become defaults: 0 for
                ' resident, contract and group, and -1 for PS. For example, an empty PS_IDForRep
                ' is sent as -1, while the "0" that FillSelectionFormula sets for rbtnPD_PS is
                ' sent as 0.
                ExcelReports.Excel_PD_OTCHET(If(RESIDENT_IDForRep.Length = 0, 0, CInt(RESIDENT_IDForRep)), CInt(If(DOGOVOR_IDForRep.Length = 0, 0, DOGOVOR_IDForRep)), CInt(If(PS_IDForRep.Length = 0, -1, PS_IDForRep)), KODDForRep, D_DOC_SForRep, D_DOC_POForRep, VALPForRep, DIRECTIONForRep, FLAG_NO_PS, FLAG_NO_SPR, CInt(If(GROUP_IDForRep.Length = 0, 0, GROUP_IDForRep)), chkPR1_DU.Checked, "")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies the control state into the report fields. Combo items are read from their DataSets at
    ''' SelectedIndex - 1 to skip the "&lt; все &gt;" item; for example, contract index 3 reads
    ''' DS_DOGOVOR row 2.
    ''' </summary>
    Private Sub FillSelectionFormula()
        GROUP_IDForRep = ""
        RESIDENT_IDForRep = ""
        DOGOVOR_IDForRep = ""
        PS_IDForRep = ""
        KODDForRep = ""
        D_DOC_SForRep = ""
        D_DOC_POForRep = ""
        VALPForRep = ""
        DIRECTIONForRep = ""
        FLAG_NO_PS = "0"
        FLAG_NO_SPR = "-1"

        ' A specific resident takes priority over the group. GROUP_ID is sent only when the
        ' resident box shows "< все >" and a real group is chosen, so the two IDs are never both
        ' filled.
        If cmbResidents.Text.Trim.Length <> 0 Then
            If cmbResidents.Text <> "< все >" Then
                RESIDENT_IDForRep = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            ElseIf cmbGroups.Text <> "< все >" Then
                GROUP_IDForRep = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim
            End If
        End If

        If cmbDOGOVOR.SelectedIndex > 0 Then
            DOGOVOR_IDForRep = DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1).Item("DOG_ID").ToString.Trim
        End If

        ' A chosen PS overrides the contract: the contract ID is cleared and only PS_ID is sent.
        If cmbPS.SelectedIndex > 0 Then
            DOGOVOR_IDForRep = ""
            PS_IDForRep = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID").ToString.Trim
        End If

        If cmbKODD.Text.Trim.Length > 0 Then
            If cmbKODD.Text.Trim <> "< все >" Then
                KODDForRep = cmbKODD.Text.Trim
            End If
        End If

        If txtDZAP_C.Text.Trim.Length > 0 Then
            D_DOC_SForRep = txtDZAP_C.Text.Trim
        End If

        If txtDZAP_PO.Text.Trim.Length > 0 Then
            D_DOC_POForRep = txtDZAP_PO.Text.Trim
        End If

        If cmbKVALK.Text.Trim.Length > 0 Then
            VALPForRep = cmbKVALK.Text.Trim
        End If

        ' Only the first character of the direction item is sent, so "1 - ..." becomes "1". The
        ' blank first item has length 0 and sends nothing.
        If cmbDIRECTION.Text.Trim.Length > 0 Then
            DIRECTIONForRep = cmbDIRECTION.Text.Trim.Substring(0, 1)
        End If

        ' With rbtnPD_DOG, FLAG_NO_PS becomes "1". Otherwise, when rbtnPD_PS is set and no PS is
        ' chosen, PS_ID is sent as "0" instead of empty.
        If rbtnPD_DOG.Checked Then
            FLAG_NO_PS = "1"
        Else
            If PS_IDForRep.Trim.Length = 0 And rbtnPD_PS.Checked Then
                PS_IDForRep = "0"
            End If
        End If

        ' FLAG_NO_SPR is applied only when rbtnPD_DOG is off, matching the disabled gbPD_SPR
        ' group. It stays "-1" unless rbtnPD_SPR gives "0" or rbtnPD_NO_SPR gives "1".
        If Not rbtnPD_DOG.Checked Then
            If rbtnPD_SPR.Checked Then
                FLAG_NO_SPR = "0"
            ElseIf rbtnPD_NO_SPR.Checked Then
                FLAG_NO_SPR = "1"
            End If
        End If

    End Sub
    ''' <summary>
    ''' The rules are checked in order, and only the first failing one is reported and focused. A
    ''' resident must be present, a typed currency code must exactly match a list item, and when
    ''' both dates are filled the start date must not be after the end date. Dates are compared as
    ''' the strings returned by FormatDateForEqual.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If Len(Trim(cmbResidents.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Check = False
        ElseIf (cmbKVALK.Text.Trim.Length > 0 AndAlso (cmbKVALK.FindStringExact(cmbKVALK.Text.Trim) < 0)) Then
            Beep()
            MsgBox("Код валюты отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            cmbKVALK.Focus()
            Check = False
        ElseIf txtDZAP_C.Text.Trim.Length > 0 And txtDZAP_PO.Text.Trim.Length > 0 Then
            If (FormatDateForEqual(txtDZAP_C.Text) > FormatDateForEqual(txtDZAP_PO.Text)) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                txtDZAP_C.Focus()
                Check = False
            Else
                Check = True
            End If
        Else
            Check = True
        End If
    End Function

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Reloads contracts for the chosen resident, with "&lt; все &gt;" first. A non-positive
    ''' RESIDENT_ID empties the list and exits before btnFindDogovor is updated. The search button
    ''' is enabled only when the list holds more than the "&lt; все &gt;" item.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        If cmbResidents.SelectedIndex > 0 Then
            cmbDOGOVOR.Items.Clear()
            cmbDOGOVOR.Items.Add("< все >")
            cmbDOGOVOR.SelectedIndex = 0
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                If Read_DOGOVORS_BY_RESIDENT_ID(cmbDOGOVOR, DS_DOGOVOR, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))) = 0 Then

                    cmbDOGOVOR.SelectedIndex = 0
                Else
                    cmbDOGOVOR.Items.Clear()
                End If
            Else
                cmbDOGOVOR.Items.Clear()
                Exit Sub
            End If
        Else
            cmbDOGOVOR.Items.Clear()
            cmbDOGOVOR.Items.Add("< все >")
            cmbDOGOVOR.SelectedIndex = 0
        End If
        If cmbDOGOVOR.Items.Count > 1 Then
            btnFindDogovor.Enabled = True
        Else
            btnFindDogovor.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the currency name for the picked code, or clears it when VALW_GetName returns
    ''' non-zero.
    ''' </summary>
    Private Sub cmbKVALK_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALK.SelectedIndexChanged
        Dim strNameV As String = ""
        If VALW_GetName(Trim(cmbKVALK.Text), strNameV) = 0 Then
            txtNameV.Text = strNameV
        Else
            txtNameV.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Runs the same name lookup after typed input. An unknown non-empty code shows a message and
    ''' returns focus to the box. An empty code is left to cmbKVALK_LostFocus.
    ''' </summary>
    Private Sub cmbKVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALK.Validated

        Dim strNameV As String = ""

        If Len(cmbKVALK.Text.Trim) <> 0 Then
            If VALW_GetName(Trim(cmbKVALK.Text), strNameV) = 0 Then
                txtNameV.Text = strNameV
            Else
                txtNameV.Text = ""

                MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, Me.Text)
                cmbKVALK.Focus()
            End If
        End If

    End Sub
    Private Sub cmbKVALK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALK.LostFocus
        If Len(cmbKVALK.Text.Trim) = 0 Then
            txtNameV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Groups are reset first because that rebuilds the resident list through FillResidents.
    ''' Resetting residents then rebuilds the contract list. Setting cmbKODD to 0 rebuilds the
    ''' direction list through cmbNaprav_SelectedIndexChanged before the direction is cleared.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        cmbGroups.SelectedIndex = 0
        cmbResidents.SelectedIndex = 0
        cmbPS.SelectedIndex = 0
        txtDZAP_C.Text = ""
        txtDZAP_PO.Text = ""
        cmbKVALK.Text = ""
        txtNameV.Text = ""
        RadioBtnView.Checked = True
        cmbKODD.SelectedIndex = 0
        cmbDIRECTION.SelectedIndex = -1
        rbtnAllPD_DOG.Checked = True
        rbtnAllPD_SPR.Checked = True
        chkPR1_DU.Checked = False
    End Sub

    ''' <summary>
    ''' The date boxes filter keystrokes as text changes and are formatted when they lose focus, so
    ''' Check and FillSelectionFormula see formatted text.
    ''' </summary>
    Private Sub txtDZAP_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDZAP_C.TextChanged
        FiltrInputDate(txtDZAP_C)
    End Sub
    Private Sub txtDZAP_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDZAP_C.LostFocus
        FormatInputDate(txtDZAP_C, True)
    End Sub
    Private Sub txtDZAP_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDZAP_PO.TextChanged
        FiltrInputDate(txtDZAP_PO)
    End Sub
    Private Sub txtDZAP_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDZAP_PO.LostFocus
        FormatInputDate(txtDZAP_PO, True)
    End Sub
    Private Sub FrmOTCHET_SPR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If

    End Sub
    Private Sub cmbResidents_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub cmbPS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbKODD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODD.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub txtDZAP_C_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDZAP_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub txtDZAP_PO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDZAP_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter skips the direction box when the current document code has disabled it.
    ''' </summary>
    Private Sub cmbKVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If cmbDIRECTION.Enabled Then
                cmbDIRECTION.Focus()
            Else
                chkPR1_DU.Focus()
            End If
        End If
    End Sub

    Private Sub txtNameV_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNameV.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter on either output-mode radio button returns to the resident box. Together with
    ''' chkPR1_DU sending focus to cmbGroups, Enter cycles through the form.
    ''' </summary>
    Private Sub RadioBtnView_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnView.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrint_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrint.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub
    Private Sub cmbDIRECTION_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDIRECTION.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            chkPR1_DU.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Handles cmbKODD, not a direction control. Only codes "01", "02", "04" and "14" get a
    ''' direction list, each with a blank first item meaning "no direction filter". Any other code
    ''' disables the box. The selection is reset to -1 each time, so a direction picked for one code
    ''' is not kept for another.
    ''' </summary>
    Private Sub cmbNaprav_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODD.SelectedIndexChanged
        cmbDIRECTION.Items.Clear()
        Select Case cmbKODD.Text.Trim
            Case "01", "02"
                cmbDIRECTION.Enabled = True
                cmbDIRECTION.Items.Add("")
                cmbDIRECTION.Items.Add("1 - ВВОЗ ТОВАРОВ НА ТАМОЖ.ТЕРРИТОРИЮ РФ")
                cmbDIRECTION.Items.Add("2 - ВЫВОЗ ТОВАРОВ С ТАМОЖ.ТЕРРИТОРИИ РФ")
            Case "04"
                cmbDIRECTION.Enabled = True
                cmbDIRECTION.Items.Add("")
                cmbDIRECTION.Items.Add("1 - ПОЛУЧЕНИЕ РЕЗИДЕНТОМ УСЛУГ")
                cmbDIRECTION.Items.Add("2 - ОКАЗАНИЕ РЕЗИДЕНТОМ УСЛУГ")
            Case "14"
                cmbDIRECTION.Enabled = True
                cmbDIRECTION.Items.Add("")
                cmbDIRECTION.Items.Add("1 - ИСПОЛНЕНИЕ ОБЯЗАТЕЛЬСТВ РЕЗИДЕНТОМ")
                cmbDIRECTION.Items.Add("2 - ИСПОЛНЕНИЕ ОБЯЗАТЕЛЬСТВ НЕРЕЗИДЕНТОМ")
            Case Else
                cmbDIRECTION.Enabled = False
        End Select

        cmbDIRECTION.SelectedIndex = -1
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' Disabling gbPD_SPR matches FillSelectionFormula, which ignores the SPR radio buttons while
    ''' rbtnPD_DOG is checked.
    ''' </summary>
    Private Sub rbtnPD_DOG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnPD_DOG.CheckedChanged
        If rbtnPD_DOG.Checked Then
            gbPD_SPR.Enabled = False
        Else
            gbPD_SPR.Enabled = True
        End If
    End Sub

    Private Sub btnFindDogovor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        FindInCmb(cmbDOGOVOR, False, False, "", Nothing)
    End Sub

    Private Sub cmbDOGOVOR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDOGOVOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' With a resident and a contract chosen, loads only that contract's PS through
    ''' Read_PS_BY_DOG_ID. With a resident but contract "&lt; все &gt;", loads all of the resident's
    ''' PS through Read_PS_For_Otchet_DS. Non-positive IDs empty the list and exit before btnFindPS
    ''' is updated. Without a resident, only "&lt; все &gt;" is offered.
    ''' </summary>
    Private Sub cmbDOGOVOR_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDOGOVOR.SelectedIndexChanged
        If cmbResidents.SelectedIndex > 0 Then
            If cmbDOGOVOR.SelectedIndex > 0 Then
                cmbPS.Items.Clear()
                cmbPS.Items.Add("< все >")
                cmbPS.SelectedIndex = 0
                If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 And CInt(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1).Item("DOG_ID")) > 0 Then
                    If Read_PS_BY_DOG_ID(cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")), CInt(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1).Item("DOG_ID"))) = 0 Then
                        cmbPS.SelectedIndex = 0
                    Else
                        cmbPS.Items.Clear()
                    End If

                Else
                    cmbPS.Items.Clear()
                    Exit Sub
                End If
            Else
                cmbPS.Items.Clear()
                cmbPS.Items.Add("< все >")
                cmbPS.SelectedIndex = 0
                If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                    If Read_PS_For_Otchet_DS(cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))) = 0 Then
                        cmbPS.SelectedIndex = 0
                    Else
                        cmbPS.Items.Clear()
                    End If
                Else
                    cmbPS.Items.Clear()
                    Exit Sub
                End If
            End If
        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' When a PS is picked while the contract is "&lt; все &gt;", finds that PS's contract and
    ''' selects it. Selecting the contract raises cmbDOGOVOR_SelectedIndexChanged, which rebuilds
    ''' cmbPS, so the PS is restored by its saved text. Because the contract index is then above 0,
    ''' this branch is skipped when cmbPS changes again.
    ''' </summary>
    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPS.SelectedIndexChanged
        If cmbPS.SelectedIndex > 0 And cmbDOGOVOR.SelectedIndex = 0 Then
            Dim sPS As String = cmbPS.Text.Trim
            Dim DOG_ID As String
            ' The resident and PS IDs are read from the DS_PS row that matches the chosen item, at
            ' SelectedIndex - 1.
            DOG_ID = Read_DOG_ID_by_PS_ID(CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("RESIDENT_ID")), CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID")))
            For i As Integer = 0 To DS_DOGOVOR.Tables(0).Rows.Count - 1
                If DS_DOGOVOR.Tables(0).Rows(i).Item("DOG_ID") = DOG_ID Then
                    ' Contract item i + 1 corresponds to DS_DOGOVOR row i, because item 0 is "<
                    ' все >".
                    cmbDOGOVOR.SelectedIndex = i + 1
                    cmbPS.Text = sPS
                    Exit Sub
                End If
            Next
        End If
    End Sub

    Private Sub cmbDIRECTION_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDIRECTION.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' FrmMonth is shown modally and returns its choice in sDate. An empty sDate keeps the current
    ''' text, so cancelling changes nothing.
    ''' </summary>
    Private Sub btnMonth_DZAP_C_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DZAP_C.Click
        Dim frm As New FrmMonth(txtDZAP_C.Text.Trim, False)
        frm.ShowDialog()
        txtDZAP_C.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, txtDZAP_C.Text)
    End Sub

    Private Sub btnMonth_DZAP_PO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMonth_DZAP_PO.Click
        Dim frm As New FrmMonth(txtDZAP_PO.Text.Trim, False)
        frm.ShowDialog()
        txtDZAP_PO.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, txtDZAP_PO.Text)

    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub
    ''' <summary>
    ''' The group ID is -1 for "&lt; все &gt;" and is passed as-is to Read_Residents. DS_Residents
    ''' is cleared before the reload so its rows match the new items one-to-one. On a failed load,
    ''' both the list and its search button are left empty or disabled.
    ''' </summary>
    Private Sub FillResidents()
        Dim iGroup As Integer = -1

        If cmbGroups.SelectedIndex > 0 Then
            iGroup = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID"))
        End If

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        If Read_Residents(cmbResidents, DS_Residents, True, iGroup) = 0 Then
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        Else
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
        End If
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnFindG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' Enter here sends focus back to the group box, which closes the keyboard cycle.
    ''' </summary>
    Private Sub chkPR1_DU_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR1_DU.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

End Class
