' Builds a monthly text message of currency operations for the Central Bank of Russia from a
' stored procedure's rows, and writes a protocol listing of the same rows. Load fills the month
' and year combos (defaulting to the previous month), the executor list and the saved contact
' details. It also checks the operation codes flagged in VIDOP and composes the target path from
' the bank registration number and the month. btnRun validates the period, the protocol folder and
' the file name, then calls Fill_File. Fill_File writes the message to a temporary file with zero
' placeholders in the ZGL and UNH lines, copies it to the target while replacing those
' placeholders with computed lengths, and deletes the temporary file. The month, year and expected
' file name live in form fields that Load, the month combo, the folder dialog and btnRun each
' recompute, so tbPath must keep ending in that 12-character name.
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.StreamReader
Imports Microsoft.VisualBasic.FileIO

''' <summary>
''' Form whose controls supply the reporting period, executor name, phone, e-mail and output path;
''' all file and database work runs from its event handlers and the private functions below.
''' </summary>
Public Class FrmDBValSendCB
    'описание переменных
    'sMonth - месяц расчетной даты
    'sYear  - год расчетной даты

    Private sMonth As String = ""
    Private sYear As String = ""
    ''' <summary>
    ''' Expected output file name: the first four characters of gBankRegNumber, then characters six
    ''' to nine, then ".w" and the two-digit month, 12 characters in all. btnRun refuses any tbPath
    ''' whose file part differs, and cmbMonth_SelectedIndexChanged strips exactly 13 characters on
    ''' the assumption of this length plus one backslash.
    ''' </summary>
    Private WriteFileName As String = ""

    ''' <summary>
    ''' Executor rows loaded by ReadUpolnomB into cmbFIO; cmbFIO_SelectedIndexChanged reads the
    ''' phone from the row at the combo's selected index, so row order must match item order.
    ''' </summary>
    Private DS_FIO As New DataSet

    Private Sub FrmDBValSendCB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim iRet As Integer
        Dim i As Integer
        Dim cdDateRep As String = ""
        Dim sEMail As String

        ' Audit users get a disabled operation-code list, so they cannot change which codes are
        ' checked.
        If BCCAS.Current.User.IsAUDIT Then
            Me.ChkListKODOP.Enabled = False
        End If

        Me.cmbMonth.Items.Clear()

        ' Months are added in calendar order so that SelectedIndex + 1 is the month number used
        ' everywhere below.
        Me.cmbMonth.Items.Add("Январь")
        Me.cmbMonth.Items.Add("Февраль")
        Me.cmbMonth.Items.Add("Март")
        Me.cmbMonth.Items.Add("Апрель")
        Me.cmbMonth.Items.Add("Май")
        Me.cmbMonth.Items.Add("Июнь")
        Me.cmbMonth.Items.Add("Июль")
        Me.cmbMonth.Items.Add("Август")
        Me.cmbMonth.Items.Add("Сентябрь")
        Me.cmbMonth.Items.Add("Октябрь")
        Me.cmbMonth.Items.Add("Ноябрь")
        Me.cmbMonth.Items.Add("Декабрь")

        ' The default period is the previous month; in January that is December (index 11). tbPath
        ' is filled only later in this handler, so the cmbMonth_SelectedIndexChanged call
        ' triggered here leaves the path alone unless tbPath already holds text.
        If Now.Month = 1 Then
            cmbMonth.SelectedIndex = 11
        Else
            cmbMonth.SelectedIndex = Now.Month - 2
        End If

        Me.cmbYear.Items.Clear()
        ' Years run from 2006 to the current year, so the last item is always the current year.
        For i = 2006 To Now.Year
            Me.cmbYear.Items.Add(CStr(i))
        Next

        ' January pairs December with last year, found by exact text match; every other month
        ' keeps the current year, which is the last item.
        If Now.Month = 1 Then
            cmbYear.SelectedIndex = cmbYear.FindStringExact(CStr(Now.Year - 1).Trim)
        Else
            cmbYear.SelectedIndex = Me.cmbYear.Items.Count - 1
        End If

        ' cmbFIO is filled first so that setting its text to the saved name can select a matching
        ' item.
        Call ReadUpolnomB(Me.cmbFIO, DS_FIO, "FIO", "PR_BDVO")
        Me.cmbFIO.Text = ReadValueFromSetFileByBank_ID("DV_VAL_FIO_ISP")
        ' Set after the name because selecting a name clears tbTelefon and may refill it from
        ' DS_FIO; this line then puts back the saved phone.
        Me.tbTelefon.Text = ReadValueFromSetFileByBank_ID("DV_VAL_TEL_ISP")

        sEMail = ""
        ' Read under this bank's key as saved, else the plain key; a failed read leaves the box blank.
        On Error Resume Next
        sEMail = ReadValueFromSetFileByBank_ID("DV_VAL_E_MAIL")
        On Error GoTo 0

        ' A value made only of spaces counts as empty.
        If sEMail.Trim.Length > 0 Then
            Me.tbe_mail.Text = sEMail.Trim
        Else
            Me.tbe_mail.Text = ""
        End If

        Me.ChkListKODOP.Items.Clear()

        ' First day of the chosen month as dd.MM.yyyy text, with the month padded to two digits:
        ' index 2 gives "01.03." followed by the year.
        cdDateRep = "01." & IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1)) & "." & Me.cmbYear.Text.Trim

        ' A nonzero return means the code list could not be loaded. The list is then emptied, both
        ' bulk-select buttons are disabled, and tbPath and WriteFileName are left unbuilt.
        iRet = Read_VIDOP_ForCheckedListBox(Me.ChkListKODOP, cdDateRep)
        If iRet <> 0 Then
            Me.ChkListKODOP.Items.Clear()
            Me.btnSelectAll.Enabled = False
            Me.btnUnSelectAll.Enabled = False
        Else
            ' Checks the codes whose PR_CB flag is 1. On failure Load stops here, so tbPath and
            ' WriteFileName stay unset and label styling is skipped.
            iRet = CBSelectedKODOP(Me.ChkListKODOP)
            If iRet <> 0 Then
                Exit Sub
            End If

            ' Two-digit month: index 0 gives "01", index 10 gives "11".
            sMonth = IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1))

            ' The target path is gPathCentralBank, plus a separator when one is missing, plus the
            ' 12-character name. When gPathCentralBank is empty, tbPath and WriteFileName both
            ' stay empty, and btnRun then asks for a path.
            Me.tbPath.Text = gPathCentralBank.Trim
            If Me.tbPath.Text.Trim.Length > 0 Then
                If Me.tbPath.Text.Trim.Substring(Me.tbPath.Text.Trim.Length - 1, 1) = "\" Then
                    ' Characters at indexes 0–3 and 5–8 of gBankRegNumber are taken and index 4 is
                    ' skipped, so the number must be at least nine characters long or Substring
                    ' throws.
                    Me.tbPath.Text = tbPath.Text & gBankRegNumber.Substring(0, 4) & gBankRegNumber.Substring(5, 4) & ".w" & sMonth.Trim
                Else
                    Me.tbPath.Text = tbPath.Text & "\" & gBankRegNumber.Substring(0, 4) & gBankRegNumber.Substring(5, 4) & ".w" & sMonth.Trim
                End If
                ' WriteFileName is set here and in the month and folder handlers; btnRun compares
                ' tbPath's file part with it.
                WriteFileName = gBankRegNumber.Substring(0, 4) & gBankRegNumber.Substring(5, 4) & ".w" & sMonth.Trim
            End If

            SetLabelsBold(Me)

        End If

    End Sub

    ''' <summary>
    ''' Returns 0 after checking every list item whose text starts with "KOD - NAMEOP" for a VIDOP
    ''' row with PR_CB = 1, or 16 after showing an error. Rows with a null PR_CB and codes absent
    ''' from the list are skipped. Everything is unchecked first so that flags cleared in the
    ''' database do not stay checked.
    ''' </summary>
    Private Function CBSelectedKODOP(ByVal ChkListBox As CheckedListBox) As Integer
        Dim MyDataSet As New DataSet
        Dim MyCommand As SqlClient.SqlDataAdapter
        Dim sSelectKODOP As String
        Dim i, indexOfItem As Integer

        ' Выключаем все
        Call ChkLstBoxUnSelectAll(Me.ChkListKODOP)

        Try
            ' No document date is passed, so the flags read are not tied to the period chosen in
            ' the combos.
            sSelectKODOP = "EXECUTE VIDOP_SELECT @TYPE = 0, @D_DOC = NULL"
            MyCommand = New SqlClient.SqlDataAdapter(sSelectKODOP, gConString)
            MyCommand.SelectCommand.CommandTimeout = gCommandTimeout
            MyCommand.Fill(MyDataSet)
            For i = 0 To MyDataSet.Tables(0).Rows.Count - 1
                If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("PR_CB")) Then
                    If Convert.ToInt32(MyDataSet.Tables(0).Rows(i)("PR_CB")) = 1 Then
                        ' FindString matches from the start of an item's text, ignoring case, and
                        ' returns -1 when nothing matches, so a code missing from the list is
                        ' simply passed over.
                        indexOfItem = ChkListBox.FindString(MyDataSet.Tables(0).Rows(i)("KOD") & " - " & MyDataSet.Tables(0).Rows(i)("NAMEOP"))
                        If indexOfItem >= 0 Then
                            ChkListBox.SetItemChecked(indexOfItem, True)
                        End If
                    End If
                End If
            Next
            CBSelectedKODOP = 0
        Catch ex As Exception
            CBSelectedKODOP = 16
            MsgError("Ошибка чтения информации из таблицы  " & "VIDOP." & vbCrLf & ex.ToString, Me.Text)
        Finally
            ' Runs whether the query succeeded or threw, so the shared gConString is closed in
            ' every outcome.
            gConString.Close()
        End Try

    End Function


    ''' <summary>
    ''' Validates input in a fixed order and stops at the first problem with a message, putting
    ''' focus on the control at fault. It then builds the message and saves the contact details.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRun.Click

        Dim sErrorMessаge As String = ""

        ' The period fields are refreshed from the combos because both the threshold test and
        ' Fill_File's file names depend on them.
        sMonth = IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1))
        sYear = Me.cmbYear.Text.Trim

        ' Проверка заполнения Ф.И.О. исполнителя

        If Me.cmbFIO.Text.Trim.Length = 0 Then
            ' Only the executor name is mandatory; an empty phone or e-mail is simply left out of
            ' the message.
            Beep()
            MsgBox("Отсутствует Ф.И.О. исполнителя.", MsgBoxStyle.Exclamation, Me.Text)
            Me.cmbFIO.Focus()
            Exit Sub
        End If

        ' Text comparison works because the year has four digits and the month two, so "YYYYMM"
        ' strings sort like numbers; periods before 200611 fall to the final Else branch.
        If sYear & sMonth >= "200611" Then

            ' Проверка заполнения пути к протоколам
            If gPathProtokol.Trim.Length = 0 Then
                sErrorMessаge = sErrorMessаge & "Не указан путь к каталогу протоколов." & vbCrLf
                sErrorMessаge = sErrorMessаge & "Укажите каталог для протоколов (пункт главного меню Файл -> Настройка -> Рабочие каталоги -> раздел ""Прочие каталоги для хранения и обработки информации"")."
                MsgBox(sErrorMessаge, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If

            ' Проверка наличия пути к протоколам
            If Dir(gPathProtokol, FileAttribute.Directory).Trim.Length = 0 Then
                Beep()
                MsgBox("Каталог для протоколов (указанный в настройке рабочих каталогов) не найден.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If


            ' Проверяем обязательность заполнения полного пути и имени файла для записи формируемых данных

            If Me.tbPath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Введите полный путь и имя файла.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbPath.Focus()
                Exit Sub
            End If

            ' проверяем наличие корректности определения полного имени файла для записи формируемых данных
            If System.IO.Path.GetDirectoryName(Me.tbPath.Text.Trim).Trim.Length = 0 Then
                Beep()
                MsgBox("Укажите полный путь к файлу.", MsgBoxStyle.Exclamation, Me.Text)
                Me.tbPath.Focus()
                Exit Sub
            End If

            ' проверяем правильность наименования файла
            If System.IO.Path.GetFileName(Me.tbPath.Text.Trim).Trim <> WriteFileName Then
                Beep()
                MsgBox("Имя файла должно быть " & WriteFileName.Trim, MsgBoxStyle.Exclamation, Me.Text)
                Me.tbPath.Focus()
                Exit Sub
            End If


            ' *******************************************************************************
            '
            ' Проверка и заполнение первичной информации
            '
            ' *******************************************************************************

            If Fill_File() Then
                MsgBox("Электронное сообщение для передачи информации из базы данных по валютным операциям в ЦБ России сформировано" & vbCrLf & _
                       "и записано в файл: """ & Me.tbPath.Text.Trim & """", MsgBoxStyle.Information, Me.Text)
            End If

            ' записываем параметры программы в setup-файл
            Try
                ' Contact details are saved under keys prefixed with gBANK_ID whether or not the
                ' file was written. Each save has its own empty Catch, so one failed write does
                ' not stop the others.
                SetPrivateIni(gAppName, CStr(gBANK_ID) & "_DV_VAL_FIO_ISP", Me.cmbFIO.Text.Trim, gBCCASSETFileName)
            Catch ex As Exception
            End Try

            ' записываем параметры программы в setup-файл
            Try
                SetPrivateIni(gAppName, CStr(gBANK_ID) & "_DV_VAL_TEL_ISP", Me.tbTelefon.Text.Trim, gBCCASSETFileName)
            Catch ex As Exception
            End Try

            ' записываем параметры программы в setup-файл
            Try
                SetPrivateIni(gAppName, CStr(gBANK_ID) & "_DV_VAL_E_MAIL", Me.tbe_mail.Text.Trim, gBCCASSETFileName)
            Catch ex As Exception
            End Try

        Else
            ' For periods before 200611 the user gets a notice, and neither the file nor the
            ' settings are written.
            Beep()
            MsgBox("Формирование электронного сообщения для передачи информации из базы данных по валютным операциям в ЦБ России" & vbCrLf & _
                   "производится, начиная с отчетной информации за ноябрь 2006 года.", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Returns True when the message file is written and False otherwise. It opens the protocol and
    ''' writes its title, then fetches rows from DB_VAL_OPER_TO_CB for the bank and period. Every
    ''' segment goes to a temporary file, with ten-zero placeholders in the ZGL and UNH lines, while
    ''' line lengths are summed. The temp file is then copied to tbPath with those placeholders
    ''' replaced. Two passes are needed because the lengths are known only after all rows are
    ''' written.
    ''' </summary>
    Private Function Fill_File() As Boolean
        Dim hand As Integer
        Dim sw As StreamWriter
        Dim sr As StreamReader

        Dim sStr As String
        Dim sTmpFileName As String
        Dim sLocalFileName As String
        Dim sFileProtokol As String
        Dim MyDataSet As New DataSet
        Dim MyCommand As SqlClient.SqlDataAdapter
        Dim readedln As String
        Dim i As Integer
        Dim sADRESS As String = ""

        ' Running character count of the header block (the ZGL, DTM, NAD and STA lines) without
        ' line breaks; the copy pass derives the ZGL line's number from it.
        Dim l_LenFormingString As Long = 0
        ' Running character count of the DSI, CES and UNT lines plus the UNH line's fixed
        ' characters; the copy pass derives the UNH line's number from it.
        Dim l_LenDiscriptionString As Long = 0

        Fill_File = True

        sMonth = IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1))
        sYear = Me.cmbYear.Text.Trim

        ' The protocol name is DB, the two-digit month, the four-digit year and .TXT, placed in
        ' gPathProtokol or in the current directory; btnProtocol builds the same name to open it.
        If gPathProtokol.Trim.Length > 0 Then
            If gPathProtokol.Trim.Substring(gPathProtokol.Trim.Length - 1, 1) = "\" Then
                sFileProtokol = gPathProtokol & "DB" & sMonth.Trim & sYear.Trim & ".TXT"       ' Протокол
            Else
                sFileProtokol = gPathProtokol & "\DB" & sMonth.Trim & sYear.Trim & ".TXT"       ' Протокол
            End If
        Else
            sFileProtokol = "DB" & sMonth.Trim & sYear.Trim & ".TXT"       ' Протокол
        End If

        ' hand is the protocol file number used by PrintLine and FileClose for the rest of this
        ' function; once both calls succeed, each later exit closes it.
        If MakeProtokol(sFileProtokol, hand) <> 0 Then
            ' Создать протокол
            Fill_File = False
        ElseIf MakeTitleProtokol(sFileProtokol, hand) <> 0 Then
            Fill_File = False
            FileClose(hand)
        Else

            ' Определить вспомогательный файл
            If gPathCentralBank.Trim.Length > 0 Then
                If gPathCentralBank.Trim.Substring(gPathCentralBank.Trim.Length - 1, 1) = "\" Then
                    sTmpFileName = gPathCentralBank.Trim & sMonth & sYear & ".Tmp"            ' Временный рабочий файл
                Else
                    sTmpFileName = gPathCentralBank.Trim & "\" & sMonth & sYear & ".Tmp"      ' Временный рабочий файл
                End If
            Else
                sTmpFileName = sMonth & sYear & ".Tmp"                                  ' Временный рабочий файл
            End If

            Try
                ' Any leftover temp file is removed first; Kill throws when the file is absent,
                ' and the empty Catch ignores that.
                Kill(sTmpFileName)
            Catch ex As Exception
            End Try

            ' Открыть вспомогательный файл
            Try
                ' Written in code page 866, a single-byte encoding, so the character counts kept
                ' below equal the bytes in the file. The copy pass reads and writes with the same
                ' encoding.
                sw = New StreamWriter(sTmpFileName, False, System.Text.Encoding.GetEncoding(866))
            Catch ex As Exception
                Fill_File = False
                PrintLine(hand, "Ошибка открытия файла " & sTmpFileName)
                PrintLine(hand, "Ошибка :" & ex.ToString)
                PrintLine(hand, "===============================================================================================")
                FileClose(hand)
                MsgError("Электронное сообщение для передачи информации из базы данных по валютным операциям в ЦБ России не сформировано." & vbCrLf & "Ошибка открытия файла " & sTmpFileName & vbCrLf & "Возможно файл используется другим Пользователем или каталог, в котором формируется файл имеет разрешение только на чтение." & vbCrLf & ex.ToString, Me.Text)
                Exit Function
            End Try
            '
            Me.StatusBarPanel1.Text = "... Ждите. Формируется электронное сообщение для передачи информации в ЦБ России..."

            Try
                ' Parameters are bound by name; the year and month are sent as text, the month
                ' zero-padded to two digits.
                MyCommand = New SqlClient.SqlDataAdapter("EXECUTE DB_VAL_OPER_TO_CB " & _
                                                         " @BANK_ID    = @BANK_ID" & _
                                                         ", @YEAR       = @YEAR" & _
                                                         ",  @MONTH      = @MONTH", gConString)
                MyCommand.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                MyCommand.SelectCommand.Parameters.AddWithValue("@YEAR", sYear.Trim)
                MyCommand.SelectCommand.Parameters.AddWithValue("@MONTH", sMonth.Trim)
                MyCommand.SelectCommand.CommandTimeout = gCommandTimeout
                MyCommand.Fill(MyDataSet)

                '**********************************************************************************************************
                '------------------------------------- Формируем строку с UNB ---------------------------------------------------
                '**********************************************************************************************************
                sStr = "UNB+ВАЛЮТНЫЕ ОПЕРАЦИИ'"
                ' The UNB line is counted in neither length.
                sw.WriteLine(sStr)

                '**********************************************************************************************************
                '------------------------------------- Формируем строку с ZGL ---------------------------------------------------
                '**********************************************************************************************************
                sStr = "ZGL+0000000000"
                ' "ZGL+" and ten zeros are written without a line break, and the copy pass
                ' recognizes the line by these 14 characters. Only the 4 characters of "ZGL+" are
                ' counted, because the placeholder digits get replaced.
                sw.Write(sStr)
                l_LenFormingString = 4

                '-----------------------------------------------------------
                sStr = "+01ИНФОРМАЦИЯ ИЗ БАЗЫ ДАННЫХ ПО ВАЛЮТНЫМ ОПЕРАЦИЯМ'"
                ' Each line ends with an apostrophe and each field starts with + and a two-digit
                ' number; every free-text value below passes through ChangeApostrophe and
                ' DeletePlus before it is placed.
                sw.WriteLine(sStr)
                l_LenFormingString = l_LenFormingString + sStr.Length

                '**********************************************************************************************************
                '------------------------------------- Формируем строку с DTM ---------------------------------------------------
                '**********************************************************************************************************
                sStr = "DTM+01" & ChangeSepDateToDot(Format(Now(), "dd.MM.yyyy"))
                sw.Write(sStr)
                l_LenFormingString = l_LenFormingString + sStr.Length

                sStr = "+02" & Format(Now(), "HH:mm:ss")
                sw.Write(sStr)
                l_LenFormingString = l_LenFormingString + sStr.Length

                ' Period field: the month twice, then the last two digits of the year, so month 03
                ' yields "+050303" followed by two year digits.
                sStr = "+05" & sMonth.Trim & sMonth.Trim & sYear.Trim.Substring(2, 2)
                sw.Write(sStr)
                l_LenFormingString = l_LenFormingString + sStr.Length

                ' +06 carries the number of rows returned, so an empty result still writes
                ' "+060'".
                sStr = "+06" & MyDataSet.Tables(0).Rows.Count.ToString & "'"
                sw.WriteLine(sStr)
                l_LenFormingString = l_LenFormingString + sStr.Length

                '**********************************************************************************************************
                '------------------------------------------- Формируем строку краткого описания ---------------------------------
                '**********************************************************************************************************
                Dim sBANK_BY As String
                Dim sBANK_CB As String

                ' The same characters as in the file name: indexes 0–3 and 5–8 of the trimmed
                ' registration number.
                sBANK_BY = gBankRegNumber.Trim.Substring(0, 4)
                sBANK_CB = gBankRegNumber.Trim.Substring(5, 4)

                ' Leading zeros are dropped, so "0012" becomes "12". The second part is appended
                ' after "/" only if something remains once its zeros are removed; an all-zero
                ' first part leaves a bare "NAD+01".
                sStr = "NAD+01" & DeletePlus(ChangeApostrophe(sBANK_BY.TrimStart("0"c)))
                If sBANK_CB.TrimStart("0"c).Length > 0 Then
                    sStr = sStr & "/" & DeletePlus(ChangeApostrophe(sBANK_CB.TrimStart("0"c)))
                End If
                sw.Write(sStr)
                l_LenFormingString = l_LenFormingString + sStr.Length

                ' Bank identifiers +02 to +06 are written only when configured; a skipped field
                ' leaves no empty +NN behind.
                If gBankOKATO.Trim.Length > 0 Then
                    sStr = "+02" & DeletePlus(ChangeApostrophe(gBankOKATO.Trim))
                    sw.Write(sStr)
                    l_LenFormingString = l_LenFormingString + sStr.Length
                End If

                If gBankOKPO.Trim.Length > 0 Then
                    sStr = "+03" & DeletePlus(ChangeApostrophe(gBankOKPO.Trim))
                    sw.Write(sStr)
                    l_LenFormingString = l_LenFormingString + sStr.Length
                End If

                If gBankBIK.Trim.Length > 0 Then
                    sStr = "+04" & DeletePlus(ChangeApostrophe(gBankBIK.Trim))
                    sw.Write(sStr)
                    l_LenFormingString = l_LenFormingString + sStr.Length
                End If

                If gBankOGRN.Trim.Length > 0 Then
                    sStr = "+05" & DeletePlus(ChangeApostrophe(gBankOGRN.Trim))
                    sw.Write(sStr)
                    l_LenFormingString = l_LenFormingString + sStr.Length
                End If

                If gBankName.Trim.Length > 0 Then
                    sStr = "+06" & DeletePlus(ChangeApostrophe(gBankName.Trim))
                    sw.Write(sStr)
                    l_LenFormingString = l_LenFormingString + sStr.Length
                End If

                ' The NAD line always closes here, either with "+07" and the e-mail or with a lone
                ' apostrophe counted as one character.
                If Me.tbe_mail.Text.Trim.Length > 0 Then
                    sStr = "+07" & DeletePlus(ChangeApostrophe(Me.tbe_mail.Text.Trim)) & "'"
                    sw.WriteLine(sStr)
                    l_LenFormingString = l_LenFormingString + sStr.Length
                Else
                    sw.WriteLine("'")
                    l_LenFormingString = l_LenFormingString + 1
                End If

                '**********************************************************************************************************
                '------------------------------------------- Формируем строку контактной информации----------------------------
                '**********************************************************************************************************
                sStr = "STA"
                ' btnRun has already required a name, so +01 is normally present; the phone or a
                ' lone apostrophe then ends the STA line.
                If Me.cmbFIO.Text.Trim.Length > 0 Then
                    sStr = sStr & "+01" & DeletePlus(ChangeApostrophe(Me.cmbFIO.Text.Trim))
                End If
                sw.Write(sStr)
                l_LenFormingString = l_LenFormingString + sStr.Length

                If Me.tbTelefon.Text.Trim.Length > 0 Then
                    sStr = "+02" & DeletePlus(ChangeApostrophe(Me.tbTelefon.Text.Trim)) & "'"
                Else
                    sStr = "'"
                End If
                sw.WriteLine(sStr)
                l_LenFormingString = l_LenFormingString + sStr.Length

                '**********************************************************************************************************
                '------------------------------------- Формируем строку с UNH ---------------------------------------------------
                '**********************************************************************************************************
                sStr = "UNH+0000000000'"
                ' The UNH placeholder line is not measured here; its fixed characters are the 5
                ' preset below, and its number is added in the copy pass.
                sw.WriteLine(sStr)

                '**********************************************************************************************************
                '--------------- Формируем строку с DSI (Начало предоставления информации о подлежащих включению ---------
                '---------------------- в Перечень об операциях с подлежащей обмену валютой----------------------------------
                '**********************************************************************************************************
                l_LenDiscriptionString = 5
                ' The 5 set just above covers "UNH+" and the closing apostrophe of the UNH line;
                ' the digits of its number are added later.
                sStr = "DSI+001+ПЕРЕЧЕНЬ ВАЛЮТНЫХ ОПЕРАЦИЙ'"
                sw.WriteLine(sStr)
                l_LenDiscriptionString = l_LenDiscriptionString + sStr.Length

                ' One CES01 line per row. Field +01 is the 1-based row number, and each later
                ' field is appended only when the column is not null and not blank after cleaning,
                ' so absent data leaves no +NN at all.
                For i = 0 To MyDataSet.Tables(0).Rows.Count - 1
                    '**********************************************************************************************************
                    '--------------- Формирование строки с описанием данных по валютной операции -------------------------
                    '**********************************************************************************************************
                    sStr = "CES01"
                    sw.Write(sStr)
                    l_LenDiscriptionString = l_LenDiscriptionString + sStr.Length

                    sStr = "+01" & CStr(i + 1).ToString

                    ' номер лицевого счета (списания средств / в иностранной валюте)
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("N_SCHET")) Then
                        If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("N_SCHET").ToString.Trim)).Trim.Length > 0 Then
                            sStr = sStr & "+02" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("N_SCHET").ToString.Trim))
                        End If
                    End If

                    ' дата поступления
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("D_REFER")) Then
                        ' Dates are formatted dd.MM.yyyy and passed through ChangeSepDateToDot, as
                        ' in the DTM line.
                        If ChangeSepDateToDot(Format(MyDataSet.Tables(0).Rows(i)("D_REFER"), "dd.MM.yyyy")).Trim.Length > 0 Then
                            sStr = sStr & "+03" & ChangeSepDateToDot(Format(MyDataSet.Tables(0).Rows(i)("D_REFER"), "dd.MM.yyyy"))
                        End If
                    End If

                    ' направление документа
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("DIRECTION")) Then
                        If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("DIRECTION").ToString.Trim)).Trim.Length > 0 Then
                            sStr = sStr & "+04" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("DIRECTION").ToString.Trim))
                        End If
                    End If

                    ' код вида валютной операции
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("KODOP")) Then
                        If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("KODOP").ToString.Trim)).Trim.Length > 0 Then
                            sStr = sStr & "+05" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("KODOP").ToString.Trim))
                        End If
                    End If

                    ' сумма рублей РФ
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("SUMP")) Then
                        ' Sums are rendered by FormatSumForXML; the same rendering is used for
                        ' SUMP in the protocol row.
                        If FormatSumForXML(Convert.ToDecimal(MyDataSet.Tables(0).Rows(i)("SUMP"))).Trim.Length > 0 Then
                            sStr = sStr & "+06" & FormatSumForXML(Convert.ToDecimal(MyDataSet.Tables(0).Rows(i)("SUMP")))
                        End If
                    End If

                    ' наименование реквизита банка, осуществляющего расчеты по переводу средств в валюте РФ (Банка-корреспондента)
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("NAMEB")) Then
                        If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("NAMEB").ToString.Trim)).Trim.Length > 0 Then
                            sStr = sStr & "+07" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("NAMEB").ToString.Trim))
                        End If
                    End If

                    ' реквизитов банка, осуществляющего расчеты по переводу средств в валюте РФ (по счетам которого осуществляется перевод денежных средств, а также принято распоряжение клиента)
                    ' код БИК или нет, то тогда Код a SWIFT ( или HP )
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("BIK")) Then
                        ' Bank code preference: BIK as +08; SWIFT is tried only when BIK is null,
                        ' then HP, and both go out as +09. A BIK that is not null but blank ends
                        ' the chain without writing any code.
                        If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("BIK").ToString.Trim)).Trim.Length > 0 Then
                            sStr = sStr & "+08" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("BIK").ToString.Trim))
                        End If
                    ElseIf Not IsDBNull(MyDataSet.Tables(0).Rows(i)("SWIFT")) Then
                        If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("SWIFT").ToString.Trim)).Trim.Length > 0 Then
                            sStr = sStr & "+09" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("SWIFT").ToString.Trim))
                        End If
                    ElseIf Not IsDBNull(MyDataSet.Tables(0).Rows(i)("HP")) Then
                        If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("HP").ToString.Trim)).Trim.Length > 0 Then
                            sStr = sStr & "+09" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("HP").ToString.Trim))
                        End If
                    End If

                    ' номер платежного (расходного) документа
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("N_PS")) Then
                        ' The currency code +11 and the account-currency sum +12 are written only
                        ' for rows with a non-null N_PS, and then only when VALP is null or
                        ' differs from VALK.
                        If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("N_PS").ToString.Trim)).Trim.Length > 0 Then
                            sStr = sStr & "+10" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("N_PS").ToString.Trim))
                        End If

                        ' код валюты
                        If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("VALK")) Then
                            If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("VALP")) Then
                                If MyDataSet.Tables(0).Rows(i)("VALK") <> MyDataSet.Tables(0).Rows(i)("VALP") Then
                                    If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("VALK").ToString.Trim)).Trim.Length > 0 Then
                                        sStr = sStr & "+11" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("VALK").ToString.Trim))
                                    End If
                                End If
                            Else
                                If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("VALK").ToString.Trim)).Trim.Length > 0 Then
                                    sStr = sStr & "+11" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("VALK").ToString.Trim))
                                End If
                            End If
                        End If

                        ' сумма в валюте счета
                        If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("SUMK")) Then
                            If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("VALP")) Then
                                If MyDataSet.Tables(0).Rows(i)("VALK") <> MyDataSet.Tables(0).Rows(i)("VALP") Then
                                    If FormatSumForXML(Convert.ToDecimal(MyDataSet.Tables(0).Rows(i)("SUMK"))).Trim.Length > 0 Then
                                        sStr = sStr & "+12" & FormatSumForXML(Convert.ToDecimal(MyDataSet.Tables(0).Rows(i)("SUMK")))
                                    End If
                                End If
                            Else
                                If FormatSumForXML(Convert.ToDecimal(MyDataSet.Tables(0).Rows(i)("SUMK"))).Trim.Length > 0 Then
                                    sStr = sStr & "+12" & FormatSumForXML(Convert.ToDecimal(MyDataSet.Tables(0).Rows(i)("SUMK")))
                                End If
                            End If
                        End If

                    End If


                    ' наименование резидента
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("NAMER")) Then
                        If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("NAMER").ToString.Trim)).Trim.Length > 0 Then
                            sStr = sStr & "+13" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("NAMER").ToString.Trim))
                        End If
                    End If

                    ' код клиента по счету
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("KSTR")) Then
                        If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("KSTR").ToString.Trim)).Trim.Length > 0 Then
                            sStr = sStr & "+14" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("KSTR").ToString.Trim))
                        End If
                    End If

                    ' ИНН
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("INN")) Then
                        If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("INN").ToString.Trim)).Trim.Length > 0 Then
                            sStr = sStr & "+15" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("INN").ToString.Trim))
                        End If
                    End If

                    ' дата государственной регистрации 
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("DGREG")) Then
                        If ChangeSepDateToDot(Format(MyDataSet.Tables(0).Rows(i)("DGREG"), "dd.MM.yyyy")).Trim.Length > 0 Then
                            sStr = sStr & "+16" & ChangeSepDateToDot(Format(MyDataSet.Tables(0).Rows(i)("DGREG"), "dd.MM.yyyy"))
                        End If
                    End If

                    '**********************************************************************************************************
                    '------------------------------------------- Формируем строку почтового адреса (А=>Б=>В) ------------------
                    '**********************************************************************************************************
                    '------------------------------------------- А ------------------------------------------------------------
                    sADRESS = ""
                    ' The address is rebuilt for each row from up to eight columns, in the order
                    ' SUB, REGION, CITY, PUNKT, STREET, HOUSE, KORPUS, OFFICE, joined by ", " with
                    ' empty parts skipped. For example, CITY "A", STREET "B" and HOUSE "5" give
                    ' "A, B, 5". Emptiness is tested before cleaning here, and the whole string
                    ' becomes +17 only if it is non-empty.
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("SUB")) Then
                        If MyDataSet.Tables(0).Rows(i)("SUB").ToString.Trim.Length > 0 Then
                            sADRESS = sADRESS & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("SUB").ToString.Trim))
                        End If
                    End If
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("REGION")) Then
                        If MyDataSet.Tables(0).Rows(i)("REGION").ToString.Trim.Length > 0 Then
                            If sADRESS.Trim.Length > 0 Then
                                sADRESS = sADRESS & ", "
                            End If
                            sADRESS = sADRESS & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("REGION").ToString.Trim))
                        End If
                    End If
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("CITY")) Then
                        If MyDataSet.Tables(0).Rows(i)("CITY").ToString.Trim.Length > 0 Then
                            If sADRESS.Trim.Length > 0 Then
                                sADRESS = sADRESS & ", "
                            End If
                            sADRESS = sADRESS & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("CITY").ToString.Trim))
                        End If
                    End If
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("PUNKT")) Then
                        If MyDataSet.Tables(0).Rows(i)("PUNKT").ToString.Trim.Length > 0 Then
                            If sADRESS.Trim.Length > 0 Then
                                sADRESS = sADRESS & ", "
                            End If
                            sADRESS = sADRESS & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("PUNKT").ToString.Trim))
                        End If
                    End If
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("STREET")) Then
                        If MyDataSet.Tables(0).Rows(i)("STREET").ToString.Trim.Length > 0 Then
                            If sADRESS.Trim.Length > 0 Then
                                sADRESS = sADRESS & ", "
                            End If
                            sADRESS = sADRESS & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("STREET").ToString.Trim))
                        End If
                    End If

                    '------------------------------------------- Б ------------------------------------------------------------
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("HOUSE")) Then
                        If MyDataSet.Tables(0).Rows(i)("HOUSE").ToString.Trim.Length > 0 Then
                            If sADRESS.Trim.Length > 0 Then
                                sADRESS = sADRESS & ", "
                            End If
                            sADRESS = sADRESS & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("HOUSE").ToString.Trim))
                        End If
                    End If
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("KORPUS")) Then
                        If MyDataSet.Tables(0).Rows(i)("KORPUS").ToString.Trim.Length > 0 Then
                            If sADRESS.Trim.Length > 0 Then
                                sADRESS = sADRESS & ", "
                            End If
                            sADRESS = sADRESS & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("KORPUS").ToString.Trim))
                        End If
                    End If

                    '------------------------------------------- В ------------------------------------------------------------
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("OFFICE")) Then
                        If MyDataSet.Tables(0).Rows(i)("OFFICE").ToString.Trim.Length > 0 Then
                            If sADRESS.Trim.Length > 0 Then
                                sADRESS = sADRESS & ", "
                            End If
                            sADRESS = sADRESS & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("OFFICE").ToString.Trim))
                        End If
                    End If
                    If sADRESS.Trim.Length > 0 Then
                        sStr = sStr & "+17" & sADRESS.Trim
                    End If

                    ' дата открытия счета
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("D_OPEN")) Then
                        If ChangeSepDateToDot(Format(MyDataSet.Tables(0).Rows(i)("D_OPEN"), "dd.MM.yyyy")).Trim.Length > 0 Then
                            sStr = sStr & "+18" & ChangeSepDateToDot(Format(MyDataSet.Tables(0).Rows(i)("D_OPEN"), "dd.MM.yyyy"))
                        End If
                    End If

                    ' полное наименование банка экспортера (перевозчика)   или Ф.И.О. для физического лица
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("NAMEP")) Then
                        If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("NAMEP").ToString.Trim)).Trim.Length > 0 Then
                            sStr = sStr & "+19" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("NAMEP").ToString.Trim))
                        End If
                    End If

                    ' ИНН юридического или физического лица - иностранного участника внешнеэкономической (внешнеторговой) сделки
                    If Not IsDBNull(MyDataSet.Tables(0).Rows(i)("INN_IN_PART")) Then
                        If DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("INN_IN_PART").ToString.Trim)).Trim.Length > 0 Then
                            sStr = sStr & "+20" & DeletePlus(ChangeApostrophe(MyDataSet.Tables(0).Rows(i)("INN_IN_PART").ToString.Trim))
                        End If
                    End If

                    ' The line is closed, and its full length, including the final apostrophe, is
                    ' added to the description count.
                    sStr = sStr & "'"
                    sw.WriteLine(sStr)
                    l_LenDiscriptionString = l_LenDiscriptionString + sStr.Length

                    ' Формируем запись в протоколе
                    PrintLine(hand, CStr(i + 1).PadLeft(6) & "   " & Format(MyDataSet.Tables(0).Rows(i)("D_REFER"), "dd.MM.yyyy") & "       " & MyDataSet.Tables(0).Rows(i)("DIRECTION").ToString.Trim & "         " & _
                                                       MyDataSet.Tables(0).Rows(i)("KODOP").ToString.Trim & "   " & MyDataSet.Tables(0).Rows(i)("N_SCHET").ToString.Trim.PadRight(25) & "     " & If(IsDBNull(MyDataSet.Tables(0).Rows(i)("SUMP")), "", FormatSumForXML(Convert.ToDecimal(MyDataSet.Tables(0).Rows(i)("SUMP")))).PadLeft(20))
                Next

                ' A separator closes the protocol table. Each row above was also listed there with
                ' its padded number, date, direction, code, account (25 wide) and SUMP (20 wide,
                ' right-aligned), so that it lines up under MakeTitleProtokol's headings.
                PrintLine(hand, "===============================================================================================")

                '**********************************************************************************************************
                '-------------------------------------- Конец каждого информационного блока -------------------------------------
                '**********************************************************************************************************
                sStr = "UNT+" & CStr(MyDataSet.Tables(0).Rows.Count + 1).ToString & "'"
                ' UNT carries rows + 1, so three rows give "UNT+4'". Its length joins the
                ' description count, while the UNZ line below is counted in neither.
                sw.WriteLine(sStr)
                l_LenDiscriptionString = l_LenDiscriptionString + sStr.Length

                '**********************************************************************************************************
                '------------------------------------- Формируем строку с UNZ ---------------------------
                '**********************************************************************************************************
                sStr = "UNZ+1'"
                sw.WriteLine(sStr)

                ' The temp writer must be closed before the temp file is reopened for reading
                ' below.
                sw.Close()

                sLocalFileName = Me.tbPath.Text.Trim

                Try
                    ' An existing target file is deleted first; a missing one makes Kill throw,
                    ' which is ignored.
                    Kill(sLocalFileName)
                Catch ex As Exception
                End Try

                ' Открыть выходной файл и скопировать временный файл в выходной файл
                Try
                    sw = New StreamWriter(sLocalFileName, False, System.Text.Encoding.GetEncoding(866))
                    sr = New StreamReader(sTmpFileName, System.Text.Encoding.GetEncoding(866))
                Catch ex As Exception
                    Fill_File = False
                    sw.Close()
                    FileClose(hand)    ' Закрытие протокола
                    MsgError("Электронное сообщение для передачи информации из базы данных по валютным операциям в ЦБ России не сформировано." & vbCrLf & "Ошибка открытия файла " & sLocalFileName & vbCrLf & "Возможно файл используется другим Пользователем или каталог, в котором формируется файл имеет разрешение только на чтение." & vbCrLf & ex.ToString, Me.Text)
                    Exit Function
                End Try

                Try
                    readedln = sr.ReadLine
                    Do While Not readedln Is Nothing
                        ' Lines shorter than 14 characters cannot hold a placeholder and are
                        ' copied as they are; only lines starting with the exact placeholder are
                        ' rewritten.
                        If readedln.Length >= 14 Then
                            '**********************************************************************************************************
                            '------------------------------------- Прочитываем является ли строка строка с ZGL ---------------------
                            '**********************************************************************************************************

                            If readedln.Substring(0, 14) = "ZGL+0000000000" Then
                                ' ZGL number = header count + 8 (two line-break characters for
                                ' each of the ZGL, DTM, NAD and STA lines) + the number of digits
                                ' in that sum. A count of 200 gives 208, which has 3 digits, so
                                ' the line reads ZGL+211.
                                readedln = "ZGL+" & CStr(l_LenFormingString + 8 + _
                                                         (l_LenFormingString + 8).ToString.Length).ToString & _
                                                   "+01ИНФОРМАЦИЯ ИЗ БАЗЫ ДАННЫХ ПО ВАЛЮТНЫМ ОПЕРАЦИЯМ'"
                            End If

                            '**********************************************************************************************************
                            '------------------------------------- Прочитываем является ли строка строка с  UNH ---------------------------
                            '**********************************************************************************************************
                            If readedln.Substring(0, 14) = "UNH+0000000000" Then
                                ' UNH number = description count + 2 × (rows + 3), two line-break
                                ' characters for each of the DSI, CES, UNT and UNH lines, plus the
                                ' digits of that sum. A count of 300 with 2 rows gives 310, which
                                ' has 3 digits, so the line reads UNH+313.
                                readedln = "UNH+" & CStr(l_LenDiscriptionString + (MyDataSet.Tables(0).Rows.Count + 3) * 2 + _
                                                         (l_LenDiscriptionString + (MyDataSet.Tables(0).Rows.Count + 3) * 2).ToString.Length).ToString & "'"
                            End If
                        End If

                        sw.WriteLine(readedln)
                        readedln = sr.ReadLine
                    Loop
                    sw.Close()
                    sr.Close()
                    ' Closed here only after a complete copy; the Catch below closes the protocol
                    ' when copying fails.
                    FileClose(hand)    ' Закрытие протокола
                Catch ex As Exception
                    Fill_File = False
                    Me.StatusBarPanel1.Text = ""
                    FileClose(hand)    ' Закрытие протокола
                    MsgError("Ошибка при записи в файл." & vbCrLf & ex.ToString, Me.Text)
                    Exit Function
                Finally
                    sw.Close()
                    sr.Close()
                End Try

                ' Удаляем временный файл
                Try
                    ' The temp file is removed only after a successful copy, because the failure
                    ' paths above exit first.
                    Kill(sTmpFileName)
                Catch ex As Exception
                End Try
                Fill_File = True

            Catch ex As Exception
                ' Any error while fetching rows or writing the temp file lands here. The error is
                ' logged to the protocol before it is closed, and nothing is copied to tbPath.
                Fill_File = False
                sw.Close()
                Me.StatusBarPanel1.Text = ""
                PrintLine(hand, "Ошибка :" & ex.ToString)
                PrintLine(hand, "===============================================================================================")
                FileClose(hand)    ' Закрытие протокола
                MsgError("Электронное сообщение для передачи информации из базы данных по валютным операциям в ЦБ России не сформировано." & vbCrLf & ex.ToString, Me.Text)
                Exit Function
            Finally
                ' Runs on every exit from the outer Try, including Exit Function, so the status
                ' text is cleared and the shared connection closed.
                Me.StatusBarPanel1.Text = ""
                gConString.Close()
            End Try

        End If

    End Function

    ''' <summary>
    ''' Writes the protocol's heading block and the column titles that Fill_File's per-row lines
    ''' align with. Returns 0, or -16 after a message box when any write fails; only
    ''' intNFileProtokol is written to, and the name appears only in the message.
    ''' </summary>
    Private Function MakeTitleProtokol(ByVal strNameFileProtokol As String, ByVal intNFileProtokol As Integer) As Integer
        MakeTitleProtokol = 0
        Try
            PrintLine(intNFileProtokol, "Протокол подготовки информации из базы данных по валютным операциям")
            PrintLine(intNFileProtokol, "                 для передачи в ЦБ России.                         ")
            PrintLine(intNFileProtokol, "===================================================================")
            PrintLine(intNFileProtokol, " ")
            PrintLine(intNFileProtokol, "Дата отбора информации : " & Format(Now(), "dd.MM.yyyy"))
            ' The month name and year come straight from the combos, matching the period Fill_File
            ' used.
            PrintLine(intNFileProtokol, "Отчетный месяц         : " & Me.cmbMonth.Text)
            PrintLine(intNFileProtokol, "Отчетный год           : " & cmbYear.Text & " г.")
            PrintLine(intNFileProtokol, " ")
            PrintLine(intNFileProtokol, "===============================================================================================")
            PrintLine(intNFileProtokol, "| Номер | Дата     | Направление |Код вида |       Номер счета      | Сумма списаний          | ")
            PrintLine(intNFileProtokol, "|  п/п  | валютной | платежа     |валютной |                        | (зачислений),           | ")
            PrintLine(intNFileProtokol, "|       | операции |             |операции |                        | в единицах валюты счета | ")
            PrintLine(intNFileProtokol, "===============================================================================================")
        Catch MyEr As Exception
            Beep()
            MsgBox("Ошибка записи в файл протокола " & strNameFileProtokol & vbCrLf & MyEr.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return -16
        End Try
        MakeTitleProtokol = 0
    End Function

    ''' <summary>
    ''' Writes each list item's check state back to VIDOP through VIDOP_UPDATE_PR_CB, one call per
    ''' item, with 1 for checked and 0 for unchecked. The code sent is the first five characters of
    ''' the trimmed item text, so every item must start with a five-character code. An RC of 10
    ''' shows an error and stops the loop; other nonzero values are passed over.
    ''' </summary>
    Private Sub SaveKODOP()
        Dim MyDataSet As New DataSet
        Dim MyCommand As SqlClient.SqlDataAdapter
        Dim iRet As Integer
        Dim i As Integer
        Dim flag As String = ""

        Try
            For i = 0 To ChkListKODOP.Items.Count - 1
                If ChkListKODOP.GetItemChecked(i) Then
                    flag = "1"
                Else
                    flag = "0"
                End If
                MyCommand = New SqlClient.SqlDataAdapter("EXECUTE VIDOP_UPDATE_PR_CB @KOD    = @KOD" & ", @PR_CB  = @PR_CB" & ", @RC     = 0", gConString)
                MyCommand.SelectCommand.Parameters.AddWithValue("@KOD", ChkListKODOP.Items(i).ToString.Trim.Substring(0, 5))
                MyCommand.SelectCommand.Parameters.AddWithValue("@PR_CB", CInt(flag))
                MyCommand.SelectCommand.CommandTimeout = gCommandTimeout
                ' Cleared before each Fill so that Rows(0) holds this call's result rather than an
                ' earlier item's.
                MyDataSet.Clear()
                MyCommand.Fill(MyDataSet)
                iRet = MyDataSet.Tables(0).Rows(0).Item("RC")
                If iRet <> 0 Then
                    If iRet = 10 Then
                        MsgError("Ошибка при изменении признака включения в электронное сообщения базы данных по валютным операциям.", Me.Text)
                        Exit For
                    End If
                End If
            Next
        Catch excpt As Exception
            MsgError("Ошибка при изменении признака включения в электронное сообщения базы данных по валютным операциям." & vbCrLf & excpt.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub


    ''' <summary>
    ''' Opens the search dialog modally with case matching and upward search hidden. It then looks
    ''' up whatever text is left in its box, whichever button closed it: a prefix match selects that
    ''' item, otherwise a not-found notice is shown.
    ''' </summary>
    Private Sub btnFindKODOP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindKODOP.Click

        Dim frmFind As New FrmFindInCmb
        Dim indexOfKODOP As Integer
        Dim KODOPisFinded As Boolean = False

        ' В форме поиска убираем флажок учета регистра и кнопку "Найти вверх", а на кнопке поиска пишем "Найти"
        frmFind.ChkRegistr.Visible = False
        frmFind.btnFindUp.Visible = False
        frmFind.btnFindDown.Text = "Найти"
        frmFind.btnFindDown.Image = Nothing

        frmFind.ObjectFind = ""
        frmFind.sHeader = "Поиск кода ВО"

        frmFind.ShowDialog()
        ' найти код ВО
        indexOfKODOP = Me.ChkListKODOP.FindString(frmFind.tbFindText.Text.Trim)

        If indexOfKODOP >= 0 Then
            Me.ChkListKODOP.SelectedIndex = indexOfKODOP
            KODOPisFinded = True
        End If

        If Not KODOPisFinded Then
            MsgBox("Информация не найдена.", MsgBoxStyle.Information, frmFind.Text)
        End If
        frmFind.Dispose()

    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        Call ChkLstBoxSelectAll(Me.ChkListKODOP)
    End Sub

    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        Call ChkLstBoxUnSelectAll(Me.ChkListKODOP)
    End Sub

    ''' <summary>
    ''' Rebuilds tbPath and WriteFileName for the new month only when tbPath has text. It drops the
    ''' last 13 characters (the 12-character file name plus the backslash before it), so tbPath must
    ''' still end with such a name. The backslash test below looks at the full tbPath, which ends in
    ''' month digits, so normally the Else branch puts the separator back.
    ''' </summary>
    Private Sub cmbMonth_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMonth.SelectedIndexChanged
        Dim Str1 As String

        If Me.tbPath.Text.Trim.Length > 0 Then
            sMonth = IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), _
                                                                           CStr(Me.cmbMonth.SelectedIndex + 1))
            Str1 = Me.tbPath.Text.Trim.Remove(Me.tbPath.Text.Trim.Length - 13, 13)
            If Me.tbPath.Text.Trim.Substring(Me.tbPath.Text.Trim.Length - 1, 1) = "\" Then
                ' Mid is 1-based, so positions 1–4 and 6–9 are the same characters Load takes with
                ' Substring(0, 4) and Substring(5, 4).
                Me.tbPath.Text = Str1.Trim & Microsoft.VisualBasic.Mid(gBankRegNumber, 1, 4) & Microsoft.VisualBasic.Mid(gBankRegNumber, 6, 4) & ".w" & sMonth.Trim
            Else
                Me.tbPath.Text = Str1.Trim & "\" & Microsoft.VisualBasic.Mid(gBankRegNumber, 1, 4) & Microsoft.VisualBasic.Mid(gBankRegNumber, 6, 4) & ".w" & sMonth.Trim
            End If
            WriteFileName = Microsoft.VisualBasic.Mid(gBankRegNumber, 1, 4) & Microsoft.VisualBasic.Mid(gBankRegNumber, 6, 4) & ".w" & sMonth.Trim
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the protocol name the way Fill_File does, for the period now in the combos, and
    ''' opens it in Notepad without waiting; a missing file gives a notice instead.
    ''' </summary>
    Private Sub btnProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProtocol.Click
        Dim sFileProtokol As String
        sMonth = IIf(Len(CStr(Me.cmbMonth.SelectedIndex + 1)) < 2, "0" & CStr(Me.cmbMonth.SelectedIndex + 1), CStr(Me.cmbMonth.SelectedIndex + 1))
        sYear = Me.cmbYear.Text.Trim

        If gPathProtokol.Trim.Length > 0 Then
            If gPathProtokol.Trim.Substring(gPathProtokol.Trim.Length - 1, 1) = "\" Then
                sFileProtokol = gPathProtokol.Trim & "DB" & sMonth & sYear & ".TXT"
            Else
                sFileProtokol = gPathProtokol.Trim & "\DB" & sMonth & sYear & ".TXT"
            End If
        Else
            sFileProtokol = "DB" & sMonth.Trim & sYear.Trim & ".TXT"
        End If


        Try
            If File.Exists(sFileProtokol) Then
                Shell("notepad.exe """ & sFileProtokol & """", AppWinStyle.NormalNoFocus, False)
            Else
                MsgBox("Файл с протоколом " & sFileProtokol & " не найден.", MsgBoxStyle.Exclamation, Me.Text)
            End If
        Catch excp As Exception
            MsgError("Ошибка при открытии файла." & sFileProtokol & vbCrLf & excp.ToString, Me.Text)
        End Try
    End Sub

    Private Sub cmbMonth_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbMonth.KeyDown
        ' Enter moves focus forward in tab order, wrapping at the end, and is marked handled.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbYear_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbYear.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub FrmDBValSendCB_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter characters reaching the form are marked handled so that default key processing is
        ' skipped.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbMonth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbMonth.KeyPress
        ' Pairs with the KeyDown handler: the Enter character itself is marked handled too.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbYear_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbYear.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbFIO_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIO.KeyDown
        ' Same Enter-to-next-control behaviour as the period combos.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbFelefon_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbTelefon.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbe_mail_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbe_mail.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub


    Private Sub ChkListKODOP_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkListKODOP.KeyDown
        ' Enter in the operation list jumps back to the month combo instead of moving forward.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbMonth.Focus()
        End If
    End Sub


    Private Sub BtnFolderBrowser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        ' Dispose is called as soon as the dialog closes. The path handling lives in the Disposed
        ' handler below, which reads SelectedPath after that, and the dialog result is not
        ' checked.
        Me.FolderBrowserDialog.ShowDialog()
        Me.FolderBrowserDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Appends the 12-character file name to the chosen folder, adding a backslash unless the
    ''' folder already ends with one, as a drive root does. SelectedPath is reset to empty
    ''' afterwards, so a later dialog closed without a choice, which keeps that empty value, changes
    ''' nothing. The name uses sMonth as last set by Load, btnRun, the month handler or btnProtocol.
    ''' </summary>
    Private Sub FolderBrowserDialog_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles FolderBrowserDialog.Disposed
        If Me.FolderBrowserDialog.SelectedPath.Trim.Length > 0 Then
            Me.tbPath.Text = Me.FolderBrowserDialog.SelectedPath
            If Len(tbPath.Text.Trim) > 0 Then
                If Me.tbPath.Text.Trim.Substring(Me.tbPath.Text.Trim.Length - 1, 1) = "\" Then
                    Me.tbPath.Text = tbPath.Text & Microsoft.VisualBasic.Mid(gBankRegNumber, 1, 4) & Microsoft.VisualBasic.Mid(gBankRegNumber, 6, 4) & ".w" & sMonth.Trim
                Else
                    Me.tbPath.Text = tbPath.Text & "\" & Microsoft.VisualBasic.Mid(gBankRegNumber, 1, 4) & Microsoft.VisualBasic.Mid(gBankRegNumber, 6, 4) & ".w" & sMonth.Trim
                End If
                WriteFileName = Microsoft.VisualBasic.Mid(gBankRegNumber, 1, 4) & Microsoft.VisualBasic.Mid(gBankRegNumber, 6, 4) & ".w" & sMonth.Trim
            End If
            Me.FolderBrowserDialog.SelectedPath = ""

        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Clears the phone, then fills it from the TEL column of the DS_FIO row at the selected index;
    ''' a typed name that selects no item leaves the phone blank.
    ''' </summary>
    Private Sub cmbFIO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO.SelectedIndexChanged
        Dim iIndex As Integer
        Me.tbTelefon.Text = ""
        iIndex = Me.cmbFIO.SelectedIndex
        If iIndex >= 0 Then
            If Not IsDBNull(Me.DS_FIO.Tables(0).Rows(iIndex)("TEL")) Then
                Me.tbTelefon.Text = Me.DS_FIO.Tables(0).Rows(iIndex)("TEL").ToString.Trim
            End If
        End If
    End Sub

End Class
