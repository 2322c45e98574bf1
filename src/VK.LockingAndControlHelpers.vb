' Checks a contract's kind and locks or unlocks a bank client through stored procedures, and
' provides WinForms helpers that bring a control's tab page forward, select its text and clear the
' inputs in a container. The two database methods take their connection and timeout from Common.
' Both close Common.gConString in Finally, whether the call succeeds or fails. The first reports
' problems in message boxes, and the second returns them as text. The tab and reset helpers are
' recursive: one walks up through parents, the other down through child controls.
Imports System.Net.Mail
Imports BCCAS
Imports ClosedXML.Excel
Imports System.Windows.Forms


Partial Module VK
    ''' <summary>
    ''' Returns True only when VID_KONTR is "1", "2", "3", "4" or "9". A missing row, an empty kind
    ''' or an error also gives False, so a caller cannot tell these apart from another kind.
    ''' </summary>
    Public Function IsKontractByID(ByVal RESIDENT_ID As Integer, ByVal DOG_ID As Integer, ByVal DOG_NPP As Integer) As Boolean
        Dim DS As New DataSet

        Try
            Dim str As String
            '---------------------------------------------------------
            str = "EXECUTE DOGOVOR_SELECT_BY_NPP " _
                & " @BANK_ID     = " & Common.gBANK_ID & "," _
                & " @RESIDENT_ID = " & RESIDENT_ID.ToString & "," _
                & " @DOG_ID      = " & DOG_ID.ToString & "," _
                & " @DOG_NPP     = " & DOG_NPP.ToString
            '---------------------------------------------------------
            Dim da = New SqlClient.SqlDataAdapter(str, Common.gConString)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            da.Fill(DS)
            ' Only the first row of the first result set is used, and any further rows are
            ' ignored.
            If DS.Tables(0).Rows.Count <= 0 Then
                Common.MsgError("Информация о договоре не найдена.", "Сообщение об ошибке")
                Return False
            End If
            If Convert.IsDBNull(DS.Tables(0).Rows(0).Item("VID_KONTR")) Then
                Common.MsgError("Не указан вид контракта.", "Сообщение об ошибке")
                Return False
            End If
            ' Values are compared after trimming, so " 9" matches, while a kind of 5 falls to Else
            ' and returns False.
            If DS.Tables(0).Rows(0).Item("VID_KONTR").ToString.Trim = "1" Or
               DS.Tables(0).Rows(0).Item("VID_KONTR").ToString.Trim = "2" Or
               DS.Tables(0).Rows(0).Item("VID_KONTR").ToString.Trim = "3" Or
               DS.Tables(0).Rows(0).Item("VID_KONTR").ToString.Trim = "4" Or
               DS.Tables(0).Rows(0).Item("VID_KONTR").ToString.Trim = "9" Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            ' Any exception, including a missing table or column, is shown with its full details.
            Common.MsgError("Ошибка чтения информации из таблицы DOGOVOR." + vbNewLine + ex.ToString(), "Сообщение об ошибке")
            Return False
        Finally
            Common.gConString.Close()
        End Try
    End Function
    'возвращает код ошибки
    Public Function ResidentsLockUnlock(ByVal RESIDENT_ID As String, ByVal PrLock As Boolean) As String
        ' An empty result means success, and any other result is message text for the user. PrLock
        ' True sends '*' as @PR_CLOSE, and False sends NULL.
        Dim DS As New DataSet
        Dim SqlDataAdapter As SqlClient.SqlDataAdapter
        Dim RC As Integer
        Try

            ' Set first so that RC 0 leaves the result empty.
            ResidentsLockUnlock = ""
            SqlDataAdapter = New SqlClient.SqlDataAdapter("EXECUTE RESIDENTS_CLOSE_OPEN @BANK_ID    	= " + Common.gBANK_ID.ToString + "," +
                                            " @RESIDENT_ID    = @RESIDENT_ID," +
                                            " @UID		    = " & Current.User.UID.ToString + "," +
                                            " @PR_CLOSE       = " & IIf(PrLock, "'*'", "NULL") & ", " &
                                            " @RC                    = 0", Common.gConString)
            SqlDataAdapter.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            DS.Clear()
            SqlDataAdapter.SelectCommand.CommandTimeout = Common.gCommandTimeout
            SqlDataAdapter.Fill(DS)
            ' The procedure must return an RC column in its first row. Without it, the lookup
            ' throws and the Catch message is returned instead.
            RC = DS.Tables(0).Rows(0).Item("RC")


            ' For example, RC 15 gives the "not found" message, and RC 7 gives "Необработанный код
            ' возврата : 7".
            Select Case RC
                Case 10
                    ResidentsLockUnlock = "Ошибка при закрытии/открытии документа для редактирования."
                Case 15
                    ResidentsLockUnlock = "Клиент Банка не найден. Обновите списочную форму."
                Case 0
                Case Else
                    ResidentsLockUnlock = "Необработанный код возврата : " + RC.ToString
            End Select
        Catch ex As Exception
            ResidentsLockUnlock = "Ошибка при закрытии/открытии информации для редактирования." + vbNewLine + ex.ToString()
        Finally
            Common.gConString.Close()
        End Try
    End Function


    ''' <summary>
    ''' Climbs through Parent until it reaches the first TabPage. That page is selected only if
    ''' tabControl owns it, so a page of another tab control ends the search without a change.
    ''' </summary>
    Sub SelectTabByControl(tabControl As TabControl, ctrl As Control)
        If ctrl Is Nothing Then Exit Sub
        If TypeOf (ctrl) Is TabPage Then
            If tabControl.TabPages.Contains(ctrl) Then
                tabControl.SelectedTab = ctrl
                ' Processes pending messages so that the page switch takes effect before the
                ' caller continues, for example to focus a control on it.
                Application.DoEvents()
            End If
        Else
            If ctrl.Parent IsNot Nothing Then
                SelectTabByControl(tabControl, ctrl.Parent)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Выделение текста в контроле: TextBox, MaskedTextBox, ComboBox
    ''' </summary>
    ''' <param name="c"></param>
    Sub SelectTextInControl(ByRef c As Control)
        If c Is Nothing Then Exit Sub

        ' Focus is set before the type check, so an unsupported control is already focused when
        ' the exception is thrown.
        c.Focus()

        Select Case True
            Case TypeOf (c) Is TextBox
                DirectCast(c, TextBox).SelectAll()
            Case TypeOf (c) Is MaskedTextBox
                DirectCast(c, MaskedTextBox).SelectAll()
            Case TypeOf (c) Is ComboBox
                DirectCast(c, ComboBox).SelectAll()
            Case Else
                Throw New NotImplementedException("Метод VK.SelectControl (ByRef c As Control) не поддерживает данный элемент управления.")
        End Select
    End Sub
    ''' <summary>
    ''' Удаление данных из указанного контейнера, например Panel
    ''' </summary>
    ''' <param name="element"></param>
    Sub ResetControls(element As Control)
        ' Clears text, combo selection and check state, then descends into any child that has its
        ' own controls, so nested panels are cleared too.
        For Each c As Control In element.Controls
            If TypeOf (c) Is TextBox Then DirectCast(c, TextBox).Text = ""
            If TypeOf (c) Is MaskedTextBox Then DirectCast(c, MaskedTextBox).Text = ""
            ' SelectedIndex -1 removes the combo's selected item as well as its text.
            If TypeOf (c) Is ComboBox Then DirectCast(c, ComboBox).Text = "" : DirectCast(c, ComboBox).SelectedIndex = -1
            If TypeOf (c) Is CheckBox Then DirectCast(c, CheckBox).Checked = False

            If c.Controls.Count > 0 Then
                ResetControls(c)
            End If
        Next
    End Sub
End Module
