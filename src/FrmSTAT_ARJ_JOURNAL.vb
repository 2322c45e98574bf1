' Shows one bank's journal of archive files and lets the user filter it, edit a selected file's
' status, note and sending date, delete it, or send it again. FillGrid is the central step. It
' turns the filter boxes into parameters for STAT_ARJ_BANK_SELECT, reloads GridDoc and refreshes
' the edit fields through FillFieldsCurFile. It also enables or disables the action buttons from
' GridDocCount. Every action that changes data (Save, DelARJ, the KVITOK and second-send dialogs)
' ends by calling FillGrid, so the grid and fields always reflect the database after a change.
' Save runs STAT_ARJ_BANK_UPDATE and branches on the RC value it returns.
Imports BCCAS.Convert
Imports BCCAS.Data
Imports BCCAS.Security
Imports System.Xml.Serialization
Imports System.Text
Imports System.data.SqlClient
Imports System.ComponentModel

''' <summary>
''' The form keeps only the row count and the current FILE_ID as its own state; everything else is
''' read back from GridDoc's current row on demand.
''' </summary>
Public Class FrmSTAT_ARJ_JOURNAL

    Public Shared Priz_Color As Boolean = True

    ''' <summary>
    ''' Number of rows loaded by the last successful FillGrid. It is reset to 0 before every reload
    ''' and in btnSelect_Click, and it gates button enabling, FillFieldsCurFile and the reload after
    ''' the KVITOK dialog.
    ''' </summary>
    Private GridDocCount As Integer = 0
    Private FlagForPaint As Boolean = False
    Private CurrentColumn As Integer

    ''' <summary>
    ''' Sets up both status lists, the grid legend and row colouring, then loads the grid with no
    ''' filters and no "nothing found" message.
    ''' </summary>
    Private Sub FrmSTAT_JOURNAL_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        cmbSTATUS_USL.Items.Clear()
        ' The blank item at index 0 means "no status filter"; FillGrid maps indices 1..3 to status
        ' codes "0".."2".
        cmbSTATUS_USL.Items.Add("")
        cmbSTATUS_USL.Items.Add("Отправлен")
        cmbSTATUS_USL.Items.Add("Принят")
        cmbSTATUS_USL.Items.Add("Не принят")
        cmbSTATUS_USL.SelectedIndex = 0

        ' This list has no blank item, so its index equals the status code directly (0, 1, 2) in
        ' btnSave_Click and FillFieldsCurFile.
        cmbSTATUS.Items.Clear()
        cmbSTATUS.Items.Add("Отправлен")
        cmbSTATUS.Items.Add("Принят")
        cmbSTATUS.Items.Add("Не принят")


        ' The action buttons stay disabled until FillGrid finds at least one row.
        btnSecondSend.Enabled = False
        btnDel.Enabled = False
        btnSave.Enabled = False


        Dim Legend As New Dictionary(Of Color, String)
        Legend.Add(Color.Black, "Архивный файл принят")
        Legend.Add(Color.Red, "Архивный файл не принят")
        Legend.Add(Color.Green, "Архивный файл отправлен")

        GridDoc.Legend = Legend


        ' Row colour comes from the PR_KVITOK code: "0" gives green, "2" gives red, and "1", any
        ' other value or a null falls through to black, matching the three legend entries.
        GridDoc.GetRowColor = _
        Function(index As Integer) As Color
            If Not IsDBNull(GridDoc.Item("PR_KVITOK", index).Value) Then
                If GridDoc.Item("PR_KVITOK", index).FormattedValue.ToString = "0" Then
                    Return Color.Green
                ElseIf GridDoc.Item("PR_KVITOK", index).FormattedValue.ToString = "2" Then
                    Return Color.Red
                End If
            End If

            Return Color.Black


        End Function



        ''Начальное заполнение таблиц
        FillGrid(0, False)

        tbNUM_F_BEG.Focus()

        SetLabelsBold(Me)


    End Sub

    ''' <summary>
    ''' Validates the filter ranges before a search: a range is checked only when both of its bounds
    ''' are filled in. When the start exceeds the end, it beeps, warns and focuses the start box,
    ''' and returns False so no query runs. For example, a start number of 5 and an end number of 3
    ''' is rejected.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean

        CheckUslOtbora = False


        '***** проверка правильности ввода с / по *****
        If tbNUM_F_BEG.Text.Trim.Length <> 0 And tbNUM_F_END.Text.Trim.Length <> 0 Then
            ' Both values go through CInt, so the comparison is numeric; "10" is greater than "9"
            ' here, unlike a text comparison.
            If CInt(tbNUM_F_BEG.Text.Trim) > CInt(tbNUM_F_END.Text.Trim) Then
                Beep()
                MsgBox("Неверный диапазон Порядкового номера архивного файла за день.", MsgBoxStyle.Exclamation, Me.Text)
                tbNUM_F_BEG.Focus()
                Exit Function
            End If
        End If

        ' Both dates pass through FormatDateForEqual, and the results are compared with ">".
        If tbDATE_F_BEG.Text.Trim.Length <> 0 And tbDATE_F_END.Text.Trim.Length <> 0 Then
            If FormatDateForEqual(tbDATE_F_BEG.Text) > FormatDateForEqual(tbDATE_F_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_F_BEG.Focus()
                Exit Function
            End If
        End If

        '*****************************************************
        Return True
        '*****************************************************

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reloads the journal from the database. A positive pID asks the grid to reselect the row with
    ''' that FILE_ID after the reload; 0 or less passes no key, so only RowSelect.Top applies.
    ''' pFlagShowMsg is True only for an explicit search, so silent reloads after edits never show
    ''' the "nothing found" message.
    ''' </summary>
    Private Sub FillGrid(ByVal pID As Integer, ByVal pFlagShowMsg As Boolean)

        Try

            GridDocCount = 0

            Dim USL_STATUS_FILE As String = ""

            Dim NUM_F_BEG As String, NUM_F_END As String, DATE_F_BEG As String, DATE_F_END As String
            '********************** Начало формирования условий отбора
            NUM_F_BEG = ""
            NUM_F_END = ""
            DATE_F_BEG = ""
            DATE_F_END = ""

            If tbNUM_F_BEG.Text.Trim.Length > 0 Then _
                NUM_F_BEG = tbNUM_F_BEG.Text.Trim
            If tbNUM_F_END.Text.Trim.Length > 0 Then _
                NUM_F_END = tbNUM_F_END.Text.Trim
            If tbDATE_F_BEG.Text.Trim.Length > 0 Then _
                DATE_F_BEG = FormatDateForSQL(tbDATE_F_BEG.Text.Trim)
            If tbDATE_F_END.Text.Trim.Length > 0 Then _
                DATE_F_END = FormatDateForSQL(tbDATE_F_END.Text.Trim)

            ' Maps the filter combo's index to the stored status code: index 1 gives "0", 2 gives
            ' "1", 3 gives "2". Index 0 leaves the string empty, which becomes DBNull below.
            If cmbSTATUS_USL.SelectedIndex = 1 Then USL_STATUS_FILE = "0"
            If cmbSTATUS_USL.SelectedIndex = 2 Then USL_STATUS_FILE = "1"
            If cmbSTATUS_USL.SelectedIndex = 3 Then USL_STATUS_FILE = "2"

            ' Each empty filter box is sent as DBNull rather than as a value. Numbers go through
            ' CInt and dates are parsed with the "dd.MM.yyyy" pattern, so a box the parser cannot
            ' read raises an exception, and the Catch below reports it.
            Dim sqlComm As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.STAT_ARJ_BANK_SELECT", _
                                                  CommandType.StoredProcedure)

            With sqlComm.Parameters

                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                .AddWithValue("@NUM_F_BEG", If(tbNUM_F_BEG.Text.Trim.Length > 0, CObj(CInt(tbNUM_F_BEG.Text)), System.DBNull.Value))
                .AddWithValue("@NUM_F_END", If(tbNUM_F_END.Text.Trim.Length > 0, CObj(CInt(tbNUM_F_END.Text)), System.DBNull.Value))
                .AddWithValue("@DATE_F_BEG", If(tbDATE_F_BEG.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(tbDATE_F_BEG.Text.Trim, "dd.MM.yyyy")), System.DBNull.Value))
                .AddWithValue("@DATE_F_END", If(tbDATE_F_END.Text.Trim.Length > 0, CObj(BCCAS.Convert.Date.FromString(tbDATE_F_END.Text.Trim, "dd.MM.yyyy")), System.DBNull.Value))

                .AddWithValue("@STATUS_CHECK", If(USL_STATUS_FILE.Trim.Length > 0, CObj(CInt(USL_STATUS_FILE)), System.DBNull.Value))

            End With

            ' A True Status is the failure branch. Exit Sub still runs the Finally block but skips
            ' the button update after the Try, so the buttons keep the state they had before this
            ' call.
            Dim result As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(sqlComm)
            If result.Status Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", result.Error, Me.Text)
                Exit Sub

            End If


            ' The previous row selection is replaced; only the FILE_ID passed in pID can restore
            ' it.
            GridDoc.UpdateDataSource(result.DT, RowSelect.Top, If(pID <= 0, Nothing, New PrimaryKey() From {{"FILE_ID", pID}}), UpdateSettings.Default)

            GridDocCount = GridDoc.RowCount

            ' The edit fields must follow the reload, because the current row may have changed or
            ' disappeared.
            FillFieldsCurFile()


        Catch ex As Exception
            MsgError("Ошибка при отборе архивных файлов." & vbCrLf & ex.ToString, Me.Text)
            Exit Sub
        Finally
            ' The shared connection is closed on every path out of the Try, including the early
            ' Exit Sub and the Catch.
            gConString.Close()
        End Try


        ' With rows present, every action button is enabled; with none, they are all disabled,
        ' since Check, Save and DelARJ read GridDoc.CurrentRow.
        If GridDocCount > 0 Then
            btnSecondSend.Enabled = True
            btnDel.Enabled = True
            btnSave.Enabled = True

        Else
            btnSecondSend.Enabled = False
            btnDel.Enabled = False
            btnSave.Enabled = False


            If pFlagShowMsg = True Then
                MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
            End If

        End If

        ' Audit users keep second sending, but lose delete and save. This runs after the enable
        ' branch, so it overrides it on every reload.
        If BCCAS.Current.User.IsAUDIT = True Then
            btnDel.Enabled = False
            btnSave.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Clears the edit buttons and row counter first, so a search rejected by CheckUslOtbora leaves
    ''' no stale actions enabled.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

        btnSave.Enabled = False
        btnDel.Enabled = False
        ''Обнуление счетчика количества строк в гриде
        GridDocCount = 0
        LbCount.Text = ""

        If CheckUslOtbora() = False Then
            Exit Sub
        End If

        Call FillGrid(0, True)


    End Sub

    ''' <summary>
    ''' With every filter empty, CheckUslOtbora always passes, so this reloads the full journal and
    ''' shows a message if it is empty.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click


        tbNUM_F_BEG.Text = ""
        tbNUM_F_END.Text = ""
        tbDATE_F_BEG.Text = ""
        tbDATE_F_END.Text = ""

        cmbSTATUS_USL.SelectedIndex = 0

        Call btnSelect_Click(sender, e)


    End Sub

    ''' <summary>
    ''' Does nothing without a current row. After confirmation, it passes the row's FILE_ID text to
    ''' FrmSTAT_ARJ.DeleteNUM_F, then reloads without a key because the deleted row can no longer be
    ''' reselected.
    ''' </summary>
    Private Sub DelARJ()
        If GridDoc.CurrentRowIndex < 0 Then
            Exit Sub
        End If

        If BCCAS.Message.Question("Вы действительно хотите удалить текущий архивный файл из Журнала регистрации?", Text, True) = DialogResult.Yes Then
            FrmSTAT_ARJ.DeleteNUM_F(GridDoc.CurrentRow.Cells("FILE_ID").FormattedValue.ToString)
            FillGrid(0, False)
        End If
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        DelARJ()
    End Sub

    Private Sub MnuDel_Click(sender As Object, e As EventArgs)
        DelARJ()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim STATUS_ As String = "NULL"

        If Check() = False Then
            Exit Sub
        End If

        Select Case cmbSTATUS.SelectedIndex
            Case 0
                STATUS_ = "0"
            Case 1
                STATUS_ = "1"
            Case 2
                STATUS_ = "2"
        End Select

        Call Save(STATUS_)

    End Sub

    ''' <summary>
    ''' Requires a sending date that is not earlier than the current row's DATE_F. An empty date, or
    ''' one before the formation date, is rejected with focus returned to tbDATE_O.
    ''' </summary>
    Private Function Check() As Boolean

        Check = False

        If tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Exit Function
        End If

        If FormatDateForEqual(GridDoc.CurrentRow.Cells("DATE_F").FormattedValue.ToString) > FormatDateForEqual(tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Exit Function
        End If

        Check = True

    End Function

    ''' <summary>
    ''' Updates the current file's status, note and sending date. The bank id, FILE_ID, date and UID
    ''' are written into the EXECUTE text; status and note go in as parameters, and an empty note
    ''' becomes DBNull. It reads RC from the first row of the first result table.
    ''' </summary>
    Private Sub Save(ByVal pSTATUS As String)

        Dim ds As New DataSet

        Try
            Dim SQL As String

            SQL = "EXECUTE STAT_ARJ_BANK_UPDATE @BANK_ID	        = " & gBANK_ID.ToString & ", " & _
                                             "@STAT_ARJ_BANK_ID  = " & GridDoc.CurrentRow.Cells("FILE_ID").FormattedValue.ToString & "," & _
                                             " @STATUS_CHECK     = @pSTATUS," & _
                                             " @PRIM             = @pPRIM" & "," & _
                                             " @DATE_O           = " & FormatDateForSQL(tbDATE_O.Text.Trim).ToString & ", " & _
                                             " @UID              = " & BCCAS.Current.User.UID.ToString & "," & _
                                             " @RC               = 0"

            ' SqlDataAdapter.Fill opens the closed connection itself; the Finally block closes it
            ' afterwards.
            Dim sqlComm As New SqlDataAdapter(SQL, gConString)
            sqlComm.SelectCommand.Parameters.AddWithValue("@pPRIM", If(tbPRIM.Text.Trim.Length = 0, CObj(System.DBNull.Value), tbPRIM.Text.Trim))
            sqlComm.SelectCommand.Parameters.AddWithValue("@pSTATUS", If(pSTATUS = "NULL", CObj(System.DBNull.Value), pSTATUS))
            sqlComm.SelectCommand.CommandTimeout = gCommandTimeout
            sqlComm.Fill(ds)

            ' RC 0 reloads the grid and keeps the edited row selected by its FILE_ID. RC 10 and RC
            ' 15 show their own errors. Any other RC value shows nothing.
            Select Case CInt(ds.Tables(0).Rows(0).Item("RC"))
                Case 0

                    FillGrid(CInt(GridDoc.CurrentRow.Cells("FILE_ID").FormattedValue.ToString), False)

                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)

                Case 10
                    MsgError("Ошибка при обновлении информации об архивном файле уполномоченного банка.", Me.Text)
                    Exit Sub
                Case 15
                    MsgError("Архивный файл не найден в базе данных. Обновите список архивных файлов.", Me.Text)
                    Exit Sub
            End Select


        Catch ex As Exception
            MsgError("Ошибка при коррекции информации в таблице STAT_ARJ_BANK." & vbCrLf & ex.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' FILE_ID of the row shown in the edit fields, or 0 when the grid has no current row.
    ''' </summary>
    Dim CurrentFILE_ID As Integer

    ''' <summary>
    ''' Copies the current row into the edit fields, or clears them when there is no row. When
    ''' PR_KVITOK is null or an unknown code, the status combo is left untouched and keeps its
    ''' previous selection.
    ''' </summary>
    Private Sub FillFieldsCurFile()

        CurrentFILE_ID = 0


        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then

            CurrentFILE_ID = CInt(GridDoc.CurrentRow.Cells("FILE_ID").FormattedValue.ToString)


            If Not IsDBNull(GridDoc.CurrentRow.Cells("PR_KVITOK").Value) Then

                Select Case GridDoc.CurrentRow.Cells("PR_KVITOK").FormattedValue.ToString

                    Case "0"
                        cmbSTATUS.SelectedIndex = 0

                    Case "1"
                        cmbSTATUS.SelectedIndex = 1
                    Case "2"
                        cmbSTATUS.SelectedIndex = 2

                End Select

            End If

            If IsDBNull(GridDoc.CurrentRow.Cells("PRIM").Value) Then
                tbPRIM.Text = ""
            Else
                tbPRIM.Text = GridDoc.CurrentRow.Cells("PRIM").FormattedValue.ToString
            End If


            ' DATE_O is copied as the grid formats it, with no null check, unlike PRIM above.
            tbDATE_O.Text = GridDoc.CurrentRow.Cells("DATE_O").FormattedValue.ToString

        Else
            tbPRIM.Text = ""
            cmbSTATUS.SelectedIndex = -1
            tbDATE_O.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Opens the KVITOK dialog modally. Afterwards it reloads and keeps the current file selected,
    ''' but only if rows existed beforehand, because CurrentRow is read here.
    ''' </summary>
    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click

        Dim f As New FrmSTAT_ARJ_KVITOK
        f.ShowDialog()

        If GridDocCount > 0 Then

            FillGrid(CInt(GridDoc.CurrentRow.Cells("FILE_ID").FormattedValue.ToString), False)
        End If


    End Sub

    ''' <summary>
    ''' Passes the current row's ARJFILENAME to the second-send dialog, or an empty string when
    ''' there is no row or the value is null. It then reloads without a key, so the selection
    ''' returns to the top.
    ''' </summary>
    Private Sub btnSecondSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSecondSend.Click

        Dim ARJFILENAME As String = ""

        If GridDoc.CurrentRowIndex >= 0 And GridDocCount > 0 Then

            If Not IsDBNull(GridDoc.CurrentRow.Cells("ARJFILENAME").Value) Then

                ARJFILENAME = GridDoc.CurrentRow.Cells("ARJFILENAME").FormattedValue.ToString

            End If

        End If

        Dim f As New FrmSTAT_ARJ_SECOND_SEND(ARJFILENAME)
        f.ShowDialog()


        FillGrid(0, False)


    End Sub


    ''' <summary>
    ''' Enter moves focus to the next control in tab order; e.Handled stops the key from being
    ''' processed further.
    ''' </summary>
    Private Sub tbDATE_O_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub
    ''' <summary>
    ''' Text is filtered on each change and reformatted when focus leaves, by shared helpers; the
    ''' other date boxes below follow the same pattern.
    ''' </summary>
    Private Sub tbDATE_O_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_O.TextChanged
        Call FiltrInputDate(tbDATE_O)
    End Sub
    Private Sub tbDATE_O_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles tbDATE_O.LostFocus
        Call FormatInputDate(tbDATE_O, True)
    End Sub


    ''' <summary>
    ''' Opens the month picker seeded with the current text. An empty sDate keeps the existing text,
    ''' so closing the picker without choosing changes nothing; the two handlers below do the same
    ''' for the filter dates.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_O.Click
        Dim dt As String = tbDATE_O.Text.Trim
        Dim frm As New FrmMonth(dt, False)
        frm.ShowDialog()
        tbDATE_O.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDATE_O.Text)
    End Sub
    Private Sub btnMonth_DATE_F_BEG_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_F_BEG.Click
        Dim dt As String = tbDATE_F_BEG.Text.Trim
        Dim frm As New FrmMonth(dt, False)
        frm.ShowDialog()
        tbDATE_F_BEG.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDATE_F_BEG.Text)
    End Sub
    Private Sub btnMonth_DATE_F_END_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_F_END.Click
        Dim dt As String = tbDATE_F_END.Text.Trim
        Dim frm As New FrmMonth(dt, False)
        frm.ShowDialog()
        tbDATE_F_END.Text = IIf(frm.sDate.Trim.Length > 0, frm.sDate.Trim, tbDATE_F_END.Text)
    End Sub



    ''' <summary>
    ''' When the status combo is disabled, Enter jumps back to the first filter box instead of
    ''' following the tab order.
    ''' </summary>
    Private Sub cmbReply_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbSTATUS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If cmbSTATUS.Enabled Then
                Me.SelectNextControl(CType(sender, Control), True, True, True, True)
            Else
                tbNUM_F_BEG.Focus()

            End If

        End If

    End Sub

    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

        End If
    End Sub

    Private Sub txtD_PRED_BANK_BEG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

        End If
    End Sub

    Private Sub txtD_PRED_BANK_END_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(CType(sender, Control), True, True, True, True)

        End If
    End Sub


    Private Sub tbDATE_F_BEG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.LostFocus
        Call FormatInputDate(tbDATE_F_BEG, True)
    End Sub

    Private Sub tbDATE_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.TextChanged
        Call FiltrInputDate(tbDATE_F_BEG)
    End Sub

    Private Sub tbDATE_F_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.LostFocus
        Call FormatInputDate(tbDATE_F_END, True)
    End Sub

    Private Sub tbDATE_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.TextChanged
        Call FiltrInputDate(tbDATE_F_END)
    End Sub

    ''' <summary>
    ''' The number boxes get only the change filter; they have no reformat on focus loss.
    ''' </summary>
    Private Sub tbNUM_F_BEG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_BEG.TextChanged
        Call FiltrInputNumber(tbNUM_F_BEG)
    End Sub

    Private Sub tbNUM_F_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbNUM_F_END.TextChanged
        Call FiltrInputNumber(tbNUM_F_END)
    End Sub

    ''' <summary>
    ''' The menu items mirror the buttons' enabled state at the moment the menu opens, so audit and
    ''' empty-grid restrictions apply to it too.
    ''' </summary>
    Private Sub DocumentsContextMenu_Opening(sender As Object, e As CancelEventArgs) Handles DocumentsContextMenu.Opening
        MnuDel.Enabled = btnDel.Enabled
        MnuSecondSend.Enabled = btnSecondSend.Enabled
    End Sub

    ''' <summary>
    ''' The menu is hidden unless the clicked item opens a submenu. Items are dispatched by Name;
    ''' delete calls DelARJ directly, while the other two go through their buttons' PerformClick.
    ''' </summary>
    Private Sub DocumentsContextMenu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked
        If Not (TypeOf e.ClickedItem Is ToolStripMenuItem AndAlso DirectCast(e.ClickedItem, ToolStripMenuItem).HasDropDownItems) Then
            DocumentsContextMenu.Hide()
        End If

        Select Case e.ClickedItem.Name
            Case MnuKVITOK.Name
                btnKVITOK.PerformClick()

            Case MnuDel.Name
                DelARJ()

            Case MnuSecondSend.Name
                btnSecondSend.PerformClick()

        End Select
    End Sub

    ''' <summary>
    ''' Every change of current cell refreshes the edit fields from the newly current row.
    ''' </summary>
    Private Sub GridDoc_new_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridDoc.CurrentCellChanged
        FillFieldsCurFile()
    End Sub
    
End Class
