' Loads one record from the database through a stored procedure and copies its columns into this
' form's text boxes, combo boxes, check boxes and form-level fields. Read_PS depends on
' _resident_id, _ps_id and the current bank ID being set before it runs. It reads only the first
' row of the first result table. If no row comes back, the form closes itself. Any error during
' the read or the copying is reported in a message box, and the shared connection is closed in
' every case.
Imports System.Data
Imports System.Data.SqlClient


Partial Public Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each column is copied the same way: NULL clears the control or sets the field to 0, and any
    ''' other value is trimmed or formatted as dd.MM.yyyy. The N_PS column is the exception, because
    ''' it is split by character position without a NULL check.
    ''' </summary>
    Private Sub Read_PS()

        ' The DataSet is local to this method, so nothing keeps the loaded row once the controls
        ' have been filled.
        Dim _dsPartners As New DataSet
        Dim commandText As String
        Try
            ' A text batch calls the procedure with named arguments, and each argument is bound to
            ' the SqlCommand parameter of the same name added below.
            commandText = "EXECUTE PS_SELECT_BY_ID  @BANK_ID     = @BANK_ID" _
                                       & ", @RESIDENT_ID = @RESIDENT_ID" _
                                       & ", @PS_ID       = @PS_ID"
            ' Common.GConString is the same connection object that the Finally block closes. VB
            ' names are case-insensitive, so GConString and gConString are one member.
            Dim da As New SqlDataAdapter(commandText, Common.GConString)
            ' The bank comes from the current session, while the resident and record IDs come from
            ' form fields that must already be set.
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            da.SelectCommand.Parameters.AddWithValue("@PS_ID", _ps_id)
            ' The shared timeout applies. A timeout raises an exception that the Catch below
            ' reports.
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ' Fill opens the connection if it is closed and leaves it as it was found. The Finally
            ' block closes it regardless.
            da.Fill(_dsPartners)
            ' An empty result means the record is gone. Without this check, Rows(0) below would
            ' throw, and the generic read error would be shown instead.
            If _dsPartners.Tables(0).Rows.Count <= 0 Then
                Common.MsgError("Отсутствует информация о Договоре или Паспорт Сделки не найден." & vbCrLf _
                              & "Обновите список Паспортов сделок (кредиты).", Me.Text)
                Me.Close()
                Me.Dispose(True)
                ' Exit Try skips all remaining assignments and still runs the Finally block. It is
                ' needed because Close and Dispose do not stop this method.
                Exit Try
            End If

            ' Trim on a non-string column converts it to a string first, so numeric columns such
            ' as INN or OGRN still end up as text.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("NAMER")) Then tbNameR.Text = "" Else tbNameR.Text = Trim(_dsPartners.Tables(0).Rows(0)("NAMER"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("SUB")) Then tbSub.Text = "" Else tbSub.Text = Trim(_dsPartners.Tables(0).Rows(0)("SUB"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("REGION")) Then tbRegion.Text = "" Else tbRegion.Text = Trim(_dsPartners.Tables(0).Rows(0)("REGION"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("CITY")) Then tbCity.Text = "" Else tbCity.Text = Trim(_dsPartners.Tables(0).Rows(0)("CITY"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("PUNKT")) Then tbPunkt.Text = "" Else tbPunkt.Text = Trim(_dsPartners.Tables(0).Rows(0)("PUNKT"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("STREET")) Then tbStreet.Text = "" Else tbStreet.Text = Trim(_dsPartners.Tables(0).Rows(0)("STREET"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("HOUSE")) Then tbHouse.Text = "" Else tbHouse.Text = Trim(_dsPartners.Tables(0).Rows(0)("HOUSE"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("KORPUS")) Then tbKorpus.Text = "" Else tbKorpus.Text = Trim(_dsPartners.Tables(0).Rows(0)("KORPUS"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("OFFICE")) Then tbOffice.Text = "" Else tbOffice.Text = Trim(_dsPartners.Tables(0).Rows(0)("OFFICE"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("OGRN")) Then tbOGRN.Text = "" Else tbOGRN.Text = Trim(_dsPartners.Tables(0).Rows(0)("OGRN"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("INN")) Then tbINN.Text = "" Else tbINN.Text = Trim(_dsPartners.Tables(0).Rows(0)("INN"))
            ' Format receives the raw column value. For a date column this gives, for example,
            ' 05.03.2021.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("DGR")) Then tbDGR.Text = "" Else tbDGR.Text = Format(_dsPartners.Tables(0).Rows(0)("DGR"), "dd.MM.yyyy")
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("KPP")) Then tbKPP.Text = "" Else tbKPP.Text = Trim(_dsPartners.Tables(0).Rows(0)("KPP"))
            ' A missing contract ID or sequence number is stored as 0 rather than left at its
            ' previous value.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("DOG_ID")) Then _dog_id = 0 Else _dog_id = Convert.ToInt32(_dsPartners.Tables(0).Rows(0)("DOG_ID"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("DOG_NPP")) Then _dog_npp = 0 Else _dog_npp = Convert.ToInt32(_dsPartners.Tables(0).Rows(0)("DOG_NPP"))
            ' The box is checked for any non-NULL value, including 0 or an empty string. Only NULL
            ' leaves it unchecked.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("PRIZ_NOT_USE")) Then chkPRIZ_NOT_USE.Checked = False Else chkPRIZ_NOT_USE.Checked = True
            ' N_PS is not checked for NULL. A NULL gives an empty string, and Substring then
            ' throws into the Catch. The value must be at least 22 characters long: characters
            ' 0–7, 9–12, 14–17, 19 and 21 are taken, and positions 8, 13, 18 and 20 are skipped.
            tbN_PS.Text = _dsPartners.Tables(0).Rows(0)("N_PS").ToString.Substring(0, 8)
            tbRegN1.Text = _dsPartners.Tables(0).Rows(0)("N_PS").ToString.Substring(9, 4)
            tbRegN2.Text = _dsPartners.Tables(0).Rows(0)("N_PS").ToString.Substring(14, 4)
            ' The one-character type code from position 19 is kept in a form-level field as it was
            ' read, separate from the combo box selection.
            strTypePS_BeforEdit = _dsPartners.Tables(0).Rows(0)("N_PS").ToString.Substring(19, 1)
            ' FindString matches by prefix and ignores case. It returns -1 when nothing matches,
            ' which leaves the combo box with no selection.
            cmbKodContract.SelectedIndex = cmbKodContract.FindString(strTypePS_BeforEdit)
            ' Unlike the line above, this needs an exact match of the single character at position
            ' 21.
            cmbRezerv.SelectedIndex = cmbRezerv.FindStringExact(_dsPartners.Tables(0).Rows(0)("N_PS").ToString.Substring(21, 1))
            ' These dates are converted explicitly, so a value that is not a date throws here and
            ' ends in the Catch.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("D_PS")) Then tbD_PS.Text = "" Else tbD_PS.Text = Format(Convert.ToDateTime(_dsPartners.Tables(0).Rows(0)("D_PS")), "dd.MM.yyyy")
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("D_PRED")) Then tbD_PRED.Text = "" Else tbD_PRED.Text = Format(Convert.ToDateTime(_dsPartners.Tables(0).Rows(0)("D_PRED")), "dd.MM.yyyy")
            ' When the value is non-NULL but not found in the list, FindStringExact gives -1 and
            ' the selection is cleared, not filled with the raw text.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("VID_USLUG")) Then
                cmbVID_USLUG.Text = ""
            Else
                cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(_dsPartners.Tables(0).Rows(0)("VID_USLUG").ToString.Trim)
            End If
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("PRIM")) Then tbPRIM.Text = "" Else tbPRIM.Text = Trim(_dsPartners.Tables(0).Rows(0)("PRIM"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("NAMEB_OFORM")) Then tbNAMEB_OFORM.Text = "" Else tbNAMEB_OFORM.Text = _dsPartners.Tables(0).Rows(0)("NAMEB_OFORM").ToString.Trim
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("N_PS_MOD_LAST")) Then tbN_PS_MOD.Text = "" Else tbN_PS_MOD.Text = Trim(_dsPartners.Tables(0).Rows(0)("N_PS_MOD_LAST"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("D_PS_MOD_LAST")) Then tbD_PS_MOD.Text = "" Else tbD_PS_MOD.Text = Format(_dsPartners.Tables(0).Rows(0)("D_PS_MOD_LAST"), "dd.MM.yyyy")
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("D_SIGN_PEREOF_LAST")) Then tbD_SIGN_PEREOF.Text = "" Else tbD_SIGN_PEREOF.Text = Format(_dsPartners.Tables(0).Rows(0)("D_SIGN_PEREOF_LAST"), "dd.MM.yyyy")
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("N_DOC_PEREOF_LAST")) Then tbN_DOC_PEREOF.Text = "" Else tbN_DOC_PEREOF.Text = Trim(_dsPartners.Tables(0).Rows(0)("N_DOC_PEREOF_LAST"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("D_PRED_PEREOF_LAST")) Then tbD_PRED_PEREOF.Text = "" Else tbD_PRED_PEREOF.Text = Format(_dsPartners.Tables(0).Rows(0)("D_PRED_PEREOF_LAST"), "dd.MM.yyyy")
            ' When PR_PS_MOD_138I is True, tbN_PS_DR is not touched at all and keeps whatever text
            ' it already had.
            If Not PR_PS_MOD_138I Then
                If IsDBNull(_dsPartners.Tables(0).Rows(0)("N_PS_DR")) Then tbN_PS_DR.Text = "" Else tbN_PS_DR.Text = Trim(_dsPartners.Tables(0).Rows(0)("N_PS_DR"))
            End If

            ' Both SelectedIndex and Text are cleared, so an editable combo box shows neither a
            ' list item nor leftover typed text.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("TYPE_DOC_PRED")) Then
                cmbTYPE_DOC_PRED.SelectedIndex = -1
                cmbTYPE_DOC_PRED.Text = ""
            Else
                cmbTYPE_DOC_PRED.SelectedIndex = cmbTYPE_DOC_PRED.FindString(_dsPartners.Tables(0).Rows(0)("TYPE_DOC_PRED").ToString.Trim)
            End If
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("TYPE_PS_NAPRAV")) Then
                cmbTYPE_PS_NAPRAV.SelectedIndex = -1
                cmbTYPE_PS_NAPRAV.Text = ""
            Else
                cmbTYPE_PS_NAPRAV.SelectedIndex = cmbTYPE_PS_NAPRAV.FindString(_dsPartners.Tables(0).Rows(0)("TYPE_PS_NAPRAV").ToString.Trim)
            End If
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("DATE_DOC_PRED")) Then tbDATE_DOC_PRED.Text = "" Else tbDATE_DOC_PRED.Text = Format(_dsPartners.Tables(0).Rows(0)("DATE_DOC_PRED"), "dd.MM.yyyy")
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("DATE_PS_NAPRAV")) Then tbDATE_PS_NAPRAV.Text = "" Else tbDATE_PS_NAPRAV.Text = Format(_dsPartners.Tables(0).Rows(0)("DATE_PS_NAPRAV"), "dd.MM.yyyy")
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("D_PRED_PROJECT_DOG")) Then tbD_PRED_PROJECT_DOG.Text = "" Else tbD_PRED_PROJECT_DOG.Text = Format(_dsPartners.Tables(0).Rows(0)("D_PRED_PROJECT_DOG"), "dd.MM.yyyy")
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("D_PRED_SIGNED_DOG")) Then tbD_PRED_SIGNED_DOG.Text = "" Else tbD_PRED_SIGNED_DOG.Text = Format(_dsPartners.Tables(0).Rows(0)("D_PRED_SIGNED_DOG"), "dd.MM.yyyy")
            ' The load and authorisation timestamps keep hours and minutes, for example 05.03.2021
            ' 14:07.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("D_LOAD")) Then tbD_LOAD.Text = "" Else tbD_LOAD.Text = Format(Convert.ToDateTime(_dsPartners.Tables(0).Rows(0)("D_LOAD")), "dd.MM.yyyy HH:mm")
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("D_AUTHORISE")) Then tbD_AUTHORISE.Text = "" Else tbD_AUTHORISE.Text = Format(Convert.ToDateTime(_dsPartners.Tables(0).Rows(0)("D_AUTHORISE")), "dd.MM.yyyy HH:mm")
            ' The user ID is shown as ToString without Trim.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("U_ISB_ID")) Then tbU_ISB_ID.Text = "" Else tbU_ISB_ID.Text = _dsPartners.Tables(0).Rows(0)("U_ISB_ID").ToString
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("F2_R61_G1___F2_R8_1_G1")) Then tbF2_R61_G1.Text = "" Else tbF2_R61_G1.Text = Trim(_dsPartners.Tables(0).Rows(0)("F2_R61_G1___F2_R8_1_G1"))
            ' Setting Text directly on this combo box puts in the stored value even if it is not
            ' one of the list items.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("F2_R61_G2___F2_R8_1_G2")) Then cmbF2_R61_G2.Text = "" Else cmbF2_R61_G2.Text = Trim(_dsPartners.Tables(0).Rows(0)("F2_R61_G2___F2_R8_1_G2"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("F2_R61_G3___F2_R8_1_G3")) Then tbF2_R61_G3.Text = "" Else tbF2_R61_G3.Text = Trim(_dsPartners.Tables(0).Rows(0)("F2_R61_G3___F2_R8_1_G3"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("F2_R61_G4___F2_R8_1_G4")) Then tbF2_R61_G4.Text = "" Else tbF2_R61_G4.Text = Trim(_dsPartners.Tables(0).Rows(0)("F2_R61_G4___F2_R8_1_G4"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("F2_R8_2")) Then tbF2_R8_2.Text = "" Else tbF2_R8_2.Text = Trim(_dsPartners.Tables(0).Rows(0)("F2_R8_2"))

            ' A NULL code also clears tbNAMEV. A non-NULL code sets only the combo box text, and
            ' tbNAMEV is left to other code.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("F2_R62_G1___F2_R8_3_G1")) Then
                cmbF2_R62_G1.Text = ""
                tbNAMEV.Text = ""
            Else
                cmbF2_R62_G1.Text = Trim(_dsPartners.Tables(0).Rows(0)("F2_R62_G1___F2_R8_3_G1"))
            End If
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("F2_R62_G2___F2_R8_3_G2")) Then tbF2_R62_G2.Text = "" Else tbF2_R62_G2.Text = Trim(_dsPartners.Tables(0).Rows(0)("F2_R62_G2___F2_R8_3_G2"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("F2_R62_G3_DATE___F2_R8_3_G3_DATE")) Then tbF2_R62_G3_DATE.Text = "" Else tbF2_R62_G3_DATE.Text = Format(_dsPartners.Tables(0).Rows(0)("F2_R62_G3_DATE___F2_R8_3_G3_DATE"), "dd.MM.yyyy")
            ' Both flags follow the same rule as PRIZ_NOT_USE: checked for any non-NULL value.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("F2_R9_1_1")) Then chkF2_R9_1_1.Checked = False Else chkF2_R9_1_1.Checked = True
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("F2_R9_1_2")) Then chkF2_R9_1_2.Checked = False Else chkF2_R9_1_2.Checked = True
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("F2_R64_USL")) Then tbF2_R64_USL.Text = "" Else tbF2_R64_USL.Text = Trim(_dsPartners.Tables(0).Rows(0)("F2_R64_USL"))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("F2_R66_INVEST___F2_R9_3_INVEST")) Then chkF2_R66_INVEST.Checked = False Else chkF2_R66_INVEST.Checked = True
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("F2_R67_SUM___F2_R9_4_SUM")) Then tbF2_R67_SUM.Text = "" Else tbF2_R67_SUM.Text = Trim(_dsPartners.Tables(0).Rows(0)("F2_R67_SUM___F2_R9_4_SUM"))

            ' The ID is trimmed to a string and then converted with CInt. Text that is not numeric
            ' throws and ends the load in the Catch, with the remaining fields left as they were.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("UPOLNOMB_ID")) Then CurUpolnomBID = 0 Else CurUpolnomBID = CInt(Trim(_dsPartners.Tables(0).Rows(0)("UPOLNOMB_ID")))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("UPOLNOMR_ID1")) Then CurUpolnomR1ID = 0 Else CurUpolnomR1ID = CInt(Trim(_dsPartners.Tables(0).Rows(0)("UPOLNOMR_ID1")))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("UPOLNOMR_ID2")) Then CurUpolnomR2ID = 0 Else CurUpolnomR2ID = CInt(Trim(_dsPartners.Tables(0).Rows(0)("UPOLNOMR_ID2")))
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("D_UPOLNOMB")) Then tbDatePodpisiB.Text = "" Else tbDatePodpisiB.Text = Format(_dsPartners.Tables(0).Rows(0)("D_UPOLNOMB"), "dd.MM.yyyy")
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("D_UPOLNOMR1")) Then tbDatePodpisiR1.Text = "" Else tbDatePodpisiR1.Text = Format(_dsPartners.Tables(0).Rows(0)("D_UPOLNOMR1"), "dd.MM.yyyy")
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("D_UPOLNOMR2")) Then tbDatePodpisiR2.Text = "" Else tbDatePodpisiR2.Text = Format(_dsPartners.Tables(0).Rows(0)("D_UPOLNOMR2"), "dd.MM.yyyy")
            ' The raw O_CLOSE text is kept untrimmed in a form-level field. It is not shown in a
            ' control.
            If IsDBNull(_dsPartners.Tables(0).Rows(0)("O_CLOSE")) Then sO_CLOSE_BEFORE = "" Else sO_CLOSE_BEFORE = _dsPartners.Tables(0).Rows(0)("O_CLOSE").ToString


        Catch exp As Exception
            ' Fields assigned before the failing column keep their new values, and the form stays
            ' open.
            Common.MsgError("Ошибка чтения информации из таблицы PS." & vbCrLf & exp.ToString, Me.Text)
        Finally
            ' This runs after success, after the early Exit Try and after an error, so the shared
            ' connection is always closed here.
            Common.gConString.Close()
        End Try


    End Sub



End Class
