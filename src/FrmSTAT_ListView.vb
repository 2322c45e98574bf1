' Lists statistical forms for one resident and PS through a stored procedure, lets the user pick
' one, and exposes the choice after the form closes. Loading the form or changing either source
' radio button or the checkbox re-runs FillGrid, which records in gFrom the source of the rows
' shown. Selecting by button or double-click stores the row's PD_ID and sets PR_SELECT. Both
' read-only properties return those values only while that flag is set, so the caller reads them
' after closing.
Imports System.Data.SqlClient
Imports BCCAS.Data


Public Class FrmSTAT_ListView
    Private gRESIDENT_ID As Integer = 0
    Private gPS_ID As Integer = 0
    Private gPD_ID As Long = 0
    Private gFrom As String = ""

    ''' <summary>
    ''' Stays False unless a row was chosen, so closing by Exit, by Escape or with no current row
    ''' makes the properties return 0 and an empty string.
    ''' </summary>
    Private PR_SELECT As Boolean = False
    ''' <summary>
    ''' When PR_SELECT is True, gPD_ID has just been overwritten from the selected row, so the
    ''' constructor's PD_ID is never returned here.
    ''' </summary>
    Public ReadOnly Property pPD_ID_STAT_ID() As Long
        Get
            If PR_SELECT = True Then
                Return gPD_ID
            Else
                Return 0
            End If
        End Get
    End Property
    Public ReadOnly Property pFrom() As String
        Get
            If PR_SELECT = True Then
                Return gFrom
            Else
                Return ""
            End If
        End Get
    End Property

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        ' With no current row the form still closes, but nothing is marked as selected.
        If Me.gvDocs.CurrentRow Is Nothing Then
        Else
            gPD_ID = Convert.ToInt64(Me.gvDocs.Item("PD_ID", Me.gvDocs.CurrentRow.Index).Value)
            PR_SELECT = True
        End If

        Me.Close()
    End Sub

    Private Sub FrmXML_PS_VBK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillGrid()
    End Sub

    Private Sub FillGrid()
        ' FROM_ is sent as @FROM: 1 for SPR_CONFIRM, or 2 when the VBK radio button is checked.
        Dim FROM_ As Integer = 1

        ' gFrom is set only after the query succeeds, so it names the source of the rows shown.
        Dim sFrom As String = "SPR_CONFIRM"
        If Me.rbSPR_CONFIRM_VBK.Checked = True Then
            FROM_ = 2
            sFrom = "SPR_CONFIRM_VBK"
        End If

        Dim cmd As SqlCommand
        cmd = New SqlCommand("SPR_CONFIRM_SELECT_STAT", gConString)

        cmd.CommandTimeout = gConnectTimeout
        cmd.CommandType = CommandType.StoredProcedure
        cmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", Me.gRESIDENT_ID)
        cmd.Parameters.AddWithValue("@PS_ID", Me.gPS_ID)
        cmd.Parameters.AddWithValue("@FROM", FROM_)
        ' @INSPR is sent only for the SPR_CONFIRM source: a checked chkNotSPR sends 0, an
        ' unchecked one sends 1.
        If sFrom = "SPR_CONFIRM" Then
            cmd.Parameters.AddWithValue("@INSPR", IIf(chkNotSPR.Checked, 0, 1))
        End If
        Dim da As SqlDataAdapter
        da = New SqlDataAdapter(cmd)
        Dim dt As DataTable
        dt = New DataTable

        ' On failure the error is shown, and both the grid and gFrom keep their previous contents.
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgError("Не удалось получить список статформ, принятых из ФТС России. " + ex.Message, Me.Text)
            Exit Sub
        End Try

        gFrom = sFrom
        Me.gvDocs.UpdateDataSource(dt)
    End Sub
    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub FrmXML_PS_VBK_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub gvDocs_CurrentCellChanged(sender As Object, e As EventArgs) Handles gvDocs.CurrentCellChanged
        ' Keeps Select disabled while the grid has no current row, for example after an empty
        ' result.
        If DirectCast(sender, GridView).CurrentRow Is Nothing Then
            Me.btnSelect.Enabled = False
        Else
            Me.btnSelect.Enabled = True
        End If
    End Sub

    Private Sub gvDocs_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gvDocs.CellDoubleClick
        ' Header clicks give negative indexes and are ignored; a cell double-click takes the same
        ' path as the Select button.
        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
            Me.btnSelect.PerformClick()
        End If
    End Sub


    Public Sub New(RESIDENT_ID As Integer, PS_ID As Integer, PD_ID As Long, ByVal sN_PS As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.gRESIDENT_ID = RESIDENT_ID
        Me.gPS_ID = PS_ID
        gPD_ID = PD_ID
        Me.Text = Me.Text + " по УК №" + sN_PS
    End Sub

    Private Sub rbSPR_CONFIRM_CheckedChanged(sender As Object, e As EventArgs) Handles rbSPR_CONFIRM.CheckedChanged
        ' chkNotSPR only changes the SPR_CONFIRM query, so it is enabled only while that source is
        ' chosen.
        chkNotSPR.Enabled = rbSPR_CONFIRM.Checked
        fillgrid()
    End Sub

    Private Sub rbSPR_CONFIRM_VBK_CheckedChanged(sender As Object, e As EventArgs) Handles rbSPR_CONFIRM_VBK.CheckedChanged
        fillgrid()
    End Sub

    Private Sub chkNotSPR_CheckedChanged(sender As Object, e As EventArgs) Handles chkNotSPR.CheckedChanged
        fillgrid()
    End Sub

End Class
