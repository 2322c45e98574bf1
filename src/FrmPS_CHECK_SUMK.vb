' Builds a report of amount checks on PS records for a selected bank client, client group or
' single PS as of a given date, and sends it to a viewer window, a printer or an Excel file. On
' load, the groups combo is filled; selecting a group fills the residents combo, and selecting a
' resident fills the PS combo, each one as "< все >" plus rows held in a matching DataSet. Before
' printing or exporting, Check validates the input and FillPerem turns the current selections into
' the p* fields used as query and report parameters.
Imports BCCAS.Data
Imports BCCAS

Public Class FrmPS_CHECK_SUMK
    ''' <summary>
    ''' Report parameters written only by FillPerem; a zero ID or an empty state means no filter on
    ''' that value.
    ''' </summary>
    Dim pRESIDENT_ID As Integer = 0
    Dim pGROUP_ID As Integer = 0
    Dim pPS_ID As Integer = 0
    Dim pDSOST As String = ""
    Dim pSTATE As String = ""
    ''' <summary>
    ''' Each of these DataSets backs one combo: combo index N maps to table row N - 1, because index
    ''' 0 is always the "&lt; все &gt;" item.
    ''' </summary>
    Dim DS_Residents As New DataSet
    Dim DS_Groups As New DataSet
    Dim DS_PS As New DataSet
    Dim strSelectionFormula As String = ""

    Private Sub FrmPS_CHECK_SUMK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Группы
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        ' Groups are appended after "< все >", so group rows start at combo index 1.
        Call VK.Read_Groups(cmbGroups, DS_Groups)
        ' The list was just cleared, so this fires cmbGroups_SelectedIndexChanged, which fills the
        ' residents with all clients before the PS combo is reset below.
        cmbGroups.SelectedIndex = 0

        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0
        txtDSOST.Text = Format(gBaseDate, "dd.MM.yyyy")

        Call SetLabelsBold(Me)
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If Not Check() Then Exit Sub

        Call FillPerem()

        ' The first report argument is 0 when the window option is chosen and 1 otherwise.
        If RadioBtnPrintWindow.Checked Then
            Dim ff As New FrmReportViewer
            ff.Text = Me.Text
            ff.Show()

            ' Вызов
            FrmReportViewer.Print_UK_CHECK_SUMK(0, pRESIDENT_ID, pGROUP_ID, pPS_ID, pDSOST, pSTATE)

        Else
            FrmReportViewer.Print_UK_CHECK_SUMK(1, pRESIDENT_ID, pGROUP_ID, pPS_ID, pDSOST, pSTATE)
        End If
    End Sub

    ''' <summary>
    ''' Translates the combo and radio selections into the p* fields; must run before those fields
    ''' are read for printing or export.
    ''' </summary>
    Private Sub FillPerem()
        pDSOST = txtDSOST.Text.Trim

        pRESIDENT_ID = 0
        pGROUP_ID = 0
        ' A nonzero length converts to True. A specific resident takes priority, and the group ID
        ' is used only when residents are left at "< все >", so the two IDs are never both set.
        If cmbResidents.Text.Trim.Length() Then
            If cmbResidents.Text <> "< все >" Then
                ' Subtracting 1 skips the "< все >" item: for example, SelectedIndex 3 reads
                ' DS_Residents row 2.
                pRESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim)
            ElseIf cmbGroups.Text <> "< все >" Then
                pGROUP_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim)
            End If
        End If

        If Len(cmbPS.Text.Trim()) Then
            If cmbPS.Text = "< все >" Then
                pPS_ID = 0
            Else
                pPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID")
            End If
        Else
            pPS_ID = 0
        End If

        ' State filter: "1" for open PS, "2" for closed PS, and empty (sent as NULL) when neither
        ' option is checked.
        pSTATE = ""
        If RadiobtnOpenPS.Checked Then
            pSTATE = "1"
        Else
            If RadiobtnClosePS.Checked Then
                pSTATE = "2"
            End If
        End If
    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        ' Index 0 is "< все >", so only a real resident reloads the PS list.
        If cmbResidents.SelectedIndex > 0 Then

            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0

            Dim ret As Integer
            ' A resident row with a non-positive ID leaves the PS combo empty and returns before
            ' the find button state is updated.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then
                ret = Read_PS_By_Resident(cmbPS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")))
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If

            ' Read_PS_By_Resident returns 0 on success, 8 when no PS rows exist and 16 on error;
            ' any nonzero result leaves the PS combo empty.
            If ret = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
            End If
        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If

        ' PS search makes sense only when there is at least one PS besides "< все >".
        If cmbPS.Items.Count > 1 Then btnFindPS.Enabled = True Else btnFindPS.Enabled = False
    End Sub

    ''' <summary>
    ''' Appends each N_PS from the PS_SELECT result to Cmb and keeps the rows in DS_PS for
    ''' FillPerem. It returns 0 when rows are added and also when RESIDENT_ID is not positive,
    ''' because the function's default value is 0.
    ''' </summary>
    Private Function Read_PS_By_Resident(ByRef Cmb As ComboBox, ByVal RESIDENT_ID As Integer) As Integer
        If RESIDENT_ID <= 0 Then
            Cmb.Items.Clear()
            Exit Function
        End If
        Dim StrSql As String
        Dim ii As Integer
        Try
            StrSql = "EXECUTE PS_SELECT  @BANK_ID     = " & CStr(gBANK_ID) & _
                     ", @RESIDENT_ID = " & CStr(RESIDENT_ID) & _
                     ", @TYPE        = 1"
            Dim da As New SqlClient.SqlDataAdapter(StrSql, gConString)
            ' Clearing first ensures that DS_PS row indexes match the new combo items.
            DS_PS.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_PS)

            If DS_PS.Tables(0).Rows.Count <= 0 Then
                Return 8
            Else
                For ii = 0 To DS_PS.Tables(0).Rows.Count - 1
                    Cmb.Items.Add(Trim(DS_PS.Tables(0).Rows(ii)("N_PS")))
                Next
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы  PS." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            ' The shared global connection is closed whether the fill succeeds or fails.
            gConString.Close()
        End Try
    End Function

    Private Function Check() As Boolean
        Check = True

        ' The resident text is checked before the date; only the first missing field is reported
        ' and focused.
        If Len(Trim(cmbResidents.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Check = False
        Else
            If Len(Trim(txtDSOST.Text)) = 0 Then
                Beep()
                MsgBox("Отсутствует дата по состоянию на.", MsgBoxStyle.Exclamation, Me.Text)
                txtDSOST.Focus()
                Check = False
            End If
        End If
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub txtDSOST_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSOST.TextChanged
        Call FiltrInputDate(txtDSOST)
    End Sub

    Private Sub txtDSOST_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDSOST.LostFocus
        Call FormatInputDate(txtDSOST, True)
    End Sub

    Private Sub FrmPS_CHECK_SUMK_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks the Enter character handled so it is not processed further as a keystroke.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        ' Enter moves focus along a fixed path: residents, then PS, then date, then groups.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            txtDSOST.Focus()
        End If
    End Sub

    Private Sub txtDEND_C_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Moves forward through tab-stop controls, including nested ones, and wraps at the
            ' end.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtDSOST_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDSOST.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrintWindow_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintWindow.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrintPrinter_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        If Not CheckExcel() Then
            Beep()
            MsgBox("На Вашем компьютере не установлен Microsoft Excel.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If
        If Not Check() Then Exit Sub
        ' The button stays disabled during the export so it cannot be started a second time.
        btnExcel.Enabled = False
        Call ExportDataToExcel()
        btnExcel.Enabled = True
    End Sub

    ''' <summary>
    ''' Runs the confirmation procedure with the same filters as the printed report and writes the
    ''' result to a temporary Excel file.
    ''' </summary>
    Private Sub ExportDataToExcel()
        Dim Ds As New DataSet
        Call FillPerem()

        ' Zero IDs and an empty state are sent as SQL NULL; NSet has its single quotes doubled
        ' because it goes inside a quoted literal.
        Dim StrSql As String = "EXECUTE SPR_CONFIRM_CHECK_SUMK_2  @BANK_ID     = " & gBANK_ID.ToString() & _
                               ", @RESIDENT_ID = " & IIf(pRESIDENT_ID > 0, pRESIDENT_ID.ToString(), "NULL").ToString() & _
                               " , @GROUP_ID    = " & IIf(pGROUP_ID > 0, pGROUP_ID.ToString(), "NULL").ToString() & _
                               " , @PS_ID       = " & IIf(pPS_ID > 0, pPS_ID.ToString(), "NULL").ToString() & _
                               " , @D_CALC      = " & FormatDateForSQL(txtDSOST.Text.Trim()) & _
                               " , @STATE       = " & IIf(pSTATE.Trim().Length > 0, pSTATE, "NULL").ToString() & _
                               " , @NSET        = '" & Replace(Current.User.NSet, "'", "''") & "'"

        Try
            Dim da As New SqlClient.SqlDataAdapter(StrSql, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(Ds)
            If Ds.Tables(0).Rows.Count() > 0 Then
                Dim FileName As String = SpecialDirectory.CreateTempFile("Превышение суммы." & VK.ExcelExt)
                ' If no temp file name is returned, the export stops without a message.
                If FileName.Length = 0 Then Exit Sub
                GALDELIX.ExportToExcel(Ds, True, FileName, True)
                ' Forces a collection and waits for finalizers, so objects left behind by the
                ' export are finalized before the method returns.
                GC.Collect()
                GC.WaitForPendingFinalizers()
            Else
                MsgBox("По указанным условиям отбора данных нет.", MsgBoxStyle.Information, Me.Text)
            End If

        Catch ex As Exception
            MsgBox("Ошибка чтения информации." & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub btnMonth_DSOST_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonth_DSOST.Click
        Dim s As String = txtDSOST.Text.Trim

        Dim ff As New FrmMonth(s, False)
        ff.ShowDialog()
        ' The date is replaced only when the month dialog returns a non-empty value; otherwise the
        ' typed date stays.
        txtDSOST.Text = IIf(ff.sDate.Trim.Length > 0, ff.sDate.Trim, txtDSOST.Text)
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    ''' <summary>
    ''' Reloads residents for the selected group, or for all groups when "&lt; все &gt;" is selected
    ''' (GROUP_ID -1 is passed). If loading fails, the combo is emptied and resident search is
    ''' disabled.
    ''' </summary>
    Private Sub FillResidents()
        Dim GROUP_ID As Integer = -1
        If Not cmbGroups.SelectedIndex <= 0 Then GROUP_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID"))
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        If Read_Residents(cmbResidents, DS_Residents, True, GROUP_ID) <> 0 Then cmbResidents.Items.Clear() : btnFindResident.Enabled = False : Exit Sub
        ' Selecting "< все >" fires cmbResidents_SelectedIndexChanged, which resets the PS combo
        ' to "< все >" only.
        cmbResidents.SelectedIndex = 0
        btnFindResident.Enabled = True
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnFindG_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub


    Public Sub New()
        InitializeComponent()
    End Sub
End Class
