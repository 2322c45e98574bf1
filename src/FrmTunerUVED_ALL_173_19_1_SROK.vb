' Lets the user build the naming pattern for a notification file from an ordered, checkable list
' of elements, shows a live preview in tbFileName, and stores the pattern with SetPrivateIni under
' keys prefixed UVED_ALL_173_19_1_SROK_ in gBCCASSETFileName. On load the stored list is read
' back, or a default list is built when none is stored, and each checked element enables the
' editor that supplies its text. The move buttons swap neighbouring items while blnNeedDefEnabled
' is False, so the ItemCheck handler stays silent, and then MakeFileName rebuilds the preview from
' the final order. Save runs Check first, which requires at least one checked element and text for
' each checked element that needs it, and only then writes every key.
Imports BCCAS
Imports BCCAS.Data

Public Class FrmTunerUVED_ALL_173_19_1_SROK
    ''' <summary>
    ''' Gates the ItemCheck handler: while True, each check change toggles the matching editor and
    ''' rebuilds the preview. The move handlers set it False around their swaps and back to True
    ''' before calling MakeFileName, because during a swap the selected index points at a different
    ''' item than the one being checked.
    ''' </summary>
    Dim blnNeedDefEnabled As Boolean = True

    ''' <summary>
    ''' Shared, so it can be read through the class name without an instance. SaveTunerFileName sets
    ''' it True only after every key has been written without an exception, and nothing in this
    ''' class resets it.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean

#Region " Конструктор "
    Public Sub New()
        MyBase.New()
        'Этот вызов является обязательным для конструктора форм Windows Forms
        InitializeComponent()
        'Добавьте все инициализирующие процедуры в InitializeComponent
    End Sub
#End Region

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds the form state in a fixed order: disable every editor, load the stored list and
    ''' values, fall back to defaults or append missing elements, then set the move buttons. Editors
    ''' are re-enabled through ItemCheck as items get checked, since blnNeedDefEnabled is True here.
    ''' </summary>
    Private Sub FrmTunerFileName_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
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
        ' Index 0 is the default date format; ReadTunerFileName replaces it only when a stored
        ' index exists.
        cmbFormat_CurrentDate.SelectedIndex = 0

        rbtnNameR.Enabled = False
        rbtnNameRText.Enabled = False
        tbNameRText.Enabled = False

        tbE_MAIL.Enabled = False

        ChkListBox1.Items.Clear()
        ' prNAMER and prE_MAIL come back True only when the stored list holds those two elements,
        ' which decides below whether they are appended.
        ReadTunerFileName(prNAMER, prE_MAIL)

        ' An empty list means the first stored name was blank, so a default pattern is built. It
        ' has five checked elements in order (free text 1, current date, free text 2, INN, free
        ' text 3), then seven unchecked ones, twelve items in all.
        If ChkListBox1.Items.Count = 0 Then
            ChkListBox1.Items.Clear()


            ChkListBox1.Items.Add("Произвольный текст 1")
            ' The new item is selected before it is checked because the ItemCheck handler reads
            ' the item name from SelectedIndex. Checking it also enables its editor there, so the
            ' explicit Enabled line repeats that step.
            ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
            ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
            tbFreeText1.Enabled = True
            tbFreeText1.Text = "УВЕДОМЛЕНИЕ_OНОС"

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

            ' The remaining seven are added unchecked without changing the selection, so after
            ' Load the selection stays on index 4 and SetBtns enables all four move buttons.
            ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")
            ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            ChkListBox1.Items.Add("E-mail Клиента Банка")
            ChkListBox1.Items.Add("Произвольный текст 4")
            ChkListBox1.Items.Add("Произвольный текст 5")
            ChkListBox1.Items.Add("Произвольный текст 6")
            ChkListBox1.Items.Add("Произвольный текст 7")

        Else

            ' A stored list that lacks either of these two elements gets it appended at the end,
            ' unchecked, so every list offers them.
            If prNAMER = False Then ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            If prE_MAIL = False Then ChkListBox1.Items.Add("E-mail Клиента Банка")
        End If
        SetBtns()
    End Sub

    ''' <summary>
    ''' Moves the selected item to the top by repeating Click_Up. The loop ends because each move
    ''' changes SelectedIndex, SelectedIndexChanged calls SetBtns, and SetBtns disables btnUp once
    ''' the index reaches 0.
    ''' </summary>
    Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            Do While btnUp.Enabled
                Click_Up()
            Loop
        End If

        blnNeedDefEnabled = True

        MakeFileName()
    End Sub

    ''' <summary>
    ''' Moves the selected item one place up. SetBtns enables btnUp only above index 0, so Click_Up
    ''' has an item above to swap with, and the preview is rebuilt once, from the new order, after
    ''' blnNeedDefEnabled is restored.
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
    ''' Moves the selected item one place down. SetBtns enables btnDown only below the last index,
    ''' so Click_Down has an item below to swap with.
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
    ''' Moves the selected item to the bottom by repeating Click_Down until SetBtns, reached through
    ''' SelectedIndexChanged, disables btnDown at the last index.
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
    ''' Swaps the selected item with the one above it, name and check state together, and moves the
    ''' selection with it. The caller must ensure SelectedIndex is at least 1 and must hold
    ''' blnNeedDefEnabled False, because the SetItemChecked calls raise ItemCheck while
    ''' SelectedIndex still names the other item. Example: A (checked) at 0 and B (unchecked) at 1,
    ''' with B selected, become B (unchecked), A (checked), with the selection at 0.
    ''' </summary>
    Private Sub Click_Up()
        Dim s As String = ""
        Dim pr As Boolean = False

        ' The selected name and its state are saved first because the next two lines overwrite
        ' that slot.
        s = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        pr = (ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex) <> CheckState.Unchecked)

        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex - 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1) <> CheckState.Unchecked)

        ChkListBox1.Items(ChkListBox1.SelectedIndex - 1) = s
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, pr)

        ' Changing SelectedIndex raises SelectedIndexChanged, which refreshes the move buttons
        ' that the repeat loops test.
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Mirror of Click_Up for the item below, so SelectedIndex must be below the last index.
    ''' Example: A selected at 0 above B becomes B, A, with the selection at 1.
    ''' </summary>
    Private Sub Click_Down()
        Dim s As String = ""
        Dim pr As Boolean = False

        s = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        pr = (ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex) <> CheckState.Unchecked)

        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex + 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1) <> CheckState.Unchecked)

        ChkListBox1.Items(ChkListBox1.SelectedIndex + 1) = s
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, pr)

        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1
        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Enables the move buttons from the selection position: no selection or an empty list disables
    ''' all four, index 0 disables the up pair, and the last index disables the down pair. With
    ''' three items, index 0 gives only down, index 1 gives all four and index 2 gives only up; with
    ''' a single item both checks hit and all four stay disabled.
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

    ''' <summary>
    ''' Every selection change, including those made by Click_Up and Click_Down, refreshes the move
    ''' buttons.
    ''' </summary>
    Private Sub ChkListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkListBox1.SelectedIndexChanged
        SetBtns()
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so the changed item's new state comes from
    ''' e.NewValue while the other items are read from the list. The handler takes the changed item
    ''' to be the selected one, which is why code that checks items sets SelectedIndex first.
    ''' </summary>
    Private Sub ChkListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
        If blnNeedDefEnabled = True Then
            Dim s As String = ""
            Dim pr As Boolean = False
            Dim pr1 As Boolean = False

            Dim i As Integer = 0

            s = ChkListBox1.Items(ChkListBox1.SelectedIndex)
            ' Only a new value of Checked enables the editor; Unchecked and Indeterminate both
            ' disable it.
            If e.NewValue = CheckState.Checked Then pr = True Else pr = False

            Select Case s
                Case "Произвольный текст 1"
                    tbFreeText1.Enabled = pr

                Case "Произвольный текст 2"
                    tbFreeText2.Enabled = pr

                Case "Произвольный текст 3"
                    tbFreeText3.Enabled = pr

                Case "Произвольный текст 4"
                    tbFreeText4.Enabled = pr

                Case "Произвольный текст 5"
                    tbFreeText5.Enabled = pr

                Case "Произвольный текст 6"
                    tbFreeText6.Enabled = pr

                Case "Произвольный текст 7"
                    tbFreeText7.Enabled = pr

                Case "ИНН Клиента Банка"
                    tbINN.Enabled = pr

                Case "Текущая дата"
                    cmbFormat_CurrentDate.Enabled = pr

                Case "Краткое наименование Клиента Банка"
                    rbtnNameR.Enabled = pr
                    rbtnNameRText.Enabled = pr
                    ' Checking this element resets it to the placeholder option, so any custom
                    ' name text is switched off. Unchecking disables both options, and
                    ' rbtnNameRText_EnabledChanged then disables the text box.
                    If pr Then rbtnNameR.Checked = True

                Case "E-mail Клиента Банка"
                    tbE_MAIL.Enabled = pr

            End Select

            ' The preview is rebuilt here instead of calling MakeFileName because the list still
            ' holds the old state of the changed item. The loop below substitutes e.NewValue for
            ' that index and otherwise builds the same pieces as MakeFileName.
            tbFileName.Text = ""
            For i = 0 To ChkListBox1.Items.Count - 1
                pr1 = (ChkListBox1.GetItemCheckState(i) <> CheckState.Unchecked)
                If i = ChkListBox1.SelectedIndex Then
                    If e.NewValue = CheckState.Checked Then pr1 = True Else pr1 = False
                End If

                If pr1 Then

                    s = ChkListBox1.Items(i)

                    Select Case s
                        Case "Базовый идентификатор Клиента Банка"
                            tbFileName.Text &= "[Базовый идентификатор]"
                        Case "ИНН Клиента Банка"
                            tbFileName.Text &= "[ИНН]"
                        Case "Текущая дата"
                            ' Each format index appends the current moment formatted one way; an
                            ' index outside 0 to 7, such as -1 when nothing is chosen, appends
                            ' nothing.
                            Select Case cmbFormat_CurrentDate.SelectedIndex
                                Case 0
                                    tbFileName.Text &= FormatDateForYYYY_MM_DD(Now())
                                Case 1
                                    tbFileName.Text &= FormatDateForDD_MM_YYYY(Now())
                                Case 2
                                    tbFileName.Text &= FormatDateForYYYYMMDD(Now())
                                Case 3
                                    tbFileName.Text &= FormatDateForDDMMYYYY(Now())
                                Case 4
                                    tbFileName.Text &= FormatDateForYYYY_MM_DD_HH_MM_SS(Now())
                                Case 5
                                    tbFileName.Text &= FormatDateForDD_MM_YYYY_HH_MM_SS(Now())
                                Case 6
                                    tbFileName.Text &= FormatDateForYYYYMMDDHHMMSS(Now())
                                Case 7
                                    tbFileName.Text &= FormatDateForDDMMYYYYHHMMSS(Now())
                            End Select

                        Case "Краткое наименование Клиента Банка"
                            If rbtnNameR.Checked Then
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

            Next i
            'Добавляем номер счета в предварительный просмотр
            tbFileName.Text = VK.AddAccountNumberPreview(tbFileName.Text)
            tbFileName.Refresh()

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the preview by concatenating, in list order, one piece for each item that is not
    ''' unchecked: a bracketed placeholder, the current date in the chosen format, or free text as
    ''' typed. Example: checked free text 1 = ABC, INN, and free text 2 = _ give ABC[ИНН]_ before
    ''' the VK.AddAccountNumberPreview step.
    ''' </summary>
    Private Sub MakeFileName()
        Dim i As Integer = 0
        Dim s As String = ""

        tbFileName.Text = ""
        For i = 0 To ChkListBox1.Items.Count - 1
            If ChkListBox1.GetItemCheckState(i) <> CheckState.Unchecked Then

                s = ChkListBox1.Items(i)

                Select Case s
                    Case "Базовый идентификатор Клиента Банка"
                        tbFileName.Text &= "[Базовый идентификатор]"
                    Case "ИНН Клиента Банка"
                        tbFileName.Text &= "[ИНН]"
                    Case "Текущая дата"
                        Select Case cmbFormat_CurrentDate.SelectedIndex
                            Case 0
                                tbFileName.Text &= FormatDateForYYYY_MM_DD(Now())
                            Case 1
                                tbFileName.Text &= FormatDateForDD_MM_YYYY(Now())
                            Case 2
                                tbFileName.Text &= FormatDateForYYYYMMDD(Now())
                            Case 3
                                tbFileName.Text &= FormatDateForDDMMYYYY(Now())
                            Case 4
                                tbFileName.Text &= FormatDateForYYYY_MM_DD_HH_MM_SS(Now())
                            Case 5
                                tbFileName.Text &= FormatDateForDD_MM_YYYY_HH_MM_SS(Now())
                            Case 6
                                tbFileName.Text &= FormatDateForYYYYMMDDHHMMSS(Now())
                            Case 7
                                tbFileName.Text &= FormatDateForDDMMYYYYHHMMSS(Now())
                        End Select

                    ' The placeholder option uses the fixed tag; otherwise the trimmed custom text
                    ' is used, which may be empty, since only Check rejects that.
                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameR.Checked Then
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

        Next i

        'Добавляем номер счета в предварительный просмотр
        tbFileName.Text = VK.AddAccountNumberPreview(tbFileName.Text)
        tbFileName.Refresh()
    End Sub

    Private Sub NumUpDnCount_Symbols_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' A new date format changes the date piece, so the preview is rebuilt.
    ''' </summary>
    Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
        MakeFileName()
    End Sub

    Private Sub cmbFormat_D_REFER_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Each free-text box goes through FiltrFileName before the preview is rebuilt, so the preview
    ''' sees the text after FiltrFileName has run.
    ''' </summary>
    Private Sub tbFreeText1_TextChanged(sender As Object, e As System.EventArgs) Handles tbFreeText1.TextChanged

        FiltrFileName(tbFreeText1)

        MakeFileName()
    End Sub

    Private Sub tbFreeText2_TextChanged(sender As Object, e As System.EventArgs) Handles tbFreeText2.TextChanged

        FiltrFileName(tbFreeText2)

        MakeFileName()
    End Sub

    Private Sub tbFreeText3_TextChanged(sender As Object, e As System.EventArgs) Handles tbFreeText3.TextChanged

        FiltrFileName(tbFreeText3)

        MakeFileName()
    End Sub

    Private Sub tbFreeText4_TextChanged(sender As Object, e As System.EventArgs) Handles tbFreeText4.TextChanged

        FiltrFileName(tbFreeText4)

        MakeFileName()
    End Sub

    Private Sub tbFreeText5_TextChanged(sender As Object, e As System.EventArgs) Handles tbFreeText5.TextChanged

        FiltrFileName(tbFreeText5)

        MakeFileName()
    End Sub

    Private Sub tbFreeText6_TextChanged(sender As Object, e As System.EventArgs) Handles tbFreeText6.TextChanged

        FiltrFileName(tbFreeText6)

        MakeFileName()
    End Sub

    Private Sub tbFreeText7_TextChanged(sender As Object, e As System.EventArgs) Handles tbFreeText7.TextChanged

        FiltrFileName(tbFreeText7)

        MakeFileName()
    End Sub

    ''' <summary>
    ''' INN appears in the preview only as the fixed [ИНН] tag, so its text is filtered but the
    ''' preview is not rebuilt.
    ''' </summary>
    Private Sub tbINN_TextChanged(sender As Object, e As System.EventArgs) Handles tbINN.TextChanged

        FiltrFileName(tbINN)

    End Sub

    ''' <summary>
    ''' Nothing is written unless Check passes; on failure Check has already shown a message and
    ''' focused the field at fault.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As System.EventArgs) Handles btnSave.Click
        If Me.Check Then
            SaveTunerFileName()
        End If
    End Sub

    ''' <summary>
    ''' Writes the list positions and then the editor values to gBCCASSETFileName under section
    ''' gAppName. Position i is stored as ITEM_NAME i and ITEM_CHEKED i, so order is kept by index,
    ''' and ReadTunerFileName reads those pairs back from 0 upward.
    ''' </summary>
    Private Sub SaveTunerFileName()
        Dim i As Integer = 0

        Try
            For i = 0 To ChkListBox1.Items.Count - 1
                SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_ITEM_NAME" & i.ToString.Trim,
                                                        CStr(ChkListBox1.Items(i)), gBCCASSETFileName)
            Next

            For i = 0 To ChkListBox1.Items.Count - 1
                ' Only the Checked state is stored as 1; any other state is stored as 0.
                SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_ITEM_CHEKED" & i.ToString.Trim,
                                                        IIf(ChkListBox1.GetItemCheckState(i) = CheckState.Checked, "1", "0"), gBCCASSETFileName)
            Next

            ' Values are trimmed on save, so leading or trailing spaces typed into these boxes are
            ' not kept.
            SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT1", tbFreeText1.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT2", tbFreeText2.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT3", tbFreeText3.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT4", tbFreeText4.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT5", tbFreeText5.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT6", tbFreeText6.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT7", tbFreeText7.Text.Trim, gBCCASSETFileName)

            ' The date format is stored as the combo index, for example 2 for the third entry, and
            ' read back with Convert.ToInt32.
            SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString.Trim, gBCCASSETFileName)

            SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_INN", tbINN.Text.Trim, gBCCASSETFileName)

            ' An empty value here is how the placeholder option is remembered. tbNameRText is
            ' normally cleared when disabled, and ReadTunerFileName picks the placeholder option
            ' when this key is empty.
            SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_NAMER_TEXT", tbNameRText.Text.Trim, gBCCASSETFileName)

            SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_E_MAIL", tbE_MAIL.Text.Trim, gBCCASSETFileName)

            MsgBox(Me.Text & " сохранена.", MsgBoxStyle.Information, Me.Text)
            ' Set after the message, so an exception in any write leaves the flag unchanged.
            FrmTunerUVED_ALL_173_19_1_SROK.saveFlag_Update_OK = True
        Catch ex As Exception
            MsgError("Ошибка при cохранении настроек имени файла." & vbCrLf & ex.ToString,
                  "Сообщение об ошибке")
        End Try
    End Sub

    ''' <summary>
    ''' Fills the list from stored ITEM_NAME/ITEM_CHEKED pairs, then loads the editor values,
    ''' reporting through prNAMER and prE_MAIL whether those two elements were among the stored
    ''' names. Any exception is reported with MsgError and keeps whatever was loaded before it.
    ''' </summary>
    Private Sub ReadTunerFileName(ByRef prNAMER As Boolean, ByRef prE_MAIL As Boolean)
        Dim i As Integer = 0
        Dim s As String = ""

        ChkListBox1.Items.Clear()

        Try
            ' Indices 0 to 100 are tried, so at most 101 items are read. Reading stops at the
            ' first blank name, or at a name with no stored check flag, in which case that item
            ' stays in the list unchecked.
            For i = 0 To 100 'Считаем, что 100 записей файла достаточно
                s = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_ITEM_NAME" & i.ToString.Trim, gBCCASSETFileName)
                If s.Trim.Length > 0 Then
                    ChkListBox1.Items.Add(s.Trim)

                    If s.Trim = "Краткое наименование Клиента Банка" Then prNAMER = True
                    If s.Trim = "E-mail Клиента Банка" Then prE_MAIL = True

                    s = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_ITEM_CHEKED" & i.ToString.Trim, gBCCASSETFileName)
                    If s.Trim.Length > 0 Then
                        ' Selecting the item first lets the ItemCheck handler find it by
                        ' SelectedIndex and enable its editor when the flag is 1; any other flag
                        ' leaves the item unchecked.
                        ChkListBox1.SelectedIndex = i
                        ChkListBox1.SetItemChecked(i, IIf(s.Trim = "1", CheckState.Checked, CheckState.Unchecked))
                    Else
                        Exit For
                    End If
                Else
                    Exit For
                End If
            Next

            ' These assignments raise TextChanged, so the preview is rebuilt with the check states
            ' already set above.
            tbFreeText1.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT1", gBCCASSETFileName)
            tbFreeText2.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT2", gBCCASSETFileName)
            tbFreeText3.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT3", gBCCASSETFileName)
            tbFreeText4.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT4", gBCCASSETFileName)
            tbFreeText5.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT5", gBCCASSETFileName)
            tbFreeText6.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT6", gBCCASSETFileName)
            tbFreeText7.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FREETEXT7", gBCCASSETFileName)


            s = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            ' A blank value keeps the index set in Load. A non-numeric or out-of-range value
            ' throws, is reported by the Catch below, and skips the remaining keys.
            If s.Trim.Length > 0 Then cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(s.Trim)

            tbINN.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_INN", gBCCASSETFileName)

            ' A stored custom name selects the custom option; an empty one selects the placeholder
            ' option.
            s = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_NAMER_TEXT", gBCCASSETFileName)
            If s.Trim.Length > 0 Then
                rbtnNameRText.Checked = True
                tbNameRText.Text = s.Trim
            Else
                rbtnNameR.Checked = True
            End If

            tbE_MAIL.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_E_MAIL", gBCCASSETFileName)
        Catch ex As Exception
            MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString,
                  "Сообщение об ошибке")
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when at least one item is Checked and each checked item that needs text
    ''' has it. Items are tested in list order, and the first failing one shows a message, gets
    ''' focus and ends the function with the False set at the start.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        Dim i As Integer = 0, pr As Boolean = False
        Dim s As String = ""

        For i = 0 To ChkListBox1.Items.Count - 1
            If ChkListBox1.GetItemCheckState(i) = CheckState.Checked Then
                pr = True

                s = ChkListBox1.Items(i)
                Select Case s
                    Case "ИНН Клиента Банка"
                        If tbINN.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbINN.Focus()
                            Exit Function
                        End If
                    ' The date needs no text, and the base identifier has no case at all, so both
                    ' pass.
                    Case "Текущая дата"

                    Case "Краткое наименование Клиента Банка"
                        ' Text is required only in custom mode; with the placeholder option an
                        ' empty box passes.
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
        Next i

        ' Reached only when no checked item failed. pr stays False when no item is in the Checked
        ' state, for example when all twelve items are unchecked.
        If Not pr Then
            MsgBox("Не выбраны элементы, входящие в имя файла уведомления.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If

        Return True
    End Function

    ''' <summary>
    ''' The custom text box follows the custom option; disabling it clears its text through
    ''' tbNameRText_EnabledChanged.
    ''' </summary>
    Private Sub rbtnNameRText_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbtnNameRText.CheckedChanged
        tbNameRText.Enabled = rbtnNameRText.Checked
    End Sub

    ''' <summary>
    ''' Clearing on disable keeps an old custom name from being saved once the placeholder option is
    ''' chosen. The step is skipped when EnabledChangedByForm returns True.
    ''' </summary>
    Private Sub tbNameRText_EnabledChanged(sender As Object, e As System.EventArgs) Handles tbNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not tbNameRText.Enabled Then tbNameRText.Text = ""
    End Sub

    Private Sub tbNameRText_TextChanged(sender As Object, e As System.EventArgs) Handles tbNameRText.TextChanged
        FiltrFileName(tbNameRText)
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Choosing the placeholder disables the custom box and rebuilds the preview, since the name
    ''' piece switches between the tag and the custom text.
    ''' </summary>
    Private Sub rbtnNameR_CheckedChanged(sender As Object, e As System.EventArgs) Handles rbtnNameR.CheckedChanged
        tbNameRText.Enabled = Not rbtnNameR.Checked
        MakeFileName()
    End Sub

    ''' <summary>
    ''' When the custom option is disabled, as when the name element is unchecked, its text box is
    ''' disabled too, which in turn clears it.
    ''' </summary>
    Private Sub rbtnNameRText_EnabledChanged(sender As Object, e As System.EventArgs) Handles rbtnNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not rbtnNameRText.Enabled Then tbNameRText.Enabled = rbtnNameRText.Enabled
    End Sub

    ''' <summary>
    ''' E-mail appears in the preview only as the fixed [E_MAIL] tag, so its text is filtered but
    ''' the preview is not rebuilt.
    ''' </summary>
    Private Sub tbE_MAIL_TextChanged(sender As Object, e As System.EventArgs) Handles tbE_MAIL.TextChanged
        FiltrFileName(tbE_MAIL)
    End Sub


End Class
