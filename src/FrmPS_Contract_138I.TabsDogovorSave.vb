' Loads, validates and edits the parts of the deal passport form that cover the bank client, the
' signatories, the passport number and the linked contract, and sends the save button to the add
' or edit path. Client requisites and signatory lists come from stored procedures and land in the
' form's text boxes and combo boxes. Choosing a contract code fills tbKodContract and, when
' adding, asks the database for a new passport number. The contract buttons open dialogs, then
' reload the contract through Read_DOGOVOR using the shared fields _dog_id and _dog_npp.
' CheckResidentRekv returns False on the first failed check after opening the requisites tab and
' focusing the faulty field.
Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form


#Region " ВКЛАДКА 'РЕКВИЗИТЫ КЛИЕНТА БАНКА' "

    ' Заполнение вкладки: "РЕКВИЗИТЫ РЕЗИДЕНТА"
    Private Sub FillTabResidentRekvizit()

        Dim adp As SqlClient.SqlDataAdapter
        Dim DsSelectedResidentInfo As DataSet
        Dim STR_SQL_COMMAND As String


        ' A new DataSet on each call means Tables(0) holds only this query's result and no rows
        ' from earlier loads.
        DsSelectedResidentInfo = New DataSet

        Try

            ' Проверка наличия прав доступа к Резиденту

            STR_SQL_COMMAND = String.Format("EXECUTE RESIDENTS_SELECT_BY_ID @BANK_ID = {0}, @RESIDENT_ID = {1}, @NSET = @P_NSET", BCCAS.Current.Bank.ID, _resident_id)

            adp = New SqlClient.SqlDataAdapter(STR_SQL_COMMAND, Common.gConString)
            ' The user's set goes in as a real parameter, and a Nothing gUserNSet is sent as an
            ' empty string instead.
            adp.SelectCommand.Parameters.AddWithValue("@P_NSET", If(Common.gUserNSet, String.Empty))

            adp.SelectCommand.CommandTimeout = Common.gCommandTimeout

            adp.Fill(DsSelectedResidentInfo)

            ' With zero rows, every requisite box keeps its previous text, because the method
            ' returns right after the message.
            If DsSelectedResidentInfo.Tables(0).Rows.Count <= 0 Then
                Common.MsgError("Выберите Клиента Банка.", Me.Text)
                Exit Sub
            End If

            ' Наименование Резидента
            If IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("NAMER")) Then
                ' Each field below follows the same pattern: DBNull gives an empty box, and any
                ' other value is converted to text and trimmed.
                Me.tbNameR.Text = ""
            Else
                Me.tbNameR.Text = Trim(DsSelectedResidentInfo.Tables(0).Rows(0).Item("NAMER"))
            End If
            '"SUB"
            If IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("SUB")) Then
                Me.tbSub.Text = ""
            Else
                Me.tbSub.Text = Trim(DsSelectedResidentInfo.Tables(0).Rows(0).Item("SUB"))
            End If

            ' Область
            If IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("REGION")) Then
                Me.tbRegion.Text = ""
            Else
                Me.tbRegion.Text = Trim(DsSelectedResidentInfo.Tables(0).Rows(0).Item("REGION"))
            End If

            ' Город
            If IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("CITY")) Then
                Me.tbCity.Text = ""
            Else
                Me.tbCity.Text = Trim(DsSelectedResidentInfo.Tables(0).Rows(0).Item("CITY"))
            End If


            ' Страна (нас. пункт)
            If IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("PUNKT")) Then
                Me.tbPunkt.Text = ""
            Else
                Me.tbPunkt.Text = Trim(DsSelectedResidentInfo.Tables(0).Rows(0).Item("PUNKT"))
            End If

            ' Улица
            If IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("STREET")) Then
                Me.tbStreet.Text = ""
            Else
                Me.tbStreet.Text = Trim(DsSelectedResidentInfo.Tables(0).Rows(0).Item("STREET"))
            End If

            ' Дом/Здание
            If IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("HOUSE")) Then
                Me.tbHouse.Text = ""
            Else
                Me.tbHouse.Text = Trim(DsSelectedResidentInfo.Tables(0).Rows(0).Item("HOUSE"))
            End If

            ' Корпус
            If IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("KORPUS")) Then
                Me.tbKorpus.Text = ""
            Else
                Me.tbKorpus.Text = Trim(DsSelectedResidentInfo.Tables(0).Rows(0).Item("KORPUS"))
            End If

            ' Офис/Квартира
            If IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("OFFICE")) Then
                Me.tbOffice.Text = ""
            Else
                Me.tbOffice.Text = Trim(DsSelectedResidentInfo.Tables(0).Rows(0).Item("OFFICE"))
            End If


            ' ОГРН
            If IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("OGRN")) Then
                Me.tbOGRN.Text = ""
            Else
                Me.tbOGRN.Text = Trim(DsSelectedResidentInfo.Tables(0).Rows(0).Item("OGRN"))
            End If

            ' СВЕДЕНИЯ О РЕГИСТРАЦИИ РЕЗИДЕНТА
            Dim rezidentType As String = DsSelectedResidentInfo.Tables(0).Rows(0).Item("TYPE").ToString
            ' Both registration dates become "dd.MM.yyyy" strings, or empty strings for DBNull.
            ' With the resident TYPE they go to FrmRESIDENT.GetPS14RegDate138I, and its result is
            ' shown as-is in tbDGR, so the dates are not shown directly.
            Dim DGR As String = If(IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("DGR")), "", Format(DsSelectedResidentInfo.Tables(0).Rows(0).Item("DGR"), "dd.MM.yyyy"))
            Dim DGREG As String = If(IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("DGREG")), "", Format(DsSelectedResidentInfo.Tables(0).Rows(0).Item("DGREG"), "dd.MM.yyyy"))
            Me.tbDGR.Text = FrmRESIDENT.GetPS14RegDate138I(rezidentType, DGR, DGREG)

            ' ИНН
            If IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("INN")) Then
                Me.tbINN.Text = ""
            Else
                Me.tbINN.Text = Trim(DsSelectedResidentInfo.Tables(0).Rows(0).Item("INN"))
            End If

            ' КПП
            If IsDBNull(DsSelectedResidentInfo.Tables(0).Rows(0).Item("KPP")) Then
                Me.tbKPP.Text = ""
            Else
                Me.tbKPP.Text = Trim(DsSelectedResidentInfo.Tables(0).Rows(0).Item("KPP"))
            End If

        Catch ex As Exception
            ' Any failure, such as a connection error, a missing column or a bad conversion, shows
            ' the full exception text. Boxes filled before the failing field keep their new
            ' values.
            Common.MsgError("Ошибка чтения информации из таблицы RESIDENTS." & Microsoft.VisualBasic.vbNewLine & ex.ToString, Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub

#End Region

#Region " ВКЛАДКА 'ПОДПИСИ' "

    ' Заполнение вкладки: "ПОДПИСИ ОТВЕТСТВЕННЫХ ЛИЦ"
    Private Sub FillTabPodpisi()

        Dim adp As SqlClient.SqlDataAdapter
        Dim i As Integer

        Try

            ' 4.1.B. Список уполномоченных лиц Банка
            adp = New SqlClient.SqlDataAdapter("EXECUTE UPOLNOMB_SELECT @BANK_ID = " & BCCAS.Current.Bank.ID.ToString & _
                                               ",                         @PR_PS   = '*'" & _
                                               ",                         @BLOCK   = '*' ", gConString)
            ' Clearing drops rows from earlier fills of this form-level dataset, so the loop below
            ' sees only the current bank's list.
            DS_UpolnomBID.Clear()

            adp.SelectCommand.CommandTimeout = Common.gCommandTimeout

            ' The rows go into a table named UPOLNOMB, and the loop reads it as Tables(0), so it
            ' must be the first table in the dataset.
            adp.Fill(DS_UpolnomBID, "UPOLNOMB")

            If DS_UpolnomBID.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS_UpolnomBID.Tables(0).Rows.Count - 1
                    ' Names are appended in row order, so the bank signatory combo lists FIO
                    ' values as the procedure returned them.
                    Me.cmbFIOUpolnomB.Items.Add(DS_UpolnomBID.Tables(0).Rows(i).Item("FIO"))
                Next
            End If

        Catch ex As Exception
            ' Exit Sub here also skips the client signatory load below, leaving both client combos
            ' unfilled.
            Common.MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbNewLine & ex.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try

        Try
            ' 4.7. Список уполномоченных лиц Клиента Банка
            adp = New SqlClient.SqlDataAdapter("EXECUTE UPOLNOMR_SELECT @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
                                               ",                         @RESIDENT_ID = " & _resident_id.ToString & _
                                               ",                         @BLOCK       = '*' ", gConString)

            adp.SelectCommand.CommandTimeout = Common.gCommandTimeout

            ' @BLOCK = '*' is passed as for the bank list, and the result is keyed by both the
            ' bank and the current resident.
            adp.Fill(DS_UpolnomRID, "UPOLNOMR")

            If DS_UpolnomRID.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS_UpolnomRID.Tables(0).Rows.Count - 1
                    ' Both client signatory combos get the same list, so either signer can be
                    ' chosen from all of the client's authorised persons.
                    Me.cmbFIOUpolnomR1.Items.Add(DS_UpolnomRID.Tables(0).Rows(i).Item("FIO"))
                    Me.cmbFIOUpolnomR2.Items.Add(DS_UpolnomRID.Tables(0).Rows(i).Item("FIO"))
                Next
            End If

        Catch ex As Exception
            Common.MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & vbNewLine & ex.ToString, Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub

#End Region

    Private Sub cmbKodContract_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKodContract.SelectedIndexChanged
        ' Обработка события изменения значения списка: "Период предоставления услуг..."

        Dim ds As DataSet
        Dim adp As SqlClient.SqlDataAdapter
        Dim strKodContract_TYPE As String

        ds = New DataSet
        strKodContract_TYPE = ""

        ' Items starting with "<" are placeholders such as "<Не выбран>", and selecting one does
        ' nothing.
        If Mid$(cmbKodContract.Text, 1, 1) <> "<" Then

            ' Первый элемент == "<Не выбран>" => удалить его из списка.
            If Mid$(cmbKodContract.Items(0), 1, 1) = "<" Then
                ' Once a real code is picked, a leading placeholder is removed so it cannot be
                ' chosen again.
                cmbKodContract.Items.RemoveAt(0)
            End If

            ' Установка "Способ взаимодействия Сторон..." по "Период предоставления услуг..."
            If cmbKodContract.Text.Trim.Length > 0 Then
                ' The code is the item's first character. For example, an item starting "1" puts
                ' "1" into tbKodContract, and the same value becomes @P_TYPE for numbering.
                strKodContract_TYPE = Mid(cmbKodContract.Text, 1, 1)
                ' Установка "Способ взаимодействия Сторон".
                tbKodContract.Text = strKodContract_TYPE
            End If

            ' Only a new passport gets a generated number; in edit mode, changing the code leaves
            ' tbN_PS untouched.
            If _userOperation = Action.Add Then
                Try
                    ' MAKE_N_PS gets the bank, the type character as a parameter and the base date
                    ' formatted for SQL. The first column of the first row is used as the number.
                    adp = New SqlClient.SqlDataAdapter("EXECUTE MAKE_N_PS " & _
                                                       " @BANK_ID   = " & BCCAS.Current.Bank.ID.ToString & _
                                                       ", @TYPE      = @P_TYPE" & _
                                                       ", @BASE_DATE = " & Common.FormatDateForSQL(Format(gBaseDate, "dd.MM.yyyy")), gConString)
                    adp.SelectCommand.Parameters.AddWithValue("@P_TYPE", strKodContract_TYPE)

                    adp.SelectCommand.CommandTimeout = Common.gCommandTimeout

                    adp.Fill(ds)

                    If ds.Tables(0).Rows.Count <= 0 Then
                        Common.MsgError("Ошибка при формировании № Паспорта сделки.", Me.Text)
                        Exit Sub
                    End If

                    Me.tbN_PS.Text = Trim(ds.Tables(0).Rows(0).Item(0))

                    ' Selects the four characters starting at index 4, so typing replaces the
                    ' fifth to eighth characters of the generated number.
                    Me.tbN_PS.Select(4, 4)

                Catch ex As Exception
                    ' If numbering fails, the box gets a fallback built from the base date: the
                    ' last two digits of the year followed by the month padded to two digits. For
                    ' example, month 3 becomes "03" after the year digits.
                    Me.tbN_PS.Text = Strings.Right(gBaseDate.Year.ToString.PadLeft(4, "0"), 2) & gBaseDate.Month.ToString.PadLeft(2, "0").Substring(0, 2)
                Finally
                    gConString.Close()
                End Try

            End If

        End If


    End Sub

    Private Sub BtnAutor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAutor.Click
        ' Обработка события изменения авторизации Паспорта сделки.

        Dim ViolationCode As Integer = 0

        ' A violation code of 3 blocks authorisation completely. Every other code lets the toggle
        ' go ahead.
        ViolationCode = CheckViolations()
        If ViolationCode <> 3 Then

            ' The full number is built as N_PS/RegN1/RegN2/KodContract/Rezerv. The last argument
            ' is True while the button offers to authorise and False while it offers to cancel, so
            ' the button text serves as the state flag.
            If My.Forms.FrmMDI_UK.Authorise(_resident_id, _ps_id, Me.tbN_PS.Text + "/" + Me.tbRegN1.Text.Trim + "/" + Me.tbRegN2.Text.Trim + "/" + Me.tbKodContract.Text.Trim + "/" + Me.cmbRezerv.Text.Trim, BtnAutor.Text = "Авторизовать") Then

                If BtnAutor.Text = "Авторизовать" Then
                    BtnAutor.Text = "Отменить авторизацию"
                    ' The authorisation time is read back from the stored passport, not taken from
                    ' the clock, so the form shows the saved value.
                    Me.tbD_AUTHORISE.Text = Format(CDate(VK.Read_PS_REKV_by_ID(_resident_id, _ps_id, "D_AUTHORISE")), "dd.MM.yyyy HH:mm")
                Else
                    BtnAutor.Text = "Авторизовать"
                    Me.tbD_AUTHORISE.Text = ""
                End If

                ' Code 1 records a violation for this passport after either a successful
                ' authorisation or a successful cancellation.
                If ViolationCode = 1 Then
                    ViolationAdd(_ps_id.ToString)
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Validates the client requisites in a fixed order and stops at the first failure. The
    ''' registration date cross-check asks the user instead of refusing, and answering No makes the
    ''' result False.
    ''' </summary>
    Private Function CheckResidentRekv() As Boolean

        ' Setting False first makes every Exit Function below report failure; only reaching the
        ' end returns True.
        CheckResidentRekv = False

        '    4.1. Входящие документы Банка
        ' Наименование клиента Банка Пункт B4.1
        If Me.tbNameR.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует наименование Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
            Me.TabPS_Contract.SelectedTab = Me.TabResidentRekvizit
            Me.tbNameR.Focus()
            Exit Function
        End If

        ' The length rule is skipped when OGRN is empty or has "/" as its third character.
        ' Otherwise, it must be exactly 13 or 15 characters after trimming, so a 14-character
        ' value or a 2-character value is rejected.
        If Len(Trim(Me.tbOGRN.Text)) > 0 AndAlso (Me.tbOGRN.Text.Trim.Length < 3 OrElse Mid$(Me.tbOGRN.Text.Trim, 3, 1) <> "/") Then
            If Len(Trim(Me.tbOGRN.Text)) <> 13 And Len(Trim(Me.tbOGRN.Text)) <> 15 Then

                Beep()
                MsgBox("ОГРН Клиента Банка указан не полностью." & vbNewLine & _
                       "ОГРН Клиента Банка должен быть 13 или 15 символов.", MsgBoxStyle.Exclamation, Me.Text)

                Me.TabPS_Contract.SelectedTab = Me.TabResidentRekvizit
                Me.tbOGRN.Focus()

                Exit Function
            End If
        End If

        Dim strD_Priv_PS = ""

        ' The last row of GridPerevod supplies the latest transfer date, and an empty grid leaves
        ' strD_Priv_PS empty.
        If GridPerevod.RowCount > 0 Then
            strD_Priv_PS = GridPerevod.Item("D_OFORM_PEREVOD", GridPerevod.Rows.Count - 1).FormattedValue.ToString.Trim
        End If

        ' The registration date cross-check runs only if the passport date, the latest transfer
        ' date or the modification date is on or after a fixed cutoff. FormatDateForEqual turns
        ' the text dates into comparable values, and each AndAlso guards its own empty text.
        If (Me.tbD_PS.Text.Length > 0 AndAlso Common.FormatDateForEqual(Me.tbD_PS.Text) >= Common.FormatDateForEqual("23.02.2015")) Or _
        (strD_Priv_PS.Length > 0 AndAlso Common.FormatDateForEqual(strD_Priv_PS) >= Common.FormatDateForEqual("23.02.2015")) Or _
        (Me.tbD_PS_MOD.Text.Length > 0 AndAlso Common.FormatDateForEqual(Me.tbD_PS_MOD.Text) >= Common.FormatDateForEqual("23.02.2015")) Then

            Dim oValue As Object = ""
            Dim rezidentType As String = VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "TYPE")

            If rezidentType = "U" Or rezidentType = "I" Or rezidentType = "P" Then

                oValue = VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "DGR")
                ' An empty stored value gives an empty DGR string instead of a formatted date, and
                ' DGREG below works the same way.
                Dim DGR As String = IIf(oValue.ToString.Length > 0, Format(oValue, "dd.MM.yyyy"), "")

                oValue = VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "DGREG")
                Dim DGREG As String = IIf(oValue.ToString.Length > 0, Format(oValue, "dd.MM.yyyy"), "")

                Dim tbDGR_TEXT As String = Me.tbDGR.Text

                Dim DGR_REG_DATE As String = ""
                DGR_REG_DATE = FrmRESIDENT.GetPS14RegDate138I(rezidentType, DGR, DGREG)
                ' If no date can be derived from the stored data, the user is asked whether to
                ' continue. No returns False, and Yes moves on to the remaining checks.
                If DGR_REG_DATE.Length = 0 Then
                    ' The extra warning line appears only when the form already shows a date in
                    ' tbDGR.
                    If BCCAS.Message.Question("Для текущего Клиента Банка по данным справочника Клиентов Банка не удалось определить значение поля ""1.4. Дата внесения записи в государственный реестр"" формы ПС." & Microsoft.VisualBasic.vbNewLine & Microsoft.VisualBasic.vbNewLine & _
                                                            IIf(tbDGR_TEXT.Length > 0, "Дата, указанная в ПС, может быть некорректной." & Microsoft.VisualBasic.vbNewLine & Microsoft.VisualBasic.vbNewLine, "") & _
                                                            "Воспользуйтесь следующими рекомендациями до или после коррекции информации ПС:" & Microsoft.VisualBasic.vbNewLine & _
                                                            "1. Заполните данные о государственной регистрации Клиента Банка в режиме коррекции Клиента Банка;" & Microsoft.VisualBasic.vbNewLine & _
                                                            "2. Перенесите информацию Клиента Банка в ПС.", "Продолжить коррекцию информации ПС?", Text, False) = Windows.Forms.DialogResult.No Then

                        Exit Function

                    End If

                Else

                    ' A derived date that differs from the form's text triggers the same
                    ' continue-or-stop question. An exact text match passes silently.
                    If DGR_REG_DATE <> tbDGR_TEXT Then
                        If BCCAS.Message.Question("Для текущего Клиента Банка данные о государственной регистрации Клиента Банка, указанные в справочнике Клиентов Банка, не совпадают со значением поля ""1.4. Дата внесения записи в государственный реестр"" формы ПС." & Microsoft.VisualBasic.vbNewLine & Microsoft.VisualBasic.vbNewLine & _
                                                  "Воспользуйтесь следующими рекомендациями до или после коррекции информации ПС:" & Microsoft.VisualBasic.vbNewLine & _
                                                  "1. Проверьте корректность данных о государственной регистрации Клиента Банка в режиме коррекции Клиента Банка;" & Microsoft.VisualBasic.vbNewLine & _
                                                  "2. Перенесите информацию Клиента Банка в ПС.", "Продолжить коррекцию информации ПС?", Text, False) = Windows.Forms.DialogResult.No Then

                            Exit Function

                        End If
                    End If
                End If
            End If
        End If

        ' The registration date is compared with gBaseDate, not the system clock, and a later date
        ' is rejected. Because of ElseIf, KPP is checked only after the date passes.
        If (Me.tbDGR.Text.Length > 0 AndAlso Common.FormatDateForEqual(Me.tbDGR.Text.Trim) > Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy"))) Then
            Beep()
            MsgBox("Дата внесения записи в гос. реестр превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            Me.TabPS_Contract.SelectedTab = Me.TabResidentRekvizit
            Me.tbDGR.Focus()
            Exit Function
            ' КПП
        ElseIf Me.tbKPP.Text.Trim.Length > 0 AndAlso Me.tbKPP.Text.Trim.Length <> 9 Then
            Beep()
            MsgBox("КПП Клиента Банка указан не полностью." & vbNewLine & _
                   "КПП Клиента Банка должен состоять из 9 символов.", MsgBoxStyle.Exclamation, Me.Text)
            Me.TabPS_Contract.SelectedTab = Me.TabResidentRekvizit
            Me.tbKPP.Focus()
            Exit Function
        End If

        CheckResidentRekv = True

    End Function

    Private Sub BtnPS_MOD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPS_MOD.Click
        ' Обработка события нажатия кнопки: "Коррекция" (Блок "Флаг коррекции...")
        Dim frmMod As New FrmPS_MOD(_resident_id, _ps_id, PrReadOnly, True)

        ' Передадим в форму "FrmPS_MOD" дату 1-ой записи в ПС.
        '------------------------------------------------------
        FrmPS_MOD.DOGOVOR_D_END = BCCAS.Convert.[Date].FromString(Me.tbD_END.Text, "dd.MM.yyyy")
        ' Both values are set through the type name FrmPS_MOD before the dialog opens, not through
        ' frmMod. D_PS is passed as trimmed text.
        FrmPS_MOD.D_PS = Me.tbD_PS.Text.Trim

        frmMod.ShowDialog()

        ' The latest modification info is reread after the dialog closes, whatever the dialog's
        ' outcome.
        Read_Last_Pereof_PS()
    End Sub

#Region " ВКЛАДКА 'ДОГОВОРЫ B4.12 (форма 138-И)' "

    ' Поиск Договора по реквизитам
    Private Sub btnFindDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click

        ' The selection form gets the current contract keys, or 0 when none is set. It also gets
        ' the contract code's first digit as an integer: a code starting "2" gives 2, and "<Не
        ' выбран>" or empty text gives -1.
        Dim frmDS As New FrmDogovorSelection(MDI.MDIForm.UK, _resident_id, _ps_id, IIf(_dog_id > 0, _dog_id, 0), IIf(_dog_npp > 0, _dog_npp, 0), _
                                             If(Me.cmbKodContract.Text.Length > 0 AndAlso Me.cmbKodContract.Text.Substring(0, 1) Like "[0-9]", CInt(Me.cmbKodContract.Text.Substring(0, 1)), -1))
        Dim dogInfo As DataGridViewRow

        frmDS.ShowDialog()

        dogInfo = frmDS.DOGOVOR_INFO

        ' Nothing means the dialog was closed without a choice, and the linked contract stays as
        ' it was.
        If Not (dogInfo Is Nothing) Then
            ' The contract is reloaded only when none was linked or the chosen DOG_ID or DOG_NPP
            ' differs. Picking the same contract again changes nothing.
            If _dog_id = 0 Or (CInt(dogInfo.Cells("DOG_ID").FormattedValue) <> _dog_id) Or (CInt(dogInfo.Cells("DOG_NPP").FormattedValue) <> _dog_npp) Then

                _dog_id = CInt(dogInfo.Cells("DOG_ID").FormattedValue)
                _dog_npp = CInt(dogInfo.Cells("DOG_NPP").FormattedValue)
                ' Unlike the keys, the contract type is stored as given, with no numeric
                ' conversion.
                _dog_type = dogInfo.Cells("VID_KONTR").FormattedValue

                Read_DOGOVOR(False)

            End If
        End If

    End Sub

    Private Sub BtnClrDogovor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClrDogovor.Click

        ' Обнулить значение Договора B4.12
        _dog_id = 0
        _dog_npp = 0

        ' Сведения о местонахождении Нерезидента (код страны)
        Me.tbInPartner.Text = ""
        Me.tbCountry.Text = ""
        Me.tbKod.Text = ""

        ' Runs after the partner boxes are cleared and both contract keys are already zero.
        READ_DOGOVOR_IN_PART(False)

        Me.tbN_KONTR.Text = ""
        Me.tbD_KONTR.Text = ""
        Me.tbN_DOPSOGL.Text = ""
        Me.tbD_DOPSOGL.Text = ""
        Me.tbKVALK.Text = ""
        Me.tbNameValw.Text = ""
        Me.tbSUMK.Text = ""
        Me.tbD_END.Text = ""

        '4.12.4.4. Вид услуг Сделки B4.12.6
        Me.cmbVID_USLUG.Text = ""

    End Sub

    Private Sub tbN_PS_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_PS.Validated
        ' Upper-cases whatever the user typed once validation passes; for example, "ab" becomes
        ' "AB".
        tbN_PS.Text = tbN_PS.Text.ToUpper
    End Sub

    Private Sub btnSelectVID_USLUG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectVID_USLUG.Click
        Dim frm As New FrmVidopOrVid_Uslug("01.10.2012", "")

        ' 4.12.4.4. Вид услуг Сделки B4.12.6
        sKOD = ""
        If Me.cmbVID_USLUG.Text.Trim.Length > 0 Then
            frm.sKODForFind = Me.cmbVID_USLUG.Text.Trim
        Else
            frm.sKODForFind = ""
        End If

        frm.Tag = "List_VID_USLUG"
        frm.ShowDialog()

        If sKOD.Trim.Length > 0 Then
            Me.cmbVID_USLUG.Text = sKOD
        End If
    End Sub

#End Region

    Private Sub btnAddDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddDogovor.Click
        DOGOVORAdd()
    End Sub

    Private Sub DOGOVORAdd()
        ' Insert mode passes the current contract keys and the trimmed contract code.
        Dim frmDD As New FrmDOGOVOR_Contract(Action.Insert, _resident_id, _dog_id, _dog_npp, True, Me.tbKodContract.Text.Trim, True)
        frmDD.ShowDialog()

        ' Both new keys must be positive. Otherwise the dialog is treated as cancelled and the
        ' current contract is kept.
        If frmDD.NewDOG_ID > 0 And frmDD.NewDOG_NPP > 0 Then

            ' Проверка не требуется, так как сразу вставляется новая запись
            If _dog_id <> frmDD.NewDOG_ID Or _dog_npp <> frmDD.NewDOG_NPP Then

                _dog_id = frmDD.NewDOG_ID
                _dog_npp = frmDD.NewDOG_NPP

                Read_DOGOVOR(False)
            End If
        End If
    End Sub

    Private Sub btnEditDogovor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditDogovor.Click
        DOGOVOREdit()
    End Sub

    Private Sub DOGOVOREdit()
        Dim frmDD As New FrmDOGOVOR_Contract(Action.Edit, _resident_id, _dog_id, _dog_npp, True, "", True)
        frmDD.ShowDialog()
        ' Reloads whatever the dialog's outcome, so saved edits appear on the form.
        Read_DOGOVOR(False)
    End Sub

    Private Sub cmbSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSave.Click
        ' A resident id of zero or below stops the save before either the add or the edit path
        ' runs.
        If _resident_id <= 0 Or _resident_id = 0 Then
            MsgBox("Выберите Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        ' The form's operation mode picks the path: Action.Add inserts a new passport, and any
        ' other mode edits the existing one.
        If _userOperation = Action.Add Then
            PS_ADD()
        Else
            PS_EDIT()
        End If

    End Sub


    Private Sub btnFillNAMEB_OFORM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFillNAMEB_OFORM.Click
        Dim frm As New FrmBankSelectName
        ' NameBank is copied only when the dialog closes with OK, so a cancel leaves tbNAMEB_OFORM
        ' unchanged.
        If frm.ShowDialog = DialogResult.OK Then
            Me.tbNAMEB_OFORM.Text = frm.NameBank
        End If
    End Sub

    Private Sub btnAddPerevod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPerevod.Click
        PS_PEREVOD_ADD()

        ' Only when chkPerevod is checked and the grid has exactly two rows after the add does row
        ' 1 open for editing with RowWithD_PEREVOD. The current row then moves back to 0.
        If (chkPerevod.Checked And GridPerevod.Rows.Count = 2) Then
            GridPerevod.SetCurrentRow(1)
            GridPerevod.EditRow(GridPerevod.CurrentRow.Index, RowWithD_PEREVOD)
            GridPerevod.SetCurrentRow(0)
        End If
    End Sub

End Class
