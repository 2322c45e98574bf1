' Lets the user choose a bank client and one of its PS entries, plus distribution, deadline and
' output options, and then prints contract-deadline reports for import and/or export. On load the
' clients combo is filled from DS_Residents. Changing the selected client refills cmbPS from DS_PS
' for that client. In both combos, item 0 is "< все >", so combo index N maps to dataset row N-1.
' The print button first runs Check, then fills the public shared ContrSrok_* fields, and only
' then calls the FrmReportViewer print routines.
Imports ELSANOR.REFRESH

Public Class FrmContrSrok
    Private DS_Residents As New DataSet
    Private DS_PS As New DataSet

    ''' <summary>
    ''' Public Shared, so they can be read outside this form and keep their values across instances;
    ''' btnPrint_Click refills them before each print call.
    ''' </summary>
    Public Shared ContrSrok_RESIDENT_ID As Integer = 0
    Public Shared ContrSrok_PS_ID As Integer = 0
    Public Shared ContrSrok_RASPRED As Integer = 0
    Public Shared ContrSrok_DATE_END_SROK As String = ""

    Private Sub FrmContrSrok_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        If Read_Residents(CType(cmbResidents, Object), DS_Residents, True, -1) Then
            cmbResidents.Items.Clear()
            Exit Sub
        Else
            ' Setting the index raises cmbResidents_SelectedIndexChanged, which already resets
            ' cmbPS; the lines below repeat that reset.
            cmbResidents.SelectedIndex = 0
        End If

        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim PRINT_TYPE As Integer = 0
        Dim start_y As Integer = 100

        If Check() = True Then
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            'Определяем  Клиент Банка
            ContrSrok_RESIDENT_ID = 0
            If cmbResidents.Text.Trim.Length <> 0 Then
                ' Index 0 is the "all" item and leaves the ID at 0; otherwise the row is one less
                ' than the index, e.g. SelectedIndex 3 reads row 2.
                If cmbResidents.SelectedIndex > 0 Then
                    ContrSrok_RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")
                End If
            End If

            'Определяем  PS_ID
            ContrSrok_PS_ID = 0
            If cmbPS.SelectedIndex > 0 Then
                ' The value is read as text and converted back to Integer when stored in the
                ' shared field.
                ContrSrok_PS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID").ToString
            End If

            'Определяем  Тип Распределения
            If RadioBtnRaspred_Full.Checked = True Then
                ' If none of the four buttons is checked, ContrSrok_RASPRED keeps whatever value
                ' an earlier print left in it.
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

            'Определяем  Дату Контрактного Срока
            If RadioBtnSrok_Out.Checked = True Then
                ContrSrok_DATE_END_SROK = Format(Now, "dd.MM.yyyy")
            Else
                ContrSrok_DATE_END_SROK = "01.01.2079"
            End If





            'Определяем  PRINT_TYPE
            If RadioBtnPrintWindow.Checked = True Then PRINT_TYPE = 0
            ' If neither output button is checked, PRINT_TYPE stays 0, the on-screen viewer.
            If RadioBtnPrintPrinter.Checked = True Then PRINT_TYPE = 1


            If ChkImport.Checked = True Then
                If PRINT_TYPE = 0 Then 'Печать в отчет
                    ' Each viewer opens 20 px further down and right, so with both reports the
                    ' import viewer sits at (120,120) and the export one at (140,140).
                    start_y = start_y + 20
                    Dim frm_rrt As New FrmReportViewer()
                    frm_rrt.StartPosition = FormStartPosition.Manual
                    frm_rrt.Location = New Point(start_y, start_y)
                    frm_rrt.Text = Me.Text + ": " + "импорт товаров и импорт услуг"
                    ' The viewer is shown before the print call, and only for on-screen output;
                    ' printer output opens no window.
                    frm_rrt.Show()
                End If
                FrmReportViewer.Print_CONTRACT_SROK_IMPORT_PS(PRINT_TYPE)
            End If

            If ChkExport.Checked = True Then
                If PRINT_TYPE = 0 Then 'Печать в отчет
                    start_y = start_y + 20
                    Dim frm_rrt As New FrmReportViewer()
                    frm_rrt.StartPosition = FormStartPosition.Manual
                    frm_rrt.Location = New Point(start_y, start_y)
                    frm_rrt.Text = Me.Text + ": " + "экспорт товаров и экспорт услуг"
                    frm_rrt.Show()
                End If
                FrmReportViewer.Print_CONTRACT_SROK_EXPORT_PS(PRINT_TYPE)
            End If

        End If


    End Sub

    ''' <summary>
    ''' Returns False, after a beep and a message, when cmbPS has no items (client or PS loading
    ''' failed) or when neither import nor export is ticked. Otherwise it returns True.
    ''' </summary>
    Private Function Check() As Boolean
        Dim result As Boolean = False

        If cmbPS.Items.Count < 1 Then
            Call Beep()
            MsgBox("Отсутствует информация о распределении.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If


        If ChkImport.Checked = False And ChkExport.Checked = False Then
            Call Beep()
            MsgBox("Укажите вид контроля: Импорт товаров и/или Экспорт товаров.", MsgBoxStyle.Exclamation, Me.Text)
            ChkImport.Focus()
            Exit Function
        Else
            result = True
        End If

        Check = result
    End Function

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        Call FindInCmb(CType(cmbResidents, Object), True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        Call FindInCmb(CType(cmbPS, Object), False, False, "", Nothing)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmContrSrok_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks Enter as handled so that the carriage-return character is not processed any
        ' further.
        If (e.KeyChar = vbCr) Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub RadioBtnPrintWindow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintWindow.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled() = True
            cmbResidents.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub RadioBtnPrintPrinter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintPrinter.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled() = True
            cmbResidents.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled() = True
            cmbPS.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled() = True
            ChkImport.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged

        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Определяем  Клиент Банка
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

        Dim RESIDENT_ID As Integer = 0

        ' With "< все >" selected, no lookup runs and cmbPS keeps only the "all" item.
        If cmbResidents.SelectedIndex > 0 Then
            RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")

            If RESIDENT_ID > 0 Then
                ' A nonzero return is treated as failure and empties cmbPS. Check then blocks
                ' printing until a client with readable data is chosen.
                If Read_PS_By_Resident2(cmbPS, DS_PS, RESIDENT_ID, 1) <> 0 Then
                    cmbPS.Items.Clear()
                Else
                    cmbPS.SelectedIndex = 0
                End If
            Else
                cmbPS.Items.Clear()
                ' Returns before the button update below, so btnFindPS keeps its previous enabled
                ' state.
                Exit Sub
            End If
        End If
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++


        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If

    End Sub

    Private Sub ChkImport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkImport.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled() = True
            ' The arguments mean: move forward, stop only on tab-stop controls, include nested
            ' controls, and wrap from the last control to the first.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub ChkExport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkExport.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled() = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub RadioBtnRaspred_Full_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnRaspred_Full.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled() = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub RadioBtnRaspred_Part_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnRaspred_Part.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled() = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub RadioBtnRaspred_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnRaspred_All.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled() = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub RadioBtnRaspred_NotRasp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnRaspred_NotRasp.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled() = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub RadioBtnSrok_All_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnSrok_All.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled() = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub RadioBtnSrok_Out_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnSrok_Out.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled() = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Exit Sub
        End If
    End Sub
End Class
