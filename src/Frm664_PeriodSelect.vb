' Lets the user pick a reporting period for the current bank and gives its begin and end dates to
' the caller. The constructor fills the grid through ReadPeriods and preselects the period that
' covers the global base date. A double-click confirms the choice and closes the form, after which
' PERIOD_BEG and PERIOD_END return the current row's formatted dates.
Imports System.Data.SqlClient
Imports BCCAS.Data
Imports BCCAS.Security
Public Class Frm664_PeriodSelect
#Region "Declarations"
    ''' <summary>
    ''' Only a double-click sets this, so closing the form any other way makes both period
    ''' properties return an empty string.
    ''' </summary>
    Private isSelect As Boolean = False
    Public ReadOnly Property PERIOD_BEG As String
        Get
            If isSelect AndAlso gridPeriods.CurrentRowIndex > -1 Then
                Return gridPeriods.CurrentRow.Cells("D_BEG").FormattedValue.ToString
            Else
                Return ""
            End If
        End Get
    End Property
    Public ReadOnly Property PERIOD_END As String
        Get
            If isSelect AndAlso gridPeriods.CurrentRowIndex > -1 Then
                Return gridPeriods.CurrentRow.Cells("D_END").FormattedValue.ToString
            Else
                Return ""
            End If
        End Get
    End Property
#End Region

    Public Sub New()
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ReadPeriods()
        If gridPeriods.Rows.Count > 0 Then
            ' Picks the first row where D_BEG <= gBaseDate <= D_REPORT, with both ends inclusive.
            Dim row = gridPeriods.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(r) DirectCast(r.Cells("D_BEG").Value, Date) <= Common.gBaseDate And
                                                                                  DirectCast(r.Cells("D_REPORT").Value, Date) >= Common.gBaseDate)
            If row IsNot Nothing Then
                gridPeriods.SetCurrentRow(row.Index)
            End If
        End If
    End Sub

    Private Sub ReadPeriods()
        Dim readerCmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.F664_GET_PERIODS", System.Data.CommandType.StoredProcedure)
        readerCmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        Dim reader As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(readerCmd)
        ' If the query fails, the grid gets no data, so the row-count check in the constructor
        ' skips preselection.
        If reader.Status <> ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", reader.Error, Me.Text)
            Exit Sub
        End If
        gridPeriods.UpdateDataSource(reader.DT)
    End Sub

    Private Sub gridPeriods_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridPeriods.CellDoubleClick
        isSelect = True
        Me.Close()
    End Sub
End Class
