Imports System.Data.SqlClient
Imports System.Web.UI.WebControls
Imports ClosedXML
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports BCCAS.Data


Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills every field on the form from one PS_SELECT_BY_ID row for the current bank, resident
    ''' and PS ID. Text values are trimmed, NULL text and dates become empty strings, and NULL IDs
    ''' become 0.
    ''' </summary>
    Private Sub Read_PS()
        Dim dsPS As New DataSet

        Try
            Dim sSQL As String = "EXECUTE PS_SELECT_BY_ID " & _
                                 " @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
                                 ", @RESIDENT_ID = " & _resident_id.ToString & _
                                 ", @PS_ID       = " & _ps_id.ToString

            Dim adapter As New SqlClient.SqlDataAdapter(sSQL, Common.gConString)
            ' Uses the application-wide timeout instead of the SqlCommand default.
            adapter.SelectCommand.CommandTimeout = Common.gCommandTimeout
            adapter.Fill(dsPS)

            ' The procedure must return at least one result set, because Tables(0) is read without
            ' a check. Only the first row is used. If there is no row, the form is closed and
            ' disposed, and the Finally block still runs after Exit Sub.
            If dsPS.Tables(0).Rows.Count <= 0 Then
                Common.MsgError("Отсутствует информация о Контракте или Паспорт Сделки не найден." & vbCrLf & _
                                "Обновите список Паспортов сделок (контракты).", Me.Text)
                Me.Close()
                Me.Dispose(True)
                Exit Sub
            End If

            '1 Инфо о Рез-тах контракта (кредитного договора)
            'Наименование
            If IsDBNull(dsPS.Tables(0).Rows(0)("NAMER")) = True Then
                tbNameR.Text = ""
            Else
                tbNameR.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("NAMER")))
            End If
            'Подразделение в Банке
            If IsDBNull(dsPS.Tables(0).Rows(0)("SUB")) = True Then
                tbSub.Text = ""
            Else
                tbSub.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("SUB")))
            End If
            'Регион
            If IsDBNull(dsPS.Tables(0).Rows(0)("REGION")) = True Then
                tbRegion.Text = ""
            Else
                tbRegion.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("REGION")))
            End If
            'Город 
            If IsDBNull(dsPS.Tables(0).Rows(0)("CITY")) = True Then
                tbCity.Text = ""
            Else
                tbCity.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("CITY")))
            End If
            'Населенный пункт
            If IsDBNull(dsPS.Tables(0).Rows(0)("PUNKT")) = True Then
                tbPunkt.Text = ""
            Else
                tbPunkt.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("PUNKT")))
            End If
            'Улица, проспект
            If IsDBNull(dsPS.Tables(0).Rows(0)("STREET")) = True Then
                tbStreet.Text = ""
            Else
                tbStreet.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("STREET")))
            End If
            'Дом
            If IsDBNull(dsPS.Tables(0).Rows(0)("HOUSE")) = True Then
                tbHouse.Text = ""
            Else
                tbHouse.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("HOUSE")))
            End If
            'Корпус
            If IsDBNull(dsPS.Tables(0).Rows(0)("KORPUS")) = True Then
                tbKorpus.Text = ""
            Else
                tbKorpus.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("KORPUS")))
            End If
            'Квартира (офис)
            If IsDBNull(dsPS.Tables(0).Rows(0)("OFFICE")) = True Then
                tbOffice.Text = ""
            Else
                tbOffice.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("OFFICE")))
            End If
            'ОГРН Резидента
            If IsDBNull(dsPS.Tables(0).Rows(0)("OGRN")) = True Then
                tbOGRN.Text = ""
            Else
                tbOGRN.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("OGRN")))
            End If
            'Дата государственной регистрации юр. лица
            If IsDBNull(dsPS.Tables(0).Rows(0)("DGR")) = True Then
                tbDGR.Text = ""
            Else
                ' Date-only fields are shown as dd.MM.yyyy with leading zeros, so day 5 of month 3
                ' shows as "05.03." followed by the four-digit year.
                tbDGR.Text = Format(dsPS.Tables(0).Rows(0)("DGR"), "dd.MM.yyyy")
            End If
            'ИНН Резидента
            If IsDBNull(dsPS.Tables(0).Rows(0)("INN")) = True Then
                tbINN.Text = ""
            Else
                tbINN.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("INN")))
            End If
            'КПП Резидента
            If IsDBNull(dsPS.Tables(0).Rows(0)("KPP")) = True Then
                tbKPP.Text = ""
            Else
                tbKPP.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("KPP")))
            End If

            '---------- Шаг №2 Сведения о Контракте (Кредитном договоре) -----------------------------
            If IsDBNull(dsPS.Tables(0).Rows(0)("DOG_ID")) = True Then
                ' NULL is stored as 0, so 0 stands for "no linked agreement" wherever _dog_id is
                ' read.
                _dog_id = 0
            Else
                _dog_id = Convert.ToInt32(dsPS.Tables(0).Rows(0)("DOG_ID"))
            End If
            If IsDBNull(dsPS.Tables(0).Rows(0)("DOG_NPP")) = True Then
                ' NULL is stored as 0, the same way as _dog_id.
                _dog_npp = 0
            Else
                _dog_npp = Convert.ToInt32(dsPS.Tables(0).Rows(0)("DOG_NPP"))
            End If
            ' Only NULL clears this flag. Any stored value checks the box, including 0.
            If IsDBNull(dsPS.Tables(0).Rows(0)("PRIZ_NOT_USE")) = True Then
                chkPRIZ_NOT_USE.Checked = False
            Else
                chkPRIZ_NOT_USE.Checked = True
            End If

            ' N_PS is cut at fixed positions: characters 0–7, 9–12, 14–17, the single character at
            ' 19 and the one at 21. The characters at 8, 13, 18 and 20 are skipped. The value must
            ' be at least 22 characters long, or Substring throws. That exception lands in the
            ' Catch below, and every field after this point keeps whatever it held before.
            tbN_PS.Text = dsPS.Tables(0).Rows(0)("N_PS").ToString.Substring(0, 8)
            tbRegN1.Text = dsPS.Tables(0).Rows(0)("N_PS").ToString.Substring(9, 4)
            tbRegN2.Text = dsPS.Tables(0).Rows(0)("N_PS").ToString.Substring(14, 4)
            ' The contract-type character is saved as it was on load. It is also used as a prefix
            ' match against cmbKodContract, so the first item that starts with this character is
            ' selected. If no item starts with it, the selection is cleared to -1.
            strTypePS_BeforEdit = dsPS.Tables(0).Rows(0)("N_PS").ToString.Substring(19, 1)
            cmbKodContract.SelectedIndex = cmbKodContract.FindString(strTypePS_BeforEdit)
            ' Unlike the contract code, the reserve character needs an exact item match. Without
            ' one, the selection becomes -1.
            cmbRezerv.SelectedIndex = cmbRezerv.FindStringExact(dsPS.Tables(0).Rows(0)("N_PS").ToString.Substring(21, 1))

            '3% Дата регистрации(закрытия) Контракта (КД)
            If IsDBNull(dsPS.Tables(0).Rows(0)("D_PS")) = True Then
                tbD_PS.Text = ""
            Else
                ' D_PS goes through Convert.ToDateTime first. A column value that is not a date
                ' throws here and is handled by the Catch.
                tbD_PS.Text = Format(Convert.ToDateTime(dsPS.Tables(0).Rows(0)("D_PS")), "dd.MM.yyyy")
            End If

            '4% Дата предъявления Контракта (Кредитного договора) в Уполномоченный банк
            If IsDBNull(dsPS.Tables(0).Rows(0)("D_PRED")) = True Then
                tbD_PRED.Text = ""
            Else
                tbD_PRED.Text = Format(Convert.ToDateTime(dsPS.Tables(0).Rows(0)("D_PRED")), "dd.MM.yyyy")
            End If

            '5% Вид услуг, выполняемых в счет исполнения Договора, в рамках которого осуществляется перевод иностранной валюты в уполномоченном банке
            If IsDBNull(dsPS.Tables(0).Rows(0)("VID_USLUG")) = True Then
                cmbVID_USLUG.Text = ""
            Else
                ' A stored value with no exactly matching item gives SelectedIndex -1.
                cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(dsPS.Tables(0).Rows(0)("VID_USLUG").ToString.Trim)
            End If

            '6% КОММЕНТАРИЙ
            If IsDBNull(dsPS.Tables(0).Rows(0)("PRIM")) = True Then
                tbPRIM.Text = ""
            Else
                tbPRIM.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("PRIM")))
            End If
            If IsDBNull(dsPS.Tables(0).Rows(0)("NAMEB_OFORM")) = True Then
                tbNAMEB_OFORM.Text = ""
            Else
                tbNAMEB_OFORM.Text = dsPS.Tables(0).Rows(0)("NAMEB_OFORM").ToString.Trim
            End If

            '7% Порядковый регистрационный номер (шифр) подтверждения уполном банка в виде дополнения(изменения) к кредитному договору (в случае если такое дополнение (изменение) внесено в кредитный договор)
            If IsDBNull(dsPS.Tables(0).Rows(0)("N_PS_MOD_LAST")) = True Then
                tbN_PS_MOD.Text = ""
            Else
                tbN_PS_MOD.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("N_PS_MOD_LAST")))
            End If

            '8% Дата внесения дополнения (изменения) к кредитному договору (в случае, если такое дополнение (изменения) был внесено в кредитный договор) при небходимости ручного ввода для постановки в дело бумажного док-та 
            If IsDBNull(dsPS.Tables(0).Rows(0)("D_PS_MOD_LAST")) = True Then
                tbD_PS_MOD.Text = ""
            Else
                tbD_PS_MOD.Text = Format(dsPS.Tables(0).Rows(0)("D_PS_MOD_LAST"), "dd.MM.yyyy")
            End If

            '9% Дата подписания Уполномоченным банком дополнительного соглашения  или договора в виде приложения к Контракту (Кредитному договору) в случае заключения в соответствии с Инструкцией Банка России от 04.06.2021 № 204-И? 
            If IsDBNull(dsPS.Tables(0).Rows(0)("D_SIGN_PEREOF_LAST")) = True Then
                tbD_SIGN_PEREOF.Text = ""
            Else
                tbD_SIGN_PEREOF.Text = Format(dsPS.Tables(0).Rows(0)("D_SIGN_PEREOF_LAST"), "dd.MM.yyyy")
            End If

            '10% Реквизиты документа(-ов), подтверждающего уполномоченным банком изменения в Условия кредитного договора (по состоянию на дату пераоформления)
            If IsDBNull(dsPS.Tables(0).Rows(0)("N_DOC_PEREOF_LAST")) = True Then
                tbN_DOC_PEREOF.Text = ""
            Else
                tbN_DOC_PEREOF.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("N_DOC_PEREOF_LAST")))
            End If

            '11% Дата предъявления Резидентом Документа(-ов) (по состоянию на дату пераоформления)
            If IsDBNull(dsPS.Tables(0).Rows(0)("D_PRED_PEREOF_LAST")) = True Then
                tbD_PRED_PEREOF.Text = ""
            Else
                tbD_PRED_PEREOF.Text = Format(dsPS.Tables(0).Rows(0)("D_PRED_PEREOF_LAST"), "dd.MM.yyyy")
            End If

            '12% Номер реестра (Резидента), в котором зарегистрирован Контракт (Кредитный договор) (при заключении КД) на первоначальную сумму задолж по КД (Только для контр-ов=КД)
            If Not PR_PS_MOD_138I Then
                If IsDBNull(dsPS.Tables(0).Rows(0)("N_PS_DR")) = True Then
                    tbN_PS_DR.Text = ""
                Else
                    tbN_PS_DR.Text = Trim(CStr(dsPS.Tables(0).Rows(0)("N_PS_DR")))
                End If
            End If

            '13% Тип Первичного документа на основании (по) которому формируется Наименование контракта (КД) в соответствии с Инструкцией Банка России от 04.06.2021 № 204-И
            If IsDBNull(dsPS.Tables(0).Rows(0)("TYPE_DOC_PRED")) = True Then
                ' Both the index and the text are reset, so the combo shows nothing when the
                ' column is NULL.
                cmbTYPE_DOC_PRED.SelectedIndex = -1
                cmbTYPE_DOC_PRED.Text = ""
            Else
                ' This is a prefix match, not an exact one. The first item whose text starts with
                ' the stored code is chosen.
                cmbTYPE_DOC_PRED.SelectedIndex = cmbTYPE_DOC_PRED.FindString(dsPS.Tables(0).Rows(0)("TYPE_DOC_PRED").ToString.Trim)
            End If

            '14% Вид операции по Контракту - Направление (Основное, Переоформление, Изменение, Счет, Заявление, ВПК) в соотв. с Инстр Банка России от 04.06.2021 № 204-И
            If IsDBNull(dsPS.Tables(0).Rows(0)("TYPE_PS_NAPRAV")) = True Then
                ' Both the index and the text are reset, so the combo shows nothing when the
                ' column is NULL.
                cmbTYPE_PS_NAPRAV.SelectedIndex = -1
                cmbTYPE_PS_NAPRAV.Text = ""
            Else
                ' This is a prefix match, the same as the document type combo.
                cmbTYPE_PS_NAPRAV.SelectedIndex = cmbTYPE_PS_NAPRAV.FindString(dsPS.Tables(0).Rows(0)("TYPE_PS_NAPRAV").ToString.Trim)
            End If

            '15% Дата подписания Первичного документа на основании (по) которому формируется Наименование контракта (КД) в соответствии с Инструкцией Банка России от 04.06.2021 № 204-И
            If IsDBNull(dsPS.Tables(0).Rows(0)("DATE_DOC_PRED")) = True Then
                tbDATE_DOC_PRED.Text = ""
            Else
                tbDATE_DOC_PRED.Text = Format(dsPS.Tables(0).Rows(0)("DATE_DOC_PRED"), "dd.MM.yyyy")
            End If

            '16% Дата регистрации Паспорта сделки Основного или при ИЗМЕНЕНИИ=Дата регистрации Паспорта сделки по основному контакту + Только для контрактов! Дата заключения дополнительного соглашения в случае изменения реквизитов контракта в соответствии с Инструкцией Банка России от 04.06.2021 № 204-И (если не по первичной)
            If IsDBNull(dsPS.Tables(0).Rows(0)("DATE_PS_NAPRAV")) = True Then
                tbDATE_PS_NAPRAV.Text = ""
            Else
                tbDATE_PS_NAPRAV.Text = Format(dsPS.Tables(0).Rows(0)("DATE_PS_NAPRAV"), "dd.MM.yyyy")
            End If

            If IsDBNull(dsPS.Tables(0).Rows(0)("D_PRED_PROJECT_DOG")) = True Then
                tbD_PRED_PROJECT_DOG.Text = ""
            Else
                tbD_PRED_PROJECT_DOG.Text = Format(dsPS.Tables(0).Rows(0)("D_PRED_PROJECT_DOG"), "dd.MM.yyyy")
            End If

            If IsDBNull(dsPS.Tables(0).Rows(0)("D_PRED_SIGNED_DOG")) = True Then
                tbD_PRED_SIGNED_DOG.Text = ""
            Else
                tbD_PRED_SIGNED_DOG.Text = Format(dsPS.Tables(0).Rows(0)("D_PRED_SIGNED_DOG"), "dd.MM.yyyy")
            End If

            'chkPRIZ_Saldo
            If IsDBNull(dsPS.Tables(0).Rows(0)("PR_SALDO")) = True Then
                chkPR_SALDO.Checked = False
            Else
                chkPR_SALDO.Checked = True
            End If

            '--------- Скрытые поля тек. состояния контракта (кредитного договора) ------------

            'D_load - Дата загрузки Паспорта Сделки в ПП.
            If IsDBNull(dsPS.Tables(0).Rows(0)("D_LOAD")) = True Then
                tbD_LOAD.Text = ""
            Else
                ' Load and authorise stamps keep the time in 24-hour form with leading zeros. Nine
                ' past two in the afternoon shows as "14:09".
                tbD_LOAD.Text = Format(Convert.ToDateTime(dsPS.Tables(0).Rows(0)("D_LOAD")), "dd.MM.yyyy HH:mm")
            End If
            'D_Authorise - Дата Подтверждения Паспорта Сделки БАНКОМ
            If IsDBNull(dsPS.Tables(0).Rows(0)("D_AUTHORISE")) = True Then
                tbD_AUTHORISE.Text = ""
            Else
                ' Same format as D_LOAD: date plus 24-hour time.
                tbD_AUTHORISE.Text = Format(Convert.ToDateTime(dsPS.Tables(0).Rows(0)("D_AUTHORISE")), "dd.MM.yyyy HH:mm")
            End If
            'U_ISB_ID - последн.пользователь внесший запись в БД
            If IsDBNull(dsPS.Tables(0).Rows(0)("U_ISB_ID")) = True Then
                tbU_ISB_ID.Text = ""
            Else
                ' This value is shown as returned, without trimming, unlike most text fields here.
                tbU_ISB_ID.Text = dsPS.Tables(0).Rows(0)("U_ISB_ID").ToString
            End If

            '------------------- Блок по Разрешенным тер значениям 02.06.17-------------------------
            'Валюта разрешения
            If IsDBNull(dsPS.Tables(0).Rows(0)("VALK_RAZR")) = True Then
                tbVALKRazr.Text = ""
            Else
                tbVALKRazr.Text = dsPS.Tables(0).Rows(0)("VALK_RAZR").ToString.Trim
            End If
            'Номер разрешения
            If IsDBNull(dsPS.Tables(0).Rows(0)("N_RAZR")) = True Then
                tbN_RAZR.Text = ""
            Else
                tbN_RAZR.Text = dsPS.Tables(0).Rows(0)("N_RAZR").ToString.Trim
            End If
            'Дата выдачи разрешения
            If IsDBNull(dsPS.Tables(0).Rows(0)("D_RAZR")) = True Then
                tbD_RAZR.Text = ""
            Else
                tbD_RAZR.Text = Format(dsPS.Tables(0).Rows(0)("D_RAZR"), "dd.MM.yyyy")
            End If
            'Сумма разрешения
            If IsDBNull(dsPS.Tables(0).Rows(0)("SUMK_RAZR")) = True Then
                tbSUM_RAZR.Text = ""
            Else
                tbSUM_RAZR.Text = dsPS.Tables(0).Rows(0)("SUMK_RAZR").ToString.Trim
            End If
            'Дата окончания разрешения
            If IsDBNull(dsPS.Tables(0).Rows(0)("D_END_RAZR")) = True Then
                tbDEND.Text = ""
            Else
                tbDEND.Text = Format(dsPS.Tables(0).Rows(0)("D_END_RAZR"), "dd.MM.yyyy")
            End If

            'Блок №13 Признак использования Комиссии по контракту 
            If IsDBNull(dsPS.Tables(0).Rows(0)("F1_VBK_R7_2_1_PRIZ")) = True Then
                chkF1_VBK_R7_2_1_PRIZ.Checked = False '0
                mchkF1_VBK_R7_2_2_DAYS.Enabled = False
            Else
                chkF1_VBK_R7_2_1_PRIZ.Checked = True '1
                mchkF1_VBK_R7_2_2_DAYS.Enabled = True
            End If

            'Блок №13 количество дней срока для выполнения операций
            If IsDBNull(dsPS.Tables(0).Rows(0)("F1_VBK_R7_2_2_DAYS")) = True Then
                mchkF1_VBK_R7_2_2_DAYS.Text = "" '0
            Else
                ' Trailing and leading spaces are trimmed before the value goes into the masked
                ' box. NULL leaves it empty.
                mchkF1_VBK_R7_2_2_DAYS.Text = dsPS.Tables(0).Rows(0)("F1_VBK_R7_2_2_DAYS").ToString.Trim
            End If

            '----------------- Поля чтобы внести изменения в связанные таблицы ---------------

            'ID Уполн В
            If IsDBNull(dsPS.Tables(0).Rows(0)("UPOLNOMB_ID")) = True Then
                CurUpolnomBID = 0
            Else
                ' The ID is converted through trimmed text, so a value with surrounding spaces
                ' still parses. Non-numeric text throws and is reported by the Catch. NULL is
                ' stored as 0.
                CurUpolnomBID = CInt(Trim(CStr(dsPS.Tables(0).Rows(0)("UPOLNOMB_ID"))))
            End If
            'ID Уполн Р1
            If IsDBNull(dsPS.Tables(0).Rows(0)("UPOLNOMR_ID1")) = True Then
                CurUpolnomR1ID = 0
            Else
                ' As with the bank signatory, NULL becomes 0 and text that does not convert
                ' throws.
                CurUpolnomR1ID = CInt(Trim(CStr(dsPS.Tables(0).Rows(0)("UPOLNOMR_ID1"))))
            End If
            'ID Уполн Р2
            If IsDBNull(dsPS.Tables(0).Rows(0)("UPOLNOMR_ID2")) = True Then
                CurUpolnomR2ID = 0
            Else
                ' As with the bank signatory, NULL becomes 0 and text that does not convert
                ' throws.
                CurUpolnomR2ID = CInt(Trim(CStr(dsPS.Tables(0).Rows(0)("UPOLNOMR_ID2"))))
            End If
            'Дата подписания доверенности Вал
            If IsDBNull(dsPS.Tables(0).Rows(0)("D_UPOLNOMB")) = True Then
                tbDatePodpisiB.Text = ""
            Else
                tbDatePodpisiB.Text = Format(dsPS.Tables(0).Rows(0)("D_UPOLNOMB"), "dd.MM.yyyy")
            End If
            'Дата подписания доверенности Р
            If IsDBNull(dsPS.Tables(0).Rows(0)("D_UPOLNOMR1")) = True Then
                tbDatePodpisiR1.Text = ""
            Else
                tbDatePodpisiR1.Text = Format(dsPS.Tables(0).Rows(0)("D_UPOLNOMR1"), "dd.MM.yyyy")
            End If
            'Дата подписания доверенности Р2
            If IsDBNull(dsPS.Tables(0).Rows(0)("D_UPOLNOMR2")) = True Then
                tbDatePodpisiR2.Text = ""
            Else
                tbDatePodpisiR2.Text = Format(dsPS.Tables(0).Rows(0)("D_UPOLNOMR2"), "dd.MM.yyyy")
            End If
            'О признаке Завершения выполнения обязательств по контракту (кредитному договору)
            If IsDBNull(dsPS.Tables(0).Rows(0)("O_CLOSE")) = True Then
                ' The closing mark is kept as read, with NULL turned into an empty string, so
                ' later code can compare it with the edited value.
                sO_CLOSE_BEFORE = ""
            Else
                sO_CLOSE_BEFORE = dsPS.Tables(0).Rows(0)("O_CLOSE").ToString
            End If

        Catch ex As Exception
            Common.MsgError("Ошибка чтения информации из таблицы PS." + vbCrLf + ex.ToString, Me.Text)
        Finally
            ' This runs on every path, including the early exit for a missing record.
            Common.gConString.Close()
        End Try

    End Sub 'Read_PS


End Class
