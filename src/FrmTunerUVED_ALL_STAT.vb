''' <summary>
''' Lets the user pick, order and fill in the parts of a notification file name, shows the resulting
''' name in tbFileName, and stores the layout through SetPrivateIni. On load, ReadTunerFileName
''' refills the checklist and editors from stored keys, or a default layout is seeded when nothing
''' was read. The move buttons swap neighbouring items, checking an item turns its editor on or off,
''' and every edit rebuilds the preview, through MakeFileName or inside the ItemCheck handler. Save
''' runs Check first and then writes every item, check state and editor value. blnNeedDefEnabled
''' mutes the ItemCheck handler while items are being swapped.
''' </summary>
Public Class FrmTunerUVED_ALL_STAT

    ''' <summary>
    ''' Shared across instances and only ever set to True here, after every key has been written
    ''' without an exception; nothing in this class sets it back to False.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean

    ''' <summary>
    ''' Guard read by the ItemCheck handler. The move buttons clear it because Click_Up and
    ''' Click_Down call SetItemChecked, which raises ItemCheck. Without the guard, each swap would
    ''' switch editors on or off and rebuild the preview. It is set back to True before MakeFileName
    ''' redraws the result.
    ''' </summary>
    Private blnNeedDefEnabled As Boolean = True


    ''' <summary>
    ''' Closes without saving, so changes made since the last save are not written.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' All editors start disabled. Only those whose items get checked are switched on, either here
    ''' or by the ItemCheck handler when SetItemChecked runs during reading or seeding.
    ''' </summary>
    Private Sub FrmTunerFileName_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Set by ReadTunerFileName when the stored list already contains the short-name item or
        ' the e-mail item.
        Dim prNAMER As Boolean = False
        Dim prE_MAIL As Boolean = False
        tbFreeText1.Enabled = False
        tbFreeText2.Enabled = False
        tbFreeText3.Enabled = False
        tbFreeText4.Enabled = False
        tbFreeText5.Enabled = False
        tbFreeText6.Enabled = False
        tbFreeText7.Enabled = False
        tbINN.Enabled = False

        cmbFormat_CurrentDate.Enabled = False
        ' Default date format. A stored index read by ReadTunerFileName replaces it.
        cmbFormat_CurrentDate.SelectedIndex = 0
        rbtnNameR.Enabled = False
        rbtnNameRText.Enabled = False
        tbNameRText.Enabled = False

        tbE_MAIL.Enabled = False


        ChkListBox1.Items.Clear()
        ReadTunerFileName(prNAMER, prE_MAIL)
        ' The list is empty when no name is stored at index 0, or when reading threw before adding
        ' anything. Five checked items are then seeded in this order: free text 1, date, free text
        ' 2, INN, free text 3. Each item is selected before SetItemChecked so the ItemCheck
        ' handler acts on it. Assigning the free texts raises TextChanged, which rebuilds the
        ' preview, so the last one yields "УВЕДОМЛЕНИЕ_О_СФ_" + date + "_" + "[ИНН]" + "_" before
        ' AddAccountNumberPreview runs.
        If ChkListBox1.Items.Count = 0 Then
            ChkListBox1.Items.Clear()
            ChkListBox1.Items.Add("Произвольный текст 1")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText1.Enabled = True
            tbFreeText1.Text = "УВЕДОМЛЕНИЕ_О_СФ_"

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

            ' The other seven items are appended unchecked, which gives twelve items in the
            ' default list.
            ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")
            ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            ChkListBox1.Items.Add("E-mail Клиента Банка")
            ChkListBox1.Items.Add("Произвольный текст 4")
            ChkListBox1.Items.Add("Произвольный текст 5")
            ChkListBox1.Items.Add("Произвольный текст 6")
            ChkListBox1.Items.Add("Произвольный текст 7")

        Else
            ' A stored list that lacks the short-name or e-mail item gets it appended unchecked at
            ' the end, so both can always be chosen.
            If prNAMER = False Then
                ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            End If
            If prE_MAIL = False Then
                ChkListBox1.Items.Add("E-mail Клиента Банка")
            End If
        End If
        ' The selection is now the last item checked during reading or seeding, or none, so the
        ' move buttons are re-evaluated.
        Call SetBtns()
    End Sub

    ''' <summary>
    ''' Moves the selected item to the top by repeating single swaps. Each swap changes
    ''' SelectedIndex, which raises SelectedIndexChanged and then SetBtns, and SetBtns disables
    ''' btnUp at index 0, which ends the loop. For example, an item at index 3 takes three swaps.
    ''' </summary>
    Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            While btnUp.Enabled = True
                Call Click_Up()
            End While
        End If
        blnNeedDefEnabled = True
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Moves the selected item up one place, with ItemCheck muted during the swap, then redraws the
    ''' preview once.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            Call Click_Up()
        End If
        blnNeedDefEnabled = True
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Moves the selected item down one place, with the same muting and redraw as btnUp.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            Call Click_Down()
        End If
        blnNeedDefEnabled = True
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Moves the selected item to the bottom. The loop stops when SetBtns disables btnDown at the
    ''' last index, reached through the SelectedIndexChanged raised by each swap.
    ''' </summary>
    Private Sub BtnDownEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            While btnDown.Enabled = True
                Call Click_Down()
            End While
        End If
        blnNeedDefEnabled = True
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Swaps the text and check state of the selected item with those of the item above it, then
    ''' moves the selection up so the same text stays selected. It needs SelectedIndex ≥ 1, which
    ''' callers ensure through btnUp's enabled state. A CheckState stored in a Boolean gives False
    ''' only for Unchecked.
    ''' </summary>
    Private Sub Click_Up()
        Dim tmpStr As String = ""
        Dim tmpBool As Boolean = False
        tmpStr = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        tmpBool = ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex)
        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex - 1)
        ' The neighbour's check state is copied before that item is overwritten, which is why the
        ' original pair was saved into tmpStr and tmpBool first.
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1))
        ChkListBox1.Items(ChkListBox1.SelectedIndex - 1) = tmpStr
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, tmpBool)
        ' Changing SelectedIndex raises SelectedIndexChanged, which runs SetBtns. This is what
        ' ends the loops in BtnUpBegin_Click and BtnDownEnd_Click.
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1
        ' Gives focus back to the list after the button click took it.
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Mirror of Click_Up that swaps with the item below. It needs SelectedIndex ≤ Count − 2, which
    ''' callers ensure through btnDown's enabled state.
    ''' </summary>
    Private Sub Click_Down()
        Dim tmpStr As String = ""
        Dim tmpBool As Boolean = False
        tmpStr = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        tmpBool = ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex)
        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex + 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1))
        ChkListBox1.Items(ChkListBox1.SelectedIndex + 1) = tmpStr
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, tmpBool)
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Disables all four move buttons, then enables them only for a valid selection and turns the
    ''' up or down pair off at the ends. With 12 items: selection 0 leaves only the down pair,
    ''' selection 11 only the up pair, selection −1 none. A single selected item is both first and
    ''' last, so all four stay off.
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
        Call SetBtns()
    End Sub

    ''' <summary>
    ''' Runs before the check state changes, so GetItemCheckState still returns the old value for
    ''' the toggled item. The handler treats the selected item as the toggled one, which is why
    ''' every SetItemChecked call in this class first sets SelectedIndex. It does nothing while
    ''' blnNeedDefEnabled is False.
    ''' </summary>
    Private Sub ChkListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
        If blnNeedDefEnabled = True Then
            Dim tmpString As String = ""
            Dim tmpBool As Boolean = False
            Dim tmpBoolX As Boolean = False
            Dim i As Integer = 0
            tmpString = ChkListBox1.Items(ChkListBox1.SelectedIndex)
            If e.NewValue = CheckState.Checked Then
                tmpBool = True
            Else
                tmpBool = False
            End If
            Select Case tmpString
                ' This item has no editor, so there is nothing to switch on or off.
                Case "Базовый идентификатор Клиента Банка"
                Case "Произвольный текст 1"
                    tbFreeText1.Enabled = tmpBool
                Case "Произвольный текст 2"
                    tbFreeText2.Enabled = tmpBool
                Case "Произвольный текст 3"
                    tbFreeText3.Enabled = tmpBool
                Case "Произвольный текст 4"
                    tbFreeText4.Enabled = tmpBool
                Case "Произвольный текст 5"
                    tbFreeText5.Enabled = tmpBool
                Case "Произвольный текст 6"
                    tbFreeText6.Enabled = tmpBool
                Case "Произвольный текст 7"
                    tbFreeText7.Enabled = tmpBool
                Case "ИНН Клиента Банка"
                    tbINN.Enabled = tmpBool
                Case "Текущая дата"
                    cmbFormat_CurrentDate.Enabled = tmpBool
                ' Both radio buttons follow the item. Checking the item resets the choice to
                ' rbtnNameR, whose CheckedChanged handler disables tbNameRText and rebuilds the
                ' preview.
                Case "Краткое наименование Клиента Банка"
                    rbtnNameR.Enabled = tmpBool
                    rbtnNameRText.Enabled = tmpBool
                    If tmpBool = True Then
                        rbtnNameR.Checked = True
                    End If
                Case "E-mail Клиента Банка"
                    tbE_MAIL.Enabled = tmpBool

            End Select
            ' Rebuilds the preview inline instead of calling MakeFileName, because MakeFileName
            ' would read the toggled item's old state. For example, with free text 1 "A" checked
            ' and INN being checked now, the text becomes "A[ИНН]" before AddAccountNumberPreview
            ' runs.
            tbFileName.Text = ""
            For i = 0 To ChkListBox1.Items.Count - 1
                tmpBoolX = ChkListBox1.GetItemCheckState(i)
                ' Replaces the stale state of the toggled item with the value it is about to take.
                If i = ChkListBox1.SelectedIndex Then
                    If e.NewValue = CheckState.Checked Then
                        tmpBoolX = True
                    Else
                        tmpBoolX = False
                    End If
                End If
                If tmpBoolX = True Then
                    tmpString = ChkListBox1.Items(i)
                    Select Case tmpString
                        Case "Базовый идентификатор Клиента Банка"
                            tbFileName.Text = tbFileName.Text & _
                                "[Базовый идентификатор]"

                        Case "ИНН Клиента Банка"
                            tbFileName.Text = tbFileName.Text & _
                                "[ИНН]"

                        Case "Текущая дата"
                            ' Format indexes 0–7 each pick one formatter applied to Now. Any other
                            ' index, such as −1 with nothing selected, appends nothing for the
                            ' date.
                            Select Case cmbFormat_CurrentDate.SelectedIndex
                                Case 0
                                    tbFileName.Text = tbFileName.Text & _
                                        FormatDateForYYYY_MM_DD(Now)

                                Case 1
                                    tbFileName.Text = tbFileName.Text & _
                                        FormatDateForDD_MM_YYYY(Now)

                                Case 2
                                    tbFileName.Text = tbFileName.Text & _
                                        FormatDateForYYYYMMDD(Now)

                                Case 3
                                    tbFileName.Text = tbFileName.Text & _
                                        FormatDateForDDMMYYYY(Now)

                                Case 4
                                    tbFileName.Text = tbFileName.Text & _
                                        FormatDateForYYYY_MM_DD_HH_MM_SS(Now)

                                Case 5
                                    tbFileName.Text = tbFileName.Text & _
                                        FormatDateForDD_MM_YYYY_HH_MM_SS(Now)

                                Case 6
                                    tbFileName.Text = tbFileName.Text & _
                                        FormatDateForYYYYMMDDHHMMSS(Now)

                                Case 7
                                    tbFileName.Text = tbFileName.Text & _
                                        FormatDateForDDMMYYYYHHMMSS(Now)

                            End Select

                        ' Appends either the bracketed placeholder or the trimmed custom text,
                        ' depending on which radio button is chosen.
                        Case "Краткое наименование Клиента Банка"
                            If rbtnNameR.Checked Then
                                tbFileName.Text = tbFileName.Text & _
                                    "[Краткое наименование Клиента Банка]"
                            Else
                                tbFileName.Text = tbFileName.Text & _
                                    tbNameRText.Text.Trim
                            End If
                        Case "E-mail Клиента Банка"
                            tbFileName.Text = tbFileName.Text & _
                                "[E_MAIL]"
                        Case "Произвольный текст 1"
                            tbFileName.Text = tbFileName.Text & _
                                tbFreeText1.Text
                        Case "Произвольный текст 2"
                            tbFileName.Text = tbFileName.Text & _
                                tbFreeText2.Text
                        Case "Произвольный текст 3"
                            tbFileName.Text = tbFileName.Text & _
                                tbFreeText3.Text
                        Case "Произвольный текст 4"
                            tbFileName.Text = tbFileName.Text & _
                                tbFreeText4.Text
                        Case "Произвольный текст 5"
                            tbFileName.Text = tbFileName.Text & _
                                tbFreeText5.Text
                        Case "Произвольный текст 6"
                            tbFileName.Text = tbFileName.Text & _
                                tbFreeText6.Text
                        Case "Произвольный текст 7"
                            tbFileName.Text = tbFileName.Text & _
                                tbFreeText7.Text

                    End Select
                End If
            Next
            ' The assembled text is passed to AddAccountNumberPreview, and its result replaces the
            ' preview.
            tbFileName.Text = AddAccountNumberPreview(tbFileName.Text)
            tbFileName.Refresh()
        End If
    End Sub


    ''' <summary>
    ''' Rebuilds the preview from the current check states and list order. Every edit other than a
    ''' check toggle uses it. Identity items become bracketed placeholders such as "[ИНН]" or
    ''' "[E_MAIL]", while free texts and the custom name are inserted literally. For example, with
    ''' checked free text 1 "X_", date format 2 and INN, the result is "X_" +
    ''' FormatDateForYYYYMMDD(Now) + "[ИНН]", before AddAccountNumberPreview runs.
    ''' </summary>
    Private Sub MakeFileName()
        Dim i As Integer = 0
        Dim str1 As String = ""
        tbFileName.Text = ""
        For i = 0 To ChkListBox1.Items.Count - 1
            ' CBool of a CheckState is True for both Checked and Indeterminate. An item whose text
            ' matches no case adds nothing.
            If CBool(ChkListBox1.GetItemCheckState(i)) = True Then
                str1 = ChkListBox1.Items(i)
                Select Case str1
                    Case "Базовый идентификатор Клиента Банка"
                        tbFileName.Text = tbFileName.Text & _
                            "[Базовый идентификатор]"
                    Case "ИНН Клиента Банка"
                        tbFileName.Text = tbFileName.Text & _
                            "[ИНН]"
                    Case "Текущая дата"

                        Select Case cmbFormat_CurrentDate.SelectedIndex
                            Case 0
                                tbFileName.Text = tbFileName.Text & _
                                    FormatDateForYYYY_MM_DD(Now)

                            Case 1
                                tbFileName.Text = tbFileName.Text & _
                                    FormatDateForDD_MM_YYYY(Now)

                            Case 2
                                tbFileName.Text = tbFileName.Text & _
                                    FormatDateForYYYYMMDD(Now)

                            Case 3
                                tbFileName.Text = tbFileName.Text & _
                                    FormatDateForDDMMYYYY(Now)

                            Case 4
                                tbFileName.Text = tbFileName.Text & _
                                    FormatDateForYYYY_MM_DD_HH_MM_SS(Now)

                            Case 5
                                tbFileName.Text = tbFileName.Text & _
                                    FormatDateForDD_MM_YYYY_HH_MM_SS(Now)

                            Case 6
                                tbFileName.Text = tbFileName.Text & _
                                    FormatDateForYYYYMMDDHHMMSS(Now)

                            Case 7
                                tbFileName.Text = tbFileName.Text & _
                                    FormatDateForDDMMYYYYHHMMSS(Now)

                        End Select

                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameR.Checked Then
                            tbFileName.Text = tbFileName.Text & _
                                "[Краткое наименование Клиента Банка]"
                        Else
                            tbFileName.Text = tbFileName.Text & _
                                tbNameRText.Text.Trim
                        End If

                    Case "E-mail Клиента Банка"
                        tbFileName.Text = tbFileName.Text & _
                            "[E_MAIL]"

                    Case "Произвольный текст 1"
                        tbFileName.Text = tbFileName.Text & _
                            tbFreeText1.Text
                    Case "Произвольный текст 2"
                        tbFileName.Text = tbFileName.Text & _
                            tbFreeText2.Text
                    Case "Произвольный текст 3"
                        tbFileName.Text = tbFileName.Text & _
                            tbFreeText3.Text
                    Case "Произвольный текст 4"
                        tbFileName.Text = tbFileName.Text & _
                            tbFreeText4.Text
                    Case "Произвольный текст 5"
                        tbFileName.Text = tbFileName.Text & _
                            tbFreeText5.Text
                    Case "Произвольный текст 6"
                        tbFileName.Text = tbFileName.Text & _
                            tbFreeText6.Text
                    Case "Произвольный текст 7"
                        tbFileName.Text = tbFileName.Text & _
                            tbFreeText7.Text

                End Select
            End If
        Next
        ' Same final step as in the ItemCheck handler, so both paths produce the same preview.
        tbFileName.Text = AddAccountNumberPreview(tbFileName.Text)
        tbFileName.Refresh()
    End Sub

    Private Sub NumUpDnCount_Symbols_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Changing the date format changes the rendered date, so the preview is redrawn.
    ''' </summary>
    Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
        MakeFileName()
    End Sub

    Private Sub cmbFormat_D_REFER_SelectedIndexChanged(sender As Object, e As EventArgs)

        MakeFileName()
    End Sub

    ''' <summary>
    ''' Each free-text box is handled the same way: FiltrFileName is given the box before the
    ''' preview is rebuilt from its contents.
    ''' </summary>
    Private Sub tbFreeText1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText1.TextChanged
        FiltrFileName(tbFreeText1)
        Call MakeFileName()
    End Sub

    Private Sub tbFreeText2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText2.TextChanged
        FiltrFileName(tbFreeText2)
        Call MakeFileName()
    End Sub

    Private Sub tbFreeText3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText3.TextChanged
        FiltrFileName(tbFreeText3)
        Call MakeFileName()
    End Sub

    Private Sub tbFreeText4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText4.TextChanged
        FiltrFileName(tbFreeText4)
        Call MakeFileName()
    End Sub

    Private Sub tbFreeText5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText5.TextChanged
        FiltrFileName(tbFreeText5)
        Call MakeFileName()
    End Sub

    Private Sub tbFreeText6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText6.TextChanged
        FiltrFileName(tbFreeText6)
        Call MakeFileName()
    End Sub

    Private Sub tbFreeText7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText7.TextChanged
        FiltrFileName(tbFreeText7)
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Only filtered, with no rebuild, because the preview shows the fixed placeholder "[ИНН]" and
    ''' never this box's text.
    ''' </summary>
    Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        FiltrFileName(tbINN)
    End Sub

    ''' <summary>
    ''' Nothing is written unless every checked item passes Check.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Check() = True Then
            Call SaveTunerFileName()
        End If
    End Sub

    ''' <summary>
    ''' Writes item names under UVED_ALL_STAT_ITEM_NAME0…N−1 and check states under
    ''' UVED_ALL_STAT_ITEM_CHEKED0…N−1, in current list order. These key names must match those in
    ''' ReadTunerFileName. The list order is therefore the stored order of the name parts.
    ''' </summary>
    Private Sub SaveTunerFileName()
        Dim i As Integer = 0

        Try

            For i = 0 To ChkListBox1.Items.Count - 1
                SetPrivateIni(gAppName, "UVED_ALL_STAT_ITEM_NAME" & i.ToString.Trim, _
                    ChkListBox1.Items(i), gBCCASSETFileName)
            Next
            For i = 0 To ChkListBox1.Items.Count - 1
                ' Only Checked is stored as "1"; Unchecked and Indeterminate are stored as "0".
                SetPrivateIni(gAppName, "UVED_ALL_STAT_ITEM_CHEKED" & i.ToString.Trim, _
                    IIf(ChkListBox1.GetItemCheckState(i) = CheckState.Checked, "1", "0"), gBCCASSETFileName)
            Next


            ' Values are trimmed before storing, so leading and trailing spaces in the editors are
            ' not kept.
            SetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT1", tbFreeText1.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT2", tbFreeText2.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT3", tbFreeText3.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT4", tbFreeText4.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT5", tbFreeText5.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT6", tbFreeText6.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT7", tbFreeText7.Text.Trim, gBCCASSETFileName)
            ' The date format is stored as its index, for example "2", and read back through
            ' Convert.ToInt32.
            SetPrivateIni(gAppName, "UVED_ALL_STAT_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_STAT_INN", tbINN.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_STAT_NAMER_TEXT", tbNameRText.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_STAT_E_MAIL", tbE_MAIL.Text.Trim, gBCCASSETFileName)


            ' Both the message and the flag are skipped if any write throws. In that case the
            ' exception text goes to MsgError instead.
            MsgBox(Me.Text & " сохранена.", vbInformation, Me.Text)
            saveFlag_Update_OK = True

        Catch ex As Exception
            MsgError("Ошибка при cохранении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        End Try
    End Sub


    ''' <summary>
    ''' Reads items in sequence from index 0, stopping at the first blank name or blank check state,
    ''' with at most 101 entries (0–100). For example, if names 0–11 exist and 12 is blank, 12 items
    ''' load. If a name exists but its check key is blank, that item is added unchecked and reading
    ''' stops there. The ByRef flags report whether the short-name and e-mail items were found.
    ''' </summary>
    Private Sub ReadTunerFileName(ByRef prNAMER As Boolean, ByRef prE_MAIL As Boolean)
        Dim i As Integer = 0
        Dim Str As String = ""
        ' Clearing first makes item index equal loop index i, which the SelectedIndex and
        ' SetItemChecked calls below rely on.
        ChkListBox1.Items.Clear()
        Try
            For i = 0 To 100
                Str = GetPrivateIni(gAppName, "UVED_ALL_STAT_ITEM_NAME" & i.ToString.Trim, _
                    gBCCASSETFileName)
                If Str.Trim.Length > 0 Then
                    ChkListBox1.Items.Add(Str.Trim)
                    If Str.Trim = "Краткое наименование Клиента Банка" Then
                        prNAMER = True
                    End If
                    If Str.Trim = "E-mail Клиента Банка" Then
                        prE_MAIL = True
                    End If
                    Str = GetPrivateIni(gAppName, "UVED_ALL_STAT_ITEM_CHEKED" & i.ToString.Trim, _
                        gBCCASSETFileName)
                    If Str.Trim.Length > 0 Then
                        ' Selecting first lets the ItemCheck handler switch the editor for this
                        ' item and rebuild the preview.
                        ChkListBox1.SelectedIndex = i
                        ' Any stored value other than "1" leaves the item unchecked.
                        ChkListBox1.SetItemChecked(i, _
                        IIf(Str.Trim = "1", CheckState.Checked, _
                        CheckState.Unchecked))
                    Else
                        Exit For
                    End If
                Else
                    Exit For
                End If
            Next
            ' Each assignment raises TextChanged, so the text is filtered and the preview rebuilt
            ' as settings load.
            tbFreeText1.Text = GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT1", _
                     gBCCASSETFileName)
            tbFreeText2.Text = GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT2", _
                     gBCCASSETFileName)
            tbFreeText3.Text = GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT3", _
                     gBCCASSETFileName)
            tbFreeText4.Text = GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT4", _
                     gBCCASSETFileName)
            tbFreeText5.Text = GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT5", _
                     gBCCASSETFileName)
            tbFreeText6.Text = GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT6", _
                     gBCCASSETFileName)
            tbFreeText7.Text = GetPrivateIni(gAppName, "UVED_ALL_STAT_FREETEXT7", _
                     gBCCASSETFileName)

            Str = GetPrivateIni(gAppName, "UVED_ALL_STAT_FORMAT_CURRENT_DATE", _
                    gBCCASSETFileName)
            If Str.Trim.Length > 0 Then
                ' A non-numeric value makes Convert.ToInt32 throw, and an index outside the
                ' combo's items makes the assignment throw. Either is caught below, and the
                ' settings after this point are then not read.
                cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(Str.Trim)
            End If

            tbINN.Text = GetPrivateIni(gAppName, "UVED_ALL_STAT_INN", _
                   gBCCASSETFileName)
            Str = GetPrivateIni(gAppName, "UVED_ALL_STAT_NAMER_TEXT", _
                    gBCCASSETFileName)
            ' A stored custom name selects the custom-text option. An empty one falls back to the
            ' bracketed placeholder.
            If Str.Trim.Length > 0 Then
                rbtnNameRText.Checked = True
                tbNameRText.Text = Str.Trim
            Else
                rbtnNameR.Checked = True
            End If

            tbE_MAIL.Text = GetPrivateIni(gAppName, "UVED_ALL_STAT_E_MAIL", _
                gBCCASSETFileName)
        Catch ex As Exception
            ' Whatever was loaded before the error stays in place. Load still seeds the default
            ' list if no item was added.
            MsgError("Ошибка при чтении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        End Try
    End Sub

    ''' <summary>
    ''' Walks the checked items in list order and stops at the first one whose required text is
    ''' blank: it shows a message, focuses that editor and returns False. It also returns False when
    ''' nothing is checked. The date and base-identifier items need no text. For example, free text
    ''' 2 checked with an empty box gives its message and focus.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer = 0
        Dim blnSelected As Boolean = False
        Dim str1 As String = ""
        Check = False
        For i = 0 To ChkListBox1.Items.Count - 1
            If ChkListBox1.GetItemCheckState(i) = CheckState.Checked Then
                blnSelected = True
                str1 = ChkListBox1.Items(i)
                Select Case str1
                    Case "ИНН Клиента Банка"
                        If tbINN.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", _
                                vbExclamation, Me.Text)
                            tbINN.Focus()
                            Exit Function
                        End If
                    Case "Текущая дата"
                    Case "Краткое наименование Клиента Банка"
                        ' The custom name is required only when its radio button is chosen; the
                        ' placeholder option needs no text.
                        If rbtnNameRText.Checked And tbNameRText.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Краткое наименование Клиента Банка""", _
                                vbExclamation, Me.Text)
                            tbNameRText.Focus()
                            Exit Function
                        End If
                    Case "E-mail Клиента Банка"
                        If tbE_MAIL.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии E-mail Клиента Банка.", _
                                vbExclamation, Me.Text)
                            tbE_MAIL.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 1"
                        If tbFreeText1.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 1""", _
                                vbExclamation, Me.Text)
                            tbFreeText1.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 2"
                        If tbFreeText2.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 2""", _
                                vbExclamation, Me.Text)
                            tbFreeText2.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 3"
                        If tbFreeText3.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 3""", _
                                vbExclamation, Me.Text)
                            tbFreeText3.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 4"
                        If tbFreeText4.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 4""", _
                                vbExclamation, Me.Text)
                            tbFreeText4.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 5"
                        If tbFreeText5.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 5""", _
                                vbExclamation, Me.Text)
                            tbFreeText5.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 6"
                        If tbFreeText6.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 6""", _
                                vbExclamation, Me.Text)
                            tbFreeText6.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 7"
                        If tbFreeText7.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 7""", _
                                vbExclamation, Me.Text)
                            tbFreeText7.Focus()
                            Exit Function
                        End If

                End Select
            End If
        Next
        If blnSelected = False Then
            MsgBox("Не выбраны элементы, входящие в имя файла уведомления.", _
                vbExclamation, Me.Text)
            Exit Function
        End If
        Check = True
    End Function

    ''' <summary>
    ''' The custom-name box is usable only while its radio button is chosen.
    ''' </summary>
    Private Sub rbtnNameRText_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnNameRText.CheckedChanged
        tbNameRText.Enabled = rbtnNameRText.Checked
    End Sub

    ''' <summary>
    ''' Disabling the box clears it, unless EnabledChangedByForm returns True. Its TextChanged then
    ''' rebuilds the preview, and an empty custom name is what later makes ReadTunerFileName choose
    ''' the placeholder option.
    ''' </summary>
    Private Sub tbNameRText_EnabledChanged(sender As Object, e As EventArgs) Handles tbNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbNameRText.Enabled = False Then
            tbNameRText.Text = ""
        End If
    End Sub

    Private Sub tbNameRText_TextChanged(sender As Object, e As EventArgs) Handles tbNameRText.TextChanged

        FiltrFileName(tbNameRText)
        MakeFileName()
    End Sub

    Private Sub rbtnNameR_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnNameR.CheckedChanged
        ' Enables the box exactly when the placeholder option is not chosen. The preview is
        ' rebuilt because it switches between the bracketed placeholder and the custom text.
        tbNameRText.Enabled = rbtnNameR.Checked = False
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Disabling the custom-name radio, as happens when the short-name item is unchecked, also
    ''' disables the text box, which through its EnabledChanged handler clears the text.
    ''' </summary>
    Private Sub rbtnNameRText_EnabledChanged(sender As Object, e As EventArgs) Handles rbtnNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If rbtnNameRText.Enabled = False Then
            tbNameRText.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only filtered, since the preview shows the fixed "[E_MAIL]" placeholder rather than this
    ''' box's text.
    ''' </summary>
    Private Sub tbE_MAIL_TextChanged(sender As Object, e As EventArgs) Handles tbE_MAIL.TextChanged
        FiltrFileName(tbE_MAIL)
    End Sub
End Class
