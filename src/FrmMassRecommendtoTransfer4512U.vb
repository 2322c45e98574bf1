' A Windows form that takes the chosen records of one resident, shown in a grid, and records a
' recommendation date and note on each through one stored-procedure call per chosen row. On load,
' the group combo gets an "all" entry, followed by the groups read into DS_Groups. Choosing a
' group reloads the resident combo, and choosing a resident refills the grid from
' dbo.UK_SELECT_181. The recommend button checks its inputs, asks for confirmation, calls
' RecommendtoTransfer for each chosen row and reports how many calls succeeded. Pressing Enter in
' an input control moves focus onward, and from the note box it returns to the group combo.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Current

Public Class FrmMassRecommendtoTransfer4512U

    ''' <summary>
    ''' The group handler relies on combo index i matching table row i-1, because the "all" entry
    ''' takes index 0.
    ''' </summary>
    Dim DS_Groups As New DataSet()

    Private Sub FrmMassRecommendtoTransfer4512U_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmbGroups.Items.Clear()
        ' This entry is added before the groups are read so that it stays at index 0.
        cmbGroups.Items.Add("< все >")
        DS_Groups.Clear()
        VK.Read_Groups(cmbGroups, DS_Groups)

        ' Setting index 0 raises SelectedIndexChanged, which loads residents for all groups by
        ' passing -1.
        cmbGroups.SelectedIndex = 0

        tbD_REC_SEND.Text = Format(Common.gBaseDate, "dd.MM.yyyy")

        AddHandlerKeyDown(Me)
        Common.SetLabelsBold(CType(Me, Control))

        ' Audit users can browse the records, but the recommend button stays disabled for them.
        If Current.User.IsAUDIT Then
            btnRecommend.Enabled = False
        End If

        cmbGroups.Focus()

    End Sub

    Private Sub ReadUK()

        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.UK_SELECT_181", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            ' SelectedValue is converted with CInt, so a resident must be selected before this
            ' query runs.
            .AddWithValue("@RESIDENT_ID", CInt(cmbResidents.SelectedValue))
        End With
        Dim qinfo As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(cmd)
        ' On a failed read the grid is emptied.
        If qinfo.Status <> Security.ExecuteCommandStatus.OK Then
            GridUK.UpdateDataSource(New DataTable())
            Message.Error("Ошибка чтения информации Учтённых контрактов и договоров.", qinfo.Error, Me.Text)
            Exit Sub
        End If

        GridUK.UpdateDataSource(qinfo.DT)

    End Sub

    Private Function RecommendtoTransfer(ByVal resident_id As Integer, ByVal ps_id As Integer, ByVal ReccomendDate As String, ByVal ReccomendReason As String) As Boolean

        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_D_REC_SEND_FTS", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", resident_id)
            .AddWithValue("@PS_ID", ps_id)
            ' The text is parsed with the same dd.MM.yyyy pattern used when the form loads. An
            ' empty string sends DBNull, although the button handler already stops on an empty
            ' date.
            If ReccomendDate.Length > 0 Then
                .AddWithValue("@D_REC_SEND_FTS", Convert.Date.FromString(ReccomendDate, "dd.MM.yyyy"))
            Else
                .AddWithValue("@D_REC_SEND_FTS", DBNull.Value)
            End If
            .AddWithValue("@PRIM_REC_SEND_FTS", ReccomendReason)
            .AddWithValue("@UID", Current.User.UID)
            .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        Dim info As Security.ExecuteInfo = Security.Sql.ExecuteCommand(cmd)
        ' Or evaluates both conditions. A failed call and a nonzero return value are both treated
        ' as failure, and each failing row shows its own error message.
        If info.Status <> Security.ExecuteCommandStatus.OK Or info.ReturnValue <> 0 Then
            Message.Error("Ошибка при рекомендации к передаче в рамках 4512-У.", "")
            Return False
        End If

        Return True

    End Function

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged

        If cmbGroups.SelectedIndex >= 0 Then
            ' Index 0 passes -1 to mean all groups. Index 2 reads GROUP_ID from table row 1. If
            ' the read fails, the resident list is cleared and resident search is disabled.
            If Not VK.Read_Residents_2(cmbResidents, If(cmbGroups.SelectedIndex > 0, CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID")), -1), True, False) Then
                cmbResidents.Items.Clear()
                btnFindResident.Enabled = False
                Exit Sub
            End If
        End If
        ' This line is also reached when no group is selected (index -1).
        btnFindResident.Enabled = True

    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        ' Every change of resident runs the grid query again for the newly selected resident.
        ReadUK()
    End Sub

    Private Sub btnFindGroup_Click(sender As Object, e As EventArgs) Handles btnFindGroup.Click
        ELSANOR.REFRESH.FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub tbD_REC_SEND_TextChanged(sender As Object, e As EventArgs) Handles tbD_REC_SEND.TextChanged
        Common.FiltrInputDate(tbD_REC_SEND)
    End Sub

    Private Sub tbD_REC_SEND_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles tbD_REC_SEND.Validating
        ' Cancelling the event keeps focus in the date box until its text passes validation.
        If Not Common.FormatInputDateWithValidating(sender) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub btnRecommend_Click(sender As Object, e As EventArgs) Handles btnRecommend.Click

        If GridUK.ChosenRowCount = 0 Then
            Message.Information("Для рекомендации не выбраны УК.", Me.Text)
            Exit Sub
        End If

        If tbD_REC_SEND.Text.Length = 0 Then
            Message.Information("Укажите дату рекомендации к передаче.", Me.Text)
            Exit Sub
        End If

        If Message.Question(GridUK.ChosenRowCount.ToString + " УК Клиента Банка будут рекомендованы к передаче ЭСВТ и ЭСКР (4512-У).", "Продолжить выполнение операции?", Me.Text, True) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim recommendDate As String = tbD_REC_SEND.Text
        Dim recommendReason As String = tbPRIM_REC_SEND.Text
        ' The resident is read once before the loop, so every chosen row is sent with the same
        ' resident.
        Dim resident_id As Integer = cmbResidents.SelectedValue
        Dim ps_id As Integer = 0

        btnRecommend.Enabled = False
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Try
            Dim SuccessCount As Integer = 0
            ' A failing row does not stop the loop. For example, if 5 rows are chosen and 1 fails,
            ' the summary reports 4 of 5.
            For Each row As Windows.Forms.DataGridViewRow In GridUK.ChosenRows
                ps_id = row.Cells("PS_ID").FormattedValue
                If RecommendtoTransfer(resident_id, ps_id, recommendDate, recommendReason) Then
                    SuccessCount += 1
                End If
            Next
            Message.Information("Успешно рекомендованы к передаче " + SuccessCount.ToString + " из " + GridUK.ChosenRowCount.ToString + " УК.", "Для формирования электронных сообщений по УК воспользуйтесь соответствующими пунктами меню в разделе ""Передача информации в ЦБ России -> 4512-У"".", Me.Text)
        Catch ex As Exception
            Message.Error("Ошибка при рекомендации УК к отправке.", ex, Me.Text)
        Finally
            ' The Finally block restores the cursor and the button even when an exception is
            ' thrown.
            System.Windows.Forms.Cursor.Current = Cursors.Default
            btnRecommend.Enabled = True
        End Try

    End Sub

    Private Sub AddHandlerKeyDown(ByVal parent As System.Windows.Forms.Control)
        Dim c As System.Windows.Forms.Control
        For Each c In parent.Controls
            ' Buttons are left out so that Enter keeps its normal click behaviour on them.
            If c.TabStop And Not TypeOf c Is Button Then
                AddHandler c.KeyDown, AddressOf Control_KeyDown
            End If
            ' The method recurses so that controls inside containers also get the handler.
            If c.Controls.Count > 0 Then
                AddHandlerKeyDown(c)
            End If
        Next c
    End Sub

    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If Not (TypeOf sender Is System.Windows.Forms.Button) Then
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                ' The note box ends the input sequence, so pressing Enter there wraps focus back
                ' to the group combo.
                If sender.Equals(tbPRIM_REC_SEND) Then
                    cmbGroups.Focus()
                Else
                    ' Focus moves forward to the next tab-stop control, searching nested controls
                    ' and wrapping at the end.
                    Me.SelectNextControl(CType(sender, Control), True, True, True, True)
                End If
            End If
        End If
    End Sub

End Class
