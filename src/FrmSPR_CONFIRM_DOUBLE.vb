' Dialog for printing a report of confirming documents entered more than once, filtered by client
' group, bank client and the client's PS record, shown either in a viewer window or sent to the
' printer. Loading the form fills the group list, and each group choice refills the client list
' through FillResidents. Each client choice refills the PS list through Read_PS_By_Resident. Every
' combo starts with a '< все >' entry, so combo item i maps to row i-1 of its DataSet.
' btnPrint_Click turns the selections into ids, where 0 means no filter.
Imports System.string
Imports System.Windows.Forms
Imports System.Data.SqlClient

Public Class FrmSPR_CONFIRM_DOUBLE
    ''' <summary>
    ''' Client rows behind cmbResidents; the handlers index it with SelectedIndex - 1, so its rows
    ''' must stay in the same order as the combo items after '&lt; все &gt;'.
    ''' </summary>
    Private DS_Residents As New DataSet
    Private DS_Groups As New DataSet
    Private DS_PS As New DataSet
    ''' <summary>
    ''' Public Shared so it can be read outside this form; btnPrint_Click resets it to 0 on every
    ''' print and sets it only when all clients of one chosen group are requested.
    ''' </summary>
    Public Shared SPR_CONFIRM_DOUBLE_GROUP_ID As Integer = 0

    Private Sub FrmSPR_CONFIRM_DOUBLE_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        cmbGroups.Items.Add("< все >")
        Read_Groups(cmbGroups, DS_Groups)
        ' Setting the index raises cmbGroups_SelectedIndexChanged, which fills the client list, so
        ' DS_Groups must already be loaded at this point.
        cmbGroups.SelectedIndex = 0

        'PS
        cmbPS.Items.Clear()
        ' The PS list holds only '< все >' until a specific client is chosen.
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        Dim Resident_ID As Integer = 0
        Dim PS_ID As Integer = 0
        SPR_CONFIRM_DOUBLE_GROUP_ID = 0
        ' Check stops printing when no client text is present.
        If Not Check() Then Return

        If Len(cmbResidents.Text.Trim) <> 0 Then
            ' Selecting the fourth combo item (index 3) reads row 2 of DS_Residents, because index
            ' 0 is '< все >'.
            If cmbResidents.Text <> "< все >" Then
                Resident_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")
            ElseIf cmbGroups.Text <> "< все >" Then
                ' Reached only for '< все >' clients with a specific group; the trimmed text is
                ' implicitly converted to Integer.
                SPR_CONFIRM_DOUBLE_GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim
            End If
        End If
        ' PS_ID stays 0, meaning every PS, when the combo is blank or shows '< все >'.
        If Len(cmbPS.Text.Trim) <> 0 Then
            If cmbPS.Text = "< все >" Then
                PS_ID = 0
            Else
                PS_ID = DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID")
            End If
        Else
            PS_ID = 0
        End If
        ' Mode 0 goes with an opened viewer window; the window is shown before the report call.
        If RadioBtnPrintWindow.Checked Then
            Dim frmV As New FrmReportViewer
            frmV.Text = "Список подтверждающих документов, введённых более одного раза"
            frmV.Show()
            FrmReportViewer.Print_SPR_CONFIRM_DOUBLE(0, Resident_ID, PS_ID, "", "", 1)
        End If

        If RadioBtnPrintPrinter.Checked Then
            ' Mode 1 prints without opening a viewer.
            FrmReportViewer.Print_SPR_CONFIRM_DOUBLE(1, Resident_ID, PS_ID, "", "", 1)
        End If

    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbResidents.SelectedIndexChanged

        If cmbResidents.SelectedIndex > 0 Then
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
            ' Only a positive client id triggers a PS lookup; anything else leaves the PS list
            ' completely empty.
            Select Case CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))
                Case Is > 0
                    ' A result of 0 means rows were appended after '< все >', which is then
                    ' selected.
                    If Read_PS_By_Resident(cmbPS, Convert.ToInt32(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"))) = 0 Then
                        cmbPS.SelectedIndex = 0

                    Else
                        ' On 8 (no rows) or 16 (error) even the '< все >' entry is removed, so
                        ' btnPrint_Click treats the PS filter as 0.
                        cmbPS.Items.Clear()
                    End If
                Case Else
                    cmbPS.Items.Clear()
                    Exit Sub
            End Select
        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If
        ' The PS search button is enabled only when at least one real PS row follows '< все >'.
        If cmbPS.Items.Count > 1 Then btnFindPS.Enabled = True Else btnFindPS.Enabled = False
    End Sub

    ''' <summary>
    ''' Appends each row's trimmed N_PS to the combo and returns 0 on success, 8 when the procedure
    ''' returns no rows and 16 after showing an error; a non-positive id clears the combo and
    ''' returns the default 0.
    ''' </summary>
    Private Function Read_PS_By_Resident(ByRef CmbPS As ComboBox, ByVal RESIDENT_ID As Integer) As Integer
        If RESIDENT_ID > 0 Then
        Else
            CmbPS.Items.Clear()
            Exit Function
        End If

        Try
            ' The bank and client ids are concatenated into the PS_SELECT call text with @TYPE
            ' fixed at 1.
            Dim dataTableAdapter As New SqlClient.SqlDataAdapter( _
            "EXECUTE PS_SELECT  @BANK_ID     = " & gBANK_ID & ", " & _
                                 "@RESIDENT_ID = " & RESIDENT_ID & ", " & _
                                 "@TYPE        = 1", gConString)
            ' Cleared so Tables(0) holds only this client's rows, which btnPrint_Click indexes by
            ' combo position.
            DS_PS.Clear()
            dataTableAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            dataTableAdapter.Fill(DS_PS)
            If DS_PS.Tables(0).Rows.Count <= 0 Then Return 8

            For i As Integer = 0 To DS_PS.Tables(0).Rows.Count - 1
                CmbPS.Items.Add(DS_PS.Tables(0).Rows(i)("N_PS").ToString.Trim)
            Next i

            Return 0

        Catch errSQL As Exception
            MsgError("Ошибка чтения информации из таблицы  PS." & vbNewLine & errSQL.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Returns False, after a beep, message and focus move, only when the client combo text is
    ''' blank.
    ''' </summary>
    Private Function Check() As Boolean
        Check = True
        If Len(cmbResidents.Text.Trim) = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation, Me.Text)
            cmbResidents.Focus()
            Check = False
        End If
    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmSPR_CONFIRM_DOUBLE_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter key presses reaching the form are marked handled, so they are not processed
        ' further as characters.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbResidents.KeyDown
        ' Enter moves through the filters in order: client, then PS, then group, then the next
        ' control.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Enter on either output radio button returns focus to the client combo.
    ''' </summary>
    Private Sub RadioBtnPrintWindow_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles RadioBtnPrintWindow.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrintPrinter_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles RadioBtnPrintPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindResident.Click
        ' The client search passes extra arguments that the PS and group searches leave as False
        ' and empty.
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPS.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim ds As New DataSet
        Try
            Dim dataTableAdapter As New SqlClient.SqlDataAdapter( _
            "EXECUTE  SPR_CONFIRM_SELECT_DOUBLE" & vbTab & "@BANK_ID = 5 , @NSET = '000' , @RESIDENT_ID = 0 , @PS_ID =0 ", gConString)
            ds.Clear()
            dataTableAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            dataTableAdapter.Fill(ds)
            If ds.Tables(0).Rows.Count > 0 Then
                MsgBox(ds.Tables(0).Rows.Count.ToString)
            Else : MsgBox("нет записей")
            End If

        Catch errSQL As Exception
            MsgError("Ошибка чтения информации." & vbNewLine & errSQL.Message.ToString, "Ошибка")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Runs SPR_CONFIRM_SELECT_DOUBLE with fixed arguments and shows the start time before the fill
    ''' and again with the end time after it, so the fill duration can be read.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Dim ds As New DataSet
        Dim DOCUMENT_ID As Integer = 0
        Try
            gConString.Open()
            Dim com As New SqlCommand
            com.CommandType = CommandType.StoredProcedure
            com.CommandText = "SPR_CONFIRM_SELECT_DOUBLE"
            com.Connection = gConString
            com.CommandTimeout = 1800
            com.Parameters.Add(New SqlParameter("@BANK_ID", 5))
            com.Parameters.Add(New SqlParameter("@NSET", "000"))
            com.Parameters.Add(New SqlParameter("@RESIDENT_ID", DOCUMENT_ID))
            com.Parameters.Add(New SqlParameter("@PS_ID", DOCUMENT_ID))
            Dim da As New SqlDataAdapter(com)
            ' The start time is captured before the first message box, so the second box's
            ' interval also includes the time that box was open.
            Dim s As String = Now.ToString & "  "
            MsgBox(s)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds, "PRINT_DOC")
            MsgBox(s & Now.ToString & "  ")
        Catch ex As Exception
            MsgError("Ошибка: " & vbNewLine & ex.ToString, "SPR_CONFIRM_SELECT_DOUBLE")
        Finally
            gConString.Close()
        End Try
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    ''' <summary>
    ''' Rebuilds the client list for the selected group; GROUP_ID is -1 when '&lt; все &gt;' is
    ''' selected.
    ''' </summary>
    Private Sub FillResidents()
        Dim GROUP_ID As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then
            GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID")
        End If
        'Residents
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' On success the '< все >' client is preselected and searching is enabled; otherwise the
        ' list is emptied, which makes Check refuse printing.
        If Read_Residents(cmbResidents, DS_Residents, True, GROUP_ID) = 0 Then
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        Else : cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
        End If
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Moves to the next control in tab order, wrapping around and including nested
            ' controls.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnFindG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub
End Class
