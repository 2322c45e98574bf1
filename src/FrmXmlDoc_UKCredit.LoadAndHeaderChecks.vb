' Loads one credit contract record by its id through a stored procedure, fills the form's text
' boxes, combo boxes and grids from the returned tables, and validates the header and
' document-submission sections. The constructor reads the result tables by position, so the
' procedure's table order and the form's sections must stay in step. After loading, every
' focusable input gets an Enter-key handler that moves focus through the form. On load the form
' defers a call to Accept when the record is not yet accepted. Check runs the section validators
' in a fixed AndAlso chain, so the first failing section stops the run and shows its own warning.
Imports System.Text.RegularExpressions
Imports BCCAS
Imports BCCAS.Const
Imports ELSANOR.FrmXMLDoc138_XML

Partial Public Class FrmXmlDoc_UKCredit
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal _xml_vbk_id As Integer)
        InitializeComponent()
        SetLeaveEventOnTextBoxControls(Me)
        ' XML_VBK_ID must be set before the command is built, because it is passed as the
        ' @XML_VBK_ID parameter below.
        XML_VBK_ID = _xml_vbk_id

        ' Считываем данные для вывода на форму
        Dim sqlCmd As New SqlClient.SqlCommand("dbo.XML_VBK_CREDIT_SELECT", gConString) With {
            .CommandType = CommandType.StoredProcedure
        }
        sqlCmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
        sqlCmd.Parameters.AddWithValue("@XML_VBK_ID", XML_VBK_ID)
        sqlCmd.CommandTimeout = gCommandTimeout
        Dim ds As New DataSet
        Dim da As New SqlClient.SqlDataAdapter(sqlCmd)
        ' If the read fails, the constructor warns and returns early, so no controls are filled
        ' and IsCorrect is not set to True.
        Try
            da.Fill(ds)
        Catch ex As Exception
            Message.Error("Ошибка чтения данных ВБК по кредитному договору.", ex, Text)
            Exit Sub
        Finally
            ' Runs whether or not Fill succeeded, so the command's connection is closed on both
            ' paths.
            sqlCmd.Connection.Close()
        End Try

        ' Each single-row section reads Rows(0). Tables 0, 1, 3, 7, 8, 9 and 12 must therefore
        ' hold at least one row, or indexing throws out of the constructor.
        With ds.Tables(0).Rows(0)
            ' The data source is bound before SelectedValue is assigned, so the loaded value can
            ' match a list item.
            cbPasport_20.DataSource = VK.GetVidKontr(False, True)
            tbBank.Text = .Item("BANK").ToString
            ' PASPORT is cut into fixed slices: characters 0–7, 9–12, 14–17, then single
            ' characters at 19 and 21. The characters at 8, 13, 18 and 20 are skipped. The value
            ' must be at least 22 characters long, or Substring throws.
            tbPasport_1.Text = .Item("PASPORT").ToString.Substring(0, 8)
            tbPasport_2.Text = .Item("PASPORT").ToString.Substring(9, 4)
            tbPasport_3.Text = .Item("PASPORT").ToString.Substring(14, 4)
            ' The same digit is parsed again into Tag, which keeps the loaded value apart from the
            ' user's later selection.
            cbPasport_20.SelectedValue = Integer.Parse(.Item("PASPORT").ToString.Substring(19, 1))
            cbPasport_20.Tag = Integer.Parse(.Item("PASPORT").ToString.Substring(19, 1))

            ' The digit at position 21 is used directly as the list index. A value of 3, for
            ' example, selects the fourth item, so the item order must match the digits.
            cbPasport_22.SelectedIndex = Integer.Parse(.Item("PASPORT").ToString.Substring(21, 1))
            SetDate(tbDate, .Item("DATE").ToString)
            ' A non-null DATE_MOVE_TO_BCC marks the record as accepted, and the Load handler then
            ' skips the automatic Accept call.
            IsAccepted = Not IsDBNull(.Item("DATE_MOVE_TO_BCC"))
            SetTypePred_181Credit(cbKBPr1, .Item("KB_PR1").ToString)
            SetDate(tbKBDate1, .Item("KB_DATE1").ToString)
        End With

        With ds.Tables(1).Rows(0)
            tbResident.Text = .Item("RESIDENT").ToString
            tbSubject.Text = .Item("SUBJECT").ToString
            tbRajon.Text = .Item("RAJON").ToString
            tbGorod.Text = .Item("GOROD").ToString
            tbNPunkt.Text = .Item("NPUNKT").ToString
            tbUlica.Text = .Item("ULICA").ToString
            tbDom.Text = .Item("DOM").ToString
            tbKorpus.Text = .Item("KORPUS").ToString
            tbOfis.Text = .Item("OFIS").ToString
            tbRegNum.Text = .Item("REG_NUM").ToString
            SetDate(tbRegDate, .Item("REG_DATE").ToString)
            tbInn.Text = .Item("INN_INN").ToString
            tbKpp.Text = .Item("INN_KPP").ToString
        End With

        'Сведения об участниках кредитного договора
        gvIN_PART.UpdateDataSource(ds.Tables(2))

        'Сведения о кредитном договоре
        With ds.Tables(3).Rows(0)
            ' The combo lists are filled before their Text is assigned from D107 and D112 below.
            VALWRead(cbD107)
            POGASHENRead(cbD112, 0)
            tbD104.Text = .Item("D104").ToString
            SetDate(tbD105, .Item("D105").ToString)
            txtD106.Text = .Item("D106").ToString
            cbD107.Text = .Item("D107").ToString
            tbD108.Text = .Item("D108").ToString
            SetDate(tbD109, .Item("D109").ToString)
            tbD110.Text = .Item("D110").ToString
            tbD111.Text = .Item("D111").ToString
            cbD112.Text = .Item("D112").ToString
        End With

        'Сведения о траншах
        gvTRANSH.UpdateDataSource(ds.Tables(4))
        ' Сведения о переуступке (передаче) имущественных прав кредитором
        gvPS_PEREVOD.UpdateDataSource(ds.Tables(5))
        ' Сведения о передаче прав кредитора в порядке правопреемства
        gvPS_MOD.UpdateDataSource(ds.Tables(6))
        ' Пояснения резидента
        tbPasport0.Text = ds.Tables(7).Rows(0).Item("PASPORT0").ToString
        ' Расчет полной стоимости кредита
        With ds.Tables(8).Rows(0)
            tbD127.Text = .Item("D127").ToString
            tbD128.Text = .Item("D128").ToString
            tbD129.Text = .Item("D129").ToString
            tbD130.Text = .Item("D130").ToString
            tbD131.Text = .Item("D131").ToString
            tbD132.Text = .Item("D132").ToString
            tbD133.Text = .Item("D133").ToString
            tbF133.Text = .Item("F133").ToString
            tbF134.Text = .Item("F134").ToString
            tbF135.Text = .Item("F135").ToString
        End With
        ' График расчета полной стоимости кредита
        With ds.Tables(9).Rows(0)
            tbGR11.Text = .Item("GR11").ToString
            tbGR12.Text = .Item("GR12").ToString
            tbInvest.Text = .Item("INVEST").ToString
            tbSum.Text = .Item("SUM").ToString
        End With
        ' График возврат кредита
        gvGRAF_VOZVR.UpdateDataSource(ds.Tables(10))
        ' Сведения о займе и сделке
        gvZAIM.UpdateDataSource(ds.Tables(11))
        ' Сведения о собственных инвестициях резидента
        With ds.Tables(12).Rows(0)
            tbPriznak_L.Text = .Item("PRIZNAK_L").ToString
            tbP_Resident.Text = .Item("RESIDENTN").ToString
            tbP_Subject.Text = .Item("SUBJECTN").ToString
            tbP_Rajon.Text = .Item("RAJONN").ToString
            tbP_Gorod.Text = .Item("GORODN").ToString
            tbP_NPunkt.Text = .Item("NPUNKTN").ToString
            tbP_Ulica.Text = .Item("ULICAN").ToString
            tbP_Dom.Text = .Item("DOMN").ToString
            tbP_Korpus.Text = .Item("KORPUSN").ToString
            tbP_Ofis.Text = .Item("OFISN").ToString
            tbP_RegNum.Text = .Item("REGNUMN").ToString
            SetDate(tbP_RegDate, .Item("REGDATEN").ToString)
            tbP_Inn.Text = .Item("INNN_INN").ToString
            tbP_Kpp.Text = .Item("INNN_KPP").ToString
            tbP_DocumentNumber.Text = .Item("DOCNUM").ToString
            SetDate(tbP_DocumentDate, .Item("DOCDATE").ToString)
            tbP_CodeCountry.Text = .Item("CODE_COUNTRY").ToString
        End With
        ' Сведения о третьих лицах
        gvThirdParty.UpdateDataSource(ds.Tables(13))
        ' Сведения об исполнении обязательств
        gvOPLATA.UpdateDataSource(ds.Tables(14))
        ' Сведения о подтверждении регистрации
        gvSPR_CONFIRM.UpdateDataSource(ds.Tables(15))
        ' Сведения о текущей задолженности
        gvZADOL.UpdateDataSource(ds.Tables(16))
        ' Перечень нарушений по форме № 7-П из формы 2 (ПОДРАЗДЕЛ V, раздел I)
        gvVIOLATIONS_V_I.UpdateDataSource(ds.Tables(17))
        ' Перечень нарушений по форме № 7-П из формы 2 (ПОДРАЗДЕЛ V, раздел II)
        gvVIOLATIONS_V_II.UpdateDataSource(ds.Tables(18))

        ' Reached only when every table has been read without an exception.
        IsCorrect = True

        ' Runs after InitializeComponent, so the recursion sees the whole control tree.
        AddHandlerKeyDown(Me)
    End Sub

    ''' <summary>
    ''' Recursively attaches Control_KeyDown to every tab-stop control except buttons, tab controls
    ''' and drop-down-list combo boxes. It descends into every container, even those that get no
    ''' handler themselves.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)
        For Each ctrl As Control In parent.Controls
            If ctrl.TabStop And Not (TypeOf ctrl Is Button) And Not (TypeOf ctrl Is TabControl OrElse (TypeOf ctrl Is ComboBox AndAlso TryCast(ctrl, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList)) Then
                AddHandler ctrl.KeyDown, New KeyEventHandler(AddressOf Control_KeyDown)
            End If
            If ctrl.Controls.Count > 0 Then AddHandlerKeyDown(ctrl)
        Next
    End Sub

    ''' <summary>
    ''' Handles only Enter; other keys pass through untouched. Enter is marked handled, so a text
    ''' box gets no newline or beep. Some controls that end a section send focus back to that
    ''' section's first field: Enter in tbKpp, for example, goes to tbResident, and tbPasport0 keeps
    ''' focus. Every other control moves on to the next control.
    ''' </summary>
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If TypeOf sender Is Button Then Exit Sub

        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            If sender.Equals(tbPasport_3) Then
                tbBank.Focus()
                Exit Sub
            End If

            If sender.Equals(tbKpp) Then
                tbResident.Focus()
                Exit Sub
            End If

            If sender.Equals(cbD112) Then
                tbD104.Focus()
                Exit Sub
            End If

            If sender.Equals(tbPasport0) Then
                tbPasport0.Focus()
                Exit Sub
            End If

            If sender.Equals(tbD131) Then
                tbD127.Focus()
                Exit Sub
            End If

            If sender.Equals(tbD133) Then
                tbD132.Focus()
                Exit Sub
            End If

            If sender.Equals(tbGR12) Then
                tbGR11.Focus()
                Exit Sub
            End If

            If sender.Equals(tbSum) Then
                tbInvest.Focus()
                Exit Sub
            End If

            If sender.Equals(tbP_DocumentDate) Then
                tbP_Resident.Focus()
                Exit Sub
            End If

            ' Moves forward, considers only tab-stop controls, includes nested children, and wraps
            ' from the last control to the first.
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub FrmXML_VBK_CREDIT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' cbR12345 starts at index 1. CheckPRED_DOC sets it to 0 when that check fails.
        cbR12345.SelectedIndex = 1
        tbBank.Select()
        ' Starting the selection at the text length puts the caret after the bank name instead of
        ' selecting it.
        tbBank.Select(tbBank.Text.Length, 1)
        ' BeginInvoke queues Accept to run after the Load handler returns, so it starts once the
        ' form's own loading has finished.
        Me.BeginInvoke(Sub()
                           If Not IsAccepted Then Accept(True, False)
                           Exit Sub
                       End Sub)
    End Sub

    Private Sub bCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCheck.Click
        If Not Check() Then Exit Sub
        Message.Information("Все данные корректны.", "Кредитный договор можно принять на обслуживание.", Text)
    End Sub

    ''' <summary>
    ''' The order of the chain matters. AndAlso stops at the first False, so later sections are not
    ''' checked and only one warning appears at a time.
    ''' </summary>
    Private Function Check() As Boolean
        Return _
            CheckPS_HEADER() _
        AndAlso CheckPRED_DOC() _
        AndAlso CheckRESIDENT() _
        AndAlso CheckIN_PART(gvIN_PART) _
        AndAlso CheckDOGOVOR() _
        AndAlso CheckTRANSH(gvTRANSH) _
        AndAlso CheckPS_PEREVOD(gvPS_PEREVOD) _
        AndAlso CheckPS_MOD(gvPS_MOD) _
        AndAlso CheckN_PS_DR() _
        AndAlso CheckPROC_PLATEZI() _
        AndAlso CheckSUM_ZADOL() _
        AndAlso CheckGRAF_VOZVR(gvGRAF_VOZVR) _
        AndAlso CheckINVEST_SUM() _
        AndAlso CheckZAIM(gvZAIM) _
        AndAlso CheckP_RESIDENT() _
        AndAlso CheckTHIRD_PARTY(gvThirdParty) _
        AndAlso CheckOPLATA(gvOPLATA) _
        AndAlso CheckPD(gvSPR_CONFIRM) _
        AndAlso CheckZADOL_IV(gvZADOL) _
        AndAlso CheckVIOLATIONS_V_I(gvVIOLATIONS_V_I) _
        AndAlso CheckVIOLATIONS_V_II(gvVIOLATIONS_V_II)
    End Function

    ''' <summary>
    ''' Each failed rule records the offending control and throws. The Catch shows the message and
    ''' selects that control's text. An unexpected exception also ends up there, with ctrl possibly
    ''' Nothing.
    ''' </summary>
    Private Function CheckPS_HEADER() As Boolean
        Dim ctrl As Control = Nothing
        Try
            Dim tbBank_Text = tbBank.Text.Trim
            If tbBank_Text = "" Then
                ctrl = tbBank
                Throw New Exception("Отсутствует наименование банка УК.")
            End If

            If tbBank_Text.Length > 300 Then
                ctrl = tbBank
                Throw New Exception("Наименование банка УК превышает допустимую длину (300 символов).")
            End If

            'Уникальный номер кредитного договора
            Dim tbPasport_1_Text As String = tbPasport_1.Text

            Dim YY As Integer
            ' YY is the first two characters of the first number part. It must parse and must not
            ' exceed the two-digit year of gBaseDate. A part starting "99" fails whenever
            ' gBaseDate's year ends below 99.
            If tbPasport_1_Text.Length < 2 OrElse (Not Integer.TryParse(tbPasport_1_Text.Substring(0, 2), YY)) OrElse (YY > gBaseDate.Year Mod 100) Then
                ctrl = tbPasport_1
                Throw New Exception("Некорректное значение года в уникальном номере кредитного договора.")
            End If

            Dim MM As Integer
            ' Characters 3–4 form MM, which must parse to a value from 1 to 12.
            If tbPasport_1_Text.Length < 4 OrElse (Not Integer.TryParse(tbPasport_1_Text.Substring(2, 2), MM)) OrElse (MM < 1) OrElse (MM > 12) Then
                ctrl = tbPasport_1
                Throw New Exception("Некорректное значение месяца в уникальном номере кредитного договора.")
            End If

            If tbPasport_1_Text.Length < 6 Then
                ctrl = tbPasport_1
                Throw New Exception("Некорректное значение уникального номера кредитного договора (разряды 5 и 6).")
            End If

            ' Character 7 may be a digit or a Latin capital letter. When the second part is
            ' exactly "1000", Cyrillic capitals are also allowed.
            Dim TEMPfORMAT As String = If(tbPasport_2.Text = "1000", "[0-9A-ZА-Я]", "[0-9A-Z]")
            ' Chars(6) is a one-character string here, so the unanchored pattern effectively tests
            ' that single character.
            If tbPasport_1_Text.Length < 7 OrElse (Not Regex.IsMatch(tbPasport_1_Text.Chars(6), TEMPfORMAT)) Then
                ctrl = tbPasport_1
                Throw New Exception("Некорректное значение уникального номера кредитного договора (разряд 7).")
            End If

            If tbPasport_1_Text.Length < 8 Then
                ctrl = tbPasport_1
                Throw New Exception("Некорректное значение порядкового номера в уникальном номере кредитного договора (разряд 8).")
            End If

            ' Characters 5–8 (indices 4 to 7) must not be all zeros. The length check above
            ' guarantees that this substring exists.
            If tbPasport_1_Text.Substring(4, 4) = "0000" Then
                ctrl = tbPasport_1
                Throw New Exception("Некорректное значение порядкового номера в уникальном номере кредитного договора.")
            End If

            If tbPasport_2.Text.Length < 4 Then
                ctrl = tbPasport_2
                Throw New Exception("Некорректное значение регистрационного номера банка в уникальном номере кредитного договора.")
            End If

            ' The empty Then is the passing case: at least two characters that start with "GU" or
            ' with two characters Integer.TryParse accepts. Every other case falls to Else and
            ' fails.
            If Not tbPasport_3.Text.Length < 2 AndAlso (tbPasport_3.Text.Substring(0, 2) = "GU" OrElse Integer.TryParse(tbPasport_3.Text.Substring(0, 2), 0)) Then
            Else
                ctrl = tbPasport_3
                Throw New Exception("Некорректное значение порядкового номера филиала банка в уникальном номере кредитного договора.")
            End If

            If tbPasport_3.Text.Length < 4 Then
                ctrl = tbPasport_3
                Throw New Exception("Некорректное значение порядкового номера филиала банка в уникальном номере кредитного договора.")
            End If
            ' A "GU" branch prefix is valid only with "0000" as the bank part. The earlier length
            ' checks make both Substring calls safe even though And evaluates both sides.
            If tbPasport_3.Text.Substring(0, 2).Equals("GU") And Not tbPasport_2.Text.Equals("0000") Then
                ctrl = tbPasport_2
                Throw New Exception("Некорректное значение регистрационного номера банка в уникальном номере кредитного договора.")
            End If

            'Дата постановки кредитного договора на учет
            If YY > 6 Or (YY = 6 AndAlso MM >= 11) Then
                If Not IsDateExists(tbDate) Then
                    ctrl = tbDate
                    Throw New Exception("Отсутствует дата постановки кредитного договора на учет.")
                End If
                Dim tmpDate As Date
                If Not IsCorrectXmlSmallDatetime(tbDate.Text, tmpDate) Then
                    ctrl = tbDate
                    Throw New Exception("Некорректное значение даты постановки кредитного договора на учет. Необходимый формат даты дд/мм/гггг.")
                End If
                ' The date must not be later than gBaseDate.
                If tmpDate > gBaseDate Then
                    ctrl = tbDate
                    Throw New Exception("Дата постановки кредитного договора на учет должна быть не позже текущей даты.")
                End If
                ' The date's year and month must match the number. A first part beginning "2403"
                ' requires a date in March of a year ending in 24.
                If Not (YY = tmpDate.Year Mod 100 AndAlso MM = tmpDate.Month) Then
                    ctrl = tbDate
                    Throw New Exception("Дата постановки кредитного договора на учет должна соответствовать дате в уникальном номере кредитного договора.")
                End If

                'Пятая часть уникального номера кредитного договора
                If tmpDate >= gDateTimeChangeCurControl_138I Then
                    If cbPasport_22.SelectedItem.ToString = "0" Then
                        ctrl = cbPasport_22
                        Throw New Exception($"У кредитных договоров, принятых на учет после {gDateTimeChangeCurControl_138I.ToString("dd'/'MM'/'yyyy")}, символ в пятой части уникального номера кредитного договора должен соответствовать типу Клиента Банка.")
                    End If
                Else
                    If cbPasport_22.SelectedItem.ToString <> "0" Then
                        ctrl = cbPasport_22
                        Throw New Exception($"У кредитных договоров, принятых на учет до {gDateTimeChangeCurControl_138I.ToString("dd'/'MM'/'yyyy")}, необходимо указать 0 в пятой части уникального номера кредитного договора.")
                    End If
                End If
            Else
                ' The date field must be empty for numbers older than the threshold above.
                If IsDateExists(tbDate) Then
                    ctrl = tbDate
                    Throw New Exception("По кредитным договорам, принятым на учет до 01/11/2006, дата постановки на учет не заполняется.")
                End If

                ' Among these older numbers, those with YY above 4, or YY 4 with MM above 6, still
                ' need "0" in the fifth part. And binds tighter than OrElse here.
                If (YY > 4 OrElse YY = 4 And MM > 6) And cbPasport_22.SelectedItem.ToString <> "0" Then
                    ctrl = cbPasport_22
                    Throw New Exception($"У кредитных договоров, оформленных до {gDateTimeChangeCurControl_138I.ToString("dd'/'MM'/'yyyy")} необходимо указать 0 в пятой части уникального номера кредитного договора.")
                End If
            End If
        Catch ex As Exception
            Message.Warning(ex.Message, Text)
            SelectTextInControl(ctrl)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Checks the selected submission method and, when present, the submission date. On failure it
    ''' resets cbR12345 to index 0, warns, and selects the offending control.
    ''' </summary>
    Private Function CheckPRED_DOC() As Boolean
        'Способ представления резидентом документов (документа) для снятия с учета кредитного договора (информации о снятии с учета кредитного договора)

        Dim typePred_181 = CType(cbKBPr1.SelectedItem, KeyValuePair(Of String, Integer)).Value
        Dim ctrl As Control = Nothing
        Try
            ' Together the two comparisons reject only the value -2.
            If typePred_181 <> -1 AndAlso typePred_181 = -2 Then
                ctrl = cbKBPr1
                Throw New Exception("Некорректный способ представления резидентом документов для снятия с учета кредитного договора.")
            End If
            ' The submission date is optional. Only a date that is present is checked for format
            ' and against gBaseDate.
            If IsDateExists(tbKBDate1) Then
                Dim tmpDate As Date
                If Not IsCorrectXmlSmallDatetime(tbKBDate1.Text, tmpDate) Then
                    ctrl = tbKBDate1
                    Throw New Exception("Некорректное значение даты представления резидентом документов для снятия с учета кредитного договора. Необходимый формат даты дд/мм/гггг.")
                End If
                If tmpDate > gBaseDate Then
                    ctrl = tbKBDate1
                    Throw New Exception("Дата представления резидентом документов для снятия с учета кредитного договора должна быть не позже текущей даты.")
                End If
            End If
        Catch ex As Exception
            ' cbR12345 is set to index 0 before the warning is shown, which happens only when this
            ' check fails.
            cbR12345.SelectedIndex = 0
            Message.Warning(ex.Message, Text)
            SelectTextInControl(ctrl)
            Return False
        End Try
        Return True
    End Function

End Class
