''' <summary>
''' Shows a dialog for adding or editing one row of registration, transfer and deregistration data
''' in a grid that belongs to the calling form. The constructor picks the grid's column set, fills
''' the deregistration-reason list and, when editing, loads the current row's values into the
''' fields. It also wires Enter-key navigation. On save, Check validates the fields and stops at the
''' first failure; the values are then written back to the grid, either as a new row with the next
''' free ID or over the current row.
''' </summary>
Public Class FrmXmlDoc_PsPerevod

    Private ReadOnly _gvPEREVOD As BCCAS.Data.GridView ' Высвечивания данных формы на существующей форме добавления УК, на DataGridView gvPEREVOD, где собираются основные данные.

    '_userOperation значения Insert, Edit: режим добавления, редактирования документа.
    Private ReadOnly _userOperation As Action

    ' Список всех основании снятия с учета.
    Private ReadOnly ALL_O_CLOSE As New List(Of String)

    ''' <summary>
    ''' Grids that have a column named D111 use D111–D114; any other grid is assumed to use
    ''' D119–D122. The four entries map, in order, to the fields tbD111, tbD112, tbD113 and cbD114.
    ''' </summary>
    Private ReadOnly Property PerevodColumns As List(Of String)
        Get
            Return If(_gvPEREVOD.Columns.Cast(Of DataGridViewColumn)().Any(Function(c) c.Name = "D111"), New List(Of String)({"D111", "D112", "D113", "D114"}), New List(Of String)({"D119", "D120", "D121", "D122"}))
        End Get
    End Property

    Private ReadOnly Property IsFirstRow As Boolean
        Get
            ' AndAlso binds tighter than OrElse. The result is True when inserting into an empty
            ' grid or when editing the row at index 0. In both cases the row is the first one, and
            ' its transfer date must stay empty.
            Return _userOperation = Action.Insert AndAlso _gvPEREVOD.RowCount = 0 OrElse _userOperation = Action.Edit AndAlso _gvPEREVOD.CurrentRow.Index = 0
        End Get
    End Property

    Public Sub New(ByVal operation As Action, ByRef gvPEREVOD As DataGridView)
        InitializeComponent()
        I138_XML.SetLeaveEventOnTextBoxControls(Me)

        _gvPEREVOD = gvPEREVOD
        _userOperation = operation

        ' The combo box lists both groups of reasons, and the same combined list is used later in
        ' Check to look for a matching reference.
        ALL_O_CLOSE.AddRange(constant.O_CLOSE_181I)
        ALL_O_CLOSE.AddRange(constant.O_CLOSE_117I_and_138I)
        cbD114.Items.AddRange(ALL_O_CLOSE.ToArray())

        Select Case operation
            Case Action.Insert
                Me.Text = "Добавление сведений о постановке на учет, переводе и снятии с учета"
                bSave.Text = "Добавить"

                ' Insert mode starts with all four fields blank.
                tbD111.Text = ""
                I138_XML.SetDate(tbD112, "")
                I138_XML.SetDate(tbD113, "")
                cbD114.Text = ""
            Case Action.Edit
                Me.Text = "Изменение сведений о постановке на учет, переводе и снятии с учета"
                bSave.Text = "Сохранить"

                ' Сведения о постановке на учет, переводе и снятии с учета
                Dim currentRowIndex = _gvPEREVOD.CurrentRow.Index

                ' Edit mode copies the grid's current row into the fields, using the same column
                ' order that bSave_Click writes back.
                tbD111.Text = gvPEREVOD.Item(PerevodColumns(0), currentRowIndex).Value.ToString()
                I138_XML.SetDate(tbD112, gvPEREVOD.Item(PerevodColumns(1), currentRowIndex).Value.ToString())
                I138_XML.SetDate(tbD113, gvPEREVOD.Item(PerevodColumns(2), currentRowIndex).Value.ToString())
                cbD114.Text = gvPEREVOD.Item(PerevodColumns(3), currentRowIndex).Value.ToString()
        End Select

        Common.SetLabelsBold(Me)
        AddHandlerKeyDown(Me)
    End Sub

    ''' <summary>
    ''' Walks the control tree recursively, so controls inside containers also get the Enter
    ''' handler. Buttons and controls with TabStop off are skipped.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each ctr As Control In parent.Controls
            If ctr.TabStop And Not (TypeOf ctr Is Button) Then
                AddHandler ctr.KeyDown, AddressOf Control_KeyDown
            End If
            If (ctr.Controls.Count > 0) Then
                AddHandlerKeyDown(ctr)
            End If
        Next
    End Sub

    ' Событие KeyDown для элементов управления. Нужно для того чтобы при нажатии Enter фокус переходил к следующему элементу управления.
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If TypeOf sender Is System.Windows.Forms.Button Then Return 'Надо для того чтобы при нажатии Пробел кнопка могла нажаться.
        ' Переход в другую ячейку (контрол)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the last field, the reason combo, wraps focus back to the first field
            ' instead of moving on to the buttons.
            If sender.Equals(Me.cbD114) Then
                Me.tbD111.Focus()
                Return
            End If
            ' Moves forward through tab-stop controls, including nested ones, and wraps around at
            ' the end.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Checks the fields in screen order. Each failing check records its control in tb and throws,
    ''' so validation stops at the first problem. The catch block shows the message and selects the
    ''' text of that control.
    ''' </summary>
    Private Function Check() As Boolean

        Dim d113 As DateTime
        Dim d114 As String

        Dim tb As Control = Nothing
        Try
            ' Регистрационный номер банка УК
            Dim d111 = tbD111.Text.Trim()
            If d111 = "" Then
                tb = tbD111
                Throw New System.Exception("Отсутствует регистрационный номер банка УК.")
            End If
            ' Accepts either two groups of four digits, such as 1234/5678, or 0000/GU followed by
            ' two digits, such as 0000/GU07.
            If Not System.Text.RegularExpressions.Regex.IsMatch(d111, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then
                tb = tbD111
                Throw New System.Exception("Некорректное значение регистрационного номера банка УК.")
            End If

            ' Обязательно. Дата принятия на обслуживание контракта (договора) при его переводе
            Dim d112 As DateTime = DateTime.MinValue
            ' The first row must leave the transfer date empty. Every later row must have a valid
            ' transfer date that is not after Common.gBaseDate.
            If IsFirstRow Then
                If I138_XML.IsDateExists(tbD112) Then
                    tb = tbD112
                    Throw New System.Exception("Дата принятия на обслуживание контракта (договора) при его переводе в первой строке не заполняется.")
                End If
            Else
                If Not I138_XML.IsDateExists(tbD112) Then
                    tb = tbD112
                    Throw New System.Exception("Отсутствует дата принятия на обслуживание контракта (договора) при его переводе.")
                End If
                If Not I138_XML.IsCorrectXmlSmallDatetime(tbD112.Text, d112) Then
                    tb = tbD112
                    Throw New System.Exception("Некорректное значение даты принятия на обслуживание контракта (договора) при его переводе. Необходимый формат даты дд/мм/гггг.")
                End If
                If d112 > Common.gBaseDate Then
                    tb = tbD112
                    Throw New System.Exception("Дата принятия на обслуживание контракта (договора) при его переводе превышает текущую дату.")
                End If
            End If

            ' Обязательно. Дата снятия с учета контракта (договора)
            If Not I138_XML.IsDateExists(tbD113) Then
                tb = tbD113
                Throw New System.Exception("Отсутствует дата снятия с учета контракта (договора).")
            End If
            If Not I138_XML.IsCorrectXmlSmallDatetime(tbD113.Text, d113) Then
                tb = tbD113
                Throw New System.Exception("Некорректное значение даты снятия с учета контракта (договора). Необходимый формат даты дд/мм/гггг.")
            End If
            If d113 > Common.gBaseDate Then
                tb = tbD113
                Throw New System.Exception("Дата снятия с учета контракта (договора) превышает текущую дату.")
            End If
            ' On the first row d112 is still DateTime.MinValue, so the ordering check runs only
            ' when a transfer date was actually parsed. For example, 10/05 as the transfer date
            ' and 01/05 as the deregistration date is rejected.
            If Not IsFirstRow AndAlso d112 > d113 Then
                tb = tbD113
                Throw New System.Exception("Дата снятия с учета контракта (договора) раньше даты принятия на обслуживание при его переводе.")
            End If

            ' Обязательно. Основание снятия с учета контракта (договора). Может выбираться из списка или вводиться в поле ввода.
            d114 = cbD114.Text.Trim()
            If d114 = "" Then
                tb = cbD114
                Throw New System.Exception("Отсутствует основание снятия с учета контракта (договора).")
            End If
            If d114.Length() > 50 Then
                tb = cbD114
                Throw New System.Exception("Основание снятия с учета контракта (договора) превышает допустимую длину (50 символов).")
            End If
            ' Основание снятия с учета контракта (договора) должно содержать ссылку на один из пунктов
            If ALL_O_CLOSE.All(Function(o) d114.IndexOf(o) = -1) Then
                If BCCAS.Message.Question("В тексте основания снятия с учета контракта (договора) должна быть ссылка на один из перечисленных пунктов: " & String.Join(", ", ALL_O_CLOSE) & ".", "Продолжить проверку данных?", Me.Text, False) = DialogResult.No Then
                    tb = cbD114
                    ' An empty message means the user chose not to continue. The catch then skips
                    ' the warning but still selects the combo's text.
                    Throw New System.Exception("")
                End If
            End If

        Catch ex As System.Exception
            If Not String.IsNullOrEmpty(ex.Message) Then BCCAS.Message.Warning(ex.Message, Me.Text)
            VK.SelectTextInControl(tb)
            Return False
        End Try
        Return True
    End Function

    Private Sub bSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSave.Click
        If Check() Then

            Dim values As New Dictionary(Of String, Object)
            values.Add(PerevodColumns(0), tbD111.Text.Trim())
            ' The first row has no transfer date, so DBNull is stored instead of empty text.
            values.Add(PerevodColumns(1), If(Not I138_XML.IsDateExists(Me.tbD112), DBNull.Value, tbD112.Text))
            values.Add(PerevodColumns(2), tbD113.Text)
            values.Add(PerevodColumns(3), cbD114.Text.Trim())

            If _userOperation = Action.Insert Then
                ' New IDs are one more than the largest ID already in the grid. For example,
                ' existing IDs 1 and 3 give 4, and an empty grid gives 1.
                Dim YR_ID = 1
                If _gvPEREVOD.RowCount > 0 Then
                    YR_ID = (From r As DataGridViewRow In _gvPEREVOD.Rows
                             Select Integer.Parse(r.Cells("XML_VBK_PS_PEREVOD_ID").Value)
                            ).Max() + 1
                End If
                values.Add("XML_VBK_PS_PEREVOD_ID", YR_ID)
                _gvPEREVOD.AddRow(values)
            Else
                ' Edit mode overwrites the row that was current when the dialog opened, using the
                ' same four columns.
                _gvPEREVOD.EditRow(_gvPEREVOD.CurrentRow.Index, values)
            End If
            ' The form closes only after a successful save. When validation fails it stays open
            ' with the faulty field selected.
            Me.Close()
        End If
    End Sub

    Private Sub bCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub
End Class
