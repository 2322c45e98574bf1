Imports System.IO

' The program's settings file, kept through Module INIFILES (GetPrivateIni / SetPrivateIni).
Public Class OfficeTests

    Private Shared Function NewIniFile() As String
        Return Path.Combine(Path.GetTempPath(), "ELSANOR_" & Guid.NewGuid().ToString("N") & ".ini")
    End Function

    <Fact>
    Public Sub SettingsWrittenThroughIniFilesAreReadBackAfterRestart()
        Dim file As String = NewIniFile()
        Try
            ELSANOR.INIFILES.SetPrivateIni("VK", "StartWight", "1300", file)
            ELSANOR.INIFILES.SetPrivateIni("GRID", "FRMPS.N_PS.W", "120", file)
            ELSANOR.INIFILES.SetPrivateIni("VK", "PathIE", "C:\Program Files\Internet Explorer", file)
            ' The same key under other case is the same setting: it is replaced, not added.
            ELSANOR.INIFILES.SetPrivateIni("vk", "startwight", "1400", file)

            ' Nothing is held in memory: each read goes to the file, as after a restart.
            Assert.Equal("1400", ELSANOR.INIFILES.GetPrivateIni("VK", "StartWight", file))
            Assert.Equal("120", ELSANOR.INIFILES.GetPrivateIni("Grid", "FRMPS.N_PS.W", file))
            Assert.Equal("C:\Program Files\Internet Explorer", ELSANOR.INIFILES.GetPrivateIni("VK", "PathIE", file))
            Assert.Equal("", ELSANOR.INIFILES.GetPrivateIni("VK", "StartHeight", file))
            Assert.Equal("", ELSANOR.INIFILES.GetPrivateIni("PATHWORKDIR", "PathToFTS", file))
            Assert.Equal(1, IO.File.ReadAllLines(file).Count(Function(l) l.StartsWith("StartWight", StringComparison.OrdinalIgnoreCase)))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub GetPrivateIni_CutsValuesTo254CharactersAndGivesEmptyForAMissingFile()
        Dim file As String = NewIniFile()
        Try
            ELSANOR.INIFILES.SetPrivateIni("VK", "PRIM", New String("x"c, 300), file)
            Assert.Equal(New String("x"c, 254), ELSANOR.INIFILES.GetPrivateIni("VK", "PRIM", file))
            Assert.Equal("", ELSANOR.INIFILES.GetPrivateIni("VK", "PRIM", NewIniFile()))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

End Class
