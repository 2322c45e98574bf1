' Lets the user build a file-name template for violation notices by choosing, ordering and
' checking elements in ChkListBox1, with a live preview in tbFileName. On load, ReadTunerFileName
' fills the list from INI keys, or the form builds a default layout. The ItemCheck handler and
' MakeFileName both turn the checked items, in list order, into preview text. The move buttons set
' blnNeedDefEnabled to False so that the ItemCheck handler is skipped while items swap, then call
' MakeFileName. btnSave runs Check first and only then SaveTunerFileName, which writes the layout
' back under the same keys.
Imports ELSANOR.Common
Imports ELSANOR.INIFILES
Public Class FrmTunerUVED_VIOLATIONS
    ''' <summary>
    ''' While False, ChkListBox1_ItemCheck returns without doing anything, so SetItemChecked calls
    ''' made during a swap neither toggle editors nor rebuild the preview. The move handlers reset
    ''' it to True and then call MakeFileName themselves.
    ''' </summary>
    Dim blnNeedDefEnabled As Boolean = True 'для прохода по процедуре ChkListBox1_ItemCheck
    ''' <summary>
    ''' Set to True only after every INI write in SaveTunerFileName succeeds. Nothing in this class
    ''' sets it back to False.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmTunerFileName_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' These flags are filled by ReadTunerFileName (ByRef) when the saved list already holds
        ' the short-name or e-mail item, so the Else branch below appends only what is absent.
        Dim prNAMER As Boolean = False
        Dim prE_MAIL As Boolean = False

        ' All editors start disabled. ItemCheck events raised while the list is filled below
        ' re-enable only those whose items end up checked.
        tbFreeText1.Enabled = False
        tbFreeText2.Enabled = False
        tbFreeText3.Enabled = False
        tbFreeText4.Enabled = False
        tbFreeText5.Enabled = False
        tbFreeText6.Enabled = False
        tbFreeText7.Enabled = False
        tbINN.Enabled = False

        cmbFormat_CurrentDate.Enabled = False

        ' Gives the date element a format (index 0) even when the INI holds none;
        ' ReadTunerFileName may overwrite it.
        cmbFormat_CurrentDate.SelectedIndex = 0

        rbtnNameR.Enabled = False
        rbtnNameRText.Enabled = False
        tbNameRText.Enabled = False

        tbE_MAIL.Enabled = False

        Me.ChkListBox1.Items.Clear()

        ' An empty result means the INI had no UVED_VIOLATIONS_ITEM_NAME0, or reading failed, so
        ' the default layout below is built instead.
        Call ReadTunerFileName(prNAMER, prE_MAIL)
        If ChkListBox1.Items.Count = 0 Then
            ' Default layout has 13 items, and only the first five are checked. With index-0 date
            ' format the preview starts "УВЕДОМЛЕНИЕ_НАРУШЕНИЯ_", then the date, then "_", "[ИНН]"
            ' and the year_month period, before VK.AddAccountNumberPreview is applied.
            With Me.ChkListBox1
                .Items.Clear()

                .Items.Add("Произвольный текст 1")
                ' SelectedIndex must point at the new item before SetItemChecked, because the
                ' ItemCheck handler identifies the toggled item through SelectedIndex.
                .SelectedIndex = .Items.Count - 1
                .SetItemChecked(.SelectedIndex, True)
                tbFreeText1.Enabled = True
                ' Assigning Text raises tbFreeText1_TextChanged, which filters the text and
                ' rebuilds the preview.
                tbFreeText1.Text = "УВЕДОМЛЕНИЕ_НАРУШЕНИЯ_"

                .Items.Add("Текущая дата")
                .SelectedIndex = .Items.Count - 1
                .SetItemChecked(.SelectedIndex, True)
                cmbFormat_CurrentDate.Enabled = True
                cmbFormat_CurrentDate.SelectedIndex = 0


                .Items.Add("Произвольный текст 2")
                .SelectedIndex = .Items.Count - 1
                .SetItemChecked(.SelectedIndex, True)
                tbFreeText2.Enabled = True
                tbFreeText2.Text = "_"

                .Items.Add("ИНН Клиента Банка")
                .SelectedIndex = .Items.Count - 1
                .SetItemChecked(.SelectedIndex, True)
                tbINN.Enabled = True

                .Items.Add("Отчетный период")
                .SelectedIndex = .Items.Count - 1
                .SetItemChecked(.SelectedIndex, True)

                .Items.Add(("Базовый идентификатор Клиента Банка"))
                .Items.Add(("Краткое наименование Клиента Банка"))
                .Items.Add("E-mail Клиента Банка")
                .Items.Add("Произвольный текст 3")
                .Items.Add("Произвольный текст 4")
                .Items.Add("Произвольный текст 5")
                .Items.Add("Произвольный текст 6")
                .Items.Add("Произвольный текст 7")
            End With
        Else
            ' Saved layouts lacking these two items get them appended unchecked at the end, so
            ' both are always offered.
            If prNAMER = False Then Me.ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            If prE_MAIL = False Then Me.ChkListBox1.Items.Add("E-mail Клиента Банка")
        End If
        ' Brings the move buttons in line with the selection left by loading; in the default path
        ' the last item is selected, so both down buttons end disabled.
        SetBtns()
    End Sub

    ''' <summary>
    ''' Repeats Click_Up until btnUp turns off. Each call changes SelectedIndex, which raises
    ''' SelectedIndexChanged → SetBtns, and SetBtns disables btnUp at index 0. Example: from index 3
    ''' the loop runs three times (3→2→1→0).
    ''' </summary>
    Private Sub BtnUpBegin_Click(sender As Object, e As EventArgs) Handles BtnUpBegin.Click
        blnNeedDefEnabled = False
        If Not ChkListBox1.SelectedIndex < 0 Then
            Do While btnUp.Enabled = True
                Call Click_Up()
            Loop
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        blnNeedDefEnabled = False
        If Not ChkListBox1.SelectedIndex < 0 Then
            Call Click_Up()
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Same guard and preview rebuild as btnUp_Click, moving one step down instead.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        blnNeedDefEnabled = False
        If Not ChkListBox1.SelectedIndex < 0 Then
            Call Click_Down()
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Mirror of BtnUpBegin_Click: with 13 items and index 9 selected, Click_Down runs three times
    ''' (9→10→11→12), then SetBtns disables btnDown at the last index.
    ''' </summary>
    Private Sub BtnDownEnd_Click(sender As Object, e As EventArgs) Handles BtnDownEnd.Click
        blnNeedDefEnabled = False
        If Not ChkListBox1.SelectedIndex < 0 Then
            Do While btnDown.Enabled = True
                Call Click_Down()
            Loop
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Swaps the selected item with the one above, text and check state both, then moves the
    ''' selection onto it. It relies on SelectedIndex &gt; 0, which SetBtns ensures by disabling the
    ''' up buttons at the top.
    ''' </summary>
    Private Sub Click_Up()
        Dim ItemName_SELECTED As String = ""
        Dim ItemName_SELECTED_State As Boolean = False

        ItemName_SELECTED = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        ' CType maps CheckState to Boolean: Unchecked (0) gives False, and any other state gives
        ' True.
        ItemName_SELECTED_State = CType(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex), Boolean)

        ' The item above is copied into the selected slot first; its check state is then copied
        ' explicitly rather than left to follow the text.
        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex - 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, CType(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1), Boolean))

        ChkListBox1.Items(ChkListBox1.SelectedIndex - 1) = ItemName_SELECTED
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, ItemName_SELECTED_State)

        ' Moving the selection raises SelectedIndexChanged, so SetBtns re-evaluates the buttons
        ' the Begin loop depends on.
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Mirror of Click_Up with the item below; it needs SelectedIndex &lt; Items.Count - 1, which
    ''' SetBtns ensures by disabling the down buttons on the last item.
    ''' </summary>
    Private Sub Click_Down()
        Dim ItemName_SELECTED As String = ""
        Dim ItemName_SELECTED_State As Boolean = False

        ItemName_SELECTED = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        ItemName_SELECTED_State = CType(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex), Boolean)

        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex + 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, CType(ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1), Boolean))

        ChkListBox1.Items(ChkListBox1.SelectedIndex + 1) = ItemName_SELECTED
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, ItemName_SELECTED_State)

        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Starts with all four move buttons disabled and enables them only for a valid selection.
    ''' Index 0 then loses the up pair and the last index loses the down pair. A single-item list
    ''' therefore has all four disabled.
    ''' </summary>
    Private Sub SetBtns()
        btnUp.Enabled = False
        BtnUpBegin.Enabled = False
        btnDown.Enabled = False
        BtnDownEnd.Enabled = False
        With ChkListBox1
            If .Items.Count > 0 Then
                '              First item: disable the MoveUpBtn and Begin
                If Not .SelectedIndex < 0 Then
                    btnUp.Enabled = True
                    BtnUpBegin.Enabled = True
                    btnDown.Enabled = True
                    BtnDownEnd.Enabled = True
                End If
                If .SelectedIndex = 0 Then
                    btnUp.Enabled = False
                    BtnUpBegin.Enabled = False
                End If

                '              Last item: disable the MoveDown and end
                If .SelectedIndex = .Items.Count - 1 Then
                    btnDown.Enabled = False
                    BtnDownEnd.Enabled = False
                End If
            End If
        End With
    End Sub

    Private Sub ChkListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ChkListBox1.SelectedIndexChanged
        SetBtns()
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the new state is stored, so this handler reads the new state from
    ''' e.NewValue. It takes the item at SelectedIndex as the one being toggled, enables or disables
    ''' that item's editor, and rebuilds the preview.
    ''' </summary>
    Private Sub ChkListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
        If blnNeedDefEnabled = True Then
            Dim ItemName_SELECTED As String = ""
            Dim ItemName_SELECTED_CHECKED As Boolean = False
            Dim Ch As Boolean = False
            Dim i As Integer = 0

            ItemName_SELECTED = ChkListBox1.Items(ChkListBox1.SelectedIndex)
            If e.NewValue = CheckState.Checked Then
                ItemName_SELECTED_CHECKED = True
            Else
                ItemName_SELECTED_CHECKED = False
            End If

            ' Each element with an editor follows its check box. Items without an editor, such as
            ' "Отчетный период" or "Базовый идентификатор Клиента Банка", match no case here.
            Select Case ItemName_SELECTED
                Case "Произвольный текст 1"
                    tbFreeText1.Enabled = ItemName_SELECTED_CHECKED

                Case "Произвольный текст 2"
                    tbFreeText2.Enabled = ItemName_SELECTED_CHECKED

                Case "Произвольный текст 3"
                    tbFreeText3.Enabled = ItemName_SELECTED_CHECKED

                Case "Произвольный текст 4"
                    tbFreeText4.Enabled = ItemName_SELECTED_CHECKED

                Case "Произвольный текст 5"
                    tbFreeText5.Enabled = ItemName_SELECTED_CHECKED

                Case "Произвольный текст 6"
                    tbFreeText6.Enabled = ItemName_SELECTED_CHECKED

                Case "Произвольный текст 7"
                    tbFreeText7.Enabled = ItemName_SELECTED_CHECKED

                Case "ИНН Клиента Банка"
                    tbINN.Enabled = ItemName_SELECTED_CHECKED

                Case "Текущая дата"
                    cmbFormat_CurrentDate.Enabled = ItemName_SELECTED_CHECKED

                Case "Краткое наименование Клиента Банка"
                    rbtnNameR.Enabled = ItemName_SELECTED_CHECKED
                    rbtnNameRText.Enabled = ItemName_SELECTED_CHECKED
                    ' Checking the short-name item picks the placeholder radio, which disables the
                    ' custom text box through rbtnNameR_CheckedChanged.
                    If ItemName_SELECTED_CHECKED = True Then
                        rbtnNameR.Checked = True
                    End If

                Case "E-mail Клиента Банка"
                    tbE_MAIL.Enabled = ItemName_SELECTED_CHECKED

            End Select

            ' Same assembly as MakeFileName, except that the toggled row uses e.NewValue, because
            ' GetItemCheckState still returns its old state at this point.
            Me.tbFileName.Text = ""
            For i = 0 To ChkListBox1.Items.Count - 1
                ' The Boolean cast counts Indeterminate as checked, same as in Click_Up.
                Ch = CType(ChkListBox1.GetItemCheckState(i), Boolean)
                If i = ChkListBox1.SelectedIndex Then
                    If e.NewValue = CheckState.Checked = True Then
                        Ch = True
                    Else
                        Ch = False
                    End If
                End If

                If Ch = True Then
                    ItemName_SELECTED = ChkListBox1.Items(i)
                    Select Case ItemName_SELECTED
                        Case "Базовый идентификатор Клиента Банка"
                            Me.tbFileName.Text += "[Базовый идентификатор]"

                        Case "ИНН Клиента Банка"
                            Me.tbFileName.Text += "[ИНН]"

                        Case "Текущая дата"
                            ' A SelectedIndex outside 0–7 (including -1) adds nothing for the
                            ' date.
                            Select Case cmbFormat_CurrentDate.SelectedIndex
                                Case 0
                                    ' 2017_07_21
                                    Me.tbFileName.Text += FormatDateForYYYY_MM_DD(Now)
                                Case 1
                                    ' 21_07_2017
                                    Me.tbFileName.Text += FormatDateForDD_MM_YYYY(Now)
                                Case 2
                                    ' 20170721
                                    Me.tbFileName.Text += FormatDateForYYYYMMDD(Now)
                                Case 3
                                    ' 21072017
                                    Me.tbFileName.Text += FormatDateForDDMMYYYY(Now)
                                Case 4
                                    ' 2017_07_21_18_42_29
                                    Me.tbFileName.Text += FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                                Case 5
                                    ' 21_07_2017_18_42_29
                                    Me.tbFileName.Text += FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                                Case 6
                                    ' 20170721184229
                                    Me.tbFileName.Text += FormatDateForYYYYMMDDHHMMSS(Now)
                                Case 7
                                    ' 21072017184229
                                    Me.tbFileName.Text += FormatDateForDDMMYYYYHHMMSS(Now)

                            End Select


                        Case "Краткое наименование Клиента Банка"
                            If rbtnNameR.Checked = True Then
                                Me.tbFileName.Text += "[Краткое наименование Клиента Банка]"
                            Else
                                Me.tbFileName.Text += Me.tbNameRText.Text.Trim
                            End If
                        Case "E-mail Клиента Банка"
                            Me.tbFileName.Text += "[E_MAIL]"

                        Case "Отчетный период"
                            '2016_07
                            Me.tbFileName.Text += ((CStr(Now.Year) + "_") & IIf(Now.Month < 10, ("0" + CStr(Now.Month)), Now.Month))


                        Case "Произвольный текст 1"
                            Me.tbFileName.Text += tbFreeText1.Text

                        Case "Произвольный текст 2"
                            Me.tbFileName.Text += tbFreeText2.Text

                        Case "Произвольный текст 3"
                            Me.tbFileName.Text += tbFreeText3.Text

                        Case "Произвольный текст 4"
                            Me.tbFileName.Text += tbFreeText4.Text

                        Case "Произвольный текст 5"
                            Me.tbFileName.Text += tbFreeText5.Text

                        Case "Произвольный текст 6"
                            Me.tbFileName.Text += tbFreeText6.Text

                        Case "Произвольный текст 7"
                            Me.tbFileName.Text += tbFreeText7.Text

                    End Select
                End If

            Next
            ' The assembled string is passed through VK.AddAccountNumberPreview before display;
            ' the same step ends MakeFileName.
            Me.tbFileName.Text = VK.AddAccountNumberPreview(Me.tbFileName.Text)
            Me.tbFileName.Refresh()

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the preview from the stored check states only, so callers must run it after a state
    ''' change has been committed (unlike the ItemCheck handler). Placeholders in brackets stand for
    ''' INN, e-mail, base identifier and, in placeholder mode, short name. Free texts are inserted
    ''' as typed, untrimmed.
    ''' </summary>
    Private Sub MakeFileName()
        Dim i As Integer = 0
        Dim ItemName_SELECTED As String = ""

        Me.tbFileName.Text = ""
        For i = 0 To ChkListBox1.Items.Count - 1
            If CType(ChkListBox1.GetItemCheckState(i), Boolean) Then
                ItemName_SELECTED = ChkListBox1.Items(i)
                Select Case ItemName_SELECTED
                    Case "Базовый идентификатор Клиента Банка"
                        Me.tbFileName.Text += "[Базовый идентификатор]"

                    Case "ИНН Клиента Банка"
                        Me.tbFileName.Text += "[ИНН]"

                    Case "Текущая дата"
                        Select Case cmbFormat_CurrentDate.SelectedIndex
                            Case 0
                                ' 2017_07_21
                                Me.tbFileName.Text += FormatDateForYYYY_MM_DD(Now)
                            Case 1
                                ' 21_07_2017
                                Me.tbFileName.Text += FormatDateForDD_MM_YYYY(Now)
                            Case 2
                                ' 20170721
                                Me.tbFileName.Text += FormatDateForYYYYMMDD(Now)
                            Case 3
                                ' 21072017
                                Me.tbFileName.Text += FormatDateForDDMMYYYY(Now)
                            Case 4
                                ' 2017_07_21_18_42_29
                                Me.tbFileName.Text += FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5
                                ' 21_07_2017_18_42_29
                                Me.tbFileName.Text += FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6
                                ' 20170721184229
                                Me.tbFileName.Text += FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7
                                ' 21072017184229
                                Me.tbFileName.Text += FormatDateForDDMMYYYYHHMMSS(Now)

                        End Select

                    ' In custom mode the trimmed text of tbNameRText replaces the placeholder; an
                    ' empty box adds nothing.
                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameR.Checked = True Then
                            Me.tbFileName.Text += "[Краткое наименование Клиента Банка]"
                        Else
                            Me.tbFileName.Text += Me.tbNameRText.Text.Trim
                        End If


                    Case "E-mail Клиента Банка"
                        Me.tbFileName.Text += "[E_MAIL]"

                    Case "Отчетный период"
                        '2016_07
                        Me.tbFileName.Text += ((CStr(Now.Year) + "_") & IIf(Now.Month < 10, ("0" + CStr(Now.Month)), Now.Month))


                    Case "Произвольный текст 1"
                        Me.tbFileName.Text += tbFreeText1.Text

                    Case "Произвольный текст 2"
                        Me.tbFileName.Text += tbFreeText2.Text

                    Case "Произвольный текст 3"
                        Me.tbFileName.Text += tbFreeText3.Text

                    Case "Произвольный текст 4"
                        Me.tbFileName.Text += tbFreeText4.Text

                    Case "Произвольный текст 5"
                        Me.tbFileName.Text += tbFreeText5.Text

                    Case "Произвольный текст 6"
                        Me.tbFileName.Text += tbFreeText6.Text

                    Case "Произвольный текст 7"
                        Me.tbFileName.Text += tbFreeText7.Text

                End Select
            End If

        Next
        ' Refresh redraws the box at once, so the preview updates even during a burst of events.
        Me.tbFileName.Text = VK.AddAccountNumberPreview(Me.tbFileName.Text)
        Me.tbFileName.Refresh()
    End Sub

    Private Sub NumUpDnCount_Symbols_ValueChanged(sender As Object, e As EventArgs)
        MakeFileName()
    End Sub


    ''' <summary>
    ''' Also fires when Load or ReadTunerFileName sets the format, rebuilding the preview with
    ''' whatever the list holds at that moment.
    ''' </summary>
    Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
        MakeFileName()
    End Sub

    Private Sub cmbFormat_D_REFER_SelectedIndexChanged(sender As Object, e As EventArgs)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Common.FiltrFileName is applied to the box before MakeFileName, so the preview uses the text
    ''' as left by that call; the six handlers below follow the same pattern.
    ''' </summary>
    Private Sub tbFreeText1_TextChanged(sender As Object, e As EventArgs) Handles tbFreeText1.TextChanged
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

    ''' <summary>
    ''' No preview rebuild: the preview shows the "[ИНН]" placeholder, not this text. Check requires
    ''' the box to be non-empty whenever the INN item is checked.
    ''' </summary>
    Private Sub tbINN_TextChanged(sender As Object, e As EventArgs) Handles tbINN.TextChanged
        Common.FiltrFileName(Me.tbINN)
    End Sub

    ''' <summary>
    ''' Nothing is written unless Check passes; Check has already shown the reason and focused the
    ''' editor.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Check() = True Then Call SaveTunerFileName()
    End Sub

#Region "Save-Read iniFILES"

    ''' <summary>
    ''' Stores the list as indexed pairs UVED_VIOLATIONS_ITEM_NAMEn / UVED_VIOLATIONS_ITEM_CHEKEDn,
    ''' n from 0, under section gAppName in gBCCASSETFileName. Editor values are stored as trimmed
    ''' strings.
    ''' </summary>
    Private Sub SaveTunerFileName()
        Dim i As Integer = 0

        Try

            For i = 0 To ChkListBox1.Items.Count - 1
                ' Index n is the list position, so the saved order is exactly the on-screen order
                ' that ReadTunerFileName restores.
                SetPrivateIni(gAppName, ("UVED_VIOLATIONS_ITEM_NAME") + i.ToString.Trim, ChkListBox1.Items(i), gBCCASSETFileName)
            Next

            For i = 0 To ChkListBox1.Items.Count - 1
                ' Only Checked is written as "1"; Unchecked and Indeterminate both become "0".
                SetPrivateIni(gAppName, "UVED_VIOLATIONS_ITEM_CHEKED" & i.ToString.Trim, _
                    IIf(Me.ChkListBox1.GetItemCheckState(i) = CheckState.Checked, "1", "0"), gBCCASSETFileName)
            Next

            ' Texts are trimmed on save but used untrimmed in the preview, so a free text of " _ "
            ' previews with spaces yet reloads as "_".
            SetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT1", tbFreeText1.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT2", tbFreeText2.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT3", tbFreeText3.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT4", tbFreeText4.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT5", tbFreeText5.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT6", tbFreeText6.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT7", tbFreeText7.Text.Trim, gBCCASSETFileName)

            ' The date format is saved as the combo index, which ReadTunerFileName converts back
            ' with Convert.ToInt32.
            SetPrivateIni(gAppName, "UVED_VIOLATIONS_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_VIOLATIONS_INN", tbINN.Text.Trim, gBCCASSETFileName)

            SetPrivateIni(gAppName, "UVED_VIOLATIONS_NAMER_TEXT", tbNameRText.Text.Trim, gBCCASSETFileName)

            SetPrivateIni(gAppName, "UVED_VIOLATIONS_E_MAIL", tbE_MAIL.Text.Trim, gBCCASSETFileName)

            ' The message and the flag are reached only if every write above succeeded; any
            ' exception jumps to the Catch and leaves saveFlag_Update_OK unchanged.
            MsgBox(Me.Text & " сохранена.", MsgBoxStyle.Information, Me.Text)
            saveFlag_Update_OK = True

        Catch ex As Exception
            MsgError("Ошибка при cохранении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the list from indices 0, 1, 2… and stops at the first empty name. It reports
    ''' through prNAMER and prE_MAIL whether the short-name and e-mail items were present. It then
    ''' restores the editors.
    ''' </summary>
    Private Sub ReadTunerFileName(ByRef prNAMER As Boolean, ByRef prE_MAIL As Boolean)
        Dim i As Integer = 0
        Dim strS As String = ""

        Me.ChkListBox1.Items.Clear()

        Try
            i = 0
            Do
                ' Section and file come from gAppName and gBCCASSETFileName, the same pair
                ' SaveTunerFileName writes to.
                strS = GetPrivateIni(gAppName, "UVED_VIOLATIONS_ITEM_NAME" & i.ToString.Trim, gBCCASSETFileName)

                If strS.Trim.Length > 0 Then
                    Me.ChkListBox1.Items.Add(strS.Trim)

                    ' The names are compared after trimming, matching the trimmed text added to
                    ' the list.
                    If strS.Trim = "Краткое наименование Клиента Банка" Then prNAMER = True
                    If strS.Trim = "E-mail Клиента Банка" Then prE_MAIL = True

                    strS = GetPrivateIni(gAppName, "UVED_VIOLATIONS_ITEM_CHEKED" & i.ToString.Trim, gBCCASSETFileName)

                    If strS.Trim.Length > 0 Then
                        ' Selecting row i first makes the ItemCheck handler raised by
                        ' SetItemChecked act on this row, enabling its editor when it is checked.
                        Me.ChkListBox1.SelectedIndex = i
                        Me.ChkListBox1.SetItemChecked(i, (IIf(strS.Trim = "1", CheckState.Checked, CheckState.Unchecked)))
                    Else
                        ' A name without a check value is kept, unchecked, and ends the scan, so
                        ' later indices are ignored.
                        Exit Do
                    End If
                Else
                    Exit Do
                End If

                ' The loop stops at index 100, so at most 101 items are read.
                i += 1
            Loop While i <= 100

            Me.tbFreeText1.Text = GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT1", gBCCASSETFileName)
            Me.tbFreeText2.Text = GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT2", gBCCASSETFileName)
            Me.tbFreeText3.Text = GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT3", gBCCASSETFileName)
            Me.tbFreeText4.Text = GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT4", gBCCASSETFileName)
            Me.tbFreeText5.Text = GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT5", gBCCASSETFileName)
            Me.tbFreeText6.Text = GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT6", gBCCASSETFileName)
            Me.tbFreeText7.Text = GetPrivateIni(gAppName, "UVED_VIOLATIONS_FREETEXT7", gBCCASSETFileName)

            strS = GetPrivateIni(gAppName, "UVED_VIOLATIONS_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If strS.Trim.Length > 0 Then
                ' A non-numeric value throws FormatException, and an index outside the combo's
                ' range throws as well. Either way the Catch reports it, and the INN, short-name
                ' and e-mail settings below stay unread.
                Me.cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(strS.Trim)
            End If

            Me.tbINN.Text = GetPrivateIni(gAppName, "UVED_VIOLATIONS_INN", gBCCASSETFileName)

            strS = GetPrivateIni(gAppName, "UVED_VIOLATIONS_NAMER_TEXT", gBCCASSETFileName)
            ' A stored custom short-name text switches to custom mode; otherwise the placeholder
            ' radio is chosen.
            If strS.Trim.Length > 0 Then
                Me.rbtnNameRText.Checked = True
                Me.tbNameRText.Text = strS.Trim
            Else
                Me.rbtnNameR.Checked = True
            End If

            Me.tbE_MAIL.Text = GetPrivateIni(gAppName, "UVED_VIOLATIONS_E_MAIL", gBCCASSETFileName)

        Catch ex As Exception
            ' The error is shown, and whatever was loaded before the failure stays in the form.
            MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Walks the checked items in list order and stops at the first whose editor is empty, showing
    ''' a message and focusing that editor. It returns False then, and also when nothing is checked.
    ''' It returns True only when every checked item passes.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer = 0
        Dim blnExistsCheckedItems As Boolean = False
        Dim ItemName_SELECTED As String = ""

        Check = False

        For i = 0 To ChkListBox1.Items.Count - 1
            ' Only CheckState.Checked counts here, while MakeFileName also treats Indeterminate as
            ' checked.
            If ChkListBox1.GetItemCheckState(i) = CheckState.Checked Then
                blnExistsCheckedItems = True
                ItemName_SELECTED = ChkListBox1.Items(i)
                Select Case ItemName_SELECTED
                    Case "ИНН Клиента Банка"
                        If tbINN.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbINN.Focus()
                            Exit Function
                        End If

                    ' The date has no text to validate; its format always comes from the combo.
                    Case "Текущая дата"

                    Case "Краткое наименование Клиента Банка"
                        ' The short name needs text only in custom mode; placeholder mode always
                        ' passes.
                        If rbtnNameRText.Checked = True And tbNameRText.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - """ & "Краткое наименование Клиента Банка" & """", MsgBoxStyle.Exclamation, Me.Text)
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
                            MsgBox("Не указан текст для элемента - """ & "Произвольный текст 1" & """", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText1.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 2"
                        If tbFreeText2.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - """ & "Произвольный текст 2" & """", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText2.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 3"
                        If tbFreeText3.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - """ & "Произвольный текст 3" & """", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText3.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 4"
                        If tbFreeText4.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - """ & "Произвольный текст 4" & """", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText4.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 5"
                        If tbFreeText5.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - """ & "Произвольный текст 5" & """", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText5.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 6"
                        If tbFreeText6.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - """ & "Произвольный текст 6" & """", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText6.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 7"
                        If tbFreeText7.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - """ & "Произвольный текст 7" & """", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText7.Focus()
                            Exit Function
                        End If
                End Select
            End If
        Next

        ' Reached only when no checked item failed; an empty selection is still rejected, because
        ' the file name would have no parts.
        If blnExistsCheckedItems = False Then
            Call MsgBox("Не выбраны элементы, входящие в имя файла уведомления.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If

        Check = True

    End Function

    ''' <summary>
    ''' Together with rbtnNameR_CheckedChanged this keeps the text box enabled exactly when custom
    ''' mode is on.
    ''' </summary>
    Private Sub rbtnNameRText_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnNameRText.CheckedChanged
        tbNameRText.Enabled = rbtnNameRText.Checked
    End Sub

    ''' <summary>
    ''' Does nothing when EnabledChangedByForm() returns True. Otherwise disabling clears the box,
    ''' which raises TextChanged and rebuilds the preview without the custom text.
    ''' </summary>
    Private Sub tbNameRText_EnabledChanged(sender As Object, e As EventArgs) Handles tbNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If tbNameRText.Enabled = False Then
            tbNameRText.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Each keystroke is filtered and rebuilds the preview; the text appears there only when the
    ''' short-name item is checked and custom mode is on.
    ''' </summary>
    Private Sub tbNameRText_TextChanged(sender As Object, e As EventArgs) Handles tbNameRText.TextChanged
        Common.FiltrFileName(Me.tbNameRText)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Switching to the placeholder disables the text box, which clears it via
    ''' tbNameRText_EnabledChanged. The preview is then rebuilt to show the placeholder.
    ''' </summary>
    Private Sub rbtnNameR_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnNameR.CheckedChanged
        tbNameRText.Enabled = Not rbtnNameR.Checked
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Unchecking the short-name item disables this radio; the chain then disables and clears
    ''' tbNameRText, unless EnabledChangedByForm() returns True.
    ''' </summary>
    Private Sub rbtnNameRText_EnabledChanged(sender As Object, e As EventArgs) Handles rbtnNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If rbtnNameRText.Enabled = False Then
            tbNameRText.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Filtered like the other boxes but without a preview rebuild, since the preview shows the
    ''' "[E_MAIL]" placeholder instead of this text.
    ''' </summary>
    Private Sub tbE_MAIL_TextChanged(sender As Object, e As EventArgs) Handles tbE_MAIL.TextChanged
        Common.FiltrFileName(Me.tbE_MAIL)
    End Sub

End Class
