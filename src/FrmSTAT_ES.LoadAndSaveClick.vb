Imports System.IO

Partial Class FrmSTAT_ES

    ''' <summary>
    ''' Fills the folders from the saved paths (as FrmGTD_ARJ does), the error list of the archive
    ''' receipt (item 0 blank: arARJError is read at SelectedIndex - 1; with no reason in the list the
    ''' archive receipt's group stays disabled), the responsible person, and the grid of the ES files
    ''' in the ES folder.
    ''' </summary>
    Private Sub FrmSTAT_ES_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbPathToEM.Text = gPathFromFTS_347PP_EM.Trim
        tbPathToKVIT.Text = gPathToFTS_347PP_KVIT.Trim

        cmbErrorARJ.Items.Clear()
        cmbErrorARJ.Items.Add("")
        For i As Integer = 0 To arARJError.Length - 1
            If arARJError(i).KOD IsNot Nothing Then cmbErrorARJ.Items.Add(arARJError(i).KOD & " " & arARJError(i).NAME)
        Next
        cmbErrorARJ.SelectedIndex = 0
        btnMakeErrKvitARJ.Enabled = tbARJName.Text.Trim.Length > 0
        gbKvitARJ.Enabled = cmbErrorARJ.Items.Count > 1

        ReadUpolnomB(cmbFIO, DS_FIO, "FIO", "PR_1459")
        cmbFIO.Text = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_STAT_FIO")
        tbTELEFON.Text = ReadValueFromSetFileByBank_ID(gBANK_ID.ToString & "_STAT_TEL")

        tbNewDirectory.Enabled = chkNewDirectory.Checked
        tbNewDirectoryForES.Enabled = chkMoveES.Checked

        If tbPathToEM.Text.Length > 0 AndAlso Directory.Exists(tbPathToEM.Text) Then
            FillGrid(tbPathToEM.Text)
        Else
            FillGrid("")
        End If
    End Sub

    ''' <summary>
    ''' Приём ЭС: each chosen ES file is saved (Save_ES) and gets its receipt (MakeXML_KVIT_ES) in
    ''' the receipts folder (or its new subfolder); with chkMoveES the file is moved into the named
    ''' subfolder of the ES folder. The protocol lists what was taken and what was not.
    ''' </summary>
    Private Sub btnSaveES_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveES.Click
        Dim ES, OkES, ErrES, ErrAddPD As Integer
        Dim strOK As String = ""
        Dim strBAD As String = ""
        Dim sPathToKVIT As String = tbPathToKVIT.Text.Trim

        intCountSelectES = GridDoc.ChosenRowCount
        If intCountSelectES = 0 Then
            MsgBox("Не выбрано ни одного ЭС для приёма.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If sPathToKVIT.Length = 0 OrElse Not Directory.Exists(sPathToKVIT) Then
            MsgBox("Не указан путь к папке для квитанций.", MsgBoxStyle.Information, Me.Text)
            tbPathToKVIT.Focus()
            Exit Sub
        End If
        If chkNewDirectory.Checked And tbNewDirectory.Text.Trim.Length > 0 Then
            sPathToKVIT = sPathToKVIT & "\" & tbNewDirectory.Text.Trim
            If Not Directory.Exists(sPathToKVIT) Then Directory.CreateDirectory(sPathToKVIT)
        End If
        Dim sPathMoveES As String = tbPathToEM.Text.Trim & "\" & tbNewDirectoryForES.Text.Trim
        If chkMoveES.Checked And tbNewDirectoryForES.Text.Trim.Length > 0 Then
            If Not Directory.Exists(sPathMoveES) Then Directory.CreateDirectory(sPathMoveES)
        End If

        Cursor.Current = Cursors.WaitCursor
        StartWriteProtokol()

        For Each iRow As Integer In GridDoc.ChosenRowsIndex
            Dim sFileName As String = DSXml.Tables(0).Rows(iRow).Item("FileName").ToString.Trim
            Dim strOKInfo As String = ""
            Dim pRESIDENT_ID As Integer = 0
            Dim pPS_ID As Integer = 0
            Dim KvitName As String = ""
            ReDim arError(-1)
            If Save_ES(sFileName, iRow, ES, strBAD, strOKInfo, pRESIDENT_ID, pPS_ID, ErrAddPD) Then
                If MakeXML_KVIT_ES(sPathToKVIT, sFileName, iRow, ErrES, OkES, strOK, strBAD, strOKInfo, pRESIDENT_ID, pPS_ID, KvitName) Then
                    If chkMoveES.Checked And tbNewDirectoryForES.Text.Trim.Length > 0 Then
                        Try
                            File.Move(tbPathToEM.Text.Trim & "\" & sFileName, sPathMoveES & "\" & sFileName)
                        Catch ex As Exception
                            WriteError("Ошибка при перемещении файла " & sFileName, ex.Message)
                        End Try
                    End If
                End If
            End If
        Next

        If strOK.Length > 0 Then
            WriteRow("Принятые ЭС:")
            WriteRow(strOK)
        End If
        If strBAD.Length > 0 Then
            WriteRow("Не принятые ЭС:")
            WriteRow(strBAD)
        End If
        WriteSchet(ES, OkES, ErrES, ErrAddPD)
        CloseProtokol()

        FillGrid(tbPathToEM.Text)
        Cursor.Current = Cursors.Default
        OpenProtokol()
    End Sub

End Class
