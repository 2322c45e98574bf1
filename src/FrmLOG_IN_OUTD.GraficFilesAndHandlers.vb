' Manages the electronic file copies shown on this form. It loads the copies for the selected
' resident and the chosen reference document, lets the user add, edit or delete them, and can
' attach a pending file path once a resident is picked. The group and resident combos carry a
' blank placeholder at index 0, so every dataset lookup uses SelectedIndex - 1. Changing the group
' refills the residents, changing the resident resets the reference document, and opening the
' files tab reloads or clears GridGraficFiles. The remaining handlers move focus on Enter, filter
' and format the date boxes, and open a month picker.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports BCCAS
Imports ClosedXML
Imports System.IO
Imports System.Web
Imports BCCAS.Message
Partial Public Class FrmLOG_IN_OUTD
    Inherits System.Windows.Forms.Form

#Region " Fields"

#End Region

#Region " Grafic Files "

    ''' <summary>
    ''' Loads GridGraficFiles for the selected resident through GRAFIC_FILES_SELECT_181I, then
    ''' enables Edit and Delete only when the refreshed grid has a current row. The
    ''' reference-document IDs come back as SQL-style literal text, which LiteralToParameterValue
    ''' turns into parameter values. The tab handler calls this only when the resident combo text is
    ''' not blank. Any exception is shown through MsgError, and the grid is not rebound.
    ''' </summary>
    Private Sub FillGridGRAFIC_FILES()
        Dim Value_Temp As String = ""

        Dim TYPE_DOC As String = ""
        Dim SPR_RUB_ID As String = ""
        Dim SPR_RUB_NPP As String = ""
        Dim OPL_ID As String = ""
        Dim PS_ID As String = ""
        Dim DOG_ID As String = ""
        Dim DOG_NPP As String = ""
        Dim PD_ID As String = ""
        Dim VO_ID As String = ""
        Try

            ' The nine locals start empty and are passed to FillIDForRefereceDoc before any of
            ' them is read. Afterwards they are treated as SQL-style literals such as NULL or
            ' quoted text.
            FillIDForRefereceDoc(TYPE_DOC, SPR_RUB_ID, SPR_RUB_NPP, VO_ID, PD_ID, OPL_ID, PS_ID, DOG_ID, DOG_NPP)

            ' A NULL document type is replaced by the quoted literal 'RESIDENTS'.
            ' LiteralToParameterValue then unquotes it, so the procedure receives RESIDENTS rather
            ' than DBNull.
            If (TYPE_DOC = "NULL") Then
                TYPE_DOC = "'RESIDENTS'"
            End If

            ' Index 0 of cmbResidents is the blank placeholder added in FillResidents, so combo
            ' item n maps to dataset row n - 1. For example, SelectedIndex 3 reads row 2.
            Value_Temp = DS_Residents.Tables(0). _
                Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim()

            Dim DataTable_Temp As New DataTable
            ' Every value goes through a named parameter instead of being concatenated into the
            ' EXECUTE text, so quotes inside an ID stay data and do not change the statement.
            Dim DataAdapter_Temp As New SqlDataAdapter( _
                "EXECUTE GRAFIC_FILES_SELECT_181I " + _
               " @TYPE_DOC     = @TYPE_DOC, " + _
               " @PS_ID        = @PS_ID, " + _
               " @OPL_ID       = @OPL_ID, " + _
               " @SPR_RUB_ID   = @SPR_RUB_ID, " + _
               " @SPR_RUB_NPP  = @SPR_RUB_NPP, " + _
               " @DOG_ID       = @DOG_ID, " + _
               " @DOG_NPP      = @DOG_NPP, " + _
               " @PD_ID        = @PD_ID, " + _
               " @VO_ID        = @VO_ID, " + _
               " @BANK_ID      = @BANK_ID, " + _
               "@RESIDENT_ID  = @RESIDENT_ID", _
                gConString)
            ' Each reference ID is converted from literal form: NULL or empty becomes DBNull, and
            ' 'abc' becomes abc.
            DataAdapter_Temp.SelectCommand.Parameters.AddWithValue("@TYPE_DOC", LiteralToParameterValue(TYPE_DOC))
            DataAdapter_Temp.SelectCommand.Parameters.AddWithValue("@PS_ID", LiteralToParameterValue(PS_ID))
            DataAdapter_Temp.SelectCommand.Parameters.AddWithValue("@OPL_ID", LiteralToParameterValue(OPL_ID))
            DataAdapter_Temp.SelectCommand.Parameters.AddWithValue("@SPR_RUB_ID", LiteralToParameterValue(SPR_RUB_ID))
            DataAdapter_Temp.SelectCommand.Parameters.AddWithValue("@SPR_RUB_NPP", LiteralToParameterValue(SPR_RUB_NPP))
            DataAdapter_Temp.SelectCommand.Parameters.AddWithValue("@DOG_ID", LiteralToParameterValue(DOG_ID))
            DataAdapter_Temp.SelectCommand.Parameters.AddWithValue("@DOG_NPP", LiteralToParameterValue(DOG_NPP))
            DataAdapter_Temp.SelectCommand.Parameters.AddWithValue("@PD_ID", LiteralToParameterValue(PD_ID))
            DataAdapter_Temp.SelectCommand.Parameters.AddWithValue("@VO_ID", LiteralToParameterValue(VO_ID))
            ' The bank and resident values are passed directly, without literal conversion.
            DataAdapter_Temp.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            DataAdapter_Temp.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", Value_Temp)
            DataAdapter_Temp.SelectCommand.CommandTimeout = gCommandTimeout

            ' Fill opens gConString itself when it is closed. The Finally block closes it again,
            ' so the shared connection is left closed even after an error.
            DataAdapter_Temp.Fill(DataTable_Temp)
            GridGraficFiles.UpdateDataSource(DataTable_Temp)

            ' Edit and Delete read cells of CurrentRow directly, so both are enabled only when the
            ' refilled grid has a row selected; an empty result disables both.
            If GridGraficFiles.CurrentRow IsNot Nothing Then
                btnDeleteGF.Enabled = True
                btnEditGF.Enabled = True
            Else
                btnDeleteGF.Enabled = False
                btnEditGF.Enabled = False
            End If
        Catch Exc As Exception
            MsgError("Ошибка при чтении Списка электронных копий." + Chr(13) + Chr(10) + Exc.Message.ToString, Me.Text)
        Finally
            gConString.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Converts a literal written in T-SQL form into a value for a typed parameter. Empty text,
    ''' whitespace or NULL in any letter case yields DBNull.Value. A leading N before a quoted
    ''' string is dropped, then the surrounding single quotes are removed and doubled quotes
    ''' collapse to one. Worked example: N'O''Neil' becomes 'O''Neil' and then O'Neil. Unquoted text
    ''' such as 42 is returned trimmed as a string.
    ''' </summary>
    Private Shared Function LiteralToParameterValue(ByVal Literal As String) As Object
        Dim Text As String = If(Literal, "").Trim()
        If Text.Length = 0 OrElse String.Equals(Text, "NULL", StringComparison.OrdinalIgnoreCase) Then
            Return DBNull.Value
        End If
        ' The minimum length of 3 requires N plus two quote characters before the N is stripped,
        ' so a bare N' is returned unchanged.
        If Text.Length >= 3 AndAlso Text.StartsWith("N'", StringComparison.OrdinalIgnoreCase) AndAlso Text.EndsWith("'") Then
            Text = Text.Substring(1)
        End If
        ' A length of 2 accepts '' and returns an empty string, not DBNull, because the NULL test
        ' above has already passed.
        If Text.Length >= 2 AndAlso Text.StartsWith("'") AndAlso Text.EndsWith("'") Then
            Return Text.Substring(1, Text.Length - 2).Replace("''", "'")
        End If
        Return Text
    End Function

#End Region

    ''' <summary>
    ''' Re-selects the current row on every repaint so the whole row stays highlighted in GridDoc. A
    ''' CurrentRowIndex of -1 means no row and is skipped.
    ''' </summary>
    Private Sub GridDoc_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GridDoc.Paint
        If Me.GridDoc.CurrentRowIndex >= 0 Then
            Me.GridDoc.Select(Me.GridDoc.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Enter is consumed and focus moves forward to the next tab-stop control, searching nested
    ''' containers and wrapping at the end. The other KeyDown handlers below repeat this pattern.
    ''' </summary>
    Private Sub tbDATE_DEF_VIOLATION_KeyDown(ByVal sender As System.Object, _
                                             ByVal e As System.Windows.Forms.KeyEventArgs) _
                                             Handles tbDATE_LOG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_DEF_VIOLATION_LostFocus(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) _
                                               Handles tbDATE_LOG.LostFocus
        ' FormatInputDate normalises the text when the box loses focus, after FiltrInputDate has
        ' screened each change in TextChanged.
        FormatInputDate(tbDATE_LOG, True)

    End Sub

    Private Sub tbDATE_DEF_VIOLATION_TextChanged(ByVal sender As System.Object, _
                                                 ByVal e As System.EventArgs) _
                                                 Handles tbDATE_LOG.TextChanged
        FiltrInputDate(tbDATE_LOG)  ' Filter's for Char's
    End Sub

    Private Sub tbPRIM_KeyDown(ByVal sender As System.Object, _
                               ByVal e As System.Windows.Forms.KeyEventArgs) _
                               Handles tbPRIM.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' tbDATE_DOC uses the same pair as tbDATE_LOG: it filters on every change and formats when it
    ''' loses focus.
    ''' </summary>
    Private Sub tbD_KONTR_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_DOC.TextChanged
        FiltrInputDate(tbDATE_DOC)  ' Filter's for Char's
    End Sub

    Private Sub tbD_KONTR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_DOC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbD_KONTR_LostFocus(ByVal sender As System.Object, _
                                    ByVal e As System.EventArgs) Handles tbDATE_DOC.LostFocus
        FormatInputDate(tbDATE_DOC, True)
    End Sub

    Private Sub tbN_KONTR_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUMBER_DOC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Opens FrmMonth seeded with the current date text. The box keeps its old value whenever the
    ''' dialog's sDate comes back empty after trimming.
    ''' </summary>
    Private Sub btnMonth_DATE_DEF_VIOLATION_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_DATE_DEF_VIOLATION.Click
        Dim sDate As String = tbDATE_LOG.Text.Trim
        Dim Mth As New FrmMonth(sDate, False)
        Mth.ShowDialog()
        tbDATE_LOG.Text = IIf(Mth.sDate.Trim.Length > 0, Mth.sDate.Trim, tbDATE_LOG.Text)
    End Sub

    Private Sub btnMonth_D_KONTR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMonth_D_KONTR.Click
        Dim sDate As String = tbDATE_DOC.Text.Trim
        Dim Mth As New FrmMonth(sDate, False)
        Mth.ShowDialog()
        tbDATE_DOC.Text = IIf(Mth.sDate.Trim.Length > 0, Mth.sDate.Trim, tbDATE_DOC.Text)
    End Sub

#Region " Grid_DOC_Filling "

    ''' <summary>
    ''' Dispatches on the visible caption of the chosen document type, compared in upper case, to
    ''' the fill method for that kind of document. The first match runs and exits. Any caption not
    ''' in the list clears GridDoc and the number and date boxes.
    ''' </summary>
    Private Sub cmbDocument_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDocument.SelectedIndexChanged
        Dim Value_Temp As String

        Value_Temp = Me.cmbDocument.Text.Trim.ToUpper

        If Value_Temp = "Договор".ToUpper Then
            FillGridForDOGOVOR()
            Exit Sub
        End If

        If Value_Temp = "УК (ПС)".ToUpper Then
            FillGridForPS()
            Exit Sub
        End If

        If Value_Temp = "Платеж".ToUpper Then
            FillGridForOplata()
            Exit Sub
        End If


        If Value_Temp = "Подтверждающий документ".ToUpper Then
            FillGridForPD()
            Exit Sub
        End If


        If Value_Temp = "Справка о валютных операциях".ToUpper Then
            FillGridForSPR_VAL_OPR()
            Exit Sub
        End If


        If Value_Temp = "Справка о подтверждающих документах".ToUpper Then
            FillGridForSPR_CONFIRM()
            Exit Sub
        End If


        If Value_Temp = "Справка о поступлении валюты РФ".ToUpper Then
            FillGridForSPR_RUB()
            Exit Sub
        End If

        ClearGridDoc()
        ClearRekv()

    End Sub

    Private Sub ClearRekv()
        Me.tbNUMBER_DOC.Text = ""
        Me.tbDATE_DOC.Text = ""
    End Sub

    ''' <summary>
    ''' Clearing the table styles as well as the data source lets the next fill method apply its own
    ''' column layout. GridCount is reset to match the empty grid.
    ''' </summary>
    Private Sub ClearGridDoc()
        Me.GridDoc.TableStyles.Clear()
        Me.GridDoc.DataSource = Nothing
        GridCount = 0
    End Sub

    ''' <summary>
    ''' Clears the files list by binding an empty DataTable through UpdateDataSource.
    ''' </summary>
    Private Sub ClearGridGraficFiles()
        GridGraficFiles.UpdateDataSource(New DataTable)
    End Sub

#End Region


#Region " Groups "

    Private Sub cmbGroups_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbGroups.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbGroups_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGroups.SelectedIndexChanged
        FillResidents()
    End Sub

    ''' <summary>
    ''' Reloads cmbResidents for the chosen group. GROUP_ID stays -1 when the group placeholder at
    ''' index 0 is selected; otherwise it is read from DS_Groups row SelectedIndex - 1. A blank item
    ''' goes in first so residents start at index 1, which matches the minus-one offset used
    ''' elsewhere. A non-zero result from Read_Residents empties the combo, placeholder included,
    ''' and disables the find button.
    ''' </summary>
    Private Sub FillResidents()
        Dim GROUP_ID As Integer = -1
        If cmbGroups.SelectedIndex > 0 Then
            GROUP_ID = DS_Groups.Tables(0).Rows(cmbGroups.SelectedIndex - 1).Item("GROUP_ID")
        End If

        cmbResidents.Items.Clear()
        cmbResidents.Items.Add(" ")

        ' DS_Residents is cleared before reloading so its row indexes line up with the new combo
        ' items.
        DS_Residents.Clear()
        If Read_Residents(cmbResidents, DS_Residents, True, GROUP_ID) <> 0 Then
            cmbResidents.Items.Clear()
            btnFindResident.Enabled = False
            Exit Sub
        End If

        ' Selecting the placeholder raises the resident SelectedIndexChanged handler, which resets
        ' the document choice and disables gbDocForReference.
        cmbResidents.SelectedIndex = 0
        btnFindResident.Enabled = True
    End Sub

#End Region

    Private Sub rbtnNoInDB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnNoInDB.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub rbtnInDB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rbtnInDB.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbDIRECTION_LOG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDIRECTION_LOG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbFORMAT_DOC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFORMAT_DOC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbNUMBER_LOG_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUMBER_LOG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbNAME_DOC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbNAME_DOC.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter here jumps straight to cmbGroups instead of following the tab order.
    ''' </summary>
    Private Sub cmbFIOUpolnomB_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbFIOUpolnomB.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Me.cmbGroups.Focus()
        End If
    End Sub

    Private Sub btnFindG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindG.Click
        FindInCmb(cmbGroups, False, False, "", Nothing)
    End Sub

    Private Sub cmbFIOUpolnomB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFIOUpolnomB.SelectedIndexChanged

    End Sub

    Private Sub btnFindResident_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindResident.Click
        FindInCmb(cmbResidents, True, True, "RESIDENT", Nothing)
    End Sub

    Private Sub cmbDocument_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbDocument.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub


    ''' <summary>
    ''' Swallows the Enter character itself, after KeyDown has already moved focus. The cmbResidents
    ''' and form-level KeyPress handlers do the same.
    ''' </summary>
    Private Sub cmbDocument_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbDocument.KeyPress
        If (e.KeyChar = Chr(13)) Then
            e.Handled = True
        End If
    End Sub


    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The find button is enabled only when the combo holds entries beyond the placeholder. The
    ''' reference-document combo is reset to its first item in both branches. The reference group
    ''' box is usable only once a resident above index 0 is chosen.
    ''' </summary>
    Private Sub cmbResident_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbResidents.SelectedIndexChanged
        If cmbResidents.Items.Count > 1 Then
            btnFindResident.Enabled = True
        Else
            btnFindResident.Enabled = False
        End If

        If (Me.cmbResidents.SelectedIndex > 0) Then
            Me.cmbDocument.SelectedIndex = 0
            Me.gbDocForReference.Enabled = True
        Else
            Me.cmbDocument.SelectedIndex = 0
            Me.gbDocForReference.Enabled = False
        End If
    End Sub

    Private Sub cmbResident_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbResidents.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectNextControl(DirectCast(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub cmbResident_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbResidents.KeyPress
        If (e.KeyChar = Chr(13)) Then
            e.Handled = True
        End If
    End Sub

    Private Sub FrmLOG_IN_OUT_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If (e.KeyChar = Chr(13)) Then
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the files tab is activated. With a resident named, the files list is usable
    ''' and the path box is disabled; without one, the path box is the only input and the list is
    ''' cleared. Disabling gbPathToFile here can raise gbPathToFile_EnabledChanged before
    ''' FillGridGRAFIC_FILES, so a pending path may already be inserted when the grid loads.
    ''' </summary>
    Private Sub tabLOG_IN_OUT_D_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabLOG_IN_OUT_D.SelectedIndexChanged
        If Me.tabLOG_IN_OUT_D.SelectedTab Is Me.tabGRAFIC_FILES Then
            If cmbResidents.Text.Trim.Length > 0 Then
                gbGrafic_Files.Enabled = True
                gbPathToFile.Enabled = False
            Else
                gbGrafic_Files.Enabled = False
                gbPathToFile.Enabled = True
            End If

            If cmbResidents.Text.Trim.Length > 0 Then
                FillGridGRAFIC_FILES()
            Else
                ClearGridGraficFiles()
            End If
        End If
    End Sub


    ''' <summary>
    ''' The previous path seeds both the starting folder and the file name, so the dialog reopens
    ''' where the last file was picked. Any result other than OK leaves tbPathToFile unchanged.
    ''' </summary>
    Private Sub BtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFind.Click
        If tbPathToFile.Text.Trim.Length > 0 Then
            dlgOpenFile.InitialDirectory = IO.Path.GetDirectoryName(tbPathToFile.Text)
        End If

        dlgOpenFile.FileName = tbPathToFile.Text
        dlgOpenFile.Filter = _
        "Image Format (*.BMP;*.JPG;*.JPEG;*.JPE;*.GIF;*.TIF;*.PSD)|*.BMP;*.JPG;*.JPEG;*.JPE;*.GIF;*.TIF;*.PSD|" + _
        "Adobe Acrobat (*.PDF)|*.PDF|" + _
        "Microsoft Word (*.DOC)|*.DOC|" + _
        "Microsoft Excel (*.XLS)|*.XLS|" + _
        "Text Format (*.TXT;*.RTF;*.XML)|*.TXT;*.RTF;*.XML|" + _
        "All files (*.*)|*.*"

        If dlgOpenFile.ShowDialog() = DialogResult.OK Then
            tbPathToFile.Text = dlgOpenFile.FileName.Trim()
        End If
        dlgOpenFile.Dispose()
    End Sub

    ''' <summary>
    ''' Reacts when gbPathToFile becomes disabled while both a resident and a pending path are
    ''' present, as happens on the files tab. The user confirms moving the path into the resident's
    ''' list of copies. Declining returns to tabINFO and resets the resident to the placeholder,
    ''' which also disables the reference group; accepting calls GRAFIC_FILES_INSERT. Changes for
    ''' which EnabledChangedByForm returns True are ignored.
    ''' </summary>
    Private Sub gbPathToFile_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gbPathToFile.EnabledChanged
        If EnabledChangedByForm() Then Exit Sub
        If Not gbPathToFile.Enabled AndAlso (cmbResidents.Text.Trim.Length > 0 And tbPathToFile.Text.Trim.Length > 0) Then
            If Question("В случае указания Клиента Банка, информация о файле документа будет перенесена в список электронных копий." + Chr(13) + Chr(10) + "Продолжить?", Me.Text, True) = DialogResult.No Then
                tabLOG_IN_OUT_D.SelectedTab = tabINFO
                cmbResidents.SelectedIndex = 0
                cmbResidents.Focus()
            Else
                GRAFIC_FILES_INSERT()
            End If

        End If
    End Sub

    Private Sub GRAFIC_FILES_INSERT()
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.GRAFIC_FILES_INSERT", CommandType.StoredProcedure)
        With cmd.Parameters

            .AddWithValue("@BANK_ID", Current.Bank.ID)
            ' Uses the same placeholder offset as elsewhere: combo index n is dataset row n - 1.
            .AddWithValue("@RESIDENT_ID", DirectCast(DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"), Integer))
            .AddWithValue("@TYPE_DOC", "RESIDENTS")
            .AddWithValue("@TYPE_SAVE", 1)
            .AddWithValue("@PATH", tbPathToFile.Text.Trim)
            .AddWithValue("@UID", Current.User.UID)
            .Add("@FILES_ID", SqlDbType.Int).Direction = ParameterDirection.Output
            .Add("@ERR_MSG", SqlDbType.NVarChar, 1000).Direction = ParameterDirection.Output
        End With
        Dim result As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
        If result.Status = BCCAS.Security.ExecuteCommandStatus.Succeeded Then
            Select Case result.ReturnValue
                Case 0
                    ' The output parameter is read only after the command has run and returned 0.
                    Dim FILES_ID As Integer = DirectCast(cmd.Parameters("@FILES_ID").Value, Integer)
                    FillGridGRAFIC_FILES()
                    SelectRowGridGF(FILES_ID)
                    tbPathToFile.Text = ""

                Case Else
                    Warning(cmd.Parameters("@ERR_MSG").Value & ".", Me.Text)
            End Select
        Else
            BCCAS.Message.Error("Произошла ошибка при добавлении информации электронной копии.", result.Error, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Opens FrmGRAFIC_FILESD_NEW to add a copy tied to the resident and to the document picked for
    ''' reference. IDs come from FillIDForRefereceDoc_2, and an empty TYPE_DOC falls back to plain
    ''' RESIDENTS without quotes, unlike the quoted literal in FillGridGRAFIC_FILES. Each empty ID
    ''' is passed as 0. The grid is reloaded and the new row selected only when NewFILES_ID is
    ''' positive; otherwise the list is untouched.
    ''' </summary>
    Private Sub btnAddGF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddGF.Click

        Dim TYPE_DOC As String = ""
        Dim SPR_RUB_ID As String = ""
        Dim SPR_RUB_NPP As String = ""
        Dim OPL_ID As String = ""
        Dim PS_ID As String = ""
        Dim DOG_ID As String = ""
        Dim DOG_NPP As String = ""
        Dim PD_ID As String = ""
        Dim VO_ID As String = ""

        'Load ID's Reference Document's
        Dim RESIDENT_ID As Integer = System.Convert.ToInt64(DS_Residents.Tables(0). _
        Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID"))

        FillIDForRefereceDoc_2(TYPE_DOC, SPR_RUB_ID, SPR_RUB_NPP, VO_ID, PD_ID, OPL_ID, PS_ID, DOG_ID, DOG_NPP)


        If TYPE_DOC.Trim.Length = 0 Then
            TYPE_DOC = "RESIDENTS"
        End If

        Using FORM As New FrmGRAFIC_FILESD_NEW(RESIDENT_ID, _
                                        TYPE_DOC, _
                                        If(DOG_ID = "", 0, DOG_ID), _
                                        If(DOG_NPP = "", 0, DOG_NPP), _
                                        If(PS_ID = "", 0, PS_ID), _
                                        If(OPL_ID = "", 0, OPL_ID), _
                                        If(VO_ID = "", 0, VO_ID), _
                                        If(PD_ID = "", 0, PD_ID))

            FORM.ShowDialog()

            If FORM.NewFILES_ID > 0 Then
                FillGridGRAFIC_FILES()
                SelectRowGridGF(FORM.NewFILES_ID)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Makes the row whose FILES_ID equals the given key current in GridGraficFiles, so a newly
    ''' added copy is highlighted after the reload.
    ''' </summary>
    Private Sub SelectRowGridGF(ByVal FILES_ID As String)
        GridGraficFiles.SetCurrentRow(New BCCAS.Data.PrimaryKey() From {{"FILES_ID", FILES_ID}})
    End Sub

    ''' <summary>
    ''' Opens the editor for the current row's resident and copy, then reloads the grid whatever the
    ''' dialog did. FillGridGRAFIC_FILES enables this button only when a current row exists.
    ''' </summary>
    Private Sub btnEditGF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditGF.Click

        Dim RESIDENT_ID As Integer = DirectCast(GridGraficFiles.CurrentRow.Cells("RESIDENT_ID").Value, Integer)
        Dim FILES_ID As Integer = DirectCast(GridGraficFiles.CurrentRow.Cells("FILES_ID").Value, Integer)

        Using FORM As New FrmGRAFIC_FILESD_NEW(RESIDENT_ID, FILES_ID)

            FORM.ShowDialog()

        End Using

        FillGridGRAFIC_FILES()

    End Sub

    ''' <summary>
    ''' Double-clicking a row acts like the Edit button, guarded against an empty grid.
    ''' </summary>
    Private Sub GridGraficFiles_CurrentRowDoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridGraficFiles.CurrentRowDoubleClick
        If Me.GridGraficFiles.CurrentRow IsNot Nothing Then
            btnEditGF.PerformClick()
        End If
    End Sub


    ''' <summary>
    ''' After confirmation, the current row's RESIDENT_ID, FILES_ID, TYPE_SAVE and NAME_PATH_URL
    ''' values go to FrmMDI_GRAFIC_FILES.Delete. The list is reloaded only when Delete returns True,
    ''' so a failed delete leaves the grid as it was.
    ''' </summary>
    Private Sub btnDeleteGF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteGF.Click
        If Me.GridGraficFiles.CurrentRow IsNot Nothing Then
            Dim ENTITY_NAME As String = "Удаление электронной копии документа"

            If Question("Вы действительно хотите удалить электронную копию документа?", ENTITY_NAME, True) = DialogResult.Yes Then
                If FrmMDI_GRAFIC_FILES.Delete(DirectCast(GridGraficFiles.CurrentRow.Cells("RESIDENT_ID").Value, Integer), _
                                              DirectCast(GridGraficFiles.CurrentRow.Cells("FILES_ID").Value, Integer), _
                                              DirectCast(GridGraficFiles.CurrentRow.Cells("TYPE_SAVE").Value, Integer), _
                                              DirectCast(GridGraficFiles.CurrentRow.Cells("NAME_PATH_URL").Value, String)) Then

                    FillGridGRAFIC_FILES()

                End If
            End If
        End If
    End Sub

End Class
