' Loads one deal passport (PS) record and its latest re-registration from the database into this
' form's controls and fields. Read_PS runs the stored procedure PS_SELECT_BY_ID with the current
' bank id and the form's _resident_id and _ps_id. It copies the first result row into text boxes,
' combo boxes, check boxes and the fields _dog_id, _dog_npp, CurUpolnomBID, CurUpolnomR1ID,
' CurUpolnomR2ID, D_AUTHORISE and D_LOAD. Read_Last_Pereof_PS runs PS_MOD_SELECT_LAST with the
' same three parameters and writes the same four re-registration controls that Read_PS fills from
' its *_LAST columns, so whichever method runs later decides what those controls show. Both
' methods share the connection gConString, close it in Finally, and report failures through
' MsgError.
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports ClosedXML

Imports BCCAS.Bank
Imports BCCAS.BankOffice
Imports BCCAS.BankOKUD
Imports BCCAS.Template
Imports BCCAS.ViewFilial

Imports BCCAS.BankSubject
Imports System.Drawing.Imaging
Imports BCCAS.ViewPS
Imports BCCAS.ViewPodozrit
Imports BCCAS.My.Resources

Imports System.Web.UI

Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from a single PS row. A NULL column clears its control, or sets a numeric
    ''' field to 0. Date columns are shown as day.month.year with two-digit day and month and a
    ''' four-digit year. Most text columns are trimmed before display.
    ''' </summary>
    Private Sub Read_PS()
        Dim myTable As New DataSet
        Try
            ' The named parameters in the EXECUTE text are bound below with AddWithValue, so the
            ' ids travel as SQL parameters and are not spliced into the command string.
            Dim myAdapter = New SqlDataAdapter("EXECUTE PS_SELECT_BY_ID  @BANK_ID     = @BANK_ID, " & "@RESIDENT_ID = @RESIDENT_ID, " & "@PS_ID       = @PS_ID", gConString)
            myAdapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            myAdapter.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            myAdapter.SelectCommand.Parameters.AddWithValue("@PS_ID", _ps_id)
            myAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill puts each result set the procedure returns into its own DataTable, and only
            ' Tables(0), the first one, is read. Fill opens the connection if it is closed, and
            ' the Finally block closes it either way.
            myAdapter.Fill(myTable)

            ' Only the first row is used, even if the procedure returns several. An empty result
            ' takes the Else branch, which reports the missing record and closes the form.
            If myTable.Tables(0).Rows.Count > 0 Then

                ' Клиент РЕЗИДЕНТ
                If IsDBNull(myTable.Tables(0).Rows(0).Item("NAMER")) Then
                    ' The same null-or-trim pattern repeats for the address and registration
                    ' fields below. Trim removes leading and trailing spaces, so a padded value
                    ' such as "Moscow    " is shown as "Moscow".
                    tbNameR.Text = ""
                Else
                    tbNameR.Text = Trim(myTable.Tables(0).Rows(0).Item("NAMER"))
                End If
                If IsDBNull(myTable.Tables(0).Rows(0).Item("SUB")) Then
                    tbSub.Text = ""
                Else
                    tbSub.Text = Trim(myTable.Tables(0).Rows(0).Item("SUB"))
                End If
                If IsDBNull(myTable.Tables(0).Rows(0).Item("REGION")) Then
                    tbRegion.Text = ""
                Else
                    tbRegion.Text = Trim(myTable.Tables(0).Rows(0).Item("REGION"))
                End If
                If IsDBNull(myTable.Tables(0).Rows(0).Item("CITY")) Then
                    tbCity.Text = ""
                Else
                    tbCity.Text = Trim(myTable.Tables(0).Rows(0).Item("CITY"))
                End If
                If IsDBNull(myTable.Tables(0).Rows(0).Item("PUNKT")) Then
                    tbPunkt.Text = ""
                Else
                    tbPunkt.Text = Trim(myTable.Tables(0).Rows(0).Item("PUNKT"))
                End If
                If IsDBNull(myTable.Tables(0).Rows(0).Item("STREET")) Then
                    tbStreet.Text = ""
                Else
                    tbStreet.Text = Trim(myTable.Tables(0).Rows(0).Item("STREET"))
                End If
                If IsDBNull(myTable.Tables(0).Rows(0).Item("HOUSE")) Then
                    tbHouse.Text = ""
                Else
                    tbHouse.Text = Trim(myTable.Tables(0).Rows(0).Item("HOUSE"))
                End If
                If IsDBNull(myTable.Tables(0).Rows(0).Item("KORPUS")) Then
                    tbKorpus.Text = ""
                Else
                    tbKorpus.Text = Trim(myTable.Tables(0).Rows(0).Item("KORPUS"))
                End If
                If IsDBNull(myTable.Tables(0).Rows(0).Item("OFFICE")) Then
                    tbOffice.Text = ""
                Else
                    tbOffice.Text = Trim(myTable.Tables(0).Rows(0).Item("OFFICE"))
                End If
                If IsDBNull(myTable.Tables(0).Rows(0).Item("OGRN")) Then
                    tbOGRN.Text = ""
                Else
                    tbOGRN.Text = Trim(myTable.Tables(0).Rows(0).Item("OGRN"))
                End If

                ' ДАТА ГОСУДАРСТВЕННОЙ РЕГИСТРАЦИИ ИП - на основании которого Резидент зарегистрирован на территории РФ
                If IsDBNull(myTable.Tables(0).Rows(0).Item("DGR")) Then
                    tbDGR.Text = ""
                Else
                    ' Format receives the raw column object, and the "dd.MM.yyyy" pattern drops
                    ' any time part.
                    tbDGR.Text = Format(myTable.Tables(0).Rows(0).Item("DGR"), "dd.MM.yyyy")
                End If

                If IsDBNull(myTable.Tables(0).Rows(0).Item("INN")) Then
                    tbINN.Text = ""
                Else
                    tbINN.Text = Trim(myTable.Tables(0).Rows(0).Item("INN"))
                End If

                If IsDBNull(myTable.Tables(0).Rows(0).Item("KPP")) Then
                    tbKPP.Text = ""
                Else
                    tbKPP.Text = Trim(myTable.Tables(0).Rows(0).Item("KPP"))
                End If

                If IsDBNull(myTable.Tables(0).Rows(0).Item("DOG_ID")) Then
                    ' A NULL contract id or sequence number becomes 0, so these integer fields
                    ' always hold a value after a successful read.
                    _dog_id = 0
                Else
                    _dog_id = Convert.ToInt32(myTable.Tables(0).Rows(0).Item("DOG_ID"))
                End If

                If IsDBNull(myTable.Tables(0).Rows(0).Item("DOG_NPP")) Then
                    _dog_npp = 0
                Else
                    _dog_npp = Convert.ToInt32(myTable.Tables(0).Rows(0).Item("DOG_NPP"))
                End If

                '                ПАСПОРТ СДЕЛКИ

                tbN_PS.Text = myTable.Tables(0).Rows(0).Item("N_PS").ToString.Substring(0, 8)
                ' Together with the line above, this cuts N_PS at fixed offsets: 8 characters from
                ' 0, 4 from 9, 4 from 14, 1 from 19 and 1 from 21, skipping one separator
                ' character between pieces. A value must be at least 22 characters long. A shorter
                ' or NULL N_PS makes Substring throw, which jumps to the Catch and leaves every
                ' later control unfilled.
                tbRegN1.Text = myTable.Tables(0).Rows(0).Item("N_PS").ToString.Substring(9, 4)
                tbRegN2.Text = myTable.Tables(0).Rows(0).Item("N_PS").ToString.Substring(14, 4)
                ' The one-character contract type code is kept in strTypePS_BeforEdit as the value
                ' before editing. It is also used to select the first cmbKodContract item whose
                ' text starts with that character. FindString returns -1 when no item matches, and
                ' that clears the selection.
                strTypePS_BeforEdit = myTable.Tables(0).Rows(0).Item("N_PS").ToString.Substring(19, 1)
                cmbKodContract.SelectedIndex = cmbKodContract.FindString(strTypePS_BeforEdit)
                tbRezerv.Text = myTable.Tables(0).Rows(0).Item("N_PS").ToString.Substring(21, 1)

                If IsDBNull(myTable.Tables(0).Rows(0).Item("D_PS")) Then
                    tbD_PS.Text = ""
                Else
                    ' D_PS and D_PRED pass through Convert.ToDateTime before formatting, while the
                    ' other date columns are given to Format directly.
                    tbD_PS.Text = Format(Convert.ToDateTime(myTable.Tables(0).Rows(0).Item("D_PS")), "dd.MM.yyyy")
                End If

                ' дата оформления паспорта сделки до 120 дней
                If IsDBNull(myTable.Tables(0).Rows(0).Item("D_PRED")) Then
                    tbD_PRED.Text = ""
                Else
                    tbD_PRED.Text = Format(Convert.ToDateTime(myTable.Tables(0).Rows(0).Item("D_PRED")), "dd.MM.yyyy")
                End If

                If IsDBNull(myTable.Tables(0).Rows(0).Item("VID_USLUG")) Then
                    cmbVID_USLUG.Text = ""
                Else
                    ' FindStringExact looks for a whole-text match and ignores case. If nothing
                    ' matches it returns -1, leaving no item selected, whereas a NULL column
                    ' clears the combo text instead.
                    cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(myTable.Tables(0).Rows(0).Item("VID_USLUG").ToString.Trim)
                End If

                If IsDBNull(myTable.Tables(0).Rows(0).Item("N_PS_DR")) Then
                    tbN_PS_DR.Text = ""
                Else
                    tbN_PS_DR.Text = Trim(myTable.Tables(0).Rows(0).Item("N_PS_DR"))
                End If

                '                ПЕРЕОФОРМЛЕНИЯ ПАСПОРТА СДЕЛКИ 

                ' НОМЕР
                If IsDBNull(myTable.Tables(0).Rows(0).Item("N_PS_MOD_LAST")) Then
                    ' These *_LAST columns fill the same four controls that Read_Last_Pereof_PS
                    ' writes from the PS_MOD table.
                    tbN_PS_MOD.Text = ""
                Else
                    tbN_PS_MOD.Text = Trim(myTable.Tables(0).Rows(0).Item("N_PS_MOD_LAST"))
                End If

                ' ДАТА
                If IsDBNull(myTable.Tables(0).Rows(0).Item("D_PS_MOD_LAST")) Then
                    tbD_PS_MOD.Text = ""
                Else
                    tbD_PS_MOD.Text = Format(myTable.Tables(0).Rows(0).Item("D_PS_MOD_LAST"), "dd.MM.yyyy")
                End If

                ' ДАТА ПОДПИСАНИЯ ДОП.СОГЛАШЕНИЯ
                If IsDBNull(myTable.Tables(0).Rows(0).Item("D_SIGN_PEREOF_LAST")) Then
                    tbD_SIGN_PEREOF.Text = ""
                Else
                    tbD_SIGN_PEREOF.Text = Format(myTable.Tables(0).Rows(0).Item("D_SIGN_PEREOF_LAST"), "dd.MM.yyyy")
                End If

                'ДАТА ПЕРЕОФОРМЛЕНИЯ ПС ДО 120 дней
                If IsDBNull(myTable.Tables(0).Rows(0).Item("D_PRED_PEREOF_LAST")) Then
                    tbD_PRED_PEREOF.Text = ""
                Else
                    tbD_PRED_PEREOF.Text = Format(myTable.Tables(0).Rows(0).Item("D_PRED_PEREOF_LAST"), "dd.MM.yyyy")
                End If

                ' ПРИМЕЧАНИЕ
                If IsDBNull(myTable.Tables(0).Rows(0).Item("PRIM")) Then
                    tbPRIM.Text = ""
                Else
                    tbPRIM.Text = Trim(myTable.Tables(0).Rows(0).Item("PRIM"))
                End If

                ' ДАТА ЗАКРЫТИЯ
                If IsDBNull(myTable.Tables(0).Rows(0).Item("D_CLOSE")) Then
                    tbD_CLOSE.Text = ""
                Else
                    tbD_CLOSE.Text = Format(myTable.Tables(0).Rows(0).Item("D_CLOSE"), "dd.MM.yyyy")
                End If
                ' ОСНОВАНИЕ ЗАКРЫТИЯ
                If IsDBNull(myTable.Tables(0).Rows(0).Item("O_CLOSE")) Then
                    cmbO_CLOSE.Text = ""
                Else
                    ' Here the close reason is assigned through Text instead of being looked up by
                    ' index, so the stored value is used as it stands.
                    cmbO_CLOSE.Text = Trim(myTable.Tables(0).Rows(0).Item("O_CLOSE"))
                End If

                ' ОПЕРАТИВНАЯ ИНФОРМАЦИЯ 

                ' Вид операции  F2.R61.G1 / F2.R8.1.G1
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R61_G1___F2_R8_1_G1")) Then
                    tbF2_R61_G1.Text = ""
                Else
                    tbF2_R61_G1.Text = Trim(myTable.Tables(0).Rows(0).Item("F2_R61_G1___F2_R8_1_G1"))
                End If

                ' Код вида операции F2.R61.G2 / F2.R8.1.G2
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R61_G2___F2_R8_1_G2")) Then
                    cmbF2_R61_G2.Text = ""
                Else
                    cmbF2_R61_G2.Text = Trim(myTable.Tables(0).Rows(0).Item("F2_R61_G2___F2_R8_1_G2"))
                End If
                ' Код анализа F2.R61.G3 / F2.R8.1.G3
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R61_G3___F2_R8_1_G3")) Then
                    tbF2_R61_G3.Text = ""
                Else
                    tbF2_R61_G3.Text = Trim(myTable.Tables(0).Rows(0).Item("F2_R61_G3___F2_R8_1_G3"))
                End If
                ' F2.R61.G4 / F2.R8.1.G4 - Вид сделки
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R61_G4___F2_R8_1_G4")) Then
                    tbF2_R61_G4.Text = ""
                Else
                    tbF2_R61_G4.Text = Trim(myTable.Tables(0).Rows(0).Item("F2_R61_G4___F2_R8_1_G4"))
                End If

                ' Cтрана (Регион) F2.R62.G1 / F2.R8.3.G1
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R62_G1___F2_R8_3_G1")) Then
                    cmbF2_R62_G1.Text = ""
                    ' Only a NULL country also clears tbNAMEV. A non-NULL country sets just the
                    ' combo text and leaves tbNAMEV as it was.
                    tbNAMEV.Text = ""
                Else
                    cmbF2_R62_G1.Text = Trim(myTable.Tables(0).Rows(0).Item("F2_R62_G1___F2_R8_3_G1"))
                End If
                ' Код валюты F2.R62.G2 / F2.R8.3.G2
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R62_G2___F2_R8_3_G2")) Then
                    tbF2_R62_G2.Text = ""
                Else
                    tbF2_R62_G2.Text = Trim(myTable.Tables(0).Rows(0).Item("F2_R62_G2___F2_R8_3_G2"))
                End If
                ' Ожидаемая дата ввоза/вывоза F2.R62.G3_DATE / F2.R8.3.G3_DATE
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R62_G3_DATE___F2_R8_3_G3_DATE")) Then
                    tbF2_R62_G3_DATE.Text = ""
                Else
                    tbF2_R62_G3_DATE.Text = Format(myTable.Tables(0).Rows(0).Item("F2_R62_G3_DATE___F2_R8_3_G3_DATE"), "dd.MM.yyyy")
                End If
                ' Код вида услуги F2.R63
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R63_USL")) Then
                    tbF2_R63_USL.Text = ""
                Else
                    tbF2_R63_USL.Text = Trim(myTable.Tables(0).Rows(0).Item("F2_R63_USL"))
                End If
                ' Группа услуг F2.R64
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R64_USL")) Then
                    tbF2_R64_USL.Text = ""
                Else
                    tbF2_R64_USL.Text = Trim(myTable.Tables(0).Rows(0).Item("F2_R64_USL"))
                End If
                ' Вид привлечения заемных средств (Меж.финорг) F2.R65_MFK
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R65_MFK")) Then
                    ' Each of these check boxes reflects only whether its column is NULL. Any
                    ' stored value, including 0 or an empty string, checks the box.
                    chkF2_R65_MFK.Checked = False
                Else
                    chkF2_R65_MFK.Checked = True
                End If
                ' Вид привлечения заемных средств (Компания) F2.R65_EBRR
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R65_EBRR")) Then
                    chkF2_R65_EBRR.Checked = False
                Else
                    chkF2_R65_EBRR.Checked = True
                End If
                ' Вид привлечения заемных средств (Межбанковская) F2.R65_MB
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R65_MB")) Then
                    chkF2_R65_MB.Checked = False
                Else
                    chkF2_R65_MB.Checked = True
                End If
                ' Вид привлечения заемных средств (Депозит в РКЦ) F2.R65_DMFO
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R65_DMFO")) Then
                    chkF2_R65_DMFO.Checked = False
                Else
                    chkF2_R65_DMFO.Checked = True
                End If
                ' Вид привлечения заемных средств (Кредит НР) F2.R65_KRED
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R65_KRED")) Then
                    chkF2_R65_KRED.Checked = False
                Else
                    chkF2_R65_KRED.Checked = True
                End If
                ' Вид договора (контракта) F2.R66.INVEST / F2.R9.3.INVEST
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R66_INVEST___F2_R9_3_INVEST")) Then
                    chkF2_R66_INVEST.Checked = False
                Else
                    chkF2_R66_INVEST.Checked = True
                End If
                ' Сумма / F2.R67.SUM / F2.R9.4.SUM
                If IsDBNull(myTable.Tables(0).Rows(0).Item("F2_R67_SUM___F2_R9_4_SUM")) Then
                    tbF2_R67_SUM.Text = ""
                Else
                    ' The sum is converted to a string by Trim, so a numeric column is shown with
                    ' the current culture's number formatting and is not explicitly rounded.
                    tbF2_R67_SUM.Text = Trim(myTable.Tables(0).Rows(0).Item("F2_R67_SUM___F2_R9_4_SUM"))
                End If

                ' ИНФОРМАЦИЯ О ДОВЕРЕННОСТИ
                ' UPOLNOMB_ID
                If IsDBNull(myTable.Tables(0).Rows(0).Item("UPOLNOMB_ID")) Then
                    ' The three authority ids default to 0 when NULL. Otherwise the trimmed column
                    ' value is assigned to the field.
                    CurUpolnomBID = 0
                Else
                    CurUpolnomBID = Trim(myTable.Tables(0).Rows(0).Item("UPOLNOMB_ID"))
                End If

                ' UPOLNOMR_ID1
                If IsDBNull(myTable.Tables(0).Rows(0).Item("UPOLNOMR_ID1")) Then
                    CurUpolnomR1ID = 0
                Else
                    CurUpolnomR1ID = Trim(myTable.Tables(0).Rows(0).Item("UPOLNOMR_ID1"))
                End If

                ' UPOLNOMR_ID2
                If IsDBNull(myTable.Tables(0).Rows(0).Item("UPOLNOMR_ID2")) Then
                    CurUpolnomR2ID = 0
                Else
                    CurUpolnomR2ID = Trim(myTable.Tables(0).Rows(0).Item("UPOLNOMR_ID2"))
                End If

                ' D_UPOLNOMB
                If IsDBNull(myTable.Tables(0).Rows(0).Item("D_UPOLNOMB")) Then
                    tbDatePodpisiB.Text = ""
                Else
                    tbDatePodpisiB.Text = Format(myTable.Tables(0).Rows(0).Item("D_UPOLNOMB"), "dd.MM.yyyy")
                End If

                ' D_UPOLNOMR1
                If IsDBNull(myTable.Tables(0).Rows(0).Item("D_UPOLNOMR1")) Then
                    tbDatePodpisiR1.Text = ""
                Else
                    tbDatePodpisiR1.Text = Format(myTable.Tables(0).Rows(0).Item("D_UPOLNOMR1"), "dd.MM.yyyy")
                End If

                ' D_UPOLNOMR2
                If IsDBNull(myTable.Tables(0).Rows(0).Item("D_UPOLNOMR2")) Then
                    tbDatePodpisiR2.Text = ""
                Else
                    tbDatePodpisiR2.Text = Format(myTable.Tables(0).Rows(0).Item("D_UPOLNOMR2"), "dd.MM.yyyy")
                End If

                ' Дата закрытия дополнительного регистрационного номера подразделения по валютным операциям
                If IsDBNull(myTable.Tables(0).Rows(0).Item("D_CLOSE_DR")) Then
                    tbD_CLOSE_DR.Text = ""
                Else
                    tbD_CLOSE_DR.Text = Format(myTable.Tables(0).Rows(0).Item("D_CLOSE_DR"), "dd.MM.yyyy")
                End If

                ' D_AUTHORISE and D_LOAD keep hours and minutes ("dd.MM.yyyy HH:mm") and go into
                ' string fields instead of controls. NULL gives an empty string.
                D_AUTHORISE = If(IsDBNull(myTable.Tables(0).Rows(0).Item("D_AUTHORISE")), "", Format(myTable.Tables(0).Rows(0).Item("D_AUTHORISE"), "dd.MM.yyyy HH:mm"))
                D_LOAD = If(IsDBNull(myTable.Tables(0).Rows(0).Item("D_LOAD")), "", Format(myTable.Tables(0).Rows(0).Item("D_LOAD"), "dd.MM.yyyy HH:mm"))

            Else
                ' With no matching row, the user is told to refresh the PS list, and the form is
                ' closed and disposed. The Finally block still closes the connection afterwards.
                MsgError("Отсутствует информация о Договоре или Паспорт Сделки не найден." & vbCrLf & "Обновите список Паспортов сделок (кредиты).", Me.Text)
                Me.Close()
                Me.Dispose(True)
            End If

        Catch exx As Exception
            ' The message includes exx.ToString, which carries the exception type and stack trace.
            ' Controls filled before the failure keep their new values, and the form stays open.
            MsgError("Ошибка чтения информации из таблицы PS." & vbCrLf & exx.ToString, Me.Text)
        Finally
            ' The shared connection is closed on every exit path, success or failure, so the next
            ' query starts from a closed connection.
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the most recent re-registration of the PS and writes it into the four re-registration
    ''' controls. It uses the same bank, resident and PS id parameters as Read_PS.
    ''' </summary>
    Private Sub Read_Last_Pereof_PS()
        Dim myTable As New DataSet
        Try
            Dim myAdapter = New SqlDataAdapter("EXECUTE PS_MOD_SELECT_LAST @BANK_ID     = @BANK_ID, " & "@RESIDENT_ID = @RESIDENT_ID, " & "@PS_ID       = @PS_ID", gConString)
            myAdapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            myAdapter.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            myAdapter.SelectCommand.Parameters.AddWithValue("@PS_ID", _ps_id)
            myAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            myAdapter.Fill(myTable)

            ' With no re-registration row, the four controls are blanked, which also removes any
            ' *_LAST values Read_PS may have put there.
            If myTable.Tables(0).Rows.Count <= 0 Then

                tbN_PS_MOD.Text = ""
                tbD_PS_MOD.Text = ""
                tbD_SIGN_PEREOF.Text = ""
                tbD_PRED_PEREOF.Text = ""

            Else

                If IsDBNull(myTable.Tables(0).Rows(0).Item("N_PS_MOD")) Then
                    tbN_PS_MOD.Text = ""
                Else
                    ' The number is trimmed through ToString.Trim, so a non-NULL value of any
                    ' column type becomes text.
                    tbN_PS_MOD.Text = myTable.Tables(0).Rows(0).Item("N_PS_MOD").ToString.Trim
                End If

                ' ДАТА ПЕРЕОФОРМЛЕНИЯ
                If IsDBNull(myTable.Tables(0).Rows(0).Item("D_PS_MOD")) Then
                    tbD_PS_MOD.Text = ""
                Else
                    ' As in Read_PS, the re-registration dates keep only the day, month and year.
                    tbD_PS_MOD.Text = Format(myTable.Tables(0).Rows(0).Item("D_PS_MOD"), "dd.MM.yyyy")
                End If

                ' ДАТА ПОДПИСАНИЯ ДОП.СОГЛАШЕНИЯ
                If IsDBNull(myTable.Tables(0).Rows(0).Item("D_SIGN_PEREOF")) Then
                    tbD_SIGN_PEREOF.Text = ""
                Else
                    tbD_SIGN_PEREOF.Text = Format(myTable.Tables(0).Rows(0).Item("D_SIGN_PEREOF"), "dd.MM.yyyy")
                End If

                'ДАТА ПЕРЕОФОРМЛЕНИЯ ПС ДО 120 дней
                If IsDBNull(myTable.Tables(0).Rows(0).Item("D_PRED_PEREOF")) Then
                    tbD_PRED_PEREOF.Text = ""
                Else
                    tbD_PRED_PEREOF.Text = Format(myTable.Tables(0).Rows(0).Item("D_PRED_PEREOF"), "dd.MM.yyyy")
                End If

            End If

        Catch exx As Exception
            ' The message names PS_MOD so a failure here can be told apart from one in Read_PS.
            ' Controls written before the exception keep their new values.
            MsgError("Ошибка чтения информации из таблицы PS_MOD." & vbCrLf & exx.ToString, Me.Text)
        Finally
            ' As in Read_PS, the shared connection is closed whether the read succeeded or failed.
            gConString.Close()
        End Try
    End Sub

End Class
