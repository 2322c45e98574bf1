' Each function checks and loads one part of an imported document on the server. It scans the
' shared arLoad_DOC field array, picks fields by NameTable (and by Row where a table has several
' rows), and builds an EXECUTE text for one stored procedure: a fixed prefix with bank and
' resident ids, then "@NameField = ValueForSQL," for each field, then the output parameters. The
' text is run through a SqlDataAdapter into the caller's DS_Check, and error text and ids are read
' from its result tables by index. Server errors come back joined in the returned string. An
' exception gives "!" plus the exception text instead. Some functions write ids from the server
' back into arLoad_DOC elements, and the caller's array sees these changes.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.Xml
Imports BCCAS
Imports ClosedXML
Imports ClosedXML.Excel
Imports CrystalDecisions.Shared
Imports System.Web

Partial Module IMPORT_EXPORT_DATA


#Region "IMPORT-импорт"

#Region "IMPORT_Общее|Функции проверки и импорта: CheckLogicOnServer и CheckImportToSERVER"

#Region "Проверки и импорт на SERVER"
    'дата: 23.08.2011
    Private Function CheckLogicOnServerInPart(ByVal arLoad_DOC() As strLoad_Document, ByRef DS_Check As DataSet, ByVal intRESIDENT_ID As Integer, ByRef intPARTNER_ID As Integer) As String
        ' Runs XML_LOAD_IN_PART once per IN_PART row. It returns the error text from all rows and
        ' sets intPARTNER_ID by reference from the server's PARTNER_ID_OUT.
        Dim sError As String
        Dim SQLText_CALL As String
        Dim SQLText_PARMS As String
        Dim SQLText_PARMS_OUT As String
        Dim SQLText_OUT As String
        Dim i As Integer
        Dim i_Row As Integer
        Dim prProcessing_IN_PARTNER As Boolean = False
        Dim tableName As String = "IN_PART"
        Dim iRow_MIN As Integer = 0
        ' These start values mean that, when the document has no IN_PART field, the row loop runs
        ' from 0 to -1 and makes no call.
        Dim iRow_MAX As Integer = -1

        Try
            sError = ""

            For i = 0 To arLoad_DOC.Length - 1
                If arLoad_DOC(i).NameTable = tableName Then
                    ' iRow_MIN takes the Row of the first IN_PART field met in array order while
                    ' it is still 0, and iRow_MAX takes the largest Row. For example, rows 1, 2
                    ' and 3 give a loop from 1 to 3.
                    If iRow_MIN = 0 Then iRow_MIN = arLoad_DOC(i).Row
                    If arLoad_DOC(i).Row > iRow_MAX Then iRow_MAX = arLoad_DOC(i).Row
                End If
            Next

            SQLText_CALL = "EXECUTE XML_LOAD_IN_PART"

            ' The prefix ends with ", " so that field parts can be appended straight after it. The
            ' tab inside the text is only whitespace to SQL.
            SQLText_CALL += " @BANK_ID" & vbTab & "          = " & gBANK_ID.ToString & ", "

            ' A resident id of zero or less is written as the SQL literal NULL.
            SQLText_CALL += " @RESIDENT_ID        = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "

            ' The output parameters go last and have no trailing comma, so every field part before
            ' them can end with ",".
            SQLText_PARMS_OUT = " @PARTNER_ID_OUT = 0, @ERRORS_OUT = NULL"

            For i_Row = iRow_MIN To iRow_MAX
                ' Both values are reset per row, so each call carries only that row's fields and
                ' its own partner-row mark.
                SQLText_PARMS = ""
                prProcessing_IN_PARTNER = False

                For i = 0 To arLoad_DOC.Length - 1
                    ' PARTNER_ID is kept out of the call, because its value comes back from the
                    ' procedure and is written into the row below.
                    If arLoad_DOC(i).NameTable = tableName And arLoad_DOC(i).Row = i_Row _
                        And arLoad_DOC(i).NameColumn <> "PARTNER_ID" Then
                        ' ValueForSQL is pasted into the text unchanged, so it must already be a
                        ' ready SQL literal, such as quoted text, a number or NULL.
                        SQLText_PARMS = SQLText_PARMS & " @" & arLoad_DOC(i).NameField & " = " & arLoad_DOC(i).ValueForSQL & ","
                        ' Only a call that holds a Row 1 field counts as the partner row whose
                        ' PARTNER_ID_OUT is handed back to the caller.
                        If arLoad_DOC(i).Row = 1 Then
                            prProcessing_IN_PARTNER = True
                        End If
                    End If
                Next

                SQLText_OUT = SQLText_CALL & SQLText_PARMS & SQLText_PARMS_OUT
                ' Fill opens the connection from gConString and closes it again, so no connection
                ' stays open between rows.
                Dim da As New SqlDataAdapter(SQLText_OUT, gConString)
                ' Clear and then Reset drop the old tables from the caller's DataSet. Fill then
                ' builds fresh tables, and indexes 0 and 1 refer to this call's result sets.
                DS_Check.Clear()
                DS_Check.Reset()
                da.Fill(DS_Check)
                ' ERRORS_OUT is in table 1 and PARTNER_ID_OUT in table 0. A missing table or row
                ' raises an exception that the Catch below handles. Error text is appended, so it
                ' collects over all rows.
                If DS_Check.Tables(1).Rows(0).Item("ERRORS_OUT").ToString.Trim.Length > 0 Then
                    sError = sError & DS_Check.Tables(1).Rows(0).Item("ERRORS_OUT").ToString
                End If
                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("PARTNER_ID_OUT")) Then
                    ' For an OPLATA document the id from every row is taken, so the last row with
                    ' a non-null id wins. In other cases only a call holding a Row 1 field sets
                    ' it.
                    If prProcessing_IN_PARTNER Or arLoad_DOC(0).LoadDoc = "OPLATA" Then
                        intPARTNER_ID = Convert.ToInt32(DS_Check.Tables(0).Rows(0).Item("PARTNER_ID_OUT"))
                    End If
                End If
                ' A second pass over the array writes the returned id into this row's PARTNER_ID
                ' field, both as SQL text and as a command value. A null result becomes "NULL" and
                ' DBNull.
                For i = 0 To arLoad_DOC.Length - 1
                    If arLoad_DOC(i).NameTable = tableName And arLoad_DOC(i).Row = i_Row Then
                        Select Case arLoad_DOC(i).NameColumn.Trim
                            Case "PARTNER_ID"
                                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("PARTNER_ID_OUT")) Then
                                    arLoad_DOC(i).ValueForSQL = DS_Check.Tables(0).Rows(0).Item("PARTNER_ID_OUT").ToString
                                    arLoad_DOC(i).ValueForSQL_CMD = DS_Check.Tables(0).Rows(0).Item("PARTNER_ID_OUT")
                                Else
                                    arLoad_DOC(i).ValueForSQL = "NULL"
                                    arLoad_DOC(i).ValueForSQL_CMD = DBNull.Value
                                End If
                        End Select
                    End If
                Next
            Next

        Catch exError As Exception
            ' The exception text replaces any error text gathered so far, so the result always
            ' starts with "!" in this case.
            sError = "!" & exError.ToString
        End Try
        Return sError
    End Function
    'дата: 27.07.2011
    Private Function CheckLogicOnServerSchet(ByVal arLoad_DOC() As strLoad_Document, ByRef DS_Check As DataSet, ByVal intRESIDENT_ID As Integer, ByRef intSCHET_ID As Integer, ByRef SCHET_KODV As String) As String
        ' Makes a single XML_LOAD_SCHET call with every SCHET field, whatever its row. The
        ' returned account id and KODV_OUT value go back through the ByRef parameters.
        Dim sError As String
        Dim SQLText_CALL As String
        Dim SQLText_PARMS As String
        Dim SQLText_PARMS_OUT As String
        Dim SQLText_OUT As String
        Dim i As Integer

        SQLText_CALL = ""

        Try
            sError = ""


            SQLText_CALL = "EXECUTE XML_LOAD_SCHET"

            SQLText_CALL += " @BANK_ID" & vbTab & "          = " & gBANK_ID.ToString & ", "

            SQLText_CALL += " @RESIDENT_ID        = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "

            For i = 0 To arLoad_DOC.Length - 1
                'Изменения
                If arLoad_DOC(i).NameTable = "SCHET" Then
                    SQLText_PARMS = SQLText_PARMS & " @" & arLoad_DOC(i).NameField & " = " & arLoad_DOC(i).ValueForSQL & ","
                End If
            Next

            ' The result sets are read as table 0 for SCHET_ID_OUT, table 1 for ERRORS_OUT and
            ' table 2 for KODV_OUT.
            SQLText_PARMS_OUT = " @SCHET_ID_OUT = 0, @KODV_OUT = NULL, @ERRORS_OUT = NULL"

            SQLText_OUT = SQLText_CALL & SQLText_PARMS & SQLText_PARMS_OUT
            Dim da As New SqlDataAdapter(SQLText_OUT, gConString)
            DS_Check.Clear()
            DS_Check.Reset()
            da.Fill(DS_Check)
            ' There is only one call, so the error text is assigned here, not appended.
            If DS_Check.Tables(1).Rows(0).Item("ERRORS_OUT").ToString.Trim.Length > 0 Then
                sError = DS_Check.Tables(1).Rows(0).Item("ERRORS_OUT").ToString
            End If
            ' When the procedure returns null, intSCHET_ID and SCHET_KODV keep the values the
            ' caller passed in.
            If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("SCHET_ID_OUT")) Then
                intSCHET_ID = Convert.ToInt32(DS_Check.Tables(0).Rows(0).Item("SCHET_ID_OUT"))
            End If
            If Not IsDBNull(DS_Check.Tables(2).Rows(0).Item("KODV_OUT")) Then
                SCHET_KODV = DS_Check.Tables(2).Rows(0).Item("KODV_OUT").ToString
            End If
        Catch exError As Exception
            sError = "!" & exError.ToString
        End Try
        Return sError
    End Function
    'дата: 22.07.2011
    Private Function CheckLogicOnServerZARUBEZH_Schet(ByVal arLoad_DOC() As strLoad_Document, ByRef DS_Check As DataSet, ByVal intRESIDENT_ID As Integer, ByRef intSCHET_ID As Integer) As String
        ' Follows the SCHET flow but uses ZARUBEZH_SCHET fields and XML_LOAD_ZARUBEZH_SCHET, and
        ' returns only the account id.
        Dim sError As String
        Dim SQLText_CALL As String
        Dim SQLText_PARMS As String
        Dim SQLText_PARMS_OUT As String
        Dim SQLText_OUT As String
        Dim i As Integer

        SQLText_CALL = ""

        Try
            sError = ""


            SQLText_CALL = "EXECUTE XML_LOAD_ZARUBEZH_SCHET"

            SQLText_CALL += " @BANK_ID" & vbTab & "          = " & gBANK_ID.ToString & ", "

            SQLText_CALL += " @RESIDENT_ID        = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "

            For i = 0 To arLoad_DOC.Length - 1
                'Изменения
                If arLoad_DOC(i).NameTable = "ZARUBEZH_SCHET" Then
                    SQLText_PARMS = SQLText_PARMS & " @" & arLoad_DOC(i).NameField & " = " & arLoad_DOC(i).ValueForSQL & ","
                End If
            Next

            SQLText_PARMS_OUT = " @SCHET_ID_OUT = 0, @ERRORS_OUT = NULL"

            SQLText_OUT = SQLText_CALL & SQLText_PARMS & SQLText_PARMS_OUT
            Dim da As New SqlDataAdapter(SQLText_OUT, gConString)
            DS_Check.Clear()
            DS_Check.Reset()
            da.Fill(DS_Check)
            If DS_Check.Tables(1).Rows(0).Item("ERRORS_OUT").ToString.Trim.Length > 0 Then
                sError = DS_Check.Tables(1).Rows(0).Item("ERRORS_OUT").ToString
            End If
            If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("SCHET_ID_OUT")) Then
                intSCHET_ID = Convert.ToInt32(DS_Check.Tables(0).Rows(0).Item("SCHET_ID_OUT"))
            End If
        Catch exError As Exception
            sError = "!" & exError.ToString
        End Try
        Return sError
    End Function
    Private Function CheckLogicOnServerTransh(ByVal arLoad_DOC() As strLoad_Document, ByRef DS_Check As DataSet, ByVal intRESIDENT_ID As Integer _
                                              , ByVal intDOG_ID As Integer) As String
        ' Runs XML_LOAD_TRANSH once per TRANSH row. Each call also carries the PS field N_PS and
        ' the DOGOVOR field KVALK, which are gathered once beforehand.
        Dim sError As String
        Dim SQLText_CALL As String
        Dim SQLText_PARMS As String
        Dim SQLText_PARMS_PS As String = ""
        Dim SQLText_PARMS_OUT As String = ""
        Dim SQLText_OUT As String
        Dim i As Integer
        Dim i_Row As Integer
        Dim iRow_MIN As Integer = 0
        Dim iRow_MAX As Integer = -1
        Dim tableName As String = "TRANSH"

        Try
            sError = ""

            For i = 0 To arLoad_DOC.Length - 1
                If arLoad_DOC(i).NameTable = tableName Then
                    If iRow_MIN = 0 Then iRow_MIN = arLoad_DOC(i).Row
                    If arLoad_DOC(i).Row > iRow_MAX Then iRow_MAX = arLoad_DOC(i).Row
                End If
                ' The PS and DOGOVOR parts are collected in the same pass that finds the row
                ' range, and the same text is reused for every row.
                If arLoad_DOC(i).NameTable = "PS" And arLoad_DOC(i).NameColumn = "N_PS" Then
                    'Изменения
                    SQLText_PARMS_PS = SQLText_PARMS_PS & " @" & arLoad_DOC(i).NameField & " = " & arLoad_DOC(i).ValueForSQL & ","
                End If
                If arLoad_DOC(i).NameTable = "DOGOVOR" And arLoad_DOC(i).NameColumn = "KVALK" Then
                    'Изменения
                    SQLText_PARMS_PS = SQLText_PARMS_PS & " @" & arLoad_DOC(i).NameField & " = " & arLoad_DOC(i).ValueForSQL & ","
                End If
            Next

            SQLText_CALL = "EXECUTE XML_LOAD_TRANSH"

            SQLText_CALL += " @BANK_ID" & vbTab & "      = " & gBANK_ID.ToString & ", "

            SQLText_CALL += " @RESIDENT_ID   = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "

            ' A DOG_ID of zero or less is written as NULL, the same way as the resident id.
            SQLText_CALL = SQLText_CALL & " @DOG_ID        = " & IIf(intDOG_ID <= 0, "NULL", intDOG_ID.ToString) & ", "
            SQLText_PARMS_OUT = SQLText_PARMS_OUT & " @ERRORS_OUT = NULL"

            For i_Row = iRow_MIN To iRow_MAX
                SQLText_PARMS = ""

                For i = 0 To arLoad_DOC.Length - 1
                    If arLoad_DOC(i).NameTable = tableName And arLoad_DOC(i).Row = i_Row Then
                        'Изменения
                        SQLText_PARMS = SQLText_PARMS & " @" & arLoad_DOC(i).NameField & " = " & arLoad_DOC(i).ValueForSQL & ","
                    End If
                Next

                ' Parts are joined in this order: prefix, row fields, shared PS and DOGOVOR
                ' fields, then @ERRORS_OUT last with no comma.
                SQLText_OUT = SQLText_CALL & SQLText_PARMS & SQLText_PARMS_PS & SQLText_PARMS_OUT
                Dim da As New SqlDataAdapter(SQLText_OUT, gConString)
                DS_Check.Clear()
                DS_Check.Reset()
                da.Fill(DS_Check)
                ' Here ERRORS_OUT is read from table 0, not from table 1 as in the partner and
                ' account calls. Each row's text is appended.
                If DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString.Trim.Length > 0 Then
                    sError = sError & DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString
                End If
            Next

        Catch exError As Exception
            sError = "!" & exError.ToString
        End Try
        Return sError
    End Function

    ''' <summary>
    ''' Runs XML_LOAD_PS_MOD once per PS_MOD row with the PS field N_PS. It copies the MOD_ID and
    ''' PRIZ_D_SIGN_EQ_D_BEGIN values returned by the server into that row's fields.
    ''' </summary>
    Private Function CheckLogicOnServerPS_MOD(ByVal arLoad_DOC() As strLoad_Document, ByRef DS_Check As DataSet, ByVal intRESIDENT_ID As Integer) As String
        Dim sError As String
        Dim SQLText_CALL As String
        Dim SQLText_PARMS As String
        Dim SQLText_PARMS_PS As String = ""
        Dim SQLText_PARMS_OUT As String = ""
        Dim SQLText_OUT As String
        Dim i As Integer
        Dim i_Row As Integer
        Dim iRow_MIN As Integer = 0
        Dim iRow_MAX As Integer = -1
        Dim tableName As String = "PS_MOD"

        Try
            sError = ""

            For i = 0 To arLoad_DOC.Length - 1
                If arLoad_DOC(i).NameTable = tableName Then
                    If iRow_MIN = 0 Then iRow_MIN = arLoad_DOC(i).Row
                    If arLoad_DOC(i).Row > iRow_MAX Then iRow_MAX = arLoad_DOC(i).Row
                End If
                If arLoad_DOC(i).NameTable = "PS" And arLoad_DOC(i).NameColumn = "N_PS" Then
                    'Изменения
                    SQLText_PARMS_PS = SQLText_PARMS_PS & " @" & arLoad_DOC(i).NameField & " = " & arLoad_DOC(i).ValueForSQL & ","
                End If
            Next

            SQLText_CALL = "EXECUTE XML_LOAD_PS_MOD"

            SQLText_CALL += " @BANK_ID" & vbTab & "      = " & gBANK_ID.ToString & ", "

            SQLText_CALL += " @RESIDENT_ID   = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "

            ' @PRIZ_138 is sent as the quoted text '2' on every call.
            SQLText_CALL = SQLText_CALL & " @PRIZ_138" & vbTab & "  = '2', "
            SQLText_PARMS_OUT = SQLText_PARMS_OUT & " @ERRORS_OUT = NULL"

            For i_Row = iRow_MIN To iRow_MAX
                SQLText_PARMS = ""

                For i = 0 To arLoad_DOC.Length - 1
                    If arLoad_DOC(i).NameTable = tableName And arLoad_DOC(i).Row = i_Row Then
                        ' A blank D_PS_MOD is replaced by the module-level sD_OFORM_PEREOFORM_PS,
                        ' and a blank D_PRED_PEREOF by sD_PRED_BANK_PS, both formatted by
                        ' FormatDateForSQL. Whatever those values hold at call time is what gets
                        ' sent.
                        If arLoad_DOC(i).NameTable = tableName And arLoad_DOC(i).NameColumn = "D_PS_MOD" And arLoad_DOC(i).Value.Trim.Length = 0 Then
                            SQLText_PARMS = SQLText_PARMS & " @" & arLoad_DOC(i).NameField & " = " & FormatDateForSQL(sD_OFORM_PEREOFORM_PS) & ","
                        ElseIf arLoad_DOC(i).NameTable = tableName And arLoad_DOC(i).NameColumn = "D_PRED_PEREOF" And arLoad_DOC(i).Value.Trim.Length = 0 Then
                            SQLText_PARMS = SQLText_PARMS & " @" & arLoad_DOC(i).NameField & " = " & FormatDateForSQL(sD_PRED_BANK_PS) & ","
                        Else
                            'Изменения
                            SQLText_PARMS = SQLText_PARMS & " @" & arLoad_DOC(i).NameField & " = " & arLoad_DOC(i).ValueForSQL & ","
                        End If
                    End If
                Next

                SQLText_OUT = SQLText_CALL & SQLText_PARMS & SQLText_PARMS_PS & SQLText_PARMS_OUT
                Dim da As New SqlDataAdapter(SQLText_OUT, gConString)
                DS_Check.Clear()
                DS_Check.Reset()
                da.Fill(DS_Check)
                If DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString.Trim.Length > 0 Then
                    sError = sError & DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString
                End If

                ' MOD_ID comes from the same table 0 row as ERRORS_OUT. A null MOD_ID leaves the
                ' row's field as it was.
                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("MOD_ID")) Then
                    For i = 0 To arLoad_DOC.Length - 1
                        If arLoad_DOC(i).NameTable = tableName And arLoad_DOC(i).Row = i_Row Then
                            Select Case arLoad_DOC(i).NameColumn.Trim
                                Case "MOD_ID"
                                    arLoad_DOC(i).ValueForSQL = DS_Check.Tables(0).Rows(0).Item("MOD_ID").ToString
                                    If IsDBNull(DS_Check.Tables(0).Rows(0).Item("MOD_ID")) Then
                                        arLoad_DOC(i).ValueForSQL_CMD = DBNull.Value
                                    Else
                                        ' The command value gets the integer from CInt, while
                                        ' ValueForSQL gets the text form.
                                        arLoad_DOC(i).ValueForSQL_CMD = CInt(DS_Check.Tables(0).Rows(0).Item("MOD_ID"))
                                    End If

                            End Select
                        End If
                    Next
                End If

                ' The server column PS_MOD__PRIZ_D_SIGN_EQ_D_BEGIN is copied into the row field
                ' PRIZ_D_SIGN_EQ_D_BEGIN the same way as MOD_ID.
                If Not IsDBNull(DS_Check.Tables(0).Rows(0).Item("PS_MOD__PRIZ_D_SIGN_EQ_D_BEGIN")) Then
                    For i = 0 To arLoad_DOC.Length - 1
                        If arLoad_DOC(i).NameTable = tableName And arLoad_DOC(i).Row = i_Row Then
                            Select Case arLoad_DOC(i).NameColumn.Trim
                                Case "PRIZ_D_SIGN_EQ_D_BEGIN"
                                    arLoad_DOC(i).ValueForSQL = DS_Check.Tables(0).Rows(0).Item("PS_MOD__PRIZ_D_SIGN_EQ_D_BEGIN").ToString
                                    If IsDBNull(DS_Check.Tables(0).Rows(0).Item("PS_MOD__PRIZ_D_SIGN_EQ_D_BEGIN")) Then
                                        arLoad_DOC(i).ValueForSQL_CMD = DBNull.Value
                                    Else
                                        arLoad_DOC(i).ValueForSQL_CMD = CInt(DS_Check.Tables(0).Rows(0).Item("PS_MOD__PRIZ_D_SIGN_EQ_D_BEGIN"))
                                    End If

                            End Select
                        End If
                    Next
                End If

            Next

        Catch exError As Exception
            sError = "!" & exError.ToString
        End Try
        Return sError
    End Function

    Private Function CheckLogicOnServerPS_PEREVOD(ByVal arLoad_DOC() As strLoad_Document, ByRef DS_Check As DataSet, ByVal intRESIDENT_ID As Integer) As String
        Dim sError As String
        Dim SQLText_CALL As String
        Dim SQLText_PARMS As String
        Dim SQLText_PARMS_PS As String = ""
        Dim SQLText_PARMS_OUT As String = ""
        Dim SQLText_OUT As String
        Dim i As Integer
        Dim i_Row As Integer
        Dim iRow_MIN As Integer = 0
        Dim iRow_MAX As Integer = -1
        Dim tableName As String = "PS_PEREVOD"
        Dim iCount As Integer = 0
        Dim bO_CLOSE_PR As Boolean = False

        Try
            sError = ""

            For i = 0 To arLoad_DOC.Length - 1
                If arLoad_DOC(i).NameTable = tableName Then
                    If iRow_MIN = 0 Then iRow_MIN = arLoad_DOC(i).Row
                    If arLoad_DOC(i).Row > iRow_MAX Then iRow_MAX = arLoad_DOC(i).Row
                End If
                If arLoad_DOC(i).NameTable = "PS" And arLoad_DOC(i).NameColumn = "N_PS" Then
                    'Изменения
                    SQLText_PARMS_PS = SQLText_PARMS_PS & " @" & arLoad_DOC(i).NameField & " = " & arLoad_DOC(i).ValueForSQL & ","
                End If
            Next

            SQLText_CALL = "EXECUTE XML_LOAD_PS_PEREVOD"

            SQLText_CALL += " @BANK_ID" & vbTab & "      = " & gBANK_ID.ToString & ", "

            SQLText_CALL += " @RESIDENT_ID   = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "

            SQLText_CALL = SQLText_CALL & " @PRIZ_138" & vbTab & "  = '2', "
            SQLText_PARMS_OUT = SQLText_PARMS_OUT & " @ERRORS_OUT = NULL"

            For i_Row = iRow_MIN To iRow_MAX
                SQLText_PARMS = ""
                ' iCount counts the calls made, so iCount = 1 is true only for the first row
                ' processed.
                iCount += 1
                bO_CLOSE_PR = False
                For i = 0 To arLoad_DOC.Length - 1
                    If arLoad_DOC(i).NameTable = tableName And arLoad_DOC(i).Row = i_Row Then
                        'Изменения
                        SQLText_PARMS = SQLText_PARMS & " @" & arLoad_DOC(i).NameField & " = " & arLoad_DOC(i).ValueForSQL & ","
                        ' The mark is set only when the last row (iRow_MAX) has an O_CLOSE field
                        ' with a blank Value. For example, with rows 1 to 3 and a blank O_CLOSE on
                        ' rows 2 and 3, only row 3's call gets @PR_PS.
                        If arLoad_DOC(i).NameColumn = "O_CLOSE" And arLoad_DOC(i).Value.Trim.Length = 0 And i_Row = iRow_MAX Then
                            bO_CLOSE_PR = True
                        End If
                    End If
                Next
                ' Like the field parts, these marks end with ", ", so they can sit before the PS
                ' part and the output parameter.
                If iCount = 1 Then SQLText_PARMS = SQLText_PARMS & " @PR_FIRST   = '*', "
                If bO_CLOSE_PR = True Then SQLText_PARMS = SQLText_PARMS & " @PR_PS      = '*', "

                SQLText_OUT = SQLText_CALL & SQLText_PARMS & SQLText_PARMS_PS & SQLText_PARMS_OUT
                Dim da As New SqlDataAdapter(SQLText_OUT, gConString)
                DS_Check.Clear()
                DS_Check.Reset()
                da.Fill(DS_Check)
                If DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString.Trim.Length > 0 Then
                    sError = sError & DS_Check.Tables(0).Rows(0).Item("ERRORS_OUT").ToString
                End If
            Next

        Catch exError As Exception
            sError = "!" & exError.ToString
        End Try
        Return sError
    End Function


#End Region

#End Region

#End Region

End Module
