' Moves focus through the directory path text boxes on Enter, and stores directory settings in the
' TUNER_PATH table for every branch the user can work with. TunerPathExist asks the server,
' through TUNER_PATH_EXIST, whether settings exist for the current user. FillTabTunerPaths passes
' each global path value, one name at a time, to FillTabTunerPath. FillTabTunerPath calls
' TUNER_PATH_SAVE_ALL_BANKS once per setting and reports the RC code it returns. The save button
' asks for confirmation, validates with CheckPathWorkDir and then calls SavePathWorkDir. Every
' database call shares gConString, closes it in Finally and reports errors through MsgError
' instead of throwing.
Imports System.Data.SqlClient

Partial Public Class FrmTunerDir
    Inherits System.Windows.Forms.Form

#Region "События формы"

    Private Sub tbPathToECK4512U_KVIT_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToECK4512U_KVIT.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marks Enter as consumed by this handler before focus is moved.
            e.Handled = True
            ' A fixed jump rather than SelectNextControl: Enter here always lands on
            ' tbPathToESC4512U, so reordering the form's tab order does not change this step.
            tbPathToESC4512U.Focus()
        End If
    End Sub
    Private Sub tbPathToESPD4498U_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToESPD4498U.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' SelectNextControl(sender, forward, tab stops only, nested, wrap) moves to the next
            ' tab stop after this box and wraps to the first one after the last. The Enter route
            ' therefore follows the controls' TabIndex values, and the identical handlers below
            ' behave the same way.
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToARJ4498U_ES_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToARJ4498U_ES.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToARJ4498U_ESPD_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToARJ4498U_ESPD.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToES4498U_IZV_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToES4498U_IZV.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToARJ_ES4498U_IZV_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToARJ_ES4498U_IZV.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToARJ_VBK4498U_IZV_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToARJ_VBK4498U_IZV.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToARJ_ESPD4498U_IZV_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToARJ_ESPD4498U_IZV.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Sends focus to tbPathToES4498U instead of the next tab stop, so Enter in this box
            ' leaves the tab order.
            tbPathToES4498U.Focus()
        End If
    End Sub
    Private Sub tbPathToVBKRequest_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPathToVBKRequest.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToVBKRequest_KA_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPathToVBKRequest_KA.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToVBKRequest_ARJ_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPathToVBKRequest_ARJ.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToES172U_KVIT_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToES172U_KVIT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Like the other KVIT boxes, Enter here jumps to a fixed box, tbPathToES172U, not to
            ' the next tab stop.
            tbPathToES172U.Focus()
        End If
    End Sub
    Private Sub tbPathToES172U_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToES172U.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToES172U_KA_Secret_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToES172U_KA_Secret.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToES172U_ARJ_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToES172U_ARJ.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToES172U_UVED_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToES172U_UVED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToZAPROS788P_DT_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToZAPROS788P_DT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToZAPROS788P_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToZAPROS788P.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToZAPROS788P_KA_Secret_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToZAPROS788P_KA_Secret.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToZAPROS788P_ARJ_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToZAPROS788P_ARJ.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToZAPROS788P_UVED_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToZAPROS788P_UVED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToES788P_KVIT_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToES788P_KVIT.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the 788P receipt box jumps to tbPathToZAPROS788P whatever the tab order is.
            tbPathToZAPROS788P.Focus()
        End If
    End Sub
    Private Sub tbPathToES788P_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToES788P.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToES788P_KA_Secret_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToES788P_KA_Secret.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToES788P_ARJ_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToES788P_ARJ.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToES788P_UVED_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) _
    Handles tbPathToES788P_UVED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub
#End Region

#Region "Сохранение настроечной информации по каталогам для всех филиалов"
    ''' <summary>
    ''' ПРОВЕРКА НАЛИЧИЯ НАСТРОЕЧНОЙ ИНФОРМАЦИИ ПО КАТАЛОГАМ ДЛЯ ФИЛИАЛОВ
    ''' l  pathExist  -  Результат наличия (True - Да) настроечной информации по каталогам для филиалов
    ''' </summary>
    Public Function TunerPathExist() As Boolean
        Dim da As New SqlClient.SqlDataAdapter()
        Dim ds As New DataSet
        Dim pathExist As Boolean = False
        ' UID is concatenated into the EXECUTE text and @RC is passed as a literal 0. The answer
        ' is read from the RC column of the first row of the first result set the procedure
        ' returns.
        Try
            ' Выполняем процедуру 
            da = New SqlClient.SqlDataAdapter("EXECUTE TUNER_PATH_EXIST " & _
                                      "  @UID           =  " & BCCAS.Current.User.UID.ToString & _
                                      ",    @RC            = 0", gConString)
            da.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            da.Fill(ds)
            ' Convert.ToBoolean turns any nonzero RC into True and 0 into False. A missing table
            ' or row, or a DBNull RC, throws and ends in the Catch, and the function then returns
            ' False.
            pathExist = Convert.ToBoolean(ds.Tables(0).Rows(0)("RC"))
        Catch ex As Exception
            ' The error is shown and not rethrown, so a caller gets False both for a failed read
            ' and for settings that do not exist.
            MsgError("Ошибка чтения информации из таблицы TUNER_PATH." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        Finally
            ' gConString is the shared connection handed to the adapter. Fill opens and closes it
            ' itself when it starts closed, and this Close leaves it closed in every case before
            ' the next query uses it.
            gConString.Close()
        End Try
        Return pathExist
    End Function
    ''' <summary>
    ''' ПОДСТАНОВКА В ЗАКЛАДКУ ФОРМЫ НАСТРОЕЧНОЙ ИНФОРМАЦИИ ДЛЯ ФИЛИАЛОВ
    ''' НЕОБХОДИМОСТЬ ДЛЯ УСКОРЕНИЯ РАБОТЫ ИЗ ЗА ВЫПОЛНЕНИЯ НА СЕРВЕРЕ ПРОЦЕДУРЫ TUNER_PATH_EXIST
    ''' ОДИН РАЗ ПРИ ЗАПУСКЕ
    ''' </summary>
    Public Sub FillTabTunerPaths()

        ' Each call stores one setting under the key in its first argument, using the current
        ' value of the matching global, so the globals must already hold the values to save. The
        ' calls are independent, with one server round trip each, and a failing call shows its own
        ' message while the rest still run. A new path setting needs its own line here.
        FillTabTunerPath("PathProtokol", gPathProtokol)
        FillTabTunerPath("PathF665", gPathF665)
        FillTabTunerPath("PathF664", gPathF664)
        FillTabTunerPath("PathF402", gPathF402)
        FillTabTunerPath("PathCentralBank", gPathCentralBank)
        FillTabTunerPath("PathTemp", gPathTemp)
        FillTabTunerPath("PathQuery", gPathQuery)
        FillTabTunerPath("PathToSELNEZO", gPathToSELNEZO)
        FillTabTunerPath("PathFromSELNEZO", gPathFromSELNEZO)
        FillTabTunerPath("PathTemplate", gPathTemplate)
        FillTabTunerPath("PathLetters", gPathLetters)

        FillTabTunerPath("PathToESC4512U", gPathToESC4512U)
        FillTabTunerPath("PathToECC4512U", gPathToECC4512U)
        FillTabTunerPath("PathToESC4512U_KA_Secret", gPathToESC4512U_KA_Secret)
        FillTabTunerPath("PathToECC4512U_KA_Secret", gPathToECC4512U_KA_Secret)
        FillTabTunerPath("PathToESC4512U_ARJ", gPathToESC4512U_ARJ)
        FillTabTunerPath("PathToECC4512U_ARJ", gPathToECC4512U_ARJ)
        FillTabTunerPath("PathToESC4512U_UVED", gPathToESC4512U_UVED)
        FillTabTunerPath("PathToECC4512U_UVED", gPathToECC4512U_UVED)
        FillTabTunerPath("PathToESC4512U_KVIT", gPathToESC4512U_KVIT)
        FillTabTunerPath("PathToECC4512U_KVIT", gPathToECC4512U_KVIT)

        FillTabTunerPath("PathToESK4512U", gPathToESK4512U)
        FillTabTunerPath("PathToECK4512U", gPathToECK4512U)
        FillTabTunerPath("PathToESK4512U_KA_Secret", gPathToESK4512U_KA_Secret)
        FillTabTunerPath("PathToECK4512U_KA_Secret", gPathToECK4512U_KA_Secret)
        FillTabTunerPath("PathToESK4512U_ARJ", gPathToESK4512U_ARJ)
        FillTabTunerPath("PathToECK4512U_ARJ", gPathToECK4512U_ARJ)
        FillTabTunerPath("PathToESK4512U_UVED", gPathToESK4512U_UVED)
        FillTabTunerPath("PathToECK4512U_UVED", gPathToECK4512U_UVED)
        FillTabTunerPath("PathToESK4512U_KVIT", gPathToESK4512U_KVIT)
        FillTabTunerPath("PathToECK4512U_KVIT", gPathToECK4512U_KVIT)

        FillTabTunerPath("PathFromFTS_1459PP_ARJ_EM", gPathFromFTS_1459PP_ARJ_EM)
        FillTabTunerPath("PathFromFTS_1459PP_EM", gPathFromFTS_1459PP_EM)
        FillTabTunerPath("PathToFTS_1459PP_KVIT", gPathToFTS_1459PP_KVIT)
        FillTabTunerPath("PathToFTS_1459PP_KVIT_Secret", gPathToFTS_1459PP_KVIT_Secret)
        FillTabTunerPath("PathToFTS_1459PP_ARJ_KVIT", gPathToFTS_1459PP_ARJ_KVIT)

        FillTabTunerPath("PathFromFTS_1459PP_UVED", gPathFromFTS_1459PP_UVED)

        FillTabTunerPath("PathToES4498U", gPathToES4498U)
        FillTabTunerPath("PathToVBK4498U", gPathToVBK4498U)
        FillTabTunerPath("PathToESPD4498U", gPathToESPD4498U)
        FillTabTunerPath("PathToARJ4498U_VBK", gPathToARJ4498U_VBK)
        FillTabTunerPath("PathToARJ4498U_ES", gPathToARJ4498U_ES)
        FillTabTunerPath("PathToARJ4498U_ESPD", gPathToARJ4498U_ESPD)

        FillTabTunerPath("PathToES4498U_IZV", gPathToES4498U_IZV)
        FillTabTunerPath("PathToARJ_ES4498U_IZV", gPathToARJ_ES4498U_IZV)
        FillTabTunerPath("PathToARJ_VBK4498U_IZV", gPathToARJ_VBK4498U_IZV)
        FillTabTunerPath("PathToARJ_ESPD4498U_IZV", gPathToARJ_ESPD4498U_IZV)

        FillTabTunerPath("PathToFNS211PR", gPathToFNS211PR)
        FillTabTunerPath("PathToFNS211PR_KA_Secret", gPathToFNS211PR_KA_Secret)
        FillTabTunerPath("PathToFNS211PR_ARJ", gPathToFNS211PR_ARJ)
        FillTabTunerPath("PathFromFNS211PR", gPathFromFNS211PR)
        FillTabTunerPath("PathToVBKRequest", gPathToVBKRequest)
        FillTabTunerPath("PathToVBKRequest_KA", gPathToVBKRequest_KA)
        FillTabTunerPath("PathToVBKRequest_ARJ", gPathToVBKRequest_ARJ)

    End Sub
    ''' <summary>
    ''' Saves one named path for all the user's branches and reports the RC code. It never throws:
    ''' every failure becomes a MsgError that names the setting.
    ''' </summary>
    Public Sub FillTabTunerPath(ByVal sP_NAME As String, _
                                ByVal sP_VALUE As String)
        Dim da As New SqlClient.SqlDataAdapter()
        Dim ds As New DataSet
        Try
            ' Выполняем процедуру 
            da = New SqlClient.SqlDataAdapter("EXECUTE TUNER_PATH_SAVE_ALL_BANKS " & _
                                      "  @UID     =  " & BCCAS.Current.User.UID.ToString & _
                                      ",    @NAME    = @P_NAME" & _
                                      ",    @PATH    = @P_VALUE" & _
                                      ",    @RC" & vbTab & "   = 0", gConString)
            ' Name and value go as SQL parameters, not as text. If(..., String.Empty) turns
            ' Nothing into an empty string because SqlClient does not send a parameter whose value
            ' is Nothing, and the procedure would then be called without it. Example: an unset
            ' global is saved as @PATH = ''.
            da.SelectCommand.Parameters.AddWithValue("@P_NAME", If(sP_NAME, String.Empty))
            da.SelectCommand.Parameters.AddWithValue("@P_VALUE", If(sP_VALUE, String.Empty))
            da.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            da.Fill(ds)
            ' RC 0 means the setting was saved and shows nothing. RC 10 reports an update failure
            ' and RC 20 an insert failure for this name. Any other value passes through the Select
            ' with no message.
            Select Case Convert.ToInt32(ds.Tables(0).Rows(0)("RC"))
                Case 0
                Case 10
                    MsgError("Ошибка при изменении значения настроечного параметра:" & sP_NAME, "Сохранение параметра в таблице TUNER_PATH.")
                Case 20
                    MsgError("Ошибка при добавлении значения настроечного параметра: " & sP_NAME, "Сохранение параметра в таблице TUNER_PATH.")
            End Select
        Catch ex As Exception
            ' Only the setting name is shown here; the exception text is not included, unlike in
            ' TunerPathExist.
            MsgError("Ошибка при при изменении значения настроечного параметра: " & sP_NAME, "Сохранение параметра в таблице TUNER_PATH.")
        Finally
            ' The shared connection is closed after every save, so each following call from
            ' FillTabTunerPaths starts from a closed connection.
            gConString.Close()
        End Try
    End Sub
    Private Sub btnSavePathDirAllBanks_Click(sender As Object, e As EventArgs) Handles btnSavePathDirAllBanks.Click

        ' Only No stops here; any other answer goes on, so the question comes before both
        ' validation and saving.
        If BCCAS.Message.Question("Вы уверены, что хотите сохранить информацию о рабочих каталогах для всех филиалов, с которыми можете работать?", "", True) = DialogResult.No Then
            Exit Sub
        End If

        ' CheckPathWorkDir must return True before anything is written; on False the handler
        ' returns without saving.
        If Not CheckPathWorkDir() Then
            Exit Sub
        End If

        ' The True argument is passed to SavePathWorkDir from this all-branches button, after
        ' confirmation and validation have both passed.
        SavePathWorkDir(True)

    End Sub
#End Region

End Class
