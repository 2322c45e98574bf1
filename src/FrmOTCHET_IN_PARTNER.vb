' Builds a report for the bank clients ticked in a checklist, optionally filtered by group,
' country code, partner type, INN, KIO and OGRN. Loading the form fills the lookup lists. Changing
' the group or the full/short radio choice reloads the client list through FillResidents, which
' then re-ticks the clients saved earlier for that report variant. Printing runs Check, deletes
' the stored selection for the variant, saves the current ticks and then calls the report viewer.
' Datasets and list controls are matched by item index, so their ordering must stay aligned.
Imports ELSANOR.Common
Public Class FrmOTCHET_IN_PARTNER
    ''' <summary>
    ''' Row i matches cmbTYPE item i + 1, because a blank item is added at index 0 before the types
    ''' are read.
    ''' </summary>
    Private DS_TypeInPartner As New DataSet
    ''' <summary>
    ''' Row j matches chkListResidents item j; ResidentsChecked and ResidentsCheckedSave both rely
    ''' on this.
    ''' </summary>
    Private DS_Residents As New DataSet
    ''' <summary>
    ''' Row i matches cmbGroups item i + 1, because "&lt; все &gt;" takes index 0.
    ''' </summary>
    Private DS_Groups As New DataSet
    Private WithEvents cmbPR_REZ As Object

    Private Sub FrmOTCHET_IN_PARTNER_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim LErr As Integer

        TabOTCHET.SelectedTab = TabResidents

        TabNotVisible.Dispose() '---чтобы не было видно при шаринге

        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        ' Setting SelectedIndex to 0 next raises SelectedIndexChanged, which already loads the
        ' client list; checking rbtnFullN afterwards can load it again through the radio handlers.
        LErr = Read_Groups(cmbGroups, DS_Groups)
        cmbGroups.SelectedIndex = 0

        rbtnFullN.Checked = True

        CmbCountry.Items.Clear()
        LErr = KODSRead(CmbCountry)
        ' A failed country read leaves the type list empty and skips SetLabelsBold.
        If LErr <> 0 Then Exit Sub
        CmbCountry.SelectedIndex = -1
        tbCountry.Text = ""

        cmbTYPE.Items.Clear()
        cmbTYPE.Items.Add("")
        LErr = TYPES_InPartnerRead(cmbTYPE, DS_TypeInPartner)
        If LErr <> 0 Then Exit Sub
        cmbTYPE.SelectedIndex = -1

        SetLabelsBold(Me)
    End Sub
    ''' <summary>
    ''' A group index of -1 is passed when "&lt; все &gt;" is chosen; for example, SelectedIndex 3
    ''' reads GROUP_ID from DS_Groups row 2. Sorting is switched off so item positions stay equal to
    ''' dataset row positions.
    ''' </summary>
    Private Sub FillResidents(ByVal PR_Full As Boolean)

        Dim LErr As Integer
        Dim ID_GROUP As Integer

        ID_GROUP = -1
        chkListResidents.Sorted = False
        If cmbGroups.SelectedIndex > 0 Then ID_GROUP = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID")

        chkListResidents.Items.Clear()
        DS_Residents.Clear()
        LErr = Read_Residents(chkListResidents, DS_Residents, PR_Full, ID_GROUP)
        ' On a read error the list is emptied and the select and find buttons are disabled, so
        ' nothing stale can be ticked.
        If LErr <> 0 Then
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
    ''' Loads the IDs stored under OTCHET_IN_PARTNER_FULL or OTCHET_IN_PARTNER_SHORT and ticks each
    ''' matching row by a linear scan. The row index doubles as the checklist index.
    ''' </summary>
    Private Sub ResidentsChecked(ByVal PR_Full As Boolean)
        Dim mParam() As String = Nothing
        Dim i As Integer, j As Integer
        Dim txt As String

        txt = IIf(PR_Full, "FULL", "SHORT")
        ReadTunerReports(mParam, "OTCHET_IN_PARTNER_" & txt)

        For i = 0 To mParam.Length - 1
            For j = 0 To DS_Residents.Tables(0).Rows.Count - 1
                If mParam(i) = DS_Residents.Tables(0).Rows(j).Item("RESIDENT_ID").ToString Then
                    chkListResidents.SetItemChecked(j, True)
                    ' Each stored ID ticks at most one item, the first row whose RESIDENT_ID
                    ' matches.
                    Exit For
                End If
            Next j
        Next i
    End Sub
    ''' <summary>
    ''' Validation comes first, so a rejected form keeps the previously stored selection. If
    ''' deleting that selection fails, nothing is saved or printed.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        Dim PR_Full As Boolean
        Dim txt As String

        PR_Full = IIf(rbtnFullN.Checked, True, False)

        txt = IIf(PR_Full, "FULL", "SHORT")
        If Not Check() Then Exit Sub

        If Not TunerReportsDelete("OTCHET_IN_PARTNER_" & txt) Then Exit Sub

        ResidentsCheckedSave(PR_Full)

        Print("OTCHET_IN_PARTNER_" & txt)
    End Sub
    ''' <summary>
    ''' Unset filters are passed as empty strings. The group is passed by its display text, not by
    ''' GROUP_ID.
    ''' </summary>
    Private Sub Print(ByVal NameRep As String)
        Dim INN As String = ""
        Dim KIO As String = ""
        Dim OGRN As String = ""
        Dim [TYPE] As String = ""
        Dim KodStrNew As String = ""
        Dim Grp As String = ""

        If tbINN.Text.Trim.Length > 0 Then INN = tbINN.Text.Trim
        If tbKIO.Text.Trim.Length > 0 Then KIO = tbKIO.Text.Trim
        If tbOGRN.Text.Trim.Length > 0 Then OGRN = tbOGRN.Text.Trim
        If CmbCountry.Text.Trim.Length > 0 Then KodStrNew = CmbCountry.Text.Trim
        ' The -1 offset skips the blank first item; for example, SelectedIndex 2 reads row 1 of
        ' DS_TypeInPartner.
        If cmbTYPE.Text.Trim.Length > 0 Then [TYPE] = Trim(DS_TypeInPartner.Tables(0).Rows(cmbTYPE.SelectedIndex - 1).Item("TYPE"))

        If cmbGroups.SelectedIndex > 0 Then Grp = cmbGroups.Text.Trim

        ' The first argument is 0 when the report goes to a viewer window and 1 when it goes
        ' straight to the printer.
        If rbtnPrintWindow.Checked = True Then
            Dim f0 As New FrmReportViewer
            f0.Text = "Список Иностранных Контрагентов"
            f0.Show()
            FrmReportViewer.Print_IN_PART_REPORT(0, NameRep, INN, KIO, OGRN, KodStrNew, [TYPE], Grp)
        End If
        If rbtnPrintPrinter.Checked = True Then
            FrmReportViewer.Print_IN_PART_REPORT(1, NameRep, INN, KIO, OGRN, KodStrNew, [TYPE], Grp)
        End If
    End Sub
    ''' <summary>
    ''' Stops at the first failed rule, switches to the tab holding the faulty control and focuses
    ''' it. At least one client must be ticked. A non-empty country code must match a list item
    ''' exactly. A non-empty KIO must be exactly 5 characters, so "1234" fails and an empty KIO
    ''' passes.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If chkListResidents.CheckedItems.Count = 0 Then
            Beep()
            TabOTCHET.SelectedTab = TabResidents
            MsgBox("Не указаны Клиенты Банка.", MsgBoxStyle.Exclamation, Me.Text)
            chkListResidents.Focus()
            Exit Function
        End If

        If CmbCountry.Text.Trim.Length > 0 AndAlso CmbCountry.FindStringExact(CmbCountry.Text.Trim) < 0 Then
            Beep()
            TabOTCHET.SelectedTab = TabDop
            MsgBox("Код страны отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            CmbCountry.Focus()
            Exit Function
        End If

        If tbKIO.Text.Trim.Length > 0 AndAlso tbKIO.Text.Trim.Length <> 5 Then
            Beep()
            TabOTCHET.SelectedTab = TabDop
            MsgBox("КИО указан не полностью." & vbNewLine & "КИО должен состоять из 5 символов.", MsgBoxStyle.Exclamation, Me.Text)
            tbKIO.Focus()
            Exit Function
        End If

        Check = True
    End Function
    ''' <summary>
    ''' Inserts one stored row per ticked client, taking its RESIDENT_ID from the dataset row at the
    ''' same index, with the literal string "NULL" for the last two arguments.
    ''' </summary>
    Private Sub ResidentsCheckedSave(ByVal PR_Full As Boolean)

        Dim txt As String
        Dim i As Integer
        txt = IIf(PR_Full, "FULL", "SHORT")
        For i = 0 To chkListResidents.Items.Count - 1
            If chkListResidents.GetItemChecked(i) Then
                TunerReportsInsert(DS_Residents.Tables(0).Rows(i).Item("RESIDENT_ID").ToString, "OTCHET_IN_PARTNER_" & txt, "NULL", "NULL")
            End If
        Next i
    End Sub
    Private Sub BtnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Close()
    End Sub
    ''' <summary>
    ''' Resetting the group can reload the list and re-tick the saved clients, so unticking all must
    ''' come after it.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click

        cmbGroups.SelectedIndex = 0
        ChkLstBoxUnSelectAll(chkListResidents)
        rbtnPrintWindow.Checked = True
        tbINN.Text = ""
        tbKIO.Text = ""
        tbOGRN.Text = ""
        CmbCountry.Text = ""
        tbCountry.Text = ""
        cmbTYPE.SelectedIndex = -1
    End Sub
    Private Sub TbINN_GotFocus(sender As Object, e As EventArgs) Handles tbINN.GotFocus
        tbINN.SelectionLength = 0
    End Sub
    ''' <summary>
    ''' Enter moves focus to the next control in tab order, and marking the key handled stops the
    ''' default processing.
    ''' </summary>
    Private Sub tbINN_KeyDown(sender As Object, e As KeyEventArgs) Handles tbINN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbINN_TextChanged(sender As Object, e As EventArgs) Handles tbINN.TextChanged
        FiltrInputNumber(tbINN)
    End Sub
    ''' <summary>
    ''' The tbKPP handlers are wired to tbKIO.
    ''' </summary>
    Private Sub tbKPP_GotFocus(sender As Object, e As EventArgs) Handles tbKIO.GotFocus
        tbKIO.SelectionLength = 0
    End Sub
    Private Sub tbKPP_KeyDown(sender As Object, e As KeyEventArgs) Handles tbKIO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbKPP_TextChanged(sender As Object, e As EventArgs) Handles tbKIO.TextChanged
        FiltrInputNumber(tbKIO)
    End Sub
    Private Sub tbOGRN_GotFocus(sender As Object, e As EventArgs) Handles tbOGRN.GotFocus
        tbOGRN.SelectionLength = 0
    End Sub
    Private Sub tbOGRN_KeyDown(sender As Object, e As KeyEventArgs) Handles tbOGRN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub CmbCountry_KeyDown(sender As Object, e As KeyEventArgs) Handles CmbCountry.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' The carriage-return character is swallowed after KeyDown has already moved focus.
    ''' </summary>
    Private Sub CmbCountry_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbCountry.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub
    ''' <summary>
    ''' A non-zero return from OKSMT_GetName clears the name box. The third output is not used here.
    ''' </summary>
    Private Sub CmbCountry_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCountry.SelectedIndexChanged
        Dim Name2 As String = ""
        Dim Kod As String = CmbCountry.Text.Trim
        Dim LPr_Gr_Old As Boolean = False

        If OKSMT_GetName(Kod, Name2, LPr_Gr_Old) <> 0 Then
            tbCountry.Text = ""
            Exit Sub
        End If
        tbCountry.Text = Name2
    End Sub
    ''' <summary>
    ''' Matches typed text to the exact list item, so the name box is filled through
    ''' SelectedIndexChanged. An unknown code shows an error, returns focus and clears both fields.
    ''' Check repeats the exact-match test at print time.
    ''' </summary>
    Private Sub CmbCountry_Validated(sender As Object, e As EventArgs) Handles CmbCountry.Validated
        If CmbCountry.Text.Trim.Length > 0 Then
            CmbCountry.SelectedIndex = CmbCountry.FindStringExact(CmbCountry.Text.Trim)
            If CmbCountry.SelectedIndex < 0 Then
                MsgError("Код страны отсутствует в справочнике.", "Сообщение")
                CmbCountry.Focus()
                CmbCountry.SelectedIndex = -1
                tbCountry.Text = ""
                Exit Sub
            End If
        Else
            CmbCountry.SelectedIndex = -1
            tbCountry.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other fields, Enter here jumps straight to tbINN.
    ''' </summary>
    Private Sub cmbTYPE_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbTYPE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbINN.Focus()
        End If
    End Sub
    Private Sub cmbTYPE_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbTYPE.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub
    ''' <summary>
    ''' The handler does not test Checked, so it runs on both checking and unchecking. Switching the
    ''' radio buttons therefore triggers two reloads.
    ''' </summary>
    Private Sub rbtnFullN_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnFullN.CheckedChanged
        FillResidents(True)
    End Sub
    Private Sub rbtnShortN_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnShortN.CheckedChanged
        FillResidents(False)
    End Sub
    Private Sub btnSelectAllR_Click(sender As Object, e As EventArgs) Handles btnSelectAllR.Click
        ChkLstBoxSelectAll(chkListResidents)
    End Sub
    Private Sub btnUnSelectAllR_Click(sender As Object, e As EventArgs) Handles btnUnSelectAllR.Click
        ChkLstBoxUnSelectAll(chkListResidents)
    End Sub
    Private Sub btnFindR_Click(sender As Object, e As EventArgs) Handles btnFindR.Click
        FindInCmb(chkListResidents, True, True, "RESIDENT", Nothing)
    End Sub
    ''' <summary>
    ''' Reloads with whichever naming mode is currently selected.
    ''' </summary>
    Private Sub cmbGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents(IIf(rbtnFullN.Checked, True, False))
    End Sub
    ''' <summary>
    ''' Wired to btnFindG despite its name.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub
End Class
