''' <summary>
''' Lets the user choose and order the parts of a notice file name in a checked list, previews the
''' resulting name, and stores the layout in the program's settings file. On load, ReadTunerFileName
''' fills the list from saved keys; if nothing was saved, a default list of thirteen parts is built.
''' Checking an item enables its input controls through the ItemCheck handler, and both that handler
''' and MakeFileName rebuild the preview by walking the list in order and appending one piece per
''' checked item. The move buttons swap neighbouring items while blnNeedDefEnabled is False, so the
''' ItemCheck side effects stay off, and then rebuild the preview themselves. Saving runs Check
''' first and writes each item name, its check flag and the inputs' texts to the same keys that
''' loading reads.
''' </summary>
Public Class FrmTunerUVED_NO_VIOLATIONS
    ''' <summary>
    ''' While True, the ItemCheck handler updates control enablement and the preview. The move
    ''' buttons set it False so that the SetItemChecked calls made while swapping items do not act
    ''' on the wrong item, and set it back to True afterwards.
    ''' </summary>
    Dim blnNeedDefEnabled As Boolean = True
    ''' <summary>
    ''' Set to True only after every settings key has been written without an exception. It is
    ''' Shared, so its value outlives this form instance, and nothing here resets it to False.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()

    End Sub

    Private Sub FrmTunerFileName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim prNAMER As Boolean = False
        Dim prE_MAIL As Boolean = False

        ' Every input starts disabled. Each is enabled later only when its list item becomes
        ' checked, either by the ItemCheck handler firing during ReadTunerFileName or by the
        ' default list built below.
        tbFreeText1.Enabled = False
        tbFreeText2.Enabled = False
        tbFreeText3.Enabled = False
        tbFreeText4.Enabled = False
        tbFreeText5.Enabled = False
        tbFreeText6.Enabled = False
        tbFreeText7.Enabled = False
        tbINN.Enabled = False
        cmbFormat_CurrentDate.Enabled = False
        ' Index 0 is chosen before loading so the date part has a format even when no saved format
        ' exists; a saved value read later replaces it.
        cmbFormat_CurrentDate.SelectedIndex = 0
        rbtnNameR.Enabled = False
        rbtnNameRText.Enabled = False
        tbNameRText.Enabled = False
        tbE_MAIL.Enabled = False

        ChkListBox1.Items.Clear()

        ' Clears and refills the list, and reports through the two ByRef flags whether the
        ' short-name and e-mail items were among the saved ones.
        ReadTunerFileName(prNAMER, prE_MAIL)

        ' An empty list means no saved layout, so the default is built. Free text 1, current date,
        ' free text 2, INN and reporting period are added checked in that order, and the other
        ' eight items are added unchecked.
        If ChkListBox1.Items.Count = 0 Then
            ChkListBox1.Items.Clear()

            'Первоначальное заполнение списка

            '--------------------
            ChkListBox1.Items.Add("Произвольный текст 1")
            ' The new item is selected before it is checked because the ItemCheck handler takes
            ' the item text from SelectedIndex; that is how it enables the matching input and
            ' rebuilds the preview for this item.
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)

            tbFreeText1.Enabled = True
            tbFreeText1.Text = "УВЕДОМЛЕНИЕ_ОТСУТСТВИЕ_НАРУШЕНИЙ_"

            '--------------------
            ChkListBox1.Items.Add("Текущая дата")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)

            cmbFormat_CurrentDate.Enabled = True
            cmbFormat_CurrentDate.SelectedIndex = 0

            '--------------------
            ChkListBox1.Items.Add("Произвольный текст 2")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)

            tbFreeText2.Enabled = True
            tbFreeText2.Text = "_"

            '--------------------
            ChkListBox1.Items.Add("ИНН Клиента Банка")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbINN.Enabled = True

            '--------------------
            ChkListBox1.Items.Add("Отчетный период")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)

            '--------------------
            ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")
            '--------------------
            ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            '--------------------
            ChkListBox1.Items.Add("E-mail Клиента Банка")
            '--------------------
            ChkListBox1.Items.Add("Произвольный текст 3")
            '--------------------
            ChkListBox1.Items.Add("Произвольный текст 4")
            '--------------------
            ChkListBox1.Items.Add("Произвольный текст 5")
            '--------------------
            ChkListBox1.Items.Add("Произвольный текст 6")
            '--------------------
            ChkListBox1.Items.Add("Произвольный текст 7")

        Else
            ' Saved layouts lacking these two items get them appended at the end, unchecked, so
            ' they can still be chosen. No other missing item is filled back in.
            If prNAMER = False Then '---блокируем вариант
                '--------------------
                ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            End If
            If prE_MAIL = False Then '---блокируем вариант
                '--------------------
                ChkListBox1.Items.Add("E-mail Клиента Банка")
            End If

        End If
        ' Sets the move buttons to match whatever item is selected once the list is built.
        Call SetBtns()

    End Sub

    Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            ' The loop ends because each Click_Up changes SelectedIndex, which raises
            ' SelectedIndexChanged and lets SetBtns disable btnUp at index 0. For example,
            ' starting from index 3 it runs three times.
            While btnUp.Enabled = True
                Call Click_Up()
            End While
        End If
        ' The flag is restored so later user clicks on checkboxes are handled again. The preview
        ' is rebuilt here because ItemCheck did nothing during the move.
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            Call Click_Up()
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            Call Click_Down()
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub BtnDownEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            ' Stops when SetBtns disables btnDown at the last index. For example, from index 10 in
            ' a 13-item list it runs twice.
            While btnDown.Enabled = True
                Call Click_Down()
            End While
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Swaps the selected item with the one above it, text and check state together, then moves the
    ''' selection up with it. It needs SelectedIndex of at least 1, which holds because btnUp is
    ''' enabled only then.
    ''' </summary>
    Private Sub Click_Up()
        Dim ItemText As String = ""
        Dim NewItemCheck As Boolean = False

        ItemText = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        ' Casting CheckState to Boolean maps Unchecked (0) to False and both Checked and
        ' Indeterminate to True, so an indeterminate item becomes plainly checked after a move.
        NewItemCheck = CType(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex), Boolean)

        ' The order matters: the selected slot's text and state are saved first, then overwritten
        ' with the upper item's, and finally the upper slot receives the saved values. Every step
        ' reads SelectedIndex again, so the selection must stay on the original position until the
        ' last assignment.
        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex - 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, CType(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1), Boolean))

        ChkListBox1.Items(ChkListBox1.SelectedIndex - 1) = ItemText
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, NewItemCheck)

        ' Setting the new index raises SelectedIndexChanged, which calls SetBtns; the move-to-top
        ' and move-to-bottom loops rely on this to stop.
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Mirrors Click_Up toward the end of the list and needs SelectedIndex below Items.Count - 1,
    ''' which holds because btnDown is enabled only then. For example, in a 13-item list, moving
    ''' index 11 swaps it with 12 and leaves index 12 selected.
    ''' </summary>
    Private Sub Click_Down()
        Dim ItemText As String = ""
        Dim NewItemCheck As Boolean = False

        ItemText = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        NewItemCheck = CType(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex), Boolean)

        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex + 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, CType(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1), Boolean))

        ChkListBox1.Items(ChkListBox1.SelectedIndex + 1) = ItemText
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, NewItemCheck)

        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' All four move buttons start disabled and are enabled only when something is selected. The up
    ''' pair is then turned off at the first index and the down pair at the last. For example, with
    ''' a single item selected at index 0, both checks hit and all four buttons stay disabled.
    ''' </summary>
    Private Sub SetBtns()
        btnUp.Enabled = False
        BtnUpBegin.Enabled = False
        btnDown.Enabled = False
        BtnDownEnd.Enabled = False

        If ChkListBox1.Items.Count <= 0 Then
            Exit Sub
        End If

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

    End Sub

    Private Sub ChkListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkListBox1.SelectedIndexChanged
        Call SetBtns()
    End Sub

    ''' <summary>
    ''' Keeps the inputs and the preview in step with a checkbox that is about to change. It does
    ''' nothing while a move button holds blnNeedDefEnabled False.
    ''' </summary>
    Private Sub ChkListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
        If blnNeedDefEnabled = True Then
            Dim ItemText As String = ""
            Dim NewItemCheck As Boolean = False
            Dim NeedCheck As Boolean = False
            Dim i As Integer = 0

            ' The changed item is found through SelectedIndex, so the code paths that check items
            ' programmatically (Load, ReadTunerFileName) select the item first.
            ItemText = ChkListBox1.Items(ChkListBox1.SelectedIndex)

            If e.NewValue = CheckState.Checked Then
                NewItemCheck = True
            Else
                NewItemCheck = False
            End If

            Select Case ItemText
                Case "Произвольный текст 1"
                    tbFreeText1.Enabled = NewItemCheck
                Case "Произвольный текст 2"
                    tbFreeText2.Enabled = NewItemCheck
                Case "Произвольный текст 3"
                    tbFreeText3.Enabled = NewItemCheck
                Case "Произвольный текст 4"
                    tbFreeText4.Enabled = NewItemCheck
                Case "Произвольный текст 5"
                    tbFreeText5.Enabled = NewItemCheck
                Case "Произвольный текст 6"
                    tbFreeText6.Enabled = NewItemCheck
                Case "Произвольный текст 7"
                    tbFreeText7.Enabled = NewItemCheck
                Case "ИНН Клиента Банка"
                    tbINN.Enabled = NewItemCheck
                Case "Текущая дата"
                    cmbFormat_CurrentDate.Enabled = NewItemCheck
                Case "Краткое наименование Клиента Банка"
                    rbtnNameR.Enabled = NewItemCheck
                    rbtnNameRText.Enabled = NewItemCheck
                    ' Checking the short-name item always switches it to the placeholder option,
                    ' so the typed-name box becomes disabled.
                    If NewItemCheck = True Then
                        rbtnNameR.Checked = True
                    End If
                Case "E-mail Клиента Банка"
                    tbE_MAIL.Enabled = NewItemCheck

            End Select

            ' The preview is rebuilt here rather than by calling MakeFileName because WinForms
            ' raises ItemCheck before applying the new state, so the list still holds the old
            ' value. The loop substitutes e.NewValue for the selected item. Any change to the
            ' name-building rules must be made both here and in MakeFileName.
            tbFileName.Text = ""
            For i = 0 To ChkListBox1.Items.Count - 1
                NeedCheck = CType(ChkListBox1.GetItemCheckState(i), Boolean)

                If i = ChkListBox1.SelectedIndex Then
                    If e.NewValue = CheckState.Checked Then
                        NeedCheck = True
                    Else
                        NeedCheck = False
                    End If
                End If

                If NeedCheck = True Then
                    ItemText = ChkListBox1.Items(i)
                    Select Case ItemText
                        Case "Текущая дата"
                            ' SelectedIndex 0 to 7 picks one of eight date formatter functions;
                            ' any other index, including -1, adds nothing to the name.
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
                                tbFileName.Text += tbNameRText.Text.Trim
                            End If
                        Case "E-mail Клиента Банка"
                            tbFileName.Text += "[E_MAIL]"
                        Case "Отчетный период"
                            ' The reporting period is the current year, an underscore and the
                            ' month padded to two digits: month 3 gives 03, and month 11 stays 11.
                            ' IIf evaluates both branches, which is harmless here.
                            tbFileName.Text += Now.Year & "_" & IIf(Now.Month < 10, "0" & CStr(Now.Month), Now.Month)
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
                        Case "Базовый идентификатор Клиента Банка"
                            tbFileName.Text += "[Базовый идентификатор]"
                        Case "ИНН Клиента Банка"
                            tbFileName.Text += "[ИНН]"

                    End Select
                End If
            Next i
            ' The assembled string is passed through AddAccountNumberPreview, and that function's
            ' result is what the box shows.
            tbFileName.Text = AddAccountNumberPreview(tbFileName.Text)
            tbFileName.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the preview from the list as it currently stands, appending one piece per checked
    ''' item from top to bottom, so list order is name order. For example, the default layout gives
    ''' free text 1, then the date, then "_", then "[ИНН]", then year_month.
    ''' </summary>
    Private Sub MakeFileName()
        Dim i As Integer = 0
        Dim ItemText As String = ""

        tbFileName.Text = ""

        For i = 0 To ChkListBox1.Items.Count - 1
            ' As in the other Boolean casts, an Indeterminate item counts as checked here.
            If CType(ChkListBox1.GetItemCheckState(i), Boolean) = True Then
                ItemText = ChkListBox1.Items(i)
                Select Case ItemText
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
                            tbFileName.Text += tbNameRText.Text.Trim
                        End If
                    Case "E-mail Клиента Банка"
                        tbFileName.Text += "[E_MAIL]"
                    Case "Отчетный период"
                        tbFileName.Text += Now.Year & "_" & IIf(Now.Month < 10, "0" & CStr(Now.Month), Now.Month)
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
                    ' These items, like e-mail and the placeholder short name, appear as fixed
                    ' bracketed markers rather than values typed on this form.
                    Case "Базовый идентификатор Клиента Банка"
                        tbFileName.Text += "[Базовый идентификатор]"
                    Case "ИНН Клиента Банка"
                        tbFileName.Text += "[ИНН]"

                End Select
            End If
        Next i
        tbFileName.Text = AddAccountNumberPreview(tbFileName.Text)
        tbFileName.Refresh()
    End Sub

    Private Sub NumUpDnCount_Symbols_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MakeFileName()
    End Sub

    Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
        MakeFileName()
    End Sub

    Private Sub cmbFormat_D_REFER_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Each free-text box is passed through FiltrFileName before the preview is rebuilt from its
    ''' current text.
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
    ''' This box is only filtered, not re-previewed, because the preview shows the fixed marker
    ''' "[ИНН]" whatever the box holds.
    ''' </summary>
    Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        FiltrFileName(tbINN)
    End Sub

    ''' <summary>
    ''' Nothing is written unless Check passes; Check itself shows the warning and moves focus to
    ''' the field at fault.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Check() = True Then
            SaveTunerFileName()
        End If
    End Sub

    ''' <summary>
    ''' Stores the items as numbered keys starting at 0, in list order, so the saved order is the
    ''' display order. Names are written first, then check flags, then the texts and the date
    ''' format.
    ''' </summary>
    Private Sub SaveTunerFileName()
        Dim i As Integer = 0

        Try
            For i = 0 To ChkListBox1.Items.Count - 1
                Call INIFILES.SetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_ITEM_NAME" & i.ToString.Trim, ChkListBox1.Items(i), gBCCASSETFileName)
            Next i

            For i = 0 To ChkListBox1.Items.Count - 1
                ' Only CheckState.Checked is stored as "1"; unchecked and indeterminate items are
                ' both stored as "0", which loading turns back into unchecked.
                Call INIFILES.SetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_ITEM_CHEKED" & i.ToString.Trim, IIf(ChkListBox1.GetItemCheckState(i) = CheckState.Checked, "1", "0"), gBCCASSETFileName)
            Next i

            ' Texts are stored trimmed, while the preview uses them untrimmed, so leading or
            ' trailing spaces shown in the preview are not kept.
            Call INIFILES.SetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT1", tbFreeText1.Text.Trim, gBCCASSETFileName)

            Call INIFILES.SetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT2", tbFreeText2.Text.Trim, gBCCASSETFileName)

            Call INIFILES.SetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT3", tbFreeText3.Text.Trim, gBCCASSETFileName)

            Call INIFILES.SetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT4", tbFreeText4.Text.Trim, gBCCASSETFileName)

            Call INIFILES.SetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT5", tbFreeText5.Text.Trim, gBCCASSETFileName)

            Call INIFILES.SetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT6", tbFreeText6.Text.Trim, gBCCASSETFileName)

            Call INIFILES.SetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT7", tbFreeText7.Text.Trim, gBCCASSETFileName)

            ' The date format is stored as its combo index, which loading passes to
            ' Convert.ToInt32.
            Call INIFILES.SetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString.Trim, gBCCASSETFileName)

            Call INIFILES.SetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_INN", tbINN.Text.Trim, gBCCASSETFileName)

            Call INIFILES.SetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_TEXT", tbNameRText.Text.Trim, gBCCASSETFileName)
            Call INIFILES.SetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_E_MAIL", tbE_MAIL.Text.Trim, gBCCASSETFileName)

            MsgBox(Me.Text & " сохранена.", MsgBoxStyle.Information, Me.Text)
            ' Reached only when every write above has succeeded. An exception in any write skips
            ' both the message and the flag, and any keys written before the failure stay written.
            saveFlag_Update_OK = True
        Catch ex As Exception
            MsgError("Ошибка при cохранении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        End Try
    End Sub

    ''' <summary>
    ''' Restores the layout written by SaveTunerFileName. It tries indexes 0 to 100, so it reads at
    ''' most 101 items, and stops at the first index whose name is empty.
    ''' </summary>
    Private Sub ReadTunerFileName(ByRef prNAMER As Boolean, ByRef prE_MAIL As Boolean)
        Dim i As Integer = 0
        Dim ItemText As String = ""

        ChkListBox1.Items.Clear()

        Try

            For i = 0 To 100
                ItemText = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_ITEM_NAME" & i.ToString.Trim, gBCCASSETFileName)
                If ItemText.Trim.Length > 0 Then
                    ChkListBox1.Items.Add(ItemText.Trim)
                    ' The ByRef flags are only ever set to True here; the caller passes them in as
                    ' False.
                    If ItemText.Trim = "Краткое наименование Клиента Банка" Then prNAMER = True
                    If ItemText.Trim = "E-mail Клиента Банка" Then prE_MAIL = True

                    ItemText = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_ITEM_CHEKED" & i.ToString.Trim, gBCCASSETFileName)

                    If ItemText.Trim.Length > 0 Then
                        ' Selecting index i before checking it lets the ItemCheck handler find
                        ' this item and enable its inputs. A value of "1" checks the item; any
                        ' other non-empty value leaves it unchecked.
                        ChkListBox1.SelectedIndex = i
                        ChkListBox1.SetItemChecked(i, CType(IIf(ItemText.Trim = "1", CheckState.Checked, CheckState.Unchecked), Boolean))
                    Else
                        ' An item whose check flag is missing stays in the list, unchecked, but
                        ' nothing after it is read.
                        Exit For
                    End If
                Else
                    Exit For
                End If
            Next

            tbFreeText1.Text = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT1", gBCCASSETFileName)

            tbFreeText2.Text = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT2", gBCCASSETFileName)

            tbFreeText3.Text = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT3", gBCCASSETFileName)

            tbFreeText4.Text = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT4", gBCCASSETFileName)

            tbFreeText5.Text = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT5", gBCCASSETFileName)

            tbFreeText6.Text = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT6", gBCCASSETFileName)

            tbFreeText7.Text = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FREETEXT7", gBCCASSETFileName)

            ItemText = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If ItemText.Trim.Length > 0 Then
                ' A non-numeric value, or a number outside the combo's range, throws here. The
                ' Catch reports the error, and the INN, short-name text and e-mail that follow are
                ' left unread.
                cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(ItemText.Trim)
            End If
            tbINN.Text = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_INN", gBCCASSETFileName)

            ItemText = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_TEXT", gBCCASSETFileName)
            ' A saved custom short name selects the custom-text option and is restored into its
            ' box; an empty value falls back to the placeholder option. Disabling the typed-name
            ' box normally clears it, so a layout saved with the placeholder option stores an
            ' empty text, which is why the empty case means placeholder.
            If ItemText.Trim.Length > 0 Then
                rbtnNameRText.Checked = True
                tbNameRText.Text = ItemText.Trim
            Else
                rbtnNameR.Checked = True
            End If

            tbE_MAIL.Text = INIFILES.GetPrivateIni(gAppName, "UVED_NO_VIOLATIONS_E_MAIL", gBCCASSETFileName)
        Catch ex As Exception
            MsgError("Ошибка при чтении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        End Try

    End Sub

    ''' <summary>
    ''' Validates the layout before saving. It returns False at the first checked item whose
    ''' required text is empty, after warning the user and focusing that box, and also when no item
    ''' is checked at all. Only CheckState.Checked counts here, unlike the Boolean casts in the
    ''' preview code.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer = 0
        Dim prExistsINN As Boolean = False
        Dim ItemText As String = ""

        Check = False

        For i = 0 To ChkListBox1.Items.Count - 1
            If ChkListBox1.GetItemCheckState(i) = CheckState.Checked Then
                ' This flag is set for any checked item, not only the INN one, so it is False only
                ' when nothing is checked.
                prExistsINN = True
                ItemText = ChkListBox1.Items(i)
                Select Case ItemText
                    Case "ИНН Клиента Банка"
                        If tbINN.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbINN.Focus()
                            Exit Function
                        End If
                    Case "Текущая дата"
                    ' Current date needs no input, and the reporting period and base identifier
                    ' have no case here, so those items always pass.
                    Case "Краткое наименование Клиента Банка"
                        ' The short name needs text only when the custom-text option is chosen;
                        ' with the placeholder option an empty box is accepted.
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
        Next i
        If prExistsINN = False Then
            MsgBox("Не выбраны элементы, входящие в имя файла уведомления.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If
        Check = True
    End Function

    ''' <summary>
    ''' The typed-name box is editable only while the custom-text option is selected.
    ''' </summary>
    Private Sub rbtnNameRText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameRText.CheckedChanged
        tbNameRText.Enabled = rbtnNameRText.Checked
    End Sub

    ''' <summary>
    ''' Disabling the box discards its text unless EnabledChangedByForm returns True. As a result,
    ''' leaving the custom-text option or unchecking the short-name item wipes a typed name.
    ''' </summary>
    Private Sub tbNameRText_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbNameRText.Enabled = False Then
            tbNameRText.Text = ""
        End If
    End Sub

    Private Sub tbNameRText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNameRText.TextChanged
        FiltrFileName(tbNameRText)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Unlike the custom-text handler, this one also rebuilds the preview, since switching between
    ''' the placeholder and a typed name changes the shown name.
    ''' </summary>
    Private Sub rbtnNameR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameR.CheckedChanged
        tbNameRText.Enabled = Not rbtnNameR.Checked
        MakeFileName()
    End Sub

    ''' <summary>
    ''' When the custom-text option is disabled (the short-name item was unchecked), the text box is
    ''' disabled too, and its EnabledChanged handler then clears it.
    ''' </summary>
    Private Sub rbtnNameRText_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If rbtnNameRText.Enabled = False Then
            tbNameRText.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' This box is only filtered; the preview shows the fixed "[E_MAIL]" marker, so edits here do
    ''' not change it.
    ''' </summary>
    Private Sub tbE_MAIL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbE_MAIL.TextChanged
        FiltrFileName(tbE_MAIL)
    End Sub
End Class
