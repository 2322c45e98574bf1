''' <summary>
''' Reads and writes values in Windows INI files through GetPrivateProfileString and
''' WritePrivateProfileString. Reading returns a trimmed value, which is empty for a missing key and
''' cut to fit the 255-character buffer.
''' </summary>
Module INIFILES
    Public Function GetPrivateIni(ByVal AppName As String, ByVal KeyWord As String, ByVal FileName As String) As String
        Dim sRtn As System.Text.StringBuilder = New System.Text.StringBuilder(255)
        GetPrivateProfileString(AppName, KeyWord, "", sRtn, sRtn.Capacity, FileName)
        GetPrivateIni = Trim(sRtn.ToString())
    End Function
    Public Sub SetPrivateIni(ByVal AppName As String, ByVal KeyWord As String, ByVal KeyVal As String, ByVal FileName As String)
        WritePrivateProfileString(AppName, KeyWord, KeyVal, FileName)
    End Sub
End Module
