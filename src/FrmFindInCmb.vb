''' <summary>
''' Searches for an entry in a combo box passed in by the caller, either by a simple text search up
''' or down or, for bank clients, by a detailed multi-field search run through a stored procedure.
''' The buttons only set DialogResult (OK, Cancel, Retry, Abort). The caller then drives Find,
''' DetailsFindDown and DetailsFindUp, passing its combo box and two ByRef flags that come back
''' saying whether stepping to the next or previous match is possible. Found IDs, the cursor into
''' them and the combo's own ID list are shared state kept outside this class. Recently typed names
''' are kept as lists of up to ten entries, loaded from and saved to an INI file.
''' </summary>
Public Class FrmFindInCmb
    ''' <summary>
    ''' Snapshot of the resident criteria taken by SaveParamFind at the last search;
    ''' CheckChangeParamFind compares the live fields against it.
    ''' </summary>
    Private pNAMER As String
    Private pNAMER_S As String
    Private pINN As String
    Private pOKPO As String
    Private pKPP As String
    Private pOGRN As String
    Private pTELEX As String

    Private pN_KONTR As String
    Private pD_KONTR As String
    Private pN_DOPSOGL As String
    Private pD_DOPSOGL As String
    Private pKVALK As String
    Private pSUMK As String
    Private pD_END As String

    ''' <summary>
    ''' Set by the caller before showing the form: a custom window caption and the caption for the
    ''' downward search button. Load fills in a default button caption when this one is blank.
    ''' </summary>
    Public sHeader As String = ""
    Public sButtonFindText As String = ""

    Public Sub New()
        'Вызов обязательно метода для инициализации компонентов
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Selects which entity is searched; every Select Case in the form handles only "RESIDENT",
    ''' compared after Trim and ToUpper. It must be non-Nothing before Load, because DefButton's
    ''' simple-mode branch calls ClearFields, which trims it.
    ''' </summary>
    Public ObjectFind As String

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Abort tells the caller the user left without searching; when shown with ShowDialog,
        ' setting DialogResult is what returns control.
        Me.DialogResult = DialogResult.Abort
        Me.Close()
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        ' Detailed search: Retry is returned only when at least one criterion is filled, so the
        ' caller never runs FindResident with every parameter sent as DBNull.
        Select Case ObjectFind.Trim.ToUpper
            Case "RESIDENT"
                If cmbNAMER.Text.Trim.Length = 0 And _
                    cmbNAMER_S.Text.Trim.Length = 0 And _
                    tbINN.Text.Trim.Length = 0 And _
                    tbOKPO.Text.Trim.Length = 0 And _
                    tbKPP.Text.Trim.Length = 0 And _
                    tbOGRN.Text.Trim.Length = 0 And _
                    tbTELEX.Text.Trim.Length = 0 Then
                    MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, Me.Text)
                    cmbNAMER.Focus()
                    Exit Sub
                End If
                Me.DialogResult = DialogResult.Retry
        End Select
    End Sub

    Private Sub btnFindDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDown.Click
        ' Simple search needs text; in detailed mode the check is skipped because the text box is
        ' cleared and disabled there. OK means search downward, Cancel (below) upward.
        If tbFindText.Text.Trim.Length = 0 And ChkDetailFind.Checked = False Then
            MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, Me.Text)
            tbFindText.Focus()
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnFindUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindUp.Click
        If tbFindText.Text.Trim.Length = 0 And ChkDetailFind.Checked = False Then
            MsgBox("Контекст поиска не указан.", MsgBoxStyle.Information, Me.Text)
            tbFindText.Focus()
            Exit Sub
        End If
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Switches the layout between compact simple search and expanded detailed search. In detailed
    ''' mode the case-sensitivity box is forced off, the resident panel is shown below the simple
    ''' controls, and the step buttons become next/previous. In simple mode the detail fields are
    ''' cleared so stale criteria are not reused.
    ''' </summary>
    Private Sub DefButton()
        If ChkDetailFind.Checked Then
            ChangeSizeWindow("Max")
            ChkRegistr.Checked = False
            ChkRegistr.Enabled = False

            btnFind.Enabled = True
            btnFind.Visible = True

            btnFindDown.Text = "Следующий"
            btnFindUp.Text = "Предыдущий"

            GroupBox1.Enabled = False
            tbFindText.Text = ""
            Select Case ObjectFind.Trim.ToUpper
                Case "RESIDENT"
                    PanelFindResident.Visible = True
                    PanelFindResident.Location = New Point(8, 128)
            End Select
        Else
            ChangeSizeWindow("Min")
            ClearFields()

            ChkRegistr.Enabled = True

            btnFind.Enabled = False
            btnFind.Visible = False

            ' Relies on Load having set sButtonFindText, either to the caller's text or to the
            ' default, before the first DefButton call.
            btnFindDown.Text = sButtonFindText
            btnFindDown.Enabled = True

            btnFindUp.Text = "Найти выше"
            btnFindUp.Enabled = True

            GroupBox1.Enabled = True
            PanelFindResident.Visible = False
            PanelFindDOGOVOR.Visible = False
        End If
    End Sub

    Private Sub ChkDetailFind_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDetailFind.CheckedChanged
        ' DefButton runs first and re-enables both step buttons in simple mode; the lines below
        ' then override that. In detailed mode stepping stays disabled until a search produces
        ' results, and the remembered names are loaded into the combo lists.
        Call DefButton()
        If ChkDetailFind.Checked Then
            btnFindDown.Enabled = False
            btnFindUp.Enabled = False
            Select Case ObjectFind.Trim.ToUpper
                Case "RESIDENT"
                    FillResidents()
            End Select
        Else
            btnFindDown.Enabled = True
            btnFindUp.Enabled = True
        End If
    End Sub

    Private Sub ClearFields()
        ' Only the resident fields are reset; assigning the combo Text does not touch its Items,
        ' so the remembered names survive.
        Select Case ObjectFind.Trim.ToUpper
            Case "RESIDENT"
                cmbNAMER.Text = ""
                cmbNAMER_S.Text = ""

                tbINN.Text = ""
                tbOKPO.Text = ""
                tbKPP.Text = ""
                tbOGRN.Text = ""
                tbTELEX.Text = ""
        End Select
    End Sub

    Private Sub ChangeSizeWindow(ByVal Size As String)
        ' Both sides are upper-cased, so "min", "Min" and "MIN" all match; any other value leaves
        ' the size unchanged. Width stays 408 in both modes and only the height changes.
        Select Case Size.ToUpper
            Case "Min".ToUpper
                Me.ClientSize = New System.Drawing.Size(408, 135)
            Case "Max".ToUpper
                Me.ClientSize = New System.Drawing.Size(408, 350)
        End Select
    End Sub

    Private Sub FrmFindInCmb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If sHeader.Trim.Length > 0 Then
            Me.Text = sHeader
        End If

        ' The default caption is stored back into sButtonFindText rather than only shown, because
        ' DefButton restores btnFindDown from this field each time detailed mode is turned off.
        If sButtonFindText.Trim.Length > 0 Then
            btnFindDown.Text = sButtonFindText
        Else
            sButtonFindText = "Найти ниже"
        End If
        Call DefButton()
    End Sub

    ''' <summary>
    ''' Keeps a most-recent-first list of at most ten names. Text already present (FindStringExact,
    ''' which ignores case) leaves the list unchanged. Otherwise every item shifts down one slot and
    ''' the new text goes first. Example: items A,B and text C: a blank slot is added (A,B,""), the
    ''' shift gives A,A,B, and slot 0 becomes C, giving C,A,B. With ten items no slot is added, so
    ''' the last one drops off.
    ''' </summary>
    Private Sub AddResidentForFind(ByRef cmbNAME As ComboBox)
        If cmbNAME.Text.Trim.Length > 0 Then
            If cmbNAME.Items.Count > 0 Then
                If cmbNAME.FindStringExact(cmbNAME.Text.Trim) < 0 Then
                    If cmbNAME.Items.Count < 10 Then cmbNAME.Items.Add("")
                    For i As Integer = cmbNAME.Items.Count - 1 To 1 Step -1
                        cmbNAME.Items(i) = cmbNAME.Items(i - 1)
                    Next
                    cmbNAME.Items(0) = cmbNAME.Text.Trim
                End If
            Else
                cmbNAME.Items.Add(cmbNAME.Text.Trim)
            End If
        End If
    End Sub

    Private Sub FillResidents()
        Dim SS As String, i As Integer
        SS = ""
        cmbNAMER.Items.Clear()
        ' Keys are numbered 1 to 10, and reading stops at the first empty value, so the list is
        ' read as a contiguous run from key 1.
        For i = 1 To 10
            Try
                SS = INIFILES.GetPrivateIni(gAppName, "NameResidentForCmbFind" & i.ToString.Trim, gBCCASSETFileName)
            Catch ex As Exception
            End Try
            If SS.Length = 0 Then Exit For
            cmbNAMER.Items.Add(SS.Trim)
        Next

        cmbNAMER_S.Items.Clear()
        For i = 1 To 10
            Try
                SS = INIFILES.GetPrivateIni(gAppName, "Name_SResidentForCmbFind" & i.ToString.Trim, gBCCASSETFileName)
            Catch ex As Exception
            End Try
            If SS.Length = 0 Then Exit For
            cmbNAMER_S.Items.Add(SS.Trim)
        Next
    End Sub

    Private Sub FrmFindInCmb_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        ' Item position i is written to key i+1, matching the numbering FillResidents reads.
        ' Saving on Deactivate stores the lists whenever the dialog loses focus, including when it
        ' closes.
        For i As Integer = 0 To cmbNAMER.Items.Count - 1
            INIFILES.SetPrivateIni(gAppName, "NameResidentForCmbFind" & (i + 1).ToString.Trim, cmbNAMER.Items(i).ToString.Trim, gBCCASSETFileName)
        Next
        For i As Integer = 0 To cmbNAMER_S.Items.Count - 1
            INIFILES.SetPrivateIni(gAppName, "Name_SResidentForCmbFind" & (i + 1).ToString.Trim, cmbNAMER_S.Items(i).ToString.Trim, gBCCASSETFileName)
        Next
    End Sub

    ''' <summary>
    ''' Entry point for the caller after a Retry result; the ByRef flags come back telling the
    ''' caller whether next and previous may be enabled.
    ''' </summary>
    Public Sub Find(ByRef MyCmb As Object, ByRef btnDownEnable As Boolean, ByRef btnUpEnable As Boolean)
        Select Case ObjectFind.Trim.ToUpper
            Case "RESIDENT"
                FindResident(MyCmb, btnDownEnable, btnUpEnable)
        End Select
    End Sub

    Private Sub FindResident(ByRef MyCmb As Object, ByRef btnDownEnable As Boolean, ByRef btnUpEnable As Boolean)
        Dim myds As New DataSet
        Dim i As Integer
        ' Resets the cursor and result list first, so a failed or empty search leaves no earlier
        ' results to step through.
        intCurFindINDX = 0
        ReDim aFindRESIDENT_ID(0)
        btnDownEnable = False
        btnUpEnable = False
        If cmbNAMER.Text.Trim.Length > 0 Then
            AddResidentForFind(cmbNAMER)
        End If
        If cmbNAMER_S.Text.Trim.Length > 0 Then
            AddResidentForFind(cmbNAMER_S)
        End If
        ' Snapshot taken before the query, so any later edit to a criterion disables stepping
        ' through these results.
        SaveParamFind()
        Try
            Dim SQL As String = "EXECUTE RESIDENTS_FIND " + _
                    "@BANK_ID       = @BANK_ID, " + _
                    "@INN	        = @INN," + _
                    " @NAMER	        = @NAMER," + _
                    " @NAMER_S       = @NAMER_S," + _
                    " @OGRN          = @OGRN," + _
                    " @KPP           = @KPP," + _
                    " @OKPOR         = @OKPOR," + _
                    " @TELEX         = @TELEX," + _
                    " @NSET          = @NSET "

            Dim DA As New SqlClient.SqlDataAdapter(SQL, gConString)
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' Blank fields are sent as DBNull rather than empty strings; gUserNSet & "" turns a
            ' Nothing value into an empty string.
            DA.SelectCommand.Parameters.AddWithValue("@INN", IIf(Len(Trim(tbINN.Text)) = 0, DBNull.Value, Trim(tbINN.Text)))
            DA.SelectCommand.Parameters.AddWithValue("@NAMER", IIf(Len(Trim(cmbNAMER.Text)) = 0, DBNull.Value, Trim(cmbNAMER.Text)))
            DA.SelectCommand.Parameters.AddWithValue("@NAMER_S", IIf(Len(Trim(cmbNAMER_S.Text)) = 0, DBNull.Value, Trim(cmbNAMER_S.Text)))
            DA.SelectCommand.Parameters.AddWithValue("@OGRN", IIf(Len(Trim(tbOGRN.Text)) = 0, DBNull.Value, Trim(tbOGRN.Text)))
            DA.SelectCommand.Parameters.AddWithValue("@KPP", IIf(Len(Trim(tbKPP.Text)) = 0, DBNull.Value, Trim(tbKPP.Text)))
            DA.SelectCommand.Parameters.AddWithValue("@OKPOR", IIf(Len(Trim(tbOKPO.Text)) = 0, DBNull.Value, Trim(tbOKPO.Text)))
            DA.SelectCommand.Parameters.AddWithValue("@TELEX", IIf(Len(Trim(tbTELEX.Text)) = 0, DBNull.Value, Trim(tbTELEX.Text)))
            DA.SelectCommand.Parameters.AddWithValue("@NSET", gUserNSet & "")
            DA.Fill(myds)
            If myds.Tables(0).Rows.Count = 0 Then
                MsgBox("Клиент Банка не найден. Проверьте контекст поиска.", MsgBoxStyle.Information, Me.Text)
                cmbNAMER.Focus()
                Exit Sub
            End If
            ' Copies the RESIDENT_ID column in row order into the shared result array, which is
            ' then narrowed by ReFindID to IDs the caller's combo actually contains.
            ReDim aFindRESIDENT_ID(0)
            For i = 0 To myds.Tables(0).Rows.Count - 1
                ReDim Preserve aFindRESIDENT_ID(i)
                aFindRESIDENT_ID(i) = myds.Tables(0).Rows(i).Item("RESIDENT_ID")
            Next
            If aFindRESIDENT_ID.Length > 0 Then
                ReFindID()
            End If
        Catch ex As Exception
            MsgError("Ошибка при поиске Клиента Банка." & vbCrLf & ex.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try
        ' With more than one match the cursor starts at 0, so only Next makes sense; Previous
        ' stays off. For example, 3 matches give down enabled and up disabled.
        Select Case aFindRESIDENT_ID.Length
            Case 0
                btnDownEnable = False
                btnUpEnable = False
            Case 1
                btnDownEnable = False
                btnUpEnable = False
            Case Is > 1
                btnDownEnable = True
                btnUpEnable = False
        End Select
        ' Shows the first match at once; the "DOWN" direction lets ChangeResidentInComboBox skip
        ' forward if that ID is not in the combo.
        If aFindRESIDENT_ID.Length > 0 And aCmbRESIDENT_ID.Length > 0 Then
            intCurFindINDX = 0
            ChangeResidentInComboBox(aFindRESIDENT_ID(0), MyCmb, "DOWN", btnDownEnable, btnUpEnable)
        End If
    End Sub

    ''' <summary>
    ''' Keeps only the found IDs that also appear in aCmbRESIDENT_ID, in search order. Example:
    ''' found 7,3,9 and combo IDs 3,9,5 give 3,9. If none match, the array is left as a single
    ''' element holding 0.
    ''' </summary>
    Private Sub ReFindID()
        Dim intI, intK As Integer
        Dim intFind As Integer = -1
        Dim aFindID() As Integer
        ReDim aFindID(0)

        For intI = 0 To aFindRESIDENT_ID.Length - 1
            ReDim Preserve aFindID(intI)

            aFindID(intI) = aFindRESIDENT_ID(intI)
        Next
        ReDim aFindRESIDENT_ID(0)
        For intI = 0 To aFindID.Length - 1
            For intK = 0 To aCmbRESIDENT_ID.Length - 1
                If aCmbRESIDENT_ID(intK) = aFindID(intI) Then
                    intFind = intFind + 1
                    ReDim Preserve aFindRESIDENT_ID(intFind)
                    aFindRESIDENT_ID(intFind) = aFindID(intI)
                    Exit For
                End If
            Next
        Next
        ReDim aFindID(0)
    End Sub

    ''' <summary>
    ''' Looks up the ID's position i in aCmbRESIDENT_ID and selects that combo row. When the ID is
    ''' absent, it moves one match further in the given direction if that direction is still
    ''' enabled, and otherwise reports that nothing was found. MyCmb is late-bound, so any control
    ''' with Items and SelectedIndex works.
    ''' </summary>
    Private Sub ChangeResidentInComboBox(ByVal RESIDENT_ID As Integer, ByRef MyCmb As Object, ByRef DirectionFind As String, ByRef btnDownEnable As Boolean, ByRef btnUpEnable As Boolean)
        Dim bProzrac As Boolean = False
        Dim i As Integer

        For i = 0 To aCmbRESIDENT_ID.Length - 1
            If aCmbRESIDENT_ID(i) = RESIDENT_ID Then
                bProzrac = True
                Exit For
            End If
        Next
        If bProzrac Then
            If MyCmb.Items.Count > 0 Then
                ' aCmbRESIDENT_ID lists only the real entries, so a leading placeholder ("< все
                ' >", "< выбор клиента Банка >" or blank) shifts every row by one. Example: the ID
                ' at i=2 with "< все >" first gives SelectedIndex 3.
                If MyCmb.Items.Item(0).ToString.Trim = "< все >" Or MyCmb.Items.Item(0).ToString.Trim = "< выбор клиента Банка >" Or MyCmb.Items.Item(0).ToString.Trim = "" Then
                    MyCmb.SelectedIndex = i + 1
                Else
                    MyCmb.SelectedIndex = i
                End If
            End If
        Else
            Select Case DirectionFind.ToUpper
                Case "DOWN"
                    ' Recursion through DetailsFindDown/Up moves the cursor and ends at the first
                    ' or last result, where the flag turns off.
                    If btnDownEnable Then
                        DetailsFindDown(MyCmb, btnDownEnable, btnUpEnable)
                    Else
                        MsgBox("Информация не найдена." & vbCrLf & "Проверьте контекст и направление поиска.", MsgBoxStyle.Information, Me.Text)
                    End If
                Case "UP"
                    If btnUpEnable Then
                        DetailsFindUp(MyCmb, btnDownEnable, btnUpEnable)
                    Else
                        MsgBox("Информация не найдена." & vbCrLf & "Проверьте контекст и направление поиска.", MsgBoxStyle.Information, Me.Text)
                    End If
            End Select
        End If
    End Sub

    Public Sub DetailsFindDown(ByRef MyCmb As Object, ByRef btnDownEnable As Boolean, ByRef btnUpEnable As Boolean)
        ' The cursor is advanced and then clamped to the last index. Reaching it disables Next,
        ' and any multi-result list re-enables Previous. Example: 3 results with the cursor at 1
        ' moves it to 2, turning down off and up on.
        intCurFindINDX = intCurFindINDX + 1
        Select Case ObjectFind.Trim.ToUpper
            Case "RESIDENT"
                If intCurFindINDX > aFindRESIDENT_ID.Length - 1 Then
                    intCurFindINDX = aFindRESIDENT_ID.Length - 1
                End If
                If intCurFindINDX = aFindRESIDENT_ID.Length - 1 Then
                    btnDownEnable = False
                End If
                If aFindRESIDENT_ID.Length > 1 Then
                    btnUpEnable = True
                End If
                ChangeResidentInComboBox(aFindRESIDENT_ID(intCurFindINDX), MyCmb, "DOWN", btnDownEnable, btnUpEnable)
        End Select
    End Sub

    Public Sub DetailsFindUp(ByRef MyCmb As Object, ByRef btnDownEnable As Boolean, ByRef btnUpEnable As Boolean)
        ' Mirror of DetailsFindDown: the cursor is clamped at 0, Previous is disabled there, and
        ' Next is re-enabled when there is more than one result.
        intCurFindINDX = intCurFindINDX - 1
        If intCurFindINDX < 0 Then
            intCurFindINDX = 0
        End If
        If intCurFindINDX = 0 Then
            btnUpEnable = False
        End If
        Select Case ObjectFind.Trim.ToUpper
            Case "RESIDENT"
                If aFindRESIDENT_ID.Length > 1 Then
                    btnDownEnable = True
                End If
                ChangeResidentInComboBox(aFindRESIDENT_ID(intCurFindINDX), MyCmb, "UP", btnDownEnable, btnUpEnable)
        End Select
    End Sub

    ''' <summary>
    ''' Any difference from the last-search snapshot disables stepping, so Next/Previous cannot walk
    ''' results that no longer match the typed criteria. This method never re-enables them.
    ''' </summary>
    Private Sub CheckChangeParamFind()
        Select Case ObjectFind.Trim.ToUpper
            Case "RESIDENT"
                If pNAMER <> cmbNAMER.Text Or _
                    pNAMER_S <> cmbNAMER_S.Text Or _
                    pINN <> tbINN.Text Or _
                    pOKPO <> tbOKPO.Text Or _
                    pKPP <> tbKPP.Text Or _
                    pOGRN <> tbOGRN.Text Or _
                    pTELEX <> tbTELEX.Text Then
                    btnFindDown.Enabled = False
                    btnFindUp.Enabled = False
                End If
        End Select
    End Sub

    Private Sub SaveParamFind()
        Select Case ObjectFind.Trim.ToUpper
            Case "RESIDENT"
                pNAMER = cmbNAMER.Text
                pNAMER_S = cmbNAMER_S.Text
                pINN = tbINN.Text
                pOKPO = tbOKPO.Text
                pKPP = tbKPP.Text
                pOGRN = tbOGRN.Text
                pTELEX = tbTELEX.Text
        End Select
    End Sub

    Private Sub cmbNAMER_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNAMER.TextChanged
        Call CheckChangeParamFind()
    End Sub

    Private Sub cmbNAMER_S_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNAMER_S.TextChanged
        Call CheckChangeParamFind()
    End Sub

    Private Sub tbTELEX_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTELEX.TextChanged
        Call CheckChangeParamFind()
    End Sub

    Private Sub cmbNAMER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNAMER.KeyDown
        ' Enter moves focus around the resident fields in a cycle: full name, short name, INN,
        ' OKPO, KPP, OGRN, telex, then back to full name.
        If e.KeyCode = Keys.Enter Then
            cmbNAMER_S.Focus()
        End If
    End Sub

    Private Sub tbINN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        ' The input is filtered before the change check, so the comparison sees the filtered text.
        Call FiltrInputNumber(tbINN)
        Call CheckChangeParamFind()
    End Sub

    Private Sub tbINN_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbINN.KeyPress
    End Sub

    Private Sub tbINN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbINN.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbOKPO.Focus()
        End If
    End Sub

    Private Sub tbOKPO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOKPO.TextChanged
        Call FiltrInputNumber(tbOKPO)
        Call CheckChangeParamFind()
    End Sub

    Private Sub tbOKPO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbOKPO.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbKPP.Focus()
        End If
    End Sub

    Private Sub tbKPP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKPP.TextChanged
        Call FiltrInputNumber(tbKPP)
        Call CheckChangeParamFind()
    End Sub

    Private Sub tbKPP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKPP.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbOGRN.Focus()
        End If
    End Sub

    Private Sub tbOGRN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOGRN.TextChanged
        Call FiltrInputNumber(tbOGRN)
        Call CheckChangeParamFind()
    End Sub

    Private Sub tbOGRN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbOGRN.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbTELEX.Focus()
        End If
    End Sub

    Private Sub cmbNAMER_S_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNAMER_S.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbINN.Focus()
        End If
    End Sub

    Private Sub tbTELEX_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTELEX.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbNAMER.Focus()
        End If
    End Sub

#Region "ПОИСК ДОГОВОРА"

    ''' <summary>
    ''' Enter cycles through the contract fields: number, date, supplement number, supplement date,
    ''' currency, sum, end date, then back to number.
    ''' </summary>
    Private Sub tbN_KONTR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
    Handles tbN_KONTR.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_KONTR.Focus()
        End If
    End Sub

    Private Sub tbD_KONTR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR.TextChanged
        ' Date fields are filtered while typing and reformatted on LostFocus, so the stored text
        ' stays in one date format.
        Call FiltrInputDate(tbD_KONTR)
        Call CheckChangeParamFind()
    End Sub

    Private Sub tbD_KONTR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR.LostFocus
        Call FormatInputDate(tbD_KONTR, True)
    End Sub

    Private Sub tbD_KONTR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_KONTR.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbN_DOPSOGL.Focus()
        End If
    End Sub

    Private Sub tbN_DOPSOGL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
    tbN_DOPSOGL.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_DOPSOGL.Focus()
        End If
    End Sub

    Private Sub tbD_DOPSOGL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL.TextChanged
        Call FiltrInputDate(tbD_DOPSOGL)
        Call CheckChangeParamFind()
    End Sub

    Private Sub tbD_DOPSOGL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL.LostFocus
        Call FormatInputDate(tbD_DOPSOGL, True)
    End Sub

    Private Sub tbD_DOPSOGL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_DOPSOGL.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbKVALK.Focus()
        End If
    End Sub

    Private Sub cmbKVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbSUMK.Focus()
        End If
    End Sub

    Private Sub tbSUMK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.TextChanged
        Call FiltrInputSum(tbSUMK)
        Call CheckChangeParamFind()
    End Sub

    Private Sub tbSUMK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.LostFocus
        ' The sum is reformatted when focus leaves the field, with 16 passed as the formatting
        ' parameter.
        Call FormatInputSum(tbSUMK, 16)
    End Sub

    Private Sub tbSUMK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbD_END.Focus()
        End If
    End Sub

    Private Sub tbD_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        Call FiltrInputDate(tbD_END)
        Call CheckChangeParamFind()
    End Sub

    Private Sub tbD_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        Call FormatInputDate(tbD_END, True)
    End Sub

    Private Sub tbD_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            tbN_KONTR.Focus()
        End If
    End Sub

    Private Sub tbN_KONTR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KONTR.TextChanged
        Call CheckChangeParamFind()
    End Sub

    Private Sub tbN_DOPSOGL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_DOPSOGL.TextChanged
        Call CheckChangeParamFind()
    End Sub

    Private Sub tbKVALK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKVALK.TextChanged
        Call CheckChangeParamFind()
    End Sub

#End Region

End Class
