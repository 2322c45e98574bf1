''' <summary>
''' Collects the filters for a report of entries made more than once (a group, a client, a PS and
''' four checkbox flags) and publishes them in Shared fields before asking FrmReportViewer to
''' produce the report. On load the group list is filled. Changing the group refills the clients
''' through FillResidents, and choosing a client refills the PS list through Read_PS_By_Resident.
''' Each combo starts with a "&lt; все &gt;" item, so combo index i matches dataset row i-1.
''' btnPrint_Click resets the IDs, validates with Check, then picks one of two report routines,
''' passing 0 for the window or 1 for the printer.
''' </summary>
Public Class FrmSPR_CONFIRM_DOUBLE_GTD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Table 0 of each dataset backs the matching combo, offset by one for the leading "&lt; все
    ''' &gt;" item; clearing one without the other breaks the index-1 lookups.
    ''' </summary>
    Dim DS_Residents As New DataSet
    Dim DS_PS As New DataSet
    Dim DS_Groups As New DataSet

    ''' <summary>
    ''' Both IDs are reset to 0 on each print, and at most one is then set: a specific client wins
    ''' over a group.
    ''' </summary>
    Public Shared SPR_CONFIRM_DOUBLE_GTD_GROUP_ID As Integer = 0
    Public Shared SPR_CONFIRM_DOUBLE_GTD_RESIDENT_ID As Integer = 0

    ''' <summary>
    ''' 0 means no PS filter; each flag is 1 when its checkbox is ticked and 0 otherwise, and all
    ''' are rewritten on each print.
    ''' </summary>
    Public Shared SPR_CONFIRM_DOUBLE_GTD_PS_ID As Integer = 0
    Public Shared SPR_CONFIRM_DOUBLE_GTD_FLAG_DIF_PS As Integer = 0
    Public Shared SPR_CONFIRM_DOUBLE_GTD_FLAG_KODD As Integer = 0
    Public Shared SPR_CONFIRM_DOUBLE_GTD_FLAG_SUMK As Integer = 0
    Public Shared SPR_CONFIRM_DOUBLE_GTD_FLAG_D_DOC As Integer = 0


    Private Sub FrmSPR_CONFIRM_DOUBLE_GTD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        ' The placeholder is added before Read_Groups so real groups start at index 1.
        cmbGroups.Items.Add("< все >")
        VK.Read_Groups(cmbGroups, DS_Groups)
        ' Items.Clear left the index at -1, so this assignment raises
        ' cmbGroups_SelectedIndexChanged, which fills the client list for all groups.
        cmbGroups.SelectedIndex = 0

        ' Until a client is chosen the PS list holds only the placeholder.
        cmbPS.Items.Clear()
        cmbPS.Items.Add("< все >")
        cmbPS.SelectedIndex = 0

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Without this reset a client or group picked on an earlier print would still filter the
        ' report.
        SPR_CONFIRM_DOUBLE_GTD_RESIDENT_ID = 0
        SPR_CONFIRM_DOUBLE_GTD_GROUP_ID = 0

        If Not Check() Then Exit Sub

        ' An empty client text cannot reach here because Check rejects it, so the outer test only
        ' guards the lookups below.
        If cmbResidents.Text.Trim.Length <> 0 Then
            If cmbResidents.Text <> "< все >" Then
                ' Example: with "< все >" at index 0, picking combo item 3 reads DS_Residents row
                ' 2.
                SPR_CONFIRM_DOUBLE_GTD_RESIDENT_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString.Trim)
            Else
                ' The group filter applies only when all clients are chosen; with group "< все >"
                ' both IDs stay 0.
                If cmbGroups.Text <> "< все >" Then
                    SPR_CONFIRM_DOUBLE_GTD_GROUP_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID").ToString.Trim)
                End If
            End If
        End If

        ' An empty PS combo (after a failed read) and the placeholder both give PS_ID 0.
        If Len(cmbPS.Text.Trim) <> 0 Then
            If cmbPS.Text = "< все >" Then
                SPR_CONFIRM_DOUBLE_GTD_PS_ID = 0
            Else
                ' DS_PS holds the rows of the last Read_PS_By_Resident call, in the same order as
                ' the combo items after the placeholder.
                SPR_CONFIRM_DOUBLE_GTD_PS_ID = CInt(DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID"))
            End If
        Else
            SPR_CONFIRM_DOUBLE_GTD_PS_ID = 0
        End If

        If ChkOnlyDifPS.Checked Then
            SPR_CONFIRM_DOUBLE_GTD_FLAG_DIF_PS = 1
        Else
            SPR_CONFIRM_DOUBLE_GTD_FLAG_DIF_PS = 0
        End If

        If ChkTheSameKODD.Checked Then
            SPR_CONFIRM_DOUBLE_GTD_FLAG_KODD = 1
        Else
            SPR_CONFIRM_DOUBLE_GTD_FLAG_KODD = 0
        End If

        If ChkTheSameSUMK.Checked Then
            SPR_CONFIRM_DOUBLE_GTD_FLAG_SUMK = 1
        Else
            SPR_CONFIRM_DOUBLE_GTD_FLAG_SUMK = 0
        End If

        If ChkTheSameD_DOC.Checked Then
            SPR_CONFIRM_DOUBLE_GTD_FLAG_D_DOC = 1
        Else
            SPR_CONFIRM_DOUBLE_GTD_FLAG_D_DOC = 0
        End If

        ' The four tests combine the output radio button with ChkOnlyDifPS, so at most one branch
        ' runs; if neither radio button is checked nothing is produced.
        If RadioBtnPrintWindow.Checked And Not ChkOnlyDifPS.Checked Then
            With New FrmReportViewer
                .Text = "Список ДТ, введённых более одного раза"
                .Show()
            End With
            FrmReportViewer.Print_SPR_CONFIRM_DOUBLE_GTD(0)
        End If
        If RadioBtnPrintWindow.Checked And ChkOnlyDifPS.Checked Then
            With New FrmReportViewer
                .Text = "Список ДТ, введённых более одного раза (разные УК)"
                .Show()
            End With
            FrmReportViewer.Print_SPR_CONFIRM_DOUBLE_GTD_DIF_PS(0)
        End If
        ' The printer paths open no viewer window and pass 1 instead of 0.
        If RadioBtnPrintPrinter.Checked And Not ChkOnlyDifPS.Checked Then
            FrmReportViewer.Print_SPR_CONFIRM_DOUBLE_GTD(1)
        End If
        If RadioBtnPrintPrinter.Checked And ChkOnlyDifPS.Checked Then
            FrmReportViewer.Print_SPR_CONFIRM_DOUBLE_GTD_DIF_PS(1)
        End If

    End Sub

    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim Err_Num As Integer

        ' Index 0 is "< все >", so only a specific client loads its own PS list.
        If cmbResidents.SelectedIndex > 0 Then
            ' filling cmbPS
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
            ' A client row with an ID of 0 or less empties the PS combo and exits before the
            ' search button state is updated.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then
                Err_Num = Read_PS_By_Resident(cmbPS, Convert.ToInt32(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")))
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If
            ' Read_PS_By_Resident returns 8 when no PS exist and 16 on an error; either empties
            ' the combo, which btnPrint_Click then reads as PS_ID 0.
            If Err_Num = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
            End If
        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If
        ' The search button is enabled only when there is at least one real PS beyond the
        ' placeholder.
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If


    End Sub

    Private Function Read_PS_By_Resident(ByRef CmbPS As ComboBox, ByVal RESIDENT_ID As Integer) As Integer
        'чтение PS уже в $ (для начала)
        ' @TYPE     TinyInt=1,  -- вывести на экран в выпадающий список только номера позиции (+ добавить "Все")
        ' @TYPE     TinyInt=2,  -- вывести на экран в выпадающий список только номера позиции
        ' @TYPE     TinyInt=3   -- выдать только массив строк (число=1000)

        If RESIDENT_ID > 0 Then
            Try

                Dim adpt As New SqlClient.SqlDataAdapter("EXECUTE PS_SELECT  @BANK_ID     = @P_BANK_ID, " & _
                                                                            "@RESIDENT_ID = @P_RESIDENT_ID, " & _
                                                                            "@TYPE        = 1", gConString)
                adpt.SelectCommand.Parameters.AddWithValue("@P_BANK_ID", gBANK_ID)
                adpt.SelectCommand.Parameters.AddWithValue("@P_RESIDENT_ID", RESIDENT_ID)
                ' Clearing first keeps rows from a previous client out of DS_PS, so combo
                ' positions still match row indexes.
                DS_PS.Clear()
                adpt.SelectCommand.CommandTimeout = gCommandTimeout
                adpt.Fill(DS_PS)

                If DS_PS.Tables(0).Rows.Count > 0 Then
                    For i As Integer = 0 To DS_PS.Tables(0).Rows.Count - 1
                        ' включить номер позиции в комбобокс
                        CmbPS.Items.Add(DS_PS.Tables(0).Rows(i)("N_PS").ToString.Trim)
                    Next i
                Else
                    ' позиции не найдены
                    Return 8
                End If
                Return 0
            Catch ex As Exception
                ' Assigning the function name rather than using Return lets the error message and
                ' the Finally block run before 16 is returned.
                Read_PS_By_Resident = 16
                MsgError("Ошибка чтения информации из таблицы " & " PS.   " & vbCrLf & ex.ToString, "Сообщение об ошибке")
            Finally
                gConString.Close()
            End Try
        Else
            'список пустой
            CmbPS.Items.Clear()
        End If
    End Function

    ''' <summary>
    ''' The only rule checked is a non-empty client text, which is empty after FillResidents fails
    ''' and clears the list.
    ''' </summary>
    Private Function Check() As Boolean
        'проверка корректности заполнения параметров запроса
        Check = True

        ' On failure focus returns to the client combo and btnPrint_Click exits before any Shared
        ' field other than the two IDs is changed.
        If Len(Trim(cmbResidents.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует Клиент банка.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            cmbResidents.Focus()
            Check = False
            Exit Function
        End If
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub FrmSPR_CONFIRM_DOUBLE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter presses reaching this handler are marked handled so they take no further default
        ' action; the KeyDown handlers below move focus instead.
        If e.KeyChar = vbCr Then
            ' клавиша Enter
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Enter moves through the controls in order: client, PS, then ChkOnlyDifPS, and on through the
    ''' next controls in tab order.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ChkOnlyDifPS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' From either output radio button Enter wraps back to the group combo, closing the Enter-key
    ''' loop.
    ''' </summary>
    Private Sub RadioBtnPrintWindow_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintWindow.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

    Private Sub RadioBtnPrintPrinter_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioBtnPrintPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        ELSANOR.REFRESH.FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub ChkOnlyDifPS_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkOnlyDifPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Focus goes to whichever output radio button is checked, so Enter lands on the current
    ''' choice.
    ''' </summary>
    Private Sub ChkTheSameD_DOC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkTheSameD_DOC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If RadioBtnPrintWindow.Checked Then
                RadioBtnPrintWindow.Focus()
            Else
                RadioBtnPrintPrinter.Focus()
            End If
        End If
    End Sub

    Private Sub ChkTheSameKODD_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkTheSameKODD.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkTheSameSUMK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkTheSameSUMK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    ''' <summary>
    ''' Groupid -1 asks Read_Residents for clients of all groups; otherwise the selected group's row
    ''' is used with the index-1 offset.
    ''' </summary>
    Private Sub FillResidents()
        Dim Groupid As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then
            Groupid = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID"))
        End If

        'filling Residents

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' On a 0 return the placeholder is selected, which raises
        ' cmbResidents_SelectedIndexChanged and resets the PS list; on failure the empty client
        ' combo makes Check block printing.
        If VK.Read_Residents(cmbResidents, DS_Residents, True, Groupid) = 0 Then
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        Else
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
        End If


    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        ELSANOR.REFRESH.FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub RadioBtnPrintWindow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioBtnPrintWindow.CheckedChanged

    End Sub
End Class
