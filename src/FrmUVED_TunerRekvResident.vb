' Lets the user choose which bank clients receive a report for the calling form. Clients can be
' chosen by attributes (resident or non-resident, and client type) or from an explicit client list
' that can be filtered by group. The caller must set Parent_Form, NameReport and the integer flag
' fields before the form loads, because Load reads them to set the initial check states. Save
' validates whichever group box is enabled, writes the flags to the settings INI file under keys
' prefixed with the upper-cased Parent_Form, and then replaces the stored receiver list.
Imports BCCAS.CalculationClass
Imports BCCAS.CalculationClass.clsClassYears
Imports BCCAS.CLS_REPORTS

Public Class FrmUVED_TunerRekvResident

    ''' <summary>
    ''' Filled in Load, and row i lines up with ChkListTYPE item i, which is what the type-code
    ''' mapping in Load relies on.
    ''' </summary>
    Private DS_TypeResidents As New DataSet
    ''' <summary>
    ''' Row j lines up with chkListResidents item j. FillResidents turns sorting off so this stays
    ''' true, and both ResidentsChecked and ResidentsCheckedSave depend on it.
    ''' </summary>
    Private DS_Residents As New DataSet
    ''' <summary>
    ''' Used as the key prefix for every stored setting and receiver entry, so it must not be
    ''' Nothing once the form loads.
    ''' </summary>
    Public Parent_Form As String

    ''' <summary>
    ''' Any non-zero value becomes a checked item through Convert.ToBoolean.
    ''' </summary>
    Public PR_REZ As Integer
    Public PR_NOTREZ As Integer
    Public TYPE_B As Integer
    Public TYPE_F As Integer
    Public TYPE_I As Integer
    Public TYPE_P As Integer
    Public TYPE_U As Integer
    ''' <summary>
    ''' An empty value opens the form in attribute mode; any other text opens it in list mode.
    ''' </summary>
    Public NameReport As String

    ''' <summary>
    ''' Row k matches cmbGroups item k+1, because item 0 is the "all" placeholder.
    ''' </summary>
    Private DS_Groups As New DataSet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Объявления кнопок"
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validates only the group boxes that are currently enabled. It stops at the first empty
    ''' selection, shows a message, focuses that list and returns False.
    ''' </summary>
    Private Function Check() As Boolean
        Dim funRetVal As Boolean = False

        If gbREKV.Enabled Then
            If ChkListPR_REZ.CheckedItems.Count = 0 Then
                Beep()
                MsgBox("Не указан признак Резидент / нерезидент.", MsgBoxStyle.Exclamation, Me.Text)
                ChkListPR_REZ.Focus()
                Return funRetVal
            End If

            If ChkListTYPE.CheckedItems.Count = 0 Then
                Beep()
                MsgBox("Не указан тип Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                ChkListTYPE.Focus()
                Return funRetVal
            End If
        End If

        If gbLIST.Enabled Then
            If chkListResidents.CheckedItems.Count = 0 Then
                Beep()
                MsgBox("Укажите Клиентов Банка.", MsgBoxStyle.Exclamation, Me.Text)
                chkListResidents.Focus()
                Return funRetVal
            End If
        End If

        funRetVal = True
        Return funRetVal
    End Function

    ''' <summary>
    ''' Each INI write has its own Try, so one failing key (for example, when IndexOf returns -1 and
    ''' GetItemChecked throws) skips only that key. Stored values are "1" or "0".
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not Check() Then Exit Sub

        Dim i As Integer

        Try
            SetPrivateIni(gAppName, Parent_Form.ToUpper & "_UVED_PR_REZ_NOTREZ", CStr(Convert.ToInt32(ChkListPR_REZ.GetItemChecked(ChkListPR_REZ.Items.IndexOf("Нерезидент")))), gBCCASSETFileName)
        Catch ex As Exception
        End Try

        Try
            SetPrivateIni(gAppName, Parent_Form.ToUpper & "_UVED_PR_REZ_REZ", CStr(Convert.ToInt32(ChkListPR_REZ.GetItemChecked(ChkListPR_REZ.Items.IndexOf("Резидент")))), gBCCASSETFileName)
        Catch ex As Exception
        End Try

        For i = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
            Try
                ' Builds one key per type code. For example, Parent_Form "abc" and TYPE "F" give
                ' "ABC_UVED_TYPE_F".
                SetPrivateIni(gAppName, CStr(Parent_Form.ToUpper & "_UVED_TYPE_" & DS_TypeResidents.Tables(0).Rows(i)("TYPE")), CStr(Convert.ToInt32(ChkListTYPE.GetItemChecked(ChkListTYPE.Items.IndexOf(DS_TypeResidents.Tables(0).Rows(i)("NAME_TYPE"))))), gBCCASSETFileName)
            Catch ex As Exception
            End Try
        Next

        Try
            ' Unlike the other keys, the mode key is also prefixed with gBANK_ID. A value of 1
            ' means attribute mode.
            SetPrivateIni(gAppName, gBANK_ID.ToString & "_" & Parent_Form.ToUpper & "_BY_REKV_LIST", CStr(Convert.ToInt32(rbtnByREKV.Checked)), gBCCASSETFileName)
        Catch ex As Exception
        End Try

        ' The stored receivers are deleted first, and the checked ones are inserted only if the
        ' delete succeeds. This runs in both modes.
        If TunerReportsDelete(Parent_Form.ToUpper) Then
            ResidentsCheckedSave()
        End If

        MsgBox("Настройки применены.", MsgBoxStyle.Information, Me.Text)
    End Sub

    ''' <summary>
    ''' Saves the RESIDENT_ID of each checked item, relying on the item and row order matching.
    ''' </summary>
    Private Sub ResidentsCheckedSave()
        Dim i As Integer

        For i = 0 To chkListResidents.Items.Count - 1

            If chkListResidents.GetItemChecked(i) Then
                TunerReportsInsert(DS_Residents.Tables(0).Rows(i)("RESIDENT_ID").ToString, Parent_Form.ToUpper, "NULL", "NULL")
            End If
        Next
    End Sub

#End Region

    Private Sub FrmUVED_TunerRekvResident_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' Trim throws if NameReport was left as Nothing.
        If NameReport.Trim.Length = 0 Then
            rbtnByREKV.Checked = True
        Else
            rbtnByLIST.Checked = True
        End If


        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        Dim getGroupCmb As Integer = Read_Groups(cmbGroups, DS_Groups)
        ' Changing the index from -1 to 0 raises SelectedIndexChanged, which fills the client list
        ' without a group filter.
        cmbGroups.SelectedIndex = 0

        ChkListPR_REZ.Items.Add("Нерезидент", Convert.ToBoolean(PR_NOTREZ))
        ChkListPR_REZ.Items.Add("Резидент", Convert.ToBoolean(PR_REZ))

        ChkListTYPE.Items.Clear()
        ' Check states are applied only when the read returns 0. A type code other than B, F, I, P
        ' or U leaves its item unchecked and tells the user.
        If TYPES_RESIDENTSReadForCheckedListBox(ChkListTYPE, DS_TypeResidents) = 0 Then
            For i = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
                Select Case DS_TypeResidents.Tables(0).Rows(i)("TYPE").ToString.Trim
                    Case "B"
                        ChkListTYPE.SetItemChecked(i, Convert.ToBoolean(TYPE_B))
                    Case "F"
                        ChkListTYPE.SetItemChecked(i, Convert.ToBoolean(TYPE_F))
                    Case "I"
                        ChkListTYPE.SetItemChecked(i, Convert.ToBoolean(TYPE_I))
                    Case "P"
                        ChkListTYPE.SetItemChecked(i, Convert.ToBoolean(TYPE_P))
                    Case "U"
                        ChkListTYPE.SetItemChecked(i, Convert.ToBoolean(TYPE_U))
                    Case Else
                        MsgBox("Отсутствует код для типа Клиента Банка: " & DS_TypeResidents.Tables(0).Rows(i)("NAME_TYPE"), MsgBoxStyle.Information, Me.Text)
                End Select
            Next
        End If
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    Private Sub FillResidents()
        Dim getGroupId As Integer = -1
        ' A value of -1 means all groups. Otherwise the combo index is reduced by one to skip the
        ' placeholder.
        If cmbGroups.SelectedIndex > 0 Then getGroupId = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID"))

        chkListResidents.Sorted = False
        chkListResidents.Items.Clear()
        DS_Residents.Clear()
        ' A non-zero return is treated as failure, so the list is emptied and search is disabled.
        ' On success, the previously saved receivers are checked again.
        If Read_Residents(chkListResidents, DS_Residents, True, getGroupId) <> 0 Then
            chkListResidents.Items.Clear()
            btnFindResident.Enabled = False
        Else
            chkListResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
            ResidentsChecked()
        End If

    End Sub

    ''' <summary>
    ''' For each stored receiver, checks the first row with a matching RESIDENT_ID. Receivers
    ''' outside the current group filter are ignored.
    ''' </summary>
    Private Sub ResidentsChecked()

        Dim reportsReceivers() As String = Nothing
        ReadTunerReports(reportsReceivers, Parent_Form.ToUpper)

        Dim i As Integer
        Dim j As Integer

        For i = 0 To reportsReceivers.Length - 1
            For j = 0 To DS_Residents.Tables(0).Rows.Count - 1
                If reportsReceivers(i) = DS_Residents.Tables(0).Rows(j)("RESIDENT_ID").ToString Then
                    chkListResidents.SetItemChecked(j, True)
                    Exit For
                End If
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Selects every attribute option, but not the client list.
    ''' </summary>
    Private Sub btnAllResidents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllResidents.Click
        ChkLstBoxSelectAll(ChkListPR_REZ)
        ChkLstBoxSelectAll(ChkListTYPE)
    End Sub

    Private Sub rbtnByREKV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnByREKV.CheckedChanged
        grboxEnabled()
    End Sub

    ''' <summary>
    ''' The two radio buttons are exclusive, so exactly one group box is editable at a time. This in
    ''' turn decides which lists Check validates.
    ''' </summary>
    Private Sub grboxEnabled()
        gbREKV.Enabled = rbtnByREKV.Checked
        gbLIST.Enabled = rbtnByLIST.Checked
    End Sub

    Private Sub rbtnByLIST_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnByLIST.CheckedChanged
        grboxEnabled()
    End Sub

    Private Sub btnSelectAllSPR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAllSPR.Click
        ChkLstBoxSelectAll(Me.chkListResidents)
    End Sub

    Private Sub btnUnSelectAllSPR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAllSPR.Click
        ChkLstBoxUnSelectAll(Me.chkListResidents)
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(chkListResidents, True, True, "RESIDENT", Nothing)
    End Sub
    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub
End Class
