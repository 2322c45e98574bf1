' Loads saved letter signer details and output format from an INI settings file, fills the
' contract-type and client filter lists, and sets up the grid's colour legend and row colouring
' when the form opens. ReadFromIniRekvResident reads resident and client-type visibility flags
' into shared fields and reloads the client list when they change or a report name is set.
' FillGrid passes those fields and the selected filters to the stored procedure
' PS_SELECT_UVED_SALDO, binds the result to the grid and enables the preview and make buttons only
' when rows come back. btnMake_Click checks the input with Check, runs letter generation between
' disabling and re-enabling the form, and then writes the signer details back to the INI file.
' WriteToLog records one generated letter for a grid row through UVED_SALDO_LOG_INSERT and returns
' its RC code.
Imports BCCAS.Data
Imports BCCAS
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports ClosedXML.Excel
Imports System.Math
Imports System.Drawing

Partial Public Class FrmUVED_SALDO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A blank temp path only shows a warning and loading continues, but any failed INI read
    ''' returns at once, so later text boxes, filter lists, legend and grid setup stay unset.
    ''' </summary>
    Private Sub FrmUVED_SALDO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strER As String = ""

        If gPathTemp.Trim.Length = 0 Then
            Beep()
            MsgBox("Неверный путь к каталогу для временных файлов." & vbNewLine & vbNewLine & _
                   "Зайдите в пункт главного меню" & vbNewLine & _
                   "Файл -> Настройка - > Рабочие каталоги" & vbNewLine & _
                   "и укажите каталог для временных файлов" & vbNewLine & _
                   "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbNewLine, _
                    MsgBoxStyle.Information, Me.Text)
        End If

        '-----------------ФИО главбуха для отчётов-----------------------
        strER = ""
        Try
            ' An empty or whitespace result leaves the text box at its current value instead of
            ' clearing it; the same holds for the position and phone reads below.
            strER = INIFILES.GetPrivateIni(gAppName, "Letters_FIO", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & gBCCASSETFileName & _
                   vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return
        End Try
        If strER.Trim.Length > 0 Then
            TxtFIO.Text = strER.Trim
        End If
        '-----------------Должность главбуха для отчётов-----------
        strER = ""
        Try
            strER = INIFILES.GetPrivateIni(gAppName, "Letters_DOL", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & gBCCASSETFileName & _
                   vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return
        End Try
        If strER.Trim.Length > 0 Then
            TxtDOLGNOST.Text = strER.Trim
        End If
        '---------Телефон исполнителя
        strER = ""
        Try
            strER = INIFILES.GetPrivateIni(gAppName, "Letters_TELEFON", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & gBCCASSETFileName & _
                   vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return
        End Try
        If strER.Trim.Length > 0 Then
            txtTELEFON.Text = strER.Trim
        End If

        ' The generation date defaults to gBaseDate as dd.MM.yyyy text before FormatInputDate
        ' reformats the box; the calculation date below gets the same default.
        TxtDATE_MAKE.Text = Format(gBaseDate, "dd.MM.yyyy")
        FormatInputDate(TxtDATE_MAKE, True)

        TxtFilePath.Text = gPathLetters

        TxtTemplatePath.Text = gPathTemplate

        strER = ""
        Try
            strER = INIFILES.GetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_SALDO", gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка чтения информации из файла " & vbNewLine & gBCCASSETFileName & _
                    vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return
        End Try
        ' Only the trimmed value "doc" selects Word output, and any other non-empty value selects
        ' PDF; an empty value leaves both radio buttons as they were.
        If strER.Trim.Length > 0 Then
            If (strER.Trim = "doc") Then
                rbtnDOC.Checked = True
            Else
                rbtnPDF.Checked = True
            End If
        End If
        ' Runs before the contract list is read, so the client combo is filled even if
        ' Vid_KontrRead fails afterwards.
        ReadFromIniRekvResident()

        ''-----------------------------------------------------------    
        cmbKodContract.Items.Clear()
        ' Item 0 means no filter: FillGrid sends no contract type when SelectedIndex is 0.
        cmbKodContract.Items.Add("< все >")


        ' The rest of the setup runs only when Vid_KontrRead returns 0; otherwise the date,
        ' buttons, legend and row colouring are left as they are.
        Dim ReadKontr As Integer = Vid_KontrRead(cmbKodContract, 1)
        If ReadKontr = 0 Then


            cmbKodContract.SelectedIndex = 0
            '-----------------------------------------------------------
            txtD_CALC.Text = Format(gBaseDate, "dd.MM.yyyy")
            FormatInputDate(txtD_CALC, True)
            ' Preview and make stay disabled until FillGrid returns at least one row.
            btnPreview.Enabled = False
            btnMake.Enabled = False
            LbNAMER.Visible = True
            ProgressBar1.Visible = False

            ' If ReadTunerFileName fails, loading stops before focus, bold labels, legend and row
            ' colouring are applied.
            If ReadTunerFileName() = False Then
                Exit Sub
            End If

            TxtFIO.Focus()

            SetLabelsBold(Me)

            ' The legend keys are the same four colours GetRowColor returns, so a new colour needs
            ' an entry in both places.
            Dim Legends As New Dictionary(Of Color, String)
            Legends.Add(Color.Black, "УК с различными значениями сальдо")
            Legends.Add(Color.Red, "УК с отрицательным сальдо")
            Legends.Add(Color.Blue, "УК с положительным сальдо")
            Legends.Add(Color.Green, "УК с нулевым сальдо")

            GridDoc.Legend = Legends

            ' Compares the formatted text of COUNT_PS with three count columns in order, and the
            ' first match wins; for example COUNT_PS 3 with COUNT_PS_GT_NULL 3 gives blue, while
            ' COUNT_PS 3 with counts 2, 1 and 0 gives black.
            GridDoc.GetRowColor = Function(index As Integer) As Color
                                      Dim rowColor As Color
                                      If GridDoc("COUNT_PS", index).FormattedValue = GridDoc("COUNT_PS_GT_NULL", index).FormattedValue Then
                                          rowColor = System.Drawing.Color.Blue
                                      ElseIf GridDoc("COUNT_PS", index).FormattedValue = GridDoc("COUNT_PS_LT_NULL", index).FormattedValue Then
                                          rowColor = System.Drawing.Color.Red
                                      ElseIf GridDoc("COUNT_PS", index).FormattedValue = GridDoc("COUNT_PS_EQ_NULL", index).FormattedValue Then
                                          rowColor = System.Drawing.Color.Green
                                      Else
                                          rowColor = System.Drawing.Color.Black
                                      End If
                                      Return rowColor
                                  End Function

            ' Binds an empty table so the grid has a data source before the first selection.
            GridDoc.UpdateDataSource(New DataTable)


        End If


    End Sub

    Private Sub ReadFromIniRekvResident()
        Dim strER As String = ""

        ' Snapshots the current flags so the comparison after the reads can tell whether the
        ' filter changed.
        Dim nPR_REZ As String = PR_REZ
        Dim nPR_NOTREZ As String = PR_NOTREZ
        Dim nTYPE_B As String = TYPE_B
        Dim nTYPE_F As String = TYPE_F
        Dim nTYPE_I As String = TYPE_I
        Dim nTYPE_P As String = TYPE_P
        Dim nTYPE_U As String = TYPE_U
        Dim nNameReport As String = NameReport

        '9. REKV_BY_RESIDENT_LIST - 0 - Да, 1 - Нет
        strER = ""
        Try
            ' Exceptions are swallowed and leave strER empty; "0" sets NameReport to the
            ' upper-cased form name, any other non-empty value clears it, and an empty result
            ' keeps NameReport unchanged.
            strER = ReadValueFromSetFileByBank_ID(Me.Name.ToUpper & "_BY_REKV_LIST")
        Catch ex As Exception
        End Try
        If strER.Trim.Length > 0 Then
            If strER = "0" Then
                NameReport = Me.Name.ToUpper
            Else
                NameReport = ""
            End If
        End If
        '    PR_NOTREZ - 0 - не показывать, 1 - показывать
        strER = ""
        Try
            ' Keys are built from the upper-cased form name; only the exact string "0" gives "0",
            ' while any other value, a missing key or a failed read gives "1".
            strER = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_NOTREZ", gBCCASSETFileName)
        Catch ex As Exception
        End Try
        If strER.Trim.Length > 0 Then
            If strER = "0" Then
                PR_NOTREZ = "0"
            Else
                PR_NOTREZ = "1"
            End If
        Else
            PR_NOTREZ = "1"

        End If
        '    PR_REZ - 0 - не показывать, 1 - показывать
        strER = ""
        Try
            strER = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_PR_REZ_REZ", gBCCASSETFileName)
        Catch ex As Exception
        End Try
        If strER.Trim.Length > 0 Then
            If strER = "0" Then
                PR_REZ = "0"
            Else
                PR_REZ = "1"
            End If
        Else
            PR_REZ = "1"

        End If


        ' Type flags are read and the client list reloaded only when TYPES_RESIDENTSReadForDS
        ' returns 0; otherwise only the two PR flags are updated.
        If TYPES_RESIDENTSReadForDS(DS_TypeResidents) = 0 Then
            '    TYPE_B - Банки РФ - 0 - не показывать, 1 - показывать
            '    TYPE_I - Индивидуальные предприниматели - 0 - не показывать, 1 - показывать
            '    TYPE_U - Юр.лица - 0 - не показывать, 1 - показывать
            '    TYPE_F - Физ.лица - 0 - не показывать, 1 - показывать
            '    TYPE_P - Иностранные банки - 0 - не показывать, 1 - показывать

            For I = 0 To DS_TypeResidents.Tables(0).Rows.Count - 1
                strER = ""
                Dim strVal As String = ""
                Try
                    ' The key suffix is the row's TYPE value; for a form named FrmUVED_SALDO and
                    ' type "B" the key is FRMUVED_SALDO_UVED_TYPE_B.
                    strER = INIFILES.GetPrivateIni(gAppName, Me.Name.ToUpper & "_UVED_TYPE_" & DS_TypeResidents.Tables(0).Rows(I)("TYPE"), gBCCASSETFileName)
                Catch ex As Exception
                End Try

                If strER.Trim.Length > 0 Then
                    If strER = "0" Then
                        strVal = "0"
                    Else
                        strVal = "1"
                    End If
                Else
                    strVal = "1"
                End If

                ' Only the codes B, F, I, P and U map to fields; any other code shows a message
                ' naming that type, and its value is dropped.
                Select Case DS_TypeResidents.Tables(0).Rows(I)("TYPE").ToString
                    Case "B"
                        TYPE_B = strVal
                    Case "F"
                        TYPE_F = strVal
                    Case "I"
                        TYPE_I = strVal
                    Case "P"
                        TYPE_P = strVal
                    Case "U"
                        TYPE_U = strVal
                    Case Else
                        MsgBox("Отсутствует код для типа Клиента Банка: " & DS_TypeResidents.Tables(0).Rows(I)("NAME_TYPE"), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                End Select
            Next
            ' Reloads when any flag differs from the snapshot, and also whenever NameReport is
            ' non-empty, so a set report name makes every call query the client list again.
            If nPR_REZ <> PR_REZ Or nPR_NOTREZ <> PR_NOTREZ Or nTYPE_B <> TYPE_B Or _
                 nTYPE_F <> TYPE_F Or nTYPE_I <> TYPE_I Or nTYPE_P <> TYPE_P Or _
                 nTYPE_U <> TYPE_U Or NameReport.Trim <> nNameReport.Trim Or NameReport.Trim.Length > 0 Then

                cmbResidents.Items.Clear()
                cmbResidents.Items.Add("< все >")
                DS_Residents.Clear()
                ' Items after "< все >" line up with DS_Residents rows, which FillGrid relies on
                ' when it reads row SelectedIndex - 1.
                Dim ReadRes As Integer = Read_Residents_For_UVED(cmbResidents, DS_Residents, _
                                               PR_REZ, PR_NOTREZ, TYPE_B, TYPE_F, TYPE_I, TYPE_P, TYPE_U, NameReport)
                ' On failure the combo is emptied, including the "all" entry, and no item is
                ' selected.
                If ReadRes <> 0 Then
                    cmbResidents.Items.Clear()
                    Exit Sub
                End If
                cmbResidents.SelectedIndex = 0
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reads the client id and COUNT_PS from the row's formatted cell text and returns the
    ''' procedure's RC, or 10 when an exception occurs; a message is shown only for 10, and other
    ''' non-zero codes are just returned.
    ''' </summary>
    Private Function WriteToLog(ByRef intRowIndex As Integer, ByVal sFileName As String) As Integer
        Dim dsLog As New DataSet
        Dim rc As Integer = 0
        Dim strResidentID As String = ""
        Dim strCOUNT_PS As String = ""

        WriteToLog = 0

        strResidentID = GridDoc.Rows(intRowIndex).Cells("RESIDENT_ID").FormattedValue.ToString.Trim
        strCOUNT_PS = GridDoc.Rows(intRowIndex).Cells("COUNT_PS").FormattedValue.ToString.Trim

        Try
            ' Bank id, user id and the print and file flags are placed in the command text, each
            ' flag as 1 or SQL NULL; client id, count and file name go in as parameters.
            Dim DA As New SqlDataAdapter("EXECUTE UVED_SALDO_LOG_INSERT @BANK_ID	        = " & gBANK_ID.ToString & _
                                         ", @RESIDENT_ID	    = @RESIDENT_ID" & _
                                         ", @COUNT_PS	        = @COUNT_PS" & _
                                         ", @UID              = " & Current.User.UID.ToString & _
                                         ", @PRINT_FLAG       = " & IIf(chkboxToPrint.Checked, "1", "NULL") & ", " & _
                                          " @FILE_FLAG        = " & IIf(chkboxToFile.Checked, "1", "NULL") & ", " & _
                                          " @FILE_NAME        = @FILE_NAME, " & _
                                          " @RC               = 0", _
                                         gConString)
            DA.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", strResidentID)
            DA.SelectCommand.Parameters.AddWithValue("@COUNT_PS", strCOUNT_PS)
            DA.SelectCommand.Parameters.AddWithValue("@FILE_NAME", sFileName.Trim)

            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(dsLog)
            ' Reads RC from the first row of the first result table; if no row comes back, the
            ' indexing throws and the catch returns 10.
            rc = dsLog.Tables(0).Rows(0)("RC")
            WriteToLog = rc
            If rc <> 0 Then
                If rc = 10 Then
                    MsgError("Ошибка при записи в Журнал факта формирования письма.", Me.Text)
                End If
            End If
        Catch ex As Exception
            WriteToLog = 10
            MsgError("Ошибка при записи в Журнал факта формирования письма." & vbNewLine & ex.Message.ToString, "Сообщение об ошибке")
        Finally
            ' Runs whether or not the insert succeeded.
            gConString.Close()
        End Try
        Return WriteToLog

    End Function

    ''' <summary>
    ''' Generation runs only when Check passes and the user confirms, but the signer details and
    ''' file type are saved afterwards in every case, even after a failed check or a refusal.
    ''' </summary>
    Private Sub btnMake_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMake.Click

        Dim strER As String
        ' Three noun forms that GetCorrectDeclension chooses between by the count of chosen rows.
        Dim arrStr() As String = {"письмо", "письма", "писем"}

        If Check() Then
            If BCCAS.Message.Question("Вы действительно хотите cформировать " & GridDoc.ChosenRows.Count.ToString & _
                                      " " & GetCorrectDeclension(GridDoc.ChosenRows.Count, arrStr) & "?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then

                ' Controls are disabled while MakeUVED_SALDO runs and re-enabled after it returns.
                SetFormDisabled()

                MakeUVED_SALDO()

                SetFormEnabled()

            End If
        End If

        ' One message prefix is shared by all four saves; each failed save beeps, reports and
        ' skips the saves after it, and the file-type save is last.
        strER = "Ошибка записи информации в файл " & vbNewLine & gBCCASSETFileName

        '-----------------ФИО главбуха для отчётов-----------------------
        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_FIO", TxtFIO.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(strER & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return
        End Try
        '-----------------Должность главбуха для отчётов-----------
        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_DOL", TxtDOLGNOST.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(strER & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return
        End Try
        '--------------------Телефон исполнителя---------------------------
        Try
            INIFILES.SetPrivateIni(gAppName, "Letters_TELEFON", txtTELEFON.Text, gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(strER & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return
        End Try

        Try
            ' Stores "doc" or "pdf", matching the load test where only "doc" selects Word.
            INIFILES.SetPrivateIni(gAppName, "Letters_FILE_TYPE_UVED_SALDO", IIf(rbtnDOC.Checked, "doc", "pdf"), gBCCASSETFileName)
        Catch ex As Exception
            Beep()
            MsgBox(strER & vbNewLine & ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")

        End Try

    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order, shows the first failure and focuses its control; returns
    ''' True only when every check passes.
    ''' </summary>
    Private Function Check() As Boolean

        Check = False


        If txtD_CALC.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите дату расчёта сальдо по УК.", MsgBoxStyle.Exclamation, Me.Text)
            txtD_CALC.Focus()

        ElseIf chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = False Then
            Beep()
            MsgBox("Не указаны действия выполняемые при формировании писем.", MsgBoxStyle.Exclamation, Me.Text)
            chkboxToPrint.Focus()
        ElseIf chkboxToPrint.Checked = False And chkboxToFile.Checked = False And chkboxToLog.Checked = True Then
            Beep()
            MsgBox("Фиксация факта формирования писем имеет смысл," & vbNewLine & _
                    "только при выборе хотя бы ещё одного действия:" & vbNewLine & _
                    " - Печать на принтер ;" & vbNewLine & _
                    " - Запись в файлы (формат Word)", MsgBoxStyle.Exclamation, Me.Text)
            chkboxToPrint.Focus()
        ElseIf TxtDATE_MAKE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Заполните Дату формирования писем.", MsgBoxStyle.Exclamation, Me.Text)
            TxtDATE_MAKE.Focus()
        ElseIf FormatDateForEqual(TxtDATE_MAKE.Text.Trim) > (FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy"))) Then
            Beep()
            MsgBox("Дата формирования писем не должна превышать текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            TxtDATE_MAKE.Focus()

        ElseIf chkboxToFile.Checked AndAlso TxtFilePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог для писем.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderBrowser.Focus()

        ElseIf TxtTemplatePath.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Не указан каталог с шаблонами писем.", MsgBoxStyle.Exclamation, Me.Text)
            BtnFolderTemplateBrowser.Focus()
        ElseIf GridDoc.ChosenRows.Count = 0 Then
            Beep()
            MsgBox("В списке не выбран ни один Клиент Банка.", MsgBoxStyle.Exclamation, Me.Text)
            GridDoc.Focus()
        Else
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Only the calculation date is required here; a blank date shows a warning, selects the box
    ''' and returns False.
    ''' </summary>
    Private Overloads Function CheckUslOtbora() As Boolean

        CheckUslOtbora = True

        If txtD_CALC.Text.Trim.Length = 0 Then
            BCCAS.Message.Warning("Не указана дата, по состоянию на которую расчитывается сальдо.", Text)
            txtD_CALC.Select()
            Return False
        End If

        Return True

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' A True pFlagShowMsg suppresses the "no data found" message when the query returns no rows.
    ''' </summary>
    Private Sub FillGrid(ByVal pFlagShowMsg As Boolean)
        'ЗАПОЛНЕНИЕ ГРИДА
        Try
            Const ProcName As String = "dbo.PS_SELECT_UVED_SALDO" 'ХП: Отбор ЛС по заданным критериям.
            lbCount.Text = ""
            LbNAMER.Text = ""
            GridDocCount = 0
            Dim nResidentID As Integer = 0
            Dim nPS_Type As String = ""
            Dim intSaldo As Int16 = 0

            'ВХОДНЫЕ ПАРАМЕТРЫ ХП PS_SELECT_UVED_SALDO: 
            '	
            ' @PS_TYPE		VARCHAR(1)	= NULL,	-- код типа договора
            ' @D_CALC		SMALLDATETIME,			-- дата, по состоянию на которую надо определить сальдо
            ' @SALDO		TINYINT		= 0,		-- тип сальдо по условию: 0 - любое сальдо; 1 - нулевое сальдо; 2 - +; 3 - -
            ' @BANK_ID		SMALLINT,				-- код регистрации Банка
            ' @RESIDENT_ID	INT			= NULL, 	-- код Клиента Банка
            '"@PR_REZ		SMALLINT	= NULL,	-- 0/1 - не показывать/показывать резидентов, 0<>1 - показывать всех независимо от значения
            '"@PR_NOTREZ	SMALLINT	= NULL,	-- 0/1 - не показывать/показывать нерезидентов, 0<>1 - показывать всех независимо от значения
            '"@TYPE_B		SMALLINT    = NULL, -- 0 - не показывать Банки РФ, 1 - показывать Банки РФ
            '"@TYPE_F		SMALLINT    = NULL, -- 0 - не показывать Физ.лица, 1 - показывать Физ.лица
            '"@TYPE_I		SMALLINT    = NULL, -- 0 - не показывать Индивидуальные предприниматели, 1 - показывать Индивидуальные предприниматели
            '"@TYPE_P		SMALLINT    = NULL, -- 0 - не показывать Иностранные банки, 1 - показывать Иностранные банки
            '"@TYPE_U		SMALLINT    = NULL, -- 0 - не показывать Юр.лица, 1 - показывать Юр.лица
            '"@UID			INT			= NULL,	-- пользователь, запустивший запрос
            '"@REPORT_NAME  VARCHAR(50) = NULL  -- имя отчета, для списка which IN форм (если передаем NULL - вход был из всех форм)

            If cmbResidents.SelectedIndex > 0 Then
                ' Subtracts one because item 0 is "< все >"; for example SelectedIndex 3 reads
                ' DS_Residents row 2.
                nResidentID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1)("RESIDENT_ID")
            End If
            If cmbKodContract.SelectedIndex > 0 Then
                ' The contract type code is the first character of the combo text.
                nPS_Type = Mid(cmbKodContract.Text, 1, 1)
            End If


            ' Maps the radio buttons to @SALDO codes: all 0, zero 1, not zero 4, plus 2, and 3
            ' when none of the others is checked.
            If rbtnAll.Checked = True Then
                intSaldo = 0
            ElseIf rbtnNull.Checked = True Then
                intSaldo = 1
            ElseIf rbtnNotNull.Checked = True Then
                intSaldo = 4
            ElseIf rbtnPlus.Checked = True Then
                intSaldo = 2
            Else
                intSaldo = 3
            End If



            Dim SqlCmd As SqlCommand = current.Sql.NewSqlCommand(ProcName, CommandType.StoredProcedure)
            With SqlCmd.Parameters
                .AddWithValue("@BANK_ID", current.Bank.ID)                                                      'БАНК. ОБЯЗАТЕЛЬНЫЙ 
                ' A zero id, meaning no client chosen, is sent as DBNull.
                .AddWithValue("@RESIDENT_ID", IIf(nResidentID > 0, nResidentID, System.DBNull.Value))       'КЛИЕНТ БАНКА. ЕСЛИ ПУСТО - ВСЕ КБ
                .AddWithValue("@PS_TYPE", If(nPS_Type.Trim.Length > 0, CObj(nPS_Type), System.DBNull.Value))     'ТИП ДОГОВОРА. ЕСЛИ ПУСТО - ВСЕ ТИПЫ ДОГОВОРОВ
                ' A blank date is sent as DBNull, since FillGrid does not check it; CheckUslOtbora
                ' is the method that does.
                .AddWithValue("@D_CALC", If(txtD_CALC.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(txtD_CALC.Text.Trim, "dd.MM.yyyy")), System.DBNull.Value))
                .AddWithValue("@SALDO", intSaldo)                                                       'ПРИЗНАК САЛЬДО: Любое - 0, 0 - 1, + - 2, - - 3

                ' CInt converts the string flags set by ReadFromIniRekvResident; a non-numeric
                ' value would throw and be reported by the catch below.
                .AddWithValue("@PR_REZ", CInt(PR_REZ))             'PR_REZ - 0 - не показывать, 1 - показывать
                .AddWithValue("@PR_NOTREZ", CInt(PR_NOTREZ))      'PR_NOTREZ - 0 - не показывать, 1 - показывать

                .AddWithValue("@TYPE_B", CInt(TYPE_B))
                .AddWithValue("@TYPE_F", CInt(TYPE_F))
                .AddWithValue("@TYPE_I", CInt(TYPE_I))
                .AddWithValue("@TYPE_P", CInt(TYPE_P))
                .AddWithValue("@TYPE_U", CInt(TYPE_U))

                .AddWithValue("@UID", current.User.UID)                                                     'ИД ПОЛЬЗОВАТЕЛЯ, ЗАПУСТИВШЕГО ХП
                ' A non-empty report name is sent trimmed and upper-cased, and an empty one as
                ' DBNull.
                .AddWithValue("@REPORT_NAME", IIf(NameReport.Trim.Length > 0, NameReport.Trim.ToUpper, System.DBNull.Value))                                          'ИМЯ ОТЧЕТА, ДЛЯ СПИСКА which IN ФОРМ (ЕСЛИ ПЕРЕДАЕМ NULL - ВХОД БЫЛ ИЗ ВСЕХ ФОРМ)
            End With

            Dim result = BCCAS.Security.Sql.ExecuteQuery(SqlCmd)

            ' On a non-Normal status the method returns with the counter and name labels already
            ' cleared and GridDocCount at 0, but the grid still shows its previous rows.
            If result.Status <> BCCAS.Security.ExecuteCommandStatus.Normal Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", result.Error, Me.Text)
                Exit Sub
            End If

            GridDoc.UpdateDataSource(result.DT)

            GridDocCount = GridDoc.RowCount 'Количество строк в гриде

            ' Shows current position over total, e.g. "1 / 12" with the first of 12 rows current,
            ' and "0 / 0" when empty.
            lbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & _
                                      " / " & GridDocCount.ToString


            LbNAMER.Text = ""
            If GridDocCount > 0 Then
                ' Shows the NAMER cell of the current row.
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

            ' Applied after the row check, so audit users can preview but never generate.
            If Current.User.IsAUDIT Then
                btnMake.Enabled = False
            End If

        Catch ex As Exception
            ' The message shows the full exception text, not only its message.
            MsgError("Ошибка при отборе УК." & vbNewLine & ex.ToString, Me.Text)
        Finally
            gConString.Close()

        End Try
    End Sub

End Class
