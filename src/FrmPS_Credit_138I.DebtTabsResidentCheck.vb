' Backs part of a credit deal passport form. Picking a contract kind fills in its code and, when a
' new passport is being created, asks MAKE_N_PS for the passport number. Switching tabs loads each
' tab's data when it is needed. The authorise button flips the authorisation state, and
' CheckResidentRekv validates the client's details. The ZADOL grid is loaded, styled and
' reselected through the shared ZadolCount. The dialog buttons pick a contract, which Read_DOGOVOR
' then loads into the fields. The methods share _resident_id, _ps_id, _dog_id, _dog_npp, _dog_type
' and _userOperation, and each SqlDataAdapter query here closes gConString in its Finally block.
#Region "Imports"

Imports System
Imports System.IO
Imports Microsoft.VisualBasic
Imports System.ComponentModel
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Exception


#End Region

Partial Public Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

#Region " ТАБЛИЦА ЗАДОЛЖНОСТЕЙ "

    ''' <summary>
    ''' Reacts to a new contract kind choice. The first character of the chosen item is the kind
    ''' code, and it is copied into tbKodContract. Only in create mode is a passport number
    ''' requested from MAKE_N_PS for that kind and the base date. Items beginning with "&lt;" are
    ''' treated as the empty placeholder entry.
    ''' </summary>
    Private Sub cmbKodContract_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKodContract.SelectedIndexChanged

        Dim ds1 As New DataSet
        Dim vtype As String = ""


        ' If the placeholder itself is selected, nothing is done.
        If cmbKodContract.Text.Substring(0, 1) <> "<" Then

            ' Удаляем пустую строку в списке выбора вида договора
            If cmbKodContract.Items.Item(0).ToString.Substring(0, 1) = "<" Then
                ' Once a real kind is chosen, the placeholder at index 0 is removed so it cannot
                ' be picked again.
                cmbKodContract.Items.RemoveAt(0)
            End If
            ' ------------------------------------------------------

            ' Читаем код вида договора
            If cmbKodContract.Text.Trim.Length > 0 Then
                ' Mid$ is 1-based, so this takes the first character. For example, an item "1 ..."
                ' gives the kind "1".
                vtype = Mid$(cmbKodContract.Text, 1, 1)
                tbKodContract.Text = vtype
            End If
            ' ------------------------

            If _userOperation = Action.Create Then
                Try
                    ' The bank ID and the formatted base date are concatenated into the command
                    ' text, while the contract kind goes in as the @TYPE parameter.
                    Dim da1 = New SqlDataAdapter( _
                              "EXECUTE MAKE_N_PS  @BANK_ID   = " & BCCAS.Current.Bank.ID.ToString & _
                            ", @TYPE      = @TYPE" & _
                            ", @BASE_DATE = " & Common.FormatDateForSQL(Format(gBaseDate, "dd.MM.yyyy")), Common.gConString)
                    da1.SelectCommand.Parameters.AddWithValue("@TYPE", vtype)
                    da1.SelectCommand.CommandTimeout = gCommandTimeout
                    da1.Fill(ds1)

                    ' Проверка на корректное чтение базы
                    If ds1.Tables(0).Rows.Count <= 0 Then
                        ' An empty result counts as a failure to build the number; tbN_PS is left
                        ' unchanged.
                        MsgError("Ошибка при формировании № Паспорта сделки.", Me.Text)
                        Exit Sub
                    End If
                    ' The generated number is the first column of the first returned row.
                    tbN_PS.Text = Trim(ds1.Tables(0).Rows(0).Item(0))

                    ' Устанавливаем курсор в конце месяца
                    tbN_PS.Select(4, 4)

                Catch exp As Exception
                    ' При ошибке вывод даты из глобальной переменной
                    tbN_PS.Text = gBaseDate.Year.ToString.PadLeft(4, "0").Substring(2, 2) & gBaseDate.Month.ToString.PadLeft(2, "0").Substring(0, 2)
                Finally
                    ' Runs on success, on the early Exit Sub and after an exception alike.
                    gConString.Close()
                End Try

            End If

        End If

    End Sub


#End Region

#Region " Табулирование "

    ''' <summary>
    ''' Loads the selected tab's contents on demand. The repayment schedule tab re-reads its
    ''' currency lists and schedule on every visit. The payment and confirmation grids are read only
    ''' while they are still empty, so returning to them does not reload. The debt tab is read only
    ''' when the form is not creating a new passport.
    ''' </summary>
    Private Sub TabPS_Credit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabPS_Credit.SelectedIndexChanged

        ' The tab is matched by name, ignoring case. A disabled repayment tab loads nothing.
        If TabPS_Credit.SelectedTab.Name.Trim.ToUpper = "TabGRAF_VOZVRAT".Trim.ToUpper And TabGRAF_VOZVRAT.Enabled Then
            ' Both currency combos are cleared first so that PSVALWRead does not append to old
            ' entries.
            cmbVALK_VOZV.Items.Clear()
            cmbNameVALK_VOZV.Items.Clear()

            ' Устанавливаем валюту выплаты как ВБК
            If VK.PSVALWRead(_resident_id, _ps_id, cmbVALK_VOZV, cmbNameVALK_VOZV) = 0 Then
                ' When PSVALWRead returns 0, the selection and text are cleared so no stale
                ' currency stays visible.
                cmbVALK_VOZV.SelectedIndex = -1
                cmbVALK_VOZV.Text = ""
            End If
            Read_GRAF_VOZVR()
        End If

        If (TabPS_Credit.SelectedTab Is TabOplata_VBK) Then
            ' RowCount 0 is the only trigger, so after a first load the grid keeps its rows until
            ' something else clears it.
            If gridOplata_VBK.RowCount = 0 Then READ_OPLATA_VBK()
        End If

        ' Читаем значения полей закладки <<Суммы конфирмации>> при переходе на эту закладку при просмотре операционного дня
        If (TabPS_Credit.SelectedTab Is TabSPR_CONFIRM_VBK) Then
            If gridSPR_CONFIRM_VBK.RowCount = 0 Then READ_SPR_CONFIRM_VBK()
        End If

        If TabPS_Credit.SelectedTab Is TabZadol Then
            If _userOperation <> Action.Create Then
                Zadol()
            End If
        End If

    End Sub
#End Region

#Region " Button Om123 "
    ''' <summary>
    ''' Toggles the passport's authorisation. CheckViolations runs first; result 3 stops everything.
    ''' The button caption acts as the state: "Авторизовать" means the passport is not yet
    ''' authorised, and that comparison is passed to Authorise as the direction. If Authorise
    ''' returns False, the form is left as it was.
    ''' </summary>
    Private Sub BtnAutor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAutor.Click
        Dim vPrizn As Integer = 0

        ' A result of 1 lets the toggle go ahead, but the violation is recorded afterwards through
        ' ViolationAdd.
        vPrizn = CheckViolations()
        If vPrizn = 3 Then
            Exit Sub
        End If
        ' -------------------------------------------------

        If Not My.Forms.FrmMDI_UK.Authorise(_resident_id, _ps_id, _
                                    (tbN_PS.Text & "/" & tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim & "/" & _
                                     tbKodContract.Text.Trim & "/" & cmbRezerv.Text.Trim), (BtnAutor.Text = "Авторизовать")) Then
            Exit Sub
        End If

        If BtnAutor.Text = "Авторизовать" Then
            BtnAutor.Text = "Отменить авторизацию"
            ' After authorising, the stored D_AUTHORISE time is read back from the database rather
            ' than taken from the local clock.
            tbD_AUTHORISE.Text = Format(CDate(VK.Read_PS_REKV_by_ID(_resident_id, _ps_id, "D_AUTHORISE")), "dd.MM.yyyy HH:mm")
        Else
            BtnAutor.Text = "Авторизовать"
            tbD_AUTHORISE.Text = ""
        End If

        If vPrizn = 1 Then
            ' Runs only after a successful toggle in either direction.
            ViolationAdd(_ps_id.ToString())
        End If

    End Sub

#Region " Проверка полноты введенныых реквизитов резидента "
    ''' <summary>
    ''' Returns True only if every check passes. On the first failing check, the user is warned, the
    ''' resident tab is usually shown with the offending field focused, and False is returned. The
    ''' registration-date questions do not switch tabs; answering No there also returns False.
    ''' </summary>
    Private Function CheckResidentRekv() As Boolean

        CheckResidentRekv = False

        'Проверяем обязательный реквизит формы - Наименование Клиента Банка
        If tbNameR.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует наименование Клиента Банка.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabResidentRekvizit
            tbNameR.Focus()
            Exit Function
        End If

        ' An empty OGRN is allowed. A non-empty one must be 13 or 15 characters unless its third
        ' character is "/". For example, "12/3" skips the length rule, "123456" fails it, and a
        ' one- or two-character value always fails through the Else branch.
        If Len(Trim(tbOGRN.Text)) > 0 Then
            If tbOGRN.Text.Trim.Length >= 3 Then
                If tbOGRN.Text.Trim.Substring(2, 1) <> "/" Then
                    If (Len(Trim(tbOGRN.Text)) <> 13 And Len(Trim(tbOGRN.Text)) <> 15) Then
                        Beep()
                        MsgBox("ОГРН Клиента Банка указан не полностью." & vbCrLf & _
                               "ОГРН Клиента Банка должен быть 13 или 15 символов.", MsgBoxStyle.Exclamation, Me.Text)
                        TabPS_Credit.SelectedTab = TabResidentRekvizit
                        tbOGRN.Focus()
                        Exit Function
                    End If
                End If
            Else
                If (Len(Trim(tbOGRN.Text)) <> 13 And Len(Trim(tbOGRN.Text)) <> 15) Then
                    Beep()
                    MsgBox("ОГРН Клиента Банка указан не полностью." & vbCrLf & _
                           "ОГРН Клиента Банка должен быть 13 или 15 символов.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabResidentRekvizit
                    tbOGRN.Focus()
                    Exit Function
                End If
            End If
        End If
        ' --------------------------------------------------------------------------------------------


        Dim strD_PEREVOD As String = ""

        ' Проверяем наличие последнего перевода в таблице перевода
        If GridPerevod.RowCount > 0 Then
            ' Only the last row of the transfer grid is used, as the most recent transfer date.
            strD_PEREVOD = GridPerevod.Item("D_OFORM_PEREVOD", GridPerevod.Rows.Count - 1).FormattedValue.ToString.Trim
        End If

        ' Проверяем реквизиты ПС и проверяем их наличие для договоров после 22.02.2015
        If (tbD_PS.Text.Length > 0 AndAlso (FormatDateForEqual(tbD_PS.Text) >= FormatDateForEqual("23.02.2015"))) Or _
            (strD_PEREVOD.Length > 0 AndAlso (FormatDateForEqual(strD_PEREVOD) >= FormatDateForEqual("23.02.2015"))) Or _
            (tbD_PS_MOD.Text.Length > 0 AndAlso (FormatDateForEqual(tbD_PS_MOD.Text) >= FormatDateForEqual("23.02.2015"))) Then

            Dim vDATE_GREG As Object = ""
            Dim vID_TYPE As String = VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "TYPE")

            '   Проверяем наличие кода гос.регистрации ЮЛ или ИП в зависимости от типа Клиента Банка
            '           U - Юридическое лицо
            '           P - иностранная организация, созданная в соответствии с Федеральным законом Российской Федерации от 25.07.2002 № 115-ФЗ "О правовом положении иностранных граждан в Российской Федерации"
            '           I - Индивидуальный предприниматель
            If (vID_TYPE = "U") Or (vID_TYPE = "I") Or (vID_TYPE = "P") Then

                ' Проверяем наличие даты внесения записи в гос.реест 
                vDATE_GREG = VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "DGR")
                ' An empty DGR value from the client record becomes an empty string, which
                ' GetPS14RegDate138I receives as-is.
                Dim strDGR As String = IIf(vDATE_GREG.ToString.Length > 0, Format(vDATE_GREG, "dd.MM.yyyy"), "")

                ' Проверяем наличие даты внесения в государственный реестр юридических лиц записи в связи с образованием
                vDATE_GREG = VK.Read_RESIDENTS_REKV_by_ID(_resident_id, "DGREG")
                Dim strDGREG As String = IIf(vDATE_GREG.ToString.Length > 0, Format(vDATE_GREG, "dd.MM.yyyy"), "")

                Dim strTEXTDGR = tbDGR.Text
                Dim strTEXTREG As String = ""

                ' Получаем данные
                strTEXTREG = FrmRESIDENT.GetPS14RegDate138I(vID_TYPE, strDGR, strDGREG)

                ' Выводим сообщение, если не найдена дата внесения записи
                If strTEXTREG.Length = 0 Then
                    ' Any answer other than No lets validation continue; No ends it with False.
                    Dim answer As DialogResult = BCCAS.Message.Question("Для текущего Клиента Банка по данным справочника Клиентов Банка не удалось определить значение поля ""1.4. Дата внесения записи в государственный реестр"" формы ПС." & vbCrLf & vbCrLf & _
                                                           IIf(strTEXTDGR.Length > 0, "Дата, указанная в ПС, может быть некорректной." & vbCrLf & vbCrLf, "") & _
                                                           "Воспользуйтесь следующими рекомендациями до или после коррекции информации ПС:" & vbCrLf & _
                                                           "1. Заполните данные о государственной регистрации Клиента Банка в режиме коррекции Клиента Банка;" & vbCrLf & _
                                                           "2. Перенесите информацию Клиента Банка в ПС.", _
                                                           "Продолжить коррекцию информации ПС?", Me.Text, False)

                    ' Если выбрано не - прерыаем коррекцию и завершаем проверку
                    If answer <> Windows.Forms.DialogResult.No Then
                    Else
                        Exit Function
                    End If

                Else

                    ' Проверяем дату внесения записи, если она найдена, но не совпадает
                    If strTEXTREG <> strTEXTDGR Then
                        ' --------------------------------------------------------------------------------------------------------
                        ' Спрашиваем, что делать дальше, если Дата внесения записи найдена и не совпадает с датой, указанной ПС.
                        Dim answer As DialogResult = BCCAS.Message.Question("Для текущего Клиента Банка данные о государственной регистрации Клиента Банка, указанные в справочнике Клиентов Банка, не совпадают со значением поля ""1.4. Дата внесения записи в государственный реестр"" формы ПС." & vbCrLf & vbCrLf & _
                                                           "Воспользуйтесь следующими рекомендациями до или после коррекции информации ПС:" & vbCrLf & _
                                                           "1. Проверьте корректность данных о государственной регистрации Клиента Банка в режиме коррекции Клиента Банка;" & vbCrLf & _
                                                           "2. Перенесите информацию Клиента Банка в ПС.", _
                                                           "Продолжить коррекцию информации ПС?", Me.Text, False)

                        ' Если выбрано не - прерыаем коррекцию и завершаем проверку
                        If answer = Windows.Forms.DialogResult.No Then
                            Exit Function
                        End If
                    End If
                End If
            End If
        End If

        ' Проверяем введенные реквизиты резидента
        If tbDGR.Text.Length > 0 AndAlso (FormatDateForEqual(tbDGR.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy"))) Then
            Beep()
            MsgBox("Дата внесения записи в гос. реестр превышает текущую дату.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabResidentRekvizit
            tbDGR.Focus()
            Exit Function
        End If

        ' Проверяем КПП - проверяем длину КПП
        If tbKPP.Text.Trim.Length > 0 AndAlso tbKPP.Text.Trim.Length <> 9 Then
            Beep()
            MsgBox("КПП Клиента Банка указан не полностью." & vbCrLf & _
                   "КПП Клиента Банка должен состоять из 9 символов.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabResidentRekvizit
            tbKPP.Focus()
            Exit Function
        End If

        CheckResidentRekv = True

    End Function
#End Region

#End Region

#Region " Функции для работы с таблицей ZADOL "

    ''' <summary>
    ''' Edit and delete are enabled only when ZadolCount is above zero and the current user is not
    ''' an auditor. The auditor check comes last, so it overrides the count. Call this after
    ''' ZadolCount changes.
    ''' </summary>
    Public Shared Sub DefButtonZadol()
        If ZadolCount <= 0 Then
            psbtnEdit.Enabled = False
            psbtnDelete.Enabled = False
        Else
            psbtnEdit.Enabled = True
            psbtnDelete.Enabled = True
        End If

        ' Проверяем, если зашли в режим Аудитора, то запрещаем коррекцию и удаление 
        If BCCAS.Current.User.IsAUDIT Then
            psbtnEdit.Enabled = False
            psbtnDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Reads the debt notice records for the current resident and passport into a table named
    ''' "ZADOL" and binds FGridZadol to it. ZadolCount and the buttons are updated, and then a
    ''' read-only table style is built. Only the known column names get a style, so any other
    ''' returned column is not shown.
    ''' </summary>
    Public Sub Read_ZADOL()
        Dim ds1 As New DataSet
        Dim ts As New DataGridTableStyle

        Dim k As Integer = 0

        ' Чтение таблицы реестр записей увед о факте задолженности
        Try
            Dim da1 = New SqlDataAdapter( _
                            "EXECUTE PS_IZMEN_ZADOL_SELECT @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
                            ", @RESIDENT_ID = " & _resident_id.ToString & ", @PS_ID       = " & _ps_id.ToString, gConString)
            da1.SelectCommand.CommandTimeout = gCommandTimeout
            da1.Fill(ds1, "ZADOL")
            ' Styles are cleared before rebinding and again before adding the new style, so only
            ' one style ever maps "ZADOL".
            FGridZadol.TableStyles.Clear()
            FGridZadol.DataSource = ds1
            FGridZadol.DataMember = "ZADOL"

            ' ZadolCount must be set before DefButtonZadol and ChangeZadolInForm, which both rely
            ' on it.
            ZadolCount = ds1.Tables(0).Rows.Count
            DefButtonZadol()

            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            k = 0
            Dim clmTextColumn As DataGridTextBoxColumn

            ts.GridColumnStyles.Clear()
            ts.AllowSorting = True
            ts.ReadOnly = True
            ' Column headers are hidden, so the HeaderText values below do not appear while this
            ' stays False.
            ts.ColumnHeadersVisible = False
            ts.MappingName = "ZADOL"
            ts.RowHeadersVisible = True
            ts.AlternatingBackColor = Color.LightGray
            ts.BackColor = Color.WhiteSmoke
            ts.PreferredRowHeight = 19
            Dim c As Integer

            For c = 0 To ds1.Tables(0).Columns.Count - 1
                clmTextColumn = New DataGridTextBoxColumn
                clmTextColumn.ReadOnly = True
                clmTextColumn.NullText = ""
                clmTextColumn.Alignment = HorizontalAlignment.Left
                Select Case Trim(ds1.Tables(0).Columns(c).ColumnName)
                    ' IZM_ID gets a zero-width column, which keeps the record key in the grid
                    ' without showing it.
                    Case "IZM_ID"
                        clmTextColumn.MappingName = "IZM_ID"
                        clmTextColumn.Width = 0
                        ts.GridColumnStyles.Add(clmTextColumn)
                        k = k + 1
                    Case "D_IZM"
                        clmTextColumn.HeaderText = "Дата изменения"
                        clmTextColumn.MappingName = "D_IZM"
                        clmTextColumn.Width = 100
                        clmTextColumn.Alignment = HorizontalAlignment.Center
                        clmTextColumn.Format = "dd.MM.yyyy"
                        ts.GridColumnStyles.Add(clmTextColumn)
                        k = k + 1
                    Case "DESCRIPTION"
                        clmTextColumn.HeaderText = "Вид изменения"
                        clmTextColumn.MappingName = "DESCRIPTION"
                        clmTextColumn.Width = 100
                        clmTextColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(clmTextColumn)
                        k = k + 1
                    Case "VALK"
                        clmTextColumn.HeaderText = "Код валюты"
                        clmTextColumn.MappingName = "VALK"
                        clmTextColumn.Width = 120
                        clmTextColumn.Alignment = HorizontalAlignment.Center
                        ts.GridColumnStyles.Add(clmTextColumn)
                        k = k + 1
                    Case "SUMK"
                        clmTextColumn.HeaderText = "Сумма"
                        clmTextColumn.MappingName = "SUMK"
                        clmTextColumn.Width = 150
                        clmTextColumn.Alignment = HorizontalAlignment.Right
                        ts.GridColumnStyles.Add(clmTextColumn)
                        k = k + 1
                    Case "PRIM"
                        clmTextColumn.HeaderText = "Примечание"
                        clmTextColumn.MappingName = "PRIM"
                        clmTextColumn.Width = 150
                        clmTextColumn.Alignment = HorizontalAlignment.Left
                        ts.GridColumnStyles.Add(clmTextColumn)
                        k = k + 1
                End Select
            Next

            ' ++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

            FGridZadol.TableStyles.Clear()
            FGridZadol.TableStyles.Add(ts)

            ' With at least one row, the first row is highlighted.
            If FGridZadol.CurrentRowIndex >= 0 Then FGridZadol.Select(0)
        Catch ex As Exception
            ' The full exception text, stack included, is shown to the user.
            MsgError("Ошибка чтения информации из таблицы ZADOL." & vbCrLf & ex.ToString(), "Сообщение")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Highlights the grid row whose first column equals intNewZadol_ID, scanning only the first
    ''' ZadolCount rows. If the ID is absent, the first row is chosen, or nothing when the grid is
    ''' empty. For example, with ID 57 in row 2, rows 0 to 2 are unselected and row 2 becomes
    ''' current.
    ''' </summary>
    Public Shared Sub ChangeZadolInForm(ByVal intNewZadol_ID As Integer)
        Dim i As Integer
        Dim fZadol_Find As Boolean = False
        Dim intZadolRow = 0

        ' Ищем строку с искомой записью
        For i = 0 To ZadolCount - 1
            ' Rows are unselected only up to the match; rows after it keep whatever selection they
            ' had.
            FGridZadol.UnSelect(i)
            ' The ID is read from column 0 and converted with CInt, so that column must hold the
            ' record key.
            If CInt(FGridZadol.Item(i, 0)) = intNewZadol_ID Then
                fZadol_Find = True
                intZadolRow = i
                Exit For
            End If
        Next

        ' Устанавливаем строку в Форме таблицы, соответствующую записи
        If fZadol_Find Then
            FGridZadol.CurrentRowIndex = intZadolRow
            FGridZadol.Select(intZadolRow)
        Else
            If ZadolCount > 0 Then
                FGridZadol.CurrentRowIndex = 0
                FGridZadol.Select(0)
            End If
        End If
    End Sub

#End Region

#Region " Точка входа "

#Region " Clickable buttons - MOD "
    Private Sub BtnPS_MOD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPS_MOD.Click
        ' The modification dialog opens modally with the current resident, passport and read-only
        ' flag.
        Dim FPS_MOD As FrmPS_MOD = New FrmPS_MOD(_resident_id, _ps_id, PrReadOnly, True)

        ' passing the information - the reference about the contract
        FrmPS_MOD.DOGOVOR_D_END = BCCAS.Convert.Date.FromString(tbD_END.Text, "dd.MM.yyyy")
        FrmPS_MOD.D_PS = tbD_PS.Text.Trim

        FPS_MOD.ShowDialog()
        FPS_MOD.Dispose()

        ' после закрытия формы читаем последнюю запись о переводе 
        Read_Last_Pereof_PS()
    End Sub
#End Region

#Region " Clickable buttons - DOGOVOR "
    ''' <summary>
    ''' Opens the contract picker, preselecting the current contract keys, or 0 when none is set.
    ''' The contract kind is the first character of cmbKodContract when that character is a digit,
    ''' otherwise -2. For example, "1 ..." passes 1, while an empty or "&lt;...&gt;" entry passes
    ''' -2.
    ''' </summary>
    Private Sub btnFindDogovor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        Dim objFrmDogovor As New FrmDogovorSelection(MDI.MDIForm.UK, _resident_id, _ps_id,
                                                     CInt(IIf(_dog_id > 0, _dog_id, 0)),
                                                     CInt(IIf(_dog_npp > 0, _dog_npp, 0)),
                                                     If(cmbKodContract.Text.Length > 0 AndAlso Char.IsDigit(cmbKodContract.Text(0)), CInt(cmbKodContract.Text.Substring(0, 1)), -2))

        objFrmDogovor.ShowDialog()
        ' Если выбранный договор отличается от договора в форме динамической таблицы
        If objFrmDogovor.DOGOVOR_INFO IsNot Nothing Then

            Dim objRow As DataGridViewRow = objFrmDogovor.DOGOVOR_INFO

            ' Устанавливаем пару ключей в форме по выбранному договору а затем читаем договор
            If _dog_id = 0 Or Not (CInt(objRow.Cells("DOG_ID").FormattedValue) = _dog_id And CInt(objRow.Cells("DOG_NPP").FormattedValue) = _dog_npp) Then

                _dog_id = CInt(objRow.Cells("DOG_ID").FormattedValue)
                _dog_npp = CInt(objRow.Cells("DOG_NPP").FormattedValue)

                ' устанавливаем Вид контракта при заполнении строки-договора
                _dog_type = CType(objRow.Cells("VID_KONTR").FormattedValue, String)

                ' читаем договор
                Read_DOGOVOR()

            End If

        End If

        ' Disposed after its DOGOVOR_INFO row has been used.
        objFrmDogovor.Dispose()
    End Sub

    ''' <summary>
    ''' Fills the contract fields from DOGOVOR_SELECT_BY_NPP for the current _dog_id and _dog_npp
    ''' pair. The partner details are then loaded through READ_DOGOVOR_IN_PART. Pass PR_LOAD True to
    ''' keep the user's current service kind instead of the stored one.
    ''' </summary>
    Private Sub Read_DOGOVOR(Optional ByVal PR_LOAD As Boolean = False)

        Dim ds1 As New DataSet

        ' Получаем информацию о первом партнере
        Try
            ' This query uses gBANK_ID, while MAKE_N_PS and the ZADOL read use
            ' BCCAS.Current.Bank.ID.
            Dim da1 = New SqlDataAdapter( _
                              "EXECUTE DOGOVOR_SELECT_BY_NPP  @BANK_ID     = " & gBANK_ID.ToString & _
                            ", @RESIDENT_ID = " & _resident_id.ToString & _
                            ", @DOG_ID      = " & _dog_id.ToString & _
                            ", @DOG_NPP     = " & _dog_npp.ToString, gConString)
            da1.SelectCommand.CommandTimeout = gCommandTimeout

            da1.Fill(ds1)

            ' Проверка на корректное чтение базы
            If ds1.Tables(0).Rows.Count <= 0 Then
                ' A missing contract closes and disposes the whole form, not just this read.
                MsgError("Договор не найден.", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Exit Sub
            End If

            ' Наименование партнера
            tbInPartner.Text = ds1.Tables(0).Rows(0).Item("NAMEP").ToString.Trim

            ' Nullable columns are shown as empty text rather than "DBNull".
            If IsDBNull(ds1.Tables(0).Rows(0).Item("NAMES")) Then
                tbCountry.Text = ""
            Else
                tbCountry.Text = ds1.Tables(0).Rows(0).Item("NAMES").ToString.Trim
            End If

            ' Цифровой код страны по таблице ОКСМ - 028
            If IsDBNull(ds1.Tables(0).Rows(0).Item("KODS")) Then
                tbKod.Text = ""
            Else
                tbKod.Text = ds1.Tables(0).Rows(0).Item("KODS").ToString.Trim
            End If

            ' Номер контракта
            tbN_KONTR.Text = Trim(ds1.Tables(0).Rows(0).Item("N_KONTR"))

            If Not IsDBNull(ds1.Tables(0).Rows(0).Item("N_DOPSOGL")) Then
                tbN_DOPSOGL.Text = ds1.Tables(0).Rows(0).Item("N_DOPSOGL").ToString.Trim
            Else
                tbN_DOPSOGL.Text = ""
            End If

            tbD_KONTR.Text = Format(Convert.ToDateTime(ds1.Tables(0).Rows(0).Item("D_KONTR")), "dd.MM.yyyy")

            ' Дата допсоглашения
            If Not IsDBNull(ds1.Tables(0).Rows(0).Item("D_DOPSOGL")) Then
                tbD_DOPSOGL.Text = Format(Convert.ToDateTime(ds1.Tables(0).Rows(0).Item("D_DOPSOGL")), "dd.MM.yyyy")
            Else
                tbD_DOPSOGL.Text = ""
            End If

            tbKVALK.Text = ds1.Tables(0).Rows(0).Item("KVALK").ToString.Trim

            ' Сумма контракта
            If IsDBNull(ds1.Tables(0).Rows(0).Item("SUMK")) Then
                ' A contract without a sum shows "БС" instead of an amount.
                tbSUMK.Text = "БС"
            Else
                tbSUMK.Text = ds1.Tables(0).Rows(0).Item("SUMK").ToString.Trim
                ' Formats the amount already placed in the text box, with 22 as the length limit
                ' passed to FormatInputSum.
                Common.FormatInputSum(tbSUMK, 22)
            End If

            ' Дата исполнения контракта
            If IsDBNull(ds1.Tables(0).Rows(0).Item("D_END")) Then
                tbD_END.Text = ""
            Else
                tbD_END.Text = Format(ds1.Tables(0).Rows(0).Item("D_END"), "dd.MM.yyyy")
            End If

            ' Сумма контракта в инвалюте
            If IsDBNull(ds1.Tables(0).Rows(0).Item("R3_G7")) Then
                tbR3_G7.Text = ""
            Else
                tbR3_G7.Text = ds1.Tables(0).Rows(0).Item("R3_G7").ToString.Trim
                Common.FormatInputSum(tbR3_G7, 22)
            End If

            ' Стоимость контракта, предусматривающего выполнение всех условий, в иностранной валюте - СВОД
            If IsDBNull(ds1.Tables(0).Rows(0).Item("F2_R3_G8")) Then
                tbF2_R3_G8.Text = ""
            Else
                tbF2_R3_G8.Text = ds1.Tables(0).Rows(0).Item("F2_R3_G8").ToString.Trim
                Common.FormatInputSum(tbF2_R3_G8, 22)
            End If

            ' Срок, на который предоставлен кредит
            If IsDBNull(ds1.Tables(0).Rows(0).Item("F2_R3_G10___F2_R3_1_G9")) Then
                tbF2_R3_G10.Text = ""
            Else
                tbF2_R3_G10.Text = ds1.Tables(0).Rows(0).Item("F2_R3_G10___F2_R3_1_G9").ToString.Trim
            End If

            ' Проверяем, если идет чтение договора, то не перезаписываем поле <<Вид услуги>>
            If PR_LOAD = False Then

                ' Вид услуги
                If IsDBNull(ds1.Tables(0).Rows(0).Item("VID_USLUG")) Then
                    cmbVID_USLUG.Text = ""
                Else
                    ' FindStringExact returns -1 when no item matches, which leaves the combo with
                    ' no selection.
                    cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(ds1.Tables(0).Rows(0).Item("VID_USLUG").ToString.Trim)
                End If

            End If

            ' Устанавливаем вид договора при первоначальном заполнении формы кредитов
            _dog_type = ds1.Tables(0).Rows(0).Item("VID_KONTR").ToString

            ' читаем доп.сведения о партнерах договора
            READ_DOGOVOR_IN_PART()

        Catch e As Exception
            ' Only the exception message is shown here, unlike Read_ZADOL, which shows the full
            ' exception.
            MsgError("Ошибка чтения информации из таблицы DOGOVOR." & vbCrLf & e.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try

    End Sub
#End Region


#End Region

End Class
