' Loads the program's settings, mostly from the gAppName section and the working-folder paths from
' the PATHWORKDIR section, into module-wide globals. Each value comes from GetPrivateIni for the
' file named by gBCCASSETFileName, and ReadTunerPath must succeed before any of them is read. Each
' raw value is trimmed, checked and stored as a path, text, number or Boolean, and a fixed default
' is used when the value is blank or unusable. Reads armed with On Error GoTo ErrRead stop the
' whole load on an error, while reads under On Error Resume Next carry on. Once every setting is
' stored, the grid column layouts are built, and the function returns 0 on a full pass or 16 on
' failure.
Imports Microsoft.VisualBasic.FileIO
Imports System.Reflection
Imports ClosedXML.Excel
Imports ELSANOR.INIFILES

Partial Module Common
	''' <summary>
	''' Returns 16 when ReadTunerPath returns 16 or when a read armed with ErrRead fails. On a full
	''' pass the function leaves through Exit Function without assigning its result, so the Integer
	''' result is 0. After a failure, globals read before the failing key already hold their new
	''' values, while every later global keeps whatever it held before the call.
	''' </summary>
	Public Function ReadBCCASSET() As Integer
		' ReadTunerPath has to run first. Its failure code 16 is passed straight back, and nothing
		' in the settings file is touched in that case.
		If ReadTunerPath() = 16 Then ReadBCCASSET = 16 : Exit Function
		' Scratch buffer reused by every read below. The blocks that clear it before reading rely
		' on this, because a failed read under Resume Next leaves the buffer unchanged.
		Dim sRet As String

		'20070213 Для запуска браузера
		On Error GoTo ErrRead
		' While ErrRead is armed, an error raised inside this call jumps to ErrRead. That shows
		' the message, returns 16 and skips every setting after this one.
		sRet = GetPrivateIni(gAppName, "PathIE", gBCCASSETFileName)
		' Turning the handler off right after each read limits the ErrRead message to failures of
		' the read itself. From here on, errors in the checks that follow propagate to the caller
		' as exceptions.
		On Error GoTo 0
		' The browser path is stored trimmed, and a blank or all-space value becomes the empty
		' string.
		If sRet.Trim.Length > 0 Then
			gPathIExplorer = sRet.Trim
		Else
			gPathIExplorer = ""
		End If

		' Пути для работы с Гейтом
		On Error GoTo ErrRead
		' This key and the next are read from the PATHWORKDIR section rather than from gAppName.
		' They are trimmed, but a trailing backslash is kept, unlike the print paths further down.
		sRet = GetPrivateIni("PATHWORKDIR", "PathToFTS", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			' The value is stored exactly as trimmed, so "C:\Gate\ " becomes "C:\Gate\" with its
			' backslash intact.
			gPathToFTS = sRet.Trim
		Else
			gPathToFTS = ""
		End If

		On Error GoTo ErrRead
		' This is the inbound folder counterpart of PathToFTS, with the same section and the same
		' trim-only handling.
		sRet = GetPrivateIni("PATHWORKDIR", "PathFromFTS", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			gPathFromFTS = sRet.Trim
		Else
			gPathFromFTS = ""
		End If

		'1200322007 Пути для работы PrintStreamPS_VBK
		On Error GoTo ErrRead
		' The stream-print folder is trimmed, and then one trailing backslash is removed, so code
		' that joins it with a file name has to add its own separator.
		sRet = GetPrivateIni("PATHWORKDIR", "PATHStreamPrintPS_VBK", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			gPathStreamPrintPS_VBK = sRet.Trim
			'Удаляем последний символ \
			If Mid$(gPathStreamPrintPS_VBK, gPathStreamPrintPS_VBK.Length, 1) = "\" Then
				gPathStreamPrintPS_VBK = Mid$(gPathStreamPrintPS_VBK, 1, gPathStreamPrintPS_VBK.Length - 1)
			End If
		Else
			gPathStreamPrintPS_VBK = ""
		End If

		'-0810000900 Пути для работы PATHStreamPrintToOtherBank
		On Error GoTo ErrRead
		' This uses the same trim-and-strip rule as the previous folder: "E:\Other\" is stored as
		' "E:\Other", and a blank value gives the empty string.
		sRet = GetPrivateIni("PATHWORKDIR", "PATHStreamPrintToOtherBank", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			gPathStreamPrintToOtherBank = sRet.Trim
			'Удаляем последний символ \
			If Mid$(gPathStreamPrintToOtherBank, gPathStreamPrintToOtherBank.Length, 1) = "\" Then
				gPathStreamPrintToOtherBank = Mid$(gPathStreamPrintToOtherBank, 1, gPathStreamPrintToOtherBank.Length - 1)
			End If
		Else
			gPathStreamPrintToOtherBank = ""
		End If

		' путь для сохранения протоколов по текщему файлу 2557U
		On Error GoTo ErrRead
		' The protocol folder follows the same rule: it is trimmed, one trailing backslash is
		' removed, and a blank value gives the empty string.
		sRet = GetPrivateIni("PATHWORKDIR", "PATHClosePS_2557U", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			gPathClosePS_2557U = sRet.Trim
			'Удаляем последний символ \
			If Mid$(gPathClosePS_2557U, gPathClosePS_2557U.Length, 1) = "\" Then
				gPathClosePS_2557U = Mid$(gPathClosePS_2557U, 1, gPathClosePS_2557U.Length - 1)
			End If
		Else
			gPathClosePS_2557U = ""
		End If

		'--290819--
		On Error GoTo ErrRead
		' The flag is True only when the raw value is exactly "1". The comparison is not trimmed,
		' so " 1" or "1 " gives False, and a blank value gives False as well.
		sRet = GetPrivateIni(gAppName, "PSPODPISI", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnPrint_Podpis_PS = True
			Else
				blnPrint_Podpis_PS = False
			End If
		Else
			blnPrint_Podpis_PS = False
		End If


		'--160919--
		On Error GoTo ErrRead
		' The logo path is stored exactly as read, with no trim and no blank check, so surrounding
		' spaces reach the consumer.
		sRet = GetPrivateIni(gAppName, "Path_LOGO_PS", gBCCASSETFileName)
		On Error GoTo 0
		gPath_LOGO_PS = sRet
		On Error GoTo ErrRead
		' This companion value is trimmed, and a missing or blank key leaves the empty string.
		sRet = GetPrivateIni(gAppName, "PR_LOGO_PS", gBCCASSETFileName)
		On Error GoTo 0
		gPR_LOGO_PS = sRet.Trim
		' ЭП
		'160919
		On Error GoTo ErrRead
		' Like the logo path, this path is stored untrimmed.
		sRet = GetPrivateIni(gAppName, "Path_EP_PS", gBCCASSETFileName)
		On Error GoTo 0
		gPath_EP_PS = sRet

		On Error GoTo ErrRead
		' The companion value is trimmed before it is stored.
		sRet = GetPrivateIni(gAppName, "PR_EP_PS", gBCCASSETFileName)
		On Error GoTo 0
		gPR_EP_PS = sRet.Trim

		'220919
		On Error GoTo ErrRead
		' This value is stored raw, with no trim or default.
		sRet = GetPrivateIni(gAppName, "PR_NO_PODPIS_PS", gBCCASSETFileName)
		On Error GoTo 0
		gPR_NO_PODPIS_PS = sRet

		On Error GoTo ErrRead
		' A blank or all-space value gives "1". Any other value is stored untrimmed, so " 2" keeps
		' its leading space.
		sRet = GetPrivateIni(gAppName, "PR_CUR_SET_PS", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			gPR_CUR_SET_PS = sRet
		Else
			gPR_CUR_SET_PS = "1"
		End If

		' Положение заяления 
		On Error GoTo ErrRead
		' The position values are stored as raw text. Nothing checks that they are numeric, so any
		' parsing happens wherever they are used.
		sRet = GetPrivateIni(gAppName, "TOP_PS", gBCCASSETFileName)
		On Error GoTo 0
		gTOP_PS = sRet
		On Error GoTo ErrRead
		' Same raw handling as the top position.
		sRet = GetPrivateIni(gAppName, "LEFT_PS", gBCCASSETFileName)
		On Error GoTo 0
		gLEFT_PS = sRet

		'--160919--
		On Error GoTo ErrRead
		' The VBK group repeats the PS layout one for one: raw logo and signature paths, trimmed
		' companion values, a raw value, the current set with default "1", and raw position text.
		sRet = GetPrivateIni(gAppName, "Path_LOGO_VBK", gBCCASSETFileName)
		On Error GoTo 0
		gPath_LOGO_VBK = sRet
		On Error GoTo ErrRead
		' Trimmed; a blank value gives the empty string.
		sRet = GetPrivateIni(gAppName, "PR_LOGO_VBK", gBCCASSETFileName)
		On Error GoTo 0
		gPR_LOGO_VBK = sRet.Trim

		' ЭП    
		On Error GoTo ErrRead
		' Stored untrimmed, as in the PS group.
		sRet = GetPrivateIni(gAppName, "Path_EP_VBK", gBCCASSETFileName)
		On Error GoTo 0
		gPath_EP_VBK = sRet
		On Error GoTo ErrRead
		' Trimmed before it is stored.
		sRet = GetPrivateIni(gAppName, "PR_EP_VBK", gBCCASSETFileName)
		On Error GoTo 0
		gPR_EP_VBK = sRet.Trim

		'220919
		On Error GoTo ErrRead
		' Stored raw, with no default.
		sRet = GetPrivateIni(gAppName, "PR_NO_PODPIS_VBK", gBCCASSETFileName)
		On Error GoTo 0
		gPR_NO_PODPIS_VBK = sRet

		On Error GoTo ErrRead
		' A blank value gives "1"; otherwise the untrimmed text is kept.
		sRet = GetPrivateIni(gAppName, "PR_CUR_SET_VBK", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			gPR_CUR_SET_VBK = sRet
		Else
			gPR_CUR_SET_VBK = "1"
		End If

		' Положение заяления
		'310120
		On Error GoTo ErrRead
		' The position is raw text, and the LEFT_VBK value below is handled the same way.
		sRet = GetPrivateIni(gAppName, "TOP_VBK", gBCCASSETFileName)
		On Error GoTo 0
		gTOP_VBK = sRet
		On Error GoTo ErrRead
		sRet = GetPrivateIni(gAppName, "LEFT_VBK", gBCCASSETFileName)
		On Error GoTo 0
		gLEFT_VBK = sRet

		'--160919--
		On Error GoTo ErrRead
		' The SPD group follows the same pattern as the PS and VBK groups.
		sRet = GetPrivateIni(gAppName, "Path_LOGO_SPD", gBCCASSETFileName)
		On Error GoTo 0
		gPath_LOGO_SPD = sRet
		On Error GoTo ErrRead
		' Trimmed; a blank value gives the empty string.
		sRet = GetPrivateIni(gAppName, "PR_LOGO_SPD", gBCCASSETFileName)
		On Error GoTo 0
		gPR_LOGO_SPD = sRet.Trim

		' ЭП
		'160919
		On Error GoTo ErrRead
		' Stored untrimmed.
		sRet = GetPrivateIni(gAppName, "Path_EP_SPD", gBCCASSETFileName)
		On Error GoTo 0
		gPath_EP_SPD = sRet
		On Error GoTo ErrRead
		' Trimmed before it is stored.
		sRet = GetPrivateIni(gAppName, "PR_EP_SPD", gBCCASSETFileName)
		On Error GoTo 0
		gPR_EP_SPD = sRet.Trim

		'220919
		On Error GoTo ErrRead
		' Stored raw.
		sRet = GetPrivateIni(gAppName, "PR_NO_PODPIS_SPD", gBCCASSETFileName)
		On Error GoTo 0
		gPR_NO_PODPIS_SPD = sRet

		On Error GoTo ErrRead
		' A blank value falls back to "1"; anything else is kept untrimmed.
		sRet = GetPrivateIni(gAppName, "PR_CUR_SET_SPD", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			gPR_CUR_SET_SPD = sRet
		Else
			gPR_CUR_SET_SPD = "1"
		End If

		' Положение заяления
		'110220
		On Error GoTo ErrRead
		' The position is raw text with no numeric check, and LEFT_SPD below is the same.
		sRet = GetPrivateIni(gAppName, "TOP_SPD", gBCCASSETFileName)
		On Error GoTo 0
		gTOP_SPD = sRet
		On Error GoTo ErrRead
		sRet = GetPrivateIni(gAppName, "LEFT_SPD", gBCCASSETFileName)
		On Error GoTo 0
		gLEFT_SPD = sRet

		'--160919--
		On Error GoTo ErrRead
		' The SVO group uses the same pattern once more.
		sRet = GetPrivateIni(gAppName, "Path_LOGO_SVO", gBCCASSETFileName)
		On Error GoTo 0
		gPath_LOGO_SVO = sRet
		On Error GoTo ErrRead
		' Trimmed; a blank value gives the empty string.
		sRet = GetPrivateIni(gAppName, "PR_LOGO_SVO", gBCCASSETFileName)
		On Error GoTo 0
		gPR_LOGO_SVO = sRet.Trim

		' ЭП
		On Error GoTo ErrRead
		' Stored untrimmed.
		sRet = GetPrivateIni(gAppName, "Path_EP_SVO", gBCCASSETFileName)
		On Error GoTo 0
		gPath_EP_SVO = sRet
		On Error GoTo ErrRead
		' Trimmed before it is stored.
		sRet = GetPrivateIni(gAppName, "PR_EP_SVO", gBCCASSETFileName)
		On Error GoTo 0
		gPR_EP_SVO = sRet.Trim

		'220919
		On Error GoTo ErrRead
		' Stored raw.
		sRet = GetPrivateIni(gAppName, "PR_NO_PODPIS_SVO", gBCCASSETFileName)
		On Error GoTo 0
		gPR_NO_PODPIS_SVO = sRet

		On Error GoTo ErrRead
		' A blank value falls back to "1"; anything else is kept untrimmed.
		sRet = GetPrivateIni(gAppName, "PR_CUR_SET_SVO", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			gPR_CUR_SET_SVO = sRet
		Else
			gPR_CUR_SET_SVO = "1"
		End If

		' Положение заяления 
		'110220
		On Error GoTo ErrRead
		' The position is raw text, and LEFT_SVO below is the same.
		sRet = GetPrivateIni(gAppName, "TOP_SVO", gBCCASSETFileName)
		On Error GoTo 0
		gTOP_SVO = sRet
		On Error GoTo ErrRead
		sRet = GetPrivateIni(gAppName, "LEFT_SVO", gBCCASSETFileName)
		On Error GoTo 0
		gLEFT_SVO = sRet

		' Опись документов 302
		On Error GoTo ErrRead
		' The flag is set only by an exact, untrimmed "1". Every other value, including a blank
		' one, gives False.
		sRet = GetPrivateIni(gAppName, "GR31PS_N_DOPSOGL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnPrint_GR31PS_N_DOPSOGL = True
			Else
				blnPrint_GR31PS_N_DOPSOGL = False
			End If
		Else
			blnPrint_GR31PS_N_DOPSOGL = False
		End If

		On Error GoTo ErrRead
		' This uses the same exact "1" test: "1" gives True, while "0", " 1" and a blank value
		' give False.
		sRet = GetPrivateIni(gAppName, "VBKPODPISI", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnPrint_Podpis_VBK = True
			Else
				blnPrint_Podpis_VBK = False
			End If
		Else
			blnPrint_Podpis_VBK = False
		End If

		' Опись документов 412
		'190320
		On Error GoTo ErrRead
		' Exact "1" test; the flag defaults to False.
		sRet = GetPrivateIni(gAppName, "GR31VBK_N_DOPSOGL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnPrint_GR31VBK_N_DOPSOGL = True
			Else
				blnPrint_GR31VBK_N_DOPSOGL = False
			End If
		Else
			blnPrint_GR31VBK_N_DOPSOGL = False
		End If

		On Error GoTo ErrRead
		' Exact "1" test; the flag defaults to False.
		sRet = GetPrivateIni(gAppName, "SPR_VO_PODPISI", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnPrint_Podpis_SPR_VO = True
			Else
				blnPrint_Podpis_SPR_VO = False
			End If
		Else
			blnPrint_Podpis_SPR_VO = False
		End If
		On Error GoTo ErrRead
		' Exact "1" test; the flag defaults to False.
		sRet = GetPrivateIni(gAppName, "SPR_PD_PODPISI", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnPrint_Podpis_SPR_PD = True
			Else
				blnPrint_Podpis_SPR_PD = False
			End If
		Else
			blnPrint_Podpis_SPR_PD = False
		End If
		On Error GoTo ErrRead
		' Exact "1" test; the flag defaults to False.
		sRet = GetPrivateIni(gAppName, "SPR_PVRF_PODPISI", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnPrint_Podpis_SPR_PVRF = True
			Else
				blnPrint_Podpis_SPR_PVRF = False
			End If
		Else
			blnPrint_Podpis_SPR_PVRF = False
		End If
		' Открывать ли форму сразу после создания копии путём 2-го: Да- открывает, Нет - только в файл
		On Error GoTo ErrRead
		' The default runs the other way here. A blank value gives True, while any non-blank value
		' other than exactly "1", such as "0" or " 1", gives False.
		sRet = GetPrivateIni(gAppName, "OPEN_FORM_AT_COPY", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnOpenFormAtCopy = True
			Else
				blnOpenFormAtCopy = False
			End If
		Else
			blnOpenFormAtCopy = True
		End If
		' Копировать ли предидущий InitiatorID при создании копии из ВК
		On Error GoTo ErrRead
		' Exact "1" test; a blank value gives False.
		sRet = GetPrivateIni(gAppName, "COPY_U_ISB_ID", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnCopyU_ISB_ID = True
			Else
				blnCopyU_ISB_ID = False
			End If
		Else
			blnCopyU_ISB_ID = False
		End If


		' Автоматически заполнять ЭТО код SWIFT в полях XXX
		On Error GoTo ErrRead
		' A blank value gives True, so the feature stays on unless the key holds something other
		' than "1".
		sRet = GetPrivateIni(gAppName, "FILL_SWIFT_XXX", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnAutoFillSwiftXXX = True
			Else
				blnAutoFillSwiftXXX = False
			End If
		Else
			blnAutoFillSwiftXXX = True
		End If
		' Печатать ли документ на обеих сторанах
		On Error GoTo ErrRead
		' Exact "1" test; a blank value gives False.
		sRet = GetPrivateIni(gAppName, "PRINT_DUPLEX", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnPrintDuplex = True
			Else
				blnPrintDuplex = False
			End If
		Else
			blnPrintDuplex = False
		End If
		On Error GoTo ErrRead
		' Exact "1" test; a blank value gives False.
		sRet = GetPrivateIni(gAppName, "PRINT_VBK_ALL_DOP_SOGL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnPrintVBKAllDopSogl = True
			Else
				blnPrintVBKAllDopSogl = False
			End If
		Else
			blnPrintVBKAllDopSogl = False
		End If
		On Error GoTo ErrRead
		' Exact "1" test; a blank value gives False.
		sRet = GetPrivateIni(gAppName, "LABELS_BOLD", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				LabelsBold = True
			Else
				LabelsBold = False
			End If
		Else
			LabelsBold = False
		End If
		' Определяем должность директора ВФ
		On Error Resume Next
		' Resume Next replaces ErrRead from here on, so a failing read here does not end the load
		' or show a message.
		sRet = GetPrivateIni(gAppName, "DOLVBK", gBCCASSETFileName)
		On Error GoTo 0
		' The value is stored trimmed, and a blank value gives the empty string.
		If sRet.Trim.Length > 0 Then
			sDOLVBK = sRet.Trim
		Else
			sDOLVBK = ""
		End If
		'30072012
		On Error Resume Next
		' Same handling as the previous key: errors are ignored, and the value is trimmed with an
		' empty default.
		sRet = GetPrivateIni(gAppName, "FIOVBK", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			sFIOVBK = sRet.Trim
		Else
			sFIOVBK = ""
		End If
		' Определяем начальные координаты заявления
		On Error Resume Next
		' The width is kept as trimmed text only when it is numeric and greater than 600. For
		' example "1024" is kept, "600" or "abc" gives "1292", and "600.6" is kept because CInt
		' rounds it to 601.
		sRet = GetPrivateIni(gAppName, "StartWight", gBCCASSETFileName)
		On Error GoTo 0
		' And evaluates both sides, but CInt only runs in the nested If after IsNumeric has
		' passed. A numeric value beyond the Integer range, such as "5000000000", still makes CInt
		' throw, and with the handler off that exception leaves the function.
		If sRet.Trim.Length > 0 And IsNumeric(sRet.Trim) Then
			If CInt(sRet.Trim) > 600 Then sStartWight = sRet.Trim Else sStartWight = "1292"
		Else
			sStartWight = "1292"
		End If
		On Error Resume Next
		' The height uses the same rule with a floor of 200: "300" is kept, while "200", "150" or
		' a blank value gives "592".
		sRet = GetPrivateIni(gAppName, "StartHeight", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 And IsNumeric(sRet.Trim) Then
			If CInt(sRet.Trim) > 200 Then sStartHeight = sRet.Trim Else sStartHeight = "592"
		Else
			sStartHeight = "592"
		End If
		On Error Resume Next
		' Any numeric value above -14 is kept, so "-13" and "0" pass, while "-14" or text gives
		' "140".
		sRet = GetPrivateIni(gAppName, "StartTop", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 And IsNumeric(sRet.Trim) Then
			If CInt(sRet.Trim) > -14 Then s_Top = sRet.Trim Else s_Top = "140"
		Else
			s_Top = "140"
		End If
		On Error Resume Next
		' The left position uses the same floor of -14 as the top, with default "94".
		sRet = GetPrivateIni(gAppName, "StartLeft", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 And IsNumeric(sRet.Trim) Then
			If CInt(sRet.Trim) > -14 Then s_Left = sRet.Trim Else s_Left = "94"
		Else
			s_Left = "94"
		End If
		' 0-свернутая, 1-обычная, 2-на весь экран  (нормальная)
		On Error Resume Next
		' This block must stay after the four Start reads. A window state of 0 or 2 overwrites
		' them with fixed values of 1044, 550, 140 and 94, while state 1 or any other number keeps
		' what was read.
		sRet = GetPrivateIni(gAppName, "WinStatus", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 And IsNumeric(sRet.Trim) Then
			' The trimmed text is stored even when it is not 0, 1 or 2. For example "5" is kept as
			' "5" and causes no override.
			s_WinStatus = sRet.Trim
			' CInt rounds before the comparison, so "2.4" counts as 2 and triggers the override,
			' while "1.6" rounds to 2 as well.
			If (CInt(sRet.Trim) = 0) Or (CInt(sRet.Trim) = 2) Then
				sStartWight = "1044"
				sStartHeight = "550"
				s_Top = "140"
				s_Left = "94"
			End If
		Else
			' A blank or non-numeric state falls back to "1", and the Start values read above stay
			' in force.
			s_WinStatus = "1"
		End If
		' No handler is set for this read or the next three, so a read error here propagates to
		' the caller instead of reaching ErrRead. Unlike the earlier flags, the comparison is
		' trimmed, so " 1 " gives True.
		sRet = GetPrivateIni(gAppName, "ConfirmPodpisVBK", gBCCASSETFileName)
		If sRet.Trim.Length > 0 Then
			If sRet.Trim = "1" Then
				blnConfirm_Podpis_VBK = True
			ElseIf sRet.Trim = "0" Then
				blnConfirm_Podpis_VBK = False
			Else
				blnConfirm_Podpis_VBK = False
			End If
		Else
			blnConfirm_Podpis_VBK = False
		End If
		' The comparison is trimmed: "1" gives True, while "0", any other text or a blank value
		' gives False.
		sRet = GetPrivateIni(gAppName, "VBKPrintNPage", gBCCASSETFileName)
		If sRet.Trim.Length > 0 Then
			If sRet.Trim = "1" Then
				blnPrint_N_Page = True
			ElseIf sRet.Trim = "0" Then
				blnPrint_N_Page = False
			Else
				blnPrint_N_Page = False
			End If
		Else
			blnPrint_N_Page = False
		End If
		' Same trimmed test with a False default, and read errors propagate because no handler is
		' armed.
		sRet = GetPrivateIni(gAppName, "VBKPrintNPS", gBCCASSETFileName)
		If sRet.Trim.Length > 0 Then
			If sRet.Trim = "1" Then
				blnPrint_N_PS = True
			ElseIf sRet.Trim = "0" Then
				blnPrint_N_PS = False
			Else
				blnPrint_N_PS = False
			End If
		Else
			blnPrint_N_PS = False
		End If
		' Same trimmed test with a False default.
		sRet = GetPrivateIni(gAppName, "VBKPrintTelex", gBCCASSETFileName)
		If sRet.Trim.Length > 0 Then
			If sRet.Trim = "1" Then
				blnPrint_TELEX = True
			ElseIf sRet.Trim = "0" Then
				blnPrint_TELEX = False
			Else
				blnPrint_TELEX = False
			End If
		Else
			blnPrint_TELEX = False
		End If

		'310120
		sRet = GetPrivateIni(gAppName, "VBKPrintText", gBCCASSETFileName)
		' The text is stored untrimmed when it has any non-space character, so "  Copy" keeps its
		' leading spaces. An all-space value becomes the empty string.
		If sRet.Trim.Length > 0 Then
			sPrint_Text = sRet
		Else
			sPrint_Text = ""
		End If

		' ПРинимать решение о том, сколько печатать - 2 или 4 листа (итак по умолчанию)
		On Error GoTo ErrRead
		' A blank value gives True, while a non-blank value other than an exact, untrimmed "1"
		' gives False.
		sRet = GetPrivateIni(gAppName, "PRINT_FORM_PS", gBCCASSETFileName)
		On Error GoTo 0
		'13072012
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnPrintPS_1713U = True
			Else
				blnPrintPS_1713U = False
			End If
		Else
			' Если блок не определен, то всё равно печатаем форму
			blnPrintPS_1713U = True
		End If
		' ПРинимать решение о том, сколько печатать - 14 или 16 листов а не 12 (итак по умолчанию), если 5 соглашений
		On Error GoTo ErrRead
		' Exact "1" test, but unlike the PS form a blank value gives False.
		sRet = GetPrivateIni(gAppName, "PRINT_FORM_VBK", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				blnPrintVBK_2080U = True
			Else
				blnPrintVBK_2080U = False
			End If
		Else
			blnPrintVBK_2080U = False
		End If
		' Узнаём номер отчёта при генерации CSV
		On Error Resume Next
		' This read ignores errors, so a failure here does not stop the load.
		sRet = GetPrivateIni(gAppName, "N_Otchet", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 And IsNumeric(sRet.Trim) Then
			' Values above 12 reset to 1, but no lower bound is applied. For example "13" gives 1,
			' "7" gives 7, "0" gives 0 and "-5" gives -5, and CInt rounds "3.6" to 4.
			If CInt(sRet.Trim) > 12 Then gN_Otchet = 1 Else gN_Otchet = CInt(sRet.Trim)
		Else
			' Если блок не определен, то кабздец - ставим 1
			gN_Otchet = 1
		End If
		' Узнаём переменную, указывающую тип файла 2557U для сетевого печатания
		On Error Resume Next
		sRet = GetPrivateIni(gAppName, "StreamPrintTypeFile", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			' The value is trimmed and upper-cased, so " ps " is stored as "PS". Comparisons
			' against it elsewhere therefore need upper-case literals.
			StreamPrintPSandVBKType = sRet.Trim.ToUpper
		Else
			StreamPrintPSandVBKType = ""
		End If
		' Under Resume Next a failed read leaves the buffer unchanged. Clearing it first makes a
		' failure look blank, so the block's default applies instead of the previous key's value.
		sRet = ""
		On Error Resume Next
		' The blocks from here on read the manual-entry flags, grouped by a base key and its
		' optional _SPR and _OPL variants.
		sRet = GetPrivateIni(gAppName, "I_117_1_3_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			' sRet.Trim is compared with the number 1, so the text is converted to a number first.
			' "1", " 01" and "1.0" all turn the flag on, and "0" or "2" turn it off. Text that
			' is not numeric turns it off as well.
			' Every I_, P_, UP_ and RESOL_ block below uses the same numeric comparison.
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_1_3_HANDE = True
			Else
				bln117_1_3_HANDE = False
			End If
		Else
			' A blank or missing key leaves this flag on.
			bln117_1_3_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' This _SPR variant of the 117_1_3 group defaults to True.
		sRet = GetPrivateIni(gAppName, "I_117_1_3_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_1_3_SPR_HANDE = True
			Else
				bln117_1_3_SPR_HANDE = False
			End If
		Else
			bln117_1_3_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False when blank, unlike the base and _SPR keys of the same
		' group.
		sRet = GetPrivateIni(gAppName, "I_117_1_3_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_1_3_OPL_HANDE = True
			Else
				bln117_1_3_OPL_HANDE = False
			End If
		Else
			bln117_1_3_OPL_HANDE = False
		End If

		sRet = ""
		On Error Resume Next
		' The 117_2_4 group defaults to True for its base key.
		sRet = GetPrivateIni(gAppName, "I_117_2_4_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_2_4_HANDE = True
			Else
				bln117_2_4_HANDE = False
			End If
		Else
			bln117_2_4_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_117_2_4_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_2_4_SPR_HANDE = True
			Else
				bln117_2_4_SPR_HANDE = False
			End If
		Else
			bln117_2_4_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False when blank.
		sRet = GetPrivateIni(gAppName, "I_117_2_4_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_2_4_OPL_HANDE = True
			Else
				bln117_2_4_OPL_HANDE = False
			End If
		Else
			'12072012
			bln117_2_4_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_117_3_14_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_3_14_HANDE = True
			Else
				bln117_3_14_HANDE = False
			End If
		Else
			bln117_3_14_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_117_3_15_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_3_15_HANDE = True
			Else
				bln117_3_15_HANDE = False
			End If
		Else
			bln117_3_15_HANDE = True
		End If
		'28022012
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_117_4_10_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_4_10_HANDE = True
			Else
				bln117_4_10_HANDE = False
			End If
		Else
			bln117_4_10_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The P_258 keys use the same numeric test; this one defaults to True.
		sRet = GetPrivateIni(gAppName, "P_258_2_4_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln258_2_4_HANDE = True
			Else
				bln258_2_4_HANDE = False
			End If
		Else
			bln258_2_4_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' Base key of the 258_2_7 group; it defaults to True.
		sRet = GetPrivateIni(gAppName, "P_258_2_7_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln258_2_7_HANDE = True
			Else
				bln258_2_7_HANDE = False
			End If
		Else
			bln258_2_7_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "P_258_2_7_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln258_2_7_SPR_HANDE = True
			Else
				bln258_2_7_SPR_HANDE = False
			End If
		Else
			bln258_2_7_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False when blank.
		sRet = GetPrivateIni(gAppName, "P_258_2_7_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln258_2_7_OPL_HANDE = True
			Else
				bln258_2_7_OPL_HANDE = False
			End If
		Else
			bln258_2_7_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "P_258_2_17_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln258_2_17_HANDE = True
			Else
				bln258_2_17_HANDE = False
			End If
		Else
			bln258_2_17_HANDE = True
		End If
		sRet = ""

		On Error Resume Next
		' The 138 groups follow the 117 pattern: base True, _SPR True and _OPL False when blank.
		sRet = GetPrivateIni(gAppName, "I_138_2_3_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_3_HANDE = True
			Else
				bln138_2_3_HANDE = False
			End If
		Else
			bln138_2_3_HANDE = True
		End If

		sRet = ""
		On Error Resume Next
		' The _SPR variant of 138_2_3 defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_3_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_3_SPR_HANDE = True
			Else
				bln138_2_3_SPR_HANDE = False
			End If
		Else
			bln138_2_3_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant of 138_2_3 defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_2_3_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_3_OPL_HANDE = True
			Else
				bln138_2_3_OPL_HANDE = False
			End If
		Else
			bln138_2_3_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_2_5 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_5_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_5_HANDE = True
			Else
				bln138_2_5_HANDE = False
			End If
		Else
			bln138_2_5_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_5_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_5_SPR_HANDE = True
			Else
				bln138_2_5_SPR_HANDE = False
			End If
		Else
			bln138_2_5_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_2_5_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_5_OPL_HANDE = True
			Else
				bln138_2_5_OPL_HANDE = False
			End If
		Else
			bln138_2_5_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_2_6 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_6_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_6_HANDE = True
			Else
				bln138_2_6_HANDE = False
			End If
		Else
			bln138_2_6_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_6_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_6_SPR_HANDE = True
			Else
				bln138_2_6_SPR_HANDE = False
			End If
		Else
			bln138_2_6_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_2_6_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_6_OPL_HANDE = True
			Else
				bln138_2_6_OPL_HANDE = False
			End If
		Else
			bln138_2_6_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_2_9 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_9_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_9_HANDE = True
			Else
				bln138_2_9_HANDE = False
			End If
		Else
			bln138_2_9_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_9_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_9_SPR_HANDE = True
			Else
				bln138_2_9_SPR_HANDE = False
			End If
		Else
			bln138_2_9_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_2_9_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_9_OPL_HANDE = True
			Else
				bln138_2_9_OPL_HANDE = False
			End If
		Else
			bln138_2_9_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_3_8 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_8_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_8_HANDE = True
			Else
				bln138_3_8_HANDE = False
			End If
		Else
			bln138_3_8_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_8_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_8_SPR_HANDE = True
			Else
				bln138_3_8_SPR_HANDE = False
			End If
		Else
			bln138_3_8_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_3_8_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_8_OPL_HANDE = True
			Else
				bln138_3_8_OPL_HANDE = False
			End If
		Else
			bln138_3_8_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_3_10 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_10_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_10_HANDE = True
			Else
				bln138_3_10_HANDE = False
			End If
		Else
			bln138_3_10_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_10_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_10_SPR_HANDE = True
			Else
				bln138_3_10_SPR_HANDE = False
			End If
		Else
			bln138_3_10_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_3_10_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_10_OPL_HANDE = True
			Else
				bln138_3_10_OPL_HANDE = False
			End If
		Else
			bln138_3_10_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_3_11 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_11_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_11_HANDE = True
			Else
				bln138_3_11_HANDE = False
			End If
		Else
			bln138_3_11_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_11_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_11_SPR_HANDE = True
			Else
				bln138_3_11_SPR_HANDE = False
			End If
		Else
			bln138_3_11_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_3_11_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_11_OPL_HANDE = True
			Else
				bln138_3_11_OPL_HANDE = False
			End If
		Else
			bln138_3_11_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_3_15 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_15_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_15_HANDE = True
			Else
				bln138_3_15_HANDE = False
			End If
		Else
			bln138_3_15_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_15_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_15_SPR_HANDE = True
			Else
				bln138_3_15_SPR_HANDE = False
			End If
		Else
			bln138_3_15_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_3_15_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_15_OPL_HANDE = True
			Else
				bln138_3_15_OPL_HANDE = False
			End If
		Else
			bln138_3_15_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_6_5_1 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_1_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_1_HANDE = True
			Else
				bln138_6_5_1_HANDE = False
			End If
		Else
			bln138_6_5_1_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_1_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_1_SPR_HANDE = True
			Else
				bln138_6_5_1_SPR_HANDE = False
			End If
		Else
			bln138_6_5_1_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_1_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_1_OPL_HANDE = True
			Else
				bln138_6_5_1_OPL_HANDE = False
			End If
		Else
			bln138_6_5_1_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_6_5_2 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_2_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_2_HANDE = True
			Else
				bln138_6_5_2_HANDE = False
			End If
		Else
			bln138_6_5_2_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_2_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_2_SPR_HANDE = True
			Else
				bln138_6_5_2_SPR_HANDE = False
			End If
		Else
			bln138_6_5_2_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_2_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_2_OPL_HANDE = True
			Else
				bln138_6_5_2_OPL_HANDE = False
			End If
		Else
			bln138_6_5_2_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_6_5_3 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_3_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_3_HANDE = True
			Else
				bln138_6_5_3_HANDE = False
			End If
		Else
			bln138_6_5_3_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_3_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_3_SPR_HANDE = True
			Else
				bln138_6_5_3_SPR_HANDE = False
			End If
		Else
			bln138_6_5_3_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_3_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_3_OPL_HANDE = True
			Else
				bln138_6_5_3_OPL_HANDE = False
			End If
		Else
			bln138_6_5_3_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The keys 138_6_5_4 through 138_6_5_7 have no _SPR or _OPL variants, and each defaults to
		' True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_4_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_4_HANDE = True
			Else
				bln138_6_5_4_HANDE = False
			End If
		Else
			bln138_6_5_4_HANDE = True
		End If
		'30092012
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_5_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_5_HANDE = True
			Else
				bln138_6_5_5_HANDE = False
			End If
		Else
			bln138_6_5_5_HANDE = True
		End If
		'06102012
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_6_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_6_HANDE = True
			Else
				bln138_6_5_6_HANDE = False
			End If
		Else
			bln138_6_5_6_HANDE = True
		End If
		'01072013
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_7_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_7_HANDE = True
			Else
				bln138_6_5_7_HANDE = False
			End If
		Else
			bln138_6_5_7_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_138_6_12_1_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_12_1_HANDE = True
			Else
				bln138_6_12_1_HANDE = False
			End If
		Else
			bln138_6_12_1_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_138_6_12_4_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_12_4_HANDE = True
			Else
				bln138_6_12_4_HANDE = False
			End If
		Else
			bln138_6_12_4_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The 138_11_10 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_11_10_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_11_10_HANDE = True
			Else
				bln138_11_10_HANDE = False
			End If
		Else
			bln138_11_10_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_11_10_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_11_10_SPR_HANDE = True
			Else
				bln138_11_10_SPR_HANDE = False
			End If
		Else
			bln138_11_10_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_11_10_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_11_10_OPL_HANDE = True
			Else
				bln138_11_10_OPL_HANDE = False
			End If
		Else
			bln138_11_10_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_12_5 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_12_5_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_12_5_HANDE = True
			Else
				bln138_12_5_HANDE = False
			End If
		Else
			bln138_12_5_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_12_5_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_12_5_SPR_HANDE = True
			Else
				bln138_12_5_SPR_HANDE = False
			End If
		Else
			bln138_12_5_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_12_5_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_12_5_OPL_HANDE = True
			Else
				bln138_12_5_OPL_HANDE = False
			End If
		Else
			bln138_12_5_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_12_6 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_12_6_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_12_6_HANDE = True
			Else
				bln138_12_6_HANDE = False
			End If
		Else
			bln138_12_6_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_12_6_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_12_6_SPR_HANDE = True
			Else
				bln138_12_6_SPR_HANDE = False
			End If
		Else
			bln138_12_6_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_12_6_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_12_6_OPL_HANDE = True
			Else
				bln138_12_6_OPL_HANDE = False
			End If
		Else
			bln138_12_6_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_16_3 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_16_3_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_16_3_HANDE = True
			Else
				bln138_16_3_HANDE = False
			End If
		Else
			bln138_16_3_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_16_3_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_16_3_SPR_HANDE = True
			Else
				bln138_16_3_SPR_HANDE = False
			End If
		Else
			bln138_16_3_SPR_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_16_3_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_16_3_OPL_HANDE = True
			Else
				bln138_16_3_OPL_HANDE = False
			End If
		Else
			bln138_16_3_OPL_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_138_8_4_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_8_4_HANDE = True
			Else
				bln138_8_4_HANDE = False
			End If
		Else
			bln138_8_4_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_138_8_8_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_8_8_HANDE = True
			Else
				bln138_8_8_HANDE = False
			End If
		Else
			bln138_8_8_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_138_9_1_2_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_9_1_2_HANDE = True
			Else
				bln138_9_1_2_HANDE = False
			End If
		Else
			bln138_9_1_2_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_138_9_2_1_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_9_2_1_HANDE = True
			Else
				bln138_9_2_1_HANDE = False
			End If
		Else
			bln138_9_2_1_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_138_9_2_2_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_9_2_2_HANDE = True
			Else
				bln138_9_2_2_HANDE = False
			End If
		Else
			bln138_9_2_2_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_138_9_7_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_9_7_HANDE = True
			Else
				bln138_9_7_HANDE = False
			End If
		Else
			bln138_9_7_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_138_9_8_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_9_8_HANDE = True
			Else
				bln138_9_8_HANDE = False
			End If
		Else
			bln138_9_8_HANDE = True
		End If
		'10102012
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_138_14_2_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_14_2_HANDE = True
			Else
				bln138_14_2_HANDE = False
			End If
		Else
			bln138_14_2_HANDE = True
		End If

		'18092014
		sRet = ""
		On Error Resume Next
		' The key carries a UP_ prefix, but the global is named without it; it defaults to True.
		sRet = GetPrivateIni(gAppName, "UP_79_1_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln79_1_HANDE = True
			Else
				bln79_1_HANDE = False
			End If
		Else
			bln79_1_HANDE = True
		End If
		'18092014
		sRet = ""
		On Error Resume Next
		' Same prefix handling as UP_79_1, with a True default.
		sRet = GetPrivateIni(gAppName, "UP_79_2_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln79_2_HANDE = True
			Else
				bln79_2_HANDE = False
			End If
		Else
			bln79_2_HANDE = True
		End If

		'22092014
		sRet = ""
		On Error Resume Next
		' The RESOL_ keys store into globals named without the prefix; each defaults to True.
		sRet = GetPrivateIni(gAppName, "RESOL_2433_3_V_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln2433_3_V_HANDE = True
			Else
				bln2433_3_V_HANDE = False
			End If
		Else
			bln2433_3_V_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "RESOL_2433_4_A_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln2433_4_A_HANDE = True
			Else
				bln2433_4_A_HANDE = False
			End If
		Else
			bln2433_4_A_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "RESOL_1681_1_B_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln1681_1_B_HANDE = True
			Else
				bln1681_1_B_HANDE = False
			End If
		Else
			bln1681_1_B_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The 181 groups reverse the variant defaults: the base key defaults to True, the _SPR key
		' to False and the _OPL key to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_1_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_1_HANDE = True
			Else
				bln181_2_1_HANDE = False
			End If
		Else
			bln181_2_1_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' This _SPR variant defaults to False when blank, the opposite of the 117 and 138 _SPR
		' keys.
		sRet = GetPrivateIni(gAppName, "I_181_2_1_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_1_SPR_HANDE = True
			Else
				bln181_2_1_SPR_HANDE = False
			End If
		Else
			bln181_2_1_SPR_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' This _OPL variant defaults to True when blank, the opposite of the 117 and 138 _OPL
		' keys.
		sRet = GetPrivateIni(gAppName, "I_181_2_1_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_1_OPL_HANDE = True
			Else
				bln181_2_1_OPL_HANDE = False
			End If
		Else
			bln181_2_1_OPL_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The 181_2_20 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_20_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_20_HANDE = True
			Else
				bln181_2_20_HANDE = False
			End If
		Else
			bln181_2_20_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_2_20_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_20_SPR_HANDE = True
			Else
				bln181_2_20_SPR_HANDE = False
			End If
		Else
			bln181_2_20_SPR_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_20_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_20_OPL_HANDE = True
			Else
				bln181_2_20_OPL_HANDE = False
			End If
		Else
			bln181_2_20_OPL_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The 181_2_22 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_22_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_22_HANDE = True
			Else
				bln181_2_22_HANDE = False
			End If
		Else
			bln181_2_22_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_2_22_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_22_SPR_HANDE = True
			Else
				bln181_2_22_SPR_HANDE = False
			End If
		Else
			bln181_2_22_SPR_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_22_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_22_OPL_HANDE = True
			Else
				bln181_2_22_OPL_HANDE = False
			End If
		Else
			bln181_2_22_OPL_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The 181_2_23 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_23_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_23_HANDE = True
			Else
				bln181_2_23_HANDE = False
			End If
		Else
			bln181_2_23_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_2_23_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_23_SPR_HANDE = True
			Else
				bln181_2_23_SPR_HANDE = False
			End If
		Else
			bln181_2_23_SPR_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_23_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_23_OPL_HANDE = True
			Else
				bln181_2_23_OPL_HANDE = False
			End If
		Else
			bln181_2_23_OPL_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The 181_2_24 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_24_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_24_HANDE = True
			Else
				bln181_2_24_HANDE = False
			End If
		Else
			bln181_2_24_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_2_24_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_24_SPR_HANDE = True
			Else
				bln181_2_24_SPR_HANDE = False
			End If
		Else
			bln181_2_24_SPR_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_24_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_24_OPL_HANDE = True
			Else
				bln181_2_24_OPL_HANDE = False
			End If
		Else
			bln181_2_24_OPL_HANDE = True
		End If
		'02102012
		sRet = ""
		On Error Resume Next
		' The 181_5_7_1 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_1_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_1_HANDE = True
			Else
				bln181_5_7_1_HANDE = False
			End If
		Else
			bln181_5_7_1_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_1_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_1_SPR_HANDE = True
			Else
				bln181_5_7_1_SPR_HANDE = False
			End If
		Else
			bln181_5_7_1_SPR_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_1_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_1_OPL_HANDE = True
			Else
				bln181_5_7_1_OPL_HANDE = False
			End If
		Else
			bln181_5_7_1_OPL_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The 181_5_7_2 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_2_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_2_HANDE = True
			Else
				bln181_5_7_2_HANDE = False
			End If
		Else
			bln181_5_7_2_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_2_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_2_SPR_HANDE = True
			Else
				bln181_5_7_2_SPR_HANDE = False
			End If
		Else
			bln181_5_7_2_SPR_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_2_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_2_OPL_HANDE = True
			Else
				bln181_5_7_2_OPL_HANDE = False
			End If
		Else
			bln181_5_7_2_OPL_HANDE = True
		End If
		'02102012
		sRet = ""
		On Error Resume Next
		' The 181_5_7_3 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_3_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_3_HANDE = True
			Else
				bln181_5_7_3_HANDE = False
			End If
		Else
			bln181_5_7_3_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_3_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_3_SPR_HANDE = True
			Else
				bln181_5_7_3_SPR_HANDE = False
			End If
		Else
			bln181_5_7_3_SPR_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_3_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_3_OPL_HANDE = True
			Else
				bln181_5_7_3_OPL_HANDE = False
			End If
		Else
			bln181_5_7_3_OPL_HANDE = True
		End If
		'02102012
		sRet = ""
		On Error Resume Next
		' The 181_5_7_4 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_4_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_4_HANDE = True
			Else
				bln181_5_7_4_HANDE = False
			End If
		Else
			bln181_5_7_4_HANDE = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_4_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_4_SPR_HANDE = True
			Else
				bln181_5_7_4_SPR_HANDE = False
			End If
		Else
			bln181_5_7_4_SPR_HANDE = False
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_4_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_4_OPL_HANDE = True
			Else
				bln181_5_7_4_OPL_HANDE = False
			End If
		Else
			bln181_5_7_4_OPL_HANDE = True
		End If
		'02102012
		sRet = ""
		On Error Resume Next
		' The keys 181_5_7_5 through 181_5_7_8 are base keys only, and each defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_5_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_5_HANDE = True
			Else
				bln181_5_7_5_HANDE = False
			End If
		Else
			bln181_5_7_5_HANDE = True
		End If
		'25042019
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_6_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_6_HANDE = True
			Else
				bln181_5_7_6_HANDE = False
			End If
		Else
			bln181_5_7_6_HANDE = True
		End If

		'27042019
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_7_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_7_HANDE = True
			Else
				bln181_5_7_7_HANDE = False
			End If
		Else
			bln181_5_7_7_HANDE = True
		End If

		'08052019
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_8_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_8_HANDE = True
			Else
				bln181_5_7_8_HANDE = False
			End If
		Else
			bln181_5_7_8_HANDE = True
		End If
		'06102012
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_181_5_10_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_10_HANDE = True
			Else
				bln181_5_10_HANDE = False
			End If
		Else
			bln181_5_10_HANDE = True
		End If
		'26072013
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_181_7_4_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_7_4_HANDE = True
			Else
				bln181_7_4_HANDE = False
			End If
		Else
			bln181_7_4_HANDE = True
		End If
		'26072013
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_181_7_8_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_7_8_HANDE = True
			Else
				bln181_7_8_HANDE = False
			End If
		Else
			bln181_7_8_HANDE = True
		End If
		'26072013
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_181_7_9_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_7_9_HANDE = True
			Else
				bln181_7_9_HANDE = False
			End If
		Else
			bln181_7_9_HANDE = True
		End If
		'03102012
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_181_8_2_1_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_8_2_1_HANDE = True
			Else
				bln181_8_2_1_HANDE = False
			End If
		Else
			bln181_8_2_1_HANDE = True
		End If
		'06102012
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_181_8_2_2_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_8_2_2_HANDE = True
			Else
				bln181_8_2_2_HANDE = False
			End If
		Else
			bln181_8_2_2_HANDE = True
		End If
		'03102012
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_181_8_7_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_8_7_HANDE = True
			Else
				bln181_8_7_HANDE = False
			End If
		Else
			bln181_8_7_HANDE = True
		End If
		'14012014
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_181_8_8_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_8_8_HANDE = True
			Else
				bln181_8_8_HANDE = False
			End If
		Else
			bln181_8_8_HANDE = True
		End If
		sRet = ""
		'04102012
		On Error Resume Next
		' The 181_10_2_5 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_2_5_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_2_5_HANDE = True
			Else
				bln181_10_2_5_HANDE = False
			End If
		Else
			bln181_10_2_5_HANDE = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_10_2_5_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_2_5_SPR_HANDE = True
			Else
				bln181_10_2_5_SPR_HANDE = False
			End If
		Else
			bln181_10_2_5_SPR_HANDE = False
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_2_5_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_2_5_OPL_HANDE = True
			Else
				bln181_10_2_5_OPL_HANDE = False
			End If
		Else
			bln181_10_2_5_OPL_HANDE = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The 181_10_4 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_4_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_4_HANDE = True
			Else
				bln181_10_4_HANDE = False
			End If
		Else
			bln181_10_4_HANDE = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_10_4_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_4_SPR_HANDE = True
			Else
				bln181_10_4_SPR_HANDE = False
			End If
		Else
			bln181_10_4_SPR_HANDE = False
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_4_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_4_OPL_HANDE = True
			Else
				bln181_10_4_OPL_HANDE = False
			End If
		Else
			bln181_10_4_OPL_HANDE = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The 181_10_5 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_5_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_5_HANDE = True
			Else
				bln181_10_5_HANDE = False
			End If
		Else
			bln181_10_5_HANDE = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_10_5_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_5_SPR_HANDE = True
			Else
				bln181_10_5_SPR_HANDE = False
			End If
		Else
			bln181_10_5_SPR_HANDE = False
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_5_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_5_OPL_HANDE = True
			Else
				bln181_10_5_OPL_HANDE = False
			End If
		Else
			bln181_10_5_OPL_HANDE = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The 181_10_11 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_11_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_11_HANDE = True
			Else
				bln181_10_11_HANDE = False
			End If
		Else
			bln181_10_11_HANDE = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_10_11_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_11_SPR_HANDE = True
			Else
				bln181_10_11_SPR_HANDE = False
			End If
		Else
			bln181_10_11_SPR_HANDE = False
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_11_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_11_OPL_HANDE = True
			Else
				bln181_10_11_OPL_HANDE = False
			End If
		Else
			bln181_10_11_OPL_HANDE = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The 181_10_13 base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_13_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_13_HANDE = True
			Else
				bln181_10_13_HANDE = False
			End If
		Else
			bln181_10_13_HANDE = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_10_13_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_13_SPR_HANDE = True
			Else
				bln181_10_13_SPR_HANDE = False
			End If
		Else
			bln181_10_13_SPR_HANDE = False
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_13_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_13_OPL_HANDE = True
			Else
				bln181_10_13_OPL_HANDE = False
			End If
		Else
			bln181_10_13_OPL_HANDE = True
		End If
		'08102012
		sRet = ""
		On Error Resume Next
		' Standalone key with a True default.
		sRet = GetPrivateIni(gAppName, "I_181_12_1_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_12_1_HANDE = True
			Else
				bln181_12_1_HANDE = False
			End If
		Else
			bln181_12_1_HANDE = True
		End If
		'08102012
		sRet = ""
		On Error Resume Next
		' This is the last group of manual flags: base True, _SPR False and _OPL True when blank.
		sRet = GetPrivateIni(gAppName, "I_181_14_2_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_14_2_HANDE = True
			Else
				bln181_14_2_HANDE = False
			End If
		Else
			bln181_14_2_HANDE = True
		End If
		'08102012
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_14_2_SPR_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_14_2_SPR_HANDE = True
			Else
				bln181_14_2_SPR_HANDE = False
			End If
		Else
			bln181_14_2_SPR_HANDE = False
		End If
		'08102012
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_14_2_OPL_HANDE", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_14_2_OPL_HANDE = True
			Else
				bln181_14_2_OPL_HANDE = False
			End If
		Else
			bln181_14_2_OPL_HANDE = True
		End If
		'06102012
		sRet = ""
		On Error Resume Next
		' From here the keys drop the _HANDE suffix and fill the matching *_AUTO globals. Their
		' blank defaults do not always match the manual keys; this one defaults to True.
		sRet = GetPrivateIni(gAppName, "I_117_1_3", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_1_3_AUTO = True
			Else
				bln117_1_3_AUTO = False
			End If
		Else
			bln117_1_3_AUTO = True
		End If
		'06102012
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "I_117_2_4", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_2_4_AUTO = True
			Else
				bln117_2_4_AUTO = False
			End If
		Else
			bln117_2_4_AUTO = True
		End If
		'06102012
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "I_117_3_14", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_3_14_AUTO = True
			Else
				bln117_3_14_AUTO = False
			End If
		Else
			bln117_3_14_AUTO = True
		End If
		'06102012
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "I_117_3_15", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_3_15_AUTO = True
			Else
				bln117_3_15_AUTO = False
			End If
		Else
			bln117_3_15_AUTO = True
		End If
		'28022012
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "I_117_4_10", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_4_10_AUTO = True
			Else
				bln117_4_10_AUTO = False
			End If
		Else
			bln117_4_10_AUTO = True
		End If
		'06102012
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "P_258_2_4", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln258_2_4_AUTO = True
			Else
				bln258_2_4_AUTO = False
			End If
		Else
			bln258_2_4_AUTO = True
		End If
		'06102012
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "P_258_2_7", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln258_2_7_AUTO = True
			Else
				bln258_2_7_AUTO = False
			End If
		Else
			bln258_2_7_AUTO = True
		End If
		'06102012
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "P_258_2_17", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln258_2_17_AUTO = True
			Else
				bln258_2_17_AUTO = False
			End If
		Else
			bln258_2_17_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR automatic variant of 117_1_3 defaults to True.
		sRet = GetPrivateIni(gAppName, "I_117_1_3_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_1_3_SPR_AUTO = True
			Else
				bln117_1_3_SPR_AUTO = False
			End If
		Else
			bln117_1_3_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL automatic variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_117_1_3_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_1_3_OPL_AUTO = True
			Else
				bln117_1_3_OPL_AUTO = False
			End If
		Else
			bln117_1_3_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' This key chooses a value rather than a flag. It is the only block in this section that
		' stores a number instead of a Boolean.
		sRet = GetPrivateIni(gAppName, "I_117_1_3_DIRECTION", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			' The trimmed text is compared with the numbers 0 to 3, so it is converted to a
			' number: "2" and "2.0" both select 2, while "7" falls to Case Else. There is no
			' IsNumeric guard and the handler is off, so text that cannot be converted raises an
			' error that leaves the function.
			Select Case sRet.Trim
				Case 0
					str117_1_3_DIRECTION_AUTO = 0
				Case 1
					str117_1_3_DIRECTION_AUTO = 1
				Case 2
					str117_1_3_DIRECTION_AUTO = 2
				Case 3
					str117_1_3_DIRECTION_AUTO = 3
				Case Else
					str117_1_3_DIRECTION_AUTO = 3
			End Select
		Else
			' A blank value gives 3, the same result as an out-of-range number.
			str117_1_3_DIRECTION_AUTO = 3
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR automatic variant of 258_2_7 defaults to True.
		sRet = GetPrivateIni(gAppName, "P_258_2_7_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln258_2_7_SPR_AUTO = True
			Else
				bln258_2_7_SPR_AUTO = False
			End If
		Else
			bln258_2_7_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL automatic variant defaults to False.
		sRet = GetPrivateIni(gAppName, "P_258_2_7_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln258_2_7_OPL_AUTO = True
			Else
				bln258_2_7_OPL_AUTO = False
			End If
		Else
			bln258_2_7_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR automatic variant of 117_2_4 defaults to True.
		sRet = GetPrivateIni(gAppName, "I_117_2_4_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_2_4_SPR_AUTO = True
			Else
				bln117_2_4_SPR_AUTO = False
			End If
		Else
			bln117_2_4_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL automatic variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_117_2_4_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln117_2_4_OPL_AUTO = True
			Else
				bln117_2_4_OPL_AUTO = False
			End If
		Else
			bln117_2_4_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' Each of the three 173_19_1 keys defaults to True.
		sRet = GetPrivateIni(gAppName, "I_173_19_1_1", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln173_19_1_1_AUTO = True
			Else
				bln173_19_1_1_AUTO = False
			End If
		Else
			bln173_19_1_1_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "I_173_19_1_2", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln173_19_1_2_AUTO = True
			Else
				bln173_19_1_2_AUTO = False
			End If
		Else
			bln173_19_1_2_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "I_173_19_1_3", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln173_19_1_3_AUTO = True
			Else
				bln173_19_1_3_AUTO = False
			End If
		Else
			bln173_19_1_3_AUTO = True
		End If

		sRet = ""
		On Error Resume Next
		' The 138 automatic groups match their manual counterparts: base True, _SPR True and _OPL
		' False when blank.
		sRet = GetPrivateIni(gAppName, "I_138_2_3", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_3_AUTO = True
			Else
				bln138_2_3_AUTO = False
			End If
		Else
			bln138_2_3_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_3_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_3_SPR_AUTO = True
			Else
				bln138_2_3_SPR_AUTO = False
			End If
		Else
			bln138_2_3_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_2_3_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_3_OPL_AUTO = True
			Else
				bln138_2_3_OPL_AUTO = False
			End If
		Else
			bln138_2_3_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_2_5 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_5", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_5_AUTO = True
			Else
				bln138_2_5_AUTO = False
			End If
		Else
			bln138_2_5_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_5_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_5_SPR_AUTO = True
			Else
				bln138_2_5_SPR_AUTO = False
			End If
		Else
			bln138_2_5_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_2_5_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_5_OPL_AUTO = True
			Else
				bln138_2_5_OPL_AUTO = False
			End If
		Else
			bln138_2_5_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_2_6 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_6", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_6_AUTO = True
			Else
				bln138_2_6_AUTO = False
			End If
		Else
			bln138_2_6_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_6_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_6_SPR_AUTO = True
			Else
				bln138_2_6_SPR_AUTO = False
			End If
		Else
			bln138_2_6_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_2_6_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_6_OPL_AUTO = True
			Else
				bln138_2_6_OPL_AUTO = False
			End If
		Else
			bln138_2_6_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_2_9 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_9", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_9_AUTO = True
			Else
				bln138_2_9_AUTO = False
			End If
		Else
			bln138_2_9_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_2_9_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_9_SPR_AUTO = True
			Else
				bln138_2_9_SPR_AUTO = False
			End If
		Else
			bln138_2_9_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_2_9_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_2_9_OPL_AUTO = True
			Else
				bln138_2_9_OPL_AUTO = False
			End If
		Else
			bln138_2_9_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_3_8 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_8", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_8_AUTO = True
			Else
				bln138_3_8_AUTO = False
			End If
		Else
			bln138_3_8_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_8_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_8_SPR_AUTO = True
			Else
				bln138_3_8_SPR_AUTO = False
			End If
		Else
			bln138_3_8_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_3_8_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_8_OPL_AUTO = True
			Else
				bln138_3_8_OPL_AUTO = False
			End If
		Else
			bln138_3_8_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_3_10 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_10", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_10_AUTO = True
			Else
				bln138_3_10_AUTO = False
			End If
		Else
			bln138_3_10_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_10_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_10_SPR_AUTO = True
			Else
				bln138_3_10_SPR_AUTO = False
			End If
		Else
			bln138_3_10_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_3_10_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_10_OPL_AUTO = True
			Else
				bln138_3_10_OPL_AUTO = False
			End If
		Else
			bln138_3_10_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_3_11 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_11", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_11_AUTO = True
			Else
				bln138_3_11_AUTO = False
			End If
		Else
			bln138_3_11_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_11_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_11_SPR_AUTO = True
			Else
				bln138_3_11_SPR_AUTO = False
			End If
		Else
			bln138_3_11_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_3_11_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_11_OPL_AUTO = True
			Else
				bln138_3_11_OPL_AUTO = False
			End If
		Else
			bln138_3_11_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_3_15 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_15", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_15_AUTO = True
			Else
				bln138_3_15_AUTO = False
			End If
		Else
			bln138_3_15_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_3_15_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_15_SPR_AUTO = True
			Else
				bln138_3_15_SPR_AUTO = False
			End If
		Else
			bln138_3_15_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_3_15_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_3_15_OPL_AUTO = True
			Else
				bln138_3_15_OPL_AUTO = False
			End If
		Else
			bln138_3_15_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_6_5_1 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_1", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_1_AUTO = True
			Else
				bln138_6_5_1_AUTO = False
			End If
		Else
			bln138_6_5_1_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_1_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_1_SPR_AUTO = True
			Else
				bln138_6_5_1_SPR_AUTO = False
			End If
		Else
			bln138_6_5_1_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_1_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_1_OPL_AUTO = True
			Else
				bln138_6_5_1_OPL_AUTO = False
			End If
		Else
			bln138_6_5_1_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_6_5_2 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_2", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_2_AUTO = True
			Else
				bln138_6_5_2_AUTO = False
			End If
		Else
			bln138_6_5_2_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_2_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_2_SPR_AUTO = True
			Else
				bln138_6_5_2_SPR_AUTO = False
			End If
		Else
			bln138_6_5_2_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_2_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_2_OPL_AUTO = True
			Else
				bln138_6_5_2_OPL_AUTO = False
			End If
		Else
			bln138_6_5_2_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_6_5_3 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_3", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_3_AUTO = True
			Else
				bln138_6_5_3_AUTO = False
			End If
		Else
			bln138_6_5_3_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_3_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_3_SPR_AUTO = True
			Else
				bln138_6_5_3_SPR_AUTO = False
			End If
		Else
			bln138_6_5_3_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_3_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_3_OPL_AUTO = True
			Else
				bln138_6_5_3_OPL_AUTO = False
			End If
		Else
			bln138_6_5_3_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_4", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_4_AUTO = True
			Else
				bln138_6_5_4_AUTO = False
			End If
		Else
			bln138_6_5_4_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_5", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_5_AUTO = True
			Else
				bln138_6_5_5_AUTO = False
			End If
		Else
			bln138_6_5_5_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_6", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_6_AUTO = True
			Else
				bln138_6_5_6_AUTO = False
			End If
		Else
			bln138_6_5_6_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_5_7", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_5_7_AUTO = True
			Else
				bln138_6_5_7_AUTO = False
			End If
		Else
			bln138_6_5_7_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_12_1", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_12_1_AUTO = True
			Else
				bln138_6_12_1_AUTO = False
			End If
		Else
			bln138_6_12_1_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_6_12_4", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_6_12_4_AUTO = True
			Else
				bln138_6_12_4_AUTO = False
			End If
		Else
			bln138_6_12_4_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The 138_11_10 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_11_10", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_11_10_AUTO = True
			Else
				bln138_11_10_AUTO = False
			End If
		Else
			bln138_11_10_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_11_10_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_11_10_SPR_AUTO = True
			Else
				bln138_11_10_SPR_AUTO = False
			End If
		Else
			bln138_11_10_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_11_10_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_11_10_OPL_AUTO = True
			Else
				bln138_11_10_OPL_AUTO = False
			End If
		Else
			bln138_11_10_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_12_5 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_12_5", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_12_5_AUTO = True
			Else
				bln138_12_5_AUTO = False
			End If
		Else
			bln138_12_5_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_12_5_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_12_5_SPR_AUTO = True
			Else
				bln138_12_5_SPR_AUTO = False
			End If
		Else
			bln138_12_5_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_12_5_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_12_5_OPL_AUTO = True
			Else
				bln138_12_5_OPL_AUTO = False
			End If
		Else
			bln138_12_5_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_12_6 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_12_6", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_12_6_AUTO = True
			Else
				bln138_12_6_AUTO = False
			End If
		Else
			bln138_12_6_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_12_6_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_12_6_SPR_AUTO = True
			Else
				bln138_12_6_SPR_AUTO = False
			End If
		Else
			bln138_12_6_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_12_6_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_12_6_OPL_AUTO = True
			Else
				bln138_12_6_OPL_AUTO = False
			End If
		Else
			bln138_12_6_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 138_16_3 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_16_3", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_16_3_AUTO = True
			Else
				bln138_16_3_AUTO = False
			End If
		Else
			bln138_16_3_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_16_3_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_16_3_SPR_AUTO = True
			Else
				bln138_16_3_SPR_AUTO = False
			End If
		Else
			bln138_16_3_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_138_16_3_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_16_3_OPL_AUTO = True
			Else
				bln138_16_3_OPL_AUTO = False
			End If
		Else
			bln138_16_3_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_8_4", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_8_4_AUTO = True
			Else
				bln138_8_4_AUTO = False
			End If
		Else
			bln138_8_4_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_8_8", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_8_8_AUTO = True
			Else
				bln138_8_8_AUTO = False
			End If
		Else
			bln138_8_8_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_9_1_2", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_9_1_2_AUTO = True
			Else
				bln138_9_1_2_AUTO = False
			End If
		Else
			bln138_9_1_2_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_9_2_1", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_9_2_1_AUTO = True
			Else
				bln138_9_2_1_AUTO = False
			End If
		Else
			bln138_9_2_1_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_9_2_2", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_9_2_2_AUTO = True
			Else
				bln138_9_2_2_AUTO = False
			End If
		Else
			bln138_9_2_2_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_9_7", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_9_7_AUTO = True
			Else
				bln138_9_7_AUTO = False
			End If
		Else
			bln138_9_7_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_9_8", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_9_8_AUTO = True
			Else
				bln138_9_8_AUTO = False
			End If
		Else
			bln138_9_8_AUTO = True
		End If
		'16102012
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_138_14_2", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln138_14_2_AUTO = True
			Else
				bln138_14_2_AUTO = False
			End If
		Else
			bln138_14_2_AUTO = True
		End If

		'18092014 
		sRet = ""
		On Error Resume Next
		' The automatic UP_ key stores into a global without the prefix; it defaults to True.
		sRet = GetPrivateIni(gAppName, "UP_79_1", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln79_1_AUTO = True
			Else
				bln79_1_AUTO = False
			End If
		Else
			bln79_1_AUTO = True
		End If

		'18092014 
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "UP_79_2", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln79_2_AUTO = True
			Else
				bln79_2_AUTO = False
			End If
		Else
			bln79_2_AUTO = True
		End If

		'22092014 
		sRet = ""
		On Error Resume Next
		' The automatic RESOL_ keys each default to True.
		sRet = GetPrivateIni(gAppName, "RESOL_2433_3_V", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln2433_3_V_AUTO = True
			Else
				bln2433_3_V_AUTO = False
			End If
		Else
			bln2433_3_V_AUTO = True
		End If
		'22092014
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "RESOL_2433_4_A", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln2433_4_A_AUTO = True
			Else
				bln2433_4_A_AUTO = False
			End If
		Else
			bln2433_4_A_AUTO = True
		End If
		'22092014
		sRet = ""
		On Error Resume Next
		' A blank value gives True.
		sRet = GetPrivateIni(gAppName, "RESOL_1681_1_B", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln1681_1_B_AUTO = True
			Else
				bln1681_1_B_AUTO = False
			End If
		Else
			bln1681_1_B_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' In the 181 automatic groups the variant defaults are mixed and do not always follow the
		' manual keys. For example this group's _SPR key defaults to True here, but its manual
		' counterpart defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_2_1", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_1_AUTO = True
			Else
				bln181_2_1_AUTO = False
			End If
		Else
			bln181_2_1_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' A blank value gives True, unlike I_181_2_1_SPR_HANDE, which gives False.
		sRet = GetPrivateIni(gAppName, "I_181_2_1_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_1_SPR_AUTO = True
			Else
				bln181_2_1_SPR_AUTO = False
			End If
		Else
			bln181_2_1_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' A blank value gives False, unlike I_181_2_1_OPL_HANDE, which gives True.
		sRet = GetPrivateIni(gAppName, "I_181_2_1_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_1_OPL_AUTO = True
			Else
				bln181_2_1_OPL_AUTO = False
			End If
		Else
			bln181_2_1_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 181_2_20 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_20", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_20_AUTO = True
			Else
				bln181_2_20_AUTO = False
			End If
		Else
			bln181_2_20_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' Unlike the neighbouring groups, this _SPR variant defaults to False, matching its manual
		' key.
		sRet = GetPrivateIni(gAppName, "I_181_2_20_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_20_SPR_AUTO = True
			Else
				bln181_2_20_SPR_AUTO = False
			End If
		Else
			bln181_2_20_SPR_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' This _OPL variant defaults to True, matching its manual key.
		sRet = GetPrivateIni(gAppName, "I_181_2_20_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_20_OPL_AUTO = True
			Else
				bln181_2_20_OPL_AUTO = False
			End If
		Else
			bln181_2_20_OPL_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The 181_2_22 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_22", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_22_AUTO = True
			Else
				bln181_2_22_AUTO = False
			End If
		Else
			bln181_2_22_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_22_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_22_SPR_AUTO = True
			Else
				bln181_2_22_SPR_AUTO = False
			End If
		Else
			bln181_2_22_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_2_22_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_22_OPL_AUTO = True
			Else
				bln181_2_22_OPL_AUTO = False
			End If
		Else
			bln181_2_22_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 181_2_23 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_23", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_23_AUTO = True
			Else
				bln181_2_23_AUTO = False
			End If
		Else
			bln181_2_23_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_23_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_23_SPR_AUTO = True
			Else
				bln181_2_23_SPR_AUTO = False
			End If
		Else
			bln181_2_23_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_2_23_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_23_OPL_AUTO = True
			Else
				bln181_2_23_OPL_AUTO = False
			End If
		Else
			bln181_2_23_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 181_2_24 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_24", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_24_AUTO = True
			Else
				bln181_2_24_AUTO = False
			End If
		Else
			bln181_2_24_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' This _SPR variant defaults to False, as in the 181_2_20 group.
		sRet = GetPrivateIni(gAppName, "I_181_2_24_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_24_SPR_AUTO = True
			Else
				bln181_2_24_SPR_AUTO = False
			End If
		Else
			bln181_2_24_SPR_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' This _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_2_24_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_2_24_OPL_AUTO = True
			Else
				bln181_2_24_OPL_AUTO = False
			End If
		Else
			bln181_2_24_OPL_AUTO = True
		End If
		'02102012
		sRet = ""
		On Error Resume Next
		' The 181_5_7_1 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_1", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_1_AUTO = True
			Else
				bln181_5_7_1_AUTO = False
			End If
		Else
			bln181_5_7_1_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_1_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_1_SPR_AUTO = True
			Else
				bln181_5_7_1_SPR_AUTO = False
			End If
		Else
			bln181_5_7_1_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_1_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_1_OPL_AUTO = True
			Else
				bln181_5_7_1_OPL_AUTO = False
			End If
		Else
			bln181_5_7_1_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' The 181_5_7_2 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_2", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_2_AUTO = True
			Else
				bln181_5_7_2_AUTO = False
			End If
		Else
			bln181_5_7_2_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_2_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_2_SPR_AUTO = True
			Else
				bln181_5_7_2_SPR_AUTO = False
			End If
		Else
			bln181_5_7_2_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_2_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_2_OPL_AUTO = True
			Else
				bln181_5_7_2_OPL_AUTO = False
			End If
		Else
			bln181_5_7_2_OPL_AUTO = False
		End If
		'02102012
		sRet = ""
		On Error Resume Next
		' The 181_5_7_3 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_3", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_3_AUTO = True
			Else
				bln181_5_7_3_AUTO = False
			End If
		Else
			bln181_5_7_3_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_3_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_3_SPR_AUTO = True
			Else
				bln181_5_7_3_SPR_AUTO = False
			End If
		Else
			bln181_5_7_3_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_3_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_3_OPL_AUTO = True
			Else
				bln181_5_7_3_OPL_AUTO = False
			End If
		Else
			bln181_5_7_3_OPL_AUTO = False
		End If
		'02102012
		sRet = ""
		On Error Resume Next
		' The 181_5_7_4 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_4", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_4_AUTO = True
			Else
				bln181_5_7_4_AUTO = False
			End If
		Else
			bln181_5_7_4_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_4_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_4_SPR_AUTO = True
			Else
				bln181_5_7_4_SPR_AUTO = False
			End If
		Else
			bln181_5_7_4_SPR_AUTO = True
		End If
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_4_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_4_OPL_AUTO = True
			Else
				bln181_5_7_4_OPL_AUTO = False
			End If
		Else
			bln181_5_7_4_OPL_AUTO = False
		End If
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_5", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_5_AUTO = True
			Else
				bln181_5_7_5_AUTO = False
			End If
		Else
			bln181_5_7_5_AUTO = True
		End If

		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_6", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_6_AUTO = True
			Else
				bln181_5_7_6_AUTO = False
			End If
		Else
			bln181_5_7_6_AUTO = True
		End If
		sRet = ""
		'27042019
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_7", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_7_AUTO = True
			Else
				bln181_5_7_7_AUTO = False
			End If
		Else
			bln181_5_7_7_AUTO = True
		End If
		'08 05 2019
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_7_8", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_7_8_AUTO = True
			Else
				bln181_5_7_8_AUTO = False
			End If
		Else
			bln181_5_7_8_AUTO = True
		End If
		sRet = ""
		'16102012
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_5_10", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_5_10_AUTO = True
			Else
				bln181_5_10_AUTO = False
			End If
		Else
			bln181_5_10_AUTO = True
		End If
		'26072013
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_7_4", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_7_4_AUTO = True
			Else
				bln181_7_4_AUTO = False
			End If
		Else
			bln181_7_4_AUTO = True
		End If
		'26072013
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_7_8", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_7_8_AUTO = True
			Else
				bln181_7_8_AUTO = False
			End If
		Else
			bln181_7_8_AUTO = True
		End If
		'26072013
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_7_9", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_7_9_AUTO = True
			Else
				bln181_7_9_AUTO = False
			End If
		Else
			bln181_7_9_AUTO = True
		End If
		'03102012
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_8_2_1", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_8_2_1_AUTO = True
			Else
				bln181_8_2_1_AUTO = False
			End If
		Else
			bln181_8_2_1_AUTO = True
		End If
		'03102012
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_8_2_2", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_8_2_2_AUTO = True
			Else
				bln181_8_2_2_AUTO = False
			End If
		Else
			bln181_8_2_2_AUTO = True
		End If
		'03102012
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_8_7", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_8_7_AUTO = True
			Else
				bln181_8_7_AUTO = False
			End If
		Else
			bln181_8_7_AUTO = True
		End If
		'11102012
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_8_8", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_8_8_AUTO = True
			Else
				bln181_8_8_AUTO = False
			End If
		Else
			bln181_8_8_AUTO = True
		End If
		sRet = ""
		'04102012
		On Error Resume Next
		' The 181_10_2_5 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_2_5", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_2_5_AUTO = True
			Else
				bln181_10_2_5_AUTO = False
			End If
		Else
			bln181_10_2_5_AUTO = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' This _SPR variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_10_2_5_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_2_5_SPR_AUTO = True
			Else
				bln181_10_2_5_SPR_AUTO = False
			End If
		Else
			bln181_10_2_5_SPR_AUTO = False
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' This _OPL variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_2_5_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_2_5_OPL_AUTO = True
			Else
				bln181_10_2_5_OPL_AUTO = False
			End If
		Else
			bln181_10_2_5_OPL_AUTO = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The 181_10_4 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_4", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_4_AUTO = True
			Else
				bln181_10_4_AUTO = False
			End If
		Else
			bln181_10_4_AUTO = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' Here the _SPR variant defaults to True, unlike the 181_10_2_5 group just above.
		sRet = GetPrivateIni(gAppName, "I_181_10_4_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_4_SPR_AUTO = True
			Else
				bln181_10_4_SPR_AUTO = False
			End If
		Else
			bln181_10_4_SPR_AUTO = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_10_4_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_4_OPL_AUTO = True
			Else
				bln181_10_4_OPL_AUTO = False
			End If
		Else
			bln181_10_4_OPL_AUTO = False
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The 181_10_5 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_5", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_5_AUTO = True
			Else
				bln181_10_5_AUTO = False
			End If
		Else
			bln181_10_5_AUTO = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_5_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_5_SPR_AUTO = True
			Else
				bln181_10_5_SPR_AUTO = False
			End If
		Else
			bln181_10_5_SPR_AUTO = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_10_5_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_5_OPL_AUTO = True
			Else
				bln181_10_5_OPL_AUTO = False
			End If
		Else
			bln181_10_5_OPL_AUTO = False
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The 181_10_11 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_11", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_11_AUTO = True
			Else
				bln181_10_11_AUTO = False
			End If
		Else
			bln181_10_11_AUTO = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_11_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_11_SPR_AUTO = True
			Else
				bln181_10_11_SPR_AUTO = False
			End If
		Else
			bln181_10_11_SPR_AUTO = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_10_11_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_11_OPL_AUTO = True
			Else
				bln181_10_11_OPL_AUTO = False
			End If
		Else
			bln181_10_11_OPL_AUTO = False
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The 181_10_13 automatic base key defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_13", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_13_AUTO = True
			Else
				bln181_10_13_AUTO = False
			End If
		Else
			bln181_10_13_AUTO = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_10_13_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_13_SPR_AUTO = True
			Else
				bln181_10_13_SPR_AUTO = False
			End If
		Else
			bln181_10_13_SPR_AUTO = True
		End If
		'04102012
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_10_13_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_10_13_OPL_AUTO = True
			Else
				bln181_10_13_OPL_AUTO = False
			End If
		Else
			bln181_10_13_OPL_AUTO = False
		End If
		'08102012
		sRet = ""
		On Error Resume Next
		' Base key only; it defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_12_1", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_12_1_AUTO = True
			Else
				bln181_12_1_AUTO = False
			End If
		Else
			bln181_12_1_AUTO = True
		End If
		'08102012
		sRet = ""
		On Error Resume Next
		' This is the last automatic group: base True, _SPR True and _OPL False when blank.
		sRet = GetPrivateIni(gAppName, "I_181_14_2", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_14_2_AUTO = True
			Else
				bln181_14_2_AUTO = False
			End If
		Else
			bln181_14_2_AUTO = True
		End If
		'08102012
		sRet = ""
		On Error Resume Next
		' The _SPR variant defaults to True.
		sRet = GetPrivateIni(gAppName, "I_181_14_2_SPR", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_14_2_SPR_AUTO = True
			Else
				bln181_14_2_SPR_AUTO = False
			End If
		Else
			bln181_14_2_SPR_AUTO = True
		End If
		'08102012
		sRet = ""
		On Error Resume Next
		' The _OPL variant defaults to False.
		sRet = GetPrivateIni(gAppName, "I_181_14_2_OPL", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				bln181_14_2_OPL_AUTO = True
			Else
				bln181_14_2_OPL_AUTO = False
			End If
		Else
			bln181_14_2_OPL_AUTO = False
		End If


		' Вызов закладки "Уточнения. Неполные данные)"
		'190320
		On Error GoTo ErrRead
		' ErrRead is armed again, so a read error here ends the load with code 16. The flag itself
		' uses the exact, untrimmed "1" test with a False default.
		sRet = GetPrivateIni(gAppName, "SVO_Fill_D_ACCEPT", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				gSVO_Fill_D_ACCEPT = True
			Else
				gSVO_Fill_D_ACCEPT = False
			End If
		Else
			gSVO_Fill_D_ACCEPT = False
		End If

		' Вызов закладки "Уточнения. Неполные данные)"
		'190320
		On Error GoTo ErrRead
		' Same guarded read and exact "1" test as the SVO key, with a False default.
		sRet = GetPrivateIni(gAppName, "SPD_Fill_D_ACCEPT", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				gSPD_Fill_D_ACCEPT = True
			Else
				gSPD_Fill_D_ACCEPT = False
			End If
		Else
			gSPD_Fill_D_ACCEPT = False
		End If

		sRet = ""
		On Error Resume Next
		' This key uses the numeric test, so "1" and "1.0" turn it on and "0" turns it off. A
		' blank value leaves it on.
		sRet = GetPrivateIni(gAppName, "FrmLoadTuner_chkOnlyError", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If IsNumeric(sRet.Trim) AndAlso sRet.Trim = 1 Then
				gblnOnlyErrorToProt = True
			Else
				gblnOnlyErrorToProt = False
			End If
		Else
			gblnOnlyErrorToProt = True
		End If
		' Узнаём переменную, указывающую интервал проверки наличия обновления при запуске ПК
		'08012017
		sRet = ""
		On Error Resume Next
		' The global is assigned only when the key has non-space text, and the value is kept
		' untrimmed. A blank value leaves whatever the global held before this call.
		sRet = GetPrivateIni(gAppName, "VK_INF_IntervalCheckUpdate", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			VK_INF_IntervalCheckUpdate = sRet
		End If
		' Узнаём переменную, указывающую формат файла вида CSV
		' (Windows-1251 или WINDOWS UNICODE)
		sRet = ""
		On Error Resume Next
		' The value is trimmed, and a blank value gives "Windows".
		sRet = GetPrivateIni(gAppName, "CSV_FormatFile", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			gCSVFormatFile = sRet.Trim
		Else
			gCSVFormatFile = "Windows"
		End If
		' Запускать ли проверку полей при старте программы
		sRet = ""
		On Error Resume Next
		' Exact, untrimmed "1" test; a blank value gives False.
		sRet = GetPrivateIni(gAppName, "MakeFileProtokolOnLoad", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			If sRet = "1" Then
				gMakeProtokolOnLoad = True
			Else
				gMakeProtokolOnLoad = False
			End If
		Else
			gMakeProtokolOnLoad = False
		End If

		' Определяем расширений файла 4512U
		sRet = ""
		On Error Resume Next
		' The extension is trimmed, and a blank value gives "SIG".
		sRet = GetPrivateIni(gAppName, "4512U_ExtUKEP", gBCCASSETFileName)
		On Error GoTo 0
		If sRet.Trim.Length > 0 Then
			gExpUKEP = sRet.Trim
		Else
			gExpUKEP = "SIG"
		End If

		' Раскладки колонок списков: описания колонок и пользовательские настройки из секции GRID
		MakeTSForGridFrm321P_MONITOR()
		' The layout builders run only after every setting above has been stored. A jump to
		' ErrRead skips all of them, and with the handler off an error inside any of them
		' propagates to the caller.
		MakeTSForGridFrm321P_NOTSEND()
		MakeTSForGridFrm321P_SEND()
		MakeTSForGridFrmDOGOVOR_OPLATA()
		MakeTSForGridFrm665CalcAmountPrevMonth()
		MakeTSForGridFrm664CalcAmountPrevMonth()


		' Leaving here keeps the success path out of the ErrRead block, so the result stays at its
		' default of 0.
		Exit Function
' This label is reached only from a read armed with On Error GoTo ErrRead. Settings after the
' failing key are left untouched.
ErrRead:
		Beep()
		' Chr(13) followed by Chr(10) puts the file name on its own line in the message.
		MsgBox("Ошибка чтения информации из файла " + Chr(13) + Chr(10) + gBCCASSETFileName, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Сообщение об ошибке")
		' 16 is the same failure code that ReadTunerPath passes back at the top, so callers can
		' handle both failures with a single check.
		ReadBCCASSET = 16
		Exit Function
	End Function
End Module
