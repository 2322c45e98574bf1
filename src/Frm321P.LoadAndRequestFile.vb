' Sets up the 321-P report form when it loads and builds the report file when the user asks for
' it. On load it resets the filter flags and keeps form-level references to the grids, tabs and
' buttons. It then fills the inputs from the database and the settings files and reads the check
' toggles from the INI file. It writes a protocol of clients that cannot be exported and fills the
' not-sent grid. btnMakeFileZapros_Click validates the rows, builds the file through
' MakeFileZapros, then refreshes both grids and asks the database for the next free file number.
' Every database call goes through gConString with the shared timeout gCommandTimeout.
Imports System.Data.SqlClient
Imports System.Data
Imports System.IO
Imports ClosedXML.Excel
Imports BCCAS.StringEx
Imports ClosedXML

Partial Public Class Frm321P
    Inherits System.Windows.Forms.Form



    Private Sub Frm321P_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        '--- 0=выключен, 1=включен
        intFiltrMonitor = 0
        intFiltrNotSend = 0
        intFiltrSend = 0

        ' The result is stored in a form field so that later export code can test it once instead
        ' of probing again.
        ExcelAvailable = VK.CheckExcel

        ' These form-level aliases let code in the other partial files of Frm321P reach the
        ' controls without naming them directly.
        psbtnFilter = btnRefreshFilter
        psbtnRefreshGridSend = btnRefresh

        FGridNotSend = GridNotSend
        FGridSend = GridSend
        FGridMonitor = GridMonitor
        TabOpers = TabOperations
        PageSend = TabSend
        PageNotSend = TabNotSend

        ' The three grid structures start as Nothing, so nothing from an earlier use of the form
        ' is carried into FillGridNotSend.
        FTS_MONITOR = Nothing
        FTS_NOTSEND = Nothing
        FTS_SEND = Nothing

        ' Disposing a tab page also removes it from its parent tab control, so the user never sees
        ' this page.
        TabNull.Dispose()

        ' The date must be filled in before GetNextFreeNUM_Z runs, because that function reads
        ' TxtDATE_Z to pick the number for that day.
        TxtDATE_Z.Text = Format(Date.Now, "dd.MM.yyyy")
        TxtNUM_Z.Text = GetNextFreeNUM_Z()
        cmbTypeOper.Items.Clear()
        cmbTypeOper.Items.Add("0 - первичная передача файла ОЭС, не содержащего сведений об операции, связанной с финансированием терроризма")
        cmbTypeOper.Items.Add("5 - передача файла с информацией, связанной с финансированием терроризма")
        ' Index 0 makes type "0" the default and type "5" a choice the user must make.
        cmbTypeOper.SelectedIndex = 0

        VK.ReadUpolnomB(cmbFIO, DS_FIO, "FIO", "PR_321")
        ' The combo is filled first, then its text is replaced by the value saved for this bank.
        ' The phone and phone code below are restored the same way from their REPORT_321_* keys.
        cmbFIO.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_321_ISP")
        txtTELEFON.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_321_TEL")
        tbKOD_TELEFON.Text = VK.ReadValueFromSetFileByBank_ID("REPORT_321_TEL_KOD")

        ' The toggles are loaded before the not-sent grid is filled, so later checks find them
        ' already set.
        ReadDefForTuner321P()

        SetDbfFileName()
        TxtFilePath.Text = Common.gPathCentralBank.Trim

        ' The "< все >" entry at index 0 comes before the residents that VK.Read_Residents adds.
        cmbResidents.Items.Clear()
        cmbResidents.Items.Add("< все >")
        DS_Residents.Clear()
        ' A zero return means the list loaded and the placeholder is selected. Any other return
        ' clears the combo, placeholder included, so nothing is selected.
        If VK.Read_Residents(cmbResidents, DS_Residents, True, -1) = 0 Then
            cmbResidents.SelectedIndex = 0
        Else
            cmbResidents.Items.Clear()
        End If


        ' Must run after the paths are known. It rewrites 321PWARN.TXT in the protocol folder
        ' every time the form opens.
        CheckFillFieldCheck321P("321PWARN.TXT")

        TabOperations.SelectedTab = TabNotSend
        ' Both ends of the date range default to today, so the first view covers a single day.
        tbDATA_BEG.Text = Format(Date.Now, "dd.MM.yyyy")

        tbDATA_END.Text = Format(Date.Now, "dd.MM.yyyy")
        FillGridNotSend()
        cmbFIO.Focus()

        Common.SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Reads each 321-P check setting from the application section of the settings file. A flag is
    ''' switched on only when its value converts to exactly 1, so "1" gives True and "0" or "2" give
    ''' False. A blank value falls back to a default for that key. The defaults are on for checks 1,
    ''' 4, 7, 8, 9, 10, 11 and 12 and off for 2, 3, 5 and 6. Currency, sum and count settings are
    ''' kept as trimmed text, with "" meaning not set.
    ''' </summary>
    Private Sub ReadDefForTuner321P()
        Dim temp As String = ""

        ' Only the read itself is guarded. If the read fails, temp keeps its empty value and the
        ' default branch is taken.
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_NO_EQ_KODS_1", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            If CDbl(temp.Trim) = 1.0 Then
                blnCHECK_NO_EQ_KODS_1 = True
            Else
                blnCHECK_NO_EQ_KODS_1 = False
            End If
        Else
            blnCHECK_NO_EQ_KODS_1 = True
        End If

        ' temp is reset before each key so that a failed read cannot pass on the previous key's
        ' value.
        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_LIMIT_SUM_PS_2", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            If CDbl(temp.Trim) = 1.0 Then
                blnCHECK_LIMIT_SUM_PS_2 = True
            Else
                blnCHECK_LIMIT_SUM_PS_2 = False
            End If
        Else
            blnCHECK_LIMIT_SUM_PS_2 = False
        End If

        temp = ""
        On Error Resume Next
        ' Text value used together with check 2; it is not converted here.
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_LIMIT_SUM_PS_VALW_2", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            sVALW_CHECK_LIMIT_SUM_PS = temp.Trim
        Else
            sVALW_CHECK_LIMIT_SUM_PS = ""
        End If


        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_LIMIT_SUM_PS_SUM_2", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            sSUM_CHECK_LIMIT_SUM_PS = temp.Trim
        Else
            sSUM_CHECK_LIMIT_SUM_PS = ""
        End If


        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_LIMIT_SUM_3", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            If CDbl(temp.Trim) = 1.0 Then
                blnCHECK_LIMIT_SUM_3 = True
            Else
                blnCHECK_LIMIT_SUM_3 = False
            End If
        Else
            blnCHECK_LIMIT_SUM_3 = False
        End If

        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_LIMIT_SUM_VALW_3", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            sVALW_CHECK_LIMIT_SUM = temp.Trim
        Else
            sVALW_CHECK_LIMIT_SUM = ""
        End If


        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_LIMIT_SUM_SUM_3", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            sSUM_CHECK_LIMIT_SUM = temp.Trim
        Else
            sSUM_CHECK_LIMIT_SUM = ""
        End If

        temp = ""
        On Error Resume Next
        ' The key name carries no number, but it sets the flag for check 4.
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_3_MONTH", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            If CDbl(temp.Trim) = 1.0 Then
                blnCHECK_3_MONTH_4 = True
            Else
                blnCHECK_3_MONTH_4 = False
            End If
        Else
            blnCHECK_3_MONTH_4 = True
        End If

        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_11030_11050_11060_PERMANENT", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            If CDbl(temp.Trim) = 1.0 Then
                blnCHECK_11030_11050_11060_PERMANENT_5 = True
            Else
                blnCHECK_11030_11050_11060_PERMANENT_5 = False
            End If
        Else
            blnCHECK_11030_11050_11060_PERMANENT_5 = False
        End If


        temp = ""
        On Error Resume Next
        ' The count stays a string here; nothing in this method parses it.
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_11030_11050_11060_PERMANENT_COUNT", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            sCount_CHECK_11030_11050_11060_PERMANENT_5 = temp.Trim
        Else
            sCount_CHECK_11030_11050_11060_PERMANENT_5 = ""
        End If

        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_11030_11050_11060", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            If CDbl(temp.Trim) = 1.0 Then
                blnCHECK_11030_11050_11060_6 = True
            Else
                blnCHECK_11030_11050_11060_6 = False
            End If
        Else
            blnCHECK_11030_11050_11060_6 = False
        End If


        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_11030_11050_11060_COUNT", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            sCount_CHECK_11030_11050_11060_6 = temp.Trim
        Else
            sCount_CHECK_11030_11050_11060_6 = ""
        End If


        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_13020_12060", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            If CDbl(temp.Trim) = 1.0 Then
                blnCHECK_13020_12060_7 = True
            Else
                blnCHECK_13020_12060_7 = False
            End If
        Else
            blnCHECK_13020_12060_7 = True
        End If


        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_CLIENT_OFFSHORE", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            If CDbl(temp.Trim) = 1.0 Then
                blnCHECK_CLIENT_OFFSHORE_8 = True
            Else
                blnCHECK_CLIENT_OFFSHORE_8 = False
            End If
        Else
            blnCHECK_CLIENT_OFFSHORE_8 = True
        End If

        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_PARTNER_OFFSHORE", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            If CDbl(temp.Trim) = 1.0 Then
                blnCHECK_PARTNER_OFFSHORE_9 = True
            Else
                blnCHECK_PARTNER_OFFSHORE_9 = False
            End If
        Else
            blnCHECK_PARTNER_OFFSHORE_9 = True
        End If

        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_PARTNER_BANK_OFFSHORE", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            If CDbl(temp.Trim) = 1.0 Then
                blnCHECK_PARTNER_BANK_OFFSHORE_10 = True
            Else
                blnCHECK_PARTNER_BANK_OFFSHORE_10 = False
            End If
        Else
            blnCHECK_PARTNER_BANK_OFFSHORE_10 = True
        End If


        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_TERROR", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            If CDbl(temp.Trim) = 1.0 Then
                blnCHECK_TERROR_11 = True
            Else
                blnCHECK_TERROR_11 = False
            End If
        Else
            blnCHECK_TERROR_11 = True
        End If

        temp = ""
        On Error Resume Next
        temp = INIFILES.GetPrivateIni(Common.gAppName, "321P_CHECK_UNDER_CONTROL", Common.gBCCASSETFileName)
        On Error GoTo 0
        If temp.Trim.Length > 0 Then
            If CDbl(temp.Trim) = 1.0 Then
                blnCHECK_UNDER_CONTROL_12 = True
            Else
                blnCHECK_UNDER_CONTROL_12 = False
            End If
        Else
            blnCHECK_UNDER_CONTROL_12 = True
        End If

    End Sub


    ''' <summary>
    ''' Writes a fixed-width text protocol of the clients returned by ZAPROS_KFM_CHECK_RESIDENTS,
    ''' whose operations cannot be written to the DBF file. The file is opened in Notepad only when
    ''' at least one client was listed. The header is written in every case, so the file exists even
    ''' when it is empty of clients.
    ''' </summary>
    Private Sub CheckFillFieldCheck321P(ByVal FileName As String)

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim str As String
        Dim mes As String = ""

        Dim DS As New DataSet

        Dim arStr() As String
        Dim t As Integer

        Dim strFlag As Boolean = False

        ' Without a protocol folder nothing is written, and the user is pointed to the settings
        ' menu.
        If Common.gPathProtokol.Trim.Length = 0 Then
            mes = mes + "Не указан путь к каталогу протоколов." & vbCrLf
            mes = mes + "Укажите каталог для протоколов (пункт главного меню Файл -> Настройка -> Рабочие каталоги -> раздел ""Прочие каталоги для хранения и обработки информации"")."
            MsgBox(mes, MsgBoxStyle.Information, "Сообщение")
            Exit Sub
        End If

        ' Dir with the Directory attribute returns an empty string when the folder does not exist.
        If Dir(gPathProtokol, FileAttribute.Directory).Trim.Length = 0 Then
            Beep()
            MsgBox("Каталог для протоколов (указанный в настройке рабочих каталогов) не найден." & vbCrLf & "Проверьте информацию в разделе ""Полный путь и имя файла"".", MsgBoxStyle.Information, "Сообщение")
            Exit Sub
        End If

        i = FreeFile()

        ' Adds a backslash to a folder path that lacks one, so that the file name can be appended
        ' directly.
        If Mid(Trim(gPathProtokol), Len(Trim(gPathProtokol)), 1) <> "\" Then
            str = gPathProtokol & "\"
        Else
            str = gPathProtokol
        End If
        ' Output mode replaces any protocol left over from an earlier run.
        FileOpen(i, str & FileName, OpenMode.Output)
        PrintLine(i, str & FileName)
        PrintLine(i, "=============================================================================================")
        PrintLine(i, "Список Клиентов Банка, у которых отсутствует отметка о включении в ОЭС.")
        PrintLine(i, "Операции данных Клиентов Банка невозможно выгрузить в DBF-файл:")

        Try
            ' The bank id is placed into the command text, while NSET goes in as a parameter. A
            ' Nothing gUserNSet is sent as an empty string.
            Dim DA As New SqlDataAdapter("EXECUTE ZAPROS_KFM_CHECK_RESIDENTS @BANK_ID = " & gBANK_ID & ",  @NSET    = @NSET", gConString)
            DA.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)

            If DS.Tables(0).Rows.Count > 0 Then
                strFlag = True

                PrintLine(i, "======================================================================================================================================================= ")
                PrintLine(i, "| Номер |      Клиент Банка                         |      ИНН      |     КПП     |     ОКПО     |      ОГРН      | Резидент (R)/ |       Тип         | ")
                PrintLine(i, "|  п/п  |                                           |               |             |              |                | нерезидент (N)|   Клиента Банка   | ")
                PrintLine(i, "======================================================================================================================================================= ")

                For j = 0 To DS.Tables(0).Rows.Count - 1
                    ' A name of up to 43 characters fits the name column on one line. Longer names
                    ' are split into 43-wide pieces.
                    If DS.Tables(0).Rows(j).Item("NAMER").ToString.Trim.Length <= 43 Then
                        PrintLine(i, (j + 1).ToString.PadLeft(4) & "      " & DS.Tables(0).Rows(j).Item("NAMER").ToString.PadRight(43) & " " & DS.Tables(0).Rows(j).Item("INN").ToString.PadRight(15) & " " & DS.Tables(0).Rows(j).Item("KPP").ToString.PadRight(13) & " " & DS.Tables(0).Rows(j).Item("OKPOR").ToString.PadRight(14) & " " & DS.Tables(0).Rows(j).Item("OGRN").ToString.PadRight(22) & " " & DS.Tables(0).Rows(j).Item("PR_REZ").ToString.PadRight(9) & " " & DS.Tables(0).Rows(j).Item("NAME_TYPE").ToString)
                    Else
                        ReDim arStr(0)
                        SplitText2(DS.Tables(0).Rows(j).Item("NAMER").ToString.Trim, 43, arStr)
                        ' When the split returns a single element, nothing is printed for that
                        ' client. Otherwise element 0 goes on the main row.
                        If UBound(arStr) >= 1 Then
                            PrintLine(i, (j + 1).ToString.PadLeft(4) & "      " & arStr(0).ToString.Trim.PadRight(43) & " " & DS.Tables(0).Rows(j).Item("INN").ToString.PadRight(15) & " " & DS.Tables(0).Rows(j).Item("KPP").ToString.PadRight(13) & " " & DS.Tables(0).Rows(j).Item("OKPOR").ToString.PadRight(14) & " " & DS.Tables(0).Rows(j).Item("OGRN").ToString.PadRight(22) & " " & DS.Tables(0).Rows(j).Item("PR_REZ").ToString.PadRight(9) & " " & DS.Tables(0).Rows(j).Item("NAME_TYPE").ToString)
                            ' Continuation rows print elements 1 through UBound-1. With UBound 3,
                            ' that means elements 1 and 2, each under the name column with the
                            ' other columns blank.
                            For t = 1 To UBound(arStr) - 1
                                PrintLine(i, Space(4) & "      " & arStr(t).ToString.Trim.PadRight(43) & " " & Space(10) & " " & Space(6) & " " & Space(19))
                            Next
                        End If
                    End If
                Next

                PrintLine(i, "======================================================================================================================================================= ")
            End If

        Catch ex As Exception
            ' After an error the message shows the full exception. The file is still closed below,
            ' because FileClose sits outside the Try.
            MsgBox("Ошибка при контроле информации." & vbCrLf & ex.ToString)
            gConString.Close()
        End Try
        FileClose(i)

        ' strFlag is set only once rows were found, so an empty result never opens Notepad.
        If strFlag Then
            k = Shell("notepad.exe " & str & FileName, AppWinStyle.NormalFocus)
        End If
    End Sub


    ''' <summary>
    ''' Asks ZAPROS_KFM_DEF_NUM_Z for the next free file number for the bank and the date in
    ''' TxtDATE_Z, taking NUM_Z from the first row. Any failure, such as no rows or a DBNull value,
    ''' shows a message and returns 0.
    ''' </summary>
    Private Function GetNextFreeNUM_Z() As Integer

        Dim DS As New DataSet
        Dim iNUM_Z As Integer

        iNUM_Z = 0
        Try
            ' The tab characters inside the command text are plain whitespace to SQL Server and do
            ' not change the call.
            Dim DA As New SqlDataAdapter("EXECUTE ZAPROS_KFM_DEF_NUM_Z @BANK_ID" & vbTab & "  = " & gBANK_ID.ToString() & ",  @DATE_Z" & vbTab & "  = " & FormatDateForSQL(TxtDATE_Z.Text.Trim), gConString)

            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            iNUM_Z = Convert.ToInt32(DS.Tables(0).Rows(0).Item("NUM_Z"))

        Catch ex As Exception
            iNUM_Z = 0
            MsgError("Ошибка при вычислении Номера файла (процедура ZAPROS_KFM_DEF_NUM_Z)." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

        Return iNUM_Z

    End Function

    ''' <summary>
    ''' Runs ZAPROS_KFM_DELETE for one request id and reads the RC column from the first returned
    ''' row. Only RC 10 produces a message; any other non-zero code passes silently.
    ''' </summary>
    Private Sub DeleteNUM_Z(ByVal ZAPROS_KFM_ID As String)

        Dim DS As New DataSet
        Dim izchet As Integer

        Try
            Dim DA As New SqlDataAdapter("EXECUTE ZAPROS_KFM_DELETE @BANK_ID" & vbTab & "        = " & gBANK_ID.ToString & ", @ZAPROS_KFM_ID    = @ZAPROS_KFM_ID, @RC               = 0", gConString)
            DA.SelectCommand.Parameters.AddWithValue("@ZAPROS_KFM_ID", ZAPROS_KFM_ID)
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            ' RC is converted to Integer implicitly, so a missing row or a DBNull value ends up in
            ' the Catch below.
            izchet = DS.Tables(0).Rows(0).Item("RC")
            If izchet <> 0 Then
                If izchet = 10 Then
                    MsgError("Ошибка при удалении строки детализации запроса в КФМ.", Text)
                End If
            End If

        Catch ex As Exception
            MsgError("Ошибка при удалении информации из журнала запросов в КФМ." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try


    End Sub


    ''' <summary>
    ''' Builds the report file from the not-sent operations. Nothing happens unless Check("NotSend")
    ''' passes. The form is disabled while the file is built and enabled again afterwards, whatever
    ''' the result.
    ''' </summary>
    Private Sub btnMakeFileZapros_Click(sender As Object, e As EventArgs) Handles btnMakeFileZapros.Click

        Dim reply As Integer

        Dim Col As Integer = 0
        Dim cntZ As Integer

        If Check("NotSend") Then
            If Not CheckLengthFields() Then
                ' On Cancel the length protocol at strPathProtocol is opened in Notepad and no
                ' file is built.
                reply = MsgBox("Размерность некоторых записываемых полей, превышает размерность полей в DBF-файле." & vbCrLf & _
                                  "В результате продолжения выполнения записи в файл, значения полей будут урезаны." & vbCrLf & _
                                  "При отмене формирования файла на экран будет выведен список записей," & vbCrLf & _
                                  "превышающих размерность полей в DBF-файле." & vbCrLf & vbCrLf & _
                                  "Продолжить выполнение операции?", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Предупреждающее сообщение")
                If reply <> DialogResult.OK Then
                    Shell("notepad.exe " & strPathProtocol, AppWinStyle.NormalFocus)
                End If
            End If
            ' Proceeds when all fields fit or the user chose OK. MsgBox returns 1 for OK, the same
            ' value as DialogResult.OK, so the comparison holds. When the first length check
            ' passed, reply stays 0 and the second call to CheckLengthFields decides instead.
            If CheckLengthFields() Or reply = DialogResult.OK Then
                SetFormDisabled()

                ' The file settings are saved before the file is built.
                SaveFileMaker()
                ' A return of 0 means success. Col and cntZ are read afterwards for the record
                ' count in the message and for positioning the sent grid.
                If MakeFileZapros(Col, cntZ) = 0 Then
                    FillGridNotSend()
                    MsgBox("DBF-файл ОЭС успешно сформирован и записан в файл: " & TxtFilePath.Text.Trim & "\" & TxtFileName.Text.Trim & "." & vbCrLf & "Обработано записей: " & Col.ToString, MsgBoxStyle.Information, Text)
                    TabOperations.SelectedTab = TabSend
                    FillGridSend()
                    ' The column of ZAPROS_KFM_ALL_ID is looked up by name so that
                    ' ChangeOperInForm can find the cntZ entries in the refreshed sent grid.
                    ChangeOperInForm(GridSend, cntZ, TSGrids.GetColNumberByName(FTS_SEND, FTS_SENDColumnsCount, "ZAPROS_KFM_ALL_ID"), CountSend)
                    ' The number is fetched again after the file is written, so the next file gets
                    ' a fresh number.
                    TxtNUM_Z.Text = GetNextFreeNUM_Z()
                End If
            End If
            SetFormEnabled()
        End If

    End Sub

    ''' <summary>
    ''' Calls the same delete procedure as DeleteNUM_Z and likewise reports only RC 10. Here the
    ''' error message shows the whole exception, and the method does not close gConString itself.
    ''' </summary>
    Private Sub KillFileZapros(ByVal ZAPROS_KFM_ID As String)

        Dim DS As New DataSet
        Dim izchet As Integer

        Try
            Dim DA As New SqlDataAdapter("EXECUTE ZAPROS_KFM_DELETE @BANK_ID" & vbTab & "        = " & gBANK_ID.ToString & ", @ZAPROS_KFM_ID    = @ZAPROS_KFM_ID,  @RC               = 0", gConString)
            DA.SelectCommand.Parameters.AddWithValue("@ZAPROS_KFM_ID", ZAPROS_KFM_ID)
            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            izchet = DS.Tables(0).Rows(0).Item("RC")
            If izchet = 10 Then
                MsgError("Ошибка при удалении строки детализации ОЭС.", Text)
            End If
        Catch ex As Exception
            MsgError("Ошибка при удалении строки детализации ОЭС." & vbCrLf & ex.ToString, Text)
        End Try

    End Sub


End Class
