' Builds the output file names for this form's VBK files and detail files from an ordered,
' user-configurable list of name parts, and loads that list for VBK from ini settings. Each
' checked part in the list adds one value to the name: a grid cell of the selected document row, a
' column of a row in DT_173_19_1_SROK, the current date, a configured free text, or the value
' looked up through VK.Read_PS_by_ID. ReadTunerFileName_VBK fills
' structFileNameUVED_ALL_173_19_1_SROK_VBK, and MakeFileNameVBK only reads it, so the settings
' must be loaded before a name is built. The button handlers open settings dialogs and reload the
' stored settings once the dialog closes.
Imports System.Math
Imports System.Convert
Imports BCCAS.Data

Partial Public Class FrmUVED_ALL_173_19_1_SROK
    Inherits System.Windows.Forms.Form

    '-
    '-
    '-
    Private Function MakeFileNameVBK(ByVal intRowIndex As Integer, ByVal intSROKIndex As Integer) As String
        ' Builds one VBK file name for grid row intRowIndex and DT_173_19_1_SROK row intSROKIndex
        ' by appending the checked parts in array order, with no separators of its own; any
        ' underscores come from free-text parts. With the default list this is "ВБК", then the
        ' date in format 0, then "_", the INN, "_" and the УНК value.
        MakeFileNameVBK = ""
        '-
        Dim intCount As Integer = 0
        Dim strFileName As String = ""
        ' The name arrays are always one slot longer than the number of parts, because
        ' ReadTunerFileName_VBK grows them to i + 1 and its default list is sized 12 for parts 0
        ' to 11. Stopping at UBound - 1 skips that spare last slot.
        For intCount = 0 To UBound(structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME) - 1
            ' ITEM_CHEKED is read at the same index as ITEM_NAME, so the two arrays must stay
            ' parallel. Unchecked parts add nothing to the name.
            If structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(intCount) Then
                ' Parts are matched by their exact Russian caption, so a caption stored under any
                ' other spelling matches no Case and is skipped without an error.
                Select Case structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(intCount)
                    Case "Базовый идентификатор Клиента Банка"
                        ' The TELEX cell of the grid row takes priority. The configured
                        ' BASE_NUMBER is used only when that cell is blank, and if both are blank
                        ' this part adds nothing.
                        If GridDoc.Rows.Item(intRowIndex).Cells("TELEX").FormattedValue.ToString().Trim().Length = 0 Then
                            If structFileNameUVED_ALL_173_19_1_SROK_VBK.BASE_NUMBER.Trim().Length > 0 Then
                                strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_VBK.BASE_NUMBER.Trim()
                            End If
                        Else
                            strFileName = strFileName & GridDoc.Rows.Item(intRowIndex).Cells("TELEX").FormattedValue.ToString().Trim()
                        End If
                    ' Uses the same fallback as the base identifier: the INN cell first, then the
                    ' configured INN, otherwise nothing.
                    Case "ИНН Клиента Банка"
                        If GridDoc.Rows.Item(intRowIndex).Cells("INN").FormattedValue.ToString().Trim().Length = 0 Then
                            If structFileNameUVED_ALL_173_19_1_SROK_VBK.INN.Trim().Length > 0 Then
                                strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_VBK.INN.Trim()
                            End If
                        Else
                            strFileName = strFileName & GridDoc.Rows.Item(intRowIndex).Cells("INN").FormattedValue.ToString().Trim()
                        End If
                    Case "Текущая дата"
                        ' FORMAT_CURRENT_DATE picks one of eight date layouts, 0 to 7. Any other
                        ' value matches no Case and adds no date. Now is read separately for each
                        ' date part.
                        Select Case structFileNameUVED_ALL_173_19_1_SROK_VBK.FORMAT_CURRENT_DATE
                            Case 0
                                strFileName = strFileName & FormatDateForYYYY_MM_DD(Now)
                            Case 1
                                strFileName = strFileName & FormatDateForDD_MM_YYYY(Now)
                            Case 2
                                strFileName = strFileName & FormatDateForYYYYMMDD(Now)
                            Case 3
                                strFileName = strFileName & FormatDateForDDMMYYYY(Now)
                            Case 4
                                strFileName = strFileName & FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5
                                strFileName = strFileName & FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6
                                strFileName = strFileName & FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7
                                strFileName = strFileName & FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select
                    ' A non-blank NAMER_S cell is used first. If the cell is blank, the configured
                    ' NAMER is used. Both values go through GetWriteFileName before being
                    ' appended.
                    Case "Краткое наименование Клиента Банка"
                        If GridDoc.Rows.Item(intRowIndex).Cells("NAMER_S").FormattedValue.ToString().Trim().Length = 0 Then
                            If structFileNameUVED_ALL_173_19_1_SROK_VBK.NAMER.Trim().Length > 0 Then
                                strFileName = strFileName & GetWriteFileName(structFileNameUVED_ALL_173_19_1_SROK_VBK.NAMER.Trim())
                            Else
                                strFileName = strFileName & GetWriteFileName(GridDoc.Rows.Item(intRowIndex).Cells("NAMER_S").FormattedValue.ToString().Trim())
                            End If
                        Else
                            strFileName = strFileName & GetWriteFileName(GridDoc.Rows.Item(intRowIndex).Cells("NAMER_S").FormattedValue.ToString().Trim())
                        End If
                    Case "УНК"
                        ' Looks up the value using the RESIDENT_ID and PS_ID columns of the SROK
                        ' row. CInt throws if either column is DBNull. Every "/" becomes "_",
                        ' because "/" is a path separator in Windows; for example "123/45" becomes
                        ' "123_45".
                        strFileName = strFileName & VK.Read_PS_by_ID(CInt(DT_173_19_1_SROK.Rows(intSROKIndex).Item("RESIDENT_ID")), CInt(DT_173_19_1_SROK.Rows(intSROKIndex).Item("PS_ID"))).Replace("/", "_")
                    Case "Произвольный текст 1"
                        ' Free texts are appended exactly as stored, untrimmed, so separators such
                        ' as "_" or spaces set in the settings are kept.
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText1
                    Case "Произвольный текст 2"
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText2
                    Case "Произвольный текст 3"
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText3
                    Case "Произвольный текст 4"
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText4
                    Case "Произвольный текст 5"
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText5
                    Case "Произвольный текст 6"
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText6
                    Case "Произвольный текст 7"
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText7
                End Select
            End If
        Next
        '-
        MakeFileNameVBK = strFileName
    End Function
    ''' <summary>
    ''' Builds a detail file name the same way as MakeFileNameVBK, but from
    ''' structFileNameUVED_ALL_173_19_1_SROK_DETAILS, with the same spare-slot loop, part order and
    ''' INN, name and УНК fallbacks. It does not offer a base identifier part. Instead it can add
    ''' the contract currency code and the expected date from the SROK row.
    ''' </summary>
    Private Function MakeFileName173Details(ByVal intRowIndex As Integer, ByVal intSROKIndex As Integer) As String
        MakeFileName173Details = ""
        '-
        Dim intCount As Integer = 0
        Dim strFileName As String = ""
        For intCount = 0 To UBound(structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME) - 1
            If structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_CHEKED(intCount) Then
                Select Case structFileNameUVED_ALL_173_19_1_SROK_DETAILS.ITEM_NAME(intCount)
                    Case "Код валюты контракта"
                        ' KOD_VAL is taken trimmed from the SROK row with no fallback, so an empty
                        ' column adds nothing.
                        strFileName = strFileName & DT_173_19_1_SROK.Rows(intSROKIndex).Item("KOD_VAL").ToString().Trim()
                    Case "ИНН Клиента Банка"
                        If GridDoc.Rows.Item(intRowIndex).Cells("INN").FormattedValue.ToString().Trim().Length = 0 Then
                            If structFileNameUVED_ALL_173_19_1_SROK_DETAILS.INN.Trim().Length > 0 Then
                                strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_DETAILS.INN.Trim()
                            End If
                        Else
                            strFileName = strFileName & GridDoc.Rows.Item(intRowIndex).Cells("INN").FormattedValue.ToString().Trim()
                        End If
                    Case "Текущая дата"
                        Select Case structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FORMAT_CURRENT_DATE
                            Case 0
                                strFileName = strFileName & FormatDateForYYYY_MM_DD(Now)
                            Case 1
                                strFileName = strFileName & FormatDateForDD_MM_YYYY(Now)
                            Case 2
                                strFileName = strFileName & FormatDateForYYYYMMDD(Now)
                            Case 3
                                strFileName = strFileName & FormatDateForDDMMYYYY(Now)
                            Case 4
                                strFileName = strFileName & FormatDateForYYYY_MM_DD_HH_MM_SS(Now)
                            Case 5
                                strFileName = strFileName & FormatDateForDD_MM_YYYY_HH_MM_SS(Now)
                            Case 6
                                strFileName = strFileName & FormatDateForYYYYMMDDHHMMSS(Now)
                            Case 7
                                strFileName = strFileName & FormatDateForDDMMYYYYHHMMSS(Now)
                        End Select
                    Case "Ожидаемый срок"
                        ' FORMAT_D_OZHID selects the layout for the D_OZHID column with the same 0
                        ' to 7 codes as the current date. Values outside that range add nothing.
                        ' This setting is kept separately from FORMAT_CURRENT_DATE, so the two
                        ' dates can use different layouts in one name.
                        Select Case structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FORMAT_D_OZHID
                            Case 0
                                strFileName = strFileName & FormatDateForYYYY_MM_DD(DT_173_19_1_SROK.Rows(intSROKIndex).Item("D_OZHID"))
                            Case 1
                                strFileName = strFileName & FormatDateForDD_MM_YYYY(DT_173_19_1_SROK.Rows(intSROKIndex).Item("D_OZHID"))
                            Case 2
                                strFileName = strFileName & FormatDateForYYYYMMDD(DT_173_19_1_SROK.Rows(intSROKIndex).Item("D_OZHID"))
                            Case 3
                                strFileName = strFileName & FormatDateForDDMMYYYY(DT_173_19_1_SROK.Rows(intSROKIndex).Item("D_OZHID"))
                            Case 4
                                strFileName = strFileName & FormatDateForYYYY_MM_DD_HH_MM_SS(DT_173_19_1_SROK.Rows(intSROKIndex).Item("D_OZHID"))
                            Case 5
                                strFileName = strFileName & FormatDateForDD_MM_YYYY_HH_MM_SS(DT_173_19_1_SROK.Rows(intSROKIndex).Item("D_OZHID"))
                            Case 6
                                strFileName = strFileName & FormatDateForYYYYMMDDHHMMSS(DT_173_19_1_SROK.Rows(intSROKIndex).Item("D_OZHID"))
                            Case 7
                                strFileName = strFileName & FormatDateForDDMMYYYYHHMMSS(DT_173_19_1_SROK.Rows(intSROKIndex).Item("D_OZHID"))
                        End Select
                    Case "Краткое наименование Клиента Банка"
                        If GridDoc.Rows.Item(intRowIndex).Cells("NAMER_S").FormattedValue.ToString().Trim().Length = 0 Then
                            If structFileNameUVED_ALL_173_19_1_SROK_DETAILS.NAMER.Trim().Length > 0 Then
                                strFileName = strFileName & GetWriteFileName(structFileNameUVED_ALL_173_19_1_SROK_DETAILS.NAMER.Trim())
                            Else
                                strFileName = strFileName & GetWriteFileName(GridDoc.Rows.Item(intRowIndex).Cells("NAMER_S").FormattedValue.ToString().Trim())
                            End If
                        Else
                            strFileName = strFileName & GetWriteFileName(GridDoc.Rows.Item(intRowIndex).Cells("NAMER_S").FormattedValue.ToString().Trim())
                        End If
                    Case "УНК"
                        strFileName = strFileName & VK.Read_PS_by_ID(CInt(DT_173_19_1_SROK.Rows(intSROKIndex).Item("RESIDENT_ID")), CInt(DT_173_19_1_SROK.Rows(intSROKIndex).Item("PS_ID"))).Replace("/", "_")
                    Case "Произвольный текст 1"
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText1
                    Case "Произвольный текст 2"
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText2
                    Case "Произвольный текст 3"
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText3
                    Case "Произвольный текст 4"
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText4
                    Case "Произвольный текст 5"
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText5
                    Case "Произвольный текст 6"
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText6
                    Case "Произвольный текст 7"
                        strFileName = strFileName & structFileNameUVED_ALL_173_19_1_SROK_DETAILS.FreeText7
                End Select
            End If
        Next
        '-
        MakeFileName173Details = strFileName
    End Function
    ''' <summary>
    ''' Opens the dialog for the resident requisites of this report, passing the form name, the
    ''' resident and non-resident flags, the client type flags as Int16, and the report name.
    ''' </summary>
    Private Sub btnTunerRekvResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTunerRekvResident.Click
        Dim FrmTunerRekvResident = New FrmUVED_TunerRekvResident
        With FrmTunerRekvResident
            .Parent_Form = Me.Name
            .PR_NOTREZ = Convert.ToInt16(PR_NOTREZ)
            .PR_REZ = Convert.ToInt16(PR_REZ)
            .TYPE_B = Convert.ToInt16(TYPE_B)
            .TYPE_F = Convert.ToInt16(TYPE_F)
            .TYPE_I = Convert.ToInt16(TYPE_I)
            .TYPE_P = Convert.ToInt16(TYPE_P)
            .TYPE_U = Convert.ToInt16(TYPE_U)
            .NameReport = NameReport.Trim
        End With
        ' The dialog is modal, so the settings are re-read only after it closes.
        ' ReadFromIniRekvResident runs whether or not anything was saved.
        FrmTunerRekvResident.ShowDialog()
        FrmTunerRekvResident.Dispose()
        ReadFromIniRekvResident()
    End Sub
    Private Sub btnVBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVBK.Click
        Dim FrmTunerUVED_JurLico_173_19_1_SROK_VBK As FrmTunerUVED_ALL_173_19_1_SROK_VBK = New FrmTunerUVED_ALL_173_19_1_SROK_VBK
        ' saveFlag_Update_OK is read and written through the dialog's type name rather than
        ' through the instance. It is cleared before the dialog opens, so a True from an earlier
        ' use cannot trigger a reload.
        FrmTunerUVED_ALL_173_19_1_SROK_VBK.saveFlag_Update_OK = False
        FrmTunerUVED_JurLico_173_19_1_SROK_VBK.ShowDialog()
        FrmTunerUVED_JurLico_173_19_1_SROK_VBK.Dispose()
        ' The VBK name settings are reloaded from the ini file only when the dialog reported a
        ' successful save. Otherwise the settings loaded earlier stay in effect.
        If FrmTunerUVED_ALL_173_19_1_SROK_VBK.saveFlag_Update_OK Then
            ReadTunerFileName_VBK()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the VBK file-name settings into structFileNameUVED_ALL_173_19_1_SROK_VBK. It returns
    ''' False after showing an error message if reading fails, and True otherwise. When no part
    ''' names are stored at all, it installs the built-in default list.
    ''' </summary>
    Private Function ReadTunerFileName_VBK() As Boolean
        ReadTunerFileName_VBK = True
        '-
        Dim i As Integer = 0
        Dim TEXT As String = ""
        '-
        ReDim structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(0)
        ReDim structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(0)
        structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText1 = ""
        structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText2 = ""
        structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText3 = ""
        structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText4 = ""
        structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText5 = ""
        structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText6 = ""
        structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText7 = ""
        structFileNameUVED_ALL_173_19_1_SROK_VBK.FORMAT_CURRENT_DATE = 0
        structFileNameUVED_ALL_173_19_1_SROK_VBK.BASE_NUMBER = ""
        structFileNameUVED_ALL_173_19_1_SROK_VBK.INN = ""
        structFileNameUVED_ALL_173_19_1_SROK_VBK.NAMER = ""
        Try
            i = 0
            ' Part keys are numbered from 0 (ITEM_NAME0, ITEM_CHEKED0, and so on). Reading stops
            ' at the first blank name or blank checked flag, so a gap in the numbering hides every
            ' later part.
            Do
                TEXT = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_ITEM_NAME" & i.ToString().Trim(), gBCCASSETFileName)
                If TEXT.Trim().Length <= 0 Then
                    Exit Do
                Else
                    ' The array is grown to i + 1 so that a spare last slot always remains.
                    ' MakeFileNameVBK relies on this and never reads that slot.
                    ReDim Preserve structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(i + 1)
                    structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(i) = TEXT.Trim()
                    '-
                    TEXT = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_ITEM_CHEKED" & i.ToString().Trim(), gBCCASSETFileName)
                    If TEXT.Trim().Length <= 0 Then
                        Exit Do
                    Else
                        ReDim Preserve structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(i + 1)
                        ' Only the exact text "1" counts as checked. Any other non-blank value,
                        ' such as "True", leaves the part unchecked.
                        structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(i) = IIf(TEXT.Trim() = "1", True, False)
                    End If
                End If
                ' The loop stops after index 100, so at most 101 parts are read.
                i = i + 1
            Loop While i <= 100
            '-
            structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText1 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT1", gBCCASSETFileName)
            ' Free texts are stored without trimming, and MakeFileNameVBK appends them the same
            ' way, so leading or trailing spaces become part of the file name.
            structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText2 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT2", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText3 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT3", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText4 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT4", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText5 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT5", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText6 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT6", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText7 = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FREETEXT7", gBCCASSETFileName)
            '-
            TEXT = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_FORMAT_CURRENT_DATE", gBCCASSETFileName)
            ' The date format is overwritten only when the key is present. Otherwise it stays at
            ' 0. Non-numeric text makes Convert.ToInt32 throw, and the Catch below handles that.
            If TEXT.Trim().Length > 0 Then
                structFileNameUVED_ALL_173_19_1_SROK_VBK.FORMAT_CURRENT_DATE = Convert.ToInt32(TEXT.Trim())
            End If
            '-
            structFileNameUVED_ALL_173_19_1_SROK_VBK.BASE_NUMBER = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_BASE_NUMBER", gBCCASSETFileName)
            structFileNameUVED_ALL_173_19_1_SROK_VBK.INN = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_INN", gBCCASSETFileName)
            '-
            TEXT = GetPrivateIni(gAppName, "UVED_ALL_173_19_1_SROK_VBK_NAMER_TEXT", gBCCASSETFileName)
            ' NAMER is set only from non-blank text, and it is trimmed here. BASE_NUMBER and INN
            ' are stored as read and are trimmed only when a name is built.
            If TEXT.Trim.Length > 0 Then
                structFileNameUVED_ALL_173_19_1_SROK_VBK.NAMER = TEXT.Trim()
            End If
            '-
        Catch ex As Exception
            ' On any read error the function returns before the default list is applied. The
            ' struct may then hold only part of the settings, from the reset values up to the
            ' failing key.
            ReadTunerFileName_VBK = False
            MsgError("Ошибка при чтении настроек имени файла." & vbNewLine & ex.ToString(), "Сообщение об ошибке")
            Exit Function
        End Try
        '-
        If UBound(structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME) = 0 Then
            ' The defaults apply only when not even ITEM_NAME0 was found. They also replace any
            ' FreeText1 to FreeText3 and date format read above. The arrays get 13 slots for parts
            ' 0 to 11, which keeps the spare last slot.
            ReDim structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(12)
            ReDim structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(12)
            '-
            structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(0) = "Произвольный текст 1" : structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(0) = True
            ' The default name begins with the fixed text "ВБК" followed by the current date in
            ' format 0.
            structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText1 = "ВБК"
            structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(1) = "Текущая дата" : structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(1) = True
            structFileNameUVED_ALL_173_19_1_SROK_VBK.FORMAT_CURRENT_DATE = 0
            structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(2) = "Произвольный текст 2" : structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(2) = True
            structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText2 = "_"
            structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(3) = "ИНН Клиента Банка" : structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(3) = True
            structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(4) = "Произвольный текст 3" : structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(4) = True
            structFileNameUVED_ALL_173_19_1_SROK_VBK.FreeText3 = "_"
            ' The base identifier, short name and free texts 4 to 7 are listed but left unchecked.
            ' They therefore appear in the list without changing the default name.
            structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(5) = "Базовый идентификатор Клиента Банка" : structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(5) = False
            structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(6) = "Краткое наименование Клиента Банка" : structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(6) = False
            structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(7) = "Произвольный текст 4" : structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(7) = False
            structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(8) = "Произвольный текст 5" : structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(8) = False
            structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(9) = "Произвольный текст 6" : structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(9) = False
            structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(10) = "Произвольный текст 7" : structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(10) = False
            ' УНК is the last checked default part, so the default name ends with the looked-up
            ' value, with its "/" characters replaced by "_".
            structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_NAME(11) = "УНК" : structFileNameUVED_ALL_173_19_1_SROK_VBK.ITEM_CHEKED(11) = True
        End If
    End Function
End Class
