''' <summary>
''' Shows in a grid the rows that a stored procedure returns for the current bank and the
''' constructor's date. Double-clicking a data row marks a choice and closes the form. The caller
''' then reads that row's formatted begin and end values through the two properties.
''' </summary>
Public Class Frm664_RestSelect

    Public ReadOnly Property PERIOD_BEG() As String
        Get
            ' Returns an empty string unless a data row was double-clicked.
            If isSelect AndAlso gridPeriods.CurrentRowIndex > -1 Then
                Return gridPeriods.CurrentRow.Cells("D_BEG").FormattedValue.ToString()
            End If
            Return ""
        End Get
    End Property
    Public ReadOnly Property PERIOD_END() As String
        Get
            If isSelect AndAlso gridPeriods.CurrentRowIndex > -1 Then
                Return gridPeriods.CurrentRow.Cells("D_END").FormattedValue.ToString()
            End If
            Return ""
        End Get
    End Property

    Private _D_BEGIN As Date
    Private isSelect As Boolean = False

    Public Sub New(pD_BEGIN As Date)
        InitializeComponent()

        ' Must be set before ReadPeriods, which sends it as @D_BEG.
        _D_BEGIN = pD_BEGIN
        ReadPeriods()
    End Sub

    Private Sub ReadPeriods()
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_PERIOD_TUNER_SELECT_PREV", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@D_BEG", _D_BEGIN)
        End With
        Dim ex As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ex.Status <> BCCAS.Security.ExecuteCommandStatus.ok Then
            ' On failure the error is shown and the grid gets no new data.
            BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", ex.Error, Me.Text) : Exit Sub
        End If
        gridPeriods.UpdateDataSource(ex.DT)
    End Sub

    Private Sub gridPeriods_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridPeriods.CellDoubleClick
        ' Header clicks have row index -1, so they neither select nor close the form.
        If e.RowIndex < 0 Then Exit Sub
        isSelect = True
        Me.Close()
    End Sub

End Class
