' Saves a currency operation record from the form's fields by building a single EXECUTE statement
' for a stored procedure: SPR_VAL_OPR_INSERT when the form is in add mode, SPR_VAL_OPR_UPDATE when
' it is in edit mode. The procedure's first result row carries a return code in column RC. Zero
' means success, and the method then tells the MDI parent about the new or changed document. Every
' other code shows a message and, for some codes, moves focus to the field at fault. ToSqlInteger
' turns the numeric text fields into plain digit strings before they are placed in the statement.
Imports System.Data.SqlClient
Imports System.Web

Partial Public Class FrmSPR_VAL_OPRD
    Inherits System.Windows.Forms.Form

#Region " Добавление в таблицу SPR_VAL, VAL_OPRD, SVO_BALANCE и SVO_UPOLNOM (код 169) "
    ''' <summary>
    ''' Runs only when Check() passes. The form-level fields _userOperation, _resident_id, _spr_id
    ''' and _vo_id decide which procedure is called and what identifiers it receives. Each failure
    ''' path ends in Exit Sub, and the Finally blocks still run on those paths.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click

        Dim ds As New DataSet
        ' Validation runs first, but its result is only tested at the If below. The direction and
        ' PS values are still computed for an invalid form, and an invalid form leaves the method
        ' silently.
        Dim isValid As Boolean = Check()
        Dim objAdapter As SqlDataAdapter
        Dim RC As Integer

        ' Keeps only the first character of the trimmed combo text, so "1 - text" becomes "1".
        ' Empty text gives an empty string, which is then sent as ''.
        Dim trim_cmbDIRECTION As String = Mid(cmbDIRECTION.Text.Trim, 1, 1)
        Dim PS_ID As String
        ' An empty PS combo sends the literal NULL. Otherwise the row at SelectedIndex in
        ' ds_PS.Tables(0) supplies PS_ID, so the combo items must stay in the same order as that
        ' table's rows.
        If cmbPS.Text.Trim.Length = 0 Then
            PS_ID = "NULL"
        Else
            PS_ID = ds_PS.Tables(0).Rows(cmbPS.SelectedIndex).Item("PS_ID").ToString.Trim
        End If
        Dim trim_tbNumberSpravki As String = tbNumberSpravki.Text.Trim
        If isValid Then

            If _userOperation = Action.Add Then

                ' Adding needs a chosen client, meaning a positive _resident_id. Zero or negative
                ' goes to the "choose a client" message below.
                If _resident_id > 0 Then

                    Try
                        Dim trim_tbNPP As String = tbNPP.Text.Trim
                        ' Empty optional text fields become the bare word NULL. Other text goes
                        ' through FormatApostropheForSQL and is wrapped in quotes, and numbers go
                        ' through ToSqlInteger or FormatSumForSQL. IIf evaluates both branches, so
                        ' the formatter also runs on empty text even when NULL is chosen.
                        ' FRAG_ADD_SPR is 1 only while _spr_id is 0. For example, on the first
                        ' save of certificate 15 it is 1; after that save _spr_id becomes 15, and
                        ' later saves send NULL. VO_ID and RC go in as 0; the real values are read
                        ' back from the result set.
                        Dim sqlstr As String = "EXECUTE SPR_VAL_OPR_INSERT @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                                               ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                               ", @SPR_ID        = " & ToSqlInteger(trim_tbNumberSpravki.Trim) & _
                                               ", @NPP           = " & ToSqlInteger(tbNPP.Text.Trim) & _
                                               ", @D_PRED        = " & FormatDateForSQL(tbD_PRED.Text.Trim) & _
                                               ", @D_PRED_BANK   = " & IIf(Len(Trim(tbD_PRED_BANK.Text)) = 0, "NULL", FormatDateForSQL(tbD_PRED_BANK.Text.Trim)).ToString & _
           ", @PS_ID         = " & PS_ID & _
                                               ", @N_UVED        = " & IIf(tbN_UVED.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(tbN_UVED.Text.Trim) + "'").ToString & _
                                               ", @SCHET_ID      = " & CStr(DirectCast(cmbNumSchet.SelectedValue, Integer)) & _
                                               ", @D_SPR         = " & FormatDateForSQL(tbD_SPR.Text.Trim) & _
                                               ", @DIRECTION     = '" & trim_cmbDIRECTION.Trim & _
                                               "', @KODOP         = '" & FormatApostropheForSQL(cmbKODOP.Text.Trim) & _
                                               "', @VALK          = " & IIf(Len(Trim(cmbVALK.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbVALK.Text)) & "'").ToString & ",  @VALP          = '" & FormatApostropheForSQL(cmbVALP.Text.Trim) & _
                                               "', @SUMP          = " & FormatSumForSQL(tbSUMP.Text.Trim) & _
                                               ", @D_ZA          = " & FormatDateForSQL(tbD_ZA.Text.Trim) & _
                                               ", @N_ZA          = " & IIf(Len(Trim(tbN_ZA.Text)) = 0, "NULL", "'" & FormatApostropheForSQL(Trim(tbN_ZA.Text)) & "'").ToString & _
                                               ", @SUMK          = " & FormatSumForSQL(tbSUMK.Text.Trim) & _
                                               ", @KKURS         = " & FormatSumForSQL(tbKKURS.Text.Trim) & ", @PRIZ_138      = " & "'0', " & " @KODS_IN_BANK  = NULL, " & " @KOR           = NULL, " & " @D_UVED        = NULL, " & " @N_DOG         = NULL, " & " @D_DOG         = NULL, " & " @D_OZHID       = NULL, " & " @D_IZM_FOR_KOR = NULL, " & " @D_SPR_DR_BANK = NULL, " & " @D_ACCEPT      = NULL, " & " @PRIM          = " & IIf(tbPrim.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPrim.Text.Trim) & "'").ToString & _
           ", @FIO_UPOLNOMR1 = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(Trim(cmbFIOUpolnomR1.Text)) & "'").ToString & _
           ", @DOL_UPOLNOMR1 = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(Trim(tbDOLUpolnomR1.Text)) & "'").ToString & _
           ", @FIO_UPOLNOMR2 = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(Trim(cmbFIOUpolnomR2.Text)) & "'").ToString & _
           ", @DOL_UPOLNOMR2 = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(Trim(tbDOLUpolnomR2.Text)) & "'").ToString & _
            ", @FIO_UPOLNOMB  = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(Trim(cmbFIOUpolnomB.Text)) & "'").ToString & _
           ", @DOL_UPOLNOMB  = " & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(Trim(tbDOLUpolnomB.Text)) & "'").ToString & _
           ", @UNI_ID        = " & "NULL, " & " @SPR_ID_SELNEZO	= " & "NULL, " & " @NPP_SELNEZO		= " & "NULL, " & " @D_LOAD        = " & "NULL, " & " @D_AUTHORISE	= " & "NULL, " & " @FRAG_ADD_SPR  = " & IIf(_userOperation = Action.Add AndAlso _spr_id = 0, "1", "NULL") & ", " & " @UID		     = " & BCCAS.Current.User.UID.ToString & "," & " @VO_ID         = 0, " & " @RC            = 0"


                        ' The adapter is built from a connection string, and Fill opens and closes
                        ' its own connection around the statement.
                        objAdapter = New SqlDataAdapter(sqlstr, Common.gConString)
                        objAdapter.SelectCommand.CommandTimeout = Common.gCommandTimeout
                        ' The procedure must return at least one row with an RC column. With no
                        ' row, Rows(0) throws, and the Catch below reports it.
                        objAdapter.Fill(ds)

                        ' A NULL RC makes Convert.ToInt32 throw, which is also handled by the
                        ' Catch.
                        RC = Convert.ToInt32(ds.Tables(0).Rows(0).Item("RC"))

                        ' Only code 0 continues. Each other listed code shows its own message and
                        ' leaves the method, and focus goes to the control the message refers to
                        ' where there is one. Codes not listed are reported with their number.
                        Select Case RC
                            Case 0

                                ' The identifier of the newly inserted operation is read from the
                                ' same result row as RC.
                                Dim _vo_id As Integer = Convert.ToInt32(ds.Tables(0).Rows(0).Item("VO_ID"))

                                ' AddDocument takes nineteen nullable arguments. Only four are
                                ' filled here: position 1 is the SVO form kind, 4 is the client,
                                ' 14 is the certificate number and 15 is the new operation id. The
                                ' rest stay without a value.
                                Dim ParamMDI_1 As New Integer

                                ParamMDI_1 = MDI.MDIForm.SVO
                                Dim ParamMDI_2 As New System.Nullable(Of Integer)
                                ParamMDI_2 = Nothing
                                Dim ParamMDI_3 As New System.Nullable(Of Integer)
                                ParamMDI_3 = Nothing
                                Dim ParamMDI_4 As New System.Nullable(Of Integer)
                                ParamMDI_4 = _resident_id
                                Dim ParamMDI_5 As New System.Nullable(Of Integer)
                                ParamMDI_5 = Nothing
                                Dim ParamMDI_6 As New System.Nullable(Of Integer)
                                ParamMDI_6 = Nothing
                                Dim ParamMDI_7 As New System.Nullable(Of Integer)
                                ParamMDI_7 = Nothing
                                Dim ParamMDI_8 As New System.Nullable(Of Integer)
                                ParamMDI_8 = Nothing
                                Dim ParamMDI_9 As New System.Nullable(Of Integer)
                                ParamMDI_9 = Nothing
                                Dim ParamMDI_10 As New System.Nullable(Of Integer)
                                ParamMDI_10 = Nothing
                                Dim ParamMDI_11 As New System.Nullable(Of Integer)
                                ParamMDI_11 = Nothing
                                Dim ParamMDI_12 As New System.Nullable(Of Integer)
                                ParamMDI_12 = Nothing
                                Dim ParamMDI_13 As New System.Nullable(Of Integer)
                                ParamMDI_13 = Nothing
                                Dim ParamMDI_14 As New System.Nullable(Of Integer)
                                ' CInt parses the same text that ToSqlInteger already accepted for
                                ' @SPR_ID in the statement.
                                ParamMDI_14 = CInt(trim_tbNumberSpravki)
                                Dim ParamMDI_15 As New System.Nullable(Of Integer)
                                ParamMDI_15 = _vo_id
                                Dim ParamMDI_16 As New System.Nullable(Of Integer)
                                ParamMDI_16 = Nothing
                                Dim ParamMDI_17 As New System.Nullable(Of Integer)
                                ParamMDI_17 = Nothing
                                Dim ParamMDI_18 As New System.Nullable(Of Integer)
                                ParamMDI_18 = Nothing
                                ' Declared without an assignment, so it is passed as an empty
                                ' nullable.
                                Dim ParamMDI_19 As New System.Nullable(Of Integer)

                                ' Called only after a successful insert, so the MDI parent
                                ' receives the id the procedure produced.
                                MDI.AddDocument(ParamMDI_1, ParamMDI_2, ParamMDI_3, ParamMDI_4, ParamMDI_5, ParamMDI_6, ParamMDI_7, ParamMDI_8, ParamMDI_9, ParamMDI_10, ParamMDI_11, ParamMDI_12, ParamMDI_13, ParamMDI_14, ParamMDI_15, ParamMDI_16, ParamMDI_17, ParamMDI_18, ParamMDI_19)

                                ' Always true inside the add branch. After the success message the
                                ' fields are cleared, and then the entered certificate number is
                                ' stored in _spr_id, so later adds on this form send NULL for
                                ' FRAG_ADD_SPR. Exit Select jumps to the tbNPP.Focus call below.
                                If _userOperation = Action.Add Then
                                    MsgBox("Справка добавлена.", MsgBoxStyle.Information, Me.Text)
                                    ClsFields()
                                    _spr_id = CInt(trim_tbNumberSpravki)
                                    Exit Select
                                End If

                                MsgBox("Валютная операция добавлена.", MsgBoxStyle.Information, Me.Text)
                                ClsFields()
                            Case 10
                                Common.MsgError("Ошибка при добавлении.", Me.Text)
                                Exit Sub
                            Case 20
                                Common.MsgError("Ошибка при вычислении идентификатора.", Me.Text)
                                Exit Sub
                            Case 40
                                Common.MsgError("Код валюты отсутствует в справочнике.", Me.Text)
                                cmbVALP.Focus()
                                Exit Sub
                            Case 50
                                Common.MsgError("Код операции отсутствует в справочнике.", Me.Text)
                                cmbKODOP.Focus()
                                Exit Sub
                            Case 51
                                Common.MsgError("Не определён признак Идентификации валютной операции (по 117-И или по 138-И).", Me.Text)
                                Exit Sub
                            Case 52
                                Common.MsgError("Код ВО не входит в перечень кодов, действующих дату СВО.", Me.Text)
                                cmbKODOP.Focus()
                                Exit Sub
                            Case 53
                                Common.MsgError("ВО идентифицирована по Инструкции № 117-И, но дата ВО больше либо равна дате вступления в силу Инструкции № 138-И.", Me.Text)
                                tbD_SPR.Focus()
                                Exit Sub
                            Case 60
                                Common.MsgError("Ошибка добавления уполномоченного лица Клиента Банка.", Me.Text)
                                Exit Sub
                            Case 70
                                Common.MsgError("Ошибка добавления уполномоченного лица Банка.", Me.Text)
                                Exit Sub
                            Case 100
                                Common.MsgError("Ошибка при регистрации события.", Me.Text)
                                Exit Sub
                            Case 110
                                Common.MsgError("Отсутствует счёт Клиента банка.", Me.Text)
                                cmbNumSchet.Focus()
                                Exit Sub
                            Case 120
                                Common.MsgError("Отсутствует Паспорт сделки Клиента банка.", Me.Text)
                                cmbPS.Focus()
                                Exit Sub
                            Case 130
                                Common.MsgError("Дублирование порядковых номеров справки и записи в справке.", Me.Text)
                                tbNPP.Focus()
                                Exit Sub
                            Case Else
                                Common.MsgError("Необработанный код возврата процедуры SPR_VAL_OPR_INSERT: " & RC.ToString, Me.Text)
                                Exit Sub
                        End Select
                        ' Reached only on success and puts the cursor on the record number, ready
                        ' for the next entry.
                        tbNPP.Focus()
                    Catch ex As Exception
                        ' ex.ToString includes the exception type and stack trace, so parse, cast
                        ' and database errors from the statement all appear in full.
                        Common.MsgError("Ошибка при добавлении." & vbNewLine & ex.ToString, Me.Text)
                        Exit Sub
                    Finally
                        ' Runs on every exit from the Try, including the Exit Sub calls inside the
                        ' Select.
                        Common.gConString.Close()
                    End Try
                Else
                    ' Nothing is sent to the database when no client has been chosen.
                    Common.MsgError("Выберите Клиента Банка.", Me.Text)
                    Exit Sub
                End If
            End If

            ' This is a separate If rather than an ElseIf. A successful add falls through to this
            ' test, which is false in add mode.
            If _userOperation = Action.Edit Then
                Try
                    ' Unlike the insert, the bank id comes from gBANK_ID, and VO_ID and SPR_ID
                    ' come from form state rather than text boxes. SPR_ID_SELNEZO and NPP_SELNEZO
                    ' use the short-circuit If operator, so ToSqlInteger runs only on non-empty
                    ' text and an empty box becomes NULL without being parsed. No FRAG_ADD_SPR or
                    ' VO_ID output is requested.
                    Dim sqlstr As String = "EXECUTE SPR_VAL_OPR_UPDATE @BANK_ID       = " & gBANK_ID.ToString & _
                                           ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                           ", @VO_ID         = " & _vo_id.ToString & _
                                           ", @SPR_ID        = " & _spr_id.ToString & _
                                           ", @D_PRED        = " & FormatDateForSQL(tbD_PRED.Text.Trim) & _
                                           ", @D_PRED_BANK   = " & IIf(tbD_PRED_BANK.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbD_PRED_BANK.Text.Trim)).ToString & _
           ", @NPP           = " & ToSqlInteger(tbNPP.Text.Trim) & _
                                           ", @PS_ID         = " & PS_ID & _
                                           ", @N_UVED        = " & IIf(tbN_UVED.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(tbN_UVED.Text.Trim()) + "'").ToString & _
                                           ", @SCHET_ID      = " & CStr(DirectCast(cmbNumSchet.SelectedValue, Integer)) & _
                                           ", @D_SPR         = " & FormatDateForSQL(tbD_SPR.Text.Trim) & _
                                           ", @DIRECTION     = '" & trim_cmbDIRECTION.Trim & _
                                           "', @KODOP         = '" & FormatApostropheForSQL(cmbKODOP.Text.Trim) & _
                                           "', @VALP          = '" & FormatApostropheForSQL(cmbVALP.Text.Trim) & _
                                           "', @VALK          = " & IIf(cmbVALK.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(cmbVALK.Text.Trim) + "'").ToString & _
                                           ",  @SUMP          = " & FormatSumForSQL(tbSUMP.Text.Trim) & _
                                           ", @D_ZA          = " & FormatDateForSQL(tbD_ZA.Text.Trim) & _
                                           ", @N_ZA          = " & IIf(tbN_ZA.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(tbN_ZA.Text.Trim()) + "'").ToString & _
                                           ", @SUMK          = " & FormatSumForSQL(tbSUMK.Text.Trim) & _
                                           ", @KKURS         = " & FormatSumForSQL(tbKKURS.Text.Trim) & ", @PRIZ_138      = " & "'0', " & " @KODS_IN_BANK  = NULL, " & " @KOR           = NULL, " & " @D_UVED        = NULL, " & " @N_DOG         = NULL, " & " @D_DOG         = NULL, " & " @D_OZHID       = NULL, " & " @D_IZM_FOR_KOR = NULL, " & " @D_SPR_DR_BANK = NULL, " & " @D_ACCEPT      = NULL, " & " @PRIM          = " & IIf(tbPrim.Text.Trim.Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPrim.Text.Trim) & "'").ToString & _
           ", @FIO_UPOLNOMR1 = " & IIf(cmbFIOUpolnomR1.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(Trim(cmbFIOUpolnomR1.Text)) & "'").ToString & _
           ", @DOL_UPOLNOMR1 = " & IIf(tbDOLUpolnomR1.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(Trim(tbDOLUpolnomR1.Text)) & "'").ToString & _
           ", @FIO_UPOLNOMR2 = " & IIf(cmbFIOUpolnomR2.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(Trim(cmbFIOUpolnomR2.Text)) & "'").ToString & _
           ", @DOL_UPOLNOMR2 = " & IIf(tbDOLUpolnomR2.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(Trim(tbDOLUpolnomR2.Text)) & "'").ToString & _
            ", @FIO_UPOLNOMB  = " & IIf(cmbFIOUpolnomB.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(Trim(cmbFIOUpolnomB.Text)) & "'").ToString & _
           ", @DOL_UPOLNOMB  = " & IIf(tbDOLUpolnomB.Text.Trim.Length = 0, "NULL", "'" + FormatApostropheForSQL(Trim(tbDOLUpolnomB.Text)) & "'").ToString & _
           ", @UNI_ID        = NULL, @SPR_ID_SELNEZO	= " & If(tbSPR_ID_SELNEZO.Text.Trim.Length = 0, "NULL", ToSqlInteger(tbSPR_ID_SELNEZO.Text.Trim)) & "," & " @NPP_SELNEZO		= " & If(tbNPP_SELNEZO.Text.Trim.Length = 0, "NULL", ToSqlInteger(tbNPP_SELNEZO.Text.Trim)) & "," & " @UID		     = " & BCCAS.Current.User.UID.ToString & "," & " @RC            = 0"

                    ' As in the add path, Fill manages the connection and the first table's first
                    ' row must carry RC.
                    objAdapter = New SqlDataAdapter(sqlstr, Common.gConString)
                    ds.Clear()
                    objAdapter.SelectCommand.CommandTimeout = Common.gCommandTimeout
                    objAdapter.Fill(ds)

                    RC = Convert.ToInt32(ds.Tables(0).Rows(0).Item("RC"))

                    ' The codes match the insert path except for 11 and 12, which only the update
                    ' returns. The 60, 70 and 130 messages are worded for editing.
                    Select Case RC
                        Case 0
                            ' Success notifies the MDI parent that an SVO document changed. The
                            ' fields are not cleared, so the edited values stay on screen.
                            MDI.EditDocument(MDI.MDIForm.SVO)
                            MsgBox("Валютная операция изменена.", MsgBoxStyle.Information, Me.Text)
                        Case 10
                            Common.MsgError("Ошибка при редактировании валютной операции.", Me.Text)
                            Exit Sub
                        Case 11
                            Common.MsgError("Ошибка при изменении таблицы Нарушений.", Me.Text)
                            Exit Sub
                        Case 12
                            Common.MsgError("Ошибка при изменении таблицы ГОД.", Me.Text)
                            Exit Sub
                        Case 40
                            Common.MsgError("Код валюты отсутствует в справочнике.", Me.Text)
                            cmbVALP.Focus()
                            Exit Sub
                        Case 50
                            Common.MsgError("Код операции отсутствует в справочнике.", Me.Text)
                            cmbKODOP.Focus()
                            Exit Sub
                        Case 51
                            Common.MsgError("Не определён признак Идентификации валютной операции (по 117-И или по 138-И).", Me.Text)
                            Exit Sub
                        Case 52
                            Common.MsgError("Код ВО не входит в перечень кодов, действующих дату СВО.", Me.Text)
                            cmbKODOP.Focus()
                            Exit Sub
                        Case 53
                            Common.MsgError("ВО идентифицирована по Инструкции № 117-И, но дата ВО больше либо равна дате вступления в силу Инструкции № 138-И.", Me.Text)
                            tbD_SPR.Focus()
                            Exit Sub
                        Case 60
                            Common.MsgError("Ошибка при редактировании уполномоченного лица Клиента Банка.", Me.Text)
                            Exit Sub
                        Case 70
                            Common.MsgError("Ошибка при редактировании уполномоченного лица Банка.", Me.Text)
                            Exit Sub
                        Case 100
                            Common.MsgError("Ошибка при регистрации события.", Me.Text)
                            Exit Sub
                        Case 110
                            Common.MsgError("Отсутствует счёт Клиента банка.", Me.Text)
                            cmbNumSchet.Focus()
                            Exit Sub
                        Case 120
                            Common.MsgError("Отсутствует Паспорт сделки Клиента банка.", Me.Text)
                            cmbPS.Focus()
                            Exit Sub
                        Case 130
                            Common.MsgError("Дублирование порядкового номера записи в справке.", Me.Text)
                            tbNPP.Focus()
                            Exit Sub
                        Case Else
                            Common.MsgError("Необработанный код возврата процедуры SPR_VAL_OPR_UPDATE: " & RC.ToString, Me.Text)
                            Exit Sub
                    End Select
                    tbNPP.Focus()
                Catch ex As Exception
                    ' Any exception from building the statement, filling the data set or reading
                    ' RC ends up here. Because this is the end of the method, no Exit Sub is
                    ' needed.
                    Common.MsgError("Ошибка при изменении валютной операции." & vbNewLine & ex.ToString, Me.Text)
                Finally
                    Common.gConString.Close()
                End Try
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Parses with the invariant culture and NumberStyles.Integer, so surrounding spaces and a
    ''' leading sign are accepted, and the result is re-rendered as an optional minus plus digits.
    ''' For example, " 042 " gives "42" and "-7" gives "-7". Empty or non-numeric text throws
    ''' FormatException, and values outside the Long range throw OverflowException; the callers'
    ''' Catch blocks report both.
    ''' </summary>
    Private Shared Function ToSqlInteger(ByVal value As String) As String
        Return Long.Parse(value, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

End Class
