' Saves the loan-contract record being edited in the form as one database transaction, after the
' user confirms any change to the contract-kind code. Save runs an update procedure for the main
' record, then insert procedures for the participant grid rows, the single contract block, the
' transfer grid rows and the modification grid rows. All of these share one command, connection
' and transaction. Any failed status is turned into an exception, so the Catch block rolls the
' whole save back. Success commits and records the saved code in cbPasport_20.Tag, which is the
' baseline the next Save compares against.
Imports BCCAS
Imports BCCAS.Security

Partial Public Class FrmXmlDoc_UKCredit
    Inherits Form

    Private Function Save() As Boolean
        ' Tag holds the code from the last successful save (set after commit below), so a
        ' difference means the user changed it. AndAlso asks "the code was changed from X to Y, do
        ' you really want to change it?" only when the values differ. Answering No returns False
        ' before any database work.
        If cbPasport_20.Tag <> cbPasport_20.SelectedValue _
                AndAlso Message.Question(String.Format("Код вида кредитного договора был изменен с {0} на {1}.", cbPasport_20.Tag, cbPasport_20.SelectedValue),
                                         "Вы действительно хотите изменить код?",
                                         Me.Text, True) = DialogResult.No Then
            Return False
        End If

        ' One command object is reused for every procedure in this method: CommandText is switched
        ' and Parameters cleared before each step, so the connection and transaction carry over.
        Dim Command = Current.Sql.NewSqlCommand("dbo.XML_VBK_UPDATE", CommandType.StoredProcedure)
        Try
            Command.Connection.Open()
            ' The transaction starts before the first execution, so the update and every insert
            ' are covered by the single Commit or Rollback below.
            Command.Transaction = Command.Connection.BeginTransaction()
            With Command.Parameters
                .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                .AddWithValue("@BANK", tbBank.Text.Trim())
                ' Builds one slash-joined value from five controls, for example "A/B/C/20/X" for
                ' parts A, B, C, code 20 and item X. It needs an item selected in cbPasport_22;
                ' with none, calling ToString on Nothing throws and the save is rolled back.
                .AddWithValue("@PASPORT", $"{tbPasport_1.Text}/{tbPasport_2.Text}/{tbPasport_3.Text}/{cbPasport_20.SelectedValue}/{cbPasport_22.SelectedItem.ToString()}")
                ' A date goes to the database only when I138_XML.IsDateExists returns True for the
                ' box; otherwise NULL is sent. The same rule is used for every date box below.
                .AddWithValue("@DATE", If(I138_XML.IsDateExists(tbDate), tbDate.Text, DBNull.Value))
                ' Unlike the fields that follow, the resident value is sent untrimmed and never
                ' turned into NULL.
                .AddWithValue("@RESIDENT", tbResident.Text)
                ' Pattern for the optional text fields: blank or whitespace-only text becomes
                ' NULL, anything else is trimmed. For example "  12 " is sent as "12", and "   "
                ' is sent as NULL.
                .AddWithValue("@SUBJECT", If(String.IsNullOrWhiteSpace(tbSubject.Text), DBNull.Value, tbSubject.Text.Trim()))
                .AddWithValue("@RAJON", If(String.IsNullOrWhiteSpace(tbRajon.Text), DBNull.Value, tbRajon.Text.Trim()))
                .AddWithValue("@GOROD", If(String.IsNullOrWhiteSpace(tbGorod.Text), DBNull.Value, tbGorod.Text.Trim()))
                .AddWithValue("@NPUNKT", If(String.IsNullOrWhiteSpace(tbNPunkt.Text), DBNull.Value, tbNPunkt.Text.Trim()))
                .AddWithValue("@ULICA", If(String.IsNullOrWhiteSpace(tbUlica.Text), DBNull.Value, tbUlica.Text.Trim()))
                .AddWithValue("@DOM", If(String.IsNullOrWhiteSpace(tbDom.Text), DBNull.Value, tbDom.Text.Trim()))
                .AddWithValue("@KORPUS", If(String.IsNullOrWhiteSpace(tbKorpus.Text), DBNull.Value, tbKorpus.Text.Trim()))
                .AddWithValue("@OFIS", If(String.IsNullOrWhiteSpace(tbOfis.Text), DBNull.Value, tbOfis.Text.Trim()))
                .AddWithValue("@REGNUM", If(String.IsNullOrWhiteSpace(tbRegNum.Text), DBNull.Value, tbRegNum.Text.Trim()))
                .AddWithValue("@REGDATE", If(I138_XML.IsDateExists(tbRegDate), tbRegDate.Text, DBNull.Value))
                .AddWithValue("@INN", If(String.IsNullOrWhiteSpace(tbInn.Text), DBNull.Value, tbInn.Text.Trim()))
                .AddWithValue("@KPP", If(String.IsNullOrWhiteSpace(tbKpp.Text), DBNull.Value, tbKpp.Text.Trim()))
                .AddWithValue("@PASPORT0", If(String.IsNullOrWhiteSpace(tbPasport0.Text), DBNull.Value, tbPasport0.Text.Trim()))
                .AddWithValue("@F2_D127", If(String.IsNullOrWhiteSpace(tbD127.Text), DBNull.Value, tbD127.Text.Trim()))
                .AddWithValue("@F2_D128", If(String.IsNullOrWhiteSpace(tbD128.Text), DBNull.Value, tbD128.Text.Trim()))
                .AddWithValue("@F2_D129", If(String.IsNullOrWhiteSpace(tbD129.Text), DBNull.Value, tbD129.Text.Trim()))
                .AddWithValue("@F2_D130", If(String.IsNullOrWhiteSpace(tbD130.Text), DBNull.Value, tbD130.Text.Trim()))
                .AddWithValue("@F2_D131", If(String.IsNullOrWhiteSpace(tbD131.Text), DBNull.Value, tbD131.Text.Trim()))
                .AddWithValue("@F2_D132", If(String.IsNullOrWhiteSpace(tbD132.Text), DBNull.Value, tbD132.Text.Trim()))
                .AddWithValue("@F2_D133", If(String.IsNullOrWhiteSpace(tbD133.Text), DBNull.Value, tbD133.Text.Trim()))
                .AddWithValue("@F133", If(String.IsNullOrWhiteSpace(tbF133.Text), DBNull.Value, tbF133.Text.Trim()))
                .AddWithValue("@F134", If(String.IsNullOrWhiteSpace(tbF134.Text), DBNull.Value, tbF134.Text.Trim()))
                .AddWithValue("@F135", If(String.IsNullOrWhiteSpace(tbF135.Text), DBNull.Value, tbF135.Text.Trim()))
                .AddWithValue("@F2_GR11", If(String.IsNullOrWhiteSpace(tbGR11.Text), DBNull.Value, tbGR11.Text.Trim()))
                .AddWithValue("@F2_GR12", If(String.IsNullOrWhiteSpace(tbGR12.Text), DBNull.Value, tbGR12.Text.Trim()))
                .AddWithValue("@F2_INVEST", If(String.IsNullOrWhiteSpace(tbInvest.Text), DBNull.Value, tbInvest.Text.Trim()))
                .AddWithValue("@F2_SUM", If(String.IsNullOrWhiteSpace(tbSum.Text), DBNull.Value, tbSum.Text.Trim()))
                .AddWithValue("@PRIZNAK_L", If(String.IsNullOrWhiteSpace(tbPriznak_L.Text), DBNull.Value, tbPriznak_L.Text.Trim()))
                .AddWithValue("@RESIDENTN", If(String.IsNullOrWhiteSpace(tbP_Resident.Text), DBNull.Value, tbP_Resident.Text.Trim()))
                .AddWithValue("@SUBJECTN", If(String.IsNullOrWhiteSpace(tbP_Subject.Text), DBNull.Value, tbP_Subject.Text.Trim()))
                .AddWithValue("@RAJONN", If(String.IsNullOrWhiteSpace(tbP_Rajon.Text), DBNull.Value, tbP_Rajon.Text.Trim()))
                .AddWithValue("@GORODN", If(String.IsNullOrWhiteSpace(tbP_Gorod.Text), DBNull.Value, tbP_Gorod.Text.Trim()))
                .AddWithValue("@NPUNKTN", If(String.IsNullOrWhiteSpace(tbP_NPunkt.Text), DBNull.Value, tbP_NPunkt.Text.Trim()))
                .AddWithValue("@ULICAN", If(String.IsNullOrWhiteSpace(tbP_Ulica.Text), DBNull.Value, tbP_Ulica.Text.Trim()))
                .AddWithValue("@DOMN", If(String.IsNullOrWhiteSpace(tbP_Dom.Text), DBNull.Value, tbP_Dom.Text.Trim()))
                .AddWithValue("@KORPUSN", If(String.IsNullOrWhiteSpace(tbP_Korpus.Text), DBNull.Value, tbP_Korpus.Text.Trim()))
                .AddWithValue("@OFISN", If(String.IsNullOrWhiteSpace(tbP_Ofis.Text), DBNull.Value, tbP_Ofis.Text.Trim()))
                .AddWithValue("@REGNUMN", If(String.IsNullOrWhiteSpace(tbP_RegNum.Text), DBNull.Value, tbP_RegNum.Text.Trim()))
                .AddWithValue("@REGDATEN", If(I138_XML.IsDateExists(tbP_RegDate), tbP_RegDate.Text, DBNull.Value))
                .AddWithValue("@INNN_INN", If(String.IsNullOrWhiteSpace(tbP_Inn.Text), DBNull.Value, tbP_Inn.Text.Trim()))
                .AddWithValue("@INNN_KPP", If(String.IsNullOrWhiteSpace(tbP_Kpp.Text), DBNull.Value, tbP_Kpp.Text.Trim()))
                .AddWithValue("@DOCNUM", If(String.IsNullOrWhiteSpace(tbP_DocumentNumber.Text), DBNull.Value, tbP_DocumentNumber.Text.Trim()))
                .AddWithValue("@DOCDATE", If(I138_XML.IsDateExists(tbP_DocumentDate), tbP_DocumentDate.Text, DBNull.Value))
                .AddWithValue("@CODE_COUNTRY", If(String.IsNullOrWhiteSpace(tbP_CodeCountry.Text), DBNull.Value, tbP_CodeCountry.Text.Trim()))
                ' Only a selected value of 1 or more is sent; 0 or a negative value is stored as
                ' NULL.
                .AddWithValue("@KB_PR1", If(cbKBPr1.SelectedValue >= 1, cbKBPr1.SelectedValue, DBNull.Value))
                .AddWithValue("@KB_DATE1", If(I138_XML.IsDateExists(tbKBDate1), tbKBDate1.Text, DBNull.Value))
            End With

            ' A status other than Success becomes an exception carrying the provider's error
            ' message, which sends control to the rollback in Catch.
            Dim Status = Security.Sql.ExecuteCommand(Command)
            If Status.Status <> ExecuteCommandStatus.Success Then
                Throw New Exception("Ошибка обновления записи в таблице XML_VBK. " + Status.Error.Message)
            ElseIf Status.ReturnValue <> 0 Then
                Throw New Exception("Информация о данной предварительно загруженной ВБК по кредитному договору была удалена из системы другим пользователем.")
            End If

            ' Each participant grid row is inserted with its own execution inside the same
            ' transaction. A failure on any row aborts the loop and undoes everything already
            ' written.
            Command.CommandText = "dbo.XML_VBK_IN_PART_INSERT"
            For Each Row As DataGridViewRow In Me.gvIN_PART.Rows
                With Command.Parameters
                    .Clear()
                    .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                    .AddWithValue("@D101", Row.Cells("D101").Value)
                    .AddWithValue("@D102", Row.Cells("D102").Value)
                    .AddWithValue("@D103", Row.Cells("D103").Value)
                    ' An affiliation cell whose text is empty becomes NULL; other cells pass their
                    ' raw Value without trimming.
                    .AddWithValue("@PRIZ_AFFILIATED", If(String.IsNullOrEmpty(Row.Cells("PRIZ_AFFILIATED").Value.ToString), DBNull.Value, Row.Cells("PRIZ_AFFILIATED").Value))
                    .AddWithValue("@PARTNER_ID", Row.Cells("PARTNER_ID").Value)
                End With

                Status = Security.Sql.ExecuteCommand(Command)
                If Status.Status <> ExecuteCommandStatus.Success Then
                    Throw New Exception("Ошибка добавления записи в таблицу XML_VBK_IN_PART. " + Status.Error.Message)
                End If
            Next

            ' The contract block is a single insert taken from the form's controls, not a grid
            ' loop.
            Command.CommandText = "dbo.XML_VBK_DOGOVOR_INSERT"
            With Command.Parameters
                .Clear()
                .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                ' D104 through D109 are always sent as trimmed text, so an empty box is stored as
                ' an empty string, not NULL.
                .AddWithValue("@D104", tbD104.Text.Trim)
                .AddWithValue("@D105", tbD105.Text.Trim)
                .AddWithValue("@D106", txtD106.Text.Trim)
                .AddWithValue("@D107", cbD107.Text.Trim)
                .AddWithValue("@D108", tbD108.Text.Trim)
                .AddWithValue("@D109", tbD109.Text.Trim)
                .AddWithValue("@D110", If(String.IsNullOrWhiteSpace(tbD110.Text), DBNull.Value, tbD110.Text.Trim()))
                .AddWithValue("@D111", If(String.IsNullOrWhiteSpace(tbD111.Text), DBNull.Value, tbD111.Text.Trim()))
                ' Only the first non-blank character of the combo text is sent, as a Char. For
                ' example "  2 - text" sends '2'.
                .AddWithValue("@D112", If(String.IsNullOrWhiteSpace(cbD112.Text), DBNull.Value, cbD112.Text.TrimStart()(0)))
            End With

            Status = Security.Sql.ExecuteCommand(Command)
            If Status.Status <> ExecuteCommandStatus.Success Then
                Throw New Exception("Ошибка добавления записи в таблицу XML_VBK_DOGOVOR. " + Status.Error.Message)
            End If

            ' Transfer rows are inserted one per grid row. Each parameter name pairs two field
            ' codes while the value comes from a single grid column.
            Command.CommandText = "dbo.XML_VBK_PS_PEREVOD_INSERT"
            For Each Row As DataGridViewRow In Me.gvPS_PEREVOD.Rows
                With Command.Parameters
                    .Clear()
                    .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                    .AddWithValue("@F1_D111___F2_D119", Row.Cells("D119").Value)
                    ' An empty D120 cell becomes NULL; D119, D121 and D122 are passed as they are.
                    .AddWithValue("@F1_D112___F2_D120", If(String.IsNullOrEmpty(Row.Cells("D120").Value.ToString), DBNull.Value, Row.Cells("D120").Value))
                    .AddWithValue("@F1_D113___F2_D121", Row.Cells("D121").Value)
                    .AddWithValue("@F1_D114___F2_D122", Row.Cells("D122").Value)
                End With

                Status = Security.Sql.ExecuteCommand(Command)
                If Status.Status <> ExecuteCommandStatus.Success Then
                    Throw New Exception("Ошибка добавления записи в таблицу XML_VBK_PS_PEREVOD. " + Status.Error.Message)
                End If
            Next

            ' Modification rows follow the same per-row insert pattern inside the shared
            ' transaction.
            Command.CommandText = "dbo.XML_VBK_PS_MOD_INSERT"
            For Each Row As DataGridViewRow In Me.gvPS_MOD.Rows
                With Command.Parameters
                    .Clear()
                    .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
                    .AddWithValue("@XML_VBK_ID", XML_VBK_ID)
                    .AddWithValue("@F1_D115___F2_D123", Row.Cells("D123").Value)
                    .AddWithValue("@F1_D116___F2_D124", Row.Cells("D124").Value)
                    ' D125, D126 and TIP each become NULL when their cell text is empty; D123 and
                    ' D124 are always passed as they are.
                    .AddWithValue("@F1_D117___F2_D125", If(String.IsNullOrEmpty(Row.Cells("D125").Value.ToString), DBNull.Value, Row.Cells("D125").Value))
                    .AddWithValue("@F1_D118___F2_D126", If(String.IsNullOrEmpty(Row.Cells("D126").Value.ToString), DBNull.Value, Row.Cells("D126").Value))
                    .AddWithValue("@TIP___PRIZ_PEREOF___PRIZ_D_SIGN_EQ_D_BEGIN", If(String.IsNullOrEmpty(Row.Cells("TIP").Value.ToString), DBNull.Value, Row.Cells("TIP").Value))
                End With

                Status = Security.Sql.ExecuteCommand(Command)
                If Status.Status <> ExecuteCommandStatus.Success Then
                    Throw New Exception("Ошибка добавления записи в таблицу XML_VBK_PS_MOD. " + Status.Error.Message)
                End If
            Next

            ' Commit is reached only after the update and every insert have reported Success.
            Command.Transaction.Commit()
            Command.Connection.Close()

            ' The baseline code is updated only after commit. A failed save therefore leaves the
            ' old Tag, and the next attempt asks for confirmation again.
            cbPasport_20.Tag = cbPasport_20.SelectedValue

            Return True
        Catch ex As Exception
            ' Transaction is still Nothing if the failure happened before BeginTransaction, for
            ' example when Open throws. In that case there is nothing to roll back.
            If Command.Transaction IsNot Nothing Then
                Command.Transaction.Rollback()
            End If
            Command.Connection.Close()
            ' Shows "Failed to save the VBK information" together with the exception, then returns
            ' False so the caller knows nothing was saved.
            Message.[Error]("Не удалось сохранить информацию ВБК.", ex, Me.Text)
            Return False
        End Try
    End Function
End Class
