' Lists the modifications of one deal passport for a resident and lets the user add, edit or
' delete them. The constructor stores the resident, the passport and the mode flags. Loading the
' form points the shared FGrid at its grid and calls the shared Load_Grid, which fills the grid
' from the PS_MOD_SELECT procedure and records the row count and table style in shared fields. The
' button handlers open either FrmPS_MODD or FrmPS_MODD_138I depending on the is138 flag, and
' delete runs PS_MOD_DELETE for the selected row and then reloads. Because the grid, style and
' count are Shared, Load_Grid works only after FGrid is assigned, and all open instances share one
' set of them.
Imports System.Data.SqlClient

Public Class FrmPS_MOD
    ''' <summary>
    ''' Shared so the Shared Load_Grid can reach it. It is set from Grid in the Load handler; before
    ''' that, Load_Grid fails inside its Try and shows its error message.
    ''' </summary>
    Public Shared FGrid As DataGrid
    ''' <summary>
    ''' Together with FTSColumnsCount, this holds the last table style built and how many column
    ''' styles it has; the delete handler uses both to find the MOD_ID column's position.
    ''' </summary>
    Public Shared FTS As DataGridTableStyle
    Public Shared FTSColumnsCount As Integer = 0
    ''' <summary>
    ''' Row count from the last load; it drives whether Edit and Delete are enabled and whether the
    ''' grid is a tab stop.
    ''' </summary>
    Public Shared PS_MODCount As Integer '+P_PS_MOD[20240104]
    Public Shared D_PS As String = ""
    Public Shared DOGOVOR_D_END As DateTime = DateTime.MaxValue
    ''' <summary>
    ''' When True, add and edit open FrmPS_MODD_138I instead of FrmPS_MODD.
    ''' </summary>
    Dim PR_PS_138_I As Boolean '+-P_118_I[20190510]

    ''' <summary>
    ''' resident_id and ps_id pick the passport whose modifications are listed, and they are passed
    ''' unchanged to the load, delete and dialog calls. prReadOnly hides the editing buttons at
    ''' load.
    ''' </summary>
    Public Sub New(ByVal resident_id As Integer, ByVal ps_id As Integer, Optional ByVal prReadOnly As Boolean = False, Optional ByVal is138 As Boolean = False)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        _resident_id = resident_id
        _ps_id = ps_id
        _prReadOnly = prReadOnly
        PR_PS_138_I = is138 '+-P_118_I[20190510]
    End Sub

    Dim _prReadOnly As Boolean

    Private _resident_id As Integer = 0
    Private _ps_id As Integer = 0

    Private Sub FrmPS_MOD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Must come before Load_Grid, which works only through the shared FGrid.
        FGrid = Grid

        '+ P_PS_MOD[20240104]
        Load_Grid(_resident_id, _ps_id)
        ' An empty list is not tabbed into, so the window opens on its buttons (Mono's DataGrid fails to take
        ' the focus with no rows).
        Grid.TabStop = PS_MODCount > 0
        ' With zero rows there is nothing to edit or delete, so both buttons are disabled; after
        ' loading, for example, 3 rows, both are enabled.
        Select Case PS_MODCount
            Case Is > 0
                BtnEdit.Enabled = True
                BtnDel.Enabled = True
            Case Else
                BtnEdit.Enabled = False
                BtnDel.Enabled = False
        End Select
        ' Audit users can't add or delete, but Edit keeps the state set just above.
        If BCCAS.Current.User.IsAUDIT Then
            BtnAdd.Enabled = False
            BtnDel.Enabled = False
        End If
        ' Read-only hides all three editing buttons whatever the checks above decided, and the
        ' title gets the suffix "(document closed for editing)".
        If _prReadOnly Then
            BtnAdd.Visible = False
            BtnEdit.Visible = False
            BtnDel.Visible = False
            Me.Text = Me.Text + " (документ закрыт для редактирования)"
        End If
        '- P_PS_MOD[20240104]
    End Sub

    ''' <summary>
    ''' Shared, so it refreshes whichever grid FGrid holds. It fills a new DataSet table "PS_MOD"
    ''' from PS_MOD_SELECT using the bank, resident and passport ids, binds it, and then builds a
    ''' read-only table style whose columns follow the result-set order. On an exception an error
    ''' message is shown, and any shared field not yet assigned keeps its previous value.
    ''' </summary>
    Shared Sub Load_Grid(ByVal resident_id As Integer, ByVal ps_id As Integer)

        Dim dsMain As New DataSet()
        Dim c As Integer
        Dim columnName As String

        Try
            Dim daMain As New SqlDataAdapter("EXECUTE PS_MOD_SELECT  @BANK_ID     = @BANK_ID" & _
                                                                   ",  @RESIDENT_ID = @RESIDENT_ID" & _
                                                                   ",  @PS_ID       = @PS_ID" _
                                                                   , gConString)
            daMain.SelectCommand.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            daMain.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", resident_id)
            daMain.SelectCommand.Parameters.AddWithValue("@PS_ID", ps_id)
            Dim TS As DataGridTableStyle
            Dim coli As Integer

            dsMain.Clear()
            daMain.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            daMain.Fill(dsMain, "PS_MOD")

            FGrid.TableStyles.Clear()
            FGrid.DataSource = dsMain
            FGrid.DataMember = "PS_MOD"

            'Instructions are properly setting the formatting of DataGrid
            '-----Binding and formatting for the grid
            PS_MODCount = dsMain.Tables.Item(0).Rows.Count
            TS = New DataGridTableStyle
            coli = 0

            TS.AllowSorting = True
            TS.ReadOnly = True
            TS.ColumnHeadersVisible = True
            TS.MappingName = "PS_MOD"
            TS.RowHeadersVisible = True
            TS.HeaderFont = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold, GraphicsUnit.Point, CType(204, Byte))
            TS.AlternatingBackColor = Color.LightGray
            TS.BackColor = Color.WhiteSmoke
            TS.PreferredRowHeight = 19

            ' Only the column names listed below get a style. With a table style in place the
            ' DataGrid shows only styled columns, so any other column the procedure returns stays
            ' hidden. ID and flag columns get width 0: they are invisible but still in the style,
            ' so their cells can be read by column index, as the delete handler does for MOD_ID.
            For c = 0 To dsMain.Tables.Item(0).Columns.Count - 1
                Dim TextCol As New DataGridTextBoxColumn
                TextCol.ReadOnly = True '+&+[20120905]
                TextCol.NullText = ""

                TextCol.Alignment = HorizontalAlignment.Left
                ' Trimmed so that spaces around a returned name don't defeat the exact match in
                ' the Select Case.
                columnName = Trim(dsMain.Tables.Item(0).Columns.Item(c).ColumnName)
                Select Case columnName
                    Case "RESIDENT_ID"
                        TextCol.HeaderText = "RESIDENT_ID"
                        TextCol.MappingName = "RESIDENT_ID"
                        TextCol.Width = 0
                        TS.GridColumnStyles.Add(TextCol)
                        coli += 1
                    Case "PS_ID"
                        TextCol.HeaderText = "PS_ID"
                        TextCol.MappingName = "PS_ID"
                        TextCol.Width = 0
                        TS.GridColumnStyles.Add(TextCol)
                        coli += 1
                    Case "MOD_ID"
                        TextCol.HeaderText = "MOD_ID"
                        TextCol.MappingName = "MOD_ID"
                        TextCol.Width = 0
                        TS.GridColumnStyles.Add(TextCol)
                        coli += 1
                    Case "N_PS_MOD"  'Номер переоформления
                        TextCol.HeaderText = "Номер" & vbNewLine & "переоформления"
                        TextCol.MappingName = "N_PS_MOD"
                        TextCol.Width = 110
                        TS.GridColumnStyles.Add(TextCol)
                        coli += 1
                    Case "D_PS_MOD" 'Дата переоформления
                        TextCol.HeaderText = "Дата" & vbNewLine & "переоформления"
                        TextCol.MappingName = "D_PS_MOD"
                        TextCol.Width = 110
                        TextCol.Alignment = HorizontalAlignment.Center
                        ' Shows dates as day.month.year, for example 05.03.2024.
                        TextCol.Format = "dd.MM.yyyy"
                        TS.GridColumnStyles.Add(TextCol)
                        coli += 1
                    '+ P_PS_MOD[20240104]
                    Case "D_SIGN_PEREOF" 'Дата подписания документа-основания для переоформления ПС
                        TextCol.HeaderText = "Дата документа-основания" & vbNewLine & "для переоформления ПС"
                        TextCol.MappingName = "D_SIGN_PEREOF"
                        TextCol.Width = 140
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        TS.GridColumnStyles.Add(TextCol)
                        coli += 1
                    Case "N_DOC_PEREOF"  'Номер документа-основания для переоформления ПС
                        TextCol.HeaderText = "Номер документа-основания" & vbNewLine & "для переоформления ПС"
                        TextCol.MappingName = "N_DOC_PEREOF"
                        TextCol.Width = 200
                        TS.GridColumnStyles.Add(TextCol)
                        coli += 1
                    Case "D_PRED_PEREOF" 'Дата представления документов в банк
                        TextCol.HeaderText = "Дата представления" & vbNewLine & "документов в банк"
                        TextCol.MappingName = "D_PRED_PEREOF"
                        TextCol.Width = 140
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        TS.GridColumnStyles.Add(TextCol)
                        coli += 1
                    '- P_PS_MOD[20240104]
                    Case "PRIM"  'Примечание
                        TextCol.HeaderText = "Примечание"
                        TextCol.MappingName = "PRIM"
                        TextCol.Width = 150
                        TS.GridColumnStyles.Add(TextCol)
                        coli += 1
                    Case "PRIZ_PEREOF"
                        TextCol.HeaderText = "PRIZ_PEREOF"
                        TextCol.MappingName = "PRIZ_PEREOF"
                        TextCol.Width = 0
                        TS.GridColumnStyles.Add(TextCol)
                        coli += 1
                    Case "D_END_PREV"
                        TextCol.HeaderText = "D_END_PREV"
                        TextCol.MappingName = "D_END_PREV"
                        TextCol.Width = 0
                        TS.GridColumnStyles.Add(TextCol)
                        coli += 1
                    Case "PRIZ_D_SIGN_EQ_D_BEGIN"
                        TextCol.HeaderText = "PRIZ_D_SIGN_EQ_D_BEGIN"
                        TextCol.MappingName = "PRIZ_D_SIGN_EQ_D_BEGIN"
                        TextCol.Width = 0
                        TS.GridColumnStyles.Add(TextCol)
                        coli += 1
                End Select
            Next c

            FTS = TS '+1+[20230724]
            ' coli counts the styles actually added; for example, a result with MOD_ID, N_PS_MOD,
            ' D_PS_MOD and PRIM gives 4.
            FTSColumnsCount = coli '+1+[20230724]

            FGrid.TableStyles.Clear()
            FGrid.TableStyles.Add(TS)
        Catch ex As Exception
            BCCAS.Message.Error("Ошибка чтения информации из таблицы PS_MOD.", ex, "Переоформления паспорта сделки")
        Finally
            gConString.Close()
        End Try

    End Sub

    Private Sub Grid_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.CurrentCellChanged
        '+&+[20120615]
        On Error Resume Next
        FGrid.Select(FGrid.CurrentRowIndex)
        On Error GoTo 0
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        ' The dialog gets Insert and the resident and passport ids. After it closes, the buttons
        ' are set from PS_MODCount as it stands then, so they reflect a reload only if one ran
        ' while the dialog was open.
        If PR_PS_138_I Then '+-P_118_I[20190510]
            Dim fInsert As New FrmPS_MODD_138I(Action.Insert, _resident_id, _ps_id)
            fInsert.ShowDialog()
        Else
            Dim fInsert As New FrmPS_MODD(Action.Insert, _resident_id, _ps_id)
            fInsert.ShowDialog()
        End If

        '+ P_PS_MOD[20240104]
        Select Case PS_MODCount
            Case Is > 0
                BtnEdit.Enabled = True
                BtnDel.Enabled = True
            Case Else
                BtnEdit.Enabled = False
                BtnDel.Enabled = False
        End Select
        '- P_PS_MOD[20240104]
    End Sub

    Private Sub BtnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnEdit.Click
        ' Only the resident and passport ids go to the dialog; the row to edit isn't passed here,
        ' and no reload follows in this handler.
        If PR_PS_138_I Then '+-P_118_I[20190510]
            Dim fEdit As New FrmPS_MODD_138I(Action.Edit, _resident_id, _ps_id)
            fEdit.ShowDialog()
        Else
            Dim fEdit As New FrmPS_MODD(Action.Edit, _resident_id, _ps_id)
            fEdit.ShowDialog()
        End If
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub BtnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDel.Click
        Dim R As DialogResult

        Dim CaptionText As String = "Удаление переоформления паспорта сделки"

        R = BCCAS.Message.Question("Вы действительно хотите удалить переоформление паспорта сделки?", CaptionText, True)

        ' Nothing is deleted unless the user answers Yes.
        If R = System.Windows.Forms.DialogResult.Yes Then
            Dim Cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("PS_MOD_DELETE", CommandType.StoredProcedure)
            Cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            Cmd.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
            Cmd.Parameters.AddWithValue("@PS_ID", _ps_id)
            ' The MOD_ID cell of the current row is found through MOD_ID's position in the saved
            ' style rather than a fixed index, because which columns are styled, and their order,
            ' follow what PS_MOD_SELECT returned.
            Cmd.Parameters.AddWithValue("@MOD_ID", FGrid.Item(FGrid.CurrentRowIndex, TSGrids.GetColNumberByName(FTS, FTSColumnsCount, "MOD_ID"))) '+1+[20230724]
            Cmd.Parameters.AddWithValue("@UID", BCCAS.Current.User.UID)

            ' Status reports whether the call itself ran; ReturnValue carries the procedure's own
            ' result code.
            Dim ExecuteInfo As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(Cmd)

            If ExecuteInfo.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
                ' Return codes other than 0, 50 and 100 show no message.
                Select Case ExecuteInfo.ReturnValue

                    Case 0 'Успешное выполнение процедуры
                        ' Reloading first lets the count, and so the buttons, reflect the
                        ' deletion; deleting the only row gives a count of 0 and disables Edit and
                        ' Delete.
                        Load_Grid(_resident_id, _ps_id)
                        '+ P_PS_MOD[20240104]
                        Select Case PS_MODCount
                            Case Is > 0
                                BtnEdit.Enabled = True
                                BtnDel.Enabled = True
                            Case Else
                                BtnEdit.Enabled = False
                                BtnDel.Enabled = False
                        End Select
                        '- P_PS_MOD[20240104]

                        BCCAS.Message.Information("Изменения внесены в базу данных.", CaptionText)

                    Case 50 'Ошибка при регистрации события
                        BCCAS.Message.Warning("Ошибка при регистрации события.", CaptionText)

                    Case 100 'Ошибка в процедуре
                        BCCAS.Message.Warning("Ошибка при удалении переоформления ПС.", Me.Text)
                End Select
            Else
                BCCAS.Message.Error("Ошибка при удалении переоформления ПС.", ExecuteInfo.Error, Me.Text)
            End If
        End If

    End Sub

    Private Sub Grid_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Grid.Paint
        ' CurrentRowIndex is -1 when there are no rows, so the guard avoids selecting a row that
        ' doesn't exist. Re-highlighting on every repaint keeps the selection visible after
        ' redraws.
        If FGrid.CurrentRowIndex >= 0 Then
            FGrid.Select(FGrid.CurrentRowIndex)
        End If
    End Sub

    Private Sub Grid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.DoubleClick
        ' Does nothing when there is no current row or the form is read-only.
        If Grid.CurrentRowIndex >= 0 AndAlso Not _prReadOnly Then
            If PR_PS_138_I Then '+-P_118_I[20190510]
                Dim fEdit As New FrmPS_MODD_138I(Action.Edit, _resident_id, _ps_id)
                fEdit.ShowDialog()
            Else
                Dim fEdit As New FrmPS_MODD(Action.Edit, _resident_id, _ps_id)
                fEdit.ShowDialog()
            End If
        End If
    End Sub

End Class
