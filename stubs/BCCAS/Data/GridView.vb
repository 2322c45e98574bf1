' Stands in for the platform library BCCAS: its grid control, a DataGridView bound to a DataTable that keeps the
' current row across reloads, lets the user choose rows, colours rows and shows values in its columns' formats.
Imports System.ComponentModel

Namespace BCCAS.Data

    Public Class GridView
        Inherits DataGridView

        ''' <summary>Arguments of CurrentRowChanged.</summary>
        Public Class ChangesArgs
            Inherits EventArgs
        End Class

        ''' <summary>Gives the back colour of the row at the index (Color.Empty keeps the grid's own).</summary>
        Public Delegate Function DefineRowColor(index As Integer) As Color

        Public Event CurrentRowChanged(sender As Object, e As ChangesArgs)
        Public Event ChosenRowsChanged As EventHandler
        Public Event CurrentRowDoubleClick As EventHandler

        Public Property AllowUserToChooseRows As Boolean
        Public Property AllowUserToConfig As Boolean
        Public Property ContextMenuOnRows As ContextMenuStrip
        Public Property GetRowColor As DefineRowColor
        ''' <summary>What each row colour means.</summary>
        Public Property Legend As Dictionary(Of Color, String)
        ''' <summary>The version from which the user's saved settings of the grid no longer apply.</summary>
        Public Property ResetSettinsOnVersion As String
        ''' <summary>Shows the row numbers in the row headers.</summary>
        Public Property RowsNumbering As Boolean
        Public ReadOnly Property LastCellMouseClick As DataGridViewCell

        Private ReadOnly _chosen As New HashSet(Of Object)
        Private _updating As Boolean
        Private _lastRowIndex As Integer = -1
        Private _filter As String

        Private Shared ReadOnly ChosenBackColor As Color = Color.FromArgb(255, 236, 179)

#Region "Rows"

        Public ReadOnly Property CurrentRowIndex As Integer
            Get
                Return If(CurrentRow Is Nothing, -1, CurrentRow.Index)
            End Get
        End Property

        Public ReadOnly Property VisibleColumnCount As Integer
            Get
                Return Columns.Cast(Of DataGridViewColumn)().Count(Function(c) c.Visible)
            End Get
        End Property

        ''' <summary>True while the user works in the grid (it has the focus and is not being reloaded).</summary>
        Public ReadOnly Property IsActive As Boolean
            Get
                Return Not _updating AndAlso ContainsFocus
            End Get
        End Property

        ''' <summary>The DataTable the grid shows.</summary>
        Public ReadOnly Property GetDataSourceTable As DataTable
            Get
                If TypeOf DataSource Is DataTable Then Return DirectCast(DataSource, DataTable)
                If TypeOf DataSource Is DataView Then Return DirectCast(DataSource, DataView).Table
                If TypeOf DataSource Is BindingSource Then
                    Dim inner As Object = DirectCast(DataSource, BindingSource).DataSource
                    If TypeOf inner Is DataTable Then Return DirectCast(inner, DataTable)
                    If TypeOf inner Is DataView Then Return DirectCast(inner, DataView).Table
                End If
                Return Nothing
            End Get
        End Property

        Public Sub SetCurrentRow(rowIndex As Integer)
            If rowIndex < 0 OrElse rowIndex >= Rows.Count OrElse Not Rows(rowIndex).Visible Then Return
            Dim column As DataGridViewColumn = If(CurrentCell IsNot Nothing AndAlso Columns(CurrentCell.ColumnIndex).Visible,
                                                  Columns(CurrentCell.ColumnIndex), Columns.GetFirstColumn(DataGridViewElementStates.Visible))
            If column Is Nothing Then Return
            CurrentCell = Rows(rowIndex).Cells(column.Index)
        End Sub

        Public Sub SetCurrentRow(key As PrimaryKey)
            SetCurrentRow(GetFirstRowIndex(key, 0))
        End Sub

        ''' <summary>Index of the first row from startIndex on whose values equal the key's, -1 when there is none.</summary>
        Public Function GetFirstRowIndex(key As PrimaryKey, startIndex As Integer) As Integer
            If key Is Nothing OrElse key.Count = 0 Then Return -1
            For i As Integer = Math.Max(startIndex, 0) To Rows.Count - 1
                Dim row As DataGridViewRow = Rows(i)
                If row.IsNewRow Then Continue For
                If key.All(Function(pair) SameValue(ValueOf(row, pair.Key), pair.Value)) Then Return i
            Next
            Return -1
        End Function

        ''' <summary>The value of a row under a grid column name, or under a column of the bound table.</summary>
        Private Function ValueOf(row As DataGridViewRow, name As String) As Object
            Dim column As DataGridViewColumn = FindColumn(name)
            If column IsNot Nothing Then Return row.Cells(column.Index).Value
            Dim item As DataRow = DataRowOf(row)
            If item IsNot Nothing AndAlso item.Table.Columns.Contains(name) Then Return item(name)
            Return Nothing
        End Function

        Private Function FindColumn(name As String) As DataGridViewColumn
            If Columns.Contains(name) Then Return Columns(name)
            Return Columns.Cast(Of DataGridViewColumn)().FirstOrDefault(Function(c) String.Equals(c.DataPropertyName, name, StringComparison.OrdinalIgnoreCase))
        End Function

        Private Shared Function SameValue(a As Object, b As Object) As Boolean
            Dim aEmpty As Boolean = a Is Nothing OrElse IsDBNull(a), bEmpty As Boolean = b Is Nothing OrElse IsDBNull(b)
            If aEmpty OrElse bEmpty Then Return aEmpty AndAlso bEmpty
            Return Object.Equals(a, b) OrElse String.Equals(a.ToString(), b.ToString())
        End Function

        Private Shared Function DataRowOf(row As DataGridViewRow) As DataRow
            Dim view As DataRowView = TryCast(row.DataBoundItem, DataRowView)
            Return If(view Is Nothing, Nothing, view.Row)
        End Function

        ''' <summary>The key of a row: the values of the columns marked IsPrimaryKey; Nothing when the grid has none.</summary>
        Private Function KeyOf(row As DataGridViewRow) As PrimaryKey
            Dim keyColumns = Columns.OfType(Of GridViewTextBoxColumn)().Where(Function(c) c.IsPrimaryKey).ToList()
            If keyColumns.Count = 0 OrElse row Is Nothing Then Return Nothing
            Dim key As New PrimaryKey()
            For Each column In keyColumns
                key(column.Name) = row.Cells(column.Index).Value
            Next
            Return key
        End Function

        ''' <summary>Shows the table, keeps the grid's sort and filter, and makes a row current: the row of the key when
        ''' there is one, else as sel says (see RowSelect). Chosen rows are dropped unless settings keeps them.</summary>
        Public Sub UpdateDataSource(table As DataTable, Optional sel As RowSelect = RowSelect.Default, Optional key As PrimaryKey = Nothing,
                                    Optional settings As UpdateSettings = UpdateSettings.Default)
            Dim oldIndex As Integer = CurrentRowIndex
            Dim oldKey As PrimaryKey = KeyOf(CurrentRow)
            Dim keptChosen As List(Of PrimaryKey) = Nothing
            If settings.HasFlag(UpdateSettings.KeepSelection) Then keptChosen = ChosenRows.Select(Function(r) KeyOf(r)).Where(Function(k) k IsNot Nothing).ToList()
            Dim sortColumn As DataGridViewColumn = SortedColumn
            Dim sortDirection As ListSortDirection = If(SortOrder = SortOrder.Descending, ListSortDirection.Descending, ListSortDirection.Ascending)
            Dim hadChosen As Boolean = _chosen.Count > 0

            _updating = True
            Try
                _chosen.Clear()
                AutoGenerateColumns = Columns.Count = 0
                If table IsNot Nothing AndAlso Not String.IsNullOrEmpty(_filter) Then table.DefaultView.RowFilter = _filter
                ' Bound through a BindingSource, as the callers that export the grid's rows read it.
                DataSource = If(table Is Nothing, Nothing, New BindingSource(table, ""))
                ' A bound column takes the type of its table column, which Mono leaves unset.
                For Each column As DataGridViewColumn In Columns
                    If table IsNot Nothing AndAlso column.ValueType Is Nothing AndAlso table.Columns.Contains(column.DataPropertyName) Then column.ValueType = table.Columns(column.DataPropertyName).DataType
                Next
                If sortColumn IsNot Nothing AndAlso sortColumn.DataGridView Is Me AndAlso table IsNot Nothing AndAlso
                   table.Columns.Contains(sortColumn.DataPropertyName) Then Sort(sortColumn, sortDirection)

                If keptChosen IsNot Nothing Then
                    For Each chosenKey In keptChosen
                        Dim index As Integer = GetFirstRowIndex(chosenKey, 0)
                        If index >= 0 Then _chosen.Add(ItemOf(Rows(index)))
                    Next
                End If

                Dim target As Integer = If(key Is Nothing, -1, GetFirstRowIndex(key, 0))
                If target < 0 AndAlso Rows.Count > 0 Then
                    If Not settings.HasFlag(UpdateSettings.SelectFirstRow) AndAlso
                       (sel = RowSelect.None OrElse sel.HasFlag(RowSelect.DoNotSelect) OrElse sel.HasFlag(RowSelect.Skip) OrElse sel.HasFlag(RowSelect.Ignore)) Then
                        target = -1
                    ElseIf sel.HasFlag(RowSelect.Last) Then
                        target = Rows.Count - 1
                    ElseIf settings.HasFlag(UpdateSettings.SelectFirstRow) OrElse sel.HasFlag(RowSelect.First) OrElse sel.HasFlag(RowSelect.FirstRow) OrElse
                           sel.HasFlag(RowSelect.Top) OrElse sel.HasFlag(RowSelect.FirstCode) Then
                        target = 0
                    Else
                        If oldKey IsNot Nothing Then target = GetFirstRowIndex(oldKey, 0)
                        If target < 0 Then target = Math.Max(0, Math.Min(oldIndex, Rows.Count - 1))
                    End If
                End If
                If target >= 0 Then
                    SetCurrentRow(target)
                Else
                    CurrentCell = Nothing
                End If
            Finally
                _updating = False
            End Try
            _lastRowIndex = CurrentRowIndex
            RaiseEvent CurrentRowChanged(Me, New ChangesArgs())
            If hadChosen OrElse _chosen.Count > 0 Then RaiseEvent ChosenRowsChanged(Me, EventArgs.Empty)
            Invalidate()
        End Sub

        ''' <summary>Shows only the rows that fit the filter (DataView RowFilter syntax); kept across reloads.</summary>
        Public Sub SetFilter(filter As String)
            _filter = filter
            Dim table As DataTable = GetDataSourceTable
            If table Is Nothing Then Return
            Dim key As PrimaryKey = KeyOf(CurrentRow)
            _updating = True
            Try
                table.DefaultView.RowFilter = filter
                If key IsNot Nothing Then SetCurrentRow(key)
            Finally
                _updating = False
            End Try
            OnCurrentRowMoved()
        End Sub

        ''' <summary>Shows only the rows where a visible text column contains the text (every row for an empty text).</summary>
        Public Sub SetFilterOnVisibleTextColumns(text As String)
            If String.IsNullOrEmpty(text) Then
                SetFilter("")
                Return
            End If
            Dim table As DataTable = GetDataSourceTable
            If table Is Nothing Then Return
            Dim pattern As String = EscapeLike(text)
            Dim parts = Columns.OfType(Of DataGridViewTextBoxColumn)().
                Where(Function(c) c.Visible AndAlso table.Columns.Contains(c.DataPropertyName)).
                Select(Function(c) String.Format("CONVERT([{0}], 'System.String') LIKE '%{1}%'", c.DataPropertyName.Replace("]", "\]"), pattern)).ToList()
            SetFilter(If(parts.Count = 0, "1 = 0", String.Join(" OR ", parts)))
        End Sub

        Private Shared Function EscapeLike(text As String) As String
            Dim result As New System.Text.StringBuilder()
            For Each c As Char In text
                Select Case c
                    Case "'"c : result.Append("''")
                    Case "*"c, "%"c, "["c, "]"c : result.Append("[").Append(c).Append("]")
                    Case Else : result.Append(c)
                End Select
            Next
            Return result.ToString()
        End Function

        ''' <summary>Asks for a text and makes current the next row (after the current one, wrapping) that shows it.</summary>
        Public Sub OpenFindForm()
            Dim text As String = Interaction.InputBox("Найти:", "Поиск", "")
            If String.IsNullOrEmpty(text) OrElse Rows.Count = 0 Then Return
            Dim start As Integer = Math.Max(CurrentRowIndex, -1)
            For n As Integer = 1 To Rows.Count
                Dim i As Integer = (start + n) Mod Rows.Count
                If Not Rows(i).Visible Then Continue For
                For Each cell As DataGridViewCell In Rows(i).Cells
                    If cell.Visible AndAlso cell.FormattedValue IsNot Nothing AndAlso
                       cell.FormattedValue.ToString().IndexOf(text, StringComparison.CurrentCultureIgnoreCase) >= 0 Then
                        SetCurrentRow(i)
                        Return
                    End If
                Next
            Next
        End Sub

#End Region

#Region "Editing rows"

        ''' <summary>The table the grid shows; an unbound grid gets one made from its columns.</summary>
        Private Function EnsureTable() As DataTable
            Dim table As DataTable = GetDataSourceTable
            If table IsNot Nothing Then Return table
            table = New DataTable()
            For Each column As DataGridViewColumn In Columns
                Dim name As String = If(String.IsNullOrEmpty(column.DataPropertyName), column.Name, column.DataPropertyName)
                If Not table.Columns.Contains(name) Then table.Columns.Add(name, If(column.ValueType, GetType(Object)))
                column.DataPropertyName = name
            Next
            AutoGenerateColumns = Columns.Count = 0
            DataSource = table
            Return table
        End Function

        Private Sub Fill(item As DataRow, values As Dictionary(Of String, Object))
            For Each pair In values
                Dim column As DataGridViewColumn = FindColumn(pair.Key)
                Dim name As String = If(column IsNot Nothing AndAlso item.Table.Columns.Contains(column.DataPropertyName), column.DataPropertyName, pair.Key)
                If Not item.Table.Columns.Contains(name) Then item.Table.Columns.Add(name, If(pair.Value Is Nothing OrElse IsDBNull(pair.Value), GetType(Object), pair.Value.GetType()))
                item(name) = If(pair.Value, DBNull.Value)
            Next
        End Sub

        ''' <summary>Adds a row with the values (by column name) at the end and makes it current.</summary>
        Public Sub AddRow(row As Dictionary(Of String, Object))
            InsertRow(row, -1)
        End Sub

        ''' <summary>Inserts a row with the values (by column name) at the index (-1: at the end) and makes it current.</summary>
        Public Sub InsertRow(row As Dictionary(Of String, Object), index As Integer)
            Dim table As DataTable = EnsureTable()
            Dim item As DataRow = table.NewRow()
            Fill(item, row)
            If index < 0 OrElse index >= table.Rows.Count Then table.Rows.Add(item) Else table.Rows.InsertAt(item, index)
            Dim shown As Integer = Rows.Cast(Of DataGridViewRow)().ToList().FindIndex(Function(r) DataRowOf(r) Is item)
            SetCurrentRow(shown)
        End Sub

        ''' <summary>Sets the values (by column name) of the row at the index.</summary>
        Public Sub EditRow(rowIndex As Integer, row As Dictionary(Of String, Object))
            If rowIndex < 0 OrElse rowIndex >= Rows.Count Then Return
            Dim item As DataRow = DataRowOf(Rows(rowIndex))
            If item IsNot Nothing Then
                Fill(item, row)
            Else
                For Each pair In row
                    Dim column As DataGridViewColumn = FindColumn(pair.Key)
                    If column IsNot Nothing Then Rows(rowIndex).Cells(column.Index).Value = pair.Value
                Next
            End If
            InvalidateRow(rowIndex)
        End Sub

        Public Sub RemoveRow(rowIndex As Integer)
            If rowIndex < 0 OrElse rowIndex >= Rows.Count Then Return
            _chosen.Remove(ItemOf(Rows(rowIndex)))
            Dim item As DataRow = DataRowOf(Rows(rowIndex))
            If item IsNot Nothing Then
                item.Table.Rows.Remove(item)
            Else
                Rows.RemoveAt(rowIndex)
            End If
            OnCurrentRowMoved()
        End Sub

        Public Sub RemoveCurrentRow()
            RemoveRow(CurrentRowIndex)
        End Sub

        ''' <summary>Moves the row one place up and keeps it current.</summary>
        Public Sub RowUp(rowIndex As Integer)
            SwapRows(rowIndex, rowIndex - 1)
        End Sub

        ''' <summary>Moves the row one place down and keeps it current.</summary>
        Public Sub RowDown(rowIndex As Integer)
            SwapRows(rowIndex, rowIndex + 1)
        End Sub

        Private Sub SwapRows(a As Integer, b As Integer)
            If a < 0 OrElse b < 0 OrElse a >= Rows.Count OrElse b >= Rows.Count Then Return
            Dim rowA As DataRow = DataRowOf(Rows(a)), rowB As DataRow = DataRowOf(Rows(b))
            If rowA IsNot Nothing AndAlso rowB IsNot Nothing Then
                Dim values As Object() = rowA.ItemArray
                rowA.ItemArray = rowB.ItemArray
                rowB.ItemArray = values
            Else
                For i As Integer = 0 To Columns.Count - 1
                    Dim value As Object = Rows(a).Cells(i).Value
                    Rows(a).Cells(i).Value = Rows(b).Cells(i).Value
                    Rows(b).Cells(i).Value = value
                Next
            End If
            Dim chosenA As Boolean = IsChosenRow(a), chosenB As Boolean = IsChosenRow(b)
            _chosen.Remove(ItemOf(Rows(a)))
            _chosen.Remove(ItemOf(Rows(b)))
            If chosenA Then _chosen.Add(ItemOf(Rows(b)))
            If chosenB Then _chosen.Add(ItemOf(Rows(a)))
            SetCurrentRow(b)
            Invalidate()
        End Sub

#End Region

#Region "Chosen rows"

        ''' <summary>What identifies a row across sorting and filtering: its DataRow, or the row itself when unbound.</summary>
        Private Shared Function ItemOf(row As DataGridViewRow) As Object
            Return If(DirectCast(DataRowOf(row), Object), row)
        End Function

        ''' <summary>The rows the user has chosen, in the order shown.</summary>
        Public ReadOnly Property ChosenRows As List(Of DataGridViewRow)
            Get
                Return Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow AndAlso _chosen.Contains(ItemOf(r))).ToList()
            End Get
        End Property

        Public ReadOnly Property ChosenRowsIndex As List(Of Integer)
            Get
                Return ChosenRows.Select(Function(r) r.Index).ToList()
            End Get
        End Property

        Public ReadOnly Property ChosenRowCount As Integer
            Get
                Return ChosenRows.Count
            End Get
        End Property

        Public Function IsChosenRow(rowIndex As Integer) As Boolean
            If rowIndex < 0 OrElse rowIndex >= Rows.Count Then Return False
            Return _chosen.Contains(ItemOf(Rows(rowIndex)))
        End Function

        Public Sub ChooseRow(rowIndex As Integer, choose As Boolean)
            If rowIndex < 0 OrElse rowIndex >= Rows.Count OrElse Rows(rowIndex).IsNewRow Then Return
            Dim changed As Boolean = If(choose, _chosen.Add(ItemOf(Rows(rowIndex))), _chosen.Remove(ItemOf(Rows(rowIndex))))
            If Not changed Then Return
            InvalidateRow(rowIndex)
            RaiseEvent ChosenRowsChanged(Me, EventArgs.Empty)
        End Sub

        ''' <summary>Chooses (or clears) every row shown.</summary>
        Public Sub ChooseAllRows(choose As Boolean)
            Dim before As Integer = _chosen.Count
            If choose Then
                For Each row As DataGridViewRow In Rows
                    If row.Visible AndAlso Not row.IsNewRow Then _chosen.Add(ItemOf(row))
                Next
            Else
                _chosen.Clear()
            End If
            Invalidate()
            If before <> _chosen.Count Then RaiseEvent ChosenRowsChanged(Me, EventArgs.Empty)
        End Sub

#End Region

#Region "Drawing and the user's actions"

        Private coloring As Boolean

        Protected Overrides Sub OnCellFormatting(e As DataGridViewCellFormattingEventArgs)
            If e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0 Then
                Dim column As GridViewTextBoxColumn = TryCast(Columns(e.ColumnIndex), GridViewTextBoxColumn)
                If column IsNot Nothing Then
                    If column.ContentAligment <> DataGridViewContentAlignment.NotSet Then e.CellStyle.Alignment = column.ContentAligment
                    Dim text As String = column.FormatValue(e.Value)
                    If text IsNot Nothing Then
                        e.Value = text
                        e.FormattingApplied = True
                    End If
                End If
                ' An image column bound to a flag (PR_CLOSE '*', D_LOAD, a bit) shows its image while the flag is set.
                Dim imageColumn As GridViewImageColumn = TryCast(Columns(e.ColumnIndex), GridViewImageColumn)
                If imageColumn IsNot Nothing AndAlso Not TypeOf e.Value Is Image Then
                    Dim isSet As Boolean = e.Value IsNot Nothing AndAlso Not IsDBNull(e.Value) AndAlso e.Value.ToString().Trim() <> "" AndAlso Not e.Value.Equals(False)
                    e.Value = If(isSet, imageColumn.Image, Nothing)
                    e.FormattingApplied = True
                ElseIf TypeOf Columns(e.ColumnIndex) Is DataGridViewImageColumn AndAlso IsDBNull(e.Value) Then
                    ' Another image cell without a value shows no image (Mono's own formatting throws on DBNull).
                    e.Value = Nothing
                    e.FormattingApplied = True
                End If
                ' The row's text colour (the legend's). The colour rule may read a cell's FormattedValue, which formats again:
                ' that inner pass takes no colour.
                If GetRowColor IsNot Nothing AndAlso Not coloring Then
                    coloring = True
                    Try
                        Dim color As Color = GetRowColor(e.RowIndex)
                        If Not color.IsEmpty Then e.CellStyle.ForeColor = color
                    Finally
                        coloring = False
                    End Try
                End If
                If IsChosenRow(e.RowIndex) Then
                    e.CellStyle.BackColor = ChosenBackColor
                    e.CellStyle.Font = New Font(If(e.CellStyle.Font, Font), FontStyle.Bold)
                End If
            End If
            MyBase.OnCellFormatting(e)
        End Sub

        Protected Overrides Sub OnRowPostPaint(e As DataGridViewRowPostPaintEventArgs)
            MyBase.OnRowPostPaint(e)
            If RowsNumbering AndAlso RowHeadersVisible Then
                Dim bounds As New Rectangle(e.RowBounds.Left, e.RowBounds.Top, RowHeadersWidth, e.RowBounds.Height)
                TextRenderer.DrawText(e.Graphics, (e.RowIndex + 1).ToString(), RowHeadersDefaultCellStyle.Font, bounds,
                                      RowHeadersDefaultCellStyle.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Right)
            End If
        End Sub

        Protected Overrides Sub OnCurrentCellChanged(e As EventArgs)
            MyBase.OnCurrentCellChanged(e)
            If Not _updating Then OnCurrentRowMoved()
        End Sub

        Private Sub OnCurrentRowMoved()
            If CurrentRowIndex = _lastRowIndex Then Return
            _lastRowIndex = CurrentRowIndex
            RaiseEvent CurrentRowChanged(Me, New ChangesArgs())
        End Sub

        Protected Overrides Sub OnCellMouseDown(e As DataGridViewCellMouseEventArgs)
            MyBase.OnCellMouseDown(e)
            If e.Button = MouseButtons.Right AndAlso e.RowIndex >= 0 AndAlso ContextMenuOnRows IsNot Nothing Then
                SetCurrentRow(e.RowIndex)
                ' The menu's SourceControl is the grid (Mono's Show leaves it empty; its internal SetSourceControl sets it).
                GetType(ContextMenuStrip).GetMethod("SetSourceControl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)?.Invoke(ContextMenuOnRows, {Me})
                ContextMenuOnRows.Show(Me, PointToClient(Cursor.Position))
            End If
        End Sub

        Protected Overrides Sub OnCellMouseClick(e As DataGridViewCellMouseEventArgs)
            _LastCellMouseClick = If(e.RowIndex >= 0 AndAlso e.ColumnIndex >= 0, Rows(e.RowIndex).Cells(e.ColumnIndex), Nothing)
            MyBase.OnCellMouseClick(e)
            ' The user chooses a row by clicking its header or by Ctrl+click.
            If AllowUserToChooseRows AndAlso e.Button = MouseButtons.Left AndAlso e.RowIndex >= 0 AndAlso
               (e.ColumnIndex < 0 OrElse (ModifierKeys And Keys.Control) = Keys.Control) Then
                ChooseRow(e.RowIndex, Not IsChosenRow(e.RowIndex))
            End If
        End Sub

        Protected Overrides Sub OnCellDoubleClick(e As DataGridViewCellEventArgs)
            MyBase.OnCellDoubleClick(e)
            If e.RowIndex >= 0 Then RaiseEvent CurrentRowDoubleClick(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            ' Space chooses (or clears) the current row.
            If AllowUserToChooseRows AndAlso e.KeyCode = Keys.Space AndAlso e.Modifiers = Keys.None AndAlso CurrentRow IsNot Nothing Then
                ChooseRow(CurrentRowIndex, Not IsChosenRow(CurrentRowIndex))
                e.Handled = True
                Return
            End If
            MyBase.OnKeyDown(e)
        End Sub

#End Region

    End Class

End Namespace
