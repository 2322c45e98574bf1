' Checks or loads documents read from Word files for four document types through one shared
' routine. Each wrapper passes its type name to Load_Documents. Load_Documents walks the marked
' rows of GridDoc and finds each file's parsed entry in arLoad_DOCs by type and file name. It
' passes the fields to IMPORT_EXPORT_DATA.FormatnoLogicControlBeforeADD, counts the results, and
' adds them to the form-wide iTotalCount* totals.
Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form

    Private Sub Load_PS(ByVal OnlyCheck As Boolean)
        Load_Documents("PS", OnlyCheck)
    End Sub

    Private Sub Load_SPR_CONFIRM(ByVal OnlyCheck As Boolean)
        Load_Documents("SPR_CONFIRM", OnlyCheck)
    End Sub

    Private Sub Load_SPR_VAL_OPR(ByVal OnlyCheck As Boolean)
        Load_Documents("SPR_VAL_OPR", OnlyCheck)
    End Sub

    Private Sub Load_SPR_RUB(ByVal OnlyCheck As Boolean)
        Load_Documents("SPR_RUB", OnlyCheck)
    End Sub

    ''' <summary>
    ''' Проверяет/загружает документы типа sTable, отмеченные в списке файлов (SELECT_FLAG), через
    ''' IMPORT_EXPORT_DATA.FormatnoLogicControlBeforeADD; поля документа прочитаны из Word-файла в
    ''' CheckAndReadWordFiles. Итоги пишутся в протокол.
    ''' </summary>
    Private Sub Load_Documents(ByVal sTable As String, ByVal OnlyCheck As Boolean)

        Dim intINSERT As Integer = 0
        Dim intUPDATE As Integer = 0
        Dim intALL As Integer = 0
        Dim intOK As Integer = 0
        Dim intBAD As Integer = 0
        Dim iRow As Integer
        Dim Index As Integer
        Dim Result As Integer
        Dim sFileName As String

        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = GridDocCount
        ProgressBar1.Value = 0

        For iRow = 0 To GridDocCount - 1
            ' The value advances before the mark test, so unmarked rows move the bar too.
            ProgressBar1.Value = iRow + 1
            ' DoEvents lets the form repaint and update the bar during the loop.
            System.Windows.Forms.Application.DoEvents()

            If GridDoc(iRow, GetColNumberByName(ts, tsColumnsCount, "SELECT_FLAG")) <> True Then Continue For
            sFileName = GridDoc(iRow, GetColNumberByName(ts, tsColumnsCount, "FileName")).ToString

            ' Entries of other types are skipped, so the same marked list serves all four
            ' wrappers. Exit For stops after the first entry matching both type and name.
            For Index = 0 To arLoad_DOCs.Length - 1
                If arLoad_DOCs(Index).LoadDoc = sTable And arLoad_DOCs(Index).FileName = sFileName Then
                    intALL += 1
                    Result = IMPORT_EXPORT_DATA.FormatnoLogicControlBeforeADD(arLoad_DOCs(Index).Fields, sFileName, sw, OnlyCheck, sTable, "word")
                    ' 0 - добавлен (или проверен без ошибок), 1 - изменён, 3 - оставлен без изменений, 2 - ошибка
                    Select Case Result
                        Case 0
                            intOK += 1
                            ' In check mode a 0 counts only as OK, and an insert is counted only
                            ' when loading.
                            If Not OnlyCheck Then intINSERT += 1
                        Case 1
                            intOK += 1
                            intUPDATE += 1
                        Case 3
                            intOK += 1
                        Case Else
                            intBAD += 1
                    End Select
                    Exit For
                End If
            Next
        Next

        If OnlyCheck Then
            WriteTotalForCheckDoc(intALL, intOK, intBAD, sTable)
        Else
            WriteTotalForLoadDoc(intINSERT, intUPDATE, intALL, intOK, intBAD, 0, sTable)
        End If

        ' These totals are not reset here, so they add up over successive calls.
        iTotalCountAll += intALL
        iTotalCountOK += intOK
        iTotalCountBAD += intBAD
        ProgressBar1.Value = 0

    End Sub

End Class
