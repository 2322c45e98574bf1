' Reads one TUNER_DATA group into a four-column in-memory table shown in a read-only grid, and
' writes its check-box pairs back. FillParamControl reads the group through a stored procedure,
' splits each P_VALUE into the two marks, and rebuilds the table style. SaveParamControl then
' finds the columns by mapping name through GetColNumberByName and reads the grid cells. The
' pGridCount set by the fill is the row count the save loops over, so a save must follow a fill on
' the same grid and style. The Double variants only pass their arguments on.
Imports System.Data.SqlClient

''' <summary>
''' Grids of the load-settings forms (FrmTuner*Load): one row per setting of a TUNER_DATA group,
''' column 0 (MARK_SEL) "check it", column 1 (MARK_ERR) "a failed check stops the record". The
''' setting's P_VALUE holds the pair: "0" - no check, "1" - check, "2" - check and stop.
''' </summary>
Module TunerLoad

    Public Sub FillParamControl(ByRef pGrid As DataGrid, ByRef pGridCount As Integer, ByRef pTS As DataGridTableStyle, ByRef pTSColumnsCount As Integer, ByVal pCaption As String, ByVal pGroupName As String)
        Dim ds As New DataSet
        Dim dt As New DataTable("TUNER_DATA")
        Dim sValue As String

        dt.Columns.Add("MARK_SEL", GetType(Boolean))
        dt.Columns.Add("MARK_ERR", GetType(Boolean))
        dt.Columns.Add("P_VALUE_NOTES", GetType(String))
        dt.Columns.Add("P_NAME", GetType(String))
        ' Reset before the query, so a failed read leaves the count at 0 and a later save writes
        ' nothing.
        pGridCount = 0

        Try
            Dim Sel As New SqlDataAdapter("EXECUTE TUNER_DATA_SELECT_BY_GROUP_NAME @BANK_ID = @BANK_ID, @GROUP_NAME = @GROUP_NAME", gConString)
            Sel.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            Sel.SelectCommand.Parameters.AddWithValue("@GROUP_NAME", pGroupName)
            Sel.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            Sel.Fill(ds)

            For Each row As DataRow In ds.Tables(0).Rows
                sValue = row("P_VALUE").ToString.Trim
                ' Example: P_VALUE " 2 " trims to "2" and gives True, True; "1" gives True, False;
                ' any other value, the empty one included, gives False, False. The notes text
                ' falls back to P_NAME when the result set has no P_VALUE_NOTES column.
                dt.Rows.Add(sValue = "1" Or sValue = "2", sValue = "2", _
                            If(ds.Tables(0).Columns.Contains("P_VALUE_NOTES"), row("P_VALUE_NOTES").ToString, row("P_NAME").ToString), _
                            row("P_NAME").ToString)
            Next
            pGridCount = dt.Rows.Count
        Catch ex As Exception
            MsgError("Ошибка чтения настроек " & pGroupName & " из таблицы TUNER_DATA." & vbNewLine & ex.Message, pCaption)
        Finally
            gConString.Close()
        End Try

        ' This step runs even after a read error, so the grid still gets the style and an empty
        ' table.
        pTS.GridColumnStyles.Clear()
        pTS.MappingName = dt.TableName
        pTS.RowHeadersVisible = False
        pTS.AllowSorting = False
        AddColumn(pTS, New DataGridBoolColumn With {.AllowNull = False}, "MARK_SEL", "Контроль", 70)
        AddColumn(pTS, New DataGridBoolColumn With {.AllowNull = False}, "MARK_ERR", "Не загружать", 90)
        AddColumn(pTS, New DataGridTextBoxColumn, "P_VALUE_NOTES", "Проверка", 500)
        ' Width 0 hides the setting name, but it stays in the style so SaveParamControl can find
        ' its column by name.
        AddColumn(pTS, New DataGridTextBoxColumn, "P_NAME", "", 0)
        pTSColumnsCount = pTS.GridColumnStyles.Count

        pGrid.CaptionText = pCaption
        pGrid.TableStyles.Clear()
        pGrid.TableStyles.Add(pTS)
        pGrid.DataSource = dt
    End Sub

    Public Sub FillParamDouble(ByRef pGrid As DataGrid, ByRef pGridCount As Integer, ByRef pTS As DataGridTableStyle, ByRef pTSColumnsCount As Integer, ByVal pCaption As String, ByVal pGroupName As String)
        FillParamControl(pGrid, pGridCount, pTS, pTSColumnsCount, pCaption, pGroupName)
    End Sub

    ''' <summary>Writes each row's pair back to its setting.</summary>
    Public Sub SaveParamControl(ByVal pGridCount As Integer, ByRef pGrid As DataGrid, ByRef pTS As DataGridTableStyle, ByVal pTSColumnsCount As Integer)
        Dim i As Integer
        Dim iSel As Integer = GetColNumberByName(pTS, pTSColumnsCount, "MARK_SEL")
        Dim iErr As Integer = GetColNumberByName(pTS, pTSColumnsCount, "MARK_ERR")
        Dim iName As Integer = GetColNumberByName(pTS, pTSColumnsCount, "P_NAME")

        For i = 0 To pGridCount - 1
            ' Example: MARK_SEL True with MARK_ERR False writes "1". MARK_ERR counts only when
            ' MARK_SEL is True, so False with True writes "0".
            VK.TUNER_DATA_SetValue(pGrid(i, iName).ToString, If(CBool(pGrid(i, iSel)), If(CBool(pGrid(i, iErr)), "2", "1"), "0"))
        Next
    End Sub

    Public Sub SaveParamDouble(ByVal pGridCount As Integer, ByRef pGrid As DataGrid, ByRef pTS As DataGridTableStyle, ByVal pTSColumnsCount As Integer)
        SaveParamControl(pGridCount, pGrid, pTS, pTSColumnsCount)
    End Sub

    Private Sub AddColumn(ByVal pTS As DataGridTableStyle, ByVal pCol As DataGridColumnStyle, ByVal pMappingName As String, ByVal pHeader As String, ByVal pWidth As Integer)
        pCol.MappingName = pMappingName
        pCol.HeaderText = pHeader
        pCol.Width = pWidth
        pCol.ReadOnly = True
        pCol.NullText = ""
        pTS.GridColumnStyles.Add(pCol)
    End Sub

End Module
