' A check-list dialog for the DOP_V codes of Frm321P_ADD. On load it ticks each item whose first
' four characters match a code already in the text box. On closing it writes the ticked codes back
' as a comma-separated list, cut to 28 characters.
Imports BCCAS

Public Class Frm321PAddDOP_V

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub Frm321PAddDOP_V_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim intI As Integer
        Dim strBuf As String = Frm321P_ADD.DOP_V.Text.Trim
        Read_VIDOP_321P(chklbDOP_V, 0)
        Do While strBuf.Length > 0
            For intI = 0 To chklbDOP_V.Items.Count - 1
                If chklbDOP_V.Items(intI).ToString.Trim.Substring(0, 4) = strBuf.Substring(0, 4) Then
                    chklbDOP_V.SetItemChecked(intI, True)
                    Exit For
                End If
            Next

            ' Codes are read as four characters plus a separator. For example, "1234, 5678" leaves
            ' "5678" after the first pass, and then "" ends the loop.
            If strBuf.Trim.Length >= 5 Then
                strBuf = strBuf.Substring(5, strBuf.Trim.Length - 5).Trim
            Else
                strBuf = ""
            End If
        Loop
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub Frm321PAddDOP_V_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Frm321P_ADD.DOP_V.Text = ""
        Dim intI As Integer
        For intI = 0 To chklbDOP_V.CheckedIndices.Count - 1
            If Frm321P_ADD.DOP_V.Text.Trim.Length > 0 Then
                Frm321P_ADD.DOP_V.Text &= ", "
            End If
            Frm321P_ADD.DOP_V.Text &= chklbDOP_V.CheckedItems(intI).ToString.Trim.Substring(0, 4)
        Next
        If Frm321P_ADD.DOP_V.Text.Trim.Length > 28 Then
            Frm321P_ADD.DOP_V.Text = Frm321P_ADD.DOP_V.Text.Trim.Substring(0, 28)
        End If
    End Sub

End Class
