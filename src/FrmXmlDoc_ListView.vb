' Lists the bank's preloaded XML documents in a grid, colouring each row by whether its DATE_MOVE
' cell is empty. From the list the user can load new documents, delete the selected one, or open
' it in a viewer chosen by its ACT, DATE_LOAD and IS_CONTRACT cells. Fill_VBK is the single reload
' path: it runs a stored procedure filtered by the accepted checkbox and replaces the grid's data.
' Every action calls it afterwards so the grid reflects the database. When the form opens with an
' empty list, the load dialog is shown automatically.
Imports BCCAS.Data
Imports BCCAS.Security
Imports BCCAS
Imports System.Data.SqlClient

Public Class FrmXmlDoc_ListView

    ''' <summary>
    ''' The legend and row colouring are set up before the first fill, so colours apply as soon as
    ''' rows appear.
    ''' </summary>
    Private Sub FrmXML_PS_VBK_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim legend As New Dictionary(Of Color, String)

        legend.Add(Color.Black, "Контракт (кредитный договор) принят на обслуживание")
        legend.Add(Color.Green, "Контракт (кредитный договор) не принят на обслуживание")
        gridVBK.Legend = legend

        ' A row with no DATE_MOVE value is green, matching the second legend entry; any non-null
        ' value gives black.
        gridVBK.GetRowColor = Function(index As Integer) As Color
                                  If gridVBK.Rows(index).Cells("DATE_MOVE").Value Is System.DBNull.Value Then
                                      Return Color.Green
                                  Else
                                      Return Color.Black
                                  End If
                              End Function

        cmbPS_STATUS.SelectedIndex = 0

        Fill_VBK()

        ' BeginInvoke defers the dialog until the Load handler has returned, so the form is
        ' already shown behind the modal load dialog; the list is refetched after the dialog
        ' closes.
        If gridVBK.RowCount = 0 Then
            Me.BeginInvoke(New System.Action(Sub()
                                          Using ddd As New FrmXmlDoc_PsLoad
                                              ddd.ShowDialog()
                                          End Using
                                          Fill_VBK()
                                      End Sub))

        End If
    End Sub

    ''' <summary>
    ''' If the query fails, the grid is cleared with an empty table rather than keeping stale rows,
    ''' and then the error is shown.
    ''' </summary>
    Private Sub Fill_VBK()


        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("XML_VBK_SELECT", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Common.gBANK_ID)
            ' This parameter is bound to the checkbox, so toggling cbAccepted changes which rows
            ' the procedure returns.
            .AddWithValue("@PS_ACCEPTED", cbAccepted.Checked)

            .AddWithValue("@PS_TYPE_CHECK", 3)

            .AddWithValue("@PS_STATUS_1216", DBNull.Value)

            'Тип/формат ВБК (181-И) 
            .AddWithValue("@INCLUDE_VBK_181", 1)
        End With
        Dim info As ExecuteQueryInfo = Sql.ExecuteQuery(cmd)
        If info.Status = ExecuteCommandStatus.Успешно Then
            gridVBK.UpdateDataSource(info.DT)
        Else
            gridVBK.UpdateDataSource(New DataTable)
            Message.Error("Не удалось получить список предварительно загруженных ВБК.", info.Error, Me.Text)
        End If
    End Sub

    Private Sub bAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAdd.Click
        Using dlg As New FrmXmlDoc_PsLoad
            dlg.ShowDialog()
            Fill_VBK()
            ' The grid is refilled first, then the row whose XML_VBK_ID equals the last loaded id
            ' is made current. An id of zero or less means nothing was loaded, and the selection
            ' is left as the refill set it.
            If dlg.LastLoadXML_VBK_ID > 0 Then
                gridVBK.SetCurrentRow(New BCCAS.Data.PrimaryKey From {{"XML_VBK_ID", dlg.LastLoadXML_VBK_ID}})
            End If
        End Using
    End Sub

    Private Sub bDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDelete.Click
        If gridVBK.CurrentRow Is Nothing Then Exit Sub

        ' A non-empty DATE_MOVE marks the row as accepted; only then does the confirmation add a
        ' note that the accepted contract is not removed.
        Dim ps_accepted As Boolean = Not IsDBNull(gridVBK.CurrentRow.Cells("DATE_MOVE").Value)
        Dim msg, details As String
        msg = "Вы уверены, что хотите удалить информацию о предварительно загруженной ВБК?"
        If ps_accepted Then
            details = "Контракт (кредитный договор), принятый на обслуживание, удален не будет."
        Else
            details = ""
        End If

        If Message.Question(msg, details, Me.Text, False) = DialogResult.No Then Exit Sub


        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("XML_VBK_DELETE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@XML_VBK_ID", gridVBK.Item("XML_VBK_ID", gridVBK.CurrentRow.Index).Value)

        Dim info As ExecuteInfo = Sql.ExecuteCommand(cmd)
        If info.Status = ExecuteCommandStatus.Успешно Then
            ' A call that runs successfully can still fail logically: any nonzero return value
            ' from the procedure is reported as a failed delete.
            If info.ReturnValue <> 0 Then
                Message.Error("Не удалось удалить информацию о предварительно загруженной ВБК.", "Повторите операцию.", Me.Text)
            End If
        Else
            Message.Error("Не удалось удалить информацию о предварительно загруженной ВБК.", info.Error, Me.Text)
        End If

        ' The refill runs whatever the outcome, so the grid shows the database state after a
        ' failed delete as well.
        Fill_VBK()
        gridVBK.Focus()
    End Sub

    ''' <summary>
    ''' Accept and Delete are enabled only while a row is current, matching the guard at the top of
    ''' both handlers.
    ''' </summary>
    Private Sub gvXML_PS_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridVBK.CurrentCellChanged
        With CType(sender, GridView)
            If .CurrentRow Is Nothing Then
                bAccept.Enabled = False
                bDelete.Enabled = False
            Else
                bAccept.Enabled = True
                bDelete.Enabled = True
            End If
        End With
    End Sub

    Private Sub bAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bAccept.Click
        If gridVBK.CurrentRow Is Nothing Then Exit Sub

        Dim id As Integer = CInt(gridVBK.CurrentRow.Cells("XML_VBK_ID").Value)

        ' A row goes to the UK viewers if ACT is "181-И" or DATE_LOAD is on or after the cutoff.
        ' Otherwise an ACT of "138-И" goes to the Ps viewers, and any other ACT is reported as
        ' unknown. For example, a "138-И" row loaded after the cutoff still opens in a UK viewer,
        ' because the first test wins.
        If Me.gridVBK.CurrentRow.Cells("ACT").Value.ToString = "181-И" Or CDate(Me.gridVBK.CurrentRow.Cells("DATE_LOAD").Value) >= #3/1/2018# Then 'ВБК от 01.03.2018
            ' An IS_CONTRACT value of 1 picks the contract viewer; any other value picks the
            ' credit agreement viewer.
            If Me.gridVBK.CurrentRow.Cells("IS_CONTRACT").Value = 1 Then
                'ВБК контракта
                Using dlg As New FrmXmlDoc_UKContract(id)
                    ' Each viewer is shown only if IsCorrect is true after construction with the
                    ' id; otherwise it is disposed without being shown.
                    If dlg.IsCorrect Then dlg.ShowDialog()
                End Using
            Else
                'ВБК кредитного договора
                Using dlg As New FrmXmlDoc_UKCredit(id)
                    If dlg.IsCorrect Then dlg.ShowDialog()
                End Using
            End If
        ElseIf Me.gridVBK.CurrentRow.Cells("ACT").Value.ToString = "138-И" Then
            If Me.gridVBK.CurrentRow.Cells("IS_CONTRACT").Value = 1 Then
                'ВБК контракта
                Using dlg As New FrmXmlDoc_PsContract(id)
                    If dlg.IsCorrect Then dlg.ShowDialog()
                End Using
            Else
                'ВБК кредитного договора
                Using dlg As New FrmXmlDoc_PsCredit(id)
                    If dlg.IsCorrect Then dlg.ShowDialog()
                End Using
            End If
        Else
            Message.Error("Неизвестный формат ВБК: " & Me.gridVBK.CurrentRow.Cells("ACT").Value.ToString & ".", "")
        End If
        gridVBK.Focus()

        ' The refill after the viewer closes picks up any changes made there, for both colour and
        ' filter.
        Fill_VBK()
    End Sub

    Private Sub gvXML_PS_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridVBK.CellDoubleClick
        ' Header cells have index -1, so double-clicks on row or column headers are ignored and
        ' only a double-click on a data cell acts like pressing Accept.
        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
            bAccept_Click(bAccept, EventArgs.Empty)
        End If
    End Sub

    Private Sub cbAccepted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbAccepted.CheckedChanged
        ' The DataSource check skips refilling while the grid has not yet been bound by Fill_VBK.
        If gridVBK.DataSource IsNot Nothing And cbAccepted.Enabled Then
            Fill_VBK()
        End If
    End Sub

    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub
End Class
