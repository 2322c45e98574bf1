' Validates XML import rows for the currency-operation reference, the rouble reference and the
' residents table by sending them to server stored procedures, and loads the import settings from
' TUNER_DATA. Each check turns the parsed items of arLoad_DOC into named parameters of one EXECUTE
' text per row and fills DS_Check with the procedure's result. It writes ids returned by the
' server back into the same array elements, so the caller sees them after the call. Messages come
' back as one string, and a leading "!" marks a blocking error. ReadTunerData fills the
' module-level mode and flag fields.
Imports BCCAS
Imports BCCAS.Data
Imports ClosedXML
Imports ClosedXML.Excel
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Xml

Partial Module IMPORT_EXPORT_DATA

  ' Параметры импорта XML из TUNER DATA

  Private Function CheckLogicOnServerSPR_VAL_OPR(ByVal arLoad_DOC() As strLoad_Document, ByRef DS_Check As DataSet, ByVal intRESIDENT_ID As Integer, ByRef intSPR_ID As Integer, ByRef intSPR_NPP As Integer, ByVal intSCHET_ID As Integer, ByVal SCHET_KODV As String) As String
    ' Runs XML_LOAD_SPR_VAL_OPR once for each row number from 1 to the highest SPR_VAL_OPR row and
    ' joins the server messages. intSPR_ID and intSPR_NPP are set only while they are still
    ' negative, so the caller must pass a negative value to receive them.
    Dim strSQL, strSQL_tmp, strSQL_End As String
    strSQL_tmp = ""
    strSQL_End = ""

    Dim i, k As Integer
    Dim k_Max As Integer = 0
    Dim sNameTable As String = "SPR_VAL_OPR"
    Dim fIsError As Boolean = False
    Dim strMess As String = ""

    Try
      CheckLogicOnServerSPR_VAL_OPR = ""

      ' k_Max ends as the largest Row of any SPR_VAL_OPR item, or 0 when there is none; in that
      ' case no procedure call is made and the result is "".
      For i = 0 To arLoad_DOC.Length - 1
        If arLoad_DOC(i).NameTable = sNameTable Then
          If arLoad_DOC(i).Row > k_Max Then k_Max = arLoad_DOC(i).Row
        End If
      Next

      strSQL = "EXECUTE XML_LOAD_SPR_VAL_OPR" &
               " @BANK_ID	          = " & gBANK_ID.ToString & ", "

      ' RESIDENT_ID becomes NULL for 0 or less, but SCHET_ID only for less than 0, so a SCHET_ID
      ' of 0 is sent as 0.
      strSQL += " @RESIDENT_ID       = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "
      strSQL += " @SCHET_ID          = " & IIf(intSCHET_ID < 0, "NULL", intSCHET_ID.ToString) & ", "
      ' Single quotes are doubled so the code stays one SQL string literal; a blank code is sent
      ' as NULL.
      strSQL += " @SCHET__KODV       = " & IIf(SCHET_KODV.Trim.Length = 0, "NULL", "'" & SCHET_KODV.Replace("'", "''") & "'") & ", "
      strSQL += " @SPR_VAL_OPR__D_PRED_BANK       = " & IIf(sD_PRED_BANK_SPR_VAL_OPR.Trim.Length = 0, "NULL", FormatDateForSQL(sD_PRED_BANK_SPR_VAL_OPR)) & ", "
      ' No leading comma is needed because every row parameter added below already ends with one.
      strSQL_End += " @ERRORS_OUT = NULL"

      For k = 1 To k_Max
        strSQL_tmp = ""

        For i = 0 To arLoad_DOC.Length - 1
          ' For row 2, the filter takes the SPR_VAL_OPR, PS and SCHET items whose Row is 2. It
          ' matches on NameField, which also serves as the parameter name, and SPR_VAL_OPR__NPP is
          ' left out. A row number with no items still makes a call with only the fixed
          ' parameters.
          If ((arLoad_DOC(i).NameTable = sNameTable) Or
              (arLoad_DOC(i).NameTable = "PS") Or
              (arLoad_DOC(i).NameTable = "SCHET")) And
              (arLoad_DOC(i).Row = k) And
              arLoad_DOC(i).NameField <> "SPR_VAL_OPR__NPP" Then
            strSQL_tmp += " @" & arLoad_DOC(i).NameField & " = " & arLoad_DOC(i).ValueForSQL & ","
          End If
        Next

        Dim adapter_check As New SqlClient.SqlDataAdapter(strSQL & strSQL_tmp & strSQL_End, gConString)

        ' Reset removes the tables and schema of the previous row, so Tables(0) below always
        ' belongs to this call's result.
        DS_Check.Clear()
        DS_Check.Reset()
        adapter_check.Fill(DS_Check)

        strMess = DS_Check.Tables(0).Rows(0)("ERRORS_OUT").ToString.Trim

        ' The first non-null SPR_ID and NPP are kept; later rows do not overwrite them once they
        ' are 0 or more.
        If (Not IsDBNull(DS_Check.Tables(0).Rows(0)("SPR_ID"))) And (intSPR_ID < 0) Then intSPR_ID = DS_Check.Tables(0).Rows(0)("SPR_ID")
        If (Not IsDBNull(DS_Check.Tables(0).Rows(0)("NPP"))) And (intSPR_NPP < 0) Then intSPR_NPP = DS_Check.Tables(0).Rows(0)("NPP")

        If strMess.Length > 0 Then
          ' strMess is already trimmed, so "!Wrong code" becomes "Wrong code" and marks the whole
          ' result as an error. Messages are joined with no separator.
          If strMess.Substring(0, 1) = "!" Then
            strMess = strMess.Trim.Substring(1, strMess.Trim.Length - 1)
            fIsError = True
          End If
          CheckLogicOnServerSPR_VAL_OPR += strMess

        End If

        ' The returned ids are written into this row's SPR_VAL_OPR items, matched by NameColumn.
        ' The array is shared with the caller, so later steps see the server values, and NULL when
        ' the server returned none.
        For i = 0 To arLoad_DOC.Length - 1
          If (arLoad_DOC(i).NameTable = sNameTable) And (arLoad_DOC(i).Row = k) Then
            Select Case arLoad_DOC(i).NameColumn.Trim
              Case "SPR_ID"
                If Not IsDBNull(DS_Check.Tables(0).Rows(0)("SPR_ID")) Then
                  arLoad_DOC(i).ValueForSQL = DS_Check.Tables(0).Rows(0)("SPR_ID").ToString
                Else
                  arLoad_DOC(i).ValueForSQL = "NULL"
                End If
              Case "PS_ID"
                If Not IsDBNull(DS_Check.Tables(0).Rows(0)("PS_ID")) Then
                  arLoad_DOC(i).ValueForSQL = DS_Check.Tables(0).Rows(0)("PS_ID").ToString
                Else
                  arLoad_DOC(i).ValueForSQL = "NULL"
                End If
              Case "SCHET_ID"
                If Not IsDBNull(DS_Check.Tables(0).Rows(0)("SCHET_ID")) Then
                  arLoad_DOC(i).ValueForSQL = DS_Check.Tables(0).Rows(0)("SCHET_ID").ToString
                Else
                  arLoad_DOC(i).ValueForSQL = "NULL"
                End If
              Case Else
            End Select
          End If
        Next


      Next

      ' With rows returning "!A" and "B", the result is "!AB", so one blocking row flags the whole
      ' result.
      If fIsError Then CheckLogicOnServerSPR_VAL_OPR = "!" & CheckLogicOnServerSPR_VAL_OPR

    Catch ex As Exception
      ' Any exception replaces the messages gathered so far with "!" and the full exception text.
      CheckLogicOnServerSPR_VAL_OPR = "!" & ex.ToString
    End Try
  End Function

  ''' <summary>
  ''' Follows the same row loop as the SPR_VAL_OPR check but calls XML_LOAD_SPR_RUB. It has no
  ''' account-code parameter, sends SPR_RUB and PS items, and writes SPR_ID, NPP and PS_ID back.
  ''' </summary>
  Private Function CheckLogicOnServerSPR_RUB(ByVal arLoad_DOC() As strLoad_Document, ByRef DS_Check As DataSet, ByVal intRESIDENT_ID As Integer, ByVal intSCHET_ID As Integer, ByRef intSPR_ID As Integer, ByRef intSPR_NPP As Integer) As String
    Dim strSQL, strSQL_tmp, strSQL_End As String
    strSQL_tmp = ""
    strSQL_End = ""

    Dim i, k As Integer
    Dim k_Max As Integer = 0
    Dim sNameTable As String = "SPR_RUB"
    Dim fIsError As Boolean = False
    Dim strMess As String = ""

    Try
      CheckLogicOnServerSPR_RUB = ""

      For i = 0 To arLoad_DOC.Length - 1
        If arLoad_DOC(i).NameTable = sNameTable Then
          If arLoad_DOC(i).Row > k_Max Then k_Max = arLoad_DOC(i).Row
        End If
      Next

      strSQL = "EXECUTE XML_LOAD_SPR_RUB" &
               " @BANK_ID	       = " & gBANK_ID.ToString & ", "

      strSQL += " @RESIDENT_ID    = " & IIf(intRESIDENT_ID <= 0, "NULL", intRESIDENT_ID.ToString) & ", "
      ' As above, SCHET_ID is sent as NULL only when it is below 0.
      strSQL += " @SCHET_ID       = " & IIf(intSCHET_ID < 0, "NULL", intSCHET_ID.ToString) & ", "
      strSQL += " @SPR_RUB__D_PRED_BANK   = " & IIf(sD_PRED_BANK_SPR_RUB.Trim.Length = 0, "NULL", FormatDateForSQL(sD_PRED_BANK_SPR_RUB)) & ", "
      strSQL_End += " @ERRORS_OUT = NULL"  ' Этот выходной параметр в хранимой  процедуре всех таблиц общий

      For k = 1 To k_Max
        strSQL_tmp = ""

        For i = 0 To arLoad_DOC.Length - 1
          ' Unlike the SPR_VAL_OPR check, no NPP field is excluded here, so any NPP item of the
          ' row is sent as a parameter too.
          If (arLoad_DOC(i).NameTable = sNameTable Or arLoad_DOC(i).NameTable = "PS") And arLoad_DOC(i).Row = k Then
            strSQL_tmp += " @" & arLoad_DOC(i).NameField & " = " & arLoad_DOC(i).ValueForSQL & ","
          End If
        Next

        Dim adapter_check As New SqlClient.SqlDataAdapter(strSQL & strSQL_tmp & strSQL_End, gConString)

        DS_Check.Clear()
        DS_Check.Reset()
        adapter_check.Fill(DS_Check)

        strMess = DS_Check.Tables(0).Rows(0)("ERRORS_OUT").ToString.Trim

        If (Not IsDBNull(DS_Check.Tables(0).Rows(0)("SPR_ID"))) And (intSPR_ID < 0) Then intSPR_ID = DS_Check.Tables(0).Rows(0)("SPR_ID")
        If (Not IsDBNull(DS_Check.Tables(0).Rows(0)("NPP"))) And (intSPR_NPP < 0) Then intSPR_NPP = DS_Check.Tables(0).Rows(0)("NPP")

        If strMess.Length > 0 Then
          If strMess.Substring(0, 1) = "!" Then
            strMess = strMess.Trim.Substring(1, strMess.Trim.Length - 1)
            fIsError = True
          End If
          CheckLogicOnServerSPR_RUB += strMess

        End If

        For i = 0 To arLoad_DOC.Length - 1
          If (arLoad_DOC(i).NameTable = sNameTable) And (arLoad_DOC(i).Row = k) Then
            Select Case arLoad_DOC(i).NameColumn.Trim
              Case "SPR_ID"
                If Not IsDBNull(DS_Check.Tables(0).Rows(0)("SPR_ID")) Then
                  arLoad_DOC(i).ValueForSQL = DS_Check.Tables(0).Rows(0)("SPR_ID").ToString
                Else
                  arLoad_DOC(i).ValueForSQL = "NULL"
                End If
              ' NPP is written back here as well as SPR_ID and PS_ID. An item's ValueForSQL
              ' becomes "NULL" when the server returned no value.
              Case "NPP"
                If Not IsDBNull(DS_Check.Tables(0).Rows(0)("NPP")) Then
                  arLoad_DOC(i).ValueForSQL = DS_Check.Tables(0).Rows(0)("NPP").ToString
                Else
                  arLoad_DOC(i).ValueForSQL = "NULL"
                End If
              Case "PS_ID"
                If Not IsDBNull(DS_Check.Tables(0).Rows(0)("PS_ID")) Then
                  arLoad_DOC(i).ValueForSQL = DS_Check.Tables(0).Rows(0)("PS_ID").ToString
                Else
                  arLoad_DOC(i).ValueForSQL = "NULL"
                End If
              Case Else
            End Select
          End If
        Next

      Next

      If fIsError Then CheckLogicOnServerSPR_RUB = "!" & CheckLogicOnServerSPR_RUB

    Catch ex As Exception
      CheckLogicOnServerSPR_RUB = "!" & ex.ToString
    End Try
  End Function

  ''' <summary>
  ''' Makes one XML_LOAD_RESIDENTS call with every RESIDENTS item, whatever its Row. On success it
  ''' sets intRESIDENT_ID from RESIDENT_ID_OUT.
  ''' </summary>
  Private Function CheckLogicOnServerResidents(ByVal arLoad_DOC() As strLoad_Document, ByRef DS_Check As DataSet, ByRef intRESIDENT_ID As Integer) As String
    Dim strSQL As String = ""

    Try
      CheckLogicOnServerResidents = ""

      strSQL = "EXECUTE XML_LOAD_RESIDENTS" &
                " @BANK_ID	          = " & gBANK_ID.ToString & ", "

      Dim i As Integer
      ' Items are taken in array order, so a field present on several rows would be sent more than
      ' once.
      For i = 0 To arLoad_DOC.Length - 1
        If arLoad_DOC(i).NameTable = "RESIDENTS" Then
          strSQL += " @" & arLoad_DOC(i).NameField & " = " & arLoad_DOC(i).ValueForSQL & ","
        End If
      Next

      strSQL += " @RESIDENT_ID_OUT = 0" & ", @ERRORS_OUT = NULL"

      Dim adapter1 As New SqlClient.SqlDataAdapter(strSQL, gConString)

      DS_Check.Clear()
      DS_Check.Reset()
      adapter1.Fill(DS_Check)

      ' The procedure must return two result sets: the resident id in the first and the errors in
      ' the second. The error text is returned as it stands, with no "!" handling.
      If DS_Check.Tables(1).Rows(0)("ERRORS_OUT").ToString.Trim.Length > 0 Then CheckLogicOnServerResidents = DS_Check.Tables(1).Rows(0)("ERRORS_OUT").ToString
      If Not IsDBNull(DS_Check.Tables(0).Rows(0)("RESIDENT_ID_OUT")) Then intRESIDENT_ID = Convert.ToInt32(DS_Check.Tables(0).Rows(0)("RESIDENT_ID_OUT"))

    Catch ex As Exception
      CheckLogicOnServerResidents = "!" & ex.ToString
    End Try
  End Function

  ''' <summary>
  ''' Reads the import insert modes and the delete-before-load flags into module fields; it must run
  ''' before the loaders that use them.
  ''' </summary>
  Friend Sub ReadTunerData()

    'Параметры работы с XML - файлами
    Dim strTUNER_DATA As String = ""

    ' A non-zero return is treated as a failed read: the user is warned and the insert mode falls
    ' back to "1". The same string variable is reused for every key, so each branch sets it before
    ' it is converted.
    If VK.TUNER_DATA_GetValue("LOAD_RESIDENTS_INSERT_MODE", strTUNER_DATA) <> 0 Then
      strTUNER_DATA = "1"
      MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
    End If
    ' Convert.ToInt16 throws if the stored text is not a whole number in the Int16 range; nothing
    ' here catches it.
    XMLLoadTunerDefResidents = Convert.ToInt16(strTUNER_DATA)

    If VK.TUNER_DATA_GetValue("LOAD_SCHET_INSERT_MODE", strTUNER_DATA) <> 0 Then
      strTUNER_DATA = "1"
      MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
    End If
    XMLLoadTunerDefSchet = Convert.ToInt16(strTUNER_DATA)

    If VK.TUNER_DATA_GetValue("LOAD_IN_PART_INSERT_MODE", strTUNER_DATA) <> 0 Then
      strTUNER_DATA = "1"
      MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
    End If
    XMLLoadTunerDefInPart = Convert.ToInt16(strTUNER_DATA)

    If VK.TUNER_DATA_GetValue("LOAD_IN_PART_BANK_INSERT_MODE", strTUNER_DATA) <> 0 Then
      strTUNER_DATA = "1"
      MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
    End If
    XMLLoadTunerDefInPartBank = Convert.ToInt16(strTUNER_DATA)

    If VK.TUNER_DATA_GetValue("LOAD_OPLATA_INSERT_MODE", strTUNER_DATA) <> 0 Then
      strTUNER_DATA = "1"
      MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
    End If
    XMLLoadTunerDefOplata = Convert.ToInt16(strTUNER_DATA)

    ' The three delete-before-load flags fall back to "0", unlike the insert modes above, which
    ' fall back to "1".
    If VK.TUNER_DATA_GetValue("LOAD_SPR_CONFIRM_OTHER_DELETE_SPR_BEFOR_LOAD", strTUNER_DATA) <> 0 Then
      strTUNER_DATA = "0"
      MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
    End If
    DELETE_BEFORE_LOAD_SPR_CONFIRM = Convert.ToInt16(strTUNER_DATA)

    If VK.TUNER_DATA_GetValue("LOAD_SPR_VAL_OPR_OTHER_DELETE_SPR_BEFOR_LOAD", strTUNER_DATA) <> 0 Then
      strTUNER_DATA = "0"
      MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
    End If
    DELETE_BEFORE_LOAD_SPR_VAL_OPR = Convert.ToInt16(strTUNER_DATA)

    If VK.TUNER_DATA_GetValue("LOAD_SPR_RUB_OTHER_DELETE_SPR_BEFOR_LOAD", strTUNER_DATA) <> 0 Then
      strTUNER_DATA = "0"
      MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation)
    End If
    DELETE_BEFORE_LOAD_SPR_RUB = Convert.ToInt16(strTUNER_DATA)

  End Sub

End Module
