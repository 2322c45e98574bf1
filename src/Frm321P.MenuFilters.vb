' Handles the menu, context-menu and button events for the form's three grids: monitor, not-sent
' and sent. Each filter handler stores a numeric filter code, shows or hides a caption describing
' the filter, and then calls that grid's fill routine, so the code must be set before the refill
' runs. Popup handlers re-sync the "user" and "default" column-layout check marks with the TSGrids
' flags whenever a menu opens. CheckLengthFields loads report data for each not-sent row marked
' for reporting and logs every field that exceeds its length limit to a protocol text file. The
' navigation handler on the sent grid decides whether the selected operation may be transferred
' back.
Imports System.Runtime.InteropServices
Imports BCCAS.CrystalReportViewer
Imports System.Data.SqlClient
Imports BCCAS


Partial Public Class Frm321P
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' When user column widths are active for the sent grid, the current widths are saved first, so
    ''' the tuning dialog starts from the layout the user actually sees.
    ''' </summary>
    Private Sub MnuTunGridSend_Mod_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGridSend_Mod.Click
        If TSGrids.gGridFrm321P_SEND_Flag_User Then
            SaveUsersWidthColForGrid(FTS_SEND, FTS_SENDColumnsCount, TSGrids.gGridFrm321P_SEND)
        End If
        Dim FTun As New FrmTSGridsTuning
        ' The Tag is assigned before ShowDialog so that it is already set when the tuning form
        ' loads.
        FTun.Tag = "Frm321P_SEND"
        FTun.ShowDialog()

        ' The check marks are refreshed from the flag as it stands after the modal dialog closes,
        ' keeping the two items mutually exclusive.
        MnuTunGridSend_User.Checked = TSGrids.gGridFrm321P_SEND_Flag_User
        MnuTunGridSend_Default.Checked = Not TSGrids.gGridFrm321P_SEND_Flag_User
    End Sub

    ''' <summary>
    ''' The context-menu item copies the button's enabled state each time the menu opens, so the
    ''' menu never offers an edit the button would refuse.
    ''' </summary>
    Private Sub CntMnuSend_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles CntMnuSend.Popup
        MnuEditSend.Enabled = btnEditSend.Enabled
    End Sub

    ''' <summary>
    ''' Both the menu item and the button run through one click handler. PerformClick raises no
    ''' Click when the button cannot be selected, for example when it is disabled.
    ''' </summary>
    Private Sub MnuEditSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuEditSend.Click
        btnEditSend.PerformClick()
    End Sub

    ''' <summary>
    ''' The sent tab is brought to the front before the refill, so the user sees the grid that has
    ''' just been reloaded.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        TabOperations.SelectedTab = TabSend
        Call FillGridSend()
    End Sub

    Private Sub btnTunerMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerMonitor.Click
        Dim FTuner As New FrmTuner321P
        FTuner.ShowDialog()
    End Sub

    Private Sub MnuShowLegMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLegMonitor.Click
        Dim FShLeg As New FrmLegenda321P
        FShLeg.NameGrid = "Monitor"
        FShLeg.ShowDialog()
    End Sub

    ''' <summary>
    ''' This toggles the colouring flag. Refresh forces a repaint so the grid's drawing picks up the
    ''' new value immediately, without reloading any data.
    ''' </summary>
    Private Sub MnuColorOffMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOffMonitor.Click
        Priz_Color_Мonitor = Not Priz_Color_Мonitor
        FGridMonitor.Refresh()
    End Sub

    Private Sub MnuShowLegNotSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuShowLegNotSend.Click
        Dim FShLeg As New FrmLegenda321P
        FShLeg.NameGrid = "NotSend"
        FShLeg.ShowDialog()
    End Sub

    Private Sub MnuColorOffNotSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuColorOffNotSend.Click
        Priz_Color_NotSend = Not Priz_Color_NotSend
        FGridNotSend.Refresh()
    End Sub

    Private Sub MnuAllMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAllMonitor.Click
        Call SetFiltrMonitor_All()
    End Sub

    ''' <summary>
    ''' Filter code 0, together with a hidden, empty caption, means the monitor grid shows
    ''' everything. The only other monitor code set in this file is 1.
    ''' </summary>
    Private Sub SetFiltrMonitor_All()
        intFiltrMonitor = 0
        FGridMonitor.CaptionVisible = False
        FGridMonitor.CaptionText = ""
        Call FillGridMonitor()
    End Sub

    Private Sub MnuCriticalOper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCriticalOper.Click
        Call SetFiltr_Critical()
    End Sub

    ''' <summary>
    ''' The monitor filter code is set to 1 and the caption is made visible. The fill routine runs
    ''' last so that it sees both changes.
    ''' </summary>
    Private Sub SetFiltr_Critical()
        'фильтр -> Операции, рекомендованные для переноса в список операций для выгрузки в DBF файл
        intFiltrMonitor = 1
        FGridMonitor.CaptionVisible = True
        FGridMonitor.CaptionText = " фильтр -> Операции, рекомендованные для переноса в список операций для выгрузки в DBF файл"
        Call FillGridMonitor()
    End Sub

    Private Sub MnuAllOperNotSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAllOperNotSend.Click
        Call SetFiltr_AllOperNotSend()
    End Sub

    ''' <summary>
    ''' Code 0 is the unfiltered not-sent view. Codes 1 to 4 set below each show a caption naming
    ''' the filter.
    ''' </summary>
    Private Sub SetFiltr_AllOperNotSend()
        intFiltrNotSend = 0
        FGridNotSend.CaptionVisible = False
        FGridNotSend.CaptionText = ""
        Call FillGridNotSend()
    End Sub

    Private Sub MnuOperAddUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOperAddUser.Click
        Call SetFiltrOperAddUser()
    End Sub

    Private Sub SetFiltrOperAddUser()
        intFiltrNotSend = 1
        FGridNotSend.CaptionVisible = True
        FGridNotSend.CaptionText = " фильтр -> Операции, введенные Пользователем"
        Call FillGridNotSend()
    End Sub

    Private Sub MnuOperAddSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOperAddSystem.Click
        Call SetFiltr_OperAddSystem()
    End Sub

    Private Sub SetFiltr_OperAddSystem()
        intFiltrNotSend = 2
        FGridNotSend.CaptionVisible = True
        FGridNotSend.CaptionText = " фильтр -> Операции, рекомендованные Системой"
        Call FillGridNotSend()
    End Sub

    Private Sub MnuOperNotCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOperNotCheck.Click
        Call SetFiltr_OperNotCheck()
    End Sub

    Private Sub SetFiltr_OperNotCheck()
        intFiltrNotSend = 3
        FGridNotSend.CaptionVisible = True
        FGridNotSend.CaptionText = " фильтр -> Операции, обнаруженные на основе автоматических рекомендаций и непроверенные Пользователем"
        Call FillGridNotSend()
    End Sub

    Private Sub MnuOperCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOperCheck.Click
        Call SetFiltr_OperCheck()
    End Sub

    Private Sub SetFiltr_OperCheck()
        intFiltrNotSend = 4
        FGridNotSend.CaptionVisible = True
        FGridNotSend.CaptionText = " фильтр -> Операции, обнаруженные на основе автоматических рекомендаций и проверенные Пользователем"
        Call FillGridNotSend()
    End Sub

    ''' <summary>
    ''' The check marks are recomputed from the global flag on every popup, so they stay correct
    ''' even if the flag was changed by the tuning dialog or somewhere else.
    ''' </summary>
    Private Sub MnuTunGrid_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGrid.Popup
        If TSGrids.gGridFrm321P_MONITOR_Flag_User Then
            MnuTunGrid_User.Checked = True
            MnuTunGrid_Default.Checked = False
        Else
            MnuTunGrid_User.Checked = False
            MnuTunGrid_Default.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' This does the same for the not-sent grid, driven by its own flag.
    ''' </summary>
    Private Sub MenuItem14_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem14.Popup
        If TSGrids.gGridFrm321P_NOTSEND_Flag_User Then
            MnuTunGridNotSend_User.Checked = True
            MnuTunGridNotSend_Default.Checked = False
        Else
            MnuTunGridNotSend_User.Checked = False
            MnuTunGridNotSend_Default.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' This does the same for the sent grid. It repeats the refresh done after the tuning dialog,
    ''' because the flag may also change elsewhere.
    ''' </summary>
    Private Sub MenuItem25_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem25.Popup
        If TSGrids.gGridFrm321P_SEND_Flag_User Then
            MnuTunGridSend_User.Checked = True
            MnuTunGridSend_Default.Checked = False
        Else
            MnuTunGridSend_User.Checked = False
            MnuTunGridSend_Default.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Returns True only if no checked row has an over-length field and no exception occurred. Any
    ''' single violation, or any error, turns the result to False.
    ''' </summary>
    Private Function CheckLengthFields() As Boolean

        Dim numfile As Integer
        Dim DS As New DataSet
        Dim AdAdapter As SqlDataAdapter

        Dim GruppU0, GruppU3 As String

        ' The result starts as True, and every failed check below only ever sets it to False.
        CheckLengthFields = True

        ' A trailing backslash is added only when it is missing before the file name is appended.
        ' For example, "D:\Prot" and "D:\Prot\" both become "D:\Prot\321P.txt".
        If Mid(Common.gPathProtokol.Trim, Common.gPathProtokol.Trim.Length, 1) <> "\" Then
            Me.strPathProtocol = Common.gPathProtokol & "\"
        Else
            Me.strPathProtocol = Common.gPathProtokol
        End If
        Me.strPathProtocol = Me.strPathProtocol & "321P.txt"

        ' MakeProtokol fills numfile with the file number. Every later MakeLineProtokol call
        ' writes through that number, and the Finally block closes it.
        Call MakeProtokol(Me.strPathProtocol, numfile)

        Try
            Dim count As Integer

            ' Only rows whose PR_TO_REP cell is True are checked. Selecting each row highlights
            ' the operation currently being examined.
            For count = 0 To CountNotSend - 1
                If FGridNotSend.Item(count, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "PR_TO_REP")) = True Then

                    FGridNotSend.Select(count)

                    ' A new adapter is built for each row, with the bank and the row's
                    ' ZAPROS_KFM_ALL_ID passed as parameters rather than joined into the SQL text.
                    AdAdapter = New SqlDataAdapter("EXECUTE ZAPROS_KFM_CHECK_LENGTH_FIELDS " & _
                                                    " @BANK_ID = @BANK_ID, " & _
                                                    " @ZAPROS_KFM_ALL_ID  = @ZAPROS_KFM_ALL_ID", _
                                                    Common.gConString)
                    AdAdapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", Common.gBANK_ID)
                    AdAdapter.SelectCommand.Parameters.AddWithValue("@ZAPROS_KFM_ALL_ID", GridNotSend.Item(count, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "ZAPROS_KFM_ALL_ID")))
                    ' The DataSet is cleared before each fill, so Tables(0).Rows(0) always holds
                    ' the current row's result. If the procedure returns no rows, the access below
                    ' throws and the Catch block sets the result to False.
                    DS.Clear()
                    AdAdapter.SelectCommand.CommandTimeout = Common.gCommandTimeout
                    AdAdapter.Fill(DS)

                    ' B_RECIP decides which participant is which. When it is 0, the "0" columns
                    ' describe the bank's client and the "3" columns the foreign counterparty; any
                    ' other value swaps the two labels.
                    If DS.Tables(0).Rows(0).Item("B_RECIP") = 0 Then
                        GruppU0 = "Клиенту Банка"
                        GruppU3 = "Иностранному Контрагенту"
                    Else
                        GruppU0 = "Иностранному Контрагенту"
                        GruppU3 = "Клиенту Банка"
                    End If

                    ' Each checked operation gets its own block in the protocol, headed by its
                    ' NUMB_P number between separator lines.
                    MakeLineProtokol(Me.strPathProtocol, numfile, "---------------------------------------------------------------------------------------------------------", "")
                    MakeLineProtokol(Me.strPathProtocol, numfile, "Номер сведений п/п: " & GridNotSend.Item(count, GetColNumberByName(FTS_NOTSEND, FTS_NOTSENDColumnsCount, "NUMB_P")), "")
                    MakeLineProtokol(Me.strPathProtocol, numfile, "---------------------------------------------------------------------------------------------------------", "")

                    ' The participant heading is written only when the name is something other
                    ' than "0".
                    If DS.Tables(0).Rows(0).Item("NAMEU0").ToString.Trim <> "0" Then
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Информация по " & GruppU0 & " ", DS.Tables(0).Rows(0).Item("NAMEU0").ToString.Trim & ":")
                    End If

                    ' The limits are 254 characters for the name, 40 for region, locality and
                    ' street, 7 for house, building and office numbers, and 34 for the account.
                    ' Values are trimmed before measuring. Checking continues after a failure, so
                    ' a 41-character street and an 8-character house number both get logged for
                    ' the same row.
                    If DS.Tables(0).Rows(0).Item("NAMEU0").ToString.Trim.Length > 254 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Наименование " & GruppU0 & " превышает 254 символа: ", DS.Tables(0).Rows(0).Item("NAMEU0").ToString.Trim)
                    End If

                    ' The AMR_ fields hold the place of state registration. The ADRESS_ fields
                    ' further down hold the actual location, and both sets have the same limits.
                    If DS.Tables(0).Rows(0).Item("AMR_R0").ToString.Trim.Length > 40 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Район (регион) (место государственной регистрации) превышает 40 символа: ", DS.Tables(0).Rows(0).Item("AMR_R0").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("AMR_G0").ToString.Trim.Length > 40 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Населенный пункт (город, ПГТ и т.п.) (место государственной регистрации) превышает 40 символа: ", DS.Tables(0).Rows(0).Item("AMR_G0").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("AMR_U0").ToString.Trim.Length > 40 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Наименование улицы (место государственной регистрации) превышает 40 символа: ", DS.Tables(0).Rows(0).Item("AMR_U0").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("AMR_D0").ToString.Trim.Length > 7 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер дома (место государственной регистрации) превышает 7 символов: ", DS.Tables(0).Rows(0).Item("AMR_D0").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("AMR_K0").ToString.Trim.Length > 7 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер корпуса (место государственной регистрации) превышает 7 символов: ", DS.Tables(0).Rows(0).Item("AMR_K0").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("AMR_O0").ToString.Trim.Length > 7 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер офиса (место государственной регистрации) превышает 7 символов: ", DS.Tables(0).Rows(0).Item("AMR_O0").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ADRESS_R0").ToString.Trim.Length > 40 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Район (регион) (местонахождение) превышает 40 символа: ", DS.Tables(0).Rows(0).Item("ADRESS_R0").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ADRESS_G0").ToString.Trim.Length > 40 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Населенный пункт (город, ПГТ и т.п.) (местонахождение) превышает 40 символа:", DS.Tables(0).Rows(0).Item("ADRESS_G0").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ADRESS_U0").ToString.Trim.Length > 40 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Наименование улицы (местонахождение) превышает 40 символа: ", DS.Tables(0).Rows(0).Item("ADRESS_U0").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ADRESS_D0").ToString.Trim.Length > 7 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер дома (местонахождение) превышает 7 символов: ", DS.Tables(0).Rows(0).Item("ADRESS_D0").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ADRESS_K0").ToString.Trim.Length > 7 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер корпуса (местонахождение) превышает 7 символов: ", DS.Tables(0).Rows(0).Item("ADRESS_K0").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ADRESS_O0").ToString.Trim.Length > 7 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер офиса (местонахождение) превышает 7 символов: ", DS.Tables(0).Rows(0).Item("ADRESS_O0").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ACC_B0").ToString.Trim.Length > 34 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер счета участника операции превышает 34 символа: ", DS.Tables(0).Rows(0).Item("ACC_B0").ToString.Trim)
                    End If


                    ' A blank line separates the first participant's findings from the second's.
                    MakeLineProtokol(Me.strPathProtocol, numfile, "", "")

                    ' The second participant, the "3" columns, is checked against exactly the same
                    ' limits, with the GruppU3 label in its messages.
                    If DS.Tables(0).Rows(0).Item("NAMEU3").ToString.Trim <> "0" Then
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Информация по " & GruppU3 & " ", DS.Tables(0).Rows(0).Item("NAMEU3").ToString.Trim & ":")
                    End If

                    If DS.Tables(0).Rows(0).Item("NAMEU3").ToString.Trim.Length > 254 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Наименование " & GruppU3 & " превышает 254 символа: ", DS.Tables(0).Rows(0).Item("NAMEU3").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("AMR_R3").ToString.Trim.Length > 40 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Район (регион) (место государственной регистрации) превышает 40 символа: ", DS.Tables(0).Rows(0).Item("AMR_R3").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("AMR_G3").ToString.Trim.Length > 40 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Населенный пункт (город, ПГТ и т.п.) (место государственной регистрации) превышает 40 символа: ", DS.Tables(0).Rows(0).Item("AMR_G3").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("AMR_U3").ToString.Trim.Length > 40 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Наименование улицы (место государственной регистрации) превышает 40 символа: ", DS.Tables(0).Rows(0).Item("AMR_U3").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("AMR_D3").ToString.Trim.Length > 7 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер дома (место государственной регистрации) превышает 7 символов: ", DS.Tables(0).Rows(0).Item("AMR_D3").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("AMR_K3").ToString.Trim.Length > 7 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер корпуса (место государственной регистрации) превышает 7 символов: ", DS.Tables(0).Rows(0).Item("AMR_K3").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("AMR_O3").ToString.Trim.Length > 7 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер офиса (место государственной регистрации) превышает 7 символов: ", DS.Tables(0).Rows(0).Item("AMR_O3").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ADRESS_R3").ToString.Trim.Length > 40 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Район (регион) (местонахождение) превышает 40 символа: ", DS.Tables(0).Rows(0).Item("ADRESS_R3").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ADRESS_G3").ToString.Trim.Length > 40 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Населенный пункт (город, ПГТ и т.п.) (местонахождение) превышает 40 символа: ", DS.Tables(0).Rows(0).Item("ADRESS_G3").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ADRESS_U3").ToString.Trim.Length > 40 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Наименование улицы (местонахождение) превышает 40 символа: ", DS.Tables(0).Rows(0).Item("ADRESS_U3").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ADRESS_D3").ToString.Trim.Length > 7 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер дома (местонахождение) превышает 7 символов: ", DS.Tables(0).Rows(0).Item("ADRESS_D3").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ADRESS_K3").ToString.Trim.Length > 7 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер корпуса (местонахождение) превышает 7 символов: ", DS.Tables(0).Rows(0).Item("ADRESS_K3").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ADRESS_O3").ToString.Trim.Length > 7 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер офиса (местонахождение) превышает 7 символов: ", DS.Tables(0).Rows(0).Item("ADRESS_O3").ToString.Trim)
                    End If

                    If DS.Tables(0).Rows(0).Item("ACC_B3").ToString.Trim.Length > 34 Then
                        CheckLengthFields = False
                        MakeLineProtokol(Me.strPathProtocol, numfile, "Номер счета участника операции превышает 34 символа: ", DS.Tables(0).Rows(0).Item("ACC_B3").ToString.Trim)
                    End If


                    ' A blank line closes the operation's block before the next checked row.
                    MakeLineProtokol(Me.strPathProtocol, numfile, "", "")

                End If
            Next
        Catch ex As Exception
            ' Any error in the query or the writing stops the whole loop. The rows after the
            ' failing one are not checked, and the result becomes False.
            MsgError("Ошибка при записи в файл протокола." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
            gConString.Close()
            CheckLengthFields = False

        Finally
            ' The protocol file is closed whether the loop finishes or fails.
            FileClose(numfile)
        End Try

    End Function

    Private Sub MnuAllOperSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAllOperSend.Click
        Call SetFiltr_AllOperSend()
    End Sub

    ''' <summary>
    ''' Code 0 is the unfiltered sent view. Codes 1 to 4 below select the filter described in each
    ''' caption.
    ''' </summary>
    Private Sub SetFiltr_AllOperSend()
        intFiltrSend = 0
        FGridSend.CaptionVisible = False
        FGridSend.CaptionText = ""
        Call FillGridSend()
    End Sub

    Private Sub MnuOperSendToday_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOperSendToday.Click
        Call SetFiltr_OperSendToday()
    End Sub

    Private Sub SetFiltr_OperSendToday()
        intFiltrSend = 1
        FGridSend.CaptionVisible = True
        FGridSend.CaptionText = " фильтр -> Операции, выгруженные в течение текущего дня"
        Call FillGridSend()
    End Sub

    Private Sub MnuOperSendFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOperSendFirst.Click
        Call SetFiltr_OperSendFirst()
    End Sub

    Private Sub SetFiltr_OperSendFirst()
        intFiltrSend = 2
        FGridSend.CaptionVisible = True
        FGridSend.CaptionText = " фильтр -> Первичная передача файла ОЭС"
        Call FillGridSend()
    End Sub

    Private Sub MnuOperSendTerror_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOperSendTerror.Click
        Call SetFiltr_OperSendTerror()
    End Sub

    Private Sub SetFiltr_OperSendTerror()
        intFiltrSend = 3
        FGridSend.CaptionVisible = True
        FGridSend.CaptionText = " фильтр -> Передача файла с информацией, связанной с финансированием терроризма"
        Call FillGridSend()
    End Sub

    Private Sub MnuOperSendEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuOperSendEdit.Click
        Call SetFiltr_OperSendEdit()
    End Sub

    Private Sub SetFiltr_OperSendEdit()
        intFiltrSend = 4
        FGridSend.CaptionVisible = True
        FGridSend.CaptionText = " фильтр -> Передача скорректированного файла"
        Call FillGridSend()
    End Sub


    ''' <summary>
    ''' The transfer button is enabled only when a row is current and its DBFFILENAME is non-null,
    ''' longer than 5 characters after trimming, and has a sixth character (index 5) other than "1".
    ''' For example, "ABCDE2X" enables it, while "ABCDE1X" or "ABCDE" disables it and shows the
    ''' explanatory label.
    ''' </summary>
    Private Sub GridSend_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles GridSend.Navigate

        If GridSend.CurrentRowIndex >= 0 Then
            If Not IsDBNull(GridSend.Item(GridSend.CurrentRowIndex, GetColNumberByName(FTS_SEND, FTS_SENDColumnsCount, "DBFFILENAME"))) AndAlso _
               GridSend.Item(GridSend.CurrentRowIndex, GetColNumberByName(FTS_SEND, FTS_SENDColumnsCount, "DBFFILENAME")).ToString.Trim.Length > 5 AndAlso _
               GridSend.Item(GridSend.CurrentRowIndex, GetColNumberByName(FTS_SEND, FTS_SENDColumnsCount, "DBFFILENAME")).ToString.Trim.Substring(5, 1) <> "1" Then
                btnPerenos.Enabled = True
                lbText.Text = ""
            Else
                btnPerenos.Enabled = False
                lbText.Text = "(Операции скорректированного файла невозможно перенести в список операций для выгрузки в файл)"
            End If
        Else
            ' With no current row there is nothing to transfer, so the button is disabled and the
            ' label is cleared.
            btnPerenos.Enabled = False
            lbText.Text = ""
        End If
    End Sub

    Private Sub GridSend_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridSend.Resize

    End Sub

    ''' <summary>
    ''' Both phone boxes are cleared first so that no stale value remains. tbKOD_TELEFON is never
    ''' refilled here, and only TEL is copied.
    ''' </summary>
    Private Sub cmbFIO_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIO.SelectedIndexChanged
        txtTELEFON.Text = ""
        tbKOD_TELEFON.Text = ""
        Dim intI As Integer = cmbFIO.SelectedIndex
        ' SelectedIndex is -1 when nothing is selected. Otherwise it is used directly as a row
        ' index into DS_FIO, which requires the combo items to be in the same order as the table
        ' rows.
        If intI < 0 Then Exit Sub
        If Not IsDBNull(DS_FIO.Tables(0).Rows(intI).Item("TEL")) Then
            txtTELEFON.Text = DS_FIO.Tables(0).Rows(intI).Item("TEL").ToString.Trim
        End If
    End Sub
End Class
