' Fills the signer fields from stored procedures, shows the repayment schedule in a grid, and
' inserts new schedule rows. Two resident-side signers and one bank-side signer are each fetched
' by their stored ID, and only the FIO and DOL columns are copied into text boxes. Read_GRAF_VOZVR
' loads the schedule for _resident_id and _ps_id, rebuilds the grid's column styles and copies the
' current row into the edit fields. btnAddVozv_Click runs VOZVR_CHECK, then VOZVR_ADD, which
' inserts a row, reports the returned code and calls Read_GRAF_VOZVR again. Every method closes
' the shared gConString in its Finally block, whether it succeeded or failed.
Imports BCCAS.Data
Imports System
Imports System.Data
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports BCCAS
Partial Public Class FrmPS_Credit_138I
    Inherits System.Windows.Forms.Form

    '====Region Upolnom.Ф и упранление табл.UPOLNOMR========
    Private Sub Read_UpolnomR()
        ' One DataSet serves both resident-side lookups. The second lookup clears it first, so
        ' that its Rows(0) is its own row and not the one left by the first signer.
        Dim dsUpolnomR As New DataSet()
        ' An ID of zero or less skips the lookup and leaves the first signer's fields exactly as
        ' they were.
        If CurUpolnomR1ID > 0 Then
            Try
                ' The bank ID, resident ID and signer ID are joined into the EXECUTE text as their
                ' ToString values. The adapter runs this text as its select command on gConString.
                Dim DA_UPOLNOMR As New SqlDataAdapter("EXECUTE UPOLNOMR_SEL_BY_ID  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & ", @RESIDENT_ID = " & _resident_id.ToString & ", @UPOLNOMR_ID = " & CurUpolnomR1ID.ToString(), gConString)

                DA_UPOLNOMR.SelectCommand.CommandTimeout = gCommandTimeout
                DA_UPOLNOMR.Fill(dsUpolnomR)
                ' Only the first returned row is read. DBNull becomes an empty box, and any other
                ' value is trimmed, so a padded "ABC   " shows as "ABC".
                If IsDBNull(dsUpolnomR.Tables(0).Rows(0).Item("FIO")) Then
                    cmbFIOUpolnomR1.Text = ""
                Else
                    cmbFIOUpolnomR1.Text = Trim(dsUpolnomR.Tables(0).Rows(0).Item("FIO"))
                End If
                If IsDBNull(dsUpolnomR.Tables(0).Rows(0).Item("DOL")) Then
                    tbDOLUpolnomR1.Text = ""
                Else
                    tbDOLUpolnomR1.Text = Trim(dsUpolnomR.Tables(0).Rows(0).Item("DOL"))

                End If
            Catch ex As Exception
                ' Any failure lands here and shows the full exception text, including an empty
                ' result where Rows(0) does not exist. The second signer's lookup still runs,
                ' because it has its own Try block.
                MsgError("Ошибка чтения информации из таблицы UPOLNOMR. " & vbCrLf & ex.ToString, Text)
            Finally
                gConString.Close()
            End Try
        End If
        ' The second signer is looked up on its own terms. It runs even when the first ID was zero
        ' or its lookup failed.
        If CurUpolnomR2ID > 0 Then
            Try
                Dim DA_UPOLNOMR2 As New SqlDataAdapter("EXECUTE UPOLNOMR_SEL_BY_ID  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & ", @RESIDENT_ID = " & _resident_id.ToString & ", @UPOLNOMR_ID = " & CurUpolnomR2ID.ToString(), gConString)
                ' Clear removes the first signer's rows but keeps the table, so Fill adds the
                ' second signer's row at index 0. Without it, Rows(0) would still hold the first
                ' signer.
                dsUpolnomR.Clear()
                DA_UPOLNOMR2.SelectCommand.CommandTimeout = gCommandTimeout
                DA_UPOLNOMR2.Fill(dsUpolnomR)
                If IsDBNull(dsUpolnomR.Tables(0).Rows(0).Item("FIO")) Then
                    cmbFIOUpolnomR2.Text = ""
                Else
                    cmbFIOUpolnomR2.Text = Trim(dsUpolnomR.Tables(0).Rows(0).Item("FIO"))
                End If
                If IsDBNull(dsUpolnomR.Tables(0).Rows(0).Item("DOL")) Then
                    tbDOLUpolnomR2.Text = ""
                Else
                    tbDOLUpolnomR2.Text = Trim(dsUpolnomR.Tables(0).Rows(0).Item("DOL"))
                End If

            Catch ex As Exception
                MsgError("Ошибка чтения информации из таблицы UPOLNOMR. " & vbCrLf & ex.ToString, Text)
            Finally
                gConString.Close()
            End Try
        End If
    End Sub 'Read_UpolnomR

    '====Region Upolnom.Б и упранление табл.UPOLNOMB========

    Private Sub Read_UpolnomB()
        Dim dsUpolnomB As New DataSet()
        ' The bank-side lookup passes only the bank ID and this signer's ID, with no resident ID.
        ' A value of zero or less again leaves the fields untouched.
        If CurUpolnomBID > 0 Then
            Try
                Dim DA_UPOLNOMB As New SqlDataAdapter("EXECUTE UPOLNOMB_SEL_BY_ID  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & ", @UPOLNOMB_ID = " & CurUpolnomBID.ToString(), gConString)

                DA_UPOLNOMB.SelectCommand.CommandTimeout = gCommandTimeout
                DA_UPOLNOMB.Fill(dsUpolnomB)
                If IsDBNull(dsUpolnomB.Tables(0).Rows(0).Item("FIO")) Then
                    cmbFIOUpolnomB.Text = ""
                Else
                    cmbFIOUpolnomB.Text = Trim(dsUpolnomB.Tables(0).Rows(0).Item("FIO"))
                End If
                If IsDBNull(dsUpolnomB.Tables(0).Rows(0).Item("DOL")) Then
                    tbDOLUpolnomB.Text = ""
                Else
                    tbDOLUpolnomB.Text = Trim(dsUpolnomB.Tables(0).Rows(0).Item("DOL"))
                End If

            Catch ex As Exception
                ' As with the resident-side signers, an empty result or a failed call is reported
                ' here and the fields keep their previous text.
                MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbCrLf & ex.ToString, Text)
            Finally
                gConString.Close()
            End Try
        End If
    End Sub


    '=================== GRAFIK_VOZVR=============
    Private Sub Read_GRAF_VOZVR()
        ' A new DataSet is built on every call, so the grid rebinds to fresh data after each
        ' insert.
        Dim dsGRAF_VOZVR As New DataSet()
        Try
            Dim daGRAF_VOZVR As New SqlDataAdapter("EXECUTE GRAF_VOZV_SELECT @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & ", @RESIDENT_ID = " & _resident_id.ToString & ", @PS_ID       = " & _ps_id.ToString, gConString)

            daGRAF_VOZVR.SelectCommand.CommandTimeout = gCommandTimeout
            ' The table is named GRAF_VOZVR so that DataMember and the table style's MappingName
            ' can both refer to it.
            daGRAF_VOZVR.Fill(dsGRAF_VOZVR, "GRAF_VOZVR")
            ' The old styles are dropped before rebinding, so a style from an earlier load is
            ' never applied to the new source.
            gridGRAF_VOZVR.TableStyles.Clear()
            gridGRAF_VOZVR.DataSource = dsGRAF_VOZVR
            gridGRAF_VOZVR.DataMember = "GRAF_VOZVR"

            ' The counter is reset because each mapped column below adds one to it. The edit-field
            ' code later hands it to GetColNumberByName.
            tsgridGRAF_VOZVRColumnsCount = 0
            tsgridGRAF_VOZVR.GridColumnStyles.Clear()
            tsgridGRAF_VOZVR.AllowSorting = True
            tsgridGRAF_VOZVR.ReadOnly = True
            tsgridGRAF_VOZVR.ColumnHeadersVisible = False
            tsgridGRAF_VOZVR.MappingName = "GRAF_VOZVR"
            tsgridGRAF_VOZVR.RowHeadersVisible = True
            tsgridGRAF_VOZVR.AlternatingBackColor = Color.LightGray
            tsgridGRAF_VOZVR.BackColor = Color.WhiteSmoke
            tsgridGRAF_VOZVR.PreferredRowHeight = 19

            ' Edit and Delete are enabled only when the schedule has rows. With 0 rows both stay
            ' off.
            VOZVRRowCount = dsGRAF_VOZVR.Tables(0).Rows.Count
            If VOZVRRowCount <= 0 Then
                btnEditVozv.Enabled = False
                btnDelVozv.Enabled = False
            Else
                btnEditVozv.Enabled = True
                btnDelVozv.Enabled = True
            End If
            ' The audit check runs after the row-count check, so for an audit user it always
            ' overrides it and both buttons stay disabled.
            If BCCAS.Current.User.IsAUDIT Then
                btnEditVozv.Enabled = False
                btnDelVozv.Enabled = False
            End If

            With dsGRAF_VOZVR.Tables(0)
                ' Columns are walked in result-set order, and only the six names listed below get
                ' a style. Any other column the procedure returns is not shown in the grid.
                For i As Integer = 0 To .Columns.Count - 1
                    Dim tcsGRAF_VOZVR As New DataGridTextBoxColumn
                    tcsGRAF_VOZVR.ReadOnly = True
                    tcsGRAF_VOZVR.NullText = ""
                    tcsGRAF_VOZVR.Alignment = HorizontalAlignment.Left
                    Select Case Trim(.Columns.Item(i).ColumnName)

                        Case "GRAF_ID"
                            tcsGRAF_VOZVR.HeaderText = "GRAF_ID"
                            tcsGRAF_VOZVR.MappingName = "GRAF_ID"
                            ' A width of 0 keeps GRAF_ID mapped in the style, so it can still be
                            ' read, while it takes up no visible space in the grid.
                            tcsGRAF_VOZVR.Width = 0
                            tsgridGRAF_VOZVR.GridColumnStyles.Add(tcsGRAF_VOZVR)
                            tsgridGRAF_VOZVRColumnsCount += 1

                        Case "D_VOZV"
                            tcsGRAF_VOZVR.HeaderText = "Дата погашения основного долга"
                            tcsGRAF_VOZVR.MappingName = "D_VOZV"
                            tcsGRAF_VOZVR.Width = 150
                            tcsGRAF_VOZVR.Alignment = HorizontalAlignment.Center
                            ' Dates are displayed as day.month.year. The text boxes below apply
                            ' the same pattern on their own.
                            tcsGRAF_VOZVR.Format = "dd.MM.yyyy"
                            tsgridGRAF_VOZVR.GridColumnStyles.Add(tcsGRAF_VOZVR)
                            tsgridGRAF_VOZVRColumnsCount += 1

                        Case "SUM_VOZV"
                            tcsGRAF_VOZVR.HeaderText = "Сумма погашения основного долга"
                            tcsGRAF_VOZVR.MappingName = "SUM_VOZV"
                            tcsGRAF_VOZVR.Width = 150
                            tcsGRAF_VOZVR.Alignment = HorizontalAlignment.Right

                            tsgridGRAF_VOZVR.GridColumnStyles.Add(tcsGRAF_VOZVR)
                            tsgridGRAF_VOZVRColumnsCount += 1

                        Case "D_PROC"
                            tcsGRAF_VOZVR.HeaderText = "Дата процентного платежа"
                            tcsGRAF_VOZVR.MappingName = "D_PROC"
                            tcsGRAF_VOZVR.Width = 150
                            tcsGRAF_VOZVR.Alignment = HorizontalAlignment.Center
                            tcsGRAF_VOZVR.Format = "dd.MM.yyyy"
                            tsgridGRAF_VOZVR.GridColumnStyles.Add(tcsGRAF_VOZVR)
                            tsgridGRAF_VOZVRColumnsCount += 1

                        Case "SUM_PROC"
                            tcsGRAF_VOZVR.HeaderText = "Сумма процентного платежа"
                            tcsGRAF_VOZVR.MappingName = "SUM_PROC"
                            tcsGRAF_VOZVR.Width = 150
                            tcsGRAF_VOZVR.Alignment = HorizontalAlignment.Right
                            tsgridGRAF_VOZVR.GridColumnStyles.Add(tcsGRAF_VOZVR)
                            tsgridGRAF_VOZVRColumnsCount += 1

                        Case "VALK"
                            ' VALK is shown under a currency-code header, and its text is later
                            ' matched against the cmbVALK_VOZV items.
                            tcsGRAF_VOZVR.HeaderText = "Код валюты цены"
                            tcsGRAF_VOZVR.MappingName = "VALK"
                            tcsGRAF_VOZVR.Width = 100
                            tcsGRAF_VOZVR.Alignment = HorizontalAlignment.Center
                            tsgridGRAF_VOZVR.GridColumnStyles.Add(tcsGRAF_VOZVR)
                            tsgridGRAF_VOZVRColumnsCount += 1

                        Case "OS_USL"
                            tcsGRAF_VOZVR.HeaderText = "Описание особых условий "
                            tcsGRAF_VOZVR.MappingName = "OS_USL"
                            tcsGRAF_VOZVR.Width = 200
                            tcsGRAF_VOZVR.Alignment = HorizontalAlignment.Left
                            tsgridGRAF_VOZVR.GridColumnStyles.Add(tcsGRAF_VOZVR)
                            tsgridGRAF_VOZVRColumnsCount += 1

                    End Select
                Next
            End With

            ' The finished style is attached only after every column has been added. The extra
            ' Clear guarantees that only this one style is present.
            gridGRAF_VOZVR.TableStyles.Clear()
            gridGRAF_VOZVR.TableStyles.Add(tsgridGRAF_VOZVR)
            ' CurrentRowIndex is negative when the grid has no rows. In that case the edit fields
            ' keep whatever they held before.
            If gridGRAF_VOZVR.CurrentRowIndex >= 0 Then

                gridGRAF_VOZVR.Select(0)

                ' Each field asks GetColNumberByName for a grid column, passing the style, the
                ' counter built above and a column name. A null cell clears the field. Dates go
                ' through CDate and the dd.MM.yyyy format.
                If IsDBNull(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_VOZV"))) Then
                    tbD_VOZV.Text = ""
                Else
                    tbD_VOZV.Text = Format(CDate(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_VOZV"))), "dd.MM.yyyy")
                End If

                If IsDBNull(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_VOZV"))) Then
                    tbSUM_VOZV.Text = ""
                Else
                    tbSUM_VOZV.Text = gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_VOZV"))
                End If

                If IsDBNull(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_PROC"))) Then
                    tbD_PROC.Text = ""
                Else
                    tbD_PROC.Text = Format(CDate(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "D_PROC"))), "dd.MM.yyyy")
                End If

                If IsDBNull(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_PROC"))) Then
                    tbSUM_PROC.Text = ""
                Else
                    tbSUM_PROC.Text = gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "SUM_PROC"))
                End If

                If IsDBNull(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "VALK"))) Then
                    ' SelectedIndex -1 leaves nothing selected. FindStringExact also returns -1
                    ' when no item matches the trimmed code, so an unknown code clears the combo
                    ' in the same way.
                    cmbVALK_VOZV.SelectedIndex = -1
                Else
                    cmbVALK_VOZV.SelectedIndex = cmbVALK_VOZV.FindStringExact(Trim(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "VALK"))))
                End If

                If IsDBNull(gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "OS_USL"))) Then
                    tbOS_USL.Text = ""
                Else
                    tbOS_USL.Text = gridGRAF_VOZVR.Item(gridGRAF_VOZVR.CurrentRowIndex, GetColNumberByName(tsgridGRAF_VOZVR, tsgridGRAF_VOZVRColumnsCount, "OS_USL"))
                End If

            End If

        Catch ex As Exception
            ' Load errors are shown with the full exception text. The grid may already be bound at
            ' this point, while the styles may be only partly set up.
            MsgError("Ошибка чтения информации из таблицы GRAF_VOZVR. " & vbCrLf & ex.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Inserts one schedule row from the edit fields, shows the result code the procedure returns,
    ''' then reloads the grid.
    ''' </summary>
    Private Sub VOZVR_ADD()
        Dim dsGRAF_VOZVRADD As New DataSet()
        Try
            ' The bank ID, resident ID, PS_ID and user UID are written into the text. The dates,
            ' sums, VALK and OS_USL go in as typed parameters. GRAF_ID and RC are passed as 0, and
            ' the outcome is read from the RC column of the returned row.
            Dim daGRAF_VOZVRADD As New SqlDataAdapter("EXECUTE GRAF_VOZV_INSERT @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & ", @RESIDENT_ID   = " & _resident_id.ToString & ", @PS_ID         = " & _ps_id.ToString & ", @D_VOZV        = @D_VOZV, @SUM_VOZV      = @SUM_VOZV, @D_PROC        = @D_PROC, @SUM_PROC      = @SUM_PROC, @UID" & vbTab & vbTab & "   = " & BCCAS.Current.User.UID.ToString & ", @VALK          = @VALK, @OS_USL        = @OS_USL, @GRAF_ID       = 0," & " @RC            = 0", gConString)
            With daGRAF_VOZVRADD.SelectCommand.Parameters
                ' A blank date or sum box is sent as DBNull. Text that cannot be converted throws
                ' before Fill runs and is reported by the Catch below.
                .Add("@D_VOZV", SqlDbType.DateTime).Value = DateParameterValue(tbD_VOZV.Text)
                .Add("@SUM_VOZV", SqlDbType.Decimal).Value = SumParameterValue(tbSUM_VOZV.Text)
                .Add("@D_PROC", SqlDbType.DateTime).Value = DateParameterValue(tbD_PROC.Text)
                .Add("@SUM_PROC", SqlDbType.Decimal).Value = SumParameterValue(tbSUM_PROC.Text)
                ' A blank, or whitespace-only, currency code or condition text is sent as DBNull.
                ' Any other value is sent trimmed.
                .Add("@VALK", SqlDbType.VarChar).Value = IIf(cmbVALK_VOZV.Text.Trim.Length = 0, DBNull.Value, cmbVALK_VOZV.Text.Trim)
                .Add("@OS_USL", SqlDbType.VarChar).Value = IIf(tbOS_USL.Text.Trim.Length = 0, DBNull.Value, tbOS_USL.Text.Trim)
            End With

            daGRAF_VOZVRADD.SelectCommand.CommandTimeout = gCommandTimeout
            daGRAF_VOZVRADD.Fill(dsGRAF_VOZVRADD)

            ' RC 0 means success, and each other listed code has its own message. A code not
            ' listed shows no message, but the grid is still reloaded.
            Select Case CInt(dsGRAF_VOZVRADD.Tables(0).Rows(0).Item("RC"))
                Case 0 ' Process committed.
                    MsgBox("Платеж добавлен.", MsgBoxStyle.Information, Text)
                Case 10 ' Ошибка при добавлении графика возврата.
                    MsgError("Ошибка при добавлении платежа.", Text)
                Case 20 ' Ошибка при вычислении PERSON_ID
                    MsgError("Ошибка при вычислении идентификатора.", Text)
                Case 50 ' Код валюты отсутствует в справочнике.
                    MsgError("Код валюты отсутствует в справочнике.", Text)
                Case 100 ' Ошибка при регистрации события.
                    MsgError("Ошибка при регистрации события.", Text)
                Case 200 ' Ошибка при записи даты коррекции в Паспорт сделки.
                    MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Text)
            End Select

            ' The grid is reloaded for every RC value, so a newly added row appears at once. Focus
            ' then returns to the first date box, ready for the next entry.
            Read_GRAF_VOZVR()
            tbD_VOZV.Focus()
        Catch ex As Exception
            MsgError("Ошибка при добавлении платежа." & vbCrLf & ex.ToString, Text)
        Finally
            gConString.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Empty or whitespace-only text gives DBNull. Anything else goes through CDate under the
    ''' current culture, and a string it cannot read raises an exception for the caller to handle.
    ''' </summary>
    Private Shared Function DateParameterValue(ByVal text As String) As Object
        If text Is Nothing OrElse text.Trim.Length = 0 Then Return DBNull.Value
        Return CDate(text.Trim)
    End Function

    ''' <summary>
    ''' Spaces are removed, a comma becomes a dot, and the result is parsed with the invariant
    ''' culture. For example, "1 234,50" becomes "1234.50", which parses to 1234.50. An empty result
    ''' gives DBNull.
    ''' </summary>
    Private Shared Function SumParameterValue(ByVal text As String) As Object
        If text Is Nothing Then Return DBNull.Value
        Dim s As String = text.Trim.Replace(" ", "")
        If s.Length = 0 Then Return DBNull.Value
        Return Decimal.Parse(s.Replace(",", "."), Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' VOZVR_ADD runs only when VOZVR_CHECK returns True, so nothing is sent to the database after
    ''' a failed check.
    ''' </summary>
    Private Sub btnAddVozv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddVozv.Click
        If VOZVR_CHECK() Then
            VOZVR_ADD()
        End If

    End Sub

End Class
