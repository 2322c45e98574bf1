' Loads a resident's requisites and the bank and resident signatory lists from stored procedures
' into the form's tabs. When an operation type is picked during insert, it proposes a new deal
' passport number. It also drives Enter-key navigation from field to field and across tabs.
' FillTabPodpisi fills DS_UpolnomBID and DS_UpolnomRID and the FIO combos in row order, and the
' SelectedIndexChanged handlers later read the position field by combo index, so the two must stay
' in step. Every database method closes gConString in Finally, and date boxes are filtered as text
' changes and reformatted when focus leaves.
Partial Public Class FrmPS_Contract
    Inherits System.Windows.Forms.Form

#Region "ЗАПОЛНЕНИЕ ЗАКЛАДОК"

    ''' <summary>
    ''' Fills the resident requisites tab from the first row returned for the current bank and
    ''' _resident_id, so _resident_id must be set before the call. Each text column is trimmed, and
    ''' DBNull writes an empty string, so a box never keeps text from an earlier load when that
    ''' column is null.
    ''' </summary>
    Private Sub FillTabResidentRekvizit()


        Dim lmyAdapter As SqlClient.SqlDataAdapter
        Dim lmyDataSet As New DataSet
        Dim lStr As String

        Try
            ' The bank and resident ids are concatenated into the command text, while @NSET is
            ' bound as a parameter. If(gUserNSet, "") sends an empty string instead of Nothing
            ' when gUserNSet is not set.
            lStr = "EXECUTE RESIDENTS_SELECT_BY_ID @BANK_ID = " + BCCAS.Current.Bank.ID.ToString + ", " +
                                                   "@RESIDENT_ID = " & _resident_id & ", " +
                                                   "@NSET = @NSET"
            ' The adapter uses gConString as its connection, and the Finally block closes it
            ' whether or not Fill throws.
            lmyAdapter = New SqlClient.SqlDataAdapter(lStr, gConString)
            lmyAdapter.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))
            lmyAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            lmyAdapter.Fill(lmyDataSet)

            ' Only row 0 is read. With no rows, no box is cleared and the user is asked to choose
            ' a bank client instead.
            If lmyDataSet.Tables(0).Rows.Count > 0 Then

                If IsDBNull(lmyDataSet.Tables(0).Rows(0)("NAMER")) Then
                    tbNameR.Text = ""
                Else
                    tbNameR.Text = Trim(lmyDataSet.Tables(0).Rows(0)("NAMER"))
                End If

                If IsDBNull(lmyDataSet.Tables(0).Rows(0)("SUB")) Then
                    tbSub.Text = ""
                Else
                    tbSub.Text = Trim(lmyDataSet.Tables(0).Rows(0)("SUB"))
                End If

                If IsDBNull(lmyDataSet.Tables(0).Rows(0)("REGION")) = True Then
                    tbRegion.Text = ""
                Else
                    tbRegion.Text = Trim(lmyDataSet.Tables(0).Rows(0)("REGION"))
                End If

                If IsDBNull(lmyDataSet.Tables(0).Rows(0)("CITY")) = True Then
                    tbCity.Text = ""
                Else
                    tbCity.Text = Trim(lmyDataSet.Tables(0).Rows(0)("CITY"))
                End If

                If IsDBNull(lmyDataSet.Tables(0).Rows(0)("PUNKT")) = True Then
                    tbPunkt.Text = ""
                Else
                    tbPunkt.Text = Trim(lmyDataSet.Tables(0).Rows(0)("PUNKT"))
                End If

                If IsDBNull(lmyDataSet.Tables(0).Rows(0)("STREET")) = True Then
                    tbStreet.Text = ""
                Else
                    tbStreet.Text = Trim(lmyDataSet.Tables(0).Rows(0)("STREET"))
                End If

                If IsDBNull(lmyDataSet.Tables(0).Rows(0)("HOUSE")) = True Then
                    tbHouse.Text = ""
                Else
                    tbHouse.Text = Trim(lmyDataSet.Tables(0).Rows(0)("HOUSE"))
                End If

                If IsDBNull(lmyDataSet.Tables(0).Rows(0)("KORPUS")) = True Then
                    tbKorpus.Text = ""
                Else
                    tbKorpus.Text = Trim(lmyDataSet.Tables(0).Rows(0)("KORPUS"))
                End If

                If IsDBNull(lmyDataSet.Tables(0).Rows(0)("OFFICE")) = True Then
                    tbOffice.Text = ""
                Else
                    tbOffice.Text = Trim(lmyDataSet.Tables(0).Rows(0)("OFFICE"))
                End If

                If IsDBNull(lmyDataSet.Tables(0).Rows(0)("OGRN")) = True Then
                    tbOGRN.Text = ""
                Else
                    tbOGRN.Text = Trim(lmyDataSet.Tables(0).Rows(0)("OGRN"))
                End If

                If IsDBNull(lmyDataSet.Tables(0).Rows(0)("DGR")) = True Then
                    tbDGR.Text = ""
                Else
                    ' DGR is the only value formatted rather than trimmed: it is rendered as a
                    ' two-digit day, two-digit month and four-digit year separated by dots.
                    tbDGR.Text = Format(lmyDataSet.Tables(0).Rows(0)("DGR"), "dd.MM.yyyy")
                End If

                If IsDBNull(lmyDataSet.Tables(0).Rows(0)("INN")) = True Then
                    tbINN.Text = ""
                Else
                    tbINN.Text = Trim(lmyDataSet.Tables(0).Rows(0)("INN"))
                End If

                If IsDBNull(lmyDataSet.Tables(0).Rows(0)("KPP")) = True Then
                    tbKPP.Text = ""
                Else
                    tbKPP.Text = Trim(lmyDataSet.Tables(0).Rows(0)("KPP"))
                End If

            Else
                MsgError("Выберите Клиента Банка.", Me.Text)
            End If

        Catch ex As Exception
            ' Any failure lands here, including a column missing from the result, and the full
            ' exception text is shown. Boxes filled before the failure keep their new values.
            MsgError("Ошибка чтения информации из таблицы RESIDENTS." + vbCrLf + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try

    End Sub


    ''' <summary>
    ''' Loads bank signatories into cmbFIOUpolnomB and resident signatories into both resident
    ''' combos. The two loads are separate Try blocks, and a failure in the first leaves through
    ''' Exit Sub, so the resident lists are then not loaded at all.
    ''' </summary>
    Private Sub FillTabPodpisi()
        Dim I As Integer

        Try
            Dim lmyAdapter As SqlClient.SqlDataAdapter
            ' '*' is sent as literal text for @PR_PS and @BLOCK, so only the bank id varies
            ' between calls.
            lmyAdapter = New SqlClient.SqlDataAdapter("EXECUTE UPOLNOMB_SELECT @BANK_ID = " + BCCAS.Current.Bank.ID.ToString + ",                         @PR_PS   = '*',                         @BLOCK   = '*' ", gConString)
            ' Clearing first leaves Tables(0) holding only this call's rows, which is what lets a
            ' combo index later be used as a row index.
            DS_UpolnomBID.Clear()

            lmyAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            lmyAdapter.Fill(DS_UpolnomBID, "UPOLNOMB")

            If DS_UpolnomBID.Tables(0).Rows.Count > 0 Then

                For I = 0 To DS_UpolnomBID.Tables(0).Rows.Count - 1
                    ' Items are added in row order, so item i of cmbFIOUpolnomB corresponds to row
                    ' i of DS_UpolnomBID.Tables(0).
                    cmbFIOUpolnomB.Items.Add(DS_UpolnomBID.Tables(0).Rows(I)("FIO"))
                Next

            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMB." + vbCrLf + ex.ToString, Text)
            ' Finally still runs before Exit Sub takes effect, so the connection is closed on this
            ' early exit too.
            Exit Sub

        Finally
            gConString.Close()
        End Try

        'Формируем ДОВЕРЕННЫХ ЛИЦ Резидента ....
        Try

            Dim lmyAdapter As SqlClient.SqlDataAdapter
            lmyAdapter = New SqlClient.SqlDataAdapter("EXECUTE UPOLNOMR_SELECT @BANK_ID     = " + BCCAS.Current.Bank.ID.ToString + ",                         @RESIDENT_ID = " & _resident_id.ToString & ",                         @BLOCK       = '*' ", gConString)

            lmyAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            ' Rows go into DS_UpolnomRID, which both the R1 and R2 SelectedIndexChanged handlers
            ' read.
            lmyAdapter.Fill(DS_UpolnomRID, "UPOLNOMR")

            If DS_UpolnomRID.Tables(0).Rows.Count > 0 Then

                For I = 0 To DS_UpolnomRID.Tables(0).Rows.Count - 1
                    ' The same FIO list feeds both resident combos, so an index in either one maps
                    ' to the same DS_UpolnomRID row.
                    cmbFIOUpolnomR1.Items.Add(DS_UpolnomRID.Tables(0).Rows(I)("FIO"))
                    cmbFIOUpolnomR2.Items.Add(DS_UpolnomRID.Tables(0).Rows(I)("FIO"))
                Next

            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMR." + vbCrLf + ex.ToString, Text)

        Finally
            gConString.Close()
        End Try

    End Sub

#End Region


#Region "сформировать № Паспорта сделки при выборе вида операции"

    Private Sub cmbKodContract_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKodContract.SelectedIndexChanged
        Dim dsNPS As New DataSet
        Dim strTypeOperation As String = ""
        ' The first character of the chosen item is the operation type. For example, an item whose
        ' text starts with "2" puts "2" into tbKodContract and into @TYPE. A blank item leaves the
        ' type as an empty string, which is still sent on insert.
        If Len(Trim(cmbKodContract.Text)) > 0 Then
            strTypeOperation = Mid(cmbKodContract.Text, 1, 1)
            tbKodContract.Text = Mid(cmbKodContract.Text, 1, 1)
        End If

        ' A number is proposed only while inserting. In any other mode, changing the operation
        ' type leaves tbN_PS untouched.
        If _userOperation = Action.Insert Then

            ' определяем код документа - в зависимости от типа операции
            ' сформировываем основную часть номера Пспорта сделки
            Try
                ' @TYPE is bound as a parameter. The bank id and base date are inlined into the
                ' command text, with the date first formatted as dd.MM.yyyy and then passed
                ' through FormatDateForSQL.
                Dim lmyAdapter As New SqlClient.SqlDataAdapter($"EXECUTE MAKE_N_PS  @BANK_ID   = {BCCAS.Current.Bank.ID.ToString}, @TYPE      = @TYPE, @BASE_DATE = {FormatDateForSQL(Format(gBaseDate, "dd.MM.yyyy"))}", gConString)
                lmyAdapter.SelectCommand.Parameters.AddWithValue("@TYPE", strTypeOperation)
                lmyAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                lmyAdapter.Fill(dsNPS)
                If dsNPS.Tables(0).Rows.Count > 0 Then
                    ' The generated number is the first column of the first row.
                    tbN_PS.Text = Trim(dsNPS.Tables(0).Rows(0)(0))
                    ' Select(4, 4) highlights the fifth through eighth characters, the same span
                    ' tbN_PS_GotFocus selects, so the user's typing replaces exactly that part.
                    tbN_PS.Select(4, 4)
                Else
                    ' When no row comes back, tbN_PS is left unchanged and only the error is
                    ' reported.
                    Common.MsgError("Ошибка при формировании № Паспорта сделки.", Me.Text)
                End If
            Catch ex As Exception
                ' On any exception no message is shown; instead the box falls back to a year-month
                ' prefix. The year is formatted as four digits and its last two are kept, and the
                ' month is padded to two, so year 2031 and month 7 give "3107".
                tbN_PS.Text = Format(gBaseDate.Year, "0000").Substring(2, 2) + Format(gBaseDate.Month, "00").Substring(0, 2)
            Finally
                Common.gConString.Close()
            End Try
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Shows the selected bank signatory's position (DOL) by reading the DS_UpolnomBID row at the
    ''' combo's index. A SelectedIndex of -1 means nothing is selected and is skipped.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged
        Dim I As Integer

        I = cmbFIOUpolnomB.SelectedIndex
        If I >= 0 Then
            If IsDBNull(DS_UpolnomBID.Tables(0).Rows(I)("DOL")) = True Then
                tbDOLUpolnomB.Text = ""
            Else
                tbDOLUpolnomB.Text = Trim(DS_UpolnomBID.Tables(0).Rows(I)("DOL"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same lookup as for the bank signatory, made against DS_UpolnomRID, filling the first
    ''' resident position box.
    ''' </summary>
    Private Sub cmbFIOUpolnomR1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR1.SelectedIndexChanged
        Dim I As Integer

        I = cmbFIOUpolnomR1.SelectedIndex
        If I >= 0 Then
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(I)("DOL")) = True Then
                tbDOLUpolnomR1.Text = ""
            Else
                tbDOLUpolnomR1.Text = Trim(DS_UpolnomRID.Tables(0).Rows(I)("DOL"))
            End If
        End If
    End Sub

    Private Sub cmbExit_Click(sender As Object, e As EventArgs) Handles cmbExit.Click
        Me.Close()
    End Sub

    Private Sub cmbKodContract_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbKodContract.KeyDown
        ' KeyCode 13 is Enter. Each KeyDown handler of this shape moves focus to a fixed next
        ' field rather than following the tab order.
        If e.KeyCode = 13 Then
            tbD_PS.Focus()
        End If
    End Sub

    Private Sub tbN_PS_GotFocus(sender As Object, e As EventArgs) Handles tbN_PS.GotFocus
        ' Re-selects, every time the box is entered, the same four-character span chosen after
        ' number generation.
        tbN_PS.Select(4, 4)
    End Sub

    Private Sub tbN_PS_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_PS.KeyDown
        If e.KeyCode = 13 Then
            ' The resident tab is selected before focusing tbD_PRED, because a control on a tab
            ' page that is not shown cannot take focus.
            TabPS_Contract.SelectedTab = TabResidentRekvizit
            tbD_PRED.Focus()
        End If
    End Sub

    Private Sub cmbListInPartner_KeyDown(sender As Object, e As KeyEventArgs) Handles tbInPartner.KeyDown
        If e.KeyCode = 13 Then
            ' The contract tab is selected first so that tbN_KONTR is visible and can receive
            ' focus.
            TabPS_Contract.SelectedTab = TabContractRekvizit
            GroupBox9.Focus()
            tbN_KONTR.Focus()
        End If
    End Sub

    Private Sub tbN_KONTR_GotFocus(sender As Object, e As EventArgs) Handles tbN_KONTR.GotFocus
        ' Clearing the selection means entering the box does not highlight its whole text, so the
        ' first keystroke does not replace it. The other GotFocus handlers that set
        ' SelectionLength to 0 do this for the same reason.
        tbN_KONTR.SelectionLength = 0
    End Sub

    Private Sub tbN_KONTR_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_KONTR.KeyDown
        If e.KeyCode = 13 Then
            tbD_KONTR.Focus()
        End If
    End Sub

    Private Sub tbD_KONTR_GotFocus(sender As Object, e As EventArgs) Handles tbD_KONTR.GotFocus
        tbD_KONTR.SelectionLength = 0
    End Sub

    Private Sub tbD_KONTR_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_KONTR.KeyDown
        If e.KeyCode = 13 Then
            tbN_DOPSOGL.Focus()
        End If
    End Sub

    Private Sub cmbKVALK_KeyDown(sender As Object, e As KeyEventArgs) Handles tbKVALK.KeyDown
        ' Enter or Tab (key code 9) resolves the currency code in tbKVALK. A 0 result from
        ' VALW_GetName shows lValwName, and any other result clears the name box. Focus then moves
        ' to tbSUMK.
        If e.KeyCode = 13 Or e.KeyCode = 9 Then

            Dim lValwName As String = ""

            If VALW_GetName(Trim(tbKVALK.Text), lValwName) = 0 Then
                tbNameValw.Text = lValwName
            Else
                tbNameValw.Text = ""
            End If

            tbSUMK.Focus()

        End If
    End Sub

    Private Sub tbN_RAZR_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_RAZR.KeyDown
        If e.KeyCode = 13 Then
            tbD_RAZR.Focus()
        End If
    End Sub

    Private Sub tbD_RAZR_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_RAZR.KeyDown
        If e.KeyCode = 13 Then
            tbSUM_RAZR.Focus()
        End If
    End Sub

    Private Sub tbSUM_RAZR_GotFocus(sender As Object, e As EventArgs) Handles tbSUM_RAZR.GotFocus
        tbSUM_RAZR.SelectionLength = 0
    End Sub

    Private Sub tbSUM_RAZR_KeyDown(sender As Object, e As KeyEventArgs) Handles tbSUM_RAZR.KeyDown
        If e.KeyCode = 13 Then
            tbDEND.Focus()
        End If
    End Sub

    Private Sub tbN_PS_OLD_GotFocus(sender As Object, e As EventArgs) Handles tbN_PS_OLD.GotFocus
        tbN_PS_OLD.SelectionLength = 0
    End Sub

    Private Sub tbN_PS_OLD_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_PS_OLD.KeyDown
        If e.KeyCode = 13 Then
            tbN_PS_DR.Focus()
        End If
    End Sub

    Private Sub tbN_PS_DR_GotFocus(sender As Object, e As EventArgs) Handles tbN_PS_DR.GotFocus
        tbN_PS_DR.SelectionLength = 0
    End Sub

    Private Sub tbN_PS_DR_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_PS_DR.KeyDown
        If e.KeyCode = 13 Then
            ' Here Enter is marked handled, and SelectNextControl moves forward in tab order over
            ' tab stops, including nested controls and wrapping at the end, instead of jumping to
            ' a named target.
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_PS_MOD_GotFocus(sender As Object, e As EventArgs) Handles tbN_PS_MOD.GotFocus
        tbN_PS_MOD.SelectionLength = 0

    End Sub

    Private Sub tbN_PS_MOD_KeyDown(sender As Object, e As KeyEventArgs) Handles tbN_PS_MOD.KeyDown
        If e.KeyCode = 13 Then
            tbD_PS_MOD.Focus()
        End If
    End Sub

    Private Sub tbD_PS_MOD_GotFocus(sender As Object, e As EventArgs) Handles tbD_PS_MOD.GotFocus
        tbD_PS_MOD.SelectionLength = 0

    End Sub

    Private Sub tbD_PS_MOD_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_PS_MOD.KeyDown
        If e.KeyCode = 13 Then
            tbD_PRED_PEREOF.Focus()
        End If
    End Sub

    Private Sub tbD_CLOSE_GotFocus(sender As Object, e As EventArgs) Handles tbD_CLOSE.GotFocus
        tbD_CLOSE.SelectionLength = 0

    End Sub

    Private Sub tbD_CLOSE_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_CLOSE.KeyDown
        If e.KeyCode = 13 Then
            cmbO_CLOSE.Focus()
        End If
    End Sub

    Private Sub tbO_CLOSE_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbO_CLOSE.KeyDown
        If e.KeyCode = 13 Then
            ' Enter on cmbO_CLOSE switches to TabPodpisi first and starts that tab at the bank
            ' signatory's position.
            TabPS_Contract.SelectedTab = TabPodpisi
            tbDOLUpolnomB.Focus()
        End If
    End Sub

    ' Вкладка Подписи
    Private Sub tbDOLUpolnomB_GotFocus(sender As Object, e As EventArgs) Handles tbDOLUpolnomB.GotFocus
        tbDOLUpolnomB.SelectionLength = 0
    End Sub

    Private Sub cmbFIOUpolnomB_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
        ' Within the signatures tab the chain runs position, FIO, then date for the bank
        ' signatory, and then the same for each of the two resident signatories.
        If e.KeyCode = 13 Then
            tbDatePodpisiB.Focus()
        End If
    End Sub

    Private Sub tbDatePodpisiB_GotFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiB.GotFocus
        tbDatePodpisiB.SelectionLength = 0
    End Sub

    Private Sub tbDatePodpisiB_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDatePodpisiB.KeyDown
        If e.KeyCode = 13 Then
            tbDOLUpolnomR1.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomR1_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbFIOUpolnomR1.KeyDown
        If e.KeyCode = 13 Then
            tbDatePodpisiR1.Focus()
        End If
    End Sub

    Private Sub tbDatePodpisiR1_GotFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiR1.GotFocus
        tbDatePodpisiR1.SelectionLength = 0
    End Sub

    Private Sub tbDatePodpisiR1_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDatePodpisiR1.KeyDown
        If e.KeyCode = 13 Then
            tbDOLUpolnomR2.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR2_GotFocus(sender As Object, e As EventArgs) Handles tbDOLUpolnomR2.GotFocus
        tbDOLUpolnomR2.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomR2_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDOLUpolnomR2.KeyDown
        If e.KeyCode = 13 Then
            cmbFIOUpolnomR2.Focus()
        End If
    End Sub

    Private Sub cmbFIOUpolnomR2_KeyDown(sender As Object, e As KeyEventArgs) Handles cmbFIOUpolnomR2.KeyDown
        If e.KeyCode = 13 Then
            tbDatePodpisiR2.Focus()
        End If
    End Sub

    Private Sub tbDatePodpisiR2_GotFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiR2.GotFocus
        tbDatePodpisiR2.SelectionLength = 0
    End Sub

    Private Sub tbDatePodpisiR2_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDatePodpisiR2.KeyDown
        If e.KeyCode = 13 Then
            ' The last signature date closes the loop: Enter returns to the resident tab and the
            ' operation-type combo, so the Enter chain cycles through the whole form.
            TabPS_Contract.SelectedTab = TabResidentRekvizit
            cmbKodContract.Focus()
        End If
    End Sub

    Private Sub tbDEND_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDEND.KeyDown
        If e.KeyCode = 13 Then
            ' The end date hands focus to cmbVALK4.
            cmbVALK4.Focus()
        End If
    End Sub

    Private Sub tbDEND_GotFocus(sender As Object, e As EventArgs) Handles tbDEND.GotFocus
        tbDEND.SelectionLength = 0
    End Sub

    Private Sub tbN_PS_DR_LostFocus(sender As Object, e As EventArgs) Handles tbN_PS_DR.LostFocus

    End Sub

    Private Sub tbDOLUpolnomB_GotFocus1(sender As Object, e As EventArgs) Handles tbDOLUpolnomB.GotFocus
        tbDOLUpolnomB.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomB_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDOLUpolnomB.KeyDown
        If e.KeyCode = 13 Then
            cmbFIOUpolnomB.Focus()
        End If
    End Sub

    Private Sub tbDOLUpolnomR1_GotFocus(sender As Object, e As EventArgs) Handles tbDOLUpolnomR1.GotFocus
        tbDOLUpolnomR1.SelectionLength = 0
    End Sub

    Private Sub tbDOLUpolnomR1_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDOLUpolnomR1.KeyDown
        If e.KeyCode = 13 Then
            cmbFIOUpolnomR1.Focus()
        End If
    End Sub

    Private Sub tbF1_R3_G8_KeyDown(sender As Object, e As KeyEventArgs) Handles tbF1_R3_G8.KeyDown
        If e.KeyCode = 13 Then
            ' Enter also steps through the check boxes, from tbF1_R3_G8 through both check boxes
            ' to cmbVID_USLUG.
            chkF1_R3_G9.Focus()
        End If
    End Sub

    Private Sub chkF1_R3_G9_KeyDown(sender As Object, e As KeyEventArgs) Handles chkF1_R3_G9.KeyDown
        If e.KeyCode = 13 Then
            chkF1_R3_G10.Focus()
        End If
    End Sub

    Private Sub chkF1_R3_G10_KeyDown(sender As Object, e As KeyEventArgs) Handles chkF1_R3_G10.KeyDown
        If e.KeyCode = 13 Then
            cmbVID_USLUG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Repeats the currency lookup whenever tbKVALK passes validation, so leaving it by mouse or
    ''' any other way also refreshes tbNameValw. It then focuses tbSUMK regardless of where the user
    ''' was heading.
    ''' </summary>
    Private Sub cmbKVALK_Validated(sender As Object, e As EventArgs) Handles tbKVALK.Validated
        Dim lValwName As String = ""

        If VALW_GetName(Trim(tbKVALK.Text), lValwName) = 0 Then
            tbNameValw.Text = lValwName
        Else
            tbNameValw.Text = ""
        End If

        tbSUMK.Focus()
    End Sub

    ''' <summary>
    ''' Fills the second resident position box from the DS_UpolnomRID row at the combo's index,
    ''' skipping an index of -1.
    ''' </summary>
    Private Sub cmbFIOUpolnomR2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbFIOUpolnomR2.SelectedIndexChanged
        Dim I As Integer

        I = cmbFIOUpolnomR2.SelectedIndex
        If I >= 0 Then
            If IsDBNull(DS_UpolnomRID.Tables(0).Rows(I)("DOL")) = True Then
                tbDOLUpolnomR2.Text = ""
            Else
                tbDOLUpolnomR2.Text = Trim(DS_UpolnomRID.Tables(0).Rows(I)("DOL"))
            End If
        End If
    End Sub

    Private Sub FrmPS_Contract_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        ' When the form's KeyPress sees an Enter character it marks it handled, so the character
        ' is not processed further. The KeyDown handlers do the actual navigation.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbD_KONTR_TextChanged(sender As Object, e As EventArgs) Handles tbD_KONTR.TextChanged
        ' Each date box runs FiltrInputDate on every text change and FormatInputDate when focus
        ' leaves, so text is filtered while it is typed and reshaped once on exit.
        FiltrInputDate(tbD_KONTR)
    End Sub

    Private Sub tbD_KONTR_LostFocus(sender As Object, e As EventArgs) Handles tbD_KONTR.LostFocus
        FormatInputDate(tbD_KONTR)
    End Sub

    Private Sub tbD_END_TextChanged(sender As Object, e As EventArgs) Handles tbD_END.TextChanged
        FiltrInputDate(tbD_END)
    End Sub

    Private Sub tbD_END_LostFocus(sender As Object, e As EventArgs) Handles tbD_END.LostFocus
        ' tbD_END alone is reshaped with FormatInputDateDateTime rather than FormatInputDate.
        FormatInputDateDateTime(tbD_END)
    End Sub

    Private Sub tbD_RAZR_TextChanged(sender As Object, e As EventArgs) Handles tbD_RAZR.TextChanged
        FiltrInputDate(tbD_RAZR)
    End Sub

    Private Sub tbD_RAZR_LostFocus(sender As Object, e As EventArgs) Handles tbD_RAZR.LostFocus
        FormatInputDate(tbD_RAZR)
    End Sub

    Private Sub tbD_PS_MOD_TextChanged(sender As Object, e As EventArgs) Handles tbD_PS_MOD.TextChanged
        FiltrInputDate(tbD_PS_MOD)
    End Sub

    Private Sub tbD_PS_MOD_LostFocus(sender As Object, e As EventArgs) Handles tbD_PS_MOD.LostFocus
        FormatInputDate(tbD_PS_MOD)
    End Sub

    Private Sub tbD_CLOSE_TextChanged(sender As Object, e As EventArgs) Handles tbD_CLOSE.TextChanged
        FiltrInputDate(tbD_CLOSE)
    End Sub

    Private Sub tbD_CLOSE_LostFocus(sender As Object, e As EventArgs) Handles tbD_CLOSE.LostFocus
        FormatInputDate(tbD_CLOSE)
    End Sub

    Private Sub tbDatePodpisiB_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiB.TextChanged
        FiltrInputDate(tbDatePodpisiB)
    End Sub

    Private Sub tbDatePodpisiB_LostFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiB.LostFocus
        FormatInputDate(tbDatePodpisiB)
    End Sub

    Private Sub tbDatePodpisiR1_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR1.TextChanged
        FiltrInputDate(tbDatePodpisiR1)
    End Sub

    Private Sub tbDatePodpisiR1_LostFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiR1.LostFocus
        FormatInputDate(tbDatePodpisiR1)
    End Sub

    Private Sub tbDatePodpisiR2_TextChanged(sender As Object, e As EventArgs) Handles tbDatePodpisiR2.TextChanged
        FiltrInputDate(tbDatePodpisiR2)
    End Sub

    Private Sub tbDatePodpisiR2_LostFocus(sender As Object, e As EventArgs) Handles tbDatePodpisiR2.LostFocus
        FormatInputDate(tbDatePodpisiR2)
    End Sub

    Private Sub tbDEND_TextChanged(sender As Object, e As EventArgs) Handles tbDEND.TextChanged
        FiltrInputDate(tbDEND)
    End Sub

    Private Sub tbDEND_LostFocus(sender As Object, e As EventArgs) Handles tbDEND.LostFocus
        FormatInputDate(tbDEND)
    End Sub

    Private Sub cmbKodContract_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbKodContract.KeyPress
        ' The Enter character is swallowed in KeyPress for controls whose KeyDown moves focus, so
        ' the character itself is not passed on to the control as input.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbListInPartner_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbInPartner.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKVALK_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tbKVALK.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

End Class
