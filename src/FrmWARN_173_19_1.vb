''' <summary>
''' Lets the user filter a set of currency-control warnings by client group, client, PS, day ranges
''' and flags, then merges the rows returned by up to four stored procedures, one per checked
''' article, into one grid. ReadWARN turns the form controls into the p* fields and runs the
''' procedures. The print and Excel buttons press btnFilter first, so those fields and the grid are
''' refreshed before the same values are reused for report viewers or Excel workbooks built from
''' embedded templates. The DS_* datasets mirror the combo boxes, offset by one because item 0 of
''' each combo is "&lt; все &gt;". On every load the form also writes a text protocol of clients
''' with missing attributes. If any exist, it opens that protocol in Notepad.
''' </summary>
Public Class FrmWARN_173_19_1
    ''' <summary>
    ''' The p* fields hold the filter last built by ReadWARN and are read again by btnPrint_Click
    ''' and Print_WARN_173_19_1_Excel; zero means "no filter" and is sent to SQL as NULL.
    ''' </summary>
    Private pGROUP_ID As Integer = 0
    Private pRESIDENT_ID As Integer = 0
    Private pPS_ID As Integer = 0
    Private pDAYS_BEFORE_S As Integer = 0
    Private pDAYS_BEFORE_PO As Integer = 0
    ''' <summary>
    ''' Unlike the other day fields, this one uses -1 for an empty box, because 0 is a real value
    ''' here and is sent as 0, not NULL.
    ''' </summary>
    Private pDAYS_BEFORE_D_OZHID As Integer = 0
    Private pPR_NOT_SHOW_IV_VBK As Integer = 0
    Private pPR_END_SAN_PERIOD As Integer = 0
    ''' <summary>
    ''' Row i of each table 0 corresponds to combo item i + 1, since item 0 is "&lt; все &gt;";
    ''' every lookup therefore uses SelectedIndex - 1.
    ''' </summary>
    Private DS_Residents As New DataSet
    Private DS_Groups As New DataSet
    Private DS_PS As New DataSet

#Region "Form"

    Private Sub FrmWARN_173_19_1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Binds an empty table so the grid has a source before the first filter runs.
        grid.UpdateDataSource(New DataTable())

        'Группы клиентов
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        ' "< все >" is added before the read so that the group rows start at index 1, matching
        ' DS_Groups row index + 1.
        cmbGroups.Items.Add("< все >")
        Dim ret As Integer = VK.Read_Groups(cmbGroups, DS_Groups)
        ' Changing the index from -1 to 0 raises cmbGroups_SelectedIndexChanged, which runs
        ' FillResidents and loads the client list for all groups.
        cmbGroups.SelectedIndex = 0

        ' Resets the PS list to the single "< все >" entry until a client is chosen.
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0


        ' Raises RadioButton1_CheckedChanged, which enables the two day-range boxes.
        rbDays.Checked = True
        ' Sets the expected-date day box from its radio button directly, so its state does not
        ' depend on an event firing at load.
        mskDAYS_BEFORE_D_OZHID.Enabled = Me.rbDAYS_BEFORE_D_OZHID.Checked

        Common.SetLabelsBold(Me)

        ' Runs on each opening of the form, so the missing-attribute protocol is regenerated every
        ' time.
        Me.CheckFillResidentsRekvizite()
    End Sub

    ''' <summary>
    ''' Runs the query and then enables the print, details, Excel and PS-report buttons only when
    ''' rows came back; a Nothing result from ReadWARN means an error was already shown, so no "not
    ''' found" message follows.
    ''' </summary>
    Private Sub FillGrid()
        Dim DS As DataSet

        DS = ReadWARN()

        If Not (DS Is Nothing) Then
            grid.UpdateDataSource(DS.Tables(0))
        Else
            grid.UpdateDataSource(New DataTable())
            Me.btnPrint.Enabled = False
            Me.btnDetails.Enabled = False
            Me.btnExcel.Enabled = False
            Me.btnUK_REPORT.Enabled = False
            Exit Sub
        End If


        ' An empty result keeps all four buttons disabled and tells the user nothing matched,
        ' which also stops btnPrint_Click and btnExcel_Click, since they check RowCount.
        If (grid.RowCount > 0) Then
            Me.btnPrint.Enabled = True
            Me.btnDetails.Enabled = True
            Me.btnExcel.Enabled = True
            Me.btnUK_REPORT.Enabled = True
        Else
            Me.btnPrint.Enabled = False
            Me.btnDetails.Enabled = False
            Me.btnExcel.Enabled = False
            Me.btnUK_REPORT.Enabled = False
            MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Marks carriage-return key presses as handled, so Enter is used only for the focus moves in
    ''' the KeyDown handlers below.
    ''' </summary>
    Private Sub FrmSPR_CONFIRM_DOUBLE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' Rebuilds the filter fields from the controls and executes each checked procedure into one
    ''' DataSet. Every Fill uses the adapter's default table name, so the later results add rows to
    ''' Tables(0) instead of creating new tables. Check guarantees that at least one box is ticked,
    ''' so FillGrid can read Tables(0).
    ''' </summary>
    Private Function ReadWARN() As DataSet
        ' The ids are reset on each call so that a client or PS chosen in an earlier run cannot
        ' leak into this one.
        pRESIDENT_ID = 0
        pGROUP_ID = 0
        pPS_ID = 0

        ' A chosen client takes priority and the group is ignored; the group id is used only when
        ' the client is "< все >". For example, with group item 3 and client "< все >", pGROUP_ID
        ' comes from DS_Groups row 2.
        If cmbResidents.Text.Trim.Length <> 0 Then
            If cmbResidents.Text <> "< все >" Then
                pRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")
            ElseIf cmbGroups.Text <> "< все >" Then
                pGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID")
            End If
        End If

        ' An empty PS box and "< все >" both leave pPS_ID at 0, which is sent as NULL.
        If cmbPS.Text.Trim.Length > 0 Then
            'УК - одна УК
            If cmbPS.Text = "< все >" Then
                pPS_ID = 0
            Else
                pPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID")
            End If
        End If

        ' An empty box becomes 0, which the SQL text turns into NULL; the LostFocus handlers
        ' reject typed values of 0 or below.
        If mskDays_S.Text.Trim.Length > 0 Then
            pDAYS_BEFORE_S = Convert.ToInt16(mskDays_S.Text.Trim)
        Else
            pDAYS_BEFORE_S = 0
        End If
        If mskDays_PO.Text.Trim.Length > 0 Then
            pDAYS_BEFORE_PO = Convert.ToInt16(mskDays_PO.Text.Trim)
        Else
            pDAYS_BEFORE_PO = 0
        End If

        ' An empty box, which is the case when the field is disabled, gives -1 and therefore NULL;
        ' the value "0" is passed through as 0.
        If mskDAYS_BEFORE_D_OZHID.Text.Trim.Length > 0 Then
            pDAYS_BEFORE_D_OZHID = Convert.ToInt16(mskDAYS_BEFORE_D_OZHID.Text.Trim)
        Else
            pDAYS_BEFORE_D_OZHID = -1
        End If

        ' The two check boxes become 1 or 0; 0 is sent as NULL, not as 0.
        If chkPR_END_SAN_PERIOD.Checked Then
            pPR_END_SAN_PERIOD = 1
        Else
            pPR_END_SAN_PERIOD = 0
        End If

        If Me.chkPR_NOT_SHOW_IV_VBK.Checked Then
            pPR_NOT_SHOW_IV_VBK = 1
        Else
            pPR_NOT_SHOW_IV_VBK = 0
        End If

        ' The four blocks differ only in the procedure name. Any change to the parameter list must
        ' be repeated in all of them and in the FrmReportViewer print calls.
        Try
            Dim DS As New DataSet

            If Me.chk173_1_1.Checked Then
                ' Ids and day counts are placed in the command text, and a value at or below the
                ' limit becomes the literal NULL. Only @NSET travels as a real SQL parameter.
                Dim Command As New SqlClient.SqlDataAdapter("EXECUTE CRP_WARNING_173_19_1_1  @BANK_ID             = " & Common.gBANK_ID.ToString _
                                                            & ", @RESIDENT_ID         = " & IIf(pRESIDENT_ID <= 0, "NULL", pRESIDENT_ID) & "," _
                                                            & " @PS_ID               = " & IIf(pPS_ID <= 0, "NULL", pPS_ID) & "," _
                                                            & " @GROUP_ID            = " & IIf(pGROUP_ID <= 0, "NULL", pGROUP_ID) & "," _
                                                            & " @DAYS_BEFORE_S       = " & IIf(pDAYS_BEFORE_S <= 0, "NULL", pDAYS_BEFORE_S) & "," _
                                                            & " @DAYS_BEFORE_PO      = " & IIf(pDAYS_BEFORE_PO <= 0, "NULL", pDAYS_BEFORE_PO) & "," _
                                                            & " @DAYS_BEFORE_D_OZHID = " & IIf(pDAYS_BEFORE_D_OZHID < 0, "NULL", pDAYS_BEFORE_D_OZHID) & "," _
                                                            & " @PR_NOT_SHOW_IV_VBK  = " & IIf(pPR_NOT_SHOW_IV_VBK <= 0, "NULL", pPR_NOT_SHOW_IV_VBK) & "," _
                                                            & " @PR_NOT_SHOW_END_SAN_PERIOD   = " & IIf(pPR_END_SAN_PERIOD <= 0, "NULL", pPR_END_SAN_PERIOD) & "," _
                                                            & " @NSET                = @pNSET", Common.gConString)
                ' A Nothing NSet from the current user is replaced by an empty string, so the
                ' parameter always has a value.
                Command.SelectCommand.Parameters.AddWithValue("@pNSET", If(BCCAS.Current.User.NSet, ""))
                Command.SelectCommand.CommandTimeout = gCommandTimeout
                ' Fill opens and closes the connection itself; each later Fill appends its rows to
                ' the same table.
                Command.Fill(DS)
            End If
            If Me.chk173_1_2.Checked Then
                ' Same call as above for the paragraph-2 procedure; its rows are appended to the
                ' same grid table.
                Dim Command As New SqlClient.SqlDataAdapter("EXECUTE CRP_WARNING_173_19_1_2  @BANK_ID             = " & Common.gBANK_ID.ToString _
                                                            & ", @RESIDENT_ID         = " & IIf(pRESIDENT_ID <= 0, "NULL", pRESIDENT_ID) & "," _
                                                            & " @PS_ID               = " & IIf(pPS_ID <= 0, "NULL", pPS_ID) & "," _
                                                            & " @GROUP_ID            = " & IIf(pGROUP_ID <= 0, "NULL", pGROUP_ID) & "," _
                                                            & " @DAYS_BEFORE_S       = " & IIf(pDAYS_BEFORE_S <= 0, "NULL", pDAYS_BEFORE_S) & "," _
                                                            & " @DAYS_BEFORE_PO      = " & IIf(pDAYS_BEFORE_PO <= 0, "NULL", pDAYS_BEFORE_PO) & "," _
                                                            & " @DAYS_BEFORE_D_OZHID = " & IIf(pDAYS_BEFORE_D_OZHID < 0, "NULL", pDAYS_BEFORE_D_OZHID) & "," _
                                                            & " @PR_NOT_SHOW_IV_VBK  = " & IIf(pPR_NOT_SHOW_IV_VBK <= 0, "NULL", pPR_NOT_SHOW_IV_VBK) & "," _
                                                            & " @PR_NOT_SHOW_END_SAN_PERIOD   = " & IIf(pPR_END_SAN_PERIOD <= 0, "NULL", pPR_END_SAN_PERIOD) & "," _
                                                            & " @NSET                = @pNSET", Common.gConString)
                Command.SelectCommand.Parameters.AddWithValue("@pNSET", If(BCCAS.Current.User.NSet, ""))
                Command.SelectCommand.CommandTimeout = gCommandTimeout
                Command.Fill(DS)
            End If
            If Me.chk173_1_3_OSN.Checked Then
                ' Same call for the paragraph-3 principal-debt procedure.
                Dim Command As New SqlClient.SqlDataAdapter("EXECUTE CRP_WARNING_173_19_1_3_OSN  @BANK_ID             = " & Common.gBANK_ID.ToString _
                                                             & ", @RESIDENT_ID         = " & IIf(pRESIDENT_ID <= 0, "NULL", pRESIDENT_ID) & "," _
                                                            & " @PS_ID               = " & IIf(pPS_ID <= 0, "NULL", pPS_ID) & "," _
                                                            & " @GROUP_ID            = " & IIf(pGROUP_ID <= 0, "NULL", pGROUP_ID) & "," _
                                                            & " @DAYS_BEFORE_S       = " & IIf(pDAYS_BEFORE_S <= 0, "NULL", pDAYS_BEFORE_S) & "," _
                                                            & " @DAYS_BEFORE_PO      = " & IIf(pDAYS_BEFORE_PO <= 0, "NULL", pDAYS_BEFORE_PO) & "," _
                                                            & " @DAYS_BEFORE_D_OZHID = " & IIf(pDAYS_BEFORE_D_OZHID < 0, "NULL", pDAYS_BEFORE_D_OZHID) & "," _
                                                            & " @PR_NOT_SHOW_IV_VBK  = " & IIf(pPR_NOT_SHOW_IV_VBK <= 0, "NULL", pPR_NOT_SHOW_IV_VBK) & "," _
                                                            & " @PR_NOT_SHOW_END_SAN_PERIOD   = " & IIf(pPR_END_SAN_PERIOD <= 0, "NULL", pPR_END_SAN_PERIOD) & "," _
                                                            & " @NSET                = @pNSET", Common.gConString)
                Command.SelectCommand.Parameters.AddWithValue("@pNSET", If(BCCAS.Current.User.NSet, ""))
                Command.SelectCommand.CommandTimeout = gCommandTimeout
                Command.Fill(DS)
            End If
            If Me.chk173_1_3_PROC.Checked Then
                ' Same call for the paragraph-3 interest-payment procedure.
                Dim Command As New SqlClient.SqlDataAdapter("EXECUTE CRP_WARNING_173_19_1_3_PROC  @BANK_ID             = " & Common.gBANK_ID.ToString _
                                                             & ", @RESIDENT_ID         = " & IIf(pRESIDENT_ID <= 0, "NULL", pRESIDENT_ID) & "," _
                                                            & " @PS_ID               = " & IIf(pPS_ID <= 0, "NULL", pPS_ID) & "," _
                                                            & " @GROUP_ID            = " & IIf(pGROUP_ID <= 0, "NULL", pGROUP_ID) & "," _
                                                            & " @DAYS_BEFORE_S       = " & IIf(pDAYS_BEFORE_S <= 0, "NULL", pDAYS_BEFORE_S) & "," _
                                                            & " @DAYS_BEFORE_PO      = " & IIf(pDAYS_BEFORE_PO <= 0, "NULL", pDAYS_BEFORE_PO) & "," _
                                                            & " @DAYS_BEFORE_D_OZHID = " & IIf(pDAYS_BEFORE_D_OZHID < 0, "NULL", pDAYS_BEFORE_D_OZHID) & "," _
                                                            & " @PR_NOT_SHOW_IV_VBK  = " & IIf(pPR_NOT_SHOW_IV_VBK <= 0, "NULL", pPR_NOT_SHOW_IV_VBK) & "," _
                                                            & " @PR_NOT_SHOW_END_SAN_PERIOD   = " & IIf(pPR_END_SAN_PERIOD <= 0, "NULL", pPR_END_SAN_PERIOD) & "," _
                                                            & " @NSET                = @pNSET", Common.gConString)
                Command.SelectCommand.Parameters.AddWithValue("@pNSET", If(BCCAS.Current.User.NSet, ""))
                Command.SelectCommand.CommandTimeout = gCommandTimeout
                Command.Fill(DS)
            End If


            Return DS
        Catch ex As Exception
            ' Any failure in any of the procedures discards the rows already read; the Nothing
            ' result makes FillGrid clear the grid and disable the buttons.
            MsgError("Ошибка при выполнении процедуры чтения из базы данных нарушений 173-ФЗ статья 19 часть 1 и статья 24 часть 4." & vbCrLf & ex.Message.ToString(), Me.Text)
            Return Nothing
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Validates, refreshes the grid through btnFilter, and opens one report viewer for each
    ''' checked article, all built from the freshly set p* fields.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Each viewer is moved 20 pixels further, so the windows cascade: the first opens at
        ' (120,120), the second at (140,140), and so on.
        Dim ocA As Integer = 100

        If Not Check() Then Exit Sub

        ' PerformClick runs Check and FillGrid again, which refreshes the p* fields passed to the
        ' report calls below.
        Me.btnFilter.PerformClick()

        ' Stops here when the refresh found nothing or failed, because FillGrid has already
        ' informed the user.
        If Me.grid.RowCount <= 0 Then
            Exit Sub
        End If


        If Me.chk173_1_1.Checked Then
            Dim frm As New FrmReportViewer
            ocA = ocA + 20
            frm.StartPosition = FormStartPosition.Manual
            frm.Location = New Point(ocA, ocA)
            frm.Text = "Предупреждение нарушений - 173-ФЗ статья 19 часть 1 пункт 1, статья 24 часть 4"
            frm.Show()
            ' The print call receives 0 as its first argument and then the filter in the order
            ' group, client, day range, expected-date days, PS and the two flags; the other three
            ' calls use the same order.
            FrmReportViewer.Print_WARN_173_19_1_1(0, pGROUP_ID, pRESIDENT_ID, pDAYS_BEFORE_S, pDAYS_BEFORE_PO, pDAYS_BEFORE_D_OZHID, pPS_ID, pPR_NOT_SHOW_IV_VBK, pPR_END_SAN_PERIOD)
        End If
        If Me.chk173_1_2.Checked Then
            Dim frm As New FrmReportViewer
            ocA = ocA + 20
            frm.StartPosition = FormStartPosition.Manual
            frm.Location = New Point(ocA, ocA)
            frm.Text = "Предупреждение нарушений - 173-ФЗ статья 19 часть 1 пункт 2"
            frm.Show()
            FrmReportViewer.Print_WARN_173_19_1_2(0, pGROUP_ID, pRESIDENT_ID, pDAYS_BEFORE_S, pDAYS_BEFORE_PO, pDAYS_BEFORE_D_OZHID, pPS_ID, pPR_NOT_SHOW_IV_VBK, pPR_END_SAN_PERIOD)
        End If
        If Me.chk173_1_3_OSN.Checked Then
            Dim frm As New FrmReportViewer
            ocA = ocA + 20
            frm.StartPosition = FormStartPosition.Manual
            frm.Location = New Point(ocA, ocA)
            frm.Text = "Предупреждение нарушений - 173-ФЗ статья 19 часть 1 пункт 3 (основной долг)"
            frm.Show()
            FrmReportViewer.Print_WARN_173_19_1_3_OSN(0, pGROUP_ID, pRESIDENT_ID, pDAYS_BEFORE_S, pDAYS_BEFORE_PO, pDAYS_BEFORE_D_OZHID, pPS_ID, pPR_NOT_SHOW_IV_VBK, pPR_END_SAN_PERIOD)
        End If
        If Me.chk173_1_3_PROC.Checked Then
            Dim frm As New FrmReportViewer
            ocA = ocA + 20
            frm.StartPosition = FormStartPosition.Manual
            frm.Location = New Point(ocA, ocA)
            frm.Text = "Предупреждение нарушений - 173-ФЗ статья 19 часть 1 пункт 3 (процентные платежи)"
            frm.Show()
            FrmReportViewer.Print_WARN_173_19_1_3_PROC(0, pGROUP_ID, pRESIDENT_ID, pDAYS_BEFORE_S, pDAYS_BEFORE_PO, pDAYS_BEFORE_D_OZHID, pPS_ID, pPR_NOT_SHOW_IV_VBK, pPR_END_SAN_PERIOD)
        End If
    End Sub

    ''' <summary>
    ''' Returns True only if all three rules pass; on the first failure it beeps, explains the
    ''' problem and moves focus to the offending control.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If Me.cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Exit Function
        End If

        ' Rejects a reversed range only when both ends are filled; for example, 10 and 5 fail,
        ' while 10 with an empty upper bound passes.
        If mskDays_S.Text.Trim.Length > 0 And mskDays_PO.Text.Trim.Length > 0 Then
            If CInt(mskDays_S.Text) > CInt(mskDays_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон", MsgBoxStyle.Exclamation, Me.Text)
                mskDays_S.Focus()
                Exit Function
            End If
        End If

        ' At least one article must be checked; ReadWARN depends on this to have a result table.
        If Not chk173_1_1.Checked And Not chk173_1_2.Checked And Not chk173_1_3_OSN.Checked And Not chk173_1_3_PROC.Checked Then
            Beep()
            MsgBox("Укажите норму нормативного правового акта.", MsgBoxStyle.Exclamation, Me.Text)
            Me.chk173_1_1.Focus()
            Exit Function
        End If


        Return True
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves through the filter controls in a fixed order: client, PS, then the first article
    ''' box.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbPS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so nothing in this form wires it to a control.
    ''' </summary>
    Private Sub RadioBtnPrintWindow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbGroups.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Also has no Handles clause in this form.
    ''' </summary>
    Private Sub RadioBtnPrintPrinter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbGroups.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs FindInCmb on the client list with the "RESIDENT" mode arguments.
    ''' </summary>
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(Me.cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub ChkTheSameKODD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk173_1_1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            chk173_1_2.Focus()
        End If
    End Sub

    Private Sub ChkTheSameSUMK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk173_1_2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' A disabled range box is emptied, so ReadWARN treats that end of the range as absent; nothing
    ''' is done while EnabledChangedByForm returns True.
    ''' </summary>
    Private Sub mskDays_S_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskDays_S.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not mskDays_S.Enabled Then
            mskDays_S.Text = ""
        End If
    End Sub

    Private Sub mskDays_S_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskDays_S.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.mskDays_PO.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A filled value must be above 0; otherwise focus is returned to the box. An empty box is
    ''' allowed and means no bound.
    ''' </summary>
    Private Sub mskDays_S_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskDays_S.LostFocus
        If mskDays_S.Text.Trim.Length > 0 Then
            If CInt(mskDays_S.Text) > 0 Then
            Else
                Beep()
                MsgBox("Укажите значение больше 0.", MsgBoxStyle.Exclamation, Me.Text)
                mskDays_S.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same clearing rule as for the lower bound.
    ''' </summary>
    Private Sub mskDays_PO_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskDays_PO.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not mskDays_PO.Enabled Then
            mskDays_PO.Text = ""
        End If
    End Sub

    Private Sub mskDays_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskDays_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Same rule as for the lower bound: empty is allowed, and a filled value must be above 0.
    ''' </summary>
    Private Sub mskDays_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskDays_PO.LostFocus
        If mskDays_PO.Text.Trim.Length > 0 Then
            If CInt(mskDays_PO.Text) > 0 Then
            Else
                Beep()
                MsgBox("Укажите значение больше 0.", MsgBoxStyle.Exclamation, Me.Text)
                mskDays_PO.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the defaults. Each index change raises the combo handlers, so the client and PS
    ''' lists are reloaded. All four articles end up checked, and the expected-date box is set to
    ''' "0".
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        cmbGroups.SelectedIndex = 0
        cmbResidents.SelectedIndex = 0


        cmbPS.SelectedIndex = 0

        mskDays_S.Text = ""
        mskDays_PO.Text = ""
        rbDAYS_BEFORE_D_OZHID.Checked = True
        ' Setting "0" raises the TextChanged handler, which re-enables the end-of-period check
        ' box.
        mskDAYS_BEFORE_D_OZHID.Text = "0"


        chk173_1_1.Checked = True
        chk173_1_2.Checked = True
        chk173_1_3_OSN.Checked = True
        chk173_1_3_PROC.Checked = True

        chkPR_NOT_SHOW_IV_VBK.Checked = True
    End Sub

    ''' <summary>
    ''' A disabled box is emptied, so it reaches SQL as NULL through -1; an enabled box starts at
    ''' "0" rather than empty.
    ''' </summary>
    Private Sub mskDAYS_BEFORE_D_OZHID_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskDAYS_BEFORE_D_OZHID.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not mskDAYS_BEFORE_D_OZHID.Enabled Then
            mskDAYS_BEFORE_D_OZHID.Text = ""
        Else
            mskDAYS_BEFORE_D_OZHID.Text = "0"
        End If
    End Sub

    Private Sub mskDAYS_BEFORE_D_OZHID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mskDAYS_BEFORE_D_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.chkPR_NOT_SHOW_IV_VBK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Negative values are refused; an empty box is refilled with "0", so while enabled it never
    ''' yields the -1 NULL case.
    ''' </summary>
    Private Sub mskDAYS_BEFORE_D_OZHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskDAYS_BEFORE_D_OZHID.LostFocus
        If mskDAYS_BEFORE_D_OZHID.Text.Trim.Length > 0 Then
            If CInt(mskDAYS_BEFORE_D_OZHID.Text) >= 0 Then
            Else
                Beep()
                MsgBox("Укажите значение больше или равно 0.", MsgBoxStyle.Exclamation, Me.Text)
                mskDAYS_BEFORE_D_OZHID.Focus()
            End If
        Else
            mskDAYS_BEFORE_D_OZHID.Text = "0"
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the PS list for the chosen client, keeping item 0 as "&lt; все &gt;" so that DS_PS
    ''' row i matches item i + 1. Choosing "&lt; все &gt;" as the client leaves only that entry.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        ''Номера УК для выбранных Клиентов банка
        If cmbResidents.SelectedIndex > 0 Then
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0

            Dim ret As Integer
            ' A client id of 0 or below empties the PS list completely, without the "< все >"
            ' entry, and skips the button update below.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                ret = Me.Read_PS_By_Resident(cmbPS, Convert.ToInt32(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")))
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If
            ' Any non-zero code (8 for no PS, 16 for a read error) empties the list.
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

        ' The PS search button is useful only when at least one real PS follows "< все >".
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Appends the PS numbers of one client to cmbTarget after clearing and refilling DS_PS. It
    ''' returns 0 when rows were added, 8 when there were none and 16 on an exception. For an id of
    ''' 0 or below it clears the combo and returns the Integer default of 0.
    ''' </summary>
    Private Function Read_PS_By_Resident(ByRef cmbTarget As ComboBox, ByVal RESIDENT_ID As Integer) As Integer
        If RESIDENT_ID > 0 Then
            Try
                Dim Command As New SqlClient.SqlDataAdapter("EXECUTE PS_SELECT  @BANK_ID     = " & Common.gBANK_ID _
                                                            & ", @RESIDENT_ID = " & RESIDENT_ID & ", @TYPE        = 0", Common.gConString)
                ' DS_PS is cleared before the read so that its row order matches the items
                ' appended below, which ReadWARN relies on when resolving pPS_ID.
                DS_PS.Clear()

                Command.SelectCommand.CommandTimeout = gCommandTimeout
                Command.Fill(DS_PS)

                If DS_PS.Tables(0).Rows.Count <= 0 Then
                    Return 8
                End If

                Dim i As Integer
                For i = 0 To DS_PS.Tables(0).Rows.Count - 1
                    cmbTarget.Items.Add(DS_PS.Tables(0).Rows(i)("N_PS").ToString.Trim)
                Next i

                Return 0
            Catch ex As Exception
                Read_PS_By_Resident = 16
                MsgError("Ошибка чтения информации из таблицы  PS." & vbCrLf & ex.ToString(), "Сообщение об ошибке")
            Finally
                gConString.Close()
            End Try
        Else
            cmbTarget.Items.Clear()
        End If
    End Function

    ''' <summary>
    ''' Runs FindInCmb on the PS list with no mode text.
    ''' </summary>
    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        Call FindInCmb(Me.cmbPS, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' Enter in the PS combo moves to the first article check box.
    ''' </summary>
    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            chk173_1_1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter here wraps focus back to the group combo at the top of the filter.
    ''' </summary>
    Private Sub chkPR_NOT_SHOW_IV_VBK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_NOT_SHOW_IV_VBK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Both day-range boxes follow this radio button; disabling them clears their text through
    ''' their EnabledChanged handlers.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDays.CheckedChanged
        Me.mskDays_S.Enabled = Me.rbDays.Checked
        Me.mskDays_PO.Enabled = Me.rbDays.Checked
    End Sub

    ''' <summary>
    ''' The expected-date box follows its radio button; on enable it becomes "0", and on disable it
    ''' becomes empty.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDAYS_BEFORE_D_OZHID.CheckedChanged
        Me.mskDAYS_BEFORE_D_OZHID.Enabled = Me.rbDAYS_BEFORE_D_OZHID.Checked
    End Sub

    ''' <summary>
    ''' The single entry point for querying; print and Excel reach it through PerformClick.
    ''' </summary>
    Private Sub btnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilter.Click
        If Not Check() Then Exit Sub

        FillGrid()
    End Sub

    ''' <summary>
    ''' Opens the detail report matching the PUNKT text of the selected row. The comparison is in
    ''' upper case, and article 24 part 4 shares the paragraph-1 detail report. The cell values are
    ''' passed as trimmed formatted strings, followed by the same four constant arguments in every
    ''' case.
    ''' </summary>
    Private Sub btnDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        Dim frm As FrmReportViewer

        If grid.CurrentRow Is Nothing Then Exit Sub

        frm = New FrmReportViewer
        frm.Owner = Me

        If grid.CurrentRow.Cells("PUNKT").FormattedValue.ToString.Trim.ToUpper = "173-ФЗ СТАТЬЯ 19 ЧАСТЬ 1 ПУНКТ 1" Or grid.CurrentRow.Cells("PUNKT").FormattedValue.ToString.Trim.ToUpper = "173-ФЗ СТАТЬЯ 24 ЧАСТЬ 4" Then
            frm.Text = "Подробности расчёта нарушения требований статьи 19 часть 1 пункт 1 и статьи 24 часть 4"
            frm.Show()

            FrmReportViewer.Print_WARN_IV_I_DETAILS(grid.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("PS_ID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("D_OZHID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("KOD_VAL").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_OZHID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_VIOLATION").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_IN").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_ISPOLNEN").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("D_OZHID_WORK").FormattedValue.ToString.Trim _
                                                    , 0, "", 1, "")
        ElseIf grid.CurrentRow.Cells("PUNKT").FormattedValue.ToString.Trim.ToUpper = "173-ФЗ СТАТЬЯ 19 ЧАСТЬ 1 ПУНКТ 2" Then
            frm.Text = "Подробности расчёта нарушения требований статьи 19 часть 1 пункт 2"
            frm.Show()

            ' The paragraph-2 detail report is the only one that also receives SUM_VOZV.
            FrmReportViewer.Print_WARN_IV_II_DETAILS(grid.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("PS_ID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("D_OZHID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("KOD_VAL").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_OZHID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_VIOLATION").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_IN").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_ISPOLNEN").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_VOZV").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("D_OZHID_WORK").FormattedValue.ToString.Trim _
                                                    , 0, "", 1, "")

        ElseIf grid.CurrentRow.Cells("PUNKT").FormattedValue.ToString.Trim.ToUpper = "173-ФЗ СТАТЬЯ 19 ЧАСТЬ 1 ПУНКТ 3 (ОСНОВНОЙ ДОЛГ)".ToUpper Then
            frm.Text = "Подробности расчёта нарушения требований статьи 19 часть 1 пункт 3 (основной долг)"
            frm.Show()

            FrmReportViewer.Print_WARN_V_I_DETAILS(grid.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("PS_ID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("D_OZHID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("KOD_VAL").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_OZHID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_VIOLATION").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_IN").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_ISPOLNEN").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("D_OZHID_WORK").FormattedValue.ToString.Trim _
                                                    , 0, "", 1, "")
        ElseIf grid.CurrentRow.Cells("PUNKT").FormattedValue.ToString.Trim.ToUpper = "173-ФЗ СТАТЬЯ 19 ЧАСТЬ 1 ПУНКТ 3 (ПРОЦЕНТНЫЕ ПЛАТЕЖИ)".ToUpper Then
            frm.Text = "Подробности расчёта нарушения требований статьи 19 часть 1 пункт 3 (процентные платежи)"
            frm.Show()

            FrmReportViewer.Print_WARN_V_II_DETAILS(grid.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("PS_ID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("D_OZHID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("KOD_VAL").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_OZHID").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_VIOLATION").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_IN").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("SUM_ISPOLNEN").FormattedValue.ToString.Trim _
                                                    , grid.CurrentRow.Cells("D_OZHID_WORK").FormattedValue.ToString.Trim _
                                                    , 0, "", 1, "")
        Else
            ' An unrecognised PUNKT only shows this message; the viewer created above is never
            ' shown.
            MsgBox("Не предусмотрена обработка для значения, указанного в графе ""Нормативный акт, номер статьи, часть статьи, номер пункта"" :" & vbCrLf _
                     & grid.CurrentRow.Cells("PUNKT").FormattedValue.ToString.Trim & vbCrLf _
                        & vbCrLf & "Обратитесь к разработчикам программного средства АСВКБ." & vbCrLf, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Writes 173_19_1_WARN.TXT into the protocol directory, replacing any earlier copy, with a
    ''' table of clients that VIOLATIONS_CHECK_RESIDENTS_TYPE returns. Notepad is opened only when
    ''' that list is not empty. When no rows are returned, the file holds just its own path on the
    ''' first line.
    ''' </summary>
    Private Sub CheckFillResidentsRekvizite()
        Dim DSC As DataSet

        Dim SQLCommand As SqlClient.SqlDataAdapter
        Dim i As Integer
        'Номер файла вывода
        Dim Num_Out_File As Integer
        Dim FILE_NAME As String
        Dim sDirectory As String = ""
        Dim jj As Integer
        Dim jjj As Integer

        DSC = New DataSet

        FILE_NAME = ""
        Dim res As Boolean = False
        ' Without a configured directory the check is skipped, and a message explains where to set
        ' it.
        If gPathProtokol.Trim.Length = 0 Then
            FILE_NAME = FILE_NAME & "Не указан путь к каталогу протоколов." & vbCrLf
            FILE_NAME = FILE_NAME & "Укажите каталог для протоколов (пункт главного меню Файл -> Настройка -> Рабочие каталоги -> раздел ""Прочие каталоги для хранения и обработки информации"")."
            MsgBox(FILE_NAME, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' Dir with the Directory attribute returns an empty string when the path does not exist,
        ' so the check is skipped in that case too.
        If Dir(gPathProtokol, FileAttribute.Directory).Trim.Length = 0 Then
            Beep()
            MsgBox("Каталог для протоколов (указанный в настройке рабочих каталогов) не найден." & vbCrLf & "Проверьте информацию в разделе ""Полный путь и имя файла"".", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        'Указание для чего указан номер файла
        Num_Out_File = FreeFile()

        ' Adds a trailing backslash when it is missing, for example "C:\Prot" becomes "C:\Prot\",
        ' so that the file name can be appended directly.
        If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
            sDirectory = gPathProtokol & "\"
        Else
            sDirectory = gPathProtokol
        End If

        ' OpenMode.Output creates or truncates the file; it is closed after the Try, whatever the
        ' result of the query.
        FileOpen(Num_Out_File, sDirectory & "173_19_1_WARN.TXT", OpenMode.Output)
        PrintLine(Num_Out_File, sDirectory & "173_19_1_WARN.TXT")
        Try
            SQLCommand = New SqlClient.SqlDataAdapter("EXECUTE VIOLATIONS_CHECK_RESIDENTS_TYPE @BANK_ID = " & Common.gBANK_ID & ",  @NSET    = @pNSET", gConString)
            SQLCommand.SelectCommand.Parameters.AddWithValue("@pNSET", If(gUserNSet, ""))
            SQLCommand.SelectCommand.CommandTimeout = gCommandTimeout
            SQLCommand.Fill(DSC)

            If DSC.Tables(0).Rows.Count > 0 Then
                res = True

                PrintLine(Num_Out_File, "=============================================================================================")
                PrintLine(Num_Out_File, "Список Клиентов Банка, у которых не заполнен один из реквизитов:")
                PrintLine(Num_Out_File, "       - < Тип Клиента Банка >;")
                PrintLine(Num_Out_File, "       - < Резидент/Нерезидент >;")
                PrintLine(Num_Out_File, vbCrLf & "(Для осуществления контроля информации всех Клиентов Банка, необходимо обязательное заполнение данных реквизитов.)")

                PrintLine(Num_Out_File, "======================================================================================================================================================= ")
                PrintLine(Num_Out_File, "| Номер |      Клиент Банка                         |      ИНН      |     КПП     |     ОКПО     |      ОГРН      | Резидент (R)/ |       Тип         | ")
                PrintLine(Num_Out_File, "|  п/п  |                                           |               |             |              |                | нерезидент (N)|   Клиента Банка   | ")
                PrintLine(Num_Out_File, "======================================================================================================================================================= ")

                For i = 0 To DSC.Tables(0).Rows.Count - 1
                    ' Names of up to 43 characters fit the client column on one line; the padding
                    ' widths keep the other columns under their headers.
                    If DSC.Tables(0).Rows(i)("NAMER").ToString.Trim.Length <= 43 Then

                        PrintLine(Num_Out_File, (i + 1).ToString.PadLeft(4) _
                                    & "      " & DSC.Tables(0).Rows(i)("NAMER").ToString.PadRight(43) _
                                    & " " & DSC.Tables(0).Rows(i)("INN").ToString.PadRight(15) _
                                    & " " & DSC.Tables(0).Rows(i)("KPP").ToString.PadRight(13) _
                                    & " " & DSC.Tables(0).Rows(i)("OKPOR").ToString.PadRight(14) _
                                    & " " & DSC.Tables(0).Rows(i)("OGRN").ToString.PadRight(22) _
                                    & " " & DSC.Tables(0).Rows(i)("PR_REZ").ToString.PadRight(9) _
                                    & " " & DSC.Tables(0).Rows(i)("NAME_TYPE").ToString)
                    Else
                        'Необходимо разбить
                        Dim Masiv_txt(0) As String

                        ' Longer names are split into pieces by SplitText2; the first piece goes
                        ' on the row with the other attributes.
                        Call SplitText2(DSC.Tables(0).Rows(i)("NAMER").ToString.Trim, 43, Masiv_txt)

                        If UBound(Masiv_txt) >= 1 Then
                            PrintLine(Num_Out_File, (i + 1).ToString.PadLeft(4) _
                                        & "      " & Masiv_txt(0).ToString.Trim.PadRight(43) _
                                        & " " & DSC.Tables(0).Rows(i)("INN").ToString.PadRight(15) _
                                        & " " & DSC.Tables(0).Rows(i)("KPP").ToString.PadRight(13) _
                                        & " " & DSC.Tables(0).Rows(i)("OKPOR").ToString.PadRight(14) _
                                        & " " & DSC.Tables(0).Rows(i)("OGRN").ToString.PadRight(22) _
                                        & " " & DSC.Tables(0).Rows(i)("PR_REZ").ToString.PadRight(9) _
                                        & " " & DSC.Tables(0).Rows(i)("NAME_TYPE").ToString)
                            ' Continuation lines carry pieces 1 to UBound - 1, with the other
                            ' columns left blank.
                            For jjj = 1 To UBound(Masiv_txt) - 1
                                PrintLine(Num_Out_File, Space(4) _
                                            & "      " & Masiv_txt(jjj).ToString.Trim.PadRight(43) _
                                            & " " & Space(10) _
                                            & " " & Space(6) _
                                            & " " & Space(19))
                            Next
                        End If
                    End If
                Next i
                PrintLine(Num_Out_File, "======================================================================================================================================================= ")
            End If
        Catch exc As Exception
            MsgBox("Ошибка при контроле информации." & vbCrLf & exc.ToString())
            gConString.Close()
        End Try
        FileClose(Num_Out_File)
        ' res is set only when rows were found, so an empty check does not open Notepad.
        If res = True Then
            jj = Shell("notepad.exe " & sDirectory & "173_19_1_WARN.TXT", AppWinStyle.NormalFocus)
        End If
    End Sub

    ''' <summary>
    ''' The end-of-period option is available only when the expected-date box holds exactly "0". For
    ''' example, typing "5" disables it, and its EnabledChanged handler then unchecks it.
    ''' </summary>
    Private Sub mskDAYS_BEFORE_D_OZHID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mskDAYS_BEFORE_D_OZHID.TextChanged
        If mskDAYS_BEFORE_D_OZHID.Text.Trim = "0" Then
            Me.chkPR_END_SAN_PERIOD.Enabled = True
            Me.Label40.Enabled = True
        Else
            Me.chkPR_END_SAN_PERIOD.Enabled = False
            Me.Label40.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unchecking on disable means pPR_END_SAN_PERIOD can be 1 only together with a day value of 0.
    ''' </summary>
    Private Sub chkPR_END_SAN_PERIOD_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_END_SAN_PERIOD.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not chkPR_END_SAN_PERIOD.Enabled Then
            chkPR_END_SAN_PERIOD.Checked = False
        End If
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Reloads the client list for the selected group, or for all groups (-1) when "&lt; все &gt;"
    ''' is chosen. Item 0 is "&lt; все &gt;", matching the offset used in ReadWARN.
    ''' </summary>
    Private Sub FillResidents()
        Dim GROUP_ID As Integer = -1

        If cmbGroups.SelectedIndex > 0 Then
            GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID")
        End If

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()

        ' A non-zero return empties the client list and disables its search button. An empty
        ' client box then makes Check refuse to run the query.
        If VK.Read_Residents(cmbResidents, DS_Residents, True, GROUP_ID) <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
            Exit Sub
        End If

        ' Raises cmbResidents_SelectedIndexChanged, which resets the PS list to "< все >".
        cmbResidents.SelectedIndex = 0
        btnFindResident.Enabled = True
    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(Me.cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub chk173_1_3_OSN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk173_1_3_OSN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chk173_1_3_PROC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk173_1_3_PROC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts Excel through late-bound COM to read its Version and rejects versions below 12. A
    ''' failure to create the object is reported as Excel not being installed. The instance is quit
    ''' in Finally on every path.
    ''' </summary>
    Private Function CheckExcel() As Boolean
        Dim xls As Object = Nothing
        Try
            xls = CreateObject("Excel.Application")

            If VK.StrToDouble(xls.Version.Trim) < 12 Then
                BCCAS.Message.Error("Для формирования данного файла на компьютере должен быть установлен Microsoft Excel версии 2007 и выше.", "")
                Return False
            End If
        Catch ex As Exception
            BCCAS.Message.Error("На компьютере не установлен Microsoft Excel.", ex, "")
            Return False
        Finally
            If xls IsNot Nothing Then
                xls.Quit()
                xls = Nothing
            End If
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Refreshes the grid, checks that Excel is usable, then builds one workbook per checked
    ''' article from the grid rows whose PUNKT matches.
    ''' </summary>
    Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click
        Me.btnExcel.Enabled = False
        Me.btnFilter.PerformClick()

        ' When the refresh finds no rows, FillGrid has already left this button disabled, so
        ' returning here before the Try is consistent.
        If grid.RowCount <= 0 Then Exit Sub


        Try
            btnExcel.Enabled = False
            Cursor.Current = Cursors.WaitCursor

            ' Leaving here inside the Try still runs Finally, which re-enables the button.
            If Not CheckExcel() Then Exit Sub

            ' Takes a copy of the bound table through its DefaultView. This requires the grid's
            ' DataSource to be a BindingSource over a DataTable; otherwise the cast throws and the
            ' Catch reports it.
            Dim dt As DataTable = DirectCast(DirectCast(grid.DataSource, BindingSource).DataSource, DataTable).DefaultView.ToTable()
            Dim rows() As DataRow = Nothing

            If Me.chk173_1_1.Checked Then
                ' Rows for article 24 part 4 go into the paragraph-1 workbook, as in
                ' btnDetails_Click.
                rows = dt.Select("PUNKT = '173-ФЗ статья 19 часть 1 пункт 1' OR PUNKT = '173-ФЗ статья 24 часть 4'")
                Print_WARN_173_19_1_Excel("173-ФЗ статья 19 часть 1 пункт 1", rows)
            End If

            If Me.chk173_1_2.Checked Then
                rows = dt.Select("PUNKT = '173-ФЗ статья 19 часть 1 пункт 2'")
                Print_WARN_173_19_1_Excel("173-ФЗ статья 19 часть 1 пункт 2", rows)
            End If

            If Me.chk173_1_3_OSN.Checked Then
                rows = dt.Select("PUNKT = '173-ФЗ статья 19 часть 1 пункт 3 (основной долг)'")
                Print_WARN_173_19_1_Excel("173-ФЗ статья 19 часть 1 пункт 3 (основной долг)", rows)
            End If

            If Me.chk173_1_3_PROC.Checked Then
                rows = dt.Select("PUNKT = '173-ФЗ статья 19 часть 1 пункт 3 (процентные платежи)'")
                Print_WARN_173_19_1_Excel("173-ФЗ статья 19 часть 1 пункт 3 (процентные платежи)", rows)
            End If

        Catch ex As Exception
            BCCAS.Message.Error("Ошибка при формировании файла MS Excel.", ex, Me.Text)
        Finally
            btnExcel.Enabled = True
            Cursor = Cursors.Default
            GC.Collect()
            GC.WaitForPendingFinalizers()
        End Try
    End Sub

    ''' <summary>
    ''' Callers pass one of the four article texts, which selects the template and file name. The
    ''' template bytes are written to a temp file, opened in Excel, and given the header values and
    ''' a single block of data, and the workbook is left open and visible for the user. Excel is
    ''' quit only when an error occurs.
    ''' </summary>
    Public Sub Print_WARN_173_19_1_Excel(ByVal sPunkt As String, ByVal rows() As DataRow)
        Dim fileName As String = ""
        Dim template() As Byte = Nothing
        Dim xls As Object

        Select Case UCase(sPunkt)
            Case "173-ФЗ СТАТЬЯ 19 ЧАСТЬ 1 ПУНКТ 1"
                fileName = "WARN_173_19_1_1.xlsx"
                template = My.Resources.Resources.WARN_173_19_1_1
            Case "173-ФЗ СТАТЬЯ 19 ЧАСТЬ 1 ПУНКТ 2"
                fileName = "WARN_173_19_1_2.xlsx"
                template = My.Resources.Resources.WARN_173_19_1_2
            Case "173-ФЗ СТАТЬЯ 19 ЧАСТЬ 1 ПУНКТ 3 (ОСНОВНОЙ ДОЛГ)"
                fileName = "WARN_173_19_1_3_OSN.xlsx"
                template = My.Resources.Resources.WARN_173_19_1_3_OSN
            Case "173-ФЗ СТАТЬЯ 19 ЧАСТЬ 1 ПУНКТ 3 (ПРОЦЕНТНЫЕ ПЛАТЕЖИ)"
                fileName = "WARN_173_19_1_3_PROC.xlsx"
                template = My.Resources.Resources.WARN_173_19_1_3_PROC
        End Select

        xls = Nothing
        Try
            ' The temp name joins the template name, the bank REGNB with "/" replaced by "_" (so
            ' "1234/5" becomes "1234_5") and a timestamp, which keeps repeated exports from
            ' colliding.
            Dim tempFile As String = BCCAS.SpecialDirectory.CreateTempFile(IO.Path.GetFileNameWithoutExtension(fileName) & "_" & BCCAS.Current.Bank.REGNB.Replace("/", "_") & "_" & Format(Now, "yyyyMMddHHmmss") & ".xlsx")
            My.Computer.FileSystem.WriteAllBytes(tempFile, template, False)

            xls = CreateObject("Excel.Application")
            xls.Workbooks.Open(tempFile)

            Dim sheet As Object
            Dim descr As String

            sheet = xls.Workbooks(1).WorkSheets(1)
            sheet.Range("REPORT_DATE").Value = Format(Common.gBaseDate, "dd.MM.yyyy")

            descr = ""
            ' Describes the day range that was used: 10 and 30 give "... от 10 до 30", while only
            ' 30 gives "... до 30"; with neither set, DESCR_1 is left empty.
            If pDAYS_BEFORE_S > 0 Or pDAYS_BEFORE_PO > 0 Then
                descr = "Количество дней до предполагаемой даты выявления нарушения"
                If pDAYS_BEFORE_S > 0 Then
                    descr = descr & " от " & pDAYS_BEFORE_S.ToString
                End If
                If pDAYS_BEFORE_PO > 0 Then
                    descr = descr & " до " & pDAYS_BEFORE_PO.ToString
                End If
            End If
            sheet.Range("DESCR_1").Value = descr
            ' 0 and -1 both leave DESCR_2 empty, so "0 days" is not described.
            sheet.Range("DESCR_2").Value = If(pDAYS_BEFORE_D_OZHID > 0, "Осталось дней до наступления ожидаемого срока не более " & pDAYS_BEFORE_D_OZHID.ToString, "")

            If rows.Length = 0 Then
                ' With no rows, the template's first data row, two rows below the NAMER header, is
                ' cleared.
                sheet.Rows(sheet.Range("NAMER").Row + 2).ClearContents()
            Else
                Dim columns As New Dictionary(Of String, Integer)
                ' Each field maps to its template column minus one, a zero-based offset into data.
                ' For example, if NAMER sits in column C (3), it is stored at index 2, so writing
                ' from column A lands it back in C.
                columns.Add("NAMER", CInt(sheet.Range("NAMER").Column - 1))
                columns.Add("N_PS", CInt(sheet.Range("N_PS").Column - 1))
                columns.Add("D_OZHID", CInt(sheet.Range("D_OZHID").Column - 1))
                columns.Add("D_OZHID_WORK", CInt(sheet.Range("D_OZHID_WORK").Column - 1))
                columns.Add("KOD_VAL", CInt(sheet.Range("KOD_VAL").Column - 1))
                columns.Add("SUM_OZHID", CInt(sheet.Range("SUM_OZHID").Column - 1))
                columns.Add("SUM_IN", CInt(sheet.Range("SUM_IN").Column - 1))
                columns.Add("SUM_ISPOLNEN", CInt(sheet.Range("SUM_ISPOLNEN").Column - 1))
                columns.Add("SUM_VIOLATION", CInt(sheet.Range("SUM_VIOLATION").Column - 1))
                columns.Add("SUM_VIOLATION_A", CInt(sheet.Range("SUM_VIOLATION_A").Column - 1))
                columns.Add("D_END_SAN_PERIOD", CInt(sheet.Range("D_END_SAN_PERIOD").Column - 1))
                columns.Add("DAYS_BEFORE", CInt(sheet.Range("DAYS_BEFORE").Column - 1))
                ' Only the paragraph-2 template has a SUM_VOZV column.
                If UCase(sPunkt) = "173-ФЗ СТАТЬЯ 19 ЧАСТЬ 1 ПУНКТ 2" Then
                    columns.Add("SUM_VOZV", CInt(sheet.Range("SUM_VOZV").Column - 1))
                End If

                Dim row As DataRow
                ' VB upper bounds are inclusive, so the array has one spare row and column. The
                ' Resize below writes only rows.Length by columns.Count cells, so only offsets 0
                ' to columns.Count - 1 reach the sheet.
                Dim data(rows.Length, columns.Count) As Object

                For i As Integer = 0 To rows.Length - 1
                    row = rows(i)
                    For Each col As KeyValuePair(Of String, Integer) In columns
                        ' Date fields are written as dd.MM.yyyy text; an empty (DBNull) value
                        ' stays an empty string rather than being formatted.
                        If (New List(Of String) From {"D_OZHID", "D_OZHID_WORK", "D_END_SAN_PERIOD"}).Contains(col.Key) Then
                            data(i, col.Value) = If(row(col.Key).ToString.Length > 0, Format(row(col.Key), "dd.MM.yyyy"), "")
                        Else
                            ' Fields whose names contain "SUM" keep their raw values so that Excel
                            ' receives numbers; all other fields are written as text.
                            data(i, col.Value) = If(col.Key.IndexOf("SUM") > -1, row(col.Key), row(col.Key).ToString)
                        End If
                    Next
                Next

                ' Copies the formatting of the template's first data row down each mapped column.
                ' For 5 rows with the first data row at 8, rows 9 to 12 receive it.
                If rows.Length > 1 Then
                    Dim firstRow As Integer = sheet.Range("NAMER").Row + 2
                    Dim colName As String = ""
                    For Each col As KeyValuePair(Of String, Integer) In columns
                        ' col.Value + 1 turns the zero-based offset back into the one-based sheet
                        ' column number.
                        colName = VK.GetExcelColNameByColNumber(col.Value + 1)
                        sheet.Range(colName & firstRow.ToString).Select()
                        xls.Selection.Copy()
                        sheet.Range(colName & (firstRow + 1).ToString, colName & (rows.Length + firstRow - 1).ToString).Select()
                        xls.Selection.PasteSpecial(Paste:=-4122, Operation:=-4142, SkipBlanks:=False, Transpose:=False)
                    Next
                End If

                ' Writes all values in one assignment of the 2-D array, anchored at column A of
                ' the first data row.
                sheet.Range("A" & (sheet.Range("NAMER").Row + 2).ToString).Resize(rows.Length, columns.Count).Value = data
            End If

            ' Selecting a single cell and clearing CutCopyMode ends the copy state left by the
            ' formatting loop before the workbook is shown.
            sheet.Range("REPORT_DATE").Select()
            xls.CutCopyMode = False
            xls.Visible = True
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка при формировании файла Excel отчёта ""Предупреждение нарушений - 173 ФЗ статья 19 часть 1 и статья 24 часть 4" & sPunkt & """: " & ex.ToString, "")
            If xls IsNot Nothing Then
                xls.Quit()
                xls = Nothing
            End If
        End Try

        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    ''' <summary>
    ''' Opens the PS summary report for the selected grid row. The contract or credit variant is
    ''' chosen from the result of VK.IsNumberPSKontract on the N_PS text.
    ''' </summary>
    Private Sub btnUK_REPORT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUK_REPORT.Click
        Dim PS_ID As Integer
        Dim RESIDENT_ID As Integer
        Dim frm As FrmReportViewer
        Dim sN_PS As String

        If grid.CurrentRow Is Nothing Then Exit Sub

        ' The trimmed cell texts are converted implicitly to Integer, so these columns must hold
        ' numeric text.
        RESIDENT_ID = grid.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString.Trim
        PS_ID = grid.CurrentRow.Cells("PS_ID").FormattedValue.ToString.Trim
        sN_PS = grid.CurrentRow.Cells("N_PS").FormattedValue.ToString.Trim

        frm = New FrmReportViewer
        frm.Owner = Me
        frm.Text = " Основная информация по УК"
        frm.Show()

        If VK.IsNumberPSKontract(sN_PS) Then
            FrmReportViewer.Print_UK_REPORT_CONTRACT(RESIDENT_ID, PS_ID)
        Else
            FrmReportViewer.Print_UK_REPORT_CREDIT(RESIDENT_ID, PS_ID)
        End If
    End Sub
End Class
