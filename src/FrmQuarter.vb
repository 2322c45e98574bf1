' Sets up a quarterly report form. On load it fills the quarter and year combo boxes, then
' Load_Grid loads banks through a stored procedure into a read-only DataGrid, keeping only rows
' that have a BIK and belong to the current user's banks. Load_Grid rebuilds the shared table
' style ts and sets tsColumnsCount and lngBANKSCount. btnRun_Click later uses these to find the
' MARK column by name and count the ticked rows. Because the grid is read-only, clicks on the mark
' column toggle the value in code, and Enter in the combo boxes moves focus instead of acting.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports BCCAS

Public Class FrmQuarter
    ''' <summary>
    ''' Set in btnRun_Click to the two-digit quarter number, for example quarter index 2 gives "03".
    ''' </summary>
    Dim sMonth As String
    Dim sYear As String
    ''' <summary>
    ''' Row count of the filtered view after Load_Grid. It stays zero when nothing matches or the
    ''' load fails, and it bounds the row loop in btnRun_Click and guards row selection.
    ''' </summary>
    Public lngBANKSCount As Long
    ''' <summary>
    ''' A single table style reused across reloads. Load_Grid clears and rebuilds its column styles,
    ''' and tsColumnsCount counts the styles added so both can be passed to
    ''' TSGrids.GetColNumberByName.
    ''' </summary>
    Dim ts As New DataGridTableStyle
    Dim tsColumnsCount As Integer = 0

    Private Sub FrmQuarter_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cmb3Month.Items.Clear()

        cmb3Month.Items.Add("январь-февраль-март")
        cmb3Month.Items.Add("апрель-май-июнь")
        cmb3Month.Items.Add("июль-август-сентябрь")
        cmb3Month.Items.Add("октябрь-ноябрь-декабрь")

        cmbYear.Items.Clear()

        Dim maxyear As Integer = Now.Year
        ' Lists years from 2004 through the current year, so cmbYear.Text holds a four-digit year.
        For iy As Integer = 2004 To maxyear
            cmbYear.Items.Add(CStr(iy))
        Next


        Load_Grid(Me)
    End Sub
    Sub Load_Grid(sender As Form)
        Dim ds As New DataSet
        Dim dv As New DataView
        ' Reset before querying so that a failed load leaves zero rows for the selection and
        ' counting logic.
        lngBANKSCount = 0

        Try
            Dim sdaBANKS_ As New SqlDataAdapter("EXECUTE BANKS_SELECT_WITHOUT_MARK", gConString)

            sdaBANKS_.SelectCommand.CommandTimeout = gCommandTimeout
            sdaBANKS_.Fill(ds, "BANKS_")
            dv = ds.Tables(0).DefaultView

            ' Rows with a null BIK are dropped. A user with banks 5 and 7 gets "(BANK_ID in
            ' (5,7))", while a user with no banks gets "(1 = 0)", an empty grid rather than every
            ' bank.
            Dim filterBanks = "(Isnull(BIK,'Null Column') <> 'Null Column') AND "
            filterBanks &= If(BCCAS.Current.User.Banks.Any(), $"(BANK_ID in ({String.Join(",", BCCAS.Current.User.Banks)}))", "(1 = 0)")

            dv.RowFilter = filterBanks

            ' Styles are removed before binding the view, then re-added once ts has been rebuilt
            ' below.
            grdBANKS.TableStyles.Clear()
            grdBANKS.DataSource = dv

            lngBANKSCount = dv.Count

            Dim PCol As DataGridTextBoxColumn
            Dim PColBool As DataGridBoolColumn

            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = False
            ' Must equal the table name "BANKS_" given to Fill, or the grid will not apply this
            ' style.
            ts.MappingName = "BANKS_"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke

            ts.PreferredRowHeight = 19
            ' Only columns named in the Select Case get a style and are shown. Column styles
            ' follow the result's column order, so MARK's grid position depends on where the
            ' procedure returns it.
            For icolds As Integer = 0 To ds.Tables(0).Columns.Count - 1
                PCol = New DataGridTextBoxColumn

                PColBool = New DataGridBoolColumn
                PCol.ReadOnly = True
                PCol.NullText = ""
                PCol.Alignment = HorizontalAlignment.Left

                PColBool.ReadOnly = True
                PColBool.NullText = ""
                PColBool.Alignment = HorizontalAlignment.Center
                PColBool.AllowNull = False

                Select Case Trim(ds.Tables(0).Columns(icolds).ColumnName)
                    Case "BANK_ID"
                        PCol.HeaderText = "BANK_ID"
                        PCol.MappingName = "BANK_ID"
                        ' A width of zero hides BANK_ID while keeping it in the style.
                        PCol.Width = 0
                        ts.GridColumnStyles.Add(PCol)
                        tsColumnsCount += 1
                    Case "MARK"
                        PColBool.HeaderText = ""
                        PColBool.MappingName = "MARK"
                        PColBool.Width = 30
                        ts.GridColumnStyles.Add(PColBool)
                        tsColumnsCount += 1
                    Case "NAMEB"
                        PCol.HeaderText = "Полное наименование"
                        PCol.MappingName = "NAMEB"
                        PCol.Width = 300
                        ts.GridColumnStyles.Add(PCol)
                        tsColumnsCount += 1
                    Case "OGRNB"
                        PCol.HeaderText = "Основн.гос.рег.ном."
                        PCol.MappingName = "OGRNB"
                        PCol.Width = 100
                        ts.GridColumnStyles.Add(PCol)
                        tsColumnsCount += 1
                    Case "REGNB"
                        PCol.HeaderText = "Рег.ном./пор.ном."
                        PCol.MappingName = "REGNB"
                        PCol.Width = 100
                        PCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(PCol)
                        tsColumnsCount += 1
                    Case "OKPOB"
                        PCol.HeaderText = "Код ОКПО"
                        PCol.MappingName = "OKPOB"
                        PCol.Width = 80
                        PCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(PCol)
                        tsColumnsCount += 1
                    Case "BIK"
                        PCol.HeaderText = "БИК"
                        PCol.MappingName = "BIK"
                        PCol.Width = 80
                        PCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(PCol)
                        tsColumnsCount += 1
                    Case "OKATO"
                        PCol.HeaderText = "ОКАТО"
                        PCol.MappingName = "OKATO"
                        PCol.Width = 100
                        PCol.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(PCol)
                        tsColumnsCount += 1
                    Case "ADRES"
                        PCol.HeaderText = "Юридический адрес"
                        PCol.MappingName = "ADRES"
                        PCol.Width = 300
                        ts.GridColumnStyles.Add(PCol)
                        tsColumnsCount += 1
                    Case "POST_ADRES"
                        PCol.HeaderText = "Почтовый адрес"
                        PCol.MappingName = "POST_ADRES"
                        PCol.Width = 300
                        ts.GridColumnStyles.Add(PCol)
                        tsColumnsCount += 1
                End Select
            Next


            grdBANKS.TableStyles.Clear()
            grdBANKS.TableStyles.Add(ts)


            ' Highlights the first row only when the filtered view has at least one row.
            If lngBANKSCount > 0 Then
                grdBANKS.Select(0)
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы BANKS. " & vbNewLine & ex.ToString, Me.Text)

        Finally
            ' Runs after both success and failure, closing the connection used by the adapter.
            gConString.Close()
        End Try
    End Sub

    Private Sub btnRun_Click(sender As Object, e As EventArgs) Handles btnRun.Click

        ' Quarter index 0 to 3 always becomes "01" to "04", because a one-digit number is padded.
        ' With no selection, index -1 yields "00".
        sMonth = CStr(IIf(Len(CStr(cmb3Month.SelectedIndex + 1)) < 2, "0" & CStr(cmb3Month.SelectedIndex + 1), CStr(cmb3Month.SelectedIndex + 1)))
        sYear = cmbYear.Text.Trim()

        Dim lngBanksSelected As Integer = 0

        ' Counts rows whose MARK cell is true. The column index is resolved by name through ts, so
        ' it follows the grid's style order rather than the source table's column order.
        For icount As Integer = 0 To lngBANKSCount - 1
            If Convert.ToBoolean(grdBANKS.Item(icount, TSGrids.GetColNumberByName(ts, tsColumnsCount, "MARK"))) Then
                lngBanksSelected += 1
            End If

        Next

        ' When no bank is ticked, the user is told so and focus returns to the grid.
        If lngBanksSelected = 0 Then
            BCCAS.Message.Information("Не выбран Банк / Филиал Банка для формирования отчета.", Me.Text)
            grdBANKS.Focus()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Keeps the whole current row highlighted as the current cell moves.
    ''' </summary>
    Private Sub grdBANKS_CurrentCellChanged(sender As Object, e As EventArgs) Handles grdBANKS.CurrentCellChanged

        If lngBANKSCount > 0 Then
            grdBANKS.Select(grdBANKS.CurrentRowIndex)
        End If
    End Sub
    Private Sub grdBANKS_Paint(sender As Object, e As PaintEventArgs) Handles grdBANKS.Paint

        ' Selects the current row again on each repaint so the highlight survives redraws. Index
        ' -1 means there is no current row.
        If grdBANKS.CurrentRowIndex >= 0 Then
            grdBANKS.Select(grdBANKS.CurrentRowIndex)
        End If
    End Sub

    Private Sub FrmQuarter_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter characters reaching the form's KeyPress are marked handled so they take no further
        ' effect.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If

    End Sub

    Private Sub cmbMonth_KeyDown(sender As Object, e As KeyEventArgs) Handles cmb3Month.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            ' Enter moves focus to the next tab stop, including nested controls and wrapping at
            ' the end, as Tab would.
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub cmbYear_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbYear.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub grdBANKS_Click(sender As Object, e As EventArgs) Handles grdBANKS.Click

        ' Converts the screen mouse position to grid coordinates for HitTest.
        Dim pt As Point = grdBANKS.PointToClient(Control.MousePosition)
        Dim hti As DataGrid.HitTestInfo = grdBANKS.HitTest(pt)

        ' Because the grid and its columns are read-only, the mark is flipped here in code. A
        ' click in grid column 1 of a data row flips the cell in grid column 1.
        Dim colNumber As Integer = 1

        ' Row -1 means a header or empty area, so only data rows toggle. The fixed index 1 lines
        ' up with MARK only when MARK is the second column style, for example BANK_ID then MARK.
        If hti.Row >= 0 And hti.Column = colNumber Then
            grdBANKS.Item(hti.Row, colNumber) = Not CBool(grdBANKS.Item(hti.Row, colNumber))
        End If


    End Sub
End Class
