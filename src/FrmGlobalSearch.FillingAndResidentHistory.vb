' Supports the global search form: it loads the group and currency lookup lists, keeps a history
' of searched client names, and sets up each search tab. It colours the rows of the result grids
' and adjusts the shared button for the active tab. The group list and the client-name history are
' read before SetCurrentDocument or AddResidentHistory use them. The history is kept in the items
' of cmbNAMER between startup and shutdown, and is read from and written back to the ini file
' under numbered keys.
Imports BCCAS
Imports BCCAS.Data
Imports BCCAS.Security
Partial Public Class FrmGlobalSearch
    Inherits System.Windows.Forms.Form

    Private Sub FillGroups()
        ' The stored procedure is filtered by the current bank, user UID and user NSet, so each
        ' user sees only the groups returned for that combination.
        Dim cmd = Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUP_SELECT", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@UID", Current.User.UID)
            .AddWithValue("@NSET", Current.User.NSet)
        End With
        Dim ei = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If ei.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка чтения списка групп Клиентов Банка.", ei.Error, Me.Text)
        Else
            ' A copy is changed so the query result stays as returned. The extra "all" row with
            ' GROUP_ID -1 matches the default _group_id of SetCurrentDocument.
            Dim dt As DataTable = ei.DT.Copy
            Dim dr As DataRow = dt.NewRow
            dr("GROUP_ID") = -1
            dr("GROUP_NAME") = "< все >"
            dt.Rows.InsertAt(dr, 0)
            cmbGroups.DisplayMember = "GROUP_NAME"
            cmbGroups.ValueMember = "GROUP_ID"
            cmbGroups.DataSource = dt
        End If
    End Sub

    Private Sub FillVALW()
        Dim ei = BCCAS.Security.Sql.ExecuteQuery(Current.Sql.NewSqlCommand("dbo.VALW_SELECT", CommandType.StoredProcedure))
        If ei.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка чтения списка кодов валют.", ei.Error, Me.Text)
        Else
            ' Every combo except the first gets its own copy of the table. Controls bound to the
            ' same DataTable share one position in WinForms, so sharing would make choosing a
            ' currency in one combo move all the others.
            cmbKVALK.DataSource = ei.DT
            cmbNAMEV.DataSource = ei.DT.Copy
            cmbPS_KVALK.DataSource = ei.DT.Copy
            cmbPS_NAMEV.DataSource = ei.DT.Copy
            cmbPD_VAL.DataSource = ei.DT.Copy
            cmbPD_NAMEV.DataSource = ei.DT.Copy
            cmbOPL_VAL.DataSource = ei.DT.Copy
            cmbOPL_NAMEV.DataSource = ei.DT.Copy
        End If
    End Sub

    Private Sub FillResidentHistory()
        cmbNAMER.Items.Clear()
        Dim s As String = ""
        ' Keys NameResidentForFind1 to NameResidentForFind10 are read in order. The first empty
        ' value ends the list, so a blank at key 3 hides keys 4 to 10.
        For i As Integer = 1 To 10
            s = Current.Inifile.Read("NameResidentForFind" + i.ToString, "")
            If s.Length <= 0 Then Exit For
            cmbNAMER.Items.Add(s)
        Next
    End Sub

    Private Sub SaveResidentHistory()
        ' Item i is written to key i+1, the same numbering FillResidentHistory reads, so the order
        ' of the list is kept across sessions.
        For i As Integer = 0 To cmbNAMER.Items.Count - 1
            Current.Inifile.Write("NameResidentForFind" + CStr(i + 1), cmbNAMER.Items(i).ToString)
        Next
    End Sub

    Private Sub AddResidentHistory(ByVal sNamer As String)
        ' The new name is compared only with the most recent entry. An empty list compares against
        ' "", so an empty name is never added to an empty list. A name found further down is added
        ' again at the top.
        If sNamer = If(cmbNAMER.Items.Count > 0, cmbNAMER.Items(0).ToString, "") Then
            'то же самое, ничего не добавляем
            Exit Sub
        End If

        ' The list is capped at ten. For example, with items A to J, adding X rebuilds the list as
        ' X, A to I, and J is dropped.
        If cmbNAMER.Items.Count >= 10 Then
            'обскакать все итемы
            Dim lst As New List(Of String)
            lst.Add(sNamer)
            For i As Integer = 0 To 8
                lst.Add(cmbNAMER.Items(i).ToString)
            Next

            cmbNAMER.Items.Clear()
            cmbNAMER.Items.AddRange(lst.ToArray)
        Else
            cmbNAMER.Items.Insert(0, sNamer)
        End If
    End Sub

    Private Sub ChangeAcceptButtonAndFocus()
        ' The tab name decides which find button Enter triggers and which field gets the focus.
        ' The resident tab and any other tab fall through to the client search.
        Dim t As String = tabGlobalSearch.SelectedTab.Name
        If t = tabDogovor.Name Then
            Me.AcceptButton = btnFindDogovor
            tbN_KONTR.Select()
        ElseIf t = tabUK.Name Then
            Me.AcceptButton = btnFindPS
            tbN_PS.Select()
        ElseIf t = tabPD.Name Then
            Me.AcceptButton = btnFindPD
            tbN_GTD.Select()
        ElseIf t = tabOplata.Name Then
            Me.AcceptButton = btnFindOplata
            tbD_REFER.Select()
        Else
            Me.AcceptButton = btnFindResident
            cmbNAMER.Select()
        End If
    End Sub

    Public Sub SetCurrentDocument(ByVal DocumentType As MDI.MDIForm, Optional ByVal _group_id As Integer = -1, Optional ByVal _resident_id As Integer = 0)
        ' The client list is reloaded only when it has never been bound or the requested group
        ' differs from the selected one. A null selection counts as -1, the "all" row.
        If cmbResidents.DataSource Is Nothing Or If(cmbGroups.SelectedValue, -1) <> _group_id Then
            cmbGroups.SelectedValue = _group_id
            VK.Read_Residents_2(cmbResidents, cmbGroups.SelectedValue, True, False)
        End If

        ' The client is selected after any reload, so the new list already holds the row being
        ' chosen.
        cmbResidents.SelectedValue = _resident_id

        Select Case DocumentType
            Case MDI.MDIForm.Dogovor
                If tabGlobalSearch.SelectedTab IsNot tabDogovor Then tabGlobalSearch.SelectedTab = tabDogovor
            Case MDI.MDIForm.UK
                If tabGlobalSearch.SelectedTab IsNot tabUK Then tabGlobalSearch.SelectedTab = tabUK
            ' PD and SPD documents both open the tab for supporting documents.
            Case MDI.MDIForm.PD, MDI.MDIForm.SPD
                If tabGlobalSearch.SelectedTab IsNot tabPD Then tabGlobalSearch.SelectedTab = tabPD
            Case MDI.MDIForm.Oplata
                If tabGlobalSearch.SelectedTab IsNot tabOplata Then tabGlobalSearch.SelectedTab = tabOplata
            Case Else
                If tabGlobalSearch.SelectedTab IsNot tabResident Then tabGlobalSearch.SelectedTab = tabResident
        End Select

        ' Runs last, after the tab switch, so Enter and the focus follow the tab that was just
        ' selected.
        ChangeAcceptButtonAndFocus()
    End Sub

    Private Sub SetGridColorLegend()
        Dim dic As Dictionary(Of Color, String)

        dic = New Dictionary(Of Color, String)
        dic.Add(Color.Black, "Стоящие на учете УК")
        dic.Add(Color.Purple, "Стоящие на учете УК с истекшей датой окончания исполнения обязательств")
        dic.Add(Color.Green, "Снятые с учета УК и закрытые ПС")
        dic.Add(Color.Red, "Контракты (Договоры) находятся под особым контролем")
        dic.Add(Color.Gray, "УК (ПС) не используются")
        dic.Add(Color.Blue, "УК загруженные и неавторизованные")
        GridUK.Legend = dic

        ' The checks run in order and the first match wins. A row that is loaded but not
        ' authorised shows blue even if it is also closed or past its end date. Purple applies
        ' when PS_D_END is on or before Current.Date.
        GridUK.GetRowColor = Function(index As Integer) As Color
                                 If Not IsDBNull(GridUK("PS_D_LOAD", index).Value) And IsDBNull(GridUK("PS_D_AUTHORISE", index).Value) Then
                                     Return Color.Blue
                                 ElseIf Not IsDBNull(GridUK("PRIZ_NOT_USE", index).Value) Then
                                     Return Color.Gray
                                 ElseIf Not IsDBNull(GridUK("PS_D_CLOSE", index).Value) Then
                                     Return Color.Green
                                 ElseIf Not IsDBNull(GridUK("PS_D_END", index).Value) AndAlso CDate(GridUK("PS_D_END", index).Value) <= Current.Date Then
                                     Return Color.Purple
                                 ElseIf Not IsDBNull(GridUK("PS_CHECK_321P", index).Value) Then
                                     Return Color.Red
                                 End If
                                 Return Color.Black
                             End Function

        dic = New Dictionary(Of Color, String)
        dic.Add(Color.Black, "Платежи по УК ( ПС )")
        dic.Add(Color.Green, "Платежи по контрактам (договорам)")
        dic.Add(Color.Red, "Платежи без идентификации")
        dic.Add(Color.Blue, "Платежи загруженные и неавторизованные")
        GridOplata.Legend = dic

        ' A payment with no PS number is red when it also has no contract number and green
        ' otherwise. Rows that have a PS number and are authorised stay black.
        GridOplata.GetRowColor = Function(index As Integer) As Color
                                     If Not IsDBNull(GridOplata("OPL_D_LOAD", index).Value) And IsDBNull(GridOplata("OPL_D_AUTHORISE", index).Value) Then
                                         Return Color.Blue
                                     ElseIf IsDBNull(GridOplata("OPL_N_PS", index).Value) Then
                                         If IsDBNull(GridOplata("OPL_N_KONTR", index).Value) Then
                                             Return Color.Red
                                         End If
                                         Return Color.Green
                                     End If
                                     Return Color.Black
                                 End Function

        dic = New Dictionary(Of Color, String)
        dic.Add(Color.Black, "Подтверждающие документы по УК ( ПС )")
        dic.Add(Color.Green, "Подтверждающие документы по контрактам (договорам)")
        dic.Add(Color.Blue, "Подтверждающие документы загруженные и неавторизованные")
        GridPD.Legend = dic

        ' Apart from the blue case for loaded but unauthorised rows, only a missing PD_N_PS
        ' changes the colour, to green.
        GridPD.GetRowColor = Function(index As Integer) As Color
                                 If Not IsDBNull(GridPD("PD_D_LOAD", index).Value) And IsDBNull(GridPD("PD_D_AUTHORISE", index).Value) Then
                                     Return Color.Blue
                                 ElseIf IsDBNull(GridPD("PD_N_PS", index).Value) Then
                                     Return Color.Green
                                 End If
                                 Return Color.Black
                             End Function

        dic = New Dictionary(Of Color, String)
        dic.Add(Color.Black, "Контракты (Договоры) и доп. соглашения, ссылающиеся на УК")
        dic.Add(Color.Green, "Контракты (Договоры) и доп. соглашения, не ссылающиеся на УК")
        dic.Add(Color.Blue, "Контракты (Договоры) и доп. соглашения загруженные и неавторизованные")
        GridDogovor.Legend = dic

        ' Here the default colour is green. Black needs a non-null N_PS, the reverse of the
        ' payment and document grids.
        GridDogovor.GetRowColor = Function(index As Integer) As Color
                                      If Not IsDBNull(GridDogovor("D_LOAD", index).Value) And IsDBNull(GridDogovor("DOGOVOR_D_AUTHORISE", index).Value) Then
                                          Return Color.Blue
                                      ElseIf Not IsDBNull(GridDogovor("N_PS", index).Value) Then
                                          Return Color.Black
                                      End If
                                      Return Color.Green
                                  End Function
    End Sub

    Private Sub SelectDate(ByRef tbDate As TextBox)
        tbDate.Text = tbDate.Text.Trim

        ' The trimmed current text is passed to the month dialog as its starting value.
        Dim frm As New FrmMonth(tbDate.Text, False)
        frm.ShowDialog()

        ' A blank result from the dialog keeps the previous text, so cancelling does not clear the
        ' field.
        tbDate.Text = If(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDate.Text)
        ' A form shown with ShowDialog is hidden, not disposed, when it closes, so it is disposed
        ' here after sDate has been read.
        frm.Dispose()
    End Sub

    Private Sub ChangeLinkLocation(ByVal link As LinkLabel, ByVal button As Button)
        ' The link is placed 6 pixels to the right of the button's right edge and keeps its own
        ' vertical position.
        link.Location = New Point(button.Location.X + button.Size.Width + 6, link.Location.Y)
    End Sub

    Private Sub ClearFields()
        ' Only the active tab is cleared. Each grid gets a new empty DataTable rather than being
        ' set to Nothing.
        Select Case tabGlobalSearch.SelectedTab.Name
            Case tabResident.Name
                Call VK.ResetControls(tabResident)
                GridResidents.UpdateDataSource(New DataTable)
            Case tabDogovor.Name
                Call VK.ResetControls(tabDogovor)
                GridDogovor.UpdateDataSource(New DataTable)
            Case tabUK.Name
                Call VK.ResetControls(tabUK)
                GridUK.UpdateDataSource(New DataTable)
            Case tabPD.Name
                Call VK.ResetControls(tabPD)
                GridPD.UpdateDataSource(New DataTable)
            Case tabOplata.Name
                Call VK.ResetControls(tabOplata)
                GridOplata.UpdateDataSource(New DataTable)
        End Select
    End Sub

    Private Sub TunerButtonShowDocument()
        ' The button starts hidden with the generic caption on every call, so no caption or
        ' visibility is left over from the tab shown before.
        btnShowDoc.Visible = False
        btnShowDoc.Text = "Перейти к документу"
        Select Case tabGlobalSearch.SelectedTab.Name
            Case tabResident.Name
                ' On the client tab the button selects a client rather than opening a document.
                ' Like the others, it is shown only when the grid has rows.
                btnShowDoc.Text = "Выбрать Клиента"
                If GridResidents.RowCount > 0 Then btnShowDoc.Visible = True
            Case tabDogovor.Name
                If GridDogovor.RowCount > 0 Then btnShowDoc.Visible = True
            Case tabUK.Name
                If GridUK.RowCount > 0 Then btnShowDoc.Visible = True
            Case tabPD.Name
                If GridPD.RowCount > 0 Then btnShowDoc.Visible = True
            Case tabOplata.Name
                If GridOplata.RowCount > 0 Then btnShowDoc.Visible = True
        End Select
    End Sub
End Class
