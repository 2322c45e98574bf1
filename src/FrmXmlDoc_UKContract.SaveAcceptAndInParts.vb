' Writes the form's header fields and four sets of detail data to the database in one transaction,
' and handles the save, accept, cancel and in-part grid buttons. Save calls dbo.XML_VBK_UPDATE,
' then the in-part, dogovor, PS_PEREVOD and PS_MOD insert procedures through one reused
' SqlCommand, and commits only when every call succeeds. The Save and Accept buttons run Check
' before Save. Accept then refuses certain contracts and hands the record to FrmXmlDoc_Move. The
' in-part grid is edited in memory through FrmXmlDoc_InPart, and nothing in it reaches the
' database until Save.
Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Security.Sql
Imports ELSANOR.cls_Utils

Partial Public Class FrmXmlDoc_UKContract
    Inherits Form

#Region " Save & Check "

#Region " Save "

    ''' <summary>
    ''' Returns True only after the whole transaction commits. On any failure the transaction is
    ''' rolled back, an error is shown and False is returned, so callers such as Accept stop there.
    ''' cbPasport_20.Tag holds the kind code as of the last successful save.
    ''' </summary>
    Private Function [Save]() As Boolean
        ' Tag is set to the selected value only after a successful commit, so the prompt repeats
        ' on every save until one succeeds. Answering No returns before any database work.
        If cbPasport_20.Tag <> cbPasport_20.SelectedValue Then
            If Message.Question(String.Format("Код вида контракта был изменен с {0} на {1}.", cbPasport_20.Tag, cbPasport_20.SelectedValue), "Вы действительно хотите изменить код?", Me.Text, True) = System.Windows.Forms.DialogResult.No Then
                Return False
            End If
        End If

        ' One command object carries all five procedures and shares one connection and
        ' transaction, so every detail insert joins the same transaction as the header update.
        Dim cmd As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.XML_VBK_UPDATE", CommandType.StoredProcedure)
        Try
            cmd.Connection.Open()
            ' The transaction is attached before the first call, so a failure in a later detail
            ' insert also undoes the header update.
            cmd.Transaction = cmd.Connection.BeginTransaction()

            With cmd.Parameters
                .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                .AddWithValue("@XML_VBK_ID", XML_VBK_ID)

                .AddWithValue("@BANK", tbBank.Text.Trim())
                ' The passport is rebuilt from five controls joined by slashes. For example, parts
                ' "A", "B" and "C", selected value 1 and item "2" give "A/B/C/1/2". These text
                ' boxes are not trimmed.
                .AddWithValue("@PASPORT", String.Format("{0}/{1}/{2}/{3}/{4}", tbPasport_1.Text, tbPasport_2.Text, tbPasport_3.Text, cbPasport_20.SelectedValue, cbPasport_22.SelectedItem.ToString))

                ' Dates go through I138_XML.IsDateExists. When it returns False the column gets
                ' NULL, otherwise the raw text is sent untrimmed.
                .AddWithValue("@DATE", If(I138_XML.IsDateExists(tbDate), CObj(tbDate.Text), DBNull.Value))

                .AddWithValue("@RESIDENT", tbResident.Text.Trim())
                ' Optional text fields follow one rule: empty or whitespace-only becomes DBNull,
                ' and anything else is sent trimmed. So "  12 " is stored as "12" and "   " as
                ' NULL.
                .AddWithValue("@SUBJECT", If(String.IsNullOrWhiteSpace(tbSubject.Text), DBNull.Value, CObj(tbSubject.Text.Trim())))
                .AddWithValue("@RAJON", If(String.IsNullOrWhiteSpace(tbRajon.Text), DBNull.Value, CObj(tbRajon.Text.Trim())))
                .AddWithValue("@GOROD", If(String.IsNullOrWhiteSpace(tbGorod.Text), DBNull.Value, CObj(tbGorod.Text.Trim())))
                .AddWithValue("@NPUNKT", If(String.IsNullOrWhiteSpace(tbNPunkt.Text), DBNull.Value, CObj(tbNPunkt.Text.Trim())))
                .AddWithValue("@ULICA", If(String.IsNullOrWhiteSpace(tbUlica.Text), DBNull.Value, CObj(tbUlica.Text.Trim())))
                .AddWithValue("@DOM", If(String.IsNullOrWhiteSpace(tbDom.Text), DBNull.Value, CObj(tbDom.Text.Trim())))
                .AddWithValue("@KORPUS", If(String.IsNullOrWhiteSpace(tbKorpus.Text), DBNull.Value, CObj(tbKorpus.Text.Trim())))
                .AddWithValue("@OFIS", If(String.IsNullOrWhiteSpace(tbOfis.Text), DBNull.Value, CObj(tbOfis.Text.Trim())))
                .AddWithValue("@REGNUM", If(String.IsNullOrWhiteSpace(tbRegNum.Text), DBNull.Value, CObj(tbRegNum.Text.Trim())))
                .AddWithValue("@REGDATE", If(I138_XML.IsDateExists(tbRegDate), CObj(tbRegDate.Text), DBNull.Value))
                .AddWithValue("@INN", If(String.IsNullOrWhiteSpace(tbInn.Text), DBNull.Value, CObj(tbInn.Text.Trim())))
                .AddWithValue("@KPP", If(String.IsNullOrWhiteSpace(tbKpp.Text), DBNull.Value, CObj(tbKpp.Text.Trim())))
                .AddWithValue("@PASPORT0", If(String.IsNullOrWhiteSpace(tbPasport0.Text), DBNull.Value, CObj(tbPasport0.Text.Trim())))

                .AddWithValue("@PRK_95", If(String.IsNullOrWhiteSpace(tbPrk85.Text), DBNull.Value, CObj(tbPrk85.Text.Trim())))
                .AddWithValue("@PERIOD_PL_181", If(String.IsNullOrWhiteSpace(tbPeriodPl.Text), DBNull.Value, CObj(tbPeriodPl.Text.Trim())))
                .AddWithValue("@PRIZNAK_L", If(String.IsNullOrWhiteSpace(tbPriznak_L.Text), DBNull.Value, CObj(tbPriznak_L.Text.Trim())))
                .AddWithValue("@RESIDENTN", If(String.IsNullOrWhiteSpace(tbP_Resident.Text), DBNull.Value, CObj(tbP_Resident.Text.Trim())))
                .AddWithValue("@SUBJECTN", If(String.IsNullOrWhiteSpace(tbP_Subject.Text), DBNull.Value, CObj(tbP_Subject.Text.Trim())))
                .AddWithValue("@RAJONN", If(String.IsNullOrWhiteSpace(tbP_Rajon.Text), DBNull.Value, CObj(tbP_Rajon.Text.Trim())))
                .AddWithValue("@GORODN", If(String.IsNullOrWhiteSpace(tbP_Gorod.Text), DBNull.Value, CObj(tbP_Gorod.Text.Trim())))
                .AddWithValue("@NPUNKTN", If(String.IsNullOrWhiteSpace(tbP_NPunkt.Text), DBNull.Value, CObj(tbP_NPunkt.Text.Trim())))
                .AddWithValue("@ULICAN", If(String.IsNullOrWhiteSpace(tbP_Ulica.Text), DBNull.Value, CObj(tbP_Ulica.Text.Trim())))
                .AddWithValue("@DOMN", If(String.IsNullOrWhiteSpace(tbP_Dom.Text), DBNull.Value, CObj(tbP_Dom.Text.Trim())))
                .AddWithValue("@KORPUSN", If(String.IsNullOrWhiteSpace(tbP_Korpus.Text), DBNull.Value, CObj(tbP_Korpus.Text.Trim())))
                .AddWithValue("@OFISN", If(String.IsNullOrWhiteSpace(tbP_Ofis.Text), DBNull.Value, CObj(tbP_Ofis.Text.Trim())))
                .AddWithValue("@REGNUMN", If(String.IsNullOrWhiteSpace(tbP_RegNum.Text), DBNull.Value, CObj(tbP_RegNum.Text.Trim())))
                .AddWithValue("@REGDATEN", If(I138_XML.IsDateExists(tbP_RegDate), CObj(tbP_RegDate.Text), DBNull.Value))
                .AddWithValue("@INNN_INN", If(String.IsNullOrWhiteSpace(tbP_Inn.Text), DBNull.Value, CObj(tbP_Inn.Text.Trim())))
                .AddWithValue("@INNN_KPP", If(String.IsNullOrWhiteSpace(tbP_Kpp.Text), DBNull.Value, CObj(tbP_Kpp.Text.Trim())))
                .AddWithValue("@DOCNUM", If(String.IsNullOrWhiteSpace(tbP_DocumentNumber.Text), DBNull.Value, CObj(tbP_DocumentNumber.Text.Trim())))
                .AddWithValue("@DOCDATE", If(I138_XML.IsDateExists(tbP_DocumentDate), CObj(tbP_DocumentDate.Text), DBNull.Value))
                .AddWithValue("@CODE_COUNTRY", If(String.IsNullOrWhiteSpace(tbP_CodeCountry.Text), DBNull.Value, CObj(tbP_CodeCountry.Text.Trim())))
                ' A selected value below zero is sent as NULL.
                .AddWithValue("@KB_PR1", If(cbKBPr1.SelectedValue >= 0, cbKBPr1.SelectedValue, DBNull.Value))
                .AddWithValue("@KB_DATE1", If(I138_XML.IsDateExists(tbKBDate1), CObj(tbKBDate1.Text), DBNull.Value))
            End With

            Dim status As ExecuteInfo = ExecuteCommand(cmd)

            ' ExecuteCommand reports failure through its status rather than by throwing, so each
            ' call is checked and turned into an exception that reaches the rollback in Catch. A
            ' nonzero return value from the update is treated as the record having been removed by
            ' another user.
            If status.Status <> ExecuteCommandStatus.ExecuteWithoutException Then Throw New Exception(status.Error.Message)
            If status.ReturnValue <> 0 Then
                Throw New Exception("Информация о данной предварительно загруженной ВБК по контракту была удалена из системы другим пользователем.")
            End If

            ' Each grid row gets its own call. Clear is needed because the command is reused, and
            ' the previous procedure's parameters would otherwise be sent too. Rows are inserted
            ' in grid order, so the Up and Down buttons decide the insert order.
            cmd.CommandText = "dbo.XML_VBK_IN_PART_INSERT"
            For Each r As DataGridViewRow In gvIN_PART.Rows
                With cmd.Parameters
                    .Clear()

                    .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                    .AddWithValue("@D101", r.Cells("D101").Value)
                    .AddWithValue("@D102", r.Cells("D102").Value)
                    .AddWithValue("@D103", r.Cells("D103").Value)
                    ' An empty PRIZ_AFFILIATED cell is sent as NULL. The other cells of the row
                    ' are passed as they are.
                    .AddWithValue("@PRIZ_AFFILIATED", If(String.IsNullOrEmpty(r.Cells("PRIZ_AFFILIATED").Value.ToString), DBNull.Value, r.Cells("PRIZ_AFFILIATED").Value))
                    .AddWithValue("@PARTNER_ID", r.Cells("PARTNER_ID").Value)


                End With
                status = ExecuteCommand(cmd)

                If status.Status <> ExecuteCommandStatus.ExecuteWithoutException Then Throw New Exception(status.Error.Message)
            Next

            ' Exactly one dogovor row is inserted per save. Unlike the header, empty text here is
            ' sent as an empty string, not NULL.
            cmd.CommandText = "dbo.XML_VBK_DOGOVOR_INSERT"
            With cmd.Parameters
                .Clear()

                .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                .AddWithValue("@D104", tbD104.Text.Trim)
                .AddWithValue("@D105", tbD105.Text.Trim)
                .AddWithValue("@D106", txtD106.Text.Trim) 'date
                .AddWithValue("@D107", cbD107.Text.Trim)
                .AddWithValue("@D108", tbD108.Text.Trim)
                .AddWithValue("@D109", tbD109.Text.Trim)
            End With


            status = ExecuteCommand(cmd)

            If status.Status <> ExecuteCommandStatus.ExecuteWithoutException Then Throw New Exception(status.Error.Message)

            cmd.CommandText = "dbo.XML_VBK_PS_PEREVOD_INSERT"
            For Each r As DataGridViewRow In gvPS_PEREVOD.Rows
                With cmd.Parameters
                    .Clear()

                    .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                    ' Grid columns D111 to D114 feed, in the same order, the parameters whose
                    ' names begin F1_D111 to F1_D114. Only D112 can become NULL.
                    .AddWithValue("@F1_D111___F2_D119", r.Cells("D111").Value)
                    .AddWithValue("@F1_D112___F2_D120", If(String.IsNullOrEmpty(r.Cells("D112").Value.ToString), DBNull.Value, r.Cells("D112").Value))
                    .AddWithValue("@F1_D113___F2_D121", r.Cells("D113").Value)
                    .AddWithValue("@F1_D114___F2_D122", r.Cells("D114").Value)
                End With
                status = ExecuteCommand(cmd)

                If status.Status <> ExecuteCommandStatus.ExecuteWithoutException Then Throw New Exception(status.Error.Message)
            Next

            cmd.CommandText = "dbo.XML_VBK_PS_MOD_INSERT"
            For Each r As DataGridViewRow In gvPS_MOD.Rows
                With cmd.Parameters
                    .Clear()

                    .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                    .AddWithValue("@F1_D115___F2_D123", r.Cells("D115").Value)
                    .AddWithValue("@F1_D116___F2_D124", r.Cells("D116").Value)
                    ' D117, D118 and TIP become NULL when their text is empty, while D115 and D116
                    ' are passed unchanged.
                    .AddWithValue("@F1_D117___F2_D125", If(String.IsNullOrEmpty(r.Cells("D117").Value.ToString), DBNull.Value, r.Cells("D117").Value))
                    .AddWithValue("@F1_D118___F2_D126", If(String.IsNullOrEmpty(r.Cells("D118").Value.ToString), DBNull.Value, r.Cells("D118").Value))
                    'Изменено 04.03.2020 в соответствии с изменениями в инструкции 181-И (Указание ЦБ № 5151-У от 25.02.2019) 6.1.4.
                    .AddWithValue("@TIP___PRIZ_PEREOF___PRIZ_D_SIGN_EQ_D_BEGIN", If(String.IsNullOrEmpty(r.Cells("TIP").Value.ToString), DBNull.Value, r.Cells("TIP").Value))
                End With
                status = ExecuteCommand(cmd)

                If status.Status <> ExecuteCommandStatus.ExecuteWithoutException Then Throw New Exception(status.Error.Message)
            Next

            ' Commit comes only after all four groups succeed. The Tag update follows it, so the
            ' kind-code prompt compares against what is now stored.
            cmd.Transaction.Commit()
            cmd.Connection.Close()
            cbPasport_20.Tag = cbPasport_20.SelectedValue

            Return True

        Catch ex As Exception
            ' Transaction is still Nothing if opening the connection or BeginTransaction failed,
            ' so the rollback is skipped in that case.
            If cmd.Transaction IsNot Nothing Then cmd.Transaction.Rollback()
            cmd.Connection.Close()

            Message.Error("Не удалось сохранить информацию ВБК.", ex, Me.Text)

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Check runs first, and Save is not called when it fails. The success message appears only
    ''' when Save returns True.
    ''' </summary>
    Private Sub bSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bSave.Click
        If Check() Then
            If [Save]() Then
                Message.Information("Информация успешно сохранена.", Me.Text)
            End If
        End If
    End Sub
#End Region

#Region " Принять на обслуживание "
    ''' <summary>
    ''' Each flag lets a caller skip a step: with checkVBK False, Check is never called, and with
    ''' saveVBK False, Save is never called, because OrElse short-circuits. A failed check or save
    ''' ends Accept before the move form opens.
    ''' </summary>
    Private Sub Accept(ByVal checkVBK As Boolean, ByVal saveVBK As Boolean)
        If Not checkVBK OrElse Me.Check() Then
            If Not saveVBK OrElse Me.Save() Then
                'При принятии на обслуживание нужно проверять, чтобы был код 6.1.4. Письмо ЦБ № 93 - Т от 11.03.2020
                If (gvPS_PEREVOD.Rows.Count > 0 AndAlso gvPS_PEREVOD.Rows(gvPS_PEREVOD.Rows.Count - 1).Cells("D114").Value.ToString.IndexOf("6.1.4") >= 0) Or _
                    tbP_CodeCountry.Text.Trim = "2" Then ' Для нерезидентов
                    ' Reached when the last row of the PS_PEREVOD grid has a D114 value containing
                    ' "6.1.4", or when the country code box holds "2". Only the last row is
                    ' inspected, so a match in an earlier row does not block acceptance.
                    Message.Warning("Невозможно принять на обслуживание контракт, снятый с учета на основании пункта 6.1.4 Инструкции БР № 181-И (переуступка прав в пользу нерезидента).", Me.Text)
                    Exit Sub
                End If

                ' The move form is modal and keyed by XML_VBK_ID. This form closes only when that
                ' form reports IsAccepted; otherwise the user stays here.
                Using Frm As New FrmXmlDoc_Move(Me.XML_VBK_ID)
                    Frm.ShowDialog()
                    If Frm.IsAccepted Then
                        Me.Close()
                    End If
                End Using
            End If
        End If
    End Sub


    Private Sub bAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bAccept.Click
        ' For an already-accepted contract the question comes first. No leaves everything
        ' untouched, and any other answer runs the full check, save and accept path again.
        If Me.IsAccepted AndAlso Message.Question("Контракт уже был принят на обслуживание.", "Продолжить?", Me.Text, False) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Me.Accept(True, True)
    End Sub

#End Region

#Region " Отменить "
    Private Sub bCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bCancel.Click
        Me.Close()
    End Sub
#End Region

#End Region

    Private Sub bAdd_InPart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bAdd_InPart.Click
        ' The dialog receives the grid itself and changes its rows directly, so these changes
        ' reach the database only through the next Save.
        Using Frm As New FrmXmlDoc_InPart(Action.Add, gvIN_PART, False)
            Frm.ShowDialog()
        End Using
        gvIN_PART.Focus()
    End Sub

    Private Sub bEdit_InPart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bEdit_InPart.Click
        Using Frm As New FrmXmlDoc_InPart(Action.Edit, gvIN_PART, False)
            Frm.ShowDialog()
        End Using
        gvIN_PART.Focus()
    End Sub

    Private Sub bRemove_InPart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bRemove_InPart.Click
        gvIN_PART.RemoveCurrentRow()
        gvIN_PART.Focus()
    End Sub

    Private Sub bUp_InPart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bUp_InPart.Click
        ' CurrentRow is present here because CurrentCellChanged disables this button whenever no
        ' row is current.
        gvIN_PART.RowUp(gvIN_PART.CurrentRow.Index)
        gvIN_PART.Focus()
    End Sub
    Private Sub bDown_InPart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles bDown_InPart.Click
        gvIN_PART.RowDown(gvIN_PART.CurrentRow.Index)
        gvIN_PART.Focus()
    End Sub

    ''' <summary>
    ''' With a current row, the detail group is enabled and txtD101 to txtD103 are filled from row 0
    ''' of the grid. With none, the group is disabled and D101 shows the placeholder text.
    ''' </summary>
    Private Sub gvInParts_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvIN_PART.CellValueChanged
        If gvIN_PART.CurrentRow Is Nothing Then
            gbMainInPart.Enabled = False

            txtD101.Text = "[не указан]"
            txtD102.Text = ""
            txtD103.Text = ""
            Exit Sub
        End If
        gbMainInPart.Enabled = True

        txtD101.Text = gvIN_PART("D101", 0).Value.ToString
        txtD102.Text = gvIN_PART("D102", 0).Value.ToString
        txtD103.Text = gvIN_PART("D103", 0).Value.ToString
    End Sub

    ''' <summary>
    ''' Keeps Edit, Remove, Up and Down in step with the current row and refreshes the same detail
    ''' boxes as the value-changed handler.
    ''' </summary>
    Private Sub gvIN_PART_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gvIN_PART.CurrentCellChanged

        If gvIN_PART.CurrentRow Is Nothing Then
            bEdit_InPart.Enabled = False
            bRemove_InPart.Enabled = False
            bUp_InPart.Enabled = False
            bDown_InPart.Enabled = False

            gbMainInPart.Enabled = False

            txtD101.Text = "[не указан]"
            txtD102.Text = ""
            txtD103.Text = ""
            Exit Sub
        End If

        bEdit_InPart.Enabled = True
        bRemove_InPart.Enabled = True

        Dim RowIndex As Integer = gvIN_PART.CurrentRow.Index

        ' Example with 3 rows: index 0 enables only Down, index 2 only Up, and index 1 both. With
        ' a single row, index 0 leaves both disabled, because RowCount > 1 is False.
        If RowIndex = 0 Then
            bUp_InPart.Enabled = False
            bDown_InPart.Enabled = gvIN_PART.RowCount > 1
        ElseIf RowIndex = gvIN_PART.RowCount - 1 Then
            bDown_InPart.Enabled = False
            bUp_InPart.Enabled = gvIN_PART.RowCount > 1
        Else
            bUp_InPart.Enabled = True
            bDown_InPart.Enabled = True
        End If


        gbMainInPart.Enabled = True

        txtD101.Text = gvIN_PART("D101", 0).Value.ToString
        txtD102.Text = gvIN_PART("D102", 0).Value.ToString
        txtD103.Text = gvIN_PART("D103", 0).Value.ToString
    End Sub

    ''' <summary>
    ''' Opens the same edit dialog as the Edit button, but only when a row is current.
    ''' </summary>
    Private Sub gvIN_PART_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gvIN_PART.CellDoubleClick
        If gvIN_PART.CurrentRow IsNot Nothing Then
            Using Frm As New FrmXmlDoc_InPart(Action.Edit, gvIN_PART, False)
                Frm.ShowDialog()
            End Using
            gvIN_PART.Focus()
        End If
    End Sub

End Class
