' Edits one import record for a deal passport (ПС) number, split across the fields tb18, tb1013,
' tb1518, tb20 and tb22, and reports the user's decision through RC. Each time the form is
' activated, RC is reset to the cancel code. Every button and menu item then stores its own code
' and closes the form, so the caller reads RC after the dialog returns. The three add actions
' first run CheckFields. That method trims the fields, validates them in a fixed order and stops
' at the first failure, leaving focus and a selection on the bad part.
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports BCCAS

Public Class FrmImportPS

    ' Return Codes:
    '   0 - Добавить ПС
    '   1 - Добавить все ПС
    '   2 - Пропустить ПС, не загружать
    '   3 - Отмена, не загружать следующие ПС
    Public RC As Integer

    Public Sub New()
        MyBase.New()
        '
        ' Обязательный вызов для поддержки конструктора форм Windows.
        '
        InitializeComponent()

        ' Всплывающие подсказки
        With New ToolTip()
            .SetToolTip(txtN_PS, "Разряд 1 - 8")
            .SetToolTip(txtRPNB, "Разряд 10 - 13")
            .SetToolTip(txtNFB, "Разряд 15 - 18")
            .SetToolTip(txtT_PS, "Разряд 20")
        End With
    End Sub

    Private Sub FrmImportPS_Activated(sender As Object, e As System.EventArgs) Handles MyBase.Activated
        ' Defaulting to 3 means that closing the window any other way, for example with its close
        ' box, counts as cancelling the whole import.
        RC = 3
        tb18.Focus()
        If tb18.Text.Length > 0 Then
            ' This places the caret after the existing text instead of selecting all of it.
            tb18.Select(tb18.Text.Length, 0)
        End If
    End Sub

    Private Function CheckFields() As Boolean
        ' The trimmed values are written back into the boxes, so the caller later reads the
        ' trimmed text as well.
        tb18.Text = tb18.Text.Trim()
        tb1013.Text = tb1013.Text.Trim()
        tb1518.Text = tb1518.Text.Trim()
        tb20.Text = tb20.Text.Trim()
        tb22.Text = tb22.Text.Trim()
        Dim ps18 As String = tb18.Text
        Dim ps1013 As String = tb1013.Text
        Dim ps1518 As String = tb1518.Text
        Dim ps20 As String = tb20.Text
        Dim ps22 As String = tb22.Text

        CheckFields = False

        ' The all-zero number skips the segment checks below. The bank, contract type and resident
        ' checks still run.
        If tb18.Text <> "00000000" Then

            ' Checking the 1-2th chars
            Dim yy As Integer
            ' The year cannot be later than the current two-digit year. For example, when Year Mod
            ' 100 is 24, "25" fails and "24" passes.
            If ps18.Length < 2 OrElse Not Integer.TryParse(ps18.Substring(0, 2), yy) OrElse yy > Date.Now.Year Mod 100 Then
                Message.Warning("Некорректное значение года в номере Паспорта сделки.", Me.Text)
                Call tb18.Focus()
                Call tb18.Select(0, 2)
                Exit Function
            End If

            ' Checking the 3-4th chars
            Dim mm As Integer
            If ps18.Length < 4 OrElse Not Integer.TryParse(ps18.Substring(2, 2), mm) OrElse mm < 1 OrElse mm > 12 Then
                Message.Warning("Некорректное значение месяца в номере Паспорта сделки.", Me.Text)
                Call tb18.Focus()
                Call tb18.Select(2, 2)
                Exit Function
            End If

            ' Checking the 5-6th chars
            If ps18.Length < 6 Then
                Message.Warning("Некорректное значение номера Паспорта сделки (разряды 5 и 6).", Me.Text)
                Call tb18.Focus()
                Call tb18.Select(4, 2)
                Exit Function
            End If

            ' Checking the 7th char
            Dim CheckRegEx As String = IIf(ps1013 = "1000", "[0-9A-ZА-Я]", "[0-9A-Z]")
            If ps18.Length < 7 OrElse Not Regex.IsMatch(ps18(6), CheckRegEx) Then
                Message.Warning("Некорректное значение номера Паспорта сделки (разряд 7).", Me.Text)
                Call tb18.Focus()
                Call tb18.Select(6, 1)
                Exit Function
            End If

            ' Checking the 8th char
            If ps18.Length < 8 Then
                Message.Warning("Некорректное значение порядкового номера Паспорта сделки (разряд 8).", Me.Text)
                Call tb18.Focus()
                Call tb18.Select(7, 1)
                Exit Function
            End If

            ' Positions 5 to 8 together must not be "0000". For example, "24030000" is rejected,
            ' while "24030001" passes.
            If ps18.Substring(4, 4) = "0000" Then
                Message.Warning("Некорректное значение порядкового номера Паспорта сделки.", Me.Text)
                Call tb18.Focus()
                Call tb18.Select(4, 4)
                Exit Function
            End If

        End If

        'Checking BankRegNumber
        If ps1013.Length < 4 Then
            Message.Warning("Некорректное значение регистрационного номера банка в номере Паспорта сделки.", Me.Text)
            Call tb1013.Focus()
            Call tb1013.Select(0, 4)
            Exit Function
        End If

        'Checking BankNumber
        Dim BankNumberIsCorrect As Boolean = (ps1518.Length >= 2)
        If BankNumberIsCorrect Then
            ' The first two characters must be "GU" or parse as an integer. The parsed value is
            ' discarded.
            BankNumberIsCorrect = (ps1518.Substring(0, 2) = "GU" OrElse Integer.TryParse(ps1518.Substring(0, 2), 0))
        End If
        If Not BankNumberIsCorrect Then
            Message.Warning("Некорректное значение порядкового номера филиала банка в номере Паспорта сделки.", Me.Text)
            Call tb1518.Focus()
            Call tb1518.Select(0, 2)
            Exit Function
        End If

        'Checking FilialNumber
        If ps1518.Length < 4 Then
            Message.Warning("Некорректное значение порядкового номера филиала банка в номере Паспорта сделки.", Me.Text)
            Call tb1518.Focus()
            Call tb1518.Select(2, 2)
            Exit Function

        ElseIf ps1518.Substring(0, 2).Equals("GU") AndAlso Not ps1013.Equals("0000") Then
            Message.Warning("Некорректное значение регистрационного номера банка в номере Паспорта сделки.", Me.Text)
            Call tb1013.Focus()
            Call tb1013.Select(0, 4)
            Exit Function

        ElseIf String.IsNullOrEmpty(tb20.Text) Then
            Message.Warning("Укажите тип контракта.", Me.Text)
            Call tb20.Focus()
            Exit Function

        ElseIf "1234569".IndexOf(tb20.Text(0)) = -1 Then
            Message.Warning("Укажите корректный тип контракта.", Me.Text)
            Call tb20.Focus()
            Exit Function

        ElseIf String.IsNullOrEmpty(tb22.Text) Then
            Message.Warning("Укажите признак резидента.", Me.Text)
            Call tb22.Focus()
            Exit Function

        ElseIf "0123".IndexOf(tb22.Text(0)) = -1 Then
            Message.Warning("Укажите корректный признак резидента.", Me.Text)
            Call tb22.Focus()
            Exit Function

        ElseIf (ps1013 + "/" + ps1518) <> gBankRegNumber Then
            Message.Warning(String.Format("Регистрационный/порядковый номер Банка в номере ПС не соответсвует реквизитам Банка ({0}). Укажите корректные реквизиты.", gBankRegNumber), Me.Text)
            Call tb1013.Focus()
            Exit Function
        End If

        CheckFields = True
    End Function

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Not CheckFields() Then Exit Sub

        ' Code 0 adds this one record. It is also set from the first item of the menu.
        RC = 0
        ' Closed, not hidden, as every answer here: under Mono a modal dialog only hidden leaves its owner disabled.
        ' A modal dialog closed is only hidden, so the caller still reads RC and shows it again for the next line.
        Me.Close()
    End Sub

    Private Sub btnSkip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkip.Click
        ' Code 2 skips this record without validating it.
        RC = 2
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Code 3 is the same value that Activated presets.
        RC = 3
        Me.Close()
    End Sub

    Private Sub FrmImportPS_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' This runs on every close, so txtError starts hidden the next time the form is shown.
        txtError.Visible = False
    End Sub

    Private Sub btnAddVariant_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnAddVariant.MouseUp
        ' Releasing any mouse button over the button opens cmAdd at the pointer. The coordinates
        ' are relative to btnAddVariant.
        cmAdd.Show(btnAddVariant, New System.Drawing.Point(e.X, e.Y))
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' This item behaves exactly like btnAdd_Click.
        If Not CheckFields() Then Exit Sub

        RC = 0
        Me.Close()
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        If Not CheckFields() Then Exit Sub

        ' Code 1 tells the caller to add this record and the ones that follow.
        RC = 1
        Me.Close()
    End Sub

    Private Sub tb1013_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb1013.KeyPress
        ' Only digits and Backspace are accepted from the keyboard. As a result, "GU" can never be
        ' typed into tb1518, but tb18 takes any character.
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tb1518_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tb1518.KeyPress
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tb20_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tb20.KeyPress
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tb22_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles tb22.KeyPress
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> Microsoft.VisualBasic.ChrW(Keys.Back) Then
            e.Handled = True
        End If
    End Sub

End Class
