' Accepts a preloaded electronic bank-control document for servicing when a contract or credit
' agreement moves to this bank. The constructor reads the document header through
' XML_VBK_MOVE_SELECT and fills the number fields, the bank-client list and the two resident
' matches. Load then picks a default basis from the closing reason, and each basis radio button
' rebuilds the panels through ChangeMoveInformation. On Accept, Check validates the input and the
' import procedure chosen by IsContract runs. Its return value and inner codes become either a
' success message with warnings or a single error dialog. PS_MOVE, IsContract and the two
' RESIDENT_ID fields are the state the constructor leaves for the later handlers.
Imports BCCAS
Imports System.Data.SqlClient
Public Class FrmXmlDoc_Move

    Private XML_VBK_ID As Integer
    ''' <summary>
    ''' Read from IS_CONTRACT in the constructor. It chooses the kind list, the words put into the
    ''' placeholders in Load, the import procedure, and which warning output parameters are declared
    ''' and read.
    ''' </summary>
    Private IsContract As Boolean
    Public IsCorrect As Boolean = False


    ' Сохраняем значения переменных из таблицы PS, чтобы установить соответствующие значения по умолчанию в форме оформления передачи прав по контракту (рефакторинг)
    Private PS_MOVE As PsMoveInformation

    ''' <summary>
    ''' Header values taken from the document row by the constructor. Load reads only O_CLOSE and
    ''' D_CLOSE from it, to decide which basis radio button starts checked.
    ''' </summary>
    Private Structure PsMoveInformation
        Public D_PS As DateTime
        Public N_PS As String
        Public O_CLOSE As String
        Public D_CLOSE As DateTime
        Public DateMove As DateTime
        Public UserID As String
    End Structure

    ''' <summary>
    ''' Set to True only after the import procedure returns 0. Cancel, a failed call or any error
    ''' code leaves it False.
    ''' </summary>
    Public IsAccepted As Boolean = False


    ''' <summary>
    ''' Must run before Load, because Load formats texts and picks the default basis from IsContract
    ''' and PS_MOVE, which are set here. When the select fails, the error is shown and the method
    ''' returns at once, so the form opens with its designer defaults and both resident matches at
    ''' -1. An exception while filling from the row is shown by the Catch at the end, and every
    ''' field after the failing line keeps its earlier value.
    ''' </summary>
    Sub New(ByVal _XML_VBK_ID As Integer)

        InitializeComponent()
        XML_VBK_ID = _XML_VBK_ID

        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.XML_VBK_MOVE_SELECT", CommandType.StoredProcedure)

        cmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
        cmd.Parameters.AddWithValue("@XML_VBK_ID", _XML_VBK_ID)
        Dim eq As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If eq.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка чтения данных ВБК.", eq.Error, Me.Text)
            Return
        End If

        Try
            ' Only the first row is used. An empty result throws on Rows(0) and lands in the Catch
            ' below.
            With eq.DT.Rows(0)
                Me.IsContract = CType(.Item("IS_CONTRACT"), Boolean)

                ' Nullable dates become DateTime.MinValue instead of DBNull, so later comparisons
                ' always get a real date.
                PS_MOVE.D_PS = If(.Item("H_D_PS") Is DBNull.Value, DateTime.MinValue, .Item("H_D_PS"))
                PS_MOVE.N_PS = .Item("H_N_PS").ToString
                PS_MOVE.O_CLOSE = .Item("PS_O_CLOSE").ToString
                ' Unlike the dates around it, PS_D_CLOSE is assigned without a DBNull test, so a
                ' null closing date throws here and the Catch skips every later field.
                PS_MOVE.D_CLOSE = .Item("PS_D_CLOSE")
                PS_MOVE.DateMove = If(.Item("H_D_MOVE") Is DBNull.Value, DateTime.MinValue, .Item("H_D_MOVE"))
                PS_MOVE.UserID = .Item("H_USER_ID").ToString

                ' MaxDate is set before Value because a DateTimePicker throws
                ' ArgumentOutOfRangeException for a Value outside MinDate..MaxDate. A stored date
                ' later than gBaseDate therefore throws on the next lines and goes to the Catch.
                dtD_DOP_SOGL.MaxDate = gBaseDate
                If .Item("PS_D_OFORM_PEREVOD") Is DBNull.Value Then
                    dtD_DOP_SOGL.Value = gBaseDate
                Else
                    dtD_DOP_SOGL.Value = .Item("PS_D_OFORM_PEREVOD")
                End If

                ' The list must be bound before SelectedValue is assigned further down, or there
                ' is nothing to select. IsContract and its negation are passed as the two flags.
                cbPasport_4.DataSource = VK.GetVidKontr(Me.IsContract, Not Me.IsContract)

                Dim dateClose As DateTime = .Item("PS_D_CLOSE")

                ' The same lower bound is copied to the transfer-date picker. Both pickers get
                ' their bounds before gBaseDate is assigned as their Value below.
                dtDate.MinDate = BCCAS.Convert.Date.FromString("01.03.2018", "dd.MM.yyyy")
                dtD_OFORM_PEREVOD.MinDate = dtDate.MinDate

                ' DATE is only displayed. A null value shows a placeholder text instead of being
                ' converted to a date.
                If .Item("DATE") Is DBNull.Value Then
                    txtDate.Text = "[дата не заполняется]"
                Else
                    ' The slashes are quoted in the format, so they appear literally whatever the
                    ' current culture's date separator is.
                    txtDate.Text = CType(.Item("DATE"), DateTime).ToString("dd'/'MM'/'yyyy")
                End If

                'определяем заполнение паспорта 
                txtPasport.Text = .Item("PASPORT").ToString

                dtD_OFORM_PEREVOD.Value = gBaseDate
                dtDate.MaxDate = gBaseDate
                ' Value is assigned after MinDate and MaxDate. Changing dtDate.Value raises
                ' dtDate_ValueChanged, which either rewrites tbPasport_1 or asks MAKE_N_PS for a
                ' number, depending on cbAutoN_PS.
                dtDate.Value = gBaseDate

                ' Splits the stored number on '/', dropping empty parts. Index 3 is the fourth
                ' part, the contract kind code: for a value shaped 'a/b/c/d/e', pasport(3) is 'd'.
                ' With fewer than four non-empty parts, the index at Integer.Parse throws into the
                ' Catch.
                Dim pasport() As String = .Item("PASPORT").ToString.Split(New Char() {"/"c}, StringSplitOptions.RemoveEmptyEntries)

                ' The bank's registration number is split around its fifth character: for 'abcd/e'
                ' the second part gets 'abcd' and the third gets 'e'. A registration number
                ' shorter than five characters throws here.
                txtPasport_2.Text = gBankRegNumber.Substring(0, 4)
                txtPasport_3.Text = gBankRegNumber.Substring(5)

                ' Setting SelectedValue raises cbPasport_4_SelectedIndexChanged, which regenerates
                ' the number only when cbAutoN_PS is checked.
                cbPasport_4.SelectedValue = Integer.Parse(pasport(3))
                ' Tag remembers the kind loaded from the document, so Check can ask for
                ' confirmation if the user changes it.
                cbPasport_4.Tag = cbPasport_4.SelectedValue


                ' P_TYPE is a one-based code and the combo index is zero-based. P_TYPE 2 selects
                ' index 1, and bLoad_Click turns it back into '2' with SelectedIndex + 1. A null
                ' leaves nothing selected, which CheckHeaderPS then rejects.
                If IsDBNull(.Item("P_TYPE")) Then
                    cbPasport_5.SelectedIndex = -1
                Else
                    cbPasport_5.SelectedIndex = CInt(.Item("P_TYPE")) - 1
                End If

                dtKBDate1.Value = gBaseDate

                ' FillResidents must run first, because GetResident reads the table it binds to
                ' cmbSynchResident. RESIDENT_ID_1 is the match for the resident named in the
                ' document.
                FillResidents()
                RESIDENT_ID_1 = GetResident(.Item("RESIDENT"), .Item("INN").ToString, .Item("KPP").ToString, .Item("REG_NUM").ToString)

                ' RESIDENT_ID_P is looked up only when the document has a P_RESIDENT. Otherwise it
                ' stays -1, and choosing basis 10.2 turns matching off.
                If (.Item("P_RESIDENT").ToString.Length > 0) Then
                    RESIDENT_ID_P = GetResident(.Item("P_RESIDENT").ToString, .Item("P_INN").ToString, .Item("P_KPP").ToString, .Item("P_REG_NUM").ToString)
                End If

            End With
        Catch ex As Exception
            ' ToString passes the full exception text, stack trace included, to the message box.
            MsgError(ex.ToString, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Finds the bank client that matches a resident in the table bound to cmbSynchResident and
    ''' returns its RESIDENT_ID, or -1. The tests run in a fixed order and the first hit wins: exact
    ''' NAMER, then INN among rows with a non-blank INN (preferring a row whose KPP also matches
    ''' when a KPP is given), then OGRN when one is given. Example: if two rows share the INN and
    ''' only the second has the same KPP, the second row's id is returned; with an empty KPP, the
    ''' first row's id is returned.
    ''' </summary>
    Private Function GetResident(residentNAMER As String, residentINN As String, residentKPP As String, residentOGRN As String) As Integer

        With cmbSynchResident
            ' Reads whatever table is bound to the combo. If no table is bound, the query below
            ' throws into the caller's Catch.
            Dim odt As DataTable = .DataSource
            ' The queries are deferred, so Count and row(0) each run the filter again over the
            ' rows.
            Dim row = From r As DataRow In odt.Rows Where r.Item("NAMER") = residentNAMER
            If row.Count > 0 Then Return row(0).Item("RESIDENT_ID")

            ' Only rows with a non-blank INN take part, so an empty residentINN can never match at
            ' this step.
            row = From r As DataRow In odt.Rows Where Not String.IsNullOrWhiteSpace(r.Item("INN").ToString())

            Dim eqInn = (From r As DataRow In row Where r.Item("INN").ToString().Equals(residentINN))
            If eqInn.Count > 0 Then
                ' An empty residentKPP makes this set empty, and the first INN match is returned
                ' instead.
                Dim eqIdentifier = From r As DataRow In eqInn Where Not String.IsNullOrEmpty(residentKPP) AndAlso
                                                                    r("KPP").ToString().Equals(residentKPP)
                If eqIdentifier.Count > 0 Then Return eqIdentifier(0).Item("RESIDENT_ID")
                Return eqInn(0).Item("RESIDENT_ID")
            End If

            ' Reached only when neither name nor INN matched. An empty OGRN matches nothing, which
            ' leads to -1.
            row = From r As DataRow In odt.Rows Where Not String.IsNullOrEmpty(residentOGRN) AndAlso
                                             r("OGRN").ToString().Equals(residentOGRN)

            If row.Count > 0 Then Return row(0).Item("RESIDENT_ID")
            ' -1 is the "no match" value that ChangeMoveInformation tests before preselecting a
            ' client.
            Return -1
        End With

    End Function

    ''' <summary>
    ''' Binds the bank's client list to cmbSynchResident and records the RESIDENT_ID of every row in
    ''' ELSANOR.REFRESH.aCmbRESIDENT_ID. If loading fails or the list is empty, matching is disabled.
    ''' </summary>
    Private Sub FillResidents()

        ' Matching starts off. If this changes the box's state, cbSynchResident_CheckedChanged
        ' also disables gbSynchResident.
        cbSynchResident.Checked = False

        Dim cmd As New SqlCommand("RESIDENTS_SELECT", gConString) With {
            .CommandType = CommandType.StoredProcedure,
            .CommandTimeout = gCommandTimeout
        }

        cmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
        cmd.Parameters.AddWithValue("@NSET", gUserNSet)
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(cmd)
        Try
            ' The table is bound even when it turns out empty. The Finally closes the command's
            ' connection after both success and failure.
            da.Fill(dt)
            cmbSynchResident.DataSource = dt

            ' An empty list becomes an exception with an empty message, so it takes the failure
            ' path. The blank message skips the error dialog, and the option is only disabled.
            If dt.Rows.Count = 0 Then Throw New Exception("")
        Catch ex As Exception
            If Not String.IsNullOrWhiteSpace(ex.Message) Then
                Message.Error("Ошибка чтения информации из таблицы RESIDENTS. Невозможно сформировать список Клиентов Банка для сопоставления. Данная опция будет отключена.", ex, Me.Text)
            End If
            cbSynchResident.Enabled = False
            ' Returning here leaves aCmbRESIDENT_ID as it was before this call.
            Return
        Finally
            cmd.Connection.Close()
        End Try

        ' ReDim takes an upper bound, so the array gets Rows.Count + 1 slots. The loop fills
        ' indexes 0 to Rows.Count - 1 in the same order as the rows bound to the combo, and the
        ' extra slot keeps its default.
        ReDim ELSANOR.REFRESH.aCmbRESIDENT_ID(dt.Rows.Count)
        Dim icr As Integer = dt.Rows.Count - 1
        For i = 0 To icr
            ELSANOR.REFRESH.aCmbRESIDENT_ID(i) = CType(dt.Rows(i).Item("RESIDENT_ID"), Integer)
        Next

    End Sub

    ''' <summary>
    ''' Runs after the constructor, so IsContract and PS_MOVE are already filled when the texts and
    ''' default basis are chosen.
    ''' </summary>
    Private Sub FrmXML_ED_move_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The designer texts hold a {0} placeholder, which receives the contract word or the
        ' credit-agreement word.
        gbO_ACCEPT.Text = String.Format(gbO_ACCEPT.Text, If(Me.IsContract, "контракт", "договор"))
        txtUK.Text = String.Format(txtUK.Text, If(Me.IsContract, "контракта", "кредитного договора"))
        gbKB.Text = String.Format(gbKB.Text, If(Me.IsContract, "контракта", "договора"))

        ' A null O_CLOSE becomes an empty string. Every IndexOf below then returns -1, and the
        ' last Else checks 12.6.
        Dim oClose As String = If(PS_MOVE.O_CLOSE, String.Empty)
        Dim d_close As Date = PS_MOVE.D_CLOSE
        ' Basis 10.2 stays available only when the closing reason contains 6.1.3 or 7.1.3. The
        ' tests are substring matches anywhere in O_CLOSE.
        If (((oClose.IndexOf("6.1.3") = -1) And
            (oClose.IndexOf("7.1.3") = -1))) Then rb10_2.Enabled = False

        ' The first matching branch wins. O_CLOSE containing 7.1.3 checks 10.2. One containing
        ' "13." checks 11.5 when D_CLOSE is before gDateTimeChangeCurControl_181I, and 13.3 when
        ' it is on or after that date. Anything unmatched falls back to 12.6. Checking a button
        ' raises its CheckedChanged handler, which builds the panels.
        If ((oClose.IndexOf("6.1.1") >= 0) Or (oClose.IndexOf("7.1.1") >= 0)) Then
            rb12_6.Checked = True
        ElseIf ((oClose.IndexOf("6.1.3") >= 0) Or (oClose.IndexOf("7.1.3") >= 0)) Then
            rb10_2.Checked = True
        ElseIf ((oClose.IndexOf("11.1") >= 0) Or (d_close < gDateTimeChangeCurControl_181I And oClose.IndexOf("13.") >= 0)) Then
            rb11_5.Checked = True
        ElseIf ((d_close >= gDateTimeChangeCurControl_181I) And (oClose.IndexOf("13.") >= 0)) Then
            rb13_3.Checked = True
        Else
            rb12_6.Checked = True
        End If

        ' Index 1 is sent later as @TYPE_DOC_PRED 2 through SelectedIndex + 1.
        cbKBPr1.SelectedIndex = 1
        ' If the box was unchecked, checking it here asks MAKE_N_PS for a number straight away
        ' through cbAutoN_PS_CheckedChanged.
        cbAutoN_PS.Checked = True

    End Sub

    ''' <summary>
    ''' Shared by the four basis radio buttons. The basis is identified only by rb.Text, so each
    ''' button's text must stay exactly one of the four codes below, or the Case Else throws.
    ''' CheckedChanged fires on both check and uncheck, so this also runs for the button being
    ''' cleared, and the form ends up in the state set by the last call.
    ''' </summary>
    Private Sub ChangeMoveInformation(ByVal rb As RadioButton)

        ' All four buttons are reset to regular before the one passed in is made bold, so only one
        ' appears highlighted.
        rb10_2.Font = New Font(rb.Font, FontStyle.Regular)
        rb11_5.Font = New Font(rb.Font, FontStyle.Regular)
        rb12_6.Font = New Font(rb.Font, FontStyle.Regular)
        rb13_3.Font = New Font(rb.Font, FontStyle.Regular)
        rb.Font = New Font(rb.Font, FontStyle.Bold)

        Select Case rb.Text
            Case "10.2"
                txtMoveDESC.Text = "Передача резидентом своих прав по контракту (кредитному договору) путем уступки требования другому лицу - резиденту"
            Case "11.5"
                txtMoveDESC.Text = "Отзыв лицензии на осуществление банковских операций у банка УК"
            Case "12.6"
                txtMoveDESC.Text = "Перевод контракта (кредитного договора) на обслуживание в новый банк УК, в случае снятия с учета контракта (кредитного договора) по основаниям, указанным в подпункте 6.1.1"
            Case "13.3"
                txtMoveDESC.Text = "Перевод контракта (кредитного договора) из реорганизуемого (закрываемого) банка УК на учет во вновь созданный в результате реорганизации банк УК (в присоединяющий уполномоченный банк, в иное подразделение уполномоченного банка)"
            Case Else
                Throw New NotImplementedException("Недопустимое основание для принятия контракта (договора) на обслуживание")
        End Select

        ' Layout is suspended while the two panels swap visibility, so the table is laid out once
        ' after both changes.
        tableMain.SuspendLayout()
        ' Basis 10.2 shows the panel for the new unique number, caps the supporting-document date
        ' at the registration date, and preselects the client matched to P_RESIDENT. Every other
        ' basis shows the other panel, caps it at the transfer date, and preselects the match for
        ' the document's resident.
        If rb.Text = "10.2" Then ' передача индосамента (передача резидентом контракта ДРУГОМУ ЛИЦУ РЕЗИДЕНТУ)
            panelPasport7_1_1_15_1.Visible = False
            panelPasport12_2.Visible = True

            dtKBDate1.MaxDate = dtDate.Value
            ' -1 means GetResident found no match, so matching is switched off instead of being
            ' left on an unrelated client. Setting SelectedValue raises
            ' cbResidents_SelectedIndexChanged, which shows that client's identifiers.
            If RESIDENT_ID_P <> -1 Then
                If Not cbSynchResident.Checked Then
                    cbSynchResident.Checked = True
                End If
                cmbSynchResident.SelectedValue = RESIDENT_ID_P
            Else
                cbSynchResident.Checked = False
            End If

        Else
            panelPasport12_2.Visible = False
            panelPasport7_1_1_15_1.Visible = True
            dtKBDate1.MaxDate = dtD_OFORM_PEREVOD.Value

            If RESIDENT_ID_1 <> -1 Then
                If Not cbSynchResident.Checked Then
                    cbSynchResident.Checked = True
                End If
                cmbSynchResident.SelectedValue = RESIDENT_ID_1
            Else
                cbSynchResident.Checked = False
            End If
        End If
        tableMain.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Each basis button has its own handler. All of them forward to ChangeMoveInformation with the
    ''' button that raised the event.
    ''' </summary>
    Private Sub rb11_1_CheckedChanged(sender As Object, e As EventArgs) Handles rb11_5.CheckedChanged

        ChangeMoveInformation(DirectCast(sender, RadioButton))

    End Sub

    Private Sub rb10_2_CheckedChanged(sender As Object, e As EventArgs) Handles rb10_2.CheckedChanged

        ChangeMoveInformation(DirectCast(sender, RadioButton))

    End Sub

    Private Sub rb12_1_CheckedChanged(sender As Object, e As EventArgs) Handles rb12_6.CheckedChanged

        ChangeMoveInformation(DirectCast(sender, RadioButton))

    End Sub

    Private Sub rb13_3_CheckedChanged(sender As Object, e As EventArgs) Handles rb13_3.CheckedChanged

        ChangeMoveInformation(DirectCast(sender, RadioButton))

    End Sub

    ''' <summary>
    ''' Asks MAKE_N_PS for the next number for the selected kind and the registration date, and puts
    ''' the first column of the first row into tbPasport_1. Returns True on success. An empty result
    ''' or any database error shows one message and returns False, leaving the text unchanged.
    ''' Called on every change of kind or date while auto-numbering is on.
    ''' </summary>
    Private Function MakeN_PS() As Boolean
        Dim cmdN_PS As New SqlCommand("MAKE_N_PS", gConString) With
            {
                .CommandTimeout = gCommandTimeout,
                .CommandType = CommandType.StoredProcedure
            }
        cmdN_PS.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
        cmdN_PS.Parameters.AddWithValue("@TYPE", cbPasport_4.SelectedValue)
        cmdN_PS.Parameters.AddWithValue("@BASE_DATE", dtDate.Value)
        Dim daN_PS As New SqlDataAdapter(cmdN_PS)
        Dim dtN_PS As New DataTable

        Try
            daN_PS.Fill(dtN_PS)
            ' An empty result is turned into an exception so that it shares the single error
            ' message.
            If dtN_PS.Rows.Count = 0 Then Throw New Exception
            tbPasport_1.Text = dtN_PS.Rows(0)(0)
            Return True
        Catch ex As Exception
            MsgError("Ошибка при формировании уникального номера контракта (договора).", Me.Text)
        Finally
            ' The adapter manages the connection during Fill. The Finally closes it whichever way
            ' the Try ended.
            cmdN_PS.Connection.Close()
        End Try

        Return False
    End Function
    ''' <summary>
    ''' The text box is editable only in manual mode. If the box is checked and generation fails, it
    ''' is unchecked here. That runs this handler again with Checked False, which re-enables
    ''' tbPasport_1 for manual entry.
    ''' </summary>
    Private Sub cbAutoN_PS_CheckedChanged(sender As Object, e As EventArgs) Handles cbAutoN_PS.CheckedChanged

        With CType(sender, CheckBox)
            tbPasport_1.Enabled = Not .Checked
            If .Checked AndAlso Not MakeN_PS() Then
                .Checked = False
            End If
        End With

    End Sub

    ''' <summary>
    ''' Keeps the first four characters of the number in step with the registration date. In manual
    ''' mode they are replaced by yyMM of the new date and the rest is kept: text 'XXXX0005' becomes
    ''' that yyMM followed by '0005'. Text of four characters or fewer is replaced by yyMM alone.
    ''' With auto-numbering, a fresh number is fetched instead.
    ''' </summary>
    Private Sub dtDate_ValueChanged(sender As Object, e As EventArgs) Handles dtDate.ValueChanged

        With CType(sender, DateTimePicker)

            If cbAutoN_PS.Checked Then
                MakeN_PS()
            Else
                If tbPasport_1.Text.Length > 4 Then
                    tbPasport_1.Text = .Value.ToString("yyMM") + tbPasport_1.Text.Remove(0, 4)
                Else
                    tbPasport_1.Text = .Value.ToString("yyMM")
                End If
            End If

            ' The supporting-document date may not be later than the registration date. This line
            ' runs for every basis, as does the similar line in dtD_OFORM_PEREVOD_ValueChanged, so
            ' the cap follows whichever picker changed last.
            dtKBDate1.MaxDate = .Value

        End With

    End Sub

    ''' <summary>
    ''' Validates the header of the new unique number for basis 10.2. A manually typed number is
    ''' checked character by character against dtDate, and the first failure is shown as a warning
    ''' with the offending text selected. The resident code in cbPasport_5 is required in both
    ''' modes.
    ''' </summary>
    Private Function CheckHeaderPS() As Boolean

        If Not cbAutoN_PS.Checked Then
            Try
                Dim strNPS As String = tbPasport_1.Text
                If strNPS.Length < 2 Then Throw New Exception("Некорректное значение года в уникальном номере контракта (договора).")
                ' Characters 1-2 must equal the last two digits of dtDate's year, so for a year
                ' ending in 21 the number must start with '21'. Non-digits make Integer.Parse
                ' throw, and its system message is shown through the same Catch.
                If Integer.Parse(strNPS.Substring(0, 2)) <> dtDate.Value.Year Mod 100 Then
                    Throw New Exception("Год в уникальном номере контракта (договора) должен соответствовать дате постановки контракта (договора) на учет.")
                End If
                Dim month As Integer
                ' Characters 3-4 must be a month from 1 to 12 that equals dtDate's month, so in
                ' month 7 of that year the number starts with '2107'.
                If strNPS.Length < 4 OrElse Not Integer.TryParse(strNPS.Substring(2, 2), month) OrElse month < 1 OrElse month > 12 Then
                    Throw New Exception("Некорректное значение месяца в уникальном номере контракта (договора).")
                End If
                If month <> dtDate.Value.Month Then
                    Throw New Exception("Месяц в уникальном номере контракта (договора) должен соответствовать дате постановки контракта (договора) на учет.")
                End If
                ' Characters 5 and 6 are only required to exist.
                If strNPS.Length < 6 Then Throw New Exception("Некорректное значение уникального номера контракта / договора (разряды 5 и 6).")
                ' The seventh character may be a digit or a Latin capital letter. Cyrillic
                ' capitals are also allowed when the bank registration number starts with 1000.
                Dim pattern As String = IIf(gBankRegNumber.StartsWith("1000"), "[0-9A-ZА-Я]", "[0-9A-Z]")
                If strNPS.Length < 7 OrElse Not System.Text.RegularExpressions.Regex.IsMatch(strNPS(6), pattern) Then
                    Throw New Exception("Некорректное значение уникального номера контракта / договора (разряд 7).")
                End If
                If strNPS.Length < 8 Then Throw New Exception("Некорректное значение порядкового номера в уникальном номере контракта / договора (разряд 8).")
                ' Characters 5 to 8 together may not be '0000'.
                If strNPS.Substring(4, 4) = "0000" Then Throw New Exception("Некорректное значение порядкового номера в уникальном номере контракта (договора).")
            Catch e As Exception
                BCCAS.Message.Warning(e.Message, Me.Text)
                SelectTextInControl(tbPasport_1)
                Return False
            End Try
        End If

        ' Checked in both modes, because bLoad_Click builds the fifth part of the number from this
        ' index.
        If cbPasport_5.SelectedItem Is Nothing Then
            BCCAS.Message.Warning("Необходимо указать признак резидента в пятой части уникального номера контракта (договора).",
                                  "На основании реквизитов Клиента Банка, которому передаются права по контракту (кредитному договору), не удалось определить признак резидента в соответствии с Инструкцией Банка России № 181-И.", Me.Text)
            SelectTextInControl(cbPasport_5)
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' Runs before any database write in bLoad_Click, and returning False leaves the form open for
    ''' correction. The number, kind and resident checks apply only to basis 10.2. The
    ''' additional-agreement number is required for every basis once that panel is visible.
    ''' </summary>
    Private Function Check() As Boolean
        If rb10_2.Checked Then
            If Not CheckHeaderPS() Then Return False

            Dim selectedKodVidKontract As String = CType(cbPasport_4.SelectedItem, DataRowView)("KOD")
            ' Tag holds the kind loaded from the document. After the user confirms a change, Tag
            ' is cleared so the question is not asked again on a later attempt. Answering No keeps
            ' the Tag and cancels the accept.
            If cbPasport_4.Tag IsNot Nothing AndAlso cbPasport_4.Tag <> selectedKodVidKontract Then
                If Message.Question(String.Format("Код вида контракта (кредитного договора) в четвертой части уникального номера контракта (договора) был изменен с {0} на {1}.", cbPasport_4.Tag.ToString, selectedKodVidKontract),
                                    "Вы действительно хотите изменить код?", Me.Text, False) = DialogResult.No Then Return False
                cbPasport_4.Tag = Nothing
            End If

            ' With matching on, a client must be chosen. The client's type, read by id through
            ' VK.Read_PR_Residents_by_ID, is compared with the selected resident code. An empty
            ' type skips the comparison, and a mismatch only asks for confirmation before
            ' continuing.
            If cbSynchResident.Checked And cmbSynchResident.SelectedIndex = -1 Then
                Message.Warning("Укажите Клиента Банка, с которым надо сопоставить резидента, которому уступаются требования, или отключите сопоставление с Клиентом Банка.", MyBase.Text)
                Return False
            ElseIf cbSynchResident.Checked Then
                Dim selectedType As String = VK.Read_PR_Residents_by_ID(Integer.Parse(CStr(CType(cmbSynchResident.SelectedItem, DataRowView)("RESIDENT_ID"))))
                If Not selectedType = "" AndAlso selectedType <> cbPasport_5.SelectedItem Then
                    If Message.Question("Признак резидента в пятой части уникального номера контракта (договора) не соответствует типу Клиента Банка, которому передаются права по контракту (кредитному договору).",
                                        "Продолжить?", Me.Text, False) = DialogResult.No Then
                        cbPasport_5.Focus()
                        Return False
                    End If
                End If
            End If
        End If

        ' This panel becomes visible only after the import reports a contract with the same number
        ' and date; see inner code 30 under return code 30 in bLoad_Click.
        If panelDOP_SOGL.Visible AndAlso String.IsNullOrWhiteSpace(tbN_DOP_SOGL.Text) Then
            BCCAS.Message.Warning("Укажите номер дополнительного соглашения контракта (кредитного договора).", Me.Text)
            SelectTextInControl(tbN_DOP_SOGL)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Bank clients matched by GetResident to the document's resident (_1) and to P_RESIDENT (_P).
    ''' -1 means no match. ChangeMoveInformation preselects one of them depending on the basis.
    ''' </summary>
    Private RESIDENT_ID_1 As Integer = -1
    Private RESIDENT_ID_P As Integer = -1

    ''' <summary>
    ''' Imports the document as a moved contract or credit agreement. After Check passes, it builds
    ''' the procedure call from the chosen basis and runs it. The return value and inner codes
    ''' become one message: 0 accepts and closes the form, and every other handled code throws into
    ''' the Catch at the end, so the user sees a single error dialog.
    ''' </summary>
    Private Sub bLoad_Click(sender As Object, e As EventArgs) Handles bAccept.Click

        If Not Check() Then Return

        Dim PS_ACCEPT As DateTime = DateTime.Now

        ' IsContract selects the contract or the credit import procedure. The two differ in the
        ' warning outputs declared below.
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand(If(IsContract, "XML_VBK_CONTRACT_IMPORT", "XML_VBK_CREDIT_IMPORT"), CommandType.StoredProcedure)

        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@XML_VBK_ID", Me.XML_VBK_ID)

        ' For 10.2, both the transfer date and the registration date come from dtDate. The new
        ' number is sent joined with '/' in five parts: the typed or generated part, the two parts
        ' of the bank registration number, the kind code, and the one-based resident code, so
        ' index 0 in cbPasport_5 is sent as '1'.
        If (rb10_2.Checked) Then
            cmd.Parameters.AddWithValue("@181I_NPUNKT", "10.2")
            cmd.Parameters.AddWithValue("@D_OFORM_PEREVOD", dtDate.Value.Date)
            cmd.Parameters.AddWithValue("@D_PS", dtDate.Value.Date)
            cmd.Parameters.AddWithValue("@N_PS", String.Join("/", New String() {
                                                             tbPasport_1.Text,
                                                             txtPasport_2.Text,
                                                             txtPasport_3.Text,
                                                             CType(cbPasport_4.SelectedItem, DataRowView)("KOD"),
                                                             CStr(cbPasport_5.SelectedIndex + 1)
                                                             }))

            ' @RESIDENT_ID is added only while matching is on, so with matching off the parameter
            ' is absent from the call.
            If cbSynchResident.Checked Then
                cmd.Parameters.AddWithValue("@RESIDENT_ID", CType(cmbSynchResident.SelectedItem, DataRowView)("RESIDENT_ID"))
            End If
        Else
            ' Other bases send the date from dtD_OFORM_PEREVOD and map the checked button to its
            ' code. When neither 11.5 nor 12.6 is checked, the code is 13.3 without rb13_3 being
            ' tested.
            cmd.Parameters.AddWithValue("@D_OFORM_PEREVOD", dtD_OFORM_PEREVOD.Value.Date)
            cmd.Parameters.AddWithValue("@181I_NPUNKT", If(rb11_5.Checked, "11.5", If(rb12_6.Checked, "12.6", "13.3")))
            If cbSynchResident.Checked Then
                cmd.Parameters.AddWithValue("@RESIDENT_ID", CType(cmbSynchResident.SelectedItem, DataRowView)("RESIDENT_ID"))
            End If
        End If
        ' The additional agreement is sent only after an earlier attempt made the panel visible
        ' through inner code 30.
        If panelDOP_SOGL.Visible Then
            cmd.Parameters.AddWithValue("@N_DOPSOGL", tbN_DOP_SOGL.Text.Trim())
            cmd.Parameters.AddWithValue("@D_DOPSOGL", dtD_DOP_SOGL.Value.Date)
        End If

        ' Combo indexes become one-based codes, so the default index 1 set in Load is sent as 2.
        cmd.Parameters.AddWithValue("@TYPE_DOC_PRED", cbKBPr1.SelectedIndex + 1)
        cmd.Parameters.AddWithValue("@DATE_DOC_PRED", dtKBDate1.Value.Date)
        cmd.Parameters.AddWithValue("@UID", Current.User.UID)
        ' Output parameters filled by the procedure: the new client id and record id used on
        ' success, the inner error code and row used in the messages below, and a text appended
        ' for return codes 10, 40, 91 and 92.
        cmd.Parameters.Add("@RESIDENT_ID_NEW", SqlDbType.Int).Direction = ParameterDirection.Output
        cmd.Parameters.Add("@PS_ID_NEW", SqlDbType.Int).Direction = ParameterDirection.Output
        cmd.Parameters.Add("@INNER_CODE_ERROR", SqlDbType.Int).Direction = ParameterDirection.Output
        cmd.Parameters.Add("@INNER_ROW_ERROR", SqlDbType.Int).Direction = ParameterDirection.Output
        cmd.Parameters.Add("@ERROR_MSG", SqlDbType.VarChar, 8000).Direction = ParameterDirection.Output

        ' Contracts report a settlement-balance warning and credit agreements a debt warning. Only
        ' credit agreements also get @WARNING_IN_PART, and it is read only when IsContract is
        ' False.
        If IsContract Then
            cmd.Parameters.Add("@WARNING_SALDO", SqlDbType.Bit).Direction = ParameterDirection.Output
        Else
            cmd.Parameters.Add("@WARNING_ZADOL", SqlDbType.Bit).Direction = ParameterDirection.Output
        End If

        If Not IsContract Then
            cmd.Parameters.Add("@WARNING_IN_PART", SqlDbType.Int).Direction = ParameterDirection.Output
        End If

        ' The wait cursor covers only the database call and is reset before any message box
        ' appears.
        Cursor.Current = Cursors.WaitCursor
        Dim status As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        Cursor.Current = Cursors.Default
        ' A failed execution ends here with its own error. ReturnValue is examined only after a
        ' successful execution.
        If status.Status <> BCCAS.Security.ExecuteCommandStatus.Success Then
            Message.Error("Не удалось принять контракт (договор) на обслуживание.", status.Error, Me.Text)
            Return
        End If

        ' Read before the Select because most error branches put the code and the row into their
        ' text.
        Dim ice As Integer = CType(cmd.Parameters("@INNER_CODE_ERROR").Value, Integer)
        Dim irw As Integer = CType(cmd.Parameters("@INNER_ROW_ERROR").Value, Integer)

        Try
            Select Case status.ReturnValue
                Case 0
                    Message.Information(
                        String.Format("{0} успешно принят на обслуживание.",
                                      If(IsContract, "Контракт", "Кредитный договор")),
                        Me.Text)

                    ' One flag serves both kinds. It is read from the parameter declared for this
                    ' kind above.
                    Dim warningSaldo As Boolean = DirectCast(cmd.Parameters(If(IsContract, "@WARNING_SALDO", "@WARNING_ZADOL")).Value, Boolean)
                    ' For a contract, Nothing becomes 0, so neither affiliated-party warning is
                    ' added.
                    Dim warningInPart As Integer = If(IsContract, Nothing, DirectCast(cmd.Parameters("@WARNING_IN_PART").Value, Integer))

                    Dim warning As New List(Of String)
                    If warningSaldo Then
                        If IsContract Then
                            warning.Add("сальдо расчетов (графа 9 раздел V)")
                        Else
                            warning.Add("итоговая задолженность по основному долгу (графа 7 раздел IV)")
                        End If
                    End If

                    If warningInPart = 1 Then
                        warning.Add("признак аффилированных лиц (графа 4 пункт 2 раздел I) (есть стоящие на учете УК с иными признаками в ВБК)")
                    ElseIf warningInPart = 2 Then
                        warning.Add("признак аффилированных лиц (графа 4 пункт 2 раздел I) (контрагенты закрыты для редактирования в АСВКБ)")
                    End If

                    ' All warnings are shown together in one box after the success message, each
                    ' on its own line and separated by ';'.
                    If warning.Count > 0 Then
                        Message.Warning("Обратите внимание на несоответствие сведений в АСВКБ и xml-документе ВБК:" & vbNewLine & "- " & String.Join(";" & vbNewLine & "- ", warning) & ".", "")
                    End If

                    Me.IsAccepted = True

                    ' Closing a modal dialog ends it without disposing it, so the caller can still
                    ' read IsAccepted. AcceptXML gets the two ids the procedure returned.
                    Me.Close()
                    Dim residentIdNew As Integer = DirectCast(cmd.Parameters("@RESIDENT_ID_NEW").Value, Integer)
                    Dim psIdNew As Integer = DirectCast(cmd.Parameters("@PS_ID_NEW").Value, Integer)
                    MDI.AcceptXML(residentIdNew, psIdNew)

                ' Every failing code from here on throws, and the Catch at the end shows the text
                ' under one common heading.
                Case 1
                    Throw New Exception("Информация ВБК не найдена в системе. Обновите список предварительно загруженных электронных документов ВБК и повторите операцию.")
                Case 10
                    Throw New Exception("Ошибка при добавлении Клиента Банка в систему. " + cmd.Parameters("@ERROR_MSG").Value + ".")
                Case 11
                    Throw New Exception("Клиент Банка, сопоставленный с резидентом в текущей ВБК, не найден в системе. Обновите информацию.")
                Case 20
                    ' Inner code 0 has an empty Case, so nothing is thrown and the method ends
                    ' without a message and with IsAccepted still False. The same holds for every
                    ' nested Select below.
                    Select Case ice
                        Case 0
                        Case 10
                            Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). Ошибка при добавлении записи.", irw))
                        Case 20
                            Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). Ошибка при вычислении идентификатора.", irw))
                        Case 30
                            Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). Нерезидент уже есть в базе данных (дублирование информации).", irw))
                        Case 90
                            Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). Код страны отсутствует в справочнике.", irw))
                        Case 100
                            Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). Ошибка при регистрации события.", irw))
                        Case 110
                            Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). Неверный тип Иностранного Контрагента.", irw))
                        Case 140
                            Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). Код вида документа, удостоверяющего личность физического лица - индивидуального предпринимателя, отсутствует в справочнике (321-П).", irw))
                        Case 150
                            Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}). Код вида документа, подтверждающего право на пребывание (проживание) в РФ, отсутствует в справочнике (321-П).", irw))
                        Case Else
                            Throw New Exception(String.Format("Не удалось добавить нерезидента в систему (строка {0}, код ошибки 0x{1}). Некорректная информация в XML файле.", irw, ice))
                    End Select
                Case 22
                    Select Case ice
                        Case 0
                        Case 10
                            Throw New Exception(String.Format("Не удалось добавить нерезидента к контракту / договору (строка {0}). Ошибка при добавлении записи.", irw))
                        Case 20
                            Throw New Exception(String.Format("Не удалось добавить нерезидента к контракту / договору (строка {0}). Дублирование информации.", irw))
                        Case 30
                            Throw New Exception(String.Format("Не удалось добавить нерезидента к контракту / договору (строка {0}). Ошибка при вычислении идентификатора.", irw))
                        Case 101
                            Throw New Exception(String.Format("Не удалось добавить нерезидента к контракту / договору (строка {0}). Ошибка при обновлении поля DKOR в УК.", irw))
                        Case Else
                            Throw New Exception(String.Format("Не удалось добавить нерезидента к контракту / договору (строка {0}, код ошибки 0x{1}). Некорректная информация в XML файле.", irw, ice))
                    End Select
                Case 30
                    Select Case ice
                        Case 0
                        Case 10
                            Throw New Exception("Не удалось создать Контракт (Договор) в системе. Ошибка при добавлении Контракта (Договора).")
                        Case 23
                            Throw New Exception("Не удалось создать Контракт (Договор) в системе. Ошибка при коррекции Контракта (Договора).")
                        Case 25
                            Throw New Exception("Не удалось создать Контракт (Договор) в системе. Дублирование уникального идентификатора Контракта (Договора) во внешней системе.")
                        Case 30
                            ' This case alone changes the form before throwing: it shows the
                            ' additional-agreement panel and focuses its number. On the next
                            ' Accept, Check then demands a number, and the call sends @N_DOPSOGL
                            ' and @D_DOPSOGL.
                            panelDOP_SOGL.Visible = True
                            SelectTextInControl(tbN_DOP_SOGL)
                            Throw New Exception("В системе уже существует Контракт (Договор) с аналогичными номером и датой. Укажите номер и дату нового дополнительного соглашения.")
                        Case 40
                            Throw New Exception("Не удалось создать Контракт (Договор) в системе. Код валюты Контракта (Договора) отсутствует в справочнике.")
                        Case 50
                            Throw New Exception("Не удалось создать Контракт (Договор) в системе. Вид Контракта (Договора) отсутствует в справочнике.")
                        Case 90
                            Throw New Exception("Не удалось создать Контракт (Договор) в системе. Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера отсутствует в справочнике.")
                        Case 100
                            Throw New Exception("Не удалось создать Контракт (Договор) в системе. Ошибка при регистрации события.")
                        Case 140
                            Throw New Exception("Не удалось создать Контракт (Договор) в системе. Не указан вид Контракта (Договора).")
                        Case 150
                            Throw New Exception("Не удалось создать Контракт (Договор) в системе. Не указан Иностранный контрагент.")
                        Case 160
                            Throw New Exception("Не удалось создать Контракт (Договор) в системе. Не указан номер Контракта (Договора).")
                        Case 170
                            Throw New Exception("Не удалось создать Контракт (Договор) в системе. Не указана дата Контракта (Договора).")
                        Case 180
                            Throw New Exception("Не удалось создать Контракт (Договор) в системе. Не указан код валюты Контракта (Договора).")
                        Case 350
                            Throw New Exception("Не удалось создать Кредитный договор в системе. Код срока погашения отсутствует в справочнике.")
                        Case 400
                            Throw New Exception("Не удалось создать Контракт в системе. Неверный символ в разделе 3 графа 8.")
                        Case 410
                            Throw New Exception("Не удалось создать Контракт в системе. Неверный символ в разделе 3 графа 9.")
                        Case 420
                            Throw New Exception("Не удалось создать Контракт в системе. Неверный символ в разделе 3 графа 10.")
                        Case 430
                            Throw New Exception("Не удалось создать Кредитный договор в системе. Неверный символ в разделе 3 графа 9.")
                        Case 540
                            Throw New Exception("Не удалось создать Контракт (Договор) договор в системе. Дата Контракта (Договора) больше текущей даты.")
                        Case 550
                            Throw New Exception("Не удалось создать Контракт (Договор) договор в системе. Дата завершения исполнения обязательств меньше даты подписания Контракта (Договора).")
                        Case 610
                            Throw New Exception("Не удалось создать Контракт (Договор) договор в системе. Контракт (Договор) или дополнительные соглашения к Контракту (Договору) закрыты для редактирования.")
                        Case 620
                            Throw New Exception("Не удалось создать Контракт (Договор) договор в системе. Паспорт сделки, ссылающийся на данный Контракт (Договор), закрыт для редактирования.")
                        Case Else
                            Throw New Exception(String.Format("Не удалось создать Контракт (Договор) договор в системе (код ошибки 0x{0}). Некорректная информация в XML файле.", ice))
                    End Select
                Case 40
                    ' Like codes 10, 91 and 92, this appends the text the procedure put into
                    ' @ERROR_MSG.
                    Throw New Exception("Ошибка при добавлении Учтенного контракта (договора) в систему. " + cmd.Parameters("@ERROR_MSG").Value + ".")
                Case 50
                    Select Case (ice)
                        Case 0
                        Case 10
                            Throw New Exception(String.Format("Не удалось добавить сведения об оформлении, o переводе и закрытии ПС (строка {0}). Ошибка при добавлении записи.", irw))
                        Case 20
                            Throw New Exception(String.Format("Не удалось добавить сведения об оформлении, o переводе и закрытии ПС (строка {0}). Ошибка при вычислении идентификатора.", irw))
                        Case 40
                            Throw New Exception(String.Format("Не удалось добавить сведения об оформлении, o переводе и закрытии ПС (строка {0}). Ошибка при вычислении номера п/п.", irw))
                        Case 101
                            Throw New Exception(String.Format("Не удалось добавить сведения об оформлении, o переводе и закрытии ПС (строка {0}). Ошибка при обновлении поля DKOR в ПС.", irw))
                        Case Else
                            Throw New Exception(String.Format("Не удалось добавить сведения об оформлении, o переводе и закрытии ПС (строка {0}, код ошибки 0x{1}). Некорректная информация в XML файле.", irw, ice))
                    End Select
                Case 60
                    Select Case ice
                        Case 0
                        Case 30
                            Throw New Exception(String.Format("Не удалось добавить сведения о переоформлении ПС (строка с № п/п {0}). Дублирование номера переоформления.", irw))
                        Case 50
                            Throw New Exception(String.Format("Не удалось добавить сведения о переоформлении ПС (строка с № п/п {0}). Ошибка при регистрации события.", irw))
                        Case 100
                            Throw New Exception(String.Format("Не удалось добавить сведения о переоформлении ПС (строка с № п/п {0}). Ошибка при добавлении записи.", irw))
                        Case 101
                            Throw New Exception(String.Format("Не удалось добавить сведения о переоформлении ПС (строка с № п/п {0}). Ошибка при обновлении поля DKOR в ПС.", irw))
                        Case 170
                            Throw New Exception(String.Format("Не удалось добавить сведения о переоформлении ПС (строка с № п/п {0}). Для автопролонгации контракта (договора) не указана предыдущая дата завершения исполнения обязательств по контракту (договору).", irw))
                        Case Else
                            Throw New Exception(String.Format("Не удалось добавить сведения о переоформлении ПС (строка с № п/п {0}, код ошибки 0x{1}). Некорректная информация в XML файле.", irw, ice))
                    End Select
                Case 70
                    Select Case ice
                        Case 0
                        Case 10
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Ошибка при добавлении записи.", irw))
                        Case 20
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Ошибка при вычислении идентификатора.", irw))
                        Case 40
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Код валюты платежа отсутствует в справочнике.", irw))
                        Case 45
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Код валюты контракта (договора) отсутствует в справочнике.", irw))
                        Case 50
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Код вида валютной операции отсутствует в справочнике.", irw))
                        Case 61
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Не указан нормативный правовой акт, по которому оформлен платеж.", irw))
                        Case 66
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Платёж идентифицирован по 117-И, но дата платежа больше либо равна дате вступления в силу 138-И.", irw))
                        Case 70
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Код операции не входит в перечень валютных и иных операций резидентов и нерезидентов, определенных в нормативном правовом акте, по которому оформлен платеж.", irw))
                        Case 81
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Cрок возврата аванса указывается только для авансовых платежей по 138-И / 181-И.", irw))
                        Case 83
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Порядковый номер корректировки заполняется только для платежей идентифицированных по Инструкциям 138-И или 181-И.", irw))
                        Case 85
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Не указан ожидаемый срок при указании срока возврата аванса.", irw))
                        Case 86
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Ожидаемый срок превышает срок возврата аванса.", irw))
                        Case 90
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Код страны банка - отправителя (получателя) платежа отсутствует в справочнике.", irw))
                        Case 92
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Недопустимое сочетание признака платежа 0 и проведения расчётов за рубежом.", irw))
                        Case 95
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Код страны банка - нерезидента отсутствует в справочнике.", irw))
                        Case 100
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Ошибка при регистрации события.", irw))
                        Case 140
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Признак представления документов, связанных с проведением операций, указывается только для платежей идентифицированных по Инструкции 181-И.", irw))
                        Case 141
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Некорректное значение Признака представления документов, связанных с проведением операций.", irw))
                        Case 200
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}). Ошибка при обновлении поля DKOR в ПС.", irw))
                        Case Else
                            Throw New Exception(String.Format("Не удалось добавить сведения о платеже (строка с № п/п {0}, код ошибки 0x{1}). Некорректная информация в XML файле.", irw, ice))
                    End Select
                Case 80
                    Select Case ice
                        Case 0
                        Case 10
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Ошибка при добавлении записи.", irw))
                        Case 20
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Ошибка при вычислении идентификатора.", irw))
                        Case 30
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Отсутствует сумма в валюте контракта (договора).", irw))
                        Case 40
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Код валюты документа отсутствует в справочнике.", irw))
                        Case 41
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Код валюты контракта (договора) отсутствует в справочнике.", irw))
                        Case 42
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Код страны грузооправителя (грузополучателя) отсутствует в справочнике.", irw))
                        Case 49
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Паспорт сделки, на который ссылается документ, не найден.", irw))
                        Case 60
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Код вида документа отсутствует в справочнике.", irw))
                        Case 61
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Не определён признак идентификации ПД (по 258-П или по 138-И).", irw))
                        Case 66
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). ПД идентифицирован по 258-П, но дата ПД больше либо равна дате вступления в силу 138-И.", irw))
                        Case 67
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Не указан номер ПД, идентифицированного по 138-И (при отсутствии номера указывается БН).", irw))
                        Case 69
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Не указан ожидаемый срок для ПД с признаком поставки 2.", irw))
                        Case 71
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Указана неверная детализация кода вида документа (для ПД с кодами 01, 02, 04, 14, идентифицированных по 258-П).", irw))
                        Case 72
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Номер ДТ должен состоять из 23 символов.", irw))
                        Case 73
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Некорректное значение признака группы кодов ТН ВЭД.", irw))
                        Case 83
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Порядковый номер корректировки указывается только для ПД по 138-И с признаком корректировки.", irw))
                        Case 100
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Ошибка при регистрации события.", irw))
                        Case 200
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}). Ошибка при обновлении поля DKOR в ПС.", irw))
                        Case Else
                            Throw New Exception(String.Format("Не удалось добавить сведения о подтверждающем документе (строка с № п/п {0}, код ошибки 0x{1}). Некорректная информация в XML файле.", irw, ice))
                    End Select
                Case 90
                    Select Case ice
                        Case 0
                        Case 10
                            Throw New Exception(String.Format("Не удалось добавить сведения о третьем лице в справочник (строка с № п/п {0}). Ошибка при добавлении записи.", irw))
                        Case 30
                            Throw New Exception(String.Format("Не удалось добавить сведения о третьем лице в справочник (строка с № п/п {0}). Дублирование информации (наименование, код страны, ИНН).", irw))
                        Case 80
                            Throw New Exception(String.Format("Не удалось добавить сведения о третьем лице в справочник (строка с № п/п {0}). Некорректный формат ИНН.", irw))
                        Case 90
                            Throw New Exception(String.Format("Не удалось добавить сведения о третьем лице в справочник (строка с № п/п {0}). Код страны отсутствует в справочнике.", irw))
                        Case 100
                            Throw New Exception(String.Format("Не удалось добавить сведения о третьем лице в справочник (строка с № п/п {0}). Ошибка при регистрации события.", irw))
                        Case Else
                            Throw New Exception(String.Format("Не удалось добавить сведения о третьем лице в справочник (строка с № п/п {0}, код ошибки 0x{1}). Некорректная информация в XML файле.", irw, ice))
                    End Select
                Case 91
                    Throw New Exception(String.Format("Не удалось добавить сведения о третьем лице в УК (строка с № п/п {0}). {1}.", irw, cmd.Parameters("@ERROR_MSG").Value))
                Case 92
                    Throw New Exception(String.Format("Не удалось добавить сведения о счёте в банке-нерезиденте из платежа (строка с № п/п {0}). {1}.", irw, cmd.Parameters("@ERROR_MSG").Value))
                Case 111
                    Throw New Exception("Не удалось добавить сведения о контроле исполнения требований ст. 19 закона РФ 173-ФЗ из подраздела IV.I. Некорректная информация в XML файле.")
                Case 112
                    Throw New Exception("Не удалось добавить сведения о контроле исполнения требований ст. 19 закона РФ 173-ФЗ из подраздела IV.II. Некорректная информация в XML файле.")
                Case 113
                    Throw New Exception("Не удалось добавить сведения о контроле исполнения требований ст. 19 закона РФ 173-ФЗ из подраздела V.I. Некорректная информация в XML файле.")
                Case 114
                    Throw New Exception("Не удалось добавить сведения о контроле исполнения требований ст. 19 закона РФ 173-ФЗ из подраздела V.II. Некорректная информация в XML файле.")
                Case 210
                    Select Case ice
                        Case 0
                        Case 10
                            Throw New Exception(String.Format("Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}). Ошибка при добавлении записи.", irw))
                        Case 20
                            Throw New Exception(String.Format("Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}). Ошибка при вычислении идентификатора.", irw))
                        Case 40
                            Throw New Exception(String.Format("Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}). Код срока привлечения (предоставления) транша отсутствует в справочнике.", irw))
                        Case 50
                            Throw New Exception(String.Format("Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}). Код валюты отсутствует в справочнике.", irw))
                        Case 100
                            Throw New Exception(String.Format("Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}). Ошибка при регистрации события.", irw))
                        Case 200
                            Throw New Exception(String.Format("Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}). Ошибка при обновлении поля DKOR в ПС.", irw))
                        Case Else
                            Throw New Exception(String.Format("Не удалось добавить сведения о сумме и сроках привлечения (предоставления) траншей (строка {0}, код ошибки 0x{1}). Некорректная информация в XML файле.", irw, ice))
                    End Select
                Case 220
                    Select Case ice
                        Case 0
                        Case 10
                            Throw New Exception(String.Format("Не удалось добавить описание графика платежей по возврату основного долга и процентных платежей (строка {0}). Ошибка при добавлении записи.", irw))
                        Case 20
                            Throw New Exception(String.Format("Не удалось добавить описание графика платежей по возврату основного долга и процентных платежей (строка {0}). Ошибка при вычислении идентификатора.", irw))
                        Case 50
                            Throw New Exception(String.Format("Не удалось добавить описание графика платежей по возврату основного долга и процентных платежей (строка {0}). Код валюты отсутствует в справочнике.", irw))
                        Case 100
                            Throw New Exception(String.Format("Не удалось добавить описание графика платежей по возврату основного долга и процентных платежей (строка {0}). Ошибка при регистрации события.", irw))
                        Case 200
                            Throw New Exception(String.Format("Не удалось добавить описание графика платежей по возврату основного долга и процентных платежей (строка {0}). Ошибка при обновлении поля DKOR в ПС.", irw))
                        Case Else
                            Throw New Exception(String.Format("Не удалось добавить описание графика платежей по возврату основного долга и процентных платежей (строка {0}, код ошибки 0x{1}). Некорректная информация в XML файле.", irw, ice))
                    End Select
                Case 230
                    Select Case ice
                        Case 0
                        Case 10
                            Throw New Exception(String.Format("Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Ошибка при добавлении записи.", irw))
                        Case 15
                            Throw New Exception(String.Format("Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Ошибка при добавлении информации об иностранном контрагенте.", irw))
                        Case 20
                            Throw New Exception(String.Format("Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Ошибка при вычислении идентификатора.", irw))
                        Case 50
                            Throw New Exception(String.Format("Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Код валюты отсутствует в справочнике.", irw))
                        Case 60
                            Throw New Exception(String.Format("Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Ошибка при определении иностранного контрагента.", irw))
                        Case 100
                            Throw New Exception(String.Format("Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Ошибка при регистрации события.", irw))
                        Case 150
                            Throw New Exception(String.Format("Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Код страны иностранного контрагента отсутствует в справочнике.", irw))
                        Case 200
                            Throw New Exception(String.Format("Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}). Ошибка при обновлении поля DKOR в ПС.", irw))
                        Case Else
                            Throw New Exception(String.Format("Не удалось добавить информацию о привлечении резидентом кредита (займа), предоставленного нерезидентами на синдицированной (консорциональной) основе (строка {0}, код ошибки 0x{1}). Некорректная информация в XML файле.", irw, ice))
                    End Select
                ' Any return value not listed above gives only the generic error text.
                Case Else
                    Throw New Exception("Ошибка выполнения операции.")
            End Select

        Catch ex As Exception
            Message.Error("Не удалось принять контракт (договор) на обслуживание.", ex, Me.Text)
        End Try

    End Sub


    Private Sub cbPasport_4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbPasport_4.SelectedIndexChanged
        If cbAutoN_PS.Checked Then
            MakeN_PS()
        End If
    End Sub

    ''' <summary>
    ''' Tag keeps the last value shown, so selecting the same client again returns early. Each
    ''' identifier label is shown only when its value is not empty, and the INN label includes the
    ''' KPP when there is one.
    ''' </summary>
    Private Sub cbResidents_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSynchResident.SelectedIndexChanged
        Dim cmb As ComboBox = sender
        If Not cmb.Tag Is Nothing AndAlso cmb.SelectedValue = cmb.Tag Then Return
        cmb.Tag = cmb.SelectedValue
        Dim drv As DataRowView = cmb.SelectedItem

        Dim residentINN As String = drv("INN").ToString.Trim
        Dim residentKPP As String = drv("KPP").ToString.Trim
        Dim residentNAMER_S As String = drv("NAMER_S").ToString
        Dim residentOKPOR As String = drv("OKPOR").ToString
        Dim residentOGRN As String = drv("OGRN").ToString
        Dim residentTELEX As String = drv("TELEX").ToString

        If Not String.IsNullOrEmpty(residentINN) Then
            txtInnKpp.Visible = True
            If Not String.IsNullOrEmpty(residentKPP) Then
                txtInnKpp.Text = String.Format("ИНН / КПП:  {0} / {1}", residentINN, residentKPP)
            Else
                txtInnKpp.Text = String.Format("ИНН :  {0}", residentINN)
            End If
        Else
            txtInnKpp.Visible = False
        End If

        If Not String.IsNullOrEmpty(residentOGRN) Then
            txtOGRN.Visible = True
            txtOGRN.Text = "ОГРН:  " & residentOGRN
        Else
            txtOGRN.Visible = False
        End If

        If Not String.IsNullOrEmpty(residentOKPOR) Then
            txtOKPO.Visible = True
            txtOKPO.Text = "ОКПО:  " & residentOKPOR
        Else
            txtOKPO.Visible = False
        End If

        If Not String.IsNullOrEmpty(residentTELEX) Then
            txtBIK.Visible = True
            txtBIK.Text = "Базовый идентификатор:  " & residentTELEX
        Else
            txtBIK.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The group holding the client list is usable only while matching is on, and the text colour
    ''' marks that state.
    ''' </summary>
    Private Sub cbSynchResident_CheckedChanged(sender As Object, e As EventArgs) Handles cbSynchResident.CheckedChanged
        Dim chk As CheckBox = CType(sender, CheckBox)
        If chk.Checked Then
            chk.ForeColor = Color.FromArgb(0, 102, 204)
        Else
            chk.ForeColor = SystemColors.GrayText
        End If

        gbSynchResident.Enabled = chk.Checked
    End Sub


    ''' <summary>
    ''' Keeps the supporting-document date no later than the transfer date, like the line at the end
    ''' of dtDate_ValueChanged.
    ''' </summary>
    Private Sub dtD_OFORM_PEREVOD_ValueChanged(sender As Object, e As EventArgs) Handles dtD_OFORM_PEREVOD.ValueChanged
        With CType(sender, DateTimePicker)
            dtKBDate1.MaxDate = .Value
        End With
    End Sub


    Private Sub btnFindResidentExist_Click(sender As Object, e As EventArgs) Handles btnFindResidentExist.Click
        ELSANOR.REFRESH.FindInCmb(cmbSynchResident, True, True, "RESIDENT", Nothing)
    End Sub

    ''' <summary>
    ''' Closes without touching IsAccepted, so it stays False.
    ''' </summary>
    Private Sub bCancel_Click(sender As Object, e As EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub

End Class
