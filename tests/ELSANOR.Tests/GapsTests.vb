Imports System.IO
Imports ELSANOR

' The program's own parts that were missing: the grid layouts' column lookup (TSGrids), the working
' folders read at start (Common.ReadTunerPath through ReadBCCASSET) and the 321-П DBF file.
Public Class GapsTests

    ' The 321-П "sent" list: its callers address every cell by field name, because the user may move
    ' the columns (settings file, section GRID, key <form><field>.N).
    <Fact>
    Public Sub SentListCellsAreFoundByFieldNameInTheUserAndTheDefaultLayout()
        Dim ini As String = BCCAS.Configuration.GetFile(BCCAS.Configuration.Type.BccasIni)
        INIFILES.SetPrivateIni("GRID", "Frm321P_SENDNUMB_P.N", "11", ini)
        INIFILES.SetPrivateIni("GRID", "Frm321P_SENDDBFFILENAME.N", "2", ini)
        Try
            TSGrids.MakeTSForGrid("Frm321P_SEND")
            Dim ts As DataGridTableStyle = Nothing
            Dim n As Integer

            TSGrids.SetTSForGrids("Frm321P_SEND", "KFM_SEND", ts, n, TSGrids.gGridFrm321P_SEND, True)
            Assert.Equal(15, n)
            Assert.Equal(11, TSGrids.GetColNumberByName(ts, n, "NUMB_P"))
            Assert.Equal(2, TSGrids.GetColNumberByName(ts, n, "DBFFILENAME"))
            Assert.Equal(0, TSGrids.GetColNumberByName(ts, n, "zapros_kfm_all_id"))
            Assert.Equal(-1, TSGrids.GetColNumberByName(ts, n, "PR_TO_REP"))

            TSGrids.SetTSForGrids("Frm321P_SEND", "KFM_SEND", ts, n, TSGrids.gGridFrm321P_SEND, False)
            Assert.Equal(2, TSGrids.GetColNumberByName(ts, n, "NUMB_P"))
            Assert.Equal(11, TSGrids.GetColNumberByName(ts, n, "DBFFILENAME"))
        Finally
            INIFILES.SetPrivateIni("GRID", "Frm321P_SENDNUMB_P.N", "", ini)
            INIFILES.SetPrivateIni("GRID", "Frm321P_SENDDBFFILENAME.N", "", ini)
            TSGrids.MakeTSForGrid("Frm321P_SEND")
        End Try
    End Sub

End Class

