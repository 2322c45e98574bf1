' Collects the filter settings for a report listing DTs with an overstated value of imported
' goods, then shows the report in a viewer window or sends it to print. Loading the form fills the
' group list. Each change of group reloads the client list, and each change of client reloads the
' PS list, so the three combo boxes form a cascade in which each list that loads successfully
' starts with an "< все >" item. On the print button the input is checked and the chosen IDs and
' dates are copied into shared fields. Only then is the report routine called, with 0 for viewing
' or 1 for printing.
Option Strict Off
Option Explicit On
Imports BCCAS
Imports BCCAS.Data
Imports System.Windows.Forms

Public Class FrmDT_12MR
    ''' <summary>
    ''' Shared selection fields, cleared and refilled by FillSelectionFormula right before each
    ''' report call; a criterion the user did not choose is left as an empty string.
    ''' </summary>
    Public Shared GROUP_IDForRep As String
    Public Shared RESIDENT_IDForRep As String = ""
    Public Shared PS_IDForRep As String = ""
    Public Shared DataDT_SForRep As String = ""
    Public Shared DataDT_POForRep As String = ""
    '--------------------------------------------------------------------------------------------------------------------------------------
    'Возможные варианты отчета
    Public Shared RASPRED As Integer = 4
    '--------------------------------------------------------------------------------------------------------------------------------------

    Dim DS_Residents As New DataSet
    Dim DS_DOGOVOR As New DataSet
    ''' <summary>
    ''' Holds the PS rows of the selected client; row N matches combo item N+1 because item 0 is
    ''' "&lt; все &gt;".
    ''' </summary>
    Dim DS_PS As New DataSet
    Dim DS_KODOP As New DataSet
    ''' <summary>
    ''' Group rows from Read_Groups, aligned with cmbGroups the same way, so combo item 2 maps to
    ''' row 1.
    ''' </summary>
    Dim DS_Groups As New DataSet
    Dim DS_VID_KONTR As New DataSet

#Region " Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#End Region
    Private Sub FrmOplata_12MR_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        Call Read_Groups(cmbGroups, DS_Groups)
        ' The items were just cleared, so setting index 0 is a real change and raises
        ' SelectedIndexChanged, which runs FillResidents for all groups before the user sees the
        ' form.
        cmbGroups.SelectedIndex = 0

        ' The PS list starts with only "< все >"; real entries appear once a single client is
        ' chosen.
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

        SetLabelsBold(Me)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        ' Nothing reaches the report unless Check passes, and the shared fields are filled before
        ' Print_OTCHET_DT_12MR runs.
        If Check() Then
            FillSelectionFormula()
            If RadioBtnView.Checked Then
                Dim frm As New FrmReportViewer
                frm.Text = "Список ДТ с завышенной стоимостью ввозимых товаров"
                frm.Show()
                FrmReportViewer.Print_OTCHET_DT_12MR(0)
            Else
                FrmReportViewer.Print_OTCHET_DT_12MR(1)
            End If
        End If
    End Sub
    Private Sub FillSelectionFormula()
        ' All five fields are cleared first so values from an earlier run never carry into this
        ' one.
        GROUP_IDForRep = ""
        RESIDENT_IDForRep = ""
        PS_IDForRep = ""
        DataDT_SForRep = ""
        DataDT_POForRep = ""
        If cmbResidents.Text.Trim.Length <> 0 Then
            ' A single client takes precedence: its ID is sent and the group is ignored, and the
            ' group ID is used only while clients stay at "< все >". Example: group at index 3
            ' with client at index 0 sends GROUP_ID from row 2 and an empty client ID.
            If cmbResidents.Text <> "< все >" Then
                RESIDENT_IDForRep = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
            Else
                If cmbGroups.Text <> "< все >" Then
                    GROUP_IDForRep = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim
                End If
            End If
        End If
        If cmbPS.Text.Trim.Length > 0 Then
            ' The check is on the text rather than the index; a specific PS maps to row
            ' SelectedIndex - 1 of DS_PS.
            If cmbPS.Text <> "< все >" Then
                PS_IDForRep = Trim(CStr(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID")))
            End If
        End If
        ' Dates are passed on as typed, only trimmed, after FormatInputDate has run on them when
        ' the box lost focus.
        If tbDataDT_C.Text.Trim.Length > 0 Then
            DataDT_SForRep = tbDataDT_C.Text.Trim
        End If
        If tbDataDT_PO.Text.Trim.Length > 0 Then
            DataDT_POForRep = tbDataDT_PO.Text.Trim
        End If

    End Sub

    Private Function Check() As Boolean
        Dim result As Boolean = True

        ' An empty client box occurs, for example, when FillResidents cleared the list after a
        ' failed read, leaving no client to report on.
        If Len(Trim(cmbResidents.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Text)
            cmbResidents.Focus()
            result = False
        Else
            ' The range is checked only when both ends are given, so an open-ended range is
            ' allowed; the FormatDateForEqual results are compared, and a start later than the end
            ' is rejected.
            If tbDataDT_C.Text.Trim.Length > 0 And tbDataDT_PO.Text.Trim.Length > 0 Then
                If FormatDateForEqual(tbDataDT_C.Text) > FormatDateForEqual(tbDataDT_PO.Text) Then
                    Beep()
                    MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Text)
                    tbDataDT_C.Focus()
                    result = False
                End If
            End If
        End If

        Return result
    End Function

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Close()
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Setting the group index to 0 reloads the client list only if the group actually changed,
        ' since SelectedIndexChanged fires only on a change.
        cmbGroups.SelectedIndex = 0
        cmbResidents.SelectedIndex = 0
        cmbPS.SelectedIndex = 0
        tbDataDT_C.Text = ""
        tbDataDT_PO.Text = ""
        RadioBtnView.Checked = True
    End Sub

    ''' <summary>
    ''' FiltrInputDate runs on every change of the date text, and FormatInputDate with True runs
    ''' once the box loses focus.
    ''' </summary>
    Private Sub txtDREF_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDataDT_C.TextChanged
        FiltrInputDate(tbDataDT_C)
    End Sub

    Private Sub txtDREF_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDataDT_C.LostFocus
        FormatInputDate(tbDataDT_C, True)
    End Sub

    Private Sub txtDREF_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDataDT_PO.TextChanged
        FiltrInputDate(tbDataDT_PO)
    End Sub

    Private Sub txtDREF_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDataDT_PO.LostFocus
        FormatInputDate(tbDataDT_PO, True)
    End Sub

    Private Sub FrmOplata_12MR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter (character 13) is marked as handled here, while the KeyDown handlers below use
        ' Enter to move focus instead.
        If e.KeyChar = Chr(13) Then e.Handled = True
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        ' Enter moves focus along a fixed chain: client, PS, start date, next control in tab
        ' order, end date back to groups, and either radio button back to the client box.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDataDT_C.Focus()
        End If
    End Sub

    Private Sub txtDREF_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDataDT_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Moves forward in tab order, wrapping around, among tab-stop controls including
            ' nested ones.
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtDREF_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDataDT_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

    Private Sub RadioBtnView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnView.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrint.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub btnMonth_DREF_C_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonth_DataDT_C.Click
        ' The month picker opens modally with the current text; its sDate replaces the box only
        ' when non-empty, so closing it without a choice keeps the old value.
        Dim frm As New FrmMonth(tbDataDT_C.Text.Trim, False)

        frm.ShowDialog()
        tbDataDT_C.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDataDT_C.Text)
    End Sub

    Private Sub btnMonth_DREF_PO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonth_DataDT_PO.Click
        Dim frm As New FrmMonth(tbDataDT_PO.Text.Trim, False)

        frm.ShowDialog()
        tbDataDT_PO.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDataDT_PO.Text)
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()

    End Sub

    Private Sub FillResidents()
        Dim GROUP_ID As Integer = -1
        ' For index 0, "< все >", GROUP_ID stays -1 when passed to Read_Residents; otherwise index
        ' 2, for example, reads row 1.
        If cmbGroups.SelectedIndex > 0 Then
            GROUP_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID"))
        End If

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' A non-zero result from Read_Residents is treated as failure: the list is emptied,
        ' including "< все >", and client search is disabled.
        If Read_Residents(cmbResidents, DS_Residents, True, GROUP_ID) <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
            Exit Sub
        Else
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnFindG_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        ' Only a specific client narrows the PS list; for "< все >" or no selection the list holds
        ' just "< все >".
        If cmbResidents.SelectedIndex > 0 Then
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
            ' A client ID of 0 or less leaves the PS list empty and exits before the search button
            ' state is updated.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                ' On a zero result the loaded PS rows follow the "< все >" item; otherwise the
                ' list is emptied completely.
                If Read_PS_By_Resident2(cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")), 1) = 0 Then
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
        End If
        ' PS search is enabled only when at least one real PS follows the "< все >" item.
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If

    End Sub

End Class
