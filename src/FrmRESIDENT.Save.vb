' Saves the client record edited on this form by calling a stored procedure: RESIDENTS_INSERT when
' adding and RESIDENTS_UPDATE otherwise. Save first asks Check() to validate the form. It then
' builds the procedure parameters from the controls. Some groups of parameters are sent only when
' the client type or a control's Enabled state allows them. The procedure's return value decides
' what happens next. On 0, the form reads back the output parameters and refreshes the MDI list.
' On 10, it reads the names of the failing parameter and message, and takes the user to the
' matching control. Any other code is reported as unhandled.
Imports BCCAS
Imports BCCAS.Security
Partial Public Class FrmRESIDENT
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Nothing is sent and no message is shown here when Check() returns False, so all user-facing
    ''' validation before the call lives in Check().
    ''' </summary>
    Private Sub Save()
        If Check() Then
            ' The same parameter set feeds both procedures, and _userOperation selects which one
            ' runs. Only @RESIDENT_ID differs in direction between the two.
            Dim cmd = Current.Sql.NewSqlCommand(If(_userOperation = Action.Add, "RESIDENTS_INSERT", "RESIDENTS_UPDATE"), CommandType.StoredProcedure)
            ' typeOSB is "" when no type is selected, and it drives the two optional groups below.
            ' Example: "F" skips the registration group and sends the personal group. "I" or "P"
            ' sends both groups. "" sends only the registration group.
            Dim typeOSB As String = If(cmbTYPE.SelectedIndex = -1, "", cmbTYPE.SelectedValue)
            Dim ExecuteInfo As ExecuteInfo
            With cmd.Parameters
                .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                ' @TELEX is InputOutput with size 40, so the procedure can return a changed value.
                ' That value is copied back into tbTELEX after a successful save.
                .Add(New SqlClient.SqlParameter("@TELEX", SqlDbType.VarChar, 40) With {.Value = tbTELEX.Text, .Direction = ParameterDirection.InputOutput})
                ' The id is an output when adding, so the procedure supplies the new key. When
                ' editing it is an input carrying the existing _residentID. Either way it is read
                ' back into _residentID on success.
                If _userOperation = Action.Add Then
                    cmd.Parameters.Add("@RESIDENT_ID", SqlDbType.Int).Direction = ParameterDirection.Output
                Else
                    cmd.Parameters.AddWithValue("@RESIDENT_ID", _residentID)
                End If
                .AddWithValue("@TYPE", cmbTYPE.SelectedValue)
                .AddWithValue("@PR_REZ", cmbPR_REZ.SelectedValue)
                ' Both a disabled combo and a SelectedIndex of 0 or less send DBNull rather than a
                ' value. "And" is not short-circuiting, so both conditions are always evaluated.
                .AddWithValue("@VID_ID", If(cmbVID.Enabled And cmbVID.SelectedIndex > 0, cmbVID.SelectedValue, DBNull.Value))
                .AddWithValue("@FLP_PRIZ", If(cmbFLP_PRIZ.Enabled And cmbFLP_PRIZ.SelectedIndex > 0, cmbFLP_PRIZ.SelectedValue, DBNull.Value))
                .AddWithValue("@NAMER", tbNAMER.Text)
                .AddWithValue("@NAMER_S", tbNAMER_S.Text)
                .AddWithValue("@NAMER_B", tbNAMER_B.Text)
                .AddWithValue("@INN", tbINN.Text)
                ' Disabled text fields send an empty string, not DBNull, so the procedure receives
                ' "" for KPP, KIO and OKPOR in that case.
                .AddWithValue("@KPP", If(tbKPP.Enabled, tbKPP.Text, ""))
                .AddWithValue("@KIO", If(tbKIO.Enabled, tbKIO.Text, ""))
                .AddWithValue("@OKPOR", If(tbOKPOR.Enabled, tbOKPOR.Text, ""))
                ' The country code is taken from the combo's visible Text, not its SelectedValue,
                ' and the same holds for LIVE_KSTR and both OKATO combos.
                .AddWithValue("@KSTR", cmbKSTR.Text)
                ' The registration group (DGREG, OGRN, DGR, PLACE_GREG) is left out of the call
                ' entirely when the type is "F". It is not sent as null.
                If typeOSB <> "F" Then
                    ' Empty date text becomes DBNull. Otherwise the dd.MM.yyyy text is converted
                    ' to a date before it is sent, and the same pattern repeats for every date
                    ' field below.
                    .AddWithValue("@DGREG", If(dateDGREG.Text <> "", Convert_DDdotMMdotYYYY_To_Date(dateDGREG.Text), DBNull.Value))
                    .AddWithValue("@OGRN", tbOGRN.Text)
                    .AddWithValue("@DGR", If(dateDGR.Text <> "", Convert_DDdotMMdotYYYY_To_Date(dateDGR.Text), DBNull.Value))
                    .AddWithValue("@PLACE_GREG", If(tbPLACE_GREG.Enabled, tbPLACE_GREG.Text, ""))
                End If
                .AddWithValue("@TEL", tbTEL.Text)
                .AddWithValue("@FAX", tbFAX.Text)
                .AddWithValue("@E_MAIL", tbE_MAIL.Text)
                If typeOSB = "F" Or typeOSB = "I" Or typeOSB = "P" Then
                    .AddWithValue("@FIO_F", tbFIO_F.Text)
                    .AddWithValue("@FIO_I", tbFIO_I.Text)
                    .AddWithValue("@FIO_O", tbFIO_O.Text)
                    .AddWithValue("@D_ROGD", If(dateD_ROGD.Text <> "", Convert_DDdotMMdotYYYY_To_Date(dateD_ROGD.Text), DBNull.Value))
                    .AddWithValue("@PLACE_ROGD", tbPLACE_ROGD.Text)
                    ' As with the combos above, an index of 0 or less sends DBNull for the
                    ' document type.
                    .AddWithValue("@ID_TYPE", If(cmbID_TYPE.SelectedIndex > 0, cmbID_TYPE.SelectedValue, DBNull.Value))
                    .AddWithValue("@ID_SERIA", tbID_SERIA.Text)
                    .AddWithValue("@ID_NUMBER", tbID_NUMBER.Text)
                    .AddWithValue("@ID_DATE", If(dateID_DATE.Text <> "", Convert_DDdotMMdotYYYY_To_Date(dateID_DATE.Text), DBNull.Value))
                    .AddWithValue("@ID_PLACE", tbID_PLACE.Text)
                    .AddWithValue("@ID_PLACE_KOD", tbID_PLACE_KOD.Text)
                    ' The RF document and card fields are added only while groupRF is enabled.
                    ' When it is disabled, these parameters are omitted from the call rather than
                    ' sent as empty.
                    If groupRF.Enabled Then
                        .AddWithValue("@RF_ID_TYPE", If(cmbRF_ID_TYPE.SelectedIndex > 0, cmbRF_ID_TYPE.SelectedValue, DBNull.Value))
                        .AddWithValue("@RF_ID_SERIA", tbRF_ID_SERIA.Text)
                        .AddWithValue("@RF_ID_NUMBER", tbRF_ID_NUMBER.Text)
                        .AddWithValue("@RF_ID_D_BEGIN", If(dateRF_ID_D_BEGIN.Text <> "", Convert_DDdotMMdotYYYY_To_Date(dateRF_ID_D_BEGIN.Text), DBNull.Value))
                        .AddWithValue("@RF_ID_D_END", If(dateRF_ID_D_END.Text <> "", Convert_DDdotMMdotYYYY_To_Date(dateRF_ID_D_END.Text), DBNull.Value))
                        .AddWithValue("@RF_MCARD_NUMBER", tbRF_MCARD_NUMBER.Text)
                        .AddWithValue("@RF_MCARD_D_BEGIN", If(dateRF_MCARD_D_BEGIN.Text <> "", Convert_DDdotMMdotYYYY_To_Date(dateRF_MCARD_D_BEGIN.Text), DBNull.Value))
                        .AddWithValue("@RF_MCARD_D_END", If(dateRF_MCARD_D_END.Text <> "", Convert_DDdotMMdotYYYY_To_Date(dateRF_MCARD_D_END.Text), DBNull.Value))
                    End If
                End If
                ' OKATO and SUB travel together and are omitted when cmbOKATO is disabled, while
                ' the rest of the address is always sent.
                If cmbOKATO.Enabled Then
                    .AddWithValue("@OKATO", cmbOKATO.Text)
                    .AddWithValue("@SUB", tbSUB.Text)
                End If
                .AddWithValue("@REGION", tbREGION.Text)
                .AddWithValue("@CITY", tbCITY.Text)
                .AddWithValue("@PUNKT", tbPUNKT.Text)
                .AddWithValue("@STREET", tbSTREET.Text)
                .AddWithValue("@HOUSE", tbHOUSE.Text)
                .AddWithValue("@KORPUS", tbKORPUS.Text)
                .AddWithValue("@OFFICE", tbOFFICE.Text)
                .AddWithValue("@INDEX", tbINDEX.Text)
                .AddWithValue("@ADRESS", tbADRESS.Text)
                .AddWithValue("@LIVE_KSTR", cmbLIVE_KSTR.Text)
                ' Same rule as the registered address: LIVE_OKATO and LIVE_SUB are omitted when
                ' cmbLIVE_OKATO is disabled.
                If cmbLIVE_OKATO.Enabled Then
                    .AddWithValue("@LIVE_OKATO", cmbLIVE_OKATO.Text)
                    .AddWithValue("@LIVE_SUB", tbLIVE_SUB.Text)
                End If
                .AddWithValue("@LIVE_REGION", tbLIVE_REGION.Text)
                .AddWithValue("@LIVE_CITY", tbLIVE_CITY.Text)
                .AddWithValue("@LIVE_PUNKT", tbLIVE_PUNKT.Text)
                .AddWithValue("@LIVE_STREET", tbLIVE_STREET.Text)
                .AddWithValue("@LIVE_HOUSE", tbLIVE_HOUSE.Text)
                .AddWithValue("@LIVE_KORPUS", tbLIVE_KORPUS.Text)
                .AddWithValue("@LIVE_OFFICE", tbLIVE_OFFICE.Text)
                .AddWithValue("@LIVE_INDEX", tbLIVE_INDEX.Text)
                .AddWithValue("@LIVE_ADRESS", tbLIVE_ADRESS.Text)
                .AddWithValue("@DREG_BANK", If(dateDREG_BANK.Text <> "", Convert_DDdotMMdotYYYY_To_Date(dateDREG_BANK.Text), DBNull.Value))
                .AddWithValue("@NSET", tbNSET.Text)
                .AddWithValue("@SERVICE_OFFICE", tbSERVICE_OFFICE.Text)
                .AddWithValue("@FIO_OPER1", tbFIO_OPER1.Text)
                .AddWithValue("@FIO_OPER2", tbFIO_OPER2.Text)
                .AddWithValue("@PRIM", tbPRIM.Text)
                ' The two check boxes are sent as "*" when checked and DBNull when not. Note that
                ' cbCHECK231P feeds the parameter named @CHECK321P.
                .AddWithValue("@PR_LIST_U771", If(cbPR_LIST_U771.Checked = False, DBNull.Value, "*"))
                .AddWithValue("@CHECK321P", If(cbCHECK231P.Checked = False, DBNull.Value, "*"))
                .AddWithValue("@PATH_TO_SELNEZO", tbPATH_TO_SELNEZO.Text)
                ' The current user's UID is passed with every save, both insert and update.
                .AddWithValue("@UID", Current.User.UID)
            End With
            ' The error outputs are added after the With block. Size -1 makes @ERROR_MSG an
            ' NVarChar(max). @ERROR_PARAM is limited to 128 characters and carries a parameter
            ' name without the "@".
            cmd.Parameters.Add("@ERROR_MSG", SqlDbType.NVarChar, -1).Direction = ParameterDirection.Output
            cmd.Parameters.Add("@ERROR_PARAM", SqlDbType.NVarChar, 128).Direction = ParameterDirection.Output
            ExecuteInfo = Sql.ExecuteCommand(cmd)

            ' A True Status is treated as a failed execution and reported with ExecuteInfo.Error.
            ' The return value and output parameters are not examined in that branch.
            If ExecuteInfo.Status Then
                Message.Error("Ошибка при " & If(_userOperation = Action.Add, "добавлении", "изменении") &
                              " сведений о Клиенте Банка.", ExecuteInfo.Error, Me.Text)
            Else
                ' Return codes handled: 0 is success, 10 is a rejected value described by the two
                ' error outputs, and anything else is shown as an unhandled code.
                Select Case ExecuteInfo.ReturnValue
                    Case 0 'если все ок.
                        ' After an insert, this picks up the key generated by the procedure. After
                        ' an update, it reads back the same id that was passed in.
                        _residentID = cmd.Parameters("@RESIDENT_ID").Value
                        tbTELEX.Text = cmd.Parameters("@TELEX").Value.ToString
                        If _userOperation = Action.Add Then
                            ' A new client is added to the MDI Residents list under its new id,
                            ' and the form then closes. Nothing on the form is used after Close.
                            MDI.AddDocument(MDI.MDIForm.Residents, Nothing, Nothing, _residentID, Nothing, Nothing, Nothing,
                                            Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing,
                                            Nothing, Nothing, Nothing, Nothing)
                            Message.Information("Клиент Банка добавлен в базу данных.", Me.Text)
                            Close()
                        Else
                            ' An edit keeps the form open. It refreshes the Residents list and
                            ' re-enables the UK buttons so the user can continue.
                            MDI.EditDocument(MDI.MDIForm.Residents)
                            Message.Information("Изменения внесены в базу данных.", Me.Text)
                            EnableButtonsToUK()
                        End If
                    Case 10
                        ' ERROR_MSG is the text shown to the user, and ERROR_PARAM names the field
                        ' it concerns. Both are read only for return code 10.
                        Dim ERROR_MSG As String = cmd.Parameters("@ERROR_MSG").Value.ToString
                        Dim ERROR_PARAM As String = cmd.Parameters("@ERROR_PARAM").Value.ToString
                        Dim cntrlToFocus As Control = Nothing
                        ' The parameter name is mapped to the control that supplied it. "BANK_ID"
                        ' and "" map to no control because neither has a field on the form. Any
                        ' other unlisted name, including PR_LIST_U771, shows an extra error first
                        ' and leaves no control to highlight.
                        Select Case ERROR_PARAM
                            Case "BANK_ID"
                                cntrlToFocus = Nothing
                            Case "TYPE"
                                cntrlToFocus = cmbTYPE
                            Case "PR_REZ"
                                cntrlToFocus = cmbPR_REZ
                            Case "VID_ID"
                                cntrlToFocus = cmbVID
                            Case "FLP_PRIZ"
                                cntrlToFocus = cmbFLP_PRIZ
                            Case "NAMER"
                                cntrlToFocus = tbNAMER
                            Case "NAMER_S"
                                cntrlToFocus = tbNAMER_S
                            Case "NAMER_B"
                                cntrlToFocus = tbNAMER_B
                            Case "INN"
                                cntrlToFocus = tbINN
                            Case "KPP"
                                cntrlToFocus = tbKPP
                            Case "KIO"
                                cntrlToFocus = tbKIO
                            Case "OKPOR"
                                cntrlToFocus = tbOKPOR
                            Case "KSTR"
                                cntrlToFocus = cmbKSTR
                            Case "DGREG"
                                cntrlToFocus = dateDGREG
                            Case "OGRN"
                                cntrlToFocus = tbOGRN
                            Case "DGR"
                                cntrlToFocus = dateDGR
                            Case "PLACE_GREG"
                                cntrlToFocus = tbPLACE_GREG
                            Case "TEL"
                                cntrlToFocus = tbTEL
                            Case "FAX"
                                cntrlToFocus = tbFAX
                            Case "E_MAIL"
                                cntrlToFocus = tbE_MAIL
                            Case "FIO_F"
                                cntrlToFocus = tbFIO_F
                            Case "FIO_I"
                                cntrlToFocus = tbFIO_I
                            Case "FIO_O"
                                cntrlToFocus = tbFIO_O
                            Case "D_ROGD"
                                cntrlToFocus = dateD_ROGD
                            Case "PLACE_ROGD"
                                cntrlToFocus = tbPLACE_ROGD
                            Case "ID_TYPE"
                                cntrlToFocus = cmbID_TYPE
                            Case "ID_SERIA"
                                cntrlToFocus = tbID_SERIA
                            Case "ID_NUMBER"
                                cntrlToFocus = tbID_NUMBER
                            Case "ID_DATE"
                                cntrlToFocus = dateID_DATE
                            Case "ID_PLACE"
                                cntrlToFocus = tbID_PLACE
                            Case "ID_PLACE_KOD"
                                cntrlToFocus = tbID_PLACE_KOD
                            Case "RF_ID_TYPE"
                                cntrlToFocus = cmbRF_ID_TYPE
                            Case "RF_ID_SERIA"
                                cntrlToFocus = tbRF_ID_SERIA
                            Case "RF_ID_NUMBER"
                                cntrlToFocus = tbRF_ID_NUMBER
                            Case "RF_ID_D_BEGIN"
                                cntrlToFocus = dateRF_ID_D_BEGIN
                            Case "RF_ID_D_END"
                                cntrlToFocus = dateRF_ID_D_END
                            Case "RF_MCARD_NUMBER"
                                cntrlToFocus = tbRF_MCARD_NUMBER
                            Case "RF_MCARD_D_BEGIN"
                                cntrlToFocus = dateRF_MCARD_D_BEGIN
                            Case "RF_MCARD_D_END"
                                cntrlToFocus = dateRF_MCARD_D_END
                            Case "OKATO"
                                cntrlToFocus = cmbOKATO
                            Case "SUB"
                                cntrlToFocus = tbSUB
                            Case "REGION"
                                cntrlToFocus = tbREGION
                            Case "CITY"
                                cntrlToFocus = tbCITY
                            Case "PUNKT"
                                cntrlToFocus = tbPUNKT
                            Case "STREET"
                                cntrlToFocus = tbSTREET
                            Case "HOUSE"
                                cntrlToFocus = tbHOUSE
                            Case "KORPUS"
                                cntrlToFocus = tbKORPUS
                            Case "OFFICE"
                                cntrlToFocus = tbOFFICE
                            Case "INDEX"
                                cntrlToFocus = tbINDEX
                            Case "ADRESS"
                                cntrlToFocus = tbADRESS
                            Case "LIVE_KSTR"
                                cntrlToFocus = cmbLIVE_KSTR
                            Case "LIVE_OKATO"
                                cntrlToFocus = cmbLIVE_OKATO
                            Case "LIVE_SUB"
                                cntrlToFocus = tbLIVE_SUB
                            Case "LIVE_REGION"
                                cntrlToFocus = tbLIVE_REGION
                            Case "LIVE_CITY"
                                cntrlToFocus = tbLIVE_CITY
                            Case "LIVE_PUNKT"
                                cntrlToFocus = tbLIVE_PUNKT
                            Case "LIVE_STREET"
                                cntrlToFocus = tbLIVE_STREET
                            Case "LIVE_HOUSE"
                                cntrlToFocus = tbLIVE_HOUSE
                            Case "LIVE_KORPUS"
                                cntrlToFocus = tbLIVE_KORPUS
                            Case "LIVE_OFFICE"
                                cntrlToFocus = tbLIVE_OFFICE
                            Case "LIVE_INDEX"
                                cntrlToFocus = tbLIVE_INDEX
                            Case "LIVE_ADRESS"
                                cntrlToFocus = tbLIVE_ADRESS
                            ' TELEX is mapped here as well, even though it is sent before the id
                            ' parameter.
                            Case "TELEX"
                                cntrlToFocus = tbTELEX
                            Case "DREG_BANK"
                                cntrlToFocus = dateDREG_BANK
                            Case "NSET"
                                cntrlToFocus = tbNSET
                            Case "SERVICE_OFFICE"
                                cntrlToFocus = tbSERVICE_OFFICE
                            Case "FIO_OPER1"
                                cntrlToFocus = tbFIO_OPER1
                            Case "FIO_OPER2"
                                cntrlToFocus = tbFIO_OPER2
                            Case "PRIM"
                                cntrlToFocus = tbPRIM
                            ' The parameter name CHECK321P maps to the check box named
                            ' cbCHECK231P.
                            Case "CHECK321P"
                                cntrlToFocus = cbCHECK231P
                            Case "PATH_TO_SELNEZO"
                                cntrlToFocus = tbPATH_TO_SELNEZO
                            Case ""
                                cntrlToFocus = Nothing
                            Case Else
                                Message.Error("Неизвестный параметр: " & ERROR_PARAM, Me.Text)
                        End Select
                        ' The control's tab is brought to the front and its text is turned red
                        ' before the warning, so the faulty field is visible while the message is
                        ' shown.
                        If cntrlToFocus IsNot Nothing Then
                            VK.SelectTabByControl(tabsResident, cntrlToFocus)
                            cntrlToFocus.ForeColor = Color.Red
                        End If
                        ' The warning is shown in every code-10 case, whether or not a control was
                        ' found, with a period appended to the procedure's message.
                        Message.Warning(ERROR_MSG & ".", Me.Text)
                        ' After the warning returns, the color is reset to black and the control's
                        ' text is selected, so the user can retype it straight away.
                        If cntrlToFocus IsNot Nothing Then
                            cntrlToFocus.ForeColor = Color.Black
                            VK.SelectTextInControl(cntrlToFocus)
                        End If
                    Case Else
                        ' Any return value other than 0 or 10 is reported together with the
                        ' numeric code. No output parameters are read in this case.
                        Message.Error("Ошибка при выполнении операции. Необработанный код возврата: " & ExecuteInfo.ReturnValue & ".", Me.Text)
                End Select
            End If
        End If
    End Sub

End Class
