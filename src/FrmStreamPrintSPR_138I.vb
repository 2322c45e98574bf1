' Filters a bank's documents by client group, client, document type, status, three date ranges and
' an optional PS. It loads the matching rows into gridSPR through a stored procedure. The rows the
' user ticks are then sent to a report viewer for printing, file export or both. The three
' datasets hold the rows behind the group, client and PS combo boxes. Each combo starts with a "<
' все >" placeholder at index 0, so combo item i maps to dataset row i - 1 everywhere. Choosing a
' group reloads the clients, choosing a client reloads the PS list, and printing runs CheckPrint
' before MakeStreamPrintSPR, which assumes everything that check enforces.
Imports BCCAS
Imports BCCAS.Current
Imports BCCAS.Entities
Imports BCCAS.Entities.Structures
Imports BCCAS.Security
Imports System.Data.SqlClient
Imports System.IO
Imports BCCAS.Data
Imports BCCAS.Data.GridView

Public Class FrmStreamPrintSPR_138I
    ''' <summary>
    ''' Rows behind cmbGroups after the placeholder; combo index i reads GROUP_ID from row i - 1.
    ''' </summary>
    Dim DS_Groups As New DataSet
    ''' <summary>
    ''' Rows behind cmbResidents; RESIDENT_ID, INN and NAMER_S are read from row SelectedIndex - 1
    ''' when filtering and printing.
    ''' </summary>
    Dim DS_Residents As New DataSet
    ''' <summary>
    ''' Rows behind cmbPS; FillgridSPR takes PS_ID from row SelectedIndex - 1 when a concrete PS is
    ''' chosen.
    ''' </summary>
    Dim DS_PS As New DataSet

    ''' <summary>
    ''' Builds "&lt;number&gt; &lt;noun&gt;" with the Russian plural ending chosen from the number's
    ''' last digits; it is used for the count in the print confirmation. Worked: 1 gives "1
    ''' документ", 3 gives "3 документа", 5 gives "5 документов", 21 gives "21 документ", and 112
    ''' gives "112 документов" because its last two digits are 12.
    ''' </summary>
    Public Function GetTextByNumber(ByVal Number As Integer, ByVal Name As String) As String
        Dim Num As String
        Dim ReturnText As String
        'Присвоение номера строковой переменной для удобства дальнейших действий с ней
        Num = Number
        'Проверка на наличие чисел от 11 до 14, т.к. для этих чисел будем придавать окончание "ов" любой длины
        If Num.Length > 1 Then
            'Выделяем 2 последние цифры, если числовое значение данных цифр равно 11, 12, 13 или 14
            'То придаваем окончание "ов", в противном случае ничего не придаем и выходим из условия
            Select Case Num.Substring(Num.Length - 2, 2)
                Case "11", "12", "13", "14"
                    ReturnText = Number.ToString & " " & Name & "ов"
                    Return ReturnText
            End Select
        End If
        'Выделяем последнюю цифру числа и производим проверку, к какому диапазону относится цифра и значение на конце
        'В зависимости от её значения, расставляем правильные окончания
        Select Case CInt(Num.Substring(Num.Length - 1, 1))
            ' Digit 0 lands here as well, so 10, 20 and 100 all take "ов".
            Case 0, 5, 6, 7, 8, 9
                ReturnText = Number.ToString & " " & Name & "ов"
            Case 1
                ReturnText = Number.ToString & " " & Name
            Case 2, 3, 4
                ReturnText = Number.ToString & " " & Name & "а"
            Case Else
                ReturnText = Number.ToString & " " & Name
        End Select
        Return ReturnText
    End Function

    ''' <summary>
    ''' Order matters here. Setting cmbGroups.SelectedIndex to 0 after the clear raises
    ''' cmbGroups_SelectedIndexChanged, which loads the clients for all groups before the grid is
    ''' first filled with RESIDENT_ID 0.
    ''' </summary>
    Private Sub FrmStreamPrintSPR_138I_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Заполнение группы клиентов банка
        cmbGroups.Items.Clear()
        cmbGroups.Items.Add("< все >")
        DS_Groups.Clear()
        ' Groups are appended after the placeholder added above, which is why every group lookup
        ' subtracts 1 from the combo index.
        VK.Read_Groups(cmbGroups, DS_Groups)
        cmbGroups.SelectedIndex = 0
        'Инициализация начального состояния фильтров
        cmbSPR_TYPE.SelectedIndex = 0
        SetLabelsBold(Me)
        'Заполнение гриц справками
        FillgridSPR(0)

        cmbGroups.Focus()
    End Sub

    ''' <summary>
    ''' Guards the filter button. A concrete client must be chosen (index 0 is the placeholder) and
    ''' at least one status box must be ticked. Otherwise it shows a message and returns False,
    ''' without moving focus as CheckPrint does.
    ''' </summary>
    Private Function CheckConditions() As Boolean
        Dim Res As Boolean
        If cmbResidents.SelectedIndex = 0 Then
            Message.Information("Выберите Клиента Банка.", Me.Text)
            Res = False
        ElseIf chkSPR_First.Checked = False AndAlso chkSPR_Kor.Checked = False Then
            Message.Information("Выберите статус справок (первичные / корректирующие).", Me.Text)
            Res = False
        Else
            Res = True
        End If
        Return Res
    End Function

    ''' <summary>
    ''' Checks client, output mode, target folder and ticked rows in that order. It stops at the
    ''' first failure with a message and focus on that control. When file output is on, it also
    ''' creates the folder, so the folder can exist even if the later row check fails.
    ''' </summary>
    Private Function CheckPrint() As Boolean
        Dim Res As Boolean
        ' MakeStreamPrintSPR reads the client at SelectedIndex - 1, so a concrete client is required.
        If cmbResidents.SelectedIndex < 1 Then
            Message.Information("Выберите Клиента Банка.", Me.Text)
            cmbResidents.Focus()
            Return False
        End If
        If ChkPrintToPrinter.Checked = False AndAlso ChkPrintToFile.Checked = False Then
            Message.Information("Выберите способ печати.", Me.Text)
            ChkPrintToPrinter.Focus()
            Res = False
        Else
            If ChkPrintToFile.Checked = True Then
                'Проверка заполнения поля "Путь"
                If tbPathToFile.Text.Trim.Length = 0 Then
                    Message.Information("Укажите путь к каталогу с файлами.", Me.Text)
                    tbPathToFile.Focus()
                    Return False
                End If
                'Проверка, существует ли путь к каталогу, и в случае несуществующего пути - создаем его
                Try
                    ' Directory.CreateDirectory also creates missing intermediate folders. Any
                    ' exception from it or from Exists, such as bad characters or no rights,
                    ' becomes a message instead of reaching the print loop.
                    If Directory.Exists(tbPathToFile.Text.Trim) = False Then
                        Directory.CreateDirectory(tbPathToFile.Text.Trim)
                    End If
                Catch ex As Exception
                    Message.Information("Неверный путь к каталогу с файлами.", Me.Text)
                    tbPathToFile.Focus()
                    Return False
                End Try
            End If
            'Проверка, что таблица не пустая
            If gridSPR.ChosenRowCount = 0 Then
                Message.Information("Не выбраны документы для печати.", Me.Text)
                gridSPR.Focus()
                Res = False
            Else
                Res = True
            End If
        End If
        Return Res
    End Function

    ''' <summary>
    ''' Runs SPR_SELECT_BY_RESIDENT_ID and replaces the grid's data source with the result.
    ''' RESIDENT_ID 0 is passed at load and after clearing, while the filter button passes the
    ''' chosen client's id. On failure the error text is shown and the grid keeps its previous rows.
    ''' </summary>
    Private Sub FillgridSPR(ByVal RESIDENT_ID As Integer)
        Dim cmd = Current.Sql.NewSqlCommand("SPR_SELECT_BY_RESIDENT_ID", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Bank.ID)
            .AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            ' The combo's index itself is sent as the type code, so the order of cmbSPR_TYPE items
            ' must match the codes the procedure expects.
            .AddWithValue("@SPR_TYPE", cmbSPR_TYPE.SelectedIndex)
            ' Empty date boxes add no parameter at all, so each bound of each range is independent
            ' and only sent when typed.
            If tbD_SPR_BEG.Text.Trim.Length > 0 Then .AddWithValue("@SPR_DATE_BEG", Convert_DDdotMMdotYYYY_To_Date(tbD_SPR_BEG.Text))
            If tbD_SPR_END.Text.Trim.Length > 0 Then .AddWithValue("@SPR_DATE_END", Convert_DDdotMMdotYYYY_To_Date(tbD_SPR_END.Text))
            If tbD_PRED_BEG.Text.Trim.Length > 0 Then .AddWithValue("@SPR_D_PRED_BEG", Convert_DDdotMMdotYYYY_To_Date(tbD_PRED_BEG.Text))
            If tbD_PRED_END.Text.Trim.Length > 0 Then .AddWithValue("@SPR_D_PRED_END", Convert_DDdotMMdotYYYY_To_Date(tbD_PRED_END.Text))
            If tbD_ACCEPT_BEG.Text.Trim.Length > 0 Then .AddWithValue("@SPR_D_ACCEPT_BEG", Convert_DDdotMMdotYYYY_To_Date(tbD_ACCEPT_BEG.Text))
            If tbD_ACCEPT_END.Text.Trim.Length > 0 Then .AddWithValue("@SPR_D_ACCEPT_END", Convert_DDdotMMdotYYYY_To_Date(tbD_ACCEPT_END.Text))
            ' @SPR_KOR is sent only when exactly one status box is ticked: first only gives 1,
            ' corrective only gives 2. With both ticked, or neither, nothing is sent and no status
            ' filter applies.
            If chkSPR_First.Checked <> chkSPR_Kor.Checked Then
                .AddWithValue("@SPR_KOR", IIf(chkSPR_First.Checked = True, 1, 2))
            End If
            ' Index 0 is the placeholder, so the PS filter applies only when a concrete PS row is
            ' selected.
            If cmbPS.SelectedIndex > 0 Then
                .AddWithValue("@PS_ID", DS_PS.Tables(0).Rows(cmbPS.SelectedIndex - 1)("PS_ID"))
            End If
        End With
        Dim QR = Security.Sql.ExecuteQuery(cmd)
        If QR.Status = Security.ExecuteCommandStatus.SUCCESSFUL Then
            gridSPR.UpdateDataSource(QR.DT)
        Else
            Message.Information("Произошла ошибка при чтении списка справок Клиента Банка:", QR.Error.Message, "")
        End If
    End Sub

    ''' <summary>
    ''' Builds a file name without extension. SPR_DATE must have at least 10 characters laid out as
    ''' DD.MM.YYYY, or Substring throws; it is rearranged to YYYYMMDD. Rows without N_PS get the
    ''' SVO_ prefix. Other rows get SPD_ plus N_PS with each "/" turned into "_", so N_PS "12/34"
    ''' yields "..._12_34_&lt;SPR_ID&gt;" and cannot split the path.
    ''' </summary>
    Private Function GetSPR_Filename(ByVal ResidentINN As String, ByVal SPR_DATE As String, ByVal SPR_ID As String, Optional N_PS As String = "") As String

        SPR_DATE = SPR_DATE.Substring(6, 4) & SPR_DATE.Substring(3, 2) & SPR_DATE.Substring(0, 2)
        Dim fn As String = ""

        If N_PS.Length = 0 Then
            fn = "SVO_" & ResidentINN & "_" & SPR_DATE & "_" & SPR_ID
        Else
            'SPD_Идентификационный номер (ИНН) Клиента _ Дата представления СПД в Банк ДДММГГГГ_Номер УК ( ПС)_Регистрационный номер 
            fn = "SPD_" & ResidentINN & "_" & SPR_DATE & "_" & N_PS.Replace("/", "_") & "_" & SPR_ID
        End If
        Return fn
    End Function

    ''' <summary>
    ''' Returns a per-client subfolder under tbPathToFile, creating it when missing. The client name
    ''' first goes through VK.RemoveInvalidFileNameSymbols with "_" as the replacement. It relies on
    ''' CheckPrint having rejected an empty path, since Substring on an empty string would throw.
    ''' </summary>
    Private Function CheckAndCreateDir(ByVal residentName As String) As String
        Dim Res As String = tbPathToFile.Text
        If Res.Substring(Res.Length - 1, 1) <> "\" Then Res &= "\"
        residentName = VK.RemoveInvalidFileNameSymbols(residentName, "_")
        Res = Res & "\" & residentName & "\"
        If Directory.Exists(Res) = False Then
            Directory.CreateDirectory(Res)
        End If
        Return Res
    End Function

#Region " Обработка событий контролов "

    ''' <summary>
    ''' Opens the combo search helper over cmbResidents; this button is disabled when the client
    ''' list came back empty after a return of 16.
    ''' </summary>
    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    ''' <summary>
    ''' Enter is swallowed and focus moves to the next tab stop, so the filter can be filled from
    ''' the keyboard. The same pattern repeats for the other filter controls below.
    ''' </summary>
    Private Sub tbD_SPR_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SPR_BEG.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Each date box is formatted when it loses focus and filtered on every edit. FillgridSPR later
    ''' converts any non-empty text with Convert_DDdotMMdotYYYY_To_Date.
    ''' </summary>
    Private Sub tbD_SPR_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_BEG.LostFocus
        FormatInputDate(tbD_SPR_BEG, True)
    End Sub

    Private Sub tbD_SPR_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_BEG.TextChanged
        FiltrInputDate(tbD_SPR_BEG)
    End Sub

    Private Sub tbD_SPR_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_SPR_END.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_SPR_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_END.LostFocus
        FormatInputDate(tbD_SPR_END, True)
    End Sub

    Private Sub tbD_SPR_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_SPR_END.TextChanged
        FiltrInputDate(tbD_SPR_END)
    End Sub

    ''' <summary>
    ''' Copies apply only to printer output. The counter is reset to 1 every time printing is
    ''' switched on, so a previous count is not carried over.
    ''' </summary>
    Private Sub ChkPrintToPrinter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrintToPrinter.CheckedChanged
        If ChkPrintToPrinter.Checked = True Then
            lbCopies.Visible = True
            nudCopies.Visible = True
            nudCopies.Value = 1
        Else
            lbCopies.Visible = False
            nudCopies.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The path box, folder browser, per-client-folder option and format choice are usable only
    ''' while file output is ticked.
    ''' </summary>
    Private Sub ChkPrintToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrintToFile.CheckedChanged
        If ChkPrintToFile.Checked = True Then
            tbPathToFile.Enabled = True
            BtnFolderBrowser.Enabled = True
            chkCreateDirectory.Enabled = True
            lbFormat.Visible = True
            RadiobtnDOC.Visible = True
            RadiobtnPDF.Visible = True
        Else
            tbPathToFile.Enabled = False
            BtnFolderBrowser.Enabled = False
            lbFormat.Visible = False
            RadiobtnDOC.Visible = False
            RadiobtnPDF.Visible = False
            chkCreateDirectory.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The dialog is disposed whether or not a folder was chosen; cancelling keeps the current path
    ''' text.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim ChosenFolder As New FolderBrowserDialog
        If ChosenFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
            tbPathToFile.Text = ChosenFolder.SelectedPath
        End If
        ChosenFolder.Dispose()
    End Sub

    ''' <summary>
    ''' Resets every filter to its initial state and reloads the grid with no client.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        ' When the group is already at index 0, setting it to -1 and then 0 still raises
        ' cmbGroups_SelectedIndexChanged. That reloads the client list and returns it to the
        ' placeholder.
        If cmbGroups.SelectedIndex = 0 Then
            cmbGroups.SelectedIndex = -1
            cmbGroups.SelectedIndex = 0
        Else
            cmbGroups.SelectedIndex = 0
        End If
        cmbSPR_TYPE.SelectedIndex = 0
        tbD_SPR_BEG.Text = ""
        tbD_SPR_END.Text = ""
        tbD_PRED_BEG.Text = ""
        tbD_PRED_END.Text = ""
        tbD_ACCEPT_BEG.Text = ""
        tbD_ACCEPT_END.Text = ""
        chkSPR_First.Checked = True
        chkSPR_Kor.Checked = True
        FillgridSPR(0)
    End Sub

    ''' <summary>
    ''' Runs only after CheckConditions passes, so a concrete client row exists at SelectedIndex -
    ''' 1.
    ''' </summary>
    Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        If CheckConditions() = True Then
            FillgridSPR(IIf(cmbResidents.SelectedIndex = 0, 0, DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")))
        End If
    End Sub

    ''' <summary>
    ''' Prints and/or exports every ticked grid row for the single chosen client. Client id, INN and
    ''' short name come from DS_Residents. File format and target folder are fixed once before the
    ''' loop. The user confirms the count before any row is sent, and CheckPrint must have passed
    ''' first.
    ''' </summary>
    Private Sub MakeStreamPrintSPR()

        Dim fn As String = ""
        Dim SavePath = ""
        Dim RESIDENT_ID As String = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID").ToString
        Dim RESIDENT_INN As String = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("INN").ToString
        Dim RESIDENT_NAMER_S As String = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("NAMER_S").ToString
        'Количество копий
        Dim Copies As Integer = nudCopies.Value
        'Формат файла
        Dim FileFormat As String = ""
        ' With none of the three format buttons checked, FileFormat stays empty and is passed on
        ' as is.
        If ChkPrintToFile.Checked = True Then
            If RadiobtnDOC.Checked = True Then
                FileFormat = "DOC"
            ElseIf RadiobtnPDF.Checked = True Then
                FileFormat = "PDF"
            ElseIf RadiobtnXLS.Checked = True Then
                FileFormat = "XLS"
            End If
        End If
        If ChkPrintToFile.Checked = True Then
            If chkCreateDirectory.Checked = True Then
                ' The subfolder name is the short name, followed by a space and the INN only when
                ' the INN is not empty.
                SavePath = CheckAndCreateDir(RESIDENT_NAMER_S & IIf(RESIDENT_INN.Length > 0, " " & RESIDENT_INN, ""))
            Else
                'Если каталог не создаём
                If tbPathToFile.Text.Trim.Substring(tbPathToFile.Text.Trim.Length - 1, 1) <> "\" Then
                    SavePath = tbPathToFile.Text.Trim & "\"
                Else
                    SavePath = tbPathToFile.Text.Trim
                End If
            End If
        End If

        Cursor.Current = Cursors.WaitCursor
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = gridSPR.ChosenRowCount
        ProgressBar1.Value = 0
        ' Builds the verb for the question: "печать", "формирование", or "печать / формирование"
        ' when both outputs are on.
        Dim ActionMessage As String = IIf(ChkPrintToPrinter.Checked = True, "печать", "")
        ActionMessage = IIf(ChkPrintToFile.Checked = True, IIf(ActionMessage.Length = 0, "формирование", ActionMessage & " / формирование"), ActionMessage)

        ' Answering No returns before any row is sent; by then the progress bar has already been
        ' sized to ChosenRowCount.
        If Message.Question("Выбрано " & GetTextByNumber(gridSPR.ChosenRowCount, "документ") & ".", "Продолжить " & ActionMessage & " документов?", Me.Text, True) = Windows.Forms.DialogResult.No Then Return

        ' For each row, the file name is built only for file output. The row's N_PS then picks the
        ' report call: empty N_PS uses Print_SPR_VAL_OPR, otherwise Print_SPR_CONFIRM with the
        ' row's PS_ID. The first argument is 1 with Copies for the printer, and 2 with path,
        ' format and a single copy for the file.
        For Each row As DataGridViewRow In gridSPR.ChosenRows
            ProgressBar1.Value += 1
            If ChkPrintToFile.Checked = True Then fn = GetSPR_Filename(RESIDENT_INN, row.Cells("D_SPR").FormattedValue, row.Cells("SPR_ID").FormattedValue, row.Cells("N_PS").FormattedValue)
            If row.Cells("N_PS").FormattedValue.ToString.Length = 0 Then
                'Это справка о ВАЛОП

                If ChkPrintToPrinter.Checked = True Then FrmReportViewer.Print_SPR_VAL_OPR(1, RESIDENT_ID, row.Cells("SPR_ID").FormattedValue, "", "", Copies)

                If ChkPrintToFile.Checked = True Then
                    'Копии не выводим когда идет формирование файла
                    FrmReportViewer.Print_SPR_VAL_OPR(2, RESIDENT_ID, row.Cells("SPR_ID").FormattedValue, SavePath & fn, FileFormat, 1)
                End If

            Else
                'Это справка о Подтверждающих документах + ВАЛОП
                If ChkPrintToPrinter.Checked = True Then FrmReportViewer.Print_SPR_CONFIRM(1, RESIDENT_ID, row.Cells("PS_ID").FormattedValue, row.Cells("SPR_ID").FormattedValue, "", "", Copies)
                If ChkPrintToFile.Checked = True Then
                    'Копии не выводим когда идет формирование файла
                    FrmReportViewer.Print_SPR_CONFIRM(2, RESIDENT_ID, row.Cells("PS_ID").FormattedValue, row.Cells("SPR_ID").FormattedValue, SavePath & fn, FileFormat, 1)
                End If
            End If
        Next
        ' After the loop the bar is reset, a completion message is shown and every row is
        ' unticked, so a second run needs a fresh selection.
        ProgressBar1.Value = 0
        Message.Information("Потоковая печать документов выполнена.", Me.Text)
        gridSPR.ChooseAllRows(False)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The batch runs only after validation. A full garbage collection that waits for pending
    ''' finalizers follows each batch.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If CheckPrint() = True Then
            MakeStreamPrintSPR()
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()
        End If
    End Sub

    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbSPR_TYPE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbSPR_TYPE.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkSPR_First_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSPR_First.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkSPR_Kor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSPR_Kor.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkPrintToPrinter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkPrintToPrinter.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub ChkPrintToFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkPrintToFile.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PRED_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_BEG.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PRED_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PRED_END.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_ACCEPT_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ACCEPT_BEG.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    Private Sub tbD_ACCEPT_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ACCEPT_END.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_PRED_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BEG.LostFocus
        FormatInputDate(tbD_PRED_BEG, True)
    End Sub

    Private Sub tbD_PRED_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_END.LostFocus
        FormatInputDate(tbD_PRED_END, True)
    End Sub

    Private Sub tbD_ACCEPT_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_BEG.LostFocus
        FormatInputDate(tbD_ACCEPT_BEG, True)
    End Sub

    Private Sub tbD_ACCEPT_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_END.LostFocus
        FormatInputDate(tbD_ACCEPT_END, True)
    End Sub

    Private Sub tbD_PRED_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_BEG.TextChanged
        FiltrInputDate(tbD_PRED_BEG)
    End Sub

    Private Sub tbD_PRED_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PRED_END.TextChanged
        FiltrInputDate(tbD_PRED_END)
    End Sub

    Private Sub tbD_ACCEPT_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_BEG.TextChanged
        FiltrInputDate(tbD_ACCEPT_BEG)
    End Sub

    Private Sub tbD_ACCEPT_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_END.TextChanged
        FiltrInputDate(tbD_ACCEPT_END)
    End Sub

    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' GROUP_ID stays -1 for the placeholder. The cleared combo, with its new placeholder, and the
    ''' cleared dataset are then passed to VK.Read_Residents.
    ''' </summary>
    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        'При изменении группы клиентов перечитываем данные 
        Dim GROUP_ID As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID")
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        Dim QR As Integer = VK.Read_Residents(cmbResidents, DS_Residents, True, GROUP_ID)
        ' A return of 16 empties the combo entirely, placeholder included, and disables client
        ' search. Any other value selects the placeholder, which raises
        ' cmbResidents_SelectedIndexChanged and resets the PS list.
        If QR = 16 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
        Else
            cmbResidents.SelectedIndex = 0
            btnFindResident.Enabled = True
        End If
    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        ELSANOR.REFRESH.FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' Each of the six calendar buttons fills one date box: SPR start and end, then PRED start and
    ''' end, then ACCEPT start and end.
    ''' </summary>
    Private Sub btnSelDate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelDate1.Click
        SelectDateFromCalendar(tbD_SPR_BEG)
    End Sub


    Private Sub btnSelDate2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelDate2.Click
        SelectDateFromCalendar(tbD_SPR_END)
    End Sub


    Private Sub btnSelDate3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelDate3.Click
        SelectDateFromCalendar(tbD_PRED_BEG)
    End Sub

    Private Sub btnSelDate4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelDate4.Click
        SelectDateFromCalendar(tbD_PRED_END)
    End Sub

    Private Sub btnSelDate5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelDate5.Click
        SelectDateFromCalendar(tbD_ACCEPT_BEG)
    End Sub

    Private Sub btnSelDate6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelDate6.Click
        SelectDateFromCalendar(tbD_ACCEPT_END)
    End Sub

    ''' <summary>
    ''' Reloads the PS list only for a concrete client; for the placeholder the list holds just
    ''' "&lt; все &gt;".
    ''' </summary>
    Private Sub cmbResidents_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbResidents.SelectedIndexChanged
        If cmbResidents.SelectedIndex > 0 Then
            'Дополнительно заполняется комбо "Номер УК..." при выборе конкретного РЕЗИДЕНТА:
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
            Dim QR As Integer
            ' A RESIDENT_ID of 0 or less empties the PS combo and exits early, which leaves
            ' btnFindPS in its previous state.
            If CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")) > 0 Then
                QR = VK.Read_PS_BY_RESIDENT_ID_AND_VID_KONTR(cmbPS, DS_PS, DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID"), "")
            Else
                cmbPS.Items.Clear()
                Exit Sub
            End If
            ' Only a return of 0 keeps the loaded list with the placeholder selected; any other
            ' value empties the combo.
            If QR = 0 Then
                cmbPS.SelectedIndex = 0
            Else
                cmbPS.Items.Clear()
            End If
        Else
            cmbPS.Items.Clear()
            cmbPS.Items.Add("< все >")
            cmbPS.SelectedIndex = 0
        End If
        ' PS search is enabled only when at least one real PS exists beyond the placeholder.
        If cmbPS.Items.Count > 1 Then
            btnFindPS.Enabled = True
        Else
            btnFindPS.Enabled = False
        End If
    End Sub

    Private Sub btnFindPS_Click(sender As Object, e As EventArgs) Handles btnFindPS.Click
        ELSANOR.REFRESH.FindInCmb(cmbPS, False, False, "", Nothing)
    End Sub

    Private Sub cmbPS_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' lbUK_Info is visible for every type except index 1.
    ''' </summary>
    Private Sub cmbSPR_TYPE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSPR_TYPE.SelectedIndexChanged
        Select Case cmbSPR_TYPE.SelectedIndex
            Case 1 'Справки о подтверждающих документах
                lbUK_Info.Visible = False
            Case Else
                lbUK_Info.Visible = True
        End Select
    End Sub

#End Region

End Class
