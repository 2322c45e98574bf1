''' <summary>
''' Edits two settings kept in a private ini file: the CSV file format and whether a protocol file
''' is made on load. On load, the first format is selected, then ReadTunerSettings reads both keys
''' into the globals gCSVFormatFile and gMakeProtokolOnLoad and mirrors them in the controls. The
''' save button writes the controls back to the file and to the same globals.
''' </summary>
Public Class FrmTuning

    Private Sub BtnSaveAndExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSaveAndExit.Click
        If cmbFileFormat.Text.Trim.Length > 0 Then
            SetPrivateIni(gAppName, "CSV_FormatFile", cmbFileFormat.Text.Trim, gBCCASSETFileName)
            gCSVFormatFile = cmbFileFormat.Text.Trim
        Else
            ' With an empty format box the global falls back to Windows, but the ini file keeps
            ' its previous value.
            gCSVFormatFile = "Windows"
        End If

        If chkMakeProtokolOnLoad.Checked Then
            ' The flag is stored as the text 1 or 0, which is what ReadTunerSettings compares
            ' against.
            SetPrivateIni(gAppName, "MakeFileProtokolOnLoad", "1", gBCCASSETFileName)
        Else
            SetPrivateIni(gAppName, "MakeFileProtokolOnLoad", "0", gBCCASSETFileName)
        End If
        gMakeProtokolOnLoad = chkMakeProtokolOnLoad.Checked

        MsgBox("Настройки сохранены.", MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub FrmTuning_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbFileFormat.SelectedIndex = 0
        Call ReadTunerSettings()
    End Sub

    Private Sub ReadTunerSettings()
        Dim TunerSettingFileString As String
        TunerSettingFileString = ""

        ' A failing read is ignored, so the string stays empty and the default below applies.
        On Error Resume Next
        TunerSettingFileString = GetPrivateIni(gAppName, "CSV_FormatFile", gBCCASSETFileName)
        On Error GoTo 0
        If TunerSettingFileString.Trim.Length > 0 Then
            gCSVFormatFile = TunerSettingFileString.Trim
        Else
            gCSVFormatFile = "Windows"
        End If

        If gCSVFormatFile.Trim.Length > 0 Then
            ' FindStringExact returns -1 when the stored name is not in the list, which leaves the
            ' combo box with no selection.
            cmbFileFormat.SelectedIndex = cmbFileFormat.FindStringExact(gCSVFormatFile.Trim)
        Else
            cmbFileFormat.SelectedIndex = cmbFileFormat.FindStringExact("Windows")
        End If

        On Error Resume Next
        TunerSettingFileString = GetPrivateIni(gAppName, "MakeFileProtokolOnLoad", gBCCASSETFileName)
        On Error GoTo 0
        If TunerSettingFileString.Trim.Length > 0 Then
            ' Only the exact text 1 turns the flag on; any other stored value, or an absent key,
            ' means False.
            If TunerSettingFileString = "1" Then
                gMakeProtokolOnLoad = True
            Else
                gMakeProtokolOnLoad = False
            End If
        Else
            gMakeProtokolOnLoad = False
        End If
        chkMakeProtokolOnLoad.Checked = gMakeProtokolOnLoad

    End Sub

End Class
