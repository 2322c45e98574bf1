' Exports the declaration rows currently shown in gridDT to a new, unsaved Excel workbook through
' late-bound COM automation. DTToExcel takes a snapshot of the grid's view, starts Excel, picks a
' file extension from the Excel version, and stops if an xls sheet could not hold the rows. It
' then switches the thread culture to en-US while keeping the user's date and number formats. Next
' it copies the rows into a two-dimensional object array, formats columns A to Y, writes the array
' in one call, and adds a title in B1 and captions in row 3. Finally it draws grid borders, shows
' Excel and restores the saved culture as the last step.
Partial Public Class FrmDT_LOAD_REPORT
	Inherits System.Windows.Forms.Form

#Region "Функции"
	'*********************************************************
	' Выгрузка загруженных деклараций в формате MS Excel
	'*********************************************************
	Private Sub DTToExcel()

		Dim dt_read As DataTable
		' DefaultView.ToTable copies the view, so the export follows the grid's current row filter
		' and sort order rather than the raw table. The cast chain requires the grid to be bound
		' through a BindingSource over a DataTable; any other binding makes CType throw an
		' InvalidCastException.
		dt_read = CType(CType(gridDT.DataSource, BindingSource).DataSource, DataTable).DefaultView.ToTable()

		Dim header_rows As Integer

		' Declared as Object so every Excel member used below is resolved at run time, which needs
		' late binding (Option Strict Off) and no Excel interop reference; a misspelled member
		' fails only when that line executes.
		Dim objApp As Object
		Try
			' CreateObject starts Excel through its COM ProgID. If Excel is not registered the
			' call throws, and the catch beeps, warns the user and leaves before the culture or
			' any workbook is touched.
			objApp = CreateObject("Excel.Application")

		Catch ex As Exception
			objApp = Nothing
			Beep()
			MsgBox("На Вашем компьютере не установлен Microsoft Excel.", MsgBoxStyle.Exclamation, Text)
			Exit Sub
		End Try

		' Only the data rows are counted; the title and caption rows are not part of the limit
		' check below.
		header_rows = dt_read.Rows.Count

		'определение версии используемого Excel
		Try
			' Version is text such as "16.0", which converts to 16; since 16 >= 12, the extension
			' becomes "xlsx". Any failure while reading or converting the version falls into the
			' catch and selects "xls".
			If StrToDouble(objApp.Version.Trim) >= 12 Then
				'Microsoft Office 2007+
				VK.ExcelExt = "xlsx"
			End If
		Catch ex As Exception
			VK.ExcelExt = "xls"
		End Try

		' An xls sheet holds at most 65,536 rows, so with "xls" and, say, 70,000 rows the user is
		' asked to narrow the query and nothing is written to a workbook.
		If VK.ExcelExt = "xls" AndAlso header_rows > 65536 Then
			'если тип файла - старый Excel (xls), то проверяем количество строк
			BCCAS.Message.Information("Количество строк, возвращенных запросом, превышает 65 536." & vbNewLine & "MS Excel имеет ограничение - не более 65 536 строк." & vbNewLine & "Укажите дополнительные условия для уменьшения количества строк, возвращаемых запросом.", Text)
			Exit Sub
		End If

		' The original culture object is kept so it can be reinstated at the end of the method.
		Dim myculture As System.Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

		' The user's own date and number formats are captured before the switch because they are
		' grafted onto the en-US culture right after it.
		Dim currentculture As System.Globalization.DateTimeFormatInfo = Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat
		Dim currentculture2 As System.Globalization.NumberFormatInfo = Threading.Thread.CurrentThread.CurrentCulture.NumberFormat
		' From here the thread runs as en-US for the COM calls into Excel, but with the user's
		' date and number formats copied back on. ShortDatePattern, read later for columns C, W
		' and X, therefore stays the user's pattern; on a Russian-culture machine that is
		' "dd.MM.yyyy".
		Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
		Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat = currentculture
		Threading.Thread.CurrentThread.CurrentCulture.NumberFormat = currentculture2

		' Workbooks.Add creates a new workbook, and its first worksheet receives the whole report;
		' nothing here saves it.
		Dim objSheet As Object = objApp.Workbooks.Add.Worksheets(1)
		' VB array bounds are inclusive, so this allocates Rows.Count + 1 rows and 26 columns. The
		' loop fills rows 0 to Rows.Count - 1 and columns 0 to 24, one per sheet column A to Y.
		Dim DataArr(dt_read.Rows.Count, 25) As Object
		' Every field follows the same rule: DBNull becomes an empty string, text values become
		' trimmed strings, and the three dates (D_LOAD, GD1, DKOR) go through CDate so Excel
		' receives real dates. An empty view skips the loop entirely.
		For i = 0 To dt_read.Rows.Count - 1
			'Порядковый номер ЭС
			If IsDBNull(dt_read.Rows(i).Item("GTD_ID")) Then
				DataArr(i, 0) = ""
			Else
				DataArr(i, 0) = dt_read.Rows(i).Item("GTD_ID").ToString.Trim
			End If
			'Код результата проверки
			If IsDBNull(dt_read.Rows(i).Item("VBK_STATUS_TEXT")) Then
				DataArr(i, 1) = ""
			Else
				DataArr(i, 1) = dt_read.Rows(i).Item("VBK_STATUS_TEXT").ToString.Trim
			End If
			'Дата начального этапа загрузки
			If IsDBNull(dt_read.Rows(i).Item("D_LOAD")) Then
				DataArr(i, 2) = ""
			Else
				' CDate keeps this a Date so the date NumberFormat of column C applies to it; a
				' value that cannot be read as a date throws here.
				DataArr(i, 2) = CDate(dt_read.Rows(i).Item("D_LOAD"))
			End If
			'Номер ГТД
			If IsDBNull(dt_read.Rows(i).Item("ND")) Then
				DataArr(i, 3) = ""
			Else
				DataArr(i, 3) = dt_read.Rows(i).Item("ND").ToString.Trim
			End If
			'Номер УК
			If IsDBNull(dt_read.Rows(i).Item("N_PS")) Then
				DataArr(i, 4) = ""
			Else
				DataArr(i, 4) = dt_read.Rows(i).Item("N_PS").ToString.Trim
			End If
			'Наименование клиента
			If IsDBNull(dt_read.Rows(i).Item("NAMER")) Then
				DataArr(i, 5) = ""
			Else
				DataArr(i, 5) = dt_read.Rows(i).Item("NAMER").ToString.Trim
			End If

			'Номер подраздела раздела III ВБК
			If IsDBNull(dt_read.Rows(i).Item("PR_N_RAZDEL_VBK")) Then
				DataArr(i, 6) = ""
			Else
				DataArr(i, 6) = dt_read.Rows(i).Item("PR_N_RAZDEL_VBK").ToString.Trim
			End If

			'Код вида таможенной процедуры
			If IsDBNull(dt_read.Rows(i).Item("G011")) Then
				DataArr(i, 7) = ""
			Else
				DataArr(i, 7) = dt_read.Rows(i).Item("G011").ToString.Trim
			End If

			'Признак учета информации по ДТ
			If IsDBNull(dt_read.Rows(i).Item("PR_DU")) Then
				DataArr(i, 8) = ""
			Else
				DataArr(i, 8) = dt_read.Rows(i).Item("PR_DU").ToString.Trim
			End If

			'Признак завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости
			If IsDBNull(dt_read.Rows(i).Item("PR1_DU")) Then
				DataArr(i, 9) = ""
			Else
				DataArr(i, 9) = dt_read.Rows(i).Item("PR1_DU").ToString.Trim
			End If

			'Код заявляемой таможенной процедуры
			If IsDBNull(dt_read.Rows(i).Item("G0121")) Then
				DataArr(i, 10) = ""
			Else
				DataArr(i, 10) = dt_read.Rows(i).Item("G0121").ToString.Trim
			End If

			'Коды особенности таможенного декларирования товаров
			If IsDBNull(dt_read.Rows(i).Item("G07")) Then
				DataArr(i, 11) = ""
			Else
				DataArr(i, 11) = dt_read.Rows(i).Item("G07").ToString.Trim
			End If

			'ОГРН лица, ответственного за финансовое урегулирование
			If IsDBNull(dt_read.Rows(i).Item("G090")) Then
				DataArr(i, 12) = ""
			Else
				DataArr(i, 12) = dt_read.Rows(i).Item("G090").ToString.Trim
			End If

			'ИНН лица, ответственного за финансовое урегулирование
			If IsDBNull(dt_read.Rows(i).Item("G091")) Then
				DataArr(i, 13) = ""
			Else
				DataArr(i, 13) = dt_read.Rows(i).Item("G091").ToString.Trim
			End If

			'КПП лица, ответственного за финансовое урегулирование
			If IsDBNull(dt_read.Rows(i).Item("G097")) Then
				DataArr(i, 14) = ""
			Else
				DataArr(i, 14) = dt_read.Rows(i).Item("G097").ToString.Trim
			End If

			'Код валюты контракта
			If IsDBNull(dt_read.Rows(i).Item("G221")) Then
				DataArr(i, 15) = ""
			Else
				DataArr(i, 15) = dt_read.Rows(i).Item("G221").ToString.Trim
			End If

			'Общая стоимость товара
			If IsDBNull(dt_read.Rows(i).Item("G222")) Then
				DataArr(i, 16) = ""
			Else
				' The cost arrives as trimmed text, and column Q is formatted as text, so Excel
				' stores it as a string rather than a number.
				DataArr(i, 16) = dt_read.Rows(i).Item("G222").ToString.Trim
			End If

			'Общая стоимость невыпущенной части товаров
			If IsDBNull(dt_read.Rows(i).Item("SUM_N")) Then
				DataArr(i, 17) = ""
			Else
				DataArr(i, 17) = dt_read.Rows(i).Item("SUM_N").ToString.Trim
			End If

			'Код характера сделки
			If IsDBNull(dt_read.Rows(i).Item("G28221")) Then
				DataArr(i, 18) = ""
			Else
				DataArr(i, 18) = dt_read.Rows(i).Item("G28221").ToString.Trim
			End If

			'Код особенностей внешнеэкономической сделки
			If IsDBNull(dt_read.Rows(i).Item("G28212")) Then
				DataArr(i, 19) = ""
			Else
				DataArr(i, 19) = dt_read.Rows(i).Item("G28212").ToString.Trim
			End If

			'Номер ДТ при помещении товара под предшествующую таможенную процедуру
			If IsDBNull(dt_read.Rows(i).Item("G40")) Then
				DataArr(i, 20) = ""
			Else
				DataArr(i, 20) = dt_read.Rows(i).Item("G40").ToString.Trim
			End If

			'Решение таможенного в отношении товаров
			If IsDBNull(dt_read.Rows(i).Item("GD0")) Then
				DataArr(i, 21) = ""
			Else
				DataArr(i, 21) = dt_read.Rows(i).Item("GD0").ToString.Trim
			End If

			'Дата выпуска (условного выпуска) товаров
			If IsDBNull(dt_read.Rows(i).Item("GD1")) Then
				DataArr(i, 22) = ""
			Else
				' Array column 22 lands in sheet column W, which gets the user's short date
				' format.
				DataArr(i, 22) = CDate(dt_read.Rows(i).Item("GD1"))
			End If

			'Дата ввода - модификации ДТ
			If IsDBNull(dt_read.Rows(i).Item("DKOR")) Then
				DataArr(i, 23) = ""
			Else
				DataArr(i, 23) = CDate(dt_read.Rows(i).Item("DKOR"))
			End If

			'Признак удаления декларации на товары
			If IsDBNull(dt_read.Rows(i).Item("DEL_FLAG")) Then
				DataArr(i, 24) = ""
			Else
				' Array column 24 is the last one written and lands in sheet column Y.
				DataArr(i, 24) = dt_read.Rows(i).Item("DEL_FLAG").ToString.Trim
			End If

		Next

		Dim line As Integer

		' Data starts at sheet row 4: row 1 holds the title, row 2 stays empty and row 3 holds the
		' column captions.
		line = 4
		'Порядковый номер ЭС
		With objSheet.Range("A" & line.ToString, "A" & (dt_read.Rows.Count + line).ToString)
			' Each column range runs from row 4 to Rows.Count + 4, so with 10 data rows this one
			' is A4:A14. -4108 and -4160 are Excel's center and top alignment constants. "@" makes
			' the cells text, so codes keep leading zeros and are not converted to numbers.
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 20
		End With
		'Код результата проверки
		With objSheet.Range("B" & line.ToString, "B" & (dt_read.Rows.Count + line).ToString)
			' -4131 is Excel's left alignment, and wrapping keeps long status texts inside the
			' wide column instead of spilling into the next one.
			.HorizontalAlignment = -4131
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.WrapText = True
			.ColumnWidth = 77
		End With
		'Дата начального этапа загрузки
		With objSheet.Range("C" & line.ToString, "C" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.ColumnWidth = 12
			' Uses the user's short date pattern captured before the culture switch, so dates look
			' as they do elsewhere on the user's machine.
			.NumberFormat = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
		End With
		'Номер ГТД
		With objSheet.Range("D" & line.ToString, "D" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 25
		End With
		'Номер УК
		With objSheet.Range("E" & line.ToString, "E" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 25
		End With
		'Наименование клиента
		With objSheet.Range("F" & line.ToString, "F" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4131
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.WrapText = True
			.ColumnWidth = 45
		End With
		'Номер подраздела раздела III ВБК
		With objSheet.Range("G" & line.ToString, "G" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 15
		End With
		'Код вида таможенной процедуры
		With objSheet.Range("H" & line.ToString, "H" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 17
		End With
		'Признак учета информации по ДТ
		With objSheet.Range("I" & line.ToString, "I" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 17
		End With
		'Признак завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости
		With objSheet.Range("J" & line.ToString, "J" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 17
		End With
		'Код заявляемой таможенной процедуры
		With objSheet.Range("K" & line.ToString, "K" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 17
		End With
		'Коды особенности таможенного декларирования товаров
		With objSheet.Range("L" & line.ToString, "L" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 25
		End With
		'ОГРН лица, ответственного за финансовое урегулирование
		With objSheet.Range("M" & line.ToString, "M" & (dt_read.Rows.Count + line).ToString)
			' Registration codes are left-aligned text; the text format keeps every digit,
			' including leading zeros that a number format would drop.
			.HorizontalAlignment = -4131
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 25
		End With
		'ИНН лица, ответственного за финансовое урегулирование
		With objSheet.Range("N" & line.ToString, "N" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4131
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 25
		End With
		'КПП лица, ответственного за финансовое урегулирование
		With objSheet.Range("O" & line.ToString, "O" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4131
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 25
		End With
		'Код валюты контракта
		With objSheet.Range("P" & line.ToString, "P" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 13
		End With
		'Общая стоимость товара
		With objSheet.Range("Q" & line.ToString, "Q" & (dt_read.Rows.Count + line).ToString)
			' -4152 is Excel's right alignment, used only for the two cost columns Q and R.
			.HorizontalAlignment = -4152
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 25
		End With
		'Общая стоимость невыпущенной части товаров
		With objSheet.Range("R" & line.ToString, "R" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4152
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 25
		End With
		'Код характера сделки
		With objSheet.Range("S" & line.ToString, "S" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 15
		End With
		'Код особенностей внешнеэкономической сделки
		With objSheet.Range("T" & line.ToString, "T" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 25
		End With
		'Номер ДТ при помещении товара под предшествующую таможенную процедуру
		With objSheet.Range("U" & line.ToString, "U" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 30
		End With
		'Решение таможенного в отношении товаров
		With objSheet.Range("V" & line.ToString, "V" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 15
		End With
		'Дата выпуска (условного выпуска) товаров
		With objSheet.Range("W" & line.ToString, "W" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			' Same user short date pattern as column C.
			.NumberFormat = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
			.ColumnWidth = 20
		End With
		'Дата ввода - модификации ДТ
		With objSheet.Range("X" & line.ToString, "X" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat.ShortDatePattern
			.ColumnWidth = 20
		End With
		'Признак удаления декларации на товары
		With objSheet.Range("Y" & line.ToString, "Y" & (dt_read.Rows.Count + line).ToString)
			.HorizontalAlignment = -4108
			.VerticalAlignment = -4160
			.NumberFormat = "@"
			.ColumnWidth = 15
		End With


		' The whole block is written in one COM call, which is much faster than writing cell by
		' cell. For example, 10 rows fill A4:Y13. An empty view writes nothing, as Excel refuses a
		' Resize to zero rows.
		If dt_read.Rows.Count > 0 Then objSheet.Range("A" & line.ToString).Resize(dt_read.Rows.Count, 25).Value = DataArr

		' Rows(1).Cells(2) addresses B1, so the title sits in a single cell starting at column B.
		With objSheet.Rows(1).Cells(2)
			.Value = "Cписок принятых из ФТС России электронных сообщений с информацией о декларациях на товары"
			.NumberFormat = "@"
			.Font.Bold = True
		End With

		' Captions go into row 3 column by column, with Cells(n) being column n. The vbLf
		' characters split a caption into lines, which shows when wrapping is on.
		With objSheet.Rows(3).Cells(1)
			.Value = "Порядковый" & vbLf & "номер" & vbLf & "электронного" & vbLf & "сообщения"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.WrapText = True
			.ColumnWidth = 20
		End With

		With objSheet.Rows(3).Cells(2)
			.Value = "Результат переноса информации в ВБК" & vbLf & vbLf & vbLf
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.WrapText = True
			.ColumnWidth = 77
		End With

		With objSheet.Rows(3).Cells(3)
			' Caption cells are also formatted as text so each caption is stored exactly as
			' written.
			.Value = "Дата" & vbLf & "загрузки" & vbLf & vbLf
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.WrapText = True
			.ColumnWidth = 12
		End With

		With objSheet.Rows(3).Cells(4)
			.Value = "Номер" & vbLf & "декларации" & vbLf & "на товары" & vbLf
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.WrapText = True
			.ColumnWidth = 25
		End With

		With objSheet.Rows(3).Cells(5)
			.Value = "Номер" & vbLf & "УК" & vbLf
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 25
		End With

		With objSheet.Rows(3).Cells(6)
			.Value = "Наименование" & vbLf & "клиента" & vbLf & vbLf
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.WrapText = True
			.ColumnWidth = 45
		End With

		With objSheet.Rows(3).Cells(7)
			.Value = "Номер" & vbLf & "подраздела" & vbLf & "раздела III" & vbLf & "ВБК"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.WrapText = True
			.ColumnWidth = 15
		End With

		With objSheet.Rows(3).Cells(8)
			.Value = "Направление" & vbLf & "перемещения" & vbLf & "товаров" & vbLf
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 17
		End With

		With objSheet.Rows(3).Cells(9)
			.Value = "Признак" & vbLf & "особенностей" & vbLf & "учёта" & vbLf & "информации по ДТ"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			' A ColumnWidth set on a caption cell applies to the whole column and replaces the
			' width set on the data range. Here 23 replaces the 17 given to column I, and at
			' column J 40 replaces 17.
			.ColumnWidth = 23
		End With

		With objSheet.Rows(3).Cells(10)
			.Value = "Признак завышения" & vbLf & "стоимости ввозимых" & vbLf & "на территорию РФ товаров" & vbLf & "относительно их рыночной стоимости"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 40
		End With

		With objSheet.Rows(3).Cells(11)
			.Value = "Код" & vbLf & "заявляемой" & vbLf & "таможенной" & vbLf & "процедуры"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 17
		End With

		With objSheet.Rows(3).Cells(12)
			.Value = "Код" & vbLf & "особенностей" & vbLf & "таможенного" & vbLf & "декларирования товаров"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 25
		End With

		With objSheet.Rows(3).Cells(13)
			.Value = "ОГРН" & vbLf & "лица, ответственного за" & vbLf & "финансовое" & vbLf & "урегулирование"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 25
		End With

		With objSheet.Rows(3).Cells(14)
			.Value = "ИНН" & vbLf & "лица, ответственного за" & vbLf & "финансовое" & vbLf & "урегулирование"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 25
		End With

		With objSheet.Rows(3).Cells(15)
			.Value = "КПП" & vbLf & "лица, ответственного за" & vbLf & "финансовое" & vbLf & "урегулирование"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 25
		End With

		With objSheet.Rows(3).Cells(16)
			.Value = "Код" & vbLf & "валюты" & vbLf & "контракта"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 13
		End With

		With objSheet.Rows(3).Cells(17)
			.Value = "Общая" & vbLf & "стоимость" & vbLf & "товара" & vbLf
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 25
		End With

		With objSheet.Rows(3).Cells(18)
			.Value = "Общая" & vbLf & "стоимость" & vbLf & "невыпущенной" & vbLf & "части товаров"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 25
		End With

		With objSheet.Rows(3).Cells(19)
			.Value = "Код" & vbLf & "характера" & vbLf & "сделки" & vbLf
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 15
		End With

		With objSheet.Rows(3).Cells(20)
			.Value = "Код" & vbLf & "особенностей" & vbLf & "внешнеэкономической" & vbLf & "сделки"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 25
		End With

		With objSheet.Rows(3).Cells(21)
			.Value = "Номер ДТ" & vbLf & "при помещении товара" & vbLf & "под предшествующую" & vbLf & "таможенную процедуру"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 30
		End With

		With objSheet.Rows(3).Cells(22)
			.Value = "Решение" & vbLf & "таможенного" & vbLf & "в отношении" & vbLf & "товаров"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 15
		End With

		With objSheet.Rows(3).Cells(23)
			.Value = "Дата" & vbLf & "выпуска" & vbLf & "(условного выпуска)" & vbLf & "товаров"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 20
		End With

		With objSheet.Rows(3).Cells(24)
			.Value = "Дата" & vbLf & "ввода -" & vbLf & "модификации" & vbLf & "ДТ"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 20
		End With

		With objSheet.Rows(3).Cells(25)
			.Value = "Признак" & vbLf & "удаления" & vbLf & "декларации" & vbLf & "на товары"
			.NumberFormat = "@"
			.HorizontalAlignment = 3
			.Font.Bold = True
			.ColumnWidth = 15
		End With

		' Borders indices 7 to 12 are Excel's left, top, bottom, right, inside vertical and inside
		' horizontal edges. Each gets a continuous (LineStyle 1), thin (Weight 2) line in
		' automatic color (-4105). The range spans the caption row to the last data row, for
		' example A3:Y13 with 10 rows.
		With objSheet.Range("A" & (line - 1).ToString, "Y" & (dt_read.Rows.Count + line - 1).ToString).Borders(7)
			.LineStyle = 1
			.ColorIndex = -4105
			.Weight = 2
		End With

		' Top edge of the same caption-plus-data block.
		With objSheet.Range("A" & (line - 1).ToString, "Y" & (dt_read.Rows.Count + line - 1).ToString).Borders(8)
			.LineStyle = 1
			.ColorIndex = -4105
			.Weight = 2
		End With

		With objSheet.Range("A" & (line - 1).ToString, "Y" & (dt_read.Rows.Count + line - 1).ToString).Borders(9)
			.LineStyle = 1
			.ColorIndex = -4105
			.Weight = 2
		End With

		' Right edge of the block, which ends at column Y, the 25th column.
		With objSheet.Range("A" & (line - 1).ToString, "Y" & (dt_read.Rows.Count + line - 1).ToString).Borders(10)
			.LineStyle = 1
			.ColorIndex = -4105
			.Weight = 2
		End With

		With objSheet.Range("A" & (line - 1).ToString, "Y" & (dt_read.Rows.Count + line - 1).ToString).Borders(11)
			.LineStyle = 1
			.ColorIndex = -4105
			.Weight = 2
		End With

		' Inside horizontal lines separate every row, including the caption row from the first
		' data row.
		With objSheet.Range("A" & (line - 1).ToString, "Y" & (dt_read.Rows.Count + line - 1).ToString).Borders(12)
			.LineStyle = 1
			.ColorIndex = -4105
			.Weight = 2
		End With

		' Excel becomes visible with the unsaved workbook, and saving or closing it is left to the
		' user.
		objApp.Visible = True
		' Restores the culture saved at the start, so later formatting in the application uses the
		' user's culture again.
		Threading.Thread.CurrentThread.CurrentCulture = myculture

	End Sub

#End Region


End Class
