' Part of the contract form that saves an edited transfer row through a stored procedure, writes
' edited transfer fields back into the transfer grid, and checks whether a U_ISB_ID value is
' already in use. It also sets how the form's inputs respond to the keyboard and to focus. The two
' database methods build an EXECUTE statement and bind values through SqlArgValue, which turns the
' text NULL into a database null. Each then fills a DataSet and reads the RC column of the first
' row. Most handlers make Enter jump to a set field or tab, clear the selection when a field gains
' focus, or call Common helpers to filter text as it is typed and to format it when the field
' loses focus. PS_PEREVOD_EDIT changes only the grid, and the grid row reaches the database when
' the form's changes are saved.
Imports ELSANOR.Common
Imports System.Windows.Forms

Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends one transfer row to PS_PEREVOD_UPDATE and turns the procedure's RC result into a
    ''' message. The bank, resident and PS identifiers and both dates are joined into the command
    ''' text. The other values go in as named parameters. Every failure, whether a nonzero RC or an
    ''' exception, only shows a message and the method returns normally. The caller cannot tell
    ''' success from failure.
    ''' </summary>
    Private Sub PS_PEREVOD_UPDATE_DB(ByVal pPEREVOD_ID As String, ByVal pNPP As String, _
                                     ByVal pREGNB As String, _
                                     ByVal pD_OFORM_PEREVOD As String, _
                                     ByVal pD_CLOSE As String, _
                                     ByVal pO_CLOSE As String)
        Dim sStr As String
        Dim DS As New DataSet
        Dim mRC As Integer

        Try
            ' @RC = 0 only passes a starting value. The outcome is read afterwards from the RC
            ' column of the returned result set, not from this argument.
            sStr = "EXECUTE PS_PEREVOD_UPDATE @BANK_ID          = " & BCCAS.Current.Bank.ID.ToString.Trim + _
                          ", @RESIDENT_ID      = " & Me._resident_id.ToString.Trim + _
                          ", @PS_ID            = " & Me._ps_id.ToString.Trim + _
                          ", @PEREVOD_ID       = @pPEREVOD_ID" + _
                          ", @NPP              = @pNPP" + _
                          ", @REGNB            = @pREGNB" + _
                          ", @D_OFORM_PEREVOD  = " & FormatDateForSQL(pD_OFORM_PEREVOD) + _
                          ", @D_CLOSE          = " & FormatDateForSQL(pD_CLOSE) + _
                          ", @O_CLOSE          = @pO_CLOSE," & _
                          " @RC               = 0"

            Dim Da As New SqlClient.SqlDataAdapter(sStr, gConString)
            ' SqlArgValue trims the value and maps the text "NULL" to DBNull, so a caller can pass
            ' "NULL" to send a null transfer id or sequence number. REGNB is only trimmed, so a
            ' Nothing value throws here and is reported by the Catch block.
            Da.SelectCommand.Parameters.AddWithValue("@pPEREVOD_ID", SqlArgValue(pPEREVOD_ID))
            Da.SelectCommand.Parameters.AddWithValue("@pNPP", SqlArgValue(pNPP))
            Da.SelectCommand.Parameters.AddWithValue("@pREGNB", pREGNB.Trim)
            ' A blank or whitespace-only close reason is stored as a database null, not as an
            ' empty string.
            If pO_CLOSE.Trim.Length = 0 Then
                Da.SelectCommand.Parameters.AddWithValue("@pO_CLOSE", DBNull.Value)
            Else
                Da.SelectCommand.Parameters.AddWithValue("@pO_CLOSE", pO_CLOSE.Trim)
            End If
            Da.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill opens the shared connection if it is closed. The Finally block closes it again,
            ' so the next call starts with a closed connection whether or not this call failed.
            Da.Fill(DS)

            ' If the procedure returns no result set or no row, this indexing throws and the Catch
            ' block shows the general update error. An RC of 30, for example, shows the duplicate
            ' sequence-number message below.
            mRC = DS.Tables(0).Rows(0).Item("RC")

            ' Case 0 is success and shows nothing. Any code not listed is shown with its value
            ' under a programmer-facing caption, so an RC of 20 reports "Необработанный код
            ' возврата: 20".
            Select Case mRC
                Case 0
                Case 10
                    MsgError("Ошибка при обновлении информации о переводе ПС.", Me.Text)
                Case 30
                    MsgError("Дублирование № п/п перевода ПС.", Me.Text)
                Case 100
                    MsgError("Ошибка во время записи в журнал событий информации о переводе ПС.", Me.Text)
                Case Else
                    MsgError("Необработанный код возврата: " & mRC.ToString, "Сообщение для программиста")
            End Select

        Catch ex As Exception
            ' The exception text is added after a line break. The method still returns normally,
            ' so the transfer row stays unsaved without any signal to the caller.
            MsgError("Ошибка при обновлении информации о переводе ПС." & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub


    Private Sub btnEditPerevod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditPerevod.Click
        PS_PEREVOD_EDIT()
    End Sub

    ''' <summary>
    ''' Validates the transfer fields with PS_PEREVOD_CHECK and builds a column-name-to-value
    ''' dictionary from the inputs. It then overwrites the grid's current row with
    ''' GridPerevod.EditRow. Nothing is written to the database here. The message tells the user
    ''' that the database changes only when the form is saved.
    ''' </summary>
    Private Sub PS_PEREVOD_EDIT()
        Dim objDict As Dictionary(Of String, Object)


        If Me.PS_PEREVOD_CHECK() = False Then Exit Sub

        ' The row to overwrite is the one holding the grid's current cell. It is read only after
        ' the check has passed.
        Dim CurRowIndexPerevod As Integer = GridPerevod.CurrentCell.RowIndex

        objDict = New Dictionary(Of String, Object)

        ' The registration number is built from two inputs joined by a slash. Texts "A" and "B"
        ' give "A/B", and two empty inputs still give "/", not a null.
        objDict.Add("REGNB", Me.mtbREGNB1.Text + "/" + Me.tbREGNB2.Text)
        ' A blank date becomes DBNull. Otherwise the text is converted by
        ' Common.Convert_DDdotMMdotYYYY_To_Date, and the grid gets a date value rather than the
        ' raw text.
        If Me.tbD_OFORM_PEREVOD.Text.Trim.Length = 0 Then
            objDict.Add("D_OFORM_PEREVOD", DBNull.Value)
        Else
            objDict.Add("D_OFORM_PEREVOD", Common.Convert_DDdotMMdotYYYY_To_Date(Me.tbD_OFORM_PEREVOD.Text))
        End If
        If Me.tbD_CLOSE.Text.Trim.Length = 0 Then
            objDict.Add("D_CLOSE", DBNull.Value)
        Else
            objDict.Add("D_CLOSE", Common.Convert_DDdotMMdotYYYY_To_Date(Me.tbD_CLOSE.Text))
        End If
        ' The trimmed text is tested only to decide on null. A non-blank close reason is stored
        ' exactly as typed, including any leading or trailing spaces.
        objDict.Add("O_CLOSE", IIf(Me.cmbO_CLOSE.Text.Trim.Length = 0, DBNull.Value, Me.cmbO_CLOSE.Text))
        '
        ' объект Dictionary для записи строки в таблице
        '
        GridPerevod.EditRow(CurRowIndexPerevod, objDict)

        MsgBox("Запись изменена в списочной форме." + vbCrLf + vbCrLf + vbCrLf + _
               "Для обновления информации в базе данных необходимо сохранить изменения на форме коррекции ПС.", _
               MsgBoxStyle.Information, Me.Text)
    End Sub

    ''' <summary>
    ''' Asks PS_CHECK_EXIST_U_ISB_ID whether sU_ISB_ID is already taken within the bank. It returns
    ''' True only when the procedure's RC is 1. When adding a new record, the PS id is sent as null;
    ''' when editing, the current record's id is sent. Any other RC, and any exception (after a
    ''' message is shown), gives False.
    ''' </summary>
    Public Shared Function CheckExistU_ISB_ID(ByVal sBank_ID As String, _
                                               ByVal PS_Add As Boolean, _
                                               ByVal sU_ISB_ID As String, _
                                               ByVal sCurID_PS_ID As String) As Boolean
        Dim DS As New DataSet
        Dim mCHECKRez As Boolean = False
        Dim mPS_ID As String = "NULL"

        CheckExistU_ISB_ID = mCHECKRez
        Try
            If PS_Add = False Then
                mPS_ID = sCurID_PS_ID
            End If

            ' All three values are bound as parameters. The tab character inside the text only
            ' adds whitespace between the parameter name and the equals sign.
            Dim Da As New SqlClient.SqlDataAdapter("EXECUTE PS_CHECK_EXIST_U_ISB_ID " + _
                                                   " @BANK_ID" + Chr(9) + "   = @pBANK_ID," + _
                                                   "  @U_ISB_ID    = @pU_ISB_ID, @PS_ID       = @pPS_ID," + _
                                                   "  @RC          = 0", gConString)
            Da.SelectCommand.Parameters.AddWithValue("@pBANK_ID", SqlArgValue(sBank_ID))
            ' Unlike the bank and PS ids, the U_ISB_ID value is neither trimmed nor mapped, so the
            ' text "NULL" is sent here as an ordinary string.
            Da.SelectCommand.Parameters.AddWithValue("@pU_ISB_ID", sU_ISB_ID)
            Da.SelectCommand.Parameters.AddWithValue("@pPS_ID", SqlArgValue(mPS_ID))
            Da.SelectCommand.CommandTimeout = gCommandTimeout
            Da.Fill(DS)

            ' A missing row throws when indexed, and a DBNull RC makes Convert.ToInt32 throw. In
            ' both cases the Catch block shows a message and the result stays False.
            If Convert.ToInt32(DS.Tables(0).Rows(0).Item("RC")) = 1 Then
                mCHECKRez = True
            End If

        Catch ex As Exception
            MsgBox("Ошибка при выполнения процедуры PS_CHECK_EXIST_U_ISB_ID." + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "")
        Finally
            ' This method is Shared, yet it closes the same shared connection the form's instance
            ' methods use.
            gConString.Close()
        End Try
        Return mCHECKRez
    End Function

    ''' <summary>
    ''' Normalises a text argument for a SQL parameter. Nothing becomes "" and the value is trimmed.
    ''' "NULL" in any letter case maps to DBNull, so " null " gives DBNull. An empty string stays an
    ''' empty string, not a null.
    ''' </summary>
    Private Shared Function SqlArgValue(ByVal sValue As String) As Object
        Dim s As String = If(sValue, "").Trim
        If String.Equals(s, "NULL", StringComparison.OrdinalIgnoreCase) Then Return DBNull.Value
        Return s
    End Function

    ''' <summary>
    ''' Enter is consumed and focus moves forward in tab order. Only tab-stop controls count,
    ''' controls nested in containers are included, and the search wraps from the last control back
    ''' to the first. Most of the Enter handlers below follow this same pattern.
    ''' </summary>
    Private Sub cmbTYPE_DOC_PRED_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTYPE_DOC_PRED.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The edit and clear buttons for the contract are enabled only while N_KONTR has non-blank
    ''' text. Whitespace-only text counts as empty and disables both buttons.
    ''' </summary>
    Private Sub tbN_KONTR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_KONTR.TextChanged
        If Me.tbN_KONTR.Text.Trim.Length > 0 Then
            btnEditDogovor.Enabled = True
            BtnClrDogovor.Enabled = True
        Else
            btnEditDogovor.Enabled = False
            BtnClrDogovor.Enabled = False
        End If
    End Sub

    Private Sub cmbExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter jumps straight to the PS date field instead of the next tab stop. The KeyPress handler
    ''' for this combo box swallows the carriage-return character that follows.
    ''' </summary>
    Private Sub cmbKodContract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKodContract.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbD_PS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Selects four characters starting at zero-based position 4, so in "ABCDEFGHIJ" the selection
    ''' is "EFGH".
    ''' </summary>
    Private Sub tbN_PS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS.GotFocus
        Me.tbN_PS.Select(4, 4)
    End Sub

    Private Sub tbN_PS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_RAZR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_RAZR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_RAZR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_RAZR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Collapses any selection when the field gains focus, so arriving by Tab does not leave the
    ''' whole text highlighted and easily overwritten.
    ''' </summary>
    Private Sub tbSUM_RAZR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_RAZR.GotFocus
        Me.tbSUM_RAZR.SelectionLength = 0
    End Sub

    Private Sub tbSUM_RAZR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUM_RAZR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_PS_DR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_DR.GotFocus
        Me.tbN_PS_DR.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Part of a chain of Enter jumps that crosses tabs. cmbVID_USLUG goes to the transfer tab,
    ''' cmbO_CLOSE goes to this field, this field goes to the extra-information tab, and tbPRIM goes
    ''' back to the resident tab. The tab is switched before Focus because a control on a hidden tab
    ''' page cannot take focus.
    ''' </summary>
    Private Sub tbN_PS_DR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_PS_DR.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Contract.SelectedTab = TabDopInformation
            cmbTYPE_DOC_PRED.Focus()
        End If
    End Sub

    Private Sub tbN_PS_MOD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_MOD.GotFocus
        Me.tbN_PS_MOD.SelectionLength = 0
    End Sub

    Private Sub tbD_PS_MOD_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD.GotFocus
        Me.tbD_PS_MOD.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Enter skips the normal tab order and goes directly to the re-registration date field.
    ''' </summary>
    Private Sub tbD_PS_MOD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PS_MOD.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbD_PRED_PEREOF.Focus()
        End If
    End Sub

    Private Sub tbD_CLOSE_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE.GotFocus
        Me.tbD_CLOSE.SelectionLength = 0
    End Sub

    Private Sub tbD_CLOSE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CLOSE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The PS_DR tab is selected before focusing tbN_PS_DR so that the target field is visible and
    ''' able to take focus.
    ''' </summary>
    Private Sub cmbO_CLOSE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbO_CLOSE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            TabPS_Contract.SelectedTab = TabPS_DR
            Me.tbN_PS_DR.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomB.GotFocus
        Me.tbDOLUpolnomB.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' The signatory fields form a fixed Enter chain. It runs from position to name to signing date
    ''' for the bank signatory, then for the first resident signatory and then the second. After the
    ''' last date, focus moves to the next tab stop.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbDatePodpisiB.Focus()
        End If
    End Sub

    Private Sub tbDatePodpisiB_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiB.GotFocus
        Me.tbDatePodpisiB.SelectionLength = 0
    End Sub

    Private Sub tbDatePodpisiB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDatePodpisiB.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbDOLUpolnomR1.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbDatePodpisiR1.Focus()
        End If
    End Sub

    Private Sub tbDatePodpisiR1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR1.GotFocus
        Me.tbDatePodpisiR1.SelectionLength = 0
    End Sub

    Private Sub tbDatePodpisiR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDatePodpisiR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbDOLUpolnomR2.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomR2.GotFocus
        Me.tbDOLUpolnomR2.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbFIOUpolnomR2.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbDatePodpisiR2.Focus()
        End If
    End Sub

    Private Sub tbDatePodpisiR2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR2.GotFocus
        Me.tbDatePodpisiR2.SelectionLength = 0
    End Sub

    Private Sub tbDatePodpisiR2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDatePodpisiR2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_PS_DR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_PS_DR.LostFocus
    End Sub

    ''' <summary>
    ''' This is a second handler for the same GotFocus event of tbDOLUpolnomB. Both run on each
    ''' focus, and both collapse the selection.
    ''' </summary>
    Private Sub tbDOLUpolnomB_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomB.GotFocus
        Me.tbDOLUpolnomB.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomB_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbFIOUpolnomB.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDOLUpolnomR1.GotFocus
        Me.tbDOLUpolnomR1.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomR1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDOLUpolnomR1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.cmbFIOUpolnomR1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The combo box's selected index is used as a row index into DS_UpolnomRID, so the combo items
    ''' must stay in the same order as the table rows. Choosing the third item copies row 2's DOL,
    ''' trimmed, into the position field. No selection (-1) leaves the field unchanged, and a null
    ''' DOL clears it.
    ''' </summary>
    Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
        Dim rUpolnomR2 As Integer
        rUpolnomR2 = cmbFIOUpolnomR2.SelectedIndex
        If rUpolnomR2 < 0 Then Exit Sub
        If IsDBNull(DS_UpolnomRID.Tables(0).Rows(rUpolnomR2).Item("DOL")) Then Me.tbDOLUpolnomR2.Text = "" : Exit Sub
        Me.tbDOLUpolnomR2.Text = Trim(DS_UpolnomRID.Tables(0).Rows(rUpolnomR2).Item("DOL"))

    End Sub

    ''' <summary>
    ''' Marks the carriage-return character as handled. Enter is used for navigation by the KeyDown
    ''' handlers and is not processed again as a typed character.
    ''' </summary>
    Private Sub FrmPS_Contract_138I_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Each date field has the same pair of handlers. Common.FiltrInputDate runs on every text
    ''' change, and Common.FormatInputDate runs when the field loses focus.
    ''' </summary>
    Private Sub tbD_RAZR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_RAZR.TextChanged
        Call Common.FiltrInputDate(Me.tbD_RAZR)
    End Sub

    Private Sub tbD_RAZR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_RAZR.LostFocus
        Call Common.FormatInputDate(Me.tbD_RAZR, True)
    End Sub

    Private Sub tbD_PS_MOD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD.TextChanged
        Call Common.FiltrInputDate(Me.tbD_PS_MOD)
    End Sub

    Private Sub tbD_PS_MOD_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD.LostFocus
        Call Common.FormatInputDate(Me.tbD_PS_MOD, True)
    End Sub

    Private Sub tbD_CLOSE_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_CLOSE.TextChanged
        Call Common.FiltrInputDate(Me.tbD_CLOSE)
    End Sub

    Private Sub tbD_CLOSE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE.LostFocus
        Call Common.FormatInputDate(Me.tbD_CLOSE, True)
    End Sub

    Private Sub tbDatePodpisiB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDatePodpisiB.TextChanged
        Call Common.FiltrInputDate(Me.tbDatePodpisiB)
    End Sub

    Private Sub tbDatePodpisiB_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiB.LostFocus
        Call Common.FormatInputDate(Me.tbDatePodpisiB, True)
    End Sub

    Private Sub tbDatePodpisiR1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR1.TextChanged
        Call Common.FiltrInputDate(Me.tbDatePodpisiR1)
    End Sub

    Private Sub tbDatePodpisiR1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR1.LostFocus
        Call Common.FormatInputDate(Me.tbDatePodpisiR1, True)
    End Sub

    Private Sub tbDatePodpisiR2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR2.TextChanged
        Call Common.FiltrInputDate(Me.tbDatePodpisiR2)
    End Sub

    Private Sub tbDatePodpisiR2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDatePodpisiR2.LostFocus
        Call Common.FormatInputDate(Me.tbDatePodpisiR2, True)
    End Sub

    Private Sub tbDEND_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDEND.GotFocus
        Me.tbDEND.SelectionLength = 0
    End Sub

    Private Sub tbDEND_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDEND.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbDEND_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDEND.TextChanged
        Call Common.FiltrInputDate(Me.tbDEND)
    End Sub

    Private Sub tbDEND_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDEND.LostFocus
        Call Common.FormatInputDate(Me.tbDEND, True)
    End Sub

    ''' <summary>
    ''' These combo boxes move focus in KeyDown, and each swallows the carriage-return character
    ''' that Enter produces afterwards.
    ''' </summary>
    Private Sub cmbKodContract_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKodContract.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to tbInPartner.KeyPress.
    ''' </summary>
    Private Sub cmbListInPartner_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbInPartner.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbFIOUpolnomB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomB.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR1.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbFIOUpolnomR2.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' The sum field is filtered on every change and reformatted when it loses focus, with 16
    ''' passed to Common.FormatInputSum.
    ''' </summary>
    Private Sub tbSUM_RAZR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSUM_RAZR.TextChanged
        Call Common.FiltrInputSum(Me.tbSUM_RAZR)
    End Sub

    Private Sub tbSUM_RAZR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUM_RAZR.LostFocus
        Call Common.FormatInputSum(Me.tbSUM_RAZR, 16)
    End Sub

    Private Sub tbN_PS_MOD_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_PS_MOD.TextChanged
        Call Common.FiltrInputNumber(Me.tbN_PS_MOD)
    End Sub

    Private Sub tbPRIM_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPRIM.GotFocus
        Me.tbPRIM.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Enter on the last field of this tab wraps back to the resident tab and the contract-code
    ''' combo box, which closes the navigation loop.
    ''' </summary>
    Private Sub tbPRIM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Contract.SelectedTab = TabResidentRekvizit
            Me.cmbKodContract.Focus()
        End If
    End Sub

    Private Sub tbD_PS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PS.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.tbN_PS.Focus()
        End If
    End Sub

    Private Sub tbD_PS_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS.GotFocus
        Me.tbD_PS.SelectionLength = 0
    End Sub

    Private Sub tbD_PS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS.LostFocus
        Call Common.FormatInputDate(Me.tbD_PS, True)
    End Sub

    Private Sub tbD_PS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_PS.TextChanged
        Call Common.FiltrInputDate(Me.tbD_PS)
    End Sub

    ''' <summary>
    ''' Enter moves to the transfer tab and its first field, tbNAMEB_OFORM.
    ''' </summary>
    Private Sub cmbVID_USLUG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVID_USLUG.KeyDown
        If e.KeyCode = Keys.Enter Then
            If e.KeyCode = Keys.Enter Then
                TabPS_Contract.SelectedTab = TabPerevod
                Me.tbNAMEB_OFORM.Focus()
            End If
        End If
    End Sub

    Private Sub cmbVID_USLUG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVID_USLUG.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' When the typed text is non-blank, the combo box selects the item whose text matches it
    ''' exactly (FindStringExact ignores case). If nothing matches, SelectedIndex is set to -1.
    ''' </summary>
    Private Sub cmbVID_USLUG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.LostFocus
        If Len(cmbVID_USLUG.Text.Trim) > 0 Then
            cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' Runs after validation succeeds. A blank code is allowed. A non-blank code with no exact
    ''' match shows an error and returns the user to the contract tab and this combo box.
    ''' </summary>
    Private Sub cmbVID_USLUG_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.Validated
        If Me.cmbVID_USLUG.Text.Trim.Length = 0 Then
            Exit Sub
        End If
        cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim)
        If cmbVID_USLUG.SelectedIndex < 0 Then
            MsgError("Код вида работ, услуг, результатов интеллектуальной деятельности отсутствует в справочнике.", "Сообщение")
            TabPS_Contract.SelectedTab = TabContractRekvizit
            Me.cmbVID_USLUG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The tooltip shows NAME_USLUG from the DS_VID_USLUG row at the same index as the matching
    ''' item, so items and rows must share one order. If the trimmed text equals the item at index
    ''' 3, row 3's name is shown. When nothing equals the text, the tooltip is cleared.
    ''' </summary>
    Private Sub cmbVID_USLUG_TextChanged(sender As Object, e As EventArgs) Handles cmbVID_USLUG.TextChanged
        Dim txt As String = cmbVID_USLUG.Text.Trim
        If cmbVID_USLUG.Items.IndexOf(txt) >= 0 Then
            TTKodUsl.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.Items.IndexOf(txt)).Item("NAME_USLUG").ToString)
        Else
            TTKodUsl.SetToolTip(cmbVID_USLUG, "")
        End If
    End Sub

    Private Sub tbNameR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNameR.GotFocus
        Me.tbNameR.SelectionLength = 0
    End Sub

    Private Sub tbSub_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSub.GotFocus
        Me.tbSub.SelectionLength = 0
    End Sub

    Private Sub tbRegion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbRegion.GotFocus
        Me.tbRegion.SelectionLength = 0
    End Sub

    Private Sub tbCity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCity.GotFocus
        Me.tbCity.SelectionLength = 0
    End Sub

    Private Sub tbPunkt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPunkt.GotFocus
        Me.tbPunkt.SelectionLength = 0
    End Sub

    Private Sub tbStreet_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbStreet.GotFocus
        Me.tbStreet.SelectionLength = 0
    End Sub

    Private Sub tbHouse_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbHouse.GotFocus
        Me.tbHouse.SelectionLength = 0
    End Sub

    Private Sub tbKorpus_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKorpus.GotFocus
        Me.tbKorpus.SelectionLength = 0
    End Sub

    Private Sub tbOffice_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOffice.GotFocus
        Me.tbOffice.SelectionLength = 0
    End Sub

    Private Sub tbOGRN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbOGRN.GotFocus
        Me.tbOGRN.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' The OGRN field uses a filter that accepts digits and a slash. INN and KPP below use the
    ''' digit-only filter.
    ''' </summary>
    Private Sub tbOGRN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOGRN.TextChanged
        Call Common.FiltrInputNumberAndSlesh(Me.tbOGRN)
    End Sub

    Private Sub tbINN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbINN.GotFocus
        Me.tbINN.SelectionLength = 0
    End Sub

    Private Sub tbINN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbINN.TextChanged
        Call Common.FiltrInputNumber(Me.tbINN)
    End Sub

    Private Sub tbKPP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKPP.GotFocus
        Me.tbKPP.SelectionLength = 0
    End Sub

    Private Sub tbKPP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbKPP.TextChanged
        Call Common.FiltrInputNumber(Me.tbKPP)
    End Sub

    Private Sub tbNameR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNameR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbSub_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSub.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbRegion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbRegion.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbCity.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbPunkt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPunkt.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbStreet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbStreet.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbHouse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbHouse.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbKorpus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKorpus.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbOffice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbOffice.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbOGRN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbOGRN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbINN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbINN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Call SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

End Class
