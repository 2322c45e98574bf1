' Reads per-row debt figures for a resident and payment from the PS_ZADOL_138 procedure into
' parallel string arrays ready for XML, asks three distribution procedures for an integer type
' code, and spells amounts out in Russian words. In the speller, NumberToText or NumberToTextVal
' stores the amount in dSUMMA, hands it to pubNum2Text12 for the ruble part and builds the kopeck
' part itself. The 1M/1W, 2M/2W and 3M/3W functions each spell one, two or three digits and pass
' shorter input one level down, the M set with masculine units and the W set with feminine ones
' (одна, две). Because dSUMMA is a shared module field, the word for a zero digit depends on
' whichever amount was set last, so concurrent or stray calls affect each other.
Imports System.Data.SqlClient
Imports BCCAS.Current

Partial Module VK

    ''' <summary>
    ''' Whole amount currently being spelled, written by NumberToText and NumberToTextVal. The digit
    ''' functions read it so that a 0 digit becomes "ноль" only when the entire amount is zero.
    ''' </summary>
    Private dSUMMA As Decimal

    ''' <summary>
    ''' Returns 0 on success, -4 when the procedure gives no rows and -16 on an exception (with the
    ''' text in strError). Row i fills index i of every array, and each array always ends with one
    ''' extra unset element, so n rows give n+1 elements.
    ''' </summary>
    Public Function ReadZadolInfo_138I_XML(ByVal intRESIDENT_ID As Integer, _
                                       ByVal intPS_ID As Integer, _
                                       ByVal sD_CALC As String, _
                                       ByRef aD402() As String, _
                                       ByRef aD403() As String, _
                                       ByRef aD404() As String, _
                                       ByRef aD405() As String, _
                                       ByRef aD406() As String, _
                                       ByRef aD407() As String, _
                                       ByRef strError As String _
                                      ) As Integer

        Dim ds As New DataSet
        Dim da As SqlDataAdapter
        Dim i As Integer
        Dim ret As Integer


        ' An empty date is sent as the SQL literal NULL; any other value is reformatted by
        ' Common.FormatDateForSQL before being spliced into the command text.
        If sD_CALC.Length = 0 Then
            sD_CALC = "NULL"
        Else
            sD_CALC = Common.FormatDateForSQL(sD_CALC)
        End If

        strError = ""
        ret = 0
        ' Resetting every output to a single element means a -4 or -16 result still leaves valid
        ' one-element arrays rather than the caller's old contents.
        ReDim aD402(0)
        ReDim aD403(0)
        ReDim aD404(0)
        ReDim aD405(0)
        ReDim aD406(0)
        ReDim aD407(0)
        Try

            ' The call is assembled as text, so each value must already be in SQL literal form;
            ' the bank comes from the global gBANK_ID, not from a parameter.
            da = New SqlDataAdapter( _
                "EXECUTE PS_ZADOL_138 " & _
                      "          @BANK_ID     = " & BCCAS.Common.gBANK_ID.ToString & ", " & _
                      "        @RESIDENT_ID = " & intRESIDENT_ID.ToString & ", " & _
                      "        @PS_ID       = " & intPS_ID.ToString & ", " & _
                      "        @D_CALC      = " & sD_CALC, _
                      Common.gConString)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            da.Fill(ds)

            ' No rows is reported as -4, with the arrays left at one unset element each.
            If ds.Tables(0).Rows.Count <= 0 Then
                ret = -4
                Exit Try
            End If

            For i = 0 To ds.Tables(0).Rows.Count - 1

                ' Growing to i+1 keeps room one slot ahead, e.g. after row 0 each array has
                ' indexes 0 and 1, and after the last row the final slot stays unset.
                ReDim Preserve aD402(i + 1)
                ReDim Preserve aD403(i + 1)
                ReDim Preserve aD404(i + 1)
                ReDim Preserve aD405(i + 1)
                ReDim Preserve aD406(i + 1)
                ReDim Preserve aD407(i + 1)

                ' A database NULL becomes an empty string in every column, so the caller cannot
                ' tell NULL from an empty value.
                If IsDBNull(ds.Tables(0).Rows(i)("KVALK_G2")) Then
                    aD402(i) = ""
                Else

                    ' The text column is trimmed and passed through ReplaceXml before being
                    ' stored; the sum columns below go through Decimal and Common.FormatSumForXML
                    ' instead.
                    aD402(i) = ReplaceXml(ds.Tables(0).Rows(i)("KVALK_G2").ToString().Trim())

                End If

                ' сумма начислений
                If IsDBNull(ds.Tables(0).Rows(i)("SUM_OPL_G3")) Then
                    aD403(i) = ""
                Else
                    aD403(i) = Common.FormatSumForXML(CDec(ds.Tables(0).Rows(i)("SUM_OPL_G3")))
                End If

                ' сумма перерасчетов
                If IsDBNull(ds.Tables(0).Rows(i)("SUM_OPL_G4")) Then
                    aD404(i) = ""
                Else
                    aD404(i) = Common.FormatSumForXML(CDec(ds.Tables(0).Rows(i)("SUM_OPL_G4")))
                End If

                ' сумма периодических выплат
                If IsDBNull(ds.Tables(0).Rows(i)("SUM_PD_G5")) Then
                    aD405(i) = ""
                Else
                    aD405(i) = Common.FormatSumForXML(CDec(ds.Tables(0).Rows(i)("SUM_PD_G5")))
                End If

                ' сумма перерасчетов
                If IsDBNull(ds.Tables(0).Rows(i)("SUM_PD_G6")) Then
                    aD406(i) = ""
                Else
                    aD406(i) = Common.FormatSumForXML(CDec(ds.Tables(0).Rows(i)("SUM_PD_G6")))
                End If

                ' сумма задолжностей
                If IsDBNull(ds.Tables(0).Rows(i)("SUM_ZADOL")) Then
                    aD407(i) = ""
                Else
                    aD407(i) = Common.FormatSumForXML(CDec(ds.Tables(0).Rows(i)("SUM_ZADOL")))
                End If

            Next

            ret = 0
            Exit Try

        Catch ex As Exception
            ' Any failure, including a missing column or a value CDec cannot convert, ends the
            ' loop here, keeping whatever rows were filled so far.
            ret = -16
            strError = ex.ToString
        Finally
            ' Runs on every path, including the -4 and success exits via Exit Try, so the shared
            ' connection is closed after each call.
            Common.gConString.Close()
        End Try


        Return ret

    End Function


    ''' <summary>
    ''' Returns the integer that dbo.DEF_RASPRED_OPLATA gives back, or 0 after showing an error
    ''' message, so a failure and a procedure result of 0 look the same to the caller.
    ''' </summary>
    Public Function CheckOplataForRaspredToSPR_CONFIRM(pKODOP As String, _
                                       pDIRECTION As String, _
                                       pTYPE As String, _
                                       pPRIZ_138 As String, _
                                       pVID_KONTR As String) As Integer

        Dim command As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.DEF_RASPRED_OPLATA", CommandType.StoredProcedure)
        With command.Parameters
            ' входные параметры
            .AddWithValue("@PRIZ_138", pPRIZ_138)
            .AddWithValue("@KODOP", pKODOP)
            .AddWithValue("@DIRECTION", pDIRECTION)
            ' pTYPE is read with .Length, so it must not be Nothing; an empty type is sent as
            ' NULL.
            .AddWithValue("@TYPE", If(pTYPE.Length > 0, pTYPE, DBNull.Value))
            ' VID_KONTR accepts Nothing as well as an empty string, both sent as NULL.
            .AddWithValue("@VID_KONTR", If(Not String.IsNullOrEmpty(pVID_KONTR), pVID_KONTR, DBNull.Value))
        End With

        ' The procedure's return value is requested as an Int, and CInt below relies on that.
        Dim result = BCCAS.Security.Sql.ExecuteFunction(command, SqlDbType.Int)
        If result.Status <> BCCAS.Security.ExecuteCommandStatus.NoError Then
            BCCAS.Message.Error("Произошла ошибка при определении типа платежа.", result.Error, "")
            Return 0
        End If

        Return CInt(result.ReturnValue)

    End Function

    ''' <summary>
    ''' Same parameters and error handling as the payment check above, but asks
    ''' dbo.DEF_RASPRED_OPLATA_VOZV and reports a return-type error.
    ''' </summary>
    Public Function CheckOplataForRaspredToOPLATA(pKODOP As String, _
                                    pDIRECTION As String, _
                                    pTYPE As String, _
                                    pPRIZ_138 As String, _
                                    pVID_KONTR As String) As Integer

        Const nameProc As String = "DEF_RASPRED_OPLATA_VOZV"

        Dim command As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo." + nameProc, CommandType.StoredProcedure)
        With command.Parameters
            ' входные параметры
            .AddWithValue("@PRIZ_138", pPRIZ_138)
            .AddWithValue("@KODOP", pKODOP)
            .AddWithValue("@DIRECTION", pDIRECTION)
            .AddWithValue("@TYPE", If(pTYPE.Length > 0, pTYPE, DBNull.Value))
            .AddWithValue("@VID_KONTR", If(Not String.IsNullOrEmpty(pVID_KONTR), pVID_KONTR, DBNull.Value))
        End With

        Dim result = BCCAS.Security.Sql.ExecuteFunction(command, SqlDbType.Int)
        If result.Status <> BCCAS.Security.ExecuteCommandStatus.NoError Then
            BCCAS.Message.Error("Произошла ошибка при определении типа возврата.", result.Error, "")
            Return 0
        End If
        Return CInt(result.ReturnValue)

    End Function

    ''' <summary>
    ''' Unlike the two checks above, DIRECTION is optional here and becomes NULL when empty. Every
    ''' string read with .Length must not be Nothing (VID_KONTR, Nothing without a contract, goes as NULL).
    ''' </summary>
    Public Function CheckSPR_CONFIRMForRaspredToOplata(pKODD As String, _
                                   pDIRECTION As String, _
                                   pTYPE As String, _
                                   pPR_NOT_CALC As String, _
                                   pVID_KONTR As String, _
                                   pPR_PERERAB As String) As Integer

        Dim command As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.DEF_RASPRED_PD", CommandType.StoredProcedure)
        With command.Parameters
            ' входные параметры
            .AddWithValue("@KODD", pKODD)
            .AddWithValue("@DIRECTION", If(pDIRECTION.Length > 0, pDIRECTION, DBNull.Value))
            .AddWithValue("@TYPE", If(pTYPE.Length > 0, pTYPE, DBNull.Value))
            ' PR_PERERAB, like TYPE and DIRECTION, must not be Nothing and becomes NULL when
            ' empty.
            .AddWithValue("@PR_PERERAB", If(pPR_PERERAB.Length > 0, pPR_PERERAB, DBNull.Value))
            .AddWithValue("@VID_KONTR", If(Not String.IsNullOrEmpty(pVID_KONTR), pVID_KONTR, DBNull.Value))
        End With

        Dim result = BCCAS.Security.Sql.ExecuteFunction(command, SqlDbType.Int)
        If result.Status <> BCCAS.Security.ExecuteCommandStatus.NoError Then
            BCCAS.Message.Error("Произошла ошибка при определении типа ПД.", result.Error, "")
            Return 0
        End If
        Return CType(result.ReturnValue, Integer)

    End Function

#Region " Сумма прописью "

    ''' <summary>
    ''' Builds "&lt;ruble part&gt; рубль/рубля/рублей NN копейка/копейки/копеек." and capitalises
    ''' the first letter, or prefixes "Минус " for negative amounts.
    ''' </summary>
    Public Function NumberToText(ByVal dNum As Double) As String

        NumberToText = ""
        Dim Str1 As String = ""
        Dim Str2 As String = ""
        Dim DelLast As Integer
        Dim Kop As Integer

        ' Must be set before pubNum2Text12 runs, since the digit functions check it to decide
        ' whether a 0 digit is spelled.
        dSUMMA = CDec(dNum) ' Глобальная

        ' Last digit of the integer part, taken from its string form; for -21.5 Fix gives -21 and
        ' the digit is 1.
        DelLast = Microsoft.VisualBasic.Right(Fix(dNum), 1)
        Select Case DelLast
            Case 0, 5, 6, 7, 8, 9 : Str1 = pubNum2Text12(dNum) & " рублей "
            Case 1 : Str1 = pubNum2Text12(dNum) & " рубль "
            Case 2, 3, 4 : Str1 = pubNum2Text12(dNum) & " рубля "
        End Select

        ' 11 to 14 always take рублей, overriding the last-digit rule: 112 ends in 2 (рубля) but
        ' its last two digits are 12, so it gets рублей.
        If CInt(Microsoft.VisualBasic.Right(Fix(dNum), 2)) = 11 Or CInt(Microsoft.VisualBasic.Right(Fix(dNum), 2)) = 12 Or CInt(Microsoft.VisualBasic.Right(Fix(dNum), 2)) = 13 Or CInt(Microsoft.VisualBasic.Right(Fix(dNum), 2)) = 14 Then Str1 = pubNum2Text12(dNum) & " рублей "

        ' Kopecks are the last two characters of the amount in hundredths; Math.Round uses
        ' banker's rounding here, so 12.05 gives 1205 and Kop = 5, shown later as "05".
        Kop = Microsoft.VisualBasic.Right(CStr(Math.Round(dNum * 100, 0)), 2)

        ' Kopeck wording follows the same rule as rubles: 1 gives копейка, 2 to 4 копейки, others
        ' копеек, with 11 to 14 forced to копеек below.
        DelLast = Microsoft.VisualBasic.Right(CStr(Kop), 1)
        Select Case DelLast
            Case 0, 5, 6, 7, 8, 9
                Str2 = Kop.ToString.Trim.PadLeft(2, "0"c) & " копеек."
            Case 1 : Str2 = Kop.ToString.Trim.PadLeft(2, "0"c) & " копейка."
            Case 2, 3, 4 : Str2 = Kop.ToString.Trim.PadLeft(2, "0"c) & " копейки."
        End Select

        If Kop = 11 Or Kop = 12 Or Kop = 13 Or Kop = 14 Then Str2 = Kop.ToString.Trim.PadLeft(2, "0"c) & " копеек."

        ' Negative results keep their lowercase start after "Минус "; only non-negative text is
        ' capitalised on its first character.
        If dNum < 0 Then NumberToText = "Минус " & Microsoft.VisualBasic.Trim(Str1 & Str2)
        If dNum >= 0 Then NumberToText = UCase(Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Trim(Str1 & Str2), 1)) & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Trim(Str1 & Str2), Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Trim(Str1 & Str2)) - 1)

    End Function

    ''' <summary>
    ''' Same layout as NumberToText but with no currency words: the integer part is followed by "и
    ''' NN/100", e.g. 5.30 ends with "и 30/100".
    ''' </summary>
    Public Function NumberToTextVal(ByVal dNum As Double) As String

        NumberToTextVal = ""
        Dim Str1 As String = ""
        Dim Str2 As String = ""
        Dim DelLast As Integer
        Dim Kop As Integer

        dSUMMA = CDec(dNum) ' Глобальная

        DelLast = Microsoft.VisualBasic.Right(Fix(dNum), 1)

        Str1 = pubNum2Text12(dNum) & " и "

        ' Kopecks are derived exactly as in NumberToText; the trailing space after "/100" is
        ' removed by the Trim below.
        Kop = Microsoft.VisualBasic.Right(CStr(Math.Round(dNum * 100, 0)), 2)

        Str2 = Kop.ToString.Trim.PadLeft(2, "0"c) & "/100 "

        If dNum < 0 Then NumberToTextVal = "Минус " & Microsoft.VisualBasic.Trim(Str1 & Str2)
        If dNum >= 0 Then NumberToTextVal = UCase(Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Trim(Str1 & Str2), 1)) & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Trim(Str1 & Str2), Microsoft.VisualBasic.Len(Microsoft.VisualBasic.Trim(Str1 & Str2)) - 1)

    End Function

    ''' <summary>
    ''' Masculine word for a single digit 0 to 9; larger values come back as the number followed by
    ''' "(больше 9)".
    ''' </summary>
    Public Function pubNum2Text1M(ByVal dNum As Double) As String

        Dim Str As String = ""

        ' The sign and fraction are dropped first, so -3.7 is spelled as 3.
        dNum = Math.Abs(Fix(dNum))
        If dNum < 0 Then
            pubNum2Text1M = dNum & "(меньше 0)"
            Exit Function
        End If

        If dNum > 9 Then
            pubNum2Text1M = dNum & "(больше 9)"
            Exit Function
        End If

        Select Case dNum
            ' Zero is spelled only when the whole amount in dSUMMA is zero; otherwise it yields an
            ' empty string, so zero digits inside a larger number add no word.
            Case 0 : If dSUMMA = 0 Then Str = "ноль"
            Case 1 : Str = "один"
            Case 2 : Str = "два"
            Case 3 : Str = "три"
            Case 4 : Str = "четыре"
            Case 5 : Str = "пять"
            Case 6 : Str = "шесть"
            Case 7 : Str = "семь"
            Case 8 : Str = "восемь"
            Case 9 : Str = "девять"
        End Select

        pubNum2Text1M = Str

    End Function

    ''' <summary>
    ''' Feminine counterpart of pubNum2Text1M, differing only in одна and две.
    ''' </summary>
    Public Function pubNum2Text1W(ByVal dNum As Double) As String

        Dim Str As String = ""

        dNum = Math.Abs(Fix(dNum))
        If dNum < 0 Then
            pubNum2Text1W = dNum & "(меньше 0)"
            Exit Function
        End If

        If dNum > 9 Then
            pubNum2Text1W = dNum & "(больше 9)"
            Exit Function
        End If

        Select Case dNum
            Case 0 : If dSUMMA = 0 Then Str = "ноль"
            Case 1 : Str = "одна"
            Case 2 : Str = "две"
            Case 3 : Str = "три"
            Case 4 : Str = "четыре"
            Case 5 : Str = "пять"
            Case 6 : Str = "шесть"
            Case 7 : Str = "семь"
            Case 8 : Str = "восемь"
            Case 9 : Str = "девять"
        End Select

        pubNum2Text1W = Str

    End Function

    ''' <summary>
    ''' Masculine words for 0 to 99, judged by the digit count of the integer part: one digit goes
    ''' to pubNum2Text1M and three or more come back as the number followed by "больше 99".
    ''' </summary>
    Public Function pubNum2Text2M(ByVal dNum As Double) As String

        Dim Str As String = ""

        dNum = Math.Abs(Fix(dNum))

        If Microsoft.VisualBasic.Len(CStr(dNum)) <= 1 Then
            pubNum2Text2M = pubNum2Text1M(dNum)
            Exit Function
        End If


        If Microsoft.VisualBasic.Len(CStr(dNum)) > 2 Then
            pubNum2Text2M = dNum & "больше 99"
            Exit Function
        End If

        Dim Num1, Num2 As Integer

        Select Case dNum
            Case 10 : Str = "десять"
            Case 11 : Str = "одиннадцать"
            Case 12 : Str = "двенадцать"
            Case 13 : Str = "тринадцать"
            Case 14 : Str = "четырнадцать"
            Case 15 : Str = "пятнадцать"
            Case 16 : Str = "шестнадцать"
            Case 17 : Str = "семнадцать"
            Case 18 : Str = "восемнадцать"
            Case 19 : Str = "девятнадцать"
            Case 20, 21, 22, 23, 24, 25, 26, 27, 28, 29 : Str = "двадцать"
            Case 30, 31, 32, 33, 34, 35, 36, 37, 38, 39 : Str = "тридцать"
            Case 40, 41, 42, 43, 44, 45, 46, 47, 48, 49 : Str = "сорок"
            Case 50, 51, 52, 53, 54, 55, 56, 57, 58, 59 : Str = "пятьдесят"
            Case 60, 61, 62, 63, 64, 65, 66, 67, 68, 69 : Str = "шестьдесят"
            Case 70, 71, 72, 73, 74, 75, 76, 77, 78, 79 : Str = "семьдесят"
            Case 80, 81, 82, 83, 84, 85, 86, 87, 88, 89 : Str = "восемьдесят"
            Case 90, 91, 92, 93, 94, 95, 96, 97, 98, 99 : Str = "девяносто"
        End Select

        ' First and last characters of the two-digit number give the tens and units digits.
        Num1 = Microsoft.VisualBasic.Left(CStr(dNum), 1)
        Num2 = Microsoft.VisualBasic.Right(CStr(dNum), 1)

        ' Only 20 to 99 with a non-zero unit get a second word, e.g. 47 gives "сорок семь"; 10 to
        ' 19 have a first digit of 1 and stay one word.
        If Num1 >= 2 And Num1 <= 9 And Num2 >= 1 And Num2 <= 9 Then Str = Str & " " & pubNum2Text1M(CInt(Microsoft.VisualBasic.Right(CStr(dNum), 1)))

        pubNum2Text2M = Str

    End Function

    ''' <summary>
    ''' Feminine counterpart of pubNum2Text2M, e.g. 42 gives "сорок две".
    ''' </summary>
    Public Function pubNum2Text2W(ByVal dNum As Double) As String

        Dim Str As String = ""

        dNum = Math.Abs(Fix(dNum))

        If Microsoft.VisualBasic.Len(CStr(dNum)) <= 1 Then
            pubNum2Text2W = pubNum2Text1W(dNum)
            Exit Function
        End If


        If Microsoft.VisualBasic.Len(CStr(dNum)) > 2 Then
            pubNum2Text2W = dNum & "больше 99"
            Exit Function
        End If

        Dim Num1, Num2 As Integer

        Select Case dNum
            Case 10 : Str = "десять"
            Case 11 : Str = "одиннадцать"
            Case 12 : Str = "двенадцать"
            Case 13 : Str = "тринадцать"
            Case 14 : Str = "четырнадцать"
            Case 15 : Str = "пятнадцать"
            Case 16 : Str = "шестнадцать"
            Case 17 : Str = "семнадцать"
            Case 18 : Str = "восемнадцать"
            Case 19 : Str = "девятнадцать"
            Case 20, 21, 22, 23, 24, 25, 26, 27, 28, 29 : Str = "двадцать"
            Case 30, 31, 32, 33, 34, 35, 36, 37, 38, 39 : Str = "тридцать"
            Case 40, 41, 42, 43, 44, 45, 46, 47, 48, 49 : Str = "сорок"
            Case 50, 51, 52, 53, 54, 55, 56, 57, 58, 59 : Str = "пятьдесят"
            Case 60, 61, 62, 63, 64, 65, 66, 67, 68, 69 : Str = "шестьдесят"
            Case 70, 71, 72, 73, 74, 75, 76, 77, 78, 79 : Str = "семьдесят"
            Case 80, 81, 82, 83, 84, 85, 86, 87, 88, 89 : Str = "восемьдесят"
            Case 90, 91, 92, 93, 94, 95, 96, 97, 98, 99 : Str = "девяносто"
        End Select

        Num1 = Microsoft.VisualBasic.Left(CStr(dNum), 1)
        Num2 = Microsoft.VisualBasic.Right(CStr(dNum), 1)

        If Num1 >= 2 And Num1 <= 9 And Num2 >= 1 And Num2 <= 9 Then Str = Str & " " & pubNum2Text1W(CInt(Microsoft.VisualBasic.Right(CStr(dNum), 1)))

        pubNum2Text2W = Str

    End Function

    ''' <summary>
    ''' Masculine words for 0 to 999: up to two digits go to pubNum2Text2M, four or more come back
    ''' as the number followed by "(больше 999)", and three digits get a hundreds word.
    ''' </summary>
    Public Function pubNum2Text3M(ByVal dNum As Double) As String

        Dim Str As String = ""

        dNum = Math.Abs(Fix(dNum))

        If Microsoft.VisualBasic.Len(CStr(dNum)) <= 2 Then
            pubNum2Text3M = pubNum2Text2M(dNum)
            Exit Function
        End If

        If Microsoft.VisualBasic.Len(CStr(dNum)) > 3 Then
            pubNum2Text3M = dNum & "(больше 999)"
            Exit Function
        End If

        If dNum >= 100 And dNum < 200 Then Str = "сто"
        If dNum >= 200 And dNum < 300 Then Str = "двести"
        If dNum >= 300 And dNum < 400 Then Str = "триста"
        If dNum >= 400 And dNum < 500 Then Str = "четыреста"
        If dNum >= 500 And dNum < 600 Then Str = "пятьсот"
        If dNum >= 600 And dNum < 700 Then Str = "шестьсот"
        If dNum >= 700 And dNum < 800 Then Str = "семьсот"
        If dNum >= 800 And dNum < 900 Then Str = "восемьсот"
        If dNum >= 900 And dNum < 1000 Then Str = "девятьсот"


        ' The remainder is the last two digits; for 305 that is "05", spelled by pubNum2Text2M(5)
        ' as "пять", giving "триста пять", while 300 stays "триста".
        If CInt(Microsoft.VisualBasic.Right(CStr(dNum), 2)) <> 0 Then
            Str = Str & " " & pubNum2Text2M(CInt(Microsoft.VisualBasic.Right(CStr(dNum), 2)))
        End If

        pubNum2Text3M = Str

    End Function

    ''' <summary>
    ''' Feminine counterpart of pubNum2Text3M, using pubNum2Text2W for the last two digits.
    ''' </summary>
    Public Function pubNum2Text3W(ByVal dNum As Double) As String

        Dim Str As String = ""

        dNum = Math.Abs(Fix(dNum))

        If Microsoft.VisualBasic.Len(CStr(dNum)) <= 2 Then
            pubNum2Text3W = pubNum2Text2W(dNum)
            Exit Function
        End If

        If Microsoft.VisualBasic.Len(CStr(dNum)) > 3 Then
            pubNum2Text3W = dNum & "(больше 999)"
            Exit Function
        End If

        If dNum >= 100 And dNum < 200 Then Str = "сто"
        If dNum >= 200 And dNum < 300 Then Str = "двести"
        If dNum >= 300 And dNum < 400 Then Str = "триста"
        If dNum >= 400 And dNum < 500 Then Str = "четыреста"
        If dNum >= 500 And dNum < 600 Then Str = "пятьсот"
        If dNum >= 600 And dNum < 700 Then Str = "шестьсот"
        If dNum >= 700 And dNum < 800 Then Str = "семьсот"
        If dNum >= 800 And dNum < 900 Then Str = "восемьсот"
        If dNum >= 900 And dNum < 1000 Then Str = "девятьсот"

        If CInt(Microsoft.VisualBasic.Right(CStr(dNum), 2)) <> 0 Then
            Str = Str & " " & pubNum2Text2W(CInt(Microsoft.VisualBasic.Right(CStr(dNum), 2)))
        End If

        pubNum2Text3W = Str

    End Function

#End Region


End Module
