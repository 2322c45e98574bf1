''' <summary>
''' A dialog that adds a new norm of a regulatory act or edits an existing one, and the constructor
''' arguments decide which. The constructor copies the values into private fields and sets the mode.
''' Load then sets the caption and, in edit mode, copies the fields into the text boxes.
''' BtnAdd_Click runs Check, calls either the TYPES_VIOLATIONS_INSERT or the TYPES_VIOLATIONS_UPDATE
''' stored procedure, and reads its RC result code; only code 0 closes the form. The combined
''' N_PUNKT box is rebuilt from the article, part, paragraph and subparagraph boxes whenever one of
''' them loses focus, and Enter moves focus between fields.
''' </summary>
Public Class Frm4498U_TYPES_VIOLATIONS

    ''' <summary>
    ''' True means insert mode. It is set once in the constructor and read by Load and BtnAdd_Click.
    ''' </summary>
    Private m_AddViolations As Boolean = False
    Private m_VIOLATION_TYPE As String = ""
    Private m_N_PUNKT As String = ""
    Private m_N_ACCEPT_AKT As String = ""
    Private m_D_ACCEPT_AKT As String = ""
    Private m_NAME_REGULATORY_ACT As String = ""
    Private m_ARTICLE_NUMBER As String = ""
    Private m_ARTICLE_PART_NUMBER As String = ""
    Private m_PARAGRAPH_NUMBER As String = ""
    Private m_SUBPARAGRAPH_NUMBER As String = ""

    ''' <summary>
    ''' The caller reads this after the form closes. It changes only on a successful insert, so
    ''' after a cancelled or failed add it still holds the value given to the constructor.
    ''' </summary>
    Public ReadOnly Property VIOLATION_TYPE() As String
        Get
            Return m_VIOLATION_TYPE
        End Get
    End Property

    Public Sub New(ByVal TYPE_VIOLATION As String, ByVal N_ACCEPT_AKT As String, ByVal N_PUNKT As String, ByVal D_ACCEPT_AKT As String, ByVal NAME_REGULATORY_ACT As String, _
                    ByVal ARTICLE_NUMBER As String, ByVal ARTICLE_PART_NUMBER As String, ByVal PARAGRAPH_NUMBER As String, ByVal SUBPARAGRAPH_NUMBER As String)

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        m_VIOLATION_TYPE = TYPE_VIOLATION
        m_N_ACCEPT_AKT = N_ACCEPT_AKT
        m_N_PUNKT = N_PUNKT
        m_D_ACCEPT_AKT = D_ACCEPT_AKT
        m_NAME_REGULATORY_ACT = NAME_REGULATORY_ACT
        m_ARTICLE_NUMBER = ARTICLE_NUMBER
        m_ARTICLE_PART_NUMBER = ARTICLE_PART_NUMBER
        m_PARAGRAPH_NUMBER = PARAGRAPH_NUMBER
        m_SUBPARAGRAPH_NUMBER = SUBPARAGRAPH_NUMBER

        ' Add mode is chosen only when all eight detail strings are empty. TYPE_VIOLATION is not
        ' tested, so a key with empty details still opens the form in add mode. Or does not
        ' short-circuit and every argument's Length is read, so passing Nothing for any of them
        ' throws.
        If N_ACCEPT_AKT.Length > 0 Or N_PUNKT.Length > 0 Or D_ACCEPT_AKT.Length > 0 Or NAME_REGULATORY_ACT.Length > 0 Or _
        ARTICLE_NUMBER.Length > 0 Or ARTICLE_PART_NUMBER.Length > 0 Or PARAGRAPH_NUMBER.Length > 0 Or SUBPARAGRAPH_NUMBER.Length > 0 Then
            m_AddViolations = False
        Else
            m_AddViolations = True
        End If

    End Sub

    ''' <summary>
    ''' Closes without saving, so m_VIOLATION_TYPE keeps whatever value it had.
    ''' </summary>
    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Marks a carriage-return character as handled so that Enter, which the KeyDown handlers use
    ''' for navigation, is not processed further as a key press.
    ''' </summary>
    Private Sub Frm4498U_TYPES_VIOLATIONS_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        If e.KeyChar = vbCr Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' In edit mode the boxes are prefilled from the constructor values; in add mode they keep
    ''' their designer contents. The caption and button text also differ by mode ("add" versus
    ''' "save").
    ''' </summary>
    Private Sub Frm4498U_TYPES_VIOLATIONS_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        If m_AddViolations Then

            Me.Text = "Добавление нормы нормативного правового акта"
            Me.BtnAdd.Text = "Добавить"
        Else

            Me.Text = "Коррекция нормы нормативного правового акта"
            Me.BtnAdd.Text = "Записать"

            Me.tbN_ACCEPT_AKT.Text = m_N_ACCEPT_AKT
            Me.tbD_ACCEPT_AKT.Text = m_D_ACCEPT_AKT
            Me.tbN_PUNKT.Text = m_N_PUNKT
            Me.tbNAME_REGULATORY_ACT.Text = m_NAME_REGULATORY_ACT
            Me.tbARTICLE_NUMBER.Text = m_ARTICLE_NUMBER
            Me.tbARTICLE_PART_NUMBER.Text = m_ARTICLE_PART_NUMBER
            Me.tbPARAGRAPH_NUMBER.Text = m_PARAGRAPH_NUMBER
            Me.tbSUBPARAGRAPH_NUMBER.Text = m_SUBPARAGRAPH_NUMBER

        End If

        ' Focus always starts on the act number, whatever the mode.
        Me.tbN_ACCEPT_AKT.Select()

    End Sub

    ''' <summary>
    ''' Enter moves to the next tab stop, wrapping at the end. The key is marked handled so the text
    ''' box does not also act on it.
    ''' </summary>
    Private Sub tbN_ACCEPT_AKT_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbN_ACCEPT_AKT.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' The date text is reformatted when the box is left, so Check later validates the formatted
    ''' text.
    ''' </summary>
    Private Sub tbD_ACCEPT_AKT_LostFocus(sender As Object, e As System.EventArgs) Handles tbD_ACCEPT_AKT.LostFocus

        Common.FormatInputDate(Me.tbD_ACCEPT_AKT, True)

    End Sub

    Private Sub tbD_ACCEPT_AKT_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbD_ACCEPT_AKT.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other fields, Enter here jumps back to the act number and the key is not marked
    ''' handled.
    ''' </summary>
    Private Sub tbN_PUNKT_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbN_PUNKT.KeyDown

        If e.KeyCode = Keys.Enter Then
            Me.tbN_ACCEPT_AKT.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Validates the fields in a fixed order and stops at the first failure with a beep, a message,
    ''' focus on the offending box and a False result. If every rule passes, the True set at the
    ''' start is returned. The order is: act name, date (present, valid, not after today, after
    ''' 01.01.1990), act number, combined N_PUNKT, then at least one of article or paragraph.
    ''' </summary>
    Private Function Check() As Boolean

        Check = True

        If Me.tbNAME_REGULATORY_ACT.Text.Trim.Length = 0 Then

            Beep()
            MsgBox("Отсутствует наименование нормативного правового акта.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbNAME_REGULATORY_ACT.Focus()
            Return False
        End If

        '??? Проверяем D_ACCEPT_AKT               
        If Me.tbD_ACCEPT_AKT.Text.Trim.Length > 0 Then

            ' Format, range and comparison checks run only on a non-empty date. An empty date
            ' falls to the Else branch and is rejected, so the date is required.
            If Common.CheckDate(Me.tbD_ACCEPT_AKT.Text.Trim) = False Then
                Beep()
                MsgBox("Некорректное значение даты принятия нормативного правового акта.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbD_ACCEPT_AKT.Focus()
                Return False
            End If

            '??? Значение D_ACCEPT_AKT не должно превышать текущую системную дату.
            If Common.CompareDateGTNow(Me.tbD_ACCEPT_AKT.Text.Trim) = False Then

                Beep()
                MsgBox("Дата принятия нормативного правового акта превышает текущую системную дату.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbD_ACCEPT_AKT.Focus()
                Return False
            End If

            ' Both dates pass through the same FormatDateForEqual conversion so they compare
            ' alike. The test is <=, so exactly 01.01.1990 is rejected.
            If Common.FormatDateForEqual(Me.tbD_ACCEPT_AKT.Text.Trim) <= Common.FormatDateForEqual("01.01.1990") Then
                Beep()
                MsgBox("Дата принятия нормативного правового акта должна быть позже 1 января 1990 года.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbD_ACCEPT_AKT.Focus()
                Return False
            End If
        Else
            Beep()
            MsgBox("Отсутствует дата принятия нормативного правового акта.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbD_ACCEPT_AKT.Focus()
            Return False
        End If

        If Me.tbN_ACCEPT_AKT.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует номер нормативного правового акта.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbN_ACCEPT_AKT.Focus()
            Return False
        End If

        ' N_PUNKT is built by FillN_PUNKT, so focus goes to the article box rather than to N_PUNKT
        ' itself. Blank parts still yield separators: four empty parts give "   ", which trims to
        ' empty and fails here.
        If Me.tbN_PUNKT.Text.Trim.Length = 0 Then

            Beep()
            MsgBox("Отсутствует номер статьи, части статьи, пункта, подпункта нормативного правового акта.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbARTICLE_NUMBER.Focus()
            Return False
        End If

        ' Part and subparagraph alone are not enough; article or paragraph must be filled.
        If Me.tbARTICLE_NUMBER.Text.Trim.Length = 0 And Me.tbPARAGRAPH_NUMBER.Text.Trim.Length = 0 Then

            Beep()
            MsgBox("Необходимо указать номер статьи или номер пункта нормативного правового акта.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbARTICLE_NUMBER.Focus()
            Return False
        End If

    End Function

    ''' <summary>
    ''' In insert mode the first Try block runs and every path in it exits, so the update block runs
    ''' only in edit mode. Both paths share ds and RC.
    ''' </summary>
    Private Sub BtnAdd_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdd.Click

        Dim ds As New DataSet
        Dim RC As Integer

        ' Nothing is sent to the database unless every rule in Check passes.
        If Me.Check() = False Then Exit Sub

        '??? Добавляем нарушение в базу данных
        If m_AddViolations = True Then

            Try

                Dim com As String
                ' The date is spliced into the command text as the literal returned by
                ' Common.FormatDateForSQL, while the text fields go in as parameters.
                ' @VIOLATION_TYPE and @RC are passed as 0. The procedure's results are read from
                ' the first row of the returned result set, not from output parameters.
                com = "EXECUTE TYPES_VIOLATIONS_INSERT @N_ACCEPT_AKT    = @N_ACCEPT_AKT" & _
                                                    ",  @D_ACCEPT_AKT    = " & _
                                                                        Common.FormatDateForSQL(Me.tbD_ACCEPT_AKT.Text.Trim) & _
                                                    ",  @N_PUNKT         = @N_PUNKT" & _
                                                    ",  @NAME_REGULATORY_ACT  = @NAME_REGULATORY_ACT" & _
                                                      ", " & " @ARTICLE_NUMBER       = @ARTICLE_NUMBER" & _
                                                      ", " & " @ARTICLE_PART_NUMBER  = @ARTICLE_PART_NUMBER" & _
                                                      ", " & " @PARAGRAPH_NUMBER     = @PARAGRAPH_NUMBER" & _
                                                      ", " & " @SUBPARAGRAPH_NUMBER  = @SUBPARAGRAPH_NUMBER" & _
                                                      ", " & _
                                                      " @VIOLATION_TYPE  = 0" & _
                                                      ", " & _
                                                      " @RC              = 0"                                '*** ВЫХОДНОЙ ПАРАМЕТР

                ' The command text is the adapter's SelectCommand, so Fill both executes the
                ' procedure and captures its result row.
                Dim ada As New SqlClient.SqlDataAdapter(com, Common.gConString)
                ada.SelectCommand.CommandTimeout = Common.gCommandTimeout
                ' Act number and N_PUNKT are sent directly because Check has already ensured both
                ' are non-empty. The optional fields go through AddTextParameter so that blanks
                ' become NULL.
                ada.SelectCommand.Parameters.AddWithValue("@N_ACCEPT_AKT", Me.tbN_ACCEPT_AKT.Text.Trim)
                ada.SelectCommand.Parameters.AddWithValue("@N_PUNKT", Me.tbN_PUNKT.Text.Trim)
                AddTextParameter(ada.SelectCommand, "@NAME_REGULATORY_ACT", Me.tbNAME_REGULATORY_ACT.Text.Trim)
                AddTextParameter(ada.SelectCommand, "@ARTICLE_NUMBER", Me.tbARTICLE_NUMBER.Text.Trim)
                AddTextParameter(ada.SelectCommand, "@ARTICLE_PART_NUMBER", Me.tbARTICLE_PART_NUMBER.Text.Trim)
                AddTextParameter(ada.SelectCommand, "@PARAGRAPH_NUMBER", Me.tbPARAGRAPH_NUMBER.Text.Trim)
                AddTextParameter(ada.SelectCommand, "@SUBPARAGRAPH_NUMBER", Me.tbSUBPARAGRAPH_NUMBER.Text.Trim)
                ada.Fill(ds)

                ' Expects at least one row with an RC column. A missing table or row throws and
                ' lands in the Catch below.
                RC = CInt(ds.Tables(0).Rows(0).Item("RC"))

                ' 0 means inserted, 10 means not inserted, 130 means a duplicate. Any other code
                ' shows nothing and leaves the form open.
                Select Case RC

                    Case 0 '??? Нарушение добавлено
                        m_VIOLATION_TYPE = CStr(ds.Tables(0).Rows(0).Item("VIOLATION_TYPE"))
                        MsgBox("Норма нормативного правового акта добавлена в базу данных.", MsgBoxStyle.Information, Me.Text)
                        Me.Close()
                        Exit Sub

                    Case 10 '??? Нарушение не добавлено
                        Common.MsgError("Ошибка при добавлении нормы нормативного правового акта.", Me.Text)
                        Exit Sub

                    Case 130 '??? Дублирование информации
                        Common.MsgError("Дублирование информации.", Me.Text)
                        Exit Sub

                End Select

                ' Reached only for an RC outside the listed codes. It exits so the update block
                ' below is never run in insert mode.
                Exit Sub

            Catch ex As Exception

                Common.MsgError("Ошибка при добавлении нормы нормативного правового акта в таблицу TYPES_VIOLATIONS." & vbNewLine & ex.ToString, Me.Text)
                Exit Sub

            Finally

                ' Runs on every exit from the Try, including each Exit Sub, so Common.gConString
                ' is closed after every attempt.
                Common.gConString.Close()

            End Try

        End If

        ' Reached only in edit mode.
        Try

            Dim com As String
            '??? Корректируем нарушение в базе данных
            com = "EXECUTE TYPES_VIOLATIONS_UPDATE @N_ACCEPT_AKT    = @N_ACCEPT_AKT" & _
                                                ",  @D_ACCEPT_AKT    = " & _
                                                                    Common.FormatDateForSQL(Me.tbD_ACCEPT_AKT.Text.Trim) & _
                                                ",  @N_PUNKT         = @N_PUNKT" & _
                                                ",  @NAME_REGULATORY_ACT  = @NAME_REGULATORY_ACT" & _
                                                      ", " & " @ARTICLE_NUMBER       = @ARTICLE_NUMBER" & _
                                                      ", " & " @ARTICLE_PART_NUMBER  = @ARTICLE_PART_NUMBER" & _
                                                      ", " & " @PARAGRAPH_NUMBER     = @PARAGRAPH_NUMBER" & _
                                                      ", " & " @SUBPARAGRAPH_NUMBER  = @SUBPARAGRAPH_NUMBER" & _
                                                      ", " & _
                                                      " @VIOLATION_TYPE_ORIGINAL = @VIOLATION_TYPE_ORIGINAL" & _
                                                      ", " & _
                                                      " @RC              = 0"                                '*** ВЫХОДНОЙ ПАРАМЕТР

            Dim ada As New SqlClient.SqlDataAdapter(com, Common.gConString)
            ada.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ada.SelectCommand.Parameters.AddWithValue("@N_ACCEPT_AKT", Me.tbN_ACCEPT_AKT.Text.Trim)
            ada.SelectCommand.Parameters.AddWithValue("@N_PUNKT", Me.tbN_PUNKT.Text.Trim)
            AddTextParameter(ada.SelectCommand, "@NAME_REGULATORY_ACT", Me.tbNAME_REGULATORY_ACT.Text.Trim)
            AddTextParameter(ada.SelectCommand, "@ARTICLE_NUMBER", Me.tbARTICLE_NUMBER.Text.Trim)
            AddTextParameter(ada.SelectCommand, "@ARTICLE_PART_NUMBER", Me.tbARTICLE_PART_NUMBER.Text.Trim)
            AddTextParameter(ada.SelectCommand, "@PARAGRAPH_NUMBER", Me.tbPARAGRAPH_NUMBER.Text.Trim)
            AddTextParameter(ada.SelectCommand, "@SUBPARAGRAPH_NUMBER", Me.tbSUBPARAGRAPH_NUMBER.Text.Trim)
            ' The key the form was opened with selects the row to update. Editing never changes
            ' m_VIOLATION_TYPE.
            ada.SelectCommand.Parameters.AddWithValue("@VIOLATION_TYPE_ORIGINAL", Me.m_VIOLATION_TYPE)
            ada.Fill(ds)

            RC = CInt(ds.Tables(0).Rows(0).Item("RC"))

            ' Same codes as the insert: 0 means saved and closes the form, 10 means failed, 130
            ' means a duplicate. Any other code leaves the form open with no message.
            Select Case RC

                Case 0 '??? Изменения внесены
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                    Me.Close()
                    Exit Sub

                Case 10 '??? Изменения не внесены
                    Common.MsgError("Ошибка при коррекции нормы нормативного правового акта.", Me.Text)
                    Exit Sub

                Case 130 '??? Дублирование информации
                    Common.MsgError("Дублирование информации.", Me.Text)
                    Exit Sub

            End Select

        Catch ex As Exception

            Common.MsgError("Ошибка при коррекции нормы нормативного правового акта." & vbNewLine & ex.ToString, Me.Text)
            Exit Sub

        Finally

            Common.gConString.Close()

        End Try

    End Sub

    ''' <summary>
    ''' Callers pass trimmed text, so a blank or whitespace-only box is sent as DBNull rather than
    ''' an empty string.
    ''' </summary>
    Private Sub AddTextParameter(ByVal cmd As SqlClient.SqlCommand, ByVal name As String, ByVal value As String)

        If value.Length = 0 Then
            cmd.Parameters.AddWithValue(name, DBNull.Value)
        Else
            cmd.Parameters.AddWithValue(name, value)
        End If

    End Sub

    ''' <summary>
    ''' Joins the four parts with single spaces and keeps the gaps left by empty parts. For example,
    ''' article "5" and paragraph "2" with the others empty give "5  2 ", which is trimmed to "5  2"
    ''' when sent. Any manual edit of tbN_PUNKT is overwritten when one of the four boxes loses
    ''' focus.
    ''' </summary>
    Private Sub FillN_PUNKT()

        Me.tbN_PUNKT.Text = Me.tbARTICLE_NUMBER.Text.Trim & " " & _
                            Me.tbARTICLE_PART_NUMBER.Text.Trim & " " & _
                            Me.tbPARAGRAPH_NUMBER.Text.Trim & " " & _
                            Me.tbSUBPARAGRAPH_NUMBER.Text.Trim
    End Sub

    Private Sub tbARTICLE_NUMBER_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbARTICLE_NUMBER.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Each of the four part boxes calls FillN_PUNKT on leaving, so N_PUNKT follows them without a
    ''' separate action.
    ''' </summary>
    Private Sub tbARTICLE_NUMBER_LostFocus(sender As Object, e As System.EventArgs) Handles tbARTICLE_NUMBER.LostFocus

        Call FillN_PUNKT()

    End Sub

    Private Sub tbARTICLE_PART_NUMBER_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbARTICLE_PART_NUMBER.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub
    Private Sub tbARTICLE_PART_NUMBER_LostFocus(sender As Object, e As System.EventArgs) Handles tbARTICLE_PART_NUMBER.LostFocus

        Call FillN_PUNKT()

    End Sub

    Private Sub tbPARAGRAPH_NUMBER_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbPARAGRAPH_NUMBER.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    Private Sub tbPARAGRAPH_NUMBER_LostFocus(sender As Object, e As System.EventArgs) Handles tbPARAGRAPH_NUMBER.LostFocus

        Call FillN_PUNKT()

    End Sub

    Private Sub tbSUBPARAGRAPH_NUMBER_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbSUBPARAGRAPH_NUMBER.KeyDown

        ' Enter from the last part moves to the act name instead of the next tab stop.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.tbNAME_REGULATORY_ACT.Focus()
        End If

    End Sub

    Private Sub tbSUBPARAGRAPH_NUMBER_LostFocus(sender As Object, e As System.EventArgs) Handles tbSUBPARAGRAPH_NUMBER.LostFocus

        Call FillN_PUNKT()

    End Sub

    ''' <summary>
    ''' Filters the date text on every change, in addition to the formatting done on LostFocus.
    ''' </summary>
    Private Sub tbD_ACCEPT_AKT_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbD_ACCEPT_AKT.TextChanged

        Common.FiltrInputDate(Me.tbD_ACCEPT_AKT)
    End Sub

    ''' <summary>
    ''' Enter leaves the act name for the next tab stop, like the other fields.
    ''' </summary>
    Private Sub tbNAME_REGULATORY_ACT_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbNAME_REGULATORY_ACT.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

End Class
