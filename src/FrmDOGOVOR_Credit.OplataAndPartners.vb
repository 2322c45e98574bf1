' Manages the payment lists and the foreign counterparties on the FrmDOGOVOR_Credit contract form,
' using the form's shared _resident_id, _dog_id and _dog_npp fields. READ_OPLATA loads payments
' into FGridOPLATA from DOGOVOR_SELECT_LIST_OPLATA, filtered by a scope choice (whole contract or
' the current _dog_npp) and a type choice; the menu handlers switch that grid's tsGridOPLATA style
' between user and default column widths. Counterparties in gridPartners are changed only in
' memory: rows are added through FrmDOGOVOR_IN_PART, deletions of stored rows are queued in
' listDOG_IN_PART_ID_DELETE, and order is changed with Up/Down. DOGOVOR_IN_PART_SAVE then runs the
' queued deletes, updates or inserts every row with its grid position as NPP, and reloads. A
' separate region lists other banks' payment documents from OPLATA_DOGOVOR_SELECT and reloads that
' list after each add, edit or delete dialog.
Imports BCCAS.Current
Imports BCCAS.Security
Imports ELSANOR.Common
Imports ELSANOR.WindowState

Imports System.Data.SqlClient
Imports System.Data

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Imports BCCAS
Imports BCCAS.Data
Imports System.Linq

Imports VB = Microsoft.VisualBasic


Partial Public Class FrmDOGOVOR_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the bank-details editor for the partner chosen in cmbListInPartner. The PARTNER_ID is
    ''' read from DS_InPartner's first table by SelectedIndex, so the combo items must stay in that
    ''' table's row order. With empty combo text it only shows a message and returns focus to the
    ''' combo.
    ''' </summary>
    Private Sub btnAddIN_PART_BANK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddIN_PART_BANK.Click
        If cmbListInPartner.Text.Trim.Length > 0 Then
            Dim FrmEDIT As New FrmEDIT_IN_PART_BANKS(Action.Insert, _resident_id, DS_InPartner.Tables(0).Rows(cmbListInPartner.SelectedIndex).Item("PARTNER_ID"), 0)
            FrmEDIT.ShowDialog()
            ' A NewInPartBankID above zero is the sign that a record was created; the bank combo
            ' is then emptied, refilled, and the new record is selected.
            If FrmEDIT.NewInPartBankID > 0 Then
                cmbIN_PART_BANKS.Items.Clear()
                FillCmbInPartBank()
                FillFieldsIn_Part_Bank()
                For i = 0 To DS_InPartBank.Tables(0).Rows.Count - 1
                    If DS_InPartBank.Tables(0).Rows(i).Item("IN_PART_BANK_ID") = FrmEDIT.NewInPartBankID Then
                        ' Combo items are offset by one from DS_InPartBank rows, so table row 2 is
                        ' selected as combo index 3.
                        cmbIN_PART_BANKS.SelectedIndex = (i + 1)
                        Exit For
                    End If
                Next i
            End If
        Else
            BCCAS.Message.Information("Не указан Иностранный контрагент.", Me.Text)
            cmbListInPartner.Focus()
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged also fires on the button that loses its check, so the Checked test keeps a
    ''' scope switch to a single reload.
    ''' </summary>
    Private Sub RadiobtnOPLATA_for_DOG_ID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobtnOPLATA_for_DOG_ID.CheckedChanged
        If RadiobtnOPLATA_for_DOG_ID.Checked Then
            READ_OPLATA()
        End If
    End Sub

    ''' <summary>
    ''' Reloads only the payments of the current _dog_npp.
    ''' </summary>
    Private Sub RadiobtnOPLATA_for_DOG_NPP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobtnOPLATA_for_DOG_NPP.CheckedChanged
        If RadiobtnOPLATA_for_DOG_NPP.Checked Then
            READ_OPLATA(_dog_npp)
        End If
    End Sub

    ''' <summary>
    ''' Keeps the whole current row highlighted and refreshes the "current / total" counter; with
    ''' current row index 4 and 12 rows it shows "5 / 12". It reads intGridOPLATARowCount, which
    ''' READ_OPLATA sets.
    ''' </summary>
    Private Sub gridOPLATA_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridOPLATA.CurrentCellChanged
        If FGridOPLATA.CurrentRowIndex >= 0 Then FGridOPLATA.Select(FGridOPLATA.CurrentRowIndex)
        LbCountOPLATA.Text = IIf(intGridOPLATARowCount = 0, _
            "0 / 0", _
            CStr(FGridOPLATA.CurrentRowIndex + 1).ToString & " / " & intGridOPLATARowCount.ToString)
    End Sub

    ''' <summary>
    ''' Reselects the current row on every repaint so the row highlight survives redraws.
    ''' </summary>
    Private Sub gridOPLATA_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles gridOPLATA.Paint
        If FGridOPLATA.CurrentRowIndex >= 0 Then FGridOPLATA.Select(FGridOPLATA.CurrentRowIndex)
    End Sub

    Private Sub READ_OPLATA(Optional pDOG_NPP As Integer = 0, Optional pID As Integer = 0)

        Dim sSql As String
        Dim ds As New DataSet
        Dim da As SqlDataAdapter

        Try

            Dim t As New DataGridTableStyle
            Dim strOPL_TYPE As String

            ' Type filter: RadiobtnOplataPS gives 1, RadiobtnOplataNotPS gives 2, and any other
            ' state puts the literal text NULL into the statement, so the procedure receives SQL
            ' NULL.
            If RadiobtnOplataPS.Checked Then
                strOPL_TYPE = 1
            ElseIf RadiobtnOplataNotPS.Checked Then
                strOPL_TYPE = 2
            Else
                strOPL_TYPE = "NULL"
            End If

            ' The statement is built as text. For example, the whole-contract scope with
            ' RadiobtnOplataPS checked ends in "@DOG_NPP = 0, @TYPE = 1".
            sSql = "EXECUTE DOGOVOR_SELECT_LIST_OPLATA " & _
                   " @BANK_ID     = " & gBANK_ID.ToString & _
                   ", @RESIDENT_ID = " & _resident_id.ToString & _
                   ", @DOG_ID      = " & _dog_id.ToString & _
                   ", @DOG_NPP     = " & pDOG_NPP.ToString & _
                   ", @TYPE        = " & strOPL_TYPE

            da = New SqlDataAdapter(sSql, gConString)
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(ds, "OPLATA")
            ' Mono's DataGrid keeps a cleared style as its current one and rebuilds that style's columns from the new table:
            ' the shared style is taken out first (on .NET the Clear below does it).
            If tsGridOPLATA IsNot Nothing AndAlso FGridOPLATA.TableStyles.Contains(tsGridOPLATA) Then FGridOPLATA.TableStyles.Remove(tsGridOPLATA)
            ' Old styles are dropped before DataSource and DataMember are rebound to the new
            ' DataSet.
            FGridOPLATA.TableStyles.Clear()
            FGridOPLATA.DataSource = ds
            FGridOPLATA.DataMember = "OPLATA"

            ' The style is built by SetTSForGrids only on the first load and is reused afterwards,
            ' so column widths changed during the session survive reloads.
            If tsGridOPLATA Is Nothing Then SetTSForGrids("FrmDOGOVOR_OPLATA", "OPLATA", tsGridOPLATA, tsGridOPLATAColumnsCount, TSGrids.gGridFrmDOGOVOR_OPLATA, TSGrids.gGridFrmDOGOVOR_OPLATA_Flag_User)

            ' Clearing again after binding leaves tsGridOPLATA as the only style in the
            ' collection.
            FGridOPLATA.TableStyles.Clear()
            FGridOPLATA.TableStyles.Add(tsGridOPLATA)

            ' The cached count must be refreshed on every load, because
            ' gridOPLATA_CurrentCellChanged reads it for the counter.
            intGridOPLATARowCount = ds.Tables(0).Rows.Count
            LbCountOPLATA.Text = IIf(intGridOPLATARowCount = 0, _
                "0 / 0", _
                CStr(FGridOPLATA.CurrentRowIndex + 1).ToString & " / " & intGridOPLATARowCount.ToString)

            'ПОЗИЦИОНИРОВАНИЕ В ГРИДЕ **************************************************
            If FGridOPLATA.CurrentRowIndex >= 0 AndAlso intGridOPLATARowCount > 0 Then
                FGridOPLATA.Select(FGridOPLATA.CurrentRowIndex)
                ' Repositioning runs only when there are rows and a current row. It uses the
                ' OPL_ID column and the pID value.
                PositionInGrid("FrmDOGOVOR_Credit(OPLATA)", 0, FGridOPLATA, intGridOPLATARowCount, _
                               tsGridOPLATA, tsGridOPLATAColumnsCount, _
                               "OPL_ID", pID)
            End If

        Catch ex As Exception
            MsgError("Ошибка при выполнении процедуры DOGOVOR_SELECT_LIST_OPLATA." & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            ' Runs on both success and failure, so gConString is closed even after an error
            ' message.
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Acts only when user widths are not already active, so clicking the item again does nothing.
    ''' </summary>
    Private Sub MnuTunGrid_UserOplata_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGrid_UserOplata.Click
        If Not (MnuTunGrid_UserOplata.Checked) Then
            MnuTunGrid_UserOplata.Checked = True
            MnuTunGrid_DefaultOplata.Checked = False

            gGridFrmDOGOVOR_OPLATA_Flag_User = True
            SetTSForGrids("FrmDOGOVOR_OPLATA", "OPLATA", tsGridOPLATA, tsGridOPLATAColumnsCount, TSGrids.gGridFrmDOGOVOR_OPLATA, TSGrids.gGridFrmDOGOVOR_OPLATA_Flag_User)
        End If
    End Sub

    Private Sub MnuTunGrid_DefaultOplata_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGrid_DefaultOplata.Click
        ' In user mode the current widths are saved before switching, so the user's layout is not
        ' lost when the default one is applied.
        If gGridFrmDOGOVOR_OPLATA_Flag_User Then SaveUsersWidthColForGrid(tsGridOPLATA, tsGridOPLATAColumnsCount, TSGrids.gGridFrmDOGOVOR_OPLATA)

        MnuTunGrid_DefaultOplata.Checked = True
        MnuTunGrid_UserOplata.Checked = False

        gGridFrmDOGOVOR_OPLATA_Flag_User = False
        SetTSForGrids("FrmDOGOVOR_OPLATA", "OPLATA", tsGridOPLATA, tsGridOPLATAColumnsCount, TSGrids.gGridFrmDOGOVOR_OPLATA, TSGrids.gGridFrmDOGOVOR_OPLATA_Flag_User)

    End Sub

    ''' <summary>
    ''' Saves the current widths first so the tuning dialog works with them; the dialog is
    ''' identified by the Tag "FrmDOGOVOR_Credit_OPLATA".
    ''' </summary>
    Private Sub MnuTunGrid_ModOplata_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGrid_ModOplata.Click
        If gGridFrmDOGOVOR_OPLATA_Flag_User Then SaveUsersWidthColForGrid(tsGridOPLATA, tsGridOPLATAColumnsCount, TSGrids.gGridFrmDOGOVOR_OPLATA)

        Dim frmTSGridsTuning As New FrmTSGridsTuning
        frmTSGridsTuning.Tag = "FrmDOGOVOR_Credit_OPLATA"
        frmTSGridsTuning.ShowDialog()

        ' The menu checks are read back from the flag after the dialog closes.
        MnuTunGrid_UserOplata.Checked = TSGrids.gGridFrmDOGOVOR_OPLATA_Flag_User
        MnuTunGrid_DefaultOplata.Checked = Not TSGrids.gGridFrmDOGOVOR_OPLATA_Flag_User

    End Sub

    Private Sub MnuTunGridOplata_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuTunGridOplata.Popup
        ' Refreshes the two checks each time the menu opens, so they follow the flag even after
        ' changes made elsewhere.
        MnuTunGrid_UserOplata.Checked = TSGrids.gGridFrmDOGOVOR_OPLATA_Flag_User
        MnuTunGrid_DefaultOplata.Checked = Not TSGrids.gGridFrmDOGOVOR_OPLATA_Flag_User
    End Sub

    ''' <summary>
    ''' Reloads with the current scope: _dog_npp when the NPP scope is checked, 0 otherwise. There
    ''' is no Checked test here, so a type switch runs the type handlers for both the button losing
    ''' and the one gaining its check.
    ''' </summary>
    Private Sub RadiobtnOplataAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobtnOplataAll.CheckedChanged
        If RadiobtnOPLATA_for_DOG_NPP.Checked Then
            READ_OPLATA(_dog_npp)
        Else
            READ_OPLATA()
        End If
    End Sub

    Private Sub RadiobtnOplataPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobtnOplataPS.CheckedChanged
        If RadiobtnOPLATA_for_DOG_NPP.Checked Then
            READ_OPLATA(_dog_npp)
        Else
            READ_OPLATA()
        End If
    End Sub

    Private Sub RadiobtnOplataNotPS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobtnOplataNotPS.CheckedChanged
        If RadiobtnOPLATA_for_DOG_NPP.Checked Then
            READ_OPLATA(_dog_npp)
        Else
            READ_OPLATA()
        End If
    End Sub

    Private Sub btnSelectVID_USLUG_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectVID_USLUG.Click
        'ПОКАЗ Вида услуг согласно Cпр-ку
        Dim FrmFind As New FrmVidopOrVid_Uslug("", "")
        ' sKOD is cleared before the lookup and read after it, so only a non-empty value present
        ' after the dialog replaces the combo text.
        sKOD = ""

        If cmbVID_USLUG.Text.Trim.Length > 0 Then
            ' The current combo text is handed to the lookup form as the code to search for.
            FrmFind.sKODForFind = cmbVID_USLUG.Text.Trim
        Else
            FrmFind.sKODForFind = ""
        End If

        FrmFind.Tag = "List_VID_USLUG"
        FrmFind.ShowDialog()

        If sKOD.Trim.Length > 0 Then cmbVID_USLUG.Text = sKOD
    End Sub

    Private Sub tbU_ISB_ID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbU_ISB_ID.KeyDown
        ' Enter acts like Tab: Handled stops the key reaching the control, and focus moves to the
        ' next tab stop, wrapping at the end.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub BtnAutor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAutor.Click
        Dim frmDogCR As FrmMDI_DOGOVOR = My.Forms.FrmMDI_DOGOVOR
        ' The caption holds the state. The last argument is True while the caption reads
        ' "Авторизовать" (authorise) and False when it offers cancellation. The contract kind is
        ' the first character of cmbKodContract, both dates are parsed as dd.MM.yyyy, and an empty
        ' supplementary-agreement date is passed as Nothing.
        If frmDogCR.AuthoriseNPP(_resident_id, _dog_id, _dog_npp, cmbKodContract.Text.Trim.Substring(0, 1), tbN_KONTR.Text.Trim,
            Convert.Date.FromString(tbD_KONTR.Text, "dd.MM.yyyy"), tbN_DOPSOGL.Text.Trim,
            If(String.IsNullOrWhiteSpace(tbD_DOPSOGL.Text), CType(Nothing, Date?), Convert.Date.FromString(tbD_DOPSOGL.Text, "dd.MM.yyyy")), BtnAutor.Text = "Авторизовать") Then

            ' Only a successful call flips the caption. On authorisation the time is read back
            ' from D_AUTHORISE rather than taken from the clock, and is shown as dd.MM.yyyy HH:mm.
            If (BtnAutor.Text = "Авторизовать") Then
                BtnAutor.Text = "Отменить авторизацию"
                tbD_AUTHORISE.Text = Format(CDate(Read_DOGOVOR_REKV_by_ID(_resident_id, _dog_id, _dog_npp, "D_AUTHORISE")), "dd.MM.yyyy HH:mm")
            Else
                BtnAutor.Text = "Авторизовать"
                tbD_AUTHORISE.Text = ""
            End If
        End If
    End Sub

    Private Sub chkPRIZ_PROLONG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkPRIZ_PROLONG.KeyDown
        ' Enter moves on to the next control, as in the other KeyDown handlers.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub READ_DOGOVOR_IN_PART(Optional LastNPP As Boolean = False)

        ' The grid is about to be reloaded, so earlier queued deletions no longer match its rows
        ' and are dropped.
        listDOG_IN_PART_ID_DELETE.Clear()

        Dim da As SqlDataAdapter
        Dim dt As New DataTable

        Try
            da = New SqlDataAdapter("EXECUTE DOGOVOR_IN_PART_SELECT  @BANK_ID     = " & gBANK_ID.ToString & _
                                                                   ", @RESIDENT_ID = " & _resident_id.ToString & _
                                                                   ", @DOG_ID      = " & _dog_id.ToString & _
                                                                   ", @DOG_NPP     = " & If(Not LastNPP, _dog_npp.ToString, "NULL"), gConString)

            dt.Clear()
            da.SelectCommand.CommandTimeout = gCommandTimeout
            da.Fill(dt)

            gridPartners.UpdateDataSource(dt)

            If LastNPP Then
                For Each row As DataGridViewRow In gridPartners.Rows
                    row.Cells("DOG_IN_PART_ID").Value = 0
                Next
            End If

            ' Resets the partner buttons to fit the reloaded row count.
            EnabledButtonPartners()

        Catch ex As Exception
            MsgError("Ошибка при выполнении процедуры DOGOVOR_IN_PART_SELECT." & vbCrLf & ex.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Delete is enabled only when rows exist. Up and Down stay off here;
    ''' gridPartners_CurrentCellChanged sets them from the current row's position.
    ''' </summary>
    Private Sub EnabledButtonPartners()
        btnDelPartner.Enabled = False
        btnUpPartner.Enabled = False
        btnDownPartner.Enabled = False

        If gridPartners.RowCount > 0 Then
            btnDelPartner.Enabled = True
            gridPartners.SetCurrentRow(0)
        End If
    End Sub

    Private Sub btnAddPartner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddPartner.Click
        ' The dialog is given gridPartners itself, and nothing in this handler writes to the
        ' database; storage happens in DOGOVOR_IN_PART_SAVE.
        Dim frm As New FrmDOGOVOR_IN_PART(gridPartners, _resident_id)
        frm.ShowDialog()
    End Sub

    Private Sub btnDelPartner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelPartner.Click
        If gridPartners.RowCount = 0 Then Exit Sub

        If Message.Question("Вы уверены, что хотите удалить Иностранного контрагента из списка?", Text, True) <> System.Windows.Forms.DialogResult.Yes Then Exit Sub

        Dim indexToRemove As Integer = gridPartners.CurrentRow.Index
        ' Only rows with a nonzero DOG_IN_PART_ID (rows already stored) are queued for deletion. A
        ' new row with id 0 just leaves the grid.
        If DirectCast(gridPartners.Item("DOG_IN_PART_ID", indexToRemove).Value, Integer) <> 0 Then
            listDOG_IN_PART_ID_DELETE.Add(DirectCast(gridPartners.Item("DOG_IN_PART_ID", indexToRemove).Value, Integer))
        End If

        Call gridPartners.RemoveCurrentRow()
    End Sub

    Private Sub btnUpPartner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpPartner.Click
        ' Grid order becomes the NPP numbering when the list is saved.
        gridPartners.RowUp(gridPartners.CurrentRow.Index)
    End Sub

    Private Sub btnDownPartner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDownPartner.Click
        gridPartners.RowDown(gridPartners.CurrentRow.Index)
    End Sub

    Private Sub DOGOVOR_IN_PART_INSERT(PARTNER_ID As Integer, NPP As Integer)
        ' Adds one partner row at position NPP. A Status other than OK means the call itself
        ' failed. Otherwise ReturnValue 0 is success, 20 is a duplicate (a warning), and 10, 100
        ' or any other code are errors. Nothing is thrown, so a calling loop continues.
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_IN_PART_INSERT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
        cmd.Parameters.AddWithValue("@DOG_ID", _dog_id)
        cmd.Parameters.AddWithValue("@DOG_NPP", _dog_npp)
        cmd.Parameters.AddWithValue("@PARTNER_ID", PARTNER_ID)
        cmd.Parameters.AddWithValue("@NPP", NPP)

        Dim info As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If info.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при добавлении дополнительного иностранного контрагента к Договору / Доп. соглашению к Договору.", info.Error, Me.Text)
        Else
            Select Case info.ReturnValue
                Case 10 : Message.Error("Ошибка при добавлении дополнительного иностранного контрагента к Договору / Доп. соглашению к Договору.", Me.Text)
                Case 20 : Message.Warning("Ошибка при добавлении дополнительного иностранного контрагента к Договору / Доп. соглашению к Договору. Дублирование информации.", Me.Text)
                Case 100 : Message.Error("Ошибка при добавлении дополнительного иностранного контрагента к Договору / Доп. соглашению к Договору. Не удалось обновить служебные сведения Контракта.", Me.Text)
                Case 0 'OK.
                Case Else : Message.Error("Ошибка при добавлении дополнительного иностранного контрагента к Договору / Доп. соглашению к Договору. Необработанный код возврата: " & info.ReturnValue, Me.Text)
            End Select
        End If
    End Sub

    Private Sub DOGOVOR_IN_PART_DELETE(DOG_IN_PART_ID As Integer)
        ' Deletes one partner row. Return code 20 is silent, like 0; 100 and unknown codes are
        ' shown as errors.
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_IN_PART_DELETE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
        cmd.Parameters.AddWithValue("@DOG_ID", _dog_id)
        cmd.Parameters.AddWithValue("@DOG_NPP", _dog_npp)
        cmd.Parameters.AddWithValue("@DOG_IN_PART_ID", DOG_IN_PART_ID)

        Dim info As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If info.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при удалении дополнительного иностранного контрагента к Договору / Доп. соглашению к Договору.", info.Error, Me.Text)
        Else
            Select Case info.ReturnValue
                Case 0 'OK.
                Case 20 '-- Помечена на удаление при авторизованном креде.
                Case 100 : Message.Error("Ошибка при удалении дополнительного иностранного контрагента к Договору / Доп. соглашению к Договору. Не удалось обновить служебные сведения Контракта.", Me.Text)
                Case Else : Message.Error("Ошибка при удалении дополнительного иностранного контрагента к Договору / Доп. соглашению к Договору. Необработанный код возврата: " & info.ReturnValue, Me.Text)
            End Select
        End If
    End Sub

    Private Sub DOGOVOR_IN_PART_UPDATE(DOG_IN_PART_ID As Integer, NPP As Integer)
        ' Renumbers one stored partner row. Return code 20 means the record was not found and is
        ' shown as a warning.
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.DOGOVOR_IN_PART_UPDATE", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
        cmd.Parameters.AddWithValue("@RESIDENT_ID", _resident_id)
        cmd.Parameters.AddWithValue("@DOG_ID", _dog_id)
        cmd.Parameters.AddWithValue("@DOG_NPP", _dog_npp)
        cmd.Parameters.AddWithValue("@DOG_IN_PART_ID", DOG_IN_PART_ID)
        cmd.Parameters.AddWithValue("@NPP", NPP)

        Dim info As ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If info.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка при изменении № п\п дополнительного иностранного контрагента к Договору / Доп. соглашению к Договору.", info.Error, Me.Text)
        Else
            Select Case info.ReturnValue
                Case 0 'OK.
                Case 20 : Message.Warning("Ошибка при изменении № п\п дополнительного иностранного контрагента к Договору / Доп. соглашению к Договору. Запись не найдена.", Me.Text)
                Case 100 : Message.Error("Ошибка при изменении № п\п дополнительного иностранного контрагента к Договору / Доп. соглашению к Договору. Не удалось обновить служебные сведения Контракта.", Me.Text)
                Case Else : Message.Error("Ошибка при изменении № п\п дополнительного иностранного контрагента к Договору / Доп. соглашению к Договору. Необработанный код возврата: " & info.ReturnValue, Me.Text)
            End Select
        End If
    End Sub

    Private Sub DOGOVOR_IN_PART_SAVE()
        ' Deletions run before the renumbering pass. Each row is then numbered by its grid
        ' position: with three rows the third gets NPP 3. Stored rows are updated and rows with id
        ' 0 are inserted. Failures only show messages, so later rows are still processed.
        For Each DOG_IN_PART_ID As Integer In listDOG_IN_PART_ID_DELETE
            DOGOVOR_IN_PART_DELETE(DOG_IN_PART_ID)
        Next
        For Each row As DataGridViewRow In gridPartners.Rows
            Dim DOG_IN_PART_ID As Integer = DirectCast(row.Cells("DOG_IN_PART_ID").Value, Integer)
            Dim PARTNER_ID As Integer = DirectCast(row.Cells("PARTNER_ID").Value, Integer)
            ' NPP is held as text here and converted back to Integer when passed to the update or
            ' insert call.
            Dim NPP As String = row.Index + 1
            If DOG_IN_PART_ID <> 0 Then
                DOGOVOR_IN_PART_UPDATE(DOG_IN_PART_ID, NPP)
            Else
                DOGOVOR_IN_PART_INSERT(PARTNER_ID, NPP)
            End If
        Next
        ' The reload loads the saved rows into the grid, including ids of inserted rows, and
        ' empties the deletion queue.
        READ_DOGOVOR_IN_PART()
    End Sub

    Private Sub gridPartners_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridPartners.CurrentCellChanged
        If Not IsNothing(gridPartners.CurrentRow) Then
            ' Up is off on the first row and Down is off on the last. With 3 rows and current
            ' index 2, Up is on and Down is off.
            btnUpPartner.Enabled = CBool(IIf(gridPartners.CurrentRow.Index = 0, False, True))
            btnDownPartner.Enabled = CBool(IIf(gridPartners.CurrentRow.Index < (gridPartners.RowCount - 1), True, False))
            btnDelPartner.Enabled = True
        Else
            btnUpPartner.Enabled = False
            btnDownPartner.Enabled = False
            btnDelPartner.Enabled = False
        End If
    End Sub

    Private Sub cmbVID_USLUG_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbVID_USLUG.SelectedIndexChanged
        'Подсказка
        If cmbVID_USLUG.SelectedIndex >= 0 Then
            ' The tooltip comes from the DS_VID_USLUG row at the same index, so the combo items
            ' must follow that table's row order.
            TTKodUsl.SetToolTip(cmbVID_USLUG, DS_VID_USLUG.Tables(0).Rows(cmbVID_USLUG.SelectedIndex).Item("NAME_USLUG").ToString)
        Else
            TTKodUsl.SetToolTip(cmbVID_USLUG, "")
        End If
    End Sub

#Region "ПЛАТЁЖНЫЕ ДОКУМЕНТЫ ДРУГИХ БАНКОВ, ПРЕДОСТАВЛЕННЫЕ КЛИЕНТОМ В ТЕЧЕНИЕ ГОДА"
    Private Sub READ_OPLATA_DOGOVOR(Optional _curDOG_NPP As Boolean = False)
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.OPLATA_DOGOVOR_SELECT", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@DOG_ID", _dog_id)
            .AddWithValue("@DOG_NPP", If(_curDOG_NPP, _dog_npp, DBNull.Value))
        End With

        Dim info As ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If info.Status <> ExecuteCommandStatus.OK Then
            Message.Error("Ошибка чтения информации платежей другого Банка.", info.Error, Me.Text)
        Else
            gridOPLATA_DOGOVOR.UpdateDataSource(info.DT)
        End If
    End Sub

    Private Sub rbOD_ForDOG_ID_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOD_ForDOG_ID.CheckedChanged
        ' The Checked test avoids a second reload from the button that loses its check.
        If rbOD_ForDOG_ID.Checked Then READ_OPLATA_DOGOVOR()
    End Sub

    Private Sub rbOD_ForDOG_NPP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbOD_ForDOG_NPP.CheckedChanged
        If rbOD_ForDOG_NPP.Checked Then READ_OPLATA_DOGOVOR(True)
    End Sub

    Private Sub gridOPLATA_DOGOVOR_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gridOPLATA_DOGOVOR.CurrentCellChanged
        ' Each button is enabled from the user's Oplata rights (Insert, Read, Delete); an empty
        ' grid then turns off Edit and Remove whatever the rights.
        btnAddOplata.Enabled = MDI.IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.Insert)
        btnEditOplata.Enabled = MDI.IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.Read)
        btnRemoveOplata.Enabled = MDI.IsAccess(MDI.MDIForm.Oplata, BCCAS.Security.User.Access.Delete)

        If gridOPLATA_DOGOVOR.RowCount = 0 Then
            btnEditOplata.Enabled = False
            btnRemoveOplata.Enabled = False
        End If
    End Sub

    Private Sub gridOPLATA_DOGOVOR_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridOPLATA_DOGOVOR.CellDoubleClick
        If gridOPLATA_DOGOVOR.CurrentRow IsNot Nothing Then
            ' Uses the row's own OPL_DOG_NPP, which in the whole-contract view can differ from
            ' _dog_npp. The reload afterwards keeps the scope currently chosen.
            Dim frm As New FrmOPLATA_DOGOVORD(Action.Edit, _resident_id, _dog_id, CInt(gridOPLATA_DOGOVOR.CurrentRow.Cells("OPL_DOG_NPP").FormattedValue), CInt(gridOPLATA_DOGOVOR.CurrentRow.Cells("OPL_ID").FormattedValue), Nothing)
            frm.ShowDialog()
            READ_OPLATA_DOGOVOR(rbOD_ForDOG_NPP.Checked)
        End If
    End Sub

    Private Sub btnEditOplata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditOplata.Click
        If gridOPLATA_DOGOVOR.CurrentRow IsNot Nothing Then
            Dim frm As New FrmOPLATA_DOGOVORD(Action.Edit, _resident_id, _dog_id, CInt(gridOPLATA_DOGOVOR.CurrentRow.Cells("OPL_DOG_NPP").FormattedValue), CInt(gridOPLATA_DOGOVOR.CurrentRow.Cells("OPL_ID").FormattedValue), Nothing)
            frm.ShowDialog()
            READ_OPLATA_DOGOVOR(rbOD_ForDOG_NPP.Checked)
        End If
    End Sub

    Private Sub btnAddOplata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddOplata.Click
        ' A new payment gets OPL_ID 0 and is seeded with the form's current contract fields,
        ' passed as an array.
        Dim frm As New FrmOPLATA_DOGOVORD(Action.Insert, _resident_id, _dog_id, _dog_npp, 0, {tbN_KONTR.Text, tbD_KONTR.Text, tbN_DOPSOGL.Text, tbD_DOPSOGL.Text, strVID_DOG, cmbKVALK.Text})
        frm.ShowDialog()
        READ_OPLATA_DOGOVOR(rbOD_ForDOG_NPP.Checked)
    End Sub

    Private Sub btnRemoveOplata_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveOplata.Click
        If gridOPLATA_DOGOVOR.CurrentRow IsNot Nothing Then
            ' Deletion goes ahead unless the answer is exactly No.
            If Message.Question("Платёж будет удалён без возможности восстановления.",
                                "Вы уверены, что хотите удалить платёж?",
                                "Удаление платежа", True) <> System.Windows.Forms.DialogResult.No Then
                ' Called on the FrmOPLATA_DOGOVORD type without opening that form, using the
                ' selected row's OPL_DOG_NPP and OPL_ID.
                FrmOPLATA_DOGOVORD.DeleteOplataDogovor(_resident_id, _dog_id, CInt(gridOPLATA_DOGOVOR.CurrentRow.Cells("OPL_DOG_NPP").FormattedValue), CInt(gridOPLATA_DOGOVOR.CurrentRow.Cells("OPL_ID").FormattedValue), True)

                READ_OPLATA_DOGOVOR(rbOD_ForDOG_NPP.Checked)
            End If
        End If
    End Sub
#End Region
End Class
