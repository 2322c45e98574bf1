' Closes (deregisters) the contracts chosen in gridPS as one batch and writes a text protocol of
' the run. The btnPrint click handler first requires the current filters to be applied and check()
' to pass, then asks for confirmation. For each chosen row it either rejects the row by date or
' calls ClosePS, and each closed row is then sent to PrintPS_AND_VBK and PrintXML. Once the loop
' starts, its Finally block builds the protocol from three lists (closed, not closed, closed with
' document errors), saves it under gPathProtokol and reloads the grid through FillGridPS.
' FillListPS runs PS_SELECT_FOR_CLOSE to fetch the candidate contracts.
Imports System.Data.OleDb
Imports BCCAS.Data
Imports BCCAS
Imports System.Data.SqlClient
Imports System.Xml

Partial Public Class FrmCloseAllPS

#Region "Действие - Снять с учета"


    ''' <summary>
    ''' Returns True only when every rule passes. At the first rule that fails it shows a message,
    ''' switches to the tab that holds the offending control, focuses that control and returns
    ''' False. The protocol directory is checked first because every run writes its protocol there.
    ''' </summary>
    Private Function check() As Boolean
        ' The result starts as False, so each Exit Function below reports failure.
        check = False

        ' The protocol path must be non-blank and must name an existing directory.
        If Common.gPathProtokol.Trim.Length = 0 Then
            BCCAS.Message.Information("Не указан путь к каталогу протоколов." & vbCrLf & "Укажите каталог для протоколов (пункт главного меню Файл -> Настройка -> Рабочие каталоги -> раздел ""Прочие каталоги для хранения и обработки информации"")." & vbCrLf & "Повторите действия по массовому снятию с учета.", Me.Text)
            Exit Function
        End If
        If Not System.IO.Directory.Exists(Common.gPathProtokol) Then
            BCCAS.Message.Information("Каталог для протоколов (указанный в настройке рабочих каталогов) не найден.", Me.Text)
            Exit Function
        End If

        If cmbO_CLOSE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите основание снятия с учета.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Close.SelectedTab = TabClose
            cmbO_CLOSE.Focus()
            Exit Function
        End If

        If tbD_CLOSE.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Укажите дату снятия с учета.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Close.SelectedTab = TabClose
            tbD_CLOSE.Focus()
            Exit Function
        End If

        ' Both dates go through Common.FormatDateForEqual. gBaseDate is first formatted as
        ' dd.MM.yyyy, so it enters in the same text form as the text box. A closing date equal to
        ' gBaseDate passes, because the comparison is strict.
        If Common.FormatDateForEqual(tbD_CLOSE.Text.Trim) > Common.FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            MsgBox("Дата снятия с учета превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Close.SelectedTab = TabClose
            tbD_CLOSE.Focus()
            Exit Function
        End If

        ' The submission type and date are checked only when chkUseDOC_PRED is ticked. The
        ' submission date may equal the closing date but may not be later, since the test uses
        ' strict <.
        If chkUseDOC_PRED.Checked Then
            If cmbTYPE_DOC_PRED.Text.Length = 0 Then
                MsgBox("Укажите способ представления резидентом документов для снятия с учета.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Close.SelectedTab = TabVBKInfo
                cmbTYPE_DOC_PRED.Focus()
                Exit Function
            End If
            If tbDATE_DOC_PRED.Text.Length = 0 Then
                MsgBox("Укажите дату представления резидентом документов для снятия с учета.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Close.SelectedTab = TabVBKInfo
                tbDATE_DOC_PRED.Focus()
                Exit Function
            End If
            If Common.FormatDateForEqual(tbD_CLOSE.Text.Trim) < Common.FormatDateForEqual(tbDATE_DOC_PRED.Text) Then
                MsgBox("Дата представления резидентом документов для снятия с учета превышает дату снятия с учета.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Close.SelectedTab = TabVBKInfo
                tbD_CLOSE.Focus()
                Exit Function
            End If
        End If

        ' A print destination requires at least one document kind. For example, ChkPrintToFile
        ' ticked with both ChkPrintPS and ChkPrintVBK unticked fails here.
        If (ChkPrintToFile.Checked = True Or ChkPrintToPrinter.Checked = True) AndAlso (ChkPrintPS.Checked = False And ChkPrintVBK.Checked = False) Then
            BCCAS.Message.Information("Выберите вид документов для печати.", Me.Text)
            TabPS_Close.SelectedTab = TabPrint
            ChkPrintPS.Focus()
            Exit Function
        End If

        ' The reverse rule: a chosen document kind requires at least one destination (printer or
        ' file).
        If (ChkPrintPS.Checked = True Or ChkPrintVBK.Checked = True) AndAlso (ChkPrintToPrinter.Checked = False And ChkPrintToFile.Checked = False) Then
            BCCAS.Message.Information("Выберите способ печати.", Me.Text)
            TabPS_Close.SelectedTab = TabPrint
            ChkPrintToPrinter.Focus()
            Exit Function
        End If

        ' File output needs at least one format (chkDoc or chkPdf) and an existing directory.
        If ChkPrintToFile.Checked = True Then
            If chkDoc.Checked = False And chkPdf.Checked = False Then
                Beep()
                MsgBox("Выберите формат файлов для формирования.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Close.SelectedTab = TabPrint
                chkDoc.Focus()
                Exit Function
            End If
            If tbPathToFile.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите путь к каталогу с файлами.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Close.SelectedTab = TabPrint
                tbPathToFile.Focus()
                Exit Function
            End If
            Try
                Dim DirToFile As String = ""
                ' A trailing backslash is removed before Dir is called, so "C:\Out\" is tested as
                ' "C:\Out". Dir with vbDirectory returns an empty string when nothing matches. Any
                ' exception here is reported the same way as a wrong path.
                If (tbPathToFile.Text.Trim.Substring(tbPathToFile.Text.Trim.Length - 1, 1) = "\") = True Then
                    DirToFile = tbPathToFile.Text.Trim.Substring(0, tbPathToFile.Text.Trim.Length - 1)
                Else
                    DirToFile = tbPathToFile.Text.Trim
                End If
                If Dir(DirToFile, vbDirectory).Trim.Length = 0 Then
                    Beep()
                    MsgBox("Неверный путь к каталогу с файлами.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Close.SelectedTab = TabPrint
                    tbPathToFile.Focus()
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Неверный путь к каталогу с файлами.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Close.SelectedTab = TabPrint
                tbPathToFile.Focus()
                Exit Function
            End Try
        End If

        ' The XML directory gets the same blank, backslash and existence checks, but only when
        ' chkXML_VBK is ticked.
        If chkXML_VBK.Checked Then
            If tbPathToXML.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите путь к каталогу с XML-файлами.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Close.SelectedTab = TabPrint
                tbPathToXML.Focus()
                Exit Function
            Else
                Try
                    Dim DirToXML As String = ""
                    If (tbPathToXML.Text.Trim.Substring(tbPathToXML.Text.Trim.Length - 1, 1) = "\") = True Then
                        DirToXML = tbPathToXML.Text.Trim.Substring(0, tbPathToXML.Text.Trim.Length - 1)
                    Else
                        DirToXML = tbPathToXML.Text.Trim
                    End If
                    If Dir(DirToXML, vbDirectory).Trim.Length = 0 Then
                        Beep()
                        MsgBox("Неверный путь к каталогу с XML-файлами.", MsgBoxStyle.Exclamation, Me.Text)
                        TabPS_Close.SelectedTab = TabPrint
                        tbPathToXML.Focus()
                        Exit Function
                    End If
                Catch ex As Exception
                    Beep()
                    MsgBox("Неверный путь к каталогу с XML-файлами.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Close.SelectedTab = TabPrint
                    tbPathToXML.Focus()
                    Exit Function
                End Try
            End If
        End If

        ' At least one grid row must be chosen.
        If gridPS.ChosenRowCount = 0 Then
            Beep()
            MsgBox("Выберите состоящие на учете контракты (договора) для снятия с учета.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Close.SelectedTab = TabClose
            gridPS.Focus()
            Exit Function
        End If

        ' The basis "6.1.3" is refused for batch closing, as the message states. The text is
        ' compared after Trim.
        If cmbO_CLOSE.Text.Trim = "6.1.3" Then


            BCCAS.Message.Information("Сервис не поддерживает массовое снятие с учёта на основании ""6.1.3"".", "")
            TabPS_Close.SelectedTab = TabClose
            cmbO_CLOSE.Focus()
            Exit Function
        End If

        ' This line is reached only after every rule above has passed.
        check = True

    End Function

    ''' <summary>
    ''' Runs the batch deregistration, prints documents for the closed contracts, then writes and
    ''' offers the protocol. Nothing is changed before the user confirms. After that point the
    ''' Finally block always restores the form and writes the protocol, even when the loop stops
    ''' with an error.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim RESIDENT_ID As String = ""
        Dim PS_ID As String = ""
        Dim N_PS As String = ""
        Dim NAMER As String = ""
        Dim cnt_ps As Integer
        ' These counters also number the protocol rows: closed rows count with cnt_close_AllPS and
        ' rejected rows with cnt_notclose_AllPS.
        Dim cnt_close_AllPS, cnt_notclose_AllPS As Integer
        ' strErr is declared once for the whole loop. Its length after the date test or ClosePS
        ' decides which list each row joins.
        Dim strErr As String = ""

        ' The closing date and basis are read once, so every row is closed with the same values.
        Dim pD_CLOSE As String = tbD_CLOSE.Text.Trim
        Dim pO_CLOSE As String = cmbO_CLOSE.Text.Trim
        Dim pTYPE_DOC As String = ""
        Dim pDATE_DOC As String = ""

        '*** проверим, есть ли изменения фильтров -----------------------------
        If ChangeFilter() Then
            BCCAS.Message.Warning("Были изменены условия отбора информации. Необходимо применить условия отбора.", Me.Text)
            btnSelect.Focus()
            Exit Sub
        End If

        ' check() runs only after the filter test, so the validation applies to the rows that are
        ' actually shown.
        If check() = False Then Exit Sub

        If chkUseDOC_PRED.Checked Then
            ' Only the first character of the chosen submission type is passed. For example, a
            ' list text "1 - ..." yields "1".
            pTYPE_DOC = cmbTYPE_DOC_PRED.Text.Substring(0, 1)
            pDATE_DOC = tbDATE_DOC_PRED.Text
        End If

        ' PathToXMLFile is given a trailing backslash, so "C:\Xml" becomes "C:\Xml\". It is set
        ' only when the text box is non-blank.
        If tbPathToXML.Text.Trim.Length > 0 Then
            If Not tbPathToXML.Text.Trim.Substring(tbPathToXML.Text.Trim.Length - 1, 1) = "\" Then
                PathToXMLFile = tbPathToXML.Text.Trim & "\"
            Else
                PathToXMLFile = tbPathToXML.Text.Trim
            End If
        End If

        cnt_ps = gridPS.ChosenRowCount
        ' Answering No exits before the button is disabled or any contract is touched.
        If BCCAS.Message.Question("При выполнении данного действия будут сняты с учета контракты (договора) в количестве: " _
                                  & cnt_ps.ToString + ".", "Данная операция необратима." & vbCrLf & "Продолжить снятие с учета?",
                                  Me.Text, True) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The button stays disabled during the run and is re-enabled in the Finally block.
        btnPrint.Enabled = False

        ' The bar's maximum equals the chosen count, and the loop adds one per row, so it ends
        ' full.
        pbClosePS.Minimum = 0
        pbClosePS.Maximum = gridPS.ChosenRowCount
        pbClosePS.Value = 0

        'Массив выводимой информации протокола -------------------------------------
        Dim AllStrPS As List(Of String) = New List(Of String)
        ' Along with AllStrPS, these lists feed the protocol sections. ErrStrPS holds rows that
        ' were not closed. ErrXML_VBK holds rows that were closed but whose printed form or XML
        ' file failed.
        Dim ErrStrPS As List(Of String) = New List(Of String)
        Dim ErrXML_VBK As List(Of String) = New List(Of String)

        cnt_close_AllPS = 0
        cnt_notclose_AllPS = 0

        Try
            ' ChosenRowsIndex yields grid row indexes, and each one is read through gridPS.Rows.
            For Each pCPS As Integer In gridPS.ChosenRowsIndex
                pbClosePS.Value += 1
                RESIDENT_ID = gridPS.Rows(pCPS).Cells("RESIDENT_ID").FormattedValue
                PS_ID = gridPS.Rows(pCPS).Cells("PS_ID").FormattedValue
                N_PS = gridPS.Rows(pCPS).Cells("N_PS").FormattedValue
                ' The INN is appended after a space only when it is non-empty. This combined text
                ' is passed to the printing routine.
                NAMER = gridPS.Rows(pCPS).Cells("NAMER").FormattedValue & IIf(gridPS.Rows(pCPS).Cells("INN").FormattedValue.Length > 0, " " & gridPS.Rows(pCPS).Cells("INN").FormattedValue, "")

                ' A row whose registration date D_PS is later than the closing date is rejected
                ' without calling ClosePS. A blank D_PS skips this test.
                If gridPS.Rows(pCPS).Cells("D_PS").FormattedValue.Length > 0 AndAlso
                   Common.FormatDateForEqual(gridPS.Rows(pCPS).Cells("D_PS").FormattedValue) > Common.FormatDateForEqual(tbD_CLOSE.Text) Then
                    strErr = "Дата постановки на учет превышает дату снятия с учета"
                    cnt_notclose_AllPS += 1
                Else
                    ' ClosePS receives strErr, and its Boolean result selects which counter is
                    ' incremented.
                    If ClosePS(RESIDENT_ID, PS_ID, pD_CLOSE, pO_CLOSE, pTYPE_DOC, pDATE_DOC, strErr) Then
                        cnt_close_AllPS += 1
                    Else
                        cnt_notclose_AllPS += 1
                    End If
                End If

                '*** Подготовим строку протокола ******************
                Dim pStr As String = ""
                Dim nEx As Integer
                ' A protocol line is laid out as a 4-character right-aligned counter, 6 spaces,
                ' the name padded to 43, the INN padded to 15, then N_PS, plus the error text on
                ' failure. The counter comes from the list the row belongs to, so each list
                ' numbers itself from 1. For example, the third closed row starts with "   3".
                If gridPS.Rows(pCPS).Cells("NAMER").FormattedValue.Trim.Length <= 43 Then
                    pStr = IIf(strErr.Length = 0, cnt_close_AllPS.ToString.PadLeft(4), cnt_notclose_AllPS.ToString.PadLeft(4)) & "      " & _
                           gridPS.Rows(pCPS).Cells("NAMER").FormattedValue.PadRight(43) & " " & _
                           gridPS.Rows(pCPS).Cells("INN").FormattedValue.PadRight(15) & " " & _
                           N_PS & _
                           IIf(strErr.Length = 0, "", "  " & strErr)
                Else
                    ' Names longer than 43 characters are split by Common.SplitText2 at width 43
                    ' into arr. arr starts with one element and is filled by that call.
                    Dim arr(0) As String
                    Call Common.SplitText2(gridPS.Rows(pCPS).Cells("NAMER").FormattedValue.Trim, 43, arr)
                    ' A line is built here only when the split gives at least two elements. The
                    ' first piece goes on the main line.
                    If UBound(arr) >= 1 Then
                        pStr = IIf(strErr.Length = 0, cnt_close_AllPS.ToString.PadLeft(4), cnt_notclose_AllPS.ToString.PadLeft(4)) & "      " & _
                               arr(0).ToString.Trim.PadRight(43) & " " & _
                               gridPS.Rows(pCPS).Cells("INN").FormattedValue.PadRight(15) & " " & _
                               N_PS & _
                               IIf(strErr.Length = 0, "", "  " & strErr)

                        ' Continuation lines take elements 1 through UBound(arr)-1. They are
                        ' indented past the counter column, and blanks fill the remaining columns.
                        For nEx = 1 To UBound(arr) - 1
                            pStr = pStr & vbCrLf & _
                                Space(4) & "      " & arr(nEx).ToString.Trim.PadRight(43) & " " & _
                                Space(10) & " " & _
                                Space(6) & " " & _
                                Space(19)
                        Next
                    End If
                End If
                ' An empty strErr means the contract was closed, so the row joins AllStrPS and its
                ' documents are produced.
                If strErr.Length = 0 Then
                    AllStrPS.Add(pStr)

                    '*** печать ПС и ВБК *******************************************************************
                    Try
                        ' Printing and XML output each have their own Try, so a failure in one
                        ' does not stop the other or the loop. The contract stays closed either
                        ' way.
                        PrintPS_AND_VBK(RESIDENT_ID, PS_ID, N_PS, NAMER)
                    Catch ex As Exception
                        ' Error rows are renumbered from the ErrXML_VBK count. Substring(4) drops
                        ' the original 4-character counter. For example, the second failure starts
                        ' with "   2" followed by the rest of pStr.
                        ErrXML_VBK.Add((ErrXML_VBK.Count + 1).ToString.PadLeft(4) & pStr.Substring(4, pStr.Length - 4) & "  " & "Ошибка при формировании печатной формы: " & ex.ToString)
                    End Try

                    '*** печать xml-файла вбк *******************************************************************
                    Try
                        PrintXML(RESIDENT_ID, PS_ID, N_PS)
                    Catch ex As Exception
                        ErrXML_VBK.Add((ErrXML_VBK.Count + 1).ToString.PadLeft(4) & pStr.Substring(4, pStr.Length - 4) & "  " & "Ошибка при формировании xml-файла: " & ex.ToString)

                    End Try


                Else
                    ErrStrPS.Add(pStr)

                End If
            Next

        Catch ex As Exception
            ' An exception outside the inner handlers ends the loop. The rows processed up to that
            ' point still reach the protocol through the Finally block.
            Message.Information("Операция массового снятия с учета прервана из-за ошибки:" & vbCrLf & ex.ToString, Me.Text)
        Finally

            '*** Сформируем протокол Массового снятия УК ************************************************************
            Dim pStrProtokol As String = ""
            Dim errSaveProtokol As Boolean = False
            ' This timestamp appears in the protocol header and in the file name. There its colons
            ' are replaced with underscores, so HH:mm:ss becomes HH_mm_ss, because Windows file
            ' names cannot contain colons.
            Dim nowD As String = Format(DateTime.Now, "dd.MM.yyyy HH:mm:ss")

            Try
                ' The header and the closed-contracts table are always written. The not-closed and
                ' document-error tables are added only when their lists are non-empty.
                pStrProtokol = "=============================================================================================" + vbCrLf & _
                "Протокол массового снятия с учета контрактов (договоров) от " + nowD + vbCrLf & vbCrLf & _
                "Дата снятия с учета: " + tbD_CLOSE.Text + vbCrLf & _
                "Основание снятия с учета: " + cmbO_CLOSE.Text + vbCrLf + vbCrLf & _
                "Снято с учета " + cnt_close_AllPS.ToString + " из " + cnt_ps.ToString + " УК." + vbCrLf + vbCrLf & _
                "Список снятых с учета контрактов (договоров):" + vbCrLf & _
                "=============================================================================================" + vbCrLf & _
                "| Номер |      Клиент Банка                         |      ИНН      |       Номер УК        |" + vbCrLf & _
                "|  п/п  |                                           |               |                       |" + vbCrLf & _
                "=============================================================================================" + vbCrLf & _
                String.Join(vbCrLf, AllStrPS) + vbCrLf & _
                "=============================================================================================" & _
                IIf(ErrStrPS.Count = 0, "", vbCrLf & vbCrLf & _
                "Список не снятых с учета контрактов (договоров):" + vbCrLf & _
                "=============================================================================================================================" + vbCrLf & _
                "| Номер |      Клиент Банка                         |      ИНН      |       Номер УК        |         Описание ошибки        " + vbCrLf & _
                "|  п/п  |                                           |               |                       |                                " + vbCrLf & _
                "=============================================================================================================================" + vbCrLf & _
                String.Join(vbCrLf, ErrStrPS) + vbCrLf & _
                "=============================================================================================================================" + vbCrLf) & _
                IIf(ErrXML_VBK.Count = 0, "", vbCrLf & vbCrLf & _
                "Список снятых с учета контрактов (договоров), при формировании документов по которым произошли ошибки:" + vbCrLf & _
                "=============================================================================================================================" + vbCrLf & _
                "| Номер |      Клиент Банка                         |      ИНН      |       Номер УК        |         Описание ошибки        " + vbCrLf & _
                "|  п/п  |                                           |               |                       |                                " + vbCrLf & _
                "=============================================================================================================================" + vbCrLf & _
                String.Join(vbCrLf, ErrXML_VBK) + vbCrLf & _
                "=============================================================================================================================" + vbCrLf)

                ' The file is overwritten if it already exists (append is False) and is written in
                ' the system's default ANSI encoding.
                Dim outStream As New System.IO.StreamWriter(gPathProtokol & "\Протокол массового снятия с учета от " & nowD.Replace(":", "_") & ".txt", False, System.Text.Encoding.Default)
                outStream.Write(pStrProtokol)
                outStream.Close()
                ' Despite its name, errSaveProtokol is True only when saving succeeded.
                errSaveProtokol = True
            Catch ex As Exception
                Message.Information("Произошла ошибка при формировании протокола массового снятия с учета:" & vbCrLf & ex.ToString, Me.Text)
            End Try

            ' After a successful save, the user is offered a view of the file. Its path is kept in
            ' remPathProtokol and btnProtokol is shown so the file can be opened later.
            If errSaveProtokol Then
                If Message.Question("Массовое снятие с учета контрактов (договоров) завершено." & vbCrLf & vbCrLf & "Снято с учета " & cnt_close_AllPS.ToString + " из " + cnt_ps.ToString + " УК." & vbCrLf + "Файл протокола: " + gPathProtokol & "\Протокол массового снятия с учета от " & nowD.Replace(":", "_") & ".txt .", "Просмотреть протокол?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
                    ShowByViewerFromReestr(gPathProtokol & "\Протокол массового снятия с учета от " & nowD.Replace(":", "_") & ".txt", Me.Handle, False)
                End If

                btnProtokol.Visible = True
                remPathProtokol = gPathProtokol & "\Протокол массового снятия с учета от " & nowD.Replace(":", "_") & ".txt"
            Else
                ' When the protocol could not be saved, only the summary count is shown.
                BCCAS.Message.Information("Массовое снятие с учета контрактов (договоров) завершено.", "Снято с учета " & cnt_close_AllPS.ToString + " из " + cnt_ps.ToString + " УК.", Me.Text)
            End If

            pbClosePS.Value = 0
            btnPrint.Enabled = True

            ' The grid is reloaded so that closed contracts show their new state.
            FillGridPS()

            ' Combo index i maps to DS_Residents row i-1. MDI.EditDocument is called when index 0
            ' is selected or when the chosen resident equals MDI.CurrentID.RESIDENT_ID.
            If cmbResidents.SelectedIndex = 0 Or (cmbResidents.SelectedIndex > 0 AndAlso CInt(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID")) = MDI.CurrentID.RESIDENT_ID) Then
                '*** Изменим запись о ПС в БД формы УК
                MDI.EditDocument(MDI.MDIForm.UK)
            End If
        End Try

    End Sub

#End Region

#Region "Выбрать (получить) обновленные ПС"
    ''' <summary>
    ''' Fills DS_PS (ByRef) from PS_SELECT_FOR_CLOSE. Blank text arguments become DBNull parameters.
    ''' A blank pD_CLOSE becomes the literal NULL; otherwise it is converted by FormatDateForSQL.
    ''' pSaldo = -1 sets both NOSALDO and SALDO_STATE to NULL; any other value sets NOSALDO to 1 and
    ''' SALDO_STATE to pSaldo, so 0 gives 1 and 0. PRIZ_138 is always '2'.
    ''' </summary>
    Private Sub FillListPS(ByVal pRESIDENT_ID As String, ByVal pD_CLOSE As String, ByRef DS_PS As DataSet, ByVal pGROUP_ID As String, ByVal pN_PS_S As String, ByVal pN_PS_PO As String, ByVal p90days As String, ByVal pNoDoc As String, ByVal pSaldo As Integer)

        Dim DS As New DataSet
        Try
            Cursor.Current = Cursors.WaitCursor
            ' The shared connection gConString is opened here and closed in Finally whether or not
            ' the fill succeeds.
            gConString.Open()
            Dim da As New SqlDataAdapter("EXECUTE PS_SELECT_FOR_CLOSE " & _
                                         "@BANK_ID        = " & gBANK_ID.ToString & ", " & _
                                         "        @GROUP_ID       = @pGROUP_ID, " & _
                                         "        @RESIDENT_ID    = @pRESIDENT_ID, " & _
                                         "        @N_PS_S         = @pN_PS_S, " & _
                                         "        @N_PS_PO        = @pN_PS_PO, " & _
                                         "        @90DAYS         = @p90DAYS, " & _
                                         "        @NODOC          = @pNODOC, " & _
                                         "        @D_CLOSE        = " & IIf(pD_CLOSE.Trim.Length = 0, "NULL", Common.FormatDateForSQL(pD_CLOSE.Trim)).ToString & ", " & _
                                         "        @NOSALDO        = " & IIf(pSaldo = -1, "NULL", 1) & ", " & _
                                         "        @SALDO_STATE    = " & IIf(pSaldo = -1, "NULL", pSaldo) & ", " & _
                                         "        @PRIZ_138       = '2'", gConString)
            ' IIf evaluates both branches but returns DBNull.Value for a blank value, so the
            ' procedure receives SQL NULL rather than an empty string.
            da.SelectCommand.Parameters.AddWithValue("@pGROUP_ID", IIf(pGROUP_ID.Trim.Length = 0, DBNull.Value, pGROUP_ID))
            da.SelectCommand.Parameters.AddWithValue("@pRESIDENT_ID", IIf(pRESIDENT_ID.Trim.Length = 0, DBNull.Value, pRESIDENT_ID))
            da.SelectCommand.Parameters.AddWithValue("@pN_PS_S", IIf(pN_PS_S.Trim.Length = 0, DBNull.Value, pN_PS_S))
            da.SelectCommand.Parameters.AddWithValue("@pN_PS_PO", IIf(pN_PS_PO.Trim.Length = 0, DBNull.Value, pN_PS_PO))
            da.SelectCommand.Parameters.AddWithValue("@p90DAYS", IIf(p90days.Trim.Length = 0, DBNull.Value, p90days))
            da.SelectCommand.Parameters.AddWithValue("@pNODOC", IIf(pNoDoc.Trim.Length = 0, DBNull.Value, pNoDoc))
            ' The timeout comes from gCommandTimeout rather than the adapter default.
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS)
            ' DS_PS is replaced, and SaveParam is called, only after a successful fill. On error
            ' the caller's DataSet is left unchanged.
            DS_PS = DS
            SaveParam()
        Catch ex As Exception
            ' The error is shown to the user and not rethrown, so the caller continues with the
            ' old DS_PS.
            Common.MsgError("Ошибка чтения информации из таблицы PS." & vbCrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            Cursor.Current = Cursors.Default
            gConString.Close()
        End Try
    End Sub

#End Region

End Class
