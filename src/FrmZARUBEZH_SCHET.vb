' Shows the current resident's accounts opened outside the Russian Federation, for the current
' bank, in a grid, and lets the user add, edit and delete them. ReadZARUBEZH_SCHET is the single
' refresh point. Load calls it, and so does every add, edit, delete or double-click once its
' dialog or query finishes. It also decides whether Edit and Delete are enabled. Add and edit open
' the FrmZARUBEZH_SCHETD card modally. Delete asks for confirmation and then runs a stored
' procedure whose return code is turned into a message.
Imports System.Data.SqlClient

Imports BCCAS
Imports BCCAS.Data

Public Class FrmZARUBEZH_SCHET

#Region "Данные формы"

    ''' <summary>
    ''' Only the Add button's right is checked here, once, because the Edit and Delete states depend
    ''' on the grid contents and are set by ReadZARUBEZH_SCHET.
    ''' </summary>
    Private Sub FrmZARUBEZH_SCHET_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Доступ к редактированию
        btnAdd.Enabled = MDI.IsAccess(MDI.MDIForm.Scheta, BCCAS.Security.User.Access.Edit)

        'Выбор данных
        ReadZARUBEZH_SCHET()

    End Sub

    'Выбор списка счетов (Клиент банка)
    Public Sub ReadZARUBEZH_SCHET()
        Dim Cmd As SqlDataAdapter
        Dim dt As DataTable
        Try

            dt = New DataTable

            ' Bank and resident values are passed to the EXECUTE text as named SqlParameters
            ' rather than being concatenated into it.
            Cmd = New SqlDataAdapter("EXECUTE ZARUBEZH_SCHET_SELECT " & _
                                     " @BANK_ID      = @BANK_ID," & _
                                     " @RESIDENT_ID  = @RESIDENT_ID", gConString)
            Cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            Cmd.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
            Cmd.SelectCommand.CommandTimeout = gCommandTimeout
            Cmd.Fill(dt)

            gridZARUBEZH_SCHET.UpdateDataSource(dt)

            ' Edit needs only a current row, while Delete also needs the delete right. An empty
            ' result disables both.
            If gridZARUBEZH_SCHET.CurrentRow IsNot Nothing Then
                btnDelete.Enabled = MDI.IsAccess(MDI.MDIForm.Scheta, BCCAS.Security.User.Access.Delete)
                btnEdit.Enabled = True
            Else
                btnDelete.Enabled = False
                btnEdit.Enabled = False
            End If

        Catch ex As Exception
            ' If the query fails, UpdateDataSource is never reached, so the grid and buttons keep
            ' their previous state.
            Common.MsgError("Ошибка при чтении счетов Клиента Банка, открытых за пределами РФ." & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            ' The shared connection is closed whether the read succeeded or failed.
            gConString.Close()
        End Try
    End Sub

    'Удаление счета из таблицы ZARUBEZH_SCHET
    Private Sub ZARUBEZH_SCHET_DELETE(pSCHET_ID As Integer)
        Dim Cmd As SqlCommand
        Dim Result As BCCAS.Security.ExecuteInfo

        ' Deletion goes through Current.Sql, Current.Bank.ID and Current.User.UID, not through
        ' gConString and gBANK_ID as the read does.
        Cmd = Current.Sql.NewSqlCommand("dbo.ZARUBEZH_SCHET_DELETE", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        Cmd.Parameters.AddWithValue("@RESIDENT_ID", MDI.CurrentID.RESIDENT_ID)
        Cmd.Parameters.AddWithValue("@SCHET_ID", pSCHET_ID)
        Cmd.Parameters.AddWithValue("@UID", Current.User.UID)

        Result = BCCAS.Security.Sql.ExecuteCommand(Cmd)
        If Result.Status <> BCCAS.Security.ExecuteCommandStatus.NoError Then
            Message.Error("Ошибка удаления сведений о счете.", Result.Error, Me.Text)
        Else
            ' Only the listed codes produce a message. For example, 310 means payments still
            ' reference the account. A return of 0, or any other unlisted value, passes silently
            ' and the caller's refresh shows the result.
            Select Case Result.ReturnValue
                Case 1 'счет не найден
                    Message.Warning("Невозможно удалить счёт. Счёт не найден.", Me.Text)
                Case 2 'нет разрешения на корректировку
                    Message.Warning("Невозможно удалить счёт. Информация закрыта для редактирования.", Me.Text)
                Case 10 'некорректные входные параметры
                    Message.Warning("Невозможно удалить счёт. Счёт был удален или закрыт для редактирования. Обновите информацию.", Me.Text)
                Case 100 'ошибка при регистрации события
                    Message.Error("Невозможно удалить счёт. Ошибка при регистрации события.", Me.Text)
                Case 310 'имеются ссылки на удаляемую запись со стороны платежей
                    Message.Warning("Невозможно удалить счёт. Существуют платежи, ссылающиеся на данный счёт.", Me.Text)
            End Select
        End If
    End Sub

    'Добавить новый счет
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        'создание формы карточки
        Using frm As New FrmZARUBEZH_SCHETD(Action.Insert, MDI.CurrentID.RESIDENT_ID, 0)
            ' Account id 0 is passed for a new card. The list is re-read after the dialog closes,
            ' whether or not anything was saved.
            frm.ShowDialog()
        End Using

        'обновление данных
        ReadZARUBEZH_SCHET()

    End Sub

    'Изменить выделенный счет
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If gridZARUBEZH_SCHET.CurrentRow IsNot Nothing Then

            'создание формы карточки
            Using frm As New FrmZARUBEZH_SCHETD(Action.Edit, MDI.CurrentID.RESIDENT_ID, CInt(gridZARUBEZH_SCHET.CurrentRow.Cells("SCHET_ID").Value))
                ' When the card reports it cannot be shown, no dialog opens, but the list is still
                ' refreshed.
                If frm.CanShow Then
                    frm.ShowDialog()
                End If
            End Using

            'обновление данных
            ReadZARUBEZH_SCHET()
        End If
    End Sub

    'Удалить выделенный счет
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If gridZARUBEZH_SCHET.CurrentRow IsNot Nothing Then

            'подтверждение действия
            Dim txt As String = "Вы уверены, что хотите удалить счет Клиента Банка?"
            ' A non-null ES_YEAR marks an account with tax-service request history, so that
            ' warning and a blank line are put before the question.
            If Not IsDBNull(gridZARUBEZH_SCHET.CurrentRow.Cells("ES_YEAR").Value) Then
                txt = "По данному счёту есть информация о формировании запросов в ФНС России." & vbCrLf + vbCrLf + txt
            End If
            ' The refresh below runs even when the user answers No.
            If Message.Question(txt, Me.Text, True) = DialogResult.Yes Then

                'удаление счета в базе данных
                ZARUBEZH_SCHET_DELETE(CInt(gridZARUBEZH_SCHET.CurrentRow.Cells("SCHET_ID").Value))
            End If

            'обновление данных
            ReadZARUBEZH_SCHET()
        End If
    End Sub

    'Выбор счета двойным нажатием на строку счета
    Private Sub gridZARUBEZH_SCHET_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridZARUBEZH_SCHET.CellDoubleClick

        ' The row comes from CurrentRow, not from the clicked cell's index, and SCHET_ID is read
        ' through FormattedValue, which CInt then converts.
        If gridZARUBEZH_SCHET.CurrentRow IsNot Nothing Then

            'создание формы карточки
            Using frm As New FrmZARUBEZH_SCHETD(Action.Edit, MDI.CurrentID.RESIDENT_ID, CInt(gridZARUBEZH_SCHET.CurrentRow.Cells("SCHET_ID").FormattedValue))
                If frm.CanShow Then
                    frm.ShowDialog()
                End If
            End Using

            'обновление данных
            ReadZARUBEZH_SCHET()
        End If

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

End Class
