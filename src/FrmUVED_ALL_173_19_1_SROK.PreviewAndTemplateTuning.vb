' Builds a preview notification for the resident selected in GridDoc. A fixed Word template is
' copied into a temporary "_Preview" folder, its bracketed placeholders are filled, and a table of
' rows returned by a stored procedure is appended before the copy opens in a viewer. Preview runs
' the steps in a fixed order: Set_Find_Replace_StuctArray fills aStructReplWord,
' ReplaceInWordDocStruct applies it to the copy, Set_173_19_1_SROK_Table fills the table through
' Word automation, and the viewer opens only after both report success. State is shared through
' Common.gPathTemplate, Common.gPathTemp, strDirPreview, aStructReplWord and DT_173_19_1_SROK, and
' TunerTemplate opens the unfilled template itself.
Imports VI = Microsoft.VisualBasic.Information
Imports System.IO
Imports System.Math
Imports System.DBNull
Imports System.Text
Partial Public Class FrmUVED_ALL_173_19_1_SROK
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works on a throwaway copy per grid row, never on the template, so the template stays
    ''' unchanged and each preview starts from clean placeholders.
    ''' </summary>
    Private Sub Preview()
        ' A negative CurrentRowIndex means no row is current, and then the method does nothing.
        If Me.GridDoc.CurrentRowIndex >= 0 Then
            ' отображение с помощью Viewer
            Dim strFileName_Template As String = ""
            Dim strFileName_Temp As String = ""

            If Me.TxtTemplatePath.Text.Trim.Length = 0 Then
                Beep()
                MsgBox("Не указан каталог с шаблонами уведомлений.", MsgBoxStyle.Exclamation, Me.Text)
                Me.BtnFolderTemplateBrowser.Focus()
                Exit Sub
            Else
                ' Writes the chosen folder into the shared Common.gPathTemplate so other code sees
                ' it. One trailing backslash is then dropped, so "C:\Tpl\" becomes "C:\Tpl" and
                ' the template path below becomes
                ' "C:\Tpl\TEMPLATE_UVED_ALL_173_19_1_SROK_181I.DOC".
                Common.gPathTemplate = Me.TxtTemplatePath.Text
                If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then
                    Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
                End If
            End If
            strFileName_Template = Common.gPathTemplate + "\" + "TEMPLATE_UVED_ALL_173_19_1_SROK_181I.DOC"


            Try
                ' Checking before copying gives a clear message naming the missing path instead of
                ' a FileCopy exception.
                If System.IO.File.Exists(strFileName_Template) = False Then
                    Beep()
                    MsgBox("Не найден файл с шаблоном уведомления:" + vbCrLf + strFileName_Template, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                    Exit Sub
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Ошибка при поиске файла с шаблоном уведомления:" + vbCrLf + strFileName_Template + vbCrLf + ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End Try

            'Общий код работы с преподготовкой шаблона уведомления
            If Common.gPathTemp.Trim.Length = 0 Then
                Beep()
                MsgBox("Не найден каталог для временных файлов.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            Else
                ' Strips a trailing backslash from the shared Common.gPathTemp in place, so every
                ' later path built with "\" has exactly one separator.
                If Common.gPathTemp.Substring(Common.gPathTemp.Length - 1, 1) = "\" Then
                    Common.gPathTemp = Common.gPathTemp.Substring(0, Common.gPathTemp.Length - 1)
                End If
            End If

            ' A failure to create the "_Preview" subfolder is ignored on purpose. The check after
            ' it decides where the copy goes.
            Try
                If IO.Directory.Exists(Common.gPathTemp + "\" + "_Preview") = False Then
                    IO.Directory.CreateDirectory(Common.gPathTemp + "\" + "_Preview")
                End If
            Catch ex As Exception
            End Try
            ' strDirPreview is set only when the subfolder exists. Otherwise it keeps whatever it
            ' held before.
            If IO.Directory.Exists(Common.gPathTemp + "\" + "_Preview") = True Then
                strDirPreview = Common.gPathTemp + "\" + "_Preview"
            End If

            ' When strDirPreview is blank, the copy is written straight into Common.gPathTemp.
            Dim strDirTemp As String = CStr(IIf(strDirPreview.Trim.Length > 0, strDirPreview, Common.gPathTemp))

            ' The copy's name comes from MakeFileNameUVED for the current row, so each resident
            ' gets its own preview file in the folder.
            strFileName_Temp = Me.MakeFileNameUVED(Me.GridDoc.CurrentRowIndex)
            strFileName_Temp = strDirTemp + "\" + strFileName_Temp

            ' 19.11.2018 - всегда переписываем
            ' 11.02.2020 Перед копированием файла в темповую директорию - удаляем его одноименный из темповой директории
            Try
                ' Deletes an earlier copy with the same name so the template is always copied
                ' fresh. The error is swallowed because the file may simply not exist.
                Kill(strFileName_Temp)
            Catch ex As Exception
            End Try
            Try
                FileCopy(strFileName_Template, strFileName_Temp)
            Catch ex As Exception
                Beep()
                ' If the copy is still there after the failed FileCopy, the Kill above could not
                ' remove it either. That usually means the viewer still holds it open, hence the
                ' softer message without the exception text.
                If System.IO.File.Exists(strFileName_Temp) = True Then
                    MsgBox("Внимание! Возможно уведомление уже открыто на просмотр." + vbCrLf + vbCrLf _
                           + "Ошибка при копировании файла шаблона " + vbCrLf + strFileName_Template + vbCrLf + "в каталог для временных файлов в файл " + vbCrLf + strFileName_Temp, _
                           MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Else
                    MsgBox("Ошибка при копировании файла шаблона " + vbCrLf + strFileName_Template + vbCrLf + "в каталог для временных файлов в файл " + vbCrLf + strFileName_Temp + vbCrLf + ex.ToString(), _
                           MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                End If
                Exit Sub
            End Try

            ' Has to run before ReplaceInWordDocStruct, because it rebuilds aStructReplWord for
            ' this row and discards the pairs from any earlier row.
            Set_Find_Replace_StuctArray(Me.GridDoc.CurrentRowIndex)

            ' The text replacement must return 0 before the table is built, and the table must
            ' succeed before the viewer opens. A failed step leaves the copy on disk but shows
            ' nothing.
            If ReplaceInWordDocStruct(strFileName_Temp, Me.aStructReplWord, True) = 0 Then
                If Set_173_19_1_SROK_Table(strFileName_Temp, Me.GridDoc.CurrentRowIndex) Then
                    ShowByViewerFromReestr(strFileName_Temp, Me.Handle, False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Queries the stored procedure for the row's resident into DT_173_19_1_SROK and opens the file
    ''' in Word. The last row of the document's first table serves as a pattern: each cell holds a
    ''' bracketed header that picks which value goes into that column. One new row is added per
    ''' result row, and the pattern row is removed at the end. Returns True on success; on any
    ''' exception it shows the error and returns False. The document is saved and Word quit on every
    ''' path.
    ''' </summary>
    Private Function Set_173_19_1_SROK_Table(ByVal strFileName As String, ByVal RowIndex As Integer) As Boolean
        Dim app As Object = Nothing
        Dim doc As Object = Nothing

        Try
            ' Only the resident identifier goes in as a real SQL parameter (@pRESIDENT_ID). All
            ' other arguments are concatenated into the EXECUTE text as literals or NULL.
            Dim RESIDENT_ID As String = Me.GridDoc.Rows(RowIndex).Cells.Item("RESIDENT_ID").FormattedValue.ToString.Trim
            Dim strSTATUS_UVED As String = "NULL"
            Dim strDAYS_BEFORE_D_OZHID As String = "0"

            Dim strDAYS_BEFORE_S As Integer = 0
            Dim strDAYS_BEFORE_PO As Integer = 0

            Dim sFLAG_173_1_1 As String = "NULL"
            Dim sFLAG_173_1_2 As String = "NULL"
            Dim sFLAG_173_1_3_OSN As String = "NULL"
            Dim sFLAG_173_1_3_PROC As String = "NULL"

            Dim PS_ID As String = "NULL"

            ' Maps the status combo to 0, 1 or 2. Index 1 gives "1", index 2 gives "2", and index
            ' 0, -1 or any other index gives "0".
            strSTATUS_UVED = "0"
            Select Case Me.CmbStatusUved.SelectedIndex
                Case 1
                    strSTATUS_UVED = "1"
                Case 2
                    strSTATUS_UVED = "2"
            End Select

            ' Convert.ToInt16 throws on non-numeric text or values above 32767. The outer Catch
            ' turns that into an error message and a False result.
            If Me.mskDays_S.Text.Trim.Length > 0 Then
                strDAYS_BEFORE_S = System.Convert.ToInt16(Me.mskDays_S.Text.Trim)
            End If
            If Me.mskDays_PO.Text.Trim.Length > 0 Then
                strDAYS_BEFORE_PO = System.Convert.ToInt16(Me.mskDays_PO.Text.Trim)
            End If


            ' An unchecked box sends NULL, not 0, so the procedure receives either 1 or NULL for
            ' each flag.
            If Me.chk173_1_1.Checked = True Then sFLAG_173_1_1 = "1"
            If Me.chk173_1_2.Checked = True Then sFLAG_173_1_2 = "1"
            If Me.chk173_1_3_OSN.Checked = True Then sFLAG_173_1_3_OSN = "1"
            If Me.chk173_1_3_PROC.Checked = True Then sFLAG_173_1_3_PROC = "1"


            Dim strCommandText As String = ""
            strCommandText = "EXECUTE [dbo].[PS_SELECT_UVED_ALL_173_19_1_SROK_FOR_RESIDENT]" _
                            + "  @BANK_ID          = " + Common.gBANK_ID.ToString + ", " _
                            + " @RESIDENT_ID      = @pRESIDENT_ID" + ", " _
                            + " @PS_ID            = " + PS_ID + ", " _
                            + " @DAYS_BEFORE_D_OZHID  = " + strDAYS_BEFORE_D_OZHID + ", " _
                            + " @DAYS_BEFORE_S          = " & IIf(strDAYS_BEFORE_S <= 0, "NULL", strDAYS_BEFORE_S) & "," _
                            & " @DAYS_BEFORE_PO         = " & IIf(strDAYS_BEFORE_PO <= 0, "NULL", strDAYS_BEFORE_PO) & "," _
                            & " @STATUS_UVED      = " & strSTATUS_UVED & ", " _
                            & " @FLAG_173_1_1     = " & sFLAG_173_1_1 & ", " _
                            & " @FLAG_173_1_2     = " & sFLAG_173_1_2 & ", " _
                            & " @FLAG_173_1_3_OSN = " & sFLAG_173_1_3_OSN & ", " _
                            & " @FLAG_173_1_3_PROC = " & sFLAG_173_1_3_PROC

            Dim da As New SqlClient.SqlDataAdapter(strCommandText, Common.gConString)
            da.SelectCommand.Parameters.AddWithValue("@pRESIDENT_ID", RESIDENT_ID)
            ' Common.gCommandTimeout is converted with CInt, so it must hold a number that fits in
            ' an Integer.
            da.SelectCommand.CommandTimeout = CInt(Common.gCommandTimeout)
            DT_173_19_1_SROK = New DataTable

            ' The adapter opens and closes its own connection from Common.gConString. A new
            ' DataTable is made on every call, so rows from a previous preview never mix in.
            da.Fill(DT_173_19_1_SROK)


            ' The order of these headers must match the order in which values are added to
            ' aCellValue below. Header index 0 is N_PS, index 1 the PUNKT text, index 2 D_OZHID,
            ' and so on through index 9 SUM_VIOLATION_A. Headers are compared uppercased, so the
            ' template text must match apart from letter case, including the double space in the
            ' sixth header.
            Dim aHeaders As New ArrayList

            aHeaders.Add("[номер УК]".ToUpper)

            aHeaders.Add("[173-ФЗ]".ToUpper)
            aHeaders.Add("[ожидаемый срок]".ToUpper)
            aHeaders.Add("[код валюты контракта]".ToUpper)
            aHeaders.Add("[ожидаемая сумма]".ToUpper)
            aHeaders.Add("[зачислено в счёт ожидаемой суммы поступлений/получено в счёт  погашения авансового платежа]".ToUpper)
            aHeaders.Add("[возврат излишне полученных сумм]".ToUpper)
            aHeaders.Add("[сумма обязательств по контракту, исполненных иным способом]".ToUpper)
            aHeaders.Add("[сумма недопоступления]".ToUpper)
            aHeaders.Add("[сумма нарушения]".ToUpper)


            ' Word is driven late-bound through CreateObject, so member names are resolved only at
            ' run time.
            app = CreateObject("Word.Application")

            Try
                ' The third argument is ReadOnly = False, which lets the document be saved when it
                ' is closed in Finally.
                doc = app.Documents.Open(strFileName.Trim, , False)
            Catch ex As Exception
                MsgError("Ошибка открытия файла: " + strFileName.Trim + vbCrLf + vbCrLf + ex.ToString, "Сообщение об ошибке")
                ' Returning here still runs Finally, which quits Word. doc is still Nothing at
                ' this point, so no close is attempted.
                Return False
            End Try

            With doc


                Dim aTable As Object
                Dim aRowCount As Integer
                Dim intRowNomer As Integer



                ' Word collections are 1-based, so Tables(1) is the first table. aRowCount is the
                ' index of its last row, the pattern row, and it stays fixed while rows are added
                ' below it.
                aTable = .Tables(1)
                aRowCount = aTable.Rows.Count
                Dim kk As Integer

                Dim gColumnIndex As Integer
                Dim gColumnText As String
                Dim punkt As String

                intRowNomer = 0
                Dim fDATE_SHOW As Date = Now
                Dim fSUMM As Decimal
                For kk = 0 To Me.DT_173_19_1_SROK.Rows.Count - 1

                    Dim aCellValue As New ArrayList


                    aCellValue.Add(Me.DT_173_19_1_SROK.Rows(kk).Item("N_PS"))
                    punkt = Me.DT_173_19_1_SROK.Rows(kk).Item("PUNKT").ToString.Trim
                    ' PUNKT codes 1, 2, 3, 4 and 24 become legal references. Any other code leaves
                    ' that cell empty.
                    Select Case punkt
                        Case "1"
                            aCellValue.Add("173-ФЗ статья 19 часть 1 пункт 1")
                        Case "2"
                            aCellValue.Add("173-ФЗ статья 19 часть 1 пункт 2")
                        Case "3"
                            aCellValue.Add("173-ФЗ статья 19 часть 1 пункт 3 (основной долг)")
                        Case "4"
                            aCellValue.Add("173-ФЗ статья 19 часть 1 пункт 3 (процентные платежи)")
                        Case "24"
                            aCellValue.Add("173-ФЗ статья 24 часть 4")
                        Case Else
                            aCellValue.Add("")
                    End Select

                    ' Null values become empty cells. Dates are written as two-digit day,
                    ' two-digit month and four-digit year, separated by dots.
                    If IsDBNull(Me.DT_173_19_1_SROK.Rows(kk).Item("D_OZHID")) = False Then
                        fDATE_SHOW = Me.DT_173_19_1_SROK.Rows(kk).Item("D_OZHID")
                        aCellValue.Add(fDATE_SHOW.ToString("dd.MM.yyyy"))
                    Else
                        aCellValue.Add("")
                    End If
                    aCellValue.Add(Me.DT_173_19_1_SROK.Rows(kk).Item("KOD_VAL"))

                    If IsDBNull(Me.DT_173_19_1_SROK.Rows(kk).Item("SUM_OZHID")) = False Then
                        fSUMM = Me.DT_173_19_1_SROK.Rows(kk).Item("SUM_OZHID")
                        ' "N2" uses the current culture's separators with two decimals. For
                        ' example, 1234567.5 is shown as "1,234,567.50" under en-US.
                        aCellValue.Add(fSUMM.ToString("N2"))
                    Else
                        aCellValue.Add("")
                    End If

                    If IsDBNull(Me.DT_173_19_1_SROK.Rows(kk).Item("SUM_IN")) = False Then
                        fSUMM = Me.DT_173_19_1_SROK.Rows(kk).Item("SUM_IN")
                        aCellValue.Add(fSUMM.ToString("N2"))
                    Else
                        aCellValue.Add("")
                    End If

                    If IsDBNull(Me.DT_173_19_1_SROK.Rows(kk).Item("SUM_VOZV")) = False Then
                        fSUMM = Me.DT_173_19_1_SROK.Rows(kk).Item("SUM_VOZV")
                        aCellValue.Add(fSUMM.ToString("N2"))
                    Else
                        aCellValue.Add("")
                    End If

                    If IsDBNull(Me.DT_173_19_1_SROK.Rows(kk).Item("SUM_ISPOLNEN")) = False Then
                        fSUMM = Me.DT_173_19_1_SROK.Rows(kk).Item("SUM_ISPOLNEN")
                        aCellValue.Add(fSUMM.ToString("N2"))
                    Else
                        aCellValue.Add("")
                    End If

                    If IsDBNull(Me.DT_173_19_1_SROK.Rows(kk).Item("SUM_VIOLATION")) = False Then
                        fSUMM = Me.DT_173_19_1_SROK.Rows(kk).Item("SUM_VIOLATION")
                        aCellValue.Add(fSUMM.ToString("N2"))
                    Else
                        aCellValue.Add("")
                    End If

                    If IsDBNull(Me.DT_173_19_1_SROK.Rows(kk).Item("SUM_VIOLATION_A")) = False Then
                        fSUMM = Me.DT_173_19_1_SROK.Rows(kk).Item("SUM_VIOLATION_A")
                        aCellValue.Add(fSUMM.ToString("N2"))
                    Else
                        aCellValue.Add("")
                    End If


                    ' Rows.Add appends after the pattern row. Because intRowNomer is raised before
                    ' the cells are written, the first result lands at row aRowCount + 1, the
                    ' second at aRowCount + 2, and so on.
                    aTable.Rows.Add()
                    intRowNomer += 1

                    For gColumnIndex = 0 To aTable.Columns.Count - 1
                        ' Each header is read again from the pattern row for every result row.
                        ' Word's cell text carries an end-of-cell marker, so the code cuts out the
                        ' bracketed token instead of comparing the whole text.
                        gColumnText = aTable.Cell(aRowCount, gColumnIndex + 1).Range.Text.Trim

                        Dim position1 As Integer = gColumnText.IndexOf("[")
                        Dim position2 As Integer = gColumnText.IndexOf("]")
                        ' A column with no bracketed header, or with a header not in aHeaders, is
                        ' left empty in the new rows.
                        If position1 >= 0 And position2 >= 0 Then
                            gColumnText = gColumnText.Substring(position1, position2 - position1 + 1)
                            Dim indexIn_aHEaders As Integer = aHeaders.IndexOf(gColumnText.ToUpper)
                            If indexIn_aHEaders > -1 Then
                                aTable.Cell(CInt(aRowCount + intRowNomer), gColumnIndex + 1).Range.Text = aCellValue(indexIn_aHEaders).ToString.Trim
                            End If
                        End If


                    Next
                Next

                ' The pattern row is removed only after all rows are added, because its index
                ' serves as the anchor for every row number. With an empty result, only this
                ' deletion happens.
                aTable.Rows(aRowCount).Delete()

            End With
            Return True
        Catch ex As Exception
            MsgError("Ошибка формирования таблицы в файле уведомления." + vbCrLf + vbCrLf + ex.ToString, "Сообщение об ошибке")
            Return False
        Finally
            ' Close(True) saves changes on every path, including after an error, and Quit(True)
            ' ends the Word instance created above.
            If doc IsNot Nothing Then doc.Close(True)
            If app IsNot Nothing Then app.Quit(True)

            doc = Nothing
            app = Nothing
        End Try

    End Function
    ''' <summary>
    ''' Fills aStructReplWord with placeholder/value pairs for the given grid row. Values come from
    ''' bank-wide settings in Common, from the row's displayed cell values, and from the operator
    ''' fields on the form.
    ''' </summary>
    Private Sub Set_Find_Replace_StuctArray(ByVal intRowIndex As Integer)
        Dim FULL_NAME As String = ""
        Dim SHORT_NAME As String = ""
        Dim BASE_ID As String = ""
        Dim INN As String = ""
        Dim KPP As String = ""
        Dim POST_ADRESS As String = ""
        Dim SERVICE_OFFICE As String = ""

        ' ReDim without Preserve drops earlier pairs, so no value from a previously previewed row
        ' can leak into this one.
        ReDim Me.aStructReplWord(0)

        ' FormattedValue takes the text as shown in the grid, not the raw data value.
        FULL_NAME = Me.GridDoc.Rows(intRowIndex).Cells.Item("NAMER").FormattedValue.ToString.Trim
        SHORT_NAME = Me.GridDoc.Rows(intRowIndex).Cells.Item("NAMER_S").FormattedValue.ToString.Trim
        ' The client's base identifier is taken from the TELEX column.
        BASE_ID = Me.GridDoc.Rows(intRowIndex).Cells.Item("TELEX").FormattedValue.ToString.Trim
        INN = Me.GridDoc.Rows(intRowIndex).Cells.Item("INN").FormattedValue.ToString.Trim
        KPP = Me.GridDoc.Rows(intRowIndex).Cells.Item("KPP").FormattedValue.ToString.Trim
        POST_ADRESS = Me.GridDoc.Rows(intRowIndex).Cells.Item("POST_ADRESS").FormattedValue.ToString.Trim
        SERVICE_OFFICE = Me.GridDoc.Rows(intRowIndex).Cells.Item("SERVICE_OFFICE").FormattedValue.ToString.Trim

        ReDim Me.aStructReplWord(0)

        ' Sizes the array for the pairs assigned below. ReplaceInWordDocStruct receives the whole
        ' array.
        ReDim Me.aStructReplWord(17)

        Me.aStructReplWord(0).FindString = "[полное наименование банка]"
        Me.aStructReplWord(0).ReplString = Common.gBankName.Trim

        Me.aStructReplWord(1).FindString = "[краткое наименование банка]"
        Me.aStructReplWord(1).ReplString = Common.gBankName_S.Trim

        Me.aStructReplWord(2).FindString = "[международное наименование банка]"
        Me.aStructReplWord(2).ReplString = Common.gBankName_F.Trim

        Me.aStructReplWord(3).FindString = "[обслуживающий офис банка]"
        Me.aStructReplWord(3).ReplString = SERVICE_OFFICE

        Me.aStructReplWord(4).FindString = "[юридический адрес банка]"
        Me.aStructReplWord(4).ReplString = Common.gBankAdres.Trim

        Me.aStructReplWord(5).FindString = "[почтовый адрес банка]"
        Me.aStructReplWord(5).ReplString = Common.gBankPostAdres.Trim

        Me.aStructReplWord(6).FindString = "[полное наименование клиента]"
        Me.aStructReplWord(6).ReplString = FULL_NAME

        Me.aStructReplWord(7).FindString = "[краткое наименование клиента]"
        Me.aStructReplWord(7).ReplString = SHORT_NAME

        Me.aStructReplWord(8).FindString = "[базовый идентификатор клиента]"
        Me.aStructReplWord(8).ReplString = BASE_ID

        Me.aStructReplWord(9).FindString = "[ИНН клиента]"
        Me.aStructReplWord(9).ReplString = INN

        Me.aStructReplWord(10).FindString = "[КПП клиента]"
        Me.aStructReplWord(10).ReplString = KPP

        Me.aStructReplWord(11).FindString = "[почтовый адрес клиента]"
        Me.aStructReplWord(11).ReplString = POST_ADRESS

        Me.aStructReplWord(12).FindString = "[ответственное лицо, сформировавшее уведомление]"
        Me.aStructReplWord(12).ReplString = Me.TxtFIO.Text.Trim

        Me.aStructReplWord(13).FindString = "[должность ответственного лица, сформировавшего уведомление]"
        Me.aStructReplWord(13).ReplString = Me.TxtDOLGNOST.Text.Trim

        Me.aStructReplWord(14).FindString = "[дата формирования уведомления]"
        Me.aStructReplWord(14).ReplString = Me.TxtDATE_MAKE.Text.Trim

        'текущая дата
        Me.aStructReplWord(15).FindString = "[текущая дата]"
        ' The "current date" comes from Common.gBaseDate, not from the system clock.
        Me.aStructReplWord(15).ReplString = Common.gBaseDate.ToString("dd.MM.yyyy")

        Me.aStructReplWord(16).FindString = "[контактный телефон]"
        Me.aStructReplWord(16).ReplString = Me.txtTELEFON.Text.Trim

    End Sub
    ''' <summary>
    ''' Opens the template file itself, not a copy, in the viewer, so the operator sees the raw
    ''' placeholders. No substitution or table building is done here.
    ''' </summary>
    Private Sub TunerTemplate()
        Dim strFileName_Template As String = ""

        ' Unlike Preview, this trims the path before storing it in Common.gPathTemplate and does
        ' not check for an empty folder field first.
        Common.gPathTemplate = Me.TxtTemplatePath.Text.Trim
        If Common.gPathTemplate.Substring(Common.gPathTemplate.Length - 1, 1) = "\" Then
            Common.gPathTemplate = Common.gPathTemplate.Substring(0, Common.gPathTemplate.Length - 1)
        End If

        strFileName_Template = Common.gPathTemplate + "\" + "TEMPLATE_UVED_ALL_173_19_1_SROK_181I.DOC"


        Try
            If System.IO.File.Exists(strFileName_Template) = False Then
                Beep()
                MsgBox("Не найден файл с шаблоном уведомления:" + vbCrLf + strFileName_Template, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                Exit Sub
            End If
        Catch ex As Exception
            Beep()
            MsgBox("Ошибка при поиске файла с шаблоном уведомления:" + vbCrLf + strFileName_Template + vbCrLf + ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End Try

        ShowByViewerFromReestr(strFileName_Template, Me.Handle, False)
    End Sub

End Class
