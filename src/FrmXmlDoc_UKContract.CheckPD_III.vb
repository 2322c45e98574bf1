' Validates, row by row, the two grids of section III documents (ПД) on this form, checking each
' field in a fixed order with regular expressions, length limits, the I138_XML date helpers and
' rules that tie fields together. CheckPD_III_I handles rows with a wide range of kind codes and
' also checks each third-party identifier against the gvThirdParty grid. CheckPD_III_II handles
' rows whose kind code is only 01_3 or 01_4, and it uses its own change-mark syntax. In both
' methods, each failed check throws an exception with a Russian message, and a per-row Catch turns
' that into a warning. The warning handler also switches the form to the matching tab, selects the
' bad row and makes the method return False. Validation stops at the first bad field of the first
' bad row, so callers get True only when every row passes.
Imports System.Data.OleDb
Imports ClosedXML.Excel
Imports BCCAS.Data
Imports BCCAS.Excel
Imports System.Drawing.Imaging

Partial Public Class FrmXmlDoc_UKContract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks every row of gv and returns True only if all rows pass, or if gv has no rows at all.
    ''' Rows are checked top to bottom, and the fields within each row follow the order below, so
    ''' the user is shown only the earliest problem. The method reads gvThirdParty to cross-check
    ''' F304. On failure it also changes cbR12345, tabs and the current row of gv.
    ''' </summary>
    Private Function CheckPD_III_I(ByRef gv As DataGridView) As Boolean
        'Processing ПД раздела III (физ. лица)
        For i As Integer = 0 To gv.RowCount - 1
            ' Every check below reports a failure by throwing. The single Catch for the row then
            ' turns whichever exception comes first into the user-facing warning. This includes
            ' exceptions the checks themselves do not throw, such as calling ToString on a cell
            ' whose Value is Nothing.
            Try

                'D301 Порядковый номер ПД
                Dim D301 As String = gv.Item("D301", i).Value.ToString
                ' D301_INT is the number quoted in the later messages. It starts as the row's
                ' position and is replaced by D301 when that is non-empty.
                Dim D301_INT As Integer = i + 1
                ' An empty number is allowed, and messages then quote the row position. A
                ' non-empty value must be all digits, must fit in an Integer and must not be zero.
                ' For example, "99999999999" passes the regex but fails TryParse. The message here
                ' quotes i + 1 because D301_INT cannot be relied on at this point.
                If D301 <> "" Then
                    If Not System.Text.RegularExpressions.Regex.IsMatch(D301, "^[0-9]+$") OrElse
                        Not Integer.TryParse(D301, D301_INT) OrElse D301_INT = 0 Then
                        Throw New System.Exception(String.Format("Некорректное значение порядкового номера ПД ({0} строка).", i + 1))
                    End If
                End If
                'D302 Номер ПД
                If gv("D302", i).Value.ToString.Length > 100 Then
                    ' Only the length is limited here, so an empty document number is accepted.
                    Throw New System.Exception(String.Format("Номер ПД превышает допустимую длину в 100 символов (строка с № {0}).", D301_INT))
                End If
                'D303 Дата ПД                  
                Dim D303 As String = gv.Item("D303", i).Value.ToString
                Dim D303_DATE As DateTime
                ' The date is mandatory, and its format is judged by
                ' I138_XML.IsCorrectXmlSmallDatetime. The parsed D303_DATE is not used further in
                ' this method.
                If D303 = "" Then
                    Throw New System.Exception(String.Format("Отсутствует дата ПД (строка с № {0}).", D301_INT))
                ElseIf Not I138_XML.IsCorrectXmlSmallDatetime(D303, D303_DATE) Then
                    Throw New System.Exception(String.Format("Некорректное значение даты ПД (строка с № {0}). Необходимый формат даты дд/мм/гггг.", D301_INT))
                End If
                'D304 Код вида ПД
                Dim D304 As String = gv.Item("D304", i).Value.ToString

                ' A kind code has one of two shapes. The first is two digits starting with 0 or 1,
                ' so "00" through "19" pass and "20" fails. The second is a digit 0–3, a digit, an
                ' underscore and a digit, such as "22_3". "40_1" fails.
                If D304 = "" Then
                    Throw New System.Exception(String.Format("Отсутствует код вида ПД (строка с № {0}).", D301_INT))
                ElseIf Not System.Text.RegularExpressions.Regex.IsMatch(D304, "^(([01]{1}[0-9]{1})|([0-3]{1}[0-9]{1}_[0-9]{1}))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение кода вида ПД (строка с № {0}).", D301_INT))
                End If
                'F304 Ид. ИО третьим лицом
                Dim F304 As String = gv.Item("F304", i).Value.ToString

                ' The third-party identifier is optional. When it is present, it must be one to
                ' six digits, a slash and exactly three digits.
                If F304 <> "" Then
                    If Not System.Text.RegularExpressions.Regex.IsMatch(F304, "^[0-9]{1,6}/[0-9]{3}$") Then
                        Throw New System.Exception(String.Format("Некорректное значение идентификатора исполнения обязательств третьим лицом в ПД (строка с № {0}).", D301_INT))
                    Else
                        ' The number is everything before the final "/xxx". For "12/123", length 6
                        ' gives Substring(0, 2) = "12" and a country part of "123". The regex caps
                        ' the number at six digits, so CInt cannot overflow.
                        Dim F304_NUM As Integer = CInt(F304.Substring(0, F304.Length - 4))
                        Dim F304_COUNTRY As String = F304.Substring(F304.Length - 3, 3)
                        ' The number is a 1-based row number in gvThirdParty: it cannot be 0, and
                        ' with 3 third-party rows, "4/…" is rejected. Subtracting 1 turns it into
                        ' a 0-based index. The three-digit part must then equal that row's
                        ' XML_VBK_PS_THIRD_PARTY_KODS cell exactly.
                        If F304_NUM = 0 Or F304_NUM > gvThirdParty.Rows.Count Then
                            Throw New System.Exception(String.Format("Недопустимое значение порядкового номера {0} в идентификаторе исполнения обязательств третьим лицом в ПД (строка с № {1}).", F304_NUM, D301_INT))
                        ElseIf F304_COUNTRY <> gvThirdParty.Item("XML_VBK_PS_THIRD_PARTY_KODS", F304_NUM - 1).Value.ToString Then
                            Throw New System.Exception(String.Format("Несовпадающие коды стран в Сведениях о третьем лице (строка {0} пункт 9 Раздел I) и идентификаторе исполнения обязательств третьим лицом в ПД (строка с № {1}).", F304_NUM, D301_INT))
                        End If
                    End If

                End If

                'D305 Код валюты ПД
                Dim D305 As String = gv.Item("D305", i).Value.ToString

                ' The currency code is mandatory and must be exactly three ASCII letters or
                ' digits, in either case.
                If D305 = "" Then
                    Throw New System.Exception(String.Format("Отсутствует код валюты ПД (строка с № {0}).", D301_INT))
                ElseIf Not System.Text.RegularExpressions.Regex.IsMatch(D305, "^[0-9a-zA-Z]{3}$") Then
                    Throw New System.Exception(String.Format("Некорректное значение кода валюты ПД (строка с № {0}).", D301_INT))
                End If
                'D306 Сумма по ПД в валюте ПД
                Dim D306 As String = gv.Item("D306", i).Value.ToString

                ' The amount is up to 14 integer digits with an optional point and one or two
                ' decimals. It may be followed by "/" and a second amount of the same form.
                ' "1500.5/200" passes, while "1500.123", "1,500" and ".5" fail.
                If D306 = "" Then
                    Throw New System.Exception(String.Format("Отсутствует сумма по ПД в валюте ПД (строка с № {0}).", D301_INT))
                ElseIf Not System.Text.RegularExpressions.Regex.IsMatch(D306, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))(()|(/(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение суммы по ПД в валюте ПД (строка с № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", D301_INT))
                End If
                'D307 Код валюты контракта в ПД
                Dim D307 As String = gv.Item("D307", i).Value.ToString

                ' The contract currency is optional, but when it is given, it uses the same
                ' three-character rule as D305.
                If D307 <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(D307, "^[0-9a-zA-Z]{3}$") Then
                    Throw New System.Exception(String.Format("Некорректное значение кода валюты контракта в ПД (строка с № {0}).", D301_INT))
                End If
                'D308 Сумма по ПД в валюте контракта
                Dim D308 As String = gv.Item("D308", i).Value.ToString

                If D308 <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(D308, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))(()|(/(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение суммы по ПД в валюте контракта (строка с № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", D301_INT))
                End If
                ' The contract currency and the contract amount must be filled together or left
                ' empty together. The format of each one has already been checked above.
                If D307 = "" And D308 <> "" Then
                    Throw New System.Exception(String.Format("Отсутствует код валюты контракта в ПД (строка с № {0}).", D301_INT))
                ElseIf D308 = "" And D307 <> "" Then
                    Throw New System.Exception(String.Format("Отсутствует сумма по ПД в валюте контракта (строка с № {0}).", D301_INT))
                End If
                'D309 Признак поставки в ПД
                Dim D309 As String = gv.Item("D309", i).Value.ToString

                ' The delivery sign is optional, and when present it is a single digit from 1 to
                ' 5.
                If D309 <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(D309, "^[1-5]{1}$") Then
                    Throw New System.Exception(String.Format("Некорректное значение признака поставки в ПД (строка с № {0}).", D301_INT))
                End If
                'D310 Ожидаемый срок репатриации иностранной валюты и (или) валюты РФ в ПД
                Dim D310 As String = gv.Item("D310", i).Value.ToString
                Dim D310_DATE As DateTime

                ' The repatriation date is optional and is checked with IsCorrectXmlDatetime, a
                ' different helper from the one used for D303. It becomes mandatory when the
                ' delivery sign D309 is exactly "2".
                If D310 <> "" AndAlso Not I138_XML.IsCorrectXmlDatetime(D310, D310_DATE) Then
                    Throw New System.Exception(String.Format("Некорректное значение ожидаемого срока репатриации иностранной валюты и (или) валюты РФ в ПД (строка с № {0}). Необходимый формат даты дд/мм/гггг.", D301_INT))
                ElseIf D309 = "2" And D310 = "" Then
                    Throw New System.Exception(String.Format("Не указан ожидаемый срок репатриации иностранной валюты и (или) валюты РФ для ПД с признаком поставки «2» (строка с № {0}).", D301_INT))
                End If

                'D311 Признак изменения записи в ПД 
                Dim D311 As String = gv.Item("D311", i).Value.ToString
                ' The change mark is optional. When present, it is first matched against the
                ' allowed shapes, then checked against the kind code, and finally its embedded
                ' number is checked.
                If D311 <> "" Then
                    ' Allowed shapes are: digits, optionally followed by "/БН", such as "5/БН";
                    ' "БН" alone; "*" alone; or "*" followed by a number in parentheses, such as
                    ' "*(12)".
                    If Not System.Text.RegularExpressions.Regex.IsMatch(D311, "^(([0-9]+(/БН)?)|БН|(\*(()|(\([0-9]+\)))))$") Then
                        Throw New System.Exception(String.Format("Некорректное значение признака изменения записи в ПД (строка с № {0}).", D301_INT))
                    ElseIf D311.EndsWith("БН", StringComparison.OrdinalIgnoreCase) And D304 <> "22_3" And D304 <> "22_4" Then
                        Throw New System.Exception(String.Format("Значение ""БН"" в признаке изменения записи (исключение из расчётов) указывается только для ПД с кодом вида 22_3 или 22_4 (строка с № {0}).", D301_INT))
                    Else
                        ' "*" and "БН" carry no number, so they skip this step. For the other
                        ' shapes, the leading "*(" and the trailing ")", "/", "Б" and "Н" are
                        ' stripped before parsing. "*(12)" becomes "12", and "5/БН" becomes "5". A
                        ' zero or a number too large for an Integer is rejected.
                        If D311 <> "*" And D311 <> "БН" Then
                            Dim D311_INT As Integer
                            If Not Integer.TryParse(D311.TrimStart("*"c, "("c).TrimEnd(")"c, "Б"c, "б"c, "Н"c, "н"c, "/"c), D311_INT) OrElse D311_INT = 0 Then
                                Throw New System.Exception(String.Format("Некорректное значение порядкового номера изменения записи в ПД (строка с № {0}).", D301_INT))
                            End If
                        End If
                    End If
                End If
                'D312 Код страны места нахождения грузополучателя (грузоотправителя) в ПД
                Dim D312 As String = gv.Item("D312", i).Value.ToString
                Dim D312C As String = ""
                If D312 <> "" Then

                    ' D312C holds just the three-character country part. A value of three
                    ' characters or fewer is taken whole, so "12" becomes D312C = "12" and then
                    ' fails the check below. For a longer value whose fourth character is "/",
                    ' such as "123/ABC", only the first three characters are taken. Any other
                    ' longer value leaves D312C empty, and the country check below is then not
                    ' applied.
                    If D312.Length <= 3 Then
                        D312C = D312
                    ElseIf D312(3) = "/" Then
                        D312C = D312.Substring(0, 3)
                        D312.Remove(0, 4).TrimStart()
                    End If
                    ' The extracted country part must be exactly three digits.
                    If D312C <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(D312C, "^[0-9]{3}$") Then
                        Throw New System.Exception(String.Format("Некорректное значение кода страны места нахождения грузополучателя (грузоотправителя) в ПД (строка с № {0}).", D301_INT))
                    End If
                End If
                'D398 Примечание в ПД
                Dim D398 As String = gv.Item("D398", i).Value.ToString

                ' The note is optional and may be at most 500 characters.
                If D398 <> "" AndAlso D398.Length > 500 Then
                    Throw New System.Exception(String.Format("Примечание в ПД превышает допустимую длину в 500 символов (строка с № {0}).", D301_INT))
                End If

                'SPR_CONFIRM1_PR_265FZ Признак группы кодов ТН ВЭД
                Dim SPR_CONFIRM1_PR_265FZ As String = gv.Item("SPR_CONFIRM1_PR_265FZ", i).Value.ToString
                ' The sign is optional, but when present it must be exactly one of "00", "01",
                ' "02" or "12". All the comparisons are plain string tests, so mixing AndAlso with
                ' And does not change the result.
                If SPR_CONFIRM1_PR_265FZ <> "" AndAlso SPR_CONFIRM1_PR_265FZ <> "00" _
                And SPR_CONFIRM1_PR_265FZ <> "01" And SPR_CONFIRM1_PR_265FZ <> "02" And SPR_CONFIRM1_PR_265FZ <> "12" Then
                    Throw New System.Exception(String.Format("Некорректное значение признака группы кодов ТН ВЭД (строка с № {0}).", D301_INT))
                End If
                'SPR_CONFIRM1_SUM1_265FZ Сумма стоимости товаров, уведомления о поставке которых направлены в адрес учредителя (участника) непредставленных документов, подтверждающих курс и объем рублевого эквивалента валюты
                Dim SPR_CONFIRM1_SUM1_265FZ As String = gv.Item("SPR_CONFIRM1_SUM1_265FZ", i).Value.ToString
                ' Each of the four 265-FZ sums is optional and takes a single amount only: up to
                ' 14 integer digits and at most two decimals. Unlike D306 and D308, no "/second
                ' amount" part is allowed.
                If SPR_CONFIRM1_SUM1_265FZ <> "" AndAlso
                    Not System.Text.RegularExpressions.Regex.IsMatch(SPR_CONFIRM1_SUM1_265FZ, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение суммы стоимости товаров (п.1 ч.4 ст.2 265-ФЗ) (строка с № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", D301_INT))
                End If
                'SPR_CONFIRM1_SUM1_N_265FZ Сумма стоимости невыпущенной части товаров, уведомления о поставке которых направлены в адрес учредителя (участника) непредставленных документов, подтверждающих курс и объем рублевого эквивалента валюты
                Dim SPR_CONFIRM1_SUM1_N_265FZ As String = gv.Item("SPR_CONFIRM1_SUM1_N_265FZ", i).Value.ToString
                If SPR_CONFIRM1_SUM1_N_265FZ <> "" AndAlso
                    Not System.Text.RegularExpressions.Regex.IsMatch(SPR_CONFIRM1_SUM1_N_265FZ, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение суммы стоимости невыпущенной части товаров (п.1 ч.4 ст.2 265-ФЗ) (строка с № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", D301_INT))
                End If
                'SPR_CONFIRM1_SUM2_265FZ Сумма стоимости товаров, уведомления о поставке которых направлены в адрес учредителя (участника), приравненного к нерезиденту, в отношении непредставленных документов, подтверждающих курс и объем рублевого эквивалента валюты
                Dim SPR_CONFIRM1_SUM2_265FZ As String = gv.Item("SPR_CONFIRM1_SUM2_265FZ", i).Value.ToString
                If SPR_CONFIRM1_SUM2_265FZ <> "" AndAlso
                    Not System.Text.RegularExpressions.Regex.IsMatch(SPR_CONFIRM1_SUM2_265FZ, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение суммы стоимости товаров (п.2 ч.4 ст.2 265-ФЗ) (строка с № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", D301_INT))
                End If
                'SPR_CONFIRM1_SUM2_N_265FZ Сумма стоимости невыпущенной части товаров, уведомления о поставке которых направлены в адрес учредителя (участника), приравненного к нерезиденту, в отношении непредставленных документов, подтверждающих курс и объем рублевого эквивалента валюты
                Dim SPR_CONFIRM1_SUM2_N_265FZ As String = gv.Item("SPR_CONFIRM1_SUM2_N_265FZ", i).Value.ToString
                If SPR_CONFIRM1_SUM2_N_265FZ <> "" AndAlso
                    Not System.Text.RegularExpressions.Regex.IsMatch(SPR_CONFIRM1_SUM2_N_265FZ, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение суммы стоимости невыпущенной части товаров (п.2 ч.4 ст.2 265-ФЗ) (строка с № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", D301_INT))
                End If


                'SPR_CONFIRM1_REGN0 Регистрационный номер банка, который отразил сведения о ПД в ВБК
                Dim SPR_CONFIRM1_REGN0 As String = gv.Item("SPR_CONFIRM1_REGN0", i).Value.ToString
                ' The bank registration number is mandatory. It is either four digits, a slash and
                ' four digits (for example "1234/0001"), or "0000/GU" followed by two digits.
                If SPR_CONFIRM1_REGN0 = "" Then
                    Throw New System.Exception(String.Format("Отсутствует регистрационный номер банка, который отразил сведения о ПД в ВБК (строка с № {0}).", D301_INT))
                ElseIf Not System.Text.RegularExpressions.Regex.IsMatch(SPR_CONFIRM1_REGN0, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение регистрационного номера банка, который отразил сведения о ПД в ВБК (строка с № {0}).", D301_INT))
                End If
                'SPR_CONFIRM1_DATE Дата последней корректировки сведений о ПД банком, который отразил сведения в ВБК
                Dim SPR_CONFIRM1_DATE As String = gv.Item("SPR_CONFIRM1_DATE", i).Value.ToString
                Dim SPR_CONFIRM1_DATE_DATE As DateTime
                ' The date of the bank's last correction is mandatory and uses the same helper as
                ' the document date D303.
                If SPR_CONFIRM1_DATE = "" Then
                    Throw New System.Exception(String.Format("Отсутствует дата последней корректировки сведений о ПД банком, который отразил сведения в ВБК (строка с № {0}).", D301_INT))
                ElseIf Not I138_XML.IsCorrectXmlSmallDatetime(SPR_CONFIRM1_DATE, SPR_CONFIRM1_DATE_DATE) Then
                    Throw New System.Exception(String.Format("Некорректное значение даты последней корректировки сведений о ПД банком, который отразил сведения в ВБК (строка с № {0}). Необходимый формат даты дд/мм/гггг.", D301_INT))
                End If

                ' This is reached only when every check for row i passed, so the loop moves on to
                ' the next row.
                Continue For

            Catch ex As Exception
                ' On the first failure, the form is moved to where the bad data sits: cbR12345 is
                ' set to index 3 and the tab control shows tabSprConfirm1. The warning is then
                ' shown with the form's caption as its title.
                cbR12345.SelectedIndex = 3
                tabs.SelectedTab = tabSprConfirm1
                ' gv must actually be a BCCAS.Data.GridView here. Otherwise CType throws inside
                ' the Catch, and that exception escapes this method instead of producing False.
                CType(gv, BCCAS.Data.GridView).SetCurrentRow(i)
                BCCAS.Message.Warning(ex.Message, Text)
                gv.Focus()

                ' Returning from the Catch ends the loop, so later rows are not checked until the
                ' user runs validation again.
                Return False

            End Try
        Next
        ' This is reached only when no row threw, including the case where gv has no rows.
        Return True
    End Function

    ''' <summary>
    ''' This follows the same row-by-row, stop-at-first-error scheme as CheckPD_III_I, with
    ''' different rules. The kind code must be 01_3 or 01_4. There is no third-party identifier and
    ''' no delivery-country check. The change mark uses a "р" suffix in place of "БН". Failures show
    ''' tabSprConfirm2.
    ''' </summary>
    Private Function CheckPD_III_II(ByRef gv As DataGridView) As Boolean
        'Processing ПД раздела III (юр. лица и ИП)

        For i As Integer = 0 To gv.RowCount - 1
            ' As in CheckPD_III_I, one Catch per row turns the first thrown check into the warning
            ' and a False result.
            Try

                'D341 Порядковый номер ПД
                Dim D341 As String = gv.Item("D341", i).Value.ToString
                ' D341_INT starts as the row's position and is replaced by D341 when that is
                ' non-empty.
                Dim D341_INT As Integer = i + 1
                ' This uses the same rules as D301. An empty value makes messages quote the row
                ' position, and a non-digit, zero or Integer-overflowing value is rejected with
                ' the row position quoted.
                If D341 <> "" Then
                    If Not System.Text.RegularExpressions.Regex.IsMatch(D341, "^[0-9]+$") OrElse
                        Not Integer.TryParse(D341, D341_INT) OrElse D341_INT = 0 Then
                        Throw New System.Exception(String.Format("Некорректное значение порядкового номера ПД ({0} строка).", i + 1))
                    End If
                End If
                ' Only the length of the document number is limited, so an empty number is
                ' accepted.
                If gv("D342", i).Value.ToString.Length > 100 Then
                    Throw New System.Exception(String.Format("Номер ПД превышает допустимую длину в 100 символов (строка с № {0}).", D341_INT))
                End If
                'D343 Дата ПД                  
                Dim D343 As String = gv.Item("D343", i).Value.ToString
                Dim D343_DATE As DateTime
                If D343 = "" Then
                    Throw New System.Exception(String.Format("Отсутствует дата ПД (строка с № {0}).", D341_INT))
                ElseIf Not I138_XML.IsCorrectXmlSmallDatetime(D343, D343_DATE) Then
                    Throw New System.Exception(String.Format("Некорректное значение даты ПД (строка с № {0}). Необходимый формат даты дд/мм/гггг.", D341_INT))
                End If
                'D344 Код вида ПД
                Dim D344 As String = gv.Item("D344", i).Value.ToString
                ' Unlike D304, this is not a pattern. The kind code must be exactly "01_3" or
                ' "01_4", and anything else, including "01" or "01_5", is rejected.
                If D344 = "" Then
                    Throw New System.Exception(String.Format("Отсутствует код вида ПД (строка с № {0}).", D341_INT))
                ElseIf Not (D344 = "01_3" Or D344 = "01_4") Then
                    Throw New System.Exception(String.Format("Некорректное значение кода вида ПД (строка с № {0})." & vbCrLf & vbCrLf & "В разделе III.II указываются сведения о ПД с кодом вида ПД равным «01_3» или «01_4».", D341_INT))
                End If
                ' The currency code is mandatory and must be three ASCII letters or digits, in
                ' either case.
                Dim D345 As String = gv.Item("D345", i).Value.ToString
                If D345 = "" Then
                    Throw New System.Exception(String.Format("Отсутствует код валюты ПД (строка с № {0}).", D341_INT))
                ElseIf Not System.Text.RegularExpressions.Regex.IsMatch(D345, "^[0-9a-zA-Z]{3}$") Then
                    Throw New System.Exception(String.Format("Некорректное значение кода валюты ПД (строка с № {0}).", D341_INT))
                End If
                'D346 Сумма по ПД в валюте ПД
                Dim D346 As String = gv.Item("D346", i).Value.ToString
                ' This uses the same amount rule as D306, so one amount or two amounts separated
                ' by "/" are accepted, for example "1500.5/200".
                If D346 = "" Then
                    Throw New System.Exception(String.Format("Отсутствует сумма по ПД в валюте ПД (строка с № {0}).", D341_INT))
                ElseIf Not System.Text.RegularExpressions.Regex.IsMatch(D346, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))(()|(/(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение суммы по ПД в валюте ПД (строка с № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", D341_INT))
                End If
                'D347 Код валюты контракта в ПД
                Dim D347 As String = gv.Item("D347", i).Value.ToString
                If D347 <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(D347, "^[0-9a-zA-Z]{3}$") Then
                    Throw New System.Exception(String.Format("Некорректное значение кода валюты контракта в ПД (строка с № {0}).", D341_INT))
                End If
                'D348 Сумма по ПД в валюте контракта

                Dim D348 As String = gv.Item("D348", i).Value.ToString
                If D348 <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(D348, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))(()|(/(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение суммы по ПД в валюте контракта (строка с № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", D341_INT))
                End If
                ' The contract currency and the contract amount must both be filled or both be
                ' empty.
                If D347 = "" And D348 <> "" Then
                    Throw New System.Exception(String.Format("Отсутствует код валюты контракта в ПД (строка с № {0}).", D341_INT))
                ElseIf D348 = "" And D347 <> "" Then
                    Throw New System.Exception(String.Format("Отсутствует сумма по ПД в валюте контракта (строка с № {0}).", D341_INT))
                End If
                'D349 Признак поставки в ПД
                Dim D349 As String = gv.Item("D349", i).Value.ToString
                If D349 <> "" AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(D349, "^[1-5]{1}$") Then
                    Throw New System.Exception(String.Format("Некорректное значение признака поставки в ПД (строка с № {0}).", D341_INT))
                End If
                'D350 Ожидаемый срок репатриации иностранной валюты и (или) валюты РФ в ПД

                Dim D350 As String = gv.Item("D350", i).Value.ToString
                Dim D350_DATE As DateTime
                ' The repatriation date is optional unless the delivery sign D349 is exactly "2",
                ' in which case it must be given.
                If D350 <> "" AndAlso Not I138_XML.IsCorrectXmlDatetime(D350, D350_DATE) Then
                    Throw New System.Exception(String.Format("Некорректное значение ожидаемого срока репатриации иностранной валюты и (или) валюты РФ в ПД (строка с № {0}). Необходимый формат даты дд/мм/гггг.", D341_INT))
                ElseIf D349 = "2" And D350 = "" Then
                    Throw New System.Exception(String.Format("Не указан ожидаемый срок репатриации иностранной валюты и (или) валюты РФ для ПД с признаком поставки «2» (строка с № {0}).", D341_INT))
                End If
                'D351 Признак изменения записи в ПД 
                Dim D351 As String = gv.Item("D351", i).Value.ToString
                If D351 <> "" Then
                    ' Allowed shapes are: "р" alone; "*" or "*(n)", optionally followed by "/р";
                    ' or digits, optionally followed by "/р". Here "р" may be the Cyrillic or the
                    ' Latin letter, in either case. "*(3)/Р" and "7/p" pass, while "БН" and "3р"
                    ' fail.
                    If Not System.Text.RegularExpressions.Regex.IsMatch(D351, "^(([рРpP])|(\*(()|(\([0-9]+\)))(()|(/[рРpP])))|(([0-9]+)(()|(/[рРpP]))))$") Then
                        Throw New System.Exception(String.Format("Некорректное значение признака изменения записи в ПД (строка с № {0}).", D341_INT))
                    Else
                        ' Stripping "*", "/", parentheses and every "р" variant from both ends
                        ' leaves only the number. "*(3)/Р" becomes "3", while "р" and "*" become
                        ' empty and skip parsing. "0/р" becomes "0" and is rejected.
                        Dim D351_STR As String = D351.Trim("*"c, "/"c, "р"c, "Р"c, "p"c, "P"c, "("c, ")"c)
                        If D351_STR <> "" Then
                            Dim D351_INT As Integer
                            If Not Integer.TryParse(D351_STR, D351_INT) OrElse D351_INT = 0 Then
                                Throw New System.Exception(String.Format("Некорректное значение порядкового номера изменения записи в ПД (строка с № {0}).", D341_INT))
                            End If
                        End If
                    End If
                End If

                Dim D352 As String = gv.Item("D352", i).Value.ToString

                'D397 Примечание в ПД
                Dim D397 As String = gv.Item("D397", i).Value.ToString
                ' The note is optional and may be at most 500 characters.
                If D397 <> "" AndAlso D397.Length > 500 Then
                    Throw New System.Exception(String.Format("Примечание в ПД превышает допустимую длину в 500 символов (строка с № {0}).", D341_INT))
                End If

                'SPR_CONFIRM2_PR_265FZ Признак группы кодов ТН ВЭД
                Dim SPR_CONFIRM2_PR_265FZ As String = gv.Item("SPR_CONFIRM2_PR_265FZ", i).Value.ToString
                ' This accepts the same four sign values as SPR_CONFIRM1_PR_265FZ, or an empty
                ' value.
                If SPR_CONFIRM2_PR_265FZ <> "" AndAlso SPR_CONFIRM2_PR_265FZ <> "00" _
                And SPR_CONFIRM2_PR_265FZ <> "01" And SPR_CONFIRM2_PR_265FZ <> "02" And SPR_CONFIRM2_PR_265FZ <> "12" Then
                    Throw New System.Exception(String.Format("Некорректное значение признака группы кодов ТН ВЭД (строка с № {0}).", D341_INT))
                End If
                'SPR_CONFIRM2_SUM1_265FZ Сумма стоимости товаров, уведомления о поставке которых направлены в адрес учредителя (участника) непредставленных документов, подтверждающих курс и объем рублевого эквивалента валюты
                Dim SPR_CONFIRM2_SUM1_265FZ As String = gv.Item("SPR_CONFIRM2_SUM1_265FZ", i).Value.ToString
                ' Each of the four sums takes a single amount with no "/" part and is optional.
                If SPR_CONFIRM2_SUM1_265FZ <> "" AndAlso
                    Not System.Text.RegularExpressions.Regex.IsMatch(SPR_CONFIRM2_SUM1_265FZ, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение суммы стоимости товаров (п.1 ч.4 ст.2 265-ФЗ) (строка с № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", D341_INT))
                End If
                'SPR_CONFIRM2_SUM1_N_265FZ Сумма стоимости невыпущенной части товаров, уведомления о поставке которых направлены в адрес учредителя (участника) непредставленных документов, подтверждающих курс и объем рублевого эквивалента валюты
                Dim SPR_CONFIRM2_SUM1_N_265FZ As String = gv.Item("SPR_CONFIRM2_SUM1_N_265FZ", i).Value.ToString
                If SPR_CONFIRM2_SUM1_N_265FZ <> "" AndAlso
                    Not System.Text.RegularExpressions.Regex.IsMatch(SPR_CONFIRM2_SUM1_N_265FZ, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение суммы стоимости невыпущенной части товаров (п.1 ч.4 ст.2 265-ФЗ) (строка с № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", D341_INT))
                End If
                'SPR_CONFIRM2_SUM2_265FZ Сумма стоимости товаров, уведомления о поставке которых направлены в адрес учредителя (участника), приравненного к нерезиденту, в отношении непредставленных документов, подтверждающих курс и объем рублевого эквивалента валюты
                Dim SPR_CONFIRM2_SUM2_265FZ As String = gv.Item("SPR_CONFIRM2_SUM2_265FZ", i).Value.ToString
                If SPR_CONFIRM2_SUM2_265FZ <> "" AndAlso
                    Not System.Text.RegularExpressions.Regex.IsMatch(SPR_CONFIRM2_SUM2_265FZ, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение суммы стоимости товаров (п.2 ч.4 ст.2 265-ФЗ) (строка с № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", D341_INT))
                End If
                'SPR_CONFIRM2_SUM2_N_265FZ Сумма стоимости невыпущенной части товаров, уведомления о поставке которых направлены в адрес учредителя (участника), приравненного к нерезиденту, в отношении непредставленных документов, подтверждающих курс и объем рублевого эквивалента валюты
                Dim SPR_CONFIRM2_SUM2_N_265FZ As String = gv.Item("SPR_CONFIRM2_SUM2_N_265FZ", i).Value.ToString
                If SPR_CONFIRM2_SUM2_N_265FZ <> "" AndAlso
                    Not System.Text.RegularExpressions.Regex.IsMatch(SPR_CONFIRM2_SUM2_N_265FZ, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение суммы стоимости невыпущенной части товаров (п.2 ч.4 ст.2 265-ФЗ) (строка с № {0})." & vbCrLf & vbCrLf & "Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.", D341_INT))
                End If

                'SPR_CONFIRM2_REGN0 Регистрационный номер банка, который отразил сведения о ПД в ВБК
                Dim SPR_CONFIRM2_REGN0 As String = gv.Item("SPR_CONFIRM2_REGN0", i).Value.ToString
                ' The bank registration number is mandatory and uses the same two accepted shapes
                ' as SPR_CONFIRM1_REGN0.
                If SPR_CONFIRM2_REGN0 = "" Then
                    Throw New System.Exception(String.Format("Отсутствует регистрационный номер банка, который отразил сведения о ПД в ВБК (строка с № {0}).", D341_INT))
                ElseIf Not System.Text.RegularExpressions.Regex.IsMatch(SPR_CONFIRM2_REGN0, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then
                    Throw New System.Exception(String.Format("Некорректное значение регистрационного номера банка, который отразил сведения о ПД в ВБК (строка с № {0}).", D341_INT))
                End If
                'SPR_CONFIRM2_DATE Дата последней корректировки сведений о ПД банком, который отразил сведения в ВБК
                Dim SPR_CONFIRM2_DATE As String = gv.Item("SPR_CONFIRM2_DATE", i).Value.ToString
                Dim SPR_CONFIRM2_DATE_DATE As DateTime
                ' The correction date is mandatory and uses the same helper as D343.
                If SPR_CONFIRM2_DATE = "" Then
                    Throw New System.Exception(String.Format("Отсутствует дата последней корректировки сведений о ПД банком, который отразил сведения в ВБК (строка с № {0}).", D341_INT))
                ElseIf Not I138_XML.IsCorrectXmlSmallDatetime(SPR_CONFIRM2_DATE, SPR_CONFIRM2_DATE_DATE) Then
                    Throw New System.Exception(String.Format("Некорректное значение даты последней корректировки сведений о ПД банком, который отразил сведения в ВБК (строка с № {0}). Необходимый формат даты дд/мм/гггг.", D341_INT))
                End If

                Continue For

            Catch ex As Exception
                ' This mirrors the first method's error handling but shows tabSprConfirm2. gv must
                ' again be a BCCAS.Data.GridView for the row selection to work.
                cbR12345.SelectedIndex = 3
                tabs.SelectedTab = tabSprConfirm2
                CType(gv, BCCAS.Data.GridView).SetCurrentRow(i)
                BCCAS.Message.Warning(ex.Message, Text)
                gv.Focus()

                Return False

            End Try
        Next
        ' This is True only when every row passed, or when gv is empty.
        Return True
    End Function

End Class
