''' <summary>
''' Builds a notification file-name template from an ordered, checkable list of elements, shows a
''' live preview of the resulting name in tbFileName, and reads and writes the template as INI keys
''' under gAppName in gBCCASSETFileName. On load, ReadTunerFileName fills the list and editors from
''' the INI file; if nothing was saved, a default list is built instead. After that, each check,
''' reorder or text edit rebuilds the preview through MakeFileName or the ItemCheck handler. The
''' list item texts also act as identifiers: every Select Case matches on them, so the strings must
''' stay identical across load, preview, validation and save. Saving runs Check first and writes
''' only when it returns True.
''' </summary>
Public Class FrmTunerUVED_SALDO

    ''' <summary>
    ''' Gates the ItemCheck handler. The move buttons set it to False while they swap items, because
    ''' each SetItemChecked during a swap raises ItemCheck. They set it back to True and then call
    ''' MakeFileName once.
    ''' </summary>
    Private blnNeedDefEnabled As Boolean = True
    ''' <summary>
    ''' Shared flag set to True after a successful save; it is never reset to False in this class.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean
#Region "Закрытие формы"
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
#End Region

#Region "Загрузка Формы"
    ''' <summary>
    ''' Every editor starts disabled and is enabled only when its list element gets checked. This
    ''' happens either here through ItemCheck or through the default branch below.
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
        ' Index 0 is the starting date format; ReadTunerFileName may replace it with the saved
        ' index.
        cmbFormat_CurrentDate.SelectedIndex = 0

        rbtnNameR.Enabled = False
        rbtnNameRText.Enabled = False
        tbNameRText.Enabled = False

        tbE_MAIL.Enabled = False

        ChkListBox1.Items.Clear()

        ' Fills ChkListBox1 and the editors from the INI file. prNAMER and prE_MAIL come back True
        ' if the saved list already contains the short-name or e-mail element.
        Call ReadTunerFileName(prNAMER, prE_MAIL)

        ' An empty list means no saved template was found, so a default of eleven elements is
        ' built. The first four are checked.
        If ChkListBox1.Items.Count = 0 Then

            ChkListBox1.Items.Clear()

            ChkListBox1.Items.Add("Произвольный текст 1")
            ' SelectedIndex is set before SetItemChecked because the ItemCheck handler reads the
            ' element at SelectedIndex to decide which editor to enable and what to preview.
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText1.Enabled = True
            ' Assigning the text raises TextChanged, which filters it and rebuilds the preview.
            ' With the date at index 0, "_" and the INN placeholder, the default preview reads
            ' this text, then the formatted date, then "_[ИНН]".
            tbFreeText1.Text = "ПИСЬМО_САЛЬДО_УК_"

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

            ' These seven elements are added unchecked and without selection, so ItemCheck does
            ' not run for them and their editors stay disabled.
            ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")
            ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            ChkListBox1.Items.Add("E-mail Клиента Банка")
            ChkListBox1.Items.Add("Произвольный текст 3")
            ChkListBox1.Items.Add("Произвольный текст 4")
            ChkListBox1.Items.Add("Произвольный текст 5")
            ChkListBox1.Items.Add("Произвольный текст 6")
            ChkListBox1.Items.Add("Произвольный текст 7")
 
        Else

            ' A saved list that lacks these two elements gets them appended unchecked at the end,
            ' so every element stays available for selection.
            If prNAMER = False Then ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            If prE_MAIL = False Then ChkListBox1.Items.Add("E-mail Клиента Банка")

        End If
        ' Brings the move buttons in line with whatever selection the loading left in place.
        Call SetBtns()

    End Sub
#End Region

#Region "Кнопки сдвига элементов вверх/вниз"
    ''' <summary>
    ''' Moves the selected element to the top. Each Click_Up lowers SelectedIndex, and
    ''' SelectedIndexChanged calls SetBtns, which disables btnUp at index 0 and ends the loop. For
    ''' example, from index 3 the loop runs three swaps.
    ''' </summary>
    Private Sub BtnUpBegin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            While btnUp.Enabled
                Call Click_Up()
            End While
        End If
        blnNeedDefEnabled = True
        Call MakeFileName()
    End Sub
    ''' <summary>
    ''' Single-step moves follow the same pattern: suppress ItemCheck side effects, swap, then
    ''' rebuild the preview once.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            Call Click_Up()
        End If
        blnNeedDefEnabled = True
        Call MakeFileName()
    End Sub
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            Call Click_Down()
        End If
        blnNeedDefEnabled = True
        Call MakeFileName()
    End Sub
    ''' <summary>
    ''' Mirror of BtnUpBegin. SetBtns disables btnDown when the selection reaches the last index,
    ''' which stops the loop.
    ''' </summary>
    Private Sub BtnDownEnd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            While btnDown.Enabled
                Call Click_Down()
            End While
        End If
        blnNeedDefEnabled = True
        Call MakeFileName()
    End Sub
    ''' <summary>
    ''' Swaps the selected element's text and check state with the one above it, then moves the
    ''' selection along with it. It relies on SelectedIndex being at least 1, which the disabled
    ''' btnUp at index 0 ensures.
    ''' </summary>
    Private Sub Click_Up()

        Dim st As String = ""
        Dim Checked_l As Boolean = False

        st = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex)
        ' CBool maps Unchecked to False and both Checked and Indeterminate to True.
        Checked_l = CBool(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex))

        ' The text is copied first and the check state second, both taken from the neighbour
        ' before the neighbour itself is overwritten on the next two lines.
        ChkListBox1.Items.Item(ChkListBox1.SelectedIndex) = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex - 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, CBool(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1)))

        ChkListBox1.Items.Item(ChkListBox1.SelectedIndex - 1) = st
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, Checked_l)
        ' Following the element keeps repeated clicks and the move-to-end loops working on the
        ' same element.
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1

        ChkListBox1.Focus()

    End Sub
    ''' <summary>
    ''' Same swap as Click_Up, but with the element below. It needs SelectedIndex below the last
    ''' index, which the disabled btnDown at the bottom ensures.
    ''' </summary>
    Private Sub Click_Down()

        Dim st As String = ""
        Dim Checked_l As Boolean = False

        st = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex)
        Checked_l = CBool(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex))

        ChkListBox1.Items.Item(ChkListBox1.SelectedIndex) = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex + 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, CBool(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1)))

        ChkListBox1.Items.Item(ChkListBox1.SelectedIndex + 1) = st
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, Checked_l)
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1

        ChkListBox1.Focus()

    End Sub
    ''' <summary>
    ''' All four buttons start disabled and are enabled only when an element is selected. The upward
    ''' pair is then disabled at the first index and the downward pair at the last. In a one-element
    ''' list all four stay disabled.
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
        Call SetBtns()
    End Sub
    ''' <summary>
    ''' Runs before the check state actually changes. It enables or disables the editor that belongs
    ''' to the selected element, then rebuilds the preview as it will look after the change.
    ''' </summary>
    Private Sub ChkListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
        If blnNeedDefEnabled = True Then
            Dim st As String = ""
            Dim EnabledText As Boolean = False
            Dim prChecked As Boolean = False
            Dim I As Integer = 0

            ' The element is taken from SelectedIndex, not from e.Index, so the load code sets
            ' SelectedIndex before each SetItemChecked.
            st = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex)

            If e.NewValue = CheckState.Checked Then
                EnabledText = True
            Else
                EnabledText = False
            End If

            Select Case st
                Case "Произвольный текст 1"
                    tbFreeText1.Enabled = EnabledText

                Case "Произвольный текст 2"
                    tbFreeText2.Enabled = EnabledText

                Case "Произвольный текст 3"
                    tbFreeText3.Enabled = EnabledText
                Case "Произвольный текст 4"
                    tbFreeText4.Enabled = EnabledText
                Case "Произвольный текст 5"
                    tbFreeText5.Enabled = EnabledText
                Case "Произвольный текст 6"
                    tbFreeText6.Enabled = EnabledText
                Case "Произвольный текст 7"
                    tbFreeText7.Enabled = EnabledText

                Case "ИНН Клиента Банка"
                    tbINN.Enabled = EnabledText
                Case "Текущая дата"
                    cmbFormat_CurrentDate.Enabled = EnabledText
                ' Checking the short-name element enables both radio buttons and selects the
                ' placeholder option. Unchecking disables them, and rbtnNameRText_EnabledChanged
                ' then disables the text box too.
                Case "Краткое наименование Клиента Банка"
                    rbtnNameR.Enabled = EnabledText
                    rbtnNameRText.Enabled = EnabledText
                    If EnabledText = True Then
                        rbtnNameR.Checked = True
                    End If
                Case "E-mail Клиента Банка"
                    tbE_MAIL.Enabled = EnabledText
            End Select

            ' This rebuild matches MakeFileName, with one difference explained at the loop below.
            tbFileName.Text = ""

            ' During ItemCheck, GetItemCheckState still returns the old state. So for the selected
            ' index, e.NewValue replaces it, and the preview shows the state being applied.
            For I = 0 To ChkListBox1.Items.Count - 1
                prChecked = CBool(ChkListBox1.GetItemCheckState(I))
                If I = ChkListBox1.SelectedIndex Then
                    If e.NewValue = CheckState.Checked Then
                        prChecked = True
                    Else
                        prChecked = False
                    End If
                End If
                If prChecked = True Then
                    st = ChkListBox1.Items.Item(I)
                    Select Case st
                        Case "Базовый идентификатор Клиента Банка"
                            tbFileName.Text = tbFileName.Text & "[Базовый идентификатор]"
                        Case "ИНН Клиента Банка"
                            tbFileName.Text = tbFileName.Text & "[ИНН]"
                        Case "Текущая дата"
                            ' The combo index selects one of eight Common date formatters applied
                            ' to the current time. An index outside 0–7 appends nothing.
                            Select Case cmbFormat_CurrentDate.SelectedIndex
                                Case 0
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYY_MM_DD(Now())
                                Case 1
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForDD_MM_YYYY(Now())
                                Case 2
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYYMMDD(Now())
                                Case 3
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForDDMMYYYY(Now())
                                Case 4
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now())
                                Case 5
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now())
                                Case 6
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYYMMDDHHMMSS(Now())
                                Case 7
                                    tbFileName.Text = tbFileName.Text & Common.FormatDateForDDMMYYYYHHMMSS(Now())
                            End Select
                        Case "Краткое наименование Клиента Банка"
                            If rbtnNameR.Checked Then
                                tbFileName.Text = tbFileName.Text & "[Краткое наименование Клиента Банка]"
                            Else
                                tbFileName.Text = tbFileName.Text & tbNameRText.Text.Trim()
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
            ' The joined name goes through AddAccountNumberPreview before it is shown.
            tbFileName.Text = AddAccountNumberPreview(tbFileName.Text)
            tbFileName.Refresh()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the preview from the current check states, in list order. Base identifier, INN and
    ''' e-mail add bracketed placeholders, not the text in their boxes. Short name adds a
    ''' placeholder or the trimmed custom text, depending on the radio button. Free-text elements
    ''' add their box text as typed.
    ''' </summary>
    Private Sub MakeFileName()

        Dim I As Integer = 0
        Dim st As String = ""
        tbFileName.Text = ""
        For I = 0 To ChkListBox1.Items.Count - 1
            ' Indeterminate counts as checked here through CBool, while Check and the save routine
            ' treat only Checked as checked.
            If CBool(ChkListBox1.GetItemCheckState(I)) Then
                st = ChkListBox1.Items.Item(I)
                Select Case st
                    Case "Базовый идентификатор Клиента Банка"
                        tbFileName.Text = tbFileName.Text & "[Базовый идентификатор]"
                    Case "ИНН Клиента Банка"
                        tbFileName.Text = tbFileName.Text & "[ИНН]"
                    Case "Текущая дата"
                        Select Case cmbFormat_CurrentDate.SelectedIndex
                            Case 0
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYY_MM_DD(Now())
                            Case 1
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForDD_MM_YYYY(Now())
                            Case 2
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYYMMDD(Now())
                            Case 3
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForDDMMYYYY(Now())
                            Case 4
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now())
                            Case 5
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now())
                            Case 6
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForYYYYMMDDHHMMSS(Now())
                            Case 7
                                tbFileName.Text = tbFileName.Text & Common.FormatDateForDDMMYYYYHHMMSS(Now())
                        End Select
                    ' With rbtnNameRText selected, an empty box adds nothing; Check rejects that
                    ' case at save time.
                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameR.Checked Then
                            tbFileName.Text = tbFileName.Text & "[Краткое наименование Клиента Банка]"
                        Else
                            tbFileName.Text = tbFileName.Text & tbNameRText.Text.Trim()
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
        tbFileName.Text = AddAccountNumberPreview(tbFileName.Text)
        tbFileName.Refresh()

    End Sub

    Private Sub NumUpDnCount_Symbols_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' The date text in the preview depends on this index, so any change of format rebuilds it.
    ''' </summary>
    Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
        Call MakeFileName()
    End Sub

    Private Sub cmbFormat_D_REFER_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call MakeFileName()
    End Sub

#Region "ПРОИЗВОЛЬНЫЙ ТЕКСТ"
    ''' <summary>
    ''' Every free-text box first goes through FiltrFileName and then rebuilds the preview. This
    ''' also runs when ReadTunerFileName or the load code assigns the text.
    ''' </summary>
    Private Sub tbFreeText1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText1.TextChanged
        Call FiltrFileName(tbFreeText1)
        Call MakeFileName()
    End Sub
    Private Sub tbFreeText2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText2.TextChanged
        Call FiltrFileName(tbFreeText2)
        Call MakeFileName()
    End Sub
    Private Sub tbFreeText3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText3.TextChanged
        Call FiltrFileName(tbFreeText3)
        Call MakeFileName()
    End Sub
    Private Sub tbFreeText4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText4.TextChanged
        Call FiltrFileName(tbFreeText4)
        Call MakeFileName()
    End Sub
    Private Sub tbFreeText5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText5.TextChanged
        Call FiltrFileName(tbFreeText5)
        Call MakeFileName()
    End Sub
    Private Sub tbFreeText6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText6.TextChanged
        Call FiltrFileName(tbFreeText6)
        Call MakeFileName()
    End Sub
    Private Sub tbFreeText7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText7.TextChanged
        Call FiltrFileName(tbFreeText7)
        Call MakeFileName()
    End Sub
#End Region

    ''' <summary>
    ''' INN text is filtered but not previewed, because the preview only shows the "[ИНН]"
    ''' placeholder. The same applies to the e-mail box further down.
    ''' </summary>
    Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        Call FiltrFileName(tbINN)
    End Sub

#Region "Сохранение"
    ''' <summary>
    ''' Nothing is written unless Check passes. Check shows its own message and moves focus on
    ''' failure.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Not (Check()) Then
            Return
        End If
        SaveTunerFileName()
    End Sub
    ''' <summary>
    ''' Writes each element name and its check flag keyed by list position, then the editors'
    ''' trimmed texts and the date format index. ReadTunerFileName reads back the same keys.
    ''' </summary>
    Private Sub SaveTunerFileName()

        Dim I As Integer = 0

        Try

            ' Position is encoded only in the key suffix, so the saved order is the list order.
            ' Reading stops at the first missing name.
            For I = 0 To ChkListBox1.Items.Count - 1
                SetPrivateIni(gAppName, "UVED_SALDO_ITEM_NAME" & I.ToString().Trim(), CStr(ChkListBox1.Items(I)), gBCCASSETFileName)
            Next
            For I = 0 To ChkListBox1.Items.Count - 1
                ' Only Checked is stored as "1"; Unchecked and Indeterminate both become "0".
                SetPrivateIni(gAppName, "UVED_SALDO_ITEM_CHEKED" & I.ToString().Trim(), CStr(IIf(ChkListBox1.GetItemCheckState(I) = CheckState.Checked, "1", "0")), gBCCASSETFileName)
            Next

            SetPrivateIni(gAppName, "UVED_SALDO_FREETEXT1", tbFreeText1.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_SALDO_FREETEXT2", tbFreeText2.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_SALDO_FREETEXT3", tbFreeText3.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_SALDO_FREETEXT4", tbFreeText4.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_SALDO_FREETEXT5", tbFreeText5.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_SALDO_FREETEXT6", tbFreeText6.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_SALDO_FREETEXT7", tbFreeText7.Text.Trim(), gBCCASSETFileName)

            SetPrivateIni(gAppName, "UVED_SALDO_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString().Trim(), gBCCASSETFileName)

            SetPrivateIni(gAppName, "UVED_SALDO_INN", tbINN.Text.Trim(), gBCCASSETFileName)

            ' An empty stored value later restores the placeholder radio button. A disabled
            ' tbNameRText is normally already cleared by its EnabledChanged handler.
            SetPrivateIni(gAppName, "UVED_SALDO_NAMER_TEXT", tbNameRText.Text.Trim(), gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_SALDO_E_MAIL", tbE_MAIL.Text.Trim(), gBCCASSETFileName)

            MsgBox(Me.Text & " сохранена.", MsgBoxStyle.Information, Me.Text)

            ' Set only when every write above completed without an exception.
            FrmTunerUVED_SALDO.saveFlag_Update_OK = True

        Catch ex As Exception
            ' Any failed write ends the save here, so earlier keys may already be written while
            ' later ones are not.
            MsgError("Ошибка при cохранении настроек имени файла." & Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")
        End Try

    End Sub
#End Region

#Region "Чтение/запись настроек в INI-файл"
    ''' <summary>
    ''' Rebuilds the list from the INI keys in index order and restores the editors. The ByRef flags
    ''' report whether the short-name and e-mail elements were found.
    ''' </summary>
    Private Sub ReadTunerFileName(ByRef prNAMER As Boolean, ByRef prE_MAIL As Boolean)

        Dim I As Integer = 0
        Dim st As String = ""

        ChkListBox1.Items.Clear()

        Try
            ' Reads at most 101 elements and stops at the first empty name. If a check flag is
            ' missing, its element is still added, but reading stops there.
            For I = 0 To 100
                st = GetPrivateIni(gAppName, "UVED_SALDO_ITEM_NAME" & I.ToString().Trim(), gBCCASSETFileName)
                If st.Trim().Length <= 0 Then Exit For
                ChkListBox1.Items.Add(DirectCast(st.Trim(), String))

                If st.Trim() = "Краткое наименование Клиента Банка" Then
                    prNAMER = True
                End If

                If st.Trim() = "E-mail Клиента Банка" Then
                    prE_MAIL = True
                End If

                st = GetPrivateIni(gAppName, "UVED_SALDO_ITEM_CHEKED" & I.ToString().Trim(), gBCCASSETFileName)
                If st.Trim().Length <= 0 Then Exit For
                ' Selecting the element before checking it lets the ItemCheck handler enable the
                ' matching editor. Saved unchecked elements leave their editors disabled.
                ChkListBox1.SelectedIndex = I
                ChkListBox1.SetItemChecked(I, CBool(IIf(st.Trim() = "1", CheckState.Checked, CheckState.Unchecked)))

            Next

            tbFreeText1.Text = GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT1", gBCCASSETFileName)
            tbFreeText2.Text = GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT2", gBCCASSETFileName)
            tbFreeText3.Text = GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT3", gBCCASSETFileName)
            tbFreeText4.Text = GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT4", gBCCASSETFileName)
            tbFreeText5.Text = GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT5", gBCCASSETFileName)
            tbFreeText6.Text = GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT6", gBCCASSETFileName)
            tbFreeText7.Text = GetPrivateIni(gAppName, "UVED_SALDO_FREETEXT7", gBCCASSETFileName)

            st = GetPrivateIni(gAppName, "UVED_SALDO_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If st.Trim().Length > 0 Then
                ' A non-numeric or out-of-range saved value throws here. The catch below then
                ' shows the error, and the INN, name text and e-mail settings are left unread.
                cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(st.Trim())
            End If

            tbINN.Text = GetPrivateIni(gAppName, "UVED_SALDO_INN", gBCCASSETFileName)

            ' A non-empty saved name text means the custom-text option was chosen; an empty one
            ' selects the placeholder option.
            st = GetPrivateIni(gAppName, "UVED_SALDO_NAMER_TEXT", gBCCASSETFileName)
            If st.Trim().Length > 0 Then
                rbtnNameRText.Checked = True
                tbNameRText.Text = st.Trim()
            Else
                rbtnNameR.Checked = True
            End If

            tbE_MAIL.Text = GetPrivateIni(gAppName, "UVED_SALDO_E_MAIL", gBCCASSETFileName)

        Catch ex As Exception
            MsgError("Ошибка при чтении настроек имени файла." & Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Returns True only when at least one element is checked and every checked element that needs
    ''' text has it. It stops at the first gap, in list order, focusing the box that needs input.
    ''' </summary>
    Private Function Check() As Boolean
        Dim I As Integer = 0
        Dim prChecked As Boolean = False
        Dim st As String = ""

        Check = False

        For I = 0 To ChkListBox1.Items.Count - 1

            If ChkListBox1.GetItemCheckState(I) = CheckState.Checked Then
                prChecked = True
                st = ChkListBox1.Items.Item(I)
                Select Case st
                    Case "ИНН Клиента Банка"
                        If tbINN.Text.Trim().Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
                            tbINN.Focus()
                            Exit Function
                        End If
                    ' The date and base-identifier elements need no extra input; the date has an
                    ' empty Case and the base identifier has none.
                    Case "Текущая дата"
                    Case "Краткое наименование Клиента Банка"
                        ' The short-name element needs text only when the custom-text option is
                        ' chosen.
                        If rbtnNameRText.Checked = True And tbNameRText.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Краткое наименование Клиента Банка""", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
                            tbNameRText.Focus()
                            Exit Function
                        End If
                    Case "E-mail Клиента Банка"
                        If tbE_MAIL.Text.Trim().Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии E-mail Клиента Банка.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
                            tbE_MAIL.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 1"
                        If tbFreeText1.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 1""", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText1.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 2"
                        If tbFreeText2.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 2""", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText2.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 3"
                        If tbFreeText3.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 3""", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText3.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 4"
                        If tbFreeText4.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 4""", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText4.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 5"
                        If tbFreeText5.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 5""", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText5.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 6"
                        If tbFreeText6.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 6""", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText6.Focus()
                            Exit Function
                        End If
                    Case "Произвольный текст 7"
                        If tbFreeText7.Text.Trim().Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 7""", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText7.Focus()
                            Exit Function
                        End If
                End Select
            End If
        Next

        ' prChecked stays False only if no element is in the Checked state.
        If prChecked = False Then
            MsgBox("Не выбраны элементы, входящие в имя файла уведомления.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If

        Check = True

    End Function

    ''' <summary>
    ''' These two handlers keep tbNameRText enabled only while the custom-text radio button is
    ''' selected.
    ''' </summary>
    Private Sub rbtnNameRText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameRText.CheckedChanged
        tbNameRText.Enabled = rbtnNameRText.Checked
    End Sub

    ''' <summary>
    ''' Disabling the box clears it, unless EnabledChangedByForm returns True. Clearing the text
    ''' raises TextChanged and so rebuilds the preview.
    ''' </summary>
    Private Sub tbNameRText_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub

        If tbNameRText.Enabled = False Then tbNameRText.Text = ""

    End Sub

    Private Sub tbNameRText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNameRText.TextChanged

        Call FiltrFileName(tbNameRText)
        Call MakeFileName()

    End Sub

    ''' <summary>
    ''' Switching between placeholder and custom text changes the short-name part of the preview, so
    ''' it is rebuilt here.
    ''' </summary>
    Private Sub rbtnNameR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameR.CheckedChanged
        tbNameRText.Enabled = Not rbtnNameR.Checked
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Unchecking the short-name element disables this radio button; the text box is disabled with
    ''' it, which clears the text.
    ''' </summary>
    Private Sub rbtnNameRText_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If rbtnNameRText.Enabled = False Then tbNameRText.Enabled = False
    End Sub

    ''' <summary>
    ''' E-mail text is filtered but not previewed, since the preview shows only the "[E_MAIL]"
    ''' placeholder.
    ''' </summary>
    Private Sub tbE_MAIL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbE_MAIL.TextChanged
        Call FiltrFileName(tbE_MAIL)
    End Sub
End Class
