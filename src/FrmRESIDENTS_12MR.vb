' Lets the user pick bank clients for a 12-MR control-list report and send it to a preview window
' or a printer. Groups are loaded once, and every change of group or of the full/short option
' rebuilds the client list from DS_Residents and re-checks the clients stored earlier under
' "RESIDENTS_12MR_FULL" or "RESIDENTS_12MR_SHORT". On print, the stored set for that name is
' deleted and rewritten from the current checks, then the report is opened by the same name. Item
' positions in the checked list must match row positions in DS_Residents.
Imports System.Data.SqlClient
Imports System.Data.DataSet
Imports VB = Microsoft.VisualBasic

Public Class FrmRESIDENTS_12MR
    Dim DS_TypeResidents As New DataSet
    Dim DS_Residents As New DataSet
    Dim DS_Groups As New DataSet

    Private Sub FrmRESIDENTS_12MR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        ' The result is not checked; the "all" entry stays at index 0 ahead of the groups.
        Dim Res As Integer = Read_Groups(cmbGroups, DS_Groups)

        ' Changing the index fires cmbGroups_SelectedIndexChanged, and setting the radio button
        ' fires its CheckedChanged handler, so the client list is filled from here.
        cmbGroups.SelectedIndex = 0
        rbtnFullN.Checked = True
        SetLabelsBold(Me)
    End Sub

#Region "Find_Residents"
    Private Sub FillResidents(ByVal PR_Full As Boolean)
        ' -1 is passed on when the "all" entry is selected.
        Dim PR_Group As Integer = -1
        ' Sorting is kept off so item J stays row J of DS_Residents, which ResidentsChecked and
        ' ResidentsCheckedSave rely on.
        chkListResidents.Sorted = False

        If cmbGroups.SelectedIndex > 0 Then
            ' Combo index minus one skips the "all" entry, so index 3 reads group row 2.
            PR_Group = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID")
        End If

        chkListResidents.Items.Clear()
        DS_Residents.Clear()
        ' A non-zero result counts as failure and leaves the list empty with its buttons disabled.
        If Read_Residents(chkListResidents, DS_Residents, PR_Full, PR_Group) <> 0 Then
            chkListResidents.Items.Clear()
            btnSelectAllR.Enabled = False
            btnUnSelectAllR.Enabled = False
            btnFindR.Enabled = False
            Exit Sub
        End If
        btnSelectAllR.Enabled = True
        btnUnSelectAllR.Enabled = True
        btnFindR.Enabled = True

        ResidentsChecked(PR_Full)
    End Sub
    ''' <summary>
    ''' Each stored ID is matched against RESIDENT_ID row by row, and the item with the same index
    ''' is checked. For example, a stored "17" that matches row 4 checks item 4. The inner loop
    ''' stops at the first match.
    ''' </summary>
    Private Sub ResidentsChecked(ByVal PR_Full As Boolean)
        Dim ArrResidentsRep() As String = Nothing
        Dim I, J As Integer
        Dim PR_FULLSHORT As String = IIf(PR_Full, "FULL", "SHORT")

        ReadTunerReports(ArrResidentsRep, "RESIDENTS_12MR_" & PR_FULLSHORT)

        For I = 0 To ArrResidentsRep.Length - 1
            For J = 0 To DS_Residents.Tables(0).Rows.Count - 1
                If ArrResidentsRep(I) = DS_Residents.Tables(0).Rows(J)("RESIDENT_ID").ToString Then
                    chkListResidents.SetItemChecked(J, True)
                    Exit For
                End If
            Next
        Next
    End Sub
#End Region

#Region "Print 12MR"
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim ret As Boolean
        Dim CheckShortFull As Boolean = IIf(rbtnFullN.Checked = True, True, False)
        Dim PR_ShortFull As String = IIf(CheckShortFull, "FULL", "SHORT") ' вариант вывода
        Dim NameReport As String = "RESIDENTS_12MR_" & PR_ShortFull

        ' Nothing is deleted or saved when no client is checked.
        If Check() Then
            ret = TunerReportsDelete(NameReport)
            ' If the old stored set cannot be deleted, the new set is not saved and nothing is
            ' printed.
            If ret = False Then Exit Sub
            ResidentsCheckedSave(CheckShortFull) ' по выбранному отчету

            Print(NameReport)      ' вывод на печать
        End If
    End Sub
    Private Sub Print(ByVal NameRep As String)
        Dim GroupName As String = ""

        If cmbGroups.SelectedIndex > 0 Then
            GroupName = cmbGroups.Text.Trim
        End If

        ' Mode 0 opens a preview window and mode 1 goes to the printer. GroupName stays empty for
        ' the "all" entry.
        If rbtnPrintWindow.Checked Then
            Dim fr As New FrmReportViewer()
            fr.Text = "Список Клиентов Банка под особым контролем по 12-МР" : fr.Show()
            FrmReportViewer.Print_OTCHET_RESIDENTS_12MR(0, NameRep, GroupName)
        End If
        If rbtnPrintPrinter.Checked Then
            FrmReportViewer.Print_OTCHET_RESIDENTS_12MR(1, NameRep, GroupName)
        End If
    End Sub
#End Region

#Region "Save checked Residents_12MR"
    Private Function Check() As Boolean
        Check = False
        If chkListResidents.CheckedItems.Count = 0 Then
            Beep()
            MsgBox("Не указаны Клиенты Банка.", MsgBoxStyle.Exclamation, Me.Text)
            chkListResidents.Focus() : Return False
        End If
        Check = True
    End Function
    Private Sub ResidentsCheckedSave(ByVal PR_Full As Boolean)
        Dim I As Integer
        Dim PR_FULLSHORT As String = IIf(PR_Full, "FULL", "SHORT")

        For I = 0 To chkListResidents.Items.Count - 1
            If chkListResidents.GetItemChecked(I) = True Then
                TunerReportsInsert(DS_Residents.Tables(0).Rows(I)("RESIDENT_ID").ToString, "RESIDENTS_12MR_" & PR_FULLSHORT, "NULL", "NULL")
            End If
        Next
    End Sub
#End Region

#Region "Controls"
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' If the index really changes, the list is reloaded and the stored checks come back, and
        ' then they are cleared on the next line.
        cmbGroups.SelectedIndex = 0
        ChkLstBoxUnSelectAll(chkListResidents)
        rbtnPrintWindow.Checked = True
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires when the button is unchecked, and the sender's state is not
    ''' tested, so switching options runs both handlers.
    ''' </summary>
    Private Sub rbtnFullN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnFullN.CheckedChanged
        FillResidents(True)
    End Sub
    Private Sub rbtnShortN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnShortN.CheckedChanged
        FillResidents(False)
    End Sub

    Private Sub btnSelectAllR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAllR.Click
        ChkLstBoxSelectAll(chkListResidents)
    End Sub
    Private Sub btnUnSelectAllR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAllR.Click
        ChkLstBoxUnSelectAll(chkListResidents)
    End Sub
    Private Sub btnFindR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindR.Click
        FindInCmb(chkListResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents(IIf(rbtnFullN.Checked = True, True, False))
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub
#End Region

End Class
