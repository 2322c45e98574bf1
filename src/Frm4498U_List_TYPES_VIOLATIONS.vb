''' <summary>
''' List of the norms of regulatory acts (types of violations). From the menu it is kept up to
''' date (add, edit through Frm4498U_TYPES_VIOLATIONS); from a violation card (SelectMode) it
''' also picks the norm of the violation (IsSelect and the p* fields) or clears it (NeedClear).
''' </summary>
Public Class Frm4498U_List_TYPES_VIOLATIONS

    ''' <summary>
    ''' Set only by the constructor. Load uses it to show or hide BtnSelect and BtnClear, and a
    ''' double-click uses it to choose between selecting and editing.
    ''' </summary>
    Private m_SelectMode As Boolean
    ''' <summary>
    ''' FillGrid replaces this with a new DataSet on every reload, so the grid is always bound to
    ''' freshly read rows.
    ''' </summary>
    Private DS_TYPES As New DataSet

    ''' <summary>
    ''' The caller reads IsSelect, NeedClear and the p* fields after the form closes. The p* fields
    ''' hold the caller's norm on entry and are overwritten from the current row only by
    ''' BtnSelect_Click.
    ''' </summary>
    Public IsSelect As Boolean = False
    Public NeedClear As Boolean = False
    Public pN_ACCEPT_AKT As String = ""
    Public pD_ACCEPT_AKT As String = ""
    Public pN_PUNKT As String = ""
    Public pVIOLATION_TYPE As String = ""

    Public Sub New(ByVal N_ACCEPT_AKT As String, ByVal N_PUNKT As String, ByVal D_ACCEPT_AKT As String, ByVal VIOLATION_TYPE As String, ByVal SelectMode As Boolean)

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' The constructor's parameters come in the order number, item, date, type, which differs
        ' from the order of the fields.
        pN_ACCEPT_AKT = N_ACCEPT_AKT
        pN_PUNKT = N_PUNKT
        pD_ACCEPT_AKT = D_ACCEPT_AKT
        pVIOLATION_TYPE = VIOLATION_TYPE
        m_SelectMode = SelectMode
    End Sub

    Private Sub Frm4498U_List_TYPES_VIOLATIONS_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        BtnSelect.Visible = m_SelectMode
        BtnClear.Visible = m_SelectMode
        FillGrid()
    End Sub

    ''' <summary>
    ''' Reloads the list and puts the cursor on the row of pVIOLATION_TYPE.
    ''' </summary>
    Private Sub FillGrid()
        Try
            Dim da As New SqlClient.SqlDataAdapter("EXECUTE TYPES_VIOLATIONS_SELECT", gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            DS_TYPES = New DataSet
            da.Fill(DS_TYPES)
            GridList.DataSource = DS_TYPES.Tables(0)
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы TYPES_VIOLATIONS." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
            Exit Sub
        Finally
            ' The Finally runs even after the Exit Sub in the Catch, so the connection is closed
            ' on failure as well.
            gConString.Close()
        End Try

        For Each row As DataGridViewRow In GridList.Rows
            ' Both sides are trimmed before comparing. An empty pVIOLATION_TYPE never matches, so
            ' the cursor stays where the grid puts it by default.
            If row.Cells("VIOLATION_TYPE").Value.ToString.Trim = pVIOLATION_TYPE.Trim And pVIOLATION_TYPE.Trim.Length > 0 Then
                GridList.CurrentCell = row.Cells("VIOLATION_TYPE")
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' DBNull becomes an empty string and Date values become day.month.year with two-digit day and
    ''' month. Everything else is trimmed text, so the caller and the edit form always receive
    ''' strings.
    ''' </summary>
    Private Function CellText(ByVal row As DataGridViewRow, ByVal name As String) As String
        If IsDBNull(row.Cells(name).Value) Then Return ""
        If TypeOf row.Cells(name).Value Is Date Then Return Format(row.Cells(name).Value, "dd.MM.yyyy")
        Return row.Cells(name).Value.ToString.Trim
    End Function

    Private Sub BtnSelect_Click(sender As System.Object, e As System.EventArgs) Handles BtnSelect.Click
        If GridList.CurrentRow Is Nothing Then Exit Sub
        pN_ACCEPT_AKT = CellText(GridList.CurrentRow, "N_ACCEPT_AKT")
        pD_ACCEPT_AKT = CellText(GridList.CurrentRow, "D_ACCEPT_AKT")
        pN_PUNKT = CellText(GridList.CurrentRow, "N_PUNKT")
        pVIOLATION_TYPE = CellText(GridList.CurrentRow, "VIOLATION_TYPE")
        IsSelect = True
        Me.Close()
    End Sub

    Private Sub GridList_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridList.CellDoubleClick
        ' A negative RowIndex means the header was double-clicked, which does nothing.
        If e.RowIndex < 0 Then Exit Sub
        If m_SelectMode Then
            BtnSelect_Click(sender, e)
        Else
            BtnEdit_Click(sender, e)
        End If
    End Sub

    Private Sub BtnAdd_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdd.Click
        ' The edit form opens with all nine fields empty. If it reports a non-empty VIOLATION_TYPE
        ' after closing, that row gets the cursor after the reload.
        Dim frm As New Frm4498U_TYPES_VIOLATIONS("", "", "", "", "", "", "", "", "")
        frm.ShowDialog()
        If frm.VIOLATION_TYPE.Length > 0 Then pVIOLATION_TYPE = frm.VIOLATION_TYPE
        FillGrid()
    End Sub

    Private Sub BtnEdit_Click(sender As System.Object, e As System.EventArgs) Handles BtnEdit.Click
        If GridList.CurrentRow Is Nothing Then Exit Sub
        Dim row As DataGridViewRow = GridList.CurrentRow
        Dim frm As New Frm4498U_TYPES_VIOLATIONS(CellText(row, "VIOLATION_TYPE"), CellText(row, "N_ACCEPT_AKT"), CellText(row, "N_PUNKT"), CellText(row, "D_ACCEPT_AKT"), _
                                                 CellText(row, "NAME_REGULATORY_ACT"), CellText(row, "ARTICLE_NUMBER"), CellText(row, "ARTICLE_PART_NUMBER"), _
                                                 CellText(row, "PARAGRAPH_NUMBER"), CellText(row, "SUBPARAGRAPH_NUMBER"))
        frm.ShowDialog()
        ' The type is read from the row before FillGrid rebuilds the rows, so the cursor returns
        ' to the edited record.
        pVIOLATION_TYPE = CellText(row, "VIOLATION_TYPE")
        FillGrid()
    End Sub

    Private Sub BtnClear_Click(sender As System.Object, e As System.EventArgs) Handles BtnClear.Click
        ' NeedClear leaves the p* fields as they came in, and IsSelect stays False.
        NeedClear = True
        Me.Close()
    End Sub

    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
