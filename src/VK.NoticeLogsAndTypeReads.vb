' Loads reference lists and log-user lists from SQL Server stored procedures into WinForms combo
' boxes, a checked list box or caller-supplied DataSets; it also holds two small checks, one on
' dates and one on operation codes. Each loader builds an EXECUTE string and runs it through a
' SqlDataAdapter on the shared gConString connection with gCommandTimeout. It then copies one or
' two columns of the first result table into the target. Most loaders return 0 when rows were
' loaded, 8 when the first table is empty and 16 after an exception is shown through MsgError.
' Every loader closes gConString in its Finally block, and only DogovorVALWReadForCmb_2 clears its
' controls first, so repeated calls to the others append items.
Imports BCCAS.Data
Imports System.IO.StringWriter
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports BCCAS.CurrencyRate
Imports System
Imports ClosedXML.Excel


Partial Module VK

    ''' <summary>
    ''' Fills the combo box with the UID_NAME values that UVED_SALDO_LOG_USERS_SELECT returns for
    ''' the current gBANK_ID. An empty result returns 8 with no message, unlike the reference
    ''' loaders further down. The four functions that follow differ only in the procedure name and
    ''' the error text.
    ''' </summary>
    Public Function USERSReadForUVED_SALDO_LOG(ByRef CBtoFill As ComboBox) As Integer

        'Описание:
        'Заполнение ПФ пользователями по таблице UVED_SALDO_LOG.
        Dim DS_Users As New DataSet
        Dim DA_Users As SqlClient.SqlDataAdapter

        Dim i As Integer

        Try

            ' gBANK_ID is appended as text, so the procedure receives a literal; for example, bank
            ' 5 gives EXECUTE UVED_SALDO_LOG_USERS_SELECT @BANK_ID = 5.
            DA_Users = New SqlClient.SqlDataAdapter("EXECUTE UVED_SALDO_LOG_USERS_SELECT " & "@BANK_ID = " & gBANK_ID, gConString)
            DA_Users.SelectCommand.CommandTimeout = gCommandTimeout
            DA_Users.Fill(DS_Users)
            ' This check runs before the loop, so an empty result leaves the combo untouched. If
            ' the procedure returns no result set at all, Tables(0) throws and the Catch returns
            ' 16 instead.
            If DS_Users.Tables(0).Rows.Count <= 0 Then Return 8

            For i = 0 To DS_Users.Tables(0).Rows.Count - 1
                CBtoFill.Items.Add(DS_Users.Tables(0).Rows(i).Item("UID_NAME"))
            Next
            ' 0 means at least one item was added to the combo.
            Return 0

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_SALDO_LOG_USERS_SELECT." _
                & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            ' Runs on every exit path, including the early Return 8, so the shared connection is
            ' closed before the next loader uses it.
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Same pattern as the previous function, reading users through UVED_ENDPS_LOG_USERS_SELECT.
    ''' </summary>
    Public Function USERSReadForUVED_ENDPS_LOG(ByRef CBtoFill As ComboBox) As Integer

        'Описание:
        'Заполнение ПФ пользователями по таблице UVED_ENDPS_LOG.
        Dim DS_Users As New DataSet
        Dim DA_Users As SqlClient.SqlDataAdapter

        Dim i As Integer

        Try

            DA_Users = New SqlClient.SqlDataAdapter("EXECUTE UVED_ENDPS_LOG_USERS_SELECT " & "@BANK_ID = " & gBANK_ID, gConString)
            DA_Users.SelectCommand.CommandTimeout = gCommandTimeout
            DA_Users.Fill(DS_Users)
            If DS_Users.Tables(0).Rows.Count <= 0 Then Return 8

            For i = 0 To DS_Users.Tables(0).Rows.Count - 1
                CBtoFill.Items.Add(DS_Users.Tables(0).Rows(i).Item("UID_NAME"))
            Next
            Return 0

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_ENDPS_LOG_USERS_SELECT." _
                & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Same pattern again, reading users through UVED_ALL_ENDPS_LOG_USERS_SELECT.
    ''' </summary>
    Public Function USERSReadForUVED_ALL_ENDPS_LOG(ByRef CBtoFill As ComboBox) As Integer

        'Описание:
        'Заполнение ПФ пользователями по таблице UVED_ALL_ENDPS_LOG.
        Dim DS_Users As New DataSet
        Dim DA_Users As SqlClient.SqlDataAdapter

        Dim i As Integer

        Try

            DA_Users = New SqlClient.SqlDataAdapter("EXECUTE UVED_ALL_ENDPS_LOG_USERS_SELECT " & "@BANK_ID = " & gBANK_ID, gConString)
            DA_Users.SelectCommand.CommandTimeout = gCommandTimeout
            DA_Users.Fill(DS_Users)
            If DS_Users.Tables(0).Rows.Count <= 0 Then Return 8

            For i = 0 To DS_Users.Tables(0).Rows.Count - 1
                CBtoFill.Items.Add(DS_Users.Tables(0).Rows(i).Item("UID_NAME"))
            Next
            Return 0

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_ALL_ENDPS_LOG_USERS_SELECT." _
                & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Same pattern, reading users through UVED_NO_VIOLATIONS_LOG_USERS_SELECT.
    ''' </summary>
    Public Function USERSReadForUVED_NO_VIOLATIONS_LOG(ByRef CBtoFill As ComboBox) As Integer

        'Описание:
        'Заполнение ПФ пользователями по таблице UVED_NO_VIOLATIONS_LOG.
        Dim DS_Users As New DataSet
        Dim DA_Users As SqlClient.SqlDataAdapter

        Dim i As Integer

        Try

            DA_Users = New SqlClient.SqlDataAdapter("EXECUTE UVED_NO_VIOLATIONS_LOG_USERS_SELECT " & "@BANK_ID = " & gBANK_ID, gConString)
            DA_Users.SelectCommand.CommandTimeout = gCommandTimeout
            DA_Users.Fill(DS_Users)
            If DS_Users.Tables(0).Rows.Count <= 0 Then Return 8

            For i = 0 To DS_Users.Tables(0).Rows.Count - 1
                CBtoFill.Items.Add(DS_Users.Tables(0).Rows(i).Item("UID_NAME"))
            Next
            Return 0

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_NO_VIOLATIONS_LOG_USERS_SELECT." _
                & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Same pattern, reading users through UVED_VIOLATIONS_LOG_USERS_SELECT.
    ''' </summary>
    Public Function USERSReadForUVED_VIOLATIONS_LOG(ByRef CBtoFill As ComboBox) As Integer

        'Описание:
        'Заполнение ПФ пользователями по таблице UVED_VIOLATIONS_LOG.
        Dim DS_Users As New DataSet
        Dim DA_Users As SqlClient.SqlDataAdapter

        Dim i As Integer

        Try

            DA_Users = New SqlClient.SqlDataAdapter("EXECUTE UVED_VIOLATIONS_LOG_USERS_SELECT " & "@BANK_ID = " & gBANK_ID, gConString)
            DA_Users.SelectCommand.CommandTimeout = gCommandTimeout
            DA_Users.Fill(DS_Users)
            If DS_Users.Tables(0).Rows.Count <= 0 Then Return 8

            For i = 0 To DS_Users.Tables(0).Rows.Count - 1
                CBtoFill.Items.Add(DS_Users.Tables(0).Rows(i).Item("UID_NAME"))
            Next
            Return 0

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UVED_VIOLATIONS_LOG_USERS_SELECT." _
                & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Returns True only when pChkDate lies strictly after the global base date. Otherwise it shows
    ''' pMsg in an exclamation box and returns False, so an equal date also fails. The base date is
    ''' first formatted as dd.MM.yyyy, so both sides pass through FormatDateForEqual in the same
    ''' textual form before the &gt;= comparison.
    ''' </summary>
    Public Function CheckExpDate(ByVal pChkDate As String, ByVal pMsg As String) As Boolean
        '
        '   Описание: Функция проверки даты подтверждения на попадание в OPEN_DATE
        '

        CheckExpDate = True

        If FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) >= FormatDateForEqual(pChkDate) Then
            CheckExpDate = False
            MsgBox(pMsg, MsgBoxStyle.Exclamation, gAppFullName)
        End If

    End Function

    ''' <summary>
    ''' Clears the caller's DataSet, fills it from CERTIF_DOC_321P_SELECT filtered by PR_INTER, and
    ''' adds one item per row. If the combo starts empty, item indexes match row indexes in
    ''' DS.Tables(0). Unlike the user loaders, an empty list shows a message before returning 8.
    ''' </summary>
    Public Function Read_KOD_CERTIF_321P_DS(ByRef сmbKOD As ComboBox, ByRef DS As DataSet, ByVal PR_INTER As Integer) As Integer
        'Описание:
        'Заполнение справочника типов резидентов.
        Dim DA As SqlClient.SqlDataAdapter

        Dim i As Integer

        Try
            ' PR_INTER is an Integer, so the text always carries a numeric literal, such as
            ' @PR_INTER = 1.
            DA = New SqlClient.SqlDataAdapter("EXECUTE CERTIF_DOC_321P_SELECT " & "@PR_INTER = " & PR_INTER, gConString)
            ' Fill adds rows to an existing table, so clearing first keeps rows from an earlier
            ' call out of the new list.
            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                MsgError("Справочник перечень кодов документов, удостоверяющих личностьили подтверждающих право иностранного гражданина или лица без гражданства на пребывание (проживание) в РФ пуст.", "Сообщение")
                Return 8
            End If

            ' Each item joins the code and the name with " - "; for example, code A and name B
            ' give "A - B". To get the code back, a caller can use the same index into
            ' DS.Tables(0).
            For i = 0 To DS.Tables(0).Rows.Count - 1
                сmbKOD.Items.Add(DS.Tables(0).Rows(i).Item("KOD_321P") & " - " & DS.Tables(0).Rows(i).Item("NAME"))
            Next
            Return 0

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы CERTIF_DOC_321P." _
                & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Fills the caller's DataSet from TYPES_IN_PART_SELECT, which takes no parameters, and lists
    ''' each NAME_TYPE in the combo. It returns 0, 8 or 16 like the other reference loaders.
    ''' </summary>
    Public Function TYPES_InPartnerRead(ByRef CmbTYPES As ComboBox, ByRef DS As DataSet) As Integer

        Dim DA As SqlClient.SqlDataAdapter

        Dim i As Integer

        Try
            DA = New SqlClient.SqlDataAdapter("EXECUTE TYPES_IN_PART_SELECT ", gConString)
            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                MsgError("Справочник типов Иностранных контрагентов пуст.", "Сообщение")
                Return 8
            End If

            For i = 0 To DS.Tables(0).Rows.Count - 1
                CmbTYPES.Items.Add(DS.Tables(0).Rows(i).Item("NAME_TYPE"))
            Next
            Return 0

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы  TYPES_IN_PART." _
                & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads the OKATO reference into DS and shows each row as KOD - NAMES. An empty reference asks
    ''' the user to fill it and returns 8.
    ''' </summary>
    Public Function ReadOKATO(ByRef CmbKod As ComboBox, ByRef DS As DataSet) As Integer
        Dim DA As SqlClient.SqlDataAdapter
        Dim i As Integer
        Try
            DA = New SqlClient.SqlDataAdapter("EXECUTE OKATO_SELECT", gConString)
            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                MsgError("Заполните справочник OKATO.", "Сообщение")
                Return 8
            End If
            For i = 0 To DS.Tables(0).Rows.Count - 1
                CmbKod.Items.Add(DS.Tables(0).Rows(i).Item("KOD") & " - " & DS.Tables(0).Rows(i).Item("NAMES"))
            Next
            Return 0
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы OKATO." _
                & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Lists every resident type from TYPES_RESIDENTS_SELECT in the checked list box, in the same
    ''' order as the rows kept in DS.
    ''' </summary>
    Public Function TYPES_RESIDENTSReadForCheckedListBox(ByRef ChkList As CheckedListBox, ByRef DS As DataSet) As Integer

        Dim DA As SqlClient.SqlDataAdapter

        Dim i As Integer

        Try
            DA = New SqlClient.SqlDataAdapter("EXECUTE TYPES_RESIDENTS_SELECT ", gConString)
            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                MsgError("Справочник типов Клиентов пуст.", "Сообщение")
                Return 8
            End If

            For i = 0 To DS.Tables(0).Rows.Count - 1
                ' The second argument True checks each item as it is added, so all types start
                ' selected.
                ChkList.Items.Add(DS.Tables(0).Rows(i).Item("NAME_TYPE"), True)
            Next
            Return 0

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы  TYPES_RESIDENTS." _
                & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Runs the same procedure as the previous function but only fills DS, for callers that need
    ''' the resident types without a control. It still shows a message and returns 8 when the
    ''' reference is empty.
    ''' </summary>
    Public Function TYPES_RESIDENTSReadForDS(ByRef DS As DataSet) As Integer

        Dim DA As SqlClient.SqlDataAdapter

        Try
            DA = New SqlClient.SqlDataAdapter("EXECUTE TYPES_RESIDENTS_SELECT ", gConString)
            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                MsgError("Справочник типов Клиентов пуст.", "Сообщение")
                Return 8
            End If


            Return 0

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы  TYPES_RESIDENTS." _
                & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Fills the combo with client names from RESIDENTS_SELECT_UVED and then selects the first
    ''' entry. The filters are the bank, the resident and non-resident flags, the five type flags,
    ''' the current user's UID and an optional report name. The flag arguments go into the SQL text
    ''' unchanged, so each must already be a literal the procedure accepts.
    ''' </summary>
    Public Function Read_Residents_For_UVED(ByRef CmbResidents As ComboBox, ByRef DS As DataSet, _
                                ByVal PR_REZ As String, ByVal PR_NOTREZ As String, _
                                ByVal TYPE_B As String, ByVal TYPE_F As String, ByVal TYPE_I As String, _
                                ByVal TYPE_P As String, ByVal TYPE_U As String, ByVal REPORT_NAME As String _
                                ) As Integer
        'Описание:
        'Заполнение справочника Клиента.
        Dim sSQL As String
        Dim DA As SqlClient.SqlDataAdapter
        Dim i As Integer

        Try
            ' A blank REPORT_NAME puts the literal NULL in the text; otherwise the text refers to
            ' the @REPORT_NAME parameter added below. For example, " abc " produces @REPORT_NAME =
            ' @REPORT_NAME with the value ABC. A Nothing REPORT_NAME makes Trim throw, and the
            ' Catch returns 16.
            sSQL = "EXECUTE RESIDENTS_SELECT_UVED " & _
                    " @BANK_ID = " & gBANK_ID.ToString & _
                   ",  @PR_REZ     = " & PR_REZ & _
                   ",  @PR_NOTREZ  = " & PR_NOTREZ & _
                   ",  @TYPE_B     = " & TYPE_B & _
                   ",  @TYPE_F     = " & TYPE_F & _
                   ",  @TYPE_I     = " & TYPE_I & _
                   ",  @TYPE_P     = " & TYPE_P & _
                   ",  @TYPE_U     = " & TYPE_U & _
                   ",  @UID        = " & BCCAS.Current.User.UID.ToString & _
                   ",  @REPORT_NAME = " & IIf(REPORT_NAME.Trim.Length = 0, "NULL", "@REPORT_NAME")
            DA = New SqlClient.SqlDataAdapter(sSQL, gConString)
            ' The parameter is added on both paths; when the text uses NULL, the statement simply
            ' never refers to it.
            DA.SelectCommand.Parameters.AddWithValue("@REPORT_NAME", REPORT_NAME.Trim.ToUpper)
            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            ' There is no empty-result check here, so this function returns only 0 or 16, never 8.
            DA.Fill(DS)


            ' NAMER values are trimmed before display, so padding from the database does not
            ' appear in the list.
            For i = 0 To DS.Tables(0).Rows.Count - 1
                CmbResidents.Items.Add(DS.Tables(0).Rows(i).Item("NAMER").ToString.Trim)
            Next

            Read_Residents_For_UVED = 0

            ' Setting SelectedIndex raises SelectedIndexChanged on the combo. With zero rows this
            ' assignment throws ArgumentOutOfRangeException, which the Catch reports and turns
            ' into 16.
            CmbResidents.SelectedIndex = 0 'Это для IndexCommittedChanged

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы  RESIDENTS." _
                & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Read_Residents_For_UVED = 16
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads the contract kinds for the given Type into DS and the combo; Type is concatenated into
    ''' the SQL text as given. DS is passed ByVal, but it is a reference type, so the caller still
    ''' sees the cleared and refilled DataSet.
    ''' </summary>
    Public Function Vid_KontrRead_DS(ByRef CmbName As ComboBox, ByVal Type As String, ByVal DS As DataSet) As Integer
        'Описание:
        'Заполнение справочника видов контрактов (кредитовых договоров).

        Dim DA As SqlClient.SqlDataAdapter
        Dim i As Integer

        Try
            DA = New SqlClient.SqlDataAdapter("EXECUTE VID_KONTR_SELECT @TYPE	= " & Type, gConString)
            DS.Clear()
            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                MsgError("Заполните справочник видов контрактов (кредитных договоров).", "Сообщение")
                Return 8
            End If

            For i = 0 To DS.Tables(0).Rows.Count - 1

                ' Если SYSTEM_FLAG="S", то значение NAMEVID нельзя изменять
                ' Поэтому в пункт раскрывающегося списка добавляем и его код KOD
                If DS.Tables(0).Rows(i).Item("SYSTEM_FLAG").ToString = "S" Then
                    ' System rows show KOD-NAMEVID, so KOD 1 with NAMEVID X gives "1-X"; other
                    ' rows show NAMEVID alone. Code that reads the selected text back therefore
                    ' meets both forms.
                    CmbName.Items.Add(DS.Tables(0).Rows(i).Item("KOD").ToString & "-" & _
                            DS.Tables(0).Rows(i).Item("NAMEVID").ToString)
                Else
                    CmbName.Items.Add(DS.Tables(0).Rows(i).Item("NAMEVID").ToString)
                End If

            Next
            Return 0

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы VID_KONTR." _
                & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads the contract currency codes for a bank, resident, PS and contract into two parallel
    ''' combos: KVALK goes into CBtoFill and NAMEV into CBNameV. The same loop adds to both, so item
    ''' i of one matches item i of the other, but neither combo is cleared first. The error path
    ''' shows only ex.Message rather than the full exception text.
    ''' </summary>
    Public Function DogovorVALKRead(ByVal pRESIDENT_ID As Integer, ByVal pPS_ID As Integer, _
                                 ByVal pDOG_ID As Integer, ByRef CBtoFill As ComboBox, _
                                 ByRef CBNameV As ComboBox) As Integer

        'Описание:
        'Заполнение ПФ кодами валют Контракта (Договора) в соответствии с определением ПС
        'Список заполняется из реестра контрактов 

        Dim DS_Users As New DataSet
        Dim DA_Users As SqlClient.SqlDataAdapter

        Dim i As Integer

        Try

            ' All three IDs are Integers converted to text, so the call always carries numeric
            ' literals, for example @RESIDENT_ID = 12, @PS_ID = 0, @DOG_ID = 7.
            DA_Users = New SqlClient.SqlDataAdapter("EXECUTE DOGOVOR_SELECT_LIST_KVALK @BANK_ID     = " & gBANK_ID.ToString _
                             & ",  @RESIDENT_ID = " & pRESIDENT_ID.ToString _
                             & ",  @PS_ID       = " & pPS_ID.ToString _
                             & ",  @DOG_ID      = " & pDOG_ID.ToString _
                             , gConString)
            DA_Users.SelectCommand.CommandTimeout = gCommandTimeout
            DA_Users.Fill(DS_Users)
            If DS_Users.Tables(0).Rows.Count <= 0 Then
                MsgError("Не определён список кодов валют цены Контракта (Договора).", "Сообщение об ошибке")
                Return 8
            End If

            For i = 0 To DS_Users.Tables(0).Rows.Count - 1
                CBtoFill.Items.Add(DS_Users.Tables(0).Rows(i).Item("KVALK"))
                CBNameV.Items.Add(DS_Users.Tables(0).Rows(i).Item("NAMEV"))
            Next
            Return 0

        Catch ex As Exception
            MsgError("Ошибка при выполнении процедуры DOGOVOR_SELECT_LIST_KVALK." _
                & vbNewLine & ex.Message.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try

    End Function

    Public Function DogovorVALWReadForCmb_2(ByVal RESIDENT_ID As Integer, ByVal DOG_ID As Integer, _
                       ByRef CBtoFill1 As ComboBox, ByRef CBtoFill2 As ComboBox) As Integer
        Dim DS As New DataSet
        Dim SQL_SELECT As String
        Dim DA As SqlClient.SqlDataAdapter

        Dim i As Integer

        Try
            '
            ' Заполняем форму кодами валют цены контракта (кредитного договора)
            '
            CBtoFill1.Items.Clear()
            CBtoFill2.Items.Clear()
            ' The comma after NULL is part of that literal, which keeps the parameter list well
            ' formed when the next piece adds @DOG_ID.
            SQL_SELECT = "EXECUTE DOGOVOR_SELECT_LIST_KVALK @BANK_ID     = " & gBANK_ID.ToString _
                        & ",  @RESIDENT_ID = " & RESIDENT_ID.ToString _
                        & ",  @PS_ID       = NULL, " _
                        & " @DOG_ID      = " & DOG_ID.ToString
            DA = New SqlClient.SqlDataAdapter(SQL_SELECT, gConString)

            DA.SelectCommand.CommandTimeout = gCommandTimeout
            DA.Fill(DS)
            If DS.Tables(0).Rows.Count <= 0 Then
                Return 8
            End If

            ' Both lists grow together, so a currency code and its name stay at the same index.
            For i = 0 To DS.Tables(0).Rows.Count - 1
                CBtoFill1.Items.Add(DS.Tables(0).Rows(i).Item("KVALK"))
                CBtoFill2.Items.Add(DS.Tables(0).Rows(i).Item("NAMEV"))
            Next
            Return 0

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы DOGOVOR." _
                & vbNewLine & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reports whether KODOP belongs to the set of advance-payment operation codes, and the
    ''' accepted set depends on the operation date. A blank D_OPER accepts all eleven codes listed.
    ''' A date before the cutoff accepts only the first six, and a later date only the last five.
    ''' There is no Try block, so a Nothing D_OPER makes Trim raise an exception to the caller.
    ''' </summary>
    Public Function IsOplataAdvance(ByVal KODOP As String, ByVal D_OPER As String) As Boolean
        '
        'Описание: проверка кода ОП на принадлежность оплатам АВАНС
        '
        '-----------------------------------------------------------

        IsOplataAdvance = False

        ' Trim makes a whitespace-only date count as missing, which selects the combined set.
        If D_OPER.Trim.Length = 0 Then

            If KODOP = "11030" Or _
                KODOP = "11040" Or _
                KODOP = "11050" Or _
                KODOP = "11060" Or _
                KODOP = "21020" Or _
                KODOP = "21030" Or _
                KODOP = "11100" Or _
                KODOP = "21100" Or _
                KODOP = "23100" Or _
                KODOP = "23110" Or _
                KODOP = "21300" Then IsOplataAdvance = True
        Else

            ' Both sides go through FormatDateForEqual, so the comparison works on the same
            ' textual form. The < is strict, so the cutoff day itself falls into the newer code
            ' set and the day before it into the older one.
            If FormatDateForEqual(D_OPER) < FormatDateForEqual("01.10.2012") Then
                If KODOP = "11030" Or _
                    KODOP = "11040" Or _
                    KODOP = "11050" Or _
                    KODOP = "11060" Or _
                    KODOP = "21020" Or _
                    KODOP = "21030" Then IsOplataAdvance = True
            Else
                If KODOP = "11100" Or _
                    KODOP = "21100" Or _
                    KODOP = "23100" Or _
                    KODOP = "23110" Or _
                    KODOP = "21300" Then IsOplataAdvance = True
            End If
        End If

    End Function

End Module
