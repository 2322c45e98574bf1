' Validates the report filter inputs on this form, including currency codes, the date range, the
' operation codes and the Excel output path, and then copies the chosen values into the form's
' mem* output variables. Check and CheckFilePath run as gates before FillSelectionFormula.
' FillSelectionFormula appends to memKODOP instead of resetting it, so Clear must run first or
' codes from an earlier pass remain. The event handlers move focus along a fixed Enter-key chain,
' rebuild the PS and account lists when the resident changes, and show currency names looked up
' from entered codes.
Imports System.IO

Partial Public Class FrmDBValOper
    Inherits System.Windows.Forms.Form

    'Выходные переменные Формы

    'Проверка на заполнение обязательных полей.
    Private Function Check() As Boolean
        ' Starts as True. Each failing test beeps, shows a message, focuses the offending control
        ' and returns False, so only the first problem found is reported.
        Check = True
        If Not ExcelAvailable Then
            Beep()
            MsgBox("На Вашем компьютере не установлен Microsoft Excel.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return False
        End If
        'Проверка на наличие кода валюты в справочнике
        If cmbKVALP.Text.Trim.Length > 0 AndAlso cmbKVALP.FindStringExact(cmbKVALP.Text.Trim) < 0 Then
            Beep()
            MsgBox("Код валюты отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            cmbKVALP.Focus()
            Return False
        End If
        'Проверка на наличие кода валюты в справочнике
        If cmbKVALK.Text.Trim.Length > 0 AndAlso cmbKVALK.FindStringExact(cmbKVALK.Text.Trim) < 0 Then
            Beep()
            MsgBox("Код валюты отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            cmbKVALK.Focus()
            Return False
        End If
        ' The range is checked only when both dates are filled. The values returned by
        ' FormatDateForEqual are compared, not the raw text. If either date is blank, any range is
        ' accepted.
        If txtDREF_C.Text.Trim.Length > 0 And txtDREF_PO.Text.Trim.Length > 0 AndAlso FormatDateForEqual(txtDREF_C.Text) > FormatDateForEqual(txtDREF_PO.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            txtDREF_C.Focus()
            Return False
        End If
        'Проверяем ввод кодов вида операций
        If ChkListKODOP.CheckedIndices.Count = 0 Then
            Beep()
            MsgBox("Необходимо выбрать код вида операции.", MsgBoxStyle.Exclamation, Me.Text)
            ChkListKODOP.Focus()
            Return False
        End If
    End Function

    'Проверяет путь к файлу на правильность, наличие и корректность
    Private Function CheckFilePath() As Boolean
        ' The tests run in order: the path is non-empty, the extension equals VK.ExcelExt ignoring
        ' case, the folder part is non-empty and exists, the total length is at most 255, and the
        ' bare file name is non-empty.
        CheckFilePath = True
        Dim sPath As String = ""
        Dim sFileName As String = ""
        Try
            If tbPathToDOC.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Введите полный путь и имя " & VK.ExcelExt.ToUpper & "-файла.", MsgBoxStyle.Exclamation, Me.Text)
                tbPathToDOC.Focus()
                Return False
            End If
            'Проверка наличия расширения у файла
            If Path.GetExtension(tbPathToDOC.Text.Trim).Trim.ToUpper <> "." & VK.ExcelExt.ToUpper Then
                Beep()
                MsgBox("Укажите файл в формате *." & VK.ExcelExt.ToUpper, MsgBoxStyle.Exclamation, Me.Text)
                tbPathToDOC.Focus()
                Return False
            End If
            'Проверка наличия пути к файлу
            sPath = Path.GetDirectoryName(tbPathToDOC.Text.Trim)
            If sPath.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите полный путь к " & VK.ExcelExt.ToUpper & "-файлу.", MsgBoxStyle.Exclamation, Me.Text)
                tbPathToDOC.Focus()
                Return False
            End If
            If Not IO.Directory.Exists(sPath) Then
                Beep()
                MsgBox("Указанный путь не соответствует существующей папке на диске.", MsgBoxStyle.Exclamation, Me.Text)
                tbPathToDOC.Focus()
                Return False
            End If
            sFileName = Path.GetFileNameWithoutExtension(tbPathToDOC.Text.Trim)
            If tbPathToDOC.Text.Trim.Length > 255 Then
                Beep()
                MsgBox("Слишком длинный путь и имя файла.", MsgBoxStyle.Exclamation, Me.Text)
                tbPathToDOC.Focus()
                Return False
            End If
            ' A name like "C:\out\.xls" has an extension but an empty name without extension, so
            ' it is rejected here.
            If sFileName.Trim.Length <= 0 Then
                Beep()
                MsgBox("Укажите имя файла.", MsgBoxStyle.Exclamation, Me.Text)
                tbPathToDOC.Focus()
                Return False
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Недопустимый полный путь к " & VK.ExcelExt.ToUpper & "-файлу.", MsgBoxStyle.Exclamation, Me.Text)
            tbPathToDOC.Focus()
            Return False
        End Try
    End Function

    'Очистка выходных переменных формы.
    Private Sub Clear()
        ' Empty strings mean "no filter" for every output variable. FillSelectionFormula leaves
        ' them empty when the matching control holds nothing.
        memFileName = ""
        memRESIDENT_ID = ""
        memN_PS = ""
        memN_SCHET = ""
        memNSET = ""
        memD_BEG = ""
        memD_END = ""
        memDIRECTION = ""
        memKODOP = ""
        memKVALP = ""
        memKVALK = ""
    End Sub

    'Формирование формулы выборки
    Private Function FillSelectionFormula() As Boolean
        ' No later assignment exists, so the function returns True unless the operation-code
        ' length limit is hit.
        FillSelectionFormula = True
        'Код вида операции
        For I As Integer = 0 To ChkListKODOP.CheckedIndices.Count - 1
            memKODOP = memKODOP & "*" &
                Me.ChkListKODOP.CheckedItems(I).ToString.Trim.Substring(0, 5) & "*"
            If I <> ChkListKODOP.CheckedIndices.Count - 1 Then memKODOP = memKODOP & "# "
        Next
        ' The string grows by about nine characters per code. Over the limit, memKODOP is emptied
        ' and False is returned before any other output is filled.
        If memKODOP.Trim.Length >= 8000 Then
            Beep()
            MsgBox("Выбрано слишком большое количество кодов вида операции.", MsgBoxStyle.Exclamation, Me.Text)
            ChkListKODOP.Focus()
            memKODOP = ""
            Return False
        End If
        'Резидент
        If cmbResidents.SelectedIndex > 0 Then
            ' Item 0 of cmbResidents has no table row behind it, so combo index i maps to row i -
            ' 1 of DS_Residents.Tables(0).
            memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString
        Else
            memRESIDENT_ID = ""
        End If
        'Номер ПС
        If cmbPS.SelectedIndex > 0 Then
            ' Index 0 is the "< все >" placeholder added in cmbResidents_SelectedIndexChanged, so
            ' only a real PS number becomes a filter.
            memN_PS = cmbPS.Text.Trim
        Else
            memN_PS = ""
        End If
        'Номер лицевого счета
        If cmbAccounts.Text.Trim.Length > 0 Then
            memN_SCHET = cmbAccounts.Text.Trim
        Else
            memN_SCHET = ""
        End If
        'ВК
        If Common.gUserNSet.Trim.Length > 0 Then
            memNSET = Common.gUserNSet.Trim
        Else
            memNSET = ""
        End If
        'Задаем начальную дату
        If txtDREF_C.Text.Trim.Length > 0 Then
            ' Dates are stored as returned by FormatDateForSQL, and only when the field is
            ' non-empty.
            memD_BEG = FormatDateForSQL(txtDREF_C.Text.Trim)
        Else
            memD_BEG = ""
        End If
        'Задаем конечную дату
        If txtDREF_PO.Text.Trim.Length > 0 Then
            memD_END = FormatDateForSQL(txtDREF_PO.Text.Trim)
        Else
            memD_END = ""
        End If
        'Направление
        If cmbNaprav.SelectedIndex > 0 Then
            ' Only the first character of the selected direction text is kept. Index 0 leaves the
            ' direction unfiltered.
            memDIRECTION = cmbNaprav.Text.Trim.Substring(0, 1)
        Else
            memDIRECTION = ""
        End If
        ' The currency codes were already checked against the list in Check, so the text is copied
        ' as typed, trimmed.
        If cmbKVALP.Text.Trim.Length > 0 Then
            memKVALP = cmbKVALP.Text.Trim
        Else
            memKVALP = ""
        End If
        If cmbKVALK.Text.Trim.Length > 0 Then
            memKVALK = cmbKVALK.Text.Trim
        Else
            memKVALK = ""
        End If

    End Function

    ''' <summary>
    ''' Enter moves focus in a loop: residents, PS, accounts, start date, end date, direction,
    ''' currency P, currency K, operation codes, and back to residents.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbPS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the PS list, with the "&lt; все &gt;" placeholder at index 0, and the account list
    ''' for the selected resident. It then enables each find button only when its list holds more
    ''' than one item.
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim iResult As Integer
        If cmbResidents.SelectedIndex > 0 Then
            'Считываем справочник ПС для резидента
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
            ' For a resident id of zero or less, the PS list is emptied and the handler exits
            ' early. The account list and both find buttons are then left as they were.
            If Convert.ToInt32(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                iResult = Read_PS_For_Otchet(cmbPS, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")))
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If
            ' A result of 0 means the read succeeded, and the placeholder is reselected. Any other
            ' value leaves PS empty, with no placeholder.
            If iResult = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
            End If
            'Считываем справочник счетов для резидента
            cmbAccounts.Items.Clear()
            If Convert.ToInt32(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) > 0 Then
                iResult = Read_Schet_For_Otchet(cmbAccounts, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")))
            Else
                cmbAccounts.Items.Clear()
                Exit Sub
            End If
            ' The account list has no placeholder, so on success it holds only what
            ' Read_Schet_For_Otchet added.
            If iResult <> 0 Then
                cmbAccounts.Items.Clear()
            End If
        Else
            ' This branch runs when nothing or the first resident item is selected. It resets PS
            ' to the placeholder alone and clears accounts.
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
            cmbAccounts.Items.Clear()
        End If
        If cmbResidents.Items.Count > 1 Then
            btnFindResident.Enabled = True
        Else
            btnFindResident.Enabled = False
        End If
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbAccounts.Focus()
        End If
    End Sub

    Private Sub cmbAccounts_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbAccounts.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            txtDREF_C.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the calendar button usable only while its date box is enabled.
    ''' </summary>
    Private Sub txtDREF_C_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_C.EnabledChanged
        btnMonth_DREF_C.Enabled = txtDREF_C.Enabled
    End Sub

    Private Sub txtDREF_C_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDREF_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            txtDREF_PO.Focus()
        End If
    End Sub

    ''' <summary>
    ''' FormatInputDate runs when focus leaves the box, while FiltrInputDate runs on every text
    ''' change.
    ''' </summary>
    Private Sub txtDREF_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_C.LostFocus
        FormatInputDate(txtDREF_C, True)
    End Sub

    Private Sub txtDREF_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_C.TextChanged
        FiltrInputDate(txtDREF_C)
    End Sub

    Private Sub txtDREF_PO_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_PO.EnabledChanged
        btnMonth_DREF_PO.Enabled = txtDREF_PO.Enabled
    End Sub

    Private Sub txtDREF_PO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDREF_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbNaprav.Focus()
        End If
    End Sub

    Private Sub txtDREF_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_PO.LostFocus
        FormatInputDate(txtDREF_PO, True)
    End Sub

    Private Sub txtDREF_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_PO.TextChanged
        FiltrInputDate(txtDREF_PO)
    End Sub

    Private Sub cmbNaprav_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNaprav.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbKVALP.Focus()
        End If
    End Sub

    Private Sub cmbKVALP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKVALP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbKVALK.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the code also clears the displayed currency name.
    ''' </summary>
    Private Sub cmbKVALP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALP.LostFocus
        If Len(cmbKVALP.Text.Trim) = 0 Then tbNameV.Text = ""
    End Sub

    Private Sub cmbKVALP_SelectedIndexChanged(ByVal Sender As Object, ByVal e As EventArgs) Handles cmbKVALP.SelectedIndexChanged
        Dim sName As String = ""
        ' VALW_GetName returns 0 on success and fills sName. Any other result blanks the name.
        If VALW_GetName(cmbKVALP.Text.Trim, sName) = 0 Then
            tbNameV.Text = sName
        Else
            tbNameV.Text = ""
        End If
    End Sub

    Private Sub cmbKVALP_Validated(ByVal Sender As Object, ByVal e As EventArgs) Handles cmbKVALP.Validated
        Dim sName As String = ""
        ' An empty code passes silently. An unknown non-empty code shows a message and puts focus
        ' back on the combo.
        If cmbKVALP.Text.Trim.Length <> 0 Then
            If VALW_GetName(cmbKVALP.Text.Trim, sName) = 0 Then
                tbNameV.Text = sName
            Else
                tbNameV.Text = ""
                MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, Me.Text)
                cmbKVALP.Focus()
            End If
        End If
    End Sub

    Private Sub cmbKVALK_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbKVALK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ChkListKODOP.Focus()
        End If
    End Sub

    Private Sub cmbKVALK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALK.LostFocus
        If Len(cmbKVALK.Text.Trim) = 0 Then tbNameVK.Text = ""
    End Sub

    Private Sub cmbKVALK_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cmbKVALK.SelectedIndexChanged
        Dim sName As String = ""
        ' Same lookup as for cmbKVALP, shown in tbNameVK.
        If VALW_GetName(cmbKVALK.Text.Trim, sName) = 0 Then
            tbNameVK.Text = sName
        Else
            tbNameVK.Text = ""
        End If
    End Sub

    Private Sub cmbKVALK_Validated(sender As Object, e As System.EventArgs) Handles cmbKVALK.Validated
        Dim sName As String = ""
        ' Same rule as cmbKVALP_Validated, applied to the second currency code.
        If cmbKVALK.Text.Trim.Length <> 0 Then
            If VALW_GetName(cmbKVALK.Text.Trim, sName) = 0 Then
                tbNameVK.Text = sName
            Else
                tbNameVK.Text = ""
                MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, Me.Text)
                cmbKVALK.Focus()
            End If
        End If
    End Sub

    Private Sub ChkListKODOP_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ChkListKODOP.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    Private Sub btnFindResident_Click(sender As Object, e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(sender As Object, e As System.EventArgs) Handles btnFindPS.Click
        FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub btnSelectAll_Click(sender As Object, e As System.EventArgs) Handles btnSelectAll.Click
        ChkLstBoxSelectAll(ChkListKODOP)
    End Sub

    Private Sub btnUnSelectAll_Click(sender As Object, e As System.EventArgs) Handles btnUnSelectAll.Click
        ChkLstBoxUnSelectAll(ChkListKODOP)
    End Sub

    Private Sub FrmDBValOper_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' The carriage-return character is marked handled here. The focus move itself happens in
        ' the KeyDown handlers.
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbAccounts_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbAccounts.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbKVALK_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKVALK.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbKVALP_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKVALP.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbNaprav_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNaprav.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbPS_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cmbPS.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub cmbResidents_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cmbResidents.KeyPress
        If e.KeyChar = vbCr Then e.Handled = True
    End Sub

    Private Sub BtnFolderBrowser_Click(sender As System.Object, e As System.EventArgs) Handles BtnFolderBrowser.Click
        ' The dialog is disposed right after it closes. Copying its choice happens in the Disposed
        ' handler below.
        FolderBrowserDialog.ShowDialog()
        FolderBrowserDialog.Dispose()
    End Sub

    Private Sub FolderBrowserDialog_Disposed(sender As Object, e As System.EventArgs) Handles FolderBrowserDialog.Disposed
        ' Only a folder path is placed in the box, so CheckFilePath rejects it until a file name
        ' with the Excel extension is added. SelectedPath is cleared after copying, so later
        ' openings do not reuse it.
        If FolderBrowserDialog.SelectedPath.Trim.Length > 0 Then
            tbPathToDOC.Text = FolderBrowserDialog.SelectedPath
            FolderBrowserDialog.SelectedPath = ""
        End If
    End Sub

    Private Sub cmbVALS_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbKVALP.Focus()
        End If
    End Sub

    Private Sub btnMonth_DREF_C_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_DREF_C.Click
        ' FrmMonth opens with the current box text. An empty sDate on return keeps the existing
        ' text unchanged.
        Dim DlgFrmMonth As FrmMonth = New FrmMonth(txtDREF_C.Text.Trim, False)
        DlgFrmMonth.ShowDialog()
        txtDREF_C.Text = IIf(DlgFrmMonth.sDate.Trim.Length > 0, DlgFrmMonth.sDate.Trim, txtDREF_C.Text)
        DlgFrmMonth.Dispose()
    End Sub

    Private Sub btnMonth_DREF_PO_Click(sender As System.Object, e As System.EventArgs) Handles btnMonth_DREF_PO.Click
        ' Same flow for the end date: a non-empty sDate replaces the text, and the dialog is then
        ' disposed.
        Dim DlgFrmMonth As FrmMonth = New FrmMonth(txtDREF_PO.Text.Trim, False)
        DlgFrmMonth.ShowDialog()
        txtDREF_PO.Text = IIf(DlgFrmMonth.sDate.Trim.Length > 0, DlgFrmMonth.sDate.Trim, txtDREF_PO.Text)
        DlgFrmMonth.Dispose()
    End Sub

End Class
