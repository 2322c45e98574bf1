' Saves groups of items from a loaded document through stored procedures: partner rows of table
' IN_PART, confirming-document certificates (SPR_CONFIRM) and rouble certificates (SPR_RUB). The
' load items carry NameTable, NameColumn and Row, and the *_INSERT_UPDATE routines split them into
' one group per Row number before handing each group to a single-record routine. The routines that
' run SQL build an EXECUTE text or command on the shared gConString and close it in Finally. They
' write any failure to the load report through WriteTab and WriteRow on sw and return a failure
' value instead of throwing. The delete routines remove a certificate by SPR_ID.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Imports ClosedXML

Partial Module IMPORT_EXPORT_DATA


    ''' <summary>
    ''' Returns 2 when there are no IN_PART items or any InPartInsert call failed. Otherwise the
    ''' value comes from the last row processed: 0 if it was inserted, 1 if it already had a partner
    ''' id. arDOG_IN_PART_ID must already be allocated, because UBound on Nothing throws.
    ''' </summary>
    Private Function IN_PART_INSERT_UPDATE(
                                          ByVal arLoad_DOC() As strLoad_Document,
                                          ByVal sN_PS As String,
                                          ByVal sw As StreamWriter,
                                          ByVal intRESIDENT_ID As Integer,
                                          ByVal NPP_DOC As String,
                                          ByRef arDOG_IN_PART_ID() As IN_PART_ID_FOR_DOGOVOR,
                                          ByRef intPARTNER_ID As Integer
                                          ) As Integer

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim iN_PART_ID As Integer

        Dim intNN = -1
        Dim sNameTable = "IN_PART"
        Dim strOne_IN_PART() As strLoad_Document
        Dim iPARTNER_ID As Integer = -1
        Dim dsGet_IN_PART_ID As New DataSet
        Dim intPARTNER_ID_TEK As Integer

        ' first takes the Row of the first IN_PART item met, not the smallest, and last takes the
        ' largest. With no IN_PART items they stay 0 and -1, so the row loop below never runs.
        Dim first As Integer = 0
        Dim last As Integer = -1
        Dim blnErr As Boolean = False

        ReDim strOne_IN_PART(0)

        IN_PART_INSERT_UPDATE = 2

        For j = 0 To arLoad_DOC.Length - 1

            If arLoad_DOC(j).NameTable = sNameTable Then

                If first = 0 Then
                    first = arLoad_DOC(j).Row
                End If

                If arLoad_DOC(j).Row > last Then
                    last = arLoad_DOC(j).Row
                End If

            End If

        Next

        ' Each pass gathers every IN_PART item with Row = k into strOne_IN_PART and reads its
        ' PARTNER_ID, so items of one row need not sit next to each other in arLoad_DOC.
        For k = first To last

            iPARTNER_ID = -1
            intNN = -1


            ' ReDim Preserve to -1 empties the buffer, so items from the previous row cannot leak
            ' into this group.
            ReDim Preserve strOne_IN_PART(-1)

            For j = 0 To arLoad_DOC.Length - 1

                If (arLoad_DOC(j).NameTable = sNameTable) And (arLoad_DOC(j).Row = k) Then

                    intNN += 1
                    ReDim Preserve strOne_IN_PART(intNN)

                    strOne_IN_PART(intNN) = arLoad_DOC(j)

                    ' ValueForSQL is the SQL text of the value, so a NULL partner is the literal
                    ' "NULL". With Option Strict Off, assigning it to an Integer converts the text
                    ' implicitly.
                    If (arLoad_DOC(j).NameColumn = "PARTNER_ID") And (arLoad_DOC(j).ValueForSQL <> "NULL") Then
                        'РЕЗИДЕНТ
                        iPARTNER_ID = arLoad_DOC(j).ValueForSQL
                    End If

                End If

            Next

            ' PARTNER_ID = 0 marks a partner that must be created. Any other value goes to the
            ' Else branch, including the -1 kept when the row has no PARTNER_ID item or it is
            ' NULL.
            If iPARTNER_ID = 0 Then

                If InPartInsert(strOne_IN_PART, NPP_DOC, sw, intRESIDENT_ID, arDOG_IN_PART_ID) <= 0 Then
                    IN_PART_INSERT_UPDATE = 2
                    blnErr = True
                Else
                    IN_PART_INSERT_UPDATE = 0
                    ' Only the group that starts at Row 1 may set intPARTNER_ID, and only while
                    ' the caller still holds 0. The id is then read from the first entry that
                    ' InPartInsert filled in.
                    If (intPARTNER_ID = 0) And (strOne_IN_PART(0).Row = 1) Then
                        'на уровне сервера был добавлен РЕЗИДЕНТ
                        intPARTNER_ID = arDOG_IN_PART_ID(0).PARTNER_ID
                    End If
                End If

            Else

                ' An existing partner needs no insert. Its id is appended to arDOG_IN_PART_ID so
                ' the caller receives every partner in row order.
                ReDim Preserve arDOG_IN_PART_ID(UBound(arDOG_IN_PART_ID) + 1)
                arDOG_IN_PART_ID(UBound(arDOG_IN_PART_ID)).PARTNER_ID = iPARTNER_ID
                IN_PART_INSERT_UPDATE = 1

            End If

        Next

        ' A later successful row overwrites the return value with 0 or 1, so blnErr restores 2 if
        ' any row failed earlier.
        If blnErr Then IN_PART_INSERT_UPDATE = 2

    End Function


    ''' <summary>
    ''' Returns True on success. intSPR_ID is ByRef, but this routine never assigns it.
    ''' </summary>
    Private Function Spr_ConfirmInsert(
                            ByVal arLoad_DOC() As strLoad_Document,
                            ByVal sw As StreamWriter,
                            ByVal intRESIDENT_ID As Integer,
                            ByVal intPS_ID As Integer,
                            ByRef intSPR_ID As Integer,
                            ByVal intDOG_ID As Integer,
                            ByVal intDOG_NPP As Integer,
                            ByVal sNPP As String
                            ) As Boolean

        Dim i As Integer
        Dim dsInsertUD As New DataSet
        Dim sSQL As String = ""

        sSQL = "EXECUTE SPR_CONFIRM_INSERT"
        sSQL = sSQL & " @BANK_ID	        = " & gBANK_ID.ToString & ", "
        sSQL = sSQL & " @RESIDENT_ID      = " & intRESIDENT_ID.ToString & ", "
        ' A PS_ID of 0 or less is sent as NULL. The two certificate dates come from module-level
        ' strings, and a blank one is also sent as NULL.
        sSQL = sSQL & " @PS_ID            = " & VB.IIf(intPS_ID <= 0, "NULL", intPS_ID.ToString) & ", "
        sSQL = sSQL & " @UID			    = " & BCCAS.Current.User.UID.ToString & ", "
        ' D_LOAD is the current local time, first formatted as dd.MM.yyyy HH:mm:ss and then
        ' converted by FormatDateForSQL3.
        sSQL = sSQL & " @D_LOAD           = " & FormatDateForSQL3(VB.Format(Date.Now, "dd.MM.yyyy HH:mm:ss")) & ", "
        sSQL = sSQL & " @D_PRED_BANK      = " & VB.IIf(sD_PRED_BANK_SPR_CONFIRM.Trim.Length = 0, "NULL", FormatDateForSQL(sD_PRED_BANK_SPR_CONFIRM)) & ", "
        sSQL = sSQL & " @D_ACCEPT         = " & VB.IIf(sD_ACCEPT_SPR_CONFIRM.Trim.Length = 0, "NULL", FormatDateForSQL(sD_ACCEPT_SPR_CONFIRM)) & ", "

        For i = 0 To arLoad_DOC.Length - 1

            ' ValueForSQL is spliced into the statement as it stands, so it must already be valid
            ' SQL literal text. The NPP field is left out of the list.
            If (arLoad_DOC(i).NameTable = "SPR_CONFIRM") And (arLoad_DOC(i).NameField <> "NPP") Then
                sSQL = sSQL & " @" & arLoad_DOC(i).NameColumn & " = " & arLoad_DOC(i).ValueForSQL & ","
            End If

            ' When PRIZ_138 is 1 or 2, DIRECTION is sent as NULL. This check applies to any item
            ' with that column name, whatever its table.
            If (arLoad_DOC(i).NameColumn = "PRIZ_138") And
               ((arLoad_DOC(i).Value = "1") Or (arLoad_DOC(i).Value = "2")) Then
                sSQL = sSQL & " @DIRECTION  = NULL, "
            End If

        Next

        ' Every parameter above ends with a comma, so @RC must come last to close the list.
        sSQL = sSQL & "@RC = 0"

        Try
            Dim cmd As New SqlDataAdapter(sSQL, gConString)

            dsInsertUD.Clear()
            dsInsertUD.Reset()
            ' Fill opens and closes the connection itself. If the procedure returns no result set,
            ' Tables(0) throws, and the Catch reports it.
            cmd.Fill(dsInsertUD)

            ' The procedure reports through its first result row: RC is the status and ERR_MSG is
            ' the text written to the report when RC is nonzero.
            If dsInsertUD.Tables(0).Rows(0)("RC") <> 0 Then

                Dim serror_msg As String = dsInsertUD.Tables(0).Rows(0)("ERR_MSG").ToString()

                WriteTab(sw)
                WriteRow(sw, serror_msg & " Загрузка ПД порядковый № " & sNPP & " прервана.")

                Spr_ConfirmInsert = False
                Exit Function
            End If

        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, ex.ToString & " Загрузка ПД порядковый № " & sNPP & " прервана.")

            Spr_ConfirmInsert = False
            Exit Function
        Finally
            gConString.Close()
        End Try

        Spr_ConfirmInsert = True

    End Function

    ''' <summary>
    ''' Works like Spr_ConfirmInsert but calls XML_LOAD_SPR_CONFIRM_DT, which ends with the extra
    ''' WARN_MSG and ERROR_MSG parameters.
    ''' </summary>
    Private Function Spr_ConfirmInsertDT(
                                    ByVal arLoad_DOC() As strLoad_Document,
                                    ByVal sw As StreamWriter,
                                    ByVal intRESIDENT_ID As Integer,
                                    ByVal intPS_ID As Integer,
                                    ByVal intSPR_ID As Integer,
                                    ByVal intDOG_ID As Integer,
                                    ByVal intDOG_NPP As Integer,
                                    ByVal sNPP As String
                                    ) As Boolean

        Dim i As Integer
        Dim dsInsertUD As New DataSet
        Dim sSQL As String = ""

        sSQL = "EXECUTE XML_LOAD_SPR_CONFIRM_DT"
        sSQL = sSQL & " @BANK_ID	                = " & gBANK_ID.ToString & ", "
        sSQL = sSQL & " @RESIDENT_ID               = " & intRESIDENT_ID.ToString & ", "
        sSQL = sSQL & " @PS_ID                    = " & VB.IIf(intPS_ID <= 0, "NULL", intPS_ID.ToString) & ", "
        sSQL = sSQL & " @D_PRED_BANK              = " & VB.IIf(sD_PRED_BANK_SPR_CONFIRM.Trim.Length = 0, "NULL", FormatDateForSQL(sD_PRED_BANK_SPR_CONFIRM)) & ", "
        sSQL = sSQL & " @D_ACCEPT                 = " & VB.IIf(sD_ACCEPT_SPR_CONFIRM.Trim.Length = 0, "NULL", FormatDateForSQL(sD_ACCEPT_SPR_CONFIRM)) & ", "
        sSQL = sSQL & " @UID			            = " & BCCAS.Current.User.UID.ToString & ", "

        For i = 0 To arLoad_DOC.Length - 1

            ' PD_ID is excluded here as well as NPP, so whatever value the load holds for it never
            ' reaches the procedure.
            If (arLoad_DOC(i).NameTable = "SPR_CONFIRM") And (arLoad_DOC(i).NameField <> "NPP") And (arLoad_DOC(i).NameColumn <> "PD_ID") Then
                sSQL = sSQL & " @" & arLoad_DOC(i).NameColumn & " = " & arLoad_DOC(i).ValueForSQL & ","
            End If

            If (arLoad_DOC(i).NameColumn = "PRIZ_138") And
               ((arLoad_DOC(i).Value = "1") Or (arLoad_DOC(i).Value = "2")) Then
                sSQL = sSQL & " @DIRECTION  = NULL, "
            End If

        Next

        sSQL = sSQL & "@RC = 0, "
        sSQL = sSQL & "@WARN_MSG = '', "
        sSQL = sSQL & "@ERROR_MSG = '' "

        Try
            Dim cmd As New SqlDataAdapter(sSQL, gConString)

            dsInsertUD.Clear()
            dsInsertUD.Reset()
            cmd.Fill(dsInsertUD)

            ' Only RC 10 has its own text. Any other nonzero code writes a line holding just the
            ' closing sentence.
            If dsInsertUD.Tables(0).Rows(0)("RC") <> 0 Then

                Dim sError_Msg As String = ""

                Dim RC As Integer = dsInsertUD.Tables(0).Rows(0)("RC")
                Select Case RC
                    Case 10
                        sError_Msg = "Ошибка при добавлении ПД."
                End Select

                WriteTab(sw)
                WriteRow(sw, sError_Msg & " Загрузка ПД порядковый № " & sNPP & " прервана.")

                ' ERROR_MSG is looked for in the first and second result sets, each in its own
                ' Try. A missing table or column is then skipped without stopping the report.
                Try
                    If IsDBNull(dsInsertUD.Tables(0).Rows(0)("ERROR_MSG")) = False Then
                        WriteRow(sw, dsInsertUD.Tables(0).Rows(0)("ERROR_MSG").ToString)
                    End If
                Catch ex As Exception

                End Try

                Try
                    If IsDBNull(dsInsertUD.Tables(1).Rows(0)("ERROR_MSG")) = False Then
                        WriteRow(sw, dsInsertUD.Tables(1).Rows(0)("ERROR_MSG").ToString)
                    End If
                Catch ex As Exception

                End Try


                Spr_ConfirmInsertDT = False
                Exit Function

            End If

        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, ex.ToString & " Загрузка ПД порядковый № " & sNPP & " прервана.")

            Spr_ConfirmInsertDT = False
            Exit Function
        Finally
            gConString.Close()
        End Try

        Spr_ConfirmInsertDT = True

    End Function

    ''' <summary>
    ''' Deletes certificate intSPR_ID of PS_ID through SPR_CONFIRM_DELETE. Returns True only when
    ''' the first result row has RC = 0.
    ''' </summary>
    Private Function Spr_Confirm_Delete_Befor_Load(
                                            ByVal sw As StreamWriter,
                                            ByVal intRESIDENT_ID As Integer,
                                            ByVal intPS_ID As Integer,
                                            ByVal intSPR_ID As Integer
                                            ) As Boolean

        Dim dsDel As New DataSet

        Try
            ' The ids are Integers formatted with ToString, so this concatenated text contains
            ' only digits in the value positions.
            Dim cmd As New SqlDataAdapter("EXECUTE SPR_CONFIRM_DELETE  @BANK_ID     = " & gBANK_ID.ToString & _
                                          ", @RESIDENT_ID = " & intRESIDENT_ID.ToString & _
                                          ", @SPR_ID      = " & intSPR_ID.ToString & _
                                          ", @PS_ID       = " & intPS_ID.ToString & _
                                          ", @UID		   = " & BCCAS.Current.User.UID.ToString & _
                                          ", @RC          = 0", gConString)
            dsDel.Clear()
            dsDel.Reset()
            cmd.Fill(dsDel)


            If dsDel.Tables(0).Rows(0)("RC") <> 0 Then

                Dim sError_Msg As String = ""

                ' A code not listed leaves sError_Msg empty, and an empty line is written to the
                ' report.
                Select Case dsDel.Tables(0).Rows(0)("RC")
                    Case 10
                        sError_Msg = "Ошибка при удалении справки о подтверждающих документах."
                    Case 30
                        sError_Msg = "Ошибка при удалении ссылок в таблице нарушений."
                    Case 50
                        sError_Msg = "Ошибка при удалении ссылок на графические документы."
                    Case 65
                        sError_Msg = "Удаление невозможно - записи (одна из записей) закрыты для редактирования."
                    Case 100
                        sError_Msg = "Ошибка регистрации события."
                    Case 250
                        sError_Msg = "Ошибка при удалении ссылок в Журнале регистрации входящих и исходящих документов валютного контроля."
                    Case 300
                        sError_Msg = "Удаление невозможно - в справке есть ПД с распределением на Платежи."
                End Select

                WriteTab(sw)
                WriteRow(sw, sError_Msg)

                Spr_Confirm_Delete_Befor_Load = False
                Exit Function

            End If

        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, ex.ToString)

            Spr_Confirm_Delete_Befor_Load = False
            Exit Function
        Finally
            gConString.Close()
        End Try

        Spr_Confirm_Delete_Befor_Load = True

    End Function

    ''' <summary>
    ''' Same pattern as Spr_Confirm_Delete_Befor_Load for SPR_RUB_DELETE, without PS_ID and with its
    ''' own list of codes.
    ''' </summary>
    Private Function Spr_Rub_Delete_Befor_Load(
                                            ByVal sw As StreamWriter,
                                            ByVal intRESIDENT_ID As Integer,
                                            ByVal intSPR_ID As Integer) As Boolean

        Dim dsDel As New DataSet
        Try
            Dim cmd As New SqlDataAdapter("EXECUTE SPR_RUB_DELETE  @BANK_ID     = " & gBANK_ID.ToString & _
                                          ", @RESIDENT_ID = " & intRESIDENT_ID.ToString & _
                                          ", @SPR_ID      = " & intSPR_ID.ToString & _
                                          ", @UID		   = " & BCCAS.Current.User.UID.ToString & _
                                          ", @RC          = 0", gConString)
            dsDel.Clear()
            dsDel.Reset()
            cmd.Fill(dsDel)

            If dsDel.Tables(0).Rows(0)("RC") <> 0 Then

                Dim sError_Msg As String = ""

                Select Case dsDel.Tables(0).Rows(0)("RC")
                    Case 10
                        sError_Msg = "Ошибка при удалении справки о поступлении валюты РФ."
                    Case 30
                        sError_Msg = "Ошибка при удалении ссылок в таблице нарушений."
                    Case 50
                        sError_Msg = "Ошибка при удалении ссылок на графические документы."
                    Case 250
                        sError_Msg = "Ошибка при удалении ссылок в Журнале регистрации входящих и исходящих документов валютного контроля."
                    Case 65
                        sError_Msg = "Удаление невозможно - записи (одна из записей) закрыты для редактирования."
                    Case 100
                        sError_Msg = "Ошибка регистрации события."
                End Select

                WriteTab(sw)
                WriteRow(sw, sError_Msg)

                Spr_Rub_Delete_Befor_Load = False
                Exit Function

            End If

        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, ex.ToString)

            Spr_Rub_Delete_Befor_Load = False
            Exit Function
        Finally
            gConString.Close()
        End Try

        Spr_Rub_Delete_Befor_Load = True

    End Function

    ''' <summary>
    ''' Returns 2 when there are no SPR_RUB items, when intSPR_ID is not positive, or when an insert
    ''' fails. Otherwise it returns 1 if intSPR_NPP is positive and 0 if it is not.
    ''' </summary>
    Private Function SPR_RUB_INSERT_UPDATE(
                              ByVal arLoad_DOC() As strLoad_Document,
                              ByVal sw As StreamWriter,
                              ByVal intRESIDENT_ID As Integer,
                              ByVal intSCHET_ID As Integer,
                              ByVal intSPR_ID As Integer,
                              ByVal intSPR_NPP As Integer,
                              ByVal iTypeLoad As Integer
                              ) As Integer

        Dim i, j, k As Integer

        Dim last As Integer = 0
        Dim nn = -1
        Dim sNameTable = "SPR_RUB"
        Dim strOne_SPR_RUB() As strLoad_Document

        ReDim strOne_SPR_RUB(0)

        SPR_RUB_INSERT_UPDATE = 2

        ' Only the largest Row is tracked, and rows are then walked from 1 upward. Items with Row
        ' 0 or a negative Row are never inserted.
        For j = 0 To arLoad_DOC.Length - 1

            If (arLoad_DOC(j).NameTable = sNameTable) Then

                If arLoad_DOC(j).Row > last Then
                    last = arLoad_DOC(j).Row
                End If

            End If

        Next

        For k = 1 To last

            nn = -1

            ' 1 - 1 resizes the buffer to one slot, and the first matching item below overwrites
            ' slot 0.
            ReDim Preserve strOne_SPR_RUB(1 - 1)

            For j = 0 To arLoad_DOC.Length - 1

                If (arLoad_DOC(j).NameTable = sNameTable) And (arLoad_DOC(j).Row = k) Then

                    nn += 1
                    ReDim Preserve strOne_SPR_RUB(nn)

                    strOne_SPR_RUB(nn) = arLoad_DOC(j)

                End If

            Next

            ' The first failed insert stops the loop at once, so later rows are not loaded. The
            ' group index k is passed as the ordinal number shown in the report.
            If intSPR_ID > 0 Then
                If Spr_RubInsert(strOne_SPR_RUB, sw, intRESIDENT_ID, intSCHET_ID, intSPR_ID, k.ToString) = False Then
                    SPR_RUB_INSERT_UPDATE = 2
                    Exit Function
                Else
                    If (intSPR_NPP > 0) Then
                        SPR_RUB_INSERT_UPDATE = 1
                    Else
                        SPR_RUB_INSERT_UPDATE = 0
                    End If
                End If
            Else
                ' intSPR_ID does not change inside the loop, so in this case every row writes this
                ' message and the result stays 2.
                WriteTab(sw)
                WriteRow(sw, "Логическая проверка на сервере выполнилась с ошибками, не определен SPR_ID. Загрузка ПВРФ  порядковый № " & k.ToString & " прервана.")
                SPR_RUB_INSERT_UPDATE = 2
            End If

        Next

    End Function

    ''' <summary>
    ''' Inserts one SPR_RUB group and returns True when the procedure reports RC = 0.
    ''' </summary>
    Private Function Spr_RubInsert(
                            ByVal arLoad_DOC() As strLoad_Document,
                            ByVal sw As StreamWriter,
                            ByVal intRESIDENT_ID As Integer,
                            ByVal intSCHET_ID As Integer,
                            ByVal intSPR_ID As Integer,
                            ByVal sNPP As String) As Boolean

        Dim i As Integer
        Dim dsInsertUD As New DataSet
        Dim sSQL As String = ""

        sSQL = "EXECUTE SPR_RUB_INSERT"
        sSQL = sSQL & " @BANK_ID	        = " & gBANK_ID.ToString & ", "
        sSQL = sSQL & " @RESIDENT_ID      = " & intRESIDENT_ID.ToString & ", "
        ' A SCHET_ID of 0 or less is sent as NULL, and a blank sD_PRED_BANK_SPR_RUB is sent as
        ' NULL too.
        sSQL = sSQL & " @SCHET_ID         = " & VB.IIf(intSCHET_ID <= 0, "NULL", intSCHET_ID.ToString) & ", "
        sSQL = sSQL & " @UID		        = " & BCCAS.Current.User.UID.ToString & ", "
        sSQL = sSQL & " @D_LOAD           = " & FormatDateForSQL3(VB.Format(Date.Now, "dd.MM.yyyy HH:mm:ss")) & ", "
        sSQL = sSQL & " @D_PRED_BANK      = " & VB.IIf(sD_PRED_BANK_SPR_RUB.Trim.Length = 0, "NULL", FormatDateForSQL(sD_PRED_BANK_SPR_RUB)) & ", "

        For i = 0 To arLoad_DOC.Length - 1

            If (arLoad_DOC(i).NameTable = "SPR_RUB") Then
                Select Case arLoad_DOC(i).NameColumn
                    ' The loaded SPR_ID and NPP values are ignored. SPR_ID comes from intSPR_ID,
                    ' and NPP comes from DEF_SPR_RUB_NPP_BY_SPR_ID.
                    Case "SPR_ID"
                        If intSPR_ID > 0 Then
                            sSQL = sSQL & " @SPR_ID  = " & intSPR_ID.ToString & ", "
                        Else
                            sSQL = sSQL & " @SPR_ID  = NULL, "
                        End If
                    Case "NPP"
                        If intSPR_ID > 0 Then
                            ' This lookup runs while the text is built, outside the Try, so
                            ' anything it throws reaches the caller rather than the report.
                            sSQL = sSQL & " @NPP  = " & DEF_SPR_RUB_NPP_BY_SPR_ID(intRESIDENT_ID, intSPR_ID).ToString & ", "
                        Else
                            sSQL = sSQL & " @NPP  = NULL, "
                        End If

                    Case Else
                        sSQL = sSQL & " @" & arLoad_DOC(i).NameColumn & " = " & arLoad_DOC(i).ValueForSQL & ","

                End Select
            End If

        Next

        sSQL = sSQL & "@RC = 0"


        Try
            Dim cmd As New SqlDataAdapter(sSQL, gConString)

            dsInsertUD.Clear()
            dsInsertUD.Reset()
            cmd.Fill(dsInsertUD)


            ' Codes 10 to 130 each map to their own text. Any other nonzero RC writes only the
            ' closing sentence with sNPP.
            If dsInsertUD.Tables(0).Rows(0)("RC") <> 0 Then

                Dim sError_Msg As String = ""

                Select Case dsInsertUD.Tables(0).Rows(0)("RC")
                    Case 10
                        sError_Msg = "Ошибка при добавлении ПВРФ."
                    Case 40
                        sError_Msg = "Код валюты документа отсутствует в справочнике."
                    Case 50
                        sError_Msg = "Код операции отсутствует в справочнике."
                    Case 60
                        sError_Msg = "Ошибка добавления уполномоченного лица Клиента Банка."
                    Case 70
                        sError_Msg = "Ошибка добавления уполномоченного лица Банка."
                    Case 100
                        sError_Msg = "Ошибка регистрации события."
                    Case 130
                        sError_Msg = "Дублирование порядковых номеров справки и записи в справке."
                End Select

                WriteTab(sw)
                WriteRow(sw, sError_Msg & " Загрузка ПВРФ порядковый № " & sNPP & " прервана.")

                Spr_RubInsert = False
                Exit Function

            End If

        Catch ex As Exception
            WriteTab(sw)
            WriteRow(sw, ex.ToString & " Загрузка ПВРФ порядковый № " & sNPP & " прервана.")

            Spr_RubInsert = False
            Exit Function
        Finally
            gConString.Close()
        End Try

        Spr_RubInsert = True

    End Function


End Module
