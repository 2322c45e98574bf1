' A Windows Forms dialog that adds or edits a single debt-change entry for a client and a PS, and
' a shared routine that deletes such an entry. The constructor stores the keys and the mode, fills
' both combo boxes and, in edit mode, loads the saved row through FillFields. BtnAdd_Click runs
' Check first and then calls either the insert or the update stored procedure, reading a return
' code from the first result row. The currency handlers keep the currency name and the btnCalc
' button in step with the combos, and btnCalc fills the sum from a server-side calculation.
Imports System.Data
Imports System.Data.SqlClient

Public Class FrmZADOLD
    ''' <summary>
    ''' The mode chosen by the caller. Insert selects the insert procedure and the add captions, and
    ''' it is the only mode in which btnCalc can become enabled. Any other value is handled as an
    ''' edit of an existing entry.
    ''' </summary>
    Dim _user_operation As ELSANOR.Action
    ''' <summary>
    ''' Client and PS keys. They go unchanged into every stored procedure this form calls, including
    ''' the currency list and the sum calculation.
    ''' </summary>
    Dim _resident_id As Integer
    Dim _ps_id As Integer
    Dim _pd_id As Integer
    ''' <summary>
    ''' PS dates as dd.MM.yyyy strings, used only as bounds in Check. An empty string turns off the
    ''' matching lower or upper bound check.
    ''' </summary>
    Dim _D_PS As String
    Dim _D_CLOSE As String

    ''' <summary>
    ''' Only ps_id, D_PS, D_CLOSE and pd_id are optional. An edit needs pd_id, otherwise FillFields
    ''' asks for entry 0.
    ''' </summary>
    Public Sub New(ByVal action As ELSANOR.Action, _
                   ByVal resident_id As Integer, _
                   Optional ByVal ps_id As Integer = 0, _
                   Optional ByVal D_PS As String = "", _
                   Optional ByVal D_CLOSE As String = "", _
                   Optional ByVal pd_id As Integer = 0)

        ' Этот вызов является обязательным.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().

        _user_operation = action
        _resident_id = resident_id
        _ps_id = ps_id
        _pd_id = pd_id
        _D_PS = D_PS
        _D_CLOSE = D_CLOSE

        ' Item order matters: index 0 and index 1 are turned into the two kind codes by FillFields
        ' and BtnAdd_Click, so inserting or reordering items changes what gets saved.
        Me.cmbKOD.Items.Clear()
        Me.cmbKOD.Items.Add("Начисление начальной задолженности в новой валюте")
        Me.cmbKOD.Items.Add("Списание текущей задолженности в старой валюте")
        Me.cmbKOD.SelectedIndex = -1

        Me.cmbVALK.Items.Clear()
        ' The currency list comes from the PS. When the helper returns 0 nothing is selected, so
        ' the user must choose or type a currency.
        If PSVALWReadForCmb(_resident_id, _ps_id, Me.cmbVALK) = 0 Then
            Me.cmbVALK.SelectedIndex = -1
        End If

        If _user_operation = ELSANOR.Action.Insert Then
            Me.Text = "Добавление сведений об изменении задолженности"
            Me.BtnAdd.Text = "Добавить"
        Else
            Me.Text = "Коррекция сведений об изменении задолженности"
            Me.BtnAdd.Text = "Записать"
            ' In edit mode the calculated-sum button stays off, and every handler that re-enables
            ' it also requires Insert mode.
            Me.btnCalc.Enabled = False
            ' Called after the combos are filled, so the stored kind index and currency text have
            ' items to match against.
            FillFields()
        End If

        ' Audit users can open and view the form but can never save, because the button is
        ' disabled after any mode setup.
        If BCCAS.Current.User.IsAUDIT Then
            Me.BtnAdd.Enabled = False
        End If

    End Sub

    Private Sub FrmZADOLD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Loads the existing entry into the controls by calling PS_IZMEN_ZADOL_SELECT_BY_ID through
    ''' the BCCAS query wrapper. It reads only the first returned row. On a failed status it reports
    ''' the error and leaves the fields empty.
    ''' </summary>
    Private Sub FillFields()

        Dim sqlComm = BCCAS.Current.Sql.NewSqlCommand("dbo.PS_IZMEN_ZADOL_SELECT_BY_ID", CommandType.StoredProcedure)
        With sqlComm.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
            .AddWithValue("@IZM_ID", _pd_id)
        End With
        Dim rqInfo As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sqlComm)
        If rqInfo.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка чтения информации из базы данных.", rqInfo.Error, Me.Text)
            Exit Sub
        End If

        Dim DR As DataRow = rqInfo.DT.Rows(0)
        With DR
            ' A NULL date becomes an empty box, which Check later rejects as a missing date.
            Me.tbD_IZM.Text = If(Not IsDBNull(.Item("D_IZM")), Format(.Item("D_IZM"), "dd.MM.yyyy"), "")
            ' The stored code maps to the item index used in BtnAdd_Click. An unknown code gives -1,
            ' which leaves the kind unselected and stops the save at the kind check.
            Me.cmbKOD.SelectedIndex = Array.IndexOf(New String() {"00151", "00152"}, .Item("KOD").ToString().Trim())
            ' Setting the currency text raises cmbVALK_TextChanged, which fills tbNAMEV with the
            ' currency name and re-evaluates btnCalc.
            Me.cmbVALK.Text = .Item("VALK").ToString()
            Me.tbSUMK.Text = .Item("SUMK").ToString()
            Me.tbPRIM.Text = .Item("PRIM").ToString()
        End With
    End Sub

    ''' <summary>
    ''' Saves the form. Nothing happens unless Check passes. After a successful insert or update the
    ''' form closes, and on any other return code it stays open so the user can correct the data.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        Dim DT_SRV As SqlDataAdapter
        Dim ds_SRV As New DataSet
        Dim RC As Integer

        If Check() = True Then

            Dim KOD As String
            ' Check only tests that the kind text is non-empty, so a typed value that matches no
            ' item still gives index -1 and is stopped here.
            Select Case Me.cmbKOD.SelectedIndex
                Case 0
                    KOD = "00151"
                Case 1
                    KOD = "00152"
                Case Else
                    Common.MsgError("Отсутствует вид изменения задолженности.", Me.Text)
                    Me.cmbKOD.Focus()
                    Exit Sub
            End Select

            If _user_operation = ELSANOR.Action.Insert Then

                ' Insert also needs a client and a PS selected in the main window, even though the
                ' command itself uses the keys stored in this form.
                If MDI.CurrentID.RESIDENT_ID = 0 Then
                    Common.MsgError("Выберите Клиента Банка.", Me.Text)
                    Exit Sub
                End If

                If MDI.CurrentID.PS_ID = 0 Then
                    Common.MsgError("Выберите ПС.", Me.Text)
                    Exit Sub
                End If

                Try
                    Dim SRV_String As String
                    ' Ids, the date and the sum go into the EXEC text as literals formatted by
                    ' Common helpers, while the currency and the note are bound as parameters.
                    ' With an empty note the text passes NULL, so @PRIM_VALUE is added but left
                    ' unused. @RC and @IZM_ID are passed as 0, and the outcome is read back from
                    ' the result set.
                    SRV_String = "EXECUTE PS_IZMEN_ZADOL_INSERT @BANK_ID       = " + BCCAS.Current.Bank.ID.ToString() + _
                                                             ", @RESIDENT_ID   = " + _resident_id.ToString() + _
                                                             ", @PS_ID         = " + _ps_id.ToString() + _
                                                             ", @D_IZM         = " + Common.FormatDateForSQL(Me.tbD_IZM.Text.Trim()) + _
                                                             ", @KOD           = '" + KOD + "'" + _
                                                             ",  @VALK          = @VALK_VALUE" + _
                                                             ",  @SUMK          = " + Common.FormatSumForSQL(Me.tbSUMK.Text.Trim()) + _
                                                             ", @PRIM          = " + IIf(Me.tbPRIM.Text.Trim.Length = 0, "NULL", "@PRIM_VALUE") + "," + _
                                                           " @UID		     = " + BCCAS.Current.User.UID.ToString() + "," + _
                                                           " @RC            = 0," + _
                                                           " @IZM_ID        = 0"
                    DT_SRV = New SqlDataAdapter(SRV_String, Common.gConString)
                    DT_SRV.SelectCommand.Parameters.AddWithValue("@VALK_VALUE", Trim(Me.cmbVALK.Text))
                    DT_SRV.SelectCommand.Parameters.AddWithValue("@PRIM_VALUE", Me.tbPRIM.Text.Trim())
                    DT_SRV.SelectCommand.CommandTimeout = Common.gCommandTimeout
                    DT_SRV.Fill(ds_SRV)
                    ' The procedure's status comes from the RC column of the first row of the
                    ' first table. If no row comes back, the Catch below shows the exception
                    ' instead.
                    RC = ds_SRV.Tables(0).Rows(0)("RC")

                    ' Code 0 is the only success. Each known non-zero code maps to a specific
                    ' message, and unknown codes are shown with their number so they can be
                    ' recognised.
                    Select Case RC
                        Case 0
                            MsgBox("Информация добавлена в базу данных.", MsgBoxStyle.Information, Me.Text)
                            Me.Close()
                        Case 10
                            Common.MsgError("Ошибка при добавлении.", Me.Text)
                        Case 20
                            Common.MsgError("Ошибка при вычислении идентификатора.", Me.Text)
                        Case 40
                            Common.MsgError("Код валюты цены кредитного договора не найден в справочнике.", Me.Text)
                        Case 50
                            Common.MsgError("Код валюты цены кредитного договора не соответствует " + vbNewLine + _
                                            "коду валюты, указанному в Паспорте сделки и не найден " + vbNewLine + _
                                            "среди кодов валюты в предыдущих условиях кредитного договора.", Me.Text)

                        Case 100
                            Common.MsgError("Ошибка при регистрации события.", Me.Text)
                        Case 200
                            Common.MsgError("Ошибка при записи даты коррекции Паспорта сделки.", Me.Text)
                        Case Else
                            MsgBox("Необработанный код возврата : " + RC.ToString, MsgBoxStyle.Information, Me.Text)
                    End Select

                Catch ex As Exception
                    ' The full exception text, including the stack trace, is shown to the user.
                    Common.MsgError("Ошибка при добавлении информации." + vbNewLine + ex.ToString, Me.Text)
                Finally
                    ' Runs whether the save succeeded or threw, so the shared connection is always
                    ' closed after this call.
                    gConString.Close()
                End Try

            Else

                Try
                    Dim SRV_String As String
                    ' Same shape as the insert, except that it sends @IZM_ID = _pd_id to choose
                    ' the row and expects no new identifier back. Code 20 is not listed for
                    ' update, so it would fall to the unhandled-code message.
                    SRV_String = "EXECUTE PS_IZMEN_ZADOL_UPDATE @BANK_ID       = " + BCCAS.Current.Bank.ID.ToString() + _
                                                              ", @RESIDENT_ID   = " + _resident_id.ToString() + _
                                                              ", @PS_ID         = " + _ps_id.ToString() + _
                                                              ", @IZM_ID        = " + _pd_id.ToString() + _
                                                              ", @D_IZM         = " + Common.FormatDateForSQL(Me.tbD_IZM.Text.Trim()) + _
                                                              ", @KOD           = '" + KOD + "'" + _
                                                              ",  @SUMK          = " + Common.FormatSumForSQL(Me.tbSUMK.Text.Trim()) + _
                                                              ", @VALK          = @VALK_VALUE" + _
                                                              ",  @PRIM          = " + IIf(Me.tbPRIM.Text.Trim.Length = 0, "NULL", "@PRIM_VALUE") + "," + _
                                                            " @UID		     = " + BCCAS.Current.User.UID.ToString() + "," + _
                                                            " @RC            = 0"
                    DT_SRV = New SqlDataAdapter(SRV_String, Common.gConString)
                    DT_SRV.SelectCommand.Parameters.AddWithValue("@VALK_VALUE", Trim(Me.cmbVALK.Text))
                    DT_SRV.SelectCommand.Parameters.AddWithValue("@PRIM_VALUE", Me.tbPRIM.Text.Trim())
                    ' The DataSet was created empty in this call, so clearing it here only
                    ' guarantees that Tables(0) will come from this Fill.
                    ds_SRV.Clear()
                    DT_SRV.SelectCommand.CommandTimeout = Common.gCommandTimeout
                    DT_SRV.Fill(ds_SRV)
                    RC = ds_SRV.Tables(0).Rows(0)("RC")

                    Select Case RC
                        Case 0
                            MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                            Me.Close()
                        Case 10
                            Common.MsgError("Ошибка при коррекции.", Me.Text)
                        Case 40
                            Common.MsgError("Код валюты цены кредитного договора не найден в справочнике.", Me.Text)
                        Case 50
                            Common.MsgError("Код валюты цены кредитного договора не соответствует " + vbNewLine + _
                                            "коду валюты, указанному в Паспорте сделки и не найден " + vbNewLine + _
                                            "среди кодов валюты в предыдущих условиях кредитного договора.", Me.Text)
                        Case 100
                            Common.MsgError("Ошибка при регистрации события.", Me.Text)
                        Case 200
                            Common.MsgError("Ошибка при записи даты коррекции Паспорта сделки.", Me.Text)
                        Case Else
                            MsgBox("Необработанный код возврата : " + RC.ToString, MsgBoxStyle.Information, Me.Text)
                    End Select

                Catch ex As Exception
                    Common.MsgError("Ошибка при изменении информации." + vbNewLine + ex.ToString, Me.Text)
                Finally
                    gConString.Close()
                End Try

            End If

        End If
    End Sub

    ''' <summary>
    ''' Validates the inputs in a fixed order and stops at the first failure, putting focus on the
    ''' offending control. The Do ... Loop is a breakable block that runs once: each Exit Do leaves
    ''' the result False, and only reaching the end sets True.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        Do

            If Me.tbD_IZM.Text.Trim.Length = 0 Then  ' проверка даты изменения задолженности          
                Beep()
                MsgBox("Некорректное значение даты изменения задолженности.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbD_IZM.Focus()
                Exit Do
            End If

            ' Dates are compared as the values FormatDateForEqual returns for both sides, here
            ' against the base date gBaseDate. The PS bounds below are compared the same way.
            If FormatDateForEqual(Me.tbD_IZM.Text.Trim()) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата изменения задолженности не должна быть позже текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbD_IZM.Focus()
                Exit Do
            End If

            If Me._D_PS.Length > 0 Then
                If FormatDateForEqual(Me.tbD_IZM.Text.Trim()) < FormatDateForEqual(Me._D_PS) Then
                    Beep()
                    MsgBox("Дата изменения задолженности не должна быть раньше даты оформления ПС.", MsgBoxStyle.Exclamation, Me.Text)
                    Me.tbD_IZM.Focus()
                    Exit Do
                End If
            End If

            ' Fixed lower bound that applies whether or not a PS date was supplied.
            If FormatDateForEqual(Me.tbD_IZM.Text.Trim()) < FormatDateForEqual("18.06.2004") Then
                Beep()
                MsgBox("Дата изменения задолженности не должна быть раньше 18.06.2004.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbD_IZM.Focus()
                Exit Do
            End If

            If Me._D_CLOSE.Length > 0 Then
                If FormatDateForEqual(Me.tbD_IZM.Text.Trim()) > FormatDateForEqual(Me._D_CLOSE) Then
                    Beep()
                    MsgBox("Дата изменения задолженности не должна быть позже даты закрытия ПС.", MsgBoxStyle.Exclamation, Me.Text)
                    Me.tbD_IZM.Focus()
                    Exit Do
                End If
            End If


            If Me.cmbKOD.Text.Trim().Length = 0 Then  ' проверка кода вида изменения задолженности
                Beep()
                MsgBox("Отсутствует вид изменения задолженности.", MsgBoxStyle.Exclamation, Me.Text)
                Me.cmbKOD.Focus()
                Exit Do
            End If

            ' Any date on or after 01.10.2012 always fails here. The message sends the user to
            ' supporting-document codes instead. For example, if the character at index 19 of the
            ' PS number is "5", kind 0 suggests 12_4 and kind 1 suggests 13_3; for any other
            ' character they are 12_3 and 13_4.
            If FormatDateForEqual(Me.tbD_IZM.Text.Trim()) >= FormatDateForEqual("01.10.2012") Then
                'разрешение ввода только
                '<ПС_P>.00151: Начальная задолженность в новой валюте
                '<ПС_P>.00152: Текущая задолженность в старой валюте
                Beep()
                Dim E_txt1 As String = ""
                Dim E_txt2 As String = ""
                ' With no PS number in the main window the type shows as empty quotes, and the
                ' "else" branch of each code choice is used.
                If MDI.CurrentID.PS_N_PS.Length > 0 Then
                    E_txt2 = MDI.CurrentID.PS_N_PS.Substring(19, 1)
                End If

                If Me.cmbKOD.SelectedIndex = 0 Then
                    E_txt1 += "Для начисления начальной задолженности в новой валюте для ПС с типом '" _
                                + E_txt2 + "' используйте подтверждающие документы с кодом 12_" + IIf(E_txt2 = "5", "4", "3")
                Else
                    E_txt1 += "Для списания текущей задолженности в старой валюте для ПС с типом '" _
                                + E_txt2 + "' используйте подтверждающие документы с кодом 13_" + IIf(E_txt2 = "5", "3", "4")
                End If
                E_txt1 += "."

                MsgBox(E_txt1, MsgBoxStyle.Exclamation, Me.Text)
                Me.tbD_IZM.Focus()
                Exit Do
            End If

            If Me.cmbVALK.Text.Trim().Length = 0 Then  ' проверка кода валюты цены кредитного договора        
                Beep()
                MsgBox("Отсутствует код валюты цены кредитного договора.", MsgBoxStyle.Exclamation, Me.Text)
                Me.cmbVALK.Focus()
                Exit Do
            End If

            Dim VALW As String = ""

            ' VALW_GetName returns the currency name through VALW. An empty result means the code
            ' is not in the currency directory.
            VALW_GetName(Me.cmbVALK.Text.Trim(), VALW)

            If VALW.Trim().Length = 0 Then
                Beep()
                MsgBox("Код валюты отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
                Me.cmbVALK.Focus()
                ' Clears any name left over from an earlier valid code, so the screen does not
                ' show a name for a rejected code.
                Me.tbNAMEV.Text = ""
                Exit Do
            End If

            If Me.tbSUMK.Text.Trim().Length = 0 Then  ' проверка суммы изменения задолженности
                Beep()
                MsgBox("Отсутствует сумма изменения задолженности.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbSUMK.Focus()
                Exit Do
            End If

            ' Text that CDbl cannot convert throws and gets the same message as zero or a negative
            ' sum, so only a positive number passes.
            Try
                If CDbl(Me.tbSUMK.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы изменения задолженности.", MsgBoxStyle.Exclamation, Me.Text)
                    Me.tbSUMK.Focus()
                    Exit Do
                End If
            Catch ex As Exception
                MsgBox("Некорректное значение суммы изменения задолженности.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbSUMK.Focus()
                Exit Do
            End Try

            Check = True
            Exit Do
        Loop
    End Function

    Private Sub tbD_IZM_TextChanged(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles tbD_IZM.TextChanged
        ' The date box is filtered on every change and reformatted when it loses focus, so Check
        ' and FormatDateForSQL get the form's date format.
        Common.FiltrInputDate(Me.tbD_IZM)
    End Sub

    Private Sub tbD_IZM_LostFocus(ByVal sender As System.Object, _
                                  ByVal e As System.EventArgs) Handles tbD_IZM.LostFocus
        Common.FormatInputDate(Me.tbD_IZM, True)
    End Sub

    Private Sub tbD_IZM_GotFocus(ByVal sender As System.Object, _
                                 ByVal e As System.EventArgs) Handles tbD_IZM.GotFocus
        ' Focusing the box places the caret without selecting the existing text.
        Me.tbD_IZM.SelectionLength = 0
    End Sub

    Private Sub tbD_IZM_KeyDown(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_IZM.KeyDown
        ' Enter moves focus in a cycle: date, kind, currency, sum, note, and back to the date.
        If e.KeyCode = Keys.Return Then
            Me.cmbKOD.Focus()
        End If
    End Sub

    Private Sub cmbVALK_KeyPress(ByVal sender As System.Object, _
                                 ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALK.KeyPress
        ' The carriage-return character is swallowed here and in the other KeyPress handlers,
        ' while the matching KeyDown handler moves the focus.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbVALK_KeyDown(ByVal sender As Object, _
                                ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALK.KeyDown
        If e.KeyCode = Keys.Return Then
            Me.tbSUMK.Focus()
        End If
    End Sub

    Private Sub tbSUMK_TextChanged(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) Handles tbSUMK.TextChanged
        Common.FiltrInputSumMinus(Me.tbSUMK)
    End Sub

    Private Sub tbSUMK_LostFocus(ByVal sender As System.Object,
                                 ByVal e As System.EventArgs) Handles tbSUMK.LostFocus
        ' The sum is reformatted when the box loses focus, which happens before BtnAdd_Click reads
        ' it.
        Common.FormatInputSum(Me.tbSUMK, 16)
    End Sub

    Private Sub tbSUMK_GotFocus(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles tbSUMK.GotFocus
        Me.tbSUMK.SelectionLength = 0
    End Sub

    Private Sub tbSUMK_KeyDown(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = Keys.Return Then
            Me.tbPRIM.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps tbNAMEV matched to the selected currency code. An unknown code gives an empty name.
    ''' </summary>
    Private Sub cmbVALK_SelectedIndexChanged(ByVal sender As System.Object, _
                                             ByVal e As System.EventArgs) Handles cmbVALK.SelectedIndexChanged
        Dim VALW As String = ""

        If Me.cmbVALK.Text.Trim.Length > 0 Then
            VALW_GetName(Me.cmbVALK.Text.Trim(), VALW)
            Me.tbNAMEV.Text = VALW
        Else
            Me.tbNAMEV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' On leaving the currency box, an unknown code is reported and focus is put back. It also
    ''' applies the same btnCalc rule as the kind and text-change handlers.
    ''' </summary>
    Private Sub cmbVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALK.Validated
        Dim VALW As String = ""

        If Me.cmbVALK.Text.Trim.Length > 0 Then
            VALW_GetName(Me.cmbVALK.Text.Trim(), VALW)
            Me.tbNAMEV.Text = VALW

            If VALW.Trim().Length = 0 Then
                Common.MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
                Me.cmbVALK.Focus()
            End If
        Else
            Me.tbNAMEV.Text = ""
        End If

        ' btnCalc is enabled only for kind index 1, a non-empty currency and Insert mode. This
        ' condition is repeated in three handlers and must be kept the same in all of them.
        If Me.cmbKOD.SelectedIndex = 1 And Me.cmbVALK.Text.Trim.Length > 0 And _user_operation = ELSANOR.Action.Insert Then
            Me.btnCalc.Enabled = True
        Else
            Me.btnCalc.Enabled = False
        End If
    End Sub

    Private Sub FrmZADOLD_KeyPress(ByVal sender As System.Object, _
                                   ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The form also swallows carriage return, so Enter does not trigger any default form
        ' action.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub cmbKOD_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKOD.SelectedIndexChanged
        If Me.cmbKOD.SelectedIndex = 1 And Me.cmbVALK.Text.Trim.Length > 0 And _user_operation = ELSANOR.Action.Insert Then
            Me.btnCalc.Enabled = True
        Else
            Me.btnCalc.Enabled = False
        End If
    End Sub

    Private Sub cmbKODZ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKOD.KeyDown
        If e.KeyCode = Keys.Return Then
            Me.cmbVALK.Focus()
        End If
    End Sub

    Private Sub cmbKODZ_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKOD.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub tbPRIM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPRIM.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub tbPRIM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM.KeyDown
        If e.KeyCode = Keys.Return Then
            Me.tbD_IZM.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Runs on typing as well as on programmatic changes such as FillFields, refreshing the
    ''' currency name and the btnCalc state.
    ''' </summary>
    Private Sub cmbVALK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVALK.TextChanged
        Dim VALW As String = ""

        If Me.cmbVALK.Text.Trim.Length > 0 Then
            VALW_GetName(Me.cmbVALK.Text.Trim(), VALW)
            Me.tbNAMEV.Text = VALW
        Else
            Me.tbNAMEV.Text = ""
        End If

        If Me.cmbKOD.SelectedIndex = 1 And Me.cmbVALK.Text.Trim.Length > 0 And _user_operation = ELSANOR.Action.Insert Then
            Me.btnCalc.Enabled = True
        Else
            Me.btnCalc.Enabled = False
        End If
    End Sub

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        ' The sum box is overwritten with the calculated value, or emptied if the calculation
        ' fails.
        Me.tbSUMK.Text = CalcSUMK()
    End Sub

    ''' <summary>
    ''' Asks PS_CALC_SUM_ZADOL for the debt sum of this PS in the chosen currency. It returns the
    ''' SUM_ZADOL column of the first row as text, or an empty string after showing an error.
    ''' </summary>
    Private Function CalcSUMK() As String

        CalcSUMK = ""

        Dim DT_SRV As SqlDataAdapter
        Dim ds_SRV As New DataSet

        Dim SRV_String As String

        Try
            SRV_String = "EXECUTE PS_CALC_SUM_ZADOL  @BANK_ID     = " + BCCAS.Current.Bank.ID.ToString() + _
                                                   ", @RESIDENT_ID = " + _resident_id.ToString() + _
                                                   ", @PS_ID       = " + _ps_id.ToString() + _
                                                   ", @VALK        = @VALK_VALUE" + _
                                                   ", @SUM_ZADOL   = 0 "

            DT_SRV = New SqlDataAdapter(SRV_String, Common.gConString)
            ' The currency code is bound as a parameter, while the ids are written into the
            ' command text.
            DT_SRV.SelectCommand.Parameters.AddWithValue("@VALK_VALUE", Me.cmbVALK.Text.Trim)
            DT_SRV.SelectCommand.CommandTimeout = Common.gCommandTimeout
            DT_SRV.Fill(ds_SRV)
            CalcSUMK = ds_SRV.Tables(0).Rows(0)("SUM_ZADOL").ToString

        Catch ex As Exception

            Common.MsgError("Ошибка чтения информации из таблицы  PS." + vbNewLine + ex.ToString, _
                            "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Shared so that callers can delete an entry without opening the form. The keys come in as
    ''' arguments, and only the bank and user come from BCCAS.Current.
    ''' </summary>
    Public Shared Sub DeleteZadol(ByVal _resident_id As Integer, ByVal _ps_id As Integer, ByVal _pd_id As Integer)
        Dim ds_SRV As New DataSet

        ' DefaultButton2 makes Cancel the default, so pressing Enter does not delete anything.
        If MsgBox("Вы действительно хотите удалить сведения об изменении задолженности ?", _
                        MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, _
                        "Удаление сведений об изменении задолженности") <> _
                        MsgBoxResult.Ok Then Exit Sub

        Try
            Dim SRV_String As String
            SRV_String = "EXECUTE PS_IZMEN_ZADOL_DELETE  @BANK_ID     = " + BCCAS.Current.Bank.ID.ToString() + _
                                                      ", @RESIDENT_ID = " + _resident_id.ToString() + _
                                                      ", @PS_ID       = " + _ps_id.ToString() + _
                                                      ", @IZM_ID      = " + _pd_id.ToString() + _
                                                      ", @UID		     = " + BCCAS.Current.User.UID.ToString() + _
                                                      ", @RC          = 0"
            Dim DT_SRV As New SqlDataAdapter(SRV_String, Common.gConString)
            DT_SRV.SelectCommand.CommandTimeout = Common.gCommandTimeout
            DT_SRV.Fill(ds_SRV)
            Dim RC As Integer = ds_SRV.Tables(0).Rows(0)("RC")

            ' Unlike the save paths, a return code that is not listed shows no message at all.
            Select Case RC
                Case 0
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, "Удаление сведений об изменении задолженности")
                Case 10
                    Common.MsgError("Ошибка при удалении сведений об изменении задолженности.", "Удаление сведений об изменении задолженности")
                Case 100
                    Common.MsgError("Ошибка при регистрации события.", "Удаление сведений об изменении задолженности")
                Case 200
                    Common.MsgError("Ошибка при записи даты коррекции Паспорта сделки.", "Удаление сведений об изменении задолженности")
            End Select

        Catch ex As Exception
            Common.MsgError("Ошибка при удалении сведений об изменении задолженности." + vbNewLine + ex.ToString, _
                            "Удаление сведений об изменении задолженности")
        Finally
            ' Runs whether or not the delete succeeded, so the shared connection is closed once
            ' the Fill has finished or failed.
            gConString.Close()
        End Try
    End Sub

End Class
