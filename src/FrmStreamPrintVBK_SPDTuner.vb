''' <summary>
''' A settings dialog that lets the user build a file-name template for the document type picked in
''' cmbDoc, as an ordered checklist of parts, each with its own text box or format combo. Choosing a
''' type calls ReadTunerFileName to load that type's saved parts from the INI file, and falls back
''' to FillForm's defaults when nothing was loaded. Reordering, checking and editing parts all
''' rebuild the preview in tbFileName, through MakeFileName or through the ItemCheck handler's own
''' copy of that loop. Saving runs Check first, then SaveTunerFileName writes per-type keys and sets
''' the shared saveFlag_Update_OK. blnNeedDefEnabled stops the ItemCheck handler from reacting while
''' parts are swapped in code.
''' </summary>
Public Class FrmStreamPrintVBK_SPDTuner
    ''' <summary>
    ''' While False, the ItemCheck handler does nothing. The move handlers clear it because Click_Up
    ''' and Click_Down call SetItemChecked, which raises ItemCheck for a swap rather than a user
    ''' toggle. They restore it before MakeFileName rebuilds the preview. FillForm and
    ''' ReadTunerFileName leave it True, so their SetItemChecked calls do enable the matching
    ''' editors.
    ''' </summary>
    Private blnNeedDefEnabled As Boolean = True
    ''' <summary>
    ''' Shared, so it outlives the form. It is set True only after every INI write in
    ''' SaveTunerFileName has returned, and nothing in this class sets it back to False.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmTunerFileName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Every editor starts disabled. Only the parts that end up checked get their editor
        ' enabled, either by FillForm directly or by the ItemCheck handler during
        ' ReadTunerFileName.
        tbFreeText1.Enabled = False
        tbFreeText2.Enabled = False
        tbFreeText3.Enabled = False
        tbFreeText4.Enabled = False
        tbFreeText5.Enabled = False
        tbFreeText6.Enabled = False
        tbFreeText7.Enabled = False
        tbBaseNumber.Enabled = False
        tbUK.Enabled = False

        tbUID.Enabled = False

        cmbFormat_CurrentTime.Enabled = False
        cmbFormat_CurrentDate.Enabled = False

        ' Setting these indices raises SelectedIndexChanged, so MakeFileName already runs here,
        ' while the checklist is still empty.
        cmbFormat_CurrentTime.SelectedIndex = 0
        cmbFormat_CurrentDate.SelectedIndex = 1

        ChkListBox1.Items.Clear()

        cmbDoc.Items.Add("ВБК (Платеж)")
        cmbDoc.Items.Add("ВБК УК (1-4, 9)")
        cmbDoc.Items.Add("ВБК УК (5,6)")
        cmbDoc.Items.Add("I ВБК УК (1-4, 9)")
        cmbDoc.Items.Add("I ВБК УК (5, 6)")
        cmbDoc.Items.Add("СПД")
        cmbDoc.Items.Add("ВБК УК")

        ' Going from no selection to index 0 raises cmbDoc_SelectedIndexChanged, which loads the
        ' saved settings or the defaults. The test below only calls FillForm again if that left
        ' the list empty.
        cmbDoc.SelectedIndex = 0

        If ChkListBox1.Items.Count = 0 Then
            FillForm(cmbDoc.Text.Trim)
        End If
    End Sub
    ''' <summary>
    ''' Replaces the checklist with the default template: eleven parts, each added, selected and
    ''' checked in turn, plus a twelfth document-identifier part for two of the types. Only free
    ''' texts 1 and 3 depend on TypeDoc; the other free texts default to "_". For "СПД" the preview
    ''' becomes "SPD_UC_[Базовый идентификатор]_[УК]_", then the date, "_", the time, and
    ''' "[Идентификатор документа]".
    ''' </summary>
    Private Sub FillForm(ByVal TypeDoc As String)

        ChkListBox1.Items.Clear()

        ChkListBox1.Items.Add("Произвольный текст 1")
        ' The item is selected before it is checked because the ItemCheck handler picks the editor
        ' to enable from the selected item. Every block below repeats this order.
        ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
        tbFreeText1.Enabled = True
        ' Free text 1 gets one of four prefixes chosen by TypeDoc. A type not listed leaves the
        ' box with its current text.
        Select Case TypeDoc
            Case "ВБК (Платеж)", "ВБК УК (1-4, 9)", "ВБК УК (5,6)"
                tbFreeText1.Text = "VBK"
            Case "I ВБК УК (1-4, 9)", "I ВБК УК (5, 6)"
                tbFreeText1.Text = "IVBK "
            Case "СПД"
                tbFreeText1.Text = "SPD"
            Case "ВБК УК"
                tbFreeText1.Text = "VBKC"
        End Select
        ChkListBox1.Items.Add("Произвольный текст 2")
        ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
        tbFreeText2.Enabled = True
        tbFreeText2.Text = "_"
        ChkListBox1.Items.Add("Произвольный текст 3")
        ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
        tbFreeText3.Enabled = True
        ' Free text 3 is "DIO" only for the payment type, "UCD" for both "(5,6)" variants and "UC"
        ' for the other four types.
        Select Case TypeDoc
            Case "ВБК (Платеж)"
                tbFreeText3.Text = "DIO"
            Case "ВБК УК (1-4, 9)", "I ВБК УК (1-4, 9)", "СПД", "ВБК УК"
                tbFreeText3.Text = "UC"
            Case "ВБК УК (5,6)", "I ВБК УК (5, 6)"
                tbFreeText3.Text = "UCD"
        End Select
        ChkListBox1.Items.Add("Произвольный текст 4")
        ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
        tbFreeText4.Enabled = True
        tbFreeText4.Text = "_"

        ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")
        ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
        tbBaseNumber.Enabled = True

        ChkListBox1.Items.Add("Произвольный текст 5")
        ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
        tbFreeText5.Enabled = True
        tbFreeText5.Text = "_"

        ChkListBox1.Items.Add("№ УК")
        ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
        tbUK.Enabled = True

        ChkListBox1.Items.Add("Произвольный текст 6")
        ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
        tbFreeText6.Enabled = True
        tbFreeText6.Text = "_"

        ChkListBox1.Items.Add("Текущая дата")
        ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
        cmbFormat_CurrentDate.Enabled = True
        ' Index 1 matches the date format chosen in the Load handler, so a reset brings back the
        ' same default.
        cmbFormat_CurrentDate.SelectedIndex = 1

        ChkListBox1.Items.Add("Произвольный текст 7")
        ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
        tbFreeText7.Enabled = True
        tbFreeText7.Text = "_"

        ChkListBox1.Items.Add("Текущее время")
        ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
        cmbFormat_CurrentTime.Enabled = True
        cmbFormat_CurrentTime.SelectedIndex = 0
        '---
        If TypeDoc = "ВБК (Платеж)" Or TypeDoc = "СПД" Then
            ' Only "ВБК (Платеж)" and "СПД" get the document-identifier part. ReadTunerFileName
            ' checks for the same pair and adds the part to saved lists that lack it.
            ChkListBox1.Items.Add("Идентификатор документа")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbUID.Enabled = True
        End If
        '---
    End Sub


    ''' <summary>
    ''' Keeps swapping the selected part upward until btnUp turns off. Each Click_Up moves the
    ''' selection, and SetBtns, reached through SelectedIndexChanged, disables btnUp at index 0,
    ''' which ends the loop. From index 3 this makes three swaps.
    ''' </summary>
    Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
        blnNeedDefEnabled = False
        If Not ChkListBox1.SelectedIndex < 0 Then
            Do While btnUp.Enabled
                Click_Up()
            Loop
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        ' The flag is cleared only for the swap, so the check changes made by Click_Up don't count
        ' as user toggles. The full preview is then rebuilt once from the new order.
        blnNeedDefEnabled = False
        If Not ChkListBox1.SelectedIndex < 0 Then
            Click_Up()
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        ' Same pattern as btnUp_Click, moving one step down instead.
        blnNeedDefEnabled = False
        If Not ChkListBox1.SelectedIndex < 0 Then
            Click_Down()
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub BtnDownEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click
        blnNeedDefEnabled = False
        If Not ChkListBox1.SelectedIndex < 0 Then
            ' Ends once SetBtns disables btnDown, which happens when the selection reaches the
            ' last index.
            Do While btnDown.Enabled
                Click_Down()
            Loop
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Swaps the selected part with the one above it, carrying each part's check state with it, and
    ''' moves the selection so it stays on the same part. Needs SelectedIndex of at least 1; SetBtns
    ''' keeps the up buttons disabled at index 0.
    ''' </summary>
    Private Sub Click_Up()
        Dim Item As String = ""
        Dim Checked As Boolean = False

        Item = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        ' Unchecked is 0, so both Checked and Indeterminate are read as checked here.
        Checked = (ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex) <> 0)

        ' The selected part is saved first, the part above is copied into its slot, then the saved
        ' part goes into the upper slot. Without the saved copies, one of the two parts would be
        ' lost.
        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex - 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, (ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1) <> 0))

        ChkListBox1.Items(ChkListBox1.SelectedIndex - 1) = Item
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, Checked)

        ' The selection change raises SelectedIndexChanged and SetBtns, which refreshes the
        ' buttons that the BtnUpBegin loop tests.
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1
        ChkListBox1.Focus()

    End Sub

    ''' <summary>
    ''' Mirror of Click_Up: swaps with the part below, so SelectedIndex must be below Count - 1.
    ''' SetBtns disables the down buttons on the last part.
    ''' </summary>
    Private Sub Click_Down()
        Dim Item As String = ""
        Dim Checked As Boolean = False

        Item = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        Checked = (ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex) <> 0)

        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex + 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, (ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1) <> 0))

        ChkListBox1.Items(ChkListBox1.SelectedIndex + 1) = Item
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, Checked)

        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1
        ChkListBox1.Focus()

    End Sub

    ''' <summary>
    ''' Turns all four move buttons off, turns them on again only when a part is selected, then
    ''' turns off the up pair at the first index and the down pair at the last. With one part
    ''' selected, all four stay off. With twelve parts and index 11, only the up pair is on.
    ''' </summary>
    Private Sub SetBtns()
        btnUp.Enabled = False
        BtnUpBegin.Enabled = False
        btnDown.Enabled = False
        BtnDownEnd.Enabled = False
        If ChkListBox1.Items.Count > 0 Then
            If Not ChkListBox1.SelectedIndex < 0 Then
                btnUp.Enabled = True
                BtnUpBegin.Enabled = True
                btnDown.Enabled = True
                BtnDownEnd.Enabled = True
            End If

            If ChkListBox1.SelectedIndex = 0 Then
                btnUp.Enabled = False
                BtnUpBegin.Enabled = False
            End If

            If ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1 Then
                btnDown.Enabled = False
                BtnDownEnd.Enabled = False
            End If
        End If
    End Sub

    Private Sub ChkListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkListBox1.SelectedIndexChanged
        SetBtns()
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the new check state is stored, so the loop below can't read the
    ''' changing part's new state from the list. It takes e.NewValue for that part instead. The part
    ''' being changed is taken to be the selected one, which is why code that checks parts selects
    ''' each one first.
    ''' </summary>
    Private Sub ChkListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
        If blnNeedDefEnabled Then
            Dim item As String = ""
            Dim blnVisible As Boolean = False
            Dim blnChkItem As Boolean = False
            Dim iCurItem As Integer = 0

            ' Needs a selection; this is the part whose editor is switched on or off below.
            item = ChkListBox1.Items(ChkListBox1.SelectedIndex)

            ' Only Checked enables the editor; Unchecked and Indeterminate disable it.
            If e.NewValue = CheckState.Checked Then
                blnVisible = True
            Else
                blnVisible = False
            End If

            ' A part name that matches no case changes no editor but still takes part in the
            ' rebuild below.
            Select Case item
                Case "Произвольный текст 1"
                    tbFreeText1.Enabled = blnVisible

                Case "Произвольный текст 2"
                    tbFreeText2.Enabled = blnVisible

                Case "Произвольный текст 3"
                    tbFreeText3.Enabled = blnVisible

                Case "Произвольный текст 4"
                    tbFreeText4.Enabled = blnVisible

                Case "Произвольный текст 5"
                    tbFreeText5.Enabled = blnVisible

                Case "Произвольный текст 6"
                    tbFreeText6.Enabled = blnVisible

                Case "Произвольный текст 7"
                    tbFreeText7.Enabled = blnVisible

                Case "Базовый идентификатор Клиента Банка"
                    tbBaseNumber.Enabled = blnVisible

                Case "№ УК"
                    tbUK.Enabled = blnVisible

                Case "Текущая дата"
                    cmbFormat_CurrentDate.Enabled = blnVisible

                Case "Текущее время"
                    cmbFormat_CurrentTime.Enabled = blnVisible
                Case "Идентификатор документа"
                    tbUID.Enabled = blnVisible
            End Select

            'Обновим наименование файла
            tbFileName.Text = ""
            ' Same rebuild as in MakeFileName, except that the selected part's state comes from
            ' e.NewValue, not from the list.
            For iCurItem = 0 To ChkListBox1.Items.Count - 1
                blnChkItem = (ChkListBox1.GetItemCheckState(iCurItem) <> 0)

                If iCurItem = ChkListBox1.SelectedIndex Then
                    'Сейчас изменились настройки по отношения к выделенному пункту
                    If e.NewValue = CheckState.Checked Then
                        blnChkItem = True
                    Else
                        blnChkItem = False
                    End If
                Else
                    'Остальные уже на нужной позиции и их не надо трогать
                End If


                If blnChkItem Then
                    item = ChkListBox1.Items(iCurItem)

                    Select Case item
                        Case "Базовый идентификатор Клиента Банка"
                            tbFileName.Text = tbFileName.Text & "[Базовый идентификатор]"

                        Case "№ УК"
                            tbFileName.Text = tbFileName.Text & "[УК]"

                        Case "Текущая дата"
                            ' Date formats are chosen by combo index 0 to 7; any other index adds
                            ' nothing. Now is read at build time, so the preview shows the current
                            ' moment, not a stored one.
                            Select Case cmbFormat_CurrentDate.SelectedIndex
                                Case 0
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYY_MM_DD(Now)
                                Case 1
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForDD_MM_YYYY(Now)
                                Case 2
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYYMMDD(Now)
                                Case 3
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForDDMMYYYY(Now)
                                Case 4
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                                Case 5
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                                Case 6
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYYMMDDHHMMSS(Now)
                                Case 7
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForDDMMYYYYHHMMSS(Now)
                            End Select

                        Case "Текущее время"
                            ' Time formats use indices 0 to 3; any other index adds nothing.
                            Select Case cmbFormat_CurrentTime.SelectedIndex
                                Case 0
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForHH_MM(Now)
                                Case 1
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForHHMM(Now)
                                Case 2
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForHH_MM_SS(Now)
                                Case 3
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForHHMMSS(Now)
                            End Select

                        Case "Идентификатор документа"
                            tbFileName.Text = tbFileName.Text & "[Идентификатор документа]"
                        Case "Произвольный текст 1"
                            tbFileName.Text = tbFileName.Text & tbFreeText1.Text
                        Case "Произвольный текст 2"
                            tbFileName.Text = tbFileName.Text & tbFreeText2.Text
                        Case "Произвольный текст 3"
                            tbFileName.Text = tbFileName.Text & tbFreeText3.Text
                        Case "Произвольный текст 4"
                            tbFileName.Text = tbFileName.Text & tbFreeText4.Text
                        Case "Произвольный текст 5"
                            tbFileName.Text = tbFileName.Text & tbFreeText5.Text
                        Case "Произвольный текст 6"
                            tbFileName.Text = tbFileName.Text & tbFreeText6.Text
                        Case "Произвольный текст 7"
                            tbFileName.Text = tbFileName.Text & tbFreeText7.Text
                    End Select
                End If
            Next

            ' Repaints the preview right away, while the check event is still being handled.
            tbFileName.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the preview from scratch, walking the parts in list order and appending each
    ''' checked one. Base identifier, УК and document identifier are added as fixed bracketed
    ''' placeholders, free texts as their box text, and date and time as Now in the chosen format.
    ''' With checked parts Free text 1 "VBK", Free text 2 "_" and "№ УК", the result is "VBK_[УК]".
    ''' </summary>
    Private Sub MakeFileName()
        Dim iCurItem As Integer = 0
        Dim item As String = ""

        'Обновим наименование файла
        tbFileName.Text = ""
        For iCurItem = 0 To ChkListBox1.Items.Count - 1
            ' The CheckState value is converted to Boolean, so any non-zero state, Checked or
            ' Indeterminate, adds the part.
            If ChkListBox1.GetItemCheckState(iCurItem) Then
                item = ChkListBox1.Items(iCurItem)

                Select Case item
                    Case "Базовый идентификатор Клиента Банка"
                        tbFileName.Text = tbFileName.Text & "[Базовый идентификатор]"

                    Case "№ УК"
                        tbFileName.Text = tbFileName.Text & "[УК]"

                    Case "Текущая дата"
                        ' Uses the same index-to-format mapping as the ItemCheck handler; the two
                        ' must be kept in step.
                        Select Case cmbFormat_CurrentDate.SelectedIndex
                            Case 0
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYY_MM_DD(Now)
                            Case 1
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForDD_MM_YYYY(Now)
                            Case 2
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYYMMDD(Now)
                            Case 3
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForDDMMYYYY(Now)
                            Case 4
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select

                    Case "Текущее время"
                        ' Time index mapping, shared with the ItemCheck handler.
                        Select Case cmbFormat_CurrentTime.SelectedIndex
                            Case 0
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForHH_MM(Now)
                            Case 1
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForHHMM(Now)
                            Case 2
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForHH_MM_SS(Now)
                            Case 3
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForHHMMSS(Now)
                        End Select
                    Case "Идентификатор документа"
                        tbFileName.Text = tbFileName.Text & "[Идентификатор документа]"
                    Case "Произвольный текст 1"
                        tbFileName.Text = tbFileName.Text & tbFreeText1.Text
                    Case "Произвольный текст 2"
                        tbFileName.Text = tbFileName.Text & tbFreeText2.Text
                    Case "Произвольный текст 3"
                        tbFileName.Text = tbFileName.Text & tbFreeText3.Text
                    Case "Произвольный текст 4"
                        tbFileName.Text = tbFileName.Text & tbFreeText4.Text
                    Case "Произвольный текст 5"
                        tbFileName.Text = tbFileName.Text & tbFreeText5.Text
                    Case "Произвольный текст 6"
                        tbFileName.Text = tbFileName.Text & tbFreeText6.Text
                    Case "Произвольный текст 7"
                        tbFileName.Text = tbFileName.Text & tbFreeText7.Text
                End Select
            End If
        Next

        tbFileName.Refresh()
    End Sub

    Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
        ' A new date format changes the preview only when the date part is checked.
        MakeFileName()
    End Sub

    Private Sub cmbFormat_D_REFER_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFormat_CurrentTime.SelectedIndexChanged, cmbFormat_D_REFER.SelectedIndexChanged
        ' Also handles cmbFormat_CurrentTime, so a new time format rebuilds the preview too.
        MakeFileName()
    End Sub

    Private Sub tbFreeText1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText1.TextChanged
        ' Each free-text box passes itself to Common.FiltrFileName before the rebuild, so the
        ' preview shows the box text as it stands after that call.
        Common.FiltrFileName(tbFreeText1)
        MakeFileName()
    End Sub

    Private Sub tbFreeText2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText2.TextChanged
        Common.FiltrFileName(tbFreeText2)
        MakeFileName()
    End Sub

    Private Sub tbFreeText3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText3.TextChanged
        Common.FiltrFileName(tbFreeText3)
        MakeFileName()
    End Sub

    Private Sub tbFreeText4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText4.TextChanged
        Common.FiltrFileName(tbFreeText4)
        MakeFileName()
    End Sub

    Private Sub tbFreeText5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText5.TextChanged
        Common.FiltrFileName(tbFreeText5)
        MakeFileName()
    End Sub

    Private Sub tbFreeText6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText6.TextChanged
        Common.FiltrFileName(tbFreeText6)
        MakeFileName()
    End Sub

    Private Sub tbFreeText7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText7.TextChanged
        Common.FiltrFileName(tbFreeText7)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' No preview rebuild here: MakeFileName writes a fixed placeholder for this part, so the box
    ''' text never appears in the preview.
    ''' </summary>
    Private Sub tbBaseNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBaseNumber.TextChanged
        Common.FiltrFileName(tbBaseNumber)
    End Sub

    Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbUK.TextChanged
        ' Same as tbBaseNumber, since the "№ УК" part is also shown only as a placeholder.
        Common.FiltrFileName(tbUK)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Nothing is written unless Check passes. The trimmed type name becomes the suffix of
        ' every key.
        If Check() Then SaveTunerFileName(cmbDoc.Text.Trim)
    End Sub
    ''' <summary>
    ''' Stores one type's template under keys made of prefix, type name and, for parts, position.
    ''' For example, part 0 of "СПД" is stored under "PRINT_VBK_SPD_ITEM_NAMEСПД0". Names and states
    ''' are written by index, which is how ReadTunerFileName rebuilds the same order.
    ''' </summary>
    Private Sub SaveTunerFileName(ByVal TypeDoc As String)
        Dim i As Integer = 0

        Try
            For i = 0 To ChkListBox1.Items.Count - 1
                INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_ITEM_NAME" & TypeDoc & i.ToString.Trim, ChkListBox1.Items(i), Common.gBCCASSETFileName)
            Next

            For i = 0 To ChkListBox1.Items.Count - 1
                ' Only Checked is stored as "1"; Unchecked and Indeterminate both become "0".
                INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_ITEM_CHEKED" & TypeDoc & i.ToString.Trim, IIf(ChkListBox1.GetItemCheckState(i) = CheckState.Checked, "1", "0"), Common.gBCCASSETFileName)
            Next

            ' Texts are trimmed before storage, so leading and trailing spaces are not kept.
            INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT1" & TypeDoc, tbFreeText1.Text.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT2" & TypeDoc, tbFreeText2.Text.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT3" & TypeDoc, tbFreeText3.Text.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT4" & TypeDoc, tbFreeText4.Text.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT5" & TypeDoc, tbFreeText5.Text.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT6" & TypeDoc, tbFreeText6.Text.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT7" & TypeDoc, tbFreeText7.Text.Trim, Common.gBCCASSETFileName)

            ' Combo indices are stored as digit strings; ReadTunerFileName turns them back into
            ' numbers with Convert.ToInt32.
            INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FORMAT_CURRENT_DATE" & TypeDoc, cmbFormat_CurrentDate.SelectedIndex.ToString.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FORMAT_CURRENT_TIME" & TypeDoc, cmbFormat_CurrentTime.SelectedIndex.ToString.Trim, Common.gBCCASSETFileName)

            INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_BASE_NUMBER" & TypeDoc, tbBaseNumber.Text.Trim, Common.gBCCASSETFileName)

            INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_UK" & TypeDoc, tbUK.Text.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_UID" & TypeDoc, tbUID.Text.Trim, Common.gBCCASSETFileName)

            ' Reached only if every write above returned without throwing, so the flag marks a
            ' full save.
            MsgBox(Me.Text & " сохранена.", vbInformation, Me.Text)
            saveFlag_Update_OK = True
        Catch ex As Exception
            ' Any exception during the writes shows its full text. The flag keeps its earlier
            ' value, and keys written before the failure stay in the file.
            Common.MsgError("Ошибка при cохранении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        End Try
    End Sub

    Private Sub ReadTunerFileName(ByVal TypeDoc As String)
        Dim I As Integer = 0
        Dim item As String = ""
        Dim blnExistTBIDDoc As Boolean = False
        Dim blnExistTBIDDoc_ADD As Boolean = False

        ChkListBox1.Items.Clear()
        ' Disabled up front so that tbUID stays off unless a checked document-identifier part is
        ' loaded. The saved UID text is read only after this line, so clearing tbUID on disable
        ' can't wipe the loaded value.
        tbUID.Enabled = False
        Try
            I = 0
            Do
                item = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_ITEM_NAME" & TypeDoc & I.ToString.Trim, Common.gBCCASSETFileName)
                ' An empty name marks the end of the stored list.
                If item.Trim.Length > 0 Then
                    ChkListBox1.Items.Add(item.Trim)
                    ' Records whether a saved list for one of the two UID types already contains
                    ' the document-identifier part, so that it isn't added a second time below.
                    If item.Trim = "Идентификатор документа" Then
                        If TypeDoc = "ВБК (Платеж)" Then
                            blnExistTBIDDoc = True
                        ElseIf TypeDoc = "СПД" Then
                            blnExistTBIDDoc_ADD = True
                        End If
                    End If

                    item = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_ITEM_CHEKED" & TypeDoc & I.ToString.Trim, Common.gBCCASSETFileName)
                    ' If the name is present but its state key is empty, the name is already in
                    ' the list and stays there unchecked, and reading stops.
                    If item.Trim.Length > 0 Then
                        ChkListBox1.SelectedIndex = I
                        ' IIf returns CheckState.Checked (1) or Unchecked (0), which become True
                        ' or False for SetItemChecked. Only an exact "1" checks the part.
                        ChkListBox1.SetItemChecked(I, IIf(item.Trim = "1", CheckState.Checked, CheckState.Unchecked))
                    Else
                        Exit Do 'больше элементов нет
                    End If
                Else
                    Exit Do 'больше элементов нет
                End If
                I = I + 1
            Loop While I <= 100
            'Если нет Идентификатор документа
            If (((TypeDoc = "ВБК (Платеж)") And Not blnExistTBIDDoc) Or ((TypeDoc = "СПД") And Not blnExistTBIDDoc_ADD)) And ChkListBox1.Items.Count > 0 Then
                ' The added part is left unchecked, so tbUID stays disabled. It is added only when
                ' some parts were loaded, so an empty list still leads to FillForm's defaults.
                ChkListBox1.Items.Add("Идентификатор документа")
                ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            End If

            ' Each assignment raises TextChanged, which filters the box and rebuilds the preview
            ' from the parts loaded so far.
            tbFreeText1.Text = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT1" & TypeDoc, Common.gBCCASSETFileName)
            tbFreeText2.Text = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT2" & TypeDoc, Common.gBCCASSETFileName)
            tbFreeText3.Text = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT3" & TypeDoc, Common.gBCCASSETFileName)
            tbFreeText4.Text = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT4" & TypeDoc, Common.gBCCASSETFileName)
            tbFreeText5.Text = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT5" & TypeDoc, Common.gBCCASSETFileName)
            tbFreeText6.Text = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT6" & TypeDoc, Common.gBCCASSETFileName)
            tbFreeText7.Text = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FREETEXT7" & TypeDoc, Common.gBCCASSETFileName)

            item = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FORMAT_CURRENT_DATE" & TypeDoc, Common.gBCCASSETFileName)
            ' A value that isn't a number makes Convert.ToInt32 throw, and an index outside the
            ' combo's items makes the assignment throw. Either way the catch below runs and the
            ' fields after this one are not read.
            If item.Trim.Length > 0 Then cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(item.Trim)

            item = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_FORMAT_CURRENT_TIME" & TypeDoc, Common.gBCCASSETFileName)
            If item.Trim.Length > 0 Then cmbFormat_CurrentTime.SelectedIndex = Convert.ToInt32(item.Trim)
            tbBaseNumber.Text = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_BASE_NUMBER" & TypeDoc, Common.gBCCASSETFileName)
            tbUK.Text = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_UK" & TypeDoc, Common.gBCCASSETFileName)
            tbUID.Text = INIFILES.GetPrivateIni(Common.gAppName, "PRINT_VBK_SPD_UID" & TypeDoc, Common.gBCCASSETFileName)
            ' The UID group is shown only for the two types that can have a document-identifier
            ' part.
            If (TypeDoc = "ВБК (Платеж)") Or (TypeDoc = "СПД") Then
                gbUID.Visible = True
            Else
                gbUID.Visible = False
            End If


        Catch ex As Exception
            ' Shows the full exception text; whatever was loaded before the failure stays on the
            ' form.
            Common.MsgError("Ошибка при чтении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        End Try
    End Sub
    ''' <summary>
    ''' Walks the checked parts in list order. The first checked base-identifier, УК,
    ''' document-identifier or free-text part whose box is empty after trimming shows a message,
    ''' moves focus to that box and returns False. Date and time parts need no input. Only
    ''' CheckState.Checked counts here, unlike MakeFileName, which also counts Indeterminate.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer = 0
        Dim blnExistITEM As Boolean = False
        Dim item As String = ""

        ' Setting False first makes every early Exit Function return False.
        Check = False

        For i = 0 To ChkListBox1.Items.Count - 1
            If ChkListBox1.GetItemCheckState(i) = CheckState.Checked Then
                blnExistITEM = True
                item = ChkListBox1.Items(i)
                Select Case item
                    Case "Базовый идентификатор Клиента Банка"
                        If tbBaseNumber.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии Базового идентификатора Клиента Банка.", vbExclamation, Me.Text)
                            tbBaseNumber.Focus()
                            Exit Function
                        End If
                    Case "№ УК"
                        If tbUK.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии УК Клиента Банка.", vbExclamation, Me.Text)
                            tbUK.Focus()
                            Exit Function
                        End If

                    Case "Текущая дата"

                    Case "Текущее время"
                    Case "Идентификатор документа"
                        If tbUID.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии Идентификаторa документа.", vbExclamation, Me.Text)
                            tbUID.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 1"
                        If tbFreeText1.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 1""", vbExclamation, Me.Text)
                            tbFreeText1.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 2"
                        If tbFreeText2.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 2""", vbExclamation, Me.Text)
                            tbFreeText2.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 3"
                        If tbFreeText3.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 3""", vbExclamation, Me.Text)
                            tbFreeText3.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 4"
                        If tbFreeText4.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 4""", vbExclamation, Me.Text)
                            tbFreeText4.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 5"
                        If tbFreeText5.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 5""", vbExclamation, Me.Text)
                            tbFreeText5.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 6"
                        If tbFreeText6.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 6""", vbExclamation, Me.Text)
                            tbFreeText6.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 7"
                        If tbFreeText7.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 7""", vbExclamation, Me.Text)
                            tbFreeText7.Focus()
                            Exit Function
                        End If
                End Select
            End If
        Next

        ' Even if every box is filled, a template with no checked parts is rejected.
        If Not blnExistITEM Then
            MsgBox("Не выбраны элементы, входящие в имя файла уведомления.", vbExclamation, Me.Text)
        Else
            Check = True
        End If
    End Function

    Private Sub cmbDoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDoc.SelectedIndexChanged
        ' Loads the newly chosen type's saved template and then, if nothing was stored for it,
        ' builds the defaults. Texts and formats loaded before a type switch are replaced for the
        ' new type.
        ReadTunerFileName(cmbDoc.Text.Trim)
        If ChkListBox1.Items.Count = 0 Then
            FillForm(cmbDoc.Text.Trim)
        End If
    End Sub

    Private Sub tbUID_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbUID.EnabledChanged
        ' Returns early when EnabledChangedByForm() returns True. Otherwise, disabling tbUID
        ' clears its text, so unchecking the document-identifier part drops the text, and Check
        ' asks for it again if the part is checked later.
        If EnabledChangedByForm() Then Exit Sub
        If Not tbUID.Enabled Then
            tbUID.Text = ""
        End If
    End Sub

    Private Sub tbUID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbUID.TextChanged
        ' Filtered but not added to the preview, since MakeFileName shows only a placeholder for
        ' this part.
        Common.FiltrFileName(tbUID)
    End Sub
End Class
