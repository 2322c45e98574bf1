' Validates the rows of three data grids (subsections IV.I and IV.II and section V), with one
' function per grid. Each function walks its rows from the top and checks the cells in a fixed
' column order. The first empty required cell or malformed value throws an exception whose Russian
' message names the section and the one-based row. The Catch block in each function turns that
' exception into on-screen feedback: it switches the combo box and tab page to the section,
' selects the failing row, shows a warning titled with the form's caption and returns False. True
' comes back only when every row passes, which includes a grid with no rows.
Imports BCCAS.Data
Imports System.Text.RegularExpressions
Imports ELSANOR.XMLdoc900

Partial Public Class FrmXmlDoc_UKContract
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks every row of the IV.I grid and stops at the first bad cell. These cells are required:
    ''' the row date D402, the currency code D403, the date D408, the bank registration number and
    ''' the last correction date. The four amounts D404 to D407 may be left empty but must be
    ''' well-formed when filled.
    ''' </summary>
    Private Function CheckVIOLATIONS_IV_I(ByRef gv As DataGridView) As Boolean
        ' With a RowCount of zero the loop body never runs, so an empty grid passes and the
        ' function returns True.
        For irow As Integer = 0 To gv.RowCount - 1
            ' The Try sits inside the loop so the Catch still sees irow and can point the grid at
            ' the failing row. Any exception takes the same warning path, including one from an
            ' unknown column name or from calling ToString on a cell whose Value is Nothing, and
            ' its own message is then shown.
            Try
                ' One-based row number for messages: irow 0 is reported as row 1.
                Dim iRowNum As Integer = irow + 1
                Dim sVal As String

                Dim dDATE As Date
                Dim dPASSING_DATE As Date
                Dim dADB_DATE As Date

                ' A DBNull cell value converts to an empty string here, so a blank cell is
                ' reported as a missing date rather than as a malformed one.
                sVal = gv.Item("D402", irow).Value.ToString
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует дата в подразделе IV.I ({0} строка).", iRowNum))
                ' The row date is checked with IsCorrectXmlDatetime, while the two later dates in
                ' this row go through IsCorrectXmlSmallDatetime.
                If Not I138_XML.IsCorrectXmlDatetime(sVal, dDATE) Then _
                    Throw New Exception(String.Format("Некорректное значение даты в подразделе IV.I ({0} строка). Необходимый формат даты дд/мм/гггг.", iRowNum))

                sVal = gv.Item("D403", irow).Value.ToString
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует код валюты контракта в подразделе IV.I ({0} строка).", iRowNum))
                ' Exactly three ASCII letters or digits, so both "840" and "USD" pass while "US",
                ' "USD1" and "US " fail. No list of known currencies is consulted.
                If Not Regex.IsMatch(sVal, "^[0-9a-zA-Z]{3}$") Then Throw New Exception(String.Format("Некорректное значение кода валюты контракта в подразделе IV.I ({0} строка).", iRowNum))

                sVal = gv.Item("D404", irow).Value.ToString
                ' Optional amount: up to 14 integer digits, optionally followed by a point and one
                ' or two fraction digits. "1500", "1500.5" and "1500.50" pass; "1 500", "1500,50",
                ' ".5", "1500." and "-3" fail. And does not short-circuit, so the regex also runs
                ' on an empty string, but the condition stays False because sVal <> "" is False.
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение ожидаемой суммы поступлений в подразделе IV.I ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D405", irow).Value.ToString
                ' D405 to D407 reuse the same unsigned pattern and the same empty-is-allowed rule,
                ' differing only in the message text.
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение суммы денежных средств, зачисленных на счет резидента в счет ожидаемой суммы поступлений, в подразделе IV.I ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D406", irow).Value.ToString
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение суммы обязательств по контракту, исполненных иным способом, в подразделе IV.I ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D407", irow).Value.ToString
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение суммы недопоступления в подразделе IV.I ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D408", irow).Value.ToString
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует дата передачи информации в уполномоченный орган валютного контроля в подразделе IV.I ({0} строка).", iRowNum))
                ' This date and the correction date below both use IsCorrectXmlSmallDatetime, each
                ' writing its parsed value into its own variable.
                If Not I138_XML.IsCorrectXmlSmallDatetime(sVal, dPASSING_DATE) Then _
                    Throw New Exception(String.Format("Некорректное значение даты передачи информации в уполномоченный орган валютного контроля в подразделе IV.I ({0} строка). Необходимый формат даты дд/мм/гггг.", iRowNum))

                sVal = gv.Item("R_IV_I_REGN0", irow).Value.ToString
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует регистрационный номер банка, который отразил сведения в подразделе IV.I ({0} строка).", iRowNum))
                ' Accepts four digits, a slash and four digits (for example "1234/0001"), or the
                ' literal "0000/GU" followed by two digits (for example "0000/GU05"). Strings such
                ' as "1234/GU05" or "123/4567" fail.
                If Not Regex.IsMatch(sVal, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение регистрационного номера банка, который отразил сведения в подразделе IV.I ({0} строка).", iRowNum))

                sVal = gv.Item("R_IV_I_DATE", irow).Value.ToString
                ' The correction date is required, so an empty cell stops here before the format
                ' check runs.
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует дата последней корректировки сведений в подразделе IV.I банком, который отразил сведения в ВБК ({0} строка).", iRowNum))
                If Not I138_XML.IsCorrectXmlSmallDatetime(sVal, dADB_DATE) Then _
                    Throw New Exception(String.Format("Некорректное значение даты последней корректировки сведений в подразделе IV.I банком, который отразил сведения в ВБК ({0} строка). Необходимый формат даты дд/мм/гггг.", iRowNum))

            Catch ex As Exception
                ' Shows the section before selecting and focusing the row. IV.I and IV.II both set
                ' index 4 of cbR12345, and section V sets index 5. The tab is switched first
                ' because WinForms only gives focus to a visible control.
                cbR12345.SelectedIndex = 4
                tabs.SelectedTab = tabR_IV_I
                ' The grid must actually be a GridView. This cast runs inside the Catch, so an
                ' exception raised here is not handled by this function.
                CType(gv, GridView).SetCurrentRow(irow)
                ' The message of the thrown exception is shown unchanged, with the form's Text as
                ' the caption.
                BCCAS.Message.Warning(ex.Message, Text)
                gv.Focus()
                ' Returning from inside the loop stops checking the remaining rows, so each call
                ' reports only the first problem in the grid.
                Return False
            End Try
        Next
        ' Reached only after every row has passed every check.
        Return True
    End Function

    ''' <summary>
    ''' Mirrors CheckVIOLATIONS_IV_I for the IV.II grid with columns D422 to D429. It has five
    ''' optional amounts (D424 to D428) instead of four, and failures switch to tabR_IV_II.
    ''' </summary>
    Private Function CheckVIOLATIONS_IV_II(ByRef gv As DataGridView) As Boolean
        For irow As Integer = 0 To gv.RowCount - 1
            Try
                Dim iRowNum As Integer = irow + 1
                Dim sVal As String

                Dim dDATE As Date
                Dim dPASSING_DATE As Date
                Dim dADB_DATE As Date

                sVal = gv.Item("D422", irow).Value.ToString
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует дата в подразделе IV.II ({0} строка).", iRowNum))
                ' As in IV.I, the row date uses IsCorrectXmlDatetime, while the passing date and
                ' the correction date use IsCorrectXmlSmallDatetime.
                If Not I138_XML.IsCorrectXmlDatetime(sVal, dDATE) Then _
                    Throw New Exception(String.Format("Некорректное значение даты в подразделе IV.II ({0} строка). Необходимый формат даты дд/мм/гггг.", iRowNum))

                sVal = gv.Item("D423", irow).Value.ToString
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует код валюты контракта в подразделе IV.II ({0} строка).", iRowNum))
                If Not Regex.IsMatch(sVal, "^[0-9a-zA-Z]{3}$") Then Throw New Exception(String.Format("Некорректное значение кода валюты контракта в подразделе IV.II ({0} строка).", iRowNum))

                sVal = gv.Item("D424", irow).Value.ToString
                ' Unsigned amount with up to 14 integer and 2 fraction digits, and an empty cell
                ' is allowed. D425 to D428 below follow the same rule, so "0.05" passes and
                ' "-0.05" fails.
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение ожидаемой суммы погашения авансового платежа в подразделе IV.II ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D425", irow).Value.ToString
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение суммы денежных средств, полученных в счет погашения авансового платежа, в подразделе IV.II ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D426", irow).Value.ToString
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение суммы возврата излишне полученных сумм в подразделе IV.II ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D427", irow).Value.ToString
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение суммы обязательств по контракту, исполненных иным способом, в подразделе IV.II ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D428", irow).Value.ToString
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение суммы недопоступления в подразделе IV.II ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D429", irow).Value.ToString
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует дата передачи информации в уполномоченный орган валютного контроля в подразделе IV.II ({0} строка).", iRowNum))
                If Not I138_XML.IsCorrectXmlSmallDatetime(sVal, dPASSING_DATE) Then _
                    Throw New Exception(String.Format("Некорректное значение даты передачи информации в уполномоченный орган валютного контроля в подразделе IV.II ({0} строка). Необходимый формат даты дд/мм/гггг.", iRowNum))

                sVal = gv.Item("R_IV_II_REGN0", irow).Value.ToString
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует регистрационный номер банка, который отразил сведения в подразделе IV.II ({0} строка).", iRowNum))
                ' Same registration number rule as IV.I: "dddd/dddd" or "0000/GU" plus two digits.
                If Not Regex.IsMatch(sVal, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение регистрационного номера банка, который отразил сведения в подразделе IV.II ({0} строка).", iRowNum))

                sVal = gv.Item("R_IV_II_DATE", irow).Value.ToString
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует дата последней корректировки сведений в подразделе IV.II банком, который отразил сведения в ВБК ({0} строка).", iRowNum))
                If Not I138_XML.IsCorrectXmlSmallDatetime(sVal, dADB_DATE) Then _
                    Throw New Exception(String.Format("Некорректное значение даты последней корректировки сведений в подразделе IV.II банком, который отразил сведения в ВБК ({0} строка). Необходимый формат даты дд/мм/гггг.", iRowNum))

            Catch ex As Exception
                ' Uses the same index 4 as IV.I. Only the chosen tab page tells the two
                ' subsections apart on screen.
                cbR12345.SelectedIndex = 4
                tabs.SelectedTab = tabR_IV_II
                CType(gv, GridView).SetCurrentRow(irow)
                BCCAS.Message.Warning(ex.Message, Text)
                gv.Focus()
                Return False
            End Try
        Next
        Return True
    End Function

    ''' <summary>
    ''' Checks the section V rows. Unlike section IV, every date here goes through
    ''' IsCorrectXmlSmallDatetime, including the calculation date D501, and the amounts may be
    ''' negative. The saldo D509 is the only required amount; D503 to D508 may be empty.
    ''' </summary>
    Private Function CheckSALDO_V(ByRef gv As DataGridView) As Boolean
        For irow As Integer = 0 To gv.RowCount - 1
            Try
                Dim iRowNum As Integer = irow + 1
                Dim sVal As String

                Dim dDATE As Date
                Dim dRV_DATE As Date

                sVal = gv.Item("D501", irow).Value.ToString
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует дата расчета в разделе V ({0} строка).", iRowNum))
                If Not I138_XML.IsCorrectXmlSmallDatetime(sVal, dDATE) Then _
                    Throw New Exception(String.Format("Некорректное значение даты расчета в разделе V ({0} строка). Необходимый формат даты дд/мм/гггг.", iRowNum))

                sVal = gv.Item("D502", irow).Value.ToString
                ' Same three-character alphanumeric rule as in section IV.
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует код валюты контракта разделе V ({0} строка).", iRowNum))
                If Not Regex.IsMatch(sVal, "^[0-9a-zA-Z]{3}$") Then Throw New Exception(String.Format("Некорректное значение кода валюты контракта в разделе V ({0} строка).", iRowNum))

                sVal = gv.Item("D503", irow).Value.ToString
                ' Signed form of the amount pattern: an optional leading minus, then the same
                ' digit limits. "-250.75", "0" and "-0" pass, while "+250", "--1", "-" and "-.5"
                ' fail.
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение суммы денежных средств, поступивших по контракту в пользу резидента (всего) в валюте контракта в разделе V ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D504", irow).Value.ToString
                ' D504 to D508 reuse this signed pattern, and an empty cell is allowed for each of
                ' them.
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение суммы денежных средств, переведенных по контракту в пользу нерезидента (всего) в валюте контракта в разделе V ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D505", irow).Value.ToString
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение суммы по ПД, увеличивающим обязательства нерезидента (всего) в валюте контракта в разделе V ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D506", irow).Value.ToString
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение суммы по ПД, увеличивающим обязательства резидента (всего) в валюте контракта в разделе V ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D507", irow).Value.ToString
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение суммы по ПД, уменьшающим обязательства нерезидента перед резидентом (всего) в валюте контракта в разделе V ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D508", irow).Value.ToString
                If sVal <> "" And Not Regex.IsMatch(sVal, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение суммы по ПД, уменьшающим обязательства резидента перед нерезидентом (всего) в валюте контракта в разделе V ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("D509", irow).Value.ToString
                ' The saldo is checked in two steps so that a missing value and a malformed value
                ' get separate messages. An empty cell is rejected here rather than skipped as the
                ' other amounts are.
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует сальдо расчетов в валюте контракта в разделе V ({0} строка).", iRowNum))
                ' The saldo accepts the same signed format as D503 to D508, so a negative balance
                ' such as "-1200.00" passes.
                If Not Regex.IsMatch(sVal, "^(-?)(([0-9]{1,14}\.[0-9]{1,2})|([0-9]{1,14}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение сальдо расчетов в валюте контракта в разделе V ({0} строка).{1}{1}Символом разделителем целой (до 14 цифр) и дробной (до 2 цифр) части чисел является десятичная точка «.». Разделитель групп разрядов не указывается.",
                        iRowNum, vbCrLf))

                sVal = gv.Item("RV_REGN0", irow).Value.ToString
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует регистрационный номер банка, который отразил сведения в итоговых данных расчетов по контракту ({0} строка).", iRowNum))
                ' Same registration number rule as in section IV, applied to the bank that filled
                ' in the section V data.
                If Not Regex.IsMatch(sVal, "^(([0-9]{4}/[0-9]{4})|(0000/GU[0-9]{2}))$") Then Throw New Exception(String.Format(
                        "Некорректное значение регистрационного номера банка, который отразил сведения в итоговых данных расчетов по контракту ({0} строка).", iRowNum))

                sVal = gv.Item("RV_DATE", irow).Value.ToString
                If sVal = "" Then Throw New Exception(String.Format("Отсутствует дата последней корректировки сведений в итоговых данных расчетов по контракту банком, который отразил сведения в ВБК ({0} строка).", iRowNum))
                ' The parsed value goes into dRV_DATE through the same IsCorrectXmlSmallDatetime
                ' helper used for D501.
                If Not I138_XML.IsCorrectXmlSmallDatetime(sVal, dRV_DATE) Then _
                    Throw New Exception(String.Format("Некорректное значение даты последней корректировки сведений в итоговых данных расчетов по контракту банком, который отразил сведения в ВБК ({0} строка). Необходимый формат даты дд/мм/гггг.", iRowNum))

            Catch ex As Exception
                ' Section V uses index 5 of cbR12345 and the tabR_V page, then selects the failing
                ' row exactly as the section IV checks do.
                cbR12345.SelectedIndex = 5
                tabs.SelectedTab = tabR_V
                CType(gv, GridView).SetCurrentRow(irow)
                BCCAS.Message.Warning(ex.Message, Text)
                gv.Focus()
                ' As above, only the first failing cell of the first failing row is reported per
                ' call.
                Return False
            End Try
        Next
        ' Every section V row passed, including the case of a grid with no rows.
        Return True
    End Function

End Class
