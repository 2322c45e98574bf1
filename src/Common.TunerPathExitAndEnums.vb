Imports System.Data.SqlClient
Imports BCCAS.Data
Imports ELSANOR.INIFILES

Partial Module Common

    ''' <summary>БИК, при котором в форму 0409402 вместо SWIFT-кода выгружается код страны.</summary>
    Public Const CORSCHET_CODE As String = "998887777"
    ''' <summary>Код возврата процедуры "успешно".</summary>
    Public Const intRCok As Integer = 0

    Public gMakeProtokolOnLoad As Boolean
    Public gN_Otchet As Integer = 1
    ''' <summary>Режим FrmViewSendCB_PS: архивы ВБК, ПС или кредитных договоров.</summary>
    Public blnFlagViewSendCB_VBK As Boolean
    Public blnFlagViewSendCB_PS As Boolean
    Public blnFlagViewSendCB_KR As Boolean

    ''' <summary>
    ''' Reads the working folders FrmTunerDir saves (table TUNER_PATH, through GetPath: the current
    ''' branch's value, else the one for all branches) into their globals. Returns 16 when the
    ''' database cannot be reached, 0 otherwise. Runs at start (ReadBCCASSET) and on a branch change.
    ''' </summary>
    Public Function ReadTunerPath() As Integer
        Try
            gConString.Open()
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы TUNER_PATH." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try

        gPathProtokol = GetPath("PathProtokol")
        gPathF665 = GetPath("PathF665")
        gPathF664 = GetPath("PathF664")
        gPathF402 = GetPath("PathF402")
        gPathCentralBank = GetPath("PathCentralBank")
        gPathTemp = GetPath("PathTemp")
        gPathQuery = GetPath("PathQuery")
        gPathToSELNEZO = GetPath("PathToSELNEZO")
        gPathFromSELNEZO = GetPath("PathFromSELNEZO")
        gPathTemplate = GetPath("PathTemplate")
        gPathLetters = GetPath("PathLetters")
        gPathToESC4512U = GetPath("PathToESC4512U")
        gPathToECC4512U = GetPath("PathToECC4512U")
        gPathToESC4512U_KA_Secret = GetPath("PathToESC4512U_KA_Secret")
        gPathToECC4512U_KA_Secret = GetPath("PathToECC4512U_KA_Secret")
        gPathToESC4512U_ARJ = GetPath("PathToESC4512U_ARJ")
        gPathToECC4512U_ARJ = GetPath("PathToECC4512U_ARJ")
        gPathToESC4512U_UVED = GetPath("PathToESC4512U_UVED")
        gPathToECC4512U_UVED = GetPath("PathToECC4512U_UVED")
        gPathToESC4512U_KVIT = GetPath("PathToESC4512U_KVIT")
        gPathToECC4512U_KVIT = GetPath("PathToECC4512U_KVIT")
        gPathToESK4512U = GetPath("PathToESK4512U")
        gPathToECK4512U = GetPath("PathToECK4512U")
        gPathToESK4512U_KA_Secret = GetPath("PathToESK4512U_KA_Secret")
        gPathToECK4512U_KA_Secret = GetPath("PathToECK4512U_KA_Secret")
        gPathToESK4512U_ARJ = GetPath("PathToESK4512U_ARJ")
        gPathToECK4512U_ARJ = GetPath("PathToECK4512U_ARJ")
        gPathToESK4512U_UVED = GetPath("PathToESK4512U_UVED")
        gPathToECK4512U_UVED = GetPath("PathToECK4512U_UVED")
        gPathToESK4512U_KVIT = GetPath("PathToESK4512U_KVIT")
        gPathToECK4512U_KVIT = GetPath("PathToECK4512U_KVIT")
        gPathFromFTS_1459PP_ARJ_EM = GetPath("PathFromFTS_1459PP_ARJ_EM")
        gPathFromFTS_1459PP_EM = GetPath("PathFromFTS_1459PP_EM")
        gPathToFTS_1459PP_KVIT = GetPath("PathToFTS_1459PP_KVIT")
        gPathToFTS_1459PP_KVIT_Secret = GetPath("PathToFTS_1459PP_KVIT_Secret")
        gPathToFTS_1459PP_ARJ_KVIT = GetPath("PathToFTS_1459PP_ARJ_KVIT")
        gPathFromFTS_1459PP_UVED = GetPath("PathFromFTS_1459PP_UVED")
        gPathFromFTS_347PP_ARJ_EM = GetPath("PathFromFTS_347PP_ARJ_EM")
        gPathFromFTS_347PP_EM = GetPath("PathFromFTS_347PP_EM")
        gPathToFTS_347PP_KVIT = GetPath("PathToFTS_347PP_KVIT")
        gPathToFTS_347PP_KVIT_Secret = GetPath("PathToFTS_347PP_KVIT_Secret")
        gPathToFTS_347PP_ARJ_KVIT = GetPath("PathToFTS_347PP_ARJ_KVIT")
        gPathFromFTS_347PP_UVED = GetPath("PathFromFTS_347PP_UVED")
        gPathToES4498U = GetPath("PathToES4498U")
        gPathToVBK4498U = GetPath("PathToVBK4498U")
        gPathToESPD4498U = GetPath("PathToESPD4498U")
        gPathToARJ4498U_VBK = GetPath("PathToARJ4498U_VBK")
        gPathToARJ4498U_ES = GetPath("PathToARJ4498U_ES")
        gPathToARJ4498U_ESPD = GetPath("PathToARJ4498U_ESPD")
        gPathToES4498U_IZV = GetPath("PathToES4498U_IZV")
        gPathToARJ_ES4498U_IZV = GetPath("PathToARJ_ES4498U_IZV")
        gPathToARJ_VBK4498U_IZV = GetPath("PathToARJ_VBK4498U_IZV")
        gPathToARJ_ESPD4498U_IZV = GetPath("PathToARJ_ESPD4498U_IZV")
        gPathToFNS211PR = GetPath("PathToFNS211PR")
        gPathToFNS211PR_KA_Secret = GetPath("PathToFNS211PR_KA_Secret")
        gPathToFNS211PR_ARJ = GetPath("PathToFNS211PR_ARJ")
        gPathFromFNS211PR = GetPath("PathFromFNS211PR")
        gPathToVBKRequest = GetPath("PathToVBKRequest")
        gPathToVBKRequest_KA = GetPath("PathToVBKRequest_KA")
        gPathToVBKRequest_ARJ = GetPath("PathToVBKRequest_ARJ")
        gPathToES172U = GetPath("PathToES172U")
        gPathToES172U_KA_Secret = GetPath("PathToES172U_KA_Secret")
        gPathToES172U_ARJ = GetPath("PathToES172U_ARJ")
        gPathToES172U_UVED = GetPath("PathToES172U_UVED")
        gPathToES172U_KVIT = GetPath("PathToES172U_KVIT")
        gPathToZAPROS788P = GetPath("PathToZAPROS788P")
        gPathToZAPROS788P_KA_Secret = GetPath("PathToZAPROS788P_KA_Secret")
        gPathToZAPROS788P_ARJ = GetPath("PathToZAPROS788P_ARJ")
        gPathToZAPROS788P_UVED = GetPath("PathToZAPROS788P_UVED")
        gPathToZAPROS788P_DT = GetPath("PathToZAPROS788P_DT")
        gPathToES788P = GetPath("PathToES788P")
        gPathToES788P_KA_Secret = GetPath("PathToES788P_KA_Secret")
        gPathToES788P_ARJ = GetPath("PathToES788P_ARJ")
        gPathToES788P_UVED = GetPath("PathToES788P_UVED")
        gPathToES788P_KVIT = GetPath("PathToES788P_KVIT")
        Return 0
    End Function

    ''' <summary>
    ''' Where the program leaves a bank (at exit, before a change of branch): the group, client and UK
    ''' current now are this bank's start ones, read by the main window when the bank is opened again.
    ''' </summary>
    Public Sub SaveStartDocuments()
        BCCAS.Current.Inifile.Write(CStr(BCCAS.Current.Bank.ID) & "_StartGroup", MDI.CurrentID.GROUP_ID)
        BCCAS.Current.Inifile.Write(CStr(BCCAS.Current.Bank.ID) & "_StartKlient", MDI.CurrentID.RESIDENT_ID)
        BCCAS.Current.Inifile.Write(CStr(BCCAS.Current.Bank.ID) & "_StartPS", MDI.CurrentID.PS_ID)
    End Sub

    ''' <summary>
    ''' On exit: writes the main window's size, position and state (set by VK_Exit) and the print,
    ''' font and informer choices of the main menu back to the keys ReadBCCASSET reads them from,
    ''' and the bank's start group, client and UK.
    ''' </summary>
    Public Sub SaveAndExit()
        SaveStartDocuments()
        SetPrivateIni(gAppName, "StartWight", sStartWight, gBCCASSETFileName)
        SetPrivateIni(gAppName, "StartHeight", sStartHeight, gBCCASSETFileName)
        SetPrivateIni(gAppName, "StartTop", s_Top, gBCCASSETFileName)
        SetPrivateIni(gAppName, "StartLeft", s_Left, gBCCASSETFileName)
        SetPrivateIni(gAppName, "WinStatus", s_WinStatus, gBCCASSETFileName)
        SetPrivateIni(gAppName, "PRINT_DUPLEX", If(blnPrintDuplex, "1", "0"), gBCCASSETFileName)
        SetPrivateIni(gAppName, "VBKPODPISI", If(blnPrint_Podpis_VBK, "1", "0"), gBCCASSETFileName)
        SetPrivateIni(gAppName, "ConfirmPodpisVBK", If(blnConfirm_Podpis_VBK, "1", "0"), gBCCASSETFileName)
        SetPrivateIni(gAppName, "PSPODPISI", If(blnPrint_Podpis_PS, "1", "0"), gBCCASSETFileName)
        SetPrivateIni(gAppName, "SPR_PD_PODPISI", If(blnPrint_Podpis_SPR_PD, "1", "0"), gBCCASSETFileName)
        SetPrivateIni(gAppName, "SPR_VO_PODPISI", If(blnPrint_Podpis_SPR_VO, "1", "0"), gBCCASSETFileName)
        SetPrivateIni(gAppName, "GR31VBK_N_DOPSOGL", If(blnPrint_GR31VBK_N_DOPSOGL, "1", "0"), gBCCASSETFileName)
        SetPrivateIni(gAppName, "GR31PS_N_DOPSOGL", If(blnPrint_GR31PS_N_DOPSOGL, "1", "0"), gBCCASSETFileName)
        SetPrivateIni(gAppName, "LABELS_BOLD", If(LabelsBold, "1", "0"), gBCCASSETFileName)
        SetPrivateIni(gAppName, "VK_INF_IntervalCheckUpdate", VK_INF_IntervalCheckUpdate, gBCCASSETFileName)
    End Sub

    ''' <summary>
    ''' After the branch is chosen (at start or on a change): reloads the groups, clients and
    ''' registered contracts of the main window with the saved group, client and contract selected
    ''' (0 = none saved), and the documents that follow the selected client.
    ''' </summary>
    Public Sub RefreshChangeFilial(ByVal GROUP_ID As Integer, ByVal RESIDENT_ID As Integer, ByVal PS_ID As Integer)
        FrmMDI_GROUPS.RefreshGroups(RowSelect.Key, If(GROUP_ID = 0, CType(Nothing, Integer?), GROUP_ID))
        FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, If(RESIDENT_ID = 0, CType(Nothing, Integer?), RESIDENT_ID))
        MDI.SelectDocument(MDI.MDIForm.Residents)
        FrmMDI_UK.RefreshUK(RowSelect.Custom, If(PS_ID = 0, CType(Nothing, Integer?), PS_ID))
        MDI.SelectDocument(MDI.MDIForm.UK)
        FFrmMain.REFRESH_ACTION_MENU()
    End Sub

    ''' <summary>Name of the transaction type code (ДТ, гр. 28.2.2.1). 0 - found, 8 - no such code, 16 - read error.</summary>
    Public Function VID_TYPES_SDELKI_GetName(ByVal KODE As String, ByRef NAIM As String) As Integer
        Return GetNameByKod("VID_TYPES_SDELKI", KODE, NAIM)
    End Function

    ''' <summary>Name of the customs decision code (ДТ, гр. Д). 0 - found, 8 - no such code, 16 - read error.</summary>
    Public Function VID_GTD_RESULT_GetName(ByVal KODE As String, ByRef NAIM As String) As Integer
        Return GetNameByKod("VID_GTD_RESULT", KODE, NAIM)
    End Function

    ''' <summary>As OKSMT_GetName: procedure pTable_SELECT_NAME @KOD, column NAME.</summary>
    Private Function GetNameByKod(ByVal pTable As String, ByVal KODE As String, ByRef NAIM As String) As Integer
        Dim ds As New DataSet
        Try
            Dim comm As New SqlDataAdapter("EXECUTE " & pTable & "_SELECT_NAME @KOD = @KOD", gConString)
            comm.SelectCommand.Parameters.AddWithValue("@KOD", If(KODE, ""))
            comm.SelectCommand.CommandTimeout = gCommandTimeout
            comm.Fill(ds)
            If ds.Tables(0).Rows.Count <= 0 Then
                NAIM = ""
                Return 8
            End If
            NAIM = ds.Tables(0).Rows(0)("NAME").ToString.Trim
            Return 0
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы " & pTable & "." + Chr(13) + Chr(10) + ex.ToString, "Сообщение об ошибке")
            Return 16
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' The "Open with" choice for a file the system cannot open itself: the user picks the
    ''' program, which is started with the file.
    ''' </summary>
    Public Sub OpenWithDialog(ByVal hwnd As IntPtr, ByVal hinst As Integer, ByVal pFileName As String, ByVal nCmdShow As Integer)
        Using dlg As New OpenFileDialog
            dlg.Title = "Открыть с помощью"
            dlg.FileName = ""
            If dlg.ShowDialog() = DialogResult.OK Then Process.Start(dlg.FileName, """" & pFileName & """")
        End Using
    End Sub

End Module

''' <summary>Состояние формы-владельца грида (PositionInGrid).</summary>
Public Enum TPSt As Integer
    Visible = 0
    Active = 1
End Enum

''' <summary>TypePrint of FrmReportViewer.Print_*: 0 - show in the viewer, 1 - print, 2 - save to a file.</summary>
Public Enum prmReportType As Integer
    printReport = 1
    SaveToFile = 2
End Enum

''' <summary>
''' Answer of the violations check of a confirming-documents certificate (the DialogResult of
''' FrmListViolations_SPR_CONFIRM): add the violations to the passport, or cancel the saving.
''' </summary>
Public Enum CConfirmCheckPassport As Integer
    CorrespondPassport = DialogResult.OK
    Violation = DialogResult.Abort
End Enum

''' <summary>
''' Duplicate check of a change number in section I: func is True for another grid row (not row i)
''' whose D123 holds the same number npp_mod.
''' </summary>
Public Class ModNumberCheck
    Public npp_mod As Integer
    Public i As Integer

    Public Sub New(ByVal prev As ModNumberCheck)
        If prev IsNot Nothing Then
            npp_mod = prev.npp_mod
            i = prev.i
        End If
    End Sub

    Public Function func(ByVal row As DataGridViewRow) As Boolean
        Dim n As Integer
        Return row.Index <> i AndAlso Integer.TryParse(If(row.Cells("D123").Value, "").ToString(), n) AndAlso n = npp_mod
    End Function
End Class
