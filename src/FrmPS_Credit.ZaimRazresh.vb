' Deletes loans and lists foreign partners through stored procedures, loads the permissions grid,
' and validates the loan and permission input fields before they are saved elsewhere. All database
' work builds an EXECUTE text from BCCAS.Current.Bank.ID, _resident_id and, where needed, _ps_id,
' runs it through a SqlDataAdapter on gConString, and closes gConString in Finally. Grid cells are
' read by column name through TSGrids.GetColNumberByName, which takes the table style and its
' column counter, so a grid's style and counter must be rebuilt before any cell is read. Both
' Check_ functions test fields in a fixed order and stop at the first failure. On that failure
' they beep, show a message, focus the field and return False.
Imports System.Data.SqlClient

Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads ZAIM_ID from the current grid row, asks for confirmation, then runs ZAIM_DELETE and
    ''' acts on the return code that the procedure sends back in column RC of the first row of the
    ''' first table.
    ''' </summary>
    Private Sub btnDel68_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDel68.Click
        ' Удаление кредита (займа) из таблицы ZAIM
        Dim DS_DEL = New DataSet
        ' The column index is looked up by name, so changing the order of the grid columns does
        ' not break this check. A ZAIM_ID of zero or less counts as no loan selected.
        If gridZAIM.Item(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "ZAIM_ID")) <= 0 Then
            MsgBox("Кредит (займ) не выбран.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        ' DefaultButton2 makes Cancel the default button, so pressing Enter does not delete
        ' anything.
        If MsgBox("Вы действительно хотите удалить кредит (займ) ?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Ok Then
            Try
                ' Bank, resident, PS and user ids are written into the text with ToString. Only
                ' ZAIM_ID is passed as a bound parameter, at the AddWithValue call below.
                Dim sostavQuery = "EXECUTE ZAIM_DELETE  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & ", " &
                                                        "@RESIDENT_ID = " & _resident_id.ToString & ", " &
                                                        "@PS_ID       = " & _ps_id.ToString & ", " &
                                                        "@ZAIM_ID       = @ZAIM_ID, " &
                                                        "@UID" & vbTab & vbTab & "     = " & BCCAS.Current.User.UID.ToString
                Dim DT_sostav = New SqlDataAdapter(sostavQuery, gConString)
                ' The bound value is the trimmed string form of the cell. The server converts it
                ' to the type the procedure declares for @ZAIM_ID.
                DT_sostav.SelectCommand.Parameters.AddWithValue("@ZAIM_ID", Trim(CStr(gridZAIM.Item(gridZAIM.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridZAIM, tsgridZAIMColumnsCount, "ZAIM_ID")))))
                DS_DEL.Clear()
                DT_sostav.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
                ' Fill opens the connection if it is closed and runs the EXECUTE as a select. If
                ' the procedure returns no rows, Rows(0) below throws and the Catch reports it.
                DT_sostav.Fill(DS_DEL)
                ' RC 100 means the delete failed, 50 means event logging failed, 200 means writing
                ' the correction date into the passport failed, and 0 means success. Each error
                ' code exits before the fields are cleared, so the form keeps showing the loan. A
                ' code not listed here shows no message and falls through to the clearing and
                ' reload.
                Select Case CInt(DS_DEL.Tables(0).Rows(0)("RC"))
                    Case 100
                        MsgError("Ошибка при удалении кредита (займа).", Me.Text)
                        Exit Sub

                    Case 50
                        MsgError("Ошибка при регистрации события.", Me.Text)
                        Exit Sub

                    Case 200
                        MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text)
                        Exit Sub

                    Case 0
                        MsgBox("Кредит (займ) удален.", MsgBoxStyle.Information, Me.Text)
                End Select

                ' Clears the loan edit fields so they no longer show the deleted loan.
                tbSUMPZaim.Text = ""
                tbSUM_PROCZaim.Text = ""
                cmbInPartner.SelectedIndex = -1
                tbKODSTR.Text = ""
                tbNameSTRZaim.Text = ""
                cmbVALK68.SelectedIndex = -1

                Load_ZAIM()
                cmbInPartner.Focus()

            Catch ex As Exception
                MsgError("Ошибка при удалении информации о кредите (займе)." + Chr(13) + Chr(10) + ex.ToString, Me.Text)
            Finally
                ' Finally also runs when Exit Sub leaves the Try block, so the connection is
                ' closed on the error-code paths too.
                gConString.Close()
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Adds partner names to CBtoFill and partner ids to cmbInPartner_ID in the same loop, so index
    ''' i in one combo matches index i in the other. Items are appended to both combos without
    ''' clearing them first.
    ''' </summary>
    Private Sub FillTabIn_PartnerRekvizit(ByRef CBtoFill As ComboBox)
        Dim i As Integer
        Try
            Dim sostavQuery = "EXECUTE IN_PART_SELECT @BANK_ID = " & BCCAS.Current.Bank.ID.ToString & ", " &
                                                      "@RESIDENT_ID = " & _resident_id.ToString
            Dim DT_sostav = New SqlDataAdapter(sostavQuery, gConString)
            ' DS_InPartner is held by the form. Clear empties the rows from the previous load but
            ' keeps the IN_PARTNER table, so Tables(0) below refers to this result.
            DS_InPartner.Clear()

            DT_sostav.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            DT_sostav.Fill(DS_InPartner, "IN_PARTNER")
            If DS_InPartner.Tables(0).Rows.Count > 0 Then
                For i = 0 To DS_InPartner.Tables(0).Rows.Count - 1
                    CBtoFill.Items.Add((DS_InPartner.Tables(0).Rows(i)("NAMEP")))
                    cmbInPartner_ID.Items.Add((DS_InPartner.Tables(0).Rows(i)("PARTNER_ID")))
                Next
            End If
        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы IN_PART." & Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Requires a partner and exactly one of the loan amount or the share. Whichever of the two is
    ''' filled must convert to a number greater than 0. A currency code and its name are also
    ''' required. Example: amount empty and share "25" goes on to the currency checks, while amount
    ''' "100" and share "25" is rejected by the both-filled branch.
    ''' </summary>
    Private Function Check_ZAIM() As Boolean
        Check_ZAIM = True
        If Len(Trim(cmbInPartner.Text)) = 0 Then
            Beep()
            MsgBox("Иностранный контрагент не выбран.", MsgBoxStyle.Exclamation, Me.Text)
            cmbInPartner.Focus()
            Check_ZAIM = False
        ElseIf Len(Trim(tbSUMPZaim.Text)) = 0 And Len(Trim(tbSUM_PROCZaim.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствуют сумма займа или доля в общей сумме кредита (займа).", MsgBoxStyle.Exclamation, Me.Text)
            tbSUMPZaim.Focus()
            Check_ZAIM = False
        ElseIf Len(Trim(tbSUMPZaim.Text)) > 0 And Len(Trim(tbSUM_PROCZaim.Text)) > 0 Then
            Beep()
            MsgBox("Доля в общей сумме кредита (займа) (графа 6 пункта 6.8) заполняется в случае отсутствия в кредитном договоре информации о сумме займа (графа 5 пункта 6.8).", MsgBoxStyle.Exclamation, Me.Text)
            tbSUM_PROCZaim.Focus()
            Check_ZAIM = False
        Else
            ' Only one of this block and the share block below can run, because exactly one field
            ' is non-empty at this point.
            If Len(Trim(tbSUMPZaim.Text)) > 0 Then
                Try
                    ' CDbl follows the current culture's decimal separator. With a comma
                    ' separator, "1,5" gives 1.5. Text it cannot convert goes to the Catch and
                    ' returns False with a message.
                    If CDbl(tbSUMPZaim.Text) <= 0 Then
                        Beep()
                        MsgBox("Некорректное значение суммы займа.", MsgBoxStyle.Exclamation, Me.Text)
                        tbSUMPZaim.Focus()
                        Check_ZAIM = False
                        Exit Function
                    End If
                Catch ex As Exception
                    Beep()
                    MsgBox("Некорректное значение суммы займа.", MsgBoxStyle.Exclamation, Me.Text)
                    tbSUMPZaim.Focus()
                    Check_ZAIM = False
                    Exit Function
                End Try
            End If
            ' The share only has to be greater than 0. No upper limit is checked here.
            If Len(Trim(tbSUM_PROCZaim.Text)) > 0 Then
                Try
                    If CDbl(tbSUM_PROCZaim.Text) <= 0 Then
                        Beep()
                        MsgBox("Некорректное значение доли в общей сумме кредита (займа).", MsgBoxStyle.Exclamation, Me.Text)
                        tbSUM_PROCZaim.Focus()
                        Check_ZAIM = False
                        Exit Function
                    End If
                Catch ex As Exception
                    Beep()
                    MsgBox("Некорректное значение доли в общей сумме кредита (займа).", MsgBoxStyle.Exclamation, Me.Text)
                    tbSUM_PROCZaim.Focus()
                    Check_ZAIM = False
                    Exit Function
                End Try
            End If
            ' An empty name in cmbNameVALK68 is taken to mean the code is missing from the
            ' currency directory. In both the code and the name case, focus returns to the code
            ' combo.
            If Len(Trim(cmbVALK68.Text)) = 0 Then
                Beep()
                MsgBox("Отсутствует код валюты цены контракта.", MsgBoxStyle.Exclamation, Me.Text)
                cmbVALK68.Focus()
                Check_ZAIM = False
            ElseIf Len(Trim(cmbNameVALK68.Text)) = 0 Then
                Beep()
                MsgBox("Код валюты документа отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
                cmbVALK68.Focus()
                Check_ZAIM = False
            End If
        End If
    End Function
    ''' <summary>
    ''' Runs RAZRESH_SELECT for the current bank, resident and PS, and binds the result to
    ''' gridRAZRESH as table PS_INFORM. It then rebuilds the table style, sets the edit and delete
    ''' buttons, and copies the current row into the permission edit fields.
    ''' </summary>
    Private Sub Load_Razresh()
        Dim DT_MAKER As SqlDataAdapter
        Dim DS_MAKER = New DataSet
        Dim sostavQuery As String
        Try
            sostavQuery = "EXECUTE RAZRESH_SELECT  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & ", " &
                                                       "@RESIDENT_ID = " & _resident_id.ToString & ", " &
                                                       "@PS_ID       = " & _ps_id.ToString

            DT_MAKER = New SqlDataAdapter(sostavQuery, gConString)

            DT_MAKER.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            ' Наполняем DataSet
            DT_MAKER.Fill(DS_MAKER, "PS_INFORM")

            ' Old styles are removed before the new DataSet is bound. The rebuilt style is added
            ' back only after its columns are defined, further down.
            gridRAZRESH.TableStyles.Clear()
            gridRAZRESH.DataSource = DS_MAKER
            gridRAZRESH.DataMember = "PS_INFORM"

            ' GetColNumberByName finds a column index from the style and this counter, so the
            ' counter is reset whenever the column styles are cleared.
            tsgridRAZRESHColumnsCount = 0
            tsgridRAZRESH.GridColumnStyles.Clear()
            tsgridRAZRESH.AllowSorting = True                ' Таблица сортируется
            tsgridRAZRESH.ReadOnly = True                    ' Таблица не редактируется
            tsgridRAZRESH.ColumnHeadersVisible = False       ' видимость заголовка таблицы
            tsgridRAZRESH.MappingName = "PS_INFORM"
            tsgridRAZRESH.RowHeadersVisible = True           ' видимость заголовка строк
            tsgridRAZRESH.AlternatingBackColor = Color.LightGray   ' цвет фона строк (четных)
            tsgridRAZRESH.BackColor = Color.WhiteSmoke       ' цвет фона строк
            tsgridRAZRESH.PreferredRowHeight = 19  ' Высота строки


            ' With no permissions there is nothing to edit or delete.
            If DS_MAKER.Tables(0).Rows.Count <= 0 Then
                btnEdit.Enabled = False
                btnDel.Enabled = False
            Else
                btnEdit.Enabled = True
                btnDel.Enabled = True
            End If
            ' This check runs after the row-count check so that it wins: an audit user never gets
            ' edit or delete, whatever the row count.
            If BCCAS.Current.User.IsAUDIT Then
                btnEdit.Enabled = False
                btnDel.Enabled = False
            End If


            ' Styles are added in the order the procedure returns its columns, not the order of
            ' these cases. Returned columns with no case get no style and are not shown.
            For i As Integer = 0 To DS_MAKER.Tables(0).Columns.Count - 1
                Dim TextCol As New DataGridTextBoxColumn
                TextCol.ReadOnly = True
                TextCol.NullText = ""
                TextCol.Alignment = HorizontalAlignment.Left
                Select Case Trim(DS_MAKER.Tables(0).Columns(i).ColumnName)
                    Case "RAZR_ID"
                        TextCol.HeaderText = "RAZR_ID"
                        TextCol.MappingName = "RAZR_ID"
                        ' A width of 0 hides RAZR_ID but keeps it in the style, so it can still be
                        ' found by name.
                        TextCol.Width = 0
                        tsgridRAZRESH.GridColumnStyles.Add(TextCol)
                        tsgridRAZRESHColumnsCount += 1
                    Case "N_RAZR"
                        TextCol.HeaderText = "Номер"
                        TextCol.MappingName = "N_RAZR"
                        TextCol.Width = 250
                        tsgridRAZRESH.GridColumnStyles.Add(TextCol)
                        tsgridRAZRESHColumnsCount += 1
                    Case "D_RAZR"
                        TextCol.HeaderText = "Дата"
                        TextCol.MappingName = "D_RAZR"
                        TextCol.Width = 150
                        TextCol.Alignment = HorizontalAlignment.Center
                        ' Format applies only when the column holds Date values. The edit fields
                        ' below use the same dd.MM.yyyy pattern.
                        TextCol.Format = "dd.MM.yyyy"
                        tsgridRAZRESH.GridColumnStyles.Add(TextCol)
                        tsgridRAZRESHColumnsCount += 1
                    Case "SUM_RAZR"
                        TextCol.HeaderText = "Сумма "
                        TextCol.MappingName = "SUM_RAZR"
                        TextCol.Width = 200
                        TextCol.Alignment = System.Windows.Forms.HorizontalAlignment.Right
                        tsgridRAZRESH.GridColumnStyles.Add(TextCol)
                        tsgridRAZRESHColumnsCount += 1
                    Case "KODS"
                        TextCol.HeaderText = "Код страны"
                        TextCol.MappingName = "KODS"
                        TextCol.Width = 150
                        TextCol.Alignment = System.Windows.Forms.HorizontalAlignment.Center
                        tsgridRAZRESH.GridColumnStyles.Add(TextCol)
                        tsgridRAZRESHColumnsCount += 1
                    Case "D_END"
                        TextCol.HeaderText = "Срок окончания действия разрешения"
                        TextCol.MappingName = "D_END"
                        TextCol.Width = 150
                        TextCol.Alignment = HorizontalAlignment.Center
                        TextCol.Format = "dd.MM.yyyy"
                        tsgridRAZRESH.GridColumnStyles.Add(TextCol)
                        tsgridRAZRESHColumnsCount += 1
                    Case "VALK"
                        TextCol.HeaderText = "Код валюты цены"
                        TextCol.MappingName = "VALK"
                        TextCol.Width = 100
                        TextCol.Alignment = HorizontalAlignment.Center
                        tsgridRAZRESH.GridColumnStyles.Add(TextCol)
                        tsgridRAZRESHColumnsCount += 1
                End Select
            Next
            gridRAZRESH.TableStyles.Clear()
            gridRAZRESH.TableStyles.Add(tsgridRAZRESH)

            ' Guards the field filling against an empty result. Each column is tested for DBNull
            ' first so that a null shows as empty text and does not fail the conversion.
            If gridRAZRESH.CurrentRowIndex >= 0 Then
                gridRAZRESH.Select(0)
                If IsDBNull(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "N_RAZR"))) Then
                    tbN_RAZR.Text = ""
                Else
                    tbN_RAZR.Text = CType(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "N_RAZR")), String)
                End If
                If IsDBNull(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "D_RAZR"))) Then
                    tbD_RAZR.Text = ""
                Else
                    tbD_RAZR.Text = Format(CType(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "D_RAZR")), Date), "dd.MM.yyyy")
                End If
                If IsDBNull(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "SUM_RAZR"))) Then
                    tbSUM_RAZR.Text = ""
                Else
                    tbSUM_RAZR.Text = CType(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "SUM_RAZR")), String)
                End If
                If IsDBNull(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "KODS"))) Then
                    cmbKODS.Text = ""
                Else
                    cmbKODS.Text = CType(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "KODS")), String)
                End If
                If IsDBNull(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "D_END"))) Then
                    tbDEND.Text = ""
                Else
                    tbDEND.Text = Format(CType(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "D_END")), Date), "dd.MM.yyyy")
                End If
                ' FindStringExact returns -1 when VALK is not among the combo items, and that
                ' value clears the selection.
                cmbVALK4.SelectedIndex = cmbVALK4.FindStringExact(CStr(gridRAZRESH.Item(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "VALK"))))
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы RAZRESH. " & Chr(13) & Chr(10) & ex.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Checks fields in this order: currency code, currency name, number, date, date not after
    ''' gBaseDate, amount, numeric amount greater than 0, country code, country name, end date. The
    ''' two currency failures leave the current tab as it is. Every later failure first switches to
    ''' TabRazreshenia so the focused field is visible.
    ''' </summary>
    Private Function Check_Razr() As Boolean
        Check_Razr = True
        If Len(Trim(cmbVALK4.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты цены.", MsgBoxStyle.Exclamation, Me.Text)
            cmbVALK4.Focus()
            Check_Razr = False
        ElseIf Len(Trim(cmbNameVALK4.Text)) = 0 Then
            Beep()
            MsgBox("Код валюты цены отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
            cmbVALK4.Focus()
            Check_Razr = False
        ElseIf Len(Trim(tbN_RAZR.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует номер разрешения.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabRazreshenia
            tbN_RAZR.Focus()
            Check_Razr = False
        ElseIf Len(Trim(tbD_RAZR.Text)) = 0 Then
            Beep()
            MsgBox("Некорректная дата.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabRazreshenia
            tbD_RAZR.Focus()
            Check_Razr = False
        ElseIf FormatDateForEqual(tbD_RAZR.Text.Trim) > FormatDateForEqual(Format(gBaseDate, "dd.MM.yyyy")) Then
            Beep()
            MsgBox("Дата разрешения должна быть не больше текущей даты.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabRazreshenia
            tbD_RAZR.Focus()
            Check_Razr = False
        ElseIf Len(Trim(tbSUM_RAZR.Text)) = 0 Then
            Beep()
            MsgBox("Отсутствует сумма разрешения.", MsgBoxStyle.Exclamation, Me.Text)
            TabPS_Credit.SelectedTab = TabRazreshenia
            tbSUM_RAZR.Focus()
            Check_Razr = False
        Else
            Try
                ' Text that CDbl cannot convert returns False with a message. Zero and negative
                ' amounts are rejected with a message.
                If CDbl(tbSUM_RAZR.Text) <= 0 Then
                    Beep()
                    MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                    TabPS_Credit.SelectedTab = TabRazreshenia
                    tbSUM_RAZR.Focus()
                    Check_Razr = False
                    Exit Function
                End If
            Catch ex As Exception
                Beep()
                MsgBox("Некорректное значение суммы.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabRazreshenia
                tbSUM_RAZR.Focus()
                Check_Razr = False
                Exit Function
            End Try
            ' Reached only after the amount has passed.
            If Len(Trim(cmbKODS.Text)) = 0 Then
                Beep()
                MsgBox("Отсутствует код страны.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabRazreshenia
                cmbKODS.Focus()
                Check_Razr = False
            ElseIf Len(Trim(tbNAMES.Text)) = 0 Then
                Beep()
                MsgBox("Код страны отсутствует в справочнике.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabRazreshenia
                cmbKODS.Focus()
                Check_Razr = False
            ElseIf Len(Trim(tbDEND.Text)) = 0 Then
                Beep()
                MsgBox("Некорректная дата.", MsgBoxStyle.Exclamation, Me.Text)
                TabPS_Credit.SelectedTab = TabRazreshenia
                tbDEND.Focus()
                Check_Razr = False
            End If
        End If
    End Function
End Class
