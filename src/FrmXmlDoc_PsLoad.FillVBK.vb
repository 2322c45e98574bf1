' Scans the files picked in fileDialog whose names look like VBK documents and builds one row per
' file in the shared table DT, then shows the result on the form. For each file it checks the name
' pattern and reads the size and last write time. It parses the XML up to the last closing
' TRANSPORT tag and pulls header, contract and last-acceptance fields by RepType. It validates
' against the matching embedded XSD and asks AlreadyLoadInDB about the file, collecting problems
' into two error texts. A single file fills the detail fields on tabOne, two or more feed tableVBK
' on tabMulti, and none, or one file with errors, ends in a warning box.
Imports BCCAS
Imports BCCAS.Data
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Xml
Imports System.Xml.Schema
Imports System.Globalization
Imports System.Xml.Linq

Partial Public Class FrmXmlDoc_PsLoad
	Inherits System.Windows.Forms.Form

	Private Sub FillVBK()

		If DT Is Nothing Then
			DT = New DataTable
			DT.Columns.Add("FILE_PATH")
			DT.Columns.Add("FILE_NAME")
			DT.Columns.Add("FILE_SIZE", GetType(Integer))
			DT.Columns.Add("REP_TYPE")
			DT.Columns.Add("XDOC", GetType(XDocument))
			DT.Columns.Add("ALREADY_LOAD", GetType(Integer))
			DT.Columns.Add("BANK_NAME")
			DT.Columns.Add("UNK")
			DT.Columns.Add("UNK_DATE", GetType(Date))
			DT.Columns.Add("RESIDENT_NAME")
			DT.Columns.Add("NONRESIDENT_NAME")
			DT.Columns.Add("N_KONTR")
			DT.Columns.Add("D_KONTR", GetType(Date))
			DT.Columns.Add("KVALK")
			DT.Columns.Add("SUMK", GetType(Decimal))
			DT.Columns.Add("D_END", GetType(Date))
			DT.Columns.Add("ACCEPT_BANK")
			DT.Columns.Add("ACCEPT_DATE", GetType(Date))
			DT.Columns.Add("CLOSE_DATE", GetType(Date))
			DT.Columns.Add("CLOSE_OSN")
			DT.Columns.Add("UNK_CORRECT", GetType(Boolean))
			DT.Columns.Add("ERRORS_XSD", GetType(CheckState))
			DT.Columns.Add("ALL_ERRORS")
			DT.Columns.Add("XSD_ERRORS")
		End If

		DT.Clear()

		' Keeps names that start with VBK and have at least 32 characters before .xml, ignoring
		' case; files failing this get no row at all.
		Dim AllFiles = fileDialog.FileNames.Where(Function(f) Regex.IsMatch(Path.GetFileName(f), "^VBK.{32,}[.]xml$", RegexOptions.IgnoreCase)).ToList

		txtStatus.Text = "Анализ электронных документов ВБК ..."
		txtStatus.Visible = True
		tableData.Visible = False
		FormBorderStyle = FormBorderStyle.FixedDialog
		AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
		AutoSize = True
		linkChooseVBK.Enabled = False
		RefreshStatus()

		Me.Cursor = Cursors.WaitCursor: Application.DoEvents()

		System.Threading.Thread.Sleep(1000)

		For i As Integer = 0 To AllFiles.Count - 1

			Dim fileName = Path.GetFileName(AllFiles(i))

			Dim fileSize = -1
			Dim unkFromName = ""
			Dim fileDate As Date = Nothing
			Dim xsdState = CheckState.Unchecked

			Dim alreadyLoad = 0
			Dim repType = ""
			Dim xDoc As XDocument = Nothing

			Dim bankName = ""
			Dim unk = ""
			Dim unkCorrect As Boolean = True

			Dim unkDate As Date = Nothing

			Dim residentName = ""
			Dim nonResidentName = ""
			Dim contractNumber = ""
			Dim contractDate As Date = Nothing
			Dim currency = ""
			Dim contractSum As Double = Double.MinValue
			Dim endDate As Date = Nothing

			Dim acceptBank = ""
			Dim acceptDate As Date = Nothing
			Dim closeDate As Date = Nothing
			Dim closeReason = ""

			Dim errors As New StringBuilder
			Dim xsdErrors As New StringBuilder

			Dim tagValue As String

			' наименование

			If Not Regex.IsMatch(fileName, "^VBK\d{4}[0-9A-Z]{4}_((0000_GU\d\d)|(\d{4}_\d{4}))_[1234569]_[0123]_((0000_GU\d\d)|(\d{4}_\d{4})).*[.](xml|XML)$") Then errors.AppendLine("Наименование электронного документа ВБК имеет некорректную структуру.")
			' Takes the 22 characters after VBK: for VBK12340001_1234_5678_1_0_... this gives
			' 12340001/1234/5678/1/0. The filter above guarantees the name is long enough for this
			' Substring.
			unkFromName = fileName.Substring(3, 22).Replace("_", "/")

			' размер и дата создания

			Try
				Dim fileInfo As New FileInfo(AllFiles(i)) : fileInfo.Refresh()
				' CInt throws for files over Integer.MaxValue bytes; the Catch below then leaves
				' fileSize at -1, which also skips the database check later.
				fileSize = CInt(fileInfo.Length)
				fileDate = fileInfo.LastWriteTime

			Catch ex As Exception

				errors.AppendLine("Ошибка чтения атрибутов файла (размер и дата создания): " & ex.Message)

			End Try

			' чтение xml

			Try

				' Reads as Windows-1251 and cuts everything after the last closing TRANSPORT tag,
				' so trailing bytes after the root do not break XDocument.Parse.
				Dim text = File.ReadAllText(AllFiles(i), Encoding.GetEncoding(1251)).TrimEnd()

				Dim endPos = text.LastIndexOf("</TRANSPORT>", StringComparison.Ordinal)
				If endPos <> -1 Then
					text = text.Substring(0, endPos + "</TRANSPORT>".Length)

					Try
						xDoc = XDocument.Parse(text)
					Catch ex As Exception
						errors.AppendLine("Файл не является XML-документом: " & ex.Message)
					End Try

				Else
					' Exit Try leaves xDoc Nothing, so the field extraction below is skipped for
					' this file.
					errors.AppendLine("Файл не является электронным документом ВБК или зашифрован.") : Exit Try
				End If

			Catch ex As Exception

				errors.AppendLine("Ошибка чтения файла: " & ex.Message)

			End Try

			' чтение файла

			If xDoc IsNot Nothing Then

				Try
					' Single requires exactly one THEADER, TBODY, Table1 and Table2, and
					' SingleOrDefault allows at most one Rec in Table2; any other count throws and
					' lands in the Catch near the end of this block.
					Dim header = xDoc.Root.Descendants("THEADER").Single()
					Dim body = xDoc.Root.Descendants("TBODY").Single()
					Dim table1 = body.Descendants("Table1").Single()
					Dim table2Rec = body.Descendants("Table2").Single().Descendants("Rec").SingleOrDefault()

					repType = GetXmlTagValue(header, "RepType", False, True)

					Select Case repType
						' Only these RepType values are parsed and validated; any other value is
						' reported by Case Else and leaves the extracted fields empty.
						Case "vbk_ei7", "vbk_kr6", "vbk_ei6", "vbk_kr5", "vbk_ei3", "vbk_kr3", "vbk_ei4", "vbk_kr4", "vbk_ei5"

							bankName = GetXmlTagValue(header, "Bank", False, True)
							unk = GetXmlTagValue(header, "Pasport", False, True)

							If unk <> unkFromName Then errors.AppendFormat("УНК {0} в наименовании файла не соответствует УНК {1} в электронном документе ВБК (элемент <Pasport>).{2}", unkFromName, unk, vbNewLine)

							Dim formatMessage = ""
							If Check_Format_PS(unk, formatMessage, True) = False Then
								unkCorrect = False : errors.AppendLine("Недопустимое значение номера УК " & unk & ".")
							End If

							tagValue = GetXmlTagValue(header, "Date", False, True)
							' On a parse failure TryParseExact sets unkDate to the default Date,
							' which is written to the row as DBNull.
							If tagValue <> "" Then Date.TryParseExact(tagValue, "dd'/'MM'/'yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, unkDate)

							residentName = GetXmlTagValue(body, "Resident", False, True)
							' The nonresident name comes from D101 of the first Rec in Table1, or
							' stays empty when Table1 has no Rec.
							nonResidentName = If(table1.Descendants("Rec").Count < 1, "", GetXmlTagValue(table1.Descendants("Rec")(0), "D101", False, True))

							If table2Rec IsNot Nothing Then

								contractNumber = GetXmlTagValue(table2Rec, "D104", False, True)
								tagValue = GetXmlTagValue(table2Rec, "D105", False, True)
								If tagValue <> "" Then Date.TryParseExact(tagValue, "dd'/'MM'/'yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, contractDate)

								currency = GetXmlTagValue(table2Rec, "D107", False, True)
								tagValue = GetXmlTagValue(table2Rec, "D106", False, True)

								' With D107 USD and D106 840 the currency text becomes USD  ( 840
								' ).
								If tagValue <> "" Then currency = currency & "  ( " & tagValue & " )"

								tagValue = GetXmlTagValue(table2Rec, "D108", False, True)

								' The marker БС is stored as sum 0, and the single-file view turns
								' 0 back into БС.
								If tagValue.Equals("БС", StringComparison.OrdinalIgnoreCase) Then
									contractSum = 0
								Else
									Try
										' AllowDecimalPoint accepts no sign, thousands separator
										' or exponent; a failed parse keeps Double.MinValue, which
										' becomes DBNull in SUMK.
										contractSum = Double.Parse(tagValue, NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture)
									Catch : End Try
								End If

								tagValue = GetXmlTagValue(table2Rec, "D109", False, True)

								If tagValue <> "" Then Date.TryParseExact(tagValue, "dd'/'MM'/'yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, endDate)

							End If

							' ei types take the last Rec of Table3 and read D111 to D114; other
							' types take the last Rec of Table4 and read D119 to D122.
							Dim lastRec = If(repType.Contains("ei"),
								body.Descendants("Table3").Single().Descendants("Rec").Reverse().FirstOrDefault(),
								body.Descendants("Table4").Single().Descendants("Rec").Reverse().FirstOrDefault())

							If lastRec IsNot Nothing Then

								acceptBank = GetXmlTagValue(lastRec, If(repType.Contains("ei"), "D111", "D119"), False, True)

								tagValue = GetXmlTagValue(lastRec, If(repType.Contains("ei"), "D112", "D120"), False, True)
								' Empty text and an x written in Latin or Cyrillic letters leave
								' acceptDate unset.
								If {"", "x", "х"}.Contains(tagValue, StringComparer.OrdinalIgnoreCase) = False Then Date.TryParseExact(tagValue, "dd'/'MM'/'yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, acceptDate)

								tagValue = GetXmlTagValue(lastRec, If(repType.Contains("ei"), "D113", "D121"), False, True)
								If tagValue <> "" Then Date.TryParseExact(tagValue, "dd'/'MM'/'yyyy", CultureInfo.InvariantCulture, DateTimeStyles.None, closeDate)

								closeReason = GetXmlTagValue(lastRec, If(repType.Contains("ei"), "D114", "D122"), False, True)

							End If

							Try

								Dim schemaText = ""

								Select Case repType
									Case "vbk_ei7" : schemaText = My.Resources.vbk181_r4_ei
									Case "vbk_kr6" : schemaText = My.Resources.vbk181_r4_kr
									Case "vbk_ei6" : schemaText = My.Resources.vbk181_r3_ei
									Case "vbk_kr5" : schemaText = My.Resources.vbk181_r3_kr
									Case "vbk_ei5" : schemaText = My.Resources.vbk181_r2_ei
									Case "vbk_ei4" : schemaText = My.Resources.vbk181_r1_ei
									Case "vbk_kr4" : schemaText = My.Resources.vbk181_r1_kr
									Case "vbk_ei3" : schemaText = My.Resources.vbk138_r3_ei
									Case "vbk_kr3" : schemaText = My.Resources.vbk138_r3_kr
								End Select

								Dim schemas As New XmlSchemaSet
								schemas.Add("", XmlReader.Create(New StringReader(schemaText)))
								' xsdState is set to Checked just before Validate, so it is
								' Checked even when the handler records errors, and stays
								' Unchecked if loading the schema throws. Schema errors go through
								' the handler into xsdErrors instead of raising.
								xsdState = CheckState.Checked : xDoc.Validate(schemas, Sub(sender, args) xsdErrors.AppendLine(args.Message))

							Catch ex As Exception

								xsdErrors.AppendLine("Не удалось проверить XML-файл на соответствие XSD схеме: " & ex.Message)

							End Try


						Case Else

							errors.AppendFormat("Неизвестное значение типа ВБК «{0}» (элемент <RepType>).{1}", repType, vbNewLine)

					End Select

				Catch ex As Exception

					errors.AppendLine("Ошибка чтения данных: " & ex.Message)

				End Try

			End If

			' проверка наличия УНК в базе

			If fileName <> "" And fileSize <> -1 Then alreadyLoad = AlreadyLoadInDB(fileName, fileSize)

			Dim row As DataRow = DT.NewRow()

			row("FILE_PATH") = AllFiles(i)
			row("FILE_NAME") = fileName

			row("FILE_SIZE") = fileSize
			row("REP_TYPE") = repType

			row("ALREADY_LOAD") = alreadyLoad

			row("XDOC") = xDoc

			row("BANK_NAME") = bankName
			row("UNK") = unk
			' A Date left at its default compares equal to Nothing and is stored as DBNull.
			row("UNK_DATE") = If(unkDate <> Nothing, unkDate, DBNull.Value)
			row("RESIDENT_NAME") = residentName
			row("NONRESIDENT_NAME") = nonResidentName

			row("N_KONTR") = contractNumber
			row("D_KONTR") = If(contractDate <> Nothing, contractDate, DBNull.Value)
			row("KVALK") = currency
			' Double.MinValue marks a missing sum; any other value is converted into the Decimal
			' column.
			row("SUMK") = If(contractSum <> Double.MinValue, contractSum, DBNull.Value)
			row("D_END") = If(endDate <> Nothing, endDate, DBNull.Value)

			row("ACCEPT_BANK") = acceptBank
			row("ACCEPT_DATE") = If(acceptDate <> Nothing, acceptDate, DBNull.Value)
			row("CLOSE_DATE") = If(closeDate <> Nothing, closeDate, DBNull.Value)
			row("CLOSE_OSN") = closeReason

			row("UNK_CORRECT") = unkCorrect

			row("ERRORS_XSD") = xsdState
			' Both error texts are trimmed and cut to at most 32767 characters.
			row("ALL_ERRORS") = errors.ToString.TrimEnd.Substring(0, Math.Min(32767, errors.ToString.TrimEnd.Length))
			row("XSD_ERRORS") = xsdErrors.ToString.TrimEnd.Substring(0, Math.Min(32767, xsdErrors.ToString.TrimEnd.Length))

			DT.Rows.Add(row)

			txtStatus.Text = "Идет обработка " & (i + 1) & " из " & AllFiles.Count & " файлов ..."
			Application.DoEvents()

			' The loop stops as soon as IsClosing is set, checked after DoEvents has run pending
			' window messages.
			If IsClosing Then Exit Sub

		Next

		Me.Cursor = Cursors.Default

		RefreshStatus()
		linkChooseVBK.Enabled = True

		' DT has no rows only when no file name passed the filter, since every matched file adds a
		' row.
		If DT.Rows.Count = 0 Then

			txtStatus.Visible = False
			BCCAS.Message.Warning("Выбранные файлы не содержат электронных документов ВБК.", Text)
			Exit Sub

		ElseIf DT.Rows.Count = 1 And Not String.IsNullOrEmpty(DT(0)("ALL_ERRORS").ToString) Then

			txtStatus.Visible = False
			BCCAS.Message.Warning(DT(0)("ALL_ERRORS").ToString, Text)
			Exit Sub

		Else

			AutoSize = False
			FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
			AutoSizeMode = Windows.Forms.AutoSizeMode.GrowOnly
			tableData.Visible = True

		End If

		If DT.Rows.Count = 1 Then

			Dim row = DT(0)

			txtStatus.Text = row("FILE_NAME")
			txtBank.Text = row("BANK_NAME")

			' Dates are shown as dd.MM.yyyy, or empty when the column is DBNull.
			Me.txtDate.Text = If(Not IsDBNull(row("UNK_DATE")), CDate(row("UNK_DATE")).ToString("dd.MM.yyyy"), "")

			txtPasport.Text = row("UNK")
			txtResident.Text = row("RESIDENT_NAME")
			txtInPart.Text = row("NONRESIDENT_NAME")

			txtN_KONTR.Text = row("N_KONTR")
			Me.txtD_KONTR.Text = If(Not IsDBNull(row("D_KONTR")), CDate(row("D_KONTR")).ToString("dd.MM.yyyy"), "")

			txtKVALK.Text = row("KVALK")

			Me.txtSUMK.Text = If(Not IsDBNull(row("SUMK")),
									If(CDec(row("SUMK")) <> 0, CDec(row("SUMK")).ToString("N2"), "БС"),
									"")
			Me.txtD_END.Text = If(Not IsDBNull(row("D_END")), CDate(row("D_END")).ToString("dd.MM.yyyy"), "")

			txtLAST_REGNB.Text = row("ACCEPT_BANK")
			' A missing acceptance date is shown as X, not empty.
			Me.txtLAST_D_OFORM_PEREVOD.Text = If(Not IsDBNull(row("ACCEPT_DATE")), CDate(row("ACCEPT_DATE")).ToString("dd.MM.yyyy"), "X")
			Me.txtD_CLOSE.Text = If(Not IsDBNull(row("CLOSE_DATE")), CDate(row("CLOSE_DATE")).ToString("dd.MM.yyyy"), "")
			txtO_CLOSE.Text = row("CLOSE_OSN")

			' Maps RepType to the form name shown; the 181-И and 138-И groups follow the same
			' codes as the schema choice above.
			Select Case row("REP_TYPE").ToString
				Case "vbk_ei7", "vbk_ei6", "vbk_ei5", "vbk_ei4" : txtFormat.Text = "ВБК (контракт) по форме 181-И"
				Case "vbk_kr6", "vbk_kr5", "vbk_kr4" : txtFormat.Text = "ВБК (кредитный договор) по форме 181-И"
				Case "vbk_ei3" : txtFormat.Text = "ВБК (контракт) по форме 138-И"
				Case "vbk_kr3" : txtFormat.Text = "ВБК (кредитный договор) по форме 138-И"
				Case Else : txtFormat.Text = "неизвестный"
			End Select

			' linkXSD.Tag keeps the XSD error text; the link reads as matching in blue when it is
			' empty and as errors found in red otherwise.
			linkXSD.Tag = row("XSD_ERRORS").ToString
			If String.IsNullOrEmpty(linkXSD.Tag) Then
				linkXSD.Text = "соответствует" : linkXSD.LinkColor = Color.Blue
			Else
				linkXSD.Text = "найдены ошибки" : linkXSD.LinkColor = Color.Red
			End If

			tabsPreview.SelectedTab = tabOne

		ElseIf DT.Rows.Count >= 2 Then

			txtStatus.Text = "Обработано " & DT.Rows.Count & " файлов"

			tableVBK.UpdateDataSource(DT)

			' When the box is already checked, SetFilter is called directly, because setting
			' Checked to True again would not change the box.
			If Not cbRemoveAlreadyInDB.Checked Then cbRemoveAlreadyInDB.Checked = True Else SetFilter()

			cbAcceptVBK.Checked = True

			tabsPreview.SelectedTab = tabMulti

		End If

	End Sub

End Class
