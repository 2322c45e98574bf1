''' <summary>
''' Gathers the filters for the report on the Bank of Russia letters 168-T and 014-12-1/4609 and
''' opens it in FrmReportViewer. Loading fills the groups; each group change refills the clients
''' through FillResidents, and each client change refills the PS numbers through
''' Read_PS_By_Resident. Every combo starts with a "&lt; все &gt;" item, so the dataset row for a
''' combo entry is always SelectedIndex - 1. Printing runs Check first, then SetParam, which turns
''' the controls into the fields passed to the report. Enter moves focus in a loop: groups, clients,
''' PS, both dates, days, then back to groups.
''' </summary>
Public Class FrmWARN_168T

#Region " Переменные для отчета "
    ''' <summary>
    ''' IDs sent to the report; SetParam sets them, and an empty string means no filter of that
    ''' kind.
    ''' </summary>
    Dim GROUP_IDForRep As String
    Dim RESIDENT_IDForRep As String
    Dim PS_IDForRep As String

    ''' <summary>
    ''' Dates as typed; they stay empty when the field is empty.
    ''' </summary>
    Dim pD_DOC_C As String = ""
    Dim pD_DOC_PO As String = ""

    ''' <summary>
    ''' Days left before the control deadline; SetParam sets -1 when the field is empty.
    ''' </summary>
    Dim pDAYS_BEFORE_SROK As Integer = 0
    Dim pFLAG_N As Integer = 1
    Dim pPR_NOT_CALC As Integer = 0


    Dim pGROUP As String = ""
    Dim pRESIDENT As String = ""
    Dim pUK As String = ""



#End Region ' Переменные для отчета

    ''' <summary>
    ''' Row i of each table belongs to combo item i + 1, because item 0 is "&lt; все &gt;".
    ''' </summary>
    Dim DS_Groups As New DataSet
    Dim DS_Residents As New DataSet
    Dim DS_PS As New DataSet

    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
    End Sub

    Private Sub FrmWARN_168T_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Список групп Клиентов банка
        cmbGroups.Items.Clear()
        ' Clearing before refilling keeps the rows in step with the combo items added after "< все
        ' >".
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        Read_Groups(cmbGroups, DS_Groups)
        ' Moving the index from -1 to 0 raises cmbGroups_SelectedIndexChanged, and that is what
        ' fills the client list on load.
        cmbGroups.SelectedIndex = 0

        ' Список УК
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        ' Until a client is picked, the PS list holds only "< все >".
        cmbPS.SelectedIndex = 0

        SetLabelsBold(Me)
    End Sub

    '========================================================================================================================
    Private Sub SetParam()
        ' 1) Параметры отбора
        ' ---------------------
        ' инициализация переменных
        GROUP_IDForRep = ""
        ' Every filter is reset first, so nothing from an earlier print carries over into this
        ' one.
        RESIDENT_IDForRep = ""
        PS_IDForRep = ""

        pFLAG_N = 1
        pPR_NOT_CALC = 0

        pGROUP = ""
        pRESIDENT = ""
        pUK = ""

        ' Группа Клиентов Банка
        If cmbGroups.Text <> "< все >" Then
            pGROUP = cmbGroups.Text
        End If

        ' Клиент банка
        If cmbResidents.Text.Trim.Length > 0 Then
            If cmbResidents.Text <> "< все >" Then
                pRESIDENT = cmbResidents.Text.Trim
                ' A chosen client takes precedence over the group: only RESIDENT_IDForRep is set.
                ' GROUP_IDForRep is filled only when the client list shows "< все >" and a group
                ' is chosen. For example, group index 3 reads row 2 of DS_Groups.
                RESIDENT_IDForRep = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
            Else
                If cmbGroups.Text <> "< все >" Then
                    GROUP_IDForRep = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString.Trim
                End If
            End If
        End If

        ' Номер УК (КОНТРОЛЬНЫЙ ПОДРАЗДЕЛ)
        If cmbPS.SelectedIndex > 0 Then
            pUK = cmbPS.Text.Trim
            ' A PS at combo index 1 reads row 0 of DS_PS.
            PS_IDForRep = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1).Item("PS_ID").ToString.Trim
        End If

        ' Дата документа с:
        If tbD_DOC_C.Text.Trim.Length > 0 Then ' PD.D_DOC
            pD_DOC_C = tbD_DOC_C.Text.Trim
        Else
            pD_DOC_C = ""
        End If

        ' Дата документа по:
        If tbD_DOC_PO.Text.Trim.Length > 0 Then ' PD.D_DOC
            pD_DOC_PO = tbD_DOC_PO.Text.Trim
        Else
            pD_DOC_PO = ""
        End If

        ' Осталось дней до наступления контрольного срока
        If tbDAYS_BEFORE_SROK.Text.Trim.Length > 0 Then
            pDAYS_BEFORE_SROK = Convert.ToInt16(tbDAYS_BEFORE_SROK.Text.Trim)
        Else
            ' A negative number typed into the field is rejected when the field loses focus, so -1
            ' here only ever means "no days limit given".
            pDAYS_BEFORE_SROK = -1
        End If

        ' Письмо Банка России: 1 - № 168-Т, 2 - № 014-12-1/4609
        If rbtn4609.Checked = True Then
            ' pFLAG_N stays 1 unless the 4609 option is checked.
            pFLAG_N = 2
        End If

        ' Не показывать ПД, не используемые в расчётах показателей разделов IV и V ВБК и формы 0409665
        If chkPR_NOT_CALC.Checked = True Then
            pPR_NOT_CALC = 1
        End If
    End Sub
    '========================================================================================================================

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' SetParam reads DS_Residents by the selected index, so Check must pass first.
        If Check() = False Then
            Exit Sub
        End If
        SetParam()

        Dim vForm As New FrmReportViewer
        vForm.StartPosition = FormStartPosition.Manual
        vForm.Text = "Письма Банка России № 168-Т и № 014-12-1/4609"
        ' The viewer is shown first, and the report is then built from the values SetParam just
        ' set.
        vForm.Show()

        ' Отчет
        FrmReportViewer.Print_WARN_168T(0, RESIDENT_IDForRep, PS_IDForRep, pD_DOC_C, pD_DOC_PO, pDAYS_BEFORE_SROK, GROUP_IDForRep, pFLAG_N, pPR_NOT_CALC)


    End Sub

    Private Function Check() As Boolean
        Check = False
        ' The client box is empty when FillResidents cleared it after a read error; "< все >"
        ' counts as an answer.
        If cmbResidents.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Exit Function
        End If

        If tbD_DOC_C.Text.Trim.Length > 0 And tbD_DOC_PO.Text.Trim.Length > 0 Then
            ' The range is checked only when both dates are given, and the two dates are compared
            ' through FormatDateForEqual rather than as raw text.
            If FormatDateForEqual(tbD_DOC_C.Text) > FormatDateForEqual(tbD_DOC_PO.Text) Then
                Beep()
                MsgBox("Неверный диапазон", MsgBoxStyle.Exclamation, Me.Text)
                tbD_DOC_C.Focus()
                Exit Function
            End If
        End If

        Return True
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmWARN_168T_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' The carriage return is swallowed so that Enter produces no input; the KeyDown handlers
        ' move focus instead.
        If e.KeyChar = vbCr Then
            e.Handled = True
            Exit Sub
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbResidents.KeyDown
        '------------------------------------------------------------------------
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter moves on to the PS list instead of doing anything else.
            cmbPS.Focus()
            Exit Sub
        End If
        '------------------------------------------------------------------------
    End Sub

    Private Sub btnFindResident_Click(sender As Object, e As EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbResidents.SelectedIndexChanged
        '------------------------------------------------------------------------
        'выбран клиент
        If cmbResidents.SelectedIndex > 0 Then
            '' выборка ПС по Клиенту банка
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
            Dim Result As Integer
            ' A RESIDENT_ID of 0 or less leaves the PS list completely empty, without even the "<
            ' все >" item.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                Result = Read_PS_By_Resident(cmbPS, Convert.ToInt32(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")))
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If

            ' A result of 8 (no PS for the client) or 16 (read error) empties the list, so the
            ' search button is then disabled.
            If Result = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
            End If
        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If
        ' Searching is enabled only when at least one PS exists besides "< все >".
        If cmbPS.Items.Count > 1 Then : btnFindPS.Enabled = True : Else : btnFindPS.Enabled = False : End If
        '------------------------------------------------------------------------
    End Sub

    '======================================================================================================================================
    Private Function Read_PS_By_Resident(ByRef CmbPS As ComboBox, ByVal RESIDENT_ID As Integer) As Integer
        ' The function returns 0 on success and also when RESIDENT_ID is not positive, 8 when no
        ' rows are found and 16 on an exception. Assigning Nothing to an Integer gives 0.
        Read_PS_By_Resident = Nothing

        If RESIDENT_ID > 0 Then
            Try
                Dim Sql As String
                Sql = "EXECUTE PS_SELECT  @BANK_ID     = " & gBANK_ID _
                                    & ", @RESIDENT_ID = " & RESIDENT_ID _
                                    & ", @TYPE        = 0" ' тип отчета по КП за период
                Dim AdapterM As New SqlClient.SqlDataAdapter(Sql, gConString)
                ' DS_PS is cleared so that its rows line up with the PS items added after "< все
                ' >".
                DS_PS.Clear()
                AdapterM.SelectCommand.CommandTimeout = gCommandTimeout
                AdapterM.Fill(DS_PS)

                If DS_PS.Tables(0).Rows.Count <= 0 Then
                    Return 8
                End If
                Dim i As Integer
                For i = 0 To DS_PS.Tables(0).Rows.Count - 1
                    CmbPS.Items.Add(DS_PS.Tables(0).Rows(i).Item("N_PS").ToString.Trim)
                Next
                Return 0
            Catch ex As Exception
                Read_PS_By_Resident = 16 ' ошибка чтения
                MsgError("Ошибка чтения информации из таблицы  PS." & Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")
                Exit Function
            Finally
                ' The shared connection is closed whether the fill succeeded or failed.
                gConString.Close()
            End Try
        Else
            CmbPS.Items.Clear()
        End If
    End Function
    '======================================================================================================================================

    Private Sub btnFindPS_Click(sender As Object, e As EventArgs) Handles btnFindPS.Click
        ELSANOR.REFRESH.FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub cmbPS_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_DOC_C.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub tbD_DOC_C_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_DOC_C.KeyDown
        '------------------------------------------------------------------------
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbD_DOC_PO.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub tbD_DOC_C_TextChanged(sender As Object, e As EventArgs) Handles tbD_DOC_C.TextChanged
        '------------------------------------------------------------------------
        FiltrInputDate(tbD_DOC_C)
    End Sub
    ''' <summary>
    ''' The typed date is put into the standard form when the field is left.
    ''' </summary>
    Private Sub tbD_DOC_C_LostFocus(sender As Object, e As EventArgs) Handles tbD_DOC_C.LostFocus
        '------------------------------------------------------------------------
        FormatInputDate(tbD_DOC_C, True)
        Exit Sub
    End Sub

    Private Sub tbD_DOC_PO_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_DOC_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbDAYS_BEFORE_SROK.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub tbD_DOC_PO_TextChanged(sender As Object, e As EventArgs) Handles tbD_DOC_PO.TextChanged
        '------------------------------------------------------------------------
        FiltrInputDate(tbD_DOC_PO)
    End Sub
    Private Sub tbD_DOC_PO_LostFocus(sender As Object, e As EventArgs) Handles tbD_DOC_PO.LostFocus
        '------------------------------------------------------------------------
        FormatInputDate(tbD_DOC_PO, True)
        Exit Sub
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        '------------------------------------------------------------------------
        ' Очистка условий отбора
        cmbGroups.SelectedIndex = 0
        ' Resetting the group first refills the clients when the group index actually changes,
        ' before the client index is reset.
        cmbResidents.SelectedIndex = 0
        cmbPS.SelectedIndex = 0
        tbD_DOC_C.Text = ""
        tbD_DOC_PO.Text = ""
        tbDAYS_BEFORE_SROK.Text = ""
        rbtn168T.Checked = True
        chkPR_NOT_CALC.Checked = False
        '------------------------------------------------------------------------
    End Sub

    Private Sub btnMonth_D_DOC_C_Click(sender As Object, e As EventArgs) Handles btnMonth_D_DOC_C.Click
        Dim FRM As FrmMonth
        FRM = New ELSANOR.FrmMonth(tbD_DOC_C.Text.Trim, False)
        FRM.ShowDialog()
        ' An empty sDate, for example when the calendar is closed without a choice, keeps the
        ' previous text.
        tbD_DOC_C.Text = IIf(FRM.sDate.Trim.Length > 0, FRM.sDate.Trim, tbD_DOC_C.Text)
    End Sub

    Private Sub btnMonth_D_DOC_PO_Click(sender As Object, e As EventArgs) Handles btnMonth_D_DOC_PO.Click
        Dim FRM As FrmMonth
        FRM = New ELSANOR.FrmMonth(tbD_DOC_PO.Text.Trim, False)
        FRM.ShowDialog()
        tbD_DOC_PO.Text = IIf(FRM.sDate.Trim.Length > 0, FRM.sDate.Trim, tbD_DOC_PO.Text)
    End Sub

    Private Sub btnFindG_Click(sender As Object, e As EventArgs) Handles btnFindG.Click
        ELSANOR.REFRESH.FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    Private Sub FillResidents()
        Dim GroupId As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then
            ' GroupId stays -1 when "< все >" is chosen, and Read_Residents receives it as is.
            GroupId = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID")
        End If

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' On a nonzero result the list is left empty, so Check will then refuse to print.
        If Read_Residents(cmbResidents, DS_Residents, True, GroupId) <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
        Else
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If
    End Sub

    Private Sub cmbGroups_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter here moves to the next control in tab order instead of to a named control.
            SelectNextControl(sender, True, True, True, True)
            Exit Sub
        End If
    End Sub

    Private Sub tbDAYS_BEFORE_SROK_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDAYS_BEFORE_SROK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub tbDAYS_BEFORE_SROK_LostFocus(sender As Object, e As EventArgs) Handles tbDAYS_BEFORE_SROK.LostFocus
        ' FiltrInputNumber filters the text as it is typed; a negative value is refused and focus
        ' is sent back to the field.
        If tbDAYS_BEFORE_SROK.Text.Trim.Length > 0 AndAlso CInt(tbDAYS_BEFORE_SROK.Text) < 0 Then
            Beep()
            MsgBox("Укажите значение, которое больше или равно 0.", MsgBoxStyle.Exclamation, Me.Text)
            tbDAYS_BEFORE_SROK.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub tbDAYS_BEFORE_SROK_TextChanged(sender As Object, e As EventArgs) Handles tbDAYS_BEFORE_SROK.TextChanged
        FiltrInputNumber(tbDAYS_BEFORE_SROK)
    End Sub

End Class
