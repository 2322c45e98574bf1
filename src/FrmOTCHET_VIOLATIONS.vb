' Collects the filters for a report of violations and hands them to FrmReportViewer. The filters
' are the period (year, month, decade), a cascade of groups, residents, DOGOVOR and PS combo
' boxes, violation type, status, the ЭС inclusion flag and three date ranges. Each database-backed
' combo keeps a DataSet whose rows line up with its items after the leading "< все >" entry, and
' selection-change handlers reload the lower levels when a higher one changes. On print, Check
' validates the input, FillSelectionFormula copies the choices into the Shared p* fields, and only
' then is Print_VIOLATIONS called.
Imports BCCAS.Data
Imports ELSANOR.VK


Public Class FrmOTCHET_VIOLATIONS

    ''' <summary>
    ''' These five DataSets mirror their combo boxes: item 0 is always "&lt; все &gt;", so combo
    ''' index n maps to Tables(0).Rows(n - 1). Every lookup in this form relies on that offset, so a
    ''' combo and its DataSet must be refilled together.
    ''' </summary>
    Private DS_Groups As New DataSet
    Private DS_Residents As New DataSet
    Private DS_DOGOVOR As New DataSet
    Private DS_PS As New DataSet
    Private DS_TypesViolation As New DataSet


    ''' <summary>
    ''' These Shared fields hold the filters of the last print request. An empty string means "no
    ''' filter". FillSelectionFormula resets all of them before each print, so values from an
    ''' earlier request never carry over.
    ''' </summary>
    Public Shared pMonth As String = "" ' Номер месяца
    Public Shared pYear As String = "" ' Год
    Public Shared pDecade As String = ""
    Public Shared pGROUP_ID As String = ""
    Public Shared pRESIDENT_ID As String = ""
    Public Shared pDOGOVOR_ID As String = ""
    Public Shared pPS_ID As String = ""
    Public Shared pVIOLATIONS As String = ""
    Public Shared pStatus As String = ""
    Public Shared pDATE_VIOLATION_C As String = ""
    Public Shared pDATE_VIOLATION_PO As String = ""
    Public Shared pDATE_DEF_VIOLATION_C As String = ""
    Public Shared pDATE_DEF_VIOLATION_PO As String = ""
    Public Shared pDATE_CRT_VIOLATION_C As String = ""
    Public Shared pDATE_CRT_VIOLATION_PO As String = ""
    Public Shared pPR_TO_REP As String = ""

    ''' <summary>
    ''' Builds the fixed lists first, then the database ones. Setting SelectedIndex on the combos
    ''' also fires their change handlers, and the resident list is filled through that chain, not
    ''' directly here.
    ''' </summary>
    Private Sub FrmOTCHET_VIOLATIONS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        Dim res As Integer

        cmbDecade.Items.Clear()
        cmbDecade.Items.Add("< все >")
        cmbDecade.Items.Add("1  (1   -   10 число месяца)")
        cmbDecade.Items.Add("2  (11  -   20 число месяца)")
        cmbDecade.Items.Add("3  (21  -   последнее число месяца)")

        ' The decade's index (1 to 3) is the value later sent as pDecade.
        cmbDecade.SelectedIndex = 0

        ' Months are added in calendar order after "< все >", so SelectedIndex equals the month
        ' number (1 = January ... 12 = December).
        cmbMonth.Items.Clear()
        cmbMonth.Items.Add("< все >")
        cmbMonth.Items.Add("Январь")
        cmbMonth.Items.Add("Февраль")
        cmbMonth.Items.Add("Март")
        cmbMonth.Items.Add("Апрель")
        cmbMonth.Items.Add("Май")
        cmbMonth.Items.Add("Июнь")
        cmbMonth.Items.Add("Июль")
        cmbMonth.Items.Add("Август")
        cmbMonth.Items.Add("Сентябрь")
        cmbMonth.Items.Add("Октябрь")
        cmbMonth.Items.Add("Ноябрь")
        cmbMonth.Items.Add("Декабрь")

        cmbMonth.SelectedIndex = 0

        cmbYear.Items.Clear()
        cmbYear.Items.Add("< все >")
        ' Years run from 2007 up to the current year and are rebuilt on each load.
        For i = 2007 To Now.Year
            cmbYear.Items.Add(CStr(i))
        Next

        ' Selecting "< все >" fires cmbYear_SelectedIndexChanged, which disables the month combo,
        ' and through cmbMonth_EnabledChanged the decade combo too, until a year is chosen.
        cmbYear.SelectedIndex = 0

        ' Group
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")

        res = Read_Groups(cmbGroups, DS_Groups)
        ' Moving from -1 to 0 raises cmbGroups_SelectedIndexChanged, so FillResidents loads
        ' residents with no group filter (nGroups = -1).
        cmbGroups.SelectedIndex = 0

        cmbDOGOVOR.Items.Clear()
        cmbDOGOVOR.Items.Add("< все >")
        cmbDOGOVOR.SelectedIndex = 0

        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

        cmbVIOLATIONS.Items.Clear()
        cmbVIOLATIONS.Items.Add("< все >")
        ' If the read returns non-zero, nothing is selected (-1). FillSelectionFormula then sends
        ' no violation filter, because it only reads indexes above 0.
        res = ReadTypesViolation(cmbVIOLATIONS, DS_TypesViolation, 1)
        If res <> 0 Then
            cmbVIOLATIONS.SelectedIndex = -1
        Else
            cmbVIOLATIONS.SelectedIndex = 0
        End If

        cmbStatus.Items.Clear()
        cmbStatus.Items.Add("< все >")
        cmbStatus.Items.Add("Ручной ввод")
        cmbStatus.Items.Add("Рекомендовано системой")
        cmbStatus.SelectedIndex = 0

        cmbPR_TO_REP.Items.Clear()
        cmbPR_TO_REP.Items.Add("< все >")
        cmbPR_TO_REP.Items.Add("Запись включена в ЭС")
        cmbPR_TO_REP.Items.Add("Запись не включена в ЭС")
        cmbPR_TO_REP.SelectedIndex = 0

        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Rebuilds the DOGOVOR list for the chosen resident. Setting cmbDOGOVOR.SelectedIndex = 0
    ''' fires cmbDOGOVOR_SelectedIndexChanged, which in turn reloads the PS list for the resident.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim res As Integer
        If cmbResidents.SelectedIndex > 0 Then
            cmbDOGOVOR.Items.Clear()
            cmbDOGOVOR.Items.Add("< все >")
            ' This happens before the read, so the DOGOVOR handler runs while cmbDOGOVOR still
            ' holds only "< все >". The later SelectedIndex = 0 on the same value raises no second
            ' event.
            cmbDOGOVOR.SelectedIndex = 0
            ' Example: resident combo index 3 reads DS_Residents row 2. A non-positive RESIDENT_ID
            ' leaves cmbDOGOVOR with no items at all.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                res = Read_DOGOVORS_BY_RESIDENT_ID(cmbDOGOVOR, DS_DOGOVOR, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")))
            Else
                cmbDOGOVOR.Items.Clear()
                Exit Sub
            End If
            If res = 0 Then
                cmbDOGOVOR.SelectedIndex = 0
            Else
                ' A failed read leaves the combo empty, without even the "< все >" entry.
                cmbDOGOVOR.Items.Clear()
            End If
        Else
            cmbDOGOVOR.Items.Clear()
            cmbDOGOVOR.Items.Add("< все >")
            cmbDOGOVOR.SelectedIndex = 0
        End If
        ' The DOGOVOR search button is enabled only when there is more than the "< все >" entry to
        ' search.
        If cmbDOGOVOR.Items.Count > 1 Then
            btnFindDogovor.Enabled = True
        Else
            btnFindDogovor.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' There are three cases. With no specific resident, the PS list is just "&lt; все &gt;". With
    ''' a resident and a specific DOGOVOR, the PS items for that DOG_ID are loaded. With a resident
    ''' and "&lt; все &gt;" DOGOVOR, all PS items of the resident are loaded.
    ''' </summary>
    Private Sub cmbDOGOVOR_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDOGOVOR.SelectedIndexChanged
        Dim res As Integer

        If cmbResidents.SelectedIndex > 0 Then
            If cmbDOGOVOR.SelectedIndex > 0 Then
                cmbPS.Items.Clear()
                cmbPS.Items.Add("< все >")
                cmbPS.SelectedIndex = 0
                ' The row indexes again subtract 1 for the "< все >" entry. Both IDs must be
                ' positive, or the PS list is left empty.
                If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 And CInt(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1).Item("DOG_ID")) > 0 Then

                    res = Read_PS_BY_DOG_ID(cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")), CInt(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1).Item("DOG_ID")))
                Else
                    cmbPS.Items.Clear()
                    Exit Sub
                End If
                If res = 0 Then
                    cmbPS.SelectedIndex = 0
                Else
                    cmbPS.Items.Clear()
                End If
            Else
                cmbPS.Items.Clear()
                cmbPS.Items.Add("< все >")
                cmbPS.SelectedIndex = 0
                If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then

                    ' When the DOGOVOR is "< все >", the PS list comes from a resident-wide read
                    ' instead of the per-DOG_ID one.
                    res = Read_PS_For_Otchet_DS(cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")))
                Else
                    cmbPS.Items.Clear()
                    Exit Sub
                End If
                If res = 0 Then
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
        ' As with DOGOVOR, the PS search button needs at least one real item besides "< все >".
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Picking a specific PS while DOGOVOR is still "&lt; все &gt;" selects that PS's DOGOVOR
    ''' automatically, found through Read_DOG_ID_by_PS_ID and the DS_PS row of the chosen item.
    ''' </summary>
    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPS.SelectedIndexChanged
        Dim id_Dogovor As String
        If cmbPS.SelectedIndex > 0 And cmbDOGOVOR.SelectedIndex = 0 Then
            ' The PS text is saved here because selecting the DOGOVOR fires
            ' cmbDOGOVOR_SelectedIndexChanged. That handler rebuilds cmbPS for the contract and
            ' resets it to "< все >".
            Dim TmpStr As String = cmbPS.Text.Trim
            Dim n As Integer
            id_Dogovor = Read_DOG_ID_by_PS_ID(CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("RESIDENT_ID")), CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID")))
            For n = 0 To DS_DOGOVOR.Tables(0).Rows.Count - 1
                ' The DOG_ID cell is compared with the ID returned as a string. Row n corresponds
                ' to combo index n + 1.
                If DS_DOGOVOR.Tables(0).Rows(n).Item("DOG_ID") = id_Dogovor Then
                    cmbDOGOVOR.SelectedIndex = n + 1
                    ' Restoring the saved text re-selects the same PS in the rebuilt list. If this
                    ' raises the handler again, DOGOVOR is no longer at index 0, so the branch is
                    ' skipped and the handler does not recurse.
                    cmbPS.Text = TmpStr
                    Exit For
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' The resident search passes different flags and the "RESIDENT" key, unlike the DOGOVOR, PS
    ''' and group searches, which pass False, False and "".
    ''' </summary>
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        FindInCmb(cmbDOGOVOR, False, False, "", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' Month and decade filters are only available once a year is chosen. Going back to "&lt; все
    ''' &gt;" resets both to "&lt; все &gt;" before disabling them.
    ''' </summary>
    Private Sub cmbYear_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbYear.SelectedIndexChanged
        If cmbYear.SelectedIndex > 0 Then
            cmbMonth.Enabled = True
        Else
            cmbMonth.SelectedIndex = 0
            cmbDecade.SelectedIndex = 0
            cmbMonth.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Groups are reset before residents because a group change makes FillResidents rebuild
    ''' cmbResidents. Resetting residents then cascades through the handlers to DOGOVOR and PS.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        cmbMonth.SelectedIndex = 0
        cmbYear.SelectedIndex = 0
        cmbDecade.SelectedIndex = 0
        cmbGroups.SelectedIndex = 0
        cmbResidents.SelectedIndex = 0
        cmbDOGOVOR.SelectedIndex = 0
        cmbPS.SelectedIndex = 0
        cmbVIOLATIONS.SelectedIndex = 0
        cmbStatus.SelectedIndex = 0

        tbDATE_CRT_VIOLATION_C.Text = ""
        tbDATE_CRT_VIOLATION_PO.Text = ""
        tbDATE_DEF_VIOLATION_C.Text = ""
        tbDATE_DEF_VIOLATION_PO.Text = ""
        tbDATE_VIOLATION_C.Text = ""
        tbDATE_VIOLATION_PO.Text = ""

        cmbPR_TO_REP.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Checks the rules in order and stops at the first failure: it beeps, shows a message, focuses
    ''' the offending field and returns False. A date range is compared only when both ends are
    ''' filled. The AndAlso keeps FormatDateForEqual from being called on an empty bound, so a range
    ''' with one open end always passes.
    ''' </summary>
    Private Function Check() As Boolean
        Check = True
        ' Empty text here means the resident list holds no items, as FillResidents leaves it after
        ' a failed read. "< все >" itself counts as a valid choice.
        If Len(Trim(cmbResidents.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Check = False
        ElseIf Len(tbDATE_CRT_VIOLATION_C.Text.Trim) <> 0 And Len(tbDATE_CRT_VIOLATION_PO.Text.Trim) <> 0 AndAlso (FormatDateForEqual(tbDATE_CRT_VIOLATION_C.Text) > FormatDateForEqual(tbDATE_CRT_VIOLATION_PO.Text)) Then
            Beep()
            MsgBox("Неверный диапазон дат ввода нарушения.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_CRT_VIOLATION_C.Focus()
            Check = False

        ElseIf Len(tbDATE_DEF_VIOLATION_C.Text.Trim) <> 0 And Len(tbDATE_DEF_VIOLATION_PO.Text.Trim) <> 0 AndAlso (FormatDateForEqual(tbDATE_DEF_VIOLATION_C.Text) > FormatDateForEqual(tbDATE_DEF_VIOLATION_PO.Text)) Then
            Beep()
            MsgBox("Неверный диапазон дат выявления нарушения.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_DEF_VIOLATION_C.Focus()
            Check = False

        ElseIf Len(tbDATE_VIOLATION_C.Text.Trim) <> 0 And Len(tbDATE_VIOLATION_PO.Text.Trim) <> 0 AndAlso (FormatDateForEqual(tbDATE_VIOLATION_C.Text) > FormatDateForEqual(tbDATE_VIOLATION_PO.Text)) Then
            Beep()
            MsgBox("Неверный диапазон дат нарушения.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_VIOLATION_C.Focus()
            Check = False
        End If
    End Function


    ''' <summary>
    ''' Translates the current selections into the Shared filter fields. "&lt; все &gt;" (index 0)
    ''' or a blank date leaves the matching field empty.
    ''' </summary>
    Private Sub FillSelectionFormula()
        pMonth = ""
        pYear = ""
        pDecade = ""
        pGROUP_ID = ""
        pRESIDENT_ID = ""
        pDOGOVOR_ID = ""
        pPS_ID = ""
        pVIOLATIONS = ""
        pStatus = ""
        pDATE_VIOLATION_C = ""
        pDATE_VIOLATION_PO = ""
        pDATE_DEF_VIOLATION_C = ""
        pDATE_DEF_VIOLATION_PO = ""
        pDATE_CRT_VIOLATION_C = ""
        pDATE_CRT_VIOLATION_PO = ""
        pPR_TO_REP = ""

        If cmbMonth.SelectedIndex > 0 Then
            ' Pads to two digits: March (index 3) gives "03", November (index 11) gives "11".
            pMonth = IIf(Len(CStr(cmbMonth.SelectedIndex)) < 2, "0" & cmbMonth.SelectedIndex, CStr(cmbMonth.SelectedIndex))
        End If

        If cmbYear.SelectedIndex > 0 Then
            ' The year is taken from the item text, for example "2015", not from the index.
            pYear = cmbYear.Text.Trim
        End If

        If cmbDecade.SelectedIndex > 0 Then
            ' The decade is sent as "1", "2" or "3", matching the list order set in Load.
            pDecade = cmbDecade.SelectedIndex.ToString
        End If

        ' A specific resident takes priority: pRESIDENT_ID is set and pGROUP_ID stays empty. The
        ' group ID is sent only when the resident is "< все >" and a real group is chosen.
        If cmbResidents.Text.Trim.Length > 0 Then
            If (cmbResidents.Text <> "< все >") Then
                pRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            ElseIf cmbGroups.Text <> "< все >" Then

                pGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim
            End If
        End If

        If cmbDOGOVOR.SelectedIndex > 0 Then
            ' Ids come from the DataSet rows at index - 1, never from the displayed text.
            pDOGOVOR_ID = Trim(DS_DOGOVOR.Tables(0).Rows(cmbDOGOVOR.SelectedIndex - 1).Item("DOG_ID"))
        End If

        If cmbPS.SelectedIndex > 0 Then
            pPS_ID = Trim(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID"))
        End If


        If cmbVIOLATIONS.SelectedIndex > 0 Then
            ' The violation filter is the row's VIOLATION_TYPE value, not an index.
            pVIOLATIONS = Trim(DS_TypesViolation.Tables(0).Rows(cmbVIOLATIONS.SelectedIndex - 1).Item("VIOLATION_TYPE"))
        End If

        If cmbStatus.SelectedIndex > 0 Then
            ' Status is sent as the list position: "1" for the first entry after "< все >", "2"
            ' for the second.
            pStatus = cmbStatus.SelectedIndex.ToString
        End If
        ' Dates go out as the trimmed box text, after the LostFocus handlers have formatted it.
        If tbDATE_CRT_VIOLATION_C.Text.Trim.Length > 0 Then pDATE_CRT_VIOLATION_C = tbDATE_CRT_VIOLATION_C.Text.Trim
        If tbDATE_CRT_VIOLATION_PO.Text.Trim.Length > 0 Then pDATE_CRT_VIOLATION_PO = tbDATE_CRT_VIOLATION_PO.Text.Trim
        If tbDATE_DEF_VIOLATION_C.Text.Trim.Length > 0 Then pDATE_DEF_VIOLATION_C = tbDATE_DEF_VIOLATION_C.Text.Trim
        If tbDATE_DEF_VIOLATION_PO.Text.Trim.Length > 0 Then pDATE_DEF_VIOLATION_PO = tbDATE_DEF_VIOLATION_PO.Text.Trim
        If tbDATE_VIOLATION_C.Text.Trim.Length > 0 Then pDATE_VIOLATION_C = tbDATE_VIOLATION_C.Text.Trim
        If tbDATE_VIOLATION_PO.Text.Trim.Length > 0 Then pDATE_VIOLATION_PO = tbDATE_VIOLATION_PO.Text.Trim

        If cmbPR_TO_REP.SelectedIndex > 0 Then
            ' Like the status, the ЭС flag is sent as its list position, "1" or "2".
            pPR_TO_REP = cmbPR_TO_REP.SelectedIndex.ToString
        End If


    End Sub

    ''' <summary>
    ''' Nothing is filled or printed unless Check passes. ReportNature is 0 when View is chosen, and
    ''' then a viewer window is opened first. Otherwise it is 1 and no viewer is created.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim frmViewer As FrmReportViewer

        Dim ReportNature As Integer

        If Check() Then
            FillSelectionFormula()
            If RadioBtnView.Checked = True Then
                ReportNature = 0
                frmViewer = New FrmReportViewer
                frmViewer.Text = "Нарушения актов Валютного Законодательства"
                frmViewer.Show()
            Else
                ReportNature = 1
            End If
            FrmReportViewer.Print_VIOLATIONS(ReportNature)
        End If

    End Sub

    ''' <summary>
    ''' Enter moves focus to the next control in tab order. Setting Handled stops the combo from
    ''' processing the key itself. Most KeyDown handlers below do the same.
    ''' </summary>
    Private Sub cmbDecade_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDecade.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The decade combo is enabled exactly when the month combo is, so it follows the year rule
    ''' too.
    ''' </summary>
    Private Sub cmbMonth_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMonth.EnabledChanged
        cmbDecade.Enabled = cmbMonth.Enabled
    End Sub
    Private Sub cmbMonth_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbYear_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' In the resident, DOGOVOR and PS cascade, Enter jumps to a fixed next combo instead of
    ''' following tab order.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbDOGOVOR.Focus()
        End If
    End Sub

    Private Sub cmbDOGOVOR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDOGOVOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbVIOLATIONS.Focus()
        End If
    End Sub

    Private Sub cmbVIOLATIONS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVIOLATIONS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub cmbStatus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStatus.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbDATE_VIOLATION_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_VIOLATION_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbDATE_VIOLATION_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_VIOLATION_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_DEF_VIOLATION_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbDATE_DEF_VIOLATION_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_DEF_VIOLATION_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbDATE_CRT_VIOLATION_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_CRT_VIOLATION_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbDATE_CRT_VIOLATION_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_CRT_VIOLATION_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub cmbPR_TO_REP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPR_TO_REP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter on either radio button wraps focus back to the top of the form: month if enabled,
    ''' otherwise year.
    ''' </summary>
    Private Sub RadioBtnView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnView.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If cmbMonth.Enabled Then
                cmbMonth.Focus()
            Else
                cmbYear.Focus()
            End If
        End If

    End Sub
    Private Sub RadioBtnPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrint.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If cmbMonth.Enabled Then
                cmbMonth.Focus()
            Else
                cmbYear.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each date box uses two hooks. TextChanged passes the text through FiltrInputDate while
    ''' typing, and LostFocus reformats it with FormatInputDate.
    ''' </summary>
    Private Sub tbDATE_CRT_VIOLATION_C_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_CRT_VIOLATION_C.LostFocus
        FormatInputDate(tbDATE_CRT_VIOLATION_C, True)
    End Sub

    Private Sub tbDATE_CRT_VIOLATION_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_CRT_VIOLATION_C.TextChanged
        FiltrInputDate(tbDATE_CRT_VIOLATION_C)
    End Sub

    Private Sub tbDATE_CRT_VIOLATION_PO_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_CRT_VIOLATION_PO.LostFocus
        FormatInputDate(tbDATE_CRT_VIOLATION_PO, True)
    End Sub

    Private Sub tbDATE_CRT_VIOLATION_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_CRT_VIOLATION_PO.TextChanged
        FiltrInputDate(tbDATE_CRT_VIOLATION_PO)
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_C_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_DEF_VIOLATION_C.LostFocus
        FormatInputDate(tbDATE_DEF_VIOLATION_C, True)
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_DEF_VIOLATION_C.TextChanged
        FiltrInputDate(tbDATE_DEF_VIOLATION_C)
    End Sub
    Private Sub tbDATE_DEF_VIOLATION_PO_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_DEF_VIOLATION_PO.LostFocus
        FormatInputDate(tbDATE_DEF_VIOLATION_PO, True)
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_DEF_VIOLATION_PO.TextChanged
        FiltrInputDate(tbDATE_DEF_VIOLATION_PO)
    End Sub

    Private Sub tbDATE_VIOLATION_C_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_VIOLATION_C.LostFocus
        FormatInputDate(tbDATE_VIOLATION_C, True)
    End Sub

    Private Sub tbDATE_VIOLATION_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_VIOLATION_C.TextChanged
        FiltrInputDate(tbDATE_VIOLATION_C)
    End Sub

    Private Sub tbDATE_VIOLATION_PO_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_VIOLATION_PO.LostFocus
        FormatInputDate(tbDATE_VIOLATION_PO, True)
    End Sub

    Private Sub tbDATE_VIOLATION_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_VIOLATION_PO.TextChanged
        FiltrInputDate(tbDATE_VIOLATION_PO)
    End Sub

    ''' <summary>
    ''' Each calendar button opens FrmMonth seeded with the box's current text. A non-blank sDate
    ''' replaces the text and a blank one keeps it. The dialog is disposed only after sDate is read,
    ''' since forms shown with ShowDialog are not disposed on close.
    ''' </summary>
    Private Sub btnMonth_DATE_VIOLATION_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_VIOLATION_C.Click
        Dim frmMnth As FrmMonth
        frmMnth = New FrmMonth(tbDATE_VIOLATION_C.Text.Trim, False)
        frmMnth.ShowDialog()
        ' Assigning the text raises TextChanged, so the chosen date also goes through
        ' FiltrInputDate.
        tbDATE_VIOLATION_C.Text = IIf(frmMnth.sDate.Trim.Length > 0, frmMnth.sDate.Trim, tbDATE_VIOLATION_C.Text)
        frmMnth.Dispose()
    End Sub

    Private Sub btnMonth_DATE_VIOLATION_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_VIOLATION_PO.Click
        Dim frmMnth As FrmMonth
        frmMnth = New FrmMonth(tbDATE_VIOLATION_PO.Text.Trim, False)
        frmMnth.ShowDialog()
        tbDATE_VIOLATION_PO.Text = IIf(frmMnth.sDate.Trim.Length > 0, frmMnth.sDate.Trim, tbDATE_VIOLATION_PO.Text)
        frmMnth.Dispose()
    End Sub

    Private Sub btnMonth_DATE_DEF_VIOLATION_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_DEF_VIOLATION_C.Click
        Dim frmMnth As FrmMonth
        frmMnth = New FrmMonth(tbDATE_DEF_VIOLATION_C.Text.Trim, False)
        frmMnth.ShowDialog()
        tbDATE_DEF_VIOLATION_C.Text = IIf(frmMnth.sDate.Trim.Length > 0, frmMnth.sDate.Trim, tbDATE_DEF_VIOLATION_C.Text)
        frmMnth.Dispose()
    End Sub

    Private Sub btnMonth_DATE_DEF_VIOLATION_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_DEF_VIOLATION_PO.Click
        Dim frmMnth As FrmMonth
        frmMnth = New FrmMonth(tbDATE_DEF_VIOLATION_PO.Text.Trim, False)
        frmMnth.ShowDialog()
        tbDATE_DEF_VIOLATION_PO.Text = IIf(frmMnth.sDate.Trim.Length > 0, frmMnth.sDate.Trim, tbDATE_DEF_VIOLATION_PO.Text)
        frmMnth.Dispose()

    End Sub

    Private Sub btnMonth_DATE_CRT_VIOLATION_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_CRT_VIOLATION_C.Click
        Dim frmMnth As FrmMonth
        frmMnth = New FrmMonth(tbDATE_CRT_VIOLATION_C.Text.Trim, False)
        frmMnth.ShowDialog()
        tbDATE_CRT_VIOLATION_C.Text = IIf(frmMnth.sDate.Trim.Length > 0, frmMnth.sDate.Trim, tbDATE_CRT_VIOLATION_C.Text)
        frmMnth.Dispose()


    End Sub

    Private Sub btnMonth_DATE_CRT_VIOLATION_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_CRT_VIOLATION_PO.Click
        Dim frmMnth As FrmMonth
        frmMnth = New FrmMonth(tbDATE_CRT_VIOLATION_PO.Text.Trim, False)
        frmMnth.ShowDialog()
        tbDATE_CRT_VIOLATION_PO.Text = IIf(frmMnth.sDate.Trim.Length > 0, frmMnth.sDate.Trim, tbDATE_CRT_VIOLATION_PO.Text)
        frmMnth.Dispose()
    End Sub

    ''' <summary>
    ''' Any group change rebuilds the resident list, and through it the DOGOVOR and PS lists.
    ''' </summary>
    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    ''' <summary>
    ''' Reloads residents for the selected group, or with nGroups = -1 when the group is "&lt; все
    ''' &gt;". DS_Residents is cleared together with the combo so row indexes stay aligned with the
    ''' items.
    ''' </summary>
    Private Sub FillResidents()
        Dim res As Integer
        Dim nGroups As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then
            nGroups = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID")
        End If

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()


        res = Read_Residents(cmbResidents, DS_Residents, True, nGroups)
        ' On failure the combo is left with no items and the search is disabled. Check will then
        ' reject printing, because the resident text is empty.
        If res <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
            Exit Sub
        Else
            ' Selecting "< все >" fires cmbResidents_SelectedIndexChanged, which resets DOGOVOR
            ' and PS to "< все >" as well.
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If

    End Sub

    Private Sub btnFindG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub
End Class
