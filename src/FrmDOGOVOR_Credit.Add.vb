' Adds a credit contract, or a supplementary agreement to one when an agreement number is entered,
' by running the DOGOVOR_INSERT stored procedure with values taken from the form's controls. Add
' first validates through Check and derives two values from combo boxes. It then builds the call
' and reads a one-row result whose RC column decides success. On success the new identifiers
' replace the form's _dog_id and _dog_npp, related bank rows are saved, and the record is reopened
' through MDI before this form closes. The same _dog_id field is sent as @DOG_ID_ORIGINAL before
' it is overwritten with the new id.
#Region " Imports "

Imports ClosedXML.Excel
Imports System.data.sqlclient
Imports BCCAS.Data

#End Region

Partial Public Class FrmDOGOVOR_Credit
    Inherits System.Windows.Forms.Form

#Region " Process "

    '********************************************************************************
    'Процедура Добавления несвязные кредиты
    '********************************************************************************
    Private Sub Add()
        Dim dsReturnValue As New DataSet
        Dim intRC As Integer
        Dim stGrN As String
        Dim stInPartBankID As String

        ' When Check returns False, nothing is sent to the database.
        If Check() = False Then Exit Sub

        ' An empty group combo leaves stGrN as Nothing, which becomes DBNull for @F2_R3_G10.
        If cmbF2_R3_G10.Text.Trim.Length = 0 Then
            stGrN = Nothing
        Else
            ' Only the first character of the selected text is the stored code; for example, text
            ' "2 ..." yields "2".
            stGrN = Microsoft.VisualBasic.Mid(cmbF2_R3_G10.Text, 1, 1)
        End If

        If cmbIN_PART_BANKS.Text.Trim.Length > 0 Then
            ' The combo index is one higher than the table row, so combo item 1 reads row 0 of
            ' DS_InPartBank.
            stInPartBankID = DS_InPartBank.Tables(0).Rows(cmbIN_PART_BANKS.SelectedIndex - 1).Item("IN_PART_BANK_ID")
        Else
            ' The literal text NULL is spliced directly into the SQL text, not bound as a
            ' parameter.
            stInPartBankID = "NULL"
        End If

        Try

            ' Dates, sums, flags and ids are concatenated into the command text through
            ' FormatDateForSQL and FormatSumForSQL. Free-text fields are referenced as named
            ' parameters bound below. @DOG_ID, @DOG_NPP and @RC are sent as 0; their real values
            ' come back in the result row.
            Dim DataAdapter As New SqlDataAdapter("EXECUTE DOGOVOR_INSERT @BANK_ID         = " & gBANK_ID.ToString & _
                                                                        ", @RESIDENT_ID     = " & _resident_id.ToString & _
                                                                        ", @VID_KONTR       = @VID_KONTR" & _
                                                                        ", @PARTNER_ID      = " & Trim(DS_InPartner.Tables(0).Rows(cmbListInPartner.SelectedIndex).Item("PARTNER_ID")) & _
                                                                        ", @IN_PART_BANK_ID = " & stInPartBankID & _
                                                                        ",  @N_KONTR         = @N_KONTR" & _
                                                                        ", @D_KONTR         = " & FormatDateForSQL(tbD_KONTR.Text) & _
                                                                        ", @PRIZ_PROLONG    = " & IIf(chkPRIZ_PROLONG.Checked = False, "NULL", "'*'") & "," & _
                                                                        " @N_DOPSOGL       = @N_DOPSOGL," & _
                                                                        " @D_DOPSOGL       = " & IIf(tbD_DOPSOGL.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_DOPSOGL.Text.Trim)).ToString & "," & _
                                                                        " @KVALK	        = @KVALK," & _
                                                                        " @SUMK	        = " & FormatSumForSQL(tbSUMK.Text.Trim) & "," & _
                                                                        " @D_BEGIN         = " & IIf(tbD_BEGIN.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_BEGIN.Text.Trim)).ToString & "," & _
                                                                        " @D_END           = " & FormatDateForSQL(tbD_END.Text) & "," & _
                                                                        " @R3_G7           = " & FormatSumForSQL(Trim(tbR3_G7.Text)) & "," & _
                                                                        " @F1_R3_G8        = NULL," & _
                                                                        " @F1_R3_G9        = NULL," & _
                                                                        " @F1_R3_G10       = NULL," & _
                                                                        " @F2_R3_G8        = " & FormatSumForSQL(tbF2_R3_G8.Text.Trim) & "," & _
                                                                        " @F2_R3_G9        = " & IIf(chkF2_R3_G9.Checked = False, "NULL", "'X'") & "," & _
                                                                        " @F2_R3_G10       = @F2_R3_G10," & _
                                                                        " @VID_USLUG       = @VID_USLUG," & _
                                                                        " @CHECK_321P      = " & IIf(chkCHECK_321P.Checked = False, "NULL", "'X'") & "," & _
                                                                        " @UID			    = " & BCCAS.Current.User.UID & "," & _
                                                                        " @PRIM            = @PRIM," & _
                                                                        " @PRIM_PREDMET    = @PRIM_PREDMET," & _
                                                                        " @PRIM_FIO_OTV    = @PRIM_FIO_OTV," & _
                                                                        " @DOG_ID_ORIGINAL = " & _dog_id.ToString & "," & _
                                                                        " @DOG_ID          = 0," & _
                                                                        " @DOG_NPP         = 0," & _
                                                                        " @COMMON_GUID     = @COMMON_GUID," & _
                                                                        " @U_ISB_ID        = @U_ISB_ID," & _
                                                                        " @RC              = 0" _
                                                      , gConString)
            DataAdapter.SelectCommand.CommandTimeout = gCommandTimeout

            With DataAdapter.SelectCommand.Parameters
                ' The contract kind is the first character of the trimmed combo text.
                .AddWithValue("@VID_KONTR", cmbKodContract.Text.Trim.Substring(0, 1))
                .AddWithValue("@N_KONTR", Trim(tbN_KONTR.Text))
                ' Optional text fields use IIf so that an empty box is stored as DBNull rather
                ' than an empty string.
                .AddWithValue("@N_DOPSOGL", IIf(tbN_DOPSOGL.Text.Trim.Length = 0, DBNull.Value, tbN_DOPSOGL.Text.Trim))
                .AddWithValue("@KVALK", Trim(cmbKVALK.Text))
                .AddWithValue("@F2_R3_G10", IIf(stGrN Is Nothing, DBNull.Value, stGrN))
                .AddWithValue("@VID_USLUG", IIf(cmbVID_USLUG.Text.Trim.Length = 0, DBNull.Value, cmbVID_USLUG.Text.Trim))
                .AddWithValue("@PRIM", IIf(tbPRIM.Text.Trim.Length = 0, DBNull.Value, tbPRIM.Text.Trim))
                .AddWithValue("@PRIM_PREDMET", IIf(tbPRIM_PREDMET.Text.Trim.Length = 0, DBNull.Value, tbPRIM_PREDMET.Text.Trim))
                .AddWithValue("@PRIM_FIO_OTV", IIf(tbPRIM_FIO_OTV.Text.Trim.Length = 0, DBNull.Value, tbPRIM_FIO_OTV.Text.Trim))
                .AddWithValue("@COMMON_GUID", IIf(tbCOMMON_GUID.Text.Trim.Length = 0, DBNull.Value, tbCOMMON_GUID.Text.Trim))
                .AddWithValue("@U_ISB_ID", IIf(tbU_ISB_ID.Text.Trim.Length = 0, DBNull.Value, tbU_ISB_ID.Text.Trim))
            End With

            ' Fill runs the procedure and loads its result set, which must hold at least one row
            ' for the reads below.
            DataAdapter.Fill(dsReturnValue)

            ' RC 0 means the insert succeeded; any other value leaves the form open with the
            ' server's ERR_MSG.
            intRC = dsReturnValue.Tables(0).Rows(0).Item("RC")
            If intRC = 0 Then

                ' The new ids must be stored before DOGOVOR_IN_PART_SAVE and MDI.AddDocument,
                ' which both work from _dog_id and _dog_npp.
                _dog_id = Convert.ToInt32(dsReturnValue.Tables(0).Rows(0).Item("DOG_ID"))
                _dog_npp = Convert.ToInt32(dsReturnValue.Tables(0).Rows(0).Item("DOG_NPP"))

                DOGOVOR_IN_PART_SAVE()

                ' COMMON_GUID and U_ISB_ID are copied back from the server, so the boxes show the
                ' values actually saved even when they were left empty.
                tbCOMMON_GUID.Text = dsReturnValue.Tables(0).Rows(0).Item("COMMON_GUID").ToString
                tbU_ISB_ID.Text = dsReturnValue.Tables(0).Rows(0).Item("U_ISB_ID").ToString

                ' Opens the newly saved record in a new contract window for the same resident,
                ' using the returned id and sequence number.
                MDI.AddDocument(MDI.MDIForm.frmDOGOVOR_CREDIT, _
                                     Nothing, Nothing, _resident_id, _
                                     Nothing, Nothing, Nothing, Nothing, Nothing, _
                                     _dog_id, _dog_npp, _
                                     Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing)

                ' The message wording follows the same test as @N_DOPSOGL: no agreement number
                ' means a contract was added.
                BCCAS.Message.Information(IIf(tbN_DOPSOGL.Text.Trim.Length = 0, "Кредитный договор добавлен.", "Дополнительное соглашение к кредитному договору добавлено."), Text)
                Close()
            Else
                ' A nonzero RC keeps the form open so the user can correct the input and retry.
                MsgError(dsReturnValue.Tables(0).Rows(0).Item("ERR_MSG").ToString, Text)
            End If

        Catch ex As Exception
            ' Any exception, including a missing result row or a failed conversion, is reported
            ' here, and the form stays open.
            BCCAS.Message.Error("Ошибка при добавлении " & IIf(tbN_DOPSOGL.Text.Trim.Length = 0, "кредитного договора", "дополнительного соглашения к кредитному договору."), ex, Text)
        Finally
            ' Runs on every path, so the shared connection is closed after success, a server error
            ' or an exception.
            gConString.Close()
        End Try
    End Sub

#End Region

End Class
