''' <summary>
''' Collects filter criteria for a report listing registered contracts and deal passports, checks
''' them, and hands them to the report through public shared fields before opening a viewer or
''' sending the report to the printer. On load, the group, contract-type and currency combo boxes
''' are filled through VK helpers, each with a "&lt; все &gt;" entry first, so dataset row i matches
''' combo item i + 1. Choosing a group reloads the client list. The print button runs Check, then
''' FillSelectionFormula, then FrmReportViewer.Print_UK_OTCHET, in that order, because the report
''' code receives the criteria only through the shared fields. Date boxes are filtered as the user
''' types, reformatted when they lose focus, and can also be filled from a FrmMonth picker.
''' </summary>
Public Class FrmOTCHET_PS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the client rows loaded by FillResidents. Item 0 of cmbResidents is "&lt; все &gt;", so
    ''' client item n matches row n - 1 here.
    ''' </summary>
    Dim DS_Residents As New DataSet
    ''' <summary>
    ''' Holds the group rows loaded in Load. These line up with cmbGroups items shifted by one,
    ''' because "&lt; все &gt;" is inserted before them.
    ''' </summary>
    Dim DS_Groups As New DataSet

    ''' <summary>
    ''' Shared report criteria, written only by FillSelectionFormula. Each one is reset to "" first,
    ''' and an empty value means that criterion was left blank on the form.
    ''' </summary>
    Public Shared sGROUP_ID As String
    Public Shared sRESIDENT_ID As String
    Public Shared sVID_KONTR As String
    ''' <summary>
    ''' Each _S/_PO pair is the lower and upper bound of one range, copied from the matching _C and
    ''' _PO text boxes. Either bound may be empty on its own.
    ''' </summary>
    Public Shared sN_PS_S, sN_PS_PO As String
    Public Shared sD_PS_S, sD_PS_PO As String
    Public Shared sD_PRED_S, sD_PRED_PO As String
    Public Shared sD_KONTR_S, sD_KONTR_PO As String
    Public Shared sD_END_S, sD_END_PO As String
    Public Shared sD_CLOSE_S, sD_CLOSE_PO As String
    Public Shared sD_PS_MOD_S, sD_PS_MOD_PO As String
    Public Shared sD_PRED_PEREOF_S, sD_PRED_PEREOF_PO As String
    Public Shared sKVALK As String
    ''' <summary>
    ''' Set to "1" for open passports, "2" for closed ones, and left "" when neither radio button is
    ''' checked, for example when "all" is selected.
    ''' </summary>
    Public Shared sSTATE As String

    ''' <summary>
    ''' Trimmed text of the chosen reason for removal from registration. It stays "" when the box is
    ''' empty or shows "&lt; все &gt;".
    ''' </summary>
    Public Shared sO_CLOSE As String
    ''' <summary>
    ''' Parallel lists: the description at index i belongs to the code at index i. Both are built in
    ''' Load from two constant arrays appended in the same order. cmbO_CLOSE_TextChanged depends on
    ''' this alignment for its tooltip.
    ''' </summary>
    Private listO_CLOSE As List(Of String)
    Private listO_CLOSE_DESC As List(Of String)

    Private Sub FrmOTCHET_PS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The set number starts as the current user's NSet. Only a user whose NSet is "000" may
        ' edit it; for anyone else the box is locked to their own value.
        tbNSET.Text = BCCAS.Current.User.NSet
        If BCCAS.Current.User.NSet = "000" Then tbNSET.Enabled = True Else tbNSET.Enabled = False

        'список GROUP
        Me.cmbGroups.Items.Clear()
        ' The dataset is emptied before it is reloaded so its rows stay aligned with the combo
        ' items rebuilt beside it.
        Me.DS_Groups.Clear()
        ' The sentinel must be added before Read_Groups appends the real groups. That is what
        ' makes FillResidents and FillSelectionFormula read row SelectedIndex - 1.
        Me.cmbGroups.Items.Add("< все >")
        ' The next step sets SelectedIndex to 0, which raises cmbGroups_SelectedIndexChanged. That
        ' first fills cmbResidents with all clients, using GROUP_ID -1, before the contract types
        ' are read.
        VK.Read_Groups(Me.cmbGroups, Me.DS_Groups)
        'установить на "< все >"
        Me.cmbGroups.SelectedIndex = 0

        ' The contract-type list gets its own "< все >" entry, followed by the items
        ' VK.Vid_KontrRead adds.
        Me.cmbKodContract.Items.Clear()
        Me.cmbKodContract.Items.Add("< все >")
        ' A non-zero result is treated as failure: the list is emptied and Load stops here. The
        ' currency list, the removal-reason lists and the bold labels are then never set up, and
        ' Check will refuse to print because the contract type is empty.
        If VK.Vid_KontrRead(cmbKodContract, 0) <> 0 Then
            Me.cmbKodContract.Items.Clear()
            Exit Sub
        End If

        'выбрать первый = < все >
        Me.cmbKodContract.SelectedIndex = 0

        'список кодов валют
        Me.cmbKVALK.Items.Clear()
        ' The currency read must succeed before the removal-reason lists are built. Otherwise
        ' listO_CLOSE and listO_CLOSE_DESC stay unassigned and cmbO_CLOSE stays empty.
        If VK.VALWRead(Me.cmbKVALK) = 0 Then
            ' No currency is preselected, so by default FillSelectionFormula leaves sKVALK empty
            ' and no currency filter is applied.
            Me.cmbKVALK.SelectedIndex = -1
            listO_CLOSE = New List(Of String)
            listO_CLOSE_DESC = New List(Of String)
            ' The codes are appended in this order, and the descriptions are appended below in the
            ' same order. Any array added to one list must be added to the other at the same
            ' position.
            listO_CLOSE.AddRange(constant.O_CLOSE_117I_and_138I)
            listO_CLOSE.AddRange(constant.O_CLOSE_181I)
            listO_CLOSE_DESC.AddRange(constant.O_CLOSE_117I_and_138I_DESC)
            listO_CLOSE_DESC.AddRange(constant.O_CLOSE_181I_DESC)
            ' The combo shows exactly the codes from listO_CLOSE, in list order, so an item's text
            ' can be looked up in listO_CLOSE to find its description.
            cmbO_CLOSE.Items.AddRange(listO_CLOSE.ToArray())
            SetLabelsBold(Me)
        End If

    End Sub

    ''' <summary>
    ''' Print flow: validate, publish the criteria to the shared fields, then start the report. The
    ''' report call comes last because it works from the values FillSelectionFormula has just
    ''' written.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' Check stops at the first problem and has already told the user and moved focus.
        ' Returning here leaves the shared fields as they were after the previous print.
        If Not Me.Check() Then Exit Sub

        ' Every shared criterion is reset and refilled from the current controls. Without this
        ' step the report would run with the previous run's criteria.
        Me.FillSelectionFormula()

        'окно
        If Me.RadioBtnView.Checked Then
            ' Viewer mode creates and shows a new viewer window, then calls Print_UK_OTCHET
            ' through the class with 0 as the first argument and the trimmed set number.
            Dim fr As New FrmReportViewer
            fr.Text = "Список учтённых контрактов (договоров) и паспортов сделок"
            fr.Show()
            FrmReportViewer.Print_UK_OTCHET(0, tbNSET.Text.Trim)
        End If

        'принтер
        If Me.RadioBtnPrint.Checked Then
            ' Printer mode creates no viewer form. It calls the same shared method with 1 as the
            ' first argument and the same set number.
            FrmReportViewer.Print_UK_OTCHET(1, tbNSET.Text.Trim)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds all the shared criteria from the controls. Every field is cleared first, then only
    ''' boxes with non-blank trimmed text overwrite their field. A blank box therefore always gives
    ''' "" for that criterion, never a value left over from an earlier run.
    ''' </summary>
    Private Sub FillSelectionFormula()

        ' The reset comes first because the fields are shared and outlive each print. Any field
        ' that is not cleared here would keep the previous value whenever its box is now blank.
        FrmOTCHET_PS.sGROUP_ID = ""
        FrmOTCHET_PS.sRESIDENT_ID = ""
        FrmOTCHET_PS.sVID_KONTR = ""
        FrmOTCHET_PS.sN_PS_S = ""
        FrmOTCHET_PS.sN_PS_PO = ""
        FrmOTCHET_PS.sD_PS_S = ""
        FrmOTCHET_PS.sD_PS_PO = ""
        FrmOTCHET_PS.sD_PRED_S = ""
        FrmOTCHET_PS.sD_PRED_PO = ""
        FrmOTCHET_PS.sD_KONTR_S = ""
        FrmOTCHET_PS.sD_KONTR_PO = ""
        FrmOTCHET_PS.sD_END_S = ""
        FrmOTCHET_PS.sD_END_PO = ""
        FrmOTCHET_PS.sD_CLOSE_S = ""
        FrmOTCHET_PS.sD_CLOSE_PO = ""
        FrmOTCHET_PS.sD_PS_MOD_S = ""
        FrmOTCHET_PS.sD_PS_MOD_PO = ""
        FrmOTCHET_PS.sD_PRED_PEREOF_S = ""
        FrmOTCHET_PS.sD_PRED_PEREOF_PO = ""
        FrmOTCHET_PS.sKVALK = ""
        FrmOTCHET_PS.sSTATE = ""
        FrmOTCHET_PS.sO_CLOSE = ""

        'клиент банка
        If Me.cmbResidents.Text.Trim.Length <> 0 Then
            If (Me.cmbResidents.Text <> "< все >") Then
                ' Subtracting one skips the sentinel item. With client item 3 selected, the
                ' RESIDENT_ID is read from DS_Residents row 2.
                sRESIDENT_ID = Me.DS_Residents.Tables(0).Rows(Me.cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            ElseIf (Me.cmbGroups.Text <> "< все >") Then
                'группе клиентов
                sGROUP_ID = Me.DS_Groups.Tables(0).Rows(Me.cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim
            End If
        End If


        'Id вида контракта
        If Me.cmbKodContract.Text.Trim.Length <> 0 Then
            If (Me.cmbKodContract.Text <> "< все >") Then
                ' Only the first character of the trimmed item text is passed on, so the
                ' contract-type code is expected to be a single leading character of each list
                ' item.
                FrmOTCHET_PS.sVID_KONTR = Mid(Me.cmbKodContract.Text.Trim, 1, 1)
            End If
        End If
        'Номер УК ( ПС ) с
        If Me.txtN_PS_C.Text.Trim.Length <> 0 Then
            ' Passport numbers go to the report exactly as entered, after trimming. Check has
            ' already required at least 8 characters and a format accepted by
            ' VK.Check_Format_PS_by_Part.
            FrmOTCHET_PS.sN_PS_S = Me.txtN_PS_C.Text.Trim
        End If
        'Номер УК ( ПС ) до
        If Me.txtN_PS_PO.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sN_PS_PO = Me.txtN_PS_PO.Text.Trim
        End If
        'Дата постановки на учёт с
        If Me.txtD_PS_C.Text.Trim.Length <> 0 Then
            ' Date bounds are passed on as the text shown in the box, after the LostFocus
            ' formatting. Check has already rejected any pair whose start is later than its end.
            FrmOTCHET_PS.sD_PS_S = Me.txtD_PS_C.Text.Trim
        End If
        'Дата постановки на учёт до
        If Me.txtD_PS_PO.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sD_PS_PO = Me.txtD_PS_PO.Text.Trim
        End If
        'Дата представления документов для постановки на учёт (принятия на обслуживание) с
        If Me.txtD_PRED_C.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sD_PRED_S = Me.txtD_PRED_C.Text.Trim
        End If
        'Дата представления документов для постановки на учёт (принятия на обслуживание) до
        If Me.txtD_PRED_PO.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sD_PRED_PO = Me.txtD_PRED_PO.Text.Trim
        End If
        'дата контракта с
        If Me.txtDKONTR_C.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sD_KONTR_S = Me.txtDKONTR_C.Text.Trim
        End If
        'дата контракта до
        If Me.txtDKONTR_PO.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sD_KONTR_PO = Me.txtDKONTR_PO.Text.Trim
        End If
        'Дата завершения исполнения обязательств по контракту с
        If Me.txtDEND_C.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sD_END_S = Me.txtDEND_C.Text.Trim
        End If
        'Дата завершения исполнения обязательств по контракту до
        If Me.txtDEND_PO.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sD_END_PO = Me.txtDEND_PO.Text.Trim
        End If
        'Дата снятия с учёта с
        If Me.txtDClose_C.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sD_CLOSE_S = Me.txtDClose_C.Text.Trim
        End If
        'Дата снятия с учёта до
        If Me.txtDClose_PO.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sD_CLOSE_PO = Me.txtDClose_PO.Text.Trim
        End If
        'Дата последнего внесения изменений с
        If Me.TxtDPereof_C.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sD_PS_MOD_S = Me.TxtDPereof_C.Text.Trim
        End If
        'Дата последнего внесения изменений до
        If Me.TxtDPereof_PO.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sD_PS_MOD_PO = Me.TxtDPereof_PO.Text.Trim
        End If

        'Дата последнего представления документов в банк  для внесения изменений с
        If Me.TxtD_DPRED_PEREOF_C.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sD_PRED_PEREOF_S = Me.TxtD_DPRED_PEREOF_C.Text.Trim
        End If
        'Дата последнего представления документов в банк  для внесения изменений до
        If Me.TxtD_PRED_PEREOF_PO.Text.Trim.Length <> 0 Then
            FrmOTCHET_PS.sD_PRED_PEREOF_PO = Me.TxtD_PRED_PEREOF_PO.Text.Trim
        End If

        'код валюты контракта
        If Me.cmbKVALK.Text.Trim.Length <> 0 Then
            ' Check has already confirmed that this text exactly matches a currency in the list,
            ' ignoring case, so only listed codes reach the report.
            FrmOTCHET_PS.sKVALK = Me.cmbKVALK.Text.Trim
        End If

        'состояние паспорта сделки - открыт
        If Me.RadiobtnOpenPS.Checked Then
            FrmOTCHET_PS.sSTATE = "1"
            'состояние паспорта сделки - закрыт
        ElseIf Me.RadiobtnClosePS.Checked Then
            FrmOTCHET_PS.sSTATE = "2"
        End If

        'основание снятия с учёта
        If Me.cmbO_CLOSE.Text.Trim.Length > 0 Then
            If Me.cmbO_CLOSE.Text.Trim <> "< все >" Then
                FrmOTCHET_PS.sO_CLOSE = Me.cmbO_CLOSE.Text.Trim
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and the first failure beeps, shows a message with the form
    ''' title as caption, moves focus to the offending box and returns False. If all checks pass,
    ''' the initial True is returned. Blank optional boxes skip their checks.
    ''' </summary>
    Private Function Check() As Boolean

        Check = True

        ' "< все >" counts as a value here. This fails only when the client box is truly empty,
        ' for example after Read_Residents failed and FillResidents emptied the list.
        If Me.cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.cmbResidents.Focus()
            Check = False
            Exit Function
        End If

        If Me.cmbKodContract.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует тип контракта.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            Me.cmbKodContract.Focus()
            Check = False
            Exit Function
        End If

        'номер УК ( ПС ) - количество цифр
        If Me.txtN_PS_C.Text.Trim.Length <> 0 Then
            ' Only entries shorter than 8 characters are rejected here. Longer entries pass and
            ' are judged by the format check further down.
            If Me.txtN_PS_C.Text.Trim.Length < 8 Then
                Beep()
                MsgBox("Укажите 8 разрядов в № УК ( ПС ).", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                Me.txtN_PS_C.Focus()
                Check = False
                Exit Function
            End If
        End If

        'номер УК ( ПС ) - количество цифр
        If Me.txtN_PS_PO.Text.Trim.Length <> 0 Then
            If Me.txtN_PS_PO.Text.Trim.Length < 8 Then
                Beep()
                MsgBox("Укажите 8 разрядов в № УК ( ПС ).", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                Me.txtN_PS_PO.Focus()
                Check = False
                Exit Function
            End If
        End If

        'номер УК ( ПС ) - коректность
        Dim Err_Text As String = ""

        ' Both checks pass "N_PS" as the part name, so both bounds are judged against the same
        ' passport-number rule.
        If Me.txtN_PS_C.Text.Trim.Length > 0 Then
            If VK.Check_Format_PS_by_Part(Me.txtN_PS_C.Text, "N_PS", Err_Text) = False Then
                Beep()
                MsgBox(Err_Text + ".", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                Me.txtN_PS_C.Focus()
                Check = False
                Exit Function
            End If
        End If

        If Me.txtN_PS_PO.Text.Trim.Length > 0 Then
            If VK.Check_Format_PS_by_Part(Me.txtN_PS_PO.Text, "N_PS", Err_Text) = False Then
                Beep()
                MsgBox(Err_Text + ".", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                Me.txtN_PS_PO.Focus()
                Check = False
                Exit Function
            End If
        End If

        'проверка диапазона
        If Me.txtN_PS_C.Text.Trim.Length > 0 And Me.txtN_PS_PO.Text.Trim.Length > 0 Then
            ' The range check runs only when both bounds convert to Int32. Any conversion error,
            ' such as letters or a value too large, is swallowed and the pair is accepted. For
            ' example, "00000123" and "00000045" give 123 > 45 and are rejected, while equal
            ' numbers pass.
            Try
                If Convert.ToInt32(Me.txtN_PS_C.Text) > Convert.ToInt32(Me.txtN_PS_PO.Text) Then
                    Beep()
                    MsgBox("Неверный диапазон номеров УК ( ПС ) (1-8 разряд).", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                    Me.txtN_PS_C.Focus()
                    Check = False
                    Exit Function
                End If
            Catch excp As Exception
            End Try
        End If

        'код валюты - в справочнике
        If cmbKVALK.Text.Trim.Length <> 0 Then
            ' FindStringExact needs the whole text to match one list item, ignoring case. A typed
            ' code that only partly matches an item still returns -1 and blocks printing.
            If cmbKVALK.FindStringExact(Me.cmbKVALK.Text.Trim) < 0 Then
                Beep()
                MsgBox("Код валюты отсутствует в справочнике.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                Me.cmbKVALK.Focus()
                Check = False
                Exit Function
            End If
        End If

        'проверка диапазона
        If ((txtD_PS_C.Text.Trim.Length <> 0) And (txtD_PS_PO.Text.Trim.Length <> 0)) Then
            ' Both bounds go through FormatDateForEqual before comparing. Only a start later than
            ' the end is rejected; equal bounds or a single filled bound pass. The same pattern
            ' repeats for each date pair below.
            If FormatDateForEqual(txtD_PS_C.Text) > FormatDateForEqual(txtD_PS_PO.Text) Then
                Beep() : MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                Me.txtD_PS_C.Focus()
                Check = False
                Exit Function
            End If
        End If

        'проверка диапазона
        If ((txtD_PRED_C.Text.Trim.Length <> 0) And (txtD_PRED_PO.Text.Trim.Length <> 0)) Then
            If FormatDateForEqual(txtD_PRED_C.Text) > FormatDateForEqual(txtD_PRED_PO.Text) Then
                Beep() : MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                Me.txtD_PRED_C.Focus()
                Check = False
                Exit Function
            End If
        End If

        'проверка диапазона
        If ((txtDKONTR_C.Text.Trim.Length <> 0) And (txtDKONTR_PO.Text.Trim.Length <> 0)) Then
            If FormatDateForEqual(txtDKONTR_C.Text) > FormatDateForEqual(txtDKONTR_PO.Text) Then
                Beep() : MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                Me.txtDKONTR_C.Focus()
                Check = False
                Exit Function
            End If
        End If

        'проверка диапазона
        If ((txtDEND_C.Text.Trim.Length <> 0) And (txtDEND_PO.Text.Trim.Length <> 0)) Then
            ' The DEND boxes are reformatted on LostFocus by FormatInputDateDateTime rather than
            ' FormatInputDate, but they are compared here in the same way as the other date pairs.
            If FormatDateForEqual(txtDEND_C.Text) > FormatDateForEqual(txtDEND_PO.Text) Then
                Beep() : MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                Me.txtDEND_C.Focus()
                Check = False
                Exit Function
            End If
        End If

        'проверка диапазона
        If ((TxtDPereof_C.Text.Trim.Length <> 0) And (TxtDPereof_PO.Text.Trim.Length <> 0)) Then
            If FormatDateForEqual(TxtDPereof_C.Text) > FormatDateForEqual(TxtDPereof_PO.Text) Then
                Beep() : MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                Me.TxtDPereof_C.Focus()
                Check = False
                Exit Function
            End If
        End If

        'проверка диапазона
        If ((TxtD_DPRED_PEREOF_C.Text.Trim.Length <> 0) And (TxtD_PRED_PEREOF_PO.Text.Trim.Length <> 0)) Then
            If FormatDateForEqual(TxtD_DPRED_PEREOF_C.Text) > FormatDateForEqual(TxtD_PRED_PEREOF_PO.Text) Then
                Beep() : MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                Me.TxtD_DPRED_PEREOF_C.Focus()
                Check = False
                Exit Function
            End If
        End If

        'проверка диапазона
        If ((txtDClose_C.Text.Trim.Length <> 0) And (txtDClose_PO.Text.Trim.Length <> 0)) Then
            If FormatDateForEqual(txtDClose_C.Text) > FormatDateForEqual(txtDClose_PO.Text) Then
                Beep() : MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                Me.txtDClose_C.Focus()
                Check = False
                Exit Function
            End If
        End If

    End Function

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Left empty; the number boxes are reformatted only by their Validated handlers, which convert
    ''' the text to upper case.
    ''' </summary>
    Private Sub txtN_PS_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtN_PS_C.TextChanged

    End Sub

    Private Sub txtN_PS_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtN_PS_PO.TextChanged

    End Sub

    ''' <summary>
    ''' Every date box follows this pattern: FiltrInputDate on each text change, and a formatting
    ''' call when the box loses focus. A date typed or set by the month picker is therefore filtered
    ''' immediately and reformatted once focus moves on.
    ''' </summary>
    Private Sub txtDKONTR_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDKONTR_C.TextChanged
        FiltrInputDate(txtDKONTR_C)
    End Sub

    Private Sub txtDKONTR_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDKONTR_C.LostFocus
        FormatInputDate(txtDKONTR_C, True)
    End Sub

    Private Sub txtDKONTR_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDKONTR_PO.TextChanged
        FiltrInputDate(txtDKONTR_PO)
    End Sub

    Private Sub txtDKONTR_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDKONTR_PO.LostFocus
        FormatInputDate(txtDKONTR_PO, True)
    End Sub

    Private Sub txtDEND_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDEND_C.TextChanged
        FiltrInputDate(txtDEND_C)
    End Sub

    ''' <summary>
    ''' Unlike the other date boxes, the DEND pair uses FormatInputDateDateTime. The DEND month
    ''' buttons also pass True to FrmMonth where the others pass False.
    ''' </summary>
    Private Sub txtDEND_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDEND_C.LostFocus
        FormatInputDateDateTime(txtDEND_C)
    End Sub

    Private Sub txtDEND_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDEND_PO.TextChanged
        FiltrInputDate(txtDEND_PO)
    End Sub

    Private Sub txtDEND_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDEND_PO.LostFocus
        FormatInputDateDateTime(txtDEND_PO)
    End Sub

    ''' <summary>
    ''' Shows the currency name for the selected code. A return of 0 means a name was found; any
    ''' other result clears the name box.
    ''' </summary>
    Private Sub cmbKVALK_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKVALK.SelectedIndexChanged
        Dim szName As String = ""
        If VK.VALW_GetName(Trim(Me.cmbKVALK.Text), szName) = 0 Then
            Me.txtNameV.Text = szName
        Else
            Me.txtNameV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Covers codes typed rather than picked. An unknown code clears the name, shows a message and
    ''' returns focus to the box. An empty box is skipped here, and its name is cleared by
    ''' cmbKVALK_LostFocus instead.
    ''' </summary>
    Private Sub cmbKVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALK.Validated
        Dim szName As String = ""
        If Len(cmbKVALK.Text.Trim) <> 0 Then
            If VK.VALW_GetName(Trim(Me.cmbKVALK.Text), szName) = 0 Then
                Me.txtNameV.Text = szName
            Else
                Me.txtNameV.Text = ""
                MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Список УК ( ПС )")
                Me.cmbKVALK.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Restores the form to its load-time defaults: "&lt; все &gt;" in the client, group and
    ''' contract lists, blank number, date and currency boxes, all passport states, and screen
    ''' output.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' If the group was not already "< все >", this change fires FillResidents, which rebuilds
        ' the client list for all groups before the next line selects its first item.
        cmbGroups.SelectedIndex = 0
        cmbResidents.SelectedIndex = 0
        cmbKodContract.SelectedIndex = 0
        cmbO_CLOSE.SelectedIndex = 0
        Me.txtN_PS_C.Text = ""
        Me.txtN_PS_PO.Text = ""
        Me.txtD_PS_C.Text = ""
        Me.txtD_PS_PO.Text = ""
        Me.txtD_PRED_C.Text = ""
        Me.txtD_PRED_PO.Text = ""
        Me.txtDKONTR_C.Text = ""
        Me.txtDKONTR_PO.Text = ""
        Me.txtDEND_C.Text = ""
        Me.txtDEND_PO.Text = ""

        Me.TxtDPereof_C.Text = ""
        Me.TxtDPereof_PO.Text = ""
        Me.TxtD_DPRED_PEREOF_C.Text = ""
        Me.TxtD_PRED_PEREOF_PO.Text = ""

        Me.txtDClose_C.Text = ""
        Me.txtDClose_PO.Text = ""
        ' Clearing the currency text fires the currency handlers; since the name box is also
        ' cleared right after, no stale currency name is left showing.
        Me.cmbKVALK.Text = ""
        Me.txtNameV.Text = ""
        ' Selecting the "all" state means FillSelectionFormula will leave sSTATE as "".
        Me.RadiobtnAllPS.Checked = True
        Me.RadioBtnView.Checked = True
    End Sub

    ''' <summary>
    ''' Keeps the name box from showing the name of a code the user has since deleted.
    ''' </summary>
    Private Sub cmbKVALK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALK.LostFocus
        If Len(Me.cmbKVALK.Text.Trim) = 0 Then
            Me.txtNameV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Marking Enter as handled stops it from producing a character. The per-control KeyDown
    ''' handlers below turn Enter into focus movement instead.
    ''' </summary>
    Private Sub FrmOTCHET_PS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' From the client list, Enter jumps straight to the contract-type list instead of following
    ''' tab order.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbKodContract.Focus()
        End If
    End Sub

    ''' <summary>
    ''' SelectNextControl moves forward in tab order, visiting only tab stops, including nested
    ''' controls, and wrapping at the end. Every Enter handler below that calls it uses the same
    ''' arguments.
    ''' </summary>
    Private Sub cmbKodContract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKodContract.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtN_PS_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN_PS_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtN_PS_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtN_PS_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtDKONTR_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDKONTR_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtDKONTR_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDKONTR_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtDEND_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDEND_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtDEND_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDEND_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbKVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtNameV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNameV.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadiobtnOpenPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnOpenPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadiobtnClosePS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnClosePS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub RadiobtnAllPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnAllPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' From either output-mode button, Enter returns focus to the client list, which closes the
    ''' keyboard loop through the form.
    ''' </summary>
    Private Sub RadioBtnView_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnView.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbResidents.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrint.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbResidents.Focus()
        End If
    End Sub

    ''' <summary>
    ''' This button is enabled only after FillResidents has loaded the client list successfully; it
    ''' is disabled when that load fails.
    ''' </summary>
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(Me.cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub TxtDPereof_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDPereof_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDPereof_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtDPereof_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtDPereof_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDPereof_C.LostFocus
        FormatInputDate(TxtDPereof_C, True)
    End Sub

    Private Sub TxtDPereof_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDPereof_PO.LostFocus
        FormatInputDate(TxtDPereof_PO, True)
    End Sub

    Private Sub TxtDPereof_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDPereof_C.TextChanged
        FiltrInputDate(TxtDPereof_C)
    End Sub

    Private Sub TxtDPereof_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtDPereof_PO.TextChanged
        FiltrInputDate(TxtDPereof_PO)
    End Sub

    Private Sub txtDClose_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDClose_C.TextChanged
        FiltrInputDate(txtDClose_C)
    End Sub

    Private Sub txtDClose_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDClose_C.LostFocus
        FormatInputDate(txtDClose_C, True)
    End Sub

    Private Sub txtDClose_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDClose_PO.LostFocus
        FormatInputDate(txtDClose_PO, True)
    End Sub

    Private Sub txtDClose_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDClose_PO.TextChanged
        FiltrInputDate(txtDClose_PO)
    End Sub

    Private Sub txtDClose_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDClose_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtDClose_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDClose_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PS_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtD_PS_C.TextChanged
        FiltrInputDate(txtD_PS_C)
    End Sub

    Private Sub txtD_PS_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtD_PS_PO.TextChanged
        FiltrInputDate(txtD_PS_PO)
    End Sub

    Private Sub txtD_PRED_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtD_PRED_C.TextChanged
        FiltrInputDate(txtD_PRED_C)
    End Sub

    Private Sub txtD_PRED_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtD_PRED_PO.TextChanged
        FiltrInputDate(txtD_PRED_PO)
    End Sub

    Private Sub TxtD_DPRED_PEREOF_C_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtD_DPRED_PEREOF_C.TextChanged
        FiltrInputDate(TxtD_DPRED_PEREOF_C)
    End Sub

    Private Sub TxtD_PRED_PEREOF_PO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtD_PRED_PEREOF_PO.TextChanged
        FiltrInputDate(TxtD_PRED_PEREOF_PO)
    End Sub

    Private Sub txtD_PS_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_PS_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PS_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_PS_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_PRED_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtD_PRED_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtD_DPRED_PEREOF_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtD_DPRED_PEREOF_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub TxtD_PRED_PEREOF_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtD_PRED_PEREOF_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PS_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_PS_C.LostFocus
        FormatInputDate(txtD_PS_C, True)
    End Sub

    Private Sub txtD_PS_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_PS_PO.LostFocus
        FormatInputDate(txtD_PS_PO, True)
    End Sub

    Private Sub txtD_PRED_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_PRED_C.LostFocus
        FormatInputDate(txtD_PRED_C, True)
    End Sub

    Private Sub txtD_PRED_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtD_PRED_PO.LostFocus
        FormatInputDate(txtD_PRED_PO, True)
    End Sub

    Private Sub TxtD_DPRED_PEREOF_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtD_DPRED_PEREOF_C.LostFocus
        FormatInputDate(TxtD_DPRED_PEREOF_C, True)
    End Sub

    Private Sub TxtD_PRED_PEREOF_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtD_PRED_PEREOF_PO.LostFocus
        FormatInputDate(TxtD_PRED_PEREOF_PO, True)
    End Sub

    ''' <summary>
    ''' Letters in the number are converted to upper case once the box is validated, so the report
    ''' receives upper-case passport numbers.
    ''' </summary>
    Private Sub txtN_PS_C_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN_PS_C.Validated
        Me.txtN_PS_C.Text = Me.txtN_PS_C.Text.ToUpper
    End Sub

    Private Sub txtN_PS_PO_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtN_PS_PO.Validated
        Me.txtN_PS_PO.Text = Me.txtN_PS_PO.Text.ToUpper
    End Sub

    Private Sub RadioBtnPrint_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBtnPrint.CheckedChanged

    End Sub

    Private Sub cmbO_CLOSE_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbO_CLOSE.SelectedIndexChanged

    End Sub

    Private Sub cmbO_CLOSE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbO_CLOSE.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Opens the month picker seeded with the current text. Its sDate result replaces the box text
    ''' only when it is non-blank, so an empty result keeps the old date. Setting Text then raises
    ''' TextChanged, which runs FiltrInputDate on the chosen value. The handlers below repeat this
    ''' pattern for each date box.
    ''' </summary>
    Private Sub btnMonth_D_PS_C_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_D_PS_C.Click
        Dim sSelMonth As String = txtD_PS_C.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, False)
        fr.ShowDialog()
        txtD_PS_C.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, txtD_PS_C.Text)
    End Sub
    Private Sub btnMonth_D_PS_PO_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_D_PS_PO.Click
        Dim sSelMonth As String = txtD_PS_PO.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, False)
        fr.ShowDialog()
        txtD_PS_PO.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, txtD_PS_PO.Text)
    End Sub
    Private Sub btnMonth_D_PRED_C_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_D_PRED_C.Click
        Dim sSelMonth As String = txtD_PRED_C.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, False)
        fr.ShowDialog()
        txtD_PRED_C.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, txtD_PRED_C.Text)
    End Sub
    Private Sub btnMonth_D_PRED_PO_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_D_PRED_PO.Click
        Dim sSelMonth As String = txtD_PRED_PO.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, False)
        fr.ShowDialog()
        txtD_PRED_PO.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, txtD_PRED_PO.Text)
    End Sub
    Private Sub btnMonth_DKONTR_C_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_DKONTR_C.Click
        Dim sSelMonth As String = txtDKONTR_C.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, False)
        fr.ShowDialog()
        txtDKONTR_C.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, txtDKONTR_C.Text)
    End Sub
    Private Sub btnMonth_DKONTR_PO_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_DKONTR_PO.Click
        Dim sSelMonth As String = txtDKONTR_PO.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, False)
        fr.ShowDialog()
        txtDKONTR_PO.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, txtDKONTR_PO.Text)
    End Sub
    ''' <summary>
    ''' The DEND pickers pass True as the second argument, matching the box's
    ''' FormatInputDateDateTime formatting on LostFocus.
    ''' </summary>
    Private Sub btnMonth_DEND_C_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_DEND_C.Click
        Dim sSelMonth As String = txtDEND_C.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, True)
        fr.ShowDialog()
        txtDEND_C.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, txtDEND_C.Text)
    End Sub
    Private Sub btnMonth_DEND_PO_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_DEND_PO.Click
        Dim sSelMonth As String = txtDEND_PO.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, True)
        fr.ShowDialog()
        txtDEND_PO.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, txtDEND_PO.Text)
    End Sub
    Private Sub btnMonth_DPereof_C_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_DPereof_C.Click
        Dim sSelMonth As String = TxtDPereof_C.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, False)
        fr.ShowDialog()
        TxtDPereof_C.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, TxtDPereof_C.Text)
    End Sub
    Private Sub btnMonth_DPereof_PO_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_DPereof_PO.Click
        Dim sSelMonth As String = TxtDPereof_PO.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, False)
        fr.ShowDialog()
        TxtDPereof_PO.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, TxtDPereof_PO.Text)
    End Sub
    Private Sub btnMonth_D_DPRED_PEREOF_C_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_D_DPRED_PEREOF_C.Click
        Dim sSelMonth As String = TxtD_DPRED_PEREOF_C.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, False)
        fr.ShowDialog()
        TxtD_DPRED_PEREOF_C.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, TxtD_DPRED_PEREOF_C.Text)
    End Sub
    Private Sub btnMonth_D_DPRED_PEREOF_PO_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_D_DPRED_PEREOF_PO.Click
        Dim sSelMonth As String = TxtD_PRED_PEREOF_PO.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, False)
        fr.ShowDialog()
        TxtD_PRED_PEREOF_PO.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, TxtD_PRED_PEREOF_PO.Text)
    End Sub
    Private Sub btnMonth_DClose_C_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_DClose_C.Click
        Dim sSelMonth As String = txtDClose_C.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, False)
        fr.ShowDialog()
        txtDClose_C.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, txtDClose_C.Text)
    End Sub
    ''' <summary>
    ''' Despite its name, this handler is wired to btnMonth_DClose_PO and fills the upper bound of
    ''' the removal-date range.
    ''' </summary>
    Private Sub btnMonth_DClose__Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_DClose_PO.Click
        Dim sSelMonth As String = txtDClose_PO.Text.Trim
        Dim fr As New FrmMonth(sSelMonth, False)
        fr.ShowDialog()
        txtDClose_PO.Text = IIf(fr.sDate.Trim.Length > 0, fr.sDate.Trim, txtDClose_PO.Text)
    End Sub

    Private Sub cmbGroups_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Each group change rebuilds the client list, so the client indices used by
    ''' FillSelectionFormula always refer to the current DS_Residents contents.
    ''' </summary>
    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub
    ''' <summary>
    ''' Uses GROUP_ID -1 when "&lt; все &gt;" is selected or nothing is selected; otherwise it reads
    ''' the GROUP_ID of the matching group row. For example, group item 2 reads row 1. The client
    ''' list and dataset are cleared and reloaded together so client item n stays aligned with row n
    ''' - 1.
    ''' </summary>
    Private Sub FillResidents()
        Dim GROUP_ID As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then
            GROUP_ID = CInt(Me.DS_Groups.Tables(0).Rows(Me.cmbGroups.SelectedIndex - 1).Item("GROUP_ID"))
        End If
        Me.cmbResidents.Items.Clear()
        Me.cmbResidents.Items.Add("< все >")
        ' Clearing the dataset before Read_Residents keeps rows from the previous group from
        ' shifting the index mapping.
        Me.DS_Residents.Clear()
        ' On a non-zero result the list is left completely empty, even without "< все >", and the
        ' find button is disabled. Check will then stop any print with the "client missing"
        ' message.
        If VK.Read_Residents(Me.cmbResidents, Me.DS_Residents, False, GROUP_ID) <> 0 Then
            Me.cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
            Exit Sub
        End If
        'выбрать первый = < все >
        Me.cmbResidents.SelectedIndex = 0
        ' The find button is enabled again only after a successful load has put "< все >" in place
        ' as the selected item.
        btnFindResident.Enabled = True
    End Sub

    Private Sub btnFindG_Click(sender As System.Object, e As System.EventArgs) Handles btnFindG.Click
        ELSANOR.REFRESH.FindInCmb(Me.cmbGroups, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' The description is found by looking up the combo text in listO_CLOSE and using that index in
    ''' listO_CLOSE_DESC, which relies on both lists being built in the same order. Text that
    ''' matches no item exactly gets an empty tooltip.
    ''' </summary>
    Private Sub cmbO_CLOSE_TextChanged(sender As Object, e As EventArgs) Handles cmbO_CLOSE.TextChanged
        If cmbO_CLOSE.Items.IndexOf(cmbO_CLOSE.Text) > -1 Then
            ttRepUK.SetToolTip(cmbO_CLOSE, listO_CLOSE_DESC(listO_CLOSE.IndexOf(cmbO_CLOSE.Text)))
        Else
            ttRepUK.SetToolTip(cmbO_CLOSE, "")
        End If
    End Sub

    ''' <summary>
    ''' Limits the set-number box through FiltrInputNumber on every change, including the value
    ''' assigned from the user's NSet during Load.
    ''' </summary>
    Private Sub tbNSET_TextChanged(sender As Object, e As EventArgs) Handles tbNSET.TextChanged
        FiltrInputNumber(sender)
    End Sub

    Private Sub tbNSET_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNSET.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

End Class
