' Converts whole numbers to Russian words and wraps several stored procedures, and also builds XML
' file names, defaults inspection dates and sets main-form menu access. pubNum2Text12,
' pubNum2Text9 and pubNum2Text6 form a chain: each one names its own group and passes the
' remaining digits to the next smaller function. The database helpers share the globals
' gConString, gBANK_ID and gCommandTimeout, and each closes gConString in its Finally block, so
' they do not leave the shared connection open. FFrmMain must be assigned before
' VerificationOfRightsToReadDocuments runs, because that routine reads its controls.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports ClosedXML.Excel
Imports System.Web.HttpUtility

Partial Module VK
    ''' <summary>
    ''' Main form whose buttons and menu items VerificationOfRightsToReadDocuments enables or
    ''' disables; while it is Nothing, that routine fails for non-audit users.
    ''' </summary>
    Public FFrmMain As FrmMainNew

    ''' <summary>
    ''' Spells out values of up to six digits. Numbers of three digits or fewer go straight to
    ''' pubNum2Text3M. Longer ones are split into a thousands count, read with pubNum2Text3W, and
    ''' the last three digits, read with pubNum2Text3M, with the Russian form of "thousand" chosen
    ''' between them.
    ''' </summary>
    Public Function pubNum2Text6(ByVal dNum As Double) As String
        Dim ssS As String, sMil As String = "тысяч"

        ' Fix truncates toward zero and Abs drops the sign, so -1234.9 becomes 1234; the
        ' digit-count tests below therefore see only digits.
        dNum = Math.Abs(Fix(dNum))
        If Len(CStr(dNum)) <= 3 Then
            ssS = pubNum2Text3M(dNum)
        ElseIf Len(CStr(dNum)) > 6 Then
            ' Seven or more digits are not spelled out; the digits are returned with a range note
            ' appended.
            ssS = CStr(dNum) & "(больше 999 999)"
        Else
            ' Right on the numeric thousands count converts it to text and takes its last digit: 1
            ' selects the singular form, 2 to 4 the paucal form, and 0 or 5 to 9 keep the default
            ' genitive plural.
            Select Case CInt(Right(Fix(dNum / 1000), 1))
                Case 1 : sMil = "тысяча"
                Case 2 To 4 : sMil = "тысячи"
            End Select
            ' Last two digits 11 to 14 override the previous choice, so 12000 gives "тысяч" even
            ' though its last digit 2 would have picked "тысячи".
            Select Case CInt(Right(Fix(dNum / 1000), 2))
                Case 11 To 14 : sMil = "тысяч"
            End Select
            ' Example: for 21345 the thousands count is 21, giving "тысяча" (last digit 1, and 21
            ' is not in 11 to 14), and Right(...,3) gives "345". Trim strips the outer space when
            ' a part produces an empty string.
            ssS = Trim(pubNum2Text3W(Fix(dNum / 1000)) & " " & sMil & " " & pubNum2Text3M(CDbl(Right(CStr(dNum), 3))))
        End If
        pubNum2Text6 = ssS
    End Function

    ''' <summary>
    ''' Same scheme one level up. Up to six digits delegates wholly to pubNum2Text6; seven to nine
    ''' digits names the millions with pubNum2Text3M and passes the last six digits to pubNum2Text6.
    ''' </summary>
    Public Function pubNum2Text9(ByVal dNum As Double) As String
        Dim ssS As String, sMil As String = "миллионов"

        dNum = Math.Abs(Fix(dNum))
        If Len(CStr(dNum)) <= 6 Then
            ssS = pubNum2Text6(dNum)
        ElseIf Len(CStr(dNum)) > 9 Then
            ssS = CStr(dNum) & "(больше 999 999 999)"
        Else
            ' Word form for the millions count follows the same last-digit and 11 to 14 rules as
            ' in pubNum2Text6.
            Select Case CInt(Right(Fix(dNum / 1000000), 1))
                Case 1 : sMil = "миллион"
                Case 2 To 4 : sMil = "миллиона"
            End Select
            Select Case CInt(Right(Fix(dNum / 1000000), 2))
                Case 11 To 14 : sMil = "миллионов"
            End Select
            ' Example: 2500000 gives millions count 2, hence "миллиона", and the remainder
            ' "500000" goes to pubNum2Text6.
            ssS = Trim(pubNum2Text3M(Fix(dNum / 1000000)) & " " & sMil & " " & pubNum2Text6(CDbl(Right(CStr(dNum), 6))))
        End If
        pubNum2Text9 = ssS
    End Function

    ''' <summary>
    ''' Top of the chain: up to nine digits delegates to pubNum2Text9; ten to twelve digits names
    ''' the billions with pubNum2Text3M and passes the last nine digits down.
    ''' </summary>
    Public Function pubNum2Text12(ByVal dNum As Double) As String
        Dim ssS As String, sMil As String = "миллиардов"

        dNum = Math.Abs(Fix(dNum))
        If Len(CStr(dNum)) <= 9 Then
            ssS = pubNum2Text9(dNum)
        ElseIf Len(CStr(dNum)) > 12 Then
            ssS = CStr(dNum) & "(больше 999 999 999 999)"
        Else
            Select Case CInt(Right(Fix(dNum / 1000000000), 1))
                Case 1 : sMil = "миллиард"
                Case 2 To 4 : sMil = "миллиарда"
            End Select
            Select Case CInt(Right(Fix(dNum / 1000000000), 2))
                Case 11 To 14 : sMil = "миллиардов"
            End Select
            ' Example: 1000000001 gives billions count 1, hence "миллиард", and Right returns
            ' "000000001", which CDbl turns into 1 for pubNum2Text9.
            ssS = Trim(pubNum2Text3M(Fix(dNum / 1000000000)) & " " & sMil & " " & pubNum2Text9(CDbl(Right(CStr(dNum), 9))))
        End If
        pubNum2Text12 = ssS
    End Function

    ''' <summary>
    ''' Runs OPLATA_SET_NPP_VBK for the bank, resident and passport and reports the outcome. True
    ''' comes only when the returned RC is 0; code 10, any other code, and exceptions each show a
    ''' message and give False. The ByRef arguments are only read.
    ''' </summary>
    Public Function OPLATA_SET_NPP_VBK(ByRef pRESIDENT_ID As Integer, ByRef pPS_ID As Integer) As Boolean
        Dim RetValue As Boolean = False
        Dim Selected_DS As New DataSet
        Try
            Dim sSQLText As String = "EXECUTE OPLATA_SET_NPP_VBK @BANK_ID       = " & gBANK_ID.ToString() & _
                ", @RESIDENT_ID   = " & pRESIDENT_ID.ToString() & _
                ", @PS_ID         = " & pPS_ID.ToString() & _
                ", @RC            = 0"
            Dim oSDA As New SqlDataAdapter(sSQLText, gConString)
            oSDA.SelectCommand.CommandTimeout = gCommandTimeout
            oSDA.Fill(Selected_DS)
            ' An empty or missing result set throws here, and the Catch below reports it as a
            ' failure.
            Dim DBTranRes As Integer = CInt(Selected_DS.Tables(0).Rows(0)("RC"))
            Select Case DBTranRes
                Case 0
                    RetValue = True
                Case 10
                    MsgError("Ошибка при заполнении поля NPP_VBK таблицы Платежей по ПС.", "Ошибка")
                Case Else
                    MsgError("Необработанный код возврата при выполнении заполнения поля NPP_VBK таблицы Платежей: " & DBTranRes.ToString(), "Ошибка")
            End Select
        Catch ex As Exception
            MsgError("Ошибка при заполнении поля NPP_VBK таблицы Платежей по ПС." & vbNewLine & ex.ToString(), "Ошибка")
        Finally
            ' Fill returns the connection to the state it found it in; closing it here still
            ' leaves gConString closed on every path.
            gConString.Close()
        End Try
        Return RetValue
    End Function

    ''' <summary>
    ''' Same flow as OPLATA_SET_NPP_VBK, but for the SPR_CONFIRM_SET_NPP_VBK procedure, with
    ''' messages naming the confirming-documents table.
    ''' </summary>
    Public Function SPR_CONFIRM_SET_NPP_VBK(ByRef pRESIDENT_ID As Integer, ByRef pPS_ID As Integer) As Boolean
        Dim RetValue As Boolean = False
        Dim Selected_DS As New DataSet
        Try
            Dim sSQLText As String = "EXECUTE SPR_CONFIRM_SET_NPP_VBK @BANK_ID       = " & gBANK_ID.ToString() & _
                                    ", @RESIDENT_ID   = " & pRESIDENT_ID.ToString() & _
                                    ", @PS_ID         = " & pPS_ID.ToString() & _
                                    ", @RC            = 0"
            Dim oSDA As New SqlDataAdapter(sSQLText, gConString)
            oSDA.SelectCommand.CommandTimeout = gCommandTimeout
            oSDA.Fill(Selected_DS)
            Dim DBTranRes As Integer = CInt(Selected_DS.Tables(0).Rows(0)("RC"))
            Select Case DBTranRes
                Case 0
                    RetValue = True
                Case 10
                    MsgError("Ошибка при заполнении поля NPP_VBK таблицы ПД по ПС.", "Ошибка")
                Case Else
                    MsgError("Необработанный код возврата при выполнении заполнения поля NPP_VBK таблицы ПД: " & DBTranRes.ToString(), "Ошибка")
            End Select
        Catch ex As Exception
            MsgError("Ошибка при заполнении поля NPP_VBK таблицы ПД по ПС." & vbNewLine & ex.ToString(), "Ошибка")
        Finally
            gConString.Close()
        End Try
        Return RetValue
    End Function

    ''' <summary>
    ''' Example: " 12345678/1234/1234/1/1 " is trimmed, its slashes become underscores and "PS" is
    ''' prefixed. The last character is then replaced by "0" and ".xml" is added, giving
    ''' "PS12345678_1234_1234_1_0.xml". An empty input gives "P0.xml".
    ''' </summary>
    Public Function MakeXMlFileName(ByVal sN_PS As String) As String
        MakeXMlFileName = "PS" + sN_PS.Trim().Replace("/", "_")
        MakeXMlFileName = MakeXMlFileName.Substring(0, MakeXMlFileName.Length - 1) + "0.xml"
        Return MakeXMlFileName
    End Function

    ''' <summary>
    ''' Builds the name from fixed positions: characters 0-7, 9-12, 14-17, 19 and 21 of sN_PS,
    ''' skipping whatever sits at 8, 13, 18 and 20, plus characters 0-3 and 5-8 of gBankRegNumber.
    ''' sN_PS needs at least 22 characters and gBankRegNumber at least 9, otherwise Substring
    ''' throws.
    ''' </summary>
    Public Function MakeXMlFileName_138(ByVal sN_PS As String) As String
        'ggя012118k.IXML PS13811111.1111_1111_3_1_3112_0125
        MakeXMlFileName_138 = "PS" + sN_PS.Substring(0, 8) + "_" + sN_PS.Substring(9, 4) + "_" + sN_PS.Substring(14, 4) + "_" +
            sN_PS.Substring(19, 1) + "_" + sN_PS.Substring(21, 1) + "_" + gBankRegNumber.Substring(0, 4) + "_" + gBankRegNumber.Substring(5, 4) + ".xml"
        Return MakeXMlFileName_138
    End Function

    ''' <summary>
    ''' Same positional layout as MakeXMlFileName_138 with a "VBK" prefix, so
    ''' "12345678/1234/5678/1/2" with bank number "1111/2222" yields
    ''' "VBK12345678_1234_5678_1_2_1111_2222.xml".
    ''' </summary>
    Public Function MakeXMlFileName_172U(ByVal sN_PS As String) As String
        MakeXMlFileName_172U = "VBK" + sN_PS.Substring(0, 8) + "_" + sN_PS.Substring(9, 4) + "_" + sN_PS.Substring(14, 4) + "_" +
            sN_PS.Substring(19, 1) + "_" + sN_PS.Substring(21, 1) + "_" + gBankRegNumber.Substring(0, 4) + "_" + gBankRegNumber.Substring(5, 4) + ".xml"
        Return MakeXMlFileName_172U
    End Function

    ''' <summary>
    ''' True only when the passport number has "5" or "6" at index 19 and the stored passport row
    ''' has a non-null F1_VBK_R7_2_1_PRIZ. Any other digit returns False without a database call.
    ''' </summary>
    Public Function IsPS_F1_VBK_R7_2_1_PRIZ(ByVal pRESIDENT_ID As Integer, ByVal pPS_ID As Integer, ByVal pN_PS As String) As Boolean
        IsPS_F1_VBK_R7_2_1_PRIZ = False

        ' pN_PS must have at least 20 characters; a shorter value throws here, before the Try
        ' block.
        If pN_PS.Substring(19, 1) = "5" Or pN_PS.Substring(19, 1) = "6" Then
            Dim SelectedDataSet As New DataSet()
            Try
                Dim sSQLText As String = "EXECUTE PS_SELECT_BY_ID  @BANK_ID     = " & gBANK_ID &
                                         ", @RESIDENT_ID = " & pRESIDENT_ID &
                                         ", @PS_ID       = " & pPS_ID

                Dim dataAdapter As New SqlDataAdapter(sSQLText, gConString)
                dataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                dataAdapter.Fill(SelectedDataSet)

                If SelectedDataSet.Tables(0).Rows.Count = 0 Then
                    MsgError("Ошибка чтения информации из таблицы  PS. ", "Ошибка")
                    ' Exit Function inside Try still runs the Finally block, and the result stays
                    ' False.
                    Exit Function
                End If

                If Not Convert.IsDBNull(SelectedDataSet.Tables(0).Rows(0)("F1_VBK_R7_2_1_PRIZ")) Then
                    IsPS_F1_VBK_R7_2_1_PRIZ = True
                End If

            Catch err As Exception
                MsgError("Ошибка чтения информации из таблицы  PS." & vbCrLf & err.ToString(), "Ошибка")
            Finally
                gConString.Close()
            End Try
        End If

    End Function
    ''' <summary>
    ''' Appends the NAME of each returned user to CBtoFill and leaves the full result in DS. The
    ''' return code is 0 when rows were found, 8 when none were, and 16 on an exception. DS is
    ''' cleared first but the combo box is not, so repeated calls add items again.
    ''' </summary>
    Public Function USERSReadForF664CalcAmountPrevMonth(ByRef CBtoFill As ComboBox, ByRef DS As DataSet,
                                                        Optional PR_DelUsers As Boolean = False) As Integer
        Try
            Dim strSQL As String = "EXECUTE F664_4_R1_FIX_USERS_SELECT" & _
                                    "  @BANK_ID     = " & gBANK_ID.ToString() & _
                                    ", @DEL_USERS   = " & IIf(PR_DelUsers, "'*'", "NULL")

            Dim SDA As New SqlDataAdapter(strSQL, gConString)

            Dim i As Integer
            DS.Clear()
            SDA.SelectCommand.CommandTimeout = gCommandTimeout
            SDA.Fill(DS)
            If DS.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    CBtoFill.Items.Add(DS.Tables(0).Rows(i)("NAME"))
                Next
            Else
                Return 8
            End If
            Return 0
        Catch ex As Exception
            Dim l_msg As String
            Dim sCaption As String = "Сообщение об ошибке"
            ' Assigning to the function name sets the value returned once Catch and Finally
            ' finish.
            USERSReadForF664CalcAmountPrevMonth = 16

            l_msg = "Ошибка чтения информации из таблицы F664_3_R1_FIX.": l_msg += vbNewLine : l_msg += ex.ToString
            MsgError(l_msg, sCaption)
        Finally
            Call gConString.Close()
        End Try

    End Function

    ''' <summary>
    ''' Supplies the inspection date by iPRIZ_138. Mode 1 defaults an empty value to 28.02.2018 and
    ''' raises earlier dates to 01.10.2012. Mode 2 defaults to 01.01.2079 and raises earlier dates
    ''' to 01.03.2018. Any other mode only fills an empty value with 30.09.2012. Whitespace-only
    ''' input counts as empty, and non-empty input is returned untrimmed.
    ''' </summary>
    Public Function DefProvDate(ByVal iPRIZ_138 As Integer, ByVal sProvData As String) As String
        'ЗАПРОС № 11775 УСТАНОВИТЬ ДЕФОЛТНУЮ ДАТУ В СПРАВОЧНИК «1-ВБ» НА 28.02.2018
        'Дата проведения инвентаризации – обязательный реквизит, заполняется только в формате дата в формате ДДММГГГГ. Выбор даты проведения инвентаризации осуществляется в пределах текущего отчетного года или за предшествующие 10 календарных лет.
        'Реквизит подлежит заполнению в формате даты независимо от необходимости проведения инвентаризации в отчетном периоде. Реквизит подлежит заполнению вне зависимости от наличия/отсутствия данных проверки в соответствии с пунктом 25 Положения Банка России от 06.12.2011 N 373-П..."

        Select Case iPRIZ_138
            Case 1
                If sProvData.Trim.Length = 0 Then
                    Return "28.02.2018"
                Else
                    ' Relies on FormatDateForEqual giving values whose string order matches date
                    ' order. For example, mode 1 with "15.05.2010" returns "01.10.2012".
                    If FormatDateForEqual(sProvData) < FormatDateForEqual("01.10.2012") Then
                        Return "01.10.2012"
                    Else
                        Return sProvData
                    End If
                End If
            Case 2
                If sProvData.Trim.Length = 0 Then
                    Return "01.01.2079"
                Else
                    If FormatDateForEqual(sProvData) < FormatDateForEqual("01.03.2018") Then
                        Return "01.03.2018"
                    Else
                        Return sProvData
                    End If
                End If
            Case Else
                If sProvData.Trim.Length = 0 Then
                    Return "30.09.2012"
                Else
                    Return sProvData
                End If
        End Select
    End Function

    ''' <summary>
    ''' Audit users skip the whole block, so their controls keep whatever state they already had.
    ''' For everyone else, each toolbar button is enabled by the GRANTED check on its form, and the
    ''' matching menu item copies the button's state.
    ''' </summary>
    Public Sub VerificationOfRightsToReadDocuments()
        If Not BCCAS.Current.User.IsAUDIT Then
            With FFrmMain
                .mnuUpolnomB.Enabled = IsAccess(MDI.MDIForm.UpolnomB, BCCAS.Security.User.Access.GRANTED)
                .btnResidents.Enabled = IsAccess(MDI.MDIForm.Residents, BCCAS.Security.User.Access.GRANTED)
                .mnuResidents.Enabled = .btnResidents.Enabled
                .mnuUpolmonR.Enabled = IsAccess(MDI.MDIForm.UpolnomR, BCCAS.Security.User.Access.GRANTED)
                .btnSchet.Enabled = IsAccess(MDI.MDIForm.Scheta, BCCAS.Security.User.Access.GRANTED)
                .mnuSchet.Enabled = .btnSchet.Enabled
                .btnInPart.Enabled = IsAccess(MDI.MDIForm.InPart, BCCAS.Security.User.Access.GRANTED)
                .mnuPartners.Enabled = .btnInPart.Enabled
                .btnInPartBanks.Enabled = IsAccess(MDI.MDIForm.InPartBanks, BCCAS.Security.User.Access.GRANTED)
                .mnuPartnerBanks.Enabled = .btnInPartBanks.Enabled
                ' The foreign accounts menu reuses the accounts form check, so it always matches
                ' btnSchet.
                .mnuZarubezhSchet.Enabled = IsAccess(MDI.MDIForm.Scheta, BCCAS.Security.User.Access.GRANTED)
                .btnDogovor.Enabled = IsAccess(MDI.MDIForm.Dogovor, BCCAS.Security.User.Access.GRANTED)
                .mnuDogovor.Enabled = .btnDogovor.Enabled
                .btnUK.Enabled = IsAccess(MDI.MDIForm.UK, BCCAS.Security.User.Access.GRANTED)
                .mnuUK.Enabled = .btnUK.Enabled
                .btnOplata.Enabled = IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.GRANTED)
                .mnuOplata.Enabled = .btnOplata.Enabled
                .btnVO.Enabled = IsAccess(MDI.MDIForm.VO, BCCAS.Security.User.Access.GRANTED)
                .mnuVO.Enabled = .btnVO.Enabled
                .btnSVO.Enabled = IsAccess(MDI.MDIForm.SVO, BCCAS.Security.User.Access.GRANTED)
                .mnuSprValOpr.Enabled = .btnSVO.Enabled
                .btnPD.Enabled = IsAccess(MDI.MDIForm.PD, BCCAS.Security.User.Access.GRANTED)
                .mnuPD.Enabled = .btnPD.Enabled
                .btnSPD.Enabled = IsAccess(MDI.MDIForm.SPD, BCCAS.Security.User.Access.GRANTED)
                .mnuSprConfirm.Enabled = .btnSPD.Enabled
                .btnGraficFiles.Enabled = IsAccess(MDI.MDIForm.GraficFiles, BCCAS.Security.User.Access.GRANTED)
                .mnuGraficFiles.Enabled = .btnGraficFiles.Enabled

                With FFrmMain
                    .mnuListResidents.Enabled = IsAccess(MDI.MDIForm.Residents, BCCAS.Security.User.Access.GRANTED)
                    .mnuListPartners.Enabled = IsAccess(MDI.MDIForm.InPart, BCCAS.Security.User.Access.GRANTED)
                    .mnuListUK.Enabled = IsAccess(MDI.MDIForm.UK, BCCAS.Security.User.Access.GRANTED)
                    .mnuUK_CHECK_F2_R62_G3_DATE.Enabled = .mnuListUK.Enabled
                    .mnuCheckSumPD.Enabled = .mnuListUK.Enabled
                    .mnuListOplata.Enabled = IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.GRANTED)
                    .mnuListOplataDop.Enabled = .mnuListOplata.Enabled
                    .mnuListOplataAdvance.Enabled = .mnuListOplata.Enabled
                    .mnuDatabaseVO.Enabled = .mnuListOplata.Enabled
                    .mnuListSprConfirm.Enabled = IsAccess(MDI.MDIForm.SPD, BCCAS.Security.User.Access.GRANTED)
                    .mnuListPD.Enabled = .mnuListSprConfirm.Enabled
                    .mnuListDoublePD.Enabled = .mnuListSprConfirm.Enabled
                    .mnuListDoubleDT.Enabled = .mnuListSprConfirm.Enabled

                    .mnuReportDT_1459.Enabled = .mnuListSprConfirm.Enabled
                    .mnuReportDT.Enabled = .mnuListSprConfirm.Enabled


                    ' The balance, debt and summary report items depend on the user's VBK document
                    ' flag rather than on form access.
                    .mnuSaldoUK.Enabled = BCCAS.Current.User.Documents.VBK.HasFlag(BCCAS.Security.User.Access.GRANTED)
                    .mnuSaldoDogovor.Enabled = .mnuSaldoUK.Enabled
                    .mnuZadolUK.Enabled = .mnuSaldoUK.Enabled
                    .mnuZadolDogovor.Enabled = .mnuSaldoUK.Enabled
                    .mnuReportUK.Enabled = .mnuSaldoUK.Enabled
                    .mnuReportDOG.Enabled = .mnuSaldoUK.Enabled
                    ' The violations report needs access to all four forms UK, Oplata, SPD and VO;
                    ' And (not AndAlso) evaluates every IsAccess call.
                    .mnuReportViolations.Enabled = IsAccess(MDI.MDIForm.UK, BCCAS.Security.User.Access.GRANTED) _
                        And IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.GRANTED) _
                        And IsAccess(MDI.MDIForm.SPD, BCCAS.Security.User.Access.GRANTED) _
                        And IsAccess(MDI.MDIForm.VO, BCCAS.Security.User.Access.GRANTED)
                End With

                FFrmMain.mnuSendCB.Enabled = BCCAS.Current.User.Documents.VBK.HasFlag(BCCAS.Security.User.Access.GRANTED)
            End With
        End If
    End Sub
    Public Function GetBASE_VAL_BY_KLIR(VAL_KLIR As String) As String
        Dim lKodB As String = VAL_KLIR
        Try
            ' ExecuteNonQuery needs an open connection, unlike the adapter-based helpers. If
            ' gConString is already open, Open throws, and the input code comes back after an
            ' error message.
            gConString.Open()
            Dim sqlSelectCommand As SqlCommand = New SqlCommand
            sqlSelectCommand.CommandType = CommandType.StoredProcedure
            sqlSelectCommand.CommandText = "GET_BASE_VAL_BY_KLIR"
            sqlSelectCommand.Connection = gConString
            sqlSelectCommand.CommandTimeout = gCommandTimeout

            sqlSelectCommand.Parameters.Add(New SqlParameter("@KOD_B", SqlDbType.Char, 3, ParameterDirection.Output, False, 10, 0, "", DataRowVersion.Current, Nothing))
            sqlSelectCommand.Parameters.AddWithValue("@KOD_K", VAL_KLIR)
            sqlSelectCommand.ExecuteNonQuery()

            If Not Convert.IsDBNull(sqlSelectCommand.Parameters("@KOD_B").Value) Then
                lKodB = sqlSelectCommand.Parameters("@KOD_B").Value.ToString()
            End If

        Catch err As Exception

            MsgError("Ошибка при выполнении хранимой процедуры GET_BASE_VAL_BY_KLIR" & vbCrLf & "Текст ошибки:" & vbCrLf & err.ToString(), "")
        Finally
            gConString.Close()
        End Try
        Return lKodB
    End Function

    ''' <summary>
    ''' Two separate procedure calls compare the mapped base codes. Since a failed lookup falls back
    ''' to its input, errors reduce to a comparison of the raw codes.
    ''' </summary>
    Public Function CheckKLIR_VAL(VAL_1 As String, VAL_2 As String) As Boolean
        If GetBASE_VAL_BY_KLIR(VAL_1) = GetBASE_VAL_BY_KLIR(VAL_2) Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns the PS_SELECT_DOUBLE rows for the bank, or Nothing after an error message, so
    ''' callers must check for Nothing. An empty TypePS is sent as DBNull.
    ''' </summary>
    Public Function PS_SELECT_DOUBLE(TypePS As String) As DataTable
        Dim DT As DataTable = New DataTable
        Try
            Dim SDA As New SqlDataAdapter("PS_SELECT_DOUBLE", gConString)
            SDA.SelectCommand.CommandType = CommandType.StoredProcedure
            SDA.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' A Nothing TypePS throws here inside the Try block and so also ends in a Nothing
            ' result.
            If TypePS.Length = 0 Then
                SDA.SelectCommand.Parameters.AddWithValue("@TYPE_PS", DBNull.Value)
            Else
                SDA.SelectCommand.Parameters.AddWithValue("@TYPE_PS", TypePS)
            End If
            SDA.SelectCommand.CommandTimeout = gCommandTimeout
            SDA.Fill(DT)
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка при чтении списка УК.", ex, "")
            Return Nothing
        Finally
            gConString.Close()
        End Try
        Return DT
    End Function

End Module
