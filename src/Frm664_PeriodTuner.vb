' Edits the per-currency rows (KVAL, REST_BEGIN, REST_END) stored for one bank and one date
' period, using stored procedures for every database step. The constructor parses the period,
' shows it in the label and fills the grid through ReadInfo. Add, Edit and Remove work on the grid
' and set isSave, which the Closing handler checks before letting the form close. Saving writes
' the grid back as one transaction, and recalculation fills the period on the server from a chosen
' earlier period. Both then reload the grid.
Imports BCCAS.Security

Public Class Frm664_PeriodTuner

    ''' <summary>
    ''' Period bounds are parsed once in the constructor. Every stored-procedure call in the form
    ''' passes these two dates with the bank ID, so they scope all reads and writes.
    ''' </summary>
    Private _D_BEG As Date
    Private _D_END As Date

    ''' <summary>
    ''' Set by add, edit and remove, and cleared only after a committed save. Add and edit set it
    ''' even when their dialog changed nothing, so closing then still asks for confirmation.
    ''' </summary>
    Private isSave As Boolean = False

    Public Sub New(ByVal pD_BEGIN As String, ByVal pD_END As String)
        InitializeComponent()
        ' The label keeps its designer text and gets the period strings appended exactly as they
        ' were passed in.
        Me.lbPeriod.Text &= String.Format(" {0} - {1}", pD_BEGIN, pD_END)
        _D_BEG = Common.Convert_DDdotMMdotYYYY_To_Date(pD_BEGIN)
        _D_END = Common.Convert_DDdotMMdotYYYY_To_Date(pD_END)

        ' Because loading happens here, the grid is filled before the form is first shown.
        ReadInfo()
    End Sub

    ''' <summary>
    ''' Called after construction, after a committed save and after a recalculation, so the grid
    ''' shows what is stored after each write. On a read failure the error is shown and the grid
    ''' keeps its previous contents.
    ''' </summary>
    Private Sub ReadInfo()
        Dim sCmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_PERIOD_TUNER_SELECT", CommandType.StoredProcedure)
        With sCmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@D_BEG", _D_BEG)
            .AddWithValue("@D_END", _D_END)
        End With
        Dim info As ExecuteQueryInfo = Sql.ExecuteQuery(sCmd)
        ' A true Status marks failure, as it does for every command result in this form.
        If info.Status Then
            BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", info.Error, Me.Text)
            Return
        End If

        gridInfo.UpdateDataSource(info.DT)
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' The detail dialog gets the grid itself, so its changes reach the database only through
        ' btnSave.
        Dim frm As New Frm664_PeriodTunerD(Action.Create, gridInfo)
        frm.ShowDialog()
        frm.Dispose()

        isSave = True
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim frm As New Frm664_PeriodTunerD(Action.Edit, gridInfo)
        frm.ShowDialog()
        frm.Dispose()

        isSave = True
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        If gridInfo.CurrentRow Is Nothing Then Return

        ' Answering No leaves both the grid and isSave unchanged.
        If BCCAS.Message.Question("Удалить информацию по текущей строке?", "", True) = System.Windows.Forms.DialogResult.No Then Return
        gridInfo.RemoveCurrentRow()

        isSave = True
    End Sub

    ''' <summary>
    ''' Edit and Remove are enabled only while a row is current. Add is re-enabled here but is never
    ''' disabled in this form.
    ''' </summary>
    Private Sub gridInfo_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridInfo.CurrentCellChanged
        If gridInfo.CurrentRow Is Nothing Then
            btnEdit.Enabled = False
            btnRemove.Enabled = False
            Return
        End If
        btnAdd.Enabled = True
        btnEdit.Enabled = gridInfo.RowCount > 0
        btnRemove.Enabled = gridInfo.RowCount > 0
    End Sub

    Private Sub Frm664_PeriodTuner_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If isSave Then
            ' Answering No cancels the close, so the unsaved grid rows stay open for saving.
            If BCCAS.Message.Question("Все несохранённые данные будут утеряны.", "Продолжить?", Me.Text, False) = System.Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saving replaces the whole period: every stored row for this bank and period is deleted
    ''' first, then each grid row is inserted separately, all in one transaction. A failure rolls
    ''' the whole save back and keeps the grid's edits unsaved.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sCmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_PERIOD_TUNER_DELETE_ALL", CommandType.StoredProcedure)
        Try
            ' The transaction needs an open connection. If the open or the begin fails, the
            ' connection is closed and the handler stops before anything is deleted.
            sCmd.Connection.Open() : sCmd.Transaction = sCmd.Connection.BeginTransaction()
        Catch ex As Exception
            sCmd.Connection.Close()
            BCCAS.Message.Error("Ошибка при добавлении информации в базу данных.", ex, "")
            Return
        End Try
        With sCmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@D_BEG", _D_BEG)
            .AddWithValue("@D_END", _D_END)
            ' This output parameter receives the procedure's own error text, which is shown when
            ' the return value signals failure.
            .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
        End With
        Dim info As ExecuteInfo = Sql.ExecuteCommand(sCmd)
        If info.Status Then
            sCmd.Transaction.Rollback() : sCmd.Connection.Close()
            BCCAS.Message.Error("Ошибка при добавлении информации в базу данных.", info.Error, "")
            Return
        ElseIf info.ReturnValue Then
            sCmd.Transaction.Rollback() : sCmd.Connection.Close()
            BCCAS.Message.Error("Ошибка при добавлении информации в базу данных.", sCmd.Parameters("@ERR_MSG").Value.ToString, Me.Text)
            Return
        End If

        Dim i As Integer = 0

        ' The same command, and with it the transaction, carries the inserts.
        sCmd.CommandText = "dbo.F664_PERIOD_TUNER_INSERT"
        For Each row As DataGridViewRow In gridInfo.Rows
            ' The command is reused for every row, so its parameters are cleared each time.
            ' Without this, the same names would pile up on the command.
            sCmd.Parameters.Clear()
            With sCmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@D_BEG", _D_BEG)
                .AddWithValue("@D_END", _D_END)
                ' FormattedValue sends the cell's displayed text for the currency, not its
                ' underlying value.
                .AddWithValue("@KVAL", row.Cells("KVAL").FormattedValue)

                ' A DBNull rest is passed as NULL rather than zero. Any other value is converted
                ' from its displayed text to Double.
                .AddWithValue("REST_BEGIN", If(IsDBNull(row.Cells("REST_BEGIN").Value), DBNull.Value, CType(row.Cells("REST_BEGIN").FormattedValue, Double)))
                .AddWithValue("REST_END", If(IsDBNull(row.Cells("REST_END").Value), DBNull.Value, CType(row.Cells("REST_END").FormattedValue, Double)))
                .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
            End With
            info = Sql.ExecuteCommand(sCmd)
            ' A failing row is reported and rolls the whole save back; the stored period stays as
            ' it was, and the grid keeps the edits with isSave still set.
            If info.Status Then
                sCmd.Transaction.Rollback() : sCmd.Connection.Close()
                BCCAS.Message.Error("Ошибка при добавлении информации в базу данных.", info.Error, "")
                Return
            ElseIf info.ReturnValue Then
                sCmd.Transaction.Rollback() : sCmd.Connection.Close()
                BCCAS.Message.Error("Ошибка при добавлении информации в базу данных.", sCmd.Parameters("@ERR_MSG").Value.ToString, Me.Text)
                Return
            End If

            ' Counts inserted rows for the confirmation check after the commit.
            i += 1
        Next
        ' The commit comes only after the loop, so the delete and all inserts become visible
        ' together.
        sCmd.Transaction.Commit() : sCmd.Connection.Close()

        ' Confirms when every row went in, or when the grid was empty and the delete alone was the
        ' save.
        If i > 0 Or gridInfo.Rows.Count = 0 Then BCCAS.Message.Information("Информация сохранена в базе данных.", "")

        ' The flag is cleared before the reload, so closing after a save no longer asks.
        isSave = False
        ReadInfo()
    End Sub

    Private Sub btnRecalcRest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecalcRest.Click
        ' The selector is seeded with the current period start. An empty PERIOD_BEG afterwards
        ' means no period was chosen and ends the handler.
        Dim frm As New Frm664_RestSelect(_D_BEG)
        frm.ShowDialog()

        If frm.PERIOD_BEG.Trim().Length = 0 Then
            frm.Dispose()
            Return
        End If

        Dim pD_BEG As Date = Common.Convert_DDdotMMdotYYYY_To_Date(frm.PERIOD_BEG)
        Dim pD_END As Date = Common.Convert_DDdotMMdotYYYY_To_Date(frm.PERIOD_END)
        frm.Dispose()
        ' This server-side fill runs without a transaction and leaves isSave as it was. On
        ' success, ReadInfo reloads the grid from what is now stored.
        Dim sCmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_PERIOD_TUNER_FILL_PREVIOUS", CommandType.StoredProcedure)
        With sCmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@D_BEG", _D_BEG)
            .AddWithValue("@D_END", _D_END)
            .AddWithValue("@D_BEG_PREV", pD_BEG)
            .AddWithValue("@D_END_PREV", pD_END)
            .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
        End With
        Dim info As ExecuteInfo = Sql.ExecuteCommand(sCmd)
        If info.Status Then
            BCCAS.Message.Error("Ошибка при добавлении информации в базу данных.", info.Error, "")
            Return
        ElseIf info.ReturnValue Then
            BCCAS.Message.Error("Ошибка при добавлении информации в базу данных.", sCmd.Parameters("@ERR_MSG").Value.ToString, Me.Text)
            Return
        End If

        ReadInfo()
        frm = Nothing
    End Sub
End Class
