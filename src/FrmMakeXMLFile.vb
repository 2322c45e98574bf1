' Lets the user build one XML electronic document for the row selected in the main table. On load
' it reads that row's N_PS value, proposes a file name and puts gPathTemp in the folder box. The
' make button passes the current IDs, the folder and the name to one or more generator functions
' chosen by the global blnFlagMakeXMLFile flags. Those flags must be set before the form opens,
' because Load, Activated and the make handler all read them. Each generator returns 0 on success,
' and any other result stops the handler with an error message.
Option Strict Off

Imports BCCAS.DAL.BaseRepository
Imports ELSANOR.Common
Imports BCCAS.Constant


Public Class FrmMakeXMLFile

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FrmMakeXMLFile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        Dim nResident_Id As Integer = MDI.CurrentID.RESIDENT_ID
        Dim nPs_Id As Integer = MDI.CurrentID.PS_ID
        Dim sPs_Num As String = CType(FFrmMain.GetMDIForm(MDI.MDIForm.UK), MDI.IMDI).Table.CurrentRow.Cells("N_PS").Value.ToString

        Dim sNameXML As String = ""


        If blnFlagMakeXMLFileES_Contrakt = True Or blnFlagMakeXMLFileES_Kredit = True Then
            ' The name is built from fixed character positions, so N_PS needs at least 22
            ' characters and gBankRegNumber at least 9, or Substring throws during Load. The
            ' characters at positions 8, 13, 18 and 20 of N_PS, and 4 of the bank number, are
            ' dropped. For example, N_PS "12345678/1234/1234/1/1" with bank number "1234/5678"
            ' gives "PS12345678_1234_1234_1_1_1234_5678.xml".
            sNameXML = "PS" + sPs_Num.Substring(0, 8) + "_" + sPs_Num.Substring(9, 4) + "_" + sPs_Num.Substring(14, 4) + "_" + sPs_Num.Substring(19, 1) + "_" + sPs_Num.Substring(21, 1) + "_" + gBankRegNumber.Substring(0, 4) + "_" + gBankRegNumber.Substring(5, 4) + ".xml"
        End If

        ' This is tested after the ES check, so if both kinds of flag are set, the VBK prefix
        ' replaces the PS prefix.
        If blnFlagMakeXMLFileVBK_Contrakt = True Or blnFlagMakeXMLFileVBK_Kredit = True Then
            sNameXML = "VBK" + sPs_Num.Substring(0, 8) + "_" + sPs_Num.Substring(9, 4) + "_" + sPs_Num.Substring(14, 4) + "_" + sPs_Num.Substring(19, 1) + "_" + sPs_Num.Substring(21, 1) + "_" + gBankRegNumber.Substring(0, 4) + "_" + gBankRegNumber.Substring(5, 4) + ".xml"
        End If


        ' Only the ES and VBK flags build a name, so with only a PS flag set the box starts empty
        ' and the user must type a name before the make button accepts it.
        tbNameXMLFile.Text = sNameXML
        tbPathXMLFile.Text = gPathTemp

    End Sub

    Private Sub btnFindPathUnPack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindPath.Click

        Dim sPath As String
        Dim Errnum As System.Exception

        ' A trailing backslash is removed so that Dir tests the folder itself. For example,
        ' "C:\Out\" becomes "C:\Out".
        sPath = tbPathXMLFile.Text.Trim
        If sPath.Length > 0 Then
            If Mid(sPath, Len(sPath), 1) = "\" Then
                sPath = Mid(sPath, 1, Len(sPath) - 1)
            End If
            ' Errors from Dir, such as a malformed path, are caught and ignored, so the dialog
            ' still opens without a preset folder.
            Try
                If Len(Trim(Dir(sPath, FileAttribute.Directory))) <> 0 Then
                    FolderBrowserDialog1.SelectedPath = sPath
                End If
            Catch ex As Exception
                Errnum = ex
            End Try
        End If


        Dim res = FolderBrowserDialog1.ShowDialog()


        ' Only OK replaces the text box, so cancelling keeps whatever path was typed.
        If res = Windows.Forms.DialogResult.OK Then
            tbPathXMLFile.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' The checks run in this order: name not blank, folder not blank, and folder exists. Each
    ''' failure shows a message and returns before any file is produced.
    ''' </summary>
    Private Sub btnUnPack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMakeXMLFile.Click

        Dim nRes As Integer = 0

        Dim sNameXMLFile As String = ""
        Dim sPathXMLFile As String = ""
        Dim nResident_Id As Integer = MDI.CurrentID.RESIDENT_ID
        Dim nPs_Id As Integer = MDI.CurrentID.PS_ID
        Dim sPs_Num As String = CType(FFrmMain.GetMDIForm(MDI.MDIForm.UK), MDI.IMDI).Table.CurrentRow.Cells("N_PS").Value.ToString



        sNameXMLFile = tbNameXMLFile.Text.Trim
        sPathXMLFile = tbPathXMLFile.Text.Trim

        If sNameXMLFile.Length = 0 Then
            Beep()
            MsgBox("Не сформировано наименование электронного документа", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If sPathXMLFile.Length = 0 Then
            Beep()
            MsgBox("Не выбран каталог для электронного документа.", MsgBoxStyle.Information, Me.Text)
            tbPathXMLFile.Focus()
            Exit Sub
        End If

        If Mid(sPathXMLFile, Len(sPathXMLFile), 1) = "\" Then
            sPathXMLFile = Mid(sPathXMLFile, 1, Len(sPathXMLFile) - 1)
        End If

        ' Dir returns an empty string when no folder matches, which counts here as "does not
        ' exist".
        If Len(Trim(Dir(sPathXMLFile, FileAttribute.Directory))) = 0 Then
            Beep()
            MsgBox("Каталог для электронного документа не существует.", MsgBoxStyle.Information, Me.Text)
            tbPathXMLFile.Focus()
            Exit Sub
        End If

        'Общая часть для контрактов по ЭС и ПС
        If blnFlagMakeXMLFileES_Contrakt Then
            ' The flags are tested one after another, not as alternatives. If several are set,
            ' each generator runs in turn with the same folder and file name, and the first
            ' non-zero result ends the handler and skips the rest.
            nRes = Make_XML_ES_KONTRAKT_4512U(sPs_Num, nResident_Id, nPs_Id, sPathXMLFile, sNameXMLFile, Now(), LowType.None, "")
            If nRes = 0 Then
                MsgBox("Формирование XML-файла выполнено.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgError("Ошибка при формировании электронного сообщения.", Me.Text)
                ' The cursor is reset here because the generator may have left it in another state
                ' before failing.
                System.Windows.Forms.Cursor.Current = Cursors.Default
                Exit Sub
            End If
        End If

        'Общая часть для кредитов по ЭС и ПС
        If blnFlagMakeXMLFileES_Kredit Then
            nRes = Make_XML_ES_KREDIT_4512U(sPs_Num, nResident_Id, nPs_Id, sPathXMLFile, sNameXMLFile, Now(), LowType.None, "")
            If nRes = 0 Then
                MsgBox("Формирование XML-файла выполнено.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgError("Ошибка при формировании электронного сообщения.", Me.Text)
                System.Windows.Forms.Cursor.Current = Cursors.Default
                Exit Sub
            End If
        End If

        If blnFlagMakeXMLFilePS_Contrakt Then

            nRes = Make_PS_XML_KONTRAKT_138I(sPs_Num, nResident_Id, nPs_Id, sPathXMLFile, sNameXMLFile, Now(), LowType.None, "")

            If nRes = 0 Then
                MsgBox("Формирование XML-файла выполнено.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgError("Ошибка при формировании электронного сообщения.", Me.Text)
                System.Windows.Forms.Cursor.Current = Cursors.Default
                Exit Sub
            End If

        End If

        If blnFlagMakeXMLFileVBK_Contrakt Then

            ' Both sides go through FormatDateForEqual, so the working date from gBaseDate is
            ' compared in the same form as the fixed cutoff. A working date on or after the cutoff
            ' selects the 6663U variant, and an earlier one selects the older generator.
            If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.04.2024") Then
                ' The contract generators take an extra trailing argument, passed as 0 in both
                ' branches. The credit generators below are called without it.
                nRes = Make_XML_VBK_KONTRAKT_181I_6663U(sPs_Num, nResident_Id, nPs_Id, sPathXMLFile, sNameXMLFile, Now(), LowType.None, "", 0)
            Else
                nRes = Make_XML_VBK_KONTRAKT_181I(sPs_Num, nResident_Id, nPs_Id, sPathXMLFile, sNameXMLFile, Now(), LowType.None, "", 0)
            End If

            If nRes = 0 Then
                MsgBox("Формирование XML-файла выполнено.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgError("Ошибка при формировании электронного сообщения.", Me.Text)
                System.Windows.Forms.Cursor.Current = Cursors.Default
                Exit Sub
            End If

        End If

        If blnFlagMakeXMLFilePS_Kredit Then
            nRes = Make_PS_XML_KREDIT_138I(sPs_Num, nResident_Id, nPs_Id, sPathXMLFile, sNameXMLFile, Now(), LowType.None, "")
            If nRes = 0 Then
                MsgBox("Формирование XML-файла выполнено.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgError("Ошибка при формировании электронного сообщения.", Me.Text)
                System.Windows.Forms.Cursor.Current = Cursors.Default
                Exit Sub
            End If

        End If

        If blnFlagMakeXMLFileVBK_Kredit Then

            If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.04.2024") Then
                nRes = Make_XML_VBK_KREDIT_181I_6663U(sPs_Num, nResident_Id, nPs_Id, sPathXMLFile, sNameXMLFile, Now(), LowType.None, "")

            Else
                nRes = Make_XML_VBK_KREDIT_181I(sPs_Num, nResident_Id, nPs_Id, sPathXMLFile, sNameXMLFile, Now(), LowType.None, "")

            End If

            If nRes = 0 Then
                MsgBox("Формирование XML-файла выполнено.", MsgBoxStyle.Information, Me.Text)

            Else
                MsgError("Ошибка при формировании электронного сообщения.", Me.Text)
                System.Windows.Forms.Cursor.Current = Cursors.Default
                Exit Sub
            End If
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' When several flags are true, the last matching one sets the title. The ES flags leave the
    ''' title as designed.
    ''' </summary>
    Private Sub FrmMakeXMLFile_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        If blnFlagMakeXMLFilePS_Contrakt = True Then
            Me.Text = "Сформировать XML-файл ПС (контракты)"
        End If
        If blnFlagMakeXMLFileVBK_Contrakt = True Then
            Me.Text = "Сформировать XML-файл ВБК (контракты)"
        End If
        If blnFlagMakeXMLFilePS_Kredit = True Then
            Me.Text = "Сформировать XML-файл ПС (кредиты)"
        End If
        If blnFlagMakeXMLFileVBK_Kredit = True Then
            Me.Text = "Сформировать XML-файл ВБК (кредиты)"
        End If
    End Sub

    Private Sub FrmMakeXMLFile_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Enter is marked as handled at form level, so it does not go on to default processing.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
        End If

    End Sub

    Private Sub tbNameFileArc_KeyDown(sender As Object, e As KeyEventArgs) Handles tbNameXMLFile.KeyDown
        ' Enter moves focus from the name box to the folder box. The folder box's handler moves it
        ' back, so Enter cycles between the two.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbPathXMLFile.Focus()
        End If
    End Sub

    Private Sub tbPathUnPack_KeyDown(sender As Object, e As KeyEventArgs) Handles tbPathXMLFile.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbNameXMLFile.Focus()
        End If
    End Sub
End Class
