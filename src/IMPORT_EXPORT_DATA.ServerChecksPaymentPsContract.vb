' Runs server-side check procedures for payments, registrations, contracts and partner banks, one
' function each. Each function builds an EXECUTE statement from the loaded document items and runs
' it through a data adapter into DS_Check, clearing any tables from earlier calls. It returns an
' empty string when the check passes and the procedure's error text when it does not. Ids chosen
' by the server come back through the ByRef arguments. Any exception returns "!" followed by the
' exception text. All four functions use the shared gBANK_ID and gConString, and the registration
' check also reads the module's date strings.
Imports System.Xml
Imports System.Web.HttpServerUtility
Imports BCCAS

Partial Module IMPORT_EXPORT_DATA

    ''' <summary>
    ''' Checks a payment. Tables(0) holds OPL_ID_OUT and OPL_NPP_OUT, and Tables(1) holds
    ''' ERRORS_OUT. intOPL_ID and intOPL_NPP change only when both outputs are non-null, so one
    ''' missing output leaves both at the caller's values.
    ''' </summary>
    Private Function CheckLogicOnServerOplata(ByVal arLoad_DOC() As strLoad_Document, _
                                                 ByRef DS_Check As System.Data.DataSet, _
                                                 ByVal intRESIDENT_ID As Integer, _
                                                 ByVal intSCHET_ID As Integer, _
                                                 ByVal intZARUBEZH_SCHET_ID As Integer, _
                                                 ByVal intPARTNER_ID As Integer, _
                                                 ByVal intIN_PART_BANK_ID As Integer, _
                                                 ByRef intOPL_ID As Integer, _
                                                 ByRef intOPL_NPP As Integer, _
                                                 ByVal intDOG_ID As Integer, _
                                                 ByVal intDOG_NPP As Integer, _
                                                 ByVal intTHIRD_PARTY_ID As Integer) As String
        Dim strSelect As String = ""
        Try
            CheckLogicOnServerOplata = ""

            strSelect = "EXECUTE XML_LOAD_OPLATA"
            strSelect &= " @BANK_ID	        = " & gBANK_ID.ToString & ", "
            ' An id of 0 or less is sent as the SQL literal NULL. For example, intRESIDENT_ID = 0
            ' gives "@RESIDENT_ID = NULL".
            strSelect &= " @RESIDENT_ID      = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "
            strSelect &= " @SCHET_ID         = " & IIf(intSCHET_ID <= 0, "NULL", intSCHET_ID.ToString) & ", "
            strSelect &= " @ZARUBEZH_SCHET_ID  = " & IIf(intZARUBEZH_SCHET_ID <= 0, "NULL", intZARUBEZH_SCHET_ID.ToString) & ", "
            strSelect &= " @PARTNER_ID       = " & IIf(intPARTNER_ID <= 0, "NULL", intPARTNER_ID.ToString) & ", "
            strSelect &= " @IN_PART_BANK_ID  = " & IIf(intIN_PART_BANK_ID <= 0, "NULL", intIN_PART_BANK_ID.ToString) & ", "
            strSelect &= " @DOG_ID           = " & IIf(intDOG_ID <= 0, "NULL", intDOG_ID.ToString) & ", "
            strSelect &= " @DOG_NPP          = " & IIf(intDOG_NPP <= 0, "NULL", intDOG_NPP.ToString) & ", "
            ' This test is < 0 rather than <= 0, so a THIRD_PARTY_ID of 0 is sent as 0 and only a
            ' negative one becomes NULL.
            strSelect &= " @THIRD_PARTY_ID   = " & IIf(intTHIRD_PARTY_ID < 0, "NULL", intTHIRD_PARTY_ID.ToString) & ", "

            strSelect &= " @PRIZ_138         = '2', "

            For Each dr As strLoad_Document In arLoad_DOC
                ' Items from the DOGOVOR, ZARUBEZH_SCHET and THIRD_PARTY tables are left out
                ' because those sections already reach the procedure through the id parameters
                ' above. Each remaining item adds "@NameField = ValueForSQL,", so ValueForSQL must
                ' already be a ready SQL literal, quoted where needed.
                If dr.NameTable <> "DOGOVOR" And dr.NameTable <> "ZARUBEZH_SCHET" And dr.NameTable <> "THIRD_PARTY" Then
                    strSelect &= " @" & dr.NameField & " = " & dr.ValueForSQL & ","
                End If
            Next

            ' The output parameters close the list. They also take up the trailing comma left by
            ' the last item from the loop.
            strSelect &= " @OPL_ID_OUT = 0, @OPL_NPP_OUT = 0, @ERRORS_OUT = NULL"

            Dim da As New SqlClient.SqlDataAdapter(strSelect, gConString)
            ' Clear and then Reset drop the rows and the schema of any earlier result, so
            ' Tables(0) and Tables(1) below refer only to this call's result sets.
            DS_Check.Clear()
            DS_Check.Reset()
            da.Fill(DS_Check)

            ' If the procedure returns fewer than two result sets or an empty one, this indexing
            ' throws, and the Catch turns that into a "!" result.
            If DS_Check.Tables(1).Rows(0).Item("ERRORS_OUT").ToString.Trim.Length > 0 Then
                CheckLogicOnServerOplata = DS_Check.Tables(1).Rows(0).Item("ERRORS_OUT").ToString
            End If

            If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("OPL_ID_OUT")) And Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("OPL_NPP_OUT")) Then
                intOPL_ID = Convert.ToInt32(DS_Check.Tables(0).Rows(0).Item("OPL_ID_OUT"))
                intOPL_NPP = Convert.ToInt32(DS_Check.Tables(0).Rows(0).Item("OPL_NPP_OUT"))
            End If

        Catch ex As Exception
            CheckLogicOnServerOplata = "!" & ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Checks a registration. Unlike the other checks, it reads every output, ERRORS_OUT included,
    ''' from Tables(0). When PS_ID_OUT is non-null, it also writes the server's number, date and
    ''' contract ids back into the caller's array items and into the ByRef arguments.
    ''' </summary>
    Private Function CheckLogicOnServerPS(ByVal arLoad_DOC() As strLoad_Document, _
                                                 ByRef DS_Check As System.Data.DataSet, _
                                                 ByVal intRESIDENT_ID As Integer, _
                                                 ByRef intPS_ID As Integer, _
                                                 ByVal intPARTNER_ID As Integer, _
                                                 ByRef intDOG_ID As Integer, _
                                                 ByRef intDOG_NPP As Integer, _
                                                 ByRef sN_PS As String, _
                                                 ByRef sDOG_FLAG As String) As String
        Dim strSelect As String = ""
        Try
            CheckLogicOnServerPS = ""

            strSelect = "EXECUTE XML_LOAD_PS"
            strSelect &= " @BANK_ID	          = " & gBANK_ID.ToString & ", "
            strSelect &= " @UID				  = " & BCCAS.Current.User.UID.ToString & ", "
            strSelect &= " @RESIDENT_ID        = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "
            strSelect &= " @PARTNER_ID         = " & IIf(intPARTNER_ID <= 0, "NULL", intPARTNER_ID.ToString) & ", "
            ' Both flags are read from the first item, so an empty arLoad_DOC throws here and the
            ' function returns a "!" result.
            strSelect &= " @PR_EXIST_GRAF_VOZVR  = " & IIf(arLoad_DOC(0).PRExistInfoGraf_Vozvr, "'1'", "NULL") & ", "
            strSelect &= " @PR_EXIST_PS_PEREVOD  = " & IIf(arLoad_DOC(0).PRExistInfoPS_PEREVOD, "'1'", "NULL") & ", "

            For index As Integer = 0 To arLoad_DOC.Length - 1
                ' Sends the PS and DOGOVOR items, plus the IN_PART items of row 1 only. PARTNER_ID
                ' is excluded because intPARTNER_ID already supplies it above. For example, an
                ' IN_PART item in row 2 is not sent.
                If arLoad_DOC(index).NameTable = "PS" _
                Or arLoad_DOC(index).NameTable = "DOGOVOR" _
                Or (arLoad_DOC(index).NameTable = "IN_PART" And arLoad_DOC(index).Row = 1 And arLoad_DOC(index).NameField <> "PARTNER_ID") Then
                    strSelect &= " @" & arLoad_DOC(index).NameField & " = " & arLoad_DOC(index).ValueForSQL & ","
                End If
            Next

            ' iStart is taken from the first PS_PEREVOD item in array order, not from the smallest
            ' Row, so the items are expected in ascending Row order.
            If arLoad_DOC(0).PRExistInfoPS_PEREVOD Then
                Dim iStart As Integer = 0
                Dim iEnd As Integer = -1

                For index As Integer = 0 To arLoad_DOC.Length - 1
                    If arLoad_DOC(index).NameTable = "PS_PEREVOD" Then
                        If iStart = 0 Then
                            iStart = arLoad_DOC(index).Row
                        End If
                        If arLoad_DOC(index).Row > iEnd Then iEnd = arLoad_DOC(index).Row
                    End If
                Next

                ' Only items whose row equals iEnd pass the test, so for rows 1 to 3 only the row
                ' 3 D_CLOSE and O_CLOSE are sent, named @PS__D_CLOSE and @PS__O_CLOSE. With no
                ' PS_PEREVOD items, iStart is 0 and iEnd is -1, and the loop does not run.
                For i As Integer = iStart To iEnd
                    For index As Integer = 0 To arLoad_DOC.Length - 1
                        If arLoad_DOC(index).NameTable = "PS_PEREVOD" And arLoad_DOC(index).Row = i AndAlso i = iEnd AndAlso _
                        (arLoad_DOC(index).NameColumn = "D_CLOSE" Or arLoad_DOC(index).NameColumn = "O_CLOSE") Then
                            strSelect &= " @PS__" & arLoad_DOC(index).NameColumn & " = " & arLoad_DOC(index).ValueForSQL & ","
                        End If
                    Next
                Next
            End If

            ' A non-empty date from the XML file wins, with its dashes removed. Otherwise the
            ' module's date string is formatted by Common.FormatDateForSQL.
            strSelect &= " @D_PRED_BANK = " & IIf(sD_PRED_OFORM_PEREOFORM_FROM_XML.Trim.Length = 0, Common.FormatDateForSQL(sD_PRED_BANK_PS), sD_PRED_OFORM_PEREOFORM_FROM_XML.Replace("-", "")) & ", " _
                         & " @D_OFORM_PEREOFORM = " & IIf(sD_OFORM_PEREOFORM_FROM_XML.Trim.Length = 0, Common.FormatDateForSQL(sD_OFORM_PEREOFORM_PS), sD_OFORM_PEREOFORM_FROM_XML.Replace("-", "")) & ", " _
                         & " @PS_ID_OUT = 0, @N_PS_OUT = 0, " _
                         & " @D_PS_OUT = '20110914' , " _
                         & " @DOG_FLAG_OUT = '0', " _
                         & " @ERRORS_OUT = NULL"

            Dim da As New SqlClient.SqlDataAdapter(strSelect, gConString)
            DS_Check.Clear()
            DS_Check.Reset()
            da.Fill(DS_Check)

            ' A non-empty error text is returned, but the ids below are still copied back whenever
            ' PS_ID_OUT is non-null.
            If DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString.Trim.Length > 0 Then
                CheckLogicOnServerPS = DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString
            End If

            If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("PS_ID_OUT")) Then
                intPS_ID = Convert.ToInt32(DS_Check.Tables(0).Rows(0).Item("PS_ID_OUT"))

                For index As Integer = 0 To arLoad_DOC.Length - 1
                    If arLoad_DOC(index).NameTable = "PS" Then
                        ' N_PS is wrapped in quotes for the SQL text and copied to sN_PS. D_PS is
                        ' formatted as dd.MM.yyyy before Common.FormatDateForSQL. DOG_ID and
                        ' DOG_NPP are read from columns without the _OUT suffix. Each column
                        ' changes only when the server value is non-null.
                        Select Case arLoad_DOC(index).NameColumn.Trim
                            Case "N_PS"
                                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("N_PS_OUT")) Then
                                    ' arLoad_DOC is an array, so assigning to its items changes
                                    ' the caller's items even though the argument is ByVal.
                                    arLoad_DOC(index).ValueForSQL = "'" & DS_Check.Tables(0).Rows(0).Item("N_PS_OUT").ToString & "'"
                                    arLoad_DOC(index).ValueForSQL_CMD = DS_Check.Tables(0).Rows(0).Item("N_PS_OUT")
                                    sN_PS = DS_Check.Tables(0).Rows(0).Item("N_PS_OUT").ToString
                                End If

                            Case "D_PS"
                                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("D_PS_OUT")) Then
                                    arLoad_DOC(index).ValueForSQL = Common.FormatDateForSQL(Format(DS_Check.Tables(0).Rows(0).Item("D_PS_OUT"), "dd.MM.yyyy"))
                                    arLoad_DOC(index).ValueForSQL_CMD = DS_Check.Tables(0).Rows(0).Item("D_PS_OUT")
                                End If

                            Case "DOG_ID"
                                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("DOG_ID")) Then
                                    arLoad_DOC(index).ValueForSQL = DS_Check.Tables(0).Rows(0).Item("DOG_ID").ToString
                                    arLoad_DOC(index).ValueForSQL_CMD = DS_Check.Tables(0).Rows(0).Item("DOG_ID")
                                End If

                            Case "DOG_NPP"
                                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("DOG_NPP")) Then
                                    arLoad_DOC(index).ValueForSQL = DS_Check.Tables(0).Rows(0).Item("DOG_NPP").ToString
                                    arLoad_DOC(index).ValueForSQL_CMD = DS_Check.Tables(0).Rows(0).Item("DOG_NPP")
                                End If
                        End Select
                        strSelect &= " @" & arLoad_DOC(index).NameField & " = " & arLoad_DOC(index).ValueForSQL & ","
                    End If
                Next

                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("DOG_FLAG_OUT")) Then sDOG_FLAG = DS_Check.Tables(0).Rows(0).Item("DOG_FLAG_OUT").ToString
                ' The value goes through ToString before CInt, so a non-numeric value throws and
                ' the function returns a "!" result.
                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("DOG_ID")) Then intDOG_ID = CInt(DS_Check.Tables(0).Rows(0).Item("DOG_ID").ToString)
                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("DOG_NPP")) Then intDOG_NPP = CInt(DS_Check.Tables(0).Rows(0).Item("DOG_NPP").ToString)
            End If

        Catch ex As Exception
            CheckLogicOnServerPS = "!" & ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Checks a contract using only the DOGOVOR items. ERRORS_OUT comes from Tables(1), and
    ''' DOG_ID_OUT and DOG_NPP_OUT come from Tables(0).
    ''' </summary>
    Private Function CheckLogicOnServerDogovor(ByVal arLoad_DOC() As strLoad_Document, _
                                                 ByRef DS_Check As System.Data.DataSet, _
                                                 ByVal intRESIDENT_ID As Integer, _
                                                 ByRef intDOG_ID As Integer, _
                                                 ByRef intDOG_NPP As Integer, _
                                                 ByVal intPARTNER_ID As Integer, _
                                                 ByVal intIN_PART_BANK_ID As Integer) As String
        Dim strSelect As String = ""
        Try
            CheckLogicOnServerDogovor = ""

            strSelect = "EXECUTE XML_LOAD_DOGOVOR"
            strSelect &= " @BANK_ID	         = " & gBANK_ID.ToString & ", "
            strSelect &= " @RESIDENT_ID       = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "
            strSelect &= " @PARTNER_ID        = " & IIf(intPARTNER_ID <= 0, "NULL", intPARTNER_ID.ToString) & ", "
            strSelect &= " @IN_PART_BANK_ID   = " & IIf(intIN_PART_BANK_ID <= 0, "NULL", intIN_PART_BANK_ID.ToString) & ", "

            For index As Integer = 0 To arLoad_DOC.Length - 1
                If arLoad_DOC(index).NameTable = "DOGOVOR" Then
                    strSelect &= " @" & arLoad_DOC(index).NameField & " = " & arLoad_DOC(index).ValueForSQL & ","
                End If
            Next

            strSelect &= " @DOG_ID_OUT = 0, @DOG_NPP_OUT = 0, @ERRORS_OUT = NULL"

            Dim da As New SqlClient.SqlDataAdapter(strSelect, gConString)
            DS_Check.Clear()
            DS_Check.Reset()
            da.Fill(DS_Check)

            If DS_Check.Tables(1).Rows(0).Item("ERRORS_OUT").ToString.Trim.Length > 0 Then
                CheckLogicOnServerDogovor = DS_Check.Tables(1).Rows(0).Item("ERRORS_OUT").ToString
            End If

            ' Unlike the payment check, each id is copied on its own, so a null DOG_NPP_OUT still
            ' lets DOG_ID_OUT through.
            If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("DOG_ID_OUT")) Then
                intDOG_ID = Convert.ToInt32(DS_Check.Tables(0).Rows(0).Item("DOG_ID_OUT"))
            End If
            If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("DOG_NPP_OUT")) Then
                intDOG_NPP = Convert.ToInt32(DS_Check.Tables(0).Rows(0).Item("DOG_NPP_OUT"))
            End If

        Catch ex As Exception
            CheckLogicOnServerDogovor = "!" & ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Checks a partner bank using only the IN_PART_BANKS items. It returns the server's error text
    ''' and sets intIN_PART_BANK_ID when IN_PART_BANK_ID_OUT is non-null.
    ''' </summary>
    Private Function CheckLogicOnServerInPartBanks(ByVal arLoad_DOC() As strLoad_Document, _
                                                 ByRef DS_Check As System.Data.DataSet, _
                                                 ByVal intRESIDENT_ID As Integer, _
                                                 ByVal intPARTNER_ID As Integer, _
                                                 ByRef intIN_PART_BANK_ID As Integer) As String
        Dim strSelect As String = ""
        Try
            CheckLogicOnServerInPartBanks = ""

            strSelect = "EXECUTE XML_LOAD_IN_PART_BANKS"
            strSelect &= " @BANK_ID	         = " & gBANK_ID.ToString & ", "
            strSelect &= " @RESIDENT_ID       = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "
            strSelect &= " @PARTNER_ID        = " & IIf(intPARTNER_ID <= 0, "NULL", intPARTNER_ID.ToString) & ", "

            For index As Integer = 0 To arLoad_DOC.Length - 1
                If arLoad_DOC(index).NameTable = "IN_PART_BANKS" Then
                    strSelect &= " @" & arLoad_DOC(index).NameField & " = " & arLoad_DOC(index).ValueForSQL & ","
                End If
            Next

            strSelect &= " @IN_PART_BANK_ID_OUT = 0, @ERRORS_OUT = NULL"

            Dim da As New SqlClient.SqlDataAdapter(strSelect, gConString)
            DS_Check.Clear()
            DS_Check.Reset()
            da.Fill(DS_Check)

            ' As in the other checks, a missing second result set throws, and the Catch turns that
            ' into a "!" result.
            If DS_Check.Tables(1).Rows(0).Item("ERRORS_OUT").ToString.Trim.Length > 0 Then
                CheckLogicOnServerInPartBanks = DS_Check.Tables(1).Rows(0).Item("ERRORS_OUT").ToString
            End If

            If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("IN_PART_BANK_ID_OUT")) Then
                intIN_PART_BANK_ID = Convert.ToInt32(DS_Check.Tables(0).Rows(0).Item("IN_PART_BANK_ID_OUT"))
            End If

        Catch ex As Exception
            CheckLogicOnServerInPartBanks = "!" & ex.ToString
        End Try
    End Function

End Module
