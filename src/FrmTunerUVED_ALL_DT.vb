''' <summary>
''' Lets the user choose, order and tick the parts from which a notification file name is assembled,
''' shows a preview of the resulting name, and stores the setup in a settings file. On load,
''' ReadTunerFileName fills the checked list from saved keys, and a default layout is built when
''' nothing was saved. The up, down, to-start and to-end buttons reorder items through Click_Up and
''' Click_Down, and SetBtns keeps those buttons in step with the selection. Edits to texts, the date
''' format or the name options rebuild the preview in tbFileName through MakeFileName, while ticking
''' a box rebuilds it inside the ItemCheck handler. Saving runs Check first, then SaveTunerFileName
''' writes each item's caption and tick by position plus all text fields, and raises the shared
''' saveFlag_Update_OK.
''' </summary>
Public Class FrmTunerUVED_ALL_DT
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared by all instances and set to True only after a successful save, so a caller can tell
    ''' that the settings were written; nothing in this class sets it back to False.
    ''' </summary>
    Public Shared saveFlag_Update_OK As Boolean
    ''' <summary>
    ''' While False, ChkListBox1_ItemCheck ignores tick changes, so rewriting ticks during a swap
    ''' neither toggles editors nor rebuilds the preview from a half-swapped list.
    ''' </summary>
    Private blnNeedDefEnabled As Boolean = True

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disables every part editor, loads the saved layout, then either builds a default layout or
    ''' appends captions missing from the saved one, and finally sets the move buttons.
    ''' </summary>
    Private Sub FrmTunerFileName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim pr_Namer As Boolean = False, pr_E_MAIL As Boolean = False
        ' Editors are switched on afterwards, either by the default layout below or by the
        ' ItemCheck events raised while saved ticks are restored.
        tbFreeText1.Enabled = False : tbFreeText2.Enabled = False : tbFreeText3.Enabled = False : _
        tbFreeText4.Enabled = False : tbFreeText5.Enabled = False : tbFreeText6.Enabled = False : _
        tbFreeText7.Enabled = False : tbINN.Enabled = False : cmbFormat_CurrentDate.Enabled = False : _
        cmbFormat_CurrentDate.SelectedIndex = 0 : rbtnNameR.Enabled = False : rbtnNameRText.Enabled = False : _
        tbNameRText.Enabled = False
        tbE_MAIL.Enabled = False
        ChkListBox1.Items.Clear()
        ' pr_Namer and pr_E_MAIL come back True when the saved layout already holds those
        ' captions, so the fallback below does not add them a second time.
        Me.ReadTunerFileName(pr_Namer, pr_E_MAIL)


        ' The loop body runs once; the loop exists only so that Exit Do can skip the fallback
        ' after the default layout is built.
        Do

            ' An empty list means no saved layout was read, so a default layout is built: five
            ' parts added and ticked, then seven more added unticked at the end.
            If ChkListBox1.Items.Count = 0 Then
                ChkListBox1.Items.Clear()

                ChkListBox1.Items.Add("Произвольный текст 1")
                ' ItemCheck looks up the caption through SelectedIndex, so each item is selected
                ' before it is ticked, which lets the handler enable the matching editor.
                ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
                ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
                tbFreeText1.Enabled = True : tbFreeText1.Text = "УВЕДОМЛЕНИЕ_О_ДТ_"
                ChkListBox1.Items.Add("Текущая дата") : ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
                ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
                cmbFormat_CurrentDate.Enabled = True : cmbFormat_CurrentDate.SelectedIndex = 0

                ChkListBox1.Items.Add("Произвольный текст 2") : ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
                ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
                tbFreeText2.Enabled = True : tbFreeText2.Text = "_"

                ChkListBox1.Items.Add("ИНН Клиента Банка") : ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
                ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
                tbINN.Enabled = True
                ChkListBox1.Items.Add("Произвольный текст 3") : ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
                ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
                tbFreeText3.Enabled = True : tbFreeText3.Text = "_"

                ' These seven parts are added without being selected or ticked, so no ItemCheck
                ' fires for them and their editors stay disabled.
                ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")
                ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
                ChkListBox1.Items.Add("E-mail Клиента Банка")
                ChkListBox1.Items.Add("Произвольный текст 4")
                ChkListBox1.Items.Add("Произвольный текст 5")
                ChkListBox1.Items.Add("Произвольный текст 6")
                ChkListBox1.Items.Add("Произвольный текст 7")
                Exit Do
            End If
            ' A saved layout that lacks either of these captions gets it appended, unticked, at
            ' the end of the list.
            If pr_Namer = False Then ChkListBox1.Items.Add("Краткое наименование Клиента Банка")
            If pr_E_MAIL = False Then ChkListBox1.Items.Add("E-mail Клиента Банка")
            Exit Do
        Loop
        SetBtns()
    End Sub

    ''' <summary>
    ''' Moves the selected item to the top by repeated single steps. The loop ends because each
    ''' Click_Up changes SelectedIndex, and SetBtns then disables btnUp once index 0 is reached.
    ''' </summary>
    Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
        ' Tick rewrites during the swaps must not reach ItemCheck's logic; the preview is rebuilt
        ' once, afterwards, by MakeFileName.
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            Do While btnUp.Enabled = True
                Click_Up()
            Loop
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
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
    ''' Moves the selected item to the bottom one step at a time; the loop ends when SetBtns
    ''' disables btnDown at the last index.
    ''' </summary>
    Private Sub BtnDownEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click
        blnNeedDefEnabled = False
        If ChkListBox1.SelectedIndex >= 0 Then
            Do While btnDown.Enabled = True
                Click_Down()
            Loop
        End If
        blnNeedDefEnabled = True
        MakeFileName()
    End Sub

    ''' <summary>
    ''' Swaps the selected item with the one above it, caption and tick together, then moves the
    ''' selection up so the same item stays selected. It needs SelectedIndex of at least 1, which
    ''' SetBtns guarantees by disabling the up buttons at index 0. Example: items A, B, C with B
    ''' selected at index 1 become B, A, C with index 0 selected.
    ''' </summary>
    Private Sub Click_Up()
        Dim str As String = ""
        Dim chk As Boolean = False

        str = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        ' The CheckState is converted to Boolean, so Unchecked gives False and any other state
        ' gives True.
        chk = ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex)
        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex - 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1))
        ChkListBox1.Items(ChkListBox1.SelectedIndex - 1) = str
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, chk)
        ' Changing SelectedIndex raises SelectedIndexChanged, which calls SetBtns; the to-start
        ' loop depends on this to stop.
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1

        ChkListBox1.Focus()

    End Sub

    ''' <summary>
    ''' Mirror of Click_Up: swaps the selected item with the one below and follows it down. It needs
    ''' SelectedIndex below Count - 1, which SetBtns guarantees by disabling the down buttons at the
    ''' last item.
    ''' </summary>
    Private Sub Click_Down()
        Dim str As String = ""
        Dim chk As Boolean = False

        str = ChkListBox1.Items(ChkListBox1.SelectedIndex)
        chk = ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex)

        ChkListBox1.Items(ChkListBox1.SelectedIndex) = ChkListBox1.Items(ChkListBox1.SelectedIndex + 1)
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1))
        ChkListBox1.Items(ChkListBox1.SelectedIndex + 1) = str
        ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, chk)
        ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1

        ChkListBox1.Focus()
    End Sub

    ''' <summary>
    ''' Enables the move buttons only when an item is selected, then blocks the up pair at the first
    ''' item and the down pair at the last. With a single item selected at index 0, both pairs end
    ''' disabled, because 0 is also Count - 1. With no selection (SelectedIndex -1), all four stay
    ''' off.
    ''' </summary>
    Private Sub SetBtns()
        btnUp.Enabled = False : BtnUpBegin.Enabled = False : btnDown.Enabled = False : BtnDownEnd.Enabled = False

        If ChkListBox1.Items.Count > 0 Then
            If ChkListBox1.SelectedIndex >= 0 Then
                btnUp.Enabled = True : BtnUpBegin.Enabled = True : btnDown.Enabled = True : BtnDownEnd.Enabled = True
            End If
            If ChkListBox1.SelectedIndex = 0 Then
                btnUp.Enabled = False : BtnUpBegin.Enabled = False
            End If
            If ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1 Then
                btnDown.Enabled = False : BtnDownEnd.Enabled = False
            End If
        End If

    End Sub

    Private Sub ChkListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkListBox1.SelectedIndexChanged
        SetBtns()
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the tick actually changes, so the new state comes from e.NewValue
    ''' while the list still reports the old one. The handler enables or disables the editor of the
    ''' selected caption, then rebuilds the preview itself instead of calling MakeFileName,
    ''' substituting the pending state for the selected row.
    ''' </summary>
    Private Sub ChkListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
        If blnNeedDefEnabled Then
            Dim str As String = ""
            Dim chk As Boolean = False, chk_Work As Boolean
            Dim i As Integer = 0
            ' The caption comes from the selected item, which is why code that ticks items selects
            ' them first.
            str = ChkListBox1.Items(ChkListBox1.SelectedIndex)
            If e.NewValue = CheckState.Checked Then chk = True Else chk = False

            Select Case str
                Case "Произвольный текст 1" : tbFreeText1.Enabled = chk
                Case "Произвольный текст 2" : tbFreeText2.Enabled = chk
                Case "Произвольный текст 3" : tbFreeText3.Enabled = chk
                Case "Произвольный текст 4" : tbFreeText4.Enabled = chk
                Case "Произвольный текст 5" : tbFreeText5.Enabled = chk
                Case "Произвольный текст 6" : tbFreeText6.Enabled = chk
                Case "Произвольный текст 7" : tbFreeText7.Enabled = chk
                Case "ИНН Клиента Банка" : tbINN.Enabled = chk
                Case "Текущая дата" : cmbFormat_CurrentDate.Enabled = chk
                Case "Краткое наименование Клиента Банка"
                    ' Ticking the short-name part resets the choice to rbtnNameR. Unticking it
                    ' disables both radio buttons, and rbtnNameRText_EnabledChanged then disables
                    ' tbNameRText.
                    rbtnNameR.Enabled = chk : rbtnNameRText.Enabled = chk
                    If chk Then
                        rbtnNameR.Checked = True
                    End If
                Case "E-mail Клиента Банка"
                    tbE_MAIL.Enabled = chk
            End Select

            tbFileName.Text = ""
            ' Builds the name the same way as MakeFileName, except that the selected row uses
            ' e.NewValue. Example: with free text 1 ticked and holding X, the date ticked with
            ' format 2, and the ИНН item just being ticked after them, the result is X, then the
            ' text from FormatDateForYYYYMMDD, then [ИНН].
            For i = 0 To ChkListBox1.Items.Count - 1
                chk_Work = ChkListBox1.GetItemCheckState(i)
                If i = ChkListBox1.SelectedIndex Then
                    If e.NewValue = CheckState.Checked Then chk_Work = True Else chk_Work = False
                End If
                If chk_Work = True Then
                    str = ChkListBox1.Items(i)
                    Select Case str
                        ' Client-specific parts go in as bracketed placeholders, while free texts
                        ' and a typed short name are inserted literally.
                        Case "Базовый идентификатор Клиента Банка" : tbFileName.Text += "[Базовый идентификатор]"
                        Case "ИНН Клиента Банка" : tbFileName.Text += "[ИНН]"
                        Case "Текущая дата"
                            ' Each format index maps to one date helper; an index outside 0 to 7
                            ' adds nothing.
                            Select Case cmbFormat_CurrentDate.SelectedIndex
                                Case 0 : tbFileName.Text += FormatDateForYYYY_MM_DD(Now)
                                Case 1 : tbFileName.Text += FormatDateForDD_MM_YYYY(Now)
                                Case 2 : tbFileName.Text += FormatDateForYYYYMMDD(Now)
                                Case 3 : tbFileName.Text += FormatDateForDDMMYYYY(Now)
                                Case 4 : tbFileName.Text += FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                                Case 5 : tbFileName.Text += FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                                Case 6 : tbFileName.Text += FormatDateForYYYYMMDDHHMMSS(Now)
                                Case 7 : tbFileName.Text += FormatDateForDDMMYYYYHHMMSS(Now)
                            End Select

                            '0  ГГГГ_ММ_ДД
                            '1  ДД_ММ_ГГГГ
                            '2  ГГГГММДД
                            '3  ДДММГГГГ
                            '4  ГГГГ_ММ_ДД_ЧЧ_ММ_СС
                            '5  ДД_ММ_ГГГГ_ЧЧ_ММ_СС
                            '6  ГГГГММДДЧЧММСС
                            '7  ДДММГГГГЧЧММСС

                        Case "Краткое наименование Клиента Банка"
                            ' rbtnNameR inserts the placeholder, and the other option inserts the
                            ' trimmed typed text.
                            If rbtnNameR.Checked Then
                                tbFileName.Text += "[Краткое наименование Клиента Банка]"
                            Else
                                tbFileName.Text += tbNameRText.Text.Trim
                            End If
                        Case "E-mail Клиента Банка" : tbFileName.Text += "[E_MAIL]"
                        Case "Произвольный текст 1" : tbFileName.Text += tbFreeText1.Text
                        Case "Произвольный текст 2" : tbFileName.Text += tbFreeText2.Text
                        Case "Произвольный текст 3" : tbFileName.Text += tbFreeText3.Text
                        Case "Произвольный текст 4" : tbFileName.Text += tbFreeText4.Text
                        Case "Произвольный текст 5" : tbFileName.Text += tbFreeText5.Text
                        Case "Произвольный текст 6" : tbFileName.Text += tbFreeText6.Text
                        Case "Произвольный текст 7" : tbFileName.Text += tbFreeText7.Text
                    End Select
                End If
            Next
            ' The assembled name is passed through VK.AddAccountNumberPreview before it is
            ' displayed.
            tbFileName.Text = VK.AddAccountNumberPreview(tbFileName.Text)
            tbFileName.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the preview from the current order and ticks. For each ticked item, in list order,
    ''' it appends that caption's placeholder, formatted current date or text, then passes the
    ''' result through VK.AddAccountNumberPreview. Unticked items and unknown captions add nothing,
    ''' and with nothing ticked the helper receives an empty string.
    ''' </summary>
    Private Sub MakeFileName()
        Dim i As Integer = 0
        Dim str As String = ""

        tbFileName.Text = ""
        For i = 0 To ChkListBox1.Items.Count - 1
            ' The check state is used as a Boolean, so any state other than Unchecked counts as
            ' ticked.
            If ChkListBox1.GetItemCheckState(i) Then
                str = ChkListBox1.Items(i)
                Select Case str
                    Case "Базовый идентификатор Клиента Банка" : tbFileName.Text += "[Базовый идентификатор]"
                    Case "ИНН Клиента Банка" : tbFileName.Text += "[ИНН]"
                    Case "Текущая дата"
                        ' Now is read on every rebuild, so the preview shows the date and time of
                        ' the last rebuild.
                        Select Case cmbFormat_CurrentDate.SelectedIndex
                            Case 0 : tbFileName.Text += FormatDateForYYYY_MM_DD(Now)
                            Case 1 : tbFileName.Text += FormatDateForDD_MM_YYYY(Now)
                            Case 2 : tbFileName.Text += FormatDateForYYYYMMDD(Now)
                            Case 3 : tbFileName.Text += FormatDateForDDMMYYYY(Now)
                            Case 4 : tbFileName.Text += FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5 : tbFileName.Text += FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6 : tbFileName.Text += FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7 : tbFileName.Text += FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select
                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameR.Checked Then
                            tbFileName.Text += "[Краткое наименование Клиента Банка]"
                        Else
                            tbFileName.Text += tbNameRText.Text.Trim
                        End If
                    Case "E-mail Клиента Банка" : tbFileName.Text += "[E_MAIL]"
                    Case "Произвольный текст 1" : tbFileName.Text += tbFreeText1.Text
                    Case "Произвольный текст 2" : tbFileName.Text += tbFreeText2.Text
                    Case "Произвольный текст 3" : tbFileName.Text += tbFreeText3.Text
                    Case "Произвольный текст 4" : tbFileName.Text += tbFreeText4.Text
                    Case "Произвольный текст 5" : tbFileName.Text += tbFreeText5.Text
                    Case "Произвольный текст 6" : tbFileName.Text += tbFreeText6.Text
                    Case "Произвольный текст 7" : tbFileName.Text += tbFreeText7.Text
                End Select
            End If
        Next
        tbFileName.Text = VK.AddAccountNumberPreview(tbFileName.Text)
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
    ''' Each free text is first passed to Common.FiltrFileName, then the preview is rebuilt with the
    ''' filtered value.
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
    ''' tbINN and tbE_MAIL are filtered but do not rebuild the preview, because their parts appear
    ''' only as the fixed placeholders [ИНН] and [E_MAIL].
    ''' </summary>
    Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        Common.FiltrFileName(tbINN)
    End Sub

    ''' <summary>
    ''' Nothing is written unless Check passes.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Check() Then SaveTunerFileName()
    End Sub

    ''' <summary>
    ''' Stores the layout by position: item i's caption goes under UVED_ALL_DT_ITEM_NAME plus i, and
    ''' its tick goes as 1 or 0 under UVED_ALL_DT_ITEM_CHEKED plus i. It then writes the trimmed
    ''' text fields and the date format index, all in gBCCASSETFileName under section gAppName. Any
    ''' exception is reported through MsgError and leaves saveFlag_Update_OK unchanged.
    ''' </summary>
    Private Sub SaveTunerFileName()
        Dim i As Integer = 0

        Try
            For i = 0 To ChkListBox1.Items.Count - 1
                SetPrivateIni(gAppName, "UVED_ALL_DT_ITEM_NAME" + i.ToString.Trim, ChkListBox1.Items(i), gBCCASSETFileName)
            Next

            For i = 0 To ChkListBox1.Items.Count - 1
                ' Only CheckState.Checked is saved as 1; every other state is saved as 0.
                SetPrivateIni(gAppName, "UVED_ALL_DT_ITEM_CHEKED" + i.ToString.Trim, IIf(ChkListBox1.GetItemCheckState(i) = CheckState.Checked, "1", "0"), gBCCASSETFileName)
            Next

            SetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT1", tbFreeText1.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT2", tbFreeText2.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT3", tbFreeText3.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT4", tbFreeText4.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT5", tbFreeText5.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT6", tbFreeText6.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT7", tbFreeText7.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_DT_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_DT_INN", tbINN.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_DT_NAMER_TEXT", tbNameRText.Text.Trim, gBCCASSETFileName)
            SetPrivateIni(gAppName, "UVED_ALL_DT_E_MAIL", tbE_MAIL.Text.Trim, gBCCASSETFileName)

            MsgBox(Me.Text + " сохранена.", MsgBoxStyle.Information, Me.Text)
            ' Reached only after every write and the confirmation message have completed without
            ' an exception.
            saveFlag_Update_OK = True
        Catch ex As Exception
            MsgError("Ошибка при cохранении настроек имени файла." + Chr(13) + Chr(10) + ex.ToString(), "Сообщение об ошибке")
        End Try

    End Sub

    ''' <summary>
    ''' Reads items 0, 1, 2 and on, stopping at the first empty caption or tick key, with at most
    ''' 101 entries; a gap therefore ends the list. The ByRef flags report whether the short-name
    ''' and e-mail captions were found.
    ''' </summary>
    Private Sub ReadTunerFileName(ByRef prNAMER As Boolean, ByRef prE_MAIL As Boolean)
        Dim i As Integer = 0, strINIReading As String = ""

        ChkListBox1.Items.Clear()
        Try
            For i = 0 To 100
                strINIReading = GetPrivateIni(gAppName, "UVED_ALL_DT_ITEM_NAME" + i.ToString.Trim, gBCCASSETFileName)

                ' Example: if ITEM_NAME0 through ITEM_NAME4 hold captions and ITEM_NAME5 is empty,
                ' five items are loaded and reading stops at i = 5.
                If strINIReading.Trim.Length > 0 Then
                    ChkListBox1.Items.Add(strINIReading.Trim)
                    If strINIReading.Trim = "Краткое наименование Клиента Банка" Then prNAMER = True
                    If strINIReading.Trim = "E-mail Клиента Банка" Then prE_MAIL = True
                Else
                    Exit For
                End If
                strINIReading = GetPrivateIni(gAppName, "UVED_ALL_DT_ITEM_CHEKED" + i.ToString.Trim, gBCCASSETFileName)

                If strINIReading.Trim.Length > 0 Then
                    ' Selecting item i before ticking it lets ItemCheck find its caption and
                    ' enable the matching editor, because blnNeedDefEnabled is True at this point.
                    ChkListBox1.SelectedIndex = i
                    ' IIf yields a CheckState, which is converted to the Boolean parameter, with
                    ' Unchecked becoming False.
                    ChkListBox1.SetItemChecked(i, IIf(strINIReading.Trim = "1", CheckState.Checked, CheckState.Unchecked))
                Else
                    Exit For
                End If
            Next


            ' Setting these texts raises their TextChanged handlers, which filter the text and
            ' rebuild the preview.
            tbFreeText1.Text = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT1", gBCCASSETFileName)
            tbFreeText2.Text = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT2", gBCCASSETFileName)
            tbFreeText3.Text = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT3", gBCCASSETFileName)
            tbFreeText4.Text = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT4", gBCCASSETFileName)
            tbFreeText5.Text = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT5", gBCCASSETFileName)
            tbFreeText6.Text = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT6", gBCCASSETFileName)
            tbFreeText7.Text = GetPrivateIni(gAppName, "UVED_ALL_DT_FREETEXT7", gBCCASSETFileName)

            strINIReading = GetPrivateIni(gAppName, "UVED_ALL_DT_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            If strINIReading.Trim.Length > 0 Then
                ' A stored value that is not a number makes Convert.ToInt32 throw, and an index
                ' outside the combo's items makes SelectedIndex throw; both are reported by the
                ' Catch below.
                cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(strINIReading.Trim)
            End If

            tbINN.Text = GetPrivateIni(gAppName, "UVED_ALL_DT_INN", gBCCASSETFileName)

            strINIReading = GetPrivateIni(gAppName, "UVED_ALL_DT_NAMER_TEXT", gBCCASSETFileName)
            ' A stored short-name text selects the typed-text option; an empty one selects
            ' rbtnNameR.
            If strINIReading.Trim.Length > 0 Then
                rbtnNameRText.Checked = True
                tbNameRText.Text = strINIReading.Trim
            Else
                rbtnNameR.Checked = True
            End If
            tbE_MAIL.Text = GetPrivateIni(gAppName, "UVED_ALL_DT_E_MAIL", gBCCASSETFileName)
        Catch ex As Exception
            MsgError("Ошибка при чтении настроек имени файла." + Chr(13) + Chr(10) + ex.ToString(), "Сообщение об ошибке")
        End Try

    End Sub

    ''' <summary>
    ''' Walks the ticked items in list order and stops at the first one whose required text is
    ''' blank, showing a message and focusing that field. The date item needs nothing, and the short
    ''' name needs text only when rbtnNameRText is chosen. Returns True only when every ticked part
    ''' passes and at least one item is ticked.
    ''' </summary>
    Private Function Check() As Boolean
        Dim i As Integer = 0, blnCheckedOK As Boolean = False, str As String = ""

        Check = False
        For i = 0 To ChkListBox1.Items.Count - 1
            If ChkListBox1.GetItemCheckState(i) = CheckState.Checked Then
                blnCheckedOK = True : str = ChkListBox1.Items(i)
                Select Case str
                    Case "ИНН Клиента Банка"
                        If tbINN.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbINN.Focus() : Exit Function
                        End If
                    Case "Текущая дата"
                    Case "Краткое наименование Клиента Банка"
                        If rbtnNameRText.Checked And tbNameRText.Text.Trim.Length = 0 Then
                            MsgBox("Не указан текст для элемента - ""Краткое наименование Клиента Банка""", MsgBoxStyle.Exclamation, Me.Text)
                            tbNameRText.Focus() : Exit Function
                        End If
                    Case "E-mail Клиента Банка"
                        If tbE_MAIL.Text.Trim.Length = 0 Then
                            MsgBox("Укажите текст, отображаемый при отсутствии E-mail Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
                            tbE_MAIL.Focus() : Exit Function
                        End If
                    Case "Произвольный текст 1"
                        If tbFreeText1.Text.Trim.Length = 0 Then MsgBox("Не указан текст для элемента - ""Произвольный текст 1""", MsgBoxStyle.Exclamation, Me.Text) : tbFreeText1.Focus() : Exit Function
                    Case "Произвольный текст 2"
                        If tbFreeText2.Text.Trim.Length = 0 Then MsgBox("Не указан текст для элемента - ""Произвольный текст 2""", MsgBoxStyle.Exclamation, Me.Text) : tbFreeText2.Focus() : Exit Function
                    Case "Произвольный текст 3"
                        If tbFreeText3.Text.Trim.Length = 0 Then MsgBox("Не указан текст для элемента - ""Произвольный текст 3""", MsgBoxStyle.Exclamation, Me.Text) : tbFreeText3.Focus() : Exit Function
                    Case "Произвольный текст 4"
                        If tbFreeText4.Text.Trim.Length = 0 Then MsgBox("Не указан текст для элемента - ""Произвольный текст 4""", MsgBoxStyle.Exclamation, Me.Text) : tbFreeText4.Focus() : Exit Function
                    Case "Произвольный текст 5"
                        If tbFreeText5.Text.Trim.Length = 0 Then MsgBox("Не указан текст для элемента - ""Произвольный текст 5""", MsgBoxStyle.Exclamation, Me.Text) : tbFreeText5.Focus() : Exit Function
                    Case "Произвольный текст 6"
                        If tbFreeText6.Text.Trim.Length = 0 Then MsgBox("Не указан текст для элемента - ""Произвольный текст 6""", MsgBoxStyle.Exclamation, Me.Text) : tbFreeText6.Focus() : Exit Function
                    Case "Произвольный текст 7"
                        If tbFreeText7.Text.Trim.Length = 0 Then MsgBox("Не указан текст для элемента - ""Произвольный текст 7""", MsgBoxStyle.Exclamation, Me.Text) : tbFreeText7.Focus() : Exit Function
                End Select

            End If
        Next
        ' Reached only when no ticked item failed; a list with nothing ticked is refused here.
        If blnCheckedOK = False Then MsgBox("Не выбраны элементы, входящие в имя файла уведомления.", MsgBoxStyle.Exclamation, Me.Text) : Exit Function

        Return True
    End Function

    ''' <summary>
    ''' Choosing the typed-name option makes its text box editable.
    ''' </summary>
    Private Sub rbtnNameRText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameRText.CheckedChanged
        tbNameRText.Enabled = rbtnNameRText.Checked
    End Sub

    ''' <summary>
    ''' Clearing the text when the box is disabled means an empty UVED_ALL_DT_NAMER_TEXT gets saved,
    ''' which selects rbtnNameR on the next load. The clearing is skipped whenever
    ''' EnabledChangedByForm returns True.
    ''' </summary>
    Private Sub tbNameRText_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNameRText.EnabledChanged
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
    ''' The two radio buttons are exclusive, so this handler and rbtnNameRText_CheckedChanged set
    ''' tbNameRText.Enabled to the same value; only this one rebuilds the preview.
    ''' </summary>
    Private Sub rbtnNameR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnNameR.CheckedChanged
        tbNameRText.Enabled = Not rbtnNameR.Checked
        MakeFileName()
    End Sub

    ''' <summary>
    ''' When ItemCheck disables the typed-name option because the short-name part was unticked, its
    ''' text box is disabled too, and that in turn clears the text unless EnabledChangedByForm
    ''' returns True.
    ''' </summary>
    Private Sub rbtnNameRText_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnNameRText.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If rbtnNameRText.Enabled = False Then
            tbNameRText.Enabled = False
        End If
    End Sub

    Private Sub tbE_MAIL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbE_MAIL.TextChanged
        Common.FiltrFileName(tbE_MAIL)
    End Sub

    Private Sub ChkListBox1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkListBox1.DragLeave

    End Sub

End Class
