''' <summary>
''' Which codes of currency operations a list offers. The caller names the list in Tag, and the
''' same name is the VIDOP flag column ("1" = offered) read by Read_VIDOP_ForCheckedListBox_2 and
''' written by VIDOP_UPDATE_PR:
''' KODOP_FOR_KONTRAKT / KODOP_FOR_KREDIT - payments under a PS for a contract / credit agreement,
''' VODOP_FROM_PS - the payment form, VODOP_FROM_308P - 308-P messages,
''' VIDOP_FOR_MONITOR_321P - turnovers of the 321-P monitoring.
''' </summary>
Public Class FrmTunerVIDOP

    Private DS_KODOP As New DataSet

    Private ReadOnly Property PR_NAME() As String
        Get
            Return CStr(Me.Tag).Trim
        End Get
    End Property

    Private Sub FrmTunerVIDOP_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case PR_NAME
            Case "KODOP_FOR_KONTRAKT"
                lblTitle.Text = "Коды видов валютных операций, используемые в платежах по УК (контракты)"
            Case "KODOP_FOR_KREDIT"
                lblTitle.Text = "Коды видов валютных операций, используемые в платежах по УК (кредитные договоры)"
            Case "VODOP_FROM_PS"
                lblTitle.Text = "Коды видов валютных операций, используемые в платежах"
            Case "VODOP_FROM_308P"
                lblTitle.Text = "Коды видов валютных операций, используемые в сообщениях по 308-П"
            Case "VIDOP_FOR_MONITOR_321P"
                lblTitle.Text = "Коды видов валютных операций, используемые при расчете оборотов по 321-П"
        End Select
        ' Audit users may look but not change.
        If BCCAS.Current.User.IsAUDIT Then btnSave.Enabled = False

        ChkListKODOP.Items.Clear()
        If Read_VIDOP_ForCheckedListBox_2(ChkListKODOP, DS_KODOP, "", False, PR_NAME) <> 0 Then
            ChkListKODOP.Items.Clear()
            btnSave.Enabled = False
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim MyDataSet As New DataSet
        Dim MyCommand As SqlClient.SqlDataAdapter
        Dim i As Integer

        Try
            For i = 0 To ChkListKODOP.Items.Count - 1
                ' Rows of DS_KODOP are in the order of the list items.
                MyCommand = New SqlClient.SqlDataAdapter("EXECUTE VIDOP_UPDATE_PR @KOD = @KOD, @PR_NAME = @PR_NAME, @PR = @PR, @RC = 0", gConString)
                MyCommand.SelectCommand.Parameters.AddWithValue("@KOD", DS_KODOP.Tables(0).Rows(i)("KOD").ToString.Trim)
                MyCommand.SelectCommand.Parameters.AddWithValue("@PR_NAME", PR_NAME)
                MyCommand.SelectCommand.Parameters.AddWithValue("@PR", If(ChkListKODOP.GetItemChecked(i), 1, 0))
                MyCommand.SelectCommand.CommandTimeout = gCommandTimeout
                MyDataSet.Clear()
                MyCommand.Fill(MyDataSet)
                If MyDataSet.Tables.Count > 0 AndAlso MyDataSet.Tables(0).Rows.Count > 0 AndAlso CInt(MyDataSet.Tables(0).Rows(0).Item("RC")) <> 0 Then
                    MsgError("Ошибка при изменении признака использования кода вида валютной операции " & DS_KODOP.Tables(0).Rows(i)("KOD").ToString.Trim & ".", Me.Text)
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            MsgError("Ошибка при изменении признака использования кодов видов валютных операций." & vbCrLf & ex.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try
        Me.Close()
    End Sub

    Private Sub btnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectAll.Click
        ChkLstBoxSelectAll(ChkListKODOP)
    End Sub

    Private Sub btnUnSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUnSelectAll.Click
        ChkLstBoxUnSelectAll(ChkListKODOP)
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub
End Class
