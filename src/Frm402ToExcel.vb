' Collects the filters for a form 402 export, checks them, runs the stored procedure F402_EXPORT
' and passes the returned rows to GALDELIX.ExportToExcel, which writes them to the chosen file.
' The filters are resident, account, date range, payment direction, currency and two checked code
' lists. On load the form fills its combo boxes, lists and their backing DataSets. btnRun_Click
' calls Check and CheckFilePath, then Clear, then FillSelectionFormula, then ExportDataToExcel.
' The shared mem* fields carry the filter values from FillSelectionFormula to ExportDataToExcel.
' Combo items sit one place after their DataSet rows, because item 0 is always "< все >".
Imports System.Data

Imports System.Data.SqlClient
Imports Microsoft.VisualBasic

Public Class Frm402ToExcel
    ''' <summary>
    ''' Filter values as strings, where an empty string means "no filter" and becomes NULL in the
    ''' procedure call. They are Shared, so every instance of the form sees the same values. Only
    ''' Clear and FillSelectionFormula assign them.
    ''' </summary>
    Public Shared memRESIDENT_ID As String = "" 'ID Резидента
    Public Shared memSCHET_ID As String = "" 'ID Счета
    Public Shared memNSET As String = "" 'nset
    Public Shared memD_BEG As String = "" 'Начальная дата
    Public Shared memD_END As String = "" 'Конечная дата
    Public Shared memDIRECTION As String = "" 'Код направления платежа
    Public Shared memVID_USLUG As String = "" 'код вида работ,услуг,передачи информации,результатов интел-ной деят-ти,опер-ий неторгов. характера
    Public Shared memKVAL As String = "" 'код валюты
    Public Shared memF402_KODOP As String = "" 'код вида операции

    ''' <summary>
    ''' The code reads row SelectedIndex - 1 of this DataSet for the item chosen in cmbResidents,
    ''' because "&lt; все &gt;" is added before the rows are read.
    ''' </summary>
    Private DS_Residents As New DataSet
    Private DS_VID_USLUG As New DataSet 'код вида работ,услуг,передачи информации,результатов интел-ной деят-ти,опер-ийн неторгов. характера
    Private DS_F402_KODOP As New DataSet 'код вида операции

    ''' <summary>
    ''' Refilled each time a specific resident is chosen. Its rows line up with cmbAccounts items
    ''' from index 1 on, just as DS_Residents lines up with cmbResidents.
    ''' </summary>
    Private DS_SCHET As New DataSet 'счета определенного резидента

    ''' <summary>
    ''' Set once in Load and read by Check, which refuses to export while it is False.
    ''' </summary>
    Private ExcelAvailable As Boolean 'наличие Microsoft Excel на компе

    Private Sub Frm402ToExcel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ExcelAvailable = VK.CheckExcel


        GroupBox9.Text = "Полный путь и имя " + VK.ExcelExt.ToUpper + "-файла"
        tbPathToDOC.Text = gAppBCCASPath.Trim
        ' gPathF402 takes priority over gAppBCCASPath, and the file name is always 0409402 plus
        ' the upper-case extension. For example, gPathF402 "C:\Rep" with ExcelExt "xls" gives
        ' "C:\Rep\0409402.XLS". If both paths are blank the box stays empty and CheckFilePath
        ' rejects it.
        If gPathF402.Trim.Length > 0 Then
            tbPathToDOC.Text = gPathF402.Trim + "\0409402." + VK.ExcelExt.ToUpper
        ElseIf gAppBCCASPath.Trim.Length > 0 Then
            tbPathToDOC.Text = tbPathToDOC.Text + "\0409402." + VK.ExcelExt.ToUpper
        End If

        '------
        '« Пользователи Банка
        '------
        cmbResidents.Items.Clear()
        ' Added before the rows are read, so it stays at index 0 and every resident row is shifted
        ' by one.
        cmbResidents.Items.Add("< все >")

        DS_Residents.Clear()
        ' A non-zero return is treated as failure. The list is cleared, the search and select
        ' buttons are disabled, and the rest of Load is skipped, so the later lists stay empty.
        If VK.Read_Residents(CObj(cmbResidents), DS_Residents, True, -1) <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
            btnFindSchet.Enabled = False
            btnSelectAll.Enabled = False
            btnUnSelectAll.Enabled = False
            Exit Sub
        End If
        ' Moving from -1 to 0 raises cmbResidents_SelectedIndexChanged, which already resets
        ' cmbAccounts. The next three lines repeat that reset.
        cmbResidents.SelectedIndex = 0

        cmbAccounts.Items.Clear()
        cmbAccounts.Items.Add("< все >")
        cmbAccounts.SelectedIndex = 0

        ' The direction codes are the single digits 1 to 6. FillSelectionFormula sends the first
        ' character of the chosen item.
        cmbNaprav.Items.Clear()
        cmbNaprav.Items.Add("< все >")
        cmbNaprav.Items.Add("1")
        cmbNaprav.Items.Add("2")
        cmbNaprav.Items.Add("3")
        cmbNaprav.Items.Add("4")
        cmbNaprav.Items.Add("5")
        cmbNaprav.Items.Add("6")
        cmbNaprav.SelectedIndex = 0

        '------
        '« Код валюты
        '------
        cmbKVAL.Items.Clear()
        If VK.VALWRead(cmbKVAL) <> 0 Then
            btnSelectAll.Enabled = False
            btnUnSelectAll.Enabled = False
            Exit Sub
        End If
        ' No currency is selected at start, so by default there is no currency filter.
        cmbKVAL.SelectedIndex = -1

        'Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера
        ChkListVID_USLUG.Items.Clear()
        DS_VID_USLUG.Clear()
        If VK.Read_VID_USLUG_ForCheckedListBox(CObj(ChkListVID_USLUG), DS_VID_USLUG, "") <> 0 Then
            ChkListVID_USLUG.Items.Clear()
            Exit Sub
        End If
        '------
        'Код вида операции
        '------
        ChkListF402_KODOP.Items.Clear()
        DS_F402_KODOP.Clear()
        If VK.Read_F402_KODOP_ForCheckedListBox(CObj(ChkListF402_KODOP), DS_F402_KODOP) <> 0 Then
            ChkListF402_KODOP.Items.Clear()
            Exit Sub
        End If

        ' TabNull is disposed only after both code lists have loaded. Both lists are then fully
        ' checked, so a first run with untouched controls exports every code.
        TabKod402.SelectedTab = TabVID_USLUG
        TabNull.Dispose()
        VK.ChkLstBoxSelectAll(ChkListVID_USLUG)
        VK.ChkLstBoxSelectAll(ChkListF402_KODOP)

        SetLabelsBold(Me)
    End Sub

    ''' <summary>
    ''' Resets every filter to "all" except the code lists, which it unchecks. Check will therefore
    ''' refuse to run until at least one code is checked again.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        If cmbResidents.Items.Count > 0 Then
            cmbResidents.SelectedIndex = 0
        End If

        If cmbAccounts.Items.Count > 0 Then
            cmbAccounts.SelectedIndex = 0
        End If

        txtDREF_C.Text = ""
        txtDREF_PO.Text = ""


        If cmbNaprav.Items.Count > 0 Then
            cmbNaprav.SelectedIndex = 0
        End If

        ' Clears the text rather than the index. tbNameV is cleared by hand because no handler
        ' here clears it on this assignment.
        cmbKVAL.Text = ""

        tbNameV.Text = ""


        ChkIncludeHader.Checked = False
        ChkOpenInExcel.Checked = False

        VK.ChkLstBoxUnSelectAll(ChkListVID_USLUG)
        VK.ChkLstBoxUnSelectAll(ChkListF402_KODOP)
    End Sub


    ''' <summary>
    ''' Both checks always run, so the user can see a message from each. The export starts only when
    ''' both pass.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRun.Click
        Dim ret As Boolean

        ret = Check()

        'Полный путь и имя файла
        Dim retPath As Boolean
        retPath = CheckFilePath()

        If ret And retPath = True Then
            ' Clear must come first. FillSelectionFormula appends the code lists with +=, so
            ' without it a second run would add the new codes onto those from the last run.
            Clear()

            If FillSelectionFormula() = True Then
                ExportDataToExcel()
            End If
        End If
    End Sub

    Private Sub ExportDataToExcel()
        Dim DS_402 As New DataSet

        ' OrElse skips the question for network number "000". Any other user must confirm with OK,
        ' or nothing is exported.
        If gUserNSet = "000" OrElse MsgBox("Внимание !!!" & vbCrLf + vbCrLf + "Вы не имеете доступа ко всей информации." + vbCrLf + "Ваш сетевой номер - " + """" + gUserNSet + """" + vbCrLf + vbCrLf + "Экспорт всей информации, выполняется Пользователем с сетевым номером - ""000""." + vbCrLf + vbCrLf + "Продолжить экспорт информации ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, Me.Text) = vbOK Then
            StatusBarPanel1.Text = "... Ждите. Выполняется экспорт данных в EXCEL..."
            Try
                ' Resident, account and dates are written into the command text as they are, and
                ' an empty one becomes the literal NULL. For example, memRESIDENT_ID "15" and
                ' memSCHET_ID "" give "@RESIDENT_ID = 15 , @SCHET_ID = NULL". Direction, code
                ' lists and currency are referred to as @P_ parameters when set, or as NULL when
                ' empty.
                Dim MySqlDataAdapter As New SqlDataAdapter("EXECUTE F402_EXPORT  @BANK_ID         = " + gBANK_ID.ToString + ", @UID             = " + BCCAS.Current.User.UID.ToString + ", @RESIDENT_ID     = " + CStr(IIf(memRESIDENT_ID.Trim.Length > 0, memRESIDENT_ID.Trim, "NULL")) + " ," + " @SCHET_ID        = " + CStr(IIf(memSCHET_ID.Trim.Length > 0, memSCHET_ID.Trim, "NULL")) + " ," + " @D_BEG           = " + CStr(IIf(memD_BEG.Trim.Length > 0, memD_BEG.Trim, "NULL")).ToString + " ," + " @D_END           = " + CStr(IIf(memD_END.Trim.Length > 0, memD_END.Trim, "NULL")).ToString + " ," + " @VID_DIRECTION   = " + CStr(IIf(memDIRECTION.Trim.Length > 0, "@P_DIRECTION", "NULL")).ToString + " ," + " @VID_USLUG       = " + CStr(IIf(memVID_USLUG.Trim.Length > 0, "@P_VID_USLUG", "NULL")).ToString + " ," + " @F402_KODOP      = " + CStr(IIf(memF402_KODOP.Trim.Length > 0, "@P_F402_KODOP", "NULL")).ToString + " ," + " @KOD_VAL         = " + CStr(IIf(memKVAL.Trim.Length > 0, "@P_KOD_VAL", "NULL")).ToString, gConString)
                MySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@P_DIRECTION", memDIRECTION.Trim)
                MySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@P_VID_USLUG", memVID_USLUG.Trim)
                MySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@P_F402_KODOP", memF402_KODOP.Trim)
                MySqlDataAdapter.SelectCommand.Parameters.AddWithValue("@P_KOD_VAL", memKVAL.Trim)
                MySqlDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                MySqlDataAdapter.Fill(DS_402)

                ' Only the first result table is exported. If the procedure returns no result set,
                ' Tables(0) throws and the Catch shows the error text.
                If DS_402.Tables(0).Rows.Count > 0 Then
                    GALDELIX.ExportToExcel(DS_402, ChkIncludeHader.Checked, tbPathToDOC.Text.Trim, ChkOpenInExcel.Checked)
                    GC.Collect()
                    GC.WaitForPendingFinalizers()
                Else
                    StatusBarPanel1.Text = ""
                    MsgBox("По указанным условиям отбора данных нет.", MsgBoxStyle.Information, Me.Text)
                End If

            Catch ex As Exception
                MsgBox("Ошибка чтения информации." + vbCrLf + ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Finally
                ' Runs on every path, including after an exception, so the status text is cleared
                ' and the connection held in gConString is closed.
                StatusBarPanel1.Text = ""
                gConString.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Tests run in a fixed order. The first one that fails beeps, shows its message, focuses the
    ''' related control where there is one, and returns False, so only one message appears per call.
    ''' </summary>
    Private Function Check() As Boolean
        Dim ret As Boolean = True

        ' The typed code must match a list item exactly. Text that matches nothing is rejected
        ' here even if the user never left the box.
        If cmbKVAL.Text.Trim.Length > 0 AndAlso cmbKVAL.FindStringExact(cmbKVAL.Text.Trim) < 0 Then
            Beep()
            MsgBox("Код валюты отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            cmbKVAL.Focus()
            Return False
        ElseIf txtDREF_C.Text.Trim.Length > 0 And txtDREF_PO.Text.Trim.Length > 0 AndAlso FormatDateForEqual(txtDREF_C.Text) > FormatDateForEqual(txtDREF_PO.Text) Then
            Beep()
            MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
            txtDREF_C.Focus()
            Return False
        ElseIf ChkListVID_USLUG.CheckedIndices.Count = 0 And ChkListF402_KODOP.CheckedIndices.Count = 0 Then
            Beep()
            MsgBox("Необходимо выбрать код вида операции или код вида работ, услуг, передачи информации," + vbCrLf + "результатов интеллектуальной деятельности, операций неторгового характера.", MsgBoxStyle.Exclamation, Me.Text)
            TabKod402.SelectedTab = TabVID_USLUG
            ChkListVID_USLUG.Focus()
            Return False
        ElseIf ExcelAvailable = False Then
            Beep()
            MsgBox("На Вашем компьютере не установлен Microsoft Excel.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return False
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Checks, in order: a path is present, the extension matches ExcelExt in any letter case, a
    ''' directory part is present and exists, and the base name is 1 to 8 characters long. For
    ''' example, "C:\Rep\0409402.xls" passes, while "0409402.xls" fails because it has no directory
    ''' part.
    ''' </summary>
    Private Function CheckFilePath() As Boolean
        Dim ret As Boolean = True

        Try
            '----
            'проверки полного пути и расширения файла
            '----
            If tbPathToDOC.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Введите полный путь и имя " + VK.ExcelExt.ToUpper + "-файла.", MsgBoxStyle.Exclamation, Me.Text)
                tbPathToDOC.Focus()

                Return False
            ElseIf IO.Path.GetExtension(tbPathToDOC.Text.Trim).Trim.ToUpper <> "." + VK.ExcelExt.ToUpper Then
                Beep()
                MsgBox("Укажите файл в формате *." + VK.ExcelExt.ToUpper, MsgBoxStyle.Exclamation, Me.Text)
                tbPathToDOC.Focus()

                Return False
            Else
                ' For a root such as "C:\" GetDirectoryName returns Nothing. The .Trim below then
                ' throws and the Catch shows the invalid-path message, as it does for malformed
                ' paths.
                Dim sPath As String = IO.Path.GetDirectoryName(tbPathToDOC.Text.Trim)

                If sPath.Trim.Length = 0 Then
                    Beep()
                    MsgBox("Укажите полный путь к " + VK.ExcelExt.ToUpper + "-файлу.", MsgBoxStyle.Exclamation, Me.Text)
                    tbPathToDOC.Focus()

                    Return False
                ElseIf IO.Directory.Exists(sPath) = False Then
                    Beep()
                    MsgBox("Указанный путь не соответствует существующей папке на диске.", MsgBoxStyle.Exclamation, Me.Text)
                    tbPathToDOC.Focus()

                    Return False
                Else
                    Dim sName As String = IO.Path.GetFileNameWithoutExtension(tbPathToDOC.Text.Trim)

                    ' "0409402" has 7 characters and passes, while "report2024" has 10 and is
                    ' rejected.
                    If sName.Trim.Length > 8 Then
                        Beep()
                        MsgBox("Слишком длинное имя файла.", MsgBoxStyle.Exclamation, Me.Text)
                        tbPathToDOC.Focus()

                        Return False
                    ElseIf sName.Trim.Length <= 0 Then
                        Beep()
                        MsgBox("Укажите имя файла.", MsgBoxStyle.Exclamation, Me.Text)
                        tbPathToDOC.Focus()

                        Return False
                    End If
                End If
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Недопустимый полный путь к " + VK.ExcelExt.ToUpper + "-файлу.", MsgBoxStyle.Exclamation, Me.Text)
            tbPathToDOC.Focus()

            Return False
        End Try

        Return ret
    End Function

    ''' <summary>
    ''' Resets every shared filter so that values from a previous run cannot leak into the next
    ''' command.
    ''' </summary>
    Private Sub Clear()
        memRESIDENT_ID = ""
        memSCHET_ID = ""
        memNSET = ""
        memD_BEG = ""
        memD_END = ""
        memDIRECTION = ""
        memVID_USLUG = ""
        memKVAL = ""
        memF402_KODOP = ""
    End Sub

    ''' <summary>
    ''' Copies the control values into the shared mem* fields. It returns False only when a code
    ''' list grows too long, and then the run stops with no export.
    ''' </summary>
    Private Function FillSelectionFormula() As Boolean
        Dim ret As Boolean = True

        If ChkListVID_USLUG.CheckedItems.Count > 0 Then
            For i As Integer = 0 To ChkListVID_USLUG.CheckedItems.Count - 1
                ' Each code is wrapped in asterisks and joined with "# ". Codes 10 and 20 give
                ' "*10*# *20*". Rows are picked by checked index, so the list order must match the
                ' DataSet row order.
                memVID_USLUG += "*" + DS_VID_USLUG.Tables(0).Rows(ChkListVID_USLUG.CheckedIndices.Item(i))("KOD").ToString + "*"
                If i <> ChkListVID_USLUG.CheckedIndices.Count - 1 Then
                    memVID_USLUG += "# "
                End If
            Next
        End If

        ' At 3000 characters or more the list is dropped and the user is sent back to that tab.
        ' memF402_KODOP has not been built yet at that point.
        If memVID_USLUG.Trim.Length >= 3000 Then
            Beep()
            MsgBox("Выбрано слишком большое количество кодов вида работ, услуг, передачи информации," + vbCrLf + "результатов интеллектуальной деятельности, операций неторгового характера.", MsgBoxStyle.Exclamation, Me.Text)
            TabKod402.SelectedTab = TabVID_USLUG
            ChkListVID_USLUG.Focus()
            memVID_USLUG = ""
            Return False
        End If


        If ChkListF402_KODOP.CheckedItems.Count > 0 Then
            For i As Integer = 0 To ChkListF402_KODOP.CheckedItems.Count - 1
                memF402_KODOP += "*" + DS_F402_KODOP.Tables(0).Rows(ChkListF402_KODOP.CheckedIndices.Item(i))("KOD").ToString + "*"
                If i <> ChkListF402_KODOP.CheckedIndices.Count - 1 Then
                    memF402_KODOP += "# "
                End If
            Next
        End If

        If memF402_KODOP.Trim.Length >= 3000 Then
            Beep()
            MsgBox("Выбрано слишком большое количество кодов вида операций.", MsgBoxStyle.Exclamation, Me.Text)
            TabKod402.SelectedTab = TabF402_KODOP
            ChkListF402_KODOP.Focus()
            memF402_KODOP = ""
            Return False
        End If

        '----
        'Резидент
        '----
        If cmbResidents.SelectedIndex > 0 Then
            ' The offset of one skips the "< все >" item. Index 0, or -1 when nothing is selected,
            ' leaves the filter empty.
            memRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString
        Else
            memRESIDENT_ID = ""
        End If
        '----
        'Счет
        '----
        If cmbAccounts.SelectedIndex > 0 Then
            ' After a resident change cmbAccounts has no selection, index -1, so no account filter
            ' is sent until the user picks an account.
            memSCHET_ID = DS_SCHET.Tables(0).Rows(cmbAccounts.SelectedIndex - 1)("SCHET_ID").ToString
        Else
            memSCHET_ID = ""
        End If
        '
        If gUserNSet.Trim.Length > 0 Then
            memNSET = gUserNSet.Trim
        Else
            memNSET = ""
        End If
        '----
        'Начальная и конечная даты
        '----
        If txtDREF_C.Text.Trim.Length > 0 Then
            memD_BEG = FormatDateForSQL(txtDREF_C.Text.Trim)
        Else
            memD_BEG = ""
        End If

        If txtDREF_PO.Text.Trim.Length > 0 Then
            memD_END = FormatDateForSQL(txtDREF_PO.Text.Trim)
        Else
            memD_END = ""
        End If
        '----
        'Код направления платежа
        '----
        If cmbNaprav.SelectedIndex > 0 Then
            ' Takes only the first character of the item. Item "3" gives "3".
            memDIRECTION = cmbNaprav.Text.Trim.Substring(0, 1)
        Else
            memDIRECTION = ""
        End If
        'Код валюты
        '----
        If cmbKVAL.Text.Trim.Length > 0 Then
            ' The typed text is used as it is. Check has already made sure it matches a list item.
            memKVAL = cmbKVAL.Text.Trim
        Else
            memKVAL = ""
        End If

        Return ret
    End Function

    'при нажатии клавиши Ввод переходим в следующее поле ввода
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        ' Pressing Enter moves focus along a fixed loop: residents, accounts, start date, end
        ' date, currency, direction, and back to residents.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbAccounts.Focus()
        End If
    End Sub

    ''' <summary>
    ''' For a specific resident, the account list is rebuilt with "&lt; все &gt;" first and then
    ''' that resident's accounts. A RESIDENT_ID of 0 or less leaves the list empty and returns
    ''' before the buttons are updated. A failed read also empties it, including "&lt; все &gt;".
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        Dim ret As Integer

        If cmbResidents.SelectedIndex > 0 Then

            cmbAccounts.Items.Clear()

            If Convert.ToInt32(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then

                DS_SCHET.Clear()
                cmbAccounts.Items.Add("< все >")
                ret = VK.Read_Schet_For_Otchet_With_DS(cmbAccounts, CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")), DS_SCHET)
            Else
                cmbAccounts.Items.Clear()
                Exit Sub
            End If

            If ret <> 0 Then
                cmbAccounts.Items.Clear()
            End If
        Else
            cmbAccounts.Items.Clear()
            cmbAccounts.Items.Add("< все >")
            cmbAccounts.SelectedIndex = 0
        End If

        ' Search is enabled only when there is more than the "< все >" item to search.
        If cmbResidents.Items.Count > 1 Then
            btnFindResident.Enabled = True
        Else
            btnFindResident.Enabled = False
        End If

        If cmbAccounts.Items.Count > 1 Then
            btnFindSchet.Enabled = True
        Else
            btnFindSchet.Enabled = False
        End If
    End Sub

    'при нажатии клавиши Ввод переходим в следующее поле ввода
    Private Sub cmbAccounts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbAccounts.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            txtDREF_C.Focus()
        End If
    End Sub

    'при нажатии клавиши Ввод переходим в следующее поле ввода
    Private Sub txtDREF_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDREF_C.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            txtDREF_PO.Focus()
        End If
    End Sub

    Private Sub txtDREF_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_C.LostFocus
        ' Runs FormatInputDate on the start date each time its box loses focus.
        FormatInputDate(txtDREF_C, True)
    End Sub

    Private Sub txtDREF_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_C.TextChanged
        ' Runs FiltrInputDate on every text change in the start date box, including changes made
        ' by code such as the month dialog.
        FiltrInputDate(txtDREF_C)
    End Sub

    'при нажатии клавиши Ввод переходим в следующее поле ввода
    Private Sub txtDREF_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDREF_PO.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbKVAL.Focus()
        End If
    End Sub

    Private Sub txtDREF_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_PO.LostFocus
        FormatInputDate(txtDREF_PO, True)
    End Sub

    Private Sub txtDREF_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDREF_PO.TextChanged
        FiltrInputDate(txtDREF_PO)
    End Sub

    'при нажатии клавиши Ввод переходим в следующее поле ввода
    Private Sub cmbNaprav_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNaprav.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbResidents.Focus()
        End If
    End Sub

    'при нажатии клавиши Ввод переходим в следующее поле ввода
    Private Sub cmbKVAL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKVAL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbNaprav.Focus()
        End If
    End Sub

    Private Sub cmbKVAL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVAL.LostFocus
        ' When the code is erased by typing, no selection change happens, so the currency name is
        ' cleared here instead.
        If Len(cmbKVAL.Text.Trim) = 0 Then
            tbNameV.Text = ""
        End If
    End Sub

    Private Sub cmbKVALP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVAL.SelectedIndexChanged
        Dim sNameV As String = ""

        ' A zero return is treated as "found" and the name is shown. Any other value blanks the
        ' name.
        If VK.VALW_GetName(cmbKVAL.Text.Trim, sNameV) = 0 Then
            tbNameV.Text = sNameV
        Else
            tbNameV.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Catches unknown codes typed by hand as soon as the box is validated, and puts focus back in
    ''' the box. Check repeats the test at run time.
    ''' </summary>
    Private Sub cmbKVAL_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVAL.Validated
        Dim sNameV As String = ""

        If cmbKVAL.Text.Trim.Length <> 0 Then
            If VK.VALW_GetName(cmbKVAL.Text.Trim, sNameV) = 0 Then
                tbNameV.Text = sNameV
            Else
                tbNameV.Text = ""
                MsgBox("Код валюты отсутствует в справочнике", MsgBoxStyle.Exclamation, Me.Text)
                cmbKVAL.Focus()
            End If
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(CObj(cmbResidents), True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub btnFindPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindSchet.Click
        ELSANOR.REFRESH.FindInCmb(CObj(cmbAccounts), False, False, "", Nothing)
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        ' Acts only on the list of the tab currently shown, so the other list keeps its checks.
        If TabKod402.SelectedTab Is TabVID_USLUG Then
            VK.ChkLstBoxSelectAll(ChkListVID_USLUG)
        ElseIf TabKod402.SelectedTab Is TabF402_KODOP Then
            VK.ChkLstBoxSelectAll(ChkListF402_KODOP)
        End If
    End Sub

    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        If TabKod402.SelectedTab Is TabVID_USLUG Then
            VK.ChkLstBoxUnSelectAll(ChkListVID_USLUG)
        ElseIf TabKod402.SelectedTab Is TabF402_KODOP Then
            VK.ChkLstBoxUnSelectAll(ChkListF402_KODOP)
        End If
    End Sub

    ''' <summary>
    ''' Drops the carriage-return character that follows Enter, so moving focus in the KeyDown
    ''' handlers is the only effect of the key.
    ''' </summary>
    Private Sub Frm402ToExcel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbAccounts_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbAccounts.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKVAL_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKVAL.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbNaprav_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNaprav.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbResidents_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbResidents.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        ' The dialog is disposed right after it closes, and its Disposed handler copies the chosen
        ' folder into the path box.
        FolderBrowserDialog.ShowDialog()
        FolderBrowserDialog.Dispose()
    End Sub

    Private Sub FolderBrowserDialog_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolderBrowserDialog.Disposed
        ' Only the folder is copied, with no file name. For example, "C:\Rep" fails the extension
        ' check until the user types a file name. After Cancel, SelectedPath is still "" because
        ' it was reset here last time, so the box is left alone.
        If FolderBrowserDialog.SelectedPath.Trim.Length > 0 Then
            tbPathToDOC.Text = FolderBrowserDialog.SelectedPath
            FolderBrowserDialog.SelectedPath = ""
        End If
    End Sub

    Private Sub cmbNaprav_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmbNaprav.MouseMove
    End Sub

    Private Sub cmbAccounts_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAccounts.SelectedIndexChanged
        If cmbAccounts.SelectedIndex > 0 Then 'если выбран конкретный счет
            ' Replaces the item text with the account number from row SelectedIndex - 1 and shows
            ' that account's currency code.
            cmbAccounts.Text = DS_SCHET.Tables(0).Rows(cmbAccounts.SelectedIndex - 1)("N_SCHET")
            tbKodValwSchet.Text = DS_SCHET.Tables(0).Rows(cmbAccounts.SelectedIndex - 1)("KODV")
        Else
            tbKodValwSchet.Text = ""
        End If

        If cmbAccounts.Items.Count > 1 Then
            btnFindSchet.Enabled = True
        Else
            btnFindSchet.Enabled = False
        End If
    End Sub


    Private Sub cmbAccounts_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAccounts.LostFocus
        ' Clears the currency shown for the account when the account text was erased by typing.
        If cmbAccounts.Text.Trim.Length = 0 Then
            tbKodValwSchet.Text = ""
        End If
    End Sub

    Private Sub btnMonth_DREF_C_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DREF_C.Click
        Dim frmMonthDialog As FrmMonth

        ' Opens the month dialog on the current text. An empty sDate, for example after the dialog
        ' was simply closed, keeps the old value.
        frmMonthDialog = New FrmMonth(txtDREF_C.Text.Trim, False)
        frmMonthDialog.ShowDialog()
        txtDREF_C.Text = IIf(frmMonthDialog.sDate.Trim.Length > 0, frmMonthDialog.sDate.Trim, txtDREF_C.Text)
        frmMonthDialog.Dispose()
    End Sub

    Private Sub btnMonth_DREF_PO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DREF_PO.Click
        Dim frmMonthDialog As FrmMonth

        ' Same as for the start date: an empty sDate from the dialog leaves the end date
        ' unchanged.
        frmMonthDialog = New FrmMonth(txtDREF_PO.Text.Trim, False)
        frmMonthDialog.ShowDialog()
        txtDREF_PO.Text = IIf(frmMonthDialog.sDate.Trim.Length > 0, frmMonthDialog.sDate.Trim, txtDREF_PO.Text)
        frmMonthDialog.Dispose()
    End Sub
End Class
