' Dialog that adds or edits one non-resident entry in a caller-supplied grid. It collects a name,
' a three-digit country code, a country name and an optional affiliation mark. The constructor
' loads the code list, sets the captions and, when editing, copies the grid's current row into the
' fields. On save, Check validates the input and the values then go to the grid, either as a new
' row with the next ID or as changes to the current row. Typing or picking a code fills in the
' country name from a lookup.
Imports BCCAS.Data
Public Class FrmXmlDoc_InPart
    ''' <summary>
    ''' Receives rows through AddRow and EditRow; in edit mode its CurrentRow supplies the starting
    ''' values.
    ''' </summary>
    Private _gvIN_PART As GridView
    Private _userOperation As Action
    ''' <summary>
    ''' When hidePRIZ_AFFILIATED is True, the checkbox and its label are hidden, and the save leaves
    ''' the PRIZ_AFFILIATED key out of the values entirely.
    ''' </summary>
    Public Sub New(operation As Action, ByRef gvIN_PART As DataGridView, Optional hidePRIZ_AFFILIATED As Boolean = False)
        ' Этот вызов является обязательным.
        InitializeComponent()

        I138_XML.SetLeaveEventOnTextBoxControls(CType(Me, Control))
        _gvIN_PART = CType(gvIN_PART, GridView)
        _userOperation = operation
        ' The combo is filled first so that assigning its Text below and the list lookup in Check
        ' both work.
        VK.KODSRead(cmbD103)

        Select Case operation
            Case Action.Insert
                Text = "Добавление сведений о нерезиденте"
                bSave.Text = "Добавить"
                tbD101.Text = ""
                tbD102.Text = ""
                cmbD103.Text = ""
                txtPRIZ_AFFILIATED.Visible = Not hidePRIZ_AFFILIATED
                cbPRIZ_AFFILIATED.Visible = Not hidePRIZ_AFFILIATED
            Case Action.Edit
                Text = "Изменение реквизитов нерезидента"
                bSave.Text = "Сохранить"
                ' Edit mode needs a current row that has D101, D102, D103 and, unless hidden,
                ' PRIZ_AFFILIATED cells.
                With _gvIN_PART.CurrentRow
                    tbD101.Text = .Cells("D101").Value.ToString
                    tbD102.Text = .Cells("D102").Value.ToString
                    cmbD103.Text = .Cells("D103").Value.ToString

                    If Not hidePRIZ_AFFILIATED Then
                        ' Only "*" checks the box; any other value leaves it unchecked.
                        cbPRIZ_AFFILIATED.Checked = .Cells("PRIZ_AFFILIATED").Value.ToString = "*"
                    End If
                End With
                txtPRIZ_AFFILIATED.Visible = Not hidePRIZ_AFFILIATED
                cbPRIZ_AFFILIATED.Visible = Not hidePRIZ_AFFILIATED

        End Select

        tbD101.Select()
        ' Puts the caret after any existing text in the name field.
        tbD101.Select(tbD101.Text.Length, 1)

        AddHandlerKeyDown(Me)
    End Sub
    ''' <summary>
    ''' Recurses into containers so nested inputs also get Enter handling; buttons are skipped so
    ''' Enter still presses them.
    ''' </summary>
    Private Sub AddHandlerKeyDown(parent As Control)
        For Each ctl As Control In parent.Controls
            If ctl.TabStop And Not TypeOf ctl Is Button Then
                AddHandler ctl.KeyDown, AddressOf Control_KeyDown
            End If
            If ctl.Controls.Count > 0 Then AddHandlerKeyDown(ctl)
        Next
    End Sub
    Public Sub Control_KeyDown(sender As Object, e As KeyEventArgs)
        If TypeOf sender IsNot Button AndAlso e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter in the country name field returns focus to the name field instead of moving to
            ' the next tab stop.
            If sender.Equals(tbD102) Then
                tbD101.Focus()
            Else
                SelectNextControl(CType(sender, Control), True, True, True, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Each failing rule records its control and throws; the catch shows the message, selects that
    ''' control and returns False, so only the first failure is reported.
    ''' </summary>
    Private Function Check() As Boolean

        Dim invalidControl As Control = Nothing
        Try
            Dim tmp As String
            tmp = tbD101.Text.Trim
            If tmp = "" Then
                invalidControl = tbD101
                Throw New Exception("Отсутствует наименование нерезидента.")
            ElseIf tmp.Length > 300 Then
                invalidControl = tbD101
                Throw New Exception("Наименование нерезидента превышает допустимую длину (300 символов).")
            End If

            tmp = cmbD103.Text.Trim
            If tmp = "" Then
                invalidControl = cmbD103
                Throw New Exception("Отсутствует код страны места нахождения (места жительства) нерезидента.")
            ElseIf Not System.Text.RegularExpressions.Regex.IsMatch(tmp, "^[0-9]{3}$") Then
                invalidControl = cmbD103
                Throw New Exception("Некорректное значение кода страны места нахождения (места жительства) нерезидента.")
            ElseIf cmbD103.Items.IndexOf(tmp) = -1 Then
                invalidControl = cmbD103
                Throw New Exception("Код страны места нахождения (места жительства) нерезидента отсутствует в справочнике.")
            End If


            Dim strD102 As String = tbD102.Text.Trim

            ' Codes 997, 998 and 999 require an empty country name, and every other code requires
            ' one, e.g. code 999 with "X" typed is rejected.
            If strD102 = "" And tmp <> "997" And tmp <> "998" And tmp <> "999" Then

                invalidControl = tbD102
                Throw New Exception("Отсутствует наименование страны места нахождения (места жительства) нерезидента.")
            ElseIf strD102 <> "" And (tmp = "997" Or tmp = "998" Or tmp = "999") Then
                invalidControl = tbD102
                Throw New Exception("Наименование страны места нахождения (места жительства) нерезидента не заполняется в случаях указания кодов страны нерезидента 997, 998 или 999.")
            End If
        Catch es As Exception
            If Not String.IsNullOrEmpty(es.Message) Then BCCAS.Message.Warning(es.Message, Text)
            SelectTextInControl(invalidControl)
            Return False
        End Try
        Return True
    End Function
    Private Sub bSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bSave.Click
        Const KEY_D101 As String = "D101"
        Const KEY_D102 As String = "D102"
        Const KEY_D103 As String = "D103"
        If Check() Then
            Dim uParams As New Dictionary(Of String, Object)
            With uParams
                .Add(KEY_D101, tbD101.Text.Trim)
                .Add(KEY_D102, tbD102.Text.Trim)
                .Add(KEY_D103, cmbD103.Text.Trim)
                ' An unchecked box is stored as DBNull rather than an empty string.
                If cbPRIZ_AFFILIATED.Visible Then .Add("PRIZ_AFFILIATED", If(cbPRIZ_AFFILIATED.Checked, "*", DBNull.Value))

            End With

            If _userOperation = Action.Insert Then
                Dim maxID As Integer = 1
                If _gvIN_PART.RowCount > 0 Then
                    ' The new ID is the largest existing ID plus one, parsed from cell text: IDs
                    ' 1, 4, 2 give 5, and an empty grid gives 1.
                    maxID = CInt(_gvIN_PART.Rows.Cast(Of DataGridViewRow).Max(Function(r) Integer.Parse(CStr(r.Cells("XML_VBK_IN_PART_ID").Value))) + 1)
                End If
                uParams.Add("XML_VBK_IN_PART_ID", maxID)
                _gvIN_PART.AddRow(uParams)
            Else
                _gvIN_PART.EditRow(_gvIN_PART.CurrentRow.Index, uParams)
            End If

            Me.Close()
        End If
    End Sub


    Private Sub cbD103_TextChanged(sender As Object, e As EventArgs) Handles cmbD103.TextChanged
        ' The Focused guard stops the constructor's Text assignment from overwriting the country
        ' name loaded from the row.
        If cmbD103.Focused Then
            Dim tmp = cmbD103.Text.Trim
            If tmp = "997" Or tmp = "998" Or tmp = "999" Then
                tbD102.Text = ""
            Else
                If ReadCountryNames_By_KOD(tmp).Count > 0 Then
                    ' Takes the first name that the lookup returns for the code.
                    tbD102.Text = ReadCountryNames_By_KOD(tmp).Item(0)
                Else
                    tbD102.Text = ""
                End If
            End If
        End If
    End Sub
    Private Sub cbD103_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbD103.SelectionChangeCommitted
        ' Reuses the text logic when a code is picked from the list, so the Focused guard applies
        ' here too.
        cbD103_TextChanged(cmbD103, EventArgs.Empty)
    End Sub

    Private Sub bCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub
End Class
