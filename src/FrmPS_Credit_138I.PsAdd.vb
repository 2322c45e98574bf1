' Adds a new record through the PS_INSERT stored procedure, using the values currently on the
' form. PS_ADD first runs Check and CheckViolations. It then turns every control into a SQL
' literal, either quoted text or NULL, and joins them into one EXECUTE statement. The statement
' runs through a SqlDataAdapter on the shared gConString, and the RC column of the last returned
' table decides the outcome. On RC 0 it calls PS_PEREVOD_SAVE_DB, opens a document in MDI, records
' a flagged violation against the new id and closes the form. Any other code only shows a message
' and leaves the form open for correction.
Imports System.Data.SqlClient

Partial Public Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Returns True only when PS_INSERT reports RC 0. Every other path leaves the default False: a
    ''' failed Check, CheckViolations returning 3, a nonzero RC or an exception. On success the form
    ''' has already been closed by the time True is returned.
    ''' </summary>
    Private Function PS_ADD() As Boolean
        Dim myDataset As DataSet = New DataSet
        Dim RC As Integer
        Dim PS_ID As Integer
        ' Holds the result of CheckViolations. 3 aborts the add, and 1 makes a successful insert
        ' call ViolationAdd with the new id. Any other value records nothing.
        Dim violation As Integer
        violation = 0
        ' Check gates the whole method; when it returns False nothing is sent to the database and
        ' this method shows no message of its own.
        If Check() Then
            'Проверка нарушений
            violation = CheckViolations()
            ' Returns False here, before any SQL is built.
            If violation = 3 Then Exit Function
            'Обработка нарушений завершена  
            Dim D_PS_CLOSE = "NULL"
            Dim D_PS_OFORM_PEREV = "NULL"

            If cmbTYPE_DOC_PRED.Text.Trim.Length > 0 Then
                D_PS_CLOSE = "'" & Common.FormatApostropheForSQL(cmbTYPE_DOC_PRED.Text.Trim.Substring(0, 1)) & "'"
            End If
            If cmbTYPE_PS_NAPRAV.Text.Trim.Length > 0 Then
                D_PS_OFORM_PEREV = "'" & Common.FormatApostropheForSQL(cmbTYPE_PS_NAPRAV.Text.Trim.Substring(0, 1)) & "'"
            End If
            ' Takes the first six characters of the untrimmed combo text, so a leading space
            ' counts toward the six. For example "ABC123 text" is sent as 'ABC123', and text
            ' shorter than six characters is sent whole. Emptiness is tested on the trimmed text,
            ' so whitespace-only input becomes NULL.
            Dim N_GTD As String
            If cmbF2_R61_G2.Text.Trim.Length = 0 Then
                N_GTD = "NULL"
            Else
                N_GTD = "'" & Common.FormatApostropheForSQL(Mid(cmbF2_R61_G2.Text, 1, 6)) & "'"
            End If
            Try
                Dim m_D_CLOSE_PASPORT As String
                ' Each of the three grid columns is searched on its own, and the first row whose
                ' formatted cell is non-empty wins. "" is used when no row has a value, so the
                ' three values can come from different rows.
                m_D_CLOSE_PASPORT = If(GridPerevod.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells("D_CLOSE").FormattedValue)).FirstOrDefault(Function(v) Not String.IsNullOrEmpty(v)), "")
                Dim m_O_CLOSE_PASPORT As String
                m_O_CLOSE_PASPORT = If(GridPerevod.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells("O_CLOSE").FormattedValue)).FirstOrDefault(Function(v) Not String.IsNullOrEmpty(v)), "")
                Dim m_D_OFORM_PASPORT As String
                m_D_OFORM_PASPORT = If(GridPerevod.Rows.Cast(Of DataGridViewRow).Select(Function(r) Convert.ToString(r.Cells("D_OFORM_PEREVOD").FormattedValue)).FirstOrDefault(Function(v) Not String.IsNullOrEmpty(v)), "")
                ' Optional text becomes NULL when blank, or a quoted value passed through
                ' FormatApostropheForSQL; dates use FormatDateForSQL and amounts FormatSumForSQL.
                ' IIf evaluates both branches, so a formatter still runs when NULL is chosen.
                ' @N_PS joins five fields with slashes: "12","3","4","5","6" give '12/3/4/5/6'.
                ' @F2_R62_G1 and @F2_R62_G2 need both currency and amount filled. @D_CLOSE,
                ' @D_OFORM_PEREVOD, the three @D_UPOLNOM dates and @F2_R67_SUM have no blank check
                ' here. @PS_ID, @N_PS_RC_85 and @RC go in as 0; results come back in the returned
                ' table.
                Dim cmdText As String = "EXECUTE PS_INSERT @BANK_ID        = " & BCCAS.Current.Bank.ID.ToString & ", @RESIDENT_ID    = " & _resident_id.ToString &
                    ", @DOG_ID         = " & _dog_id.ToString & ", @DOG_NPP        = " & _dog_npp.ToString &
                    ", @N_PS           = '" & Common.FormatApostropheForSQL(tbN_PS.Text.Trim()) & "/" & Common.FormatApostropheForSQL(tbRegN1.Text.Trim) & "/" & Common.FormatApostropheForSQL(tbRegN2.Text.Trim) & "/" & Common.FormatApostropheForSQL(tbKodContract.Text.Trim()) & "/" & Common.FormatApostropheForSQL(cmbRezerv.Text.Trim()) & "', @D_PS           = " & IIf(tbD_PS.Text.Trim().Length = 0, "NULL", Common.FormatDateForSQL(tbD_PS.Text.Trim)).ToString &
                    ", @N_PS_DR        = " & IIf(Len(Trim(tbN_PS_DR.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbN_PS_DR.Text)) & "'") & "," _
                    & " @D_CLOSE        = " & Common.FormatDateForSQL(m_D_CLOSE_PASPORT) & "," _
                    & " @O_CLOSE        = " & IIf(m_O_CLOSE_PASPORT.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(m_O_CLOSE_PASPORT.Trim) & "'") & "," _
                    & " @D_OFORM_PEREVOD = " & Common.FormatDateForSQL(m_D_OFORM_PASPORT) & "," _
                    & " @F2_R61_G1      = " & IIf(Len(Trim(tbF2_R61_G1.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbF2_R61_G1.Text)) & "'") & "," _
                    & " @F2_R61_G2      = " & N_GTD & "," _
                    & " @F2_R61_G3      = " & IIf(Len(Trim(tbF2_R61_G3.Text)) = 0, "NULL", "'" & (Common.FormatApostropheForSQL(Trim(tbF2_R61_G3.Text))) & "'") & "," _
                    & " @F2_R61_G4      = " & IIf(Len(Trim(tbF2_R61_G4.Text)) = 0, "NULL", "'" & (Common.FormatApostropheForSQL(Trim(tbF2_R61_G4.Text))) & "'") & "," _
                    & " @F2_R62_G1      = " & IIf((cmbF2_R62_G1.Text.Trim.Length > 0) And (tbF2_R62_G2.Text.Trim.Length > 0), "'" & (Common.FormatApostropheForSQL(Trim(cmbF2_R62_G1.Text))) & "'", "NULL") & "," _
                    & " @F2_R62_G2      = " & IIf((cmbF2_R62_G1.Text.Trim.Length > 0) And (tbF2_R62_G2.Text.Trim.Length > 0), Common.FormatSumForSQL(tbF2_R62_G2.Text.Trim), "NULL") & "," _
                    & " @F2_R62_G3_DATE = " & IIf(tbF2_R62_G3_DATE.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbF2_R62_G3_DATE.Text.Trim)).ToString & ", " _
                    & " @F2_R66_INVEST  = " & IIf(Not chkF2_R66_INVEST.Checked, "NULL", "'X'") & "," _
                    & " @F2_R67_SUM     = " & Common.FormatSumForSQL(tbF2_R67_SUM.Text.Trim) & "," _
                    & " @FIO_UPOLNOMR1  = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbFIOUpolnomR1.Text.Trim) & "'") & "," _
                    & " @DOL_UPOLNOMR1  = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbDOLUpolnomR1.Text.Trim) & "'") & "," _
                    & " @D_UPOLNOMR1    = " & Common.FormatDateForSQL(tbDatePodpisiR1.Text) & "," _
                    & " @FIO_UPOLNOMR2  = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbFIOUpolnomR2.Text.Trim) & "'") & "," _
                    & " @DOL_UPOLNOMR2  = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbDOLUpolnomR2.Text.Trim) & "'") & "," _
                    & " @D_UPOLNOMR2    = " & Common.FormatDateForSQL(tbDatePodpisiR2.Text) & "," _
                    & " @FIO_UPOLNOMB   = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbFIOUpolnomB.Text.Trim) & "'") & "," _
                    & " @DOL_UPOLNOMB   =" & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbDOLUpolnomB.Text.Trim) & "'") & "," _
                    & " @D_UPOLNOMB     = " & Common.FormatDateForSQL(tbDatePodpisiB.Text) & "," _
                    & " @UID" & vbTab & vbTab & "     = " & BCCAS.Current.User.UID.ToString & "," _
                    & " @PRIM           = " & IIf(Len(Trim(tbPRIM.Text)) = 0, "NULL", "'" & (Common.FormatApostropheForSQL(Trim(tbPRIM.Text))) & "'") & "," _
                    & " @VID_USLUG      = " & IIf(cmbVID_USLUG.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbVID_USLUG.Text.Trim) & "'") & "," _
                    & " @NAMER" & vbTab & "        = " & IIf(tbNameR.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbNameR.Text.Trim) & "'") & "," _
                    & " @SUB" & vbTab & "        = " & IIf(tbSub.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbSub.Text.Trim) & "'") & "," _
                    & " @REGION        = " & IIf(tbRegion.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbRegion.Text.Trim) & "'") & "," _
                    & " @CITY          = " & IIf(tbCity.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbCity.Text.Trim) & "'") & "," _
                    & " @PUNKT         = " & IIf(tbPunkt.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPunkt.Text.Trim) & "'") & "," _
                    & " @STREET        = " & IIf(tbStreet.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbStreet.Text.Trim) & "'") & "," _
                    & " @HOUSE         = " & IIf(tbHouse.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbHouse.Text.Trim) & "'") & "," _
                    & " @KORPUS        = " & IIf(tbKorpus.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbKorpus.Text.Trim) & "'") & "," _
                    & " @OFFICE        = " & IIf(tbOffice.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbOffice.Text.Trim) & "'") & "," _
                    & " @OGRN          = " & IIf(tbOGRN.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbOGRN.Text.Trim) & "'") & "," _
                    & " @DGR           = " & IIf(tbDGR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDGR.Text.Trim)).ToString & "," _
                    & " @INN" & vbTab & "        = " & IIf(tbINN.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbINN.Text.Trim) & "'") & "," _
                    & " @KPP           = " & IIf(tbKPP.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbKPP.Text.Trim) & "'") & "," _
                    & " @D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED.Text.Trim)).ToString & "," _
                    & " @D_PRED_PEREOF = " & IIf(tbD_PRED_PEREOF.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_PEREOF.Text.Trim)).ToString & "," _
                    & " @TYPE_DOC_PRED = " & D_PS_CLOSE & "," _
                    & " @DATE_DOC_PRED = " & IIf(tbDATE_DOC_PRED.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDATE_DOC_PRED.Text.Trim)).ToString & "," _
                    & " @TYPE_PS_NAPRAV = " & D_PS_OFORM_PEREV & "," _
                    & " @DATE_PS_NAPRAV = " & IIf(tbDATE_PS_NAPRAV.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDATE_PS_NAPRAV.Text.Trim)).ToString & "," _
                    & " @D_PRED_PROJECT_DOG = " & IIf(tbD_PRED_PROJECT_DOG.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_PROJECT_DOG.Text.Trim)).ToString & "," _
                    & " @D_PRED_SIGNED_DOG  = " & IIf(tbD_PRED_SIGNED_DOG.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_SIGNED_DOG.Text.Trim)).ToString & "," _
                    & " @NAMEB_OFORM        = '" & Common.FormatApostropheForSQL(tbNAMEB_OFORM.Text.Trim) & "'," _
                    & " @F2_R8_2        = " & IIf(tbF2_R8_2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbF2_R8_2.Text.Trim()) & "'") & "," _
                    & " @F2_R9_1_1      = " & IIf(chkF2_R9_1_1.Checked, "'*'", "NULL") & "," _
                    & " @F2_R9_1_2      = " & IIf(chkF2_R9_1_2.Checked, "'*'", "NULL") & "," _
                    & " @PRIZ_138       = '1'," _
                    & " @PS_ID          = 0," _
                    & " @N_PS_RC_85     = 0," _
                    & " @PRIZ_NOT_USE   = " & IIf(chkPRIZ_NOT_USE.Checked, "'*'", "NULL") & "," _
                    & " @U_ISB_ID       = " & IIf(tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbU_ISB_ID.Text.Trim) & "'") & "," _
                    & " @RC             = 0"

                ' Because the adapter is given the connection object, Fill opens gConString itself
                ' if it is closed; the command runs under the global gCommandTimeout.
                Dim da As New SqlDataAdapter(cmdText, gConString)
                da.SelectCommand.CommandTimeout = gCommandTimeout
                ' Fill puts each result set the procedure returns into myDataset as its own table.
                da.Fill(myDataset)
                ' Only the first row of the last table is read. An empty last table or a missing
                ' RC column throws and lands in the Catch below.
                RC = myDataset.Tables(myDataset.Tables.Count - 1).Rows(0).Item("RC")
                Select Case RC
                    Case 0
                        ' PS_ID comes from the same row as RC; the MDI document and ViolationAdd
                        ' below both need it.
                        PS_ID = myDataset.Tables(myDataset.Tables.Count - 1).Rows(0).Item("PS_ID")
                        ' PS_PEREVOD_SAVE_DB is called only after RC 0, never for a rejected
                        ' insert.
                        PS_PEREVOD_SAVE_DB()
                        ' Opens the new record as a document in the MDI parent, passing
                        ' _resident_id and the new PS_ID in their positional slots; every other
                        ' argument is Nothing.
                        MDI.AddDocument(MDI.MDIForm.Document_PassportSdelki, Nothing, Nothing, _resident_id, Nothing, Nothing, Nothing, Nothing,
                                        Nothing, Nothing, Nothing, PS_ID, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

                        ' A violation flagged as 1 can only be recorded now, because ViolationAdd
                        ' takes the id this insert just produced.
                        If violation = 1 Then
                            ViolationAdd(PS_ID)
                        End If
                        PS_ADD = True
                        MsgBox("Паспорт сделки добавлен.", vbInformation, Me.Text)
                        ' Reset to False on every successful add, just before the form closes.
                        ABN_FLAG_ADD_NEXT_PS = False
                        ' Me.Close runs inside the Try, so the Finally still closes gConString
                        ' afterwards.
                        Me.Close()
                    ' Codes 10 to 580 are failure or validation codes from PS_INSERT. Each only
                    ' shows its message, so the form stays open with the user's input intact and
                    ' the result stays False.
                    Case 10
                        Common.MsgError("Ошибка при добавлении Паспорта сделки.", Me.Text)
                    Case 30
                        Common.MsgError("Дублирование номера Паспорта сделки (Паспорт сделки с таким номером уже есть).", Me.Text)
                    ' Codes 31 and 85 also read N_PS_RC_85 from the result row to name the
                    ' conflicting number in the message.
                    Case 31
                        Common.MsgError(String.Format("Дублирование номера Паспорта сделки (В системе существует ПС с номером {0}, который отличается лишь признаком резидента).", myDataset.Tables(myDataset.Tables.Count - 1).Rows(0).Item("N_PS_RC_85")), Me.Text)
                    Case 40
                        Common.MsgError("Код валюты договора отсутствует в справочнике.", Me.Text)
                    Case 50
                        Common.MsgError("Ошибка добавления Уполномоченного лица Клиента Банка.", Me.Text)
                    Case 60
                        Common.MsgError("Ошибка добавления Уполномоченного лица Банка.", Me.Text)
                    Case 70
                        Common.MsgError("Буквенный код валюты, входящий в код ставки ЛИБОР отсутствует в справочнике.", Me.Text)
                    Case 75
                        Common.MsgError("Буквенный код валюты, входящий в код ставки ЛИБОР не соответствует валюте цены кредитного договора.", Me.Text)
                    Case 80
                        Common.MsgError("Код ставки ЛИБОР отсутствует в справочнике .", Me.Text)
                    Case 85
                        Common.MsgError("Договор с указанными номером и датой уже используется в другом открытом ПС : " & myDataset.Tables(myDataset.Tables.Count - 1).Rows(0).Item("N_PS_RC_85"), Me.Text)
                    Case 90
                        Common.MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbNewLine & "операций неторгового характера, отсутствует в справочнике.", Me.Text)
                    Case 100
                        Common.MsgError("Ошибка при регистрации события.", Me.Text)
                    Case 140
                        Common.MsgError("Не указан вид Договора.", Me.Text)
                    Case 150
                        Common.MsgError("Не указан Иностранный контрагент.", Me.Text)
                    Case 160
                        Common.MsgError("Не указан номер договора.", Me.Text)
                    Case 170
                        Common.MsgError("Не указана дата договора.", Me.Text)
                    Case 180
                        Common.MsgError("Не указан код валюты цены договора.", Me.Text)
                    Case 340
                        Common.MsgError("Код валюты цены кредитного договора (пункт 8.3 графа 1) отсутствует в справочнике.", Me.Text)
                    Case 350
                        Common.MsgError("Код срока привлечения (предоставления)  (раздел 3.1 графа 9) отсутствует в справочнике.", Me.Text)
                    Case 500
                        Common.MsgError("Дата подписи ПС 1-ым лицом от Клиента Банка больше текущей даты.", Me.Text)
                    Case 510
                        Common.MsgError("Дата подписи ПС 2-ым лицом от Клиента Банка больше текущей даты.", Me.Text)
                    Case 520
                        Common.MsgError("Дата подписи ПС лицом от Банка больше текущей даты.", Me.Text)
                    Case 540
                        Common.MsgError("Дата контракта больше текущей даты.", Me.Text)
                    Case 550
                        Common.MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта .", Me.Text)
                    Case 560
                        Common.MsgError("Дата, на которую указывается начальная задолженность по основному долгу, больше текущей даты.", Me.Text)
                    Case 570
                        Common.MsgError("Указана дата переоформления ПС, но не указан номер переоформления ПС.", Me.Text)
                    Case 580
                        Common.MsgError("Указан номер переоформления ПС, но не указана дата переоформления ПС.", Me.Text)
                    ' An RC value not listed above is shown as a number, and focus moves to
                    ' cmbKodContract.
                    Case Else
                        MsgBox("Необработанный код возврата : " & RC.ToString, vbInformation, Me.Text)
                        cmbKodContract.Focus()
                End Select
            Catch ex As Exception
                ' Any exception is shown with its full text and the method returns False. This
                ' covers connection errors, errors from the procedure and errors reading the
                ' result row.
                Common.MsgError("Ошибка при добавлении Паспорта сделки." & vbNewLine & ex.ToString, Me.Text)
            Finally
                ' Runs on every path, success included, so the shared connection is left closed
                ' after each attempt.
                gConString.Close()
            End Try
        End If
    End Function


End Class
