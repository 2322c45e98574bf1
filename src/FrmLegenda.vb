''' <summary>
''' Colour legend of a journal or reception grid: one line per colour its column style
''' (ClsStyle4512U_*, ClsStyle321P_*) paints, with the meaning of the rows of that colour.
''' </summary>
Public Class FrmLegenda
    Inherits System.Windows.Forms.Form

    Private nLines As Integer = 0

    Public Sub New()
        Me.Text = "Легенда"
        Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(420, 16)
        Me.KeyPreview = True
    End Sub

    Protected Sub AddLine(ByVal pColor As Color, ByVal pText As String)
        Me.Controls.Add(New Label With {.BackColor = pColor, .BorderStyle = BorderStyle.FixedSingle, .Location = New Point(12, 12 + 26 * nLines), .Size = New Size(40, 18)})
        Me.Controls.Add(New Label With {.Text = pText, .Location = New Point(60, 14 + 26 * nLines), .AutoSize = True})
        nLines += 1
        Me.ClientSize = New Size(420, 16 + 26 * nLines)
    End Sub

    Private Sub FrmLegenda_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class

''' <summary>ClsStyle321P_MONITOR_* (NameGrid "Monitor") and ClsStyle321P_NOTSEND_* (NameGrid "NotSend").</summary>
Public Class FrmLegenda321P
    Inherits FrmLegenda

    Public NameGrid As String = ""

    Private Sub FrmLegenda321P_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        If NameGrid = "NotSend" Then
            AddLine(Color.Red, "Операция рекомендована системой")
        Else
            AddLine(Color.Red, "Участник операции в перечне (терроризм) или сумма от 600 000")
            AddLine(Color.Blue, "Операция не проверена по 321-П")
            AddLine(Color.Green, "Иностранный контрагент не проверен по 321-П")
        End If
    End Sub
End Class

''' <summary>ClsStyle4512U_JOURNAL: PR_KVITOK "0" green, "2" red.</summary>
Public Class FrmLegenda4512U_JOURNAL
    Inherits FrmLegenda

    Public Sub New()
        AddLine(Color.Green, "Получена квитанция: принято")
        AddLine(Color.Red, "Получена квитанция: не принято")
    End Sub
End Class

''' <summary>ClsStyle4512U_JOURNALD: STATUS_CHECK empty green, 1 red; pES names the document ("ЭС", "ЭСВТ", "ЭККР").</summary>
Public Class FrmLegenda4512U_JOURNAL_DETAILS
    Inherits FrmLegenda

    Public Sub New(ByVal pES As String)
        AddLine(Color.Green, (pES & " принято").Trim)
        AddLine(Color.Red, (pES & " не принято").Trim)
    End Sub
End Class

''' <summary>ClsStyle4512U_KVIT: red for "... не принято" and "Уведомление".</summary>
Public Class FrmLegenda4512U_KVIT
    Inherits FrmLegenda

    Public Sub New()
        AddLine(Color.Red, "Не принято / уведомление")
    End Sub
End Class

''' <summary>As FrmLegenda4512U_JOURNAL_DETAILS (the 788-П journal uses ClsStyle4512U_JOURNALD).</summary>
Public Class FrmLegenda788P_JOURNAL_DETAILS
    Inherits FrmLegenda4512U_JOURNAL_DETAILS

    Public Sub New(ByVal pES As String)
        MyBase.New(pES)
    End Sub
End Class

''' <summary>As FrmLegenda4512U_KVIT (the 788-П reception uses ClsStyle4512U_KVIT).</summary>
Public Class FrmLegenda788P_KVIT
    Inherits FrmLegenda4512U_KVIT
End Class
