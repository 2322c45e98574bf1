' Shows a dialog where the user enters a start and end date for a filter on changes, checked
' against a modification date given to the constructor. Both text boxes filter characters as they
' are typed and reformat the date when they lose focus. Enter moves focus from one box to the
' other. On OK, check requires both dates or neither, and asks the user to confirm any date later
' than the modification date or the current base date. Only after check passes does the form set
' isCheck and close, so callers read the date properties once the dialog has closed.
Imports BCCAS

Public Class FrmPereofAllPSFiltr
    ''' <summary>
    ''' Stays False until OK passes check. If the form is closed any other way, both date properties
    ''' return an empty string.
    ''' </summary>
    Private isCheck As Boolean = False
    '------------------------------------------------------------------------------
    Private D_PS_MOD As String = ""

    '------------------------------------------------------------------------------
    Public Property FILTR_D_BEG() As String
        Get
            ' Gives back the typed text only after a confirmed OK, so a cancelled dialog yields no
            ' filter.
            If isCheck Then
                Return Me.tbFILTR_D_BEG.Text.Trim
            Else
                Return ""
            End If

        End Get
        Set(ByVal value As String)
            ' Writes straight to the box whatever isCheck is, so a caller can fill in a value
            ' before showing the form.
            Me.tbFILTR_D_BEG.Text = value
        End Set
    End Property
    '------------------------------------------------------------------------------
    Public Property FILTR_D_END() As String
        Get
            If isCheck Then
                Return Me.tbFILTR_D_END.Text.Trim
            Else
                Return ""
            End If


        End Get
        Set(ByVal value As String)
            Me.tbFILTR_D_END.Text = value
        End Set
    End Property
    '--------------------------------------------------------------------------------
    Private Function check() As Boolean

        'контрольные проверки

        'наличие даты в интервале
        If Me.tbFILTR_D_BEG.Text.Trim.Length > 0 AndAlso Me.tbFILTR_D_END.Text.Trim.Length = 0 Then
            ' Only one end of the interval is filled. The check stops here and focuses the empty
            ' box, so the later comparisons only see both dates or neither.
            Message.Information("Укажите конечную дату интервала внесения изменений.", Me.Text)
            Me.tbFILTR_D_END.Focus()
            Return False
        End If

        If Me.tbFILTR_D_END.Text.Trim.Length > 0 AndAlso Me.tbFILTR_D_BEG.Text.Trim.Length = 0 Then
            Message.Information("Укажите начальную дату интервала внесения изменений.", Me.Text)
            Me.tbFILTR_D_BEG.Focus()
            Return False
        End If

        ' сравнение с датой внесения изменений
        If Common.FormatDateForEqual(Me.tbFILTR_D_BEG.Text.Trim) > Common.FormatDateForEqual(D_PS_MOD) Then
            ' Both sides go through FormatDateForEqual before the > comparison. This is only a
            ' warning: answering No refocuses the box and cancels OK, while Yes goes on to the
            ' next check.
            If Message.Question("Начальная дата интервала внесения изменений превышает дату внесения изменений " & D_PS_MOD & " .", _
             "Продолжить?", True) = Windows.Forms.DialogResult.No Then
                Me.tbFILTR_D_BEG.Focus()
                Return False
            End If
        End If

        If Common.FormatDateForEqual(Me.tbFILTR_D_END.Text.Trim) > Common.FormatDateForEqual(D_PS_MOD) Then
            ' This is the same confirmation as for the start date, applied to the end date.
            If Message.Question("Конечная дата интервала внесения изменений превышает дату внесения изменений " & D_PS_MOD & " .", _
             "Продолжить?", True) = Windows.Forms.DialogResult.No Then
                Me.tbFILTR_D_END.Focus()
                Return False
            End If
        End If

        'сравнение с текущей датой
        If Common.FormatDateForEqual(Me.tbFILTR_D_BEG.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            ' The base date is first formatted as dd.MM.yyyy so it goes through the same
            ' FormatDateForEqual conversion as the typed text.
            If Message.Question("Начальная дата интервала внесения изменений превышает текущую дату.", _
             "Продолжить?", True) = Windows.Forms.DialogResult.No Then
                Me.tbFILTR_D_BEG.Focus()
                Return False
            End If
        End If

        If Common.FormatDateForEqual(Me.tbFILTR_D_END.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            ' The end date gets the same comparison with the base date, and again No stops OK.
            If Message.Question("Конечная дата интервала внесения изменений превышает текущую дату.", _
             "Продолжить?", True) = Windows.Forms.DialogResult.No Then
                Me.tbFILTR_D_END.Focus()
                Return False
            End If
        End If

        ' Reached only when the interval is complete or empty and the user has accepted every
        ' warning.
        Return True

    End Function
    '---------------------------------------------------------------------------
    Private Sub tbFILTR_D_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFILTR_D_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key as handled stops any further processing of Enter. Focus then goes to
            ' the other date box.
            e.Handled = True
            Me.tbFILTR_D_END.Focus()
        End If
    End Sub
    '---------------------------------------------------------------------------
    Private Sub tbFILTR_D_BEG_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFILTR_D_BEG.Leave
        ' Reformats whatever was typed once the box loses focus.
        Common.FormatInputDate(Me.tbFILTR_D_BEG, True)
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub tbFILTR_D_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFILTR_D_BEG.TextChanged
        ' Runs on every text change to filter what the start box accepts.
        Common.FiltrInputDate(Me.tbFILTR_D_BEG)
    End Sub
    '---------------------------------------------------------------------------
    Private Sub tbFILTR_D_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbFILTR_D_END.KeyDown
        ' Enter in the end box sends focus back to the start box, so Enter keeps switching between
        ' the two.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.tbFILTR_D_BEG.Focus()
        End If
    End Sub
    '---------------------------------------------------------------------------
    Private Sub tbFILTR_D_END_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFILTR_D_END.Leave
        ' Applies the same on-leave reformatting to the end date.
        Common.FormatInputDate(Me.tbFILTR_D_END, True)
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub tbFILTR_D_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbFILTR_D_END.TextChanged
        ' Runs the same input filter for the end box.
        Common.FiltrInputDate(Me.tbFILTR_D_END)
    End Sub
    '-----------------------------------------------------------------------------
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Not check() Then
            ' Clearing the flag here also undoes any earlier successful OK, and the form stays
            ' open for corrections.
            isCheck = False
            Exit Sub
        End If
        isCheck = True
        ' The form closes only on this path, with isCheck True, so the properties now return the
        ' trimmed dates.
        Me.Close()
    End Sub
    '-----------------------------------------------------------------------
    Public Sub New(ByVal pD_PS_MOD As String)

        ' Этот вызов является обязательным для конструктора форм Windows.
        InitializeComponent()
        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        D_PS_MOD = pD_PS_MOD

    End Sub

End Class
