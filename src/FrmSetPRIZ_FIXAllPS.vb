''' <summary>
''' Sets or clears a periodic fixed-payment flag on many payment records at once. On load the group
''' combo and the action combo are filled. Choosing a group refills the resident combo, and choosing
''' a resident or ticking the checkbox reloads the grid through FillGridPS and FillListPS. Both
''' filter combos start with a "&lt; все &gt;" entry at index 0, so combo index n maps to row n-1 of
''' DS_Groups or DS_Residents. The apply button then calls SET_PRIZ_FIX once for each chosen grid
''' row, and every database call opens and closes the shared gConString on its own.
''' </summary>
Public Class FrmSetPRIZ_FIXAllPS

    '****************************************************************************************************************************
    'Проводим массовую установку/снятие признака периодического фиксированного платежа для УК
    '****************************************************************************************************************************

    Dim DS_Groups As New DataSet
    ''' <summary>
    ''' DS_Groups and DS_Residents keep the rows behind the combo items, in the same order, so the
    ''' selected index minus one finds the ID; the form-level fields are shared by the load, filter
    ''' and grid methods.
    ''' </summary>
    Dim DS_Residents As New DataSet

    ''' <summary>
    ''' Filling happens in the order group combo, then action combo, so that selecting the first
    ''' group starts the chain that fills residents and the grid.
    ''' </summary>
    Private Sub FrmSetPRIZ_FIXAllPS_Load(ByVal sender As System.Object,
                                         ByVal e As System.EventArgs) Handles Me.Load

        '*** Заполняем cmbGroups ***************************************************************

        Me.cmbGroups.Items.Clear()
        ' The old rows are cleared before reading, otherwise stale rows would shift the
        ' index-to-row mapping used elsewhere.
        DS_Groups.Clear()
        Me.cmbGroups.Items.Add("< все >")
        VK.Read_Groups(cmbGroups, DS_Groups)
        ' After Items.Clear the index is -1, so setting 0 raises SelectedIndexChanged, which calls
        ' FillResidents and, through it, FillGridPS.
        Me.cmbGroups.SelectedIndex = 0

        '*** Заполняем cmbPRIZ_FIX ******************************************************************

        Me.cmbPRIZ_FIX.Items.Clear()
        ' Order matters: index 0 means set and index 1 means clear, and btnSetPRIZ_FIX_Click tests
        ' only SelectedIndex = 0.
        Me.cmbPRIZ_FIX.Items.Add("Установить признак периодического фиксированного платежа")
        Me.cmbPRIZ_FIX.Items.Add("Снять признак периодического фиксированного платежа")
        Me.cmbPRIZ_FIX.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Rebuilds the resident combo for the currently selected group; -1 is passed when "&lt; все
    ''' &gt;" is selected.
    ''' </summary>
    Private Sub FillResidents()

        Dim lGROUP_ID As Int32 = -1

        If Me.cmbGroups.SelectedIndex > 0 Then
            ' For example, selected index 3 reads GROUP_ID from row 2 of DS_Groups.
            lGROUP_ID = DS_Groups.Tables(0).Rows(Me.cmbGroups.SelectedIndex - 1).Item("GROUP_ID")
        End If

        Me.cmbResidents.Items.Clear()
        Me.cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        VK.Read_Residents(cmbResidents, DS_Residents, True, lGROUP_ID)
        ' The list was just cleared, so this index change always fires
        ' cmbResidents_SelectedIndexChanged and reloads the grid.
        Me.cmbResidents.SelectedIndex = 0
        ' The search button is enabled only when at least one real resident follows the
        ' placeholder entry.
        Me.btnFindResident.Enabled = IIf(Me.cmbResidents.Items.Count > 1, True, False)

    End Sub

    ''' <summary>
    ''' Enter moves focus in a loop of residents, then action, then groups, then residents; Handled
    ''' stops the key's default processing.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As System.Object,
                                     ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            Me.cmbPRIZ_FIX.Focus()

        End If

    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object,
                                                  ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged

        FillGridPS()

    End Sub

    ''' <summary>
    ''' IDs stay empty strings when the placeholder entry is selected; FillListPS turns them into
    ''' DBNull filters.
    ''' </summary>
    Private Sub FillGridPS()

        Dim DS_PS As DataSet = Nothing

        Dim lGROUP_ID As String = ""
        Dim lRESIDENT_ID As String = ""
        Dim lWithoutClosePS As Boolean = chkWithoutClosePS.Checked

        If Me.cmbGroups.SelectedIndex > 0 Then
            lGROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID").ToString
        End If

        If cmbResidents.SelectedIndex > 0 Then
            lRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString
        End If

        FillListPS(lGROUP_ID, lRESIDENT_ID, lWithoutClosePS, DS_PS)
        ' DS_PS stays Nothing when the query fails, so the grid then keeps its previous contents.
        If DS_PS IsNot Nothing Then gridPS.UpdateDataSource(DS_PS.Tables(0))

    End Sub

    ''' <summary>
    ''' DS_PS is assigned only after a successful Fill; on error the caller's value is left
    ''' untouched.
    ''' </summary>
    Private Sub FillListPS(ByVal pGROUP_ID As String,
                           ByVal pRESIDENT_ID As String,
                           ByVal pWithoutClosePS As Boolean,
                           ByRef DS_PS As DataSet)

        '*** В DS_PS заполняем информацию по признаку фиксированных периодических платежей ******************************************************

        Dim DS As New DataSet

        Try
            ' The shared connection is opened per call and closed in Finally, so it is closed even
            ' when the query throws.
            gConString.Open()

            ' Values are bound through named parameters, while @PRIZ_138 is passed as the fixed
            ' literal '2'.
            Dim DA As New SqlClient.SqlDataAdapter(
                        "EXECUTE PS_SELECT_FOR_SET_PRIZ_FIX " &
                        "        @BANK_ID            = @BANK_ID, " &
                        "        @GROUP_ID           = @GROUP_ID, " &
                        "        @RESIDENT_ID        = @RESIDENT_ID, " &
                        "        @WITHOUT_CLOSE_PS   = @WITHOUT_CLOSE_PS, " &
                        "        @PRIZ_138           = '2'", gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' Empty or whitespace-only IDs go to the procedure as DBNull.
            DA.SelectCommand.Parameters.AddWithValue("@GROUP_ID", IIf(pGROUP_ID.Trim.Length = 0, DBNull.Value, pGROUP_ID))
            DA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", IIf(pRESIDENT_ID.Trim.Length = 0, DBNull.Value, pRESIDENT_ID))
            ' The checkbox uses the same convention as the flag itself: "*" when checked, DBNull
            ' otherwise.
            DA.SelectCommand.Parameters.AddWithValue("@WITHOUT_CLOSE_PS", IIf(pWithoutClosePS, "*", DBNull.Value))
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            DS_PS = DS

        Catch Exep As Exception
            MsgError("Ошибка чтения информации из таблицы PS." + Chr(13) + Chr(10) + Exep.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object,
                                      ByVal e As System.EventArgs) Handles btnFindResident.Click

        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)

    End Sub

    ''' <summary>
    ''' Confirms with the user, then applies the chosen action to every chosen grid row, one
    ''' procedure call per row.
    ''' </summary>
    Private Sub btnSetPRIZ_FIX_Click(ByVal sender As System.Object,
                                     ByVal e As System.EventArgs) Handles btnSetPRIZ_FIX.Click

        If BCCAS.Message.Question(
            "Признак периодического фиксированного платежа будет " & IIf(cmbPRIZ_FIX.SelectedIndex = 0, "установлен", "снят") & " только у доступных для редактирования платежей.",
            "Вы действительно хотите " & IIf(cmbPRIZ_FIX.SelectedIndex = 0, "установить", "снять") & " признак периодического фиксированного платежа для платежей по выбранным УК?",
            Me.Text, True) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim lRESIDENT_ID As String = ""
        Dim lPS_ID As String = ""
        Dim lPRIZ_FIX As String = ""
        Dim lN_PS As String = ""
        Dim lNAMER As String = ""

        ' "*" means set; an empty string means clear, and SET_PRIZ_FIX sends it as DBNull.
        If Me.cmbPRIZ_FIX.SelectedIndex = 0 Then
            lPRIZ_FIX = "*"
        End If

        '** Проверяем, что выбран хотя бы один определенный УК ***************************************************

        If Me.gridPS.ChosenRowCount = 0 Then
            BCCAS.Message.Warning("Не выбрано ни одного УК.", Me.Text)
            Exit Sub
        End If

        Me.pbPRIZ_FIX.Minimum = 0
        Me.pbPRIZ_FIX.Maximum = Me.gridPS.ChosenRowCount
        Me.pbPRIZ_FIX.Value = 0

        ' The bar advances by one per row, so with 4 chosen rows it reaches Maximum 4 on the last
        ' row.
        For Each lRow As Integer In gridPS.ChosenRowsIndex

            pbPRIZ_FIX.Value += 1

            ' Cell values are read as display strings; SET_PRIZ_FIX converts the IDs to Int32.
            lRESIDENT_ID = gridPS.Rows(lRow).Cells("RESIDENT_ID").FormattedValue.ToString
            lPS_ID = gridPS.Rows(lRow).Cells("PS_ID").FormattedValue.ToString
            lN_PS = gridPS.Rows(lRow).Cells("N_PS").FormattedValue.ToString
            lNAMER = gridPS.Rows(lRow).Cells("NAMER").FormattedValue.ToString

            ' Each row reports its own failure in a message box, and the loop goes on with the
            ' remaining rows.
            SET_PRIZ_FIX(lRESIDENT_ID, lPS_ID, lPRIZ_FIX, lN_PS, lNAMER)

        Next

        pbPRIZ_FIX.Value = 0

        ' lRESIDENT_ID holds the value from the last processed row; MDI.EditDocument is called
        ' when all residents are shown or that ID equals MDI.CurrentID.RESIDENT_ID.
        If cmbResidents.SelectedIndex = 0 Or (cmbResidents.SelectedIndex > 0 And lRESIDENT_ID = MDI.CurrentID.RESIDENT_ID) Then
            MDI.EditDocument(MDI.MDIForm.Oplata)
        End If

        BCCAS.Message.Information(IIf(Me.cmbPRIZ_FIX.SelectedIndex = 0,
                                "Массовая установка признака периодического фиксированного платежа завершена.",
                                "Массовое снятие признака периодического фиксированного платежа завершено."),
                            Me.Text)

        Exit Sub

    End Sub

    Private Sub SET_PRIZ_FIX(ByVal pRESIDENT_ID As String,
                             ByVal pPS_ID As String,
                             ByVal pPRIZ_FIX As String,
                             ByVal pN_PS As String,
                             ByVal pNAMER As String)

        Try
            gConString.Open()

            Dim lRC As Int32
            Dim SC As New SqlClient.SqlCommand
            SC.CommandType = CommandType.StoredProcedure
            SC.CommandText = "OPLATA_SET_PRIZ_FIX"
            SC.Connection = gConString
            SC.CommandTimeout = gCommandTimeout
            ' @RC is an Int output parameter and is read after execution to choose the outcome.
            SC.Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            SC.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' A non-numeric ID string makes CType throw; the Catch below reports it the same way
            ' as database errors.
            SC.Parameters.AddWithValue("@RESIDENT_ID", CType(pRESIDENT_ID, Int32))
            SC.Parameters.AddWithValue("@PS_ID", CType(pPS_ID, Int32))

            ' Only "*" sets the flag; any other value, including an empty string, sends DBNull.
            If pPRIZ_FIX = "*" Then
                SC.Parameters.AddWithValue("@PRIZ_FIX", "*")
            Else
                SC.Parameters.AddWithValue("@PRIZ_FIX", DBNull.Value)
            End If

            SC.ExecuteNonQuery()

            lRC = SC.Parameters("@RC").Value
            Select Case lRC
                Case 5
                    MsgError("Произошла ошибка при обновлении информации по УК " & pN_PS & " Клиента Банка """ & pNAMER & """.", "")
                Case 10
                    MsgError("Произошла ошибка при обновлении информации платежей по УК " & pN_PS & " Клиента Банка """ & pNAMER & """.", "")
                Case 15
                    MsgError("Произошла ошибка при обновлении информации платежей из другого Банка поУК " & pN_PS & " Клиента Банка """ & pNAMER & """.", "")
                Case 0
                    '*** Все нормально ***
                Case Else
                    MsgError("Произошла ошибка при обновлении информации платежей по УК " & pN_PS & " Клиента Банка """ & pNAMER & """." &
                                                         Chr(13) + Chr(10) +
                                                         "Необработанный код возврата хранимой процедуры: " + lRC.ToString + ".", "")
            End Select

        Catch Exep As Exception
            MsgError("Произошла ошибка при обновлении информации платежей по УК " & pN_PS & " Клиента Банка """ & pNAMER & """." & Chr(13) + Chr(10) +
                                                         "Текст ошибки: " + Exep.ToString + ".", "")
        Finally
            gConString.Close()
        End Try

    End Sub

    Private Sub cmbPRIZ_FIX_KeyDown(ByVal sender As System.Object,
                                   ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPRIZ_FIX.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            cmbGroups.Focus()

        End If

    End Sub

    ''' <summary>
    ''' Toggling the checkbox reloads the grid with the same group and resident filters.
    ''' </summary>
    Private Sub chkWithoutClosePS_CheckedChanged(ByVal sender As System.Object,
                                                 ByVal e As System.EventArgs) Handles chkWithoutClosePS.CheckedChanged

        FillGridPS()

    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As System.Object,
                                  ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown

        If e.KeyCode = Keys.Enter Then

            e.Handled = True
            Me.cmbResidents.Focus()

        End If

    End Sub

    ''' <summary>
    ''' A group change refills residents, and that in turn reloads the grid.
    ''' </summary>
    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object,
                                               ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged

        FillResidents()

    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles btnFindG.Click

        ELSANOR.REFRESH.FindInCmb(cmbGroups, False, False, "", Nothing)

    End Sub

End Class
