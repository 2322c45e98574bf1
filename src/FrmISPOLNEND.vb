Public Class FrmISPOLNEND

    Private _user_operation As Action
    Private _resident_id As Integer
    Private _ps_id As Integer
    Private _pd_id As Integer
    ''' <summary>
    ''' Set only by FillFields from a non-empty PR_CLOSE column, so it stays False in add mode and
    ''' makes the form read-only.
    ''' </summary>
    Private _pr_close As Boolean = False

    Public Sub New(ByVal action As Action, ByVal resident_id As Integer, Optional ByVal ps_id As Integer = 0, Optional ByVal pd_id As Integer = 0)

        ' Этот вызов является обязательным для конструктора форм Windows.
        InitializeComponent()

        ' Добавьте все код инициализации после вызова InitializeComponent().
        _user_operation = action
        _resident_id = resident_id
        _ps_id = ps_id
        _pd_id = pd_id

        cmbKODZ.Items.Clear()
        ' When the loader returns 0, the selection is cleared so the combo opens with no item
        ' chosen.
        If Read_IZMEN_ZADOL(cmbKODZ) = 0 Then
            cmbKODZ.SelectedIndex = -1
        End If

        cmbVALK.Items.Clear()
        cmbNameVALK.Items.Clear()
        ' The currency codes and names are loaded into two parallel combos; the index syncing
        ' handlers below depend on both lists having the same order.
        If PSVALWRead(_resident_id, _ps_id, cmbVALK, cmbNameVALK) = 0 Then
            cmbVALK.SelectedIndex = -1
        End If

        If _user_operation = Action.AddRecord Then
            Me.Text = "Добавление сведений об исполнении обязательств иным способом"
            BtnAdd.Text = "Добавить"
        Else
            Me.Text = "Редактирование сведений об исполнении обязательств иным способом"
            BtnAdd.Text = "Записать"
            ' FillFields must run before the read-only check below, because that check reads
            ' _pr_close, which only FillFields sets.
            FillFields()
        End If

        ' Audit users and closed records both get a view-only form: the save button is hidden, but
        ' the fields stay as they are.
        If _pr_close Or BCCAS.Current.User.IsAUDIT Then
            Me.Text = "Просмотр сведений об исполнении обязательств иным способом"
            BtnAdd.Visible = False
            If _pr_close Then
                Me.Text = Me.Text + " (информация закрыта для редактирования)"
            End If
        End If

    End Sub

    Private Sub FrmISPOLNEND_Load(sender As Object, e As EventArgs) Handles Me.Load

        SetLabelsBold(Me)

    End Sub

    Private Sub FillFields()

        ' Fetches the single record identified by bank, resident, PS id and _pd_id, which is
        ' passed as @IS_ID.
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.ISPOLNEN_SELECT_BY_ID", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
            .AddWithValue("@IS_ID", _pd_id)
        End With

        Dim r_dt = BCCAS.Security.Sql.ExecuteQuery(cmd)
        ' A true Status is treated here as a failed query, so the fields are left empty.
        If r_dt.Status Then
            BCCAS.Message.Error("Ошибка чтения информации из базы данных.", r_dt.Error, Me.Text)
            Exit Sub
        End If

        ' Only the first returned row is read.
        With r_dt.DT.Rows(0)
            tbD_DOC.Text = If(Not IsDBNull(.Item("D_DOC")), Format(.Item("D_DOC"), "dd.MM.yyyy"), "")
            ' KODZ is matched with FindString, a prefix match, while VALK below needs an exact
            ' match; selecting VALK also selects the matching name through
            ' cmbVALK_SelectedIndexChanged.
            cmbKODZ.SelectedIndex = cmbKODZ.FindString(.Item("KODZ").ToString)
            cmbVALK.SelectedIndex = cmbVALK.FindStringExact(.Item("VALK").ToString)
            tbSUMK.Text = .Item("SUMK").ToString
            tbPRIM.Text = .Item("PRIM").ToString

            ' Any non-empty PR_CLOSE value, whatever it holds, marks the record as closed.
            If .Item("PR_CLOSE").ToString.Length > 0 Then
                _pr_close = True
            End If
        End With

    End Sub

    Private Sub BtnAdd_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdd.Click

        Dim dsModul As DataSet = New DataSet()

        ' Nothing is sent to the database unless every check in Check passes.
        If Check() = True Then

            If _user_operation = Action.AddRecord Then
                Try
                    Dim rc As Integer
                    ' Bank, resident, PS and user ids are written into the command text, while the
                    ' user-entered values are bound as parameters below.
                    Dim adapt As SqlClient.SqlDataAdapter = _
                        New SqlClient.SqlDataAdapter("EXECUTE ISPOLNEN_INSERT @BANK_ID       = " + _
                                BCCAS.Current.Bank.ID.ToString + ", @RESIDENT_ID   = " + _resident_id.ToString + _
                                ", @PS_ID         = " + _ps_id.ToString + ", @D_DOC         = @D_DOC" + _
                                ", @KODZ          = @KODZ,  @SUMK          = @SUMK" + _
                                ", @VALK          = @VALK,  @PRIM          = @PRIM" + _
                                    ", @UID" + vbTab + vbTab + "   = " + BCCAS.Current.User.UID.ToString + ", @RC            = 0," + _
                                    " @IS_ID         = 0", gConString)
                    ' The date must be exactly dd.MM.yyyy; if parsing fails, the exception is
                    ' caught below and reported as an insert error.
                    adapt.SelectCommand.Parameters.AddWithValue("@D_DOC", DateTime.ParseExact(tbD_DOC.Text.Trim, "dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture))
                    ' The sum is normalized by FormatSumForSQL and then parsed with the invariant
                    ' culture, so a thousands separator is allowed and the decimal point is a dot.
                    adapt.SelectCommand.Parameters.AddWithValue("@SUMK", Decimal.Parse(FormatSumForSQL(tbSUMK.Text.Trim), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture))
                    adapt.SelectCommand.Parameters.AddWithValue("@KODZ", Trim$(cmbKODZ.Text))
                    adapt.SelectCommand.Parameters.AddWithValue("@VALK", Trim$(cmbVALK.Text))
                    ' A blank note is stored as NULL and not as an empty string.
                    adapt.SelectCommand.Parameters.AddWithValue("@PRIM", IIf(Len(Trim$(tbPRIM.Text)) = 0, DBNull.Value, Trim$(tbPRIM.Text)))
                    adapt.SelectCommand.CommandTimeout = gCommandTimeout
                    adapt.Fill(dsModul)
                    ' The procedure returns its result code in an RC column of the first row.
                    rc = dsModul.Tables(0).Rows(0).Item("RC")
                    ' Only RC 0 closes the form; for the listed error codes the form stays open
                    ' with the input kept, and any other code shows no message.
                    Select Case rc
                        Case 0
                            MsgBox("Информация добавлена в базу данных.", MsgBoxStyle.Information, Me.Text)
                            Me.Close()
                        Case 10
                            MsgError("Ошибка при добавлении.", Me.Text)
                        Case 20
                            MsgError("Ошибка при вычислении идентификатора.", Me.Text)
                        Case 40
                            MsgError("Код валюты цены кредитного договора не найден в справочнике.", Me.Text)
                        Case 60
                            MsgError("Код основания изменения задолженности не найден в справочнике.", Me.Text)
                        Case 100
                            MsgError("Ошибка при регистрации события.", Me.Text)
                    End Select
                Catch ex As Exception
                    MsgError("Ошибка при добавлении информации." + vbCrLf + ex.ToString, Me.Text)
                Finally
                    ' Runs after success, a reported RC or an exception.
                    gConString.Close()
                End Try
            Else
                Try
                    Dim rc As Integer
                    ' Same layout as the insert, but it also passes the existing record id as
                    ' @IS_ID.
                    Dim adapt As SqlClient.SqlDataAdapter = _
                        New SqlClient.SqlDataAdapter("EXECUTE ISPOLNEN_UPDATE @BANK_ID       = " + _
                                BCCAS.Current.Bank.ID.ToString + ", @RESIDENT_ID   = " + _
                                _resident_id.ToString + ", @PS_ID         = " + _ps_id.ToString + ", @IS_ID         = " + _pd_id.ToString + _
                                ", @D_DOC         = @D_DOC" + _
                                ", @KODZ          = @KODZ,  @SUMK          = @SUMK" + _
                                ", @VALK          = @VALK,  @PRIM          = @PRIM" + _
                                ", @UID" + vbTab + vbTab + "   = " + BCCAS.Current.User.UID.ToString + ", @RC            = 0", gConString)
                    adapt.SelectCommand.Parameters.AddWithValue("@D_DOC", DateTime.ParseExact(tbD_DOC.Text.Trim, "dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture))
                    adapt.SelectCommand.Parameters.AddWithValue("@SUMK", Decimal.Parse(FormatSumForSQL(tbSUMK.Text.Trim), System.Globalization.NumberStyles.Number, System.Globalization.CultureInfo.InvariantCulture))
                    adapt.SelectCommand.Parameters.AddWithValue("@KODZ", Trim$(cmbKODZ.Text))
                    adapt.SelectCommand.Parameters.AddWithValue("@VALK", Trim$(cmbVALK.Text))
                    adapt.SelectCommand.Parameters.AddWithValue("@PRIM", IIf(Len(Trim$(tbPRIM.Text)) = 0, DBNull.Value, Trim$(tbPRIM.Text)))
                    ' Clears the dataset before filling, so Tables(0) holds only this call's
                    ' result.
                    dsModul.Clear()
                    adapt.SelectCommand.CommandTimeout = gCommandTimeout
                    adapt.Fill(dsModul)
                    rc = dsModul.Tables(0).Rows(0).Item("RC")
                    ' Unlike the insert, there is no separate message for code 20 here.
                    Select Case rc
                        Case 0
                            MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                            Me.Close()
                        Case 10
                            MsgError("Ошибка при редактировании.", Me.Text)
                        Case 40
                            MsgError("Код валюты цены кредитного договора не найден в справочнике.", Me.Text)
                        Case 60
                            MsgError("Код основания изменения задолженности не найден в справочнике.", Me.Text)
                        Case 100
                            MsgError("Ошибка при регистрации события.", Me.Text)
                    End Select
                Catch ex As Exception
                    MsgError("Ошибка при изменении информации." + vbCrLf + ex.ToString, Me.Text)
                Finally
                    gConString.Close()
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shared, so a list or grid can delete a record without building the form; it asks for
    ''' confirmation first.
    ''' </summary>
    Public Shared Sub DeleteISPOLNEN(ByVal resident_id As Integer, _
                                ByVal ps_id As Integer, ByVal pd_id As Integer)

        Dim dsModul As DataSet = New DataSet()

        ' DefaultButton2 makes Cancel the default button, so pressing Enter alone does not delete.
        If MsgBox("Вы действительно хотите удалить сведения об исполнении обязательств иным способом ?", _
            MsgBoxStyle.DefaultButton2 + MsgBoxStyle.OkCancel + _
            MsgBoxStyle.Question, "Удаление сведений об исполнении обязательств иным способом") = MsgBoxResult.Ok Then
            Try
                Dim rc As Integer
                Dim adapt As SqlClient.SqlDataAdapter = _
                    New SqlClient.SqlDataAdapter("EXECUTE ISPOLNEN_DELETE  @BANK_ID     = " + _
                        BCCAS.Current.Bank.ID.ToString + ", @RESIDENT_ID = " + resident_id.ToString + _
                        ", @PS_ID       = " + ps_id.ToString + ", @IS_ID       = " + pd_id.ToString + _
                        ", @UID" + vbTab + vbTab + "   = " + BCCAS.Current.User.UID.ToString + ", @RC          = 0", _
                        gConString)
                adapt.SelectCommand.CommandTimeout = gCommandTimeout
                adapt.Fill(dsModul)
                rc = dsModul.Tables(0).Rows(0).Item("RC")
                ' Only RC 10 produces an error message; other non-zero codes end without any
                ' feedback.
                If rc <> 0 Then
                    If rc = 10 Then MsgError("Ошибка при удалении сведений об исполнении обязательств иным способом.", _
                            "Удаление сведений об исполнении обязательств иным способом")
                Else
                    MsgBox("Изменения внесены в базу данных.", _
                    MsgBoxStyle.Information, "Удаление сведений об исполнении обязательств иным способом")
                End If
            Catch ex As Exception
                ' Unlike the form's save errors, the exception text is not shown here.
                MsgError("Ошибка при удалении сведений об исполнении обязательств иным способом.", _
                            "Удаление сведений об исполнении обязательств иным способом")
            Finally
                gConString.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns True unless a check fails; the checks run in order, and the first failure beeps,
    ''' explains, focuses the field in question and stops.
    ''' </summary>
    Private Function Check() As Boolean

        Check = True

        If Len(tbD_DOC.Text.Trim) = 0 Then
            Beep()
            MsgBox("Некорректное значение даты оформления документа.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_DOC.Focus()
            Check = False ' Введена некорректная дата оформления документа
            Exit Function

        ElseIf FormatDateForEqual(tbD_DOC.Text.Trim) >= FormatDateForEqual("01.10.2012") Then
            Beep()
            MsgBox("Для указания сведений об исполнении обязательств иным способом с 01.10.2012 г. используйте подтверждающие документы.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_DOC.Focus()
            Check = False ' Введена дата оформления документа >= 01.10.2012
            Exit Function

        ElseIf CompareDateGTNow(Trim(tbD_DOC.Text)) = False Then
            Beep()
            MsgBox("Дата оформления документа превышает текущую системную дату.", MsgBoxStyle.Exclamation, Me.Text)
            tbD_DOC.Focus()
            Check = False ' Введена дата превышающая текущую системную дату
            Exit Function

        ElseIf Len(Trim$(cmbKODZ.Text)) = 0 Then
            ' Отсутствует код основания изменения задолженности 
            Beep()
            MsgBox("Отсутствует код основания изменения задолженности.", MsgBoxStyle.Exclamation, Me.Text)
            cmbKODZ.Focus()
            Check = False
            Exit Function

        ElseIf Len(Trim$(cmbVALK.Text)) = 0 Then
            ' Отсутствует код валюты цены кредитного договора
            Beep()
            MsgBox("Отсутствует код валюты цены кредитного договора.", MsgBoxStyle.Exclamation, Me.Text)
            cmbVALK.Focus()
            Check = False
            Exit Function

        ElseIf Len(Trim$(cmbNameVALK.Text)) = 0 Then
            ' Код валюты цены кредитного договора отсутствует в справочнике
            Beep()
            MsgBox("Код валюты цены кредитного договора отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            cmbVALK.Focus()
            Check = False
            Exit Function

        ElseIf Len(Trim$(tbSUMK.Text)) = 0 Then
            ' Отсутствует сумма изменения задолженности
            Beep()
            MsgBox("Отсутствует сумма изменения задолженности.", MsgBoxStyle.Exclamation, Me.Text)
            tbSUMK.Focus()
            Check = False
            Exit Function

        End If

    End Function

    Private Sub tbD_DOC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_DOC.TextChanged
        ' Filters the date box on every change through the shared date input helper.
        FiltrInputDate(tbD_DOC)
    End Sub
    Private Sub tbD_DOC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOC.LostFocus
        ' Reformats the date when the box loses focus.
        FormatInputDate(tbD_DOC, True)
    End Sub
    Private Sub tbD_DOC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOC.GotFocus
        ' Leaves the caret in place without selecting the text on entry.
        tbD_DOC.SelectionLength = 0
    End Sub
    Private Sub tbD_DOC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_DOC.KeyDown
        ' Enter moves through the fields in a cycle: date, reason code, currency, sum, note and
        ' back to the date.
        If e.KeyCode = Keys.Enter Then cmbKODZ.Focus()
    End Sub

    Private Sub cmbVALK_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK.KeyPress

        ' Swallows the carriage return character so Enter only moves focus, which is done in
        ' KeyDown.
        If CStr(e.KeyChar) = vbCr Then e.Handled = True

    End Sub

    Private Sub cmbVALK_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK.KeyDown

        If e.KeyCode = Keys.Enter Then tbSUMK.Focus()

    End Sub

    Private Sub tbSUMK_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbSUMK.TextChanged

        ' Filters the sum box on every change through the shared sum helper.
        FiltrInputSumMinus(tbSUMK)

    End Sub

    Private Sub tbSUMK_LostFocus(sender As System.Object, e As System.EventArgs) Handles tbSUMK.LostFocus

        ' Reformats the sum on leaving the box; 16 is passed to the shared helper as given.
        FormatInputSum(tbSUMK, 16)

    End Sub

    Private Sub tbSUMK_GotFocus(sender As System.Object, e As System.EventArgs) Handles tbSUMK.GotFocus

        tbSUMK.SelectionLength = 0

    End Sub

    Private Sub tbSUMK_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK.KeyDown

        If e.KeyCode = Keys.Enter Then tbPRIM.Focus()

    End Sub

    Private Sub cmbVALK_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbVALK.SelectedIndexChanged

        ' Keeps the name combo on the same index as the code combo; setting an index that is
        ' already current does not change the selection, so the two handlers do not keep calling
        ' each other.
        cmbNameVALK.SelectedIndex = cmbVALK.SelectedIndex

    End Sub

    Private Sub cmbVALK_Validated(sender As System.Object, e As System.EventArgs) Handles cmbVALK.Validated

        ' A typed code is accepted only if it matches a list item exactly.
        If Len(cmbVALK.Text.Trim) <> 0 Then
            cmbVALK.SelectedIndex = cmbVALK.FindStringExact(cmbVALK.Text.Trim)
            If cmbVALK.SelectedIndex < 0 Then
                MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                cmbVALK.Focus()
                ' Clearing the name makes Check reject the save until a known code is chosen.
                cmbNameVALK.SelectedIndex = -1
            End If
        Else
            cmbNameVALK.SelectedIndex = -1
        End If

    End Sub


    Private Sub cmbNameVALK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        ' Choosing a currency by name selects its code at the same index.
        cmbVALK.SelectedIndex = cmbNameVALK.SelectedIndex
    End Sub

    Private Sub FrmISPOLNEND_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Also swallows Enter at form level, so it does nothing beyond the KeyDown focus moves.
        If CStr(e.KeyChar) = vbCr Then e.Handled = True
    End Sub

    Private Sub BtnExit_Click(sender As System.Object, e As System.EventArgs) Handles BtnExit.Click
        ' Closes without saving; nothing entered is kept.
        Me.Close()

    End Sub

    Private Sub cmbKODZ_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKODZ.SelectedIndexChanged

    End Sub

    Private Sub cmbKODZ_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbKODZ.KeyDown

        ' Next stop in the Enter cycle after the reason code.
        If e.KeyCode = Keys.Enter Then cmbVALK.Focus()

    End Sub

    Private Sub cmbKODZ_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODZ.KeyPress

        ' As for the currency combo, the carriage return character is swallowed.
        If CStr(e.KeyChar) = vbCr Then e.Handled = True

    End Sub
  
    Private Sub tbPRIM_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tbPRIM.KeyPress

        ' Keeps Enter from being typed into the note.
        If CStr(e.KeyChar) = vbCr Then e.Handled = True

    End Sub

    Private Sub tbPRIM_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM.KeyDown

        ' The note is the last field; Enter goes back to the date and does not save.
        If e.KeyCode = Keys.Enter Then tbD_DOC.Focus()

    End Sub
End Class
