' Validates the contract form before it is saved and sends the user to the first field that breaks
' a rule. Check runs the rules section by section: unique number and dates, resident details
' through CheckResidentRekv, partner countries, the contract link, the previous number,
' gridPerevod_Check, signatures, and how documents were submitted. Most failed rules record the
' offending control and tab, then throw an exception. The Catch block shows the message and moves
' focus there. When the user declines a question, an exception with an empty message is thrown
' instead, so no second warning appears. Fillcmb7_2 supplies the periodicity codes that one rule
' requires, and DocumentsSum reports totals for the chosen grid rows.
Imports BCCAS
Imports BCCAS.Data
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class FrmUK_Contract
  Inherits Form

  ''' <summary>
  ''' Checks the resident (client) details tab and returns True when they pass. A failed rule shows
  ''' its warning, switches to tabResidentDetails and selects the recorded control. A declined
  ''' registration-date question uses Exit Function instead, which returns the Boolean default False
  ''' with no warning and no focus change.
  ''' </summary>
  Private Function CheckResidentRekv() As Boolean
    Dim ErrorControl As Control = Nothing
    Try
      If tbNameR.Text.Trim.Length = 0 Then
        ErrorControl = tbNameR
        Throw New Exception("Отсутствует наименование Клиента Банка.")
      End If

      ' Applies only when the contract date is on or after 31.05.2022 and at least one address
      ' field has text. The user is asked to clear the address. Answering Yes calls
      ' EnabledAddress(False) and validation continues. Any other answer fails with an empty
      ' message and focuses tbSub.
      If tbD_UK.Text.Length > 0 AndAlso Common.FormatDateForEqual(tbD_UK.Text) >= Common.FormatDateForEqual("31.05.2022") AndAlso (tbSub.Text.Length > 0 Or tbRegion.Text.Length > 0 Or tbCity.Text.Length > 0 Or tbPunkt.Text.Length > 0 Or
                                                                                                                                    tbStreet.Text.Length > 0 Or tbHouse.Text.Length > 0 Or tbKorpus.Text.Length > 0 Or tbOffice.Text.Length > 0) Then
        If Message.Question("При постановке на учёт с 31.05.2022 г. информация адреса Клиента Банка не заполняется (Указание Банка России №6062-У)", "Очистить введенную информацию?", Me.Text, True) = Windows.Forms.DialogResult.Yes Then
          EnabledAddress(False)
        Else
          ErrorControl = tbSub
          Throw New Exception("")
        End If
      End If

      Dim sOGRN As String = tbOGRN.Text.Trim
      ' A value shorter than 3 characters, or one with "/" as its third character, skips the
      ' length rule. For example, "12345" (5 characters, third character "3") fails, while 13- or
      ' 15-character values pass.
      If sOGRN.Length >= 3 AndAlso sOGRN.Substring(2, 1) <> "/" AndAlso sOGRN.Length <> 13 AndAlso sOGRN.Length <> 15 Then
        ErrorControl = tbOGRN
        Throw New Exception("ОГРН Клиента Банка указан не полностью." & vbNewLine &
                            "ОГРН Клиента Банка должен быть 13 или 15 символов.")
      End If

      ' Takes the formatted date from the last row of each grid, or an empty string when the grid
      ' has no rows. These dates decide whether the registration-date comparison below applies.
      Dim LastPereofDate As String = ""
      If gridPerevod.RowCount > 0 Then
        LastPereofDate = gridPerevod.Item("D_OFORM_PEREVOD", gridPerevod.Rows.Count - 1).FormattedValue.ToString.Trim
      End If
      Dim LastPeriodDate As String = ""
      If gridPereof.RowCount > 0 Then
        LastPeriodDate = gridPereof.Item("D_PS_MOD", gridPereof.Rows.Count - 1).FormattedValue.ToString.Trim
      End If

      ' The comparison runs if any one of the contract date, the last gridPerevod date or the last
      ' gridPereof date falls on or after 23.02.2015.
      If (tbD_UK.Text.Length > 0 AndAlso Common.FormatDateForEqual(tbD_UK.Text) >= Common.FormatDateForEqual("23.02.2015")) Or
         (LastPereofDate.Length > 0 AndAlso Common.FormatDateForEqual(LastPereofDate) >= Common.FormatDateForEqual("23.02.2015")) Or
         (LastPeriodDate.Length > 0 AndAlso Common.FormatDateForEqual(LastPeriodDate) >= Common.FormatDateForEqual("23.02.2015")) Then

        Dim sDGR As Object = ""
        Dim sPR_OUT As String = CStr(VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "TYPE"))
        If sPR_OUT = "U" Or sPR_OUT = "I" Or sPR_OUT = "P" Then
          sDGR = VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "DGR")
          ' Empty stored dates become empty strings; otherwise the value is formatted as
          ' dd.MM.yyyy so it can be passed to FrmRESIDENT.GetPS14RegDate138I together with the
          ' type.
          Dim DGR_ As String = IIf(sDGR.ToString.Length > 0, Format(sDGR, "dd.MM.yyyy"), "")
          sDGR = VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "DGREG")
          Dim DGREG_ As String = IIf(sDGR.ToString.Length > 0, Format(sDGR, "dd.MM.yyyy"), "")
          Dim sDGRuk As String = tbDGR.Text
          Dim sDGRres As String = ""

          ' An empty result means no expected date could be derived from the client directory. A
          ' non-empty result is compared as text with tbDGR, so both sides must use the same
          ' dd.MM.yyyy form.
          sDGRres = FrmRESIDENT.GetPS14RegDate138I(sPR_OUT, DGR_, DGREG_)
          If sDGRres.Length = 0 Then
            If Message.Question("Для текущего Клиента Банка по данным справочника Клиентов Банка не удалось определить значение поля ""1.4. Дата внесения записи в государственный реестр"" раздела I ВБК." & vbNewLine & vbNewLine &
                                IIf(sDGRuk.Length > 0, "Дата, указанная в учтённом контракте, может быть некорректной." & vbNewLine & vbNewLine, "") &
                                "Воспользуйтесь следующими рекомендациями до или после коррекции информации учтённого контракта:" & vbNewLine &
                                "1. Заполните данные о государственной регистрации Клиента Банка в режиме коррекции Клиента Банка;" & vbNewLine &
                                "2. Перенесите информацию Клиента Банка в учтённый контракт.",
                                "Продолжить коррекцию информации учтённого контракта?", Me.Text, False) = Windows.Forms.DialogResult.No Then
              ' Leaving here returns False without passing through Catch, so the form keeps its
              ' current tab and no warning is added.
              Exit Function
            End If
          ElseIf sDGRres <> sDGRuk Then
            If Message.Question("Для текущего Клиента Банка данные о государственной регистрации Клиента Банка, указанные в справочнике Клиентов Банка, не совпадают со значением поля ""Дата внесения записи в государственный реестр"", указанным в учтённом контракте." & vbNewLine & vbNewLine &
                                "Воспользуйтесь следующими рекомендациями до или после коррекции информации учтённого контракта:" & vbNewLine &
                                "1. Проверьте корректность данных о государственной регистрации Клиента Банка в режиме коррекции Клиента Банка;" & vbNewLine &
                                "2. Перенесите информацию Клиента Банка в учтённый контракт.",
                                "Продолжить коррекцию информации учтённого контракта?", Me.Text, False) = Windows.Forms.DialogResult.No Then
              Exit Function
            End If
          End If
        End If
      End If

      If tbDGR.Text.Trim.Length = 0 Then
        ErrorControl = tbDGR
        Throw New Exception("Укажите дату внесения записи в государственный реестр.")
      End If

      ' Common.gBaseDate, formatted as dd.MM.yyyy, serves as the current date in this check and in
      ' every later "not later than today" check.
      If Common.FormatDateForEqual(tbDGR.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
        ErrorControl = tbDGR
        Throw New Exception("Дата внесения записи в государственный реестр превышает текущую дату.")
      End If

      ' An empty INN is allowed; a non-empty one must have 10 or 12 characters after trimming.
      If tbINN.Text.Trim.Length > 0 AndAlso tbINN.Text.Trim.Length <> 10 And tbINN.Text.Trim.Length <> 12 Then
        ErrorControl = tbINN
        Throw New Exception("ИНН Клиента Банка должен состоять из 10 или 12 символов.")
      End If

      If tbKPP.Text.Trim.Length > 0 AndAlso tbKPP.Text.Trim.Length <> 9 Then
        ErrorControl = tbKPP
        Throw New Exception("КПП Клиента Банка должен состоять из 9 символов.")
      End If

    Catch ex As Exception
      ' Empty messages come from questions the user already answered, so only real rule failures
      ' produce a warning.
      If Not String.IsNullOrEmpty(ex.Message) Then Message.Warning(ex.Message, Me.Text)
      tabs.SelectedTab = tabResidentDetails
      VK.SelectTextInControl(ErrorControl)
      Return False
    End Try
    Return True
  End Function

  ''' <summary>
  ''' Validates the whole form and returns True only when every rule passes or the user agrees to
  ''' continue past each warning question. sMark names the section ("R1" or "DOP") of the tab being
  ''' checked, and ErrorTab/ErrorControl record where to send the user. The first failing rule stops
  ''' the checks.
  ''' </summary>
  Private Function Check() As Boolean
    Dim sMSG As String = ""
    Dim sMark As String = ""
    Dim ErrorControl As Control = Nothing
    Dim ErrorTab As TabPage = Nothing

    ' Trimmed values are written back into the controls, so the length and Substring checks below
    ' see the trimmed text and the saved form keeps it.
    tbD_UK.Text = tbD_UK.Text.Trim
    tbN_UK.Text = tbN_UK.Text.Trim
    cmbPR_RES.Text = cmbPR_RES.Text.Trim
    tbN_PS_DR.Text = tbN_PS_DR.Text.Trim
    tbD_CLOSE_DR.Text = tbD_CLOSE_DR.Text.Trim

    cmbFIOUpolnomB.Text = cmbFIOUpolnomB.Text.Trim
    tbDOLUpolnomB.Text = tbDOLUpolnomB.Text.Trim
    cmbFIOUpolnomR1.Text = cmbFIOUpolnomR1.Text.Trim
    tbDOLUpolnomR1.Text = tbDOLUpolnomR1.Text.Trim
    cmbFIOUpolnomR2.Text = cmbFIOUpolnomR2.Text.Trim
    tbDOLUpolnomR2.Text = tbDOLUpolnomR2.Text.Trim

    Try

      '>>> raise 1
      sMark = "R1" : ErrorTab = tabResidentDetails
      If cmbContractCode.Text.Length = 0 Then
        ErrorControl = cmbContractCode : Throw New Exception("Укажите код вида контракта.")
      End If

      If cmbPR_RES.Text.Length = 0 Then
        ErrorControl = cmbPR_RES : Throw New Exception("Укажите признак резидента.")
      End If

      If tbRegN1.Text.Trim.Length <> 4 Then
        ErrorControl = tbRegN1 : Throw New Exception("Вторая часть уникального номера должна состоять из 4 символов.")
      End If
      If tbRegN2.Text.Trim.Length <> 4 Then
        ErrorControl = tbRegN2 : Throw New Exception("Третья часть уникального номера должна состоять из 4 символов.")
      End If

      tbN_UK.Text = tbN_UK.Text.ToUpper
      sMSG = ""
      ' Builds the full number as N_UK/RegN1/RegN2/contract code digit/resident digit and lets
      ' VK.Check_Format_PS validate it. That method fills sMSG with the reason, which becomes the
      ' warning text.
      If Not VK.Check_Format_PS(tbN_UK.Text & "/" & tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim & "/" &
                                cmbContractCode.Text.Substring(0, 1) & "/" &
                                cmbPR_RES.Text.Substring(0, 1), sMSG, True) Then
        ErrorControl = tbN_UK : Throw New Exception(sMSG)
      End If

      If Common.FormatDateForEqual(tbD_UK.Text) >= Common.FormatDateForEqual("01.10.2012") Then
        ' Runs only when the contract date is on or after 01.10.2012 and the client's type is
        ' known. A fifth-part value of "0" is not questioned here because the rule below handles
        ' it.
        If sResidentType.Length > 0 AndAlso sResidentType <> cmbPR_RES.Text.Substring(0, 1) AndAlso cmbPR_RES.Text.Substring(0, 1) <> "0" Then
          If Message.Question("Значение в пятой части уникального номера не соответствует типу Клиента Банка.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
            ErrorControl = cmbPR_RES : Throw New Exception("")
          End If
        End If
      End If

      ' The right side evaluates to "12" + "10" = "1210", the year and month of 01.10.2012. It is
      ' compared as a string with the first four characters of the number. For example, "1305..."
      ' requires a non-zero fifth part, while "1109..." requires "0".
      If tbN_UK.Text.Substring(0, 4) >= "01.10.2012".Substring(8, 2) + "01.10.2012".Substring(3, 2) Then
        If cmbPR_RES.Text.Substring(0, 1) = "0" Then
          ErrorControl = cmbPR_RES : Throw New Exception("У УК (ПС), оформленных после 01.10.2012,  символ в пятой части номера должен соответствовать типу Клиента Банка:" + vbNewLine +
                                                         "1 – юридическое лицо или его филиал;" + vbNewLine +
                                                         "2 – физическое лицо – индивидуальный предприниматель;" + vbNewLine +
                                                         "3 – физическое лицо, занимающееся в установленном законодательством РФ порядке частной практикой.")
        End If
      Else
        If cmbPR_RES.Text.Substring(0, 1) <> "0" Then
          ErrorControl = cmbPR_RES : Throw New Exception("У ПС, оформленных до 01.10.2012,  необходимо указать 0 в пятой части номера.")
        End If
      End If

      ' Numbers whose first four characters are "0611" or greater need a registration date. Older
      ' ones must leave the date empty.
      If tbN_UK.Text.Substring(0, 4) >= "0611" Then
        If tbD_UK.Text.Length = 0 Then
          If tbN_UK.Text.Substring(0, 1) <> "#" Then
            ErrorControl = tbD_UK : Throw New Exception("Отсутствует дата постановки на учёт контракта.")
          End If
        Else
          If Common.FormatDateForEqual(tbD_UK.Text) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
            ErrorControl = tbD_UK : Throw New Exception("Дата постановки на учёт контракта должна быть не позже текущей даты.")
          End If
          ' Compares characters 3–4 (month) and 8–9 (year) of the dd.MM.yyyy date with characters
          ' 2–3 and 0–1 of the number. For example, "15.03.2021" matches "2103...". The check
          ' applies only when RegN1/RegN2 equal the bank's own registration number.
          If (tbD_UK.Text.Substring(3, 2) <> tbN_UK.Text.Substring(2, 2) Or
              tbD_UK.Text.Substring(8, 2) <> tbN_UK.Text.Substring(0, 2)) And
              tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim = Common.gBankRegNumber Then 'Проверка даты в уник номере (не проверяем на обновление подразделения)
            ErrorControl = tbD_UK : Throw New Exception("Дата постановки на учёт контракта должна соответствовать дате в уникальном номере.")
          End If
        End If
      Else
        If tbD_UK.Text.Trim.Length > 0 Then
          ErrorControl = tbD_UK : Throw New Exception("По ПС, оформленным до 01.11.2006, дата подписания ПС не заполняется.")
        End If
      End If

      If tbD_PRED.Text.Trim.Length > 0 Then
        If Common.FormatDateForEqual(tbD_PRED.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
          ErrorControl = tbD_PRED : Throw New Exception("Дата представления документов для постановки на учёт (принятия на обслуживание) контракта должна быть не позже текущей даты.")
        End If
        ' When the transfer grid has rows, the submission date is checked against the last
        ' transfer date instead of the registration date.
        Dim LastPereofDate As String = ""
        If gridPerevod.RowCount > 0 Then
          LastPereofDate = gridPerevod.Item("D_OFORM_PEREVOD", gridPerevod.Rows.Count - 1).FormattedValue.ToString.Trim
        End If
        If (tbD_UK.Text.Length > 0 AndAlso LastPereofDate.Length = 0 AndAlso Common.FormatDateForEqual(tbD_PRED.Text.Trim) > Common.FormatDateForEqual(tbD_UK.Text)) Then
          ErrorControl = tbD_PRED : Throw New Exception("Дата представления документов для постановки на учёт контракта должна быть не позже даты постановки на учёт.")
        End If
        If (LastPereofDate.Length > 0 AndAlso Common.FormatDateForEqual(tbD_PRED.Text.Trim) > Common.FormatDateForEqual(LastPereofDate)) Then
          ErrorControl = tbD_PRED : Throw New Exception("Дата представления документов для принятия на обслуживание контракта должна быть не позже даты принятия на обслуживание.")
        End If
      End If

      If tbNAMEB_OFORM.Text.Trim.Length = 0 Then
        ErrorControl = tbNAMEB_OFORM : ErrorTab = tabPerevodInfo : Throw New Exception("Отсутствует наименование банка УК.")
      End If
      ' CheckResidentRekv has already shown its own warning and focused its control. The empty
      ' message here keeps Check from warning twice. ErrorControl is still Nothing at this point,
      ' so the focus set by CheckResidentRekv is kept.
      If Not CheckResidentRekv() Then Throw New Exception("")

      'Страна нерезидента, входящая в перечень стран с повышенным уровнем риска
      Dim CountryPereech As New List(Of String)    'Список стран нерезидентов
      ' The flag is reset for each row so a True result from an earlier partner is not carried
      ' over. It is read after VK.OKSMT_GetName has processed the row's country code.
      Dim bIs21004 As Boolean = False
      For Each dr As DataGridViewRow In gridPartners.Rows
        bIs21004 = False
        Dim sKodS As String = dr.Cells("KODS").FormattedValue.ToString
        Dim NameS As String = ""
        VK.OKSMT_GetName(sKodS, NameS, bIs21004)
        If bIs21004 Then
          CountryPereech.Add(dr.Cells("NAMEP").FormattedValue.ToString)
        End If
      Next

      If CountryPereech.Count > 0 Then
        ' One matching partner gives a single-name sentence. Several partners are joined with ";"
        ' and a line break, each followed by ";".
        Dim msgtext As String = If(CountryPereech.Count = 1, "Страна нерезидента " + CountryPereech(0) + " входит ", "Страны следующих нерезидентов:" & vbNewLine & String.Join(";" & vbNewLine, CountryPereech) & ";" & vbNewLine & "входят ") +
                              "в перечень стран с повышенным уровнем риска."
        If Message.Question(msgtext, "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
          ErrorTab = tabPartnersDetails : Throw New Exception("")
        End If
      End If

      ' Both the contract id and its sequence number must be set; either being zero means no
      ' contract (supplementary agreement) has been linked.
      If _dog_id = 0 Or _dog_npp = 0 Then
        ErrorControl = tbN_KONTR : ErrorTab = tabDogovorDetails : Throw New Exception("Укажите реквизиты контракта (дополнительного соглашения).")
      End If

      ' Only the first character of the contract code is compared with _dog_type. A mismatch asks
      ' the user instead of failing outright, and declining leaves no control selected.
      If cmbContractCode.Text.Length > 0 AndAlso _dog_type.Length > 0 AndAlso cmbContractCode.Text.Substring(0, 1) <> _dog_type Then
        If Message.Question("Внимание!" & vbNewLine & vbNewLine &
                             "Код вида контракта в уникальном номере не соответствует коду вида контракта в условиях договора.", "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
          ErrorControl = Nothing : ErrorTab = tabDogovorDetails : Throw New Exception("")
        End If
      End If

      '<<< raise 2
      '>>> raise 3
      ErrorTab = tabRI_6
      If tbN_PS_DR.Text.Length > 0 Then
        sMSG = ""
        If Not VK.Check_Format_PS(tbN_PS_DR.Text, sMSG, True) Then
          ErrorControl = tbN_PS_DR : Throw New Exception(sMSG)
        End If
      End If

      ' A closing date for the previous number is accepted only together with that number and must
      ' not fall after the registration date.
      If tbD_CLOSE_DR.Text.Length > 0 Then
        ErrorControl = tbD_CLOSE_DR
        If tbN_PS_DR.Text.Length = 0 Then
          Throw New Exception("Дата снятия с учета ранее оформленного УК указывается только при заполнении информации о ранее присвоенном контракту уникальном номере.")
        End If
        If tbD_UK.Text.Length > 0 AndAlso Common.FormatDateForEqual(tbD_CLOSE_DR.Text) > Common.FormatDateForEqual(tbD_UK.Text) Then
          Throw New Exception("Дата снятия с учета ранее оформленного УК должна быть не позже даты постановки на учёт.")
        End If
      End If

      ' cmb7_2 is filled by Fillcmb7_2.
      If chk7_1.Checked AndAlso cmb7_2.Text.Length = 0 Then
        ErrorControl = cmb7_2 : ErrorTab = tabRI_7 : Throw New Exception("При указании признака наличия в контракте условий, соответствующих пункту 8.5 Инструкции № 181-И, необходимо указать код периодичности платежей.")
      End If

      ' Returns directly, so the Catch block's warning and tab switch are skipped. Any message or
      ' focus change here comes from gridPerevod_Check itself.
      If gridPerevod_Check() = False Then Return False

      '<<< raise 3
      '>>> raise 4  
      sMark = "DOP" : ErrorTab = tabSignatures
      ' The bank signer's position and name must be filled together. For the client's first and
      ' second signers, only a position without a name is rejected.
      If tbDOLUpolnomB.Text.Length = 0 And cmbFIOUpolnomB.Text.Length > 0 Then
        ErrorControl = tbDOLUpolnomB : Throw New Exception("Отсутствует должность Уполномоченного лица банка.")
      End If
      If tbDOLUpolnomB.Text.Length > 0 And cmbFIOUpolnomB.Text.Length = 0 Then
        ErrorControl = cmbFIOUpolnomB : Throw New Exception("Отсутствует Ф.И.О. Уполномоченного лица банка.")
      End If

      If cmbFIOUpolnomR1.Text.Length = 0 And tbDOLUpolnomR1.Text.Length > 0 Then
        ErrorControl = cmbFIOUpolnomR1 : Throw New Exception("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом первой подписи.")
      End If

      If tbDOLUpolnomR2.Text.Length > 0 And cmbFIOUpolnomR2.Text.Length = 0 Then
        ErrorControl = cmbFIOUpolnomR2 : Throw New Exception("Отсутствует Ф.И.О. Уполномоченного лица клиента с правом второй подписи.")
      End If

      ' The bank signing date must lie between the registration date and the current date.
      If tbDatePodpisiB.Text.Trim.Length > 0 Then
        If Common.FormatDateForEqual(tbDatePodpisiB.Text.Trim) < Common.FormatDateForEqual(tbD_UK.Text.Trim) Then
          ErrorControl = tbDatePodpisiB : Throw New Exception("Дата подписи уполномоченным лицом от банка не должна быть ранее даты постановки контракта на учёт.")
        End If

        If Common.FormatDateForEqual(tbDatePodpisiB.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
          ErrorControl = tbDatePodpisiB : Throw New Exception("Дата подписи уполномоченным лицом от банка не должна быть позже текущей даты.")
        End If
      End If

      If tbDatePodpisiR1.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbDatePodpisiR1.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
        ErrorControl = tbDatePodpisiR1 : Throw New Exception("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.")
      End If

      If tbDatePodpisiR2.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbDatePodpisiR2.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
        ErrorControl = tbDatePodpisiR2 : Throw New Exception("Дата подписи уполномоченным лицом от резидента не должна быть позже текущей даты.")
      End If

      '<<< raise 4
      '>>> raise 5
      ErrorTab = tabDopInfo
      ' On insert both the method and the date are mandatory. For other operations, leaving both
      ' empty only asks for confirmation, while filling just one of them fails.
      If _userOperation = Action.Insert Then
        If cmbTYPE_DOC_PRED.Text.Trim.Length = 0 Or tbDATE_DOC_PRED.Text.Trim.Length = 0 Then
          ErrorControl = cmbTYPE_DOC_PRED : Throw New Exception("Укажите способ и дату представления резидентом документов для принятия на учет (принятие на обслуживание, внесения изменений в учетную информацию, снятия с учета) контракта.")
        End If
      End If
      If cmbTYPE_DOC_PRED.Text.Trim.Length = 0 AndAlso tbDATE_DOC_PRED.Text.Trim.Length = 0 Then
        If Message.Question("Отсутствует способ представления резидентом документов для принятия на учет (принятие на обслуживание, внесения изменений в учетную информацию, снятия с учета) контракта.",
                                        "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then
          ErrorControl = cmbTYPE_DOC_PRED : Throw New Exception("")
        End If
      End If
      If cmbTYPE_DOC_PRED.Text.Trim.Length = 0 And tbDATE_DOC_PRED.Text.Trim.Length > 0 Then
        ErrorControl = cmbTYPE_DOC_PRED
        Throw New Exception("Отсутствует способ представления резидентом документов для принятия на учет (принятие на обслуживание, внесения изменений в учетную информацию, снятия с учета) контракта.")
      End If

      If tbDATE_DOC_PRED.Text.Trim.Length = 0 And cmbTYPE_DOC_PRED.Text.Trim.Length > 0 Then
        ErrorControl = tbDATE_DOC_PRED
        Throw New Exception("Отсутствует дата представления резидентом документов для принятия на учет (принятие на обслуживание, внесения изменений в учетную информацию, снятия с учета) контракта.")
      End If

      If tbDATE_DOC_PRED.Text.Trim.Length > 0 Then
        If Common.FormatDateForEqual(tbDATE_DOC_PRED.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
          ErrorControl = tbDATE_DOC_PRED
          Throw New Exception("Дата представления резидентом документов для принятия на учет (принятие на обслуживание, внесения изменений в учетную информацию, снятия с учета) контракта должна быть не позже текущей даты.")
        End If

        ' On insert under the bank's own registration number, the submission date must equal
        ' tbD_PRED when that is filled. For example, dates of 10.04.2023 and 11.04.2023 fail.
        If _userOperation = Action.Insert AndAlso
          tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim = Common.gBankRegNumber AndAlso tbD_PRED.Text.Trim.Length > 0 Then
          If Common.FormatDateForEqual(tbDATE_DOC_PRED.Text.Trim) <> Common.FormatDateForEqual(tbD_PRED.Text.Trim) Then
            ErrorControl = tbDATE_DOC_PRED
            Throw New Exception("Дата представления резидентом документов для принятия на учет (принятие на обслуживание, внесения изменений в учетную информацию, снятия с учета) контракта должна быть равна дате представления документов для постановки на учет в банке.")
          End If

        End If
      End If

      ' The project-submission date must not be later than today, the signed-contract submission
      ' date (if filled) or the registration date (if filled).
      If tbD_PRED_PROJECT_DOG.Text.Trim.Length > 0 Then
        If Common.FormatDateForEqual(tbD_PRED_PROJECT_DOG.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
          ErrorControl = tbD_PRED_PROJECT_DOG
          Throw New Exception("Дата представления проекта контракта для постановки контракта на учёт должна быть не позже текущей даты.")
        End If
        If tbD_PRED_SIGNED_DOG.Text.Trim.Length > 0 AndAlso Common.FormatDateForEqual(tbD_PRED_PROJECT_DOG.Text.Trim) > Common.FormatDateForEqual(tbD_PRED_SIGNED_DOG.Text.Trim) Then
          ErrorControl = tbD_PRED_PROJECT_DOG
          Throw New Exception("Дата представления проекта контракта для постановки контракта на учёт должна быть не позже даты представления подписанного контракта при постановке на учёт по проекту контракта.")
        End If
        If tbD_UK.Text.Length > 0 AndAlso Common.FormatDateForEqual(tbD_PRED_PROJECT_DOG.Text.Trim) > Common.FormatDateForEqual(tbD_UK.Text) Then
          ErrorControl = tbD_PRED_PROJECT_DOG
          Throw New Exception("Дата представления проекта контракта для постановки контракта на учёт должна быть не позже даты постановки на учёт.")
        End If
      End If

      ' A signed-contract date needs a project date and must not be later than today.
      If tbD_PRED_SIGNED_DOG.Text.Trim.Length > 0 Then
        If tbD_PRED_PROJECT_DOG.Text.Trim.Length = 0 Then
          ErrorControl = tbD_PRED_SIGNED_DOG
          Throw New Exception("Дата представления подписанного контракта при постановке на учёт по проекту контракта заполняется, если заполнено поле Дата представления проекта контракта для постановки на учёт.")
        End If
        If Common.FormatDateForEqual(tbD_PRED_SIGNED_DOG.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) Then
          ErrorControl = tbD_PRED_SIGNED_DOG
          Throw New Exception("Дата представления подписанного контракта при постановке на учёт по проекту контракта должна быть не позже текущей даты.")
        End If
      End If

      '<<< raise 5
    Catch ex As Exception
      If Not String.IsNullOrEmpty(ex.Message) Then Message.Warning(ex.Message, Me.Text)
      ' tabs.Contains checks whether the failing tab is currently among the form's tab pages.
      ' sMark stays "DOP" for the signature and additional-information tabs, and "R1" for the
      ' earlier ones.
      If sMark.Length > 0 AndAlso Not tabs.Contains(ErrorTab) Then
        ' If the failing tab is not among the visible tabs, the section whose Value is sMark
        ' ("R1" or "DOP") is selected.
        cmbVBKSection.SelectedItem = cmbVBKSection.Items.Cast(Of DataRowView).First(Function(dr As DataRowView) CStr(dr("Value")) = sMark)
      End If
      tabs.SelectedTab = ErrorTab
      ' ErrorControl is Nothing for failures tied to a whole tab, such as the partner-country
      ' question, so only the tab is switched.
      If Not ErrorControl Is Nothing Then VK.SelectTextInControl(ErrorControl)
      Return False
    End Try
    Return True
  End Function

  ''' <summary>
  ''' Lists the six payment-periodicity codes, each starting with its code digit followed by " - "
  ''' and the name. Clear runs first so repeated calls do not duplicate the entries.
  ''' </summary>
  Private Sub Fillcmb7_2()
    cmb7_2.Items.Clear()
    cmb7_2.Items.Add("1 - ежедекадные")
    cmb7_2.Items.Add("2 - ежемесячные")
    cmb7_2.Items.Add("3 - ежеквартальные")
    cmb7_2.Items.Add("4 - полугодовые")
    cmb7_2.Items.Add("5 - ежегодные")
    cmb7_2.Items.Add("6 - иной случай")
  End Sub

  ''' <summary>
  ''' Shows an information message totalling the chosen rows of a grid. Each row's sColumnVAL and
  ''' sColumnSUM formatted values are passed to VK.DocumentsSum.
  ''' </summary>
  Private Sub DocumentsSum(grid As GridView, sColumnVAL As String, sColumnSUM As String, Optional sMsgCaption As String = "Сумма документов")
    With grid
      ' With no chosen rows, nothing is summed and no message is shown.
      If .ChosenRowCount = 0 Then Exit Sub

      Dim docSums As New VK.DocumentsSum(.ChosenRowCount)
      For Each dgrow As DataGridViewRow In .ChosenRows
        docSums.Add(dgrow.Cells(sColumnVAL).FormattedValue.ToString, CStr(dgrow.Cells(sColumnSUM).FormattedValue))
      Next
      ' The label passed to GetInfo depends only on the grid's name: "платежей" for gridOplata and
      ' "ПД" for any other grid.
      Message.Information(docSums.GetInfo(If(.Name = "gridOplata", "платежей", "ПД")), sMsgCaption)
    End With
  End Sub

End Class
