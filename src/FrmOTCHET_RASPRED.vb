' Dialog that gathers filters (resident, contract, PS entry, distribution status) and a set of
' report kinds, then opens up to four distribution reports through FrmReportViewer. Each of the
' three combos keeps a "< все >" entry at index 0, so combo index N maps to row N-1 of its
' DataSet. Choosing a resident reloads the contract and PS lists, choosing a contract narrows the
' PS list, and choosing a PS entry while the contract is "all" selects that entry's contract. On
' print, the choices are turned into IDs in the Public Shared fields, where other code can read
' them, and then the static print routines are called.
Imports System.Windows.Forms
Imports CrystalDecisions
Imports ELSANOR.REFRESH
Imports CrystalDecisions.CrystalReports.Engine

Public Class FrmOTCHET_RASPRED
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared filter values set by btnPrint_Click; 0 means "all" for the three IDs, and RASPRED
    ''' takes 1 to 4 from the distribution radio buttons.
    ''' </summary>
    Public Shared RESIDENT_ID As Integer = 0
    Public Shared PS_ID As Integer = 0
    Public Shared DOG_ID As Integer = 0
    Public Shared RASPRED As Integer = 0

    ''' <summary>
    ''' Backing rows for the three combos, kept aligned with the combo items after the leading "&lt;
    ''' все &gt;" entry.
    ''' </summary>
    Private DS_Residents As New DataSet
    Private DS_PS As New DataSet
    Private DS_DOGOVOR As New DataSet

    ''' <summary>
    ''' If Read_Residents returns nonzero, the resident list is emptied and the contract and PS
    ''' combos are left untouched. Setting the resident index to 0 raises
    ''' cmbResidents_SelectedIndexChanged, which gives the contract and PS combos their "&lt; все
    ''' &gt;" item. That is why the two following SelectedIndex = 0 lines run after it; on an empty
    ''' combo they would throw.
    ''' </summary>
    Private Sub FrmOTCHET_RASPRED_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")

        DS_Residents.Clear()
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            Exit Sub
        End If
        cmbResidents.SelectedIndex = 0

        cmbDogovor.SelectedIndex = 0
        cmbPS.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' FormLoc starts at 100 and grows by 20 for each viewer window, so the reports cascade at
    ''' (120,120), (140,140) and so on. PRINT_DEST is 0 for the screen and 1 for the printer.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim PRINT_DEST As Integer = 0
        Dim FormLoc As Integer = 100

        If Not Check() Then Exit Sub

        ' Index 0 or an empty combo text leaves the resident filter at 0, meaning all residents.
        RESIDENT_ID = 0
        If cmbResidents.Text.Trim.Length <> 0 Then
            If cmbResidents.SelectedIndex > 0 Then _
                RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")
        End If

        DOG_ID = 0
        If cmbDogovor.SelectedIndex > 0 Then
            DOG_ID = DS_DOGOVOR.Tables(0).Rows(cmbDogovor.SelectedIndex - 1).Item("DOG_ID").ToString
        End If

        PS_ID = 0
        If cmbPS.SelectedIndex > 0 Then
            PS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID").ToString
        End If

        ' If no distribution radio button is checked, RASPRED keeps the value from an earlier
        ' print.
        If RadioBtnRaspred_Full.Checked Then RASPRED = 1
        If RadioBtnRaspred_Part.Checked Then RASPRED = 2
        If RadioBtnRaspred_NotRasp.Checked Then RASPRED = 3
        If RadioBtnRaspred_All.Checked Then RASPRED = 4

        If RadioBtnPrintWindow.Checked Then PRINT_DEST = 0
        If RadioBtnPrintPrinter.Checked Then PRINT_DEST = 1

        ' The four report kinds are independent, so one click can produce up to four reports. In
        ' window mode, each viewer is shown before its print routine is called.
        If ChkImport.Checked Then
            If PRINT_DEST = 0 Then
                FormLoc += 20
                Dim FrmRprt As New FrmReportViewer
                With FrmRprt
                    .StartPosition = FormStartPosition.Manual
                    .Location = New Point(FormLoc, FormLoc)
                    ' The title suffix reports the direction chosen with the radio pair that
                    ' belongs to this report kind.
                    .Text = Me.Text & ": импорт товаров" & IIf(RadioBtnImportTov_VidOplata_PD.Checked = True, " (Платежи на ПД)", " (ПД на Платежи)")
                    .Show()
                End With
            End If
            Call FrmReportViewer.Print_RASPRED_IMPORT_TOV(PRINT_DEST, RadioBtnImportTov_VidOplata_PD.Checked)
        End If

        If ChkImportUsl.Checked Then
            If PRINT_DEST = 0 Then
                FormLoc += 20
                Dim FrmRprt As New FrmReportViewer
                With FrmRprt
                    .StartPosition = FormStartPosition.Manual
                    .Location = New Point(FormLoc, FormLoc)
                    .Text = Me.Text & ": импорт услуг" & IIf(RadioBtnImportUsl_VidOplata_PD.Checked = True, " (Платежи на ПД)", " (ПД на Платежи)")
                    .Show()
                End With
            End If
            Call FrmReportViewer.Print_RASPRED_IMPORT_USL(PRINT_DEST, RadioBtnImportUsl_VidOplata_PD.Checked)
        End If

        If ChkExport.Checked Then
            If PRINT_DEST = 0 Then
                FormLoc += 20
                Dim FrmRprt As New FrmReportViewer
                With FrmRprt
                    .StartPosition = FormStartPosition.Manual
                    .Location = New Point(FormLoc, FormLoc)
                    ' For exports the checked flag comes from the VidPD_Oplata button, so its true
                    ' branch reads "ПД на Платежи", the reverse of the import titles.
                    .Text = Me.Text & ": экспорт товаров" & IIf(RadioBtnExportTov_VidPD_Oplata.Checked = True, " (ПД на Платежи)", " (Платежи на ПД)")
                    .Show()
                End With
            End If
            Call FrmReportViewer.Print_RASPRED_EXPORT_TOV(PRINT_DEST, RadioBtnExportTov_VidPD_Oplata.Checked)
        End If

        If ChkExportUsl.Checked Then
            If PRINT_DEST = 0 Then
                FormLoc += 20
                Dim FrmRprt As New FrmReportViewer
                With FrmRprt
                    .StartPosition = FormStartPosition.Manual
                    .Location = New Point(FormLoc, FormLoc)
                    .Text = Me.Text & ": экспорт услуг" & IIf(RadioBtnExportUsl_VidPD_Oplata.Checked = True, " (ПД на Платежи)", " (Платежи на ПД)")
                    .Show()
                End With
            End If
            Call FrmReportViewer.Print_RASPRED_EXPORT_USL(PRINT_DEST, RadioBtnExportUsl_VidPD_Oplata.Checked)
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when the contract combo has at least one item and at least one of the four
    ''' report checkboxes is checked. The contract combo is emptied whenever loading residents or
    ''' contracts fails, so an empty list blocks printing.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        If cmbDogovor.Items.Count < 1 Then
            Beep()
            MsgBox("Отсутствует информация о распределении.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If

        If ChkImport.Checked = False And _
            ChkExport.Checked = False And _
            ChkImportUsl.Checked = False And _
            ChkExportUsl.Checked = False Then
            Beep()
            MsgBox("Укажите вид контроля: Импорт товаров и/или Экспорт товаров и/или Импорт услуг и/или Экспорт услуг.", MsgBoxStyle.Exclamation, Me.Text)
            ChkImport.Focus()
            Exit Function
        End If

        Return True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub btnFindDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        FindInCmb(cmbDogovor, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' Enter is marked handled here, and the KeyDown handlers below move focus instead:
    ''' print-destination radios to resident, then contract, then PS, then ChkImport.
    ''' </summary>
    Private Sub FrmOTCHET_RASPRED_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        If e.KeyChar = vbCr Then e.Handled = True

    End Sub

    Private Sub RadioBtnPrintWindow_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintWindow.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrintPrinter_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbDogovor.Focus()
        End If
    End Sub

    Private Sub cmbDogovor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDogovor.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ChkImport.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The local RESIDENT_ID hides the shared field of the same name, so this handler does not
    ''' change the printed filter.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim RESIDENT_ID As Integer
        Dim RES As Integer

        ' Choosing "all" residents turns off both find buttons and leaves only "< все >" in the
        ' contract and PS lists. Setting the contract index here raises
        ' cmbDogovor_SelectedIndexChanged, which resets the PS list again.
        If cmbResidents.SelectedIndex = 0 Then
            btnFindDogovor.Enabled = False
            btnFindPS.Enabled = False
            cmbDogovor.Items.Clear()
            cmbDogovor.Items.Add("< все >")
            cmbDogovor.SelectedIndex = 0
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
            Exit Sub
        End If

        RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")

        cmbDogovor.Items.Clear()
        cmbDogovor.Items.Add("< все >")
        ' A resident row whose ID is not positive empties the contract list completely, so Check
        ' will refuse to print. The PS list is not touched on that path.
        If RESIDENT_ID > 0 Then
            RES = Read_DOGOVORS_BY_RESIDENT_ID2(cmbDogovor, DS_DOGOVOR, RESIDENT_ID, "1")
        Else
            cmbDogovor.Items.Clear()
            Exit Sub
        End If
        If RES <> 0 Then
            cmbDogovor.Items.Clear()
        Else
            ' Selecting index 0 raises cmbDogovor_SelectedIndexChanged, which already loads PS
            ' entries for the resident. The block below then reloads the same list.
            cmbDogovor.SelectedIndex = 0
        End If

        ' The find button is useful only when more than the placeholder item is present.
        If cmbDogovor.Items.Count > 1 Then
            btnFindDogovor.Enabled = True
        Else
            btnFindDogovor.Enabled = False
        End If

        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        ' A nonzero return from the reader empties the PS list, including its placeholder.
        RES = Read_PS_By_Resident2(cmbPS, DS_PS, RESIDENT_ID, 1)
        If RES = 0 Then
            cmbPS.SelectedIndex = 0
        Else
            cmbPS.Items.Clear()
        End If

        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the PS list for the current resident and contract. With a resident and a contract
    ''' chosen, PS entries are read for that pair. With a resident and "all" contracts, they are
    ''' read for the resident. With no resident, only the placeholder remains.
    ''' </summary>
    Private Sub cmbDogovor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDogovor.SelectedIndexChanged
        Dim RES As Integer

        If cmbResidents.SelectedIndex > 0 Then

            If cmbDogovor.SelectedIndex > 0 Then
                cmbPS.Items.Clear()
                cmbPS.Items.Add("< все >")
                ' Selecting index 0 before the reload raises cmbPS_SelectedIndexChanged, which
                ' does nothing at index 0.
                cmbPS.SelectedIndex = 0
                If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 And _
                    CInt(DS_DOGOVOR.Tables(0).Rows(cmbDogovor.SelectedIndex - 1).Item("DOG_ID")) > 0 Then
                    RES = Read_PS_BY_DOG_ID(cmbPS, DS_PS, _
                                            DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), _
                                            DS_DOGOVOR.Tables(0).Rows(cmbDogovor.SelectedIndex - 1).Item("DOG_ID"))
                Else
                    ' A non-positive resident or contract ID leaves the PS list empty, and the
                    ' find button keeps its previous state because the method exits early.
                    cmbPS.Items.Clear()
                    Exit Sub
                End If
                If RES = 0 Then
                    cmbPS.SelectedIndex = 0
                Else
                    cmbPS.Items.Clear()
                End If
            Else
                cmbPS.Items.Clear()
                cmbPS.Items.Add("< все >")
                cmbPS.SelectedIndex = 0
                If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                    RES = Read_PS_By_Resident2(cmbPS, DS_PS, DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), 1)
                Else
                    cmbPS.Items.Clear()
                    Exit Sub
                End If
                If RES = 0 Then
                    cmbPS.SelectedIndex = 0
                Else
                    cmbPS.Items.Clear()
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
    ''' When a specific PS entry is picked while the contract is "all", this looks up that entry's
    ''' contract and selects it. For example, if the contract is found at DS_DOGOVOR row 2,
    ''' cmbDogovor index 3 is selected.
    ''' </summary>
    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPS.SelectedIndexChanged
        If cmbPS.SelectedIndex > 0 And cmbDogovor.SelectedIndex = 0 Then
            Dim i As Integer
            Dim PS_Text As String = cmbPS.Text.Trim
            ' The local DOG_ID hides the shared field. The lookup uses the resident and PS IDs
            ' stored in the selected PS row.
            Dim DOG_ID As String = Read_DOG_ID_by_PS_ID(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("RESIDENT_ID"), DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID"))
            Dim CNT As Integer = DS_DOGOVOR.Tables(0).Rows.Count - 1
            For i = 0 To CNT
                If DS_DOGOVOR.Tables(0).Rows(i).Item("DOG_ID") = DOG_ID Then
                    ' Changing the contract raises cmbDogovor_SelectedIndexChanged, which reloads
                    ' the PS list and resets it to "< все >". The trimmed text saved before the
                    ' change is then written back to reselect the entry. If no contract row
                    ' matches, the contract stays at "all".
                    cmbDogovor.SelectedIndex = i + 1
                    cmbPS.Text = PS_Text
                    Exit Sub
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Enter acts like Tab here: SelectNextControl moves forward through tab stops, looks inside
    ''' nested containers, and wraps around at the end.
    ''' </summary>
    Private Sub ChkImport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkImport.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub ChkExport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkExport.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnRaspred_Full_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnRaspred_Full.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnRaspred_Part_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnRaspred_Part.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnRaspred_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnRaspred_All.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnRaspred_NotRasp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnRaspred_NotRasp.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(CType(sender, System.Windows.Forms.Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The label arrow shows the direction of this radio pair and flips when the pair changes,
    ''' since unchecking this button also raises CheckedChanged.
    ''' </summary>
    Private Sub RadioBtnImportTov_VidOplata_PD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBtnImportTov_VidOplata_PD.CheckedChanged
        If RadioBtnImportTov_VidOplata_PD.Checked = True Then
            RadioBtnImportTov_VidOplata_PD.Text = "Платежи => ПД"
        Else
            RadioBtnImportTov_VidOplata_PD.Text = "Платежи <= ПД"
        End If
    End Sub

    ''' <summary>
    ''' The direction pair is enabled only while its report kind is checked, and btnPrint_Click
    ''' reads it only in that case.
    ''' </summary>
    Private Sub ChkImport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkImport.CheckedChanged
        RadioBtnImportTov_VidOplata_PD.Enabled = ChkImport.Checked
        RadioBtnImportTov_VidPD_Oplata.Enabled = ChkImport.Checked
    End Sub

    Private Sub RadioBtnImportUsl_VidOplata_PD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBtnImportUsl_VidOplata_PD.CheckedChanged
        If RadioBtnImportUsl_VidOplata_PD.Checked = True Then
            RadioBtnImportUsl_VidOplata_PD.Text = "Платежи => ПД"
        Else
            RadioBtnImportUsl_VidOplata_PD.Text = "Платежи <= ПД"
        End If
    End Sub

    Private Sub ChkImportUsl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkImportUsl.CheckedChanged
        RadioBtnImportUsl_VidOplata_PD.Enabled = ChkImportUsl.Checked
        RadioBtnImportUsl_VidPD_Oplata.Enabled = ChkImportUsl.Checked
    End Sub

    ''' <summary>
    ''' The export pairs are keyed on the PD-to-payment button, so their arrows point the other way
    ''' from the import pairs.
    ''' </summary>
    Private Sub RadioBtnExportTov_VidPD_Oplata_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBtnExportTov_VidPD_Oplata.CheckedChanged
        If RadioBtnExportTov_VidPD_Oplata.Checked = True Then
            RadioBtnExportTov_VidPD_Oplata.Text = "ПД => Платежи"
        Else
            RadioBtnExportTov_VidPD_Oplata.Text = "ПД <= Платежи"
        End If
    End Sub

    Private Sub ChkExport_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkExport.CheckedChanged
        RadioBtnExportTov_VidPD_Oplata.Enabled = ChkExport.Checked
        RadioBtnExportTov_VidOplata_PD.Enabled = ChkExport.Checked
    End Sub

    Private Sub RadioBtnExportUsl_VidPD_Oplata_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBtnExportUsl_VidPD_Oplata.CheckedChanged
        If RadioBtnExportUsl_VidPD_Oplata.Checked = True Then
            RadioBtnExportUsl_VidPD_Oplata.Text = "ПД => Платежи"
        Else
            RadioBtnExportUsl_VidPD_Oplata.Text = "ПД <= Платежи"
        End If
    End Sub

    ''' <summary>
    ''' Same enabling rule as the other report kinds, here for service exports.
    ''' </summary>
    Private Sub ChkExportUsl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkExportUsl.CheckedChanged
        RadioBtnExportUsl_VidPD_Oplata.Enabled = ChkExportUsl.Checked
        RadioBtnExportUsl_VidOplata_PD.Enabled = ChkExportUsl.Checked
    End Sub
End Class
