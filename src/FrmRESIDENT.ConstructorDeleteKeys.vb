' Builds the resident dialog for adding, editing or viewing one bank client, and deletes such a
' client through a stored procedure. The constructor fills every lookup combo box from stored
' procedures, resets the controls, loads the record in Edit mode, and only then sets the title and
' the save-button caption. Last, it hooks Enter-key navigation into the control tree. Deletion is
' a separate shared entry point. It checks the close flag, asks for confirmation and maps the
' procedure's @RC output code to a message. Only codes 0 and 100 notify the MDI Residents
' document.
Partial Public Class FrmRESIDENT
    Inherits System.Windows.Forms.Form

	Private _prClose As Boolean = False

    Public Sub New(ByVal operation As Action, Optional ByVal resident_id As Integer = 0)
		Me.InitializeComponent()
        ' Добавьте конструктор кода после вызова InitializeComponent().
        _userOperation = operation
        _residentID = resident_id

        ' The two buttons are shown only in Edit mode. In Insert and any other mode they stay
        ' hidden.
        buttonToOpenUK.Visible = operation = Action.Edit
        buttonToAllUK.Visible = operation = Action.Edit

        Dim x As BCCAS.Security.ExecuteQueryInfo

        ' A failed lookup query does not stop construction. The error is shown and the combo is
        ' left without a data source, so the form still opens.
        x = BCCAS.Security.Sql.ExecuteQuery(BCCAS.Current.Sql.NewSqlCommand("dbo.TYPES_RESIDENTS_SELECT", CommandType.StoredProcedure))
        If x.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            cmbTYPE.DataSource = x.DT
        Else
            BCCAS.Message.Error("Ошибка чтения справочника типов Клиентов Банка.", x.Error, Me.Text)
        End If

        ' Each pair holds the visible label as Key and the stored one-letter code as Value. The
        ' capacity of 2 matches the two entries added.
        Dim ds As New List(Of KeyValuePair(Of String, String))(2)
        ds.Add(New KeyValuePair(Of String, String)("Резидент", "R"))
        ds.Add(New KeyValuePair(Of String, String)("Нерезидент", "N"))
        cmbPR_REZ.DataSource = ds

        Dim ds2 As New List(Of KeyValuePair(Of String, String))(4)
        ' The leading empty pair lets the field start with no selection, and its value is an empty
        ' string.
        ds2.Add(New KeyValuePair(Of String, String)("", ""))
        ds2.Add(New KeyValuePair(Of String, String)("Адвокат", "2"))
        ds2.Add(New KeyValuePair(Of String, String)("Нотариус", "1"))
        ds2.Add(New KeyValuePair(Of String, String)("Иной", "0"))
        cmbFLP_PRIZ.DataSource = ds2

        x = BCCAS.Security.Sql.ExecuteQuery(BCCAS.Current.Sql.NewSqlCommand("dbo.TYPES_RESIDENTS_VID_SELECT", CommandType.StoredProcedure))
        If x.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            ' A blank row with VID_ID -1 is inserted at index 0, so the list opens on an empty
            ' choice ahead of the database rows.
            Dim newRow As DataRow = x.DT.NewRow
            newRow("VID_ID") = -1
            newRow("NAME") = ""
            x.DT.Rows.InsertAt(newRow, 0)

            cmbVID.DataSource = x.DT
        Else
            BCCAS.Message.Error("Ошибка чтения справочника видов экономической деятельности.", x.Error, Me.Text)
        End If

        x = BCCAS.Security.Sql.ExecuteQuery(BCCAS.Current.Sql.NewSqlCommand("dbo.OKSMT_SELECT", CommandType.StoredProcedure))
        If x.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            ' One query result feeds four combos. Each later combo binds to its own Copy of the
            ' table, so sorting by KOD in one source and by NAMES in another does not change the
            ' order or rows seen by the others.
            Dim bs As New BindingSource(x.DT, "")
            bs.Sort = "KOD ASC"
            cmbKSTR.DataSource = bs

            Dim bs2 As New BindingSource(x.DT.Copy, "")
            bs2.Sort = "NAMES ASC"
            cmbKSTR_Name.DataSource = bs2

            Dim bs3 As New BindingSource(x.DT.Copy, "")
            bs3.Sort = "KOD ASC"
            cmbLIVE_KSTR.DataSource = bs3

            Dim bs4 As New BindingSource(x.DT.Copy, "")
            bs4.Sort = "NAMES ASC"
            cmbLIVE_KSTR_Name.DataSource = bs4
        Else
            BCCAS.Message.Error("Ошибка чтения справочника стран мира.", x.Error, Me.Text)
        End If

        x = BCCAS.Security.Sql.ExecuteQuery(BCCAS.Current.Sql.NewSqlCommand("dbo.IDENTITY_DOCUMENT_SELECT", CommandType.StoredProcedure))
        If x.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            ' The blank first row uses DOCUMENT_ID -1 and a DBNull BIT_INTERNAL, so it carries no
            ' internal/external flag.
            Dim newRow As DataRow = x.DT.NewRow
            newRow("DOCUMENT_ID") = -1
            newRow("NAME") = ""
            newRow("BIT_INTERNAL") = DBNull.Value
            x.DT.Rows.InsertAt(newRow, 0)

            ' Both document-type combos show the same rows, but the second is bound to a copy. Its
            ' list is therefore separate from the first one's.
            cmbID_TYPE.DataSource = New BindingSource(x.DT, "")
            cmbRF_ID_TYPE.DataSource = New BindingSource(x.DT.Copy, "")
        Else
            BCCAS.Message.Error("Ошибка чтения документов, удостоверяющих личность физического лица.", x.Error, Me.Text)
        End If

        x = BCCAS.Security.Sql.ExecuteQuery(BCCAS.Current.Sql.NewSqlCommand("dbo.OKATO_SELECT", CommandType.StoredProcedure))
        If x.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            'Объявляем переменную bs, которая является BindingSource.
            Dim bs As New BindingSource(x.DT, "")
            ' Both territory combos are ordered by LIST_ORDER, not by code or name. The second
            ' combo uses a copy of the table.
            bs.Sort = "LIST_ORDER ASC"
            cmbOKATO.DataSource = bs
            Dim bs2 As New BindingSource(x.DT.Copy, "")
            bs2.Sort = "LIST_ORDER ASC"
            cmbLIVE_OKATO.DataSource = bs2
        Else
            BCCAS.Message.Error("Ошибка чтения справочника территорий (ОКАТО).", x.Error, Me.Text)
        End If

        ' ResetControls runs before FillResident. Whatever it puts into the controls is then
        ' overwritten by the loaded record, not the other way round.
        ResetControls(Me)
        If operation = Action.Edit Then
            ' In Insert mode resident_id keeps its default of 0 and nothing is loaded.
            FillResident(resident_id)
        End If

        ' The title is chosen after loading, so it reads _prClose as it stands at this point.
        ' Insert always gets the add title. Otherwise editing needs both an open record and Edit
        ' access on the Residents form, and every other case gets the view title, with a suffix
        ' when _prClose is set.
        Me.Text = If(_userOperation = Action.Insert, "Добавление Клиента Банка",
                                                    If(Not _prClose AndAlso MDI.IsAccess(MDI.MDIForm.Residents, BCCAS.Security.User.Access.Edit),
                                                        "Редактирование Клиента Банка",
                                                        "Просмотр Клиента Банка" & If(_prClose, " (информация закрыта для редактирования)", "")))
        buttonSave.Text = If(_userOperation = Action.Insert, "Добавить", "Сохранить")
		' Handlers are attached last, once every control exists. Controls added later receive no
		' Enter handling.
		Me.AddHandlerKeyDown(Me)
    End Sub

    Public Shared Sub DeleteResident(ByVal residentID As Integer)

        ' A PR_CLOSE value of "*" means the client is closed. Deletion is refused before any
        ' question is asked.
        If CStr(Read_RESIDENTS_REKV_by_ID(residentID, "PR_CLOSE")) = "*" Then
            BCCAS.Message.Information("Клиент Банка закрыт для редактирования.", "Перед удалением Клиента Банка откройте его для редактирования.", "Удаление информации о Клиенте Банка")
            Exit Sub
        End If
        ' Only an explicit No cancels. Any other dialog result goes on to the delete.
        If BCCAS.Message.Question("Вы действительно хотите удалить Клиента Банка?", "Удаление информации о Клиенте Банка", True) = DialogResult.No Then
            Exit Sub
        End If
        Dim newCommand As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("RESIDENTS_DELETE", CommandType.StoredProcedure)
        With newCommand
            .Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .Parameters.AddWithValue("@RESIDENT_ID", residentID)
            .Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            ' @RC is an output-only integer that the procedure fills in. It is read only after the
            ' command reports Success.
            .Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int)).Direction = ParameterDirection.[Output]
        End With
        Dim newResult As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(newCommand)
        If newResult.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            ' Code 0 means success. Codes 10 to 50 name the deletion step that failed. Code 100
            ' means the client was deleted but event registration failed. Codes 400 to 470 mean
            ' deletion was refused because records of that kind still exist for the client.
            Select Case CInt(newCommand.Parameters("@RC").Value)
                Case 0
                    ' The Residents document is told about the deletion on codes 0 and 100.
                    MDI.DeleteDocument(MDI.MDIForm.Residents)
                    BCCAS.Message.Information("Изменения внесены в базу данных.", "Удаление информации о Клиенте Банка")
                Case 10
                    BCCAS.Message.Information("Ошибка при удалении уполномоченных лиц.", "Удаление информации о Клиенте Банка")
                Case 20
                    BCCAS.Message.Information("Ошибка при удалении Иностранных Контрагентов.", "Удаление информации о Клиенте Банка")
                Case 30
                    BCCAS.Message.Information("Ошибка при удалении счетов.", "Удаление информации о Клиенте Банка")
                Case 35
                    BCCAS.Message.Information("Ошибка при удалении записей из Журнала формирования писем с сальдо по ПС.", "Удаление информации о Клиенте Банка")
                Case 40
                    BCCAS.Message.Information("Ошибка при удалении Клиента Банка.", "Удаление информации о Клиенте Банка")
                Case 50
                    BCCAS.Message.Information("Ошибка при удалении ссылок на графические документы.", "Удаление информации о Клиенте Банка")
                Case 100
                    MDI.DeleteDocument(MDI.MDIForm.Residents)
                    BCCAS.Message.Information("Клиент Банка был удален, но ошибка при регистрации события.", "Удаление информации о Клиенте Банка")
                Case 400
                    BCCAS.Message.Information("Клиент Банка удалению не подлежит. Cуществуют УК (ПС), оформленные на данного Клиента.", "Удаление информации о Клиенте Банка")
                Case 410
                    BCCAS.Message.Information("Клиент Банка удалению не подлежит. Cуществуют Справки о подтверждающих документах, оформленные на данного Клиента.", "Удаление информации о Клиенте Банка")
                Case 420
                    BCCAS.Message.Information("Клиент Банка удалению не подлежит. Cуществуют Справки о валютных операциях, оформленные на данного Клиента.", "Удаление информации о Клиенте Банка")
                Case 430
                    BCCAS.Message.Information("Клиент Банка удалению не подлежит. Cуществуют Справки о поступлении валюты РФ, оформленные на данного Клиента.", "Удаление информации о Клиенте Банка")
                Case 440
                    BCCAS.Message.Information("Клиент Банка удалению не подлежит. Cуществуют записи о резервировании, оформленные на данного Клиента.", "Удаление информации о Клиенте Банка")
                Case 450
                    BCCAS.Message.Information("Клиент Банка удалению не подлежит. Cуществуют записи о платежах, оформленные на данного Клиента.", "Удаление информации о Клиенте Банка")
                Case 460
                    BCCAS.Message.Information("Клиент Банка удалению не подлежит. Cуществуют записи о нарушениях, оформленные на данного Клиента.", "Удаление информации о Клиенте Банка")
                Case 470
                    BCCAS.Message.Information("Клиент Банка удалению не подлежит. Cуществуют записи о контрактах (договорах), оформленных на данного Клиента.", "Удаление информации о Клиенте Банка")
                Case Else
                    ' An unknown code is shown with its raw value, so a new procedure result shows
                    ' up as an error instead of passing silently.
                    BCCAS.Message.Error("Необработанный код возврата при удалении информации о Клиенте Банка: " & newCommand.Parameters("@RC").Value & ".", "Удаление информации о Клиенте Банка")
            End Select
        Else
            ' This branch covers a failure to execute the command itself, as distinct from a code
            ' returned by the procedure.
            BCCAS.Message.Error("Ошибка при удалении информации о Клиенте Банка.", newResult.Error, "Удаление информации о Клиенте Банка")
        End If

    End Sub

	''' <summary>
	''' The walk is recursive and goes depth-first through the control tree. Containers are always
	''' descended into, whatever their own TabStop, so nested fields get the handler. Calling it a
	''' second time would attach each handler twice.
	''' </summary>
	Private Sub AddHandlerKeyDown(ByVal parent As Control)
		For Each x As Control In parent.Controls
			If x.TabStop And Not TypeOf x Is Button Then
				AddHandler x.KeyDown, AddressOf Control_KeyDown
			End If
			If x.Controls.Count > 0 Then
				AddHandlerKeyDown(x)
			End If
		Next
	End Sub

	Public Sub Control_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		If TypeOf sender Is Button Then Exit Sub
		' Only Enter is handled. Marking it Handled stops the control from also acting on the key
		' itself.
		If e.KeyCode <> Keys.Enter Then Exit Sub
		e.Handled = True
		' Explicit jumps cover places where plain tab order would not move to the right field,
		' mainly where focus must cross to another tab page.
		If sender.Equals(cmbKSTR) Then
			' If dateDGREG is hidden, focus skips it and goes to the phone field.
			If dateDGREG.Visible Then
				dateDGREG.Focus()
			Else
				tbTEL.Focus()
			End If
		ElseIf sender.Equals(tbE_MAIL) Then
			' tabDocs may be absent from tabsResident. In that case focus jumps straight to the
			' address tab.
			If tabsResident.TabPages.Contains(tabDocs) Then
				tabsResident.SelectedTab = tabDocs
				tbFIO_F.Focus()
			Else
				tabsResident.SelectedTab = tabAdress
				cmbOKATO.Focus()
			End If
		ElseIf sender.Equals(tbPLACE_ROGD) Then
			tbID_SERIA.Focus()
		ElseIf sender.Equals(tbID_PLACE_KOD) Then
			' When groupRF is disabled, its fields are skipped and focus moves to the address tab.
			If groupRF.Enabled Then
				tbRF_ID_SERIA.Focus()
			Else
				tabsResident.SelectedTab = tabAdress
				cmbOKATO.Focus()
			End If
		ElseIf sender.Equals(dateRF_MCARD_D_END) Then
			tabsResident.SelectedTab = tabAdress
			cmbOKATO.Focus()
		ElseIf sender.Equals(tbADRESS) Then
			cmbLIVE_KSTR.Focus()
		ElseIf sender.Equals(cmbLIVE_KSTR) Then
			cmbLIVE_OKATO.Focus()
		ElseIf sender.Equals(tbLIVE_ADRESS) Then
			tabsResident.SelectedTab = tabDop
			tbTELEX.Focus()
		ElseIf sender.Equals(tbPRIM) Then
			tbPATH_TO_SELNEZO.Focus()
		ElseIf sender.Equals(tbPATH_TO_SELNEZO) Then
			' The last field on the extra tab wraps back to tbNAMER on the main tab, so pressing
			' Enter cycles through the form.
			tabsResident.SelectedTab = tabOsnovnie
			tbNAMER.Focus()
		Else
			' Every other control moves forward to the next tab stop, including nested controls,
			' and wraps around at the end.
			Me.SelectNextControl(sender, True, True, True, True)
		End If
	End Sub

End Class
