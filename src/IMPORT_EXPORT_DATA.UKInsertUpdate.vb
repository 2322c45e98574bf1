' Writes one loaded record set for a contract and its registration into the database inside a
' single transaction by calling a fixed sequence of stored procedures. The input is a flat array
' of field entries, each tagged with a target table, a column name, a row number and a value
' already prepared for SQL. Each stage picks out the entries for its table and turns each column
' name into a procedure parameter. The contract is written first because its ID and NPP feed the
' registration step, and the registration's PS ID in turn feeds every child-group insert. A
' failing step writes a message to the log writer and throws, so the whole transaction is rolled
' back and -1 is returned.
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath

Imports ClosedXML
Imports ClosedXML.Excel

Partial Module IMPORT_EXPORT_DATA

	''' <summary>
	''' Returns the PS ID of the inserted or updated registration on success, or -1 after a
	''' rollback. arDOG_IN_PART_ID is ByRef so the caller sees the final contract ID and NPP written
	''' into each of its elements. The Boolean flags decide which child groups are inserted. Several
	''' dates come from module-level strings (sD_PRED_OFORM_PEREOFORM_FROM_XML, sD_PRED_BANK_PS,
	''' sD_OFORM_PEREOFORM_PS), which must be set before the call.
	''' </summary>
	Private Function UKInsertUpdate(
				ByVal arLoad_UK() As strLoad_Document,
				ByVal NPP_DOC As String,
				ByVal sw As StreamWriter,
				ByVal intRESIDENT_ID As Integer,
				ByVal intPS_ID As Integer,
				ByVal intPARTNER_ID As Integer,
				ByRef arDOG_IN_PART_ID() As IN_PART_ID_FOR_DOGOVOR,
				ByVal iTypeLoad As Integer,
				ByVal DOG_FLAG As String,
				ByVal intDOG_ID As Integer,
				ByVal intDOG_NPP As Integer,
				ByVal sN_PS As String,
				ByVal blnTransh As Boolean,
				ByVal blnPerevod As Boolean,
				ByVal blnPS_MOD As Boolean,
				ByVal blnGraf_Vozvr As Boolean,
				ByVal blnZaim As Boolean,
				ByVal blnTHIRD_PARTY As Boolean) As Object

		' One command object is reused for every procedure call. Its CommandText and parameter
		' collection are replaced before each call, and all calls share its transaction.
		Dim command As New SqlClient.SqlCommand
		' Holds the return code of the most recent procedure checked through parRC; 0 means
		' success for each of them.
		Dim RC As Integer

		' i walks the field array; j walks row numbers within a group.
		Dim i, j As Integer

		' Reused for two separate decisions: first whether the contract is inserted or updated,
		' later whether the registration is.
		Dim blnINSERT As Boolean = True
		Dim STR_ERR As String = ""

		' The connection comes from a shared global and must be closed on entry. Open runs inside
		' the Try, and the Finally block always closes it.
		command.Connection = gConString
		command.CommandType = CommandType.StoredProcedure

		' Для получения пояснения к ошибке
		Dim parRC As New SqlClient.SqlParameter("RC", SqlDbType.Int)
		' parRC is created once and re-added after each Parameters.Clear. A SqlParameter can
		' belong to only one collection at a time, so the Clear before each re-add is what lets it
		' be reused.
		parRC.Direction = ParameterDirection.ReturnValue

		Try

			' Opening the connection and beginning the transaction inside the Try means a failure
			' here also goes through the Catch block and gives -1.
			command.Connection.Open()
			command.Transaction = command.Connection.BeginTransaction()

			' Признак добавления новых сведений или признак отмены транзакции
			blnINSERT = IIf((intDOG_ID <= 0) Or (intDOG_NPP <= 0) Or (DOG_FLAG = "1"), True, False)

			'=================================================================
			' ДОГОВОР

			' =================================
			' При ДОБАВЛЕНИИ сведений (загрузка)
			If blnINSERT Then
				' The contract is inserted when its ID or NPP is not positive, or when DOG_FLAG is
				' "1", even for an existing contract. Example: ID 57, NPP 2 and flag "1" give
				' DOGOVOR_INSERT with @DOG_ID_ORIGINAL = 57, and the new ID and NPP then replace
				' 57 and 2.
				command.CommandText = "DOGOVOR_INSERT"
			Else
				' An update keeps the given ID and NPP and passes them as inputs instead of
				' outputs.
				command.CommandText = "DOGOVOR_UPDATE"
			End If

			command.Parameters.Clear()

			' ЗНАЧЕНИЯ, ОБЩИЕ ДЛЯ ВСЕЙ ТАБЛИЦЫ

			command.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", gBANK_ID))
			command.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID", intRESIDENT_ID))
			command.Parameters.Add(New SqlClient.SqlParameter("@PARTNER_ID", intPARTNER_ID))
			' The contract kind is the single character at index 19 (the 20th) of the PS number. A
			' PS number shorter than 20 characters throws here, which rolls back and returns -1.
			command.Parameters.Add(New SqlClient.SqlParameter("@VID_KONTR", sN_PS.Substring(19, 1)))
			command.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))

			For i = 0 To arLoad_UK.Length - 1
				If arLoad_UK(i).NameTable = "DOGOVOR" Then
					' Only DOGOVOR entries are passed. Column names are used directly as parameter
					' names, so they must match the procedure's parameters. The one composite name
					' is the exception: its part before the triple underscore becomes the
					' parameter.
					Select Case arLoad_UK(i).NameColumn
						Case "F2_R3_G10___F2_R3_1_G9"
							command.Parameters.Add(New SqlClient.SqlParameter("@F2_R3_G10", arLoad_UK(i).ValueForSQL_CMD))
						Case Else
							command.Parameters.Add(New SqlClient.SqlParameter("@" + arLoad_UK(i).NameColumn, arLoad_UK(i).ValueForSQL_CMD))
					End Select
				End If
			Next

			' ЗНАЧЕНИЯ, ТОЛЬКО ДЛЯ НОВОГО ДОГОВОРА (ПРИ ЗАГРУЗКЕ)
			If blnINSERT Then
				' The load time is passed only on insert, so an update leaves it unchanged.
				command.Parameters.AddWithValue("@D_LOAD", Date.Now)
			End If

			' ЗНАЧЕНИЯ, ТОЛЬКО ДЛЯ ИЗМЕНЯЕМОГО ДОГОВОРА (БАНКОВСКИЙ / БЕЗ УЧЕТА ЗВОЗНИКШИХ СОБЫТИЙ)
			If blnINSERT Then
				' Оригинальное ИД договора в ВБК (для перенаправления документов при загрузке)
				command.Parameters.Add(New SqlClient.SqlParameter("@DOG_ID_ORIGINAL", IIf(intDOG_ID > 0, intDOG_ID, DBNull.Value)))

				' On insert the procedure returns the new contract ID and NPP through these output
				' parameters.
				command.Parameters.Add("@DOG_ID", SqlDbType.Int).Direction = ParameterDirection.Output
				command.Parameters.Add("@DOG_NPP", SqlDbType.Int).Direction = ParameterDirection.Output
			Else
				command.Parameters.AddWithValue("@DOG_ID", intDOG_ID)
				command.Parameters.AddWithValue("@DOG_NPP", intDOG_NPP)
			End If

			' @RC and @ERR_MSG are output parameters filled by the procedure. The status actually
			' checked is read from parRC below.
			command.Parameters.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
			command.Parameters.Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
			command.Parameters.Add(parRC)

			' ВЫПОЛНЯЕМ КОМАНДУ
			command.ExecuteNonQuery()

			' Lookup by the name RC finds parRC, the procedure's return value, not the @RC output.
			RC = command.Parameters("RC").Value

			' On success after an insert, the new contract ID and NPP overwrite the incoming
			' values. The registration step and the caller's array then use the new keys.
			If RC = 0 Then
				' УСПЕШНОЕ ДОБАВЛЕНИЕ
				If blnINSERT Then
					' Сохраняем ИД договора для поиска среди неприсвоенных при загрузке (поиск среди загруженных)
					intDOG_ID = command.Parameters("@DOG_ID").Value
					' Сохраняем NPP договора для поиска в создаваемых / изменяемых сведениях
					intDOG_NPP = command.Parameters("@DOG_NPP").Value
				End If
			Else
				' ОШИБКА
				STR_ERR = command.Parameters("@ERR_MSG").Value.ToString
				' The procedure's message is written to the log writer first, so it is kept even
				' after the Catch block turns the exception into a message box and -1.
				Call WriteTab(sw)
				Call WriteEnter(sw)
				Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
				UKInsertUpdate = -1
				' Throwing hands control to the Catch block, which rolls back everything done so
				' far, including the contract write.
				Throw New Exception("Ошибка при добавлении / изменении сведений о контракте (договоре)" & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
			End If

			'=================================================================
			' ПОСТАНОВКА НА УЧЕТ

			' Признак добавления новых сведений или признак отмены транзакции
			blnINSERT = IIf(intPS_ID = 0, True, False)

			' =================================
			' При ДОБАВЛЕНИИ сведений (загрузка)
			If blnINSERT Then
				' The registration is inserted only when intPS_ID is exactly 0. Any other value,
				' negative included, leads to UK_UPDATE with that ID.
				command.CommandText = "UK_INSERT"
			Else
				command.CommandText = "UK_UPDATE"
			End If

			' ЗНАЧЕНИЯ, ОБЩИЕ ДЛЯ ВСЕЙ ТАБЛИЦЫ

			command.Parameters.Clear()

			' Всегда указываем
			command.Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", gBANK_ID))
			command.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_ID", intRESIDENT_ID))

			command.Parameters.Add(New SqlClient.SqlParameter("@UID", BCCAS.Current.User.UID))
			' Unlike the contract, the registration gets the load time on both insert and update.
			command.Parameters.Add(New SqlClient.SqlParameter("@D_LOAD", Date.Now))

			' Дата, переведенная из строки
			If sD_PRED_OFORM_PEREOFORM_FROM_XML.Trim.Length = 0 Then
				' Если даты не была в файле ПС (для новых видов ПС, для которых отсутствует дата подачи в XML-файле)
				If sD_PRED_BANK_PS.Trim.Length > 0 Then
					' With no date in the XML, the bank's date string in dd.MM.yyyy form is used.
					' When that is blank too, the date is sent as NULL.
					command.Parameters.Add(New SqlClient.SqlParameter("@D_PRED", BCCAS.Convert.Date.FromString(sD_PRED_BANK_PS, "dd.MM.yyyy")))
				Else
					command.Parameters.Add(New SqlClient.SqlParameter("@D_PRED", DBNull.Value))
				End If
			Else
				' The XML date string goes through the year-month-day helper, so it is expected in
				' that order.
				command.Parameters.Add(New SqlClient.SqlParameter("@D_PRED", Convert_YYYY_MM_DD_To_Date(sD_PRED_OFORM_PEREOFORM_FROM_XML)))
			End If

			' iTypeLoad 0 maps to load type 4; any other value maps to 6.
			command.Parameters.Add(New SqlClient.SqlParameter("@TYPE_LOAD", IIf(iTypeLoad = 0, 4, 6)))

			' The contract keys from the previous step, new or existing, tie the registration to
			' its contract.
			command.Parameters.AddWithValue("@DOG_ID", intDOG_ID)
			command.Parameters.AddWithValue("@DOG_NPP", intDOG_NPP)

			' Теперь заполняем ПС соответствующими значениями
			For i = 0 To arLoad_UK.Length - 1
				' Both PS and UPOLNOMR entries go into the same registration call.
				If (arLoad_UK(i).NameTable = "PS") Or (arLoad_UK(i).NameTable = "UPOLNOMR") Then
					' Entries whose field is DOG_ID or DOG_NPP are skipped because those
					' parameters were already added above. Adding them again would pass duplicate
					' parameters.
					If (arLoad_UK(i).NameField <> "DOG_ID") And (arLoad_UK(i).NameField <> "DOG_NPP") Then
						' НАЧАЛО ЗАПОЛНЕНИЯ ПАРАМЕТРОВ ПС
						Select Case arLoad_UK(i).NameColumn

							' Each composite column name carries two form positions joined by a
							' triple underscore, and the procedure parameter is the part before
							' it. Example: F2_R61_G1___F2_R8_1_G1 becomes @F2_R61_G1.
							Case "F2_R61_G1___F2_R8_1_G1"
								command.Parameters.Add(New SqlClient.SqlParameter("@F2_R61_G1", arLoad_UK(i).ValueForSQL_CMD))

							Case "F2_R61_G2___F2_R8_1_G2"
								command.Parameters.Add(New SqlClient.SqlParameter("@F2_R61_G2", arLoad_UK(i).ValueForSQL_CMD))

							Case "F2_R61_G3___F2_R8_1_G3"
								command.Parameters.Add(New SqlClient.SqlParameter("@F2_R61_G3", arLoad_UK(i).ValueForSQL_CMD))

							Case "F2_R61_G4___F2_R8_1_G4"
								command.Parameters.Add(New SqlClient.SqlParameter("@F2_R61_G4", arLoad_UK(i).ValueForSQL_CMD))

							Case "F2_R62_G1___F2_R8_3_G1"
								command.Parameters.Add(New SqlClient.SqlParameter("@F2_R62_G1", arLoad_UK(i).ValueForSQL_CMD))

							Case "F2_R62_G2___F2_R8_3_G2"
								command.Parameters.Add(New SqlClient.SqlParameter("@F2_R62_G2", arLoad_UK(i).ValueForSQL_CMD))

							Case "F2_R62_G3_DATE___F2_R8_3_G3_DATE"
								command.Parameters.Add(New SqlClient.SqlParameter("@F2_R62_G3_DATE", arLoad_UK(i).ValueForSQL_CMD))

							Case "F2_R66_INVEST___F2_R9_3_INVEST"
								command.Parameters.Add(New SqlClient.SqlParameter("@F2_R66_INVEST", arLoad_UK(i).ValueForSQL_CMD))

							Case "F2_R67_SUM___F2_R9_4_SUM"
								command.Parameters.Add(New SqlClient.SqlParameter("@F2_R67_SUM", arLoad_UK(i).ValueForSQL_CMD))

							Case Else
								' Добавляем значение
								command.Parameters.Add(New SqlClient.SqlParameter("@" + arLoad_UK(i).NameColumn, arLoad_UK(i).ValueForSQL_CMD))
						End Select
						' КОНЕЦ ЗАПОЛНЕНИЯ ПАРАМЕТРОВ ПС
					End If
				End If
			Next

			'-----------------------------------------------------------------
			' ДАННЫЕ ПЕРЕОФОРМЛЕНИЯ
			If blnPerevod Then
				' FIRST_ROW takes the Row of the first matching entry, in array order, whose Row
				' is nonzero. LAST_ROW takes the largest Row among the transfer entries.
				Dim FIRST_ROW As Integer = 0
				Dim LAST_ROW As Integer = -1
				For i = 0 To arLoad_UK.Length - 1
					If arLoad_UK(i).NameTable = "PS_PEREVOD" Then
						If FIRST_ROW = 0 Then
							FIRST_ROW = arLoad_UK(i).Row
						End If
						If arLoad_UK(i).Row > LAST_ROW Then
							LAST_ROW = arLoad_UK(i).Row
						End If
					End If
				Next i

				' Передача дополнительной информации только по последнему неполному переоформлению
				For j = FIRST_ROW To LAST_ROW
					' Only the last transfer row contributes here, and only its D_OFORM_PEREVOD,
					' D_CLOSE and O_CLOSE values go to the registration call. Earlier rows are
					' inserted separately in the transfer stage below. Example: with rows 1 to 3,
					' only row 3's three values are passed.
					For i = 0 To arLoad_UK.Length - 1
						If (arLoad_UK(i).NameTable = "PS_PEREVOD") And (arLoad_UK(i).Row = j) Then
							If (j = LAST_ROW) AndAlso ((arLoad_UK(i).NameColumn = "D_OFORM_PEREVOD") _
									Or (arLoad_UK(i).NameColumn = "D_CLOSE") _
									Or (arLoad_UK(i).NameColumn = "O_CLOSE")) Then
								' Добавляем значение
								command.Parameters.Add(New SqlClient.SqlParameter("@" + arLoad_UK(i).NameColumn, arLoad_UK(i).ValueForSQL_CMD))
							End If
							' КОНЕЦ ЗАПОЛНЕНИЯ ПАРАМЕТРОВ ПС
						End If
					Next i
				Next j
			End If

			' A new registration receives its ID through an output parameter; an update passes the
			' known ID.
			If blnINSERT Then
				command.Parameters.Add("@PS_ID", SqlDbType.Int).Direction = ParameterDirection.Output
			Else
				command.Parameters.AddWithValue("@PS_ID", intPS_ID)
			End If

			command.Parameters.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
			command.Parameters.Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
			command.Parameters.Add(parRC)

			' ВЫПОЛНЯЕМ КОМАНДУ
			command.ExecuteNonQuery()

			RC = command.Parameters("RC").Value

			' After an insert, the new PS ID replaces 0, so every child-group call below and the
			' return value use it.
			If RC = 0 Then
				' УСПЕШНОЕ ДОБАВЛЕНИЕ
				If blnINSERT Then
					' Сохраняем ИД постановки на учет для поиска среди неприсвоенных при загрузке (поиск среди загруженных)
					intPS_ID = command.Parameters("@PS_ID").Value
				End If
			Else
				' ОШИБКА
				STR_ERR = command.Parameters("@ERR_MSG").Value.ToString
				Call WriteTab(sw)
				Call WriteEnter(sw)
				Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
				UKInsertUpdate = -1
				Throw New Exception("Ошибка при" & IIf(blnINSERT, " добавлении информации о постановке контракта / кредитного договора на учёт.",
															  " изменении информации контракта / кредитного договора, " &
															  "поставленного на учёт.") & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
			End If

			'-----------------------------------------------------------------
			' ИЗМЕНЯЕМЫЙ КОНТРАКТ (ДОГОВОР)
			If Not blnINSERT Then
				' Удаляем все периодические группы по данному ПС, которые были введены раньше
				command.CommandText = "UK_PERIODIC_GROUPS_DELETE"
				' On update, the previously stored periodic groups, modifications and third-party
				' links of this registration are deleted first. The inserts below then replace
				' them instead of adding to them.
				command.Parameters.Clear()

				With command.Parameters
					.AddWithValue("@BANK_ID", gBANK_ID)
					.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
					.AddWithValue("@PS_ID", intPS_ID)

					.Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
					.Add(parRC)
				End With

				' ВЫПОЛНЯЕМ КОМАНДУ
				command.ExecuteNonQuery()

				RC = command.Parameters("RC").Value

				' Here any nonzero return code aborts the load.
				If RC <> 0 Then
					STR_ERR = command.Parameters("@ERR_MSG").Value.ToString
					Call WriteTab(sw)
					Call WriteEnter(sw)
					Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
					UKInsertUpdate = -1
					Throw New Exception("Ошибка при удалении информации периодических групп." & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
				End If

				'-----------------------------------------------------------------
				' Удаляем все сведения о переоформлениях по данному ПС, которые были введены раньше
				command.CommandText = "UK_MOD_DELETE_ALL"
				command.Parameters.Clear()

				With command.Parameters
					.AddWithValue("@BANK_ID", gBANK_ID)
					.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
					.AddWithValue("@PS_ID", intPS_ID)

					' This call has no @ERR_MSG parameter, so the log message is a fixed text.
					.Add(parRC)
				End With

				' ВЫПОЛНЯЕМ КОМАНДУ
				command.ExecuteNonQuery()

				RC = command.Parameters("RC").Value

				' Only return code 100 aborts; any other nonzero code is passed over and the load
				' continues.
				If RC <> 0 Then
					If RC = 100 Then
						STR_ERR = "Ошибка при удалении сведений о переоформлениях."
						Call WriteTab(sw)
						Call WriteEnter(sw)
						Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
						UKInsertUpdate = -1
						Throw New Exception("Ошибка при удалении информации о переоформлениях: " & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
					End If
				End If

				'-----------------------------------------------------------------
				' Удаляем все сведения о третьих лицах по данному ПС, которые были введены раньше
				command.CommandText = "UK_THIRD_PARTY_DELETE_ALL"
				command.Parameters.Clear()

				With command.Parameters
					.AddWithValue("@BANK_ID", gBANK_ID)
					.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
					.AddWithValue("@PS_ID", intPS_ID)

					.Add(parRC)
				End With

				' ВЫПОЛНЯЕМ КОМАНДУ
				command.ExecuteNonQuery()

				RC = command.Parameters("RC").Value

				' As with modifications, only return code 100 stops the load here.
				If RC <> 0 Then
					If RC = 100 Then
						STR_ERR = "Ошибка при удалении сведений о третьих лицах."
						Call WriteTab(sw)
						Call WriteEnter(sw)
						Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
						UKInsertUpdate = -1
						Throw New Exception("Ошибка при удалении информации о третьем лице: " & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
					End If
				End If
			End If

			'=================================================================
			' ТРАНШ
			If blnTransh Then

				' Находим первую и последнюю строку транша
				Dim ROW_FROM As Integer = 0
				' The tranche row range is found the same way as the transfer rows: the first
				' nonzero Row in array order, up to the largest Row.
				Dim ROW_TO As Integer = -1
				For i = 0 To arLoad_UK.Length - 1
					If arLoad_UK(i).NameTable = "TRANSH" Then
						If ROW_FROM = 0 Then
							ROW_FROM = arLoad_UK(i).Row
						End If
						If arLoad_UK(i).Row > ROW_TO Then
							ROW_TO = arLoad_UK(i).Row
						End If
					End If
				Next

				' One UK_TRANSH_INSERT call is made per row number. All TRANSH entries with that
				' row become parameters, then the fixed keys and outputs are appended.
				For j = ROW_FROM To ROW_TO

					command.CommandText = "UK_TRANSH_INSERT"
					' Clearing for each row removes the previous row's values and frees parRC to
					' be added again.
					command.Parameters.Clear()

					' Проходим по строкам аргумента, чтобы отобрать нужные записи
					For i = 0 To arLoad_UK.Length - 1
						If (arLoad_UK(i).NameTable = "TRANSH") And (arLoad_UK(i).Row = j) Then
							' ДОБАВЛЕНИЕ ПАРАМЕТРОВ
							' Добавляем значение
							command.Parameters.Add(New SqlClient.SqlParameter("@" + arLoad_UK(i).NameColumn, arLoad_UK(i).ValueForSQL_CMD))
						End If
					Next

					' Добавляем новые или изменяемые сведеия
					With command.Parameters
						.AddWithValue("@BANK_ID", gBANK_ID)
						.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
						.AddWithValue("@PS_ID", intPS_ID)
						.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
						.Add("@TRANSH_ID", SqlDbType.Int).Direction = ParameterDirection.Output
						.Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
						.Add(parRC)
					End With

					' ВЫПОЛНЯЕМ КОМАНДУ
					command.ExecuteNonQuery()

					RC = command.Parameters("RC").Value

					If RC <> 0 Then
						' ОШИБКА
						STR_ERR = command.Parameters("@ERR_MSG").Value.ToString
						Call WriteTab(sw)
						Call WriteEnter(sw)
						Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
						UKInsertUpdate = -1
						Throw New Exception("Ошибка при добавлении информации о транше." & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
					End If
				Next
			End If

			'=================================================================
			' ПЕРЕВОД
			If blnPerevod Then

				Dim ROW_FROM As Integer = 0
				Dim ROW_TO As Integer = -1
				For i = 0 To arLoad_UK.Length - 1
					If arLoad_UK(i).NameTable = "PS_PEREVOD" Then
						If ROW_FROM = 0 Then
							ROW_FROM = arLoad_UK(i).Row
						End If
						If arLoad_UK(i).Row > ROW_TO Then
							ROW_TO = arLoad_UK(i).Row
						End If
					End If
				Next i

				' Все сведения о постановке по счету на учет, переводам и снятиях с учета, кроме последнего
				For j = ROW_FROM To ROW_TO
					' The last row is skipped because it was folded into the registration call
					' above. Example: rows 1 to 3 insert rows 1 and 2 here; with a single row
					' nothing is inserted.
					If j = ROW_TO Then
						Exit For
					End If

					command.CommandText = "UK_PEREVOD_INSERT"
					command.Parameters.Clear()

					' Проходим по строкам аргумента, чтобы отобрать нужные записи
					For i = 0 To arLoad_UK.Length - 1
						If (arLoad_UK(i).NameTable = "PS_PEREVOD") And (arLoad_UK(i).Row = j) Then
							' ДОБАВЛЕНИЕ ПАРАМЕТРОВ
							' Добавляем значение
							command.Parameters.Add(New SqlClient.SqlParameter("@" + arLoad_UK(i).NameColumn, arLoad_UK(i).ValueForSQL_CMD))
						End If
					Next

					' Добавляем новые или изменяемые сведеия
					With command.Parameters
						.AddWithValue("@BANK_ID", gBANK_ID)
						.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
						.AddWithValue("@PS_ID", intPS_ID)
						.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
						.Add("@PEREVOD_ID", SqlDbType.Int).Direction = ParameterDirection.Output
						.Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
						.Add(parRC)
					End With

					' ВЫПОЛНЯЕМ КОМАНДУ
					command.ExecuteNonQuery()

					RC = command.Parameters("RC").Value

					If RC <> 0 Then
						' ОШИБКА
						STR_ERR = command.Parameters("@ERR_MSG").Value.ToString
						Call WriteTab(sw)
						Call WriteEnter(sw)
						Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
						UKInsertUpdate = -1
						Throw New Exception("Ошибка при добавлении информации о постановке на учет, переводе и снятии с учета." & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
					End If
				Next
			End If

			'-----------------------------------------------------------------
			' ИЗМЕНЕНИЕ (переоформление) ДАННЫХ РАЗДЕЛА I ВБК
			If blnPS_MOD Then

				' Находим первую и последнюю строку переоформлений
				Dim ROW_FROM As Integer = 0
				Dim ROW_TO As Integer = -1

				For i = 0 To arLoad_UK.Length - 1
					If arLoad_UK(i).NameTable = "PS_MOD" Then
						If ROW_FROM = 0 Then
							ROW_FROM = arLoad_UK(i).Row
						End If
						If arLoad_UK(i).Row > ROW_TO Then
							ROW_TO = arLoad_UK(i).Row
						End If
					End If
				Next

				' One UK_MOD_INSERT call is made per modification row.
				For j = ROW_FROM To ROW_TO

					command.CommandText = "UK_MOD_INSERT"
					command.Parameters.Clear()

					' Проходим по строкам аргумента, чтобы отобрать нужные записи
                    For i = 0 To arLoad_UK.Length - 1
                        If (arLoad_UK(i).NameTable = "PS_MOD") And (arLoad_UK(i).Row = j) Then
                            ' MOD_ID is left out of the inputs because it is added below as an
                            ' output parameter.
                            If (arLoad_UK(i).NameColumn <> "MOD_ID") Then
                                ' A blank modification date falls back to the module-level
                                ' registration/re-registration date string, parsed as dd.MM.yyyy.
                                If (arLoad_UK(i).NameColumn = "D_PS_MOD") And (arLoad_UK(i).Value.Trim.Length = 0) Then
                                    command.Parameters.Add(New SqlClient.SqlParameter("@D_PS_MOD", BCCAS.Convert.Date.FromString(sD_OFORM_PEREOFORM_PS, "dd.MM.yyyy")))
                                ElseIf (arLoad_UK(i).NameColumn = "D_PRED_PEREOF") And (arLoad_UK(i).Value.Trim.Length = 0) Then
                                    ' A blank submission date for the modification falls back to
                                    ' the bank's submission date string, also parsed as
                                    ' dd.MM.yyyy.
                                    command.Parameters.Add(New SqlClient.SqlParameter("@D_PRED_PEREOF", BCCAS.Convert.Date.FromString(sD_PRED_BANK_PS, "dd.MM.yyyy")))
                                Else
                                    command.Parameters.Add(New SqlClient.SqlParameter("@" + arLoad_UK(i).NameColumn, arLoad_UK(i).ValueForSQL_CMD))
                                End If
                            End If
                        End If
                    Next

                    ' Добавляем новые сведения
                    With command.Parameters
                        .AddWithValue("@BANK_ID", gBANK_ID)
                        .AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
                        .AddWithValue("@PS_ID", intPS_ID)
                        .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                        .Add("@MOD_ID", SqlDbType.Int).Direction = ParameterDirection.Output
                        .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
                        .Add(parRC)
                    End With

                    ' ВЫПОЛНЯЕМ КОМАНДУ
                    command.ExecuteNonQuery()

                    RC = command.Parameters("RC").Value

                    If RC <> 0 Then
                        ' ОШИБКА
                        STR_ERR = command.Parameters("@ERR_MSG").Value.ToString
                        Call WriteTab(sw)
                        Call WriteEnter(sw)
                        Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
                        UKInsertUpdate = -1
                        Throw New Exception("Ошибка при добавлении информации о внесении изменений в раздел I ВБК." & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
                    End If
                Next
            End If


			'-----------------------------------------------------------------
			' ВОЗВРАТ (ФАКТИЧЕСКИЙ) ОСНОВНОГО ДОЛГА И / ИЛИ ПРОЦЕНТНЫХ ПЛАТЕЖЕЙ
			If blnGraf_Vozvr Then

				' Находим первую и последнюю строку операций
				Dim ROW_FROM As Integer = 0
				Dim ROW_TO As Integer = -1

				For i = 0 To arLoad_UK.Length - 1
					If arLoad_UK(i).NameTable = "GRAF_VOZVR" Then
						If ROW_FROM = 0 Then
							ROW_FROM = arLoad_UK(i).Row
						End If
						If arLoad_UK(i).Row > ROW_TO Then
							ROW_TO = arLoad_UK(i).Row
						End If
					End If
				Next

				' One UK_GRAF_VOZV_INSERT call is made per repayment row. The entries are tagged
				' GRAF_VOZVR, while the procedure name has no final R.
				For j = ROW_FROM To ROW_TO

					command.CommandText = "UK_GRAF_VOZV_INSERT"
					command.Parameters.Clear()

					' Проходим по строкам аргумента, чтобы отобрать нужные записи
					For i = 0 To arLoad_UK.Length - 1
						If (arLoad_UK(i).NameTable = "GRAF_VOZVR") And (arLoad_UK(i).Row = j) Then
							' ДОБАВЛЕНИЕ ПАРАМЕТРОВ
							' Добавляем значение
							command.Parameters.Add(New SqlClient.SqlParameter("@" + arLoad_UK(i).NameColumn, arLoad_UK(i).ValueForSQL_CMD))
						End If
					Next

					' Добавляем новые сведения
					With command.Parameters
						.AddWithValue("@BANK_ID", gBANK_ID)
						.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
						.AddWithValue("@PS_ID", intPS_ID)
						.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
						.Add("@GRAF_ID", SqlDbType.Int).Direction = ParameterDirection.Output
						.Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
						.Add(parRC)
					End With

					' ВЫПОЛНЯЕМ КОМАНДУ
					command.ExecuteNonQuery()

					RC = command.Parameters("RC").Value

					If RC <> 0 Then
						' ОШИБКА
						STR_ERR = command.Parameters("@ERR_MSG").Value.ToString
						Call WriteTab(sw)
						Call WriteEnter(sw)
						Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
						UKInsertUpdate = -1
						Throw New Exception("Ошибка при добавлении информации о возврате основного долга и процентных платежей." & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
					End If
				Next
			End If

			'-----------------------------------------------------------------
			' ПРИВЛЕЧЕНИЕ РЕЗИДЕНТОМ КРЕДИТА (ЗАЙМА)
			If blnZaim Then

				' Находим первую и последнюю строку займа
				Dim ROW_FROM As Integer = 0
				Dim ROW_TO As Integer = -1

				For i = 0 To arLoad_UK.Length - 1
					If arLoad_UK(i).NameTable = "ZAIM" Then
						If ROW_FROM = 0 Then
							ROW_FROM = arLoad_UK(i).Row
						End If
						If arLoad_UK(i).Row > ROW_TO Then
							ROW_TO = arLoad_UK(i).Row
						End If
					End If
				Next

				' One UK_ZAIM_INSERT call is made per loan row.
				For j = ROW_FROM To ROW_TO

					command.CommandText = "UK_ZAIM_INSERT"
					command.Parameters.Clear()

					' Проходим по строкам аргумента, чтобы отобрать нужные записи
					For i = 0 To arLoad_UK.Length - 1
						' ZAIM_DOP_INFO entries of the same row are merged into the loan call.
						' NAMEP and KODS are never sent to it.
						If ((arLoad_UK(i).NameTable = "ZAIM") Or (arLoad_UK(i).NameTable = "ZAIM_DOP_INFO")) _
								And (arLoad_UK(i).Row = j) _
								And (arLoad_UK(i).NameColumn <> "NAMEP") _
								And (arLoad_UK(i).NameColumn <> "KODS") Then
							' ДОБАВЛЕНИЕ ПАРАМЕТРОВ
							' Добавляем значение
							command.Parameters.Add(New SqlClient.SqlParameter("@" + arLoad_UK(i).NameColumn, arLoad_UK(i).ValueForSQL_CMD))
						End If
					Next

					' Добавляем новые сведения
					With command.Parameters
						.AddWithValue("@BANK_ID", gBANK_ID)
						.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
						.AddWithValue("@PS_ID", intPS_ID)
						.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
						.Add("@ZAIM_ID", SqlDbType.Int).Direction = ParameterDirection.Output
						.Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
						.Add(parRC)
					End With

					' ВЫПОЛНЯЕМ КОМАНДУ
					command.ExecuteNonQuery()

					RC = command.Parameters("RC").Value

					If RC <> 0 Then
						' ОШИБКА
						STR_ERR = command.Parameters("@ERR_MSG").Value.ToString
						Call WriteTab(sw)
						Call WriteEnter(sw)
						Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
						UKInsertUpdate = -1
						Throw New Exception("Ошибка при добавлении информации о привлечении резидентом кредита (займа)." & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
					End If
				Next
			End If

			'-----------------------------------------------------------------
			' СВЕДЕНИЯ О ТРЕТЬЕМ ЛИЦЕ
			If blnTHIRD_PARTY Then

				Dim ROW_FROM As Integer = 0
				Dim ROW_TO As Integer = -1

				For i = 0 To arLoad_UK.Length - 1
					If arLoad_UK(i).NameTable = "THIRD_PARTY" Then
						If ROW_FROM = 0 Then
							ROW_FROM = arLoad_UK(i).Row
						End If
						If arLoad_UK(i).Row > ROW_TO Then
							ROW_TO = arLoad_UK(i).Row
						End If
					End If
				Next

				' Все сведения о третьих лицах
				For j = ROW_FROM To ROW_TO
					' Reset for each row. It stays 0 unless the row carries a positive existing
					' third-party ID or a new third party is created.
					Dim THIRD_PARTY_ID As Integer = 0

					' The parameters collected below serve the THIRD_PARTY_INSERT call when a new
					' third party is needed.
					command.Parameters.Clear()

					' Добавляем новые сведения по третьему лицу
					' Проходим по строкам аргумента, чтобы отобрать нужные записи
					For i = 0 To arLoad_UK.Length - 1
						If (arLoad_UK(i).NameTable = "THIRD_PARTY") And (arLoad_UK(i).Row = j) Then
							' The ID entry is not passed as a parameter here. A blank value, or
							' one not above 0, means the third party must be created; a positive
							' value reuses the existing record.
							If arLoad_UK(i).NameColumn = "THIRD_PARTY_ID" Then
								If (arLoad_UK(i).Value.Trim.Length > 0) Then
									If Convert.ToInt32(arLoad_UK(i).ValueForSQL_CMD) > 0 Then
										THIRD_PARTY_ID = arLoad_UK(i).ValueForSQL_CMD
									End If
								End If
							Else
								' ДОБАВЛЕНИЕ ПАРАМЕТРА
								' Добавляем значение
								command.Parameters.Add(New SqlClient.SqlParameter("@" + arLoad_UK(i).NameColumn, arLoad_UK(i).ValueForSQL_CMD))
							End If
						End If
					Next

					' A new third party is created from the row's other columns plus the fixed
					' keys. Its ID comes back through @THIRD_PARTY_ID.
					If THIRD_PARTY_ID = 0 Then
						' Сведения о третьем лице не определены - добавляем новые сведения о третьем лице
						command.CommandText = "THIRD_PARTY_INSERT"

						' Добавляем новые сведения
						With command.Parameters
							.AddWithValue("@BANK_ID", gBANK_ID)
							.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
							.AddWithValue("@UID", BCCAS.Current.User.UID)
							.AddWithValue("@PRIM", DBNull.Value)
							.Add("@THIRD_PARTY_ID", SqlDbType.Int).Direction = ParameterDirection.Output
						End With

						' This call goes through the BCCAS security helper rather than
						' ExecuteNonQuery. Its outcome is read from the returned status and
						' ReturnValue, because parRC is not in this collection.
						Dim r As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(command)

						' A failed execution is logged with a text that tells a missing connection
						' apart from a server error, then thrown.
						If r.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then

							If r.Status = BCCAS.Security.ExecuteCommandStatus.ConnectionNotEstablished Then
								Call WriteTab(sw)
								Call WriteRow(sw, "Не удалось соединиться с базой данных Валютного контроля. " & r.Error.ToString & " Загрузка прервана.")
							Else
								Call WriteTab(sw)
								Call WriteRow(sw, "Ошибка выполнения запроса на сервере. " & r.Error.ToString & " Загрузка прервана.")
							End If

							UKInsertUpdate = -1
							Throw New Exception("Ошибка при добавлении информации о третьем лице: " & r.Error.ToString)
						End If

						' Return code 0 yields the new ID; 10, 30, 90 and 100 each log a fixed
						' message and abort. Any other code leaves THIRD_PARTY_ID at 0, so the
						' link step below is not run for this row.
						Select Case r.ReturnValue
							Case 0
								' УСПЕШНОЕ ДОБАВЛЕНИЕ (sqlReturn = 0)
								THIRD_PARTY_ID = Convert.ToInt32(command.Parameters.Item("@THIRD_PARTY_ID").Value)
							Case 10
								STR_ERR = "Ошибка при добавлении сведений о третьем лице."
								Call WriteTab(sw)
								Call WriteEnter(sw)
								Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
								UKInsertUpdate = -1
								Throw New Exception("Ошибка при добавлении информации о третьем лице: " & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
							Case 30
								STR_ERR = "Дублирование сведений о третьем лице."
								Call WriteTab(sw)
								Call WriteEnter(sw)
								Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
								UKInsertUpdate = -1
								Throw New Exception("Ошибка при добавлении информации о третьем лице: " & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
							Case 90
								STR_ERR = "Код страны третьего лица отсутствует в справочнике."
								Call WriteTab(sw)
								Call WriteEnter(sw)
								Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
								UKInsertUpdate = -1
								Throw New Exception("Ошибка при добавлении информации о третьем лице: " & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
							Case 100
								STR_ERR = "Ошибка регистрации события."
								Call WriteTab(sw)
								Call WriteEnter(sw)
								Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
								UKInsertUpdate = -1
								Throw New Exception("Ошибка при добавлении информации о третьем лице: " & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
						End Select
					End If

					' With a third-party ID in hand, the row's values are collected again, without
					' the ID entry, for the link call, because the collection still holds the
					' insert's parameters.
					If THIRD_PARTY_ID > 0 Then
						command.Parameters.Clear()

						' Добавляем новые сведения по третьему лицу
						' Проходим по строкам аргумента, чтобы отобрать нужные записи
						For i = 0 To arLoad_UK.Length - 1
							If (arLoad_UK(i).NameTable = "THIRD_PARTY") And (arLoad_UK(i).Row = j) Then
								If (arLoad_UK(i).NameColumn <> "THIRD_PARTY_ID") Then
									' ДОБАВЛЕНИЕ ПАРАМЕТРА
									' Добавляем значение
									command.Parameters.Add(New SqlClient.SqlParameter("@" + arLoad_UK(i).NameColumn, arLoad_UK(i).ValueForSQL_CMD))
								End If
							End If
						Next

						command.CommandText = "UK_THIRD_PARTY_INSERT"
						' Добавляем новые сведения
						With command.Parameters
							.AddWithValue("@BANK_ID", gBANK_ID)
							.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
							.AddWithValue("@PS_ID", intPS_ID)
							' The ID passed is either the reused one or the one just created.
							.AddWithValue("@THIRD_PARTY_ID", THIRD_PARTY_ID)
							.AddWithValue("@NPP", DBNull.Value)
							.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
							.Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
							.Add(parRC)
						End With

						' ВЫПОЛНЯЕМ КОМАНДУ
						command.ExecuteNonQuery()

						' The link call reports through parRC again, which was re-added to this
						' collection.
						RC = command.Parameters("RC").Value

						If RC <> 0 Then
							' ОШИБКА
							STR_ERR = command.Parameters("@ERR_MSG").Value.ToString
							Call WriteTab(sw)
							Call WriteEnter(sw)
							Call WriteRow(sw, STR_ERR & vbCrLf & " Загрузка УК прервана.")
							UKInsertUpdate = -1
							Throw New Exception("Ошибка при добавлении информации о третьем лице." & IIf(STR_ERR.Length > 0, vbCrLf & vbCrLf & STR_ERR, ""))
						End If
					End If
				Next
			End If

			' Commit is reached only when every stage succeeded. Any exception before it undoes
			' all stages together.
			command.Transaction.Commit()

			' The PS ID is the success result; -1 marks failure.
			UKInsertUpdate = intPS_ID

			' Сохраняем ИД договора для поиска в создаваемых / изменяемых сведениях
			For i = 0 To arDOG_IN_PART_ID.Length - 1
				' This runs only after the commit, so the caller's elements receive the final
				' contract ID and NPP only when the data was saved. An empty array leaves nothing
				' to update.
				arDOG_IN_PART_ID(i).DOG_ID = intDOG_ID
				arDOG_IN_PART_ID(i).DOG_NPP = intDOG_NPP
			Next

		Catch ex As Exception
			' The transaction is Nothing when the failure happened before BeginTransaction, and
			' then there is nothing to roll back.
			If Not command.Transaction Is Nothing Then
				command.Transaction.Rollback()
			End If

			' The user sees the exception text. For procedure failures, it includes the
			' procedure's message when one was returned.
			Call BCCAS.Message.Error("Не удалось загрузить информацию.", "Исправьте ошибки и загрузите данные еще раз.", ex, "Загрузка УК")
			UKInsertUpdate = -1
		Finally
			' This runs on success and failure alike, leaving the shared connection closed for the
			' next caller.
			command.Connection.Close()
		End Try

	End Function

End Module
