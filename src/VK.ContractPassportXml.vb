' Builds a windows-1251 XML report for one contract passport in two layouts, each writing straight
' to a numbered VB file handle. Each function gets its data from reader functions and maps a
' reader's failure status to its own negative return code. It builds every element as a string and
' passes each record and table through InsertLenBlock_P364_PS_XML as soon as it is built. The
' header is built from values the readers return, so all reads come first, but the header is
' printed before the body. After printing, the file is closed, its bytes are converted from the
' default encoding to code page 1251, and its creation time is set.
Imports BCCAS.Constant
Imports BCCAS.Message
Imports System.IO
Imports System.Xml
Imports System.Globalization.CultureInfo


Partial Module VK

  ''' <summary>
  ''' Writes one contract passport report to sPathToFile\sNameFile and returns a code. 0 means
  ''' success. -4 means the file could not be opened, -10 that building or writing threw, and -8
  ''' that closing or stamping the file failed. -100 to -400 name the reader that failed; in those
  ''' cases and on -10 the file is handed to FileCloseKill.
  ''' </summary>
  Public Function P364_Make_PS_XML(ByVal strN_PS As String,
                                 ByVal intRESIDENT_ID As Integer,
                                 ByVal intPS_ID As Integer,
                                 ByVal intPARTNER_ID As Integer,
                                 ByVal sPathToFile As String,
                                 ByVal sNameFile As String,
                                 ByVal DateCreate As Date) As Integer

    ' The return value starts at 0. Every failure branch overwrites it before leaving, and it is
    ' set to 0 again only after the close step succeeds.
    P364_Make_PS_XML = 0

    Dim data_set As New DataSet

    Dim xmlFile As String
    Dim XmlFileNum As Integer

    Dim strTHEADER As String
    Dim strTBODY As String

    Dim iRetCode As Integer

    Dim _RESIDENT_INFO As String = ""
    Dim _RESIDENT As String = ""
    Dim _Subject As String = ""
    Dim _Rajon As String = ""
    Dim _Gorod As String = ""
    Dim _NPunkt As String = ""
    Dim _Ulica As String = ""
    Dim _Dom As String = ""
    Dim _Korpus As String = ""
    Dim _Ofis As String = ""
    Dim _RegNum As String = ""
    Dim _DateReestr As String = ""
    Dim _Inn As String = ""
    Dim ERR_TEXT As String = ""

    Dim _PARTNER_INFO As String = ""
    Dim _PARTNER As String = ""
    Dim _P01 As String = ""
    Dim _P02 As String = ""

    Dim _KONTRAKT_INFO As String = ""
    Dim _P04 As String = ""
    Dim _P05 As String = ""
    Dim _P06 As String = ""
    Dim _P07 As String = ""
    Dim _P08 As String = ""
    Dim _P09 As String = ""
    Dim _P10 As String = ""
    Dim _P11 As String = ""
    Dim _P12 As String = ""
    Dim _P13 As String = ""

    Dim _PS_MOD_INFO As String = ""
    Dim _PS_MOD As String = ""

    Dim ID() As String
    Dim D_BEG() As String
    Dim D_END() As String
    Dim _D_DOP_INFO() As String

    Dim _PPrav_INFO As String = ""
    Dim _Pasport2 As String = ""
    Dim _Pasport3 As String = ""
    Dim _NumReof As String = ""
    Dim _DateReof As String = ""

    Dim _Vipiska_INFO As String = ""
    Dim _P18 As String = ""
    Dim _P19 As String = ""

    Dim _XML_60_1 As String = ""

    Dim _S_DATE As String = ""
    Dim _D_DATE As String = ""
    Dim _PS_PRAV_GOAL As String = ""
    Dim _PS_PRAV_GOAL_1 As String = ""
    Dim _PS_PRAV_GOAL_2_3 As String = ""

    Dim rec As Integer

    ' Each array starts with one slot, so if the registry reader leaves them unchanged, UBound is
    ' 0 and the Table3 loop emits nothing.
    ReDim ID(0)
    ReDim D_BEG(0)
    ReDim D_END(0)
    ReDim _D_DOP_INFO(0)

    ' The path is joined with a literal backslash, so a trailing backslash in sPathToFile gives a
    ' doubled separator.
    xmlFile = sPathToFile & "\" & sNameFile
    ' Any leftover file is removed first. A missing file or any other failure here is ignored, and
    ' real problems surface at FileOpen below.
    Try
      Kill(xmlFile)
    Catch ex As Exception

    End Try

    ' FreeFile returns an unused number from the VB runtime's file table. Every Print, FileClose
    ' and FileCloseKill call below needs this same number.
    XmlFileNum = FreeFile()
    Try
      ' OpenMode.Output creates or truncates the file. A failure here returns before anything is
      ' written, so there is nothing to close.
      FileOpen(XmlFileNum, xmlFile, OpenMode.Output)
    Catch ex As Exception
      P364_Make_PS_XML = -4
      MsgBox("Ошибка создания и открытия файла" & vbCrLf & xmlFile & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
      Exit Function
    End Try

    Try
      ' Print adds no line ending, so each piece carries its own vbCrLf. The declaration names
      ' windows-1251, which is why the close step converts the bytes to code page 1251.
      Print(XmlFileNum, "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbCrLf)
      Print(XmlFileNum, "<?xml-stylesheet type=""text/xsl"" href=""ps_ei.xsl""?>" & vbCrLf)
      Print(XmlFileNum, "<TRANSPORT verspo=""" & gASVKB_FullName & """>" & vbCrLf)

      '------ считывание RESIDENT
      _RESIDENT_INFO = ""
      ' The resident reader fills the address fields through its arguments. Only 0, -4 and -16 are
      ' handled; any other status leaves _RESIDENT_INFO empty and building continues.
      iRetCode = ReadResidentInfoFromPS(intRESIDENT_ID, intPS_ID, _
              _RESIDENT, _Subject, _Rajon, _Gorod, _NPunkt, _Ulica, _Dom, _Korpus, _Ofis, _
              _RegNum, _DateReestr, _Inn, ERR_TEXT)
      Select Case iRetCode
        Case 0
          ' These elements sit directly inside TBODY, with no Rec or len wrapper.
          _RESIDENT_INFO = "<Resident>" & _RESIDENT & "</Resident>" & vbCrLf & _
                           "<Subject>" & _Subject & "</Subject>" & vbCrLf & _
                           "<Rajon>" & _Rajon & "</Rajon>" & vbCrLf & _
                           "<Gorod>" & _Gorod & "</Gorod>" & vbCrLf & _
                           "<NPunkt>" & _NPunkt & "</NPunkt>" & vbCrLf & _
                           "<Ulica>" & _Ulica & "</Ulica>" & vbCrLf & _
                           "<Dom>" & _Dom & "</Dom>" & vbCrLf & _
                           "<Korpus>" & _Korpus & "</Korpus>" & vbCrLf & _
                           "<Ofis>" & _Ofis & "</Ofis>" & vbCrLf & _
                           "<RegNum>" & _RegNum & "</RegNum>" & vbCrLf & _
                           "<DateReestr>" & _DateReestr & "</DateReestr>" & vbCrLf & _
                           "<Inn>" & _Inn & "</Inn>"
        Case -4
          P364_Make_PS_XML = -100
          GoTo ERR_EXIT
        Case -16
          P364_Make_PS_XML = -110
          GoTo ERR_EXIT
      End Select

      '--------------+++
      'Table1
      '--------------+++

      _PARTNER_INFO = ""
      iRetCode = ReadPartnerInfo(intRESIDENT_ID, intPARTNER_ID, _
        _PARTNER, _P01, _P02, ERR_TEXT)
      Select Case iRetCode
        Case 0
          ' Element names are shifted against variable names: _PARTNER goes to P01, _P01 to P02
          ' and _P02 to P03.
          _PARTNER_INFO = "<Rec RecID=""1"" len=""&&&"">" & vbCrLf & _
                   "<P01>" & _PARTNER & "</P01>" & vbCrLf & _
                   "<P02>" & _P01 & "</P02>" & vbCrLf & _
                   "<P03>" & _P02 & "</P03>" & vbCrLf & _
                   "</Rec>"
          ' The record goes through InsertLenBlock_P364_PS_XML before the table wraps it. When the
          ' table is processed, its inner record has already been through the call. Every table,
          ' THEADER and TBODY keep this inside-out order.
          _PARTNER_INFO = InsertLenBlock_P364_PS_XML(_PARTNER_INFO) & vbCrLf
          _PARTNER_INFO = "<Table1 len=""&&&"" nRec=""1"">" & vbCrLf & _
            _PARTNER_INFO & _
            "</Table1>"
          _PARTNER_INFO = InsertLenBlock_P364_PS_XML(_PARTNER_INFO)
        Case -4
          P364_Make_PS_XML = -200
          GoTo ERR_EXIT
        Case -16
          P364_Make_PS_XML = -210
          GoTo ERR_EXIT
      End Select

      '--------------+++
      'Table2
      '--------------+++

      _KONTRAKT_INFO = ""
      ' This reader also returns the values used later for Pasport2 to DateReof, Table4, the
      ' Txtusl block and both header dates, so it must run before any of those are built.
      iRetCode = _
        ReadKontraktInfo_P364_PS_XML(intRESIDENT_ID, intPS_ID, _
             _P04, _P05, _P06, _P07, _P08, _P09, _P10, _P11, _P12, _P13, _
             _Pasport2, _Pasport3, _NumReof, _
                 _DateReof, _P18, _P19, _
                 _S_DATE, _D_DATE, _PS_PRAV_GOAL, _
                 _PS_PRAV_GOAL_1, _PS_PRAV_GOAL_2_3, ERR_TEXT)
      Select Case iRetCode
        Case 0
          _KONTRAKT_INFO = "<Rec RecID=""1"" len=""&&&"">" & vbCrLf & _
                   "<P04>" & ReplaceXml(_P04) & "</P04>" & vbCrLf & _
                   "<P05>" & _P05 & "</P05>" & vbCrLf & _
                   "<P06>" & _P06 & "</P06>" & vbCrLf & _
                   "<P07>" & _P07 & "</P07>" & vbCrLf & _
                   "<P08>" & _P08 & "</P08>" & vbCrLf & _
                   "<P09>" & _P09 & "</P09>" & vbCrLf & _
                   "<P10>" & _P10 & "</P10>" & vbCrLf & _
                   "<P11>" & _P11 & "</P11>" & vbCrLf & _
                   "<P12>" & _P12 & "</P12>" & vbCrLf & _
                   "<P13>" & _P13 & "</P13>" & vbCrLf & _
                   "</Rec>"
          _KONTRAKT_INFO = InsertLenBlock_P364_PS_XML(_KONTRAKT_INFO) & vbCrLf
          _KONTRAKT_INFO = "<Table2 len=""&&&"" nRec=""1"">" & vbCrLf & _
            _KONTRAKT_INFO & _
            "</Table2>"
          _KONTRAKT_INFO = InsertLenBlock_P364_PS_XML(_KONTRAKT_INFO)
        Case -4
          P364_Make_PS_XML = -300
          GoTo ERR_EXIT
        Case -8
          P364_Make_PS_XML = -310
          GoTo ERR_EXIT
        Case -16
          P364_Make_PS_XML = -320
          GoTo ERR_EXIT
        Case -32
          P364_Make_PS_XML = -330
          GoTo ERR_EXIT
      End Select

      '--------------+++
      'Table3
      '--------------+++

      _PS_MOD = ""
      _PS_MOD_INFO = ""
      iRetCode = ReadRazreshInfo_P364_PS_XML(intRESIDENT_ID, intPS_ID, ID, _
               D_BEG, D_END, _D_DOP_INFO, ERR_TEXT)
      Select Case iRetCode
        Case 0
          ' The loop stops at UBound(ID) - 1, so the highest slot is never emitted, and nRec is
          ' UBound(ID). Example: arrays with UBound 3 give records with RecID 1, 2 and 3 from
          ' slots 0 to 2, and nRec="3". D_BEG, D_END and _D_DOP_INFO must be at least as long as
          ' ID.
          For rec = 0 To UBound(ID) - 1
            _PS_MOD = ""
            _PS_MOD = "<Rec RecID=""" & rec + 1 & """ len=""&&&"">" & vbCrLf & _
                   "<P14>" & ID(rec) & "</P14>" & vbCrLf & _
                   "<P15>" & D_BEG(rec) & "</P15>" & vbCrLf & _
                   "<P16>" & D_END(rec) & "</P16>" & vbCrLf & _
                   "<P17>" & _D_DOP_INFO(rec) & "</P17>" & vbCrLf & _
                   "</Rec>"
            _PS_MOD = InsertLenBlock_P364_PS_XML(_PS_MOD) & vbCrLf
            _PS_MOD_INFO = _PS_MOD_INFO & _PS_MOD
          Next
          _PS_MOD_INFO = "<Table3 len=""&&&"" nRec=""" & UBound(ID) & """>" & vbCrLf & _
             _PS_MOD_INFO & _
             "</Table3>"
          _PS_MOD_INFO = InsertLenBlock_P364_PS_XML(_PS_MOD_INFO)
        ' Unlike the other readers, -4 from this reader is not fatal: it yields an empty Table3
        ' with nRec="0".
        Case -4
          _PS_MOD_INFO = "<Table3 len=""&&&"" nRec=""0"">" & vbCrLf & _
                     "</Table3>"
          _PS_MOD_INFO = InsertLenBlock_P364_PS_XML(_PS_MOD_INFO)
        Case -16
          P364_Make_PS_XML = -400
          GoTo ERR_EXIT
      End Select

      '--------------+++
      'Table4
      '--------------+++

      _PPrav_INFO = ""
      ' These four elements come from the contract reader's outputs and go into TBODY without a
      ' wrapper.
      _PPrav_INFO = "<Pasport2>" & _Pasport2 & "</Pasport2>" & vbCrLf & _
               "<Pasport3>" & _Pasport3 & "</Pasport3>" & vbCrLf & _
               "<NumReof>" & _NumReof & "</NumReof>" & vbCrLf & _
               "<DateReof>" & _DateReof & "</DateReof>"

      _Vipiska_INFO = ""
      ' Table4 always has exactly one record, built from _P18 and _P19 whatever they contain.
      _Vipiska_INFO = "<Rec RecID=""1"" len=""&&&"">" & vbCrLf & _
               "<P18>" & _P18 & "</P18>" & vbCrLf & _
               "<P19>" & _P19 & "</P19>" & vbCrLf & _
               "</Rec>"
      _Vipiska_INFO = InsertLenBlock_P364_PS_XML(_Vipiska_INFO) & vbCrLf
      _Vipiska_INFO = "<Table4 len=""&&&"" nRec=""1"">" & vbCrLf & _
         _Vipiska_INFO & _
         "</Table4>"
      _Vipiska_INFO = InsertLenBlock_P364_PS_XML(_Vipiska_INFO)

      _XML_60_1 = ""
      ' Txtusl goes through ReplaceXml; Srok and Dateof2 are inserted as read.
      _XML_60_1 = "<Txtusl>" & ReplaceXml(_PS_PRAV_GOAL) & "</Txtusl>" & vbCrLf & _
                  "<Srok>" & _PS_PRAV_GOAL_1 & "</Srok>" & vbCrLf & _
                  "<Dateof2>" & _PS_PRAV_GOAL_2_3 & "</Dateof2>"

      Dim _REGN As String
      _REGN = gBankRegNumber

      ' The date attribute uses _S_DATE and the Date element uses _D_DATE, both from the contract
      ' reader; if that reader failed, control has already jumped to ERR_EXIT. The bank name is
      ' trimmed, then passed through ReplaceXml.
      strTHEADER = "<THEADER len=""&&&"" date=""" & _S_DATE & """ regn=""" & _REGN & """>" & vbCrLf & _
      "<RepType>ps_ei</RepType>" & vbCrLf & _
      "<Bank>" & ReplaceXml(gBankName.Trim) & "</Bank>" & vbCrLf & _
      "<Pasport>" & strN_PS.Trim & "</Pasport>" & vbCrLf & _
      "<Date>" & _D_DATE & "</Date>" & vbCrLf & _
      "</THEADER>"

      strTHEADER = InsertLenBlock_P364_PS_XML(strTHEADER) & vbCrLf
      ' The header is printed before the body even though it was built last. The file order is
      ' declaration, stylesheet, TRANSPORT, THEADER, TBODY.
      Print(XmlFileNum, strTHEADER)

      ' nTabl is fixed at 4, matching Table1 to Table4; the resident, passport and Txtusl blocks
      ' sit beside the tables. Every fragment is followed by vbCrLf, so an empty fragment leaves a
      ' blank line.
      strTBODY = "<TBODY len=""&&&"" nTabl=""4"">" & vbCrLf & _
        _RESIDENT_INFO & vbCrLf & _
        _PARTNER_INFO & vbCrLf & _
        _KONTRAKT_INFO & vbCrLf & _
        _PS_MOD_INFO & vbCrLf & _
        _PPrav_INFO & vbCrLf & _
        _Vipiska_INFO & vbCrLf & _
        _XML_60_1 & vbCrLf & _
        "</TBODY>"
      strTBODY = InsertLenBlock_P364_PS_XML(strTBODY) & vbCrLf
      Print(XmlFileNum, strTBODY)

      Print(XmlFileNum, "</TRANSPORT>" & vbCrLf)
    Catch ex As Exception
      ' Print calls may already have written part of the file, so the open handle goes to
      ' FileCloseKill instead of being left open.
      P364_Make_PS_XML = -10
      MsgBox("Ошибка формирования файла" & vbCrLf & xmlFile & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
      FileCloseKill(xmlFile, XmlFileNum)
      Exit Function
    End Try

    Try
      ' The handle is closed first so the printed text is on disk before the file is read back
      ' below.
      FileClose(XmlFileNum)
      ' The whole file is read back, converted from Encoding.Default to code page 1251, and
      ' rewritten in place. Characters with no 1251 form are replaced by the encoder's fallback.
      System.IO.File.WriteAllBytes(xmlFile, System.Text.Encoding.Convert(System.Text.Encoding.Default, System.Text.Encoding.GetEncoding(1251), System.IO.File.ReadAllBytes(xmlFile)))
      ' Only the creation time is set from DateCreate; the last-write time stays at the moment of
      ' the rewrite.
      System.IO.File.SetCreationTime(xmlFile, DateCreate)
    Catch ex As Exception
      ' On this path FileCloseKill is not called, so the file stays on disk in whatever state the
      ' failed step left it.
      P364_Make_PS_XML = -8
      MsgBox("Ошибка закрытия файла" & vbCrLf & xmlFile & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
      Exit Function
    End Try

    P364_Make_PS_XML = 0
    Exit Function

' ERR_EXIT is reached only from reader failures inside the Try, after the return value has been
' set to the matching code.
ERR_EXIT:

    ' The file is still open here, because the jump leaves the Try before FileClose runs.
    FileCloseKill(xmlFile, XmlFileNum)

    Exit Function

  End Function

  ''' <summary>
  ''' Writes the ps_ei3 layout of the report. low selects which layout rules apply, and the default
  ''' LowType.None means it is derived from dateCreate. sD_CALC is passed only to the Table3 and
  ''' Table4 readers. Return codes follow P364_Make_PS_XML, plus -410 and -500, and -10 also when no
  ''' layout can be resolved.
  ''' </summary>
  Public Function Make_PS_XML_KONTRAKT_138I(
          ByVal strN_PS As String,
          ByVal intRESIDENT_ID As Integer,
          ByVal intPS_ID As Integer,
          sPathToFile As String,
          sNameFile As String,
          ByVal dateCreate As Date,
          Optional low As LowType = LowType.None,
          Optional sD_CALC As String = "") As Integer

    Make_PS_XML_KONTRAKT_138I = 0

    If low = LowType.None Then
      ' Only the date part of dateCreate is passed to GetVKLowType.
      low = GetVKLowType(dateCreate.Date)
    End If

    If low = LowType.None Then
      ' If no layout can be resolved, the function leaves before any file is touched. It reports
      ' through Message.Error instead of MsgBox.
      Make_PS_XML_KONTRAKT_138I = -10
      BCCAS.Message.Error("Ошибка создания файла" & vbCrLf & sPathToFile & "\" & sNameFile & vbCrLf & vbCrLf &
                    "Недопустимый нормативный акт: " & low, "")
      Exit Function
    End If

    Dim XmlFileNum As Integer
    Dim xmlFile As String

    Dim strTHEADER As String
    Dim strTBODY As String

    Dim strRESIDENT_INFO As String = ""
    Dim strPARTNER_INFO As String = ""
    Dim strKONTRAKT_INFO As String = ""
    Dim strPS_MOD_INFO As String = ""
    Dim strPS_PEREVOD_INFO As String = ""

    Dim iRetCode As Integer

    Dim _RESIDENT As String = ""
    Dim _Subject As String = ""
    Dim _Rajon As String = ""
    Dim _Gorod As String = ""
    Dim _NPunkt As String = ""
    Dim _Ulica As String = ""
    Dim _Dom As String = ""
    Dim _Korpus As String = ""
    Dim _Ofis As String = ""
    Dim _RegNum As String = ""
    Dim _DateReestr As String = ""
    Dim _Inn As String = ""

    ' Each array is declared with one slot (index 0), the same convention as the ReDim(0) arrays
    ' in the function above.
    Dim _Nick(0) As String
    Dim _Name(0) As String
    Dim _NickTyp(0) As String

    Dim _P04 As String = ""
    Dim _P05 As String = ""
    Dim _P06 As String = ""
    Dim _P07 As String = ""
    Dim _P08 As String = ""
    Dim _P09 As String = ""

    Dim _D114(0) As String

    Dim _Reestr(0) As String
    Dim _NDate(0) As String
    Dim _DeistvieDate(0) As String
    Dim _TypeResheniy(0) As String

    Dim _Pasport0 As String = ""
    Dim _KBPr1 As String = ""
    Dim _KBDate1 As String = ""
    Dim _KBPr2 As String = ""
    Dim _KBDate2 As String = ""
    Dim _PS_PRAV_GOAL As String = ""
    Dim _PS_PRAV_GOAL_1 As String = ""
    Dim _PS_PRAV_GOAL_2_1 As String = ""
    Dim _PS_PRAV_GOAL_2_2 As String = ""
    Dim _PS_PRAV_GOAL_2_3 As String = ""
    Dim _PS_PRAV_GOAL_3 As String = ""

    Dim strKBank As String = ""
    Dim ERR_TEXT As String = ""
    Dim _D_DATE As String = ""

    xmlFile = sPathToFile & "\" & sNameFile
    Try
      Kill(xmlFile)
    Catch ex As Exception

    End Try

    XmlFileNum = FreeFile()
    Try
      ' A failure here returns -4 before anything is written.
      FileOpen(XmlFileNum, xmlFile, OpenMode.Output)
    Catch ex As Exception
      Make_PS_XML_KONTRAKT_138I = -4
      MsgBox("Ошибка создания и открытия файла" & vbCrLf & xmlFile & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
      Exit Function
    End Try

    Try
      Print(XmlFileNum, "<?xml version=""1.0"" encoding=""windows-1251""?>" & vbCrLf)
      ' This layout names the ps_ei3.xsl stylesheet and, in the header, RepType ps_ei3.
      Print(XmlFileNum, "<?xml-stylesheet type=""text/xsl"" href=""ps_ei3.xsl""?>" & vbCrLf)
      Print(XmlFileNum, "<TRANSPORT verspo=""" & gASVKB_FullName & """>" & vbCrLf)

      '(1) --------------+++
      'RESIDENT
      '------------------+++

      strRESIDENT_INFO = ""
      ' As above, statuses other than 0, -4 and -16 leave the resident block empty and building
      ' continues.
      iRetCode = _
        ReadResidentInfoFromPS(intRESIDENT_ID, intPS_ID, _
            _RESIDENT, _Subject, _Rajon, _Gorod, _NPunkt, _Ulica, _Dom, _Korpus, _Ofis,
            _RegNum, _DateReestr, _Inn, ERR_TEXT)
      Select Case iRetCode
        Case 0
          ' RegDate is emitted only when low is at or above Pril4_603p_2014, so the output depends
          ' on the declared order of the LowType members.
          strRESIDENT_INFO = "<Resident>" & _RESIDENT & "</Resident>" & vbCrLf & _
                             "<Subject>" & _Subject & "</Subject>" & vbCrLf & _
                             "<Rajon>" & _Rajon & "</Rajon>" & vbCrLf & _
                             "<Gorod>" & _Gorod & "</Gorod>" & vbCrLf & _
                             "<NPunkt>" & _NPunkt & "</NPunkt>" & vbCrLf & _
                             "<Ulica>" & _Ulica & "</Ulica>" & vbCrLf & _
                             "<Dom>" & _Dom & "</Dom>" & vbCrLf & _
                             "<Korpus>" & _Korpus & "</Korpus>" & vbCrLf & _
                             "<Ofis>" & _Ofis & "</Ofis>" & vbCrLf & _
                             "<RegNum>" & _RegNum & "</RegNum>" & vbCrLf & _
                             If(low >= LowType.Pril4_603p_2014, "<RegDate>" & _DateReestr & "</RegDate>" & vbCrLf, "") & _
                             "<Inn>" & _Inn & "</Inn>"
        Case -4
          Make_PS_XML_KONTRAKT_138I = -100
          GoTo ERR_EXIT
        Case -16
          Make_PS_XML_KONTRAKT_138I = -110
          GoTo ERR_EXIT
      End Select

      '(2) --------------+++
      'Table1
      '------------------+++

      Dim rec As Integer
      Dim strRec As String
      strRec = ""

      strPARTNER_INFO = ""

      iRetCode = _
        ReadPartnerInfo_138I_XML(intRESIDENT_ID, intPS_ID,
          _Nick, _Name, _NickTyp, ERR_TEXT)
      Select Case iRetCode
        Case 0
          ' Same counting convention as the first function's Table3. Example: _Nick with UBound 2
          ' yields two records, RecID 1 and 2, and nRec="2". _Name and _NickTyp must be at least
          ' as long as _Nick.
          For rec = 0 To UBound(_Nick) - 1
            strRec = ""
            strRec = "<Rec RecID=""" & (rec + 1).ToString & """ len=""&&&"">" & vbCrLf & _
                   "<D101>" & (_Nick(rec)) & "</D101>" & vbCrLf & _
                   "<D102>" & (_Name(rec)) & "</D102>" & vbCrLf & _
                   "<D103>" & (_NickTyp(rec)) & "</D103>" & vbCrLf & _
                   "</Rec>"
            strRec = InsertLenBlock_P364_PS_XML(strRec) & vbCrLf
            strPARTNER_INFO = strPARTNER_INFO & strRec
          Next
          strPARTNER_INFO = "<Table1 len=""&&&"" nRec=""" & (UBound(_Nick).ToString) & """>" & vbCrLf & _
                        strPARTNER_INFO & _
                        "</Table1>"
          strPARTNER_INFO = InsertLenBlock_P364_PS_XML(strPARTNER_INFO)
        Case -4
          Make_PS_XML_KONTRAKT_138I = -200
          GoTo ERR_EXIT
        Case -16
          Make_PS_XML_KONTRAKT_138I = -210
          GoTo ERR_EXIT
      End Select

      '(3) --------------+++
      'Table2
      '------------------+++

      strKONTRAKT_INFO = ""
      ' Besides the Table2 fields, this reader fills Pasport0, the KB fields, _D_DATE and
      ' strKBank, which are used later; it must run before they are read.
      iRetCode = _
        ReadKontraktInfo_138I_XML(intRESIDENT_ID, intPS_ID,
          _P04, _P05, _P06, _P07, _P08, _P09, _Pasport0, _KBPr1, _KBDate1,
          _KBPr2, _KBDate2, _D_DATE, strKBank, _PS_PRAV_GOAL, _PS_PRAV_GOAL_1, _PS_PRAV_GOAL_2_1, _PS_PRAV_GOAL_2_2, _PS_PRAV_GOAL_2_3, _PS_PRAV_GOAL_3, ERR_TEXT)
      Select Case iRetCode
        Case 0
          ' None of the Table2 fields pass through ReplaceXml in this layout.
          strKONTRAKT_INFO = "<Rec RecID=""1"" len=""&&&"">" & vbCrLf & _
                 "<D104>" & _P04 & "</D104>" & vbCrLf & _
                 "<D105>" & _P05 & "</D105>" & vbCrLf & _
                 "<D106>" & _P06 & "</D106>" & vbCrLf & _
                 "<D107>" & _P07 & "</D107>" & vbCrLf & _
                 "<D108>" & _P08 & "</D108>" & vbCrLf & _
                 "<D109>" & _P09 & "</D109>" & vbCrLf & _
                 "</Rec>"
          strKONTRAKT_INFO = InsertLenBlock_P364_PS_XML(strKONTRAKT_INFO) & vbCrLf
          strKONTRAKT_INFO = "<Table2 len=""&&&"" nRec=""1"">" & vbCrLf & _
                  strKONTRAKT_INFO & _
                  "</Table2>"
          strKONTRAKT_INFO = InsertLenBlock_P364_PS_XML(strKONTRAKT_INFO)
        Case -4
          Make_PS_XML_KONTRAKT_138I = -300
          GoTo ERR_EXIT
        Case -8
          Make_PS_XML_KONTRAKT_138I = -310
          GoTo ERR_EXIT
        Case -16
          Make_PS_XML_KONTRAKT_138I = -320
          GoTo ERR_EXIT
        Case -32
          Make_PS_XML_KONTRAKT_138I = -330
          GoTo ERR_EXIT
      End Select

      '(4) --------------+++
      'Table3
      '------------------+++

      strRec = ""
      strPS_PEREVOD_INFO = ""

      ' Here -4 is fatal (-400), unlike the Table4 reader below, where -4 gives an empty table.
      iRetCode = _
      ReadPS_PerevodInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC,
           _Reestr, _NDate, _DeistvieDate, _TypeResheniy, _D114, ERR_TEXT)
      Select Case iRetCode
        Case 0
          ' The five arrays are read at the same index, so _NDate, _DeistvieDate, _TypeResheniy
          ' and _D114 must be at least as long as _Reestr.
          For rec = 0 To UBound(_Reestr) - 1
            strRec = ""
            strRec = "<Rec RecID=""" & (rec + 1).ToString & """ len=""&&&"">" & vbCrLf & _
                   "<D110>" & _Reestr(rec) & "</D110>" & vbCrLf & _
                   "<D111>" & _NDate(rec) & "</D111>" & vbCrLf & _
                   "<D112>" & _DeistvieDate(rec) & "</D112>" & vbCrLf & _
                   "<D113>" & _TypeResheniy(rec) & "</D113>" & vbCrLf & _
                          "<D114>" & _D114(rec) & "</D114>" & vbCrLf & _
                   "</Rec>"
            strRec = InsertLenBlock_P364_PS_XML(strRec) & vbCrLf
            strPS_PEREVOD_INFO = strPS_PEREVOD_INFO & strRec
          Next
          strPS_PEREVOD_INFO = "<Table3 len=""&&&"" nRec=""" & (UBound(_Reestr).ToString) & """>" & vbCrLf & _
                      strPS_PEREVOD_INFO & _
                      "</Table3>"
          strPS_PEREVOD_INFO = InsertLenBlock_P364_PS_XML(strPS_PEREVOD_INFO)
        Case -4
          Make_PS_XML_KONTRAKT_138I = -400
          GoTo ERR_EXIT
        Case -16
          Make_PS_XML_KONTRAKT_138I = -410
          GoTo ERR_EXIT
      End Select

      '(5) --------------+++
      'Table4
      '------------------+++

      Dim _PS_MOD_NUM(0) As String
      Dim _PS_MOD_DATE(0) As String
      Dim _PS_MOD_SUM(0) As String
      Dim _PS_MOD_DOP_INFO(0) As String
      Dim _PS_MOD_TIP(0) As String

      strRec = ""
      strPS_MOD_INFO = ""
      iRetCode = _
      ReadPS_ModInfo_138I_XML(intRESIDENT_ID, intPS_ID, sD_CALC, _PS_MOD_NUM, _PS_MOD_DATE, _PS_MOD_SUM, _PS_MOD_DOP_INFO, _
                 _PS_MOD_TIP, ERR_TEXT)
      Select Case iRetCode
        Case 0
          For rec = 0 To UBound(_PS_MOD_NUM) - 1
            ' The initializer runs on each pass, so a tip attribute from an earlier record never
            ' carries over.
            Dim DOP_INFO As String = ""
            ' Both conditions must hold, and And evaluates both. Example: with low at or above
            ' Pril4_603p_2013 and a record date of 15.11.2013, tip="..." is added after len; with
            ' a date before 01.10.2013 or a lower low, it is left out. The comparison relies on
            ' FormatDateForEqual's results ordering the same way as the dates.
            If (low >= LowType.Pril4_603p_2013) And (FormatDateForEqual(_PS_MOD_DATE(rec)) >= FormatDateForEqual("01.10.2013")) Then
              DOP_INFO = $" tip=""{_PS_MOD_TIP(rec)}"""
            End If
            strRec = ""
            strRec = "<Rec RecID=""" & (rec + 1).ToString & """ len=""&&&""" & DOP_INFO & ">" & vbCrLf &
                           "<D115>" & _PS_MOD_NUM(rec) & "</D115>" & vbCrLf & _
                           "<D116>" & _PS_MOD_DATE(rec) & "</D116>" & vbCrLf & _
                           "<D117>" & _PS_MOD_SUM(rec) & "</D117>" & vbCrLf & _
                           "<D118>" & _PS_MOD_DOP_INFO(rec) & "</D118>" & vbCrLf & _
                           "</Rec>"
            strRec = InsertLenBlock_P364_PS_XML(strRec) & vbCrLf
            strPS_MOD_INFO = strPS_MOD_INFO & strRec
          Next
          strPS_MOD_INFO = "<Table4 len=""&&&"" nRec=""" & (UBound(_PS_MOD_NUM).ToString) & """>" & vbCrLf & _
                      strPS_MOD_INFO & _
                      "</Table4>"
          strPS_MOD_INFO = InsertLenBlock_P364_PS_XML(strPS_MOD_INFO)
        Case -4
          ' -4 gives an empty Table4 with nRec="0"; only -16 is fatal.
          strPS_MOD_INFO = "<Table4 len=""&&&"" nRec=""0"">" & vbCrLf &
                   "</Table4>"
          strPS_MOD_INFO = InsertLenBlock_P364_PS_XML(strPS_MOD_INFO)
        Case -16
          Make_PS_XML_KONTRAKT_138I = -500
          GoTo ERR_EXIT
      End Select

      '(6) --------------+++
      'Pasport0 KB
      '------------------+++

      Dim _PPrav_INFO As String
      _PPrav_INFO = ""

      ' This block comes from the contract reader's outputs and goes into TBODY without a wrapper.
      _PPrav_INFO = "<Pasport0>" & _Pasport0 & "</Pasport0>" & vbCrLf &
                    "<KBPr1>" & _KBPr1 & "</KBPr1>" & vbCrLf &
                    "<KBDate1>" & _KBDate1 & "</KBDate1>" & vbCrLf &
                    "<KBPr2>" & _KBPr2 & "</KBPr2>" & vbCrLf &
                    "<KBDate2>" & _KBDate2 & "</KBDate2>"

      '(0) --------------+++
      'THEADER
      '------------------+++

      strTHEADER = "<THEADER len=""&&&"" date=""" & ChangeSepDate(Format(Now, "dd.MM.yyyy")) & """ time=""" & Format(Now, "HH:mm:ss") & """ regn=""" & gBankRegNumber & """ file=""" & ("PS" & strN_PS.Substring(0, 8) & "_" & strN_PS.Substring(9, 4) & "_" & strN_PS.Substring(14, 4) & "_" & strN_PS.Substring(19, 1) & "_" & strN_PS.Substring(21, 1)) & "_" & gBankRegNumber.Substring(0, 4) & "_" & gBankRegNumber.Substring(5, 4) & ".xml""" & ">" & vbCrLf &
      "<RepType>ps_ei3</RepType>" & vbCrLf &
      "<Bank>" & strKBank & "</Bank>" & vbCrLf &
      "<Pasport>" & strN_PS.Trim & "</Pasport>" & vbCrLf &
      "<Date>" & _D_DATE & "</Date>" & vbCrLf &
      "</THEADER>"

      strTHEADER = InsertLenBlock_P364_PS_XML(strTHEADER) & vbCrLf

      Print(XmlFileNum, strTHEADER)

      '(7) --------------+++
      'Формирование тела формы 
      '------------------+++

      strTBODY = "<TBODY len=""&&&"" nTabl=""4"">" & vbCrLf & _
               strRESIDENT_INFO & vbCrLf & _
               strPARTNER_INFO & vbCrLf & _
               strKONTRAKT_INFO & vbCrLf & _
               strPS_PEREVOD_INFO & vbCrLf &
               strPS_MOD_INFO & vbCrLf & _
               _PPrav_INFO & vbCrLf & _
               "</TBODY>"
      strTBODY = InsertLenBlock_P364_PS_XML(strTBODY) & vbCrLf

      Print(XmlFileNum, strTBODY)


      Print(XmlFileNum, "</TRANSPORT>" & vbCrLf)

    Catch ex As Exception
      Make_PS_XML_KONTRAKT_138I = -10
      MsgBox("Ошибка формирования файла" & vbCrLf & xmlFile & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
      ' As in the first function, the partly written file goes to FileCloseKill.
      FileCloseKill(xmlFile, XmlFileNum)
      Exit Function
    End Try

    Try
      FileClose(XmlFileNum)
      ' Same read, convert to code page 1251 and rewrite step as in the first function.
      System.IO.File.WriteAllBytes(xmlFile, System.Text.Encoding.Convert(System.Text.Encoding.Default, System.Text.Encoding.GetEncoding(1251), System.IO.File.ReadAllBytes(xmlFile)))
      System.IO.File.SetCreationTime(xmlFile, dateCreate)
    Catch ex As Exception
      Make_PS_XML_KONTRAKT_138I = -8
      MsgBox("Ошибка закрытия файла" & vbCrLf & xmlFile & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
      Exit Function
    End Try

    Make_PS_XML_KONTRAKT_138I = 0
    Exit Function

ERR_EXIT:

    ' The file is still open here, because the jump leaves the Try before FileClose runs.
    FileCloseKill(xmlFile, XmlFileNum)

    Exit Function

  End Function

End Module
