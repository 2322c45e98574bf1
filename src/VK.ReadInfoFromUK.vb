' Reads one record for a given resident and record ID and hands its fields back to the caller
' through ByRef string parameters, formatted for output. A single stored-procedure call fills a
' DataSet, and only the first row of the first table is read. Each column is mapped to one output:
' NULL becomes an empty string, text is trimmed and passed through ReplaceXml, dates are formatted
' and passed through Common.ChangeSepDate, and amounts go through FormatSumForXML. A few outputs
' get special rules: combined INN/KPP values, placeholder codes for blank or zero values, and the
' later of two contract dates. The integer result reports the outcome, and the shared connection
' is closed in every case.
Option Strict Off
Option Explicit On

Imports ELSANOR.Common
Imports BCCAS.Data
Imports ELSANOR.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Partial Module VK

    ''' <summary>
    ''' Returns 0 on success, -4 when the procedure returns no row, -16 on any exception (strError
    ''' then holds its message), or the nonzero code from ReadValutaName (strError then holds the
    ''' text it returned). Outputs are written in order from top to bottom and are never rolled
    ''' back. On a nonzero result, the outputs assigned before the failure hold new values and the
    ''' later ones keep whatever the caller passed in. The optional ByRef parameters are assigned
    ''' the same way, and a caller that omits them simply never sees those values.
    ''' </summary>
    Public Function ReadInfoFromUK(ByVal intRESIDENT_ID As Integer, ByVal intPS_ID As Integer, ByRef strError As String, _
                ByRef strD_PS As String, _
                  ByRef strResident As String, _
                  ByRef strSubject As String, _
                  ByRef strRajon As String, _
                  ByRef strGorod As String, _
                  ByRef strNPunkt As String, _
                  ByRef strUlica As String, _
                  ByRef strDom As String, _
                  ByRef strKorpus As String, _
                  ByRef strOfis As String, _
                  ByRef strRegNum As String, _
                  ByRef strRegDate As String, _
                  ByRef strInn As String, _
                  ByRef strResidentN As String, _
                  ByRef strSubjectN As String, _
                  ByRef strRajonN As String, _
                  ByRef strGorodN As String, _
                  ByRef strNPunktN As String, _
                  ByRef strUlicaN As String, _
                  ByRef strDomN As String, _
                  ByRef strKorpusN As String, _
                  ByRef strOfisN As String, _
                  ByRef strRegNumN As String, _
                  ByRef strRegDateN As String, _
                  ByRef strInnN As String, _
                  ByRef strDocNum As String, _
                  ByRef strDocDate As String, _
                        ByRef strPasport0 As String, _
                        ByRef strNAMEB_OFORM As String, _
                        ByRef strD104 As String, _
                        ByRef strD105 As String, _
                        ByRef strD106 As String, _
                        ByRef strD107 As String, _
                        ByRef strD108 As String, _
                        ByRef strD109 As String, _
                        Optional ByRef strD110 As String = "", _
                        Optional ByRef strD111 As String = "", _
                        Optional ByRef strD112 As String = "", _
                        Optional ByRef strD127 As String = "", _
                        Optional ByRef strD128 As String = "", _
                        Optional ByRef strD129 As String = "", _
                        Optional ByRef strD130 As String = "", _
                        Optional ByRef strD131 As String = "", _
                        Optional ByRef strD132 As String = "", _
                        Optional ByRef strD133 As String = "", _
                        Optional ByRef strGR11 As String = "", _
                        Optional ByRef strGR12 As String = "", _
                        Optional ByRef strInvest As String = "", _
                        Optional ByRef strSum As String = "", _
                        Optional ByRef strPrk95 As String = "", _
                        Optional ByRef strPeriodPl As String = "", _
                        Optional ByRef strKBPr1 As String = "", _
                        Optional ByRef strKBDate1 As String = "", _
                        Optional ByRef strPriznak_L As String = "", _
                        Optional ByRef strCode_Country As String = "", _
                        Optional ByRef strF133 As String = "", _
                        Optional ByRef strF134 As String = "", _
                        Optional ByRef strF135 As String = "") As Integer

        ' Filled once by the stored procedure. Only Tables(0).Rows(0) is read, so any extra rows
        ' or tables are ignored.
        Dim PS As New DataSet
        ' Holds the trimmed INN and KPP of the registration block. They are only used to build
        ' strInn.
        Dim strINN1 As String = ""
        Dim strKPP1 As String = ""
        ' Same pair for the print (P_*) block, used to build strInnN.
        Dim strINN3 As String = ""
        Dim strKPP3 As String = ""
        ' Filled by ReadValutaName. It is used only as the error text when that call fails.
        Dim strNameSMOK As String = ""
        Dim intErr As Integer = 0

        ' Both are reset first, so a run that never reaches the Catch leaves strError empty.
        strError = ""
        ReadInfoFromUK = 0

        ' Any failure inside this block lands in the Catch, including a missing column name in
        ' Item(...) and a CDate or CDec conversion of an unsuitable value.
        Try

            'получим информацию из справки по бенефицару.
            Dim dataAdapter As New SqlDataAdapter( _
           "EXECUTE PS_SELECT_BY_ID " & _
               "        @BANK_ID     = " & gBANK_ID.ToString & "," & _
               "        @RESIDENT_ID = " & intRESIDENT_ID.ToString & "," & _
               "        @PS_ID       = " & intPS_ID.ToString _
           , gConString)

            ' Uses the global timeout instead of the adapter's default, because a slow procedure
            ' must not abort before the program-wide limit.
            dataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill runs the EXECUTE text against the shared connection held in gConString, which
            ' the Finally block closes afterwards.
            dataAdapter.Fill(PS)

            ' An empty result returns -4 with strError left empty. Exit Try still runs the Finally
            ' block, so the connection is closed.
            If PS.Tables(0).Rows.Count <= 0 Then
                ReadInfoFromUK = -4
                Exit Try
            End If

            ' Date columns follow one pattern: NULL gives "", otherwise the value is formatted as
            ' dd.MM.yyyy and then passed through Common.ChangeSepDate.
            If IsDBNull(PS.Tables(0).Rows(0).Item("D_PS")) Then
                strD_PS = ""
            Else
                strD_PS = Common.ChangeSepDate(Format(PS.Tables(0).Rows(0).Item("D_PS"), "dd.MM.yyyy"))
            End If

            ' Text columns follow one pattern: NULL gives "", otherwise the value is trimmed and
            ' passed through ReplaceXml.
            If IsDBNull(PS.Tables(0).Rows(0).Item("NAMER")) Then
                strResident = ""
            Else
                strResident = ReplaceXml(PS.Tables(0).Rows(0).Item("NAMER").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("SUB")) Then
                strSubject = ""
            Else
                strSubject = ReplaceXml(PS.Tables(0).Rows(0).Item("SUB").ToString.Trim())
            End If


            If IsDBNull(PS.Tables(0).Rows(0).Item("REGION")) Then
                strRajon = ""
            Else
                strRajon = ReplaceXml(PS.Tables(0).Rows(0).Item("REGION").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("CITY")) Then
                strGorod = ""
            Else
                strGorod = ReplaceXml(PS.Tables(0).Rows(0).Item("CITY").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("PUNKT")) Then
                strNPunkt = ""
            Else
                strNPunkt = ReplaceXml(PS.Tables(0).Rows(0).Item("PUNKT").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("STREET")) Then
                strUlica = ""
            Else
                strUlica = ReplaceXml(PS.Tables(0).Rows(0).Item("STREET").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("HOUSE")) Then
                strDom = ""
            Else
                strDom = ReplaceXml(PS.Tables(0).Rows(0).Item("HOUSE").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("KORPUS")) Then
                strKorpus = ""
            Else
                strKorpus = ReplaceXml(PS.Tables(0).Rows(0).Item("KORPUS").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("OFFICE")) Then
                strOfis = ""
            Else
                strOfis = ReplaceXml(PS.Tables(0).Rows(0).Item("OFFICE").ToString.Trim())
            End If

            ' The registration number is only trimmed and does not go through ReplaceXml, unlike
            ' the name and address fields above.
            If IsDBNull(PS.Tables(0).Rows(0).Item("OGRN")) Then
                strRegNum = ""
            Else
                strRegNum = PS.Tables(0).Rows(0).Item("OGRN").ToString.Trim()
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("DGR")) Then
                strRegDate = ""
            Else
                strRegDate = Common.ChangeSepDate(Format(PS.Tables(0).Rows(0).Item("DGR"), "dd.MM.yyyy"))
            End If

            ' strInn is cleared first because the two If blocks below only ever append to it.
            strInn = ""
            If IsDBNull(PS.Tables(0).Rows(0).Item("INN")) Then
                strINN1 = ""
            Else
                strINN1 = Convert.ToString(PS.Tables(0).Rows(0).Item("INN")).Trim
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("KPP")) Then
                strKPP1 = ""
            Else
                strKPP1 = Convert.ToString(PS.Tables(0).Rows(0).Item("KPP")).Trim
            End If

            ' INN and KPP are combined with a slash only when both are present. For example, INN
            ' "123" with KPP "456" gives "123/456", a blank INN with KPP "456" gives "456", and
            ' both blank gives "". Both values were already trimmed when read, so the Trim here
            ' changes nothing.
            If Len(Trim(strINN1)) > 0 Then
                strInn = strINN1
            End If

            If Len(Trim(strKPP1)) > 0 Then
                If Len(Trim(strInn)) > 0 Then
                    strInn = strInn & "/" & strKPP1
                Else
                    strInn = strKPP1
                End If
            End If

            '===========================================
            'ПРИЗНАК_ЮРИДИЧЕСКОГО_ЛИЦА
            If IsDBNull(PS.Tables(0).Rows(0).Item("P_PRIZ_CREDITOR_PRINT")) Then
                ' This optional output is filled from the print block, and the same NULL-to-empty
                ' rule applies.
                strPriznak_L = ""
            Else
                strPriznak_L = ReplaceXml(PS.Tables(0).Rows(0).Item("P_PRIZ_CREDITOR_PRINT").ToString.Trim())
            End If

            ' The P_*_PRINT columns repeat the name, address and registration block above and fill
            ' the ...N outputs, with the same NULL, trim and ReplaceXml rules.
            If IsDBNull(PS.Tables(0).Rows(0).Item("P_NAMER_PRINT")) Then
                strResidentN = ""
            Else
                strResidentN = ReplaceXml(PS.Tables(0).Rows(0).Item("P_NAMER_PRINT").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("P_SUB_PRINT")) Then
                strSubjectN = ""
            Else
                strSubjectN = ReplaceXml(PS.Tables(0).Rows(0).Item("P_SUB_PRINT").ToString.Trim())
            End If


            If IsDBNull(PS.Tables(0).Rows(0).Item("P_REGION_PRINT")) Then
                strRajonN = ""
            Else
                strRajonN = ReplaceXml(PS.Tables(0).Rows(0).Item("P_REGION_PRINT").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("P_CITY_PRINT")) Then
                strGorodN = ""
            Else
                strGorodN = ReplaceXml(PS.Tables(0).Rows(0).Item("P_CITY_PRINT").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("P_PUNKT_PRINT")) Then
                strNPunktN = ""
            Else
                strNPunktN = ReplaceXml(PS.Tables(0).Rows(0).Item("P_PUNKT_PRINT").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("P_STREET_PRINT")) Then
                strUlicaN = ""
            Else
                strUlicaN = ReplaceXml(PS.Tables(0).Rows(0).Item("P_STREET_PRINT").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("P_HOUSE_PRINT")) Then
                strDomN = ""
            Else
                strDomN = ReplaceXml(PS.Tables(0).Rows(0).Item("P_HOUSE_PRINT").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("P_KORPUS_PRINT")) Then
                strKorpusN = ""
            Else
                strKorpusN = ReplaceXml(PS.Tables(0).Rows(0).Item("P_KORPUS_PRINT").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("P_OFFICE_PRINT")) Then
                strOfisN = ""
            Else
                strOfisN = ReplaceXml(PS.Tables(0).Rows(0).Item("P_OFFICE_PRINT").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("P_OGRN_PRINT")) Then
                strRegNumN = ""
            Else
                ' As with OGRN above, this value is trimmed but not passed through ReplaceXml.
                strRegNumN = PS.Tables(0).Rows(0).Item("P_OGRN_PRINT").ToString.Trim()
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("P_DGR_PRINT")) Then
                strRegDateN = ""
            Else
                strRegDateN = Common.ChangeSepDate(Format(PS.Tables(0).Rows(0).Item("P_DGR_PRINT"), "dd.MM.yyyy"))
            End If

            ' strInnN is built exactly like strInn, but from P_INN_PRINT and P_KPP_PRINT.
            strInnN = ""
            If IsDBNull(PS.Tables(0).Rows(0).Item("P_INN_PRINT")) Then
                strINN3 = ""
            Else
                strINN3 = Convert.ToString(PS.Tables(0).Rows(0).Item("P_INN_PRINT")).Trim
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("P_KPP_PRINT")) Then
                strKPP3 = ""
            Else
                strKPP3 = Convert.ToString(PS.Tables(0).Rows(0).Item("P_KPP_PRINT")).Trim
            End If

            ' Example: P_INN_PRINT "123" with a NULL P_KPP_PRINT gives "123", with no trailing
            ' slash.
            If Len(Trim(strINN3)) > 0 Then
                strInnN = strINN3
            End If

            If Len(Trim(strKPP3)) > 0 Then
                If Len(Trim(strInnN)) > 0 Then
                    strInnN = strInnN & "/" & strKPP3
                Else
                    strInnN = strKPP3
                End If
            End If

            ' The document number is only trimmed, while the document date follows the shared date
            ' pattern.
            If IsDBNull(PS.Tables(0).Rows(0).Item("P_DOCUMENT_NUMBER_PRINT")) Then
                strDocNum = ""
            Else
                strDocNum = PS.Tables(0).Rows(0).Item("P_DOCUMENT_NUMBER_PRINT").ToString.Trim()
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("P_DOCUMENT_DATE_PRINT")) Then
                strDocDate = ""
            Else
                strDocDate = Common.ChangeSepDate(Format(PS.Tables(0).Rows(0).Item("P_DOCUMENT_DATE_PRINT"), "dd.MM.yyyy"))
            End If

            ' The country code is copied as trimmed text, with no ReplaceXml.
            If IsDBNull(PS.Tables(0).Rows(0).Item("P_KODS_PRINT")) Then
                strCode_Country = ""
            Else
                strCode_Country = PS.Tables(0).Rows(0).Item("P_KODS_PRINT").ToString.Trim()
            End If
            '===================================================

            If IsDBNull(PS.Tables(0).Rows(0).Item("N_PS_DR")) Then
                ' strPasport0 takes N_PS_DR as trimmed text without ReplaceXml, while NAMEB_OFORM
                ' below does go through ReplaceXml.
                strPasport0 = ""
            Else
                strPasport0 = PS.Tables(0).Rows(0).Item("N_PS_DR").ToString.Trim()
            End If
            If IsDBNull(PS.Tables(0).Rows(0).Item("NAMEB_OFORM")) Then
                strNAMEB_OFORM = ""
            Else
                strNAMEB_OFORM = ReplaceXml(PS.Tables(0).Rows(0).Item("NAMEB_OFORM").ToString.Trim())
            End If

            ' A NULL or all-blank N_KONTR is replaced by the fixed marker "БН", so strD104 is
            ' never empty. Any other value is trimmed and passed through ReplaceXml.
            If IsDBNull(PS.Tables(0).Rows(0).Item("N_KONTR")) Then
                strD104 = "БН"
            Else
                If PS.Tables(0).Rows(0).Item("N_KONTR").ToString.Trim().Length = 0 Then
                    strD104 = "БН"
                Else
                    strD104 = ReplaceXml(PS.Tables(0).Rows(0).Item("N_KONTR").ToString.Trim())
                End If
            End If

            ' When both dates exist, strD105 gets the later of D_KONTR and D_BEGIN_FIRST, and a
            ' tie picks D_KONTR. For example, D_KONTR 01.03 with D_BEGIN_FIRST 15.03 gives the
            ' 15.03 value. When only D_BEGIN_FIRST exists the result is "", and when only D_KONTR
            ' exists it is used as is. VB's And evaluates both IsDBNull calls, which is harmless
            ' here.
            If Not IsDBNull(PS.Tables(0).Rows(0).Item("D_KONTR")) And Not IsDBNull(PS.Tables(0).Rows(0).Item("D_BEGIN_FIRST")) Then
                If CDate(PS.Tables(0).Rows(0).Item("D_KONTR")) >= CDate(PS.Tables(0).Rows(0).Item("D_BEGIN_FIRST")) Then
                    strD105 = Common.ChangeSepDate(Format(PS.Tables(0).Rows(0).Item("D_KONTR"), "dd.MM.yyyy"))
                Else
                    strD105 = Common.ChangeSepDate(Format(PS.Tables(0).Rows(0).Item("D_BEGIN_FIRST"), "dd.MM.yyyy"))
                End If
            Else
                If IsDBNull(PS.Tables(0).Rows(0).Item("D_KONTR")) Then
                    strD105 = ""
                Else
                    strD105 = Common.ChangeSepDate(Format(PS.Tables(0).Rows(0).Item("D_KONTR"), "dd.MM.yyyy"))
                End If
            End If


            ' A NULL KVALK leaves both currency outputs empty with no lookup. Otherwise strD107
            ' gets the raw code and ReadValutaName fills strD106 from it.
            If IsDBNull(PS.Tables(0).Rows(0).Item("KVALK")) Then
                strD106 = ""
                strD107 = ""
            Else
                strD107 = PS.Tables(0).Rows(0).Item("KVALK").ToString.Trim()

                ' A nonzero result from the lookup stops the read at once. That code becomes the
                ' function result and its text becomes strError, so strD108 and every output after
                ' it keep the caller's values.
                intErr = ReadValutaName(strD107, strD106, strNameSMOK)

                If intErr <> 0 Then
                    ReadInfoFromUK = intErr
                    strError = strNameSMOK
                    Exit Try
                End If
            End If


            ' A zero amount becomes the marker "БС" instead of a formatted number, and NULL gives
            ' "". For example, SUMK 0 gives "БС", while 1500.5 gives FormatSumForXML(1500.5).
            If IsDBNull(PS.Tables(0).Rows(0).Item("SUMK")) Then
                strD108 = ""
            Else
                If CDec(PS.Tables(0).Rows(0).Item("SUMK")) = 0 Then
                    strD108 = "БС"
                Else
                    strD108 = FormatSumForXML(CDec(PS.Tables(0).Rows(0).Item("SUMK")))
                End If
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("D_END")) Then
                strD109 = ""
            Else
                strD109 = Common.ChangeSepDate(Format(PS.Tables(0).Rows(0).Item("D_END"), "dd.MM.yyyy"))
            End If

            ' Unlike SUMK, a zero here yields "" instead of a marker, so an empty strD110 means
            ' either NULL or zero.
            If IsDBNull(PS.Tables(0).Rows(0).Item("R3_G7")) Then
                strD110 = ""
            Else
                If CDec(PS.Tables(0).Rows(0).Item("R3_G7")) = 0 Then
                    strD110 = ""
                Else
                    strD110 = FormatSumForXML(CDec(PS.Tables(0).Rows(0).Item("R3_G7")))
                End If
            End If


            ' This uses the same rule as R3_G7: both NULL and zero produce "".
            If IsDBNull(PS.Tables(0).Rows(0).Item("F2_R3_G8")) Then
                strD111 = ""
            Else
                If CDec(PS.Tables(0).Rows(0).Item("F2_R3_G8")) = 0 Then
                    strD111 = ""
                Else
                    strD111 = FormatSumForXML(CDec(PS.Tables(0).Rows(0).Item("F2_R3_G8")))
                End If

            End If

            ' The value is copied as trimmed text with no numeric formatting, even though the
            ' neighbouring outputs are formatted as amounts.
            If IsDBNull(PS.Tables(0).Rows(0).Item("F2_R3_G10___F2_R3_1_G9")) Then
                strD112 = ""
            Else
                strD112 = PS.Tables(0).Rows(0).Item("F2_R3_G10___F2_R3_1_G9").ToString.Trim()
            End If


            ' In this group strD127, strD129, strD130 and strD131 go through ReplaceXml, while
            ' strD128 and strD132 are only trimmed.
            If IsDBNull(PS.Tables(0).Rows(0).Item("F2_R61_G1___F2_R8_1_G1")) Then
                strD127 = ""
            Else
                strD127 = ReplaceXml(PS.Tables(0).Rows(0).Item("F2_R61_G1___F2_R8_1_G1").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("F2_R61_G2___F2_R8_1_G2")) Then
                strD128 = ""
            Else
                strD128 = PS.Tables(0).Rows(0).Item("F2_R61_G2___F2_R8_1_G2").ToString.Trim()
            End If
            If IsDBNull(PS.Tables(0).Rows(0).Item("F2_R61_G3___F2_R8_1_G3")) Then
                strD129 = ""
            Else
                strD129 = ReplaceXml(PS.Tables(0).Rows(0).Item("F2_R61_G3___F2_R8_1_G3").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("F2_R61_G4___F2_R8_1_G4")) Then
                strD130 = ""
            Else
                strD130 = ReplaceXml(PS.Tables(0).Rows(0).Item("F2_R61_G4___F2_R8_1_G4").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("F2_R8_2")) Then
                strD131 = ""
            Else
                strD131 = ReplaceXml(PS.Tables(0).Rows(0).Item("F2_R8_2").ToString.Trim())
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("F2_R62_G1___F2_R8_3_G1")) Then
                strD132 = ""
            Else
                strD132 = PS.Tables(0).Rows(0).Item("F2_R62_G1___F2_R8_3_G1").ToString.Trim()
            End If

            ' Unlike SUMK, R3_G7 and F2_R3_G8, a zero here is still formatted by FormatSumForXML
            ' instead of being mapped to a marker or "".
            If IsDBNull(PS.Tables(0).Rows(0).Item("F2_R62_G2___F2_R8_3_G2")) Then
                strD133 = ""
            Else
                strD133 = FormatSumForXML(CDec(PS.Tables(0).Rows(0).Item("F2_R62_G2___F2_R8_3_G2")))
            End If

            'начало новых полей
            If IsDBNull(PS.Tables(0).Rows(0).Item("INITIAL_DEBT_KOD")) Then
                ' These three values are copied as trimmed text, and NULL gives "".
                strF133 = ""
            Else
                strF133 = PS.Tables(0).Rows(0).Item("INITIAL_DEBT_KOD").ToString.Trim()
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("INITIAL_DEBT_REGNB")) Then
                strF134 = ""
            Else
                strF134 = PS.Tables(0).Rows(0).Item("INITIAL_DEBT_REGNB").ToString.Trim()
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("INITIAL_DEBT_N_PS")) Then
                strF135 = ""
            Else
                strF135 = PS.Tables(0).Rows(0).Item("INITIAL_DEBT_N_PS").ToString.Trim()
            End If
            'конец новых полей

            If IsDBNull(PS.Tables(0).Rows(0).Item("F2_R9_1_1")) Then
                ' Both values are copied as trimmed text, with no ReplaceXml and no formatting.
                strGR11 = ""
            Else
                strGR11 = PS.Tables(0).Rows(0).Item("F2_R9_1_1").ToString.Trim()
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("F2_R9_1_2")) Then
                strGR12 = ""
            Else
                strGR12 = PS.Tables(0).Rows(0).Item("F2_R9_1_2").ToString.Trim()
            End If


            If IsDBNull(PS.Tables(0).Rows(0).Item("F2_R66_INVEST___F2_R9_3_INVEST")) Then
                strInvest = ""
            Else
                strInvest = PS.Tables(0).Rows(0).Item("F2_R66_INVEST___F2_R9_3_INVEST").ToString.Trim()
            End If

            ' Any non-NULL value, zero included, goes through CDec and FormatSumForXML. A value
            ' that CDec cannot convert raises an exception and ends in the -16 path.
            If IsDBNull(PS.Tables(0).Rows(0).Item("F2_R67_SUM___F2_R9_4_SUM")) Then
                strSum = ""
            Else
                strSum = FormatSumForXML(CDec(PS.Tables(0).Rows(0).Item("F2_R67_SUM___F2_R9_4_SUM")))
            End If

            ' 1.1.2.2.1.4   Признак_п._5_ст._95_ГК_РФ
            If IsDBNull(PS.Tables(0).Rows(0).Item("F1_VBK_R7_2_1_PRIZ")) Then
                ' This value is copied as trimmed text. NULL gives "".
                strPrk95 = ""
            Else
                strPrk95 = PS.Tables(0).Rows(0).Item("F1_VBK_R7_2_1_PRIZ").ToString.Trim
            End If

            'ПЕРИОД ПЛАТЕЖЕЙ
            If IsDBNull(PS.Tables(0).Rows(0).Item("F1_7_2_KOD_DAYS")) Then
                strPeriodPl = ""
            Else
                strPeriodPl = PS.Tables(0).Rows(0).Item("F1_7_2_KOD_DAYS").ToString.Trim
            End If

            ' The preceding-document type is copied as trimmed text, and its date below follows
            ' the shared date pattern.
            If IsDBNull(PS.Tables(0).Rows(0).Item("TYPE_DOC_PRED")) Then
                strKBPr1 = ""
            Else
                strKBPr1 = PS.Tables(0).Rows(0).Item("TYPE_DOC_PRED").ToString.Trim
            End If

            If IsDBNull(PS.Tables(0).Rows(0).Item("DATE_DOC_PRED")) Then
                strKBDate1 = ""
            Else
                strKBDate1 = Common.ChangeSepDate(Format(PS.Tables(0).Rows(0).Item("DATE_DOC_PRED"), "dd.MM.yyyy"))
            End If

            ' This is reached only when every column has been read and the currency lookup
            ' succeeded, which confirms the 0 result set at the start.
            ReadInfoFromUK = 0


        Catch ex As Exception
            ' Any exception yields -16 and its message. Outputs assigned before the exception keep
            ' their new values.
            ReadInfoFromUK = -16
            strError = ex.Message.ToString
        Finally
            ' Runs on every path, including both Exit Try exits and the exception path, so the
            ' shared connection held in gConString is closed after each call.
            gConString.Close()
        End Try
    End Function

End Module
