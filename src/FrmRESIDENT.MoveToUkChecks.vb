' Holds the resident form's logic for copying a client's details into UK records (accounted
' contracts) and for checking the form before it is saved. MoveDataToUK runs the steps in order:
' CheckResidentRekvBeforMove checks the required details, the user confirms, CheckLockUK asks the
' database about locked contracts, and then a stored procedure does the copy. Check runs a series
' of soft validations. Each finding switches to the relevant tab and asks the user whether to
' continue. The two shared GetPS14RegDate functions pick a registration date by resident type, and
' the two Enable methods switch buttons on by role, type and access.
Imports System.Data.SqlClient
Imports BCCAS


Partial Public Class FrmRESIDENT
    Inherits System.Windows.Forms.Form

    Private Sub EnableButtonsToUK()
        ' A missing selection becomes an empty string, so the type comparisons below just fail
        ' instead of comparing against Nothing; the same pattern is repeated in the other methods.
        Dim gType As String = If(cmbTYPE.SelectedIndex = -1, "", cmbTYPE.SelectedValue)
        ' The method only ever sets Enabled to True and never turns the buttons off, so buttons
        ' enabled earlier stay enabled when the type later changes to one not listed. The plain
        ' And evaluates both sides.
        If Current.User.IsOPER And (gType = "U" Or gType = "I" Or gType = "P") Then
            Me.buttonToOpenUK.Enabled = True
            Me.buttonToAllUK.Enabled = True
        End If
    End Sub


    Private Sub EnableSaveButton()
        ' Adding requires Insert rights; editing requires Modify rights and _prClose being False.
        ' Like the method above, this only enables the button and never disables it.
        If (_userOperation = Action.Add AndAlso IsAccess(MDI.MDIForm.Residents, Security.User.Access.Insert)) Or
            (_userOperation = Action.Edit AndAlso IsAccess(MDI.MDIForm.Residents, Security.User.Access.Modify) AndAlso Not _prClose) Then
            Me.buttonSave.Enabled = True
        End If

    End Sub

    Public Shared Function GetPS14RegDate138I(typeRESIDENT As String, dateDGR As String, dateDGREG As String) As String
        If String.IsNullOrWhiteSpace(typeRESIDENT) Then
            Return ""
        End If

        Select Case typeRESIDENT
            Case "U"
                ' The comparison is ordinal on strings, so it only orders correctly if
                ' FormatDateForEqual produces the same digit layout as the literal. For example, a
                ' date that formats to 19990315 sorts below 20020701, so "01.07.2002" is returned
                ' instead of dateDGR. An empty dateDGREG skips the substitution.
                If dateDGREG.Length > 0 AndAlso FormatDateForEqual(dateDGREG) < "20020701" Then
                    Return "01.07.2002"
                Else
                    Return dateDGR
                End If
            Case "I"
                Return dateDGR
            Case "P"
                Return dateDGR
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Differs from GetPS14RegDate138I in two ways: type P falls to the empty-string case, and type
    ''' U returns dateDGR with no 01.07.2002 substitution.
    ''' </summary>
    Public Shared Function GetPS14RegDate117I(typeRESIDENT As String, dateDGR As String)
        If String.IsNullOrWhiteSpace(typeRESIDENT) Then
            Return ""
        End If

        Select Case typeRESIDENT
            Case "U"
                Return dateDGR
            Case "I"
                Return dateDGR
            Case Else
                Return ""
        End Select

    End Function


    Private Function CheckLockUK(onlyOpenUK As Boolean) As Boolean

        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENT_EXIST_LOCK_UK", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _residentID)
            .AddWithValue("@PRIZ", If(onlyOpenUK, 1, 0))
        End With

        Dim ret = Security.Sql.ExecuteCommand(cmd)
        If ret.Status = Security.ExecuteCommandStatus.OK Then
            Select Case ret.ReturnValue
                Case 0
                    Return True
                Case 10
                    ' Code 10 means locked contracts were found. Answering anything other than Yes
                    ' drops out of the Select to the final Return False.
                    If Windows.Forms.DialogResult.Yes = Message.Question("Обнаружены Учтенные контракты (договоры), закрытые для редактирования. Перенос информации в данные УК невозможен.",
                                                                          "Продолжить выполнение операции?",
                                                                          "Перенос информации в Учтенные контракты (договоры)") Then
                        Return True
                    End If
                Case 20
                    Message.Warning("Клиент Банка не обнаружен. Обновите список Клиентов Банка.", "Перенос информации в Учтенные контракты (договоры)")
                Case Else
                    Message.Warning("Не удалось получить список закрытых для редактирования УК. Обновите данные.", "Перенос информации в Учтенные контракты (договоры)")
            End Select
        Else
            Message.Error("Не удалось получить список закрытых для редактирования УК.", ret.Error, "Перенос информации в Учтенные контракты (договоры)")
        End If

        Return False
    End Function


    ''' <summary>
    ''' Return value 0 gives True and 10 gives False. Any other return value also gives False,
    ''' without a message. Only a failed execution shows an error, so Check treats failures the same
    ''' as "number not found".
    ''' </summary>
    Private Function CheckExistNSet(NSet As String)
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("RESIDENT_NSET_EXIST", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@NSET", NSet)
        End With
        Dim ret As Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If ret.Status = Security.ExecuteCommandStatus.OK Then
            Select Case ret.ReturnValue
                Case 0
                    Return True
                Case 10
                    Return False
            End Select
        Else
            Message.Error("Не удалось получить список сетевых номеров Пользователей системы.", ret.Error, "Предупреждающее сообщение")
        End If
        Return False
    End Function

    ''' <summary>
    ''' Nothing is written unless all three gates pass in this order: the details check, the user's
    ''' confirmation, then CheckLockUK. Each one returns early on failure.
    ''' </summary>
    Private Sub MoveDataToUK(onlyOpenUK As Boolean)

        If CheckResidentRekvBeforMove() = False Then
            Return
        End If


        ' The wording depends on onlyOpenUK. When contracts already taken off the register are
        ' included, the message adds a note that deal passports are not updated.
        If Windows.Forms.DialogResult.No = Message.Question("Вы действительно хотите перенести сведения о резиденте " &
            If(onlyOpenUK, "во все принятые на учет контракты (договоры) данного Клиента Банка?", "во все Учтенные контракты (договоры) данного Клиента Банка (в том числе снятые с учета)?" &
                vbCrLf & vbCrLf & "Информация не будет перенесена в Паспорта сделок."),
                                                            "Перенос информации в Учтенные контракты (договоры)") Then
            Return
        End If

        If Not CheckLockUK(onlyOpenUK) Then
            Return
        End If

        Dim cmd = Current.Sql.NewSqlCommand("dbo.RESIDENTS_MOVE_REKVIZIT_TO_UK", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _residentID)
            .AddWithValue("@PRIZ", If(onlyOpenUK, 1, 0))
            .AddWithValue("@UID", Current.User.UID)
            ' @UCOUNT is an output parameter. It is read only after a successful run with return
            ' value 0.
            .Add("@UCOUNT", SqlDbType.Int).Direction = ParameterDirection.Output
        End With
        Dim ret = Security.Sql.ExecuteCommand(cmd)
        If ret.Status = Security.ExecuteCommandStatus.OK Then
            Select Case ret.ReturnValue
                Case 0
                    ' A successful run that updated zero contracts is reported as a warning: there
                    ' were no open, editable contracts to update.
                    If CInt(cmd.Parameters("@UCOUNT").Value) > 0 Then
                        Message.Information("Изменения внесены в базу данных.",
                                                                             $"Обновлено Учтенных контрактов (договоров): {cmd.Parameters("@UCOUNT").Value}.",
                                                                             "Перенос информации в Учтенные контракты (договоры)")

                    Else
                        Message.Warning("У Клиента Банка отсутствуют открытые для редактирования Учтенные контракты (договоры). Перенос данных невозможен.", "Перенос информации в Учтенные контракты (договоры)")
                    End If
                Case 10
                    Message.Error("Ошибка при переносе реквизитов Клиента Банка в Учтенные контракты (договоры).", "Перенос информации в Учтенные контракты (договоры)")
                Case 40
                    Message.Warning("Клиент Банка не обнаружен. Обновите список Клиентов Банка.", "Перенос информации в Учтенные контракты (договоры)")
                Case 50
                    Message.Warning("Необходимо указать тип Клиента Банка перед выполнением данной операции.", "Перенос информации в Учтенные контракты (договоры)")
                Case 100
                    Message.Error("Ошибка регистрации события редактирования Учтенного контракта (договора) в журнале событий.", "Перенос информации в Учтенные контракты (договоры)")
                Case Else
                    ' Unrecognised return codes are put into the error text so they can be traced.
                    Message.Error("Не удалось обновить информацию в Учтенных контрактах (договорах). Код ошибки: " & ret.ReturnValue & ".", "Перенос информации в Учтенные контракты (договоры)")
            End Select
        Else
            Message.Error("Не удалось обновить информацию в Учтенных контрактах (договорах).", ret.Error, "Перенос информации в Учтенные контракты (договоры)")
        End If

    End Sub


    ''' <summary>
    ''' Collects every problem into one message instead of stopping at the first. Returns False and
    ''' shows the warning if any problem is found.
    ''' </summary>
    Private Function CheckResidentRekvBeforMove() As Boolean

        Dim titl As String = "Перенос информации в УК невозможен." & Chr(13) & Chr(10) & "В основных реквизитах Клиента Банка содержится некорректная/неполная информация: " & Chr(13) & Chr(10)
        Dim msg As String = ""

        If Me.tbNAMER.Text.Trim.Length = 0 Then
            msg = Chr(13) & Chr(10) & "- Отсутствует наименование Клиента Банка"
        End If

        Dim ogrn As String = Me.tbOGRN.Text.Trim
        ' The length rule is skipped when the text is shorter than 3 characters or has "/" as its
        ' third character. "12345" is flagged, while a 13- or 15-character value passes.
        If ogrn.Length >= 3 AndAlso ogrn.Substring(2, 1) <> "/" AndAlso ogrn.Length <> 13 AndAlso ogrn.Length <> 15 Then
            msg = msg & Chr(13) & Chr(10) & "- ОГРН Клиента Банка указан не полностью. ОГРН Клиента Банка должен быть 13 или 15 символов"
        End If

        Dim gType As String = If(cmbTYPE.SelectedIndex = -1, "", cmbTYPE.SelectedValue)
        ' An empty DGREG field is replaced with gBaseDate, so gDGREG is never empty here.
        Dim gDGREG As String = CType(IIf(dateDGREG.Text.Trim.Length > 0, dateDGREG.Text.Trim, Format(gBaseDate, "dd.MM.yyyy")), String)
        ' The empty Then branch exempts type U clients registered before 01.07.2002 from the DGR
        ' date check. This matches GetPS14RegDate138I, which substitutes 01.07.2002 for them.
        ' Because of the plain And, FormatDateForEqual is called for every type, not just U.
        If gType = "U" And gDGREG.Length > 0 And FormatDateForEqual(gDGREG) < FormatDateForEqual("01.07.2002") Then
        Else
            If Me.dateDGR.Text.Trim.Length = 0 Then
                msg = msg & Chr(13) & Chr(10) & "- Укажите дату внесения записи в государственный реестр"
            ElseIf FormatDateForEqual(dateDGR.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                msg = msg & Chr(13) & Chr(10) & "- Дата внесения записи в государственный реестр превышает текущую дату"
            End If
        End If

        ' INN is optional, but if filled in it must be 10 or 12 characters after trimming. KPP
        ' below follows the same rule with 9 characters.
        If Me.tbINN.Text.Trim.Length > 0 AndAlso (Me.tbINN.Text.Trim.Length <> 10 And Me.tbINN.Text.Trim.Length <> 12) Then
            msg = msg & Chr(13) & Chr(10) & "- ИНН Клиента Банка должен состоять из 10 или 12 символов"
        End If

        If Me.tbKPP.Text.Trim.Length > 0 AndAlso Me.tbKPP.Text.Trim.Length <> 9 Then
            msg = msg & Chr(13) & Chr(10) & "- КПП Клиента Банка должен состоять из 9 символов"
        End If

        ' Every message line starts with a line break, so Trim is needed to tell "no problems"
        ' from an empty string.
        If msg.Trim.Length > 0 Then
            Message.Warning(titl & msg, "Перенос информации в Учтенные контракты (договоры)")
            Return False
        End If

        Return True

    End Function


    ''' <summary>
    ''' Soft validation before saving. For each finding it switches tab and asks the user. No
    ''' focuses the control and returns False. Yes moves on to the next check. True means every
    ''' check passed or was accepted by the user.
    ''' </summary>
    Private Function Check() As Boolean

        Dim gType As String = If(cmbTYPE.SelectedIndex = -1, "", cmbTYPE.SelectedValue)
        Dim gPR_REZ As String = If(cmbPR_REZ.SelectedIndex = -1, "", cmbPR_REZ.SelectedValue)

        ' SelectedIndex below 1 treats index 0 the same as no selection, and the check applies
        ' only while the combo is enabled.
        If cmbVID.Enabled = True And cmbVID.SelectedIndex < 1 Then
            tabsResident.SelectedTab = tabOsnovnie
            If Windows.Forms.DialogResult.No = Message.Question("Не указан вид деятельности Клиента Банка.",
                                                                "Продолжить выполнение операции?",
                                                                Me.Text) Then
                SelectTextInControl(cmbVID)
                Return False
            End If
        End If
        If cmbFLP_PRIZ.Enabled = True And cmbFLP_PRIZ.SelectedIndex < 1 Then
            tabsResident.SelectedTab = tabOsnovnie
            If Windows.Forms.DialogResult.No = Message.Question("Не указан тип физического лица, занимающегося частной практикой.",
                                                                "Продолжить выполнение операции?",
                                                                Me.Text) Then
                SelectTextInControl(cmbFLP_PRIZ)
                Return False
            End If
        End If
        ' In VB, And binds tighter than Or, so this reads as (R and the country is not "643") or
        ' (N and the country is "643"). It runs only when a country is selected.
        If cmbKSTR.SelectedIndex >= 0 _
            AndAlso (
            gPR_REZ = "R" And cmbKSTR.Text <> "643" Or
            gPR_REZ = "N" And cmbKSTR.Text = "643") Then
            tabsResident.SelectedTab = tabOsnovnie
            ' The question names the place-of-residence country for type F and the registration
            ' country for all other types.
            If Windows.Forms.DialogResult.No = Message.Question($"Страна {If(gType = "F", "места жительства", "регистрации")} не соответствует выбранному статусу Клиента Банка.",
                                                                "Продолжить выполнение операции?",
                                                                Me.Text) Then
                SelectTextInControl(cmbKSTR)
                Return False
            End If
        End If

        ' Parts of the registration address. Both checks below run only if at least one part is
        ' filled in.
        Dim AdrDescReg() As String = {Me.tbSUB.Text, Me.tbREGION.Text, Me.tbCITY.Text, Me.tbPUNKT.Text,
                                      Me.tbSTREET.Text, Me.tbHOUSE.Text, Me.tbKORPUS.Text, Me.tbOFFICE.Text, Me.tbINDEX.Text}

        ' Unless the OKATO text is exactly 45, 40 or 67, a partly filled address must have a city
        ' or settlement. Concatenating the two fields means either one is enough.
        If AdrDescReg.Any(Function(s) Not String.IsNullOrWhiteSpace(s)) And
           Not Me.cmbOKATO.Text = "45" And
           Not Me.cmbOKATO.Text = "40" And
           Not Me.cmbOKATO.Text = "67" And
           String.IsNullOrWhiteSpace(tbCITY.Text + tbPUNKT.Text) Then
            tabsResident.SelectedTab = tabAdress
            If Windows.Forms.DialogResult.No = Message.Question($"Не указан Город / Населенный пункт ({groupAdress.Text.ToLower()}).",
                                                                "Продолжить выполнение операции?",
                                                                groupAdress.Text) Then
                SelectTextInControl(Me.tbCITY)
                Return False
            End If

        End If

        ' When any address part is given, the assembled full address field must also be filled in.
        If String.IsNullOrWhiteSpace(Me.tbADRESS.Text) And AdrDescReg.Any(Function(s) Not String.IsNullOrWhiteSpace(s)) Then
            tabsResident.SelectedTab = tabAdress
            If Windows.Forms.DialogResult.No = Message.Question($"Не указан полный {groupAdress.Text.ToLower()}.",
                                                                "Продолжить выполнение операции?",
                                                                groupAdress.Text) Then
                SelectTextInControl(Me.tbADRESS)
                Return False
            End If
        End If


        ' Unlike the registration list, this list includes the country name, so choosing only a
        ' living-address country is enough to trigger the two checks below.
        Dim AdrDescLive() As String = {Me.cmbLIVE_KSTR_Name.Text, Me.tbLIVE_SUB.Text, Me.tbLIVE_REGION.Text,
                                       Me.tbLIVE_CITY.Text, Me.tbLIVE_PUNKT.Text, Me.tbLIVE_STREET.Text,
                                       Me.tbLIVE_HOUSE.Text, Me.tbLIVE_KORPUS.Text, Me.tbLIVE_OFFICE.Text,
                                       Me.tbLIVE_INDEX.Text}

        If AdrDescLive.Any(Function(s) Not String.IsNullOrWhiteSpace(s)) And
           Not Me.cmbLIVE_OKATO.Text = "45" And
           Not Me.cmbLIVE_OKATO.Text = "40" And
           Not Me.cmbLIVE_OKATO.Text = "67" And
           String.IsNullOrWhiteSpace(tbLIVE_CITY.Text + tbLIVE_PUNKT.Text) Then
            tabsResident.SelectedTab = tabAdress
            If Windows.Forms.DialogResult.No = Message.Question($"Не указан Город / Населенный пункт ({groupLiveAdress.Text.ToLower()}).",
                                                                "Продолжить выполнение операции?",
                                                                groupLiveAdress.Text) Then
                SelectTextInControl(Me.tbLIVE_CITY)
                Return False
            End If
        End If

        If String.IsNullOrWhiteSpace(Me.tbLIVE_ADRESS.Text) And AdrDescLive.Any(Function(la) Not String.IsNullOrWhiteSpace(la)) Then
            tabsResident.SelectedTab = tabAdress
            If Windows.Forms.DialogResult.No = Message.Question($"Не указан полный {groupLiveAdress.Text.ToLower()}.",
                                                                "Продолжить выполнение операции?",
                                                                groupLiveAdress.Text) Then
                SelectTextInControl(Me.tbLIVE_ADRESS)
                Return False
            End If
        End If

        ' Runs only when a network number is entered and differs from gUserNSet. Answering Yes
        ' continues to the database existence check below.
        If Not String.IsNullOrWhiteSpace(tbNSET.Text) AndAlso tbNSET.Text.Trim() <> Common.gUserNSet Then
            tabsResident.SelectedTab = tabDop
            If Windows.Forms.DialogResult.No = Message.Question("Сетевой номер Операциониста, в реквизитах Клиента Банка, не соответствует сетевому номеру Пользователя.",
                                                                "Продолжить выполнение операции?",
                                                                Me.Text) Then
                SelectTextInControl(tbNSET)
                Return False
            End If

            ' A database failure inside CheckExistNSet also returns False, so the user sees this
            ' question after the error message too.
            If CheckExistNSet(tbNSET.Text.Trim) = False Then
                tabsResident.SelectedTab = tabDop
                If Windows.Forms.DialogResult.No = Message.Question("Сетевой номер Операциониста, в реквизитах Клиента Банка, не соответствует ни одному сетевому номеру Пользователей системы, допущенных до работы с данным филиалом. Информация данного Клиента Банка будет доступна только Операционистам с сетевым номером 000.",
                                                                    "Продолжить выполнение операции?",
                                                                    Me.Text) Then
                    SelectTextInControl(tbNSET)
                    Return False
                End If
            End If
        End If

        Return True

    End Function


End Class
