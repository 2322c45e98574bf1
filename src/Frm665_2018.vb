' A Windows Forms dialog for form 0409665 that collects the report period, the bank's signatories,
' the territorial unit code and output folders, then drives stored procedures on the bank's
' database. The constructor fills the period, unit and signatory combos, output paths and signing
' date in a fixed order. Each section calculation (FillF665_R1..R3) and FillF665_PRINT returns
' True only when the procedure's @RC output is 0, and shows a message for every other code.
' CheckExistsReport decides whether PrintReport renders anything. CreateXml and ExportToKLIKO
' write the procedure output to a file and return its full path, or an empty string on failure.
Imports System.Data.SqlClient
Imports System.IO
Imports BCCAS

Partial Public Class Frm665_2018
    Inherits System.Windows.Forms.Form

#Region "КОМБИК период"
    ''' <summary>
    ''' Offers the years from 2018 through the year of Common.gBaseDate and preselects the calendar
    ''' month before the base date as the reporting period.
    ''' </summary>
    Private Sub FillCmbReportPeriod()

        Me.cmbYear.Items.Clear()
        ' With a base date in 2020 the list is 2018, 2019, 2020, and the next statement selects
        ' 2020, the last item.
        For y = 2018 To Common.gBaseDate.Year
            Me.cmbYear.Items.Add(y.ToString)
        Next
        Me.cmbYear.SelectedIndex = Me.cmbYear.Items.Count - 1

        Me.cmbMonth.Items.Clear()
        Me.cmbMonth.Items.Add("январь")
        Me.cmbMonth.Items.Add("февраль")
        Me.cmbMonth.Items.Add("март")
        Me.cmbMonth.Items.Add("апрель")
        Me.cmbMonth.Items.Add("май")
        Me.cmbMonth.Items.Add("июнь")
        Me.cmbMonth.Items.Add("июль")
        Me.cmbMonth.Items.Add("август")
        Me.cmbMonth.Items.Add("сентябрь")
        Me.cmbMonth.Items.Add("октябрь")
        Me.cmbMonth.Items.Add("ноябрь")
        Me.cmbMonth.Items.Add("декабрь")

        ' In January the previous month is December of the previous year, so the year selection
        ' also steps back one item. For base date 2020-01-15 the selection becomes December 2019.
        If Common.gBaseDate.Month = 1 Then
            Me.cmbMonth.SelectedIndex = 11
            Me.cmbYear.SelectedIndex = Me.cmbYear.SelectedIndex - 1
        Else
            ' Month is 1-based and the list index is 0-based, so subtracting 2 gives the previous
            ' month. For base month 5, index 3 selects "апрель".
            Me.cmbMonth.SelectedIndex = Common.gBaseDate.Month - 2
        End If
    End Sub

#End Region

#Region "Entities"
    Private Sub FillUpolnomB()
        '
        ' Заполнение информации из таблицы UPOLNOMB
        '
        Dim cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.UPOLNOMB_SELECT_181", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)  ' Идентификатор банка пользователя
            .AddWithValue("@PR_665", "*")
        End With

        Dim qi As BCCAS.Security.ExecuteQueryInfo
        qi = BCCAS.Security.Sql.ExecuteQuery(cmd)

        If qi.Status = 0 Then
            Me.cmbH_FIO.DataSource = qi.DT
            ' A separate copy is bound to the second combo because two controls bound to one
            ' DataTable share a position in the form's BindingContext, and choosing a head would
            ' then also change the executor.
            Me.cmbE_FIO.DataSource = qi.DT.Copy
        Else
            ' On failure neither combo gets a data source, and the error is shown with the form
            ' caption as its title.
            BCCAS.Message.Error("Ошибка чтения информации уполномоченных лиц Банка.", qi.Error, Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' Binds the table returned by VK.ReadTU to both the code and name combos, leaving neither with
    ''' a selection.
    ''' </summary>
    Private Sub FillTU()
        '
        ' kodTU
        '
        Dim dt As DataTable
        dt = VK.ReadTU()
        Me.cmbTUCode.Items.Clear()
        Me.cmbTUName.Items.Clear()
        Me.cmbTUCode.DataSource = dt
        ' Copied for the same reason as the signatory lists, so the code and name combos keep
        ' independent positions.
        Me.cmbTUName.DataSource = dt.Copy
        ' Binding selects the first row automatically, so the index is reset. While cmbTUCode
        ' stays empty, CreateXml sends @TU_CODE as DBNull.
        Me.cmbTUCode.SelectedIndex = -1
        Me.cmbTUName.SelectedIndex = -1
    End Sub

#End Region

#Region "New"
    Public Sub New()

        ' Этот вызов является обязательным для конструктора форм Windows.
        InitializeComponent()
        ' Добавьте все инициализирующие действия после вызова InitializeComponent().
        '
        ' Заполнение ComboBox периодом
        '
        FillCmbReportPeriod()
        '
        FillTU()

        ' Each output folder box starts from Common.gPathF665 with the listed trailing characters
        ' trimmed. PrintReport and the export methods append their own separator and file name.
        Me.tbXmlFilePath.Text = Common.gPathF665.TrimEnd(New Char() {Chr(&H5C), Chr(&H20)})
        Me.tbPrintFilePath.Text = Common.gPathF665.TrimEnd(New Char() {Chr(&H5C), Chr(&H20)})
        Me.tbKLIKOFilePath.Text = Common.gPathF665.TrimEnd(New Char() {Chr(&H5C), Chr(&H20)})
        Me.tbPTK_PCDFilePath.Text = Common.gPathF665.TrimEnd(New Char() {Chr(&H5C), Chr(&H20)})

        '
        ' Заполнение списков уполномоченных лиц
        FillUpolnomB()

        ' Binding the signatory lists auto-selects their first rows, so the text is cleared before
        ' ReadReportInfo runs and nothing is preselected by binding alone.
        Me.cmbH_FIO.Text = ""
        Me.cmbE_FIO.Text = ""

        Me.ReadReportInfo()

        ' Uses the same dd.MM.yyyy pattern that CreateXml and FillF665_PRINT use to parse tbD_SIGN
        ' back into a date.
        Me.tbD_SIGN.Text = Format(Common.gBaseDate, "dd.MM.yyyy")

        '
        ' Обход всех контролов, подлежащих вводу информации
        '
        AddHandlerKeyDown(Me)
        ' Runs after AddHandlerKeyDown has walked the whole control tree. Both helpers take the
        ' form as the root.
        Common.SetLabelsBold(Me)

        ' Users with the audit flag can open the dialog but cannot start report generation.
        If Current.User.IsAUDIT Then
            Me.btnMakeReport.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Recurses into every container, so controls nested in panels or group boxes also get the
    ''' Enter handler. Only tab-stop controls that are not buttons are hooked.
    ''' </summary>
    Private Sub AddHandlerKeyDown(parent As Control)
        For Each ctl As Control In parent.Controls
            If ctl.TabStop And Not TypeOf (ctl) Is Button Then
                AddHandler ctl.KeyDown, AddressOf Control_KeyDown
            End If
            If ctl.Controls.Count > 0 Then AddHandlerKeyDown(ctl)
        Next
    End Sub

    ''' <summary>
    ''' Makes Enter move focus forward like Tab. Buttons are skipped so Enter still presses them.
    ''' Setting Handled suppresses the control's own Enter processing.
    ''' </summary>
    Public Sub Control_KeyDown(sender As Object, e As KeyEventArgs)
        If Not TypeOf (sender) Is Button Then
            If e.KeyCode = Keys.Enter Then
                e.Handled = True
                ' tbPRIM is treated as the last input, so Enter there wraps focus back to the year
                ' combo instead of moving to whatever follows in tab order.
                If sender.Equals(Me.tbPRIM) Then
                    Me.cmbYear.Focus()
                Else
                    ' The arguments are forward, tab-stop controls only, nested controls included,
                    ' and wrap at the end.
                    SelectNextControl(sender, True, True, True, True)
                End If
            End If
        End If
    End Sub

#End Region

#Region "Процедуры расчёта XML"
    Private Function FillF665_R1(pYear As String, pMonth As String) As Boolean
        '
        '  Расчёт раздела 1 формы 0409665
        '
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.F665_3_CALC_R1", CommandType.StoredProcedure)

        Dim prms As SqlParameterCollection = cmd.Parameters

        prms.AddWithValue("@BANK_ID", Current.Bank.ID)
        prms.AddWithValue("@UID", Current.User.UID)

        prms.AddWithValue("@YEAR", pYear)
        prms.AddWithValue("@MONTH", pMonth)
        prms.AddWithValue("@DATE_FIX", DBNull.Value)

        prms.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output

        Dim ei As BCCAS.Security.ExecuteInfo
        ei = BCCAS.Security.Sql.ExecuteCommand(cmd)

        If ei.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            ' Codes 10 and 15 are delete failures, 20 and 25 are insert failures in the working
            ' tables, and 30 and 35 are insert failures in the FIX tables. An unlisted code is
            ' reported with its raw value.
            Select Case CInt(cmd.Parameters("@RC").Value)
                Case 0 : Return True
                Case 10 : BCCAS.Message.Error("Ошибка удаления информации из таблицы F665_3_R1.", "")
                Case 15 : BCCAS.Message.Error("Ошибка удаления информации из таблицы F665_3_R1_1.", "")
                Case 20 : BCCAS.Message.Error("Ошибка добавления строки в таблицу F665_3_R1.", "")
                Case 25 : BCCAS.Message.Error("Ошибка добавления строки в таблицу F665_3_R1_1.", "")
                Case 30 : BCCAS.Message.Error("Ошибка добавления строки в таблицу F665_3_R1_FIX.", "")
                Case 35 : BCCAS.Message.Error("Ошибка добавления строки в таблицу F665_3_R1_1_FIX.", "")
                Case Else : BCCAS.Message.Error("Необработанный код возврата при расчёте раздела 1 формы 0409665: " & cmd.Parameters("@RC").Value.ToString, "")
            End Select
        Else
            BCCAS.Message.Error("Ошибка при выполнении расчёта раздела 1 формы 0409665.", ei.Error, "")
        End If

        Return False
    End Function

    ''' <summary>
    ''' Same contract and code scheme as FillF665_R1, applied to the section 2 tables.
    ''' </summary>
    Private Function FillF665_R2(pYear As String, pMonth As String) As Boolean
        '
        '  Расчёт раздела 2 формы 0409665
        '
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.F665_3_CALC_R2", CommandType.StoredProcedure)

        Dim prms As SqlParameterCollection = cmd.Parameters

        prms.AddWithValue("@BANK_ID", Current.Bank.ID)
        prms.AddWithValue("@UID", Current.User.UID)

        prms.AddWithValue("@YEAR", pYear)
        prms.AddWithValue("@MONTH", pMonth)
        prms.AddWithValue("@DATE_FIX", DBNull.Value)

        prms.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output

        Dim ei As BCCAS.Security.ExecuteInfo
        ei = BCCAS.Security.Sql.ExecuteCommand(cmd)

        If ei.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            Select Case CInt(cmd.Parameters("@RC").Value)
                Case 0 : Return True
                Case 10 : BCCAS.Message.Error("Ошибка удаления информации из таблицы F665_3_R2.", "")
                Case 15 : BCCAS.Message.Error("Ошибка удаления информации из таблицы F665_3_R2_1.", "")
                Case 20 : BCCAS.Message.Error("Ошибка добавления строки в таблицу F665_3_R2.", "")
                Case 25 : BCCAS.Message.Error("Ошибка добавления строки в таблицу F665_3_R2_1.", "")
                Case 30 : BCCAS.Message.Error("Ошибка добавления строки в таблицу F665_3_R2_FIX.", "")
                Case 35 : BCCAS.Message.Error("Ошибка добавления строки в таблицу F665_3_R2_1_FIX.", "")
                Case Else : BCCAS.Message.Error("Необработанный код возврата при расчёте раздела 2 формы 0409665: " & cmd.Parameters("@RC").Value.ToString, "")
            End Select
        Else
            BCCAS.Message.Error("Ошибка при выполнении расчёта раздела 2 формы 0409665.", ei.Error, "")
        End If

        Return False
    End Function
    ''' <summary>
    ''' Same contract as the other section calculations. Here the codes refer to the R3_1 and R3_2
    ''' tables and their FIX copies.
    ''' </summary>
    Private Function FillF665_R3(pYear As String, pMonth As String) As Boolean
        '
        '  Расчёт раздела 3 формы 0409665
        '
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.F665_3_CALC_R3", CommandType.StoredProcedure)

        Dim prms As SqlParameterCollection = cmd.Parameters

        prms.AddWithValue("@BANK_ID", Current.Bank.ID)
        prms.AddWithValue("@UID", Current.User.UID)

        prms.AddWithValue("@YEAR", pYear)
        prms.AddWithValue("@MONTH", pMonth)
        prms.AddWithValue("@DATE_FIX", DBNull.Value)

        prms.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output

        Dim ei As BCCAS.Security.ExecuteInfo
        ei = BCCAS.Security.Sql.ExecuteCommand(cmd)

        If ei.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            Select Case CInt(cmd.Parameters("@RC").Value)
                Case 0 : Return True
                Case 10 : BCCAS.Message.Error("Ошибка удаления информации из таблицы F665_3_R3_1.", "")
                Case 15 : BCCAS.Message.Error("Ошибка удаления информации из таблицы F665_3_R3_2.", "")
                Case 20 : BCCAS.Message.Error("Ошибка добавления строки в таблицу F665_3_R3_1.", "")
                Case 25 : BCCAS.Message.Error("Ошибка добавления строки в таблицу F665_3_R3_2.", "")
                Case 30 : BCCAS.Message.Error("Ошибка добавления информации в таблицу F665_3_R3_1_FIX.", "")
                Case 35 : BCCAS.Message.Error("Ошибка добавления информации в таблицу F665_3_R3_2_FIX.", "")
                Case Else : BCCAS.Message.Error("Необработанный код возврата при расчёте раздела 3 формы 0409665: " & cmd.Parameters("@RC").Value.ToString, "")
            End Select
        Else
            BCCAS.Message.Error("Ошибка при выполнении расчёта раздела 3 формы 0409665.", ei.Error, "")
        End If

        Return False
    End Function

    ''' <summary>
    ''' Fills the print tables for all sections, passing the signatory names, phone and signing date
    ''' as currently typed. The date is parsed with dd.MM.yyyy, so the text must match that pattern.
    ''' </summary>
    Private Function FillF665_PRINT(pYear As String, pMonth As String) As Boolean
        '
        '  Подготовка таблиц для печати формы 0409665
        '
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.F665_3_FILL_ALL_R_PRINT", CommandType.StoredProcedure)

        Dim prms As SqlParameterCollection = cmd.Parameters

        prms.AddWithValue("@BANK_ID", Current.Bank.ID)
        prms.AddWithValue("@UID", Current.User.UID)

        prms.AddWithValue("@YEAR", pYear)
        prms.AddWithValue("@MONTH", pMonth)
        prms.AddWithValue("@FIO1", Me.cmbH_FIO.Text)
        prms.AddWithValue("@FIO2", Me.cmbE_FIO.Text)
        prms.AddWithValue("@TEL", Me.tbE_TEL.Text)
        prms.AddWithValue("@DATEO", BCCAS.Convert.Date.FromString(Me.tbD_SIGN.Text, "dd.MM.yyyy"))

        prms.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output

        Dim ei As BCCAS.Security.ExecuteInfo
        ei = BCCAS.Security.Sql.ExecuteCommand(cmd)

        If ei.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            Select Case CInt(cmd.Parameters("@RC").Value)
                Case 0 : Return True
                Case Else
                    ' Error codes carry the section in the hundreds digit: 120, 220 and 420 mean
                    ' an insert failed for sections 1, 2 and 4, and 130, 230 and 430 mean the
                    ' source table had no rows. So 230 means section 2 had no rows, while 10, 20
                    ' and 40 are delete failures and -1 means the procedure did not run.
                    Select Case CInt(cmd.Parameters("@RC").Value)
                        Case 10 : BCCAS.Message.Error("Ошибка удаления информации из таблицы F665_3_R1_PRINT.", "")
                        Case 20 : BCCAS.Message.Error("Ошибка удаления информации из таблицы F665_3_R2_PRINT.", "")
                        Case 40 : BCCAS.Message.Error("Ошибка удаления информации из таблицы F665_3_R4_PRINT.", "")
                        Case 120 : BCCAS.Message.Error("Ошибка добавления строки в таблицу F665_3_R1_PRINT.", "")
                        Case 130 : BCCAS.Message.Error("Ошибка: в таблице F665_3_R1 нет записей для отчёта.", "")
                        Case 220 : BCCAS.Message.Error("Ошибка добавления строки в таблицу F665_3_R2_PRINT.", "")
                        Case 230 : BCCAS.Message.Error("Ошибка: в таблице F665_3_R2 нет записей для отчёта.", "")
                        Case 420 : BCCAS.Message.Error("Ошибка добавления строки в таблицу F665_3_R4_PRINT.", "")
                        Case 430 : BCCAS.Message.Error("Ошибка: в таблице F665_3_R4 нет записей для отчёта.", "")
                        Case -1 : BCCAS.Message.Error("Процедура F665_3_FILL_ALL_R_PRINT не выполнилась.", "")

                        Case Else : BCCAS.Message.Error("Необработанный код возврата при формировании таблиц для печати формы 0409665: " & cmd.Parameters("@RC").Value.ToString, "")
                    End Select
            End Select
        Else
            BCCAS.Message.Error("Ошибка при формировании таблиц для печати формы 0409665.", ei.Error, "")
        End If

        Return False
    End Function

    Private Function CheckExistsReport(pYear As String, pMonth As String) As Integer
        '
        ' Проверка сформирован отчёт или нет
        ' 0 - отчёт ранее не формировался
        ' 10, 20 - отчёт сформирован
        '
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.F665_3_CHECK_REPORT", CommandType.StoredProcedure)

        Dim prms As SqlParameterCollection = cmd.Parameters
        prms.AddWithValue("@BANK_ID", Current.Bank.ID)
        prms.AddWithValue("@UID", Current.User.UID)

        prms.AddWithValue("@YEAR", pYear)
        prms.AddWithValue("@MONTH", pMonth)

        prms.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.Output

        Dim ei As BCCAS.Security.ExecuteInfo
        ei = BCCAS.Security.Sql.ExecuteCommand(cmd)

        If ei.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
            Return CInt(cmd.Parameters("@RC").Value)
        Else
            BCCAS.Message.Error("Ошибка при определении факта формирования отчета по форме 0409665.", ei.Error, "")
            Return 0
        End If

    End Function

#End Region

#Region "Формирование печатных форм форм"
    ''' <summary>
    ''' Prints nothing until CheckExistsReport reports a formed report. Print type 0 writes a Word
    ''' file to the print folder, and any other value opens an on-screen viewer.
    ''' </summary>
    Private Sub PrintReport(pYear As String, pMonth As String, pPrintType As Integer)
        Dim returnValue As Integer, fileNm As String

        returnValue = CheckExistsReport(pYear, pMonth)

        If returnValue = 0 Then ' таблицы для формирования печатной формы не созданы
            ' MonthName needs a number, so pMonth must convert with CInt.
            BCCAS.Message.Information("Выполните формирование отчёта по форме 0409665 за " & MonthName(CInt(pMonth)) & " " & pYear & " .", "")
        Else

            ' Slashes in the registration number are replaced because they cannot appear in a file
            ' name. For folder C:\Out, number 1234/5, year "2018" and month "03", the file is
            ' C:\Out\F0409665_1234_5_201803.doc.
            If pPrintType = 0 Then
                ' подготовка названия выходного файла
                fileNm = Me.tbPrintFilePath.Text.TrimEnd(New Char() {Chr(&H5C), Chr(&H20)}) & "\F0409665_" & Current.Bank.REGNB.Replace("/", "_") & "_" & pYear & pMonth & ".doc"

                ' The fourth argument is "0" only when the check returned 20, and an empty string
                ' for 10 or any other non-zero code.
                FrmReportViewer.Print_MOTCH665_181I("ToWord",
                                                         pYear,
                                                         pMonth,
                                                         If(returnValue = 20, "0", ""),
                                                         Me.cmbH_FIO.Text.Trim,
                                                         Me.cmbE_FIO.Text.Trim,
                                                         Me.tbE_TEL.Text.Trim,
                                                         Me.tbD_SIGN.Text.Trim,
                                                         fileNm
                                     )

            Else

                ' The viewer window is shown before the shared print call. That call gets an empty
                ' export type and file name, unlike the Word branch.
                Dim frm As FrmReportViewer
                frm = New FrmReportViewer
                frm.Text = "Отчёт по форме 0409665 за " & MonthName(CInt(pMonth)) & " " & pYear.Trim & " г."
                frm.Show()


                FrmReportViewer.Print_MOTCH665_181I("",
                                                         pYear,
                                                         pMonth,
                                                         If(returnValue = 20, "0", ""),
                                                         Me.cmbH_FIO.Text.Trim,
                                                         Me.cmbE_FIO.Text.Trim,
                                                         Me.tbE_TEL.Text.Trim,
                                                         Me.tbD_SIGN.Text.Trim,
                                                         ""
                                                        )
            End If

        End If
    End Sub

#End Region

#Region "Xml"
    ''' <summary>
    ''' Asks the database to build the XML and its file name, then saves the content into the XML
    ''' folder. Returns the saved path, or "" after showing an error.
    ''' </summary>
    Private Function CreateXml(pYear As String, pMonth As String) As String
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.F665_3_TO_XML", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@UID", Current.User.UID)

            .AddWithValue("@YEAR", pYear)
            .AddWithValue("@MONTH", pMonth)

            .AddWithValue("@D_SIGN", BCCAS.Convert.Date.FromString(tbD_SIGN.Text, "dd.MM.yyyy"))
            .AddWithValue("@HEAD_FIO", cmbH_FIO.Text.Trim)
            .AddWithValue("@HEAD_DOL", tbH_DOL.Text.Trim)
            .AddWithValue("@EXECUTOR_FIO", cmbE_FIO.Text.Trim)
            .AddWithValue("@EXECUTOR_DOL", tbE_DOL.Text.Trim)
            .AddWithValue("@EXECUTOR_TEL", tbE_TEL.Text.Trim)
            ' Optional fields that are blank after trimming go to the procedure as DBNull instead
            ' of empty strings.
            .AddWithValue("@EXECUTOR_EMAIL", If(tbE_EMAIL.Text.Trim.Length > 0, tbE_EMAIL.Text.Trim, DBNull.Value))
            .AddWithValue("@PRIM", If(tbPRIM.Text.Trim.Length > 0, tbPRIM.Text.Trim, DBNull.Value))
            .AddWithValue("@TU_CODE", If(cmbTUCode.Text.Trim.Length > 0, cmbTUCode.Text.Trim, DBNull.Value))

            ' The procedure supplies the file name, capped at 50 characters by the parameter size.
            .Add("@XML_FILENAME", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
            .Add("@XML_CONTENT", SqlDbType.Xml).Direction = ParameterDirection.Output
        End With

        Dim ei As BCCAS.Security.ExecuteInfo
        ei = BCCAS.Security.Sql.ExecuteCommand(cmd)

        With cmd.Parameters

            If ei.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
                ' Success needs both a completed execution and a procedure return value of 0. Each
                ' failure path shows a message and falls through to return "".
                If ei.ReturnValue = 0 Then
                    Dim fns As String = Me.tbXmlFilePath.Text.TrimEnd(New Char() {Chr(&H5C), Chr(0)}) & "\" & .Item("@XML_FILENAME").Value.ToString
                    Dim fc As String = .Item("@XML_CONTENT").Value.ToString

                    Try
                        ' The XML is parsed and its declaration replaced so that Save writes the
                        ' file in windows-1251, since saving to a path uses the declaration's
                        ' encoding. PreserveWhitespace keeps the procedure's layout.
                        Dim doc As XDocument = XDocument.Parse(fc, LoadOptions.PreserveWhitespace)
                        doc.Declaration = New XDeclaration("1.0", "windows-1251", Nothing)
                        doc.Save(fns, SaveOptions.None)
                        Return fns
                    Catch ex As Exception
                        ' File or parse errors are reported here, and the function then returns
                        ' "", the same result as a database failure.
                        BCCAS.Message.Error("Ошибка при создании xml файла отчёта на файловой системе.", ex, "")
                    End Try

                Else
                    BCCAS.Message.Error("Ошибка при формировании xml файла отчета по форме 0409665.", "")
                End If
            Else
                BCCAS.Message.Error("Ошибка при формировании xml файла отчета по форме 0409665.", ei.Error, "")
            End If
        End With

        Return ""
    End Function

    ''' <summary>
    ''' Same flow as CreateXml, but the procedure returns plain text. Size -1 declares a
    ''' varchar(max) output so the content is not truncated.
    ''' </summary>
    Private Function ExportToKLIKO(pYear As String, pMonth As String) As String
        Dim cmd As SqlCommand = Current.Sql.NewSqlCommand("dbo.F665_3_TO_KLIKO", CommandType.StoredProcedure)
        With cmd.Parameters
            .AddWithValue("@BANK_ID", Current.Bank.ID)
            .AddWithValue("@UID", Current.User.UID)

            .AddWithValue("@YEAR", pYear)
            .AddWithValue("@MONTH", pMonth)

            .Add("@FILENAME", SqlDbType.VarChar, 50).Direction = ParameterDirection.Output
            .Add("@FILE_CONTENT", SqlDbType.VarChar, -1).Direction = ParameterDirection.Output
        End With

        Dim ei As BCCAS.Security.ExecuteInfo
        ei = BCCAS.Security.Sql.ExecuteCommand(cmd)

        With cmd.Parameters

            If ei.Status = BCCAS.Security.ExecuteCommandStatus.Success Then
                If ei.ReturnValue = 0 Then
                    Dim fns As String = Me.tbKLIKOFilePath.Text.TrimEnd(New Char() {Chr(&H5C), Chr(0)}) & "\" & .Item("@FILENAME").Value.ToString
                    Dim fc As String = .Item("@FILE_CONTENT").Value.ToString

                    Try
                        ' The text is written with code page 866 rather than the XML file's
                        ' windows-1251. An existing file with the same name is overwritten.
                        System.IO.File.WriteAllText(fns, fc, System.Text.Encoding.GetEncoding(866))
                        Return fns
                    Catch ex As Exception
                        BCCAS.Message.Error("Ошибка при создании файла на файловой системе (экспорт в KLIKO).", ex, "")
                    End Try

                Else
                    BCCAS.Message.Error("Ошибка при формировании файла (экспорт в KLIKO).", "")
                End If

            Else
                BCCAS.Message.Error("Ошибка при формировании файла (экспорт в KLIKO).", ei.Error, "")
            End If
        End With

        Return ""
    End Function


#End Region

End Class
