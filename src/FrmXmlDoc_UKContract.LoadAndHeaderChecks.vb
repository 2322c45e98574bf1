' Loads one contract record through the stored procedure dbo.XML_VBK_CONTRACT_SELECT into a
' DataSet and fills the form from result tables 0 to 15, which are read by position. Scalar
' sections take row 0 of their table, and list sections are bound to grids. The constructor also
' wires Enter-key navigation across nested controls. The Load handler queues Accept when the
' record is not yet accepted. Check runs the section validators in a fixed order and stops at the
' first failure. Each validator records the offending control in cntrl, throws an Exception
' carrying the user message, and in its Catch shows a warning, switches the section or tab and
' selects that control.
Imports System.Text.RegularExpressions
Imports BCCAS
Imports BCCAS.Data
Imports System.Data.SqlClient

Partial Public Class FrmXmlDoc_UKContract
    Inherits System.Windows.Forms.Form

#Region " Код, генерируемый конструктором форм Windows "

    ''' <summary>
    ''' Builds the form for one record id. The query result must contain every table index used
    ''' below, and the scalar tables must each have at least one row, because Rows(0) is read
    ''' without checking the count.
    ''' </summary>
    Public Sub New(ByVal _xml_vbk_id As Integer)

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Установка обработчика на потерю фокуса для TextBox-ов
        I138_XML.SetLeaveEventOnTextBoxControls(Me)

        ' Stored before the command is built, because the field, not the argument, is passed as
        ' @XML_VBK_ID.
        XML_VBK_ID = _xml_vbk_id

        ' Получение данных ВБК по контракту
        Dim cmSelect As New SqlCommand("dbo.XML_VBK_CONTRACT_SELECT", gConString)
        cmSelect.CommandType = CommandType.StoredProcedure
        cmSelect.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
        cmSelect.Parameters.AddWithValue("@XML_VBK_ID", XML_VBK_ID)
        cmSelect.CommandTimeout = CInt(gCommandTimeout)

        Dim dsXML As New DataSet
        Dim daXML As New SqlDataAdapter(cmSelect)

        Try
            ' Fill runs inside Try so a database failure becomes a user message rather than an
            ' exception from the constructor. The Finally closes the command's connection on both
            ' the success and the failure path.
            daXML.Fill(dsXML)

        Catch ex As Exception
            ' After the error message the constructor returns before any field is filled.
            ' IsCorrect is then never set to True here, and the Enter-key handlers are not
            ' attached.
            Message.Error("Ошибка чтения данных ВБК по контракту.", ex, Me.Text)
            Exit Sub

        Finally
            cmSelect.Connection.Close()

        End Try

        ' Заполнение полей формы данными ВБК
        Dim row As DataRow

        'PS_HEADER
        row = dsXML.Tables(0).Rows(0)

        ' The kind-of-contract list is bound before SelectedValue is assigned at the lines below,
        ' so the parsed digit can be matched against a bound item.
        cbPasport_20.DataSource = GetVidKontr(True, False)

        tbBank.Text = row("BANK").ToString
        ' PASPORT is split by fixed positions: characters 0–7, 9–12 and 14–17 form the three text
        ' parts, and single characters at 19 and 21 feed the two combos. Positions 8, 13, 18 and
        ' 20 are skipped. For a 22-character value such as AAAAAAAA/BBBB/CCCC/D/E, the parts
        ' become AAAAAAAA, BBBB and CCCC. Any value shorter than 22 characters makes Substring or
        ' Chars throw.
        tbPasport_1.Text = row("PASPORT").ToString.Substring(0, 8)
        tbPasport_2.Text = row("PASPORT").ToString.Substring(9, 4)
        tbPasport_3.Text = row("PASPORT").ToString.Substring(14, 4)
        ' The character at index 19 is parsed as an integer. The result is used as the combo's
        ' SelectedValue and is also kept in its Tag.
        cbPasport_20.SelectedValue = Integer.Parse(row("PASPORT").ToString.Chars(19))
        cbPasport_20.Tag = Integer.Parse(row("PASPORT").ToString.Chars(19))
        ' The digit at index 21 is used directly as a list position, so a 0 selects the first item
        ' and a 2 selects the third.
        cbPasport_22.SelectedIndex = Integer.Parse(row("PASPORT").ToString.Chars(21))
        I138_XML.SetDate(tbDate, row("DATE").ToString)
        ' A non-null DATE_MOVE_TO_BCC marks the record as already accepted. The Load handler reads
        ' this flag to decide whether to run Accept.
        IsAccepted = Not IsDBNull(row("DATE_MOVE_TO_BCC")) 'Проверка, что контракт уже принят на обслуживание
        I138_XML.SetTypePred_181Contract(cbKBPr1, row("KB_PR1").ToString)
        I138_XML.SetDate(tbKBDate1, row("KB_DATE1").ToString)

        'PRED_DOC
        'RESIDENT
        row = dsXML.Tables(1).Rows(0)

        tbResident.Text = row("RESIDENT").ToString
        tbSubject.Text = row("SUBJECT").ToString
        tbRajon.Text = row("RAJON").ToString
        tbGorod.Text = row("GOROD").ToString
        tbNPunkt.Text = row("NPUNKT").ToString
        tbUlica.Text = row("ULICA").ToString
        tbDom.Text = row("DOM").ToString
        tbKorpus.Text = row("KORPUS").ToString
        tbOfis.Text = row("OFIS").ToString
        tbRegNum.Text = row("REG_NUM").ToString
        I138_XML.SetDate(tbRegDate, row("REG_DATE").ToString)
        tbInn.Text = row("INN_INN").ToString
        tbKpp.Text = row("INN_KPP").ToString

        'IN_PART
        gvIN_PART.UpdateDataSource(dsXML.Tables(2))

        'DOGOVOR
        row = dsXML.Tables(3).Rows(0)
        ' The currency list is loaded into cbD107 before its Text is set from D107 a few lines
        ' below.
        VK.VALWRead(cbD107)
        tbD104.Text = row("D104").ToString
        I138_XML.SetDate(tbD105, row("D105").ToString)
        txtD106.Text = row("D106").ToString
        cbD107.Text = row("D107").ToString
        tbD108.Text = row("D108").ToString
        I138_XML.SetDate(tbD109, row("D109").ToString)

        'PS_PEREVOD
        gvPS_PEREVOD.UpdateDataSource(dsXML.Tables(4))

        'PS_MOD
        gvPS_MOD.UpdateDataSource(dsXML.Tables(5))

        'PS_DR
        'Данный раздел формой 138-И не представляется

        'N_PS_DR
        'Данный раздел формой 138-И не представляется

        'OS_USL
        'Данный раздел формой 138-И не представляется

        'P_RESIDENT
        tbPasport0.Text = dsXML.Tables(6).Rows(0)("PASPORT0").ToString

        'GRID_ZBK
        tbPrk85.Text = dsXML.Tables(7).Rows(0)("PRK_95").ToString
        tbPeriodPl.Text = dsXML.Tables(7).Rows(0)("PERIOD_PL_CODE").ToString

        'II
        row = dsXML.Tables(8).Rows(0)

        tbPriznak_L.Text = row("PRIZNAK_L").ToString
        tbP_Resident.Text = row("RESIDENTN").ToString
        tbP_Subject.Text = row("SUBJECTN").ToString
        tbP_Rajon.Text = row("RAJONN").ToString
        tbP_Gorod.Text = row("GORODN").ToString
        tbP_NPunkt.Text = row("NPUNKTN").ToString
        tbP_Ulica.Text = row("ULICAN").ToString
        tbP_Dom.Text = row("DOMN").ToString
        tbP_Korpus.Text = row("KORPUSN").ToString
        tbP_Ofis.Text = row("OFISN").ToString
        tbP_RegNum.Text = row("REGNUMN").ToString
        I138_XML.SetDate(tbP_RegDate, row("REGDATEN").ToString)
        tbP_Inn.Text = row("INNN_INN").ToString
        tbP_Kpp.Text = row("INNN_KPP").ToString
        tbP_DocumentNumber.Text = row("DOCNUM").ToString
        I138_XML.SetDate(tbP_DocumentDate, row("DOCDATE").ToString)
        tbP_CodeCountry.Text = row("CODE_COUNTRY").ToString

        ' Third-party rows come from table 9. Section III uses tables 10 to 12, section IV uses
        ' tables 13 and 14, and section V uses table 15.
        gvThirdParty.UpdateDataSource(dsXML.Tables(9))

        ' III. Сведения о расчетах по контракту
        gvOPLATA.UpdateDataSource(dsXML.Tables(10))
        gvPD_III_I.UpdateDataSource(dsXML.Tables(11))
        gvPD_III_II.UpdateDataSource(dsXML.Tables(12))

        ' IV. Сведения об уведомлениях о неисполнении обязательств по контракту
        gvVIOLATIONS_IV_I.UpdateDataSource(dsXML.Tables(13))
        gvVIOLATIONS_IV_II.UpdateDataSource(dsXML.Tables(14))

        ' V. Сведения о сальдо по контракту
        gvSALDO.UpdateDataSource(dsXML.Tables(15))

        ' Reached only when every section above was filled without an exception. The early return
        ' after a failed Fill leaves the flag untouched.
        IsCorrect = True

        ' Enter-key navigation is attached to the whole control tree once the form has been
        ' populated.
        AddHandlerKeyDown(Me)

    End Sub

    ''' <summary>
    ''' Walks the control tree recursively. It attaches Control_KeyDown to each tab-stop control
    ''' that is not a Button or TabControl. ComboBoxes get the handler only when their style is not
    ''' DropDownList. Recursion into child controls happens whether or not the parent received the
    ''' handler, so fields inside panels and tab pages are also reached.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)

        For Each ctrl As Control In parent.Controls
            If ctrl.TabStop And Not TypeOf ctrl Is Button And Not TypeOf ctrl Is TabControl Then
                If TypeOf ctrl Is ComboBox Then
                    Dim c = CType(ctrl, ComboBox)
                    If c.DropDownStyle <> ComboBoxStyle.DropDownList Then
                        AddHandler ctrl.KeyDown, AddressOf Me.Control_KeyDown
                    End If
                Else
                    AddHandler ctrl.KeyDown, AddressOf Me.Control_KeyDown
                End If

            End If
            If ctrl.Controls.Count > 0 Then
                AddHandlerKeyDown(ctrl)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Turns Enter into focus movement. Setting e.Handled stops the control's own Enter processing.
    ''' Six fields jump to a fixed target instead of the next control in tab order. Keys other than
    ''' Enter fall through with no effect, and Button senders are ignored outright.
    ''' </summary>
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Переход на следующий элемент при нажатии Enter
        If TypeOf (sender) Is Button Then
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' After the third part of the contract number, focus jumps to tbBank instead of
            ' following the tab order.
            If sender.Equals(tbPasport_3) Then
                tbBank.Focus()
                Exit Sub
            End If
            If sender.Equals(tbKpp) Then
                tbResident.Focus()
                Exit Sub
            End If
            If sender.Equals(tbD109) Then
                tbD104.Focus()
                Exit Sub
            End If
            ' Enter in tbPasport0 keeps focus on tbPasport0 itself, so focus never advances into
            ' the following grid.
            If sender.Equals(tbPasport0) Then 'пропускаем гридГЗБК
                tbPasport0.Focus()
                Exit Sub
            End If
            ' tbPeriodPl sends focus to tbPrk85, so the grid that follows in tab order is never
            ' entered with Enter.
            If sender.Equals(tbPeriodPl) Then 'пропускаем гридЛимитыПарт2ФормаПл
                tbPrk85.Focus()
                Exit Sub
            End If
            If sender.Equals(tbP_DocumentDate) Then
                tbP_Resident.Focus()
                Exit Sub
            End If
            ' Default case: moves forward to the next tab-stop control, descends into containers,
            ' and wraps around after the last control.
            Me.SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Shows section index 1 and places the caret after the last character of the bank name.
    ''' Select(Length, 1) asks for one character past the end, so nothing is highlighted.
    ''' </summary>
    Private Sub FrmXML_VBK_CONTRACT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Форма контракта

        ' Переход в раздел «Титульные сведения»
        cbR12345.SelectedIndex = 1
        tbBank.Select()
        tbBank.Select(tbBank.Text.Length, 1)

        ' BeginInvoke defers the call until Load has returned and the message loop processes it,
        ' so Accept runs after the form is up. It runs only when the record was not flagged as
        ' accepted in the constructor.
        BeginInvoke(Sub()
                        If Not IsAccepted Then
                            Accept(True, False)
                        End If
                    End Sub)

    End Sub

    ' Проверки введенных данных

    Private Sub bCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bCheck.Click

        ' Check reports its own failures, so only the success message is shown here.
        If Check() Then
            Message.Information("Все данные корректны.", "Контракт можно принять на обслуживание.", Me.Text)

        End If

    End Sub

    Private Function Check() As Boolean

        ' I. Титульные сведения

        If CheckPS_HEADER() = False Then
            Return False
        End If
        If CheckPRED_DOC() = False Then
            Return False
        End If
        If CheckRESIDENT() = False Then
            Return False
        End If
        If CheckIN_PART(gvIN_PART) = False Then
            Return False
        End If
        If CheckDOGOVOR() = False Then
            Return False
        End If
        If CheckPS_PEREVOD(gvPS_PEREVOD) = False Then
            Return False
        End If
        If CheckPS_MOD(gvPS_MOD) = False Then
            Return False
        End If

        ' 10. Вывоз товара и оказание услуг
        If CheckN_PS_DR() = False Then
            Return False
        End If

        ' 11. Ввоз товара и притечение услуг
        If CheckOS_USL() = False Then
            Return False
        End If

        ' 12. Сведения о паспорте сделки и лицевых счетах
        If CheckP_RESIDENT() = False Then
            Return False
        End If

        ' III. Сведения о расчетах по контракту
        If CheckTHIRD_PARTY(gvThirdParty) = False Then
            Return False
        End If
        If CheckOPLATA(gvOPLATA) = False Then
            Return False
        End If
        If CheckPD_III_I(gvPD_III_I) = False Then
            Return False
        End If
        If CheckPD_III_II(gvPD_III_II) = False Then
            Return False
        End If

        ' IV. Сведения об уведомлениях о неисполнении обязательств по контракту
        If CheckVIOLATIONS_IV_I(gvVIOLATIONS_IV_I) = False Then
            Return False
        End If
        If CheckVIOLATIONS_IV_II(gvVIOLATIONS_IV_II) = False Then
            Return False
        End If

        ' V. Сведения о сальдо по контракту
        If CheckSALDO_V(gvSALDO) = False Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Validates the bank name and the three text parts of the contract number, then checks the
    ''' registration date and the fifth-part character against the year and month encoded in the
    ''' number. Unlike the other section validators, its Catch does not change the section selector
    ''' or tab.
    ''' </summary>
    Private Function CheckPS_HEADER() As Boolean

        Dim cntrl As Control = Nothing

        Try
            Dim str As String
            Dim val As Integer

            ' Наименование банка УК [BANK]
            str = tbBank.Text.Trim
            If str = "" Then
                cntrl = tbBank
                Throw New Exception("Отсутствует наименование банка УК.")
            End If

            If str.Length > 300 Then
                cntrl = tbBank
                Throw New Exception("Наименование банка УК превышает допустимую длину (300 символов).")
            End If

            ' Уникальный номер контракта состоит из 20 символов
            ' Разряды 1, 2 = ГОД
            str = tbPasport_1.Text
            ' OrElse short-circuits, so Substring is never called on text shorter than two
            ' characters. The year may not exceed the base year's last two digits. If gBaseDate
            ' falls in 2024, the limit is 24: a first part beginning with 25 is rejected and one
            ' beginning with 06 passes.
            If str.Length < 2 OrElse Not Integer.TryParse(str.Substring(0, 2), val) OrElse val > (gBaseDate.Year Mod 100) Then
                cntrl = tbPasport_1
                Throw New Exception("Некорректное значение года в уникальном номере контракта.")
            End If
            ' The two-digit year and the month below are reused further down to choose the date
            ' rules and to compare against tbDate.
            Dim val_Year As Integer = val ' Применяется в проверках контракта на даты

            ' Разряды 3, 4 = МЕСЯЦ
            If str.Length < 4 OrElse Not Integer.TryParse(str.Substring(2, 2), val) OrElse val < 1 OrElse val > 12 Then
                cntrl = tbPasport_1
                Throw New Exception("Некорректное значение месяца в уникальном номере контракта.")
            End If
            ' Characters 3–4 must parse as a month from 1 to 12, so 00 and 13 both fail.
            Dim val_Month As Integer = val ' Применяется в проверках контракта на даты

            ' Разряды 5, 6 = номер последнего нерабочего дня [E..Последний рабочий день]
            If str.Length < 6 Then
                ' For characters 5–6 only the length is enforced; their content is not tested
                ' here.
                cntrl = tbPasport_1
                Throw New Exception("Некорректное значение уникального номера контракта (разряды 5 и 6).")
            End If

            ' Разряд 7 = код подразделения УК
            ' Если значение reg ("Номер поручения (филиала банка)") = "1000", то Uniq_Char Like "[0-9A-ZА-Я]"
            ' Если значение reg ("Номер поручения (филиала банка)") <> "1000", то Uniq_Char Like "[0-9A-Z]"
            Dim reg_Pattern As String = If(tbPasport_2.Text = "1000", "[0-9A-ZА-Я]", "[0-9A-Z]")
            ' The seventh character is matched as a single-character string. Uppercase Cyrillic
            ' letters are accepted only when the second part is exactly 1000; otherwise only
            ' digits and uppercase Latin letters pass.
            If str.Length < 7 OrElse Not Regex.IsMatch(str.Chars(6), reg_Pattern) Then
                cntrl = tbPasport_1
                Throw New Exception("Некорректное значение уникального номера контракта (разряд 7).")
            End If

            ' Разряды 8 - 11 = порядковый контрактный номер в календарном году
            If str.Length < 8 Then
                cntrl = tbPasport_1
                Throw New Exception("Некорректное значение порядкового номера в уникальном номере контракта (разряд 8).")
            End If
            ' Не должно быть равно 0000
            If str.Substring(4, 4) = "0000" Then
                ' The all-zero test covers the four characters at indexes 4 to 7 of the first
                ' part.
                cntrl = tbPasport_1
                Throw New Exception("Некорректное значение порядкового номера в уникальном номере контракта.")
            End If

            ' Номер поручения (филиала банка) [REG]
            ' Банк УК Или
            '   Номер поручения, который присвоен условному Ведомственному банку УК
            '   (ведомственному банку, включенному в систему банковских субсчетов
            '   в каждом ОТДЕЛЕНИИ БАНКА РОССИИ по субъекту Российской Федерации)
            ' или
            ' Номер подразделения Банка России
            ' или
            ' Номер филиала условного Ведомственного банка УК
            str = tbPasport_2.Text
            ' The second part only has to be at least four characters long; its content is not
            ' checked here.
            If str.Length < 4 Then
                cntrl = tbPasport_2
                Throw New Exception("Некорректное значение регистрационного номера банка в уникальном номере контракта.")
            End If

            ' Филиал банка [BRANCH]
            'Номер подразделения Банка России или номер филиала банка 
            '(01, 02, 03, …, 99)
            '(GU01, GU02, GU03,…, GU99)
            str = tbPasport_3.Text
            ' The third part must start either with GU or with two characters that
            ' Integer.TryParse accepts. The parsed number itself is discarded.
            If str.Length < 2 OrElse (str.Substring(0, 2) <> "GU" AndAlso Not Integer.TryParse(str.Substring(0, 2), Nothing)) Then
                cntrl = tbPasport_3
                Throw New Exception("Некорректное значение порядкового номера филиала банка в уникальном номере контракта.")
            End If

            ' A third part such as GU or 01 passes the prefix test but fails here, because at
            ' least four characters are required.
            If str.Length < 4 Then
                cntrl = tbPasport_3
                Throw New Exception("Некорректное значение порядкового номера филиала банка в уникальном номере контракта.")
            End If

            ' A third part starting with GU is allowed only with a second part of 0000. For
            ' example, GU01 together with 1000 is rejected. The length check above guarantees that
            ' Substring(0, 2) is safe.
            If tbPasport_3.Text.Substring(0, 2).Equals("GU") And Not tbPasport_2.Text.Equals("0000") Then
                cntrl = tbPasport_2
                Throw New Exception("Некорректное значение регистрационного номера банка в уникальном номере контракта.")
            End If

            ' Дата постановки контракта на учет (контракт принят на обслуживание + контракт снят с обслуживания) [DATE]
            If val_Year > 6 Or (val_Year = 6 AndAlso val_Month >= 11) Then
                ' Для контрактов, принятых на учет после 01/11/2006
                If Not I138_XML.IsDateExists(tbDate) Then
                    cntrl = tbDate
                    Throw New Exception("Отсутствует дата постановки контракта на учет.")
                End If
                Dim dt As DateTime
                ' For numbers dated November 2006 or later, the registration date is required,
                ' must parse, may not be after gBaseDate, and must have the same year and month as
                ' the number. A number starting 2403 therefore needs a date in March 2024.
                If Not I138_XML.IsCorrectXmlSmallDatetime(tbDate.Text, dt) Then
                    cntrl = tbDate
                    Throw New Exception("Некорректное значение даты постановки контракта на учет. Необходимый формат даты дд/мм/гггг.")
                End If
                ' Дата не должна больше текущей
                If dt > gBaseDate Then
                    cntrl = tbDate
                    Throw New Exception("Дата постановки контракта на учет должна быть не позже текущей даты.")
                End If
                ' Дата должна соответствовать дате в уникальном номере контракта
                If val_Year <> (dt.Year Mod 100) OrElse val_Month <> dt.Month Then
                    cntrl = tbDate
                    Throw New Exception("Дата постановки контракта на учет должна соответствовать дате в уникальном номере контракта.")
                End If
                ' Символ в пятой части уникального номера контракта (контракт принят на обслуживание + контракт снят с обслуживания)
                If dt >= gDateTimeChangeCurControl_138I Then
                    ' Для контрактов, принятых на учет после gDateTimeChangeCurControl_138I
                    If cbPasport_22.SelectedItem.ToString = "0" Then
                        ' On or after gDateTimeChangeCurControl_138I, a fifth-part character of 0
                        ' is rejected. Before that date, only 0 is accepted.
                        cntrl = cbPasport_22
                        Throw New Exception($"У контрактов, принятых на учет после {gDateTimeChangeCurControl_138I.ToString("dd'/'MM'/'yyyy")}, символ в пятой части уникального номера контракта должен соответствовать типу Клиента Банка.")
                    End If
                Else
                    ' Для контрактов, принятых на учет до gDateTimeChangeCurControl_138I
                    If cbPasport_22.SelectedItem.ToString <> "0" Then
                        cntrl = cbPasport_22
                        Throw New Exception($"У контрактов, принятых на учет до {gDateTimeChangeCurControl_138I.ToString("dd'/'MM'/'yyyy")}, необходимо указать 0 в пятой части уникального номера контракта.")
                    End If
                End If
            Else
                ' Для контрактов, принятых на учет до 01/11/2006
                If I138_XML.IsDateExists(tbDate) Then
                    ' For numbers dated before November 2006, the date field must stay empty and
                    ' the fifth-part character must be 0.
                    cntrl = tbDate
                    Throw New Exception("По контрактам, принятым на учет до 01/11/2006, дата постановки на учет не заполняется.")
                End If
                If cbPasport_22.SelectedItem.ToString <> "0" Then
                    cntrl = cbPasport_22
                    Throw New Exception($"У контрактов, принятых на учет до {gDateTimeChangeCurControl_138I.ToString("dd'/'MM'/'yyyy")}, необходимо указать 0 в пятой части уникального номера контракта.")
                End If
            End If

        Catch ex As Exception
            ' Every exception raised in the Try ends here. cntrl holds the control assigned just
            ' before the throw, or Nothing if none was assigned.
            Message.Warning(ex.Message, Me.Text)
            SelectTextInControl(cntrl)
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' The selected item must be a KeyValuePair(Of String, Integer). The cast runs before the Try,
    ''' so its exceptions are not turned into a warning. A value of -1 needs nothing, -2 is
    ''' rejected, and any other value passes.
    ''' </summary>
    Private Function CheckPRED_DOC() As Boolean

        ' Резидент – налоговый резидент Российской Федерации документально
        ' представил Уполномоченному банку УК документы для снятия с учета контракта
        Dim valKBPr1 As Integer = CType(cbKBPr1.SelectedItem, KeyValuePair(Of String, Integer)).Value

        Dim cntrl As Control = Nothing

        Try
            Select Case valKBPr1
                Case -1
                    ' не требуется

                Case -2
                    cntrl = cbKBPr1
                    Throw New Exception("Некорректный способ представления резидентом документов для снятия с учета контракта.")

            End Select

            ' Дата представления резидентом документов для снятия с учета контракта [KB_DATE1]
            If I138_XML.IsDateExists(tbKBDate1) Then
                Dim dt As DateTime
                If Not I138_XML.IsCorrectXmlSmallDatetime(tbKBDate1.Text, dt) Then
                    cntrl = tbKBDate1
                    Throw New Exception("Некорректное значение даты представления резидентом документов для снятия с учета контракта. Необходимый формат даты дд/мм/гггг.")
                End If
                ' Дата не должна больше текущей
                If dt > gBaseDate Then
                    cntrl = tbKBDate1
                    Throw New Exception("Дата представления резидентом документов для снятия с учета контракта должна быть не позже текущей даты.")
                End If
            End If

        Catch ex As Exception
            ' Switches the section selector to index 0 before warning, so the failing field can be
            ' shown and selected.
            cbR12345.SelectedIndex = 0
            Message.Warning(ex.Message, Me.Text)
            SelectTextInControl(cntrl)
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' The resident name is required and limited to 300 characters after trimming. The address
    ''' parts are limited to 250 characters, or 100 for house, building and office. Among the
    ''' registration details, only the date has its format checked.
    ''' </summary>
    Private Function CheckRESIDENT() As Boolean

        Dim cntrl As Control = Nothing

        Try
            Dim str As String
            Dim dt As DateTime

            ' Наименование резидента [RESIDENT]
            str = tbResident.Text.Trim
            If str = "" Then
                cntrl = tbResident
                Throw New Exception("Отсутствует наименование резидента.")
            End If
            If str.Length > 300 Then
                cntrl = tbResident
                Throw New Exception("Наименование резидента превышает допустимую длину (300 символов).")
            End If

            ' Наименование субъекта Российской Федерации [SUBJECT]
            If tbSubject.Text.Trim.Length > 250 Then
                cntrl = tbSubject
                Throw New Exception("Наименование субъекта РФ превышает допустимую длину (250 символов).")
            End If

            ' Наименование района [RAJON]
            If tbRajon.Text.Trim.Length > 250 Then
                cntrl = tbRajon
                Throw New Exception("Наименование района превышает допустимую длину (250 символов).")
            End If

            ' Наименование города [GOROD]
            If tbGorod.Text.Trim.Length > 250 Then
                cntrl = tbGorod
                Throw New Exception("Наименование города превышает допустимую длину (250 символов).")
            End If

            ' Наименование населенного пункта [NPUNKT]
            If tbNPunkt.Text.Trim.Length > 250 Then
                cntrl = tbNPunkt
                Throw New Exception("Наименование населенного пункта превышает допустимую длину (250 символов).")
            End If

            ' Наименование улицы [ULICA]
            If tbUlica.Text.Trim.Length > 250 Then
                cntrl = tbUlica
                Throw New Exception("Наименование улицы превышает допустимую длину (250 символов).")
            End If

            ' Номер дома (владение) [DOM]
            If tbDom.Text.Trim.Length > 100 Then
                cntrl = tbDom
                Throw New Exception("Номер дома (владение) превышает допустимую длину (100 символов).")
            End If

            ' Корпус (строение) [KORPUS]
            If tbKorpus.Text.Trim.Length > 100 Then
                cntrl = tbKorpus
                Throw New Exception("Корпус (строение) превышает допустимую длину (100 символов).")
            End If

            ' Офис (квартира) [OFIS]
            If tbOfis.Text.Trim.Length > 100 Then
                cntrl = tbOfis
                Throw New Exception("Офис (квартира) превышает допустимую длину (100 символов).")
            End If

            ' Номер в государственном реестре [REG_NUM]
            Dim reg_num As String = tbRegNum.Text.Trim

            ' Дата внесения записи в государственный реестр [REG_DATE]
            str = tbRegDate.Text.Trim
            If I138_XML.IsDateExists(tbRegDate) Then
                If Not I138_XML.IsCorrectXmlSmallDatetime(str, dt) Then
                    cntrl = tbRegDate
                    Throw New Exception("Некорректное значение даты внесения записи в государственный реестр. Введите дату в формате дд/мм/гггг.")
                End If
            End If

            ' Идентификационный номер налогоплательщика (ИНН) [INN_INN]
            Dim inn_inn As String = tbInn.Text.Trim

            ' Код причины постановки резидента на учет в налоговом органе (КПП) [INN_KPP]
            Dim inn_kpp As String = tbKpp.Text.Trim

        Catch ex As Exception
            ' Switches to section index 1 and the resident tab before warning, so
            ' SelectTextInControl can reach the field.
            cbR12345.SelectedIndex = 1
            tabs.SelectedTab = tabResident
            Message.Warning(ex.Message, Me.Text)
            SelectTextInControl(cntrl)
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Requires at least one counterparty row, then checks the rows in order. D101 must be present
    ''' and at most 300 characters, D103 must be exactly three digits, and PRIZ_AFFILIATED must be
    ''' empty or *. The first bad row becomes the current row and ends the check.
    ''' </summary>
    Private Function CheckIN_PART(ByRef gv As DataGridView) As Boolean

        ' Сведения о нерезиденте – контрагенте резидента по настоящему контракту
        If gv.RowCount = 0 Then
            cbR12345.SelectedIndex = 1
            tabs.SelectedTab = tabInPart
            Message.Warning("Отсутствует основной (первый) нерезидент.", Me.Text)
            Return False
        End If

        For idx As Integer = 0 To gv.RowCount - 1
            Try
                ' One-based row number for the messages, so idx 0 is reported as row 1.
                Dim num As Integer = idx + 1

                ' Наименование нерезидента [D101]
                Dim d101 As String = gv("D101", idx).Value.ToString
                If d101 = "" Then
                    Throw New Exception($"Отсутствует наименование нерезидента ({num} строка).")
                End If
                If d101.Length > 300 Then
                    Throw New Exception($"Наименование нерезидента превышает допустимую длину в 300 символов ({num} строка).")
                End If

                ' Код страны места нахождения (места жительства) нерезидента (КОДНО) [D103]
                Dim d103 As String = gv("D103", idx).Value.ToString
                If d103 = "" Then
                    Throw New Exception($"Отсутствует код страны места нахождения (места жительства) нерезидента ({num} строка).")
                End If
                ' Anchored pattern: 123 passes, while 12, 1234 and 12A fail.
                If Not Regex.IsMatch(d103, "^[0-9]{3}$") Then
                    Throw New Exception($"Некорректное значение кода страны места нахождения (места жительства) нерезидента ({num} строка).")
                End If

                ' Идентификационный номер налогоплательщика – нерезидента (ИНН нерезидента) [D102]
                Dim d102 As String = gv("D102", idx).Value.ToString

                ' Признак аффилированного лица [PRIZ_AFFILIATED]
                Dim PRIZ_AFFILIATED As String = gv("PRIZ_AFFILIATED", idx).Value.ToString
                If PRIZ_AFFILIATED <> "" AndAlso PRIZ_AFFILIATED <> "*" Then
                    Throw New Exception($"Некорректное значение признака аффилированного лица нерезидента ({num} строка).")
                End If

            Catch ex As Exception
                cbR12345.SelectedIndex = 1
                tabs.SelectedTab = tabInPart
                ' The grid must actually be a GridView, because this cast is needed to call
                ' SetCurrentRow on the failing row.
                CType(gv, GridView).SetCurrentRow(idx)
                Message.Warning(ex.Message, Me.Text)
                gv.Focus()
                Return False

            End Try

        Next

        Return True

    End Function

    ''' <summary>
    ''' Checks the contract block: the number, signing date D105, currency D107, amount D108 and
    ''' completion date D109. D109 may not be earlier than D105.
    ''' </summary>
    Private Function CheckDOGOVOR() As Boolean

        Dim cntrl As Control = Nothing

        Try
            Dim str As String
            Dim dt_D105 As DateTime
            Dim dt_D109 As DateTime

            ' Номер контракта [D104]
            str = tbD104.Text.Trim
            ' Only emptiness and the 100-character limit are enforced; the placeholder mentioned
            ' in the message is not compared.
            If str = "" Then
                cntrl = tbD104
                Throw New Exception($"Отсутствует номер контракта.{vbCrLf}{vbCrLf}При отсутствии номера контракта указывается символ «БН».")
            ElseIf str.Length > 100 Then
                cntrl = tbD104
                Throw New Exception("Номер контракта превышает допустимую длину (100 символов).")
            End If

            ' Дата подписания контракта [D105]
            If Not I138_XML.IsDateExists(tbD105) Then
                cntrl = tbD105
                Throw New Exception("Отсутствует дата подписания контракта.")
            End If
            If Not I138_XML.IsCorrectXmlSmallDatetime(tbD105.Text, dt_D105) Then
                cntrl = tbD105
                Throw New Exception("Некорректное значение даты подписания контракта. Необходимый формат даты дд/мм/гггг.")
            End If

            ' Код вида контракта [D106]
            ' Не проверяется

            ' Код валюты контракта [D107]
            str = cbD107.Text.Trim
            ' A currency code needs exactly three Latin letters or digits after trimming, so ABC
            ' and 123 pass but AB and A-C fail.
            If str = "" Then
                cntrl = cbD107
                Throw New Exception("Отсутствует код валюты контракта.")
            ElseIf Not Regex.IsMatch(str, "^[0-9a-zA-Z]{3}$") Then
                cntrl = cbD107
                Throw New Exception("Некорректное значение кода валюты контракта.")
            End If

            ' Общая сумма обязательства, предусмотренная контрактом [D108]
            str = tbD108.Text.Trim
            ' The amount is up to 20 integer digits with an optional point followed by 1 or 2
            ' decimals, or the literal БС. For example, 1500.5 passes, while 1500,50 and 1500.505
            ' fail.
            If str = "" Then
                cntrl = tbD108
                Throw New Exception("Отсутствует общая сумма обязательства, предусмотренная контрактом. При невозможности определения суммы контракта указывается символ «БС».")
            ElseIf Not Regex.IsMatch(str, "^(([0-9]{1,20}\.[0-9]{1,2})|([0-9]{1,20})|(БС))$") Then
                cntrl = tbD108
                Throw New Exception($"Некорректное значение общей суммы обязательств, предусмотренной контрактом.{vbCrLf}{vbCrLf}Символом разделителем целой (до 20 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.{vbCrLf}{vbCrLf}При невозможности определения суммы контракта указывается символ «БС».")
            End If

            ' Дата завершения исполнения обязательств по контракту [D109]
            If Not I138_XML.IsDateExists(tbD109) Then
                cntrl = tbD109
                Throw New Exception("Отсутствует дата завершения исполнения обязательств по контракту.")
            End If
            ' D109 is parsed with IsCorrectXmlDate, whereas D105 uses IsCorrectXmlSmallDatetime.
            ' Both dates are parsed before they are compared, and equal dates are accepted.
            If Not I138_XML.IsCorrectXmlDate(tbD109.Text, dt_D109) Then
                cntrl = tbD109
                Throw New Exception("Некорректное значение даты завершения исполнения обязательств по контракту. Необходимый формат даты дд/мм/гггг.")
            End If
            ' Дата больше даты подписания контракта D105
            If dt_D109 < dt_D105 Then
                cntrl = tbD109
                Throw New Exception("Дата завершения исполнения обязательств по контракту должна быть позже (или равна) даты подписания контракта.")
            End If

        Catch ex As Exception
            ' Shows section index 1 and the contract tab before warning, so the failing field is
            ' visible when it is selected.
            cbR12345.SelectedIndex = 1
            tabs.SelectedTab = tabDogovor
            Message.Warning(ex.Message, Me.Text)
            SelectTextInControl(cntrl)
            Return False

        End Try

        Return True

    End Function

#End Region

End Class
