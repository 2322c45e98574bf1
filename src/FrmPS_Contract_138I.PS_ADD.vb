' Adds a new record for the current resident and contract by building one EXECUTE PS_INSERT
' statement from the form's fields and running it through a SqlDataAdapter. PS_ADD first runs
' Check and CheckViolations, then turns every field into a SQL literal or NULL. It reads the
' procedure's return code and new PS_ID from the last result table. On success it saves the grid
' rows with PS_PEREVOD_SAVE_DB, registers the document with MDI, records a violation if one was
' flagged, and closes the form. Any nonzero return code becomes a specific error message and the
' form stays open.
Imports ELSANOR.Common
Imports System.Data.SqlClient

Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the procedure reports code 0 and the follow-up steps run without
    ''' throwing; every other path returns False.
    ''' </summary>
    Private Function PS_ADD() As Boolean
        ' Set up front so that each early Exit Function and each error branch returns failure.
        PS_ADD = False
        Dim ds As New DataSet
        Dim rc As Integer
        Dim ps_id As Integer

        Dim strD_CLOSE As String
        Dim strO_CLOSE As String
        Dim strD_OFORM_PEREVOD As String

        ' Holds the result of CheckViolations; only the values 1 and 3 change what happens later.
        Dim flagViolation As Integer = 0

        If Check() = True Then
            ' A result of 3 aborts before any database work. A result of 1 is kept until after the
            ' insert, because ViolationAdd needs the new ps_id. Other values continue without
            ' recording anything.
            flagViolation = CheckViolations()
            If flagViolation = 3 Then
                Exit Function
            End If
        Else
            ' A failed Check stops here, before the statement is built.
            Exit Function
        End If

        Try
            ' The defaults are unquoted NULL literals, used when the matching combo box is blank.
            Dim s_type_doc_pred As String = "NULL"
            Dim s_type_ps_naprav As String = "NULL"


            If cmbTYPE_DOC_PRED.Text.Trim.Length > 0 Then
                ' Only the first character of the trimmed combo text is sent as the code; for
                ' example, text "2 something" becomes '2'.
                s_type_doc_pred = "'" & FormatApostropheForSQL(cmbTYPE_DOC_PRED.Text.Trim.Substring(0, 1)) & "'"
            End If

            If cmbTYPE_PS_NAPRAV.Text.Trim.Length > 0 Then
                s_type_ps_naprav = "'" & FormatApostropheForSQL(cmbTYPE_PS_NAPRAV.Text.Trim.Substring(0, 1)) & "'"
            End If


            ' Takes the first non-blank formatted value in the D_CLOSE column across all grid
            ' rows; for example, rows "", "01.02.2020" give "01.02.2020". Convert.ToString turns a
            ' null cell value into an empty string, so the Trim in the predicate does not throw.
            ' FirstOrDefault yields Nothing when every row is blank, and If coalesces that to
            ' String.Empty. The next two lines repeat this for O_CLOSE and D_OFORM_PEREVOD.
            strD_CLOSE = If(GridPerevod.Rows.Cast(Of DataGridViewRow).Select(Function(row As DataGridViewRow) Convert.ToString(row.Cells("D_CLOSE").FormattedValue)).FirstOrDefault(Function(v As String) v.Trim.Length > 0), String.Empty)

            strO_CLOSE = If(GridPerevod.Rows.Cast(Of DataGridViewRow).Select(Function(row As DataGridViewRow) Convert.ToString(row.Cells("O_CLOSE").FormattedValue)).FirstOrDefault(Function(v As String) v.Trim.Length > 0), String.Empty)

            strD_OFORM_PEREVOD = If(GridPerevod.Rows.Cast(Of DataGridViewRow).Select(Function(row As DataGridViewRow) Convert.ToString(row.Cells("D_OFORM_PEREVOD").FormattedValue)).FirstOrDefault(Function(v As String) v.Trim.Length > 0), String.Empty)

            ' Every parameter is inlined as a literal. Text fields become quoted strings, or NULL
            ' when blank after trimming. N_PS joins five fields with slashes, e.g.
            ' "123/1481/0000/1/0". IIf evaluates both branches, so FormatDateForSQL and
            ' FormatSumForSQL also run on blank input and their result is discarded. The grid
            ' dates and the signature dates have no blank check. The days field uses the
            ' short-circuit If, so Integer.Parse runs only on non-blank text, and non-numeric text
            ' throws into the Catch. PS_ID, N_PS_RC_85 and RC go in as 0; the real values come
            ' back in a result set.
            Dim str As String = _
            "EXECUTE PS_INSERT " & _
            "@BANK_ID        = " & BCCAS.Current.Bank.ID.ToString & ", " & _
            "@RESIDENT_ID    = " & _resident_id.ToString & ", " & _
            "@DOG_ID         = " & _dog_id.ToString & ", " & _
            "@DOG_NPP        = " & _dog_npp.ToString & ", " & _
            "@N_PS           = '" & FormatApostropheForSQL(tbN_PS.Text.Trim) & "/" & FormatApostropheForSQL(tbRegN1.Text.Trim) & "/" & FormatApostropheForSQL(tbRegN2.Text.Trim) & "/" & FormatApostropheForSQL(tbKodContract.Text.Trim) & "/" & FormatApostropheForSQL(cmbRezerv.Text.Trim) & "', " & _
            "@D_PS           = " & IIf(tbD_PS.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PS.Text.Trim)).ToString & ", " & _
            "@N_PS_DR        = " & _
            IIf(Len(Trim(tbN_PS_DR.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbN_PS_DR.Text)) & "'") & "," & _
            " @D_CLOSE        = " & FormatDateForSQL(strD_CLOSE) & "," & _
            " @O_CLOSE        = " & _
            IIf(strO_CLOSE.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(strO_CLOSE.Trim) & "'") & "," & _
            " @D_OFORM_PEREVOD = " & FormatDateForSQL(strD_OFORM_PEREVOD) & "," & _
            " @FIO_UPOLNOMR1  = " & _
            IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbFIOUpolnomR1.Text.Trim) & "'") & "," & _
            " @DOL_UPOLNOMR1  = " & _
            IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbDOLUpolnomR1.Text.Trim) & "'") & "," & _
            " @D_UPOLNOMR1    = " & FormatDateForSQL(tbDatePodpisiR1.Text) & "," & _
            " @FIO_UPOLNOMR2  = " & _
            IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbFIOUpolnomR2.Text.Trim) & "'") & "," & _
            " @DOL_UPOLNOMR2  = " & _
            IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbDOLUpolnomR2.Text.Trim) & "'") & "," & _
            " @D_UPOLNOMR2    = " & FormatDateForSQL(tbDatePodpisiR2.Text) & "," & _
            " @FIO_UPOLNOMB   = " & _
            IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbFIOUpolnomB.Text.Trim) & "'") & "," & _
            " @DOL_UPOLNOMB   = " & _
            IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbDOLUpolnomB.Text.Trim) & "'") & "," & _
            " @D_UPOLNOMB     = " & FormatDateForSQL(tbDatePodpisiB.Text) & "," & _
            " @UID" & vbTab & vbTab & "    = " & BCCAS.Current.User.UID.ToString & "," & _
            " @PRIM           = " & _
            IIf(tbPRIM.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPRIM.Text.Trim) & "'") & "," & _
            " @VID_USLUG      = " & _
            IIf(cmbVID_USLUG.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbVID_USLUG.Text.Trim) & "'") & "," & _
            " @NAMER" & vbTab & "        = " & _
            IIf(tbNameR.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbNameR.Text.Trim) & "'") & "," & _
            " @SUB" & vbTab & "        = " & _
            IIf(tbSub.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbSub.Text.Trim) & "'") & "," & _
            " @REGION        = " & _
            IIf(tbRegion.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbRegion.Text.Trim) & "'") & "," & _
            " @CITY          = " & _
            IIf(tbCity.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbCity.Text.Trim) & "'") & "," & _
            " @PUNKT         = " & _
            IIf(tbPunkt.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPunkt.Text.Trim) & "'") & "," & _
            " @STREET        = " & _
            IIf(tbStreet.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbStreet.Text.Trim) & "'") & "," & _
            " @HOUSE         = " & _
            IIf(tbHouse.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbHouse.Text.Trim) & "'") & "," & _
            " @KORPUS        = " & _
            IIf(tbKorpus.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbKorpus.Text.Trim) & "'") & "," & _
            " @OFFICE        = " & _
            IIf(tbOffice.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbOffice.Text.Trim) & "'") & "," & _
            " @OGRN          = " & _
            IIf(tbOGRN.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbOGRN.Text.Trim) & "'") & "," & _
            " @DGR           = " & IIf(tbDGR.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbDGR.Text.Trim)).ToString & "," & _
            " @INN" & vbTab & "       = " & _
            IIf(tbINN.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbINN.Text.Trim) & "'") & "," & _
            " @KPP           = " & _
            IIf(tbKPP.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbKPP.Text.Trim) & "'") & "," & _
            " @D_PRED        = " & IIf(tbD_PRED.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED.Text.Trim)).ToString & "," & _
            " @D_PRED_PEREOF = " & IIf(tbD_PRED_PEREOF.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_PEREOF.Text.Trim)).ToString & "," & _
            " @TYPE_DOC_PRED = " & s_type_doc_pred & "," & _
            " @DATE_DOC_PRED = " & IIf(tbDATE_DOC_PRED.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbDATE_DOC_PRED.Text.Trim)).ToString & "," & _
            " @TYPE_PS_NAPRAV = " & s_type_ps_naprav & "," & _
            " @DATE_PS_NAPRAV = " & IIf(tbDATE_PS_NAPRAV.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbDATE_PS_NAPRAV.Text.Trim)).ToString & "," & _
            " @D_PRED_PROJECT_DOG = " & IIf(tbD_PRED_PROJECT_DOG.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_PROJECT_DOG.Text.Trim)).ToString & "," & _
            " @D_PRED_SIGNED_DOG  = " & IIf(tbD_PRED_SIGNED_DOG.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_SIGNED_DOG.Text.Trim)).ToString & "," & _
            " @F1_VBK_R7_2_1_PRIZ = " & IIf(chkF1_VBK_R7_2_1_PRIZ.Checked, "'*'", "NULL") & "," & _
            " @F1_VBK_R7_2_2_DAYS = " & If(mchkF1_VBK_R7_2_2_DAYS.Text.Trim.Length = 0, "NULL", Integer.Parse(mchkF1_VBK_R7_2_2_DAYS.Text.Trim).ToString(System.Globalization.CultureInfo.InvariantCulture)) & "," & _
            " @NAMEB_OFORM        = '" & FormatApostropheForSQL(tbNAMEB_OFORM.Text.Trim) & "'," & _
            " @PRIZ_138           = '1'," & _
            " @N_RAZR             = " & _
            IIf(tbN_RAZR.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbN_RAZR.Text.Trim) & "'") & "," & _
            " @D_RAZR             = " & IIf(tbD_RAZR.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_RAZR.Text.Trim)).ToString & "," & _
            " @SUMK_RAZR          = " & IIf(tbSUM_RAZR.Text.Trim.Length = 0, "NULL", FormatSumForSQL(tbSUM_RAZR.Text.Trim)).ToString & "," & _
            " @VALK_RAZR          = " & IIf(tbVALKRazr.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbVALKRazr.Text.Trim) & "'") & ", " & _
            " @D_END_RAZR" & vbTab & "        = " & IIf(tbDEND.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbDEND.Text.Trim)).ToString & "," & _
            " @PS_ID              = 0," & _
            " @N_PS_RC_85         = 0," & _
            " @PRIZ_NOT_USE       = " & IIf(chkPRIZ_NOT_USE.Checked, "'*'", "NULL") & "," & _
            " @PR_SALDO           = " & IIf(chkPR_SALDO.Checked, "'*'", "NULL") & "," & _
            " @U_ISB_ID           = " & IIf(tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbU_ISB_ID.Text.Trim) & "'") & "," & _
            " @RC                 = 0"

            ' The statement runs as the adapter's select command with the global timeout. Fill
            ' loads every result set the procedure returns into ds.
            Dim sda As New SqlClient.SqlDataAdapter(str, gConString)
            sda.SelectCommand.CommandTimeout = gCommandTimeout
            sda.Fill(ds)

            ' The status is read from the first row of the last result table. A missing table, row
            ' or RC column throws and ends in the Catch, so the method returns False.
            rc = CInt(ds.Tables(ds.Tables.Count - 1).Rows(0).Item("RC"))

            Select Case rc
                Case 0

                    ' PS_ID is read only on success, from the same row as RC.
                    ps_id = CInt(ds.Tables(ds.Tables.Count - 1).Rows(0).Item("PS_ID"))

                    ' The grid rows are saved only after the insert has reported success.
                    PS_PEREVOD_SAVE_DB()

                    ' Registers the new record with MDI using the resident id and the new ps_id;
                    ' the skipped positional arguments keep their defaults.
                    MDI.AddDocument(1024, _
                                    , _
                                    , _resident_id, _
                                    , _
                                    , _
                                    , _
                                    , _
                                    , _
                                    , _
                                    , ps_id _
                                    )

                    ' The violation is recorded only when CheckViolations returned 1, now that the
                    ' record's id exists.
                    If flagViolation = 1 Then
                        ViolationAdd(ps_id)
                    End If


                    ' The return value is set before Close, so the caller sees success even though
                    ' the form is closing.
                    PS_ADD = True

                    MsgBox("Паспорт сделки добавлен.", vbInformation, Me.Text)

                    ' 16.08.2021
                    ABN_FLAG_ADD_NEXT_PS = False

                    ' The form closes only on success; on every error code it stays open so the
                    ' user can correct the fields.
                    Close()

                ' Each known nonzero code maps to a fixed message, and PS_ADD stays False.
                Case 10
                    MsgError("Ошибка при добавлении Паспорта сделки.", Me.Text)
                Case 30
                    MsgError("Дублирование номера Паспорта сделки (Паспорт сделки с таким номером уже есть).", Me.Text)
                Case 31
                    ' Codes 31 and 85 also read N_PS_RC_85 from the same result row to show the
                    ' conflicting number in the message.
                    MsgError(String.Format("Дублирование номера Паспорта сделки (В системе существует ПС с номером {0}, который отличается лишь признаком резидента).", ds.Tables(ds.Tables.Count - 1).Rows(0).Item("N_PS_RC_85")), Me.Text)
                Case 40
                    MsgError("Код валюты контракта отсутствует в справочнике.", Me.Text)
                Case 50
                    MsgError("Ошибка добавления Уполномоченного лица Клиента Банка.", Me.Text)
                Case 60
                    MsgError("Ошибка добавления Уполномоченного лица Банка.", Me.Text)
                Case 70
                    MsgError("Код валюты, входящий в код ставки ЛИБОР отсутствует в справочнике.", Me.Text)
                Case 75
                    MsgError("Буквенный код валюты, входящий в код ставки ЛИБОР не соответствует коду валюты цены договора.", Me.Text)
                Case 80
                    MsgError("Код ставки ЛИБОР отсутствует в справочнике.", Me.Text)
                Case 85
                    MsgError("Контракт с указанными номером и датой уже используется в другом открытом ПС : " & ds.Tables(ds.Tables.Count - 1).Rows(0).Item("N_PS_RC_85"), Me.Text)
                Case 90
                    MsgError("Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности," & vbNewLine & _
                             "операций неторгового характера, отсутствует в справочнике.", Me.Text)
                Case 100
                    MsgError("Ошибка при регистрации события.", Me.Text)
                Case 140
                    MsgError("Не указан вид Контракта.", Me.Text)
                Case 150
                    MsgError("Не указан Иностранный контрагент.", Me.Text)
                Case 160
                    MsgError("Не указан номер контракта.", Me.Text)
                Case 170
                    MsgError("Не указана дата контракта.", Me.Text)
                Case 180
                    MsgError("Не указан код валюты цены контракта.", Me.Text)
                Case 340
                    MsgError("Код валюты цены кредитного договора (пункт 6.2 графа 1) отсутствует в справочнике.", Me.Text)
                Case 350
                    MsgError("Код срока погашения (раздел 3 графа 10) отсутствует в справочнике .", Me.Text)
                Case 500
                    MsgError("Дата подписи ПС 1-ым лицом от Клиента Банка больше текущей даты.", Me.Text)
                Case 510
                    MsgError("Дата подписи ПС 2-ым лицом от Клиента Банка больше текущей даты.", Me.Text)
                Case 520
                    MsgError("Дата подписи ПС лицом от Банка больше текущей даты.", Me.Text)
                Case 540
                    MsgError("Дата контракта больше текущей даты.", Me.Text)
                Case 550
                    MsgError("Дата завершения исполнения обязательств меньше даты подписания контракта .", Me.Text)
                Case 560
                    MsgError("Дата, на которую указывается начальная задолженность по основному долгу, больше текущей даты.", Me.Text)
                Case 570
                    MsgError("Указана дата переоформления ПС, но не указан номер переоформления ПС.", Me.Text)
                Case 580
                    MsgError("Указан номер переоформления ПС, но не указана дата переоформления ПС.", Me.Text)
                Case Else
                    ' An unrecognised code is shown as its raw number.
                    MsgError("Необработанный код возврата : " & rc.ToString, Me.Text)
            End Select

        Catch ex As Exception
            ' Catches parse failures, missing result columns or rows, and database errors, and
            ' shows the full exception text; the method returns False.
            MsgError("Ошибка при добавлении Паспорта сделки." & vbNewLine & ex.ToString, Me.Text)
        Finally
            ' Closes gConString on every path, including after a successful Close of the form.
            gConString.Close()
        End Try
        Exit Function

    End Function


End Class
