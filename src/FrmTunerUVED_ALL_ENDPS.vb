''' <summary>
''' Edits the template for a letter's file name as an ordered checklist of elements. Each checked
''' element adds a fixed placeholder, the current date in a chosen format, a client short name
''' choice or free text, and the list order is the order in which they are joined. Loading reads the
''' list, check marks and editor values from the INI settings file, or builds a default list, and
''' every edit rebuilds the sample name in tbFileName. Checking an item enables its editor through
''' the ItemCheck handler, which works on the selected item. Saving runs Check first and then writes
''' back under the same keys that loading reads.
''' </summary>
Public Class FrmTunerUVED_ALL_ENDPS

    ''' <summary>
    ''' When False, ChkListBox1_ItemCheck does nothing. The move buttons set it False while they
    ''' swap items with SetItemChecked, so the swaps neither toggle editors nor rebuild the preview
    ''' halfway through, and they set it back to True before calling MakeFileName.
    ''' </summary>
    Private blnNeedDefEnabled As Boolean = True
    ''' <summary>
    ''' Set to True only after SaveTunerFileName has written every key without an exception. Nothing
    ''' in this form sets it back to False, and because it is Shared it can be read without a form
    ''' instance.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closes without calling SaveTunerFileName, so edits made since the last save are not
        ' written.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every element editor is disabled before ReadTunerFileName runs. Loading then re-enables,
    ''' through the ItemCheck handler, only the editors of elements that come back checked, so this
    ''' order must be kept.
    ''' </summary>
    Private Sub FrmTunerFileName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Грузим в окно настройки скрытые поля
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
        ' Index 0 is the date format used when the settings hold none; ReadTunerFileName replaces
        ' it when a stored index exists.
        cmbFormat_CurrentDate.SelectedIndex = 0

        rbtnNameR.Enabled = False
        rbtnNameRText.Enabled = False
        tbNameRText.Enabled = False

        tbE_MAIL.Enabled = False

        '-------------------------------
        ChkListBox1.Items.Clear()
        '-------------------------------
        Call ReadTunerFileName(prNAMER, prE_MAIL)

        ' An empty list after reading means no first item name was found, or reading failed before
        ' the first item. In that case the default template is built: free text 1, date, free text
        ' 2 and INN are checked, and the rest are added unchecked.
        If ChkListBox1.Items.Count() = 0 Then
            '-------------------------------
            ChkListBox1.Items.Clear()
            '-------------------------------
            ' Файл настроек отсутствует.
            ' делаем настройки по умолчанию
            ' ПИСЬМО_ИСТЕКШИЕ_УК_20230607.pdf
            '--------------------------------------
            '1 ПИСЬМО_ИСТЕКШИЕ_УК_ put
            '2 Текущая дата 
            '3 _ put
            '4 ИНН Клиента Банка
            '5 Базовый идентификатор Клиента Банка
            '6 Краткое наименование Клиента Банка
            '7 E-mail Клиента Банка
            '8 Произвольный текст
            '--------------------------------------

            '------------------------------- 
            ' ПИСЬМО_ИСТЕКШИЕ_УК_ put 1
            '------------------------------- 
            ChkListBox1.Items.Add("Произвольный текст 1")
            ' The new item is selected before it is checked because SetItemChecked raises
            ' ItemCheck, and the handler enables the editor and rebuilds the preview for whichever
            ' item is selected.
            ChkListBox1.SelectedIndex() = ChkListBox1.Items.Count() - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex(), True)
            ' The text is assigned after the item is checked, so the TextChanged handler's
            ' MakeFileName call already sees this element as included.
            tbFreeText1.Enabled = True
            tbFreeText1.Text = "ПИСЬМО_ИСТЕКШИЕ_УК_"

            '------------------------------- 
            ' Текущая дата  2
            '-------------------------------
            ChkListBox1.Items.Add("Текущая дата")
            ChkListBox1.SelectedIndex() = ChkListBox1.Items.Count() - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            cmbFormat_CurrentDate.Enabled = True
            cmbFormat_CurrentDate.SelectedIndex() = 0

            '------------------------------- 
            ' _ put 3
            '------------------------------- 
            ChkListBox1.Items.Add("Произвольный текст 2")
            ChkListBox1.SelectedIndex() = ChkListBox1.Items.Count() - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText2.Enabled = True
            tbFreeText2.Text = "_"

            '-------------------------------
            ' ИНН Клиента Банка
            '-------------------------------
            ChkListBox1.Items.Add("ИНН Клиента Банка")
            ChkListBox1.SelectedIndex() = ChkListBox1.Items.Count() - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            ' With date format 0, the four checked defaults produce the sample
            ' "ПИСЬМО_ИСТЕКШИЕ_УК_", then the date, then "_", then "[ИНН]", before
            ' VK.AddAccountNumberPreview is applied. tbINN itself is left empty here and Check
            ' will require it before saving.
            tbINN.Enabled = True

            '-------------------------------
            ' Базовый идентификатор Клиента Банка
            '-------------------------------
            ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")

            '-------------------------------
            ' Краткое наименование Клиента Банка
            '-------------------------------
            ChkListBox1.Items.Add("Краткое наименование Клиента Банка")

            '-------------------------------
            ' E-mail Клиента Банка
            '-------------------------------
            ChkListBox1.Items.Add("E-mail Клиента Банка")

            '-------------------------------
            ' Произвольный текст 3
            '-------------------------------
            ChkListBox1.Items.Add("Произвольный текст 3")
            '-------------------------------
            ' Произвольный текст 4
            '-------------------------------
            ChkListBox1.Items.Add("Произвольный текст 4")
            ' These items are added without SetItemChecked, so they start unchecked with their
            ' editors disabled, and SelectedIndex stays on the INN item at index 3.
            ChkListBox1.Items.Add("Произвольный текст 5")
            ChkListBox1.Items.Add("Произвольный текст 6")
            '-------------------------------
            ' Произвольный текст 7
            '-------------------------------
            ChkListBox1.Items.Add("Произвольный текст 7")

        Else
            ' Грузим в окно настройки скрытые поля
            If prNAMER = False Then
                ' Saved lists that lack either of these elements get it appended unchecked at the
                ' end, so both elements can always be chosen.
                ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            End If
            If prE_MAIL = False Then
                ChkListBox1.Items.Add("E-mail Клиента Банка")
            End If

        End If
        ' Runs after all the Adds because appending items changes which index is last, and the
        ' Down buttons depend on that. Any earlier SelectedIndexChanged computed the buttons
        ' against a shorter list.
        Call SetBtns()

    End Sub

    '-------------------------------
    ' Перемещения элементов списка
    '-------------------------------
    Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
        ' Moving an item to the top is a series of single-step moves; ItemCheck is muted while
        ' they run.
        blnNeedDefEnabled = False

        If ChkListBox1.SelectedIndex >= 0 Then
            ' Each Click_Up moves the selection up one place, which raises SelectedIndexChanged
            ' and so SetBtns. SetBtns disables btnUp once the selection reaches index 0, and that
            ' ends the loop. For an item at index 3 this makes three swaps.
            Do While btnUp.Enabled = True
                Call Click_Up()

            Loop
        End If

        blnNeedDefEnabled = True

        ' One rebuild after all the moves, since the ItemCheck handler did not rebuild the preview
        ' while it was muted.
        Call MakeFileName()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        blnNeedDefEnabled = False

        If ChkListBox1.SelectedIndex >= 0 Then
            Call Click_Up()
        End If

        blnNeedDefEnabled = True

        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Click_Down needs an item below the selection. SetBtns enables btnDown only when the
    ''' selection is not the last index, so a click cannot run past the end.
    ''' </summary>
    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        blnNeedDefEnabled = False

        If ChkListBox1.SelectedIndex >= 0 Then
            Call Click_Down()
        End If

        blnNeedDefEnabled = True
        Call MakeFileName()
    End Sub

    Private Sub BtnDownEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click
        blnNeedDefEnabled = False

        If ChkListBox1.SelectedIndex >= 0 Then
            ' Ends the same way as the top loop: SetBtns disables btnDown when the selection
            ' reaches the last index. With 11 items and index 4 selected this makes six swaps.
            Do While btnDown.Enabled = True
                Call Click_Down()
            Loop
        End If

        blnNeedDefEnabled = True

        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Swaps the selected item with the one above it, both text and check mark, then moves the
    ''' selection with it so the same element stays selected. Requires SelectedIndex of at least 1.
    ''' Any check state other than Unchecked counts as checked, so an Indeterminate item becomes
    ''' Checked after a move.
    ''' </summary>
    Private Sub Click_Up()
        Dim strcur As String = ""
        Dim blcur As Boolean = False

        ' The selected item's text and state are captured first because the next statements
        ' overwrite its slot.
        strcur = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex)
        blcur = Not (ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex) = CheckState.Unchecked)

        '-------------------------------
        ChkListBox1.Items.Item(ChkListBox1.SelectedIndex) = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex - 1)
        ' The item above is read before it is overwritten, so this slot receives the above item's
        ' original state.
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, Not (ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1) = CheckState.Unchecked))

        ChkListBox1.Items.Item(ChkListBox1.SelectedIndex - 1) = strcur
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, blcur)

        '-------------------------------
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1
        '-------------------------------
        ChkListBox1.Focus()

    End Sub

    ''' <summary>
    ''' Mirror of Click_Up toward the end of the list. Requires SelectedIndex to be less than Count
    ''' - 1 and keeps the moved element selected.
    ''' </summary>
    Private Sub Click_Down()
        Dim strcur As String = ""
        Dim blcur As Boolean = False

        strcur = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex)
        blcur = Not (ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex) = CheckState.Unchecked)

        '-------------------------------
        ChkListBox1.Items.Item(ChkListBox1.SelectedIndex) = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex + 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, Not (ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1) = CheckState.Unchecked))


        ChkListBox1.Items.Item(ChkListBox1.SelectedIndex + 1) = strcur
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, blcur)
        '-------------------------------
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1
        '-------------------------------
        ChkListBox1.Focus()


    End Sub

    ''' <summary>
    ''' Derives the four move buttons from the selection. All are off when the list is empty or
    ''' nothing is selected, the Up pair is off at index 0 and the Down pair is off at the last
    ''' index. With a single item, index 0 is both first and last, so every button stays off.
    ''' </summary>
    Private Sub SetBtns()
        btnUp.Enabled = False
        BtnUpBegin.Enabled = False
        btnDown.Enabled = False
        BtnDownEnd.Enabled = False

        If ChkListBox1.Items.Count() > 0 Then
            '-------------------------------
            If ChkListBox1.SelectedIndex >= 0 Then
                btnUp.Enabled = True
                BtnUpBegin.Enabled = True
                btnDown.Enabled = True
                BtnDownEnd.Enabled = True
            End If
            '-------------------------------
            If ChkListBox1.SelectedIndex = 0 Then
                btnUp.Enabled = False
                BtnUpBegin.Enabled = False
            End If
            '-------------------------------
            If ChkListBox1.SelectedIndex = ChkListBox1.Items.Count() - 1 Then
                btnDown.Enabled = False
                BtnDownEnd.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the buttons in step with every selection change; the move-to-top and move-to-bottom
    ''' loops rely on this to stop.
    ''' </summary>
    Private Sub ChkListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkListBox1.SelectedIndexChanged
        Call SetBtns()
    End Sub

    ''' <summary>
    ''' CheckedListBox raises ItemCheck before it stores the new state, so this handler takes the
    ''' changing item's new state from e.NewValue. The element is taken from SelectedIndex rather
    ''' than e.Index, so the code that checks items selects them first.
    ''' </summary>
    Private Sub ChkListBox1_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
        If blnNeedDefEnabled Then
            Dim strElement As String = ""
            Dim blnItemChecked As Boolean = False
            Dim blnCurItemChecked As Boolean = False
            Dim intIndex As Integer = 0

            ' This equals the item being changed when the user clicks it, or when the loading code
            ' selects an item before calling SetItemChecked.
            strElement = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex)

            If e.NewValue = CheckState.Checked Then
                blnItemChecked = True
            Else
                blnItemChecked = False
            End If

            ' Each element that has an editor gets it enabled exactly while the element is
            ' checked. The base identifier has no editor and matches no case here.
            Select Case strElement
                '-------------------------------
                ' Произвольный текст 1
                '-------------------------------
                Case "Произвольный текст 1"
                    tbFreeText1.Enabled = blnItemChecked
                    '-------------------------------
                    ' Произвольный текст 2
                    '-------------------------------
                Case "Произвольный текст 2"
                    tbFreeText2.Enabled = blnItemChecked
                    '-------------------------------
                    ' Произвольный текст 3
                    '-------------------------------
                Case "Произвольный текст 3"
                    tbFreeText3.Enabled = blnItemChecked
                    '-------------------------------
                    ' Произвольный текст 4
                    '-------------------------------
                Case "Произвольный текст 4"
                    tbFreeText4.Enabled = blnItemChecked
                    '-------------------------------
                    ' Произвольный текст 5
                    '-------------------------------
                Case "Произвольный текст 5"
                    tbFreeText5.Enabled = blnItemChecked
                    '-------------------------------
                    ' Произвольный текст 6
                    '-------------------------------
                Case "Произвольный текст 6"
                    tbFreeText6.Enabled = blnItemChecked
                    '-------------------------------
                    ' Произвольный текст 7
                    '-------------------------------
                Case "Произвольный текст 7"
                    tbFreeText7.Enabled = blnItemChecked
                    '-------------------------------
                    ' 12 ИНН Клиента Банка
                    '-------------------------------
                Case "ИНН Клиента Банка"
                    tbINN.Enabled = blnItemChecked
                    '-------------------------------
                    ' Текущая дата
                    '-------------------------------
                Case "Текущая дата"
                    cmbFormat_CurrentDate.Enabled = blnItemChecked
                    '-------------------------------
                    ' 13 Краткое наименование Клиента Банка
                    '-------------------------------
                Case "Краткое наименование Клиента Банка"
                    rbtnNameR.Enabled = blnItemChecked
                    rbtnNameRText.Enabled = blnItemChecked
                    ' Checking the short name defaults to the placeholder radio. Unchecking
                    ' disables rbtnNameRText, whose EnabledChanged handler disables tbNameRText,
                    ' and tbNameRText's handler then clears its text unless EnabledChangedByForm
                    ' returns True.
                    If blnItemChecked = True Then rbtnNameR.Checked = True
                    '-------------------------------
                    ' 31 E-mail Клиента Банка
                    '-------------------------------
                Case "E-mail Клиента Банка"
                    tbE_MAIL.Enabled = blnItemChecked
            End Select

            '-------------------------------
            ' Формирование примера имени файла 
            '-------------------------------
            tbFileName.Text = ""

            ' Builds the same joined text as MakeFileName. For the changing item,
            ' GetItemCheckState still returns the old state here, so the new state is taken from
            ' e.NewValue instead.
            For intIndex = 0 To ChkListBox1.Items.Count() - 1

                ' Any state other than Unchecked counts as included in the sample.
                blnCurItemChecked = Not (ChkListBox1.GetItemCheckState(intIndex) = CheckState.Unchecked)

                If intIndex = ChkListBox1.SelectedIndex Then
                    If e.NewValue = CheckState.Checked Then
                        blnCurItemChecked = True
                    Else
                        blnCurItemChecked = False
                    End If
                End If

                '-------------------------------
                If blnCurItemChecked = True Then
                    strElement = ChkListBox1.Items.Item(intIndex)
                    Select Case strElement
                        '-------------------------------
                        ' 6 Базовый идентификатор Клиента Банка
                        '-------------------------------
                        Case "Базовый идентификатор Клиента Банка"
                            tbFileName.Text &= "[Базовый идентификатор]"
                            '-------------------------------
                            ' 12 ИНН Клиента Банка
                            '-------------------------------
                        Case "ИНН Клиента Банка"
                            tbFileName.Text &= "[ИНН]"
                            '-------------------------------
                            ' Текущая дата
                            '-------------------------------
                        Case "Текущая дата"
                            ' An index outside 0 to 7, such as -1 when nothing is selected in the
                            ' combo, adds no date text.
                            Select Case cmbFormat_CurrentDate.SelectedIndex
                                Case 0
                                    tbFileName.Text &= Common.FormatDateForYYYY_MM_DD(Now) ' "ГГГГ_ММ_ДД"
                                Case 1
                                    tbFileName.Text &= Common.FormatDateForDD_MM_YYYY(Now) ' "ДД_MM_ГГГГ"
                                Case 2
                                    tbFileName.Text &= Common.FormatDateForYYYYMMDD(Now) ' "ГГГГММДД"
                                Case 3
                                    tbFileName.Text &= Common.FormatDateForDDMMYYYY(Now) ' "ДДММГГГГ"
                                Case 4
                                    tbFileName.Text &= Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now) ' "ГГГГ_ММ_ДД_ЧЧ_ММ_СС"
                                Case 5
                                    tbFileName.Text &= Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now) ' "ДД_ММ_ГГГГ_ЧЧ_ММ_СС"
                                Case 6
                                    tbFileName.Text &= Common.FormatDateForYYYYMMDDHHMMSS(Now) ' "ГГГГММДДЧЧММСС"
                                Case 7
                                    tbFileName.Text &= Common.FormatDateForDDMMYYYYHHMMSS(Now) ' "ДДММГГГГЧЧММСС"
                            End Select
                            '-------------------------------
                            ' 13 Краткое наименование Клиента Банка
                            '-------------------------------
                        Case "Краткое наименование Клиента Банка"
                            ' The placeholder radio adds a bracketed marker; otherwise the trimmed
                            ' custom text is inserted as it stands.
                            If rbtnNameR.Checked Then
                                tbFileName.Text &= "[Краткое наименование Клиента Банка]"
                            Else

                                tbFileName.Text &= tbNameRText.Text.Trim
                            End If
                            '-------------------------------
                            ' 18 E-mail Клиента Банка
                            '-------------------------------
                        Case "E-mail Клиента Банка"
                            tbFileName.Text &= "[E_MAIL]"
                            '-------------------------------
                            ' 23 Произвольный текст 1
                            '-------------------------------
                        Case "Произвольный текст 1"
                            tbFileName.Text &= tbFreeText1.Text
                            '-------------------------------
                            ' 24 Произвольный текст 2
                            '-------------------------------
                        Case "Произвольный текст 2"
                            tbFileName.Text &= tbFreeText2.Text
                            '-------------------------------
                            ' 25 Произвольный текст 3
                            '-------------------------------
                        Case "Произвольный текст 3"
                            tbFileName.Text &= tbFreeText3.Text
                            '-------------------------------
                            ' 26 Произвольный текст 4
                            '-------------------------------
                        Case "Произвольный текст 4"
                            tbFileName.Text &= tbFreeText4.Text
                            '-------------------------------
                            ' 50 Произвольный текст 5
                            '-------------------------------
                        Case "Произвольный текст 5"
                            tbFileName.Text &= tbFreeText5.Text
                            '-------------------------------
                            ' 51 Произвольный текст 6
                            '-------------------------------
                        Case "Произвольный текст 6"
                            tbFileName.Text &= tbFreeText6.Text
                            '-------------------------------
                            '  52 Произвольный текст 7
                            '-------------------------------
                        Case "Произвольный текст 7"
                            tbFileName.Text &= tbFreeText7.Text
                    End Select
                End If
                '-------------------------------
            Next intIndex
            '-------------------------------

            tbFileName.Text = VK.AddAccountNumberPreview(tbFileName.Text)
            tbFileName.Refresh()
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the sample name from the stored check states, in list order. It is used after moves
    ''' and edits, when the states are settled, whereas during ItemCheck they are not yet updated.
    ''' </summary>
    Private Sub MakeFileName()
        Dim intIndex As Integer = 0
        Dim strElement As String = ""
        '-------------------------------
        ' Формирование примера имени файла 
        '-------------------------------
        tbFileName.Text = ""

        For intIndex = 0 To ChkListBox1.Items.Count() - 1

            ' An Indeterminate item is included here, while Check and SaveTunerFileName treat only
            ' Checked as selected.
            If Not (ChkListBox1.GetItemCheckState(intIndex) = CheckState.Unchecked) Then
                strElement = ChkListBox1.Items.Item(intIndex)
                Select Case strElement
                    '-------------------------------
                    ' 6 Базовый идентификатор Клиента Банка
                    '-------------------------------
                    Case "Базовый идентификатор Клиента Банка"
                        ' The base identifier, INN and e-mail elements contribute bracketed
                        ' markers rather than values, so the text in tbINN and tbE_MAIL never
                        ' reaches the sample.
                        tbFileName.Text &= "[Базовый идентификатор]"
                        '-------------------------------
                        ' 12 ИНН Клиента Банка
                        '-------------------------------
                    Case "ИНН Клиента Банка"
                        tbFileName.Text &= "[ИНН]"
                        '-------------------------------
                        ' Текущая дата
                        '-------------------------------
                    Case "Текущая дата"
                        Select Case cmbFormat_CurrentDate.SelectedIndex
                            Case 0
                                tbFileName.Text &= Common.FormatDateForYYYY_MM_DD(Now) ' "ГГГГ_ММ_ДД"
                            Case 1
                                tbFileName.Text &= Common.FormatDateForDD_MM_YYYY(Now) ' "ДД_MM_ГГГГ"
                            Case 2
                                tbFileName.Text &= Common.FormatDateForYYYYMMDD(Now) ' "ГГГГММДД"
                            Case 3
                                tbFileName.Text &= Common.FormatDateForDDMMYYYY(Now) ' "ДДММГГГГ"
                            Case 4
                                tbFileName.Text &= Common.FormatDateForYYYY_MM_DD_HH_MM_SS(Now) ' "ГГГГ_ММ_ДД_ЧЧ_ММ_СС"
                            Case 5
                                tbFileName.Text &= Common.FormatDateForDD_MM_YYYY_HH_MM_SS(Now) ' "ДД_ММ_ГГГГ_ЧЧ_ММ_СС"
                            Case 6
                                tbFileName.Text &= Common.FormatDateForYYYYMMDDHHMMSS(Now) ' "ГГГГММДДЧЧММСС"
                            Case 7
                                tbFileName.Text &= Common.FormatDateForDDMMYYYYHHMMSS(Now) ' "ДДММГГГГЧЧММСС"
                        End Select
                        '-------------------------------
                        ' 13 Краткое наименование Клиента Банка
                        '-------------------------------
                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameR.Checked Then
                            tbFileName.Text &= "[Краткое наименование Клиента Банка]"
                        Else

                            tbFileName.Text &= tbNameRText.Text.Trim
                        End If
                        '-------------------------------
                        ' 18 E-mail Клиента Банка
                        '-------------------------------
                    Case "E-mail Клиента Банка"
                        tbFileName.Text &= "[E_MAIL]"
                        '-------------------------------
                        ' 23 Произвольный текст 1
                        '-------------------------------
                    Case "Произвольный текст 1"
                        tbFileName.Text &= tbFreeText1.Text
                        '-------------------------------
                        ' 24 Произвольный текст 2
                        '-------------------------------
                    Case "Произвольный текст 2"
                        tbFileName.Text &= tbFreeText2.Text
                        '-------------------------------
                        ' 25 Произвольный текст 3
                        '-------------------------------
                    Case "Произвольный текст 3"
                        tbFileName.Text &= tbFreeText3.Text
                        '-------------------------------
                        ' 26 Произвольный текст 4
                        '-------------------------------
                    Case "Произвольный текст 4"
                        tbFileName.Text &= tbFreeText4.Text
                        '-------------------------------
                        ' 50 Произвольный текст 5
                        '-------------------------------
                    Case "Произвольный текст 5"
                        tbFileName.Text &= tbFreeText5.Text
                        '-------------------------------
                        ' 51 Произвольный текст 6
                        '-------------------------------
                    Case "Произвольный текст 6"
                        tbFileName.Text &= tbFreeText6.Text
                        '-------------------------------
                        '  52 Произвольный текст 7
                        '-------------------------------
                    Case "Произвольный текст 7"
                        tbFileName.Text &= tbFreeText7.Text


                End Select
            End If
            '-------------------------------
        Next intIndex
        '-------------------------------
        tbFileName.Text = VK.AddAccountNumberPreview(tbFileName.Text)
        tbFileName.Refresh()
    End Sub

    Private Sub NumUpDnCount_Symbols_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' The date text depends on the selected format index, so any change rebuilds the sample.
    ''' </summary>
    Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
        Call MakeFileName()
    End Sub

    Private Sub cmbFormat_D_REFER_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call MakeFileName()
    End Sub

    '-------------------------------
    ' Режим Ручного ввода 
    '-------------------------------

    Private Sub tbFreeText1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText1.TextChanged
        ' The box is passed to Common.FiltrFileName before the rebuild, so the sample uses
        ' whatever text that call leaves in the box.
        Call Common.FiltrFileName(tbFreeText1)
        MakeFileName()
    End Sub

    Private Sub tbFreeText2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText2.TextChanged
        Call Common.FiltrFileName(tbFreeText2)
        Call MakeFileName()
    End Sub

    Private Sub tbFreeText3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText3.TextChanged
        Call Common.FiltrFileName(tbFreeText3)
        Call MakeFileName()
    End Sub

    Private Sub tbFreeText4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText4.TextChanged
        Call Common.FiltrFileName(tbFreeText4)
        Call MakeFileName()
    End Sub

    Private Sub tbFreeText5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText5.TextChanged
        Call Common.FiltrFileName(tbFreeText5)
        Call MakeFileName()
    End Sub

    Private Sub tbFreeText6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText6.TextChanged
        Call Common.FiltrFileName(tbFreeText6)
        Call MakeFileName()
    End Sub

    Private Sub tbFreeText7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText7.TextChanged
        Call Common.FiltrFileName(tbFreeText7)
        Call MakeFileName()
    End Sub

    ''' <summary>
    ''' Only the filter runs here: the INN element contributes "[ИНН]", not this text, so the sample
    ''' does not change.
    ''' </summary>
    Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        Call Common.FiltrFileName(tbINN)
    End Sub

    ''' <summary>
    ''' Nothing is written unless Check accepts the settings, and the form stays open after saving.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Check() = True Then
            Call SaveTunerFileName()
        End If
    End Sub


    ''' <summary>
    ''' Writes in the layout ReadTunerFileName expects: indexed name and check keys from 0 in list
    ''' order, then the free texts, date index, INN, name text and e-mail. All keys go into section
    ''' Common.gAppName of file Common.gBCCASSETFileName.
    ''' </summary>
    Private Sub SaveTunerFileName()
        '-------------------------------
        Dim i As Integer = 0
        '-------------------------------
        Try
            For i = 0 To ChkListBox1.Items.Count() - 1
                ' Names get the suffixes 0, 1, 2 and so on with no gaps, because reading stops at
                ' the first empty name.
                INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_ITEM_NAME" & i.ToString.Trim, CType(ChkListBox1.Items.Item(i), String), Common.gBCCASSETFileName)
            Next i


            For i = 0 To ChkListBox1.Items.Count() - 1
                ' Only Checked is written as "1"; every other state is written as "0".
                INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_ITEM_CHEKED" & i.ToString.Trim, CType(IIf(ChkListBox1.GetItemCheckState(i) = CheckState.Checked, "1", "0"), String), Common.gBCCASSETFileName)
            Next i

            '-------------------------------
            INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT1", tbFreeText1.Text.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT2", tbFreeText2.Text.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT3", tbFreeText3.Text.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT4", tbFreeText4.Text.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT5", tbFreeText5.Text.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT6", tbFreeText6.Text.Trim, Common.gBCCASSETFileName)
            INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT7", tbFreeText7.Text.Trim, Common.gBCCASSETFileName)

            ' Writes -1 when nothing is selected; reading assigns that back, which leaves the
            ' combo without a selection.
            INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString.Trim, Common.gBCCASSETFileName)

            INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_INN", tbINN.Text.Trim, Common.gBCCASSETFileName)

            ' On reading, a non-empty value selects the custom-text radio and an empty one selects
            ' the placeholder radio, so this value alone records which radio was chosen.
            INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_NAMER_TEXT", tbNameRText.Text.Trim, Common.gBCCASSETFileName)

            INIFILES.SetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_E_MAIL", tbE_MAIL.Text.Trim, Common.gBCCASSETFileName)

            MsgBox(Me.Text + " сохранена.", MsgBoxStyle.Information, Me.Text)
            ' Reached only when every write above has succeeded and the confirmation message has
            ' been closed.
            saveFlag_Update_OK = True

        Catch ex As Exception
            ' Any exception ends the save. Keys already written stay in the file and
            ' saveFlag_Update_OK is not set.
            Common.MsgError("Ошибка при cохранении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")

        End Try

    End Sub

    ''' <summary>
    ''' Reads at most 101 entries, indices 0 to 100, and stops at the first empty name. When a name
    ''' exists but its check key is empty, the item is still added, stays unchecked and ends the
    ''' loop.
    ''' </summary>
    Private Sub ReadTunerFileName(ByRef prNAMER As Boolean, ByRef prE_MAIL As Boolean)
        '-------------------------------
        Dim i As Integer = 0
        Dim strval As String = ""
        '-------------------------------
        ChkListBox1.Items.Clear()

        Try
            For i = 0 To 100
                strval = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_ITEM_NAME" & i.ToString.Trim, Common.gBCCASSETFileName)
                If strval.Trim.Length <= 0 Then
                    Exit For
                Else
                    ChkListBox1.Items.Add(strval.Trim)
                    If strval.Trim = "Краткое наименование Клиента Банка" Then prNAMER = True
                    If strval.Trim = "E-mail Клиента Банка" Then prE_MAIL = True

                    strval = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_ITEM_CHEKED" & i.ToString.Trim, Common.gBCCASSETFileName)
                    If strval.Trim.Length <= 0 Then
                        Exit For
                    Else
                        ' The item is selected before it is checked, as in the defaults, so
                        ' ItemCheck enables this element's editor. The selection therefore ends on
                        ' the last item whose check key was read.
                        ChkListBox1.SelectedIndex() = i
                        ' IIf yields a CheckState, and converting it to Boolean turns Checked into
                        ' True and Unchecked into False.
                        ChkListBox1.SetItemChecked(i, CType(IIf(strval.Trim = "1", CheckState.Checked, CheckState.Unchecked), Boolean))
                    End If
                End If

            Next i
            '-------------------------------
            tbFreeText1.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT1", Common.gBCCASSETFileName)
            tbFreeText2.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT2", Common.gBCCASSETFileName)
            tbFreeText3.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT3", Common.gBCCASSETFileName)
            tbFreeText4.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT4", Common.gBCCASSETFileName)
            tbFreeText5.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT5", Common.gBCCASSETFileName)
            tbFreeText6.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT6", Common.gBCCASSETFileName)
            tbFreeText7.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FREETEXT7", Common.gBCCASSETFileName)

            '-------------------------------
            strval = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_FORMAT_CURRENT_DATE", Common.gBCCASSETFileName)

            If strval.Trim.Length > 0 Then
                ' Convert.ToInt32 throws on non-numeric text, and ComboBox throws on an index it
                ' does not have. Either way the catch reports the error, and INN, name text and
                ' e-mail are then left unread.
                cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(strval.Trim)
            End If
            '-------------------------------
            tbINN.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_INN", Common.gBCCASSETFileName)
            '-------------------------------
            strval = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_NAMER_TEXT", Common.gBCCASSETFileName)

            ' A non-empty stored name text selects the custom-text radio; otherwise the
            ' placeholder radio is selected.
            If strval.Trim.Length > 0 Then
                ' The radio is checked before the text is assigned, so its CheckedChanged handler
                ' has already enabled tbNameRText when the text arrives.
                rbtnNameRText.Checked = True
                tbNameRText.Text = strval.Trim
            Else
                rbtnNameR.Checked = True
            End If
            '-------------------------------
            tbE_MAIL.Text = INIFILES.GetPrivateIni(Common.gAppName, "UVED_ALL_ENDPS_E_MAIL", Common.gBCCASSETFileName)

        Catch ex As Exception
            ' Items added before the failure stay in the list, so Load sees a non-zero count and
            ' does not build the default list.
            Common.MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        End Try

    End Sub

    '-------------------------------

    Private Function Check() As Boolean
        '-------------------------------
        Dim i As Integer = 0
        ' Check returns True only when at least one item is Checked and every Checked element that
        ' needs text has some. It stops at the first failure, showing a message and focusing the
        ' field; blnItemChecked records whether any item was Checked.
        Dim blnItemChecked As Boolean = False
        Dim strElement As String = ""
        '-------------------------------
        Check = False

        '-------------------------------
        For i = 0 To ChkListBox1.Items.Count() - 1

            ' Only CheckState.Checked counts; an Indeterminate item is neither validated nor
            ' counted as selected.
            If ChkListBox1.GetItemCheckState(i) = CheckState.Checked Then
                blnItemChecked = True
                strElement = ChkListBox1.Items.Item(i)
                Select Case strElement

                    '-------------------------------
                    ' ИНН Клиента Банка
                    '-------------------------------
                    Case "ИНН Клиента Банка"
                        ' The message describes tbINN as the text used when the client has no INN,
                        ' and it is required whenever the INN element is checked.
                        If tbINN.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbINN.Focus()
                            Exit Function
                        End If
                        '-------------------------------
                        ' Текущая дата 
                        '-------------------------------
                    Case "Текущая дата"
                        '-------------------------------
                        ' Краткое наименование Клиента Банка
                        '-------------------------------
                    Case "Краткое наименование Клиента Банка"
                        ' Custom name text is required only when the custom radio is chosen; the
                        ' placeholder radio needs nothing.
                        If rbtnNameRText.Checked = True And tbNameRText.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Краткое наименование Клиента Банка""", MsgBoxStyle.Exclamation, Me.Text)
                            tbNameRText.Focus()
                            Exit Function
                        End If
                        '-------------------------------
                        ' E-mail Клиента Банка
                        '-------------------------------
                    Case "E-mail Клиента Банка"
                        If tbE_MAIL.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии E-mail Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbE_MAIL.Focus()
                            Exit Function
                        End If
                        '-------------------------------
                        ' Произвольный текст 1
                        '-------------------------------
                    Case "Произвольный текст 1"
                        If tbFreeText1.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 1""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText1.Focus()
                            Exit Function
                        End If
                        '-------------------------------
                        ' Произвольный текст 2
                        '-------------------------------
                    Case "Произвольный текст 2"
                        If tbFreeText2.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 2""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText2.Focus()
                            Exit Function
                        End If
                        '-------------------------------
                        ' Произвольный текст 3
                        '-------------------------------
                    Case "Произвольный текст 3"
                        If tbFreeText3.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 3""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText3.Focus()
                            Exit Function
                        End If
                        '-------------------------------
                        ' Произвольный текст 4
                        '-------------------------------
                    Case "Произвольный текст 4"
                        If tbFreeText4.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 4""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText4.Focus()
                            Exit Function
                        End If
                        '-------------------------------
                        ' Произвольный текст 5
                        '-------------------------------
                    Case "Произвольный текст 5"
                        If tbFreeText5.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 5""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText5.Focus()
                            Exit Function
                        End If
                        '-------------------------------
                        ' Произвольный текст 6
                        '-------------------------------
                    Case "Произвольный текст 6"
                        If tbFreeText6.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 6""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText6.Focus()
                            Exit Function
                        End If
                        '-------------------------------
                        ' Произвольный текст 7
                        '-------------------------------
                    Case "Произвольный текст 7"
                        If tbFreeText7.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Произвольный текст 7""", MsgBoxStyle.Exclamation, Me.Text)
                            tbFreeText7.Focus()
                            Exit Function
                        End If
                End Select
            End If

        Next i
        '-------------------------------
        If blnItemChecked = False Then
            ' With no Checked item the template would produce an empty file name, so saving is
            ' refused.
            MsgBox("Не выбраны элементы, входящие в имя файла письма.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If
        '-------------------------------
        Check = True
        '-------------------------------
    End Function

    Private Sub rbtnNameRText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameRText.CheckedChanged
        ' tbNameRText is editable only while the custom-text radio is selected.
        tbNameRText.Enabled = rbtnNameRText.Checked
    End Sub

    Private Sub tbNameRText_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNameRText.EnabledChanged
        ' When EnabledChangedByForm returns True the handler returns without clearing anything.
        If EnabledChangedByForm() Then Exit Sub
        ' Disabling the box discards its text, so switching back to the placeholder radio loses
        ' the custom name.
        If tbNameRText.Enabled = False Then tbNameRText.Text = ""
    End Sub

    Private Sub tbNameRText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNameRText.TextChanged
        Call Common.FiltrFileName(tbNameRText)
        Call MakeFileName()
    End Sub

    Private Sub rbtnNameR_CheckedChanged(sender As Object, e As EventArgs) Handles rbtnNameR.CheckedChanged
        ' The box is enabled exactly when the placeholder radio is not checked, and the sample is
        ' rebuilt so that switching radios updates the name at once.
        tbNameRText.Enabled = rbtnNameR.Checked = False
        Call MakeFileName()
    End Sub

    Private Sub rbtnNameRText_EnabledChanged(sender As Object, e As EventArgs) Handles rbtnNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        ' Disabling the custom radio, as happens when the short name element is unchecked, also
        ' disables tbNameRText, and through that box's handler clears its text.
        If rbtnNameRText.Enabled = False Then tbNameRText.Enabled = False
    End Sub


    Private Sub tbE_MAIL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbE_MAIL.TextChanged
        ' Like tbINN, the e-mail text does not enter the sample, which shows "[E_MAIL]", so only
        ' the filter runs.
        Call Common.FiltrFileName(tbE_MAIL)
    End Sub


End Class
