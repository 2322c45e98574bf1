' Builds a credit-agreement VBK XML exchange file at sPathToFile\sNameFile for one resident and
' passport. Make_VBK_XML_KREDIT_138I calls a chain of Read..._138I_XML helpers, one per section,
' and turns each set of returned parallel string arrays into <Rec> elements. It wraps those in
' numbered <TableN> elements and passes every fragment that carries a len="&&&" marker through
' InsertLenBlock_P364_PS_XML. The XML declaration, header, body and closing tag are printed in
' that order through one legacy file number. The file is then closed, its bytes are re-encoded to
' code page 1251 and its creation time is set; 0 means success, and each failing step has its own
' negative code.
Imports ClosedXML.Excel
Imports System.IO
Imports constant = ELSANOR.Constants
Imports BCCAS
Imports BCCAS.SharedClass
Imports System.Math

Partial Module VK


#Region "ВБК по кредитному договору - создание файла XML-обмена"

    ''' <summary>
    ''' strN_PS is cut at fixed positions for the file name in the header, so it must be at least 22
    ''' characters long. low chooses which version-dependent elements are emitted. sD_CALC, when not
    ''' empty, is passed to the readers that take it and is the first fallback for the Table12 date.
    ''' </summary>
    Public Function Make_VBK_XML_KREDIT_138I(ByVal strN_PS As String, ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, ByVal sPathToFile As String, ByVal sNameFile As String, ByVal dateCreate As Date,
                                             Optional ByVal low As constant.LowType = constant.LowType.None,
                                             Optional ByVal sD_CALC As String = "") _
                                       As Integer

        ' Starts at 0. Each failure path overwrites it with a negative code before Exit Function
        ' or the jump to errtrap, so the caller receives the code of the step that stopped the
        ' run.
        Make_VBK_XML_KREDIT_138I = 0

        If low = constant.LowType.None Then
            ' Only the date part of dateCreate is used to choose the act, so the time of day has
            ' no effect on which elements are emitted.
            low = constant.GetVKLowType(dateCreate.Date)
        End If

        '
        If low = constant.LowType.None Then
            ' The same -10 is returned by the Catch around the body when the file content cannot
            ' be built.
            Make_VBK_XML_KREDIT_138I = -10 '- Не определен нормативный акт
            Message.Error("Ошибка создания файла" & vbNewLine &
                        sPathToFile & "\" & sNameFile & vbNewLine & vbNewLine &
                        "Недопустимый нормативный акт: " & low)
            Exit Function
        End If

        Dim intFFF As Integer
        Dim Stream As String
        Dim path As String
        ' The folder and name are joined with a literal backslash and are not checked. A missing
        ' folder only shows up as the FileOpen failure below.
        path = sPathToFile & "\" & sNameFile

        Try
            ' Deletes any earlier file with this name so that output starts fresh. Every failure
            ' here is swallowed, including the case where no file exists, so a locked file is
            ' reported by FileOpen instead.
            Kill(path)
        Catch ex As Exception
        End Try

        ' intFFF is the one legacy file number shared by every Print call below and by FileClose
        ' or FileCloseKill, so it must stay unchanged until the file is closed.
        intFFF = FreeFile()
        Try
            ' Output mode creates the file, or truncates it if it exists. If this fails, nothing
            ' has been written, so the function only reports -4 and exits without cleanup.
            FileOpen(intFFF, path, OpenMode.Output) 'rewrite
        Catch ex As Exception
            Make_VBK_XML_KREDIT_138I = -4 '- Не смогли создать файл - мб занят кем-то
            MsgBox("Ошибка создания и открытия файла" & vbNewLine &
                    path & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try

        Try
            ' The declaration promises windows-1251, but Print writes in the runtime default
            ' encoding. The conversion after FileClose is what makes the bytes agree with this
            ' line.
            Print(intFFF, "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbNewLine)
            Print(intFFF, "<?xml-stylesheet type=""text/xsl"" href=""vbk_kr3.xsl""?>" & vbNewLine)
            ' The TRANSPORT element is opened here and closed only after the body is printed. Any
            ' exit between these points leaves an unfinished file, which the error paths delete.
            Print(intFFF, "<TRANSPORT verspo=""" & constant.gASVKB_FullName & """>" & vbNewLine)

            '---------------------------------------------------------------------
            'Таблица №1 - Реквизиты заемщика
            Dim stringTABLE1_segment As String = ""
            Dim TTT11 As String = ""
            Dim TTT12 As String = ""
            Dim nStr As Integer

            Dim TTD101(0) As String
            Dim TTD102(0) As String
            Dim TTD103(0) As String

            Dim n_RAION As String = ""
            Dim n_GOROD As String = ""
            Dim n_PUNKT As String = ""
            Dim n_UL As String = ""
            Dim n_DOM As String = ""
            Dim n_KORPUS As String = ""
            Dim n_OFIS As String = ""
            Dim reg_number As String = ""
            Dim reg_date As String = ""
            Dim inn As String = ""
            Dim sMessage As String = ""

            Dim m_RESIDENT As String = ""
            Dim m_SUBJECT As String = ""
            ' The address and registration values come back through the argument list. -16 and -4
            ' stop the run as -110 and -100. Any other non-zero result leaves stringTABLE1_segment
            ' empty, and the body is still written with an empty first block.
            nStr = ReadResidentInfoFromPS(intRESIDENT_ID, intPS_ID, m_RESIDENT, m_SUBJECT,
                                          n_RAION, n_GOROD, n_PUNKT, n_UL,
                                          n_DOM, n_KORPUS, n_OFIS, reg_number, reg_date, inn, sMessage)

            If nStr = -16 Then
                Make_VBK_XML_KREDIT_138I = -110
                GoTo errtrap
            End If

            If nStr = -4 Then
                Make_VBK_XML_KREDIT_138I = -100
                GoTo errtrap
            End If

            ' The borrower block has no len marker and is placed directly inside <R1>. RegDate
            ' appears only when low is _020_17_12_2024_с_01_01_2025 or later; for older acts the
            ' line is omitted rather than left empty.
            If nStr = 0 Then
                'Заполняем таблицу
                stringTABLE1_segment = "<Resident>" & m_RESIDENT & "</Resident>" & vbNewLine &
                                       "<Subject>" & m_SUBJECT & "</Subject>" & vbNewLine &
                                       "<Rajon>" & n_RAION & "</Rajon>" & vbNewLine &
                                       "<Gorod>" & n_GOROD & "</Gorod>" & vbNewLine &
                                       "<NPunkt>" & n_PUNKT & "</NPunkt>" & vbNewLine &
                                       "<Ulica>" & n_UL & "</Ulica>" & vbNewLine &
                                       "<Dom>" & n_DOM & "</Dom>" & vbNewLine &
                                       "<Korpus>" & n_KORPUS & "</Korpus>" & vbNewLine &
                                       "<Ofis>" & n_OFIS & "</Ofis>" & vbNewLine &
                                       "<RegNum>" & reg_number & "</RegNum>" & vbNewLine &
                                       If(low >= constant.LowType._020_17_12_2024_с_01_01_2025, "<RegDate>" & reg_date & "</RegDate>" & vbNewLine, "") &
                                       "<Inn>" & inn & "</Inn>"
            End If

            '---------------------------------------------------------------------
            'Таблица №2 - Реквизиты ПС в иностранной валюте
            TTT11 = ""
            ' Error codes follow one pattern per section. The partner reader maps -16 to -210 and
            ' -4 to -200, in the same way that the borrower reader maps to -110 and -100.
            TTT12 = ""
            ' The loop below reads UBound after this call. The number of records written therefore
            ' depends only on how the reader leaves the three arrays, and they must have equal
            ' bounds.
            nStr = ReadPartnerInfo_138I_XML(intRESIDENT_ID, intPS_ID, TTD101, TTD102, TTD103, sMessage, Nothing, Nothing)

            If nStr = -16 Then
                Make_VBK_XML_KREDIT_138I = -210
                GoTo errtrap
            End If

            If nStr = -4 Then
                Make_VBK_XML_KREDIT_138I = -200
                GoTo errtrap
            End If

            If nStr = 0 Then
                'нашли, заполняем таблицу
                For i As Integer = 0 To UBound(TTD101) - 1
                    TTT11 = ""

                    TTT11 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"">" & vbNewLine &
                            "<D101>" & TTD101(i) & "</D101>" & vbNewLine &
                            "<D102>" & TTD102(i) & "</D102>" & vbNewLine &
                            "<D103>" & TTD103(i) & "</D103>" & vbNewLine &
                            "</Rec>"

                    ' Each record goes through InsertLenBlock_P364_PS_XML on its own, before it is
                    ' joined to the others. The table wrapper at 145 is processed afterwards, so
                    ' the inner markers are always handled first.
                    TTT11 = InsertLenBlock_P364_PS_XML(TTT11) & vbNewLine
                    TTT12 = TTT12 & TTT11
                Next i
                ' nRec reuses UBound, the same bound that ended the loop. The attribute therefore
                ' always equals the number of <Rec> elements produced.
                TTT12 = "<Table1 len=""&&&"" nRec=""" & UBound(TTD101).ToString & """>" & vbNewLine & TTT12 & "</Table1>"
                TTT12 = InsertLenBlock_P364_PS_XML(TTT12)
            End If

            '---------------------------------------------------------------------
            'Таблица №3 - Реквизиты договора
            Dim TTT32 As String = ""
            Dim TTD104 As String = ""
            Dim TTD105 As String = ""
            Dim TTD106 As String = ""
            Dim TTD107 As String = ""
            Dim TTD108 As String = ""
            Dim TTD109 As String = ""
            Dim TTD110 As String = ""
            Dim TTD111 As String = ""
            Dim TTD112 As String = ""

            Dim TTD127 As String = ""
            Dim kod_valuta As String = ""
            Dim dop_info1 As String = ""
            Dim dop_info2 As String = ""
            Dim dop_info3 As String = ""
            Dim N_DATE_SDELKI As String = ""
            Dim bank_name As String = ""
            Dim TTD128 As String = ""
            Dim TTD129 As String = ""
            Dim TTD130 As String = ""
            Dim TTD131 As String = ""
            Dim TTD132 As String = ""
            Dim TTD133 As String = ""
            Dim TTD134 As String = ""
            Dim TTD135 As String = ""
            Dim TTD136 As String = ""
            Dim TTD148 As String = ""
            Dim TTD149 As String = ""
            ' This single reader also supplies the values used by later sections: Pasport0, Tables
            ' 6 and 7, GR11/GR12, Invest and Sum, and the header's bank name and deal date. Any
            ' failure here therefore stops the whole file.
            nStr = ReadDogovorInfo_138I_XML(intRESIDENT_ID, intPS_ID, TTD104, TTD105, TTD106, TTD107, TTD108, TTD109, TTD110, TTD111, TTD112, TTD127,
                                      kod_valuta, dop_info1, dop_info2, dop_info3, N_DATE_SDELKI, bank_name, TTD128, TTD129, TTD130, TTD131, TTD132,
                                      TTD133, TTD134, TTD135, TTD136, TTD148, TTD149, sMessage)

            ' Each of the four known reader failures has its own code: -32 gives -330, -16 gives
            ' -320, -8 gives -310 and -4 gives -300. Any other non-zero result leaves TTT32 empty.
            If nStr = -32 Then
                Make_VBK_XML_KREDIT_138I = -330
                GoTo errtrap
            End If

            If nStr = -16 Then
                Make_VBK_XML_KREDIT_138I = -320 'Ошибка: нет такого ПС, или договора
                GoTo errtrap
            End If

            If nStr = -8 Then
                Make_VBK_XML_KREDIT_138I = -310
                GoTo errtrap
            End If

            If nStr = -4 Then
                Make_VBK_XML_KREDIT_138I = -300
                GoTo errtrap
            End If

            If nStr = 0 Then
                'нашли, заполняем таблицу
                TTT32 = "<Rec RecID=""1"" len=""&&&"">" & vbNewLine &
                         "<D104>" & TTD104 & "</D104>" & vbNewLine &
                         "<D105>" & TTD105 & "</D105>" & vbNewLine &
                         "<D106>" & TTD106 & "</D106>" & vbNewLine &
                         "<D107>" & TTD107 & "</D107>" & vbNewLine &
                         "<D108>" & TTD108 & "</D108>" & vbNewLine &
                         "<D109>" & TTD109 & "</D109>" & vbNewLine &
                         "<D110>" & TTD110 & "</D110>" & vbNewLine &
                         "<D111>" & TTD111 & "</D111>" & vbNewLine &
                         "<D112>" & TTD112 & "</D112>" & vbNewLine &
                         "</Rec>"

                TTT32 = InsertLenBlock_P364_PS_XML(TTT32) & vbNewLine
                ' This block is emitted as the <Table2> element with a fixed nRec of 1. The record
                ' is processed before the wrapper, as in the other tables.
                TTT32 = "<Table2 len=""&&&"" nRec=""1"">" & vbNewLine & TTT32 & "</Table2>"
                TTT32 = InsertLenBlock_P364_PS_XML(TTT32)

            End If

            '---------------------------------------------------------------------
            'Таблица №3 - СВЕДЕНИЯ о ТРАНШЕВОМ ИСПОЛЬЗОВАНИИ КРЕДИТА
            Dim TTT21 As String = ""
            Dim TTT22 As String = ""

            Dim TTD113(0) As String
            Dim TTD114(0) As String
            Dim TTD115(0) As String
            Dim TTD116(0) As String
            Dim TTD117(0) As String

            ' For tranches only -16 is fatal, giving -600. -4 is treated as "no rows" and produces
            ' an empty Table3, and any other code leaves TTT22 empty.
            nStr = ReadTranshInfo_138I_XML(intRESIDENT_ID, intPS_ID, TTD113, TTD114, TTD115, TTD116, TTD117, sMessage)

            If nStr = -16 Then
                Make_VBK_XML_KREDIT_138I = -600
                GoTo errtrap
            End If

            If nStr = 0 Then
                'нашли, заполняем таблицу
                For i As Integer = 0 To UBound(TTD113) - 1
                    TTT21 = ""

                    TTT21 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"">" & vbNewLine &
                            "<D113>" & TTD113(i) & "</D113>" & vbNewLine &
                            "<D114>" & TTD114(i) & "</D114>" & vbNewLine &
                            "<D115>" & TTD115(i) & "</D115>" & vbNewLine &
                            "<D116>" & TTD116(i) & "</D116>" & vbNewLine &
                            "<D117>" & TTD117(i) & "</D117>" & vbNewLine &
                            "</Rec>"

                    TTT21 = InsertLenBlock_P364_PS_XML(TTT21) & vbNewLine
                    TTT22 = TTT22 & TTT21
                Next i
                TTT22 = "<Table3 len=""&&&"" nRec=""" & UBound(TTD113).ToString & """>" & vbNewLine & TTT22 & "</Table3>"
                TTT22 = InsertLenBlock_P364_PS_XML(TTT22)

            ElseIf nStr = -4 Then
                ' An empty table is still written with nRec="0" and still goes through
                ' InsertLenBlock_P364_PS_XML, so the len marker is handled the same way as for a
                ' filled table.
                TTT22 = "<Table3 len=""&&&"" nRec=""0"">" & vbNewLine & "</Table3>"
                TTT22 = InsertLenBlock_P364_PS_XML(TTT22)
            End If

            '---------------------------------------------------------------------
            'Таблица №4 - СВЕДЕНИЯ о ПОГАШЕНИИ и ПЕРЕВОДЕ КРЕДИТА
            Dim TTT51 As String = ""
            Dim TTT52 As String = ""
            Dim dateLastPereoda As String = ""

            Dim TTD118(0) As String
            Dim TTD119(0) As String
            Dim TTD120(0) As String
            Dim TTD121(0) As String
            Dim TTD122(0) As String

            ' Unlike the tranche table, -4 from the repayment and transfer reader is fatal here
            ' and returns -400. This section therefore needs at least a successful read.
            nStr = ReadPS_PerevodInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, TTD118, TTD119, TTD120, TTD121, TTD122, sMessage)

            If nStr = -16 Then
                Make_VBK_XML_KREDIT_138I = -410
                GoTo errtrap
            End If

            If nStr = -4 Then
                Make_VBK_XML_KREDIT_138I = -400
                GoTo errtrap
            End If

            If nStr = 0 Then
                'нашли, заполняем таблицу
                For i As Integer = 0 To UBound(TTD118) - 1
                    TTT51 = ""

                    TTT51 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"">" & vbNewLine &
                            "<D118>" & TTD118(i) & "</D118>" & vbNewLine &
                            "<D119>" & TTD119(i) & "</D119>" & vbNewLine &
                            "<D120>" & TTD120(i) & "</D120>" & vbNewLine &
                            "<D121>" & TTD121(i) & "</D121>" & vbNewLine &
                            "<D122>" & TTD122(i) & "</D122>" & vbNewLine &
                            "</Rec>"

                    TTT51 = InsertLenBlock_P364_PS_XML(TTT51) & vbNewLine
                    TTT52 = TTT52 & TTT51
                Next i
                TTT52 = "<Table4 len=""&&&"" nRec=""" & UBound(TTD118).ToString & """>" & vbNewLine & TTT52 & "</Table4>"
                TTT52 = InsertLenBlock_P364_PS_XML(TTT52)

                ' Takes D121 of the last written record, at index UBound-1, as the date later used
                ' for Table12. If the reader returns 0 with UBound 0, index -1 throws, and the
                ' outer Catch returns -10 and deletes the file.
                dateLastPereoda = TTD121(UBound(TTD121) - 1)
            End If

            '---------------------------------------------------------------------
            'Таблица №5 - СВЕДЕНИЯ о ИЗМЕНЕНИЯХ и ДОПОЛНЕНИЯХ в УСЛОВИЯ ДОГОВОРА
            Dim TTT61 As String = ""
            Dim TTT62 As String = ""

            Dim TTD123(0) As String
            Dim TTD124(0) As String
            Dim TTD125(0) As String
            Dim TTD126(0) As String
            Dim TTDTip(0) As String

            ' The amendment reader also fills TTDTip. That array is used only to build the
            ' optional tip attribute of each record.
            nStr = ReadPS_ModInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, TTD123, TTD124, TTD125, TTD126, TTDTip, sMessage)

            If nStr = -16 Then
                Make_VBK_XML_KREDIT_138I = -500
                GoTo errtrap
            End If

            If nStr = 0 Then
                'нашли, заполняем таблицу
                For i As Integer = 0 To UBound(TTD123) - 1
                    Dim rec As String = ""
                    ' Because And is used rather than AndAlso, FormatDateForEqual runs on every
                    ' record even when low predates _014_с_04_03_2014. The tip attribute is added
                    ' only when both conditions hold, with D124 compared to 01.10.2013 through
                    ' that helper.
                    If low >= constant.LowType._014_с_04_03_2014 And
                            FormatDateForEqual(TTD124(i)) >= FormatDateForEqual("01.10.2013") Then rec = String.Format(" tip=""{0}""", TTDTip(i))
                    TTT61 = ""

                    ' rec is either empty or begins with a space. It therefore fits between the
                    ' len attribute and the closing bracket of the <Rec> tag.
                    TTT61 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&""" & rec & ">" & vbNewLine &
                            "<D123>" & TTD123(i) & "</D123>" & vbNewLine &
                            "<D124>" & TTD124(i) & "</D124>" & vbNewLine &
                            "<D125>" & TTD125(i) & "</D125>" & vbNewLine &
                            "<D126>" & TTD126(i) & "</D126>" & vbNewLine &
                            "</Rec>"
                    TTT61 = InsertLenBlock_P364_PS_XML(TTT61) & vbNewLine
                    TTT62 = TTT62 & TTT61
                Next i
                TTT62 = "<Table5 len=""&&&"" nRec=""" & UBound(TTD123).ToString & """>" & vbNewLine & TTT62 & "</Table5>"
                TTT62 = InsertLenBlock_P364_PS_XML(TTT62)
            ElseIf nStr = -4 Then
                TTT62 = "<Table5 len=""&&&"" nRec=""0"">" & vbNewLine & "</Table5>"
                TTT62 = InsertLenBlock_P364_PS_XML(TTT62)
            End If

            '---------------------------------------------------------------------
            'Таблица №6 - СВЕДЕНИЯ о выдаче КРЕДИТА
            Dim TTT71 As String = ""
            Dim TTT72 As String = ""
            ' Pasport0 sits directly in <R1> between Table5 and Table6. It has no len marker and
            ' is never passed to InsertLenBlock_P364_PS_XML.
            TTT71 = "<Pasport0>" & TTD127 & "</Pasport0>"
            ' The tag numbers are one lower than the variable names: D127 receives TTD128 and so
            ' on up to D131, which receives TTD132. Table6 is always written with one record, even
            ' when these values are empty.
            TTT72 = "<Rec RecID=""1"" len=""&&&"">" & vbNewLine &
                    "<D127>" & TTD128 & "</D127>" & vbNewLine &
                    "<D128>" & TTD129 & "</D128>" & vbNewLine &
                    "<D129>" & TTD130 & "</D129>" & vbNewLine &
                    "<D130>" & TTD131 & "</D130>" & vbNewLine &
                    "<D131>" & TTD132 & "</D131>" & vbNewLine &
                    "</Rec>"

            TTT72 = InsertLenBlock_P364_PS_XML(TTT72) & vbNewLine
            TTT72 = "<Table6 len=""&&&"" nRec=""1"">" & vbNewLine & TTT72 & "</Table6>"
            TTT72 = InsertLenBlock_P364_PS_XML(TTT72)

            '---------------------------------------------------------------------
            'Таблица №7 - СВЕДЕНИЯ о выдаче КРЕДИТА с помощью ЭПС
            Dim TTT72_1 As String = ""
            ' Same one-lower offset as Table6: D132 is filled from TTD133 and D133 from TTD134.
            ' Table7 is also always emitted with a single record.
            TTT72_1 = "<Rec RecID=""1"" len=""&&&"">" & vbNewLine &
                      "<D132>" & TTD133 & "</D132>" & vbNewLine &
                      "<D133>" & TTD134 & "</D133>" & vbNewLine &
                      "</Rec>"

            TTT72_1 = InsertLenBlock_P364_PS_XML(TTT72_1) & vbNewLine
            TTT72_1 = "<Table7 len=""&&&"" nRec=""1"">" & vbNewLine & TTT72_1 & "</Table7>"
            TTT72_1 = InsertLenBlock_P364_PS_XML(TTT72_1)

            '---------------------------------------------------------------------
            'Графы 11 и 12
            Dim TTR1112 As String = ""

            ' GR11 and GR12 are plain elements without len markers. They are placed in the body
            ' between Table7 and Table8.
            TTR1112 = "<GR11>" & TTD135 & "</GR11>" & vbNewLine &
                      "<GR12>" & TTD136 & "</GR12>"

            '---------------------------------------------------------------------
            'Таблица №8
            Dim TTT81 As String = ""
            Dim TTT82 As String = ""

            Dim TTD141(0) As String
            Dim TTD142(0) As String
            Dim TTD143(0) As String
            Dim TTD144(0) As String
            Dim TTD145(0) As String
            Dim TTD146(0) As String
            Dim TTD147(0) As String

            ' The repayment schedule arrays map to tags seven lower: TTD141 feeds D134, and so on
            ' up to TTD147, which feeds D140. Only -16 is fatal here, giving -700.
            nStr = ReadGrafVozvrInfo_138I_XML(intRESIDENT_ID, intPS_ID, TTD141, TTD142, TTD143, TTD144, TTD145, TTD146, TTD147, sMessage)

            If nStr = -16 Then
                Make_VBK_XML_KREDIT_138I = -700
                GoTo errtrap
            End If

            If nStr = 0 Then
                'нашли, заполняем таблицу
                For i As Integer = 0 To UBound(TTD141) - 1
                    TTT81 = ""
                    TTT81 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"">" & vbNewLine &
                            "<D134>" & TTD141(i) & "</D134>" & vbNewLine &
                            "<D135>" & TTD142(i) & "</D135>" & vbNewLine &
                            "<D136>" & TTD143(i) & "</D136>" & vbNewLine &
                            "<D137>" & TTD144(i) & "</D137>" & vbNewLine &
                            "<D138>" & TTD145(i) & "</D138>" & vbNewLine &
                            "<D139>" & TTD146(i) & "</D139>" & vbNewLine &
                            "<D140>" & TTD147(i) & "</D140>" & vbNewLine &
                            "</Rec>"

                    TTT81 = InsertLenBlock_P364_PS_XML(TTT81) & vbNewLine
                    TTT82 = TTT82 & TTT81
                Next i
                TTT82 = "<Table8 len=""&&&"" nRec=""" & UBound(TTD141).ToString & """>" & vbNewLine & TTT82 & "</Table8>"
                TTT82 = InsertLenBlock_P364_PS_XML(TTT82)

            ElseIf nStr = -4 Then
                TTT82 = "<Table8 len=""&&&"" nRec=""0"">" & vbNewLine & "</Table8>"
                TTT82 = InsertLenBlock_P364_PS_XML(TTT82)
            End If

            'ГР13 - Итого поставлено инвестиций в основной капитал (после 01.06.2004)
            'ГР15 — Фактическая сумма возвращенного кредита, всего
            Dim Gr13 As String = "<Invest>" & TTD148 & "</Invest>"
            Dim Gr15 As String = "<Sum>" & TTD149 & "</Sum>"

            '---------------------------------------------------------------------
            'Таблица №9
            Dim TTT91 As String = ""
            Dim TTT92 As String = ""

            Dim TTD150(0) As String
            Dim TTD151(0) As String
            Dim TTD152(0) As String
            Dim TTD153(0) As String
            Dim TTD154(0) As String

            ' Loan data arrays map to tags nine lower: TTD150 feeds D141, and so on up to TTD154,
            ' which feeds D145. -16 gives -800 and -4 gives an empty Table9.
            nStr = ReadZaimInfo_138I_XML(intRESIDENT_ID, intPS_ID, TTD150, TTD151, TTD152, TTD153, TTD154, sMessage)

            If nStr = -16 Then
                Make_VBK_XML_KREDIT_138I = -800
                GoTo errtrap
            End If

            If nStr = 0 Then
                'нашли, заполняем таблицу
                For i As Integer = 0 To UBound(TTD150) - 1
                    TTT91 = ""

                    TTT91 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"">" & vbNewLine &
                            "<D141>" & TTD150(i) & "</D141>" & vbNewLine &
                            "<D142>" & TTD151(i) & "</D142>" & vbNewLine &
                            "<D143>" & TTD152(i) & "</D143>" & vbNewLine &
                            "<D144>" & TTD153(i) & "</D144>" & vbNewLine &
                            "<D145>" & TTD154(i) & "</D145>" & vbNewLine &
                            "</Rec>"

                    TTT91 = InsertLenBlock_P364_PS_XML(TTT91) & vbNewLine
                    TTT92 = TTT92 & TTT91
                Next i
                TTT92 = "<Table9 len=""&&&"" nRec=""" & UBound(TTD150).ToString & """>" & vbNewLine & TTT92 & "</Table9>"
                TTT92 = InsertLenBlock_P364_PS_XML(TTT92)

            ElseIf nStr = -4 Then
                TTT92 = "<Table9 len=""&&&"" nRec=""0"">" & vbNewLine & "</Table9>"
                TTT92 = InsertLenBlock_P364_PS_XML(TTT92)
            End If

            '---------------------------------------------------------------------
            'Таблица №10
            Dim TTT101_1 As String = ""
            Dim TTT102_1 As String = ""
            Dim ustr As String

            Dim TTEE1(0) As String
            Dim TTEE2(0) As String
            Dim TTEE3(0) As String
            Dim TTEE4(0) As String
            Dim TTEE5(0) As String
            Dim TTEE6(0) As String
            Dim TTEE7(0) As String
            Dim TTEE8(0) As String
            Dim TTEE9(0) As String
            Dim TTEE10(0) As String
            Dim TTEE11(0) As String
            Dim TTEE12(0) As String
            Dim TTEE13(0) As String
            Dim TTEE14(0) As String
            Dim TTEE15(0) As String

            ' Fifteen parallel arrays come back for the payments section. TTEE1 to TTEE13 become
            ' the D2xx elements, while TTEE14 and TTEE15 go into the regn0 and date attributes of
            ' each record.
            nStr = ReadOplataKRInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, TTEE1, TTEE2, TTEE3, TTEE4, TTEE5, TTEE6, TTEE7, TTEE8, TTEE9, TTEE10, TTEE11, TTEE12, TTEE13, TTEE14, TTEE15, sMessage, Nothing, Nothing)

            If nStr = -16 Then
                Make_VBK_XML_KREDIT_138I = -900
                GoTo errtrap
            End If

            If nStr = 0 Then
                'нашли, заполняем таблицу
                For i As Integer = 0 To UBound(TTEE1) - 1
                    ustr = TTEE10(i)
                    ' From _027_с_15_01_2016 onward, a non-empty TTEE11 is appended in
                    ' parentheses. For example, TTEE10 "A1" with TTEE11 "B2" gives D210 "A1(B2)".
                    ' For older acts, or an empty TTEE11, D210 is TTEE10 alone.
                    If low >= constant.LowType._027_с_15_01_2016 And TTEE11(i) <> "" Then
                        ustr = $"{TTEE10(i)}({TTEE11(i)})"
                    End If
                    TTT101_1 = ""

                    ' Unlike the tables in R1, every record in R2, R3 and R4 carries its own date
                    ' and regn0 attributes next to RecID and len.
                    TTT101_1 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" & TTEE15(i) & """ regn0=""" & TTEE14(i) & """>" & vbNewLine &
                                "<D201>" & TTEE1(i) & "</D201>" & vbNewLine &
                                "<D202>" & TTEE2(i) & "</D202>" & vbNewLine &
                                "<D203>" & TTEE3(i) & "</D203>" & vbNewLine &
                                "<D204>" & TTEE4(i) & "</D204>" & vbNewLine &
                                "<D205>" & TTEE5(i) & "</D205>" & vbNewLine &
                                "<D206>" & TTEE6(i) & "</D206>" & vbNewLine &
                                "<D207>" & TTEE7(i) & "</D207>" & vbNewLine &
                                "<D208>" & TTEE8(i) & "</D208>" & vbNewLine &
                                "<D209>" & TTEE9(i) & "</D209>" & vbNewLine &
                                "<D210>" & ustr & "</D210>" & vbNewLine &
                                "<D211>" & TTEE12(i) & "</D211>" & vbNewLine &
                                "<D298>" & TTEE13(i) & "</D298>" & vbNewLine &
                                "</Rec>"

                    TTT101_1 = InsertLenBlock_P364_PS_XML(TTT101_1) & vbNewLine
                    TTT102_1 = TTT102_1 & TTT101_1
                Next i
                TTT102_1 = "<Table10 len=""&&&"" nRec=""" & UBound(TTEE1).ToString & """>" & vbNewLine & TTT102_1 & "</Table10>"
                TTT102_1 = InsertLenBlock_P364_PS_XML(TTT102_1)

            ElseIf nStr = -4 Then
                TTT102_1 = "<Table10 len=""&&&"" nRec=""0"">" & vbNewLine & "</Table10>"
                TTT102_1 = InsertLenBlock_P364_PS_XML(TTT102_1)
            End If

            '---------------------------------------------------------------------
            'Таблица №11
            Dim TTT111_1 As String = ""
            Dim TTT112_1 As String = ""

            Dim TTEE_1(0) As String
            Dim TTEE_2(0) As String
            Dim TTEE_3(0) As String
            Dim TTEE_4(0) As String
            Dim TTEE_5(0) As String
            Dim TTEE_6(0) As String
            Dim TTEE_7(0) As String
            Dim TTEE_8(0) As String
            Dim TTEE_9(0) As String
            Dim TTEE_10(0) As String
            Dim TTEE_11(0) As String
            Dim TTEE_12(0) As String

            ' The supporting-document reader is the only one given strN_PS. TTEE_11 and TTEE_12
            ' become the regn0 and date attributes, and TTEE_10 is written as D398.
            nStr = ReadPD_KR_Info_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, sD_CALC, TTEE_1, TTEE_2, TTEE_3, TTEE_4, TTEE_5, TTEE_6, TTEE_7, TTEE_8, TTEE_9, TTEE_10, TTEE_11, TTEE_12, sMessage, Nothing)

            If nStr = -16 Then
                Make_VBK_XML_KREDIT_138I = -1000
                GoTo errtrap
            End If

            If nStr = 0 Then
                'нашли, заполняем таблицу
                For i As Integer = 0 To UBound(TTEE_1) - 1
                    TTT111_1 = ""

                    TTT111_1 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" & TTEE_12(i) & """ regn0=""" & TTEE_11(i) & """>" & vbNewLine &
                                "<D301>" & TTEE_1(i) & "</D301>" & vbNewLine &
                                "<D302>" & TTEE_2(i) & "</D302>" & vbNewLine &
                                "<D303>" & TTEE_3(i) & "</D303>" & vbNewLine &
                                "<D304>" & TTEE_4(i) & "</D304>" & vbNewLine &
                                "<D305>" & TTEE_5(i) & "</D305>" & vbNewLine &
                                "<D306>" & TTEE_6(i) & "</D306>" & vbNewLine &
                                "<D307>" & TTEE_7(i) & "</D307>" & vbNewLine &
                                "<D308>" & TTEE_8(i) & "</D308>" & vbNewLine &
                                "<D309>" & TTEE_9(i) & "</D309>" & vbNewLine &
                                "<D398>" & TTEE_10(i) & "</D398>" & vbNewLine &
                                "</Rec>"

                    TTT111_1 = InsertLenBlock_P364_PS_XML(TTT111_1) & vbNewLine
                    TTT112_1 = TTT112_1 & TTT111_1
                Next i
                TTT112_1 = "<Table11 len=""&&&"" nRec=""" & UBound(TTEE_1).ToString & """>" & vbNewLine & TTT112_1 & "</Table11>"
                TTT112_1 = InsertLenBlock_P364_PS_XML(TTT112_1)

            ElseIf nStr = -4 Then
                TTT112_1 = "<Table11 len=""&&&"" nRec=""0"">" & vbNewLine & "</Table11>"
                TTT112_1 = InsertLenBlock_P364_PS_XML(TTT112_1)
            End If

            '---------------------------------------------------------------------
            'Таблица №12 - Остаток задолженности по кредиту на конец отчетного периода
            Dim Tr1 As String = ""
            Dim Tr2 As String = ""
            Dim ok_data As String

            Dim TTTT2(0) As String
            Dim TTKR1(0) As String
            Dim TTKR2(0) As String
            Dim TTKR3(0) As String
            Dim TTKR4(0) As String
            Dim TTKR5(0) As String

            ' For the debt balance, -4 is fatal as well as -16, giving -4000 and -4010. A
            ' successful run therefore always has a non-empty Table12 source.
            nStr = ReadZadolInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, TTTT2, TTKR1, TTKR2, TTKR3, TTKR4, TTKR5, sMessage)

            If nStr = -16 Then
                Make_VBK_XML_KREDIT_138I = -4010
                GoTo errtrap
            ElseIf nStr = -4 Then
                Make_VBK_XML_KREDIT_138I = -4000
                GoTo errtrap
            ElseIf nStr = 0 Then
                'нашли, заполняем таблицу
                If dateLastPereoda.Length = 0 Then
                    ' The date falls back first to sD_CALC as given, then to dateCreate formatted
                    ' dd.MM.yyyy, and either is passed through ChangeSepDate. IIf evaluates both
                    ' branches, so Format runs even when sD_CALC is used.
                    ok_data = CStr(IIf(sD_CALC.Length > 0, sD_CALC, Format(dateCreate, "dd.MM.yyyy")))
                    dateLastPereoda = ChangeSepDate(ok_data)
                End If

                For i As Integer = 0 To UBound(TTTT2) - 1
                    Tr1 = ""

                    ' Every Table12 record gets the same dateLastPereoda and the global
                    ' gBankRegNumber in its attributes, and D401 repeats that date. The rows
                    ' differ only in D402 to D407.
                    Tr1 = "<Rec RecID=""" & (i + 1).ToString & """ len=""&&&"" date=""" &
                           dateLastPereoda & """ regn0=""" &
                           gBankRegNumber & """>" & vbNewLine &
                          "<D401>" & dateLastPereoda & "</D401>" & vbNewLine &
                          "<D402>" & TTTT2(i) & "</D402>" & vbNewLine &
                          "<D403>" & TTKR1(i) & "</D403>" & vbNewLine &
                          "<D404>" & TTKR2(i) & "</D404>" & vbNewLine &
                          "<D405>" & TTKR3(i) & "</D405>" & vbNewLine &
                          "<D406>" & TTKR4(i) & "</D406>" & vbNewLine &
                          "<D407>" & TTKR5(i) & "</D407>" & vbNewLine &
                          "</Rec>"

                    Tr1 = InsertLenBlock_P364_PS_XML(Tr1) & vbNewLine
                    Tr2 = Tr2 & Tr1
                Next i
                Tr2 = "<Table12 len=""&&&"" nRec=""" & UBound(TTTT2).ToString() & """>" & vbNewLine & Tr2 & "</Table12>"
                Tr2 = InsertLenBlock_P364_PS_XML(Tr2)
            End If

            'Транспортный заголовок
            Stream = "<THEADER len=""&&&"" date=""" & ChangeSepDate(Format(dateCreate, "dd.MM.yyyy")) &
                  """ time=""" & Format(dateCreate, "HH:mm:ss") & """ regn=""" & gBankRegNumber & """ file=""VBK" & strN_PS.Substring(0, 8) & "_" & strN_PS.Substring(9, 4) & "_" & strN_PS.Substring(14, 4) & "_" & strN_PS.Substring(19, 1) & "_" & strN_PS.Substring(21, 1) & "_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & ".xml"">" & vbNewLine &
                "<RepType>vbk_kr3</RepType>" & vbNewLine &
                "<Bank>" & bank_name & "</Bank>" & vbNewLine &
                "<Pasport>" & strN_PS.Trim & "</Pasport>" & vbNewLine &
                "<Date>" & N_DATE_SDELKI & "</Date>" & vbNewLine &
                "</THEADER>"
            ' The header goes through InsertLenBlock_P364_PS_XML on its own and is printed before
            ' the body is assembled into Stream. Only the XML declaration, the stylesheet line and
            ' the TRANSPORT opening tag precede it.
            Stream = InsertLenBlock_P364_PS_XML(Stream) & vbNewLine
            Print(intFFF, Stream)

            'Тело
            Stream = "<TBODY len=""&&&"" nTabl=""12"">" & vbNewLine &
                     "<R1>" & vbNewLine &
                     stringTABLE1_segment & vbNewLine &
                     TTT12 & vbNewLine &
                     TTT32 & vbNewLine &
                     TTT22 & vbNewLine &
                     TTT52 & vbNewLine &
                     TTT62 & vbNewLine &
                     TTT71 & vbNewLine &
                     TTT72 & vbNewLine &
                     TTT72_1 & vbNewLine &
                     TTR1112 & vbNewLine &
                     TTT82 & vbNewLine &
                     Gr13 & vbNewLine &
                     Gr15 & vbNewLine &
                     TTT92 & vbNewLine &
                     "</R1>" & vbNewLine &
                     "<R2>" & vbNewLine &
                     TTT102_1 & vbNewLine &
                     "</R2>" & vbNewLine &
                     "<R3>" & vbNewLine &
                     TTT112_1 & vbNewLine &
                     "</R3>" & vbNewLine &
                     "<R4>" & vbNewLine &
                     Tr2 & vbNewLine &
                     "</R4>" & vbNewLine &
                     "</TBODY>"

            ' The whole body is processed after every nested table and record. This keeps the
            ' order inner first, outer last for the body's own len marker.
            Stream = InsertLenBlock_P364_PS_XML(Stream) & vbNewLine
            Print(intFFF, Stream)
            Print(intFFF, "</TRANSPORT>" & vbNewLine)

        Catch ex As Exception
            ' Any exception while building or printing the content, such as a short strN_PS or the
            ' index at 308, ends here. The partial file is closed and deleted, and -10 is
            ' returned.
            Make_VBK_XML_KREDIT_138I = -10 '- Ошибка формирования файла
            MsgBox("Ошибка формирования файла" & vbNewLine &
                    path & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            FileCloseKill(path, intFFF)
            Exit Function
        End Try

        Try
            ' The file must be closed first, so that everything printed is flushed and the file is
            ' released before it is read back.
            FileClose(intFFF)
            ' The file is read whole, converted from Encoding.Default to code page 1251 and
            ' written back in place. If the default is already 1251, the bytes do not change;
            ' characters that 1251 cannot represent are replaced.
            System.IO.File.WriteAllBytes(path, System.Text.Encoding.Convert(System.Text.Encoding.Default, System.Text.Encoding.GetEncoding(1251), System.IO.File.ReadAllBytes(path)))
            ' The creation time is set to dateCreate, the same moment the header date and time
            ' were taken from, so the file and its header agree.
            File.SetCreationTime(path, dateCreate)
        Catch ex As Exception
            ' On this path the file is not deleted. It may already be closed and complete, but the
            ' caller still receives -8.
            Make_VBK_XML_KREDIT_138I = -8 ' - Не смогли ЗАКРЫТЬ файл - мб занят кем-то
            MsgBox("Ошибка закрытия файла" & vbNewLine &
                    path & vbNewLine & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Exit Function
        End Try

        ' The explicit Return keeps the success path from falling through into errtrap, which
        ' would close and delete the file just written.
        Return 0

errtrap:
        ' Reached only by GoTo after a fatal reader result, once the negative code has been set.
        ' The open file is closed and deleted, and that code is returned as the function's value.
        FileCloseKill(path, intFFF)
    End Function

#End Region




End Module
