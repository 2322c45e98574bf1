' Moves contracts (УК) that are closed in another branch of the Bank into the current branch and
' records the outcome in a text protocol. The constructor checks the user's network number, then
' loads the branch list and the close-reason filter. A branch change reloads the groups and the
' contract grid, and a group change reloads the residents. The move button calls MoveUK once per
' chosen grid row, in this order: StartWriteProtocol, then one WritePS_To_Protocol per contract,
' then EndWriteProtocol. Those protocol routines share swProtocol, PS_NPP and pathFileprotocol.
Option Explicit On

Imports BCCAS
Imports BCCAS.Security
Imports BCCAS.Data
Imports BCCAS.Auxiliary
Imports System.IO
Imports System.Text

Public Class FrmMovePS

#Region " Public variables "

    ''' <summary>
    ''' Видимость формы. True - пользователь имеет право на работу с формой, false - нет.
    ''' </summary>
    Public IsAvailable As Boolean = False

#End Region

#Region " Private variables "

	''' <summary>
	''' Path of the most recent protocol file. It stays empty until the first run, and
	''' bOpenProtocol_Click opens whatever file it names.
	''' </summary>
	Private pathFileprotocol As String = ""
	''' <summary>
	''' Writer that is open only during a run. StartWriteProtocol leaves it Nothing when it cannot
	''' create the file, and bMove_Click checks for that.
	''' </summary>
	Private swProtocol As StreamWriter
	''' <summary>
	''' Running row number for the protocol table. StartWriteProtocol resets it to 0 and
	''' WritePS_To_Protocol increments it before each row, so the first row is numbered 1.
	''' </summary>
	Private PS_NPP As Integer = 0

#End Region

#Region " Routines "

    Public Sub New()
        MyBase.New
        InitializeComponent()

        ' A user whose NSet is not "000" gets a warning, and the constructor returns before
        ' filling any list, so IsAvailable stays False.
        If BCCAS.Current.User.NSet <> "000" Then
            BCCAS.Message.Warning("Загрузка информации из другого филиала Банка доступна только пользователям с сетевым номером «000» (без ограничения доступа к Клиентам Банка).", "")
            Return
        End If

        ' The first item, "< все >", means no close-reason filter. Fill_UK compares SelectedValue
        ' against this exact text.
        Dim o_close_list As New List(Of String)()
        o_close_list.Add("< все >")
        ' Both prefixes, "181-И:  " and "138-И:  ", are eight characters long. Fill_UK relies on
        ' that when it strips them with Substring(8).
        For Each item As String In constant.O_CLOSE_181I
            o_close_list.Add("181-И:  " + item)
        Next
        For Each item As String In constant.O_CLOSE_138I
            o_close_list.Add("138-И:  " + item)
        Next
        cmbO_CLOSE.DataSource = o_close_list
        cmbO_CLOSE.SelectedIndex = 0

        ' IsAvailable becomes True only after the branch list loads and contains at least one
        ' other branch. The defaults set here select the second cmbEqualResidents entry, which
        ' MoveUK maps to matching by INN plus OGRN.
        If Fill_Filials() Then
            Me.dtD_OFORM_PEREVOD.Value = BCCAS.Current.Date
            cbUseKBPr1.Checked = True
            I138_XML.SetTypePred_181Credit(cbKBPr1, "2")
            dtKBDate1.Value = BCCAS.Current.Date
            cmbEqualResidents.SelectedIndex = 1
            Me.IsAvailable = True
        End If
    End Sub

    ''' <summary>
    ''' Заполняет комбобокс cmbFilial значениями
    ''' </summary>
    Private Function Fill_Filials() As Boolean
        Dim cm As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.BANKS_SELECT", CommandType.StoredProcedure)
        cm.Parameters.AddWithValue("@UID", Current.User.UID)

        Dim q As ExecuteQueryInfo = Sql.ExecuteQuery(cm)
        If q.Status <> ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка чтения информации из таблицы BANKS.", q.Error, Me.Text)
            Return False
        End If

        ' The filter hides the current bank. Binding a DataTable binds its DefaultView, so the
        ' filtered view is what cmbFilial shows. An empty view means the user can reach no other
        ' branch.
        q.DT.DefaultView.RowFilter = "BANK_ID <> " + Current.Bank.ID.ToString()
        If q.DT.DefaultView.Count = 0 Then
            BCCAS.Message.Warning("Пользователь имеет доступ только к текущему Филиалу Банка (Банку).", Me.Text)
            Return False
        End If

        cmbFilial.DataSource = q.DT
        cmbFilial.SelectedIndex = 0
        Return True
    End Function

    ''' <summary>
    ''' Заполняет комбобокс Groups значениями
    ''' </summary>
    Private Sub Fill_Groups()
        Dim cm As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_GROUP_SELECT", CommandType.StoredProcedure)
        cm.Parameters.AddWithValue("@BANK_ID", cmbFilial.SelectedValue)
        cm.Parameters.AddWithValue("@UID", Current.User.UID)

        Dim q As ExecuteQueryInfo = Sql.ExecuteQuery(cm)
        ' The placeholder row carries GROUP_ID -1. Fill_Residents and Fill_UK test for -1 and then
        ' leave out @GROUP_ID, so the query covers every group.
        AddAllElement(q.DT, "GROUP_NAME", "< все >", "GROUP_ID", -1)
        cmbGroup.DataSource = q.DT
        cmbGroup.SelectedIndex = 0

        ' The combo is bound before the status is checked, so it is assigned even after a failed
        ' query, and the error is reported afterwards.
        If q.Status <> ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка чтения информации из таблицы RESIDENTS_GROUP.", q.Error, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Заполняет комбобокс Residents значениями
    ''' </summary>
    Private Sub Fill_Residents()
        Dim cm As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.RESIDENTS_SELECT", CommandType.StoredProcedure)
        cm.Parameters.AddWithValue("@BANK_ID", cmbFilial.SelectedValue)
        If cmbGroup.SelectedValue <> -1 Then
            cm.Parameters.AddWithValue("@GROUP_ID", cmbGroup.SelectedValue)
        End If
        ' Residents are always requested with NSET "000", the same value the constructor demands
        ' of the user. Groups, by contrast, are requested with the user's UID.
        cm.Parameters.AddWithValue("@NSET", "000")

        Dim q As ExecuteQueryInfo = Sql.ExecuteQuery(cm)
        ' RESIDENT_ID -1 marks "all residents", and Fill_UK omits @RESIDENT_ID for it.
        AddAllElement(q.DT, "NAMER", "< все >", "RESIDENT_ID", -1)
        cmbResident.DataSource = q.DT
        cmbResident.SelectedIndex = 0

        If q.Status <> ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка чтения информации из таблицы RESIDENTS.", q.Error, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Заполняет комбобокс UK значениями
    ''' </summary>
    Private Sub Fill_UK()
        Me.Cursor = Cursors.WaitCursor

        Dim cm As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_SELECT_CLOSE_PS_BY_BANK_ID", CommandType.StoredProcedure)
        cm.Parameters.AddWithValue("@BANK_ID", cmbFilial.SelectedValue)
        If cmbGroup.SelectedValue <> -1 Then
            cm.Parameters.AddWithValue("@GROUP_ID", cmbGroup.SelectedValue)
        End If
        If cmbResident.SelectedValue <> -1 Then
            cm.Parameters.AddWithValue("@RESIDENT_ID", cmbResident.SelectedValue)
        End If
        ' SelectedValue is the list string itself, because the combo is bound to a List(Of
        ' String). For example, "181-И:  X" is sent as @O_CLOSE "X", with the regulation prefix
        ' stripped.
        If cmbO_CLOSE.SelectedValue <> "< все >" Then
            cm.Parameters.AddWithValue("@O_CLOSE", cmbO_CLOSE.SelectedValue.Substring(8))
        End If
        ' An empty date box sends no bound. A filled box is parsed as dd.MM.yyyy and becomes the
        ' lower or upper close-date limit.
        If tbD_CLOSE_FROM.Text <> "" Then
            cm.Parameters.AddWithValue("@D_CLOSE_FROM", BCCAS.Convert.Date.FromString(tbD_CLOSE_FROM.Text, "dd.MM.yyyy"))
        End If
        If tbD_CLOSE_TO.Text <> "" Then
            cm.Parameters.AddWithValue("@D_CLOSE_TO", BCCAS.Convert.Date.FromString(tbD_CLOSE_TO.Text, "dd.MM.yyyy"))
        End If

        Dim q As ExecuteQueryInfo = Sql.ExecuteQuery(cm)
        ' The grid is refreshed and the cursor restored before the status is checked, so the error
        ' message appears over the updated grid.
        gvUK.UpdateDataSource(q.DT)        
        Me.Cursor = Cursors.Default

        If q.Status <> ExecuteCommandStatus.Success Then
            BCCAS.Message.Error("Ошибка чтения информации из таблицы PS.", q.Error, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Puts a placeholder row at index 0, so SelectedIndex 0 picks it. The two columns are created
    ''' only when the table is missing or has none. Otherwise the table must already contain both
    ''' named columns.
    ''' </summary>
    Public Shared Sub AddAllElement(ByRef dt As DataTable, displayColumn As String, displayColumnType As Type, displayValue As String, internalColumn As String, internalColumnType As Type, internalValue As Object)
        If dt Is Nothing Then dt = New DataTable()
        If dt.Columns.Count = 0 Then
            dt.Columns.Add(displayColumn, displayColumnType)
            dt.Columns.Add(internalColumn, internalColumnType)
        End If
        Dim newRow As DataRow = dt.NewRow()
        newRow(displayColumn) = displayValue
        newRow(internalColumn) = internalValue
        dt.Rows.InsertAt(newRow, 0)
    End Sub

    ''' <summary>
    ''' Shorthand for a String display column and an Integer value column. For example,
    ''' ("GROUP_NAME", "&lt; все &gt;", "GROUP_ID", -1) adds the "all groups" row.
    ''' </summary>
    Public Shared Sub AddAllElement(ByRef dt As DataTable, displayColumn As String, displayValue As String, internalColumn As String, internalValue As Integer)
        AddAllElement(dt, displayColumn, GetType(String), displayValue, internalColumn, GetType(Integer), internalValue)
    End Sub

#End Region

#Region " Controls events routines "

    ''' <summary>
    ''' A branch change reloads both the groups and the contract grid. The residents are reloaded
    ''' through the group combo's own handler.
    ''' </summary>
    Private Sub cmbFilial_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFilial.SelectedIndexChanged
        Fill_Groups()
        Fill_UK()
    End Sub

    Private Sub bMove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMove.Click
        ' A blank or whitespace-only setting counts as missing. Wherever the path is used here and
        ' in StartWriteProtocol, it is trimmed first.
        If String.IsNullOrWhiteSpace(gPathProtokol) Then
            BCCAS.Message.Warning("Не указан путь к каталогу протоколов.", "Заполните раздел «Прочие каталоги для хранения и обработки информации» (пункт главного меню Файл => Настройка => Рабочие каталоги).", Me.Text)
            Exit Sub
        End If

		' проверяем наличие и при необходимости создаём каталог для протоколов
        If Not Directory.Exists(gPathProtokol.Trim) Then
            Try
                Directory.CreateDirectory(gPathProtokol.Trim)
            Catch ex As Exception
                BCCAS.Message.Error("Не удалось создать каталог для протоколов.", "Корректно заполните раздел «Прочие каталоги для хранения и обработки информации» (пункт главного меню Файл => Настройка => Рабочие каталоги).", ex, Me.Text)
                Exit Sub
            End Try
        End If

        ' The chosen-row count sizes the progress bar before the zero check. A count of 0 then
        ' stops the handler before anything is shown.
        Dim ChosenUKCount As Integer = gvUK.ChosenRowCount
		Dim SuccededCount As Integer, RefusedCount As Integer
		SuccededCount = 0 : RefusedCount = 0
        pgMovePS.Maximum = ChosenUKCount
        pgMovePS.Minimum = 1
        pgMovePS.Step = 1
        pgMovePS.Value = 1

        If ChosenUKCount = 0 Then
            BCCAS.Message.Warning("Не выбран ни один контракт (договор) для принятия на обслуживание.", Me.Text)
            Exit Sub
        End If

        ' The prompt shows the REGNB column of the selected branch row. Answering No exits before
        ' any file is written or any contract is moved.
        If BCCAS.Message.Question(String.Format("Вы собираетесь принять {0} контрактов (договоров) на обслуживание из филиала Банка с номером «{1}». Данная операция необратима.", ChosenUKCount, ((CType(cmbFilial.SelectedItem, DataRowView))("REGNB"))), "Принять данные контракты (договоры) на обслуживание?", Me.Text, False) = DialogResult.No Then Exit Sub

		pgMovePS.Visible = True
		Me.Cursor = Cursors.WaitCursor

		' StartWriteProtocol reports failure only by leaving swProtocol Nothing. The check must
		' follow it directly, because AppendProtocol writes through swProtocol without testing it.
		StartWriteProtocol()
		If swProtocol Is Nothing Then
			pgMovePS.Visible = False
			Me.Cursor = Cursors.Default
			Exit Sub
		End If

        For Each RowIndex As Integer In Me.gvUK.ChosenRowsIndex
			' переносим текущий контракт (договор)
			Dim BANK_ID, _
				RESIDENT_ID, _
				PS_ID As Integer
			' These grid cells hold the source-branch identifiers that MoveUK sends as the _FROM
			' parameters. The target is always the current bank.
			BANK_ID = Integer.Parse(gvUK.Rows(RowIndex).Cells("BANK_ID").Value)
			RESIDENT_ID = Integer.Parse(gvUK.Rows(RowIndex).Cells("RESIDENT_ID").Value)
			PS_ID = Integer.Parse(gvUK.Rows(RowIndex).Cells("PS_ID").Value)

			Dim ErrorMsg As String = ""
			Dim ExistsResidentNamer As String = ""
			' Each contract is a separate call, so a refused one does not stop the rest. An empty
			' ExistsResidentNamer is logged as "new client created". MoveUK sets "-" on a refusal
			' and on an exception, so neither row is logged that way.
			Dim PS_IsAccepted As Boolean = MoveUK(BANK_ID, RESIDENT_ID, PS_ID, ErrorMsg, ExistsResidentNamer)

            ' пишем в протокол
            WritePS_To_Protocol(gvUK.Rows(RowIndex).Cells("N_PS").FormattedValue, PS_IsAccepted, String.IsNullOrEmpty(ExistsResidentNamer), ErrorMsg.Replace(vbCrLf, " "))
            ' For example, if 5 rows are chosen and 3 are accepted, the counts end as 3 and 2, and
            ' the closing message and the protocol totals show the same figures.
            If PS_IsAccepted Then SuccededCount += 1 Else RefusedCount += 1
            pgMovePS.PerformStep()
        Next

		' MDI.EditDocument is called for the UK form only when at least one contract was accepted.
		If SuccededCount > 0 Then
			MDI.EditDocument(MDI.MDIForm.UK)
		End If
		' EndWriteProtocol closes the file, so it must run after the last row is written.
		' btnOpenProtocol appears only once a protocol exists.
		EndWriteProtocol(SuccededCount, RefusedCount)

        btnOpenProtocol.Visible = True
        Me.Cursor = Cursors.Default
        BCCAS.Message.Information("Успешно принято УК : " + SuccededCount.ToString + vbCrLf + "Отклонено УК : " + RefusedCount.ToString, "Подробная информация находится в файле протокола.", Me.Text)
        pgMovePS.Visible = False
    End Sub

    ''' <summary>
    ''' Принимает на обслуживание выбранный контракт (договор)
    ''' </summary>
    ''' <param name="BANK_ID">ID FROM (Филиал Банка, из которого переносится контракт (договор))</param>
    ''' <param name="RESIDENT_ID">RESIDENT_ID FROM (Клиент Банка, из которого переносится контракт (договор))</param>
    ''' <param name="PS_ID">ID контракта (договора)</param>
    ''' <param name="ErrorMsg">Сообщение об ошибке (если контракт (договор) не принят на обслуживание)</param>
    ''' <param name="ExistsResidentNamer">Наименование существующего Клиента Банка (если в текущем филиале уже существует Клиент Банка, которому принадлежит переносимый контракт (договор))</param>
    Private Function MoveUK( _
         ByVal BANK_ID As Integer _
        ,ByVal RESIDENT_ID As Integer _
        ,ByVal PS_ID As Integer _
        ,ByRef ErrorMsg As String _
        ,ByRef ExistsResidentNamer As String _
    ) As Boolean
        ' Each call opens and closes the command's connection by itself, so one contract's failure
        ' leaves the next call unaffected. @BANK_ID_TO is the current bank, gBANK_ID.
        Dim cm As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.PS_MOVE_TO_FILIAL", CommandType.StoredProcedure)
        cm.Parameters.AddWithValue("@BANK_ID_FROM", BANK_ID)
        cm.Parameters.AddWithValue("@RESIDENT_ID_FROM", RESIDENT_ID)
        cm.Parameters.AddWithValue("@PS_ID_FROM", PS_ID)
        cm.Parameters.AddWithValue("@BANK_ID_TO", gBANK_ID)

        ' Index 0 matches clients by INN, index 1 by INN and OGRN, and index 2 by TELEX. Index 3
        ' sends no matching flag at all.
        Select Case cmbEqualResidents.SelectedIndex
            Case 0 : cm.Parameters.AddWithValue("@USE_RESIDENTS_EQUALS_BY_INN", 1)
            Case 1 : cm.Parameters.AddWithValue("@USE_RESIDENTS_EQUALS_BY_INN_OGRN", 1)
            Case 2 : cm.Parameters.AddWithValue("@USE_RESIDENTS_EQUALS_BY_TELEX", 1)
            Case 3
        End Select

        ' Each optional flag is added only when its box is checked. @D_OFORM_PEREVOD is always
        ' sent, and without a time part.
        If cbMoveSchet.Checked Then
            cm.Parameters.AddWithValue("@MOVE_SCHET", 1)
        End If
        cm.Parameters.AddWithValue("@D_OFORM_PEREVOD", dtD_OFORM_PEREVOD.Value.Date)
        ' The same checkbox also enables gbKBPr1 and controls the matching protocol header lines,
        ' so the parameters and the protocol stay in step.
        If cbUseKBPr1.Checked Then
            cm.Parameters.AddWithValue("@TYPE_DOC_PRED", cbKBPr1.SelectedValue)
            cm.Parameters.AddWithValue("@DATE_DOC_PRED", dtKBDate1.Value.Date)
        End If
        cm.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)
        ' The procedure's return value arrives in "RC". A value of 0 means the contract was
        ' accepted. Any other value is a refusal, with the reason in @ERROR_MSG of up to 8000
        ' characters.
        cm.Parameters.Add(New SqlClient.SqlParameter("RC", SqlDbType.Int)).Direction = ParameterDirection.ReturnValue
        cm.Parameters.Add(New SqlClient.SqlParameter("@ERROR_MSG", SqlDbType.VarChar, 8000)).Direction = ParameterDirection.Output
        cm.Parameters.Add(New SqlClient.SqlParameter("@RESIDENT_NAMER_TO", SqlDbType.VarChar, 300)).Direction = ParameterDirection.Output

        Try
            cm.Connection.Open()
            cm.ExecuteNonQuery()
            If CInt(cm.Parameters("RC").Value) = 0 Then
                ErrorMsg = ""
                ' DBNull.ToString gives an empty string, so a NULL name counts as "new client
                ' created" in the protocol, just like an empty one.
                ExistsResidentNamer = cm.Parameters("@RESIDENT_NAMER_TO").Value.ToString
                Return True
            Else
                ErrorMsg = cm.Parameters("@ERROR_MSG").Value.ToString
                ExistsResidentNamer = "-"
                Return False
            End If
        Catch ex As Exception
            ' The exception text becomes the refusal reason written to the protocol, and the loop
            ' in bMove_Click goes on with the next contract.
            ErrorMsg = ex.Message
            ExistsResidentNamer = "-"
            Return False
        Finally
            ' The Finally block runs on every path, including the Return statements in the Try
            ' block, so the connection is closed after each contract.
            cm.Connection.Close()
        End Try
    End Function

    Private Sub bFiltr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFiltr.Click
        Fill_UK()
    End Sub

    Private Sub bClearFiltr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFiltr.Click
        ' cmbResident is also reset directly, because no group change is raised when the group
        ' is already at "< все >".
        cmbGroup.SelectedIndex = 0
        cmbResident.SelectedIndex = 0
		cmbO_CLOSE.SelectedIndex = 0
        tbD_CLOSE_FROM.Text = ""
        tbD_CLOSE_TO.Text = ""
        Fill_UK()
	End Sub

    Private Sub bClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        MyBase.Close()
    End Sub

    Private Sub tbD_CLOSE_FROM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_FROM.TextChanged
        FiltrInputDate(tbD_CLOSE_FROM)
    End Sub

    Private Sub tbD_CLOSE_TO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_TO.TextChanged
        FiltrInputDate(tbD_CLOSE_TO)
    End Sub

    Private Sub tbD_CLOSE_FROM_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_FROM.Leave
        FormatInputDate(tbD_CLOSE_FROM, True)
    End Sub

    Private Sub tbD_CLOSE_TO_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbD_CLOSE_TO.Leave
        FormatInputDate(tbD_CLOSE_TO, True)
    End Sub

    Private Sub bOpenProtocol_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenProtocol.Click
        ' While pathFileprotocol is still empty, File.Exists returns False and the warning is
        ' shown. Otherwise the path is passed to Process.Start.
        If File.Exists(pathFileprotocol) Then
            System.Diagnostics.Process.Start(pathFileprotocol)
        Else
            BCCAS.Message.Warning("Файл последнего протокола приёма контрактов (кредитных договоров) на обслуживание не обнаружен.", Me.Text)
        End If
    End Sub

    Private Sub btnFindResident_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        ELSANOR.REFRESH.FindInCmb(cmbResident, True, False, "RESIDENT", Nothing)
    End Sub

    Private Sub cbUseKBPr1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUseKBPr1.CheckedChanged
        ' The group box holding the presentation method and date follows the checkbox. MoveUK and
        ' StartWriteProtocol read the same checkbox when a run starts.
        gbKBPr1.Enabled = CType(sender, CheckBox).Checked
    End Sub

    Private Sub btnFindGroup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFindGroup.Click
        ELSANOR.REFRESH.FindInCmb(cmbGroup, False, False, "", Nothing)
    End Sub

    Private Sub cmbGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroup.SelectedIndexChanged
        ' Only the resident list is refreshed here. The contract grid changes only on a branch
        ' change, the filter button or the clear-filter button.
        Fill_Residents()
    End Sub

#End Region

#Region " Write Protocol "

    Private Sub AppendProtocol(ByVal line As String, Optional ByVal addCRLF As Boolean = False)
        ' With addCRLF, the extra line end plus the one from WriteLine leaves a blank line after
        ' the text.
        If addCRLF Then
            line = line + vbCrLf
        End If
        swProtocol.WriteLine(line)
    End Sub

	Private Sub StartWriteProtocol()
		Dim cd As DateTime = DateTime.Now
		' The file name carries the start time to the second and the suffix "_UK_Receipt.txt",
		' giving yyyyMMdd_HHmmss_UK_Receipt.txt inside the trimmed protocol directory.
		pathFileprotocol = gPathProtokol.Trim + Path.DirectorySeparatorChar _
						   + cd.ToString("yyyyMMdd_HHmmss") + "_UK_Receipt.txt"
		Try
			' Opening with append False replaces any file of the same name. AutoFlush writes each
			' line at once, so the file on disk holds every row completed so far.
			swProtocol = New StreamWriter(pathFileprotocol, False, Encoding.Default)
			swProtocol.AutoFlush = True
			PS_NPP = 0
			AppendProtocol(BCCAS.Current.Application.NameWithMainVersion, True)
			AppendProtocol("Протокол приёма контрактов (договоров) на обслуживание из другого филиала Банка.")
			AppendProtocol(cd.ToString("Дата и время приёма : dd.MM.yyyy HH:mm:ss"))
			AppendProtocol("Пользователь        : " + gAppUserName + " (" + BCCAS.Security.User.GetWindowsIdentityName + ")", True)
			AppendProtocol("Филиал Банка, откуда принимаются на обслуживание контракты (договоры)      : " + CType(cmbFilial.SelectedItem, DataRowView)(cmbFilial.DisplayMember))
            AppendProtocol("Филиал Банка, куда принимаются на обслуживание контракты (договоры)        : " + gBankRegNumber + "  -  " + gBankName)
			AppendProtocol("Дата принятия на обслуживание                                              : " + Me.dtD_OFORM_PEREVOD.Value.ToString("dd.MM.yyyy"))
			If cbUseKBPr1.Checked Then
				' cbKBPr1 items are KeyValuePair(Of String, Integer). The Key, the display text,
				' is what goes into the protocol.
				AppendProtocol("Способ представления резидентом документов для принятия на обслуживание    : " + CType(cbKBPr1.SelectedItem, KeyValuePair(Of String, Integer)).Key)
				AppendProtocol("Дата представления резидентом документов для принятия на обслуживание      : " + Me.dtKBDate1.Value.ToString("dd.MM.yyyy"))
			End If
			AppendProtocol("Сопоставлять одинаковых Клиентов в филиалах на основании                   : " + cmbEqualResidents.SelectedItem)
			AppendProtocol("Переносить счета Клиентов, открытые в уполномоченном Банке                 : " + If(cbMoveSchet.Checked, "Да", "Нет"))
			AppendProtocol("-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------", True)
			AppendProtocol("Приём контрактов (договоров) :", True)
			AppendProtocol("-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------")
			AppendProtocol(" № п/п |         Номер УК         | УК принят на обслуживание | Создан новый Клиент Банка |                       Причина отказа в принятии на обслуживание                        |")
			AppendProtocol("-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------")
		Catch ex As Exception
			MsgError("Ошибка при подготовке протокола приёма: " + ex.Message, "")
			' After a failure, the writer is disposed and set to Nothing, which is the signal
			' bMove_Click tests for.
			If swProtocol IsNot Nothing Then swProtocol.Dispose()
			swProtocol = Nothing
		End Try
	End Sub

	Private Function GetStringNPP(ByVal npp As Integer) As String
		Dim res As String
		' Left-pads the number to four characters by its digit count. For example, 7 becomes "
		' 7", 42 becomes "  42" and 123 becomes " 123", while 1234 and longer numbers are used
		' unchanged.
		Select Case npp.ToString.Length
			Case 1 : res = "   " + npp.ToString
			Case 2 : res = "  " + npp.ToString
			Case 3 : res = " " + npp.ToString
			Case Else : res = npp.ToString
		End Select
		Return res
	End Function

    ''' <summary>
    ''' Пишет в протокол информацию о принятии контракта (договора) на обслуживание
    ''' </summary>
    ''' <param name="N_PS">Номер контракта (договора)</param>
    ''' <param name="IsSuccess">Признак принятия на обслуживание (TRUE/FALSE)</param>
    ''' <param name="IsNewResident">Признак создания нового Клиента Банка (TRUE = создан новый Клиент Банка, FALSE = контракт (договор) прикреплён к существующему Клиенту Банка)</param>
    ''' <param name="errorMsg">Текст ошибки в случае отказа в принятии контракта (договора) на обслуживание</param>
    Private Sub WritePS_To_Protocol(ByVal N_PS As String, ByVal IsSuccess As Boolean, ByVal IsNewResident As Boolean, ByVal errorMsg As String)
		PS_NPP += 1
		' Pads the reason so that the cell, a leading space plus the text plus a trailing space,
		' matches the width of the header literal. With a header width L and a 10-character
		' reason, the padding is L−12 spaces. Math.Max keeps a longer reason from producing a
		' negative count, so that reason simply widens its row.
		errorMsg += New StringBuilder().Append(" "c, Math.Max("                       Причина отказа в принятии на обслуживание                        ".Length - errorMsg.Length - 2, 0)).ToString()
        Dim line As String
        ' "да " carries a trailing space so that both "да " and "нет" fill three characters and
        ' the columns stay aligned.
        line = "  {0} |  {1}  |             {2}           |             {3}           | {4} |"
        AppendProtocol(String.Format( _
             line _
            , GetStringNPP(PS_NPP) _
            , N_PS _
            , If(IsSuccess, "да ", "нет") _
            , If(IsNewResident, "да ", "нет") _
            , errorMsg))
    End Sub

	Private Sub EndWriteProtocol(ByVal good As Integer, ByVal bad As Integer)
		AppendProtocol("-----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------", True)
		AppendProtocol("Всего :      успешно принято " + good.ToString + " УК")
		AppendProtocol("                   отклонено " + bad.ToString + " УК", True)
		AppendProtocol("Конец приёма : " + DateTime.Now.ToString("dd.MM.yyyy HH:mm:ss"))
		' After Close, swProtocol still refers to the closed writer until the next
		' StartWriteProtocol replaces it.
		swProtocol.Close()
	End Sub

#End Region

    Private Sub dateSelectD_CLOSE_FROM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateSelectD_CLOSE_FROM.Click
        Dim fm As FrmMonth = New FrmMonth(tbD_CLOSE_FROM.Text, False)
        fm.ShowDialog()
        ' A blank result from the modal month picker keeps the old text. Assigning Text raises
        ' TextChanged, which runs FiltrInputDate on the new value.
        tbD_CLOSE_FROM.Text = If(fm.sDate.Trim.Length > 0, fm.sDate.Trim, tbD_CLOSE_FROM.Text)
    End Sub

    Private Sub dateSelectD_CLOSE_TO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dateSelectD_CLOSE_TO.Click
        Dim fm As FrmMonth = New FrmMonth(tbD_CLOSE_TO.Text, False)
        fm.ShowDialog()
        tbD_CLOSE_TO.Text = If(fm.sDate.Trim.Length > 0, fm.sDate.Trim, tbD_CLOSE_TO.Text)
    End Sub

End Class
