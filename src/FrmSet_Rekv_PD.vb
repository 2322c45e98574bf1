''' <summary>
''' Lets a user pick one of five PD attributes, filter a list of PD rows by client, УК (ПС) and
''' document date range, choose rows in gridPD, and then fill or clear that attribute on each chosen
''' row through a per-attribute stored procedure. FillGrid loads the list through one of four
''' FillListPD_ routines and records the filter it used in the Old_ fields via SaveParam.
''' btnRun_Click compares the current controls against that record through ChangeFilter and refuses
''' to run until they match. Every database routine opens and closes the shared gConString itself,
''' so they must run one after another, never nested.
''' </summary>
Public Class FrmSet_Rekv_PD

   ''' <summary>
   ''' Rows behind cmbResidents. Row N-1 matches combo item N because item 0 is the "&lt; все &gt;"
   ''' entry added in Load, so every lookup subtracts one from SelectedIndex.
   ''' </summary>
   Private DS_Residents As New DataSet
   ''' <summary>
   ''' Rows behind cmbPS, refilled by FillPS for the chosen client and indexed with the same
   ''' minus-one offset past the "&lt; все &gt;" item.
   ''' </summary>
   Private DS_PS As New DataSet
   ''' <summary>
   ''' Filter snapshot taken by SaveParam each time FillGrid fills the grid, where an empty string
   ''' means no restriction. ChangeFilter compares these five fields with the controls, so a bulk
   ''' run only touches rows chosen under the filter currently shown.
   ''' </summary>
   Private Old_RESIDENT_ID As String = ""
   Private Old_PS_ID As String = ""
   Private Old_D_DOC_C As String = ""
   Private Old_D_DOC_PO As String = ""
   ''' <summary>
   ''' Holds "*" when the grid was last filled with the no-date box checked, and an empty string
   ''' otherwise.
   ''' </summary>
   Private Old_chkNoDate As String = ""

   ''' <summary>
   ''' Sets up the attribute, client and action lists in that order. The attribute index chosen here
   ''' (0 to 4) is the number every Select Case in FillGrid and btnRun_Click switches on, so
   ''' reordering or inserting items in cmbREKV would send rows to the wrong stored procedure.
   ''' </summary>
   Private Sub FrmSetD_PRED_STAT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

      ' Audit users can still view and filter the list, but they cannot start a bulk update.
      If BCCAS.Current.User.IsAUDIT Then
         btnRun.Enabled = False
      End If

      cmbREKV.Items.Add("Дата представления статистической формы учёта перемещения товаров")
      cmbREKV.Items.Add("Дата представления в налоговый орган заявления о ввозе товаров")
      cmbREKV.Items.Add("Дата уплаты косвенных налогов")
      cmbREKV.Items.Add("Дата документа-основания корректировки ПД")
      cmbREKV.Items.Add("Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК")
      ' Setting the index raises SelectedIndexChanged, so the grid is first filled here, before
      ' the client list below is loaded; with no client or УК selected, FillGrid sends both
      ' filters as empty.
      cmbREKV.SelectedIndex = 0

      'Клиент
      With cmbResidents
         .Items.Clear()
         .Items.Add("< все >")
      End With
      DS_Residents.Clear()
      ' A nonzero result from Read_Residents stops the load with an empty client list, so the
      ' action list and SetLabelsBold are skipped as well.
      If Read_Residents(cmbResidents, DS_Residents, True, -1) <> 0 Then
         cmbResidents.Items.Clear()
         Exit Sub
      End If
      ' When this changes the selection, the SelectedIndexChanged handler runs FillPS, which
      ' leaves cmbPS holding only its own "< все >" entry.
      cmbResidents.SelectedIndex = 0

      'Действие
      cmbDo.Items.Clear()
      cmbDo.Items.Add("Заполнить")
      cmbDo.Items.Add("Удалить")
      ' When this changes the selection, cmbDo's handler runs Def_Enabled_tbValue, enabling
      ' tbValue because attribute 0 is a date.
      cmbDo.SelectedIndex = 0

      SetLabelsBold(Me)
   End Sub

   ''' <summary>
   ''' Changing the attribute resets tbValue's availability (disabled for the flag at index 4) and
   ''' reloads the grid at once. The reload also refreshes the saved filter, so ChangeFilter never
   ''' reports an attribute change.
   ''' </summary>
   Private Sub cmbREKV_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbREKV.SelectedIndexChanged
      Def_Enabled_tbValue()
      FillGrid(cmbREKV.SelectedIndex)
   End Sub

   ''' <summary>
   ''' Picking a client only rebuilds the УК list. The grid is not reloaded until btnFiltr is
   ''' pressed, and ChangeFilter detects that gap.
   ''' </summary>
   Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
      FillPS()
   End Sub

   ''' <summary>
   ''' Rebuilds cmbPS for the selected client. For "&lt; все &gt;" the list holds only its own "&lt;
   ''' все &gt;" item. For a client it gets "&lt; все &gt;" plus that client's entries from
   ''' Read_PS_For_Otchet_DS, or is left empty if that read returns nonzero.
   ''' </summary>
   Private Sub FillPS()
      If cmbResidents.SelectedIndex > 0 Then
         cmbPS.Items.Clear()
         cmbPS.Items.Add("< все >")
         cmbPS.SelectedIndex = 0
         ' A client row whose RESIDENT_ID is not positive leaves cmbPS with no items at all. The
         ' method then returns before btnFindPS is updated, so the button keeps its previous
         ' state.
         If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then
            If Read_PS_For_Otchet_DS(cmbPS, DS_PS, DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) = 0 Then
               cmbPS.SelectedIndex = 0
            Else
               cmbPS.Items.Clear()
            End If
         Else
            cmbPS.Items.Clear()
            Exit Sub
         End If
      Else
         cmbPS.Items.Clear()
         cmbPS.Items.Add("< все >")
         cmbPS.SelectedIndex = 0
      End If
      ' The search button is only useful when there is something besides "< все >". For example,
      ' two items ("< все >" plus one УК) enable it, and one item disables it.
      If cmbPS.Items.Count > 1 Then
         btnFindPS.Enabled = True
      Else
         btnFindPS.Enabled = False
      End If
   End Sub

   ''' <summary>
   ''' REKV is the cmbREKV index. Filter values are taken from the controls as they are now, the
   ''' matching list routine fills ds, the grid shows its first table, and an optional filter hides
   ''' rows whose target column already has a value. SaveParam runs last, so the Old_ snapshot
   ''' matches the controls used for this call.
   ''' </summary>
   Private Sub FillGrid(ByVal REKV As Integer)
      Dim pRESIDENT_ID As String = ""
      Dim pPS_ID As String = ""
      Dim pD_DOC_C As String = ""
      Dim pD_DOC_PO As String = ""

      ' Empty strings here become DBNull in the list routines. Otherwise the ids come from the
      ' data set rows behind the combos, one position below the selected index.
      If cmbResidents.SelectedIndex > 0 Then pRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString()
      If cmbPS.SelectedIndex > 0 Then pPS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID").ToString()
      If tbD_DOC_C.Text.Trim().Length > 0 Then pD_DOC_C = tbD_DOC_C.Text.Trim()
      If tbD_DOC_PO.Text.Trim().Length > 0 Then pD_DOC_PO = tbD_DOC_PO.Text.Trim()

      Dim ds As DataSet = Nothing
      Select Case REKV
         Case 0  'Дата представления статистической формы учёта перемещения товаров
            grbGrid.Text = "Список ПД по кодам 02_3 и 02_4*"
            FillListPD_STAT_FORM(pRESIDENT_ID, pPS_ID, ds, pD_DOC_C, pD_DOC_PO)

         ' Both tax dates share one list; they differ only in which column the no-date filter
         ' below tests.
         Case 1, 2 'Дата представления в налоговый орган заявления о ввозе товаров, Даты уплаты косвенных налогов 
            grbGrid.Text = "Список ПД с кодом 02_4 по внешнеторговым УК ( ПС )/Контрактам (ввоз товаров с территорий Республики Казахстан, Республики Армения, Киргизской Республики)*"
            FillListPD_168T(pRESIDENT_ID, pPS_ID, ds, pD_DOC_C, pD_DOC_PO)

         Case 3     'Дата документа-основания корректировки ПД
            grbGrid.Text = "Список ПД с признаком корректировки*"
            FillListPD_KOR(pRESIDENT_ID, pPS_ID, ds, pD_DOC_C, pD_DOC_PO)

         Case 4
            grbGrid.Text = "Список ПД (снятие признака у ПД с предварительным декларированием товаров и/или с заполненной графой 12 в разделе III ВБК невозможно)*"
            FillListPD_PR_NOT_CALC(pRESIDENT_ID, pPS_ID, ds, pD_DOC_C, pD_DOC_PO)

         Case Else
            grbGrid.Text = ""
            MsgBox("Нет обработки для реквизита " & cmbREKV.Text, MsgBoxStyle.Information, "TunerFormForREKV")
      End Select

      ' ds stays Nothing when the index has no case or the list routine caught an error, and the
      ' grid is then not given a new source.
      If Not (ds Is Nothing) Then
         gridPD.UpdateDataSource(ds.Tables(0))
      End If

      ' With the box checked, only rows whose chosen column is NULL stay visible, so a run can
      ' target just the PDs still missing the value. Unchecking clears the filter with an empty
      ' expression.
      If chkNoDate.Checked = True Then
         Select Case REKV
            Case 0 'Дата представления статистической формы учёта перемещения товаров
               gridPD.SetFilter("D_PRED_STAT IS NULL")
            Case 1 'Дата представления в налоговый орган заявления о ввозе товаров
               gridPD.SetFilter("D_PRED_TAX IS NULL")
            Case 2    'Даты уплаты косвенных налогов
               gridPD.SetFilter("D_TAX IS NULL")
            Case 3     'Дата документа-основания корректировки ПД
               gridPD.SetFilter("D_IZM_FOR_KOR IS NULL")
            Case 4
               gridPD.SetFilter("PR_NOT_CALC IS NULL")
            Case Else
               grbGrid.Text = ""
               MsgBox("Нет обработки для реквизита " & cmbREKV.Text, MsgBoxStyle.Information, "TunerFormForREKV")
         End Select
      Else
         gridPD.SetFilter("")
      End If

      ' Recording the filter here is what makes ChangeFilter return False right after a refill.
      SaveParam()

   End Sub

   ''' <summary>
   ''' Reads candidate PDs for the flag through PD_SELECT_FOR_SET_PR_NOT_CALC. DS_PD is assigned
   ''' only after Fill succeeds, so on any exception the caller's variable keeps its old value
   ''' (Nothing in FillGrid) and the error is shown rather than thrown. The four FillListPD_
   ''' routines differ only in the procedure name.
   ''' </summary>
   Private Sub FillListPD_PR_NOT_CALC(ByVal pRESIDENT_ID As String, ByVal pPS_ID As String, ByRef DS_PD As DataSet, ByVal pD_DOC_C As String, ByVal pD_DOC_PO As String)
      Dim DS_SPR As New DataSet
      Try
         gConString.Open()
         Dim sql As SqlClient.SqlDataAdapter
         ' The EXECUTE text names each procedure parameter and binds it to an ADO.NET parameter of
         ' the same name, so values travel as parameters rather than being spliced into the SQL.
         sql = New SqlClient.SqlDataAdapter("EXECUTE PD_SELECT_FOR_SET_PR_NOT_CALC " & _
                                 "        @BANK_ID        = @BANK_ID, " & _
                                 "        @RESIDENT_ID    = @RESIDENT_ID, " & _
                                 "        @PS_ID          = @PS_ID, " & _
                                 "        @D_DOC_BEG      = @D_DOC_BEG, " & _
                                 "        @D_DOC_END      = @D_DOC_END" _
                                 , gConString)
         sql.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
         ' A blank client or УК id is sent as DBNull; otherwise the id text is passed as a string
         ' without conversion.
         sql.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", If(pRESIDENT_ID.Trim().Length = 0, CObj(DBNull.Value), pRESIDENT_ID))
         sql.SelectCommand.Parameters.AddWithValue("@PS_ID", If(pPS_ID.Trim().Length = 0, CObj(DBNull.Value), pPS_ID))
         ' Date bounds are sent as DBNull when blank. Otherwise the trimmed text goes through
         ' Convert_DDdotMMdotYYYY_To_Date, and any exception it raises lands in the Catch below.
         sql.SelectCommand.Parameters.AddWithValue("@D_DOC_BEG", If(pD_DOC_C.Trim().Length = 0, CObj(DBNull.Value), Convert_DDdotMMdotYYYY_To_Date(pD_DOC_C.Trim())))
         sql.SelectCommand.Parameters.AddWithValue("@D_DOC_END", If(pD_DOC_PO.Trim().Length = 0, CObj(DBNull.Value), Convert_DDdotMMdotYYYY_To_Date(pD_DOC_PO.Trim())))
         sql.SelectCommand.CommandTimeout = gCommandTimeout
         sql.Fill(DS_SPR)
         DS_PD = DS_SPR
      Catch ex As Exception
         MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & vbNewLine & ex.ToString(), "Сообщение об ошибке")
      Finally
         ' Closing in Finally returns gConString to the closed state on both paths. The next
         ' routine needs that, because it calls Open on the same connection object and ADO.NET
         ' refuses to open a connection that is already open.
         gConString.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Same read as FillListPD_PR_NOT_CALC, through PD_SELECT_FOR_SET_D_IZM_FOR_KOR, and used for
   ''' attribute index 3.
   ''' </summary>
   Private Sub FillListPD_KOR(ByVal pRESIDENT_ID As String, ByVal pPS_ID As String, ByRef DS_PD As DataSet, ByVal pD_DOC_C As String, ByVal pD_DOC_PO As String)
      Dim DS_SPR As New DataSet
      Try
         gConString.Open()
         Dim sql As SqlClient.SqlDataAdapter
         sql = New SqlClient.SqlDataAdapter("EXECUTE PD_SELECT_FOR_SET_D_IZM_FOR_KOR " & _
                                 "        @BANK_ID        = @BANK_ID, " & _
                                 "        @RESIDENT_ID    = @RESIDENT_ID, " & _
                                 "        @PS_ID          = @PS_ID, " & _
                                 "        @D_DOC_BEG      = @D_DOC_BEG, " & _
                                 "        @D_DOC_END      = @D_DOC_END" _
                                 , gConString)
         sql.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
         sql.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", If(pRESIDENT_ID.Trim().Length = 0, CObj(DBNull.Value), pRESIDENT_ID))
         sql.SelectCommand.Parameters.AddWithValue("@PS_ID", If(pPS_ID.Trim().Length = 0, CObj(DBNull.Value), pPS_ID))
         sql.SelectCommand.Parameters.AddWithValue("@D_DOC_BEG", If(pD_DOC_C.Trim().Length = 0, CObj(DBNull.Value), Convert_DDdotMMdotYYYY_To_Date(pD_DOC_C.Trim())))
         sql.SelectCommand.Parameters.AddWithValue("@D_DOC_END", If(pD_DOC_PO.Trim().Length = 0, CObj(DBNull.Value), Convert_DDdotMMdotYYYY_To_Date(pD_DOC_PO.Trim())))
         sql.SelectCommand.CommandTimeout = gCommandTimeout
         sql.Fill(DS_SPR)
         DS_PD = DS_SPR
      Catch ex As Exception
         MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & vbNewLine & ex.ToString(), "Сообщение об ошибке")
      Finally
         gConString.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Same read as the other list routines, through PD_SELECT_FOR_SET_D_PRED_STAT, and used for
   ''' attribute index 0.
   ''' </summary>
   Private Sub FillListPD_STAT_FORM(ByVal pRESIDENT_ID As String, ByVal pPS_ID As String, ByRef DS_PD As DataSet, ByVal pD_DOC_C As String, ByVal pD_DOC_PO As String)
      Dim DS_SPR As New DataSet
      Try
         gConString.Open()
         Dim sql As SqlClient.SqlDataAdapter
         sql = New SqlClient.SqlDataAdapter("EXECUTE PD_SELECT_FOR_SET_D_PRED_STAT " & _
                                 "        @BANK_ID        = @BANK_ID, " & _
                                 "        @RESIDENT_ID    = @RESIDENT_ID, " & _
                                 "        @PS_ID          = @PS_ID, " & _
                                 "        @D_DOC_BEG      = @D_DOC_BEG, " & _
                                 "        @D_DOC_END      = @D_DOC_END" _
                                 , gConString)
         sql.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
         sql.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", If(pRESIDENT_ID.Trim().Length = 0, CObj(DBNull.Value), pRESIDENT_ID))
         sql.SelectCommand.Parameters.AddWithValue("@PS_ID", If(pPS_ID.Trim().Length = 0, CObj(DBNull.Value), pPS_ID))
         sql.SelectCommand.Parameters.AddWithValue("@D_DOC_BEG", If(pD_DOC_C.Trim().Length = 0, CObj(DBNull.Value), Convert_DDdotMMdotYYYY_To_Date(pD_DOC_C.Trim())))
         sql.SelectCommand.Parameters.AddWithValue("@D_DOC_END", If(pD_DOC_PO.Trim().Length = 0, CObj(DBNull.Value), Convert_DDdotMMdotYYYY_To_Date(pD_DOC_PO.Trim())))
         sql.SelectCommand.CommandTimeout = gCommandTimeout
         sql.Fill(DS_SPR)
         DS_PD = DS_SPR
      Catch ex As Exception
         MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & vbNewLine & ex.ToString(), "Сообщение об ошибке")
      Finally
         gConString.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Same read as the other list routines, through PD_SELECT_FOR_SET_168T, and it serves both
   ''' attribute indexes 1 and 2.
   ''' </summary>
   Private Sub FillListPD_168T(ByVal pRESIDENT_ID As String, ByVal pPS_ID As String, ByRef DS_PD As DataSet, ByVal pD_DOC_C As String, ByVal pD_DOC_PO As String)
      Dim DS_SPR As New DataSet
      Try
         gConString.Open()
         Dim sql As SqlClient.SqlDataAdapter
         sql = New SqlClient.SqlDataAdapter("EXECUTE PD_SELECT_FOR_SET_168T " & _
                                 "        @BANK_ID        = @BANK_ID, " & _
                                 "        @RESIDENT_ID    = @RESIDENT_ID, " & _
                                 "        @PS_ID          = @PS_ID, " & _
                                 "        @D_DOC_BEG      = @D_DOC_BEG, " & _
                                 "        @D_DOC_END      = @D_DOC_END" _
                                 , gConString)
         sql.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
         sql.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", If(pRESIDENT_ID.Trim().Length = 0, CObj(DBNull.Value), pRESIDENT_ID))
         sql.SelectCommand.Parameters.AddWithValue("@PS_ID", If(pPS_ID.Trim().Length = 0, CObj(DBNull.Value), pPS_ID))
         sql.SelectCommand.Parameters.AddWithValue("@D_DOC_BEG", If(pD_DOC_C.Trim().Length = 0, CObj(DBNull.Value), Convert_DDdotMMdotYYYY_To_Date(pD_DOC_C.Trim())))
         sql.SelectCommand.Parameters.AddWithValue("@D_DOC_END", If(pD_DOC_PO.Trim().Length = 0, CObj(DBNull.Value), Convert_DDdotMMdotYYYY_To_Date(pD_DOC_PO.Trim())))
         sql.SelectCommand.CommandTimeout = gCommandTimeout
         sql.Fill(DS_SPR)
         DS_PD = DS_SPR
      Catch ex As Exception
         MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & vbNewLine & ex.ToString(), "Сообщение об ошибке")
      Finally
         gConString.Close()
      End Try
   End Sub

   Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
      FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
   End Sub

   ''' <summary>
   ''' Builds the current filter by the same rules as SaveParam and returns True if any of the five
   ''' values differs from the snapshot. Example: the grid is filled for all clients
   ''' (Old_RESIDENT_ID is ""), then a client with RESIDENT_ID 42 is picked without pressing
   ''' btnFiltr; "42" against "" returns True. The attribute combo is not compared because changing
   ''' it refills the grid at once.
   ''' </summary>
   Private Function ChangeFilter() As Boolean
      Dim Filter_RESIDENT_ID As String = ""
      Dim Filter_PS_ID As String = ""
      Dim Filter_D_DOC_C As String = ""
      Dim Filter_D_DOC_PO As String = ""
      Dim Filter_chkNoDate As String = ""
      ChangeFilter = False

      'Клиент Банка
      If cmbResidents.SelectedIndex > 0 Then Filter_RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString()

      'УК (ПС)
      If cmbPS.SelectedIndex > 0 Then Filter_PS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID").ToString()

      'Дата документа с
      If tbD_DOC_C.Text.Trim().Length > 0 Then Filter_D_DOC_C = tbD_DOC_C.Text.Trim()

      'Дата документа по
      If tbD_DOC_PO.Text.Trim().Length > 0 Then Filter_D_DOC_PO = tbD_DOC_PO.Text.Trim()

      'Нет даты
      If chkNoDate.Checked = True Then Filter_chkNoDate = "*"

      If Old_RESIDENT_ID <> Filter_RESIDENT_ID Or _
         Old_PS_ID <> Filter_PS_ID Or _
         Old_D_DOC_C <> Filter_D_DOC_C Or _
         Old_D_DOC_PO <> Filter_D_DOC_PO Or _
         Old_chkNoDate <> Filter_chkNoDate Then

         ChangeFilter = True
      End If
   End Function

   Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
      ' Without this check, rows chosen under an older filter could be updated while the controls
      ' show a different client, УК or period. The user is sent to btnFiltr instead.
      If ChangeFilter() = True Then
         BCCAS.Message.Warning("Были изменены условия отбора информации. Необходимо применить условия отбора.", Me.Text)
         btnFiltr.Focus()
         Exit Sub
      End If

      ' The no-date filter shows only rows whose value is already empty, so a delete there would
      ' change nothing. chkNoDate_CheckedChanged also switches the action back to fill when the
      ' box is checked.
      If chkNoDate.Checked And cmbDo.SelectedIndex = 1 Then
         BCCAS.Message.Warning("Некорректное действие для ПД, у которых не указан(а) " & cmbREKV.Text.Trim() & ".", Me.Text)
         Exit Sub
      End If

      ' Both sides go through FormatDateForEqual so they compare as the same kind of value, with
      ' gBaseDate first formatted as dd.MM.yyyy to match the text form. An empty tbValue, as on
      ' delete, skips this check.
      If tbValue.Text.Trim().Length > 0 AndAlso FormatDateForEqual(tbValue.Text.Trim()) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
         BCCAS.Message.Warning(cmbREKV.Text.Trim() & " не должна превышать текущую дату.", Me.Text)
         Exit Sub
      End If

      ' Filling a date field needs a value; an empty one would clear the field instead.
      If cmbDo.SelectedIndex = 0 AndAlso cmbREKV.SelectedIndex <> 4 AndAlso tbValue.Text.Trim().Length = 0 Then
         BCCAS.Message.Warning("Не указан(а) " & cmbREKV.Text.Trim() & ".", Me.Text)
         tbValue.Focus()
         Exit Sub
      End If

      ' The same count sets the progress bar maximum below, so the bar ends exactly at the last
      ' chosen row.
      If gridPD.ChosenRowCount = 0 Then
         BCCAS.Message.Warning("Не выбрано ни одного ПД.", Me.Text)
         Exit Sub
      End If

      ' With "< все >" selected, the chosen rows may belong to many clients, so the question
      ' carries an extra warning.
      If cmbResidents.SelectedIndex = 0 Then
         'Текущее значение: Выводятся все Клиенты Банка
         If BCCAS.Message.Question("Внимание!" & vbNewLine & " Выбраны ПД по всем Клиентам Банка." & vbNewLine & vbNewLine & _
                             "Вы действительно хотите " & If(cmbDo.SelectedIndex = 0, "заполнить ", "удалить ") & _
                             "реквизит " & vbNewLine & """" & cmbREKV.Text.Trim() & """ по выбранным ПД?", Me.Text, True) = Windows.Forms.DialogResult.No Then
            Exit Sub
         End If
      Else
         If BCCAS.Message.Question("Вы действительно хотите " & If(cmbDo.SelectedIndex = 0, "заполнить ", "удалить ") & _
                             "реквизит " & vbNewLine & """" & cmbREKV.Text.Trim() & """ по выбранным ПД?", _
                             Me.Text, True) = Windows.Forms.DialogResult.No Then
            Exit Sub
         End If
      End If

      Dim RESIDENT_ID As String = ""
      Dim PD_ID As String = ""
      Dim aValue As String = ""
      Dim N_GTD As String = ""
      Dim NAMER As String = ""

      ' On delete, aValue stays empty, and every FILL_ routine sends an empty value as DBNull,
      ' which clears the field. Filling a date field with a blank tbValue is refused above. Field 4
      ' is a flag, so it is set to "*" rather than a date.
      If cmbDo.SelectedIndex = 0 Then
         If cmbREKV.SelectedIndex = 4 Then
            aValue = "*"
         Else
            aValue = tbValue.Text.Trim()
         End If
      End If

      ' The bar moves one step per chosen row. With 3 rows the maximum is 3, the bar reaches 3
      ' after the last call, and it resets to 0 after the loop.
      pbPD.Minimum = 0
      pbPD.Maximum = gridPD.ChosenRowCount
      pbPD.Value = 0

      ' Each value is read as the cell's formatted text; the FILL_ routines later convert
      ' RESIDENT_ID and PD_ID with CInt.
      For Each CHR As Integer In gridPD.ChosenRowsIndex
         pbPD.Value += 1

         'Код Резедента Банка : RESIDENT_ID
         RESIDENT_ID = gridPD.Rows(CHR).Cells("RESIDENT_ID").FormattedValue.ToString()

         'Код ПД в БД  : PD_ID
         PD_ID = gridPD.Rows(CHR).Cells("PD_ID").FormattedValue.ToString()

         'Номер ПД     : N_GTD
         N_GTD = gridPD.Rows(CHR).Cells("N_GTD").FormattedValue.ToString()

         'Наименование : NAMER
         NAMER = gridPD.Rows(CHR).Cells("NAMER").FormattedValue.ToString()

         ' The index chooses the stored procedure. Index 4 passes the flag text, while the others
         ' pass date text or an empty string.
         Select Case cmbREKV.SelectedIndex
            Case 0 'Дата представления статистической формы учёта перемещения товаров
               FILL_D_PRED_STAT(RESIDENT_ID, PD_ID, aValue, N_GTD, NAMER)
            Case 1 'Дата представления в налоговый орган заявления о ввозе товаров
               FILL_D_PRED_TAX(RESIDENT_ID, PD_ID, aValue, N_GTD, NAMER)
            Case 2 'Даты уплаты косвенных налогов
               FILL_D_TAX(RESIDENT_ID, PD_ID, aValue, N_GTD, NAMER)
            Case 3 'Дата документа-основания корректировки ПД
               FILL_D_IZM_FOR_KOR(RESIDENT_ID, PD_ID, aValue, N_GTD, NAMER)
            Case 4 'Не использовать в расчётах показателей разделов IV и V ВБК и не показывать в ВБК
               FILL_PR_NOT_CALC(RESIDENT_ID, PD_ID, aValue, N_GTD, NAMER)
            Case Else
               MsgBox("Нет обработки для реквизита " & cmbREKV.Text, MsgBoxStyle.Information, "btnRun_Click")
               Exit Sub
         End Select
      Next

      pbPD.Value = 0

      ' After the loop, RESIDENT_ID holds the client of the last processed row. Or and And
      ' evaluate both operands, so CDbl(RESIDENT_ID) runs even for "< все >", and the loop has set
      ' it because at least one row was chosen. MDI.EditDocument is called when the update may
      ' have touched MDI.CurrentID's client.
      If cmbResidents.SelectedIndex = 0 Or (cmbResidents.SelectedIndex > 0 And CDbl(RESIDENT_ID) = MDI.CurrentID.RESIDENT_ID) Then
         MDI.EditDocument(MDI.MDIForm.PD)
      End If

      ' Refilling also re-runs SaveParam. With the no-date filter on, rows that were just filled
      ' drop out of view.
      FillGrid(cmbREKV.SelectedIndex)

      BCCAS.Message.Information(IIf(cmbDo.SelectedIndex = 0, "Массовое заполнение информации в ПД завершено.", "Массовое удаление информации в ПД завершено."), Me.Text)
   End Sub

   Private Sub FILL_PR_NOT_CALC(ByVal pRESIDENT_ID As String, ByVal pPD_ID As String, ByVal pPR_NOT_CALC As String, ByVal pN_GTD As String, ByVal pNAMER As String)
      Dim RC As Integer
      Try
         gConString.Open()
         Dim cmd As New SqlClient.SqlCommand
         cmd.CommandType = CommandType.StoredProcedure
         cmd.CommandText = "PD_SET_PR_NOT_CALC"
         cmd.Connection = gConString
         cmd.CommandTimeout = gCommandTimeout
         ' @RC is declared as an Int output parameter and is read back after ExecuteNonQuery.
         cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
         cmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
         ' CInt on the grid text throws for non-numeric input, and the Catch below reports it for
         ' this PD only.
         cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(pRESIDENT_ID))
         cmd.Parameters.AddWithValue("@PD_ID", CInt(pPD_ID))
         If pPR_NOT_CALC.Trim().Length = 0 Then
            cmd.Parameters.AddWithValue("@PR_NOT_CALC", DBNull.Value)
         Else
            cmd.Parameters.AddWithValue("@PR_NOT_CALC", pPR_NOT_CALC)
         End If
         cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
         cmd.ExecuteNonQuery()
         RC = cmd.Parameters("@RC").Value
         ' RC 10 gets the plain failure message. Any other nonzero code is shown with its number,
         ' since it has no message of its own here.
         If RC <> 0 Then
            If RC = 10 Then
               MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """.", "")
            Else
               MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """." & vbNewLine & _
                        "Необработанный код возврата хранимой процедуры: " & RC.ToString() & ".", "")
            End If
         End If
      Catch ex As Exception
         MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """." & vbNewLine & _
                  "Текст ошибки: " & ex.ToString() & ".", "")
      Finally
         ' Closing here on every path lets the next row's call open the same connection again.
         gConString.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Follows the FILL_PR_NOT_CALC pattern through PD_SET_D_IZM_FOR_KOR, except that a non-empty
   ''' value is converted from text to a date before sending. An empty value clears the field
   ''' through DBNull.
   ''' </summary>
   Private Sub FILL_D_IZM_FOR_KOR(ByVal pRESIDENT_ID As String, ByVal pPD_ID As String, ByVal pD_IZM_FOR_KOR As String, ByVal pN_GTD As String, ByVal pNAMER As String)
      Dim RC As Integer
      Try
         gConString.Open()
         Dim cmd As New SqlClient.SqlCommand
         cmd.CommandType = CommandType.StoredProcedure
         cmd.CommandText = "PD_SET_D_IZM_FOR_KOR"
         cmd.Connection = gConString
         cmd.CommandTimeout = gCommandTimeout
         cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
         cmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
         cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(pRESIDENT_ID))
         cmd.Parameters.AddWithValue("@PD_ID", CInt(pPD_ID))
         If pD_IZM_FOR_KOR.Trim().Length = 0 Then
            cmd.Parameters.AddWithValue("@D_IZM_FOR_KOR", DBNull.Value)
         Else
            ' A conversion failure here is raised inside the Try, so it is reported for this PD
            ' and the procedure is not executed for it.
            cmd.Parameters.AddWithValue("@D_IZM_FOR_KOR", Convert_DDdotMMdotYYYY_To_Date(pD_IZM_FOR_KOR))
         End If
         cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
         cmd.ExecuteNonQuery()
         RC = cmd.Parameters("@RC").Value
         If RC <> 0 Then
            If RC = 10 Then
               MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """.", "")
            Else
               MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """." & vbNewLine & _
                        "Необработанный код возврата хранимой процедуры: " & RC.ToString() & ".", "")
            End If
         End If
      Catch ex As Exception
         MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """." & vbNewLine & _
                  "Текст ошибки: " & ex.ToString() & ".", "")
      Finally
         gConString.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Follows the same pattern through PD_SET_D_TAX, used for attribute index 2, with date
   ''' conversion for non-empty values and DBNull for empty ones.
   ''' </summary>
   Private Sub FILL_D_TAX(ByVal pRESIDENT_ID As String, ByVal pPD_ID As String, ByVal pD_TAX As String, ByVal pN_GTD As String, ByVal pNAMER As String)
      Dim RC As Integer
      Try
         gConString.Open()
         Dim cmd As New SqlClient.SqlCommand
         cmd.CommandType = CommandType.StoredProcedure
         cmd.CommandText = "PD_SET_D_TAX"
         cmd.Connection = gConString
         cmd.CommandTimeout = gCommandTimeout
         cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
         cmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
         cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(pRESIDENT_ID))
         cmd.Parameters.AddWithValue("@PD_ID", CInt(pPD_ID))
         If pD_TAX.Trim().Length = 0 Then
            cmd.Parameters.AddWithValue("@D_TAX", DBNull.Value)
         Else
            cmd.Parameters.AddWithValue("@D_TAX", Convert_DDdotMMdotYYYY_To_Date(pD_TAX))
         End If
         cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
         cmd.ExecuteNonQuery()
         RC = cmd.Parameters("@RC").Value
         If RC <> 0 Then
            If RC = 10 Then
               MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """.", "")
            Else
               MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """." & vbNewLine & _
                        "Необработанный код возврата хранимой процедуры: " & RC.ToString() & ".", "")
            End If
         End If
      Catch ex As Exception
         MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """." & vbNewLine & _
                  "Текст ошибки: " & ex.ToString() & ".", "")
      Finally
         gConString.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Follows the same pattern through PD_SET_D_PRED_TAX, used for attribute index 1, with date
   ''' conversion for non-empty values and DBNull for empty ones.
   ''' </summary>
   Private Sub FILL_D_PRED_TAX(ByVal pRESIDENT_ID As String, ByVal pPD_ID As String, ByVal pD_PRED_TAX As String, ByVal pN_GTD As String, ByVal pNAMER As String)
      Dim RC As Integer
      Try
         gConString.Open()
         Dim cmd As New SqlClient.SqlCommand
         cmd.CommandType = CommandType.StoredProcedure
         cmd.CommandText = "PD_SET_D_PRED_TAX"
         cmd.Connection = gConString
         cmd.CommandTimeout = gCommandTimeout
         cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
         cmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
         cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(pRESIDENT_ID))
         cmd.Parameters.AddWithValue("@PD_ID", CInt(pPD_ID))
         If pD_PRED_TAX.Trim().Length = 0 Then
            cmd.Parameters.AddWithValue("@D_PRED_TAX", DBNull.Value)
         Else
            cmd.Parameters.AddWithValue("@D_PRED_TAX", Convert_DDdotMMdotYYYY_To_Date(pD_PRED_TAX))
         End If
         cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
         cmd.ExecuteNonQuery()
         RC = cmd.Parameters("@RC").Value
         If RC <> 0 Then
            If RC = 10 Then
               MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """.", "")
            Else
               MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """." & vbNewLine & _
                        "Необработанный код возврата хранимой процедуры: " & RC.ToString() & ".", "")
            End If
         End If
      Catch ex As Exception
         MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """." & vbNewLine & _
                  "Текст ошибки: " & ex.ToString() & ".", "")
      Finally
         gConString.Close()
      End Try
   End Sub

   ''' <summary>
   ''' Follows the same pattern through PD_SET_D_PRED_STAT, used for attribute index 0, with date
   ''' conversion for non-empty values and DBNull for empty ones.
   ''' </summary>
   Private Sub FILL_D_PRED_STAT(ByVal pRESIDENT_ID As String, ByVal pPD_ID As String, ByVal pD_PRED_STAT As String, ByVal pN_GTD As String, ByVal pNAMER As String)
      Dim RC As Integer
      Try
         gConString.Open()
         Dim cmd As New SqlClient.SqlCommand
         cmd.CommandType = CommandType.StoredProcedure
         cmd.CommandText = "PD_SET_D_PRED_STAT"
         cmd.Connection = gConString
         cmd.CommandTimeout = gCommandTimeout
         cmd.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
         cmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
         cmd.Parameters.AddWithValue("@RESIDENT_ID", CInt(pRESIDENT_ID))
         cmd.Parameters.AddWithValue("@PD_ID", CInt(pPD_ID))
         If pD_PRED_STAT.Trim().Length = 0 Then
            cmd.Parameters.AddWithValue("@D_PRED_STAT", DBNull.Value)
         Else
            cmd.Parameters.AddWithValue("@D_PRED_STAT", Convert_DDdotMMdotYYYY_To_Date(pD_PRED_STAT))
         End If
         cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
         cmd.ExecuteNonQuery()
         RC = cmd.Parameters("@RC").Value
         If RC <> 0 Then
            If RC = 10 Then
               MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """.", "")
            Else
               MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """." & vbNewLine & _
                        "Необработанный код возврата хранимой процедуры: " & RC.ToString() & ".", "")
            End If
         End If
      Catch ex As Exception
         MsgError("Произошла ошибка при обновлении информации по ПД " & pN_GTD & " Клиента Банка """ & pNAMER & """." & vbNewLine & _
                  "Текст ошибки: " & ex.ToString() & ".", "")
      Finally
         gConString.Close()
      End Try
   End Sub


   ''' <summary>
   ''' Enter moves focus along a fixed chain: attribute, action, value (or client when the value box
   ''' is disabled), client, УК, then the next control in tab order. Setting e.Handled keeps the key
   ''' from being processed further.
   ''' </summary>
   Private Sub cmbREKV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbREKV.KeyDown
      If e.KeyCode = Keys.Enter Then
         e.Handled = True
         cmbDo.Focus()
      End If
   End Sub

   ''' <summary>
   ''' tbValue takes input only when filling one of the four date attributes, and btnRun_Click
   ''' ignores it for delete or for the flag at index 4. Example: choosing "Удалить" with index 0
   ''' disables it, and tbValue_EnabledChanged then empties it.
   ''' </summary>
   Private Sub Def_Enabled_tbValue()
      If cmbDo.SelectedIndex = 0 And cmbREKV.SelectedIndex <> 4 Then
         tbValue.Enabled = True
      Else
         tbValue.Enabled = False
      End If
   End Sub


   Private Sub cmbDo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDo.KeyDown
      If e.KeyCode = Keys.Enter Then
         e.Handled = True
         ' The value box is skipped when disabled, since a disabled control cannot take focus.
         If tbValue.Enabled Then
            tbValue.Focus()
         Else
            cmbResidents.Focus()
         End If
      End If
   End Sub
   Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
      If e.KeyCode = Keys.Enter Then
         e.Handled = True
         Me.SelectNextControl(CType(sender, Control), True, True, True, True)
      End If
   End Sub

   ''' <summary>
   ''' Clearing on disable keeps a leftover date out of the gBaseDate check in btnRun_Click.
   ''' Enabling prefills gBaseDate as dd.MM.yyyy, the latest date that check accepts. Nothing
   ''' happens when EnabledChangedByForm() returns True.
   ''' </summary>
   Private Sub tbValue_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbValue.EnabledChanged
      If EnabledChangedByForm() Then Exit Sub
      If tbValue.Enabled = False Then
         tbValue.Text = ""
      Else
         tbValue.Text = Format(gBaseDate, "dd.MM.yyyy")
      End If
      btnMonth.Enabled = tbValue.Enabled
   End Sub

   Private Sub tbD_PRED_STAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbValue.KeyDown
      If e.KeyCode = Keys.Enter Then
         e.Handled = True
         cmbResidents.Focus()
      End If
   End Sub

   ''' <summary>
   ''' FormatInputDate reformats the typed text when focus leaves; the two period boxes use the same
   ''' call.
   ''' </summary>
   Private Sub tbD_PRED_STAT_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbValue.LostFocus
      FormatInputDate(tbValue, True)
   End Sub


   ''' <summary>
   ''' FiltrInputDate runs on every text change, including the changes made by
   ''' tbValue_EnabledChanged and btnMonth_Click.
   ''' </summary>
   Private Sub tbD_PRED_STAT_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbValue.TextChanged
      FiltrInputDate(tbValue)
   End Sub


   Private Sub cmbDo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDo.SelectedIndexChanged
      Def_Enabled_tbValue()
   End Sub

   ''' <summary>
   ''' Opens FrmMonth seeded with the current text. A blank sDate from the dialog leaves tbValue
   ''' unchanged.
   ''' </summary>
   Private Sub btnMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth.Click
      Dim mDate As String = tbValue.Text.Trim()
      Dim frmMonth As New FrmMonth(mDate, False)
      frmMonth.ShowDialog()

      tbValue.Text = IIf(frmMonth.sDate.Trim().Length > 0, frmMonth.sDate.Trim(), tbValue.Text)
   End Sub

   Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
      If e.KeyCode = Keys.Enter Then
         e.Handled = True
         cmbPS.Focus()
      End If
   End Sub

   Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
      FindInCmb(cmbPS, False, False, "", Nothing)
   End Sub

   Private Sub tbD_DOC_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_DOC_C.KeyDown
      If e.KeyCode = Keys.Enter Then
         e.Handled = True
         Me.SelectNextControl(CType(sender, Control), True, True, True, True)
      End If
   End Sub

   Private Sub tbD_DOC_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOC_C.TextChanged
      FiltrInputDate(tbD_DOC_C)
   End Sub
   Private Sub tbD_DOC_C_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOC_C.LostFocus
      FormatInputDate(tbD_DOC_C, True)
   End Sub

   ''' <summary>
   ''' The period's end box sends focus back to the attribute combo, which closes the Enter chain.
   ''' </summary>
   Private Sub tbD_DOC_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_DOC_PO.KeyDown
      If e.KeyCode = Keys.Enter Then
         e.Handled = True
         cmbREKV.Focus()
      End If
   End Sub

   Private Sub tbD_DOC_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOC_PO.TextChanged
      FiltrInputDate(tbD_DOC_PO)
   End Sub
   Private Sub tbD_DOC_PO_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOC_PO.LostFocus
      FormatInputDate(tbD_DOC_PO, True)
   End Sub

   ''' <summary>
   ''' Same calendar pattern as btnMonth_Click, applied to the start of the period.
   ''' </summary>
   Private Sub btnMonth_D_DOC_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_DOC_C.Click
      Dim mDate As String = tbD_DOC_C.Text.Trim()
      Dim frmMonth As New FrmMonth(mDate, False)
      frmMonth.ShowDialog()

      tbD_DOC_C.Text = IIf(frmMonth.sDate.Trim().Length > 0, frmMonth.sDate.Trim(), tbD_DOC_C.Text)
   End Sub

   ''' <summary>
   ''' Same calendar pattern as btnMonth_Click, applied to the end of the period.
   ''' </summary>
   Private Sub btnMonth_D_DOC_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_DOC_PO.Click
      Dim mDate As String = tbD_DOC_PO.Text.Trim()
      Dim frmMonth As New FrmMonth(mDate, False)
      frmMonth.ShowDialog()

      tbD_DOC_PO.Text = IIf(frmMonth.sDate.Trim().Length > 0, frmMonth.sDate.Trim(), tbD_DOC_PO.Text)
   End Sub

   ''' <summary>
   ''' Only the filter controls are reset; the grid is not refilled. After a filtered fill,
   ''' ChangeFilter therefore reports a change until btnFiltr is pressed.
   ''' </summary>
   Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
      If cmbResidents.Items.Count > 0 Then cmbResidents.SelectedIndex = 0
      If cmbPS.Items.Count > 0 Then cmbPS.SelectedIndex = 0
      tbD_DOC_C.Text = ""
      tbD_DOC_PO.Text = ""
      chkNoDate.Checked = False
   End Sub

   ''' <summary>
   ''' The grid is refilled only when Check accepts the period, and the refill stores the new
   ''' snapshot through SaveParam.
   ''' </summary>
   Private Sub btnFiltr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltr.Click
      If Check() Then
         'Применить фильтр
         FillGrid(cmbREKV.SelectedIndex)
      End If
   End Sub

   ''' <summary>
   ''' Returns False and focuses the start box when both bounds are given and the start is later
   ''' than the end, for example 15.03 to 01.03. One or both bounds blank always passes, because
   ''' AndAlso skips FormatDateForEqual unless both boxes hold text.
   ''' </summary>
   Private Function Check() As Boolean
      Check = False
      'Проверка периода
      If tbD_DOC_C.Text.Trim().Length > 0 And tbD_DOC_PO.Text.Trim().Length > 0 AndAlso FormatDateForEqual(tbD_DOC_C.Text.Trim()) > FormatDateForEqual(tbD_DOC_PO.Text.Trim()) Then
         Beep()
         MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
         tbD_DOC_C.Focus()
         Exit Function
      End If

      Check = True
      Exit Function
   End Function

   ''' <summary>
   ''' Resets all five snapshot fields, then copies them from the controls by the same rules as
   ''' ChangeFilter, so the two must be kept in step when a filter control is added.
   ''' </summary>
   Private Sub SaveParam()
      Old_RESIDENT_ID = ""
      Old_PS_ID = ""
      Old_D_DOC_C = ""
      Old_D_DOC_PO = ""
      Old_chkNoDate = ""

      'Клиент Банка
      If cmbResidents.SelectedIndex > 0 Then Old_RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString()

      'УК ( ПС )
      If cmbPS.SelectedIndex > 0 Then Old_PS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID").ToString()

      'Дата документа с
      If tbD_DOC_C.Text.Trim().Length > 0 Then Old_D_DOC_C = tbD_DOC_C.Text.Trim()

      'Дата документа по
      If tbD_DOC_PO.Text.Trim().Length > 0 Then Old_D_DOC_PO = tbD_DOC_PO.Text.Trim()

      'Нет даты
      If chkNoDate.Checked = True Then Old_chkNoDate = "*"

   End Sub

   ''' <summary>
   ''' Checking the box forces "Заполнить", which matches the refusal in btnRun_Click. Changing the
   ''' index also runs Def_Enabled_tbValue through cmbDo's handler, and unchecking leaves the action
   ''' as it is.
   ''' </summary>
   Private Sub chkNoDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoDate.CheckedChanged
      If chkNoDate.Checked = True Then
         cmbDo.SelectedIndex = 0
      End If
   End Sub
End Class
