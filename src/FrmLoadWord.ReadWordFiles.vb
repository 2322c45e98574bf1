' Scans a folder for Word files, opens each one hidden in a single late-bound Word instance, and
' reads its document variables to learn the template type, version and check status. Files with a
' recognised type and a new enough version are passed to the matching FillArrayFields routine, and
' each successful result is appended to the shared arLoad_DOCs array. Afterwards the form's
' per-type counters, checkboxes and show buttons are updated. GetVariableByName is a standalone
' lookup over the same Variables collection.
Imports BCCAS.BCCAS_MAIN

Partial Public Class FrmLoadWord
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the document's Variables collection and returns the value of the first variable whose
    ''' name matches exactly, or an empty string when none does. The parameter is late-bound Object,
    ''' so any object exposing a Variables collection with Name and Value members works.
    ''' </summary>
    Public Function GetVariableByName(ByVal WordDoc As Object, ByVal Name As String) As String

        Dim par As Object
        Dim sResult As String = ""

        For Each par In WordDoc.Variables
            If par.Name = Name Then
                sResult = par.Value
                Exit For
            End If
        Next

        Return sResult

    End Function

    ''' <summary>
    ''' Returns True when at least one of the four document types ended up with its checkbox
    ''' enabled. Every file's open, read and close happens inside its own Try, so one unreadable
    ''' file is reported and the scan moves on to the next file.
    ''' </summary>
    Private Function CheckAndReadWordFiles() As Boolean

        Dim RetV As Boolean = False

        Dim iDocPs As Integer = 0
        Dim iDocSPRSPD As Integer = 0
        Dim iDocSvod As Integer = 0
        Dim iOtherDoc As Integer = 0

        ' These counters start at -1 so that the first increment gives index 0. snumDocType_PS is
        ' the running slot in arLoad_DOCs shared by all types, and the others feed the per-entry
        ' Index.
        Dim snumDocType_PS As Integer = -1
        Dim snumDocType_SPR_CONFIRM As Integer = -1
        Dim snumDocType_SPR_VAL_OPR As Integer = -1
        Dim snumDocType_SPR_RUB As Integer = -1

        Dim arrFields() As IMPORT_EXPORT_DATA.strLoad_Document

        Dim prNotError As Boolean = False
        Dim sVersion As String = ""
        Dim DateLastCheck As String = ""
        Dim TimeLastCheck As String = ""

        Dim tmpSystemPS As String = ""

        Dim prHasVB As Boolean = False

        RetV = False

        ' Clears the grid, the shared result array and the form before scanning, so that a second
        ' run never mixes in entries from an earlier folder.
        GridDoc.TableStyles.Clear()
        GridDoc.DataSource = Nothing
        GridDoc.CaptionVisible = False
        GridDoc.CaptionText = ""
        GridDocCount = 0
        GridDoc.Tag = ""

        ReDim arLoad_DOCs(0)

        ClearForm()

        ' The protocol opened here is closed by CloseProtokol at the end on both the success and
        ' the no-files paths.
        StartWriteProtokol()

        Dim din As New IO.DirectoryInfo(tbPathToWordFiles.Text.Trim)
        din.Refresh()
        ' The "*.doc*" pattern also takes in .docx and .docm files along with .doc.
        Dim docFiles() As IO.FileInfo = din.GetFiles("*.doc*")

        ' A single hidden Word instance serves every file; it is only quit after the loop, so
        ' per-file errors must not escape the loop.
        Dim wApp = CreateObject("Word.Application")
        wApp.Visible = False

        ProgressBar1.Minimum = 0
        ' The bar's value is raised once per file before any skip, so it reaches Maximum exactly
        ' when the last file has been handled.
        ProgressBar1.Maximum = docFiles.Length
        ProgressBar1.Value = 0


        For Each fi As IO.FileInfo In docFiles

            ' DoEvents lets the form repaint and the progress bar update during a long run of COM
            ' calls.
            System.Windows.Forms.Application.DoEvents()
            ProgressBar1.Value = ProgressBar1.Value + 1
            ProgressBar1.Refresh()

            ' This is an exact equality test: a file that is Hidden and Archive and nothing else
            ' is skipped, but one that is also ReadOnly is not.
            If fi.Attributes = (System.IO.FileAttributes.Hidden Or System.IO.FileAttributes.Archive) Then Continue For

            If FileLocked(fi.FullName) Then
                MsgBox("Ошибка чтения из файла: " & fi.FullName.Trim & vbCrLf & "Возможно файл открыт или используется другим пользователем или каталог, в котором формируется файл имеет разрешение только на чтение.", MsgBoxStyle.Exclamation, "Сообщение")
                Continue For
            End If

            Dim wDoc = Nothing

            Try
                wDoc = wApp.Documents.open(fi.FullName)

                ' The per-file values are reset first so that a file lacking a variable cannot
                ' inherit the value read from the previous file.
                sVersion = ""
                prNotError = False
                DateLastCheck = ""
                TimeLastCheck = ""
                tmpSystemPS = ""
                prHasVB = False
                ' HasVBProject is read before the variable loop because the SYSTEM__ERROR branch
                ' depends on it whatever order the variables come in.
                prHasVB = wDoc.HasVBProject

                For Each p In wDoc.Variables

                    If p.name = "SYSTEM__PS" Then
                        tmpSystemPS = p.value.ToString.ToUpper
                    End If
                    ' A non-blank SYSTEM__ERROR only counts when the document carries a VBA
                    ' project; the string is then converted to Boolean by late binding, for
                    ' example "True" becomes True.
                    If p.name = "SYSTEM__ERROR" Then
                        If p.value.ToString.TrimStart.Length = 0 Then
                            prNotError = False
                        Else
                            If prHasVB = False Then
                                prNotError = False
                            Else
                                prNotError = p.value
                            End If
                        End If
                    End If
                    If p.name = "SYSTEM__VERSION" Then
                        sVersion = p.value
                    End If
                    If p.name = "SYSTEM__CUR_DATE" Then
                        DateLastCheck = p.value
                    End If
                    If p.name = "SYSTEM__CUR_TIME" Then
                        TimeLastCheck = p.value
                    End If
                Next

                ' And binds tighter than Or, and both tests compare strings ordinally. For a
                ' non-SPR_CONFIRM file, "2.5" < "3" is true and the file is rejected, while "3.1"
                ' < "3" is false because "3" is a prefix of the longer string. For SPR_CONFIRM
                ' only the first character is compared with "2", so "1.9" is rejected and "2.0"
                ' passes.
                If tmpSystemPS <> "SPR_CONFIRM" And sVersion < "3" Or tmpSystemPS = "SPR_CONFIRM" And sVersion.Trim.Substring(0, 1) < "2" Then
                    ' версия шаблона должна быть выше, чтобы избежать случая, когда загружается устаревший шаблон
                    Call MsgError("Устаревшая версия шаблона. Невозможно загрузить данный файл " & fi.FullName, "Сообщение об ошибке")
                Else

                    ' arrFields is reset for each file; every stored entry keeps the array that
                    ' its Fill routine filled.
                    ReDim arrFields(0)

                    Dim prLoadPS As Boolean = False

                    If tmpSystemPS = "PS" And prLoadPS Then

                        Dim sLoadDoc As String = tmpSystemPS
                        snumDocType_SPR_CONFIRM += 1

                        Dim fillRet As Boolean = False
                        If sVersion = "4.0" Then
                            fillRet = FillArrayFieldsPS_138I_DopCheck(wApp, wDoc, fi.FullName, arrFields, sLoadDoc)
                        Else
                            fillRet = FillArrayFieldsPS_138I(wApp, wDoc, tbPathToWordFiles.Text.Trim, arrFields, sLoadDoc)
                        End If

                        If fillRet Then
                            sVersionPS = sVersion
                            snumDocType_PS += 1

                            ReDim Preserve arLoad_DOCs(snumDocType_PS)

                            arLoad_DOCs(snumDocType_PS).LoadDoc = sLoadDoc
                            arLoad_DOCs(snumDocType_PS).Index = snumDocType_SPR_CONFIRM
                            arLoad_DOCs(snumDocType_PS).Fields = arrFields
                            arLoad_DOCs(snumDocType_PS).FileName = fi.FullName
                            arLoad_DOCs(snumDocType_PS).prNotError = prNotError
                            arLoad_DOCs(snumDocType_PS).Version = sVersion
                            arLoad_DOCs(snumDocType_PS).DateLastCheck = DateLastCheck
                            arLoad_DOCs(snumDocType_PS).TimeLastCheck = TimeLastCheck
                            arLoad_DOCs(snumDocType_PS).LastWriteTime = fi.LastWriteTime

                            iDocPs += 1

                        End If

                    End If

                    ' The template version picks the reader. Versions "3.1" and "3.2" take one
                    ' variant, "4.0" receives the file's full path, and any other version receives
                    ' the folder path instead.
                    If tmpSystemPS = "SPR_CONFIRM" Then

                        Dim sLoadDoc As String = tmpSystemPS
                        snumDocType_SPR_VAL_OPR += 1
                        Dim fillRet As Boolean = False

                        If sVersion = "3.2" Or sVersion = "3.1" Then
                            fillRet = FillArrayFieldsSPR_CONFIRM_138I_3016U(wApp, wDoc, tbPathToWordFiles.Text.Trim, arrFields, sLoadDoc)
                        ElseIf sVersion = "4.0" Then
                            fillRet = FillArrayFieldsSPR_CONFIRM_181I(wApp, wDoc, fi.FullName, arrFields, sLoadDoc)
                        Else
                            fillRet = FillArrayFieldsSPR_CONFIRM_138I(wApp, wDoc, tbPathToWordFiles.Text.Trim, arrFields, sLoadDoc)
                        End If

                        If fillRet Then
                            ' The module-level version for this type keeps whatever the last
                            ' successfully loaded file carried.
                            sVersionSPD = sVersion
                            snumDocType_PS += 1

                            ' ReDim Preserve grows the array by one slot each time, keeping
                            ' earlier entries, so arLoad_DOCs ends up holding exactly the
                            ' successfully filled files in folder order.
                            ReDim Preserve arLoad_DOCs(snumDocType_PS)

                            arLoad_DOCs(snumDocType_PS).LoadDoc = sLoadDoc
                            arLoad_DOCs(snumDocType_PS).Index = snumDocType_SPR_VAL_OPR
                            arLoad_DOCs(snumDocType_PS).Fields = arrFields
                            arLoad_DOCs(snumDocType_PS).FileName = fi.FullName
                            arLoad_DOCs(snumDocType_PS).prNotError = prNotError

                            arLoad_DOCs(snumDocType_PS).Version = sVersion
                            arLoad_DOCs(snumDocType_PS).DateLastCheck = DateLastCheck
                            arLoad_DOCs(snumDocType_PS).TimeLastCheck = TimeLastCheck
                            arLoad_DOCs(snumDocType_PS).LastWriteTime = fi.LastWriteTime

                            iDocSPRSPD += 1

                        End If

                    End If

                    If tmpSystemPS = "SPR_VAL_OPR" Then
                        Dim sLoadDoc As String = tmpSystemPS
                        snumDocType_SPR_RUB += 1
                        Dim fillRet As Boolean = False

                        ' Version "3.1" and "4.0" files each have their own reader, and every
                        ' other version goes to the base SPR_VAL_OPR reader.
                        If sVersion = "3.1" Then
                            fillRet = FillArrayFieldsSPR_VAL_OPR_138I_3865U(wApp, wDoc, tbPathToWordFiles.Text.Trim, arrFields, sLoadDoc)
                        ElseIf sVersion = "4.0" Then
                            fillRet = FillArrayFieldsSPR_VAL_OPR_138I_3865U_DopCheck(wApp, wDoc, fi.FullName, arrFields, sLoadDoc)
                        Else
                            fillRet = FillArrayFieldsSPR_VAL_OPR_138I(wApp, wDoc, tbPathToWordFiles.Text.Trim, arrFields, sLoadDoc)
                        End If

                        If fillRet Then
                            sVersionSVO = sVersion
                            snumDocType_PS += 1

                            ReDim Preserve arLoad_DOCs(snumDocType_PS)

                            arLoad_DOCs(snumDocType_PS).LoadDoc = sLoadDoc
                            arLoad_DOCs(snumDocType_PS).Index = snumDocType_SPR_RUB
                            arLoad_DOCs(snumDocType_PS).Fields = arrFields
                            arLoad_DOCs(snumDocType_PS).FileName = fi.FullName
                            arLoad_DOCs(snumDocType_PS).prNotError = prNotError
                            arLoad_DOCs(snumDocType_PS).Version = sVersion
                            arLoad_DOCs(snumDocType_PS).DateLastCheck = DateLastCheck
                            arLoad_DOCs(snumDocType_PS).TimeLastCheck = TimeLastCheck
                            arLoad_DOCs(snumDocType_PS).LastWriteTime = fi.LastWriteTime

                            iDocSvod += 1

                        End If

                    End If

                End If

            Catch ex As Exception
                MsgError("Ошибка! Невозможно прочитать файл " & fi.FullName & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
            Finally
                Try
                    ' Closes without saving. If Open failed, wDoc is still Nothing and the
                    ' resulting late-bound error is swallowed here, so cleanup never hides the
                    ' error already shown.
                    wDoc.Close(False)
                    wDoc = Nothing
                Catch ex As Exception
                End Try
            End Try

            ' Forcing a collection and waiting for finalizers lets the runtime release the COM
            ' wrappers for the document before the next file is opened.
            GC.Collect()
            GC.WaitForPendingFinalizers()

        Next

        ProgressBar1.Value = 0
        ' Marking the Normal template as saved keeps Word from asking to save it when Quit runs on
        ' the hidden instance.
        wApp.NormalTemplate.Saved = True
        wApp.Quit(True)
        wApp = Nothing

        GC.Collect()
        GC.WaitForPendingFinalizers()

        ' A type's count, checkbox and show button are set only when at least one file of that
        ' type was loaded; nothing here disables them.
        If iDocPs > 0 Then
            tbCount_PS.Text = iDocPs.ToString
            ChkPS.Enabled = True
            btnShowPS.Enabled = True
        End If

        If iDocSPRSPD > 0 Then
            tbCount_SPR_CONFIRM.Text = iDocSPRSPD.ToString
            ChkSPR_CONFIRM.Enabled = True
            btnShowSPR_CONFIRM.Enabled = True
        End If

        If iDocSvod > 0 Then
            tbCount_SPR_VAL_OPR.Text = iDocSvod.ToString
            ChkSPR_VAL_OPR.Enabled = True
            btnShowSPR_VAL_OPR.Enabled = True
        End If

        If iOtherDoc > 0 Then
            tbCount_SPR_RUB.Text = iOtherDoc.ToString
            ChkSPR_RUB.Enabled = True
            btnShowSPR_RUB.Enabled = True
        End If

        ' The overall outcome is read from the four checkboxes' Enabled state rather than from the
        ' counters. If none is enabled, the user is told that no usable files were found and the
        ' function returns False.
        If ChkSPR_VAL_OPR.Enabled = False And _
        ChkSPR_RUB.Enabled = False And _
        ChkSPR_CONFIRM.Enabled = False And _
        ChkPS.Enabled = False Then

            MsgBox("Отсутствуют Word-файлы формата АСВКБ или в загружаемых файлах содержатся некорректные данные.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
            CloseProtokol(False)

        Else
            CloseProtokol(False)
            RetV = True
        End If

        Return RetV

    End Function

End Class
