' A picker dialog that loads a document list from the SPR_CONFIRM_SELECT_TD stored procedure and
' lets the user choose one row. The radio buttons choose one of three sources, mapped to @FROM
' codes 1 to 3, and each change reloads the grid. The checkbox filter applies only to the first
' source. The caller reads pPD_ID_GTD_ID and pFrom after the form closes, and both return empty
' values unless the select button committed a row.
Option Explicit On
Imports System.Data.SqlClient
Public Class FrmGTD_ListView
    Private gRESIDENT_ID As Integer = 0
    Private gPS_ID As Integer = 0
    Private gPD_ID As Long = 0
    Private gFrom As String = ""
    ''' <summary>
    ''' Set to True only in btnSelect_Click, so closing through Exit or Escape makes both properties
    ''' return 0 and "".
    ''' </summary>
    Private PR_SELECT As Boolean = False

    Public ReadOnly Property pPD_ID_GTD_ID() As Long
        Get
            ' gPD_ID starts with the constructor's value, but that value stays hidden until a row
            ' is selected.
            Return If(PR_SELECT, gPD_ID, 0)
        End Get
    End Property

    Public ReadOnly Property pFrom() As String
        Get
            Return If(PR_SELECT, gFrom, "")
        End Get
    End Property

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If gvDocs.CurrentRow IsNot Nothing Then
            gPD_ID = Convert.ToInt64(gvDocs("PD_ID", gvDocs.CurrentRow.Index).Value)
            PR_SELECT = True
        End If
        Me.Close()
    End Sub

    Private Sub FrmXML_PS_VBK_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Fill_GridView_GTD()
    End Sub

    'Заполняем грид 
    Private Sub Fill_GridView_GTD()
        ' Code 1 is the default when neither other radio button is checked; for example, rbGTD
        ' checked gives @FROM=2 and gFrom "GTD".
        Dim _FROM As Integer = 1
        Dim _sFrom As String = "SPR_CONFIRM"
        If rbSPR_CONFIRM_VBK.Checked Then
            _FROM = 3
            _sFrom = "SPR_CONFIRM_VBK"
        ElseIf rbGTD.Checked Then
            _FROM = 2
            _sFrom = "GTD"
        End If
        Dim sqlCmd As New SqlCommand("SPR_CONFIRM_SELECT_TD", gConString)
        sqlCmd.CommandTimeout = gConnectTimeout
        sqlCmd.CommandType = CommandType.StoredProcedure
        sqlCmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
        sqlCmd.Parameters.AddWithValue("@RESIDENT_ID", gRESIDENT_ID)
        sqlCmd.Parameters.AddWithValue("@PS_ID", gPS_ID)
        sqlCmd.Parameters.AddWithValue("@FROM", _FROM)
        If _sFrom = "SPR_CONFIRM" Then
            ' @INSPR is sent only for source 1: unchecked sends 1, checked sends 0.
            sqlCmd.Parameters.AddWithValue("@INSPR", IIf(chkNotSPR.Checked, 0, 1))
        End If
        Dim daTable As New SqlDataAdapter(sqlCmd)
        Dim dtTable As New DataTable
        Try
            daTable.Fill(dtTable)
        Catch ex As Exception
            MsgError("Не удалось получить список ДТ, принятых из ФТС России. " & ex.Message, Text)
            ' On failure the grid and gFrom keep their previous values, so pFrom still matches the
            ' rows shown.
            Exit Sub
        End Try
        gFrom = _sFrom
        gvDocs.UpdateDataSource(dtTable)
    End Sub


    ''Закрытие окна по кнопке
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
    ''Закрытие окна по ESC
    Private Sub FrmXML_PS_VBK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Escape
                Me.Close()
        End Select
    End Sub
    Private Sub gvXML_PS_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvDocs.CurrentCellChanged
        ' Keeps selection impossible when the grid has no current row, such as after an empty
        ' result.
        If (DirectCast(sender, BCCAS.Data.GridView)).CurrentRow Is Nothing Then
            btnSelect.Enabled = False
        Else
            btnSelect.Enabled = True
        End If
    End Sub
    Private Sub gvXML_PS_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvDocs.CellDoubleClick
        ' Header cells report index -1, so only double-clicks on data cells commit a selection.
        If e.ColumnIndex >= 0 And e.RowIndex >= 0 Then
            btnSelect.PerformClick()
        End If
    End Sub

    Public Sub New(ByVal RESIDENT_ID As Integer, ByVal PS_ID As Integer, ByVal PD_ID As Long, ByVal sN_PS As String)
        ' Этот вызов является обязательным для конструктора форм Windows.
        InitializeComponent()

        gRESIDENT_ID = RESIDENT_ID
        gPS_ID = PS_ID
        gPD_ID = PD_ID

        Me.Text += " по УК №" & sN_PS
    End Sub

    Private Sub rbSPR_CONFIRM_CheckedChanged(sender As Object, e As EventArgs) Handles rbSPR_CONFIRM.CheckedChanged
        ' The filter checkbox is usable only while the first source is active.
        chkNotSPR.Enabled = rbSPR_CONFIRM.Checked
        Fill_GridView_GTD()
    End Sub

    Private Sub rbGTD_CheckedChanged(sender As Object, e As EventArgs) Handles rbGTD.CheckedChanged
        ' A radio switch raises CheckedChanged on both the old and the new button, so the grid may
        ' be queried twice.
        Fill_GridView_GTD()
    End Sub

    Private Sub rbSPR_CONFIRM_VBK_CheckedChanged(sender As Object, e As EventArgs) Handles rbSPR_CONFIRM_VBK.CheckedChanged
        Fill_GridView_GTD()
    End Sub

    Private Sub chkNotSPR_CheckedChanged(sender As Object, e As EventArgs) Handles chkNotSPR.CheckedChanged
        Fill_GridView_GTD()
    End Sub
End Class
