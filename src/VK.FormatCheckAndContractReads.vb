' Helpers for an application that handles УК (ПС) records, in two groups. The first is a
' rule-based checker for one fragment of a ПС number. The second is a set of readers that run a
' stored procedure through a SqlDataAdapter on the shared connection gConString and copy the
' result into a list control or ByRef strings. The readers that fill a control return 0 when rows
' were found, 8 when the result was empty, and 16 when an exception was caught and reported
' through MsgError. Every reader closes gConString in a Finally block, so the connection is closed
' on each exit path. The contract-kind codes accepted by the KOD check match those tested by
' IsVidDogovorKontract, IsDogovorOtherType and Read_DOGOVORS_BY_RESIDENT_ID.
Imports System.Data.SqlClient

Partial Module VK

#Region " Проверка формата ПС "


    '-----------------------------------------------------------------------------
    ' Проверка формата ПС 
    ' PS_Part - строка содержащая проверяемую часть ПС
    ' Part    - часть ПС, которую необходимо проверить  
    '             N_PS    - порядковый номер УК ( ПС )
    '             REG_N   - регистрационный номер банка
    '             KOD     - код вида контракта
    '             REZERV  - резервная позиция
    Public Function Check_Format_PS_by_Part(ByVal PS_Part As String, _
                                            ByVal Part As String, _
                                      ByRef Message As String) As Boolean
        ' strY holds the fragment currently being tested and Y holds its numeric value; both are
        ' reused by every branch of the Select.
        Dim strY As String
        Dim Y As Integer
        Dim tretPart As String
        ' The result starts as valid with an empty message. A fragment passes if it reaches End
        ' Select without a failing branch, and so does a Part name that matches no Case.
        Check_Format_PS_by_Part = True
        Message = ""


        ' Part is trimmed and upper-cased so that "n_ps " selects the same branch as "N_PS".
        ' PS_Part itself is not normalised, and all Mid positions below are 1-based offsets into
        ' it as passed.
        tretPart = Part.Trim.ToUpper

        Select Case tretPart
            ' --------------------------------------------------------------------------------------
            '  Проверка на корректность ввода номера условного контракта ( ПС ) 
            ' --------------------------------------------------------------------------------------
            Case "N_PS"

                ' A number that starts with "#" skips every N_PS test through the jump to Nex_IF
                ' and is reported valid.
                If Mid(PS_Part, 1, 1) = "#" Then
                    GoTo Nex_IF
                End If

                ' Each test runs only when the trimmed text is long enough to contain its
                ' positions, so a short prefix such as "2" is accepted while the user is still
                ' typing.
                If PS_Part.Trim.Length >= 2 Then
                    strY = Mid(PS_Part, 1, 2)
                    Try
                        ' Characters 1-2 are the year. CInt throws on non-numeric text such as
                        ' "ab", and the Catch turns that into the same year message. A value above
                        ' the last two digits of the current year fails, so "99" fails in any year
                        ' whose two-digit value is below 99.
                        Y = CInt(strY)
                        If Y > Today.Year Mod 100 Then
                            Check_Format_PS_by_Part = False
                            Message = "Некорректное значение года в номере УК ( ПС )"
                            Exit Function
                        End If
                    Catch exc As Exception
                        Check_Format_PS_by_Part = False
                        Message = "Некорректное значение года в номере УК ( ПС )"
                        Exit Function
                    End Try
                End If

                If PS_Part.Trim.Length >= 4 Then
                    ' Characters 3-4 are the month and must convert to 1-12, so "00" and "13" both
                    ' fail.
                    strY = Mid(PS_Part, 3, 2)
                    Try
                        Y = CInt(strY)
                        If Y < 1 Or Y > 12 Then
                            Check_Format_PS_by_Part = False
                            Message = "Некорректное значение месяца в номере УК ( ПС )"
                            Exit Function
                        End If
                    Catch exc As Exception
                        Check_Format_PS_by_Part = False
                        Message = "Некорректное значение месяца в номере УК ( ПС )"
                        Exit Function
                    End Try
                End If

                If PS_Part.Trim.Length >= 8 Then
                    ' Characters 5-8 taken together may not be "0000". This test runs before the
                    ' digit-by-digit tests, so an all-zero sequence part gets this message rather
                    ' than the one for positions 5-6.
                    strY = Mid(PS_Part, 5, 4)
                    Try
                        If strY = "0000" Then
                            Check_Format_PS_by_Part = False
                            Message = "Некорректное значение порядкового номера УК ( ПС )"
                            Exit Function
                        End If
                    Catch exc As Exception
                        Check_Format_PS_by_Part = False
                        Message = "Некорректное значение порядкового номера УК ( ПС )"
                        Exit Function
                    End Try
                End If

                If PS_Part.Trim.Length >= 6 Then
                    ' Characters 5-6 must convert to an integer. Two characters can never exceed
                    ' 99, so the range test only catches a leading minus such as "-5"; non-numeric
                    ' pairs fail through the Catch.
                    strY = Mid(PS_Part, 5, 2)
                    Try
                        Y = CInt(strY)
                        If Y < 0 Or Y > 99 Then
                            Check_Format_PS_by_Part = False
                            Message = "Некорректное значение номера УК ( ПС ) (разряды 5 и 6)"
                            Exit Function
                        End If
                    Catch exc As Exception
                        Check_Format_PS_by_Part = False
                        Message = "Некорректное значение номера УК ( ПС ) (разряды 5 и 6)"
                        Exit Function
                    End Try
                End If

                If PS_Part.Trim.Length >= 7 Then
                    Dim vSimbols As String
                    strY = Mid(PS_Part, 7, 1)
                    ' Position 7 may be a Cyrillic capital only when the global bank registration
                    ' number equals this exact value; for any other bank it must be a Latin
                    ' capital or a digit.
                    If Common.gBankRegNumber.Trim() = "1000/0000" Then
                        vSimbols = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZАБВГДЕЁЖЗИЙКЛМНОПРСТУФХЦЧШЩЪЫЬЭЮЯ"
                    Else
                        vSimbols = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ"
                    End If
                    Try
                        ' InStr with CompareMethod.Binary is case-sensitive, so a lower-case "a"
                        ' at position 7 is rejected even though "A" is in the list.
                        If InStr(1, vSimbols, strY, CompareMethod.Binary) = 0 Then
                            Check_Format_PS_by_Part = False
                            Message = "Некорректное значение номера УК ( ПС ) (разряд 7)"
                            Exit Function
                        End If
                    Catch exc As Exception
                        Check_Format_PS_by_Part = False
                        Message = "Некорректное значение номера УК ( ПС ) (разряд 7)"
                        Exit Function
                    End Try
                End If

                If PS_Part.Trim.Length >= 8 Then
                    ' Position 8 must be a decimal digit. This branch does not call Exit Function,
                    ' but it is the last N_PS test, so the result is the same.
                    strY = Mid(PS_Part, 8, 1)
                    Try
                        If InStr(1, "0123456789", strY, CompareMethod.Binary) = 0 Then
                            Check_Format_PS_by_Part = False
                            Message = "Некорректное значение порядкового номера УК ( ПС ) (разряд 8)"
                        End If
                    Catch exc As Exception
                        Check_Format_PS_by_Part = False
                        Message = "Некорректное значение порядкового номера УК ( ПС ) (разряд 8)"
                    End Try
                End If

                '-----------------------------------------------------------------------------
                ' метка "Next_IF"
Nex_IF:

                ' --------------------------------------------------------------------------------------
                ' Проверка на корректность ввода регистрационного номера банка 
                ' --------------------------------------------------------------------------------------
            Case "REG_N"

                ' Characters 1-4 are the bank registration number. The literal "0000" is accepted
                ' as is, while any other text must convert to a non-zero integer, so "000 "
                ' converts to 0 and fails.
                If PS_Part.Trim.Length >= 4 Then
                    strY = Mid(PS_Part, 1, 4)
                    If strY <> "0000" Then
                        Try
                            Y = CInt(strY)
                            If Y = 0 Then
                                Check_Format_PS_by_Part = False
                                Message = "Некорректное значение регистрационного номера банка в номере УК ( ПС )"
                                Exit Function
                            End If
                        Catch exc As Exception
                            Check_Format_PS_by_Part = False
                            Message = "Некорректное значение регистрационного номера банка в номере УК ( ПС )"
                            Exit Function
                        End Try
                    End If
                End If

                If PS_Part.Trim.Length >= 9 Then
                    ' Character 5 is never examined. When characters 6-7 are "GU" in any case,
                    ' characters 6-9 are skipped; otherwise they must convert to an integer, as in
                    ' "1000/0001".
                    If UCase(Mid(PS_Part, 6, 2)) <> "GU" Then
                        strY = Mid(PS_Part, 6, 4)
                        Try
                            Y = CInt(strY)
                        Catch exc As Exception
                            Check_Format_PS_by_Part = False
                            Message = "Некорректное значение регистрационного номера банка в номере УК ( ПС )"
                        End Try
                    End If
                End If

                ' --------------------------------------------------------------------------------------
                ' Проверка на корректность ввода кода вида контракта  
                ' --------------------------------------------------------------------------------------
            Case "KOD"

                Try
                    ' The whole fragment must convert to one of 1, 2, 3, 4, 5, 6 or 9. For example
                    ' "7" and "8" fail the range test, and "x" fails through the Catch.
                    Y = CInt(PS_Part)
                    If Y < 1 Or Y > 9 Or Y = 7 Or Y = 8 Then
                        Check_Format_PS_by_Part = False
                        Message = "Некорректное значение кода вида контракта в номере УК ( ПС )"
                    End If
                Catch exc As Exception
                    Check_Format_PS_by_Part = False
                    Message = "Некорректное значение кода вида контракта в номере УК ( ПС )"
                End Try

                ' --------------------------------------------------------------------------------------
                ' Проверка на корректность ввода резервной позиции  
                ' --------------------------------------------------------------------------------------
            Case "REZERV"

                Try
                    ' Any text that converts to an integer is a valid reserve position; empty text
                    ' makes CInt throw and fails.
                    Y = CInt(PS_Part.Trim)
                Catch exc As Exception
                    Check_Format_PS_by_Part = False
                    Message = "Некорректное значение резервной позиции в номере УК ( ПС )"
                End Try

        End Select

    End Function
#End Region

#Region "Коды операций для АО"
    '-----------------------------------------------------------------------------
    '       Чтение справочника кодов операций  для Аванса (ТП 04)
    '
    Public Function Read_KODOP_Advance(ByRef ChkList As CheckedListBox, ByVal sDATE_OPR As String) As Integer
        Dim DS1 As New DataSet
        Dim AdapterKODOP As SqlDataAdapter

        Try

            ' The date is inserted through Common.FormatDateForSQL, and @TYPE is fixed at 0 for
            ' this lookup.
            AdapterKODOP = New SqlDataAdapter("EXECUTE VIDOP_SELECT  @TYPE = 0, @D_DOC = " + Common.FormatDateForSQL(sDATE_OPR), Common.gConString)

            DS1.Clear()

            AdapterKODOP.SelectCommand.CommandTimeout = gCommandTimeout
            AdapterKODOP.Fill(DS1)

            ' An empty lookup is reported to the user and returns 8; the other readers return 8
            ' without a message.
            If (DS1.Tables(0).Rows.Count <= 0) Then
                Read_KODOP_Advance = 8
                MsgError("Справочник кодов видов операций пуст.", "Сообщение")
                Exit Function
            Else
                Dim c_ As Int32
                For c_ = 0 To DS1.Tables(0).Rows.Count - 1
                    ' Each code row is kept only when IsOplataAdvance accepts it for the same
                    ' date. Accepted rows are added unchecked as "code - name", and items already
                    ' in ChkList stay, so repeated calls append.
                    If IsOplataAdvance(DS1.Tables(0).Rows(c_)("KOD").ToString.Trim, sDATE_OPR) Then
                        ChkList.Items.Add(DS1.Tables(0).Rows(c_)("KOD").ToString.Trim + " - " + DS1.Tables(0).Rows(c_)("NAMEOP_INS").ToString.Trim, False)
                    End If
                Next c_

                ' Returning from inside Try still runs the Finally block that closes gConString.
                Read_KODOP_Advance = 0
                Exit Function
            End If

        Catch exc As Exception
            '
            ' Ошибка при обращении к серверу...
            '
            Read_KODOP_Advance = 16

            MsgError("Ошибка чтения информации из таблицы  VIDOP." + vbNewLine + exc.ToString, "Сообщение об ошибке")

            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function
#End Region
   
#Region "ДОГОВОРА"

    ' -----------------------------------------------------------------------------
    ' Проверка: является ли вид контракта ДОГОВОРОМ
    Public Function IsVidDogovorKontract(ByVal pVID_KONTR As String) As Boolean
        '
        If pVID_KONTR = "1" Or pVID_KONTR = "2" Or pVID_KONTR = "3" Or pVID_KONTR = "4" Or pVID_KONTR = "9" Then
            ' The codes here are the KOD set accepted by Check_Format_PS_by_Part minus 5 and 6.
            ' Read_DOGOVORS_BY_RESIDENT_ID labels 5 and 6 as "Договор" and every other code as
            ' "Контракт".
            IsVidDogovorKontract = True
        Else
            IsVidDogovorKontract = False
        End If

    End Function

    ' -----------------------------------------------------------------------------
    ' Проверка: является ли договор (контакт) другого типа
    Public Function IsDogovorOtherType(ByVal TypeDogovor As String) As Boolean
        ' The result is True for any string outside 1-6 and 9, including the empty string, "7",
        ' "8" and padded values such as " 1", because the comparisons are exact.
        IsDogovorOtherType = True
        If TypeDogovor = "1" Or _
           TypeDogovor = "2" Or _
           TypeDogovor = "3" Or _
           TypeDogovor = "4" Or _
           TypeDogovor = "5" Or _
           TypeDogovor = "6" Or _
           TypeDogovor = "9" Then
            IsDogovorOtherType = False
        End If
        Exit Function
    End Function

    '-----------------------------------------------------------------------------
    ' Определить наличие УК (ПС) по договору 
    '-----------------------------------------------------------------------------
    Public Function CountPS_For_DOGOVOR(ByVal pRESIDENT_ID As Integer, _
                                        ByVal pDOG_ID As Integer, _
                                        ByVal pDOG_NPP As Integer) As Integer
        '
        CountPS_For_DOGOVOR = 0
        ' The function value starts at 0 and is left at 0 when the query fails, so after an error
        ' message the caller sees the same result as "no ПС for this contract".
        Dim ds1 As New DataSet
        Dim RowsCount As Integer
        '
        Try

            ' Unlike Read_PS_BY_DOG_ID, this call also passes @DOG_NPP, so the count is limited to
            ' one contract entry rather than the whole contract.
            Dim Adp As New SqlDataAdapter("EXECUTE DOGOVOR_SELECT_LIST_PS  @BANK_ID     = " + Common.gBANK_ID.ToString() + _
                                    ",  @RESIDENT_ID = " + pRESIDENT_ID.ToString() + _
                                    ", @DOG_ID      = " + pDOG_ID.ToString() + _
                                    ", @DOG_NPP     = " + pDOG_NPP.ToString(), Common.gConString)

            Adp.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ' The table is named "PS", but the count is read through Tables(0), which is the same
            ' table for a single result set.
            Adp.Fill(ds1, "PS")

            RowsCount = ds1.Tables(0).Rows.Count
            '
            Return RowsCount

        Catch exc As Exception
            MsgError("Ошибка при выполнении процедуры DOGOVOR_SELECT_LIST_PS." + vbNewLine + exc.Message.ToString, "Сообщение об ошибке")
            Exit Function

        Finally
            gConString.Close()
        End Try

    End Function

    ' -----------------------------------------------------------------------------
    ' Чтение договора по ключу
    Public Sub Read_Dogovor_N_KONTR_AND_D_KONTR_by_ID( _
                                         ByVal RESIDENT_ID As Integer, _
                                         ByVal DOG_ID As Integer, _
                                         ByVal DOG_NPP As Integer, _
                                         ByRef N_KONTR As String, _
                                         ByRef D_KONTR As String)

        Dim DS1 As New DataSet
        Dim AdapterDOGOVOR As SqlDataAdapter
        '
        Try

            AdapterDOGOVOR = New SqlDataAdapter("EXECUTE DOGOVOR_SELECT_BY_NPP  @BANK_ID     = " & Common.gBANK_ID & _
                                    ", @RESIDENT_ID = " + RESIDENT_ID.ToString() + _
                                    ", @DOG_ID      = " + DOG_ID.ToString() + _
                                    ", @DOG_NPP     = " + DOG_NPP.ToString(), Common.gConString)

            AdapterDOGOVOR.SelectCommand.CommandTimeout = Common.gCommandTimeout
            AdapterDOGOVOR.Fill(DS1)

            ' Both outputs are cleared when no row comes back or the first row has a NULL DOG_ID,
            ' so the caller can test N_KONTR = "" to detect a missing contract.
            If (DS1.Tables(0).Rows.Count <= 0) Then
                N_KONTR = ""
                D_KONTR = ""
                Exit Sub
            Else
                If Convert.IsDBNull(DS1.Tables(0).Rows(0)("DOG_ID")) Then
                    N_KONTR = ""
                    D_KONTR = ""
                    Exit Sub
                Else
                    N_KONTR = DS1.Tables(0).Rows(0)("N_KONTR").ToString.Trim
                    ' Only the first row is used, and the date is returned as text in
                    ' day.month.four-digit-year form.
                    D_KONTR = Format(DS1.Tables(0).Rows(0)("D_KONTR"), "dd.MM.yyyy")

                End If

                Exit Sub
            End If

        Catch exc As Exception
            '
            ' Ошибка при обращении к серверу...
            '
            N_KONTR = ""
            D_KONTR = ""

            MsgError("Ошибка чтения информации из таблицы DOGOVOR." + vbNewLine + exc.ToString, "Сообщение об ошибке")

            Exit Sub
        Finally
            ' The same shared connection is closed here as in every other reader, whether the Sub
            ' exited early, normally or through the Catch.
            gConString.Close()
        End Try

    End Sub

#End Region

#Region "Чтение типов подтверждающих док-тов"

    '  Чтение типов подтверждающих док-тов
    Public Function Read_TYPES_CONFIRM_DOC(ByRef CmbTYPES As System.Windows.Forms.ComboBox, ByRef DS As DataSet) As Integer

        Dim Adp As SqlDataAdapter

        Try

            ' The lookup takes no arguments and is filled into the caller's DS without clearing it
            ' first, unlike the PS and contract readers, which clear theirs.
            Adp = New SqlDataAdapter("EXECUTE TYPES_CONFIRM_DOC_SELECT ", gConString)

            Adp.SelectCommand.CommandTimeout = gCommandTimeout
            Adp.Fill(DS)

            If (DS.Tables(0).Rows.Count <= 0) Then
                Read_TYPES_CONFIRM_DOC = 8
                Exit Function
            Else
                Dim c_ As Int32
                For c_ = 0 To DS.Tables(0).Rows.Count - 1
                    ' Each item is "TYPE_DR_PS - NAME_TYPE_S" in row order, so a combo index maps
                    ' back to the same row of DS.Tables(0) only if the combo was empty before the
                    ' call.
                    CmbTYPES.Items.Add(DS.Tables(0).Rows(c_)("TYPE_DR_PS").ToString & " - " & DS.Tables(0).Rows(c_)("NAME_TYPE_S").ToString)

                Next c_

                Read_TYPES_CONFIRM_DOC = 0
                Exit Function
            End If

        Catch exc As Exception
            '
            ' Ошибка при обращении к серверу...
            '
            Read_TYPES_CONFIRM_DOC = 16

            MsgError("Ошибка чтения информации из таблицы TYPES_CONFIRM_DOC." + vbNewLine + exc.ToString, "Сообщение об ошибке")

            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function
#End Region

#Region " Чтение РП "
    ' Чтение РП
    Public Sub Read_N_PS_DR_and_D_CLOSE_DR_by_PS_ID(ByVal RESIDENT_ID As Integer, _
                                                    ByVal PS_ID As Integer, _
                                                    ByRef sD_PS As String, _
                                                    ByRef sN_PS_DR As String, _
                                                    ByRef sD_CLOSE_DR As String)

        Dim DS1 As New DataSet
        Dim AdapterDOGOVOR As SqlDataAdapter
        '
        Try

            ' The record is looked up by bank, resident and PS_ID; only the first row of the
            ' result is read.
            AdapterDOGOVOR = New SqlDataAdapter("EXECUTE PS_SELECT_BY_ID  @BANK_ID     = " & Common.gBANK_ID & _
                                                          ", @RESIDENT_ID = " + RESIDENT_ID.ToString() + _
                                                          ", @PS_ID       = " + PS_ID.ToString(), Common.gConString)

            AdapterDOGOVOR.SelectCommand.CommandTimeout = Common.gCommandTimeout
            AdapterDOGOVOR.Fill(DS1)

            ' When no row is found, only sN_PS_DR and sD_CLOSE_DR are cleared and sD_PS keeps
            ' whatever the caller passed in. The Catch path behaves the same way.
            If (DS1.Tables(0).Rows.Count <= 0) Then
                sN_PS_DR = ""
                sD_CLOSE_DR = ""
                Exit Sub
            Else

                ' Each of the three columns is tested for DBNull on its own, so a record with an
                ' open date but no closing date yields an empty sD_CLOSE_DR and a filled sD_PS.
                If Convert.IsDBNull(DS1.Tables(0).Rows(0)("D_PS")) Then
                    sD_PS = ""
                Else
                    sD_PS = Format(DS1.Tables(0).Rows(0)("D_PS"), "dd.MM.yyyy")
                End If

                If Convert.IsDBNull(DS1.Tables(0).Rows(0)("N_PS_DR")) Then
                    sN_PS_DR = ""
                Else
                    sN_PS_DR = DS1.Tables(0).Rows(0)("N_PS_DR").ToString.Trim
                End If

                If Convert.IsDBNull(DS1.Tables(0).Rows(0)("D_CLOSE_DR")) Then
                    sD_CLOSE_DR = ""
                Else
                    sD_CLOSE_DR = Format(DS1.Tables(0).Rows(0)("D_CLOSE_DR"), "dd.MM.yyyy")
                End If
            End If

            Exit Sub

        Catch exc As Exception
            '
            ' Ошибка при обращении к серверу...
            '
            sN_PS_DR = ""
            sD_CLOSE_DR = ""

            MsgError("Ошибка чтения информации из таблицы PS." + vbNewLine + exc.ToString, "Сообщение об ошибке")

            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub
#End Region

#Region "Заполение Cmb  для Резидентов из SELNEZO_SCHEDULING."

    '-----------------------------------------------------------------------------
    '   Чтение справочника резидентов из SELNEZO_SCHEDULING
    '-----------------------------------------------------------------------------
    Public Function Read_Residents_Scheduling(ByRef CmbResidents As System.Windows.Forms.ComboBox, ByRef DS As DataSet, _
                                              ByVal sJOB_ID As String) As Integer

        Dim Adp As SqlDataAdapter

        Try

            ' The bank id is concatenated into the text, while the job id and set name are sent as
            ' SQL parameters bound to the @JOB_ID and @NSET placeholders.
            Adp = New SqlDataAdapter("EXECUTE RESIDENTS_SELECT_SELNEZO_SCHEDULING " + _
                                     " @BANK_ID = " + (gBANK_ID).ToString.Trim + _
                                     ",  @JOB_ID  = @JOB_ID" + _
                                     ",  @NSET    = @NSET", gConString)
            Adp.SelectCommand.Parameters.AddWithValue("@JOB_ID", sJOB_ID)
            ' If(gUserNSet, "") sends an empty string whenever gUserNSet is Nothing, so the
            ' parameter always has a value.
            Adp.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))


            Adp.SelectCommand.CommandTimeout = gCommandTimeout
            Adp.Fill(DS)

            If (DS.Tables(0).Rows.Count <= 0) Then
                Read_Residents_Scheduling = 8
                Exit Function
            Else
                Dim c_ As Int32
                For c_ = 0 To DS.Tables(0).Rows.Count - 1
                    ' Only the trimmed NAMER text is shown; the id behind each item is recovered
                    ' from DS by the same index.
                    CmbResidents.Items.Add(DS.Tables(0).Rows(c_)("NAMER").ToString.Trim)
                Next c_

                Read_Residents_Scheduling = 0
                Exit Function
            End If
        Catch exc As Exception
            '
            ' Ошибка при обращении к серверу...
            '
            Read_Residents_Scheduling = 16

            MsgError("Ошибка чтения информации из таблицы  RESIDENTS." + vbNewLine + exc.ToString, "Сообщение об ошибке")

            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function

#End Region

#Region " Чтение PS "

    Public Function Read_PS_BY_DOG_ID(ByRef Cmb As System.Windows.Forms.ComboBox, _
                                      ByRef DS As DataSet, _
                                      ByVal RESIDENT_ID As Integer, _
                                      ByVal DOG_ID As Integer) As Integer

        ' Both ids must be positive. Otherwise the combo is emptied and the function returns its
        ' default 0, the same value as a successful read, without touching the database or DS.
        If RESIDENT_ID > 0 And DOG_ID > 0 Then
        Else
            Cmb.Items.Clear()
            Exit Function
        End If

        Dim Adp As SqlDataAdapter

        Try

            Adp = New SqlDataAdapter("EXECUTE DOGOVOR_SELECT_LIST_PS " + _
                                     " @BANK_ID     = " + (gBANK_ID).ToString + _
                                     ", @RESIDENT_ID = " + RESIDENT_ID.ToString + _
                                     ", @DOG_ID      = " + DOG_ID.ToString, gConString)

            Adp.SelectCommand.CommandTimeout = gCommandTimeout
            ' DS is cleared before the fill so that its rows describe only this contract. Cmb is
            ' not cleared on this path, so its indexes match the DS rows only when it was empty
            ' before the call.
            DS.Clear()
            Adp.Fill(DS)

            If (DS.Tables(0).Rows.Count <= 0) Then
                Read_PS_BY_DOG_ID = 8
                Exit Function
            Else
                Dim c_ As Int32
                For c_ = 0 To DS.Tables(0).Rows.Count - 1

                    Cmb.Items.Add(DS.Tables(0).Rows(c_)("N_PS").ToString.Trim)

                Next c_

                Read_PS_BY_DOG_ID = 0
                Exit Function
            End If


        Catch exc As Exception
            '
            ' Ошибка при обращении к серверу...
            '
            Read_PS_BY_DOG_ID = 16

            MsgError("Ошибка чтения информации из таблицы  PS." + vbNewLine + exc.ToString, "Сообщение об ошибке")

            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function

#End Region

#Region " Чтение DOGOVORS "

    '     Чтение DOGOVORS 
    Public Function Read_DOGOVORS_BY_RESIDENT_ID(ByRef Cmb As System.Windows.Forms.ComboBox, _
                                                 ByRef DS As DataSet, _
                                                 ByVal RESIDENT_ID As Integer) As Integer
        '
        If RESIDENT_ID > 0 Then
        Else
            ' A non-positive RESIDENT_ID empties the combo and returns 0 without querying, like
            ' the guard in Read_PS_BY_DOG_ID.
            Cmb.Items.Clear()
            Exit Function
        End If

        Dim Adp As SqlDataAdapter

        Try

            Adp = New SqlDataAdapter("EXECUTE DOGOVOR_SELECT " + _
                                     " @BANK_ID     = " + (gBANK_ID).ToString + _
                                     ",  @RESIDENT_ID = " + RESIDENT_ID.ToString, gConString)

            Adp.SelectCommand.CommandTimeout = gCommandTimeout
            ' Clearing DS first keeps DS.Tables(0) in step with the items added below for one
            ' resident.
            DS.Clear()
            Adp.Fill(DS)

            If (DS.Tables(0).Rows.Count <= 0) Then
                Read_DOGOVORS_BY_RESIDENT_ID = 8
                Exit Function
            Else
                Dim c_ As Int32
                For c_ = 0 To DS.Tables(0).Rows.Count - 1

                    ' VID_KONTR is trimmed before comparison. For example, a row with VID_KONTR
                    ' "6", number "12" and partner name "X" is shown as "Договор № 12  от <date>
                    ' с X", while a row with code "1" gets the "Контракт" prefix.
                    If DS.Tables(0).Rows(c_)("VID_KONTR").ToString.Trim = "5" Or DS.Tables(0).Rows(c_)("VID_KONTR").ToString.Trim = "6" Then
                        '
                        Cmb.Items.Add("Договор № " + DS.Tables(0).Rows(c_)("N_KONTR").ToString.Trim + "  от " + _
                                       Format(DS.Tables(0).Rows(c_)("D_KONTR"), "dd.MM.yyyy") + "  с " + DS.Tables(0).Rows(c_)("NAMEP").ToString.Trim)
                    Else
                        Cmb.Items.Add("Контракт № " + DS.Tables(0).Rows(c_)("N_KONTR").ToString.Trim + "  от " + _
                                       Format(DS.Tables(0).Rows(c_)("D_KONTR"), "dd.MM.yyyy") + "  с " + DS.Tables(0).Rows(c_)("NAMEP").ToString.Trim)
                    End If
                Next c_

                Read_DOGOVORS_BY_RESIDENT_ID = 0
                Exit Function
            End If


        Catch exc As Exception
            '
            ' Ошибка при обращении к серверу...
            '
            Read_DOGOVORS_BY_RESIDENT_ID = 16

            MsgError("Ошибка чтения информации из таблицы  DOGOVOR." + vbNewLine + exc.ToString, "Сообщение об ошибке")

            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function

#End Region

   
End Module
