' Deregisters one contract or credit agreement of a resident. The constructor loads the record and
' the lookup lists, the user fills the closing tabs, and the close button runs check, calls the
' UK_CLOSE stored procedure and then optionally prints. check walks the tabs in order and hands
' the transferee block to Check_ResidentDetails_8. Both report a failure by throwing an Exception:
' a non-empty message becomes a warning, and the offending tab is then shown. UKType is derived
' once from the record number and selects every caption, message and print routine between
' contract and credit wording. The signer datasets are shared between FillSignatures and the combo
' handlers, which rely on combo item order matching row order.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports BCCAS.Convert
Imports BCCAS.Message
Imports BCCAS.Security
Imports BCCAS.Security.Sql

Public Class FrmUK_Close
    ''' <summary>
    ''' These ids come from the constructor and identify the record in the read, the UK_CLOSE call
    ''' and every print call.
    ''' </summary>
    Private _resident_id As Integer, _ps_id As Integer
    ''' <summary>
    ''' _d_uk and _d_end hold the registration and end dates as dd.MM.yyyy text, or are empty when
    ''' the column was null; check skips the comparisons that use them when they are empty. UKType
    ''' is 1 for a credit agreement and 0 for a contract.
    ''' </summary>
    Private _n_ps As String, _d_uk As String, _d_end As String, UKType As Integer
    ''' <summary>
    ''' Rows of bank signers. Row i backs item i of cmbFIOUpolnomB, so the selected index can be
    ''' used directly as a row index.
    ''' </summary>
    Dim DS_UpolnomBID As New DataSet

    ''' <summary>
    ''' Resident signers. This one table feeds both resident signer combos, so the index of either
    ''' combo maps to the same row here.
    ''' </summary>
    Dim DS_UpolnomRID As New DataSet

    ''' <summary>
    ''' Parallel lists: the closing reason code at position i has its description at position i,
    ''' which the tooltip handler relies on.
    ''' </summary>
    Dim listO_CLOSE As New List(Of String), listO_CLOSE_DESC As New List(Of String)

    ''' <summary>
    ''' Order matters here. Reason codes and both lookups are loaded before the record is read,
    ''' because the lines that select country items search the rows already bound to the combos and
    ''' would find nothing in an empty list.
    ''' </summary>
    Public Sub New(resident_id As Integer, ps_id As Integer)

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Добавьте все выполняющие инициализацию команды после вызова InitializeComponent().
        _resident_id = resident_id
        _ps_id = ps_id
        listO_CLOSE.AddRange(constant.O_CLOSE_181I)
        listO_CLOSE_DESC.AddRange(constant.O_CLOSE_181I_DESC)

        cmbO_CLOSE.Items.AddRange(listO_CLOSE.ToArray)
        FillSignatures()         ' заполнить справочники уполномоченных лиц
        FillKODS()

        Dim dsResident = New DataSet
        ' Reads the record by resident id and record id into dsResident; only the first row is
        ' used.
        VK.Read_PS_BY_PS_ID(_resident_id, _ps_id, dsResident)
        If Not dsResident Is Nothing Then
            If dsResident.Tables(0).Rows.Count > 0 Then

                With dsResident.Tables(0).Rows(0)
                    _n_ps = .Item("N_PS").ToString

                    ' Dates are turned into dd.MM.yyyy text so they can go through the same
                    ' FormatDateForEqual comparisons as typed input. A null column becomes an
                    ' empty string.
                    _d_uk = If(IsDBNull(.Item("D_PS")), "", Format(.Item("D_PS"), "dd.MM.yyyy"))
                    _d_end = If(IsDBNull(.Item("D_END")), "", Format(.Item("D_END"), "dd.MM.yyyy"))

                    tb8_NameR.Text = .Item("P_NAMER").ToString
                    tb8_Sub.Text = .Item("P_SUB").ToString
                    tb8_Region.Text = .Item("P_REGION").ToString
                    tb8_City.Text = .Item("P_CITY").ToString
                    tb8_Punkt.Text = .Item("P_PUNKT").ToString
                    tb8_Street.Text = .Item("P_STREET").ToString
                    tb8_House.Text = .Item("P_HOUSE").ToString
                    tb8_Korpus.Text = .Item("P_KORPUS").ToString
                    tb8_Office.Text = .Item("P_OFFICE").ToString
                    tb8_OGRN.Text = .Item("P_OGRN").ToString
                    tb8_DGR.Text = If(IsDBNull(.Item("P_DGR")), "", Format(.Item("P_DGR"), "dd.MM.yyyy"))
                    tb8_INN.Text = .Item("P_INN").ToString
                    tb8_KPP.Text = .Item("P_KPP").ToString

                    tbDOCUMENT_NUMBER.Text = .Item("P_DOCUMENT_NUMBER").ToString
                    tbDOCUMENT_DATE.Text = If(IsDBNull(.Item("P_DOCUMENT_DATE")), "", Format(.Item("P_DOCUMENT_DATE"), "dd.MM.yyyy"))

                    ' A stored creditor kind v is shown at index v+1, leaving index 0 for no kind.
                    ' For example, a stored 0 selects index 1 and a null selects index 0. The save
                    ' path subtracts one to reverse this.
                    cmbP_PRIZ_CREDITOR.SelectedIndex = If(IsDBNull(.Item("P_PRIZ_CREDITOR")), 0, (.Item("P_PRIZ_CREDITOR") + 1))
                    ' Both country combos are positioned on the row whose KOD equals the stored
                    ' code. FirstOrDefault yields Nothing when no row matches, which leaves the
                    ' combo with no selection.
                    cmbP_KODS.SelectedItem = cmbP_KODS.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = .Item("P_KODS").ToString)
                    cmbP_KODS_Name.SelectedItem = cmbP_KODS_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = .Item("P_KODS").ToString)
                End With
            End If
        End If

        ' The character at index 19 of the record number (its twentieth character) decides the
        ' kind. A 5 or 6 there marks a credit agreement (UKType 1); any other character marks a
        ' contract (UKType 0).
        UKType = If(_n_ps.Substring(19, 1) = "5" Or _n_ps.Substring(19, 1) = "6", 1, 0)
        ' The title and labels use the same UKType, so their wording matches the record kind.
        Text = "Снятие с учета " & If(UKType = 1, "кредитного договора ", "контракта ") & _n_ps
        lbOSNOV.Text = "Основание снятия с учета " & If(UKType = 0, "контракта", "кредитного договора")
        lbD_CLOSE.Text = "Дата снятия с учета " & If(UKType = 0, "контракта", "кредитного договора")

        lbN_DOC.Text = "Номер документа, подтверждающего уступку требования или перевод долга по " & If(UKType = 0, "контракту", "договору")
        lbD_DOC.Text = "Дата документа, подтверждающего уступку требования или перевод долга по " & If(UKType = 0, "контракту", "договору")

        ' SetLabelsBold and AddHandlerKeyDown run last so they cover every control already placed
        ' on the form.
        SetLabelsBold(Me)
        AddHandlerKeyDown(Me)
    End Sub

    ''' <summary>
    ''' Reloads both signer lists from stored procedures. Datasets and combos are cleared first so
    ''' repeated calls do not duplicate items. A failing query shows an error and leaves the method,
    ''' so a failure on the bank query skips the resident query entirely.
    ''' </summary>
    Private Sub FillSignatures()
        ' очистить datasets
        DS_UpolnomBID.Clear()
        DS_UpolnomRID.Clear()
        cmbFIOUpolnomB.Items.Clear()
        cmbFIOUpolnomR1.Items.Clear()
        cmbFIOUpolnomR2.Items.Clear()

        ' заполнение cmbFIOUpolnomB
        Try
            Dim da = New SqlDataAdapter("EXECUTE UPOLNOMB_SELECT @BANK_ID = " & BCCAS.Current.Bank.ID.ToString _
                                        & ",                         @PR_PS   = '*',                         @BLOCK   = '*' " _
                                        , gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_UpolnomBID, "UPOLNOMB")
            ' Items are added in row order, so the combo index equals the row index used by
            ' cmbFIOUpolnomB_SelectedIndexChanged.
            If DS_UpolnomBID.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To DS_UpolnomBID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomB.Items.Add(DS_UpolnomBID.Tables(0).Rows(i).Item("FIO"))
                Next
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbCrLf & ex.ToString, Text)
            Exit Sub
        Finally
            ' The shared connection is closed in Finally so it is released whether Fill succeeded
            ' or not; the Exit Sub in Catch still passes through this block.
            gConString.Close()
        End Try

        Try
            Dim da = New SqlDataAdapter("EXECUTE UPOLNOMR_SELECT @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString _
                                      & ",                         @RESIDENT_ID = " & _resident_id.ToString _
                                      & ",                         @BLOCK       = '*' ", gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(DS_UpolnomRID, "UPOLNOMR")
            If DS_UpolnomRID.Tables(0).Rows.Count > 0 Then
                For i As Integer = 0 To DS_UpolnomRID.Tables(0).Rows.Count - 1
                    ' Each resident row is added to both resident combos, keeping both of their
                    ' indexes aligned with DS_UpolnomRID.
                    cmbFIOUpolnomR1.Items.Add(DS_UpolnomRID.Tables(0).Rows(i).Item("FIO"))
                    cmbFIOUpolnomR2.Items.Add(DS_UpolnomRID.Tables(0).Rows(i).Item("FIO"))
                Next
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & vbCrLf & ex.ToString, Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Binds the country lookup to two combos, one sorted by code and one by name. Each combo gets
    ''' its own BindingSource, and the second is built over a copy of the table, so sorting or
    ''' moving one does not move the other. The two are kept in step by their change handlers
    ''' instead.
    ''' </summary>
    Private Sub FillKODS()
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.OKSMT_SELECT", CommandType.StoredProcedure)

        Dim eqi As ExecuteQueryInfo = ExecuteQuery(cmd)

        ' Status 0 is treated as success; otherwise both combos stay unbound and an error is
        ' shown.
        If eqi.Status = 0 Then
            Dim dv As New BindingSource(eqi.DT, "")
            dv.Sort = "KOD ASC"
            cmbP_KODS.DataSource = dv

            Dim dv2 As New BindingSource(eqi.DT.Copy, "")
            dv2.Sort = "NAMES ASC"
            cmbP_KODS_Name.DataSource = dv2
        Else
            BCCAS.Message.Error("Ошибка чтения справочника стран мира.", eqi.Error, Text)
        End If
    End Sub
    ''' <summary>
    ''' Validates the form tab by tab before closing. A failing rule focuses its control and throws;
    ''' the Catch shows the message, switches to the tab held in tp and returns False. An empty
    ''' message is thrown when the user declined a confirmation or a nested check already showed its
    ''' own warning, so no second dialog appears. The result stays True only when no rule throws.
    ''' </summary>
    Private Function check() As Boolean
        check = True
        Dim tp As TabPage = Nothing
        Try
            ' tp is updated before each tab's rules so the Catch knows which page to show.
            tp = TabClose
            If cmbO_CLOSE.Text.Trim.Length = 0 Then
                cmbO_CLOSE.Focus()
                Throw New Exception("Укажите основание снятия с учета.")
            ElseIf tbD_CLOSE.Text.Trim.Length = 0 Then
                tbD_CLOSE.Focus()
                Throw New Exception("Укажите дату снятия с учета.")
            ElseIf FormatDateForEqual(tbD_CLOSE.Text) < FormatDateForEqual("01.03.2018") Then
                Throw New Exception("Дата снятия с учета ранее даты вступления в силу Инструкции Банка России № 181-И 01.03.2018 .")
            ElseIf FormatDateForEqual(tbD_CLOSE.Text) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                Throw New Exception("Дата снятия с учета превышает текущую дату.")
            ElseIf FormatDateForEqual(tbD_CLOSE.Text) <> FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) AndAlso Question("Дата снятия с учёта контракта / кредитного договора не равна текущей дате.",
                            "Продолжить снятие с учета?", "Снятие с учета", True) = DialogResult.No Then
                Throw New Exception("")
            ElseIf _d_uk.Length > 0 AndAlso FormatDateForEqual(tbD_CLOSE.Text.Trim) < FormatDateForEqual(_d_uk) Then
                Throw New Exception("Дата снятия с учета должна быть больше или равна дате постановки на учет " & _d_uk & " .")
            ElseIf _d_end.Length > 0 AndAlso cmbO_CLOSE.Text = "6.7" AndAlso
                DateDiff(DateInterval.Day, New Date(_d_end.Substring(6, 4), _d_end.Substring(3, 2), _d_end.Substring(0, 2)),
                         New Date(tbD_CLOSE.Text.Substring(6, 4), tbD_CLOSE.Text.Substring(3, 2), tbD_CLOSE.Text.Substring(0, 2))) <= 90 _
                AndAlso Question(
                "Попытка снятия с учета на основании пункта 6.7 Инструкции Банка Росии № 181-И. С момента даты завершения исполнения обязательств по контракту (кредитному договору) до даты снятия с учета не прошло 90 дней.",
                "Продолжить снятие с учета?", "Снятие с учета", True) = DialogResult.No Then
                ' Reached when reason 6.7 is chosen, the end date is known, at most 90 days lie
                ' between the end date and the close date, and the user answered No. Both dates
                ' are split by position from dd.MM.yyyy text. Example: an end date of 01.01 and a
                ' close date of 15.03 in the same non-leap year give 73 days, so the question is
                ' asked; 120 days would not ask.
                Throw New Exception("")
            ElseIf Not Check_ResidentDetails_8(cmbO_CLOSE.Text, tbD_CLOSE.Text) Then
                ' Check_ResidentDetails_8 shows its own warning, so only an empty message is
                ' thrown here.
                Throw New Exception("")
            End If

            tp = TabVBKInfo
            ' Presentation details are validated only when that option is enabled. In that case
            ' the presentation date may not be later than the close date.
            If chkUseDOC_PRED.Checked Then
                If cmbTYPE_DOC_PRED.Text.Length = 0 Then
                    cmbTYPE_DOC_PRED.Focus()
                    Throw New Exception("Укажите способ представления резидентом документов для снятия с учета.")
                ElseIf tbDATE_DOC_PRED.Text.Length = 0 Then
                    tbDATE_DOC_PRED.Focus()
                    Throw New Exception("Укажите дату представления резидентом документов для снятия с учета.")
                ElseIf FormatDateForEqual(tbD_CLOSE.Text.Trim) < FormatDateForEqual(tbDATE_DOC_PRED.Text) Then
                    Throw New Exception("Дата представления резидентом документов для снятия с учета превышает дату снятия с учета.")
                End If
            End If

            ' Name and position of the bank signer must be given together. Both empty or both
            ' filled passes.
            If tbDOLUpolnomB.Text.Length = 0 And cmbFIOUpolnomB.Text.Length > 0 Then
                tbDOLUpolnomB.Focus()
                Throw New Exception("Отсутствует должность Уполномоченного лица банка.")
            ElseIf tbDOLUpolnomB.Text.Length > 0 And cmbFIOUpolnomB.Text.Length = 0 Then
                cmbFIOUpolnomB.Focus()
                Throw New Exception("Отсутствует Ф.И.О. Уполномоченного лица банка.")
            End If

            ' For the resident signers only a position without a name is rejected; a name without
            ' a position passes.
            If cmbFIOUpolnomR1.Text.Length = 0 And tbDOLUpolnomR1.Text.Length > 0 Then
                cmbFIOUpolnomR1.Focus()
                Throw New Exception("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом первой подписи.")
            ElseIf tbDOLUpolnomR2.Text.Length > 0 And cmbFIOUpolnomR2.Text.Length = 0 Then
                cmbFIOUpolnomR2.Focus()
                Throw New Exception("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом второй подписи.")
            End If
            ' Signing dates are optional, but when given they must not be later than gBaseDate.
            If (tbDatePodpisiB.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbDatePodpisiB.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy"))) Then
                tbDatePodpisiB.Focus()
                Throw New Exception("Дата подписи уполномоченным лицом от банка не должна быть позже текущей даты.")
            End If
            If (tbDatePodpisiR1.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbDatePodpisiR1.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy"))) Then
                tbDatePodpisiR1.Focus()
                Throw New Exception("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.")
            End If
            If (tbDatePodpisiR2.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbDatePodpisiR2.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy"))) Then
                tbDatePodpisiR2.Focus()
                Throw New Exception("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.")
            End If

            tp = TabPrint
            ' These two blocks keep the print choices consistent: a destination needs at least one
            ' document kind, and a document kind needs at least one destination. Choosing nothing
            ' at all passes and skips printing.
            If (ChkPrintToFile.Checked = True Or ChkPrintToPrinter.Checked = True) Then
                If ChkPrintPS.Checked = False AndAlso ChkPrintVBK.Checked = False Then
                    ChkPrintPS.Focus()
                    Throw New Exception("Выберите вид документов для печати.")
                End If
            End If
            If (ChkPrintPS.Checked = True Or ChkPrintVBK.Checked = True) Then
                If ChkPrintToPrinter.Checked = False AndAlso ChkPrintToFile.Checked = False Then
                    ChkPrintToPrinter.Focus()
                    Throw New Exception("Выберите способ печати.")
                End If
            End If
            If ChkPrintToFile.Checked Then
                If tbPathToFile.Text.Trim.Length = 0 Then
                    tbPathToFile.Focus()
                    Throw New Exception("Укажите путь к каталогу для файла.")
                Else
                    Dim pathF As String = ""
                    ' A single trailing backslash is removed before the existence test, so C:\Out\
                    ' is checked as C:\Out.
                    If tbPathToFile.Text.Trim.Substring(tbPathToFile.Text.Trim.Length - 1, 1) = "\" Then
                        pathF = tbPathToFile.Text.Trim.Substring(0, tbPathToFile.Text.Trim.Length - 1)
                    Else
                        pathF = tbPathToFile.Text.Trim
                    End If
                    If Not IO.Directory.Exists(pathF) Then
                        tbPathToFile.Focus()
                        Throw New Exception("Неверный путь к каталогу для файла.")
                    End If
                End If
            End If

        Catch ex As Exception
            ' Empty messages are the quiet aborts described above.
            If Not String.IsNullOrEmpty(ex.Message) Then
                BCCAS.Message.Warning(ex.Message, Text)
            End If
            Me.TabUK_Close.SelectedTab = tp
            Return False
        End Try
    End Function

    ''' <summary>
    ''' проверка на присутствие в форме информации о резиденте (нерезиденте), которому переходят права
    ''' </summary>
    ''' <param name="sO_CLOSE"></param>
    ''' <param name="sD_CLOSE"></param>
    ''' <returns></returns>
    Private Function Check_ResidentDetails_8(ByVal sO_CLOSE As String, ByVal sD_CLOSE As String) As Boolean
        ' cnt holds the control to highlight when a rule fails. It stays Nothing for rules that
        ' have no single field.
        Dim cnt As Control = Nothing
        Try
            ' bl becomes True when any transferee field, the document number or date, the creditor
            ' kind or the country code has text.
            Dim bl As Boolean = False
            If tb8_City.Text.Length > 0 Or
               tb8_DGR.Text.Length > 0 Or
               tb8_House.Text.Length > 0 Or
               tb8_INN.Text.Length > 0 Or
               tb8_Korpus.Text.Length > 0 Or
               tb8_KPP.Text.Length > 0 Or
               tb8_NameR.Text.Length > 0 Or
               tb8_Office.Text.Length > 0 Or
               tb8_OGRN.Text.Length > 0 Or
               tb8_Punkt.Text.Length > 0 Or
               tb8_Region.Text.Length > 0 Or
               tb8_Street.Text.Length > 0 Or
               tb8_Sub.Text.Length > 0 Or
               tbDOCUMENT_DATE.Text.Length > 0 Or
               tbDOCUMENT_NUMBER.Text.Length > 0 Or
               cmbP_PRIZ_CREDITOR.Text.Length > 0 Or
               cmbP_KODS.Text.Length > 0 Then bl = True

            ' A reason containing 6.1.3 or 6.1.4 anywhere in its text requires the block to be
            ' filled. IndexOf matches substrings, not whole codes.
            If ((sO_CLOSE.IndexOf("6.1.3") > -1) Or (sO_CLOSE.IndexOf("6.1.4") > -1)) And Not bl Then
                Throw New Exception("При снятии с учета контракта (кредитного договора) на основании 6.1.3 или 6.1.4 необходимо заполнить сведения о резиденте (нерезиденте), которому переходят права (требования) (на которого переводится долг), о новом кредиторе - физическом лице.")
            End If

            ' When the block is empty and no such reason applies, there is nothing more to check.
            If Not bl Then Return True
            ' On or after the cutoff date, a creditor kind is required. The date tested is the
            ' close date, or gBaseDate when no close date is given. Before the cutoff, the kind
            ' must stay at index 0.
            If (sD_CLOSE.Length > 0 AndAlso FormatDateForEqual(sD_CLOSE) >= FormatDateForEqual("01.10.2022")) Or
               (sD_CLOSE.Length = 0 And FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.10.2022")) Then
                If cmbP_PRIZ_CREDITOR.SelectedIndex < 1 Then
                    cnt = cmbP_PRIZ_CREDITOR
                    Throw New Exception("Необходимо указать Признак лица, которому переходят права (требования) (на которое переводится долг)")
                End If
            ElseIf cmbP_PRIZ_CREDITOR.SelectedIndex > 0 Then
                cnt = cmbP_PRIZ_CREDITOR
                Throw New Exception("Признак лица, которому переходят права (требования) (на которое переводится долг), указывается с 01.10.2022 .")
            End If
            ' Allowed combinations are as follows. Before the cutoff, only a 6.1.3 reason. From
            ' the cutoff on: kind 1 with 6.1.3, kind 2 with neither 6.1.3 nor 6.1.4, and kind 3
            ' with 6.1.4. With no close date and gBaseDate past the cutoff: kind 2. Anything else
            ' fails with the summary message. Example: a close date after the cutoff with kind 3
            ' and reason 6.1.3 matches no case and fails.
            If Not ((sD_CLOSE.Length > 0 And
                     (FormatDateForEqual(sD_CLOSE) < FormatDateForEqual("01.10.2022") And sO_CLOSE.IndexOf("6.1.3") > -1)) Or
                    (FormatDateForEqual(sD_CLOSE) >= FormatDateForEqual("01.10.2022") And ((cmbP_PRIZ_CREDITOR.SelectedIndex = 1 And sO_CLOSE.IndexOf("6.1.3") > -1) Or
                                                                                          (cmbP_PRIZ_CREDITOR.SelectedIndex = 2 And sO_CLOSE.IndexOf("6.1.3") < 0 And sO_CLOSE.IndexOf("6.1.4") < 0) Or
                                                                                          (cmbP_PRIZ_CREDITOR.SelectedIndex = 3 And sO_CLOSE.IndexOf("6.1.4") > -1))) Or
                    (sD_CLOSE.Length = 0 And
                     FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual("01.10.2022") And cmbP_PRIZ_CREDITOR.SelectedIndex = 2)) Then
                Throw New Exception("Сведения о резиденте (нерезиденте), которому переходят права (требования) (на которого переводится долг), о новом кредиторе - физическом лице могут быть заполнены:" & vbCrLf &
                                    " - при снятии с учета на основании 6.1.3 и указании в признаке лица значения ""резидент"";" & vbCrLf &
                                    " - при снятии с учета на основании 6.1.4 и указании в признаке лица значения ""нерезидент"";" & vbCrLf &
                                    " - при снятии с учета на ином основании и указании в признаке лица значения ""новый кредитор - физическое лицо"".")
            End If
            ' Before the cutoff, or from it with kind 1, the 6.1.3 rules apply. Name, registration
            ' number and date, INN, and document number and date are all required.
            If sD_CLOSE.Length > 0 AndAlso
               (FormatDateForEqual(sD_CLOSE) < FormatDateForEqual("01.10.2022") Or
                (FormatDateForEqual(sD_CLOSE) >= FormatDateForEqual("01.10.2022") And cmbP_PRIZ_CREDITOR.SelectedIndex = 1)) Then
                If sO_CLOSE.IndexOf("6.1.3") < 0 Then
                    Throw New Exception("При снятии с учёта до 01.10.2022 г. или с 01.10.2022 г. и указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""резидент"" сведения о резиденте (нерезиденте), которому переходят права (требования) (на которого переводится долг), о новом кредиторе - физическом лице могут быть заполнены при снятии с учета на основании 6.1.3.")
                End If
                If tb8_NameR.Text.Trim.Length = 0 Or tb8_OGRN.Text.Trim.Length = 0 Or tb8_DGR.Text.Trim.Length = 0 Or tb8_INN.Text.Trim.Length = 0 Or tbDOCUMENT_DATE.Text.Trim.Length = 0 Or tbDOCUMENT_NUMBER.Text.Trim.Length = 0 Then
                    Throw New Exception("При снятии с учета на основании 6.1.3 необходимо заполнить следующие реквизиты: " & vbCrLf &
                                        "Наименование;" & vbCrLf &
                                        "Основной государственный регистрационный номер;" & vbCrLf &
                                        "Дата внесения записи в государственный реестр;" & vbCrLf &
                                        "ИНН;" & vbCrLf &
                                        "Номер и дата документа, подтверждающего уступку требования или перевод долга.")

                End If
                ' An INN of 10 or 12 characters is accepted here; lengths such as 9 or 11 fail.
                If tb8_INN.Text.Trim.Length > 0 AndAlso (tb8_INN.Text.Trim.Length <> 10) And (tb8_INN.Text.Trim.Length <> 12) Then
                    cnt = tb8_INN
                    Throw New Exception("ИНН должен состоять из 10 или 12 символов.")
                End If
            End If
            ' Kind 1 (index 1) carries no address. The user may let the address fields be cleared,
            ' or stop with the first address field highlighted.
            If cmbP_PRIZ_CREDITOR.SelectedIndex = 1 Then
                If tb8_Sub.Text.Length > 0 Or tb8_Region.Text.Length > 0 Or tb8_City.Text.Length > 0 Or tb8_Punkt.Text.Length > 0 Or tb8_Street.Text.Length > 0 Or tb8_House.Text.Length > 0 Or tb8_Korpus.Text.Length > 0 Or tb8_Office.Text.Length > 0 Then
                    If Question("При снятии с учёта с 01.10.2022 г. и указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""резидент"" информация адреса Клиента Банка не заполняется.", "Очистить введенную информацию?", Text, True) = DialogResult.Yes Then
                        tb8_Sub.Text = ""
                        tb8_Region.Text = ""
                        tb8_City.Text = ""
                        tb8_Punkt.Text = ""
                        tb8_Street.Text = ""
                        tb8_House.Text = ""
                        tb8_Korpus.Text = ""
                        tb8_Office.Text = ""
                    Else
                        cnt = tb8_Sub
                        Throw New Exception("")
                    End If
                End If
            End If
            ' Kind 2 (index 2) is excluded for reasons 6.1.3 and 6.1.4. It needs name, INN and
            ' document details, an INN of exactly 12 characters, and an empty registration number
            ' and date.
            If cmbP_PRIZ_CREDITOR.SelectedIndex = 2 Then
                If sO_CLOSE.IndexOf("6.1.3") > -1 Or sO_CLOSE.IndexOf("6.1.4") > -1 Then
                    cnt = cmbP_PRIZ_CREDITOR
                    Throw New Exception("При снятии с учета на основании 6.1.3 или 6.1.4 в признаке лица, которому переходят права (требования) (на которое переводится долг), не может быть указано значение ""новый кредитор - физическое лицо"".")
                End If
                If tb8_NameR.Text.Trim.Length = 0 Or tb8_INN.Text.Trim.Length = 0 Or tbDOCUMENT_DATE.Text.Trim.Length = 0 Or tbDOCUMENT_NUMBER.Text.Trim.Length = 0 Then
                    Throw New Exception("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""новый кредитор - физическое лицо"" необходимо заполнить следующие реквизиты: " & vbCrLf &
                                        "Наименование;" & vbCrLf &
                                        "ИНН;" & vbCrLf &
                                        "Номер и дата документа, подтверждающего уступку требования или перевод долга.")

                End If
                If tb8_INN.Text.Trim.Length > 0 AndAlso tb8_INN.Text.Trim.Length <> 12 Then
                    cnt = tb8_INN
                    Throw New Exception("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг) значения ""новый кредитор - физическое лицо"" ИНН должен состоять из 12 символов.")
                End If
                If tb8_OGRN.Text.Length > 0 Or tb8_DGR.Text.Length > 0 Then
                    If Question("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""новый кредитор - физическое лицо"" поля Основной государственный регистрационный номер и Дата внесения записи в государственный реестр не заполняются.", "Очистить введенную информацию?", Text, True) = DialogResult.Yes Then
                        tb8_OGRN.Text = ""
                        tb8_DGR.Text = ""
                    Else
                        ' Highlights whichever of the two fields still has text, checking the
                        ' registration number first.
                        cnt = If(tb8_OGRN.Text.Length > 0, tb8_OGRN, tb8_DGR)
                        Throw New Exception("")
                    End If
                End If
            End If
            ' Kind 3 (index 3) requires a 6.1.4 reason, no address, and a name, country code and
            ' document details.
            If cmbP_PRIZ_CREDITOR.SelectedIndex = 3 Then
                If sO_CLOSE.IndexOf("6.1.4") < 0 Then
                    Throw New Exception("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""нерезидент"" сведения о резиденте (нерезиденте), которому переходят права (требования) (на которого переводится долг), о новом кредиторе - физическом лице могут быть заполнены при снятии с учета на основании 6.1.4.")
                End If
                If tb8_Sub.Text.Length > 0 Or tb8_Region.Text.Length > 0 Or tb8_City.Text.Length > 0 Or tb8_Punkt.Text.Length > 0 Or tb8_Street.Text.Length > 0 Or tb8_House.Text.Length > 0 Or tb8_Korpus.Text.Length > 0 Or tb8_Office.Text.Length > 0 Then
                    If Question("При указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""нерезидент"" информация адреса Клиента Банка не заполняется.", "Очистить введенную информацию?", Text, True) = DialogResult.Yes Then
                        tb8_Sub.Text = ""
                        tb8_Region.Text = ""
                        tb8_City.Text = ""
                        tb8_Punkt.Text = ""
                        tb8_Street.Text = ""
                        tb8_House.Text = ""
                        tb8_Korpus.Text = ""
                        tb8_Office.Text = ""
                    Else
                        cnt = tb8_Sub
                        Throw New Exception("")
                    End If
                End If
                If tb8_NameR.Text.Trim.Length = 0 Or cmbP_KODS.Text.Length = 0 Or tbDOCUMENT_DATE.Text.Trim.Length = 0 Or tbDOCUMENT_NUMBER.Text.Trim.Length = 0 Then
                    Throw New Exception("При снятии с учета на основании 6.1.4 необходимо заполнить следующие реквизиты: " & vbCrLf &
                                        "Наименование;" & vbCrLf &
                                        "Код страны государственной регистрации (места нахождения) нерезидента;" & vbCrLf &
                                        "Номер и дата документа, подтверждающего уступку требования или перевод долга.")

                End If
            Else
                ' For any kind other than 3, the country code must be empty.
                If cmbP_KODS.Text.Length > 0 Then
                    Throw New Exception("Код страны государственной регистрации (места нахождения) нерезидента заполняется только при указании в признаке лица, которому переходят права (требования) (на которое переводится долг), значения ""нерезидент"".")
                End If
            End If
        Catch ex As Exception
            If Not String.IsNullOrEmpty(ex.Message) Then
                BCCAS.Message.Warning(ex.Message, Text)
            End If
            ' Always returns the user to TabClose, where the transferee fields are, and selects
            ' cnt there.
            Me.TabUK_Close.SelectedTab = TabClose
            SelectTextInControl(cnt)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Runs check, then calls dbo.UK_CLOSE with every form value; text that is empty after Trim is
    ''' sent as DBNull. On success it prints if asked, informs the user, notifies the MDI parent and
    ''' closes the form. Printing happens only after the close has been stored.
    ''' </summary>
    Private Sub btnUK_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUK_Close.Click
        'контроль вводимой информации
        If Not check() Then
            Exit Sub
        End If

        ' снятие с учета
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UK_CLOSE", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
            ' Dates are parsed from dd.MM.yyyy text; check has already required tbD_CLOSE to be
            ' filled.
            .AddWithValue("@D_CLOSE", BCCAS.Convert.Date.FromString(tbD_CLOSE.Text, "dd.MM.yyyy"))
            .AddWithValue("@O_CLOSE", cmbO_CLOSE.Text)
            .AddWithValue("@UID", BCCAS.Current.User.UID)
            ' @RC and @ERR_MSG are output parameters; @ERR_MSG is read back to explain a rejected
            ' call.
            .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
            .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
            ' The presentation parameters are added only when that option is enabled; otherwise
            ' the call omits them. Only the first character of the chosen type text is sent.
            If chkUseDOC_PRED.Checked Then
                .AddWithValue("@TYPE_DOC_PRED", cmbTYPE_DOC_PRED.Text.Substring(0, 1))
                .AddWithValue("@DATE_DOC_PRED", BCCAS.Convert.Date.FromString(tbDATE_DOC_PRED.Text, "dd.MM.yyyy"))
            End If
            .AddWithValue("@FIO_UPOLNOMB", If(cmbFIOUpolnomB.Text.Trim.Length <= 0, DBNull.Value, cmbFIOUpolnomB.Text.Trim))
            .AddWithValue("@DOL_UPOLNOMB", If(tbDOLUpolnomB.Text.Trim.Length <= 0, DBNull.Value, tbDOLUpolnomB.Text.Trim))
            .AddWithValue("@D_UPOLNOMB", If(tbDatePodpisiB.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDatePodpisiB.Text.Trim, "dd.MM.yyyy"), DBNull.Value))

            .AddWithValue("@FIO_UPOLNOMR1", If(cmbFIOUpolnomR1.Text.Trim.Length <= 0, DBNull.Value, cmbFIOUpolnomR1.Text.Trim))
            .AddWithValue("@DOL_UPOLNOMR1", If(tbDOLUpolnomR1.Text.Trim.Length <= 0, DBNull.Value, tbDOLUpolnomR1.Text.Trim))
            .AddWithValue("@D_UPOLNOMR1", If(tbDatePodpisiR1.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDatePodpisiR1.Text.Trim, "dd.MM.yyyy"), DBNull.Value))

            .AddWithValue("@FIO_UPOLNOMR2", If(cmbFIOUpolnomR2.Text.Trim.Length <= 0, DBNull.Value, cmbFIOUpolnomR2.Text.Trim))
            .AddWithValue("@DOL_UPOLNOMR2", If(tbDOLUpolnomR2.Text.Trim.Length <= 0, DBNull.Value, tbDOLUpolnomR2.Text.Trim))
            .AddWithValue("@D_UPOLNOMR2", If(tbDatePodpisiR2.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDatePodpisiR2.Text.Trim, "dd.MM.yyyy"), DBNull.Value))

            .AddWithValue("@P_NAMER", If(tb8_NameR.Text.Trim.Length <= 0, DBNull.Value, tb8_NameR.Text.Trim))
            .AddWithValue("@P_SUB", If(tb8_Sub.Text.Trim.Length <= 0, DBNull.Value, tb8_Sub.Text.Trim))
            .AddWithValue("@P_REGION", If(tb8_Region.Text.Trim.Length <= 0, DBNull.Value, tb8_Region.Text.Trim))
            .AddWithValue("@P_CITY", If(tb8_City.Text.Trim.Length <= 0, DBNull.Value, tb8_City.Text.Trim))
            .AddWithValue("@P_PUNKT", If(tb8_Punkt.Text.Trim.Length <= 0, DBNull.Value, tb8_Punkt.Text.Trim))
            .AddWithValue("@P_STREET", If(tb8_Street.Text.Trim.Length <= 0, DBNull.Value, tb8_Street.Text.Trim))
            .AddWithValue("@P_HOUSE", If(tb8_House.Text.Trim.Length <= 0, DBNull.Value, tb8_House.Text.Trim))
            .AddWithValue("@P_KORPUS", If(tb8_Korpus.Text.Trim.Length <= 0, DBNull.Value, tb8_Korpus.Text.Trim))
            .AddWithValue("@P_OFFICE", If(tb8_Office.Text.Trim.Length <= 0, DBNull.Value, tb8_Office.Text.Trim))
            .AddWithValue("@P_OGRN", If(tb8_OGRN.Text.Trim.Length <= 0, DBNull.Value, tb8_OGRN.Text.Trim))
            .AddWithValue("@P_DGR", If(tb8_DGR.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tb8_DGR.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            .AddWithValue("@P_INN", If(tb8_INN.Text.Trim.Length <= 0, DBNull.Value, tb8_INN.Text.Trim))
            .AddWithValue("@P_KPP", If(tb8_KPP.Text.Trim.Length <= 0, DBNull.Value, tb8_KPP.Text.Trim))
            .AddWithValue("@P_DOCUMENT_NUMBER", If(tbDOCUMENT_NUMBER.Text.Trim.Length <= 0, DBNull.Value, tbDOCUMENT_NUMBER.Text.Trim))
            .AddWithValue("@P_DOCUMENT_DATE", If(tbDOCUMENT_DATE.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDOCUMENT_DATE.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
            ' Reverses the load mapping: index 0 sends DBNull and index 2 sends 1.
            .AddWithValue("@P_PRIZ_CREDITOR", If(cmbP_PRIZ_CREDITOR.SelectedIndex > 0, (cmbP_PRIZ_CREDITOR.SelectedIndex - 1.ToString), DBNull.Value))
            .AddWithValue("@P_KODS", If(cmbP_KODS.Text.Trim.Length <= 0, DBNull.Value, cmbP_KODS.Text.Trim))
        End With

        ' Status reports whether the command ran. A ReturnValue of 0 is treated as an accepted
        ' close; any other value shows @ERR_MSG.
        Dim ei As ExecuteInfo = ExecuteCommand(cmd)

        If ei.Status = 0 Then
            If ei.ReturnValue = 0 Then
                If Me.ChkPrintToFile.Checked = True Or Me.ChkPrintToPrinter.Checked = True Then
                    Me.PrintPS_AND_VBK()
                End If

                BCCAS.Message.Information((If(UKType = 0, "Контракт ", "Кредитный договор ")) & "с уникальный номером " & _n_ps & " снят с учета.", "")

                ' MDI.EditDocument is called with the UK form before this form closes.
                MDI.EditDocument(MDI.MDIForm.UK)
                Me.Close()
            Else
                BCCAS.Message.Error("Ошибка при снятии с учета " & If(UKType = 0, "контракта", "кредитного договора") & ".", cmd.Parameters("@ERR_MSG").Value.ToString(), Text)
            End If
        Else
            BCCAS.Message.Error("Ошибка при снятии с учета " & If(UKType = 0, "контракта", "кредитного договора") & ".", ei.Error, Text)
        End If

    End Sub

    ''' <summary>
    ''' Prints the record form and the VBK form, chosen by the two document checkboxes, to the
    ''' printer and/or to files. Printer calls pass 1 as the first argument together with nudCopies.
    ''' File calls pass 2, a path and a format, with one copy. Any exception is reported, and
    ''' Finally restores the cursor and hides lbPrint.
    ''' </summary>
    Private Sub PrintPS_AND_VBK()
        Try
            Cursor.Current = Cursors.WaitCursor
            lbPrint.Visible = True
            Dim pathfile As String = "", extfile As String = "", typef As String = ""
            If ChkPrintToFile.Checked Then
                pathfile = tbPathToFile.Text
                ' Adds a trailing backslash if missing; check has already confirmed that the
                ' folder exists.
                If pathfile.Substring(pathfile.Length - 1, 1) <> "\" Then pathfile = pathfile & "\"
                ' Slashes are replaced with underscores so the record number can become part of a
                ' file name. For example, number A/B gives the base names PS_A_B and VBK_A_B in
                ' the chosen folder.
                extfile = "_" & _n_ps.Replace("/", "_")
                If rbPdf.Checked Then typef = "PDF" Else typef = "DOC"
            End If
            Dim copyno As Integer = Convert.ToInt32(nudCopies.Value)
            ' UKType selects between the contract routines and the credit routines.
            If UKType = 0 Then
                If ChkPrintPS.Checked And ChkPrintToPrinter.Checked Then
                    FrmReportViewer.Print_UK_CONTRACT(1, _resident_id, _ps_id, _n_ps, "", "", copyno)
                End If
                If ChkPrintPS.Checked And ChkPrintToFile.Checked Then
                    FrmReportViewer.Print_UK_CONTRACT(2, _resident_id, _ps_id, _n_ps, pathfile & "PS" & extfile, typef, 1)
                End If
                If ChkPrintVBK.Checked And ChkPrintToPrinter.Checked Then
                    FrmReportViewer.Print_VBK_CONTRAKT(1, _resident_id, _ps_id, "", "", copyno, False, 0)
                End If
                If ChkPrintVBK.Checked And ChkPrintToFile.Checked Then
                    FrmReportViewer.Print_VBK_CONTRAKT(2, _resident_id, _ps_id, pathfile & "VBK" & extfile, typef, 1, False, 0)
                End If
            Else
                If ChkPrintPS.Checked And ChkPrintToPrinter.Checked Then
                    FrmReportViewer.Print_UK_CREDIT(1, _resident_id, _ps_id, _n_ps, "", "", copyno)
                End If
                If ChkPrintPS.Checked And ChkPrintToFile.Checked Then
                    FrmReportViewer.Print_UK_CREDIT(2, _resident_id, _ps_id, _n_ps, pathfile & "PS" & extfile, typef, 1)
                End If
                If ChkPrintVBK.Checked And ChkPrintToPrinter.Checked Then
                    FrmReportViewer.Print_VBK_KREDIT(1, _resident_id, _ps_id, "", "", copyno, False)
                End If
                If ChkPrintVBK.Checked And ChkPrintToFile.Checked Then
                    FrmReportViewer.Print_VBK_KREDIT(2, _resident_id, _ps_id, pathfile & "VBK" & extfile, typef, 1, False)
                End If
            End If

        Catch ex As Exception
            BCCAS.Message.Error("Ошибка при формировании печатных форм документов.", ex, Text)
        Finally
            Cursor.Current = Cursors.Default
            lbPrint.Visible = False
        End Try
    End Sub
    ''' <summary>
    ''' Walks the control tree recursively and attaches Control_KeyDown to every tab stop that is
    ''' not a button, including controls nested in panels and tab pages.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        ' enumerate control buttons
        For Each ctl As Control In parent.Controls
            ' add handler to current control
            If ctl.TabStop And TypeOf ctl IsNot Button Then AddHandler ctl.KeyDown, AddressOf Control_KeyDown
            ' recurse into any children
            If ctl.Controls.Count > 0 Then
                AddHandlerKeyDown(ctl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Turns Enter into a move to the next tab stop: forward, among tab stops only, including
    ''' nested controls, and wrapping at the end. Handled stops the key from reaching the control.
    ''' </summary>
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If TypeOf sender IsNot Button AndAlso e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' After a valid date is entered, the creditor kind is enabled only on or after the cutoff.
    ''' Otherwise it is disabled and reset to 0, which matches the rule in Check_ResidentDetails_8
    ''' that forbids a kind before the cutoff. A date that fails formatting cancels validation and
    ''' keeps focus in the box.
    ''' </summary>
    Private Sub tbD_CLOSE_Validating(sender As Object, e As CancelEventArgs) Handles tbD_CLOSE.Validating
        If Not FormatInputDateWithValidating(sender) Then
            e.Cancel = True
            Exit Sub
        End If

        If tbD_CLOSE.Text.Trim.Length > 0 AndAlso FormatDateForEqual(tbD_CLOSE.Text.Trim) >= FormatDateForEqual("01.10.2022") Then
            cmbP_PRIZ_CREDITOR.Enabled = True
        Else
            cmbP_PRIZ_CREDITOR.Enabled = False
            cmbP_PRIZ_CREDITOR.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Each date box pairs a TextChanged filter with a formatting call on LostFocus, or on
    ''' Validating for the close date.
    ''' </summary>
    Private Sub tbD_CLOSE_TextChanged(sender As Object, e As EventArgs) Handles tbD_CLOSE.TextChanged
        FiltrInputDate(tbD_CLOSE)
    End Sub

    Private Sub tb8_DGR_LostFocus(sender As Object, e As EventArgs) Handles tb8_DGR.LostFocus
        FormatInputDate(tb8_DGR, True)
    End Sub
    Private Sub tb8_DGR_TextChanged(sender As Object, e As EventArgs) Handles tb8_DGR.TextChanged
        FiltrInputDate(tb8_DGR)
    End Sub
    Private Sub tbDOCUMENT_DATE_LostFocus(sender As Object, e As EventArgs) Handles tbDOCUMENT_DATE.LostFocus
        FormatInputDate(tbDOCUMENT_DATE, True)
    End Sub
    Private Sub tbDOCUMENT_DATE_TextChanged(sender As Object, e As EventArgs) Handles tbDOCUMENT_DATE.TextChanged
        FiltrInputDate(tbDOCUMENT_DATE)
    End Sub

    ''' <summary>
    ''' Unchecking clears the presentation fields, so turning the option back on starts from empty
    ''' values.
    ''' </summary>
    Private Sub chkUseDOC_PRED_CheckedChanged(sender As Object, e As EventArgs) Handles chkUseDOC_PRED.CheckedChanged
        gbDOC_PRED.Enabled = chkUseDOC_PRED.Checked

        If Not chkUseDOC_PRED.Checked Then
            tbDATE_DOC_PRED.Text = ""
            cmbTYPE_DOC_PRED.SelectedIndex = -1
        End If
    End Sub
    Private Sub tbDATE_DOC_PRED_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_DOC_PRED.LostFocus
        FormatInputDate(tbDATE_DOC_PRED, True)
    End Sub
    Private Sub tbDATE_DOC_PRED_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_DOC_PRED.TextChanged
        FiltrInputDate(tbDATE_DOC_PRED)
    End Sub
    ''' <summary>
    ''' Fills the position from the row at the same index, relying on items having been added in row
    ''' order. An index of -1 (no selection) leaves the position unchanged.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged
        Dim RowIndex As Integer = cmbFIOUpolnomB.SelectedIndex

        If RowIndex >= 0 Then
            If IsDBNull(DS_UpolnomBID.Tables(0).Rows(RowIndex).Item("DOL")) Then
                tbDOLUpolnomB.Text = ""
            Else
                tbDOLUpolnomB.Text = Trim(CType(DS_UpolnomBID.Tables(0).Rows(RowIndex).Item("DOL"), String))
            End If
        End If
    End Sub
    Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged
        Dim RowIndex As Integer = cmbFIOUpolnomR1.SelectedIndex

        If RowIndex >= 0 Then
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(RowIndex).Item("DOL")) Then
                tbDOLUpolnomR1.Text = ""
            Else
                tbDOLUpolnomR1.Text = Trim(CType(DS_UpolnomRID.Tables(0).Rows(RowIndex).Item("DOL"), String))
            End If
        End If
    End Sub
    Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
        Dim RowIndex As Integer = cmbFIOUpolnomR2.SelectedIndex

        If RowIndex >= 0 Then
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(RowIndex).Item("DOL")) Then
                tbDOLUpolnomR2.Text = ""
            Else
                tbDOLUpolnomR2.Text = Trim(CType(DS_UpolnomRID.Tables(0).Rows(RowIndex).Item("DOL"), String))
            End If
        End If
    End Sub

    Private Sub tbDatePodpisiB_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiB.TextChanged
        FiltrInputDate(tbDatePodpisiB)
    End Sub
    Private Sub tbDatePodpisiB_LostFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiB.LostFocus
        FormatInputDate(tbDatePodpisiB, True)
    End Sub
    Private Sub tbDatePodpisiR1_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR1.TextChanged
        FiltrInputDate(tbDatePodpisiR1)
    End Sub
    Private Sub tbDatePodpisiR1_LostFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiR1.LostFocus
        FormatInputDate(tbDatePodpisiR1, True)
    End Sub
    Private Sub tbDatePodpisiR2_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR2.TextChanged
        FiltrInputDate(tbDatePodpisiR2)
    End Sub
    Private Sub tbDatePodpisiR2_LostFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiR2.LostFocus
        FormatInputDate(tbDatePodpisiR2, True)
    End Sub

    ''' <summary>
    ''' The copy count resets to 1 each time printer output is turned on.
    ''' </summary>
    Private Sub ChkPrintToPrinter_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPrintToPrinter.CheckedChanged
        If ChkPrintToPrinter.Checked = True Then
            lbCopies.Visible = True
            nudCopies.Visible = True
            nudCopies.Value = 1
        Else
            lbCopies.Visible = False
            nudCopies.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' The folder path, browse button and format choice are usable only while file output is
    ''' checked.
    ''' </summary>
    Private Sub ChkPrintToFile_CheckedChanged(sender As Object, e As EventArgs) Handles ChkPrintToFile.CheckedChanged
        If ChkPrintToFile.Checked = True Then
            Me.tbPathToFile.Enabled = True
            Me.BtnFolderBrowser.Enabled = True
            lbFormat.Visible = True
            rbDoc.Visible = True
            rbPdf.Visible = True
        Else
            Me.tbPathToFile.Enabled = False
            Me.BtnFolderBrowser.Enabled = False
            lbFormat.Visible = False
            rbDoc.Visible = False
            rbPdf.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Starts the folder dialog at the typed path when Dir finds it as a directory. Errors from Dir
    ''' are ignored, so a bad path just opens the dialog at its default location. The chosen path is
    ''' copied back only on OK.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click
        Dim FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog
        ' Получаем заданный ранее путь и указываем как путь по умолчанию
        Dim pathF As String = tbPathToFile.Text.Trim
        If pathF.Length > 0 Then
            If pathF.Substring(pathF.Length - 1, 1) = "\" Then pathF = pathF.Substring(0, pathF.Length - 1)

            Try
                If Dir(pathF, vbDirectory).Trim.Length <> 0 Then
                    FolderBrowserDialog.SelectedPath = pathF
                End If
            Catch ex As Exception
            End Try
        End If

        Dim result As DialogResult = FolderBrowserDialog.ShowDialog()

        If result = DialogResult.OK Then tbPathToFile.Text = FolderBrowserDialog.SelectedPath
        FolderBrowserDialog.Dispose()
    End Sub

    ''' <summary>
    ''' Looks up the description at the same index in the parallel list. Typed text that is not one
    ''' of the items clears the tooltip.
    ''' </summary>
    Private Sub cmbO_CLOSE_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbO_CLOSE.SelectedIndexChanged
        If cmbO_CLOSE.Items.IndexOf(cmbO_CLOSE.Text) > -1 Then
            ttO_CLOSE.SetToolTip(cmbO_CLOSE, listO_CLOSE_DESC(listO_CLOSE.IndexOf(cmbO_CLOSE.Text)))
        Else
            ttO_CLOSE.SetToolTip(cmbO_CLOSE, "")
        End If
    End Sub

    ''' <summary>
    ''' Leaving the main tab resizes the form to 882x481 and centers it when it is shorter than 481;
    ''' the form is never shrunk here.
    ''' </summary>
    Private Sub TabUK_Close_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabUK_Close.SelectedIndexChanged
        If Not TabUK_Close.SelectedTab Is TabClose Then
            If Size.Height < 481 Then
                Me.Size = New Size(882, 481)
                Me.CenterToScreen()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only user edits update the name combo. The Focused guard stops the two country handlers from
    ''' triggering each other when one sets the other.
    ''' </summary>
    Private Sub cmbP_KODS_TextChanged(sender As Object, e As EventArgs) Handles cmbP_KODS.TextChanged
        If cmbP_KODS.Focused Then
            cmbP_KODS_Name.SelectedItem = cmbP_KODS_Name.Items.Cast(Of DataRowView).FirstOrDefault(Function(r) r("KOD") = cmbP_KODS.Text)
        End If
    End Sub
    ''' <summary>
    ''' Warns and refocuses when the typed code is not an exact item, but does not cancel, so the
    ''' typed text remains.
    ''' </summary>
    Private Sub cmbP_KODS_Validating(sender As Object, e As EventArgs) Handles cmbP_KODS.Validating
        If cmbP_KODS.Text.Trim <> "" And cmbP_KODS.FindStringExact(cmbP_KODS.Text) = -1 Then
            BCCAS.Message.Error(String.Format("Код страны «{0}» отсутствует в справочнике.", cmbP_KODS.Text), Text)
            cmbP_KODS.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Positions the code combo on the row whose KOD equals the name combo's SelectedValue.
    ''' </summary>
    Private Sub cmbP_KODS_Name_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbP_KODS_Name.SelectedValueChanged
        If cmbP_KODS_Name.Focused Then
            cmbP_KODS.SelectedItem = cmbP_KODS.Items.Cast(Of DataRowView).First(Function(r) r("KOD") = cmbP_KODS_Name.SelectedValue)
        End If
    End Sub
End Class
