' Loads the customs-registration records (УК) for the current contract and shows them in
' gridPS_DOG_ID, and handles keyboard navigation and input formatting for the credit-contract
' form. READ_PS_DOG_ID calls the stored procedure DOGOVOR_SELECT_LIST_PS with the form's bank,
' resident and contract ids. It fills a new DataSet and binds it to the grid through a read-only
' table style built from the returned column names. The other handlers catch Enter in KeyDown to
' move focus along a fixed chain of fields, sometimes switching tabs of TabPS_Contract, and mark
' the CR character handled in KeyPress. Sum and date boxes are filtered on every TextChanged and
' reformatted on LostFocus. Reference combos resolve codes to names or tooltips from DS_VID_USLUG
' and DS_InPartBank.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports BCCAS.BANKAdataSet
Imports System.Web
Imports ClosedXML
Imports ClosedXML.Excel

Partial Public Class FrmDOGOVOR_Credit
    Inherits System.Windows.Forms.Form

#Region "Процедуры"

    ''' <summary>
    ''' Each call replaces the grid's data source and table style completely. Any exception,
    ''' including a missing result set, is reported through Common.MsgError and does not propagate
    ''' to the caller.
    ''' </summary>
    Private Sub READ_PS_DOG_ID()

        ' A new DataSet on every call, so a reload replaces the rows rather than appending to the
        ' previous ones.
        Dim DS_Spravka As New DataSet

        ' The style's MappingName must equal the DataMember table name "PS_DOG_ID" set below,
        ' otherwise the DataGrid does not apply it and shows default columns.
        Dim DataGridTableStyle As New DataGridTableStyle
        Dim DataColumn As DataGridTextBoxColumn
        Dim Count_Column As Integer
        Dim I As Integer


        Try
            ' The ids are sent as SQL parameters, not concatenated into the EXECUTE text. Each
            ' named procedure argument is bound to the parameter of the same name added below.
            Dim da As New SqlDataAdapter("EXECUTE DOGOVOR_SELECT_LIST_PS " &
                                         " @BANK_ID     = @BANK_ID" &
                                         ", @RESIDENT_ID = @RESIDENT_ID" &
                                         ", @DOG_ID      = @DOG_ID",
                                         gConString)
            da.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", _RESIDENT_ID)
            da.SelectCommand.Parameters.AddWithValue("@DOG_ID", _DOG_ID)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            ' Fill puts the first result set into table "PS_DOG_ID". Because the DataSet is new,
            ' that table is also Tables(0), which the code below reads.
            da.Fill(DS_Spravka, "PS_DOG_ID")
            ' Old styles are cleared before rebinding so a style from an earlier load is not
            ' matched against the new source.
            gridPS_DOG_ID.TableStyles.Clear()
            gridPS_DOG_ID.DataSource = DS_Spravka
            gridPS_DOG_ID.DataMember = "PS_DOG_ID"

            DataGridTableStyle.GridColumnStyles.Clear()
            DataGridTableStyle.AllowSorting = True
            DataGridTableStyle.ReadOnly = True ' только для чтения
            DataGridTableStyle.ColumnHeadersVisible = False
            DataGridTableStyle.MappingName = "PS_DOG_ID"

            DataGridTableStyle.RowHeadersVisible = True 'отображать заголовки строк
            DataGridTableStyle.HeaderFont = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold, _
                GraphicsUnit.Point, CType(CType(204, Byte), Byte))
            DataGridTableStyle.AlternatingBackColor = Color.LightGray
            DataGridTableStyle.BackColor = System.Drawing.Color.WhiteSmoke
            DataGridTableStyle.PreferredRowHeight = 19

            ' This is the loop's upper bound. For a result with 12 columns it is 11, covering
            ' indexes 0 to 11. With no columns it is -1 and the loop does not run.
            Count_Column = DS_Spravka.Tables(0).Columns.Count - 1

            ' Column styles are added in the order the procedure returns the columns, not in the
            ' order of the Case branches. A returned column whose name matches no Case gets no
            ' column style and is not part of the styled layout.
            For I = 0 To Count_Column
                DataColumn = New DataGridTextBoxColumn
                DataColumn.ReadOnly = True ' столбец только для чтения
                DataColumn.NullText = ""
                DataColumn.Alignment = HorizontalAlignment.Left

                ' The name is trimmed so a column name padded with spaces still matches its Case.
                Select Case Trim(DS_Spravka.Tables(0).Columns(I).ColumnName)
                    Case "N_PS"
                        DataColumn.HeaderText = "Номер УК"
                        DataColumn.MappingName = "N_PS"
                        DataColumn.Width = 150
                        DataGridTableStyle.GridColumnStyles.Add(CType(DataColumn, DataGridColumnStyle))

                    Case "D_PS"
                        DataColumn.HeaderText = "Дата УК"
                        DataColumn.MappingName = "D_PS"
                        DataColumn.Width = 100
                        DataColumn.Alignment = HorizontalAlignment.Center
                        DataColumn.Format = "dd.MM.yyyy"
                        DataGridTableStyle.GridColumnStyles.Add(CType(DataColumn, DataGridColumnStyle))

                    Case "N_KONTR_DOG"
                        DataColumn.HeaderText = "Номер договора"
                        DataColumn.MappingName = "N_KONTR_DOG"
                        DataColumn.Width = 150
                        DataGridTableStyle.GridColumnStyles.Add(CType(DataColumn, DataGridColumnStyle))

                    Case "D_KONTR_DOG"
                        DataColumn.HeaderText = "Дата подписания договора"
                        DataColumn.MappingName = "D_KONTR_DOG"
                        DataColumn.Width = 100
                        DataColumn.Alignment = HorizontalAlignment.Center
                        DataColumn.Format = "dd.MM.yyyy"
                        DataGridTableStyle.GridColumnStyles.Add(CType(DataColumn, DataGridColumnStyle))

                    Case "KVALK_DOG"
                        DataColumn.HeaderText = "Код валюты договора"
                        DataColumn.MappingName = "KVALK_DOG"
                        DataColumn.Width = 150
                        DataColumn.Alignment = HorizontalAlignment.Center
                        DataGridTableStyle.GridColumnStyles.Add(CType(DataColumn, DataGridColumnStyle))

                    ' "N2" shows two decimals with group separators of the current culture. For
                    ' example, 1234.5 displays as 1 234,50 under a Russian culture.
                    Case "SUMK_DOG"
                        DataColumn.HeaderText = "Сумма договора"
                        DataColumn.MappingName = "SUMK_DOG"
                        DataColumn.Width = 150
                        DataColumn.Alignment = HorizontalAlignment.Right
                        DataColumn.Format = "N2"
                        DataGridTableStyle.GridColumnStyles.Add(CType(DataColumn, DataGridColumnStyle))

                    Case "D_END_DOG"
                        DataColumn.HeaderText = "Дата завершения исполнения обязательств по договору"
                        DataColumn.MappingName = "D_END_DOG"
                        DataColumn.Width = 100
                        DataColumn.Alignment = HorizontalAlignment.Center
                        DataColumn.Format = "dd.MM.yyyy"
                        DataGridTableStyle.GridColumnStyles.Add(CType(DataColumn, DataGridColumnStyle))

                    Case "R3_G7_DOG"
                        DataColumn.HeaderText = "Зачисление на счета за рубежом"
                        DataColumn.MappingName = "R3_G7_DOG"
                        DataColumn.Width = 150
                        DataColumn.Alignment = HorizontalAlignment.Right
                        DataColumn.Format = "N2"
                        DataGridTableStyle.GridColumnStyles.Add(CType(DataColumn, DataGridColumnStyle))

                    Case "VID_USLUG_DOG"
                        DataColumn.HeaderText = "Код вида работ, услуг, передачи информации, результатов интеллектуальной деятельности, операций неторгового характера"
                        DataColumn.MappingName = "VID_USLUG_DOG"
                        DataColumn.Width = 150
                        DataGridTableStyle.GridColumnStyles.Add(CType(DataColumn, DataGridColumnStyle))

                    Case "D_CLOSE"
                        DataColumn.HeaderText = "Дата снятия с учёта"
                        DataColumn.MappingName = "D_CLOSE"
                        DataColumn.Width = 120
                        DataColumn.Alignment = HorizontalAlignment.Center
                        DataColumn.Format = "dd.MM.yyyy"
                        DataGridTableStyle.GridColumnStyles.Add(CType(DataColumn, DataGridColumnStyle))

                    Case "O_CLOSE"
                        DataColumn.HeaderText = "Основание снятия с учёта"
                        DataColumn.MappingName = "O_CLOSE"
                        DataColumn.Width = 180
                        DataGridTableStyle.GridColumnStyles.Add(CType(DataColumn, DataGridColumnStyle))

                    Case "NAMEP"
                        DataColumn.HeaderText = "Наименование иностранного контрагента"
                        DataColumn.MappingName = "NAMEP"
                        DataColumn.Width = 160
                        DataGridTableStyle.GridColumnStyles.Add(CType(DataColumn, DataGridColumnStyle))

                    Case "KODS"
                        DataColumn.HeaderText = "Код страны"
                        DataColumn.MappingName = "KODS"
                        DataColumn.Width = 100
                        DataColumn.Alignment = HorizontalAlignment.Center
                        DataGridTableStyle.GridColumnStyles.Add(CType(DataColumn, DataGridColumnStyle))

                End Select
            Next

            ' Cleared again just before adding, so the grid holds exactly this one style.
            gridPS_DOG_ID.TableStyles.Clear()
            gridPS_DOG_ID.TableStyles.Add(DataGridTableStyle)

            ' CurrentRowIndex is -1 when there is no current row, and the row-count check avoids
            ' selecting in an empty table. Otherwise the current row is highlighted.
            If gridPS_DOG_ID.CurrentRowIndex >= 0 AndAlso DS_Spravka.Tables(0).Rows.Count > 0 Then
                gridPS_DOG_ID.Select(gridPS_DOG_ID.CurrentRowIndex)
            End If

        Catch ex As Exception
            ' The message names the procedure and appends the exception text, using the form's
            ' title as the caption.
            Common.MsgError("Ошибка при выполнении процедуры DOGOVOR_SELECT_LIST_PS." & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            ' Runs after both a successful fill and a failure, so the shared gConString connection
            ' is closed in every case.
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Re-selects the current row on every repaint, so the highlight follows CurrentRowIndex
    ''' whenever the current row changes.
    ''' </summary>
    Private Sub gridPS_DOG_ID_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridPS_DOG_ID.Paint
        If gridPS_DOG_ID.CurrentRowIndex >= 0 Then
            gridPS_DOG_ID.Select(gridPS_DOG_ID.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Same repaint rule for gridPS_DOG_NPP.
    ''' </summary>
    Private Sub gridPS_DOG_NPP_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridPS_DOG_NPP.Paint
        If gridPS_DOG_NPP.CurrentRowIndex >= 0 Then
            gridPS_DOG_NPP.Select(gridPS_DOG_NPP.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Enter here continues the chain tbR3_G7, tbF2_R3_G8, chkF2_R3_G9, cmbF2_R3_G10, cmbVID_USLUG,
    ''' chkCHECK_321P, which ends on the foreign-partner bank tab.
    ''' </summary>
    Private Sub cmbF2_R3_G10_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmbF2_R3_G10.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmbVID_USLUG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' KeyDown moves focus, and this KeyPress marks the CR character handled so the Enter keystroke
    ''' goes no further in the combo. The same KeyDown/KeyPress pairing is used for several other
    ''' combos below.
    ''' </summary>
    Private Sub cmbF2_R3_G10_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cmbF2_R3_G10.KeyPress
        If e.KeyChar.ToString = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Entering a text box with Tab selects its whole text. Setting the length to 0 keeps the caret
    ''' at SelectionStart, so the first keystroke does not overwrite the value.
    ''' </summary>
    Private Sub tbF2_R3_G8_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R3_G8.GotFocus
        tbF2_R3_G8.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Enter moves to chkF2_R3_G9. Unlike most handlers here, it leaves e.Handled unset.
    ''' </summary>
    Private Sub tbF2_R3_G8_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbF2_R3_G8.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkF2_R3_G9.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Formatting happens on leave and filtering on every TextChanged. tbSUMK and tbR3_G7 use the
    ''' same pair with the same argument 22.
    ''' </summary>
    Private Sub tbF2_R3_G8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R3_G8.LostFocus
        FormatInputSum(tbF2_R3_G8, 22)
    End Sub

    Private Sub tbF2_R3_G8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbF2_R3_G8.TextChanged
        Common.FiltrInputSum(tbF2_R3_G8)
    End Sub

    ''' <summary>
    ''' SelectNextControl moves forward, to tab stops only, including nested controls, and wraps
    ''' from the last control to the first.
    ''' </summary>
    Private Sub cmbKodContract_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKodContract.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub cmbListInPartner_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbListInPartner.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_DOPSOGL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_DOPSOGL.GotFocus
        tbN_DOPSOGL.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Wired to tbN_DOPSOGL.KeyDown. tbN_KONTR has its own handler, tbN_KONTR_KeyDown1.
    ''' </summary>
    Private Sub tbN_KONTR_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_DOPSOGL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_DOPSOGL_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbD_DOPSOGL.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter or Tab resolves the typed currency code to its name through VK.VALW_GetName. A return
    ''' of 0 is treated as found and fills tbNameValw. Any other return, such as an unknown code,
    ''' blanks tbNameValw. Focus then goes to tbSUMK.
    ''' </summary>
    Private Sub cmbKVALK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbKVALK.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then

            Dim Name_Valw As String = ""
            If VK.VALW_GetName(Trim(cmbKVALK.Text), Name_Valw) = 0 Then
                tbNameValw.Text = Name_Valw
            Else
                tbNameValw.Text = ""
            End If
            tbSUMK.Focus()
        End If
    End Sub

    Private Sub tbSUMK_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.GotFocus
        tbSUMK.SelectionLength = 0
    End Sub

    Private Sub tbSUMK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbSUMK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_END_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.GotFocus
        tbD_END.SelectionLength = 0
    End Sub

    Private Sub tbD_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbR3_G7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbR3_G7.GotFocus
        tbR3_G7.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Enter jumps directly to tbF2_R3_G8 instead of the next tab stop.
    ''' </summary>
    Private Sub tbR3_G7_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbR3_G7.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbF2_R3_G8.Focus()
        End If
    End Sub

    Private Sub tbPRIM_FIO_OTV_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPRIM_FIO_OTV.GotFocus
        tbPRIM_FIO_OTV.SelectionLength = 0
    End Sub

    Private Sub tbPRIM_FIO_OTV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbPRIM_FIO_OTV.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from chkF2_R3_G9 to cmbF2_R3_G10 in the fixed chain.
    ''' </summary>
    Private Sub chkF2_R3_G9_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles chkF2_R3_G9.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            cmbF2_R3_G10.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Repeats the currency-name lookup on validation, so tbNameValw matches the code however
    ''' cmbKVALK is left. Focus is then sent to tbSUMK.
    ''' </summary>
    Private Sub cmbKVALK_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbKVALK.Validated
        Dim Name_Valw As String = ""

        If VK.VALW_GetName(Trim(cmbKVALK.Text), Name_Valw) = 0 Then
            tbNameValw.Text = Name_Valw
        Else
            tbNameValw.Text = ""
        End If
        tbSUMK.Focus()
    End Sub

    ''' <summary>
    ''' Form-level counterpart of the per-control KeyPress handlers: a CR character reaching the
    ''' form is marked handled.
    ''' </summary>
    Private Sub FrmDOGOVOR_Credit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar.ToString = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' tbD_END is filtered like the other date boxes, but on leave it uses FormatInputDateDateTime.
    ''' tbD_KONTR, tbD_BEGIN and tbD_DOPSOGL use FormatInputDate with True.
    ''' </summary>
    Private Sub tbD_END_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.TextChanged
        Common.FiltrInputDate(tbD_END)
    End Sub

    Private Sub tbD_END_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_END.LostFocus
        FormatInputDateDateTime(tbD_END)
    End Sub

    Private Sub cmbKodContract_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cmbKodContract.KeyPress
        If e.KeyChar.ToString = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbListInPartner_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbListInPartner.KeyPress
        If e.KeyChar.ToString = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmbKVALK_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cmbKVALK.KeyPress
        If e.KeyChar.ToString = ChrW(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbSUMK_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.TextChanged
        Common.FiltrInputSum(tbSUMK)
    End Sub

    Private Sub tbSUMK_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSUMK.LostFocus
        FormatInputSum(tbSUMK, 22)
    End Sub

    Private Sub tbR3_G7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbR3_G7.TextChanged
        Common.FiltrInputSum(tbR3_G7)
    End Sub

    Private Sub tbR3_G7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbR3_G7.LostFocus
        FormatInputSum(tbR3_G7, 22)
    End Sub

    Private Sub tbPRIM_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        tbPRIM.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Passes cmbListInPartner to AddInPartner, which works on that combo.
    ''' </summary>
    Private Sub btnAddInPartner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddInPartner.Click
        AddInPartner(cmbListInPartner)
    End Sub

    ''' <summary>
    ''' Wired to tbD_KONTR.KeyDown. Enter switches to the contract-details tab and focuses
    ''' tbN_DOPSOGL when it is enabled, otherwise cmbKVALK. tbPRIM_KeyDown follows the same rule.
    ''' </summary>
    Private Sub tbD_PS_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbD_KONTR.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Contract.SelectedTab = TabContractRekvizit

            If tbN_DOPSOGL.Enabled = True Then
                tbN_DOPSOGL.Focus()
            Else
                cmbKVALK.Focus()
            End If
        End If
    End Sub

    Private Sub tbD_KONTR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR.GotFocus
        tbD_KONTR.SelectionLength = 0
    End Sub

    Private Sub tbD_KONTR_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR.LostFocus
        FormatInputDate(tbD_KONTR, True)
    End Sub

    Private Sub tbD_KONTR_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_KONTR.TextChanged
        Common.FiltrInputDate(tbD_KONTR)
    End Sub

    ''' <summary>
    ''' Enter moves from the service-code combo to chkCHECK_321P.
    ''' </summary>
    Private Sub cmbVID_USLUG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbVID_USLUG.KeyDown

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            chkCHECK_321P.Focus()
        End If

    End Sub

    Private Sub cmbVID_USLUG_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbVID_USLUG.KeyPress
        If e.KeyChar.ToString = ChrW(13) Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
        End If
    End Sub

    ''' <summary>
    ''' FindStringExact returns -1 when no item matches the trimmed text, so unknown text leaves
    ''' nothing selected. Empty text skips the search.
    ''' </summary>
    Private Sub cmbVID_USLUG_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.LostFocus
        'поиск КОДА по наименованию при потере фокуса
        If Len(cmbVID_USLUG.Text.Trim) <> 0 Then
            cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim)
        End If

    End Sub

    ''' <summary>
    ''' Non-empty text that matches no item exactly shows an error, switches back to
    ''' TabContractRekvizit so the combo is visible, and refocuses it. Empty text passes without a
    ''' message.
    ''' </summary>
    Private Sub cmbVID_USLUG_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.Validated
        If cmbVID_USLUG.Text.Trim.Length <> 0 Then
            cmbVID_USLUG.SelectedIndex = cmbVID_USLUG.FindStringExact(cmbVID_USLUG.Text.Trim)
            If cmbVID_USLUG.SelectedIndex < 0 Then
                MsgError("Код вида работ, услуг, результатов интеллектуальной деятельности отсутствует в справочнике.", "Сообщение")
                TabPS_Contract.SelectedTab = TabContractRekvizit
                cmbVID_USLUG.Focus()
            End If
        End If
    End Sub


    ''' <summary>
    ''' The position of the text in Items is reused as a row index into DS_VID_USLUG.Tables(0),
    ''' which relies on the items being in the same order as the table rows. For example, text found
    ''' at item 3 shows the NAME_USLUG of row 3 as the tooltip. With no match, the tooltip is
    ''' cleared.
    ''' </summary>
    Private Sub cmbVID_USLUG_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.TextChanged
        Dim cur_val = cmbVID_USLUG.Text.Trim
        If cmbVID_USLUG.Items.IndexOf(cur_val) >= 0 Then
            TTKodUsl.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.Items.IndexOf(cur_val))("NAME_USLUG").ToString)
        Else
            TTKodUsl.SetToolTip(cmbVID_USLUG, "")
        End If
    End Sub


    Private Sub cmbListInPartner2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            TabPS_Contract.SelectedTab = TabDopInformation
            tbPRIM_FIO_OTV.Focus()
        End If
    End Sub

    Private Sub tbAdres_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbAdres2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub


    Private Sub tbCountryKod_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbCountryKod.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbCountryKod2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbCountryName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbCountryName.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbCountryName2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_BEGIN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbD_BEGIN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbINN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbINN.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub
    Private Sub tbINN2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbN_KONTR_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbN_KONTR.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbNameValw_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbNameValw.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in tbPRIM applies the same tab switch and the same tbN_DOPSOGL-or-cmbKVALK choice as
    ''' the tbD_KONTR handler.
    ''' </summary>
    Private Sub tbPRIM_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbPRIM.KeyDown
        If e.KeyCode = Keys.Enter Then
            TabPS_Contract.SelectedTab = TabContractRekvizit

            If tbN_DOPSOGL.Enabled = True Then
                tbN_DOPSOGL.Focus()
            Else
                cmbKVALK.Focus()
            End If
        End If
    End Sub

    Private Sub tbPRIM_PREDMET_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles tbPRIM_PREDMET.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub tbD_BEGIN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEGIN.GotFocus
        tbD_BEGIN.SelectionLength = 0
    End Sub
    Private Sub tbD_DOPSOGL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL.GotFocus
        tbD_DOPSOGL.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Date boxes are filtered while typing and reformatted with FormatInputDate(…, True) when they
    ''' lose focus.
    ''' </summary>
    Private Sub tbD_BEGIN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEGIN.LostFocus
        FormatInputDate(tbD_BEGIN, True)
    End Sub
    Private Sub tbD_DOPSOGL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL.LostFocus
        FormatInputDate(tbD_DOPSOGL, True)
    End Sub

    Private Sub tbD_BEGIN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_BEGIN.TextChanged
        Common.FiltrInputDate(tbD_BEGIN)
    End Sub
    Private Sub tbD_DOPSOGL_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbD_DOPSOGL.TextChanged
        Common.FiltrInputDate(tbD_DOPSOGL)
    End Sub

    Private Sub tbN_KONTR_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbN_KONTR.GotFocus
        tbN_KONTR.SelectionLength = 0
    End Sub

    ''' <summary>
    ''' Hands cmbListInPartner to ELSANOR.REFRESH.FindInCmb to search its items.
    ''' </summary>
    Private Sub btnFindInPart1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindInPart1.Click
        ELSANOR.REFRESH.FindInCmb(cmbListInPartner, True, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' A count of 1 or less means the combo holds at most its leading entry, so there is nothing to
    ''' search and the find button is disabled. The country fields are refreshed on every selection
    ''' change.
    ''' </summary>
    Private Sub cmbIN_PART_BANKS_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbIN_PART_BANKS.SelectedIndexChanged
        If cmbIN_PART_BANKS.Items.Count <= 1 Then
            btnFindInPartBank.Enabled = False
        Else
            btnFindInPartBank.Enabled = True
        End If

        FillFieldsIn_Part_Bank()
    End Sub
    ''' <summary>
    ''' Item 0 of cmbIN_PART_BANKS has no row in DS_InPartBank, so rows are read at SelectedIndex -
    ''' 1. For example, SelectedIndex 3 reads row 2. Index 0 or -1 clears both country fields.
    ''' Otherwise the trimmed KODS code goes into tbBankKodCountry and is passed with
    ''' BankCountry.Text to VK.OKSMT_GetName.
    ''' </summary>
    Private Sub FillFieldsIn_Part_Bank()
        If cmbIN_PART_BANKS.SelectedIndex > 0 Then
            tbBankKodCountry.Text = DS_InPartBank.Tables(0).Rows(cmbIN_PART_BANKS.SelectedIndex - 1)("KODS").ToString.Trim
            VK.OKSMT_GetName(DS_InPartBank.Tables(0).Rows(cmbIN_PART_BANKS.SelectedIndex - 1)("KODS").ToString.Trim, BankCountry.Text, False)
        Else
            tbBankKodCountry.Text = ""
            BankCountry.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter is marked handled here, but focus stays on the bank combo.
    ''' </summary>
    Private Sub cmbIN_PART_BANKS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbIN_PART_BANKS.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            'предотвращаем вызов окна поиска контейнеры_клавиатура 
        End If
    End Sub

    ''' <summary>
    ''' Hands cmbIN_PART_BANKS to the same FindInCmb search used for the partner list.
    ''' </summary>
    Private Sub btnFindInPartBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindInPartBank.Click
        ELSANOR.REFRESH.FindInCmb(cmbIN_PART_BANKS, True, False, "", Nothing)
    End Sub

    ''' <summary>
    ''' End of the navigation chain: Enter switches to the foreign-partner tab and focuses the bank
    ''' combo.
    ''' </summary>
    Private Sub chkCHECK_321P_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkCHECK_321P.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True

            TabPS_Contract.SelectedTab = TabIn_PartnerRekvizit
            cmbIN_PART_BANKS.Focus()
        End If
    End Sub


#End Region

End Class
