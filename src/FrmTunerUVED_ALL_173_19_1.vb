''' <summary>
''' Lets the user choose and order the pieces of a notification file name, shows a preview of the
''' result and stores the choice in an INI file. On load, ReadTunerFileName fills the checked list
''' from saved keys. An empty list gets a default layout; otherwise a missing name or e-mail item is
''' appended. Checking an item enables its editor through ItemCheck, and the move buttons swap
''' neighbouring rows with blnNeedDefEnabled lowered so that ItemCheck ignores those swaps. Each
''' change ends in a rebuilt preview in tbFileName, built by ItemCheck itself or by MakeFileName,
''' and saving runs Check before writing the items, their check flags and the editor texts.
''' </summary>
Public Class FrmTunerUVED_ALL_173_19_1

    ''' <summary>
    ''' While this is False, ChkListBox1_ItemCheck does nothing. The move handlers lower it around
    ''' Click_Up and Click_Down so that the check states copied between rows do not toggle editors
    ''' or rebuild the preview for the wrong item. They raise it again afterwards and call
    ''' MakeFileName themselves.
    ''' </summary>
    Private blnNeedDefEnabled As Boolean = True
    ''' <summary>
    ''' Shared, so it outlives the form instance. It is set True only after every INI write in
    ''' SaveTunerFileName has succeeded, and nothing here resets it.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Starts with every editor disabled so that only items checked during loading get theirs
    ''' enabled. That happens through ItemCheck when ReadTunerFileName checks saved items, or
    ''' explicitly in the default layout below.
    ''' </summary>
    Private Sub FrmTunerFileName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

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
        ' Index 0 is the default date format; a saved format replaces it in ReadTunerFileName.
        cmbFormat_CurrentDate.SelectedIndex = 0
        rbtnNameR.Enabled = False
        rbtnNameRText.Enabled = False
        tbNameRText.Enabled = False
        tbE_MAIL.Enabled = False

        ChkListBox1.Items.Clear()
        'Считываем настроки 
        ReadTunerFileName(prNAMER, prE_MAIL)

        ' An empty list means no first item name was saved. In that case the default layout is
        ' built: five checked items whose editors are enabled here, followed by six unchecked
        ' ones.
        If ChkListBox1.Items.Count = 0 Then
            ChkListBox1.Items.Clear()
            ChkListBox1.Items.Add("Произвольный текст 1")
            ' Selecting the new row before SetItemChecked matters because ItemCheck finds the
            ' toggled item through SelectedIndex, not through the event index.
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText1.Enabled = True
            ' Assigning the text raises TextChanged, which filters the text and rebuilds the
            ' preview.
            tbFreeText1.Text = "УВЕДОМЛЕНИЕ_О_СНОС"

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

            ' Items added without SetItemChecked stay unchecked, and their editors stay disabled.
            ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")
            ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            ChkListBox1.Items.Add("E-mail Клиента Банка")

            ChkListBox1.Items.Add("Произвольный текст 4")
            ChkListBox1.Items.Add("Произвольный текст 5")
            ChkListBox1.Items.Add("Произвольный текст 6")
            ChkListBox1.Items.Add("Произвольный текст 7")
        Else
            ' A saved list that lacks the name or e-mail item still offers it, unchecked, at the
            ' end of the list.
            If prNAMER = False Then
                ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            End If
            If prE_MAIL = False Then
                ChkListBox1.Items.Add("E-mail Клиента Банка")
            End If

        End If
        ' Sets the move buttons from whichever row was selected last during loading.
        SetBtns()

    End Sub

    ''' <summary>
    ''' Moves the selected item to the top by repeating Click_Up. Each move changes SelectedIndex,
    ''' whose handler calls SetBtns, and btnUp turns off once the item reaches row 0. For example,
    ''' from row 3 the loop runs three times.
    ''' </summary>
    Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then

            While btnUp.Enabled

                Click_Up()

            End While
        End If
        ' ItemCheck was muted during the moves, so the preview is rebuilt here once.
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Moves the selected item one row up. btnUp is enabled only when SelectedIndex is at least 1,
    ''' so the row above exists.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        blnNeedDefEnabled = False

        If ChkListBox1.SelectedIndex >= 0 Then
            Click_Up()
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub


    ''' <summary>
    ''' Mirror of btnUp_Click. btnDown is disabled on the last row, so the row below exists.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        blnNeedDefEnabled = False

        If ChkListBox1.SelectedIndex >= 0 Then

            Click_Down()

        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Repeats Click_Down until SetBtns disables btnDown on the last row. For example, with 11
    ''' items and row 8 selected, it moves twice.
    ''' </summary>
    Private Sub BtnDownEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click
        blnNeedDefEnabled = False

        If ChkListBox1.SelectedIndex >= 0 Then
            While btnDown.Enabled
                Click_Down()
            End While
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Swaps the caption and check state of the selected row with the row above, then selects the
    ''' moved item at its new row. The caption and state are held first because the selected row is
    ''' overwritten before the upper row receives them. Requires SelectedIndex &gt;= 1.
    ''' </summary>
    Private Sub Click_Up()
        Dim s As String = ""
        Dim ch As Boolean = False

        s = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        ' IIf on a CheckState converts it to Boolean: Unchecked (0) gives False, while Checked (1)
        ' and Indeterminate (2) give True.
        ch = IIf(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex), True, False)

        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex - 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, IIf(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1), True, False))

        ChkListBox1.Items(ChkListBox1.SelectedIndex - 1) = s
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, ch)

        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1
        ' Gives keyboard focus back to the list after the button click.
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same swap as Click_Up, but with the row below; requires SelectedIndex to be above the last
    ''' row.
    ''' </summary>
    Private Sub Click_Down()
        Dim s As String = ""
        Dim ch As Boolean = False

        s = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        ch = IIf(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex), True, False)

        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex + 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, IIf(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1), True, False))

        ChkListBox1.Items(ChkListBox1.SelectedIndex + 1) = s
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, ch)

        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Disables all four move buttons and enables them when a row is selected. It then turns off
    ''' the up pair on row 0 and the down pair on the last row. With no selection (-1) everything
    ''' stays off, and with a single item both pairs end off because row 0 is also the last row.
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

    Private Sub ChkListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkListBox1.SelectedIndexChanged
        SetBtns()
    End Sub

    ''' <summary>
    ''' Runs before CheckedListBox applies the new state, so GetItemCheckState still returns the old
    ''' value here. It enables or disables the editor matching the toggled item, then builds the
    ''' preview itself using e.NewValue for the selected row. Calling MakeFileName instead would
    ''' read the old state.
    ''' </summary>
    Private Sub ChkListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
        If blnNeedDefEnabled = True Then
            Dim s As String = ""
            Dim lCh As Boolean = False
            Dim ch As Boolean = False
            Dim i As Integer = 0

            ' The toggled item is taken from SelectedIndex rather than e.Index, which is why code
            ' that checks items selects the row first.
            s = ChkListBox1.Items(ChkListBox1.SelectedIndex)
            If e.NewValue = CheckState.Checked Then
                lCh = True
            Else
                lCh = False
            End If

            Select Case s
                Case "Произвольный текст 1"
                    tbFreeText1.Enabled = lCh
                Case "Произвольный текст 2"
                    tbFreeText2.Enabled = lCh
                Case "Произвольный текст 3"
                    tbFreeText3.Enabled = lCh
                Case "Произвольный текст 4"
                    tbFreeText4.Enabled = lCh
                Case "Произвольный текст 5"
                    tbFreeText5.Enabled = lCh
                Case "Произвольный текст 6"
                    tbFreeText6.Enabled = lCh
                Case "Произвольный текст 7"
                    tbFreeText7.Enabled = lCh
                Case "ИНН Клиента Банка"
                    tbINN.Enabled = lCh
                Case "Текущая дата"
                    cmbFormat_CurrentDate.Enabled = lCh
                Case "Краткое наименование Клиента Банка"
                    rbtnNameR.Enabled = lCh
                    rbtnNameRText.Enabled = lCh
                    ' Checking the name item resets it to placeholder mode;
                    ' rbtnNameR_CheckedChanged then disables the custom text box.
                    If lCh Then
                        rbtnNameR.Checked = True
                    End If
                Case "E-mail Клиента Банка"
                    tbE_MAIL.Enabled = lCh
            End Select

            ' Same assembly as MakeFileName, except for the substituted state of the selected row.
            tbFileName.Text = ""

            For i = 0 To ChkListBox1.Items.Count - 1
                ch = IIf(ChkListBox1.GetItemCheckState(i), True, False)
                If i = ChkListBox1.SelectedIndex Then
                    If e.NewValue = CheckState.Checked Then
                        ch = True
                    Else
                        ch = False
                    End If

                End If
                If ch Then
                    s = ChkListBox1.Items(i)
                    Select Case s
                        Case "Базовый идентификатор Клиента Банка"
                            tbFileName.Text &= "[Базовый идентификатор]"
                        Case "ИНН Клиента Банка"
                            tbFileName.Text &= "[ИНН]"
                        Case "Текущая дата"
                            ' Indexes 0 to 7 pick a formatter applied to Now; any other index adds
                            ' nothing for the date.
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
                                tbFileName.Text &= tbNameRText.Text.Trim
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
            ' Both preview builders pass the assembled text through AddAccountNumberPreview before
            ' showing it.
            tbFileName.Text = AddAccountNumberPreview(tbFileName.Text)

            tbFileName.Refresh()

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the preview from the current check states, in list order. It adds placeholder tags
    ''' for the base identifier, INN and e-mail, the formatted current date, the name as a tag or as
    ''' trimmed custom text, and the free texts untrimmed. With the default layout the result is
    ''' free text 1, the FormatDateForYYYY_MM_DD result, "_", "[ИНН]", "_", then the
    ''' AddAccountNumberPreview pass.
    ''' </summary>
    Private Sub MakeFileName()
        Dim i As Integer = 0
        Dim s As String = ""

        tbFileName.Text = ""

        ' CheckState converts to Boolean as in Click_Up, so Indeterminate rows count as checked.
        For i = 0 To ChkListBox1.Items.Count - 1
            If IIf(ChkListBox1.GetItemCheckState(i), True, False) Then
                s = ChkListBox1.Items(i)
                Select Case s
                    Case "Базовый идентификатор Клиента Банка"
                        tbFileName.Text &= "[Базовый идентификатор]"
                    Case "ИНН Клиента Банка"
                        tbFileName.Text &= "[ИНН]"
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
                            tbFileName.Text &= tbNameRText.Text.Trim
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
        tbFileName.Text = AddAccountNumberPreview(tbFileName.Text)
        tbFileName.Refresh()

    End Sub

    Private Sub NumUpDnCount_Symbols_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' A change of date format alters the preview even though no item is toggled.
    ''' </summary>
    Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
        MakeFileName()
    End Sub

    Private Sub cmbFormat_D_REFER_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Each free-text box is filtered through FiltrFileName before the preview is rebuilt from its
    ''' text.
    ''' </summary>
    Private Sub tbFreeText1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText1.TextChanged
        FiltrFileName(tbFreeText1)
        MakeFileName()
    End Sub

    Private Sub tbFreeText2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText2.TextChanged
        FiltrFileName(tbFreeText2)
        MakeFileName()
    End Sub

    Private Sub tbFreeText3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText3.TextChanged
        FiltrFileName(tbFreeText3)
        MakeFileName()
    End Sub

    Private Sub tbFreeText4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText4.TextChanged
        FiltrFileName(tbFreeText4)
        MakeFileName()
    End Sub

    Private Sub tbFreeText5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText5.TextChanged
        FiltrFileName(tbFreeText5)
        MakeFileName()
    End Sub

    Private Sub tbFreeText6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText6.TextChanged
        FiltrFileName(tbFreeText6)
        MakeFileName()
    End Sub

    Private Sub tbFreeText7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText7.TextChanged
        FiltrFileName(tbFreeText7)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Only filters: the preview shows the "[ИНН]" tag, not this text, so no rebuild is needed.
    ''' </summary>
    Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        FiltrFileName(tbINN)
    End Sub

    ''' <summary>
    ''' Nothing is written unless Check accepts the current layout.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Check() = True Then
            SaveTunerFileName()
        End If
    End Sub

    ''' <summary>
    ''' Stores the list as indexed pairs ITEM_NAME&lt;i&gt; and ITEM_CHEKED&lt;i&gt; in
    ''' gBCCASSETFileName, in the current order, so ReadTunerFileName restores that order. Texts are
    ''' trimmed on write. Any exception shows MsgError and leaves saveFlag_Update_OK unchanged,
    ''' while keys written before the failure stay written.
    ''' </summary>
    Private Sub SaveTunerFileName()
        Dim I As Integer = 0

        Try

            For I = 0 To ChkListBox1.Items.Count - 1
                INIFILES.SetPrivateIni(gAppName, "UVED_ALL_173_19_1_ITEM_NAME" & I.ToString.Trim, ChkListBox1.Items(I), gBCCASSETFileName)
            Next I

            For I = 0 To ChkListBox1.Items.Count - 1
                ' Only CheckState.Checked is stored as "1"; Indeterminate is saved as "0".
                INIFILES.SetPrivateIni(gAppName, "UVED_ALL_173_19_1_ITEM_CHEKED" & I.ToString.Trim, IIf(ChkListBox1.GetItemCheckState(I) = CheckState.Checked, "1", "0"), gBCCASSETFileName)
            Next I

            INIFILES.SetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT1", tbFreeText1.Text.Trim, gBCCASSETFileName)
            INIFILES.SetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT2", tbFreeText2.Text.Trim, gBCCASSETFileName)
            INIFILES.SetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT3", tbFreeText3.Text.Trim, gBCCASSETFileName)
            INIFILES.SetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT4", tbFreeText4.Text.Trim, gBCCASSETFileName)
            INIFILES.SetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT5", tbFreeText5.Text.Trim, gBCCASSETFileName)
            INIFILES.SetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT6", tbFreeText6.Text.Trim, gBCCASSETFileName)
            INIFILES.SetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT7", tbFreeText7.Text.Trim, gBCCASSETFileName)

            INIFILES.SetPrivateIni(gAppName, "UVED_ALL_173_19_1_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString.Trim, gBCCASSETFileName)
            INIFILES.SetPrivateIni(gAppName, "UVED_ALL_173_19_1_INN", tbINN.Text.Trim, gBCCASSETFileName)

            INIFILES.SetPrivateIni(gAppName, "UVED_ALL_173_19_1_NAMER_TEXT", tbNameRText.Text.Trim, gBCCASSETFileName)
            INIFILES.SetPrivateIni(gAppName, "UVED_ALL_173_19_1_E_MAIL", tbE_MAIL.Text.Trim, gBCCASSETFileName)

            MsgBox(Me.Text & " сохранена.", MsgBoxStyle.Information, Me.Text)
            saveFlag_Update_OK = True
        Catch ex As Exception
            MsgError("Ошибка при cохранении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        End Try


    End Sub

    ''' <summary>
    ''' Loads saved items from keys with indexes 0 to 100 and stops at the first empty name. An item
    ''' whose check-flag key is empty is still added, but left unchecked, and the loop ends there.
    ''' prNAMER and prE_MAIL report whether the name and e-mail items were seen, so Load can append
    ''' the missing ones.
    ''' </summary>
    Private Sub ReadTunerFileName(ByRef prNAMER As Boolean, ByRef prE_MAIL As Boolean)
        Dim I As Integer = 0
        Dim s As String = ""

        ChkListBox1.Items.Clear()
        Try

            For I = 0 To 100

                s = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_ITEM_NAME" & I.ToString.Trim, gBCCASSETFileName)
                If s.Trim.Length > 0 Then
                    ChkListBox1.Items.Add(s.Trim)
                    If s.Trim = "Краткое наименование Клиента Банка" Then
                        prNAMER = True
                    End If
                    If s.Trim = "E-mail Клиента Банка" Then
                        prE_MAIL = True
                    End If

                    s = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_ITEM_CHEKED" & I.ToString.Trim, gBCCASSETFileName)
                    If s.Trim.Length > 0 Then
                        ChkListBox1.SelectedIndex = I
                        ' The IIf yields a CheckState that converts to the Boolean parameter:
                        ' Checked (1) to True and Unchecked (0) to False.
                        ChkListBox1.SetItemChecked(I, IIf(s.Trim = "1", CheckState.Checked, CheckState.Unchecked))
                    Else
                        Exit For
                    End If
                Else
                    Exit For
                End If

            Next I

            tbFreeText1.Text = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT1", gBCCASSETFileName)
            tbFreeText2.Text = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT2", gBCCASSETFileName)
            tbFreeText3.Text = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT3", gBCCASSETFileName)
            tbFreeText4.Text = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT4", gBCCASSETFileName)
            tbFreeText5.Text = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT5", gBCCASSETFileName)
            tbFreeText6.Text = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT6", gBCCASSETFileName)
            tbFreeText7.Text = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FREETEXT7", gBCCASSETFileName)


            ' An empty value keeps the default index 0. A non-numeric value makes Convert.ToInt32
            ' throw, and an index outside the combo items makes SelectedIndex throw. Either lands
            ' in the Catch, so the INN, name and e-mail values below are not read.
            s = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If s.Trim.Length > 0 Then
                cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(s.Trim)
            End If

            tbINN.Text = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_INN", gBCCASSETFileName)

            s = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_NAMER_TEXT", gBCCASSETFileName)
            ' Non-empty saved name text switches to custom mode before the text is assigned.
            ' Checking rbtnNameRText unchecks rbtnNameR, and both CheckedChanged handlers enable
            ' tbNameRText.
            If s.Trim.Length > 0 Then
                rbtnNameRText.Checked = True
                tbNameRText.Text = s.Trim
            Else
                rbtnNameR.Checked = True
            End If

            tbE_MAIL.Text = INIFILES.GetPrivateIni(gAppName, "UVED_ALL_173_19_1_E_MAIL", gBCCASSETFileName)


        Catch ex As Exception
            MsgError("Ошибка при чтении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        End Try


    End Sub

    ''' <summary>
    ''' Validates the layout in list order and stops at the first checked item whose required text
    ''' is blank, showing a message and focusing its box. The name item needs text only in custom
    ''' mode, and the base identifier and date need none. It also returns False when nothing is
    ''' checked. Example: with INN above free text 2, both checked and empty, only the INN message
    ''' appears.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer = 0
        Dim bIsChecked As Boolean = False
        Dim sItem As String = ""

        Check = False
        For i = 0 To ChkListBox1.Items.Count - 1
            If ChkListBox1.GetItemCheckState(i) = CheckState.Checked Then
                bIsChecked = True
                sItem = ChkListBox1.Items(i)
                Select Case sItem
                    Case "ИНН Клиента Банка"
                        If tbINN.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbINN.Focus()
                            Exit Function
                        End If
                    Case "Текущая дата"
                        'Ничего не проверяем

                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameRText.Checked = True And tbNameRText.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Краткое наименование Клиента Банка""", MsgBoxStyle.Exclamation, Me.Text)
                            tbNameRText.Focus()
                            Exit Function
                        End If

                    Case "E-mail Клиента Банка"
                        If tbE_MAIL.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии E-mail Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbE_MAIL.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 1"
                        If tbFreeText1.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 1""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText1.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 2"
                        If tbFreeText2.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 2""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText2.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 3"
                        If tbFreeText3.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 3""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText3.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 4"
                        If tbFreeText4.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 4""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText4.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 5"
                        If tbFreeText5.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 5""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText5.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 6"
                        If tbFreeText6.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 6""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText6.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 7"
                        If tbFreeText7.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 7""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText7.Focus()
                            Exit Function
                        End If

                End Select
            End If
        Next
        If bIsChecked = False Then
            MsgBox("Не выбраны элементы, входящие в имя файла уведомления.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If

        Return True
    End Function

    ''' <summary>
    ''' rbtnNameRText and rbtnNameR form a pair, and each handler keeps tbNameRText enabled exactly
    ''' when custom text is chosen.
    ''' </summary>
    Private Sub rbtnNameRText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameRText.CheckedChanged
        tbNameRText.Enabled = rbtnNameRText.Checked
    End Sub

    ''' <summary>
    ''' Disabling the box clears its text, which through TextChanged removes the custom name from
    ''' the preview. This is skipped when EnabledChangedByForm returns True.
    ''' </summary>
    Private Sub tbNameRText_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbNameRText.Enabled = False Then
            tbNameRText.Text = ""
        End If
    End Sub

    Private Sub tbNameRText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNameRText.TextChanged
        FiltrFileName(tbNameRText)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Rebuilds the preview because switching mode changes the name piece between the tag and the
    ''' custom text.
    ''' </summary>
    Private Sub rbtnNameR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameR.CheckedChanged
        tbNameRText.Enabled = Not rbtnNameR.Checked
        MakeFileName()
    End Sub

    ''' <summary>
    ''' ItemCheck disables this radio when the name item is unchecked. Disabling the text box along
    ''' with it then clears the custom text through tbNameRText_EnabledChanged, unless
    ''' EnabledChangedByForm returns True.
    ''' </summary>
    Private Sub rbtnNameRText_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If rbtnNameRText.Enabled = False Then
            tbNameRText.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only filters: the preview uses the "[E_MAIL]" tag, not this text.
    ''' </summary>
    Private Sub tbE_MAIL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbE_MAIL.TextChanged
        FiltrFileName(tbE_MAIL)

    End Sub


End Class
