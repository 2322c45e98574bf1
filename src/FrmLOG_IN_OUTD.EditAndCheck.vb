' Updates an existing record through the LOG_IN_OUT_UPDATE stored procedure, using the values
' entered on this form. Edit reads the combo boxes and text boxes, and FillIDForRefereceDoc_2
' supplies the type and ID of the linked document selected in GridDoc. Check then validates the
' input, and Edit sends everything as command parameters, with ParamValue turning blanks into
' database NULL. The procedure's result code decides whether the form closes. FillIDForRefereceDoc
' applies the same document-type mapping but returns SQL literal text instead of raw values.
Imports BCCAS.Data
Imports System.Data.SqlClient

Partial Public Class FrmLOG_IN_OUTD
    Inherits System.Windows.Forms.Form
    '--------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------
    '--------------------------------------------------------------------------------------    
    '--------------------------------------------------------------------------------------    
    Private Sub Edit()
        ' Every ID string starts as empty, so anything that is not filled below reaches ParamValue
        ' blank and is sent as DBNull.
        Dim ds_result As New DataSet
        Dim da_result As SqlDataAdapter
        Dim cmd_result As SqlCommand
        Dim rc, i As Integer
        Dim RESIDENT_ID As String = ""
        Dim TYPE_DOC As String = ""
        Dim SPR_ID As String = ""
        Dim NPP As String = ""
        Dim OPL_ID As String = ""
        Dim PS_ID As String = ""
        Dim DOG_ID As String = ""
        Dim DOG_NPP As String = ""
        Dim PD_ID As String = ""
        Dim VO_ID As String = ""
        Dim DIRECTION_LOG As String = ""
        Dim FORMAT_DOC As String = ""
        Dim UPOLNOMB_ID As String = ""

        '-----------------------------------------------------------------------------------------------
        If cmbResidents.SelectedIndex > 0 Then
            ' Combo item 0 has no matching row in DS_Residents, so the table row is SelectedIndex
            ' minus one. For example, index 3 reads row 2. Index 0 or -1 leaves RESIDENT_ID empty,
            ' which is sent as NULL.
            RESIDENT_ID = DS_Residents.Tables(0).Rows(cmbResidents.SelectedIndex - 1).Item("RESIDENT_ID").ToString.Trim
        End If

        ' Only the variables for the selected document kind get a value here, and the rest stay
        ' empty. When no document or grid rows exist, TYPE_DOC is set to empty.
        FillIDForRefereceDoc_2(TYPE_DOC, SPR_ID, NPP, VO_ID, PD_ID, OPL_ID, PS_ID, DOG_ID, DOG_NPP)

        ' Combo position 0 is stored as code "1" and position 1 as code "2". Any other index
        ' leaves the value empty, which is sent as NULL.
        Select Case cmbDIRECTION_LOG.SelectedIndex
            Case 0
                DIRECTION_LOG = "1"
            Case 1
                DIRECTION_LOG = "2"
        End Select

        ' The format code is the combo position itself, so position 2 is stored as "2". Position 0
        ' or no selection is sent as NULL.
        If cmbFORMAT_DOC.SelectedIndex > 0 Then
            FORMAT_DOC = cmbFORMAT_DOC.SelectedIndex.ToString
        End If

        If cmbFIOUpolnomB.SelectedIndex > 0 Then
            ' Same one-row offset as the resident combo: the first UpolnomB entry has no row in
            ' DS_UpolnomB.
            UPOLNOMB_ID = DS_UpolnomB.Tables(0).Rows(cmbFIOUpolnomB.SelectedIndex - 1).Item("UPOLNOMB_ID").ToString.Trim
        End If

        ' Validation runs only after the values above have been gathered. Check may insert the
        ' file details through GRAFIC_FILES_INSERT before the update below is sent, so that insert
        ' has already happened even if the update fails.
        If Check() = False Then
            Exit Sub
        End If

        Try
            ' The two dates are written into the command text, either as FormatDateForSQL output
            ' or as the keyword NULL. All other inputs travel as parameters. The procedure has to
            ' return a result set whose first row carries an RC column, because that is read after
            ' the fill.
            cmd_result = New SqlCommand("EXECUTE LOG_IN_OUT_UPDATE @BANK_ID" & vbTab & "    = @BANK_ID" & _
                                                                 ",  @LOG_ID       = @LOG_ID" & _
                                                                 ",  @RESIDENT_ID  = @RESIDENT_ID" & _
                                                                 ",  @PS_ID        = @PS_ID" & _
                                                                 ",  @DATE_LOG     = " & IIf(tbDATE_LOG.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbDATE_LOG.Text.Trim)) & ", " & _
                                                                   " @NUMBER_LOG   = @NUMBER_LOG, " & _
                                                                   " @DIRECTION_LOG   = @DIRECTION_LOG, " & _
                                                                   " @FORMAT_DOC   = @FORMAT_DOC, " & _
                                                                   " @NAME_DOC     = @NAME_DOC, " & _
                                                                   " @NUMBER_DOC   = @NUMBER_DOC, " & _
                                                                   " @DATE_DOC     = " & IIf(tbDATE_DOC.Text.Trim.Length = 0, "NULL", FormatDateForSQL(tbDATE_DOC.Text.Trim)) & ", " & _
                                                                   " @PRIM         = @PRIM, " & _
                                                                   " @PATH_FILE    = @PATH_FILE, " & _
                                                                   " @TYPE_DOC     = @TYPE_DOC, " & _
                                                                   " @OPL_ID       = @OPL_ID, " & _
                                                                   " @SPR_ID       = @SPR_ID, " & _
                                                                   " @NPP          = @NPP, " & _
                                                                   " @DOG_ID       = @DOG_ID, " & _
                                                                   " @DOG_NPP      = @DOG_NPP, " & _
                                                                   " @PD_ID        = @PD_ID, " & _
                                                                   " @VO_ID        = @VO_ID, " & _
                                                                   " @UPOLNOMB_ID  = @UPOLNOMB_ID, " & _
                                                                   " @RC           = 0", gConString)

            cmd_result.Parameters.AddWithValue("@BANK_ID", ParamValue(gBANK_ID.ToString))
            ' The displayed text of the LOG_ID cell in CurrentRow picks which record the procedure
            ' updates.
            cmd_result.Parameters.AddWithValue("@LOG_ID", ParamValue(CurrentRow.Cells("LOG_ID").FormattedValue.ToString))
            cmd_result.Parameters.AddWithValue("@RESIDENT_ID", ParamValue(RESIDENT_ID))
            cmd_result.Parameters.AddWithValue("@PS_ID", ParamValue(PS_ID))
            cmd_result.Parameters.AddWithValue("@NUMBER_LOG", ParamValue(tbNUMBER_LOG.Text))
            cmd_result.Parameters.AddWithValue("@DIRECTION_LOG", ParamValue(DIRECTION_LOG))
            cmd_result.Parameters.AddWithValue("@FORMAT_DOC", ParamValue(FORMAT_DOC))
            ' NAME_DOC does not go through ParamValue, so a blank value would be sent as an empty
            ' string rather than NULL. Check has already rejected a blank name.
            cmd_result.Parameters.AddWithValue("@NAME_DOC", cmbNAME_DOC.Text.Trim)
            cmd_result.Parameters.AddWithValue("@NUMBER_DOC", ParamValue(tbNUMBER_DOC.Text))
            cmd_result.Parameters.AddWithValue("@PRIM", ParamValue(tbPRIM.Text))
            cmd_result.Parameters.AddWithValue("@PATH_FILE", ParamValue(tbPathToFile.Text))
            cmd_result.Parameters.AddWithValue("@TYPE_DOC", ParamValue(TYPE_DOC))
            cmd_result.Parameters.AddWithValue("@OPL_ID", ParamValue(OPL_ID))
            cmd_result.Parameters.AddWithValue("@SPR_ID", ParamValue(SPR_ID))
            cmd_result.Parameters.AddWithValue("@NPP", ParamValue(NPP))
            cmd_result.Parameters.AddWithValue("@DOG_ID", ParamValue(DOG_ID))
            cmd_result.Parameters.AddWithValue("@DOG_NPP", ParamValue(DOG_NPP))
            cmd_result.Parameters.AddWithValue("@PD_ID", ParamValue(PD_ID))
            cmd_result.Parameters.AddWithValue("@VO_ID", ParamValue(VO_ID))
            cmd_result.Parameters.AddWithValue("@UPOLNOMB_ID", ParamValue(UPOLNOMB_ID))

            ' The adapter runs the EXECUTE as its select command, so the procedure's output
            ' arrives as tables in ds_result.
            da_result = New SqlDataAdapter(cmd_result)

            ds_result.Clear()
            ' The timeout comes from the global gCommandTimeout setting and applies to this
            ' procedure call only.
            da_result.SelectCommand.CommandTimeout = CInt(gCommandTimeout)
            da_result.Fill(ds_result)

            ' Only the RC column of the first row of the first table is used. If the procedure
            ' returns no rows, this throws and the Catch below handles it.
            rc = CInt(ds_result.Tables(0).Rows(0).Item("RC"))

        Catch ex As Exception

            ' The message includes the full exception text. Exit Sub skips the result-code
            ' handling, so the form stays open for another try.
            MsgError("Ошибка при коррекции записи." & Chr(13) & Chr(10) & ex.ToString, Me.Text)

            Exit Sub

        Finally

            ' The Finally block also runs after the Exit Sub in the Catch, so the shared
            ' gConString connection is closed on every path.
            gConString.Close()

        End Try

        ' Code 0 means success and closes the form. Code 10 reports an error. Any other code shows
        ' nothing and leaves the form open.
        Select Case rc
            Case 0
                MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
                Me.Close()
            Case 10
                'запись не найдена
                MsgError("Ошибка при коррекции записи.", Me.Text)
        End Select

    End Sub

    ''' <summary>
    ''' Normalises text input for SqlParameter values. Nothing or whitespace becomes DBNull.Value,
    ''' and anything else is trimmed; for example, "  12 " becomes "12" and "   " becomes DBNull.
    ''' </summary>
    Private Shared Function ParamValue(ByVal value As String) As Object
        If value Is Nothing OrElse value.Trim.Length = 0 Then
            Return DBNull.Value
        End If
        Return value.Trim
    End Function

    ''' <summary>
    ''' Maps the document kind chosen in cmbDocument to a type code and reads its key columns from
    ''' the current row of GridDoc. The outputs are SQL literal text: the type code in single quotes
    ''' and the word NULL for every unused ID. They therefore fit only in a command string built by
    ''' concatenation. Used as parameter values, they would be stored as that literal text.
    ''' </summary>
    Private Sub FillIDForRefereceDoc(ByRef TYPE_DOC As String, ByRef SPR_ID As String, ByRef SPR_NPP As String, ByRef VO_ID As String, ByRef PD_ID As String, ByRef OPL_ID As String, ByRef PS_ID As String, ByRef DOG_ID As String, ByRef DOG_NPP As String)
        '-----------------------------------------------------------------------------------------------
        If cmbDocument.Text.Trim.Length > 0 And GridCount > 0 Then
            ' Upper-casing makes the comparison case-insensitive. If the text matches no case,
            ' none of the ByRef arguments is changed.
            Select Case cmbDocument.Text.Trim.ToUpper
                Case "ДОГОВОР"
                    TYPE_DOC = "'DOGOVOR'"
                    ' GetColNumberByName finds the column position by name in the first table
                    ' style, and the cell is then read from the grid's current row. Every branch
                    ' uses this same lookup.
                    DOG_ID = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "DOG_ID")).ToString.Trim
                    DOG_NPP = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "DOG_NPP")).ToString.Trim
                    SPR_ID = "NULL"
                    SPR_NPP = "NULL"
                    PS_ID = "NULL"
                    OPL_ID = "NULL"
                    VO_ID = "NULL"
                    PD_ID = "NULL"
                Case "УК (ПС)"
                    TYPE_DOC = "'PS'"
                    PS_ID = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "PS_ID")).ToString.Trim
                    SPR_ID = "NULL"
                    SPR_NPP = "NULL"
                    OPL_ID = "NULL"
                    DOG_ID = "NULL"
                    DOG_NPP = "NULL"
                    VO_ID = "NULL"
                    PD_ID = "NULL"
                Case "ПЛАТЕЖ"
                    TYPE_DOC = "'OPLATA'"
                    OPL_ID = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "OPL_ID")).ToString
                    SPR_ID = "NULL"
                    SPR_NPP = "NULL"
                    PS_ID = "NULL"
                    DOG_ID = "NULL"
                    DOG_NPP = "NULL"
                    VO_ID = "NULL"
                    PD_ID = "NULL"
                Case "СПРАВКА О ВАЛЮТНЫХ ОПЕРАЦИЯХ"
                    TYPE_DOC = "'SPR_VAL_OPR'"
                    VO_ID = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "VO_ID")).ToString
                    SPR_ID = "NULL"
                    SPR_NPP = "NULL"
                    PS_ID = "NULL"
                    OPL_ID = "NULL"
                    DOG_ID = "NULL"
                    DOG_NPP = "NULL"
                    PD_ID = "NULL"
                Case "ПОДТВЕРЖДАЮЩИЙ ДОКУМЕНТ", "СПРАВКА О ПОДТВЕРЖДАЮЩИХ ДОКУМЕНТАХ"
                    TYPE_DOC = "'SPR_CONFIRM'"
                    PD_ID = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "PD_ID")).ToString
                    SPR_ID = "NULL"
                    SPR_NPP = "NULL"
                    PS_ID = "NULL"
                    OPL_ID = "NULL"
                    DOG_ID = "NULL"
                    DOG_NPP = "NULL"
                    VO_ID = "NULL"
                Case "СПРАВКА О ПОСТУПЛЕНИИ ВАЛЮТЫ РФ"
                    TYPE_DOC = "'SPR_RUB'"
                    SPR_ID = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "SPR_ID")).ToString
                    SPR_NPP = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "NPP")).ToString
                    PS_ID = "NULL"
                    OPL_ID = "NULL"
                    DOG_ID = "NULL"
                    DOG_NPP = "NULL"
                    VO_ID = "NULL"
                    PD_ID = "NULL"
            End Select
        Else
            ' Without a chosen document kind or any grid rows, every output, including TYPE_DOC,
            ' becomes the literal NULL.
            TYPE_DOC = "NULL"
            SPR_ID = "NULL"
            SPR_NPP = "NULL"
            PS_ID = "NULL"
            OPL_ID = "NULL"
            DOG_ID = "NULL"
            DOG_NPP = "NULL"
            VO_ID = "NULL"
            PD_ID = "NULL"
        End If
    End Sub

    ''' <summary>
    ''' Works like FillIDForRefereceDoc but returns raw values for parameters: the type code without
    ''' quotes, and only the IDs of the matched document kind. The other ByRef arguments keep
    ''' whatever the caller passed in, which is empty in Edit, so they end up as NULL through
    ''' ParamValue.
    ''' </summary>
    Private Sub FillIDForRefereceDoc_2(ByRef TYPE_DOC As String, ByRef SPR_ID As String, ByRef SPR_NPP As String, ByRef VO_ID As String, ByRef PD_ID As String, ByRef OPL_ID As String, ByRef PS_ID As String, ByRef DOG_ID As String, ByRef DOG_NPP As String)
        '-----------------------------------------------------------------------------------------------
        If cmbDocument.Text.Trim.Length > 0 And GridCount > 0 Then
            ' An unmatched document text leaves every argument untouched, including TYPE_DOC.
            Select Case cmbDocument.Text.Trim.ToUpper
                Case "ДОГОВОР"
                    TYPE_DOC = "DOGOVOR"
                    DOG_ID = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "DOG_ID")).ToString.Trim
                    DOG_NPP = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "DOG_NPP")).ToString.Trim
                Case "УК (ПС)"
                    TYPE_DOC = "PS"
                    PS_ID = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "PS_ID")).ToString.Trim
                Case "ПЛАТЕЖ"
                    TYPE_DOC = "OPLATA"
                    ' The IDs in this and the following branches are not trimmed here. ParamValue
                    ' in Edit trims them before they are sent.
                    OPL_ID = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "OPL_ID")).ToString
                Case "СПРАВКА О ВАЛЮТНЫХ ОПЕРАЦИЯХ"
                    TYPE_DOC = "SPR_VAL_OPR"
                    VO_ID = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "VO_ID")).ToString
                Case "ПОДТВЕРЖДАЮЩИЙ ДОКУМЕНТ", "СПРАВКА О ПОДТВЕРЖДАЮЩИХ ДОКУМЕНТАХ"
                    TYPE_DOC = "SPR_CONFIRM"
                    PD_ID = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "PD_ID")).ToString
                Case "СПРАВКА О ПОСТУПЛЕНИИ ВАЛЮТЫ РФ"
                    TYPE_DOC = "SPR_RUB"
                    SPR_ID = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "SPR_ID")).ToString
                    ' This kind needs two keys, SPR_ID plus the row's NPP column, returned through
                    ' the SPR_NPP argument.
                    SPR_NPP = GridDoc.Item(GridDoc.CurrentRowIndex, TSGrids.GetColNumberByName(GridDoc.TableStyles.Item(0), GridDoc.TableStyles.Item(0).GridColumnStyles.Count, "NPP")).ToString
            End Select
        Else
            ' Only TYPE_DOC is cleared here, and the ID arguments keep the caller's values.
            TYPE_DOC = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when every test passes. Each failure exits early with the False set on the
    ''' next line. Failures that involve a dialog also switch to tabINFO where needed and focus the
    ''' offending control.
    ''' </summary>
    Private Function Check() As Boolean
        Check = False

        If cmbDIRECTION_LOG.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Направление.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tabLOG_IN_OUT_D.SelectedTab = Me.tabINFO
            cmbDIRECTION_LOG.Focus()
            Exit Function
        End If

        ' A missing registration number is not fatal. The user may confirm and go on, and
        ' answering No returns False with focus on the number field.
        If tbNUMBER_LOG.Text.Trim.Length = 0 Then
            If BCCAS.Message.Question("Отсутствует Регистрационный номер." & Chr(13) & Chr(10) & "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                tbNUMBER_LOG.Focus()
                Exit Function
            End If
        End If

        If cmbNAME_DOC.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Наименование документа.", MsgBoxStyle.Exclamation, Me.Text)
            Me.tabLOG_IN_OUT_D.SelectedTab = Me.tabINFO
            cmbNAME_DOC.Focus()
            Exit Function
        End If

        ' A resident and a file path together require confirmation. Answering Yes calls
        ' GRAFIC_FILES_INSERT immediately, during validation and before the update in Edit runs.
        ' Answering No cancels the save.
        If cmbResidents.Text.Trim.Length > 0 And tbPathToFile.Text.Trim.Length > 0 Then
            If BCCAS.Message.Question("В случае указания Клиента Банка, информация о файле документа будет перенесена в список электронных копий документа." & Chr(13) & Chr(10) & "Продолжить?", Me.Text, True) = Windows.Forms.DialogResult.No Then
                Exit Function
            Else
                GRAFIC_FILES_INSERT()
            End If
        End If

        ' Reaching this line means the direction and document name are present, and any prompts
        ' were answered Yes.
        Return True

    End Function
    '--------------------------------------------------------------------------------------
End Class
