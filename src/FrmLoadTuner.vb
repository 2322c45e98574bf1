' Lets the user pick a document type and choose, with three radio buttons, a load mode for that
' type. The mode is stored as "0", "1" or "2" under a per-type key through VK.TUNER_DATA_SetValue
' and read back with VK.TUNER_DATA_GetValue. The form's Tag decides which types are listed: five
' for "XML", two for "WORD". Changing the selected type reloads the radio buttons, and Save writes
' the mode and also stores the only-errors checkbox in the INI file and in gblnOnlyErrorToProt.
Imports System.Data.OleDb
Imports BCCAS.Data
Public Class FrmLoadTuner

    Private Sub FrmXMLLoadTuner_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabTuner.SelectedTab = tabOPLATA
        ' Disposing the tab page also removes it from the tab control, so that page is never
        ' shown.
        TabNotVisible.Dispose()

        If Me.Tag.ToString = "XML" Then
            cmbTypeDoc.Items.Clear()
            cmbTypeDoc.Items.Add("Клиент Банка")
            cmbTypeDoc.Items.Add("Платёж")
            cmbTypeDoc.Items.Add("Счёт")
            cmbTypeDoc.Items.Add("Иностранный Контрагент")
            cmbTypeDoc.Items.Add("Банк Иностранного Контрагента")
            ' Items.Clear resets the selection to -1, so setting index 0 raises
            ' SelectedIndexChanged and loads the stored mode for the first type.
            cmbTypeDoc.SelectedIndex = 0
        ElseIf Me.Tag.ToString = "WORD" Then
            cmbTypeDoc.Items.Clear()
            cmbTypeDoc.Items.Add("Счёт")
            cmbTypeDoc.Items.Add("Иностранный Контрагент")
            cmbTypeDoc.SelectedIndex = 0
        End If


        Dim strConfigRecordFromIni As String = ""
        ' If the INI read fails, the string stays empty and the checkbox falls back to its default
        ' of checked.
        On Error Resume Next
        strConfigRecordFromIni = INIFILES.GetPrivateIni(gAppName, "FrmLoadTuner_chkOnlyError", gBCCASSETFileName)
        On Error GoTo 0
        If strConfigRecordFromIni.Trim.Length > 0 Then
            ' Any numeric value other than 1, such as 0 or 2, leaves the checkbox cleared.
            If CDbl(strConfigRecordFromIni.Trim) = 1 Then
                chkOnlyError.Checked = True
            Else
                chkOnlyError.Checked = False
            End If

        Else
            chkOnlyError.Checked = True
        End If

        BCCAS.Common.SetLabelsBold(Me)

    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            SaveTunerLoad(Me.cmbTypeDoc.Text)
            MsgBox("Настройки сохранены для типа документа: " & Me.cmbTypeDoc.Text, MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Me.Text)
        Catch ex As Exception
            MsgBox("Ошибка сохранения настроек: " & ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The name-to-key mapping must match FillTunerForEditMode, or a mode saved for one type would
    ''' be read back for another; both sides are upper-cased, so matching ignores case.
    ''' </summary>
    Private Sub SaveTunerLoad(ByVal TypeDoc As String)
        Dim ID As String = ""
        Dim Value As String = ""
        Try

            Select Case TypeDoc.ToUpper
                Case "Клиент Банка".ToUpper
                    ID = "LOAD_RESIDENTS_INSERT_MODE"
                Case "Платёж".ToUpper
                    ID = "LOAD_OPLATA_INSERT_MODE"
                Case "Счёт".ToUpper
                    ID = "LOAD_SCHET_INSERT_MODE"
                Case "Иностранный Контрагент".ToUpper
                    ID = "LOAD_IN_PART_INSERT_MODE"
                Case "Банк Иностранного Контрагента".ToUpper
                    ID = "LOAD_IN_PART_BANK_INSERT_MODE"
                Case Else
                    MsgBox("Отсутствует обработка для типа документа: " & TypeDoc & " в пр-ре SaveTunerLoad")
                    Exit Sub
            End Select


            ' If no radio button is checked, Value stays empty and an empty string is stored for
            ' the key.
            If rbtnEditAll.Checked Then
                Value = "0"
            ElseIf btnEditLoadRekv.Checked Then
                Value = "1"
            ElseIf rbtnDontEdit.Checked Then
                Value = "2"
            End If

            VK.TUNER_DATA_SetValue(ID, Value)

            ' This inner Try keeps a failed checkbox save from undoing the report of success,
            ' because the TUNER_DATA value has already been written.
            Try
                gblnOnlyErrorToProt = CBool(Me.chkOnlyError.Checked)
                INIFILES.SetPrivateIni(gAppName, "FrmLoadTuner_chkOnlyError", IIf(Me.chkOnlyError.Checked, "1", "0"), gBCCASSETFileName)
            Catch ex As Exception
                'записать в тюнинг не получилось
            End Try

        Catch ex As Exception
            ' Rethrowing lets btnSave_Click show the error text instead of the success message.
            Throw
        End Try
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub cmbTypeDoc_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTypeDoc.SelectedIndexChanged
        FillTunerForEditMode(Me.cmbTypeDoc.Text)
    End Sub

    Private Sub FillTunerForEditMode(ByVal TypeDoc As String)
        Dim vbValue As String = ""
        Dim vbID As String = ""

        Select Case TypeDoc.ToUpper
            Case "Клиент Банка".ToUpper
                vbID = "LOAD_RESIDENTS_INSERT_MODE"
            Case "Платёж".ToUpper
                vbID = "LOAD_OPLATA_INSERT_MODE"
            Case "Счёт".ToUpper
                vbID = "LOAD_SCHET_INSERT_MODE"
            Case "Иностранный Контрагент".ToUpper
                vbID = "LOAD_IN_PART_INSERT_MODE"
            Case "Банк Иностранного Контрагента".ToUpper
                vbID = "LOAD_IN_PART_BANK_INSERT_MODE"
            Case Else
                MsgBox("Отсутствует обработка для типа документа: " & TypeDoc & " в пр-ре FillTunerForEditMode")
                Exit Sub
        End Select

        ' A nonzero return from TUNER_DATA_GetValue counts as a failed read, and the mode falls
        ' back to "0" (edit all).
        If VK.TUNER_DATA_GetValue(vbID, vbValue) <> 0 Then
            vbValue = "0"
            MsgBox("Ошибка чтения информации из таблицы TUNER_DATA", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly)
        End If

        ' A stored value outside "0" to "2" leaves the radio buttons as they were.
        If vbValue = "0" Then
            Me.rbtnEditAll.Checked = True
        ElseIf vbValue = "1" Then
            Me.btnEditLoadRekv.Checked = True
        ElseIf vbValue = "2" Then
            Me.rbtnDontEdit.Checked = True
        End If

    End Sub

End Class
