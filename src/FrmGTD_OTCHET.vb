' Collects filters for a report (group, client, PS entry, load-date range, two check options,
' output target) and passes them to FrmReportViewer.Print_GTD_OTCHET. The combos form a cascade:
' choosing a group refills the clients through FillResidents, and choosing a client refills cmbPS
' through Read_PS_By_Resident. Each combo holds a "< все >" placeholder at index 0 and then one
' item per row of its DataSet, so a selected item maps to row SelectedIndex - 1. Check must pass
' before any printing.
Imports System.Data.SqlClient

Public Class FrmGTD_OTCHET

    ''' <summary>
    ''' Rows line up with cmbResidents items shifted by one because of the placeholder; refilled by
    ''' FillResidents whenever the group changes.
    ''' </summary>
    Private DS_Residents As New DataSet
    Private DS_Groups As New DataSet

    ''' <summary>
    ''' Holds the PS_SELECT result for the currently selected client; row i is shown as cmbPS item i
    ''' + 1.
    ''' </summary>
    Private DS_PS As New DataSet 'UK, ЦФТО, ЦИЭТО

    Public Sub New()
        MyBase.New()

        'Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The placeholder is added before Read_Groups so it stays at index 0. Setting SelectedIndex to
    ''' 0 after Clear moves it from -1 and so raises cmbGroups_SelectedIndexChanged, which loads the
    ''' clients.
    ''' </summary>
    Private Sub FrmGTD_OTCHET_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim react As Integer
        cmbGroups.Items.Clear()
        DS_Groups.Clear()

        cmbGroups.Items.Add("< все >")
        react = Read_Groups(cmbGroups, DS_Groups)

        cmbGroups.SelectedIndex = 0

        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Check() = False Then Exit Sub

        Dim vGROUP_ID As String = ""
        Dim vRESIDENT_ID As String = ""
        Dim vPS_ID As String = ""
        Dim vD_LOAD_FROM As String = ""
        Dim vD_LOAD_BY As String = ""

        ' A specific client takes precedence over the group, and the group ID is sent only when
        ' the client is "< все >". Empty IDs mean no filter. Example: client item 3 reads
        ' DS_Residents row 2.
        If cmbResidents.Text.Trim.Length <> 0 Then
            If cmbResidents.Text <> "< все >" Then
                vRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
            ElseIf cmbGroups.Text <> "< все >" Then
                vGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim
            End If
        End If

        ' The PS ID is sent only for a real entry; index 0 is the placeholder.
        If cmbPS.SelectedIndex > 0 Then
            vPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID").ToString.Trim
        End If

        ' Dates are passed as trimmed text, and an empty box means that end of the range is open.
        If tbD_LOAD_BEG.Text.Trim.Length > 0 Then
            vD_LOAD_FROM = tbD_LOAD_BEG.Text.Trim
        End If

        If tbD_LOAD_END.Text.Trim.Length > 0 Then
            vD_LOAD_BY = tbD_LOAD_END.Text.Trim
        End If

        ' The first argument 0 is the window mode and goes with showing a new viewer titled like
        ' this form; the printer branch below passes 1 with the same filters.
        If RadioBtnPrintWindow.Checked = True Then
            Dim FrmRV As New FrmReportViewer

            FrmRV.Text = Me.Text
            FrmRV.Show()
            FrmReportViewer.Print_GTD_OTCHET(0, vGROUP_ID, vRESIDENT_ID, vPS_ID, "", chkShowDel.Checked, vD_LOAD_FROM, vD_LOAD_BY, chkPR1_DU.Checked)

        End If

        If RadioBtnPrintPrinter.Checked = True Then
            FrmReportViewer.Print_GTD_OTCHET(1, vGROUP_ID, vRESIDENT_ID, vPS_ID, "", chkShowDel.Checked, vD_LOAD_FROM, vD_LOAD_BY, chkPR1_DU.Checked)
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the PS list for the chosen client. A non-positive client ID empties the list and
    ''' returns before the find button is updated. Any nonzero result from the read also empties the
    ''' list. btnFindPS is enabled only when there are entries beyond the placeholder.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim react As Integer

        If cmbResidents.SelectedIndex > 0 Then
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then
                react = Read_PS_By_Resident(cmbPS, Convert.ToInt32(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")))
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If

            If react = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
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
    ''' Returns 0 on success, 8 when the query gives no rows and 16 on any exception, which is also
    ''' reported to the user. A non-positive ID clears the list and returns 0 without querying. The
    ''' caller must already have added the placeholder, because rows are appended after it.
    ''' </summary>
    Private Function Read_PS_By_Resident(ByRef CmbList As ComboBox, ByVal RESIDENT_ID As Integer) As Integer
        If RESIDENT_ID <= 0 Then
            CmbList.Items.Clear()
            Exit Function
        End If

        Dim adp As SqlDataAdapter
        Dim sSQL As String

        Try
            ' Bank and client go in as SQL parameters, while @TYPE is fixed in the text, so only
            ' one kind of entry is ever listed.
            sSQL = "EXECUTE PS_SELECT " & _
                              " @BANK_ID     = @pBANK_ID" & _
                              ", @RESIDENT_ID = @pRESIDENT_ID" & _
                              ", @TYPE        = 0" '0- УК , 1- ЦФТО , 2 - ЦИЭТО , null- все
            adp = New SqlDataAdapter(sSQL, gConString)
            adp.SelectCommand.Parameters.AddWithValue("@pBANK_ID", gBANK_ID)
            adp.SelectCommand.Parameters.AddWithValue("@pRESIDENT_ID", RESIDENT_ID)

            ' Fill adds rows to an existing table, so clearing first keeps the previous client's
            ' entries from staying in the list and shifting the index mapping.
            DS_PS.Clear()
            adp.SelectCommand.CommandTimeout = gCommandTimeout
            adp.Fill(DS_PS)

            If DS_PS.Tables(0).Rows.Count <= 0 Then
                'Нет УК для данного банка.
                Read_PS_By_Resident = 8
                Exit Function
            End If
            Dim i As Integer

            ' The N_PS text of each row is appended in row order, which keeps item i + 1 matched
            ' to row i for btnPrint_Click.
            For i = 0 To DS_PS.Tables(0).Rows.Count - 1
                CmbList.Items.Add(DS_PS.Tables(0).Rows(i)("N_PS").ToString.Trim)
            Next

            Read_PS_By_Resident = 0

        Catch ex As Exception
            Read_PS_By_Resident = 16
            MsgError("Ошибка чтения информации из таблицы  PS." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        Finally
            ' Runs on success, on the no-rows exit and after an exception.
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns True only if the client combo has text and, when both dates are given, the start is
    ''' not after the end as compared by FormatDateForEqual. On failure the user is warned and focus
    ''' goes to the field to correct.
    ''' </summary>
    Private Function Check() As Boolean

        Check = False
        If cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Exit Function
        End If
        If tbD_LOAD_BEG.Text.Trim.Length > 0 And tbD_LOAD_END.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_LOAD_BEG.Text) > FormatDateForEqual(tbD_LOAD_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_LOAD_BEG.Focus()
                Exit Function
            End If
        End If

        Check = True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter is marked handled at form level; the KeyDown handlers below use Enter to move focus
    ''' between fields.
    ''' </summary>
    Private Sub FrmGTD_OTCHET_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter navigation: client goes to PS; PS, dates and group go to the next tab stop; chkShowDel
    ''' goes to chkPR1_DU, then to the checked radio button, then back to the group.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadioBtnPrintWindow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintWindow.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrintPrinter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The client search passes extra flags and the "RESIDENT" tag, unlike the plain PS and group
    ''' searches.
    ''' </summary>
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' Returns every filter to its default. The client reset is guarded because FillResidents
    ''' leaves the list empty when reading fails.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        cmbGroups.SelectedIndex = 0
        If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
        cmbPS.SelectedIndex = 0
        tbD_LOAD_BEG.Text = ""
        tbD_LOAD_END.Text = ""
        chkShowDel.Checked = False
        chkPR1_DU.Checked = False
        RadioBtnPrintWindow.Checked = True
    End Sub


    Private Sub tbD_LOAD_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_LOAD_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Start date input is filtered on each text change by FiltrInputDate and reformatted by
    ''' FormatInputDate when the box loses focus; the end date uses the same pair.
    ''' </summary>
    Private Sub tbD_LOAD_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_BEG.LostFocus
        FormatInputDate(tbD_LOAD_BEG, True)
    End Sub

    Private Sub tbD_LOAD_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_BEG.TextChanged
        FiltrInputDate(tbD_LOAD_BEG)
    End Sub

    Private Sub tbD_LOAD_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_LOAD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_LOAD_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_END.LostFocus
        FormatInputDate(tbD_LOAD_END, True)

    End Sub

    Private Sub tbD_LOAD_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_LOAD_END.TextChanged
        FiltrInputDate(tbD_LOAD_END)
    End Sub

    Private Sub chkShowDel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkShowDel.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            chkPR1_DU.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The month picker is seeded with the current text, and an empty sDate leaves the box
    ''' unchanged.
    ''' </summary>
    Private Sub btnMonth_D_LOAD_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_LOAD_BEG.Click
        Dim FrmMo As FrmMonth
        Dim tDate As String = tbD_LOAD_BEG.Text.Trim
        FrmMo = New FrmMonth(tDate, False)
        FrmMo.ShowDialog()
        tbD_LOAD_BEG.Text = IIf(FrmMo.sDate.Trim.Length > 0, FrmMo.sDate.Trim(), tbD_LOAD_BEG.Text)
    End Sub

    Private Sub btnMonth_D_LOAD_END_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_LOAD_END.Click
        Dim FrmMo As FrmMonth
        Dim tDate As String = tbD_LOAD_END.Text.Trim
        FrmMo = New FrmMonth(tDate, False)
        FrmMo.ShowDialog()
        tbD_LOAD_END.Text = IIf(FrmMo.sDate.Trim.Length > 0, FrmMo.sDate.Trim(), tbD_LOAD_END.Text)
    End Sub

    Private Sub chkPR_DU1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR1_DU.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If RadioBtnPrintWindow.Checked = True Then
                RadioBtnPrintWindow.Focus()
            Else
                RadioBtnPrintPrinter.Focus()
            End If
        End If
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    ''' <summary>
    ''' GROUP_ID stays -1 when the placeholder is selected and is then passed to Read_Residents. If
    ''' the read fails, the list and its find button are disabled. If it succeeds, selecting index 0
    ''' raises the client handler, which resets cmbPS to its placeholder.
    ''' </summary>
    Private Sub FillResidents()
        Dim GROUP_ID As Integer = -1
        Dim react As Integer

        If cmbGroups.SelectedIndex > 0 Then GROUP_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID"))

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()

        react = Read_Residents(cmbResidents, DS_Residents, True, GROUP_ID)
        If react <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
            Exit Sub
        Else
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Searches the group combo with the same plain options as the PS search.
    ''' </summary>
    Private Sub btnFindG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

End Class
