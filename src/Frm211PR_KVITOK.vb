' Lets the user pick a folder of reply files, list the certificates (ZAS1) and receipts (ZAE1)
' addressed to the current bank, and post the chosen ones to the database. FillGrid scans the
' folder, parses each matching file with GetRekvValue, applies the date filters through FileFiltr
' and binds the rows to gridDoc. The save button runs Check, then GetRepliesFromFNS, which loops
' over the chosen rows. For each row it calls PR211_UPDATE, which first validates the text with
' CheckFNSReplyText and then calls the stored procedure. It then records the outcome with
' AddStrInProtokol and moves or deletes the file. The protocol text is written to a timestamped
' file in the same folder, and the grid is rebuilt afterwards because processed files may have
' left the folder.
Imports BCCAS
Imports BCCAS.Security
Imports System.IO
Imports BCCAS.Data
Imports System.Text
Imports System.Data.SqlClient

Public Class Frm211PR_KVITOK

#Region "Private Sub Frm211PR_KVITOK_Load(sender As Object, e As EventArgs) Handles MyBase.Load "

    ''' <summary>
    ''' Seeds the folder from gPathFromFNS211PR and lists its files only if the folder exists;
    ''' otherwise both action buttons are disabled so nothing can be shown or saved.
    ''' </summary>
    Private Sub Frm211PR_KVITOK_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TbPath.Text = gPathFromFNS211PR.Trim

        If TbPath.Text.Length > 0 Then

            ' A trailing backslash is dropped because later code builds paths as folder & "\" &
            ' name, which would otherwise give a doubled separator.
            If TbPath.Text.Substring(TbPath.Text.Length - 1, 1) = "\" Then
                TbPath.Text = TbPath.Text.Substring(0, TbPath.Text.Length - 1)
            End If

            If System.IO.Directory.Exists(TbPath.Text) = False Then
                Message.Information("Указан не существующий путь к каталогу со справками / квитанциями из ФНС.", Me.Text)
                btnShowReply.Enabled = False
                btnSaveKvitok.Enabled = False
            Else
                FillGrid(TbPath.Text)
            End If
        End If

        ' Checking rbMoveKVIT fires its CheckedChanged handler, which enables tbNewDirectory and
        ' fills it with today's date as the default folder name.
        chkSaveKvitok.Checked = True
        rbMoveKVIT.Checked = True
        '------
        tbD_ES_BEG.Focus()

        ' When there is no path, or the folder is missing, the grid has no source yet;
        ' FillGrid("") binds an empty table so the columns still exist for later lookups by name.
        If gridDoc.DataSource Is Nothing Then
            FillGrid("")
        End If

        SetLabelsBold(Me)

    End Sub

#End Region

#Region "Private Function FileFiltr(ES_D_CREATE As String, REPLY_DATE As  String) As Boolean "

    ''' <summary>
    ''' Returns False as soon as one active bound excludes the file. An empty bound box means no
    ''' limit on that side. ES_D_CREATE is tested against the tbD_ES range, and REPLY_DATE against
    ''' the tbD_REPLY range. Both are compared through FormatDateForEqual on each side, so the
    ''' bounds and the values must be in a form it accepts.
    ''' </summary>
    Private Function FileFiltr(ES_D_CREATE As String, REPLY_DATE As String) As Boolean

        If tbD_ES_BEG.Text.Trim.Length > 0 Then
            If FormatDateForEqual(ES_D_CREATE) < FormatDateForEqual(tbD_ES_BEG.Text.Trim) Then
                Return False
            End If
        End If

        If tbD_ES_END.Text.Trim.Length > 0 Then
            If FormatDateForEqual(ES_D_CREATE) > FormatDateForEqual(tbD_ES_END.Text.Trim) Then
                Return False
            End If
        End If

        ' A reply with no date field gives an empty REPLY_DATE; the reply-date bounds are then
        ' skipped, so such a file passes on its creation date alone.
        If REPLY_DATE.Length > 0 Then

            If tbD_REPLY_BEG.Text.Trim.Length > 0 Then
                If FormatDateForEqual(REPLY_DATE) < FormatDateForEqual(tbD_REPLY_BEG.Text.Trim) Then
                    Return False
                End If
            End If

            If tbD_REPLY_END.Text.Trim.Length > 0 Then
                If FormatDateForEqual(REPLY_DATE) > FormatDateForEqual(tbD_REPLY_END.Text.Trim) Then
                    Return False
                End If
            End If

        End If

        Return True

    End Function

#End Region

#Region "Private Sub FillGrid(ByVal FilesPath As String) "

    ''' <summary>
    ''' Rebuilds the grid from scratch on every call: a fresh DataTable with a fixed column set, one
    ''' row per qualifying file, then rebinding. An empty FilesPath yields the empty table, which
    ''' Load relies on. Column names here are the keys later read through row.Cells(...) by
    ''' CheckFNSReplyText, PR211_UPDATE and GetRepliesFromFNS, so renaming one needs all of them
    ''' changed.
    ''' </summary>
    Private Sub FillGrid(ByVal FilesPath As String)
        LbCount.Text = ""

        Dim dt As DataTable = New DataTable
        dt.Columns.Add("FileName", GetType(String))
        dt.Columns.Add("ES_YEAR", GetType(String))
        dt.Columns.Add("ES_ID", GetType(Integer))
        dt.Columns.Add("ES_D_CREATE", GetType(Date))
        dt.Columns.Add("FNS_REPLY_TYPE", GetType(String))
        dt.Columns.Add("FNS_FILE_ID", GetType(String))
        dt.Columns.Add("FNS_DOC_ID", GetType(String))
        dt.Columns.Add("FNS_N_SPR", GetType(Integer))
        dt.Columns.Add("FNS_D_DOC", GetType(Date))
        dt.Columns.Add("UVED_KOD", GetType(Integer))
        dt.Columns.Add("D_OPEN_SCHET", GetType(Date))
        dt.Columns.Add("FNS_TELEFON", GetType(String))
        dt.Columns.Add("FNS_DOLGNOST", GetType(String))
        dt.Columns.Add("FNS_FIO", GetType(String))
        dt.Columns.Add("FNS_ReplyText", GetType(String))

        ' GetFiles is not recursive, so files already moved into a dated subfolder by
        ' GetRepliesFromFNS are not listed again.
        If FilesPath.Length > 0 Then
            Dim dir As New DirectoryInfo(FilesPath)
            Dim files As FileInfo() = dir.GetFiles
            For Each fileItem As FileInfo In files
                '-------------------------------------------------------------------------------------------------------------------
                Try
                    ' A file qualifies only when its name is exactly 35 characters, starts with
                    ' ZAS1 or ZAE1, and has characters 4–10 equal to characters 2–8 of the current
                    ' bank's BIK. Files of other banks or other kinds are silently skipped.
                    If (fileItem.Name.Length = 35) AndAlso
                       ((fileItem.Name.Substring(0, 4) = "ZAS1") Or (fileItem.Name.Substring(0, 4) = "ZAE1")) AndAlso
                       (fileItem.Name.Substring(4, 7) = Current.Bank.BIK.Substring(2, 7)) Then

                        ' Characters 16–23 of the name are read as yyyyMMdd and rearranged to
                        ' dd.MM.yyyy. For example, name digits 20230415 at positions 16–23 give
                        ' "15.04.2023"; the same substring 16–19 also becomes ES_YEAR.
                        Dim ES_D_CREATE As String = fileItem.Name.Substring(22, 2) & "." & fileItem.Name.Substring(20, 2) & "." & fileItem.Name.Substring(16, 4)

                        Dim REPLY_DATE As String = ""
                        ' The reply is decoded with code page 866, and the whole text is kept in
                        ' the row as FNS_ReplyText, so later checks reparse the text rather than
                        ' rereading the file.
                        Dim strFNS_Reply As String = File.ReadAllText(FilesPath & "\" & fileItem.Name, Encoding.GetEncoding(866))

                        ' The date used for the reply filter depends on the prefix: a certificate
                        ' carries its date in ДатаСпр, a receipt in ДатаОбр.
                        If fileItem.Name.Substring(0, 4) = "ZAS1" Then
                            ' Справка
                            REPLY_DATE = GetRekvValue(strFNS_Reply, "ДатаСпр")
                        Else
                            ' Квитанция
                            REPLY_DATE = GetRekvValue(strFNS_Reply, "ДатаОбр")
                        End If

                        If FileFiltr(ES_D_CREATE, REPLY_DATE) = True Then
                            Dim row As DataRow = dt.NewRow

                            row.Item("FileName") = fileItem.Name
                            row.Item("ES_YEAR") = fileItem.Name.Substring(16, 4)
                            ' Characters 25–30 hold the request number; CInt drops leading zeros,
                            ' so "000123" is stored as 123, which matters when CheckFNSReplyText
                            ' rebuilds "year_id" for comparison.
                            row.Item("ES_ID") = CInt(fileItem.Name.Substring(25, 6))
                            row.Item("ES_D_CREATE") = Convert_DDdotMMdotYYYY_To_Date(ES_D_CREATE)

                            row.Item("FNS_FILE_ID") = GetRekvValue(strFNS_Reply, "ИдФайл")
                            row.Item("FNS_DOC_ID") = GetRekvValue(strFNS_Reply, "ИдДок")
                            row.Item("FNS_TELEFON") = GetRekvValue(strFNS_Reply, "ТелОтпр")
                            row.Item("FNS_DOLGNOST") = GetRekvValue(strFNS_Reply, "ДолжнОтпр")
                            row.Item("FNS_FIO") = GetRekvValue(strFNS_Reply, "ФамОтпр")

                            If fileItem.Name.Substring(0, 4) = "ZAS1" Then
                                ' Справка
                                row.Item("FNS_REPLY_TYPE") = "Справка"
                                ' Only certificates fill FNS_N_SPR and UVED_KOD; for receipts
                                ' these cells stay DBNull, and PR211_UPDATE only reads them for
                                ' certificates.
                                row.Item("FNS_N_SPR") = CInt(GetRekvValue(strFNS_Reply, "НомСпр"))
                                row.Item("FNS_D_DOC") = Convert_DDdotMMdotYYYY_To_Date(GetRekvValue(strFNS_Reply, "ДатаСпр"))
                                row.Item("UVED_KOD") = CInt(GetRekvValue(strFNS_Reply, "КодНалич"))
                                ' The account-opening date is optional; leaving the cell DBNull
                                ' makes its formatted value empty, which is how PR211_UPDATE
                                ' decides whether to send @D_OPEN.
                                If GetRekvValue(strFNS_Reply, "ДатаОткрСч").Length > 0 Then
                                    row.Item("D_OPEN_SCHET") = Convert_DDdotMMdotYYYY_To_Date(GetRekvValue(strFNS_Reply, "ДатаОткрСч"))
                                End If
                            Else
                                ' Квитанция
                                row.Item("FNS_REPLY_TYPE") = "Квитанция"
                                row.Item("FNS_D_DOC") = Convert_DDdotMMdotYYYY_To_Date(GetRekvValue(strFNS_Reply, "ДатаОбр"))
                            End If

                            row.Item("FNS_ReplyText") = strFNS_Reply

                            dt.Rows.Add(row)
                        End If

                    End If
                Catch ex As Exception
                    Message.Information("Произошла ошибка при чтении информации справки / квитанции " & fileItem.Name & " :" & vbCrLf & ex.Message, Me.Text)
                End Try

                '-------------------------------------------------------------------------------------------------------------------
            Next
        End If

        ' After rebinding, buttons follow whether the grid has a current row. Audit users can
        ' still view files but never save, whatever the grid holds.
        gridDoc.UpdateDataSource(dt)

        If gridDoc.CurrentRow IsNot Nothing Then
            btnSaveKvitok.Enabled = True

            btnShowReply.Enabled = True
        Else
            btnSaveKvitok.Enabled = False

            btnShowReply.Enabled = False
        End If

        If Current.User.IsAUDIT = True Then
            btnSaveKvitok.Enabled = False
        End If
    End Sub

#End Region

#Region "Private Sub SetFormDisabled() "

    ''' <summary>
    ''' Used around the save run to lock the filter, options and close controls while
    ''' GetRepliesFromFNS runs. That loop calls DoEvents, so without this the user could change
    ''' settings or close the form mid-run.
    ''' </summary>
    Private Sub SetFormDisabled()

        gbKVITOK.Enabled = False
        GbContent.Enabled = False
        chkSaveKvitok.Enabled = False
        GbUslOtbora.Enabled = False
        GbADDForce.Enabled = False

        btnSaveKvitok.Enabled = False
        btnClose.Enabled = False
    End Sub

#End Region

#Region "Private Sub SetFormEnabled() "

    ''' <summary>
    ''' Re-enables the same controls SetFormDisabled locks. It also turns btnSaveKvitok on
    ''' unconditionally, but FillGrid runs right after it in btnSaveKvitok_Click and sets that
    ''' button again.
    ''' </summary>
    Private Sub SetFormEnabled()

        gbKVITOK.Enabled = True
        GbContent.Enabled = True
        chkSaveKvitok.Enabled = True
        GbUslOtbora.Enabled = True
        GbADDForce.Enabled = True

        btnSaveKvitok.Enabled = True
        btnClose.Enabled = True

    End Sub

#End Region

#Region "Private Sub BtnFolderBrowserEM_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click "

    ''' <summary>
    ''' Preselects the current path in the folder dialog when Dir reports it as an existing
    ''' directory. Any error from that probe is ignored, so a bad path just opens the dialog at its
    ''' default location. Choosing a folder reloads the grid at once.
    ''' </summary>
    Private Sub BtnFolderBrowserEM_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click
        Dim sPath As String

        sPath = TbPath.Text.Trim
        If sPath.Length > 0 Then
            If sPath.Substring(sPath.Length - 1, 1) = "\" Then
                sPath = sPath.Substring(0, sPath.Length - 1)
            End If

            Try
                If Dir(sPath, FileAttribute.Directory).Trim.Length <> 0 Then
                    fbdSelectPath.SelectedPath = sPath
                End If
            Catch ex As Exception
            End Try

        End If

        If fbdSelectPath.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            If fbdSelectPath.SelectedPath.Trim.Length > 0 Then
                TbPath.Text = fbdSelectPath.SelectedPath
                FillGrid(TbPath.Text)
            End If
        End If

        fbdSelectPath.Dispose()
    End Sub

#End Region

#Region "Private Function Check() As Boolean "

    ''' <summary>
    ''' Gate for the save run: at least one row must be chosen. In move mode a target folder name is
    ''' also required, because GetRepliesFromFNS builds the target from it.
    ''' </summary>
    Private Function Check() As Boolean
        Dim bResult As Boolean = False

        If gridDoc.ChosenRowCount = 0 Then
            Message.Information("В списке не выбрано ни одной справки / квитанции.", Me.Text)
            gridDoc.Focus()
        ElseIf rbMoveKVIT.Checked = True AndAlso tbNewDirectory.Text.Trim.Length = 0 Then
            Message.Information("Не указано наименование нового каталога.", Me.Text)
            tbNewDirectory.Focus()
        Else
            bResult = True
        End If

        Return bResult
    End Function

#End Region

#Region "Private Function CheckUslOtbora() As Boolean "

    Private Function CheckUslOtbora() As Boolean
        Dim bResult As Boolean = False

        If TbPath.Text.Trim.Length = 0 Then
            Message.Information("Отсутствует Путь к каталогу со справками / квитанциями из ФНС.", Me.Text)
            BtnFolderBrowser.Focus()
        ElseIf System.IO.Directory.Exists(TbPath.Text.Trim) = False Then
            Message.Information("Указан не существующий путь к каталогу со справками / квитанциями из ФНС.", Me.Text)
            TbPath.Focus()
        ElseIf (tbD_ES_BEG.Text.Trim.Length <> 0) And (tbD_ES_END.Text.Trim.Length <> 0) AndAlso (FormatDateForEqual(tbD_ES_BEG.Text) > FormatDateForEqual(tbD_ES_END.Text)) Then
            Message.Information("Неверный диапазон дат.", Me.Text)
            tbD_ES_BEG.Focus()
        ElseIf (tbD_REPLY_BEG.Text.Trim.Length <> 0) And (tbD_REPLY_END.Text.Trim.Length <> 0) AndAlso (FormatDateForEqual(tbD_REPLY_BEG.Text) > FormatDateForEqual(tbD_REPLY_END.Text)) Then
            Message.Information("Неверный диапазон дат.", Me.Text)
            tbD_REPLY_BEG.Focus()
        Else
            bResult = True
        End If

        Return bResult
    End Function

#End Region

#Region "Private Sub rbMoveKVIT_CheckedChanged(sender As Object, e As EventArgs) Handles rbMoveKVIT.CheckedChanged "

    ''' <summary>
    ''' Keeps tbNewDirectory usable only in move mode. Entering move mode with an empty name
    ''' proposes today's date as dd.MM.yyyy; leaving it clears the name, so a stale folder name is
    ''' never used.
    ''' </summary>
    Private Sub rbMoveKVIT_CheckedChanged(sender As Object, e As EventArgs) Handles rbMoveKVIT.CheckedChanged
        tbNewDirectory.Enabled = rbMoveKVIT.Checked

        If rbMoveKVIT.Checked = True And tbNewDirectory.Text.Trim.Length = 0 Then
            tbNewDirectory.Text = Format(Date.Now, "dd.MM.yyyy")
        End If

        If rbMoveKVIT.Checked = False Then
            tbNewDirectory.Text = ""
        End If
    End Sub

#End Region

#Region "Private Sub tbNewDirectory_TextChanged(sender As Object, e As EventArgs) Handles tbNewDirectory.TextChanged "

    ''' <summary>
    ''' Runs on every edit so the folder name is passed through Common.FiltrFileName before it is
    ''' used as a subfolder name.
    ''' </summary>
    Private Sub tbNewDirectory_TextChanged(sender As Object, e As EventArgs) Handles tbNewDirectory.TextChanged
        Common.FiltrFileName(tbNewDirectory)
    End Sub

#End Region

#Region "Private Sub tbD_ES_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_BEG.KeyDown "

    ''' <summary>
    ''' Enter moves focus forward through the tab order instead of being handled by the box itself.
    ''' The other date boxes follow the same pattern.
    ''' </summary>
    Private Sub tbD_ES_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_BEG.KeyDown

        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub

#End Region

#Region "Private Sub tbD_ES_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_END.TextChanged "

    ''' <summary>
    ''' The date boxes pass every edit through Common.FiltrInputDate, and on LostFocus through
    ''' Common.FormatInputDate with True, so values reach FileFiltr in a consistent text form.
    ''' </summary>
    Private Sub tbD_ES_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_ES_END.TextChanged

        Common.FiltrInputDate(Me.tbD_ES_END)

    End Sub

#End Region

#Region "Private Sub tbD_ES_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_END.KeyDown "

    Private Sub tbD_ES_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ES_END.KeyDown

        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub

#End Region

#Region "Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.TextChanged "

    Private Sub tbD_REPLY_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_BEG.TextChanged

        Common.FiltrInputDate(Me.tbD_REPLY_BEG)

    End Sub

#End Region

#Region "Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_BEG.KeyDown "

    Private Sub tbD_REPLY_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_BEG.KeyDown

        If e.KeyCode = Keys.Return Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If

    End Sub

#End Region

#Region "Private Sub tbD_REPLY_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_END.KeyDown "

    ''' <summary>
    ''' Enter in the last filter box sends focus back to the first date box, closing the keyboard
    ''' cycle over the filter fields.
    ''' </summary>
    Private Sub tbD_REPLY_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_REPLY_END.KeyDown

        If e.KeyCode = Keys.Return Then
            e.Handled = True
            tbD_ES_BEG.Focus()
        End If

    End Sub

#End Region

#Region "Private Sub tbD_REPLY_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.TextChanged "

    Private Sub tbD_REPLY_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_REPLY_END.TextChanged

        Common.FiltrInputDate(Me.tbD_REPLY_END)

    End Sub

#End Region

#Region "Private Sub GbUslOtbora_Enter(sender As Object, e As EventArgs) Handles GbUslOtbora.Enter "

    Private Sub GbUslOtbora_Enter(sender As Object, e As EventArgs) Handles GbUslOtbora.Enter

    End Sub

#End Region

#Region "Private Sub tbD_ES_BEG_TextChanged(sender As Object, e As EventArgs) Handles tbD_ES_BEG.TextChanged "

    Private Sub tbD_ES_BEG_TextChanged(sender As Object, e As EventArgs) Handles tbD_ES_BEG.TextChanged

        Common.FiltrInputDate(Me.tbD_ES_BEG)

    End Sub

#End Region

#Region "Private Sub tbD_ES_BEG_LostFocus(sender As Object, e As EventArgs) Handles tbD_ES_BEG.LostFocus "

    Private Sub tbD_ES_BEG_LostFocus(sender As Object, e As EventArgs) Handles tbD_ES_BEG.LostFocus
        Common.FormatInputDate(Me.tbD_ES_BEG, True)
    End Sub

#End Region

#Region "Private Sub tbD_ES_END_LostFocus(sender As Object, e As EventArgs) Handles tbD_ES_END.LostFocus "

    Private Sub tbD_ES_END_LostFocus(sender As Object, e As EventArgs) Handles tbD_ES_END.LostFocus
        Common.FormatInputDate(Me.tbD_ES_END, True)
    End Sub

#End Region

#Region "Private Sub tbD_REPLY_BEG_LostFocus(sender As Object, e As EventArgs) Handles tbD_REPLY_BEG.LostFocus "

    Private Sub tbD_REPLY_BEG_LostFocus(sender As Object, e As EventArgs) Handles tbD_REPLY_BEG.LostFocus
        Common.FormatInputDate(Me.tbD_REPLY_BEG, True)
    End Sub

#End Region

#Region "Private Sub tbD_REPLY_END_LostFocus(sender As Object, e As EventArgs) Handles tbD_REPLY_END.LostFocus "

    Private Sub tbD_REPLY_END_LostFocus(sender As Object, e As EventArgs) Handles tbD_REPLY_END.LostFocus
        Common.FormatInputDate(Me.tbD_REPLY_END, True)
    End Sub

#End Region

#Region "Private Sub chkSaveKvitok_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown "

    ''' <summary>
    ''' Enter on the checkbox also returns focus to the first filter box rather than toggling it.
    ''' </summary>
    Private Sub chkSaveKvitok_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSaveKvitok.KeyDown

        If e.KeyCode = Keys.Return Then
            e.Handled = True
            tbD_ES_BEG.Focus()
        End If

    End Sub

#End Region

#Region "Private Sub gridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridDoc.CurrentCellChanged "

    ''' <summary>
    ''' Shows the current position as "row / total"; for example, the third of ten rows displays "3
    ''' / 10", and no current row shows "0".
    ''' </summary>
    Private Sub gridDoc_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridDoc.CurrentCellChanged
        If gridDoc.CurrentRow Is Nothing Then
            LbCount.Text = "0"
        Else
            LbCount.Text = (gridDoc.CurrentRow.Index + 1).ToString + " / " + gridDoc.RowCount.ToString
        End If
    End Sub

#End Region

#Region "Private Function GetRekvValue(ByVal strFNS_Reply As String, ByVal Rekv_Kod As String) As String "

    ''' <summary>
    ''' Returns the text after "Code:" on the line that begins with Rekv_Kod, or "" when no such
    ''' line exists. A CRLF is prepended so a field on the very first line also matches the
    ''' CRLF-anchored search. The search runs on an upper-cased copy for case-insensitivity, but the
    ''' value is cut from the original text using the same indices, which assumes ToUpper keeps the
    ''' length.
    ''' </summary>
    Private Function GetRekvValue(ByVal strFNS_Reply As String, ByVal Rekv_Kod As String) As String
        Dim Rekv_Value As String = ""
        Dim PosIN As Integer
        Dim PosOUT As Integer

        Dim UPPER_strFNS_Reply As String = ""
        strFNS_Reply = vbCrLf & strFNS_Reply
        UPPER_strFNS_Reply = strFNS_Reply.ToUpper
        Rekv_Kod = Rekv_Kod.ToUpper

        If UPPER_strFNS_Reply.IndexOf(vbCrLf & Rekv_Kod & ":") > -1 Then
            ' Worked example: for "ИдФайл" the key is CRLF + "ИДФАЙЛ:", nine characters, so a
            ' match at 0 gives PosIN 9. The value then runs up to the next CRLF, so it must be
            ' followed by one.
            PosIN = UPPER_strFNS_Reply.IndexOf(vbCrLf & Rekv_Kod & ":") + (vbCrLf & Rekv_Kod & ":").Length
            PosOUT = UPPER_strFNS_Reply.IndexOf(vbCrLf, PosIN)
            Rekv_Value = strFNS_Reply.Substring(PosIN, PosOUT - PosIN)
        End If

        Return Rekv_Value
    End Function

#End Region

#Region "Private Function GetErrors(ByVal strFNS_Reply As String) As String "

    ''' <summary>
    ''' Extracts the error block of a receipt: from the start of the first "КодОшибки:" line, label
    ''' included, up to the CRLF###CRLF@@@ marker. Field labels are then replaced with readable ones
    ''' for the protocol. It returns "" when there is no КодОшибки line, which CheckFNSReplyText
    ''' treats as a missing block.
    ''' </summary>
    Private Function GetErrors(ByVal strFNS_Reply As String) As String
        Dim Errors As String = ""
        Dim Rekv_Kod As String = "КодОшибки"

        Dim UPPER_strFNS_Reply As String = ""
        strFNS_Reply = vbCrLf & strFNS_Reply
        Dim PosIN As Integer
        Dim PosOUT As Integer

        UPPER_strFNS_Reply = strFNS_Reply.ToUpper
        Rekv_Kod = Rekv_Kod.ToUpper

        If UPPER_strFNS_Reply.IndexOf(vbCrLf & Rekv_Kod & ":") > -1 Then
            PosIN = UPPER_strFNS_Reply.IndexOf(vbCrLf & Rekv_Kod & ":")
            PosOUT = UPPER_strFNS_Reply.IndexOf(vbCrLf & "###" & vbCrLf & "@@@", PosIN)
            Errors = strFNS_Reply.Substring(PosIN, PosOUT - PosIN)
        End If

        ' Each label is replaced in its mixed-case and upper-case spelling, since the field lookup
        ' is case-insensitive and the file may use either.
        Errors = Errors.Replace("КодОшибки", "Код ошибки")
        Errors = Errors.Replace("КодОшибки".ToUpper, "Код ошибки")
        Errors = Errors.Replace("НаимОшибки", "Наименование ошибки")
        Errors = Errors.Replace("НаимОшибки".ToUpper, "Наименование ошибки")
        Errors = Errors.Replace("КодРекв", "Код реквизита")
        Errors = Errors.Replace("КодРекв".ToUpper, "Код реквизита")
        Errors = Errors.Replace("ЗначРекв", "Значение реквизита")
        Errors = Errors.Replace("ЗначРекв".ToUpper, "Значение реквизита")

        Return Errors
    End Function

#End Region

#Region "Private Sub btnSaveKvitok_Click(sender As Object, e As EventArgs) Handles btnSaveKvitok.Click "

    ''' <summary>
    ''' Runs the whole save: validation, a disabled form during processing, the result dialog
    ''' offering the protocol, then re-enabling and reloading. The reload is needed because moved or
    ''' deleted files must disappear from the list and the chosen marks are cleared.
    ''' </summary>
    Private Sub btnSaveKvitok_Click(sender As Object, e As EventArgs) Handles btnSaveKvitok.Click
        Dim CountOK As Integer = 0
        Dim Protokol As String = ""

        If Check() = True Then
            SetFormDisabled()

            ' GetRepliesFromFNS returns True only when every chosen row was accepted; otherwise
            ' the message reports CountOK against the number chosen.
            If GetRepliesFromFNS(CountOK, Protokol) Then
                If Message.Question("Приём квитанций осуществлён успешно." & vbCrLf &
                                    "Сформирован файл протокола с результатом принятия справок / квитанций:" & vbCrLf &
                                    Protokol, "Просмотреть протокол?", True) = System.Windows.Forms.DialogResult.Yes Then

                    VK.ShowByViewerFromReestr(Protokol, Me.Handle, False)

                End If
            Else
                If Message.Question("Приём квитанций осуществлён, " &
                                    "успешно обработано " & CountOK.ToString & " из " & gridDoc.ChosenRowCount.ToString & " выбранных квитанций." & vbCrLf &
                                    "Сформирован файл протокола с результатом принятия справок / квитанций:" & vbCrLf &
                                    Protokol, "Просмотреть протокол?", True) = System.Windows.Forms.DialogResult.Yes Then

                    VK.ShowByViewerFromReestr(Protokol, Me.Handle, False)

                End If
            End If

            SetFormEnabled()

            FillGrid(TbPath.Text)
            gridDoc.ChooseAllRows(False)

            ' The folder is remembered only when no path was stored yet: it goes into
            ' gPathFromFNS211PR and to VK.SetPath under the key PathFromFNS211PR, so a stored path
            ' is never overwritten from here.
            If gPathFromFNS211PR.Trim.Length = 0 Then
                gPathFromFNS211PR = TbPath.Text.Trim
                VK.SetPath(False, "PathFromFNS211PR", TbPath.Text.Trim)
            End If

        End If
    End Sub

#End Region

#Region "Private Function CheckFNSReplyText(ByVal row As DataGridViewRow) As String "

    ''' <summary>
    ''' Cross-checks the reply text against the file name and the current bank. It returns "" when
    ''' everything agrees; otherwise it returns one semicolon-terminated message per failed check,
    ''' joined by CRLF. The first message is stored bare, and each later one is appended after a
    ''' CRLF.
    ''' </summary>
    Private Function CheckFNSReplyText(ByVal row As DataGridViewRow) As String
        Dim Retutn_Value As String = ""
        Dim RegNomKO As String = ""
        Dim NomF As String = ""

        Dim sFNSReplyText As String = CStr(row.Cells("FNS_ReplyText").FormattedValue)

        If row.Cells("FNS_REPLY_TYPE").FormattedValue.ToString() = "Справка" Then
            '-----Проверка ответа на Справку -----
            ' НомЗапр
            If row.Cells("ES_YEAR").FormattedValue.ToString() & "_" & row.Cells("ES_ID").FormattedValue.ToString() <> GetRekvValue(sFNSReplyText, "НомЗапр") Then
                If Retutn_Value.Length = 0 Then
                    Retutn_Value = "Значение реквизита ""Номер запроса"" не соответствует наименованию файла;"
                Else
                    Retutn_Value = Retutn_Value & vbCrLf & "Значение реквизита ""Номер запроса"" не соответствует наименованию файла;"
                End If
            End If

            ' ДатаЗапр
            If GetRekvValue(sFNSReplyText, "ДатаЗапр").Length > 0 Then
                ' ДатаЗапр is optional, but when present it must match the date taken from the
                ' file name. If FormatDateForEqual throws on either side, a separate message is
                ' recorded instead of aborting the whole check.
                Try
                    If FormatDateForEqual(row.Cells("ES_D_CREATE").FormattedValue.ToString()) <> FormatDateForEqual(GetRekvValue(sFNSReplyText, "ДатаЗапр")) Then
                        If Retutn_Value.Length = 0 Then
                            Retutn_Value = "Значение реквизита ""Дата запроса"" не совпадает с датой в наименовании файла;"
                        Else
                            Retutn_Value = Retutn_Value & vbCrLf & "Значение реквизита ""Дата запроса"" не совпадает с датой в наименовании файла;"
                        End If
                    End If
                Catch Ex As Exception
                    If Retutn_Value.Length = 0 Then
                        Retutn_Value = "Ошибка при определении значения реквизита ""Дата запроса"";"
                    Else
                        Retutn_Value = Retutn_Value & vbCrLf & "Ошибка при определении значения реквизита ""Дата запроса"";"
                    End If
                End Try
            End If

            ' ИННКО
            If GetRekvValue(sFNSReplyText, "ИННКО") <> Current.Bank.INN Then
                If Retutn_Value.Length = 0 Then
                    Retutn_Value = "Значение реквизита ""ИНН Банка"" не совпадает с ИНН Банка, в информационную область которого осуществлялся приём справки;"
                Else
                    Retutn_Value = Retutn_Value & vbCrLf & "Значение реквизита ""ИНН Банка"" не совпадает с ИНН Банка, в информационную область которого осуществлялся приём справки;"
                End If
            End If

            ' КППКО
            If GetRekvValue(sFNSReplyText, "КППКО") <> Current.Bank.KPP Then
                If Retutn_Value.Length = 0 Then
                    Retutn_Value = "Значение реквизита ""КПП Банка"" не совпадает с КПП Банка, в информационную область которого осуществлялся приём справки;"
                Else
                    Retutn_Value = Retutn_Value & vbCrLf & "Значение реквизита ""КПП Банка"" не совпадает с КПП Банка, в информационную область которого осуществлялся приём справки;"
                End If
            End If

            ' РегНомКО, НомФ
            RegNomKO = GetRekvValue(sFNSReplyText, "РегНомКО") : NomF = GetRekvValue(sFNSReplyText, "НомФ")
            ' Both numbers are left-padded with zeros to four characters before joining as
            ' "XXXX/XXXX". For example, РегНомКО "123" and НомФ "5" become "0123/0005", which is
            ' then compared with Current.Bank.REGNB.
            While RegNomKO.Length <> 4
                RegNomKO = "0" & RegNomKO
            End While
            While NomF.Length <> 4
                NomF = "0" & NomF
            End While

            If (RegNomKO & "/" & NomF) <> Current.Bank.REGNB Then
                If Retutn_Value.Length = 0 Then
                    Retutn_Value = "Несоответствие регистрационных / порядковых номеров Банка, указанного в справке, " _
                                   & "и Банка, в информационную область которого осуществлялся приём справки;"
                Else
                    Retutn_Value = Retutn_Value & vbCrLf & "Несоответствие регистрационных / порядковых номеров Банка, указанного в справке, " _
                                   & "и Банка, в информационную область которого осуществлялся приём справки;"
                End If
            End If

            'КодНалич
            If (row.Cells("UVED_KOD").FormattedValue.ToString() <> "0") And (row.Cells("UVED_KOD").FormattedValue.ToString() <> "1") Then
                ' КодНалич
                If Retutn_Value.Length = 0 Then
                    Retutn_Value = "Некорректное значение реквизита ""Код наличия уведомления"";"
                Else
                    Retutn_Value = Retutn_Value & vbCrLf & "Некорректное значение реквизита ""Код наличия уведомления"";"
                End If
            End If

        Else
            ' Проверка ответа на Квитанцию 
            If GetRekvValue(sFNSReplyText, "НомЗапр").Length > 0 Then
                If row.Cells("ES_YEAR").FormattedValue.ToString() & "_" & row.Cells("ES_ID").FormattedValue.ToString() <> GetRekvValue(sFNSReplyText, "НомЗапр") Then
                    If Retutn_Value.Length = 0 Then
                        Retutn_Value = "Значение реквизита ""Номер запроса"" не соответствует наименованию файла;"
                    Else
                        Retutn_Value = Retutn_Value & vbCrLf & "Значение реквизита ""Номер запроса"" не соответствует наименованию файла;"
                    End If
                End If
            End If

            ' ДатаЗапр
            If GetRekvValue(sFNSReplyText, "ДатаЗапр").Length > 0 Then
                Try
                    If FormatDateForEqual(row.Cells("ES_D_CREATE").FormattedValue.ToString()) <> FormatDateForEqual(GetRekvValue(sFNSReplyText, "ДатаЗапр")) Then
                        If Retutn_Value.Length = 0 Then
                            Retutn_Value = "Значение реквизита ""Дата запроса"" не совпадает с датой в наименовании файла;"
                        Else
                            Retutn_Value = Retutn_Value & vbCrLf & "Значение реквизита ""Дата запроса"" не совпадает с датой в наименовании файла;"
                        End If
                    End If
                Catch Ex As Exception
                    If Retutn_Value.Length = 0 Then
                        Retutn_Value = "Ошибка при определении значения реквизита ""Дата запроса"";"
                    Else
                        Retutn_Value = Retutn_Value & vbCrLf & "Ошибка при определении значения реквизита ""Дата запроса"";"
                    End If
                End Try
            End If

            ' наличие блока Ошибки
            If GetErrors(sFNSReplyText).Length = 0 Then
                If Retutn_Value.Length = 0 Then
                    Retutn_Value = "В квитанции отсутствует блок информации ""Характеристики ошибок"";"
                Else
                    Retutn_Value = Retutn_Value & vbCrLf & "В квитанции отсутствует блок информации ""Характеристики ошибок"";"
                End If
            End If

        End If 'Справка / Квитанция

        Return Retutn_Value
    End Function

#End Region

#Region "Private Function PR211_UPDATE(ByVal row As DataGridViewRow, ByVal sPathToKVITOK As String, ByRef NAMER As String, ByRef N_SCHET As String, ByRef strError As String) As Boolean "

    ''' <summary>
    ''' Processes one grid row. It resets the three ByRef outputs, so values never carry over
    ''' between rows. It validates with CheckFNSReplyText, optionally reads the file bytes, calls
    ''' dbo.PR211_UPDATE and maps its return value. False means the row was not accepted, and
    ''' strError gives the reason. True with a non-empty strError happens for return value 20, and
    ''' the caller then logs that text as a warning for certificates.
    ''' </summary>
    Private Function PR211_UPDATE(ByVal row As DataGridViewRow, ByVal sPathToKVITOK As String, ByRef NAMER As String, ByRef N_SCHET As String, ByRef strError As String) As Boolean
        NAMER = ""
        N_SCHET = ""
        strError = ""

        Dim CheckResult As String = CheckFNSReplyText(row)
        If CheckResult.Length <> 0 Then
            strError = CheckResult
            Return False
        End If

        ' The one-byte placeholder is only replaced and sent when chkSaveKvitok is checked;
        ' otherwise @FNS_REPLY is not added at all.
        Dim FnsReply() As Byte = New Byte(0) {}

        If chkSaveKvitok.Checked = True Then

            If IO.File.Exists(sPathToKVITOK) = False Then
                strError = "Произошла ошибка при сохранении файла справки / квитанции в БД: указанный файл " & sPathToKVITOK & " не найден."
                Return False
            End If

            ' The whole file is read into a buffer sized from its length in one Read call; the
            ' stream is closed in Finally whether or not the read succeeds.
            Dim sFile As FileStream = New FileStream(sPathToKVITOK.Trim, FileMode.OpenOrCreate, FileAccess.Read)
            ReDim FnsReply(CInt(sFile.Length) - 1)

            Try
                sFile.Read(FnsReply, 0, CInt(sFile.Length))
            Catch Exc As IOException
                FnsReply = Nothing
                strError = "Произошла ошибка при сохранении файла справки / квитанции в БД: Ошибка при чтении файла " & sPathToKVITOK.Trim & vbCrLf & Exc.Message & vbCrLf & Exc.Source.ToString
                Return False
            Finally
                sFile.Close()
            End Try
        End If

        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.PR211_UPDATE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@ES_YEAR", row.Cells("ES_YEAR").FormattedValue)
        cmd.Parameters.AddWithValue("@ES_ID", CInt(row.Cells("ES_ID").Value))
        cmd.Parameters.AddWithValue("@TYPE_UPDATE", 2) '  2 - Приём из папки квитанций из ФНС
        ' Only the file name without extension is sent; the folder part joined here is discarded
        ' by GetFileNameWithoutExtension.
        cmd.Parameters.AddWithValue("@FNS_FILENAME", System.IO.Path.GetFileNameWithoutExtension(TbPath.Text & "\" & row.Cells("FileName").FormattedValue))

        ' The reply kind is sent as 1 for a certificate and 0 for a receipt.
        cmd.Parameters.AddWithValue("@FNS_REPLY_TYPE", IIf(row.Cells("FNS_REPLY_TYPE").FormattedValue.ToString = "Справка", 1, 0))

        cmd.Parameters.AddWithValue("@FNS_FILE_ID", row.Cells("FNS_FILE_ID").FormattedValue)
        cmd.Parameters.AddWithValue("@FNS_DOC_ID", row.Cells("FNS_DOC_ID").FormattedValue)
        cmd.Parameters.AddWithValue("@FNS_TELEFON", row.Cells("FNS_TELEFON").FormattedValue)
        cmd.Parameters.AddWithValue("@FNS_DOLGNOST", row.Cells("FNS_DOLGNOST").FormattedValue)
        cmd.Parameters.AddWithValue("@FNS_FIO", row.Cells("FNS_FIO").FormattedValue)
        cmd.Parameters.AddWithValue("@FNS_D_DOC", CDate(row.Cells("FNS_D_DOC").Value))
        If row.Cells("FNS_REPLY_TYPE").FormattedValue = "Справка" Then
            cmd.Parameters.AddWithValue("@FNS_N_SPR", CInt(row.Cells("FNS_N_SPR").Value))
            cmd.Parameters.AddWithValue("@UVED_KOD", CInt(row.Cells("UVED_KOD").Value))
        End If
        ' A DBNull opening date formats as "", so @D_OPEN is sent only when FillGrid found
        ' ДатаОткрСч.
        If row.Cells("D_OPEN_SCHET").FormattedValue.ToString.Length > 0 Then
            cmd.Parameters.AddWithValue("@D_OPEN", CDate(row.Cells("D_OPEN_SCHET").Value))
        End If
        If chkSaveKvitok.Checked = True Then
            cmd.Parameters.AddWithValue("@FNS_REPLY", FnsReply)
        End If
        ' Output sizes are fixed here: the message up to 1000 characters, the account up to 50,
        ' the name up to 300.
        cmd.Parameters.Add("@ERROR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
        cmd.Parameters.Add("@N_SCHET", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
        cmd.Parameters.Add("@NAMER", SqlDbType.VarChar, 300).Direction = ParameterDirection.Output

        Dim res As ExecuteInfo = Current.Sql.ExecuteCommand(cmd)
        If res.Status = ExecuteCommandStatus.SUCCESS Then

            ' 0 fills NAMER and N_SCHET when they are not NULL and returns True. 20 copies
            ' @ERROR_MSG into strError but still falls through to Return True. 10 fills the
            ' outputs and the message and returns False. Any other value returns True with empty
            ' outputs.
            Select Case res.ReturnValue
                Case 0 ' всё хорошо
                    If (Not IsDBNull(cmd.Parameters("@NAMER").Value)) Then
                        NAMER = CType(cmd.Parameters("@NAMER").Value, String)
                    End If
                    If (Not IsDBNull(cmd.Parameters("@N_SCHET").Value)) Then
                        N_SCHET = CType(cmd.Parameters("@N_SCHET").Value, String)
                    End If

                Case 20 'какой-то из входных параметров не прошёл проверки
                    strError = cmd.Parameters("@ERROR_MSG").Value.ToString

                Case 10 ' инфо-сообщение

                    If (Not IsDBNull(cmd.Parameters("@NAMER").Value)) Then
                        NAMER = CType(cmd.Parameters("@NAMER").Value, String)
                    End If
                    If (Not IsDBNull(cmd.Parameters("@N_SCHET").Value)) Then
                        N_SCHET = CType(cmd.Parameters("@N_SCHET").Value, String)
                    End If

                    strError = cmd.Parameters("@ERROR_MSG").Value.ToString
                    cmd.Dispose()
                    Return False

            End Select
        Else
            ' A failed execution is returned as a not-accepted row carrying the execution error
            ' text.
            strError = "Произошла ошибка при выполнении хранимой процедуры изменения запроса: " & res.Error.Message
            cmd.Dispose()
            Return False
        End If

        cmd.Dispose()
        Return True
    End Function

#End Region

#Region "Private Sub AddStrInProtokol(ByRef sProtokol As String, ByVal str As String) "

    ''' <summary>
    ''' Appends one line to the protocol text. The first call on an empty protocol writes the header
    ''' with the current date and time first. An empty str appends a dashed separator, which
    ''' GetRepliesFromFNS uses to frame each row's block.
    ''' </summary>
    Private Sub AddStrInProtokol(ByRef sProtokol As String, ByVal str As String)

        If sProtokol.Length = 0 Then
            sProtokol = "-----------------------------------------------------------------------------------" & vbCrLf & _
                        "   Протокол загрузки справок / квитанций из ФНС России от " & Format(Date.Now, "dd.MM.yyyy HH:mm") & vbCrLf & _
                        "-----------------------------------------------------------------------------------" & vbCrLf
        End If

        If str.Length = 0 Then
            sProtokol = sProtokol & vbCrLf & "-----------------------------------------------------------------------------------"
        Else
            sProtokol = sProtokol & vbCrLf & str
        End If

    End Sub

#End Region

#Region "Private Function GetRepliesFromFNS(ByRef CountOK As Integer, ByRef sProtokolPath As String) As Boolean "

    ''' <summary>
    ''' Walks the chosen rows in gridDoc.ChosenRowsIndex order, posting each through PR211_UPDATE
    ''' and building the protocol text. Accepted files are then moved or deleted as the radio
    ''' buttons say. CountOK is only incremented, so the caller must pass it in at 0. Any
    ''' file-system failure shows a message and exits at once, returning False with no protocol file
    ''' written and sProtokolPath unchanged.
    ''' </summary>
    Private Function GetRepliesFromFNS(ByRef CountOK As Integer, ByRef sProtokolPath As String) As Boolean
        Dim bResult As Boolean = False
        Dim Protokol As String = ""
        Dim sPathToKvit As String
        Dim sFullDirectoryKvit As String = ""
        Dim FILENAME As String = ""

        Dim FNS_FIO As String = ""
        Dim N_SCHET As String = "" 'outPUT
        Dim strError As String = "" 'outPUT

        Dim ChosenRowNum As Integer
        Dim SelectedRowsNum As Integer = 0

        ' DoEvents inside the loop keeps the window painting the progress text; the caller has
        ' already disabled the inputs, so only repaint and similar events are expected to run.
        Cursor.Current = Windows.Forms.Cursors.WaitCursor

        For Each ChosenRowNum In gridDoc.ChosenRowsIndex
            SelectedRowsNum += 1

            FILENAME = CStr(gridDoc.Rows(ChosenRowNum).Cells("FileName").FormattedValue)
            sPathToKvit = TbPath.Text.Trim & "\" & FILENAME

            ' The NAMER output of PR211_UPDATE lands in FNS_FIO, which the protocol prints as the
            ' client name.
            If PR211_UPDATE(gridDoc.Rows(ChosenRowNum), sPathToKvit, FNS_FIO, N_SCHET, strError) Then

                'Add str In Protokol
                AddStrInProtokol(Protokol, "")
                AddStrInProtokol(Protokol, "Год ЭС: " & gridDoc.Rows(ChosenRowNum).Cells("ES_YEAR").FormattedValue)
                AddStrInProtokol(Protokol, "Номер ЭС за год: " & gridDoc.Rows(ChosenRowNum).Cells("ES_ID").FormattedValue)
                ' Client and account lines are written only when there is no warning; with a
                ' warning (return value 20) a certificate block instead ends with the "Внимание!"
                ' line.
                If strError.Length = 0 Then
                    AddStrInProtokol(Protokol, "Наименование Клиента: " & FNS_FIO)
                    AddStrInProtokol(Protokol, "Номер счета: " & N_SCHET)
                End If
                If gridDoc.Rows(ChosenRowNum).Cells("FNS_REPLY_TYPE").FormattedValue = "Квитанция" Then

                    AddStrInProtokol(Protokol, "Результат обработки: Принята квитанция из ФНС России")
                    AddStrInProtokol(Protokol, vbCrLf & "Характеристики ошибок:" & vbCrLf & GetErrors(CStr(gridDoc.Rows(ChosenRowNum).Cells("FNS_ReplyText").FormattedValue)))

                Else
                    AddStrInProtokol(Protokol, "Результат обработки: Принята справка из ФНС России")
                    ' The certificate text depends on UVED_KOD: "0" means the tax service reports
                    ' no account data, any other accepted value means it does.
                    AddStrInProtokol(Protokol, vbCrLf & IIf(gridDoc.Rows(ChosenRowNum).Cells("UVED_KOD").FormattedValue = "0",
                                                             "Данные о счете в ФНС отсутствуют", "Данные о счете в ФНС имеются"))
                    If strError.Length > 0 Then
                        AddStrInProtokol(Protokol, vbCrLf & "Внимание! " & strError)
                    End If
                End If
                AddStrInProtokol(Protokol, "")
                CountOK += 1

                ' Moving is done as delete-target, copy, delete-source. The silent Kill first
                ' removes an older copy of the same name in the target folder so FileCopy does not
                ' fail on it. The target folder is created on first use.
                If rbMoveKVIT.Checked = True Then

                    If tbNewDirectory.Text.Trim.Length > 0 Then
                        sFullDirectoryKvit = TbPath.Text.Trim & "\" & tbNewDirectory.Text.Trim
                        If Not IO.Directory.Exists(sFullDirectoryKvit) Then
                            Try
                                IO.Directory.CreateDirectory(sFullDirectoryKvit)
                            Catch ex As Exception
                                bResult = False
                                Message.Information("Ошибка при создании каталога " & vbCrLf & sFullDirectoryKvit & vbCrLf & vbCrLf & ex.ToString, Me.Text)
                                Exit Function
                            End Try
                        End If
                    End If

                    Try
                        Kill(sFullDirectoryKvit & "\" & FILENAME)
                    Catch ex As Exception
                    End Try

                    Try
                        FileCopy(sPathToKvit, sFullDirectoryKvit & "\" & FILENAME)
                    Catch ex As Exception
                        bResult = False
                        Message.Information("Ошибка при копировании файла квитанции " & vbCrLf & FILENAME & vbCrLf & _
                                            "из каталога " & TbPath.Text.Trim & vbCrLf & _
                                            "в каталог   " & sFullDirectoryKvit & vbCrLf & vbCrLf & _
                                            ex.ToString, Me.Text)
                        Exit Function
                    End Try

                    Try
                        Kill(sPathToKvit)
                    Catch ex As Exception
                        bResult = False
                        Message.Information("Ошибка при удалении файла квитанции " & vbCrLf & FILENAME & vbCrLf & _
                                            "из каталога " & TbPath.Text.Trim & vbCrLf & vbCrLf & _
                                            ex.ToString, Me.Text)
                        Exit Function
                    End Try
                End If

                ' In delete mode the source file is removed without keeping a copy; the bytes
                ' survive only if chkSaveKvitok sent them to the database.
                If rbDeleteKVIT.Checked = True Then
                    Try
                        Kill(sPathToKvit)
                    Catch ex As Exception
                        bResult = False
                        Message.Information("Ошибка при удалении файла квитанции " & vbCrLf & FILENAME & vbCrLf & _
                                            "из каталога " & TbPath.Text.Trim & vbCrLf & vbCrLf & _
                                            ex.ToString, Me.Text)
                        Exit Function
                    End Try
                End If

            Else
                'Add str In Protokol
                If strError.Length > 0 Then
                    AddStrInProtokol(Protokol, "")
                    AddStrInProtokol(Protokol, "Год ЭС: " & gridDoc.Rows(ChosenRowNum).Cells("ES_YEAR").FormattedValue)
                    AddStrInProtokol(Protokol, "Номер ЭС за год: " & gridDoc.Rows(ChosenRowNum).Cells("ES_ID").FormattedValue)
                    AddStrInProtokol(Protokol, "Наименование Клиента: " & FNS_FIO)
                    AddStrInProtokol(Protokol, "Номер счета: " & N_SCHET)
                    AddStrInProtokol(Protokol, "Файл со справкой / квитанцией: " & sPathToKvit)
                    AddStrInProtokol(Protokol, "Результат обработки: Справка / квитанция из ФНС России не принята")
                    AddStrInProtokol(Protokol, vbCrLf & strError)

                    AddStrInProtokol(Protokol, "")
                End If
            End If

            LbToolBar.Text = "Приём квитанций: обработано " + SelectedRowsNum.ToString + " из " + gridDoc.ChosenRowCount.ToString + " выбранных для приёма квитанций"

            System.Windows.Forms.Application.DoEvents()
        Next

        LbToolBar.Text = ""
        Cursor.Current = Windows.Forms.Cursors.Default

        ' Success means every chosen row was accepted; any rejection makes the result False even
        ' though the loop completed.
        If CountOK = gridDoc.ChosenRowCount Then
            bResult = True
        End If

        ' Формируем протокол
        If Protokol.Length > 0 Then
            sProtokolPath = TbPath.Text.Trim & "\Протокол " & Format(Date.Now, "ddMMyyyyHHmmss") & ".txt"
            File.WriteAllText(sProtokolPath, Protokol, System.Text.Encoding.Default)
        End If

        Return bResult
    End Function

#End Region

#Region "Private Sub btnShowReply_Click(sender As Object, e As EventArgs) Handles btnShowReply.Click "

    ''' <summary>
    ''' Opens the current row's file for reading. Yes converts it from code page 866 to the
    ''' machine's default encoding in a temporary copy before showing it; No opens the original file
    ''' as it is.
    ''' </summary>
    Private Sub btnShowReply_Click(sender As Object, e As EventArgs) Handles btnShowReply.Click

        If gridDoc.CurrentRow IsNot Nothing AndAlso gridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString.Length > 0 Then

            If Message.Question("Открыть файл в кодировке по умолчанию для данного компьютера?", "", True) = System.Windows.Forms.DialogResult.Yes Then
                Dim sTempFileName As String = SpecialDirectory.CreateTempFile("tmp_" & gridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString)
                Dim strFNS_Reply As String = File.ReadAllText(TbPath.Text.Trim & "\" & gridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString, Encoding.GetEncoding(866))

                File.WriteAllText(sTempFileName, strFNS_Reply, Encoding.Default)
                VK.ShowByViewerFromReestr(sTempFileName, Me.Handle, False)
            Else
                VK.ShowByViewerFromReestr(TbPath.Text.Trim & "\" & gridDoc.CurrentRow.Cells("FileName").FormattedValue.ToString, Me.Handle, False)
            End If
        End If

    End Sub

#End Region

#Region "Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click "

    ''' <summary>
    ''' Rescans the folder so the current date filters take effect.
    ''' </summary>
    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click

        FillGrid(TbPath.Text.Trim)

    End Sub

#End Region

#Region "Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click "

    ''' <summary>
    ''' Clears all four date bounds, so FileFiltr lets every matching file through, and reloads the
    ''' list.
    ''' </summary>
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click

        tbD_ES_BEG.Text = ""
        tbD_ES_END.Text = ""

        tbD_REPLY_BEG.Text = ""
        tbD_REPLY_END.Text = ""

        FillGrid(TbPath.Text.Trim)

    End Sub

#End Region

End Class
