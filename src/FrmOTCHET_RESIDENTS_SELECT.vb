' Collects report filters (group, bank client, set number and view-or-print mode) and opens a
' report viewer for the report named by whatever opened the form. The constructor keeps the
' sender's name as the report type, Load fills the group combo, each group change refills the
' client combo, and the Print click maps combo indexes back to rows of the two DataSets. Both
' combos start with an "< все >" entry, so row index is always SelectedIndex minus one.
Imports BCCAS
Public Class FrmOTCHET_RESIDENTS_SELECT
    Dim DS_Residents As New DataSet
	Dim DS_Groups As New DataSet
	Private sTypeReport As String

	Public Sub New(sender)
		' Этот вызов является обязательным для конструктора форм Windows Forms.
		InitializeComponent()

		' Добавьте все инициализирующие действия после вызова InitializeComponent().
        Me.Text = sender.ToString

		' The sender is late-bound and must expose Name; the trimmed value is matched against menu
		' item names in btnPrint_Click, and an unmatched name makes Print do nothing.
		sTypeReport = sender.name.trim
    End Sub

    Private Sub FrmOTCHET_SPR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		tbNSET.Text = Current.User.NSet

		' Only a user whose own set is "000" may type another set number; everyone else reports on
		' their own set.
		If Current.User.NSet = "000" Then
			tbNSET.Enabled = True
		Else
			tbNSET.Enabled = False
		End If

		cmbGroups.Items.Clear()
		DS_Groups.Clear()
		cmbGroups.Items.Add("< все >")
		Dim iError As Integer = Read_Groups(cmbGroups, DS_Groups)

		' Moving from no selection to index 0 raises SelectedIndexChanged, so the client combo is
		' filled here for all groups.
		cmbGroups.SelectedIndex = 0
		SetLabelsBold(Me)
	End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Check() Then
			Dim _Groups As String = ""
			Dim _Resident As String = ""
			Dim _RadioBtnPrint As String = ""

			_Groups = ""
			_Resident = ""

			If cmbResidents.Text.Trim.Length Then
				' A chosen client wins and the group is not sent; the group id is sent only when
				' clients are "< все >" and a real group is picked, e.g. group index 3 reads
				' DS_Groups row 2.
				If cmbResidents.Text <> "< все >" Then
					_Resident = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim

				ElseIf cmbGroups.Text <> "< все >" Then
					_Groups = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim
				End If
			End If

			' The viewer receives "0" for on-screen viewing and "1" for any other choice.
			If RadioBtnView.Checked Then
				_RadioBtnPrint = "0"
			Else
				_RadioBtnPrint = "1"
			End If

			Select Case sTypeReport
				Case FrmMainNew.mnuUK_CHECK_F2_R62_G3_DATE.Name
					Dim FrmRV As New FrmReportViewer
					FrmRV.Text = Me.Text
					FrmRV.Show()
					FrmReportViewer.Print_UK_CHECK_F2_R62_G3_DATE(_RadioBtnPrint, _Groups, _Resident, tbNSET.Text.Trim)

				Case FrmMainNew.mnuListUKToClose.Name
					Dim FrmRV As New FrmReportViewer
					FrmRV.Text = Me.Text
					FrmRV.Show()
					FrmReportViewer.Print_UK_TO_CLOSE(_RadioBtnPrint, _Groups, _Resident, tbNSET.Text.Trim)
			End Select
        End If
    End Sub

	Private Function Check() As Boolean
		' The only rule is a non-blank client combo, which is blank after FillResidents gets a
		' nonzero result.
		Check = True

		If Len(Trim(cmbResidents.Text)) = 0 Then
			Beep()
			MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Text)
			cmbResidents.Focus()
			Return False
		End If
	End Function

	Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
		Me.Close()
	End Sub

	Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
		cmbGroups.SelectedIndex = 0
		cmbResidents.SelectedIndex = 0
		tbNSET.Text = Current.User.NSet
    End Sub

	Private Sub FrmOTCHET_SPR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		' Enter key presses seen by the form are marked handled.
		If e.KeyChar = vbCr Then e.Handled = True
	End Sub

	Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			Me.SelectNextControl(sender, True, True, True, True)
		End If
	End Sub

	Private Sub RadioBtnView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnView.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			' Enter on either radio button returns focus to the group combo.
			cmbGroups.Focus()
		End If
    End Sub

	Private Sub RadioBtnPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrint.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			cmbGroups.Focus()
		End If
    End Sub

	Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
		FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
	End Sub

	Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			Me.SelectNextControl(sender, True, True, True, True)
		End If
	End Sub

	Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
		FillResidents()
	End Sub

	Private Sub FillResidents()
		Dim iGroupId As Integer = -1
		' iGroupId stays -1 when "< все >" is selected.
		If cmbGroups.SelectedIndex > 0 Then iGroupId = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID")
		cmbResidents.Items.Clear()
		cmbResidents.Items.Add("< все >")

		DS_Residents.Clear()
		' A nonzero result clears the list, even the "< все >" entry, and disables search, so
		' Check then blocks printing.
		If Read_Residents(cmbResidents, DS_Residents, True, iGroupId) Then
			cmbResidents.Items.Clear()
			btnFindResident.Enabled = False
		Else
			cmbResidents.SelectedIndex = 0
			btnFindResident.Enabled = True
		End If
	End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
		FindInCmb(cmbGroups, False, False, "", Nothing)
	End Sub

	Private Sub tbNSET_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNSET.TextChanged
		' Every edit of the set number goes through FiltrInputNumber, typed or set from code as in
		' Load and Clear.
		FiltrInputNumber(CType(sender, TextBox))
	End Sub

	Private Sub tbNSET_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNSET.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			Me.SelectNextControl(sender, True, True, True, True)
		End If
	End Sub
End Class
