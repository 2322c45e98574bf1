' Prepares the deal passport form when it opens. It fills the header from global values and loads
' the lookup combo boxes. For a new record it resets the ids to zero; otherwise it loads the
' stored record through FillFields. Finally it sets the caption and which buttons are enabled and
' visible from the operation, the PrReadOnly flag and the user's access rights. FillFields calls
' its readers in a fixed order, ending with Read_UpolnomB and Read_UpolnomR. Each of those two
' runs a stored procedure by id, copies FIO and DOL into the form and closes the shared gConString
' connection.
Imports BCCAS.Security
Imports BCCAS.Universal
Imports BCCAS.Data
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine

Imports ClosedXML.Excel
Imports BCCAS.Exceptions

Partial Public Class FrmPS_Contract
    Inherits System.Windows.Forms.Form

    Private Sub FrmPS_Contract_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        tbD_PS.Text = Format(gBaseDate, "dd.MM.yyyy")

        ' Takes characters 0–3 and 5–8, skipping the character at index 4, so a nine-character
        ' value splits into two four-character parts. A value shorter than nine characters throws
        ' ArgumentOutOfRangeException here.
        tbRegN1.Text = gBankRegNumber.Substring(0, 4)
        tbRegN2.Text = gBankRegNumber.Substring(5, 4)

        cmbKodContract.Items.Clear()

        ' When this returns True, the rest of the load is skipped, so the captions, combos and
        ' buttons keep their designer state.
        If Vid_KontrRead(cmbKodContract, 1) Then Exit Sub

        ' Setting index 0 throws on an empty list, so this relies on Vid_KontrRead having added at
        ' least one item whenever it returned False.
        cmbKodContract.SelectedIndex = 0
        cmbKodContract.Focus()

        FillTabPodpisi()

        Me.cmbF1_R62_SROK.Items.Clear()
        Me.cmbF1_R62_SROK.Items.Add("0000")
        Me.cmbF1_R62_SROK.Items.Add("НДАН")
        Me.cmbF1_R62_SROK.Items.Add("СВТР")

        Me.cmbVID_USLUG.Items.Clear()
        ' The selection is cleared only when the reader returns 0; any other result leaves the
        ' combo's selection as the reader set it.
        If Read_VID_USLUG_DS(cmbVID_USLUG, DS_VID_USLUG, "") = 0 Then
            cmbVID_USLUG.SelectedIndex = -1
        End If

        Me.cmbSALDO_VALK.Items.Clear()
        ' Like the contract-type read above, a True result ends the load before the closing
        ' reasons and the add/edit branch run.
        If VALWRead(cmbSALDO_VALK) Then Exit Sub
        cmbSALDO_VALK.SelectedIndex = -1

        Me.cmbO_CLOSE.Items.Clear()
        cmbO_CLOSE.Items.Add("3.18.1")
        cmbO_CLOSE.Items.Add("3.18.2")
        cmbO_CLOSE.Items.Add("3.18.3")
        cmbO_CLOSE.Items.Add("2557-У")
        cmbO_CLOSE.Text = ""


        ' ReDim with upper bound 3 gives four elements, indexed 0 to 3. They are parallel to the
        ' four codes just added to cmbO_CLOSE, in the same order.
        ReDim ArrayOsnClosePS(3)
        ArrayOsnClosePS(0) = "3.18.1 - в связи с переводом контракта (договора) на обслуживанием в другой банк"
        ArrayOsnClosePS(1) = "3.18.2 - в связи с исполнением сторонами всех обязательств по контракту (договору)"
        ArrayOsnClosePS(2) = "3.18.3 - по истечении 180 календарных дней, с завершения исполнения обязательств по контракту (договору)"
        ArrayOsnClosePS(3) = "2557-У - на основании Указания Банка России №2557-У от 29 декабря 2010 года"

        ' On add, zero ids mark that no stored passport or contract exists yet. PrReadOnly is not
        ' set on this path.
        If _userOperation = Action.Add Then
            FillTabResidentRekvizit()
            _ps_id = 0
            _dog_id = 0
            _dog_npp = 0

            Me.tbInPartner.Text = ""

            If [GLOBAL].ABN_FLAG_ADD_PS Then
                FillFields_ABN()
            End If
        Else
            ' PrReadOnly is set to True before FillFields runs. Below, it decides the caption,
            ' whether Save is enabled and whether the editing buttons stay visible.
            PrReadOnly = True

            FillFields()

            Me.cmbVALK4.Items.Clear()
            Me.cmbNameVALK4.Items.Clear()
            With Me
                ' An empty permissions grid (CurrentRowIndex -1 on .NET, 0 under Mono) preselects no currency.
                If PSVALWRead(_resident_id, _ps_id, .cmbVALK4, .cmbNameVALK4) = 0 AndAlso .gridRAZRESH.CurrentRowIndex >= 0 AndAlso .BindingContext(.gridRAZRESH.DataSource, .gridRAZRESH.DataMember).Count > 0 Then
                    ' Reads the VALK cell of the current permissions row and selects the matching
                    ' currency. FindStringExact returns -1 when nothing matches, which leaves no
                    ' currency selected.
                    .cmbVALK4.SelectedIndex = .cmbVALK4.FindStringExact(CStr(.gridRAZRESH(.gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, Me.tsgridRAZRESHColumnsCount, "VALK"))))
                End If
            End With
        End If

        ' Captured after FillFields, so in the edit path it holds whatever closing reason the load
        ' left in the combo; on add it stays empty.
        pO_CLOSE = cmbO_CLOSE.Text.Trim()
        ' Add always gets the adding caption. Any other operation gets the editing caption only
        ' when the form is not read-only and the user has the Edit right; otherwise it gets the
        ' viewing caption.
        Me.Text = If(_userOperation = Action.Add, _
               "Добавление Паспорта сделки (контракт) по форме Инструкции 117-И", _
             If(Not PrReadOnly AndAlso MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit), _
                 "Редактирование Паспорта сделки (контракт) по форме Инструкции 117-И", _
                 "Просмотр Паспорта сделки (контракт) по форме Инструкции 117-И"))
        Me.cmbSave.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")
        ' Save is enabled in two cases only: Add with the Add right, or Edit with the Edit right
        ' while not read-only. Every other combination disables it.
        Me.cmbSave.Enabled = If((_userOperation = Action.Add AndAlso MDI.IsAccess(MDI.MDIForm.UK, User.Access.Add)) Or _
                                 (_userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit) AndAlso Not PrReadOnly), _
                                 True, False)
        ' The button text toggles on whether D_AUTHORISE is non-empty. It is enabled only in Edit
        ' mode with the Edit right and a non-empty D_LOAD.
        Me.BtnAutor.Text = If(D_AUTHORISE.Length > 0, "Отменить авторизацию", "Авторизовать")
        Me.BtnAutor.Enabled = If(_userOperation = Action.Edit AndAlso _
                                   MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit) AndAlso _
                                   D_LOAD.Length > 0, True, False)

        If _userOperation = Action.Add Then
            ' The permissions tab stays disabled while _ps_id is still 0.
            Me.TabRazreshenia.Enabled = False
            Me.BtnPS_MOD.Enabled = False

        Else
            Me.BtnPS_MOD.Enabled = True

            ' Read-only mode or a missing Edit right hides every editing control, including those
            ' for the linked contract.
            If PrReadOnly Or Not MDI.IsAccess(MDI.MDIForm.UK, User.Access.Edit) Then
                Me.cmbSave.Visible = False
                Me.BtnAutor.Visible = False
                Me.btnAdd.Visible = False
                Me.btnEdit.Visible = False
                Me.btnDel.Visible = False
                Me.BtnRekvFromSprav.Visible = False

                Me.btnAddDogovor.Visible = False
                Me.btnEditDogovor.Visible = False
                Me.BtnClrDogovor.Visible = False
                Me.btnFindDogovor.Visible = False
            End If
        End If


        SetLabelsBold(Me)

    End Sub
    Private Sub FillFields()
        ' The passport, contract and permissions are read first; the authorized persons come last.
        Read_PS()

        Read_DOGOVOR(True)

        Load_Razresh()


        Read_UpolnomB()
        Read_UpolnomR()
    End Sub
    Private Sub Read_UpolnomR()
        Dim _ds As New DataSet
        Dim _sqlquery As String
        Dim MyDataAdapter As System.Data.SqlClient.SqlDataAdapter
        ' An id of 0 or less skips the query and leaves the first person's fields unchanged.
        If CurUpolnomR1ID > 0 Then
            Try
                _sqlquery = "EXECUTE UPOLNOMR_SEL_BY_ID  " & _
                                        "@BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
                                        ", @RESIDENT_ID = " & _resident_id.ToString & _
                                        ", @UPOLNOMR_ID = " & CurUpolnomR1ID.ToString
                MyDataAdapter = New System.Data.SqlClient.SqlDataAdapter _
                        (_sqlquery, gConString)
                MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                MyDataAdapter.Fill(_ds)

                ' If the procedure returns no rows, Rows(0) throws; the Catch reports it as a read
                ' error. DBNull values become empty text.
                If IsDBNull(_ds.Tables(0).Rows(0).Item("FIO")) Then
                    Me.cmbFIOUpolnomR1.Text = ""
                Else
                    cmbFIOUpolnomR1.Text = Trim(_ds.Tables(0).Rows(0).Item("FIO"))
                End If
                If IsDBNull(_ds.Tables(0).Rows(0).Item("DOL")) Then
                    Me.tbDOLUpolnomR1.Text = ""
                Else
                    tbDOLUpolnomR1.Text = Trim(_ds.Tables(0).Rows(0).Item("DOL"))
                End If

            Catch ex As Exception
                Common.MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & vbNewLine & ex.ToString, Me.Text)
            Finally
                ' The shared connection is closed whether or not the read succeeded.
                gConString.Close()
            End Try
        End If

        If CurUpolnomR2ID > 0 Then
            Try
                _sqlquery = "EXECUTE UPOLNOMR_SEL_BY_ID  " & _
                                        "@BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
                                        ", @RESIDENT_ID = " & _resident_id.ToString & _
                                        ", @UPOLNOMR_ID = " & CurUpolnomR2ID.ToString
                MyDataAdapter = New System.Data.SqlClient.SqlDataAdapter _
                        (_sqlquery, gConString)
                ' Fill appends rows to the table already in _ds. Without this Clear, Rows(0) would
                ' still be the first person's row whenever the first block ran.
                _ds.Clear()
                MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                MyDataAdapter.Fill(_ds)

                If IsDBNull(_ds.Tables(0).Rows(0).Item("FIO")) Then
                    Me.cmbFIOUpolnomR2.Text = ""
                Else
                    cmbFIOUpolnomR2.Text = Trim(_ds.Tables(0).Rows(0).Item("FIO"))
                End If
                If IsDBNull(_ds.Tables(0).Rows(0).Item("DOL")) Then
                    Me.tbDOLUpolnomR2.Text = ""
                Else
                    tbDOLUpolnomR2.Text = Trim(_ds.Tables(0).Rows(0).Item("DOL"))
                End If

            Catch ex As Exception
                Common.MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & vbNewLine & ex.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try
        End If

    End Sub
    Private Sub Read_UpolnomB()

        Dim _ds As New DataSet
        Dim _sqlquery As String
        Dim MyDataAdapter As System.Data.SqlClient.SqlDataAdapter
        ' The bank-side person is looked up by bank and id only; unlike the resident lookup, no
        ' resident id is passed.
        If CurUpolnomBID > 0 Then
            Try
                _sqlquery = "EXECUTE UPOLNOMB_SEL_BY_ID  " & _
                                        "@BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
                                        ", @UPOLNOMB_ID = " & CurUpolnomBID.ToString
                MyDataAdapter = New System.Data.SqlClient.SqlDataAdapter _
                        (_sqlquery, gConString)
                MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
                MyDataAdapter.Fill(_ds)

                ' Missing rows and DBNull values are handled as in Read_UpolnomR: a missing row is
                ' reported in the Catch, and a null field becomes empty text.
                If IsDBNull(_ds.Tables(0).Rows(0).Item("FIO")) Then
                    Me.cmbFIOUpolnomB.Text = ""
                Else
                    cmbFIOUpolnomB.Text = Trim(_ds.Tables(0).Rows(0).Item("FIO"))
                End If
                If IsDBNull(_ds.Tables(0).Rows(0).Item("DOL")) Then
                    Me.tbDOLUpolnomB.Text = ""
                Else
                    tbDOLUpolnomB.Text = Trim(_ds.Tables(0).Rows(0).Item("DOL"))
                End If

            Catch ex As Exception
                Common.MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbNewLine & ex.ToString, Me.Text)
            Finally
                gConString.Close()
            End Try
        End If

    End Sub
End Class
