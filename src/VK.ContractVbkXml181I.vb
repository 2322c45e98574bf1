' Builds one XML report file for a passport number, resident and passport id, then encodes it as
' windows-1251. When no regulation level is passed, it picks one from the creation date. It then
' deletes and reopens the target file and writes the prolog. Next it fills the section strings for
' R1 to R5 by calling a chain of reader functions, and writes THEADER and TBODY only after all of
' them have succeeded. Every record and table string carries a len="&&&" placeholder and is passed
' through InsertLenBlock_P364_PS_XML as soon as it is closed, records before the table that wraps
' them. Reader statuses are mapped to negative codes, and any failure jumps to FileCloseKill;
' after a normal close, the file's bytes are re-encoded from Encoding.Default to code page 1251.
Imports System.Text
Imports System.IO

Partial Module VK
    ''' <summary>
    ''' Returns 0 on success. It returns -10 when no regulation level can be resolved or any
    ''' exception occurs while building, -4 when the file cannot be opened, and -8 when closing or
    ''' re-encoding fails. Other failures return section codes mapped from reader statuses;
    ''' unrecognised title-reader codes are passed through unchanged. strN_PS must have at least 22
    ''' characters because the header slices it at fixed offsets. sD_CALC goes to every
    ''' period-sensitive reader and can seed the Table10 date. A positive intNPP switches the report
    ''' type and adds the InfoNum/InfoDate/InfoRes header block.
    ''' </summary>
    Public Function Make_XML_VBK_KONTRAKT_181I(ByVal strN_PS As String, ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, _
                                                ByVal sPathToFile As String, ByVal sNameFile As String, ByVal dateCreate As Date, Optional ByVal low As LowType = LowType.None, _
                                                Optional ByVal sD_CALC As String = "", Optional ByVal intNPP As Integer = 0) As Integer

        ' Result code; it stays 0 unless a failure branch sets it, and the success path sets 0
        ' again explicitly before returning.
        Dim iRes As Integer = 0

        ' A level passed by the caller wins; only LowType.None triggers a lookup from the date
        ' part of dateCreate.
        If low = LowType.None Then low = GetVKLowType(dateCreate.Date)
        ' If the date maps to no level either, the function stops before touching the file system,
        ' so any existing file at the target path is left in place; the message shows the numeric
        ' value of LowType.None.
        If low = LowType.None Then
            Make_XML_VBK_KONTRAKT_181I = -10
            BCCAS.Message.Error("Ошибка создания файла" & vbCrLf & sPathToFile & "\" & sNameFile & vbCrLf & vbCrLf & "Недопустимый нормативный акт: " & CInt(low), "")
            Exit Function
        End If

        Dim FF As Integer

        Dim sFileName As String              'внутри процедуры
        Dim iRet As Integer, i As Integer
        ' Cutoff for Table6 in yyyyMMdd form. pDate is built in the same fixed-width shape, so the
        ' plain string comparison below orders dates correctly.
        Dim strDateYanv2009 As String = "20180301"
        ' Cutoff for the 265FZ elements in Table7 and Table71; it is compared as a string against
        ' the output of FormatDateForEqual.
        Dim sDateUFTS2010_2 As String = "20200101"
        Dim sTHEADER As String, sTBODY As String

        'Разделы R1
        Dim r1 As String = "", r2 As String = "", r3 As String = "", _
            r4 As String = "", r5 As String = "", r6 As String = "", _
            r7 As String = "", r8 As String = "", r9 As String = ""
        'Разделы R2 - R5
        Dim rr6 As String = "", rr7 As String = "", rr7_71 As String = ""
        Dim rrr8 As String = "", rrr9 As String = "", rrr10 As String = ""
        'Строки записей
        Dim sSTR1 As String = "", sSTR3 As String = "", sSTR4 As String = "", _
            sSTR6 As String = "", sSTR7 As String = "", sSTR71 As String = "", _
            sSTR8 As String = "", sSTR9 As String = "", sSTR10 As String = ""
        ' Extra header text placed between RepType and Bank; it stays empty unless intNPP is
        ' positive and ReadU172_Info returns 0.
        Dim psSTR572_1 As String = ""

        'Сведения о банке и резиденте
        Dim sD_RESIDENT As String = ""                              'Resident
        Dim sD_SUBJECT As String = ""                               'Subject
        Dim sD_RAJON As String = ""                                 'Rajon
        Dim sD_CITY As String = ""                                  'Gorod
        Dim sD_NP As String = ""                                    'NPunkt
        Dim sD_FULLNAME_U_UL As String = ""                         'Ulica
        Dim sD_DOM As String = ""                                   'Dom
        Dim sD_KORP As String = ""                                  'Korpus
        Dim sD_KV As String = ""                                    'Ofis
        Dim sASVKB_REGNUM As String = ""                            'RegNum
        Dim sASVKB_DATEREG As String = ""                           'RegDate
        Dim sASVKB_INN As String = ""                               'Inn
        Dim sMsg As String = ""
        Dim sD_DATE As String = ""                                  'Date заголовка
        Dim sBank As String = ""                                    'Bank заголовка
        Dim sPasport0 As String = ""                                'Pasport0
        ' One buffer is shared by the Table6, Table7 and Table71 record lists. Each of those
        ' sections calls Clear before appending, so their loops must not be interleaved.
        Dim x6 As New System.Text.StringBuilder
        ' Every array starts with one element (upper bound 0). The loops below use UBound minus
        ' one as the last index and UBound as nRec, so a section whose array keeps this size
        ' yields zero records and nRec="0".
        Dim pfio1() As String = New String(0) {}                    'D101
        Dim pfio2() As String = New String(0) {}                    'D102
        Dim pfio3() As String = New String(0) {}                    'D103
        Dim pdate_beg As String = ""                                'D104
        Dim pR4_adr1_reg As String = ""                             'D105
        Dim pR4_adr2_reg As String = ""                             'D106
        Dim pR4_adr3_reg As String = ""                             'D107
        Dim sD_FULLNAME_R_NP As String = ""                         'D108
        Dim sD_INDEX_R As String = ""                               'D109
        Dim p_perevod_bank() As String = New String(0) {}           'D110
        Dim p_perevod_bank_YY() As String = New String(0) {}        'D111
        Dim p_pdate() As String = New String(0) {}                  'D112
        Dim p_psum() As String = New String(0) {}                   'D113
        Dim p_pvalute_sum() As String = New String(0) {}            'D114
        Dim p_pYY() As String = New String(0) {}                    'D115
        Dim p_pdate_new() As String = New String(0) {}              'D116
        Dim p_ptransfer_new() As String = New String(0) {}          'D117
        Dim p_pregn0() As String = New String(0) {}                 'D118
        Dim p_pid_check() As String = New String(0) {}              'tip

        'Сведения об изменениях
        Dim PR_D401 As String = ""                                  'Priznak_L
        Dim PR_D402 As String = ""                                  'ResidentN
        Dim PR_D403 As String = ""                                  'SubjectN
        Dim PR_D404 As String = ""                                  'RajonN
        Dim PR_D405 As String = ""                                  'GorodN
        Dim PR_D406 As String = ""                                  'NPunktN
        Dim PR_D407 As String = ""                                  'UlicaN
        Dim PR_D408 As String = ""                                  'DomN
        Dim PR_D409 As String = ""                                  'KorpusN
        Dim PR_D410 As String = ""                                  'OfisN
        Dim PR_D411 As String = ""                                  'RegNumN
        Dim PR_D412 As String = ""                                  'RegDateN
        Dim PR_D413 As String = ""                                  'InnN
        Dim PR_D414 As String = ""                                  'DocNum
        Dim PR_D415 As String = ""                                  'DocDate
        Dim PR_D416 As String = ""                                  'Prk95
        Dim PR_D417 As String = ""                                  'PeriodPl
        Dim PR_D418 As String = ""                                  'KBPr1
        Dim PR_D419 As String = ""                                  'KBDate1

        'Платежи
        Dim r6_D201() As String = New String(0) {}
        Dim r6_D202() As String = New String(0) {}
        Dim r6_D203() As String = New String(0) {}
        Dim r6_D204() As String = New String(0) {}
        Dim r6_D205() As String = New String(0) {}
        Dim r6_D206() As String = New String(0) {}
        Dim r6_D207() As String = New String(0) {}
        Dim r6_D208() As String = New String(0) {}
        Dim r6_D209_1() As String = New String(0) {}
        Dim r6_D209_2() As String = New String(0) {}
        Dim r6_D210() As String = New String(0) {}
        Dim r6_D211_1() As String = New String(0) {}
        Dim r6_D211_2() As String = New String(0) {}
        Dim r6_D212() As String = New String(0) {}
        Dim r6_D213() As String = New String(0) {}
        Dim r6_D214() As String = New String(0) {}
        Dim r6_D298() As String = New String(0) {}
        Dim r6_regn0() As String = New String(0) {}
        Dim r6_date() As String = New String(0) {}
        Dim r6_fixpl() As String = New String(0) {}

        'Подтверждающие документы
        Dim r7_D_1() As String = New String(0) {}                   'D301
        Dim r7_D_2() As String = New String(0) {}                   'D302
        Dim r7_D_3() As String = New String(0) {}                   'D303
        Dim r7_D_4() As String = New String(0) {}                   'D304
        Dim r7_D_5() As String = New String(0) {}                   'D305
        Dim r7_D_6() As String = New String(0) {}                   'D306
        Dim r7_D_7() As String = New String(0) {}                   'D307
        Dim r7_D_8() As String = New String(0) {}                   'D308
        Dim r7_D_9() As String = New String(0) {}                   'D309
        Dim r7_D_10() As String = New String(0) {}                  'D310
        Dim r7_D_11() As String = New String(0) {}                  'D311
        Dim r7_D_12() As String = New String(0) {}                  'D312
        Dim r7_D_97() As String = New String(0) {}                  'D398
        Dim pd_extra1() As String = New String(0) {}
        Dim pd_extra2() As String = New String(0) {}
        Dim pd_regn0() As String = New String(0) {}
        Dim pd_date() As String = New String(0) {}
        Dim pd_extra3() As String = New String(0) {}
        Dim rr8_D_1() As String = New String(0) {}                  'D341
        Dim rr8_D_2() As String = New String(0) {}                  'D342
        Dim rr8_D_3() As String = New String(0) {}                  'D343
        Dim rr8_D_4() As String = New String(0) {}                  'D344
        Dim rr8_D_5() As String = New String(0) {}                  'D345
        Dim rr8_D_6() As String = New String(0) {}                  'D346
        Dim rr8_D_7() As String = New String(0) {}                  'D347
        Dim rr8_D_8() As String = New String(0) {}                  'D348
        Dim rr8_D_9() As String = New String(0) {}                  'D349
        Dim rr8_D_10() As String = New String(0) {}                 'D350
        Dim rr8_D_11() As String = New String(0) {}                 'D351
        Dim rr8_D_12() As String = New String(0) {}                 'D352
        Dim rr8_D_97() As String = New String(0) {}                 'D397
        Dim r7_D_265FZ_PR() As String = New String(0) {}            'PR_265FZ
        Dim r7_D_265FZ_SUM1() As String = New String(0) {}          'SUM1_265FZ
        Dim r7_D_265FZ_SUM1_N() As String = New String(0) {}        'SUM1_N_265FZ
        Dim r7_D_265FZ_SUM2() As String = New String(0) {}          'SUM2_265FZ
        Dim r7_D_265FZ_SUM2_N() As String = New String(0) {}        'SUM2_N_265FZ

        Dim rrr8_D_1() As String = New String(0) {}                 'D401
        Dim rrr8_D_2() As String = New String(0) {}                 'D402
        Dim rrr8_D_3() As String = New String(0) {}                 'D403
        Dim rrr8_D_4() As String = New String(0) {}                 'D404
        Dim rrr8_D_5() As String = New String(0) {}                 'D405
        Dim rrr8_D_6() As String = New String(0) {}                 'D406
        Dim rrr8_D_7() As String = New String(0) {}                 'D407
        Dim rrr8_D_8() As String = New String(0) {}                 'D408
        Dim rrr8_D_99() As String = New String(0) {}                'D499
        Dim rrr9_D_1() As String = New String(0) {}                 'D421
        Dim rrr9_D_2() As String = New String(0) {}                 'D422
        Dim rrr9_D_3() As String = New String(0) {}                 'D423
        Dim rrr9_D_4() As String = New String(0) {}                 'D424
        Dim rrr9_D_5() As String = New String(0) {}                 'D425
        Dim rrr9_D_6() As String = New String(0) {}                 'D426
        Dim rrr9_D_7() As String = New String(0) {}                 'D427
        Dim rrr9_D_8() As String = New String(0) {}                 'D428
        Dim rrr9_D_9() As String = New String(0) {}                 'D429
        ' Single value used for D501 and for the date attribute of every Table10 record. It is
        ' taken from the last Table3 sum when Table3 is built; otherwise the Table10 block fills
        ' it.
        Dim r10_D_1 As String = ""                                  'D501
        Dim rr10_D_2() As String = New String(0) {}                 'D502
        Dim rr10_D_3() As String = New String(0) {}                 'D503
        Dim rr10_D_4() As String = New String(0) {}                 'D504
        Dim rr10_D_5() As String = New String(0) {}                 'D505
        Dim rr10_D_6() As String = New String(0) {}                 'D506
        Dim rr10_D_7() As String = New String(0) {}                 'D507
        Dim rr10_D_8() As String = New String(0) {}                 'D508
        Dim rr10_D_9() As String = New String(0) {}                 'D509

        Dim sTabl6_Name As String = ""

        ' The chosen name serves both as the stylesheet file name (name plus .xsl) and as RepType
        ' in the header. The >= tests rely on LowType members being ordered by level, so the
        ' highest level is tested first.
        If low >= LowType.DateLow_V11 Then
            sTabl6_Name = "vbk_ei6"
        ElseIf low >= LowType.DateLow_V10 Then
            sTabl6_Name = "vbk_ei5"
        Else
            sTabl6_Name = "vbk_ei4"
        End If
        ' A positive intNPP overrides the choice above with the ufts variants, split only on
        ' whether the level reaches DateLow_V11.
        If intNPP > 0 Then
            If low >= LowType.DateLow_V11 Then
                sTabl6_Name = "ufts_vbk2"
            Else
                sTabl6_Name = "ufts_vbk"
            End If
        End If
        ' The directory and file name are joined with a single backslash added here.
        sFileName = sPathToFile & "\" & sNameFile

        ' Removes any previous file. Every exception is swallowed, including the one for a file
        ' that does not exist; a real obstacle then shows up at FileOpen as -4.
        Try
            Kill(sFileName)
        Catch ex As Exception
        End Try

        ' FreeFile returns an unused file number; FF is the handle that every Print below and the
        ' cleanup at FileCloseKill use.
        FF = FreeFile()
        Try
            FileOpen(FF, sFileName, OpenMode.Output)
        Catch ex As Exception
            iRes = -4
            MsgBox("Ошибка создания и открытия файла" & vbNewLine & sFileName & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return iRes
        End Try

        Try
            '--------------Формирование файла------------------

            Print(FF, "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbNewLine)
            ' The stylesheet reference uses the same name that is written later as RepType, so
            ' both follow the level and intNPP choice.
            Print(FF, "<?xml-stylesheet type=""text/xsl"" href=""" & sTabl6_Name & ".xsl""?>" & vbNewLine)          'RepType
            ' Opens the root element, which is closed only at the end of the Try. On any reader
            ' failure, the file holds just these opening lines when cleanup runs.
            Print(FF, "<TRANSPORT verspo=""" & gASVKB_FullName & """>" & vbNewLine)

            'Титульный лист
            iRet = ReadInfoFromUK(intRESIDENT_ID, intPS_ID, _
                                  sMsg, sD_DATE, _
                                  sD_RESIDENT, sD_SUBJECT, sD_RAJON, sD_CITY, sD_NP, sD_FULLNAME_U_UL, _
                                  sD_DOM, sD_KORP, sD_KV, sASVKB_REGNUM, sASVKB_DATEREG, sASVKB_INN, _
                                  PR_D402, PR_D403, PR_D404, PR_D405, PR_D406, PR_D407, PR_D408, _
                                  PR_D409, PR_D410, PR_D411, PR_D412, PR_D413, PR_D414, PR_D415, _
                                  sPasport0, sBank, _
                                  pdate_beg, pR4_adr1_reg, pR4_adr2_reg, pR4_adr3_reg, sD_FULLNAME_R_NP, sD_INDEX_R, _
                                  "", "", "", "", "", "", "", "", "", "", "", "", "", "", _
                                  PR_D416, PR_D417, PR_D418, PR_D419, _
                                  PR_D401, _
                                  "", "", "", "")

            ' 0 continues. Four known codes get this function's own numbers: -4 becomes -100, -8
            ' becomes -310, -16 becomes -110 and -32 becomes -330. Any other nonzero status,
            ' positive ones included, is returned as is.
            Select Case iRet
                Case 0
                Case -4
                    iRes = -100
                    GoTo FileCloseKill
                Case -8
                    iRes = -310
                    GoTo FileCloseKill
                Case -16
                    iRes = -110
                    GoTo FileCloseKill
                Case -32
                    iRes = -330
                    GoTo FileCloseKill
                Case Else
                    iRes = iRet
                    GoTo FileCloseKill
            End Select

            '------------------Заполнение р1--------------------------------
            r1 = ""
            ' R1 opens with the resident's address and registration fields, concatenated exactly
            ' as ReadInfoFromUK returned them, with no conversion here.
            r1 = "<Resident>" & sD_RESIDENT & "</Resident>" & vbNewLine _
                & "<Subject>" & sD_SUBJECT & "</Subject>" & vbNewLine _
                & "<Rajon>" & sD_RAJON & "</Rajon>" & vbNewLine _
                & "<Gorod>" & sD_CITY & "</Gorod>" & vbNewLine _
                & "<NPunkt>" & sD_NP & "</NPunkt>" & vbNewLine _
                & "<Ulica>" & sD_FULLNAME_U_UL & "</Ulica>" & vbNewLine _
                & "<Dom>" & sD_DOM & "</Dom>" & vbNewLine _
                & "<Korpus>" & sD_KORP & "</Korpus>" & vbNewLine _
                & "<Ofis>" & sD_KV & "</Ofis>" & vbNewLine _
                & "<RegNum>" & sASVKB_REGNUM & "</RegNum>" & vbNewLine _
                & "<RegDate>" & sASVKB_DATEREG & "</RegDate>" & vbNewLine _
                & "<Inn>" & sASVKB_INN & "</Inn>"

            sSTR1 = "" : r2 = ""

            '------------------Заполнение р2 (партнеры)------------------
            iRet = ReadPartnerInfo_138I_XML(intRESIDENT_ID, intPS_ID, _
                                            pfio1, pfio2, pfio3, _
                                            sMsg, Nothing, Nothing)

            Select Case iRet
                Case 0
                    ' The bound comes from pfio1 alone while pfio2 and pfio3 are read at the same
                    ' index, so each needs at least as many elements. Indices 0 through UBound-1
                    ' are used, leaving the last slot unwritten: an upper bound of 3 gives RecID 1
                    ' to 3 from indices 0 to 2.
                    For i = 0 To UBound(pfio1) - 1
                        sSTR1 = ""
                        sSTR1 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"">" & vbNewLine _
                        & "<D101>" & pfio1(i) & "</D101>" & vbNewLine _
                        & "<D102>" & pfio2(i) & "</D102>" & vbNewLine _
                        & "<D103>" & pfio3(i) & "</D103>" & vbNewLine _
                        & "</Rec>"
                        ' Each record passes through InsertLenBlock_P364_PS_XML on its own before
                        ' being appended, so the table wrapper later receives records that are
                        ' already processed.
                        sSTR1 = InsertLenBlock_P364_PS_XML(sSTR1) & vbNewLine   'Каждая строка отчета
                        r2 = r2 & sSTR1
                    Next i

                    ' nRec is UBound, which equals the number of records the loop emitted, for
                    ' example "3" for an upper bound of 3.
                    r2 = "<Table1 len=""&&&"" nRec=""" & (UBound(pfio1)).ToString & """>" & vbNewLine _
                            & r2 & "</Table1>"
                    r2 = InsertLenBlock_P364_PS_XML(r2)
                ' Unlike most later sections, -4 from the partner reader is fatal here. Any status
                ' other than 0, -4 or -16 matches no Case and leaves r2 empty, so TBODY then has a
                ' blank line where Table1 would be.
                Case -4
                    iRes = -200
                    GoTo FileCloseKill
                Case -16
                    iRes = -210
                    GoTo FileCloseKill
            End Select
            '------------------Заполнение р2 окончено------------------


            '------------------Заполнение р3 начало------------------
            r3 = ""
            ' Table2 has exactly one record, built from the registration date and address strings
            ' returned by ReadInfoFromUK rather than from a separate reader.
            r3 = "<Rec RecID=""1"" len=""&&&"">" & vbNewLine _
                & "<D104>" & pdate_beg & "</D104>" & vbNewLine _
                & "<D105>" & pR4_adr1_reg & "</D105>" & vbNewLine _
                & "<D106>" & pR4_adr2_reg & "</D106>" & vbNewLine _
                & "<D107>" & pR4_adr3_reg & "</D107>" & vbNewLine _
                & "<D108>" & sD_FULLNAME_R_NP & "</D108>" & vbNewLine _
                & "<D109>" & sD_INDEX_R & "</D109>" & vbNewLine _
                & "</Rec>"
            ' The record is processed first, then wrapped, and then the wrapper is processed: the
            ' same two-level order used for every table.
            r3 = InsertLenBlock_P364_PS_XML(r3) & vbNewLine
            r3 = "<Table2 len=""&&&"" nRec=""1"">" & vbNewLine _
                & r3 _
                & "</Table2>"
            r3 = InsertLenBlock_P364_PS_XML(r3)
            '------------------Заполнение р3 окончено------------------


            '------------------Заполнение р4 начало------------------
            sSTR3 = "" : r4 = ""
            ' sD_CALC is forwarded unchanged to this reader and to each later period-sensitive
            ' one.
            iRet = ReadPS_PerevodInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, _
                                               p_perevod_bank, p_perevod_bank_YY, p_pdate, _
                                               p_psum, p_pvalute_sum, sMsg)

            Select Case iRet
                Case 0
                    ' The loop bound comes from p_perevod_bank, while the other four arrays are
                    ' indexed with the same i and must be at least as long.
                    For i = 0 To UBound(p_perevod_bank) - 1
                        sSTR3 = ""
                        sSTR3 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"">" & vbNewLine _
                        & "<D110>" & p_perevod_bank(i) & "</D110>" & vbNewLine _
                        & "<D111>" & p_perevod_bank_YY(i) & "</D111>" & vbNewLine _
                        & "<D112>" & p_pdate(i) & "</D112>" & vbNewLine _
                        & "<D113>" & p_psum(i) & "</D113>" & vbNewLine _
                        & "<D114>" & p_pvalute_sum(i) & "</D114>" & vbNewLine _
                        & "</Rec>"
                        sSTR3 = InsertLenBlock_P364_PS_XML(sSTR3) & vbNewLine
                        r4 = r4 & sSTR3
                    Next i

                    r4 = "<Table3 len=""&&&"" nRec=""" & (UBound(p_perevod_bank)).ToString & """>" & vbNewLine _
                        & r4 _
                        & "</Table3>"
                    r4 = InsertLenBlock_P364_PS_XML(r4)

                    ' Keeps the D113 sum at index UBound-1, the last record emitted into Table3,
                    ' for reuse in Table10; for an upper bound of 3 that is p_psum(2).
                    r10_D_1 = p_psum(UBound(p_psum) - 1)
                ' -4 is fatal for Table3 as well. Other unmatched codes leave r4 empty and r10_D_1
                ' unset, which makes the Table10 block fall back to sD_CALC or dateCreate.
                Case -4
                    iRes = -400
                    GoTo FileCloseKill
                Case -16
                    iRes = -410
                    GoTo FileCloseKill
            End Select

            '------------------Заполнение р5 начало------------------
            sSTR4 = "" : r5 = ""
            iRet = ReadPS_ModInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, _
                                           p_pYY, p_pdate_new, p_ptransfer_new, _
                                           p_pregn0, p_pid_check, sMsg)

            Select Case iRet
                Case 0
                    For i = 0 To UBound(p_pYY) - 1
                        Dim sProp_TIP As String = ""
                        ' The tip attribute is added only from DateLow_V04 on and only for rows
                        ' whose D116 date is on or after 01.10.2013. Both sides go through
                        ' FormatDateForEqual, so the comparison is made on its output. VB's And
                        ' evaluates both operands, so FormatDateForEqual runs for every row even
                        ' below DateLow_V04.
                        If low >= LowType.DateLow_V04 And FormatDateForEqual(p_pdate_new(i)) >= FormatDateForEqual("01.10.2013") Then
                            sProp_TIP = String.Format(" tip=""{0}""", p_pid_check(i))
                        End If
                        sSTR4 = ""
                        ' sProp_TIP is either empty or begins with a space, so the opening tag
                        ' either ends right after len or continues with tip.
                        sSTR4 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&""" & sProp_TIP & ">" & vbNewLine _
                        & "<D115>" & p_pYY(i) & "</D115>" & vbNewLine _
                        & "<D116>" & p_pdate_new(i) & "</D116>" & vbNewLine _
                        & "<D117>" & p_ptransfer_new(i) & "</D117>" & vbNewLine _
                        & "<D118>" & p_pregn0(i) & "</D118>" & vbNewLine _
                        & "</Rec>"
                        sSTR4 = InsertLenBlock_P364_PS_XML(sSTR4) & vbNewLine
                        r5 = r5 & sSTR4
                    Next i

                    r5 = "<Table4 len=""&&&"" nRec=""" & (UBound(p_pYY)).ToString & """>" & vbNewLine _
                            & r5 _
                            & "</Table4>"
                    r5 = InsertLenBlock_P364_PS_XML(r5)
                Case -4
                    ' For Table4, a -4 status is not fatal: an empty table with nRec="0" is
                    ' emitted instead, as Table6, Table7, Table71, Table8 and Table9 also do.
                    r5 = "<Table4 len=""&&&"" nRec=""0"">" & vbNewLine & "</Table4>"
                    r5 = InsertLenBlock_P364_PS_XML(r5)
                Case -16
                    iRes = -500
                    GoTo FileCloseKill
            End Select

            '------------------Заполнение р6 начало------------------
            r6 = ""
            ' The rest of R1 is Pasport0, Razdel8, the Prk95/PeriodPl pair and the KBPr1/KBDate1
            ' pair, all taken from the title reader.
            r6 = "<Pasport0>" & sPasport0 & "</Pasport0>"

            '------------------Заполнение р7 (Razdel8) начало------------------
            r7 = ""
            ' Razdel8 gets a record only when at least one of PR_D401 to PR_D415 is non-blank
            ' after trimming. When all are blank, an empty Razdel8 is written without any len
            ' placeholder.
            If PR_D401.Trim.Length = 0 And PR_D402.Trim.Length = 0 And PR_D403.Trim.Length = 0 And _
                PR_D404.Trim.Length = 0 And PR_D405.Trim.Length = 0 And PR_D406.Trim.Length = 0 And _
                PR_D407.Trim.Length = 0 And PR_D408.Trim.Length = 0 And PR_D409.Trim.Length = 0 And _
                PR_D410.Trim.Length = 0 And PR_D411.Trim.Length = 0 And PR_D412.Trim.Length = 0 And _
                PR_D413.Trim.Length = 0 And PR_D414.Trim.Length = 0 And PR_D415.Trim.Length = 0 Then
                r7 = "<Razdel8>" & vbNewLine & _
                     "</Razdel8>"
            Else
                ' The two layouts differ only in Priznak_L, which exists from DateLow_V11 on; the
                ' other fourteen elements and their order are identical.
                If low >= LowType.DateLow_V11 Then
                    r7 = "<Rec len=""&&&"">" & vbNewLine _
                            & "<Priznak_L>" & PR_D401 & "</Priznak_L>" & vbNewLine _
                            & "<ResidentN>" & PR_D402 & "</ResidentN>" & vbNewLine _
                            & "<SubjectN>" & PR_D403 & "</SubjectN>" & vbNewLine _
                            & "<RajonN>" & PR_D404 & "</RajonN>" & vbNewLine _
                            & "<GorodN>" & PR_D405 & "</GorodN>" & vbNewLine _
                            & "<NPunktN>" & PR_D406 & "</NPunktN>" & vbNewLine _
                            & "<UlicaN>" & PR_D407 & "</UlicaN>" & vbNewLine _
                            & "<DomN>" & PR_D408 & "</DomN>" & vbNewLine _
                            & "<KorpusN>" & PR_D409 & "</KorpusN>" & vbNewLine _
                            & "<OfisN>" & PR_D410 & "</OfisN>" & vbNewLine _
                            & "<RegNumN>" & PR_D411 & "</RegNumN>" & vbNewLine _
                            & "<RegDateN>" & PR_D412 & "</RegDateN>" & vbNewLine _
                            & "<InnN>" & PR_D413 & "</InnN>" & vbNewLine _
                            & "<DocNum>" & PR_D414 & "</DocNum>" & vbNewLine _
                            & "<DocDate>" & PR_D415 & "</DocDate>" & vbNewLine _
                            & "</Rec>"
                Else
                    r7 = "<Rec len=""&&&"">" & vbNewLine _
                            & "<ResidentN>" & PR_D402 & "</ResidentN>" & vbNewLine _
                            & "<SubjectN>" & PR_D403 & "</SubjectN>" & vbNewLine _
                            & "<RajonN>" & PR_D404 & "</RajonN>" & vbNewLine _
                            & "<GorodN>" & PR_D405 & "</GorodN>" & vbNewLine _
                            & "<NPunktN>" & PR_D406 & "</NPunktN>" & vbNewLine _
                            & "<UlicaN>" & PR_D407 & "</UlicaN>" & vbNewLine _
                            & "<DomN>" & PR_D408 & "</DomN>" & vbNewLine _
                            & "<KorpusN>" & PR_D409 & "</KorpusN>" & vbNewLine _
                            & "<OfisN>" & PR_D410 & "</OfisN>" & vbNewLine _
                            & "<RegNumN>" & PR_D411 & "</RegNumN>" & vbNewLine _
                            & "<RegDateN>" & PR_D412 & "</RegDateN>" & vbNewLine _
                            & "<InnN>" & PR_D413 & "</InnN>" & vbNewLine _
                            & "<DocNum>" & PR_D414 & "</DocNum>" & vbNewLine _
                            & "<DocDate>" & PR_D415 & "</DocDate>" & vbNewLine _
                            & "</Rec>"
                End If
                ' Only the inner Rec goes through InsertLenBlock_P364_PS_XML; the Razdel8 wrapper
                ' itself carries no len attribute.
                r7 = InsertLenBlock_P364_PS_XML(r7) & vbNewLine
                r7 = "<Razdel8>" & vbNewLine & _
                     r7 & _
                     "</Razdel8>"
            End If

            '------------------Заполнение р8 и р9------------------
            r8 = "<Prk95>" & PR_D416 & "</Prk95>" & vbNewLine & _
                 "<PeriodPl>" & PR_D417 & "</PeriodPl>"
            ' PR_D416 (Prk95) also steers Table6: when it is non-blank, each payment record gets a
            ' fixpl attribute.
            r9 = "<KBPr1>" & PR_D418 & "</KBPr1>" & vbNewLine & _
                 "<KBDate1>" & PR_D419 & "</KBDate1>"

            '------------------Раздел R2: платежи (Table6)------------------
            sSTR6 = "" : rr6 = ""
            ' Payments for Table6. D209, D211 and D214 are not written raw; each is derived per
            ' row below from paired or compared columns.
            iRet = ReadOplataInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, _
                                           r6_D201, r6_D202, r6_D203, r6_D204, r6_D205, _
                                           r6_D206, r6_D207, r6_D208, r6_D209_1, r6_D209_2, _
                                           r6_D210, r6_D211_1, r6_D211_2, r6_D212, _
                                           r6_D298, r6_regn0, r6_date, r6_fixpl, _
                                           sMsg, r6_D213, r6_D214)

            Dim pDate As String
            Select Case iRet
                Case 0
                    x6.Clear()
                    ' The bound comes from r6_D201 alone; every other payment array is indexed
                    ' with the same i, so each needs at least as many elements.
                    For i = 0 To UBound(r6_D201) - 1
                        ' D202 is expected as dd.MM.yyyy with at least 10 characters and is
                        ' rearranged to yyyyMMdd. For example, 15.03.2018 becomes 20180315, which
                        ' compares as on or after the cutoff 20180301. A shorter value throws and
                        ' ends in the Catch with -10.
                        pDate = r6_D202(i).Substring(6, 4) & r6_D202(i).Substring(3, 2) & r6_D202(i).Substring(0, 2)
                        Dim sProp_R_N As String = ""
                        If PR_D416.Trim.Length > 0 Then
                            sProp_R_N = " fixpl=""" & r6_fixpl(i).Trim & """"
                        End If
                        Dim psSTR6_6 As String = ""
                        ' From the cutoff on, D209 takes the first non-empty of D209_1 and D209_2.
                        ' Before the cutoff, a present D209_1 is joined to D209_2 with a
                        ' semicolon, so A with an empty D209_2 gives "A;"; otherwise D209_2 alone
                        ' is used. Both empty gives an empty element.
                        If r6_D209_1(i) <> "" Or r6_D209_2(i) <> "" Then
                            If pDate >= strDateYanv2009 Then
                                If r6_D209_1(i) <> "" Then
                                    psSTR6_6 = r6_D209_1(i)
                                ElseIf r6_D209_2(i) <> "" Then
                                    psSTR6_6 = r6_D209_2(i)
                                End If
                            Else
                                If r6_D209_1(i) <> "" Then
                                    psSTR6_6 = r6_D209_1(i) & ";" & r6_D209_2(i)
                                ElseIf r6_D209_2(i) <> "" Then
                                    psSTR6_6 = r6_D209_2(i)
                                End If
                            End If
                        End If
                        Dim sSTR6_9 As String = ""
                        ' D211 is filled only when D211_1 is present. From the cutoff on it takes
                        ' D211_2 alone, even if that is empty. Before the cutoff, X and Y give
                        ' "X(Y)", and X alone when D211_2 is empty.
                        If r6_D211_1(i) <> "" Then
                            If pDate >= strDateYanv2009 Then
                                sSTR6_9 = r6_D211_2(i)
                            Else
                                If r6_D211_2(i) <> "" Then
                                    sSTR6_9 = r6_D211_1(i) & "(" & r6_D211_2(i) & ")"
                                Else
                                    sSTR6_9 = r6_D211_1(i)
                                End If
                            End If
                        End If
                        Dim sSTR6_11 As String = ""
                        ' D214 is written only when it is non-empty and differs from the same
                        ' row's D205; an equal value becomes an empty element.
                        If r6_D214(i) <> "" Then
                            If r6_D214(i) <> r6_D205(i) Then
                                sSTR6_11 = r6_D214(i)
                            Else : sSTR6_11 = ""
                            End If
                        End If
                        sSTR6 = ""
                        ' The attributes come from the reader's per-row date and regn0 plus the
                        ' optional fixpl. The fifteen data elements follow in fixed order: D201 to
                        ' D214, then D298.
                        sSTR6 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" & r6_date(i) & """ regn0=""" & r6_regn0(i) & """" & sProp_R_N & ">" & vbNewLine _
                        & "<D201>" & r6_D201(i) & "</D201>" & vbNewLine _
                        & "<D202>" & r6_D202(i) & "</D202>" & vbNewLine _
                        & "<D203>" & r6_D203(i) & "</D203>" & vbNewLine _
                        & "<D204>" & r6_D204(i) & "</D204>" & vbNewLine _
                        & "<D205>" & r6_D205(i) & "</D205>" & vbNewLine _
                        & "<D206>" & r6_D206(i) & "</D206>" & vbNewLine _
                        & "<D207>" & r6_D207(i) & "</D207>" & vbNewLine _
                        & "<D208>" & r6_D208(i) & "</D208>" & vbNewLine _
                        & "<D209>" & psSTR6_6 & "</D209>" & vbNewLine _
                        & "<D210>" & r6_D210(i) & "</D210>" & vbNewLine _
                        & "<D211>" & sSTR6_9 & "</D211>" & vbNewLine _
                        & "<D212>" & r6_D212(i) & "</D212>" & vbNewLine _
                        & "<D213>" & r6_D213(i) & "</D213>" & vbNewLine _
                        & "<D214>" & sSTR6_11 & "</D214>" & vbNewLine _
                        & "<D298>" & r6_D298(i) & "</D298>" & vbNewLine _
                        & "</Rec>"
                        sSTR6 = InsertLenBlock_P364_PS_XML(sSTR6) & vbNewLine
                        x6.Append(sSTR6)
                    Next i

                    ' x6 holds only the Table6 records at this point, because Clear ran before the
                    ' loop.
                    rr6 = "<Table6 len=""&&&"" nRec=""" & (UBound(r6_D201)).ToString & """>" & vbNewLine _
                            & x6.ToString & "</Table6>"
                    rr6 = InsertLenBlock_P364_PS_XML(rr6)
                Case -4
                    rr6 = "<Table6 len=""&&&"" nRec=""0"">" & vbNewLine & "</Table6>"
                    rr6 = InsertLenBlock_P364_PS_XML(rr6)
                Case -16
                    iRes = -600
                    GoTo FileCloseKill
            End Select

            '------------------Раздел R3: подтверждающие документы (Table7)------------------
            sSTR7 = "" : rr7 = ""
            ' The literal '1', quotes included, is passed here; the second call below passes '2'
            ' and feeds Table71. Both calls receive the same pd_extra, pd_regn0, pd_date and 265FZ
            ' arrays, so this table's loop must finish before the next call reuses them.
            iRet = ReadPDInfo_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, "'1'", sD_CALC, _
                                        r7_D_1, r7_D_2, r7_D_3, r7_D_4, r7_D_5, r7_D_6, _
                                        r7_D_7, r7_D_8, r7_D_9, r7_D_10, r7_D_11, r7_D_12, _
                                        r7_D_97, _
                                        pd_extra1, pd_extra2, pd_regn0, pd_date, pd_extra3, _
                                        sMsg, _
                                        r7_D_265FZ_PR, r7_D_265FZ_SUM1, r7_D_265FZ_SUM1_N, r7_D_265FZ_SUM2, _
                                        r7_D_265FZ_SUM2_N, _
                                        Nothing)

            Select Case iRet
                Case 0
                    x6.Clear()
                    For i = 0 To UBound(r7_D_1) - 1
                        sSTR7 = ""
                        sSTR7 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" & pd_date(i) & """ regn0=""" & pd_regn0(i) & """>" & vbNewLine _
                        & "<D301>" & r7_D_1(i) & "</D301>" & vbNewLine _
                        & "<D302>" & r7_D_2(i) & "</D302>" & vbNewLine _
                        & "<D303>" & r7_D_3(i) & "</D303>" & vbNewLine _
                        & "<D304>" & r7_D_4(i) & "</D304>" & vbNewLine _
                        & "<D305>" & r7_D_5(i) & "</D305>" & vbNewLine _
                        & "<D306>" & r7_D_6(i) & "</D306>" & vbNewLine _
                        & "<D307>" & r7_D_7(i) & "</D307>" & vbNewLine _
                        & "<D308>" & r7_D_8(i) & "</D308>" & vbNewLine _
                        & "<D309>" & r7_D_9(i) & "</D309>" & vbNewLine _
                        & "<D310>" & r7_D_10(i) & "</D310>" & vbNewLine _
                        & "<D311>" & r7_D_11(i) & "</D311>" & vbNewLine _
                        & "<D312>" & r7_D_12(i) & "</D312>" & vbNewLine _
                        & "<D398>" & r7_D_97(i) & "</D398>" & vbNewLine
                        ' From DateLow_V10 on, every record gets the five 265FZ elements. They
                        ' carry values only when D304 is 01_3, FormatDateForEqual(D303) is on or
                        ' after 20200101 as a string, and D307 is 643; otherwise they are empty.
                        ' Below DateLow_V10 they are omitted entirely.
                        If low >= LowType.DateLow_V10 Then
                            If r7_D_4(i) = "01_3" And FormatDateForEqual(r7_D_3(i)) >= sDateUFTS2010_2 And r7_D_7(i) = "643" Then
                                sSTR7 = sSTR7 & _
                                "<PR_265FZ>" & r7_D_265FZ_PR(i) & "</PR_265FZ>" & vbNewLine _
                                & "<SUM1_265FZ>" & r7_D_265FZ_SUM1(i) & "</SUM1_265FZ>" & vbNewLine _
                                & "<SUM1_N_265FZ>" & r7_D_265FZ_SUM1_N(i) & "</SUM1_N_265FZ>" & vbNewLine _
                                & "<SUM2_265FZ>" & r7_D_265FZ_SUM2(i) & "</SUM2_265FZ>" & vbNewLine _
                                & "<SUM2_N_265FZ>" & r7_D_265FZ_SUM2_N(i) & "</SUM2_N_265FZ>" & vbNewLine
                            Else
                                'ПУСТЫЕ ЗНАЧЕНИЯ
                                sSTR7 = sSTR7 & _
                                "<PR_265FZ></PR_265FZ>" & vbNewLine _
                                & "<SUM1_265FZ></SUM1_265FZ>" & vbNewLine _
                                & "<SUM1_N_265FZ></SUM1_N_265FZ>" & vbNewLine _
                                & "<SUM2_265FZ></SUM2_265FZ>" & vbNewLine _
                                & "<SUM2_N_265FZ></SUM2_N_265FZ>" & vbNewLine
                            End If
                        End If
                        ' The closing tag is appended separately so that the optional 265FZ block
                        ' sits between D398 and it.
                        sSTR7 = sSTR7 & "</Rec>"
                        sSTR7 = InsertLenBlock_P364_PS_XML(sSTR7) & vbNewLine
                        x6.Append(sSTR7)
                    Next i

                    rr7 = "<Table7 len=""&&&"" nRec=""" & (UBound(r7_D_1)).ToString & """>" & vbNewLine _
                            & x6.ToString & "</Table7>"
                    rr7 = InsertLenBlock_P364_PS_XML(rr7)
                Case -4
                    rr7 = "<Table7 len=""&&&"" nRec=""0"">" & vbNewLine & "</Table7>"
                    rr7 = InsertLenBlock_P364_PS_XML(rr7)
                Case -16
                    iRes = -700
                    GoTo FileCloseKill
            End Select

            '------------------Раздел R3: подтверждающие документы (Table71)------------------
            sSTR71 = "" : rr7_71 = ""
            ' The same reader is called again with '2'. Its results fill the rr8 arrays and are
            ' handed the pd_regn0, pd_date and 265FZ arrays that Table7 has already consumed.
            iRet = ReadPDInfo_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, "'2'", sD_CALC, _
                                        rr8_D_1, rr8_D_2, rr8_D_3, rr8_D_4, rr8_D_5, rr8_D_6, _
                                        rr8_D_7, rr8_D_8, rr8_D_9, rr8_D_10, rr8_D_11, rr8_D_12, _
                                        rr8_D_97, _
                                        pd_extra1, pd_extra2, pd_regn0, pd_date, pd_extra3, _
                                        sMsg, _
                                        r7_D_265FZ_PR, r7_D_265FZ_SUM1, r7_D_265FZ_SUM1_N, r7_D_265FZ_SUM2, _
                                        r7_D_265FZ_SUM2_N, _
                                        Nothing)

            Select Case iRet
                Case 0
                    x6.Clear()
                    For i = 0 To UBound(rr8_D_1) - 1
                        sSTR71 = ""
                        sSTR71 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" & pd_date(i) & """ regn0=""" & pd_regn0(i) & """>" & vbNewLine _
                        & "<D341>" & rr8_D_1(i) & "</D341>" & vbNewLine _
                        & "<D342>" & rr8_D_2(i) & "</D342>" & vbNewLine _
                        & "<D343>" & rr8_D_3(i) & "</D343>" & vbNewLine _
                        & "<D344>" & rr8_D_4(i) & "</D344>" & vbNewLine _
                        & "<D345>" & rr8_D_5(i) & "</D345>" & vbNewLine _
                        & "<D346>" & rr8_D_6(i) & "</D346>" & vbNewLine _
                        & "<D347>" & rr8_D_7(i) & "</D347>" & vbNewLine _
                        & "<D348>" & rr8_D_8(i) & "</D348>" & vbNewLine _
                        & "<D349>" & rr8_D_9(i) & "</D349>" & vbNewLine _
                        & "<D350>" & rr8_D_10(i) & "</D350>" & vbNewLine _
                        & "<D351>" & rr8_D_11(i) & "</D351>" & vbNewLine _
                        & "<D352>" & rr8_D_12(i) & "</D352>" & vbNewLine _
                        & "<D397>" & rr8_D_97(i) & "</D397>" & vbNewLine
                        ' Same 265FZ rule as Table7, tested on D344, D343 and D347 and filled from
                        ' the 265FZ arrays handed to this second call.
                        If low >= LowType.DateLow_V10 Then
                            If rr8_D_4(i) = "01_3" And FormatDateForEqual(rr8_D_3(i)) >= sDateUFTS2010_2 And rr8_D_7(i) = "643" Then
                                sSTR71 = sSTR71 & _
                                "<PR_265FZ>" & r7_D_265FZ_PR(i) & "</PR_265FZ>" & vbNewLine _
                                & "<SUM1_265FZ>" & r7_D_265FZ_SUM1(i) & "</SUM1_265FZ>" & vbNewLine _
                                & "<SUM1_N_265FZ>" & r7_D_265FZ_SUM1_N(i) & "</SUM1_N_265FZ>" & vbNewLine _
                                & "<SUM2_265FZ>" & r7_D_265FZ_SUM2(i) & "</SUM2_265FZ>" & vbNewLine _
                                & "<SUM2_N_265FZ>" & r7_D_265FZ_SUM2_N(i) & "</SUM2_N_265FZ>" & vbNewLine
                            Else
                                'ПУСТЫЕ ЗНАЧЕНИЯ
                                sSTR71 = sSTR71 & _
                                "<PR_265FZ></PR_265FZ>" & vbNewLine _
                                & "<SUM1_265FZ></SUM1_265FZ>" & vbNewLine _
                                & "<SUM1_N_265FZ></SUM1_N_265FZ>" & vbNewLine _
                                & "<SUM2_265FZ></SUM2_265FZ>" & vbNewLine _
                                & "<SUM2_N_265FZ></SUM2_N_265FZ>" & vbNewLine
                            End If
                        End If
                        sSTR71 = sSTR71 & "</Rec>"
                        sSTR71 = InsertLenBlock_P364_PS_XML(sSTR71) & vbNewLine
                        x6.Append(sSTR71)
                    Next i

                    rr7_71 = "<Table71 len=""&&&"" nRec=""" & (UBound(rr8_D_1)).ToString & """>" & vbNewLine _
                            & x6.ToString & "</Table71>"
                    rr7_71 = InsertLenBlock_P364_PS_XML(rr7_71)
                Case -4
                    rr7_71 = "<Table71 len=""&&&"" nRec=""0"">" & vbNewLine & "</Table71>"
                    rr7_71 = InsertLenBlock_P364_PS_XML(rr7_71)
                Case -16
                    iRes = -701
                    GoTo FileCloseKill
            End Select

            '------------------Раздел R4 (Table8)------------------
            sSTR8 = "" : rrr8 = ""
            ' pd_regn0 and pd_date go to this reader and again to the Table9 reader, so each table
            ' reads them right after its own call and before the next call.
            iRet = ReadVBK_IV_I_Info_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, sD_CALC, _
                rrr8_D_1, rrr8_D_2, rrr8_D_3, rrr8_D_4, _
                rrr8_D_5, rrr8_D_6, rrr8_D_7, rrr8_D_8, _
                pd_regn0, pd_date, sMsg, rrr8_D_99)

            Select Case iRet
                Case 0
                    For i = 0 To UBound(rrr8_D_1) - 1
                        sSTR8 = ""
                        ' D499 exists only from DateLow_V11 on; at lower levels the record stops
                        ' at D408.
                        If low >= LowType.DateLow_V11 Then
                            sSTR8 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" & pd_date(i) & """ regn0=""" & pd_regn0(i) & """>" & vbNewLine _
                            & "<D401>" & rrr8_D_1(i) & "</D401>" & vbNewLine _
                            & "<D402>" & rrr8_D_2(i) & "</D402>" & vbNewLine _
                            & "<D403>" & rrr8_D_3(i) & "</D403>" & vbNewLine _
                            & "<D404>" & rrr8_D_4(i) & "</D404>" & vbNewLine _
                            & "<D405>" & rrr8_D_5(i) & "</D405>" & vbNewLine _
                            & "<D406>" & rrr8_D_6(i) & "</D406>" & vbNewLine _
                            & "<D407>" & rrr8_D_7(i) & "</D407>" & vbNewLine _
                            & "<D408>" & rrr8_D_8(i) & "</D408>" & vbNewLine _
                            & "<D499>" & rrr8_D_99(i) & "</D499>" & vbNewLine _
                            & "</Rec>"
                        Else
                            sSTR8 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" & pd_date(i) & """ regn0=""" & pd_regn0(i) & """>" & vbNewLine _
                            & "<D401>" & rrr8_D_1(i) & "</D401>" & vbNewLine _
                            & "<D402>" & rrr8_D_2(i) & "</D402>" & vbNewLine _
                            & "<D403>" & rrr8_D_3(i) & "</D403>" & vbNewLine _
                            & "<D404>" & rrr8_D_4(i) & "</D404>" & vbNewLine _
                            & "<D405>" & rrr8_D_5(i) & "</D405>" & vbNewLine _
                            & "<D406>" & rrr8_D_6(i) & "</D406>" & vbNewLine _
                            & "<D407>" & rrr8_D_7(i) & "</D407>" & vbNewLine _
                            & "<D408>" & rrr8_D_8(i) & "</D408>" & vbNewLine _
                            & "</Rec>"
                        End If
                        sSTR8 = InsertLenBlock_P364_PS_XML(sSTR8) & vbNewLine
                        rrr8 = rrr8 & sSTR8
                    Next i

                    rrr8 = "<Table8 len=""&&&"" nRec=""" & (UBound(rrr8_D_1)).ToString & """>" & vbNewLine _
                        & rrr8 _
                        & "</Table8>"
                    rrr8 = InsertLenBlock_P364_PS_XML(rrr8)
                Case -4
                    rrr8 = "<Table8 len=""&&&"" nRec=""0"">" & vbNewLine & "</Table8>"
                    rrr8 = InsertLenBlock_P364_PS_XML(rrr8)
                Case -16
                    iRes = -800
                    GoTo FileCloseKill
            End Select

            '------------------Раздел R4 (Table9)------------------
            sSTR9 = "" : rrr9 = ""
            iRet = ReadVBK_IV_II_Info_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, sD_CALC, _
                                               rrr9_D_1, rrr9_D_2, rrr9_D_3, rrr9_D_4, rrr9_D_5, _
                                               rrr9_D_6, rrr9_D_7, rrr9_D_8, rrr9_D_9, _
                                               pd_regn0, pd_date, sMsg)

            Select Case iRet
                Case 0
                    For i = 0 To UBound(rrr9_D_1) - 1
                        sSTR9 = ""
                        sSTR9 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" & pd_date(i) & """ regn0=""" & pd_regn0(i) & """>" & vbNewLine _
                        & "<D421>" & rrr9_D_1(i) & "</D421>" & vbNewLine _
                        & "<D422>" & rrr9_D_2(i) & "</D422>" & vbNewLine _
                        & "<D423>" & rrr9_D_3(i) & "</D423>" & vbNewLine _
                        & "<D424>" & rrr9_D_4(i) & "</D424>" & vbNewLine _
                        & "<D425>" & rrr9_D_5(i) & "</D425>" & vbNewLine _
                        & "<D426>" & rrr9_D_6(i) & "</D426>" & vbNewLine _
                        & "<D427>" & rrr9_D_7(i) & "</D427>" & vbNewLine _
                        & "<D428>" & rrr9_D_8(i) & "</D428>" & vbNewLine _
                        & "<D429>" & rrr9_D_9(i) & "</D429>" & vbNewLine _
                        & "</Rec>"
                        sSTR9 = InsertLenBlock_P364_PS_XML(sSTR9) & vbNewLine
                        rrr9 = rrr9 & sSTR9
                    Next i

                    rrr9 = "<Table9 len=""&&&"" nRec=""" & (UBound(rrr9_D_1)).ToString & """>" & vbNewLine _
                        & rrr9 _
                        & "</Table9>"
                    rrr9 = InsertLenBlock_P364_PS_XML(rrr9)
                Case -4
                    rrr9 = "<Table9 len=""&&&"" nRec=""0"">" & vbNewLine & "</Table9>"
                    rrr9 = InsertLenBlock_P364_PS_XML(rrr9)
                Case -16
                    iRes = -900
                    GoTo FileCloseKill
            End Select

            '------------------Раздел R5 (Table10)------------------
            sSTR10 = "" : rrr10 = ""
            ' Balances for Table10. This is the one later table where -4 is fatal instead of
            ' producing an empty table.
            iRet = ReadSaldoInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, _
                                          rr10_D_2, rr10_D_3, rr10_D_4, rr10_D_5, rr10_D_6, rr10_D_7, rr10_D_8, rr10_D_9, sMsg)

            Select Case iRet
                Case 0
                    ' Without a value kept from Table3, the date falls back to sD_CALC when it is
                    ' non-empty, otherwise to dateCreate as dd.MM.yyyy, and then goes through
                    ' ChangeSepDate. IIf evaluates both branches, so Format runs even when sD_CALC
                    ' is used.
                    If r10_D_1.Length = 0 Then
                        r10_D_1 = ChangeSepDate(CStr(IIf(sD_CALC.Length > 0, sD_CALC, Format(dateCreate, "dd.MM.yyyy"))))
                    End If
                    For i = 0 To UBound(rr10_D_2) - 1
                        sSTR10 = ""
                        ' Every Table10 record shares the same date and D501 value, and regn0 is
                        ' the bank's own gBankRegNumber rather than a per-row value.
                        sSTR10 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" & r10_D_1 & """ regn0=""" & gBankRegNumber & """>" & vbNewLine _
                        & "<D501>" & r10_D_1 & "</D501>" & vbNewLine _
                        & "<D502>" & rr10_D_2(i) & "</D502>" & vbNewLine _
                        & "<D503>" & rr10_D_3(i) & "</D503>" & vbNewLine _
                        & "<D504>" & rr10_D_4(i) & "</D504>" & vbNewLine _
                        & "<D505>" & rr10_D_5(i) & "</D505>" & vbNewLine _
                        & "<D506>" & rr10_D_6(i) & "</D506>" & vbNewLine _
                        & "<D507>" & rr10_D_7(i) & "</D507>" & vbNewLine _
                        & "<D508>" & rr10_D_8(i) & "</D508>" & vbNewLine _
                        & "<D509>" & rr10_D_9(i) & "</D509>" & vbNewLine _
                        & "</Rec>"
                        sSTR10 = InsertLenBlock_P364_PS_XML(sSTR10) & vbNewLine
                        rrr10 = rrr10 & sSTR10
                    Next i

                    rrr10 = "<Table10 len=""&&&"" nRec=""" & (UBound(rr10_D_2)).ToString & """>" & vbNewLine _
                        & rrr10 _
                        & "</Table10>"
                    rrr10 = InsertLenBlock_P364_PS_XML(rrr10)
                Case -4
                    iRes = -1000
                    GoTo FileCloseKill
                Case -16
                    iRes = -1010
                    GoTo FileCloseKill
            End Select

            '------------------------Дополнительная секция з572_1---------
            psSTR572_1 = ""
            ' The InfoNum/InfoDate/InfoRes block exists only when intNPP is positive, the same
            ' condition that selected the ufts report types earlier.
            If intNPP > 0 Then
                Dim sF01 As String = ""
                Dim sF02 As String = ""
                Dim sF03 As String = ""

                ' -4 and -16 from ReadU172_Info are both fatal; any other status leaves the block
                ' empty.
                iRet = ReadU172_Info(intRESIDENT_ID, intPS_ID, intNPP, sF01, sF02, sF03, sMsg)

                Select Case iRet
                    Case 0
                        psSTR572_1 = "<InfoNum>" & sF01 & "</InfoNum>" & vbNewLine _
                            & "<InfoDate>" & sF02 & "</InfoDate>" & vbNewLine _
                            & "<InfoRes>" & sF03 & "</InfoRes>" & vbNewLine
                    Case -4
                        iRes = -1100
                        GoTo FileCloseKill
                    Case -16
                        iRes = -1110
                        GoTo FileCloseKill
                End Select
            End If

            'Заголовок
            sTHEADER = "<THEADER len=""&&&"" date=""" & ChangeSepDate(Format(dateCreate, "dd.MM.yyyy")) & """ time=""" & Format(dateCreate, "HH:mm:ss") & """ regn=""" & gBankRegNumber & """ " & _
                   "file=""VBK" & strN_PS.Substring(0, 8) & _
                   "_" & strN_PS.Substring(9, 4) & "_" & strN_PS.Substring(14, 4) & "_" & strN_PS.Substring(19, 1) & "_" & strN_PS.Substring(21, 1) & "_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & ".xml"">" & vbNewLine _
                   & "<RepType>" & sTabl6_Name & "</RepType>" & vbNewLine _
                   & psSTR572_1 _
                   & "<Bank>" & sBank & "</Bank>" & vbNewLine _
                   & "<Pasport>" & strN_PS.Trim & "</Pasport>" & vbNewLine _
                   & "<Date>" & sD_DATE & "</Date>" & vbNewLine _
                   & "</THEADER>"
            ' The header's file attribute takes fixed slices of strN_PS (positions 0-7, 9-12,
            ' 14-17, 19 and 21) and of gBankRegNumber (0-3 and 5-8), dropping the characters
            ' between them. For example, 12345678/1234/5678/1/2 with regn AAAA/BBBB gives
            ' VBK12345678_1234_5678_1_2_AAAA_BBBB.xml. Shorter strings throw while the header is
            ' built, after all readers have run, and end as -10.
            sTHEADER = InsertLenBlock_P364_PS_XML(sTHEADER) & vbNewLine
            ' THEADER is written only now, after every section has been read successfully, so a
            ' reader failure never leaves a header in the file.
            Print(FF, sTHEADER)

            '------------------------Таблица---------------------------------
            sTBODY = "<TBODY len=""&&&"" nTabl=""10"">" & vbNewLine _
                    & "<R1>" & vbNewLine & r1 & vbNewLine & _
                    r2 & vbNewLine & _
                    r3 & vbNewLine & _
                    r4 & vbNewLine & _
                    r5 & vbNewLine & _
                    r6 & vbNewLine & _
                    r7 & vbNewLine & _
                    r8 & vbNewLine & _
                    r9 & vbNewLine & _
                "</R1>" & vbNewLine & _
                "<R2>" & vbNewLine & _
                    rr6 & vbNewLine & _
                "</R2>" & vbNewLine & _
                "<R3>" & vbNewLine & _
                    rr7 & vbNewLine & _
                    rr7_71 & vbNewLine & _
                "</R3>" & vbNewLine & _
                "<R4>" & vbNewLine & _
                    rrr8 & vbNewLine & _
                    rrr9 & vbNewLine & _
                "</R4>" & vbNewLine & _
                "<R5>" & vbNewLine & _
                    rrr10 & vbNewLine & _
                "</R5>" & vbNewLine & _
                "</TBODY>"

            ' nTabl is the literal 10, matching the ten Table elements TBODY carries when every
            ' section is produced: Table1 to Table4, Table6, Table7, Table71 and Table8 to
            ' Table10. It is not computed from what was actually built.
            sTBODY = InsertLenBlock_P364_PS_XML(sTBODY) & vbNewLine
            Print(FF, sTBODY)

            '------------------Таблица окончена------------------------------
            Print(FF, "</TRANSPORT>" & vbNewLine)
        Catch ex As Exception
            ' Any exception while building, for example a Substring on a too-short string, lands
            ' here as -10 and goes through the same cleanup as reader failures.
            iRes = -10
            MsgBox("Ошибка формирования файла" & vbNewLine & sFileName & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            GoTo FileCloseKill
        End Try

        Try
            ' The file number is closed first so that all Print output is flushed and the file is
            ' free to be read back and overwritten on the next line.
            FileClose(FF)
            ' The Print output is read back as Encoding.Default and re-encoded to code page 1251,
            ' so the bytes agree with the windows-1251 declaration in the prolog. Where the system
            ' default is already 1251, the content comes out unchanged.
            System.IO.File.WriteAllBytes(sFileName, System.Text.Encoding.Convert(System.Text.Encoding.Default, System.Text.Encoding.GetEncoding(1251), System.IO.File.ReadAllBytes(sFileName)))
        Catch ex As Exception
            ' A failure here returns directly without FileCloseKill, so whatever is already on
            ' disk is left as it is.
            iRes = -8
            MsgBox("Ошибка закрытия файла" & vbNewLine & sFileName & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return iRes
        End Try

        ' Reached only after both the building Try and the close-and-convert Try completed without
        ' error.
        iRes = 0
        Return iRes

' Reached only through GoTo after a reader failure or a build error; the success path returns
' above, and iRes already holds the mapped code.
FileCloseKill:
        FileCloseKill(sFileName, FF)
        Return iRes
    End Function

End Module
