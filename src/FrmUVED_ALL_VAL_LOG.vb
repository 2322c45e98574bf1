' Shows a log of generated notifications filtered by resident, a from/to creation date range, a
' user and an action type, and lets the user delete the current row or every row matching the
' filter. Load fills the three filter combos, records the filter with LastVariantFiltr and then
' loads the grid with FillGrid. The filter and clear buttons also reload first and record the
' filter afterwards. Both delete buttons call CompareWithLastVariantFiltr first, so a delete runs
' only while the on-screen filter matches the one the grid was loaded with. DS_Residents is shared
' by every method that maps the resident combo to an ID.
Imports System.Data.SqlClient
Imports BCCAS

Public Class FrmUVED_ALL_VAL_LOG

#Region " "
    ''' <summary>
    ''' Row count from the last FillGrid. GridDoc_CurrentCellChanged reads it to build the "current
    ''' / total" label.
    ''' </summary>
    Dim Items_Count As Integer = 0

    ''' <summary>
    ''' Filter values written by DefParam as SQL literal text, with "NULL" for an unset filter. They
    ''' are concatenated into the delete-all command.
    ''' </summary>
    Dim sRESIDENT_ID As String = ""
    Dim sDATE_MAKE_C As String = ""
    Dim sDATE_MAKE_PO As String = ""
    Dim sUSER As String = ""
    Dim sTypeDoing As String = ""

    ''' <summary>
    ''' The filter as it stood when the grid was last loaded. CompareWithLastVariantFiltr checks the
    ''' current controls against it before any delete.
    ''' </summary>
    Dim memRESIDENT_ID As String = ""
    Dim memDATE_MAKE_C As String = ""
    Dim memDATE_MAKE_PO As String = ""
    Dim memUSER As String = ""
    Dim memTypeDoing As String = ""

    ''' <summary>
    ''' Row i of its first table matches cmbResidents index i + 1, because index 0 of the combo is
    ''' the placeholder for all residents.
    ''' </summary>
    Private DS_Residents As New DataSet
#End Region

  ''' <summary>
  ''' If Read_Residents returns nonzero, the sub exits at once, so the user and type combos stay
  ''' unfilled and no grid is loaded.
  ''' </summary>
  Private Sub FrmUVED_ALL_VAL_LOG_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    cmbResidents.Items.Clear()
    cmbResidents.Items.Add("< все >")

    DS_Residents.Clear()
    If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
      cmbResidents.Items.Clear()
      Exit Sub
    Else
      cmbResidents.SelectedIndex = 0
    End If

    cmbUSER.Items.Clear()
    cmbUSER.Items.Add("< все >")
    ' A nonzero result leaves the user combo empty, with no placeholder. FillGrid and DefParam
    ' then send no user filter.
    If USERSReadForUVED_ALL_VAL_LOG(cmbUSER) = 0 Then
      cmbUSER.SelectedIndex = 0
    Else
      cmbUSER.Items.Clear()
    End If

    cmbTypeDoing.Items.Clear()
    ' The empty item at index 0 means no type filter. Indices 1 and 2 become type codes 1 and 2 in
    ' FillGrid and DefParam, so the order of these items matters.
    cmbTypeDoing.Items.Add("")
    cmbTypeDoing.Items.Add("ПЕЧАТЬ НА ПРИНТЕР")
    cmbTypeDoing.Items.Add("ЗАПИСЬ В ФАЙЛ")
    cmbTypeDoing.SelectedIndex = 0

    ' The filter is recorded before the first load, so the delete buttons accept the untouched
    ' default filter straight away.
    LastVariantFiltr()
    FillGrid(False)

    SetLabelsBold(Me)
  End Sub

#Region " Procedures - FillGrid - "
  ''' <summary>
  ''' Reads the filter controls, calls the select procedure with typed parameters, binds the result
  ''' to GridDoc and updates the labels and delete buttons. pFlagShowMsg only decides whether an
  ''' empty result shows the "nothing found" message.
  ''' </summary>
  Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
    Dim lRESIDENT_ID As Integer
    Dim lTYPE_DOING As Short

    LbCount.Text = ""
    LbNAMER.Text = ""
    Items_Count = 0

    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
    lRESIDENT_ID = 0
    lTYPE_DOING = 0

    ' Because of the placeholder, the combo index is one ahead of the table row. For example,
    ' SelectedIndex 3 reads row 2 of DS_Residents.
    If cmbResidents.SelectedIndex > 0 Then
      lRESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))
    End If
    Select Case cmbTypeDoing.SelectedIndex
      Case 1
        lTYPE_DOING = 1
      Case 2
        lTYPE_DOING = 2
      Case Else
        lTYPE_DOING = 0
    End Select

    Try

      Dim lCommand As SqlCommand
      lCommand = Current.Sql.NewSqlCommand("dbo.UVED_ALL_VAL_LOG_SELECT ", CommandType.StoredProcedure)

      With lCommand.Parameters
        .AddWithValue("@BANK_ID", Current.Bank.ID)
        ' A zero resident ID, meaning "all", is sent as DBNull, as is an empty date box or type 0.
        .AddWithValue("@RESIDENT_ID", IIf(lRESIDENT_ID > 0, lRESIDENT_ID, System.Convert.DBNull.Value))
        .AddWithValue("@DATE_MAKE_BEG", If(tbDATE_MAKE_C.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString( _
            tbDATE_MAKE_C.Text.Trim, "dd.MM.yyyy"), System.Convert.DBNull.Value))
        ' The upper bound sent is the day after the entered "to" date. DefParam applies the same
        ' one-day shift, so delete-all uses the same bounds the grid was loaded with.
        .AddWithValue("@DATE_MAKE_END", If(tbDATE_MAKE_PO.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1), "dd.MM.yyyy"), System.Convert.DBNull.Value))
        .AddWithValue("@TYPE", IIf(lTYPE_DOING > 0, lTYPE_DOING, System.Convert.DBNull.Value))
        ' A user name is sent only when a real list entry is chosen. Index 0, the placeholder,
        ' sends DBNull.
        .AddWithValue("@UID_NAME", IIf(cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0, cmbUSER.Text.Trim, System.Convert.DBNull.Value))
      End With

      Dim lResults As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(lCommand)
      ' A nonzero status shows the error and leaves the grid as it was. The Exit Sub still runs
      ' the Finally block, which restores the cursor.
      If lResults.Status <> 0 Then
        BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", lResults.Error, Me.Text)
        Exit Sub
      End If

      GridDoc.UpdateDataSource(lResults.DT)

      Items_Count = GridDoc.RowCount
      ' Shows "current / total" with 1-based numbering. An empty result shows "0 / 0".
      LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString

      LbNAMER.Text = ""
      If Items_Count > 0 Then
        LbNAMER.Text = IIf(Items_Count = 0, "", IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
      End If

      ' Delete is enabled only when rows exist. The audit check below then disables both buttons
      ' whatever the row count.
      If Items_Count > 0 Then
        BtnDel.Enabled = True
        BtnDelAll.Enabled = True
      Else
        BtnDel.Enabled = False
        BtnDelAll.Enabled = False

        If pFlagShowMsg = True Then
          MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Text)
        End If
      End If

      If BCCAS.Current.User.IsAUDIT = True Then
        BtnDel.Enabled = False
        BtnDelAll.Enabled = False
      End If

    Catch ex As Exception
      MsgError("Ошибка чтения информации из таблицы UVED_ALL_VAL_LOG." + vbNewLine + ex.ToString, Me.Text)
    Finally
      ' Runs on every exit path, including the early Exit Sub, and resets the wait cursor set at
      ' the start.
      gConString.Close()
      System.Windows.Forms.Cursor.Current = Cursors.Default
    End Try

  End Sub

  ''' <summary>
  ''' Turns the filter controls into SQL literal text for BtnDelAll_Click, which must call this
  ''' before building its command. The end date gets the same one-day shift as in FillGrid. The user
  ''' name is wrapped in single quotes, and every unset value becomes the text NULL.
  ''' </summary>
  Public Sub DefParam()
    'считываем параметры
    If cmbResidents.SelectedIndex > 0 Then
      sRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
    Else
      sRESIDENT_ID = "NULL"
    End If
    If tbDATE_MAKE_C.Text.Trim.Length > 0 Then
      sDATE_MAKE_C = FormatDateForSQL(tbDATE_MAKE_C.Text.Trim)
    Else
      sDATE_MAKE_C = "NULL"
    End If
    If tbDATE_MAKE_PO.Text.Trim.Length > 0 Then
      sDATE_MAKE_PO = FormatDateForSQL(DDdotMMdotYYYY_Plus_N_Day(tbDATE_MAKE_PO.Text.Trim, 1))
    Else
      sDATE_MAKE_PO = "NULL"
    End If
    If cmbUSER.SelectedIndex > 0 And cmbUSER.Text.Trim.Length > 0 Then
      sUSER = "'" + cmbUSER.Text.Trim + "'"
    Else
      sUSER = "NULL"
    End If
    Select Case cmbTypeDoing.SelectedIndex
      Case 1
        sTypeDoing = "1"
      Case 2
        sTypeDoing = "2"
      Case Else
        sTypeDoing = "NULL"
    End Select
  End Sub
#End Region


#Region " BtnDel, BtnDelAll, LastVariantFiltr, CompareWithLastVariantFiltr "
  ''' <summary>
  ''' Deletes the grid's current row by its UVED_ID through the delete procedure, after the filter
  ''' check and a Yes answer.
  ''' </summary>
  Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
    Dim ds As New DataSet
    Dim TypeRes As Integer

    If CompareWithLastVariantFiltr() = False Then Exit Sub

    If BCCAS.Message.Question("Вы действительно хотите удалить текущую строку из Журнала формирования уведомлений о поступлениях иностранной валюты ?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then

      Try

        Dim da As New SqlDataAdapter("EXECUTE [dbo].[UVED_ALL_VAL_LOG_DELETE] " _
          & " @BANK_ID      = " + gBANK_ID.ToString + "," _
          & " @UVED_ID      = @pUVED_ID," _
          & " @RC              = 0" _
          , gConString)
        da.SelectCommand.Parameters.AddWithValue("@pUVED_ID", GridDoc.CurrentRow.Cells("UVED_ID").FormattedValue.ToString)

        ds.Clear()
        da.SelectCommand.CommandTimeout = gCommandTimeout
        da.Fill(ds)

        ' RC is read from the first row of the first result table. 0 reloads the grid and
        ' confirms, 10 shows an error, and any other value shows nothing.
        TypeRes = Convert.ToInt32(ds.Tables(0).Rows(0).Item("RC"))
        Select Case TypeRes
          Case 0
            FillGrid(False)
            MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
          Case 10
            MsgError("Ошибка при удалении информации.", Me.Text)
        End Select

      Catch ex As Exception
        MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о поступлениях иностранной валюты." + vbCrLf + ex.ToString, Me.Text)
      Finally
        gConString.Close()
      End Try
    End If

  End Sub

  ''' <summary>
  ''' Deletes every row matching the current filter. The filter values come from DefParam and the
  ''' same procedure is called as for a single row, but without a UVED_ID.
  ''' </summary>
  Private Sub BtnDelAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelAll.Click
    Dim ds As New DataSet
    Dim TypeRes As Integer

    If CompareWithLastVariantFiltr() = False Then Exit Sub

    If BCCAS.Message.Question("Вы действительно хотите удалить все строки?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then

      Try
        DefParam()

        Dim da As New SqlDataAdapter("EXECUTE [dbo].[UVED_ALL_VAL_LOG_DELETE] " _
          & " @BANK_ID         =  " + gBANK_ID.ToString + "," _
          & " @RESIDENT_ID     =  " + sRESIDENT_ID + "," _
          & " @DATE_MAKE_BEG   =  " + sDATE_MAKE_C + "," _
          & " @DATE_MAKE_END   =  " + sDATE_MAKE_PO + "," _
          & " @TYPE            =  " + sTypeDoing + "," _
          & " @UID_NAME        =  @pUID_NAME," _
          & " @RC              = 0" _
          , gConString)
        ' sUSER is used here only to test whether a user filter is set. The name itself goes in as
        ' a parameter, taken from the combo text.
        da.SelectCommand.Parameters.AddWithValue("@pUID_NAME", IIf(sUSER = "NULL", System.Convert.DBNull, cmbUSER.Text.Trim))

        ds.Clear()
        da.SelectCommand.CommandTimeout = gCommandTimeout
        da.Fill(ds)

        TypeRes = Convert.ToInt32(ds.Tables(0).Rows(0).Item("RC"))

        Select Case (TypeRes)
          Case 0
            FillGrid(False)
            MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
          Case 10
            MsgError("Ошибка при удалении информации.", Me.Text)
        End Select

      Catch ex As Exception
        MsgError("Ошибка при удалении информации из Журнала формирования уведомлений о поступлениях иностранной валюты." + vbCrLf + ex.ToString, Me.Text)
      Finally
        gConString.Close()
      End Try
    End If
  End Sub

  ''' <summary>
  ''' Records the filter as trimmed text. The resident is stored as its ID rather than the combo
  ''' text, and "" when the placeholder is selected.
  ''' </summary>
  Private Sub LastVariantFiltr()
    If cmbResidents.SelectedIndex > 0 Then
      memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim
    Else
      memRESIDENT_ID = ""
    End If
    memDATE_MAKE_C = tbDATE_MAKE_C.Text.Trim
    memDATE_MAKE_PO = tbDATE_MAKE_PO.Text.Trim
    memUSER = cmbUSER.Text.Trim
    memTypeDoing = cmbTypeDoing.Text.Trim
  End Sub

  ''' <summary>
  ''' Returns True only when every filter control still matches the recorded values. Fields are
  ''' checked in a fixed order: resident, from date, to date, user, then type. At the first mismatch
  ''' it beeps, shows the warning, focuses that control and returns False. For example, if a date
  ''' was typed into the empty from-date box without pressing filter, the check stops there and
  ''' focuses that box.
  ''' </summary>
  Private Function CompareWithLastVariantFiltr() As Boolean
    CompareWithLastVariantFiltr = True

    If cmbResidents.SelectedIndex > 0 Then
      If memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim Then
      Else
        Beep()
        MsgBox("Условия отбора информации были изменены." + vbNewLine + _
            "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
        cmbResidents.Focus()
        CompareWithLastVariantFiltr = False
        Exit Function
      End If
    Else
      If memRESIDENT_ID = "" Then
      Else
        Beep()
        MsgBox("Условия отбора информации были изменены." + vbNewLine + _
            "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
        cmbResidents.Focus()
        CompareWithLastVariantFiltr = False
        Exit Function
      End If
    End If
    ' The date, user and type checks form one ElseIf chain, so only the first changed field is
    ' reported and focused.
    If memDATE_MAKE_C <> tbDATE_MAKE_C.Text.Trim Then
      Beep()
      MsgBox("Условия отбора информации были изменены." + vbNewLine + _
          "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
      tbDATE_MAKE_C.Focus()
      CompareWithLastVariantFiltr = False
    ElseIf memDATE_MAKE_PO <> tbDATE_MAKE_PO.Text.Trim Then
      Beep()
      MsgBox("Условия отбора информации были изменены." + vbNewLine + _
          "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
      tbDATE_MAKE_PO.Focus()
      CompareWithLastVariantFiltr = False
    ElseIf memUSER <> cmbUSER.Text.Trim Then
      Beep()
      MsgBox("Условия отбора информации были изменены." + vbNewLine + _
          "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
      cmbUSER.Focus()
      CompareWithLastVariantFiltr = False
    ElseIf memTypeDoing <> cmbTypeDoing.Text.Trim Then
      Beep()
      MsgBox("Условия отбора информации были изменены." + vbNewLine + _
          "Необходимо принять или очистить новые условия отбора информации.", MsgBoxStyle.Exclamation, Me.Text)
      cmbTypeDoing.Focus()
      CompareWithLastVariantFiltr = False
    End If
  End Function
#End Region

#Region " Validation of data. "

  ''' <summary>
  ''' The filter is recorded only after a load that passed Check. A rejected date range leaves the
  ''' earlier recorded filter in place.
  ''' </summary>
  Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
    If Check() = True Then
      FillGrid(True)
      LastVariantFiltr()
    End If
  End Sub

  ''' <summary>
  ''' Rejects the range only when both dates are filled and the from value is greater than the to
  ''' value, comparing the results of FormatDateForEqual. If either box is empty, Check returns
  ''' True.
  ''' </summary>
  Private Function Check() As Boolean
    ' сравниваем даты (некорректный диапазон)
    If tbDATE_MAKE_C.Text.Trim.Length > 0 And tbDATE_MAKE_PO.Text.Trim.Length > 0 Then
      If FormatDateForEqual(tbDATE_MAKE_C.Text) > FormatDateForEqual(tbDATE_MAKE_PO.Text) Then
        Beep()
        MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
        tbDATE_MAKE_C.Focus()
        Return False
      End If
    End If

    Return True
  End Function

#End Region

#Region " Some text."
  ''' <summary>
  ''' The Enter key moves focus in a cycle: resident, from date, to date, user, type, and back to
  ''' resident.
  ''' </summary>
  Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDATE_MAKE_C.Focus()
        End If
    End Sub

  Private Sub cmbTypeDoing_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTypeDoing.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

  Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
    FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
  End Sub

#End Region

  Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
    Me.Close()
  End Sub

  ''' <summary>
  ''' Marks carriage-return key presses that reach the form as handled. Focus moves are done by the
  ''' KeyDown handlers instead.
  ''' </summary>
  Private Sub FrmUVED_VAL_LOG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
    If e.KeyChar = vbCr Then
      e.Handled = True
    End If
  End Sub

  Private Sub tbDATE_make_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_C.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      tbDATE_MAKE_PO.Focus()
    End If
  End Sub

  Private Sub tbDATE_make_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.LostFocus
    ' Leaving the box formats the typed date, while TextChanged filters the characters as they are
    ' typed.
    FormatInputDate(tbDATE_MAKE_C, True)
  End Sub

  Private Sub tbDATE_make_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_C.TextChanged
    FiltrInputDate(tbDATE_MAKE_C)
  End Sub

  Private Sub tbDATE_make_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_MAKE_PO.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      cmbUSER.Focus()
    End If
  End Sub

  Private Sub tbDATE_make_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_PO.LostFocus
    FormatInputDate(tbDATE_MAKE_PO, True)
  End Sub

  Private Sub tbDATE_make_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_MAKE_PO.TextChanged
    FiltrInputDate(tbDATE_MAKE_PO)
  End Sub

  Private Sub cmbUSER_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbUSER.KeyDown
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      cmbTypeDoing.Focus()
    End If
  End Sub

  ''' <summary>
  ''' Selects the list entry whose text exactly matches what was typed. With no match,
  ''' FindStringExact returns -1, which clears the selection, and the Validated handler then warns.
  ''' </summary>
  Private Sub cmbUSER_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.LostFocus
    If cmbUSER.Text.Trim.Length > 0 Then
      cmbUSER.SelectedIndex = cmbUSER.FindStringExact(cmbUSER.Text.Trim)
    End If
  End Sub

  ''' <summary>
  ''' Warns and returns focus when typed text matches no list entry. An empty box is accepted as "no
  ''' user filter".
  ''' </summary>
  Private Sub cmbUSER_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbUSER.Validated
    If cmbUSER.Text.Trim.Length > 0 Then
      If cmbUSER.FindStringExact(cmbUSER.Text.Trim) < 0 Then
        Beep()
        MsgBox("Данный пользователь отсутствует в списке.", MsgBoxStyle.Exclamation, Me.Text)
        cmbUSER.Focus()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Resets every filter to its "all" state, reloads the grid with the empty-result message on, and
  ''' records the cleared filter.
  ''' </summary>
  Private Sub BtnClearAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearAll.Click
    If cmbResidents.Items.Count > 0 Then
      cmbResidents.SelectedIndex = 0
    End If

    tbDATE_MAKE_C.Text = ""
    tbDATE_MAKE_PO.Text = ""
    If cmbUSER.Items.Count > 0 Then
      cmbUSER.SelectedIndex = 0
    End If
    cmbTypeDoing.SelectedIndex = 0

    FillGrid(True)
    LastVariantFiltr()
  End Sub
  
  ''' <summary>
  ''' Opens the calendar dialog with the current text. If the dialog returns an empty date, the
  ''' existing text is kept.
  ''' </summary>
  Private Sub btnMonth_DATE_MAKE_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_C.Click
    Dim dsp As FrmMonth = New FrmMonth(tbDATE_MAKE_C.Text.Trim, False)
    dsp.ShowDialog()
    tbDATE_MAKE_C.Text = IIf(dsp.sDate.Trim.Length > 0, dsp.sDate.Trim, tbDATE_MAKE_C.Text)
  End Sub

  Private Sub btnMonth_DATE_MAKE_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_MAKE_PO.Click
    Dim dsp As FrmMonth = New FrmMonth(tbDATE_MAKE_PO.Text.Trim, False)
    dsp.ShowDialog()
    tbDATE_MAKE_PO.Text = IIf(dsp.sDate.Trim.Length > 0, dsp.sDate.Trim, tbDATE_MAKE_PO.Text)
  End Sub

  ''' <summary>
  ''' Keeps the position label and NAMER label in step with grid navigation, using Items_Count from
  ''' the last load. It exits when the grid has no current row.
  ''' </summary>
  Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
    If GridDoc.CurrentRow Is Nothing = True Then Exit Sub
    LbCount.Text = IIf(Items_Count = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & Items_Count.ToString
    LbNAMER.Text = IIf(Items_Count = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString)
  End Sub

End Class
