' Shows the rows that the stored procedure CRP_VBK_OPLATA returns for the current bank, resident
' and PS identifiers in a read-only grid and lets the user pick one. FillGridR2VBK loads the data,
' filters it and rebuilds the shared table style ts and the styled-column count on each call. The
' load event and both radio buttons call it. BtnSelect_Click then reads the date, contract
' currency, contract sum and operation code of the current row through that style, stores them in
' the strKREDIT_ fields and closes the form.
Option Explicit On 
Imports System.Data.Odbc
Imports System.Data.SqlClient
Imports ELSANOR.Common

Public Class FrmR2VBK
    ''' <summary>
    ''' Number of rows left in the view after the row filter, set on each reload.
    ''' </summary>
    Private Count As Integer = 0            'количество строк в таблице

    ''' <summary>
    ''' One style object is reused across reloads, so its column styles are cleared and rebuilt each
    ''' time rather than created anew.
    ''' </summary>
    Private ts As DataGridTableStyle = New DataGridTableStyle()
    ''' <summary>
    ''' Counts only the columns that got a style, so it can be lower than the column count of the
    ''' result set; for example, 10 if the procedure returns 12 columns of which all 10 known names
    ''' appear.
    ''' </summary>
    Private tsColumnsCount As Integer = 0   'количество столбцов

#Region "Процедура и функция нажатий кнопок вверху формы"

    ''' <summary>
    ''' Checking rb21030 first makes the first load show only the 21030 operation code.
    ''' </summary>
    Private Sub FrmR2VBK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rb21030.Checked = True
        FillGridR2VBK()
    End Sub

    ''' <summary>
    ''' Runs the procedure, applies the radio-button filter, binds the grid and rebuilds the column
    ''' styles that BtnSelect_Click later relies on to find columns by name.
    ''' </summary>
    Private Sub FillGridR2VBK()
        Dim R2VBKDs As DataSet = New DataSet, R2VBKView As DataView = New DataView, ColIndex As Integer
        ' Kept disabled until rows are shown, so a failed or empty load never lets the user
        ' select.
        BtnSelect.Enabled = False
        Try
            Dim cmdR2VBK As SqlDataAdapter = New SqlDataAdapter("CRP_VBK_OPLATA", gConString)
            cmdR2VBK.SelectCommand.CommandType = CommandType.StoredProcedure
            cmdR2VBK.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            cmdR2VBK.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
            cmdR2VBK.SelectCommand.Parameters.AddWithValue("@PS_ID", MDI.CurrentID.PS_ID)
            cmdR2VBK.SelectCommand.CommandTimeout = gCommandTimeout
            cmdR2VBK.Fill(R2VBKDs, "R2VBK")
            ' The first table was filled under the name R2VBK, and that name later becomes the
            ' style's MappingName.
            R2VBKView = R2VBKDs.Tables(0).DefaultView

            ' With rb21030 checked, a row stays only if its KODOP text equals '21030'; any other
            ' code is hidden. rbAll and any other state show every row.
            If rbAll.Checked = True Then
                R2VBKView.RowFilter = ""
            ElseIf rb21030.Checked = True Then
                R2VBKView.RowFilter = "KODOP = '21030'"
            Else
                R2VBKView.RowFilter = ""
            End If

            ' Styles are removed before rebinding so the old style is not applied while the new
            ' data source is set.
            GridR2VBK.TableStyles.Clear()
            GridR2VBK.DataSource = R2VBKView
            Count = R2VBKView.Count

            ' Reset together with the clearing of the column styles so that repeated reloads do
            ' not add duplicate columns or count them twice.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' The grid applies a table style only when its MappingName matches the bound table's
            ' name, here R2VBK.
            ts.MappingName = R2VBKView.Table.DataSet.Tables(0).TableName
            ts.RowHeadersVisible = True      'определяет видимость курсора текущей строки
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, 204)
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            ' Styles are added in the order the procedure returns its columns, not in the order of
            ' the cases below, so grid column positions follow the result set.
            For ColIndex = 0 To R2VBKDs.Tables(0).Columns.Count - 1
                Dim tsColumn As DataGridTextBoxColumn = New DataGridTextBoxColumn
                tsColumn.ReadOnly = True
                tsColumn.NullText = ""
                tsColumn.Alignment = HorizontalAlignment.Left

                ' Trim lets a column name with trailing spaces still match. A column whose name
                ' matches no case gets no style and is not shown in the grid.
                Select Case Trim(R2VBKDs.Tables(0).Columns(ColIndex).ColumnName)
                    Case "D_REFER"         'дата операции
                        tsColumn.HeaderText = "Дата" & vbCrLf & "платежа"
                        tsColumn.MappingName = "D_REFER"
                        tsColumn.Width = 70
                        tsColumn.Alignment = HorizontalAlignment.Center
                        tsColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "DIRECTION"
                        tsColumn.HeaderText = "Направление" & vbCrLf & "платежа"
                        tsColumn.MappingName = "DIRECTION"
                        tsColumn.Width = 80
                        tsColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "KODOP"
                        tsColumn.HeaderText = "Код вида" & vbCrLf & "валютной" & vbCrLf & "операции"
                        tsColumn.MappingName = "KODOP"
                        tsColumn.Width = 80
                        tsColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "VALP"
                        tsColumn.HeaderText = "Код" & vbCrLf & "валюты" & vbCrLf & "платежа"
                        tsColumn.MappingName = "VALP"
                        tsColumn.Width = 80
                        tsColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "SUMP"
                        tsColumn.HeaderText = "Сумма" & vbCrLf & "в валюте" & vbCrLf & "платежа"
                        tsColumn.MappingName = "SUMP"
                        tsColumn.Width = 100
                        tsColumn.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "VALK"
                        tsColumn.HeaderText = "Код" & vbCrLf & "валюты" & vbCrLf & "цены контракта"
                        tsColumn.MappingName = "VALK"
                        tsColumn.Width = 80
                        tsColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "SUMK"
                        tsColumn.HeaderText = "Сумма" & vbCrLf & "в валюте" & vbCrLf & "цены контракта"
                        tsColumn.MappingName = "SUMK"
                        tsColumn.Width = 100
                        tsColumn.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "KODS"
                        tsColumn.HeaderText = "Код страны банка" & vbCrLf & "получателя (отправителя)" & vbCrLf & "платежа"
                        tsColumn.MappingName = "KODS"
                        tsColumn.Width = 120
                        tsColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "PRIZ_OUT"
                        tsColumn.HeaderText = "Признак проведения" & vbCrLf & "расчетов через" & vbCrLf & "иностранные банки"
                        tsColumn.MappingName = "PRIZ_OUT"
                        tsColumn.Width = 120
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                    Case "PRIM"
                        tsColumn.HeaderText = "Примечание"
                        tsColumn.MappingName = "PRIM"
                        tsColumn.Width = 300
                        ts.GridColumnStyles.Add(tsColumn)
                        tsColumnsCount += 1
                End Select
            Next

            ' Adding the style only after all columns are built makes the grid show exactly the
            ' styled columns.
            GridR2VBK.TableStyles.Clear()
            GridR2VBK.TableStyles.Add(ts)

            ' Selecting row 0 makes sure CurrentRowIndex points to a real row before the select
            ' button can be used.
            If R2VBKView.Count > 0 Then
                BtnSelect.Enabled = True
                GridR2VBK.CurrentRowIndex = 0
                GridR2VBK.Select(0)
            Else
                BtnSelect.Enabled = False
            End If

        Catch ex As Exception
            ' Any failure in loading or styling lands here, and the select button stays disabled
            ' from the start of the method.
            MsgError("Ошибка чтения информации из II раздела Ведомости банковского контроля." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' The shared connection is closed whether the fill succeeded or failed.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each radio click re-runs the procedure rather than only changing the filter on the existing
    ''' view.
    ''' </summary>
    Private Sub rb21030_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rb21030.Click
        FillGridR2VBK()
    End Sub

    Private Sub rbAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAll.Click
        FillGridR2VBK()
    End Sub

    ''' <summary>
    ''' Runs only when rows are shown, since an empty view leaves the button disabled.
    ''' </summary>
    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect.Click
        ' Column positions are looked up by name through ts and tsColumnsCount because they depend
        ' on the order of the result set. A DBNull cell becomes an empty string.
        If IsDBNull(GridR2VBK(GridR2VBK.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REFER"))) = True Then
            strKREDIT_D_BEG = ""
        Else
            ' The cell is converted with CDate and written back in the same dd.MM.yyyy form the
            ' grid column uses.
            strKREDIT_D_BEG = Format(CDate(GridR2VBK(GridR2VBK.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "D_REFER"))), "dd.MM.yyyy")
        End If
        If IsDBNull(GridR2VBK(GridR2VBK.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "VALK"))) = True Then
            strKREDIT_VALK = ""
        Else
            ' Currency, sum and operation code are kept as trimmed text, so a sum is stored as a
            ' string and not as a number.
            strKREDIT_VALK = Trim(GridR2VBK(GridR2VBK.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "VALK")))
        End If
        If IsDBNull(GridR2VBK(GridR2VBK.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "SUMK"))) = True Then
            strKREDIT_SUMK = ""
        Else
            strKREDIT_SUMK = Trim(GridR2VBK(GridR2VBK.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "SUMK")))
        End If
        If IsDBNull(GridR2VBK(GridR2VBK.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "KODOP"))) = True Then
            strKREDIT_KODOP = ""
        Else
            strKREDIT_KODOP = Trim(GridR2VBK(GridR2VBK.CurrentRowIndex, GetColNumberByName(ts, tsColumnsCount, "KODOP")))
        End If
        ' The form closes only after all four strKREDIT_ fields have been set.
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selects the current row again on every repaint so that its highlight stays visible after the
    ''' grid redraws.
    ''' </summary>
    Private Sub GridR2VBK_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridR2VBK.Paint
        If GridR2VBK.CurrentRowIndex >= 0 Then
            GridR2VBK.Select(GridR2VBK.CurrentRowIndex)
        End If
    End Sub

    Private Sub GridR2VBK_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridR2VBK.CurrentCellChanged

    End Sub

#End Region

#Region "Процедуры и функции контроля введенной информации"

#End Region

    Private Sub FrmR2VBK_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
    End Sub
End Class
