' Gathers the filters for a contract-term control report and stores them in shared fields before
' asking FrmReportViewer to print. On load, the resident combo gets an "< все >" entry at index 0,
' followed by one item per row of DS_Residents. Choosing a resident refills the contract combo
' from DS_DOGOVOR in the same way. Because of that leading entry, combo index N corresponds to
' dataset row N-1. Printing first passes Check, then sets every shared filter, and only then calls
' the import and/or export print routines.
Imports BCCAS.Data
Imports BCCAS.Data.Configuration

Public Class FrmContrSrokDogovor

    ''' <summary>
    ''' Zero means no resident filter; this is the value when "&lt; все &gt;" is selected or the
    ''' combo text is empty.
    ''' </summary>
    Public Shared ContrSrok_RESIDENT_ID As Integer = 0
    Public Shared ContrSrok_DOG_ID As Integer = 0
    
    Public Shared ContrSrok_RASPRED As Integer = 0
    Public Shared ContrSrok_DATE_END_SROK As String = ""


    ''' <summary>
    ''' Row order matches the combo items after the leading "&lt; все &gt;" entry; the other
    ''' handlers rely on this offset.
    ''' </summary>
    Private DS_Residents As New DataSet
    Private DS_DOGOVOR As New DataSet

    Private Sub FrmContrSrokDogovor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")

        DS_Residents.Clear()
        ' A nonzero result is treated as failure: the resident combo is emptied and the contract
        ' combo is left uninitialised.
        If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            Exit Sub
        Else
            ' Setting index 0 raises cmbResidents_SelectedIndexChanged, which resets the contract
            ' combo to "< все >".
            cmbResidents.SelectedIndex = 0
        End If

        cmbDOGOVOR.Items.Clear()
        cmbDOGOVOR.Items.Add("< все >")
        cmbDOGOVOR.SelectedIndex = 0
    End Sub


    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim PrintType As Integer = 0
        ' Each viewer window opened in this click is shifted 20 pixels diagonally, so import opens
        ' at (120,120) and export at (140,140).
        Dim CurrX As Integer = 100

        If Check() = False Then Exit Sub

        ' The resident and contract IDs are reset on every click so a previous selection cannot
        ' leak into this report.
        ContrSrok_RESIDENT_ID = 0
        If Not (cmbResidents.Text.Trim.Length = 0) Then
            If cmbResidents.SelectedIndex > 0 Then
                ' The combo index is shifted by one to skip "< все >"; for example, SelectedIndex
                ' 3 reads row 2.
                ContrSrok_RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")
            End If
        End If

        ContrSrok_DOG_ID = 0
        If cmbDOGOVOR.SelectedIndex > 0 Then
            ContrSrok_DOG_ID = DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1)("DOG_ID")
        End If

        ' Each checked radio button maps to a code from 1 to 4; if none is checked, the value from
        ' the previous print is kept.
        If RadioBtnRaspred_Full.Checked = True Then
            ContrSrok_RASPRED = 1
        End If
        If RadioBtnRaspred_Part.Checked = True Then
            ContrSrok_RASPRED = 2
        End If
        If RadioBtnRaspred_NotRasp.Checked = True Then
            ContrSrok_RASPRED = 3
        End If
        If RadioBtnRaspred_All.Checked = True Then
            ContrSrok_RASPRED = 4
        End If

        If RadioBtnSrok_Out.Checked = True Then
            ' Uses the current date in the same dd.MM.yyyy text form as the fixed string in the
            ' other branch.
            ContrSrok_DATE_END_SROK = Format(System.DateTime.Now, "dd.MM.yyyy")
        Else
            ContrSrok_DATE_END_SROK = "01.01.2079"
        End If

        If RadioBtnPrintWindow.Checked = True Then
            PrintType = 0
        End If

        If RadioBtnPrintPrinter.Checked = True Then
            PrintType = 1
        End If


        ' Import and export are handled independently, so both reports are produced when both
        ' boxes are checked.
        If ChkImport.Checked = True Then
            If PrintType = 0 Then
                CurrX = CurrX + 20

                Dim NewForm As New FrmReportViewer

                With NewForm
                    .StartPosition = FormStartPosition.Manual
                    .Location = New Point(CurrX, CurrX)
                    .Text = Text & ": импорт товаров и импорт услуг"
                End With

                NewForm.Show()
            End If

            ' This runs for both print types; when PrintType is 0, a viewer window has already
            ' been shown above.
            FrmReportViewer.Print_CONTRACT_SROK_IMPORT(PrintType)
        End If


        If ChkExport.Checked = True Then
            If PrintType = 0 Then
                CurrX = CurrX + 20

                Dim NewForm As New FrmReportViewer

                With NewForm
                    .StartPosition = FormStartPosition.Manual
                    .Location = New Point(CurrX, CurrX)
                    .Text = Text & ": экспорт товаров и экспорт услуг"
                End With

                NewForm.Show()
            End If

            FrmReportViewer.Print_CONTRACT_SROK_EXPORT(PrintType)
        End If

    End Sub

    ''' <summary>
    ''' Returns False after warning the user; btnPrint stops before touching any shared field.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        ' The contract combo is empty when a contract lookup failed or the resident ID was not
        ' positive.
        If cmbDOGOVOR.Items.Count < 1 Then
            Beep()
            MsgBox("Отсутствует информация о распределении.", MsgBoxStyle.Exclamation, Text)
            Exit Function
        End If


        If ChkImport.Checked = False And ChkExport.Checked = False Then
            Beep()
            MsgBox("Укажите вид контроля: Импорт товаров и Импорт услуг  и/или  Экспорт товаров и Экспорт услуг.", MsgBoxStyle.Exclamation, Text)
            ChkImport.Focus()
            Exit Function
        End If

        Check = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindDOGOVOR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        FindInCmb(cmbDOGOVOR, False, False, "", Nothing)
    End Sub

    Private Sub FrmContrSrokDogovor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter moves focus in the KeyDown handlers below; marking the carriage return as handled
        ' stops it from being processed further.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub RadioBtnPrintWindow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintWindow.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on either print-type button wraps focus back to the start of the chain:
            ' resident, then contract, then import.
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrintPrinter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbDOGOVOR.Focus()
        End If
    End Sub

    Private Sub cmbDOGOVOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDOGOVOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ChkImport.Focus()
        End If
    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim Resident_ID As Integer

        ' Choosing "< все >" leaves only that entry in the contract combo, so there is nothing to
        ' search for.
        If cmbResidents.SelectedIndex = 0 Then
            btnFindDogovor.Enabled = False

            cmbDOGOVOR.Items.Clear()
            cmbDOGOVOR.Items.Add("< все >")
            cmbDOGOVOR.SelectedIndex = 0
            Exit Sub
        Else
            ' Uses the same one-item offset as btnPrint_Click to reach the resident's row.
            Resident_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")
        End If

        cmbDOGOVOR.Items.Clear()
        cmbDOGOVOR.Items.Add("< все >")

        If Resident_ID > 0 Then
            ' A zero result means success; the contract combo then holds "< все >" plus that
            ' resident's contracts, in DS_DOGOVOR row order.
            If Read_DOGOVORS_BY_RESIDENT_ID2(cmbDOGOVOR, DS_DOGOVOR, Resident_ID, "1") = 0 Then
                cmbDOGOVOR.SelectedIndex = 0
            Else
                ' Emptying the combo on failure makes Check refuse to print with a
                ' missing-distribution message.
                cmbDOGOVOR.Items.Clear()
            End If
        Else
            ' A non-positive ID leaves the contract combo empty and returns before the find button
            ' state is updated.
            cmbDOGOVOR.Items.Clear()
            Exit Sub
        End If

        ' Search is enabled only when at least one real contract follows the "< все >" entry.
        If cmbDOGOVOR.Items.Count > 1 Then
            btnFindDogovor.Enabled = True
        Else
            btnFindDogovor.Enabled = False
        End If

    End Sub

    Private Sub ChkImport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkImport.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Moves to the next control in tab order, wrapping past the last one, so Enter steps
            ' through the check boxes and radio buttons.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkExport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkExport.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnRaspred_Full_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnRaspred_Full.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnRaspred_Part_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnRaspred_Part.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnRaspred_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnRaspred_All.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnRaspred_NotRasp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnRaspred_NotRasp.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    Private Sub RadioBtnSrok_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnSrok_All.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnSrok_Out_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnSrok_Out.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

End Class
