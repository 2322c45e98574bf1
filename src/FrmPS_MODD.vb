''' <summary>
''' Dialog for adding or correcting one row of the grid on FrmPS_MOD, tied to the resident and ps
''' ids given to the constructor. On load, the mode decides the start: add mode proposes the next
''' number and default dates, and edit mode copies the grid's current row into the text boxes.
''' BtnAdd validates the input with Check and then runs the PS_MOD_INSERT or PS_MOD_UPDATE stored
''' procedure. On success it reloads the FrmPS_MOD grid and reselects the affected row with
''' ChangePS_MODInForm. The form reads FrmPS_MOD.FGrid, FTS, FTSColumnsCount, PS_MODCount and D_PS
''' directly, so that grid must be loaded, and in edit mode positioned on the row to change, before
''' this dialog opens. Each text box filters typing as it changes, date boxes are reformatted when
''' they lose focus, and Enter moves focus to the next field.
''' </summary>
Public Class FrmPS_MODD
    ''' <summary>
    ''' Only ACTION_ADD is tested anywhere in the form; any other value is treated as correction of
    ''' the current grid row.
    ''' </summary>
    Private _userOperation As ELSANOR.Action
    ''' <summary>
    ''' Together with _ps_id, this is sent to the stored procedures and passed to
    ''' FrmPS_MOD.Load_Grid to reload the grid after a save.
    ''' </summary>
    Private _resident_id As Integer = 0
    Private _ps_id As Integer = 0


    ''' <summary>
    ''' The arguments are only stored here; the Load handler is the first code that acts on them.
    ''' </summary>
    Public Sub New(ByVal userOperation As ELSANOR.Action, ByVal resident_id As Integer, ByVal ps_id As Integer)
        MyBase.New()

        InitializeComponent()

        _userOperation = userOperation
        _resident_id = resident_id
        _ps_id = ps_id
    End Sub

    Private Sub FrmPS_MODD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Audit users can open and read the form, but with the button disabled they cannot reach
        ' Check or the save path.
        If BCCAS.Current.User.IsAUDIT Then
            Me.BtnAdd.Enabled = False
        End If

        If _userOperation = ELSANOR.Action.ACTION_ADD Then
            Me.Text = "Добавление информации о переоформлении паспорта сделки"
            Me.BtnAdd.Text = "Добавить"

            Call CalcNextPereof()
        Else
            Me.Text = "Коррекция информации о переоформлении паспорта сделки"
            Me.BtnAdd.Text = "Записать"

            Call FillFields()
        End If
    End Sub

    Private Sub FillFields()
        ' Each of the six columns is located by name through TSGrids.GetColNumberByName on the
        ' grid's current row. A DBNull cell gives an empty box, and any other value is trimmed.
        If IsDBNull(FrmPS_MOD.FGrid(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "N_PS_MOD"))) Then
            Me.tbN_PS_MOD.Text = ""
        Else
            Me.tbN_PS_MOD.Text = Trim(CStr(FrmPS_MOD.FGrid(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "N_PS_MOD"))))
        End If

        If IsDBNull(FrmPS_MOD.FGrid(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "D_PS_MOD"))) Then
            Me.tbD_PS_MOD.Text = ""
        Else
            ' Dates are parsed with CDate and rewritten as dd.MM.yyyy, the same pattern
            ' BtnAdd_Click uses when it converts the boxes back. For example, a stored value of 5
            ' March 2021 appears as 05.03.2021.
            Me.tbD_PS_MOD.Text = Format(CDate(Trim(CStr(FrmPS_MOD.FGrid(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "D_PS_MOD"))))), "dd.MM.yyyy")
        End If

        If IsDBNull(FrmPS_MOD.FGrid(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "D_SIGN_PEREOF"))) Then
            Me.tbD_SIGN_PEREOF.Text = ""
        Else
            Me.tbD_SIGN_PEREOF.Text = Format(CDate(Trim(CStr(FrmPS_MOD.FGrid(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "D_SIGN_PEREOF"))))), "dd.MM.yyyy")
        End If

        If IsDBNull(FrmPS_MOD.FGrid(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "N_DOC_PEREOF"))) Then
            Me.tbN_DOC_PEREOF.Text = ""
        Else
            Me.tbN_DOC_PEREOF.Text = Trim(CStr(FrmPS_MOD.FGrid(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "N_DOC_PEREOF"))))
        End If

        If IsDBNull(FrmPS_MOD.FGrid(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "D_PRED_PEREOF"))) Then
            Me.tbD_PRED_PEREOF.Text = ""
        Else
            Me.tbD_PRED_PEREOF.Text = Format(CDate(Trim(CStr(FrmPS_MOD.FGrid(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "D_PRED_PEREOF"))))), "dd.MM.yyyy")
        End If

        If IsDBNull(FrmPS_MOD.FGrid(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "PRIM"))) Then
            Me.tbPRIM.Text = ""
        Else
            Me.tbPRIM.Text = Trim(CStr(FrmPS_MOD.FGrid(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "PRIM"))))
        End If
    End Sub

    ''' <summary>
    ''' Proposes one more than the largest N_PS_MOD among all PS_MODCount rows, so gaps are not
    ''' reused. For example, rows numbered 1, 3 and 2 give 4, and an empty grid gives 1. All three
    ''' dates default to Common.gBaseDate.
    ''' </summary>
    Private Sub CalcNextPereof()
        Dim i As Integer = 0
        Dim maxN_PS_MOD As Integer = 0
        Dim currentN_PS_MOD As Integer = 0

        If FrmPS_MOD.PS_MODCount = 0 Then
            ' The integer 1 is converted implicitly to the text "1".
            tbN_PS_MOD.Text = 1
        Else
            For i = 0 To FrmPS_MOD.PS_MODCount - 1
                currentN_PS_MOD = System.Convert.ToInt32(FrmPS_MOD.FGrid(i, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "N_PS_MOD")))

                If currentN_PS_MOD > maxN_PS_MOD Then
                    maxN_PS_MOD = currentN_PS_MOD
                End If
            Next

            tbN_PS_MOD.Text = (maxN_PS_MOD + 1).ToString()
        End If

        tbD_PS_MOD.Text = Common.FormatDateForDDdotMMdotYYYY(Common.gBaseDate)
        tbD_SIGN_PEREOF.Text = Common.FormatDateForDDdotMMdotYYYY(Common.gBaseDate)
        tbD_PRED_PEREOF.Text = Common.FormatDateForDDdotMMdotYYYY(Common.gBaseDate)
    End Sub

    ''' <summary>
    ''' Nothing is sent unless Check passes. The command is then built for the current mode,
    ''' executed, and its result is mapped to a message, a grid refresh and a row reselection.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim intMOD_ID As Integer
        If Check() Then
            Dim sqlCommand As SqlClient.SqlCommand
            If _userOperation = ELSANOR.Action.ACTION_ADD Then
                ' Both procedures receive the same parameter list; only the handling of @MOD_ID
                ' differs between the modes.
                sqlCommand = BCCAS.Current.Sql.NewSqlCommand("PS_MOD_INSERT", CommandType.StoredProcedure)
            Else
                sqlCommand = BCCAS.Current.Sql.NewSqlCommand("PS_MOD_UPDATE", CommandType.StoredProcedure)
            End If

            With sqlCommand
                .Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
                .Parameters.AddWithValue("@PS_ID", _ps_id)


                If _userOperation = ELSANOR.Action.ACTION_ADD Then
                    ' In add mode, the procedure returns the new record's id through this output
                    ' parameter. It is read after execution to find the new row in the reloaded
                    ' grid.
                    .Parameters.AddWithValue("@MOD_ID", 0).Direction = ParameterDirection.Output
                Else
                    ' The id is taken from the current row before Load_Grid rebuilds the grid.
                    ' That way, the reselection after the save still knows which record was
                    ' edited.
                    intMOD_ID = FrmPS_MOD.FGrid(FrmPS_MOD.FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "MOD_ID"))
                    .Parameters.AddWithValue("@MOD_ID", intMOD_ID)
                End If

                .Parameters.AddWithValue("@N_PS_MOD", tbN_PS_MOD.Text.Trim)
                ' Check guarantees that this date is present, so it goes through
                ' BCCAS.Convert.Date. The two optional dates and the text fields go through the
                ' BCCAS.Convert.SQL helpers instead.
                .Parameters.AddWithValue("@D_PS_MOD", BCCAS.Convert.Date.FromString(tbD_PS_MOD.Text, "dd.MM.yyyy"))
                .Parameters.AddWithValue("@D_PRED_PEREOF", BCCAS.Convert.SQL.DateTimeFromString(tbD_PRED_PEREOF.Text, "dd.MM.yyyy"))
                .Parameters.AddWithValue("@N_DOC_PEREOF", BCCAS.Convert.SQL.StringFromString(tbN_DOC_PEREOF.Text))
                .Parameters.AddWithValue("@D_SIGN_PEREOF", BCCAS.Convert.SQL.DateTimeFromString(tbD_SIGN_PEREOF.Text, "dd.MM.yyyy"))
                .Parameters.AddWithValue("@PRIM", BCCAS.Convert.SQL.StringFromString(tbPRIM.Text))
                .Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            End With


            Dim execInfo As BCCAS.Security.ExecuteInfo
            execInfo = BCCAS.Security.Sql.ExecuteCommand(sqlCommand)
            ' Status tells whether the command itself ran. ReturnValue is the procedure's own
            ' result code, and a code not listed below produces no message at all.
            If execInfo.Status = BCCAS.Security.ExecuteCommandStatus.SUCCESSFUL Then
                Select Case execInfo.ReturnValue
                    Case BCCAS.SPReturnValue.SUCCESSFUL                     '0 все корректно
                        ' The grid is reloaded first because ChangePS_MODInForm searches the
                        ' refreshed rows for the id.
                        Call FrmPS_MOD.Load_Grid(_resident_id, _ps_id)

                        If _userOperation = ELSANOR.Action.ACTION_ADD Then
                            Call Me.ChangePS_MODInForm(sqlCommand.Parameters("@MOD_ID").Value)
                            BCCAS.Message.Information("Информация добавлена.", Me.Text)
                            ' After an add, the boxes are emptied and the dialog stays open for
                            ' the next entry. Unlike Load, this does not propose a new number or
                            ' default dates.
                            Call ClsFields()
                        Else
                            Call Me.ChangePS_MODInForm(intMOD_ID)
                            BCCAS.Message.Information("Информация изменена.", Me.Text)
                        End If
                    Case BCCAS.SPReturnValue.CKK_PS_MOD_DOUBLE_N_PS_MOD     '30 дублирование номера переоформления ПС
                        BCCAS.Message.Warning("Дублирование номера переоформления ПС.", "Укажите корректный номер переоформления.", Me.Text)

                        ' A duplicate number is reported by the procedure, not by Check, so focus
                        ' goes back to the number box for correction.
                        Me.tbN_PS_MOD.Select()
                    Case BCCAS.SPReturnValue.REGISTRATION_EVENT_FAILED      '50 ошибка при регистрации события
                        BCCAS.Message.Warning("Ошибка при регистрации события.", Me.Text)
                    Case BCCAS.SPReturnValue.FAILED                         '100 ошибка

                        If _userOperation = ELSANOR.Action.ACTION_ADD Then
                            BCCAS.Message.Warning("Ошибка при добавлении переоформления ПС.", Me.Text)
                        Else
                            BCCAS.Message.Warning("Ошибка при коррекции информации о переоформлении ПС.", Me.Text)
                        End If
                End Select
            Else
                If _userOperation = ELSANOR.Action.ACTION_ADD Then
                    BCCAS.Message.Error("Ошибка при добавлении переоформления ПС.", execInfo.Error, Me.Text)
                Else
                    BCCAS.Message.Error("Ошибка при коррекции информации о переоформлении ПС.", execInfo.Error, Me.Text)
                End If
            End If
        End If
    End Sub

    Private Sub ClsFields()
        Me.tbN_PS_MOD.Text = ""
        Me.tbD_PS_MOD.Text = ""
        Me.tbD_SIGN_PEREOF.Text = ""
        Me.tbN_DOC_PEREOF.Text = ""
        Me.tbD_PRED_PEREOF.Text = ""
        Me.tbPRIM.Text = ""
    End Sub

    ''' <summary>
    ''' Clears the selection on every row and remembers the last row whose MOD_ID equals the given
    ''' id. That row becomes current and selected; if none matches, row 0 is used when the grid has
    ''' rows. For example, with MOD_IDs 7, 12 and 9, an id of 12 selects index 1.
    ''' </summary>
    Public Sub ChangePS_MODInForm(ByVal intNewMOD_ID As Integer)
        Dim intRowIndex As Integer = 0
        Dim blnRowFinded As Boolean = False
        Dim intNewRowIndex As Integer

        For intRowIndex = 0 To FrmPS_MOD.PS_MODCount - 1
            FrmPS_MOD.FGrid.UnSelect(intRowIndex)
            If CInt(FrmPS_MOD.FGrid(intRowIndex, TSGrids.GetColNumberByName(FrmPS_MOD.FTS, FrmPS_MOD.FTSColumnsCount, "MOD_ID"))) = intNewMOD_ID Then
                blnRowFinded = True
                intNewRowIndex = intRowIndex
            End If
        Next
        If blnRowFinded Then
            FrmPS_MOD.FGrid.CurrentRowIndex = intNewRowIndex
            FrmPS_MOD.FGrid.Select(intNewRowIndex)
        Else
            If FrmPS_MOD.PS_MODCount > 0 Then
                FrmPS_MOD.FGrid.CurrentRowIndex = 0
                FrmPS_MOD.FGrid.Select(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure, which beeps, shows a
    ''' message, focuses the offending box and returns False. The number is required, and the
    ''' reissue date is required and must lie between FrmPS_MOD.D_PS, when that is set, and
    ''' Common.gBaseDate. The signing and submission dates are optional.
    ''' </summary>
    Private Function Check() As Boolean
        Dim blnAllOK As Boolean = True

        If tbN_PS_MOD.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует номер переоформления паспорта сделки.", MsgBoxStyle.Exclamation, Me.Text)
            tbN_PS_MOD.Focus()
            blnAllOK = False
        ElseIf CInt(tbN_PS_MOD.Text.Trim) < 1 OrElse CInt(tbN_PS_MOD.Text.Trim) > 359 Then
            Beep()
            MsgBox("Допустимый диапазон номеров переоформления Паспорта сделки с 01 до 359." & ControlChars.CrLf & "Обратитесь к разработчикам за консультацией.", MsgBoxStyle.Exclamation, Me.Text)
            tbN_PS_MOD.Focus()
            blnAllOK = False
        Else
            If tbD_PS_MOD.Text.Trim.Length > 0 Then
                ' Both sides of each date comparison go through Common.FormatDateForEqual, and the
                ' base date is first formatted as dd.MM.yyyy to match the boxes.
                If Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PS_MOD.Focus()
                    blnAllOK = False
                    ' Jumping to lM1 skips every later check, so one click shows at most one
                    ' message.
                    GoTo lM1
                ElseIf FrmPS_MOD.D_PS.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) < Common.FormatDateForEqual(FrmPS_MOD.D_PS.Trim) Then
                    Beep()
                    MsgBox("Дата должна быть больше или равна дате оформления ПС.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PS_MOD.Focus()
                    blnAllOK = False
                    GoTo lM1
                End If
            Else
                Beep()
                MsgBox("Отсутствует дата переоформления паспорта сделки.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PS_MOD.Focus()
                blnAllOK = False
                GoTo lM1
            End If

' When filled, the signing date may not be later than the base date or than the reissue date
' checked just above.
lM0:        If tbD_SIGN_PEREOF.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbD_SIGN_PEREOF.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_SIGN_PEREOF.Focus()
                    blnAllOK = False
                    GoTo lM1
                ElseIf Common.FormatDateForEqual(tbD_SIGN_PEREOF.Text.Trim) > Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) Then
                    Beep()
                    MsgBox("Дата подписания документа-основания для переоформления ПС должна быть не больше даты переоформления ПС.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_SIGN_PEREOF.Focus()
                    blnAllOK = False
                    GoTo lM1
                End If

            End If

            ' When filled, the submission date may not be later than the base date or the reissue
            ' date. If a signing date is given, it may not be earlier than that date either. For
            ' example, signing on 10.03, submission on 09.03 and reissue on 12.03 fail on the last
            ' rule.
            If tbD_PRED_PEREOF.Text.Trim.Length > 0 Then
                If Common.FormatDateForEqual(tbD_PRED_PEREOF.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
                    Beep()
                    MsgBox("Дата должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PRED_PEREOF.Focus()
                    blnAllOK = False
                ElseIf Common.FormatDateForEqual(tbD_PRED_PEREOF.Text.Trim) > Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) Then
                    Beep()
                    MsgBox("Дата представления документов в банк для переоформления ПС должна быть не больше даты переоформления ПС.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PRED_PEREOF.Focus()
                    blnAllOK = False
                ElseIf tbD_SIGN_PEREOF.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_PRED_PEREOF.Text.Trim) < Common.FormatDateForEqual(tbD_SIGN_PEREOF.Text.Trim) Then
                    Beep()
                    MsgBox("Дата представления документов в банк для переоформления ПС не может быть раньше даты подписания документа-основания для переоформления ПС.", MsgBoxStyle.Exclamation, Me.Text)
                    tbD_PRED_PEREOF.Focus()
                    blnAllOK = False
                End If
            End If
        End If
lM1:
        Return blnAllOK
    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' On entry the caret goes to the start of the text with nothing selected; every text box's
    ''' GotFocus handler does the same.
    ''' </summary>
    Private Sub tbN_PS_MOD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_MOD.GotFocus
        Me.tbN_PS_MOD.SelectionLength = 0
        Me.tbN_PS_MOD.SelectionStart = 0
    End Sub

    Private Sub tbN_PS_MOD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS_MOD.KeyDown
        ' Enter acts like Tab here. Marking the key handled keeps it from reaching the box, and
        ' SelectNextControl follows the tab order and wraps around.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PS_MOD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD.GotFocus
        Me.tbD_PS_MOD.SelectionLength = 0
        Me.tbD_PS_MOD.SelectionStart = 0
    End Sub

    Private Sub tbD_PS_MOD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PS_MOD.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Typing is filtered as it happens, and the full date is reformatted only on LostFocus. The
    ''' text that Check and BtnAdd_Click read is therefore the reformatted one.
    ''' </summary>
    Private Sub tbD_PS_MOD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD.TextChanged
        Call Common.FiltrInputDate(Me.tbD_PS_MOD)
    End Sub

    Private Sub tbD_PS_MOD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD.LostFocus
        Call Common.FormatInputDate(Me.tbD_PS_MOD)
    End Sub

    ''' <summary>
    ''' Carriage-return characters arriving at the form level are marked handled.
    ''' </summary>
    Private Sub FrmPS_MODD_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbPRIM_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPRIM.GotFocus
        Me.tbPRIM.SelectionLength = 0
        Me.tbPRIM.SelectionStart = 0
    End Sub

    ''' <summary>
    ''' Unlike the other boxes, Enter here does not set Handled and sends focus straight back to the
    ''' number box.
    ''' </summary>
    Private Sub tbPRIM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbN_PS_MOD.Focus()
        End If
    End Sub

    ''' <summary>
    ''' After filtering, the label shows the number as converted by Common.ConvertN_PS_MOD_To_Str
    ''' plus a suffix, or nothing when the box is empty. Refresh repaints the label immediately
    ''' while the user types.
    ''' </summary>
    Private Sub tbN_PS_MOD_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_MOD.TextChanged
        Call Common.FiltrInputNumber(Me.tbN_PS_MOD)
        If Me.tbN_PS_MOD.Text.Trim.Length > 0 Then
            Me.lbN_PS_MOD.Text = Common.ConvertN_PS_MOD_To_Str(Me.tbN_PS_MOD.Text)
            Me.lbN_PS_MOD.Text &= " - для печатной формы"
        Else
            Me.lbN_PS_MOD.Text = ""
        End If
        Me.lbN_PS_MOD.Refresh()

    End Sub

    ''' <summary>
    ''' The signing and submission date boxes use the same filter-on-change and format-on-LostFocus
    ''' pair as the reissue date.
    ''' </summary>
    Private Sub tbD_SIGN_PEREOF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SIGN_PEREOF.TextChanged
        Call Common.FiltrInputDate(Me.tbD_SIGN_PEREOF)
    End Sub

    Private Sub tbD_SIGN_PEREOF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SIGN_PEREOF.GotFocus
        Me.tbD_SIGN_PEREOF.SelectionLength = 0
        Me.tbD_SIGN_PEREOF.SelectionStart = 0
    End Sub

    Private Sub tbD_SIGN_PEREOF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SIGN_PEREOF.LostFocus
        Call Common.FormatInputDate(Me.tbD_SIGN_PEREOF)
    End Sub

    Private Sub tbD_PRED_PEREOF_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.TextChanged
        Call Common.FiltrInputDate(Me.tbD_PRED_PEREOF)
    End Sub

    Private Sub tbD_PRED_PEREOF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.GotFocus
        Me.tbD_PRED_PEREOF.SelectionLength = 0
        Me.tbD_PRED_PEREOF.SelectionStart = 0
    End Sub

    Private Sub tbD_PRED_PEREOF_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_PEREOF.LostFocus
        Call Common.FormatInputDate(Me.tbD_PRED_PEREOF)
    End Sub

    Private Sub tbD_SIGN_PEREOF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SIGN_PEREOF.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PRED_PEREOF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_PEREOF.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbN_DOC_PEREOF_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_DOC_PEREOF.GotFocus
        Me.tbN_DOC_PEREOF.SelectionLength = 0
        Me.tbN_DOC_PEREOF.SelectionStart = 0
    End Sub

    Private Sub tbN_DOC_PEREOF_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_DOC_PEREOF.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

End Class
