''' <summary>
''' A settings dialog for one of two certificate kinds, chosen by the sender string given to the
''' constructor ("SVO" or "SPD"). On load it selects that kind's tab, disposes the other one and
''' sets the checkbox from the matching global flag. Save writes the checkbox as "1" or "0" to a
''' private ini file and then copies it into that global.
''' </summary>
Public Class FrmPrintSPR
    ''' <summary>
    ''' Set once in the constructor. Load and Save both branch on it, and any value other than "SVO"
    ''' or "SPD" matches no case.
    ''' </summary>
    Private sSender As String = ""

    Public Sub New(ByVal sender As String)

        sSender = sender

        ' Добавьте все инициализирующие действия после вызова
        ' InitializeComponent().
        InitializeComponent()

    End Sub


    Private Sub FrmPrintSPR_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case sSender
            Case "SVO"
                TabList.SelectedTab = TabSVO
                TabSPD.Dispose()
                If gSVO_Fill_D_ACCEPT Then
                    Me.chkSVO_D_ACCEPT.Checked = True
                Else
                    Me.chkSVO_D_ACCEPT.Checked = False
                End If
            Case "SPD"
                TabList.SelectedTab = TabSPD
                TabSVO.Dispose()
                If gSPD_Fill_D_ACCEPT Then
                    Me.chkSPD_D_ACCEPT.Checked = True
                Else
                    Me.chkSPD_D_ACCEPT.Checked = False
                End If
        End Select
        ' The placeholder first page is removed last, so the tab strip shows only the page for this
        ' certificate (under Mono a page selected after the selected one is disposed stays hidden).
        TabNotVisible.Dispose()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Select Case sSender
            Case "SVO"
                ' Only the ini write is guarded. If it fails, control jumps to Lerr, so the global
                ' flag is never changed when the file was not written.
                On Error GoTo Lerr
                If chkSVO_D_ACCEPT.Checked = True Then
                    SetPrivateIni(gAppName, "SVO_Fill_D_ACCEPT", "1", gBCCASSETFileName)
                Else
                    SetPrivateIni(gAppName, "SVO_Fill_D_ACCEPT", "0", gBCCASSETFileName)
                End If
                On Error GoTo 0
                gSVO_Fill_D_ACCEPT = chkSVO_D_ACCEPT.Checked
            Case "SPD"
                On Error GoTo Lerr
                If chkSPD_D_ACCEPT.Checked = True Then
                    SetPrivateIni(gAppName, "SPD_Fill_D_ACCEPT", "1", gBCCASSETFileName)
                Else
                    SetPrivateIni(gAppName, "SPD_Fill_D_ACCEPT", "0", gBCCASSETFileName)
                End If
                On Error GoTo 0
                gSPD_Fill_D_ACCEPT = chkSPD_D_ACCEPT.Checked
        End Select
        ' Also shown for an unmatched sender, where nothing was written.
        MsgBox("Cохранение настроек выполнено.", MsgBoxStyle.Information, Me.Text)
        Exit Sub
Lerr:
        ' This error path shows the file name and Err.Description.
        Beep()
        MsgBox("Ошибка записи информации в файл " & vbCrLf & gBCCASSETFileName & vbCrLf & Err.Description, MsgBoxStyle.Exclamation, _
                "Сообщение об ошибке")
        On Error GoTo 0
    End Sub
End Class
