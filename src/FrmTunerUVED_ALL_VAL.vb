''' <summary>
''' Lets the user compose a notification file-name template from ordered, checkable elements in
''' ChkListBox1: seven free texts, the current date, INN, base identifier, short name and e-mail. It
''' saves that template to an INI file through SetPrivateIni/GetPrivateIni under keys prefixed
''' UVED_ALL_VAL_. On load, ReadTunerFileName restores the stored list, or a default list is built
''' when nothing is stored. The ItemCheck handler and MakeFileName both rebuild the tbFileName
''' preview: ItemCheck uses the pending check state, MakeFileName the committed one. The move
''' buttons swap neighbouring items while blnNeedDefEnabled is False, and Save runs Check before
''' writing anything.
''' </summary>
Public Class FrmTunerUVED_ALL_VAL
    ''' <summary>
    ''' Gate for the ItemCheck handler: while False, check-state changes neither toggle the
    ''' element's input controls nor rebuild the preview. The move handlers clear it around swaps,
    ''' so that re-setting check states does not disturb the controls.
    ''' </summary>
    Private blnNeedDefEnabled As Boolean = True
    ''' <summary>
    ''' Raised to True only after a successful save and never reset in this form; it is Shared, so
    ''' it can be read without a form instance.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean

    Private Sub btnExit_Click(sender As System.Object, e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The order matters here: inputs start disabled, the stored list is read, the default or
    ''' missing elements are added, and then the move buttons are synced to the resulting selection.
    ''' </summary>
    Private Sub FrmTunerFileName_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim pr1 As Boolean = False
        Dim pr2 As Boolean = False


        ' All element inputs start disabled. Checking an element later enables its inputs, either
        ' through ItemCheck during the read or explicitly in the default branch.
        tbFreeText1.Enabled = False
        tbFreeText2.Enabled = False
        tbFreeText3.Enabled = False
        tbFreeText4.Enabled = False
        tbFreeText5.Enabled = False
        tbFreeText6.Enabled = False
        tbFreeText7.Enabled = False
        tbINN.Enabled = False

        cmbFormat_CurrentDate.Enabled = False
        ' Assigning SelectedIndex raises SelectedIndexChanged, which rebuilds the preview through
        ' MakeFileName.
        cmbFormat_CurrentDate.SelectedIndex = 0

        rbtnNameR.Enabled = False
        rbtnNameRText.Enabled = False
        tbNameRText.Enabled = False
        tbE_MAIL.Enabled = False

        ChkListBox1.Items.Clear()

        ' Fills the list from the INI file and reports through the two ByRef flags whether the
        ' short-name and e-mail elements were among the stored items.
        Call ReadTunerFileName(pr1, pr2)

        ' An empty list means nothing usable was stored, so a default template is built.
        If ChkListBox1.Items.Count = 0 Then
            ChkListBox1.Items.Clear()

            ChkListBox1.Items.Add("Произвольный текст 1")
            ' Each element is selected before it is checked because ItemCheck identifies the
            ' changing item by SelectedIndex rather than by e.Index. The resulting default preview
            ' is "УВЕДОМЛЕНИЕ_ПИВ_" + date (format 0) + "_" + "[ИНН]" + "_", which is then passed
            ' through AddAccountNumberPreview.
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText1.Enabled = True
            tbFreeText1.Text = "УВЕДОМЛЕНИЕ_ПИВ_"

            ChkListBox1.Items.Add("Текущая дата")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            cmbFormat_CurrentDate.Enabled = True
            cmbFormat_CurrentDate.SelectedIndex = 0

            ChkListBox1.Items.Add("Произвольный текст 2")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText2.Enabled = True
            tbFreeText2.Text = "_"

            ChkListBox1.Items.Add("ИНН Клиента Банка")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbINN.Enabled = True

            ChkListBox1.Items.Add("Произвольный текст 3")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText3.Enabled = True
            tbFreeText3.Text = "_"

            ' These remaining elements are added unchecked, so they take no part in the name until
            ' the user ticks them.
            ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")
            ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            ChkListBox1.Items.Add("E-mail Клиента Банка")
            ChkListBox1.Items.Add("Произвольный текст 4")
            ChkListBox1.Items.Add("Произвольный текст 5")
            ChkListBox1.Items.Add("Произвольный текст 6")
            ChkListBox1.Items.Add("Произвольный текст 7")
        Else
            ' A stored list that lacks the short-name or e-mail element gets it appended,
            ' unchecked, at the end, so every element stays available to the user.
            If pr1 = False Then
                ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            End If

            If pr2 = False Then
                ChkListBox1.Items.Add("E-mail Клиента Банка")
            End If
        End If
        ' Syncs the four move buttons to the selection that the read or default branch left
        ' behind, which is the last item added or set.
        Call SetBtns()
    End Sub
    Private Sub BtnUpBegin_Click(sender As System.Object, e As System.EventArgs) Handles BtnUpBegin.Click
        blnNeedDefEnabled = False

        If ChkListBox1.SelectedIndex >= 0 Then
            ' The loop ends because each Click_Up changes SelectedIndex, which fires SetBtns;
            ' SetBtns disables btnUp once the item reaches index 0. For an item at index 3 this
            ' makes three swaps.
            While btnUp.Enabled = True
                Call Click_Up()
            End While
        End If

        blnNeedDefEnabled = True

        ' With the gate restored, the preview is rebuilt once from the committed check states in
        ' the new order.
        Call MakeFileName()
    End Sub
    Private Sub btnUp_Click(sender As System.Object, e As System.EventArgs) Handles btnUp.Click
        blnNeedDefEnabled = False

        If ChkListBox1.SelectedIndex >= 0 Then
            ' btnUp is disabled at index 0, so Click_Up always has an item above the selection.
            Call Click_Up()
        End If

        blnNeedDefEnabled = True

        Call MakeFileName()
    End Sub

    Private Sub btnDown_Click(sender As System.Object, e As System.EventArgs) Handles btnDown.Click
        blnNeedDefEnabled = False

        If ChkListBox1.SelectedIndex >= 0 Then
            Call Click_Down()
        End If

        blnNeedDefEnabled = True

        Call MakeFileName()
    End Sub

    Private Sub BtnDownEnd_Click(sender As System.Object, e As System.EventArgs) Handles BtnDownEnd.Click
        blnNeedDefEnabled = False

        If ChkListBox1.SelectedIndex >= 0 Then
            ' Mirrors BtnUpBegin: SetBtns disables btnDown when the selection reaches the last
            ' index, which ends the loop.
            While btnDown.Enabled = True
                Call Click_Down()
            End While
        End If

        blnNeedDefEnabled = True

        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Swaps the selected item's text and check state with the item above, then moves the selection
    ''' up so it stays on the moved element. Requires SelectedIndex of at least 1. A CheckState
    ''' passed to SetItemChecked converts to Boolean, with Unchecked giving False.
    ''' </summary>
    Private Sub Click_Up()
        Dim prtxt As String = ""
        Dim pr1 As Boolean = False

        prtxt = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        pr1 = ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex)

        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex - 1)
        ' Setting the check state here raises ItemCheck; the callers hold blnNeedDefEnabled False
        ' so that the handler does nothing.
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1))

        ChkListBox1.Items(ChkListBox1.SelectedIndex - 1) = prtxt
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, pr1)

        ' Changing the selection raises SelectedIndexChanged, which re-runs SetBtns. That is what
        ' ends the loops in BtnUpBegin_Click and BtnDownEnd_Click.
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1

        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same swap as Click_Up but with the item below. Requires SelectedIndex to be at most
    ''' Items.Count - 2, which btnDown's enabled state guarantees.
    ''' </summary>
    Private Sub Click_Down()
        Dim prtxt As String = ""
        Dim pr1 As Boolean = False

        prtxt = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        pr1 = ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex)

        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex + 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1))

        ChkListBox1.Items(ChkListBox1.SelectedIndex + 1) = prtxt
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, pr1)

        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1

        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Enables the move buttons only when an item is selected, then blocks the directions that
    ''' would leave the list. With a single item both pairs end up disabled. With 11 items and index
    ''' 10, only up and to-top stay enabled.
    ''' </summary>
    Private Sub SetBtns()
        btnUp.Enabled = False
        BtnUpBegin.Enabled = False
        btnDown.Enabled = False
        BtnDownEnd.Enabled = False

        If ChkListBox1.Items.Count > 0 Then
            If ChkListBox1.SelectedIndex >= 0 Then
                btnUp.Enabled = True
                BtnUpBegin.Enabled = True
                btnDown.Enabled = True
                BtnDownEnd.Enabled = True
            End If

            ' The first item cannot move up. These checks run after the enabling block, so they
            ' override it.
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

    Private Sub ChkListBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ChkListBox1.SelectedIndexChanged
        Call SetBtns()
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the new state is committed. The handler therefore reads e.NewValue
    ''' for the changing item and assumes that item is the one at SelectedIndex.
    ''' </summary>
    Private Sub ChkListBox1_ItemCheck(sender As System.Object, e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
        If blnNeedDefEnabled Then
            Dim s1 As String = ""
            Dim pr As Boolean = False
            Dim pr1 As Boolean = False
            Dim i As Integer = 0

            s1 = ChkListBox1.Items(ChkListBox1.SelectedIndex)

            If e.NewValue = CheckState.Checked Then
                pr = True
            Else
                pr = False
            End If
            ' Enables or disables the input that belongs to the toggled element. The base
            ' identifier has no input, so it has no case.
            Select Case s1
                Case "Произвольный текст 1"
                    tbFreeText1.Enabled = pr
                Case "Произвольный текст 2"
                    tbFreeText2.Enabled = pr
                Case "Произвольный текст 3"
                    tbFreeText3.Enabled = pr
                Case "Произвольный текст 4"
                    tbFreeText4.Enabled = pr
                Case "Произвольный текст 5"
                    tbFreeText5.Enabled = pr
                Case "Произвольный текст 6"
                    tbFreeText6.Enabled = pr
                Case "Произвольный текст 7"
                    tbFreeText7.Enabled = pr
                Case "ИНН Клиента Банка"
                    tbINN.Enabled = pr
                Case "Текущая дата"
                    cmbFormat_CurrentDate.Enabled = pr
                Case "Краткое наименование Клиента Банка"
                    rbtnNameR.Enabled = pr
                    rbtnNameRText.Enabled = pr
                    ' Checking the short-name element defaults it to the placeholder option, which
                    ' in turn disables and clears the custom-name box.
                    If pr = True Then rbtnNameR.Checked = True
                Case "E-mail Клиента Банка"
                    tbE_MAIL.Enabled = pr
            End Select

            ' Rebuilds the preview in list order. GetItemCheckState still returns the old state
            ' for the changing item, so that item's state is replaced by e.NewValue.
            tbFileName.Text = ""
            For i = 0 To ChkListBox1.Items.Count - 1
                pr1 = ChkListBox1.GetItemCheckState(i)
                If i = ChkListBox1.SelectedIndex Then
                    If e.NewValue = CheckState.Checked Then
                        pr1 = True
                    Else
                        pr1 = False
                    End If
                End If

                ' Identifier, INN, e-mail and default short name become bracketed placeholders in
                ' the preview. The date is the current time in one of eight formats chosen by the
                ' combo index. Free texts are inserted as typed, untrimmed.
                If pr1 = True Then
                    s1 = ChkListBox1.Items(i)
                    Select Case s1
                        Case "Базовый идентификатор Клиента Банка"
                            tbFileName.Text += "[Базовый идентификатор]"
                        Case "ИНН Клиента Банка"
                            tbFileName.Text += "[ИНН]"
                        Case "Текущая дата"
                            ' A combo index outside 0–7 appends nothing for the date.
                            Select Case cmbFormat_CurrentDate.SelectedIndex
                                Case 0
                                    tbFileName.Text += FormatDateForYYYY_MM_DD(Now)
                                Case 1
                                    tbFileName.Text += FormatDateForDD_MM_YYYY(Now)
                                Case 2
                                    tbFileName.Text += FormatDateForYYYYMMDD(Now)
                                Case 3
                                    tbFileName.Text += FormatDateForDDMMYYYY(Now)
                                Case 4
                                    tbFileName.Text += FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                                Case 5
                                    tbFileName.Text += FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                                Case 6
                                    tbFileName.Text += FormatDateForYYYYMMDDHHMMSS(Now)
                                Case 7
                                    tbFileName.Text += FormatDateForDDMMYYYYHHMMSS(Now)

                            End Select
                        ' The custom short name is inserted trimmed. The placeholder is inserted
                        ' only while rbtnNameR is checked.
                        Case "Краткое наименование Клиента Банка"
                            If rbtnNameR.Checked = True Then
                                tbFileName.Text += "[Краткое наименование Клиента Банка]"
                            Else
                                tbFileName.Text += tbNameRText.Text.Trim()
                            End If
                        Case "E-mail Клиента Банка"
                            tbFileName.Text += "[E_MAIL]"
                        Case "Произвольный текст 1"
                            tbFileName.Text += tbFreeText1.Text
                        Case "Произвольный текст 2"
                            tbFileName.Text += tbFreeText2.Text
                        Case "Произвольный текст 3"
                            tbFileName.Text += tbFreeText3.Text
                        Case "Произвольный текст 4"
                            tbFileName.Text += tbFreeText4.Text
                        Case "Произвольный текст 5"
                            tbFileName.Text += tbFreeText5.Text
                        Case "Произвольный текст 6"
                            tbFileName.Text += tbFreeText6.Text
                        Case "Произвольный текст 7"
                            tbFileName.Text += tbFreeText7.Text

                    End Select
                End If
            Next

            ' The assembled text is passed through AddAccountNumberPreview, which gives the
            ' displayed result.
            tbFileName.Text = AddAccountNumberPreview(tbFileName.Text)

            tbFileName.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Same composition as in ItemCheck but from committed check states only. It is called after
    ''' moves and whenever a text, date format or name option changes.
    ''' </summary>
    Private Sub MakeFileName()
        Dim i As Integer = 0
        Dim s1 As String = ""

        tbFileName.Text = ""

        For i = 0 To ChkListBox1.Items.Count - 1
            ' A CheckState used as a condition converts to Boolean, so only Unchecked (0) skips
            ' the item.
            If ChkListBox1.GetItemCheckState(i) Then
                s1 = ChkListBox1.Items(i)
                Select Case s1
                    Case "Базовый идентификатор Клиента Банка"
                        tbFileName.Text += "[Базовый идентификатор]"
                    Case "ИНН Клиента Банка"
                        tbFileName.Text += "[ИНН]"
                    Case "Текущая дата"
                        Select Case cmbFormat_CurrentDate.SelectedIndex
                            Case 0
                                tbFileName.Text += FormatDateForYYYY_MM_DD(Now)
                            Case 1
                                tbFileName.Text += FormatDateForDD_MM_YYYY(Now)
                            Case 2
                                tbFileName.Text += FormatDateForYYYYMMDD(Now)
                            Case 3
                                tbFileName.Text += FormatDateForDDMMYYYY(Now)
                            Case 4
                                tbFileName.Text += FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5
                                tbFileName.Text += FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6
                                tbFileName.Text += FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7
                                tbFileName.Text += FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select
                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameR.Checked = True Then
                            tbFileName.Text += "[Краткое наименование Клиента Банка]"
                        Else
                            tbFileName.Text += tbNameRText.Text.Trim()
                        End If
                    Case "E-mail Клиента Банка"
                        tbFileName.Text += "[E_MAIL]"
                    Case "Произвольный текст 1"
                        tbFileName.Text += tbFreeText1.Text
                    Case "Произвольный текст 2"
                        tbFileName.Text += tbFreeText2.Text
                    Case "Произвольный текст 3"
                        tbFileName.Text += tbFreeText3.Text
                    Case "Произвольный текст 4"
                        tbFileName.Text += tbFreeText4.Text
                    Case "Произвольный текст 5"
                        tbFileName.Text += tbFreeText5.Text
                    Case "Произвольный текст 6"
                        tbFileName.Text += tbFreeText6.Text
                    Case "Произвольный текст 7"
                        tbFileName.Text += tbFreeText7.Text
                End Select
            End If
        Next

        tbFileName.Text = AddAccountNumberPreview(tbFileName.Text)

        tbFileName.Refresh()
    End Sub

    Private Sub NumUpDnCount_Symbols_ValueChanged(sender As System.Object, e As System.EventArgs)
        Call MakeFileName()
    End Sub

    Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
        Call MakeFileName()
    End Sub

    Private Sub cmbFormat_D_REFER_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Each free-text edit passes the box to FiltrFileName and then refreshes the preview, so the
    ''' preview tracks every keystroke.
    ''' </summary>
    Private Sub tbFreeText1_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbFreeText1.TextChanged
        Call FiltrFileName(tbFreeText1)

        Call MakeFileName()
    End Sub

    Private Sub tbFreeText2_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbFreeText2.TextChanged
        Call FiltrFileName(tbFreeText2)

        Call MakeFileName()
    End Sub

    Private Sub tbFreeText3_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbFreeText3.TextChanged
        Call FiltrFileName(tbFreeText3)

        Call MakeFileName()
    End Sub

    Private Sub tbFreeText4_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbFreeText4.TextChanged
        Call FiltrFileName(tbFreeText4)

        Call MakeFileName()
    End Sub

    Private Sub tbFreeText5_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbFreeText5.TextChanged
        Call FiltrFileName(tbFreeText5)

        Call MakeFileName()
    End Sub

    Private Sub tbFreeText6_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbFreeText6.TextChanged
        Call FiltrFileName(tbFreeText6)

        Call MakeFileName()
    End Sub

    Private Sub tbFreeText7_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbFreeText7.TextChanged
        Call FiltrFileName(tbFreeText7)

        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' INN and e-mail text is filtered but the preview is not rebuilt, because the preview shows
    ''' fixed placeholders for these elements.
    ''' </summary>
    Private Sub tbINN_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbINN.TextChanged
        Call FiltrFileName(tbINN)
    End Sub
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        ' Nothing is written unless every checked element has its required text and at least one
        ' element is checked.
        If Check() = True Then
            Call SaveTunerFileName()
        End If
    End Sub

    ''' <summary>
    ''' Persists the current order as ITEM_NAME0..n-1 and the check states as ITEM_CHEKED0..n-1,
    ''' written as "1" for Checked and "0" otherwise, followed by the trimmed texts and the date
    ''' format index. ReadTunerFileName reads these same keys.
    ''' </summary>
    Private Sub SaveTunerFileName()
        Dim i As Integer = 0
        Try
            For i = 0 To ChkListBox1.Items.Count - 1
                ' The key suffix is the list position, so the saved order is the order the reader
                ' restores.
                SetPrivateIni(gAppName, "UVED_ALL_VAL_ITEM_NAME" + i.ToString().Trim(), ChkListBox1.Items(i), gBCCASSETFileName)
            Next

            For i = 0 To ChkListBox1.Items.Count - 1
                SetPrivateIni(gAppName, "UVED_ALL_VAL_ITEM_CHEKED" + i.ToString().Trim(), IIf(ChkListBox1.GetItemCheckState(i) = CheckState.Checked, "1", "0"), gBCCASSETFileName)
            Next

            SetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT1", tbFreeText1.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT2", tbFreeText2.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT3", tbFreeText3.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT4", tbFreeText4.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT5", tbFreeText5.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT6", tbFreeText6.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT7", tbFreeText7.Text.Trim(), gBCCASSETFileName)

            SetPrivateIni(gAppName, "UVED_ALL_VAL_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString().Trim(), gBCCASSETFileName)

            SetPrivateIni(gAppName, "UVED_ALL_VAL_INN", tbINN.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_VAL_NAMER_TEXT", tbNameRText.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_VAL_E_MAIL", tbE_MAIL.Text.Trim(), gBCCASSETFileName)

            ' The success message and flag are reached only when every write completed. An
            ' exception skips both and shows the error instead.
            MsgBox(Me.Text + " сохранена.", MsgBoxStyle.Information, Me.Text)
            saveFlag_Update_OK = True

        Catch ex As Exception
            MsgError("Ошибка при cохранении настроек имени файла." + vbNewLine + ex.ToString(), "Сообщение об ошибке")

        End Try

    End Sub

    ''' <summary>
    ''' Reads items in index order and stops at the first missing name or check flag, reading at
    ''' most 101 items. It then restores the texts and the date format. Everything runs in one Try,
    ''' so a failure part-way, such as a non-numeric or out-of-range date index, leaves the later
    ''' fields unread.
    ''' </summary>
    Private Sub ReadTunerFileName(ByRef prNAMER As Boolean, ByRef prE_MAIL As Boolean)
        Dim i As Integer = 0
        Dim s As String = ""

        ChkListBox1.Items.Clear()

        Try
            ' The bound of 100 caps the read at 101 items even if more keys exist.
            For i = 0 To 100
                s = GetPrivateIni(gAppName, "UVED_ALL_VAL_ITEM_NAME" + i.ToString().Trim(), gBCCASSETFileName)

                If s.Trim().Length > 0 Then
                    ChkListBox1.Items.Add(s.Trim())

                    If s.Trim() = "Краткое наименование Клиента Банка" Then
                        prNAMER = True
                    End If

                    If s.Trim() = "E-mail Клиента Банка" Then
                        prE_MAIL = True
                    End If

                    s = GetPrivateIni(gAppName, "UVED_ALL_VAL_ITEM_CHEKED" + i.ToString().Trim(), gBCCASSETFileName)

                    If s.Trim().Length > 0 Then
                        ' Selecting the item before checking it lets ItemCheck, whose gate is open
                        ' during load, find this element and enable its inputs.
                        ChkListBox1.SelectedIndex = i
                        ' Only "1" restores Checked; any other non-empty value restores Unchecked.
                        ChkListBox1.SetItemChecked(i, IIf(s.Trim() = "1", CheckState.Checked, CheckState.Unchecked))
                    Else
                        Exit For
                    End If

                Else
                    Exit For
                End If

            Next

            tbFreeText1.Text = GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT1", gBCCASSETFileName)
            tbFreeText2.Text = GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT2", gBCCASSETFileName)
            tbFreeText3.Text = GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT3", gBCCASSETFileName)
            tbFreeText4.Text = GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT4", gBCCASSETFileName)
            tbFreeText5.Text = GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT5", gBCCASSETFileName)
            tbFreeText6.Text = GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT6", gBCCASSETFileName)
            tbFreeText7.Text = GetPrivateIni(gAppName, "UVED_ALL_VAL_FREETEXT7", gBCCASSETFileName)

            s = GetPrivateIni(gAppName, "UVED_ALL_VAL_FORMAT_CURRENT_DATE", gBCCASSETFileName)

            If s.Trim().Length > 0 Then
                ' Convert.ToInt32 throws on non-numeric text, and an index outside the combo's
                ' items throws as well; both fall to the Catch.
                cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(s.Trim())
            End If

            tbINN.Text = GetPrivateIni(gAppName, "UVED_ALL_VAL_INN", gBCCASSETFileName)

            s = GetPrivateIni(gAppName, "UVED_ALL_VAL_NAMER_TEXT", gBCCASSETFileName)

            ' A stored custom name selects the custom option before filling the box. An empty
            ' value falls back to the placeholder option.
            If s.Trim().Length > 0 Then
                rbtnNameRText.Checked = True
                tbNameRText.Text = s.Trim()
            Else
                rbtnNameR.Checked = True
            End If

            tbE_MAIL.Text = GetPrivateIni(gAppName, "UVED_ALL_VAL_E_MAIL", gBCCASSETFileName)

        Catch ex As Exception
            MsgError("Ошибка при чтении настроек имени файла." + vbNewLine + ex.ToString(), "Сообщение об ошибке")

        End Try

    End Sub

    ''' <summary>
    ''' Returns False on the first checked element whose required text is blank, after warning and
    ''' focusing that box. Date and base identifier need no text. If no element is checked at all,
    ''' it also warns and returns False.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer = 0
        Dim pr As Boolean = False
        Dim s As String = ""

        ' Defaults to False, so every Exit Function path reports a failed check.
        Check = False

        For i = 0 To ChkListBox1.Items.Count - 1
            If ChkListBox1.GetItemCheckState(i) = CheckState.Checked Then
                pr = True
                s = ChkListBox1.Items(i)
                Select Case s
                    Case "ИНН Клиента Банка"
                        If tbINN.Text.Trim().Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbINN.Focus()
                            Exit Function
                        End If
                    Case "Текущая дата"
                    Case "Краткое наименование Клиента Банка"
                        ' The custom short name is required only while the custom option is
                        ' selected; the placeholder option needs no text.
                        If rbtnNameRText.Checked = True And tbNameRText.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - " + Chr(34) + "Краткое наименование Клиента Банка" + Chr(34), MsgBoxStyle.Exclamation, Me.Text)
                            tbNameRText.Focus()
                            Exit Function
                        End If
                    Case "E-mail Клиента Банка"
                        If tbE_MAIL.Text.Trim().Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии E-mail Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbE_MAIL.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 1"
                        If tbFreeText1.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 1" + Chr(34), MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText1.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 2"
                        If tbFreeText2.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 2" + Chr(34), MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText2.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 3"
                        If tbFreeText3.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 3" + Chr(34), MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText3.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 4"
                        If tbFreeText4.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 4" + Chr(34), MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText4.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 5"
                        If tbFreeText5.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 5" + Chr(34), MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText5.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 6"
                        If tbFreeText6.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 6" + Chr(34), MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText6.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 7"
                        If tbFreeText7.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 7" + Chr(34), MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText7.Focus()
                            Exit Function
                        End If
                End Select
            End If
        Next

        ' pr is set by any checked item, so it is still False only when the whole list is
        ' unchecked.
        If pr = False Then
            MsgBox("Не выбраны элементы, входящие в имя файла уведомления.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        Else
            Check = True
        End If

    End Function

    Private Sub rbtnNameRText_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtnNameRText.CheckedChanged
        ' The custom-name box is usable only while its option is selected.
        tbNameRText.Enabled = rbtnNameRText.Checked
    End Sub

    Private Sub tbNameRText_EnabledChanged(sender As Object, e As System.EventArgs) Handles tbNameRText.EnabledChanged
        ' Skipped when EnabledChangedByForm() returns True. Otherwise, disabling the box discards
        ' its custom text, so a later switch back starts empty.
        If EnabledChangedByForm() Then Exit Sub
        If tbNameRText.Enabled = False Then
            tbNameRText.Text = ""
        End If
    End Sub

    Private Sub tbNameRText_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbNameRText.TextChanged
        Call FiltrFileName(tbNameRText)

        Call MakeFileName()
    End Sub

    Private Sub rbtnNameR_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rbtnNameR.CheckedChanged
        ' Choosing the placeholder disables the custom box, which clears it through its
        ' EnabledChanged handler, and then rebuilds the preview.
        tbNameRText.Enabled = Not rbtnNameR.Checked
        Call MakeFileName()
    End Sub

    Private Sub rbtnNameRText_EnabledChanged(sender As System.Object, e As System.EventArgs) Handles rbtnNameRText.EnabledChanged
        ' Unchecking the short-name element disables this option in ItemCheck. That cascades here
        ' to disable the text box, which then clears its text.
        If EnabledChangedByForm() Then Exit Sub
        If rbtnNameRText.Enabled = False Then
            tbNameRText.Enabled = False
        End If
    End Sub

    Private Sub tbE_MAIL_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbE_MAIL.TextChanged
        ' Only filtered: the preview shows the "[E_MAIL]" placeholder, so this text never changes
        ' it.
        Call FiltrFileName(tbE_MAIL)
    End Sub
End Class
