' Loads two kinds of rows into the shared GridDoc grid for the resident chosen in cmbResidents:
' currency-operation certificate rows and confirming-document rows. Each routine runs a stored
' procedure through a SqlDataAdapter on gConString with gBANK_ID and the resident's RESIDENT_ID,
' binds the filled table, then rebuilds its own DataGridTableStyle with one text column for each
' result column it recognises. Both routines write the shared GridCount field, and both clear
' GridDoc.TableStyles, so whichever routine ran last decides how the grid looks. A non-empty
' result then selects row 0 and calls the matching ChangeFieldsFromCurrentRowGrid routine, while
' an empty result calls ClearRekv.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data

Partial Public Class FrmLOG_IN_OUTD
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

    '---- счетчик строк в таблицах ----

    Private Sub FillGridForSPR_VAL_OPR()
        '---- Процедура наполнения таблицы СПРАВКА О ВАЛЮТНЫХ ОПЕРАЦИЯХ----
        Dim DS_result As New DataSet
        ' The loop index runs over every column of the result table, not over rows.
        Dim i As Integer
        ' The style object is reused between calls, so its old column styles are dropped first;
        ' without this a second fill would add each column a second time.
        tsSPR_VAL_OPR.GridColumnStyles.Clear()
        ' Counts the column styles actually added below. If the procedure returns all fifteen
        ' recognised columns this ends at 15, and unrecognised columns add nothing.
        tsColumnsCountSPR_VAL_OPR = 0
        ' GridCount is reset before the query, so an exception thrown before the row count is read
        ' leaves it at 0 rather than at the previous grid's count.
        GridCount = 0
        Try
            ' Both parameters are passed by name in the EXECUTE text and bound through the
            ' Parameters collection, with types inferred by AddWithValue from the values given.
            Dim da As New SqlDataAdapter(" EXECUTE SPR_VAL_OPR_SELECT_308P  @BANK_ID     = @BANK_ID" & _
                    ",  @RESIDENT_ID = @RESIDENT_ID", gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' The combo index is one ahead of the DS_Residents rows: combo item 1 maps to row 0.
            ' With item 0 selected this asks for row -1, which raises an exception and ends in the
            ' Catch block with nothing loaded.
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))
            da.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill opens the connection if it is closed and names the first result table
            ' LOG_SPR_VAL_OPR, the name the binding and the style mapping below rely on.
            da.Fill(DS_result, "LOG_SPR_VAL_OPR")
            ' Styles are removed before the new table is bound so that a style left by the other
            ' routine is not applied to this data while the new one is built.
            GridDoc.TableStyles.Clear()
            GridDoc.DataSource = DS_result.Tables("LOG_SPR_VAL_OPR")
            GridDoc.DataMember = ""

            ' DS_result is new and filled once, so Tables(0) is the LOG_SPR_VAL_OPR table just
            ' bound.
            GridCount = DS_result.Tables(0).Rows.Count
            tsSPR_VAL_OPR.AllowSorting = True
            tsSPR_VAL_OPR.ReadOnly = True
            tsSPR_VAL_OPR.ColumnHeadersVisible = True
            ' The DataGrid applies a table style only when its MappingName equals the bound
            ' table's name, so this string must match the name given to Fill.
            tsSPR_VAL_OPR.MappingName = "LOG_SPR_VAL_OPR"
            tsSPR_VAL_OPR.RowHeadersVisible = True
            tsSPR_VAL_OPR.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            tsSPR_VAL_OPR.PreferredRowHeight = 19
            tsSPR_VAL_OPR.AlternatingBackColor = System.Drawing.Color.LightGray
            tsSPR_VAL_OPR.BackColor = System.Drawing.Color.WhiteSmoke
            For i = 0 To DS_result.Tables(0).Columns.Count - 1
                Dim StrNameCol As New DataGridTextBoxColumn
                StrNameCol.ReadOnly = True
                ' Database NULLs show as empty cells rather than the default "(null)" text.
                StrNameCol.NullText = ""
                StrNameCol.Alignment = HorizontalAlignment.Left
                ' Column names are trimmed before matching, so padded names still match; any
                ' column not listed here gets no style and stays hidden once the style is added.
                Select Case Trim(DS_result.Tables(0).Columns(i).ColumnName)
                    Case "SPR_ID"
                        StrNameCol.HeaderText = "№ " & vbCrLf & "справки"
                        StrNameCol.MappingName = "SPR_ID"
                        StrNameCol.Width = 50
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    Case "NPP"
                        StrNameCol.HeaderText = "№ " & vbCrLf & "строки" & vbCrLf & "в справке"
                        StrNameCol.MappingName = "NPP"
                        StrNameCol.Width = 50
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    Case "D_PRED"
                        StrNameCol.HeaderText = "Дата " & vbCrLf & "справки"
                        StrNameCol.MappingName = "D_PRED"
                        StrNameCol.Width = 80
                        StrNameCol.Alignment = HorizontalAlignment.Center
                        ' Dates show as day.month.year, for example 05.03.2021.
                        StrNameCol.Format = "dd.MM.yyyy"
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    Case "N_UVED"
                        StrNameCol.HeaderText = "Номер уведомления" & vbCrLf & "(расчётного документа)"
                        StrNameCol.MappingName = "N_UVED"
                        StrNameCol.Width = 150
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    Case "D_SPR"
                        StrNameCol.HeaderText = "Дата"
                        StrNameCol.MappingName = "D_SPR"
                        StrNameCol.Width = 80
                        StrNameCol.Alignment = HorizontalAlignment.Center
                        StrNameCol.Format = "dd.MM.yyyy"
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    Case "DIRECTION"
                        StrNameCol.HeaderText = "Направление" & vbCrLf & "платежа"
                        StrNameCol.MappingName = "DIRECTION"
                        StrNameCol.Width = 80
                        StrNameCol.Alignment = HorizontalAlignment.Center
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    Case "KODOP"
                        StrNameCol.HeaderText = "Код вида" & vbCrLf & "операции"
                        StrNameCol.MappingName = "KODOP"
                        StrNameCol.Width = 100
                        StrNameCol.Alignment = HorizontalAlignment.Center
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    Case "VALP"
                        StrNameCol.HeaderText = "Код валюты" & vbCrLf & "платежа"
                        StrNameCol.MappingName = "VALP"
                        StrNameCol.Width = 80
                        StrNameCol.Alignment = HorizontalAlignment.Center
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    Case "SUMP"
                        StrNameCol.HeaderText = "Сумма" & vbCrLf & "платежа"
                        StrNameCol.MappingName = "SUMP"
                        StrNameCol.Width = 80
                        ' "N" shows the number with group separators and two decimals under the
                        ' current culture, for example 1234.5 as 1,234.50 under an English
                        ' culture.
                        StrNameCol.Format = "N"
                        StrNameCol.Alignment = HorizontalAlignment.Right
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    Case "VALK"
                        StrNameCol.HeaderText = "Код валюты" & vbCrLf & "контракта"
                        StrNameCol.MappingName = "VALK"
                        StrNameCol.Width = 80
                        StrNameCol.Alignment = HorizontalAlignment.Center
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    Case "SUMK"
                        StrNameCol.HeaderText = "Сумма в валюте" & vbCrLf & "контракта"
                        StrNameCol.MappingName = "SUMK"
                        StrNameCol.Width = 100
                        StrNameCol.Format = "N"
                        StrNameCol.Alignment = HorizontalAlignment.Right
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    Case "N_PS"
                        StrNameCol.HeaderText = "Номер УК (ПС)"
                        StrNameCol.MappingName = "N_PS"
                        StrNameCol.Width = 150
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    Case "D_PRED_BANK"
                        StrNameCol.HeaderText = "Дата представления " & vbCrLf & "справки в Банк"
                        StrNameCol.MappingName = "D_PRED_BANK"
                        StrNameCol.Width = 90
                        StrNameCol.Alignment = HorizontalAlignment.Center
                        StrNameCol.Format = "dd.MM.yyyy"
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    ' Width 0 keeps the key column in the style, and its value in each bound row,
                    ' while hiding it from the user.
                    Case "PS_ID"
                        StrNameCol.MappingName = "PS_ID"
                        StrNameCol.Width = 0
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                    Case "VO_ID"
                        StrNameCol.MappingName = "VO_ID"
                        StrNameCol.Width = 0
                        tsSPR_VAL_OPR.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountSPR_VAL_OPR += 1
                End Select
            Next
            ' The finished style is attached only after all column styles are in place, so the
            ' grid applies the complete layout in one step.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(tsSPR_VAL_OPR)
            ' Row 0 is made current before the field routine is called, so that call runs with the
            ' first row selected.
            If GridCount > 0 Then
                GridDoc.Select(0)
                ChangeFieldsFromCurrentRowGridSPR_VAL_OPR()
            Else
                ClearRekv()
            End If
        Catch ex As Exception
            ' Any failure in the query, the binding or the styling ends here; the grid may then
            ' stay bound with no table style.
            Message.Error("Ошибка чтения информации из таблицы SPR_VAL_OPR.", ex, Me.Text)
        Finally
            ' Runs on success and on failure. Closing an already closed connection does nothing,
            ' so this is harmless when Fill closed it itself.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same steps as FillGridForSPR_VAL_OPR but uses tsPD, tsColumnsCountPD and the
    ''' LOG_PD table name.
    ''' </summary>
    Private Sub FillGridForPD()
        '---- Процедура наполнения таблицы Подтверждающий документ----
        Dim DS_result As New DataSet
        Dim i As Integer
        tsPD.GridColumnStyles.Clear()
        tsColumnsCountPD = 0
        GridCount = 0
        Try
            ' Unlike the first routine, this query also passes @FLAG_NO_SPR as the literal 1
            ' written in the command text; only BANK_ID and RESIDENT_ID are bound parameters.
            Dim da As New SqlDataAdapter(" EXECUTE SPR_CONFIRM_SELECT_PD  @BANK_ID     = @BANK_ID" & _
                    ",  @FLAG_NO_SPR = 1 " & _
                    ",  @RESIDENT_ID = @RESIDENT_ID", gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' Uses the same one-off mapping from combo index to DS_Residents row as the
            ' certificate grid, so combo item 0 again ends in the Catch block.
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_result, "LOG_PD")
            GridDoc.TableStyles.Clear()
            GridDoc.DataSource = DS_result.Tables("LOG_PD")
            GridDoc.DataMember = ""

            ' The row count decides below whether the first row is selected or the fields are
            ' cleared.
            GridCount = DS_result.Tables(0).Rows.Count
            tsPD.AllowSorting = True
            tsPD.ReadOnly = True
            tsPD.ColumnHeadersVisible = True
            tsPD.MappingName = "LOG_PD"
            tsPD.RowHeadersVisible = True
            tsPD.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
            tsPD.PreferredRowHeight = 19
            tsPD.AlternatingBackColor = System.Drawing.Color.LightGray
            tsPD.BackColor = System.Drawing.Color.WhiteSmoke
            ' Up to ten column styles can be added here, one for each Case; tsColumnsCountPD ends
            ' equal to how many of them the procedure returned.
            For i = 0 To DS_result.Tables(0).Columns.Count - 1
                Dim StrNameCol As New DataGridTextBoxColumn
                StrNameCol.ReadOnly = True
                StrNameCol.NullText = ""
                StrNameCol.Alignment = HorizontalAlignment.Left

                ' As in the first routine, any column name not listed gets no style and is not
                ' shown.
                Select Case Trim(DS_result.Tables(0).Columns(i).ColumnName)
                    Case "KODD"
                        StrNameCol.HeaderText = "Код вида" & vbCrLf & "документа"
                        StrNameCol.MappingName = "KODD"
                        StrNameCol.Alignment = HorizontalAlignment.Center
                        StrNameCol.Width = 80
                        tsPD.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountPD += 1
                    Case "D_DOC"
                        StrNameCol.HeaderText = "Дата"
                        StrNameCol.MappingName = "D_DOC"
                        StrNameCol.Width = 80
                        StrNameCol.Alignment = HorizontalAlignment.Center
                        StrNameCol.Format = "dd.MM.yyyy"
                        tsPD.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountPD += 1
                    Case "VALP"
                        StrNameCol.HeaderText = "Валюта" & vbCrLf & "документа"
                        StrNameCol.MappingName = "VALP"
                        StrNameCol.Width = 80
                        StrNameCol.Alignment = HorizontalAlignment.Center
                        tsPD.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountPD += 1
                    Case "SUMP"
                        StrNameCol.HeaderText = "Сумма" & vbCrLf & "документа"
                        StrNameCol.MappingName = "SUMP"
                        StrNameCol.Width = 80
                        StrNameCol.Format = "N"
                        StrNameCol.Alignment = HorizontalAlignment.Right
                        tsPD.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountPD += 1
                    Case "VALK"
                        StrNameCol.HeaderText = "Код валюты" & vbCrLf & "контракта"
                        StrNameCol.MappingName = "VALK"
                        StrNameCol.Width = 80
                        StrNameCol.Alignment = HorizontalAlignment.Center
                        tsPD.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountPD += 1
                    Case "SUMK"
                        StrNameCol.HeaderText = "Сумма в валюте" & vbCrLf & "контракта"
                        StrNameCol.MappingName = "SUMK"
                        StrNameCol.Width = 100
                        StrNameCol.Format = "N"
                        StrNameCol.Alignment = HorizontalAlignment.Right
                        tsPD.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountPD += 1
                    Case "N_PS"
                        StrNameCol.HeaderText = "Номер УК (ПС)"
                        StrNameCol.MappingName = "N_PS"
                        StrNameCol.Width = 150
                        tsPD.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountPD += 1
                    ' PS_ID and PD_ID have zero width, so their values stay in the bound rows but
                    ' are not visible.
                    Case "PS_ID"
                        StrNameCol.MappingName = "PS_ID"
                        StrNameCol.Width = 0
                        tsPD.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountPD += 1
                    Case "PD_ID"
                        StrNameCol.MappingName = "PD_ID"
                        StrNameCol.Width = 0
                        tsPD.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountPD += 1
                    Case "N_GTD"
                        StrNameCol.HeaderText = "Номер" & vbCrLf & "документа"
                        StrNameCol.MappingName = "N_GTD"
                        StrNameCol.Width = 160
                        StrNameCol.Alignment = HorizontalAlignment.Left
                        tsPD.GridColumnStyles.Add(StrNameCol)
                        tsColumnsCountPD += 1
                End Select
            Next
            ' Replaces whatever style was attached earlier with tsPD, whose MappingName LOG_PD
            ' matches the bound table.
            GridDoc.TableStyles.Clear()
            GridDoc.TableStyles.Add(tsPD)
            ' With rows present, the first becomes current before ChangeFieldsFromCurrentRowGridPD
            ' runs; otherwise ClearRekv is called.
            If GridCount > 0 Then
                GridDoc.Select(0)
                ChangeFieldsFromCurrentRowGridPD()
            Else
                ClearRekv()
            End If
        Catch ex As Exception
            ' Reports through MsgError with the full exception text appended, while the first
            ' routine passes the exception object to Message.Error.
            MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' The connection is closed whether or not the load succeeded.
            gConString.Close()
        End Try
    End Sub

End Class
