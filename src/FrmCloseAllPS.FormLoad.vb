' Sets up the form on load by filling the group and closing-reason lists, choosing defaults and
' loading the grid, and lets the user pick a save folder in a dialog that starts at the typed
' folder when it exists.
Imports ClosedXML
Imports ClosedXML.Excel
Imports System.Web
Imports System.Data.OleDb
Imports System.IO
Imports BCCAS.Data
Partial Public Class FrmCloseAllPS
    Inherits System.Windows.Forms.Form

    Private Sub FrmCloseAllPS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i%
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        ' This entry is added before the groups are read, so it sits at index 0, which becomes the
        ' default.
        cmbGroups.Items.Add("< все >")
        i = Read_Groups(cmbGroups, DS_Groups)
        cmbGroups.SelectedIndex = 0

        cmbO_CLOSE.Items.Clear()
        For i = 0 To O_CLOSE_181I.Count - 1
            cmbO_CLOSE.Items.Add(O_CLOSE_181I(i))
        Next
        cmbO_CLOSE.Text = ""
        ArrayOsnClosePS = O_CLOSE_181I_DESC

        SetLabelsBold(Me)
        TabPS_Close.SelectedIndex = 0
        cmbResidents.Focus()
        chkDoc.Checked = True
        FillGridPS()
    End Sub

    ''' <summary>
    ''' выбираем папку сохранения файла
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BtnFolderBrowser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFolderBrowser.Click
        Dim path As String = tbPathToFile.Text.Trim
        If path.Length > 0 Then
            ' A trailing backslash is dropped, so "C:\out\" is checked as "C:\out".
            If path.Substring(path.Length - 1, 1) = "\" Then path = path.Substring(0, path.Length - 1)
            Try
                ' Dir returns an empty string when the folder is missing; the dialog then keeps
                ' its own start folder, and errors are ignored.
                If Dir(path, FileAttribute.Directory).Trim.Length = 0 Then
                Else
                    FolderBrowserDialog1.SelectedPath = path
                End If
            Catch ex As Exception
            End Try
        End If

        ' Cancelling leaves the text box unchanged.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            tbPathToFile.Text = FolderBrowserDialog1.SelectedPath
        End If
        FolderBrowserDialog1.Dispose()
    End Sub

End Class
