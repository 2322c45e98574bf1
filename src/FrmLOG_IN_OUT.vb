''' <summary>
''' Shows a journal of incoming and outgoing currency-control documents in a grid and lets the user
''' add, edit and delete entries. Loading the form runs ReadLOG_IN_OUT, which fetches the rows
''' through a stored procedure for the current bank and rebinds the grid. Add, Edit and a
''' double-click each open FrmLOG_IN_OUTD as a modal dialog, passing this form and either Nothing or
''' the current row, then reload the grid. Delete asks for confirmation, runs a delete procedure
''' with the row's LOG_ID, and reloads. Every change path ends in ReadLOG_IN_OUT, which also decides
''' whether Edit and Delete are enabled.
''' </summary>
Public Class FrmLOG_IN_OUT

    Private Sub FrmLOG_IN_OUT_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call ReadLOG_IN_OUT()
    End Sub

    ''' <summary>
    ''' Public and called after every dialog or delete, so the grid always shows what the database
    ''' now holds rather than local edits.
    ''' </summary>
    Public Sub ReadLOG_IN_OUT()
        Dim dt As New DataTable
        Dim sql = "EXECUTE LOG_IN_OUT_SELECT  " & _
                    "@BANK_ID     = @BANK_ID,  " & _
                    "@NSET        = @NSET"

        Try
            Dim da As New SqlClient.SqlDataAdapter(sql, gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' Appending "" turns a Nothing value into an empty string, so the parameter always has
            ' a value to send.
            da.SelectCommand.Parameters.AddWithValue("@NSET", gUserNSet & "")
            da.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            da.Fill(dt)
            Me.gridLOG.UpdateDataSource(dt)

            ' An empty result leaves no current row, which disables Edit and Delete; the handlers
            ' still check for a current row themselves.
            If Not Me.gridLOG.CurrentRow Is Nothing Then
                Me.btnDelete.Enabled = True
                Me.btnEdit.Enabled = True
            Else
                Me.btnDelete.Enabled = False
                Me.btnEdit.Enabled = False
            End If

        Catch ex As Exception
            MsgError("Ошибка при чтении Журнала регистрации входящих и исходящих документов валютного контроля." & vbNewLine & ex.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Reports a failed delete as a message instead of throwing, so the caller goes on to reload
    ''' either way.
    ''' </summary>
    Private Sub LOG_IN_OUT_DELETE(ByVal pLOG_ID As Integer)
        Using cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.LOG_IN_OUT_DELETE", CommandType.StoredProcedure)
            cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
            cmd.Parameters.AddWithValue("@LOG_ID", pLOG_ID)
            Dim result As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
            If result.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
                BCCAS.Message.Error("Ошибка при удалении записи в Журнале регистрации входящих и исходящих документов валютного контроля.", result.Error, Me.Text)
            End If
        End Using
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Dim vForm_d As New FrmLOG_IN_OUTD(Me, Nothing)
        vForm_d.ShowDialog()
        ' A non-empty gLOG_ID means the dialog saved a record; after the reload that row is made
        ' current again by its key.
        If vForm_d.gLOG_ID.Length > 0 Then
            ReadLOG_IN_OUT()
            SelectRowGrid(vForm_d.gLOG_ID)
        End If
    End Sub

    Private Sub SelectRowGrid(LOG_ID As String)
        Me.gridLOG.SetCurrentRow(New BCCAS.Data.PrimaryKey From {{"LOG_ID", LOG_ID}})
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If Not Me.gridLOG.CurrentRow Is Nothing Then
            Dim vForm_e As New FrmLOG_IN_OUTD(Me, Me.gridLOG.CurrentRow)
            vForm_e.ShowDialog()
            Call ReadLOG_IN_OUT()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If Not Me.gridLOG.CurrentRow Is Nothing Then
            If BCCAS.Message.Question("Вы уверены, что хотите удалить запись в Журнале регистрации входящих и исходящих документов валютного контроля?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                LOG_IN_OUT_DELETE(CInt(Me.gridLOG.CurrentRow.Cells("LOG_ID").Value))
            End If
            ' Runs even when the user answers No, so the grid is refreshed on both answers.
            ReadLOG_IN_OUT()
        End If
    End Sub

    Private Sub gridLOG_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridLOG.CellDoubleClick
        If Not Me.gridLOG.CurrentRow Is Nothing Then
            Dim vForm_e As New FrmLOG_IN_OUTD(Me, Me.gridLOG.CurrentRow)
            vForm_e.ShowDialog()
            ReadLOG_IN_OUT()
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
