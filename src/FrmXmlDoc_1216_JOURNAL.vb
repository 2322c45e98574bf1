' A journal form lists archive file records returned by a stored procedure. The records can be
' filtered by formation date range, by per-day sequence number range and by two status combo
' boxes. Load sets the defaults, the grid legend and row colouring, and Enter-key navigation, then
' runs a first fill without any warning. Only FillARJ writes to the grid. Selecting, clearing,
' deleting and loading receipts all refill through it, and the resetGrid flag picks the
' row-selection mode. Delete and receipt loading are limited to operators, and each modal dialog
' is followed by a refresh where needed.
Imports System.ComponentModel
Imports System.IO
Public Class FrmXmlDoc_1216_JOURNAL
    Private Sub FrmCB_XML_ARJ_JOURNAL_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' FillARJ treats index 0 in both status combos as no filter, so the form opens with no
        ' status restriction.
        cmbARJ_STATUS.SelectedIndex = 0
        cmbVBK_STATUS.SelectedIndex = 0
        dateDATE_F_BEG.Focus()
        ' Receipt loading is gated here. Delete rights are checked separately in FillARJ and again
        ' each time the context menu opens.
        btnLoadKVIT.Enabled = BCCAS.Current.User.IsOPER
        ' The legend colours must stay in step with the colours GetRowColor returns below.
        Dim dic As New Dictionary(Of Color, String)
        dic.Add(Color.Black, "Архивный файл обработан")
        dic.Add(Color.Red, "Архивный файл не принят")
        dic.Add(Color.Green, "Архивный файл отправлен")
        gridARJ.Legend = dic
        ' Each row's colour comes from the text in its ARJ_STATUS cell. "Обработан" gives black
        ' and "Не принят" gives red. Any other value, including an empty or unexpected one, falls
        ' to green.
        gridARJ.GetRowColor = New BCCAS.Data.GridView.DefineRowColor(Function(index As Integer) As System.Drawing.Color
                                                                         Select Case gridARJ.Item("ARJ_STATUS", index).Value
                                                                             Case "Обработан"
                                                                                 Return Color.Black
                                                                             Case "Не принят"
                                                                                 Return Color.Red
                                                                             Case Else
                                                                                 Return Color.Green
                                                                         End Select
                                                                     End Function)
        Common.SetLabelsBold(Me)
        ' Handlers are attached before the first fill. The recursion reaches controls nested
        ' inside containers.
        AddHandlerKeyDown(Me)
        ' Passing False means an empty result on opening shows no "nothing found" warning.
        FillARJ(False)
    End Sub


    ''' <summary>
    ''' Walks the whole control tree recursively. Only tab-stop controls that are not buttons get
    ''' the Enter handler, so buttons keep their normal Enter behaviour.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each child As Control In parent.Controls
            If child.TabStop And Not (TypeOf child Is Button) Then
                AddHandler child.KeyDown, AddressOf Control_KeyDown
            End If
            If child.Controls.Count > 0 Then
                AddHandlerKeyDown(child)
            End If
        Next
    End Sub

    Sub Control_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter is marked handled so it is not processed further, and focus moves instead. From
        ' tbNUM_ARJ_END focus returns to dateDATE_F_BEG rather than following tab order.
        If Not (TypeOf sender Is Button) AndAlso e.KeyCode = Keys.Enter Then
            e.Handled = True
            If sender.Equals(tbNUM_ARJ_END) Then
                dateDATE_F_BEG.Focus()
            Else
                ' The arguments mean: forward, tab-stop controls only, include nested controls,
                ' and wrap around at the end.
                SelectNextControl(sender, True, True, True, True)
            End If
        End If
    End Sub

#Region "Procedure/Function"
    ''' <summary>
    ''' Заполнение Грида данными об архивных файлах
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillARJ(showMsgNoARJ As Boolean, Optional resetGrid As Boolean = True)
        ' A filter parameter is added only when its field has a value. An empty text box leaves
        ' that parameter out of the procedure call entirely.
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("XML_VBK_ZAPROS_DFMVK_SELECT", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            If dateDATE_F_BEG.Text <> "" Then .AddWithValue("@DATE_F_BEG", Common.Convert_DDdotMMdotYYYY_To_Date(dateDATE_F_BEG.Text))

            If dateDATE_F_END.Text <> "" Then .AddWithValue("@DATE_F_END", Common.Convert_DDdotMMdotYYYY_To_Date(dateDATE_F_END.Text))
            ' CInt relies on the TextChanged handlers having filtered these boxes to numeric
            ' input.
            If tbNUM_ARJ_BEG.Text <> "" Then .AddWithValue("@NUM_ARJ_BEG", CInt(tbNUM_ARJ_BEG.Text))
            If tbNUM_ARJ_END.Text <> "" Then .AddWithValue("@NUM_ARJ_END", CInt(tbNUM_ARJ_END.Text))
            ' Maps the combo index to a status code. Index 2 sends 0 and index 3 sends 1. Index 1,
            ' or any index without a case, keeps -1. For example, index 3 sends @ARJ_STATUS = 1.
            If cmbARJ_STATUS.SelectedIndex > 0 Then
                Dim arjStatus As Integer = -1
                Select Case cmbARJ_STATUS.SelectedIndex
                    Case 2
                        arjStatus = 0
                    Case 3
                        arjStatus = 1
                End Select
                .AddWithValue("@ARJ_STATUS", arjStatus)
            End If
            ' Uses the same scheme as the archive status. Index 1 sends -1, and indices 2 to 5
            ' send 0 to 3. For example, index 4 sends @VBK_STATUS = 2.
            If cmbVBK_STATUS.SelectedIndex > 0 Then
                Dim vbkStatus As Integer = -1
                Select Case cmbVBK_STATUS.SelectedIndex
                    Case 2
                        vbkStatus = 0
                    Case 3
                        vbkStatus = 1
                    Case 4
                        vbkStatus = 2
                    Case 5
                        vbkStatus = 3
                End Select
                .AddWithValue("@VBK_STATUS", vbkStatus)
            End If
        End With

        Dim info As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If info.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            ' When resetGrid is True the grid uses RowSelect.ByValue. Callers that refresh after a
            ' delete or a receipt load pass False and get RowSelect.ByIndex.
            gridARJ.UpdateDataSource(info.DT, If(resetGrid, BCCAS.Data.RowSelect.ByValue, BCCAS.Data.RowSelect.ByIndex), Nothing)
            ' Details and Delete are enabled only when rows exist. Delete also requires operator
            ' rights.
            btnDetails.Enabled = gridARJ.RowCount > 0
            btnDelete.Enabled = BCCAS.Current.User.IsOPER And gridARJ.RowCount > 0
            ' Warns on an empty result only when the caller asked for it, as the Select and Clear
            ' buttons do.
            If gridARJ.RowCount = 0 And showMsgNoARJ Then
                BCCAS.Message.Warning("По заданным условиям отбора данных не найдено.", Text)
            End If
        Else
            BCCAS.Message.Error("Ошибка при отборе архивных файлов.", info.Error, Text)
        End If
    End Sub

    ''' <summary>
    ''' Удаление архивного файла из базы данных
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DeleteARJ()
        ' With no current row there is no ARJ_ID to send, so nothing happens.
        If gridARJ.CurrentRow Is Nothing Then
            Return
        End If
        ' Only an explicit No cancels. Any other answer goes on to the delete.
        If BCCAS.Message.Question("При удалении информации об архивном файле, будет удалена информация о включении ведомостей банковского контроля в данный архив.", "Продолжить операцию?", Me.Text, False) = Windows.Forms.DialogResult.No Then
            Return
        End If

        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("XML_VBK_ZAPROS_DFMVK_DELETE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@ARJ_ID", CInt(gridARJ.CurrentRow.Cells("ARJ_ID").Value))
        Dim info As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If info.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            ' The procedure's return code chooses the outcome. 0 means deleted, 10 and 11 are
            ' refusals with explanations, and 100 is a deletion error. Any other code shows no
            ' message.
            Select Case info.ReturnValue
                Case 0
                    ' The path is read from the grid row before the refresh replaces it. The
                    ' database record is already gone at this point, so deleting the file is
                    ' optional. A failure to delete the file is only reported and does not restore
                    ' the record.
                    Dim strFile As String = Path.Combine(gridARJ.CurrentRow.Cells("ARJ_FILEPATH").Value, gridARJ.CurrentRow.Cells("ARJ_FILENAME").Value)
                    If File.Exists(strFile) Then
                        If BCCAS.Message.Question("Информация об архивном файле успешно удалена из базы данных.", "Удалить архивный файл " + strFile + vbNewLine + " с диска?", Text, True) = Windows.Forms.DialogResult.Yes Then
                            Try
                                File.Delete(strFile)
                            Catch ex As Exception
                                BCCAS.Message.Error("Не удалось удалить архивный файл " + strFile + vbNewLine + " с диска.", ex, Text)
                            End Try
                        End If
                    End If
                    ' Refreshes by index and without the empty-result warning.
                    FillARJ(False, False)
                Case 10
                    BCCAS.Message.Warning("Невозможно удалить информацию об архивном файле, т.к. получено ЭС о непринятии архивного файла уполномоченного банка (филиала).", Text)
                Case 11
                    BCCAS.Message.Warning("Невозможно удалить информацию об архивном файле, т.к. на одну или несколько ВБК, включенных в архивный файл, получено заключение о подтверждении (неподтверждении) сведений, содержащихся в ведомости банковского контроля.", Text)
                Case 100
                    BCCAS.Message.Error("Ошибка при удалении записей из таблицы XML_VBK_ZAPROS_DFMVK и таблицы XML_VBK_ZAPROS_DFMVK_DETAILS.", Text)
            End Select
        Else
            BCCAS.Message.Error("Ошибка при удалении сведений об архивном файле в базе данных.", info.Error, Text)

        End If
    End Sub

    ''' <summary>
    ''' Переход к форме детализации архивного файла 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DetailsARJ()
        ' With no current row there is no record to show.
        If gridARJ.CurrentRow Is Nothing Then
            Return
        End If
        ' The details form receives the selected ARJ_ID and runs modally. Using disposes it when
        ' it closes.
        Using frm As New FrmXmlDoc_1216_JOURNALD(CInt(gridARJ.CurrentRow.Cells("ARJ_ID").Value))
            frm.ShowDialog()
        End Using
    End Sub

#End Region
#Region "Control"
    Private Sub btnDel_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click
        DeleteARJ()
    End Sub

    Private Sub gridARJ_CurrentCellChanged(sender As Object, e As System.EventArgs) Handles gridARJ.CurrentCellChanged
        ' The counter shows the current row's 1-based position over the total, so the third of 10
        ' rows gives "3 / 10". With no current row it shows "0" and clears the file name.
        If gridARJ.CurrentRow Is Nothing Then
            txtCount.Text = "0"
            txtArjName.Text = ""
        Else
            txtCount.Text = CStr(gridARJ.CurrentRow.Index + 1) + " / " + CStr(gridARJ.RowCount)
            txtArjName.Text = gridARJ.CurrentRow.Cells("ARJ_FILENAME").FormattedValue
        End If
    End Sub

    Private Sub btnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect.Click
        If CheckUslOtbora() Then
            FillARJ(True)
        End If
    End Sub

    Private Function CheckUslOtbora() As Boolean
        ' The date range is checked only when both bounds are filled. The comparison goes through
        ' Common.FormatDateForEqual rather than the raw text.
        If dateDATE_F_BEG.Text <> "" And dateDATE_F_END.Text <> "" Then

            If Common.FormatDateForEqual(dateDATE_F_BEG.Text) > Common.FormatDateForEqual(dateDATE_F_END.Text) Then
                BCCAS.Message.Warning("Указан недопустимый диапазон дат формирования архивного файла.", Text)
                SelectTextInControl(dateDATE_F_END)
                Return False
            End If
        End If
        ' The number range is rejected only when the start exceeds the end, so equal bounds pass.
        If tbNUM_ARJ_BEG.Text <> "" And tbNUM_ARJ_END.Text <> "" Then
            If CInt(tbNUM_ARJ_BEG.Text) > CInt(tbNUM_ARJ_END.Text) Then
                BCCAS.Message.Warning("Указан недопустимый диапазон порядкового номера архивного файла за день.", Text)
                SelectTextInControl(tbNUM_ARJ_END)
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        ' Every filter is reset, then the grid refills with the empty-result warning enabled.
        dateDATE_F_BEG.Text = ""
        dateDATE_F_END.Text = ""
        tbNUM_ARJ_BEG.Text = ""
        tbNUM_ARJ_END.Text = ""
        cmbARJ_STATUS.SelectedIndex = 0
        cmbVBK_STATUS.SelectedIndex = 0
        FillARJ(True)
    End Sub

    Private Sub menuGridARJ_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles menuGridARJ.Opening
        ' Delete rights are checked again each time the context menu opens.
        miDelete.Enabled = BCCAS.Current.User.IsOPER
    End Sub

    Private Sub miDetails_Click(sender As System.Object, e As System.EventArgs) Handles miDetails.Click
        DetailsARJ()
    End Sub

    Private Sub miDelete_Click(sender As System.Object, e As System.EventArgs) Handles miDelete.Click
        DeleteARJ()
    End Sub

    Private Sub cmbARJ_STATUS_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbARJ_STATUS.SelectedIndexChanged
        ' Archive status 1 forces VBK status to index 1 and locks it. Status 3 forces VBK status
        ' to index 0 and locks it. Any other index unlocks the combo, resetting it to 0 only if it
        ' was locked, so a choice the user made while it was unlocked is kept. None of this
        ' triggers a refill.
        Select Case cmbARJ_STATUS.SelectedIndex
            Case 1 'Отправлен
                cmbVBK_STATUS.SelectedIndex = 1
                cmbVBK_STATUS.Enabled = False
            Case 3 'Не принят
                cmbVBK_STATUS.SelectedIndex = 0
                cmbVBK_STATUS.Enabled = False
            Case Else
                If Not (cmbVBK_STATUS.Enabled) Then
                    cmbVBK_STATUS.SelectedIndex = 0
                End If
                cmbVBK_STATUS.Enabled = True
        End Select
    End Sub

    Private Sub btnDetails_Click(sender As System.Object, e As System.EventArgs) Handles btnDetails.Click
        DetailsARJ()
    End Sub

    Private Sub gridARJ_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridARJ.CellDoubleClick
        DetailsARJ()
    End Sub

    Private Sub btnLoad_Click(sender As System.Object, e As System.EventArgs) Handles btnLoadKVIT.Click
        ' The grid refreshes after the receipt dialog closes, whatever the dialog's result, and
        ' keeps the selection by index.
        Using frm As New FrmXmlDoc_1216_KVITOK
            frm.ShowDialog()
        End Using
        FillARJ(False, False)
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        ' Turning off AutoValidate lets the form close even if validation of the focused control
        ' would otherwise block it.
        Me.AutoValidate = Windows.Forms.AutoValidate.Disable
        Me.Close()
    End Sub
#End Region

    Private Sub dateDATE_F_BEG_TextChanged(sender As System.Object, e As System.EventArgs) Handles dateDATE_F_BEG.TextChanged
        ' Input is filtered as it is typed and formatted when focus leaves the field.
        Common.FiltrInputDate(sender)
    End Sub
    Private Sub dateDATE_F_END_TextChanged(sender As System.Object, e As System.EventArgs) Handles dateDATE_F_END.TextChanged
        Common.FiltrInputDate(sender)
    End Sub

    Private Sub dateDATE_F_BEG_Leave(sender As System.Object, e As System.EventArgs) Handles dateDATE_F_BEG.Leave
        Common.FormatInputDate(sender, True)
    End Sub
    Private Sub dateDATE_F_END_Leave(sender As System.Object, e As System.EventArgs) Handles dateDATE_F_END.Leave
        Common.FormatInputDate(sender, True)
    End Sub

    Private Sub tbNUM_ARJ_BEG_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbNUM_ARJ_BEG.TextChanged
        ' Restricts the number boxes as the user types, which the CInt calls in FillARJ and
        ' CheckUslOtbora depend on.
        Common.FiltrInputNumber(sender)
    End Sub
    Private Sub tbNUM_ARJ_END_TextChanged(sender As System.Object, e As System.EventArgs) Handles tbNUM_ARJ_END.TextChanged
        Common.FiltrInputNumber(sender)
    End Sub

    Private Sub dateSelectDATE_F_FROM_Click(sender As System.Object, e As System.EventArgs) Handles dateSelectDATE_F_FROM.Click
        ' The picker is seeded with the current text. A blank value returned from the picker
        ' leaves the field unchanged.
        Dim sDate As String = dateDATE_F_BEG.Text.Trim()
        Using frm As New FrmMonth(sDate, False)
            frm.ShowDialog()
            dateDATE_F_BEG.Text = IIf(frm.sDate.Trim().Length > 0, frm.sDate.Trim(), dateDATE_F_BEG.Text)
        End Using
    End Sub

    Private Sub dateSelectDATE_F_TO_Click(sender As System.Object, e As System.EventArgs) Handles dateSelectDATE_F_TO.Click
        ' Same as the start-date picker, applied to the end date field.
        Dim sDate As String = dateDATE_F_END.Text.Trim()
        Using frm As New FrmMonth(sDate, False)
            frm.ShowDialog()
            dateDATE_F_END.Text = IIf(frm.sDate.Trim().Length > 0, frm.sDate.Trim(), dateDATE_F_END.Text)
        End Using
    End Sub
End Class
