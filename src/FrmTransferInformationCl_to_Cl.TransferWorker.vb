' Moves data from one bank client to another on a background thread and records the outcome in a
' text protocol. The button handler picks one of three stored procedures from the checked radio
' button. It packs the command and display texts into an argument array, starts the worker and
' then blocks in a modal progress dialog. The worker reads both clients' information counts, runs
' the procedure once or once per chosen grid row, and returns a two-element result of protocol
' text and failure text. The completion handler saves the protocol, reports success or failure,
' reloads the grids and closes the progress dialog, which ends the modal wait.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Text
Imports BCCAS
Partial Public Class FrmTransferInformationCl_to_Cl
    Inherits System.Windows.Forms.Form

    Private Sub btnTransfer_Click(sender As Object, e As EventArgs) Handles btnTransfer.Click
        If Not Check() Then : Exit Sub : End If

        ' A new worker is built on every click, and the three handlers are attached to this
        ' instance only.
        wTransfer = New BackgroundWorker
        wTransfer.WorkerSupportsCancellation = True
        wTransfer.WorkerReportsProgress = True
        AddHandler wTransfer.DoWork, AddressOf wTransfer_DoWork
        AddHandler wTransfer.RunWorkerCompleted, AddressOf wTransfer_RunWorkerCompleted
        AddHandler wTransfer.ProgressChanged, AddressOf wTransfer_ProgressChanged

        ' The argument array is positional and read back by index in wTransfer_DoWork: 0 is the
        ' move type code as a string, 1 the command, 2 and 3 the client names, 4 the protocol
        ' description, and 5, in the grid modes only, the chosen rows.
        Dim cmd As SqlCommand = Nothing
        Dim args() As Object = Nothing
        Dim procName As String = ""
        Dim maxProgress As Integer = 0
        If rbAll.Checked Then
            cmd = Current.Sql.NewSqlCommand("dbo.RESIDENTS_MOVE", CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID_FROM", _resident_id_from)
                .AddWithValue("@RESIDENT_ID_TO", _resident_id_to)
                .AddWithValue("@UID", Current.User.UID)
            End With
            procName = "Перенос всей информации"
            args = {"0", cmd, cmbResidentsFrom.Text, cmbResidentsTo.Text, "Вся информация"}
        End If

        If rbUK.Checked Then
            cmd = Current.Sql.NewSqlCommand("dbo.PS_MOVE", CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID_FROM", _resident_id_from)
                .AddWithValue("@RESIDENT_ID_TO", _resident_id_to)
                .AddWithValue("@UID", Current.User.UID)

                .Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output
                ' @PS_ID_FROM is added without a value; the worker sets it for each chosen row and
                ' reuses this one command for every row.
                .Add("@PS_ID_FROM", SqlDbType.Int)
            End With
            procName = "Перенос информации по УК"
            ' The description says "all" only when every grid row is chosen; for example, 3 chosen
            ' rows out of 5 give the "selected" text.
            args = {"1", cmd, cmbResidentsFrom.Text, cmbResidentsTo.Text, If(GridUK.ChosenRowCount = GridUK.Rows.Count, "Информация по всем УК", "Информация по выбранным УК"), GridUK.ChosenRows}
            ' One progress step per chosen row matches the single ReportProgress call the worker
            ' makes per row; the whole-client mode leaves the maximum at 0.
            maxProgress = GridUK.ChosenRowCount
        End If
        If rbDogovor.Checked Then
            cmd = Current.Sql.NewSqlCommand("dbo.DOGOVOR_MOVE", CommandType.StoredProcedure)
            With cmd.Parameters
                .AddWithValue("@BANK_ID", Current.Bank.ID)
                .AddWithValue("@RESIDENT_ID_FROM", _resident_id_from)
                .AddWithValue("@RESIDENT_ID_TO", _resident_id_to)
                .AddWithValue("@UID", Current.User.UID)

                .Add("@ERROR_MSG", SqlDbType.VarChar, 8000).Direction = ParameterDirection.Output
                .Add("@DOG_ID_FROM", SqlDbType.Int)
            End With
            procName = "Перенос информации по контрактам (договорам) без УНК"
            args = {"2", cmd, cmbResidentsFrom.Text, cmbResidentsTo.Text, If(GridDogovor.ChosenRowCount = GridDogovor.Rows.Count, "Информация по всем контрактам (договорам)", "Информация по выбранным контрактам (договорам)") & " без УНК", GridDogovor.ChosenRows}
            maxProgress = GridDogovor.ChosenRowCount
        End If
        ' The worker starts before the dialog exists, but its completion handler runs on the UI
        ' thread, so it reaches frmProc only once ShowDialog is pumping messages; that handler
        ' closes the dialog and returns control here.
        wTransfer.RunWorkerAsync(args)
        frmProc = New FrmProcess(procName, maxProgress, False)
        frmProc.ShowDialog()
    End Sub

    Private Sub wTransfer_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' This local shadows the form field of the same name and refers to the worker that raised
        ' the event.
        Dim wTransfer As BackgroundWorker = sender
        Dim TypeMove As String = e.Argument(0)
        Dim cmd As SqlCommand = e.Argument(1)
        Dim ResidentNameFrom As String = e.Argument(2)
        Dim ResidentNameTo As String = e.Argument(3)
        Dim SelInf As String = e.Argument(4)

        Dim protocol As New StringBuilder
        Dim LenText As String = ""

        Dim CountInfFrom1 As gCountInf = Nothing
        Dim CountInfFrom2 As gCountInf = Nothing
        Dim CountInfTo1 As gCountInf = Nothing
        Dim CountInfTo2 As gCountInf = Nothing

        Dim ListPS As New List(Of String)
        ' Counts are taken before the move so they can be compared afterwards; if either lookup
        ' returns nonzero the worker stops with an empty protocol, so no file is written and only
        ' the message is shown.
        If DefCountInf(_resident_id_from, CountInfFrom1) <> 0 Then
            e.Result = New Object() {"", "Ошибка при определении информационного состава."}
            Return
        End If
        If DefCountInf(_resident_id_to, CountInfTo1) <> 0 Then
            e.Result = New Object() {"", "Ошибка при определении информационного состава."}
            Return
        End If
        protocol.AppendLine("----------------------------------------------------------------------------")
        protocol.AppendLine("ПРОТОКОЛ ПЕРЕНОСА ИНФОРМАЦИИ ОТ ОДНОГО КЛИЕНТА БАНКА К ДРУГОМУ КЛИЕНТУ БАНКА")
        protocol.AppendLine("----------------------------------------------------------------------------")
        protocol.AppendLine("Дата и время переноса информации                 : " & Format(Date.Now, "dd.MM.yyyy HH:mm:ss"))
        protocol.AppendLine("Состав переносимой информации                    : " & SelInf)
        protocol.AppendLine("Клиент Банка, от которого переносится информация : " & ResidentNameFrom)
        protocol.AppendLine("Клиент Банка, к  которому переносится информация : " & ResidentNameTo)

        ' Whole-client move is a single call; a call that does not complete or a nonzero return
        ' ends the work with the header plus error text as the protocol, and the after-move count
        ' comparison is skipped.
        If TypeMove = "0" Then
            Try
                Dim result As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
                If result.Status <> BCCAS.Security.ExecuteCommandStatus.Complete Then : Throw New Exception("Ошибка выполнения хранимой процедуры RESIDENTS_MOVE. " & result.Error.Message)
                Else
                    If result.ReturnValue <> 0 Then : Throw New Exception("Ошибка выполнения хранимой процедуры RESIDENTS_MOVE. " & GetError(result.ReturnValue))
                    End If
                End If
            Catch ex As Exception
                protocol.AppendLine(ex.Message)
                e.Result = New Object() {protocol.ToString, ex.Message}
                Return
            End Try
        End If

        ' Each chosen row is tried on its own, so a failed row is logged and counted while later
        ' rows still run.
        If TypeMove = "1" Then
            Dim ChosenRow As List(Of DataGridViewRow) = e.Argument(5)

            Dim N_PS As String = ""
            Dim PS_ID As Integer
            Dim ErrCont As Integer = 0
            Dim cntComplee As Integer = 0
            For Each row As DataGridViewRow In ChosenRow
                N_PS = row.Cells("N_PS").FormattedValue
                ' The ID comes from the cell's display text and is converted implicitly to
                ' Integer.
                PS_ID = row.Cells("PS_ID").FormattedValue
                Try
                    cmd.Parameters("@PS_ID_FROM").Value = PS_ID
                    Dim result As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
                    If result.Status <> BCCAS.Security.ExecuteCommandStatus.Complete Then : Throw New Exception("Ошибка выполнения хранимой процедуры PS_MOVE. " & result.Error.Message)
                    Else
                        If result.ReturnValue = 0 Then
                            ListPS.Add(N_PS)
                            cntComplee = cntComplee + 1
                        Else : Throw New Exception("Ошибка выполнения хранимой процедуры PS_MOVE. " & GetError(result.ReturnValue))
                        End If
                    End If
                Catch ex As Exception
                    ErrCont = ErrCont + 1
                    protocol.AppendLine("УК № " & N_PS & vbCrLf & ex.Message)
                End Try
                ' 10 is not a percentage but a marker that wTransfer_ProgressChanged turns into
                ' one status bar step; it is sent for failed rows too, so the bar reaches its
                ' maximum either way.
                wTransfer.ReportProgress(10)
            Next

            protocol.AppendLine()
            protocol.AppendLine("Всего обработано УК : " & ChosenRow.Count.ToString() &
                                vbCrLf & "Из них : " &
                                vbCrLf & "- перенесено без ошибок      : " & cntComplee.ToString &
                                vbCrLf & "- не перенесено из-за ошибок : " & ErrCont.ToString)

            If ListPS.Count > 0 Then
                protocol.AppendLine(vbCrLf & "Список перенесённых УК:")
                protocol.AppendLine(vbTab & String.Join(vbCrLf & vbTab, ListPS))
            End If

            ' A nonempty LenText is what makes the completion handler show an error; for example,
            ' 2 of 3 rows moved gives "Перенесено УК: 2 из 3". With no chosen rows both counts are
            ' 0 and the run is reported as a success.
            If cntComplee <> ChosenRow.Count Then
                LenText = "Перенесено УК: " & cntComplee.ToString & " из " & ChosenRow.Count.ToString
            End If
        End If

        If TypeMove = "2" Then
            Dim ChosenRow As List(Of DataGridViewRow) = e.Argument(5)

            Dim KontrNum As String = ""
            Dim KontrDate As String = ""
            Dim DOG_ID As Integer
            Dim ErrCont As Integer = 0
            Dim cntComplee As Integer = 0
            For Each row As DataGridViewRow In ChosenRow
                KontrNum = row.Cells("N_KONTR").FormattedValue
                KontrDate = row.Cells("D_KONTR").FormattedValue
                DOG_ID = row.Cells("DOG_ID").FormattedValue
                Try
                    cmd.Parameters("@DOG_ID_FROM").Value = DOG_ID
                    Dim result As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(cmd)
                    If result.Status <> BCCAS.Security.ExecuteCommandStatus.Complete Then : Throw New Exception("Ошибка выполнения хранимой процедуры DOGOVOR_MOVE. " & result.Error.Message)
                    Else
                        ' Unlike the PS_MOVE branch, the failure text comes from the @ERROR_MSG
                        ' output parameter rather than from GetError on the return code.
                        If result.ReturnValue = 0 Then
                            ' ListPS is reused here to hold contract labels of the form "№ number
                            ' от date".
                            ListPS.Add($"№ {KontrNum} от {KontrDate}")
                            cntComplee = cntComplee + 1
                        Else : Throw New Exception("Ошибка выполнения хранимой процедуры DOGOVOR_MOVE. " & cmd.Parameters("@ERROR_MSG").Value.ToString())
                        End If
                    End If
                Catch ex As Exception
                    ErrCont = ErrCont + 1
                    protocol.AppendLine($"Контракт (договор) № {KontrNum} от {KontrDate}" & vbCrLf & ex.Message)
                End Try
                wTransfer.ReportProgress(10)
            Next

            protocol.AppendLine()
            protocol.AppendLine("Всего обработано контрактов (договоров) : " & ChosenRow.Count.ToString() &
                                vbCrLf & "Из них : " &
                                vbCrLf & "- перенесено без ошибок      : " & cntComplee.ToString &
                                vbCrLf & "- не перенесено из-за ошибок : " & ErrCont.ToString)

            If ListPS.Count > 0 Then
                protocol.AppendLine(vbCrLf & "Список перенесённых контрактов (договоров):")
                protocol.AppendLine(vbTab & String.Join(vbCrLf & vbTab, ListPS))
            End If

            If cntComplee <> ChosenRow.Count Then
                LenText = "Перенесено контрактов (договоров): " & cntComplee.ToString & " из " & ChosenRow.Count.ToString
            End If
        End If

        ' Counts are read again after the move; AndAlso skips the second lookup when the first
        ' fails, and if either fails the comparison section is left out without any message.
        If DefCountInf(_resident_id_from, CountInfFrom2) = 0 AndAlso DefCountInf(_resident_id_to, CountInfTo2) = 0 Then
            protocol.AppendLine()
            ' The contract mode formats the before and after counts with its own difference
            ' routine; the other two modes share GetInfCount.
            If TypeMove = "2" Then
                protocol.AppendLine(GetInfDiffForDog(CountInfFrom1, CountInfFrom2, CountInfTo1, CountInfTo2))
            Else
                protocol.AppendLine(GetInfCount(CountInfFrom1, CountInfFrom2, CountInfTo1, CountInfTo2))
            End If
        End If
        ' Element 0 is the protocol text and element 1 the failure text; an empty failure text
        ' means the move succeeded.
        e.Result = New Object() {protocol.ToString, LenText}
    End Sub
    Private Sub wTransfer_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs)
        Dim progressPercentage As Integer = e.ProgressPercentage
        ' Any other progress value is ignored, and the check guards against the dialog not yet
        ' existing.
        If progressPercentage = 10 AndAlso frmProc IsNot Nothing Then : frmProc.IncrementStatusBar() : End If
    End Sub

    Private Sub wTransfer_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' When DoWork threw, e.Result cannot be read, so the protocol is left empty and the
        ' exception message becomes the failure text.
        Dim protocol As String = If(e.Error Is Nothing, CStr(e.Result(0)), "")
        Dim LenText As String = If(e.Error Is Nothing, CStr(e.Result(1)), e.Error.Message)
        Dim FilePath As String = ""
        ' The protocol is empty only when the counts before the move could not be read or the
        ' background work itself ended with an exception.
        If protocol.Length > 0 Then
            FilePath = gPathProtokol.TrimEnd("\"c) & "\Протокол переноса информации от " & Format(Date.Now, "dd_MM_yyyy_HH_mm_ss") & ".txt"
            ' Code page 1251 writes the Cyrillic text in a single-byte Windows encoding; the file
            ' name carries the timestamp down to the second.
            System.IO.File.WriteAllText(FilePath, protocol, System.Text.Encoding.GetEncoding(1251))
            ' The written path is kept in the button's Tag, and the button is shown only when a
            ' file was actually written.
            btnProtocol.Tag = FilePath
            btnProtocol.Visible = True
            btnProtocol.Enabled = True
        End If

        If LenText.Length > 0 Then
            BCCAS.Message.Error("Перенос информации от Клиента к Клиенту не выполнен:" & vbCrLf & LenText & IIf(FilePath.Length > 0, vbCrLf & vbCrLf & "Сформирован протокол:" & vbCrLf & FilePath & " .", ""), Me.Text)
        Else
            BCCAS.Message.Information("Перенос информации от Клиента к Клиенту выполнен." & IIf(FilePath.Length > 0, vbCrLf & vbCrLf & "Сформирован протокол:" & vbCrLf & FilePath & " .", ""), "")
        End If
        ' Both the source and the target data may have changed, so the grids are reread before the
        ' progress dialog is closed.
        RefreshForms()
        ReadUK()
        ReadDogovor()
        If frmProc IsNot Nothing Then
            ' Setting DialogResult ends the modal loop in btnTransfer_Click; Dispose follows
            ' because a form shown with ShowDialog is not disposed when it closes.
            frmProc.DialogResult = DialogResult.OK
            frmProc.Close()
            frmProc.Dispose()
        End If
    End Sub

End Class
