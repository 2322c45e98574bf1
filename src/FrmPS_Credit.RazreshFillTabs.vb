' Maintains the permission records (RAZRESH) of one resident and deal passport, identified by the
' form fields _resident_id and _ps_id, and fills two further panels of the form. The Edit, Add and
' Delete buttons each run a stored procedure on the shared connection Common.gConString. Each
' reads an integer return code from column RC of the first result row and shows one message per
' code. After success it reloads the list through Load_Razresh. Edit and Add proceed only when
' Check_Razr returns True, while Delete needs a selected row and a confirmation. Every database
' step closes the shared connection in a Finally block, so a handler leaves it closed on success,
' early exit or exception.
#Region "Imports"
Imports System.Data.SqlClient
#End Region

Partial Public Class FrmPS_Credit
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    'для формирования панели "Разрешение"
    'для таблицы "Резиденты - Разрешение на Кредит"
#End Region

    ''' <summary>
    ''' Updates the permission in the current grid row with the values typed in the entry fields.
    ''' Nothing happens unless Check_Razr returns True.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Dim ds As New DataSet
        Dim da As SqlDataAdapter
        Dim RC As Integer

        If Check_Razr() Then

            Try
                ' Bank, resident, passport, row id, dates, sum and user are concatenated into the
                ' command text. Dates and the sum pass through Common.FormatDateForSQL and
                ' Common.FormatSumForSQL first. The number, code and currency are left as named
                ' placeholders and bound below. @RC = 0 is only the starting value; the result is
                ' read back from the returned row, not from an output parameter.
                da = New SqlDataAdapter("EXECUTE RAZRESH_UPDATE @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                                        ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                        ", @PS_ID         = " & _ps_id.ToString & _
                                        ", @RAZR_ID       = " & CType(Trim(gridRAZRESH(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "RAZR_ID"))), String) & _
                                        ", @N_RAZR        = @N_RAZR" & _
                                        ", @D_RAZR        = " & Common.FormatDateForSQL(tbD_RAZR.Text) & _
                                        ", @SUM_RAZR      = " & Common.FormatSumForSQL(tbSUM_RAZR.Text.Trim) & _
                                        ", @KODS          = @KODS" & _
                                        ", @VALK          = @VALK, " & _
                                        " @D_END	        = " & Common.FormatDateForSQL(tbDEND.Text) & "," & _
                                        " @UID		     = " & BCCAS.Current.User.UID.ToString & "," & _
                                        " @RC            = 0", Common.gConString)

                ' Only these three text values travel as real SqlParameters, so whatever the user
                ' typed in them reaches the procedure unchanged apart from trimming.
                da.SelectCommand.Parameters.AddWithValue("@N_RAZR", tbN_RAZR.Text.Trim)
                da.SelectCommand.Parameters.AddWithValue("@KODS", cmbKODS.Text.Trim)
                ' An empty or whitespace-only currency box sends DBNull, so the procedure receives
                ' NULL rather than an empty string. For example, "  " trims to length 0 and
                ' becomes NULL.
                da.SelectCommand.Parameters.AddWithValue("@VALK", IIf(Len(Trim(cmbVALK4.Text)) = 0, DBNull.Value, Trim(cmbVALK4.Text)))
                da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                da.Fill(ds)
                ' The procedure must return at least one row with an RC column. If no table or row
                ' comes back, this line throws and the Catch shows the generic error instead.
                RC = CType(ds.Tables(0).Rows(0).Item("RC"), Integer)
                ' Codes 10, 50, 100 and 200 show an error and leave before the reload; Finally
                ' still closes the connection. A code outside the listed ones shows no message and
                ' falls through to the reload like success.
                Select Case RC
                    Case 0
                        MsgBox("Разрешение изменено.", MsgBoxStyle.Information, Me.Text)
                    Case 10
                        Common.MsgError("Ошибка при редактировании разрешения.", Me.Text) : Exit Sub
                    Case 50
                        Common.MsgError("Код валюты " & Trim(cmbVALK4.Text) & " не найден в справочнике.", Me.Text) : Exit Sub
                    Case 100
                        Common.MsgError("Ошибка при регистрации события.", Me.Text) : Exit Sub
                    Case 200
                        Common.MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text) : Exit Sub
                End Select

                ' Reached on code 0 or an unlisted code, so the grid reflects the stored state
                ' after the update.
                Load_Razresh()

                cmbVALK4.Focus()

            Catch ex As Exception
                ' ex.ToString adds the exception type and stack trace after a line break, so the
                ' user sees the full failure text.
                Common.MsgError("Ошибка при изменении разрешения." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
            Finally
                ' Runs after every branch above, including each Exit Sub inside the Try.
                Common.gConString.Close()
            End Try
        End If
    End Sub


    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim ds As New DataSet
        Dim da As SqlDataAdapter
        Dim RC As Integer

        If Check_Razr() Then

            Try
                da = New SqlDataAdapter("EXECUTE RAZRESH_INSERT @BANK_ID       = " & BCCAS.Current.Bank.ID.ToString & _
                                        ", @RESIDENT_ID   = " & _resident_id.ToString & _
                                        ", @PS_ID         = " & _ps_id.ToString & _
                                        ", @N_RAZR        = @N_RAZR" & _
                                        ", @D_RAZR        = " & Common.FormatDateForSQL(tbD_RAZR.Text) & _
                                        ", @SUM_RAZR      = " & Common.FormatSumForSQL(tbSUM_RAZR.Text.Trim) & _
                                        ", @KODS          = @KODS" & _
                                        ", @VALK          = @VALK, " & _
                                        " @D_END	        = " & Common.FormatDateForSQL(tbDEND.Text) & "," & _
                                        " @UID		     = " & BCCAS.Current.User.UID.ToString & "," & _
                                        " @RAZR_ID       = 0," & _
                                        " @RC            = 0", Common.gConString)

                ' Same parameter binding as the edit handler: number and code as trimmed text, and
                ' currency as NULL when blank.
                da.SelectCommand.Parameters.AddWithValue("@N_RAZR", tbN_RAZR.Text.Trim)
                da.SelectCommand.Parameters.AddWithValue("@KODS", cmbKODS.Text.Trim)
                da.SelectCommand.Parameters.AddWithValue("@VALK", IIf(Len(Trim(cmbVALK4.Text)) = 0, DBNull.Value, Trim(cmbVALK4.Text)))
                da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                da.Fill(ds)
                ' As in the edit handler, a missing result row ends in the Catch branch rather
                ' than in the code switch.
                RC = CType(ds.Tables(0).Rows(0).Item("RC"), Integer)
                ' Code 20 exists only here. Any code not listed is reported as an unhandled return
                ' code, but the list is still reloaded.
                Select Case RC
                    Case 0
                        MsgBox("Разрешение добавлено.", MsgBoxStyle.Information, Me.Text)
                    Case 10
                        Common.MsgError("Ошибка при добавлении разрешения.", Me.Text) : Exit Sub
                    Case 20
                        Common.MsgError("Ошибка при вычислении идентификатора разрешения.", Me.Text) : Exit Sub
                    Case 50
                        Common.MsgError("Код валюты " & Trim(cmbVALK4.Text) & " не найден в справочнике.", Me.Text) : Exit Sub
                    Case 100
                        Common.MsgError("Ошибка при регистрации события.", Me.Text) : Exit Sub
                    Case 200
                        Common.MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text) : Exit Sub
                    Case Else
                        MsgBox("Необработанный код возврата : " & RC.ToString, MsgBoxStyle.Information, Me.Text)
                End Select

                ' Only reached when no error code caused an early Exit Sub. After a failed insert
                ' the grid is not refreshed.
                Load_Razresh()

                cmbVALK4.Focus()

            Catch ex As Exception
                Common.MsgError("Ошибка при добавлении разрешения." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
            Finally
                Common.gConString.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes the permission in the current grid row after a confirmation. Unlike add and edit, it
    ''' skips Check_Razr and checks only that a row id is present.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim ds As New DataSet
        Dim da As SqlDataAdapter
        Dim RC As Integer

        ' The RAZR_ID column is located by name rather than by position, then its cell in the
        ' current row is compared with 0. A value of 0 or less means no saved permission is
        ' selected, so the handler stops before asking.
        If gridRAZRESH(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "RAZR_ID")) <= 0 Then
            MsgBox("Разрешение не выбрано.", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ' DefaultButton2 makes Cancel the default, so pressing Enter does not delete. Only an
        ' explicit OK continues.
        If MsgBox("Вы действительно хотите удалить разрешение ?", _
             MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, Me.Text) = _
                  MsgBoxResult.Ok Then

            Try
                ' All values, including the grid cell's RAZR_ID, are concatenated into the text;
                ' this command has no bound parameters.
                da = New SqlDataAdapter("EXECUTE RAZRESH_DELETE  @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & _
                                        ", @RESIDENT_ID = " & _resident_id.ToString & _
                                        ", @PS_ID       = " & _ps_id.ToString & _
                                        ", @RAZR_ID     = " & gridRAZRESH(gridRAZRESH.CurrentRowIndex, TSGrids.GetColNumberByName(tsgridRAZRESH, tsgridRAZRESHColumnsCount, "RAZR_ID")) & "," & _
                                        " @UID		     = " & BCCAS.Current.User.UID.ToString & "," & _
                                        " @RC          = 0", Common.gConString)

                ds.Clear()
                da.SelectCommand.CommandTimeout = Common.gCommandTimeout
                da.Fill(ds)
                RC = CType(ds.Tables(0).Rows(0).Item("RC"), Integer)
                ' Error codes exit before the fields are cleared. The entry fields then still show
                ' the permission that failed to delete.
                Select Case RC
                    Case 0
                        MsgBox("Разрешение удалено.", MsgBoxStyle.Information, Me.Text)
                    Case 10
                        Common.MsgError("Ошибка при удалении разрешения.", Me.Text) : Exit Sub
                    Case 100
                        Common.MsgError("Ошибка при регистрации события.", Me.Text) : Exit Sub
                    Case 200
                        Common.MsgError("Ошибка при записи даты коррекции в Паспорт сделки.", Me.Text) : Exit Sub
                    Case Else
                        MsgBox("Необработанный код возврата : " & RC.ToString, MsgBoxStyle.Information, Me.Text)
                End Select

                ' Clears every entry field so the deleted record's values cannot be resubmitted by
                ' accident. A SelectedIndex of -1 leaves the currency combo with no selection.
                tbN_RAZR.Text = ""
                tbD_RAZR.Text = ""
                tbSUM_RAZR.Text = ""
                tbDEND.Text = ""
                cmbKODS.Text = ""
                tbNAMES.Text = ""
                cmbVALK4.SelectedIndex = -1

                Load_Razresh()

                ' Focus moves to the permission number field, ready for a new entry.
                tbN_RAZR.Focus()
            Catch ex As Exception
                Common.MsgError("Ошибка при удалении информации о разрешении." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
            Finally
                Common.gConString.Close()
            End Try
        End If
    End Sub

#Region "Fill - Data from DataBase"

    Private Sub FillTabResidentRekvizit()
        Dim I As Integer
        Dim DS As DataSet
        Dim DA As SqlDataAdapter
        Dim sSQL As String

        DS = New DataSet
        I = 0

        Try
            ' @NSET is wrapped in single quotes as a string literal. The bank and resident ids are
            ' inserted as bare numbers.
            sSQL = String.Format("EXECUTE RESIDENTS_SELECT_BY_ID @BANK_ID = {0}, @RESIDENT_ID = {1}, @NSET = '{2}'", BCCAS.Current.Bank.ID, _resident_id, Common.gUserNSet)

            DA = New SqlDataAdapter(sSQL, Common.gConString)

            DA.SelectCommand.CommandTimeout = Common.gCommandTimeout
            DA.Fill(DS)

            With DS.Tables(0)
                ' Zero rows means the resident was not found for this bank. The user is asked to
                ' choose a bank client and the text boxes keep their earlier contents.
                If .Rows.Count > 0 Then

                    ' наим. клиента юр.лица
                    If IsDBNull(.Rows(I).Item("NAMER")) Then
                        tbNameR.Text = ""
                    Else
                        tbNameR.Text = Trim(CType(.Rows(I).Item("NAMER"), String))
                    End If

                    ' организационно-правовая форма
                    If IsDBNull(.Rows(I).Item("SUB")) Then
                        tbSub.Text = ""
                    Else
                        tbSub.Text = Trim(CType(.Rows(I).Item("SUB"), String))
                    End If

                    ' область 
                    If IsDBNull(.Rows(I).Item("REGION")) Then
                        tbRegion.Text = ""
                    Else
                        tbRegion.Text = Trim(CType(.Rows(I).Item("REGION"), String))
                    End If

                    ' город
                    If IsDBNull(.Rows(I).Item("CITY")) Then
                        tbCity.Text = ""
                    Else
                        tbCity.Text = Trim(CType(.Rows(I).Item("CITY"), String))
                    End If

                    ' населенный пункт
                    If IsDBNull(.Rows(I).Item("PUNKT")) Then
                        tbPunkt.Text = ""
                    Else
                        tbPunkt.Text = Trim(CType(.Rows(I).Item("PUNKT"), String))
                    End If

                    ' улица
                    If IsDBNull(.Rows(I).Item("STREET")) Then
                        tbStreet.Text = ""
                    Else
                        tbStreet.Text = Trim(CType(.Rows(I).Item("STREET"), String))
                    End If

                    ' дом
                    If IsDBNull(.Rows(I).Item("HOUSE")) Then
                        tbHouse.Text = ""
                    Else
                        tbHouse.Text = Trim(CType(.Rows(I).Item("HOUSE"), String))
                    End If

                    ' корпус
                    If IsDBNull(.Rows(I).Item("KORPUS")) Then
                        tbKorpus.Text = ""
                    Else
                        tbKorpus.Text = Trim(CType(.Rows(I).Item("KORPUS"), String))
                    End If

                    ' офис
                    If IsDBNull(.Rows(I).Item("OFFICE")) Then
                        tbOffice.Text = ""
                    Else
                        tbOffice.Text = Trim(CType(.Rows(I).Item("OFFICE"), String))
                    End If

                    ' ОГРН
                    If IsDBNull(.Rows(I).Item("OGRN")) Then
                        tbOGRN.Text = ""
                    Else
                        tbOGRN.Text = Trim(CType(.Rows(I).Item("OGRN"), String))
                    End If

                    ' дата гос. регистрации в качестве юр. лица
                    If IsDBNull(.Rows(I).Item("DGR")) Then
                        tbDGR.Text = ""
                    Else
                        ' The registration date is formatted as day.month.year, so a stored 5
                        ' March 2004 shows as 05.03.2004.
                        tbDGR.Text = Format(.Rows(I).Item("DGR"), "dd.MM.yyyy")
                    End If

                    ' ИНН
                    If IsDBNull(.Rows(I).Item("INN")) Then
                        tbINN.Text = ""
                    Else
                        tbINN.Text = Trim(CType(.Rows(I).Item("INN"), String))
                    End If

                    ' КПП
                    If IsDBNull(.Rows(I).Item("KPP")) Then
                        tbKPP.Text = ""
                    Else
                        tbKPP.Text = Trim(CType(.Rows(I).Item("KPP"), String))
                    End If

                Else
                    ' Ends the load without an exception, so the Catch message below is not shown
                    ' as well.
                    Common.MsgError("Выберите Клиента Банка.", Me.Text)
                End If
            End With
        Catch ex As Exception
            Common.MsgError("Ошибка чтения информации из таблицы RESIDENTS." & Chr(13) & Chr(10) & ex.ToString, "Сообщение об ошибке")
        Finally
            Common.gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Fills the signer combo boxes: the bank's list first, then the resident's list, each from its
    ''' own select procedure.
    ''' </summary>
    Private Sub FillTabPodpisi()
        Dim da As SqlDataAdapter
        Dim I As Integer

        Try
            ' Both filters are passed as the literal '*', so the bank list is requested without
            ' narrowing by those two arguments.
            da = New SqlDataAdapter("EXECUTE UPOLNOMB_SELECT @BANK_ID = " & BCCAS.Current.Bank.ID.ToString & ", " & _
                        "                        @PR_PS   = '*', " & _
                        "                        @BLOCK   = '*' ", Common.gConString)
            ' Clearing the dataset before Fill stops rows from an earlier call from being read
            ' again in the loop below.
            DS_UpolnomBID.Clear()
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            da.Fill(DS_UpolnomBID, "UPOLNOMB")
            If DS_UpolnomBID.Tables(0).Rows.Count > 0 Then
                For I = 0 To DS_UpolnomBID.Tables(0).Rows.Count - 1
                    ' FIO values are appended to the combo in the order of the rows in the table.
                    cmbFIOUpolnomB.Items.Add(DS_UpolnomBID.Tables(0).Rows(I).Item("FIO"))
                Next
            End If
        Catch ex As Exception
            Common.MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
            ' A failure in the bank list skips the resident list entirely. Finally still closes
            ' the connection before the method returns.
            Exit Sub
        Finally
            Common.gConString.Close()
        End Try

        Try
            da = New SqlDataAdapter("EXECUTE UPOLNOMR_SELECT @BANK_ID     = " & BCCAS.Current.Bank.ID.ToString & ", " & _
                    "                        @RESIDENT_ID = " & _resident_id.ToString & ", " & _
                    "                        @BLOCK       = '*' ", Common.gConString)
            da.SelectCommand.CommandTimeout = Common.gCommandTimeout
            ' The same resident FIO list feeds both resident signer combos, so the two offer
            ' identical choices in the same order.
            da.Fill(DS_UpolnomRID, "UPOLNOMR")
            If DS_UpolnomRID.Tables(0).Rows.Count > 0 Then
                For I = 0 To DS_UpolnomRID.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomR1.Items.Add(DS_UpolnomRID.Tables(0).Rows(I).Item("FIO"))
                    cmbFIOUpolnomR2.Items.Add(DS_UpolnomRID.Tables(0).Rows(I).Item("FIO"))
                Next
            End If
        Catch ex As Exception
            Common.MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & Chr(13) & Chr(10) & ex.ToString, Me.Text)
        Finally
            Common.gConString.Close()
        End Try
    End Sub
    
#End Region

End Class
