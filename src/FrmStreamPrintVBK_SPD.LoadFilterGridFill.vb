' Lets the user filter documents and check print options before printing them, and keeps the
' output folder settings between sessions. On load, the group list is filled behind a leading "<
' все >" item, every date box is set to today and the grid gets a first unfiltered load. The saved
' folder and subfolder flag are then read back. BtnFilter runs CheckConditions, turns the combo
' positions into group and resident IDs and passes them to FillgridDOC, which calls the
' PRINT_VBK_SPD procedure and refreshes gridDOC. BtnClear resets the filters and reloads, and
' closing the form writes the folder settings back to the ini file.
Imports BCCAS.Message
Imports VBRus
Imports System.Data.SqlClient
Imports BCCAS.Security
Partial Public Class FrmStreamPrintVBK_SPD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Запись в строковом виде числа
    ''' </summary>
    Public Function GetTextByNumber(ByVal Number As Integer, ByVal Name As String) As String
        ' Picks the Russian plural ending from the decimal digits. If the last two digits are 11
        ' to 14 the ending is "ов". Otherwise the last digit decides: 1 adds nothing, 2 to 4 adds
        ' "а", and 0 or 5 to 9 adds "ов". Examples: 21 gives "21 Name", 23 gives "23 Nameа" and
        ' 112 gives "112 Nameов".
        Dim st = CStr(Number)
        If st.Length > 1 Then
            Dim s = st.Substring(st.Length - 2, 2)
            ' The teens must be checked before the last digit, or 11 would take the singular form
            ' and 12 would take "а".
            If s = "11" Or s = "12" Or s = "13" Or s = "14" Then
                GetTextByNumber = Number.ToString & " " & Name & "ов"
                Exit Function
            End If
        End If
        Select Case CInt(st.Substring(st.Length - 1, 1))
            Case 0, 5, 6, 7, 8, 9
                GetTextByNumber = Number.ToString & " " & Name & "ов"
            Case 1
                GetTextByNumber = Number.ToString & " " & Name
            Case 2, 3, 4
                GetTextByNumber = Number.ToString & " " & Name & "а"
            Case Else
                GetTextByNumber = Number.ToString & " " & Name
        End Select
    End Function




    ''' <summary>
    ''' Saves the folder path and the subfolder flag, stored as "1" or "0", for the next session. A
    ''' write failure only shows a warning, and the form still closes.
    ''' </summary>
    Private Sub FrmStreamPrintVBK_SPD_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Try
            SetPrivateIni(gAppName, "PRINT_VBK_SPD_DIR_NAME", tbPathToFile.Text, gBCCASSETFileName)
            SetPrivateIni(gAppName, "PRINT_VBK_CHK_CRT_SUBDIR", IIf(chkCreateDirectory.Checked = True, "1", "0"), gBCCASSETFileName)
        Catch ex As Exception
            BCCAS.Message.Warning("Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName, ex.Message, "Ошибка записи в файл конфигурации")
            Exit Sub
        End Try


    End Sub


    Private Sub FrmStreamPrintVBK_SPD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sPrefix As String = ""


        ' Item 0 is the "< все >" entry, so combo item n matches DS_Groups row n-1; BtnFilter
        ' relies on this offset.
        cmbGroups.Items.Clear()
        cmbGroups.Items.Add("< все >")
        DS_Groups.Clear()
        Read_Groups(cmbGroups, DS_Groups)
        cmbGroups.SelectedIndex = 0

        ' Every range defaults to today, so the first load and any reset show only documents whose
        ' dates fall on today.
        tbD_CLOSE_BEG.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_CLOSE_END.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_OFORM_PEREVOD_BEG.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_OFORM_PEREVOD_END.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_PS_MOD_BEG.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_PS_MOD_END.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_ACCEPT_SPD_BEG.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_ACCEPT_SPD_END.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_ACCEPT_SVO_BEG.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_ACCEPT_SVO_END.Text = Format(Date.Now, "dd.MM.yyyy")
        tbLAST_EVENT_BEG.Text = Format(Date.Now, "dd.MM.yyyy")
        tbLAST_EVENT_END.Text = Format(Date.Now, "dd.MM.yyyy")

        SetLabelsBold(Me)

        ' Zero IDs mean no group or resident filter; FillgridDOC sends them as NULL.
        FillgridDOC(0, 0)

        cmbGroups.Focus()

        ' The settings are read after the grid is loaded. If reading fails, the Exit Sub also
        ' skips ReadTunerFileNameByType.
        Try
            sPrefix = GetPrivateIni(gAppName, "PRINT_VBK_SPD_DIR_NAME", gBCCASSETFileName)
            tbPathToFile.Text = sPrefix
            sPrefix = GetPrivateIni(gAppName, "PRINT_VBK_CHK_CRT_SUBDIR", gBCCASSETFileName)
            ' Any stored value other than "1" leaves the checkbox cleared.
            If sPrefix = "1" Then
                chkCreateDirectory.Checked = True
            Else
                chkCreateDirectory.Checked = False
            End If
        Catch ex As Exception
            BCCAS.Message.Warning("Ошибка чтения информации из файла " & vbCrLf & gBCCASSETFileName, ex.Message, "Ошибка чтения информации из файла конфигурации")
            Exit Sub
        End Try

        ReadTunerFileNameByType()
    End Sub

    ''' <summary>
    ''' Checks the six begin/end date pairs in turn, and only when both boxes of a pair are filled.
    ''' The first pair whose begin date is later than its end date beeps, shows a message, moves
    ''' focus to its begin box and returns False. The order is decided by comparing the values
    ''' FormatDateForEqual returns for the two boxes.
    ''' </summary>
    Private Function CheckConditions() As Boolean
        CheckConditions = False
        If tbD_CLOSE_BEG.Text.Trim.Length > 0 And tbD_CLOSE_END.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_CLOSE_BEG.Text) > FormatDateForEqual(tbD_CLOSE_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_CLOSE_BEG.Focus()
                Exit Function
            End If
        End If
        If tbD_OFORM_PEREVOD_BEG.Text.Trim.Length > 0 And tbD_OFORM_PEREVOD_END.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_OFORM_PEREVOD_BEG.Text) > FormatDateForEqual(tbD_OFORM_PEREVOD_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_OFORM_PEREVOD_BEG.Focus()
                Exit Function
            End If
        End If
        If tbD_PS_MOD_BEG.Text.Trim.Length > 0 And tbD_PS_MOD_END.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_PS_MOD_BEG.Text) > FormatDateForEqual(tbD_PS_MOD_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_PS_MOD_BEG.Focus()
                Exit Function
            End If
        End If
        If tbD_ACCEPT_SPD_BEG.Text.Trim.Length > 0 And tbD_ACCEPT_SPD_END.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_ACCEPT_SPD_BEG.Text) > FormatDateForEqual(tbD_ACCEPT_SPD_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_ACCEPT_SPD_BEG.Focus()
                Exit Function
            End If
        End If
        If tbD_ACCEPT_SVO_BEG.Text.Trim.Length > 0 And tbD_ACCEPT_SVO_END.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbD_ACCEPT_SVO_BEG.Text) > FormatDateForEqual(tbD_ACCEPT_SVO_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbD_ACCEPT_SVO_BEG.Focus()
                Exit Function
            End If
        End If
        If tbLAST_EVENT_BEG.Text.Trim.Length > 0 And tbLAST_EVENT_END.Text.Trim.Length > 0 Then
            If FormatDateForEqual(tbLAST_EVENT_BEG.Text) > FormatDateForEqual(tbLAST_EVENT_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbLAST_EVENT_BEG.Focus()
                Exit Function
            End If
        End If
        CheckConditions = True


    End Function

    ''' <summary>
    ''' Checks the print options in a fixed order and stops at the first failure, with a message and
    ''' focus on the control at fault. The order is: at least one document type, at least one output
    ''' method, a folder path when printing to file, and at least one chosen grid row.
    ''' </summary>
    Private Function CheckPrint() As Boolean
        CheckPrint = False
        If ChkPrintUK.Checked = False And ChkPrintVBK.Checked = False And ChkPrintSPD.Checked = False Then
            BCCAS.Message.Information("Выберите вид документов для печати.", Me.Text)
            ChkPrintUK.Focus()
            Exit Function
        End If
        If ChkPrintToPrinter.Checked = False AndAlso ChkPrintToFile.Checked = False Then
            BCCAS.Message.Information("Выберите способ печати.", Me.Text)
            ChkPrintToPrinter.Focus()
            Exit Function
        End If
        If ChkPrintToFile.Checked = True Then
            If tbPathToFile.Text.Trim.Length = 0 Then
                BCCAS.Message.Information("Укажите путь к каталогу с файлами.", Me.Text)
                tbPathToFile.Focus()
                Exit Function
            Else
                Try
                    ' A missing folder is created while checking, so this step has a side effect.
                    ' Any exception, such as one from invalid path characters, is reported as a
                    ' wrong path.
                    If Not System.IO.Directory.Exists(tbPathToFile.Text.Trim) Then
                        System.IO.Directory.CreateDirectory(tbPathToFile.Text.Trim)
                    End If
                Catch ex As Exception
                    BCCAS.Message.Information("Неверный путь к каталогу с файлами.", Me.Text)
                    tbPathToFile.Focus()
                    Exit Function
                End Try
            End If
        End If

        If gridDOC.ChosenRowCount = 0 Then
            BCCAS.Message.Information("Не выбраны документы для печати.", Me.Text)
            gridDOC.Focus()
            Exit Function
        End If

        CheckPrint = True


    End Function


    ''' <summary>
    ''' Passing 0 for either ID sends NULL, which removes that filter. A date parameter is added
    ''' only when its box is not blank, so an empty box leaves that bound to whatever default the
    ''' procedure has.
    ''' </summary>
    Private Sub FillgridDOC(ByVal GROUP_ID As Integer, ByVal RESIDENT_ID As Integer)

        Dim sqlCmd As SqlCommand


        sqlCmd = BCCAS.Current.Sql.NewSqlCommand("PRINT_VBK_SPD", Data.CommandType.StoredProcedure)
        With sqlCmd.Parameters()
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@GROUP_ID", IIf(GROUP_ID = 0, DBNull.Value, GROUP_ID))
            .AddWithValue("@RESIDENT_ID", IIf(RESIDENT_ID = 0, DBNull.Value, RESIDENT_ID))

            If tbD_CLOSE_BEG.Text.Trim.Length > 0 Then
                .AddWithValue("@D_CLOSE_BEG", Convert_DDdotMMdotYYYY_To_Date(tbD_CLOSE_BEG.Text))
            End If
            If tbD_CLOSE_END.Text.Trim.Length > 0 Then
                .AddWithValue("@D_CLOSE_END", Convert_DDdotMMdotYYYY_To_Date(tbD_CLOSE_END.Text))
            End If
            If tbD_OFORM_PEREVOD_BEG.Text.Trim.Length > 0 Then
                .AddWithValue("@D_OFORM_PEREVOD_BEG", Convert_DDdotMMdotYYYY_To_Date(tbD_OFORM_PEREVOD_BEG.Text))
            End If
            If tbD_OFORM_PEREVOD_END.Text.Trim.Length > 0 Then
                .AddWithValue("@D_OFORM_PEREVOD_END", Convert_DDdotMMdotYYYY_To_Date(tbD_OFORM_PEREVOD_END.Text))
            End If
            If tbD_PS_MOD_BEG.Text.Trim.Length > 0 Then
                .AddWithValue("@D_PS_MOD_BEG", Convert_DDdotMMdotYYYY_To_Date(tbD_PS_MOD_BEG.Text))
            End If
            If tbD_PS_MOD_END.Text.Trim.Length > 0 Then
                .AddWithValue("@D_PS_MOD_END", Convert_DDdotMMdotYYYY_To_Date(tbD_PS_MOD_END.Text))
            End If
            If tbD_ACCEPT_SPD_BEG.Text.Trim.Length > 0 Then
                .AddWithValue("@D_ACCEPT_SPD_BEG", Convert_DDdotMMdotYYYY_To_Date(tbD_ACCEPT_SPD_BEG.Text))
            End If
            If tbD_ACCEPT_SPD_END.Text.Trim.Length > 0 Then
                .AddWithValue("@D_ACCEPT_SPD_END", Convert_DDdotMMdotYYYY_To_Date(tbD_ACCEPT_SPD_END.Text))
            End If

            If tbD_ACCEPT_SVO_BEG.Text.Trim.Length > 0 Then
                .AddWithValue("@D_ACCEPT_SVO_BEG", Convert_DDdotMMdotYYYY_To_Date(tbD_ACCEPT_SVO_BEG.Text))
            End If
            If tbD_ACCEPT_SVO_END.Text.Trim.Length > 0 Then
                .AddWithValue("@D_ACCEPT_SVO_END", Convert_DDdotMMdotYYYY_To_Date(tbD_ACCEPT_SVO_END.Text))
            End If

            If tbLAST_EVENT_BEG.Text.Trim.Length > 0 Then
                .AddWithValue("@LAST_EVENT_TIME_BEG", Convert_DDdotMMdotYYYY_To_Date(tbLAST_EVENT_BEG.Text))
            End If
            If tbLAST_EVENT_END.Text.Trim.Length > 0 Then
                .AddWithValue("@LAST_EVENT_TIME_END", Convert_DDdotMMdotYYYY_To_Date(tbLAST_EVENT_END.Text))
            End If

            ' "All" sends NULL, "open" sends "2" and "closed" sends "1". If no radio button is
            ' checked, @TYPE_CLOSE is left out.
            If RadiobtnAllUK.Checked = True Then
                .AddWithValue("@TYPE_CLOSE", DBNull.Value)
            ElseIf RadiobtnOpenUK.Checked = True Then
                .AddWithValue("@TYPE_CLOSE", "2")
            ElseIf RadiobtnCloseUK.Checked = True Then
                .AddWithValue("@TYPE_CLOSE", "1")
            End If
        End With

        ' On failure the grid keeps its previous rows and only a message is shown.
        Dim ret = BCCAS.Security.Sql.ExecuteQuery(sqlCmd)
        If ret.Status = ExecuteCommandStatus.Success Then
            gridDOC.UpdateDataSource(ret.DT)
        Else
            BCCAS.Message.Information("Произошла ошибка при чтении списка документов:", ret.Error.Message, "")
        End If

    End Sub

    ''' <summary>
    ''' Builds a per-resident folder under tbPathToFile, with invalid file-name characters replaced
    ''' by "_", creates it if it is missing, and returns the path ending in "\". The path text must
    ''' not be empty, since Substring(Length - 1) throws on an empty string.
    ''' </summary>
    Private Function CheckAndCreateDir(ByVal residentName As String) As String
        Dim sPath As String = tbPathToFile.Text
        If sPath.Substring(sPath.Length - 1, 1) <> "\" Then
            sPath = sPath & "\"
        End If

        residentName = RemoveInvalidFileNameSymbols(residentName, "_")

        sPath = sPath & "\" & residentName & "\"

        If Not System.IO.Directory.Exists(sPath) Then
            System.IO.Directory.CreateDirectory(sPath)
        End If
        Return sPath
    End Function

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub


    Private Sub ChkPrintToPrinter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrintToPrinter.CheckedChanged

        If ChkPrintToPrinter.Checked = True Then
            lbCopies.Visible = True
            nudCopies.Visible = True
            ' The copy count returns to 1 every time printer output is switched on.
            nudCopies.Value = 1
        Else
            lbCopies.Visible = False
            nudCopies.Visible = False
        End If

    End Sub


    Private Sub ChkPrintToFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrintToFile.CheckedChanged

        ' The folder controls can be edited only while file output is selected.
        If ChkPrintToFile.Checked = True Then
            tbPathToFile.Enabled = True
            BtnFolderBrowser.Enabled = True
            chkCreateDirectory.Enabled = True
        Else
            tbPathToFile.Enabled = False
            BtnFolderBrowser.Enabled = False
            chkCreateDirectory.Enabled = False
        End If

    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim folderDlg As New FolderBrowserDialog

        folderDlg.SelectedPath = tbPathToFile.Text
        folderDlg.Description = "Укажите путь к каталогу для файлов с печатными формами документов."
        If folderDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Trailing backslashes and spaces are trimmed, so "D:\Docs\" is stored as "D:\Docs".
            ' CheckAndCreateDir adds the separator back.
            tbPathToFile.Text = folderDlg.SelectedPath.TrimEnd("\"c, " "c)
        End If
        folderDlg.Dispose()
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click

        ' If the index is already 0, it is set to -1 first so that SelectedIndexChanged still
        ' fires when it is set back to 0.
        If cmbGroups.SelectedIndex = 0 Then
            cmbGroups.SelectedIndex = -1
            cmbGroups.SelectedIndex = 0
        Else
            cmbGroups.SelectedIndex = 0
        End If

        tbD_CLOSE_BEG.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_CLOSE_END.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_OFORM_PEREVOD_BEG.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_OFORM_PEREVOD_END.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_PS_MOD_BEG.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_PS_MOD_END.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_ACCEPT_SPD_BEG.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_ACCEPT_SPD_END.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_ACCEPT_SVO_BEG.Text = Format(Date.Now, "dd.MM.yyyy")
        tbD_ACCEPT_SVO_END.Text = Format(Date.Now, "dd.MM.yyyy")
        tbLAST_EVENT_BEG.Text = Format(Date.Now, "dd.MM.yyyy")
        tbLAST_EVENT_END.Text = Format(Date.Now, "dd.MM.yyyy")
        ' Only the group, the dates and the status choice are reset; cmbResidents keeps its
        ' selection. The reload still passes no group or resident filter.
        RadiobtnAllUK.Checked = True

        FillgridDOC(0, 0)

    End Sub


    ''' <summary>
    ''' Filtering runs only after the date ranges pass CheckConditions.
    ''' </summary>
    Private Sub BtnFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFilter.Click
        If CheckConditions() = True Then
            Dim pGR_ID As Integer = 0
            Dim pRES_ID As Integer = 0
            ' Index 0 is the "all" item and leaves the ID at 0. Any other index n reads row n-1;
            ' for example, index 3 reads DS_Groups row 2. The same one-item offset is assumed for
            ' cmbResidents and DS_Residents.
            If cmbGroups.SelectedIndex > 0 Then
                pGR_ID = CInt(DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID"))
            End If
            If cmbResidents.SelectedIndex > 0 Then
                pRES_ID = CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))
            End If
            FillgridDOC(pGR_ID, pRES_ID)
        End If
    End Sub


End Class
