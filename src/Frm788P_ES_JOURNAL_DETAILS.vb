' Shows the electronic messages (ES) of one archive file, whose id the caller puts in the shared
' saveFILE_ID before showing the form, and lets the user record the receipt status and reply file
' of each message or set one status for all of them. On load, FillFieldsARJFile reads the archive
' header and FillGrid reads the detail rows into the form-level DataSet DS. FillGrid then filters
' the rows, builds the grid style, positions the grid and calls FillFieldsCurEM, which copies the
' current row into the edit fields and writes any stored reply to a temp file. SaveEM,
' SetStatusForAllEM and DeleteReplyFromDB each call a stored procedure, and on return code 0 they
' set saveFlag_Update_OK and call FillGrid with the current NPP_ID so the same message stays
' selected. Audit users get every button and menu item that writes to the database disabled.
Imports System.IO
Imports System.Data.SqlClient

Partial Public Class Frm788P_ES_JOURNAL_DETAILS
	Inherits System.Windows.Forms.Form
	'==== ID ARJ файла =============================================================
	Public Shared saveFILE_ID As String
	''' <summary>
	''' Set to True after any successful save, bulk status change or reply deletion; nothing in this
	''' form sets it back to False.
	''' </summary>
	Public Shared saveFlag_Update_OK As Boolean

	'#############################################################################
	'==== переменные, используемые в режиме КОРРЕКТИРОВКА ==========================
	'#############################################################################
	' для свойств грида
	Private ts As New System.Windows.Forms.DataGridTableStyle()
	'==== Количество колонок в гриде реально ========================================
	Private tsColumnsCount As Integer = 0
	'==== Количество строк в гриде =================================================
	Private GridDocCount As Integer = 0
	''' <summary>
	''' Passed to every column style together with the STATUS_CHECK column name; the context menu
	''' toggles it and pushes the new value into the existing styles.
	''' </summary>
	Private Priz_Color As Boolean = True
	''' <summary>
	''' Filter mode applied by FillGrid: 0 shows all rows, 1 shows STATUS_CHECK = 0, 2 shows
	''' STATUS_CHECK = 1, and 3 shows rows whose STATUS_CHECK is null.
	''' </summary>
	Private intFiltr As Integer = 0
	''' <summary>
	''' Temp file path holding the reply bytes stored in the database for the current row;
	''' btnShowReplyInDB opens this file.
	''' </summary>
	Private strFULLNAME_FILE_FROM_DB_TEMP As String = ""
	Private strFULLNAME_FILE_FOR_DB As String = ""
	''' <summary>
	''' Filled by FillGrid. FillFieldsCurEM reads the REPLY column from here, because that column
	''' has no grid style and so cannot be read from the grid.
	''' </summary>
	Private DS As New DataSet
	''' <summary>
	''' FlagForPaint, CurrentColumn and CurrentNPP_ID work together: a header click arms the flag,
	''' and the next Paint restores the message and column that were current before the sort.
	''' </summary>
	Private FlagForPaint As Boolean = False
	Private CurrentColumn As Integer
	Private CurrentNPP_ID As Integer
	'#############################################################################
	'#############################################################################
	'#############################################################################
	Private Sub Frm788P_JOURNALD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' TabCurEM is shown first, and the TabNotVisible page is disposed so it does not appear.
		TabFilter.SelectedTab = TabCurEM
		TabNotVisible.Dispose()
		cmbStatus_Check.Items.Clear()
		cmbStatus_Check.Items.Add("Отправлено (ожидает квитанции о принятии/непринятии)")
		cmbStatus_Check.Items.Add("Получена квитанция о непринятии")
		cmbStatus_Check.Items.Add("Получена квитанция о принятии")
		' No status is selected until FillFieldsCurEM fills the combo from the current row.
		cmbStatus_Check.SelectedIndex = -1
		'
		btnShowReply.Enabled = False
		btnDelReplyInDB.Enabled = False
		btnShowReplyInDB.Enabled = False
		'
		FillFieldsARJFile()
		' 0 means there is no particular NPP_ID to move to.
		FillGrid(0)
		' This check comes after FillGrid because FillGrid enables the save buttons whenever there
		' are rows.
		If BCCAS.Current.User.IsAUDIT Then
			btnDelReplyInDB.Enabled = False
			btnSave.Enabled = False
			btnSaveStatusOK.Enabled = False
			btnSaveStatusERROR.Enabled = False
			btnSaveStatusNULL.Enabled = False
		End If
		'
		cmbStatus_Check.Focus()
	End Sub
	Private Sub FillFieldsARJFile()
		' This local DS hides the form-level DS, so reading the header leaves the grid data
		' untouched.
		Dim DS As New DataSet
		Try

			DS.Clear()
			' The stored procedure returns one header row for the bank and file id. Here the bank
			' id comes from Common.gBANK_ID, while the detail queries use BCCAS.Current.Bank.ID.
			Dim SQLSelect_ARJHeader As New SqlDataAdapter("EXECUTE P788_ES_ARJ_SELECT_BY_FILE_ID  @BANK_ID   = @p_BANK_ID" _
			 & ",  @FILE      = @p_FILE", Common.gConString)
			SQLSelect_ARJHeader.SelectCommand.Parameters.AddWithValue("@p_BANK_ID", Common.gBANK_ID)
			SQLSelect_ARJHeader.SelectCommand.Parameters.AddWithValue("@p_FILE", saveFILE_ID)
			SQLSelect_ARJHeader.SelectCommand.CommandTimeout = Common.gCommandTimeout
			SQLSelect_ARJHeader.Fill(DS)
			' An empty result means the archive row no longer exists. The user is told to refresh
			' the archive list and the form is closed.
			If DS.Tables(0).Rows.Count <= 0 Then
				'==== Архивный файл не найден. Обновите список архивных файлов.
				Common.MsgError("Архивный файл не найден. Обновите список архивных файлов.", Me.Text)
				Close()
				Dispose(True)
				Exit Sub
			End If
			'
			If IsDBNull(DS.Tables(0).Rows(0)("NUM_F")) Then
				tbNUM_F.Text = ""
			Else
				tbNUM_F.Text = DS.Tables(0).Rows(0)("NUM_F").ToString
			End If
			If IsDBNull(DS.Tables(0).Rows(0)("DATE_F")) Then
				tbDATE_F.Text = ""
			Else
				' The date is shown as day.month.year; for example, 5 March of a year becomes
				' 05.03.yyyy.
				tbDATE_F.Text = Format(DS.Tables(0).Rows(0)("DATE_F"), "dd.MM.yyyy")
			End If
			If IsDBNull(DS.Tables(0).Rows(0)("ARJ_FILENAME")) Then
				tbFileName.Text = ""
			Else
				tbFileName.Text = Trim(DS.Tables(0).Rows(0)("ARJ_FILENAME"))
			End If
			If IsDBNull(DS.Tables(0).Rows(0)("ARJ_PATH")) Then
				tbFilePath.Text = ""
			Else
				tbFilePath.Text = Trim(DS.Tables(0).Rows(0)("ARJ_PATH"))
			End If

		Catch ex As Exception
			Common.MsgError("Ошибка чтения информации из таблицы P788_ES_ARJ." & vbCrLf & ex.Message.ToString, Me.Text)
		Finally
			' The shared connection is closed whatever the outcome, so the next database call
			' starts from a closed connection.
			Common.gConString.Close()
		End Try
	End Sub
	'#############################################################################
	'==== процедура заполнения грида ==== по запросам ==============================
	'#############################################################################
	Private Sub FillGrid(ByVal pID As Integer)
		' Reloads every message of the archive file and applies intFiltr to the view. It then
		' rebuilds the table style, hands pID (0 for none) to Common.PositionInGrid and refills
		' the edit fields from whatever row is current.
		Dim LC_DataView As New DataView
		Dim i As Integer
		Try
			' The edit fields, the counter and the grid binding are reset first, so a failed query
			' leaves an empty form rather than data from the previous row.
			ClearFieldsCurEM()
			LbCount.Text = ""
			GridDocCount = 0
			GridDoc.DataSource = Nothing
			GridDoc.TableStyles.Clear()

			Dim SQLSelect_Journal As New SqlDataAdapter("EXECUTE P788_ES_ARJ_DETAILS_SELECT_BY_FILE_ID  @BANK_ID = @p_BANK_ID" _
			 & ",  @FILE_ID = @p_FILE_ID", Common.gConString)
			SQLSelect_Journal.SelectCommand.Parameters.AddWithValue("@p_BANK_ID", BCCAS.Current.Bank.ID)
			SQLSelect_Journal.SelectCommand.Parameters.AddWithValue("@p_FILE_ID", saveFILE_ID)
			' Fill adds the rows it reads to the "788P" table, so the dataset is cleared first to
			' avoid keeping a second copy of every row on reload.
			DS.Clear()
			SQLSelect_Journal.SelectCommand.CommandTimeout = Common.gCommandTimeout
			SQLSelect_Journal.Fill(DS, "788P")
			' Table 0 is the "788P" table, the only table this DataSet holds.
			LC_DataView = DS.Tables(0).DefaultView
			'#######################################################################
			'#######################################################################
			'#######################################################################
			'#######################################################################
			Select Case intFiltr
				' Example: with intFiltr = 2 only rows with STATUS_CHECK = 1 stay in the view,
				' which is the non-acceptance receipt status.
				Case 0
					LC_DataView.RowFilter = ""
				Case 1
					LC_DataView.RowFilter = "STATUS_CHECK = 0"
				Case 2
					LC_DataView.RowFilter = "STATUS_CHECK = 1"
				Case 3
					LC_DataView.RowFilter = "STATUS_CHECK Is Null"
			End Select
			'#######################################################################
			'#######################################################################
			'#######################################################################
			'#######################################################################
			GridDoc.Enabled = True
			GridDoc.DataSource = LC_DataView
			'#########################################################################
			'=== стиль таблицы ======================================================
			'#########################################################################
			tsColumnsCount = 0
			ts.GridColumnStyles.Clear()
			ts.AllowSorting = True
			ts.ReadOnly = True
			ts.ColumnHeadersVisible = True
			' The style applies only when MappingName equals the bound table's name, "788P".
			ts.MappingName = LC_DataView.Table.DataSet.Tables(0).TableName
			ts.RowHeadersVisible = True
			ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", _
							8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
			ts.AlternatingBackColor = Color.LightGray
			ts.BackColor = Color.WhiteSmoke
			ts.PreferredRowHeight = 19
			'#######################################################################################

			'#######################################################################
			'=== ОСНОВНЫЕ реквизиты таблицы ==========================================
			'#######################################################################
			For i = 0 To DS.Tables(0).Columns.Count - 1
				' A style object is created for every result column but added only for the names
				' listed below. Each one is given the STATUS_CHECK column and the current
				' Priz_Color.
				Dim clmTextColumn4512U As New ClsStyle4512U_JOURNALD()
				clmTextColumn4512U.Style4512U_JOURNALD("STATUS_CHECK", GridDoc, Priz_Color)
				clmTextColumn4512U.ReadOnly = True
				clmTextColumn4512U.NullText = ""
				clmTextColumn4512U.Alignment = HorizontalAlignment.Left
				' Columns that are not listed, such as REPLY, get no style and so are not shown,
				' but they stay in DS.
				Select Case DS.Tables(0).Columns(i).ColumnName.Trim
					' Key columns are added with width 0, so they are hidden but stay in the style
					' and can still be read from the grid by name.
					Case "BANK_ID"
						clmTextColumn4512U.HeaderText = ""
						clmTextColumn4512U.MappingName = "BANK_ID"
						clmTextColumn4512U.Width = 0
						ts.GridColumnStyles.Add(clmTextColumn4512U)
						' tsColumnsCount counts the styles added. It is passed with ts to every
						' column lookup by name and to PositionInGrid.
						tsColumnsCount += 1
					Case "NPP_ID"
						clmTextColumn4512U.HeaderText = ""
						clmTextColumn4512U.MappingName = "NPP_ID"
						clmTextColumn4512U.Width = 0
						ts.GridColumnStyles.Add(clmTextColumn4512U)
						tsColumnsCount += 1
					Case "ND"
						clmTextColumn4512U.HeaderText = "Имя" & vbCrLf _
						 & "файла" & vbCrLf _
						 & "ЭС"
						clmTextColumn4512U.MappingName = "ND"
						clmTextColumn4512U.Width = 240
						clmTextColumn4512U.Alignment = HorizontalAlignment.Left
						ts.GridColumnStyles.Add(clmTextColumn4512U)
						tsColumnsCount += 1
					' The raw status code is kept hidden for lookups; the user sees the text in
					' STATUS_CHECK_DESCR.
					Case "STATUS_CHECK"
						clmTextColumn4512U.HeaderText = ""
						clmTextColumn4512U.MappingName = "STATUS_CHECK"
						clmTextColumn4512U.Width = 0
						clmTextColumn4512U.Alignment = HorizontalAlignment.Center
						ts.GridColumnStyles.Add(clmTextColumn4512U)
						tsColumnsCount += 1
					Case "STATUS_CHECK_DESCR"
						clmTextColumn4512U.HeaderText = "Статус" & vbCrLf _
						 & "ЭС"
						clmTextColumn4512U.MappingName = "STATUS_CHECK_DESCR"
						clmTextColumn4512U.Width = 300
						ts.GridColumnStyles.Add(clmTextColumn4512U)
						tsColumnsCount += 1
					Case "DKOR"
						clmTextColumn4512U.HeaderText = "Дата" & vbCrLf _
						 & "корректировки"
						clmTextColumn4512U.MappingName = "DKOR"
						clmTextColumn4512U.Width = 100
						clmTextColumn4512U.Alignment = HorizontalAlignment.Center
						clmTextColumn4512U.Format = "dd.MM.yyyy"
						ts.GridColumnStyles.Add(clmTextColumn4512U)
						tsColumnsCount += 1
					Case "UID_NAME"
						clmTextColumn4512U.HeaderText = "Пользователь," & vbCrLf _
						 & "выполнявший" & vbCrLf _
						 & "корректировку"
						clmTextColumn4512U.MappingName = "UID_NAME"
						clmTextColumn4512U.Width = 120
						clmTextColumn4512U.Alignment = HorizontalAlignment.Center
						ts.GridColumnStyles.Add(clmTextColumn4512U)
						tsColumnsCount += 1
					Case "REPLY_FILENAME"
						clmTextColumn4512U.HeaderText = "Имя" & vbCrLf _
						 & "файла" & vbCrLf _
						 & "Квитанции"
						clmTextColumn4512U.MappingName = "REPLY_FILENAME"
						clmTextColumn4512U.Width = 240
						clmTextColumn4512U.Alignment = HorizontalAlignment.Left
						ts.GridColumnStyles.Add(clmTextColumn4512U)
						tsColumnsCount += 1
					Case "D_REPLY"
						clmTextColumn4512U.HeaderText = "Дата" & vbCrLf _
						 & "формирования" & vbCrLf _
						 & "Квитанции"
						clmTextColumn4512U.MappingName = "D_REPLY"
						clmTextColumn4512U.Width = 110
						clmTextColumn4512U.Alignment = HorizontalAlignment.Center
						clmTextColumn4512U.Format = "dd.MM.yyyy"
						ts.GridColumnStyles.Add(clmTextColumn4512U)
						tsColumnsCount += 1
					Case "D_ES"
						clmTextColumn4512U.HeaderText = "Дата" & vbCrLf _
						 & "и время" & vbCrLf _
						 & "формирования ЭС"
						clmTextColumn4512U.MappingName = "D_ES"
						clmTextColumn4512U.Width = 110
						clmTextColumn4512U.Alignment = HorizontalAlignment.Center
						clmTextColumn4512U.Format = "dd.MM.yyyy HH:mm:ss"
						ts.GridColumnStyles.Add(clmTextColumn4512U)
						tsColumnsCount += 1
					Case "SIZE_ES"
						clmTextColumn4512U.HeaderText = "Размер" & vbCrLf _
						 & "в байтах" & vbCrLf _
						 & "ЭС"
						clmTextColumn4512U.MappingName = "SIZE_ES"
						clmTextColumn4512U.Width = 150
						clmTextColumn4512U.Alignment = HorizontalAlignment.Center
						ts.GridColumnStyles.Add(clmTextColumn4512U)
						tsColumnsCount += 1
				End Select
			Next
			'####################################################
			'==== ОСНОВНЫЕ настройки таблицы ====
			'####################################################
			GridDoc.TableStyles.Clear()
			GridDoc.TableStyles.Add(ts)
			GridDoc.Refresh()
			GridDocCount = LC_DataView.Count
			' The counter shows position and total; for example, the 3rd row of 10 shows "3 / 10",
			' and an empty view shows "0 / 0".
			LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
			'#############################################################################
			Common.PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", pID)
			'#############################################################################
			FillFieldsCurEM()
			' The save buttons work on the current row or on the whole file, so they are enabled
			' only when the filtered view has rows.
			If GridDocCount > 0 Then
				btnSave.Enabled = True
				btnSaveStatusOK.Enabled = True
				btnSaveStatusERROR.Enabled = True
				btnSaveStatusNULL.Enabled = True
			Else
				btnSave.Enabled = False
				btnSaveStatusOK.Enabled = False
				btnSaveStatusERROR.Enabled = False
				btnSaveStatusNULL.Enabled = False
			End If
			' The audit restriction is applied last so that it overrides the row-count rule above.
			If BCCAS.Current.User.IsAUDIT Then
				btnDelReplyInDB.Enabled = False
				btnSave.Enabled = False
				btnSaveStatusOK.Enabled = False
				btnSaveStatusERROR.Enabled = False
				btnSaveStatusNULL.Enabled = False
			End If


		Catch ex As Exception
			' ex.ToString puts the exception type and stack into the message, not only its text.
			Common.MsgError("Ошибка при отборе ЭС, отправленных в ЦБ России." & vbCrLf & ex.ToString, Me.Text)
		Finally
			Common.gConString.Close()
		End Try
	End Sub
	'#############################################################################
	Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
		' Clicking a column header sorts the grid and moves the current row. On the next paint,
		' the message that was current is found again by NPP_ID and the clicked column is
		' reselected.
		If FlagForPaint Then
			' 0 means no row was current, so there is nothing to find.
			If CurrentNPP_ID > 0 Then
				Common.PositionInGrid(Me.Name, 0, GridDoc, GridDocCount, ts, tsColumnsCount, "NPP_ID", CurrentNPP_ID)
			End If
			GridDoc.CurrentCell = New DataGridCell(GridDoc.CurrentRowIndex, CurrentColumn)
			' Cleared so the restore happens once per header click and not on every repaint.
			FlagForPaint = False
		End If
	End Sub
	'#############################################################################
	Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
		' Keeps the counter in step with the selected row and refills the edit fields for it.
		LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
		FillFieldsCurEM()
	End Sub

	'#############################################################################
	Private Sub FillFieldsCurEM()
		' Reset first so that an empty grid leaves no message id for Paint to restore, and no
		' reply file of another row is saved for this one.
		CurrentNPP_ID = 0
		strFULLNAME_FILE_FROM_DB_TEMP = ""
		strFULLNAME_FILE_FOR_DB = ""
		' Fields are filled only when a row is current and the view is not empty; otherwise they
		' are cleared.
		If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then
			' Stored for GridDoc_Paint, which uses it to find this message again after a sort.
			CurrentNPP_ID = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))
			' Maps status codes to combo entries: null selects entry 0 (sent and awaiting a
			' receipt), "1" selects entry 1 (non-acceptance) and "0" selects entry 2 (acceptance).
			' btnSave_Click applies the reverse mapping.
			If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK"))) Then
				cmbStatus_Check.SelectedIndex = 0
			Else
				Select Case GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "STATUS_CHECK")).ToString
					Case "0"
						cmbStatus_Check.SelectedIndex = 2
					Case "1"
						cmbStatus_Check.SelectedIndex = 1
				End Select
			End If

			If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))) Then
				tbD_REPLY.Text = ""
			Else
				tbD_REPLY.Text = Format(CDate(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "D_REPLY"))), "dd.MM.yyyy")
			End If
			'
			If IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY")) Then
				LblImageInDB.Text = ""
			Else
				LblImageInDB.Text = "В базе данных есть файл с Квитанцией: "
				' A stored reply with no file name is labelled as an unnamed .txt file.
				If IsDBNull(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME"))) Then
					LblImageInDB.Text += "<без имени>" & ".txt"
				Else
					LblImageInDB.Text += GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString
				End If
			End If
			'
			If Not IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY")) Then
				Dim strNPP_FILENAME As String = ""
				' The stored bytes are written to a temp file named after REPLY_FILENAME, so the
				' viewer can open them and SaveEM can send them again.
				Dim B() As Byte = CType(DS.Tables(0).Rows(CurRowInDS(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID"))))("REPLY"), Byte())
				' The whole stored reply is written back.
				Dim UB As Long = B.Length
				strNPP_FILENAME = BCCAS.SpecialDirectory.CreateTempFile(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "REPLY_FILENAME")).ToString)
				' Any nonzero length converts to True, so the file is written only when a temp
				' path was returned.
				If strNPP_FILENAME.Length Then
					Dim FSTR As FileStream = New FileStream(strNPP_FILENAME, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Write)
					Try
						FSTR.Write(B, 0, UB)
						' Both paths are set only after the write succeeds. If it fails they stay
						' empty, so no reply file is shown or sent for this row.
						strFULLNAME_FILE_FROM_DB_TEMP = strNPP_FILENAME
						strFULLNAME_FILE_FOR_DB = strNPP_FILENAME
					Catch e_IO As IOException
						Common.MsgError("Ошибка при записи файла на диск. " & vbCrLf _
						  & e_IO.Message & vbCrLf _
						  & e_IO.Source.ToString(), "Сообщение об ошибке")
						Return
					Finally
						FSTR.Close()
					End Try
				End If
			End If
		Else
			ClearFieldsCurEM()
		End If
	End Sub
	'#############################################################################
	Private Function CurRowInDS(ByVal NPP_ID As Integer) As Integer
		' Scans every DS row and returns the position of the first one whose NPP_ID matches. A
		' linear search is used because DS rows keep their loaded order while the grid view is
		' filtered and sorted.
		Dim i As Integer
		For i = 0 To DS.Tables(0).Rows.Count - 1
			If DS.Tables(0).Rows(i).Item("NPP_ID") = NPP_ID Then
				Return i
			End If
		Next
	End Function
	'#############################################################################
	Private Sub ClearFieldsCurEM()
		' -1 leaves no status selected.
		cmbStatus_Check.SelectedIndex = -1
		tbD_REPLY.Text = ""
		tbReplyFile.Text = ""
		LblImageInDB.Text = ""
	End Sub
	'#############################################################################
	Private Function Check() As Boolean
		' The reply file box is optional. When it is empty, strFULLNAME_FILE_FOR_DB keeps the temp
		' copy of the stored reply, or stays empty if the row has none.
		Check = False
		'
		'
		If tbReplyFile.Text.Trim().Length > 0 Then
			' A typed path that does not exist stops the save and sends focus to the browse
			' button.
			If Not System.IO.File.Exists(tbReplyFile.Text.Trim()) Then
				Beep()
				MsgBox("Указанный файл с Квитанцией из ФТС не найден.", MsgBoxStyle.Exclamation, Me.Text)
				BtnFolderBrowser.Focus()
				Return False
			Else
				' A file chosen here replaces the stored reply on the next save.
				strFULLNAME_FILE_FOR_DB = tbReplyFile.Text.Trim()
			End If
		End If
		'
		Check = True
	End Function
	'##################################################################################################################################################################################################################
	'##################################################################################################################################################################################################################
	'##################################################################################################################################################################################################################
	'==== коррекция таблицы P788_ES_ARJ_DETAILS  =====================================================================================================================================================================
	'==== кнопка СОХРАНИТЬ ==========================================================================================================================================================================================
	'##################################################################################################################################################################################################################
	'##################################################################################################################################################################################################################
	'##################################################################################################################################################################################################################
	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
		' The combo index becomes the status code: 1 gives "1" (non-acceptance), 2 gives "0"
		' (acceptance), and 0 or no selection gives "NULL". For example, selecting the acceptance
		' entry at index 2 sends 0.
		Dim pSTATUS_CHECK As String = "NULL"
		Select Case cmbStatus_Check.SelectedIndex
			Case 1 : pSTATUS_CHECK = "1"
			Case 2 : pSTATUS_CHECK = "0"
		End Select
		'
		'
		SaveEM(pSTATUS_CHECK)
	End Sub
	Private Sub btnbtnSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusERROR.Click
		' Asks for confirmation, then gives every message of the file status 1, which is
		' non-acceptance.
		If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ""Получена квитанция о непринятии ?""", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
		SetStatusForAllEM("1")
	End Sub
	'#############################################################################
	'======== выбор и сохранение Квитанции  ====================================
	'#############################################################################
	Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
		' Builds the file dialog filter from the current message's ND name, so reply files whose
		' names contain that name are listed first.
		Dim strCurrentFile As String = ""
		Dim strPatternST As String = ""
		Dim strPatternSPS As String = ""
		Dim strMess As String = ""
		If GridDoc.CurrentRowIndex >= 0 Then
			strCurrentFile = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "ND")).ToString
			' The first character and everything from the first dot on are dropped. For example,
			' ND "ABC123.XML" has its dot at index 6, so Substring(1, 5) gives "BC123" and the
			' pattern becomes "*BC123".
			strPatternST = "*" + strCurrentFile.Substring(1, strCurrentFile.IndexOf(".") - 1)
			' Both patterns are built from the same expression, so they are equal.
			strPatternSPS = "*" + strCurrentFile.Substring(1, strCurrentFile.IndexOf(".") - 1)
			strMess = "Text Format (" + strPatternST + ".TXT;" + strPatternST + ".RTF;" + strPatternST + ".XML;" + strPatternSPS + ".TXT;" + strPatternSPS + ".RTF;" + strPatternSPS + ".XML)|" + strPatternST + ".TXT;" + strPatternST + ".RTF;" + strPatternST + ".XML" + strPatternSPS + ".TXT;" + strPatternSPS + ".RTF;" + strPatternSPS + ".XML|All files (*.*)|*.*"
		Else
			' With no current row, all text, RTF and XML files are offered.
			strMess = "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|All files (*.*)|*.*"
		End If
		'
		OpenFileDialog1.Title = "Выбор файла с квитанцией из ФТС России "
		OpenFileDialog1.Filter = strMess
		'
		If Common.gPathToES788P_KVIT.ToString.Trim().Length > 0 AndAlso System.IO.Directory.Exists(Common.gPathToES788P_KVIT.ToString) Then
			OpenFileDialog1.InitialDirectory = Common.gPathToES788P_KVIT.ToString
		End If
		'
		If OpenFileDialog1.ShowDialog() = DialogResult.OK AndAlso OpenFileDialog1.FileName.Trim.Length > 0 Then
			tbReplyFile.Text = OpenFileDialog1.FileName.Trim()
			' After a file is chosen, the status is guessed from the first letter of its name.
			AutoFillStatusEM()
		End If
		'
		OpenFileDialog1.Dispose()
	End Sub
	Private Sub AutoFillStatusEM()
		' Needs more than one character in the box before looking at the name.
		If tbReplyFile.Text.Trim().Length > 1 Then
			' The first character of the file name (not the folder) decides the status. "F"
			' selects acceptance and "E" selects non-acceptance; for example, "F123.xml" selects
			' the acceptance entry. Any other letter clears the selection.
			Select Case System.IO.Path.GetFileName(tbReplyFile.Text.Trim()).Substring(0, 1)
				Case "F"
					cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получена квитанция о принятии")
				Case "E"
					cmbStatus_Check.SelectedIndex = cmbStatus_Check.FindStringExact("Получена квитанция о непринятии")
				Case Else
					cmbStatus_Check.SelectedIndex = -1
			End Select
		End If
	End Sub
	Private Sub TxtReplyFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbReplyFile.TextChanged
		' The view button is enabled only while the box names a file that exists.
		btnShowReply.Enabled = False
		If tbReplyFile.Text.Trim().Length > 0 Then
			If System.IO.File.Exists(tbReplyFile.Text.Trim()) Then
				btnShowReply.Enabled = True
			End If
		End If

	End Sub
	Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
		' Opens the temp copy written by FillFieldsCurEM; the path is empty when the row has no
		' stored reply.
		If strFULLNAME_FILE_FROM_DB_TEMP.Trim().Length > 0 Then VK.ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
	End Sub
	Private Sub btnSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusOK.Click
		' Asks for confirmation, then gives every message of the file status 0, which is
		' acceptance.
		If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ""Получена квитанция о принятии"" ?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
		SetStatusForAllEM("0")
	End Sub
	Private Sub btnSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveStatusNULL.Click
		' Asks for confirmation, then clears the status of every message to null, which is the
		' sent and awaiting state.
		If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ""Отправлено (ожидает квитанции о принятии/непринятии)"" ?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
		SetStatusForAllEM("NULL")
	End Sub
	Private Sub btnDelReplyInDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
		' Asks for confirmation before deleting the stored reply of the current message.
		If BCCAS.Message.Question("Вы действительно хотите удалить из базы данных файл с Квитанцией о принятии/непринятии из ФТС России?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
		DeleteReplyFromDB()
	End Sub

	Private Sub DeleteReplyFromDB()
		' Calls the delete procedure for the current message and reads the return code from the
		' first result row's RC column: 0 is success, 10 is a delete error and 15 means the
		' archive file is missing.
		Dim ds As New DataSet

		Try

			Dim adp As New SqlDataAdapter("EXECUTE P788_ES_ARJ_DETAILS_DELETE_REPLY @BANK_ID	      = @p_BANK_ID, " _
			 & "@FILE_ID          = @p_FILE_ID, " _
			 & "@NPP_ID           = @p_NPP_ID," _
			 & " @UID              = @p_UID," _
			 & " @RC               = 0", Common.gConString)
			adp.SelectCommand.Parameters.AddWithValue("@p_BANK_ID", BCCAS.Current.Bank.ID)
			adp.SelectCommand.Parameters.AddWithValue("@p_FILE_ID", saveFILE_ID)
			' The message is identified by the NPP_ID read from the current grid row.
			adp.SelectCommand.Parameters.AddWithValue("@p_NPP_ID", GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
			adp.SelectCommand.Parameters.AddWithValue("@p_UID", BCCAS.Current.User.UID)
			adp.SelectCommand.CommandTimeout = Common.gCommandTimeout
			adp.Fill(ds)
			'
			Select Case CType(ds.Tables(0).Rows(0).Item("RC"), Integer)
				Case 0
					saveFlag_Update_OK = True
					' Reload keeps the same message selected. FillFieldsCurEM then finds no REPLY
					' and clears the label, which disables the view and delete buttons.
					FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
					' Cleared so a later save does not send the deleted reply back.
					strFULLNAME_FILE_FOR_DB = ""
					MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление из базы данных файла с квитанцией из ФТС России")
				Case 10
					Common.MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФТС России.", "Удаление из базы данных файла с квитанцией из ФТС России")
					Exit Sub
				Case 15
					Common.MsgError("Архивный файл не найден. Обновите список архивных файлов.", "Удаление из базы данных файла с квитанцией из ФТС России")
					Exit Sub
			End Select
		Catch ex As Exception
			Common.MsgError("Ошибка при удалении из базы данных файла с квитанцией из ФТС России." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
		Finally
			Common.gConString.Close()
		End Try
	End Sub
	Private Sub SaveEM(ByVal pSTATUS_CHECK As String)
		' Saves the current message. Check first validates the reply file, then the file is read
		' into B and sent to P788_ES_ARJ_DETAILS_UPDATE, whose output @RC decides the result.
		Dim ds As New DataSet
		Dim ReturnCode As Integer

		' B keeps this one byte only when no file path is set, and in that case @REPLY is not
		' sent.
		Dim B() As Byte = New Byte() {CByte(0)}
		If Not Check() Then Exit Sub
		'=================
		If strFULLNAME_FILE_FOR_DB.Trim().Length > 0 Then
			Dim FSTR As FileStream = New FileStream(strFULLNAME_FILE_FOR_DB.Trim, System.IO.FileMode.OpenOrCreate, System.IO.FileAccess.Read)
			' ReDim B(n - 1) makes exactly n elements, so the file is sent as it is as @REPLY.
			ReDim B(CInt(FSTR.Length) - 1)
			Try
				' The whole file is read in one call into the buffer sized above.
				FSTR.Read(B, 0, FSTR.Length)
			Catch e_IO As IOException
				' A read error stops the save before the database is touched.
				B = Nothing
				Common.MsgError("Ошибка при чтении файла с квитанцией из ФТС России:" + Chr(13) + Chr(10) + strFULLNAME_FILE_FOR_DB.Trim() + Chr(13) + Chr(10) + e_IO.Message + Chr(13) + Chr(10) + e_IO.Source.ToString(), "Чтение файла с квитанцией из ФТС России.")
				Return
			Finally
				FSTR.Close()
			End Try
		End If
		'=================
		Try
			' The connection is opened here because ExecuteNonQuery needs an open connection; the
			' adapters elsewhere open it for themselves.
			Common.gConString.Open()
			Dim cmd As New System.Data.SqlClient.SqlCommand
			cmd.CommandType = System.Data.CommandType.StoredProcedure
			cmd.CommandText = "P788_ES_ARJ_DETAILS_UPDATE"
			cmd.Connection = Common.gConString
			' @RC is an output parameter read after the call; 0 is success, 10 an update error and
			' 15 a missing message.
			cmd.Parameters.Add(New SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
			cmd.Parameters.Add(New SqlParameter("@BANK_ID", BCCAS.Current.Bank.ID))
			cmd.Parameters.Add(New SqlParameter("@UID", BCCAS.Current.User.UID))
			' Both ids are converted to Integer, so a non-numeric value throws and is reported by
			' the Catch below.
			cmd.Parameters.Add(New SqlParameter("@FILE_ID", CInt(saveFILE_ID)))
			cmd.Parameters.Add(New SqlParameter("@NPP_ID", CInt(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))))
			' "NULL" is sent as a database null, meaning the message was sent and still awaits a
			' receipt.
			If pSTATUS_CHECK.Trim = "NULL" Then
				cmd.Parameters.Add(New SqlParameter("@STATUS_CHECK", System.DBNull.Value))
			Else
				cmd.Parameters.Add(New SqlParameter("@STATUS_CHECK", CInt(pSTATUS_CHECK)))
			End If
			'
			If tbD_REPLY.Text.Trim().Length > 0 Then cmd.Parameters.Add(New SqlParameter("@D_REPLY", Common.Convert_DDdotMMdotYYYY_To_Date(tbD_REPLY.Text.Trim)))
			If strFULLNAME_FILE_FOR_DB.Trim().Length > 0 Then
				' Only the file name is stored, not the folder; for example, a full path ending in
				' "F123.xml" is stored as "F123.xml".
				cmd.Parameters.Add(New SqlParameter("@REPLY_FILENAME", System.IO.Path.GetFileName(strFULLNAME_FILE_FOR_DB.Trim)))
				cmd.Parameters.Add(New SqlParameter("@REPLY", B))
			End If
			'
			cmd.ExecuteNonQuery()
			'
			ReturnCode = cmd.Parameters("@RC").Value
			'
			Select Case ReturnCode
				Case 10
					Common.MsgError("Ошибка при обновлении ЭС.", Me.Text)
					Exit Sub
				Case 15
					Common.MsgError("ЭС не найдено. Обновите список.", Me.Text)
					Exit Sub
				Case 0
					saveFlag_Update_OK = True
					' Reload keeps the same message selected and shows the saved values.
					FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
					MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
			End Select
		Catch SQLExc As Exception
			Common.MsgError("Ошибка при коррекции информации в таблице P788_ES_ARJ_DETAILS." & vbCrLf & SQLExc.ToString, Me.Text)
		Finally
			Common.gConString.Close()
		End Try
	End Sub
	Private Sub SetStatusForAllEM(ByVal pSTATUS_CHECK As String)
		' Sets one status on every message of the archive file in a single procedure call. The
		' status goes as the string "0" or "1", or as a database null for "NULL".
		Dim ds As New DataSet
		Try

			Dim adp As New SqlDataAdapter("EXECUTE P788_ES_ARJ_DETAILS_UPDATE_STATUS @BANK_ID	      = @p_BANK_ID, " _
			& "@FILE_ID          = @p_FILE_ID, " _
			& "@STATUS_CHECK     = @p_STATUS_CHECK, " _
			& "@UID              = @p_UID," _
			& " @RC               = 0", Common.gConString)
			adp.SelectCommand.Parameters.AddWithValue("@p_BANK_ID", BCCAS.Current.Bank.ID)
			adp.SelectCommand.Parameters.AddWithValue("@p_FILE_ID", saveFILE_ID)
			If pSTATUS_CHECK = "NULL" Then
				adp.SelectCommand.Parameters.AddWithValue("@p_STATUS_CHECK", System.DBNull.Value)
			Else
				adp.SelectCommand.Parameters.AddWithValue("@p_STATUS_CHECK", pSTATUS_CHECK)
			End If
			adp.SelectCommand.Parameters.AddWithValue("@p_UID", BCCAS.Current.User.UID)
			adp.SelectCommand.CommandTimeout = Common.gCommandTimeout
			adp.Fill(ds)
			'
			Select Case CType(ds.Tables(0).Rows(0).Item("RC"), Integer)
				Case 0
					saveFlag_Update_OK = True
					' Reloads while keeping the current message selected. The current row is read
					' before the reload, so it must exist.
					FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
					MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
				Case 10
					Common.MsgError("Ошибка при установке статуса всем ЭС.", Me.Text)
					Exit Sub
				Case 15
					Common.MsgError("Архивный файл не найден в базе данных.", Me.Text)
					Exit Sub
			End Select
		Catch ex As Exception
			Common.MsgError("Ошибка при коррекции информации в таблице P788_ES_ARJ_DETAILS." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
		Finally
			Common.gConString.Close()
		End Try
	End Sub
	'==== контекстное меню ========================================================================================
	Private Sub CntMnu788P_JOURNALD_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnu788P_JOURNALD.Popup
		' The bulk-status items start disabled, are enabled when a row is current, and are
		' disabled again for audit users.
		MnuSaveStatusOK.Enabled = False
		MnuSaveStatusERROR.Enabled = False
		MnuSaveStatusNULL.Enabled = False
		If GridDoc.CurrentRowIndex >= 0 Then
			MnuSaveStatusOK.Enabled = True
			MnuSaveStatusERROR.Enabled = True
			MnuSaveStatusNULL.Enabled = True
		End If
		If BCCAS.Current.User.IsAUDIT Then
			MnuSaveStatusOK.Enabled = False
			MnuSaveStatusERROR.Enabled = False
			MnuSaveStatusNULL.Enabled = False
		End If
		'
		MnuColor.Enabled = True
		' The menu caption shows the opposite of the current state: "Отключить" (turn off) while
		' coloring is on, "Включить" (turn on) while it is off.
		If Priz_Color Then
			MnuColorOff.Text = "Отключить"
		Else : MnuColorOff.Text = "Включить"
		End If
	End Sub
	Private Sub MnuShowLeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLeg.Click
		' Opens the colour legend dialog modally.
		Dim F As New FrmLegenda4512U_JOURNAL_DETAILS("ЭС")
		F.ShowDialog()
	End Sub
	Private Sub MnuColorOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOff.Click
		' Flips the coloring flag; the loop below pushes the new value into the column styles that
		' already exist.
		Priz_Color = Not Priz_Color
		' The column styles keep the flag they were built with, so each gets the new one.
		For Each cs As DataGridColumnStyle In ts.GridColumnStyles
			If TypeOf cs Is ClsStyle4512U_JOURNALD Then CType(cs, ClsStyle4512U_JOURNALD).Style4512U_JOURNALD("STATUS_CHECK", GridDoc, Priz_Color)
		Next
		' Repaints so the new coloring shows at once.
		GridDoc.Refresh()
	End Sub
	Private Sub MnuSaveStatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusOK.Click
		' Same action as btnSaveStatusOK: all messages get status 0.
		If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ""Получена квитанция о принятии"" ?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
		SetStatusForAllEM("0")
	End Sub
	Private Sub MnuSaveStatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusERROR.Click
		' Same action as btnSaveStatusERROR: all messages get status 1.
		If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ""Получена квитанция о непринятии"" ?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
		SetStatusForAllEM("1")
	End Sub
	Private Sub MnuSaveStatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaveStatusNULL.Click
		' Same action as btnSaveStatusNULL: all messages get a null status.
		If BCCAS.Message.Question("Вы действительно хотите установить всем ЭС статус ""Отправлено (ожидает квитанции о принятии/непринятии)"" ?", Me.Text, True) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub
		SetStatusForAllEM("NULL")
	End Sub
	Private Sub MnuFiltrAllEM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrAllEM.Click
		SetFiltrEM_All()
	End Sub
	Private Sub SetFiltrEM_All()
		' Each filter setter stores its mode and sets the grid caption, then reloads. It passes
		' the current NPP_ID when a row is current so the same message stays selected if it passes
		' the filter, and 0 otherwise. Mode 0 also hides the caption.
		intFiltr = 0
		GridDoc.CaptionVisible = False
		GridDoc.CaptionText = ""
		If GridDoc.CurrentRowIndex >= 0 Then
			FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
		Else
			FillGrid(0)
		End If
	End Sub
	Private Sub SetFiltrEM_StatusOK()
		' Mode 1 keeps STATUS_CHECK = 0 rows, the acceptance status named in the caption.
		intFiltr = 1
		GridDoc.CaptionVisible = True
		GridDoc.CaptionText = " фильтр -> Получена квитанция о принятии"
		If GridDoc.CurrentRowIndex >= 0 Then
			FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
		Else
			FillGrid(0)
		End If
	End Sub
	Private Sub MnuFiltrGTD_StatusOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusOK.Click
		SetFiltrEM_StatusOK()
	End Sub
	Private Sub SetFiltrEM_StatusERROR()
		' Mode 2 keeps STATUS_CHECK = 1 rows, the non-acceptance status named in the caption.
		intFiltr = 2
		GridDoc.CaptionVisible = True
		GridDoc.CaptionText = " фильтр -> Получена квитанция о непринятии"
		If GridDoc.CurrentRowIndex >= 0 Then
			FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
		Else
			FillGrid(0)
		End If
	End Sub
	Private Sub MnuFiltrEM_StatusERROR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusERROR.Click
		SetFiltrEM_StatusERROR()
	End Sub
	Private Sub SetFiltrEM_StatusNULL()
		' Mode 3 keeps rows whose STATUS_CHECK is null, the sent and awaiting state.
		intFiltr = 3
		GridDoc.CaptionVisible = True
		GridDoc.CaptionText = " фильтр -> Отправлено (ожидает квитанции о принятии/непринятии)"
		If GridDoc.CurrentRowIndex >= 0 Then
			FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
		Else
			FillGrid(0)
		End If
	End Sub
	Private Sub MnuFiltrGTD_StatusNULL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuFiltrEM_StatusNULL.Click
		SetFiltrEM_StatusNULL()
	End Sub
	'#############################################################################
	Private Sub LblImageInDB_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles LblImageInDB.TextChanged
		' The label text is the signal for a stored reply: non-empty enables viewing it, and
		' deleting it for users other than audit users.
		If LblImageInDB.Text.Trim().Length > 0 Then
			btnShowReplyInDB.Enabled = True
			btnDelReplyInDB.Enabled = Not BCCAS.Current.User.IsAUDIT
		Else
			btnShowReplyInDB.Enabled = False
			btnDelReplyInDB.Enabled = False
		End If

	End Sub
	Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click
		' The receipt dialog is modal; the grid is reloaded after it closes so the rows reflect
		' the database, keeping the current message when there is one.
		Dim frmKVIT As New Frm788P_ES_KVIT
		frmKVIT.ShowDialog()
		If GridDoc.CurrentRowIndex >= 0 Then
			FillGrid(GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "NPP_ID")))
		Else
			FillGrid(0)
		End If
	End Sub
	Private Sub MnuKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuKVITOK.Click
		' The menu item reuses the button handler, so both do the same thing.
		btnKVITOK.PerformClick()
	End Sub
	Private Sub tbD_REPLY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY.KeyDown
		' Enter is consumed and moves focus to the status combo instead of being passed on.
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			cmbStatus_Check.Focus()
		End If
	End Sub
	Private Sub tbD_REPLY_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.LostFocus
		' The typed date is formatted when the box loses focus.
		Common.FormatInputDate(tbD_REPLY, True)
	End Sub
	Private Sub tbD_REPLY_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_REPLY.TextChanged
		' Each change of the date box is passed through the shared date input filter.
		Common.FiltrInputDate(tbD_REPLY)
	End Sub
	Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
		' Opens the chosen reply file; the button is enabled only while this path exists.
		VK.ShowByViewerFromReestr(tbReplyFile.Text.Trim, Me.Handle, False)
	End Sub
	Private Sub cmbStatus_Check_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbStatus_Check.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			' Enter moves focus to the next control in tab order instead of being passed to the
			' combo.
			SelectNextControl(sender, True, True, True, True)
		End If
	End Sub
	Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub
	'#############################################################################
	Private Sub GridDoc_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GridDoc.MouseUp
		' Only a header click arms the restore in GridDoc_Paint. The grid sorts on its own, and
		' the clicked column is remembered for the next paint.
		Dim myHitTest As System.Windows.Forms.DataGrid.HitTestInfo
		myHitTest = GridDoc.HitTest(e.X, e.Y)
		If myHitTest.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then
			FlagForPaint = True
			CurrentColumn = myHitTest.Column
		End If
	End Sub
End Class
