' Loads and validates the settings of a form that generates notices for payments, lists the
' matching payments and records generated notices in a journal. The Load handler restores the
' signer's name, position, phone and output format from the INI file. It then calls
' ReadFromIniRekvResident, which sets the resident and client-type flags (PR_REZ, PR_NOTREZ,
' TYPE_B…TYPE_U, NameReport) and refills cmbResidents and DS_Residents. FillGrid later passes
' those same fields and lists to the payment query. btnMake_Click validates with Check, generates
' the notices and saves the signer fields back to the INI file, while WriteToLog records one grid
' row in the journal and returns the procedure's RC.
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports ClosedXML.Excel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data
Imports CrystalDecisions.ReportSource
Imports System.Web

Partial Public Class FrmUVED_RUB
    Inherits Form

    ''' <summary>
    ''' An empty temp path only produces a warning. Any failed INI read exits the handler, which
    ''' skips the rest of the setup: the status combo, the buttons and the grid legend and colours.
    ''' </summary>
    Private Sub FrmUVED_RUB_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If Common.gPathTemp.Trim().Length = 0 Then
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." + vbCrLf +
                   vbCrLf + "Зайдите в пункт главного меню" + vbCrLf +
                   "Файл -> Настройка - > Рабочие каталоги" + vbCrLf +
                   "и укажите каталог для временных файлов" + vbCrLf + "(раздел " + Chr(34) + "3. Прочие каталоги для хранения и обработки информации" + Chr(34) + ")." + vbCrLf,
                        MsgBoxStyle.Information, Me.Text)
        End If
        Dim sTmp As String = ""
        Try
            ' If an INI value is missing or blank, the text box keeps its designer text because
            ' the assignment below only happens for non-blank values.
            sTmp = GetPrivateIni(gAppName, "Letters_FIO", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " + vbCrLf + Common.gBCCASSETFileName + vbCrLf + ex.ToString,
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sTmp.Trim.Length > 0 Then
            TxtFIO.Text = sTmp.Trim
        End If
        sTmp = ""
        Try
            sTmp = GetPrivateIni(gAppName, "Letters_DOL", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " + vbCrLf + Common.gBCCASSETFileName + vbCrLf + ex.ToString,
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sTmp.Trim.Length > 0 Then
            TxtDOLGNOST.Text = sTmp.Trim
        End If
        sTmp = ""
        Try
            sTmp = GetPrivateIni(gAppName, "Letters_TELEFON", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " + vbCrLf + Common.gBCCASSETFileName + vbCrLf + ex.ToString,
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sTmp.Trim.Length > 0 Then
            txtTELEFON.Text = sTmp.Trim
        End If
        ' The default is gBaseDate in dd.MM.yyyy form. Check rejects any date later than this same
        ' value, so the default always passes that rule.
        TxtDATE_MAKE.Text = Format$(Common.gBaseDate, "dd.MM.yyyy")
        Common.FormatInputDate(TxtDATE_MAKE, True)
        TxtFilePath.Text = Common.gPathLetters
        TxtTemplatePath.Text = Common.gPathTemplate
        sTmp = ""
        Try
            sTmp = GetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_RUB", Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " + vbCrLf + Common.gBCCASSETFileName + vbCrLf + ex.ToString,
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sTmp.Trim.Length > 0 Then
            ' Only the exact value "doc" selects DOC, and any other non-blank value selects PDF. A
            ' blank value leaves the radio buttons as designed. btnMake_Click writes back only
            ' "doc" or "pdf".
            If sTmp.Trim = "doc" Then
                rbtnDOC.Checked = True
            Else
                rbtnPDF.Checked = True
            End If
        End If
        ' Runs before any FillGrid call, so the resident and type flags that the query converts to
        ' integers already hold "0" or "1".
        ReadFromIniRekvResident()

        CmbStatusUved.Items.Clear()
        ' Index 0 (blank) makes FillGrid send STATUS_UVED 0, index 1 sends 1 and index 2 sends 2.
        ' btnMake_Click refreshes the grid afterwards only while index 1 is selected.
        CmbStatusUved.Items.Add("")
        CmbStatusUved.Items.Add("Платежи, по которым уведомления не формировались (нет фиксации в Журнале)")
        CmbStatusUved.Items.Add("Платежи, по которым уведомления уже формировались (есть фиксация в Журнале)")
        CmbStatusUved.SelectedIndex = 1
        ' Both buttons stay disabled until FillGrid returns at least one row.
        btnPreview.Enabled = False
        btnMake.Enabled = False
        LbNAMER.Visible = True
        ProgressBar1.Visible = False
        ' The focus, legend and row colouring are configured only when ReadTunerFileName returns
        ' True.
        If ReadTunerFileName() Then
            TxtFIO.Focus()
            Call SetLabelsBold(Me)
            Dim legend As Dictionary(Of Color, String) = New Dictionary(Of Color, String)
            legend.Add(Color.Black, "Платежи, по которым уведомления не формировались (нет фиксации в Журнале)")
            legend.Add(Color.Green, "Платежи, по которым уведомления уже формировались (есть фиксация в Журнале)")
            GridDoc.Legend = legend
            ' A row with a null DATE_MAKE is drawn black and any other row green, matching the two
            ' legend entries and the status filter texts.
            GridDoc.GetRowColor = Function(index As Integer) As Color
                                      If IsDBNull(GridDoc.Item("DATE_MAKE", index).Value) = True Then
                                          Return Color.Black
                                      Else
                                          Return Color.Green
                                      End If
                                  End Function
            ' Binds an empty table so the grid starts with no rows until a selection is run.
            GridDoc.UpdateDataSource(New DataTable)
        End If
    End Sub
    ''' <summary>
    ''' The current flag values are saved first so the resident list is reloaded only when something
    ''' changed, or whenever NameReport is non-empty.
    ''' </summary>
    Private Sub ReadFromIniRekvResident()
        Dim sTmp As String = ""
        Dim sPR_REZ_OLD As String = PR_REZ
        Dim sPR_NOTREZ_OLD As String = PR_NOTREZ
        Dim sTYPE_B_OLD As String = TYPE_B
        Dim sTYPE_F_OLD As String = TYPE_F
        Dim sTYPE_I_OLD As String = TYPE_I
        Dim sTYPE_P_OLD As String = TYPE_P
        Dim sTYPE_U_OLD As String = TYPE_U
        Dim sNameReportOLD As String = NameReport
        sTmp = ""
        ' Read errors are swallowed here and below. sTmp then stays "", and the default branch for
        ' a blank value applies.
        Try
            sTmp = ReadValueFromSetFileByBank_ID(Me.Name.ToUpper + "_BY_REKV_LIST")
        Catch ex As Exception

        End Try
        ' "0" sets NameReport to the upper-cased form name and any other non-blank value clears
        ' it. A blank value leaves NameReport unchanged. FillGrid sends NameReport as
        ' @REPORT_NAME, or NULL when it is empty.
        If sTmp.Trim.Length > 0 Then
            If sTmp = "0" Then
                NameReport = Me.Name.ToUpper
            Else
                NameReport = ""
            End If
        End If
        sTmp = ""
        Try
            sTmp = GetPrivateIni(gAppName, Me.Name.ToUpper + "_UVED_PR_REZ_NOTREZ", Common.gBCCASSETFileName)
        Catch ex As Exception

        End Try
        ' Only "0" yields "0", and everything else, including a missing key, yields "1". For
        ' example, a stored "2" becomes "1". FillGrid converts these strings with CType to
        ' Integer, so they must stay numeric.
        If sTmp.Trim.Length > 0 Then
            If sTmp = "0" Then
                PR_NOTREZ = CStr("0")
            Else
                PR_NOTREZ = CStr("1")
            End If
        Else
            PR_NOTREZ = CStr("1")
        End If
        sTmp = ""
        Try
            sTmp = GetPrivateIni(gAppName, Me.Name.ToUpper + "_UVED_PR_REZ_REZ", Common.gBCCASSETFileName)
        Catch ex As Exception

        End Try
        If sTmp.Trim.Length > 0 Then
            If sTmp = "0" Then
                PR_REZ = CStr("0")
            Else
                PR_REZ = CStr("1")
            End If
        Else
            PR_REZ = CStr("1")
        End If
        ' The per-type flags and the resident list are refreshed only when
        ' TYPES_RESIDENTSReadForDS returns 0. Otherwise they keep their previous values.
        If TYPES_RESIDENTSReadForDS(DS_TypeResidents) = 0 Then
            Dim i As Integer
            Dim sTYPE_RES As String
            For i = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
                sTmp = ""
                sTYPE_RES = ""
                Try
                    ' The key is the upper-cased form name plus "_UVED_TYPE_" plus the type code.
                    ' For example, type "B" reads "<FORM NAME>_UVED_TYPE_B", using the same "0"
                    ' versus anything-else rule as above.
                    sTmp = GetPrivateIni(gAppName, Me.Name.ToUpper + "_UVED_TYPE_" & DS_TypeResidents.Tables(0).Rows(i).Item("TYPE"), Common.gBCCASSETFileName)
                Catch ex As Exception

                End Try
                If sTmp.Trim.Length > 0 Then
                    If sTmp = "0" Then
                        sTYPE_RES = "0"
                    Else
                        sTYPE_RES = "1"
                    End If
                Else
                    sTYPE_RES = "1"
                End If
                ' Only codes B, F, I, P and U have a field. For any other code, a message naming
                ' the type is shown and its flag value is discarded.
                Select Case DS_TypeResidents.Tables(0).Rows(i).Item("TYPE").ToString
                    Case "B"
                        TYPE_B = sTYPE_RES
                    Case "F"
                        TYPE_F = sTYPE_RES
                    Case "I"
                        TYPE_I = sTYPE_RES
                    Case "P"
                        TYPE_P = sTYPE_RES
                    Case "U"
                        TYPE_U = sTYPE_RES
                    Case Else
                        MsgBox("Отсутствует код для типа Клиента Банка: " & DS_TypeResidents.Tables(0).Rows(i).Item("NAME_TYPE"), MsgBoxStyle.Information, Me.Text)
                End Select
            Next
            ' Because of the final condition, a non-empty NameReport forces a reload even when no
            ' flag changed.
            If sPR_REZ_OLD <> PR_REZ _
                Or sPR_NOTREZ_OLD <> PR_NOTREZ _
                Or sTYPE_B_OLD <> TYPE_B _
                Or sTYPE_F_OLD <> TYPE_F _
                Or sTYPE_I_OLD <> TYPE_I _
                Or sTYPE_P_OLD <> TYPE_P _
                Or sTYPE_U_OLD <> TYPE_U _
                Or sNameReportOLD.Trim <> NameReport.Trim _
            Or NameReport.Trim.Length > 0 Then
                ' "< все >" at index 0 keeps each combo item one position ahead of its row in
                ' DS_Residents. FillGrid relies on that offset when it reads RESIDENT_ID.
                cmbResidents.Items.Clear()
                cmbResidents.Items.Add("< все >")
                DS_Residents.Clear()
                ' On a non-zero return, the combo is emptied completely, including "< все >".
                ' SelectedIndex is then -1, and FillGrid sends a NULL resident.
                If Read_Residents_For_UVED(cmbResidents, DS_Residents, PR_REZ, PR_NOTREZ,
                                           TYPE_B, TYPE_F, TYPE_I, TYPE_P, TYPE_U, NameReport) <> 0 Then
                    cmbResidents.Items.Clear()
                Else
                    cmbResidents.SelectedIndex = 0
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads RESIDENT_ID and OPL_ID from the formatted cells of the given grid row, executes
    ''' UVED_RUB_LOG_INSERT and returns the RC column of the first result row. An exception also
    ''' returns 10, so callers can treat 10 as a failure either way. intRowIndex is not modified.
    ''' </summary>
    Private Function WriteToLog(ByRef intRowIndex As Integer, sFileName As String) As Integer
        Dim ds As New DataSet
        Dim RC As Integer = 0
        Dim sRESIDENT_ID As String = ""
        Dim sOPL_ID As String = ""
        WriteToLog = 0
        sRESIDENT_ID = CType(GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").FormattedValue, String).Trim
        sOPL_ID = CType(GridDoc.Rows(intRowIndex).Cells("OPL_ID").FormattedValue, String).Trim
        Try
            ' All values are bound as parameters except @RC, which is passed as the literal 0. The
            ' outcome is read from the result set, not from an output parameter.
            Dim da As New SqlDataAdapter("EXECUTE UVED_RUB_LOG_INSERT @BANK_ID = @BANK_ID, " +
                                         "@RESIDENT_ID = @RESIDENT_ID, " +
                                         "@OPL_ID = @OPL_ID, " +
                                         "@UID = @UID, " +
                                         "@PRINT_FLAG = @PRINT_FLAG, " +
                                         "@FILE_FLAG = @FILE_FLAG, " +
                                         "@FILE_NAME = @FILE_NAME, " +
                                         "@RC = 0", gConString)
            With da.SelectCommand.Parameters
                .AddWithValue("@BANK_ID", gBANK_ID)
                .AddWithValue("@RESIDENT_ID", sRESIDENT_ID)
                .AddWithValue("@OPL_ID", sOPL_ID)
                .AddWithValue("@UID", BCCAS.Current.User.UID)
                ' The print and file flags are 1 when the corresponding box is checked and NULL
                ' otherwise.
                .AddWithValue("@PRINT_FLAG", IIf(chkboxToPrint.Checked, 1, DBNull.Value))
                .AddWithValue("@FILE_FLAG", IIf(chkboxToFile.Checked, 1, DBNull.Value))
                .AddWithValue("@FILE_NAME", sFileName.Trim)
            End With
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds)
            ' If the procedure returns no table or no row, the indexing throws, and the Catch
            ' turns that into a return value of 10.
            RC = CType(ds.Tables(0).Rows(0).Item("RC"), Integer)
            WriteToLog = RC
            ' Only RC 10 shows a message. Any other non-zero RC is returned to the caller
            ' silently.
            If RC <> 0 Then
                If RC = 10 Then
                    Common.MsgError("Ошибка при записи в Журнал факта формирования уведомления.", Me.Text)
                    Exit Function
                End If
            End If
        Catch ex As Exception
            WriteToLog = 10
            Common.MsgError("Ошибка при записи в Журнал факта формирования уведомления." + vbCrLf + ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function
    ''' <summary>
    ''' The four INI writes at the end run on every click, even when Check fails or the user answers
    ''' No. The first write that fails stops the remaining ones.
    ''' </summary>
    Private Sub btnMake_Click(sender As System.Object, e As System.EventArgs) Handles btnMake.Click
        ' Provides the forms of the word used with different counts; GetCorrectDeclension picks
        ' one by count.
        Dim temp_declension_uved_rub() As String = {"уведомление", "уведомления", "уведомлений"}
        If Check() Then
            If BCCAS.Message.Question("Вы действительно хотите cформировать " + GridDoc.ChosenRows.Count.ToString + " " + Common.GetCorrectDeclension(GridDoc.ChosenRows.Count, temp_declension_uved_rub) + "?", Text, True) = DialogResult.Yes Then
                ' The form stays disabled only while MakeUVED_RUB runs.
                SetFormDisabled()
                MakeUVED_RUB()
                SetFormEnabled()
            End If
            ' This refresh sits outside the confirmation block. It runs whenever Check passed and
            ' the filter is index 1, even if the user declined.
            If CmbStatusUved.SelectedIndex = 1 Then
                btnSelect_Click(sender, System.EventArgs.Empty)
            End If
        End If
        Dim sTmp As String = "Ошибка записи информации в файл " + vbCrLf + Common.gBCCASSETFileName
        Try
            SetPrivateIni(gAppName, "Letters_FIO", TxtFIO.Text, Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sTmp + vbCrLf + ex.ToString,
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        Try
            SetPrivateIni(gAppName, "Letters_DOL", TxtDOLGNOST.Text, Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sTmp + vbCrLf + ex.ToString,
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        Try
            SetPrivateIni(gAppName, "Letters_TELEFON", txtTELEFON.Text, Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sTmp + vbCrLf + ex.ToString,
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        Try
            ' Stores "doc" or "pdf". On load, "doc" restores DOC and anything else restores PDF.
            SetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_RUB", IIf(rbtnDOC.Checked, "doc", "pdf"), Common.gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(sTmp + vbCrLf + ex.ToString,
                   MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try
    End Sub
    ''' <summary>
    ''' Checks each rule in order and stops at the first failure, focusing the control to correct.
    ''' It returns True only when every rule passes.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False
        If chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = False Then
            Beep()
            MsgBox("Не указаны действия выполняемые при формировании уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            chkboxToPrint.Focus()
            Exit Function
        ElseIf chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = True Then
            Beep()
            MsgBox("Фиксация факта формирования уведомления имеет смысл," + vbCrLf +
                   "только при выборе хотя бы ещё одного действия:" + vbCrLf +
                   " - Печать на принтер ;" + vbCrLf +
                   " - Запись в файлы (формат Word)", MsgBoxStyle.Exclamation, Me.Text)
            chkboxToPrint.Focus()
            Exit Function
        ElseIf TxtDATE_MAKE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Заполните Дату формирования уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            TxtDATE_MAKE.Focus()
            Exit Function
        ElseIf Common.FormatDateForEqual(TxtDATE_MAKE.Text.Trim) > Common.FormatDateForEqual(Format$(Common.gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата формирования уведомлений не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            TxtDATE_MAKE.Focus()
            Exit Function
        ElseIf chkboxToFile.Checked AndAlso TxtFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог для уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()
            Exit Function
        ElseIf TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderTemplateBrowser.Focus()
            Exit Function
        ElseIf GridDoc.ChosenRows.Count = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один Платёж.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            Exit Function
        End If
        Check = True
    End Function
    ''' <summary>
    ''' Validates the date range only when both ends are filled. A one-sided or empty range passes,
    ''' and equal dates pass.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False
        If txtD_REFER_BEG.Text.Trim.Length <> 0 And
            txtD_REFER_END.Text.Trim.Length <> 0 Then
            If Common.FormatDateForEqual(txtD_REFER_BEG.Text.ToString) > Common.FormatDateForEqual(txtD_REFER_END.Text.ToString) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                txtD_REFER_BEG.Focus()
                Exit Function
            End If
        End If
        CheckUslOtbora = True
    End Function
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs the payment query with the current filters and rebinds the grid. Counters are reset
    ''' first, so a failed query leaves them at zero.
    ''' </summary>
    Private Sub FillGrid(Optional ByVal pFlagShowMsg As Boolean = True)
        Try
            LbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0
            Dim RESIDENT_ID As Integer = 0
            ' Index 0 ("< все >") or -1 leaves RESIDENT_ID at 0, which is sent as NULL. Index n
            ' reads row n-1 of DS_Residents.
            If cmbResidents.SelectedIndex > 0 Then
                RESIDENT_ID = CType(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), Integer)
            End If
            Dim STATUS_UVED As Int16 = 0
            ' Any index other than 1 or 2, including 0 and -1, sends 0.
            Select Case CmbStatusUved.SelectedIndex
                Case 1
                    STATUS_UVED = 1
                Case 2
                    STATUS_UVED = 2
            End Select
            Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_SELECT_UVED_RUB", CommandType.StoredProcedure)

            With cmd.Parameters
                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)

                .AddWithValue("@RESIDENT_ID", IIf(RESIDENT_ID > 0, RESIDENT_ID, DBNull.Value))
                ' A blank date box sends NULL instead of a date. A filled one is parsed strictly
                ' as dd.MM.yyyy.
                .AddWithValue("@D_REFER_BEG", If(txtD_REFER_BEG.Text.Trim().Length > 0,
                                                       BCCAS.Convert.Date.FromString(txtD_REFER_BEG.Text.Trim(), "dd.MM.yyyy"),
                                                       DBNull.Value))
                .AddWithValue("@D_REFER_END", If(txtD_REFER_END.Text.Trim().Length > 0,
                                                       BCCAS.Convert.Date.FromString(txtD_REFER_END.Text.Trim(), "dd.MM.yyyy"),
                                                       DBNull.Value))
                .AddWithValue("@STATUS_UVED", STATUS_UVED)
                .AddWithValue("@FLAG_NO_PS", If(chkbBezPS.Checked, 1, DBNull.Value))
                .AddWithValue("@FLAG_NO_KODOP", If(chkbBezKODOP.Checked, 1, DBNull.Value))
                .AddWithValue("@FLAG_MORE_6M", If(chkMore6M.Checked, 1, DBNull.Value))

                ' The flag strings are converted to integers here. A non-numeric value would throw
                ' and be caught below as a selection error.
                .AddWithValue("@PR_REZ", CType(PR_REZ, Integer))
                .AddWithValue("@PR_NOTREZ", CType(PR_NOTREZ, Integer))
                .AddWithValue("@TYPE_B", CType(TYPE_B, Integer))
                .AddWithValue("@TYPE_F", CType(TYPE_F, Integer))
                .AddWithValue("@TYPE_I", CType(TYPE_I, Integer))
                .AddWithValue("@TYPE_P", CType(TYPE_P, Integer))
                .AddWithValue("@TYPE_U", CType(TYPE_U, Integer))
                .AddWithValue("@UID", BCCAS.Current.User.UID)
                .AddWithValue("@REPORT_NAME", IIf(NameReport.Trim.Length > 0, NameReport.Trim.ToUpper, DBNull.Value))
            End With

            Dim ret = BCCAS.Security.Sql.ExecuteQuery(cmd)

            ' On failure, the grid keeps its previous data and the buttons keep their previous
            ' state, but the counter and name labels stay cleared.
            If ret.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", ret.Error, Me.Text)
                Exit Sub
            End If

            GridDoc.UpdateDataSource(ret.DT)

            GridDocCount = GridDoc.RowCount
            ' Shows the current row position over the total. For example, with 3 rows and the
            ' first row current, this reads "1 / 3", and with none it reads "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", CType(GridDoc.CurrentRowIndex + 1, String)) & " / " & GridDocCount.ToString

            LbNAMER.Text = ""
            If GridDocCount > 0 Then
                LbNAMER.Text = IIf(GridDocCount = 0, "", IIf(GridDocCount = 0, "", CType(GridDoc.CurrentRow.Cells("NAMER").FormattedValue, String)))
            End If
            If GridDocCount > 0 Then
                btnPreview.Enabled = True
                btnMake.Enabled = True
            Else
                btnPreview.Enabled = False
                btnMake.Enabled = False
                ' The "nothing found" message appears only when pFlagShowMsg is False. With the
                ' default of True, an empty result is silent.
                If pFlagShowMsg = False Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If
            ' Applied after the enabling above, so audit users can preview but never generate
            ' notices.
            If BCCAS.Current.User.IsAUDIT Then
                btnMake.Enabled = False
            End If
        Catch ex As Exception
            Common.MsgError("Ошибка при отборе Платежей." + vbCrLf + ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub
End Class
