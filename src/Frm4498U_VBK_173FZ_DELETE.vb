' The form asks for two required text entries and, on Save, sends them to the stored procedure
' VIOLATIONS_VBK_EXCLUDE together with the identifiers passed to its constructor. The constructor
' keeps those identifiers in private fields, and Exclude reads them later, so they stay fixed for
' the life of the form. Pressing Enter moves focus through the tab-stop controls. Exclude runs
' Check first, then executes the command and turns the procedure's return value into a message.
' Only return value 0 sets DialogResult to OK and closes the form.
Imports BCCAS
Imports BCCAS.Convert.SQL

Public Class Frm4498U_VBK_173FZ_DELETE

  ''' <summary>
  ''' The constructor sets CanShow to True as its last step; VB allows a ReadOnly field to be
  ''' assigned inside a constructor.
  ''' </summary>
  Public ReadOnly CanShow As Boolean = False
  Private _residentID As Integer
  Private _spr_ps_id As Integer
  Private _ps_IV_I_id As Integer
  Private _ps_IV_II_id As Integer
  Private _violation_type As Integer


  Public Sub New(ByVal residentID As Integer, ByVal spr_ps_id As Integer,
                 ByVal ps_IV_I_id As Integer, ByVal ps_IV_II_id As Integer,
                 ByVal violation_type As Integer)
    InitializeComponent()

    Me._residentID = residentID
    Me._spr_ps_id = spr_ps_id
    Me._ps_IV_I_id = ps_IV_I_id
    Me._ps_IV_II_id = ps_IV_II_id
    Me._violation_type = violation_type

    ResetControls(Me)
    SetLabelsBold(Me)

    ' The handlers are wired after InitializeComponent, so every designer control already exists
    ' when they are attached.
    AddHandlerKeyDown(Me)

    Me.CanShow = True

  End Sub

  Private Sub Frm_Load(sender As Object, e As EventArgs) Handles Me.Load
    tbFIO_OTV.Select()
  End Sub

  ''' <summary>
  ''' The method recurses into container children, so controls nested in panels or group boxes also
  ''' get the Enter handler. Buttons are skipped, so Enter on a button still clicks it.
  ''' </summary>
  Private Sub AddHandlerKeyDown(ByVal parent As Control)

    For Each c As Control In parent.Controls

      If c.TabStop And Not TypeOf (c) Is Button Then
        AddHandler c.KeyDown, AddressOf Control_KeyDown
      End If

      If c.Controls.Count > 0 Then AddHandlerKeyDown(c)

    Next
  End Sub
  Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

    If Not TypeOf (sender) Is Button Then
      If e.KeyCode = Keys.Enter Then

        ' Setting Handled stops the control from doing its own processing of Enter.
        e.Handled = True

        ' tbPRIM acts as the last field: Enter there sends focus back to tbFIO_OTV rather than on
        ' to the buttons.
        If sender.Equals(tbPRIM) Then
          tbFIO_OTV.Focus()
          Exit Sub
        End If

        ' Focus moves forward to the next tab-stop control, including nested ones, and wraps
        ' around at the end.
        Me.SelectNextControl(sender, True, True, True, True)

      End If
    End If

  End Sub

  ''' <summary>
  ''' Check stops at the first empty or whitespace-only field, so tbFIO_OTV is checked before
  ''' tbPRIM. It warns the user and selects that field.
  ''' </summary>
  Private Function Check() As Boolean

    If String.IsNullOrWhiteSpace(tbFIO_OTV.Text) Then
      Message.Warning("Необходимо указать Ответственное лицо.", Me.Text)
      SelectTextInControl(tbFIO_OTV)
      Return False
    End If

    If String.IsNullOrWhiteSpace(tbPRIM.Text) Then
      Message.Warning("Необходимо указать Обоснование.", Me.Text)
      SelectTextInControl(tbPRIM)
      Return False
    End If

    Return True

  End Function

  Private Sub Exclude()

    If Check() = False Then Exit Sub

    Dim sqlComm = Current.Sql.NewSqlCommand("VIOLATIONS_VBK_EXCLUDE", CommandType.StoredProcedure)
    sqlComm.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
    sqlComm.Parameters.AddWithValue("@UID", Current.User.UID)
    sqlComm.Parameters.AddWithValue("@RESIDENT_ID", _residentID)
    sqlComm.Parameters.AddWithValue("@SPR_PS_ID", _spr_ps_id)
    ' An identifier of 0 is sent as DBNull. For example, 0 becomes NULL while 5 is sent as 5.
    sqlComm.Parameters.AddWithValue("@PS_IV_I_ID",
                                     IIf(_ps_IV_I_id = 0, DBNull.Value, _ps_IV_I_id))
    sqlComm.Parameters.AddWithValue("@PS_IV_II_ID",
                                    IIf(_ps_IV_II_id = 0, DBNull.Value, _ps_IV_II_id))
    sqlComm.Parameters.AddWithValue("@VIOLATION_TYPE", _violation_type)
    sqlComm.Parameters.AddWithValue("@FIO_OTV", StringFromString(tbFIO_OTV.Text))
    sqlComm.Parameters.AddWithValue("@PRIM", StringFromString(tbPRIM.Text))

    Dim execI = BCCAS.Security.Sql.ExecuteCommand(sqlComm)

    ' A connection failure and other execution failures get different messages, and in both cases
    ' the form stays open.
    If Not execI.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
      If execI.Status = BCCAS.Security.ExecuteCommandStatus.FailedConnection Then
        Message.Error("Не удалось соединиться с базой данных Валютного контроля.", execI.[Error], Me.Text)
        Exit Sub
      Else
        Message.Error("Ошибка выполнения запроса на сервере.", execI.[Error], Me.Text)
        Exit Sub
      End If
    End If

    ' Codes 10, 15, 30 and any other value leave the form open, so the user can correct the
    ' entries and retry, or cancel.
    Select Case execI.ReturnValue
      Case 0 'ОК
        Message.Information("Нарушение исключено из ВБК и не будет в дальнейшем выявляться.", Me.Text)

        Me.DialogResult = DialogResult.OK
        Me.Close()

      Case 10
        Message.Error("Ошибка при удалении информации.", Me.Text)

      Case 15
        Message.Error("Нарушение не найдено.", Me.Text)

      Case 30
        Message.Error("Не найдена информация в перечне нормативно-правовых актов.", Me.Text)

      Case Else
        Message.Error("Ошибка при выполнении операции. " &
                      "Необработанный код возврата: " & execI.ReturnValue & ".",
                      Me.Text)

    End Select

  End Sub

  Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
    ' DialogResult is reset to None so a failed attempt does not close the dialog; only Exclude's
    ' success branch sets it to OK.
    Me.DialogResult = DialogResult.None
    Exclude()
  End Sub

  Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
    ' Turning AutoValidate off lets Close go ahead without validating the control that has focus.
    Me.AutoValidate = Windows.Forms.AutoValidate.Disable
    Me.Close()
  End Sub
End Class
