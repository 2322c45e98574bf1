' Saves a new contract, or a supplementary agreement to one, by building a single EXECUTE
' DOGOVOR_INSERT statement from the form's controls and reading the status row it returns. Add
' only runs after Check() passes, and it relies on the _resident_id and _dog_id fields and on the
' DS_ datasets whose rows line up with the combo boxes. On success it stores the new ids, calls
' DOGOVOR_IN_PART_SAVE, copies server-generated values back to the form, opens the contract view
' and closes this form. On failure it shows the error text returned by the procedure.
Imports BCCAS.BusinessObject
Imports BCCAS.BusinessService
Imports BCCAS.Framework
Imports BCCAS.Data
Imports System.Data.SqlClient

Partial Public Class FrmDOGOVOR_Contract
    Inherits System.Windows.Forms.Form

#Region "DOGOVOR_IN_PART_SAVE"
    Private Sub Add()
        Dim _dataSet = New DataSet
        ' Nothing is sent or changed unless Check() returns True.
        If Check() Then
            Dim RC As Integer
            Dim IN_PART_BANK_ID As String
            If cmbIN_PART_BANKS.Text.Trim.Length > 0 Then
                ' Combo item i maps to dataset row i - 1, because the list has one extra leading
                ' item with no row behind it.
                IN_PART_BANK_ID = DS_InPartBank.Tables(0).Rows(cmbIN_PART_BANKS.SelectedIndex - 1)("IN_PART_BANK_ID")
            Else
                ' The text NULL is concatenated unquoted, so the procedure receives an SQL NULL
                ' rather than a string.
                IN_PART_BANK_ID = "NULL"
            End If
            Try
                ' Empty optional text fields become unquoted NULL. Other text passes through
                ' FormatApostropheForSQL and is wrapped in quotes, so " 5 " in tbN_DOPSOGL becomes
                ' '5'. Ticked checkboxes send 'X' ('*' for prolongation), unticked ones send NULL.
                ' The F2 columns are always NULL. The current _dog_id is sent as DOG_ID_ORIGINAL,
                ' while DOG_ID, DOG_NPP and RC are sent as 0.
                Dim pSQL = "EXECUTE DOGOVOR_INSERT " & _
                                "@BANK_ID         = " & Common.gBANK_ID.ToString & _
                                ", @RESIDENT_ID     = " & _resident_id.ToString & _
                                ", @VID_KONTR       = '" & DS_VID_KONTR.Tables(0).Rows(cmbKodContract.SelectedIndex)("KOD").ToString.Trim & "'" & _
                                ", @PARTNER_ID      = " & Trim(DS_InPartner.Tables(0).Rows(cmbListInPartner.SelectedIndex)("PARTNER_ID")) & _
                                ", @IN_PART_BANK_ID = " & IN_PART_BANK_ID & _
                                ",  @N_KONTR         = '" & Common.FormatApostropheForSQL(Trim(tbN_KONTR.Text)) & "'" & _
                                ", @D_KONTR         = " & Common.FormatDateForSQL(tbD_KONTR.Text) & _
                                ", @PRIZ_PROLONG    = " & CStr(IIf(chkPRIZ_PROLONG.Checked = False, "NULL", "'*'")) & "," & _
                                " @N_DOPSOGL       = " & CStr(IIf(tbN_DOPSOGL.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbN_DOPSOGL.Text.Trim) & "'")).ToString & "," & _
                                " @D_DOPSOGL       = " & CStr(IIf(tbD_DOPSOGL.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_DOPSOGL.Text.Trim))).ToString & "," & _
                                " @KVALK	         = '" & Common.FormatApostropheForSQL(Trim(cmbKVALK.Text)) & "'," & _
                                " @SUMK	         = " & Common.FormatSumForSQL(tbSUMK.Text.Trim) & "," & _
                                " @D_BEGIN         = " & CStr(IIf(tbD_BEGIN.Text.Trim.Length = 0, "NULL", Common.FormatDateForSQL(tbD_BEGIN.Text.Trim))).ToString & "," & _
                                " @D_END           = " & Common.FormatDateForSQL(tbD_END.Text) & "," & _
                                " @R3_G7           = " & Common.FormatSumForSQL(Trim(tbR3_G7.Text)) & "," & _
                                " @F1_R3_G8        = " & IIf(tbF1_R3_G8.Checked = False, "NULL", "'X'") & "," & _
                                " @F1_R3_G9        = " & IIf(chkF1_R3_G9.Checked = False, "NULL", "'X'") & "," & _
                                " @F1_R3_G10       = " & IIf(chkF1_R3_G10.Checked = False, "NULL", "'X'") & "," & _
                                " @F2_R3_G8        = NULL," & _
                                " @F2_R3_G9        = NULL," & _
                                " @F2_R3_G10       = NULL," & _
                                " @VID_USLUG       = " & CStr(IIf(cmbVID_USLUG.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbVID_USLUG.Text.Trim) & "'")).ToString & "," & _
                                " @KONTR_SROK      = " & CStr(IIf(cmbKONTR_SROK.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(cmbKONTR_SROK.Text.Trim) & "'")).ToString & "," & _
                                " @CHECK_321P      = " & IIf(chkCHECK_321P.Checked = False, "NULL", "'X'") & "," & _
                                " @UID			 = " & BCCAS.Current.User.UID & "," & _
                                " @PRIM            = " & CStr(IIf(tbPRIM.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM.Text.Trim) & "'")).ToString & "," & _
                                " @PRIM_PREDMET    = " & CStr(IIf(tbPRIM_PREDMET.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM_PREDMET.Text.Trim) & "'")).ToString & "," & _
                                " @PRIM_FIO_OTV    = " & CStr(IIf(tbPRIM_FIO_OTV.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbPRIM_FIO_OTV.Text.Trim) & "'")).ToString & "," & _
                                " @DOG_ID_ORIGINAL = " & _dog_id.ToString & "," & _
                                " @DOG_ID          = 0," & _
                                " @DOG_NPP         = 0," & _
                                " @COMMON_GUID     = " & CStr(IIf(tbCOMMON_GUID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbCOMMON_GUID.Text.Trim) & "'")).ToString & "," & _
                                " @U_ISB_ID        = " & CStr(IIf(tbU_ISB_ID.Text.Trim.Length = 0, "NULL", "'" & Common.FormatApostropheForSQL(tbU_ISB_ID.Text.Trim) & "'")).ToString & "," & _
                                " @RC              = 0"
                ' Fill is used only to run the statement and collect the single result row the
                ' procedure returns.
                Dim _dataAdapter =
                    New SqlDataAdapter(pSQL, Common.gConString)
                _dataAdapter.SelectCommand.CommandTimeout = Common.gCommandTimeout
                _dataAdapter.Fill(_dataSet)

                ' The first row of the first result table carries RC, where 0 means success. The
                ' same row holds either the new ids and generated values or ERR_MSG.
                RC = _dataSet.Tables(0).Rows(0)("RC")
                If RC = 0 Then
                    ' The new ids replace the field values before DOGOVOR_IN_PART_SAVE runs, so
                    ' that call and the view opened next use the inserted record.
                    _dog_id = Convert.ToInt32(_dataSet.Tables(0).Rows(0)("DOG_ID"))
                    _dog_npp = Convert.ToInt32(_dataSet.Tables(0).Rows(0)("DOG_NPP"))
                    DOGOVOR_IN_PART_SAVE()
                    ' COMMON_GUID and U_ISB_ID are taken from the server result, which covers the
                    ' case where they were sent as NULL.
                    tbCOMMON_GUID.Text = _dataSet.Tables(0).Rows(0)("COMMON_GUID").ToString()
                    tbU_ISB_ID.Text = _dataSet.Tables(0).Rows(0)("U_ISB_ID").ToString()
                    ' Opens the view document for this resident with the new contract's id and
                    ' sequence number.
                    MDI.AddDocument(MDI.MDIForm.FrmDOGOVOR_CONTRACT_VIEW, Nothing, Nothing, _resident_id, Nothing,
                                    Nothing, Nothing,
                                    Nothing, Nothing, _dog_id, _dog_npp, Nothing, Nothing, Nothing, Nothing,
                                    Nothing, Nothing, Nothing, Nothing)
                    ' The message depends on whether a supplementary-agreement number was entered,
                    ' matching the insert just done.
                    BCCAS.Message.Information(IIf(tbN_DOPSOGL.Text.Trim.Length = 0,
                                                  "Контракт добавлен.",
                                                  "Дополнительное соглашение к контракту добавлено."), Text)
                    ' The form closes only on success. After an RC error or an exception it stays
                    ' open with its input intact.
                    Close()
                Else
                    ' The procedure's own error text is shown instead of a generic message.
                    Common.MsgError(_dataSet.Tables(0).Rows(0)("ERR_MSG").ToString, Text)
                End If
            Catch ex As Exception
                BCCAS.Message.Error("Ошибка при добавлении " & CStr(IIf(tbN_DOPSOGL.Text.Trim.Length = 0, "контракта", "дополнительного соглашения к контракту.")), ex, Text)
            Finally
                ' Runs whether the insert succeeded, returned an error code or threw.
                Common.gConString.Close()
            End Try
        End If
    End Sub
#End Region

End Class
