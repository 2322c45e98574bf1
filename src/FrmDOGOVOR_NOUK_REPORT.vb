''' <summary>
''' Lets the user pick a client group, then a client, then one of that client's contracts, and opens
''' a report viewer for that contract. Groups are loaded when the form opens. Changing the group
''' refills the client list through FillResidents, and changing the client refills the contract list
''' through Read_DOGOVORS_NO_UK. Each combo box keeps a placeholder at index 0, so combo item i
''' matches dataset row i-1, and every row lookup relies on that offset. The form also warns when
''' the currency-rate directory is empty or shows when it was last updated.
''' </summary>
Public Class FrmDOGOVOR_NOUK_REPORT

    ''' <summary>
    ''' Each DataSet backs the combo of the same name, with row i-1 shown as combo item i.
    ''' </summary>
    Dim DS_Groups As New DataSet
    Dim DS_Residents As New DataSet
    Dim DS_DOG As New DataSet

    Dim RESIDENT_ID, DOG_ID As Integer

    Private Sub FrmDOGOVOR_NOUK_REPORT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmbGroups.Items.Clear()
        DS_Groups.Clear()

        ' The placeholder goes in before the groups are added, so index 0 means no group filter.
        cmbGroups.Items.Add("< все >")

        Dim sLastLoad As String

        Call Read_Groups(cmbGroups, DS_Groups)
        ' Setting index 0 after Clear changes the selection, which raises
        ' cmbGroups_SelectedIndexChanged and loads the clients for the whole list.
        cmbGroups.SelectedIndex = 0

        sLastLoad = LastLoadValuta()
        ' An empty last-load value switches the label to a red warning that the report data will
        ' be unreliable.
        If sLastLoad.Trim.Length > 0 Then
            lbValutaLoad.Text = "Внимание! При расчете используется справочник курсов валют. Последнее " & _
                                "обновление справочника производилось: " & sLastLoad
        Else
            lbValutaLoad.ForeColor = Color.Red
            lbValutaLoad.Text = "Внимание! Справочник курсов валют пуст. Данные отчета будут недостоверные."
        End If

    End Sub


    Private Sub BtnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRun.Click
        ' Check guarantees both selected indexes are at least 1, so the row offsets below stay in
        ' range.
        If Not Check() Then Exit Sub

        RESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))
        DOG_ID = CInt(DS_DOG.Tables(0).Rows(cmbDOG.SelectedIndex - 1).Item("DOG_ID"))

        Dim F As New FrmReportViewer()
        F.Text = Me.Text
        F.Show()

        ' VID_KONTR "5" or "6" chooses the credit report, and any other value chooses the contract
        ' report; Read_DOGOVORS_NO_UK uses the same test for its labels.
        If (DS_DOG.Tables(0).Rows(cmbDOG.SelectedIndex - 1).Item("VID_KONTR").ToString.Trim = "5") Or (DS_DOG.Tables(0).Rows(cmbDOG.SelectedIndex - 1).Item("VID_KONTR").ToString.Trim = "6") Then
            FrmReportViewer.Print_DOGOVOR_NOUK_CREDIT(CInt(RESIDENT_ID), CInt(DOG_ID))
        Else
            FrmReportViewer.Print_DOGOVOR_NOUK_CONTRACT(CInt(RESIDENT_ID), CInt(DOG_ID))
        End If

    End Sub
    ''' <summary>
    ''' Returns False and focuses the first combo still on its placeholder; "&lt;= 0" covers both
    ''' the blank entry and no selection.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If cmbResidents.SelectedIndex <= 0 Then
            Beep()
            MsgBox("Выберите Клиента банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Exit Function
        End If

        If cmbDOG.SelectedIndex <= 0 Then
            Beep()
            MsgBox("Выберите контракт (договор).", MsgBoxStyle.Exclamation, Me.Text)
            cmbDOG.Focus()
            Exit Function
        End If

        Check = True
    End Function
    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged

        ' Every path leaves the contract combo either empty or holding just the blank entry plus
        ' loaded contracts.
        If cmbResidents.SelectedIndex > 0 Then

            cmbDOG.Items.Clear()
            cmbDOG.Items.Add("")
            cmbDOG.SelectedIndex = 0

            Dim m As Integer

            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                m = Read_DOGOVORS_NO_UK(cmbDOG, DS_DOG, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")))
            Else
                cmbDOG.Items.Clear()
                Exit Sub
            End If

            ' Any nonzero result (8 for no rows, 16 for an error) clears the combo completely,
            ' including the blank entry.
            If m = 0 Then
                cmbDOG.SelectedIndex = 0
            Else
                cmbDOG.Items.Clear()
            End If

        Else
            cmbDOG.Items.Clear()
            cmbDOG.Items.Add("")
            cmbDOG.SelectedIndex = 0
        End If

        ' Contract search is enabled only when at least one real contract follows the blank entry.
        If cmbDOG.Items.Count > 1 Then
            btnFindDogovor.Enabled = True
        Else
            btnFindDogovor.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Appends one label per contract after the caller's blank entry. Returns 0 on success, 8 when
    ''' the client has no contracts, and 16 on an exception. When RESIDENT_ID is not positive it
    ''' clears the combo and returns the Integer default of 0.
    ''' </summary>
    Function Read_DOGOVORS_NO_UK(ByRef Cmb As ComboBox, _
                                 ByRef DS As DataSet, _
                                 ByVal RESIDENT_ID As Integer) As Integer

        If RESIDENT_ID <= 0 Then
            Cmb.Items.Clear()
            Exit Function
        End If

        Try

            Dim DA As New SqlClient.SqlDataAdapter("EXECUTE DOGOVOR_SELECT_NO_UK  @BANK_ID     = @BANK_ID" & _
                                                                         ", @RESIDENT_ID = @RESIDENT_ID", gConString)
            DA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            DA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)

            DA.SelectCommand.CommandTimeout = CInt(gCommandTimeout)

            ' The DataSet is cleared before filling, so rows from the previously selected client
            ' do not pile up and break the item-to-row mapping.
            DS.Clear()
            DA.Fill(DS)

            If DS.Tables(0).Rows.Count <= 0 Then
                Read_DOGOVORS_NO_UK = 8    '   Нет данных для выполнения операции
                Exit Function
            End If
            Dim i As Integer

            For i = 0 To DS.Tables(0).Rows.Count - 1
                ' For example, a row with VID_KONTR "6" and N_KONTR "12" becomes "Договор № 12  от
                ' " followed by D_KONTR formatted as dd.MM.yyyy.
                If (DS.Tables(0).Rows(i).Item("VID_KONTR").ToString.Trim = "5") Or _
                   (DS.Tables(0).Rows(i).Item("VID_KONTR").ToString.Trim = "6") Then
                    Cmb.Items.Add("Договор № " & DS.Tables(0).Rows(i).Item("N_KONTR").ToString.Trim & "  от " & _
                                                 Format(DS.Tables(0).Rows(i).Item("D_KONTR"), "dd.MM.yyyy"))
                Else
                    Cmb.Items.Add("Контракт № " & DS.Tables(0).Rows(i).Item("N_KONTR").ToString.Trim & "  от " & _
                                                 Format(DS.Tables(0).Rows(i).Item("D_KONTR"), "dd.MM.yyyy"))
                End If
            Next i

            Read_DOGOVORS_NO_UK = 0

        Catch ex As Exception
            Read_DOGOVORS_NO_UK = 16    '    Ошибка чтения информации из таблицы DOGOVOR
            MsgError("Ошибка чтения информации из таблицы  DOGOVOR." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            ' Finally runs on every exit, including the early Exit Function for an empty result.
            gConString.Close()
        End Try
    End Function

    Private Sub FrmDOGOVOR_NOUK_REPORT_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks Enter as handled at form level; focus movement on Enter is done by the combo
        ' KeyDown handlers.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        ' Enter cycles the focus from group to client to contract and back to group.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbDOG.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDOG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub
    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        FindInCmb(cmbDOG, False, False, "", Nothing)
    End Sub
    Private Sub cmbGroups_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub
    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        Call FillResidents()
    End Sub
    Private Sub FillResidents()

        ' Stays -1 when the "< все >" placeholder is selected.
        Dim Group_ID As Integer = -1

        If cmbGroups.SelectedIndex > 0 Then
            Group_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID"))
        End If

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("")

        DS_Residents.Clear()

        Dim m As Integer = Read_Residents(cmbResidents, DS_Residents, True, Group_ID)

        ' On a failed read the client combo is emptied and client search is disabled.
        If m <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
            Exit Sub
        End If

        ' Selecting the blank client raises cmbResidents_SelectedIndexChanged, which resets the
        ' contract combo to its single blank entry.
        cmbResidents.SelectedIndex = 0
        btnFindResident.Enabled = True


    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub
End Class
