' Lets the user inspect packages prepared for the central bank: pick an ARJ archive, unpack it
' with ARJ32 into a chosen folder, then open a cover-letter text file in Notepad or an XML
' document in Internet Explorer with its XSL stylesheet. Three global flags,
' blnFlagViewSendCB_VBK, blnFlagViewSendCB_PS and blnFlagViewSendCB_KR, select the document kind.
' Each handler tests them in the order VBK, PS, KR, so when more than one is set the last one
' decides titles, filters and file names. The archive path in tbNameFileArc and the folder in
' tbPathUnPack are the shared state: unpacking and the cover-letter viewer read both, while the
' XML viewer uses only the folder as its dialog's starting point. Unpacking should come before
' viewing, since the viewers look in the unpack folder, but no handler enforces that order.
Option Strict Off
Option Explicit On

Imports BCCAS
Imports System
Imports System.IO

Public Class FrmViewSendCB_PS
    Private Sub btnFindArcFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindArcFile.Click
        Dim strTemp01 As String

        ' Builds the eight-character bank code used in the file masks from characters 1–4 and 6–9
        ' of gBankRegNumber, skipping the fifth, so a value such as "1234_5678" yields "12345678".
        ' Mid does not fail past the end of the string, so a shorter value just gives a shorter
        ' code.
        strTemp01 = Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4)

        ' The three blocks are separate Ifs, not ElseIf. When no flag is set, the dialog keeps
        ' whatever title and filter it already had.
        If blnFlagViewSendCB_VBK Then
            OpenFileDialog1.Title = "Выбор архивного файла Ведомостей банковского контроля"
            OpenFileDialog1.Filter = "Архивы Ведомостей (VBK" & strTemp01 & "*.ARJ;ZVBK" & strTemp01 & "*.ARJ)|VBK" & strTemp01 & "*ARJ;ZVBK" & strTemp01 & "*ARJ"
        End If

        If blnFlagViewSendCB_PS Then
            OpenFileDialog1.Title = "Выбор архивного файла Паспортов сделок"
            OpenFileDialog1.Filter = "Архивы ПC (PS" & strTemp01 & "*.ARJ)|PS" & strTemp01 & "*ARJ"
        End If

        If blnFlagViewSendCB_KR Then
            OpenFileDialog1.Title = "Выбор архивного файла ПC и ВБК (кредитные договоры)"
            OpenFileDialog1.Filter = "Архивы ПC и ВБК (KR_" & strTemp01 & "*.ARJ;ZKR" & strTemp01 & "*.ARJ)|KR_" & strTemp01 & "*ARJ;ZKR" & strTemp01 & "*ARJ"
        End If

        ' The dialog starts in gPathCentralBank. Choosing a file only fills tbNameFileArc and
        ' nothing is unpacked yet; Cancel leaves the text box unchanged.
        OpenFileDialog1.InitialDirectory = gPathCentralBank & "\"

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbNameFileArc.Text = OpenFileDialog1.FileName
        End If

        OpenFileDialog1.Dispose()

    End Sub

    Private Sub FrmViewSendCB_PS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub btnFindPathUnPack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindPathUnPack.Click
        Dim DirTemp01 As String
        Dim ex As Exception

        DirTemp01 = Trim(tbPathUnPack.Text)

        If Len(DirTemp01) > 0 Then
            ' A trailing backslash is removed before the existence test, so "C:\Out\" is checked
            ' as "C:\Out".
            If Mid(DirTemp01, Len(DirTemp01), 1) = "\" Then
                DirTemp01 = Mid(DirTemp01, 1, Len(DirTemp01) - 1)
            End If

            Try
                ' Dir returns a non-empty name when something exists at that path. A malformed
                ' path throws instead, and the empty Catch then lets the browser open at its
                ' previous selection rather than failing.
                If Len(Trim(Dir(DirTemp01, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = DirTemp01
                End If
            Catch ex
            End Try
        End If

        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tbPathUnPack.Text = FolderBrowserDialog1.SelectedPath
        End If

        FolderBrowserDialog1.Dispose()

    End Sub

    Private Sub btnUnPack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnPack.Click
        '===
        Dim pTemp01 As New System.Diagnostics.Process
        Dim strTemp_00 As String
        Dim strTemp_01 As String
        Dim strTemp_02 As String
        Dim ex As Exception
        '===
        strTemp_00 = Trim(tbNameFileArc.Text)
        strTemp_01 = Trim(tbPathUnPack.Text)

        ' Validation runs in a fixed order: archive named, archive exists, folder named, folder
        ' exists, ARJ32 present. Each failure beeps, explains and, where a text box is at fault,
        ' moves focus to it before leaving.
        If Len(strTemp_00) = 0 Then
            Beep()
            MsgBox("Не выбран архивный файл.", MsgBoxStyle.Information, Text)
            tbNameFileArc.Focus()
            Exit Sub
        End If

        If Not File.Exists(strTemp_00) Then
            Beep()
            MsgBox("Не найден архивный файл " & strTemp_00, MsgBoxStyle.Information, Text)
            tbNameFileArc.Focus()
            Exit Sub
        End If

        If Len(strTemp_01) = 0 Then
            Beep()
            MsgBox("Не выбран каталог для разархивации.", MsgBoxStyle.Information, Text)
            tbPathUnPack.Focus()
            Exit Sub
        End If

        ' The trailing backslash is stripped once here because the Dir test needs the bare folder
        ' and the command line below appends its own separator.
        If Mid(strTemp_01, Len(strTemp_01), 1) = "\" Then
            strTemp_01 = Mid(strTemp_01, 1, Len(strTemp_01) - 1)
        End If

        If Len(Trim(Dir(strTemp_01, FileAttribute.Directory))) = 0 Then
            Beep()
            MsgBox("Каталог для разархивации не существует.", MsgBoxStyle.Information, Text)
            tbPathUnPack.Focus()
            Exit Sub
        End If

        ' ARJ32.EXE is expected in the application folder gAppBCCASPath. The separator is added
        ' only when that path does not already end in a backslash, so "C:\App" and "C:\App\" both
        ' give "C:\App\ARJ32.EXE".
        If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
            strTemp_02 = gAppBCCASPath & "ARJ32.EXE"
        Else
            strTemp_02 = gAppBCCASPath & "\ARJ32.EXE"
        End If

        If Not File.Exists(strTemp_02) Then
            Beep()
            MsgBox("Не найден файл " & strTemp_02 & vbCrLf & "Разархивация информации не выполнена.", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If

        Try
            ' ARJ32 "e -y" extracts files without their stored paths and answers yes to every
            ' prompt. The last three characters of the archive name become "*", so
            ' "PS12345678001.ARJ" is passed as "PS12345678001.*" and every file sharing that base
            ' name is included. The paths are quoted so spaces survive, and Wait=True blocks the
            ' form until ARJ32 exits. The folder ends in a backslash, doubled so the closing quote
            ' stays a quote, or ARJ32 reads it as a file mask.
            Shell("""" & strTemp_02 & """ e -y """ & Mid(strTemp_00, 1, Len(strTemp_00) - 3) & "*"" """ & Trim(strTemp_01) & "\\""", AppWinStyle.Hide, True)

            ' The status panel is reset to a blank on success and on failure alike.
            StatusBarPanel1.Text = " "

        Catch ex
            StatusBarPanel1.Text = " "

            ' MsgError receives the full exception text, stack included, after the message.
            Common.MsgError("Ошибка при разархивации." & vbCrLf & ex.ToString, Text)

            Exit Sub
        End Try

        ' Reached whenever Shell returns without an exception.
        MsgBox("Разархивация выполнена.", MsgBoxStyle.Information, Text)
    End Sub

    Private Sub btnViewXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewXML.Click
        ' Stays "" when the KR flag is set; that branch uses the fixed names ps_kr.xsl and
        ' vbk_kr.xsl instead.
        Dim strXSLFileName As String = ""

        Dim ArcFileNameTemp01 As String
        Dim PathToUnPackTemp01 As String
        Dim PathIExplorerTemp01 As String
        Dim FileIExplorerTemp01 As String
        Dim XMLFileTemp01 As String
        Dim PathXMLFileTemp01 As String
        Dim XSLFileAppTemp01 As String
        Dim pTemp01 As New System.Diagnostics.Process

        PathToUnPackTemp01 = Trim(tbPathUnPack.Text)

        If Len(PathToUnPackTemp01) = 0 Then
            Beep()
            MsgBox("Не выбран каталог для разархивации архивных файлов.", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        ' The XML dialog opens in the unpack folder, with a backslash ensured at the end, but the
        ' user may still pick a file anywhere.
        If Mid(PathToUnPackTemp01, Len(PathToUnPackTemp01), 1) = "\" Then
            OpenFileDialog2.InitialDirectory = PathToUnPackTemp01
        Else
            OpenFileDialog2.InitialDirectory = PathToUnPackTemp01 & "\"
        End If

        '===
        ' Выбираем файл XML
        '---
        ArcFileNameTemp01 = Mid(gBankRegNumber, 1, 4) & Mid(gBankRegNumber, 6, 4)

        If blnFlagViewSendCB_VBK Then
            OpenFileDialog2.Title = "Выбор электронного документа с информацией Ведомости банковского контроля"
            OpenFileDialog2.Filter = "Электронный документ (VBK" & ArcFileNameTemp01 & "*.XML)|VBK" & ArcFileNameTemp01 & "*.XML"
            strXSLFileName = "vbk_ei.xsl"
        End If

        If blnFlagViewSendCB_PS Then
            OpenFileDialog2.Title = "Выбор электронного документа с информацией Паспорта сделки"
            OpenFileDialog2.Filter = "Электронный документ (PS" & ArcFileNameTemp01 & "*.XML)|PS" & ArcFileNameTemp01 & "*.XML"
            strXSLFileName = "ps_ei.xsl"
        End If

        If blnFlagViewSendCB_KR Then
            OpenFileDialog2.Title = "Выбор электронного документа с информацией ПС или ВБК"
            ' For KR the filter offers two entries, PS and VBK documents, and the user switches
            ' between them in the dialog.
            OpenFileDialog2.Filter = "Электронный документ ПС (PS" & ArcFileNameTemp01 & "*.XML)|PS" & ArcFileNameTemp01 & "*.XML|Электронный документ ВБК (VBK" & ArcFileNameTemp01 & "*.XML)|VBK" & ArcFileNameTemp01 & "*.XML"

        End If


        ' The dialog is disposed on both paths. Cancel ends the action without a message.
        If OpenFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then
            XMLFileTemp01 = OpenFileDialog2.FileName

            OpenFileDialog2.Dispose()
        Else
            OpenFileDialog2.Dispose()
            Exit Sub
        End If

        XMLFileTemp01 = Trim(XMLFileTemp01)

        If Len(XMLFileTemp01) = 0 Then
            Beep()
            MsgBox("Не был выбран файл с электронным документом.", MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        ' Проверяем наличие файла

        If Not File.Exists(XMLFileTemp01) Then
            Beep()
            MsgBox("Не найден файл " & XMLFileTemp01, MsgBoxStyle.Information, Text)
            Exit Sub
        End If

        ' Проверяем наличие iexplorer

        PathIExplorerTemp01 = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\Internet Explorer"

        ' Internet Explorer is looked for first under the Program Files special folder and only
        ' then in gPathIExplorer. An empty gPathIExplorer ends the action, reporting the first
        ' path tried.
        FileIExplorerTemp01 = PathIExplorerTemp01 & "\iexplore.exe"

        If Not File.Exists(FileIExplorerTemp01) Then

            ' The global itself is trimmed here, so later readers see the trimmed value.
            gPathIExplorer = Trim(gPathIExplorer)

            If Len(Trim(gPathIExplorer)) = 0 Then
                Beep()
                MsgBox("Не найден файл " & FileIExplorerTemp01, MsgBoxStyle.Information, Text)
                Exit Sub
            End If

            If Mid(gPathIExplorer, Len(gPathIExplorer), 1) = "\" Then
                FileIExplorerTemp01 = gPathIExplorer & "iexplore.exe"
            Else
                FileIExplorerTemp01 = gPathIExplorer & "\iexplore.exe"
            End If

            If Not File.Exists(FileIExplorerTemp01) Then
                Beep()
                MsgBox("Не найден файл " & FileIExplorerTemp01, MsgBoxStyle.Information, Text)
                Exit Sub
            End If

        End If

        ' Проверяем наличие файла XSL в каталоге с формируемым XML

        PathXMLFileTemp01 = Path.GetDirectoryName(XMLFileTemp01)

        ' Ensures the XML folder ends in a backslash before file names are appended, so "C:\Out"
        ' becomes "C:\Out\". A root such as "C:\" already ends in one and is left as is.
        If Mid(PathXMLFileTemp01, Len(PathXMLFileTemp01), 1) <> "\" Then
            PathXMLFileTemp01 = PathXMLFileTemp01 & "\"
        End If

        ' For KR both stylesheets are placed beside the XML, since either a PS or a VBK document
        ' may have been chosen. A copy that already exists there is kept rather than replaced by
        ' the application's copy.
        If blnFlagViewSendCB_KR Then

            If Not File.Exists(PathXMLFileTemp01 & "ps_kr.xsl") Then

                If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
                    XSLFileAppTemp01 = gAppBCCASPath & "ps_kr.xsl"
                Else
                    XSLFileAppTemp01 = gAppBCCASPath & "\ps_kr.xsl"
                End If

                If Not File.Exists(XSLFileAppTemp01) Then
                    Beep()
                    MsgBox("Не найден файл " & XSLFileAppTemp01, MsgBoxStyle.Information, Text)
                    Exit Sub
                End If

                FileCopy(XSLFileAppTemp01, PathXMLFileTemp01 & "ps_kr.xsl")

            End If

            If Not File.Exists(PathXMLFileTemp01 & "vbk_kr.xsl") Then

                If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
                    XSLFileAppTemp01 = gAppBCCASPath & "vbk_kr.xsl"
                Else
                    XSLFileAppTemp01 = gAppBCCASPath & "\vbk_kr.xsl"
                End If

                If Not File.Exists(XSLFileAppTemp01) Then
                    Beep()
                    MsgBox("Не найден файл " & XSLFileAppTemp01, MsgBoxStyle.Information, Text)
                    Exit Sub
                End If

                FileCopy(XSLFileAppTemp01, PathXMLFileTemp01 & "vbk_kr.xsl")

            End If

        Else
            ' Other kinds need the single stylesheet chosen by the flag above. The same rule
            ' applies: copy from gAppBCCASPath only when the XML folder lacks it.
            If Not File.Exists(PathXMLFileTemp01 & strXSLFileName) Then

                If Mid(Trim(gAppBCCASPath), Len(Trim(gAppBCCASPath)), 1) = "\" Then
                    XSLFileAppTemp01 = gAppBCCASPath & strXSLFileName
                Else
                    XSLFileAppTemp01 = gAppBCCASPath & "\" & strXSLFileName
                End If


                If Not File.Exists(XSLFileAppTemp01) Then
                    Beep()
                    MsgBox("Не найден файл " & XSLFileAppTemp01, MsgBoxStyle.Information, Text)
                    Exit Sub
                End If

                FileCopy(XSLFileAppTemp01, PathXMLFileTemp01 & strXSLFileName)

            End If
        End If

        Try
            ' The browser is started with the XML path in quotes, so spaces survive. Its working
            ' directory is the browser's own folder. The form does not wait for it to exit.
            pTemp01.StartInfo.FileName = FileIExplorerTemp01
            pTemp01.StartInfo.WorkingDirectory = Path.GetDirectoryName(FileIExplorerTemp01)
            pTemp01.StartInfo.Arguments = """" & XMLFileTemp01 & """"
            pTemp01.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            pTemp01.Start()
        Catch ex As Exception
            Common.MsgError("Ошибка при просмотре файла " & XMLFileTemp01 & vbCrLf & ex.ToString, Text)
        End Try


    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub btnFindPathUnPack_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindPathUnPack.LostFocus

    End Sub

    Private Sub btnFindArcFile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindArcFile.LostFocus

    End Sub

    Private Sub btnViewReMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewReMark.Click
        Dim ArcFileNameTemp01 As String
        Dim ArcFileNameTemp02 As String
        Dim PathToUnPackTemp01 As String
        Dim FileReMarkTemp01 As String
        Dim ex As Exception

        ' Applies the same archive and folder checks as unpacking, because the cover letter is
        ' looked for in the unpack folder and its name comes from the archive.
        ArcFileNameTemp01 = Trim(tbNameFileArc.Text)
        PathToUnPackTemp01 = Trim(tbPathUnPack.Text)

        If Len(ArcFileNameTemp01) = 0 Then
            Beep()
            MsgBox("Не выбран архивный файл.", MsgBoxStyle.Information, Text)
            tbNameFileArc.Focus()
            Exit Sub
        End If

        If Not File.Exists(ArcFileNameTemp01) Then
            Beep()
            MsgBox("Не найден архивный файл " & ArcFileNameTemp01, MsgBoxStyle.Information, Text)
            tbNameFileArc.Focus()
            Exit Sub
        End If

        If Len(PathToUnPackTemp01) = 0 Then
            Beep()
            MsgBox("Не выбран каталог для разархивации.", MsgBoxStyle.Information, Text)
            tbPathUnPack.Focus()
            Exit Sub
        End If

        If Mid(PathToUnPackTemp01, Len(PathToUnPackTemp01), 1) = "\" Then
            PathToUnPackTemp01 = Mid(PathToUnPackTemp01, 1, Len(PathToUnPackTemp01) - 1)
        End If

        If Len(Trim(Dir(PathToUnPackTemp01, FileAttribute.Directory))) = 0 Then
            Beep()
            MsgBox("Каталог для разархивации не существует.", MsgBoxStyle.Information, Text)
            tbPathUnPack.Focus()
            Exit Sub
        End If

        '===
        ' Имя архивного файла
        '---
        ArcFileNameTemp02 = Path.GetFileNameWithoutExtension(ArcFileNameTemp01)

        ' KR always uses the fixed name re_KR.TXT. Other kinds use "re_" plus the archive's base
        ' name, so "C:\CB\PS12345678001.ARJ" with folder "C:\Out" gives
        ' "C:\Out\re_PS12345678001.TXT".
        If blnFlagViewSendCB_KR Then

            If Mid(Trim(PathToUnPackTemp01), Len(Trim(PathToUnPackTemp01)), 1) = "\" Then
                FileReMarkTemp01 = PathToUnPackTemp01 & "re_KR.TXT"
            Else
                FileReMarkTemp01 = PathToUnPackTemp01 & "\re_KR.TXT"
            End If

        Else

            If Mid(Trim(PathToUnPackTemp01), Len(Trim(PathToUnPackTemp01)), 1) = "\" Then
                FileReMarkTemp01 = PathToUnPackTemp01 & "re_" & ArcFileNameTemp02 & ".TXT"
            Else
                FileReMarkTemp01 = PathToUnPackTemp01 & "\re_" & ArcFileNameTemp02 & ".TXT"
            End If

        End If

        ' A missing cover letter is reported with the full path that was tried.
        If Not File.Exists(FileReMarkTemp01) Then
            Beep()
            MsgBox("Не найден файл сопроводительного письма " & FileReMarkTemp01, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Sub
        End If

        Try
            ' Notepad is started without waiting, and NormalNoFocus leaves focus on this form.
            Shell("notepad.exe " & FileReMarkTemp01, AppWinStyle.NormalNoFocus, False)

        Catch ex
            Common.MsgError("Ошибка при просмотре файла сопроводительного письма " & FileReMarkTemp01 & vbCrLf & ex.ToString, Text)

            Exit Sub
        End Try

    End Sub

    Private Sub FrmViewSendCB_PS_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' The title is reset on every activation, so it tracks the flags as they stand whenever
        ' the form comes to the front. When several flags are set, the KR title wins.
        If blnFlagViewSendCB_VBK Then
            Text = "Просмотр подготовленной информации ВБК (контракты) для передачи в ЦБ России"
        End If

        If blnFlagViewSendCB_PS Then
            Text = "Просмотр подготовленной информации ПС (контракты) для передачи в ЦБ России"
        End If

        If blnFlagViewSendCB_KR Then
            Text = "Просмотр подготовленной информации ПС и ВБК (кредитные договоры) для передачи в ЦБ России"
        End If
    End Sub

    Private Sub FrmViewSendCB_PS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter key presses reaching the form are marked handled, so they are not processed
        ' further as characters.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbNameFileArc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNameFileArc.KeyDown
        ' Enter in the archive box moves focus to the folder box.
        If e.KeyCode = Keys.Return Then
            e.Handled = True
            tbPathUnPack.Focus()
        End If
    End Sub

    Private Sub tbPathUnPack_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathUnPack.KeyDown
        ' Enter in the folder box returns focus to the archive box, so repeated Enter alternates
        ' between the two fields.
        If e.KeyCode = Keys.Return Then
            e.Handled = True

            tbNameFileArc.Focus()
        End If
    End Sub

End Class
