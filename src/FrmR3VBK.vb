' Lets the user pick one row from section III of the bank control statement and hands three of its
' values back through module-level variables. On load, FillGridR3VBK runs the stored procedure
' CRP_VBK_CONFIRM for the current bank, resident and PS ids and binds the result to a read-only
' grid styled by the shared table style ts. BtnSelect_Click then locates columns through ts and
' tsColumnsCount, so it depends on FillGridR3VBK having built them first. The select button is
' enabled only when the result has rows.
Option Strict Off
Option Explicit On
Imports BCCAS.MsgBox
Imports System.Data.SqlClient

Public Class FrmR3VBK
    Public Sub New()
        MyBase.New()

        'Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Row count of the last successful fill; it is set only in FillGridR3VBK.
    ''' </summary>
    Dim Count As Integer = 0
    ''' <summary>
    ''' One table style reused on every fill; its column styles are cleared and rebuilt each time,
    ''' and BtnSelect_Click passes it to TSGrids.GetColNumberByName to turn a column name into a
    ''' grid column position.
    ''' </summary>
    Dim ts As New DataGridTableStyle
    ''' <summary>
    ''' Counts only the styled columns; for example, a result with 12 columns of which 9 match the
    ''' Select Case names gives 9.
    ''' </summary>
    Dim tsColumnsCount As Integer = 0


    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the procedure result into a new DataSet and rebuilds the grid's single table style;
    ''' errors are shown to the user instead of being thrown.
    ''' </summary>
    Private Sub FillGridR3VBK()

        Dim sqlSelect As String
        Dim sqlAdapter As SqlDataAdapter
        Dim ds As New DataSet
        Dim i As Integer

        ' Disabled first so that a failed or empty read leaves no row to confirm; it is re-enabled
        ' only once rows are found.
        BtnSelect.Enabled = False

        Try
            ' The procedure arguments are bound as named parameters from Common.gBANK_ID and
            ' MDI.CurrentID.
            sqlSelect = "EXECUTE CRP_VBK_CONFIRM @BANK_ID = @BANK_ID, @RESIDENT_ID = @RESIDENT_ID, @PS_ID = @PS_ID"

            sqlAdapter = New SqlDataAdapter(sqlSelect, Common.gConString)
            sqlAdapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", Common.gBANK_ID)
            sqlAdapter.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
            sqlAdapter.SelectCommand.Parameters.AddWithValue("@PS_ID", MDI.CurrentID.PS_ID)
            sqlAdapter.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ' The table name "R3VBK" given here must match both DataMember and ts.MappingName.
            sqlAdapter.Fill(ds, "R3VBK")
            ' Clearing before binding and again before adding ts leaves the grid with exactly one
            ' style.
            GridR3VBK.TableStyles.Clear()
            GridR3VBK.DataSource = ds
            GridR3VBK.DataMember = "R3VBK"

            Count = ds.Tables(0).Rows.Count


            ' ts outlives each call, so the counter is reset together with its column styles;
            ' otherwise repeated fills would keep adding to the count.
            tsColumnsCount = 0
            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ts.ColumnHeadersVisible = True
            ' If this name differed from the bound table name, the grid would ignore the style and
            ' show every column with default formatting.
            ts.MappingName = "R3VBK"
            ts.RowHeadersVisible = True
            ts.HeaderFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))

            ts.AlternatingBackColor = System.Drawing.Color.LightGray
            ts.BackColor = System.Drawing.Color.WhiteSmoke
            ts.PreferredRowHeight = 19

            Dim myColumn As DataGridTextBoxColumn


            ' Only columns named in a Case get a style, so any other result column is hidden.
            ' Styles follow the result's column order, not the order of the Case branches, which
            ' is why lookups go by name.
            For i = 0 To ds.Tables(0).Columns.Count - 1
                myColumn = New DataGridTextBoxColumn
                myColumn.ReadOnly = True
                myColumn.NullText = ""
                myColumn.Alignment = HorizontalAlignment.Left
                ' Trim lets names with surrounding spaces still match a Case.
                Select Case Trim(ds.Tables(0).Columns(i).ColumnName)
                    ' Date columns are displayed as day.month.four-digit year, centred.
                    Case "D_PRED"
                        myColumn.HeaderText = "Дата" & vbCrLf & "справки"
                        myColumn.MappingName = "D_PRED"
                        myColumn.Width = 70
                        myColumn.Format = "dd.MM.yyyy"
                        myColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(myColumn)
                        tsColumnsCount += 1
                    Case "D_DOC"
                        myColumn.HeaderText = "Дата" & vbCrLf & "документа"
                        myColumn.MappingName = "D_DOC"
                        myColumn.Width = 70
                        myColumn.Format = "dd.MM.yyyy"
                        myColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(myColumn)
                        tsColumnsCount += 1
                    Case "KODD"
                        myColumn.HeaderText = "Код" & vbCrLf & "вида" & vbCrLf & "документа"
                        myColumn.MappingName = "KODD"
                        myColumn.Width = 65
                        myColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(myColumn)
                        tsColumnsCount += 1
                    Case "N_GTD"
                        myColumn.HeaderText = "Номер" & vbCrLf & "таможенной" & vbCrLf & "декларации"
                        myColumn.MappingName = "N_GTD"
                        myColumn.Width = 160
                        myColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(myColumn)
                        tsColumnsCount += 1
                    Case "VALP"
                        myColumn.HeaderText = "Код" & vbCrLf & "валюты" & vbCrLf & "документа"
                        myColumn.MappingName = "VALP"
                        myColumn.Width = 70
                        myColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(myColumn)
                        tsColumnsCount += 1
                    ' Amount columns are right-aligned so their digits line up.
                    Case "SUMP"
                        myColumn.HeaderText = "Сумма " & vbCrLf & "в валюте " & vbCrLf & "документа "
                        myColumn.MappingName = "SUMP"
                        myColumn.Width = 90
                        myColumn.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(myColumn)
                        tsColumnsCount += 1
                    Case "VALK"
                        myColumn.HeaderText = "Код" & vbCrLf & "валюты" & vbCrLf & "цены контракта"
                        myColumn.MappingName = "VALK"
                        myColumn.Width = 100
                        myColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(myColumn)
                        tsColumnsCount += 1
                    Case "SUMK"
                        myColumn.HeaderText = "Сумма" & vbCrLf & "в валюте" & vbCrLf & "цены контракта"
                        myColumn.MappingName = "SUMK"
                        myColumn.Width = 90
                        myColumn.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(myColumn)
                        tsColumnsCount += 1
                    Case "KOR"
                        myColumn.HeaderText = "Признак" & vbCrLf & "корректировки" & vbCrLf & "записи"
                        myColumn.MappingName = "KOR"
                        myColumn.Width = 100
                        myColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(myColumn)
                        tsColumnsCount += 1
                End Select
            Next

            GridR3VBK.TableStyles.Clear()
            GridR3VBK.TableStyles.Add(ts)
            ' When rows exist, the first row becomes current and highlighted, so the button always
            ' has a row to read.
            If ds.Tables(0).Rows.Count > 0 Then

                BtnSelect.Enabled = True
                GridR3VBK.CurrentRowIndex = 0
                GridR3VBK.Select(0)
            Else
                BtnSelect.Enabled = False
            End If
        Catch ex As Exception
            ' The message carries the full exception text; the grid keeps whatever was bound
            ' before the failure.
            Common.MsgError("Ошибка чтения информации из III раздела Ведомости банковского контроля." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' Runs after both success and failure.
            Common.gConString.Close()
        End Try
    End Sub

    Private Sub FrmR3VBK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillGridR3VBK()
    End Sub

    ''' <summary>
    ''' Copies D_PRED, VALK and SUMK from the current row into strKREDIT_D_BEG, strKREDIT_VALK and
    ''' strKREDIT_SUMK, then closes. A DBNull cell becomes an empty string.
    ''' </summary>
    Private Sub BtnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSelect.Click
        ' The grid indexer takes a row and a displayed column position, so each name is first
        ' mapped through ts and tsColumnsCount.
        If IsDBNull(GridR3VBK(GridR3VBK.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "D_PRED"))) Then
            strKREDIT_D_BEG = ""
        Else
            ' The date is reformatted to the same day.month.four-digit year text the grid shows,
            ' whatever the underlying type.
            strKREDIT_D_BEG = Format(CDate(GridR3VBK(GridR3VBK.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "D_PRED"))), "dd.MM.yyyy")
        End If

        If IsDBNull(GridR3VBK(GridR3VBK.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "VALK"))) Then
            strKREDIT_VALK = ""
        Else
            ' Trim strips padding, for example from fixed-width character values.
            strKREDIT_VALK = Trim(CStr(GridR3VBK(GridR3VBK.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "VALK"))))
        End If

        If IsDBNull(GridR3VBK(GridR3VBK.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SUMK"))) Then
            strKREDIT_SUMK = ""
        Else
            strKREDIT_SUMK = Trim(CStr(GridR3VBK(GridR3VBK.CurrentRowIndex, TSGrids.GetColNumberByName(ts, tsColumnsCount, "SUMK"))))
        End If

        ' The three variables keep their values after the form closes.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reselecting the current row on every repaint keeps it highlighted after focus or scrolling
    ''' changes; the check skips this when there is no current row.
    ''' </summary>
    Private Sub GridR3VBK_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridR3VBK.Paint
        If GridR3VBK.CurrentRowIndex >= 0 Then
            GridR3VBK.Select(GridR3VBK.CurrentRowIndex)
        End If
    End Sub

    Private Sub GridR3VBK_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridR3VBK.CurrentCellChanged

    End Sub

    Private Sub FrmR3VBK_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub

End Class
