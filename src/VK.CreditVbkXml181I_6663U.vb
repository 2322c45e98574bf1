' Builds the XML control-sheet file for one credit passport at sPathToFile\sNameFile and returns 0
' on success or a negative code. It first settles the regulation type, deletes and reopens the
' target file, and writes the XML prolog. It then calls a chain of readers and reads back the
' variables and arrays it passed to them. Each reader's result code either aborts through err_,
' produces an empty table, or turns every array row into a Rec element. Each record and table is
' marked with len="&&&" and passed through InsertLenBlock_P364_PS_XML from the innermost block
' outwards, and header and body are printed only after all reads succeed. The passport number and
' the base date decide whether an extra R5 section with tables 13 and 14 is added.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Text
Imports ClosedXML
Imports ClosedXML.Excel
Imports System.Data.OleDb

Imports BCCAS
Imports BCCAS.constant
Imports BCCAS.Common
Imports BCCAS.Message.VBErrorHandler
Imports BCCAS.ExcelStyle
Imports BCCAS.Message


Partial Module VK
    '-----------------------------------------------------------------------------------------------------------
    'Процедура  создания XML для ВБК - "ВБК-1"
    '-----------------------------------------------------------------------------------------------------------
    'Входные параметры: strN_PS - номер паспорта
    '                   intRESIDENT_ID - Идентиф. резидента
    '                   intPS_ID - Идентификатор паспорта
    '                   sPathToFile - путь к файлу
    '                   sNameFile - имя файла
    '                   dateCreate - дата формирования файла
    '                   low - нормативный акт
    '                   sD_CALC - дата расчета
    '-----------------------------------------------------------------------------------------------------------
    ' Возвращает
    '   0 - файл сформирован
    '  Иначе код ошибки
    '-----------------------------------------------------------------------------------------------------------
    Public Function Make_XML_VBK_KREDIT_181I_6663U(ByVal strN_PS As String, _
                         ByVal intRESIDENT_ID As Integer, _
                         ByVal intPS_ID As Integer, _
                         ByVal sPathToFile As String, _
                         ByVal sNameFile As String, _
                         ByVal dateCreate As Date, _
                         Optional ByVal low As LowType = LowType.None, _
                         Optional ByVal sD_CALC As String = "") As Integer
        ' Код ошибки
        Dim err_code As Integer = 0

        '------------------------------------------------------------------------------------------------------------
        If low = LowType.None Then
            ' When the caller passes no regulation type, it is looked up from the date part of
            ' dateCreate, so the time of day has no effect on the choice.
            low = constant.GetVKLowType(dateCreate.Date)
        End If
        ' Still None after the lookup means no regulation applies to that date. The error is
        ' reported through Message.Error with the target path, and -10 is returned before the file
        ' is touched, so an existing file at that path stays in place.
        If low = LowType.None Then
            err_code = -10
            Message.Error("Ошибка создания файла" & vbCrLf & sPathToFile & "\" & sNameFile & vbCrLf & vbCrLf & _
                    "Недопустимый нормативный акт: " & CStr(low), "")
            Return err_code
        End If

        ' dtCheck is a comparable form of a fixed cutoff date. In table 10 it decides how the D210
        ' note is built from Spis_VO and Spis_VO_Note.
        Dim dtCheck As String = BCCAS.Common.FormatDateForEqual("01.03.2018")
        Dim dtChange As String = BCCAS.Common.FormatDateForEqual("20.11.2018")
        ' is_ChangeValue selects the extended layout. When True, the body declares 14 tables and
        ' gets the R5 section with tables 13 and 14, and table 5 records may gain type 4.
        Dim is_ChangeValue As Boolean = False

        ' Номер таблицы для сверки в АС "Курьер"
        Dim strNumTable As String = "14"

        ' The switch needs two things: the global base date, formatted and compared as a string,
        ' must be at or after the fixed change date, and the character at index 19 of the trimmed
        ' passport number must be "5". This runs before any Try block, so a trimmed strN_PS
        ' shorter than 20 characters throws out of the function instead of yielding an error code.
        If BCCAS.Common.FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) >= BCCAS.Common.FormatDateForEqual("20.11.2018") And strN_PS.Trim.Substring(19, 1) = "5" Then
            is_ChangeValue = True
            strNumTable = "14"
        Else
            is_ChangeValue = False
            ' In the plain layout the body declares 12 tables and resVBK_V_Info stays empty, so no
            ' R5 element is written.
            strNumTable = "12"
        End If
        ' file_num is the runtime file handle shared by FileOpen, every Print call, FileClose and
        ' FileCloseKill. It stays open from the open step until one of those closing calls.
        Dim file_num As Integer
        '------------------------------------------------------------------------------------------------------------
        Dim Header As String
        Dim Body As String

        Dim ex As Exception
        Dim sFullNameFile As String
        Dim N_C As Integer

        '------ Блоки документа ------
        Dim sResident As String = ""
        Dim Rec1 As String = ""
        Dim Table1 As String = ""
        Dim Table2 As String = ""
        Dim Rec3 As String = ""
        Dim Table3 As String = ""
        Dim Rec4 As String = ""
        Dim Table4 As String = ""
        Dim Rec5 As String = ""
        Dim Table5 As String = ""
        Dim Pasport0 As String = ""
        Dim T_Nerez As String = ""
        Dim ResidNerez As String = ""
        '---ОПЛАТА КОМИССИОННОГО ВОЗНАГРАЖДЕНИЯ БАНКА ФОНДИРОВАНИЕ --
        Dim sGr12 As String = ""
        Dim Rec8 As String = ""
        Dim Table8 As String = ""
        Dim Invest As String = ""
        Dim Summ As String = ""
        Dim Rec9 As String = ""
        Dim Table9 As String = ""
        Dim Rec10 As String = ""
        Dim Table10 As String = ""
        Dim Rec11 As String = ""
        Dim Table11 As String = ""
        Dim Rec12 As String = ""
        Dim Table12 As String = ""
        Dim Rec13 As String = ""
        Dim Table13 As String = ""
        Dim Rec14 As String = ""
        Dim Table14 As String = ""
        Dim NameBank As String = ""
        Dim Razdel8 As String = ""
        Dim KBPr1 As String = ""
        Dim RecR9 As String = ""
        Dim Razdel9 As String = ""

        '------ Анкетные данные резидента ------
        Dim Resident As String = ""
        Dim Subject As String = ""
        Dim Rajon As String = ""
        Dim Gorod As String = ""
        Dim NPunkt As String = ""
        Dim Ulica As String = ""
        Dim Dom As String = ""
        Dim Korpus As String = ""
        Dim Ofis As String = ""
        Dim RegNum As String = ""
        Dim RegDate As String = ""
        Dim Inn As String = ""
        ' Переменная для описания ошибки при вызове подпрограмм и функций
        Dim strErr As String = ""
        Dim sbRows As New System.Text.StringBuilder

        ' Each reader array starts with one element. After a successful read, the code treats
        ' UBound of the array as the row count: rows sit at indices 0 to UBound-1 and nRec is
        ' UBound. Three rows therefore mean UBound 3, loop indices 0, 1, 2 and nRec="3".
        Dim D101(0) As String
        Dim D102(0) As String
        Dim D103(0) As String
        Dim D146(0) As String

        'Дата создания файла
        Dim RepDate As String = ""
        Dim DateDkS As String = ""
        Dim DateDkDo As String = ""
        Dim N_Dk As String = ""
        Dim VidValuta As String = ""
        Dim SummDk As String = ""
        Dim PoluchatelDenegStr As String = ""
        Dim sD110 As String = ""
        Dim sD111 As String = ""
        Dim sD112 As String = ""

        Dim NPP(0) As String
        Dim DateTr(0) As String
        Dim N_Tr(0) As String
        Dim DateOperTr(0) As String
        Dim NOperTr(0) As String

        Dim DateSS(0) As String
        Dim DateSDo(0) As String
        Dim NPP_Per(0) As String
        Dim NZayPer(0) As String
        Dim DDalePer(0) As String

        Dim N_ModS(0) As String
        Dim DateModS(0) As String
        Dim BukvaValuta(0) As String
        Dim NewSumm(0) As String
        Dim TypeMod(0) As String

        'Номер паспорта
        Dim NumPasport0 As String = ""
        Dim sD127 As String = ""
        Dim sD128 As String = ""
        Dim sD129 As String = ""
        Dim sD130 As String = ""
        Dim sD131 As String = ""
        Dim sD132 As String = ""
        Dim sD133 As String = ""
        Dim sF133 As String = ""
        Dim sF134 As String = ""
        Dim sF135 As String = ""
        Dim SerDoc As String = ""
        Dim NumDoc As String = ""

        Dim SRokS(0) As String
        Dim SRokDo(0) As String
        Dim FSRokDo(0) As String
        Dim SumSRokDo(0) As String
        Dim FSumSRok(0) As String
        Dim Tr_Comm(0) As String
        Dim Tr_Proc(0) As String

        Dim InvestStr As String = ""
        Dim SumStr As String = ""

        Dim N_Stroki(0) As String
        Dim DFinZ(0) As String
        Dim SummZayavPr(0) As String
        Dim VidValutaZaim(0) As String
        Dim NazResZaim(0) As String

        Dim Priznak_L As String = ""
        Dim ResidentN As String = ""
        Dim SubjectN As String = ""
        Dim RajonN As String = ""
        Dim GorodN As String = ""
        Dim NPunktN As String = ""
        Dim UlicaN As String = ""
        Dim DomN As String = ""
        Dim KorpusN As String = ""
        Dim OfisN As String = ""
        Dim RegNumN As String = ""
        Dim RegDateN As String = ""
        Dim InnN As String = ""
        Dim DocNum As String = ""
        Dim DocDate As String = ""
        Dim Code_Country As String = ""

        Dim FullNameNerezident(0) As String
        Dim SubjectNerez(0) As String
        Dim RajonNerez(0) As String
        Dim GorodNerez(0) As String

        Dim sKBPr1 As String = ""
        Dim sKBDate1 As String = ""

        Dim VidOper(0) As String
        Dim DateOper(0) As String
        Dim NDok(0) As String
        Dim PlanDate(0) As String
        Dim Sum_Valuta(0) As String
        Dim CodeValuta_PS(0) As String
        Dim Sum_Spis(0) As String
        Dim Code_Prichina(0) As String
        Dim Name_Prichina(0) As String
        Dim TranshComis(0) As String
        Dim Spis_VO(0) As String
        Dim Spis_VO_Note(0) As String
        Dim TranshComisR(0) As String
        Dim TranshProc(0) As String
        Dim TranshProcR(0) As String
        Dim Sum_Prov(0) As String
        Dim PrS_D213(0) As String
        Dim PrS_M(0) As String
        Dim nPS(0) As String
        Dim regn_m(0) As String
        Dim date_m(0) As String

        Dim NomD(0) As String
        Dim DateNomD(0) As String
        Dim DateDoc_D(0) As String
        Dim NomValutaD(0) As String
        Dim PlanDate_D(0) As String
        Dim DateValutaD(0) As String
        Dim VidValutaD(0) As String
        Dim TypeSpis(0) As String
        Dim ReservSumm(0) As String
        Dim PrS_D(0) As String
        Dim PS_Nom_d(0) As String
        Dim RegnR(0) As String
        Dim DateReg(0) As String

        Dim DateISCS As String = ""

        Dim NPP_Zad(0) As String
        Dim DateOst(0) As String
        Dim N_Dk_Zad(0) As String
        Dim DateDk_Zad(0) As String
        Dim Sum_Ost(0) As String
        Dim SSP_Tek(0) As String

        Dim A01(0) As String
        Dim A02(0) As String
        Dim A03(0) As String
        Dim A04(0) As String
        Dim A05(0) As String
        Dim A06(0) As String
        Dim A07(0) As String
        Dim A08(0) As String
        Dim A09(0) As String
        Dim A10(0) As String

        Dim K01(0) As String
        Dim K02(0) As String
        Dim K03(0) As String
        Dim K04(0) As String
        Dim K05(0) As String
        Dim K06(0) As String
        Dim K07(0) As String
        Dim K08(0) As String
        Dim K09(0) As String
        Dim K10(0) As String

        ' Holds the whole R5 section. It stays empty unless is_ChangeValue, and then it wraps
        ' tables 13 and 14.
        Dim resVBK_V_Info As String = ""

        ' These hold reader return codes. For the table readers 0 means rows were read, and -4 and
        ' -16 are mapped per table, some treating -4 as an empty table and others as fatal. Any
        ' other value matches no branch, leaves that table as an empty string, and lets generation
        ' continue.
        Dim Type_D As Integer
        Dim resultReadPartnerInfo As Integer
        Dim resultReadTranshInfo As Integer
        Dim resultReadPS_PereInfo As Integer
        Dim resultReadPS_ModInfo As Integer
        Dim resultReadGrafVozvrInfo As Integer
        Dim resultReadZaimInfo As Integer
        Dim result_Read_PS_THIRD_PARTY As Integer
        Dim resultReadOplataKR_Info As Integer
        Dim resultreadPD_KR_Info As Integer
        Dim resultReadZadolInfo As Integer
        Dim resultVBK_V_I_Info As Integer
        '------------------------------------------------------------------------------------------------------------
        ' наименование таблицы для сверки
        Dim Table1_Name As String
        '------------------------------------------------------------------------------------------------------------

        Table1_Name = "vbk_kr6"

        '  Проверка наличия файла и его создание
        sFullNameFile = sPathToFile & "\" & sNameFile
        ' Any earlier file with this name is deleted first. A missing file or a failed delete
        ' raises an error that the empty Catch discards; FileOpen in Output mode then creates or
        ' truncates the file anyway.
        Try
            Kill(sFullNameFile)
        Catch ex
        End Try

        '  Определяем номер файла
        file_num = FreeFile()

        '  Открытие файла
        Try
            ' If the file cannot be created or opened, a message box shows the path and the
            ' exception text and -4 is returned. Nothing has been written and there is no handle
            ' to close.
            FileOpen(file_num, sFullNameFile, OpenMode.Output)
        Catch ex
            '  Ошибка открытия файла
            err_code = -4
            MsgBox("Ошибка создания и открытия файла" & vbCrLf & _
                    sFullNameFile & vbCrLf & vbCrLf & ex.Message, _
                    MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return err_code
        End Try

        '  Формирование файла
        Try
            ' The prolog declares windows-1251. The conversion after FileClose treats the written
            ' bytes as Encoding.Default and rewrites them as code page 1251, so the content
            ' matches this declaration.
            Print(file_num, "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "windows-1251" & Chr(34) & "?>" & vbCrLf)
            ' The stylesheet reference and the RepType element in the header both come from
            ' Table1_Name, so changing that value changes both.
            Print(file_num, "<?xml-stylesheet type=" & Chr(34) & "text/xsl" & Chr(34) & " href=" & Chr(34) & Table1_Name & ".xsl" & Chr(34) & "?>" & vbCrLf)
            ' TRANSPORT stays open here and is closed only by the final Print after the body.
            ' Every failure path after this point therefore hands an unterminated file to
            ' FileCloseKill.
            Print(file_num, "<TRANSPORT verspo=" & Chr(34) & gASVKB_FullName & Chr(34) & ">" & vbCrLf)

            '  ------------------------------------------------------------------------------------------------------------
            Type_D = ReadInfoFromUK(intRESIDENT_ID, _
                                    intPS_ID, _
                                    strErr, _
                                    RepDate, _
                                    Resident, Subject, Rajon, Gorod, NPunkt, Ulica, Dom, _
                                    Korpus, Ofis, RegNum, RegDate, Inn, _
                                    ResidentN, SubjectN, RajonN, GorodN, NPunktN, UlicaN, DomN, _
                                    KorpusN, OfisN, RegNumN, RegDateN, InnN, DocNum, DocDate, _
                                    NumPasport0, _
                                    NameBank, _
                                    DateDkS, DateDkDo, N_Dk, VidValuta, SummDk, PoluchatelDenegStr, _
                                    sD110, sD111, sD112, _
                                    sD127, sD128, sD129, sD130, sD131, _
                                    sD132, sD133, _
                                    SerDoc, NumDoc, _
                                    InvestStr, SumStr, _
                                    "", "", _
                                    sKBPr1, sKBDate1, _
                                    Priznak_L, Code_Country, _
                                    sF133, sF134, sF135)

            ' 0 - чтение выполнено успешно
            Select Case Type_D
                ' ReadInfoFromUK fills every scalar used by the resident block, tables 2, 6 and 7,
                ' Razdel8, GR11/GR12, Invest, Sum, the KB elements and the header. Its codes map
                ' -4 to -100, -8 to -310, -16 to -110 and -32 to -330, and only 0 lets generation
                ' continue.
                Case -4
                    '   Ошибка при чтении основных характеристик паспорта
                    err_code = -100
                    GoTo err_
                Case -8
                    '   Есть распоряжения, не проверенные в контроле
                    err_code = -310
                    GoTo err_
                Case -16
                    '   Тип таблицы формирователя и счета не совпадают 
                    err_code = -110
                    GoTo err_
                Case 0
                    '   Получение реквизитов для формирования корешков
                Case -32
                    'Истекла доверенность
                    err_code = -330
                    GoTo err_
                ' Any other code, positive ones included, becomes the function's result unchanged.
                Case Else
                    '   Ошибка при чтении информации из таблиц БД
                    err_code = Type_D
                    GoTo err_
            End Select
            '  ------------------------------------------------------------------------------------------------------------
            sResident = ""
            ' The resident's address and registration data are written as plain elements, without
            ' a Rec wrapper or len marker.
            sResident = "<Resident>" & Resident & "</Resident>" & vbCrLf & _
                    "<Subject>" & Subject & "</Subject>" & vbCrLf & _
                    "<Rajon>" & Rajon & "</Rajon>" & vbCrLf & _
                    "<Gorod>" & Gorod & "</Gorod>" & vbCrLf & _
                    "<NPunkt>" & NPunkt & "</NPunkt>" & vbCrLf & _
                    "<Ulica>" & Ulica & "</Ulica>" & vbCrLf & _
                    "<Dom>" & Dom & "</Dom>" & vbCrLf & _
                    "<Korpus>" & Korpus & "</Korpus>" & vbCrLf & _
                    "<Ofis>" & Ofis & "</Ofis>" & vbCrLf & _
                    "<RegNum>" & RegNum & "</RegNum>" & vbCrLf & _
                    "<RegDate>" & RegDate & "</RegDate>" & vbCrLf & _
                    "<Inn>" & Inn & "</Inn>"

            Rec1 = ""
            Table1 = ""
            ' Partner data comes back as the four arrays D101, D102, D103 and D146, which are read
            ' with the same index. The last argument is passed as Nothing.
            resultReadPartnerInfo = ReadPartnerInfo_138I_XML(intRESIDENT_ID, _
                                                 intPS_ID, _
                                                 D101, _
                                                 D102, _
                                                 D103, _
                                                 strErr, _
                                                 D146, _
                                                 Nothing)

            ' Unlike most tables, -4 here is fatal (-200) and there is no empty-table branch. A
            ' result other than -4, -16 or 0 leaves Table1 as an empty string and generation
            ' continues.
            Select Case resultReadPartnerInfo

                Case -4
                    'Ошибка при чтении информации
                    err_code = -200
                    GoTo err_
                Case -16
                    '   Ошибки при проверке реквизитов приложений
                    err_code = -210
                    GoTo err_
                Case 0
                    '   Наличие приложений выполнено успешно
                    For N_C = 0 To UBound(D101) - 1
                        Rec1 = ""
                        ' Each record gets a 1-based RecID, so index 0 becomes RecID 1, plus a
                        ' len="&&&" placeholder. The record goes through
                        ' InsertLenBlock_P364_PS_XML on its own before it is appended, so the
                        ' later table-level call receives records that are already processed.
                        Rec1 = "<Rec RecID=" & Chr(34) & CStr(N_C + 1) & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbCrLf & _
                                "<D101" & ">" & D101(N_C) & "</D101>" & vbCrLf & _
                                "<D102>" & D102(N_C) & "</D102>" & vbCrLf & _
                                "<D103>" & D103(N_C) & "</D103>" & vbCrLf & _
                                "<D146>" & D146(N_C) & "</D146>" & vbCrLf & _
                                "</Rec>"
                        Rec1 = InsertLenBlock_P364_PS_XML(Rec1) + vbCrLf
                        Table1 = Table1 & Rec1
                    Next
                    ' The table wrapper is built around the finished records and then processed
                    ' itself. Keep this order, records first and wrapper second, whenever a table
                    ' is restructured. nRec is UBound(D101), the row count.
                    Table1 = "<Table1 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & CStr(UBound(D101)) & Chr(34) & ">" & vbCrLf & _
                                Table1 & _
                            "</Table1>"
                    Table1 = InsertLenBlock_P364_PS_XML(Table1)
            End Select
            'Таблица 2
            Table2 = ""
            ' Table 2 always has exactly one record, built from contract fields returned by
            ' ReadInfoFromUK, so its RecID and nRec are the literal 1.
            Table2 = "<Rec RecID=" & Chr(34) & "1" & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbCrLf & _
                 "<D104" & ">" & DateDkS & "</D104>" & vbCrLf & _
                 "<D105>" & DateDkDo & "</D105>" & vbCrLf & _
                 "<D106>" & N_Dk & "</D106>" & vbCrLf & _
                 "<D107>" & VidValuta & "</D107>" & vbCrLf & _
                 "<D108>" & SummDk & "</D108>" & vbCrLf & _
                 "<D109>" & PoluchatelDenegStr & "</D109>" & vbCrLf & _
                 "<D110>" & sD110 & "</D110>" & vbCrLf & _
                 "<D111>" & sD111 & "</D111>" & vbCrLf & _
                 "<D112>" & sD112 & "</D112>" & vbCrLf & _
                 "</Rec>"
            Table2 = InsertLenBlock_P364_PS_XML(Table2) + vbCrLf
            Table2 = "<Table2 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "1" & Chr(34) & ">" & vbCrLf & _
                        Table2 & _
                 "</Table2>"
            Table2 = InsertLenBlock_P364_PS_XML(Table2)

            '---ЗАПОЛНЯЕМ ТАБЛИЦУ-3 РАЗДЕЛА-1 БЛАНКА ДКП
            Rec3 = ""
            Table3 = ""
            resultReadTranshInfo = ReadTranshInfo_138I_XML(intRESIDENT_ID, intPS_ID, _
                                            NPP, _
                                            DateTr, _
                                            N_Tr, _
                                            DateOperTr, NOperTr, strErr)
            ' For this reader -4 means no tranche rows and produces an empty Table3 with nRec 0,
            ' while -16 aborts with -600.
            Select Case resultReadTranshInfo
                Case -16
                    'Ошибка при чтении информации
                    err_code = -600
                    GoTo err_
                Case -4
                    Table3 = "<Table3 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbCrLf & _
                               "</Table3>"
                    Table3 = InsertLenBlock_P364_PS_XML(Table3)
                Case 0
                    ' A zero row count skips the loop and writes a Table3 with nRec 0 and no
                    ' records, the same shape as the -4 branch.
                    For N_C = 0 To UBound(NPP) - 1
                        Rec3 = ""
                        Rec3 = "<Rec RecID=" & Chr(34) & CStr(N_C + 1) & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbCrLf & _
                                "<D113" & ">" & NPP(N_C) & "</D113>" & vbCrLf & _
                                "<D114>" & DateTr(N_C) & "</D114>" & vbCrLf & _
                                "<D115>" & N_Tr(N_C) & "</D115>" & vbCrLf & _
                                "<D116>" & DateOperTr(N_C) & "</D116>" & vbCrLf & _
                                "<D117>" & NOperTr(N_C) & "</D117>" & vbCrLf & _
                                "</Rec>"
                        Rec3 = InsertLenBlock_P364_PS_XML(Rec3) + vbCrLf

                        Table3 = Table3 & Rec3
                    Next
                    Table3 = "<Table3 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & CStr(UBound(NPP)) & Chr(34) & ">" & vbCrLf & _
                                Table3 & _
                            "</Table3>"
                    Table3 = InsertLenBlock_P364_PS_XML(Table3)
            End Select

            Rec4 = ""
            Table4 = ""
            ' This reader, like those for tables 5, 10, 11 and 12, receives sD_CALC. An omitted
            ' calculation date is passed on as an empty string.
            resultReadPS_PereInfo = ReadPS_PerevodInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, _
                                            DateSS, _
                                            DateSDo, _
                                            NPP_Per, _
                                            NZayPer, _
                                            DDalePer, strErr)
            ' Here both -4 (giving -400) and -16 (giving -410) abort. There is no empty-table
            ' branch, so Table4 can only be empty through an unmatched code.
            Select Case resultReadPS_PereInfo
                Case -4
                    'Ошибка при чтении информации
                    err_code = -400
                    GoTo err_
                Case -16
                    err_code = -410
                    GoTo err_
                Case 0
                    For N_C = 0 To UBound(DateSS) - 1
                        Rec4 = ""
                        Rec4 = "<Rec RecID=" & Chr(34) & CStr(N_C + 1) & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbCrLf & _
                                "<D118" & ">" & DateSS(N_C) & "</D118>" & vbCrLf & _
                                "<D119>" & DateSDo(N_C) & "</D119>" & vbCrLf & _
                                "<D120>" & NPP_Per(N_C) & "</D120>" & vbCrLf & _
                                "<D121>" & NZayPer(N_C) & "</D121>" & vbCrLf & _
                                "<D122>" & DDalePer(N_C) & "</D122>" & vbCrLf & _
                                "</Rec>"
                        Rec4 = InsertLenBlock_P364_PS_XML(Rec4) + vbCrLf

                        Table4 = Table4 & Rec4
                    Next
                    Table4 = "<Table4 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & CStr(UBound(DateSS)) & Chr(34) & ">" & vbCrLf & _
                                Table4 & _
                            "</Table4>"
                    Table4 = InsertLenBlock_P364_PS_XML(Table4)
                    ' DateISCS takes the D121 value of the last row (index UBound-1) and later
                    ' becomes the report date of table 12. With a zero row count the index is -1,
                    ' and the resulting exception ends in the write-failure path, which returns
                    ' -10.
                    DateISCS = NZayPer(UBound(NZayPer) - 1)

            End Select

            Rec5 = ""
            Table5 = ""
            resultReadPS_ModInfo = ReadPS_ModInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, _
                                            N_ModS, _
                                            DateModS, _
                                            BukvaValuta, _
                                            NewSumm, _
                                            TypeMod, strErr)
            Select Case resultReadPS_ModInfo
                Case -16
                    'Ошибка при чтении информации
                    err_code = -500
                    GoTo err_
                Case -4
                    Table5 = "<Table5 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbCrLf & _
                               "</Table5>"
                    Table5 = InsertLenBlock_P364_PS_XML(Table5)
                Case 0
                    For N_C = 0 To UBound(N_ModS) - 1
                        ' tip is declared inside the loop and reset for each row, so a tip
                        ' attribute from one row never carries into the next.
                        Dim tip As String = ""

                        Dim dtD119 As String
                        Dim dtModS As String
                        ' The tip attribute is added only when the regulation type's numeric value
                        ' is at least 4 and the DateModS change date, compared as a
                        ' FormatDateForEqual string, is on or after a fixed cutoff. Otherwise tip
                        ' stays empty and the Rec has no tip attribute.
                        If CInt(low) >= 4 And BCCAS.Common.FormatDateForEqual(DateModS(N_C)) >= BCCAS.Common.FormatDateForEqual("01.10.2013") Then
                            '== #A000 ==================================================================================================
                            If is_ChangeValue = True Then
                                ' Type 4 can be appended only in the extended layout, and only
                                ' when both NewSumm and the contract end date DateDkDo are
                                ' non-blank.
                                If NewSumm(N_C).Trim.Length > 0 And DateDkDo.Trim.Length > 0 Then
                                    ' Both values are read as dd.MM.yyyy text and rearranged into
                                    ' yyyyMMdd, so plain string comparison orders them by date;
                                    ' DD.MM.YYYY becomes YYYYMMDD. A value shorter than 10
                                    ' characters makes Substring throw, which ends in the -10
                                    ' path.
                                    dtD119 = NewSumm(N_C).Substring(6, 4) + NewSumm(N_C).Substring(3, 2) + NewSumm(N_C).Substring(0, 2)
                                    dtModS = DateDkDo.Substring(6, 4) + DateDkDo.Substring(3, 2) + DateDkDo.Substring(0, 2)

                                    ' Type 4 is added when the NewSumm date lies after the fixed
                                    ' cutoff and the contract end date lies before it. A date
                                    ' equal to the cutoff satisfies neither comparison.
                                    If dtD119 > "20180414" And dtModS < "20180414" Then
                                        ' The code is appended to any existing list, so an empty
                                        ' TypeMod becomes "4" and "1" becomes "1,4". The array
                                        ' element itself changes, so the tip built next carries
                                        ' the new value.
                                        TypeMod(N_C) &= IIf(TypeMod(N_C).Trim.Length > 0, ",4", "4")
                                    End If
                                End If
                            End If
                            '== #A000 ==================================================================================================
                            tip = String.Format(" tip=""{0}""", TypeMod(N_C))
                        End If

                        Rec5 = ""
                        ' tip is inserted after the len placeholder inside the opening Rec tag, so
                        ' InsertLenBlock_P364_PS_XML receives it as part of the record text.
                        Rec5 = "<Rec RecID=" & Chr(34) & CStr(N_C + 1) & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & tip & ">" & vbCrLf & _
                                "<D123" & ">" & N_ModS(N_C) & "</D123>" & vbCrLf & _
                                "<D124>" & DateModS(N_C) & "</D124>" & vbCrLf & _
                                "<D125>" & BukvaValuta(N_C) & "</D125>" & vbCrLf & _
                                "<D126>" & NewSumm(N_C) & "</D126>" & vbCrLf & _
                                "</Rec>"
                        Rec5 = InsertLenBlock_P364_PS_XML(Rec5) + vbCrLf

                        Table5 = Table5 & Rec5

                    Next
                    Table5 = "<Table5 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & CStr(UBound(N_ModS)) & Chr(34) & ">" & vbCrLf & _
                                Table5 & _
                             "</Table5>"
                    Table5 = InsertLenBlock_P364_PS_XML(Table5)

            End Select

            Pasport0 = ""
            ' Pasport0 is a plain element holding NumPasport0 from ReadInfoFromUK, with no len
            ' marker.
            Pasport0 = "<Pasport0" & ">" & NumPasport0 & "</Pasport0>"

            T_Nerez = ""
            ' Tables 6 and 7 are single-record tables built, like table 2, from ReadInfoFromUK
            ' scalars. Each is processed record first, then wrapper.
            T_Nerez = "<Rec RecID=" & Chr(34) & "1" & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbCrLf & _
                    "<D127" & ">" & sD127 & "</D127>" & vbCrLf & _
                    "<D128>" & sD128 & "</D128>" & vbCrLf & _
                    "<D129>" & sD129 & "</D129>" & vbCrLf & _
                    "<D130>" & sD130 & "</D130>" & vbCrLf & _
                    "<D131>" & sD131 & "</D131>" & vbCrLf & _
                    "</Rec>"
            T_Nerez = InsertLenBlock_P364_PS_XML(T_Nerez) + vbCrLf
            T_Nerez = "<Table6 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "1" & Chr(34) & ">" & vbCrLf & _
                        T_Nerez & _
                      "</Table6>"
            T_Nerez = InsertLenBlock_P364_PS_XML(T_Nerez)

            ResidNerez = ""
            ' This record mixes D and F element names. The sequence D132, D133, F133, F134, F135
            ' is the order written to the file.
            ResidNerez = "<Rec RecID=" & Chr(34) & "1" & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbCrLf & _
                    "<D132" & ">" & sD132 & "</D132>" & vbCrLf & _
                    "<D133>" & sD133 & "</D133>" & vbCrLf & _
                    "<F133>" & sF133 & "</F133>" & vbCrLf & _
                    "<F134>" & sF134 & "</F134>" & vbCrLf & _
                    "<F135>" & sF135 & "</F135>" & vbCrLf & _
                    "</Rec>"
            ResidNerez = InsertLenBlock_P364_PS_XML(ResidNerez) + vbCrLf
            ResidNerez = "<Table7 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "1" & Chr(34) & ">" & vbCrLf & _
                        ResidNerez & _
                         "</Table7>"

            ResidNerez = InsertLenBlock_P364_PS_XML(ResidNerez)


            '---ОПЛАТА КОМИССИОННОГО ВОЗНАГРАЖДЕНИЯ БАНКА ФОНДИРОВАНИЕ --
            sGr12 = ""
            ' GR11 and GR12 carry SerDoc and NumDoc from ReadInfoFromUK as plain elements without
            ' len markers.
            sGr12 = "<GR11>" & SerDoc & "</GR11>" & vbCrLf & _
                    "<GR12>" & NumDoc & "</GR12>"

            Rec8 = ""
            Table8 = ""

            resultReadGrafVozvrInfo = ReadGrafVozvrInfo_138I_XML(intRESIDENT_ID, intPS_ID, _
                                                       SRokS, _
                                                       SRokDo, _
                                                       FSRokDo, _
                                                       SumSRokDo, _
                                                       FSumSRok, _
                                                       Tr_Comm, _
                                                       Tr_Proc, strErr)
            ' For the repayment schedule, -16 aborts with -700 and -4 produces an empty Table8
            ' with nRec 0.
            Select Case resultReadGrafVozvrInfo
                Case -16
                    'Ошибка при чтении информации
                    err_code = -700
                    GoTo err_
                Case -4
                    Table8 = "<Table8 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbCrLf & _
                               "</Table8>"
                    Table8 = InsertLenBlock_P364_PS_XML(Table8)
                Case 0
                    ' All seven schedule arrays are read with the same index, so each must hold at
                    ' least UBound(SRokS) rows.
                    For N_C = 0 To UBound(SRokS) - 1
                        Rec8 = ""
                        Rec8 = "<Rec RecID=" & Chr(34) & CStr(N_C + 1) & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbCrLf & _
                                "<D134" & ">" & SRokS(N_C) & "</D134>" & vbCrLf & _
                                "<D135>" & SRokDo(N_C) & "</D135>" & vbCrLf & _
                                "<D136>" & FSRokDo(N_C) & "</D136>" & vbCrLf & _
                                "<D137>" & SumSRokDo(N_C) & "</D137>" & vbCrLf & _
                                "<D138>" & FSumSRok(N_C) & "</D138>" & vbCrLf & _
                                "<D139>" & Tr_Comm(N_C) & "</D139>" & vbCrLf & _
                                "<D140>" & Tr_Proc(N_C) & "</D140>" & vbCrLf & _
                                "</Rec>"
                        Rec8 = InsertLenBlock_P364_PS_XML(Rec8) + vbCrLf
                        Table8 = Table8 & Rec8
                    Next
                    Table8 = "<Table8 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & CStr(UBound(SRokS)) & Chr(34) & ">" & vbCrLf & _
                                        Table8 & _
                             "</Table8>"
                    Table8 = InsertLenBlock_P364_PS_XML(Table8)
            End Select


            ' Invest and Sum are plain elements filled from ReadInfoFromUK.
            Invest = "<Invest" & ">" & InvestStr & "</Invest>"
            Summ = "<Sum" & ">" & SumStr & "</Sum>"

            Rec9 = ""
            Table9 = ""

            resultReadZaimInfo = ReadZaimInfo_138I_XML(intRESIDENT_ID, intPS_ID, _
                                                       N_Stroki, _
                                                       DFinZ, _
                                                       SummZayavPr, _
                                                       VidValutaZaim, _
                                                       NazResZaim, strErr)
            ' For the loan reader, -16 aborts with -800 and -4 produces an empty Table9 with nRec
            ' 0.
            Select Case resultReadZaimInfo
                Case -16
                    'Ошибка при чтении информации
                    err_code = -800
                    GoTo err_
                Case -4
                    Table9 = "<Table9 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbCrLf & _
                               "</Table9>"
                    Table9 = InsertLenBlock_P364_PS_XML(Table9)
                Case 0
                    For N_C = 0 To UBound(N_Stroki) - 1
                        Rec9 = ""
                        Rec9 = "<Rec RecID=" & Chr(34) & CStr(N_C + 1) & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbCrLf & _
                                "<D141" & ">" & N_Stroki(N_C) & "</D141>" & vbCrLf & _
                                "<D142>" & DFinZ(N_C) & "</D142>" & vbCrLf & _
                                "<D143>" & SummZayavPr(N_C) & "</D143>" & vbCrLf & _
                                "<D144>" & VidValutaZaim(N_C) & "</D144>" & vbCrLf & _
                                "<D145>" & NazResZaim(N_C) & "</D145>" & vbCrLf & _
                                "</Rec>"
                        Rec9 = InsertLenBlock_P364_PS_XML(Rec9) + vbCrLf
                        Table9 = Table9 & Rec9
                    Next
                    Table9 = "<Table9 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & CStr(UBound(N_Stroki)) & Chr(34) & ">" & vbCrLf & _
                                Table9 & _
                             "</Table9>"
                    Table9 = InsertLenBlock_P364_PS_XML(Table9)
            End Select

            '== #A000 ==================================================================================================
            Razdel8 = ""
            ' Razdel8 is written as a bare empty element only when every one of these sixteen
            ' fields is blank after trimming. If any one has content, all sixteen are written,
            ' blanks included, inside a single Rec.
            If Priznak_L.Trim.Length = 0 And _
                ResidentN.Trim.Length = 0 And _
                SubjectN.Trim.Length = 0 And _
                RajonN.Trim.Length = 0 And _
                GorodN.Trim.Length = 0 And _
                NPunktN.Trim.Length = 0 And _
                UlicaN.Trim.Length = 0 And _
                DomN.Trim.Length = 0 And _
                KorpusN.Trim.Length = 0 And _
                OfisN.Trim.Length = 0 And _
                RegNumN.Trim.Length = 0 And _
                RegDateN.Trim.Length = 0 And _
                InnN.Trim.Length = 0 And _
                DocNum.Trim.Length = 0 And _
                DocDate.Trim.Length = 0 And _
                Code_Country.Trim.Length = 0 Then

                Razdel8 = "<Razdel8>" & vbCrLf & _
                    "</Razdel8>"
            Else
                ' This Rec has no RecID. Only the record passes through
                ' InsertLenBlock_P364_PS_XML; the enclosing Razdel8 element gets no len attribute
                ' and is not processed.
                Razdel8 = "<Rec len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbCrLf & _
                     "<Priznak_L>" & Priznak_L & "</Priznak_L>" & vbCrLf & _
                     "<ResidentN>" & ResidentN & "</ResidentN>" & vbCrLf & _
                     "<SubjectN>" & SubjectN & "</SubjectN>" & vbCrLf & _
                     "<RajonN>" & RajonN & "</RajonN>" & vbCrLf & _
                     "<GorodN>" & GorodN & "</GorodN>" & vbCrLf & _
                     "<NPunktN>" & NPunktN & "</NPunktN>" & vbCrLf & _
                     "<UlicaN>" & UlicaN & "</UlicaN>" & vbCrLf & _
                     "<DomN>" & DomN & "</DomN>" & vbCrLf & _
                     "<KorpusN>" & KorpusN & "</KorpusN>" & vbCrLf & _
                     "<OfisN>" & OfisN & "</OfisN>" & vbCrLf & _
                     "<RegNumN>" & RegNumN & "</RegNumN>" & vbCrLf & _
                     "<RegDateN>" & RegDateN & "</RegDateN>" & vbCrLf & _
                     "<InnN>" & InnN & "</InnN>" & vbCrLf & _
                     "<DocNum>" & DocNum & "</DocNum>" & vbCrLf & _
                     "<DocDate>" & DocDate & "</DocDate>" & vbCrLf & _
                     "<Code_Country>" & Code_Country & "</Code_Country>" & vbCrLf & _
                     "</Rec>"
                Razdel8 = InsertLenBlock_P364_PS_XML(Razdel8) + vbCrLf

                Razdel8 = "<Razdel8>" & vbCrLf & _
                    Razdel8 & _
                    "</Razdel8>"


            End If
            '== A000 ==================================================================================================

            '== #A000 ==================================================================================================
            RecR9 = ""
            Razdel9 = ""

            ' Third-party data fills Razdel9. -16 aborts with -550, and -4 produces an empty
            ' Razdel9 with nRec 0.
            result_Read_PS_THIRD_PARTY = Read_PS_THIRD_PARTY(intRESIDENT_ID, intPS_ID, _
                                                             FullNameNerezident, _
                                                             SubjectNerez, _
                                                             RajonNerez, _
                                                             GorodNerez, strErr)
            Select Case result_Read_PS_THIRD_PARTY
                Case -16
                    'Ошибка при чтении информации 
                    err_code = -550
                    GoTo err_
                Case -4
                    Razdel9 = "<Razdel9 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbCrLf & _
                              "</Razdel9>"
                    Razdel9 = InsertLenBlock_P364_PS_XML(Razdel9)
                Case 0
                    For N_C = 0 To UBound(FullNameNerezident) - 1
                        RecR9 = ""
                        RecR9 = "<Rec RecID=" & Chr(34) & CStr(N_C + 1) & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & ">" & vbCrLf & _
                               "<D147" & ">" & FullNameNerezident(N_C) & "</D147>" & vbCrLf & _
                               "<D148>" & SubjectNerez(N_C) & "</D148>" & vbCrLf & _
                               "<D149>" & RajonNerez(N_C) & "</D149>" & vbCrLf & _
                               "<D150>" & GorodNerez(N_C) & "</D150>" & vbCrLf & _
                                "</Rec>"
                        RecR9 = InsertLenBlock_P364_PS_XML(RecR9) + vbCrLf
                        Razdel9 = Razdel9 & RecR9
                    Next
                    Razdel9 = "<Razdel9 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & CStr(UBound(FullNameNerezident)) & Chr(34) & ">" & vbCrLf & _
                                 Razdel9 & _
                             "</Razdel9>"
                    Razdel9 = InsertLenBlock_P364_PS_XML(Razdel9)
            End Select
            '== A000 ==================================================================================================

            KBPr1 = "<KBPr1>" & sKBPr1 & "</KBPr1>" & vbCrLf & _
                 "<KBDate1>" & sKBDate1 & "</KBDate1>"


            Rec10 = ""
            Table10 = ""
            ' The payment reader returns twenty-one arrays with matching indices. The last two,
            ' regn_m and date_m, are written as attributes of each Rec rather than as elements.
            resultReadOplataKR_Info = Read_OplataKRInfo_181I_6663U_XML(intRESIDENT_ID, intPS_ID, sD_CALC, _
                                             VidOper, _
                                             DateOper, _
                                             NDok, _
                                             PlanDate, _
                                             Sum_Valuta, _
                                             CodeValuta_PS, _
                                             Sum_Spis, _
                                             Code_Prichina, _
                                             Name_Prichina, _
                                             TranshComis, _
                                             Spis_VO, _
                                             Spis_VO_Note, _
                                             TranshComisR, _
                                             TranshProc, _
                                             TranshProcR, _
                                             Sum_Prov, _
                                             PrS_D213, _
                                             PrS_M, _
                                             nPS, _
                                             regn_m, date_m, _
                                             strErr)
            'Table10
            'Исправление по обращению №4608804
            Dim _DateOper As String, _Note As String, PrS_M_R As String
            ' For payments, -16 aborts with -900 and -4 produces an empty Table10 with nRec 0.
            Select Case resultReadOplataKR_Info
                Case -16
                    'Ошибка при чтении информации 
                    err_code = -900
                    GoTo err_
                Case -4
                    Table10 = "<Table10 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbCrLf & _
                              "</Table10>"
                    Table10 = InsertLenBlock_P364_PS_XML(Table10)
                Case 0
                    ' sbRows is shared by tables 10 and 11, so it is cleared before each use.
                    ' Without the clear, table 11 would also contain table 10's records.
                    sbRows.Clear()

                    For N_C = 0 To UBound(VidOper) - 1
                        ' The operation date is rearranged from dd.MM.yyyy into yyyyMMdd so it can
                        ' be compared with dtCheck as a string. A DateOper shorter than 10
                        ' characters throws and ends in the -10 path.
                        _DateOper = DateOper(N_C).Substring(6, 4) + DateOper(N_C).Substring(3, 2) + DateOper(N_C).Substring(0, 2)

                        _Note = ""
                        ' D210 is empty when Spis_VO is empty. Operations on or after dtCheck use
                        ' only the note, even when it is empty. Earlier operations use
                        ' "code(note)" when a note exists and the bare code when not. Example:
                        ' code X with note Y gives "Y" from the cutoff on and "X(Y)" before it.
                        If Spis_VO(N_C) <> "" Then
                            If _DateOper >= dtCheck Then
                                _Note = Spis_VO_Note(N_C)
                            ElseIf Spis_VO_Note(N_C) <> "" Then
                                _Note = Spis_VO(N_C) & "(" & Spis_VO_Note(N_C) & ")"
                            Else
                                _Note = Spis_VO(N_C)
                            End If
                        End If

                        PrS_M_R = ""
                        ' D214 is filled only when PrS_M differs from the row's currency code
                        ' written as D205; equal or empty values give an empty D214. Example:
                        ' PrS_M "A" with D205 "B" writes "A", and with D205 "A" writes nothing.
                        If PrS_M(N_C) <> "" Then
                            If PrS_M(N_C) <> CodeValuta_PS(N_C) Then
                                PrS_M_R = PrS_M(N_C)
                            Else
                                PrS_M_R = ""
                            End If
                        End If

                        Rec10 = ""
                        ' The Rec tag carries date and regn0 attributes from date_m and regn_m,
                        ' placed after the len placeholder.
                        Rec10 = "<Rec RecID=" & Chr(34) & CStr(N_C + 1) & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & " date=""" & date_m(N_C) & """ regn0=""" & regn_m(N_C) & """>" & vbCrLf & _
                            "<D201" & ">" & VidOper(N_C) & "</D201>" & vbCrLf & _
                            "<D202>" & DateOper(N_C) & "</D202>" & vbCrLf & _
                            "<D203>" & NDok(N_C) & "</D203>" & vbCrLf & _
                            "<F203>" & PlanDate(N_C) & "</F203>" & vbCrLf & _
                            "<D204>" & Sum_Valuta(N_C) & "</D204>" & vbCrLf & _
                            "<D205>" & CodeValuta_PS(N_C) & "</D205>" & vbCrLf & _
                            "<D206>" & Sum_Spis(N_C) & "</D206>" & vbCrLf & _
                            "<D207>" & Code_Prichina(N_C) & "</D207>" & vbCrLf & _
                            "<D208>" & Name_Prichina(N_C) & "</D208>" & vbCrLf & _
                            "<D209>" & TranshComis(N_C) & "</D209>" & vbCrLf & _
                            "<D210>" & _Note & "</D210>" & vbCrLf & _
                            "<D211>" & TranshComisR(N_C) & "</D211>" & vbCrLf & _
                            "<F211>" & TranshProc(N_C) & "</F211>" & vbCrLf & _
                            "<F212>" & TranshProcR(N_C) & "</F212>" & vbCrLf & _
                            "<F213>" & Sum_Prov(N_C) & "</F213>" & vbCrLf & _
                            "<D213>" & PrS_D213(N_C) & "</D213>" & vbCrLf & _
                            "<D214>" & PrS_M_R & "</D214>" & vbCrLf & _
                            "<D298>" & nPS(N_C) & "</D298>" & vbCrLf & _
                            "</Rec>"
                        Rec10 = InsertLenBlock_P364_PS_XML(Rec10) + vbCrLf
                        sbRows.Append(Rec10)
                    Next
                    ' At this point sbRows holds only this table's records; nRec is the row count
                    ' UBound(VidOper).
                    Table10 = "<Table10 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & CStr(UBound(VidOper)) & Chr(34) & ">" & vbCrLf & _
                                sbRows.ToString() & _
                               "</Table10>"
                    Table10 = InsertLenBlock_P364_PS_XML(Table10)
            End Select

            Rec11 = ""
            Table11 = ""
            ' This reader also receives the passport number strN_PS. PlanDate_D comes last in the
            ' argument list but is written as F304, between D304 and D305.
            resultreadPD_KR_Info = ReadPD_KR_Info_138I_XML(intRESIDENT_ID, intPS_ID, strN_PS, sD_CALC, _
                           NomD, _
                           DateNomD, _
                           DateDoc_D, _
                           NomValutaD, _
                           DateValutaD, _
                           VidValutaD, _
                           TypeSpis, _
                           ReservSumm, _
                           PrS_D, _
                           PS_Nom_d, _
                           RegnR, _
                           DateReg, strErr, _
                           PlanDate_D)
            'Table11
            Select Case resultreadPD_KR_Info
                ' For this table, -16 aborts with -1000 and -4 produces an empty Table11 with nRec
                ' 0.
                Case -16
                    'Ошибка при чтении информации 
                    err_code = -1000
                    GoTo err_
                Case -4
                    Table11 = "<Table11 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbCrLf & _
                              "</Table11>"
                    Table11 = InsertLenBlock_P364_PS_XML(Table11)
                Case 0
                    sbRows.Clear()

                    For N_C = 0 To UBound(NomD) - 1
                        Rec11 = ""
                        ' The per-row DateReg and RegnR values become the date and regn0
                        ' attributes of each record.
                        Rec11 = "<Rec RecID=" & Chr(34) & CStr(N_C + 1) & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & " date=""" & DateReg(N_C) & """ regn0=""" & RegnR(N_C) & """>" & vbCrLf & _
                                "<D301" & ">" & NomD(N_C) & "</D301>" & vbCrLf & _
                                "<D302>" & DateNomD(N_C) & "</D302>" & vbCrLf & _
                                "<D303>" & DateDoc_D(N_C) & "</D303>" & vbCrLf & _
                                "<D304>" & NomValutaD(N_C) & "</D304>" & vbCrLf & _
                                "<F304>" & PlanDate_D(N_C) & "</F304>" & vbCrLf & _
                                "<D305>" & DateValutaD(N_C) & "</D305>" & vbCrLf & _
                                "<D306>" & VidValutaD(N_C) & "</D306>" & vbCrLf & _
                                "<D307>" & TypeSpis(N_C) & "</D307>" & vbCrLf & _
                                "<D308>" & ReservSumm(N_C) & "</D308>" & vbCrLf & _
                                "<D309>" & PrS_D(N_C) & "</D309>" & vbCrLf & _
                                "<D398>" & PS_Nom_d(N_C) & "</D398>" & vbCrLf & _
                                "</Rec>"
                        Rec11 = InsertLenBlock_P364_PS_XML(Rec11) + vbCrLf
                        sbRows.Append(Rec11)
                    Next

                    Table11 = "<Table11 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & CStr(UBound(NomD)) & Chr(34) & ">" & vbCrLf & _
                                sbRows.ToString() & _
                               "</Table11>"
                    Table11 = InsertLenBlock_P364_PS_XML(Table11)
            End Select
            '   12-я таблица
            Rec12 = ""
            Table12 = ""

            resultReadZadolInfo = ReadZadolInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, NPP_Zad, _
                                           DateOst, _
                                           N_Dk_Zad, _
                                           DateDk_Zad, _
                                           Sum_Ost, _
                                           SSP_Tek, strErr)
            ' For the debt reader both -4 (giving -4000) and -16 (giving -4010) abort, so table 12
            ' has no empty-table form.
            Select Case resultReadZadolInfo
                Case -4
                    'Ошибка при чтении информации
                    err_code = -4000
                    GoTo err_
                Case -16
                    err_code = -4010
                    GoTo err_
                Case 0
                    ' When table 4 supplied no date, DateISCS falls back to sD_CALC if it was
                    ' given, otherwise to dateCreate as dd.MM.yyyy, and the result is passed
                    ' through ChangeSepDate. A date taken from table 4 is used as stored, without
                    ' ChangeSepDate.
                    If DateISCS.Length = 0 Then
                        DateISCS = BCCAS.Common.ChangeSepDate(IIf(sD_CALC.Length > 0, sD_CALC, Format$(dateCreate, "dd.MM.yyyy")))
                    End If

                    For N_C = 0 To UBound(NPP_Zad) - 1
                        Rec12 = ""
                        ' Every row of table 12 gets the same DateISCS, both as its date attribute
                        ' and as D401, and the bank's own registration number as regn0. Tables 10
                        ' and 11 instead take these attributes from each row.
                        Rec12 = "<Rec RecID=" & Chr(34) & CStr(N_C + 1) & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & " date=""" & DateISCS & """" & " regn0=""" & gBankRegNumber & """>" & vbCrLf & _
                                "<D401" & ">" & DateISCS & "</D401>" & vbCrLf & _
                               "<D402>" & NPP_Zad(N_C) & "</D402>" & vbCrLf & _
                               "<D403>" & DateOst(N_C) & "</D403>" & vbCrLf & _
                               "<D404>" & N_Dk_Zad(N_C) & "</D404>" & vbCrLf & _
                               "<D405>" & DateDk_Zad(N_C) & "</D405>" & vbCrLf & _
                               "<D406>" & Sum_Ost(N_C) & "</D406>" & vbCrLf & _
                               "<D407>" & SSP_Tek(N_C) & "</D407>" & vbCrLf & _
                               "</Rec>"
                        Rec12 = InsertLenBlock_P364_PS_XML(Rec12) + vbCrLf
                        Table12 = Table12 & Rec12
                    Next
                    Table12 = "<Table12 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & CStr(UBound(NPP_Zad)) & Chr(34) & ">" & vbCrLf & _
                                 Table12 & _
                             "</Table12>"
                    Table12 = InsertLenBlock_P364_PS_XML(Table12)

            End Select

            ' Tables 13 and 14 are read only in the extended layout; otherwise their readers are
            ' never called and their error codes cannot occur.
            If is_ChangeValue Then
                Rec13 = ""
                Table13 = ""

                ' -16 aborts with -5000 and -4 produces an empty Table13. A10 and A09 become the
                ' date and regn0 attributes of each record, not elements.
                resultVBK_V_I_Info = ReadVBK_V_I_Info_XML(intRESIDENT_ID, intPS_ID, strN_PS, sD_CALC, A01, A02, A03, A04, A05, A06, A07, A08, A09, A10, strErr)
                Select Case resultVBK_V_I_Info
                    Case -16
                        err_code = -5000
                        GoTo err_
                    Case -4
                        Table13 = "<Table13 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbCrLf & _
                                  "</Table13>"
                        Table13 = InsertLenBlock_P364_PS_XML(Table13)
                    Case 0
                        For N_C = 0 To UBound(A01) - 1
                            Rec13 = ""
                            Rec13 = "<Rec RecID=" & Chr(34) & CStr(N_C + 1) & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & " date=""" & A10(N_C) & """ regn0=""" & A09(N_C) & """>" & vbCrLf & _
                                    "<D501" & ">" & A01(N_C) & "</D501>" & vbCrLf & _
                                    "<D502>" & A02(N_C) & "</D502>" & vbCrLf & _
                                    "<D503>" & A03(N_C) & "</D503>" & vbCrLf & _
                                    "<D504>" & A04(N_C) & "</D504>" & vbCrLf & _
                                    "<D505>" & A05(N_C) & "</D505>" & vbCrLf & _
                                    "<D506>" & A06(N_C) & "</D506>" & vbCrLf & _
                                    "<D507>" & A07(N_C) & "</D507>" & vbCrLf & _
                                    "<D508>" & A08(N_C) & "</D508>" & vbCrLf & _
                                    "</Rec>"
                            Rec13 = InsertLenBlock_P364_PS_XML(Rec13) + vbCrLf
                            Table13 = Table13 & Rec13
                        Next
                        Table13 = "<Table13 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & CStr(UBound(A01)) & Chr(34) & ">" & vbCrLf & _
                                     Table13 & _
                                 "</Table13>"
                        Table13 = InsertLenBlock_P364_PS_XML(Table13)

                End Select

                Rec14 = ""
                Table14 = ""

                ' resultVBK_V_I_Info is reused for the second reader. Table 14 maps -16 to -6000
                ' and -4 to an empty table, and uses K10 and K09 as the date and regn0 attributes.
                resultVBK_V_I_Info = ReadVBK_V_II_Info_XML(intRESIDENT_ID, intPS_ID, strN_PS, sD_CALC, _
                        K01, K02, K03, K04, K05, K06, K07, K08, K09, K10, strErr)

                Select Case resultVBK_V_I_Info
                    Case -16
                        err_code = -6000
                        GoTo err_
                    Case -4
                        Table14 = "<Table14 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & "0" & Chr(34) & ">" & vbCrLf & _
                                  "</Table14>"
                        Table14 = InsertLenBlock_P364_PS_XML(Table14)
                    Case 0
                        For N_C = 0 To UBound(K01) - 1
                            Rec14 = ""
                            Rec14 = "<Rec RecID=" & Chr(34) & CStr(N_C + 1) & Chr(34) & " len=" & Chr(34) & "&&&" & Chr(34) & " date=""" & K10(N_C) & """ regn0=""" & K09(N_C) & """>" & vbCrLf & _
                                        "<D521" & ">" & K01(N_C) & "</D521>" & vbCrLf & _
                                        "<D522>" & K02(N_C) & "</D522>" & vbCrLf & _
                                        "<D523>" & K03(N_C) & "</D523>" & vbCrLf & _
                                        "<D524>" & K04(N_C) & "</D524>" & vbCrLf & _
                                        "<D525>" & K05(N_C) & "</D525>" & vbCrLf & _
                                        "<D526>" & K06(N_C) & "</D526>" & vbCrLf & _
                                        "<D527>" & K07(N_C) & "</D527>" & vbCrLf & _
                                        "<D528>" & K08(N_C) & "</D528>" & vbCrLf & _
                                        "</Rec>"

                            Rec14 = InsertLenBlock_P364_PS_XML(Rec14) + vbCrLf
                            Table14 = Table14 & Rec14


                        Next
                        Table14 = "<Table14 len=" & Chr(34) & "&&&" & Chr(34) & " nRec=" & Chr(34) & CStr(UBound(K01)) & Chr(34) & ">" & vbCrLf & _
                                    Table14 & _
                                 "</Table14>"
                        Table14 = InsertLenBlock_P364_PS_XML(Table14)

                End Select

                ' R5 holds both tables even when one of them is empty. It is not processed itself;
                ' it becomes part of the body, which is processed as a whole.
                resVBK_V_Info = "<R5>" & vbCrLf & _
                                Table13 & _
                                 vbCrLf & _
                                Table14 & vbCrLf & _
                                "</R5>"
            End If


            '  Вывод заголовка в файл
            Header = "<THEADER len=" & Chr(34) & "&&&" & Chr(34) & " date=""" & _
                        BCCAS.Common.ChangeSepDate(Format$(dateCreate, "dd.MM.yyyy")) & _
                        """ time=""" & Format$(dateCreate, "HH:mm:ss") & _
                        """ regn=""" & gBankRegNumber & _
                        """ file=""VBK" & _
                        strN_PS.Substring(0, 8) & "_" & _
                        strN_PS.Substring(9, 4) & "_" & _
                        strN_PS.Substring(14, 4) & "_" & _
                        strN_PS.Substring(19, 1) & "_" & _
                        strN_PS.Substring(21, 1) & "_" & _
                        gBankRegNumber.Substring(0, 4) & "_" & _
                        gBankRegNumber.Substring(5, 4) & ".xml" & """>" & vbCrLf & _
                        "<RepType>" & Table1_Name & "</RepType>" & vbCrLf & _
                        "<Bank>" & NameBank & "</Bank>" & vbCrLf & _
                        "<Pasport>" & strN_PS.Trim & "</Pasport>" & vbCrLf & _
                        "<Date>" & RepDate & "</Date>" & vbCrLf & _
                        "</THEADER>"
            ' The header is built only after every reader has succeeded. Its file attribute is cut
            ' from strN_PS at offsets 0 (8 chars), 9 and 14 (4 chars each), and 19 and 21 (1 char
            ' each), skipping the separator positions. It also uses gBankRegNumber at offsets 0
            ' and 5 (4 chars each). For AAAAAAAA?BBBB?CCCC?D?E the name begins
            ' VBKAAAAAAAA_BBBB_CCCC_D_E_, and values that are too short throw into the -10 path.
            Header = InsertLenBlock_P364_PS_XML(Header) + vbCrLf
            ' Header and body are both fully built before anything is printed, so a failure during
            ' the reads leaves only the prolog in the file.
            Print(file_num, Header)
            '  Вывод тела в файл
            Body = "<TBODY len=" & Chr(34) & "&&&" & Chr(34) & " nTabl=" & Chr(34) & strNumTable & Chr(34) & ">" & vbCrLf & _
                        "<R1>" & vbCrLf & _
                        sResident & vbCrLf & _
                        Table1 & vbCrLf & _
                        Table2 & vbCrLf & _
                        Table3 & vbCrLf & _
                        Table4 & vbCrLf & _
                        Table5 & vbCrLf & _
                        Pasport0 & vbCrLf & _
                        T_Nerez & vbCrLf & _
                        ResidNerez & vbCrLf & _
                        sGr12 & vbCrLf & _
                        Table8 & vbCrLf & _
                        Invest & vbCrLf & _
                        Summ & vbCrLf & _
                        Table9 & vbCrLf & _
                        Razdel8 & vbCrLf & _
                        Razdel9 & vbCrLf & _
                        KBPr1 & vbCrLf & _
                        "</R1>" & vbCrLf & _
                        "<R2>" & vbCrLf & _
                        Table10 & vbCrLf & _
                        "</R2>" & vbCrLf & _
                        "<R3>" & vbCrLf & _
                        Table11 & vbCrLf & _
                        "</R3>" & vbCrLf & _
                        "<R4>" & vbCrLf & _
                        Table12 & vbCrLf & _
                        "</R4>" & vbCrLf & _
                        resVBK_V_Info & vbCrLf & _
                        "</TBODY>"

            ' The body order is fixed: R1 holds the resident block, tables 1 to 9, Razdel8,
            ' Razdel9 and the KB elements, followed by R2 (table 10), R3 (table 11), R4 (table 12)
            ' and the optional R5. nTabl is 14 or 12 according to is_ChangeValue, and the body is
            ' processed last, after every nested block.
            Body = InsertLenBlock_P364_PS_XML(Body) + vbCrLf
            Print(file_num, Body)
            '  Вывод концовки
            Print(file_num, "</TRANSPORT>" & vbCrLf)
        Catch ex
            '  Ошибка записи в файл
            err_code = -10
            ' Any exception inside the generation block lands here, including Substring range
            ' errors on short dates or numbers. After the message, the same path and handle are
            ' passed to FileCloseKill and -10 is returned.
            MsgBox("Ошибка формирования файла" & vbCrLf & _
                sFullNameFile & vbCrLf & vbCrLf & ex.Message, _
                MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            FileCloseKill(sFullNameFile, file_num)
            Return err_code
        End Try

        '  Закрытие файла
        Try
            ' After closing, the whole file is read back, converted from Encoding.Default to code
            ' page 1251 and written over itself. A failure in either step returns -8.
            FileClose(file_num)
            System.IO.File.WriteAllBytes(sFullNameFile, System.Text.Encoding.Convert(System.Text.Encoding.Default, System.Text.Encoding.GetEncoding(1251), System.IO.File.ReadAllBytes(sFullNameFile)))
        Catch ex
            '  Ошибка закрытия файла
            err_code = -8
            MsgBox("Ошибка закрытия файла" & vbCrLf & _
                sFullNameFile & vbCrLf & vbCrLf & ex.Message, _
                MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Return err_code
        End Try
        ' Reaching this point means the file is complete; the jump to ext_ skips the err_ cleanup.
        err_code = 0
        '------------------------------------------------------------------------ОБРАБОТЕМ ОШИБКУ В ОШИБКЕ
        GoTo ext_
err_:
        ' Reader failures arrive here by GoTo with err_code already set. The handle and path go to
        ' FileCloseKill, as in the write-failure branch, and then control falls through to ext_.
        FileCloseKill(sFullNameFile, file_num)
        '------------------------------------------------------------------------
ext_:
        ' Assigning to the function name sets the result for both the success path and the err_
        ' path; every other failure returned earlier with its own Return.
        Make_XML_VBK_KREDIT_181I_6663U = err_code
        '------------------------------------------------------------------------------------------------------------
    End Function
End Module
