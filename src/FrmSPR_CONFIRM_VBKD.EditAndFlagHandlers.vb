' Edits and deletes confirming-document records for FrmSPR_CONFIRM_VBKD, prepares its add mode and
' keeps its controls consistent. EditSPR_CONFIRM_VBK validates with Check, turns every control
' into a literal of one EXECUTE SPR_CONFIRM_VBK_UPDATE text, and runs it on the shared gConString
' connection, treating return codes 0 and 15 as success. Handlers move focus on Enter, filter sums
' while typing and format them on leaving. They clear several check boxes and tbN_KOR when these
' are disabled, unless EnabledChangedByForm reports a form-driven change, and rebuild
' tbPRIM_VBK_Full through MakePrimVBK when a note input changes. The shared delete method uses
' typed parameters and an @RC output.
Imports System.Data.SqlClient

Partial Public Class FrmSPR_CONFIRM_VBKD
    Inherits System.Windows.Forms.Form

#Region "Редактирование документа"

    ' Редактирование документа
    Private Sub EditSPR_CONFIRM_VBK()

        ' Declared outside the Try so the RC and ERR_MSG checks after it can still read the filled
        ' table.
        Dim ResultDataSet As New DataSet
        Dim RC As Integer

        Dim sDIRECTION As String = ""
        Dim sPRIZ_POST As String = ""
        Dim REGNB As String = ""
        Dim sPR_NOT_CALC As String = ""
        Dim sPR_NOT_SALDO As String = ""

        ' Check runs before anything is built, so when validation fails nothing changes, not even
        ' pKODD_XML.
        If Not Check() Then
            Exit Sub
        End If

        ' Only the first character of the direction text is sent: a text such as "2 ..." gives
        ' '2', and an empty box gives unquoted NULL.
        If cmbDIRECTION.Text.Trim().Length = 0 Then
            sDIRECTION = "NULL"
        Else
            sDIRECTION = "'" & FormatApostropheForSQL(cmbDIRECTION.Text.Trim().Substring(0, 1)) & "'"
        End If

        ' pKODD_XML is a form field, not a local, so it is set here before the update runs and
        ' keeps its value even if the update fails. With KODD 01010 and a direction starting with
        ' 2 it becomes '01010_2'; with no direction it is just the quoted KODD.
        If sDIRECTION <> "NULL" Then
            pKODD_XML = "'" & FormatApostropheForSQL(cmbKODD.Text.Trim() & "_" & cmbDIRECTION.Text.Trim().Substring(0, 1)) & "'"
        Else
            pKODD_XML = "'" & FormatApostropheForSQL(cmbKODD.Text.Trim()) & "'"
        End If

        If cmbPRIZ_POST.Text.Trim().Length = 0 Then
            sPRIZ_POST = "NULL"
        Else
            sPRIZ_POST = "'" & FormatApostropheForSQL(cmbPRIZ_POST.Text.Trim().Substring(0, 1)) & "'"
        End If

        ' Checked boxes become the literal '*' and unchecked ones NULL. The EnabledChanged
        ' handlers below uncheck these boxes when they are disabled, so a disabled box is sent as
        ' NULL.
        If Not chkPR_NOT_CALC.Checked Then
            sPR_NOT_CALC = "NULL"
        Else
            sPR_NOT_CALC = "'*'"
        End If

        ' Built only when both parts are filled; for example, 1234 and 0001 give '1234/0001'.
        If tbREGNB1.Text.Length > 0 And tbREGNB2.Text.Length > 0 Then
            REGNB = "'" & FormatApostropheForSQL(tbREGNB1.Text & "/" & tbREGNB2.Text) & "'"
        End If

        If Not chkPR_NOT_SALDO.Checked Then
            sPR_NOT_SALDO = "NULL"
        Else
            sPR_NOT_SALDO = "'*'"
        End If

        Try
            ' Empty optional text becomes unquoted NULL; other text is quoted through
            ' FormatApostropheForSQL, sums go through FormatSumForSQL and dates through
            ' FormatDateForSQL. Long.Parse normalises the row number, so 007 is sent as 7, and
            ' non-numeric text throws into the Catch. @PRIZ_138 is the combo's SelectedIndex as a
            ' quoted digit, so the item order in cmbPRIZ_138 matters. A Nothing SelectedValue in
            ' cmbTHIRD_PARTY coalesces to -1 and becomes NULL. @N_KOR goes in unquoted.
            Dim sSQL_SPR_CONFIRM_VBK_UPDATE As String = "" & _
                    "EXECUTE SPR_CONFIRM_VBK_UPDATE " & _
                    "@BANK_ID" & vbTab & "    = " & BCCAS.Current.Bank.ID.ToString() & ", " & _
                    " @RESIDENT_ID  = " & RESIDENT_ID.ToString() & ", " & _
                    " @PD_VBK_ID    = " & pPD_VBK_ID.Trim() & ", " & _
                    " @PS_ID        = " & PS_ID.ToString() & ", " & _
                    "@NPP_VBK      = " & Long.Parse(tbNPP_VBK.Text.ToString().Trim()).ToString() & ", " & _
                    " @KODD         = '" & FormatApostropheForSQL(cmbKODD.Text.Trim()) & "', " & _
                    "@KODD_XML     = " & pKODD_XML & " , " & _
                    " @DIRECTION    = " & sDIRECTION & " , " & _
                    " @D_DOC        = " & FormatDateForSQL(tbD_DOC.Text.Trim()) & ", " & _
                    "@N_GTD        = " & IIf(tbN_GTD.Text.Trim().Length = 0, "NULL", "'" & FormatApostropheForSQL(tbN_GTD.Text.Trim()) & "'").ToString() & ", " & _
                    "@SUMP         = " & IIf(tbSUMP.Text.Trim().Length = 0, "NULL", FormatSumForSQL(tbSUMP.Text.Trim())) & "," & _
                    " @SUMP_OZHID   = " & IIf(tbSUMP_OZHID.Text.Trim().Length = 0, "NULL", FormatSumForSQL(tbSUMP_OZHID.Text.Trim())) & "," & _
                    " @VALP         = " & IIf(cmbVALP.Text.Trim().Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbVALP.Text.Trim()) & "'") & "," & _
                    " @VALK         = " & IIf(cmbVALK.Text.Trim().Length = 0, "NULL", "'" & FormatApostropheForSQL(cmbVALK.Text.Trim()) & "'").ToString() & ", " & _
                    " @SUMK         = " & FormatSumForSQL(tbSUMK.Text.Trim()) & "," & _
                    " @SUMK_OZHID   = " & IIf(tbSUMK_OZHID.Text.Trim().Length = 0, "NULL", FormatSumForSQL(tbSUMK_OZHID.Text.Trim())) & "," & _
                    " @KOR          = " & IIf(Not chkKOR.Checked, "NULL", "'*'").ToString() & "," & _
                    " @PRIZ_138     = " & "'" & cmbPRIZ_138.SelectedIndex.ToString() & "'," & _
                    " @PRIZ_POST    = " & sPRIZ_POST & " , " & _
                    " @D_OZHID      = " & IIf(tbD_OZHID.Text.Trim().Length = 0, "NULL", FormatDateForSQL(tbD_OZHID.Text.Trim())) & ", " & _
                    " @KODS         = " & IIf(cmbKODS.Text.Trim().Length = 0, "NULL", "'" & FormatApostropheForSQL(Trim(cmbKODS.Text)) & "'").ToString() & ", " & _
                    " @REGNB        = " & REGNB & ", " & _
                    " @REGNB_KOR    = " & "'" & FormatApostropheForSQL(gBankRegNumber) & "'" & ", " & _
                    " @PR_NOT_CALC  = " & sPR_NOT_CALC & ", " & _
                    " @PR_NOT_SALDO = " & sPR_NOT_SALDO & ", " & _
                    " @PR_911       = " & IIf(Not chkPR_911.Checked, "NULL", "'*'").ToString() & "," & _
                    " @PR_134       = " & IIf(Not chkPR_134.Checked, "NULL", "'*'").ToString() & "," & _
                    " @N_KOR        = " & IIf(tbN_KOR.Text.Trim().Length = 0, "NULL", tbN_KOR.Text.Trim()) & ", " & _
                    " @PRIM_VBK     = " & IIf(tbPRIM_VBK.Text.Trim().Length = 0, "NULL", "'" & FormatApostropheForSQL(tbPRIM_VBK.Text.Trim()) & "'").ToString() & "," & _
                    " @VEKSEL        = " & IIf(tbVEKSEL.Text.Trim().Length = 0, "NULL", "'" & FormatApostropheForSQL(tbVEKSEL.Text.Trim()) & "'").ToString() & ", " & _
                    " @PR_PROC_PLAT  = " & IIf(Not chkPR_PROC_PLAT.Checked, "NULL", "'*'").ToString() & "," & _
                    " @PR_NEVOZVR    = " & IIf(Not chkPR_NEVOZVR.Checked, "NULL", "'*'").ToString() & "," & _
                    " @FTS_LETTER_NUMBER = " & IIf(tbFTS_LETTER_NUMBER.Text.Trim().Length = 0, "NULL", "'" & FormatApostropheForSQL(tbFTS_LETTER_NUMBER.Text.Trim()) & "'").ToString() & "," & _
                    " @FTS_LETTER_DATE = " & IIf(tbFTS_LETTER_DATE.Text.Trim().Length = 0, "NULL", FormatDateForSQL(tbFTS_LETTER_DATE.Text.Trim())) & ", " & _
                    " @THIRD_PARTY_ID = " & If(If(cmbTHIRD_PARTY.SelectedValue, -1) = -1, "NULL", cmbTHIRD_PARTY.SelectedValue) & ", " & _
                    " @UID" & vbTab & vbTab & "    = " & BCCAS.Current.User.UID.ToString() & "," & _
                    " @RC           = 0"


            ' Fill opens the shared connection when it is closed, and the Finally closes it on
            ' every path.
            Dim sqlDA As New SqlClient.SqlDataAdapter(sSQL_SPR_CONFIRM_VBK_UPDATE, gConString)

            ResultDataSet.Clear()

            ' Установка времени ожидания sql-запроса и выполнение запроса
            sqlDA.SelectCommand.CommandTimeout = gCommandTimeout
            sqlDA.Fill(ResultDataSet)

            ' Получение результирующего сегмента
            RC = Convert.ToInt32(ResultDataSet.Tables(0).Rows(0).Item("RC"))

        Catch ex As Exception
            ' Exit Sub still runs the Finally before leaving, and it skips both the RC handling
            ' and the success message.
            MsgError("Ошибка при изменении подтверждающего документа." & vbCrLf & ex.ToString(), Me.Text)
            Exit Sub
        Finally
            gConString.Close()
        End Try

        ' 0 and 15 both count as success and fall through to the confirmation. Any other code
        ' shows ERR_MSG from the same result row and stops.
        Select Case RC
            Case 0, 15
            Case Else
                BCCAS.Message.Error("Ошибка при коррекции информации ПД." & vbCrLf & ResultDataSet.Tables(0).Rows(0).Item("ERR_MSG").ToString(), Me.Text)
                Exit Sub
        End Select

        BCCAS.Message.Information("Изменения внесены в базу данных.", Me.Text)

        ' Инициализация полей Банка-кор. в форме
        If RC = 0 Then
            tbREGNB_KOR1.Text = gBankRegNumber.Substring(0, 4)
            tbREGNB_KOR2.Text = gBankRegNumber.Substring(5, 4)
        End If

    End Sub

#End Region

#Region "Подготовка режима добавления записи"

    ' Подготовка режима добавления записи
    Private Sub PrepareForAddSPR_CONFIRM_VBK()

        ' Текстовые надписи формы
        Me.Text = "Добавление ПД из переводной ВБК"
        Me.btnSave.Text = "Добавить"

        ' Setting tbN_PS.Text fires tbN_PS_TextChanged when the text changes. That happens before
        ' cmbPRIZ_138 is set below, so the handler sees the index the combo had before this
        ' method.
        tbN_PS.Text = Read_PS_REKV_by_ID(RESIDENT_ID, PS_ID, "N_PS")
        cmbVALK.Text = Read_PS_REKV_by_ID(RESIDENT_ID, PS_ID, "KVALK")

        ' Index 1 when the program base date is before the fixed cutoff, otherwise 2. Both dates
        ' pass through FormatDateForEqual, so the comparison follows that helper's output.
        cmbPRIZ_138.SelectedIndex = If(FormatDateForEqual(Format(Common.gBaseDate, "dd.MM.yyyy")) < FormatDateForEqual("01.03.2018"), 1, 2)

        ' The section field stays hidden in add mode. MakePrimVBK still reads its text, sending 1
        ' unless it is exactly III.II.
        lbPR_N_RAZDEL_VBK.Visible = False
        tbPR_N_RAZDEL_VBK.Visible = False

    End Sub

#End Region

#Region "tbSUMK_OZHID"

    Private Sub tbSUMK_OZHID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Moves forward to the next tab stop, entering nested containers and wrapping past the
            ' last control.
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbSUMK_OZHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK_OZHID.LostFocus
        ' Formatting waits until focus leaves, so partial input is not reformatted while typing.
        ' The same 16 is used for both expected-sum boxes.
        FormatInputSum(tbSUMK_OZHID, 16)
    End Sub

    Private Sub tbSUMK_OZHID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK_OZHID.TextChanged
        ' Runs on every change, including pastes, before the LostFocus formatting.
        FiltrInputSum(tbSUMK_OZHID)
    End Sub

#End Region

#Region "tbSUMP_OZHID"

    Private Sub tbSUMP_OZHID_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMP_OZHID.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbSUMP_OZHID_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMP_OZHID.LostFocus
        FormatInputSum(tbSUMP_OZHID, 16)
    End Sub

    Private Sub tbSUMP_OZHID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSUMP_OZHID.TextChanged
        FiltrInputSum(tbSUMP_OZHID)
    End Sub

#End Region

#Region "Признак не использовать в расчётах форм ВБК"
    Private Sub chkPR_NOT_CALC_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_NOT_CALC.EnabledChanged
        ' When EnabledChangedByForm returns True, the check state is left alone. Otherwise
        ' disabling also unchecks the box, so the update sends NULL for @PR_NOT_CALC.
        If EnabledChangedByForm() Then Exit Sub
        If Not chkPR_NOT_CALC.Enabled Then chkPR_NOT_CALC.Checked = False
    End Sub
#End Region

#Region "tbPRIM_VBK_GR12"
    Private Sub tbPRIM_VBK_GR12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_VBK_GR12.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
#End Region

#Region "Признак не использовать в расчетах форм сальдо"

    Private Sub chkPR_NOT_SALDO_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_NOT_SALDO.EnabledChanged
        ' Same rule as chkPR_NOT_CALC, so a disabled box gives NULL for @PR_NOT_SALDO.
        If EnabledChangedByForm() Then Exit Sub
        If Not chkPR_NOT_SALDO.Enabled Then chkPR_NOT_SALDO.Checked = False
    End Sub

#End Region

#Region "Показ примечания"

    Private Sub btnPrimShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrimShow.Click
        Dim sPRIM As String = ""
        Dim frm As FrmShow

        ' The note text is remembered before the viewer opens and written back after it closes, so
        ' the box keeps its text whatever the viewer does.
        frm = New FrmShow(tbPRIM_VBK_GR12.Text, Me.Name, "")
        sPRIM = tbPRIM_VBK_GR12.Text
        frm.ShowDialog()
        tbPRIM_VBK_GR12.Text = sPRIM
    End Sub

    Private Sub tbPRIM_VBK_GR12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPRIM_VBK_GR12.TextChanged
        ' The viewer button is usable only while the note has text.
        If tbPRIM_VBK_GR12.Text.Length > 0 Then
            btnPrimShow.Enabled = True
        Else
            btnPrimShow.Enabled = False
        End If
    End Sub

#End Region

#Region "Информация о правиле заполнения реквизита формы"
    Private Sub btnPR_NOT_CALC_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPR_NOT_CALC_Info.Click

        BCCAS.Message.Information("Признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665 и не показывать в ВБК"" заполняется в случае, если по данному ПД в базе данных существует другая запись с признаком корректировки.", "Правило заполнения реквизита формы")
    End Sub

    Private Sub btnPR_NOT_SALDO_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPR_NOT_SALDO_Info.Click

        BCCAS.Message.Information("По умолчанию признак ""Не использовать в расчётах показателей разделов IV и V ВБК и формы 0409665"" устанавливается только для деклараций на товары, отображаемых в подразделе III.II ВБК." & vbCrLf & vbCrLf & "Если резидентом представлены документы, подтверждающие необходимость использования в расчётах показателей разделов IV и V ВБК информации по ДТ, которая включена в подраздел III.II ВБК, признак необходимо снять." & vbCrLf & "При этом (для исключения двойного счёта) всем ДТ в подразделе III.I ВБК, указанным в дополнительной информации (графа 12 подраздела III.II ВБК), необходимо установить данный признак.", "Правило заполнения реквизита формы")
    End Sub

#End Region

#Region "Установка полей информации об ДТ в режим ReadOnly"

    ' Установка полей информации об ДТ в режим .ReadOnly = True
    Private Sub SetDTFieldsReadOnly()

        ' Disabling chkPR_911 and chkPR_134 fires their EnabledChanged handlers, which uncheck
        ' them unless EnabledChangedByForm returns True. That unchecking in turn rebuilds the full
        ' note.
        Me.tbD_DOC.ReadOnly = True
        Me.tbN_GTD.ReadOnly = True
        Me.cmbKODD.Enabled = False
        Me.cmbVALP.Enabled = False
        Me.cmbNameVALP.Enabled = False
        Me.tbSUMP.ReadOnly = True
        Me.cmbVALK.Enabled = False
        Me.cmbNameVALK.Enabled = False
        Me.tbSUMK.ReadOnly = True
        Me.chkPR_911.Enabled = False
        Me.chkPR_134.Enabled = False

    End Sub

#End Region

#Region "Признак 911"

    Private Sub chkPR_911_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_911.CheckedChanged
        ' MakePrimVBK takes this check state as an input, so every change rebuilds
        ' tbPRIM_VBK_Full.
        MakePrimVBK()
    End Sub

    Private Sub chkPR_911_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_911.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not chkPR_911.Enabled Then chkPR_911.Checked = False
    End Sub

    Private Sub chkPR_911_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_911.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region

#Region "Признак 134"

    Private Sub chkPR_134_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_134.CheckedChanged
        MakePrimVBK()
    End Sub

    Private Sub chkPR_134_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPR_134.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not chkPR_134.Enabled Then chkPR_134.Checked = False
    End Sub

    Private Sub chkPR_134_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_134.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

#End Region

#Region "Показ информации о ГТД"

    Private Sub btnShowGTD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowGTD.Click
        Dim frmInfo As FrmGTD_Info

        ' Nothing opens when SPR_CONFIRM_GTD_ID is empty.
        If SPR_CONFIRM_GTD_ID.Length > 0 Then
            frmInfo = New FrmGTD_Info(SPR_CONFIRM_GTD_ID)
            frmInfo.ShowDialog()
        End If

    End Sub

#End Region

    Private Sub tbN_KOR_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KOR.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        ' An empty box maps to NULL in the update, so clearing it on disable sends NULL for
        ' @N_KOR.
        If Not tbN_KOR.Enabled Then
            tbN_KOR.Text = ""
        End If
    End Sub

    Private Sub tbN_KOR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_KOR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_KOR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbN_KOR.KeyPress
        ' Handled in KeyDown does not stop the matching KeyPress, so the carriage return is also
        ' swallowed here.
        If e.KeyChar = vbCr Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbN_KOR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KOR.TextChanged
        ' @N_KOR goes into the update SQL unquoted, so the text left after this filter is inserted
        ' as written.
        FiltrInputNumber(tbN_KOR)
    End Sub

    Public Shared Sub SPR_CONFIRM_VBK_DELETE(RESIDENT_ID As Integer, PS_ID As Integer, PD_VBK_ID As Integer, Optional isMessageOK As Boolean = True)


        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_VBK_DELETE", CommandType.StoredProcedure)
        With cmd.Parameters

            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            .AddWithValue("@PS_ID", PS_ID)
            .AddWithValue("@PD_VBK_ID", PD_VBK_ID)
#Disable Warning BC40000 ' Тип или член устарел: Расширяем неизменяемые константы, добавленные в BCCAS 004.00.53
            .AddWithValue("@REGNB_KOR", BCCAS.Current.Bank.REGNB)
#Enable Warning BC40000 ' Тип или член устарел: Расширяем неизменяемые константы, добавленные в BCCAS 004.00.53
            .AddWithValue("@UID", BCCAS.Current.User.UID)

            With .Add("@RC", SqlDbType.Int)

                .Direction = ParameterDirection.Output
            End With
        End With
        Dim Выполнение = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If Выполнение.Status <> BCCAS.Security.ExecuteCommandStatus.Выполнено Then


            BCCAS.Message.Error("Ошибка удаления ПД из переводной ВБК.", Выполнение.Error, "Удаление ПД")

        Else
            ' The output arrives as Object and is compared with integers through late binding.
            Dim Результат As Object = cmd.Parameters("@RC").Value

            If Результат = 10 Then

                BCCAS.Message.Error("Ошибка удаления ПД из переводной ВБК.", "")
            ElseIf Результат = 100 Then

                BCCAS.Message.Error("Ошибка регистрации события при удалении ПД из переводной ВБК.", "")
            ElseIf Результат = 200 Then

                BCCAS.Message.Error("Ошибка обновления даты коррекции УК при удалении ПД из переводной ВБК.", "")
            ElseIf Результат = 0 Then

                If isMessageOK Then BCCAS.Message.Information("ПД из переводной ВБК удалён.", "")
            End If
        End If
    End Sub


    Private Sub tbN_PS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbN_PS.TextChanged
        If tbN_PS.Text.Trim.Length > 0 Then

            ' Both boxes are enabled only when cmbPRIZ_138 has index 2 and the 20th character of
            ' N_PS is 5. Otherwise they are disabled and unchecked, and unchecking a checked box
            ' rebuilds the note through its CheckedChanged handler. Non-empty N_PS text shorter
            ' than 20 characters makes Substring throw.
            If cmbPRIZ_138.SelectedIndex = 2 AndAlso tbN_PS.Text.Trim.Substring(19, 1) = "5" Then
                chkPR_PROC_PLAT.Enabled = True
                chkPR_NEVOZVR.Enabled = True
            Else
                chkPR_PROC_PLAT.Enabled = False
                chkPR_NEVOZVR.Enabled = False

                chkPR_PROC_PLAT.Checked = False
                chkPR_NEVOZVR.Checked = False
            End If

        End If
    End Sub

    Private Sub btnVEKSEL_Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVEKSEL_Info.Click

        'Признак открытия на момент корректировки
        Dim PS_OPEN As Boolean = False

        ' PS_OPEN holds the negation of IsPSOpen, and that negated value is what the dialog
        ' receives.
        PS_OPEN = Not IsPSOpen(RESIDENT_ID, Me.tbN_PS.Text.Trim())

        Dim frmShowVeksel = New FrmSPR_CONFIRM_PRIM_VBK_VEKS(Me.tbVEKSEL.Text.Trim(), PS_OPEN)


        frmShowVeksel.ShowDialog()
        ' The dialog's edited value replaces tbVEKSEL, and MakePrimVBK is called directly so the
        ' full note picks it up.
        Me.tbVEKSEL.Text = frmShowVeksel.VEKSЕL.Trim()

        MakePrimVBK()


    End Sub

    Private Sub MakePrimVBK()
        ' Rebuilt from scratch from the current controls each time. The 20th character of N_PS is
        ' passed only when the box is non-empty, along with the first character of PR_DU and up to
        ' two characters of PR1_DU (123 gives 12, 7 stays 7). The first two characters of PR_265FZ
        ' are passed only when it has two or more, and the four 265FZ sums only when PR_265FZ is
        ' non-empty. The section argument is 2 for exactly III.II, otherwise 1.
        Me.tbPRIM_VBK_Full.Text = MakePRIM_VBK(Me.cmbKODD.Text, Me.tbD_DOC.Text.Trim(), If(Me.tbN_PS.Text.Length > 0, Me.tbN_PS.Text.Trim.Substring(19, 1), ""), If(Me.tbPR_N_RAZDEL_VBK.Text = "III.II", "2", "1"), Me.tbPRIM_VBK.Text.Trim(), Me.chkPR_911.Checked, Me.chkPR_134.Checked, If(Me.tbPR_DU.Text.Length > 0, Me.tbPR_DU.Text.Substring(0, 1), ""), If(Me.tbPR1_DU.Text.Length > 0, Me.tbPR1_DU.Text.Substring(0, Math.Min(2, Me.tbPR1_DU.Text.Length)), ""), Me.tbVEKSEL.Text, Me.chkPR_PROC_PLAT.Checked, Me.chkPR_NEVOZVR.Checked, Me.cmbVALK.Text, If(Me.tbPR_265FZ.Text.Length > 1, Me.tbPR_265FZ.Text.Substring(0, 2), ""), If(Me.tbPR_265FZ.Text.Length > 0, Me.tbSUM1_265FZ.Text, ""), If(Me.tbPR_265FZ.Text.Length > 0, Me.tbSUM1_N_265FZ.Text, ""), If(Me.tbPR_265FZ.Text.Length > 0, Me.tbSUM2_265FZ.Text, ""), If(Me.tbPR_265FZ.Text.Length > 0, Me.tbSUM2_N_265FZ.Text, ""), Me.tbFTS_LETTER_NUMBER.Text.Trim(), Me.tbFTS_LETTER_DATE.Text.Trim())

    End Sub

    ''' <summary>
    ''' Each edit of the short note rebuilds the full note at once.
    ''' </summary>
    Private Sub tbPRIM_VBK_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPRIM_VBK.TextChanged
        MakePrimVBK()
    End Sub

    Private Sub chkPR_NEVOZVR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPR_NEVOZVR.CheckedChanged
        MakePrimVBK()
    End Sub

    Private Sub chkPR_PROC_PLAT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPR_PROC_PLAT.CheckedChanged
        MakePrimVBK()
    End Sub

    Private Sub chkPR_NEVOZVR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_NEVOZVR.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub chkPR_PROC_PLAT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPR_PROC_PLAT.KeyDown
        If e.KeyCode = Keys.Enter Then
            SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
End Class
