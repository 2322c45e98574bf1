''' <summary>
''' Lets the user build a file-name template from an ordered, checkable list of elements, set each
''' element's options, see a sample name and store the template in an INI file. On Load every option
''' control is disabled. The list is then filled by ReadTunerFileName or from a built-in default
''' layout, and the ItemCheck handler enables the controls of each element that ends up checked.
''' List order and check marks define the template: MakeFileName and the ItemCheck handler walk the
''' items top to bottom and append a sample value or a bracketed placeholder for each checked one
''' into tbFileName. The move buttons swap text and check state between neighbours and rely on
''' SetBtns, run on every selection change, to stop at the list ends. Saving first runs Check and
''' then writes every item and option under the gAppName section of gBCCASSETFileName.
''' </summary>
Public Class FrmTunerUVED_RUB
    ''' <summary>
    ''' Shared, so it outlives the form instance; it is set to True after a successful save and is
    ''' never cleared in this class, so a caller can read it after the dialog closes.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean 'Сохранение изменений 
    ''' <summary>
    ''' Guards the ItemCheck handler. It is True normally; the move buttons set it False while
    ''' Click_Up/Click_Down call SetItemChecked, because ItemCheck reads the text of the selected
    ''' item and would otherwise toggle the wrong element's controls and rebuild the preview halfway
    ''' through a swap.
    ''' </summary>
    Private blnNeedDefEnabled As Boolean = True
    ''' <summary>
    ''' Closes without saving; saveFlag_Update_OK keeps whatever value it already had.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    Private Sub FrmTunerFileName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pYes_NAMER As Boolean = False
        Dim pYes_E_MAIL As Boolean = False

        ' Every option control starts disabled; the ItemCheck handler re-enables the ones whose
        ' element ends up checked while the list is filled below.
        tbFreeText1.Enabled = False
        tbFreeText2.Enabled = False
        tbFreeText3.Enabled = False
        tbFreeText4.Enabled = False
        tbFreeText5.Enabled = False
        tbFreeText6.Enabled = False
        tbFreeText7.Enabled = False
        tbINN.Enabled = False

        chkPADL_NPP.Enabled = False
        lblCount_Symbols.Enabled = False
        NumUpDnCount_Symbols.Enabled = False

        cmbFormat_D_REFER.Enabled = False
        cmbFormat_CurrentDate.Enabled = False
        ' Index 0 is set before reading so both format combos hold a valid format even when no
        ' saved index exists; each assignment also fires its SelectedIndexChanged handler and
        ' rebuilds the preview from the still empty list.
        cmbFormat_D_REFER.SelectedIndex = 0
        cmbFormat_CurrentDate.SelectedIndex = 0
        rbtnNameR.Enabled = False
        rbtnNameRText.Enabled = False
        tbNameRText.Enabled = False
        tbE_MAIL.Enabled = False

        ChkListBox1.Items.Clear()

        ' Fills the list from the INI and reports through the two ByRef flags, both starting
        ' False, whether the saved list already contains the short-name and e-mail elements.
        ReadTunerFileName(pYes_NAMER, pYes_E_MAIL)

        ' An empty list means no template was read, so the default layout is built: eight checked
        ' elements followed by six unchecked ones. With these defaults the preview is the first
        ' free text, the current date, "_", "[ИНН]", "_", "00001", "_" and yesterday's date, in
        ' that order.
        If ChkListBox1.Items.Count = 0 Then
            ChkListBox1.Items.Clear()

            ChkListBox1.Items.Add("Произвольный текст 1")
            ' Selecting the new item before SetItemChecked matters: the ItemCheck handler that
            ' call raises acts on ChkListBox1.SelectedIndex, so this is what makes it enable the
            ' element's controls and add the element to the preview.
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText1.Enabled = True
            ' Setting the text fires tbFreeText1_TextChanged, which filters it and rebuilds the
            ' preview from the items added so far.
            tbFreeText1.Text = "УВЕДОМЛЕНИЕ_ПВРФ_"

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

            ChkListBox1.Items.Add("Номер платежа")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            chkPADL_NPP.Enabled = True
            lblCount_Symbols.Enabled = True
            NumUpDnCount_Symbols.Enabled = True
            chkPADL_NPP.Checked = True
            ' With padding on and a width of 5, the payment-number sample "1" appears in the
            ' preview as "00001".
            NumUpDnCount_Symbols.Value = 5

            ChkListBox1.Items.Add("Произвольный текст 4")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText4.Enabled = True
            tbFreeText4.Text = "_"

            ChkListBox1.Items.Add("Дата платежа")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            cmbFormat_D_REFER.Enabled = True
            cmbFormat_D_REFER.SelectedIndex = 0

            ' These six are added without SetItemChecked, so they stay unchecked and their
            ' controls stay disabled until the user ticks them.
            ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")
            ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            ChkListBox1.Items.Add("E-mail Клиента Банка")
            ChkListBox1.Items.Add("Произвольный текст 5")
            ChkListBox1.Items.Add("Произвольный текст 6")
            ChkListBox1.Items.Add("Произвольный текст 7")
        Else
            ' A saved list that lacks the short-name or the e-mail element gets it appended,
            ' unchecked, at the end, so these two elements are offered after every load.
            If pYes_NAMER = False Then
                ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            End If

            If pYes_E_MAIL = False Then
                ChkListBox1.Items.Add("E-mail Клиента Банка")
            End If
        End If
        ' Sets the move buttons for whatever item the loading code left selected; for a loaded
        ' list that is the last item whose check flag was read.
        SetBtns()

    End Sub

    Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
        ' ItemCheck is muted while items are swapped, and MakeFileName then rebuilds the preview
        ' once from the final order.
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            ' Each Click_Up changes SelectedIndex, whose handler runs SetBtns; btnUp turns off at
            ' index 0 and that ends the loop. Starting from index 3, the loop runs three times.
            Do While btnUp.Enabled = True
                Click_Up()
            Loop
        End If

        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        blnNeedDefEnabled = False
        ' Only a selection is required; at index 0 this handler cannot be reached by a click,
        ' because SetBtns has disabled btnUp there.
        If ChkListBox1.SelectedIndex >= 0 Then
            Click_Up()
        End If

        blnNeedDefEnabled = True
        MakeFileName()
    End Sub


    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        blnNeedDefEnabled = False
        ' At the last index btnDown is disabled by SetBtns, so Click_Down always has an item below
        ' the selection here.
        If ChkListBox1.SelectedIndex >= 0 Then
            Click_Down()
        End If

        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub BtnDownEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            ' The loop ends when SetBtns, reached through SelectedIndexChanged, disables btnDown
            ' at the last index.
            Do While btnDown.Enabled = True
                Click_Down()
            Loop
        End If

        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Swaps the selected item with the one above it, text and check state together, and moves the
    ''' selection along with it. Precondition: SelectedIndex is at least 1, otherwise the lookup at
    ''' SelectedIndex - 1 throws.
    ''' </summary>
    Private Sub Click_Up()
        Dim ValText As String = ""
        Dim ValChk As Boolean = False

        ValText = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        ' CBool of a CheckState is False only for Unchecked (0); Checked and Indeterminate both
        ' count as True.
        ValChk = CBool(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex))

        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex - 1)
        ' The neighbour's CheckState is passed where a Boolean is expected and converts the same
        ' way. This SetItemChecked raises ItemCheck, which is why callers set blnNeedDefEnabled to
        ' False first.
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1))

        ChkListBox1.Items(ChkListBox1.SelectedIndex - 1) = ValText
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, ValChk)
        ' Changing SelectedIndex raises SelectedIndexChanged and so runs SetBtns, which keeps the
        ' move buttons in step with the new position.
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Mirror of Click_Up for the item below; requires SelectedIndex to be less than Items.Count -
    ''' 1.
    ''' </summary>
    Private Sub Click_Down()
        Dim ValText As String = ""
        Dim ValChk As Boolean = False

        ValText = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        ValChk = CBool(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex))

        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex + 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1))

        ChkListBox1.Items(ChkListBox1.SelectedIndex + 1) = ValText
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, ValChk)
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' All four move buttons start disabled and are enabled only when an item is selected. The
    ''' upward pair is then turned off on the first item and the downward pair on the last. With a
    ''' single item both checks match, so nothing can move; with no selection every button stays
    ''' off.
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

    Private Sub ChkListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkListBox1.SelectedIndexChanged
        SetBtns()
    End Sub

    Private Sub ChkListBox1_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
        ' Runs before the check state changes, so GetItemCheckState still returns the old value
        ' and e.NewValue carries the new one. It toggles the option controls of the element named
        ' by the selected item, then rebuilds the preview as MakeFileName does, except that the
        ' new state is used for that item.
        If blnNeedDefEnabled = True Then
            Dim I As Integer = 0
            Dim prValue As String = ""
            Dim prChk As Boolean = False

            Dim prSelectTextChk As Boolean = False

            ' The element is taken from SelectedIndex, not e.Index, which is why the code that
            ' checks items programmatically selects each one first.
            prValue = ChkListBox1.Items(ChkListBox1.SelectedIndex)

            If e.NewValue = CheckState.Checked Then
                prSelectTextChk = True
            Else
                prSelectTextChk = False
            End If

            Select Case prValue
                Case "Произвольный текст 1"
                    tbFreeText1.Enabled = prSelectTextChk
                Case "Произвольный текст 2"
                    tbFreeText2.Enabled = prSelectTextChk
                Case "Произвольный текст 3"
                    tbFreeText3.Enabled = prSelectTextChk
                Case "Произвольный текст 4"
                    tbFreeText4.Enabled = prSelectTextChk
                Case "Произвольный текст 5"
                    tbFreeText5.Enabled = prSelectTextChk
                Case "Произвольный текст 6"
                    tbFreeText6.Enabled = prSelectTextChk
                Case "Произвольный текст 7"
                    tbFreeText7.Enabled = prSelectTextChk
                Case "ИНН Клиента Банка"
                    tbINN.Enabled = prSelectTextChk
                Case "Номер платежа"
                    ' The digit-count controls are enabled only if padding is also ticked, but
                    ' they are always disabled together with the element.
                    chkPADL_NPP.Enabled = prSelectTextChk
                    If chkPADL_NPP.Enabled = False Then
                        lblCount_Symbols.Enabled = False
                        NumUpDnCount_Symbols.Enabled = False
                    Else
                        If chkPADL_NPP.Checked = True Then
                            lblCount_Symbols.Enabled = True
                            NumUpDnCount_Symbols.Enabled = True
                        End If
                    End If
                Case "Дата платежа"
                    cmbFormat_D_REFER.Enabled = prSelectTextChk
                Case "Текущая дата"
                    cmbFormat_CurrentDate.Enabled = prSelectTextChk
                Case "Краткое наименование Клиента Банка"
                    ' Ticking the short-name element resets the choice to the placeholder option;
                    ' rbtnNameR_CheckedChanged then disables tbNameRText, and
                    ' tbNameRText_EnabledChanged clears its text unless EnabledChangedByForm()
                    ' returns True.
                    rbtnNameR.Enabled = prSelectTextChk
                    rbtnNameRText.Enabled = prSelectTextChk
                    If prSelectTextChk = True Then
                        rbtnNameR.Checked = True
                    End If
                Case "E-mail Клиента Банка"
                    tbE_MAIL.Enabled = prSelectTextChk
            End Select

            tbFileName.Text = ""
            For I = 0 To ChkListBox1.Items.Count - 1
                prChk = CBool(ChkListBox1.GetItemCheckState(I)) 'Отмечен-Да/нет?

                ' For the item being toggled GetItemCheckState still reports the old state, so its
                ' new state is taken from e.NewValue.
                If I = ChkListBox1.SelectedIndex Then
                    If e.NewValue = CheckState.Checked Then
                        prChk = True
                    Else
                        prChk = False
                    End If
                End If

                If prChk = True Then
                    prValue = ChkListBox1.Items(I)

                    Select Case prValue
                        Case "Базовый идентификатор Клиента Банка"
                            tbFileName.Text &= "[Базовый идентификатор]"
                        Case "ИНН Клиента Банка"
                            tbFileName.Text &= "[ИНН]"
                        Case "Номер платежа"
                            If chkPADL_NPP.Checked = False Then
                                tbFileName.Text &= "1"
                            Else
                                ' The sample "1" is padded with zeros to the chosen width: width 5
                                ' gives "00001", while a width of 1 or less leaves "1" unchanged.
                                tbFileName.Text &= "1".PadLeft(Convert.ToInt32(NumUpDnCount_Symbols.Value), "0"c)
                            End If
                        Case "Дата платежа"
                            ' The payment-date sample is yesterday (Now minus one day); an index
                            ' outside 0-3, such as -1 when nothing is selected, appends nothing.
                            Select Case cmbFormat_D_REFER.SelectedIndex
                                Case 0
                                    tbFileName.Text &= FormatDateForYYYY_MM_DD(DateAdd(DateInterval.Day, -1, Now))
                                Case 1
                                    tbFileName.Text &= FormatDateForDD_MM_YYYY(DateAdd(DateInterval.Day, -1, Now))
                                Case 2
                                    tbFileName.Text &= FormatDateForYYYYMMDD(DateAdd(DateInterval.Day, -1, Now))
                                Case 3
                                    tbFileName.Text &= FormatDateForDDMMYYYY(DateAdd(DateInterval.Day, -1, Now))
                            End Select
                        Case "Текущая дата"
                            ' Formats 0-3 match those of the payment date and 4-7 also include the
                            ' time; any other index appends nothing.
                            Select Case cmbFormat_CurrentDate.SelectedIndex
                                Case 0
                                    tbFileName.Text &= FormatDateForYYYY_MM_DD(Now)
                                Case 1
                                    tbFileName.Text &= FormatDateForDD_MM_YYYY(Now)
                                Case 2
                                    tbFileName.Text &= FormatDateForYYYYMMDD(Now)
                                Case 3
                                    tbFileName.Text &= FormatDateForDDMMYYYY(Now)
                                Case 4
                                    tbFileName.Text &= FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                                Case 5
                                    tbFileName.Text &= FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                                Case 6
                                    tbFileName.Text &= FormatDateForYYYYMMDDHHMMSS(Now)
                                Case 7
                                    tbFileName.Text &= FormatDateForDDMMYYYYHHMMSS(Now)
                            End Select
                        Case "Краткое наименование Клиента Банка"
                            ' Either a bracketed placeholder or the user's trimmed custom text is
                            ' appended; the free texts below are appended untrimmed.
                            If rbtnNameR.Checked = True Then
                                tbFileName.Text &= "[Краткое наименование Клиента Банка]"
                            Else
                                tbFileName.Text &= tbNameRText.Text.Trim()
                            End If
                        Case "E-mail Клиента Банка"
                            tbFileName.Text &= "[E_MAIL]"
                        Case "Произвольный текст 1"
                            tbFileName.Text &= tbFreeText1.Text
                        Case "Произвольный текст 2"
                            tbFileName.Text &= tbFreeText2.Text
                        Case "Произвольный текст 3"
                            tbFileName.Text &= tbFreeText3.Text
                        Case "Произвольный текст 4"
                            tbFileName.Text &= tbFreeText4.Text
                        Case "Произвольный текст 5"
                            tbFileName.Text &= tbFreeText5.Text
                        Case "Произвольный текст 6"
                            tbFileName.Text &= tbFreeText6.Text
                        Case "Произвольный текст 7"
                            tbFileName.Text &= tbFreeText7.Text
                    End Select

                End If

            Next


            ' The assembled name is replaced by the result of VK.AddAccountNumberPreview before it
            ' is shown.
            tbFileName.Text = VK.AddAccountNumberPreview(tbFileName.Text)

            tbFileName.Refresh()

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the preview from the current check states in list order. It runs after moves and
    ''' whenever an option that affects the preview changes. Its loop must stay in step with the
    ''' copy in the ItemCheck handler, which differs only in taking e.NewValue for the toggled item.
    ''' </summary>
    Private Sub MakeFileName()
        Dim I As Integer = 0
        Dim prValue As String = ""
        Dim prChk As Boolean = False
        tbFileName.Text = ""

        For I = 0 To ChkListBox1.Items.Count - 1
            prChk = CBool(ChkListBox1.GetItemCheckState(I)) 'Отмечен-Да/нет?

            If prChk = True Then
                prValue = ChkListBox1.Items(I)

                Select Case prValue
                    Case "Базовый идентификатор Клиента Банка"
                        tbFileName.Text &= "[Базовый идентификатор]"
                    Case "ИНН Клиента Банка"
                        tbFileName.Text &= "[ИНН]"
                    Case "Номер платежа"
                        If chkPADL_NPP.Checked = False Then
                            tbFileName.Text &= "1"
                        Else
                            tbFileName.Text &= "1".PadLeft(Convert.ToInt32(NumUpDnCount_Symbols.Value), "0"c)
                        End If
                    Case "Дата платежа"
                        Select Case cmbFormat_D_REFER.SelectedIndex
                            Case 0
                                tbFileName.Text &= FormatDateForYYYY_MM_DD(DateAdd(DateInterval.Day, -1, Now))
                            Case 1
                                tbFileName.Text &= FormatDateForDD_MM_YYYY(DateAdd(DateInterval.Day, -1, Now))
                            Case 2
                                tbFileName.Text &= FormatDateForYYYYMMDD(DateAdd(DateInterval.Day, -1, Now))
                            Case 3
                                tbFileName.Text &= FormatDateForDDMMYYYY(DateAdd(DateInterval.Day, -1, Now))
                        End Select
                    Case "Текущая дата"
                        Select Case cmbFormat_CurrentDate.SelectedIndex
                            Case 0
                                tbFileName.Text &= FormatDateForYYYY_MM_DD(Now)
                            Case 1
                                tbFileName.Text &= FormatDateForDD_MM_YYYY(Now)
                            Case 2
                                tbFileName.Text &= FormatDateForYYYYMMDD(Now)
                            Case 3
                                tbFileName.Text &= FormatDateForDDMMYYYY(Now)
                            Case 4
                                tbFileName.Text &= FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5
                                tbFileName.Text &= FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6
                                tbFileName.Text &= FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7
                                tbFileName.Text &= FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select
                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameR.Checked = True Then
                            tbFileName.Text &= "[Краткое наименование Клиента Банка]"
                        Else
                            tbFileName.Text &= tbNameRText.Text.Trim()
                        End If
                    Case "E-mail Клиента Банка"
                        tbFileName.Text &= "[E_MAIL]"
                    Case "Произвольный текст 1"
                        tbFileName.Text &= tbFreeText1.Text
                    Case "Произвольный текст 2"
                        tbFileName.Text &= tbFreeText2.Text
                    Case "Произвольный текст 3"
                        tbFileName.Text &= tbFreeText3.Text
                    Case "Произвольный текст 4"
                        tbFileName.Text &= tbFreeText4.Text
                    Case "Произвольный текст 5"
                        tbFileName.Text &= tbFreeText5.Text
                    Case "Произвольный текст 6"
                        tbFileName.Text &= tbFreeText6.Text
                    Case "Произвольный текст 7"
                        tbFileName.Text &= tbFreeText7.Text
                End Select

            End If
        Next


        ' Passed through the same VK.AddAccountNumberPreview step as in the ItemCheck handler, so
        ' both paths show the same final form.
        tbFileName.Text = VK.AddAccountNumberPreview(tbFileName.Text)

        tbFileName.Refresh()
    End Sub

    Private Sub chkPADL_NPP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPADL_NPP.CheckedChanged
        ' When the payment-number element is off, the digit count stays disabled whatever the
        ' padding box says. Otherwise it follows the box. The preview is rebuilt in every case.
        If chkPADL_NPP.Enabled = False Then
            lblCount_Symbols.Enabled = False
            NumUpDnCount_Symbols.Enabled = False
        Else
            If chkPADL_NPP.Checked = True Then
                lblCount_Symbols.Enabled = True
                NumUpDnCount_Symbols.Enabled = True
            Else
                lblCount_Symbols.Enabled = False
                NumUpDnCount_Symbols.Enabled = False
            End If
        End If
        MakeFileName()
    End Sub

    Private Sub NumUpDnCount_Symbols_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDnCount_Symbols.ValueChanged
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Any format change, including the SelectedIndex = 0 assignments during Load, rebuilds the
    ''' preview.
    ''' </summary>
    Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
        MakeFileName()
    End Sub

    Private Sub cmbFormat_D_REFER_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat_D_REFER.SelectedIndexChanged
        MakeFileName()
    End Sub

    Private Sub tbFreeText1_TextChanged(sender As Object, e As EventArgs) Handles tbFreeText1.TextChanged
        ' Each free-text box goes through Common.FiltrFileName and then the preview is rebuilt,
        ' because its text appears literally in the name.
        Common.FiltrFileName(Me.tbFreeText1)
        MakeFileName()
    End Sub

    Private Sub tbFreeText2_TextChanged(sender As Object, e As EventArgs) Handles tbFreeText2.TextChanged
        Common.FiltrFileName(Me.tbFreeText2)
        MakeFileName()
    End Sub

    Private Sub tbFreeText3_TextChanged(sender As Object, e As EventArgs) Handles tbFreeText3.TextChanged
        Common.FiltrFileName(Me.tbFreeText3)
        MakeFileName()
    End Sub

    Private Sub tbFreeText4_TextChanged(sender As Object, e As EventArgs) Handles tbFreeText4.TextChanged
        Common.FiltrFileName(Me.tbFreeText4)
        MakeFileName()
    End Sub

    Private Sub tbFreeText5_TextChanged(sender As Object, e As EventArgs) Handles tbFreeText5.TextChanged
        Common.FiltrFileName(Me.tbFreeText5)
        MakeFileName()
    End Sub

    Private Sub tbFreeText6_TextChanged(sender As Object, e As EventArgs) Handles tbFreeText6.TextChanged
        Common.FiltrFileName(Me.tbFreeText6)
        MakeFileName()
    End Sub

    Private Sub tbFreeText7_TextChanged(sender As Object, e As EventArgs) Handles tbFreeText7.TextChanged
        Common.FiltrFileName(Me.tbFreeText7)
        MakeFileName()
    End Sub
    Private Sub tbINN_TextChanged(sender As Object, e As EventArgs) Handles tbINN.TextChanged
        ' INN and e-mail text are filtered but do not rebuild the preview, which shows the "[ИНН]"
        ' and "[E_MAIL]" placeholders instead; Check's messages ask for this text as what is shown
        ' when the client's value is absent.
        Common.FiltrFileName(Me.tbINN)
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Nothing is written unless Check passes; Check itself shows the warning and focuses the
        ' field at fault.
        If Check() = True Then
            SaveTunerFileName()
        End If
    End Sub
    Private Sub SaveTunerFileName()
        Dim I As Integer = 0
        Try
            ' Each item is written under an indexed key pair, UVED_RUB_ITEM_NAME{i} and
            ' UVED_RUB_ITEM_CHEKED{i}, so the saved order is the list order; ReadTunerFileName
            ' reads the pairs back from index 0 until a name is empty.
            For I = 0 To ChkListBox1.Items.Count - 1
                SetPrivateIni(gAppName, "UVED_RUB_ITEM_NAME" & I.ToString().Trim(), ChkListBox1.Items(I), gBCCASSETFileName)
            Next

            For I = 0 To ChkListBox1.Items.Count - 1
                ' Only Checked is stored as "1"; Unchecked and Indeterminate are both stored as
                ' "0".
                SetPrivateIni(gAppName, "UVED_RUB_ITEM_CHEKED" & I.ToString().Trim(), IIf(ChkListBox1.GetItemCheckState(I) = CheckState.Checked, "1", "0"), gBCCASSETFileName)
            Next

            SetPrivateIni(gAppName, "UVED_RUB_FREETEXT1", tbFreeText1.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_RUB_FREETEXT2", tbFreeText2.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_RUB_FREETEXT3", tbFreeText3.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_RUB_FREETEXT4", tbFreeText4.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_RUB_FREETEXT5", tbFreeText5.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_RUB_FREETEXT6", tbFreeText6.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_RUB_FREETEXT7", tbFreeText7.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_RUB_PADL_NPP_CHEKED", IIf(chkPADL_NPP.Checked, "1", "0"), gBCCASSETFileName)
            ' The digit count is stored as the text of the Decimal value; ReadTunerFileName parses
            ' it back with Convert.ToInt32.
            SetPrivateIni(gAppName, "UVED_RUB_NPP_COUNT_SYMBOLS", NumUpDnCount_Symbols.Value.ToString().Trim(), gBCCASSETFileName)
            ' Both date formats are stored as combo indexes, so reordering the combo items would
            ' change the meaning of saved values.
            SetPrivateIni(gAppName, "UVED_RUB_FORMAT_D_REFER", cmbFormat_D_REFER.SelectedIndex.ToString().Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_RUB_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString().Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_RUB_INN", tbINN.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_RUB_NAMER_TEXT", tbNameRText.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_RUB_E_MAIL", tbE_MAIL.Text.Trim(), gBCCASSETFileName)

            ' Text is the form caption, used for both the message and its title.
            MsgBox(Text & " сохранена.", MsgBoxStyle.Information, Text)
            ' Reached only after every write succeeded; an exception jumps to the Catch and leaves
            ' the flag unchanged.
            saveFlag_Update_OK = True
        Catch ex As Exception
            MsgError("Ошибка при cохранении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        End Try
    End Sub

    ''' <summary>
    ''' Loads the list in saved order and sets prNAMER / prE_MAIL when those elements are present;
    ''' the flags are only ever set to True here, so the caller must pass them in as False.
    ''' </summary>
    Private Sub ReadTunerFileName(ByRef prNAMER As Boolean, ByRef prE_MAIL As Boolean)
        Dim I As Integer = 0
        Dim textRead As String = ""

        ChkListBox1.Items.Clear()

        Try
            I = 0
            ' Reads indexed pairs from 0 and stops at the first empty name, or at a name whose
            ' check flag is empty (that item stays in the list, unchecked), or after index 100, so
            ' at most 101 items load.
            Do
                'Читаем список элементов в имени файла
                textRead = GetPrivateIni(gAppName, "UVED_RUB_ITEM_NAME" & I.ToString().Trim(), gBCCASSETFileName)
                If textRead.Trim().Length > 0 Then
                    ChkListBox1.Items.Add(textRead.Trim())

                    'Признаки наличия элементов в сохранённом списке
                    If textRead.Trim() = "Краткое наименование Клиента Банка" Then
                        prNAMER = True
                    End If
                    If textRead.Trim() = "E-mail Клиента Банка" Then
                        prE_MAIL = True
                    End If

                    'Читаем отметки для элементов в имени файла
                    textRead = GetPrivateIni(gAppName, "UVED_RUB_ITEM_CHEKED" & I.ToString().Trim(), gBCCASSETFileName)
                    If textRead.Trim().Length > 0 Then
                        ' Selecting before SetItemChecked lets the ItemCheck handler enable that
                        ' element's controls and add it to the preview.
                        ChkListBox1.SelectedIndex = I
                        ' IIf returns an Object holding a CheckState, which converts to Boolean;
                        ' any saved value other than "1" leaves the item unchecked.
                        ChkListBox1.SetItemChecked(I, IIf(textRead.Trim() = "1", CheckState.Checked, CheckState.Unchecked))
                    Else
                        Exit Do
                    End If

                Else
                    Exit Do
                End If
                I += 1
            Loop While I <= 100

            ' Each assignment fires that box's TextChanged handler, which filters the text and
            ' rebuilds the preview.
            tbFreeText1.Text = GetPrivateIni(gAppName, "UVED_RUB_FREETEXT1", gBCCASSETFileName)
            tbFreeText2.Text = GetPrivateIni(gAppName, "UVED_RUB_FREETEXT2", gBCCASSETFileName)
            tbFreeText3.Text = GetPrivateIni(gAppName, "UVED_RUB_FREETEXT3", gBCCASSETFileName)
            tbFreeText4.Text = GetPrivateIni(gAppName, "UVED_RUB_FREETEXT4", gBCCASSETFileName)
            tbFreeText5.Text = GetPrivateIni(gAppName, "UVED_RUB_FREETEXT5", gBCCASSETFileName)
            tbFreeText6.Text = GetPrivateIni(gAppName, "UVED_RUB_FREETEXT6", gBCCASSETFileName)
            tbFreeText7.Text = GetPrivateIni(gAppName, "UVED_RUB_FREETEXT7", gBCCASSETFileName)

            textRead = GetPrivateIni(gAppName, "UVED_RUB_PADL_NPP_CHEKED", gBCCASSETFileName)
            ' Any value except "1", including a missing key, turns padding off.
            chkPADL_NPP.Checked = IIf(textRead.Trim() = "1", True, False)

            textRead = GetPrivateIni(gAppName, "UVED_RUB_NPP_COUNT_SYMBOLS", gBCCASSETFileName)
            If textRead.Trim().Length > 0 Then
                ' A non-numeric value, or one outside the NumericUpDown's Minimum-Maximum range,
                ' throws; the Catch reports it, and no setting after this point is read.
                NumUpDnCount_Symbols.Value = Convert.ToInt32(textRead.Trim())
            End If

            textRead = GetPrivateIni(gAppName, "UVED_RUB_FORMAT_D_REFER", gBCCASSETFileName)
            If textRead.Trim().Length > 0 Then
                ' An index outside the combo's items throws ArgumentOutOfRangeException, with the
                ' same effect: the error is shown and reading stops.
                cmbFormat_D_REFER.SelectedIndex = Convert.ToInt32(textRead.Trim())
            End If
            textRead = GetPrivateIni(gAppName, "UVED_RUB_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If textRead.Trim().Length > 0 Then
                cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(textRead.Trim())
            End If

            tbINN.Text = GetPrivateIni(gAppName, "UVED_RUB_INN", gBCCASSETFileName)
            ' Reading this after the item loop matters: checking the short-name element there
            ' forced rbtnNameR on, and this step restores a saved custom text. An empty value
            ' selects the placeholder option.
            textRead = GetPrivateIni(gAppName, "UVED_RUB_NAMER_TEXT", gBCCASSETFileName)
            If textRead.Trim().Length > 0 Then
                ' Checking rbtnNameRText unchecks rbtnNameR, and both CheckedChanged handlers then
                ' enable tbNameRText.
                rbtnNameRText.Checked = True
                tbNameRText.Text = textRead.Trim()
            Else
                rbtnNameR.Checked = True
            End If
            tbE_MAIL.Text = GetPrivateIni(gAppName, "UVED_RUB_E_MAIL", gBCCASSETFileName)

        Catch ex As Exception
            MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        End Try
    End Sub

    Private Function Check() As Boolean
        Dim I As Integer = 0
        Dim prChk As Boolean = False
        Dim prValue As String = ""
        ' The function name holds the return value, so every Exit Function below returns False.
        Check = False
        ' Stops at the first checked element whose required text is blank, after warning about it
        ' and focusing that field. Payment number and both dates need no input, and the short name
        ' needs text only when its custom-text option is chosen.
        For I = 0 To ChkListBox1.Items.Count - 1
            If ChkListBox1.GetItemCheckState(I) = CheckState.Checked Then
                prChk = True
                prValue = ChkListBox1.Items(I)

                Select Case prValue
                    Case "ИНН Клиента Банка"
                        If tbINN.Text.Trim().Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.Exclamation, Text)
                            tbINN.Focus()
                            Exit Function
                        End If
                    Case "Номер платежа"

                    Case "Дата платежа"

                    Case "Текущая дата"

                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameRText.Checked = True And tbNameRText.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Краткое наименование Клиента Банка""", MsgBoxStyle.Exclamation, Text)
                            tbNameRText.Focus()
                            Exit Function
                        End If
                    Case "E-mail Клиента Банка"
                        If tbE_MAIL.Text.Trim().Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии E-mail Клиента Банка.", MsgBoxStyle.Exclamation, Text)
                            tbE_MAIL.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 1"
                        If tbFreeText1.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 1""", MsgBoxStyle.Exclamation, Text)
                            tbFreeText1.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 2"
                        If tbFreeText2.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 2""", MsgBoxStyle.Exclamation, Text)
                            tbFreeText2.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 3"
                        If tbFreeText3.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 3""", MsgBoxStyle.Exclamation, Text)
                            tbFreeText3.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 4"
                        If tbFreeText4.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 4""", MsgBoxStyle.Exclamation, Text)
                            tbFreeText4.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 5"
                        If tbFreeText5.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 5""", MsgBoxStyle.Exclamation, Text)
                            tbFreeText5.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 6"
                        If tbFreeText6.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 6""", MsgBoxStyle.Exclamation, Text)
                            tbFreeText6.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 7"
                        If tbFreeText7.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 7""", MsgBoxStyle.Exclamation, Text)
                            tbFreeText7.Focus()
                            Exit Function
                        End If
                End Select
            End If
        Next

        ' prChk records whether any item was checked at all; a template with no checked element is
        ' rejected.
        If prChk = False Then
            MsgBox("Не выбраны элементы, входящие в имя файла уведомления.", MsgBoxStyle.Exclamation, Text)
            Exit Function
        End If

        Check = True
    End Function

    Private Sub rbtnNameRText_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnNameRText.CheckedChanged
        ' tbNameRText is enabled exactly while the custom-text option is chosen.
        tbNameRText.Enabled = rbtnNameRText.Checked
    End Sub

    Private Sub tbNameRText_EnabledChanged(sender As Object, e As EventArgs) Handles tbNameRText.EnabledChanged
        ' Disabling the custom-name box clears its text, so a template saved afterwards stores an
        ' empty UVED_RUB_NAMER_TEXT and reloads with the placeholder option; the clearing is
        ' skipped when EnabledChangedByForm() returns True.
        If EnabledChangedByForm() Then Exit Sub
        If tbNameRText.Enabled = False Then
            tbNameRText.Text = ""
        End If
    End Sub

    Private Sub tbNameRText_TextChanged(sender As Object, e As EventArgs) Handles tbNameRText.TextChanged
        Common.FiltrFileName(Me.tbNameRText)
        MakeFileName()
    End Sub

    Private Sub rbtnNameR_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnNameR.CheckedChanged
        ' The two radio buttons drive tbNameRText from both sides, but only this handler rebuilds
        ' the preview; a switch in either direction changes rbtnNameR, so the rebuild always
        ' happens.
        tbNameRText.Enabled = Not rbtnNameR.Checked
        MakeFileName()
    End Sub

    Private Sub rbtnNameRText_EnabledChanged(sender As Object, e As EventArgs) Handles rbtnNameRText.EnabledChanged
        ' Disabling the custom-text radio, as happens when the short-name element is unticked,
        ' also disables the box and therefore clears it through tbNameRText_EnabledChanged, unless
        ' EnabledChangedByForm() returns True.
        If EnabledChangedByForm() Then Exit Sub
        If rbtnNameRText.Enabled = False Then
            tbNameRText.Enabled = False
        End If
    End Sub

    Private Sub tbE_MAIL_TextChanged(sender As Object, e As EventArgs) Handles tbE_MAIL.TextChanged
        ' Filtered only; the preview shows the "[E_MAIL]" placeholder, so no rebuild is needed.
        Common.FiltrFileName(Me.tbE_MAIL)
    End Sub
End Class
