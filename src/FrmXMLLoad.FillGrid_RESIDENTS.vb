' Shows the RESIDENTS table of the form's DSXml data set in the GridDoc grid as a read-only list
' of bank clients, with one column style for each known client field. The method clears the grid,
' binds it to the table, and then rebuilds the form-level table style ts. It walks the table's
' columns and gives each recognised name a Russian multi-line header, a width and, for dates, a
' display format. It then attaches ts and writes the "current / total" row counter to LbCount. ts,
' tsColumnsCount and GridDocCount are form-level state that other code in the class can read after
' this runs.
Imports System
Imports System.Web
Imports System.Data
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.ComponentModel
Imports CrystalDecisions.CrystalReports.Engine
Imports ClosedXML.Excel

Partial Public Class FrmXMLLoad
    Inherits System.Windows.Forms.Form

#Region "Отображение данных"

    ' Отображение данных в гриде - таблица RESIDENTS
    Private Sub FillGrid_RESIDENTS()
        Dim i As Integer
        Dim tsColumn As DataGridTextBoxColumn
        Dim zsColumn As DataGridBoolColumn
        Dim zStrName As String = ""
        ' Any failure, such as the RESIDENTS table not being in the data set, ends in the Catch
        ' block's message box instead of leaving the form half-filled. The Finally block runs on
        ' both paths.
        Try
            GridDoc.CaptionVisible = True
            GridDoc.CaptionText = "Клиенты Банка"
            ' The counter label and GridDocCount are reset first. If an exception stops the method
            ' early, the form then shows no stale count from an earlier table.
            LbCount.Text = ""
            GridDocCount = 0
            ' The old binding and all table styles are removed before the new binding. Otherwise a
            ' style built for a previously shown table could still be applied while the new one is
            ' set up.
            GridDoc.DataSource = Nothing : GridDoc.TableStyles.Clear()
            ' Navigation is switched off, so the grid shows the RESIDENTS rows directly and offers
            ' no links to related child tables.
            GridDoc.AllowNavigation = False
            ' The table is looked up by name. If DSXml has no RESIDENTS table, the lookup yields
            ' Nothing and the first use of its Columns below throws, which goes to the Catch
            ' block.
            GridDoc.DataSource = DSXml.Tables("RESIDENTS")

            ' ts is shared with other fills on this form. Its column styles are cleared so columns
            ' from a previous table do not carry over. tsColumnsCount is restarted so it counts
            ' only the styles added in this call.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = False
            ' Grid-level ReadOnly together with each column's ReadOnly keeps the imported data
            ' view-only.
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' The mapping name must equal the bound DataTable's name, "RESIDENTS". Otherwise the
            ' grid ignores this style and falls back to its default columns.
            ts.MappingName = "RESIDENTS"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ' The row height is fixed at 19 while headers stack up to three lines. Cell text
            ' therefore shows on one line, and header height is separate from row height.
            ts.PreferredRowHeight = 19

            ' The columns are visited in the data table's order, so the displayed order follows
            ' the table and not the order of the Case branches. A column whose name matches no
            ' Case gets no style. Because ts holds explicit column styles, such a column is not
            ' shown.
            For i = 0 To DSXml.Tables("RESIDENTS").Columns.Count - 1
                ' New column objects are made on every pass, because each style instance can sit
                ' in the GridColumnStyles collection only once.
                tsColumn = New DataGridTextBoxColumn
                zsColumn = New DataGridBoolColumn
                ' An empty NullText makes DBNull cells appear blank instead of the grid's default
                ' null placeholder. Left alignment is the default here; date and flag columns
                ' override it to center below.
                tsColumn.ReadOnly = True : tsColumn.NullText = "" : tsColumn.Alignment = HorizontalAlignment.Left
                zsColumn.ReadOnly = True : zsColumn.NullText = "" : zsColumn.Alignment = HorizontalAlignment.Center
                zsColumn.AllowNull = False

                ' Trim removes spaces around the name before matching. The comparison is otherwise
                ' exact, so a name with different spelling falls through unmatched.
                zStrName = DSXml.Tables("RESIDENTS").Columns(i).ColumnName.Trim()
                ' Each branch follows the same pattern: header text, a MappingName equal to the
                ' column name, a width, add the style to ts and count it. A new field needs all
                ' five steps. A style whose MappingName does not match the column exactly would
                ' show nothing for that field.
                Select Case zStrName
                    Case "RESIDENTS__TELEX"
                        ' vbNewLine breaks the header into stacked lines. This is the widest
                        ' header at 130 pixels because the text runs to three lines.
                        tsColumn.HeaderText = "Уникальный идентификатор" & vbNewLine & "Клиента Банка" & vbNewLine & "во внешней информационной системе (базовый идентификатор)"
                        tsColumn.MappingName = "RESIDENTS__TELEX"
                        tsColumn.Width = 130
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__NAMER"
                        tsColumn.HeaderText = "Наименование" & vbNewLine & "Клиента" & vbNewLine & "Банка"
                        tsColumn.MappingName = "RESIDENTS__NAMER"
                        tsColumn.Width = 180
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__NAMER_S"
                        tsColumn.HeaderText = "Сокращённое" & vbNewLine & "наименование" & vbNewLine & "Клиента Банка"
                        tsColumn.MappingName = "RESIDENTS__NAMER_S"
                        tsColumn.Width = 140
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    ' The date columns (registration, register entry, state registration, document
                    ' issue) share width 80, centered text and the "dd.MM.yyyy" pattern.
                    Case "RESIDENTS__DREG"
                        tsColumn.HeaderText = "Дата" & vbNewLine & "регистрации" & vbNewLine & "в Банке"
                        tsColumn.MappingName = "RESIDENTS__DREG"
                        tsColumn.Width = 80
                        tsColumn.Alignment = HorizontalAlignment.Center
                        ' The format is applied only when the cell holds a date value. For
                        ' example, a date with day 5 and month 3 shows as "05.03" followed by the
                        ' four-digit year. Values stored as plain text are shown as they are.
                        tsColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__INN"
                        tsColumn.HeaderText = "ИНН"
                        tsColumn.MappingName = "RESIDENTS__INN"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__KPP"
                        tsColumn.HeaderText = "КПП"
                        tsColumn.MappingName = "RESIDENTS__KPP"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1


                    ' The header reads "ОКПО" while the bound column is RESIDENTS__OKPOR. The
                    ' mapping must keep that exact name, whatever the header says.
                    Case "RESIDENTS__OKPOR"
                        tsColumn.HeaderText = "ОКПО"
                        tsColumn.MappingName = "RESIDENTS__OKPOR"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__OGRN"
                        tsColumn.HeaderText = "ОГРН"
                        tsColumn.MappingName = "RESIDENTS__OGRN"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__DGR"
                        tsColumn.HeaderText = "Дата" & vbNewLine & "внесения записи" & vbNewLine & "в гос. реестр"
                        tsColumn.MappingName = "RESIDENTS__DGR"
                        tsColumn.Width = 80
                        tsColumn.Alignment = HorizontalAlignment.Center
                        tsColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__DGREG"
                        tsColumn.HeaderText = "Дата" & vbNewLine & "гос." & vbNewLine & "регистрации"
                        tsColumn.MappingName = "RESIDENTS__DGREG"
                        tsColumn.Width = 80
                        tsColumn.Alignment = HorizontalAlignment.Center
                        tsColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__SUB"
                        tsColumn.HeaderText = "Субъект РФ"
                        tsColumn.MappingName = "RESIDENTS__SUB"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__REGION"
                        tsColumn.HeaderText = "Район"
                        tsColumn.MappingName = "RESIDENTS__REGION"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__CITY"
                        tsColumn.HeaderText = "Город"
                        tsColumn.MappingName = "RESIDENTS__CITY"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__PUNKT"
                        tsColumn.HeaderText = "Населенный" & vbNewLine & "пункт"
                        tsColumn.MappingName = "RESIDENTS__PUNKT"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__STREET"
                        tsColumn.HeaderText = "Улица " & vbNewLine & "(проспект, " & vbNewLine & "переулок и т.д.)"
                        tsColumn.MappingName = "RESIDENTS__STREET"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__HOUSE"
                        tsColumn.HeaderText = "Номер" & vbNewLine & "дома" & vbNewLine & "(владение)"
                        tsColumn.MappingName = "RESIDENTS__HOUSE"
                        tsColumn.Width = 50
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__KORPUS"
                        tsColumn.HeaderText = "Корпус" & vbNewLine & "(строение)"
                        tsColumn.MappingName = "RESIDENTS__KORPUS"
                        tsColumn.Width = 50
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__OFFICE"
                        tsColumn.HeaderText = "Офис " & vbNewLine & "(квартира)"
                        tsColumn.MappingName = "RESIDENTS__OFFICE"
                        tsColumn.Width = 50
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    ' Phone, e-mail and fax are given 50 pixels, so longer values are cut off in
                    ' the cell until the user widens the column.
                    Case "RESIDENTS__TEL"
                        tsColumn.HeaderText = "Телефон"
                        tsColumn.MappingName = "RESIDENTS__TEL"
                        tsColumn.Width = 50
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__E_MAIL"
                        tsColumn.HeaderText = "e-mail"
                        tsColumn.MappingName = "RESIDENTS__E_MAIL"
                        tsColumn.Width = 50
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__FAX"
                        tsColumn.HeaderText = "Факс"
                        tsColumn.MappingName = "RESIDENTS__FAX"
                        tsColumn.Width = 50
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    ' Width 90 is shared by this column and the next two, the resident flag and
                    ' the country code.
                    Case "RESIDENTS__NSET"
                        tsColumn.HeaderText = "Сетевой" & vbNewLine & "номер" & vbNewLine & "Операциониста"
                        tsColumn.MappingName = "RESIDENTS__NSET"
                        tsColumn.Width = 90
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__PR_REZ"
                        tsColumn.HeaderText = "Признак" & vbNewLine & "Резидента"
                        tsColumn.MappingName = "RESIDENTS__PR_REZ"
                        tsColumn.Width = 90
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__KSTR"
                        tsColumn.HeaderText = "Код" & vbNewLine & "страны" & vbNewLine & "регистрации"
                        tsColumn.MappingName = "RESIDENTS__KSTR"
                        tsColumn.Width = 90
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__TYPE"
                        tsColumn.HeaderText = "Тип" & vbNewLine & "Клиента"
                        tsColumn.MappingName = "RESIDENTS__TYPE"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__KIO"
                        tsColumn.HeaderText = "КИО"
                        tsColumn.MappingName = "RESIDENTS__KIO"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__SERVICE_OFFICE"
                        tsColumn.HeaderText = "Обслуживающий" & vbNewLine & "офис" & vbNewLine & "Банка"
                        tsColumn.MappingName = "RESIDENTS__SERVICE_OFFICE"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__FIO_OPER1"
                        tsColumn.HeaderText = "ФИО" & vbNewLine & "Операциониста 1"
                        tsColumn.MappingName = "RESIDENTS__FIO_OPER1"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__FIO_OPER2"
                        tsColumn.HeaderText = "ФИО" & vbNewLine & "Операциониста 2"
                        tsColumn.MappingName = "RESIDENTS__FIO_OPER2"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__OKATO"
                        tsColumn.HeaderText = "ОКАТО"
                        tsColumn.MappingName = "RESIDENTS__OKATO"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    ' The 150-pixel width fits the long three-line header about the folder for
                    ' information sent to the client.
                    Case "RESIDENTS__PATH_TO_SELNEZO"
                        tsColumn.HeaderText = "Каталог" & vbNewLine & "для  информации," & vbNewLine & "передаваемой Клиенту Банка"
                        tsColumn.MappingName = "RESIDENTS__PATH_TO_SELNEZO"
                        tsColumn.Width = 150
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    ' This flag is bound as a text column with centered alignment, not as a
                    ' checkbox. The cell shows whatever value the table holds, such as a digit or
                    ' letter.
                    Case "RESIDENTS__PR_CLOSE"
                        tsColumn.HeaderText = "Признак" & vbNewLine & "закрытого" & vbNewLine & "для редактирования Клиента Банка"
                        tsColumn.MappingName = "RESIDENTS__PR_CLOSE"
                        tsColumn.Alignment = HorizontalAlignment.Center
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__PLACE_GREG"
                        tsColumn.HeaderText = "Место" & vbNewLine & "государственной" & vbNewLine & "регистрации Клиента Банка"
                        tsColumn.MappingName = "RESIDENTS__PLACE_GREG"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__PLACE_LOCATION"
                        tsColumn.HeaderText = "Место" & vbNewLine & "нахождения" & vbNewLine & "(для юридических лиц)"
                        tsColumn.MappingName = "RESIDENTS__PLACE_LOCATION"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__POST_ADRESS"
                        tsColumn.HeaderText = "Почтовый" & vbNewLine & "адрес"
                        tsColumn.MappingName = "RESIDENTS__POST_ADRESS"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__PLACE_LIVE_ADRESS"
                        tsColumn.HeaderText = "Адрес" & vbNewLine & "места" & vbNewLine & "жительства"
                        tsColumn.MappingName = "RESIDENTS__PLACE_LIVE_ADRESS"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__PLACE_LOCATION_ADRESS"
                        tsColumn.HeaderText = "Адрес" & vbNewLine & "места" & vbNewLine & "пребывания"
                        tsColumn.MappingName = "RESIDENTS__PLACE_LOCATION_ADRESS"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__KOD_CERTIF"
                        tsColumn.HeaderText = "Код" & vbNewLine & "вида" & vbNewLine & "документа"
                        tsColumn.MappingName = "RESIDENTS__KOD_CERTIF"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__NUMBER_CERTIF"
                        tsColumn.HeaderText = "Серия" & vbNewLine & "и номер" & vbNewLine & "документа"
                        tsColumn.MappingName = "RESIDENTS__NUMBER_CERTIF"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    Case "RESIDENTS__NAME_ORG_CERTIF"
                        tsColumn.HeaderText = "Наименование органа," & vbNewLine & "выдавшего" & vbNewLine & "документ"
                        tsColumn.MappingName = "RESIDENTS__NAME_ORG_CERTIF"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    ' The document issue date uses the same centered "dd.MM.yyyy" setup as the
                    ' other date columns. Here Alignment and Format are set before Width, which
                    ' does not change the result.
                    Case "RESIDENTS__DATE_CERTIF"
                        tsColumn.HeaderText = "Дата" & vbNewLine & "выдачи" & vbNewLine & "документа"
                        tsColumn.MappingName = "RESIDENTS__DATE_CERTIF"
                        tsColumn.Alignment = HorizontalAlignment.Center
                        tsColumn.Format = "dd.MM.yyyy"
                        tsColumn.Width = 80
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                    ' The notes column is the last recognised name. Any column after it in the
                    ' table with an unknown name stays hidden.
                    Case "RESIDENTS__PRIM"
                        tsColumn.HeaderText = "Примечание"
                        tsColumn.MappingName = "RESIDENTS__PRIM"
                        tsColumn.Width = 100
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1

                End Select
            Next

            ' The styles collection is cleared again right before ts is added. This guarantees ts
            ' is the only style, since the collection does not accept two styles with the same
            ' mapping name.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(ts)

            ' GridDocCount holds the full number of rows in the table, not the number of visible
            ' columns counted in tsColumnsCount.
            GridDocCount = DSXml.Tables("RESIDENTS").Rows.Count
            ' The label has the form "current / total". With 12 rows and the cursor on the first
            ' row (index 0), it reads "1 / 12". With no rows it reads "0 / 0". IIf evaluates both
            ' branches, so CurrentRowIndex is read even when the table is empty.
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

        Catch ex As Exception
            ' The message adds the exception text under a fixed line saying that viewing the
            ' bank's clients failed. It uses the form's caption as the title, and the grid is left
            ' in whatever state it reached.
            Common.MsgError("Ошибка при просмотре Клиентов Банка." & vbNewLine & ex.Message.ToString(), Me.Text)
        Finally
            ' The connection is closed on every exit from the method, whether the fill finished or
            ' the Catch block ran.
            gConString.Close()
        End Try
    End Sub

#End Region

End Class
