''' <summary>
''' Signatory printed on the VBK (ВБК): an authorised bank official (UPOLNOMB, ПС/ВБК rights) and
''' the position. OK stores them in sFIOVBK / sDOLVBK and in the settings file under the keys
''' ReadBCCASSET reads (FIOVBK, DOLVBK).
''' </summary>
Public Class FrmPodpisVBK
    Inherits System.Windows.Forms.Form

    Private DS_FIO As New DataSet
    Friend WithEvents cmbFIO As New ComboBox With {.Location = New Point(96, 12), .Size = New Size(300, 21)}
    Friend WithEvents tbDOL As New TextBox With {.Location = New Point(96, 40), .Size = New Size(300, 20)}
    Friend WithEvents btnOK As New Button With {.Text = "Сохранить", .Location = New Point(216, 72), .Size = New Size(88, 23), .DialogResult = DialogResult.OK}
    Friend WithEvents btnCancel As New Button With {.Text = "Отмена", .Location = New Point(308, 72), .Size = New Size(88, 23), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Me.Text = "Подпись ВБК"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(408, 104)
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {New Label With {.Text = "ФИО", .Location = New Point(8, 15), .AutoSize = True}, cmbFIO,
                                            New Label With {.Text = "Должность", .Location = New Point(8, 43), .AutoSize = True}, tbDOL, btnOK, btnCancel})
    End Sub

    Private Sub FrmPodpisVBK_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ReadUpolnomB(cmbFIO, DS_FIO, "FIO", "PR_PS")
        cmbFIO.Text = sFIOVBK
        tbDOL.Text = sDOLVBK
    End Sub

    Private Sub cmbFIO_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbFIO.SelectedIndexChanged
        If cmbFIO.SelectedIndex >= 0 AndAlso Not IsDBNull(DS_FIO.Tables(0).Rows(cmbFIO.SelectedIndex).Item("DOL")) Then
            tbDOL.Text = DS_FIO.Tables(0).Rows(cmbFIO.SelectedIndex).Item("DOL").ToString.Trim
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        sFIOVBK = cmbFIO.Text.Trim
        sDOLVBK = tbDOL.Text.Trim
        INIFILES.SetPrivateIni(gAppName, "FIOVBK", sFIOVBK, gBCCASSETFileName)
        INIFILES.SetPrivateIni(gAppName, "DOLVBK", sDOLVBK, gBCCASSETFileName)
    End Sub

End Class
