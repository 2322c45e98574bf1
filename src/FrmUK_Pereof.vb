''' <summary>
''' Adds or edits one row of a change-record grid owned by the calling form; each row holds a
''' number, several dates, a basis document, a note and a reason picked by radio button. The
''' constructor fills the fields in one of two ways: with the next free number and the base date, or
''' from the grid's current row. Checking a reason button runs ChangePereofOsnInformation, which
''' enables, disables and clears the fields tied to that reason and remembers the button. On save,
''' Check validates the input, then CheckViolations runs PS_MOD_CHECK_VIOLATIONS, may show the
''' violations list and copies its flags to the parent form. Unless that list returns Abort, the
''' values go to the grid through AddRow or EditRow and the dialog closes.
''' </summary>
Public Class FrmUK_Pereof
    Private d181I As New Date(2018, 1, 1)
    ''' <summary>
    ''' Grid whose rows this dialog reads in Edit mode and writes on save; it is also the source for
    ''' the next N_PS_MOD and PEREOF_ID numbers.
    ''' </summary>
    Private ReadOnly _gridPereof As BCCAS.Data.GridView
    ''' <summary>
    ''' Passed unchanged to PS_MOD_CHECK_VIOLATIONS in CheckViolations; the form uses it nowhere
    ''' else.
    ''' </summary>
    Private _resident_id As Integer
    Private _ps_id As Integer
    Private ReadOnly _userOperation As Action
    ''' <summary>
    ''' Date texts in dd.MM.yyyy form, read by Check. An empty string skips the check that depends
    ''' on it: _D_UK is the lower bound for the change date, and _D_END is compared with
    ''' tbD_END_PREV.
    ''' </summary>
    Private _D_UK As String = ""
    Private _D_END As String = ""

    ''' <summary>
    ''' Compared, upper-cased and trimmed, with the type names FrmUK_Contract and FrmUK_Credit to
    ''' choose which form receives the violation flags.
    ''' </summary>
    Private _NameParentForm As String

    ''' <summary>
    ''' Sets the captions of the reason group and four radio buttons from the change date. A date
    ''' before 01.03.2018 gets the first set of texts; that date or later, or any other value, gets
    ''' the second. It is called only from the constructor, so editing the date later does not
    ''' refresh the captions.
    ''' </summary>
    Private Sub TunerNameControls(DatePereof As String)
        If Common.FormatDateForEqual(DatePereof) < Common.FormatDateForEqual("01.03.2018") Then
            gbPEREOF_OSN.Text = "Основание для переоформления ПС ( учитывается при контроле нарушений и формировании электронных документов ПС и ВБК )"
            rbChangeResidentInfo.Text = "Изменение сведений о резиденте ( п.8.4 абзац 3 )"
            rbChangeContractInfo.Text = "Изменение даты завершения исполнения обязательств на основании условий контракта ( договора ) о возможности его пролонгации ( п.8.8 )"
            rbChangeCloseUK.Text = "Изменение в ранее закрытом ПС суммы обязательтв или срока завершения обязательтв по контракту ( договору ) ( п.7.10 )"
            rbBankReorganization.Text = "Реорганизация банка ПС в форме преобразования ( п.8.9 )"
        Else
            gbPEREOF_OSN.Text = "Основание для внесения изменений ( учитывается при контроле нарушений и формировании электронных документов )"
            rbChangeResidentInfo.Text = "Изменение сведений о резиденте ( п.7.8 )"
            rbChangeContractInfo.Text = "Изменение даты завершения исполнения обязательств на основании условий контракта ( договора ) о возможности его продления ( п.7.9 )"
            rbChangeCloseUK.Text = "Изменение в снятом с учёта контракте (кредитном договоре) ( п.6.9 )"
            rbBankReorganization.Text = "Реорганизация банка УК в форме преобразования ( п.7.10 )"
        End If
    End Sub

    ''' <summary>
    ''' gridPereof must have a current row when action is Edit, because its values are read from
    ''' that row. D_UK and D_END default to empty, which turns off the checks that use them.
    ''' </summary>
    Public Sub New(action As Action, ByRef gridPereof As BCCAS.Data.GridView, resident_id As Integer, ps_id As Integer,
                   NameParentForm As String,
                   Optional D_UK As String = "", Optional D_END As String = "")
        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        Call I138_XML.SetLeaveEventOnTextBoxControls(CType(Me, Control))

        _NameParentForm = NameParentForm

        _gridPereof = gridPereof
        _resident_id = resident_id
        _ps_id = ps_id
        _userOperation = action

        _D_UK = D_UK
        _D_END = D_END

        ' Only Insert and Edit fill the fields; any other action leaves them as the designer set
        ' them.
        Select Case action
            Case Action.Insert
                Me.Text = "Добавление сведений о внесении изменений"
                btnSave.Text = "Добавить"

                ' The next number is the largest N_PS_MOD in the grid plus one, and 1 for an empty
                ' grid. For example, rows numbered 1, 2 and 5 give 6. Max and the addition work on
                ' the cells' Object values, so the result is cast back to Integer.
                Dim n_ps_mod As Integer = 1
                If _gridPereof.RowCount > 0 Then
                    n_ps_mod = CType(_gridPereof.Rows.Cast(Of DataGridViewRow).Max(Function(r) r.Cells("N_PS_MOD").Value) + 1, Integer)
                End If

                tbN_PS_MOD.Text = n_ps_mod.ToString
                ' Both the change date and the submission date start as gBaseDate, which Check
                ' treats as the current date.
                tbD_PS_MOD.Text = FormatDateForDDdotMMdotYYYY(gBaseDate)

                'Дата представления документов в Банк = Дата внесения изменений
                tbD_PRED_PEREOF.Text = FormatDateForDDdotMMdotYYYY(gBaseDate)

                tbN_DOC_PEREOF.Text = ""
                'Дата документа - основания = Текущей дате
                tbD_SIGN_PEREOF.Text = FormatDateForDDdotMMdotYYYY(gBaseDate)
                cbD_SIGN_EQ_D_BEGIN.Checked = False

                tbPRIM.Text = ""
                tbD_MOD_EGRUL.Text = ""

                tbD_END_PREV.Text = ""


                ' Checking rbOther sets the default reason; its CheckedChanged handler then sets
                ' currentRbPereofOsn, which btnSave_Click and CheckViolations read.
                rbOther.Checked = True

            Case Action.Edit
                Me.Text = "Коррекция сведений о внесении изменений"
                btnSave.Text = "Сохранить"

                ' All fields come from the grid's current row as formatted text, so the dates
                ' appear as the grid shows them.
                Dim ind As Integer = gridPereof.CurrentRow.Index

                tbN_PS_MOD.Text = CStr(gridPereof("N_PS_MOD", ind).FormattedValue)
                tbD_PS_MOD.Text = CStr(gridPereof("D_PS_MOD", ind).FormattedValue)
                tbD_PRED_PEREOF.Text = CStr(gridPereof("D_PRED_PEREOF", ind).FormattedValue)
                tbN_DOC_PEREOF.Text = CStr(gridPereof("N_DOC_PEREOF", ind).FormattedValue)
                tbD_SIGN_PEREOF.Text = CStr(gridPereof("D_SIGN_PEREOF", ind).FormattedValue)
                ' The check box is ticked only when the stored flag text is exactly "1"; 0, empty
                ' or DBNull leave it unticked.
                cbD_SIGN_EQ_D_BEGIN.Checked = CBool(IIf(gridPereof("PRIZ_D_SIGN_EQ_D_BEGIN", ind).FormattedValue.ToString = "1", True, False))
                tbPRIM.Text = CStr(gridPereof("PRIM", ind).FormattedValue)
                tbD_MOD_EGRUL.Text = CStr(gridPereof("D_MOD_EGRUL", ind).FormattedValue)
                tbD_END_PREV.Text = CStr(gridPereof("D_END_PREV", ind).FormattedValue)

                ' PRIZ_PEREOF codes "1" to "5" each select one reason button, and every other
                ' value, blank included, falls back to rbOther. The chosen button's handler then
                ' enables the matching fields.
                Select Case gridPereof("PRIZ_PEREOF", ind).FormattedValue.ToString.Trim
                    Case Is = "1"
                        rbChangeResidentInfo.Checked = True
                    Case Is = "2"
                        rbChangeContractInfo.Checked = True
                    Case Is = "3"
                        rbChangeCloseUK.Checked = True
                    Case Is = "4"
                        rbBankReorganization.Checked = True
                    Case Is = "5"
                        rbChangeKVALK.Checked = True
                    Case Else
                        rbOther.Checked = True
                End Select

                ' The note is loaded again in a single-line form. CRLF pairs are replaced first so
                ' each pair becomes one space, then lone CR or LF characters are replaced; "a"
                ' CRLF "b" becomes "a b", not "a  b".
                If gridPereof("PRIM", ind).FormattedValue.ToString.Length = 0 Then
                    tbPRIM.Text = ""
                Else
                    Dim PRIM As String = CStr(gridPereof("PRIM", ind).FormattedValue)
                    PRIM = PRIM.Replace(Environment.NewLine, " ").Replace(vbCr, " ").Replace(vbLf, " ")
                    tbPRIM.Text = PRIM
                End If

                ' The reason group is usable only for change dates on or after 01.10.2012, or when
                ' no date is given. When it is disabled, the reason is saved as DBNull and sent to
                ' the procedure as NULL.
                If tbD_PS_MOD.Text.Trim.Length > 0 Then
                    gbPEREOF_OSN.Enabled = Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) >= Common.FormatDateForEqual("01.10.2012") ' дата начала применения изменений в ПС
                Else
                    gbPEREOF_OSN.Enabled = True
                End If

        End Select

        ' These run after the fields are filled, so TunerNameControls reads the final change date
        ' and the key handlers cover every control, nested ones included.
        Common.SetLabelsBold(CType(Me, Control))
        Call AddHandlerKeyDown(Me)
        TunerNameControls(tbD_PS_MOD.Text)
        tbN_PS_MOD.Select()
    End Sub

    ''' <summary>
    ''' Walks the control tree recursively and attaches Control_KeyDown to every tab-stop control
    ''' that is not a button, including those inside group boxes and panels.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each ctrl As Control In parent.Controls
            If ctrl.TabStop And Not TypeOf ctrl Is Button Then AddHandler ctrl.KeyDown, AddressOf Control_KeyDown
            If ctrl.Controls.Count > 0 Then
                AddHandlerKeyDown(ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Makes Enter act like Tab, marking the key as handled so the control does not process it.
    ''' From tbPRIM, the last field, focus wraps back to tbN_PS_MOD; from any other control it moves
    ''' to the next tab stop, wrapping and entering nested containers.
    ''' </summary>
    Public Sub Control_KeyDown(sender As Object, e As KeyEventArgs)
        If TypeOf sender Is Button Then
            Exit Sub
        End If

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If sender.Equals(tbPRIM) Then
                tbN_PS_MOD.Focus()
            Else
                Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the input may be saved. Each failed rule sets control to the field to
    ''' focus and throws; the Catch shows the message, selects that field and returns False.
    ''' Exceptions with an empty message mean the user answered No to a question, so no warning is
    ''' shown. Errors from parsing numbers or dates also end up in the Catch.
    ''' </summary>
    Private Function Check() As Boolean
        ' проверка вводимых значений
        Dim control As Control = Nothing
        Try
            Dim n_ps_mod As String = tbN_PS_MOD.Text.Trim

            If n_ps_mod.Length = 0 Then
                control = tbN_PS_MOD
                Throw New Exception("Отсутствует порядковый номер.")
            Else
                Dim IntN_PS_MOD As Integer = Integer.Parse(n_ps_mod)
                ' The allowed numbers are 1 to 359; 0 and anything above 359 are rejected.
                If IntN_PS_MOD = 0 Or IntN_PS_MOD > 359 Then
                    control = tbN_PS_MOD
                    Throw New Exception("Допустимый диапазон порядковых номеров с 1 до 359." & vbCrLf & vbCrLf & "Обратитесь к разработчикам за консультацией.")
                End If
            End If

            Dim d_ps_mod As String = tbD_PS_MOD.Text.Trim

            If d_ps_mod.Length = 0 Then
                control = tbD_PS_MOD
                Throw New Exception("Отсутствует дата внесения изменений.")
            Else
                Dim d As Date = Common.Convert_DDdotMMdotYYYY_To_Date(d_ps_mod)
                ' The change date may not precede _D_UK, and this is checked only when _D_UK was
                ' supplied.
                If _D_UK.Length > 0 Then
                    If d < Common.Convert_DDdotMMdotYYYY_To_Date(_D_UK) Then
                        control = tbD_PS_MOD
                        Throw New Exception("Дата внесения изменений раньше даты постановки контракта (кредитного договора) на учёт.")
                    End If
                End If

                ' A change date after gBaseDate is an error. A date before it is allowed only when
                ' the user answers Yes to continue.
                If d > gBaseDate Then
                    control = tbD_PS_MOD
                    Throw New Exception("Дата внесения изменений позже текущей даты.")
                ElseIf d <> gBaseDate Then
                    If BCCAS.Message.Question("Дата внесения изменений не равна текущей дате.", "Продолжить " & CStr(If(_userOperation = Action.Insert, "добавление", "коррекцию")) & " внесения изменений?",
                                                         Me.Text, True) = Windows.Forms.DialogResult.No Then
                        control = tbD_PS_MOD
                        Throw New Exception("")
                    End If
                End If
            End If

            Dim d_pred_pereof As String = tbD_PRED_PEREOF.Text.Trim
            ' The submission date is optional, but when given it must not be later than the change
            ' date; equal dates pass.
            If d_pred_pereof.Length > 0 Then
                If Common.Convert_DDdotMMdotYYYY_To_Date(d_pred_pereof) > Common.Convert_DDdotMMdotYYYY_To_Date(d_ps_mod) Then
                    control = tbD_PRED_PEREOF
                    Throw New Exception("Дата представления документов в банк для внесения изменений должна быть раньше (или равна) даты внесения изменений.")
                End If
            End If

            ' For bank reorganization, ChangePereofOsnInformation has disabled and cleared the
            ' document number and date, so their checks are skipped. They still apply whenever the
            ' reason group is disabled, whatever button is checked.
            If gbPEREOF_OSN.Enabled And rbBankReorganization.Checked Then

            Else

                Dim n_doc_pereof As String = tbN_DOC_PEREOF.Text.Trim
                Dim d_sign_pereof As String = tbD_SIGN_PEREOF.Text.Trim

                ' With no document number, answering Yes fills in "БН". Answering No is an error
                ' only when the change date is on or after gDateTimeChangeCurControl_138I; for
                ' earlier dates the number may stay empty.
                If n_doc_pereof.Length = 0 Then
                    If BCCAS.Message.Question("Отсутствует номер документа, на основании которого внесены изменения.", "Указать БН?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                        tbN_DOC_PEREOF.Text = "БН"
                    Else
                        If Common.Convert_DDdotMMdotYYYY_To_Date(d_ps_mod) >= gDateTimeChangeCurControl_138I Then
                            control = tbN_DOC_PEREOF
                            Throw New Exception("Укажите номер документа-основания для внесения изменений.")
                        End If
                    End If

                End If

                ' Outside the reorganization case the document date is required. A date after
                ' gBaseDate is accepted only when the user agrees.
                If d_sign_pereof.Length = 0 Then
                    control = tbD_SIGN_PEREOF
                    Throw New Exception("Отсутствует дата документа, на основании которого внесены изменения.")
                Else
                    If d_sign_pereof.Length > 0 Then
                        If Common.Convert_DDdotMMdotYYYY_To_Date(d_sign_pereof) > gBaseDate Then
                            If BCCAS.Message.Question("Дата документа, на основании которого внесены изменения, превышает текущую дату.", "Продолжить " & CStr(If(_userOperation = Action.Insert, "добавление", "коррекцию")) & " внесения изменений?",
                                                     Me.Text, True) = Windows.Forms.DialogResult.No Then
                                control = tbD_SIGN_PEREOF
                                Throw New Exception("")
                            End If
                        End If
                    End If
                End If

            End If

            ' The reason-specific rules below run only while the reason group is enabled, that is,
            ' for change dates from 01.10.2012 or with no change date.
            If gbPEREOF_OSN.Enabled Then
                If rbChangeResidentInfo.Checked Then
                    ' control is set first so that a No answer to either question below focuses
                    ' the register date field.
                    control = tbD_MOD_EGRUL
                    If tbD_MOD_EGRUL.Text.Trim.Length = 0 Then
                        If BCCAS.Message.Question("Не указана дата внесения изменений в ЕГРЮЛ.", "Продолжить?",
                                                         Me.Text, True) = Windows.Forms.DialogResult.No Then
                            Throw New Exception("")
                        End If
                    Else
                        If Common.Convert_DDdotMMdotYYYY_To_Date(tbD_MOD_EGRUL.Text.Trim) > gBaseDate Then
                            If BCCAS.Message.Question("Дата внесения изменений в ЕГРЮЛ превышает текущую дату.", "Продолжить " & CStr(If(_userOperation = Action.Insert, "добавление", "коррекцию")) & " внесения изменений?",
                                                     Me.Text, True) = Windows.Forms.DialogResult.No Then
                                Throw New Exception("")
                            End If
                        End If
                    End If
                End If

                ' Extending the contract requires the previous end date, and it may not be later
                ' than the current end date _D_END.
                If rbChangeContractInfo.Checked Then
                    If tbD_END_PREV.Text.Trim.Length = 0 Then
                        control = tbD_END_PREV
                        Throw New Exception("Укажите дату завершения исполнения обязательств до пролонгации контракта (договора).")
                    End If

                    If _D_END.Length > 0 Then
                        If BCCAS.Convert.Date.FromString(_D_END, "dd.MM.yyyy") < BCCAS.Convert.Date.FromString(tbD_END_PREV.Text, "dd.MM.yyyy") Then
                            control = tbD_END_PREV
                            Throw New Exception($"Дата завершения исполнения обязательств до пролонгации контракта (договора) должна быть раньше текущей даты завершения исполнения обязательтв ({_D_END}) по контракту (договору).")
                        End If
                    End If

                    ' Equal dates are allowed but produce a warning asking the user to set a new
                    ' end date on the contract; Check still returns True.
                    If _D_END.Length > 0 Then
                        If _D_END = tbD_END_PREV.Text Then
                            BCCAS.Message.Warning("Дата завершения исполнения обязательств до пролонгации контракта (договора) равна текущей дате завершения исполнения обязательтв по контракту (договору).",
                                                  "Укажите в контракте (договоре) новую дату завершения исполнения обязательств после внесения изменений в данный раздел.",
                                                  Text)
                        End If
                    End If
                End If
            End If


        Catch ex As Exception
            If Not String.IsNullOrEmpty(ex.Message) Then Call BCCAS.Message.Warning(ex.Message, Me.Text)
            ' control may be Nothing when the failure came from code that had not set it yet.
            SelectTextInControl(control)
            Return False
        End Try

        Return True
    End Function

    Private Sub tbN_PS_MOD_TextChanged(sender As Object, e As EventArgs) Handles tbN_PS_MOD.TextChanged
        Call Common.FiltrInputNumber(tbN_PS_MOD)
    End Sub

    ''' <summary>
    ''' After the date is formatted, the reason group is enabled again or disabled using the same
    ''' 01.10.2012 rule as in the constructor, so that rule applies to dates typed after opening.
    ''' </summary>
    Private Sub tbD_PS_MOD_Leave(sender As Object, e As EventArgs) Handles tbD_PS_MOD.Leave
        Call Common.FormatInputDate(tbD_PS_MOD)

        If tbD_PS_MOD.Text.Trim.Length > 0 Then
            gbPEREOF_OSN.Enabled = Common.FormatDateForEqual(tbD_PS_MOD.Text.Trim) >= Common.FormatDateForEqual("01.10.2012") ' дата начала применения изменений в ПС
        Else
            gbPEREOF_OSN.Enabled = True
        End If
    End Sub

    Private Sub tbD_PS_MOD_TextChanged(sender As Object, e As EventArgs) Handles tbD_PS_MOD.TextChanged
        Call Common.FiltrInputDate(tbD_PS_MOD)
    End Sub

    Private Sub tbD_PRED_PEREOF_Leave(sender As Object, e As EventArgs) Handles tbD_PRED_PEREOF.Leave
        Common.FormatInputDate(tbD_PRED_PEREOF)
    End Sub

    Private Sub tbD_PRED_PEREOF_TextChanged(sender As Object, e As EventArgs) Handles tbD_PRED_PEREOF.TextChanged
        Common.FiltrInputDate(tbD_PRED_PEREOF)
    End Sub

    Private Sub tbD_SIGN_PEREOF_TextChanged(sender As Object, e As EventArgs) Handles tbD_SIGN_PEREOF.TextChanged
        Common.FiltrInputDate(tbD_SIGN_PEREOF)
    End Sub

    Private Sub tbD_SIGN_PEREOF_Leave(sender As Object, e As EventArgs) Handles tbD_SIGN_PEREOF.Leave
        Common.FormatInputDate(tbD_SIGN_PEREOF)
        ' The "sign date equals begin date" box can be used only when a document date is present.
        cbD_SIGN_EQ_D_BEGIN.Enabled = Not String.IsNullOrEmpty(tbD_SIGN_PEREOF.Text)
    End Sub

    Private Sub tbD_SIGN_PEREOF_EnabledChanged(sender As Object, e As EventArgs) Handles tbD_SIGN_PEREOF.EnabledChanged
        cbD_SIGN_EQ_D_BEGIN.Enabled = tbD_SIGN_PEREOF.Enabled
    End Sub

    Private Sub tbD_MOD_EGRUL_Leave(sender As Object, e As EventArgs) Handles tbD_MOD_EGRUL.Leave
        Call Common.FormatInputDate(tbD_MOD_EGRUL)
    End Sub

    Private Sub tbD_MOD_EGRUL_TextChanged(sender As Object, e As EventArgs) Handles tbD_MOD_EGRUL.TextChanged
        Call Common.FiltrInputDate(tbD_MOD_EGRUL)
    End Sub

    Private Sub tbD_END_PREV_Leave(sender As Object, e As EventArgs) Handles tbD_END_PREV.Leave
        Call Common.FormatInputDate(tbD_END_PREV)
    End Sub

    Private Sub tbD_END_PREV_TextChanged(sender As Object, e As EventArgs) Handles tbD_END_PREV.TextChanged
        Call Common.FiltrInputDate(tbD_END_PREV)
    End Sub

    ''' <summary>
    ''' When the box is disabled, it is unticked unless EnabledChangedByForm returns True.
    ''' </summary>
    Private Sub cbD_SIGN_EQ_D_BEGIN_EnabledChanged(sender As Object, e As EventArgs) Handles cbD_SIGN_EQ_D_BEGIN.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not cbD_SIGN_EQ_D_BEGIN.Enabled Then
            cbD_SIGN_EQ_D_BEGIN.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Reason button currently checked. It is highlighted in blue, and its Tag is what is saved as
    ''' PRIZ_PEREOF and sent to the procedure.
    ''' </summary>
    Private currentRbPereofOsn As RadioButton = Nothing

    ''' <summary>
    ''' Applies the field rules for the chosen reason. The register date is open only for resident
    ''' changes, and the previous end date only for contract changes. The submission date, document
    ''' number and document date are closed for bank reorganization. Each field it closes is also
    ''' cleared, so a value typed under another reason is not saved. Layout is suspended so the
    ''' group redraws once.
    ''' </summary>
    Private Sub ChangePereofOsnInformation(rb As RadioButton)

        gbPEREOF_OSN.SuspendLayout()

        rb.ForeColor = Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(204, Byte), Integer))
        If ReferenceEquals(rb, rbChangeResidentInfo) Then
            lbModEGRUL.Enabled = True
            tbD_MOD_EGRUL.Enabled = True
        Else
            lbModEGRUL.Enabled = False
            tbD_MOD_EGRUL.Enabled = False
            tbD_MOD_EGRUL.Text = ""
        End If

        If ReferenceEquals(rb, rbChangeContractInfo) Then
            txtPEREOF_OSN_p8_8.Enabled = True
            tbD_END_PREV.Enabled = True
        Else
            txtPEREOF_OSN_p8_8.Enabled = False
            tbD_END_PREV.Enabled = False
            tbD_END_PREV.Text = ""
        End If

        If ReferenceEquals(rb, rbBankReorganization) Then
            txtD_PRED_PEREOF.Enabled = False
            tbD_PRED_PEREOF.Enabled = False
            tbD_PRED_PEREOF.Text = ""

            txtN_DOC_PEREOF.Enabled = False
            tbN_DOC_PEREOF.Enabled = False
            tbN_DOC_PEREOF.Text = ""

            txtD_SIGN_PEREOF.Enabled = False
            tbD_SIGN_PEREOF.Enabled = False
            tbD_SIGN_PEREOF.Text = ""
        Else
            txtD_PRED_PEREOF.Enabled = True
            tbD_PRED_PEREOF.Enabled = True

            txtN_DOC_PEREOF.Enabled = True
            tbN_DOC_PEREOF.Enabled = True

            txtD_SIGN_PEREOF.Enabled = True
            tbD_SIGN_PEREOF.Enabled = True
        End If

        ' Combines both rules for the check box: the document date field must be enabled and must
        ' contain text.
        cbD_SIGN_EQ_D_BEGIN.Enabled = tbD_SIGN_PEREOF.Enabled And Not String.IsNullOrWhiteSpace(tbD_SIGN_PEREOF.Text)

        ' Turns the previous button's text back to black before remembering the new one, so only
        ' one reason is highlighted at a time.
        If currentRbPereofOsn IsNot Nothing Then currentRbPereofOsn.ForeColor = Color.Black
        currentRbPereofOsn = rb

        gbPEREOF_OSN.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Each reason button's handler acts only on the button that became checked. The button being
    ''' unchecked in the same switch fires too and is ignored, so ChangePereofOsnInformation runs
    ''' once per change.
    ''' </summary>
    Private Sub rbChangeResidentInfo_CheckedChanged(sender As Object, e As EventArgs) Handles rbChangeResidentInfo.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            ChangePereofOsnInformation(CType(sender, RadioButton))
        End If
    End Sub

    Private Sub rbChangeContractInfo_CheckedChanged(sender As Object, e As EventArgs) Handles rbChangeContractInfo.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            ChangePereofOsnInformation(CType(sender, RadioButton))
        End If
    End Sub

    Private Sub rbChangeCloseUK_CheckedChanged(sender As Object, e As EventArgs) Handles rbChangeCloseUK.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            ChangePereofOsnInformation(CType(sender, RadioButton))
        End If
    End Sub

    Private Sub rbBankReorganization_CheckedChanged(sender As Object, e As EventArgs) Handles rbBankReorganization.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            ChangePereofOsnInformation(CType(sender, RadioButton))
        End If
    End Sub

    Private Sub rbChangeKVALK_CheckedChanged(sender As Object, e As EventArgs) Handles rbChangeKVALK.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            ChangePereofOsnInformation(CType(sender, RadioButton))
        End If
    End Sub

    Private Sub rbOther_CheckedChanged(sender As Object, e As EventArgs) Handles rbOther.CheckedChanged
        If CType(sender, RadioButton).Checked Then
            ChangePereofOsnInformation(CType(sender, RadioButton))
        End If
    End Sub

    ''' <summary>
    ''' Saves only after Check passes. The value CheckViolations returns is a DialogResult cast to
    ''' Integer, 0 when no list was shown or the check failed. Abort (3) clears the violations
    ''' dataset and saves nothing, Cancel (2) clears it and saves, and any other value saves and
    ''' keeps it.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Not Check() Then Exit Sub

        Dim RC As Integer = 0
        RC = CheckViolations()

        If RC = 3 Or RC = 2 Then
            [GLOBAL].DS_VIOLATIONS_PS_MOD.Clear()
        End If

        If RC = 3 Then

        Else

            ' Every optional field is written as DBNull when empty, and dates are parsed as
            ' dd.MM.yyyy, so the grid receives typed values rather than text.
            Dim vals As New Dictionary(Of String, Object) From {
                {"N_PS_MOD", tbN_PS_MOD.Text.Trim},
                {"D_PS_MOD", BCCAS.Convert.Date.FromString(tbD_PS_MOD.Text.Trim, "dd.MM.yyyy")}
            }

            vals.Add("D_PRED_PEREOF", If(tbD_PRED_PEREOF.Text.Trim.Length = 0, DBNull.Value, BCCAS.Convert.Date.FromString(tbD_PRED_PEREOF.Text.Trim, "dd.MM.yyyy")))
            vals.Add("N_DOC_PEREOF", If(tbN_DOC_PEREOF.Text.Trim.Length = 0, DBNull.Value, CType(tbN_DOC_PEREOF.Text.Trim, Object)))
            vals.Add("D_SIGN_PEREOF", If(tbD_SIGN_PEREOF.Text.Trim.Length = 0, DBNull.Value, BCCAS.Convert.Date.FromString(tbD_SIGN_PEREOF.Text.Trim, "dd.MM.yyyy")))
            vals.Add("PRIM", If(tbPRIM.Text.Trim.Length = 0, DBNull.Value, CType(tbPRIM.Text.Trim, Object)))

            ' currentRbPereofOsn must be set here while the group is enabled; the constructor's
            ' radio check supplies it.
            vals.Add("PRIZ_PEREOF", If(gbPEREOF_OSN.Enabled, currentRbPereofOsn.Tag, DBNull.Value))

            ' The flag is 1 or 0 while the box is enabled and DBNull when it is disabled, for
            ' example under bank reorganization.
            vals.Add("PRIZ_D_SIGN_EQ_D_BEGIN", If(cbD_SIGN_EQ_D_BEGIN.Enabled, If(cbD_SIGN_EQ_D_BEGIN.Checked, 1, 0), DBNull.Value))

            vals.Add("D_END_PREV", If(tbD_END_PREV.Text.Trim.Length = 0, DBNull.Value, BCCAS.Convert.Date.FromString(tbD_END_PREV.Text.Trim, "dd.MM.yyyy")))
            vals.Add("D_MOD_EGRUL", If(tbD_MOD_EGRUL.Text.Trim.Length = 0, DBNull.Value, BCCAS.Convert.Date.FromString(tbD_MOD_EGRUL.Text.Trim, "dd.MM.yyyy")))

            With vals

                If _userOperation = Action.Insert Then
                    ' A new row's PEREOF_ID is the largest in the grid plus one, starting at 1.
                    ' Its MOD_ID stays DBNull, which CheckViolations later sends as NULL.
                    Dim PEREOF_ID As Integer = 1
                    If _gridPereof.RowCount > 0 Then
                        PEREOF_ID = CType(_gridPereof.Rows.Cast(Of DataGridViewRow).Max(Function(r) r.Cells("PEREOF_ID").Value) + 1, Integer)
                    End If

                    .Add("PEREOF_ID", PEREOF_ID)
                    .Add("MOD_ID", DBNull.Value)

                    _gridPereof.AddRow(vals)
                    ' The id of the added or edited row is left in [GLOBAL].MOD_ID_V for use after
                    ' the dialog closes.
                    [GLOBAL].MOD_ID_V = PEREOF_ID
                Else

                    _gridPereof.EditRow(_gridPereof.CurrentRow.Index, vals)
                    [GLOBAL].MOD_ID_V = CType(_gridPereof("PEREOF_ID", _gridPereof.CurrentRow.Index).Value, Integer)
                End If

            End With
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Results of the last CheckViolations run, one per rule column the procedure returns. Each is
    ''' reset to False at the start of the run and set to True when its result column is "10".
    ''' </summary>
    Public Shared FLAG_138_8_4 As Boolean = False
    Public Shared FLAG_138_8_8 As Boolean = False
    Public Shared FLAG_181_7_4 As Boolean = False
    Public Shared FLAG_181_7_8 As Boolean = False
    Public Shared FLAG_181_7_9 As Boolean = False
    ''' <summary>
    ''' Sends the form's values to PS_MOD_CHECK_VIOLATIONS and reads the five RC columns from the
    ''' first row of the second result table. A "10" sets the matching flag, a "30" leads to an
    ''' error message, and other values and DBNull are ignored. If any flag is set, the violations
    ''' list opens modally and its result is returned; otherwise the result is 0, also after an
    ''' error.
    ''' </summary>
    Private Function CheckViolations() As Integer
        Dim CheckId As String
        Dim fCodeError As Boolean = False
        Dim iDialogResult As Integer = 0

        FLAG_138_8_4 = False
        FLAG_138_8_8 = False
        FLAG_181_7_4 = False
        FLAG_181_7_8 = False
        FLAG_181_7_9 = False
        Try

            ' New rows, and edited rows never given a MOD_ID, send the literal NULL. Other edits
            ' send the row's MOD_ID text.
            If _userOperation = Action.Insert Or (_userOperation = Action.Edit AndAlso IsDBNull(_gridPereof("MOD_ID", _gridPereof.CurrentRow.Index).Value)) Then
                CheckId = "NULL"
            Else
                CheckId = CType(_gridPereof("MOD_ID", _gridPereof.CurrentRow.Index).Value, String)
            End If

            ' Dates go through FormatDateForSQL, and the reason code is the current button's Tag,
            ' or NULL while the reason group is disabled. The HANDE settings are sent as 0 or 1,
            ' and the RC parameters are passed as 0.
            Dim sqltext As String = "EXECUTE PS_MOD_CHECK_VIOLATIONS " & _
                                    " @BANK_ID	    = " & BCCAS.Current.Bank.ID.ToString & ", " & _
                                    " @RESIDENT_ID   = " & _resident_id.ToString & ", " & _
                                    " @PS_ID         = " & _ps_id.ToString & ", " & _
                                    " @MOD_ID        = " & CheckId & ", " & _
                                    " @DECADE        = " & DefCurrentDecade().ToString & ", " & _
                                    " @PRIZ_PEREOF   = " & IIf(gbPEREOF_OSN.Enabled, currentRbPereofOsn.Tag, "NULL") & ", " & _
                                    " @D_SIGN_PEREOF = " & FormatDateForSQL(tbD_SIGN_PEREOF.Text.Trim) & "," & _
                                    " @D_PRED_PEREOF = " & FormatDateForSQL(tbD_PRED_PEREOF.Text.Trim) & "," & _
                                    " @D_END_PREV    = " & FormatDateForSQL(tbD_END_PREV.Text.Trim) & "," & _
                                    " @D_MOD_EGRUL   = " & FormatDateForSQL(tbD_MOD_EGRUL.Text.Trim) & "," & _
                                    " @FLAG_138_8_4  = " & Convert.ToInt16([GLOBAL].bln138_8_4_HANDE) & ", " & _
                                    " @FLAG_138_8_8  = " & Convert.ToInt16([GLOBAL].bln138_8_8_HANDE) & ", " & _
                                    " @FLAG_181_7_4  = " & Convert.ToInt16([GLOBAL].bln181_7_4_HANDE) & ", " & _
                                    " @FLAG_181_7_8  = " & Convert.ToInt16([GLOBAL].bln181_7_8_HANDE) & ", " & _
                                    " @FLAG_181_7_9  = " & Convert.ToInt16([GLOBAL].bln181_7_9_HANDE) & ", " & _
                                  " @RC_181_7_4    = 0" & ", " & _
                                    " @RC_181_7_8    = 0" & ", " & _
                                    " @RC_181_7_9    = 0" & ", " & _
                                  " @RC_138_8_4    = 0" & ", " & _
                                  " @RC_138_8_8	= 0"


            Dim adapter As New SqlClient.SqlDataAdapter(sqltext, Common.gConString)

            adapter.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)

            ' The dataset is emptied before filling, so rows from an earlier run do not mix with
            ' this one. The violations list form and btnSave_Click read this same shared dataset.
            [GLOBAL].DS_VIOLATIONS_PS_MOD.Clear()
            adapter.Fill([GLOBAL].DS_VIOLATIONS_PS_MOD)

            With [GLOBAL].DS_VIOLATIONS_PS_MOD

                If Not IsDBNull(.Tables(1).Rows(0).Item("RC_181_7_4")) Then
                    Select Case .Tables(1).Rows(0).Item("RC_181_7_4").ToString
                        Case "10"
                            FLAG_181_7_4 = True
                            Exit Select
                        Case "30"
                            fCodeError = True
                            Exit Select
                        Case Else : Exit Select
                    End Select
                End If

                If Not IsDBNull(.Tables(1).Rows(0).Item("RC_181_7_8")) Then
                    Select Case .Tables(1).Rows(0).Item("RC_181_7_8").ToString
                        Case "10"
                            FLAG_181_7_8 = True
                            Exit Select
                        Case "30"
                            fCodeError = True
                            Exit Select
                        Case Else : Exit Select
                    End Select
                End If

                If Not IsDBNull(.Tables(1).Rows(0).Item("RC_181_7_9")) Then
                    Select Case .Tables(1).Rows(0).Item("RC_181_7_9").ToString
                        Case "10"
                            FLAG_181_7_9 = True
                            Exit Select
                        Case "30"
                            fCodeError = True
                            Exit Select
                        Case Else : Exit Select
                    End Select
                End If

                If Not IsDBNull(.Tables(1).Rows(0).Item("RC_138_8_4")) Then
                    Select Case .Tables(1).Rows(0).Item("RC_138_8_4").ToString
                        Case "10"
                            FLAG_138_8_4 = True
                            Exit Select
                        Case "30"
                            fCodeError = True
                            Exit Select
                        Case Else : Exit Select
                    End Select
                End If

                If Not IsDBNull(.Tables(1).Rows(0).Item("RC_138_8_8")) Then
                    Select Case .Tables(1).Rows(0).Item("RC_138_8_8").ToString
                        Case "10"
                            FLAG_138_8_8 = True
                            Exit Select
                        Case "30"
                            fCodeError = True
                            Exit Select
                        Case Else : Exit Select
                    End Select
                End If

            End With

            ' A "30" in any column only produces this message; the flags from the other columns
            ' are still used and the save can continue.
            If fCodeError Then
                Call MsgError("Одна или несколько норм нормативных правовых актов," & vbCrLf _
                              & "выбранных в Настройке выявления нарушений -" & vbCrLf _
                              & "не найдена(ы) в Перечне норм нормативных правовых актов." & vbCrLf _
                              & "Информация в Перечне норм нормативных правовых актов нарушена." & vbCrLf _
                              & "Обратитесь к администраторам системы или разработчикам для " & vbCrLf _
                              & "восстановления информации Перечня норм нормативных правовых актов.", Me.Text)
            End If


            ' The list is shown once for any set flag. Its DialogResult becomes the return value,
            ' and the form is disposed right after.
            If FLAG_181_7_4 Or FLAG_181_7_8 Or FLAG_181_7_9 Or FLAG_138_8_4 Or FLAG_138_8_8 Then
                Dim frm As New FrmListViolations_PS()
                frm.NameFormFrom = Me.Name
                iDialogResult = CInt(frm.ShowDialog())
                frm.Dispose()

                ' The parent form is found by comparing its passed name with each type's Name, so
                ' the flags reach FrmUK_Contract or FrmUK_Credit. Any other parent receives none.
                Select Case _NameParentForm.ToUpper.Trim

                    Case CType(GetType(FrmUK_Contract), Type).Name.ToUpper.Trim
                        FrmUK_Contract.FLAG_138_8_4 = FLAG_138_8_4
                        FrmUK_Contract.FLAG_138_8_8 = FLAG_138_8_8
                        FrmUK_Contract.FLAG_181_7_4 = FLAG_181_7_4
                        FrmUK_Contract.FLAG_181_7_8 = FLAG_181_7_8
                        FrmUK_Contract.FLAG_181_7_9 = FLAG_181_7_9

                    Case CType(GetType(FrmUK_Credit), Type).Name.ToUpper.Trim
                        FrmUK_Credit.FLAG_138_8_4 = FLAG_138_8_4
                        FrmUK_Credit.FLAG_138_8_8 = FLAG_138_8_8
                        FrmUK_Credit.FLAG_181_7_4 = FLAG_181_7_4
                        FrmUK_Credit.FLAG_181_7_8 = FLAG_181_7_8
                        FrmUK_Credit.FLAG_181_7_9 = FLAG_181_7_9

                End Select

            End If

        Catch ex As Exception
            ' Any error, including a result without a second table or row, is reported here. The
            ' method then returns the dialog result set so far.
            Call BCCAS.Message.Error("Ошибка при выполнении процедуры PS_MOD_CHECK_VIOLATIONS.", ex, Me.Text)
        Finally
            gConString.Close()
        End Try

        Return iDialogResult

    End Function

End Class
