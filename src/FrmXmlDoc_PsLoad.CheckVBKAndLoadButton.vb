' Checks a record through a stored procedure and routes the Load button to one of three load
' paths. CheckVBK returns True only when the procedure succeeds with return value 0; otherwise
' errorMsg gets the procedure's output text or the execution error. bLoad_Click chooses single
' load, multi accept or multi load from the selected tab and checkbox.
Imports BCCAS
Imports BCCAS.Security
Imports System.Security.Cryptography
Imports ClosedXML.Excel
Imports System.Data.SqlClient

Partial Public Class FrmXmlDoc_PsLoad
    Inherits System.Windows.Forms.Form

#Region " CONTROL CHECK "

    Private Function CheckVBK(N_PS As String, XML_VBK_ID As Integer, ByRef errorMsg As String) As Boolean
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("", CommandType.StoredProcedure)
        ' The 20th character of N_PS picks the procedure: "5" or "6" selects the credit check,
        ' anything else the contract check; a shorter N_PS throws.
        If N_PS.Chars(19) = "5"c Or N_PS.Chars(19) = "6"c Then
            cmd.CommandText = "dbo.XML_VBK_CREDIT_CHECK"
        Else
            cmd.CommandText = "dbo.XML_VBK_CONTRACT_CHECK"
        End If
        cmd.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        cmd.Parameters.AddWithValue("@XML_VBK_ID", XML_VBK_ID)
        cmd.Parameters.Add("@CHECK_ERROR", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
        Dim result As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If result.Status = ExecuteCommandStatus.Success Then
            If result.ReturnValue = 0 Then
                errorMsg = ""
                Return True
            Else
                ' A nonzero return value means the check failed, and the reason comes from the
                ' output parameter.
                errorMsg = cmd.Parameters("@CHECK_ERROR").Value.ToString()
            End If
        Else
            errorMsg = result.Error.Message
        End If
        Return False
    End Function
#End Region

#Region " LOADS "

    Private Sub bLoad_Click(sender As System.Object, e As System.EventArgs) Handles btnLoad.Click
        ' transactionMode is False only when Control is the sole modifier held; Ctrl+Shift still
        ' gives True.
        Dim transactionMode As Boolean = Not (ModifierKeys = Keys.Control)

        If tabsPreview.SelectedTab.Name = tabOne.Name Then
            ' On one
            If LoadOne(transactionMode) Then Me.Close()
            Exit Sub
        End If

        If cbAcceptVBK.Checked Then
            ' On multi
            AcceptMulti(transactionMode)
            Exit Sub
        End If

        ' On multi
        LoadMulti(transactionMode)
    End Sub
#End Region

End Class
