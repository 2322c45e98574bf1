' Handles the buttons and grid events of the sent-operations tab of Frm321P: moving a sent
' operation back to the not-sent list, exporting a filtered selection to an Excel file, editing a
' sent record in Frm321P_ADD and building the DBF register file. Each database action runs a
' stored procedure through a SqlDataAdapter on the shared Common.gConString connection, and the
' handler closes that connection in Finally. Where a status is returned, it is read from the RC
' column of the first returned row. After a change, FillGridSend and, where needed,
' FillGridNotSend reload the grids, and ChangeOperInForm puts the cursor back on the affected row
' by its ZAPROS_KFM_ALL_ID. The Paint handler enables btnPerenos only for rows whose DBFFILENAME
' passes its check.
#Region " Imports "
Imports System.Data.SqlClient
Imports System.IO
Imports BCCAS
#End Region

Partial Public Class Frm321P
    Inherits System.Windows.Forms.Form

#Region " Объявление переменных "

#End Region

#Region " Кнопки "
    ''' <summary>
    ''' Moves the current sent operation back to the not-sent list after the user confirms. The
    ''' confirmation text names the DBF file taken from the row's DBFFILENAME column, and nothing
    ''' happens when the grid has no current row.
    ''' </summary>
    Private Sub btnPerenos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPerenos.Click
        Dim oDs As New DataSet

        ' Проверка на наличие активной строки в гриде
        If Me.GridSend.CurrentRowIndex >= 0 Then

            Me.GridSend.Select(Me.GridSend.CurrentRowIndex) ' делаем строку активной

            ' Проверяем хотим ли мы произвести перенос операций ?
            If MsgBox("Вы действительно хотите перенести выгруженную операцию в список операций для выгрузки в файл ?" & ChrW(13) & ChrW(10) _
                      & "Дополнительно будут перенесены все операции, выгруженные в файл: " _
                      & Me.GridSend(Me.GridSend.CurrentRowIndex, TSGrids.GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, "DBFFILENAME")).ToString _
                      , MsgBoxStyle.Question Or MsgBoxStyle.OKCancel Or MsgBoxStyle.DefaultButton2, Me.Text) <> vbOK Then Exit Sub

            Try

                ' сначала переносим кнопкой перенос

                Dim NN As Integer
                Dim ZAPROS_KFM_ID As String
                Dim ZAPROS_KFM_ALL_ID As String
                Dim mySelectQuery As String

                ' Both ids come from the current row. ZAPROS_KFM_ID is what the procedure
                ' receives, and ZAPROS_KFM_ALL_ID is kept to find the operation again in the
                ' not-sent grid once that grid has been reloaded.
                ZAPROS_KFM_ID = CStr(Me.GridSend(Me.GridSend.CurrentRowIndex, TSGrids.GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, "ZAPROS_KFM_ID")))
                ZAPROS_KFM_ALL_ID = CStr(Me.GridSend(Me.GridSend.CurrentRowIndex, TSGrids.GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, "ZAPROS_KFM_ALL_ID")))

                ' Only ZAPROS_KFM_ID goes in as a command parameter, and the bank id is written
                ' into the text. @RC = 0 is just the input value; the outcome is read back from
                ' the RC column of the first returned row.
                mySelectQuery = "EXECUTE ZAPROS_KFM_PERENOS " & " @BANK_ID" & vbTab & "          = " & Common.gBANK_ID.ToString _
                        & ",  @ZAPROS_KFM_ID     = @ZAPROS_KFM_ID_VALUE" _
                        & ",  @RC                = 0"

                Dim myCommand As New SqlDataAdapter(mySelectQuery, Common.gConString)
                myCommand.SelectCommand.Parameters.AddWithValue("@ZAPROS_KFM_ID_VALUE", ZAPROS_KFM_ID)
                myCommand.SelectCommand.CommandTimeout = Common.gCommandTimeout
                myCommand.Fill(oDs)
                ' An RC of 10 reloads the sent grid so it shows the database state, then reports
                ' the failure. Exit Sub still passes through Finally, so the connection is closed.
                ' Any other RC value continues down the success path.
                NN = oDs.Tables(0).Rows.Item(0)("RC")
                If NN = 10 Then
                    Me.FillGridSend()
                    Common.MsgError("Ошибка при переносе операции.", Me.Text)
                    Exit Sub
                End If

                'Обновляем "НЕ выгруженные операции"
                Me.FillGridSend()
                ' Both grids are reloaded before the tab switch and cursor move, because
                ' ChangeOperInForm then searches the refreshed not-sent rows for
                ' ZAPROS_KFM_ALL_ID, with CountNotSend passed alongside.
                Me.FillGridNotSend()

                'Меняем вкладку
                Me.TabOperations.SelectedTab = Me.TabNotSend

                'Устанавливаем курсор на последнюю добавленную операцию
                Me.ChangeOperInForm(GridNotSend, ZAPROS_KFM_ALL_ID, TSGrids.GetColNumberByName(Frm321P.FTS_NOTSEND, Frm321P.FTS_NOTSENDColumnsCount, "ZAPROS_KFM_ALL_ID"), Frm321P.CountNotSend)
                ' TxtNUM_Z is refilled from GetNextFreeNUM_Z after every successful transfer, as
                ' btnMakeRepDBF_Click does after a build.
                Me.TxtNUM_Z.Text = Me.GetNextFreeNUM_Z().ToString

                MsgBox("Перенос выгруженной операцию в список операций для выгрузки в файл произведен успешно.", _
                                MsgBoxStyle.Information, Me.Text)

            Catch ex As Exception
                Common.MsgError("Ошибка при переносе операции." & ControlChars.NewLine & ex.ToString, Me.Text)
            Finally
                Common.gConString.Close()
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Exports the rows returned by ZAPROS_KFM_EXPORT_EXCEL for the current filter to an Excel file
    ''' named from TxtFilePath and TxtFileName. It stops at once, with a beep and a message, when
    ''' ExcelAvailable is False.
    ''' </summary>
    Private Sub btnToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnToExcel.Click
        ' Проверка на наличие Excel'я в системе
        If ExcelAvailable = False Then
            Beep()
            MsgBox("На Вашем компьютере не установлен Microsoft Excel.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If

        Dim oDS As New DataSet 'Таблица документа
        Dim mySelectQuery As String 'Запрос к БД
        Dim strRESIDENT_ID As String = ""
        Dim strDATE_BEG As String = ""
        Dim strDATE_END As String = ""
        Dim strFileName As String = ""
        Dim strPR_USER_ADD As String = ""
        Dim strPR_USER_ADD_DOP As String = ""

        Try

            ' DefParamFilter is handed the three strings, and they then go into the query text
            ' unquoted. Whatever they hold afterwards must therefore already be valid SQL literals
            ' or NULL.
            DefParamFilter(strRESIDENT_ID, strDATE_BEG, strDATE_END)

            ' intFiltrNotSend picks the two PR_USER_ADD arguments; for example, 2 gives
            ' @PR_USER_ADD = 0 and @PR_USER_ADD_DOP = 2, while 0 sends NULL for both. A value
            ' outside 0 to 4 leaves both as empty strings.
            Select Case intFiltrNotSend
                Case 0
                    strPR_USER_ADD = "NULL"
                    strPR_USER_ADD_DOP = "NULL"
                Case 1
                    strPR_USER_ADD = "1"
                    strPR_USER_ADD_DOP = "NULL"
                Case 2
                    strPR_USER_ADD = "0"
                    strPR_USER_ADD_DOP = "2"
                Case 3
                    strPR_USER_ADD = "2"
                    strPR_USER_ADD_DOP = "NULL"
                Case 4
                    strPR_USER_ADD = "0"
                    strPR_USER_ADD_DOP = "NULL"
            End Select


            mySelectQuery = "EXECUTE ZAPROS_KFM_EXPORT_EXCEL " & " @BANK_ID                = " & Common.gBANK_ID.ToString _
            &             ",  @NSET                   = @NSET_VALUE" _
            & ",  @RESIDENT_ID            =  " & strRESIDENT_ID _
            & ",  @DATA_BEG               =  " & strDATE_BEG _
            & ",  @DATA_END               =  " & strDATE_END _
            & ",  @TEL                    =  @TEL_VALUE" _
            & ", @PR_USER_ADD            =  " & strPR_USER_ADD _
            & ",  @PR_USER_ADD_DOP        =  " & strPR_USER_ADD_DOP

            Dim myCommand As New SqlDataAdapter(mySelectQuery, Common.gConString)
            ' NSET and the phone number are the only command parameters. A Nothing gUserNSet is
            ' sent as an empty string. The phone value is the trimmed area code joined directly to
            ' the trimmed number, so "495" and "1234567" give "4951234567".
            myCommand.SelectCommand.Parameters.AddWithValue("@NSET_VALUE", If(Common.gUserNSet, ""))
            myCommand.SelectCommand.Parameters.AddWithValue("@TEL_VALUE", Me.tbKOD_TELEFON.Text.Trim & Me.txtTELEFON.Text.Trim)

            myCommand.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ' Заполняем DataSet
            myCommand.Fill(oDS)

            ' The path is the two text boxes joined with a backslash. ChangeExtension then
            ' replaces or adds the extension with VK.ExcelExt, so "rep.dbf" and "rep" lead to the
            ' same Excel file name.
            strFileName = Me.TxtFilePath.Text.ToString.Trim & "\" & Me.TxtFileName.Text.ToString.Trim

            ' No file is written when the procedure returns no rows; the user is told there is
            ' nothing to export instead.
            If oDS.Tables(0).Rows.Count > 0 Then
                strFileName = IO.Path.ChangeExtension(strFileName.Trim, VK.ExcelExt)

                GALDELIX.ExportToExcel(oDS, True, strFileName, True)

                ' After the export a full collection runs, and the handler waits for pending
                ' finalizers before returning.
                System.GC.Collect()
                System.GC.WaitForPendingFinalizers()
            Else
                MsgBox("Данные для экспорта в Excel отсутствуют.", MsgBoxStyle.Information, Me.Text)
            End If


        Catch ex As Exception
            MsgBox("Ошибка чтения информации." & ControlChars.NewLine & ex.ToString(), MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        Finally
            Common.gConString.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Opens Frm321P_ADD in edit mode for the current sent row. PRAdd = False, CurrentGrid = "Send"
    ''' and FGrid must all be set before ShowDialog, because the edit form's save path reads the
    ''' record id from the current row of FGrid using the sent-grid column layout.
    ''' </summary>
    Private Sub btnEditSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditSend.Click
        Dim Frm As Frm321P_ADD

        Frm = New Frm321P_ADD

        Dim Mark As Integer
        ' The record id is saved before the dialog opens so the cursor can be put back on the same
        ' record after FillGridSend reloads the grid.
        Mark = Me.GridSend(Me.GridSend.CurrentRowIndex, TSGrids.GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, "ZAPROS_KFM_ALL_ID"))

        Frm.PRAdd = False 'форма открыта для редактирования
        Frm.CurrentGrid = "Send"
        FGrid = GridSend
        Frm.ShowDialog()

        'Обновляем "выгруженные операции" и таймер (СЕЙЧАС ПОДПИСИ ВКЛАДОК ОБНОВЛЯТЬ НЕ НУЖНО)
        Me.FillGridSend()

        ' устанавливаем автозакладку на запись в гриде
        Me.ChangeOperInForm(GridSend, Mark, TSGrids.GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, "ZAPROS_KFM_ALL_ID"), Frm321P.CountSend)

    End Sub
#End Region

#Region " Гриды "
    ''' <summary>
    ''' A double-click reuses the edit button's handler, and only when CountSend shows the sent list
    ''' has rows, so an empty grid opens no form.
    ''' </summary>
    Private Sub GridDocSend_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSend.DoubleClick
        ' Переходим на форму изменения записи, только если в списке "выгруженных операций" присутствуют записи
        If CountSend > 0 Then
            btnEditSend.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Runs on every repaint, so the row selection and the state of btnPerenos follow the current
    ''' row without a separate row-change handler. The transfer is allowed only when DBFFILENAME is
    ''' not DBNull, is longer than five characters after trimming, and has a sixth character other
    ''' than "1". For example, "ABCDE2.DBF" enables it, while "ABCDE1.DBF" or "ABC" disable it and
    ''' show the explanatory label; with no current row the label is cleared.
    ''' </summary>
    Private Sub GridDocSend_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridSend.Paint
        ' делаем автоселектирование строки таблицы при открытии формы документа
        If Me.GridSend.CurrentRowIndex >= 0 Then
            Me.GridSend.Select(Me.GridSend.CurrentRowIndex) ' делаем строку активной
        End If

        If Me.GridSend.CurrentRowIndex >= 0 Then
            If Not IsDBNull(Me.GridSend(Me.GridSend.CurrentRowIndex, TSGrids.GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, "DBFFILENAME"))) AndAlso _
                Me.GridSend(Me.GridSend.CurrentRowIndex, TSGrids.GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, "DBFFILENAME")).ToString.Trim.Length > 5 AndAlso _
                Me.GridSend(Me.GridSend.CurrentRowIndex, TSGrids.GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, "DBFFILENAME")).ToString.Trim.Substring(5, 1) <> "1" Then
                Me.btnPerenos.Enabled = True
                Me.lbText.Text = ""
            Else
                Me.btnPerenos.Enabled = False
                Me.lbText.Text = "(Операции скорректированного файла невозможно перенести в список операций для выгрузки в файл)"
            End If
        Else
            Me.btnPerenos.Enabled = False
            Me.lbText.Text = ""
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Builds the DBF register file after Check("Send") passes and the Frm321PRepDBFQuestion dialog
    ''' returns OK. On success the sent grid is reloaded and the cursor returns to the row saved in
    ''' Mark.
    ''' </summary>
    Private Sub btnMakeRepDBF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMakeRepDBF.Click
        Dim vAns As Integer
        Dim vExportOK As Boolean = True
        Dim Mark As Integer

        ' сохраним маркер текущих строк
        Mark = Me.GridSend(Me.GridSend.CurrentRowIndex, TSGrids.GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, "ZAPROS_KFM_ALL_ID"))
        ' производим стандартные проверки при формировании отчета
        If Not Me.Check("Send") Then Exit Sub

        Dim Rep As Frm321PRepDBFQuestion

        ' The dialog is created, and Frm321P.sACTION reset to an empty string, before ShowDialog,
        ' so sACTION starts empty for this run.
        Rep = New Frm321PRepDBFQuestion()
        ' Сбрасываем переменную
        Frm321P.sACTION = ""


        ' сохраняем данные параметров для отчета
        If Rep.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If

        ' When vExportOK is False the user is warned that long values will be cut. Any answer
        ' other than OK (MsgBox returns 1) opens the protocol at strPathProtocol in Notepad and
        ' skips building the file.
        If Not vExportOK Then
            vAns = MsgBox("Размерность некоторых записываемых полей, превышает размерность полей в DBF-файле." & vbCr & vbLf _
            & "В результате продолжения выполнения записи в файл, значения полей будут урезаны." & vbCr & vbLf _
            & "При отмене формирования файла на экран будет выведен список записей," & vbCr & vbLf _
            & "превышающих размерность полей в DBF-файле." & vbCr & vbLf & vbCr & vbLf _
            & "Продолжить выполнение операции?",
                          MsgBoxStyle.Information Or MsgBoxStyle.OKCancel,
                          "Предупреждающее сообщение")

            If vAns <> 1 Then
                Shell("notepad.exe " & Me.strPathProtocol, AppWinStyle.NormalFocus)
            End If
        End If

        ' The form is disabled while the file is built. SetFormEnabled at the end of the method
        ' runs whether or not the build was attempted or succeeded. Only a return of 0 from
        ' MakeRepDBFFile counts as success.
        If vExportOK Or vAns = 1 Then
            ' Даем возможность заблокировать форму
            Me.SetFormDisabled()

            ' сохраняем информацию, заданную при формировании отчета, в соответствующем файле
            Me.SaveFileMaker()

            ' формируем DBF-файл реестра на ОЭС
            If MakeRepDBFFile() = 0 Then
                'Обновляем список выгруженных
                Me.FillGridSend()
                ' устанавливаем автозакладку на запись в гриде
                Me.ChangeOperInForm(GridSend, Mark, TSGrids.GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, "ZAPROS_KFM_ALL_ID"), Frm321P.CountSend)
                'Выводим сообщение
                MsgBox("DBF-файл ОЭС успешно сформирован и записан в файл: " & Me.TxtFilePath.Text.Trim & "\" & Me.TxtFileName.Text.Trim, MsgBoxStyle.Information, Me.Text)
            End If

            ' The next free NUM_Z is refreshed after every build attempt, not only after a
            ' successful one.
            Me.TxtNUM_Z.Text = Me.GetNextFreeNUM_Z().ToString
        End If
        Me.SetFormEnabled()
    End Sub

End Class
