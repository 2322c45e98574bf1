' Runs the form's startup and its event handlers. AddHandlerKeyDown walks the control tree and
' attaches Control_KeyDown, which turns Enter into focus movement. cbR1234 decides which group of
' tab pages is attached to tabs, and it remembers the last selected page for each index in the
' shared currentTabs dictionary. Two gvIN_PART handlers copy grid values into detail boxes, and
' typing in cbD107 looks up a name for txtD106.
Imports BCCAS.Data
''' <summary>
''' Кредитные Договора
''' </summary>


Partial Public Class FrmXmlDoc_PsCredit
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Recurses into every child container. It skips controls without TabStop, buttons, tab
    ''' controls and DropDownList combo boxes, so Enter keeps its normal behaviour there.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        Dim c As Control
        For Each c In parent.Controls
            If c.TabStop And Not TypeOf c Is Button And Not TypeOf c Is TabControl Then
                If TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList Then
                Else
                    AddHandler c.KeyDown, AddressOf Control_KeyDown
                End If
            End If
            If c.Controls.Count > 0 Then
                'рекурсия
                AddHandlerKeyDown(c)

            End If
        Next
    End Sub

    ''' <summary>
    ''' Enter is marked handled so the control does not process it itself. The listed senders jump
    ''' to fixed targets; any other sender moves forward to the next tab-stop control, searching
    ''' nested containers and wrapping at the end.
    ''' </summary>
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If TypeOf sender Is Button Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If sender.Equals(tbPasport_3) Then tbBank.Focus() : Exit Sub
            If sender.Equals(tbKpp) Then tbResident.Focus() : Exit Sub
            If sender.Equals(cbD112) Then tbD104.Focus() : Exit Sub

            If sender.Equals(tbPasport0) Then tbPasport0.Focus() : Exit Sub
            If sender.Equals(tbD131) Then tbD127.Focus() : Exit Sub
            If sender.Equals(tbD133) Then tbD132.Focus() : Exit Sub
            If sender.Equals(tbGR12) Then tbGR11.Focus() : Exit Sub
            If sender.Equals(tbSum) Then tbInvest.Focus() : Exit Sub
            ' Enter makes focus alternate between the two date boxes instead of leaving them.
            If sender.Equals(tbKBDate1) Then tbKBDate2.Focus() : Exit Sub
            If sender.Equals(tbKBDate2) Then tbKBDate1.Focus() : Exit Sub

            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub FrmXML_VBK_CREDIT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When this changes the index, cbR1234_SelectedIndexChanged runs and attaches the tab
        ' pages for index 1.
        cbR1234.SelectedIndex = 1
        Me.tbBank.Select()
        ' Places the caret after any existing text.
        Me.tbBank.Select(Me.tbBank.Text.Length, 1)

    End Sub


    Private Sub bCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Values always come from row 0, not the current row. With no current row, the group is
    ''' disabled and a placeholder is shown.
    ''' </summary>
    Private Sub gvInParts_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvIN_PART.CellValueChanged
        If gvIN_PART.CurrentRow Is Nothing Then
            gbMainInPart.Enabled = False

            Me.txtD101.Text = "[не указан]"
            Me.txtD102.Text = ""
            Me.txtD103.Text = ""
        Else
            gbMainInPart.Enabled = True
            Me.txtD101.Text = gvIN_PART("D101", 0).Value.ToString
            Me.txtD102.Text = gvIN_PART("D102", 0).Value.ToString
            Me.txtD103.Text = gvIN_PART("D103", 0).Value.ToString
        End If
    End Sub

    Private Sub gvIN_PART_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvIN_PART.CurrentCellChanged
        If gvIN_PART.CurrentRow Is Nothing Then
            gbMainInPart.Enabled = False

            Me.txtD101.Text = "[не указан]"
            Me.txtD102.Text = ""
            Me.txtD103.Text = ""
        Else
            gbMainInPart.Enabled = True
            Me.txtD101.Text = gvIN_PART("D101", 0).Value.ToString
            Me.txtD102.Text = gvIN_PART("D102", 0).Value.ToString
            Me.txtD103.Text = gvIN_PART("D103", 0).Value.ToString
        End If

    End Sub

    ''' <summary>
    ''' Tag holds the previously applied index, and Nothing marks the first call. For example, if
    ''' index 1 is shown with tabDogovor selected and the user picks 2, then currentTabs(1) becomes
    ''' tabDogovor and only tabOplata is shown. Picking 1 again re-adds all twelve pages and
    ''' reselects tabDogovor.
    ''' </summary>
    Private Sub cbR1234_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbR1234.SelectedIndexChanged
        Dim cb As ComboBox = sender

        If cb.Tag Is Nothing Then
            'инициация из конструктора
        Else
            'тэги одинаковые - ничего не делаем
            If cb.Tag = cb.SelectedIndex Then Exit Sub

            '1. запоминаем текущий таб 
            If currentTabs.ContainsKey(cb.Tag) Then
                currentTabs.Item(cb.Tag) = tabs.SelectedTab
            Else
                currentTabs.Add(cb.Tag, tabs.SelectedTab)
            End If

            cb.Tag = cb.SelectedIndex
        End If

        '2. прячем все таб
        tabs.SuspendLayout()
        ' Clearing only detaches the pages; the tab page fields remain available to be added again
        ' below.
        tabs.TabPages.Clear()
        Select Case cb.SelectedIndex
            Case 0
                tabs.TabPages.Add(tabPS_7)
            Case 1
                tabs.TabPages.AddRange(New TabPage() {tabResident, tabInPart, tabDogovor, tabTransh, tabPsPerevod, tabPsMod, tabPasport0, tab71_72, tab73, tab81_82, tab83_84, tab85})
            Case 2
                tabs.TabPages.Add(tabOplata)
            Case 3
                tabs.TabPages.Add(tabSprConfirm)
            Case 4
                tabs.TabPages.Add(tabR_IV)
        End Select

        '3а показываем таб выбранный последним
        If cb.Tag Is Nothing Then
            ' The first call only records the index, since no page has been remembered yet.
            cb.Tag = cb.SelectedIndex
        Else
            If currentTabs.ContainsKey(cb.SelectedIndex) Then
                tabs.SelectedTab = currentTabs.Item(cb.SelectedIndex)
            End If
        End If
        tabs.ResumeLayout(False)

    End Sub

    Private Sub cbD107_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbD107.TextChanged
        ' Responds only while the box has focus, so text set from code does not overwrite txtD106.
        If Me.cbD107.Focused = False Then Exit Sub
        Dim bName As String = ""
        ' A zero result means the lookup succeeded and bName holds the name; any other result
        ' clears the field.
        If VALW_GetName(Me.cbD107.Text.Trim, bName) = 0 Then
            Me.txtD106.Text = bName
        Else
            Me.txtD106.Text = ""
        End If
    End Sub
End Class
