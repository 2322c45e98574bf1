' Loads the documents chosen in the client bank's XML file into the database one row at a time.
' The file has already been read into DSXml. Load_PS takes contracts from U_PS and, for each
' accepted contract, its modifications. Load_Spr serves the three kinds of certificates, each with
' a header table ending in _ALL and a line table with the same name without that suffix. Both pass
' each row to Load_Row, which turns its columns into procedure parameters along with the dates on
' the form, and both count all, accepted and rejected documents for WriteSchet.
Imports System.Data.SqlClient

Partial Public Class FrmSELNEZO_IMPORT
    Inherits System.Windows.Forms.Form

#Region " Загрузка документов из XML-файла Клиента Банка "

    ''' <summary>
    ''' Приём учтённых контрактов (договоров) из таблицы U_PS, с их переоформлениями (U_PS_MOD).
    ''' </summary>
    Private Sub Load_PS()
        Dim i As Integer
        Dim intALL As Integer = 0
        Dim intOK As Integer = 0
        Dim intBAD As Integer = 0
        Dim intRC As Integer
        Dim intPS_ID As Integer
        Dim strErrMsg As String = ""

        ' Without a U_PS table nothing is written, not even the heading.
        If DSXml.Tables.IndexOf("U_PS") < 0 Then Exit Sub

        WriteRow("Приём учтённых контрактов (договоров):")
        For i = 0 To DSXml.Tables("U_PS").Rows.Count - 1
            ' A row is loaded when it is ticked, or when Flag_Check_List is False, which takes
            ' every row.
            If DSXml.Tables("U_PS").Rows(i).Item("SELECT_FLAG") = True Or Flag_Check_List = False Then
                intALL += 1
                ' Load_Row may replace this id with the PS_ID its procedure returns. Load_PS_MOD
                ' then receives that returned id.
                intPS_ID = Convert.ToInt32(DSXml.Tables("U_PS").Rows(i).Item("PS_ID"))
                intRC = Load_Row("PS_LOAD_SELNEZO", DSXml.Tables("U_PS").Rows(i), tbD_PRED_bank.Text, tbD_OFORM_PEREOFORM.Text, intPS_ID, strErrMsg)
                ' Modifications are loaded only after the contract is accepted. If they fail, the
                ' whole contract counts as not accepted.
                If intRC = 0 Then intRC = Load_PS_MOD(DSXml.Tables("U_PS").Rows(i).Item("N_PS").ToString, intPS_ID, strErrMsg)
                If intRC = 0 Then
                    intOK += 1
                    WriteRow("УК № " & DSXml.Tables("U_PS").Rows(i).Item("N_PS").ToString & " - принят")
                Else
                    intBAD += 1
                    WriteError("УК № " & DSXml.Tables("U_PS").Rows(i).Item("N_PS").ToString & " - не принят (код " & intRC.ToString & ")", strErrMsg)
                End If
            End If
        Next
        WriteSchet(intALL, intOK, intBAD, 0)
    End Sub

    ''' <summary>
    ''' Приём справок о подтверждающих документах, выбранных в таблице U_SPR_CONFIRM_ALL: каждая строка справки из U_SPR_CONFIRM.
    ''' </summary>
    Private Sub Load_SPR_CONFIRM()
        Load_Spr("U_SPR_CONFIRM_ALL", "SPR_CONFIRM_LOAD_SELNEZO", "Приём справок о подтверждающих документах:", "Справка о ПД")
    End Sub

    ''' <summary>
    ''' Приём справок о валютных операциях, выбранных в таблице U_SPR_VAL_OPR_ALL: каждая строка справки из U_SPR_VAL_OPR.
    ''' </summary>
    Private Sub Load_SPR_VAL_OPR()
        Load_Spr("U_SPR_VAL_OPR_ALL", "SPR_VAL_OPR_LOAD_SELNEZO", "Приём справок о валютных операциях:", "Справка о ВО")
    End Sub

    ''' <summary>
    ''' Приём справок о поступлении валюты РФ, выбранных в таблице U_SPR_RUB_ALL: каждая строка справки из U_SPR_RUB.
    ''' </summary>
    Private Sub Load_SPR_RUB()
        Load_Spr("U_SPR_RUB_ALL", "SPR_RUB_LOAD_SELNEZO", "Приём справок о поступлении валюты РФ:", "Справка о ПВРФ")
    End Sub

    Private Sub Load_Spr(ByVal sTable As String, ByVal sProc As String, ByVal sHeader As String, ByVal sDoc As String)
        Dim i As Integer
        Dim intALL As Integer = 0
        Dim intOK As Integer = 0
        Dim intBAD As Integer = 0
        Dim intRC As Integer
        Dim intID As Integer = 0
        Dim strErrMsg As String = ""

        ' A missing header table writes nothing for that kind of certificate.
        If DSXml.Tables.IndexOf(sTable) < 0 Then Exit Sub

        WriteRow(sHeader)
        For i = 0 To DSXml.Tables(sTable).Rows.Count - 1
            If DSXml.Tables(sTable).Rows(i).Item("SELECT_FLAG") = True Or Flag_Check_List = False Then
                intALL += 1
                ' Reset for each certificate, so one failure does not carry over to the next.
                intRC = 0
                ' Строки справки (её SPR_ID, у справки о ПД и PS_ID) - каждая своим документом, с номером УК (PS__N_PS) строки.
                For Each row As DataRow In DSXml.Tables(sTable.Replace("_ALL", "")).Rows
                    ' Once a line fails, the remaining lines are skipped. A certificate with no
                    ' matching lines keeps 0 and is counted as accepted.
                    If intRC = 0 And row("SPR_ID").ToString = DSXml.Tables(sTable).Rows(i).Item("SPR_ID").ToString And
                       (sTable <> "U_SPR_CONFIRM_ALL" OrElse row("PS_ID").ToString = DSXml.Tables(sTable).Rows(i).Item("PS_ID").ToString) Then
                        intRC = Load_Row(sProc, row, tbD_PRED_BANK_SPR.Text, tbD_ACCEPT.Text, intID, strErrMsg)
                    End If
                Next
                If intRC = 0 Then
                    intOK += 1
                    WriteRow(sDoc & " ID " & DSXml.Tables(sTable).Rows(i).Item("SPR_ID").ToString & " - принята")
                Else
                    intBAD += 1
                    WriteError(sDoc & " ID " & DSXml.Tables(sTable).Rows(i).Item("SPR_ID").ToString & " - не принята (код " & intRC.ToString & ")", strErrMsg)
                End If
            End If
        Next
        WriteSchet(intALL, intOK, intBAD, 0)
    End Sub

    ''' <summary>
    ''' Передаёт строку таблицы XML-файла процедуре приёма (каждая колонка - параметром своего имени,
    ''' как в Load_PS_MOD), с датами, заданными на форме. Возвращает код RC процедуры (0 и 5 - принят),
    ''' 20 при ошибке выполнения. intID получает PS_ID, если процедура его вернула.
    ''' </summary>
    Private Function Load_Row(ByVal sProc As String, ByVal row As DataRow, ByVal sDate1 As String, ByVal sDate2 As String,
                              ByRef intID As Integer, ByRef strErrMsg As String) As Integer
        Dim dsTemp As New DataSet()
        Dim intRC As Integer = 0
        ' Cleared on entry, so the message returned belongs to this call only.
        strErrMsg = ""
        Try
            Dim da As New SqlDataAdapter(sProc, gConString)
            With da.SelectCommand
                .CommandType = CommandType.StoredProcedure
                .CommandTimeout = gCommandTimeout
                .Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                .Parameters.AddWithValue("@RESIDENT_ID", intRESIDENT_ID)
                .Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
                ' Both kinds send the first form date as @D_PRED_BANK. The second date is
                ' @D_PEREOFORM for contracts and @D_ACCEPT for certificates. An empty date is sent
                ' as NULL.
                If sProc = "PS_LOAD_SELNEZO" Then
                    .Parameters.AddWithValue("@D_PRED_BANK", If(sDate1.Trim.Length = 0, DBNull.Value, CObj(Convert_DDdotMMdotYYYY_To_Date(sDate1.Trim))))
                    .Parameters.AddWithValue("@D_PEREOFORM", If(sDate2.Trim.Length = 0, DBNull.Value, CObj(Convert_DDdotMMdotYYYY_To_Date(sDate2.Trim))))
                Else
                    .Parameters.AddWithValue("@D_PRED_BANK", If(sDate1.Trim.Length = 0, DBNull.Value, CObj(Convert_DDdotMMdotYYYY_To_Date(sDate1.Trim))))
                    .Parameters.AddWithValue("@D_ACCEPT", If(sDate2.Trim.Length = 0, DBNull.Value, CObj(Convert_DDdotMMdotYYYY_To_Date(sDate2.Trim))))
                End If
                For Each col As DataColumn In row.Table.Columns
                    ' Columns named like a parameter already added are skipped, so the bank,
                    ' client, user and form dates take the place of any XML column of the same
                    ' name.
                    If col.ColumnName = "SELECT_FLAG" Or .Parameters.Contains("@" & col.ColumnName) Then Continue For
                    .Parameters.AddWithValue("@" & col.ColumnName, row(col))
                Next
            End With
            da.Fill(dsTemp)
            ' Only the first row of the last result table is read. RC and PS_ID are each optional
            ' there.
            If dsTemp.Tables.Count > 0 AndAlso dsTemp.Tables(dsTemp.Tables.Count - 1).Rows.Count > 0 Then
                With dsTemp.Tables(dsTemp.Tables.Count - 1)
                    If .Columns.Contains("RC") AndAlso Not IsDBNull(.Rows(0)("RC")) Then intRC = Convert.ToInt32(.Rows(0)("RC"))
                    If .Columns.Contains("PS_ID") AndAlso Not IsDBNull(.Rows(0)("PS_ID")) Then intID = Convert.ToInt32(.Rows(0)("PS_ID"))
                End With
            End If
            ' Example: RC 5 becomes 0, so the row counts as accepted. Any other nonzero code is
            ' returned as it is.
            If intRC = 5 Then intRC = 0
        Catch ex As Exception
            ' A failed call gives 20, with the exception text for WriteError.
            intRC = 20
            strErrMsg = ex.Message.ToString
        Finally
            ' The shared connection is closed after each row, including on failure.
            gConString.Close()
        End Try
        Return intRC
    End Function

#End Region

End Class
