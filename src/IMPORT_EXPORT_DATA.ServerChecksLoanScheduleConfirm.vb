' Validates loan, repayment-schedule, third-party and reference-confirmation rows of an XML import
' by calling one server stored procedure for each row range. Each function scans arLoad_DOC for
' the rows of its table and builds fixed parameters from its arguments and module fields. For
' every row it appends that row's items as named parameters, runs the EXECUTE text through a
' SqlDataAdapter into DS_Check and gathers the ERRORS_OUT text. Some functions write ids returned
' by the server back into the shared array elements or into ByRef arguments. After the call,
' DS_Check holds the result of the last row processed.
Imports System.Data.SqlClient
Imports BCCAS.BANK
Imports CrystalDecisions.CrystalReports.Engine
Imports ClosedXML.Excel

Partial Module IMPORT_EXPORT_DATA
#Region "ПЕРЕМЕННЫЕ"



#End Region


#Region "ЗАЙМЫ ЗАЙМЫ ЗАЙМЫ ЗАЙМЫ ЗАЙМЫ ЗАЙМЫ"
    ''' <summary>
    ''' Checks loan rows of the ZAIM and ZAIM_DOP_INFO tables with XML_LOAD_ZAIM, adding the
    ''' deal-passport number and contract currency items to every call. The returned partner id is
    ''' stored in the row's PARTNER_ID item.
    ''' </summary>
    Private Function CheckLogicOnServerZaim(ByVal arLoad_DOC() As strLoad_Document, ByRef DS_Check As DataSet, _
                                            ByVal intRESIDENT_ID As Integer, ByVal intDOG_ID As Integer) As String
        Dim strCMD_TEXT As String = ""
        Dim strCMD_PARAM_Head As String = ""
        Dim strCMD_PARAM As String = ""
        Dim strCMD_TEXT_End As String = ""
        Dim intItems As Integer
        Dim i As Integer

        Const strNameTableZAIM = "ZAIM"
        Const strNameTableZAIMDop = "ZAIM_DOP_INFO"


        ' Start 0 and end -1 make the row loop run zero times when no loan items exist, and "" is
        ' returned.
        Dim intROW_START_ZAIM As Integer = 0
        Dim intROW_END_ZAIM As Integer = -1

        Try
            CheckLogicOnServerZaim = ""

            For intItems = 0 To arLoad_DOC.Length - 1

                If arLoad_DOC(intItems).NameTable = strNameTableZAIM Or arLoad_DOC(intItems).NameTable = strNameTableZAIMDop Then
                    ' The start is the Row of the first matching item in array order, not the
                    ' smallest Row, so the loop assumes the items are ordered by row.
                    If intROW_START_ZAIM = 0 Then intROW_START_ZAIM = arLoad_DOC(intItems).Row
                    If arLoad_DOC(intItems).Row > intROW_END_ZAIM Then intROW_END_ZAIM = arLoad_DOC(intItems).Row
                End If

                'PS
                If arLoad_DOC(intItems).NameTable = "PS" And arLoad_DOC(intItems).NameColumn = "N_PS" Then
                    ' The N_PS item is taken from whatever row it sits on and is sent with every
                    ' loan row.
                    strCMD_PARAM_Head += " @" + arLoad_DOC(intItems).NameField + " = " + arLoad_DOC(intItems).ValueForSQL + ","
                End If

                'ДОГОВОРА ОБЩИЙ ПОКА ДОГОВОР ОДИН ...
                If arLoad_DOC(intItems).NameTable = "DOGOVOR" And arLoad_DOC(intItems).NameColumn = "KVALK" Then
                    ' The KVALK item of DOGOVOR is collected the same way, so a single contract is
                    ' assumed for all loan rows.
                    strCMD_PARAM_Head += " @" + arLoad_DOC(intItems).NameField + " = " + arLoad_DOC(intItems).ValueForSQL + ","
                End If

            Next

            strCMD_TEXT = "EXECUTE XML_LOAD_ZAIM"
            strCMD_TEXT += " @BANK_ID	      = " + gBANK_ID.ToString + ", "
            strCMD_TEXT &= " @RESIDENT_ID   = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "
            strCMD_TEXT &= " @DOG_ID        = " & IIf(intDOG_ID <= 0, "NULL", intDOG_ID.ToString) & ", "

            ' PARTNER_ID_OUT is sent as 0 and ERRORS_OUT as NULL; the procedure returns both in
            ' the first row of Tables(0).
            strCMD_TEXT_End += " @PARTNER_ID_OUT = 0, " + " @ERRORS_OUT     = NULL"

            ' With loan items on rows 2, 3 and 5, rows 2 to 5 are processed. Row 4 still makes a
            ' call, with only the fixed and header parameters.
            For i = intROW_START_ZAIM To intROW_END_ZAIM

                strCMD_PARAM = ""

                For intItems = 0 To arLoad_DOC.Length - 1
                    If (arLoad_DOC(intItems).NameTable = strNameTableZAIM Or arLoad_DOC(intItems).NameTable = strNameTableZAIMDop) And _
                        arLoad_DOC(intItems).Row = i Then
                        ' PARTNER_ID items are skipped here because their value comes from the
                        ' server in the step below.
                        If arLoad_DOC(intItems).NameColumn <> "PARTNER_ID" Then
                            strCMD_PARAM += " @" + arLoad_DOC(intItems).NameField + " = " + arLoad_DOC(intItems).ValueForSQL + ","
                        End If
                    End If
                Next

                ' Parameters are joined as fixed parameters, row items, header items, then output
                ' parameters. Every piece before the output parameters ends with a comma.
                Dim da As SqlDataAdapter = New SqlDataAdapter(strCMD_TEXT + strCMD_PARAM + strCMD_PARAM_Head + strCMD_TEXT_End, gConString)
                DS_Check.Clear()
                DS_Check.Reset()
                da.Fill(DS_Check)

                ' Messages are joined raw with no separator. Unlike the reference checks, a
                ' leading "!" is neither stripped nor raised here.
                If DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString.Trim.Length > 0 Then
                    CheckLogicOnServerZaim += DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString
                End If

                ' The partner id is copied both as text into ValueForSQL and as an Integer into
                ' ValueForSQL_CMD, so string-built and parameterised commands see the same value.
                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("PARTNER_ID_OUT")) Then
                    For intItems = 0 To arLoad_DOC.Length - 1
                        If arLoad_DOC(intItems).NameTable = strNameTableZAIMDop And arLoad_DOC(intItems).Row = i Then
                            Select Case arLoad_DOC(intItems).NameColumn.Trim
                                Case "PARTNER_ID"
                                    arLoad_DOC(intItems).ValueForSQL = DS_Check.Tables(0).Rows(0).Item("PARTNER_ID_OUT").ToString
                                    If IsDBNull(DS_Check.Tables(0).Rows(0).Item("PARTNER_ID_OUT")) Then
                                        arLoad_DOC(intItems).ValueForSQL_CMD = DBNull.Value
                                    Else
                                        arLoad_DOC(intItems).ValueForSQL_CMD = CType(DS_Check.Tables(0).Rows(0).Item("PARTNER_ID_OUT"), Integer)
                                    End If

                            End Select

                        End If
                    Next
                End If

            Next


        Catch ex As Exception
            CheckLogicOnServerZaim = "!" & ex.ToString
        End Try

    End Function


#End Region

#Region "УНИВЕРСАЛЬНЫЙ ЗАГРУЗЧИК ИЗ ВЕРХНЕГО БЕКЕНДА GRAF_VOZVR"
    ''' <summary>
    ''' Checks repayment-schedule rows of GRAF_VOZVR with XML_LOAD_GRAF_VOZVR, using the same row
    ''' range and header parameters as the loan check. It only gathers messages and writes nothing
    ''' back.
    ''' </summary>
    Private Function CheckLogicOnServerGraf_Vozvr(ByVal arLoad_DOC() As strLoad_Document, ByRef DS_Check As DataSet, _
                                 ByVal intRESIDENT_ID As Integer, ByVal intDOG_ID As Integer) As String
        Dim strCMD_TEXT As String = ""
        Dim strCMD_PARAM_Head As String = ""
        Dim strCMD_PARAM As String = ""
        Dim strCMD_TEXT_End As String = ""
        Dim intItems As Integer
        Dim i As Integer


        ' As in the loan check, an absent table gives an empty loop, and the start row is the Row
        ' of the first GRAF_VOZVR item in array order.
        Dim intROW_START_Grafik As Integer = 0
        Dim intROW_END_Grafik As Integer = -1

        Const strNameTableGraf_Vozvr = "GRAF_VOZVR"

        Try
            CheckLogicOnServerGraf_Vozvr = ""

            For intItems = 0 To arLoad_DOC.Length - 1


                If arLoad_DOC(intItems).NameTable = strNameTableGraf_Vozvr Then
                    If intROW_START_Grafik = 0 Then intROW_START_Grafik = arLoad_DOC(intItems).Row
                    If arLoad_DOC(intItems).Row > intROW_END_Grafik Then intROW_END_Grafik = arLoad_DOC(intItems).Row
                End If

                'PS
                If arLoad_DOC(intItems).NameTable = "PS" And arLoad_DOC(intItems).NameColumn = "N_PS" Then
                    strCMD_PARAM_Head += " @" + arLoad_DOC(intItems).NameField + " = " + arLoad_DOC(intItems).ValueForSQL + ","
                End If

                'ДОГОВОРА ОБЩИЙ ПОКА ДОГОВОР ОДИН ...
                If arLoad_DOC(intItems).NameTable = "DOGOVOR" And arLoad_DOC(intItems).NameColumn = "KVALK" Then
                    strCMD_PARAM_Head += " @" + arLoad_DOC(intItems).NameField + " = " + arLoad_DOC(intItems).ValueForSQL + ","
                End If

            Next

            strCMD_TEXT = "EXECUTE XML_LOAD_GRAF_VOZVR"
            strCMD_TEXT += " @BANK_ID	      = " + gBANK_ID.ToString + ", "
            strCMD_TEXT &= " @RESIDENT_ID   = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "
            strCMD_TEXT &= " @DOG_ID        = " & IIf(intDOG_ID <= 0, "NULL", intDOG_ID.ToString) & ", "
            ' When the XML date is blank, the module's PS date goes through FormatDateForSQL.
            ' Otherwise the XML value is sent with its hyphens removed, and no quoting or
            ' formatting is added here.
            strCMD_TEXT &= " @PS__D_PRED_BANK = " & IIf(sD_PRED_OFORM_PEREOFORM_FROM_XML.Trim.Length = 0, FormatDateForSQL(sD_PRED_BANK_PS), sD_PRED_OFORM_PEREOFORM_FROM_XML.Replace("-", "")) & ", "


            strCMD_TEXT_End += " @ERRORS_OUT = NULL"


            ' Each row's message is appended with no separator. Any exception replaces all
            ' messages with "!" plus the exception text.
            For i = intROW_START_Grafik To intROW_END_Grafik


                strCMD_PARAM = ""
                For intItems = 0 To arLoad_DOC.Length - 1


                    If arLoad_DOC(intItems).NameTable = strNameTableGraf_Vozvr And arLoad_DOC(intItems).Row = i Then
                        strCMD_PARAM += " @" + arLoad_DOC(intItems).NameField + " = " + arLoad_DOC(intItems).ValueForSQL + ","
                    End If
                Next

                Dim da As SqlDataAdapter = New SqlDataAdapter(strCMD_TEXT + strCMD_PARAM + strCMD_PARAM_Head + strCMD_TEXT_End, gConString)
                DS_Check.Clear()
                DS_Check.Reset()
                da.Fill(DS_Check)

                If DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString.Trim.Length > 0 Then
                    CheckLogicOnServerGraf_Vozvr += DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString
                End If


            Next


        Catch ex As Exception
            CheckLogicOnServerGraf_Vozvr = "!" & ex.ToString
        End Try

    End Function

#End Region

#Region "ИНТЕРАКТИВНАЯ Загрузка ТРЕТИХ ЛИЦ"
    ''' <summary>
    ''' Checks third-party rows with XML_LOAD_THIRD_PARTY and puts the id returned for the last row
    ''' with a non-null id into intTHIRD_PARTY.
    ''' </summary>
    Private Function CheckLogicOnServerTHIRD_PARTY(ByVal arLoad_DOC() As strLoad_Document, ByRef DS_Check As DataSet, _
                                        ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, ByRef intTHIRD_PARTY As Integer) As String
        Dim strCMD_TEXT As String = ""
        Dim strCMD_PARAM_Head As String = ""
        Dim strCMD_PARAM As String = ""
        Dim strCMD_TEXT_End As String = ""
        Dim intItems As Integer
        Dim i As Integer


        Dim intROW_START_Thi_PARTY As Integer = 0
        Dim intROW_END_Thi_PARTY As Integer = -1

        Const strNameTable = "THIRD_PARTY"

        Try
            CheckLogicOnServerTHIRD_PARTY = ""

            For intItems = 0 To arLoad_DOC.Length - 1

                If arLoad_DOC(intItems).NameTable = strNameTable Then
                    If intROW_START_Thi_PARTY = 0 Then intROW_START_Thi_PARTY = arLoad_DOC(intItems).Row
                    If arLoad_DOC(intItems).Row > intROW_END_Thi_PARTY Then intROW_END_Thi_PARTY = arLoad_DOC(intItems).Row
                End If

                'PS
                If arLoad_DOC(intItems).NameTable = "PS" And arLoad_DOC(intItems).NameColumn = "N_PS" Then
                    strCMD_PARAM_Head += " @" + arLoad_DOC(intItems).NameField + " = " + arLoad_DOC(intItems).ValueForSQL + ","
                End If

            Next

            strCMD_TEXT = "EXECUTE XML_LOAD_THIRD_PARTY"
            strCMD_TEXT += " @BANK_ID	     = " + gBANK_ID.ToString + ", "
            strCMD_TEXT &= " @RESIDENT_ID  = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "
            ' A PS_ID of 0 or less is sent as NULL, and so is a RESIDENT_ID of 0 or less.
            strCMD_TEXT &= " @PS_ID        = " & IIf(intPS_ID <= 0, "NULL", intPS_ID.ToString) & ", "

            strCMD_TEXT_End += " @THIRD_PARTY_ID_OUT = 0, " + "@ERRORS_OUT = NULL"


            For i = intROW_START_Thi_PARTY To intROW_END_Thi_PARTY

                strCMD_PARAM = ""
                For intItems = 0 To arLoad_DOC.Length - 1


                    ' The THIRD_PARTY_ID exclusion matches on NameField, while the write-back
                    ' below matches on NameColumn.
                    If arLoad_DOC(intItems).NameTable = strNameTable And arLoad_DOC(intItems).Row = i And arLoad_DOC(intItems).NameField <> "THIRD_PARTY_ID" Then
                        strCMD_PARAM += " @" + arLoad_DOC(intItems).NameField + " = " + arLoad_DOC(intItems).ValueForSQL + ","
                    End If
                Next

                Dim da As SqlDataAdapter = New SqlDataAdapter(strCMD_TEXT + strCMD_PARAM + strCMD_PARAM_Head + strCMD_TEXT_End, gConString)
                DS_Check.Clear()
                DS_Check.Reset()
                da.Fill(DS_Check)

                If DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString.Trim.Length > 0 Then
                    CheckLogicOnServerTHIRD_PARTY += DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString
                End If

                ' intTHIRD_PARTY is overwritten on every row whose id is not null, so with several
                ' rows the caller gets the last one.
                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("THIRD_PARTY_ID_OUT")) Then
                    intTHIRD_PARTY = Convert.ToInt32(DS_Check.Tables(0).Rows(0).Item("THIRD_PARTY_ID_OUT"))
                    For intItems = 0 To arLoad_DOC.Length - 1
                        If arLoad_DOC(intItems).NameTable = strNameTable And arLoad_DOC(intItems).Row = i Then
                            Select Case arLoad_DOC(intItems).NameColumn.Trim
                                Case "THIRD_PARTY_ID"
                                    arLoad_DOC(intItems).ValueForSQL = DS_Check.Tables(0).Rows(0).Item("THIRD_PARTY_ID_OUT").ToString
                                    If IsDBNull(DS_Check.Tables(0).Rows(0).Item("THIRD_PARTY_ID_OUT")) Then
                                        arLoad_DOC(intItems).ValueForSQL_CMD = DBNull.Value
                                    Else
                                        arLoad_DOC(intItems).ValueForSQL_CMD = CType(DS_Check.Tables(0).Rows(0).Item("THIRD_PARTY_ID_OUT"), Integer)
                                    End If

                            End Select

                        End If
                    Next
                End If

            Next


        Catch ex As Exception
            CheckLogicOnServerTHIRD_PARTY = "!" & ex.ToString
        End Try

    End Function

#End Region

#Region "УНИВЕРСАЛЬНЫЙ ЗАГРУЗЧИК ИЗ ВЕРХНЕГО БЕКЕНДА ПОДТВЕРЖДЕНИЕ СПРАВОЧНИКА"
    ''' <summary>
    ''' Checks reference-confirmation rows with XML_LOAD_SPR_CONFIRM, from row 1 up to the highest
    ''' SPR_CONFIRM row. It keeps the first SPR_ID and NPP returned, writes PD_ID and SPR_ID back
    ''' into the items, and reports a missing contract through intDOG_ID and intDOG_NPP.
    ''' </summary>
    Private Function CheckLogicOnServerSPR_CONFIRM(ByVal arLoad_DOC() As strLoad_Document, ByRef DS_Check As DataSet, _
                                                ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, _
                                                ByVal iTypeLoad As Integer, ByRef intDOG_ID As Integer, _
                                                ByRef intDOG_NPP As Integer, _
                                                ByRef intSPR_ID As Integer, ByRef intSPR_NPP As Integer) As String
        Dim strERRORS_TOTAL As String = ""
        Dim strCMD_TEXT As String = ""
        Dim strCMD_PARAM As String = ""
        Dim strCMD_TEXT_End As String = ""
        Dim intItems As Integer
        Dim i As Integer
        ' Despite its name, this ends as the highest SPR_CONFIRM Row, and it is used as the loop's
        ' upper bound.
        Dim intROW_START_SPR_CONFIRM As Integer = 0
        Const strNameTableSPR_CONFIRM = "SPR_CONFIRM"
        Dim sADD_TO_SPR As String = "0"
        Dim bFlag_propusk As Boolean = False
        Dim strERRORS As String = ""
        Try
            CheckLogicOnServerSPR_CONFIRM = ""

            ' Only iTypeLoad = 1 sends @ADD_TO_SPR = 1; any other value sends 0.
            If iTypeLoad = 1 Then sADD_TO_SPR = "1"


            For intItems = 0 To arLoad_DOC.Length - 1
                If arLoad_DOC(intItems).NameTable = strNameTableSPR_CONFIRM Then
                    If arLoad_DOC(intItems).Row > intROW_START_SPR_CONFIRM Then intROW_START_SPR_CONFIRM = arLoad_DOC(intItems).Row
                End If
            Next
            strCMD_TEXT = "EXECUTE XML_LOAD_SPR_CONFIRM"
            strCMD_TEXT += " @BANK_ID	          = " + gBANK_ID.ToString + ", "
            strCMD_TEXT &= " @RESIDENT_ID       = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "
            strCMD_TEXT += " @ADD_TO_SPR	      = " + sADD_TO_SPR + ", "
            ' DOG_ID, DOG_NPP and PS_ID become NULL when they are 0 or less. This text is built
            ' once, so changes to intDOG_ID inside the loop do not reach later rows of this call.
            strCMD_TEXT &= " @DOG_ID            = " & IIf(intDOG_ID <= 0, "NULL", intDOG_ID.ToString) & ", "
            strCMD_TEXT &= " @DOG_NPP           = " & IIf(intDOG_NPP <= 0, "NULL", intDOG_NPP.ToString) & ", "
            strCMD_TEXT &= " @PS_ID             = " & IIf(intPS_ID <= 0, "NULL", intPS_ID.ToString) & ", "
            strCMD_TEXT &= " @SPR_CONFIRM__D_PRED_BANK       = " & IIf(sD_PRED_BANK_SPR_CONFIRM.Trim.Length = 0, "NULL", FormatDateForSQL(sD_PRED_BANK_SPR_CONFIRM)) & ", "

            strCMD_TEXT_End += " @DOG_ID_OUT = 0, @DOG_NPP_OUT = 0, @ERRORS_OUT = NULL"

            ' Rows are counted from 1; a number with no items still makes a call with only the
            ' fixed parameters.
            For i = 1 To intROW_START_SPR_CONFIRM

                strCMD_PARAM = ""
                For intItems = 0 To arLoad_DOC.Length - 1
                    ' DOP_INFO items of the same row are sent along with SPR_CONFIRM items.
                    ' SPR_CONFIRM__NPP is left out, and no PS or DOGOVOR header items are added in
                    ' this check.
                    If (arLoad_DOC(intItems).NameTable = strNameTableSPR_CONFIRM Or arLoad_DOC(intItems).NameTable = "DOP_INFO") And arLoad_DOC(intItems).Row = i And arLoad_DOC(intItems).NameField <> "SPR_CONFIRM__NPP" Then
                        strCMD_PARAM += " @" + arLoad_DOC(intItems).NameField + " = " + arLoad_DOC(intItems).ValueForSQL + ","
                    End If
                Next
                Dim da As SqlDataAdapter = New SqlDataAdapter(strCMD_TEXT + strCMD_PARAM + strCMD_TEXT_End, gConString)
                DS_Check.Clear()
                DS_Check.Reset()
                da.Fill(DS_Check)

                strERRORS = DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString.Trim

                ' SPR_ID and NPP are taken only while the ByRef value is still negative, so the
                ' first non-null value wins.
                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("SPR_ID")) And intSPR_ID < 0 Then
                    intSPR_ID = CType(DS_Check.Tables(0).Rows(0).Item("SPR_ID"), Integer)
                End If

                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("NPP")) And intSPR_NPP < 0 Then
                    intSPR_NPP = CType(DS_Check.Tables(0).Rows(0).Item("NPP"), Integer)
                End If


                If strERRORS.Length > 0 Then

                    ' A leading "!" is stripped and sets bFlag_propusk. With "!A" then "B", the
                    ' result becomes "!AB".
                    If strERRORS.Substring(0, 1) = "!" Then
                        strERRORS = strERRORS.Trim.Substring(1, (strERRORS.Trim.Length - 1))
                        bFlag_propusk = True
                    End If

                    strERRORS_TOTAL += strERRORS
                End If


                ' PD_ID and SPR_ID become "NULL" in the items when the server returned none, so
                ' later steps see an explicit NULL.
                For intItems = 0 To arLoad_DOC.Length - 1

                    If arLoad_DOC(intItems).NameTable = strNameTableSPR_CONFIRM And arLoad_DOC(intItems).Row = i Then
                        Select Case arLoad_DOC(intItems).NameColumn.Trim
                            Case "PD_ID"
                                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("PD_ID")) Then
                                    arLoad_DOC(intItems).ValueForSQL = DS_Check.Tables(0).Rows(0).Item("PD_ID").ToString
                                Else
                                    arLoad_DOC(intItems).ValueForSQL = "NULL"
                                End If
                            Case "SPR_ID"
                                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("SPR_ID")) Then
                                    arLoad_DOC(intItems).ValueForSQL = DS_Check.Tables(0).Rows(0).Item("SPR_ID").ToString
                                Else
                                    arLoad_DOC(intItems).ValueForSQL = "NULL"
                                End If


                        End Select

                    End If
                Next

                ' If either contract output is null, both ByRef values become -1. Non-null outputs
                ' are never copied back, so the caller only learns of the reset.
                If IsDBNull(DS_Check.Tables(0).Rows(0).Item("DOG_ID_OUT")) Or IsDBNull(DS_Check.Tables(0).Rows(0).Item("DOG_NPP_OUT")) Then
                    intDOG_ID = -1
                    intDOG_NPP = -1
                End If
            Next
            ' The "!" prefix is added once, after all rows, if any row was blocking.
            If bFlag_propusk Then strERRORS_TOTAL = "!" & strERRORS_TOTAL
            CheckLogicOnServerSPR_CONFIRM = strERRORS_TOTAL
        Catch ex As Exception
            ' An exception drops the gathered messages, and the result is "!" plus the exception
            ' text.
            CheckLogicOnServerSPR_CONFIRM = "!" & ex.ToString
        End Try
    End Function

#End Region

End Module
