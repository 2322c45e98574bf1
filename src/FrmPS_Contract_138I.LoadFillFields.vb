' Fills the contract deal-passport form (Instruction 138-I) when it opens. On add, it seeds blank
' resident details and a placeholder transfer row; on edit, it loads the stored passport,
' contract, transfers and signatories through FillFields. In both modes it then sets the title,
' button states and visibility from the operation and the user's Insert/Update access. Saldo,
' Read_UpolnomR and Read_UpolnomB each run a stored procedure over the shared gConString
' connection. Each closes that connection in Finally, so they can be called one after another.
Imports ClosedXML
Imports ClosedXML.Excel
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports BCCAS.CriptoBCC
Imports ELSANOR.constant

Partial Public Class FrmPS_Contract_138I
    Inherits System.Windows.Forms.Form

    Private Sub FrmPS_Contract_138I_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Everything before the Vid_KontrRead check runs unconditionally. The two Substring calls
        ' need gBankRegNumber to have at least 9 characters: for "1234/5678" they give "1234" and
        ' "5678", skipping the character at index 4.
        TabPS_Contract.SelectedTab = TabResidentRekvizit
        TabNULL.Dispose()
        tbD_PS.Text = Format(gBaseDate, "dd.MM.yyyy")
        tbRegN1.Text = gBankRegNumber.Substring(0, 4)
        tbRegN2.Text = gBankRegNumber.Substring(5, 4)

        cmbKodContract.Items.Clear()
        ' The rest of the setup runs only when the contract-kind list loads with result 0.
        ' Otherwise the form stays with just the date and registration number filled.
        If VK.Vid_KontrRead(cmbKodContract, 1) = 0 Then
            cmbKodContract.Items.Insert(0, "< Укажите код вида контракта >")
            cmbKodContract.SelectedIndex = 0
            cmbKodContract.Focus()

            FillTabPodpisi()

            cmbVID_USLUG.Items.Clear()
            If VK.Read_VID_USLUG_DS(cmbVID_USLUG, DS_VID_USLUG, "") = 0 Then cmbVID_USLUG.SelectedIndex = -1

            cmbO_CLOSE.Items.Clear()
            ' Adding and editing offer different closing-reason lists. ArrayOsnClosePS is set to
            ' the description array that pairs with the list shown, so indexes in cmbO_CLOSE line
            ' up with it.
            If (_userOperation = Action.Add) Then
                For i As Integer = 0 To constant.O_CLOSE_117I_and_138I.Count - 1
                    cmbO_CLOSE.Items.Add(constant.O_CLOSE_117I_and_138I(i))
                Next
                cmbO_CLOSE.Text = ""
                ArrayOsnClosePS = constant.O_CLOSE_117I_and_138I_DESC
            Else
                For i As Integer = 0 To constant.O_CLOSE_138I.Count - 1
                    cmbO_CLOSE.Items.Add(constant.O_CLOSE_138I(i))
                Next
                cmbO_CLOSE.Text = ""
                ArrayOsnClosePS = constant.O_CLOSE_138I_DESC
            End If

            ' sRezerv is the resident's type text. In add mode it preselects cmbRezerv by exact
            ' match, and FindStringExact yields -1 (no selection) when no item matches.
            sRezerv = VK.Read_PR_Residents_by_ID(_resident_id)

            If PR_PS_MOD_138I Then cmbRezerv.Enabled = False

            If _userOperation = Action.Add Then

                If (sRezerv.Trim.Length = 0) Then

                    ' Cancel requests the form to close. OK leaves the resident type unselected
                    ' for manual entry.
                    If MsgBox("Для удобства ввода ПС в справочнике Клиентов банка укажите тип Клиента банка, в соответствии с Инструкцией Банка России № 138-И." & vbCrLf & "Продолжить ввод ПС?", vbOKCancel, Text) = MsgBoxResult.Cancel Then
                        Close()
                    Else
                        cmbRezerv.SelectedIndex = -1
                    End If
                Else
                    cmbRezerv.SelectedIndex = cmbRezerv.FindStringExact(sRezerv.ToString())
                End If

                FillTabResidentRekvizit()

                tbNAMEB_OFORM.Text = gBankName
                chkPerevod.Visible = True
                chkPerevod.Enabled = True
                ' _ps_id, _dog_id and _dog_npp are zeroed because a new passport has no stored
                ' passport or contract yet.
                _ps_id = 0

                FILL_TAB_PS_PEREVOD()
                ' The transfer panel starts disabled in add mode even though its grid already
                ' holds the placeholder row.
                PnlPerevod.Enabled = False

                _dog_id = 0
                _dog_npp = 0
            Else

                ' Edit mode starts read-only. The title and the button rules below read PrReadOnly
                ' after FillFields has run.
                PrReadOnly = True
                FillFields()
                If PR_PS_MOD_138I Then tbNAMEB_OFORM.Text = gBankName
            End If 'Action.Add <-> Action.Edit

            ' Title choice: Add gives the add title; otherwise read-only or lacking Update access
            ' gives the view title, else the edit title.
            Text = If(_userOperation = Action.Add, "Добавление Паспорта сделки (контракт) по форме Инструкции № 138-И",
                If(PrReadOnly OrElse Not IsAccess(MDIForm.UK, BCCAS.Security.User.Access.Update),
                    "Просмотр Паспорта сделки (контракт) по форме Инструкции № 138-И",
                    "Редактирование Паспорта сделки (контракт) по форме Инструкции № 138-И"))
            cmbSave.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")
            ' Save is enabled for Add only with Insert access, and for Edit only with Update
            ' access while not read-only.
            cmbSave.Enabled = ((_userOperation = Action.Add AndAlso IsAccess(MDIForm.UK, BCCAS.Security.User.Access.Insert)) _
                              Or (_userOperation = Action.Edit AndAlso IsAccess(MDIForm.UK, BCCAS.Security.User.Access.Update) AndAlso Not PrReadOnly))
            ' A non-empty authorisation date switches the button to cancel-authorisation. It is
            ' usable only when editing with Update access and a non-empty load date.
            BtnAutor.Text = If(tbD_AUTHORISE.Text.Length > 0, "Отменить авторизацию", "Авторизовать")
            BtnAutor.Enabled = (_userOperation = Action.Edit AndAlso IsAccess(MDIForm.UK, BCCAS.Security.User.Access.Update) AndAlso tbD_LOAD.Text.Length > 0)

            If _userOperation = Action.Add Then
                BtnPS_MOD.Enabled = False
            Else
                BtnPS_MOD.Enabled = True

                ' For read-only or no-Update users every editing button is hidden rather than
                ' disabled. This covers the contract, transfer, VBK payment and confirmation
                ' buttons.
                If PrReadOnly Or Not IsAccess(MDIForm.UK, BCCAS.Security.User.Access.Update) Then
                    cmbSave.Visible = False
                    BtnAutor.Visible = False
                    BtnRekvFromSprav.Visible = False

                    btnAddDogovor.Visible = False
                    btnEditDogovor.Visible = False
                    BtnClrDogovor.Visible = False
                    btnFindDogovor.Visible = False

                    btnAddPerevod.Visible = False
                    btnEditPerevod.Visible = False
                    btnDelPerevod.Visible = False
                    btnUpPerevod.Visible = False
                    btnDownPerevod.Visible = False

                    btnAddOplataVBK.Visible = False
                    btnEditOplataVBK.Visible = False
                    btnDeleteOplataVBK.Visible = False
                    btnAddSprConfirmVBK.Visible = False
                    btnEditSprConfirmVBK.Visible = False
                    btnDeleteSprConfirmVBK.Visible = False
                End If
            End If

            SetLabelsBold(Me)
        End If

    End Sub

    ''' <summary>
    ''' Builds the initial transfer grid for a new passport. It loads transfers for passport id 0
    ''' and fills the bank registration fields with the same 4+4 split as in Load, but from the
    ''' trimmed number.
    ''' </summary>
    Private Sub FILL_TAB_PS_PEREVOD()
        READ_PS_PEREVOD(0)
        mtbREGNB1.Text = gBankRegNumber.Trim.Substring(0, 4)
        tbREGNB2.Text = gBankRegNumber.Trim.Substring(5, 4)
        Dim row_PerevodsByES As New Dictionary(Of String, Object)

        row_PerevodsByES.Add("PEREVOD_ID", 1)
        row_PerevodsByES.Add("PR_PS", "*")
        row_PerevodsByES.Add("REGNB", gBankRegNumber)
        row_PerevodsByES.Add("D_OFORM_PEREVOD", DBNull.Value)
        row_PerevodsByES.Add("D_CLOSE", DBNull.Value)
        row_PerevodsByES.Add("O_CLOSE", DBNull.Value)

        ' RowWithD_PEREVOD is a form field filled with Dictionary.Add, which throws on a duplicate
        ' key. This method therefore works only once per form instance unless that dictionary is
        ' emptied first.
        RowWithD_PEREVOD.Add("PEREVOD_ID", 1)
        RowWithD_PEREVOD.Add("PR_PS", "*")
        RowWithD_PEREVOD.Add("REGNB", gBankRegNumber)
        ' The two rows differ only in D_OFORM_PEREVOD: this one carries gBaseDate, while the grid
        ' row carries DBNull.
        RowWithD_PEREVOD.Add("D_OFORM_PEREVOD", gBaseDate)
        RowWithD_PEREVOD.Add("D_CLOSE", DBNull.Value)
        RowWithD_PEREVOD.Add("O_CLOSE", DBNull.Value)

        ' Dictionary is a reference type, so RowWithoutD_PEREVOD and the row inserted into the
        ' grid are the same object. A change through either name shows in both.
        RowWithoutD_PEREVOD = row_PerevodsByES

        ' The placeholder row goes in at position 0, ahead of anything READ_PS_PEREVOD(0) placed
        ' in the grid.
        GridPerevod.InsertRow(row_PerevodsByES, 0)

    End Sub

    ''' <summary>
    ''' The order matters. READ_PS_PEREVOD uses _ps_id, and the two signatory reads use the
    ''' CurUpolnom IDs, so those values must be set before their calls run.
    ''' </summary>
    Private Sub FillFields()
        Read_PS()
        Read_DOGOVOR(True)
        READ_PS_PEREVOD(_ps_id)

        ' The extra permissions read applies only to the 138-I modification mode.
        If PR_PS_MOD_138I Then Read_Razresh_For_PS_MOD_138I()

        Read_UpolnomB()
        Read_UpolnomR()

    End Sub

    ''' <summary>
    ''' Runs PS_SALDO_138 for the current bank, resident and passport and pushes the returned table
    ''' into gridSaldo.
    ''' </summary>
    Private Sub Saldo()
        Cursor = Cursors.WaitCursor

        Try
            Dim ds As New DataTable
            Dim dataAdapter As New SqlDataAdapter("EXECUTE PS_SALDO_138  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString _
                                                  & ", @RESIDENT_ID = " & _resident_id.ToString _
                                                  & ", @PS_ID       = " & _ps_id.ToString _
                                                                          , gConString)
            dataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            dataAdapter.Fill(ds)
            gridSaldo.UpdateDataSource(ds)
        Catch ex As Exception
            ' Exit Sub inside Catch still runs Finally, so the connection is closed and the cursor
            ' reset after the error message too.
            Cursor = Cursors.Default
            MsgError("Ошибка при выполнении процедуры PS_SALDO_138." & vbNewLine & ex.Message.ToString, Text)
            Exit Sub
        Finally
            gConString.Close()
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Fills up to two resident signatories. Each is looked up only when its ID is positive, so an
    ''' ID of 0 leaves that pair of fields unchanged.
    ''' </summary>
    Private Sub Read_UpolnomR()

        Dim ds As New DataSet

        If CurUpolnomR1ID > 0 Then
            Try
                Dim dataAdapter As New SqlDataAdapter("EXECUTE UPOLNOMR_SEL_BY_ID  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString _
                                                      & ", @RESIDENT_ID = " & _resident_id.ToString _
                                                      & ", @UPOLNOMR_ID = " & CurUpolnomR1ID.ToString _
                                                                              , gConString)
                With dataAdapter.SelectCommand
                    .CommandTimeout = gCommandTimeout
                End With
                dataAdapter.Fill(ds)

                ' Rows(0) throws when the procedure returns no row. The Catch turns that into the
                ' error message, and DBNull values become empty text.
                If IsDBNull(ds.Tables(0).Rows(0).Item("FIO")) Then
                    cmbFIOUpolnomR1.Text = ""
                Else
                    cmbFIOUpolnomR1.Text = Trim(ds.Tables(0).Rows(0).Item("FIO"))
                End If
                If IsDBNull(ds.Tables(0).Rows(0).Item("DOL")) Then
                    tbDOLUpolnomR1.Text = ""
                Else
                    tbDOLUpolnomR1.Text = Trim(ds.Tables(0).Rows(0).Item("DOL"))
                End If

            Catch ex As Exception
                MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & vbCrLf & ex.ToString, Text)
                ' A failure on the first signatory exits here, so the second lookup is skipped.
                Exit Sub
            Finally
                gConString.Close()
            End Try
        End If

        If CurUpolnomR2ID > 0 Then
            Try
                Dim dataAdapter As New SqlDataAdapter("EXECUTE UPOLNOMR_SEL_BY_ID  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString _
                                                      & ", @RESIDENT_ID = " & _resident_id.ToString _
                                                      & ", @UPOLNOMR_ID = " & CurUpolnomR2ID.ToString _
                                                                          , gConString)
                ' The DataSet is reused, and Clear removes the first result's rows so that Rows(0)
                ' below is the second signatory's row.
                ds.Clear()
                With dataAdapter.SelectCommand
                    .CommandTimeout = gCommandTimeout
                End With
                dataAdapter.Fill(ds)

                If IsDBNull(ds.Tables(0).Rows(0).Item("FIO")) Then
                    cmbFIOUpolnomR2.Text = ""
                Else
                    cmbFIOUpolnomR2.Text = Trim(ds.Tables(0).Rows(0).Item("FIO"))
                End If
                If IsDBNull(ds.Tables(0).Rows(0).Item("DOL")) Then
                    tbDOLUpolnomR2.Text = ""
                Else
                    tbDOLUpolnomR2.Text = Trim(ds.Tables(0).Rows(0).Item("DOL"))
                End If

            Catch ex As Exception
                MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & vbCrLf & ex.ToString, Text)
                Exit Sub
            Finally
                gConString.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Fills the single bank-side signatory by CurUpolnomBID, skipping the lookup when the ID is
    ''' not positive. A missing row or a read error only shows a message, leaving the fields as they
    ''' were.
    ''' </summary>
    Private Sub Read_UpolnomB()

        Dim ds As New DataSet

        If CurUpolnomBID > 0 Then
            Try
                Dim dataAdapter As New SqlDataAdapter("EXECUTE UPOLNOMB_SEL_BY_ID  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString _
                                                      & ", @UPOLNOMB_ID = " & CurUpolnomBID.ToString, gConString)
                With dataAdapter.SelectCommand
                    .CommandTimeout = gCommandTimeout
                End With
                dataAdapter.Fill(ds)

                If IsDBNull(ds.Tables(0).Rows(0).Item("FIO")) Then
                    cmbFIOUpolnomB.Text = ""
                Else
                    cmbFIOUpolnomB.Text = Trim(ds.Tables(0).Rows(0).Item("FIO"))
                End If
                If IsDBNull(ds.Tables(0).Rows(0).Item("DOL")) Then
                    tbDOLUpolnomB.Text = ""
                Else
                    tbDOLUpolnomB.Text = Trim(ds.Tables(0).Rows(0).Item("DOL"))
                End If

            Catch ex As Exception
                MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbCrLf & ex.ToString, Text)
            Finally
                gConString.Close()
            End Try

        End If

    End Sub

End Class
