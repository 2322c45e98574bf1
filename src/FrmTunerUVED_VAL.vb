''' <summary>
''' Lets the user build a file-name template from an ordered, checkable list of parts: free texts,
''' two dates, a payment number, and placeholders for client fields. It shows a live preview in
''' tbFileName and stores the layout through SetPrivateIni/GetPrivateIni under keys prefixed
''' UVED_VAL_. On load, ReadTunerFileName fills the list from the settings file; if nothing is
''' stored, a default layout is built. The move buttons swap neighbouring entries, and SetBtns
''' enables them only where a move is possible. Checking a part enables its editor controls and
''' rebuilds the preview inside ChkListBox1_ItemCheck, while most other edits rebuild it through
''' MakeFileName. Saving happens only after Check accepts the choices.
''' </summary>
Public Class FrmTunerUVED_VAL
    ''' <summary>
    ''' While False, ChkListBox1_ItemCheck ignores check changes. The move handlers clear it around
    ''' Click_Up/Click_Down because those swaps call SetItemChecked, which would otherwise toggle
    ''' editor controls and rebuild the preview from a half-swapped list. They then set it back and
    ''' call MakeFileName once.
    ''' </summary>
    Dim blnNeedDefEnabled As Boolean = True
    ''' <summary>
    ''' Set to True only after every SetPrivateIni call in SaveTunerFileName finished without an
    ''' exception. This class never sets it back to False, and being Shared it outlives the form
    ''' instance.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every editor control is disabled first, so only the parts that end up checked get enabled
    ''' afterwards, either by the ItemCheck handler or by the default layout below. blnNAMER and
    ''' blnE_MAIL come back True when the saved list already holds the short-name or e-mail part.
    ''' </summary>
    Private Sub FrmTunerFileName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim blnNAMER As Boolean = False
        Dim blnE_MAIL As Boolean = False

        tbFreeText1.Enabled() = False
        tbFreeText2.Enabled() = False
        tbFreeText3.Enabled() = False
        tbFreeText4.Enabled() = False
        tbFreeText5.Enabled() = False
        tbFreeText6.Enabled() = False
        tbFreeText7.Enabled() = False

        tbINN.Enabled() = False

        chkPADL_NPP.Enabled() = False
        lblCount_Symbols.Enabled() = False
        NumUpDnCount_Symbols.Enabled() = False

        cmbFormat_D_REFER.Enabled() = False
        cmbFormat_CurrentDate.Enabled() = False

        ' Index 0 is the default format for both date parts; ReadTunerFileName may override it
        ' from the settings file.
        cmbFormat_D_REFER.SelectedIndex = 0
        cmbFormat_CurrentDate.SelectedIndex = 0

        rbtnNameR.Enabled() = False
        rbtnNameRText.Enabled() = False
        tbNameRText.Enabled() = False

        tbE_MAIL.Enabled() = False

        ChkListBox1.Items.Clear()
        ' Any read failure is reported inside ReadTunerFileName and leaves in the list whatever
        ' items were added before it.
        ReadTunerFileName(blnNAMER, blnE_MAIL)

        ' An empty list means no saved layout, so a default is built. The first eight parts are
        ' added checked in this order, and the remaining six are appended unchecked at the end.
        If ChkListBox1.Items.Count = 0 Then
            ChkListBox1.Items.Clear()

            'Произвольный текст 1 -----------------------------------
            ChkListBox1.Items.Add("Произвольный текст 1")
            ' Each default part is selected before it is checked, because ChkListBox1_ItemCheck
            ' identifies the part by SelectedIndex, not by the event's index.
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText1.Enabled() = True
            tbFreeText1.Text = "УВЕДОМЛЕНИЕ_ПИВ_"

            'Текущая дата ------------------------------------------
            ChkListBox1.Items.Add("Текущая дата")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            cmbFormat_CurrentDate.Enabled() = True
            cmbFormat_CurrentDate.SelectedIndex = 0

            'Произвольный текст 2 -----------------------------------
            ChkListBox1.Items.Add("Произвольный текст 2")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText2.Enabled() = True
            tbFreeText2.Text = "_"

            'ИНН Клиента Банка --------------------------------------
            ChkListBox1.Items.Add("ИНН Клиента Банка")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbINN.Enabled() = True

            'Произвольный текст 3 -----------------------------------
            ChkListBox1.Items.Add("Произвольный текст 3")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)

            tbFreeText3.Enabled() = True
            tbFreeText3.Text = "_"

            '"Номер платежа
            ChkListBox1.Items.Add("Номер платежа")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)

            chkPADL_NPP.Enabled() = True
            lblCount_Symbols.Enabled() = True
            NumUpDnCount_Symbols.Enabled() = True

            ' Padding defaults to 5 digits, so the payment number shows in the preview as
            ' "1".PadLeft(5, "0") = "00001".
            chkPADL_NPP.Checked() = True
            NumUpDnCount_Symbols.Value = 5

            'Произвольный текст 4 -----------------------------------
            ChkListBox1.Items.Add("Произвольный текст 4")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText4.Enabled() = True
            tbFreeText4.Text = "_"

            '"Дата платежа
            ChkListBox1.Items.Add("Дата платежа")
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            cmbFormat_D_REFER.Enabled() = True
            cmbFormat_D_REFER.SelectedIndex = 0

            'Базовый идентификатор Клиента Банка ----------------------------------
            ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")

            'Краткое наименование Клиента Банка -----------------------------------
            ChkListBox1.Items.Add("Краткое наименование Клиента Банка")

            'E-mail Клиента Банка -----------------------------------
            ChkListBox1.Items.Add("E-mail Клиента Банка")

            'Произвольный текст 5 -----------------------------------
            ChkListBox1.Items.Add("Произвольный текст 5")

            'Произвольный текст 6 -----------------------------------
            ChkListBox1.Items.Add("Произвольный текст 6")

            'Произвольный текст 7 -----------------------------------
            ChkListBox1.Items.Add("Произвольный текст 7")
        Else
            ' A saved layout keeps its order and check states. Only the short-name and e-mail
            ' parts are appended, unchecked at the end, when the stored list lacks them.
            If blnNAMER = False Then
                ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            End If
            If blnE_MAIL = False Then
                ChkListBox1.Items.Add("E-mail Клиента Банка")
            End If
        End If
        ' Sets the move buttons for whatever selection loading left: the last item read from
        ' settings, or "Дата платежа" at index 7 in the default layout.
        Call SetBtns()
    End Sub

    ''' <summary>
    ''' Moves the selected part to the top by repeating single steps. The loop ends because each
    ''' Click_Up changes SelectedIndex, which raises SelectedIndexChanged; SetBtns then disables
    ''' btnUp once index 0 is reached. For example, starting from index 3 the loop runs three times.
    ''' </summary>
    Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            While btnUp.Enabled()
                Call Click_Up()
            End While
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        blnNeedDefEnabled = False
        ' The guard, together with SetBtns keeping btnUp disabled at index 0, keeps Click_Up from
        ' reading the item at index -1.
        If ChkListBox1.SelectedIndex >= 0 Then
            Call Click_Up()
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        blnNeedDefEnabled = False
        ' The guard, together with SetBtns keeping btnDown disabled on the last item, keeps
        ' Click_Down from reading past the end of the list.
        If ChkListBox1.SelectedIndex >= 0 Then
            Call Click_Down()
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Mirror of BtnUpBegin_Click: repeats Click_Down until SetBtns disables btnDown on the last
    ''' index.
    ''' </summary>
    Private Sub BtnDownEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            While btnDown.Enabled()
                Call Click_Down()
            End While
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Swaps the selected part with the one above it, text and check state both, then moves the
    ''' selection up so the same entry stays selected. Requires SelectedIndex &gt;= 1.
    ''' </summary>
    Private Sub Click_Up()
        Dim pStr As String = ""
        Dim pBln As Boolean = False
        pStr = CStr(ChkListBox1.Items(ChkListBox1.SelectedIndex))
        ' CheckState values are Unchecked = 0, Checked = 1 and Indeterminate = 2, so
        ' Convert.ToBoolean gives True for any state other than Unchecked.
        pBln = Convert.ToBoolean(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex))
        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex - 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, Convert.ToBoolean(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1)))
        ChkListBox1.Items(ChkListBox1.SelectedIndex - 1) = pStr
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, pBln)
        ' Changing SelectedIndex raises SelectedIndexChanged, which reruns SetBtns;
        ' BtnUpBegin_Click depends on that to stop its loop.
        ChkListBox1.SelectedIndex = (ChkListBox1.SelectedIndex - 1)
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Mirror of Click_Up: swaps with the part below and moves the selection down. Requires
    ''' SelectedIndex &lt; Items.Count - 1.
    ''' </summary>
    Private Sub Click_Down()
        Dim pStr As String = ""
        Dim pBln As Boolean = False
        pStr = CStr(ChkListBox1.Items(ChkListBox1.SelectedIndex))
        pBln = Convert.ToBoolean(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex))
        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex + 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, Convert.ToBoolean(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1)))
        ChkListBox1.Items(ChkListBox1.SelectedIndex + 1) = pStr
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, pBln)
        ChkListBox1.SelectedIndex = (ChkListBox1.SelectedIndex + 1)
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Nothing selected disables all four move buttons, index 0 disables the up pair, and the last
    ''' index disables the down pair, so a one-item list has all four off. For example, with 13
    ''' items and index 12 selected, only the up pair stays enabled.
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
    ''' WinForms raises ItemCheck before the check state changes, so e.NewValue holds the coming
    ''' state while GetItemCheckState still returns the old one.
    ''' </summary>
    Private Sub ChkListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
        If blnNeedDefEnabled = True Then
            Dim pStr As String = ""
            Dim pBln As Boolean = False
            Dim pIn As Integer = 0
            ' The part is taken from SelectedIndex, so code that checks items programmatically
            ' selects each item first, as the load code does.
            pStr = CStr(ChkListBox1.Items(ChkListBox1.SelectedIndex))
            If e.NewValue = CheckState.Checked Then
                pBln = True
            Else
                pBln = False
            End If
            Select Case pStr
                Case "Произвольный текст 1"
                    tbFreeText1.Enabled() = pBln
                Case "Произвольный текст 2"
                    tbFreeText2.Enabled() = pBln
                Case "Произвольный текст 3"
                    tbFreeText3.Enabled() = pBln
                Case "Произвольный текст 4"
                    tbFreeText4.Enabled() = pBln
                Case "Произвольный текст 5"
                    tbFreeText5.Enabled() = pBln
                Case "Произвольный текст 6"
                    tbFreeText6.Enabled() = pBln
                Case "Произвольный текст 7"
                    tbFreeText7.Enabled() = pBln

                Case "ИНН Клиента Банка"
                    tbINN.Enabled() = pBln

                ' Follows chkPADL_NPP: disabling it also disables the digit counter. Enabling it
                ' turns the counter on only when padding is checked, and otherwise leaves the
                ' counter as it was.
                Case "Номер платежа"
                    chkPADL_NPP.Enabled() = pBln
                    If chkPADL_NPP.Enabled = False Then
                        lblCount_Symbols.Enabled() = False
                        NumUpDnCount_Symbols.Enabled() = False
                    ElseIf chkPADL_NPP.Enabled = True Then
                        If chkPADL_NPP.Checked = True Then
                            lblCount_Symbols.Enabled() = True
                            NumUpDnCount_Symbols.Enabled() = True
                        End If
                    End If
                Case "Дата платежа"
                    cmbFormat_D_REFER.Enabled() = pBln

                Case "Текущая дата"
                    cmbFormat_CurrentDate.Enabled() = pBln

                Case "Краткое наименование Клиента Банка"
                    rbtnNameR.Enabled() = pBln
                    rbtnNameRText.Enabled() = pBln
                    ' Checking the short-name part always returns to the placeholder option. If
                    ' rbtnNameR was not already selected, its CheckedChanged handler then disables
                    ' tbNameRText and rebuilds the preview.
                    If pBln = True Then rbtnNameR.Checked() = True

                Case "E-mail Клиента Банка"
                    tbE_MAIL.Enabled() = pBln

            End Select

            ' Rebuilds the preview like MakeFileName, except that the item at SelectedIndex uses
            ' e.NewValue, because its stored state is still the old one at this point.
            tbFileName.Text = ""
            For pIn = 0 To ChkListBox1.Items.Count - 1
                pBln = Convert.ToBoolean(ChkListBox1.GetItemCheckState(pIn))
                If pIn = ChkListBox1.SelectedIndex Then
                    If e.NewValue = CheckState.Checked Then pBln = True Else pBln = False
                End If
                If pBln Then
                    pStr = CStr(ChkListBox1.Items(pIn))
                    Select Case pStr
                        Case "Базовый идентификатор Клиента Банка"
                            tbFileName.Text &= "[Базовый идентификатор]"

                        Case "ИНН Клиента Банка"
                            tbFileName.Text &= "[ИНН]"

                        Case "Номер платежа"
                            If chkPADL_NPP.Checked = False Then
                                tbFileName.Text &= "1"
                            Else
                                ' PadLeft uses the counter value as the total width: 5 turns "1"
                                ' into "00001", while any width of 1 or less leaves "1" unchanged.
                                tbFileName.Text &= "1".PadLeft(NumUpDnCount_Symbols.Value, "0")
                            End If

                        Case "Дата платежа"
                            Select Case cmbFormat_D_REFER.SelectedIndex
                                Case 0
                                    ' The payment date is previewed as the day before Now. The
                                    ' combo has four formats (indices 0 to 3); any other index
                                    ' appends nothing.
                                    tbFileName.Text &= (FormatDateForYYYY_MM_DD(DateAdd(DateInterval.Day, -1, Now)))

                                Case 1
                                    tbFileName.Text &= (FormatDateForDD_MM_YYYY(DateAdd(DateInterval.Day, -1, Now)))

                                Case 2
                                    tbFileName.Text &= (FormatDateForYYYYMMDD(DateAdd(DateInterval.Day, -1, Now)))

                                Case 3
                                    tbFileName.Text &= (FormatDateForDDMMYYYY(DateAdd(DateInterval.Day, -1, Now)))
                            End Select

                        Case "Текущая дата"
                            ' The current date has eight formats, 0 to 7; indices 4 to 7 call the
                            ' variants whose names carry a time part.
                            Select Case cmbFormat_CurrentDate.SelectedIndex
                                Case 0
                                    tbFileName.Text &= (FormatDateForYYYY_MM_DD(Now))

                                Case 1
                                    tbFileName.Text &= (FormatDateForDD_MM_YYYY(Now))

                                Case 2
                                    tbFileName.Text &= (FormatDateForYYYYMMDD(Now))

                                Case 3
                                    tbFileName.Text &= (FormatDateForDDMMYYYY(Now))

                                Case 4
                                    tbFileName.Text &= (FormatDateForYYYY_MM_DD_HH_MM_SS(Now))

                                Case 5
                                    tbFileName.Text &= (FormatDateForDD_MM_YYYY_HH_MM_SS(Now))

                                Case 6
                                    tbFileName.Text &= (FormatDateForYYYYMMDDHHMMSS(Now))

                                Case 7
                                    tbFileName.Text &= (FormatDateForDDMMYYYYHHMMSS(Now))

                            End Select

                        ' Appends the fixed placeholder or the user's trimmed own text, depending
                        ' on which radio option is selected.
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
            ' The assembled string goes through AddAccountNumberPreview, and its result replaces
            ' the preview text.
            tbFileName.Text = AddAccountNumberPreview(tbFileName.Text)
            tbFileName.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the preview from the committed check states, top to bottom, so parts appear in list
    ''' order and unchecked parts add nothing. The default layout yields tbFreeText1, current date,
    ''' "_", "[ИНН]", "_", "00001", "_", then yesterday's date, before AddAccountNumberPreview is
    ''' applied.
    ''' </summary>
    Private Sub MakeFileName()
        Dim pIn As Integer = 0
        Dim pStr As String = ""
        tbFileName.Text = ""
        For pIn = 0 To ChkListBox1.Items.Count - 1
            ' Any state other than Unchecked counts as included here, unlike Check and
            ' SaveTunerFileName, which test for CheckState.Checked.
            If Convert.ToBoolean(ChkListBox1.GetItemCheckState(pIn)) Then
                pStr = CStr(ChkListBox1.Items(pIn))
                Select Case pStr
                    Case "Базовый идентификатор Клиента Банка"
                        tbFileName.Text &= "[Базовый идентификатор]"

                    Case "ИНН Клиента Банка"
                        tbFileName.Text &= "[ИНН]"

                    Case "Номер платежа"
                        If chkPADL_NPP.Checked = False Then
                            tbFileName.Text &= "1"
                        Else
                            tbFileName.Text &= "1".PadLeft(NumUpDnCount_Symbols.Value, "0")
                        End If

                    Case "Дата платежа"
                        Select Case cmbFormat_D_REFER.SelectedIndex
                            Case 0
                                tbFileName.Text &= (FormatDateForYYYY_MM_DD(DateAdd(DateInterval.Day, -1, Now)))

                            Case 1
                                tbFileName.Text &= (FormatDateForDD_MM_YYYY(DateAdd(DateInterval.Day, -1, Now)))

                            Case 2
                                tbFileName.Text &= (FormatDateForYYYYMMDD(DateAdd(DateInterval.Day, -1, Now)))

                            Case 3
                                tbFileName.Text &= (FormatDateForDDMMYYYY(DateAdd(DateInterval.Day, -1, Now)))
                        End Select

                    Case "Текущая дата"
                        Select Case cmbFormat_CurrentDate.SelectedIndex
                            Case 0
                                tbFileName.Text &= (FormatDateForYYYY_MM_DD(Now))

                            Case 1
                                tbFileName.Text &= (FormatDateForDD_MM_YYYY(Now))

                            Case 2
                                tbFileName.Text &= (FormatDateForYYYYMMDD(Now))

                            Case 3
                                tbFileName.Text &= (FormatDateForDDMMYYYY(Now))

                            Case 4
                                tbFileName.Text &= (FormatDateForYYYY_MM_DD_HH_MM_SS(Now))

                            Case 5
                                tbFileName.Text &= (FormatDateForDD_MM_YYYY_HH_MM_SS(Now))

                            Case 6
                                tbFileName.Text &= (FormatDateForYYYYMMDDHHMMSS(Now))

                            Case 7
                                tbFileName.Text &= (FormatDateForDDMMYYYYHHMMSS(Now))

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

    ''' <summary>
    ''' The digit counter and its label are enabled only while chkPADL_NPP is both enabled and
    ''' checked; the preview is rebuilt because the padding changes the payment-number part.
    ''' </summary>
    Private Sub chkPADL_NPP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPADL_NPP.CheckedChanged
        If chkPADL_NPP.Enabled = False Then
            lblCount_Symbols.Enabled() = False
            NumUpDnCount_Symbols.Enabled() = False
        ElseIf chkPADL_NPP.Enabled = True Then
            If chkPADL_NPP.Checked = True Then
                lblCount_Symbols.Enabled() = True
                NumUpDnCount_Symbols.Enabled() = True
            Else
                lblCount_Symbols.Enabled() = False
                NumUpDnCount_Symbols.Enabled() = False
            End If
        End If
        MakeFileName()
    End Sub

    Private Sub NumUpDnCount_Symbols_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumUpDnCount_Symbols.ValueChanged
        MakeFileName()
    End Sub

    Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
        MakeFileName()
    End Sub

    Private Sub cmbFormat_D_REFER_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat_D_REFER.SelectedIndexChanged
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Same pattern for tbFreeText1 to tbFreeText7: the box goes through FiltrFileName, then the
    ''' preview is rebuilt, since these texts are copied verbatim into it.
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
    ''' Only filtered, with no preview rebuild: the preview shows the fixed "[ИНН]" placeholder
    ''' rather than this text. Check requires the text whenever that part is checked.
    ''' </summary>
    Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        FiltrFileName(tbINN)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Nothing is written unless Check accepts the current choices; Check itself shows the
        ' reason when it refuses.
        If Check() Then SaveTunerFileName()
    End Sub

    ''' <summary>
    ''' Stores the list as numbered pairs UVED_VAL_ITEM_NAMEn and UVED_VAL_ITEM_CHEKEDn from n = 0,
    ''' which ReadTunerFileName reads back until the first blank name. It also stores the trimmed
    ''' texts, padding, formats and short-name text. An exception stops the remaining writes, shows
    ''' the error, and leaves saveFlag_Update_OK unchanged.
    ''' </summary>
    Private Sub SaveTunerFileName()
        Dim pIn As Integer = 0
        Try

            For pIn = 0 To ChkListBox1.Items.Count - 1
                SetPrivateIni(gAppName, "UVED_VAL_ITEM_NAME" & pIn.ToString.Trim, CStr(ChkListBox1.Items(pIn)), gBCCASSETFileName)
            Next
            For pIn = 0 To ChkListBox1.Items.Count - 1
                ' Only a fully Checked state is saved as "1"; every other state is saved as "0".
                SetPrivateIni(gAppName, "UVED_VAL_ITEM_CHEKED" & pIn.ToString.Trim, IIf(ChkListBox1.GetItemCheckState(pIn) = CheckState.Checked, "1", "0"), gBCCASSETFileName)
            Next

            SetPrivateIni(gAppName, "UVED_VAL_FREETEXT1", tbFreeText1.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VAL_FREETEXT2", tbFreeText2.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VAL_FREETEXT3", tbFreeText3.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VAL_FREETEXT4", tbFreeText4.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VAL_FREETEXT5", tbFreeText5.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VAL_FREETEXT6", tbFreeText6.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VAL_FREETEXT7", tbFreeText7.Text.Trim, gBCCASSETFileName)

            SetPrivateIni(gAppName, "UVED_VAL_PADL_NPP_CHEKED", IIf(chkPADL_NPP.Checked, "1", "0"), gBCCASSETFileName)

            SetPrivateIni(gAppName, "UVED_VAL_NPP_COUNT_SYMBOLS", NumUpDnCount_Symbols.Value.ToString.Trim, gBCCASSETFileName)

            SetPrivateIni(gAppName, "UVED_VAL_FORMAT_D_REFER", cmbFormat_D_REFER.SelectedIndex.ToString.Trim, gBCCASSETFileName)

            SetPrivateIni(gAppName, "UVED_VAL_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString.Trim, gBCCASSETFileName)

            SetPrivateIni(gAppName, "UVED_VAL_INN", tbINN.Text.Trim, gBCCASSETFileName)
            ' An empty saved short-name text is what makes ReadTunerFileName select the
            ' placeholder option on the next load.
            SetPrivateIni(gAppName, "UVED_VAL_NAMER_TEXT", tbNameRText.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VAL_E_MAIL", tbE_MAIL.Text.Trim, gBCCASSETFileName)

            MsgBox(Me.Text & " сохранена.", MsgBoxStyle.Information, Me.Text)
            saveFlag_Update_OK = True
        Catch ex As Exception
            MsgError("Ошибка при cохранении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        End Try
    End Sub

    ''' <summary>
    ''' Refills the list from the settings file and reports through prNAMER and prE_MAIL whether the
    ''' short-name and e-mail parts were found. It only ever sets these flags to True, so callers
    ''' pass them in as False.
    ''' </summary>
    Private Sub ReadTunerFileName(ByRef prNAMER As Boolean, ByRef prE_MAIL As Boolean)
        Dim pIn = 0
        Dim pStr As String = ""
        ChkListBox1.Items.Clear()
        Try

            ' Reads pairs from index 0 and stops at the first blank name, or at the first name
            ' whose check key is blank; that item stays in the list, unchecked. It also stops
            ' after index 100, so at most 101 items are loaded.
            pIn = 0
            Do
                pStr = GetPrivateIni(gAppName, "UVED_VAL_ITEM_NAME" & pIn.ToString.Trim, gBCCASSETFileName)
                If pStr.Trim.Length > 0 Then
                    ChkListBox1.Items.Add(pStr.Trim)
                    If pStr.Trim = "Краткое наименование Клиента Банка" Then prNAMER = True
                    If pStr.Trim = "E-mail Клиента Банка" Then prE_MAIL = True

                    pStr = GetPrivateIni(gAppName, "UVED_VAL_ITEM_CHEKED" & pIn.ToString.Trim, gBCCASSETFileName)
                    If pStr.Trim.Length > 0 Then
                        ' The item is selected before SetItemChecked so that ChkListBox1_ItemCheck
                        ' finds this part, and, with blnNeedDefEnabled True, enables its editor
                        ' controls. CheckState.Checked converts to True and Unchecked to False.
                        ChkListBox1.SelectedIndex = pIn
                        ChkListBox1.SetItemChecked(pIn, IIf(pStr.Trim = "1", CheckState.Checked, CheckState.Unchecked))
                    Else
                        Exit Do
                    End If

                Else
                    Exit Do
                End If
                pIn += 1
            Loop Until pIn > 100

            tbFreeText1.Text = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT1", gBCCASSETFileName)
            tbFreeText2.Text = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT2", gBCCASSETFileName)
            tbFreeText3.Text = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT3", gBCCASSETFileName)
            tbFreeText4.Text = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT4", gBCCASSETFileName)
            tbFreeText5.Text = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT5", gBCCASSETFileName)
            tbFreeText6.Text = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT6", gBCCASSETFileName)
            tbFreeText7.Text = GetPrivateIni(gAppName, "UVED_VAL_FREETEXT7", gBCCASSETFileName)

            pStr = GetPrivateIni(gAppName, "UVED_VAL_PADL_NPP_CHEKED", gBCCASSETFileName)
            ' Anything other than "1", including a missing key, leaves padding off.
            chkPADL_NPP.Checked = IIf(pStr.Trim = "1", True, False)

            pStr = GetPrivateIni(gAppName, "UVED_VAL_NPP_COUNT_SYMBOLS", gBCCASSETFileName)
            ' A blank value keeps the control's current setting. A non-numeric or out-of-range
            ' value throws, so the catch reports it and the settings below are not read.
            If pStr.Trim.Length > 0 Then NumUpDnCount_Symbols.Value = Convert.ToInt32(pStr.Trim)

            pStr = GetPrivateIni(gAppName, "UVED_VAL_FORMAT_D_REFER", gBCCASSETFileName)
            If pStr.Trim.Length > 0 Then cmbFormat_D_REFER.SelectedIndex = Convert.ToInt32(pStr.Trim)

            pStr = GetPrivateIni(gAppName, "UVED_VAL_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If pStr.Trim.Length > 0 Then cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(pStr.Trim)

            tbINN.Text = GetPrivateIni(gAppName, "UVED_VAL_INN", gBCCASSETFileName)

            ' A stored short-name text selects the own-text option and fills the box; an empty one
            ' selects the placeholder option.
            pStr = GetPrivateIni(gAppName, "UVED_VAL_NAMER_TEXT", gBCCASSETFileName)
            If pStr.Trim.Length > 0 Then
                rbtnNameRText.Checked = True
                tbNameRText.Text = pStr.Trim
            Else
                rbtnNameR.Checked = True
            End If

            tbE_MAIL.Text = GetPrivateIni(gAppName, "UVED_VAL_E_MAIL", gBCCASSETFileName)
        Catch ex As Exception
            MsgError("Ошибка при чтении настроек имени файла." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when at least one part is checked and every checked part that needs text
    ''' has text that is not blank after trimming. For example, checking "ИНН Клиента Банка" with an
    ''' empty tbINN fails. The first failure shows a message, focuses the field and returns False.
    ''' The dates, the payment number and the base-identifier part need no text.
    ''' </summary>
    Private Function Check() As Boolean
        Dim pIn As Integer = 0
        Dim pChecked As Boolean = False
        Dim pStr As String = ""

        Check = False
        For pIn = 0 To ChkListBox1.Items.Count - 1
            If ChkListBox1.GetItemCheckState(pIn) = CheckState.Checked Then
                pChecked = True
                pStr = CStr(ChkListBox1.Items(pIn))
                Select Case pStr
                    Case "ИНН Клиента Банка"
                        If tbINN.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbINN.Focus()
                            Exit Function
                        End If
                    Case "Краткое наименование Клиента Банка"
                        ' Own text is required only when the own-text option is selected; the
                        ' placeholder option needs none.
                        If rbtnNameRText.Checked And tbNameRText.Text.Trim.Length = 0 Then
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
        ' Reached only when no checked part failed; a layout with nothing checked is still
        ' refused.
        If pChecked = False Then
            MsgBox("Не выбраны элементы, входящие в имя файла уведомления.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If
        Check = True
    End Function


    Private Sub rbtnNameRText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameRText.CheckedChanged
        ' tbNameRText is editable only while the own-text option is selected.
        tbNameRText.Enabled = rbtnNameRText.Checked
    End Sub

    ''' <summary>
    ''' Disabling tbNameRText empties it, so leaving the own-text option discards the typed text,
    ''' unless EnabledChangedByForm() returns True.
    ''' </summary>
    Private Sub tbNameRText_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbNameRText.Enabled = False Then tbNameRText.Text = ""
    End Sub

    Private Sub tbNameRText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNameRText.TextChanged
        FiltrFileName(tbNameRText)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Checking one radio of the pair unchecks the other, so this handler runs on every switch in
    ''' either direction. That is why the preview is rebuilt only here.
    ''' </summary>
    Private Sub rbtnNameR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameR.CheckedChanged
        tbNameRText.Enabled = Not rbtnNameR.Checked
        MakeFileName()
    End Sub

    ''' <summary>
    ''' When the own-text option itself is disabled, for example because its part was unchecked, the
    ''' text box is disabled too, which in turn clears it through tbNameRText_EnabledChanged.
    ''' </summary>
    Private Sub rbtnNameRText_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If rbtnNameRText.Enabled = False Then tbNameRText.Enabled = False
    End Sub

    ''' <summary>
    ''' Only filtered: the preview shows the fixed "[E_MAIL]" placeholder rather than this text,
    ''' which Check requires when the e-mail part is checked.
    ''' </summary>
    Private Sub tbE_MAIL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbE_MAIL.TextChanged
        FiltrFileName(tbE_MAIL)
    End Sub
End Class
