''' <summary>
''' Lets the current user choose which message types, document types and residents are shown, and
''' stores the items left unchosen as per-user rows. On load the three grids are filled first and
''' only then matched against saved settings: every row is chosen, then each stored key unchooses
''' its matching row. Pressing OK deletes the user's stored rows for the bank and inserts one row
''' per unchosen grid row, so the saved set is rebuilt whole rather than merged, and the form then
''' closes.
''' </summary>
Public Class FrmVK_INFORMER_Filtr

    Private Sub FrmVK_INFORMER_Filtr_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FillDOC_TYPE()
        FillMSG_TYPE()
        FillResidents()

        ' Must follow the three Fill calls, because the readers look up stored keys among rows
        ' already in the grids and skip any key with no matching row.
        ReadVK_INF_TUNER()

        ' Every message box below uses Me.Text as its caption, so the user's name appended here
        ' shows in those dialogs too.
        Me.Text = Me.Text & " для пользователя """ & BCCAS.Current.User.Name & """"
    End Sub

    Private Sub FillDOC_TYPE()
        Dim dt As New DataTable("DOC_TYPES")
        dt.Columns.Add("DOC_TYPE")
        dt.Columns.Add("DOC_NAME")

        ' The first column is the code saved as @DOC_TYPE and searched on read; the second is only
        ' the displayed name.
        dt.Rows.Add("PS", "УК")
        dt.Rows.Add("DOGOVOR", "Контракт (договор)")
        dt.Rows.Add("OPLATA", "Платёж")
        dt.Rows.Add("PD", "ПД")
        dt.Rows.Add("REPORT", "Отчёт")
        dt.Rows.Add("RESIDENTS", "Клиент Банка")

        gridDOC_TYPE.UpdateDataSource(dt)
    End Sub

    Private Sub FillMSG_TYPE()
        Dim dt As New DataTable("MSG_TYPES")
        dt.Columns.Add("MSG_TYPE")
        dt.Columns.Add("MSG_NAME")

        ' These codes are strings here, but VK_INF_TUNER_INSERT converts them with CInt before
        ' sending @MSG_TYPE, so they must stay numeric.
        dt.Rows.Add("0", "Ошибка")
        dt.Rows.Add("1", "Предупреждение")
        dt.Rows.Add("2", "Задача")

        gridMSG_TYPE.UpdateDataSource(dt)
    End Sub

    Private Sub FillResidents()
        ' The ComboBox is only an argument for Read_Residents; only the first table of the DataSet
        ' reaches the grid.
        Dim ComboBox As New ComboBox, DataSet As New DataSet

        ComboBox.Items.Clear()
        DataSet.Clear()

        ' On a nonzero result only the combo is cleared; the grid is still bound to the DataSet's
        ' first table below.
        If Read_Residents(ComboBox, DataSet, True, -1) <> 0 Then
            ComboBox.Items.Clear()
        End If

        gridResidents.UpdateDataSource(DataSet.Tables(0))
    End Sub

#Region "Saver"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Clearing first makes the stored rows match the grids exactly; a failed clear shows a
        ' message but the inserts still run, and the form closes either way.
        ClearVK_INF_TUNER()

        SaveVK_INF_TUNER()

        Me.Close()
    End Sub

    Private Sub ClearVK_INF_TUNER()
        Dim SqlCommand As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VK_INF_TUNER_CLEAR", CommandType.StoredProcedure)
        SqlCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        SqlCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

        Dim ExecuteInfo As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(SqlCommand)

        If ExecuteInfo.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            If ExecuteInfo.ReturnValue <> 0 Then
                BCCAS.Message.Warning("Произошла ошибка при удалении информации настроек.", Me.Text)
            End If
        Else
            BCCAS.Message.Error("Произошла ошибка при удалении информации настроек.", ExecuteInfo.Error, Me.Text)
        End If
    End Sub

    Private Sub SaveVK_INF_TUNER()
        Dim Row As DataGridViewRow

        ' Each unchosen row becomes its own insert with only one of the three values set; the
        ' other two are passed as empty strings, which the insert turns into DBNull.
        For Each Row In gridMSG_TYPE.Rows
            If Not gridMSG_TYPE.IsChosenRow(Row.Index) Then
                VK_INF_TUNER_INSERT("", Me.gridMSG_TYPE.Rows(Row.Index).Cells("MSG_TYPE").FormattedValue, "")
            End If
        Next

        For Each Row In gridDOC_TYPE.Rows
            If Not gridDOC_TYPE.IsChosenRow(Row.Index) Then
                VK_INF_TUNER_INSERT("", "", Me.gridDOC_TYPE.Rows(Row.Index).Cells("DOC_TYPE").FormattedValue)
            End If
        Next

        For Each Row In gridResidents.Rows
            If Not gridResidents.IsChosenRow(Row.Index) Then
                ' The resident ID arrives as its formatted text and is converted back to an
                ' integer with CInt inside VK_INF_TUNER_INSERT.
                VK_INF_TUNER_INSERT(Me.gridResidents.Rows(Row.Index).Cells("RESIDENT_ID").FormattedValue, "", "")
            End If
        Next
    End Sub

    Private Sub VK_INF_TUNER_INSERT(ByVal pRESIDENT_ID As String, ByVal pMSG_TYPE As String, ByVal pDOC_TYPE As String)
        Dim SqlCommand As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VK_INF_TUNER_INSERT", CommandType.StoredProcedure)
        SqlCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        SqlCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

        ' An empty string means this kind of value is absent; a non-empty resident or message
        ' value goes through CInt, which throws InvalidCastException on non-numeric text.
        If pRESIDENT_ID.Length > 0 Then
            SqlCommand.Parameters.AddWithValue("@RESIDENT_ID", CInt(pRESIDENT_ID))
        Else
            SqlCommand.Parameters.AddWithValue("@RESIDENT_ID", DBNull.Value)
        End If
        If pMSG_TYPE.Length > 0 Then
            SqlCommand.Parameters.AddWithValue("@MSG_TYPE", CInt(pMSG_TYPE))
        Else
            SqlCommand.Parameters.AddWithValue("@MSG_TYPE", DBNull.Value)
        End If
        If pDOC_TYPE.Length > 0 Then
            SqlCommand.Parameters.AddWithValue("@DOC_TYPE", pDOC_TYPE)
        Else
            SqlCommand.Parameters.AddWithValue("@DOC_TYPE", DBNull.Value)
        End If

        ' A non-OK status shows the error detail, while an OK status with a nonzero return value
        ' shows only a warning; in both cases SaveVK_INF_TUNER goes on to the next row.
        Dim ExecuteInfo As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(SqlCommand)

        If ExecuteInfo.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            If ExecuteInfo.ReturnValue <> 0 Then
                BCCAS.Message.Warning("Произошла ошибка при сохранении настроек.", Me.Text)
            End If
        Else
            BCCAS.Message.Error("Произошла ошибка при сохранении настроек.", ExecuteInfo.Error, Me.Text)
        End If
    End Sub
#End Region

#Region "Reader"
    Private Sub ReadVK_INF_TUNER()
        ReadVK_INF_TUNER_MSG_TYPES()
        ReadVK_INF_TUNER_DOC_TYPES()
        ReadVK_INF_TUNER_RESIDENTS()
    End Sub

    Private Sub ReadVK_INF_TUNER_MSG_TYPES()
        Dim SqlCommand As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VK_INF_TUNER_SELECT", CommandType.StoredProcedure)
        SqlCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        SqlCommand.Parameters.AddWithValue("@TYPE_INF", 0)

        Dim ExecuteQueryInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SqlCommand)

        If ExecuteQueryInfo.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            If ExecuteQueryInfo.ReturnValue = 0 Then
                Dim nRowIndex As Integer = 0
                Dim Row As DataRow

                ' Starting from all rows chosen means a user with no stored rows sees everything
                ' chosen; each returned MSG_TYPE then unchooses its row, so stored codes 0 and 2
                ' leave only the row with code 1 chosen.
                gridMSG_TYPE.ChooseAllRows(True)
                For Each Row In ExecuteQueryInfo.DT.Rows
                    nRowIndex = gridMSG_TYPE.GetFirstRowIndex(New BCCAS.Data.PrimaryKey From {{"MSG_TYPE", Row("MSG_TYPE")}}, 0)
                    ' A stored code with no row in the grid gives -1 and is skipped without a
                    ' message.
                    If nRowIndex > -1 Then
                        gridMSG_TYPE.ChooseRow(nRowIndex, False)
                    End If
                Next

            Else
                ' On a nonzero return value the grid keeps its rows as filled and no row is chosen
                ' or unchosen.
                BCCAS.Message.Warning("Произошла ошибка при получении условий отбора информации.", Me.Text)
            End If
        Else
            BCCAS.Message.Error("Произошла ошибка при получении условий отбора информации.", ExecuteQueryInfo.Error, Me.Text)
        End If
    End Sub


    Private Sub ReadVK_INF_TUNER_DOC_TYPES()
        Dim SqlCommand As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VK_INF_TUNER_SELECT", CommandType.StoredProcedure)
        SqlCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        SqlCommand.Parameters.AddWithValue("@TYPE_INF", 1)

        Dim ExecuteQueryInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SqlCommand)

        If ExecuteQueryInfo.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            If ExecuteQueryInfo.ReturnValue = 0 Then
                Dim nRowIndex As Integer = 0
                Dim Row As DataRow

                ' Same pattern as the message types, keyed by the DOC_TYPE code, so stored codes
                ' such as PS and REPORT leave those two rows unchosen.
                gridDOC_TYPE.ChooseAllRows(True)
                For Each Row In ExecuteQueryInfo.DT.Rows
                    nRowIndex = gridDOC_TYPE.GetFirstRowIndex(New BCCAS.Data.PrimaryKey From {{"DOC_TYPE", Row("DOC_TYPE")}}, 0)
                    If nRowIndex > -1 Then
                        gridDOC_TYPE.ChooseRow(nRowIndex, False)
                    End If
                Next

            Else
                BCCAS.Message.Warning("Произошла ошибка при получении условий отбора информации.", Me.Text)
            End If
        Else
            BCCAS.Message.Error("Произошла ошибка при получении условий отбора информации.", ExecuteQueryInfo.Error, Me.Text)
        End If
    End Sub

    Private Sub ReadVK_INF_TUNER_RESIDENTS()
        Dim SqlCommand As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.VK_INF_TUNER_SELECT", CommandType.StoredProcedure)
        ' Of the three reads only this one passes @BANK_ID, matching the bank scoping used by the
        ' clear and insert procedures.
        SqlCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        SqlCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        SqlCommand.Parameters.AddWithValue("@TYPE_INF", 2)

        Dim ExecuteQueryInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SqlCommand)

        If ExecuteQueryInfo.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            If ExecuteQueryInfo.ReturnValue = 0 Then
                Dim nRowIndex As Integer = 0
                Dim Row As DataRow

                ' Same pattern keyed by RESIDENT_ID; residents added since the settings were saved
                ' have no stored row and therefore stay chosen.
                gridResidents.ChooseAllRows(True)
                For Each Row In ExecuteQueryInfo.DT.Rows
                    nRowIndex = gridResidents.GetFirstRowIndex(New BCCAS.Data.PrimaryKey From {{"RESIDENT_ID", Row("RESIDENT_ID")}}, 0)
                    If nRowIndex > -1 Then
                        gridResidents.ChooseRow(nRowIndex, False)
                    End If
                Next

            Else
                BCCAS.Message.Warning("Произошла ошибка при получении условий отбора информации.", Me.Text)
            End If
        Else
            ' The readers run one after another from ReadVK_INF_TUNER, so a failure here still
            ' leaves the two grids above as already read.
            BCCAS.Message.Error("Произошла ошибка при получении условий отбора информации.", ExecuteQueryInfo.Error, Me.Text)
        End If
    End Sub
#End Region

End Class
