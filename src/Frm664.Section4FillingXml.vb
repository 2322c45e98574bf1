' Runs the calculation stored procedures for sections II–VI of form 0409664 and turns each
' procedure's scalar return code into a Boolean result plus an error message box. Builds the XML
' export of the report through another stored procedure and writes it to disk. Keeps the TU code
' and TU name combo boxes in step, builds a default XML file name, and enables or disables
' controls for month, decade or period mode. The Fill functions are Shared and work only through
' the globals gConString, gCommandTimeout and Current.User, so callers can run them without a form
' instance; each one opens that connection and closes it again in its Finally.
Imports System.Data.SqlClient
Imports BCCAS

Partial Public Class Frm664
    Inherits System.Windows.Forms.Form


    Public Shared Function FillF664_4_R2( _
                   ByVal gBANK_ID As String, _
                   ByVal myYear As String, _
                   ByVal myMonth As String, _
                   ByVal FixDate As String, _
                   ByVal N_DEC As String, _
                   Optional ByVal StatusBarPanel1 As System.Windows.Forms.StatusBarPanel = Nothing) As Boolean

        Dim myDataSet As New DataSet
        Dim myCommand As New SqlClient.SqlCommand

        Dim myReturnN As Integer
        Dim myTitle As String = "Отчёт по форме 0409664"

        ' The function result starts as success, and only the failure branches below overwrite it,
        ' so every path that does not set False reports success.
        FillF664_4_R2 = True

        If StatusBarPanel1 IsNot Nothing Then
            StatusBarPanel1.Text = "... Ждите. Выполняется расчет II раздела формы 0409664 ..."
        End If

        Try

            ' gConString is assigned as the command's connection object, not as a connection
            ' string. It is shared across calls, so it must be closed again (see Finally) before
            ' the next Fill function opens it.
            myCommand.Connection = gConString
            ' The batch text is chosen per call. A blank or whitespace-only FixDate writes the
            ' literal "@DATE_FIX = NULL", otherwise "@DATE_FIX = @DATE_FIX". A non-blank N_DEC
            ' writes "@N_DEC = @N_DEC", otherwise NULL. For example, FixDate "" with N_DEC "2"
            ' yields "@DATE_FIX = NULL, @N_DEC = @N_DEC". @RC is always sent as the literal 0.
            myCommand.CommandText = " EXECUTE F664_4_CALC_R2 " & _
                 " @BANK_ID = @BANK_ID," & _
                 " @UID     = @UID," & _
                 " @YEAR    = @YEAR," & _
                 " @MONTH   = @MONTH," & _
                 " @DATE_FIX = " & _
                 IIf(Not (FixDate.Trim.Length <> 0), "NULL", "@DATE_FIX") & "," & _
                 " @N_DEC    = " & _
                 IIf((N_DEC.Trim.Length > 0), "@N_DEC", "NULL") & "," & _
                 " @RC      = 0"
            myCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            myCommand.Parameters.AddWithValue("@UID", Current.User.UID)
            myCommand.Parameters.AddWithValue("@YEAR", myYear.Trim)
            myCommand.Parameters.AddWithValue("@MONTH", myMonth.Trim)
            ' Both @DATE_FIX and @N_DEC are always added, even when the text above passes NULL
            ' instead. In that case the parameter is declared but not referenced by the batch.
            myCommand.Parameters.AddWithValue("@DATE_FIX", FixDate.Trim)
            myCommand.Parameters.AddWithValue("@N_DEC", N_DEC.Trim)

            myCommand.CommandTimeout = gCommandTimeout

            myCommand.Connection.Open()

            myReturnN = -999
            ' ExecuteScalar returns Nothing when the procedure yields no result row, and If then
            ' substitutes -999. The Object result is converted to Integer on assignment, so a
            ' non-numeric or DBNull first column would raise an exception that reaches the Catch
            ' block.
            myReturnN = If(myCommand.ExecuteScalar(), -999)

            Select Case myReturnN
                ' 0 is the success code; nothing is done and the result stays True.
                Case 0

                Case 10
                    MsgError("Ошибка удаления информации из таблицы F664_3_R2.", _
                     myTitle)
                    FillF664_4_R2 = False

                Case 20
                    MsgError("Ошибка добавления строки в таблицу F664_3_R2.", myTitle)
                    FillF664_4_R2 = False

                Case 30
                    MsgError("Ошибка добавления строки в таблицу F664_3_R2_FIX.", _
                                     myTitle)
                    FillF664_4_R2 = False

                Case 40
                    MsgError("Ошибка удаления информации из таблицы F664_3_R2_FIX.", _
                                     myTitle)
                    FillF664_4_R2 = False


                ' -999 can only come from the substitution above, meaning the procedure produced
                ' no result set.
                Case -999
                    MsgError("Процедура F664_4_CALC_R2 не вернула код возврата.", myTitle)
                    FillF664_4_R2 = False

            End Select

        Catch ex As Exception
            ' ex.ToString() puts the exception type, message and stack trace into the message box.
            MsgError("Ошибка при выполнении расчета II раздела формы №0409664." & vbNewLine & ex.ToString(), myTitle)
            FillF664_4_R2 = False

        Finally
            ' Runs on success, on failure codes and on exceptions alike. The status text is
            ' cleared, and the shared connection is closed even when Open itself failed, because
            ' Close on an already closed SqlConnection does nothing.
            If StatusBarPanel1 IsNot Nothing Then StatusBarPanel1.Text = ""
            myCommand.Connection.Close()

        End Try
    End Function

    ''' <summary>
    ''' Same flow as FillF664_4_R2 but executes F664_4_CALC_R3. It recognises eight failure codes
    ''' (10, 15, 20, 25, 50, 60, 70, 80) plus -999; any other non-zero code still returns True.
    ''' </summary>
    Public Shared Function FillF664_4_R3( _
                  ByVal gBANK_ID As String, _
                  ByVal myYear As String, _
                  ByVal myMonth As String, _
                  ByVal FixDate As String, _
                  ByVal N_DEC As String, _
                  Optional ByVal StatusBarPanel1 As System.Windows.Forms.StatusBarPanel = Nothing) As Boolean

        Dim myDataSet As New DataSet
        Dim myCommand As New SqlClient.SqlCommand

        Dim myReturnN As Integer
        Dim myTitle As String = "Отчёт по форме 0409664"

        FillF664_4_R3 = True

        If StatusBarPanel1 IsNot Nothing Then
            StatusBarPanel1.Text = "... Ждите. Выполняется расчет III раздела формы 0409664 ..."
        End If

        Try

            myCommand.Connection = gConString
            myCommand.CommandText = " EXECUTE F664_4_CALC_R3 " & _
                 " @BANK_ID = @BANK_ID," & _
                 " @UID     = @UID," & _
                 " @YEAR    = @YEAR," & _
                 " @MONTH   = @MONTH," & _
                 " @DATE_FIX = " & _
                 IIf(Not (FixDate.Trim.Length <> 0), "NULL", "@DATE_FIX") & "," & _
                 " @N_DEC    = " & _
                 IIf((N_DEC.Trim.Length > 0), "@N_DEC", "NULL") & "," & _
                 " @RC      = 0"
            myCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            myCommand.Parameters.AddWithValue("@UID", Current.User.UID)
            myCommand.Parameters.AddWithValue("@YEAR", myYear.Trim)
            myCommand.Parameters.AddWithValue("@MONTH", myMonth.Trim)
            myCommand.Parameters.AddWithValue("@DATE_FIX", FixDate.Trim)
            myCommand.Parameters.AddWithValue("@N_DEC", N_DEC.Trim)

            myCommand.CommandTimeout = gCommandTimeout

            myCommand.Connection.Open()

            myReturnN = -999
            ' As in the section II function, -999 stands for "no row returned" and a DBNull or
            ' non-numeric value ends in the Catch block.
            myReturnN = If(myCommand.ExecuteScalar(), -999)

            Select Case myReturnN
                Case 0

                Case 10
                    MsgError("Ошибка удаления информации из таблицы F664_3_R3.", _
                     myTitle)
                    FillF664_4_R3 = False

                Case 15
                    MsgError("Ошибка удаления информации из таблицы F664_3_R3_TOTAL.", _
                     myTitle)
                    FillF664_4_R3 = False

                Case 20
                    MsgError("Ошибка добавления строки в таблицу F664_3_R3.", myTitle)
                    FillF664_4_R3 = False

                Case 25
                    MsgError("Ошибка добавления строки в таблицу F664_3_R3_TOTAL.", myTitle)
                    FillF664_4_R3 = False

                Case 50
                    MsgError("Ошибка добавления строки в таблицу F664_3_R3_FIX.", _
                                     myTitle)
                    FillF664_4_R3 = False

                Case 60
                    MsgError("Ошибка добавления строки в таблицу F664_3_R3_TOTAL_FIX.", _
                                     myTitle)
                    FillF664_4_R3 = False

                Case 70
                    MsgError("Ошибка удаления информации из таблицы F664_3_R3_FIX.", _
                                     myTitle)
                    FillF664_4_R3 = False

                Case 80
                    MsgError("Ошибка удаления информации из таблицы F664_3_R3_TOTAL_FIX.", _
                                     myTitle)
                    FillF664_4_R3 = False

                Case -999
                    MsgError("Процедура F664_4_CALC_R3 не вернула код возврата.", myTitle)
                    FillF664_4_R3 = False
            End Select

        Catch ex As Exception
            MsgError("Ошибка при выполнении расчета III раздела формы №0409664." & vbNewLine & ex.ToString(), myTitle)
            FillF664_4_R3 = False

        Finally
            If StatusBarPanel1 IsNot Nothing Then StatusBarPanel1.Text = ""
            myCommand.Connection.Close()

        End Try
    End Function

    ''' <summary>
    ''' Same flow as FillF664_4_R2 but executes F664_4_CALC_R4. It uses the same failure codes 10,
    ''' 20, 30, 40 and -999 with section IV table names in the messages.
    ''' </summary>
    Public Shared Function FillF664_4_R4( _
                ByVal gBANK_ID As String, _
                ByVal myYear As String, _
                ByVal myMonth As String, _
                ByVal FixDate As String, _
                ByVal N_DEC As String, _
                Optional ByVal StatusBarPanel1 As System.Windows.Forms.StatusBarPanel = Nothing) As Boolean

        Dim myDataSet As New DataSet
        Dim myCommand As New SqlClient.SqlCommand

        Dim myReturnN As Integer
        Dim myTitle As String = "Отчёт по форме 0409664"

        FillF664_4_R4 = True

        If StatusBarPanel1 IsNot Nothing Then
            StatusBarPanel1.Text = "... Ждите. Выполняется расчет IV раздела формы 0409664 ..."
        End If

        Try

            myCommand.Connection = gConString
            myCommand.CommandText = " EXECUTE F664_4_CALC_R4 " & _
                 " @BANK_ID = @BANK_ID," & _
                 " @UID     = @UID," & _
                 " @YEAR    = @YEAR," & _
                 " @MONTH   = @MONTH," & _
                 " @DATE_FIX = " & _
                 IIf(Not (FixDate.Trim.Length <> 0), "NULL", "@DATE_FIX") & "," & _
                 " @N_DEC    = " & _
                 IIf((N_DEC.Trim.Length > 0), "@N_DEC", "NULL") & "," & _
                 " @RC      = 0"
            myCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            myCommand.Parameters.AddWithValue("@UID", Current.User.UID)
            myCommand.Parameters.AddWithValue("@YEAR", myYear.Trim)
            myCommand.Parameters.AddWithValue("@MONTH", myMonth.Trim)
            myCommand.Parameters.AddWithValue("@DATE_FIX", FixDate.Trim)
            myCommand.Parameters.AddWithValue("@N_DEC", N_DEC.Trim)

            myCommand.CommandTimeout = gCommandTimeout

            myCommand.Connection.Open()

            myReturnN = -999
            myReturnN = If(myCommand.ExecuteScalar(), -999)

            Select Case myReturnN
                Case 0

                Case 10
                    MsgError("Ошибка удаления информации из таблицы F664_3_R4.", _
                     myTitle)
                    FillF664_4_R4 = False

                Case 20
                    MsgError("Ошибка добавления строки в таблицу F664_3_R4.", myTitle)
                    FillF664_4_R4 = False

                Case 30
                    MsgError("Ошибка добавления строки в таблицу F664_3_R4_FIX.", _
                                     myTitle)
                    FillF664_4_R4 = False

                Case 40
                    MsgError("Ошибка удаления информации из таблицы F664_3_R4_FIX.", _
                                     myTitle)
                    FillF664_4_R4 = False


                Case -999
                    MsgError("Процедура F664_4_CALC_R4 не вернула код возврата.", myTitle)
                    FillF664_4_R4 = False

            End Select

        Catch ex As Exception
            MsgError("Ошибка при выполнении расчета IV раздела формы №0409664." & vbNewLine & ex.ToString(), myTitle)
            FillF664_4_R4 = False

        Finally
            If StatusBarPanel1 IsNot Nothing Then StatusBarPanel1.Text = ""
            myCommand.Connection.Close()

        End Try
    End Function

    ''' <summary>
    ''' Same flow as FillF664_4_R2 but executes F664_4_CALC_R5. It has the widest code set here: 10,
    ''' 15, 20, 25, 50, 60, 70 and 80 as in section III, plus 30 and 40, whose messages name
    ''' F664_TUNER.
    ''' </summary>
    Public Shared Function FillF664_4_R5( _
          ByVal gBANK_ID As String, _
          ByVal myYear As String, _
          ByVal myMonth As String, _
          ByVal FixDate As String, _
          ByVal N_DEC As String, _
          Optional ByVal StatusBarPanel1 As System.Windows.Forms.StatusBarPanel = Nothing) As Boolean

        Dim myDataSet As New DataSet
        Dim myCommand As New SqlClient.SqlCommand

        Dim myReturnN As Integer
        Dim myTitle As String = "Отчёт по форме 0409664"

        FillF664_4_R5 = True

        If StatusBarPanel1 IsNot Nothing Then
            StatusBarPanel1.Text = "... Ждите. Выполняется расчет V раздела формы 0409664 ..."
        End If

        Try

            myCommand.Connection = gConString
            ' Unlike the other sections, the text has no leading space before EXECUTE. The
            ' placeholder rules for @DATE_FIX and @N_DEC are unchanged.
            myCommand.CommandText = "EXECUTE F664_4_CALC_R5 " & _
                 " @BANK_ID = @BANK_ID," & _
                 " @UID     = @UID," & _
                 " @YEAR    = @YEAR," & _
                 " @MONTH   = @MONTH," & _
                 " @DATE_FIX = " & _
                 IIf(Not (FixDate.Trim.Length <> 0), "NULL", "@DATE_FIX") & "," & _
                 " @N_DEC    = " & _
                 IIf((N_DEC.Trim.Length > 0), "@N_DEC", "NULL") & "," & _
                 " @RC      = 0"
            myCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            myCommand.Parameters.AddWithValue("@UID", Current.User.UID)
            myCommand.Parameters.AddWithValue("@YEAR", myYear.Trim)
            myCommand.Parameters.AddWithValue("@MONTH", myMonth.Trim)
            myCommand.Parameters.AddWithValue("@DATE_FIX", FixDate.Trim)
            myCommand.Parameters.AddWithValue("@N_DEC", N_DEC.Trim)

            myCommand.CommandTimeout = gCommandTimeout

            myCommand.Connection.Open()

            myReturnN = -999
            myReturnN = If(myCommand.ExecuteScalar(), -999)

            Select Case myReturnN
                Case 0

                Case 10
                    MsgError("Ошибка удаления информации из таблицы F664_3_R5.", _
                     myTitle)
                    FillF664_4_R5 = False

                Case 15
                    MsgError("Ошибка удаления информации из таблицы" & vbTab & "F664_3_R5_TOTAL.", _
                     myTitle)
                    FillF664_4_R5 = False

                Case 20
                    MsgError("Ошибка добавления строки в таблицу F664_3_R5.", myTitle)
                    FillF664_4_R5 = False

                Case 25
                    MsgError("Ошибка добавления строки в таблицу F664_3_R5_TOTAL.", _
                                     myTitle)
                    FillF664_4_R5 = False

                Case 30
                    MsgError("Ошибка коррекции строки в таблице" & vbTab & "F664_TUNER.", _
                                     myTitle)
                    FillF664_4_R5 = False

                Case 40
                    MsgError("Ошибка добавления строки в таблицу F664_TUNER.", myTitle)
                    FillF664_4_R5 = False

                Case 50
                    MsgError("Ошибка добавления строки в таблицу F664_3_R5_FIX.", _
                                     myTitle)
                    FillF664_4_R5 = False

                Case 60
                    MsgError("Ошибка добавления строки в таблицу F664_3_R5_TOTAL_FIX.", _
                                     myTitle)
                    FillF664_4_R5 = False

                Case 70
                    MsgError("Ошибка удаления информации из таблицы F664_3_R5_FIX.", _
                                     myTitle)
                    FillF664_4_R5 = False

                Case 80
                    MsgError("Ошибка удаления информации из таблицы" & vbTab & "F664_3_R5_TOTAL_FIX.", _
                                     myTitle)
                    FillF664_4_R5 = False


                Case -999
                    MsgError("Процедура F664_4_CALC_R5 не вернула код возврата.", myTitle)
                    FillF664_4_R5 = False

            End Select

        Catch ex As Exception
            MsgError("Ошибка при выполнении расчета V раздела формы №0409664." & vbNewLine & ex.ToString(), myTitle)
            FillF664_4_R5 = False

        Finally
            If StatusBarPanel1 IsNot Nothing Then StatusBarPanel1.Text = ""
            myCommand.Connection.Close()

        End Try
    End Function

    ''' <summary>
    ''' Same flow as FillF664_4_R2 but executes F664_4_CALC_R6. It uses failure codes 10, 20, 30, 40
    ''' and -999 with section VI table names in the messages.
    ''' </summary>
    Public Shared Function FillF664_4_R6( _
                                ByVal gBANK_ID As String, _
                                ByVal myYear As String, _
                                ByVal myMonth As String, _
                                ByVal FixDate As String, _
                                ByVal N_DEC As String, _
                                Optional ByVal StatusBarPanel1 As System.Windows.Forms.StatusBarPanel = Nothing) As Boolean

        Dim myDataSet As New DataSet
        Dim myCommand As New SqlClient.SqlCommand

        Dim myReturnN As Integer
        Dim myTitle As String = "Отчёт по форме 0409664"

        FillF664_4_R6 = True

        If StatusBarPanel1 IsNot Nothing Then
            StatusBarPanel1.Text = "... Ждите. Выполняется расчет VI раздела формы 0409664 ..."
        End If

        Try

            myCommand.Connection = gConString
            myCommand.CommandText = " EXECUTE F664_4_CALC_R6 " & _
                 " @BANK_ID = @BANK_ID," & _
                 " @UID     = @UID," & _
                 " @YEAR    = @YEAR," & _
                 " @MONTH   = @MONTH," & _
                 " @DATE_FIX = " & _
                 IIf(Not (FixDate.Trim.Length <> 0), "NULL", "@DATE_FIX") & "," & _
                 " @N_DEC    = " & _
                 IIf((N_DEC.Trim.Length > 0), "@N_DEC", "NULL") & "," & _
                 " @RC      = 0"
            myCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            myCommand.Parameters.AddWithValue("@UID", Current.User.UID)
            myCommand.Parameters.AddWithValue("@YEAR", myYear.Trim)
            myCommand.Parameters.AddWithValue("@MONTH", myMonth.Trim)
            myCommand.Parameters.AddWithValue("@DATE_FIX", FixDate.Trim)
            myCommand.Parameters.AddWithValue("@N_DEC", N_DEC.Trim)

            myCommand.CommandTimeout = gCommandTimeout

            myCommand.Connection.Open()

            myReturnN = -999
            myReturnN = If(myCommand.ExecuteScalar(), -999)

            Select Case myReturnN
                Case 0

                Case 10
                    MsgError("Ошибка удаления информации из таблицы F664_3_R6.", _
                     myTitle)
                    FillF664_4_R6 = False

                Case 20
                    MsgError("Ошибка добавления строки в таблицу F664_3_R6.", myTitle)
                    FillF664_4_R6 = False

                Case 30
                    MsgError("Ошибка добавления строки в таблицу F664_3_R6_FIX.", _
                                     myTitle)
                    FillF664_4_R6 = False

                Case 40
                    MsgError("Ошибка удаления информации из таблицы F664_3_R6_FIX.", _
                                     myTitle)
                    FillF664_4_R6 = False


                Case -999
                    MsgError("Процедура F664_4_CALC_R6 не вернула код возврата.", myTitle)
                    FillF664_4_R6 = False

            End Select

        Catch ex As Exception
            MsgError("Ошибка при выполнении расчета VI раздела формы №0409664." & vbNewLine & ex.ToString(), myTitle)
            FillF664_4_R6 = False

        Finally
            If StatusBarPanel1 IsNot Nothing Then StatusBarPanel1.Text = ""
            myCommand.Connection.Close()

        End Try
    End Function

    ''' <summary>
    ''' Binds both TU combo boxes to the table from VK.ReadTU and leaves neither with a selection.
    ''' </summary>
    Private Sub FillTU()
        Dim dt As DataTable = VK.ReadTU()

        cmbTUCode.Items.Clear()
        cmbTUName.Items.Clear()

        Me.cmbTUCode.DataSource = dt
        ' The name combo gets a copy of the table rather than the same instance. Each combo
        ' therefore has its own binding position in the form's BindingContext, and moving one does
        ' not drag the other along. The two handlers below keep them matched explicitly instead.
        Me.cmbTUName.DataSource = dt.Copy()

        ' Resetting both indexes to -1 leaves the TU empty until the user picks one. CreateXml
        ' then sends DBNull for @TU_CODE.
        Me.cmbTUCode.SelectedIndex = -1
        Me.cmbTUName.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Runs only while the code combo has focus. The handler below sets the code combo's
    ''' SelectedItem, and without this guard that would trigger this handler again and the two
    ''' handlers would echo each other.
    ''' </summary>
    Private Sub cmbTUCode_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTUCode.TextChanged
        If Me.cmbTUCode.Focused Then
            ' Finds the row in the name combo whose "Code" column equals the typed text.
            ' FirstOrDefault gives Nothing when no row matches, which clears the name selection
            ' while the user is still typing a partial code.
            Me.cmbTUName.SelectedItem = Me.cmbTUName.Items.
                Cast(Of DataRowView)().
                FirstOrDefault(Function(ByVal r As DataRowView) r("Code") = Me.cmbTUCode.Text)
        End If
    End Sub

    ''' <summary>
    ''' Works in the opposite direction to the handler above and is guarded by focus for the same
    ''' reason. The name combo's SelectedValue is compared with each row's "Code" column.
    ''' </summary>
    Private Sub cmbTUName_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTUName.SelectedValueChanged
        If Me.cmbTUName.Focused Then
            Me.cmbTUCode.SelectedItem = Me.cmbTUCode.Items.
                Cast(Of DataRowView)().
                First(Function(ByVal r As DataRowView) r("Code") = Me.cmbTUName.SelectedValue)
        End If
    End Sub

    ''' <summary>
    ''' Returns the full path of the written XML file, or "" after showing a message. The three
    ''' failure cases are: the command did not execute, the procedure's return value is non-zero, or
    ''' parsing or saving the file failed. pDecade defaults to -1, and any value of 0 or below is
    ''' sent as NULL, so a call without a decade builds the monthly report.
    ''' </summary>
    Private Function CreateXml(ByVal pYear As String, ByVal pMonth As String, Optional ByVal pDecade As Integer = -1) As String
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.F664_3_TO_XML", CommandType.StoredProcedure)
        With cmd.Parameters()
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@UID", Current.User.UID)
            .AddWithValue("@YEAR", pYear)
            .AddWithValue("@MONTH", pMonth)
            ' If with an Object-typed false branch boxes the decade, so pDecade 2 is sent as 2 and
            ' pDecade -1 is sent as DBNull.Value.
            .AddWithValue("@N_DEC", If(pDecade > 0, pDecade, DBNull.Value))
            ' The signing date is parsed from tbDATA in dd.MM.yyyy format; the text box must hold
            ' that exact pattern.
            .AddWithValue("@D_SIGN", BCCAS.Convert.Date.FromString(Me.tbDATA.Text, "dd.MM.yyyy"))
            .AddWithValue("@HEAD_FIO", Me.cmbFIO_BOSS.Text.Trim())
            .AddWithValue("@HEAD_DOL", Me.tbDOL_BOSS.Text.Trim())
            .AddWithValue("@EXECUTOR_FIO", Me.cmbFIO_ISPOLNITEL.Text.Trim())
            ' Optional text fields that are blank after trimming are sent as DBNull rather than as
            ' empty strings. The head and executor names, the head's position and the phone number
            ' are always sent as trimmed text, even when empty.
            .AddWithValue("@EXECUTOR_DOL", If(Me.tbDOL_ISPOLNITEL.Text.Trim().Length > 0, _
                                                 Me.tbDOL_ISPOLNITEL.Text.Trim(), DBNull.Value))
            .AddWithValue("@EXECUTOR_TEL", Me.tbTELEFON.Text.Trim())
            .AddWithValue("@EXECUTOR_EMAIL", If(Me.tbE_MAIL.Text.Trim().Length > 0, _
                                                   Me.tbE_MAIL.Text.Trim(), DBNull.Value))
            .AddWithValue("@PRIM", If(Me.tbFTX.Text.Trim().Length > 0, Me.tbFTX.Text.Trim(), DBNull.Value))
            .AddWithValue("@TU_CODE", If(Me.cmbTUCode.Text.Trim().Length > 0, Me.cmbTUCode.Text.Trim(), DBNull.Value))
            ' Output parameters filled by the procedure: a suggested file name of up to 50
            ' characters and the XML document itself.
            .Add("@XML_FILENAME", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
            .Add("@XML_CONTENT", SqlDbType.Xml).Direction = ParameterDirection.Output

        End With
        ' Execution goes through BCCAS.Security.Sql.ExecuteCommand rather than the command
        ' directly. Its Status tells whether the call ran at all, and ReturnValue carries the
        ' procedure's own return code.
        Dim result As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If result.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            If result.ReturnValue = 0 Then
                ' Trailing backslashes and NUL characters are stripped from the folder before
                ' exactly one "\" is appended, so "folder\" and "folder" both give "folder\name".
                ' The user-entered file name wins; the procedure's @XML_FILENAME is used only when
                ' tbFileNameXML_CB is empty.
                Dim pFileName As String = Me.tbPathXML_CB.Text.TrimEnd("\"c, ControlChars.NullChar) + "\" + _
                         If(Me.tbFileNameXML_CB.Text.Length > 0, Me.tbFileNameXML_CB.Text, cmd.Parameters("@XML_FILENAME").Value.ToString())
                Dim pContent As String = cmd.Parameters("@XML_CONTENT").Value.ToString()
                Try
                    ' Whitespace is preserved so the saved file keeps the layout produced by the
                    ' procedure.
                    Dim xml As XDocument = XDocument.Parse(pContent, LoadOptions.PreserveWhitespace)
                    ' The declaration is replaced with version 1.0 and windows-1251.
                    ' XDocument.Save writes the file in the encoding named by the declaration, so
                    ' the output is windows-1251 rather than UTF-8.
                    xml.Declaration = New XDeclaration("1.0", "windows-1251", Nothing)
                    xml.Save(pFileName, SaveOptions.None)
                    Return pFileName
                Catch ex As Exception
                    BCCAS.Message.Error("Ошибка при создании xml файла отчёта на файловой системе.", ex, "")
                End Try
            Else
                BCCAS.Message.Error("Ошибка при формировании xml файла отчета по форме 0409664.", "")
            End If
        Else
            BCCAS.Message.Error("Ошибка при формировании xml файла отчета по форме 0409664.", result.[Error], "")
        End If
        ' Reached on every failure path, after its message has been shown.
        Return ""
    End Function

    ''' <summary>
    ''' Starts the folder dialog at the current path only when that folder exists. The text box
    ''' changes only when the user confirms with OK.
    ''' </summary>
    Private Sub btnSelXMLPath_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelXMLPath.Click
        Dim fbd As New FolderBrowserDialog()
        If Me.tbPathXML_CB.Text.Length > 0 AndAlso System.IO.Directory.Exists(Me.tbPathXML_CB.Text) Then
            fbd.SelectedPath = Me.tbPathXML_CB.Text
        End If
        If fbd.ShowDialog() = DialogResult.OK Then
            Me.tbPathXML_CB.Text = fbd.SelectedPath
        End If
        fbd.Dispose()
    End Sub

    Private Sub chkXML_CB_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkXML_CB.CheckedChanged
        EnabledXML_CB(Me.chkXML_CB.Checked)
    End Sub

    ''' <summary>
    ''' Enables or disables the XML path and file name controls together, then rebuilds the default
    ''' file name. Unchecking therefore also clears tbFileNameXML_CB through the Else branch of
    ''' MakeXMLFileName.
    ''' </summary>
    Private Sub EnabledXML_CB(ByVal state As Boolean)
        Me.tbPathXML_CB.Enabled = state
        Me.btnSelXMLPath.Enabled = state
        Me.tbFileNameXML_CB.Enabled = state
        MakeXMLFileName()
    End Sub

    ''' <summary>
    ''' Fills tbFileNameXML_CB only when XML output is checked and the mode's inputs are present; in
    ''' every other case it empties the box.
    ''' </summary>
    Private Sub MakeXMLFileName()
        If Me.chkXML_CB.Checked AndAlso Me.rbtnPeriod.Checked AndAlso Me.tbD_END.Text.Length > 0 Then
            ' The date used in the period file name is tbD_END moved by VK.DATE_ADD_WORK_DAYS with
            ' "1". The substrings below treat the result as dd.MM.yyyy and reorder it to yyyyMMdd.
            Dim dt As String = VK.DATE_ADD_WORK_DAYS("1", Me.tbD_END.Text)
            ' The bank part depends on REGNB characters 5–8. If they are "0000", it is the first
            ' four characters plus "_G_". Otherwise it is the first four characters, "-", the
            ' numeric value of characters 5–8 and "_F_". For example, a suffix "0056" becomes
            ' "-56_F_", because CInt drops the leading zeros. REGNB must be at least nine
            ' characters long.
            Me.tbFileNameXML_CB.Text = "F0409664_KO-" + _
                                       If(Current.Bank.REGNB.Substring(5, 4) = "0000", _
                                           Current.Bank.REGNB.Substring(0, 4) + "_G_", _
                                           Current.Bank.REGNB.Substring(0, 4) + "-" + CInt(Current.Bank.REGNB.Substring(5, 4)).ToString() + "_F_") + _
                                       dt.Substring(6, 4) + dt.Substring(3, 2) + dt.Substring(0, 2) + ".xml"
        ElseIf Me.chkXML_CB.Checked AndAlso Not Me.rbtnPeriod.Checked AndAlso Me.cmbYear.Text.Length > 0 AndAlso Me.cmbMonth.Text.Length > 0 Then
            ' Month or decade mode: "F0409664_", then REGNB with "/" replaced by "_", then the
            ' year, then the month as SelectedIndex + 1 padded to two digits (index 2 gives "03").
            ' This assumes the months are listed in calendar order. When a decade is chosen, "_"
            ' and the decade text are appended.
            Me.tbFileNameXML_CB.Text = "F0409664_" + Current.Bank.REGNB.Replace("/", "_") + "_" + Me.cmbYear.Text + _
            If((Me.cmbMonth.SelectedIndex + 1) < 10, "0" + (Me.cmbMonth.SelectedIndex + 1).ToString, (Me.cmbMonth.SelectedIndex + 1).ToString) + _
            If(Me.cmbDec.Text.Length > 0, "_" + Me.cmbDec.Text, "") + ".xml"
        Else
            Me.tbFileNameXML_CB.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Changing or clearing the decade changes the month-mode file name suffix, so the name is
    ''' rebuilt.
    ''' </summary>
    Private Sub cmbDec_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbDec.SelectedIndexChanged
        MakeXMLFileName()
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when this button becomes checked and when it becomes unchecked, so
    ''' this runs on every switch into or out of period mode.
    ''' </summary>
    Private Sub rbtnPeriod_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtnPeriod.CheckedChanged
        DefButton()
        Make_Report_FileName()
        FillPeriod()
    End Sub

    ''' <summary>
    ''' Also fires on both checking and unchecking. Unlike period mode, it does not call FillPeriod.
    ''' </summary>
    Private Sub rbtnDec_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtnDec.CheckedChanged
        DefButton()
        Make_Report_FileName()
    End Sub

    ''' <summary>
    ''' Returns early when EnabledChangedByForm returns True. Otherwise, disabling the decade combo
    ''' clears its selection, so a stale decade does not reach the file name built in
    ''' MakeXMLFileName.
    ''' </summary>
    Private Sub cmbDec_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbDec.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not Me.cmbDec.Enabled Then
            Me.cmbDec.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Sets which control groups are usable for the checked mode: month enables only the month
    ''' group and btnCalcDop, decade enables the month and decade groups, and period enables only
    ''' grbPeriod. The three checks are independent, so with radio buttons exactly one branch
    ''' applies.
    ''' </summary>
    Public Sub DefButton()
        If rbtnMon.Checked = True Then
            grMon.Enabled = True
            grDec.Enabled = False
            btnCalcDop.Enabled = True
            grbPeriod.Enabled = False
        End If


        If rbtnDec.Checked = True Then
            grMon.Enabled = True
            grDec.Enabled = True
            btnCalcDop.Enabled = False
            grbPeriod.Enabled = False

            ' Preselects the decade from the day of gBaseDate: days 1–15 give "1", 16–25 give "2",
            ' and 26–31 give "3". For example, day 20 selects "2". FindStringExact returns -1 when
            ' no item has that text, which leaves the combo without a selection.
            If gBaseDate.Day >= 1 And gBaseDate.Day <= 15 Then
                cmbDec.SelectedIndex = cmbDec.FindStringExact("1")
            ElseIf gBaseDate.Day >= 16 And gBaseDate.Day <= 25 Then
                cmbDec.SelectedIndex = cmbDec.FindStringExact("2")
            ElseIf gBaseDate.Day >= 26 And gBaseDate.Day <= 31 Then
                cmbDec.SelectedIndex = cmbDec.FindStringExact("3")
            Else
                cmbDec.SelectedIndex = 0
            End If

        End If

        If rbtnPeriod.Checked = True Then
            grMon.Enabled = False
            grDec.Enabled = False
            btnCalcDop.Enabled = False
            grbPeriod.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Opens FrmMonth modally, seeded with the current start date. After it closes, tbD_BEG takes
    ''' FM.sDate only when that is non-blank, so an empty result keeps the previous text.
    ''' </summary>
    Private Sub btnMonth_D_C_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnMonth_D_C.Click
        Dim dat As String = Me.tbD_BEG.Text.Trim()
        Dim FM As New FrmMonth(dat, False)
        FM.ShowDialog()
        Me.tbD_BEG.Text = IIf(FM.sDate.Trim.Length > 0, FM.sDate.Trim, Me.tbD_BEG.Text)
        FM.Dispose()
    End Sub


End Class
