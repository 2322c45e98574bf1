''' <summary>
''' Lets the user pick which payment sources (chkDocsVision, chkBISkvit, chkHands) feed form
''' 0409402, and stores that choice as one code from "1" to "7". On load, FillParam reads the F402
''' parameter group through a stored procedure and FillForm sets the boxes from F402_TYPE_LOAD. On
''' save, DefParam turns the boxes back into a code and TUNER_0409XXX_SetValue writes it. The code
''' works like a bit mask: chkHands adds 1, chkBISkvit adds 2 and chkDocsVision adds 4. Audit users
''' get a disabled Save button.
''' </summary>
Public Class FrmTunerF402
    Dim NameForm As String = "F402"

    Private Sub FrmTunerF402_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If BCCAS.Current.User.IsAUDIT Then btnSave.Enabled = False
        DefValueParam()
    End Sub

    Private Sub DefValueParam()
        FillParam()
    End Sub


    Private Sub FillParam()
        Dim i As Integer
        Dim ds As New DataSet
        Dim da As System.Data.SqlClient.SqlDataAdapter
        ' Defaults to "7" (all three sources) when no F402_TYPE_LOAD row comes back.
        Dim TypeLoad As String = "7"

        Try
            da = New SqlClient.SqlDataAdapter("EXECUTE TUNER_0409XXX_SELECT_BY_GROUP_NAME  @BANK_ID      = @BANK_ID" & _
                                              ",  @UID          = @UID" & _
                                              ",  @GROUP_NAME   = @GROUP_NAME", gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            da.SelectCommand.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
            da.SelectCommand.Parameters.AddWithValue("@GROUP_NAME", NameForm)

            da.SelectCommand.CommandTimeout = gCommandTimeout

            da.Fill(ds)
            With ds.Tables(0)
                For i = 0 To .Rows.Count - 1
                    ' If several rows carry the same name, the last one read wins.
                    Select Case .Rows(i).Item("P_NAME").ToString()
                        Case "F402_TYPE_LOAD"
                            TypeLoad = .Rows(i).Item("P_VALUE").ToString().Trim()
                    End Select
                Next
            End With

            FillForm(TypeLoad)

        Catch ex As Exception
            MsgError("Ошибка при заполнении формы." & vbNewLine & ex.Message.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub


    Private Sub FillForm(ByVal TypeLoad As String)

        ' All boxes are cleared first, so an unknown code leaves none of them checked.
        chkDocsVision.Checked = False
        chkBISkvit.Checked = False
        chkHands.Checked = False

        ' Each code is the sum of its boxes' weights, with chkHands = 1, chkBISkvit = 2 and
        ' chkDocsVision = 4. For example, "5" = 4 + 1 checks chkDocsVision and chkHands.
        Select Case TypeLoad
            Case ("1")
                chkHands.Checked = True

            Case ("2")
                chkBISkvit.Checked = True

            Case ("3")
                chkHands.Checked = True
                chkBISkvit.Checked = True

            Case ("4")
                chkDocsVision.Checked = True

            Case ("5")
                chkDocsVision.Checked = True
                chkHands.Checked = True

            Case ("6")
                chkDocsVision.Checked = True
                chkBISkvit.Checked = True

            Case ("7")
                chkDocsVision.Checked = True
                chkBISkvit.Checked = True
                chkHands.Checked = True

            Case Else
                MsgBox("Нет обработки кода " & TypeLoad & " в процедуре FrmTunerF402.FillForm.", MsgBoxStyle.Exclamation, "Сообщение для разработчиков")

        End Select

    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveParam()
    End Sub

    Private Sub SaveParam()
        ' With no box checked the mask would be 0, which has no code. Saving stops here because
        ' DefParam would otherwise quietly return "7".
        If Not chkBISkvit.Checked And Not chkDocsVision.Checked And Not chkHands.Checked Then
            Beep()
            MsgBox("Необходимо указать платежи из каких источников информации включать в отчёт по форме 0409402.", MsgBoxStyle.Exclamation, Text)
            Exit Sub
        End If

        ' The confirmation shows only when the setter returns 0. Any other result shows nothing
        ' here.
        If TUNER_0409XXX_SetValue("F402_TYPE_LOAD", DefParam()) = 0 Then
            MsgBox("Настройки сохранены.", MsgBoxStyle.Information, Text)
        End If
    End Sub


    ''' <summary>
    ''' Does the reverse of FillForm by matching each of the seven checked combinations to its mask
    ''' sum. The all-unchecked case falls through to "7".
    ''' </summary>
    Private Function DefParam() As String
        Dim tmpParam As String = "7"

        If chkDocsVision.Checked = False And chkBISkvit.Checked = False And chkHands.Checked = True Then
            tmpParam = "1"
        ElseIf chkDocsVision.Checked = False And chkBISkvit.Checked = True And chkHands.Checked = False Then
            tmpParam = "2"
        ElseIf chkDocsVision.Checked = False And chkBISkvit.Checked = True And chkHands.Checked = True Then
            tmpParam = "3"
        ElseIf chkDocsVision.Checked = True And chkBISkvit.Checked = False And chkHands.Checked = False Then
            tmpParam = "4"
        ElseIf chkDocsVision.Checked = True And chkBISkvit.Checked = False And chkHands.Checked = True Then
            tmpParam = "5"
        ElseIf chkDocsVision.Checked = True And chkBISkvit.Checked = True And chkHands.Checked = False Then
            tmpParam = "6"
        ElseIf chkDocsVision.Checked = True And chkBISkvit.Checked = True And chkHands.Checked = True Then
            tmpParam = "7"
        End If

        Return tmpParam
    End Function

End Class
