' Helpers for currency-control screens and reports. They build or reuse a signature-stamp bitmap
' per document type, shrink the report picture that shows it, fill combo boxes with reference
' values, and read single fields or flags by bank, resident and record ids. Most readers fill a
' DataSet through an SqlDataAdapter on the shared gConString with gCommandTimeout and look only at
' row 0 of the first table. They return an empty string or False when there is no row or the value
' is NULL, show MsgError on an exception, and close gConString in Finally. The others call stored
' procedures through BCCAS Security.Sql and check the returned status before using any result.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.IO

Imports CrystalDecisions.CrystalReports.Engine

Imports BCCAS
Imports BCCAS.SpecialDirectory
Imports BCCAS.WebService


Partial Module VK

    ''' <summary>
    ''' Returns the path of a stamp image for DOC_TYPE, or an empty string when the type is unknown,
    ''' the image cannot be built or saved, or a cached file is gone. An empty module-level
    ''' gPath_EP_* value means no cached image, so a new bitmap is built; a non-empty one is reused
    ''' only if the file still exists.
    ''' </summary>
    Public Function CheckAndGetgPath_EP(ByVal DOC_TYPE As String, ByVal RESIDENT_ID As String, _
                                        ByVal PS_ID As String, ByVal PD_SPR_ID As String, ByVal VO_SPR_ID As String) As String
        Dim resultPath As String = ""
        Dim gPath_EP As String = ""
        ' Only the four codes PS, VBK, SPD and SVO are accepted; any other code returns an empty
        ' string before any image work.
        Select Case DOC_TYPE
            Case "PS"
                gPath_EP = gPath_EP_PS
            Case "VBK"
                gPath_EP = gPath_EP_VBK
            Case "SPD"
                gPath_EP = gPath_EP_SPD
            Case "SVO"
                gPath_EP = gPath_EP_SVO
            Case Else
                resultPath = ""
                Return resultPath
        End Select
        ' An empty cached path starts the build branch; CreateES returning Nothing is taken as a
        ' failed build.
        If gPath_EP.Length = 0 Then
            Dim bmp As Bitmap = CreateES(DOC_TYPE, RESIDENT_ID, PS_ID, PD_SPR_ID, VO_SPR_ID)
            If bmp Is Nothing Then
                resultPath = "" ' Не удалось собрать изображение ЭП - пустая строка
            Else
                ' The name joins all five keys and a 14-digit timestamp, so PS, 12, 3, 0, 0 gives
                ' PS_12_3_0_0_<timestamp>.bmp in the temp folder, and repeated calls in different
                ' seconds get different files.
                gPath_EP = CreateTempFile(DOC_TYPE + "_" + RESIDENT_ID + "_" + PS_ID + "_" + PD_SPR_ID + "_" + VO_SPR_ID + "_" + Format(Date.Now, "yyyyMMddHHmmss") + ".bmp")
                Try
                    bmp.Save(gPath_EP)
                Catch ex As Exception
                    resultPath = "" ' Не удалось сохранить изображение ЭП - пустая строка
                    Return resultPath
                Finally
                    bmp.Dispose()
                End Try
                resultPath = gPath_EP
            End If
        Else
            ' A cached path whose file was deleted leaves resultPath empty; no rebuild is tried in
            ' this branch.
            If File.Exists(gPath_EP) Then ' Рисунок уже был создан
                resultPath = gPath_EP
            End If
        End If

        Return resultPath
    End Function


    ''' <summary>
    ''' Scales the report picture down so its height does not pass a per-type limit, keeping the
    ''' aspect ratio. When a cached stamp path already exists for the type, the picture is left
    ''' unchanged.
    ''' </summary>
    Public Sub GetSizeForStamp(ByRef pic As ReportObject, ByVal DOC_TYPE As String)
        Dim maxHeight As Integer

        maxHeight = 700 'При размере в 600 выходит за пределы бумаги
        ' PS and any unknown type keep the 700 limit, VBK uses 500, SPD and SVO use 650; unknown
        ' types are still scaled.
        Select Case DOC_TYPE
            Case "PS"
                If gPath_EP_PS.Length > 0 Then Exit Sub
            Case "VBK"
                If gPath_EP_VBK.Length > 0 Then Exit Sub
                maxHeight = 500
            Case "SPD"
                If gPath_EP_SPD.Length > 0 Then Exit Sub
                maxHeight = 650
            Case "SVO"
                If gPath_EP_SVO.Length > 0 Then Exit Sub
                maxHeight = 650
            Case Else

        End Select

        ' Example: height 1000 and width 800 with limit 650 gives factor 0.65, so height becomes
        ' 650 and width 520. Pictures already within the limit keep their size. With Option Strict
        ' Off the Double results are converted implicitly to the property type.
        If pic.Height > maxHeight Then
            Dim lScale As Double = maxHeight / pic.Height
            pic.Height = lScale * pic.Height
            pic.Width = lScale * pic.Width
        End If
    End Sub


    ''' <summary>
    ''' Appends the NAME column of every row from LOG_IN_OUT_NAME_DOC_SELECT to Cmb, without
    ''' clearing items already there. Returns 0 on success, 8 when the list is empty and 16 on any
    ''' exception; both failure codes also show a message.
    ''' </summary>
    Function Read_LogInOutNameDoc(ByRef Cmb As ComboBox) As Integer
        Dim Cs As String = "EXECUTE LOG_IN_OUT_NAME_DOC_SELECT "
        Dim AdapterLivel As SqlDataAdapter
        Dim _Count As Integer

        Dim i As Integer
        Dim Ds_loc As New DataSet

        Try
            AdapterLivel = New SqlDataAdapter(Cs, gConString)
            AdapterLivel.SelectCommand.CommandTimeout = gCommandTimeout
            AdapterLivel.Fill(Ds_loc)

            _Count = Ds_loc.Tables(0).Rows.Count
            ' Returning 8 here still runs Finally, so the connection is closed on every exit path.
            If _Count <= 0 Then
                Read_LogInOutNameDoc = 8
                MsgError("Справочник видов входящих (исходящих) документов валютного контроля пуст.", _
                         "Сообщение")
                Exit Function
            End If

            ' Rows are added in the order the procedure returns them, so the combo order follows
            ' the server result.
            For i = 0 To _Count - 1
                Cmb.Items.Add(Ds_loc.Tables(0).Rows(i)("NAME"))
            Next

        Catch ex As Exception
            Read_LogInOutNameDoc = 16
            MsgError("Ошибка чтения информации из таблицы LOG_IN_OUT_NAME_DOC." & vbNewLine & ex.ToString, _
                    "Сообщение об ошибке")
            Exit Function
        Finally
            ' gConString is shared by every reader in this module, so each one closes it before it
            ' returns.
            gConString.Close()
        End Try

        Read_LogInOutNameDoc = 0
    End Function


    ''' <summary>
    ''' Runs SEND_LOG_VBK_DELETE_CB_50 for the current bank and the given year, month and type.
    ''' Returns True only when the call succeeds and the procedure's return value is 0. A connection
    ''' failure, another execution failure and a non-zero return value each show their own message
    ''' and return False.
    ''' </summary>
    Function DeleteSEND_LOG_VBK_CB_50(ByVal sYear As String, ByVal sMonth As String, ByVal TypePS As String) As Boolean
        Dim SQLcomm As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("SEND_LOG_VBK_DELETE_CB_50", CommandType.StoredProcedure)

        With SQLcomm.Parameters
            .AddWithValue("@BANK_ID", gBANK_ID)
            .AddWithValue("@YEAR", sYear)
            .AddWithValue("@MONTH", sMonth)
            .AddWithValue("@TYPE_PS", TypePS)
        End With

        Dim i_info As Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(SQLcomm)

        If i_info.Status = Security.ExecuteCommandStatus.ConnectionError Then
            Message.Error("Не удалось соединиться с базой данных Валютного контроля.", i_info.Error, "Валютный контроль")
            DeleteSEND_LOG_VBK_CB_50 = False
            Exit Function
        ElseIf i_info.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка выполнения запроса на сервере.", i_info.Error, "Валютный контроль")
            DeleteSEND_LOG_VBK_CB_50 = False
            Exit Function
        End If

        ' A non-zero return value from the procedure counts as a failed delete even when the call
        ' itself succeeded.
        If i_info.ReturnValue = 0 Then
            DeleteSEND_LOG_VBK_CB_50 = True
        Else
            Message.Error("Ошибка удаления информации из таблицы SEND_LOG_VBK.", "")
            DeleteSEND_LOG_VBK_CB_50 = False
        End If

    End Function
    ''' <summary>
    ''' True only when the lookup returns a row whose SPR_ID is not NULL. A missing row shows a
    ''' message and returns False; a NULL SPR_ID returns False without a message. Values are passed
    ''' as SQL parameters, not written into the text.
    ''' </summary>
    Function IsPDInSPR(ByVal RESIDENT_ID As String, ByVal PD_ID As String) As Boolean
        Dim Cs As String = _
            "EXECUTE SPR_CONFIRM_SELECT_PD_BY_ID  @BANK_ID     = @BANK_ID" & _
            ", @RESIDENT_ID = @RESIDENT_ID" & _
            ", @PD_ID       = @PD_ID"

        Dim AdapterSpr As SqlDataAdapter
        Dim DsSpr As New DataSet

        Try
            AdapterSpr = New SqlDataAdapter(Cs, gConString)
            AdapterSpr.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            AdapterSpr.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            AdapterSpr.SelectCommand.Parameters.AddWithValue("@PD_ID", PD_ID)
            AdapterSpr.SelectCommand.CommandTimeout = gCommandTimeout
            AdapterSpr.Fill(DsSpr)

            If DsSpr.Tables(0).Rows.Count <= 0 Then
                MsgError("Информация о ПД не найдена.", _
                         "Сообщение об ошибке")
                IsPDInSPR = False
                Exit Function
            Else
                ' Only the first row is checked; any further rows are ignored.
                If IsDBNull(DsSpr.Tables(0).Rows(0)("SPR_ID")) Then
                    IsPDInSPR = False
                    Exit Function
                End If

            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & vbNewLine & ex.ToString, _
                     "Сообщение об ошибке")
            IsPDInSPR = False
            Exit Function
        Finally
            gConString.Close()
        End Try

        IsPDInSPR = True
    End Function

    ''' <summary>
    ''' Opens the month picker seeded with the trimmed current text and writes back the chosen date.
    ''' </summary>
    Public Sub SelectDateFromCalendar(ByRef tbDate As TextBox)
        Dim dtForm As FrmMonth = New FrmMonth(tbDate.Text.Trim, False)
        dtForm.ShowDialog()
        ' A blank result from the dialog, such as a cancel, keeps the old text instead of clearing
        ' the box.
        tbDate.Text = IIf(dtForm.sDate.Trim.Length > 0, dtForm.sDate.Trim, tbDate.Text)
        dtForm.Dispose()
    End Sub


    ''' <summary>
    ''' Returns the trimmed NAMEP of a partner, or an empty string. No row, a NULL value and an
    ''' exception all give the same empty result, and only the exception shows a message.
    ''' </summary>
    Function Read_InPartName_by_ID(ByVal RESIDENT_ID As Integer, ByVal PARTNER_ID As Integer) As String
        Dim Cs As String
        Dim DsB As New DataSet

        ' The integer ids are written into the command text as decimal digits rather than passed
        ' as parameters.
        Cs = "EXECUTE IN_PART_SEL_BY_ID   @BANK_ID      = " & gBANK_ID.ToString & _
                                       ",  @RESIDENT_ID  = " & RESIDENT_ID.ToString & _
                                       ",  @PARTNER_ID   = " & PARTNER_ID.ToString


        Try
            Dim AdapterB As New SqlDataAdapter(Cs, gConString)
            AdapterB.SelectCommand.CommandTimeout = gCommandTimeout
            AdapterB.Fill(DsB)

            ' Only row 0 is read; extra rows from the procedure are ignored.
            If DsB.Tables(0).Rows.Count <= 0 Then
                Return ""
            Else
                If IsDBNull(DsB.Tables(0).Rows(0)("NAMEP")) = True Then
                    Return ""
                Else
                    Return DsB.Tables(0).Rows(0)("NAMEP").ToString.Trim
                End If
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы IN_PART." & vbNewLine & ex.ToString, _
                     "Сообщение об ошибке")
            Return ""
        Finally
            gConString.Close()
        End Try
    End Function


    ''' <summary>
    ''' Same pattern as the partner reader, keyed by bank and UPOLNOMB_ID only, and returning the
    ''' trimmed FIO, or an empty string on no row, NULL or error.
    ''' </summary>
    Function Read_UpolnomB_Name_by_ID(ByVal UPOLNOMB_ID As Integer) As String
        Dim Cs As String
        Dim DsB As New DataSet

        Cs = "EXECUTE UPOLNOMB_SEL_BY_ID   @BANK_ID      = " & gBANK_ID.ToString & _
                                       ",  @UPOLNOMB_ID  = " & UPOLNOMB_ID.ToString

        Try
            Dim AdapterB As New SqlDataAdapter(Cs, gConString)
            AdapterB.SelectCommand.CommandTimeout = gCommandTimeout
            AdapterB.Fill(DsB)

            If DsB.Tables(0).Rows.Count <= 0 Then
                Return ""
            Else
                If IsDBNull(DsB.Tables(0).Rows(0)("FIO")) = True Then
                    Return ""
                Else
                    Return DsB.Tables(0).Rows(0)("FIO").ToString.Trim
                End If
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMB." & vbNewLine & ex.ToString, _
                     "Сообщение об ошибке")
            Return ""
        Finally
            gConString.Close()
        End Try
    End Function


    ''' <summary>
    ''' Like the previous reader but also keyed by RESIDENT_ID; returns the trimmed FIO from
    ''' UPOLNOMR_SEL_BY_ID, or an empty string.
    ''' </summary>
    Function Read_UpolnomR_Name_by_ID(ByVal RESIDENT_ID As Integer, ByVal UPOLNOMR_ID As Integer) As String
        Dim Cs As String
        Dim DsB As New DataSet

        Cs = "EXECUTE UPOLNOMR_SEL_BY_ID   @BANK_ID      = " & gBANK_ID.ToString & _
                                       ",  @RESIDENT_ID  = " & RESIDENT_ID.ToString & _
                                       ",  @UPOLNOMR_ID  = " & UPOLNOMR_ID.ToString

        Try
            Dim AdapterB As New SqlDataAdapter(Cs, gConString)
            AdapterB.SelectCommand.CommandTimeout = gCommandTimeout
            AdapterB.Fill(DsB)

            If DsB.Tables(0).Rows.Count <= 0 Then
                Return ""
            Else
                If IsDBNull(DsB.Tables(0).Rows(0)("FIO")) = True Then
                    Return ""
                Else
                    Return DsB.Tables(0).Rows(0)("FIO").ToString.Trim
                End If
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы UPOLNOMR." & vbNewLine & ex.ToString, _
                     "Сообщение об ошибке")
            Return ""
        Finally
            gConString.Close()
        End Try
    End Function


    ''' <summary>
    ''' Returns the column named by REKV from the first account row. With no declared return type
    ''' the result is an Object holding the raw value, not trimmed or converted.
    ''' </summary>
    Function Read_SCHET_REKV_by_ID(ByVal RESIDENT_ID As Integer, ByVal SCHET_ID As Integer, ByVal REKV As String)
        Dim Cs As String
        Dim DsSchet As New DataSet

        ' The empty-string default covers both no row and a NULL value.
        Read_SCHET_REKV_by_ID = ""

        Cs = "EXECUTE SCHET_SELECT_BY_ID  @BANK_ID     = " & gBANK_ID.ToString & _
                                       ", @RESIDENT_ID = " & RESIDENT_ID.ToString & _
                                       ", @SCHET_ID    = " & SCHET_ID.ToString
        Try
            Dim AdapterSCHET As New SqlDataAdapter(Cs, gConString)
            AdapterSCHET.SelectCommand.CommandTimeout = gCommandTimeout
            AdapterSCHET.Fill(DsSchet)

            If DsSchet.Tables(0).Rows.Count <= 0 Then
                Exit Function
            End If

            ' A REKV naming no column of the result throws inside the Try, so the caller gets an
            ' empty string and an error message.
            If Not IsDBNull(DsSchet.Tables(0).Rows(0)(REKV)) Then
                Read_SCHET_REKV_by_ID = DsSchet.Tables(0).Rows(0)(REKV)
            End If
        Catch ex As Exception
            Read_SCHET_REKV_by_ID = ""
            MsgError("Ошибка чтения информации из таблицы SCHET." & vbNewLine & ex.ToString, _
                     "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try

    End Function


    ''' <summary>
    ''' Returns the trimmed NAMEB for a partner's bank, keyed by resident, partner and bank-record
    ''' ids, or an empty string on no row, NULL or error.
    ''' </summary>
    Function Read_IN_PART_BANKS_NameB_by_ID(ByVal RESIDENT_ID As Integer, ByVal PARTNER_ID As Integer, ByVal IN_PART_BANK_ID As Integer) As String
        Dim Cs As String
        Dim DsB As New DataSet

        Cs = "EXECUTE IN_PART_BANKS_SELECT_BY_ID   @BANK_ID          = " & gBANK_ID.ToString & _
                                                ",  @RESIDENT_ID      = " & RESIDENT_ID.ToString & _
                                                ",  @PARTNER_ID       = " & PARTNER_ID.ToString & _
                                                ",  @IN_PART_BANK_ID  = " & IN_PART_BANK_ID.ToString
        Try
            Dim AdapterB As New SqlDataAdapter(Cs, gConString)
            AdapterB.SelectCommand.CommandTimeout = gCommandTimeout
            AdapterB.Fill(DsB)

            If DsB.Tables(0).Rows.Count <= 0 Then
                Return ""
            Else
                If IsDBNull(DsB.Tables(0).Rows(0)("NAMEB")) = True Then
                    Return ""
                Else
                    Return DsB.Tables(0).Rows(0)("NAMEB").ToString.Trim
                End If
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы IN_PART_BANKS." & vbNewLine & ex.ToString, _
                     "Сообщение об ошибке")
            Return ""
        Finally
            gConString.Close()
        End Try
    End Function


    ''' <summary>
    ''' Returns the trimmed NAME_DOC of a stored file record, or an empty string on no row, NULL or
    ''' error.
    ''' </summary>
    Function Read_GRAFIC_FILES_NAME_DOC_by_ID(ByVal RESIDENT_ID As Integer, ByVal FILES_ID As Integer) As String
        Dim Cs As String
        Dim DsB As New DataSet

        Cs = "EXECUTE GRAFIC_FILES_SELECT_BY_ID   @BANK_ID          = " & gBANK_ID.ToString & _
                                                ",  @RESIDENT_ID      = " & RESIDENT_ID.ToString & _
                                                ",  @FILES_ID         = " & FILES_ID.ToString
        Try
            Dim AdapterB As New SqlDataAdapter(Cs, gConString)
            AdapterB.SelectCommand.CommandTimeout = gCommandTimeout
            AdapterB.Fill(DsB)

            If DsB.Tables(0).Rows.Count <= 0 Then
                Return ""
            Else
                If IsDBNull(DsB.Tables(0).Rows(0)("NAME_DOC")) = True Then
                    Return ""
                Else
                    Return DsB.Tables(0).Rows(0)("NAME_DOC").ToString.Trim
                End If
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы GRAFIC_FILES." & vbNewLine & ex.ToString, _
                     "Сообщение об ошибке")
            Return ""
        Finally
            gConString.Close()
        End Try
    End Function
    ''' <summary>
    ''' True only when the first row's PRIZ_138 reads as the text "2". No row, any other value and
    ''' an exception all return False; only the exception shows a message.
    ''' </summary>
    Public Function IsSPD_181I(ByVal RESIDENT_ID As String, ByVal PS_ID As String, ByVal SPR_ID As String) As Boolean
        Dim Cs As String
        Dim DsSpr As New DataSet

        Cs = ""
        IsSPD_181I = False

        Cs = "EXECUTE SPR_CONFIRM_SELECT_BY_ID  @BANK_ID     = @BANK_ID" & _
                     ", @RESIDENT_ID = @RESIDENT_ID" & _
                     ", @PS_ID       = @PS_ID" & _
                     ", @SPR_ID      = @SPR_ID"
        Try
            Dim AdapterSpr As New SqlDataAdapter(Cs, gConString)
            AdapterSpr.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            AdapterSpr.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            AdapterSpr.SelectCommand.Parameters.AddWithValue("@PS_ID", PS_ID)
            AdapterSpr.SelectCommand.Parameters.AddWithValue("@SPR_ID", SPR_ID)
            AdapterSpr.SelectCommand.CommandTimeout = gCommandTimeout
            AdapterSpr.Fill(DsSpr)

            If DsSpr.Tables(0).Rows.Count <= 0 Then
                Exit Function
            End If

            ' A NULL PRIZ_138 turns into an empty string through ToString, so it compares unequal
            ' and gives False.
            If DsSpr.Tables(0).Rows(0)("PRIZ_138").ToString = "2" Then
                IsSPD_181I = True
            Else
                IsSPD_181I = False
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы SPR_CONFIRM." & vbNewLine & ex.ToString, _
                     "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try
    End Function


    ''' <summary>
    ''' Same test as IsSPD_181I on SPR_VAL_OPR_SELECT_BY_ID, keyed by resident and record id without
    ''' a PS id: True only when PRIZ_138 is "2".
    ''' </summary>
    Public Function IsSVO_181I(ByVal RESIDENT_ID As String, ByVal SPR_ID As String) As Boolean
        Dim Cs As String
        Dim DsSvo As New DataSet

        Cs = ""
        IsSVO_181I = False

        Cs = "EXECUTE SPR_VAL_OPR_SELECT_BY_ID  @BANK_ID     = @BANK_ID" & _
                     ", @RESIDENT_ID = @RESIDENT_ID" & _
                     ", @SPR_ID      = @SPR_ID"
        Try
            Dim AdapterSvo As New SqlDataAdapter(Cs, gConString)
            AdapterSvo.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID)
            AdapterSvo.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            AdapterSvo.SelectCommand.Parameters.AddWithValue("@SPR_ID", SPR_ID)
            AdapterSvo.SelectCommand.CommandTimeout = gCommandTimeout
            AdapterSvo.Fill(DsSvo)

            If DsSvo.Tables(0).Rows.Count <= 0 Then
                Exit Function
            End If

            If DsSvo.Tables(0).Rows(0)("PRIZ_138").ToString = "2" Then
                IsSVO_181I = True
            Else
                IsSVO_181I = False
            End If

        Catch ex As Exception
            MsgError("Ошибка чтения информации из таблицы SPR_VAL_OPR." & vbNewLine & ex.ToString, _
                     "Сообщение об ошибке")
            Exit Function
        Finally
            gConString.Close()
        End Try
    End Function


    ''' <summary>
    ''' Returns the raw value of column RekvName from the first row of the same procedure IsPDInSPR
    ''' uses, with the bank taken from Current.Bank.ID. Failure and no row both return DBNull.Value,
    ''' so callers must test with IsDBNull; only a failed call shows a message.
    ''' </summary>
    Function Read_PD_REKV_by_ID(ByVal RESIDENT_ID As Integer, ByVal PD_ID As Integer, ByVal RekvName As String)
        Dim SqlComm As SqlClient.SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_PD_BY_ID", CommandType.StoredProcedure)
        With SqlComm.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", RESIDENT_ID)
            .AddWithValue("@PD_ID", PD_ID)
        End With

        Dim Info As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SqlComm)
        If Info.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка чтения информации подтверждающего документа.", Info.Error, "Чтение информации ПД из базы данных")
            ' The result type is Object, so DBNull.Value can come back where a column value is
            ' expected.
            Return DBNull.Value
        End If

        If Info.DT.Rows.Count = 0 Then
            Return DBNull.Value
        End If

        Return Info.DT.Rows(0).Item(RekvName)
    End Function

    ''' <summary>
    ''' Clears the combo and adds three entries: "258-П" first for doc type PD, "117-И" first for
    ''' every other value including the empty default, then "138-И" and "181-И".
    ''' </summary>
    Sub FillInstructionIdentification(ByRef cmb As ComboBox, Optional ByVal _doc_type As String = "")
        cmb.Items.Clear()
        If _doc_type = "PD" Then
            cmb.Items.Add("258-П")
        Else
            cmb.Items.Add("117-И")
        End If
        cmb.Items.Add("138-И")
        cmb.Items.Add("181-И")
    End Sub

    ''' <summary>
    ''' Asks the server for the next SPR_ID through an output parameter.
    ''' </summary>
    Function ReadNextSPR_ID(ByVal _resident_id As Integer, ByVal _ps_id As Integer) As Integer
        Dim SqlCom As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_NEXT_SPR_ID", CommandType.StoredProcedure)
        With SqlCom.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
            .Add("@SPR_ID", SqlDbType.Int).Direction = ParameterDirection.Output
        End With

        Dim Info As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(SqlCom)
        If Info.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при определении номера справки о ПД.", Info.Error, "")
            ' Nothing in an Integer function returns 0, so a failed call and an unreadable output
            ' both give 0.
            Return Nothing
        End If

        Try
            ' A NULL output value makes CInt throw; the Catch then returns 0, the same as a failed
            ' call.
            Return CInt(SqlCom.Parameters("@SPR_ID").Value)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the header rows of a confirmation record, or Nothing when the call fails or no row
    ''' exists. The bank id comes from MDI.CurrentID.BANK_ID, not from gBANK_ID or Current.Bank.ID.
    ''' </summary>
    Function ReadSprConfirmHeader(ByVal _resident_id As Integer, _
                                  ByVal _ps_id As Integer, _
                                  ByVal _spr_id As Integer) As DataTable
        Dim Sql As SqlCommand = Current.Sql.NewSqlCommand("dbo.SPR_CONFIRM_SELECT_HEADER_SPR", CommandType.StoredProcedure)
        With Sql.Parameters
            .AddWithValue("@BANK_ID", MDI.CurrentID.BANK_ID)
            .AddWithValue("@RESIDENT_ID", _resident_id)
            .AddWithValue("@PS_ID", _ps_id)
            .AddWithValue("@SPR_ID", _spr_id)
        End With

        Dim Info As Security.ExecuteQueryInfo = Security.Sql.ExecuteQuery(Sql)
        If Info.Status <> Security.ExecuteCommandStatus.Success Then
            Message.Error("Ошибка при чтении заголовочной части СПД.", Info.Error, "")
            ReadSprConfirmHeader = Nothing
        Else
            ' An empty result becomes Nothing, so callers test for Nothing instead of checking the
            ' row count.
            If Info.DT.Rows.Count > 0 Then
                ReadSprConfirmHeader = Info.DT
            Else
                ReadSprConfirmHeader = Nothing
            End If
        End If
    End Function

End Module
