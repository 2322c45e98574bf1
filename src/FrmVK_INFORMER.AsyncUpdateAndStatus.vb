' Runs and reports the server-side analysis of currency-control documents for the current bank,
' and lets the user hide or show individual informer messages. A manual run starts in
' btnRefresh_Click, which shows the last finish time and duration from GetVK_INF_UPDATE_Time.
' After two confirmations, UpdateVK_INFORMER_Async starts the stored procedure asynchronously on
' its own connection. HandleCallback then runs off the UI thread and uses Invoke to pass the
' return code to EndUpdateVK_INFORMER_Async, which reports it and restores the controls. The
' isUpdate flag is true from the start of a run until the callback finishes. MAX_D_DETECTION holds
' the last analysis time as text and is read by GetDiffHours and btnCheckUpdate_Click.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security
Imports System.Data.SqlClient

Partial Public Class FrmVK_INFORMER
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Matches the signature of EndUpdateVK_INFORMER_Async, so HandleCallback can marshal the integer
  ''' return code to the UI thread through Invoke.
  ''' </summary>
  Private Delegate Sub EndUpdateVK_Informer(ByVal RC As Integer)

  ''' <summary>
  ''' Returns the letter that follows CurColumnChar in A–Z, matching only on upper-case letters: "C"
  ''' is found at index 2 and gives "D". "Z" (index 25, which is Count - 1) and any unmatched input
  ''' give "".
  ''' </summary>
  Private Function GetNextColumnChar(ByVal CurColumnChar As String) As String
    Dim AlphaChar As List(Of String) = New List(Of String)(New String() {"A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N", "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"})
    Dim AlphaChar_Cur_Index As Integer = AlphaChar.FindIndex(Function(value As String) value(0) = CurColumnChar)

    If AlphaChar_Cur_Index > -1 AndAlso AlphaChar_Cur_Index < AlphaChar.Count - 1 Then
      GetNextColumnChar = AlphaChar.Item(AlphaChar_Cur_Index + 1)
    Else
      GetNextColumnChar = ""
    End If

  End Function

  ''' <summary>
  ''' Parses MAX_D_DETECTION by fixed positions as dd.MM.yyyy HH:mm, with seconds taken as zero. It
  ''' returns the whole hours elapsed until now, followed by the Russian word for hours in the right
  ''' plural form. An empty MAX_D_DETECTION returns "".
  ''' </summary>
  Private Function GetDiffHours() As String
    If Me.MAX_D_DETECTION.Length > 0 Then
      Dim MAX_D_DETECTION_YEAR, MAX_D_DETECTION_MONTH, MAX_D_DETECTION_DAY, MAX_D_DETECTION_HOUR, MAX_D_DETECTION_MIN As Integer
      Dim DateTime_D_DETECTION As DateTime

      MAX_D_DETECTION_YEAR = CInt(Me.MAX_D_DETECTION.Substring(6, 4))
      MAX_D_DETECTION_MONTH = CInt(Me.MAX_D_DETECTION.Substring(3, 2))
      MAX_D_DETECTION_DAY = CInt(Me.MAX_D_DETECTION.Substring(0, 2))

      MAX_D_DETECTION_HOUR = CInt(Me.MAX_D_DETECTION.Substring(11, 2))
      MAX_D_DETECTION_MIN = CInt(Me.MAX_D_DETECTION.Substring(14, 2))

      DateTime_D_DETECTION = New DateTime(MAX_D_DETECTION_YEAR, MAX_D_DETECTION_MONTH, MAX_D_DETECTION_DAY, MAX_D_DETECTION_HOUR, MAX_D_DETECTION_MIN, 0)

      Dim DiffHour As String = DateDiff(DateInterval.Hour, DateTime_D_DETECTION, Date.Now).ToString()

      ' The last digit of the hour count, converted implicitly to Integer, picks the form: 21 ends
      ' in 1 and gets " час", 23 gets " часа", 25 gets " часов".
      Dim LastSymbolHour As Integer = DiffHour.Substring(DiffHour.Length - 1, 1)
      Dim Hour As String = ""

      Select Case LastSymbolHour
        Case 0, 5, 6, 7, 8, 9
          Hour = " часов" 'часов
        Case 1
          Hour = " час" 'час
        Case 2, 3, 4
          Hour = " часа" 'часа
      End Select

      ' Overrides the last-digit rule for 11–14 within each hundred. For 12 the first Select gives
      ' " часа", and this Select replaces it with " часов"; 112 behaves the same way.
      Select Case CType(DiffHour, Integer) Mod 100
        Case 11, 12, 13, 14
          Hour = " часов" 'часов  
      End Select

      GetDiffHours = DiffHour & Hour
    Else
      GetDiffHours = ""
    End If
  End Function

  ''' <summary>
  ''' Asks the server for the duration of the last analysis, treating the return value as seconds
  ''' and splitting it into minutes and seconds with Russian plural words. The ByRef D_FINISH
  ''' receives the finish time only when a duration exists. A return value of -1, a NULL or a failed
  ''' query leaves D_FINISH unchanged and returns "". Example: 125 gives Min "2" and Sec "5",
  ''' producing "2 минуты 5 секунд".
  ''' </summary>
  Private Function GetVK_INF_UPDATE_Time(ByRef D_FINISH As String) As String
    Dim Command As SqlCommand
    Dim Result As ExecuteQueryInfo
    Dim LastUpdate As String = ""

    Command = Current.Sql.NewSqlCommand("dbo.VK_INFORMER_GET_UPDATE_RESULTS", CommandType.StoredProcedure)
    Command.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
    ' This output parameter is read only after a successful call, where it is formatted into
    ' D_FINISH.
    Command.Parameters.Add("@D_FINISH", SqlDbType.DateTime).Direction = ParameterDirection.Output
    Result = Sql.ExecuteQuery(Command)
    Select Case Result.Status
      Case ExecuteCommandStatus.Success
        If Not IsDBNull(Result.ReturnValue) Then
          Select Case Result.ReturnValue
            Case -1
            Case Else
              Dim Min As String = CInt(Math.Floor((Result.ReturnValue) / 60)).ToString()
              Dim Sec As String = (Result.ReturnValue Mod 60).ToString()
              ' Minutes can exceed 59, so the teen check uses Mod 100: 112 becomes "112 минут",
              ' while 22 falls through to the last-digit rule and becomes "22 минуты".
              Select Case CInt(Min) Mod 100
                Case 11, 12, 13, 14
                  Min += " минут"
                Case Else
                  Select Case CInt(Min.Substring(Min.Length - 1, 1))
                    Case 0, 5, 6, 7, 8, 9
                      Min += " минут" 'минут
                    Case 1
                      Min += " минуту" 'минуту
                    Case 2, 3, 4
                      Min += " минуты" 'минуты
                  End Select
              End Select
              ' Seconds are always 0–59 after Mod 60, so comparing against the strings "11" to
              ' "14" covers every teen case.
              Select Case Sec
                Case "11", "12", "13", "14"
                  Sec += " секунд"
                Case Else
                  Select Case CInt(Sec.Substring(Sec.Length - 1, 1))
                    Case 0, 5, 6, 7, 8, 9
                      Sec += " секунд" 'секунд
                    Case 1
                      Sec += " секунду" 'секунду
                    Case 2, 3, 4
                      Sec += " секунды" 'секунды
                  End Select
              End Select
              D_FINISH = Format(Command.Parameters("@D_FINISH").Value, "dd.MM.yyyy HH:mm")
              LastUpdate = Min + " " + Sec
          End Select
        End If
      ' On failure the caller still receives an empty D_FINISH, so its dialog shows the "not
      ' performed" wording after this error message.
      Case Else
        Message.Error("Произошла ошибка при получении продолжительности последнего анализа документов валютного контроля.", Result.Error, Me.Text)
    End Select
    Return LastUpdate
  End Function


  ''' <summary>
  ''' Any answer other than No to both questions starts the run. The button is disabled and the wait
  ''' picture shown before the start, and both stay that way until EndUpdateVK_INFORMER_Async or an
  ''' error path restores them.
  ''' </summary>
  Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
    Dim D_FINISH As String = ""
    Dim VK_INF_UPDATE_Time As String = Me.GetVK_INF_UPDATE_Time(D_FINISH)

    If Message.Question("Внимание!" & ControlChars.NewLine & ControlChars.NewLine & "Процедура анализа документов валютного контроля выполняется автоматически в соответствии с расписанием, установленным администратором базы данных." & ControlChars.NewLine & ControlChars.NewLine & IIf(D_FINISH.Length > 0, "Последний анализ документов валютного контроля был выполнен " & D_FINISH & " и продолжался " & VK_INF_UPDATE_Time & ".", "Анализ документов валютного контроля для данного банка (филиала банка) не производился."), "Вы уверены, что хотите в ручном режиме запустить процедуру анализа документов валютного контроля?", "Выполнение анализа документов ВК", True) <> DialogResult.No Then
      If Message.Question("Внимание!" & ControlChars.NewLine & ControlChars.NewLine & "Будет выполнена процедура анализа документов валютного контроля для текущего банка (филиала банка). При большом объёме информации в базе данных процесс анализа документов ВК может занять длительное время." & ControlChars.NewLine & ControlChars.NewLine & "До окончания процесса анализа невозможно закрыть форму Информера ВК.", "Выполнить анализ документов ВК?", "Подтверждение выполнения операции", True) <> DialogResult.No Then
        Me.btnRefresh.Enabled = False
        Me.picWait.Visible = True
        Me.UpdateVK_INFORMER_Async()
      End If
    End If
  End Sub

  ''' <summary>
  ''' Builds a separate connection from the current session's server, database and credentials, so
  ''' the long-running call does not occupy the shared one. AsynchronousProcessing is needed for
  ''' BeginExecuteNonQuery in this SqlClient. The connect and command timeouts of 0 mean no limit,
  ''' so a long analysis is not cut off.
  ''' </summary>
  Private Sub UpdateVK_INFORMER_Async()
    Dim ConnStringBuilder As SqlConnectionStringBuilder = New SqlConnectionStringBuilder()

    ConnStringBuilder.AsynchronousProcessing = True
    ConnStringBuilder.UserID = Current.Sql.Parameters.Login
    ConnStringBuilder.Password = Current.Sql.Parameters.Password
    ConnStringBuilder.DataSource = Current.Sql.Parameters.Server
    ConnStringBuilder.InitialCatalog = Current.Sql.Parameters.DataBase
    ConnStringBuilder.ConnectTimeout = 0
    ' Under Windows authentication, integrated security is switched on on top of the login and
    ' password already copied.
    If Current.Sql.AuthMode = AuthenticationMode.Windows Then
      ConnStringBuilder.IntegratedSecurity = True
    End If

    Dim UpdateCmd As SqlCommand = New SqlCommand("dbo.VK_INFORMER_UPDATE", New SqlConnection(ConnStringBuilder.ConnectionString))
    UpdateCmd.CommandType = CommandType.StoredProcedure
    UpdateCmd.CommandTimeout = 0

    UpdateCmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
    ' The procedure's return code arrives in @RC and is read in HandleCallback after the call
    ' ends.
    UpdateCmd.Parameters.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.ReturnValue

    Try
      UpdateCmd.Connection.Open()

      isUpdate = True
      Dim callBack As AsyncCallback = New AsyncCallback(AddressOf HandleCallback)
      ' The command is passed as the async state so the callback can end the call and close its
      ' connection; this method returns at once and leaves the form responsive.
      UpdateCmd.BeginExecuteNonQuery(callBack, UpdateCmd)
    Catch ex As Exception
      Message.Error("Произошла ошибка при выполнении анализа документов валютного контроля.", ex, Me.Text)
      Me.isUpdate = False
      Me.picWait.Visible = False
      Me.btnRefresh.Enabled = True
    End Try
  End Sub

  ''' <summary>
  ''' EndExecuteNonQuery rethrows any server error raised during the run. UI work goes through
  ''' Invoke because this code is not on the form's thread, and since Invoke waits, the Finally
  ''' block runs only after the UI handler returns. The Finally clears isUpdate and closes the
  ''' connection on both the success and error paths.
  ''' </summary>
  Private Sub HandleCallback(result As IAsyncResult)
    Dim UpdateCmd As SqlCommand = Nothing

    Try
      UpdateCmd = CType(result.AsyncState, SqlCommand)
      UpdateCmd.EndExecuteNonQuery(result)
      Me.Invoke(New EndUpdateVK_Informer(AddressOf EndUpdateVK_INFORMER_Async), CType(UpdateCmd.Parameters("@RC").Value, Integer))
    Catch ex As Exception
      Me.Invoke(New System.Action(Sub()
                             Message.Error("Ошибка при выполнении анализа документов валютного контроля.", ex, "Анализ документов ВК")
                             Me.picWait.Visible = False
                             Me.btnRefresh.Enabled = True
                           End Sub))
    Finally
      Me.isUpdate = False
      If UpdateCmd.Connection.State = ConnectionState.Open Then UpdateCmd.Connection.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Code 0 reloads the main grid, 50 means an analysis is already running, and 10 means the
  ''' analysis failed. Any other code shows nothing, but the controls are restored in every case.
  ''' </summary>
  Private Sub EndUpdateVK_INFORMER_Async(ByVal RC As Integer)

    Select Case RC
      Case 0
        Message.Information("Анализ документов валютного контроля выполнен.", Me.Text)
        Me.FillVK_INFORMER_MAIN()
      Case 50
        Message.Information("В данный момент выполняется анализ документов валютного контроля.", "Воспользуйтесь кнопкой обновления результатов анализа документов ВК.", Me.Text)
      Case 10
        Message.Information("Анализ документов валютного контроля не выполнен из-за ошибки.", Me.Text)
    End Select

    Me.picWait.Visible = False
    Me.btnRefresh.Enabled = True

  End Sub

  ''' <summary>
  ''' Keeps MAX_D_DETECTION from before the reload so it can tell whether the reload brought a newer
  ''' analysis time. Unlike the manual run, only an explicit Yes proceeds here.
  ''' </summary>
  Private Sub btnCheckUpdate_Click(sender As Object, e As EventArgs) Handles btnCheckUpdate.Click
    Dim LastHourUpdate As String = Me.MAX_D_DETECTION

    If Message.Question("Внимание!" & ControlChars.NewLine & ControlChars.NewLine & "Данная операция не запускает процесс анализа документов валютного контроля, а только обновляет результаты анализа документов валютного контроля в случае, если с момента времени, указанного на форме («Дата и время выполнения анализа»), на сервере была выполнена хранимая процедура анализа документов валютного контроля.", "Выполнить обновление результатов анализа документов ВК?", "Обновление результатов анализа документов ВК", True) = DialogResult.Yes Then
      Me.FillVK_INFORMER_MAIN()

      If Me.MAX_D_DETECTION.Length = 0 Then
        Message.Information("По данной информационной области не производился анализ документов валютного контроля.", "Обновление результатов анализа документов ВК")
      ElseIf Me.MAX_D_DETECTION = LastHourUpdate Then
        Message.Information("Последний анализ документов валютного контроля был выполнен " + Me.MAX_D_DETECTION + ".", "В случае внесения Вами изменений в документы валютного контроля для исключения их отображения в списках формы следует либо дождаться автоматического запуска процедуры анализа документов ВК, выполняемого по расписанию, либо запустить процедуру анализа документов ВК вручную с помощью кнопки ""Выполнить анализ документов ВК""." & ControlChars.NewLine + ControlChars.NewLine + "Для уточнения периодичности автоматического запуска процедуры анализа документов валютного контроля обратитесь к администратору базы данных.", "Обновление результатов анализа документов ВК")
      Else
        Message.Information("Информация обновлена.", "Обновление результатов анализа документов ВК")
      End If
    End If
  End Sub

  ''' <summary>
  ''' The menu text offers the opposite of the current row's STATUS: a row marked True offers
  ''' showing the message again.
  ''' </summary>
  Private Sub cntMnuVK_Informer_Opening(sender As Object, e As ComponentModel.CancelEventArgs) Handles cntMnuVK_Informer.Opening
    If Me.gridVK_INFORM.CurrentRow IsNot Nothing Then
      If Me.gridVK_INFORM.CurrentRow.Cells.Item("STATUS").FormattedValue = True Then
        Me.MnuSetStatus.Text = "Отображать информационное сообщение"
      Else
        Me.MnuSetStatus.Text = "Не отображать информационное сообщение"
      End If
    End If
  End Sub

  Private Sub MnuSetStatus_Click(sender As Object, e As EventArgs) Handles MnuSetStatus.Click
    If Me.gridVK_INFORM.CurrentRow IsNot Nothing Then
      ' Passes the negated STATUS, so each click toggles the flag of the selected message.
      Me.SetStatus(Me.gridVK_INFORM.CurrentRow.Cells.Item("INF_ID").FormattedValue, Not (Me.gridVK_INFORM.CurrentRow.Cells.Item("STATUS").FormattedValue))
    End If
  End Sub

  ''' <summary>
  ''' Sends the new flag together with the bank and user. A status of 0 means the command ran:
  ''' return value 0 reloads the grids, 5 means an analysis is in progress, and anything else shows
  ''' a warning.
  ''' </summary>
  Private Sub SetStatus(ByVal INF_ID As Integer, ByVal [STATUS] As Boolean)

    Dim ExecuteCmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.VK_INFORMER_SET_STATUS", CommandType.StoredProcedure)
    Dim res As ExecuteInfo

    ExecuteCmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
    ExecuteCmd.Parameters.AddWithValue("@INF_ID", INF_ID)
    ExecuteCmd.Parameters.AddWithValue("@STATUS", [STATUS])
    ExecuteCmd.Parameters.AddWithValue("@UID", Current.User.UID)


    res = Sql.ExecuteCommand(ExecuteCmd)
    Select Case res.Status
      Case 0
        Select Case res.ReturnValue
          Case 0
            Me.FillVK_INFORMER_MAIN()
          Case 5
            Message.Warning("В данный момент происходит анализ документов валютного контроля.", "Повторите попытку через некоторое время.", Me.Text)
          Case Else
            Message.Warning("Произошла ошибка при установке признака информационного сообщения.", Me.Text)
        End Select

      Case Else
        Message.Error("Произошла ошибка при установке признака информационного сообщения.", res.Error, Me.Text)
    End Select
  End Sub

  ''' <summary>
  ''' Rebuilds the detail grid's filter from the selected main row's document type, message type and
  ''' description. Single quotes in the description are doubled so the filter expression stays
  ''' valid. When the box is checked, only rows whose STATUS is NULL or FALSE are kept and the
  ''' STATUS column is hidden.
  ''' </summary>
  Private Sub chkStatus_CheckedChanged(sender As Object, e As EventArgs) Handles chkStatus.CheckedChanged
    If Me.gridVK_INFORM_MAIN.DataSource IsNot Nothing Then
      If Me.gridVK_INFORM_MAIN.CurrentRow Is Nothing Then
        ' With no main row selected, a fixed filter of zero values is applied and the error-name
        ' label is cleared.
        Me.gridVK_INFORM.SetFilter("DOC_TYPE='0' AND MSG_TYPE = 0 AND DESCRIPTION = '0'")
        Me.lbErr_Name.Text = ""
      Else
        Me.gridVK_INFORM.SetFilter("DOC_TYPE='" & Me.gridVK_INFORM_MAIN.CurrentRow.Cells.Item("MAIN_DOC_TYPE").FormattedValue & "' AND MSG_TYPE = " & Me.gridVK_INFORM_MAIN.CurrentRow.Cells.Item("MAIN_MSG_TYPE").FormattedValue & " AND DESCRIPTION = '" & Convert.ToString(Me.gridVK_INFORM_MAIN.CurrentRow.Cells.Item("MAIN_DESCRIPTION").FormattedValue).Replace("'", "''") & "'" & IIf(Me.chkStatus.Checked, " AND (STATUS IS NULL OR STATUS = 'FALSE')", ""))
      End If

      If Me.chkStatus.Checked Then
        Me.gridVK_INFORM.Columns.Item("STATUS").Visible = False
      Else
        Me.gridVK_INFORM.Columns.Item("STATUS").Visible = True
      End If
    End If
  End Sub

End Class
