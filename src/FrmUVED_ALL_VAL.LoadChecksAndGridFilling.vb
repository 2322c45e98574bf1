' Loads and saves the letter settings and selection filters for a form that lists payments and
' generates notifications for them. The Load handler reads the signer fields, output format and
' resident/client-type filters from the settings file, then sets up the grid's row colours.
' ReadFromIniRekvResident fills the shared fields PR_REZ, PR_NOTREZ, TYPE_B…TYPE_U and NameReport
' and reloads the resident list. FillGrid sends those fields to the selection procedure.
' btnMake_Click validates through Check, confirms with the user, runs generation, refreshes the
' grid and writes the settings back. WriteToLog records one journal row per row of DT_Oplata.
#Region "Imports"

Imports System.Data.SqlClient
Imports BCCAS

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Runtime.InteropServices
#End Region 'Imports

Partial Public Class FrmUVED_ALL_VAL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Steps run in a fixed order; any failed settings read exits early, skipping the filter load,
    ''' the button states and the grid setup below it.
    ''' </summary>
    Private Sub FrmUVED_ALL_VAL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sVar As String = ""

        ' This check only warns the user; loading carries on even when the temporary directory is
        ' blank.
        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." & vbCrLf & vbCrLf & _
                   "Зайдите в пункт главного меню" & vbCrLf & _
                   "Файл -> Настройка - > Рабочие каталоги" & vbCrLf & _
                   "и укажите каталог для временных файлов" & vbCrLf & _
                   "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbCrLf, _
                   MsgBoxStyle.Information, Me.Text)
        End If

        sVar = ""
        Try
            ' A failed read aborts the whole Load handler, so everything after this point stays at
            ' its designer defaults.
            sVar = INIFILES.GetPrivateIni(gAppName, "Letters_FIO", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        ' Only a non-blank stored value replaces the control's text; a blank or missing key leaves
        ' it untouched.
        If sVar.Trim.Length > 0 Then TxtFIO.Text = sVar.Trim

        sVar = ""
        Try
            sVar = INIFILES.GetPrivateIni(gAppName, "Letters_DOL", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sVar.Trim.Length > 0 Then TxtDOLGNOST.Text = sVar.Trim

        sVar = ""
        Try
            sVar = INIFILES.GetPrivateIni(gAppName, "Letters_TELEFON", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        If sVar.Trim.Length > 0 Then txtTELEFON.Text = sVar.Trim

        ' Defaults to gBaseDate as dd.MM.yyyy; Check later rejects any date later than this same
        ' value.
        TxtDATE_MAKE.Text = Format(gBaseDate, "dd.MM.yyyy")
        FormatInputDate(TxtDATE_MAKE, True)
        TxtFilePath.Text = gPathLetters
        TxtTemplatePath.Text = gPathTemplate

        sVar = ""
        Try
            sVar = INIFILES.GetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_VAL", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbCrLf & gBCCASSETFileName & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try
        ' A blank value keeps the designer choice; "doc" selects Word, and any other non-blank
        ' value, such as "pdf" or "xyz", selects PDF.
        If sVar.Trim.Length > 0 Then
            If sVar.Trim = "doc" Then
                rbtnDOC.Checked = True
            Else
                rbtnPDF.Checked = True
            End If
        End If

        ' Must run before any FillGrid call, because it sets the resident and type filter fields
        ' that the query sends.
        ReadFromIniRekvResident()

        CmbStatusUved.Items.Clear()
        CmbStatusUved.Items.Add("")
        CmbStatusUved.Items.Add("Платежи, по которым уведомления не формировались (нет фиксации в Журнале)")
        CmbStatusUved.Items.Add("Платежи, по которым уведомления уже формировались (есть фиксация в Журнале)")
        ' Index 0 is the blank entry; FillGrid maps index 1 to status 1 and index 2 to status 2,
        ' and the blank entry to 0.
        CmbStatusUved.SelectedIndex = 1

        ' Both buttons stay disabled until FillGrid returns at least one row.
        btnPreview.Enabled = False
        btnMake.Enabled = False

        LbNAMER.Visible = True
        ProgressBar1.Visible = False

        ' If the tuner file name cannot be read, focus, bold labels, the legend and the empty grid
        ' are all skipped.
        If ReadTunerFileName() = False Then
            Exit Sub
        End If

        TxtFIO.Focus()

        SetLabelsBold(Me)

        Dim legend As New Dictionary(Of System.Drawing.Color, String)
        legend.Add(Color.Black, "Клиенты, для которых уведомления не формировались (нет фиксации в Журнале)")
        legend.Add(Color.Green, "Клиенты, для которых уведомления уже формировались (есть фиксация в Журнале)")
        GridDoc.Legend = legend
        ' A row is green when its DATE_MAKE cell is not DBNull, which marks clients with a journal
        ' entry; otherwise it is black.
        GridDoc.GetRowColor = _
            Function(index As Integer) As System.Drawing.Color
                If IsDBNull(GridDoc("DATE_MAKE", index).Value) = False Then
                    Return Color.Green
                Else
                    Return Color.Black
                End If
            End Function
        ' Binds an empty table so the grid starts blank until the user runs a selection.
        GridDoc.UpdateDataSource(New DataTable)
    End Sub

    ''' <summary>
    ''' Snapshots the current filter fields so that, after reading the settings, it can tell whether
    ''' the resident list must be reloaded.
    ''' </summary>
    Private Sub ReadFromIniRekvResident()
        Dim NewPR_REZ As String = PR_REZ
        Dim NewPR_NOTREZ As String = PR_NOTREZ
        Dim NewTYPE_B As String = TYPE_B
        Dim NewTYPE_F As String = TYPE_F
        Dim NewTYPE_I As String = TYPE_I
        Dim NewTYPE_P As String = TYPE_P
        Dim NewTYPE_U As String = TYPE_U
        Dim NewNameReport As String = NameReport
        Dim sVar As String = ""

        sVar = ""
        Try
            ' Read errors are swallowed and leave sVar blank, which keeps NameReport unchanged;
            ' "0" sets it to the upper-cased form name, and any other value clears it.
            sVar = VK.ReadValueFromSetFileByBank_ID(Me.Name.ToUpper & "_BY_REKV_LIST")
        Catch ex As Exception
        End Try
        If sVar.Trim.Length > 0 Then
            If sVar = "0" Then
                NameReport = Me.Name.ToUpper
            Else
                NameReport = ""
            End If
        End If

        sVar = ""
        Try
            ' Only an exact "0" turns the flag off; blank, unreadable or any other text such as "
            ' 0" (untrimmed) gives "1".
            sVar = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_NOTREZ", gBCCASSETFileName)
        Catch ex As Exception
        End Try
        If sVar.Trim.Length > 0 Then
            If sVar = "0" Then
                PR_NOTREZ = "0"
            Else
                PR_NOTREZ = "1"
            End If
        Else
            PR_NOTREZ = "1"
        End If

        sVar = ""
        Try
            sVar = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_REZ", gBCCASSETFileName)
        Catch ex As Exception
        End Try
        If sVar.Trim.Length > 0 Then
            If sVar = "0" Then
                PR_REZ = "0"
            Else
                PR_REZ = "1"
            End If
        Else
            PR_REZ = "1"
        End If

        ' A zero return is taken as success; any other value skips both the per-type reads and the
        ' resident reload.
        Dim iRET As Integer = TYPES_RESIDENTSReadForDS(DS_TypeResidents)
        If iRET = 0 Then
            For i As Integer = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
                sVar = ""
                Dim NewTYPE_VAL As String = ""
                Try
                    ' The key is built from the row's TYPE column, e.g. TYPE "F" on this form
                    ' gives FRMUVED_ALL_VAL_UVED_TYPE_F.
                    sVar = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_TYPE_" & DS_TypeResidents.Tables(0).Rows(i)("TYPE"), gBCCASSETFileName)
                Catch ex As Exception
                End Try
                If sVar.Trim.Length > 0 Then
                    If sVar = "0" Then
                        NewTYPE_VAL = "0"
                    Else
                        NewTYPE_VAL = "1"
                    End If
                Else
                    NewTYPE_VAL = "1"
                End If

                ' Only codes B, F, I, P and U are stored; any other code is read but only produces
                ' an information message.
                Select Case DS_TypeResidents.Tables(0).Rows(i)("TYPE").ToString
                    Case "B"
                        TYPE_B = NewTYPE_VAL
                    Case "F"
                        TYPE_F = NewTYPE_VAL
                    Case "I"
                        TYPE_I = NewTYPE_VAL
                    Case "P"
                        TYPE_P = NewTYPE_VAL
                    Case "U"
                        TYPE_U = NewTYPE_VAL
                    Case Else
                        MsgBox("Отсутствует код для типа Клиента Банка: " & DS_TypeResidents.Tables(0).Rows(i)("NAME_TYPE"), MsgBoxStyle.Information, Me.Text)
                End Select
            Next i

            ' Reloads when any filter differs from the snapshot, and on every call while
            ' NameReport is non-blank, even if nothing changed.
            If NewPR_REZ <> PR_REZ Or NewPR_NOTREZ <> PR_NOTREZ Or _
                NewTYPE_B <> TYPE_B Or NewTYPE_F <> TYPE_F Or NewTYPE_I <> TYPE_I Or NewTYPE_P <> TYPE_P Or NewTYPE_U <> TYPE_U Or NewNameReport.Trim <> NameReport.Trim Or NameReport.Trim.Length > 0 Then

                ' "< все >" takes index 0, so combo index k matches DS_Residents row k-1, the
                ' offset FillGrid relies on.
                cmbResidents.Items.Clear()
                cmbResidents.Items.Add("< все >")
                DS_Residents.Clear()

                Dim iRETClient As Integer = Read_Residents_For_UVED(cmbResidents, DS_Residents, PR_REZ, PR_NOTREZ, TYPE_B, TYPE_F, TYPE_I, TYPE_P, TYPE_U, NameReport)
                ' On failure even the "< все >" item is removed; SelectedIndex is then -1, so
                ' FillGrid sends NULL for the resident.
                If iRETClient <> 0 Then
                    cmbResidents.Items.Clear()
                    Exit Sub
                End If
                cmbResidents.SelectedIndex = 0

            End If

        End If

    End Sub

    ''' <summary>
    ''' Inserts one journal record per DT_Oplata row on one open connection. The first non-zero
    ''' return code throws, which stops the loop, shows the message and returns False. This method
    ''' opens no transaction, so rows sent before the failure stay sent.
    ''' </summary>
    Private Function WriteToLog(ByRef intRowIndex As Integer, ByVal sFileName As String) As Boolean
        Dim sqlComm As New SqlClient.SqlCommand
        Try
            ' A single timestamp is taken once, so every record in the batch gets the same
            ' DATE_MAKE.
            Dim DateMake As Date = New Date(DateTime.Now.Ticks)

            With sqlComm
                .Connection = gConString
                .CommandTimeout = gConnectTimeout
                .CommandType = CommandType.StoredProcedure
                .CommandText = "[dbo].[UVED_ALL_VAL_LOG_INSERT]"

                ' Opens the shared connection once for the loop; the Finally block closes it on
                ' success and on failure.
                .Connection.Open()
                For i As Integer = 0 To DT_Oplata.Rows.Count - 1
                    ' The collection is cleared and rebuilt each pass so the next row does not
                    ' find the previous row's parameters already present.
                    .Parameters.Clear()
                    .Parameters.Add(New SqlParameter("@BANK_ID", SqlDbType.Int))
                    .Parameters("@BANK_ID").Value = DT_Oplata.Rows(i)("BANK_ID")
                    .Parameters.Add(New SqlParameter("@RESIDENT_ID", SqlDbType.Int))
                    .Parameters("@RESIDENT_ID").Value = DT_Oplata.Rows(i)("RESIDENT_ID")
                    .Parameters.Add(New SqlParameter("@OPL_ID", SqlDbType.Int))
                    .Parameters("@OPL_ID").Value = DT_Oplata.Rows(i)("OPL_ID")
                    .Parameters.Add(New SqlParameter("@DATE_MAKE", SqlDbType.DateTime))
                    .Parameters("@DATE_MAKE").Value = DateMake
                    .Parameters.Add(New SqlParameter("@UID", SqlDbType.Int))
                    .Parameters("@UID").Value = Current.User.UID
                    .Parameters.Add(New SqlParameter("@PRINT_FLAG", SqlDbType.Int))
                    ' An unchecked option is sent as NULL, not 0; the file flag below follows the
                    ' same rule.
                    .Parameters("@PRINT_FLAG").Value = IIf(chkboxToPrint.Checked, 1, DBNull.Value)
                    .Parameters.Add(New SqlParameter("@FILE_FLAG", SqlDbType.Int))
                    .Parameters("@FILE_FLAG").Value = IIf(chkboxToFile.Checked, 1, DBNull.Value)
                    .Parameters.Add(New SqlParameter("@FILE_NAME", SqlDbType.VarChar, 500))
                    .Parameters("@FILE_NAME").Value = sFileName
                    .Parameters.Add(New SqlParameter("@RC", SqlDbType.Int))
                    .Parameters("@RC").Direction = ParameterDirection.ReturnValue
                    .ExecuteNonQuery()
                    ' @RC receives the procedure's return value; any non-zero value is treated as
                    ' a server-side registration failure.
                    If .Parameters("@RC").Value <> 0 Then
                        Throw New Exception("Ошибка регистрации платежа Клиента Банка на стороне сервера.")
                    End If
                Next
            End With

            Return True

        Catch ex As Exception
            MsgError("Ошибка при записи в Журнал факта формирования уведомления." & vbCrLf & vbCrLf & ex.Message.ToString, Me.Text)
            Return False
        Finally
            If gConString.State = ConnectionState.Open Then gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' After confirmation and generation, the signer fields and file format are written back to the
    ''' settings file. The settings are saved even when Check fails or the user answers No.
    ''' </summary>
    Private Sub btnMake_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMake.Click

        Dim Msg As String = ""
        Dim NameSprav(2) As String
        NameSprav(0) = "уведомление"
        NameSprav(1) = "уведомления"
        NameSprav(2) = "уведомлений"

        If Check() = True Then

            ' Passes the chosen-row count and the three noun forms so the question agrees in
            ' number, e.g. 1 "уведомление", 3 "уведомления", 5 "уведомлений".
            If Message.Question("Вы действительно хотите cформировать " & GridDoc.ChosenRows.Count.ToString & " " & GetCorrectDeclension(GridDoc.ChosenRows.Count, NameSprav) & "?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                ' The form is disabled for the whole of MakeUVED_VAL and re-enabled afterwards.
                SetFormDisabled()
                MakeUVED_VAL()
                SetFormEnabled()
            End If

            ' Reselects only under the "not yet formed" filter, and does so whether the user
            ' confirmed or declined.
            If Me.CmbStatusUved.SelectedIndex = 1 Then
                Me.btnSelect_Click(sender, EventArgs.Empty)
            End If

        End If

        ' Each write is attempted in turn; the first failure shows the error and skips the
        ' remaining writes.
        Msg = "Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName

        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_FIO", TxtFIO.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(Msg & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_DOL", TxtDOLGNOST.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(Msg & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_TELEFON", txtTELEFON.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(Msg & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        Try
            ' Stores "doc" or "pdf", the same values the Load handler reads back to set the radio
            ' buttons.
            INIFILES.SetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_ALL_VAL", IIf(rbtnDOC.Checked = True, "doc", "pdf"), gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(Msg & vbCrLf & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' The return value starts as False, so every Exit Function below reports failure. Checks run
    ''' in order, and only the first failing one is reported, with focus moved to the matching
    ''' control.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If (chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = False) Then
            Beep()
            MsgBox("Не указаны действия выполняемые при формировании уведомлений.", MsgBoxStyle.Exclamation, Text)
            chkboxToPrint.Focus()
            Exit Function
        End If

        ' Logging alone is refused; it must accompany printing or writing to files.
        If chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = True Then
            Beep()
            MsgBox("Фиксация факта формирования уведомления имеет смысл," & vbCrLf & _
                    "только при выборе хотя бы ещё одного действия:" & vbCrLf & _
                    " - Печать на принтер ;" & vbCrLf & _
                    " - Запись в файлы (формат Word)", MsgBoxStyle.Exclamation, Text)
            chkboxToPrint.Focus()
            Exit Function
        End If

        If TxtDATE_MAKE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Заполните Дату формирования уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            TxtDATE_MAKE.Focus()
            Exit Function
        Else
            ' Both sides go through FormatDateForEqual before comparing, and any date after
            ' gBaseDate is rejected.
            If FormatDateForEqual(TxtDATE_MAKE.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Beep()
                MsgBox("Дата формирования уведомлений не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
                TxtDATE_MAKE.Focus()
                Exit Function
            End If
        End If

        ' An output directory is required only when writing to files, but the template directory
        ' below is always required.
        If chkboxToFile.Checked = True Then
            If TxtFilePath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан каталог для уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
                BtnFolderBrowser.Focus()
                Exit Function
            End If
        End If

        If TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderTemplateBrowser.Focus()
            Exit Function
        End If

        ' At least one grid row must be chosen; the confirmation text uses this same ChosenRows
        ' count.
        If GridDoc.ChosenRows.Count = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один Клиент Банка.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
            Exit Function
        End If

        Return True

    End Function

    ''' <summary>
    ''' Validates the date range only when both bounds are filled; a blank bound on either side
    ''' passes.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        CheckUslOtbora = False

        If txtD_REFER_BEG.Text.Trim.Length <> 0 And txtD_REFER_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(txtD_REFER_BEG.Text) > FormatDateForEqual(txtD_REFER_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                txtD_REFER_BEG.Focus()
                Exit Function
            End If
        End If

        Return True

    End Function

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Queries payments using the current filters and rebinds the grid. pFlagShowMsg = True
    ''' suppresses the "nothing found" message.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        Try

            ' Counters and labels are cleared first, so they stay blank if the query then fails.
            LbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0
            Dim lngRESIDENT_ID As Integer = 0
            Dim bytSTATUS_UVED As Short = 0

            If cmbResidents.SelectedIndex > 0 Then
                ' Uses the offset from the "< все >" entry: combo index 3 reads DS_Residents row
                ' 2.
                lngRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")
            End If

            ' Index 0 (the blank entry) and -1 both leave status 0.
            Select Case CmbStatusUved.SelectedIndex
                Case 1
                    bytSTATUS_UVED = 1
                Case 2
                    bytSTATUS_UVED = 2
            End Select


            Dim sqlComm As SqlCommand = Current.Sql.NewSqlCommand("dbo.OPLATA_SELECT_UVED_ALL_VAL", CommandType.StoredProcedure)
            With sqlComm.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                ' A resident id of 0 (the "< все >" entry or an empty list) is sent as NULL.
                .AddWithValue("@RESIDENT_ID", IIf(lngRESIDENT_ID > 0, lngRESIDENT_ID, DBNull.Value))
                ' Blank date boxes go as NULL; CObj gives If() a common Object type with
                ' DBNull.Value.
                .AddWithValue("@D_REFER_BEG", If(txtD_REFER_BEG.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(txtD_REFER_BEG.Text.Trim, "dd.MM.yyyy")), DBNull.Value))
                .AddWithValue("@D_REFER_END", If(txtD_REFER_END.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(txtD_REFER_END.Text.Trim, "dd.MM.yyyy")), DBNull.Value))
                .AddWithValue("@STATUS_UVED", bytSTATUS_UVED)
                .AddWithValue("@FLAG_NO_PS", If(chkbBezPS.Checked, CObj(1), DBNull.Value))
                .AddWithValue("@FLAG_NO_KODOP", If(chkbBezKODOP.Checked, CObj(1), DBNull.Value))
                ' The flag fields hold "0" or "1" after ReadFromIniRekvResident, so CInt turns
                ' them into 0 or 1.
                .AddWithValue("@PR_REZ", CInt(PR_REZ))
                .AddWithValue("@PR_NOTREZ", CInt(PR_NOTREZ))
                .AddWithValue("@TYPE_B", CInt(TYPE_B))
                .AddWithValue("@TYPE_F", CInt(TYPE_F))
                .AddWithValue("@TYPE_I", CInt(TYPE_I))
                .AddWithValue("@TYPE_P", CInt(TYPE_P))
                .AddWithValue("@TYPE_U", CInt(TYPE_U))
                .AddWithValue("@UID", Current.User.UID)
                ' The report name is sent upper-cased, or as NULL when NameReport is blank.
                .AddWithValue("@REPORT_NAME", IIf(NameReport.Trim.Length > 0, NameReport.Trim.ToUpper, DBNull.Value))
            End With

            Dim res As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sqlComm)

            ' On failure the grid keeps its previous rows and the buttons keep their previous
            ' state.
            If res.Status <> BCCAS.Security.ExecuteCommandStatus.SUCCESSFUL_COMPLETED Then
                Message.Error("Произошла ошибка при считывании информации из базы данных.", res.Error, Text)
                Exit Sub
            End If

            GridDoc.UpdateDataSource(res.DT)
            GridDocCount = GridDoc.RowCount

            ' Shows the current row and the total, e.g. current index 0 of 12 rows gives "1 / 12";
            ' an empty result shows "0 / 0".
            LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString

            LbNAMER.Text = ""
            If GridDocCount > 0 Then
                LbNAMER.Text = IIf(GridDocCount = 0, "", IIf(GridDocCount = 0, "", GridDoc.CurrentRow.Cells("NAMER").FormattedValue.ToString))
            End If

            If GridDocCount > 0 Then
                btnPreview.Enabled = True
                btnMake.Enabled = True
            Else
                btnPreview.Enabled = False
                btnMake.Enabled = False
                If pFlagShowMsg = False Then
                    MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
                End If
            End If

            ' Audit users can never generate notifications, though Preview stays enabled when rows
            ' exist.
            If Current.User.IsAUDIT = True Then
                Me.btnMake.Enabled = False
            End If

        Catch ex As Exception
            MsgError("Ошибка при отборе Платежей." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' Closes the shared gConString if it was left open, on success and on error.
            If gConString.State = ConnectionState.Open Then gConString.Close()
        End Try

    End Sub

End Class
