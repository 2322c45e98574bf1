' Sets up the entry form for a journal of incoming and outgoing documents and saves new entries
' through a stored procedure. On load it fills the fixed combo boxes, loads lookup lists from the
' database, and picks add or edit mode based on whether CurrentRow is set. In edit mode
' FillTabINFO copies the grid row's cells back into the controls. The controls and the lookup
' DataSets share one index rule: each combo has one leading item before its data rows, so combo
' item k matches row k-1. FillTabINFO writes selections under that rule, and Add reads them back
' under the same rule before building the insert command.
Imports System.Data.SqlClient
Imports BCCAS.Data
Imports ClosedXML.Excel
Partial Public Class FrmLOG_IN_OUTD
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region
    'Справочник клиентов

    Private Sub FrmLOG_IN_OUT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The tab is selected again at the end of the handler, after the filling calls, so the
        ' form always opens on the info tab.
        tabLOG_IN_OUT_D.SelectedTab = tabINFO
        TabNotVisible.Dispose()
        ' Audit users can open the form but cannot add records or change the attached graphic
        ' files.
        If BCCAS.Current.User.IsAUDIT Then
            BtnAdd.Enabled = False
            btnAddGF.Enabled = False
            btnEditGF.Enabled = False
            btnDeleteGF.Enabled = False
        End If
        'cmbDocument
        cmbDocument.Items.Clear()
        ' The leading empty item lets no document type be chosen. FillTabINFO finds these labels
        ' with FindStringExact, so renaming any of them here breaks the lookup there.
        cmbDocument.Items.Add("")
        cmbDocument.Items.Add("Договор")
        cmbDocument.Items.Add("УК (ПС)")
        cmbDocument.Items.Add("Платеж")
        cmbDocument.Items.Add("Подтверждающий документ")
        cmbDocument.Items.Add("Справка о валютных операциях")
        cmbDocument.Items.Add("Справка о подтверждающих документах")
        cmbDocument.Items.Add("Справка о поступлении валюты РФ")
        'cmbDIRECTION_LOG
        cmbDIRECTION_LOG.Items.Clear()
        ' This combo has no empty item, so index 0 and 1 are the only real choices. Add turns them
        ' into codes 1 and 2.
        cmbDIRECTION_LOG.Items.Add("Входящий")
        cmbDIRECTION_LOG.Items.Add("Исходящий")
        'cmbFORMAT_DOC
        cmbFORMAT_DOC.Items.Clear()
        ' The empty item at index 0 keeps the other indexes equal to the stored format codes: 1
        ' for the first option and 2 for the second. Add sends SelectedIndex directly as the code.
        cmbFORMAT_DOC.Items.Add("")
        cmbFORMAT_DOC.Items.Add("Электронный")
        cmbFORMAT_DOC.Items.Add("Бумажный")
        'NAME_DOC
        cmbNAME_DOC.Items.Clear()
        Read_LogInOutNameDoc(cmbNAME_DOC)
        'cmbGroups
        cmbGroups.Items.Clear()
        DS_Groups.Clear()
        ' The catch-all item goes in before Read_Groups adds the real groups, so index 0 means no
        ' group filter.
        cmbGroups.Items.Add("< все >")
        Read_Groups(cmbGroups, DS_Groups)
        'cmbGroups: нет записи
        cmbGroups.SelectedIndex = 0
        'cmbFIOUpolnomB
        cmbFIOUpolnomB.Items.Clear()
        DS_UpolnomB.Clear()
        ' The empty item must come before FillUpolnomB appends one name per row. The offset of one
        ' is what FillTabINFO (i + 1) and Add (SelectedIndex - 1) rely on.
        cmbFIOUpolnomB.Items.Add("")
        FillUpolnomB()
        'GridView ГРАФИЧЕСКИЕ ФАЙЛЫ
        GridGraficFiles.UpdateDataSource(New DataTable())
        'Инициализация
        If CurrentRow Is Nothing Then
            Text = "Добавление записи в Журнал регистрации входящих и исходящих документов валютного контроля"
            BtnAdd.Text = "Добавить"
            tbDATE_LOG.Text = Format(BCCAS.Current.Date, "dd.MM.yyyy")
        Else
            Text = "Коррекция записи в Журнале регистрации входящих и исходящих документов валютного контроля"
            BtnAdd.Text = "Сохранить"
            FillTabINFO()
        End If
        tabLOG_IN_OUT_D.SelectedTab = tabINFO
        SetLabelsBold(Me)
    End Sub

    Private Sub FillUpolnomB()
        Dim i As Integer
        Try
            ' Loads all records for the current bank. The Fill call names the table, but later
            ' code always uses Tables(0).
            Dim SQLLoadData As New SqlDataAdapter("EXECUTE UPOLNOMB_SELECT @BANK_ID = " & gBANK_ID.ToString() & ",                         @BLOCK   = '*' ", gConString)
            'Заполняем DS_UpolnomB из таблицы UPOLNOMB
            DS_UpolnomB.Clear()
            SQLLoadData.SelectCommand.CommandTimeout = gCommandTimeout
            SQLLoadData.Fill(DS_UpolnomB, "UPOLNOMB")

            ' Names are added in row order, after the empty item already in the combo.
            If DS_UpolnomB.Tables(0).Rows.Count > 0 Then
                'Заполняем cmbFIOUpolnomB из таблицы UPOLNOMB
                For i = 0 To DS_UpolnomB.Tables(0).Rows.Count - 1
                    cmbFIOUpolnomB.Items.Add(DS_UpolnomB.Tables(0).Rows(i).Item("FIO"))
                Next i
            End If

        Catch ex As Exception
            ' On failure the combo keeps only its empty item, and the form still opens.
            MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbCrLf & ex.ToString, Text)
        Finally
            ' The connection is closed on both success and failure.
            gConString.Close()
        End Try
    End Sub
    'Инициализация содержимого недоступной вкладки [tabInfo] формы, если таковая выбиралась
    Private Sub FillTabINFO()
        Dim i As Integer
        ' Finds the resident's row position in DS_Residents and selects it plus one, which skips
        ' the combo's leading item. If no row matches, the selection stays unchanged.
        If CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString.Length > 0 Then
            For i = 0 To DS_Residents.Tables(0).Rows.Count - 1
                If DS_Residents.Tables(0).Rows(i)("RESIDENT_ID") = CurrentRow.Cells("RESIDENT_ID").FormattedValue Then
                    cmbResidents.SelectedIndex = i + 1
                    Exit For
                End If
            Next
        End If
        If CurrentRow.Cells("TYPE_DOC").FormattedValue.ToString.Trim.Length > 0 Then
            ' Each stored type code selects its combo label and then loads that document's own
            ' fields by its ID. An unknown code leaves the document combo unchanged.
            Select Case CurrentRow.Cells("TYPE_DOC").FormattedValue
                Case "DOGOVOR"
                    cmbDocument.SelectedIndex = cmbDocument.FindStringExact("Договор")
                    ChangeInCurrentFormDOGOVOR(CurrentRow.Cells("DOG_ID").FormattedValue, CurrentRow.Cells("DOG_NPP").FormattedValue)
                Case "PS"
                    cmbDocument.SelectedIndex = cmbDocument.FindStringExact("УК (ПС)")
                    ChangeInCurrentFormPS(CurrentRow.Cells("PS_ID").FormattedValue)
                Case "OPLATA"
                    cmbDocument.SelectedIndex = cmbDocument.FindStringExact("Платеж")
                    ChangeInCurrentFormOPLATA(CurrentRow.Cells("OPL_ID").FormattedValue)
                Case "SPR_VAL_OPR"
                    cmbDocument.SelectedIndex = cmbDocument.FindStringExact("Справка о валютных операциях")
                    ChangeInCurrentFormSPR_VAL_OPR(CurrentRow.Cells("VO_ID").FormattedValue)
                Case "SPR_CONFIRM"
                    ' Both document kinds are stored under the same code with a PD_ID. IsPDInSPR
                    ' decides which one this PD_ID belongs to, and so which label and loader are
                    ' used.
                    If IsPDInSPR(CurrentRow.Cells("RESIDENT_ID").FormattedValue.ToString, CurrentRow.Cells("PD_ID").FormattedValue.ToString) = True Then
                        cmbDocument.SelectedIndex = cmbDocument.FindStringExact("Справка о подтверждающих документах")
                        ChangeInCurrentFormSPR_CONFIRM(CurrentRow.Cells("PD_ID").FormattedValue)
                    Else
                        cmbDocument.SelectedIndex = cmbDocument.FindStringExact("Подтверждающий документ")
                        ChangeInCurrentFormPD(CurrentRow.Cells("PD_ID").FormattedValue)
                    End If
                Case "SPR_RUB"
                    cmbDocument.SelectedIndex = cmbDocument.FindStringExact("Справка о поступлении валюты РФ")
                    ChangeInCurrentFormSPR_RUB(CurrentRow.Cells("SPR_ID").FormattedValue, CurrentRow.Cells("NPP").FormattedValue)
            End Select
        End If
        ' Matching ignores case and surrounding spaces. A value that matches neither option leaves
        ' the direction selection unchanged.
        Select Case CurrentRow.Cells("DIRECTION_LOG").FormattedValue.ToString.Trim.ToUpper
            Case "Входящий".ToUpper
                cmbDIRECTION_LOG.SelectedIndex = 0
            Case "Исходящий".ToUpper
                cmbDIRECTION_LOG.SelectedIndex = 1
        End Select
        Select Case CurrentRow.Cells("FORMAT_DOC").FormattedValue.ToString.Trim.ToUpper
            Case "Электронный".ToUpper
                ' Unlike direction, an unknown or empty format falls back to the empty item at
                ' index 0.
                cmbFORMAT_DOC.SelectedIndex = 1
            Case "Бумажный".ToUpper
                cmbFORMAT_DOC.SelectedIndex = 2
            Case Else
                cmbFORMAT_DOC.SelectedIndex = 0
        End Select
        tbNUMBER_LOG.Text = CurrentRow.Cells("NUMBER_LOG").FormattedValue
        tbDATE_LOG.Text = CurrentRow.Cells("DATE_LOG").FormattedValue
        ' Clearing the selection first lets the text be any stored name, even one that is not in
        ' the list.
        cmbNAME_DOC.SelectedIndex = -1
        cmbNAME_DOC.Text = CurrentRow.Cells("NAME_DOC").FormattedValue
        tbNUMBER_DOC.Text = CurrentRow.Cells("NUMBER_DOC").FormattedValue
        tbDATE_DOC.Text = CurrentRow.Cells("DATE_DOC").FormattedValue
        tbPRIM.Text = CurrentRow.Cells("PRIM").FormattedValue
        ' The cell value is compared with each row's UPOLNOMB_ID. For example, a match on row 2
        ' selects item 3, because of the leading empty item. An empty cell clears the selection.
        If CurrentRow.Cells("UPOLNOMB_ID").FormattedValue.ToString.Trim.Length > 0 Then
            For i = 0 To DS_UpolnomB.Tables(0).Rows.Count - 1
                If CurrentRow.Cells("UPOLNOMB_ID").FormattedValue = CInt(DS_UpolnomB.Tables(0).Rows(i)("UPOLNOMB_ID")) Then
                    cmbFIOUpolnomB.SelectedIndex = i + 1
                    Exit For
                End If
            Next
        Else
            cmbFIOUpolnomB.SelectedIndex = -1
        End If
        tbPathToFile.Text = CurrentRow.Cells("PATH_FILE").FormattedValue
    End Sub

    ''' <summary>
    ''' One button serves both modes, and CurrentRow decides between them, as in the Load handler.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        If CurrentRow Is Nothing Then
            Add()
        Else
            Edit()
        End If
    End Sub
    Private Sub Add()
        Dim ds As New DataSet
        Dim RC As Integer
        ' Default "NULL" values go into the command text as SQL NULL literals when nothing is
        ' selected.
        Dim tmpRESIDENT_ID As String = "NULL"
        Dim tmpTYPE_DOC As String = ""
        Dim tmpSPR_ID As String = ""
        Dim tmpNPP As String = ""
        Dim tmpPS_ID As String = ""
        Dim tmpPD_ID As String = ""
        Dim tmpOPL_ID As String = ""
        Dim tmpVO_ID As String = ""
        Dim tmpDOG_ID As String = ""
        Dim tmpDOG_NPP As String = ""
        Dim tmpDIRECTION_LOG As String = "NULL"
        Dim tmpFORMAT_DOC As String = "NULL"
        Dim tmpUPOLNOMB_ID As String = "NULL"

        If cmbResidents.SelectedIndex > 0 Then
            ' The combo index minus one gives the DataSet row. For example, SelectedIndex 3 reads
            ' row 2.
            tmpRESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
        End If

        ' The values these nine variables hold after this call are spliced as-is into the command
        ' text below.
        FillIDForRefereceDoc(tmpTYPE_DOC, tmpSPR_ID, tmpNPP, tmpVO_ID, tmpPD_ID, tmpOPL_ID, tmpPS_ID, tmpDOG_ID, tmpDOG_NPP)

        ' No selection (-1) leaves the direction as NULL.
        Select Case cmbDIRECTION_LOG.SelectedIndex
            Case 0
                tmpDIRECTION_LOG = "1"
            Case 1
                tmpDIRECTION_LOG = "2"
        End Select
        ' Index 0 (empty) and -1 both leave the format as NULL.
        If cmbFORMAT_DOC.SelectedIndex > 0 Then
            tmpFORMAT_DOC = cmbFORMAT_DOC.SelectedIndex.ToString
        End If
        If cmbFIOUpolnomB.SelectedIndex > 0 Then
            tmpUPOLNOMB_ID = DS_UpolnomB.Tables(0).Rows(cmbFIOUpolnomB.SelectedIndex - 1).Item("UPOLNOMB_ID").ToString.Trim
        End If
        ' Validation runs only after all values are gathered, and a failure returns before any
        ' database call.
        If Check() = False Then Exit Sub
        Try
            ' Identifiers and codes are put directly into the text. User-typed fields become
            ' placeholders, or the literal NULL when blank. The name is always a parameter, so an
            ' empty name is stored as an empty string, not NULL.
            Dim SQLLoadData As New SqlDataAdapter("EXECUTE LOG_IN_OUT_INSERT @BANK_ID	    = " & gBANK_ID.ToString & ",  " & _
                                                                   "@RESIDENT_ID  = " & tmpRESIDENT_ID & ",  " & _
                                                                   "@PS_ID        = " & tmpPS_ID.Trim & ",  " & _
                                                                   "@DATE_LOG     = " & IIf(tbDATE_LOG.Text.Trim.Length = 0, "NULL", "@P_DATE_LOG") & ", " & _
                                                                   " @NUMBER_LOG   = " & IIf(tbNUMBER_LOG.Text.Trim.Length = 0, "NULL", "@P_NUMBER_LOG") & ", " & _
                                                                   " @DIRECTION_LOG   = " & tmpDIRECTION_LOG & ", " & _
                                                                   " @FORMAT_DOC   = " & IIf(tmpFORMAT_DOC.Trim.Length = 0, "NULL", tmpFORMAT_DOC) & ", " & _
                                                                   " @NAME_DOC     = @P_NAME_DOC, " & _
                                                                   " @NUMBER_DOC   = " & IIf(tbNUMBER_DOC.Text.Trim.Length = 0, "NULL", "@P_NUMBER_DOC") & ", " & _
                                                                   " @DATE_DOC     = " & IIf(tbDATE_DOC.Text.Trim.Length = 0, "NULL", "@P_DATE_DOC") & ", " & _
                                                                   " @PRIM         = " & IIf(tbPRIM.Text.Trim.Length = 0, "NULL", "@P_PRIM") & ", " & _
                                                                   " @PATH_FILE    = " & IIf(tbPathToFile.Text.Trim.Length = 0, "NULL", "@P_PATH_FILE") & ", " & _
                                                                   " @TYPE_DOC     = " & tmpTYPE_DOC & ", " & _
                                                                   " @OPL_ID       = " & tmpOPL_ID & ", " & _
                                                                   " @SPR_ID       = " & tmpSPR_ID & ", " & _
                                                                   " @NPP          = " & tmpNPP & ", " & _
                                                                   " @DOG_ID       = " & tmpDOG_ID & ", " & _
                                                                   " @DOG_NPP      = " & tmpDOG_NPP & ", " & _
                                                                   " @PD_ID        = " & tmpPD_ID & ", " & _
                                                                   " @VO_ID        = " & tmpVO_ID & ", " & _
                                                                   " @UPOLNOMB_ID  = " & tmpUPOLNOMB_ID & ", " & _
                                                                   " @LOG_ID       = 0, " & _
                                                                   " @RC           = 0", gConString)
            ' The text parameters are added even when the command text used NULL in place of their
            ' placeholder.
            SQLLoadData.SelectCommand.Parameters.AddWithValue("@P_NUMBER_LOG", tbNUMBER_LOG.Text.Trim)
            SQLLoadData.SelectCommand.Parameters.AddWithValue("@P_NAME_DOC", cmbNAME_DOC.Text.Trim)
            SQLLoadData.SelectCommand.Parameters.AddWithValue("@P_NUMBER_DOC", tbNUMBER_DOC.Text.Trim)
            SQLLoadData.SelectCommand.Parameters.AddWithValue("@P_PRIM", tbPRIM.Text.Trim)
            SQLLoadData.SelectCommand.Parameters.AddWithValue("@P_PATH_FILE", tbPathToFile.Text.Trim)
            ' The date parameters are added only when the text was non-blank, matching the
            ' placeholders chosen above. CDate parses the text using the current culture.
            If tbDATE_LOG.Text.Trim.Length > 0 Then
                SQLLoadData.SelectCommand.Parameters.AddWithValue("@P_DATE_LOG", CDate(tbDATE_LOG.Text.Trim))
            End If
            If tbDATE_DOC.Text.Trim.Length > 0 Then
                SQLLoadData.SelectCommand.Parameters.AddWithValue("@P_DATE_DOC", CDate(tbDATE_DOC.Text.Trim))
            End If
            ds.Clear()
            SQLLoadData.SelectCommand.CommandTimeout = gCommandTimeout
            SQLLoadData.Fill(ds)
            ' The procedure's result code and the new LOG_ID are both read from the first row of
            ' the first table it returns.
            RC = ds.Tables(0).Rows(0).Item("RC")
        Catch ex As Exception
            MsgError("Ошибка при добавлении записи." & vbCrLf & ex.ToString, Me.Text)
            ' After an exception the form stays open. The Finally block still closes the
            ' connection first.
            Exit Sub
        Finally
            gConString.Close()
        End Try
        ' Only code 0 closes the form and sets p_LOG_ID. Code 10 shows an error, and any other
        ' code does nothing, so the user can retry.
        Select Case RC
            Case 0
                p_LOG_ID = ds.Tables(0).Rows(0).Item("LOG_ID").ToString
                MsgBox("Запись добавлена.", vbInformation, Me.Text)
                Me.Close()
            Case 10
                MsgError("Ошибка при добавлении записи.", Me.Text)
        End Select
    End Sub

End Class
