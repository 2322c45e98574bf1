' Reads how many records of each kind a bank client holds and turns before-and-after snapshots of
' those counts into a plain-text comparison table. DefCountInf calls the stored procedure
' dbo.COUNT_INF for the current bank and one client, fills a Common.gCountInf from the single
' result row, and returns a numeric status code instead of throwing. GetInfCount takes four such
' snapshots: the source client and the target client, each before and after the transfer. A full
' report therefore needs two DefCountInf calls per client, one on each side of the transfer.
Imports System.Data.Sql
Imports BCCAS.Message
Imports System.Text
Imports BCCAS
Imports BCCAS.Data
Imports System.Drawing

Partial Public Class FrmTransferInformationCl_to_Cl
    Inherits System.Windows.Forms.Form

#Region " Подсчет информационного состава "

    ''' <summary>
    ''' Returns 0 when CountInf was filled, 8 when the procedure returned no rows and 16 when the
    ''' query failed. In both non-zero cases CountInf is not touched, so the caller keeps whatever
    ''' values it held before. The caller should check for 0 before using the counts. The filled
    ''' fields reach the caller through the ByRef parameter.
    ''' </summary>
    Private Function DefCountInf(ByVal iRESIDENT_ID As Integer, ByRef CountInf As Common.gCountInf) As Integer
        ' The procedure is run by name as a stored procedure, so the parameters below are bound by
        ' their names rather than by position.
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.COUNT_INF", CommandType.StoredProcedure)

        ' The count is limited to the bank of the current session as well as the client, so the
        ' same client id gives counts for the current bank only.
        With cmd.Parameters
            'ID Текущего банка 
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)

            'ID Клиента Банка
            .AddWithValue("@RESIDENT_ID", iRESIDENT_ID)
        End With

        ' The result carries a Status, an Error and a DataTable DT, and success is judged from
        ' Status before DT is read.
        Dim S = Security.Sql.ExecuteQuery(cmd)
        If S.Status <> Security.ExecuteCommandStatus.OK Then
            'Ошибка при выполнении
            Message.Error("Ошибка при определении информационного состава Клиента Банка.", S.Error, Me.Text)
            ' The error has already been shown to the user, with the form's title as the caption.
            ' A caller that sees 16 only has to stop and does not need to report the error again.
            Return 16
        Else
            ' An empty result is kept apart from a failed query, so the caller can tell "nothing
            ' returned" (8) from "query failed" (16).
            If S.DT.Rows.Count = 0 Then
                'Нет ни одной строки с данными
                Return 8
            Else
                ' Only the first row is read and any further rows are ignored. The procedure is
                ' expected to return exactly one summary row.
                With S.DT.Rows(0)
                    'Пробегаем по всем полям строки
                    CountInf.COUNT_GRAF_PLAT = CType(.Item("COUNT_GRAF_PLAT"), Integer)
                    CountInf.COUNT_GRAF_VOZVR = CType(.Item("COUNT_GRAF_VOZVR"), Integer)
                    CountInf.COUNT_ISPOLNEN = CType(.Item("COUNT_ISPOLNEN"), Integer)
                    CountInf.COUNT_KREDIT = CType(.Item("COUNT_KREDIT"), Integer)
                    CountInf.COUNT_OBESPECH = CType(.Item("COUNT_OBESPECH"), Integer)
                    CountInf.COUNT_OPLATA_ALL = CType(.Item("COUNT_OPLATA_ALL"), Integer)
                    CountInf.COUNT_OPLATA_NO_PS = CType(.Item("COUNT_OPLATA_NO_PS"), Integer)
                    CountInf.COUNT_OPLATA_PS = CType(.Item("COUNT_OPLATA_PS"), Integer)
                    CountInf.COUNT_PARTNER = CType(.Item("COUNT_PARTNER"), Integer)
                    CountInf.COUNT_PS_ALL = CType(.Item("COUNT_PS_ALL"), Integer)
                    CountInf.COUNT_PS_HISTORY = CType(.Item("COUNT_PS_HISTORY"), Integer)
                    CountInf.COUNT_PS_KONTR = CType(.Item("COUNT_PS_KONTR"), Integer)
                    CountInf.COUNT_PS_KRED = CType(.Item("COUNT_PS_KRED"), Integer)
                    CountInf.COUNT_RAZRESH = CType(.Item("COUNT_RAZRESH"), Integer)
                    CountInf.COUNT_RESIDENT = CType(.Item("COUNT_RESIDENT"), Integer)
                    CountInf.COUNT_REZER_VNES = CType(.Item("COUNT_REZER_VNES"), Integer)
                    CountInf.COUNT_REZER_VOZVR = CType(.Item("COUNT_REZER_VOZVR"), Integer)
                    CountInf.COUNT_SCHET = CType(.Item("COUNT_SCHET"), Integer)
                    CountInf.COUNT_SPR_CONFIRM_ALL = CType(.Item("COUNT_SPR_CONFIRM_ALL"), Integer)
                    CountInf.COUNT_SPR_CONFIRM_ROWS = CType(.Item("COUNT_SPR_CONFIRM_ROWS"), Integer)
                    CountInf.COUNT_SPR_RUB_ALL = CType(.Item("COUNT_SPR_RUB_ALL"), Integer)
                    CountInf.COUNT_SPR_RUB_ROWS = CType(.Item("COUNT_SPR_RUB_ROWS"), Integer)
                    CountInf.COUNT_SPR_VAL_OPR_ALL = CType(.Item("COUNT_SPR_VAL_OPR_ALL"), Integer)
                    CountInf.COUNT_SPR_VAL_OPR_ROWS = CType(.Item("COUNT_SPR_VAL_OPR_ROWS"), Integer)
                    CountInf.COUNT_TRANSH = CType(.Item("COUNT_TRANSH"), Integer)
                    CountInf.COUNT_UPOLNOMR = CType(.Item("COUNT_UPOLNOMR"), Integer)
                    CountInf.COUNT_ZAIM = CType(.Item("COUNT_ZAIM"), Integer)
                    CountInf.COUNT_PD_ALL = CType(.Item("COUNT_PD_ALL"), Integer)
                    CountInf.COUNT_PD_UK = CType(.Item("COUNT_PD_UK"), Integer)
                    CountInf.COUNT_PD_DOG = CType(.Item("COUNT_PD_DOG"), Integer)
                    CountInf.COUNT_DOGOVOR_ALL = CType(.Item("COUNT_DOGOVOR_ALL"), Integer)
                    CountInf.COUNT_DOGOVOR_UNK = CType(.Item("COUNT_DOGOVOR_UNK"), Integer)
                    CountInf.COUNT_DOGOVOR_NO_UNK = CType(.Item("COUNT_DOGOVOR_NO_UNK"), Integer)
                    CountInf.COUNT_GRAFIC_FILES = CType(.Item("COUNT_GRAFIC_FILES"), Integer)

                End With

                'Все нормально
                Return 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Builds the report from four snapshots. The difference is worked out in opposite directions
    ''' for the two clients. For the source it is before minus after, and for the target it is after
    ''' minus before, so a completed move shows the same positive number on both sides. For example,
    ''' 12 partners before and 4 after at the source gives 8, and 3 before and 11 after at the
    ''' target also gives 8.
    ''' </summary>
    Private Function GetInfCount _
        (
        ByVal From_Befor As Common.gCountInf,
        ByVal From_After As Common.gCountInf,
        ByVal To_Befor As Common.gCountInf,
        ByVal To_After As Common.gCountInf
        ) As String
        ' The whole table is built in memory and returned as one string, and nothing is shown or
        ' saved here.
        Dim sb As New StringBuilder

        sb.AppendLine("Информационный состав у Клиентов Банка до и после переноса информации :")
        ' The empty line separates the title from the table border.
        sb.AppendLine("")

        ' The layout is fixed-width. Each number cell is "| " plus six characters plus a space. A
        ' value longer than six characters, including the minus sign of a negative difference, is
        ' not cut off and pushes the right-hand borders out of line.
        sb.AppendLine("---------------------------------------------------------------------------------------------------")
        sb.AppendLine("| № |  Наименование переносимой информации  | Клиент Банка, от которого| Клиент Банка, к которому |")
        sb.AppendLine("|п/п|                                       |  переносится информация  |  переносится информация  |")
        ' The two header rows split each client's column into before, after and difference. This
        ' order must match the order of the values in each data row below.
        sb.AppendLine("|   |                                       |--------|--------|--------|--------|--------|--------|")
        sb.AppendLine("|   |                                       |   до   |  после | разница|   до   |  после | разница|")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        ' Every data row repeats the same pattern: source before, source after, source difference,
        ' target before, target after, target difference, each padded on the left to six
        ' characters. A new row must copy this pattern, including the reversed subtraction for the
        ' target.
        sb.AppendLine("| 1 | Иностранные Контрагенты               | " & From_Befor.COUNT_PARTNER.ToString.PadLeft(6) & " | " & From_After.COUNT_PARTNER.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_PARTNER - From_After.COUNT_PARTNER).ToString.PadLeft(6) & " | " & To_Befor.COUNT_PARTNER.ToString.PadLeft(6) & " | " & To_After.COUNT_PARTNER.ToString.PadLeft(6) & " | " & (To_After.COUNT_PARTNER - To_Befor.COUNT_PARTNER).ToString.PadLeft(6) & " |")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        sb.AppendLine("| 2 | Уполномоченные лица                   | " & From_Befor.COUNT_UPOLNOMR.ToString.PadLeft(6) & " | " & From_After.COUNT_UPOLNOMR.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_UPOLNOMR - From_After.COUNT_UPOLNOMR).ToString.PadLeft(6) & " | " & To_Befor.COUNT_UPOLNOMR.ToString.PadLeft(6) & " | " & To_After.COUNT_UPOLNOMR.ToString.PadLeft(6) & " | " & (To_After.COUNT_UPOLNOMR - To_Befor.COUNT_UPOLNOMR).ToString.PadLeft(6) & " |")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        sb.AppendLine("| 3 | Счета                                 | " & From_Befor.COUNT_SCHET.ToString.PadLeft(6) & " | " & From_After.COUNT_SCHET.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_SCHET - From_After.COUNT_SCHET).ToString.PadLeft(6) & " | " & To_Befor.COUNT_SCHET.ToString.PadLeft(6) & " | " & To_After.COUNT_SCHET.ToString.PadLeft(6) & " | " & (To_After.COUNT_SCHET - To_Befor.COUNT_SCHET).ToString.PadLeft(6) & " |")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        ' Row 4 is a total and rows 4.1 and 4.2 are its parts. All three are printed as the
        ' procedure counted them, with no check that the parts add up to the total.
        sb.AppendLine("| 4 | Учтенные контракты (договоры)         | " & From_Befor.COUNT_PS_ALL.ToString.PadLeft(6) & " | " & From_After.COUNT_PS_ALL.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_PS_ALL - From_After.COUNT_PS_ALL).ToString.PadLeft(6) & " | " & To_Befor.COUNT_PS_ALL.ToString.PadLeft(6) & " | " & To_After.COUNT_PS_ALL.ToString.PadLeft(6) & " | " & (To_After.COUNT_PS_ALL - To_Befor.COUNT_PS_ALL).ToString.PadLeft(6) & " |")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        sb.AppendLine("|4.1| в том числе: учтенные контракты       | " & From_Befor.COUNT_PS_KONTR.ToString.PadLeft(6) & " | " & From_After.COUNT_PS_KONTR.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_PS_KONTR - From_After.COUNT_PS_KONTR).ToString.PadLeft(6) & " | " & To_Befor.COUNT_PS_KONTR.ToString.PadLeft(6) & " | " & To_After.COUNT_PS_KONTR.ToString.PadLeft(6) & " | " & (To_After.COUNT_PS_KONTR - To_Befor.COUNT_PS_KONTR).ToString.PadLeft(6) & " |")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        sb.AppendLine("|4.2| в том числе: учтенные договоры        | " & From_Befor.COUNT_PS_KRED.ToString.PadLeft(6) & " | " & From_After.COUNT_PS_KRED.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_PS_KRED - From_After.COUNT_PS_KRED).ToString.PadLeft(6) & " | " & To_Befor.COUNT_PS_KRED.ToString.PadLeft(6) & " | " & To_After.COUNT_PS_KRED.ToString.PadLeft(6) & " | " & (To_After.COUNT_PS_KRED - To_Befor.COUNT_PS_KRED).ToString.PadLeft(6) & " |")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        ' Rows 5, 5.1 and 5.2 follow the same total-and-parts scheme for payments, using the
        ' COUNT_OPLATA_ALL, COUNT_OPLATA_PS and COUNT_OPLATA_NO_PS fields.
        sb.AppendLine("| 5 | Платежи - всего                       | " & From_Befor.COUNT_OPLATA_ALL.ToString.PadLeft(6) & " | " & From_After.COUNT_OPLATA_ALL.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_OPLATA_ALL - From_After.COUNT_OPLATA_ALL).ToString.PadLeft(6) & " | " & To_Befor.COUNT_OPLATA_ALL.ToString.PadLeft(6) & " | " & To_After.COUNT_OPLATA_ALL.ToString.PadLeft(6) & " | " & (To_After.COUNT_OPLATA_ALL - To_Befor.COUNT_OPLATA_ALL).ToString.PadLeft(6) & " |")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        sb.AppendLine("|5.1| в том числе: Платежи по УК            | " & From_Befor.COUNT_OPLATA_PS.ToString.PadLeft(6) & " | " & From_After.COUNT_OPLATA_PS.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_OPLATA_PS - From_After.COUNT_OPLATA_PS).ToString.PadLeft(6) & " | " & To_Befor.COUNT_OPLATA_PS.ToString.PadLeft(6) & " | " & To_After.COUNT_OPLATA_PS.ToString.PadLeft(6) & " | " & (To_After.COUNT_OPLATA_PS - To_Befor.COUNT_OPLATA_PS).ToString.PadLeft(6) & " |")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        sb.AppendLine("|5.2| в том числе: Платежи без УК           | " & From_Befor.COUNT_OPLATA_NO_PS.ToString.PadLeft(6) & " | " & From_After.COUNT_OPLATA_NO_PS.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_OPLATA_NO_PS - From_After.COUNT_OPLATA_NO_PS).ToString.PadLeft(6) & " | " & To_Befor.COUNT_OPLATA_NO_PS.ToString.PadLeft(6) & " | " & To_After.COUNT_OPLATA_NO_PS.ToString.PadLeft(6) & " | " & (To_After.COUNT_OPLATA_NO_PS - To_Befor.COUNT_OPLATA_NO_PS).ToString.PadLeft(6) & " |")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        ' This label is too long for its 39-character column, so it carries on in the next line,
        ' whose number cells are left blank. Rows 7, 8 and 9 use the same two-line form.
        sb.AppendLine("| 6 | Справки о валютных операциях -        | " & From_Befor.COUNT_SPR_VAL_OPR_ALL.ToString.PadLeft(6) & " | " & From_After.COUNT_SPR_VAL_OPR_ALL.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_SPR_VAL_OPR_ALL - From_After.COUNT_SPR_VAL_OPR_ALL).ToString.PadLeft(6) & " | " & To_Befor.COUNT_SPR_VAL_OPR_ALL.ToString.PadLeft(6) & " | " & To_After.COUNT_SPR_VAL_OPR_ALL.ToString.PadLeft(6) & " | " & (To_After.COUNT_SPR_VAL_OPR_ALL - To_Befor.COUNT_SPR_VAL_OPR_ALL).ToString.PadLeft(6) & " |")
        sb.AppendLine("|   | всего справок                         |        |        |        |        |        |        |")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        ' Row 7 counts the lines inside the certificates, while row 6 counts the certificates
        ' themselves. Each has its own field.
        sb.AppendLine("| 7 | Справки о валютных операциях -        | " & From_Befor.COUNT_SPR_VAL_OPR_ROWS.ToString.PadLeft(6) & " | " & From_After.COUNT_SPR_VAL_OPR_ROWS.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_SPR_VAL_OPR_ROWS - From_After.COUNT_SPR_VAL_OPR_ROWS).ToString.PadLeft(6) & " | " & To_Befor.COUNT_SPR_VAL_OPR_ROWS.ToString.PadLeft(6) & " | " & To_After.COUNT_SPR_VAL_OPR_ROWS.ToString.PadLeft(6) & " | " & (To_After.COUNT_SPR_VAL_OPR_ROWS - To_Befor.COUNT_SPR_VAL_OPR_ROWS).ToString.PadLeft(6) & " |")
        sb.AppendLine("|   | всего строк в справках                |        |        |        |        |        |        |")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        sb.AppendLine("| 8 | Справки о подтверждающих документах - | " & From_Befor.COUNT_SPR_CONFIRM_ALL.ToString.PadLeft(6) & " | " & From_After.COUNT_SPR_CONFIRM_ALL.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_SPR_CONFIRM_ALL - From_After.COUNT_SPR_CONFIRM_ALL).ToString.PadLeft(6) & " | " & To_Befor.COUNT_SPR_CONFIRM_ALL.ToString.PadLeft(6) & " | " & To_After.COUNT_SPR_CONFIRM_ALL.ToString.PadLeft(6) & " | " & (To_After.COUNT_SPR_CONFIRM_ALL - To_Befor.COUNT_SPR_CONFIRM_ALL).ToString.PadLeft(6) & " |")
        sb.AppendLine("|   | всего справок                         |        |        |        |        |        |        |")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        sb.AppendLine("| 9 | Справки о подтверждающих документах - | " & From_Befor.COUNT_SPR_CONFIRM_ROWS.ToString.PadLeft(6) & " | " & From_After.COUNT_SPR_CONFIRM_ROWS.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_SPR_CONFIRM_ROWS - From_After.COUNT_SPR_CONFIRM_ROWS).ToString.PadLeft(6) & " | " & To_Befor.COUNT_SPR_CONFIRM_ROWS.ToString.PadLeft(6) & " | " & To_After.COUNT_SPR_CONFIRM_ROWS.ToString.PadLeft(6) & " | " & (To_After.COUNT_SPR_CONFIRM_ROWS - To_Befor.COUNT_SPR_CONFIRM_ROWS).ToString.PadLeft(6) & " |")
        sb.AppendLine("|   | всего строк в справках                |        |        |        |        |        |        |")
        sb.AppendLine("|---|---------------------------------------|--------|--------|--------|--------|--------|--------|")
        ' The two-digit row number fills the narrow numbering column, so it is written as " 10"
        ' rather than with a space on each side.
        sb.AppendLine("| 10| Электронные копии документов          | " & From_Befor.COUNT_GRAFIC_FILES.ToString.PadLeft(6) & " | " & From_After.COUNT_GRAFIC_FILES.ToString.PadLeft(6) & " | " & (From_Befor.COUNT_GRAFIC_FILES - From_After.COUNT_GRAFIC_FILES).ToString.PadLeft(6) & " | " & To_Befor.COUNT_GRAFIC_FILES.ToString.PadLeft(6) & " | " & To_After.COUNT_GRAFIC_FILES.ToString.PadLeft(6) & " | " & (To_After.COUNT_GRAFIC_FILES - To_Befor.COUNT_GRAFIC_FILES).ToString.PadLeft(6) & " |")
        ' The closing border has the same width as the opening one, so the table is framed evenly
        ' when shown in a fixed-width font.
        sb.AppendLine("---------------------------------------------------------------------------------------------------")

        ' AppendLine ends every line with Environment.NewLine, so the returned text uses the line
        ' breaks of the platform it runs on.
        Return sb.ToString
    End Function

#End Region

End Class
