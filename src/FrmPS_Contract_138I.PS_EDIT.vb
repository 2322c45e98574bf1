' Saves changes to an existing deal passport by checking the form, sending every field in one
' PS_UPDATE stored-procedure call and acting on the numeric return code it yields. PS_EDIT first
' asks for confirmation if the contract type digit changed since the form was loaded or last
' saved. It then runs Check and CheckViolations, and only after both pass does it touch the
' database. On return code 0 it saves the transfer grid through PS_PEREVOD_SAVE_DB, records a
' violation when required, calls MDI.EditDocument, and remembers the saved type and closing ground
' for the next save. Every other code shows its own message and leaves the form as the user typed
' it.
Imports BCCAS.Data.ConsoleApp
Imports BCCAS.Data.Logger
Imports BCCAS.Data
Imports System.Linq
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

#Region "Интерфейсные методы"
    ''' <summary>
    ''' Returns True only after the update comes back with code 0. Every early exit and every error
    ''' path ends with False.
    ''' </summary>
    Private Function PS_EDIT() As Boolean
        ' Receives every result set PS_UPDATE returns, but only the last one is read.
        Dim DS As New DataSet
        Dim rc As Integer
        ' Holds the CheckViolations result. Code 3 stops the save, and code 1 lets it proceed but
        ' logs a violation only after a successful update. Other values proceed without logging.
        Dim iNeedCheckViolation As Integer = 0

        ' strTypePS_BeforEdit holds the type digit as loaded or last saved. Example: loaded "1"
        ' and now "3" prompts with both values. Only trimmed text is compared, so extra spaces
        ' alone do not prompt.
        If strTypePS_BeforEdit <> tbKodContract.Text.Trim Then
            ' DefaultButton2 makes Cancel the default, so pressing Enter abandons the save. Any
            ' answer but OK returns False before any validation runs.
            If MsgBox("Тип Паспорта сделки был изменён с """ & strTypePS_BeforEdit & """ на """ & tbKodContract.Text.Trim & """." & vbCrLf & _
                   "Вы действительно хотите изменить тип Паспорта сделки?", _
                   MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, Me.Text) <> MsgBoxResult.Ok Then
                PS_EDIT = False
                Exit Function
            End If
        End If

        ' Validation runs before the violation check and the database call, so a failing form
        ' never reaches PS_UPDATE.
        If Not Check() Then
            PS_EDIT = False
            Exit Function
        End If

        iNeedCheckViolation = CheckViolations()
        If iNeedCheckViolation = 3 Then
            ' The result was never assigned, so the function returns the Boolean default False.
            ' The Finally below does not run here because the Try has not started.
            Exit Function
        End If

        ' Everything from here on is inside Try. A parse failure, a database error or a missing
        ' status row therefore ends in the Catch message, and Finally closes the connection on
        ' every path out.
        Try

            Dim DataAdapter As SqlClient.SqlDataAdapter

            ' Both type values default to the bare word NULL, placed unquoted in the SQL text.
            ' When a list entry is chosen, only its first character is sent, quoted and escaped.
            Dim strTYPE_DOC_PRED As String = "NULL"
            Dim strTYPE_PS_NAPRAV As String = "NULL"
            ' Length is checked on the trimmed text first, so Substring(0, 1) always has a
            ' character to take.
            If cmbTYPE_DOC_PRED.Text.Trim.Length > 0 Then
                strTYPE_DOC_PRED = "'" & BCCAS.Common.FormatApostropheForSQL(cmbTYPE_DOC_PRED.Text.Trim.Substring(0, 1)) & "'"
            End If
            If cmbTYPE_PS_NAPRAV.Text.Trim.Length > 0 Then
                strTYPE_PS_NAPRAV = "'" & BCCAS.Common.FormatApostropheForSQL(cmbTYPE_PS_NAPRAV.Text.Trim.Substring(0, 1)) & "'"
            End If

            'PS_UPDATE
            Dim strDatePeCLOSE As String = If(GridPerevod.Rows.Cast(Of DataGridViewRow).Select(Function(row) CStr(row.Cells("D_CLOSE").FormattedValue)).FirstOrDefault(Function(s) s <> ""), "")
            ' Like the closing date above, this takes the first grid row whose formatted cell is
            ' non-empty. FirstOrDefault yields Nothing when the grid has no rows or every cell is
            ' blank, and If(..., "") turns that into an empty string. Example: O_CLOSE cells "",
            ' "7.1.1" give "7.1.1".
            Dim NumPeCLOSE As String = If(GridPerevod.Rows.Cast(Of DataGridViewRow).Select(Function(row) CStr(row.Cells("O_CLOSE").FormattedValue)).FirstOrDefault(Function(s) s <> ""), "")
            ' Each of the three lookups is independent, so the closing date, closing ground and
            ' transfer date may come from different rows.
            Dim DatePeOFORM As String = If(GridPerevod.Rows.Cast(Of DataGridViewRow).Select(Function(row) CStr(row.Cells("D_OFORM_PEREVOD").FormattedValue)).FirstOrDefault(Function(s) s <> ""), "")

            ' Each optional text field becomes the unquoted word NULL when empty, and otherwise a
            ' quoted literal escaped by FormatApostropheForSQL. The passport number is rebuilt as
            ' N_PS/RegN1/RegN2/KodContract/Rezerv. DOG_FLAG, PRIZ_138, N_PS_RC_85 and RC are fixed
            ' constants. Checkboxes send '*' or NULL. The days field is parsed as an
            ' invariant-culture integer, so non-digit text throws and ends in the Catch.
            DataAdapter = New SqlClient.SqlDataAdapter("EXECUTE PS_UPDATE @BANK_ID        = " & BCCAS.Current.Bank.ID.ToString _
                        & ", @RESIDENT_ID    = " & _resident_id.ToString _
                        & ", @PS_ID          = " & _ps_id.ToString _
                        & ", @DOG_ID         = " & _dog_id.ToString _
                        & ", @DOG_NPP        = " & _dog_npp.ToString _
                        & ", @KVALK	         = '" & Common.FormatApostropheForSQL(Trim(tbKVALK.Text)) & "'" _
                        & ", @DOG_FLAG       = 2" _
                        & ", @N_PS           = '" & Common.FormatApostropheForSQL(tbN_PS.Text.Trim & "/" & tbRegN1.Text.Trim & "/" & tbRegN2.Text.Trim & "/" & tbKodContract.Text.Trim & "/" & cmbRezerv.Text.Trim) & "'" _
                        & ", @D_PS           = " & IIf(tbD_PS.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PS.Text.Trim)).ToString _
                        & ", @N_PS_DR        = " & _
                            IIf(Len(Trim(tbN_PS_DR.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbN_PS_DR.Text)) & "'") _
                        & "," & " @D_CLOSE        = " & Common.FormatDateForSQL(strDatePeCLOSE) & "," _
                        & " @O_CLOSE        = " & IIf(NumPeCLOSE.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(NumPeCLOSE.Trim) & "'") & "," _
                        & " @D_OFORM_PEREVOD = " & Common.FormatDateForSQL(DatePeOFORM) & "," _
                        & " @FIO_UPOLNOMR1  = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbFIOUpolnomR1.Text.Trim) & "'") & "," _
                        & " @DOL_UPOLNOMR1  = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbDOLUpolnomR1.Text.Trim) & "'") & "," _
                        & " @D_UPOLNOMR1    = " & Common.FormatDateForSQL(tbDatePodpisiR1.Text) & "," _
                        & " @FIO_UPOLNOMR2  = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbFIOUpolnomR2.Text.Trim) & "'") & "," _
                        & " @DOL_UPOLNOMR2  = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbDOLUpolnomR2.Text.Trim) & "'") & "," _
                        & " @D_UPOLNOMR2    = " & Common.FormatDateForSQL(tbDatePodpisiR2.Text) & "," _
                        & " @FIO_UPOLNOMB   = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbFIOUpolnomB.Text.Trim) & "'") & "," _
                        & " @DOL_UPOLNOMB   = " & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbDOLUpolnomB.Text.Trim) & "'") & "," _
                        & " @D_UPOLNOMB     = " & Common.FormatDateForSQL(tbDatePodpisiB.Text) & "," _
                        & " @UID		     = " & BCCAS.Current.User.UID.ToString & "," _
                        & " @PRIM           = " _
                            & IIf(Len(Trim(tbPRIM.Text)) = 0, "NULL", "'" & Common.FormatApostropheForSQL(Trim(tbPRIM.Text)) & "'") _
                        & "," _
                        & " @VID_USLUG      = " & IIf(cmbVID_USLUG.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbVID_USLUG.Text.Trim) & "'") & "," _
                        & " @NAMER	        = " & IIf(tbNameR.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbNameR.Text.Trim) & "'") & "," _
                        & " @SUB	        = " & IIf(tbSub.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbSub.Text.Trim) & "'") & "," _
                        & " @REGION        = " & IIf(tbRegion.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbRegion.Text.Trim) & "'") & "," _
                        & " @CITY          = " & IIf(tbCity.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbCity.Text.Trim) & "'") & "," _
                        & " @PUNKT         = " & IIf(tbPunkt.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPunkt.Text.Trim) & "'") & "," _
                        & " @STREET        = " & IIf(tbStreet.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbStreet.Text.Trim) & "'") & "," _
                        & " @HOUSE         = " & IIf(tbHouse.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbHouse.Text.Trim) & "'") & "," _
                        & " @KORPUS        = " & IIf(tbKorpus.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbKorpus.Text.Trim) & "'") & "," _
                        & " @OFFICE        = " & IIf(tbOffice.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbOffice.Text.Trim) & "'") & "," _
                        & " @OGRN          = " & IIf(tbOGRN.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbOGRN.Text.Trim) & "'") & "," _
                        & " @DGR           = " & IIf(tbDGR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDGR.Text.Trim)).ToString & "," _
                        & " @INN	        = " & IIf(tbINN.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbINN.Text.Trim) & "'") & "," _
                        & " @KPP           = " & IIf(tbKPP.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbKPP.Text.Trim) & "'") & "," _
                        & " @D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED.Text.Trim)).ToString & "," _
                        & " @D_PRED_PEREOF = " & IIf(tbD_PRED_PEREOF.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_PEREOF.Text.Trim)).ToString & "," _
                        & " @TYPE_DOC_PRED = " & strTYPE_DOC_PRED & "," _
                        & " @DATE_DOC_PRED = " & IIf(tbDATE_DOC_PRED.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDATE_DOC_PRED.Text.Trim)).ToString & "," _
                        & " @TYPE_PS_NAPRAV = " & strTYPE_PS_NAPRAV & "," _
                        & " @DATE_PS_NAPRAV = " & IIf(tbDATE_PS_NAPRAV.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDATE_PS_NAPRAV.Text.Trim)).ToString & "," _
                        & " @D_PRED_PROJECT_DOG = " & IIf(tbD_PRED_PROJECT_DOG.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_PROJECT_DOG.Text.Trim)).ToString & "," _
                        & " @D_PRED_SIGNED_DOG  = " & IIf(tbD_PRED_SIGNED_DOG.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_PRED_SIGNED_DOG.Text.Trim)).ToString & "," _
                        & " @F1_VBK_R7_2_1_PRIZ = " & IIf(chkF1_VBK_R7_2_1_PRIZ.Checked, "'*'", "NULL") & "," _
                        & " @F1_VBK_R7_2_2_DAYS = " & If(mchkF1_VBK_R7_2_2_DAYS.Text.Trim.Length = 0, "NULL", Integer.Parse(mchkF1_VBK_R7_2_2_DAYS.Text.Trim, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)) & "," _
                        & " @NAMEB_OFORM        = '" & Common.FormatApostropheForSQL(tbNAMEB_OFORM.Text.Trim) & "'," _
                        & " @N_RAZR             = " & IIf(tbN_RAZR.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbN_RAZR.Text.Trim) & "'") & "," _
                        & " @D_RAZR             = " & IIf(tbD_RAZR.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_RAZR.Text.Trim)).ToString & "," _
                        & " @SUMK_RAZR          = " & IIf(tbSUM_RAZR.Text.Trim.Length = 0, "NULL", Common.FormatSumForSQL(tbSUM_RAZR.Text.Trim)).ToString & "," _
                        & " @VALK_RAZR          = " & IIf(tbVALKRazr.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbVALKRazr.Text.Trim) & "'") & ", " _
                        & " @D_END_RAZR	     = " & IIf(tbDEND.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbDEND.Text.Trim)).ToString & "," _
                        & " @PRIZ_138           = '1'," _
                        & " @N_PS_RC_85         = 0," _
                        & " @PRIZ_NOT_USE       = " & IIf(chkPRIZ_NOT_USE.Checked, "'*'", "NULL") & "," _
                        & " @PR_SALDO           = " & IIf(chkPR_SALDO.Checked, "'*'", "NULL") & "," _
                        & " @U_ISB_ID           = " & IIf(tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbU_ISB_ID.Text.Trim) & "'") _
                        & ", @RC                 = 0" _
                    , BCCAS.Common.gConString)
            ' The shared timeout bounds how long Fill waits for the update and its result sets.
            DataAdapter.SelectCommand.CommandTimeout = BCCAS.Common.gCommandTimeout
            ' Each result set the procedure returns becomes a separate table in DS.
            DataAdapter.Fill(DS)

            ' The status comes from the first row of the last result set, so any earlier sets are
            ' ignored. If that table has no rows, the indexer throws and the Catch reports the
            ' failure.
            rc = CInt(DS.Tables(DS.Tables.Count - 1).Rows(0).Item("RC"))
            ' Each listed non-zero code shows its message and sets False. A code not listed falls
            ' to Case Else, which shows the raw number.
            Select Case rc
                Case 0
                    ' Transfer rows are written only after the passport update succeeds, and
                    ' violation logging comes after both.
                    PS_PEREVOD_SAVE_DB() 'и запись информации о переоформление, сделано для всех программ сразу
                    ' Only violation code 1 is logged here. Code 3 never reaches this point
                    ' because it exits before the update.
                    If iNeedCheckViolation = 1 Then ViolationAdd(_ps_id.ToString)
                Case 10
                    Call Common.MsgError("Ошибка при изменении информации Паспорта сделки.", Me.Text)
                    PS_EDIT = False
                Case 11
                    Call Common.MsgError("Паспорт сделки не найден в базе данных.", Me.Text)
                    PS_EDIT = False
                Case 30
                    Call Common.MsgError("Дублирование Паспорта сделки (Паспорт сделки с таким номером уже есть).", Me.Text)
                    PS_EDIT = False
                Case 32
                    Call Common.MsgError("Дублирование уникального идентификатора Паспорта сделки.", Me.Text)
                    PS_EDIT = False
                Case 40
                    Call Common.MsgError("Код валюты контракта отсутствует в справочнике.", Me.Text)
                    PS_EDIT = False
                Case 50
                    Call Common.MsgError("Ошибка добавления Уполномоченного лица Клиента Банка.", Me.Text)
                    PS_EDIT = False
                Case 60
                    Call Common.MsgError("Ошибка добавления Уполномоченного лица Банка.", Me.Text)
                    PS_EDIT = False
                Case 70
                    Call Common.MsgError("Код валюты, входящий в код ставки ЛИБОР отсутствует в справочнике.", Me.Text)
                    PS_EDIT = False
                Case 75
                    Call Common.MsgError("Буквенный код валюты, входящий в код ставки ЛИБОР не соответствует коду валюты цены договора.", Me.Text)
                    PS_EDIT = False
                Case 80
                    Call Common.MsgError("Код ставки ЛИБОР отсутствует в справочнике .", Me.Text)
                    PS_EDIT = False
                ' The conflicting passport number comes back in the N_PS_RC_85 column of the same
                ' status row. The request itself always sends 0 for that parameter.
                Case 85
                    Call Common.MsgError("Контракт с указанными номером и датой уже используется в ПС № " & DS.Tables(DS.Tables.Count - 1).Rows(0).Item("N_PS_RC_85").ToString.Trim & vbCrLf & _
                        "для данного Клиента Банка и Иностранного Контрагента.", Me.Text)
                    PS_EDIT = False
                Case 90
                    Call Common.MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbCrLf & "операций неторгового характера, отсутствует в справочнике.", Me.Text)
                    PS_EDIT = False
                Case 100
                    Call Common.MsgError("Ошибка при регистрации события.", Me.Text)
                    PS_EDIT = False
                Case 140
                    Call Common.MsgError("Не указан вид Контракта.", Me.Text)
                    PS_EDIT = False
                Case 150
                    Call Common.MsgError("Не указан Иностранный контрагент.", Me.Text)
                    PS_EDIT = False
                Case 160
                    Call Common.MsgError("Не указан номер контракта.", Me.Text)
                    PS_EDIT = False
                Case 170
                    Call Common.MsgError("Не указана дата контракта.", Me.Text)
                    PS_EDIT = False
                Case 180
                    Call Common.MsgError("Не указан код валюты цены контракта.", Me.Text)
                    PS_EDIT = False
                Case 340
                    Call Common.MsgError("Код валюты цены кредитного договора (пункт 6.2 графа 1) отсутствует в справочнике.", Me.Text)
                    PS_EDIT = False

                Case 350
                    Call Common.MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Me.Text)
                    PS_EDIT = False
                Case 500
                    Call Common.MsgError("Дата подписи ПС 1-ым лицом от Клиента Банка больше текущей даты.", Me.Text)
                    PS_EDIT = False
                Case 510
                    Call Common.MsgError("Дата подписи ПС 2-ым лицом от Клиента Банка больше текущей даты.", Me.Text)
                    PS_EDIT = False
                Case 520
                    Call Common.MsgError("Дата подписи ПС лицом от Банка больше текущей даты.", Me.Text)
                    PS_EDIT = False
                Case 540
                    Call Common.MsgError("Дата контракта больше текущей даты.", Me.Text)
                    PS_EDIT = False
                Case 550
                    Call Common.MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта .", Me.Text)
                    PS_EDIT = False
                Case 560
                    Call Common.MsgError("Дата, на которую указывается начальная задолженность по основному долгу, больше текущей даты.", Me.Text)
                    PS_EDIT = False
                Case 570
                    Call Common.MsgError("Указана дата переоформления ПС, но не указан номер переоформления ПС.", Me.Text)
                    PS_EDIT = False
                Case 580
                    Call Common.MsgError("Указан номер переоформления ПС, но не указана дата переоформления ПС.", Me.Text)
                    PS_EDIT = False
                Case 600
                    Call Common.MsgError("Паспорт сделки закрыт для редактирования.", Me.Text)
                    PS_EDIT = False
                ' Codes 901 to 914 each name a kind of stored record that uses the current price
                ' currency. Each one blocks the currency change with its own message.
                Case 901
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Разрешения с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                Case 902
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Изменения задолженности с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                Case 903
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть График платежей с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                Case 904
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть График возвратов с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                Case 905
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Займы с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                Case 906
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Транши с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                Case 907
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Обеспечения исполнения обязательств с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                Case 908
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Кредиты с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                Case 909
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Исполнения обязательств с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                Case 910
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Платежи с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                Case 911
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Валютные операции с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                Case 912
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Подтверждающие документы с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                Case 913
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Поступления валюты РФ с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                Case 914
                    Call Common.MsgError("Невозможно изменить код валюты цены - в базе данных есть Начальная задолженность с таким кодом валюты цены.", Me.Text)
                    PS_EDIT = False
                ' An unknown code still returns False, so it is shown as a number rather than
                ' treated as success.
                Case Else
                    Call Common.MsgError("Необработанный код возврата : " & rc.ToString, Me.Text)
                    PS_EDIT = False
            End Select

            ' Exit Function inside Try still runs the Finally, so the connection is closed on this
            ' path too. Focus does not move and no success message appears.
            If rc <> 0 Then
                Exit Function
            Else
                ' Updating the remembered type means a second save of the same form does not
                ' repeat the type-change question.
                strTypePS_BeforEdit = tbKodContract.Text.Trim

                Call MDI.EditDocument(MDI.MDIForm.UK)
                Dim strMsg As String = "Паспорт сделки изменён."

                ' The extra warning appears only on a change into closing ground 7.1.1 or 7.1.3.
                ' Example: "" to "7.1.1" warns, while "7.1.1" to "7.1.3" does not, because the
                ' previous ground was already one of them. And evaluates every part, so
                ' sO_CLOSE_BEFORE is trimmed even when the first test already fails.
                If sO_CLOSE_BEFORE.Trim <> "7.1.1" And sO_CLOSE_BEFORE.Trim <> "7.1.3" And _
                   (NumPeCLOSE = "7.1.1" Or NumPeCLOSE = "7.1.3") Then
                    strMsg = strMsg & vbCrLf & vbCrLf _
                           & "Внимание!" & vbCrLf & vbCrLf _
                           & "На основании Указания Банка России от 24.11.2016 №4212-У (строка 102) по ПС, закрытым уполномоченным Банком по основаниям, указанным в подпунктах 7.1.1, 7.1.3 пункта 7.1 Инструкции Банка России №138-И, необходимо сформировать ВБК и отправить в ЦБ России не позднее рабочего дня, следующего за днём закрытия ПС."
                End If
                ' Remembering the saved ground keeps the warning from repeating on later saves of
                ' the same form.
                sO_CLOSE_BEFORE = NumPeCLOSE
                MsgBox(strMsg, MsgBoxStyle.Information, Me.Text)
            End If
            ' Focus returns to the contract type list only when the update succeeded.
            cmbKodContract.Focus()
            PS_EDIT = True
        Catch ex As Exception
            ' ex.ToString puts the exception type, message and stack trace into the text shown to
            ' the user.
            Call Common.MsgError("Ошибка при изменении Паспорта сделки." & vbCrLf & ex.ToString, Me.Text)
            PS_EDIT = False
        Finally
            ' Closing here covers the success path, the non-zero code exit and the exception path
            ' alike.
            Common.gConString.Close()
        End Try
    End Function

#End Region

End Class
