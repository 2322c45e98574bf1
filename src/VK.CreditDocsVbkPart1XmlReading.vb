Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Data

Partial Module VK

    Public Function ReadPD_KR_Info_138I_XML( _
        ByVal intRESIDENT_ID As Integer, _
        ByVal intPS_ID As Integer, _
        ByVal strN_PS As String, _
        ByVal sD_CALC As String, _
        ByRef aD301() As String, _
        ByRef aD302() As String, _
        ByRef aD303() As String, _
        ByRef aD304() As String, _
        ByRef aD305() As String, _
        ByRef aD306() As String, _
        ByRef aD307() As String, _
        ByRef aD308() As String, _
        ByRef aD309() As String, _
        ByRef aD398() As String, _
        ByRef aPD_REGNB() As String, _
        ByRef aPD_DKOR() As String, _
        ByRef strError As String, _
        Optional ByRef aF304() As String = Nothing) As Integer
        '******************************************************************************
        ' ОЭ ВК - Выплаченный ДС из бюджета по конкурсу
        'Входные параметры:
        '           intRESIDENT_ID - РЕЗИДЕНТЫ. Код резидента
        '           intPS_ID       - Код платежной ведомости
        '           strN_PS        - Номер платежной ведомости
        '           sD_CALC        - дата начисления выплаты
        'Выходные параметры:
        '           aN_GTD: массив строкой типа String; Номер ГТД
        '           aD_DOC: массив строкой типа String; Дата решения
        '           aKODD:  массив строкой типа String; Код доходов
        '           aVALP:  массив строкой типа String; Код валюты в которой произведена выплата
        '           aSUMP:  массив строкой типа String; Сумма выплаты в валюте выплаты
        '           aVALK:  массив строкой типа String; Код валюты в которой выражена сумма к зачислению в бюджет
        '           aSUMK:  массив строкой типа String; Сумма к зачислению в бюджет
        '           aKOR:   массив строкой типа String; Признак корректировки
        '           aPRIM_VBK: массив строкой типа String; Примечания
        '           aPD_REGNB: массив строкой типа String; ID записи уточняемой
        '           aPD_DKOR:  массив строкой типа String; Дата расчета из П.П., в котороой выплата сторнировалась
        '           strError - Текст  ошибки в случае возникновения
        '           aF304() As String - АП.302 - Одноименные показатели из третьих лиц
        'Выходное значение (ReadPD_KR_Info = Результат выполнения):
        '           0   - All O'k
        '           -4  - No data
        '           -16 - Error
        '******************************************************************************
        Dim ds As New DataSet
        Dim DA As SqlDataAdapter
        Dim i As Integer

        ' sD_CALC must not be Nothing: this check runs before the Try, so a Nothing value throws
        ' to the caller instead of returning -16. An empty string becomes the bare SQL keyword
        ' NULL.
        If sD_CALC.Length = 0 Then
            'не заполнена  дата начисления 
            sD_CALC = "NULL"
        Else
            'преобразуем формат даты для MS SQL: добавляем времья с 1 секунду до пололуночи
            sD_CALC = FormatDateForSQL(sD_CALC)
        End If

        strError = ""
        ReadPD_KR_Info_138I_XML = 0

        ' Outputs are reset before the query. With no rows, each array is left with one Nothing
        ' slot. If an exception happens mid-loop, the arrays keep the rows filled so far.
        ReDim aD301(0)
        ReDim aD302(0)
        ReDim aD303(0)
        ReDim aD304(0)
        ' If the caller omits aF304 it arrives as Nothing. This ReDim still allocates a local
        ' array, so the Preserve calls in the loop work either way.
        ReDim aF304(0)
        ReDim aD305(0)
        ReDim aD306(0)
        ReDim aD307(0)
        ReDim aD308(0)
        ReDim aD309(0)
        ReDim aD398(0)
        ReDim aPD_REGNB(0)
        ReDim aPD_DKOR(0)

        Try
            ' sD_CALC goes into the EXECUTE text unquoted. Whatever FormatDateForSQL returns must
            ' therefore already be a complete T-SQL literal, as the NULL keyword is.
            DA = New SqlDataAdapter("EXECUTE CRP_VBK_CONFIRM_138_FOR_XML" _
                                    & "         @BANK_ID     = " & gBANK_ID.ToString _
                                    & ",         @RESIDENT_ID = " & intRESIDENT_ID.ToString _
                                    & ",         @PS_ID       = " & intPS_ID.ToString _
                                    & ",         @D_CALC      = " & sD_CALC _
                                    , gConString)
            ' CommandTimeout is in seconds, and 0 means no limit. CInt throws if gCommandTimeout
            ' is not numeric; since this is inside the Try, the call returns -16.
            DA.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            DA.Fill(ds)


            ' Tables(0) assumes the procedure returns at least one result set. If it returns none,
            ' this lookup throws and the function returns -16.
            If ds.Tables(0).Rows.Count > 0 Then
                'есть данные для выгрузки

                For i = 0 To ds.Tables(0).Rows.Count - 1

                    ' Each row grows every array to Count+1 slots, so rows sit at indexes 0 to
                    ' Count-1 and the last slot stays Nothing. All thirteen arrays keep the same
                    ' length, and index i means the same row in each.
                    ReDim Preserve aD301(i + 1)
                    ReDim Preserve aD302(i + 1)
                    ReDim Preserve aD303(i + 1)
                    ReDim Preserve aD304(i + 1)
                    ReDim Preserve aF304(i + 1)
                    ReDim Preserve aD305(i + 1)
                    ReDim Preserve aD306(i + 1)
                    ReDim Preserve aD307(i + 1)
                    ReDim Preserve aD308(i + 1)
                    ReDim Preserve aD309(i + 1)
                    ReDim Preserve aD398(i + 1)
                    ReDim Preserve aPD_REGNB(i + 1)
                    ReDim Preserve aPD_DKOR(i + 1)

                    ' One-based running number for the report: row index 0 becomes "1" and index 4
                    ' becomes "5".
                    aD301(i) = (i + 1).ToString


                    ' NULL columns become empty strings, not Nothing. A column missing from the
                    ' result set throws ArgumentException, which ends the whole read with -16.
                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("N_GTD")) Then
                        aD302(i) = ""
                    Else
                        ' Only N_GTD and PRIM_VBK pass through ReplaceXml here; the other text
                        ' fields are only trimmed.
                        aD302(i) = ReplaceXml(ds.Tables(0).Rows(i)("N_GTD").ToString.Trim)
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("D_DOC")) Then
                        aD303(i) = ""
                    Else
                        ' The dots in "dd.MM.yyyy" are literal characters in a custom date format,
                        ' so the day-month-year order and the separator handed to ChangeSepDate do
                        ' not depend on the current culture.
                        aD303(i) = ChangeSepDate(Format(ds.Tables(0).Rows(i)("D_DOC"), "dd.MM.yyyy"))
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("KODD")) Then
                        aD304(i) = ""
                    Else
                        aD304(i) = ds.Tables(0).Rows(i)("KODD").ToString.Trim
                    End If

                    ' Both parts are required, and if either is NULL the field is empty. Otherwise
                    ' NPP is trimmed and KODS is appended untrimmed; for example, "3" and "15"
                    ' give "3/15".
                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("PS_THIRD_PARTY_NPP")) Or DBNull.Value.Equals(ds.Tables(0).Rows(i)("PS_THIRD_PARTY_KODS")) Then
                        aF304(i) = ""
                    Else
                        aF304(i) = ds.Tables(0).Rows(i)("PS_THIRD_PARTY_NPP").ToString.Trim & "/" & ds.Tables(0).Rows(i)("PS_THIRD_PARTY_KODS")
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("VALP")) Then
                        aD305(i) = ""
                    Else
                        aD305(i) = ds.Tables(0).Rows(i)("VALP").ToString.Trim
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("SUMP")) Then
                        aD306(i) = ""
                    Else
                        ' Convert.ToDecimal throws on a value it cannot convert, and that turns
                        ' the whole call into -16.
                        aD306(i) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(i)("SUMP")))
                    End If


                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("VALK")) Then
                        aD307(i) = ""
                    Else
                        aD307(i) = ds.Tables(0).Rows(i)("VALK").ToString.Trim
                    End If


                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("SUMK")) Then
                        aD308(i) = ""
                    Else
                        aD308(i) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(i)("SUMK")))
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("KOR")) Then
                        aD309(i) = ""
                    Else
                        aD309(i) = ds.Tables(0).Rows(i)("KOR").ToString.Trim
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("PRIM_VBK")) Then
                        aD398(i) = ""
                    Else
                        aD398(i) = ReplaceXml(ds.Tables(0).Rows(i)("PRIM_VBK").ToString.Trim)
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("REGNB")) Then
                        aPD_REGNB(i) = ""
                    Else
                        aPD_REGNB(i) = ds.Tables(0).Rows(i)("REGNB").ToString.Trim
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("DKOR")) Then
                        aPD_DKOR(i) = ""
                    Else
                        aPD_DKOR(i) = ChangeSepDate(Format(ds.Tables(0).Rows(i)("DKOR"), "dd.MM.yyyy"))
                    End If

                Next i
                ' 0 is returned only when at least one row was read. An empty result set gives -4
                ' and leaves each array with its single Nothing slot.
                ReadPD_KR_Info_138I_XML = 0    'All O'k
            Else
                ReadPD_KR_Info_138I_XML = -4   ' No data
            End If
        Catch ex As Exception
            ReadPD_KR_Info_138I_XML = -16 'Error
            ' ex.ToString carries the exception type, message, inner exceptions and stack trace,
            ' not only the message.
            strError = ex.ToString()
        Finally
            ' Fill opens a closed connection and closes it again, but leaves an already open one
            ' open. Closing here leaves the shared gConString closed after success, no data or
            ' failure.
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads the violation rows for section IV in the same way. Each array holds rows at indexes 0
    ''' to Count-1 plus a trailing Nothing slot, and strN_PS takes no part in the query.
    ''' </summary>
    Public Function ReadVBK_IV_I_Info_138I_XML( _
        ByVal intRESIDENT_ID As Integer, _
        ByVal intPS_ID As Integer, _
        ByVal strN_PS As String, _
        ByVal sD_CALC As String, _
        ByRef aD401() As String, _
        ByRef aD402() As String, _
        ByRef aD403() As String, _
        ByRef aD404() As String, _
        ByRef aD405() As String, _
        ByRef aD406() As String, _
        ByRef aD407() As String, _
        ByRef aD408() As String, _
        ByRef aPD_REGNB() As String, _
        ByRef aPD_DKOR() As String, _
        ByRef strError As String, _
        Optional ByRef aD499() As String = Nothing) As Integer
        '******************************************************************************
        ' ОЭ ВК  раздел I - Нарушение по конкурсу (прилож. 4.1.4)
        'Входные параметры:
        '           intRESIDENT_ID - РЕЗИДЕНТЫ. Код резидента
        '           intPS_ID       - Код платежной ведомости
        '           strN_PS        - Номер платежной ведомости
        '           sD_CALC        - дата начисления выплаты
        'Выходные параметры:
        '           aD_VIOLATION
        '           aKOD_VAL 
        '           aSUM_OZHID:     массив строкой типа String; Денег. средства ожидаемые к поступлению 
        '           aSUM_IN: массив строкой типа String; Поступления на тек. д/в по п.44, 82, 86 ИТС
        '           aSUM_ISPOLNEN:  массив строкой типа String; Денек. средства, израсходованные по целевому назначению
        '           aSUM_VIOLATION:  массив строкой типа String; СУмма нарушения
        '           aD_CRT_VIOLATION:   массив строкой типа String; Когда усановлено нарушение
        '           aPD_REGNB:  массив строкой типа String; ID записи уточняемой
        '           aPD_DKOR:   массив строкой типа String; Дата расчета из П.П., в котороой выплата сторнировалась
        '           strError - Текст  ошибки в случае возникновения
        '           aD499() As String - Примечания
        'Выходное значение (ReadPD_KR_Info = Результат выполнения):
        '           0   - All O'k
        '           -4  - No data
        '           -16 - Error
        '******************************************************************************
        Dim ds As New DataSet
        Dim DA As SqlDataAdapter
        Dim i As Integer

        ' sD_CALC must not be Nothing, because this runs outside the Try and would throw instead
        ' of returning -16. An empty string turns into the SQL keyword NULL.
        If sD_CALC.Length = 0 Then
            'не заполнена  дата начисления 
            sD_CALC = "NULL"
        Else
            'преобразуем формат даты для MS SQL: добавляем времья с 1 секунду до пололуночи
            sD_CALC = FormatDateForSQL(sD_CALC)
        End If

        strError = ""
        ReadVBK_IV_I_Info_138I_XML = 0

        ReDim aD401(0)
        ReDim aD402(0)
        ReDim aD403(0)
        ReDim aD404(0)
        ReDim aD405(0)
        ReDim aD406(0)
        ReDim aD407(0)
        ReDim aD408(0)
        ' aD499 is optional. If the caller omits it, ReDim allocates a local array so the Preserve
        ' calls below still succeed.
        ReDim aD499(0)
        ReDim aPD_REGNB(0)
        ReDim aPD_DKOR(0)

        Try
            ' sD_CALC is inserted unquoted, so FormatDateForSQL must return a full T-SQL literal.
            DA = New SqlDataAdapter("EXECUTE VIOLATIONS_VBK_IV_I_SELECT" _
                                    & "         @BANK_ID     = " & gBANK_ID.ToString _
                                    & ",         @RESIDENT_ID = " & intRESIDENT_ID.ToString _
                                    & ",         @PS_ID       = " & intPS_ID.ToString _
                                    & ",         @D_CALC      = " & sD_CALC _
                                    , gConString)
            DA.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            DA.Fill(ds)


            ' Tables(0) throws if the procedure returns no result set; that case ends in -16.
            If ds.Tables(0).Rows.Count > 0 Then
                'есть данные для выгрузки

                For i = 0 To ds.Tables(0).Rows.Count - 1

                    ' Growing by one slot per row keeps all eleven arrays equal in length, with
                    ' the last slot Nothing.
                    ReDim Preserve aD401(i + 1)
                    ReDim Preserve aD402(i + 1)
                    ReDim Preserve aD403(i + 1)
                    ReDim Preserve aD404(i + 1)
                    ReDim Preserve aD405(i + 1)
                    ReDim Preserve aD406(i + 1)
                    ReDim Preserve aD407(i + 1)
                    ReDim Preserve aD408(i + 1)
                    ReDim Preserve aD499(i + 1)
                    ReDim Preserve aPD_REGNB(i + 1)
                    ReDim Preserve aPD_DKOR(i + 1)

                    ' One-based row number: index 0 gives "1".
                    aD401(i) = (i + 1).ToString

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("DATE_VIOLATION")) Then
                        aD402(i) = ""
                    Else
                        aD402(i) = ChangeSepDate(Format(ds.Tables(0).Rows(i)("DATE_VIOLATION"), "dd.MM.yyyy"))
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("KOD_VAL")) Then
                        aD403(i) = ""
                    Else
                        aD403(i) = ds.Tables(0).Rows(i)("KOD_VAL").ToString.Trim
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("SUM_OZHID")) Then
                        aD404(i) = ""
                    Else
                        ' A value Convert.ToDecimal cannot convert throws and makes the whole call
                        ' return -16.
                        aD404(i) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(i)("SUM_OZHID")))
                    End If


                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("SUM_IN")) Then
                        aD405(i) = ""
                    Else
                        aD405(i) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(i)("SUM_IN")))
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("SUM_ISPOLNEN")) Then
                        aD406(i) = ""
                    Else
                        aD406(i) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(i)("SUM_ISPOLNEN")))
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("SUM_VIOLATION")) Then
                        aD407(i) = ""
                    Else
                        aD407(i) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(i)("SUM_VIOLATION")))
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("DATE_CRT_VIOLATION")) Then
                        aD408(i) = ""
                    Else
                        aD408(i) = ChangeSepDate(Format(ds.Tables(0).Rows(i)("DATE_CRT_VIOLATION"), "dd.MM.yyyy"))
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("PRIM")) Then
                        aD499(i) = ""
                    Else
                        aD499(i) = ReplaceXml(ds.Tables(0).Rows(i)("PRIM").ToString.Trim)
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("REGNB")) Then
                        aPD_REGNB(i) = ""
                    Else
                        aPD_REGNB(i) = ds.Tables(0).Rows(i)("REGNB").ToString.Trim
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("DKOR")) Then
                        aPD_DKOR(i) = ""
                    Else
                        aPD_DKOR(i) = ChangeSepDate(Format(ds.Tables(0).Rows(i)("DKOR"), "dd.MM.yyyy"))
                    End If

                Next i
                ReadVBK_IV_I_Info_138I_XML = 0    'All O'k
            Else
                ReadVBK_IV_I_Info_138I_XML = -4   ' No data
            End If
        Catch ex As Exception
            ReadVBK_IV_I_Info_138I_XML = -16 'Error
            strError = ex.ToString()
        Finally
            ' This leaves the shared connection closed even if it was open before the call.
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads the section V violation rows. Each array holds rows at indexes 0 to Count-1 plus a
    ''' trailing Nothing slot. This function has no notes array, and strN_PS takes no part in the
    ''' query.
    ''' </summary>
    Public Function ReadVBK_V_I_Info_XML( _
        ByVal intRESIDENT_ID As Integer, _
        ByVal intPS_ID As Integer, _
        ByVal strN_PS As String, _
        ByVal sD_CALC As String, _
        ByRef aD501() As String, _
        ByRef aD502() As String, _
        ByRef aD503() As String, _
        ByRef aD504() As String, _
        ByRef aD505() As String, _
        ByRef aD506() As String, _
        ByRef aD507() As String, _
        ByRef aD508() As String, _
        ByRef aV_I_REGNB() As String, _
        ByRef aV_I_DKOR() As String, _
        ByRef strError As String) As Integer
        '******************************************************************************
        ' ОЭ ВК  раздел I - Нарушение по конкурсу (прилож. 4.1.5)
        'Входные параметры:
        '           intRESIDENT_ID - РЕЗИДЕНТЫ. Код резидента
        '           intPS_ID       - Код платежной ведомости
        '           strN_PS        - Номер платежной ведомости
        '           sD_CALC        - дата начисления выплаты
        'Выходные параметры:
        '           aD_VIOLATION
        '           aKOD_VAL 
        '           aSUM_OZHID:     массив строкой типа String; Денег. средства ожидаемые к поступлению 
        '           aSUM_IN: массив строкой типа String; Поступления на тек. д/в по п.44, 82, 86 ИТС
        '           aSUM_ISPOLNEN:  массив строкой типа String; Денек. средства, израсходованные по целевому назначению
        '           aSUM_VIOLATION:  массив строкой типа String; СУмма нарушения
        '           aD_CRT_VIOLATION:   массив строкой типа String; Когда усановлено нарушение
        '           aPD_REGNB:  массив строкой типа String; ID записи уточняемой
        '           aPD_DKOR:   массив строкой типа String; Дата расчета из П.П., в котороой выплата сторнировалась
        '           strError - Текст  ошибки в случае возникновения
        'Выходное значение (ReadPD_KR_Info = Результат выполнения):
        '           0   - All O'k
        '           -4  - No data
        '           -16 - Error
        '******************************************************************************
        Dim ds As New DataSet
        Dim DA As SqlDataAdapter
        Dim i As Integer

        ' A Nothing sD_CALC throws here, outside the Try, rather than returning -16.
        If sD_CALC.Length = 0 Then
            'не заполнена  дата начисления 
            sD_CALC = "NULL"
        Else
            'преобразуем формат даты для MS SQL: добавляем времья с 1 секунду до пололуночи
            sD_CALC = FormatDateForSQL(sD_CALC)
        End If

        strError = ""
        ReadVBK_V_I_Info_XML = 0

        ReDim aD501(0)
        ReDim aD502(0)
        ReDim aD503(0)
        ReDim aD504(0)
        ReDim aD505(0)
        ReDim aD506(0)
        ReDim aD507(0)
        ReDim aD508(0)
        ReDim aV_I_REGNB(0)
        ReDim aV_I_DKOR(0)

        Try
            ' sD_CALC is inserted unquoted, so an empty input yields the SQL keyword NULL and any
            ' other input must come back from FormatDateForSQL as a complete literal.
            DA = New SqlDataAdapter("EXECUTE VIOLATIONS_VBK_V_I_SELECT" _
                                    & "         @BANK_ID     = " & gBANK_ID.ToString _
                                    & ",         @RESIDENT_ID = " & intRESIDENT_ID.ToString _
                                    & ",         @PS_ID       = " & intPS_ID.ToString _
                                    & ",         @D_CALC      = " & sD_CALC _
                                    , gConString)
            DA.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            DA.Fill(ds)


            ' Tables(0) requires at least one result set from the procedure; otherwise the call
            ' returns -16.
            If ds.Tables(0).Rows.Count > 0 Then
                'есть данные для выгрузки

                For i = 0 To ds.Tables(0).Rows.Count - 1

                    ' All ten arrays grow together, so index i refers to the same row in each and
                    ' the final slot stays Nothing.
                    ReDim Preserve aD501(i + 1)
                    ReDim Preserve aD502(i + 1)
                    ReDim Preserve aD503(i + 1)
                    ReDim Preserve aD504(i + 1)
                    ReDim Preserve aD505(i + 1)
                    ReDim Preserve aD506(i + 1)
                    ReDim Preserve aD507(i + 1)
                    ReDim Preserve aD508(i + 1)
                    ReDim Preserve aV_I_REGNB(i + 1)
                    ReDim Preserve aV_I_DKOR(i + 1)

                    ' One-based row number: index 0 gives "1".
                    aD501(i) = (i + 1).ToString

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("DATE_VIOLATION")) Then
                        aD502(i) = ""
                    Else
                        aD502(i) = ChangeSepDate(Format(ds.Tables(0).Rows(i)("DATE_VIOLATION"), "dd.MM.yyyy"))
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("KOD_VAL")) Then
                        aD503(i) = ""
                    Else
                        aD503(i) = ds.Tables(0).Rows(i)("KOD_VAL").ToString.Trim
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("SUM_OZHID")) Then
                        aD504(i) = ""
                    Else
                        aD504(i) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(i)("SUM_OZHID")))
                    End If


                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("SUM_IN")) Then
                        aD505(i) = ""
                    Else
                        aD505(i) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(i)("SUM_IN")))
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("SUM_ISPOLNEN")) Then
                        aD506(i) = ""
                    Else
                        aD506(i) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(i)("SUM_ISPOLNEN")))
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("SUM_VIOLATION")) Then
                        aD507(i) = ""
                    Else
                        aD507(i) = FormatSumForXML(Convert.ToDecimal(ds.Tables(0).Rows(i)("SUM_VIOLATION")))
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("DATE_CRT_VIOLATION")) Then
                        aD508(i) = ""
                    Else
                        aD508(i) = ChangeSepDate(Format(ds.Tables(0).Rows(i)("DATE_CRT_VIOLATION"), "dd.MM.yyyy"))
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("REGNB")) Then
                        aV_I_REGNB(i) = ""
                    Else
                        aV_I_REGNB(i) = ds.Tables(0).Rows(i)("REGNB").ToString.Trim
                    End If

                    If DBNull.Value.Equals(ds.Tables(0).Rows(i)("DKOR")) Then
                        aV_I_DKOR(i) = ""
                    Else
                        aV_I_DKOR(i) = ChangeSepDate(Format(ds.Tables(0).Rows(i)("DKOR"), "dd.MM.yyyy"))
                    End If

                Next i
                ReadVBK_V_I_Info_XML = 0    'All O'k
            Else
                ReadVBK_V_I_Info_XML = -4   ' No data
            End If
        Catch ex As Exception
            ReadVBK_V_I_Info_XML = -16 'Error
            strError = ex.ToString()
        Finally
            ' Closing here leaves the shared connection closed on every exit path.
            gConString.Close()
        End Try
    End Function

End Module
