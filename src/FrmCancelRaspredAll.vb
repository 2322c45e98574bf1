''' <summary>
''' A form that cancels distributions in bulk by calling the CANCEL_RASPRED stored procedure for a
''' chosen resident, DOGOVOR and date range, where any of these may be left as "&lt; все &gt;". Load
''' fills the resident list, and each combo's SelectedIndexChanged handler refills the lists below
''' it, so the choices chain from resident to DOGOVOR to PS. The three DataSet fields hold the rows
''' behind the combos, and each handler maps combo item n to row n-1 because item 0 is always the
''' placeholder. btnRun_Click runs Check, then Cancel_Raspred, then refreshes the open Oplata and PD
''' documents in the MDI parent.
''' </summary>
Public Class FrmCancelRaspredAll


    ''' <summary>
    ''' Rows behind cmbResidents after the placeholder, so combo item n is row n-1; the Run, DOGOVOR
    ''' and PS handlers all read RESIDENT_ID through that offset.
    ''' </summary>
    Dim DS_Residents As New DataSet
    ''' <summary>
    ''' Rows behind cmbPS after its placeholder. They are replaced whenever the PS list is reloaded
    ''' by resident or by DOG_ID.
    ''' </summary>
    Dim DS_PS As New DataSet
    ''' <summary>
    ''' Rows behind cmbDogovor after its placeholder. They are reloaded only when the resident
    ''' changes.
    ''' </summary>
    Dim DS_DOGOVOR As New DataSet
    Private Sub FrmCancelRaspredAll_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The time pickers stay disabled until a date is typed; the LostFocus handlers switch them
        ' on.
        Me.dtpBEG.Enabled = False
        Me.dtpEND.Enabled = False

        Me.cmbResidents.Items.Clear()
        ' The placeholder goes in before Read_Residents adds rows, which sets up the item n to row
        ' n-1 offset.
        Me.cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' A non-zero result means the client read failed. The client and contract lists are left
        ' empty and the rest of the setup is skipped, so Check will refuse to run.
        If (Read_Residents(Me.cmbResidents, DS_Residents, True, -1) <> 0) Then
            Me.cmbResidents.Items.Clear()
            Me.cmbDogovor.Items.Clear()
            Exit Sub
        Else
            Me.cmbResidents.SelectedIndex = 0
        End If
        Me.btnFindDogovor.Enabled = False
        Me.btnFindPS.Enabled = False
        Me.cmbDogovor.SelectedIndex = 0
        Me.cmbPS.SelectedIndex = 0
        ' Audit users can view the form but cannot start the cancellation.
        If BCCAS.Current.User.IsAUDIT Then Me.btnRun.Enabled = False

        SetLabelsBold(Me)

    End Sub
    ''' <summary>
    ''' Returns True only when every check passes. On the first failure it beeps, shows a message,
    ''' moves focus to the offending box where there is one, and returns False.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        ' cmbDogovor is emptied when a resident, DOGOVOR or PS read fails or the resident ID is
        ' not positive, so an empty list blocks the run.
        If Me.cmbDogovor.Items.Count < 1 Then
            Beep()
            MsgBox("Отсутствует информация для отмены распределения.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Function
        End If
        ' An empty date box is allowed and means no bound. A filled one is compared through
        ' FormatDateForEqual against the 06.06.2079 limit named in the message.
        If (Len(Me.tbBEG.Text.Trim()) <> 0) And (FormatDateForEqual(Me.tbBEG.Text) > FormatDateForEqual("06.06.2079")) Then
            Beep()
            MsgBox("Значение даты не должно превышать 06.06.2079.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbBEG.Focus()
            Exit Function

        End If
        If (Len(Me.tbEND.Text.Trim()) <> 0) And (FormatDateForEqual(Me.tbEND.Text) > FormatDateForEqual("06.06.2079")) Then
            Beep()
            MsgBox("Значение даты не должно превышать 06.06.2079.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tbEND.Focus()
            Exit Function

        End If
        ' The order check runs only when both bounds are set, and it adds each picker's time. On
        ' the same day, a begin of 10:00 and an end of 09:00 is rejected.
        If (Len(Me.tbBEG.Text.Trim()) <> 0) And (Len(Me.tbEND.Text.Trim()) <> 0) Then
            If FormatDateForSQL2(Me.tbBEG.Text + " " + Me.dtpBEG.Text.Trim()) > FormatDateForSQL2(Me.tbEND.Text + " " + Me.dtpEND.Text.Trim()) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbBEG.Focus()
                Exit Function
            End If
        End If

        Check = True

    End Function

    ''' <summary>
    ''' Turns the combo choices into IDs, with DBNull standing for "&lt; все &gt;", and runs
    ''' CANCEL_RASPRED. It returns True only when the procedure reports RC = 0. Every other path
    ''' shows a message and returns False.
    ''' </summary>
    Private Function Cancel_Raspred() As Boolean
        Cancel_Raspred = False
        Dim DS As New DataSet
        Dim RC As Integer = 0
        Dim DATE_BEG As Object
        Dim DATE_END As Object
        Dim RESIDENT_ID As Object
        Dim PS_ID As String
        Dim DOG_ID As Object

        ' Item 0 is the placeholder and becomes DBNull, which is sent as SQL NULL. Selecting item
        ' 3 reads row 2.
        If Me.cmbResidents.SelectedIndex > 0 Then
            RESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))
        Else
            RESIDENT_ID = DBNull.Value
        End If


        If Me.cmbPS.SelectedIndex > 0 Then
            PS_ID = DS_PS.Tables(0).Rows(Me.cmbPS.SelectedIndex - 1).Item("PS_ID").ToString
        End If

        If Me.cmbDogovor.SelectedIndex > 0 Then
            DOG_ID = CInt(DS_DOGOVOR.Tables(0).Rows(Me.cmbDogovor.SelectedIndex - 1).Item("DOG_ID"))
        Else
            DOG_ID = DBNull.Value
        End If
        Try

            ' The date text and the picker's time are joined and parsed exactly as day.month.year
            ' hours:minutes. Text that does not match throws, and the Catch below reports it.
            If Me.tbBEG.Text.Length > 0 Then
                DATE_BEG = DateTime.ParseExact(Me.tbBEG.Text.Trim + " " + Me.dtpBEG.Text.Trim, "dd.MM.yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture)
            Else
                DATE_BEG = DBNull.Value
            End If

            If Me.tbEND.Text.Length > 0 Then
                DATE_END = DateTime.ParseExact(Me.tbEND.Text.Trim + " " + Me.dtpEND.Text.Trim, "dd.MM.yyyy HH:mm", System.Globalization.CultureInfo.InvariantCulture)
            Else
                DATE_END = DBNull.Value
            End If

            ' gBANK_ID goes into the command text directly, while the resident, DOGOVOR, dates and
            ' NSET are bound parameters, so a DBNull value reaches the procedure as NULL.
            Dim SqlCdm As New Data.SqlClient.SqlDataAdapter("EXECUTE CANCEL_RASPRED " + _
                                                            " @BANK_ID          = " + gBANK_ID.ToString + ", " + _
                                                            " @RESIDENT_ID      = @RESIDENT_ID_VALUE, " + _
                                                            " @DOG_ID           = @DOG_ID_VALUE, " + _
                                                            " @DATE_BEGIN       = @DATE_BEGIN_VALUE, " + _
                                                            " @DATE_END         = @DATE_END_VALUE, " + _
                                                            " @NSET             = @NSET_VALUE, " + _
                                                             " @RC               = 0", gConString)

            DS.Clear()
            ' Uses the shared timeout because one bulk call can run long.
            SqlCdm.SelectCommand.CommandTimeout = gCommandTimeout
            SqlCdm.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID_VALUE", RESIDENT_ID)
            SqlCdm.SelectCommand.Parameters.AddWithValue("@DOG_ID_VALUE", DOG_ID)
            SqlCdm.SelectCommand.Parameters.AddWithValue("@DATE_BEGIN_VALUE", DATE_BEG)
            SqlCdm.SelectCommand.Parameters.AddWithValue("@DATE_END_VALUE", DATE_END)
            SqlCdm.SelectCommand.Parameters.AddWithValue("@NSET_VALUE", gUserNSet.ToString)
            SqlCdm.Fill(DS)
            ' RC is read from the first row of the last result set the procedure returns. A
            ' missing table, row or RC column throws and ends up in the Catch.
            RC = Convert.ToInt32(DS.Tables(DS.Tables.Count - 1).Rows(0).Item("RC"))

            ' в зависимости от значения RC
            Select Case RC
                Case 5      '  за указанный диапазон дат распределений не выявлены
                    MsgError("Массовая отмена распределения ПД на Платежи не выполнена:" + Chr(13) + Chr(10) + _
                        "за указанный диапазон дат распределений не выявлено.", Me.Text)
                    Exit Function
                Case 10     '  ошибка в процедуре
                    MsgError("Ошибка при выполнении массовой отмены распределения ПД на Платежи." + Chr(13) + Chr(10) + _
                        "Отмена распределения не выполнена.", Me.Text)
                    Exit Function
                ' Only 0 falls out of the Select, which lets the method reach the True result.
                Case 0      '  проведение успешно
                Case Else
                    MsgError("Необработанный код возврата процедуры CANCEL_RASPRED: " + RC.ToString, "Сообщение для программиста")
                    Exit Function
            End Select

        Catch ex As Exception
            MsgError("Ошибка при выполнении массовой отмены распределения ПД на Платежи:" + Chr(13) + Chr(10) + _
                    ex.Message.ToString, "Сообщение об ошибке")
            Exit Function
        Finally
            ' Finally runs even on the Exit Function paths inside the Try.
            gConString.Close()
        End Try
        Cancel_Raspred = True
    End Function

    ''' <summary>
    ''' Validates, then locks the form and repaints it so the locked state shows during the blocking
    ''' call. After the call the form is unlocked again.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        Dim FlagClosePD As Boolean = False
        If Me.Check = False Then Exit Sub
        SetFormDisabled()
        Me.Refresh()
        ' The success message appears only on RC = 0, but the refresh below runs whatever the
        ' outcome.
        If Me.Cancel_Raspred = True Then
            MsgBox("Массовая отмена распределения ПД на Платежи завершена.", MsgBoxStyle.Information, Me.Text)
        End If
        ' The MDI Oplata and PD documents are refreshed when every resident was targeted, or when
        ' the chosen resident matches MDI.CurrentID.RESIDENT_ID.
        If (Me.cmbResidents.SelectedIndex > 0) Then

            If CInt(DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) = MDI.CurrentID.RESIDENT_ID Then _
                FlagClosePD = True
        End If
        If Me.cmbResidents.SelectedIndex = 0 Or FlagClosePD Then
            MDI.EditDocument(MDI.MDIForm.Oplata)
            MDI.EditDocument(MDI.MDIForm.PD)
        End If
        SetFormEnabled()
    End Sub

    ''' <summary>
    ''' Paired with SetFormEnabled; both switch the same four groups and two buttons.
    ''' </summary>
    Private Sub SetFormDisabled()
        Me.GbDate.Enabled = False
        Me.GbResidents.Enabled = False
        Me.GbDogovor.Enabled = False
        Me.GbPS.Enabled = False
        Me.btnRun.Enabled = False
        Me.btnClose.Enabled = False
    End Sub

    Private Sub SetFormEnabled()
        Me.GbDate.Enabled = True
        Me.GbResidents.Enabled = True
        Me.GbDogovor.Enabled = True
        Me.GbPS.Enabled = True
        Me.btnRun.Enabled = True
        Me.btnClose.Enabled = True
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the DOGOVOR and PS lists for the selected resident. The placeholder resets both
    ''' lists to "&lt; все &gt;" only and turns off their find buttons.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim RC As Integer
        Dim ResID As Integer
        If Me.cmbResidents.SelectedIndex = 0 Then
            Me.btnFindDogovor.Enabled = False
            Me.btnFindPS.Enabled = False
            Me.cmbDogovor.Items.Clear()
            Me.cmbDogovor.Items.Add("< все >")
            Me.cmbDogovor.SelectedIndex = 0
            Me.cmbPS.Items.Clear()
            Me.cmbPS.Items.Add("< все >")
            Me.cmbPS.SelectedIndex = 0
            Exit Sub
        End If
        ResID = CInt(DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))
        Me.cmbDogovor.Items.Clear()
        Me.cmbDogovor.Items.Add("< все >")
        ' A resident ID that is not positive leaves cmbDogovor empty and returns without touching
        ' cmbPS.
        If ResID > 0 Then
            RC = Read_DOGOVORS_BY_RESIDENT_ID2(Me.cmbDogovor, DS_DOGOVOR, ResID, "1")
        Else
            Me.cmbDogovor.Items.Clear()
            Exit Sub
        End If
        ' A failed read empties the list, so Check will refuse to run. On success, selecting index
        ' 0 raises cmbDogovor_SelectedIndexChanged, which also loads PS rows by resident.
        If RC <> 0 Then
            Me.cmbDogovor.Items.Clear()
        Else
            Me.cmbDogovor.SelectedIndex = 0
        End If
        ' A find button is useful only when the list holds more than the placeholder.
        If Me.cmbDogovor.Items.Count > 1 Then Me.btnFindDogovor.Enabled = True Else Me.btnFindDogovor.Enabled = False


        Me.cmbPS.Items.Clear()
        Me.cmbPS.Items.Add("< все >")
        RC = Read_PS_By_Resident2(Me.cmbPS, DS_PS, ResID, 1)
        If RC <> 0 Then
            Me.cmbPS.Items.Clear()
        Else
            Me.cmbPS.SelectedIndex = 0
        End If
        If Me.cmbPS.Items.Count > 1 Then Me.btnFindPS.Enabled = True Else Me.btnFindPS.Enabled = False
    End Sub

    ''' <summary>
    ''' Narrows the PS list to the selected DOGOVOR through Read_PS_BY_DOG_ID. When DOGOVOR is "&lt;
    ''' все &gt;", it loads every PS of the resident. Without a resident, only the placeholder
    ''' stays.
    ''' </summary>
    Private Sub cmbDogovor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDogovor.SelectedIndexChanged
        Dim RC As Integer
        If Me.cmbResidents.SelectedIndex > 0 Then
            If Me.cmbDogovor.SelectedIndex > 0 Then
                Me.cmbPS.Items.Clear()
                Me.cmbPS.Items.Add("< все >")
                Me.cmbPS.SelectedIndex = 0
                ' Both IDs must be positive, or the PS list is left empty and the find-button
                ' update below is skipped.
                If (CInt(DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0) And (CInt(DS_DOGOVOR.Tables(0).Rows(Me.cmbDogovor.SelectedIndex - 1).Item("DOG_ID")) > 0) Then
                    RC = Read_PS_BY_DOG_ID(Me.cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")), CInt(DS_DOGOVOR.Tables(0).Rows(Me.cmbDogovor.SelectedIndex - 1).Item("DOG_ID")))
                Else
                    Me.cmbPS.Items.Clear()
                    Exit Sub
                End If
                If RC = 0 Then
                    Me.cmbPS.SelectedIndex = 0
                Else
                    Me.cmbPS.Items.Clear()
                End If
            Else
                Me.cmbPS.Items.Clear()
                Me.cmbPS.Items.Add("< все >")
                Me.cmbPS.SelectedIndex = 0
                If (CInt(DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))) > 0 Then
                    RC = Read_PS_By_Resident2(Me.cmbPS, DS_PS, CInt(DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")), 1)
                Else
                    Me.cmbPS.Items.Clear()
                    Exit Sub
                End If
                If RC = 0 Then
                    Me.cmbPS.SelectedIndex = 0
                Else
                    Me.cmbPS.Items.Clear()
                End If

            End If
        Else
            Me.cmbPS.Items.Clear()
            Me.cmbPS.Items.Add("< все >")
            Me.cmbPS.SelectedIndex = 0
        End If
        If Me.cmbPS.Items.Count > 1 Then Me.btnFindPS.Enabled = True Else Me.btnFindPS.Enabled = False
    End Sub

    ''' <summary>
    ''' When a PS is picked while DOGOVOR is "&lt; все &gt;", it looks up that PS's DOG_ID and
    ''' selects the matching DOGOVOR item, row t becoming item t+1. If nothing matches, the
    ''' selection stays unchanged.
    ''' </summary>
    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPS.SelectedIndexChanged
        Dim StrDog As String
        Dim t As Integer
        Dim PS As String
        If (Me.cmbPS.SelectedIndex > 0) And (Me.cmbDogovor.SelectedIndex = 0) Then
            PS = Me.cmbPS.Text.Trim
            StrDog = Read_DOG_ID_by_PS_ID(CInt(DS_PS.Tables(0).Rows(Me.cmbPS.SelectedIndex - 1).Item("RESIDENT_ID")), CInt(DS_PS.Tables(0).Rows(Me.cmbPS.SelectedIndex - 1).Item("PS_ID")))
            For t = 0 To DS_DOGOVOR.Tables(0).Rows.Count - 1
                If DS_DOGOVOR.Tables(0).Rows(t).Item("DOG_ID") = StrDog Then
                    ' This selection raises cmbDogovor_SelectedIndexChanged, which reloads cmbPS
                    ' for that DOG_ID.
                    Me.cmbDogovor.SelectedIndex = t + 1
                    Me.cmbPS.Text = PS 'чтобы восстановить фильтрацию - при смене контракта фильтр обнуляется
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ' Opens the shared combo search for the resident list.
        FindInCmb(Me.cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        FindInCmb(Me.cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub btnFindDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        FindInCmb(Me.cmbDogovor, False, False, "", Nothing)
    End Sub

    Private Sub tbBEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBEG.TextChanged
        ' FiltrInputDate runs on every keystroke in the begin date box.
        FiltrInputDate(Me.tbBEG)
    End Sub

    ''' <summary>
    ''' After FormatInputDate, the time picker is enabled only when a date is present. Clearing the
    ''' date resets the time to 00:00 and disables the picker again.
    ''' </summary>
    Private Sub tbBEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbBEG.LostFocus
        FormatInputDate(Me.tbBEG, True)
        If Me.tbBEG.Text.Length > 0 Then
            Me.dtpBEG.Enabled = True
        Else
            Me.dtpBEG.Text = "00:00"
            Me.dtpBEG.Enabled = False
        End If
    End Sub

    Private Sub tbEND_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbEND.TextChanged
        FiltrInputDate(Me.tbEND)
    End Sub

    ''' <summary>
    ''' Mirrors tbBEG_LostFocus for the end date and its time picker.
    ''' </summary>
    Private Sub tbEND_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbEND.LostFocus
        FormatInputDate(Me.tbEND, True)
        If Me.tbEND.Text.Length > 0 Then
            Me.dtpEND.Enabled = True
        Else
            Me.dtpEND.Text = "00:00"
            Me.dtpEND.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves focus in a cycle: residents, DOGOVOR, PS, begin date, end date, and back to
    ''' residents. Handled marks the key as dealt with.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.cmbDogovor.Focus()
        End If
    End Sub

    Private Sub cmbDogovor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDogovor.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.tbBEG.Focus()
        End If
    End Sub

    Private Sub tbBEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbBEG.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.tbEND.Focus()
        End If
    End Sub

    Private Sub tbEND_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbEND.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.cmbResidents.Focus()
        End If
    End Sub
End Class
