' Builds a report for one bank client and one of that client's PS records. On load, the client
' list is filled and the PS entry matching MDI.CurrentID is preselected. Each change of client
' reloads the PS list and DS_PS together through Read_PS_Kontrakt_By_Resident, so list items and
' table rows share the same order. BtnRun checks both selections, looks up the ids, opens a report
' viewer and prints either the contract or the credit variant. Enter moves focus between the two
' combo boxes instead of acting as a default key.
Imports System.Data.SqlClient

Public Class FrmPS_REPORT

    ''' <summary>
    ''' Rows here line up one-to-one, in order, with the items in cmbPS, so a cmbPS index is also a
    ''' row index.
    ''' </summary>
    Private DS_PS As New DataSet              'DataSet для ComboBox'a    cmbPS

    Private Sub FrmPS_REPORT_Load(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the client list can't be loaded, it is emptied and the PS preselection below is
        ' skipped.
        If Not Read_Residents_2(cmbResidents, -1, False, True) Then
            cmbResidents.Items.Clear()
            Exit Sub
        End If

        ' FindStringExact gives -1 when no item matches, which leaves cmbPS with no selection.
        cmbPS.SelectedIndex = cmbPS.FindStringExact(MDI.CurrentID.PS_N_PS)

        BtnRun.Focus()
    End Sub

    Private Sub BtnRun_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) Handles BtnRun.Click

        '================================================================
        If Not Check() Then Exit Sub
        '================================================================
        Dim bid As Integer = CInt(cmbResidents.SelectedValue)               'BANK_ID
        ' The PS id comes from DS_PS through the combo index, which depends on the row/item order
        ' kept by Read_PS_Kontrakt_By_Resident.
        Dim psid As Integer = CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex)("PS_ID"))
        '================================================================

        Dim FrmParent As New FrmReportViewer
        FrmParent.Text = Me.Text
        FrmParent.Show()

        ' The trimmed PS number decides the report: IsNumberPSKontract true prints the contract
        ' report, otherwise the credit report.
        If IsNumberPSKontract(cmbPS.Text.Trim) Then
            FrmReportViewer.Print_UK_REPORT_CONTRACT(bid, psid)
        Else
            FrmReportViewer.Print_UK_REPORT_CREDIT(bid, psid)
        End If

    End Sub

    Private Function Check() As Boolean
        ' The client is checked first, so a click shows at most one warning, and focus moves to
        ' the first empty box.
        Check = True
        If Len(Trim(cmbResidents.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Check = False
        ElseIf Len(Trim(cmbPS.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует УК.", MsgBoxStyle.Exclamation, Me.Text)
            cmbPS.Focus()
            Check = False
        End If
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim RetVal As Integer
        Dim iBankID As Integer = 0

        If cmbResidents.SelectedIndex >= 0 Then
            iBankID = CInt(cmbResidents.SelectedValue)

            ' The PS list is always rebuilt from scratch, so no items from the previous client
            ' remain.
            cmbPS.Items.Clear()
            If iBankID > 0 Then
                RetVal = Read_PS_Kontrakt_By_Resident(cmbPS, DS_PS, iBankID)
            Else
                cmbPS.Items.Clear()
                cmbPS.Text = ""
                Exit Sub
            End If

            ' Only code 0 (rows found) selects the first PS; codes 8 (no rows) and 16 (error)
            ' leave the box empty.
            If RetVal = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
                cmbPS.Text = ""
            End If
        Else
            cmbPS.Items.Clear()
            cmbPS.Text = ""
        End If

        ' PS search is offered only when the list has items.
        If cmbPS.Items.Count > 0 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 when rows were loaded, 8 when the query returned none, or 16 on an exception. It
    ''' fills both the combo box and DS with the same rows in the same order.
    ''' </summary>
    Private Function Read_PS_Kontrakt_By_Resident(ByRef CmbPS As ComboBox, ByRef DS As DataSet, _
        ByVal RESIDENT_ID As Integer) _
    As Integer
        Dim DA_PS As SqlDataAdapter
        Dim iRec As Integer

        Try
            ' Init SQL Recordset
            DA_PS = New SqlDataAdapter("EXECUTE PS_SELECT  @BANK_ID     = " & gBANK_ID & _
                                                      ", @RESIDENT_ID = " & RESIDENT_ID & _
                                                      ", @TYPE        = 0", gConString)
            ' Old rows are cleared before Fill, so DS holds only this client's rows.
            DS.Clear()
            DA_PS.SelectCommand.CommandTimeout = gCommandTimeout
            DA_PS.Fill(DS)

            'Заполнение элементами ComboBox
            For iRec = 0 To (DS.Tables(0).Rows.Count - 1)
                CmbPS.Items.Add(DS.Tables(0).Rows(iRec).Item("N_PS"))
            Next

            ' Return execution success
            Read_PS_Kontrakt_By_Resident = 0

            ' Return record not found
            If DS.Tables(0).Rows.Count <= 0 Then
                ' With zero rows, the loop added nothing and the code changes from 0 to 8.
                Read_PS_Kontrakt_By_Resident = 8
            End If

        Catch err As Exception
            ' Return error
            Read_PS_Kontrakt_By_Resident = 16

            Call MsgError("Ошибка чтения информации из таблицы  PS." & _
                          vbCrLf & err.ToString, "Сообщение об ошибке")
        Finally
            ' Runs on success and on error, so the shared connection is always closed after the
            ' read.
            gConString.Close()
        End Try
    End Function

    Private Sub FrmPS_REPORT_KeyPress(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Marks the Enter character as handled, so it produces no input.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, _
            ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            ' Enter on the client box jumps to the PS box, and Enter on the PS box jumps back.
            cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, _
             ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, _
             ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

End Class
