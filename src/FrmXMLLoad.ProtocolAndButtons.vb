' Checks XML document blocks against the database's list of required columns and writes a text
' protocol of a load or check run. The file also holds the form's button and grid handlers and two
' reference-code lookups. StartWriteProtokol must run first: it builds the protocol path and opens
' the shared streams fsw and sw. CheckExistNodeNotNullInDB, the WriteTotal methods and
' WriteEndProtokol append to those streams, and CloseProtokol writes the end time and closes them.
' strProtokolFileName keeps the last protocol path so OpenProtokol can show it later. Database
' reads use the shared gConString connection and gCommandTimeout, and close the connection in
' Finally.
Imports System.Data.SqlClient
Imports System.Text
Imports System.IO
Imports System.Xml
Imports BCCAS.BlockData
Imports BCCAS.ConstName
Imports System.ComponentModel

Partial Public Class FrmXMLLoad

    Inherits System.Windows.Forms.Form

    Public Structure OPL_ID
        Dim RESIDENT_ID As Integer
        Dim OplId As Integer
        Dim NPP As Integer
    End Structure

    ''' <summary>
    ''' Returns True unless a required tag is missing, a non-repeatable tag appears more than once,
    ''' or an exception occurs. Required tags are the column names returned by
    ''' XML_LOAD_NOT_NULL_COLUMNS, prefixed with the table name and "__". For example, column
    ''' DATE_PS in table PS must appear as the child &lt;PS__DATE_PS&gt;. PrintToProtokol suppresses
    ''' only the missing-tag messages; duplicate-tag messages are written regardless.
    ''' </summary>
    Private Function CheckExistNodeNotNullInDB(ByVal XMLCurNode As XmlNode _
                                              , ByVal NPP As Integer _
                                              , ByVal NameTable As String _
                                              , ByVal sTypeDoc As String _
                                              , Optional ByVal PrintToProtokol As Boolean = True) As Boolean
        Dim DsNotNullColumns As New DataSet
        Dim iCol As Integer
        Dim iNodes As Integer
        Dim ChildNode As XmlNode
        Dim bFindNode As Boolean
        Dim sNameTag As String = ""

        CheckExistNodeNotNullInDB = True

        Try

            ' PS_MOD blocks skip both checks and return True.
            If NameTable = "PS_MOD" Then Exit Function

            Dim SqlDataAdapterSelectPS As New SqlDataAdapter("EXECUTE XML_LOAD_NOT_NULL_COLUMNS  @TABLE_NAME     = @TABLE_NAME", gConString)
            SqlDataAdapterSelectPS.SelectCommand.Parameters.AddWithValue("@TABLE_NAME", NameTable)
            SqlDataAdapterSelectPS.SelectCommand.CommandTimeout = gCommandTimeout
            SqlDataAdapterSelectPS.Fill(DsNotNullColumns)

            ' The prefix links a table's columns to the XML child names, so each table's tags stay
            ' distinct inside one document.
            sNameTag = NameTable & "__"

            'Проверяем наличие всех тегов, обязательных для заполнения
            If DsNotNullColumns.Tables(0).Rows.Count > 0 Then

                For iCol = 0 To DsNotNullColumns.Tables(0).Rows.Count - 1

                    bFindNode = False

                    ' Every child is scanned for each required column, and the scan continues
                    ' after a match, so the work is columns times children.
                    For iNodes = 0 To XMLCurNode.ChildNodes.Count - 1

                        If sNameTag & DsNotNullColumns.Tables(0).Rows(iCol).Item("name").ToString.Trim = XMLCurNode.ChildNodes.Item(iNodes).Name Then
                            bFindNode = True
                        End If

                    Next iNodes

                    ' A missing tag writes two protocol rows, and the loop goes on, so one call
                    ' reports every missing tag of the block, not just the first.
                    If Not bFindNode Then
                        CheckExistNodeNotNullInDB = False
                        If PrintToProtokol Then
                            Call WriteRow(sw, sTypeDoc & " п/п № " & NPP & " :")
                            Call WriteRow(sw, "В XML-файле отсутствует обязательный для заполнения тег <" & sNameTag & DsNotNullColumns.Tables(0).Rows(iCol).Item("name").ToString.Trim & "> (документ п/п № " & NPP.ToString & " таблица " & NameTable & ")")
                        End If
                    End If
                Next iCol

            End If

            'Проверяем наличие всех одноименных тегов
            For iNodes = 0 To XMLCurNode.ChildNodes.Count - 1

                ChildNode = XMLCurNode.ChildNodes.Item(iNodes)

                ' Each pair of children is compared once, so a tag repeated three times (A, A, A)
                ' gives three messages: the pairs 0-1, 0-2 and 1-2. The listed names are
                ' repeatable sub-blocks and are exempt from this check.
                For iCol = iNodes + 1 To XMLCurNode.ChildNodes.Count - 1
                    If ChildNode.Name = XMLCurNode.ChildNodes.Item(iCol).Name _
                                And ChildNode.Name <> "GRAF_PLAT" _
                                And ChildNode.Name <> "IN_PART" _
                                And ChildNode.Name <> "GRAF_VOZVR" _
                                And ChildNode.Name <> "RAZRESH" _
                                And ChildNode.Name <> "TRANSH" _
                                And ChildNode.Name <> "PS_MOD" _
                                And ChildNode.Name <> "PS_PEREVOD" _
                                And ChildNode.Name <> "ZAIM" _
                                And ChildNode.Name <> "THIRD_PARTY" Then
                        CheckExistNodeNotNullInDB = False
                        Call WriteRow(sw, "В XML-файле в блоке <" & NameTable & "> документа п/п № " & NPP.ToString & " присутствует несколько одноименных тегов <" & ChildNode.Name & ">")
                    End If
                Next iCol
            Next iNodes

        Catch ex As Exception
            ' Any failure, such as the procedure returning no result table, counts as a failed
            ' check and is logged to the protocol with the message text.
            CheckExistNodeNotNullInDB = False
            WriteError(sw, "Ошибка при определении списка обязательных тегов и их наличия в XML-файле (таблица " & NameTable & ")", ex.Message.ToString)
            WriteLine(sw)
        Finally
            ' Fill opens and closes the connection itself when it starts out closed; this Close
            ' leaves the shared connection closed in every case.
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Creates the protocol folder if needed, opens a new timestamped file in it and writes the
    ''' header. OnlyCheck selects the check-run wording instead of the load-run wording. On failure,
    ''' the error is only shown in a message box.
    ''' </summary>
    Private Sub StartWriteProtokol(ByVal OnlyCheck As Boolean)

        Try

            If Not Directory.Exists(tbPathProtocol.Text.Trim) Then
                Directory.CreateDirectory(tbPathProtocol.Text.Trim)
            End If

            strProtokolFileName = tbPathProtocol.Text.Trim

            ' A backslash is appended only when the path lacks one, so "C:\Prot" and "C:\Prot\"
            ' give the same file name.
            If Mid(tbPathProtocol.Text.Trim, tbPathProtocol.Text.Trim.Length, 1) <> "\" Then
                strProtokolFileName &= "\"
            End If
            ' The name is the run time in yyyy.MM.dd_HHmmss form plus a fixed suffix. Two runs in
            ' the same second give the same name, and FileMode.Create then overwrites the earlier
            ' file.
            strProtokolFileName &= Format(Now, "yyyy.MM.dd_HHmmss") & "_Load_xml_ASVKB.txt"

            fsw = New FileStream(strProtokolFileName, FileMode.Create, FileAccess.Write)
            ' Encoding.Default writes in the system's ANSI code page.
            sw = New StreamWriter(fsw, System.Text.Encoding.Default)

            Call WriteRow(sw, strProtokolFileName)
            Call WriteLine(sw)
            Call WriteRow(sw, gASVKB_FullName)
            Call WriteEnter(sw)

            ' Only the load header names the result file sOutFileName; the check header omits it.
            If Not OnlyCheck Then
                Call WriteRow(sw, "Протокол загрузки информации из XML-файла формата АСВКБ.")
                Call WriteLine(sw)
                Call WriteRow(sw, "XML-файл                         : " & tbNameXmlFile.Text.Trim)
                Call WriteRow(sw, "XML-файл с результатами загрузки : " & sOutFileName)
                Call WriteRow(sw, "Начало загрузки                  : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
            Else
                Call WriteRow(sw, "Протокол проверки информации из XML-файла формата АСВКБ.")
                Call WriteLine(sw)
                Call WriteRow(sw, "XML-файл          : " & tbNameXmlFile.Text.Trim)
                Call WriteRow(sw, "Начало проверки   : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
            End If
            Call WriteEnter(sw)

        Catch ex As Exception
            MsgError("Ошибка при подготовке протокола: " & ex.Message.ToString, "Сообщение об ошибке")
        End Try


    End Sub

    ''' <summary>
    ''' Writes per-table totals after a load. The table name is mapped to a plural label; an unknown
    ''' table shows a developer message box and writes nothing. The inserted, updated and
    ''' already-loaded counts are always written. The processed/ok/error breakdown appears only when
    ''' intALL is above zero.
    ''' </summary>
    Private Sub WriteTotalForLoadDoc(ByVal intINSERT As Integer _
                               , ByVal intUPDATE As Integer _
                               , ByVal intALL As Integer _
                               , ByVal intOK As Integer _
                               , ByVal intBAD As Integer _
                               , ByVal CountAlreadyLoad As Integer _
                               , ByVal sNameTable As String)

        Dim sType As String = ""

        Select Case sNameTable

            Case "OPLATA"
                sType = "Платежей"
            Case "RESIDENTS"
                sType = "Клиентов Банка"
            Case "PS"
                sType = "Паспортов сделок"
            Case "SPR_CONFIRM"
                sType = "Справок о подтверждающих документах"

            Case Else
                MsgBox("Нет обработки для таблицы " & sNameTable & " в функции WriteTotalForDoc", MsgBoxStyle.Information, "Сообщение для программистов")
                Exit Sub
        End Select

        Call WriteLine(sw)

        Call WriteRow(sw, "Добавлено " & sType & " - " & CStr(intINSERT))
        Call WriteRow(sw, "Обновлено " & sType & " - " & CStr(intUPDATE))
        Call WriteRow(sw, "Загружено раньше " & sType & " - " & CStr(CountAlreadyLoad))

        If intALL > 0 Then
            Call WriteRow(sw, "Всего обработано " & sType & " - " & intALL.ToString)
            Call WriteTab(sw)
            Call WriteRow(sw, "без ошибок - " & vbTab & vbTab & intOK.ToString)
            Call WriteTab(sw)
            Call WriteRow(sw, "с ошибками - " & vbTab & vbTab & intBAD.ToString)
        End If

        Call WriteEnter(sw)

    End Sub

    ''' <summary>
    ''' Does the same as WriteTotalForLoadDoc but without the insert, update and already-loaded
    ''' counts, for runs that only check.
    ''' </summary>
    Private Sub WriteTotalForCheckDoc(ByVal intALL As Integer _
                               , ByVal intOK As Integer _
                               , ByVal intBAD As Integer _
                               , ByVal sNameTable As String)

        Dim sType As String = ""

        Select Case sNameTable
            Case "OPLATA"
                sType = "Платежей"
            Case "RESIDENTS"
                sType = "Клиентов Банка"
            Case "PS"
                sType = "Паспортов сделок"
            Case "SPR_CONFIRM"
                sType = "Справок о подтверждающих документах"
            Case Else
                MsgBox("Нет обработки для таблицы " & sNameTable & " в функции WriteTotalForDoc", MsgBoxStyle.Information, "Сообщение для программистов")
                Exit Sub
        End Select

        Call WriteLine(sw)

        If intALL > 0 Then
            Call WriteRow(sw, "Всего обработано " & sType & " - " & intALL.ToString)
            Call WriteTab(sw)
            Call WriteRow(sw, "без ошибок - " & vbTab & vbTab & intOK.ToString)
            Call WriteTab(sw)
            Call WriteRow(sw, "с ошибками - " & vbTab & vbTab & intBAD.ToString)
        End If

        Call WriteEnter(sw)

    End Sub

    ''' <summary>
    ''' Writes the grand totals between star lines. Nothing is written when intALL is zero.
    ''' </summary>
    Private Sub WriteEndProtokol(ByVal intALL As Integer _
                               , ByVal intOK As Integer _
                               , ByVal intBAD As Integer)

        If intALL > 0 Then
            Call WriteLineStar(sw)
            Call WriteRow(sw, "Всего обработано записей - " & vbTab & intALL.ToString)
            Call WriteTab(sw)
            Call WriteRow(sw, "без ошибок - " & vbTab & vbTab & intOK.ToString)
            Call WriteTab(sw)
            Call WriteRow(sw, "с ошибками - " & vbTab & vbTab & intBAD.ToString)
            Call WriteLineStar(sw)
        End If

    End Sub

    ''' <summary>
    ''' Every exception is ignored, for example when sw is Nothing because StartWriteProtokol
    ''' failed, so closing never interrupts the caller.
    ''' </summary>
    Private Sub CloseProtokol(ByVal OnlyCheck As Boolean)

        Try

            Call WriteEnter(sw)
            Call WriteLine(sw)
            If OnlyCheck Then
                Call WriteRow(sw, "Конец проверки    : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
            Else
                Call WriteRow(sw, "Конец загрузки    : " & Format(Now, "dd.MM.yyyy HH:mm:ss"))
            End If
            Call WriteLine(sw)

            ' sw is closed before fsw so its buffered text is flushed into the file stream first.
            sw.Close()
            fsw.Close()

        Catch ex As System.Exception
        End Try

    End Sub

    Private Sub btnProt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProt.Click
        OpenProtokol()
    End Sub
    ''' <summary>
    ''' Reports a missing file instead of launching Notepad on a path that does not exist.
    ''' </summary>
    Private Sub OpenProtokol()

        If Not IO.File.Exists(strProtokolFileName.Trim) Then
            MsgError("Не найден файл протокола " & ControlChars.NewLine & strProtokolFileName.Trim.ToString, "Сообщение об ошибке")
            Exit Sub
        End If
        Try
            ' NormalNoFocus opens Notepad without taking focus away from this form.
            Shell("notepad.exe " & strProtokolFileName, AppWinStyle.NormalNoFocus)
        Catch ex As Exception
            MsgError("Ошибка при открытии файла: " & strProtokolFileName & ControlChars.NewLine & ex.Message.ToString, "Сообщение об ошибке")
        End Try

    End Sub

    ''' <summary>
    ''' Reselects the current row on every repaint, so the highlighted row follows the current cell.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint

        If GridDoc.CurrentRowIndex >= 0 Then
            GridDoc.Select(GridDoc.CurrentRowIndex)
        End If

    End Sub

    Private Sub GridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        ' For example, current row index 2 and GridDocCount 10 give "3 / 10". An empty grid shows
        ' "0 / 0" instead of the current-row value.
        LbCount.Text = IIf(GridDocCount = 0, "0", (GridDoc.CurrentRowIndex + 1).ToString) & " / " & GridDocCount.ToString
    End Sub

    Private Sub btnShowSPR_CONFIRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowSPR_CONFIRM.Click
        FillGrid_SPR_CONFIRM()
    End Sub

    Private Sub btnShowOPLATA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowOPLATA.Click
        FillGrid_OPLATA()
    End Sub

    Private Sub btnShowRESIDENTS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowRESIDENTS.Click
        FillGrid_RESIDENTS()
    End Sub

    Private Sub btnShowPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowPS.Click
        FillGrid_PS()
    End Sub

    ''' <summary>
    ''' Strips one trailing backslash, so "C:\Prot\" becomes "C:\Prot". The dialog is preset to that
    ''' folder only when Dir finds it.
    ''' </summary>
    Private Sub BtnFolderProtokol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderProtokol.Click
        Dim sDir As String

        sDir = tbPathProtocol.Text.Trim
        If sDir.Length > 0 Then
            If sDir.Substring(sDir.Length - 1, 1) = "\" Then
                sDir = sDir.Substring(0, sDir.Length - 1)
            End If

            Try
                ' Dir returns an empty string for a missing folder, so a length of 0 converts to
                ' False and the preset is skipped. Errors from Dir are ignored, and the dialog
                ' opens at its default path.
                If Dir(sDir, FileAttribute.Directory).Trim.Length Then
                    FolderBrowserDialog1.SelectedPath = sDir
                End If
            Catch ex As Exception
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            ' The chosen folder replaces the text only on OK; Cancel keeps the typed path.
            tbPathProtocol.Text = FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnTuner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTuner.Click
        Dim frmTuner As New FrmLoadTuner
        frmTuner.Tag = "XML"
        frmTuner.ShowDialog()
    End Sub

    Private Sub btnControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnControl.Click
        CkeckBeforLoad(True)
    End Sub

    ''' <summary>
    ''' Saves the folder of the chosen XML file to the ini file gBCCASSETFileName under
    ''' PATHWORKDIR/PathToLoadXML. Errors are ignored so the form can always close.
    ''' </summary>
    Private Sub FrmXMLLoad_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        Try
            If tbNameXmlFile.Text.Trim.Length > 0 Then
                SetPrivateIni("PATHWORKDIR", "PathToLoadXML", Path.GetDirectoryName(tbNameXmlFile.Text), gBCCASSETFileName)
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub FrmXMLLoad_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
    End Sub


    Private Sub btnTunerPS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerPS.Click
        Dim frmTunerPSLoad As New FrmTunerPSLoad()
        frmTunerPSLoad.ShowDialog()
    End Sub

    Private Sub btnTunerOplata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerOplata.Click
        Dim frmTunerOplataLoad As New FrmTunerOplataLoad()
        frmTunerOplataLoad.ShowDialog()
    End Sub

    Private Sub btnTunerResidents_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerResidents.Click
        Dim frmTunerResidentsLoad As New FrmTunerResidentsLoad()
        frmTunerResidentsLoad.ShowDialog()
    End Sub

    ''' <summary>
    ''' Maps an identity-document code to a DOCUMENT_ID. It tries the KOD column first, then
    ''' KOD_308P. A blank code or an error returns "". No matching row, or a NULL DOCUMENT_ID,
    ''' returns the input code unchanged: an unmatched "21" comes back as "21".
    ''' </summary>
    Private Function GetID_TYPE_By_KOD_CERTIF(ByVal KOD_CERTIF As String) As String
        Dim DsDocuments As New DataSet

        If KOD_CERTIF.Trim.Length = 0 Then
            GetID_TYPE_By_KOD_CERTIF = ""
            Exit Function
        End If
        Try
            Dim SqlDataAdapterSelectIdentityDocument As New SqlDataAdapter("EXECUTE IDENTITY_DOCUMENT_SELECT @KOD    = @KOD", gConString)
            SqlDataAdapterSelectIdentityDocument.SelectCommand.Parameters.AddWithValue("@KOD", KOD_CERTIF.Trim)
            SqlDataAdapterSelectIdentityDocument.SelectCommand.CommandTimeout = gCommandTimeout
            SqlDataAdapterSelectIdentityDocument.Fill(DsDocuments)

            If DsDocuments.Tables(0).Rows.Count <= 0 Then
                'Не нашли. Попробуем найти по коду 308п
                DsDocuments.Clear()
                SqlDataAdapterSelectIdentityDocument = New SqlDataAdapter("EXECUTE IDENTITY_DOCUMENT_SELECT @KOD_308P    = @KOD_308P", gConString)
                SqlDataAdapterSelectIdentityDocument.SelectCommand.Parameters.AddWithValue("@KOD_308P", KOD_CERTIF.Trim)
                SqlDataAdapterSelectIdentityDocument.SelectCommand.CommandTimeout = gCommandTimeout
                SqlDataAdapterSelectIdentityDocument.Fill(DsDocuments)
                If DsDocuments.Tables(0).Rows.Count <= 0 Then
                    GetID_TYPE_By_KOD_CERTIF = KOD_CERTIF
                    Exit Function
                End If
            End If
            ' Only the first row is used when the procedure returns several.
            If IsDBNull(DsDocuments.Tables(0).Rows(0).Item("DOCUMENT_ID")) Then
                GetID_TYPE_By_KOD_CERTIF = KOD_CERTIF
            Else
                GetID_TYPE_By_KOD_CERTIF = DsDocuments.Tables(0).Rows(0).Item("DOCUMENT_ID").ToString.Trim
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы IDENTITY_DOCUMENT." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            GetID_TYPE_By_KOD_CERTIF = ""
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Maps a code to VID_ID through the KOD_4498U lookup. A blank code or an error returns "". No
    ''' matching row, or a NULL VID_ID, returns the input code unchanged.
    ''' </summary>
    Private Function GetVID_ID_By_KOD(ByVal KOD As String) As String
        Dim DsDocuments As New DataSet

        If KOD.Trim.Length = 0 Then
            GetVID_ID_By_KOD = ""
            Exit Function
        End If
        Try
            Dim SqlDataAdapterSelectIdentityDocument As New SqlDataAdapter("EXECUTE TYPES_RESIDENTS_VID_SELECT @KOD_4498U    = @KOD_4498U", gConString)
            SqlDataAdapterSelectIdentityDocument.SelectCommand.Parameters.AddWithValue("@KOD_4498U", KOD.Trim)
            SqlDataAdapterSelectIdentityDocument.SelectCommand.CommandTimeout = gCommandTimeout
            SqlDataAdapterSelectIdentityDocument.Fill(DsDocuments)

            If DsDocuments.Tables(0).Rows.Count <= 0 Then
                GetVID_ID_By_KOD = KOD
                Exit Function
            End If
            If IsDBNull(DsDocuments.Tables(0).Rows(0).Item("VID_ID")) Then
                GetVID_ID_By_KOD = KOD
            Else
                GetVID_ID_By_KOD = DsDocuments.Tables(0).Rows(0).Item("VID_ID").ToString.Trim
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы TYPES_RESIDENTS_VID." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            GetVID_ID_By_KOD = ""
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns True for exactly four PS tag names and False for any other name, including an empty
    ''' one.
    ''' </summary>
    Private Function Is138(ByVal sNameField As String) As Boolean

        If sNameField = "PS__TYPE_DOC_PRED" _
            Or sNameField = "PS__DATE_DOC_PRED" _
            Or sNameField = "PS__TYPE_PS_NAPRAV" _
            Or sNameField = "PS__DATE_PS_NAPRAV" Then
            Is138 = True
        Else
            Is138 = False
        End If

    End Function
End Class
