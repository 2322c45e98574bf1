''' <summary>
''' Settings of the operation codes (виды операций) a document form checks: the TUNER_DATA group
''' named by Tag ("VODOP_FROM_PS", "VODOP_FROM_308P", "KODOP_FOR_KONTRAKT", "KODOP_FOR_KREDIT"),
''' shown and saved in the grid of the load-settings forms (TunerLoad).
''' </summary>
Public Class FrmTunerVIDOP
    Inherits System.Windows.Forms.Form

    Private GridControlCount As Integer = 0
    Private ts As New DataGridTableStyle
    Private tsColumnsCount As Integer = 0
    Friend WithEvents GridControl As New DataGrid With {.Dock = DockStyle.Fill, .ReadOnly = True}
    Friend WithEvents btnSave As New Button With {.Text = "Сохранить", .Dock = DockStyle.Bottom}

    Public Sub New()
        Me.Text = "Настройка кодов видов операций"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(700, 400)
        Me.Controls.Add(GridControl)
        Me.Controls.Add(btnSave)
    End Sub

    Private Sub FrmTunerVIDOP_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If BCCAS.Current.User.IsAUDIT Then btnSave.Enabled = False
        FillParamControl(GridControl, GridControlCount, ts, tsColumnsCount, Me.Text, If(Tag, "VODOP").ToString)
    End Sub

    Private Sub GridControl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GridControl.Click
        Dim hti As DataGrid.HitTestInfo = GridControl.HitTest(GridControl.PointToClient(Control.MousePosition))
        If hti.Row < 0 OrElse hti.Column > 1 Then Exit Sub
        GridControl(hti.Row, hti.Column) = Not CBool(GridControl(hti.Row, hti.Column))
        If Not CBool(GridControl(hti.Row, 0)) Then GridControl(hti.Row, 1) = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        SaveParamControl(GridControlCount, GridControl, ts, tsColumnsCount)
        MsgBox("Настройки сохранены.", MsgBoxStyle.Information, Me.Text)
    End Sub

End Class
