' Imports rows of the U_PS_MOD table loaded into DSXml into the database, one stored-procedure
' call per row that belongs to a given PS number. Load_PS_MOD is the only routine here, and it
' relies on state shared across the form: DSXml, gBANK_ID, intRESIDENT_ID, gConString,
' gCommandTimeout and the tbD_OFORM_PEREOFORM text box. It returns 0 when nothing needs loading or
' every row loads, the procedure's RC for a rejected row, 20 for a database error and 10 for any
' other per-row error. It stops at the first failure and sets strErrMsg for exceptions.
Imports BCCAS
Imports BCCAS.Data
Imports ClosedXML
Imports ClosedXML.Excel
Imports System.Web.UI.WebControls

Partial Public Class FrmSELNEZO_IMPORT
    Inherits System.Windows.Forms.Form


#Region "Windows Form Designer generated code"
#End Region

#Region " Загрузка таблицы связей субвенции с мероприятиями U_PS_MOD "
    Private Function Load_PS_MOD(ByVal strN_PS As String, ByVal intPS_ID As Integer, ByRef strErrMsg As String) As Integer
        Dim dsTemp As DataSet = New DataSet()
        Dim i As Integer = 0
        Dim intRC As Integer = 0

        Dim strPS__N_PS As String = "NULL"
        Dim strPS__UNI_ID As String = "NULL"

        Dim strUNI_ID As String = "NULL"
        Dim strN_PS_MOD As String = "NULL"
        Dim strD_PS_MOD As String = "NULL"
        Dim strN_DOC_PEREOF As String = "NULL"
        Dim strD_SIGN_PEREOF As String = "NULL"
        Dim strD_PRED_PEREOF As String = "NULL"
        Dim strPRIZ_PEREOF As String = "NULL"
        Dim strD_END_PREV As String = "NULL"
        Dim strPRIZ_D_SIGN_EQ_D_BEGIN As String = "NULL"
        Dim strPRIM As String = "NULL"
        Dim strTIP_XML As String = "NULL"

        ' Starts as success with an empty message, so the early exits below report 0 to the
        ' caller.
        Load_PS_MOD = 0
        strErrMsg = ""

        ' A missing or empty U_PS_MOD table is not an error: the function returns 0 without
        ' touching the database.
        If DSXml.Tables.IndexOf("U_PS_MOD") < 0 Then Exit Function
        If DSXml.Tables("U_PS_MOD").Rows.Count = 0 Then Exit Function
        ' Repaints the form before the loop, which can run long because each matching row makes
        ' its own database round trip.
        Me.Refresh()

        ' Scans every row and only acts on those whose PS__N_PS text exactly equals strN_PS. With
        ' no matching rows, nothing is executed and the result stays 0.
        For i = 0 To DSXml.Tables("U_PS_MOD").Rows.Count - 1
            Try
                If strN_PS = DSXml.Tables("U_PS_MOD").Rows(i)("PS__N_PS").ToString Then
                    strUNI_ID = GetValueDSItem(DSXml.Tables("U_PS_MOD").Rows(i)("UNI_ID"))
                    strN_PS_MOD = GetValueDSItem(DSXml.Tables("U_PS_MOD").Rows(i)("N_PS_MOD"))
                    strD_PS_MOD = GetValueDSItem(DSXml.Tables("U_PS_MOD").Rows(i)("D_PS_MOD"))
                    strN_DOC_PEREOF = GetValueDSItem(DSXml.Tables("U_PS_MOD").Rows(i)("N_DOC_PEREOF"))
                    strD_SIGN_PEREOF = GetValueDSItem(DSXml.Tables("U_PS_MOD").Rows(i)("D_SIGN_PEREOF"))
                    strD_PRED_PEREOF = GetValueDSItem(DSXml.Tables("U_PS_MOD").Rows(i)("D_PRED_PEREOF"))
                    strPRIZ_PEREOF = GetValueDSItem(DSXml.Tables("U_PS_MOD").Rows(i)("PRIZ_PEREOF"))
                    strD_END_PREV = GetValueDSItem(DSXml.Tables("U_PS_MOD").Rows(i)("D_END_PREV"))
                    strPRIZ_D_SIGN_EQ_D_BEGIN = GetValueDSItem(DSXml.Tables("U_PS_MOD").Rows(i)("PRIZ_D_SIGN_EQ_D_BEGIN"))
                    strPRIM = GetValueDSItem(DSXml.Tables("U_PS_MOD").Rows(i)("PRIM"))
                    strTIP_XML = GetValueDSItem(DSXml.Tables("U_PS_MOD").Rows(i)("TIP_XML"))

                    ' PS__N_PS and PS__UNI_ID are read from the row itself. intPS_ID is the
                    ' caller's key, and all three go to the procedure.
                    strPS__N_PS = GetValueDSItem(DSXml.Tables("U_PS_MOD").Rows(i)("PS__N_PS"))
                    strPS__UNI_ID = GetValueDSItem(DSXml.Tables("U_PS_MOD").Rows(i)("PS__UNI_ID"))

                    Dim strD_PS_MOD2 As String
                    If strD_PS_MOD.Trim.Length = 0 Then
                        strD_PS_MOD2 = Space(10)
                    Else
                        ' Substring throws when the trimmed date is shorter than 11 characters.
                        ' That exception is caught by the outer handler, so the row ends the load
                        ' with result 10.
                        strD_PS_MOD2 = strD_PS_MOD.Trim.Substring(9, 2) + "." + strD_PS_MOD.Trim.Substring(6, 2) + "." + strD_PS_MOD.Trim.Substring(1, 4)
                    End If

                    Try
                        ' The EXECUTE text is built by direct concatenation, so each value must
                        ' already be text the SQL parser accepts. This includes the literal NULL
                        ' defaults declared above.
                        Dim da As SqlClient.SqlDataAdapter = New SqlClient.SqlDataAdapter( _
                            "EXECUTE PS_MOD_LOAD_SELNEZO @BANK_ID                = " & gBANK_ID.ToString & _
                                                    ", @RESIDENT_ID            = " & intRESIDENT_ID.ToString & _
                                                    ", @PS_ID                  = " & intPS_ID.ToString & _
                                                    ", @PS__N_PS               = " & strPS__N_PS & _
                                                    ", @PS__UNI_ID             = " & strPS__UNI_ID & _
                                                    ", @UNI_ID                 = " & strUNI_ID & _
                                                    ", @N_PS_MOD               = " & strN_PS_MOD & _
                                                    ", @D_PS_MOD               = " & DeleteMinus(strD_PS_MOD) & _
                                                    ", @N_DOC_PEREOF           = " & strN_DOC_PEREOF & _
                                                    ", @D_SIGN_PEREOF          = " & DeleteMinus(strD_SIGN_PEREOF) & _
                                                    ", @D_PRED_PEREOF          = " & DeleteMinus(strD_PRED_PEREOF) & _
                                                    ", @PRIZ_PEREOF            = " & strPRIZ_PEREOF & _
                                                    ", @D_END_PREV             = " & DeleteMinus(strD_END_PREV) & _
                                                    ", @PRIZ_D_SIGN_EQ_D_BEGIN = " & strPRIZ_D_SIGN_EQ_D_BEGIN & _
                                                    ", @PRIM                   = " & strPRIM & _
                                                    ", @TIP_XML                = " & strTIP_XML & _
                                                    ", @D_PEREOFORM            = " & FormatDateForSQL(tbD_OFORM_PEREOFORM.Text.Trim) & _
                                                    ", @UID		            = " & BCCAS.Current.User.UID.ToString & _
                                                    ", @RC                     = 0" _
                                                    , gConString)
                        ' Clear and Reset drop both the data and the schema from the previous
                        ' row's call. This makes sure the last table read below comes from this
                        ' call only.
                        dsTemp.Clear()
                        dsTemp.Reset()
                        da.SelectCommand.CommandTimeout = gCommandTimeout
                        da.Fill(dsTemp)
                        ' RC is taken from the first row of the last result set. If the procedure
                        ' returns no result set or no rows, this throws and the inner handler
                        ' returns 20.
                        intRC = dsTemp.Tables(dsTemp.Tables.Count - 1).Rows(0)("RC")
                        ' RC 0 and RC 5 both let the loop continue to the next row. Any other RC
                        ' is returned as is, and the remaining rows are not loaded.
                        If intRC <> 0 And intRC <> 5 Then
                            Load_PS_MOD = intRC
                            Exit Function
                        End If
                    Catch ex As Exception
                        Load_PS_MOD = 20
                        strErrMsg = ex.Message.ToString
                        Exit Function
                    End Try
                End If
            Catch ex As Exception
                ' Reached for errors outside the database call, such as a missing column or a bad
                ' date string. It returns 10 with the exception message.
                Load_PS_MOD = 10
                strErrMsg = ex.Message.ToString
                Exit Function
            End Try

        Next i
        ' Repaints the form once all matching rows have loaded successfully.
        Me.Refresh()
    End Function
#End Region


End Class
