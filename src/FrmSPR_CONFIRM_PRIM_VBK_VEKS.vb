''' <summary>
''' Edits one semicolon-separated line of seven fields (due date, date drawn up, country code,
''' payment date, payment flag, payment currency code, amount in payment currency) and hands the
''' edited text back through VEKSЕL whenever the form closes. Load fills the combo boxes from
''' reference lists, then parses the incoming string into the fields; a malformed or partly invalid
''' string clears every field instead. Each field's LostFocus handler calls Def_PRIM_VEKS, which
''' rebuilds tbPRIM_VEKS from the fields in the same order FillForm reads them, so the result can be
''' parsed back. The exit button closes the form only after Check passes; its prompts depend on the
''' closed flag given to the constructor. Each code combo and its name combo keep the same selected
''' index through paired SelectedIndexChanged handlers.
''' </summary>
Public Class FrmSPR_CONFIRM_PRIM_VBK_VEKS
  ''' <summary>
  ''' Строка "ЦенБум" из выгрузки из Форм 350, 351
  ''' </summary>
  Private _VEKSЕL As String = ""
  ''' <summary>
  '''  Если TRUE, то УК (ПС) снят с учёта (закрыт).
  ''' </summary>
  ''' <remarks>Признак снятия с учёта УК (ЦБ)</remarks>
  Private _PR_CLOSE_PS As Boolean = False

  ''' <summary>
  ''' Only stores the string and the flag; parsing waits for Load, because FillForm looks codes up
  ''' in combo lists that are filled there.
  ''' </summary>
  Public Sub New(ByVal pVEKSЕL As String, ByVal PR_CLOSE_PS As Boolean)
    ' Этот вызов является обязательным для конструктора форм Win Forms.
    InitializeComponent()

    ' Добавьте все инициализирующие действия после вызова InitializeComponent().
    _VEKSЕL = pVEKSЕL
    _PR_CLOSE_PS = PR_CLOSE_PS
  End Sub

  ''' <summary>
  ''' Runs on every close, including the window's own close box, which does not go through Check, so
  ''' the caller gets whatever the result text box holds at that moment, trimmed.
  ''' </summary>
  Private Sub FrmSPR_CONFIRM_PRIM_VBK_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    VEKSЕL = tbPRIM_VEKS.Text.Trim()
  End Sub

  ''' <summary>
  ''' Read-only to callers; until the form closes it still returns the string passed to the
  ''' constructor.
  ''' </summary>
  Public Property VEKSЕL() As String
    Get
      Return _VEKSЕL
    End Get
    Private Set(ByVal value As String)
      _VEKSЕL = value
    End Set
  End Property

  Private Sub FrmSPR_CONFIRM_PRIM_VBK_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
    ' The empty first item allows "no flag"; Def_PRIM_VEKS writes only the first character of the
    ' chosen item, so "1", "2" or nothing reaches the result.
    cmbPR_OPL.Items.Add("")
    cmbPR_OPL.Items.Add("1 - Оплата")
    cmbPR_OPL.Items.Add("2 - Передача по индоссаменту и (или) уступка требования (цессии) путем совершения на ней именных передаточных надписей")

    cmbVALP.Items.Clear()
    cmbNameVALP.Items.Clear()
    ' When the call returns 0, both currency selections are reset to none; the two combos are
    ' filled together so their indexes line up for the sync handlers.
    If VK.VALWRead_For_2(cmbVALP, cmbNameVALP) = 0 Then
      cmbVALP.SelectedIndex = -1
      cmbNameVALP.SelectedIndex = -1
    End If

    cmbKODS.Items.Clear()
    cmbName_KODS.Items.Clear()
    If VK.CountryRead(cmbName_KODS, cmbKODS) = 0 Then
      cmbKODS.SelectedIndex = -1
      cmbName_KODS.SelectedIndex = -1
    End If

    ' Must come after both lists are filled, since FillForm selects country and currency by exact
    ' text match against their items.
    Call GetPrim_Veks()
    tbSROK.Focus()

    Common.SetLabelsBold(Me)
  End Sub

  ''' <summary>
  '''  Разбор строки "ЦенБум" из выгрузки из Форм 350, 351.
  ''' </summary>
  Private Sub GetPrim_Veks()
    Dim i As Integer = 0

    ' Counts semicolons as a quick shape test before splitting; an empty or blank string leaves
    ' all fields empty and the result box untouched.
    If _VEKSЕL.Trim.Length > 0 Then
      For j As Integer = 0 To _VEKSЕL.Trim.Length - 1
        If _VEKSЕL.Substring(j, 1) = ";" Then
          i = i + 1
        End If
      Next

      ' Fewer than five separators skips filling entirely. Five separators give six parts, which
      ' FillForm then rejects by clearing the form, so a usable string needs exactly six.
      If i >= 5 Then
        Call FillForm()
      End If
    End If
  End Sub

  ''' <summary>
  '''  Заполнение на форме полей из строки "ЦенБум"
  ''' </summary>
  Private Sub FillForm()
    Dim str As String = ""
    Dim fl As Boolean = True
    Dim arr() As String

    ' Anything from the first "//" onward is dropped before splitting. Because the test is > 0, a
    ' "//" at the very start is not cut and the whole string is split as is.
    If _VEKSЕL.Trim.IndexOf("//") > 0 Then
      str = _VEKSЕL.Trim.Substring(0, _VEKSЕL.Trim.IndexOf("//"))
    Else
      str = _VEKSЕL.Trim
    End If

    ' PerformClick runs BtnClr_Click, so a short string leaves the form empty rather than partly
    ' filled.
    arr = str.Split(CChar(";"))
    If arr.Length < 7 Then
      BtnClrPrimVeks.PerformClick()
      Exit Sub
    End If

    ' fl starts True and becomes False when any non-empty field fails its check; an empty field is
    ' accepted. One bad field clears the whole form at the end, even after earlier fields were
    ' placed.
    If CheckDate(arr(0)) Then
      ' Срок платежа на форму, как есть.
      tbSROK.Text = arr(0)
    Else
      If arr(0).Trim.Length > 0 Then
        fl = False
      End If
    End If

    If CheckDate(arr(1)) Then
      ' Дата составления векселя на форму, как есть.
      tbD_VEKS.Text = arr(1)
    Else
      If arr(1).Trim.Length > 0 Then
        fl = False
      End If
    End If

    ' The code has to match a list item exactly; a match also moves the name combo through
    ' cmbKODS_SelectedIndexChanged.
    If arr(2).Trim.Length > 0 Then
      ' Код страны на форму.
      cmbKODS.SelectedIndex = cmbKODS.FindStringExact(arr(2).Trim)
      If cmbKODS.SelectedIndex < 0 Then
        cmbName_KODS.SelectedIndex = -1
        fl = False
      End If
    End If

    If CheckDate(arr(3)) Then
      ' Дата оплаты на форму, как есть.
      tbD_OPL.Text = arr(3)
    Else
      If arr(3).Trim.Length > 0 Then
        fl = False
      End If
    End If

    If arr(4).Trim.Length > 0 Then
      ' FindString matches by prefix, case-insensitively, so "1" selects "1 - Оплата" and "2"
      ' selects the transfer item; any other non-empty value marks the string invalid.
      cmbPR_OPL.SelectedIndex = cmbPR_OPL.FindString(arr(4).Trim)
      If cmbPR_OPL.SelectedIndex < 0 Then
        cmbPR_OPL.SelectedIndex = -1
        fl = False
      End If
    End If

    If arr(5).Trim.Length > 0 Then
      ' Код валюты платежа на форму
      cmbVALP.SelectedIndex = cmbVALP.FindStringExact(arr(5).Trim)
      If cmbVALP.SelectedIndex < 0 Then
        cmbNameVALP.SelectedIndex = -1
        fl = False
      End If
    End If

    If arr(6).Trim.Length > 0 Then
      ' Сумма в валюте платежа на форму.
      Try
        ' Convert.ToDecimal parses with the current culture's separators; text it cannot parse
        ' empties the amount and marks the string invalid.
        tbSUMP.Text = CStr(Convert.ToDecimal(arr(6)))
      Catch ex As Exception
        tbSUMP.Text = ""
        fl = False
      End Try
    End If

    ' More than seven parts, for example an extra trailing semicolon giving eight, marks the
    ' string invalid, even though the first seven were placed.
    If arr.Length <> 7 Then
      fl = False
    End If

    ' On success the result line is rebuilt from the fields, which normalises it, e.g. the flag
    ' shrinks to its digit and the amount passes through FormatSumForCSV2.
    If fl Then
      Call Def_PRIM_VEKS()
    Else
      BtnClrPrimVeks.PerformClick()
    End If
  End Sub

  ''' <summary>
  '''  Заполнение ПРИМ из полей Формы.
  ''' </summary>
  Private Sub Def_PRIM_VEKS()
    Dim str As String = ""

    ' First character of the chosen item: "2 - Передача ..." gives "2"; the empty item gives "".
    If cmbPR_OPL.Text.Trim.Length > 0 Then
      str = cmbPR_OPL.Text.Trim.Substring(0, 1)
    End If

    ' When all seven parts are empty, the result is an empty string rather than six bare
    ' semicolons.
    If tbSROK.Text.Trim.Length > 0 Or
       tbD_VEKS.Text.Trim.Length > 0 Or
       cmbKODS.Text.Trim.Length > 0 Or
       tbD_OPL.Text.Trim.Length > 0 Or
       str.Length > 0 Or
       cmbVALP.Text.Trim.Length > 0 Or
       tbSUMP.Text.Trim.Length > 0 Then
      ' Field order must stay the same as the arr(0)..arr(6) order in FillForm so that a saved
      ' line loads back into the same fields.
      tbPRIM_VEKS.Text = _
       tbSROK.Text.Trim & ";" & _
       tbD_VEKS.Text.Trim & ";" & _
       cmbKODS.Text.Trim & ";" & _
       tbD_OPL.Text.Trim & ";" & _
       str & ";" & _
       cmbVALP.Text.Trim & ";" & _
       FormatSumForCSV2(tbSUMP.Text.Trim)
    Else
      tbPRIM_VEKS.Text = ""
    End If
  End Sub

  ''' <summary>
  ''' Returns True only by reaching the final Else; each failed rule shows a message or prompt,
  ''' moves focus to the offending field and returns with fl still False.
  ''' </summary>
  Private Function Check() As Boolean
    Dim fl As Boolean = False

    ' Dates are compared through FormatDateForEqual. The due date may not be earlier than the date
    ' drawn up, which may not be later than gBaseDate formatted as dd.MM.yyyy. Either check is
    ' skipped when its fields are empty.
    If tbSROK.Text.Trim.Length > 0 AndAlso tbD_VEKS.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbSROK.Text.Trim) < FormatDateForEqual(tbD_VEKS.Text.Trim) Then
      Beep()
      MsgBox("Срок платежа не может быть ранее Даты составления ценной бумаги (векселя).", MsgBoxStyle.Exclamation, Me.Text)
      tbSROK.Focus()
    ElseIf tbD_VEKS.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_VEKS.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
      Beep()
      MsgBox("Дата составления ценной бумаги (векселя) превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
      tbD_VEKS.Focus()
    Else
      ' The payment date may not be later than gBaseDate nor earlier than the date drawn up; with
      ' no payment date both checks are skipped.
      If tbD_OPL.Text.Trim.Length > 0 Then
        If FormatDateForEqual(tbD_OPL.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
          Beep()
          MsgBox("Дата оплаты ценной бумаги (векселя) или Дата передачи ценной бумаги (векселя) " & _
                 "превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
          tbD_OPL.Focus()
          Exit Function
        End If
        If tbD_VEKS.Text.Trim.Length > 0 Then
          If FormatDateForEqual(tbD_OPL.Text.Trim) < FormatDateForEqual(tbD_VEKS.Text.Trim) Then
            Beep()
            MsgBox("Дата оплаты ценной бумаги (векселя) или Дата передачи ценной бумаги (векселя) не может быть " & _
                   "ранее Даты составления ценной бумаги (векселя).", MsgBoxStyle.Exclamation, Me.Text)
            tbD_OPL.Focus()
            Exit Function
          End If
        End If
      End If

      ' Closed: when the result line is non-empty, each missing payment date, currency or amount
      ' asks whether to go on; No stops with focus on that field, Yes moves to the next question.
      If _PR_CLOSE_PS And tbPRIM_VEKS.Text.Trim.Length > 0 Then
        If tbD_OPL.Text.Trim.Length = 0 AndAlso
           BCCAS.Message.Question("УК (ПС) снят с учёта (закрыт). Необходимо указать Дату оплаты ценной бумаги (векселя) " & _
                                  "или Дату передачи ценной бумаги (векселя) по индоссаменту и (или) в связи с уступкой " & _
                                  "требования (цессии) путем совершения на ней именных передаточных надписей." & vbNewLine & _
                                  vbNewLine & _
                                  "Продолжить выполнение операции?", "", True) = DialogResult.No Then
          tbD_OPL.Focus()
          Exit Function
        End If

        If cmbVALP.Text.Trim.Length = 0 AndAlso
           BCCAS.Message.Question("УК (ПС) снят с учёта (закрыт). Необходимо указать Код валюты платежа." & vbNewLine & _
                                  vbNewLine & _
                                  "Продолжить выполнение операции?", "", True) = DialogResult.No Then
          cmbVALP.Focus()
          Exit Function
        End If

        If tbSUMP.Text.Trim.Length = 0 AndAlso
           BCCAS.Message.Question("УК (ПС) снят с учёта (закрыт). Необходимо указать Сумму в валюте платежа." & vbNewLine & _
                                  vbNewLine & _
                                  "Продолжить выполнение операции?", "", True) = DialogResult.No Then
          tbSUMP.Focus()
          Exit Function
        End If
      End If

      ' Not closed: the reverse, each of those three values that is filled in asks whether to go
      ' on. An empty result line skips both blocks.
      If Not _PR_CLOSE_PS And tbPRIM_VEKS.Text.Trim.Length > 0 Then
        If tbD_OPL.Text.Trim.Length > 0 AndAlso
           BCCAS.Message.Question("УК (ПС) не снят с учёта (не закрыт). Указывать Дату оплаты ценной бумаги (векселя) " & _
                                  "или Дату передачи ценной бумаги (векселя) по индоссаменту и (или) в связи с " & _
                                  "уступкой требования (цессии) путем совершения на ней именных передаточных " & _
                                  "надписей не нужно." & vbNewLine & _
                                  vbNewLine & _
                                  "Продолжить выполнение операции?", "", True) = DialogResult.No Then
          tbD_OPL.Focus()
          Exit Function
        End If

        If cmbVALP.Text.Trim.Length > 0 AndAlso
           BCCAS.Message.Question("УК (ПС) не снят с учёта (не закрыт). Указывать Код валюты платежа не нужно." & vbNewLine & _
                                  vbNewLine & _
                                  "Продолжить выполнение операции?", "", True) = DialogResult.No Then
          cmbVALP.Focus()
          Exit Function
        End If

        If tbSUMP.Text.Trim.Length > 0 AndAlso
           BCCAS.Message.Question("УК (ПС) не снят с учёта (не закрыт). Указывать Сумму в валюте платежа не нужно." & vbNewLine & _
                                  vbNewLine & _
                                  "Продолжить выполнение операции?", "", True) = DialogResult.No Then
          tbSUMP.Focus()
          Exit Function
        End If
      End If

      ' Amount and currency must be both given or both empty: an amount of 100 with no currency
      ' code fails here, and so does a currency code with no amount.
      If tbSUMP.Text.Trim.Length > 0 And cmbVALP.Text.Trim.Length = 0 Then
        Beep()
        MsgBox("Не указан Код валюты платежа при указании Суммы в валюте платежа.", MsgBoxStyle.Exclamation, Me.Text)
        cmbVALP.Focus()
      ElseIf tbSUMP.Text.Trim.Length = 0 And cmbVALP.Text.Trim.Length > 0 Then
        Beep()
        MsgBox("Не указана Сумма в валюте платежа при указании Кода валюты платежа.", MsgBoxStyle.Exclamation, Me.Text)
        tbSUMP.Focus()
      Else
        fl = True
      End If
    End If

    Return fl
  End Function

  Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
    ' Closing only after Check passes lets FormClosing copy a validated result line into VEKSЕL.
    If Check() Then
      Me.Close()
    End If
  End Sub

  ''' <summary>
  ''' Setting SelectedIndex to -1 also clears the paired name combos through the sync handlers.
  ''' FillForm reuses this handler with PerformClick to reset the form.
  ''' </summary>
  Private Sub BtnClr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClrPrimVeks.Click
    tbSROK.Text = ""
    tbD_VEKS.Text = ""
    cmbKODS.SelectedIndex = -1
    tbD_OPL.Text = ""
    cmbVALP.SelectedIndex = -1
    tbSUMP.Text = ""

    tbPRIM_VEKS.Text = ""
    cmbPR_OPL.SelectedIndex = -1
  End Sub

  Private Sub tbSROK_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSROK.GotFocus
    ' Leaves existing text unselected on entry, so the first keystroke does not replace it.
    tbSROK.SelectionLength() = 0
  End Sub

  Private Sub tbSROK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSROK.KeyDown
    If e.KeyCode = Keys.Enter Then
      ' Enter advances to the next tab stop, wrapping after the last control.
      SelectNextControl(sender, True, True, True, True)
    End If
  End Sub

  Private Sub tbSROK_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSROK.LostFocus
    ' The date is formatted first, so the rebuilt result line carries the formatted value.
    FormatInputDate(tbSROK, True)

    Call Def_PRIM_VEKS()
  End Sub

  Private Sub tbSROK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSROK.TextChanged
    ' Filters typed characters on every change to keep the box to date input.
    FiltrInputDate(tbSROK)
  End Sub

  Private Sub tbD_VEKS_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_VEKS.GotFocus
    tbD_VEKS.SelectionLength() = 0
  End Sub

  Private Sub tbD_VEKS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_VEKS.KeyDown
    If e.KeyCode = Keys.Enter Then
      SelectNextControl(sender, True, True, True, True)
    End If
  End Sub

  Private Sub tbD_VEKS_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_VEKS.LostFocus
    FormatInputDate(tbD_VEKS, True)

    Call Def_PRIM_VEKS()
  End Sub

  Private Sub tbD_VEKS_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_VEKS.TextChanged
    FiltrInputDate(tbD_VEKS)
  End Sub

  Private Sub cmbKODS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKODS.KeyDown
    If e.KeyCode = Keys.Enter Then
      SelectNextControl(sender, True, True, True, True)
    End If
  End Sub

  Private Sub cmbKODS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbKODS.KeyPress
    ' Enter is handled in KeyDown; marking the carriage return handled here keeps the combo from
    ' acting on the character too.
    If e.KeyChar = vbCr Then
      e.Handled = True
    End If
  End Sub

  Private Sub cmbKODS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.LostFocus
    Call Def_PRIM_VEKS()
  End Sub

  Private Sub cmbKODS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.SelectedIndexChanged
    ' Setting the same index again raises no new event, so this handler and
    ' cmbName_KODS_SelectedIndexChanged do not call each other without end.
    cmbName_KODS.SelectedIndex = cmbKODS.SelectedIndex
  End Sub

  Private Sub cmbKODS_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKODS.Validated
    ' Length is used as a Boolean: any non-zero length is True. Typed text must match a code
    ' exactly; otherwise an error is shown, focus returns to the combo and the name is cleared.
    If cmbKODS.Text.Trim.Length Then
      cmbKODS.SelectedIndex = cmbKODS.FindStringExact(cmbKODS.Text.Trim)
      If cmbKODS.SelectedIndex < 0 Then
        Call MsgError("Код страны отсутствует в справочнике.", "Сообщение")
        cmbKODS.Focus()
        cmbName_KODS.SelectedIndex = -1
      End If
    Else
      cmbName_KODS.SelectedIndex = -1
    End If
  End Sub

  ''' <summary>
  ''' Picking by name also changes the code, so the result line is rebuilt here as well.
  ''' </summary>
  Private Sub cmbName_KODS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbName_KODS.LostFocus
    Call Def_PRIM_VEKS()
  End Sub

  Private Sub cmbName_KODS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbName_KODS.SelectedIndexChanged
    cmbKODS.SelectedIndex = cmbName_KODS.SelectedIndex
  End Sub

  Private Sub tbD_OPL_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_OPL.GotFocus
    tbD_OPL.SelectionLength() = 0
  End Sub

  Private Sub tbD_OPL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OPL.KeyDown
    If e.KeyCode = Keys.Enter Then
      SelectNextControl(sender, True, True, True, True)
    End If
  End Sub

  Private Sub tbD_OPL_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_OPL.LostFocus
    ' Format before rebuilding, as for the other dates.
    FormatInputDate(tbD_OPL, True)

    Call Def_PRIM_VEKS()
  End Sub

  Private Sub tbD_OPL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OPL.TextChanged
    FiltrInputDate(tbD_OPL)
  End Sub

  Private Sub cmbVALP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVALP.KeyDown
    If e.KeyCode = Keys.Enter Then
      SelectNextControl(sender, True, True, True, True)
    End If
  End Sub

  Private Sub cmbVALP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVALP.KeyPress
    If e.KeyChar = vbCr Then
      e.Handled = True
    End If
  End Sub

  Private Sub cmbVALP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.LostFocus
    Call Def_PRIM_VEKS()
  End Sub

  Private Sub cmbVALP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.SelectedIndexChanged
    cmbNameVALP.SelectedIndex = cmbVALP.SelectedIndex
  End Sub

  Private Sub cmbVALP_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVALP.Validated
    ' Same exact-match rule as for the country code, against the currency list.
    If cmbVALP.Text.Trim.Length Then
      cmbVALP.SelectedIndex = cmbVALP.FindStringExact(cmbVALP.Text.Trim)
      If cmbVALP.SelectedIndex < 0 Then
        Call MsgError("Код валюты отсутствует в справочнике.", "Сообщение")
        cmbVALP.Focus()
        cmbNameVALP.SelectedIndex = -1
      End If
    Else
      cmbNameVALP.SelectedIndex = -1
    End If
  End Sub

  Private Sub tbSUMP_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSUMP.GotFocus
    tbSUMP.SelectionLength() = 0
  End Sub

  Private Sub tbSUMP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMP.KeyDown
    ' Enter on the last field goes back to the due date instead of moving on, and is marked
    ' handled.
    If e.KeyCode = Keys.Enter Then
      e.Handled = True
      tbSROK.Focus()
    End If
  End Sub

  Private Sub tbSUMP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.LostFocus
    ' The amount is formatted before the result line is rebuilt, so the line holds the formatted
    ' amount.
    FormatInputSum(tbSUMP, 16)

    Call Def_PRIM_VEKS()
  End Sub

  Private Sub tbSUMP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP.TextChanged
    ' Filters typed characters on every change to keep the box to amount input.
    FiltrInputSum(tbSUMP)
  End Sub

  Private Sub cmbNameVALP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALP.LostFocus
    ' Picking a currency by name changes the code combo, so the line is rebuilt on leaving this
    ' combo too.
    Call Def_PRIM_VEKS()
  End Sub

  Private Sub cmbNameVALP_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNameVALP.SelectedIndexChanged
    cmbVALP.SelectedIndex = cmbNameVALP.SelectedIndex
  End Sub

  Private Sub cmbPR_OPL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPR_OPL.KeyDown
    If e.KeyCode = Keys.Enter Then
      SelectNextControl(sender, True, True, True, True)
    End If
  End Sub

  Private Sub cmbPR_OPL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPR_OPL.LostFocus
    ' The payment flag is rebuilt on leaving the combo, writing only its leading digit.
    Call Def_PRIM_VEKS()
  End Sub

End Class
