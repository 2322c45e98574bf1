' Fills a Word notification template with rows from a stored procedure and manages the template
' file on disk. Set_173_19_1_Table reads the filter controls and one grid row, loads the result
' into the form-level DT_173_19_1, and drives Word through late-bound COM. It uses the last row of
' the document's first table as a pattern, appends one filled row per data row, then deletes the
' pattern row. Set_Find_Replace_StuctArray fills the form-level aStructReplWord with header
' placeholder pairs. TunerTemplate and RestoreTemplate both set the global gPathTemplate from the
' template folder box before building the template path, and the button handlers route clicks to
' these routines and to the grid refresh.
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class FrmUVED_ALL_173_19_1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after every data row has been written and the pattern row removed;
    ''' RowIndex picks the grid row whose RESIDENT_ID limits the query.
    ''' </summary>
    Private Function Set_173_19_1_Table(ByVal strFileName As String, ByVal RowIndex As Integer) As Boolean
        ' Starts as False so that the early Return after a failed Open, and the error handler,
        ' both report failure.
        Set_173_19_1_Table = False

        ' Declared outside the Try as untyped late-bound objects so the Finally block can close
        ' the document and quit Word on every exit path.
        Dim vAppWord = Nothing
        Dim vDocWord = Nothing

        Try
            Dim aRESIDENT_ID As String = GridDoc.Rows(RowIndex).Cells("RESIDENT_ID").FormattedValue.ToString.Trim
            ' The literal text "NULL" doubles as a sentinel: it is spliced into the SQL text
            ' as-is, and aPS_ID is never changed, so @PS_ID is always NULL.
            Dim aPS_ID As String = "NULL"
            Dim aDAYS_BEFORE_D_OZHID As String = "NULL"
            Dim aSTATUS_UVED As String = "NULL"
            Dim aFLAG_173_1_1 As String = "NULL"
            Dim aFLAG_173_1_2 As String = "NULL"
            Dim aFLAG_173_1_3_OSN As String = "NULL"
            Dim aFLAG_173_1_3_PROC As String = "NULL"

            Dim cmd As String = ""

            ' Status index 1 gives "1" and index 2 gives "2"; index 0 or any other index keeps
            ' "0".
            aSTATUS_UVED = "0" '-- Все статусы
            Select Case CmbStatusUved.SelectedIndex
                Case 1  '-- С незавершенными
                    aSTATUS_UVED = "1"
                Case 2  '-- Завершенные
                    aSTATUS_UVED = "2"
            End Select
            ' An unchecked box leaves its flag as SQL NULL, not 0, so the procedure receives
            ' either 1 or NULL for each flag.
            If chk173_1_1.Checked Then
                aFLAG_173_1_1 = "1"
            End If
            If chk173_1_2.Checked Then
                aFLAG_173_1_2 = "1"
            End If
            If chk173_1_3_OSN.Checked Then
                aFLAG_173_1_3_OSN = "1"
            End If
            If chk173_1_3_PROC.Checked Then
                aFLAG_173_1_3_PROC = "1"
            End If

            ' An empty or blank days field keeps the sentinel, which the parameter step below
            ' turns into DBNull.
            If mskDAYS_BEFORE_D_OZHID.Text.Trim.Length > 0 Then
                aDAYS_BEFORE_D_OZHID = mskDAYS_BEFORE_D_OZHID.Text.Trim
            End If

            ' Bank ID, status and flags are concatenated as literal text, while resident ID and
            ' days go in as parameters. Example: status index 2 with only chk173_1_1 checked gives
            ' "@STATUS_UVED = 2, @FLAG_173_1_1 = 1, @FLAG_173_1_2 = NULL" and so on.
            cmd = "EXECUTE [dbo].[PS_SELECT_UVED_ALL_173_19_1_FOR_RESIDENT] " & _
                    " @BANK_ID              = " & gBANK_ID.ToString & _
                    ",  @RESIDENT_ID          = @RESIDENT_ID" & _
                    ",  @PS_ID                = " & aPS_ID & _
                    ",  @DAYS_BEFORE_D_OZHID  = @DAYS_BEFORE_D_OZHID" & _
                    ",  @STATUS_UVED          = " & aSTATUS_UVED & _
                    ",  @FLAG_173_1_1         = " & aFLAG_173_1_1 & _
                    ",  @FLAG_173_1_2         = " & aFLAG_173_1_2 & _
                    ",  @FLAG_173_1_3_OSN     = " & aFLAG_173_1_3_OSN & _
                    ",  @FLAG_173_1_3_PROC    = " & aFLAG_173_1_3_PROC

            Dim sdaPlan As New SqlDataAdapter(cmd, gConString)
            sdaPlan.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", aRESIDENT_ID)
            ' Compares against the sentinel rather than the field, so only a blank days field
            ' sends DBNull; any other text is passed as a string.
            If aDAYS_BEFORE_D_OZHID = "NULL" Then
                sdaPlan.SelectCommand.Parameters.AddWithValue("@DAYS_BEFORE_D_OZHID", DBNull.Value)
            Else
                sdaPlan.SelectCommand.Parameters.AddWithValue("@DAYS_BEFORE_D_OZHID", aDAYS_BEFORE_D_OZHID)
            End If
            sdaPlan.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            ' A new DataTable replaces the form-level one on every call, so rows from an earlier
            ' resident do not carry over.
            DT_173_19_1 = New DataTable
            sdaPlan.Fill(DT_173_19_1)

            ' The position of each placeholder here must match the position of its value in
            ' aListReplace, because the lookup below pairs them by index. Entries are upper-cased
            ' so matching ignores case, but spacing must match the template exactly, including the
            ' double space in the sixth entry.
            Dim aListFind As New ArrayList
            aListFind.Add("[номер УК]".ToUpper) 'N_PS
            aListFind.Add("[173-ФЗ]".ToUpper) 'PUNKT
            aListFind.Add("[ожидаемый срок]".ToUpper) 'D_OZHID
            aListFind.Add("[код валюты контракта]".ToUpper) 'KOD_VAL
            aListFind.Add("[ожидаемая сумма]".ToUpper) 'SUM_OZHID
            aListFind.Add("[зачислено в счёт ожидаемой суммы поступлений/получено в счёт  погашения авансового платежа]".ToUpper) 'SUM_IN
            aListFind.Add("[возврат излишне полученных сумм]".ToUpper) 'SUM_VOZV
            aListFind.Add("[сумма обязательств по контракту, исполненных иным способом]".ToUpper) 'SUM_ISPOLNEN
            ' These last two positions pair with SUM_VIOLATION and SUM_VIOLATION_A.
            aListFind.Add("[сумма недопоступления]".ToUpper)
            aListFind.Add("[предполагаемая сумма нарушения]".ToUpper)

            ' Starts a separate Word instance through COM; the late-bound member calls that follow
            ' need Option Strict Off.
            vAppWord = CreateObject("Word.Application") ' Приложение Microsoft Word
            Try
                ' The third argument is Word's ReadOnly, so the file opens writable. Returning
                ' False here still runs the outer Finally, which quits Word.
                vDocWord = vAppWord.Documents.Open(strFileName.Trim, , False) 'Открывается документ

            Catch exOpen As Exception
                MsgError("Ошибка открытия файла: " & strFileName.Trim & vbNewLine & vbNewLine & exOpen.ToString, "Сообщение об ошибке")
                Return False
            End Try

            ' Word collections are 1-based, so this is the first table in the document.
            Dim tbl = vDocWord.Tables(1)

            ' The table's current last row is the pattern row holding the placeholders; yStart
            ' counts the rows appended below it.
            Dim xStart As Integer = tbl.Rows.Count
            Dim yStart As Integer = 0

            Dim PointDate As Date = Date.Now

            For iCounter As Integer = 0 To DT_173_19_1.Rows.Count - 1 'N_PS To SUM_VIOLATION_A
                Dim aListReplace As New ArrayList
                aListReplace.Add(DT_173_19_1.Rows(iCounter).Item("N_PS"))

                ' Maps the PUNKT code to the article text; an unknown code leaves the cell empty.
                Select Case DT_173_19_1.Rows(iCounter).Item("PUNKT").ToString.Trim
                    Case "1"
                        aListReplace.Add("173-ФЗ статья 19 часть 1 пункт 1")
                    Case "2"
                        aListReplace.Add("173-ФЗ статья 19 часть 1 пункт 2")
                    Case "3"
                        aListReplace.Add("173-ФЗ статья 19 часть 1 пункт 3 (основной долг)")
                    Case "4"
                        aListReplace.Add("173-ФЗ статья 19 часть 1 пункт 3 (процентные платежи)")
                    Case "24"
                        aListReplace.Add("173-ФЗ статья 24 часть 4")
                    Case Else
                        aListReplace.Add("")
                End Select

                ' A date becomes dd.MM.yyyy, for example 05.03.2024; DBNull gives an empty cell.
                If DT_173_19_1.Rows(iCounter).Item("D_OZHID") IsNot DBNull.Value Then : aListReplace.Add(CDate(DT_173_19_1.Rows(iCounter).Item("D_OZHID")).ToString("dd.MM.yyyy"))
                Else : aListReplace.Add("") : End If

                ' Added as the raw value; a DBNull here prints as an empty string when ToString
                ' runs at the write step.
                aListReplace.Add(DT_173_19_1.Rows(iCounter).Item("KOD_VAL")) 'KOD_VAL

                ' Amounts use the current culture's N2 format, so 1234567.5 becomes 1,234,567.50
                ' under an English culture with a different separator elsewhere; DBNull gives an
                ' empty cell.
                If DT_173_19_1.Rows(iCounter).Item("SUM_OZHID") IsNot DBNull.Value Then : aListReplace.Add(CDec(DT_173_19_1.Rows(iCounter).Item("SUM_OZHID")).ToString("N2"))
                Else : aListReplace.Add("") : End If
                If DT_173_19_1.Rows(iCounter).Item("SUM_IN") IsNot DBNull.Value Then : aListReplace.Add(CDec(DT_173_19_1.Rows(iCounter).Item("SUM_IN")).ToString("N2"))
                Else : aListReplace.Add("") : End If

                If DT_173_19_1.Rows(iCounter).Item("SUM_VOZV") IsNot DBNull.Value Then : aListReplace.Add(CDec(DT_173_19_1.Rows(iCounter).Item("SUM_VOZV")).ToString("N2"))
                Else : aListReplace.Add("") : End If
                If DT_173_19_1.Rows(iCounter).Item("SUM_ISPOLNEN") IsNot DBNull.Value Then : aListReplace.Add(CDec(DT_173_19_1.Rows(iCounter).Item("SUM_ISPOLNEN")).ToString("N2"))
                Else : aListReplace.Add("") : End If
                If DT_173_19_1.Rows(iCounter).Item("SUM_VIOLATION") IsNot DBNull.Value Then : aListReplace.Add(CDec(DT_173_19_1.Rows(iCounter).Item("SUM_VIOLATION")).ToString("N2"))
                Else : aListReplace.Add("") : End If
                If DT_173_19_1.Rows(iCounter).Item("SUM_VIOLATION_A") IsNot DBNull.Value Then : aListReplace.Add(CDec(DT_173_19_1.Rows(iCounter).Item("SUM_VIOLATION_A")).ToString("N2"))
                Else : aListReplace.Add("") : End If

                ' Rows.Add with no argument appends at the table's end. After n appends the new
                ' row is xStart + n, which is why xStart + yStart addresses the row just added.
                tbl.Rows.Add()
                yStart += 1

                ' Every column re-reads the unchanged pattern row at xStart, so each new row is
                ' matched against the same placeholders.
                For CellColumn As Integer = 0 To tbl.Columns.Count - 1
                    Dim aFNDString As String = tbl.Cell(xStart, CellColumn + 1).Range.Text.Trim
                    Dim FirstDotIndex As Integer = aFNDString.IndexOf("[")
                    Dim SecondDotIndex As Integer = aFNDString.IndexOf("]")
                    ' Only the text from the first "[" through the first "]" is kept, which drops
                    ' Word's end-of-cell marker and any text around the placeholder. If "]" comes
                    ' before "[", Substring throws and the outer handler reports the error.
                    If FirstDotIndex >= 0 And SecondDotIndex >= 0 Then
                        aFNDString = aFNDString.Substring(FirstDotIndex, SecondDotIndex - FirstDotIndex + 1)
                        ' Example: a pattern cell "[Ожидаемый срок]" upper-cases to the third
                        ' entry, index 2, so the new row gets aListReplace(2), the formatted
                        ' D_OZHID.
                        Dim FIND_REPLACE_Index As Integer = aListFind.IndexOf(aFNDString.ToUpper)
                        If FIND_REPLACE_Index > -1 Then
                            tbl.Cell(xStart + yStart, CellColumn + 1).Range.Text = aListReplace(FIND_REPLACE_Index).ToString.Trim
                        End If
                    End If
                Next

            Next

            ' Removed after the loop because every iteration reads from it. With no data rows,
            ' only the pattern row is removed.
            tbl.Rows(xStart).Delete() 'удаление строки шаблона

            Set_173_19_1_Table = True

        Catch ex As Exception
            MsgError("Ошибка формирования таблицы платежей в файле уведомления." & vbNewLine & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Set_173_19_1_Table = False
            Return Set_173_19_1_Table
        Finally
            If vDocWord IsNot Nothing Then
                ' Close(True) saves changes, so the document is also saved after an error, with
                ' whatever rows were written by then.
                vDocWord.Close(True) 'Закрытие документа с сохранением
            End If
            If vAppWord IsNot Nothing Then
                vAppWord.Quit(True)
            End If
            vDocWord = Nothing
            vAppWord = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Builds the header find/replace pairs in aStructReplWord from global bank settings, the
    ''' client columns of the chosen grid row, and the sender fields typed on the form.
    ''' </summary>
    Private Sub Set_Find_Replace_StuctArray(ByVal intRowIndex As Integer)
        Dim aNAMER As String = ""
        Dim aNAMER_S As String = ""
        Dim aTELEX As String = ""
        Dim aINN As String = ""
        Dim aKPP As String = ""
        Dim aPOST_ADRESS As String = ""
        Dim aSERVICE_OFFICE As String = ""
        Dim aINDEX As String = ""

        ReDim aStructReplWord(0)

        ' FormattedValue gives the text as the grid shows it, not the underlying cell value.
        aNAMER = GridDoc.Rows(intRowIndex).Cells("NAMER").FormattedValue.ToString.Trim
        aNAMER_S = GridDoc.Rows(intRowIndex).Cells("NAMER_S").FormattedValue.ToString.Trim
        aTELEX = GridDoc.Rows(intRowIndex).Cells("TELEX").FormattedValue.ToString.Trim
        aINN = GridDoc.Rows(intRowIndex).Cells("INN").FormattedValue.ToString.Trim
        aKPP = GridDoc.Rows(intRowIndex).Cells("KPP").FormattedValue.ToString.Trim
        aPOST_ADRESS = GridDoc.Rows(intRowIndex).Cells("POST_ADRESS").FormattedValue.ToString.Trim
        aSERVICE_OFFICE = GridDoc.Rows(intRowIndex).Cells("SERVICE_OFFICE").FormattedValue.ToString.Trim
        aINDEX = GridDoc.Rows(intRowIndex).Cells("INDEX").FormattedValue.ToString.Trim

        ReDim aStructReplWord(0)
        ' ReDim without Preserve drops earlier contents, so each call starts from fresh entries;
        ' the find strings are written in mixed case, unlike the upper-cased table list.
        ReDim aStructReplWord(18)

        aStructReplWord(0).FindString = "[полное наименование банка]"
        aStructReplWord(0).ReplString = gBankName.Trim()
        aStructReplWord(1).FindString = "[краткое наименование банка]"
        aStructReplWord(1).ReplString = gBankName_S.Trim()
        aStructReplWord(2).FindString = "[международное наименование банка]"
        aStructReplWord(2).ReplString = gBankName_F.Trim()
        aStructReplWord(3).FindString = "[обслуживающий офис банка]"
        aStructReplWord(3).ReplString = aSERVICE_OFFICE
        aStructReplWord(4).FindString = "[юридический адрес банка]"
        aStructReplWord(4).ReplString = gBankAdres.Trim()
        aStructReplWord(5).FindString = "[почтовый адрес банка]"
        aStructReplWord(5).ReplString = gBankPostAdres.Trim()

        aStructReplWord(6).FindString = "[полное наименование клиента]"
        aStructReplWord(6).ReplString = aNAMER
        aStructReplWord(7).FindString = "[краткое наименование клиента]"
        aStructReplWord(7).ReplString = aNAMER_S
        aStructReplWord(8).FindString = "[базовый идентификатор клиента]"
        aStructReplWord(8).ReplString = aTELEX
        aStructReplWord(9).FindString = "[ИНН клиента]"
        aStructReplWord(9).ReplString = aINN
        aStructReplWord(10).FindString = "[КПП клиента]"
        aStructReplWord(10).ReplString = aKPP
        aStructReplWord(11).FindString = "[почтовый адрес клиента]"
        aStructReplWord(11).ReplString = aPOST_ADRESS
        aStructReplWord(12).FindString = "[почтовый индекс клиента]"
        aStructReplWord(12).ReplString = aINDEX

        aStructReplWord(13).FindString = "[ответственное лицо, сформировавшее уведомление]"
        aStructReplWord(13).ReplString = TxtFIO.Text.Trim()
        aStructReplWord(14).FindString = "[должность ответственного лица, сформировавшего уведомление]"
        aStructReplWord(14).ReplString = TxtDOLGNOST.Text.Trim()
        aStructReplWord(15).FindString = "[дата формирования уведомления]"
        ' Taken exactly as typed in the text box, while the current date below is formatted from
        ' gBaseDate.
        aStructReplWord(15).ReplString = TxtDATE_MAKE.Text.Trim()
        aStructReplWord(16).FindString = "[текущая дата]"
        aStructReplWord(16).ReplString = gBaseDate.ToString("dd.MM.yyyy")

        aStructReplWord(17).FindString = "[контактный телефон]"
        aStructReplWord(17).ReplString = txtTELEFON.Text.Trim()

    End Sub
    ''' <summary>
    ''' Opens the Word template for editing. It also updates the global gPathTemplate from the
    ''' template folder box as a side effect.
    ''' </summary>
    Private Sub TunerTemplate()
        Dim strFileFullPath As String = ""

        gPathTemplate = TxtTemplatePath.Text.Trim
        ' Drops one trailing backslash so the joined path has a single separator.
        If gPathTemplate.Length > 0 AndAlso gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If
        ' The template file name is fixed; only the folder comes from the form.
        strFileFullPath = gPathTemplate & "\TEMPLATE_UVED_ALL_173_19_1_181I.DOC"
        Try
            ' A missing template stops here with a message, before any attempt to open it.
            If Not File.Exists(strFileFullPath) Then
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" & vbNewLine & _
                        strFileFullPath, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" & vbCrLf & _
                    strFileFullPath & vbCrLf & _
                    ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ShowByViewerFromReestr(strFileFullPath, Me.Handle, False)
    End Sub
    ''' <summary>
    ''' Replaces the template in the template folder with the backup copy kept in gAppBCCASPath,
    ''' asking first only when a template already exists there.
    ''' </summary>
    Private Sub RestoreTemplate()
        Dim strExsistedTemplateFileFullPath As String = ""
        Dim strBACTemplateTemplateFileFullPath As String = ""

        strBACTemplateTemplateFileFullPath = gAppBCCASPath & "\TEMPLATE_UVED_ALL_173_19_1_181I.BAC"

        Try
            ' Without a backup there is nothing to copy, so the existing template is left
            ' untouched.
            If Not File.Exists(strBACTemplateTemplateFileFullPath) Then
                Beep()
                MsgBox("Не найден файл с резерной копией шаблона уведомления:" & vbNewLine & _
                        strBACTemplateTemplateFileFullPath, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с резерной копией шаблона уведомления:" & vbCrLf & _
                    strBACTemplateTemplateFileFullPath & vbCrLf & _
                    ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        gPathTemplate = TxtTemplatePath.Text.Trim
        If gPathTemplate.Length > 0 AndAlso gPathTemplate.Substring(gPathTemplate.Length - 1, 1) = "\" Then
            gPathTemplate = gPathTemplate.Substring(0, gPathTemplate.Length - 1)
        End If
        strExsistedTemplateFileFullPath = gPathTemplate & "\TEMPLATE_UVED_ALL_173_19_1_181I.DOC"
        Try
            ' Cancel stops before anything is deleted. If the template is absent, the copy goes
            ' ahead without asking, and an error during this check is ignored.
            If File.Exists(strExsistedTemplateFileFullPath) Then
                Beep()
                If MsgBox("Существующий шаблон уведомления:" & vbNewLine & _
                            strExsistedTemplateFileFullPath & vbNewLine & _
                            "будет заменён резерной копией шаблона уведомления:" & vbNewLine & _
                            strBACTemplateTemplateFileFullPath & vbNewLine & vbNewLine & _
                            "Выполнить замену ?", MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, "Запрос на подтверждение выполнения операции") <> MsgBoxResult.Ok Then
                    Exit Sub
                End If

            End If
        Catch ex As Exception

        End Try

        Try
            ' The delete comes before the copy, and its errors are ignored, so a missing file does
            ' not block the copy.
            Kill(strExsistedTemplateFileFullPath)
        Catch ex As Exception

        End Try

        Try
            ' A failed copy is reported and skips the success message.
            FileCopy(strBACTemplateTemplateFileFullPath, strExsistedTemplateFileFullPath)
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при копировании файла шаблона " & vbCrLf & _
                    strBACTemplateTemplateFileFullPath & vbCrLf & _
                    "в файл " & vbCrLf & _
                    strExsistedTemplateFileFullPath & vbCrLf & _
                    ex.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        MsgBox("Шаблон уведомления восстановлен из резервной копии.", MsgBoxStyle.Information, Me.Text)
    End Sub
#Region "Events handlers"
    ''' <summary>
    ''' Pre-selects the current output folder in the dialog when it exists, then stores the chosen
    ''' folder back in TxtFilePath.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click
        Dim strCurrDirectory As String = TxtFilePath.Text.Trim
        If strCurrDirectory.Length > 0 Then
            If strCurrDirectory.Substring(strCurrDirectory.Length - 1, 1) = "\" Then
                strCurrDirectory = strCurrDirectory.Substring(0, strCurrDirectory.Length - 1)
            End If
            Try
                ' Dir returns the folder name or an empty string; the length converts to True when
                ' nonzero. Dir errors are ignored, so the dialog simply opens at its default
                ' folder.
                If Dir(strCurrDirectory, FileAttribute.Directory).Trim.Length Then
                    FolderBrowserDialog1.SelectedPath = strCurrDirectory
                End If
            Catch ex As Exception

            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then : TxtFilePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    ''' <summary>
    ''' Locks both groups during the refresh. Preview and Make are turned off and this handler does
    ''' not turn them back on.
    ''' </summary>
    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click 'Обновление исходной информации в таблице
        GbTuner.Enabled = False
        GbUslOtbora.Enabled = False
        btnPreview.Enabled = False
        btnMake.Enabled = False
        ' Count and name labels are cleared even when the filter check fails and the grid is not
        ' refilled.
        GridDocCount = 0 : LbCount.Text = ""
        LbNAMER.Text = ""

        If CheckUslOtbora() Then
            ' A click on btnSelect, or the call from btnClear, passes False to FillGrid; any other
            ' sender passes True.
            If sender Is btnSelect Then
                FillGrid(False)
            Else
                FillGrid(True)
            End If
        End If

        GbTuner.Enabled = True
        GbUslOtbora.Enabled = True
    End Sub
    ''' <summary>
    ''' Resets the filters to their defaults (first resident, all statuses, all four flags, 999
    ''' days), then refreshes the grid.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        If cmbResidents.Items.Count > 0 Then : cmbResidents.SelectedIndex = 0 : End If
        CmbStatusUved.SelectedIndex = 0
        chk173_1_1.Checked = True
        chk173_1_2.Checked = True
        chk173_1_3_OSN.Checked = True
        chk173_1_3_PROC.Checked = True
        mskDAYS_BEFORE_D_OZHID.Text = "999"

        ' Passes btnSelect as the sender so the refresh takes the FillGrid(False) path.
        btnSelect_Click(btnSelect, EventArgs.Empty)

    End Sub
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Preview()
    End Sub
    Private Sub btnTunerTemplate_Click(sender As Object, e As EventArgs) Handles btnTunerTemplate.Click
        TunerTemplate()
    End Sub
    ''' <summary>
    ''' Same folder pre-selection as the output-folder button, applied to the template folder box.
    ''' </summary>
    Private Sub BtnFolderTemplateBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderTemplateBrowser.Click
        Dim strCurrDirectory As String = TxtTemplatePath.Text.Trim
        If strCurrDirectory.Length > 0 Then
            If strCurrDirectory.Substring(strCurrDirectory.Length - 1, 1) = "\" Then
                strCurrDirectory = strCurrDirectory.Substring(0, strCurrDirectory.Length - 1)
            End If
            Try
                If Dir(strCurrDirectory, FileAttribute.Directory).Trim.Length Then
                    FolderBrowserDialog1.SelectedPath = strCurrDirectory
                End If
            Catch ex As Exception

            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then : TxtTemplatePath.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub
    Private Sub btnRestoreTemplate_Click(sender As Object, e As EventArgs) Handles btnRestoreTemplate.Click
        RestoreTemplate()
    End Sub
    Private Sub btnTunerFileName_Click(sender As Object, e As EventArgs) Handles btnTunerFileName.Click
        Dim frmTuner As New FrmTunerUVED_ALL_173_19_1
        ' The flag is read through the class name rather than through frmTuner, and it is reset
        ' before the dialog opens so that an old True value cannot trigger a reload.
        FrmTunerUVED_ALL_173_19_1.saveFlag_Update_OK = False
        frmTuner.ShowDialog()
        frmTuner.Dispose()
        ' Reloads the file-name settings only when the tuner dialog set the flag.
        If FrmTunerUVED_ALL_173_19_1.saveFlag_Update_OK Then
            ReadTunerFileName()
        End If
    End Sub
#End Region


End Class
