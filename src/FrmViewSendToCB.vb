' Lets the user pick a prepared file for sending to the Central Bank of Russia and shows its text.
' The form's Tag, trimmed and compared without regard to case against fixed form names, sets the
' window caption on load and, when browsing, the dialog title, filter and start folder. The chosen
' path passes through tbNameFile to the view handler, which checks it, picks a code page and loads
' the whole file into the rich text box.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Public Class FrmViewSendToCB

    Private Sub FrmViewSendToCB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the Tag matches none of the names, the caption set in the designer stays.
        Dim nmTag As String = Me.Tag.ToString.Trim.ToUpper

        If nmTag = "FrmDBValOper".ToUpper Then
            Me.Text = "Просмотр подготовленной информации из базы данных по валютным операциям для передачи в ЦБ России"
        ElseIf nmTag = "Frm664".ToUpper Then
            Me.Text = "Просмотр подготовленной информации (отчётность по форме 0409664) для передачи в ЦБ России"
        ElseIf nmTag = "Frm308P".ToUpper Then
            Me.Text = "Просмотр подготовленной информации (308-П) для передачи в ЦБ России"
        End If
    End Sub

    Private Sub btnFindArcFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindFile.Click
        ' Builds the bank code from characters 0–3 and 5–8, dropping the one at index 4, so
        ' "1234/0001" gives "12340001". gBankRegNumber needs at least nine characters or Substring
        ' throws.
        Dim nmBank As String = gBankRegNumber.Substring(0, 4) & gBankRegNumber.Substring(5, 4)
        Dim nmTag As String = Me.Tag.ToString.Trim.ToUpper

        If nmTag = "FrmDBValOper".ToUpper Then
            OpenFileDialog1.Title = "Выбор файла Базы данных по валютным операциям"
            OpenFileDialog1.Filter = "Файлы Базы данных по валютным операциям " & _
                                     "(" & nmBank & ".W??)|" & nmBank & ".W??"
            OpenFileDialog1.InitialDirectory = gPathCentralBank & "\"
        ElseIf nmTag = "Frm664".ToUpper Then
            OpenFileDialog1.Title = "Выбор файла с отчётностью по форме 0409664"
            OpenFileDialog1.Filter = "Файлы с трёхдневной отчётностью|pv??????.???|" & _
                                     "Файлы с декадной отчётностью|pl??????.???|" & _
                                     "Файлы с месячной отчётностью|pk??????.???|" & _
                                     "Файлы с ежемесячной отчётностью до июля 2015|" & nmBank & ".o??|" & _
                                     "Все файлы|*.*"
            OpenFileDialog1.InitialDirectory = gPathF664 & "\"
        ElseIf nmTag = "Frm4498U".ToUpper Then  'НАРУШЕНИЯ (4498-У)
            OpenFileDialog1.Title = "Выбор файла с нарушениями (4498-У)"
            OpenFileDialog1.Filter = "Файлы с нарушениями (4498-У) " & _
                                     "(" & nmBank & ".N??)|" & nmBank & ".N??"
            OpenFileDialog1.InitialDirectory = gPathToES4498U & "\"
        End If

        ' The text box changes only when the user confirms, so cancelling keeps the earlier path.
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.tbNameFile.Text = OpenFileDialog1.FileName
        End If
        OpenFileDialog1.Dispose()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        Dim nmFile As String = tbNameFile.Text.Trim
        Dim win1251 As Encoding = Encoding.GetEncoding(1251)

        If Len(nmFile) = 0 Then
            Beep()
            MsgBox("Не был выбран файл с электронным сообщением.", _
                   MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        If Not System.IO.File.Exists(nmFile) Then
            Beep()
            MsgBox("Не найден файл " & nmFile, MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' Names of eight digits plus ".o" and two digits, such as 12340001.o15, are read as code
        ' page 866. This matches the older monthly 0409664 filter. Every other file is read as
        ' 1251.
        If Regex.IsMatch(Path.GetFileName(nmFile), "^\d{8}\.o\d{2}$", RegexOptions.IgnoreCase) Then
            win1251 = Encoding.GetEncoding(866)
        End If

        ' Any read error is shown with the full exception text, and the box keeps its earlier
        ' contents.
        Try
            Dim rdr As New StreamReader(nmFile, win1251)

            rtbDB_VAL_OPR.Text = rdr.ReadToEnd
            rdr.Close()
        Catch ex As Exception
            MsgError("Ошибка чтения информации из файла " & nmFile & vbCrLf & ex.ToString, Me.Text)
        End Try
    End Sub
End Class
