' Reads reference records from the database through stored procedures and turns them into display
' text or combo-box items for forms. Every database routine follows the same path: build an
' EXECUTE command, run it on the shared connection gConString through a SqlDataAdapter, read the
' first table of the filled DataSet, and close that shared connection in Finally so the next
' caller finds it closed. The single-record readers return an empty string when there is no row,
' no key, or an error. The list loaders return 0 on success, 8 when no rows were read and 16 on an
' exception. ShowByViewerFromReestr opens a local file or URL with the system's default handler.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine

Partial Module VK
    ''' <summary>
    ''' With no declared return type the function returns Object, which is either the raw column
    ''' value named by REKV or an empty string when there is no row, the value is DBNull, or the
    ''' query or column lookup fails.
    ''' </summary>
    Public Function Read_VO_REKV_by_ID(ByVal RESIDENT_ID As Integer, ByVal VO_ID As Integer, ByVal REKV As String)
        Dim SqlCmd As String
        Dim ReadDA As SqlDataAdapter
        Dim ReadDS As New DataSet
        Dim result As Object = ""

        Try
            SqlCmd = "EXECUTE SPR_VAL_OPR_SELECT_NPP " _
           & " @BANK_ID     = " & gBANK_ID & "," _
           & " @RESIDENT_ID = " & RESIDENT_ID.ToString & "," _
           & " @VO_ID      = " & VO_ID.ToString
            ReadDA = New SqlDataAdapter(SqlCmd, gConString)
            ReadDA.SelectCommand.CommandTimeout = gCommandTimeout
            ReadDA.Fill(ReadDS)

            ' Only the first row is read, so if the procedure returns several rows for this VO_ID
            ' the rest are ignored.
            If ReadDS.Tables(0).Rows.Count > 0 Then
                If Not Convert.IsDBNull(ReadDS.Tables(0).Rows(0).Item(REKV)) Then
                    result = ReadDS.Tables(0).Rows(0).Item(REKV)
                End If
            End If
        Catch ex As Exception
            ' Resetting the result here makes the caller see an empty string rather than any
            ' partly read value after an error.
            result = ""
            MsgError("Ошибка чтения информации из таблицы SPR_VAL_OPR." & ControlChars.CrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Builds a payment label from the row returned by OPLATA_SEL_BY_ID, so a caller gets either "№
    ''' &lt;NPP&gt;" or "№ &lt;NPP&gt; от &lt;D_REFER as dd.MM.yyyy&gt;", and an empty string when
    ''' nothing is found.
    ''' </summary>
    Public Function Read_OPLATA_by_ID(ByVal RESIDENT_ID As Integer, ByVal OPL_ID As Integer) As String
        Dim SqlCmd As String
        Dim ReadDA As SqlDataAdapter
        Dim ReadDS As New DataSet

        Try
            SqlCmd = "EXECUTE OPLATA_SEL_BY_ID " _
           & " @BANK_ID     = " & gBANK_ID & "," _
           & " @RESIDENT_ID = " & RESIDENT_ID.ToString & "," _
           & " @OPL_ID      = " & OPL_ID.ToString
            ReadDA = New SqlDataAdapter(SqlCmd, gConString)
            ReadDA.SelectCommand.CommandTimeout = gCommandTimeout
            ReadDA.Fill(ReadDS)

            If ReadDS.Tables(0).Rows.Count <= 0 Then
                Read_OPLATA_by_ID = ""
            Else
                ' A row whose OPL_ID is DBNull counts as "not found", just like an empty result.
                If Convert.IsDBNull(ReadDS.Tables(0).Rows(0).Item("OPL_ID")) Then
                    Read_OPLATA_by_ID = ""
                Else

                    ' The date part is optional: with NPP " 15 " and a null D_REFER the result is
                    ' "№ 15", and the NPP value is trimmed in both branches.
                    If Convert.IsDBNull(ReadDS.Tables(0).Rows(0).Item("D_REFER")) Then
                        Read_OPLATA_by_ID = "№ " + ReadDS.Tables(0).Rows(0).Item("NPP").ToString.Trim
                    Else
                        Read_OPLATA_by_ID = "№ " + ReadDS.Tables(0).Rows(0).Item("NPP").ToString.Trim + " от " + Format(ReadDS.Tables(0).Rows(0).Item("D_REFER"), "dd.MM.yyyy")
                    End If
                End If
            End If

            Return Read_OPLATA_by_ID
        Catch ex As Exception
            ' Setting the function-name variable in Catch is what the caller gets, because control
            ' leaves the Try before the Return statement.
            Read_OPLATA_by_ID = ""
            MsgError("Ошибка чтения информации из таблицы OPLATA." & ControlChars.CrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Describes a line of a currency-operations certificate as "№ &lt;SPR_ID&gt;  от
    ''' &lt;D_PRED&gt;" followed by " строка в справке № &lt;NPP&gt;". Note the two spaces before
    ''' "от" and that NPP is not trimmed.
    ''' </summary>
    Public Function Read_SPR_VAL_OPR_by_ID(ByVal RESIDENT_ID As Integer, ByVal VO_ID As Integer) As String
        Dim SqlCmd As String
        Dim ReadDA As SqlDataAdapter
        Dim ReadDS As New DataSet

        Try
            SqlCmd = "EXECUTE SPR_VAL_OPR_SELECT_NPP " _
           & " @BANK_ID     = " & gBANK_ID & "," _
           & " @RESIDENT_ID = " & RESIDENT_ID.ToString & "," _
           & " @VO_ID       = " & VO_ID.ToString
            ReadDA = New SqlDataAdapter(SqlCmd, gConString)
            ReadDA.SelectCommand.CommandTimeout = gCommandTimeout
            ReadDA.Fill(ReadDS)

            If ReadDS.Tables(0).Rows.Count <= 0 Then
                Read_SPR_VAL_OPR_by_ID = ""
            Else
                ' VO_ID being DBNull is the only null check; D_PRED and NPP are formatted as they
                ' come, and a failure there goes to Catch and yields an empty string.
                If Convert.IsDBNull(ReadDS.Tables(0).Rows(0).Item("VO_ID")) Then
                    Read_SPR_VAL_OPR_by_ID = ""
                Else
                    Read_SPR_VAL_OPR_by_ID = _
                    "№ " + ReadDS.Tables(0).Rows(0).Item("SPR_ID").ToString.Trim + _
                    "  от " + Format(ReadDS.Tables(0).Rows(0).Item("D_PRED"), "dd.MM.yyyy") _
                   + " строка в справке № " + ReadDS.Tables(0).Rows(0).Item("NPP").ToString
                End If
            End If

            Return Read_SPR_VAL_OPR_by_ID
        Catch ex As Exception
            Read_SPR_VAL_OPR_by_ID = ""
            MsgError("Ошибка чтения информации из таблицы SPR_VAL_OPR." & ControlChars.CrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Builds a contract label from DOGOVOR_SELECT_BY_NPP, where DOG_NPP selects the version of the
    ''' contract that the procedure returns.
    ''' </summary>
    Public Function Read_Dogovor_by_ID(ByVal RESIDENT_ID As Integer, ByVal DOG_ID As Integer, ByVal DOG_NPP As Integer) As String
        Dim SqlCmd As String
        Dim ReadDA As SqlDataAdapter
        Dim ReadDS As New DataSet

        Try
            SqlCmd = "EXECUTE DOGOVOR_SELECT_BY_NPP " _
           & " @BANK_ID     = " & gBANK_ID & "," _
           & " @RESIDENT_ID = " & RESIDENT_ID.ToString & "," _
           & " @DOG_ID      = " & DOG_ID.ToString & "," _
           & " @DOG_NPP     = " & DOG_NPP.ToString
            ReadDA = New SqlDataAdapter(SqlCmd, gConString)
            ReadDA.SelectCommand.CommandTimeout = gCommandTimeout
            ReadDA.Fill(ReadDS)

            If ReadDS.Tables(0).Rows.Count <= 0 Then
                Read_Dogovor_by_ID = ""
            Else
                If Convert.IsDBNull(ReadDS.Tables(0).Rows(0).Item("DOG_ID")) Then
                    Read_Dogovor_by_ID = ""
                Else
                    Read_Dogovor_by_ID = "Договор № " + ReadDS.Tables(0).Rows(0).Item("N_KONTR").ToString.Trim + " от " + Format(ReadDS.Tables(0).Rows(0).Item("D_KONTR"), "dd.MM.yyyy")
                    ' The supplementary-agreement number and its date are appended independently,
                    ' so a row with only D_DOPSOGL set produces "... от <contract date> от
                    ' <agreement date>" with no agreement number between them.
                    If Not Convert.IsDBNull(ReadDS.Tables(0).Rows(0).Item("N_DOPSOGL")) Then
                        Read_Dogovor_by_ID = Read_Dogovor_by_ID + " дополнительное соглашение № " + ReadDS.Tables(0).Rows(0).Item("N_DOPSOGL").ToString
                    End If
                    If Not Convert.IsDBNull(ReadDS.Tables(0).Rows(0).Item("D_DOPSOGL")) Then
                        Read_Dogovor_by_ID = Read_Dogovor_by_ID + " от " + Format(ReadDS.Tables(0).Rows(0).Item("D_DOPSOGL"), "dd.MM.yyyy")
                    End If

                End If
            End If

            Return Read_Dogovor_by_ID
        Catch ex As Exception
            Read_Dogovor_by_ID = ""
            MsgError("Ошибка чтения информации из таблицы DOGOVOR." & ControlChars.CrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Uses the same procedure as Read_PD_INFO_by_ID but describes the certificate line that refers
    ''' to the document, not the document itself; the output format matches Read_SPR_VAL_OPR_by_ID.
    ''' </summary>
    Public Function Read_SPR_CONFIRM_by_ID(ByVal RESIDENT_ID As Integer, ByVal PD_ID As Integer) As String
        Dim SqlCmd As String
        Dim ReadDA As SqlDataAdapter
        Dim ReadDS As New DataSet

        Try
            SqlCmd = "EXECUTE SPR_CONFIRM_SELECT_PD_BY_ID " _
           & " @BANK_ID     = " & gBANK_ID.ToString & "," _
           & " @RESIDENT_ID = " & RESIDENT_ID.ToString & "," _
           & " @PD_ID       = " & PD_ID.ToString
            ReadDA = New SqlDataAdapter(SqlCmd, gConString)
            ReadDA.SelectCommand.CommandTimeout = gCommandTimeout
            ReadDA.Fill(ReadDS)

            If ReadDS.Tables(0).Rows.Count <= 0 Then
                Read_SPR_CONFIRM_by_ID = ""
            Else
                If Convert.IsDBNull(ReadDS.Tables(0).Rows(0).Item("SPR_ID")) Then
                    Read_SPR_CONFIRM_by_ID = ""
                Else
                    Read_SPR_CONFIRM_by_ID = _
                    "№ " + ReadDS.Tables(0).Rows(0).Item("SPR_ID").ToString.Trim + _
                    "  от " + Format(ReadDS.Tables(0).Rows(0).Item("D_PRED"), "dd.MM.yyyy") _
                   + " строка в справке № " + ReadDS.Tables(0).Rows(0).Item("NPP").ToString
                End If
            End If

            Return Read_SPR_CONFIRM_by_ID
        Catch ex As Exception
            Read_SPR_CONFIRM_by_ID = ""
            MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & ControlChars.CrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Labels the supporting document itself as "№ &lt;N_GTD&gt; от &lt;D_DOC&gt;". Unlike the
    ''' other readers it checks no key column for DBNull, so any returned row is formatted.
    ''' </summary>
    Public Function Read_PD_INFO_by_ID(ByVal RESIDENT_ID As Integer, ByVal PD_ID As Integer) As String
        Dim SqlCmd As String
        Dim ReadDA As SqlDataAdapter
        Dim ReadDS As New DataSet

        Try
            SqlCmd = "EXECUTE SPR_CONFIRM_SELECT_PD_BY_ID " _
           & " @BANK_ID     = " & gBANK_ID.ToString & "," _
           & " @RESIDENT_ID = " & RESIDENT_ID.ToString & "," _
           & " @PD_ID       = " & PD_ID.ToString
            ReadDA = New SqlDataAdapter(SqlCmd, gConString)
            ReadDA.SelectCommand.CommandTimeout = gCommandTimeout
            ReadDA.Fill(ReadDS)

            If ReadDS.Tables(0).Rows.Count <= 0 Then
                Read_PD_INFO_by_ID = ""
            Else
                Read_PD_INFO_by_ID = _
                "№ " + ReadDS.Tables(0).Rows(0).Item("N_GTD").ToString.Trim + _
                " от " + Format(ReadDS.Tables(0).Rows(0).Item("D_DOC"), "dd.MM.yyyy")
            End If

            Return Read_PD_INFO_by_ID
        Catch ex As Exception
            Read_PD_INFO_by_ID = ""
            MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & ControlChars.CrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Opens pFileName with the default program registered for it. When PrURL is True the text is
    ''' treated as a web address, not a path, and pHndl is passed only to the fallback dialog.
    ''' </summary>
    Public Sub ShowByViewerFromReestr(ByVal pFileName As String, ByRef pHndl As IntPtr, Optional ByVal PrURL As Boolean = False)
        ' An empty or blank name stops here with a message before any file or URL check.
        If pFileName.Trim.Length > 0 Then
            If Not PrURL Then
                ' Existence is checked on the trimmed path, so leading or trailing spaces in the
                ' stored name do not cause a false "not found".
                If Not System.IO.File.Exists(pFileName.Trim) Then
                    MsgError("Указанный файл не найден: " + ControlChars.CrLf + pFileName.Trim, "Сообщение")
                    Exit Sub
                End If
            Else
                Dim uriResult As Uri
                ' Only absolute URIs pass; a relative address such as "docs/a.pdf" fails TryCreate
                ' with UriKind.Absolute and is reported as an invalid link.
                Dim result As Boolean = Uri.TryCreate(pFileName.Trim, UriKind.Absolute, uriResult)

                If Not result Then
                    MsgError("Некорректная URL-ссылка: " + ControlChars.CrLf + pFileName.Trim, "Сообщение")
                    Exit Sub
                End If
            End If

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Try
                ' Any failure to start a handler, for example a file type with no association,
                ' falls through to OpenWithDialog so the user can pick a program. That call
                ' receives the trimmed name, while Process.Start receives the name as given.
                Process.Start(pFileName)
            Catch ex As Exception
                OpenWithDialog(pHndl, 0, pFileName.Trim, 0)
            Finally
                ' The wait cursor is restored in Finally, so it is reset even when the fallback
                ' dialog throws.
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            End Try
        Else
            MsgError("Не выбран файл для просмотра.", "Сообщение")
        End If
    End Sub

    ''' <summary>
    ''' Fills CBtoFill with the currency codes (KVALK) that PS_VALUTES returns for one transaction
    ''' passport and returns the 0/8/16 status described above ReadBanksWithDV.
    ''' </summary>
    Public Function PSVALWReadForCmb_2(ByVal RESIDENT_ID As Integer, ByVal PS_ID As Integer, ByRef CBtoFill As System.Windows.Forms.ComboBox) As Integer
        'заполняет комбо валютами по паспорту сделки

        Dim SqlCmd As String
        Dim ReadDA As SqlDataAdapter
        Dim ReadDS As New DataSet
        Dim i As Integer

        Try
            ' The combo is cleared before the query, so after an empty result or an error it stays
            ' empty instead of keeping the previous passport's currencies.
            CBtoFill.Items.Clear()

            SqlCmd = "EXECUTE PS_VALUTES @BANK_ID	   = " + gBANK_ID.ToString _
                    + ",  @RESIDENT_ID = " + RESIDENT_ID.ToString _
                    + ",  @PS_ID       = " + PS_ID.ToString
            ReadDA = New SqlDataAdapter(SqlCmd, gConString)
            ReadDA.SelectCommand.CommandTimeout = gCommandTimeout
            ReadDA.Fill(ReadDS)

            If ReadDS.Tables(0).Rows.Count <= 0 Then
                PSVALWReadForCmb_2 = 8 'таблица фактически содержала 0 строк
            Else
                For i = 0 To ReadDS.Tables(0).Rows.Count - 1
                    ' Raw column values are added untrimmed and in the order the procedure returns
                    ' them.
                    CBtoFill.Items.Add(ReadDS.Tables(0).Rows(i).Item("KVALK"))
                Next
                PSVALWReadForCmb_2 = 0
            End If
        Catch ex As Exception
            PSVALWReadForCmb_2 = 16
            MsgError("Ошибка чтения информации из таблицы DOGOVOR." & ControlChars.CrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' Loads the supporting-document kind codes valid on date pD_SPR into pDS and appends each KOD
    ''' to CmbKOD. It returns 0, 8 or 16 like the other loaders, and pDS stays filled for the caller
    ''' to look up the row behind a chosen code.
    ''' </summary>
    Public Function Read_CONFIRM_DOC_NAMES(ByRef CmbKOD As System.Windows.Forms.ComboBox, ByRef pDS As DataSet, ByVal pD_SPR As String, ByVal pTypePS As String) As Integer
        Dim SqlCmd As String
        Dim ReadDA As SqlDataAdapter
        Dim i As Integer

        Try

            ' The date is inlined through FormatDateForSQL, while the passport type goes through
            ' the @pTYPE_PS parameter.
            SqlCmd = "EXECUTE   " _
                & " CONFIRM_DOC_NAMES_SELECT" _
                & "  @D_SPR    = " & FormatDateForSQL(pD_SPR) & "," _
                & "  @TYPE_PS  = @pTYPE_PS"

            ReadDA = New SqlDataAdapter(SqlCmd, gConString)
            ' A blank pTypePS is sent as DBNull rather than an empty string, so the procedure gets
            ' no type filter value.
            ReadDA.SelectCommand.Parameters.AddWithValue("@pTYPE_PS", IIf(pTypePS.Trim.Length = 0, DBNull.Value, pTypePS.Trim))
            ' Clearing pDS first keeps rows from an earlier call from piling up in the caller's
            ' dataset. CmbKOD is not cleared, so the caller must empty it before calling again.
            pDS.Clear()
            ReadDA.Fill(pDS)

            If pDS.Tables(0).Rows.Count <= 0 Then
                Read_CONFIRM_DOC_NAMES = 8 'таблица фактически содержала 0 строк
                ' An empty result gets one of two messages, chosen by comparing pD_SPR with the
                ' cutoff date in the code through FormatDateForEqual. A date before the cutoff is
                ' reported as earlier than the regulation that introduced the reference list; any
                ' other date is reported as an empty list for that date and passport type.
                If FormatDateForEqual(pD_SPR.Trim) < FormatDateForEqual("18.06.2004") Then
                    MsgError("Дата заполнения Справки о подтверждающих документах" & ControlChars.CrLf _
                             & "раньше даты вступления в силу Положения Банка России № 258-П от 01.06.2004 г." & ControlChars.CrLf _
                             & "т.е. раньше 18.06.2004 г.", "Сообщение об ошибке")
                Else
                    MsgError("Справочник кодов видов ПД на дату " + pD_SPR + " для указанного типа ПС " + pTypePS + " пуст.", "Сообщение")
                End If
            Else
                For i = 0 To pDS.Tables(0).Rows.Count - 1
                    CmbKOD.Items.Add(pDS.Tables(0).Rows(i).Item("KOD"))
                Next
                Read_CONFIRM_DOC_NAMES = 0 'успешно
            End If
        Catch ex As Exception
            Read_CONFIRM_DOC_NAMES = 16
            MsgError("Ошибка чтения информации из таблицы CONFIRM_DOC." & ControlChars.CrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function


    ''' <summary>
    ''' Returns the transaction-passport date through sD_PS as dd.MM.yyyy text, or an empty string
    ''' when there is no row, D_PS is DBNull, or the read fails. The caller has to check for the
    ''' empty string.
    ''' </summary>
    Public Sub Def_D_PS(ByRef sD_PS As String, ByVal RESIDENT_ID As String, ByVal PS_ID As String)
        'возвращает дату паспорта сделки

        Dim SqlCmd As String
        Dim ReadDA As SqlDataAdapter
        Dim ReadDS As New DataSet
        Try
            SqlCmd = "EXECUTE PS_SELECT_BY_ID " _
                   + " @BANK_ID     = " + gBANK_ID.ToString + "," _
                   + " @RESIDENT_ID = @pRESIDENT_ID," _
                   + " @PS_ID       = @pPS_ID"
            ReadDA = New SqlDataAdapter(SqlCmd, gConString)
            ' Resident and passport ids arrive as strings and are sent as string parameters, so
            ' the server converts them to the types the procedure expects.
            ReadDA.SelectCommand.Parameters.AddWithValue("@pRESIDENT_ID", RESIDENT_ID)
            ReadDA.SelectCommand.Parameters.AddWithValue("@pPS_ID", PS_ID)
            ReadDA.SelectCommand.CommandTimeout = gCommandTimeout
            ReadDA.Fill(ReadDS)

            If ReadDS.Tables(0).Rows.Count <= 0 Then
                'таблица фактически содержала 0 строк
                sD_PS = ""
            Else
                If Convert.IsDBNull(ReadDS.Tables(0).Rows(0).Item("D_PS")) Then
                    sD_PS = ""
                Else
                    sD_PS = Format$(ReadDS.Tables(0).Rows(0).Item("D_PS"), "dd.MM.yyyy")
                End If
            End If

        Catch ex As Exception
            sD_PS = ""
            MsgError("Ошибка чтения информации из таблицы PS." + ControlChars.CrLf + "Некорректно определена дата ПС" + ex.ToString, "Сообщение об ошибке")

        Finally
            gConString.Close()
        End Try
    End Sub

    'Возвращает 0 - если загрузка успешна
    '           8 - если в таблице фактически содержалось 0 строк
    '          16 - ошибка при считывании данных
    Public Function ReadBanksWithDV(ByRef Cmb As Windows.Forms.ComboBox, ByRef DV As DataView) As Integer
        ' Returns two outputs: Cmb gets bank names and DV gets the filtered view behind them. The
        ' combo items are added in view order, so the position of an item in Cmb matches the row
        ' at the same position in DV as long as the view is not re-sorted or re-filtered.
        Dim ReadDA As SqlDataAdapter
        Dim ReadDS As New DataSet
        Try
            ReadDA = New SqlDataAdapter("EXECUTE BANKS_SELECT", gConString)
            ReadDS.Clear()
            ReadDA.SelectCommand.CommandTimeout = gCommandTimeout
            ReadDA.Fill(ReadDS)

            DV = ReadDS.Tables(0).DefaultView
            ' The current user's bank ids are joined with commas; for banks 3 and 7 the filter
            ' becomes "BANK_ID in (3,7)".
            Dim bankList As String = String.Join(Of Integer)(",", BCCAS.Current.User.Banks)
            ' With no banks assigned, the filter "1 = 0" matches nothing, so the user sees no
            ' banks and the function returns 8 rather than showing every bank.
            DV.RowFilter = If(bankList.Length = 0, "1 = 0", String.Format("BANK_ID in ({0})", bankList))

            ' The empty check is made on the filtered view, not the table, so banks that exist but
            ' are not assigned to the user also produce code 8.
            If DV.Count <= 0 Then
                'таблица фактически содержала 0 строк
                ReadBanksWithDV = 8
                MsgBox("Список банков (филиалов) пуст.", MsgBoxStyle.Information, "Сообщение")
            Else
                For i As Integer = 0 To DV.Count - 1
                    Cmb.Items.Add(DV.Item(i).Item("NAMEB").ToString.Trim)
                Next
                ReadBanksWithDV = 0
            End If
        Catch ex As Exception
            ReadBanksWithDV = 16
            MsgError("Ошибка чтения информации из таблицы BANKS." + ControlChars.CrLf + ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function

    ''' <summary>
    ''' CmbVIDOP is typed Object and bound late, so it works with any control that has an Items.Add
    ''' method; an object without one fails at run time and the function returns 16. PR is passed
    ''' ByRef but never changed.
    ''' </summary>
    Public Function Read_VIDOP_321P(ByRef CmbVIDOP As Object, ByRef PR As Integer) As Integer
        Dim SqlCmd As String
        Dim ReadDA As SqlDataAdapter
        Dim ReadDS As New DataSet
        Dim i As Integer

        Try
            SqlCmd = "EXECUTE VIDOP_321P_SELECT  @PR = " + PR.ToString
            ReadDA = New SqlDataAdapter(SqlCmd, gConString)
            ReadDA.SelectCommand.CommandTimeout = gCommandTimeout
            ReadDA.Fill(ReadDS)

            If ReadDS.Tables(0).Rows.Count <= 0 Then
                Read_VIDOP_321P = 8 'таблица фактически содержала 0 строк
                MsgError("Справочник видов операций пуст.", "Сообщение")
            Else
                For i = 0 To ReadDS.Tables(0).Rows.Count - 1
                    ' Each item is "<KOD padded to 5 characters> - <NAMEO>", so code "10" with
                    ' name "Export" becomes "10    - Export". Callers can read the code back from
                    ' the first five characters of the item.
                    CmbVIDOP.Items.Add(ReadDS.Tables(0).Rows(i).Item("KOD").ToString.Trim.PadRight(5, " "c) + " - " + ReadDS.Tables(0).Rows(i).Item("NAMEO").ToString.Trim)
                Next
                Read_VIDOP_321P = 0 'успешно
            End If
        Catch ex As Exception
            Read_VIDOP_321P = 16
            MsgError("Ошибка чтения информации из таблицы  VIDOP_321P." & ControlChars.CrLf & ex.ToString, "Сообщение об ошибке")
        Finally
            gConString.Close()
        End Try
    End Function
End Module
