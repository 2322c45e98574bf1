''' <summary>
''' Shows one statistical record for the current bank, identified by the ID passed to the
''' constructor and kept for the queries. On load it selects the main tab, removes a hidden tab,
''' then calls dbo.STAT_SELECT_BY_ID and copies the first returned row into read-only text boxes,
''' turning database nulls into empty text. While filling, it calls dbo.STAT_G10_SELECT to load a
''' grid. If the main query fails or returns no rows, the form reports it and closes. If a
''' registration number was found, it is added to the window caption, and labels are made bold last.
''' </summary>
Public Class FrmSTAT_Info

    Private STAT_ID As String = ""

    Public Sub New(ByVal pSTAT_ID As String)

        ' Этот вызов является обязательным для конструктора форм Windows Forms.
        InitializeComponent()

        ' Добавьте все функции инициализации после вызова InitializeComponent().
        Me.STAT_ID = pSTAT_ID

    End Sub
    Private Sub FrmSTAT_Info_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The main tab is selected before TabNotVisible is disposed, which removes that tab from
        ' the control for the life of the form.
        TabSTAT.SelectedTab = TabOSNOV
        TabNotVisible.Dispose()

        ReadSTAT_Info()

        ' Uses the value FillFields just wrote, so with caption "Form" and REGNUM "123" the title
        ' becomes "Form номер 123"; an empty number leaves the caption unchanged.
        If tbREGNUM.Text.Length > 0 Then
            Me.Text = Me.Text & " номер " & tbREGNUM.Text
        End If

        Common.SetLabelsBold(Me)

    End Sub
    ''' <summary>
    ''' Success with rows fills the form; success with zero rows shows an information message and
    ''' closes; a failed call shows the error and closes.
    ''' </summary>
    Private Sub ReadSTAT_Info()

        Dim SQL As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.STAT_SELECT_BY_ID", CommandType.StoredProcedure)
        SQL.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        SQL.Parameters.AddWithValue("@STAT_ID", STAT_ID)

        Dim exec As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SQL)

        If exec.Status = BCCAS.Security.ExecuteCommandStatus.Success Then

            If exec.DT.Rows.Count > 0 Then
                FillFields(exec.DT)
            Else
                BCCAS.Message.Information("Информация о статистической форме учета перемещения товаров не найдена в базе данных валютного контроля.", Me.Text)
                Me.Close()
            End If

        Else
            BCCAS.Message.Error("Произошла ошибка при выполнении хранимой процедуры чтения информации о статформе.", exec.Error, Me.Text)
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' The grid is replaced only when the call succeeds and returns rows; zero rows leave it as it
    ''' was, and a failure is reported without closing the form.
    ''' </summary>
    Private Sub ReadG10_Info()

        Dim SQL As SqlClient.SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.STAT_G10_SELECT", CommandType.StoredProcedure)
        SQL.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        SQL.Parameters.AddWithValue("@STAT_ID", STAT_ID)

        Dim exec As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SQL)

        If exec.Status = BCCAS.Security.ExecuteCommandStatus.Success Then

            If exec.DT.Rows.Count > 0 Then
                gridG10.UpdateDataSource(exec.DT)

            End If
        Else
            BCCAS.Message.Error("Произошла ошибка при выполнении хранимой процедуры чтения информации графы 10 статформы.", exec.Error, Me.Text)
        End If

    End Sub
    ''' <summary>
    ''' Reads only row 0, so the caller must ensure at least one row exists.
    ''' </summary>
    Private Sub FillFields(ByVal DT As DataTable)

        If IsDBNull(DT.Rows(0)("NAMER")) Then
            tbNAMER.Text = ""
        Else
            tbNAMER.Text = DT.Rows(0)("NAMER").ToString
        End If

        If IsDBNull(DT.Rows(0)("N_PS")) Then
            tbN_PS.Text = ""
        Else
            tbN_PS.Text = DT.Rows(0)("N_PS").ToString
        End If

        tbREGNUM.Text = If(IsDBNull(DT.Rows(0)("REGNUM")), "", DT.Rows(0)("REGNUM").ToString)

        tbREGNUM_CANCEL.Text = If(IsDBNull(DT.Rows(0)("REGNUM_CANCEL")), "", DT.Rows(0)("REGNUM_CANCEL").ToString)
        tbG04.Text = If(IsDBNull(DT.Rows(0)("G04")), "", DT.Rows(0)("G04").ToString)
        tbG07_KOD.Text = If(IsDBNull(DT.Rows(0)("G07_KOD")), "", DT.Rows(0)("G07_KOD").ToString)
        tbVAL_NAME.Text = If(IsDBNull(DT.Rows(0)("VAL_NAME")), "", DT.Rows(0)("VAL_NAME").ToString)
        tbG07_STOIM.Text = If(IsDBNull(DT.Rows(0)("G07_STOIM")), "", DT.Rows(0)("G07_STOIM").ToString)
        ' Reformats the cost text after it is assigned, so the raw database text is never left
        ' shown.
        Common.FormatInputSum(tbG07_STOIM, 22)
        tbG06_KOD.Text = If(IsDBNull(DT.Rows(0)("G06_KOD")), "", DT.Rows(0)("G06_KOD").ToString)
        tbG08_KOD.Text = If(IsDBNull(DT.Rows(0)("G08_KOD")), "", DT.Rows(0)("G08_KOD").ToString)
        tbDATE_O.Text = If(IsDBNull(DT.Rows(0)("DATE_O")), "", DT.Rows(0)("DATE_O").ToString)
        ' Cancellation, update and load dates are shown as day.month.year hours:minutes, while
        ' DATE_O is displayed with plain ToString.
        tbDATE_CANCEL.Text = If(IsDBNull(DT.Rows(0)("DATE_CANCEL")), "", Format(DT.Rows(0)("DATE_CANCEL"), "dd.MM.yyyy HH:mm"))
        tbDEL_SF.Text = If(IsDBNull(DT.Rows(0)("DEL_SF")), "", DT.Rows(0)("DEL_SF").ToString)
        tbUPD_SF.Text = If(IsDBNull(DT.Rows(0)("UPD_SF")), "", Format(DT.Rows(0)("UPD_SF"), "dd.MM.yyyy HH:mm"))

        tbG03_NAM.Text = If(IsDBNull(DT.Rows(0)("G03_NAM")), "", DT.Rows(0)("G03_NAM").ToString)
        tbG03_OGRN.Text = If(IsDBNull(DT.Rows(0)("G03_OGRN")), "", DT.Rows(0)("G03_OGRN").ToString)
        tbG03_INN.Text = If(IsDBNull(DT.Rows(0)("G03_INN")), "", DT.Rows(0)("G03_INN").ToString)
        tbG03_KPP.Text = If(IsDBNull(DT.Rows(0)("G03_KPP")), "", DT.Rows(0)("G03_KPP").ToString)


        ' Runs in the middle of filling, so a grid error message appears before the remaining
        ' fields are set.
        ReadG10_Info()

        tbD_LOAD.Text = If(IsDBNull(DT.Rows(0)("D_LOAD")), "", Format(DT.Rows(0)("D_LOAD"), "dd.MM.yyyy HH:mm"))
        tbVBK_STATUS_Text.Text = If(IsDBNull(DT.Rows(0)("VBK_STATUS_Text")), "", DT.Rows(0)("VBK_STATUS_Text").ToString)
        tbOPER.Text = If(IsDBNull(DT.Rows(0)("OPER")), "", DT.Rows(0)("OPER").ToString)
        tbTEL_OPER.Text = If(IsDBNull(DT.Rows(0)("TEL_OPER")), "", DT.Rows(0)("TEL_OPER").ToString)

        ' Has no DBNull check, unlike the other columns; DBNull.ToString returns an empty string,
        ' giving the same result.
        tbSTAT_ID.Text = DT.Rows(0)("STAT_ID").ToString

    End Sub

End Class
