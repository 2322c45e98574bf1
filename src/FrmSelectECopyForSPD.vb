' Lists the electronic copies stored for one resident and document, lets the user view a copy, and
' on selection saves the current row's file to disk before closing. The constructor loads rows
' through FillGF, then makes a row current: the given file id, or else the first row whose
' document id matches. The _isSelect flag is set only after a successful save. GF_ID and the
' closing prompt both depend on it, so callers should read GF_ID after the form closes.
Imports BCCAS
Imports BCCAS.Data

Public Class FrmSelectECopyForSPD
    Private _resident_id As Integer
    Private _pd_id As Integer
    Private _gf_id As Integer

    Private _isSelect As Boolean = False

    ''' <summary>
    ''' Returns 0 unless a selection was completed and rows exist; otherwise returns the FILES_ID of
    ''' the current row.
    ''' </summary>
    Public ReadOnly Property GF_ID As Integer
        Get
            If gridGF.RowCount > 0 AndAlso _isSelect Then
                Return gridGF.CurrentRow().Cells("FILES_ID").FormattedValue
            Else
                Return 0
            End If
        End Get
    End Property

    Public Sub New(ByVal resident_id As Integer, ByVal pd_id As Integer, Optional ByVal gf_id As Integer = 0)
        InitializeComponent()
        _resident_id = resident_id
        _pd_id = pd_id
        _gf_id = gf_id

        FillGF()

        ' With no rows, both actions are disabled, so nothing can be viewed or selected.
        If gridGF.RowCount = 0 Then
            Message.Information("По данному документу электронных копий не найдено.", "При необходимости, добавьте информацию электронной копии по данному документу на форме списка электронных копий.", Me.Text)
            btnView.Enabled = False
            btnSelect.Enabled = False
        End If

        ' An explicit file id takes precedence. Otherwise rows are scanned in grid order and the
        ' first whose GRID_PD_ID equals _pd_id becomes current; if none matches, the grid keeps
        ' its default row.
        If _gf_id > 0 Then
            gridGF.SetCurrentRow(New PrimaryKey() From {{"FILES_ID", _gf_id}})
        Else
            For Each row As DataGridViewRow In gridGF.Rows
                If (row.Cells("GRID_PD_ID").FormattedValue = _pd_id) Then
                    gridGF.SetCurrentRow(row.Index)
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs the stored procedure scoped by the current bank, resident and document. The group box
    ''' caption is built from the first returned row only.
    ''' </summary>
    Private Sub FillGF()
        Dim SP As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_SELECT_SPD_4498U", CommandType.StoredProcedure)
        With SP.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PD_ID", _pd_id)
        End With

        Dim qinfo As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(SP)
        If qinfo.Status = Security.ExecuteCommandStatus.ALLRIGHT Then
            gridGF.UpdateDataSource(qinfo.DT)
            If qinfo.DT.Rows.Count > 0 Then
                ' A non-null SPR_ID gives the caption with that number and the D_PRED date.
                ' Otherwise N_GTD and D_DOC are used; a null number becomes a placeholder text and
                ' a null date is left out, and dates are shown as dd.MM.yyyy.
                If (Not IsDBNull(qinfo.DT.Rows(0)("SPR_ID"))) Then
                    grbGF.Text = "Список электронных копий по СПД № " & qinfo.DT.Rows(0)("SPR_ID").ToString() & If(Not IsDBNull(qinfo.DT.Rows(0)("D_PRED")), " от " & Format(qinfo.DT.Rows(0)("D_PRED"), "dd.MM.yyyy"), "")
                Else
                    grbGF.Text = "Список электронных копий по ПД № " & If(Not IsDBNull(qinfo.DT.Rows(0)("N_GTD")), qinfo.DT.Rows(0)("N_GTD").ToString(), "(номер не указан)") & If(Not IsDBNull(qinfo.DT.Rows(0)("D_DOC")), " от " & Format(qinfo.DT.Rows(0)("D_DOC"), "dd.MM.yyyy"), "")
                End If
            End If
        Else
            Message.Error("Ошибка чтения списка электронных копий.", qinfo.Error, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Accepts only RTF, PDF, TIF or TIFF, compared after upper-casing; for example "pdf" becomes
    ''' "PDF" and passes. An empty extension fails without any message.
    ''' </summary>
    Private Function CheckESPDFileExtension() As Boolean
        If gridGF.CurrentRow Is Nothing Then Return False
        Dim fileExt As String = gridGF.CurrentRow().Cells("EXTENSION").FormattedValue.ToString().ToUpper()
        If fileExt.Length = 0 Then Return False
        If (fileExt <> "RTF" AndAlso fileExt <> "PDF" AndAlso fileExt <> "TIF" AndAlso fileExt <> "TIFF") Then
            Message.Information("Расширение имени файла для ЭСПД должно быть RTF, PDF или TIF (TIFF).", Me.Text)
            Return False
        End If
        Return True
    End Function

    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        If (gridGF.CurrentRow IsNot Nothing AndAlso CheckESPDFileExtension()) Then
            ViewGraficFile(Current.Bank.ID, _resident_id, gridGF.CurrentRow().Cells("FILES_ID").FormattedValue)
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        If (gridGF.CurrentRow IsNot Nothing AndAlso CheckESPDFileExtension()) Then
            ' A non-empty returned string counts as a successful save. Only then is the flag set
            ' before closing, so the closing prompt is skipped.
            If SaveGraficFileToDisk(Current.Bank.ID, _resident_id, gridGF.CurrentRow().Cells("FILES_ID").FormattedValue, "", "", Nothing).Length > 0 Then
                _isSelect = True
                Me.Close()
            End If
        End If
    End Sub

    Private Sub FrmSelectECopyForSPD_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing without a selection while rows exist asks for confirmation, and answering No
        ' cancels the close.
        If (Not _isSelect) AndAlso (gridGF.RowCount > 0) Then
            If Message.Question("При закрытии формы не будет выбрана ни одна из электронных копий для формирования ЭС." & vbNewLine _
                                & "Для выбора электронной копии (текущая строка в списке) нажмите на кнопку ""Выбрать"".", "Закрыть форму выбора электронной копии?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            End If
        End If

    End Sub
End Class
