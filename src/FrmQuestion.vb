''' <summary>
''' Asks the user, when opened by a form named Frm4498U, whether to add a new violation or a legal
''' act. It reports the answer by setting the shared VIOLATION_ADD and VIOLATION_EDIT flags, then
''' closes.
''' </summary>
Public Class FrmQuestion
    ''' <summary>
    ''' Holds the owner's form name, or an empty string when there is no owner; both click handlers
    ''' compare it trimmed and case-insensitively.
    ''' </summary>
    Dim Parent_Form As String
    Private Sub FrmSPR_RUBQ_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If IsNothing(Me.Owner) = False Then
            Parent_Form = Me.Owner.Name
        Else
            Parent_Form = ""
        End If
        If Parent_Form.Trim.ToUpper = "Frm4498U".ToUpper Then
            MakeForm("Информация о нарушениях актов валютного законодательства (4498-У)", "Вы хотите добавить новое нарушение или нормативно правовой акт, требования которого были нарушены ?", "Добавить нарушение", "Добавить нормативно правовой акт", Frm4498U.Count)
        End If
    End Sub
    Private Sub MakeForm(ByVal Header As String, ByVal Question As String, ByVal TitleButton1 As String, ByVal TitleButton2 As String, ByVal CountRows As Integer)
        Me.Text = Header
        lbQuestion.Text = Question
        btnAdd.Text = TitleButton1
        btnAddItem.Text = TitleButton2
        ' With a Frm4498U.Count of 0 or less, the second button stays disabled, so only adding a
        ' violation remains possible.
        If CountRows <= 0 Then
            btnAddItem.Enabled = False
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        If Parent_Form.Trim.ToUpper = "Frm4498U".ToUpper Then
            VIOLATION_ADD = True
            VIOLATION_EDIT = False
        End If
        Me.Close()
    End Sub


    Private Sub btnAddItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddItem.Click
        If Parent_Form.Trim.ToUpper = "Frm4498U".ToUpper Then
            ' Setting both flags False is what distinguishes this choice from btnAdd; with any
            ' other owner, neither flag changes.
            VIOLATION_ADD = False
            VIOLATION_EDIT = False
        End If
        Me.Close()
    End Sub
End Class
