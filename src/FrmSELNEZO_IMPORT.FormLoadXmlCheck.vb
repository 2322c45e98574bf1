' Lets an operator pick a client's exported .oub XML file and check it against its companion
' schema file, the current bank and the client register, then runs the import of the chosen
' document types. Choosing a file runs CheckXmlFile, which rebuilds the shared DSXml dataset,
' fills the client list and per-type counters, and enables only the controls whose tables hold
' rows. The load button first calls Check, then calls the ForceTo routines for each ticked type or
' for the table shown in the grid, with Flag_Check_List set from the chosen mode. Protocol writing
' starts only when chkLoad is ticked, and CloseProtokol runs in a Finally block so a failing
' import still reaches it.
Imports ELSANOR.Common
Imports System.Data.SqlClient
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports ELSANOR.CReports
Imports ClosedXML.Excel
Imports System.IO

Partial Public Class FrmSELNEZO_IMPORT
    Inherits System.Windows.Forms.Form

    'Таблица XML-файла

    'идентификатор Банка
    'идентификатор Клиента Банка

    'массив идентификаторов Резидентов
    'массив базовых номеров Резидентов (TELEX)

    'Объект стиля таблиц грида

    'количество загруженных документов в гриде

    'признак - был ли запуск приема по выбранным в XML-файле или по отмеченным документам

    'наименование (с расширением) XML-файла

    Private Sub FrmSELNEZO_IMPORT_Load(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles MyBase.Load

        ' Everything that acts on a file stays disabled until CheckXmlFile has accepted one and
        ' enabled the relevant parts.
        btnLoad.Enabled = False
        btnProt.Enabled = False

        GbXmlContent.Enabled = False

        gbForce.Enabled = False
        gbForceSelect.Enabled = False

        GridDoc.CaptionVisible = False

        ' Counters hold "0" rather than empty text because CheckXmlFile adds them up with CInt,
        ' which needs numeric text.
        TxtCount_PS.Text = "0"
        TxtCount_SPR_CONFIRM.Text = "0"
        TxtCount_SPR_VAL_OPR.Text = "0"
        TxtCount_SPR_RUB.Text = "0"

        BtnPreviewDoc.Enabled = False

        cmbNameR.Enabled = False
        gbDate.Enabled = False

        ' Each date box gets gBaseDate in dd.MM.yyyy form only when it is empty, so a value
        ' already present is kept.
        If tbD_PRED_bank.Text.Trim.Length = 0 Then
            tbD_PRED_bank.Text = Format(gBaseDate, "dd.MM.yyyy")
        End If
        If tbD_PRED_BANK_SPR.Text.Trim.Length = 0 Then
            tbD_PRED_BANK_SPR.Text = Format(gBaseDate, "dd.MM.yyyy")
        End If

        If tbD_OFORM_PEREOFORM.Text.Trim.Length = 0 Then
            tbD_OFORM_PEREOFORM.Text = Format(gBaseDate, "dd.MM.yyyy")
        End If
        If tbD_ACCEPT.Text.Trim.Length = 0 Then
            tbD_ACCEPT.Text = Format(gBaseDate, "dd.MM.yyyy")
        End If

        SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Check validates the settings first; if it fails, nothing is disabled or imported.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        If Check() = False Then Exit Sub

        ' Inputs are locked for the whole run so the file, selections and dates cannot change
        ' while the ForceTo routines work; they are re-enabled only after the Finally block and
        ' the completion message.
        GbXmlFile.Enabled = False
        GbXmlContent.Enabled = False

        gbForce.Enabled = False
        gbForceSelect.Enabled = False

        btnProt.Enabled = False
        btnLoad.Enabled = False

        gbDate.Enabled = False

        Try
            If chkLoad.Checked = True Then
                'запуск в файл протокола
                StartWriteProtokol()
            End If

            ' Flag_Check_List is False only when every document of the ticked types is taken; both
            ' list-based modes set it to True.
            If RadioBtn_AllChecked.Checked = True Then
                Flag_Check_List = False
            Else
                Flag_Check_List = True
            End If

            ' Both ticked-type modes walk the ticked types in a fixed order: contracts, then ПД
            ' certificates, then ВО certificates, then ПВРФ certificates.
            If RadioBtn_AllChecked.Checked = True Or RadioBtn_AllCheckedSelected.Checked = True Then
                If ChkPS.Checked = True Then
                    ForceToPS()
                End If
                If ChkSPR_CONFIRM.Checked = True Then
                    ForceToSPR_CONFIRM()
                End If
                If ChkSPR_VAL_OPR.Checked = True Then
                    ForceToSPR_VAL_OPER()
                End If
                If ChkSPR_RUB.Checked = True Then
                    ForceToSPR_RUB()
                End If
            End If
            ' In the current-list mode only the table bound to the grid style ts is imported,
            ' chosen by its MappingName; a mapping name outside the four cases imports nothing.
            If RadioBtn_AllSelected.Checked = True Then
                Select Case ts.MappingName.Trim.ToString
                    Case "U_PS"
                        ForceToPS()
                    Case "U_SPR_CONFIRM_ALL"
                        ForceToSPR_CONFIRM()
                    Case "U_SPR_VAL_OPR_ALL"
                        ForceToSPR_VAL_OPER()
                    Case "U_SPR_RUB_ALL"
                        ForceToSPR_RUB()
                End Select
            End If

        Catch ex As Exception
            ' Any exception from the import is shown in full, and the completion message below
            ' still appears afterwards.
            MsgError(ex.ToString, Me.Text)
        Finally
            ' CloseProtokol runs even when no protocol was started because chkLoad is unticked,
            ' and even after an exception.
            CloseProtokol()
        End Try

        MsgBox("Действия по приёму информации из XML-файла завершены.", _
                   MsgBoxStyle.Information, Me.Text)

        btnProt.Enabled = True
        btnLoad.Enabled = True

        GbXmlFile.Enabled = True
        GbXmlContent.Enabled = True

        gbForce.Enabled = True
        gbForceSelect.Enabled = True

        gbDate.Enabled = True

        ' OpenProtokol is called only when chkLoad is ticked, after all inputs are enabled again.
        If chkLoad.Checked = True Then
            OpenProtokol()
        End If

    End Sub
    ''' <summary>
    ''' Validates the run settings in a fixed order and stops at the first failure, showing a
    ''' message and usually focusing the offending control. It returns True only when every check
    ''' passes; otherwise it keeps the False set at the start.
    ''' </summary>
    Private Function Check() As Boolean
        Dim r As Boolean
        Dim TrueFlag As Boolean = False
        Dim n As Integer
        Dim aSErr As String = ""

        Check = False
        r = False

        ' At least one of loading, printing to the printer or printing to a file must be chosen.
        If chkLoad.Checked = False And chkPrintToPrinter.Checked = False And chkPrintToFile.Checked = False Then
            Beep()
            MsgBox("Не выбраны действия при приеме информации.", _
                    MsgBoxStyle.Exclamation, Me.Text)
            gbForce.Focus()
            Exit Function
        End If

        aSErr = ""

        ' A protocol directory is required even when loading to the protocol is not ticked,
        ' because this check does not look at chkLoad.
        If gPathProtokol.Trim.Length = 0 Then
            aSErr = aSErr & "Не указан путь к каталогу протоколов." & vbCrLf & vbCrLf
            aSErr = aSErr & "Зайдите в пункт главного меню" & vbCrLf & _
                            "Файл -> Настройка - > Рабочие каталоги" & vbCrLf & _
                            "и укажите путь к каталогу протоколов" & vbCrLf & _
                            "(раздел ""3. Прочие каталоги для хранения и обработки информации"")." & vbCrLf & _
                            "Повторите действия по приему информации от Клиента Банка."
            MsgBox(aSErr, _
                    MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If

        If chkPrintToFile.Checked = True Then
            If tbPathToFile.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан путь к каталогу для печати в файл.", _
                        MsgBoxStyle.Exclamation, Me.Text)
                tbPathToFile.Focus()
                Exit Function
            Else

                ' Dir with the Directory attribute returns an empty name when the path does not
                ' exist, so an empty trimmed result means the folder is missing.
                If (Len(Trim(Dir(tbPathToFile.Text.Trim, FileAttribute.Directory))) = 0) Then
                    Beep()
                    MsgBox("Указанный каталог для печати в файл не найден.", _
                            MsgBoxStyle.Information, Me.Text)
                    Exit Function
                End If
            End If
        End If


        ' In the all-documents mode, one ticked type is enough; row marks are not inspected.
        If RadioBtn_AllChecked.Checked = True Then
            If ChkPS.Checked = False And ChkSPR_CONFIRM.Checked = False And ChkSPR_VAL_OPR.Checked = False And ChkSPR_RUB.Checked = False Then
                Beep()
                MsgBox("Не выбран тип информации для приёма.", _
                        MsgBoxStyle.Exclamation, Me.Text)
                GbXmlContent.Focus()
                Exit Function
            End If
        End If

        If RadioBtn_AllCheckedSelected.Checked = True Then

            If ChkPS.Checked = False And ChkSPR_CONFIRM.Checked = False And ChkSPR_VAL_OPR.Checked = False And ChkSPR_RUB.Checked = False Then
                Beep()
                MsgBox("Не выбран тип информации для приёма документов, помеченных в списке.", _
                        MsgBoxStyle.Exclamation, Me.Text)
                GbXmlContent.Focus()
                Exit Function
            End If

            ' Each ticked type's table must hold at least one row with SELECT_FLAG True, and the
            ' loop stops at the first such row. On failure the grid switches to that type's list
            ' so the user can mark rows there.
            If ChkPS.Checked = True Then
                TrueFlag = False
                For n = 0 To DSXml.Tables("U_PS").Rows.Count - 1
                    If DSXml.Tables("U_PS").Rows(n).Item("SELECT_FLAG") = True Then
                        TrueFlag = True
                        Exit For
                    End If
                Next
                If TrueFlag = False Then
                    Beep()
                    MsgBox("Выбран тип информации для приёма, но в списке Учтённых контрактов (договоров) не выбран ни один документ.", _
                           MsgBoxStyle.Exclamation, Me.Text)
                    FillGrid_PS()
                    GridDoc.Focus()
                    Exit Function
                End If
            End If

            If ChkSPR_CONFIRM.Checked = True Then
                TrueFlag = False
                For n = 0 To DSXml.Tables("U_SPR_CONFIRM_ALL").Rows.Count - 1
                    If DSXml.Tables("U_SPR_CONFIRM_ALL").Rows(n).Item("SELECT_FLAG") = True Then
                        TrueFlag = True
                        Exit For
                    End If
                Next
                If TrueFlag = False Then
                    Beep()
                    MsgBox("Выбран тип информации для приёма Справки о ПД, но в списке не выбран ни один документ.", _
                           MsgBoxStyle.Exclamation, Me.Text)
                    FillGrid_SPR_CONFIRM()
                    GridDoc.Focus()
                    Exit Function
                End If
            End If

            If ChkSPR_VAL_OPR.Checked = True Then
                TrueFlag = False
                For n = 0 To DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows.Count - 1
                    If DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows(n).Item("SELECT_FLAG") = True Then
                        TrueFlag = True
                        Exit For
                    End If
                Next
                If TrueFlag = False Then
                    Beep()
                    MsgBox("Выбран тип информации для приёма Справки о ВО, но в списке не выбран ни один документ.", _
                           MsgBoxStyle.Exclamation, Me.Text)
                    FillGrid_SPR_VAL_OPR()
                    GridDoc.Focus()
                    Exit Function
                End If
            End If

            If ChkSPR_RUB.Checked = True Then
                TrueFlag = False
                For n = 0 To DSXml.Tables("U_SPR_RUB_ALL").Rows.Count - 1
                    If DSXml.Tables("U_SPR_RUB_ALL").Rows(n).Item("SELECT_FLAG") = True Then
                        TrueFlag = True
                        Exit For
                    End If
                Next
                If TrueFlag = False Then
                    Beep()
                    MsgBox("Выбран тип информации для приёма Справки о ПВРФ, но в списке не выбран ни один документ.", _
                           MsgBoxStyle.Exclamation, Me.Text)
                    FillGrid_SPR_RUB()
                    GridDoc.Focus()
                    Exit Function
                End If
            End If

        End If

        If RadioBtn_AllSelected.Checked = True Then
            TrueFlag = False
            ' The table checked is the one the grid style ts currently maps, which is the list the
            ' user is looking at.
            For n = 0 To DSXml.Tables(ts.MappingName.Trim.ToString).Rows.Count - 1
                If DSXml.Tables(ts.MappingName.Trim.ToString).Rows(n).Item("SELECT_FLAG") = True Then
                    TrueFlag = True
                    Exit For
                End If
            Next
            If TrueFlag = False Then
                Beep()
                MsgBox("В текущем списке не выбран ни один документ.", _
                       MsgBoxStyle.Exclamation, Me.Text)
                GridDoc.Focus()
                Exit Function
            End If
        End If

        ' A False result from CompareDateGTNow is treated as the date lying after the current
        ' system date.
        If CompareDateGTNow(tbD_PRED_bank.Text.Trim) = False Then
            Beep()
            MsgBox("Дата представления документов для постановки на учёт, внесения изменений, УК" & vbCrLf & _
                   "превышает текущую системную дату.", _
                   MsgBoxStyle.Exclamation, Me.Text)
            tbD_PRED_bank.Focus()
            Exit Function
        End If

        If CompareDateGTNow(tbD_OFORM_PEREOFORM.Text.Trim) = False Then
            Beep()
            MsgBox("Дата постановки на учёт, внесения изменений, УК" & vbCrLf & _
                   "превышает текущую системную дату.", _
                   MsgBoxStyle.Exclamation, Me.Text)
            tbD_OFORM_PEREOFORM.Focus()
            Exit Function
        End If

        'проверка даты представления Предоставления Справок в Банк (СПД, СВО)
        If tbD_PRED_bank_SPR.Text.Trim.Length > 0 And tbD_ACCEPT.Text.Trim.Length > 0 Then
            ' This comparison runs only when both certificate dates are filled, and both sides
            ' pass through FormatDateForEqual before the > test, so a presentation date later than
            ' the acceptance date is rejected.
            If FormatDateForEqual(tbD_PRED_bank_SPR.Text.Trim) > FormatDateForEqual(tbD_ACCEPT.Text.Trim) Then
                Beep()
                MsgBox("Дата представления Справок (СПД, СВО) в Банк" & vbCrLf & _
                       "превышает Дату принятия Справок в Банке (СПД, СВО).", _
                       MsgBoxStyle.Exclamation, Me.Text)
                tbD_PRED_bank_SPR.Focus()
                Exit Function
            End If
        End If

        ' Reached only after every check has passed.
        r = True
        Return r

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lets the user pick a .oub file and validates it at once; cancelling the dialog leaves the
    ''' previously loaded file and form state unchanged.
    ''' </summary>
    Private Sub btnFindXmlFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindXmlFile.Click
        Dim xFileInfo As IO.FileInfo

        OpenFileDialog1.Title = "Выбор xml-файла от Клиента Банка для приёма информации "
        OpenFileDialog1.Filter = "(*.oub)|*.oub"
        ' The configured import folder is created if missing so the dialog can open in it; with no
        ' folder configured, the dialog keeps its default location.
        If gPathFromSELNEZO.ToString.Trim.Length > 0 Then
            If System.IO.Directory.Exists(gPathFromSELNEZO.ToString()) = False Then
                System.IO.Directory.CreateDirectory(gPathFromSELNEZO.ToString())
            End If

            OpenFileDialog1.InitialDirectory = gPathFromSELNEZO.ToString()
        End If

        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            tbNameXmlFile.Text = OpenFileDialog1.FileName.ToString()

            'сохраняем имя (без пути, но с расширением) выбранного XML-файла 
            xFileInfo = New System.IO.FileInfo(tbNameXmlFile.Text.Trim)
            ' strXmlFileName keeps only the name with its extension, while tbNameXmlFile holds the
            ' full path used for reading.
            strXmlFileName = xFileInfo.Name

            CheckXmlFile()

        End If

        ' The dialog is disposed after each use, whether or not a file was chosen.
        OpenFileDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Loads the chosen file into DSXml and decides what the user may do with it. It resets the
    ''' form, reads the companion schema and then the data, checks the bank number and INN carried
    ''' in the dataset namespace, looks up matching clients, and enables each document type whose
    ''' table has rows. Each failure path shows an error, clears DSXml and exits with btnLoad still
    ''' disabled.
    ''' </summary>
    Private Sub CheckXmlFile()
        Dim da_Bank As New SqlClient.SqlDataAdapter
        Dim ds_Bank As New DataSet
        Dim i As Integer

        ' Clear empties the rows, and Reset also drops the tables and schema, so a schema from a
        ' previously checked file cannot shape the new one.
        DSXml.Clear()
        DSXml.Reset()

        'Grid - чистка
        GridDoc.TableStyles.Clear()
        GridDoc.DataSource = Nothing
        GridDoc.CaptionVisible = False
        GridDoc.CaptionText = ""
        GridDocCount = 0
        LbCount.Text = ""

        TxtNameB.Text = ""
        TxtRegNum.Text = ""
        cmbNameR.Items.Clear()
        TxtINN.Text = ""
        txtBaseNumber.Text = ""
        TxtCount_PS.Text = "0"
        TxtCount_SPR_CONFIRM.Text = "0"

        TxtCount_SPR_VAL_OPR.Text = "0"
        TxtCount_SPR_RUB.Text = "0"

        btnLoad.Enabled = False
        btnProt.Enabled = False

        GbXmlContent.Enabled = False

        gbForce.Enabled = False
        gbForceSelect.Enabled = False

        gbDate.Enabled = False

        ChkPS.Checked = False
        ChkSPR_CONFIRM.Checked = False
        ChkSPR_VAL_OPR.Checked = False
        ChkSPR_RUB.Checked = False
        ' The mode resets to all documents of ticked types; the two list-based modes are disabled
        ' here, and nothing in this routine enables them again.
        RadioBtn_AllChecked.Checked = True
        RadioBtn_AllCheckedSelected.Enabled = False
        RadioBtn_AllSelected.Enabled = False

        ' Bank and client ids are zeroed so nothing from a previous file survives a failed check.
        intBANK_ID = 0
        intRESIDENT_ID = 0

        'проверка наличия сопроводительного файла
        If System.IO.File.Exists(tbNameXmlFile.Text & ".s") = False Then
            MsgError("Для выбранного XML-файла не найден сопроводительный файл :" & vbCrLf & _
                     tbNameXmlFile.Text & ".s", _
                     "Сообщение об ошибке")
            DSXml.Clear()
            Exit Sub
        Else
            'сопроводительный файл найден
            Try
                DSXml.ReadXmlSchema(tbNameXmlFile.Text & ".s")
            Catch ex As Exception
                MsgError("Для выбранного XML-файла невозможно прочитать сопроводительный файл :" & vbCrLf & _
                         tbNameXmlFile.Text & ".s" & vbCrLf & _
                         ex.Message.ToString, _
                         "Сообщение об ошибке")
                DSXml.Clear()
                Exit Sub
            End Try
        End If

        Try
            DSXml.ReadXml(tbNameXmlFile.Text)
        Catch ex As Exception
            MsgError("Невозможно прочитать выбранный XML-файл." & vbCrLf & _
                     ex.Message.ToString, _
                     "Сообщение об ошибке")
            DSXml.Clear()
            Exit Sub
        End Try

        ' An empty namespace means the header that carries the bank and client identifiers was not
        ' read.
        If DSXml.Namespace.Trim.Length = 0 Then
            MsgError("Невозможно прочитать заголовок выбранного XML-файла.", _
                         "Сообщение об ошибке")
            DSXml.Clear()
            Exit Sub

        End If

        If DSXml.Namespace.Trim.Length > 0 Then
            ' The first nine characters are taken as the bank's registration / sequence number and
            ' the rest as the client's INN. For a namespace of "1234/0001" followed by
            ' "7701234567", the number is "1234/0001" and the INN is the ten-character tail.
            TxtRegNum.Text = Mid(DSXml.Namespace.Trim, 1, 9)

            ' The slash must be the fifth character and the part must be exactly nine characters
            ' long, so a shorter namespace fails the length test.
            If Mid(TxtRegNum.Text.Trim, 5, 1) <> "/" Or TxtRegNum.Text.Trim.Length <> 9 Then
                MsgError("Неверный Регистрационный / порядковый номер Банка, прочитаный из заголовка выбранного xml-файла.", _
                         "Сообщение об ошибке")
                DSXml.Clear()
                Exit Sub
            End If

            TxtINN.Text = Mid(DSXml.Namespace.Trim, 10)
            ' Only INN lengths of 10 or 12 are accepted.
            If TxtINN.Text.Trim.Length <> 10 And TxtINN.Text.Trim.Length <> 12 Then
                MsgError("Неверный ИНН Участника ВЭД, прочитаный из заголовка выбранного xml-файла.", _
                         "Сообщение об ошибке")
                DSXml.Clear()
                Exit Sub
            End If


        End If

        ' The number must equal gBankRegNumber exactly, so a file addressed to another bank is
        ' refused.
        If TxtRegNum.Text <> gBankRegNumber Then
            MsgError("Информация выбранного xml-файла не предназначена для приема в Вашем Банке." & vbCrLf & _
                     "Информация предназначена для приема в Банке c Регистрационным / порядковым номером Банка - " & TxtRegNum.Text,
                     "Сообщение об ошибке")
            DSXml.Clear()
            Exit Sub
        End If
        ' The short bank name is preferred, and the full name is used when it is blank.
        TxtNameB.Text = IIf(gBankName_S.Trim.Length = 0, gBankName, gBankName_S)

        cmbNameR.Enabled = False
        cmbNameR.Items.Clear()

        ' Both arrays restart with one element and grow in step with the client list below.
        ReDim aIMPORT_RESIDENT_ID(0)
        ReDim aIMPORT_BaseNumber(0)
        txtBaseNumber.Text = ""

        'заполняем наименование Клиентов Банка
        Try
            ' Values are passed as parameters rather than joined into the SQL text, and a null
            ' gUserNSet is sent as an empty string.
            da_Bank = New SqlClient.SqlDataAdapter("EXECUTE RESIDENTS_SEL_BY_INN " & _
                                                 "@BANK_ID = @BANK_ID, " & _
                                                 " @NSET    = @NSET, " & _
                                                   " @INN     = @INN", gConString)
            da_Bank.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            da_Bank.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))
            da_Bank.SelectCommand.Parameters.AddWithValue("@INN", TxtINN.Text.Trim)
            ds_Bank.Clear()
            da_Bank.SelectCommand.CommandTimeout = gCommandTimeout
            da_Bank.Fill(ds_Bank)

            ' The INN must match at least one client of this bank; otherwise the file is refused.
            If ds_Bank.Tables(0).Rows.Count <= 0 Then
                MsgError("Клиент Банка с ИНН  " & TxtINN.Text.Trim & " не найден в базе данных.", Me.Text)
                DSXml.Clear()
                Exit Sub
            End If

            ' Index i in both arrays matches item i in cmbNameR, so the selected combo index gives
            ' the client's id and TELEX base number. Each ReDim Preserve to i + 1 keeps one spare
            ' trailing slot, so with two clients the arrays end with three slots and the last one
            ' unused.
            For i = 0 To ds_Bank.Tables(0).Rows.Count - 1
                ReDim Preserve aIMPORT_RESIDENT_ID(i + 1)
                ReDim Preserve aIMPORT_BaseNumber(i + 1)

                cmbNameR.Items.Add(ds_Bank.Tables(0).Rows(i).Item("NAMER").ToString.Trim)

                aIMPORT_RESIDENT_ID(i) = ds_Bank.Tables(0).Rows(i).Item("RESIDENT_ID")
                ' A missing TELEX is stored as an empty string, so later reads of the array need
                ' no DBNull check.
                If IsDBNull(ds_Bank.Tables(0).Rows(i).Item("TELEX")) = True Then
                    aIMPORT_BaseNumber(i) = ""
                Else
                    aIMPORT_BaseNumber(i) = ds_Bank.Tables(0).Rows(i).Item("TELEX").ToString.Trim
                End If
            Next
            ' The first client is preselected. A single client gets the Simple style with no
            ' drop-down, while several clients get a list that accepts no free text.
            cmbNameR.SelectedIndex = 0
            cmbNameR.Enabled = True
            If ds_Bank.Tables(0).Rows.Count = 1 Then
                cmbNameR.DropDownStyle = ComboBoxStyle.Simple
            Else
                cmbNameR.DropDownStyle = ComboBoxStyle.DropDownList
            End If

        Catch ex As Exception
            MsgError("Ошибка при поиске Клиента Банка." & vbCrLf & _
             ex.Message.ToString, Me.Text)

            DSXml.Clear()
            Exit Sub
        Finally
            ' The adapter is disposed on every path, including the early exit when no client is
            ' found.
            da_Bank.Dispose()
        End Try

        GbXmlContent.Enabled = True

        gbForce.Enabled = True
        gbForceSelect.Enabled = True


        ' All type boxes and show buttons start disabled, and each is enabled below only when its
        ' table is present and has at least one row.
        ChkPS.Enabled = False
        ChkSPR_CONFIRM.Enabled = False
        ChkSPR_VAL_OPR.Enabled = False

        ChkSPR_RUB.Enabled = False


        btnShowPS.Enabled = False
        btnShowSPR_CONFIRM.Enabled = False
        btnShowSPR_VAL_OPR.Enabled = False
        btnShowSPR_RUB.Enabled = False

        gbDate.Enabled = True

        Try
            'Таблица УЧТЕННЫХ контрактов и доп. соглашений к контрактам
            If (DSXml.Tables.IndexOf("U_PS") >= 0) Then
                ' The counter is written only for a non-empty table, so an absent or empty table
                ' keeps "0".
                If DSXml.Tables("U_PS").Rows.Count > 0 Then
                    TxtCount_PS.Text = DSXml.Tables("U_PS").Rows.Count.ToString
                    ChkPS.Enabled = True
                    btnShowPS.Enabled = True
                End If

            End If

            'Таблица Справок о ПД
            If (DSXml.Tables.IndexOf("U_SPR_CONFIRM_ALL") >= 0) Then
                If DSXml.Tables("U_SPR_CONFIRM_ALL").Rows.Count > 0 Then
                    TxtCount_SPR_CONFIRM.Text = DSXml.Tables("U_SPR_CONFIRM_ALL").Rows.Count.ToString
                    ChkSPR_CONFIRM.Enabled = True
                    btnShowSPR_CONFIRM.Enabled = True
                End If
            End If
            'Таблица Справок о ВО

            If (DSXml.Tables.IndexOf("U_SPR_VAL_OPR_ALL") >= 0) Then
                If DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows.Count > 0 Then
                    TxtCount_SPR_VAL_OPR.Text = DSXml.Tables("U_SPR_VAL_OPR_ALL").Rows.Count.ToString
                    ChkSPR_VAL_OPR.Enabled = True
                    btnShowSPR_VAL_OPR.Enabled = True
                End If
            End If

            'Таблица Справок о ПВРФ
            If (DSXml.Tables.IndexOf("U_SPR_RUB_ALL") >= 0) Then
                If DSXml.Tables("U_SPR_RUB_ALL").Rows.Count > 0 Then
                    TxtCount_SPR_RUB.Text = DSXml.Tables("U_SPR_RUB_ALL").Rows.Count.ToString
                    ChkSPR_RUB.Enabled = True
                    btnShowSPR_RUB.Enabled = True
                End If
            End If

        Catch ex As Exception
            MsgError("Ошибка при разборе таблиц XML-файла." & vbCrLf & _
             ex.Message.ToString, Me.Text)

            DSXml.Clear()
            Exit Sub
        End Try

        ' Loading is allowed only when the four counters add up to more than zero; for example, 3
        ' contracts and no certificates give 3, which enables btnLoad.
        If CInt(TxtCount_PS.Text.Trim) + _
           CInt(TxtCount_SPR_CONFIRM.Text.Trim) + _
           CInt(TxtCount_SPR_VAL_OPR.Text.Trim) + _
           CInt(TxtCount_SPR_RUB.Text.Trim) > 0 Then
            btnLoad.Enabled = True
        End If
    End Sub

End Class
