' Loads per-document-type file-naming settings from the INI file named by gBCCASSETFileName and
' wires the keyboard, focus and date-picker handlers of the batch print form. ReadTunerFileName
' fills one structure, passed by reference, with item names, checked flags, seven free texts and
' date/time format codes for a single document type, and substitutes a built-in layout when no
' item names are stored. ReadTunerFileNameByType runs it for seven document types in a fixed order
' and stops at the first failure. Date boxes share one pattern: Enter moves focus, TextChanged
' goes to FiltrInputDate, LostFocus goes to FormatInputDate, and calendar buttons copy a FrmMonth
' result back into the box.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Partial Public Class FrmStreamPrintVBK_SPD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True unless an exception is raised while reading. On failure it shows the error text
    ''' and returns False, and the caller's structure is left in its reset state with whatever was
    ''' read before the exception. Because the structure is ByRef, the form-level field passed by
    ''' ReadTunerFileNameByType is updated in place.
    ''' </summary>
    Private Function ReadTunerFileName(ByRef structFileName As [GLOBAL].gFileNameStreamPrint, ByVal TypeDoc As String) As Boolean
        ReadTunerFileName = True
        Dim ii As Integer = 0, sGet As String = ""
        ' Shrinks both arrays to a single slot so that UBound = 0 after the loop means "no items
        ' stored". All other fields are cleared so values from a previous call on the same
        ' structure cannot carry over.
        ReDim structFileName.ITEM_NAME(0), structFileName.ITEM_CHEKED(0)
        structFileName.FreeText1 = "" : structFileName.FreeText2 = "" : structFileName.FreeText3 = "" : structFileName.FreeText4 = "" : structFileName.FreeText5 = "" : structFileName.FreeText6 = "" : structFileName.FreeText7 = "" : structFileName.BASE_NUMBER = "" : structFileName.UK = ""
        ' These defaults survive when the INI has no FORMAT_CURRENT_DATE or FORMAT_CURRENT_TIME
        ' key for this type.
        structFileName.FORMAT_CURRENT_DATE = 1 : structFileName.FORMAT_CURRENT_TIME = 0 : structFileName.UID = ""
        Try
            ii = 0
            ' Reads name/flag pairs by index and stops at the first missing name or missing flag,
            ' or after index 100, so at most 101 pairs. Each found name grows the array to ii + 1,
            ' which leaves one trailing empty slot. For example, if indexes 0 and 1 exist and 2
            ' does not, ITEM_NAME ends with UBound 2, with slots 0 and 1 filled and slot 2
            ' Nothing. If a name exists but its flag does not, ITEM_NAME ends one element longer
            ' than ITEM_CHEKED.
            Do
                ' The key is the prefix, then the type text, then the index, with no separator.
                ' For TypeDoc "СПД" and ii = 3 this gives "PRINT_VBK_SPD_ITEM_NAMEСПД3".
                sGet = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_ITEM_NAME" & TypeDoc & ii.ToString.Trim, gBCCASSETFileName)
                If sGet.Trim.Length <= 0 Then Exit Do
                ReDim Preserve structFileName.ITEM_NAME(ii + 1)
                structFileName.ITEM_NAME(ii) = sGet.Trim
                sGet = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_ITEM_CHEKED" & TypeDoc & ii.ToString.Trim, gBCCASSETFileName)
                If sGet.Trim.Length <= 0 Then Exit Do
                ReDim Preserve structFileName.ITEM_CHEKED(ii + 1)
                ' Only a trimmed value of exactly "1" counts as checked. Any other non-empty text
                ' gives False.
                structFileName.ITEM_CHEKED(ii) = IIf(sGet.Trim = "1", True, False)
                ii += 1
            Loop Until ii > 100
            ' Free texts are stored as read, untrimmed. Item names, by contrast, are trimmed.
            structFileName.FreeText1 = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_FREETEXT1" & TypeDoc, gBCCASSETFileName)
            structFileName.FreeText2 = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_FREETEXT2" & TypeDoc, gBCCASSETFileName)
            structFileName.FreeText3 = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_FREETEXT3" & TypeDoc, gBCCASSETFileName)
            structFileName.FreeText4 = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_FREETEXT4" & TypeDoc, gBCCASSETFileName)
            structFileName.FreeText5 = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_FREETEXT5" & TypeDoc, gBCCASSETFileName)
            structFileName.FreeText6 = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_FREETEXT6" & TypeDoc, gBCCASSETFileName)
            structFileName.FreeText7 = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_FREETEXT7" & TypeDoc, gBCCASSETFileName)
            sGet = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_FORMAT_CURRENT_DATE" & TypeDoc, gBCCASSETFileName)
            ' Convert.ToInt32 throws on non-numeric text. The Catch below then turns that into a
            ' False result and an error message.
            If sGet.Trim.Length > 0 Then structFileName.FORMAT_CURRENT_DATE = Convert.ToInt32(sGet.Trim)
            sGet = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_FORMAT_CURRENT_TIME" & TypeDoc, gBCCASSETFileName)
            If sGet.Trim.Length > 0 Then structFileName.FORMAT_CURRENT_TIME = Convert.ToInt32(sGet.Trim)
            structFileName.BASE_NUMBER = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_BASE_NUMBER" & TypeDoc, gBCCASSETFileName)
            structFileName.UK = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_UK" & TypeDoc, gBCCASSETFileName)
            structFileName.UID = INIFILES.GetPrivateIni(gAppName, "PRINT_VBK_SPD_UID" & TypeDoc, gBCCASSETFileName)
        Catch ex As Exception
            ' Exit Function skips the default-layout block, so a failed read never gets default
            ' items.
            ReadTunerFileName = False
            MsgError("Ошибка при чтении настроек имени файла." & vbCrLf & ex.ToString, "Сообщение об ошибке")
            Exit Function
        End Try
        ' UBound 0 means no name was found at index 0. If the name at index 0 exists but its flag
        ' does not, UBound is 1 and the defaults are not applied. This block also overwrites
        ' FreeText1 to FreeText7 and the format codes that may have been read from the INI above.
        If VB.UBound(structFileName.ITEM_NAME) = 0 Then
            ' These two types get slots 0..12 because they have an extra item at index 11. The
            ' others get 0..11. In both cases the last slot stays empty, matching the trailing
            ' empty slot the loader leaves.
            If TypeDoc = "СПД" Or TypeDoc = "ВБК (Платеж)" Then
                ReDim structFileName.ITEM_NAME(12)
                ReDim structFileName.ITEM_CHEKED(12)
            Else
                ReDim structFileName.ITEM_NAME(11)
                ReDim structFileName.ITEM_CHEKED(11)
            End If
            ' The default order built below alternates free-text separators with data items. Each
            ' item's position in ITEM_NAME is its position in the name.
            structFileName.ITEM_NAME(0) = "Произвольный текст 1" : structFileName.ITEM_CHEKED(0) = True

            ' Sets the leading prefix text for each known type. A TypeDoc not listed here keeps
            ' the FreeText1 value read from the INI.
            Select Case TypeDoc
                Case "ВБК (Платеж)", "ВБК УК (1-4, 9)", "ВБК УК (5,6)"
                    structFileName.FreeText1 = "VBK"
                Case "I ВБК УК (1-4, 9)", "I ВБК УК (5, 6)"
                    structFileName.FreeText1 = "IVBK"
                Case "СПД"
                    structFileName.FreeText1 = "SPD"
                Case "ВБК УК"
                    structFileName.FreeText1 = "VBKC"
            End Select
            structFileName.ITEM_NAME(1) = "Произвольный текст 2" : structFileName.ITEM_CHEKED(1) = True
            ' The underscore defaults on FreeText2, 4, 5, 6 and 7 act as separators between the
            ' surrounding items.
            structFileName.FreeText2 = "_"
            structFileName.ITEM_NAME(2) = "Произвольный текст 3" : structFileName.ITEM_CHEKED(2) = True
            ' The second text segment depends on the type, so "ВБК (Платеж)" defaults to "VBK" +
            ' "_" + "DIO", and "СПД" defaults to "SPD" + "_" + "UC".
            Select Case TypeDoc
                Case "ВБК (Платеж)"
                    structFileName.FreeText3 = "DIO"
                Case "ВБК УК (1-4, 9)", "I ВБК УК (1-4, 9)", "СПД", "ВБК УК"
                    structFileName.FreeText3 = "UC"
                Case "ВБК УК (5,6)", "I ВБК УК (5, 6)"
                    structFileName.FreeText3 = "UCD"
            End Select
            structFileName.ITEM_NAME(3) = "Произвольный текст 4" : structFileName.ITEM_CHEKED(3) = True
            structFileName.FreeText4 = "_"
            structFileName.ITEM_NAME(4) = "Базовый идентификатор Клиента Банка" : structFileName.ITEM_CHEKED(4) = True
            structFileName.ITEM_NAME(5) = "Произвольный текст 5" : structFileName.ITEM_CHEKED(5) = True
            structFileName.FreeText5 = "_"
            structFileName.ITEM_NAME(6) = "№ УК" : structFileName.ITEM_CHEKED(6) = True
            structFileName.ITEM_NAME(7) = "Произвольный текст 6" : structFileName.ITEM_CHEKED(7) = True
            structFileName.FreeText6 = "_"
            structFileName.ITEM_NAME(8) = "Текущая дата" : structFileName.ITEM_CHEKED(8) = True
            ' Resets the date format to 1 even if the INI held another value. The time format is
            ' reset to 0 the same way below.
            structFileName.FORMAT_CURRENT_DATE = 1
            structFileName.ITEM_NAME(9) = "Произвольный текст 7" : structFileName.ITEM_CHEKED(9) = True
            structFileName.FreeText7 = "_"
            structFileName.ITEM_NAME(10) = "Текущее время" : structFileName.ITEM_CHEKED(10) = True
            structFileName.FORMAT_CURRENT_TIME = 0
            ' Only these two types get item 11, and it starts unchecked, so by default the
            ' document identifier is not part of the name.
            Select Case TypeDoc
                Case "СПД", "ВБК (Платеж)"
                    structFileName.ITEM_NAME(11) = "Идентификатор документа" : structFileName.ITEM_CHEKED(11) = False
            End Select
        End If


    End Function
#Region " Обработчики событий других компонентов формы"
    ''' <summary>
    ''' Enter is marked handled and focus moves forward in tab order, counting only tab stops,
    ''' entering nested containers and wrapping at the end. Most of the KeyDown handlers below use
    ''' this same pattern.
    ''' </summary>
    Private Sub cmbResidents_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub ChkPrintToPrinter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkPrintToPrinter.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub ChkPrintToFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkPrintToFile.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub cmbGroups_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Passes cmbGroups to ELSANOR.REFRESH.FindInCmb with fixed arguments. What that call does is
    ''' defined outside this form.
    ''' </summary>
    Private Sub btnFindG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        ELSANOR.REFRESH.FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub
#End Region


#Region " Обработчики событий tbD_CLOSE"

    ''' <summary>
    ''' Despite the "_C_" in its name, this handler is bound through Handles to tbD_CLOSE_BEG. The
    ''' following two handlers are bound the same way.
    ''' </summary>
    Private Sub tbD_CLOSE_C_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CLOSE_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Runs when tbD_CLOSE_BEG loses focus. It passes the box and True to FormatInputDate, the same
    ''' call every date box in this form makes on LostFocus.
    ''' </summary>
    Private Sub tbD_CLOSE_C_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_BEG.LostFocus
        FormatInputDate(tbD_CLOSE_BEG, True)
    End Sub
    ''' <summary>
    ''' Runs on every text change, including text set by code such as the calendar button below, so
    ''' FiltrInputDate also sees picked dates.
    ''' </summary>
    Private Sub tbD_CLOSE_C_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_BEG.TextChanged
        FiltrInputDate(tbD_CLOSE_BEG)
    End Sub
    ''' <summary>
    ''' The "_PO_" handlers are bound to tbD_CLOSE_END, the end box of the same date range.
    ''' </summary>
    Private Sub tbD_CLOSE_PO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_CLOSE_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_CLOSE_PO_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_END.LostFocus
        FormatInputDate(tbD_CLOSE_END, True)
    End Sub
    Private Sub tbD_CLOSE_PO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_END.TextChanged
        FiltrInputDate(tbD_CLOSE_END)
    End Sub
#End Region

#Region " Обработчики событий tbD_OFORM_PEREVOD"

    ''' <summary>
    ''' The begin and end boxes for this date range repeat the Enter, LostFocus and TextChanged
    ''' wiring used for tbD_CLOSE.
    ''' </summary>
    Private Sub tbD_OFORM_PEREVOD_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OFORM_PEREVOD_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_OFORM_PEREVOD_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREVOD_BEG.LostFocus
        FormatInputDate(tbD_OFORM_PEREVOD_BEG, True)
    End Sub
    Private Sub tbD_OFORM_PEREVOD_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREVOD_BEG.TextChanged
        FiltrInputDate(tbD_OFORM_PEREVOD_BEG)
    End Sub
    Private Sub tbD_OFORM_PEREVOD_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_OFORM_PEREVOD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_OFORM_PEREVOD_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREVOD_END.LostFocus
        FormatInputDate(tbD_OFORM_PEREVOD_END, True)
    End Sub
    Private Sub tbD_OFORM_PEREVOD_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_OFORM_PEREVOD_END.TextChanged
        FiltrInputDate(tbD_OFORM_PEREVOD_END)
    End Sub

#End Region

#Region " Обработчики событий tbD_PS_MOD"

    ''' <summary>
    ''' This range uses the same three-handler wiring, applied to tbD_PS_MOD_BEG and tbD_PS_MOD_END.
    ''' </summary>
    Private Sub tbD_PS_MOD_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PS_MOD_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_PS_MOD_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD_BEG.LostFocus
        FormatInputDate(tbD_PS_MOD_BEG, True)
    End Sub
    Private Sub tbD_PS_MOD_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD_BEG.TextChanged
        FiltrInputDate(tbD_PS_MOD_BEG)
    End Sub
    Private Sub tbD_PS_MOD_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_PS_MOD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_PS_MOD_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD_END.LostFocus
        FormatInputDate(tbD_PS_MOD_END, True)
    End Sub
    Private Sub tbD_PS_MOD_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_PS_MOD_END.TextChanged
        FiltrInputDate(tbD_PS_MOD_END)
    End Sub

#End Region

#Region " Обработчики событий tbD_ACCEPT_SPD"

    ''' <summary>
    ''' This range uses the same wiring, applied to tbD_ACCEPT_SPD_BEG and tbD_ACCEPT_SPD_END.
    ''' </summary>
    Private Sub tbD_ACCEPT_SPD_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ACCEPT_SPD_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_ACCEPT_SPD_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_SPD_BEG.LostFocus
        FormatInputDate(tbD_ACCEPT_SPD_BEG, True)
    End Sub
    Private Sub tbD_ACCEPT_SPD_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_SPD_BEG.TextChanged
        FiltrInputDate(tbD_ACCEPT_SPD_BEG)
    End Sub
    Private Sub tbD_ACCEPT_SPD_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ACCEPT_SPD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_ACCEPT_SPD_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_SPD_END.LostFocus
        FormatInputDate(tbD_ACCEPT_SPD_END, True)
    End Sub
    Private Sub tbD_ACCEPT_SPD_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_SPD_END.TextChanged
        FiltrInputDate(tbD_ACCEPT_SPD_END)
    End Sub

#End Region

#Region " Обработчики событий tbD_ACCEPT_SVO"

    ''' <summary>
    ''' This range uses the same wiring, applied to tbD_ACCEPT_SVO_BEG and tbD_ACCEPT_SVO_END.
    ''' </summary>
    Private Sub tbD_ACCEPT_SVO_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ACCEPT_SVO_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_ACCEPT_SVO_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_SVO_BEG.LostFocus
        FormatInputDate(tbD_ACCEPT_SVO_BEG, True)
    End Sub
    Private Sub tbD_ACCEPT_SVO_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_SVO_BEG.TextChanged
        FiltrInputDate(tbD_ACCEPT_SVO_BEG)
    End Sub
    Private Sub tbD_ACCEPT_SVO_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_ACCEPT_SVO_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_ACCEPT_SVO_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_SVO_END.LostFocus
        FormatInputDate(tbD_ACCEPT_SVO_END, True)
    End Sub
    Private Sub tbD_ACCEPT_SVO_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_ACCEPT_SVO_END.TextChanged
        FiltrInputDate(tbD_ACCEPT_SVO_END)
    End Sub

#End Region

#Region " Обработчики событий tbD_LAST_KOR"

    ''' <summary>
    ''' Although the region and handler names say LAST_KOR, these handlers are bound to
    ''' tbLAST_EVENT_BEG and tbLAST_EVENT_END.
    ''' </summary>
    Private Sub tbD_LAST_KOR_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbLAST_EVENT_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_LAST_KOR_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLAST_EVENT_BEG.LostFocus
        FormatInputDate(tbLAST_EVENT_BEG, True)
    End Sub
    Private Sub tbD_LAST_KOR_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLAST_EVENT_BEG.TextChanged
        FiltrInputDate(tbLAST_EVENT_BEG)
    End Sub
    Private Sub tbD_LAST_KOR_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbLAST_EVENT_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbD_LAST_KOR_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLAST_EVENT_END.LostFocus
        FormatInputDate(tbLAST_EVENT_END, True)
    End Sub
    Private Sub tbD_LAST_KOR_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLAST_EVENT_END.TextChanged
        FiltrInputDate(tbLAST_EVENT_END)
    End Sub

#End Region

#Region " Обработчики событий grpPrintUK"

    ''' <summary>
    ''' Enter on any of the three radio buttons in this group moves focus forward. It does not
    ''' change which button is selected.
    ''' </summary>
    Private Sub RadiobtnAllUK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnAllUK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub RadiobtnOpenUP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnOpenUK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub RadiobtnCloseUK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadiobtnCloseUK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region

#Region " Обработчики событий grpPrintDISK"
    ''' <summary>
    ''' The print-content check boxes move focus on Enter like the other inputs, so Enter does not
    ''' toggle them.
    ''' </summary>
    Private Sub ChkPrintUK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkPrintUK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub ChkPrintVBK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkPrintVBK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub ChkPrintSPD_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ChkPrintSPD.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    ''' <summary>
    ''' nudCopies and tbPathToFile follow the same Enter-to-next-control rule as the other inputs.
    ''' </summary>
    Private Sub nudCopies_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles nudCopies.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbPathToFile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPathToFile.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other handlers, Enter here sends focus directly to cmbGroups rather than to the
    ''' next control in tab order.
    ''' </summary>
    Private Sub chkCreateDirectory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkCreateDirectory.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbGroups.Focus()
        End If
    End Sub

#End Region

#Region " Обработчики событий grpFileNames"

#End Region
    ''' <summary>
    ''' The shared flag saveFlag_Update_OK is cleared before the dialog opens, so a True left over
    ''' from an earlier dialog cannot trigger a reload. The flag is read after the dialog closes and
    ''' is disposed. Only when the tuner dialog sets it are all seven structures reloaded from the
    ''' INI.
    ''' </summary>
    Private Sub btnTunerFileName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTunerFileName.Click
        Dim frmTuner As New FrmStreamPrintVBK_SPDTuner : FrmStreamPrintVBK_SPDTuner.saveFlag_Update_OK = False
        frmTuner.ShowDialog()
        frmTuner.Dispose()
        If FrmStreamPrintVBK_SPDTuner.saveFlag_Update_OK = True Then Call ReadTunerFileNameByType()
    End Sub
    ''' <summary>
    ''' Loads the seven structures in a fixed order. Each step runs only if every earlier step
    ''' returned True. For example, if the "ВБК УК (5,6)" read fails, the three IVBK/SPD structures
    ''' and the ВБК УК structure keep their previous contents, and the function returns False.
    ''' </summary>
    Private Function ReadTunerFileNameByType() As Boolean
        ' The type texts passed here must match the INI key suffixes and the Select Case labels in
        ' ReadTunerFileName. Note that "ВБК УК (5,6)" has no space after the comma, while "I ВБК
        ' УК (5, 6)" does.
        ReadTunerFileNameByType = ReadTunerFileName(structFileNameVBK_OPL, "ВБК (Платеж)")
        If ReadTunerFileNameByType = True Then ReadTunerFileNameByType = ReadTunerFileName(structFileNameVBK_UKC, "ВБК УК (1-4, 9)")
        If ReadTunerFileNameByType = True Then ReadTunerFileNameByType = ReadTunerFileName(structFileNameVBK_UKK, "ВБК УК (5,6)")
        If ReadTunerFileNameByType = True Then ReadTunerFileNameByType = ReadTunerFileName(structFileNameIVBKC, "I ВБК УК (1-4, 9)")
        If ReadTunerFileNameByType = True Then ReadTunerFileNameByType = ReadTunerFileName(structFileNameIVBKK, "I ВБК УК (5, 6)")
        If ReadTunerFileNameByType = True Then ReadTunerFileNameByType = ReadTunerFileName(structFileNameSPD, "СПД")
        If ReadTunerFileNameByType = True Then ReadTunerFileNameByType = ReadTunerFileName(structFileNameVBK_UK, "ВБК УК")
    End Function
#Region " Кнопки с выбором даты "

    ''' <summary>
    ''' Opens FrmMonth with the trimmed current text and False. When sDate comes back empty after
    ''' the dialog closes, the box keeps its old text. Setting Text raises TextChanged, so the
    ''' picked value also passes through FiltrInputDate. Only the begin boxes have a calendar button
    ''' in this region.
    ''' </summary>
    Private Sub btnMonth_D_CLOSE_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_CLOSE_BEG.Click
        Dim fm As FrmMonth = Nothing
        Dim dt As String = tbD_CLOSE_BEG.Text.Trim
        fm = New FrmMonth(dt, False) : fm.ShowDialog()
        tbD_CLOSE_BEG.Text = IIf(fm.sDate.Trim.Length > 0, fm.sDate.Trim, tbD_CLOSE_BEG.Text)
        fm.Dispose()
    End Sub
    ''' <summary>
    ''' The same picker flow serves tbD_OFORM_PEREVOD_BEG. The dialog is disposed only after sDate
    ''' has been read.
    ''' </summary>
    Private Sub btnMonth_D_OFORM_PEREVOD_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_OFORM_PEREVOD_BEG.Click
        Dim fm As FrmMonth = Nothing
        Dim dt As String = tbD_OFORM_PEREVOD_BEG.Text.Trim
        fm = New FrmMonth(dt, False) : fm.ShowDialog()
        tbD_OFORM_PEREVOD_BEG.Text = IIf(fm.sDate.Trim.Length > 0, fm.sDate.Trim, tbD_OFORM_PEREVOD_BEG.Text)
        fm.Dispose()
    End Sub
    ''' <summary>
    ''' The same picker flow serves tbD_PS_MOD_BEG. An empty sDate leaves the current box text
    ''' unchanged.
    ''' </summary>
    Private Sub btnMonth_D_PS_MOD_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_PS_MOD_BEG.Click
        Dim fm As FrmMonth = Nothing
        Dim dt As String = tbD_PS_MOD_BEG.Text.Trim
        fm = New FrmMonth(dt, False) : fm.ShowDialog()
        tbD_PS_MOD_BEG.Text = IIf(fm.sDate.Trim.Length > 0, fm.sDate.Trim, tbD_PS_MOD_BEG.Text)
        fm.Dispose()
    End Sub
    ''' <summary>
    ''' The same picker flow serves tbD_ACCEPT_SPD_BEG. The current box text is what gets passed to
    ''' FrmMonth.
    ''' </summary>
    Private Sub btnMonth_D_ACCEPT_SPD_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_ACCEPT_SPD_BEG.Click
        Dim fm As FrmMonth = Nothing
        Dim dt As String = tbD_ACCEPT_SPD_BEG.Text.Trim
        fm = New FrmMonth(dt, False) : fm.ShowDialog()
        tbD_ACCEPT_SPD_BEG.Text = IIf(fm.sDate.Trim.Length > 0, fm.sDate.Trim, tbD_ACCEPT_SPD_BEG.Text)
        fm.Dispose()
    End Sub
    ''' <summary>
    ''' The same picker flow serves tbD_ACCEPT_SVO_BEG. The box's LostFocus formatting runs only
    ''' when focus later leaves the box.
    ''' </summary>
    Private Sub btnMonth_D_ACCEPT_SVO_BEG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_ACCEPT_SVO_BEG.Click
        Dim fm As FrmMonth = Nothing
        Dim dt As String = tbD_ACCEPT_SVO_BEG.Text.Trim
        fm = New FrmMonth(dt, False) : fm.ShowDialog()
        tbD_ACCEPT_SVO_BEG.Text = IIf(fm.sDate.Trim.Length > 0, fm.sDate.Trim, tbD_ACCEPT_SVO_BEG.Text)
        fm.Dispose()
    End Sub
#End Region

End Class
