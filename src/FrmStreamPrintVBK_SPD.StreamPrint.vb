' Prints and/or exports as PDF the grid rows the user has chosen, sending each row to a print
' routine that matches its document type, and builds export file names from per-type name
' templates. The print button runs CheckPrint first and then MakeStreamPrint. MakeStreamPrint
' walks the chosen rows, advances the progress bar, works out a folder and a file name when
' exporting, and calls the printer variant, the file variant or both of the matching routine.
' MakeFileName joins the enabled template items, taking values from the row's cells with template
' defaults as the fallback. Changing the group combo reloads the resident list, filtered by the
' selected group.
Imports ELSANOR.FrmReportViewer
Imports ELSANOR.GridView
Imports ELSANOR.Common
Imports ELSANOR.GLOBAL
Imports ELSANOR.VK
Imports BCCAS.Message
Imports ELSANOR.FrmStreamPrintIVBK

Partial Public Class FrmStreamPrintVBK_SPD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each print routine gets a mode of 1 for the printer pass, with nudCopies copies, or 2 for
    ''' the file pass, with one copy, export type "PDF" and the path RelPath &amp; strFileName. When
    ''' both boxes are checked, both passes run for the same row.
    ''' </summary>
    Private Sub MakeStreamPrint()
        Dim strFileName As String = ""
        Dim RelPath As String = ""
        Dim Copies As Integer = CInt(Me.nudCopies.Value)
        Dim TypeExport As String = "PDF"
        Cursor.Current = Cursors.WaitCursor
        Me.ProgressBar1.Minimum = 0
        ' Maximum equals the chosen row count, so the one-per-row increment inside the loop ends
        ' exactly at Maximum.
        Me.ProgressBar1.Maximum = Me.gridDOC.ChosenRowCount
        Me.ProgressBar1.Value = 0
        ' These two lines build the verb for the confirmation prompt: printer only gives "печать",
        ' file only gives "формирование", and both give "печать / формирование".
        Dim DoActionOnStreamPrint As String = IIf(Me.ChkPrintToPrinter.Checked, "печать", "")
        DoActionOnStreamPrint = IIf(Me.ChkPrintToFile.Checked, IIf(DoActionOnStreamPrint.Length = 0, "формирование", DoActionOnStreamPrint & " / формирование"), DoActionOnStreamPrint)
        ' Only an explicit No skips the batch; any other dialog result goes ahead.
        If Question("Выбрано " & GetTextByNumber(Me.gridDOC.ChosenRowCount, "документ") & ".", "Продолжить " & DoActionOnStreamPrint & " документов?", Me.Text, True) <> DialogResult.No Then
            For Each CurrentRow As DataGridViewRow In gridDOC.ChosenRows()
                Me.ProgressBar1.Value += 1
                If Me.ChkPrintToFile.Checked Then
                    If Me.chkCreateDirectory.Checked Then
                        ' With per-record folders on, the target folder comes from
                        ' CheckAndCreateDir applied to the row's trimmed REC_NAMER. Otherwise the
                        ' typed path is used.
                        RelPath = CheckAndCreateDir(CurrentRow.Cells("REC_NAMER").FormattedValue.ToString.Trim)
                    Else
                        ' Makes sure the folder ends with a backslash so that RelPath &
                        ' strFileName forms a valid path. For example, "C:\Out" becomes "C:\Out\".
                        If Not Me.tbPathToFile.Text.Trim.Substring(Me.tbPathToFile.Text.Trim.Length - 1, 1) = "\" Then
                            RelPath = Me.tbPathToFile.Text.Trim + "\"
                        Else
                            RelPath = Me.tbPathToFile.Text.Trim
                        End If

                    End If
                    ' TYPE_FILE_NAME selects which name template MakeFileName applies to this row.
                    Select Case CurrentRow.Cells("TYPE_FILE_NAME").FormattedValue.ToString.Trim
                        Case "VBK_OPL" : strFileName = MakeFileName(CurrentRow, structFileNameVBK_OPL)
                        Case "VBKC" : strFileName = MakeFileName(CurrentRow, structFileNameVBK_UKC)
                        Case "VBKK" : strFileName = MakeFileName(CurrentRow, structFileNameVBK_UKK)
                        Case "IVBKC" : strFileName = MakeFileName(CurrentRow, structFileNameIVBKC)
                        Case "IVBKK" : strFileName = MakeFileName(CurrentRow, structFileNameIVBKK)
                        Case "SPD" : strFileName = MakeFileName(CurrentRow, structFileNameSPD)
                        Case "VBK" : strFileName = MakeFileName(CurrentRow, structFileNameVBK_UK)
                    End Select
                End If
                ' REC_TYPE selects the print routine. Each document kind is printed only when its
                ' own checkbox (VBK, UK or SPD) is ticked.
                Select Case CurrentRow.Cells("REC_TYPE").FormattedValue.ToString
                    Case "ВБК"
                        If Me.ChkPrintVBK.Checked Then
                            ' The result of IsNumberPSKontract for N_PS chooses between the
                            ' contract and credit variants of the routine.
                            If IsNumberPSKontract(CurrentRow.Cells("N_PS").FormattedValue) Then
                                ' The contract variant takes an extra trailing argument, passed
                                ' here as 0, which the credit variant does not have.
                                If Me.ChkPrintToPrinter.Checked Then Print_VBK_CONTRAKT(1, CurrentRow.Cells("RESIDENT_ID").FormattedValue, CurrentRow.Cells("PS_ID").FormattedValue, "", "", Copies, False, 0)
                                If Me.ChkPrintToFile.Checked Then Print_VBK_CONTRAKT(2, CurrentRow.Cells("RESIDENT_ID").FormattedValue, CurrentRow.Cells("PS_ID").FormattedValue, RelPath & strFileName, TypeExport, 1, False, 0)
                            Else
                                If Me.ChkPrintToPrinter.Checked Then Print_VBK_KREDIT(1, CurrentRow.Cells("RESIDENT_ID").FormattedValue, CurrentRow.Cells("PS_ID").FormattedValue, "", "", Copies, False)
                                If Me.ChkPrintToFile.Checked Then Print_VBK_KREDIT(2, CurrentRow.Cells("RESIDENT_ID").FormattedValue, CurrentRow.Cells("PS_ID").FormattedValue, RelPath & strFileName, TypeExport, 1, False)
                            End If
                        End If
                    Case "Раздел I ВБК"
                        If Me.ChkPrintUK.Checked Then
                            If IsNumberPSKontract(CurrentRow.Cells("N_PS").FormattedValue) Then
                                If Me.ChkPrintToPrinter.Checked Then Print_UK_CONTRACT(1, CurrentRow.Cells("RESIDENT_ID").FormattedValue, CurrentRow.Cells("PS_ID").FormattedValue, CurrentRow.Cells("N_PS").FormattedValue, "", "", Copies)
                                If Me.ChkPrintToFile.Checked Then Print_UK_CONTRACT(2, CurrentRow.Cells("RESIDENT_ID").FormattedValue, CurrentRow.Cells("PS_ID").FormattedValue, CurrentRow.Cells("N_PS").FormattedValue, RelPath & strFileName, TypeExport, 1)
                            Else
                                If Me.ChkPrintToPrinter.Checked Then Print_UK_CREDIT(1, CurrentRow.Cells("RESIDENT_ID").FormattedValue, CurrentRow.Cells("PS_ID").FormattedValue, CurrentRow.Cells("N_PS").FormattedValue, "", "", Copies)
                                If Me.ChkPrintToFile.Checked Then Print_UK_CREDIT(2, CurrentRow.Cells("RESIDENT_ID").FormattedValue, CurrentRow.Cells("PS_ID").FormattedValue, CurrentRow.Cells("N_PS").FormattedValue, RelPath & strFileName, TypeExport, 1)
                            End If
                        End If
                    Case "СПД"
                        If Me.ChkPrintSPD.Checked Then
                            If Me.ChkPrintToPrinter.Checked Then Print_SPR_CONFIRM(1, CurrentRow.Cells("RESIDENT_ID").FormattedValue, CurrentRow.Cells("PS_ID").FormattedValue, CurrentRow.Cells("SPR_ID").FormattedValue, "", "", Copies)
                            If Me.ChkPrintToFile.Checked Then Print_SPR_CONFIRM(2, CurrentRow.Cells("RESIDENT_ID").FormattedValue, CurrentRow.Cells("PS_ID").FormattedValue, CurrentRow.Cells("SPR_ID").FormattedValue, RelPath & strFileName, TypeExport, 1)
                        End If
                    Case Else
                        ' A row of an unknown type shows a message for that row, and the loop then
                        ' moves on to the next row.
                        Information("Нет обработки для типа документа " & CurrentRow.Cells("REC_TYPE").FormattedValue.ToString, "Cообщение для программиста")
                End Select

            Next
            ' After the loop, the bar is reset, the user is told the batch is finished, and the
            ' row selection is cleared.
            Me.ProgressBar1.Value = 0
            Information("Потоковая печать документов выполнена.", Me.Text)
            Me.gridDOC.ChooseAllRows(False)
            Cursor.Current = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Walks ITEM_NAME indices from 0 to UBound - 1 and appends, in array order and with no
    ''' separator, the text of each item whose ITEM_CHEKED flag is set. No extension is added here.
    ''' </summary>
    Private Function MakeFileName(ByVal row As DataGridViewRow, ByVal structFileName As gFileNameStreamPrint) As String
        MakeFileName = ""
        Dim i As Integer = 0
        Dim strFileName As String = ""
        For i = 0 To UBound(structFileName.ITEM_NAME) - 1
            If Not structFileName.ITEM_CHEKED(i) Then Continue For
            Dim ItemName As String = structFileName.ITEM_NAME(i)
            Select Case ItemName
                Case "Базовый идентификатор Клиента Банка"
                    ' A non-empty row value takes priority and BASE_NUMBER is the fallback. If
                    ' both are empty, the item adds nothing.
                    If row.Cells("TELEX").FormattedValue.ToString.Trim.Length = 0 Then
                        If Not structFileName.BASE_NUMBER.Trim.Length > 0 Then Continue For
                        strFileName += structFileName.BASE_NUMBER.Trim
                    Else
                        strFileName += row.Cells("TELEX").FormattedValue.ToString.Trim
                    End If
                Case "№ УК"
                    If row.Cells("N_PS").FormattedValue.ToString.Trim.Length = 0 Then
                        If Not structFileName.UK.Trim.Length > 0 Then Continue For
                        strFileName += structFileName.UK.Trim
                    Else
                        ' Replacing slashes with underscores keeps the number from adding path
                        ' segments, so "123/45" becomes "123_45".
                        strFileName += row.Cells("N_PS").FormattedValue.ToString.Trim.Replace("/", "_")
                    End If
                Case "Текущая дата"
                    ' FORMAT_CURRENT_DATE picks one of the eight layouts, 0 to 7; any other value
                    ' adds nothing. Each item calls Now on its own, so the date and time items
                    ' read the clock separately.
                    Select Case structFileName.FORMAT_CURRENT_DATE
                        Case 0 : strFileName += FormatDateForYYYY_MM_DD(Now)
                        Case 1 : strFileName += FormatDateForDD_MM_YYYY(Now)
                        Case 2 : strFileName += FormatDateForYYYYMMDD(Now)
                        Case 3 : strFileName += FormatDateForDDMMYYYY(Now)
                        Case 4 : strFileName += FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                        Case 5 : strFileName += FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                        Case 6 : strFileName += FormatDateForYYYYMMDDHHMMSS(Now)
                        Case 7 : strFileName += FormatDateForDDMMYYYYHHMMSS(Now)
                    End Select
                Case "Текущее время"
                    ' FORMAT_CURRENT_TIME picks one of the layouts 0 to 3; any other value adds
                    ' nothing.
                    Select Case structFileName.FORMAT_CURRENT_TIME
                        Case 0 : strFileName += FormatDateForHH_MM(Now)
                        Case 1 : strFileName += FormatDateForHHMM(Now)
                        Case 2 : strFileName += FormatDateForHH_MM_SS(Now)
                        Case 3 : strFileName += FormatDateForHHMMSS(Now)
                    End Select
                Case "Идентификатор документа"
                    ' The row's UID is used first, then the template's UID. If both are empty, the
                    ' item is skipped.
                    If row.Cells("UID").FormattedValue.ToString.Trim.Length = 0 Then
                        If Not structFileName.UID.Trim.Length > 0 Then Continue For
                        strFileName += structFileName.UID.Trim
                    Else
                        strFileName += row.Cells("UID").FormattedValue.ToString.Trim
                    End If
                ' The free-text items are appended trimmed straight from the template and have no
                ' row-based value.
                Case "Произвольный текст 1"
                    strFileName += structFileName.FreeText1.Trim
                Case "Произвольный текст 2"
                    strFileName += structFileName.FreeText2.Trim
                Case "Произвольный текст 3"
                    strFileName += structFileName.FreeText3.Trim
                Case "Произвольный текст 4"
                    strFileName += structFileName.FreeText4.Trim
                Case "Произвольный текст 5"
                    strFileName += structFileName.FreeText5.Trim
                Case "Произвольный текст 6"
                    strFileName += structFileName.FreeText6.Trim
                Case "Произвольный текст 7"
                    strFileName += structFileName.FreeText7.Trim
            End Select
        Next
        ' The result is empty when no enabled item contributes text.
        MakeFileName = strFileName
    End Function

    ''' <summary>
    ''' CheckPrint must pass before any printing starts. The forced collection afterwards runs
    ''' pending finalizers once the batch is done.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click
        If Not CheckPrint() Then Exit Sub
        MakeStreamPrint()
        GC.Collect()
        GC.WaitForPendingFinalizers()
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        ' Index 0 of the combo is an extra entry in front of the table rows, so index n reads row
        ' n - 1. For example, SelectedIndex 3 reads Rows(2). Index 0 or no selection passes -1 as
        ' the group ID.
        Dim intGroupIDSelected As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then
            intGroupIDSelected = Me.DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1)("GROUP_ID")
        End If
        Me.cmbResidents.Items.Clear()
        Me.cmbResidents.Items.Add("< все >")
        Me.DS_Residents.Clear()
        ' A return value of 16 from Read_Residents is treated as a failed load: the list is
        ' emptied and the find button is disabled. Otherwise "< все >" is selected.
        If Not Read_Residents(Me.cmbResidents, Me.DS_Residents, True, intGroupIDSelected) = 16 Then
            Me.cmbResidents.SelectedIndex = 0
            Me.btnFindResident.Enabled = True
        Else
            Me.cmbResidents.Items.Clear()
            Me.btnFindResident.Enabled = False
        End If

    End Sub

End Class
