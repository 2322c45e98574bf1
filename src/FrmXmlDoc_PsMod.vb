' A dialog for adding or editing one row of a modifications grid passed in by the caller, with
' fields for a sequence number, change date, document number, document date and a flag list. The
' constructor picks a column-name set from the grid's columns and fills the fields with the next
' free sequence number or the current row's values. Check validates the fields in a fixed order.
' bSave_Click then writes a dictionary keyed by those column names back to the grid through AddRow
' or EditRow.
Imports BCCAS
Imports BCCAS.Data
Imports Constants = ELSANOR.constant
Public Class FrmXmlDoc_PsMod
    Private ReadOnly _gvMOD As GridView
    Private ReadOnly _userOperation As Action

    ''' <summary>
    ''' The grid holds one of two column-name sets, chosen by whether a D115 column exists. Every
    ''' caller indexes the result by position, so the order (number, date, document number, document
    ''' date, TIP) must stay the same in both lists.
    ''' </summary>
    Private ReadOnly Property ModColumns As List(Of String)
        Get
            If _gvMOD.Columns.Cast(Of DataGridViewColumn).Any(Function(c) c.Name = "D115") Then
                Return New List(Of String) From {"D115", "D116", "D117", "D118", "TIP"}
            End If

            Return New List(Of String) From {"D123", "D124", "D125", "D126", "TIP"}

        End Get
    End Property

    ''' <summary>
    ''' In Edit mode the grid must have a current row, because its index is read without a check.
    ''' </summary>
    Public Sub New(ByVal operation As Action, ByRef gvMOD As DataGridView)
        InitializeComponent()
        SetLeaveEventOnTextBoxControls(Me)
        _gvMOD = gvMOD
        _userOperation = operation
        Select Case operation
            Case Action.Insert
                Text = "Добавление сведений о внесении изменений в раздел I"
                bSave.Text = "Добавить"
                Dim maxID = 1
                If gvMOD.RowCount > 0 Then
                    ' Only cells that parse as integers count toward the maximum. Values 3, 7 and
                    ' "abc" give 8. If no cell parses, DefaultIfEmpty(0) gives 0 + 1 = 1.
                    maxID = (From r As DataGridViewRow In _gvMOD.Rows
                           Where Integer.TryParse(CStr(r.Cells(Me.ModColumns(0)).Value), Nothing)
                           Select Integer.Parse(CStr(r.Cells(Me.ModColumns(0)).Value))).DefaultIfEmpty(0).Max() + 1
                End If
                tbD115.Text = maxID.ToString()
                SetDate(tbD116, "")
                tbD117.Text = ""
                SetDate(tbD118, "")
                tbTIP.Text = ""
            Case Action.Edit
                Text = "Изменение сведений о внесении изменений в раздел I"
                bSave.Text = "Сохранить"
                Dim rowIndex As Integer = _gvMOD.CurrentRow.Index
                tbD115.Text = _gvMOD(Me.ModColumns(0), rowIndex).Value.ToString()
                SetDate(tbD116, _gvMOD(Me.ModColumns(1), rowIndex).Value.ToString())
                tbD117.Text = _gvMOD(Me.ModColumns(2), rowIndex).Value.ToString()
                SetDate(tbD118, _gvMOD(Me.ModColumns(3), rowIndex).Value.ToString())
                tbTIP.Text = _gvMOD(Me.ModColumns(4), rowIndex).Value.ToString()
        End Select
        SetLabelsBold(Me)
        Me.AddHandlerKeyDown(Me)
    End Sub

    ''' <summary>
    ''' This walks nested containers recursively, so fields inside panels or group boxes also get
    ''' the Enter handler. Buttons and controls without TabStop are skipped.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each ctrl As Control In parent.Controls
            If ctrl.TabStop And Not TypeOf (ctrl) Is Button Then AddHandler ctrl.KeyDown, AddressOf Control_KeyDown
            If ctrl.Controls.Count > 0 Then AddHandlerKeyDown(ctrl)
        Next
    End Sub

    ''' <summary>
    ''' Enter moves focus forward in tab order instead of acting as a keystroke. From the last
    ''' field, tbTIP, focus wraps back to tbD115.
    ''' </summary>
    Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If TypeOf (sender) IsNot Button AndAlso e.KeyCode = Keys.Enter Then
            e.Handled = True
            If sender.Equals(tbTIP) Then
                tbD115.Focus()
            Else
                Me.SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each failing rule records its control and then throws. The single Catch shows the message,
    ''' selects the offending field's text and returns False, so only the first failing rule is
    ''' reported.
    ''' </summary>
    Private Function [Check]() As Boolean
        Dim errorControl As Control = Nothing
        Try
            Dim d115 = tbD115.Text.Trim()
            If (d115 = "") Then
                errorControl = tbD115
                Throw New Exception("Отсутствует порядковый номер изменений.")
            End If

            ' Up to three digits, leading zeros allowed. For example, "007" passes here, parses to
            ' 7, and then passes the 1–359 range check.
            If Not System.Text.RegularExpressions.Regex.IsMatch(d115, "^[0-9]{1,3}$") Then
                errorControl = tbD115
                Throw New Exception("Некорректное значение порядкового номера изменений.")
            End If

            Dim _d115 = Integer.Parse(d115)
            If _d115 = 0 Or _d115 > 359 Then
                errorControl = tbD115
                Throw New Exception("Допустимый диапазон номеров изменений с 1 до 359.")
            End If

            If IsDateExists(tbD116) = False Then
                errorControl = tbD116
                Throw New Exception("Отсутствует дата внесения изменений.")
            End If

            ' _d116 is filled here and read by the later comparisons against Common.gBaseDate and
            ' the 138I constant. Those checks must stay after this parse.
            Dim _d116 As DateTime
            If (IsCorrectXmlSmallDatetime(tbD116.Text, _d116) = False) Then
                errorControl = tbD116
                Throw New Exception("Некорректное значение даты внесения изменений. Необходимый формат даты дд/мм/гггг.")
            End If

            If _d116 > Common.gBaseDate Then
                errorControl = tbD116
                Throw New Exception("Дата внесения изменений превышает текущую дату.")
            End If

            Dim d117 = tbD117.Text.Trim()
            If d117.Length > 100 Then
                errorControl = tbD117
                Throw New Exception("Номер документа, на основании которого внесены изменения в раздел I, превышает допустимую длину (100 символов).")
            End If

            Dim _d118 As DateTime
            ' The document date is optional, but when it is entered it must be a valid date.
            If IsDateExists(tbD118) AndAlso Not IsCorrectXmlSmallDatetime(tbD118.Text, _d118) Then
                errorControl = tbD118
                Throw New Exception("Некорректное значение даты документа, на основании которого внесены изменения в раздел I. Необходимый формат даты дд/мм/гггг.")
            End If

            ' A document number without a document date is rejected.
            If IsDateExists(tbD118) = False And d117 <> "" Then
                errorControl = tbD118
                Throw New Exception("Отсутствует дата документа, на основании которого внесены изменения в раздел I.")
            End If

            If _d116 >= Constants.gDateTimeChangeCurControl_138I Then
                ' This catches the marker "БН" typed in any other letter case, such as lowercase;
                ' only the exact uppercase form is accepted.
                If d117 <> "БН" And d117.ToUpper() = "БН" Then
                    errorControl = tbD117
                    Throw New Exception("При отсутствии номера документа, на основании которого внесены изменения в раздел I, указывается символ «БН».")
                End If

                If IsDateExists(tbD118) And d117 = "" Then
                    errorControl = tbD117
                    Throw New Exception("Отсутствует номер документа, на основании которого внесены изменения в раздел I. При отсутствии номера документа указывается символ «БН».")
                End If

            End If

            Dim tip = tbTIP.Text.Trim()

            ' The flag list allows one to three digits from 0 to 3, separated by commas with no
            ' spaces. "1,3" passes; "1, 3" and "1,2,3,0" fail.
            If tip <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(tip, "^([0-3](,[0-3]){0,2})$") Then
                errorControl = tbTIP
                Throw New Exception("Некорректное значение признака внесения изменений в раздел I. " & vbCrLf &
                                    vbCrLf & "Допускаются символы 1, 2, 3 и 0, разделенные запятыми. Символы пробела не допускаются.")
            End If
        Catch ex As Exception
            BCCAS.Message.Warning(ex.Message, Text)
            SelectTextInControl(errorControl)
            Return False
        End Try

        Return True

    End Function

    Private Sub bSave_Click(sender As Object, e As EventArgs) Handles bSave.Click

        If Check() Then

            ' Optional fields left blank are stored as DBNull rather than empty strings. tbD116 is
            ' stored untrimmed.
            Dim row As New Dictionary(Of String, Object)
            row.Add(ModColumns(0), tbD115.Text.Trim())
            row.Add(ModColumns(1), tbD116.Text)
            row.Add(ModColumns(2), If(String.IsNullOrWhiteSpace(tbD117.Text), DBNull.Value, tbD117.Text.Trim()))
            row.Add(ModColumns(3), If(IsDateExists(tbD118) = False, DBNull.Value, tbD118.Text))
            row.Add(ModColumns(4), If(String.IsNullOrWhiteSpace(tbTIP.Text), DBNull.Value, tbTIP.Text.Trim()))


            If _userOperation = Action.Insert Then
                Dim maxID = 1
                If _gvMOD.RowCount > 0 Then
                    ' The new row's XML_VBK_PS_MOD_ID is one more than the largest existing ID.
                    ' Unlike the sequence number in the constructor, every ID cell must parse as
                    ' an integer here.
                    maxID = (From r As DataGridViewRow In _gvMOD.Rows
                            Select Integer.Parse(CStr(r.Cells("XML_VBK_PS_MOD_ID").Value))).Max + 1
                End If
                row.Add("XML_VBK_PS_MOD_ID", maxID)
                _gvMOD.AddRow(row)
            Else
                ' In Edit mode the values go back to the grid's current row, which is the same row
                ' the constructor loaded from.
                _gvMOD.EditRow(_gvMOD.CurrentRow.Index, row)
            End If

            Me.Close()

        End If

    End Sub

    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub
End Class
