' Lets the user pick, order and fill in the parts that make up a file name, shows a live preview
' of the result, and saves the choice to a settings file. Each part is one entry of the checked
' list ChkListBox1, and the entry's text is the key that links it to its input control, its
' preview fragment and its validation rule. On load, ReadTunerFileName restores the list and
' inputs from the INI keys, or a default list is built if nothing was stored. MakeFileName and the
' ItemCheck handler rebuild the preview by walking the list top to bottom, and btnSave runs Check
' before SaveTunerFileName writes every key back.
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Math
Imports BCCAS
Imports BCCAS.Data.XMLUVED_ALL_173_19_1_SROK_VBK

Public Class FrmTunerUVED_ALL_173_19_1_SROK_VBK
  ''' <summary>
  ''' When False, ChkListBox1_ItemCheck does nothing; the move buttons clear it while Click_Up or
  ''' Click_Down swap check states, because each SetItemChecked raises ItemCheck.
  ''' </summary>
  Private blnNeedDefEnabled As Boolean = True
  ''' <summary>
  ''' Set True by this form only after every setting has been written without an exception.
  ''' </summary>
  Public Shared saveFlag_Update_OK As Boolean

  Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
    Close()
  End Sub

  ''' <summary>
  ''' All inputs start disabled; the ItemCheck handler enables the input of each entry that gets
  ''' checked, either during ReadTunerFileName or in the default list below.
  ''' </summary>
  Private Sub FrmTunerFileName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

    'очищаем список
    ChkListBox1.Items.Clear()


    'пробуем прочитать настройки
    Call ReadTunerFileName()

    'если настроек нет, то делаем толучко по умолчанию при первом входе
    If ChkListBox1.Items.Count = 0 Then
      ' SelectedIndex is moved to each new entry before SetItemChecked because the ItemCheck
      ' handler reads the entry from SelectedIndex, not from the event's index. The default list
      ' has twelve entries: the first six checked, the last six unchecked.
      ChkListBox1.Items.Clear()

      ChkListBox1.Items.Add("Произвольный текст 1")
      ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
      ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)
      tbFreeText1.Enabled = True
      tbFreeText1.Text = "ВБК"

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

      ChkListBox1.Items.Add("УНК")
      ChkListBox1.SelectedIndex = ChkListBox1.Items.Count - 1
      ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, True)

      ChkListBox1.Items.Add("Базовый идентификатор Клиента Банка")

      ChkListBox1.Items.Add("Краткое наименование Клиента Банка")

      ChkListBox1.Items.Add("Произвольный текст 4")
      ChkListBox1.Items.Add("Произвольный текст 5")
      ChkListBox1.Items.Add("Произвольный текст 6")
      ChkListBox1.Items.Add("Произвольный текст 7")
    End If
    Call SetBtns()
  End Sub 'FrmTunerFileName_Load

  ''' <summary>
  ''' Repeats single steps up until SetBtns, reached through SelectedIndexChanged, disables btnUp at
  ''' index 0; for example, a selection at index 3 takes three swaps.
  ''' </summary>
  Private Sub BtnUpBegin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUpBegin.Click
    blnNeedDefEnabled = False
    If ChkListBox1.SelectedIndex >= 0 Then
      While btnUp.Enabled
        Call Click_Up()
      End While
    End If
    blnNeedDefEnabled = True

    Call MakeFileName()

  End Sub 'BtnUpBegin_Click

  Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
    blnNeedDefEnabled = False
    If ChkListBox1.SelectedIndex >= 0 Then
      Call Click_Up()
    End If
    blnNeedDefEnabled = True

    Call MakeFileName()
  End Sub 'btnUp_Click

  Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
    blnNeedDefEnabled = False
    If ChkListBox1.SelectedIndex >= 0 Then
      Call Click_Down()
    End If
    blnNeedDefEnabled = True

    Call MakeFileName()
  End Sub 'btnDown_Click

  ''' <summary>
  ''' Mirrors BtnUpBegin_Click: steps down until SetBtns disables btnDown at the last index.
  ''' </summary>
  Private Sub BtnDownEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDownEnd.Click
    blnNeedDefEnabled = False
    If ChkListBox1.SelectedIndex >= 0 Then
      While btnDown.Enabled
        Call Click_Down()
      End While
    End If
    blnNeedDefEnabled = True

    Call MakeFileName()
  End Sub 'BtnDownEnd_Click

  ''' <summary>
  ''' Precondition: SelectedIndex is at least 1, which btnUp's enabled state guarantees. Swaps the
  ''' text and check state of the selected entry with the one above, then moves the selection so it
  ''' follows the entry.
  ''' </summary>
  Private Sub Click_Up()
    Dim tmp As String = ""
    Dim tmpCh As Boolean = False

    tmp = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex)
    ' A CheckState assigned to Boolean becomes True for any nonzero state, so Checked and
    ' Indeterminate both count as checked.
    tmpCh = ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex)
    ChkListBox1.Items.Item(ChkListBox1.SelectedIndex) = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex - 1)
    ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex - 1))

    ChkListBox1.Items.Item(ChkListBox1.SelectedIndex - 1) = tmp
    ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex - 1, tmpCh)

    ' Changing SelectedIndex raises SelectedIndexChanged, which runs SetBtns; the loop in
    ' BtnUpBegin_Click relies on this to stop.
    ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex - 1

    ChkListBox1.Focus()
  End Sub 'Click_Up

  ''' <summary>
  ''' Precondition: SelectedIndex is below the last index, which btnDown's enabled state guarantees;
  ''' otherwise it works like Click_Up toward the end of the list.
  ''' </summary>
  Private Sub Click_Down()
    Dim tmp As String = ""
    Dim tmpCh As Boolean = False

    tmp = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex)
    tmpCh = ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex)
    ChkListBox1.Items.Item(ChkListBox1.SelectedIndex) = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex + 1)
    ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex, ChkListBox1.GetItemCheckState(ChkListBox1.SelectedIndex + 1))

    ChkListBox1.Items.Item(ChkListBox1.SelectedIndex + 1) = tmp
    ChkListBox1.SetItemChecked(ChkListBox1.SelectedIndex + 1, tmpCh)

    ChkListBox1.SelectedIndex = ChkListBox1.SelectedIndex + 1

    ChkListBox1.Focus()
  End Sub 'Click_Down

  ''' <summary>
  ''' Disables the up buttons at index 0 and the down buttons at the last index, so a one-entry list
  ''' has all four disabled, and nothing is enabled without a selection.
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
  End Sub 'SetBtns

  Private Sub ChkListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkListBox1.SelectedIndexChanged
    Call SetBtns()
  End Sub 'ChkListBox1_SelectedIndexChanged

  ''' <summary>
  ''' ItemCheck fires before the check state changes, so e.NewValue is the only source of the new
  ''' state here. The entry is taken from SelectedIndex, which is why every programmatic
  ''' SetItemChecked in this form first moves the selection.
  ''' </summary>
  Private Sub ChkListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles ChkListBox1.ItemCheck
    If blnNeedDefEnabled Then
      Dim tmp As String = ""
      Dim tmpCh As Boolean = False
      Dim tmpCh_2 As Boolean = False
      Dim tmpInt As Integer = 0
      tmp = ChkListBox1.Items.Item(ChkListBox1.SelectedIndex)

      If e.NewValue = CheckState.Checked Then
        tmpCh = True
      Else
        tmpCh = False
      End If

      Select Case tmp
        Case "Произвольный текст 1"
          tbFreeText1.Enabled = tmpCh
        Case "Произвольный текст 2"
          tbFreeText2.Enabled = tmpCh
        Case "Произвольный текст 3"
          tbFreeText3.Enabled = tmpCh

        Case "Произвольный текст 4"
          tbFreeText4.Enabled = tmpCh
        Case "Произвольный текст 5"
          tbFreeText5.Enabled = tmpCh
        Case "Произвольный текст 6"
          tbFreeText6.Enabled = tmpCh
        Case "Произвольный текст 7"
          tbFreeText7.Enabled = tmpCh

        Case "ИНН Клиента Банка"
          tbINN.Enabled = tmpCh

        Case "Текущая дата"
          cmbFormat_CurrentDate.Enabled = tmpCh

        ' Checking the short-name entry also selects rbtnNameR, so the preview starts with the
        ' placeholder rather than custom text.
        Case "Краткое наименование Клиента Банка"
          rbtnNameR.Enabled = tmpCh
          rbtnNameRText.Enabled = tmpCh

          If tmpCh Then
            rbtnNameR.Checked = True
          End If
      End Select

      ' This rebuild repeats MakeFileName but uses e.NewValue for the entry being toggled, because
      ' its stored state is still the old one.
      tbFileName.Text = ""

      For tmpInt = 0 To ChkListBox1.Items.Count - 1
        tmpCh_2 = ChkListBox1.GetItemCheckState(tmpInt)
        If tmpInt = ChkListBox1.SelectedIndex Then
          If e.NewValue = CheckState.Checked Then
            tmpCh_2 = True
          Else
            tmpCh_2 = False
          End If
        End If

        If tmpCh_2 Then
          tmp = ChkListBox1.Items.Item(tmpInt)
          Select Case tmp
            Case "Базовый идентификатор Клиента Банка"
              tbFileName.Text += "[Базовый идентификатор]"
            Case "ИНН Клиента Банка"
              tbFileName.Text += "[ИНН]"
            Case "Текущая дата"
              ' Indexes 0 to 7 choose a date layout; -1 or any other index adds nothing to the
              ' preview.
              Select Case cmbFormat_CurrentDate.SelectedIndex
                Case 0 'ГГГГ_ММ_ДД
                  tbFileName.Text += FormatDateForYYYY_MM_DD(Now)
                Case 1 'ДД_ММ_ГГГГ
                  tbFileName.Text += FormatDateForDD_MM_YYYY(Now)
                Case 2 'ГГГГММДД
                  tbFileName.Text += FormatDateForYYYYMMDD(Now)
                Case 3 'ДДММГГГГ
                  tbFileName.Text += FormatDateForDDMMYYYY(Now)

                Case 4 'ГГГГ_ММ_ДД_ЧЧ_ММ_СС
                  tbFileName.Text += FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                Case 5 'ДД_ММ_ГГГГ_ЧЧ_ММ_СС
                  tbFileName.Text += FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                Case 6 'ГГГГММДДЧЧММСС
                  tbFileName.Text += FormatDateForYYYYMMDDHHMMSS(Now)
                Case 7 'ДДММГГГГЧЧММСС
                  tbFileName.Text += FormatDateForDDMMYYYYHHMMSS(Now)
              End Select
            Case "Краткое наименование Клиента Банка"
              If rbtnNameR.Checked Then
                tbFileName.Text += "[Краткое наименование Клиента Банка]"
              Else
                tbFileName.Text += tbNameRText.Text.Trim
              End If
            Case "УНК"
              tbFileName.Text += "[УНК]"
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
          End Select
        End If
      Next tmpInt


      ' The assembled text is passed through AddAccountNumberPreview before it is shown, the same
      ' as at the end of MakeFileName.
      tbFileName.Text = AddAccountNumberPreview(tbFileName.Text)
      tbFileName.Refresh()

    End If

  End Sub 'ChkListBox1_ItemCheck

  ''' <summary>
  ''' Concatenates a fragment for each checked entry in list order: bracketed placeholders for
  ''' client data, the current time in the chosen layout, and free text as typed. With the default
  ''' list the result is "ВБК", the date, "_", "[ИНН]", "_" and "[УНК]" before
  ''' AddAccountNumberPreview runs.
  ''' </summary>
  Private Sub MakeFileName()

    Dim tmpInt As Integer = 0
    Dim tmp As String = ""
    tbFileName.Text = ""

    For tmpInt = 0 To ChkListBox1.Items.Count - 1
      ' Any nonzero CheckState passes this test, so Indeterminate entries are included too.
      If ChkListBox1.GetItemCheckState(tmpInt) Then
        tmp = ChkListBox1.Items.Item(tmpInt)
        Select Case tmp
          Case "Базовый идентификатор Клиента Банка"
            tbFileName.Text += "[Базовый идентификатор]"
          Case "ИНН Клиента Банка"
            tbFileName.Text += "[ИНН]"
          Case "Текущая дата"
            Select Case cmbFormat_CurrentDate.SelectedIndex
              Case 0 'ГГГГ_ММ_ДД
                tbFileName.Text += FormatDateForYYYY_MM_DD(Now)
              Case 1 'ДД_ММ_ГГГГ
                tbFileName.Text += FormatDateForDD_MM_YYYY(Now)
              Case 2 'ГГГГММДД
                tbFileName.Text += FormatDateForYYYYMMDD(Now)
              Case 3 'ДДММГГГГ
                tbFileName.Text += FormatDateForDDMMYYYY(Now)

              Case 4 'ГГГГ_ММ_ДД_ЧЧ_ММ_СС
                tbFileName.Text += FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
              Case 5 'ДД_ММ_ГГГГ_ЧЧ_ММ_СС
                tbFileName.Text += FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
              Case 6 'ГГГГММДДЧЧММСС
                tbFileName.Text += FormatDateForYYYYMMDDHHMMSS(Now)
              Case 7 'ДДММГГГГЧЧММСС
                tbFileName.Text += FormatDateForDDMMYYYYHHMMSS(Now)
            End Select
          ' The short-name entry adds either the bracketed placeholder or the trimmed custom text,
          ' depending on which radio button is selected.
          Case "Краткое наименование Клиента Банка"
            If rbtnNameR.Checked Then
              tbFileName.Text += "[Краткое наименование Клиента Банка]"
            Else
              tbFileName.Text += tbNameRText.Text.Trim
            End If
          Case "УНК"
            tbFileName.Text += "[УНК]"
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
        End Select
      End If
    Next tmpInt
    tbFileName.Text = AddAccountNumberPreview(tbFileName.Text)

    tbFileName.Refresh()
  End Sub

  Private Sub NumUpDnCount_Symbols_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Call MakeFileName()
  End Sub 'NumUpDnCount_Symbols_ValueChanged

  ''' <summary>
  ''' Every input that affects the preview calls MakeFileName so that tbFileName stays current.
  ''' </summary>
  Private Sub cmbFormat_CurrentDate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFormat_CurrentDate.SelectedIndexChanged
    Call MakeFileName()
  End Sub 'cmbFormat_CurrentDate_SelectedIndexChanged

  ''' <summary>
  ''' The text is passed to FiltrFileName before the preview is rebuilt, so the preview uses the
  ''' text as it stands after that call.
  ''' </summary>
  Private Sub tbFreeText1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText1.TextChanged
    Call FiltrFileName(tbFreeText1)
    Call MakeFileName()
  End Sub 'tbFreeText1_TextChanged

  Private Sub tbFreeText2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText2.TextChanged
    Call FiltrFileName(tbFreeText2)
    Call MakeFileName()
  End Sub 'tbFreeText2_TextChanged

  Private Sub tbFreeText3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbFreeText3.TextChanged
    Call FiltrFileName(tbFreeText3)
    Call MakeFileName()
  End Sub 'tbFreeText3_TextChanged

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

  ''' <summary>
  ''' The preview shows only the "[ИНН]" placeholder and never this text, so the preview is not
  ''' rebuilt here.
  ''' </summary>
  Private Sub tbINN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
    Call FiltrFileName(tbINN)
  End Sub

  Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
    If Check() Then
      Call SaveTunerFileName()
    End If
  End Sub 'btnSave_Click

  ''' <summary>
  ''' Entries are stored by position, with ITEM_NAMEn holding the text and ITEM_CHEKEDn holding "1"
  ''' only for Checked, so the saved order is the list order. Any exception stops the remaining
  ''' writes, is reported, and leaves saveFlag_Update_OK unchanged.
  ''' </summary>
  Private Sub SaveTunerFileName()
    Dim tmpInt As Integer = 0

    Try
      For tmpInt = 0 To ChkListBox1.Items.Count - 1
        SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_ITEM_NAME" & tmpInt.ToString.Trim, ChkListBox1.Items.Item(tmpInt), gBCCASSETFileName)
      Next tmpInt

      For tmpInt = 0 To ChkListBox1.Items.Count - 1
        SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_ITEM_CHEKED" & tmpInt.ToString.Trim, IIf(ChkListBox1.GetItemCheckState(tmpInt) = CheckState.Checked, "1", "0"), gBCCASSETFileName)
      Next tmpInt

      SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT1", tbFreeText1.Text.Trim, gBCCASSETFileName)
      SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT2", tbFreeText2.Text.Trim, gBCCASSETFileName)
      SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT3", tbFreeText3.Text.Trim, gBCCASSETFileName)

      SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT4", tbFreeText4.Text.Trim, gBCCASSETFileName)
      SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT5", tbFreeText5.Text.Trim, gBCCASSETFileName)
      SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT6", tbFreeText6.Text.Trim, gBCCASSETFileName)
      SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT7", tbFreeText7.Text.Trim, gBCCASSETFileName)

      SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FORMAT_CURRENT_DATE", cmbFormat_CurrentDate.SelectedIndex.ToString.Trim, gBCCASSETFileName)
      SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_INN", tbINN.Text.Trim, gBCCASSETFileName)
      SetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_NAMER_TEXT", tbNameRText.Text.Trim, gBCCASSETFileName)

      MsgBox(Text + " сохранена.", MsgBoxStyle.Information, Text)
      saveFlag_Update_OK = True
    Catch ex As Exception
      MsgError("Ошибка при cохранении настроек имени файла." + vbNewLine + ex.ToString, "Сообщение об ошибке")
    End Try
  End Sub
  ''' <summary>
  ''' Reads entries from index 0 upward and stops at the first empty name, so at most 101 entries
  ''' load. If the flag is empty, the entry is still added, left unchecked, and reading stops.
  ''' </summary>
  Private Sub ReadTunerFileName()
    Dim tmpInt As Integer = 0
    Dim tmp As String = ""

    ChkListBox1.Items.Clear()

    Try
      For tmpInt = 0 To 100
        tmp = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_ITEM_NAME" & tmpInt.ToString.Trim, gBCCASSETFileName)
        If tmp.Trim.Length > 0 Then
          ChkListBox1.Items.Add(tmp.Trim)

          tmp = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_ITEM_CHEKED" & tmpInt.ToString.Trim, gBCCASSETFileName)
          If tmp.Trim.Length > 0 Then
            ' The selection is moved first so the ItemCheck handler enables the matching input for
            ' this entry.
            ChkListBox1.SelectedIndex = tmpInt
            ChkListBox1.SetItemChecked(tmpInt, IIf(tmp.Trim = "1", CheckState.Checked, CheckState.Unchecked))
          Else
            Exit For
          End If
        Else
          Exit For
        End If
      Next tmpInt

      ' Assigning the free texts raises TextChanged, which runs the filter and rebuilds the
      ' preview.
      tbFreeText1.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT1", gBCCASSETFileName)
      tbFreeText2.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT2", gBCCASSETFileName)
      tbFreeText3.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT3", gBCCASSETFileName)

      tbFreeText4.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT4", gBCCASSETFileName)
      tbFreeText5.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT5", gBCCASSETFileName)
      tbFreeText6.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT6", gBCCASSETFileName)
      tbFreeText7.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT7", gBCCASSETFileName)


      tmp = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FORMAT_CURRENT_DATE", gBCCASSETFileName)
      If tmp.Trim.Length > 0 Then
        ' Text that is not a number, or an index outside the combo's items, throws here; the Catch
        ' reports it, and the INN and short-name settings below are not read.
        cmbFormat_CurrentDate.SelectedIndex = Convert.ToInt32(tmp.Trim)
      End If

      tbINN.Text = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_INN", gBCCASSETFileName)

      ' A stored custom short name selects rbtnNameRText; an empty one means the placeholder was
      ' chosen, because tbNameRText_EnabledChanged clears the text when the placeholder is
      ' selected.
      tmp = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_NAMER_TEXT", gBCCASSETFileName)
      If tmp.Trim.Length > 0 Then
        rbtnNameRText.Checked = True
        tbNameRText.Text = tmp.Trim
      Else
        rbtnNameR.Checked = True
      End If


    Catch ex As Exception
      MsgError("Ошибка при чтении настроек имени файла." + vbNewLine + ex.ToString, "Сообщение об ошибке")
    End Try

  End Sub 'ReadTunerFileName

  ''' <summary>
  ''' Checks the Checked entries in list order and stops at the first one whose required text is
  ''' empty, focusing its input and returning False. The date and bracketed identifier entries need
  ''' no text. It returns True only if at least one entry is checked and all the checked entries
  ''' pass.
  ''' </summary>
  Private Function Check() As Boolean
    Check = False

    Dim tmpInt As Integer = 0
    Dim tmpChFlag As Boolean = False
    Dim tmp As String = ""


    'проверяем наличие строки
    Check = False
    For tmpInt = 0 To ChkListBox1.Items.Count - 1
      If ChkListBox1.GetItemCheckState(tmpInt) = CheckState.Checked Then
        tmpChFlag = True
        tmp = ChkListBox1.Items.Item(tmpInt)
        Select Case tmp
          Case "ИНН Клиента Банка"
            If tbINN.Text.Trim.Length = 0 Then
              MsgBox("Укажите текст, отображаемый при отсутствии ИНН Клиента Банка.", MsgBoxStyle.Exclamation, Text)
              tbINN.Focus()
              Exit Function
            End If

          Case "Текущая дата"

          Case "Краткое наименование Клиента Банка"
            ' Custom short-name text is required only when rbtnNameRText is selected; the
            ' placeholder needs none.
            If rbtnNameRText.Checked And tbNameRText.Text.Trim.Length = 0 Then
              MsgBox("Не указан текст для элемента - " + Chr(34) + "Краткое наименование Клиента Банка" + Chr(34), MsgBoxStyle.Exclamation, Text)
              tbNameRText.Focus()
              Exit Function
            End If

          Case "Произвольный текст 1"
            If tbFreeText1.Text.Trim.Length = 0 Then
              MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 1" + Chr(34), MsgBoxStyle.Exclamation, Text)
              tbFreeText1.Focus()
              Exit Function
            End If

          Case "Произвольный текст 2"
            If tbFreeText2.Text.Trim.Length = 0 Then
              MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 2" + Chr(34), MsgBoxStyle.Exclamation, Text)
              tbFreeText2.Focus()
              Exit Function
            End If

          Case "Произвольный текст 3"
            If tbFreeText3.Text.Trim.Length = 0 Then
              MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 3" + Chr(34), MsgBoxStyle.Exclamation, Text)
              tbFreeText3.Focus()
              Exit Function
            End If

          Case "Произвольный текст 4"
            If tbFreeText4.Text.Trim.Length = 0 Then
              MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 4" + Chr(34), MsgBoxStyle.Exclamation, Text)
              tbFreeText4.Focus()
              Exit Function
            End If

          Case "Произвольный текст 5"
            If tbFreeText5.Text.Trim.Length = 0 Then
              MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 5" + Chr(34), MsgBoxStyle.Exclamation, Text)
              tbFreeText5.Focus()
              Exit Function
            End If

          Case "Произвольный текст 6"
            If tbFreeText6.Text.Trim.Length = 0 Then
              MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 6" + Chr(34), MsgBoxStyle.Exclamation, Text)
              tbFreeText6.Focus()
              Exit Function
            End If

          Case "Произвольный текст 7"
            If tbFreeText7.Text.Trim.Length = 0 Then
              MsgBox("Не указан текст для элемента - " + Chr(34) + "Произвольный текст 7" + Chr(34), MsgBoxStyle.Exclamation, Text)
              tbFreeText7.Focus()
              Exit Function
            End If

        End Select
      End If

    Next tmpInt


    If Not tmpChFlag Then
      MsgBox("Не выбраны элементы, входящие в имя файла ВБК.", MsgBoxStyle.Exclamation, Text)
    Else
      Check = True
    End If
  End Function

  Private Sub rbtnNameRText_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnNameRText.CheckedChanged
    tbNameRText.Enabled = rbtnNameRText.Checked
  End Sub

  ''' <summary>
  ''' Disabling the box discards its text, unless EnabledChangedByForm returns True. As a result,
  ''' switching back to the placeholder saves an empty NAMER_TEXT, which ReadTunerFileName reads as
  ''' the placeholder choice.
  ''' </summary>
  Private Sub tbNameRText_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNameRText.EnabledChanged
    If EnabledChangedByForm() Then Exit Sub
    If tbNameRText.Enabled = False Then
      tbNameRText.Text = ""
    End If
  End Sub

  Private Sub tbNameRText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNameRText.TextChanged
    Call FiltrFileName(tbNameRText)
    Call MakeFileName()
  End Sub

  ''' <summary>
  ''' The two radio buttons keep tbNameRText enabled only while custom text is chosen; this handler
  ''' also rebuilds the preview because the short-name fragment changes.
  ''' </summary>
  Private Sub rbtnNameR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnNameR.CheckedChanged
    tbNameRText.Enabled = Not rbtnNameR.Checked
    Call MakeFileName()
  End Sub

  ''' <summary>
  ''' Unchecking the short-name entry disables this radio button, and that in turn disables and
  ''' clears tbNameRText through tbNameRText_EnabledChanged.
  ''' </summary>
  Private Sub rbtnNameRText_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnNameRText.EnabledChanged
    If EnabledChangedByForm() Then Exit Sub
    If rbtnNameRText.Enabled = False Then
      tbNameRText.Enabled = False
    End If
  End Sub


End Class
