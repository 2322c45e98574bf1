' Loads and fills the 321-P operation dialog. On load it fills the client, document-type,
' currency, terror, operation-kind and beneficiary lists and the bank details. It then either
' proposes the next free sequence number for a new record or, in correction mode, reads the
' selected ZAPROS_KFM_ALL row and copies its columns into the controls. Client rows are kept in
' DS_Residents so FillOPER can turn a stored RESIDENT_ID back into a combo index, which only works
' because items are added in dataset row order. FillIDForRefereceDoc and DefPRIZ6001 work the
' other way, turning the current selections into SQL literal text and a comma-separated code list.
Imports System.Data.SqlClient
Partial Public Class Frm321P_ADD
    Inherits System.Windows.Forms.Form

#Region " Код для обработки событий " 'Used to process events

    ''' <summary>
    ''' The order matters: every combo is filled before FillOPER runs, because FillOPER selects
    ''' items by index, FindString and FindStringExact and needs those items to exist already. Each
    ''' early Exit Sub leaves the form partly filled.
    ''' </summary>
    Private Sub Frm321P_ADD_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Keeps a reference to the tbDOP_V text box in the DOP_V field.
        DOP_V = tbDOP_V
        ' ---- Add 322-P 12.09.2014 ----
        tab321P.SelectedTab = tabOPER_OSN
        TabNotVisible.Dispose() '??? - не удаляется 
        ' For audit users the add/save button is disabled, so they can open the dialog but not
        ' commit it.
        If BCCAS.Current.User.IsAUDIT Then
            BtnAdd.Enabled = False
        End If
        ' ---- 322-P

        'FILL COMBOs
        Dim iResult As Integer

        ' Both the combo and the dataset are cleared first because SqlDataAdapter.Fill appends
        ' rows to an existing table. Without this, combo item i and DS_Residents row i would drift
        ' apart, and FillOPER would select the wrong client.
        cmbResident.Items.Clear()
        DS_Residents.Clear()
        iResult = Read_ResidentsFor321P(cmbResident, DS_Residents)
        ' A result of 8 means the query ran but returned no rows. A result of 16 (read error) has
        ' already been reported inside the function, and loading continues.
        If iResult = 8 Then
            cmbResident.Items.Clear()
            btnFindResident.Enabled = False
            BtnAdd.Enabled = False
            MsgBox("Список Клиентов c заполненными реквизитами:" & vbNewLine & _
                   "резидент/нерезидент, тип Клиента Банка и с отметкой о включении" & vbNewLine & _
                   " информации по данному Клиенту Банка в ОЭС по 321-П пуст.", _
                    vbInformation + vbOKOnly, "Сообщение")
        End If

        ' The blank first entry lets the user choose no document type. The other texts,
        ' uppercased, must match the Case labels in FillOPER and FillIDForRefereceDoc exactly, or
        ' no document reference is produced.
        cmbDocument.Items.Clear()
        cmbDocument.Items.Add("")
        cmbDocument.Items.Add("Платеж")
        cmbDocument.Items.Add("Справка о валютных операциях")
        cmbDocument.Items.Add("Справка о подтверждающих документах")
        cmbDocument.Items.Add("Справка о поступлении валюты РФ")
        cmbDocument.Items.Add("Паспорт сделки")

        cmbKVALW.Items.Clear()
        tbNameVal.Text = ""
        iResult = VALWRead(cmbKVALW)

        ' The rest of the setup, including the window title and the add/correct branch, runs only
        ' when the currency list loaded with result 0.
        If iResult = 0 Then
            cmbKVALW.SelectedIndex = -1
            tbNameVal.Text = ""

            cmbTERROR.Items.Clear()
            ' The blank item sits at index 0, so FillOPER's prefix search for a stored code such
            ' as "1" lands on index 1 ("1 - ...") and not on the blank entry.
            cmbTERROR.Items.Add("")
            cmbTERROR.Items.Add("1 - в случае приостановления операции с денежными средствами")
            cmbTERROR.Items.Add("2 - в случае совершения операции по зачислению денежных средств")

            cmbVO.Items.Clear()
            ' Any non-zero result from reading operation kinds clears the list and stops the load,
            ' so neither mode is set up.
            iResult = Read_VIDOP_321P(cmbVO, 0)
            If iResult <> 0 Then
                cmbVO.Items.Clear()
                Exit Sub
            End If
            '*** 322-P: Инф-я о наличии выгодоприобретателя
            cmbVP_0.Items.Clear()
            ' The blank entry means no beneficiary information. Stored codes "1" and "2" are
            ' matched by prefix in FillOPER.
            cmbVP_0.Items.Add("")
            '<257-П: конкретные выгодоприобретатели не идентифицируются>
            cmbVP_0.Items.Add("1 — по операции есть выгодоприобретатель, и идентификация его завершена")
            cmbVP_0.Items.Add("2 — по операции есть выгодоприобретатель, и идентификация его на дату направления сообщения не завершена")
            '**************************
            FillBanks()

            ' PRAdd selects between adding a new operation and correcting the row chosen in the
            ' grid of Frm321P.
            If PRAdd Then '- Добавление
                Me.Text = "Добавление операции"
                BtnAdd.Text = "Добавить"

                ' With no current client id the add dialog stops here, before a sequence number is
                ' proposed.
                If MDI.CurrentID.RESIDENT_ID = 0 Then
                    MsgError("Список Клиентов Банка пуст.", Me.Text)
                    Exit Sub
                End If

                Try
                    ' A non-positive result or any exception leaves the number field blank, so the
                    ' user has to enter it.
                    iResult = NextFreeNPP()
                    If iResult > 0 Then
                        tbNUMB_P.Text = iResult.ToString
                    Else
                        tbNUMB_P.Text = ""
                    End If
                Catch ex As Exception
                    tbNUMB_P.Text = ""
                End Try

            Else        '- Коррекция
                Me.Text = "Коррекция операции"
                BtnAdd.Text = "Записать"
                ' Correction mode fills every control from the stored record, so all the lists
                ' above must already be loaded.
                FillOPER(True)
            End If
            ' ---- Add 322-P 12.09.2014 ----
            tab321P.SelectedTab = tabOPER_OSN
            ' The first tab is selected again and focus goes to the client list, so editing starts
            ' on the main operation data.
            cmbResident.Focus()

            ' ---- 322-P
        End If
    End Sub
    '321-П
    Function Read_ResidentsFor321P(ByRef CmbResidents As ComboBox, ByRef DS As DataSet) As Integer
        ' Return codes are 0 when rows were loaded, 8 when the query returned nothing and 16 when
        ' reading failed (an error message is shown); 1 is the starting value. Combo items are
        ' appended in the same order as the rows of DS, which the caller must have cleared.
        Read_ResidentsFor321P = 1
        Try
            ' FOR_321P is passed as the literal 1. BANK_ID and NSET are bound as parameters, and
            ' If substitutes an empty string when gUserNSet is Nothing.
            Dim MyDataAdapter As New SqlDataAdapter("EXECUTE RESIDENTS_SELECT" & _
                                                     " @BANK_ID  = @BANK_ID" & _
                                                     ", @NSET     = @NSET" & _
                                                     ", @FOR_321P = 1", gConString)
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("@NSET", If(gUserNSet, ""))
            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(DS)
            If DS.Tables(0).Rows.Count > 0 Then
                Dim i As Integer
                For i = 0 To DS.Tables(0).Rows.Count - 1
                    ' Only the trimmed NAMER text goes into the combo. The id stays in the dataset
                    ' row with the same index.
                    CmbResidents.Items.Add(DS.Tables(0).Rows(i).Item("NAMER").ToString.Trim)
                Next
                Read_ResidentsFor321P = 0
            Else
                Read_ResidentsFor321P = 8
            End If
        Catch ex As Exception
            Read_ResidentsFor321P = 16
            MsgError("Ошибка чтения информации из таблицы RESIDENTS." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        Finally
            ' Closing in Finally leaves the shared gConString closed whether the read succeeded or
            ' failed.
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Reads the bank row for gBANK_ID and copies six columns into text boxes: NULL becomes an
    ''' empty string and other values are trimmed. If no row comes back, Rows(0) throws, the Catch
    ''' reports a BANKS read error, and the boxes keep their previous text.
    ''' </summary>
    Private Sub FillBanks()
        Dim MyDataSet As New DataSet()
        Try
            ' The bank id is written into the command text as the string form of gBANK_ID, not
            ' bound as a parameter.
            Dim MyDataAdapter As New SqlDataAdapter( _
            "EXECUTE BANKS_SELECT_BY_ID " & _
            " @BANK_ID     = " & gBANK_ID.ToString(), gConString)
            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(MyDataSet)

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("NAMEB")) Then
                tbBankName.Text = ""
            Else
                tbBankName.Text = Trim(MyDataSet.Tables(0).Rows(0).Item("NAMEB"))
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("NAMEB_S")) Then
                tbNAMEB_S.Text = ""
            Else
                tbNAMEB_S.Text = Trim(MyDataSet.Tables(0).Rows(0).Item("NAMEB_S"))
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("REGNB")) Then
                tbBankRegNumber.Text = ""
            Else
                tbBankRegNumber.Text = Trim(MyDataSet.Tables(0).Rows(0).Item("REGNB"))
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("OKATO")) Then
                tbOKATO.Text = ""
            Else
                tbOKATO.Text = Trim(MyDataSet.Tables(0).Rows(0).Item("OKATO"))
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("BIK")) Then
                tbBankBIK.Text = ""
            Else
                tbBankBIK.Text = Trim(MyDataSet.Tables(0).Rows(0).Item("BIK"))
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("INN")) Then
                tbINN.Text = ""
            Else
                tbINN.Text = Trim(MyDataSet.Tables(0).Rows(0).Item("INN"))
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы BANKS." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Finds the ZAPROS_KFM_ALL_ID of the current row in the Frm321P grid, reads that single
    ''' record, and pushes each column into its control. Any exception, including an empty result
    ''' where Rows(0) throws, stops the filling at that point. The controls filled so far keep their
    ''' new values, and the ZAPROS_KFM_ALL error is shown.
    ''' </summary>
    Private Sub FillOPER(ByVal WithAkt As Boolean)
        Dim iResult As Integer
        Dim MyDataSet As New DataSet()
        Dim tmpZAPROS_KFM_ALL_ID As String = ""
        Try
            ' CurrentGrid decides which column layout is used to find the ZAPROS_KFM_ALL_ID column
            ' by name, since the sent and not-sent grids can place it differently.
            If CurrentGrid = "Send" Then

                tmpZAPROS_KFM_ALL_ID = Frm321P.FGrid(Frm321P.FGrid.CurrentRowIndex, GetColNumberByName(Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, "ZAPROS_KFM_ALL_ID"))
            Else
                tmpZAPROS_KFM_ALL_ID = Frm321P.FGrid(Frm321P.FGrid.CurrentRowIndex, GetColNumberByName(Frm321P.FTS_NOTSEND, Frm321P.FTS_NOTSENDColumnsCount, "ZAPROS_KFM_ALL_ID"))
            End If
            Dim MyDataAdapter As New SqlDataAdapter( _
           "EXECUTE ZAPROS_KFM_ALL_SEL_BY_ID" & _
           " @BANK_ID           = @BANK_ID" & _
           ",  @ZAPROS_KFM_ALL_ID = @ZAPROS_KFM_ALL_ID", gConString)
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            ' If substitutes an empty string when no id could be read from the grid.
            MyDataAdapter.SelectCommand.Parameters.AddWithValue("@ZAPROS_KFM_ALL_ID", If(tmpZAPROS_KFM_ALL_ID, ""))
            MyDataAdapter.SelectCommand.CommandTimeout = gCommandTimeout
            MyDataAdapter.Fill(MyDataSet)
            'Резидент
            Dim i As Integer
            For i = 0 To DS_Residents.Tables(0).Rows.Count - 1
                ' A linear search of DS_Residents. The matching row index is used directly as the
                ' combo index, which relies on the one-to-one order set up in
                ' Read_ResidentsFor321P. With no match, the client selection stays as it was.
                If DS_Residents.Tables(0).Rows(i).Item("RESIDENT_ID").ToString.Trim = MyDataSet.Tables(0).Rows(0).Item("RESIDENT_ID") Then
                    cmbResident.SelectedIndex = i
                    Exit For
                End If
            Next
            'Типы подтверждающих документов и соответствующая информация по ним
            If Not IsDBNull(MyDataSet.Tables(0).Rows(0).Item("TYPEDOC")) Then
                'ОБНОВлЯЕМ cmbDocument
                cmbDocument.SelectedIndex = cmbDocument.FindStringExact(MyDataSet.Tables(0).Rows(0).Item("TYPEDOC").ToString().Trim())
                ' The uppercased type picks the routine that highlights the referenced document in
                ' the document grid. Payment and deal passport share one routine and differ only
                ' in passing OPL_ID or PS_ID. A type that matches no Case refreshes nothing.
                Select Case MyDataSet.Tables(0).Rows(0).Item("TYPEDOC").ToString().Trim().ToUpper()
                    Case "ПЛАТЕЖ"
                        ChangeInCurrentFormOPLATAandPS(MyDataSet.Tables(0).Rows(0).Item("OPL_ID"))
                    Case "СПРАВКА О ВАЛЮТНЫХ ОПЕРАЦИЯХ"
                        ChangeInCurrentFormSPR(MyDataSet.Tables(0).Rows(0).Item("SPR_NUMBER"), _
                                               MyDataSet.Tables(0).Rows(0).Item("SPR_NPP"))
                    Case "СПРАВКА О ПОДТВЕРЖДАЮЩИХ ДОКУМЕНТАХ"
                        ChangeInCurrentFormSPR_CONFIRM(MyDataSet.Tables(0).Rows(0).Item("SPR_NUMBER"), _
                                                       MyDataSet.Tables(0).Rows(0).Item("SPR_NPP"), _
                                                       MyDataSet.Tables(0).Rows(0).Item("PS_ID"))
                    Case "СПРАВКА О ПОСТУПЛЕНИИ ВАЛЮТЫ РФ"
                        ChangeInCurrentFormSPR(MyDataSet.Tables(0).Rows(0).Item("SPR_NUMBER"), _
                                              MyDataSet.Tables(0).Rows(0).Item("SPR_NPP"))
                    Case "ПАСПОРТ СДЕЛКИ"
                        ChangeInCurrentFormOPLATAandPS(MyDataSet.Tables(0).Rows(0).Item("PS_ID"))
                End Select
            End If
            'Контрагент
            cmbListInPartner.Text = ""
            ' The +1 offset assumes the partner combo has one entry ahead of the DS_InPart rows.
            ' This loop expects DS_InPart to contain a table; if it does not, the read stops and
            ' the error is shown.
            For i = 0 To DS_InPart.Tables(0).Rows.Count - 1
                If DS_InPart.Tables(0).Rows(i).Item("PARTNER_ID").ToString.Trim = MyDataSet.Tables(0).Rows(0).Item("PARTNER_ID").ToString.Trim Then
                    cmbListInPartner.SelectedIndex = i + 1
                    Exit For
                End If
            Next
            'Банки - участники расчетов в иностранной форме
            cmbIN_PART_BANKS.Text = ""
            ' Here the table count is checked first, so a bank dataset that was never filled just
            ' leaves the combo empty.
            If DS_InPartBank.Tables.Count > 0 Then
                For i = 0 To DS_InPartBank.Tables(0).Rows.Count - 1
                    If DS_InPartBank.Tables(0).Rows(i).Item("IN_PART_BANK_ID").ToString.Trim = MyDataSet.Tables(0).Rows(0).Item("IN_PART_BANK_ID").ToString.Trim Then
                        cmbIN_PART_BANKS.SelectedIndex = i + 1
                        Exit For
                    End If
                Next
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("NUMB_P")) Then
                tbNUMB_P.Text = ""
            Else
                tbNUMB_P.Text = MyDataSet.Tables(0).Rows(0).Item("NUMB_P").ToString.Trim
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("DATA")) Then
                tbDATA.Text = ""
            Else
                ' Dates are shown in the dd.MM.yyyy pattern, the same as the other date boxes on
                ' this form.
                tbDATA.Text = Format(MyDataSet.Tables(0).Rows(0).Item("DATA"), "dd.MM.yyyy")
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("DATE_S")) Then
                tbDATE_DEF_OPER.Text = ""
            Else
                tbDATE_DEF_OPER.Text = Format(MyDataSet.Tables(0).Rows(0).Item("DATE_S"), "dd.MM.yyyy")
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("DIRECTION")) Then
                cmbDIRECTION.SelectedIndex = -1
            Else
                ' A stored "1" selects index 1. Any other non-NULL direction value selects index
                ' 2, and NULL clears the selection.
                If MyDataSet.Tables(0).Rows(0).Item("DIRECTION").ToString.Trim = "1" Then
                    cmbDIRECTION.SelectedIndex = 1
                Else
                    cmbDIRECTION.SelectedIndex = 2
                End If
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("CURREN")) Then
                cmbKVALW.Text = ""
            Else
                ' Matched exactly (ignoring case) against the currency list items. An unknown code
                ' gives -1, which clears the selection.
                cmbKVALW.SelectedIndex = cmbKVALW.FindStringExact(MyDataSet.Tables(0).Rows(0).Item("CURREN").ToString.Trim)
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("SUM")) Then
                tbSUM.Text = ""
            Else
                tbSUM.Text = MyDataSet.Tables(0).Rows(0).Item("SUM").ToString
                ' Both amounts go through FormatInputSum with length 16 after the raw database
                ' text is placed in the box.
                FormatInputSum(tbSUM, 16)
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("SUME")) Then
                tbSUM_RUB.Text = ""
            Else
                tbSUM_RUB.Text = MyDataSet.Tables(0).Rows(0).Item("SUME").ToString
                FormatInputSum(tbSUM_RUB, 16)
            End If

            ' The box is checked whenever PR_CON is non-NULL, whatever value is stored.
            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("PR_CON")) Then
                chkPR_CON.Checked = False
            Else
                chkPR_CON.Checked = True
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("TERROR")) Then
                cmbTERROR.SelectedIndex = -1
            Else
                ' FindString matches by prefix. A stored "2" selects "2 - в случае совершения
                ' ...", and an unmatched code gives -1 and clears the selection.
                cmbTERROR.SelectedIndex = cmbTERROR.FindString(MyDataSet.Tables(0).Rows(0).Item("TERROR").ToString.Trim)
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("VO")) Then
                cmbVO.SelectedIndex = -1
            Else
                ' The same prefix match is used for the operation kind, so the stored VO text must
                ' be the start of an item in the list loaded by Read_VIDOP_321P.
                cmbVO.SelectedIndex = cmbVO.FindString(MyDataSet.Tables(0).Rows(0).Item("VO").ToString.Trim)
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("DOP_V")) Then
                tbDOP_V.Text = ""
            Else
                tbDOP_V.Text = MyDataSet.Tables(0).Rows(0).Item("DOP_V").ToString.Trim
            End If

            ' NULL is turned into an empty string, which unchecks every item in the checked list.
            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("PRIZ6001")) Then
                FillChklbPRIZ6001("")
            Else
                FillChklbPRIZ6001(MyDataSet.Tables(0).Rows(0).Item("PRIZ6001").ToString.Trim)
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("DATE_PAY_D")) Then
                tbDATE_PAY_DAY.Text = ""
            Else
                tbDATE_PAY_DAY.Text = Format(MyDataSet.Tables(0).Rows(0).Item("DATE_PAY_D"), "dd.MM.yyyy")
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("NUM_PAY_D")) Then
                tbNUM_PAY_D.Text = ""
            Else
                tbNUM_PAY_D.Text = MyDataSet.Tables(0).Rows(0).Item("NUM_PAY_D").ToString.Trim
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("VP_0")) Then
                cmbVP_0.SelectedIndex = -1
            Else
                cmbVP_0.SelectedIndex = cmbVP_0.FindString(MyDataSet.Tables(0).Rows(0).Item("VP_0").ToString.Trim)
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("ACC_B0")) Then
                cmbACC_B0.SelectedIndex = -1
            Else
                ' The account is matched by prefix against the cmbACC_B0 items, which must already
                ' be loaded for the selection to take.
                cmbACC_B0.SelectedIndex = cmbACC_B0.FindString(MyDataSet.Tables(0).Rows(0).Item("ACC_B0").ToString.Trim)
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("ACC_COR_B0")) Then
                tbACC_COR_B0.Text = ""
            Else
                tbACC_COR_B0.Text = MyDataSet.Tables(0).Rows(0).Item("ACC_COR_B0").ToString.Trim
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("PRIM")) Then
                tbPRIM.Text = ""
            Else
                tbPRIM.Text = MyDataSet.Tables(0).Rows(0).Item("PRIM").ToString.Trim
            End If

            If IsDBNull(MyDataSet.Tables(0).Rows(0).Item("DESCR")) Then
                tbDESCR.Text = ""
            Else
                tbDESCR.Text = MyDataSet.Tables(0).Rows(0).Item("DESCR").ToString.Trim
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы ZAPROS_KFM_ALL." & vbNewLine & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each item is checked when its first three characters occur anywhere in sValue. For example,
    ''' an item beginning "xyz" is found at position 5 in "abc, xyz" and is checked. An empty sValue
    ''' unchecks every item. Each item's text must have at least three characters, or Substring
    ''' throws.
    ''' </summary>
    Private Sub FillChklbPRIZ6001(ByVal sValue As String)
        Dim i As Integer
        For i = 0 To chklbPRIZ6001.Items.Count - 1
            If sValue.IndexOf(chklbPRIZ6001.Items(i).ToString.Substring(0, 3)) >= 0 Then
                chklbPRIZ6001.SetItemChecked(i, True)
            Else
                chklbPRIZ6001.SetItemChecked(i, False)
            End If
        Next
    End Sub
#End Region

    'ПРИ НЕОБХОДИМОСТИ
    'Вызываются при открытии формы
    Private Sub ChangeInCurrentFormOPLATA(ByVal intID As Integer)
        'Данный процедура меняет выделенную строку на форме, чтобы она совпадала с открытой в данный момент операцией
        Dim i As Integer
        ' The search does not stop at the first hit, so if several rows carry intID, the last one
        ' is selected. Every row is unselected first, so only one row ends up highlighted.
        Dim BFound As Boolean = False
        Dim iRowFound As Integer
        With GridDoc
            For i = 0 To GridCount - 1
                .UnSelect(i)
                'Ссылаемся на столбец 0 (там хранится код),т.к. на форме он невидимый
                If CInt(GridDoc(i, 0)) = intID Then
                    BFound = True : iRowFound = i
                End If
            Next i
        End With
        ' If no row matches, the first row becomes current when the grid has rows; an empty grid
        ' is left with nothing selected.
        If BFound Then
            GridDoc.CurrentRowIndex = iRowFound : GridDoc.Select(iRowFound)
        Else
            If GridCount > 0 Then GridDoc.CurrentRowIndex = 0 : GridDoc.Select(0)
        End If
    End Sub
    ''' <summary>
    ''' Fills the five out parameters as SQL literal fragments: the type is quoted (for example
    ''' 'OPLATA'), and missing values are the word NULL. Ids are taken from the current GridDoc row,
    ''' and which column holds PS_ID depends on the document type (15, 13, 11, 9 or 0). If no type
    ''' is chosen or the grid is empty, all five become NULL. A type text that matches no Case
    ''' leaves the caller's values unchanged.
    ''' </summary>
    Private Sub FillIDForRefereceDoc(ByRef SPR_TYPE As String, ByRef SPR_NUMBER As String, ByRef SPR_NPP As String, ByRef OPL_ID As String, ByRef PS_ID As String)
        If cmbDocument.Text.Trim.Length > 0 And GridCount > 0 Then
            Select Case cmbDocument.Text.Trim.ToUpper

                Case "ПЛАТЕЖ"
                    SPR_TYPE = "'OPLATA'"
                    SPR_NUMBER = "NULL"
                    SPR_NPP = "NULL"
                    ' DBNull in the passport column becomes the literal NULL. Otherwise the grid
                    ' value is converted to its string form.
                    If IsDBNull(GridDoc(GridDoc.CurrentRowIndex, 15)) Then
                        PS_ID = "NULL" 'OK
                    Else
                        PS_ID = GridDoc(GridDoc.CurrentRowIndex, 15)
                    End If
                    OPL_ID = GridDoc(GridDoc.CurrentRowIndex, 0)
                Case "СПРАВКА О ВАЛЮТНЫХ ОПЕРАЦИЯХ"
                    SPR_TYPE = "'SPR_VAL_OPR'"
                    SPR_NUMBER = GridDoc(GridDoc.CurrentRowIndex, 0)
                    SPR_NPP = GridDoc(GridDoc.CurrentRowIndex, 1)
                    If IsDBNull(GridDoc(GridDoc.CurrentRowIndex, 13)) Then
                        PS_ID = "NULL" 'OK
                    Else
                        PS_ID = GridDoc(GridDoc.CurrentRowIndex, 13)
                    End If
                    OPL_ID = "NULL"
                Case "СПРАВКА О ПОДТВЕРЖДАЮЩИХ ДОКУМЕНТАХ"
                    SPR_TYPE = "'SPR_CONFIRM'"
                    SPR_NUMBER = GridDoc(GridDoc.CurrentRowIndex, 0)
                    SPR_NPP = GridDoc(GridDoc.CurrentRowIndex, 1)
                    ' Unlike the other branches, PS_ID is read from column 11 without a DBNull
                    ' check.
                    PS_ID = GridDoc(GridDoc.CurrentRowIndex, 11)
                    OPL_ID = "NULL"
                Case "СПРАВКА О ПОСТУПЛЕНИИ ВАЛЮТЫ РФ"
                    SPR_TYPE = "'SPR_RUB'"
                    SPR_NUMBER = GridDoc(GridDoc.CurrentRowIndex, 0)
                    SPR_NPP = GridDoc(GridDoc.CurrentRowIndex, 1)
                    If IsDBNull(GridDoc(GridDoc.CurrentRowIndex, 9)) Then
                        PS_ID = "NULL" 'OK
                    Else
                        PS_ID = GridDoc(GridDoc.CurrentRowIndex, 9)
                    End If

                    OPL_ID = "NULL"
                Case "ПАСПОРТ СДЕЛКИ"
                    SPR_TYPE = "'PS'"
                    SPR_NUMBER = "NULL"
                    SPR_NPP = "NULL"
                    If IsDBNull(GridDoc(GridDoc.CurrentRowIndex, 0)) Then
                        PS_ID = "NULL" 'OK
                    Else
                        PS_ID = GridDoc(GridDoc.CurrentRowIndex, 0)
                    End If
                    OPL_ID = "NULL"
            End Select
        Else
            SPR_TYPE = "NULL" : SPR_NUMBER = "NULL" : SPR_NPP = "NULL" : PS_ID = "NULL" : OPL_ID = "NULL"
        End If
    End Sub
    ''' <summary>
    ''' Builds the PRIZ6001 value that FillChklbPRIZ6001 reads back: the first three characters of
    ''' each checked item, joined by ", ". For example, checked items beginning "abc" and "xyz" give
    ''' "abc, xyz". With nothing checked, the result is an empty string.
    ''' </summary>
    Private Sub DefPRIZ6001(ByRef sPRIZ6001 As String)
        Dim i As Integer
        sPRIZ6001 = ""
        For i = 0 To chklbPRIZ6001.CheckedIndices.Count - 1
            ' The separator is added only once the string already holds a code, so there is no
            ' leading comma.
            If sPRIZ6001.Trim.Length > 0 Then
                sPRIZ6001 = sPRIZ6001 & ", "
            End If
            sPRIZ6001 = sPRIZ6001 & chklbPRIZ6001.CheckedItems(i).ToString.Trim.Substring(0, 3)
        Next
    End Sub
End Class
