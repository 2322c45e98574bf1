' Lets the user pick a folder of IES XML files, shows one grid row per file and stores the chosen
' ones against their archives. DT_KVIT is the state shared by all handlers. FillGrid rebuilds it
' from the folder. The SEL column, the only editable one, says which rows SaveKvitok processes,
' and SaveKvitok writes each outcome into RESULT and clears SEL on success. Archives are found
' through one read of the bank's list, and rows are then stored one at a time, so a failing row
' does not stop the others.
Imports System.IO
Imports System.Xml

''' <summary>
''' Reception of the IES (UV files) on acceptance or rejection of the 4498-U archive files: reads
''' the UV files of a folder, and for each chosen one stores in the archive's row of U4498_ARHOS
''' the result (REZ_ARH), the file itself, its date, operator and phone - as the journal's
''' btnSave does for one file (Frm4498U_ARHOS_JOURNAL.Save4498U).
''' </summary>
Public Class Frm4498U_ES_KVIT

    ''' <summary>
    ''' Columns are added once, in Load; FillGrid only clears rows, so the grid binding and column
    ''' settings survive each reread.
    ''' </summary>
    Private DT_KVIT As New DataTable

    Private Sub Frm4498U_ES_KVIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each c As String In New String() {"FILE_NAME", "ARH", "REZ_ARH", "DATE_UV", "TIME_UV", "OPER", "TEL_OPER", "IDNOR", "RESULT", "FULL_NAME"}
            DT_KVIT.Columns.Add(c, GetType(String))
        Next
        DT_KVIT.Columns.Add("SEL", GetType(Boolean)).SetOrdinal(0)
        GridDoc.DataSource = DT_KVIT
        GridDoc.Columns("FULL_NAME").Visible = False
        For Each col As DataGridViewColumn In GridDoc.Columns
            col.ReadOnly = col.Name <> "SEL"
        Next
        tbPathToKVIT.Text = gPathToARJ_ES4498U_IZV
        ' Reading the folder only when it exists keeps FillGrid's not-found message from appearing
        ' at startup when the configured path is empty or gone.
        If tbPathToKVIT.Text.Trim.Length > 0 AndAlso Directory.Exists(tbPathToKVIT.Text.Trim) Then FillGrid(tbPathToKVIT.Text.Trim)
    End Sub

    ''' <summary>
    ''' One row per XML file of the folder with its UV tags; all rows start chosen.
    ''' </summary>
    Public Sub FillGrid(ByVal strDirPath As String)
        ' Rows are cleared before the existence check, so a missing folder leaves an empty grid.
        ' The RESULT texts of earlier saves are lost on every reread.
        DT_KVIT.Clear()
        If Not Directory.Exists(strDirPath) Then
            MsgBox("Указанный каталог не найден:" & vbNewLine & strDirPath, MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        For Each sFile As String In Directory.GetFiles(strDirPath)
            ' The extension comparison ignores case; files with other extensions get no row.
            If Path.GetExtension(sFile).ToUpper <> ".XML" Then Continue For
            Dim row As DataRow = DT_KVIT.NewRow
            row("SEL") = True
            row("FILE_NAME") = Path.GetFileName(sFile)
            row("FULL_NAME") = sFile
            Try
                Dim doc As New XmlDocument()
                doc.Load(sFile)
                For Each tag As String In New String() {"ARH", "REZ_ARH", "DATE_UV", "TIME_UV", "OPER", "TEL_OPER", "IDNOR"}
                    Dim node As XmlNode = doc.SelectSingleNode("UV/" & tag)
                    ' A missing tag gives an empty string rather than an error. Such a row still
                    ' starts chosen and is rejected only in SaveKvitok; for example, an empty
                    ' IDNOR fails the bank check.
                    row(tag) = If(node Is Nothing, "", node.InnerText.Trim)
                Next
                If row("DATE_UV").ToString.Length > 0 Then row("DATE_UV") = ChangeSepDateToDot(row("DATE_UV").ToString)
            Catch ex As Exception
                ' A file that cannot be loaded still gets a row, unchosen, with the error in
                ' RESULT.
                row("SEL") = False
                row("RESULT") = "Ошибка чтения файла: " & ex.Message
            End Try
            DT_KVIT.Rows.Add(row)
        Next
    End Sub

    ''' <summary>
    ''' Stores every chosen IES; the RESULT column tells what became of each. Returns the number
    ''' stored.
    ''' </summary>
    Public Function SaveKvitok() As Integer
        Dim CountOK As Integer = 0
        ' The bank id expected in each IES is the first four characters of REGNB, an underscore,
        ' then characters 6–9, skipping the fifth. A REGNB shorter than nine characters makes
        ' Substring throw.
        Dim sIDNOR As String = BCCAS.Current.Bank.REGNB.Trim.Substring(0, 4) & "_" & BCCAS.Current.Bank.REGNB.Trim.Substring(5, 4)

        ' The archives of the bank, to find each IES's archive by its file name.
        Dim Cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.U4498_ARHOS_SELECT", CommandType.StoredProcedure)
        Cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        ' The archive list is read once for all rows. If the read fails, nothing is stored and 0
        ' is returned.
        Dim info As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(Cmd)
        If info.Status <> BCCAS.Security.ExecuteCommandStatus.Succeeded Then
            BCCAS.Message.Error("Ошибка чтения списка архивных файлов.", info.Error, Me.Text)
            Return 0
        End If

        For Each row As DataRow In DT_KVIT.Rows
            If Not CBool(row("SEL")) Then Continue For
            ' The IES must name this bank, as in the journal.
            If row("IDNOR").ToString.ToUpper <> sIDNOR Then
                row("RESULT") = "Идентификатор банка в ИЭС не соответствует номеру банка"
                Continue For
            End If
            ' ARJ_FILENAME is trimmed and uppercased, while ARH is only uppercased because it was
            ' trimmed when read. The match therefore ignores case, and the first matching archive
            ' is used.
            Dim arj As DataRow = info.DT.AsEnumerable().FirstOrDefault(Function(r) r("ARJ_FILENAME").ToString.Trim.ToUpper = row("ARH").ToString.ToUpper)
            If arj Is Nothing Then
                row("RESULT") = "Архивный файл не найден в базе данных"
                Continue For
            End If
            ' "не принят" is tested first, because it contains "принят".
            Dim sREZ As String
            If row("REZ_ARH").ToString.IndexOf("не принят") >= 0 Then
                sREZ = "2"
            ElseIf row("REZ_ARH").ToString.IndexOf("принят") >= 0 Then
                sREZ = "1"
            Else
                row("RESULT") = "Не указан результат приема архивного файла"
                Continue For
            End If

            Dim RC As Integer
            Try
                gConString.Open()
                Dim com As New SqlClient.SqlCommand("U4498_ARHOS_KVIT_UPDATE", gConString)
                With com
                    .CommandType = CommandType.StoredProcedure
                    .Parameters.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                    .Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                    .Parameters.AddWithValue("@ARJ_ID", CInt(arj("ARJ_ID")))
                    .Parameters.AddWithValue("@KVIT_REZ_ARH", sREZ)
                    ' The file is read inside the Try, so a file deleted since FillGrid ends as an
                    ' error in RESULT for this row only.
                    .Parameters.AddWithValue("@KVIT", File.ReadAllBytes(row("FULL_NAME").ToString))
                    .Parameters.AddWithValue("@KVIT_FILENAME", row("FILE_NAME").ToString)
                    .Parameters.AddWithValue("@KVIT_FILEPATH", Path.GetDirectoryName(row("FULL_NAME").ToString))
                    ' @KVIT_DATE is sent only when the date and time have the full lengths 10 and
                    ' 8; otherwise the parameter is left out altogether.
                    If row("DATE_UV").ToString.Length = 10 And row("TIME_UV").ToString.Length = 8 Then
                        .Parameters.AddWithValue("@KVIT_DATE", Convert_DD_MM_YYYY_HH_MM_SS_To_Date(row("DATE_UV").ToString & " " & row("TIME_UV").ToString))
                    End If
                    .Parameters.AddWithValue("@KVIT_OPER", If(row("OPER").ToString.Length = 0, DBNull.Value, row("OPER")))
                    .Parameters.AddWithValue("@KVIT_TEL_OPER", If(row("TEL_OPER").ToString.Length = 0, DBNull.Value, row("TEL_OPER")))
                    .Parameters.AddWithValue("@PRIM", DBNull.Value)
                    .ExecuteNonQuery()
                End With
                RC = CInt(com.Parameters("@RC").Value)
            Catch ex As Exception
                row("RESULT") = "Ошибка при сохранении: " & ex.Message
                Continue For
            Finally
                ' Finally runs even on Continue For, so the shared connection is closed before the
                ' next row opens it.
                gConString.Close()
            End Try

            If RC = 0 Then
                row("RESULT") = If(sREZ = "1", "Принят", "Не принят")
                ' Clearing SEL after success keeps a second press of the button from storing the
                ' same IES again. A non-zero RC leaves the row chosen for another attempt.
                row("SEL") = False
                CountOK += 1
            Else
                row("RESULT") = "Ошибка при сохранении (код " & RC & ")"
            End If
        Next
        ' Only rows stored with RC 0 are counted; rows stopped by checks or errors are not.
        Return CountOK
    End Function

    Private Sub btnSaveKvitok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveKvitok.Click
        ' Ending the edit first makes a checkbox that is still being edited count in the SEL test
        ' below.
        GridDoc.EndEdit()
        If DT_KVIT.Select("SEL = True").Length = 0 Then
            MsgBox("Не выбраны файлы ИЭС.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        Dim n As Integer = SaveKvitok()
        MsgBox("Сохранено ИЭС: " & n & ".", MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        FillGrid(tbPathToKVIT.Text.Trim)
    End Sub

    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        If Directory.Exists(tbPathToKVIT.Text.Trim) Then FolderBrowserDialog1.SelectedPath = tbPathToKVIT.Text.Trim
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathToKVIT.Text = FolderBrowserDialog1.SelectedPath
            FillGrid(tbPathToKVIT.Text.Trim)
        End If
    End Sub

    ''' <summary>
    ''' This also ticks rows that failed to read or were already stored. The next save sends them
    ''' through SaveKvitok's checks again, and a stored row reaches the update procedure a second
    ''' time.
    ''' </summary>
    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        For Each row As DataRow In DT_KVIT.Rows
            row("SEL") = True
        Next
    End Sub

    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        For Each row As DataRow In DT_KVIT.Rows
            row("SEL") = False
        Next
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
