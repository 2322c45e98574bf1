' Loads the currency-control informer results and lets the user drill from a summary grid to
' detail rows and on into the edit form for each flagged document. FillVK_INFORMER_MAIN first
' calls FillVK_INFORMER to load every detail row into gridVK_INFORM, then loads grouped rows into
' gridVK_INFORM_MAIN; both calls go to stored procedures keyed by the current bank and user.
' Selecting a summary row filters the already loaded detail grid to the matching DOC_TYPE,
' MSG_TYPE and DESCRIPTION and sets which detail columns are visible for that type.
' MAX_D_DETECTION is set by the detail load and read by the summary load, so the detail load must
' run first. A double-click or the go-to button sends the current detail row to GoToDoc, which
' picks a form from DOC_TYPE and the description text.
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports BCCAS
Imports BCCAS.Security

Partial Public Class FrmVK_INFORMER
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires whenever the summary grid's current cell moves, including moves within the same row,
    ''' so the detail filter is rebuilt each time. With no current row, a fixed filter of literal
    ''' zero values replaces the row-based one and the caption is cleared.
    ''' </summary>
    Private Sub gridVK_INFORM_MAIN_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridVK_INFORM_MAIN.CurrentCellChanged
        If gridVK_INFORM_MAIN.CurrentRow Is Nothing Then
            gridVK_INFORM.SetFilter("DOC_TYPE='0' AND MSG_TYPE = 0 AND DESCRIPTION = '0'")
            lbErr_Name.Text = ""
            Exit Sub
        End If
        ' The filter is built by concatenation: only DESCRIPTION has its single quotes doubled,
        ' DOC_TYPE is quoted as is, and MSG_TYPE goes in unquoted, so it must format as a number.
        ' For example, DOC_TYPE PS, MSG_TYPE 3 and description O'K with chkStatus ticked give
        ' "DOC_TYPE='PS' AND MSG_TYPE = 3 AND DESCRIPTION = 'O''K' AND (STATUS IS NULL OR STATUS =
        ' 'FALSE')".
        gridVK_INFORM.SetFilter("DOC_TYPE='" & gridVK_INFORM_MAIN.CurrentRow.Cells("MAIN_DOC_TYPE").FormattedValue _
                                & "' AND MSG_TYPE = " & gridVK_INFORM_MAIN.CurrentRow.Cells("MAIN_MSG_TYPE").FormattedValue _
                                & " AND DESCRIPTION = '" & Convert.ToString(gridVK_INFORM_MAIN.CurrentRow.Cells("MAIN_DESCRIPTION").FormattedValue).Replace("'", "''") _
                                & "'" & IIf(chkStatus.Checked = True, " AND (STATUS IS NULL OR STATUS = 'FALSE')", ""))
        ' The caption is the raw description plus a trailing colon; the quote doubling above
        ' applies only to the filter text.
        lbErr_Name.Text = gridVK_INFORM_MAIN.CurrentRow.Cells("MAIN_DESCRIPTION").FormattedValue.ToString & ":"
        ' The formatted DOC_TYPE value is converted to String implicitly. A type that matches none
        ' of the cases in TunerGridForDoc leaves the column visibility from the previous selection
        ' in place.
        TunerGridForDoc(gridVK_INFORM_MAIN.CurrentRow.Cells("MAIN_DOC_TYPE").FormattedValue)
        ' Columns are resized once, to fit only the rows currently on screen, and only when the
        ' grid has no automatic sizing mode of its own; otherwise the grid's own mode is left in
        ' charge.
        If gridVK_INFORM.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None Then
            gridVK_INFORM.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells)
        End If
    End Sub

    ''' <summary>
    ''' Each case sets the same 19 named columns explicitly, so switching from one document type to
    ''' another never leaves the earlier type's columns showing. Every named column must exist in
    ''' gridVK_INFORM, or the assignment fails. KONTR_SROK is visible for every type except
    ''' RESIDENTS.
    ''' </summary>
    Private Sub TunerGridForDoc(DocType As String)
        Select Case DocType
            Case "PS"
                gridVK_INFORM.Columns("NAMER").Visible = True
                gridVK_INFORM.Columns("INN").Visible = False
                gridVK_INFORM.Columns("OGRN").Visible = False
                gridVK_INFORM.Columns("N_PS").Visible = True
                gridVK_INFORM.Columns("D_PS").Visible = True
                gridVK_INFORM.Columns("N_KONTR").Visible = True
                gridVK_INFORM.Columns("D_KONTR").Visible = True
                gridVK_INFORM.Columns("D_END").Visible = True
                gridVK_INFORM.Columns("KVALK").Visible = True
                gridVK_INFORM.Columns("KODD").Visible = False
                gridVK_INFORM.Columns("N_GTD").Visible = False
                gridVK_INFORM.Columns("D_DOC").Visible = False
                gridVK_INFORM.Columns("PD_VALP").Visible = False
                gridVK_INFORM.Columns("PD_SUMP").Visible = False
                gridVK_INFORM.Columns("KODOP").Visible = False
                gridVK_INFORM.Columns("D_REFER").Visible = False
                gridVK_INFORM.Columns("OPL_VALP").Visible = False
                gridVK_INFORM.Columns("OPL_SUMP").Visible = False
                gridVK_INFORM.Columns("KONTR_SROK").Visible = True
            ' Same column set as PS, except that N_PS and D_PS are hidden.
            Case "DOGOVOR"
                gridVK_INFORM.Columns("NAMER").Visible = True
                gridVK_INFORM.Columns("INN").Visible = False
                gridVK_INFORM.Columns("OGRN").Visible = False
                gridVK_INFORM.Columns("N_PS").Visible = False
                gridVK_INFORM.Columns("D_PS").Visible = False
                gridVK_INFORM.Columns("N_KONTR").Visible = True
                gridVK_INFORM.Columns("D_KONTR").Visible = True
                gridVK_INFORM.Columns("D_END").Visible = True
                gridVK_INFORM.Columns("KVALK").Visible = True
                gridVK_INFORM.Columns("KODD").Visible = False
                gridVK_INFORM.Columns("N_GTD").Visible = False
                gridVK_INFORM.Columns("D_DOC").Visible = False
                gridVK_INFORM.Columns("PD_VALP").Visible = False
                gridVK_INFORM.Columns("PD_SUMP").Visible = False
                gridVK_INFORM.Columns("KODOP").Visible = False
                gridVK_INFORM.Columns("D_REFER").Visible = False
                gridVK_INFORM.Columns("OPL_VALP").Visible = False
                gridVK_INFORM.Columns("OPL_SUMP").Visible = False
                gridVK_INFORM.Columns("KONTR_SROK").Visible = True
            ' Like PS, with KODD, N_GTD, D_DOC, PD_VALP and PD_SUMP also shown.
            Case "PD"
                gridVK_INFORM.Columns("NAMER").Visible = True
                gridVK_INFORM.Columns("INN").Visible = False
                gridVK_INFORM.Columns("OGRN").Visible = False
                gridVK_INFORM.Columns("N_PS").Visible = True
                gridVK_INFORM.Columns("D_PS").Visible = True
                gridVK_INFORM.Columns("N_KONTR").Visible = True
                gridVK_INFORM.Columns("D_KONTR").Visible = True
                gridVK_INFORM.Columns("D_END").Visible = True
                gridVK_INFORM.Columns("KVALK").Visible = True
                gridVK_INFORM.Columns("KODD").Visible = True
                gridVK_INFORM.Columns("N_GTD").Visible = True
                gridVK_INFORM.Columns("D_DOC").Visible = True
                gridVK_INFORM.Columns("PD_VALP").Visible = True
                gridVK_INFORM.Columns("PD_SUMP").Visible = True
                gridVK_INFORM.Columns("KODOP").Visible = False
                gridVK_INFORM.Columns("D_REFER").Visible = False
                gridVK_INFORM.Columns("OPL_VALP").Visible = False
                gridVK_INFORM.Columns("OPL_SUMP").Visible = False
                gridVK_INFORM.Columns("KONTR_SROK").Visible = True
            ' Like PS, with KODOP, D_REFER, OPL_VALP and OPL_SUMP shown in place of the PD
            ' columns.
            Case "OPLATA"
                gridVK_INFORM.Columns("NAMER").Visible = True
                gridVK_INFORM.Columns("INN").Visible = False
                gridVK_INFORM.Columns("OGRN").Visible = False
                gridVK_INFORM.Columns("N_PS").Visible = True
                gridVK_INFORM.Columns("D_PS").Visible = True
                gridVK_INFORM.Columns("N_KONTR").Visible = True
                gridVK_INFORM.Columns("D_KONTR").Visible = True
                gridVK_INFORM.Columns("D_END").Visible = True
                gridVK_INFORM.Columns("KVALK").Visible = True
                gridVK_INFORM.Columns("KODD").Visible = False
                gridVK_INFORM.Columns("N_GTD").Visible = False
                gridVK_INFORM.Columns("D_DOC").Visible = False
                gridVK_INFORM.Columns("PD_VALP").Visible = False
                gridVK_INFORM.Columns("PD_SUMP").Visible = False
                gridVK_INFORM.Columns("KODOP").Visible = True
                gridVK_INFORM.Columns("D_REFER").Visible = True
                gridVK_INFORM.Columns("OPL_VALP").Visible = True
                gridVK_INFORM.Columns("OPL_SUMP").Visible = True
                gridVK_INFORM.Columns("KONTR_SROK").Visible = True
            ' Hides every column except KONTR_SROK.
            Case "REPORT"
                gridVK_INFORM.Columns("NAMER").Visible = False
                gridVK_INFORM.Columns("INN").Visible = False
                gridVK_INFORM.Columns("OGRN").Visible = False
                gridVK_INFORM.Columns("N_PS").Visible = False
                gridVK_INFORM.Columns("D_PS").Visible = False
                gridVK_INFORM.Columns("N_KONTR").Visible = False
                gridVK_INFORM.Columns("D_KONTR").Visible = False
                gridVK_INFORM.Columns("D_END").Visible = False
                gridVK_INFORM.Columns("KVALK").Visible = False
                gridVK_INFORM.Columns("KODD").Visible = False
                gridVK_INFORM.Columns("N_GTD").Visible = False
                gridVK_INFORM.Columns("D_DOC").Visible = False
                gridVK_INFORM.Columns("PD_VALP").Visible = False
                gridVK_INFORM.Columns("PD_SUMP").Visible = False
                gridVK_INFORM.Columns("KODOP").Visible = False
                gridVK_INFORM.Columns("D_REFER").Visible = False
                gridVK_INFORM.Columns("OPL_VALP").Visible = False
                gridVK_INFORM.Columns("OPL_SUMP").Visible = False
                gridVK_INFORM.Columns("KONTR_SROK").Visible = True
            ' Shows only NAMER, INN and OGRN.
            Case "RESIDENTS"
                gridVK_INFORM.Columns("NAMER").Visible = True
                gridVK_INFORM.Columns("INN").Visible = True
                gridVK_INFORM.Columns("OGRN").Visible = True
                gridVK_INFORM.Columns("N_PS").Visible = False
                gridVK_INFORM.Columns("D_PS").Visible = False
                gridVK_INFORM.Columns("N_KONTR").Visible = False
                gridVK_INFORM.Columns("D_KONTR").Visible = False
                gridVK_INFORM.Columns("D_END").Visible = False
                gridVK_INFORM.Columns("KVALK").Visible = False
                gridVK_INFORM.Columns("KODD").Visible = False
                gridVK_INFORM.Columns("N_GTD").Visible = False
                gridVK_INFORM.Columns("D_DOC").Visible = False
                gridVK_INFORM.Columns("PD_VALP").Visible = False
                gridVK_INFORM.Columns("PD_SUMP").Visible = False
                gridVK_INFORM.Columns("KODOP").Visible = False
                gridVK_INFORM.Columns("D_REFER").Visible = False
                gridVK_INFORM.Columns("OPL_VALP").Visible = False
                gridVK_INFORM.Columns("OPL_SUMP").Visible = False
                gridVK_INFORM.Columns("KONTR_SROK").Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Returns without touching the summary grid if the detail load failed. The summary is
    ''' therefore always built after a successful detail load, and MAX_D_DETECTION has been assigned
    ''' by then.
    ''' </summary>
    Private Sub FillVK_INFORMER_MAIN()
        If FillVK_INFORMER() = False Then Exit Sub

        Dim sc_VK_INFORMER As SqlCommand
        sc_VK_INFORMER = Current.Sql.NewSqlCommand("dbo.VK_INFORMER_SELECT_GROUP_BY_MSG", CommandType.StoredProcedure)
        sc_VK_INFORMER.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sc_VK_INFORMER.Parameters.AddWithValue("@UID", Current.User.UID)
        ' A non-OK Status shows an error together with the error it carries. An OK status is then
        ' split by the procedure's return value: 0 means data, 5 means the analysis is running
        ' now, and any other value gives a generic warning.
        Dim eqi_VK As ExecuteQueryInfo = Security.Sql.ExecuteQuery(sc_VK_INFORMER)
        If eqi_VK.Status = ExecuteCommandStatus.OK Then
            Select Case eqi_VK.ReturnValue
                Case 0      'успешное завершение с данными
                    gridVK_INFORM_MAIN.UpdateDataSource(eqi_VK.DT)
                    ' An empty summary with a non-empty MAX_D_DETECTION means an analysis has run
                    ' but the user's filter removed every row, so the user is offered the filter
                    ' dialog. An empty MAX_D_DETECTION means no analysis has been done, and the
                    ' prompt is skipped.
                    If (gridVK_INFORM_MAIN.RowCount = 0 And MAX_D_DETECTION.Length > 0) Then
                        If Message.Question("Внимание!" & vbCrLf & "Список результатов анализа документов валютного контроля пуст ввиду применения условий Фильтра результатов анализа документов ВК для пользователя " & Current.User.Name & ".", "Изменить фильтр результатов анализа документов ВК для пользователя?", Me.Text, True) = DialogResult.Yes Then
                            ' After the filter dialog closes, the whole load runs again whatever
                            ' the dialog returned. If the new filter still yields nothing, the
                            ' question repeats, and the nested reloads only end once the user
                            ' answers No.
                            Dim fvkF = New FrmVK_INFORMER_Filtr()
                            fvkF.ShowDialog()
                            FillVK_INFORMER_MAIN()
                        End If
                    End If
                Case 5       'Generate VK_INFORMER now
                    ' The procedure reported that the analysis is running, so the user is told to
                    ' try again later and the grid keeps its previous contents.
                    Message.Warning("В данный момент происходит анализ документов валютного контроля.", "Повторите попытку через некоторое время.", Me.Text)
                Case Else
                    Message.Warning("Произошла ошибка при получении результатов анализа документов валютного контроля.", Me.Text)
            End Select
        Else
            Message.Error("Произошла ошибка при получении результатов анализа документов валютного контроля.", eqi_VK.Error, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' The result starts as False and becomes True only on return value 0, which is the signal
    ''' FillVK_INFORMER_MAIN relies on to continue.
    ''' </summary>
    Private Function FillVK_INFORMER() As Boolean
        FillVK_INFORMER = False

        Dim sc_VK_INFORMER As SqlCommand
        sc_VK_INFORMER = Current.Sql.NewSqlCommand("dbo.VK_INFORMER_SELECT", CommandType.StoredProcedure)
        sc_VK_INFORMER.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        sc_VK_INFORMER.Parameters.AddWithValue("@UID", Current.User.UID)
        Dim eqi_VK As ExecuteQueryInfo = Security.Sql.ExecuteQuery(sc_VK_INFORMER)
        If eqi_VK.Status = ExecuteCommandStatus.OK Then
            Select Case eqi_VK.ReturnValue
                Case 0      'успешное завершение с данными
                    ' The go-to and export buttons follow whether any detail rows came back. The
                    ' caption is cleared only when the set is empty, since no summary row can then
                    ' point at detail rows.
                    gridVK_INFORM.UpdateDataSource(eqi_VK.DT)
                    If eqi_VK.DT.Rows.Count > 0 Then
                        btnOpenInExcel.Enabled = True
                        btnGoToDoc.Enabled = True
                    Else
                        btnOpenInExcel.Enabled = False
                        btnGoToDoc.Enabled = False
                        lbErr_Name.Text = ""
                    End If

                    ' Reads the first cell of the second result set. The procedure must return at
                    ' least two result sets with a row in the second, or the indexing throws
                    ' before the function can return True.
                    If Not IsDBNull(eqi_VK.DS.Tables(1).Rows(0).Item(0)) Then
                        ' The analysis time is formatted as day.month.year and a 24-hour
                        ' hours:minutes time. An empty string is stored when the value is DBNull,
                        ' and FillVK_INFORMER_MAIN reads that empty string as "no analysis yet".
                        MAX_D_DETECTION = Format(eqi_VK.DS.Tables(1).Rows(0).Item(0), "dd.MM.yyyy HH:mm")
                        lbD_DETECTION.Text = "Дата и время выполнения анализа: " + MAX_D_DETECTION
                    Else
                        MAX_D_DETECTION = ""
                        lbD_DETECTION.Text = "Анализ документов валютного контроля не производился."
                    End If
                    FillVK_INFORMER = True
                Case 5       'Generate VK_INFORMER now
                    ' The same in-progress and error handling as the summary load; the function
                    ' stays False here, so FillVK_INFORMER_MAIN stops.
                    Message.Warning("В данный момент происходит анализ документов валютного контроля.", "Повторите попытку через некоторое время.", Me.Text)
                Case Else
                    Message.Warning("Произошла ошибка при получении результатов анализа документов валютного контроля.", Me.Text)
            End Select
        Else
            Message.Error("Произошла ошибка при получении результатов анализа документов валютного контроля.", eqi_VK.Error, Me.Text)
        End If
    End Function

    ''' <summary>
    ''' GoToDoc works from CurrentRow rather than from the event's row index, so a double-click acts
    ''' on whatever row is current when the event is raised.
    ''' </summary>
    Private Sub gridVK_INFORM_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridVK_INFORM.CellDoubleClick
        GoToDoc()
    End Sub

    Private Sub btnGoToDoc_Click(sender As Object, e As EventArgs) Handles btnGoToDoc.Click
        GoToDoc()
    End Sub

    ''' <summary>
    ''' Dispatches on the current detail row's DOC_TYPE. For the document types, an empty ID cell
    ''' means the document was deleted after the last analysis, so the user gets a notice instead of
    ''' a form. A DOC_TYPE that matches no case does nothing.
    ''' </summary>
    Private Sub GoToDoc()
        If gridVK_INFORM.CurrentRow Is Nothing Then Exit Sub
        ' RESIDENT_ID is read for every type because most of the edit forms below take it along
        ' with the document ID.
        Dim NNN_RESIDENT As String = gridVK_INFORM.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString
        Dim CLOSED_DOC As Boolean = IIf(gridVK_INFORM.CurrentRow.Cells("PR_CLOSE").FormattedValue.ToString.Length > 0, True, False)
        Select Case gridVK_INFORM.CurrentRow.Cells("DOC_TYPE").FormattedValue
            Case "PS"
                Dim NNN_DOC As String = gridVK_INFORM.CurrentRow.Cells("PS_ID").FormattedValue.ToString
                Dim Nomer_PS As String = gridVK_INFORM.CurrentRow.Cells("N_PS").FormattedValue.ToString
                If NNN_DOC.Length = 0 Then
                    Message.Information("С момента выполнения последнего анализа документов валютного контроля данный документ был удалён из системы.", Me.Text)
                    Exit Select
                End If

                ' The description checks run in a fixed order, and each branch that opens a form
                ' ends the Select, so the first match wins. For "строка 102", a hint is shown and
                ' one of two FrmSendCB_s102 modes is chosen by IsNumberPSKontract on the PS
                ' number.
                If gridVK_INFORM.CurrentRow.Cells("DESCRIPTION").FormattedValue.ToString.IndexOf("строка 102") > -1 Then
                    Message.Information("Воспользуйтесь флажком выбора ""Включить все УК, снятые с учета по основаниям, указанным в пунктах 6.1.1 и 6.1.3 Инструкции №181-И, и не переданные в ЦБ России"" для включения всех выявленных Информером ВК УК.", Me.Text)

                    If IsNumberPSKontract(Nomer_PS) = True Then
                        Dim signFrmF102_011 = New FrmSendCB_s102(FrmSendCB_s102.Sign_s102.s1102_011)
                        signFrmF102_011.ShowDialog()
                    Else
                        Dim signFrmF401_020 = New FrmSendCB_s102(FrmSendCB_s102.Sign_s102.s401_020)
                        signFrmF401_020.ShowDialog()
                    End If
                    Exit Select
                End If

                ' For ЭСВТ and ЭСКР, the user picks between the message form and the record
                ' itself. Yes opens the form and stops. No falls through to the later checks and,
                ' if none match, to FrmMDI_UK.Edit. A description containing both markers asks
                ' twice.
                If gridVK_INFORM.CurrentRow.Cells("DESCRIPTION").FormattedValue.ToString.IndexOf("ЭСВТ") > -1 Then
                    Message.Information("При необходимости, рекомендуйте данный УК к передаче в разделе ""Ежедневная передача (4512-У)"" формы коррекции УК.", Me.Text)
                    If Message.Question("Перейти к формированию ЭС?", "В ином случае, будет открыта информация выбранного УК.", True) = DialogResult.Yes Then
                        Dim signFrm4512U_ESVT = New Frm4512U_ESVT()
                        signFrm4512U_ESVT.ShowDialog()
                        Exit Select
                    End If
                End If
                If gridVK_INFORM.CurrentRow.Cells("DESCRIPTION").FormattedValue.ToString.IndexOf("ЭСКР") > -1 Then
                    Message.Information("При необходимости, рекомендуйте данный УК к передаче в разделе ""Ежедневная передача (4512-У)"" формы коррекции УК.", Me.Text)
                    If Message.Question("Перейти к формированию ЭС?", "В ином случае, будет открыта информация выбранного УК.", True) = DialogResult.Yes Then
                        Dim signFrm4512U_ESKR = New Frm4512U_ESKR()
                        signFrm4512U_ESKR.ShowDialog()
                        Exit Select
                    End If
                End If
                ' ЭКВТ and ЭККР open their forms directly with no question and never reach the
                ' fallback below.
                If gridVK_INFORM.CurrentRow.Cells("DESCRIPTION").FormattedValue.ToString.IndexOf("ЭКВТ") > -1 Then
                    Dim signFrm4512U_ECVT = New Frm4512U_ECVT()
                    signFrm4512U_ECVT.ShowDialog()
                    Exit Select
                End If
                If gridVK_INFORM.CurrentRow.Cells("DESCRIPTION").FormattedValue.ToString.IndexOf("ЭККР") > -1 Then
                    Dim signFrm4512U_ECKR = New Frm4512U_ECKR()
                    signFrm4512U_ECKR.ShowDialog()
                    Exit Select
                End If
                ' This is reached only when no description marker above opened a form.
                FrmMDI_UK.Edit(NNN_RESIDENT, NNN_DOC, Nomer_PS)
            Case "OPLATA"
                ' OPLATA rows are identified by OPL_ID and open FrmOplataD in edit mode with the
                ' resident and document IDs.
                Dim NNN_DOC As String = gridVK_INFORM.CurrentRow.Cells("OPL_ID").FormattedValue.ToString
                If NNN_DOC.Length = 0 Then
                    Message.Information("С момента выполнения последнего анализа документов валютного контроля данный документ был удалён из системы.", Me.Text)
                    Exit Select
                End If
                Dim FrmOplataD = New FrmOplataD(Action.Edit, NNN_RESIDENT, NNN_DOC, 0, 0)
                FrmOplataD.ShowDialog()
            Case "DOGOVOR"
                Dim NNN_DOC As String = gridVK_INFORM.CurrentRow.Cells("DOG_ID").FormattedValue.ToString
                If NNN_DOC.Length = 0 Then
                    Message.Information("С момента выполнения последнего анализа документов валютного контроля данный документ был удалён из системы.", Me.Text)
                    Exit Select
                End If
                ' A VID_KONTR of 5 or 6 opens the credit-agreement form, and any other value,
                ' including an empty one, opens the contract form. Both are keyed by the resident,
                ' DOG_ID and DOG_NPP.
                If gridVK_INFORM.CurrentRow.Cells("VID_KONTR").FormattedValue.ToString <> "5" And gridVK_INFORM.CurrentRow.Cells("VID_KONTR").FormattedValue.ToString <> "6" Then
                    Dim CONTRACT = New FrmDOGOVOR_Contract(Action.Edit, gridVK_INFORM.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString, NNN_DOC, gridVK_INFORM.CurrentRow.Cells("DOG_NPP").FormattedValue.ToString, False, "", True)
                    CONTRACT.ShowDialog()
                Else
                    Dim CREDIT = New FrmDOGOVOR_Credit(Action.Edit, gridVK_INFORM.CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString, NNN_DOC, gridVK_INFORM.CurrentRow.Cells("DOG_NPP").FormattedValue.ToString, "", True)
                    CREDIT.ShowDialog()
                End If
            Case "REPORT"
                ' These checks are independent Ifs with no Exit Select, and they match substrings,
                ' so one description can open several forms in turn. For example, a text
                ' containing both "665" and "402" opens Frm665_2018 and then Frm402_KLIKO, and
                ' "6650" also matches "665". A REPORT row matching none of them does nothing.
                If gridVK_INFORM.CurrentRow.Cells("DESCRIPTION").FormattedValue.ToString.IndexOf("665") > -1 Then
                    Dim fK = New Frm665_2018()
                    fK.ShowDialog()
                End If
                If gridVK_INFORM.CurrentRow.Cells("DESCRIPTION").FormattedValue.ToString.IndexOf("664") > -1 Then
                    Dim fK = New Frm664()
                    fK.ShowDialog()
                End If
                If gridVK_INFORM.CurrentRow.Cells("DESCRIPTION").FormattedValue.ToString.IndexOf("308") > -1 Then
                    Dim fK = New Frm4498U()
                    fK.ShowDialog()
                End If
                If gridVK_INFORM.CurrentRow.Cells("DESCRIPTION").FormattedValue.ToString.IndexOf("402") > -1 Then
                    Dim fK = New Frm402_KLIKO()
                    fK.ShowDialog()
                End If
                ' The last two checks tell contract and credit-agreement text apart by full phrase
                ' and pass the matching VB_locate value to FrmSendCB_s10a.
                If gridVK_INFORM.CurrentRow.Cells("DESCRIPTION").FormattedValue.ToString.IndexOf("ВБК по контрактам для передачи в ЦБ РФ") > -1 Then
                    Dim fK = New FrmSendCB_s10a(FrmSendCB_s10a.VB_locate.Contract)
                    fK.ShowDialog()
                End If
                If gridVK_INFORM.CurrentRow.Cells("DESCRIPTION").FormattedValue.ToString.IndexOf("ВБК по кредитным договорам для передачи в ЦБ РФ") > -1 Then
                    Dim fK = New FrmSendCB_s10a(FrmSendCB_s10a.VB_locate.Credit)
                    fK.ShowDialog()
                End If
            Case "PD"
                ' PD rows are identified by PD_ID and open FrmPDD in edit mode.
                Dim NNN_DOC As String = gridVK_INFORM.CurrentRow.Cells("PD_ID").FormattedValue.ToString
                If NNN_DOC.Length = 0 Then
                    Message.Information("С момента выполнения последнего анализа документов валютного контроля данный документ был удалён из системы.", Me.Text)
                    Exit Select
                End If
                Dim FrmPDD = New FrmPDD(Action.Edit, NNN_RESIDENT, NNN_DOC, 0)
                FrmPDD.ShowDialog()
            Case "RESIDENTS"
                ' RESIDENTS rows have no document ID, so the resident ID itself decides whether
                ' the client still exists.
                If NNN_RESIDENT.Length = 0 Then
                    Message.Information("С момента выполнения последнего анализа документов валютного контроля данный Клиент был удалён из системы.", Me.Text)
                    Exit Select
                End If
                Dim FrmR = New FrmRESIDENT(Action.Edit, NNN_RESIDENT)
                FrmR.ShowDialog()
        End Select
    End Sub

    Private Sub btnOpenInExcel_Click(sender As Object, e As EventArgs) Handles btnOpenInExcel.Click
        ' Does nothing on an empty detail grid, even when the button was left enabled.
        If gridVK_INFORM.RowCount = 0 Then Exit Sub
        ' The button stays disabled for the whole export, so it cannot be started again while one
        ' is running. If VK_INFORMER_TO_EXCEL throws, the lines after it do not run and the button
        ' remains disabled.
        btnOpenInExcel.Enabled = False
        VK_INFORMER_TO_EXCEL()
        ' The button is turned back on only after a forced collection and the wait for pending
        ' finalizers have finished.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        btnOpenInExcel.Enabled = True
    End Sub

End Class
