''' <summary>
''' Builds a letter file-name template from an ordered, checkable list of items, shows a live
''' preview in tbFileName, and stores the layout through SetPrivateIni/GetPrivateIni using gAppName,
''' gBCCASSETFileName and keys prefixed UVED_ENDPS_. On load, ReadTunerFileName restores saved rows,
''' check states and texts; if no rows come back, a built-in default layout is used. Moving rows,
''' checking items and editing texts all end in a preview rebuild that joins the checked items in
''' list order. The shared flag blnNeedDefEnabled stops row moves from being handled as user checks.
''' Saving runs Check first, so nothing is written until every checked item has the text it needs.
''' </summary>
Public Class FrmTunerUVED_ENDPS
    ''' <summary>
    ''' While False, ChkListBox1_ItemCheck does nothing. The move buttons clear it because the swaps
    ''' call SetItemChecked, which raises ItemCheck. The handler would then enable or disable the
    ''' selected row's editor for a check that is only being moved. The flag is set back to True
    ''' before MakeFileName runs.
    ''' </summary>
    Dim blnNeedDefEnabled As Boolean = True
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every editor is disabled before loading. ItemCheck, which is raised while saved or default
    ''' rows are checked, then re-enables only the editors of checked items.
    ''' </summary>
    Private Sub FrmTunerFileName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim prTuner_NAMER As Boolean = False
        Dim prTuner_E_MAIL As Boolean = False
        tbFreeText1.Enabled = False
        tbFreeText2.Enabled = False
        tbFreeText3.Enabled = False
        tbFreeText4.Enabled = False
        tbFreeText5.Enabled = False
        tbFreeText6.Enabled = False
        tbFreeText7.Enabled = False
        tbINN.Enabled = False
        cmbFormat_CurrentDate.Enabled = False
        cmbFormat_CurrentDate.SelectedIndex = 0
        rbtnNameR.Enabled = False
        rbtnNameRText.Enabled = False
        tbNameRText.Enabled = False
        tbE_MAIL.Enabled = False
        ChkListBox1.Items.Clear()
        ' Clears the list and fills it from settings. The two flags come back True when the saved
        ' layout already contains the short-name row or the e-mail row.
        ReadTunerFileName(prTuner_NAMER, prTuner_E_MAIL)
        ' An empty list means no usable saved layout. The default order is free text 1, Номер УК,
        ' free text 2, current date, free text 3 and ИНН, all checked; the remaining items are
        ' added unchecked.
        If ChkListBox1.Items.Count = 0 Then
            ChkListBox1.Items.Clear()
            ChkListBox1.Items.Add("Произвольный текст 1")
            ' The row is selected before SetItemChecked because the ItemCheck handler acts on the
            ' selected row. That handler is what enables the matching editor and rebuilds the
            ' preview.
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText1.Enabled = True
            tbFreeText1.Text = "ПИСЬМО_ИСТЕКШИЙ_УК_"
            ChkListBox1.Items.Add("Номер УК")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)

            ChkListBox1.Items.Add("Произвольный текст 2")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText2.Enabled = True
            tbFreeText2.Text = "_"

            ChkListBox1.Items.Add("Текущая дата")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            cmbFormat_CurrentDate.Enabled = True
            cmbFormat_CurrentDate.SelectedIndex = 0

            ChkListBox1.Items.Add("Произвольный текст 3")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText3.Enabled = True
            tbFreeText3.Text = "_"

            ChkListBox1.Items.Add("ИНН Клиента Банка")

            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbINN.Enabled = True

            ' These rows are left unchecked, so their editors stay disabled and they add nothing
            ' to the preview until the user checks them.
            ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")

            ChkListBox1.Items.Add("Краткое наименование Клиента Банка")

            ChkListBox1.Items.Add("E-mail Клиента Банка")

            ChkListBox1.Items.Add("Произвольный текст 4")

            ChkListBox1.Items.Add("Произвольный текст 5")

            ChkListBox1.Items.Add("Произвольный текст 6")

            ChkListBox1.Items.Add("Произвольный текст 7")
        Else

            ' The short-name and e-mail rows are appended when a saved layout lacks them, so both
            ' items are always offered. They are added unchecked at the end of the list.
            If prTuner_NAMER = False Then
                ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            End If
            If prTuner_E_MAIL = False Then
                ChkListBox1.Items.Add("E-mail Клиента Банка")
            End If
        End If
        ' Sets the move buttons for whatever row is selected after loading. For the default layout
        ' that is the ИНН row, index 5.
        SetBtns()
    End Sub

    ''' <summary>
    ''' Moves the selected row to the top by repeating single steps.
    ''' </summary>
    Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            ' The loop ends because each Click_Up changes SelectedIndex, which runs SetBtns.
            ' SetBtns disables btnUp once index 0 is reached. Example: from index 4 there are four
            ' swaps, through 3, 2 and 1 down to 0.
            Do While btnUp.Enabled
                Click_Up()
            Loop
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        ' Suppresses the ItemCheck side effects during the swap. The preview is then rebuilt once
        ' by MakeFileName.
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            Click_Up()
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            Click_Down()
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Moves the selected row to the bottom. Each Click_Down moves the selection, and SetBtns
    ''' disables btnDown at the last index, which ends the loop.
    ''' </summary>
    Private Sub BtnDownEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            Do While btnDown.Enabled
                Click_Down()
            Loop
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Swaps the selected row's text and check state with the row above it, then selects the row
    ''' above. This needs SelectedIndex of at least 1; callers rely on btnUp being disabled at index
    ''' 0.
    ''' </summary>
    Private Sub Click_Up()
        Dim prName As String = ""
        Dim prChecked As Boolean = False
        prName = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex)
        ' The old state is saved before the row is overwritten. A CheckState converts to Boolean
        ' as True for any state other than Unchecked.
        prChecked = ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex)
        ChkListBox1.Items.Item(ChkListBox1.SelectedIndex) = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex - 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1))
        ChkListBox1.Items.Item(ChkListBox1.SelectedIndex - 1) = prName
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, prChecked)
        ' Moving the selection raises SelectedIndexChanged, which runs SetBtns. That is how the
        ' To-top loop learns it has reached index 0.
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Mirror of Click_Up: swaps with the row below and selects it. This needs SelectedIndex of at
    ''' most Count-2, which SetBtns guards by disabling btnDown on the last row.
    ''' </summary>
    Private Sub Click_Down()
        Dim prName As String = ""
        Dim prChecked As Boolean = False
        prName = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex)
        prChecked = ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex)
        ChkListBox1.Items.Item(ChkListBox1.SelectedIndex) = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex + 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1))
        ChkListBox1.Items.Item(ChkListBox1.SelectedIndex + 1) = prName
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, prChecked)
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Enables the move buttons from the selection. With 5 rows: index 2 enables all four, index 0
    ''' disables the two up buttons, index 4 disables the two down buttons. A single selected row
    ''' disables all four. No selection (-1) disables all four.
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
    ''' Keeps the editors and the preview in step with check changes. WinForms raises ItemCheck
    ''' before the new state is stored, so the new value is only available from e.NewValue.
    ''' </summary>
    Private Sub ChkListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
        If blnNeedDefEnabled <> True Then GoTo Label_0
        Dim prName As String = ""
        Dim prEnabled As Boolean = False
        Dim prItemChecked As Boolean = False
        Dim i As Integer = 0
        ' The row name is taken from the selected row, not from e.Index. The loading code selects
        ' each row before checking it so that the two match.
        prName = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex)
        If e.NewValue = CheckState.Checked Then
            prEnabled = True
        Else
            prEnabled = False
        End If
        ' Enables the editor that belongs to the toggled item, or disables it when the item is
        ' unchecked. Items with no editor, such as Номер УК and the base identifier, have no case.
        Select Case prName
            Case "Произвольный текст 1"
                tbFreeText1.Enabled = prEnabled
            Case "Произвольный текст 2"
                tbFreeText2.Enabled = prEnabled
            Case "Произвольный текст 3"
                tbFreeText3.Enabled = prEnabled
            Case "Произвольный текст 4"
                tbFreeText4.Enabled = prEnabled
            Case "Произвольный текст 5"
                tbFreeText5.Enabled = prEnabled
            Case "Произвольный текст 6"
                tbFreeText6.Enabled = prEnabled
            Case "Произвольный текст 7"
                tbFreeText7.Enabled = prEnabled
            Case "ИНН Клиента Банка"
                tbINN.Enabled = prEnabled
            Case "Текущая дата"
                cmbFormat_CurrentDate.Enabled = prEnabled
            Case "Краткое наименование Клиента Банка"
                rbtnNameR.Enabled = prEnabled
                rbtnNameRText.Enabled = prEnabled
                ' Checking the short-name item selects the placeholder option by default.
                ' Unchecking only disables both radio buttons and leaves the choice as it was.
                If prEnabled = True Then
                    rbtnNameR.Checked = True
                End If
            Case "E-mail Клиента Банка"
                tbE_MAIL.Enabled = prEnabled
        End Select
        ' Rebuilds the preview the same way MakeFileName does. The only difference is the
        ' substitution below.
        tbFileName.Text = ""
        For i = 0 To ChkListBox1.Items.Count - 1
            prItemChecked = ChkListBox1.GetItemCheckState(i)
            ' GetItemCheckState still returns the old state for the row being toggled, so its new
            ' state is taken from e.NewValue instead.
            If i = ChkListBox1.SelectedIndex Then
                If e.NewValue = CheckState.Checked Then
                    prItemChecked = True
                Else
                    prItemChecked = False
                End If
            End If
            If prItemChecked = True Then
                prName = ChkListBox1.Items.Item(i)
                Select Case prName
                    Case "Номер УК"
                        tbFileName.Text = tbFileName.Text & "[Номер УК]"
                    Case "Базовый идентификатор Клиента Банка"
                        tbFileName.Text = tbFileName.Text & "[Базовый идентификатор]"
                    Case "ИНН Клиента Банка"
                        tbFileName.Text = tbFileName.Text & "[ИНН]"
                    Case "Текущая дата"
                        Select Case cmbFormat_CurrentDate.SelectedIndex

                            ' Date format indexes 0 to 7 each pick a Common formatting helper
                            ' applied to Now(). Any other index adds nothing to the preview.
                            Case 0 : tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYY_MM_DD(Now())
                            Case 1 : tbFileName.Text = tbFileName.Text & Common.FormatDateForDD_MM_YYYY(Now())
                            Case 2 : tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYYMMDD(Now())
                            Case 3 : tbFileName.Text = tbFileName.Text & Common.FormatDateForDDMMYYYY(Now())

                            Case 4 : tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now())
                            Case 5 : tbFileName.Text = tbFileName.Text & Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now())
                            Case 6 : tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYYMMDDHHMMSS(Now())
                            Case 7 : tbFileName.Text = tbFileName.Text & Common.FormatDateForDDMMYYYYHHMMSS(Now())

                        End Select
                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameR.Checked Then
                            tbFileName.Text = tbFileName.Text & "[Краткое наименование Клиента Банка]"
                        Else
                            tbFileName.Text = tbFileName.Text & tbNameRText.Text.Trim
                        End If
                    Case "E-mail Клиента Банка"
                        tbFileName.Text = tbFileName.Text & "[E_MAIL]"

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
        tbFileName.Text = VK.AddAccountNumberPreview(tbFileName.Text)
        tbFileName.Refresh()
Label_0:
    End Sub

    ''' <summary>
    ''' Joins the checked rows, in list order, into tbFileName. Bank-side values appear as bracketed
    ''' placeholders, free texts and a custom short name are copied literally, and the date is
    ''' formatted for the current moment. The result then goes through VK.AddAccountNumberPreview.
    ''' </summary>
    Private Sub MakeFileName()
        Dim i As Integer = 0
        Dim prName As String = ""
        tbFileName.Text = ""
        For i = 0 To ChkListBox1.Items.Count - 1
            ' The CheckState is used as a Boolean here, so any state other than Unchecked counts.
            ' Example: free text 1 "ПИСЬМО_ИСТЕКШИЙ_УК_", Номер УК and free text 2 "_" give
            ' "ПИСЬМО_ИСТЕКШИЙ_УК_[Номер УК]_".
            If ChkListBox1.GetItemCheckState(i) Then
                prName = ChkListBox1.Items.Item(i)
                Select Case prName
                    Case "Номер УК"
                        tbFileName.Text = tbFileName.Text & "[Номер УК]"
                    Case "Базовый идентификатор Клиента Банка"
                        tbFileName.Text = tbFileName.Text & "[Базовый идентификатор]"
                    Case "ИНН Клиента Банка"
                        tbFileName.Text = tbFileName.Text & "[ИНН]"
                    Case "Текущая дата"
                        Select Case cmbFormat_CurrentDate.SelectedIndex

                            Case 0 : tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYY_MM_DD(Now())
                            Case 1 : tbFileName.Text = tbFileName.Text & Common.FormatDateForDD_MM_YYYY(Now())
                            Case 2 : tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYYMMDD(Now())
                            Case 3 : tbFileName.Text = tbFileName.Text & Common.FormatDateForDDMMYYYY(Now())

                            Case 4 : tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now())
                            Case 5 : tbFileName.Text = tbFileName.Text & Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now())
                            Case 6 : tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYYMMDDHHMMSS(Now())
                            Case 7 : tbFileName.Text = tbFileName.Text & Common.FormatDateForDDMMYYYYHHMMSS(Now())

                        End Select
                    ' The placeholder option adds a bracketed tag. The custom option adds the
                    ' trimmed text of tbNameRText, which adds nothing if the text is empty.
                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameR.Checked Then
                            tbFileName.Text = tbFileName.Text & "[Краткое наименование Клиента Банка]"
                        Else
                            tbFileName.Text = tbFileName.Text & tbNameRText.Text.Trim
                        End If
                    Case "E-mail Клиента Банка"
                        tbFileName.Text = tbFileName.Text & "[E_MAIL]"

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
        tbFileName.Text = VK.AddAccountNumberPreview(tbFileName.Text)
        tbFileName.Refresh()
    End Sub

    Private Sub NumUpDnCount_Symbols_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        MakeFileName()
    End Sub

    Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
        MakeFileName()
    End Sub

    Private Sub cmbFormat_D_REFER_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Each free-text box goes through Common.FiltrFileName before the preview is rebuilt, so the
    ''' preview reflects the text after filtering.
    ''' </summary>
    Private Sub tbFreeText1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText1.TextChanged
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
    ''' There is no preview rebuild here. The preview shows only the [ИНН] placeholder and never
    ''' this box's text, which is just checked by Check and saved.
    ''' </summary>
    Private Sub tbINN_TextChanged(sender As Object, e As EventArgs) Handles tbINN.TextChanged
        Common.FiltrFileName(tbINN)
    End Sub
    ''' <summary>
    ''' Nothing is written unless Check passes. Check shows its own message and focuses the
    ''' offending box.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Check() = True Then
            SaveTunerFileName()
        End If
    End Sub

    ''' <summary>
    ''' Writes one name key and one check key per row, indexed by position, then the texts, the date
    ''' format index and the short-name text. Any exception is reported through MsgError, and the
    ''' settings written before the failure stay written.
    ''' </summary>
    Private Sub SaveTunerFileName()
        Dim i As Integer = 0
        Try
            For i = 0 To ChkListBox1.Items.Count - 1
                ' Example: the row at index 2 is stored under UVED_ENDPS_ITEM_NAME2.
                ' ReadTunerFileName reads these keys back in the same order.
                SetPrivateIni(gAppName, "UVED_ENDPS_ITEM_NAME" + i.ToString.Trim, ChkListBox1.Items.Item(i), gBCCASSETFileName)
            Next
            For i = 0 To ChkListBox1.Items.Count - 1
                ' A checked row is stored as "1" and an unchecked one as "0". On reading, any
                ' value other than "1" becomes unchecked.
                SetPrivateIni(gAppName, "UVED_ENDPS_ITEM_CHEKED" + i.ToString.Trim, IIf(ChkListBox1.GetItemCheckState(i) = CheckState.Checked, "1", "0"), gBCCASSETFileName)
            Next
            SetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT1", tbFreeText1.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT2", tbFreeText2.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT3", tbFreeText3.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT4", tbFreeText4.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT5", tbFreeText5.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT6", tbFreeText6.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT7", tbFreeText7.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ENDPS_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ENDPS_INN", tbINN.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ENDPS_NAMER_TEXT", tbNameRText.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ENDPS_E_MAIL", tbE_MAIL.Text.Trim, gBCCASSETFileName)
            MsgBox(Me.Text + " сохранена.", MsgBoxStyle.Information, Me.Text)
            ' saveFlag_Update_OK is set only after every write and the confirmation message have
            ' finished without an exception.
            saveFlag_Update_OK = True
        Catch ex As Exception
            MsgError("Ошибка при cохранении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        End Try
    End Sub

    ''' <summary>
    ''' Restores the list from indexed keys 0 to 100. Reading stops at the first empty name or empty
    ''' check flag. If the list stays empty, the Load handler builds the default layout.
    ''' </summary>
    Private Sub ReadTunerFileName(ByRef prNAMER As Boolean, ByRef prE_MAIL As Boolean)
        Dim i As Integer = 0
        Dim st As String = ""
        Dim sp As String = ""
        ChkListBox1.Items.Clear()
        Try
            For i = 0 To 100
                st = GetPrivateIni(gAppName, "UVED_ENDPS_ITEM_NAME" + i.ToString.Trim, gBCCASSETFileName)
                If st.Trim.Length > 0 Then

                    ' A stored "Номер ПС" is shown as "Номер УК", so it matches the preview
                    ' branches that emit [Номер УК]. It is then saved under the new name.
                    If st.Trim = "Номер ПС" Then
                        st = "Номер УК"
                    End If
                    ChkListBox1.Items.Add(st.Trim)
                    If st.Trim = "Краткое наименование Клиента Банка" Then
                        prNAMER = True
                    End If
                    If st.Trim = "E-mail Клиента Банка" Then
                        prE_MAIL = True
                    End If
                Else
                    ' If a name is missing, the rows after it are not read. If a name is read but
                    ' its check flag is missing, the row is kept unchecked and unselected.
                    GoTo Label_0
                End If
                st = GetPrivateIni(gAppName, "UVED_ENDPS_ITEM_CHEKED" + i.ToString.Trim, gBCCASSETFileName)
                If st.Trim.Length > 0 Then
                    ' The row is selected before it is checked so that the ItemCheck handler,
                    ' which uses SelectedIndex, enables the right editor. The last row read stays
                    ' selected.
                    ChkListBox1.SelectedIndex = i
                    ChkListBox1.SetItemChecked(i, IIf(st.Trim = "1", CheckState.Checked, CheckState.Unchecked))
                Else
                    GoTo Label_0
                End If
            Next
Label_0:
            tbFreeText1.Text = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT1", gBCCASSETFileName)
            tbFreeText2.Text = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT2", gBCCASSETFileName)
            tbFreeText3.Text = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT3", gBCCASSETFileName)
            tbFreeText4.Text = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT4", gBCCASSETFileName)
            tbFreeText5.Text = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT5", gBCCASSETFileName)
            tbFreeText6.Text = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT6", gBCCASSETFileName)
            tbFreeText7.Text = GetPrivateIni(gAppName, "UVED_ENDPS_FREETEXT7", gBCCASSETFileName)
            sp = GetPrivateIni(gAppName, "UVED_ENDPS_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If sp.Trim.Length > 0 Then
                ' A value that is not a number makes Convert.ToInt32 throw. An index outside the
                ' combo's items also throws. Either way the exception is caught, and the ИНН,
                ' short-name and e-mail fields after this point are not loaded.
                cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(sp.Trim)
            End If
            tbINN.Text = GetPrivateIni(gAppName, "UVED_ENDPS_INN", gBCCASSETFileName)
            ' A non-empty saved short-name text selects the custom-text option. An empty one
            ' selects the placeholder option, which leaves tbNameRText disabled.
            sp = GetPrivateIni(gAppName, "UVED_ENDPS_NAMER_TEXT", gBCCASSETFileName)
            If sp.Trim.Length > 0 Then
                rbtnNameRText.Checked = True
                tbNameRText.Text = sp.Trim
            Else
                rbtnNameR.Checked = True
            End If
            tbE_MAIL.Text = GetPrivateIni(gAppName, "UVED_ENDPS_E_MAIL", gBCCASSETFileName)
        Catch ex As Exception
            MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when at least one row is checked and every checked row that needs text has
    ''' it. It stops at the first failure, shows a message and focuses that box. Because the result
    ''' starts as False, the Label_exit path returns False.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer
        Dim prTuner As Boolean = False
        Dim prItemName As String = ""
        Check = False
        For i = 0 To ChkListBox1.Items.Count - 1
            If ChkListBox1.GetItemCheckState(i) = CheckState.Checked Then
                prTuner = True
                prItemName = ChkListBox1.Items(i)
                Select Case prItemName
                    Case "ИНН Клиента Банка"
                        If tbINN.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbINN.Focus()
                            GoTo Label_exit
                        End If

                    ' The date row only needs a format choice, and it never causes a failure.
                    ' Номер УК and the base identifier have no case at all, so they always pass.
                    Case "Текущая дата"
                    Case "Краткое наименование Клиента Банка"
                        ' Custom text is required only when the custom option is chosen. The
                        ' placeholder option needs nothing. Example: placeholder chosen with an
                        ' empty box passes.
                        If rbtnNameRText.Checked And tbNameRText.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Краткое наименование Клиента Банка""", MsgBoxStyle.Exclamation, Me.Text)
                            tbNameRText.Focus()
                            GoTo Label_exit
                        End If
                    Case "E-mail Клиента Банка"
                        If tbE_MAIL.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии E-mail Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbE_MAIL.Focus()
                            GoTo Label_exit
                        End If
                    Case "Произвольный текст 1"
                        If tbFreeText1.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 1""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText1.Focus()
                            GoTo Label_exit
                        End If
                    Case "Произвольный текст 2"
                        If tbFreeText2.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 2""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText2.Focus()
                            GoTo Label_exit
                        End If
                    Case "Произвольный текст 3"
                        If tbFreeText3.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 3""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText3.Focus()
                            GoTo Label_exit
                        End If
                    Case "Произвольный текст 4"
                        If tbFreeText4.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 4""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText4.Focus()
                            GoTo Label_exit
                        End If
                    Case "Произвольный текст 5"
                        If tbFreeText5.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 5""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText5.Focus()
                            GoTo Label_exit
                        End If
                    Case "Произвольный текст 6"
                        If tbFreeText6.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 6""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText6.Focus()
                            GoTo Label_exit
                        End If
                    Case "Произвольный текст 7"
                        If tbFreeText7.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 7""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText7.Focus()
                            GoTo Label_exit
                        End If
                End Select
            End If
        Next
        ' prTuner is set for any checked row, so a layout whose only checked row is Номер УК still
        ' passes.
        If prTuner = False Then
            MsgBox("Не выбраны элементы, входящие в имя файла письма.", MsgBoxStyle.Exclamation, Me.Text)
            GoTo Label_exit
        End If
        Check = True
        Exit Function
Label_exit:
    End Function

    ''' <summary>
    ''' The custom-text box is editable only while its option is chosen. Its text is cleared when
    ''' the box is disabled.
    ''' </summary>
    Private Sub rbtnNameRText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameRText.CheckedChanged
        tbNameRText.Enabled = rbtnNameRText.Checked
    End Sub

    ''' <summary>
    ''' When the box is disabled, its text is cleared, so a stale custom name cannot be saved or
    ''' previewed. The clearing is skipped when EnabledChangedByForm returns True.
    ''' </summary>
    Private Sub tbNameRText_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbNameRText.Enabled = False Then
            tbNameRText.Text = ""
        End If
    End Sub

    Private Sub tbNameRText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNameRText.TextChanged
        Common.FiltrFileName(tbNameRText)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' The two radio buttons are complementary, so this handler also drives the text box and
    ''' rebuilds the preview for either switch.
    ''' </summary>
    Private Sub rbtnNameR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameR.CheckedChanged
        tbNameRText.Enabled = Not rbtnNameR.Checked
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Disabling the custom-text option, which happens when the short-name item is unchecked, also
    ''' disables the text box. That in turn clears its text.
    ''' </summary>
    Private Sub rbtnNameRText_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If rbtnNameRText.Enabled = False Then
            tbNameRText.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The e-mail box is filtered but does not rebuild the preview, because the preview shows only
    ''' the [E_MAIL] placeholder.
    ''' </summary>
    Private Sub tbE_MAIL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbE_MAIL.TextChanged
        Common.FiltrFileName(tbE_MAIL)
    End Sub


End Class
