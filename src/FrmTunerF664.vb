' Loads and saves one setting that chooses which information sources feed the 0409664 report.
' FillParam reads the F664 parameter group through a stored procedure, picks out the
' F664_TYPE_LOAD value and passes it to FillForm, which ticks the three source checkboxes. On
' save, DefParam turns the checkboxes back into a code and SaveParam writes it, refusing when
' nothing is ticked. The code is a sum of bits: Hands 1, BISkvit 2, DocsVision 4.
Imports System.Data.SqlClient
Imports BCCAS
Public Class FrmTunerF664

    Private NameForm As String = "F664"

    Private Sub FrmTunerF664_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Audit users can view the settings, but the save button is disabled, so SaveParam cannot
        ' be reached for them.
        If Current.User.IsAUDIT Then btnSave.Enabled = False
        Call DefValueParam()
    End Sub

    Private Sub DefValueParam()
        Call FillParam()
    End Sub

    Private Sub FillParam()
        Dim DS               As DataSet = New DataSet
        Dim i As Integer
        ' This fallback code is used when the group has no F664_TYPE_LOAD row, and it ticks all
        ' three sources.
        Dim TypeLoad         As String = "7"

        Try
            Dim Adapter As SqlDataAdapter = _
            New SqlDataAdapter("EXECUTE TUNER_0409XXX_SELECT_BY_GROUP_NAME " _
                                & " @BANK_ID     = @BANK_ID" _
                                & ",  @UID         = @UID" _
                                & ",  @GROUP_NAME  = @GROUP_NAME" _
                                , gConString)
            Adapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            Adapter.SelectCommand.Parameters.AddWithValue("@UID", Current.User.UID)
            ' The form's name is used as the parameter group name, so only F664 parameters are
            ' returned.
            Adapter.SelectCommand.Parameters.AddWithValue("@GROUP_NAME", NameForm)
            Adapter.SelectCommand.CommandTimeout = gCommandTimeout
            Adapter.Fill(DS)

            ' Every returned row is scanned, and if several rows carry F664_TYPE_LOAD the last one
            ' wins. The value is trimmed so that padding in the stored text does not miss the
            ' Select Case.
            For i = 0 To DS.Tables(0).Rows.Count - 1
                If DS.Tables(0).Rows(i).Item("P_NAME").ToString = "F664_TYPE_LOAD" Then
                    TypeLoad = DS.Tables(0).Rows(i).Item("P_VALUE").ToString.Trim
                End If
            Next

            Call FillForm(TypeLoad)

        Catch EX As Exception
            ' If the query fails, FillForm is skipped and the checkboxes are left untouched.
            MsgError("Ошибка при заполнении формы." & vbNewLine & EX.Message.ToString, Text)
        Finally
            'Закрываем соединение с базой.
            gConString.Close()
        End Try
    End Sub

    Private Sub FillForm(TypeLoad As String)
        ' All boxes are cleared first so the code alone decides the final state; an unknown code
        ' leaves all three unchecked after the warning.
        chkDocsVision.Checked = False
        chkBISkvit.Checked = False
        chkHands.Checked = False
        Select Case TypeLoad
            Case "1"
                chkHands.Checked = True
            Case "2"
                chkBISkvit.Checked = True
            Case "3"
                chkHands.Checked = True
                chkBISkvit.Checked = True
            Case "4"
                chkDocsVision.Checked = True
            Case "5"
                chkDocsVision.Checked = True
                chkHands.Checked = True
            Case "6"
                chkDocsVision.Checked = True
                chkBISkvit.Checked = True
            Case "7"
                ' Code 7 is 4 + 2 + 1, so every source is included.
                chkDocsVision.Checked = True
                chkBISkvit.Checked = True
                chkHands.Checked = True
            Case Else
                MsgBox("Нет обработки кода " & TypeLoad & " в процедуре FrmTunerF664.FillForm.", MsgBoxStyle.Exclamation, "Сообщение для разработчиков")
        End Select

    End Sub

    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        SaveParam()
    End Sub

    Private Sub SaveParam()
        ' An empty selection has no code, because the encoding starts at 1, so saving is refused
        ' instead of storing one.
        If Not chkBISkvit.Checked And Not chkDocsVision.Checked And Not chkHands.Checked Then
            Beep()
            MsgBox("Необходимо указать платежи из каких источников информации включать в отчёт по форме 0409664.", MsgBoxStyle.Exclamation, Text)
        Else
            ' Only a return of 0 from the setter is reported as success; any other result shows
            ' nothing here.
            If VK.TUNER_0409XXX_SetValue("F664_TYPE_LOAD", DefParam) = 0 Then
                MsgBox("Настройки сохранены.", MsgBoxStyle.Information, Text)
            End If
        End If

    End Sub

    Private Function DefParam() As String
        ' The value starts at 7, and the branches below cover every combination that SaveParam
        ' lets through. For example, DocsVision and Hands ticked gives 4 + 1 = 5. With nothing
        ' ticked the default 7 would be returned, which SaveParam prevents by checking first.
        Dim TypeLoad As String = "7"

        If Not chkDocsVision.Checked And Not chkBISkvit.Checked And chkHands.Checked Then
            TypeLoad = "1"
        ElseIf Not chkDocsVision.Checked And chkBISkvit.Checked And Not chkHands.Checked Then
            TypeLoad = "2"
        ElseIf Not chkDocsVision.Checked And chkBISkvit.Checked And chkHands.Checked Then
            TypeLoad = "3"
        ElseIf chkDocsVision.Checked And Not chkBISkvit.Checked And Not chkHands.Checked Then
            TypeLoad = "4"
        ElseIf chkDocsVision.Checked And Not chkBISkvit.Checked And chkHands.Checked Then
            TypeLoad = "5"
        ElseIf chkDocsVision.Checked And chkBISkvit.Checked And Not chkHands.Checked Then
            TypeLoad = "6"
        ElseIf chkDocsVision.Checked And chkBISkvit.Checked And chkHands.Checked Then
            TypeLoad = "7"
        End If

        Return TypeLoad
    End Function

End Class
