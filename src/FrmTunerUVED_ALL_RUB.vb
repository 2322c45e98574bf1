''' <summary>
''' Edits and stores the layout of a notification file name, built from an ordered, checkable list
''' of parts: free texts, the current date, and placeholders for the tax number, base identifier,
''' short name and e-mail. On load, ReadTunerFileName fills the list and the field controls from
''' settings keyed under gAppName in gBCCASSETFileName, and a default layout is built when nothing
''' was saved. Checking an item enables its input control, the move buttons reorder items, and each
''' change rebuilds a live preview in tbFileName through MakeFileName or the ItemCheck handler.
''' Items are matched everywhere by their display text, so the list strings, the Select Case labels
''' and the saved names must stay identical. Save runs Check first and then writes the order, the
''' check states and the field values back.
''' </summary>
Public Class FrmTunerUVED_ALL_RUB
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' While False, ChkListBox1_ItemCheck does nothing. The move handlers clear it so that the
    ''' SetItemChecked calls made while swapping items do not toggle controls or rebuild the preview
    ''' from a half-swapped list. They set it back before calling MakeFileName.
    ''' </summary>
    Private blnNeedDefEnabled As Boolean = True

    ''' <summary>
    ''' Set to True after a successful save so code outside the form can tell the settings were
    ''' written; nothing in this class resets it to False.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        Me.Close()
    End Sub


    ''' <summary>
    ''' Starts every per-item control disabled, then lets the loaded or default check states enable
    ''' the ones whose items are checked. prNAMER and prE_MAIL come back True when the saved list
    ''' already contains the short-name item or the e-mail item.
    ''' </summary>
    Private Sub FrmTunerFileName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim prNAMER As Boolean = False
        Dim prE_MAIL As Boolean = False

        ' All per-item input controls start disabled; only items that end up checked turn theirs
        ' back on, through ItemCheck or through the default branch below.
        Me.tbFreeText1.Enabled = False
        Me.tbFreeText2.Enabled = False
        Me.tbFreeText3.Enabled = False
        Me.tbFreeText4.Enabled = False
        Me.tbFreeText5.Enabled = False
        Me.tbFreeText6.Enabled = False
        Me.tbFreeText7.Enabled = False

        Me.tbINN.Enabled = False

        Me.cmbFormat_CurrentDate.Enabled = False
        ' Index 0 is the first date format. Setting it raises SelectedIndexChanged and so an early
        ' preview rebuild, and a saved format read afterwards overrides it.
        Me.cmbFormat_CurrentDate.SelectedIndex = 0

        Me.rbtnNameR.Enabled = False
        Me.rbtnNameRText.Enabled = False
        Me.tbNameRText.Enabled = False

        Me.tbE_MAIL.Enabled = False

        ChkListBox1.Items.Clear()

        ' Fills the list, check states and field texts from the settings. The ItemCheck handler is
        ' active during this call (blnNeedDefEnabled is True), which is how checked saved items
        ' enable their controls.
        Call ReadTunerFileName(prNAMER, prE_MAIL)

        ' An empty list means no item names were read, so a default layout is built: five leading
        ' items checked in order, and the rest appended unchecked.
        If Me.ChkListBox1.Items.Count = 0 Then
            Me.ChkListBox1.Items.Clear()

            Me.ChkListBox1.Items.Add("Произвольный текст 1")
            ' Each default item is selected before SetItemChecked because the ItemCheck handler
            ' finds the item by SelectedIndex, not by the event's index; the explicit Enabled and
            ' Text lines then set the state directly. With these defaults the preview reads free
            ' text 1, the date, "_", "[ИНН]", "_" in that order, before VK.AddAccountNumberPreview
            ' is applied.
            Me.ChkListBox1.SelectedIndex = Me.ChkListBox1.Items.Count - 1
            Me.ChkListBox1.SetItemChecked(Me.ChkListBox1.SelectedIndex, True)
            Me.tbFreeText1.Enabled = True
            Me.tbFreeText1.Text = "УВЕДОМЛЕНИЕ_ПВРФ_"

            Me.ChkListBox1.Items.Add("Текущая дата")
            Me.ChkListBox1.SelectedIndex = Me.ChkListBox1.Items.Count - 1
            Me.ChkListBox1.SetItemChecked(Me.ChkListBox1.SelectedIndex, True)
            Me.cmbFormat_CurrentDate.Enabled = True
            Me.cmbFormat_CurrentDate.SelectedIndex = 0

            Me.ChkListBox1.Items.Add("Произвольный текст 2")
            Me.ChkListBox1.SelectedIndex = Me.ChkListBox1.Items.Count - 1
            Me.ChkListBox1.SetItemChecked(Me.ChkListBox1.SelectedIndex, True)
            Me.tbFreeText2.Enabled = True
            Me.tbFreeText2.Text = "_"

            Me.ChkListBox1.Items.Add("ИНН Клиента Банка")
            Me.ChkListBox1.SelectedIndex = Me.ChkListBox1.Items.Count - 1
            Me.ChkListBox1.SetItemChecked(Me.ChkListBox1.SelectedIndex, True)
            Me.tbINN.Enabled = True

            Me.ChkListBox1.Items.Add("Произвольный текст 3")
            Me.ChkListBox1.SelectedIndex = Me.ChkListBox1.Items.Count - 1
            Me.ChkListBox1.SetItemChecked(Me.ChkListBox1.SelectedIndex, True)
            Me.tbFreeText3.Enabled = True
            Me.tbFreeText3.Text = "_"

            ' The remaining items are added unchecked, so they stay available in the list but add
            ' nothing to the name until checked.
            Me.ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")

            Me.ChkListBox1.Items.Add("Краткое наименование Клиента Банка")

            Me.ChkListBox1.Items.Add("E-mail Клиента Банка")

            Me.ChkListBox1.Items.Add("Произвольный текст 4")
            Me.ChkListBox1.Items.Add("Произвольный текст 5")
            Me.ChkListBox1.Items.Add("Произвольный текст 6")
            Me.ChkListBox1.Items.Add("Произвольный текст 7")
        Else
            ' A saved list that lacks the short-name item or the e-mail item gets it appended at
            ' the end, unchecked, so every loaded configuration offers both.
            If prNAMER = False Then
                Me.ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            End If
            If prE_MAIL = False Then
                Me.ChkListBox1.Items.Add("E-mail Клиента Банка")
            End If
        End If
        ' Sets the move buttons for the selection left by loading, which is the last item whose
        ' check state was applied.
        Call SetBtns()

    End Sub

    ''' <summary>
    ''' Moves the selected item to the top by repeating single-step moves.
    ''' </summary>
    Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
        blnNeedDefEnabled = False

        If Me.ChkListBox1.SelectedIndex >= 0 Then
            ' The loop ends because each Click_Up changes SelectedIndex, which raises
            ' SelectedIndexChanged and runs SetBtns, and SetBtns disables btnUp once the selection
            ' reaches index 0. For an item at index 3 the loop runs three times: 3→2, 2→1, 1→0.
            Do Until Me.btnUp.Enabled = False
                Call Click_Up()
            Loop
        End If
        ' ItemCheck was suppressed during the moves, so the preview is rebuilt once here from the
        ' final order.
        blnNeedDefEnabled = True
        Call MakeFileName()

    End Sub

    ''' <summary>
    ''' SetBtns keeps this button disabled at index 0, which keeps SelectedIndex - 1 inside the list
    ''' when Click_Up runs.
    ''' </summary>
    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        blnNeedDefEnabled = False

        If Me.ChkListBox1.SelectedIndex >= 0 Then
            Call Click_Up()

        End If

        blnNeedDefEnabled = True
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' SetBtns keeps this button disabled at the last index, which keeps SelectedIndex + 1 inside
    ''' the list when Click_Down runs.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        blnNeedDefEnabled = False

        If Me.ChkListBox1.SelectedIndex >= 0 Then
            Call Click_Down()
        End If

        blnNeedDefEnabled = True
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Moves the selected item to the bottom. The loop ends when SetBtns disables btnDown at the
    ''' last index, in the same way as BtnUpBegin_Click.
    ''' </summary>
    Private Sub BtnDownEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click
        blnNeedDefEnabled = False

        If Me.ChkListBox1.SelectedIndex >= 0 Then
            Do Until Me.btnDown.Enabled = False
                Call Click_Down()
            Loop
        End If

        blnNeedDefEnabled = True
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Swaps the selected item with the one above it, carrying both texts and check states, then
    ''' moves the selection up so it follows the item. Example: with A (checked) at 1 and B
    ''' (unchecked) at 2 and B selected, afterwards B unchecked is at 1, A checked is at 2, and the
    ''' selection is 1.
    ''' </summary>
    Private Sub Click_Up()
        Dim strText As String = ""
        Dim blnChecked As Boolean = False

        strText = Me.ChkListBox1.Items(Me.ChkListBox1.SelectedIndex)
        ' GetItemCheckState returns a CheckState, so comparing with 0 (Unchecked) treats both
        ' Checked and Indeterminate as checked.
        blnChecked = (Me.ChkListBox1.GetItemCheckState(Me.ChkListBox1.SelectedIndex) <> 0)

        ' The selected item's text and state were saved first because this assignment overwrites
        ' them with the neighbour's.
        Me.ChkListBox1.Items(Me.ChkListBox1.SelectedIndex) = Me.ChkListBox1.Items(Me.ChkListBox1.SelectedIndex - 1)
        Me.ChkListBox1.SetItemChecked(Me.ChkListBox1.SelectedIndex, (Me.ChkListBox1.GetItemCheckState(Me.ChkListBox1.SelectedIndex - 1) <> 0))

        Me.ChkListBox1.Items(Me.ChkListBox1.SelectedIndex - 1) = strText
        Me.ChkListBox1.SetItemChecked(Me.ChkListBox1.SelectedIndex - 1, blnChecked)

        ' Changing SelectedIndex raises SelectedIndexChanged, which re-evaluates the move buttons;
        ' the repeat loops in the Begin and End handlers depend on that.
        Me.ChkListBox1.SelectedIndex = Me.ChkListBox1.SelectedIndex - 1
        Me.ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Mirror of Click_Up: swaps the selected item with the one below it and moves the selection
    ''' down.
    ''' </summary>
    Private Sub Click_Down()
        Dim strText As String = ""
        Dim blnChecked As Boolean = False

        strText = Me.ChkListBox1.Items(Me.ChkListBox1.SelectedIndex)
        blnChecked = (Me.ChkListBox1.GetItemCheckState(Me.ChkListBox1.SelectedIndex) <> 0)

        Me.ChkListBox1.Items(Me.ChkListBox1.SelectedIndex) = Me.ChkListBox1.Items(Me.ChkListBox1.SelectedIndex + 1)
        Me.ChkListBox1.SetItemChecked(Me.ChkListBox1.SelectedIndex, (Me.ChkListBox1.GetItemCheckState(Me.ChkListBox1.SelectedIndex + 1) <> 0))

        Me.ChkListBox1.Items(Me.ChkListBox1.SelectedIndex + 1) = strText
        Me.ChkListBox1.SetItemChecked(Me.ChkListBox1.SelectedIndex + 1, blnChecked)

        Me.ChkListBox1.SelectedIndex = Me.ChkListBox1.SelectedIndex + 1
        Me.ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Enables the four move buttons only when an item is selected, then disables the upward pair
    ''' at the first index and the downward pair at the last. With a single item, index 0 is both
    ''' first and last, so all four end disabled. With no selection (-1) none are enabled.
    ''' </summary>
    Private Sub SetBtns()

        Me.btnUp.Enabled = False
        Me.BtnUpBegin.Enabled = False
        Me.btnDown.Enabled = False
        Me.BtnDownEnd.Enabled = False

        If Me.ChkListBox1.Items.Count > 0 Then

            If Me.ChkListBox1.SelectedIndex >= 0 Then
                Me.btnUp.Enabled = True
                Me.BtnUpBegin.Enabled = True

                Me.btnDown.Enabled = True
                Me.BtnDownEnd.Enabled = True
            End If

            If Me.ChkListBox1.SelectedIndex = 0 Then
                Me.btnUp.Enabled = False
                Me.BtnUpBegin.Enabled = False
            End If

            If Me.ChkListBox1.SelectedIndex = Me.ChkListBox1.Items.Count - 1 Then
                Me.btnDown.Enabled = False
                Me.BtnDownEnd.Enabled = False
            End If

        End If
    End Sub

    Private Sub ChkListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkListBox1.SelectedIndexChanged
        Call SetBtns()
    End Sub

    ''' <summary>
    ''' Runs before the check state changes, so the new state comes from e.NewValue rather than from
    ''' the list. It enables or disables the input control tied to the item and rebuilds the preview
    ''' the same way MakeFileName does, except that the toggled item uses its new state.
    ''' </summary>
    Private Sub ChkListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck

        If blnNeedDefEnabled Then

            Dim strItemName As String = ""
            Dim blnItemEnabled As Boolean = False
            Dim blnTekItemEnabled As Boolean = False
            Dim i As Integer = 0
            Dim strFileName As String = ""

            ' The toggled item is taken from SelectedIndex, not e.Index. Code that checks items
            ' programmatically selects the item first so the two agree.
            strItemName = Me.ChkListBox1.Items(Me.ChkListBox1.SelectedIndex)
            If e.NewValue = CheckState.Checked Then
                blnItemEnabled = True
            Else
                blnItemEnabled = False
            End If

            ' Only the control belonging to the toggled item changes. The base-identifier item has
            ' no control and matches no case.
            Select Case strItemName
                Case "Произвольный текст 1"
                    Me.tbFreeText1.Enabled = blnItemEnabled
                Case "Произвольный текст 2"
                    Me.tbFreeText2.Enabled = blnItemEnabled
                Case "Произвольный текст 3"
                    Me.tbFreeText3.Enabled = blnItemEnabled
                Case "Произвольный текст 4"
                    Me.tbFreeText4.Enabled = blnItemEnabled
                Case "Произвольный текст 5"
                    Me.tbFreeText5.Enabled = blnItemEnabled
                Case "Произвольный текст 6"
                    Me.tbFreeText6.Enabled = blnItemEnabled
                Case "Произвольный текст 7"
                    Me.tbFreeText7.Enabled = blnItemEnabled
                Case "ИНН Клиента Банка"
                    Me.tbINN.Enabled = blnItemEnabled
                Case "Текущая дата"
                    Me.cmbFormat_CurrentDate.Enabled = blnItemEnabled
                Case "Краткое наименование Клиента Банка"
                    Me.rbtnNameR.Enabled = blnItemEnabled
                    Me.rbtnNameRText.Enabled = blnItemEnabled
                    ' Turning the short-name item on selects the placeholder option. Its
                    ' CheckedChanged handler then disables the custom-text box and rebuilds the
                    ' preview.
                    If blnItemEnabled Then
                        Me.rbtnNameR.Checked = True
                    End If
                Case "E-mail Клиента Банка"
                    Me.tbE_MAIL.Enabled = blnItemEnabled
            End Select

            Me.tbFileName.Text = ""

            For i = 0 To Me.ChkListBox1.Items.Count - 1
                blnTekItemEnabled = Me.ChkListBox1.GetItemCheckState(i) <> 0
                ' During the loop the item at SelectedIndex still reports its old state, so
                ' e.NewValue overrides it. Example: unchecking a checked item at index 2 makes
                ' iteration 2 skip it, even though GetItemCheckState(2) still reports Checked.
                If i = Me.ChkListBox1.SelectedIndex Then
                    If e.NewValue = CheckState.Checked Then
                        blnTekItemEnabled = True
                    Else
                        blnTekItemEnabled = False
                    End If
                End If

                If blnTekItemEnabled Then
                    strItemName = Me.ChkListBox1.Items(i)
                    Select Case strItemName
                        Case "Произвольный текст 1"
                            Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText1.Text
                        Case "Произвольный текст 2"
                            Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText2.Text
                        Case "Произвольный текст 3"
                            Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText3.Text
                        Case "Произвольный текст 4"
                            Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText4.Text
                        Case "Произвольный текст 5"
                            Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText5.Text
                        Case "Произвольный текст 6"
                            Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText6.Text
                        Case "Произвольный текст 7"
                            Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText7.Text
                        Case "Базовый идентификатор Клиента Банка"
                            Me.tbFileName.Text = Me.tbFileName.Text & "[Базовый идентификатор]"
                        Case "ИНН Клиента Банка"
                            Me.tbFileName.Text = Me.tbFileName.Text & "[ИНН]"
                        Case "Текущая дата"
                            ' The combo index picks one of eight Common date formatters. An index
                            ' outside 0–7, including -1, adds no date text.
                            Select Case cmbFormat_CurrentDate.SelectedIndex
                                Case 0
                                    Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForYYYY_MM_DD(Now)
                                Case 1
                                    Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForDD_MM_YYYY(Now)
                                Case 2
                                    Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForYYYYMMDD(Now)
                                Case 3
                                    Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForDDMMYYYY(Now)
                                Case 4
                                    Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                                Case 5
                                    Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                                Case 6
                                    Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForYYYYMMDDHHMMSS(Now)
                                Case 7
                                    Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForDDMMYYYYHHMMSS(Now)
                            End Select
                        ' With the placeholder option selected, the bracketed label is appended.
                        ' Otherwise the trimmed user text is appended, which may be empty.
                        Case "Краткое наименование Клиента Банка"
                            If rbtnNameR.Checked Then
                                Me.tbFileName.Text = Me.tbFileName.Text & "[Краткое наименование Клиента Банка]"
                            Else
                                Me.tbFileName.Text = Me.tbFileName.Text & tbNameRText.Text.Trim
                            End If

                        Case "E-mail Клиента Банка"
                            Me.tbFileName.Text = Me.tbFileName.Text & "[E_MAIL]"
                    End Select
                End If

            Next

            ' The assembled text is passed through VK.AddAccountNumberPreview, and its result
            ' becomes the preview.
            Me.tbFileName.Text = VK.AddAccountNumberPreview(Me.tbFileName.Text)

            Me.tbFileName.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the preview from the current list: each checked item, in list order, appends its
    ''' text box content, a bracketed placeholder or the formatted current time. Free texts are
    ''' appended untrimmed here but saved trimmed. It runs after moves and after edits to the free
    ''' texts, the date format and the short-name controls.
    ''' </summary>
    Private Sub MakeFileName()

        Dim i As Integer = 0
        Dim strItemName As String = ""

        Me.tbFileName.Text = ""

        For i = 0 To Me.ChkListBox1.Items.Count - 1

            ' Indeterminate also counts as checked, since only 0 (Unchecked) is excluded.
            If Me.ChkListBox1.GetItemCheckState(i) <> 0 Then
                strItemName = Me.ChkListBox1.Items(i)
                Select Case strItemName
                    Case "Произвольный текст 1"
                        Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText1.Text
                    Case "Произвольный текст 2"
                        Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText2.Text
                    Case "Произвольный текст 3"
                        Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText3.Text
                    Case "Произвольный текст 4"
                        Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText4.Text
                    Case "Произвольный текст 5"
                        Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText5.Text
                    Case "Произвольный текст 6"
                        Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText6.Text
                    Case "Произвольный текст 7"
                        Me.tbFileName.Text = Me.tbFileName.Text & tbFreeText7.Text
                    Case "Базовый идентификатор Клиента Банка"
                        Me.tbFileName.Text = Me.tbFileName.Text & "[Базовый идентификатор]"
                    Case "ИНН Клиента Банка"
                        Me.tbFileName.Text = Me.tbFileName.Text & "[ИНН]"
                    Case "Текущая дата"
                        Select Case cmbFormat_CurrentDate.SelectedIndex
                            Case 0
                                Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForYYYY_MM_DD(Now)
                            Case 1
                                Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForDD_MM_YYYY(Now)
                            Case 2
                                Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForYYYYMMDD(Now)
                            Case 3
                                Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForDDMMYYYY(Now)
                            Case 4
                                Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5
                                Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6
                                Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7
                                Me.tbFileName.Text = Me.tbFileName.Text & Common.FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select
                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameR.Checked Then
                            Me.tbFileName.Text = Me.tbFileName.Text & "[Краткое наименование Клиента Банка]"
                        Else
                            Me.tbFileName.Text = Me.tbFileName.Text & tbNameRText.Text.Trim
                        End If
                    Case "E-mail Клиента Банка"
                        Me.tbFileName.Text = Me.tbFileName.Text & "[E_MAIL]"
                End Select
            End If

        Next

        Me.tbFileName.Text = VK.AddAccountNumberPreview(Me.tbFileName.Text)

        Me.tbFileName.Refresh()

    End Sub

    Private Sub NumUpDnCount_Symbols_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' A different date format changes the preview even when no item moves.
    ''' </summary>
    Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
        Call MakeFileName()
    End Sub

    Private Sub cmbFormat_D_REFER_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call MakeFileName()

    End Sub

    ''' <summary>
    ''' Each free-text box is passed through FiltrFileName before the preview is rebuilt.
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
    ''' The preview uses the fixed "[ИНН]" placeholder for this item, so only FiltrFileName runs
    ''' here. The box text is what Check requires and what gets saved.
    ''' </summary>
    Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        FiltrFileName(tbINN)
    End Sub

    ''' <summary>
    ''' Nothing is written unless Check accepts the current settings.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Check() Then
            SaveTunerFileName()
        End If
    End Sub

    ''' <summary>
    ''' Writes the list as two indexed key series, names first and then check flags, both starting
    ''' at 0, followed by the trimmed field values. Example: three items produce ITEM_NAME0 to
    ''' ITEM_NAME2 and ITEM_CHEKED0 to ITEM_CHEKED2, each flag holding "1" or "0".
    ''' </summary>
    Private Sub SaveTunerFileName()

        Dim i As Integer = 0

        Try
            For i = 0 To Me.ChkListBox1.Items.Count - 1

                SetPrivateIni(gAppName, "UVED_ALL_RUB_ITEM_NAME" & i.ToString.Trim, Me.ChkListBox1.Items.Item(i), gBCCASSETFileName)
            Next

            For i = 0 To Me.ChkListBox1.Items.Count - 1

                ' Only CheckState.Checked is written as "1"; every other state is written as "0".
                SetPrivateIni(gAppName, "UVED_ALL_RUB_ITEM_CHEKED" & i.ToString.Trim, IIf(Me.ChkListBox1.GetItemCheckState(i) = CheckState.Checked, "1", "0"), gBCCASSETFileName)
            Next


            SetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT1", Me.tbFreeText1.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT2", Me.tbFreeText2.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT3", Me.tbFreeText3.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT4", Me.tbFreeText4.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT5", Me.tbFreeText5.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT6", Me.tbFreeText6.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT7", Me.tbFreeText7.Text.Trim, gBCCASSETFileName)
            ' The date format is saved as its combo index, which ReadTunerFileName assigns back
            ' directly to SelectedIndex.
            SetPrivateIni(gAppName, "UVED_ALL_RUB_FORMAT_CURRENT_DATE", Me.cmbFormat_CurrentDate.SelectedIndex.ToString.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_RUB_INN", Me.tbINN.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_RUB_NAMER_TEXT", Me.tbNameRText.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_RUB_E_MAIL", Me.tbE_MAIL.Text.Trim, gBCCASSETFileName)

            ' The flag is raised only after every write has returned. An exception in any write
            ' skips it and shows the error instead.
            MsgBox(Me.Text & " сохранена.", MsgBoxStyle.Information, Me.Text)
            FrmTunerUVED_ALL_RUB.saveFlag_Update_OK = True
        Catch ex As Exception
            MsgError("Ошибка при cохранении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        End Try

    End Sub

    ''' <summary>
    ''' Loads items by index, from 0 up to 100, until the first missing or blank name, and reports
    ''' through the ByRef flags whether the short-name and e-mail items were among them. The field
    ''' texts follow. An empty saved short-name text selects the placeholder option; a non-empty one
    ''' selects the custom-text option and fills the box.
    ''' </summary>
    Private Sub ReadTunerFileName(ByRef prNAMER As Boolean, ByRef prE_MAIL As Boolean)

        Dim i As Integer = 0
        Dim strReadString As String = ""

        Me.ChkListBox1.Items.Clear()

        Try
            For i = 0 To 100
                strReadString = GetPrivateIni(gAppName, "UVED_ALL_RUB_ITEM_NAME" & i.ToString.Trim, gBCCASSETFileName)
                ' A blank name ends the list, so saved indices must be contiguous from 0.
                If strReadString.Trim.Length <= 0 Then
                    Exit For
                Else
                    Me.ChkListBox1.Items.Add(CStr(strReadString.Trim))
                    If strReadString.Trim = "Краткое наименование Клиента Банка" Then
                        prNAMER = True
                    End If
                    If strReadString.Trim = "E-mail Клиента Банка" Then
                        prE_MAIL = True
                    End If
                    ' An item whose check flag is missing stays in the list unchecked, and no
                    ' later items are read.
                    strReadString = GetPrivateIni(gAppName, "UVED_ALL_RUB_ITEM_CHEKED" & i.ToString.Trim, gBCCASSETFileName)
                    If strReadString.Trim.Length <= 0 Then
                        Exit For
                    Else
                        ' Selecting the item first lets the ItemCheck handler, which reads
                        ' SelectedIndex, find this item and enable its control.
                        Me.ChkListBox1.SelectedIndex = i
                        ' IIf returns a boxed CheckState; converted to Boolean, Checked (1)
                        ' becomes True and Unchecked (0) becomes False.
                        Me.ChkListBox1.SetItemChecked(i, IIf(strReadString.Trim = "1", CheckState.Checked, CheckState.Unchecked))
                    End If
                End If
            Next

            Me.tbFreeText1.Text = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT1", gBCCASSETFileName)
            Me.tbFreeText2.Text = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT2", gBCCASSETFileName)
            Me.tbFreeText3.Text = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT3", gBCCASSETFileName)
            Me.tbFreeText4.Text = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT4", gBCCASSETFileName)
            Me.tbFreeText5.Text = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT5", gBCCASSETFileName)
            Me.tbFreeText6.Text = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT6", gBCCASSETFileName)
            Me.tbFreeText7.Text = GetPrivateIni(gAppName, "UVED_ALL_RUB_FREETEXT7", gBCCASSETFileName)

            strReadString = GetPrivateIni(gAppName, "UVED_ALL_RUB_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If strReadString.Trim.Length > 0 Then
                ' A non-numeric or out-of-range value throws. The Catch reports it, and the fields
                ' below are then left unread.
                Me.cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(strReadString.Trim)
            End If

            Me.tbINN.Text = GetPrivateIni(gAppName, "UVED_ALL_RUB_INN", gBCCASSETFileName)

            ' The option is chosen by whether a text was saved. tbNameRText_EnabledChanged clears
            ' the box whenever it is disabled, so choosing the placeholder option leaves this
            ' value empty on the next save, and the next read selects the placeholder again.
            strReadString = GetPrivateIni(gAppName, "UVED_ALL_RUB_NAMER_TEXT", gBCCASSETFileName)
            If strReadString.Trim.Length > 0 Then
                Me.rbtnNameRText.Checked = True
                Me.tbNameRText.Text = strReadString.Trim
            Else
                Me.rbtnNameR.Checked = True
            End If

            Me.tbE_MAIL.Text = GetPrivateIni(gAppName, "UVED_ALL_RUB_E_MAIL", gBCCASSETFileName)

        Catch ex As Exception
            MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        End Try

    End Sub

    ''' <summary>
    ''' Validates before saving. It walks the checked items in list order and stops at the first one
    ''' whose required text is blank after trimming, warning and focusing that control; the date and
    ''' base-identifier items need nothing. It returns True only if no such item is found and at
    ''' least one item is checked.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer = 0
        Dim blnItemEnabled As Boolean = False
        Dim strItemName As String = ""

        Check = False

        For i = 0 To Me.ChkListBox1.Items.Count - 1
            If Me.ChkListBox1.GetItemCheckState(i) = CheckState.Checked Then
                blnItemEnabled = True
                strItemName = Me.ChkListBox1.Items(i)
                Select Case strItemName

                    Case "ИНН Клиента Банка"
                        If Me.tbINN.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            Me.tbINN.Focus()
                            Exit Function
                        End If

                    Case "Краткое наименование Клиента Банка"
                        ' Text is required only with the custom-text option; the placeholder
                        ' option needs none.
                        If Me.rbtnNameRText.Checked And Me.tbNameRText.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Краткое наименование Клиента Банка""", MsgBoxStyle.Exclamation, Me.Text)
                            Me.tbNameRText.Focus()
                            Exit Function
                        End If

                    Case "E-mail Клиента Банка"
                        If Me.tbE_MAIL.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии E-mail Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            Me.tbE_MAIL.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 1"
                        If Me.tbFreeText1.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 1""", MsgBoxStyle.Exclamation, Me.Text)
                            Me.tbFreeText1.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 2"
                        If Me.tbFreeText2.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 2""", MsgBoxStyle.Exclamation, Me.Text)
                            Me.tbFreeText2.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 3"
                        If Me.tbFreeText3.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 3""", MsgBoxStyle.Exclamation, Me.Text)
                            Me.tbFreeText3.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 4"
                        If Me.tbFreeText4.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 4""", MsgBoxStyle.Exclamation, Me.Text)
                            Me.tbFreeText4.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 5"
                        If Me.tbFreeText5.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 5""", MsgBoxStyle.Exclamation, Me.Text)
                            Me.tbFreeText5.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 6"
                        If Me.tbFreeText6.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 6""", MsgBoxStyle.Exclamation, Me.Text)
                            Me.tbFreeText6.Focus()
                            Exit Function
                        End If

                    Case "Произвольный текст 7"
                        If Me.tbFreeText7.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 7""", MsgBoxStyle.Exclamation, Me.Text)
                            Me.tbFreeText7.Focus()
                            Exit Function
                        End If
                End Select
            End If

        Next
        ' A list with every item unchecked is rejected, since it would produce an empty name.
        If blnItemEnabled = False Then
            MsgBox("Не выбраны элементы, входящие в имя файла уведомления.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If

        Check = True
    End Function

    ''' <summary>
    ''' The custom short-name box is usable only while the custom-text option is selected.
    ''' </summary>
    Private Sub rbtnNameRText_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnNameRText.CheckedChanged
        Me.tbNameRText.Enabled = Me.rbtnNameRText.Checked
    End Sub


    ''' <summary>
    ''' Disabling the box discards its text, except when EnabledChangedByForm reports True, in which
    ''' case the change is ignored.
    ''' </summary>
    Private Sub tbNameRText_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not Me.tbNameRText.Enabled Then
            Me.tbNameRText.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Edits to the custom short name are filtered and shown in the preview right away.
    ''' </summary>
    Private Sub tbNameRText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNameRText.TextChanged
        FiltrFileName(tbNameRText)
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Also rebuilds the preview, since switching between the placeholder and custom text changes
    ''' what this item contributes.
    ''' </summary>
    Private Sub rbtnNameR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnNameR.CheckedChanged
        Me.tbNameRText.Enabled = Not Me.rbtnNameR.Checked
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Unchecking the short-name item disables its option buttons, and this disables the text box
    ''' too, which in turn clears its text through tbNameRText_EnabledChanged.
    ''' </summary>
    Private Sub rbtnNameRText_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not Me.rbtnNameRText.Enabled Then
            Me.tbNameRText.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' As with the tax-number box, the preview shows a fixed "[E_MAIL]" placeholder, so only
    ''' filtering runs here. Check requires this text when the e-mail item is checked.
    ''' </summary>
    Private Sub tbE_MAIL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbE_MAIL.TextChanged
        FiltrFileName(tbE_MAIL)
    End Sub
End Class
