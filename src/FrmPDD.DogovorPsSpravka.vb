' Loads and resets the contract, deal passport and confirming-documents certificate sections of
' FrmPDD. Picking a contract or a passport fills the form-level state _dog_id, _dog_npp and
' gCurID_PS_ID_Saved, and the contract loader Read_DOGOVOR reads on those values. The certificate
' section depends on gCurID_PS_ID_Saved, so a passport must be chosen before certificate numbers
' can be listed, loaded or generated. Loading a certificate locks the passport controls, and
' clearing the passport selection unlocks them. Many handlers set SelectedIndex on combo boxes,
' which raises SelectedIndexChanged and chains into the fill routines, so the order of assignments
' matters.
Imports System.Data.SqlClient
Imports BCCAS
Imports BCCAS.Parameters
Partial Public Class FrmPDD
    Inherits System.Windows.Forms.Form

#Region "Dogovor"

    ''' <summary>
    ''' Rebinds cmbTHIRD_PARTY to the third parties of the current bank and resident. A nonzero
    ''' thirdPartyID forces that selection. With zero, the selection the combo had before the reload
    ''' is kept.
    ''' </summary>
    Private Sub FillTabThird_Party(Optional ByVal thirdPartyID As Integer = 0)
        Dim query As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.THIRD_PARTY_SELECT", CommandType.StoredProcedure)
        query.Parameters.AddWithValue("@BANK_ID", Current.Bank.ID)
        query.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)

        Dim ret As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(query)
        ' On a failed query the combo keeps its old data source and the button state is left
        ' unchanged.
        If ret.Status <> BCCAS.Security.ExecuteCommandStatus.Ok Then
            BCCAS.Message.Error("Ошибка чтения информации Третьих лиц.", ret.Error, "Третьи лица")
            Exit Sub
        End If
        ' Puts a blank row with ID -1 at position 0, so the user can pick "no third party" and the
        ' combo can show no choice.
        Dim row As DataRow = ret.DT.NewRow
        row("THIRD_PARTY_ID") = -1
        row("NAME") = ""
        ret.DT.Rows.InsertAt(row, 0)
        ' Binary If falls back to 0 when nothing is selected, so 0 means there was no previous
        ' choice to restore.
        Dim SelectedValue As Integer = If(cmbTHIRD_PARTY.SelectedValue, 0)
        cmbTHIRD_PARTY.DataSource = ret.DT
        ' Clears the selection first, so that when there is no previous value and no argument the
        ' combo ends on the blank row instead of the first real party.
        cmbTHIRD_PARTY.SelectedIndex = -1
        cmbTHIRD_PARTY.SelectedValue = -1
        If thirdPartyID = 0 Then
            If SelectedValue <> 0 Then cmbTHIRD_PARTY.SelectedValue = SelectedValue
        Else
            cmbTHIRD_PARTY.SelectedValue = thirdPartyID
        End If

        ' The count includes the blank row. For example, a query that returns 0 rows gives a count
        ' of 1, which disables the button.
        btnFindThirdParty.Enabled = cmbTHIRD_PARTY.Items.Count > 1

    End Sub

    ''' <summary>
    ''' Order matters here: the contract is loaded first, then the dependent fields are checked,
    ''' then the currency-contract line is marked.
    ''' </summary>
    Private Sub btnFindDogovor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindDogovor.Click
        SelectDogovor()
        'Проверка - заполнение прочее (код/дата/и др)
        Enabled_gb168T()
        'Проставляем признак отнесения на доход в строке вал контракта
        MakePrimVBK()
    End Sub

    Private Sub SelectDogovor()
        ' The last argument is -1 when the first item of cmbPRIZ_138 is selected, and 0 otherwise.
        ' The current contract ID and NPP are passed so the dialog knows what is already chosen.
        Dim frmD As New FrmDogovorSelection(MDI.MDIForm.Oplata, _resident_id, 0, _dog_id, _dog_npp, If(cmbPRIZ_138.SelectedIndex = 0, -1, 0))
        frmD.ShowDialog()
        ' DOGOVOR_INFO stays Nothing when the dialog is closed without a choice, and in that case
        ' the form is left unchanged.
        If Not frmD.DOGOVOR_INFO Is Nothing Then
            ' A newly chosen contract detaches any passport. Setting cmbPS to -1 raises its
            ' SelectedIndexChanged when a passport was selected, and that runs the no-passport
            ' branch of Fill_Inf_PS_From_cmbPS.
            gCurID_PS_ID_Saved = 0
            cmbPS.SelectedIndex = -1
            _dog_id = CInt(frmD.DOGOVOR_INFO.Cells("DOG_ID").Value)
            _dog_npp = CInt(frmD.DOGOVOR_INFO.Cells("DOG_NPP").Value)
            Read_DOGOVOR(_dog_id, _dog_npp)
        End If
    End Sub

    ''' <summary>
    ''' Fills the contract fields from DOGOVOR_SELECT_BY_NPP. Both keys must be positive;
    ''' Clear_DOGOVOR sets them to 0 to mean "no contract", and then nothing is read.
    ''' </summary>
    Private Sub Read_DOGOVOR(ByVal intNewDOG_ID As Integer, ByVal intNewDOG_NPP As Integer)
        If intNewDOG_ID > 0 And intNewDOG_NPP > 0 Then
            Dim ds As New DataSet
            Dim cmd As SqlDataAdapter
            Try
                ' The stored procedure is called through a text EXECUTE that has named parameters,
                ' and the values are bound below.
                cmd = New SqlDataAdapter("EXECUTE DOGOVOR_SELECT_BY_NPP  @BANK_ID     = @BANK_ID, @RESIDENT_ID = @RESIDENT_ID, @DOG_ID      = @DOG_ID, @DOG_NPP     = @DOG_NPP", gConString)
                cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                cmd.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
                cmd.SelectCommand.Parameters.AddWithValue("@DOG_ID", intNewDOG_ID)
                cmd.SelectCommand.Parameters.AddWithValue("@DOG_NPP", intNewDOG_NPP)
                cmd.SelectCommand.CommandTimeout = gCommandTimeout
                cmd.Fill(ds)

                ' Only the first returned row is used.
                If ds.Tables(0).Rows.Count > 0 Then
                    tbN_KONTR.Text = ds.Tables(0).Rows(0)("N_KONTR").ToString.Trim
                    tbD_KONTR.Text = Format(ds.Tables(0).Rows(0)("D_KONTR"), "dd.MM.yyyy")
                    If Not IsDBNull(ds.Tables(0).Rows(0)("N_DOPSOGL")) Then
                        tbN_DOPSOGL.Text = ds.Tables(0).Rows(0)("N_DOPSOGL").ToString.Trim
                    Else
                        tbN_DOPSOGL.Text = ""
                    End If
                    If Not IsDBNull(ds.Tables(0).Rows(0)("D_DOPSOGL")) Then
                        tbD_DOPSOGL.Text = Format(ds.Tables(0).Rows(0)("D_DOPSOGL"), "dd.MM.yyyy")
                    Else
                        tbD_DOPSOGL.Text = ""
                    End If

                    'Заполняем cmbVALK
                    cmbVALK.Items.Clear()
                    cmbNameVALK.Items.Clear()

                    ' Rebuilds both contract-currency combos from the contract's currencies. A
                    ' result of 0 leaves them with no selection.
                    If DogovorVALWReadForCmb_2(_resident_id, intNewDOG_ID, cmbVALK, cmbNameVALK) = 0 Then
                        cmbVALK.SelectedIndex = -1
                        cmbNameVALK.SelectedIndex = -1
                    End If
                    ' Selects the contract currency code by exact text. When the code is not in
                    ' the list, FindStringExact returns -1 and the combo is left with no
                    ' selection.
                    cmbVALK.SelectedIndex = cmbVALK.FindStringExact(ds.Tables(0).Rows(0)("KVALK").ToString.Trim)

                    tbKONTR_SROK_DOGOVOR.Text = ds.Tables(0).Rows(0)("KONTR_SROK").ToString.Trim

                    ' cmbTYPE can be edited only when VID_KONTR is "9" and the first cmbPRIZ_138
                    ' item is selected. In every other case it is cleared and locked.
                    If (ds.Tables(0).Rows(0)("VID_KONTR").ToString.Trim = "9") And _
                       (cmbPRIZ_138.SelectedIndex = 0) Then
                        cmbTYPE.Enabled = True
                    Else
                        cmbTYPE.SelectedIndex = -1
                        cmbTYPE.Enabled = False
                    End If

                    ' strVID_KONTR keeps the contract kind for later checks on the form. A NULL
                    ' value becomes an empty string.
                    If Not IsDBNull(ds.Tables(0).Rows(0)("VID_KONTR")) Then
                        strVID_KONTR = ds.Tables(0).Rows(0)("VID_KONTR").ToString.Trim
                    Else
                        strVID_KONTR = ""
                    End If

                Else
                    MsgError("Контракт (Договор) не найден.", Text)
                    Return
                End If
                Return

            Catch eSQL As Exception
                MsgError("Ошибка при выполнении хранимой процедуры DOGOVOR_SELECT_BY_NPP." & vbCrLf & eSQL.Message.ToString, Text)
                Return
            Finally
                ' Finally closes the shared connection on every path, including the early Returns
                ' and a failed Fill.
                gConString.Close()
            End Try
        End If
    End Sub


#End Region


#Region "Pasp_sdelki"

    ''' <summary>
    ''' Owner-draws passport items so that each one uses its own color from aPS_COLOR_FrmPD. That
    ''' array must be indexed in parallel with cmbPS.Items.
    ''' </summary>
    Private Sub cmbPS_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cmbPS.DrawItem

        ' The index is -1 when the combo has no item to draw.
        If e.Index > -1 Then
            If cmbPS.DroppedDown Then
                ' The background is drawn only while the list is open. In the closed edit area the
                ' text is drawn without it.
                e.DrawBackground()
            End If

            Dim brush As SolidBrush = Nothing

            ' While the list is open, the highlighted item is drawn in white over the selection
            ' background. Every other case uses the item's own color.
            If (e.State And DrawItemState.Selected And cmbPS.DroppedDown) Then
                brush = New SolidBrush(Color.White)
            Else
                brush = New SolidBrush(aPS_COLOR_FrmPD(e.Index))
            End If

            e.Graphics.DrawString(cmbPS.Items(e.Index).ToString(), cmbPS.Font, brush, e.Bounds.X, e.Bounds.Y + 1)
            ' The brush is created for each item, so it is disposed right after drawing.
            brush.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Loads the passport and its contract before Tuner_SELECT_PS_and_DOGOVOR and MakePrimVBK run,
    ''' so both of them see the new _dog_id and gCurID_PS_ID_Saved.
    ''' </summary>
    Private Sub cmbPS_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPS.SelectedIndexChanged
        Fill_Inf_PS_From_cmbPS()

        Tuner_SELECT_PS_and_DOGOVOR()
        If cmbPS.Text.Trim.Length > 0 And _userOperation = Action.Edit Then

            ' In edit mode the 20th character of the trimmed passport text decides visibility: "5"
            ' or "6" hides the section field pair, and any other character shows it.
            If cmbPS.Text.Trim.Substring(19, 1) <> "5" And cmbPS.Text.Trim.Substring(19, 1) <> "6" Then
                lbPR_N_RAZDEL_VBK.Visible = True
                tbPR_N_RAZDEL_VBK.Visible = True
            Else
                lbPR_N_RAZDEL_VBK.Visible = False
                tbPR_N_RAZDEL_VBK.Visible = False
            End If

        End If

        'Проставляем признак отнесения на доход в строке вал контракта
        MakePrimVBK()

    End Sub

    ''' <summary>
    ''' Clears the contract and passport, then restores the full currency lists.
    ''' </summary>
    Private Sub BtnClrDogovor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClrDogovor.Click
        Dim intCounter As Integer = 0

        Clear_DOGOVOR()
        gCurID_PS_ID_Saved = 0
        cmbPS.SelectedIndex = -1

        'Заполняем cmbVALK
        cmbVALK.Items.Clear()

        ' Refills the contract currency combo with every payment currency from cmbVALP, since no
        ' contract now limits the choice.
        For intCounter = 0 To (cmbVALP.Items.Count - 1) Step 1
            cmbVALK.Items.Add(cmbVALP.Items(intCounter))
        Next

        cmbVALK.SelectedIndex = -1
        cmbVALK.Text = ""

        cmbNameVALK.Items.Clear()

        ' The name combo is copied in the same order as the code combo, so that matching indexes
        ' stay paired.
        For intCounter = 0 To (cmbNameVALP.Items.Count - 1) Step 1
            cmbNameVALK.Items.Add(cmbNameVALP.Items(intCounter))
        Next

        cmbNameVALK.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Zeroing _dog_id and _dog_npp makes Read_DOGOVOR skip its read until a new contract is
    ''' chosen.
    ''' </summary>
    Private Sub Clear_DOGOVOR()
        gCurID_PS_ID_Saved = 0
        _dog_id = 0
        _dog_npp = 0

        tbN_KONTR.Text = ""
        tbD_KONTR.Text = ""
        tbN_DOPSOGL.Text = ""
        tbD_DOPSOGL.Text = ""
        tbKONTR_SROK_DOGOVOR.Text = ""

        'Проверка - заполнение прочее (код/дата/и др)
        Enabled_gb168T()

    End Sub

    ''' <summary>
    ''' Clearing cmbPS runs the no-passport branch through SelectedIndexChanged, and then the
    ''' contract fields are cleared as well.
    ''' </summary>
    Private Sub BtnClrPS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClrPS.Click
        gCurID_PS_ID_Saved = 0
        cmbPS.SelectedIndex = -1
        Clear_DOGOVOR()
    End Sub

    ''' <summary>
    ''' Opens the shared search helper on cmbPS.
    ''' </summary>
    Private Sub btnFindPS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindPS.Click
        ELSANOR.REFRESH.FindInCmb(CObj(cmbPS), False, False, "", Nothing)
    End Sub

    Private Sub cmbPS_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPS.Validated

    End Sub

    ''' <summary>
    ''' Fills the passport section from the selected cmbPS item, or resets and locks the certificate
    ''' controls when nothing is selected.
    ''' </summary>
    Private Sub Fill_Inf_PS_From_cmbPS()
        Dim nCurInd As Integer = 0

        nCurInd = cmbPS.SelectedIndex

        If nCurInd >= 0 Then
            Dim dsPS As New DataSet
            ' aPS_ID_FrmPD holds the passport IDs in the same order as the cmbPS items. The
            ' section is filled only when Read_PS_BY_PS_ID returns True.
            If Read_PS_BY_PS_ID(_resident_id, aPS_ID_FrmPD(nCurInd), dsPS) = True Then

                ' The passport decides the contract: its DOG_ID and DOG_NPP replace the current
                ' contract keys before the contract is read.
                gCurID_PS_ID_Saved = aPS_ID_FrmPD(nCurInd)
                _dog_id = CInt(dsPS.Tables(0).Rows(0)("DOG_ID"))
                _dog_npp = CInt(dsPS.Tables(0).Rows(0)("DOG_NPP"))
                tbKONTR_SROK_PS.Text = dsPS.Tables(0).Rows(0)("F1_R62_SROK").ToString.Trim


                Read_DOGOVOR(_dog_id, _dog_npp)


                ' Applies the cmbTYPE rule a second time, this time from the 20th character of the
                ' passport text rather than VID_KONTR. Because it runs after Read_DOGOVOR, its
                ' result is the one that stays.
                If (cmbPS.Text.Trim.Substring(19, 1) = "9") And _
                   (cmbPRIZ_138.SelectedIndex = 0) Then
                    cmbTYPE.Enabled = True
                Else
                    cmbTYPE.SelectedIndex = -1
                    cmbTYPE.Enabled = False
                End If

                If IsDBNull(dsPS.Tables(0).Rows(0)("N_PS_DR")) Then
                    tbN_PS_DR.Text = ""
                Else
                    tbN_PS_DR.Text = dsPS.Tables(0).Rows(0)("N_PS_DR").ToString
                End If

                If IsDBNull(dsPS.Tables(0).Rows(0)("D_CLOSE_DR")) Then
                    tbD_CLOSE_DR.Text = ""
                Else
                    tbD_CLOSE_DR.Text = Format(dsPS.Tables(0).Rows(0)("D_CLOSE_DR"), "dd.MM.yyyy")
                End If

                'Заполняем комбобокс cmbTYPES_CONFIRM
                cmbTYPES_CONFIRM.Items.Clear()
                ' A blank first entry is added before the types are loaded, so index 0 means "no
                ' type".
                cmbTYPES_CONFIRM.Items.Add("")

                Read_TYPES_CONFIRM_DOC(cmbTYPES_CONFIRM, DS_TYPES_CONFIRM_DOC)
                ' A disabled combo is left with no selection, and an enabled one starts on the
                ' blank entry.
                If cmbTYPES_CONFIRM.Enabled = False Then
                    cmbTYPES_CONFIRM.SelectedIndex = -1
                Else
                    cmbTYPES_CONFIRM.SelectedIndex = 0
                End If

                ' A passport is now known, so the certificate controls can be used.
                RadioBtnOldSPR.Enabled = True
                RadioBtnNewSPR.Enabled = True
                cmbNumberSpravki.Enabled = True
                tbD_PRED.Enabled = True
                tbD_PRED_BANK.Enabled = True
                tbD_ACCEPT.Enabled = True
                tbNPP.Enabled = True
                tbNPP_First.Enabled = True
                tbNPP_Last.Enabled = True
                tbDOLUpolnomB.Enabled = True
                cmbFIOUpolnomB.Enabled = True
                tbDOLUpolnomR1.Enabled = True
                cmbFIOUpolnomR1.Enabled = True
                tbDOLUpolnomR2.Enabled = True
                cmbFIOUpolnomR2.Enabled = True

                cmbNumberSpravki.Items.Clear()
                ' Lists the certificate numbers for this passport. It must run after
                ' gCurID_PS_ID_Saved has been set above.
                FillcmbSPR(gCurID_PS_ID_Saved)
                cmbNumberSpravki.SelectedIndex = -1
                cmbNumberSpravki.Text = ""
                tbD_PRED.Text = ""
                tbD_PRED_BANK.Text = ""
                tbD_ACCEPT.Text = ""
                tbNPP.Text = ""
                tbNPP_First.Text = ""
                tbNPP_Last.Text = ""
                tbDOLUpolnomB.Text = ""
                cmbFIOUpolnomB.SelectedIndex = -1
                cmbFIOUpolnomB.Text = ""
                tbDOLUpolnomR1.Text = ""
                cmbFIOUpolnomR1.SelectedIndex = -1
                cmbFIOUpolnomR1.Text = ""
                tbDOLUpolnomR2.Text = ""
                cmbFIOUpolnomR2.SelectedIndex = -1
                cmbFIOUpolnomR2.Text = ""


            End If
        Else
            ' With no passport selected, the passport controls are unlocked; loading a certificate
            ' locks them. All certificate fields are cleared and disabled.
            cmbPS.Enabled = True
            btnFindPS.Enabled = True
            BtnClrPS.Enabled = True
            gCurID_PS_ID_Saved = 0
            cmbNumberSpravki.Items.Clear()
            cmbNumberSpravki.Text = ""
            tbD_PRED.Text = ""
            tbD_PRED_BANK.Text = ""
            tbD_ACCEPT.Text = ""
            tbNPP.Text = ""
            tbNPP_First.Text = ""
            tbNPP_Last.Text = ""
            tbDOLUpolnomB.Text = ""
            cmbFIOUpolnomB.SelectedIndex = -1
            cmbFIOUpolnomB.Text = ""
            tbDOLUpolnomR1.Text = ""
            cmbFIOUpolnomR1.SelectedIndex = -1
            cmbFIOUpolnomR1.Text = ""
            tbDOLUpolnomR2.Text = ""
            cmbFIOUpolnomR2.SelectedIndex = -1
            cmbFIOUpolnomR2.Text = ""
            cmbTYPE.SelectedIndex = -1
            cmbTYPE.Enabled = False
            tbN_PS_DR.Text = ""
            tbD_CLOSE_DR.Text = ""
            tbKONTR_SROK_PS.Text = ""
            RadioBtnOldSPR.Enabled = False
            RadioBtnNewSPR.Enabled = False
            cmbNumberSpravki.Enabled = False
            tbD_PRED.Enabled = False
            tbD_PRED_BANK.Enabled = False
            tbD_ACCEPT.Enabled = False
            tbNPP.Enabled = False
            tbNPP_First.Enabled = False
            tbNPP_Last.Enabled = False
            tbDOLUpolnomB.Enabled = False
            cmbFIOUpolnomB.Enabled = False
            tbDOLUpolnomR1.Enabled = False
            cmbFIOUpolnomR1.Enabled = False
            tbDOLUpolnomR2.Enabled = False
            cmbFIOUpolnomR2.Enabled = False

        End If

        ' Runs on both branches, after the passport state has been updated.
        FillCmbKODD()

    End Sub

    Private Sub cmbPS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPS.KeyPress
        ' Swallows the Enter character so it is not typed into the combo. KeyDown has already
        ' moved focus on.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbPS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPS.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus to the next control in tab order, wrapping around if needed.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbPS_LostFocus(sender As Object, e As EventArgs) Handles cmbPS.LostFocus
        ' Clearing the text also clears the index, which raises SelectedIndexChanged and resets
        ' the passport section.
        If cmbPS.Text.Trim.Length = 0 Then
            cmbPS.SelectedIndex = -1
        End If
    End Sub

#End Region

#Region "Spravka_confirm_Glav"

    Private Sub cmbNumberSpravki_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNumberSpravki.SelectedIndexChanged
        Fill_Inf_SPR_From_cmbNumberSpravki()
    End Sub

    ''' <summary>
    ''' Loads the certificate header for the selected number and the current passport, or clears the
    ''' certificate fields.
    ''' </summary>
    Private Sub Fill_Inf_SPR_From_cmbNumberSpravki()

        Dim DT_SPR_CONFIRM_HEADER As DataTable
        If cmbNumberSpravki.SelectedIndex >= 0 And cmbNumberSpravki.Text.Trim.Length > 0 Then

            Try
                ' The number must parse as a positive integer. For example, "abc" makes CInt throw
                ' and "0" fails the check, and both show the same message and return focus to the
                ' combo.
                If CInt(cmbNumberSpravki.Text.Trim) <= 0 Then
                    BCCAS.Message.Information("Некорректное значение номера Cправки о подтверждающих документах.", Text)
                    cmbNumberSpravki.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
                BCCAS.Message.Information("Некорректное значение номера Cправки о подтверждающих документах.", Text)
                cmbNumberSpravki.Focus()
                Exit Sub
            End Try

            ' gCurID_PS_ID_Saved must already hold the passport set by Fill_Inf_PS_From_cmbPS.
            DT_SPR_CONFIRM_HEADER = ReadSprConfirmHeader(_resident_id, gCurID_PS_ID_Saved, CInt(cmbNumberSpravki.Text.Trim))
            If Not DT_SPR_CONFIRM_HEADER Is Nothing AndAlso DT_SPR_CONFIRM_HEADER.Rows.Count > 0 Then
                tbD_PRED.Text = If(Not IsDBNull(DT_SPR_CONFIRM_HEADER.Rows(0)("D_PRED")), Format(DT_SPR_CONFIRM_HEADER.Rows(0)("D_PRED"), "dd.MM.yyyy"), "")

                tbD_PRED_BANK.Text = If(Not IsDBNull(DT_SPR_CONFIRM_HEADER.Rows(0)("D_PRED_BANK")), Format(DT_SPR_CONFIRM_HEADER.Rows(0)("D_PRED_BANK"), "dd.MM.yyyy"), "")

                tbD_ACCEPT.Text = If(Not IsDBNull(DT_SPR_CONFIRM_HEADER.Rows(0)("D_ACCEPT")), Format(DT_SPR_CONFIRM_HEADER.Rows(0)("D_ACCEPT"), "dd.MM.yyyy"), "")


                ' NPP is cleared while the first and last NPP come from the header.
                ' cmbNumberSpravki_Validated restores NPP after this runs.
                tbNPP.Text = ""
                tbNPP_First.Text = DT_SPR_CONFIRM_HEADER.Rows(0)("NPP_FIRST").ToString
                tbNPP_Last.Text = DT_SPR_CONFIRM_HEADER.Rows(0)("NPP_LAST").ToString

                cmbFIOUpolnomB.Text = DT_SPR_CONFIRM_HEADER.Rows(0)("FIO_BANK").ToString()
                tbDOLUpolnomB.Text = DT_SPR_CONFIRM_HEADER.Rows(0)("DOL_BANK").ToString()

                cmbFIOUpolnomR1.Text = DT_SPR_CONFIRM_HEADER.Rows(0)("FIO_RES_1").ToString()
                tbDOLUpolnomR1.Text = DT_SPR_CONFIRM_HEADER.Rows(0)("DOL_RES_1").ToString()

                cmbFIOUpolnomR2.Text = DT_SPR_CONFIRM_HEADER.Rows(0)("FIO_RES_2").ToString()
                tbDOLUpolnomR2.Text = DT_SPR_CONFIRM_HEADER.Rows(0)("DOL_RES_2").ToString()

                tbSPR_GUID.Text = DT_SPR_CONFIRM_HEADER.Rows(0)("SPR_GUID").ToString
                tbSPR_GUID.Enabled = True

                'Информация о Корректировке Справки 
                If DT_SPR_CONFIRM_HEADER.Rows(0)("PRIZ_138").ToString = "1" Then
                    gbKOR_SPR.Visible = True
                    PR_KOR_SPR_Visible = True
                    chkKOR_SPR.Checked = Not IsDBNull(DT_SPR_CONFIRM_HEADER.Rows(0)("KOR"))
                    tbN_KOR_SPR.Text = DT_SPR_CONFIRM_HEADER.Rows(0)("N_KOR").ToString
                Else
                    gbKOR_SPR.Visible = False
                    PR_KOR_SPR_Visible = False
                    chkKOR_SPR.Checked = False
                    tbN_KOR_SPR.Text = ""
                End If

                ' Once a certificate is loaded, the passport and PRIZ_138 controls are locked, so
                ' the passport cannot change under it. The no-passport branch of
                ' Fill_Inf_PS_From_cmbPS unlocks them again.
                cmbPRIZ_138.Enabled = False
                cmbPS.Enabled = False
                btnFindPS.Enabled = False
                BtnClrPS.Enabled = False

            Else
                ' When no header is found, the fields are cleared but the GUID box stays enabled.
                ' The outer no-selection branch disables it.
                BCCAS.Message.Information("Информация справки о ПД не найдена в базе данных.", "")
                cmbNumberSpravki.Text = ""
                tbD_PRED.Text = ""
                tbD_PRED_BANK.Text = ""
                tbD_ACCEPT.Text = ""
                tbNPP.Text = ""
                tbNPP_First.Text = ""
                tbNPP_Last.Text = ""
                tbDOLUpolnomB.Text = ""
                cmbFIOUpolnomB.SelectedIndex = -1
                cmbFIOUpolnomB.Text = ""
                tbDOLUpolnomR1.Text = ""
                cmbFIOUpolnomR1.SelectedIndex = -1
                cmbFIOUpolnomR1.Text = ""
                tbDOLUpolnomR2.Text = ""
                cmbFIOUpolnomR2.SelectedIndex = -1
                cmbFIOUpolnomR2.Text = ""

                'Информация о Корректировке Справки 
                gbKOR_SPR.Visible = False
                PR_KOR_SPR_Visible = False
                chkKOR_SPR.Checked = False
                tbN_KOR_SPR.Text = ""

                tbSPR_GUID.Text = ""
                tbSPR_GUID.Enabled = True
            End If
        Else
            cmbNumberSpravki.Text = ""
            tbD_PRED.Text = ""
            tbD_PRED_BANK.Text = ""
            tbD_ACCEPT.Text = ""
            tbNPP.Text = ""
            tbNPP_First.Text = ""
            tbNPP_Last.Text = ""
            tbDOLUpolnomB.Text = ""
            cmbFIOUpolnomB.SelectedIndex = -1
            cmbFIOUpolnomB.Text = ""
            tbDOLUpolnomR1.Text = ""
            cmbFIOUpolnomR1.SelectedIndex = -1
            cmbFIOUpolnomR1.Text = ""
            tbDOLUpolnomR2.Text = ""
            cmbFIOUpolnomR2.SelectedIndex = -1
            cmbFIOUpolnomR2.Text = ""

            'Информация о Корректировке Справки 
            gbKOR_SPR.Visible = False
            PR_KOR_SPR_Visible = False
            chkKOR_SPR.Checked = False
            tbN_KOR_SPR.Text = ""

            tbSPR_GUID.Text = ""
            tbSPR_GUID.Enabled = False
        End If
    End Sub

    Private Sub cmbNumberSpravki_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNumberSpravki.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' Enter jumps straight to the submission date field.
            tbD_PRED.Focus()
        End If
    End Sub

    Private Sub cmbNumberSpravki_LostFocus(sender As Object, e As EventArgs) Handles cmbNumberSpravki.LostFocus
        If cmbNumberSpravki.Text.Trim.Length = 0 Then
            cmbNumberSpravki.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbNumberSpravki_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbNumberSpravki.KeyPress
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Matches typed text to a list entry and selects it. This raises SelectedIndexChanged and
    ''' reloads the header, so the NPP value is saved before and put back after.
    ''' </summary>
    Private Sub cmbNumberSpravki_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbNumberSpravki.Validated
        Dim intCmbIndex As Integer = -1
        Dim strTempString As String = ""

        'Поиск индекса значения cmbNumberSpravki.Text в ComboBox
        'Set value for the index
        If cmbNumberSpravki.Text.Trim.Length > 0 Then
            'Find a string in a ComboBox
            intCmbIndex = cmbNumberSpravki.FindStringExact(cmbNumberSpravki.Text.Trim)


            If intCmbIndex >= 0 Then
                strTempString = tbNPP.Text.Trim

                'Select the specified index 
                If intCmbIndex <> cmbNumberSpravki.SelectedIndex Then
                    cmbNumberSpravki.SelectedIndex = intCmbIndex
                End If

                ' The literal text "NULL" in NPP, in any case, is treated as empty.
                If (strTempString.Trim.ToUpper = "NULL") Then
                    tbNPP.Text = ""
                Else
                    tbNPP.Text = strTempString
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Starting a new certificate clears the loaded one and asks the database for the next free
    ''' number for the current passport.
    ''' </summary>
    Private Sub RadioBtnNewSPR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioBtnNewSPR.CheckedChanged
        If RadioBtnNewSPR.Checked = True Then
            cmbNumberSpravki.Text = ""
            tbD_PRED.Text = ""
            tbD_PRED_BANK.Text = ""
            tbD_ACCEPT.Text = ""
            tbNPP.Text = ""
            tbNPP_First.Text = ""
            tbNPP_Last.Text = ""
            tbDOLUpolnomB.Text = ""
            cmbFIOUpolnomB.SelectedIndex = -1
            cmbFIOUpolnomB.Text = ""
            tbDOLUpolnomR1.Text = ""
            cmbFIOUpolnomR1.SelectedIndex = -1
            cmbFIOUpolnomR1.Text = ""
            tbDOLUpolnomR2.Text = ""
            cmbFIOUpolnomR2.SelectedIndex = -1
            cmbFIOUpolnomR2.Text = ""

            'Информация о Корректировке Справки 
            gbKOR_SPR.Visible = False
            PR_KOR_SPR_Visible = False
            chkKOR_SPR.Checked = False
            tbN_KOR_SPR.Text = ""

            tbSPR_GUID.Text = ""

            Read_Next_SPR_ID(_resident_id, gCurID_PS_ID_Saved)

            ' Set again here because Read_Next_SPR_ID returns without touching NPP when its inputs
            ' are not positive or when the read fails.
            tbNPP.Text = "1"
        End If
    End Sub

    ''' <summary>
    ''' Writes the next free certificate number into cmbNumberSpravki.Text only. SelectedIndex is
    ''' not changed, so the header is not loaded.
    ''' </summary>
    Private Sub Read_Next_SPR_ID(ByVal intNewRESIDENT_ID As Integer, ByVal intNewPS_ID As Integer)
        ' With no resident or passport (0), nothing is read and the number stays blank.
        If intNewRESIDENT_ID > 0 And intNewPS_ID > 0 Then
            Dim ds As New DataSet
            Dim cmd As SqlDataAdapter
            Try
                ' @SPR_ID is passed as the constant 0 inside the command text, and only the bank,
                ' resident and passport are bound.
                cmd = New SqlDataAdapter("EXECUTE SPR_CONFIRM_SELECT_NEXT_SPR_ID  @BANK_ID     = @BANK_ID,  @RESIDENT_ID = @RESIDENT_ID,  @PS_ID       = @PS_ID,  @SPR_ID      = 0 ", gConString)
                cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
                cmd.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", intNewRESIDENT_ID)
                cmd.SelectCommand.Parameters.AddWithValue("@PS_ID", intNewPS_ID)
                cmd.SelectCommand.CommandTimeout = gCommandTimeout
                cmd.Fill(ds)

                If ds.Tables(0).Rows.Count > 0 Then
                    cmbNumberSpravki.Text = ds.Tables(0).Rows(0)("SPR_ID").ToString.Trim
                    tbNPP.Text = "1"
                Else
                    MsgError("Не удалось определить следующий свободный номер Справки о подтверждающих документах.", Text)
                    Exit Sub
                End If

            Catch eSQL As Exception
                MsgError("Ошибка при выполнении хранимой процедуры SPR_CONFIRM_SELECT_NEXT_SPR_ID." & vbCrLf & eSQL.Message.ToString, Text)
                Exit Sub
            Finally
                ' Closes the shared connection on every exit path, the same way as in
                ' Read_DOGOVOR.
                gConString.Close()
            End Try
        End If
    End Sub

#End Region

End Class
