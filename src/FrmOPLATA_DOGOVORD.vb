' Shows, adds and edits one payment record that belongs to a contract, read and written through
' stored procedures keyed by bank, resident, contract id, contract sequence number and payment id.
' The constructor stores those keys and fills the reference combo boxes, and Load picks the
' regulation index and, in edit mode, reads the record. Changing the regulation combo runs
' TunerFields138I, which enables or disables dependent fields and reloads the operation-code and
' direction lists. Save runs Check, which stops at the first failed rule, and then
' SaveOplataDogovor runs the insert or update procedure. Each pair of code and name combo boxes is
' kept in step by copying SelectedIndex from one box to the other.
Imports System.ComponentModel
Imports BCCAS.Data
Imports BCCAS.Security

Public Class FrmOPLATA_DOGOVORD

    ''' <summary>
    ''' Set once in the constructor; Action.Add selects the insert procedure and an output id, and
    ''' any other value is treated as an update of _opl_id.
    ''' </summary>
    Private ReadOnly _userOperation As Action

    ''' <summary>
    ''' Key parts of the record, passed to every stored procedure call together with the current
    ''' bank id.
    ''' </summary>
    Private _resident_id, _dog_id, _dog_npp As Integer
    ''' <summary>
    ''' Contract type: it comes from the constructor array in add mode or from VID_KONTR when
    ''' reading; only "5" and "6" allow the 99010 detail combo.
    ''' </summary>
    Private _dog_type As String = ""
    ''' <summary>
    ''' Payment id; it is 0 by default and is sent only on read, update and delete, because insert
    ''' receives it as an output parameter.
    ''' </summary>
    Private _opl_id As Integer

    ''' <summary>
    ''' Dataset behind the visible operation-code list, refilled by ReadVIDOP.
    ''' </summary>
    Private DS_KODOP As New DataSet
    ''' <summary>
    ''' Dataset read by KodopName; its row i must match item i of cmbKODOP_ALL.
    ''' </summary>
    Private DS_KODOP_ALL As New DataSet
    ''' <summary>
    ''' Created in code and never added to the form's controls, so it serves only as a hidden copy
    ''' of the operation-code list that KodopName uses for its row count.
    ''' </summary>
    Private cmbKODOP_ALL As New ComboBox

    ''' <summary>
    ''' Fills the fixed and reference combo boxes once, from the constructor; each code box and its
    ''' name box are filled by the same call, so the same index refers to the same entry in both.
    ''' </summary>
    Private Sub FillCombobox()

        ' The detail list has two fixed items whose first character is what SaveOplataDogovor
        ' stores; it stays disabled until code 99010 is chosen for contract type 5 or 6.
        cmbTYPE_99010.Items.Clear()
        cmbTYPE_99010.Items.Add("1 - ОСНОВНОЙ ДОЛГ")
        cmbTYPE_99010.Items.Add("2 - ПРОЦЕНТНЫЕ ПЛАТЕЖИ")
        cmbTYPE_99010.SelectedIndex = -1
        cmbTYPE_99010.Enabled = False

        ' Заполним Validated формата Валюты
        cmbVALP.Items.Clear()
        cmbNameVALP.Items.Clear()

        ' When the reader returns a nonzero value, both boxes of the pair are left with no
        ' selection.
        If VK.VALWRead_For_2(cmbVALP, cmbNameVALP) <> 0 Then
            cmbVALP.SelectedIndex = -1
            cmbNameVALP.SelectedIndex = -1
        End If

        cmbVALK.Items.Clear()
        cmbNameVALK.Items.Clear()
        If VK.VALWRead_For_2(cmbVALK, cmbNameVALK) <> 0 Then
            cmbVALK.SelectedIndex = -1
            cmbNameVALK.SelectedIndex = -1
        End If

        cmbKOD_VAL.Items.Clear()
        cmbNameKOD_VAL.Items.Clear()
        If VK.VALWRead_For_2(cmbKOD_VAL, cmbNameKOD_VAL) <> 0 Then
            cmbKOD_VAL.SelectedIndex = -1
            cmbNameKOD_VAL.SelectedIndex = -1
        End If

        ' Заполним Validated формата Страны
        cmbKODS.Items.Clear()
        CmbNameKODS.Items.Clear()
        ' CountryRead takes the name box first and the code box second, which is the reverse of
        ' the argument order of VALWRead_For_2.
        If VK.CountryRead(CmbNameKODS, cmbKODS) <> 0 Then
            cmbKODS.SelectedIndex = -1
            CmbNameKODS.SelectedIndex = -1
        End If

        cmbKODS_IN_BANK.Items.Clear()
        cmbNameKODS_IN_BANK.Items.Clear()
        If VK.CountryRead(cmbNameKODS_IN_BANK, cmbKODS_IN_BANK) <> 0 Then
            cmbKODS_IN_BANK.SelectedIndex = -1
            cmbNameKODS_IN_BANK.SelectedIndex = -1
        End If

    End Sub

    ''' <summary>
    ''' Loads the stored payment into the controls and returns False, after showing the error, if
    ''' the query does not succeed; only the first returned row is used.
    ''' </summary>
    Private Function ReadOplataDogovor() As Boolean

        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_DOGOVOR_SELECT_BY_ID", CommandType.StoredProcedure)

        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@DOG_ID", _dog_id)
            .AddWithValue("@DOG_NPP", _dog_npp)
            .AddWithValue("@OPL_DOG_ID", _opl_id)
        End With

        Dim info1 = BCCAS.Security.Sql.ExecuteQuery(cmd)

        If (info1.Status <> ExecuteCommandStatus.Success) Then

            BCCAS.Message.Error("Ошибка чтения информации платежа другого Банка.", info1.Error, Text)

            ReadOplataDogovor = False

        Else

            ' Dates are shown as dd.MM.yyyy text, and a DBNull date becomes an empty box.
            Dim drow = info1.DT.Rows(0)

            tbN_KONTR.Text = drow.Item("N_KONTR").ToString()
            tbD_KONTR.Text = If(Not IsDBNull(drow.Item("D_KONTR")), Format(drow.Item("D_KONTR"), "dd.MM.yyyy"), "")
            tbN_DOPSOGL.Text = drow.Item("N_DOPSOGL").ToString()
            tbD_DOPSOGL.Text = If(Not IsDBNull(drow.Item("D_DOPSOGL")), Format(drow.Item("D_DOPSOGL"), "dd.MM.yyyy"), "")
            _dog_type = drow.Item("VID_KONTR").ToString()

            ' The stored PRIZ_138 value is used directly as the combo index, the same value that
            ' SaveOplataDogovor writes. Setting it fires TunerFields138I, which clears and reloads
            ' the direction and operation-code lists. That is why DIRECTION and KODOP are assigned
            ' after this line: assigned earlier, they would be wiped.
            cmbPRIZ_138.SelectedIndex = CType(drow.Item("PRIZ_138"), Integer)

            tbD_REFER.Text = If(Not IsDBNull(drow.Item("D_REFER")), Format(drow.Item("D_REFER"), "dd.MM.yyyy"), "")
            ' FindString matches by prefix, so a stored one-character direction selects the list
            ' item that begins with it.
            cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString(drow.Item("DIRECTION").ToString())
            cmbKODOP.Text = drow.Item("KODOP").ToString()

            'Если значение TYPE_99010 не пустое, то в cmb указываем его, иначе -1
            cmbTYPE_99010.SelectedIndex = If(Not (drow.Item("TYPE_99010").ToString().Length > 0), -1, cmbTYPE_99010.FindString(drow.Item("TYPE_99010").ToString()))

            cmbVALP.Text = drow.Item("VALP").ToString()
            tbSUMP.Text = drow.Item("SUMP").ToString()
            cmbVALK.Text = drow.Item("VALK").ToString()
            tbSUMK.Text = drow.Item("SUMK").ToString()
            tbD_OZHID.Text = If(Not IsDBNull(drow.Item("D_OZHID")), Format(drow.Item("D_OZHID"), "dd.MM.yyyy"), "")

            ' Any non-empty KOR value checks the box; on save a checked box writes "*".
            chkKOR.Checked = If((drow.Item("KOR").ToString().Length > 0), 1, 0)
            tbN_KOR.Text = drow.Item("N_KOR").ToString()

            cmbKODS.Text = drow.Item("KODS").ToString()
            cmbKODS_IN_BANK.Text = drow.Item("KODS_IN_BANK").ToString()
            ' A null document sign selects item 0, which is also the value TunerFields138I forces
            ' when the combo is disabled.
            cmbPR_PRED_DOC.SelectedIndex = If(Not IsDBNull(drow.Item("PR_PRED_DOC")), cmbPR_PRED_DOC.FindString(drow.Item("PR_PRED_DOC").ToString()), 0)
            ' The currency code is looked up exactly after trimming, so a code padded with spaces
            ' in the database still matches.
            cmbKOD_VAL.SelectedIndex = If(Not IsDBNull(drow.Item("KOD_VAL")), cmbKOD_VAL.FindStringExact(drow.Item("KOD_VAL").ToString.Trim()), -1)
            tbPRIM.Text = drow.Item("PRIM").ToString()

            ' REGNB (XY/ZZZZ)
            If drow.Item("REGNB").ToString().Length = 9 Then
                ' A 9-character value such as "1234/GU01" splits into "1234" and "GU01", skipping
                ' the separator at index 4. A value of any other length leaves both boxes
                ' unchanged.
                tbREGNB1.Text = drow.Item("REGNB").ToString().Substring(0, 4)
                tbREGNB2.Text = drow.Item("REGNB").ToString().Substring(5, 4)
            End If

            ReadOplataDogovor = True

        End If

    End Function


    ''' <summary>
    ''' Shared, so callers can delete a payment without opening the form. isMessageOK only
    ''' suppresses the success message; errors are always shown. A return value other than 0 from
    ''' the procedure counts as a failure even when the call itself succeeds.
    ''' </summary>
    Public Shared Sub DeleteOplataDogovor(resident_id As Integer, dog_id As Integer, dog_npp As Integer, opl_dog_id As Integer, Optional isMessageOK As Boolean = True)

        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_DOGOVOR_DELETE", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", resident_id)
            .AddWithValue("@DOG_ID", dog_id)
            .AddWithValue("@DOG_NPP", dog_npp)
            .AddWithValue("@OPL_DOG_ID", opl_dog_id)
        End With

        Dim info1 = BCCAS.Security.Sql.ExecuteCommand(cmd)
        Dim objectText As String = "Удаление платежа из другого Банка"

        If (info1.Status <> ExecuteCommandStatus.Success) Then

            BCCAS.Message.Error("Ошибка при удалении информации платежа другого Банка.", info1.Error, objectText)

        Else

            If info1.ReturnValue = 0 Then
                If (isMessageOK) Then BCCAS.Message.Information("Информация платежа другого Банка удалена.", objectText)
            Else
                BCCAS.Message.Error("Произошла ошибка при удалении информации платежа другого Банка.", objectText)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the form to the database and closes the form only when the procedure returns 0; any
    ''' other outcome keeps the form open with the input intact. It expects Check to have passed,
    ''' because CDbl and CInt below are applied without guards.
    ''' </summary>
    Private Sub SaveOplataDogovor()
        Dim cmd As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand(If(_userOperation = Action.Add,
                                                                            "dbo.OPLATA_DOGOVOR_INSERT",
                                                                            "dbo.OPLATA_DOGOVOR_UPDATE"), CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@DOG_ID", _dog_id)
            .AddWithValue("@DOG_NPP", _dog_npp)

            If _userOperation = Action.Add Then
                ' For inserts the procedure assigns the payment id through this output parameter.
                .Add("@OPL_DOG_ID", SqlDbType.Int).Direction = ParameterDirection.Output
            Else
                .AddWithValue("@OPL_DOG_ID", _opl_id)
            End If

            .AddWithValue("@D_REFER", If(tbD_REFER.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbD_REFER.Text.Trim(), "dd.MM.yyyy"), DBNull.Value))
            ' Only the first character of the direction, the TYPE_99010 detail and the document
            ' sign is stored; for example, "1 - ОСНОВНОЙ ДОЛГ" is saved as "1".
            .AddWithValue("@DIRECTION", If(cmbDIRECTION.Text.Length > 0, cmbDIRECTION.Text.Substring(0, 1), DBNull.Value))
            .AddWithValue("@KODOP", If(cmbKODOP.Text.Length > 0, cmbKODOP.Text, DBNull.Value))
            .AddWithValue("@TYPE_99010", If(cmbTYPE_99010.Text.Length > 0, cmbTYPE_99010.Text.Substring(0, 1), DBNull.Value))
            .AddWithValue("@VALP", If(cmbVALP.Text.Length > 0, cmbVALP.Text, DBNull.Value))
            ' CDbl parses with the current culture; Check has already rejected values that fail to
            ' parse or are not greater than zero.
            .AddWithValue("@SUMP", If(tbSUMP.Text.Length > 0, CDbl(tbSUMP.Text), DBNull.Value))
            .AddWithValue("@VALK", If(cmbVALK.Text.Length > 0, cmbVALK.Text, DBNull.Value))
            .AddWithValue("@SUMK", If(tbSUMK.Text.Length > 0, CDbl(tbSUMK.Text), DBNull.Value))
            .AddWithValue("@D_OZHID", If(tbD_OZHID.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbD_OZHID.Text.Trim(), "dd.MM.yyyy"), DBNull.Value))
            ' The correction flag is stored as "*" or as null, and ReadOplataDogovor treats any
            ' non-empty value as checked.
            .AddWithValue("@KOR", If(chkKOR.Checked, "*", DBNull.Value))
            .AddWithValue("@N_KOR", If(tbN_KOR.Text.Length > 0, CInt(tbN_KOR.Text), DBNull.Value))
            .AddWithValue("@KODS", If(cmbKODS.Text.Length > 0, cmbKODS.Text, DBNull.Value))
            .AddWithValue("@KODS_IN_BANK", If(cmbKODS_IN_BANK.Text.Length > 0, cmbKODS_IN_BANK.Text, DBNull.Value))
            .AddWithValue("@PR_PRED_DOC", If(cmbPR_PRED_DOC.Text.Length > 0, cmbPR_PRED_DOC.Text.Substring(0, 1), DBNull.Value))
            .AddWithValue("@KOD_VAL", If(cmbKOD_VAL.Text.Length > 0, cmbKOD_VAL.Text, DBNull.Value))
            .AddWithValue("PRIM", If(tbPRIM.Text.Length > 0, tbPRIM.Text, DBNull.Value))
            ' The regulation is saved as its combo index, for example "2".
            .AddWithValue("@PRIZ_138", cmbPRIZ_138.SelectedIndex.ToString())
            ' Saved as "1234" + "/" + "0001" = "1234/0001", a 9-character value that
            ' ReadOplataDogovor can split again.
            .AddWithValue("@REGNB", tbREGNB1.Text + "/" + tbREGNB2.Text)
            ' The procedure's own error text; when it comes back empty on a nonzero return, a
            ' generic "Неизвестная ошибка" is shown instead.
            .Add("@ERR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output
        End With

        Dim info = BCCAS.Security.Sql.ExecuteCommand(cmd)

        If info.Status = ExecuteCommandStatus.Success Then
            If info.ReturnValue = 0 Then
                BCCAS.Message.Information(If(_userOperation = Action.Add,
                                             "Информация платежа другого Банка добавлена в базу данных.",
                                             "Изменения внесены в базу данных."),
                                          Me.Text)
                Close()
            Else
                BCCAS.Message.Error("Ошибка при сохранении информации платежа другого Банка.",
                                    If(cmd.Parameters("@ERR_MSG").Value.ToString().Length > 0,
                                       cmd.Parameters("@ERR_MSG").Value.ToString(),
                                       "Неизвестная ошибка"),
                                    Me.Text)
            End If
        Else
            BCCAS.Message.Error("Ошибка при сохранении информации платежа другого Банка.", info.Error, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Applies the rules tied to the regulation index (0, 1 or 2). Index above 0 enables
    ''' correction, expected date and bank country. Index 2 alone enables the preceding-document
    ''' sign. It then reloads the operation codes and directions for that index.
    ''' </summary>
    Private Sub TunerFields138I()

        ' Нормативный правовой акт Банка России № 302-П (cmbPRIZ_138) 
        If (tbD_REFER.Text.Trim.Length > 0 AndAlso (FormatDateForEqual(tbD_REFER.Text.Trim()) >= FormatDateForEqual("01.03.2018")) AndAlso cmbPRIZ_138.SelectedIndex <> 2) Then
            cmbPRIZ_138.SelectedIndex = 2
        End If

        chkKOR.Enabled = (cmbPRIZ_138.SelectedIndex > 0)
        tbD_OZHID.Enabled = (cmbPRIZ_138.SelectedIndex > 0)

        cmbPR_PRED_DOC.Enabled = (cmbPRIZ_138.SelectedIndex > 1)
        ' A disabled document-sign combo is reset to item 0 so that its saved value matches the
        ' default used when reading.
        If Not cmbPR_PRED_DOC.Enabled Then cmbPR_PRED_DOC.SelectedIndex = 0

        ' The correction number is editable only when the regulation index is above 0 and the
        ' correction box is checked, the same rule chkKOR_CheckedChanged applies.
        tbN_KOR.Enabled = If(cmbPRIZ_138.SelectedIndex > 0, chkKOR.Checked, False)

        cmbKODS_IN_BANK.Enabled = (cmbPRIZ_138.SelectedIndex > 0)
        cmbNameKODS_IN_BANK.Enabled = cmbKODS_IN_BANK.Enabled

        If Not cmbKODS_IN_BANK.Enabled Then
            cmbKODS_IN_BANK.SelectedIndex = -1
            cmbNameKODS_IN_BANK.SelectedIndex = -1
        End If

        Call ReadVIDOP()

        ' The current direction text is kept before the list is cleared, then selected again by
        ' prefix in the rebuilt list; if it is no longer listed, nothing is selected.
        Dim sDirection As String = cmbDIRECTION.Text.Trim

        cmbDIRECTION.Items.Clear()

        ' The direction list is read for a date chosen by index: 2 gives "01.10.2022", 1 gives
        ' "01.10.2012", and 0 gives "28.10.2008".
        VK.Read_DIRECTION(cmbDIRECTION, IIf(cmbPRIZ_138.SelectedIndex > 0, If(cmbPRIZ_138.SelectedIndex = 2, "01.10.2022", "01.10.2012"), "28.10.2008"), Me.Name, True)

        If sDirection.Trim.Length > 0 Then cmbDIRECTION.SelectedIndex = cmbDIRECTION.FindString(sDirection)

    End Sub

    ''' <summary>
    ''' Rebuilds both operation-code lists for the date VK.DefProvDate derives from the regulation
    ''' index and payment date. The payment date's TextChanged does not call this, so the lists
    ''' change only when the regulation index changes.
    ''' </summary>
    Private Sub ReadVIDOP()
        Dim sD_PROV As Object

        sD_PROV = VK.DefProvDate(cmbPRIZ_138.SelectedIndex, tbD_REFER.Text.Trim())

        cmbKODOP.Items.Clear()
        DS_KODOP.Clear()
        If VK.Read_VIDOP_DS(cmbKODOP, DS_KODOP, sD_PROV) <> 0 Then
            cmbKODOP.SelectedIndex = -1

        End If

        cmbKODOP_ALL.Items.Clear()
        DS_KODOP_ALL.Clear()
        ' Filled by the same call and date as the visible list, giving KodopName a copy that does
        ' not depend on the visible combo's contents.
        VK.Read_VIDOP_DS(cmbKODOP_ALL, DS_KODOP_ALL, sD_PROV)

    End Sub

    ''' <summary>
    ''' Trims the inputs, then checks the rules in order and stops at the first failure. Each step
    ''' sets item to the control to select. A thrown message is shown as a warning; an empty message
    ''' means the user answered No to a question, so nothing is shown but the control is still
    ''' selected. Returns True only when every rule passes.
    ''' </summary>
    Private Function Check() As Boolean
        Dim item As Control = Nothing

        cmbDIRECTION.Text = cmbDIRECTION.Text.Trim
        cmbKODOP.Text = cmbKODOP.Text.Trim
        cmbVALP.Text = cmbVALP.Text.Trim
        tbSUMP.Text = tbSUMP.Text.Trim
        cmbVALK.Text = cmbVALK.Text.Trim
        tbSUMK.Text = tbSUMK.Text.Trim

        cmbKODS.Text = cmbKODS.Text.Trim
        tbD_OZHID.Text = tbD_OZHID.Text.Trim
        tbREGNB1.Text = tbREGNB1.Text.Trim
        tbREGNB2.Text = tbREGNB2.Text.Trim
        tbN_KOR.Text = tbN_KOR.Text.Trim


        Try

            ' Direction item (cmbDIRECTION) 
            If cmbDIRECTION.Text.Length = 0 Then
                item = cmbDIRECTION
                Throw New Exception("Отсутствует признак (направление) платежа.")
            End If

            ' Kod vid-vali item (cmbKODOP) 
            item = cmbKODOP
            ' The code must be present; a code that is not in the list is allowed only after the
            ' user confirms.
            If cmbKODOP.Text.Length = 0 Then
                Throw New Exception("Отсутствует код вида валютной операции.")
            End If

            ' Kod vid-vali item (cmbKODOP) 
            If cmbKODOP.Text.Trim.Length > 0 AndAlso
                cmbKODOP.FindStringExact(cmbKODOP.Text.Trim) < 0 AndAlso
                BCCAS.Message.Question("Код вида валютной операции отсутствует в Перечне валютных операций клиентов уполномоченных банков.",
                                 "Продолжить выполнение операции?", Me.Text, False) <> Windows.Forms.DialogResult.Yes Then

                Throw New Exception("")

            End If

            ' Kod valuti item (cmbVALP) 
            If cmbVALP.Text.Length = 0 Then
                item = cmbVALP
                Throw New Exception("Отсутствует код валюты платежа.")
            End If

            ' Summa platega item (tbSUMP) 
            item = tbSUMP
            If tbSUMP.Text.Length = 0 Then
                Throw New Exception("Отсутствует сумма платежа.")
            Else
                ' A parse failure and a value of zero or less both end up as the same
                ' "Некорректное значение суммы." message.
                Try
                    If CDbl(tbSUMP.Text) <= 0 Then
                        Throw New Exception("Некорректное значение суммы.")
                    End If
                Catch ex As Exception
                    Throw New Exception("Некорректное значение суммы.")
                End Try
            End If

            ' Kod valutu cenu kontrakta item (cmbVALK) 
            If cmbVALK.Text.Length = 0 Then
                item = cmbVALK
                Throw New Exception("Отсутствует код валюты цены контракта.")
            End If

            ' Summa v valute cenu kontrakta item (tbSUMK) 
            item = tbSUMK
            If tbSUMK.Text.Length = 0 Then
                Throw New Exception("Отсутствует сумма платежа в валюте цены контракта.")
            Else
                Try
                    If CDbl(tbSUMK.Text) <= 0 Then
                        Throw New Exception("Некорректное значение суммы.")
                    End If
                Catch ex As Exception
                    Throw New Exception("Некорректное значение суммы.")
                End Try
            End If

            item = tbSUMP
            ' Equal sums in different currencies, for example 100 USD and 100 EUR, are allowed
            ' only when VK.CheckKLIR_VAL accepts the currency pair. Otherwise a sum below 1, such
            ' as 0.5, asks for confirmation, and a larger sum is rejected. Both sums have already
            ' parsed, so And evaluating both sides is harmless here.
            If (CDbl(tbSUMK.Text) = CDbl(tbSUMP.Text)) And cmbVALK.Text <> cmbVALP.Text Then
                If Not VK.CheckKLIR_VAL(cmbVALK.Text, cmbVALP.Text) Then
                    If CDbl(tbSUMP.Text) < 1 Then

                        If BCCAS.Message.Question("Одинаковые значения суммы платежа в валюте цены контракта и в валюте платежа при разных валютах.",
                                               "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then

                            Throw New Exception("")
                        End If
                    Else
                        Throw New Exception("Одинаковые значения суммы платежа в валюте цены контракта и в валюте платежа при разных валютах.")
                    End If
                End If
            End If

            ' Same currency with different sums, for example 100 USD against 90 USD, is always
            ' rejected; cmbVALK_Validated copies SUMP into SUMK to avoid this.
            If (CDbl(tbSUMK.Text) <> CDbl(tbSUMP.Text)) And cmbVALK.Text = cmbVALP.Text Then
                Throw New Exception("Разные значения суммы платежа в валюте цены контракта и в валюте платежа при одинаковых валютах.")
            End If

            ' Date plateza item (tbD_REFER) (Проверка коректности, полноты) 
            item = tbD_REFER
            ' The payment date is required, must be valid and must not be later than gBaseDate.
            ' From 01.03.2018 the regulation index must be 2; from 01.10.2012 up to that date it
            ' must be 1 or 2; earlier dates accept any index.
            If tbD_REFER.Text.Length > 0 Then
                If (Not CheckDate(tbD_REFER.Text)) Then
                    Throw New Exception("Некорректное значение даты платежа.")
                End If
                If FormatDateForEqual(tbD_REFER.Text) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
                    Throw New Exception("Дата платежа превышает текущую системную дату.")
                End If
                If (FormatDateForEqual(tbD_REFER.Text) >= FormatDateForEqual("01.03.2018")) AndAlso cmbPRIZ_138.SelectedIndex <> 2 Then
                    item = cmbPRIZ_138
                    Throw New Exception("Укажите нормативный правовой акт Банка России № 181-И.")
                End If
                If (FormatDateForEqual(tbD_REFER.Text) >= FormatDateForEqual("01.10.2012") AndAlso FormatDateForEqual(tbD_REFER.Text) < FormatDateForEqual("01.03.2018")) AndAlso cmbPRIZ_138.SelectedIndex <> 1 AndAlso cmbPRIZ_138.SelectedIndex <> 2 Then
                    item = cmbPRIZ_138
                    Throw New Exception("Укажите нормативный правовой акт Банка России № 138-И, либо 181-И.")
                End If
            Else
                Throw New Exception("Не заполнена дата платежа.")
            End If

            ' Kod strani bank item (cmbKODS) 
            If cmbKODS.Text.Length = 0 Then
                item = cmbKODS
                Throw New Exception("Отсутствует код страны банка - получателя (отправителя) платежа.")
            End If

            ' A missing 99010 detail is checked only for contract types "5" and "6", and only
            ' after a confirmation question; for other types it is never required.
            If cmbKODOP.Text.Trim = "99010" AndAlso cmbTYPE_99010.SelectedIndex = -1 Then

                If _dog_type = "5" Or _dog_type = "6" Then

                    If BCCAS.Message.Question("Отсутствует детализация для кода вида валютной операции 99010.",
                                        "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then

                        item = cmbTYPE_99010
                        Throw New Exception("")
                    End If
                End If
            End If

            ' Ojidaemiy srok item (tbD_OZHID) 
            item = tbD_OZHID
            ' Expected-date rules apply only when the regulation index is above 0. Direction has
            ' been checked as non-empty above, so Substring(0, 1) has a character to read.
            If cmbPRIZ_138.SelectedIndex > 0 Then
                ' For an advance payment (direction starting with 0, 2 or 9 and VK.IsOplataAdvance
                ' true) the expected date may be empty after confirmation, but it must not be
                ' earlier than the payment date. For all other payments an expected date is
                ' rejected.
                If (cmbDIRECTION.Text.Substring(0, 1) = "0" Or cmbDIRECTION.Text.Substring(0, 1) = "2" Or cmbDIRECTION.Text.Substring(0, 1) = "9") AndAlso VK.IsOplataAdvance(cmbKODOP.Text.Trim, "01.10.2012") Then ' Авансовый платеж
                    If tbD_OZHID.Text.Length = 0 Then
                        If BCCAS.Message.Question("Отсутствует ожидаемый срок.",
                                            "Продолжить выполнение операции?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then

                            Throw New Exception("")
                        End If
                    Else
                        If FormatDateForEqual(tbD_OZHID.Text) < FormatDateForEqual(tbD_REFER.Text) Then

                            BCCAS.Message.Information("Ожидаемый срок раньше даты платежа.", Me.Text)

                            tbD_OZHID.Focus()
                            ' This case leaves directly with an information message and its own
                            ' focus call, bypassing the Catch block.
                            Return False

                        End If

                    End If
                Else
                    If tbD_OZHID.Text.Length > 0 Then
                        Throw New Exception("Ожидаемый срок указывается для авансовых платежей с признаком 2, 9, 0.")
                    End If
                End If
            End If

            'Regn.Номер XY/ZZZZ
            item = tbREGNB1
            ' The first registration part must be exactly 4 characters that CInt accepts, for
            ' example "1234".
            If tbREGNB1.Text.Length <> 4 Then
                Throw New Exception("Регистрационный номер Банка должен состоять из четырех символов.")
            Else
                Try
                    Dim regnb1 As Integer = CInt(tbREGNB1.Text)
                Catch ex As Exception
                    Throw New Exception("Регистрационный номер Банка должен состоять из четырех цифр.")
                End Try
            End If

            item = tbREGNB2
            If tbREGNB2.Text.Length <> 4 Then
                Throw New Exception("Порядковый номер Банка должен состоять из четырех символов.")
            Else
                ' The second part is 4 characters. When it starts with "GU", only the last two
                ' must convert, so "GU07" passes and "GUxx" fails; otherwise all four must
                ' convert, as in "0012".
                If tbREGNB2.Text.Substring(0, 2) <> "GU" Then
                    Try
                        Dim regnb2 As Integer = CInt(tbREGNB2.Text)
                    Catch ex As Exception
                        Throw New Exception("Порядковый номер Банка должен состоять из четырех цифр.")
                    End Try
                Else
                    Try
                        Dim regnb2 As Integer = CInt(tbREGNB2.Text.Substring(2, 2))
                    Catch ex As Exception
                        Throw New Exception("Некорректное значение 3 и 4 символов в порядковом номере Банка.")
                    End Try
                End If
            End If

            ' Nomer korrektirovki
            item = tbN_KOR
            ' A correction number, when given, must be a whole number above 0, and both
            ' non-numeric and non-positive input produce the same message.
            If tbN_KOR.Text.Trim.Length > 0 Then
                Try
                    If CInt(tbN_KOR.Text.Trim) <= 0 Then
                        Throw New Exception("Некорректное значение порядкового номера корректировки.")
                    End If
                Catch ex As Exception
                    Throw New Exception("Некорректное значение порядкового номера корректировки.")
                End Try
            End If

            ' With the regulation index above 0 and the correction box checked, a payment dated
            ' 28.12.2015 or later must also carry a correction number.
            If cmbPRIZ_138.SelectedIndex > 0 AndAlso chkKOR.Checked AndAlso FormatDateForEqual(tbD_REFER.Text.Trim) >= FormatDateForEqual("28.12.2015") AndAlso tbN_KOR.Text.Trim.Length = 0 Then
                Throw New Exception("Для платежа с признаком корректировки и датой, больше/равной даты вступления в силу указания Банка России № 3865-У, следует указать порядковый номер корректировки.")
            End If


        Catch ex As Exception

            If Not String.IsNullOrEmpty(ex.Message) Then BCCAS.Message.Warning(ex.Message, Me.Text)
            If Not item Is Nothing Then VK.SelectTextInControl(item)

            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' opl_id is needed only for edit mode. dogovorInfo supplies contract number, contract date,
    ''' supplement number, supplement date, contract type and contract currency at indexes 0 to 5,
    ''' and it is used only when adding.
    ''' </summary>
    Public Sub New(userAction As Action, resident_id As Integer, dog_id As Integer, dog_npp As Integer, Optional opl_id As Integer = 0, Optional dogovorInfo As String() = Nothing)

        InitializeComponent()

        _userOperation = userAction

        _resident_id = resident_id
        _dog_id = dog_id
        _dog_npp = dog_npp
        _opl_id = opl_id


        ' The regulation combo is filled before anything selects an index in it, including Load.
        VK.FillInstructionIdentification(cmbPRIZ_138, "")

        FillCombobox()

        VK.ResetControls(Me)
        Me.AddHandlerKeyDown(Me)

        Icon = My.Resources.ico_Oplata

        ' The contract header values are written after VK.ResetControls has already run on the
        ' form.
        If (userAction = Action.Add AndAlso dogovorInfo IsNot Nothing) Then

            tbN_KONTR.Text = dogovorInfo(0)
            tbD_KONTR.Text = dogovorInfo(1)
            tbN_DOPSOGL.Text = dogovorInfo(2)
            tbD_DOPSOGL.Text = dogovorInfo(3)
            _dog_type = dogovorInfo(4)
            cmbVALK.Text = dogovorInfo(5)

        End If


    End Sub

    ''' <summary>
    ''' Selecting index 2 fires TunerFields138I before the record is read; in edit mode
    ''' ReadOplataDogovor then replaces the index with the stored one.
    ''' </summary>
    Private Sub FrmOPLATA_DOGOVORD_Load(sender As Object, e As EventArgs) Handles Me.Load

        cmbPRIZ_138.SelectedIndex = 2

        If _userOperation = Action.Edit Then
            ReadOplataDogovor()
        End If

        ' The title reads add, edit or view. A user without edit access who opens an existing
        ' payment sees the view title.
        Text = If(_userOperation = Action.Add, "Добавление платежа", If(MDI.IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.Edit), "Редактирование платежа", "Просмотр платежа")) & " из другого Банка"
        btnSave.Text = If(_userOperation = Action.Add, "Добавить", "Сохранить")

        ' VB's And binds tighter than Or, so the button is enabled for (add with add access) or
        ' (edit with edit access), and disabled in every other case.
        btnSave.Enabled = (_userOperation = Action.Add AndAlso MDI.IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.Add) Or
                            _userOperation = Action.Edit AndAlso MDI.IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.Edit))

        Dim parent As Control = Me

        SetLabelsBold(parent)
    End Sub

    ''' <summary>
    ''' Walks the control tree recursively and attaches the Enter handler to every tab-stop control
    ''' that is not a button, including controls nested in containers.
    ''' </summary>
    Private Sub AddHandlerKeyDown(ByVal parent As Control)

        For Each Child As Control In parent.Controls

            If Child.TabStop And Not TypeOf Child Is Button Then AddHandler Child.KeyDown, AddressOf Control_KeyDown

            If Child.Controls.Count > 0 Then AddHandlerKeyDown(Child)
        Next
    End Sub

    ' Перемещение по контролам формы кнопкой Enter
    Public Sub Control_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If TypeOf (sender) Is Button Then Exit Sub

        ' Handled stops the default Enter processing, and the arguments move forward among
        ' tab-stop controls, descending into containers and wrapping at the end.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If

    End Sub

    ''' <summary>
    ''' Every regulation change, including the ones made in code from Load, ReadOplataDogovor and
    ''' TunerFields138I itself, goes through here.
    ''' </summary>
    Private Sub cmbPRIZ_138_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbPRIZ_138.SelectedIndexChanged

        TunerFields138I()
    End Sub

    Private Sub tbD_REFER_TextChanged(sender As Object, e As EventArgs) Handles tbD_REFER.TextChanged
        FiltrInputDate(tbD_REFER)
    End Sub

    Private Sub tbD_REFER_Validating(sender As Object, e As CancelEventArgs) Handles tbD_REFER.Validating
        If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' Returns the name of the first row in DS_KODOP_ALL whose KOD equals Kodop and whose PRIZ_138
    ''' fits the regulation index: "1" or "2" for index above 0, "0" for index 0. Returns "" when no
    ''' row matches. It loops over cmbKODOP_ALL's item count and reads the dataset row with the same
    ''' index, so the two must stay the same length and order.
    ''' </summary>
    Private Function KodopName(Kodop As String) As String
        KodopName = ""

        For i As Integer = 0 To cmbKODOP_ALL.Items.Count - 1

            If cmbPRIZ_138.SelectedIndex > 0 Then

                ' Otcechivaem nenaiden v officialnom dokumente kod
                If (DS_KODOP_ALL.Tables(0).Rows(i).Item("PRIZ_138").ToString.Trim = "1" Or DS_KODOP_ALL.Tables(0).Rows(i).Item("PRIZ_138").ToString.Trim = "2") And
                 DS_KODOP_ALL.Tables(0).Rows(i).Item("KOD").ToString.Trim = Kodop Then

                    KodopName = DS_KODOP_ALL.Tables(0).Rows(i).Item("NAMEOP").ToString.Trim
                    Exit For
                End If

            Else

                ' Otcechivaem nenaiden v officialnom dokumente kod
                If DS_KODOP_ALL.Tables(0).Rows(i).Item("PRIZ_138").ToString.Trim = "0" And DS_KODOP_ALL.Tables(0).Rows(i).Item("KOD").ToString.Trim = Kodop Then
                    KodopName = DS_KODOP_ALL.Tables(0).Rows(i).Item("NAMEOP").ToString.Trim
                    Exit For
                End If
            End If
        Next

    End Function

    ''' <summary>
    ''' Leaving the code box refreshes the name box from the hidden list, so typed codes also get
    ''' their names.
    ''' </summary>
    Private Sub cmbKODOP_LostFocus(sender As Object, e As EventArgs) Handles cmbKODOP.LostFocus
        If cmbKODOP.Text.Trim.Length > 0 Then
            tbKODOP.Text = KodopName(cmbKODOP.Text.Trim)

        Else
            tbKODOP.Text = ""
        End If
    End Sub

    Private Sub cmbKODOP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKODOP.SelectedIndexChanged

        ' The tooltip is set only for a code that is exactly in the list. It is deactivated while
        ' the text changes and then reactivated.
        If cmbKODOP.FindStringExact(cmbKODOP.Text.Trim) >= 0 Then
            ToolTipKODOP.Active = False
            ToolTipKODOP.SetToolTip(cmbKODOP, KodopName(cmbKODOP.Text.Trim))
            ToolTipKODOP.Active = True
        End If

        ' Repeats the 99010 rule of cmbKODOP_Validated so that it applies to selections from the
        ' list as well as to typed codes; leaving that state clears the detail.
        If cmbKODOP.Text.Trim = "99010" AndAlso (_dog_type = "5" Or _dog_type = "6") Then
            cmbTYPE_99010.Enabled = True
        Else
            cmbTYPE_99010.SelectedIndex = -1
            cmbTYPE_99010.Enabled = False
        End If

        tbKODOP.Text = KodopName(cmbKODOP.Text.Trim)

    End Sub

    Private Sub cmbKODOP_TextChanged(sender As Object, e As EventArgs) Handles cmbKODOP.TextChanged
        ' Any edit clears the tooltip, so a stale name is not shown for a changed code.
        ToolTipKODOP.SetToolTip(cmbKODOP, "")
    End Sub

    Private Sub cmbKODOP_Validated(sender As Object, e As EventArgs) Handles cmbKODOP.Validated

        If cmbKODOP.Text.Trim = "99010" AndAlso (_dog_type = "5" Or _dog_type = "6") Then
            cmbTYPE_99010.Enabled = True
        Else
            cmbTYPE_99010.SelectedIndex = -1
            cmbTYPE_99010.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the code picker with the same date ReadVIDOP uses. The picker returns its choice
    ''' through sKOD, which is cleared first so that a closed dialog without a choice leaves the
    ''' code unchanged.
    ''' </summary>
    Private Sub btnSelectKODOP_Click(sender As Object, e As EventArgs) Handles btnSelectKODOP.Click
        Dim D_PROV As String = ""
        D_PROV = VK.DefProvDate(cmbPRIZ_138.SelectedIndex, tbD_REFER.Text.Trim())

        Dim frm As New FrmVidopOrVid_Uslug(D_PROV, "")

        sKOD = ""

        If cmbKODOP.Text.Trim.Length > 0 Then
            frm.sKODForFind = cmbKODOP.Text.Trim
        Else
            frm.sKODForFind = ""
        End If

        frm.Tag = "List_KODOP"
        frm.ShowDialog()
        frm.Dispose()

        If sKOD.Trim.Length > 0 Then
            cmbKODOP.Text = sKOD
            tbKODOP.Text = KodopName(sKOD)
        End If

    End Sub

    ''' <summary>
    ''' Each code box and its name box copy SelectedIndex to each other. ComboBox raises
    ''' SelectedIndexChanged only when the index actually changes, so the copy back does not loop.
    ''' </summary>
    Private Sub cmbVALP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVALP.SelectedIndexChanged
        cmbNameVALP.SelectedIndex = cmbVALP.SelectedIndex
    End Sub

    ''' <summary>
    ''' A typed code is matched exactly. An unknown code shows an error and returns focus, and it
    ''' clears the name while leaving the typed text for Check to catch.
    ''' </summary>
    Private Sub cmbVALP_Validated(sender As Object, e As EventArgs) Handles cmbVALP.Validated
        If cmbVALP.Text.Trim.Length > 0 Then
            cmbVALP.SelectedIndex = cmbVALP.FindStringExact(cmbVALP.Text.Trim)

            If cmbVALP.SelectedIndex < 0 Then
                ' Код валюты отсутствует в справочнике
                BCCAS.Message.Error("Код валюты отсутствует в справочнике.", "")

                cmbVALP.Focus()

                cmbNameVALP.SelectedIndex = -1
            End If
        Else
            cmbNameVALP.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbNameVALP_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNameVALP.SelectedIndexChanged
        cmbVALP.SelectedIndex = cmbNameVALP.SelectedIndex
    End Sub

    Private Sub cmbVALK_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbVALK.SelectedIndexChanged
        cmbNameVALK.SelectedIndex = cmbVALK.SelectedIndex
    End Sub

    Private Sub cmbVALK_Validated(sender As Object, e As EventArgs) Handles cmbVALK.Validated

        If cmbVALK.Text.Trim.Length > 0 Then
            cmbVALK.SelectedIndex = cmbVALK.FindStringExact(cmbVALK.Text.Trim)

            If cmbVALK.SelectedIndex < 0 Then
                ' Код валюты отсутствует в справочнике
                BCCAS.Message.Error("Код валюты отсутствует в справочнике.", "")

                cmbVALK.Focus()

                cmbNameVALK.SelectedIndex = -1

            Else
                ' When both currencies are the same, the contract-currency sum is copied from the
                ' payment sum, which satisfies the equal-sum rule in Check.
                If cmbVALP.Text.Trim = cmbVALK.Text.Trim Then tbSUMK.Text = tbSUMP.Text

            End If

        Else
            cmbNameVALK.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbNameVALK_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNameVALK.SelectedIndexChanged
        cmbVALK.SelectedIndex = cmbNameVALK.SelectedIndex
    End Sub

    Private Sub tbSUMP_Validating(sender As Object, e As CancelEventArgs) Handles tbSUMP.Validating
        ' Cancelling Validating keeps focus in the box until the sum formats successfully.
        If Not FormatInputSumWithValidating(sender) Then e.Cancel = True
    End Sub

    Private Sub tbSUMP_TextChanged(sender As Object, e As EventArgs) Handles tbSUMP.TextChanged
        FiltrInputSum(sender)
    End Sub

    Private Sub tbSUMK_Validating(sender As Object, e As CancelEventArgs) Handles tbSUMK.Validating
        If Not FormatInputSumWithValidating(sender) Then e.Cancel = True
    End Sub

    Private Sub tbSUMK_TextChanged(sender As Object, e As EventArgs) Handles tbSUMK.TextChanged
        FiltrInputSum(sender)
    End Sub

    Private Sub cmbKOD_VAL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKOD_VAL.SelectedIndexChanged
        cmbNameKOD_VAL.SelectedIndex = cmbKOD_VAL.SelectedIndex
    End Sub

    Private Sub cmbKOD_VAL_Validated(sender As Object, e As EventArgs) Handles cmbKOD_VAL.Validated
        If cmbKOD_VAL.Text.Trim.Length > 0 Then
            cmbKOD_VAL.SelectedIndex = cmbKOD_VAL.FindStringExact(cmbKOD_VAL.Text.Trim)
            If cmbKOD_VAL.SelectedIndex < 0 Then
                ' Код валюты отсутствует в справочнике
                BCCAS.Message.Error("Код валюты отсутствует в справочнике.", "")

                cmbKOD_VAL.Focus()

                cmbNameKOD_VAL.SelectedIndex = -1

            End If

        Else
            cmbNameKOD_VAL.SelectedIndex = -1
        End If

    End Sub

    Private Sub cmbNameKOD_VAL_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNameKOD_VAL.SelectedIndexChanged
        cmbKOD_VAL.SelectedIndex = cmbNameKOD_VAL.SelectedIndex
    End Sub

    Private Sub tbD_OZHID_TextChanged(sender As Object, e As EventArgs) Handles tbD_OZHID.TextChanged
        FiltrInputDate(tbD_OZHID)
    End Sub
    ''' <summary>
    ''' The expected date has the same input filtering and validation as the payment date.
    ''' </summary>
    Private Sub tbD_OZHID_Validating(sender As Object, e As CancelEventArgs) Handles tbD_OZHID.Validating
        If Not FormatInputDateWithValidating(sender) Then e.Cancel = True
    End Sub


    Private Sub cmbKODS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKODS.SelectedIndexChanged
        CmbNameKODS.SelectedIndex = cmbKODS.SelectedIndex
    End Sub

    ''' <summary>
    ''' Same exact-lookup rule as the currency boxes, applied to the bank's country code.
    ''' </summary>
    Private Sub cmbKODS_Validated(sender As Object, e As EventArgs) Handles cmbKODS.Validated
        If cmbKODS.Text.Trim.Length > 0 Then
            cmbKODS.SelectedIndex = cmbKODS.FindStringExact(cmbKODS.Text.Trim)
            If cmbKODS.SelectedIndex < 0 Then
                ' Код страны отсутствует в справочнике
                BCCAS.Message.Error("Код страны отсутствует в справочнике.", "")

                cmbKODS.Focus()

                CmbNameKODS.SelectedIndex = -1

            End If

        Else
            CmbNameKODS.SelectedIndex = -1
        End If

    End Sub

    Private Sub cmbNameKODS_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbNameKODS.SelectedIndexChanged
        cmbKODS.SelectedIndex = CmbNameKODS.SelectedIndex
    End Sub

    Private Sub cmbKODS_IN_BANK_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbKODS_IN_BANK.SelectedIndexChanged
        cmbNameKODS_IN_BANK.SelectedIndex = cmbKODS_IN_BANK.SelectedIndex
    End Sub

    ''' <summary>
    ''' The in-bank country is checked only when the user enters it, since TunerFields138I clears
    ''' and disables it for regulation index 0.
    ''' </summary>
    Private Sub cmbKODS_IN_BANK_Validated(sender As Object, e As EventArgs) Handles cmbKODS_IN_BANK.Validated
        If cmbKODS_IN_BANK.Text.Trim.Length > 0 Then
            cmbKODS_IN_BANK.SelectedIndex = cmbKODS_IN_BANK.FindStringExact(cmbKODS_IN_BANK.Text.Trim)
            If cmbKODS_IN_BANK.SelectedIndex < 0 Then
                ' Код страны отсутствует в справочнике
                BCCAS.Message.Error("Код страны отсутствует в справочнике.", "")

                cmbKODS_IN_BANK.Focus()

                cmbNameKODS_IN_BANK.SelectedIndex = -1
            End If

        Else
            cmbNameKODS_IN_BANK.SelectedIndex = -1
        End If
    End Sub

    Private Sub cmbNameKODS_IN_BANK_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbNameKODS_IN_BANK.SelectedIndexChanged
        cmbKODS_IN_BANK.SelectedIndex = cmbNameKODS_IN_BANK.SelectedIndex
    End Sub

    ''' <summary>
    ''' Unchecking correction, or regulation index 0, disables the number and clears it, so null is
    ''' saved for N_KOR.
    ''' </summary>
    Private Sub chkKOR_CheckedChanged(sender As Object, e As EventArgs) Handles chkKOR.CheckedChanged

        tbN_KOR.Enabled = If(cmbPRIZ_138.SelectedIndex > 0, chkKOR.Checked, False)

        If Not tbN_KOR.Enabled Then tbN_KOR.Text = ""
    End Sub

    Private Sub tbN_KOR_TextChanged(sender As Object, e As EventArgs) Handles tbN_KOR.TextChanged
        FiltrInputNumber(tbN_KOR)
    End Sub

    ''' <summary>
    ''' Nothing is written unless every rule in Check passes.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If Check() Then
            SaveOplataDogovor()
        End If
    End Sub
End Class
