Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Module VK

    ' Return codes as in the rest of the module: 0 = read, 8 = no rows, 16 = read error (shown).

    ''' <summary>Type of the text file FrmImportCSV loads ("RESIDENT", "OPLATA", ...), set by the menu item that opens it.</summary>
    Public TypeCsv As String
    ''' <summary>Code page of the text files: "Windows" or the other format chosen in FrmTuning.</summary>
    Public gCSVFormatFile As String = "Windows"
    ''' <summary>Which files FrmMakeXMLFile makes for the current passport/register card.</summary>
    Public blnFlagMakeXMLFileES_Contrakt As Boolean
    Public blnFlagMakeXMLFileES_Kredit As Boolean
    Public blnFlagMakeXMLFilePS_Contrakt As Boolean
    Public blnFlagMakeXMLFilePS_Kredit As Boolean
    Public blnFlagMakeXMLFileVBK_Contrakt As Boolean
    Public blnFlagMakeXMLFileVBK_Kredit As Boolean

    ''' <summary>Name of currency KODE in NAMEV; 0 when found, otherwise NAMEV is "".</summary>
    Public Function VALW_GetName(ByVal KODE As String, ByRef NAMEV As String) As Integer
        Dim strError As String = ""
        NAMEV = ""
        If ReadValutaName(KODE, NAMEV, strError) <> 0 OrElse NAMEV.Length = 0 Then Return 8
        Return 0
    End Function

    ''' <summary>Letter code (KOD_LAT) of currency KODE in KOD_LAT; 0 when found, otherwise KOD_LAT is "".</summary>
    Public Function VALW_GetKodLat(ByVal KODE As String, ByRef KOD_LAT As String) As Integer
        Dim DS As DataSet = ReadDS("EXECUTE VALW_SELECT_SORT_KOD_LAT", "VALW")
        KOD_LAT = ""
        If DS Is Nothing Then Return 16
        For Each row As DataRow In DS.Tables(0).Rows
            If row("KOD").ToString.Trim = KODE.Trim Then
                KOD_LAT = row("KOD_LAT").ToString.Trim
                Return 0
            End If
        Next
        Return 8
    End Function

    ''' <summary>Fills the combo with the currency codes of the reference list.</summary>
    Public Function VALWRead(ByRef CBtoFill As ComboBox) As Integer
        Return VALWRead_For_2(CBtoFill, Nothing)
    End Function

    ''' <summary>Fills the code combo and, at the same indices, the name combo with the currencies.</summary>
    Public Function VALWRead_For_2(ByRef CBtoFill As ComboBox, ByRef CBNameToFill As ComboBox) As Integer
        Dim DS As DataSet = ReadDS("EXECUTE VALW_SELECT", "VALW")
        If DS Is Nothing Then Return 16
        If DS.Tables(0).Rows.Count <= 0 Then Return 8
        For Each row As DataRow In DS.Tables(0).Rows
            CBtoFill.Items.Add(row("KOD").ToString.Trim)
            If CBNameToFill IsNot Nothing Then CBNameToFill.Items.Add(row("NAMEV").ToString.Trim)
        Next
        Return 0
    End Function

    ''' <summary>Fills the combo with the currencies of passport PS_ID (as PSVALWReadForCmb_2).</summary>
    Public Function PSVALWReadForCmb(ByVal RESIDENT_ID As Integer, ByVal PS_ID As Integer, ByRef CBtoFill As ComboBox) As Integer
        Return PSVALWReadForCmb_2(RESIDENT_ID, PS_ID, CBtoFill)
    End Function

    ''' <summary>Fills the code combo with the currencies of passport PS_ID and the name combo with their names.</summary>
    Public Function PSVALWRead(ByVal RESIDENT_ID As Integer, ByVal PS_ID As Integer, ByRef CBtoFill As ComboBox, ByRef CBNameToFill As ComboBox) As Integer
        Dim NAMEV As String = ""
        Dim i As Integer

        PSVALWRead = PSVALWReadForCmb_2(RESIDENT_ID, PS_ID, CBtoFill)
        If PSVALWRead <> 0 Then Exit Function
        CBNameToFill.Items.Clear()
        For i = 0 To CBtoFill.Items.Count - 1
            VALW_GetName(CBtoFill.Items(i).ToString.Trim, NAMEV)
            CBNameToFill.Items.Add(NAMEV)
        Next
    End Function

    ''' <summary>
    ''' Fills the combo with the LIBOR codes of the reference list, each followed by the currency
    ''' letter code KOD_LAT (none when KOD_LAT is "").
    ''' </summary>
    Public Function LIBORRead(ByRef CBtoFill As ComboBox, ByVal KOD_LAT As String) As Integer
        Dim DS As DataSet = ReadDS("EXECUTE LIBOR_SELECT", "LIBOR")
        If DS Is Nothing Then Return 16
        If DS.Tables(0).Rows.Count <= 0 Then Return 8
        For Each row As DataRow In DS.Tables(0).Rows
            CBtoFill.Items.Add(row("KOD").ToString.Trim & KOD_LAT.Trim)
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Fills the combo with the repayment term codes; TYPE_PRIZ picks the list (1 - 117-И, 2 - 138-И),
    ''' Nothing or 0 reads the whole list.
    ''' </summary>
    Public Function POGASHENRead(ByRef CBtoFill As ComboBox, ByVal TYPE_PRIZ As Object) As Integer
        Dim DS As DataSet
        Dim Cmd As New SqlCommand("EXECUTE POGASHEN_SELECT @TYPE_PRIZ = @TYPE_PRIZ")
        Cmd.Parameters.AddWithValue("@TYPE_PRIZ", If(TYPE_PRIZ Is Nothing OrElse CInt(TYPE_PRIZ) = 0, DBNull.Value, TYPE_PRIZ))
        DS = ReadDS(Cmd, "POGASHEN")
        If DS Is Nothing Then Return 16
        If DS.Tables(0).Rows.Count <= 0 Then Return 8
        For Each row As DataRow In DS.Tables(0).Rows
            CBtoFill.Items.Add(row("KOD").ToString.Trim)
        Next
        Return 0
    End Function

    Public Function USERSReadForUVED_ALL_STAT_LOG(ByRef CBtoFill As ComboBox) As Integer
        Return USERSReadForUVED_LOG(CBtoFill, "UVED_ALL_STAT_LOG")
    End Function

    Public Function USERSReadForUVED_VAL_LOG(ByRef CBtoFill As ComboBox) As Integer
        Return USERSReadForUVED_LOG(CBtoFill, "UVED_VAL_LOG")
    End Function

    Public Function USERSReadForUVED_ALL_VAL_LOG(ByRef CBtoFill As ComboBox) As Integer
        Return USERSReadForUVED_LOG(CBtoFill, "UVED_ALL_VAL_LOG")
    End Function

    Public Function USERSReadForUVED_RUB_LOG(ByRef CBtoFill As ComboBox) As Integer
        Return USERSReadForUVED_LOG(CBtoFill, "UVED_RUB_LOG")
    End Function

    Public Function USERSReadForUVED_ALL_RUB_LOG(ByRef CBtoFill As ComboBox) As Integer
        Return USERSReadForUVED_LOG(CBtoFill, "UVED_ALL_RUB_LOG")
    End Function

    Public Function USERSReadForUVED_ALL_DT_LOG(ByRef CBtoFill As ComboBox) As Integer
        Return USERSReadForUVED_LOG(CBtoFill, "UVED_ALL_DT_LOG")
    End Function

    Public Function USERSReadForUVED_ALL_173_19_1_LOG(ByRef CBtoFill As ComboBox) As Integer
        Return USERSReadForUVED_LOG(CBtoFill, "UVED_ALL_173_19_1_LOG")
    End Function

    Public Function USERSReadForUVED_ALL_173_19_1_SROK_LOG(ByRef CBtoFill As ComboBox) As Integer
        Return USERSReadForUVED_LOG(CBtoFill, "UVED_ALL_173_19_1_SROK_LOG")
    End Function

    ''' <summary>Adds the users of log table pLogTable (procedure pLogTable_USERS_SELECT) to the combo, as USERSReadForUVED_SALDO_LOG.</summary>
    Private Function USERSReadForUVED_LOG(ByRef CBtoFill As ComboBox, ByVal pLogTable As String) As Integer
        Dim Cmd As New SqlCommand("EXECUTE " & pLogTable & "_USERS_SELECT @BANK_ID = @BANK_ID")
        Cmd.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
        Dim DS As DataSet = ReadDS(Cmd, pLogTable)
        If DS Is Nothing Then Return 16
        If DS.Tables(0).Rows.Count <= 0 Then Return 8
        For Each row As DataRow In DS.Tables(0).Rows
            CBtoFill.Items.Add(row("UID_NAME"))
        Next
        Return 0
    End Function

    Private Function ReadDS(ByVal SqlCmd As String, ByVal pTable As String) As DataSet
        Return ReadDS(New SqlCommand(SqlCmd), pTable)
    End Function

    ''' <summary>Runs the query on gConString; Nothing after an error, which is shown.</summary>
    Private Function ReadDS(ByVal Cmd As SqlCommand, ByVal pTable As String) As DataSet
        Dim DS As New DataSet
        Try
            Cmd.Connection = gConString
            Cmd.CommandTimeout = gCommandTimeout
            Dim DA As New SqlDataAdapter(Cmd)
            DA.Fill(DS)
            Return DS
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы " & pTable & "." & ControlChars.CrLf & ex.ToString, "Сообщение об ошибке")
            Return Nothing
        Finally
            gConString.Close()
        End Try
    End Function

End Module
