' Shows a read-only card for one goods declaration, identified by the ID passed to the
' constructor. On load, ReadGTD_Info runs the dbo.GTD_SELECT_BY_ID procedure for the current bank
' and that ID, and FillFields copies the first returned row into the text boxes. Partway through
' filling, FillFields calls ReadG44_Info, which loads the box 44 rows into gridG44. Only after
' filling does the form caption get the declaration number and the labels get bolded. Nothing is
' written back to the database.
Imports System.Data.SqlClient

Public Class FrmGTD_Info
    Dim GTD_ID As String = ""

    Public Sub New(ByVal pGTD_ID As String)

        InitializeComponent()

        GTD_ID = pGTD_ID
    End Sub

    ''' <summary>
    ''' The order matters: the tab is chosen and the hidden page disposed before reading, and the
    ''' caption and bold labels are applied only after the fields are filled.
    ''' </summary>
    Private Sub FrmGTD_Info_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TabGTD.SelectedTab = TabOSNOV
        ' Disposing the tab page removes it from TabGTD, so it never appears at run time.
        TabNotVisible.Dispose()

        ReadGTD_Info()
        ' If the read failed or found nothing and Close was already requested, tbND stays empty,
        ' so the caption is left unchanged; the rest of this handler still runs.
        If tbND.Text.Length > 0 Then
            Me.Text = Me.Text + " номер " + tbND.Text
        End If
        Common.SetLabelsBold(Me)
    End Sub

    Private Sub ReadGTD_Info()
        Dim SQL_C As SqlClient.SqlCommand

        SQL_C = BCCAS.Current.Sql.NewSqlCommand("dbo.GTD_SELECT_BY_ID", CommandType.StoredProcedure)

        SQL_C.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        SQL_C.Parameters.AddWithValue("@GTD_ID", GTD_ID)

        ' A Status of 0 means the procedure succeeded, and Result.DT then holds its rows. Any
        ' other status carries the details in Result.Error.
        Dim Result As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SQL_C)
        If Result.Status = 0 Then
            If Result.DT.Rows.Count > 0 Then
                FillFields(Result.DT)
            Else
                ' If the procedure succeeds but returns no rows, the user gets an information
                ' message and the form closes. A failed call instead shows an error and also
                ' closes.
                BCCAS.Message.Information("Информация о декларации на товары не найдена в базе данных валютного контроля.", Me.Text)
                Me.Close()
            End If
        Else
            BCCAS.Message.Error("Произошла ошибка при выполнении хранимой процедуры чтения информации о ДТ.", Result.Error, Me.Text)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the main read, a failure here only shows an error. The form stays open with the other
    ''' fields already filled.
    ''' </summary>
    Private Sub ReadG44_Info()
        Dim SQL_C As SqlClient.SqlCommand

        SQL_C = BCCAS.Current.Sql.NewSqlCommand("dbo.GTD_G44_SELECT", CommandType.StoredProcedure)

        SQL_C.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        SQL_C.Parameters.AddWithValue("@GTD_ID", GTD_ID)

        Dim Result As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(SQL_C)
        If Result.Status = 0 Then
            ' With zero rows, UpdateDataSource is not called, so the grid keeps whatever it showed
            ' before.
            If Result.DT.Rows.Count > 0 Then
                gridG44.UpdateDataSource(Result.DT)
            End If
        Else
            BCCAS.Message.Error("Произошла ошибка при выполнении хранимой процедуры чтения информации о графе 44 ДТ.", Result.Error, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Only row 0 is used; any extra rows from the procedure are ignored. Every column named below
    ''' must exist in the result, or the DataRow indexer throws. Most fields turn DBNull into an
    ''' empty box and otherwise show the value's ToString.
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

        If IsDBNull(DT.Rows(0)("ND")) Then
            tbND.Text = ""
        Else
            tbND.Text = DT.Rows(0)("ND").ToString
        End If

        If IsDBNull(DT.Rows(0)("G011")) Then
            tbG011.Text = ""
        Else
            tbG011.Text = DT.Rows(0)("G011").ToString
        End If

        If IsDBNull(DT.Rows(0)("PR_DU")) Then
            tbPR_DU.Text = ""
        Else
            ' The value is trimmed before matching, so " 1 " is treated as "1". Known codes get a
            ' descriptive label, and any other value is shown trimmed, as is.
            Select Case DT.Rows(0)("PR_DU").ToString.Trim
                Case "0"
                    tbPR_DU.Text = "0 - без особенностей"
                Case "1"
                    tbPR_DU.Text = "1 - помещение товаров под таможенную процедуру свободной таможенной зоны или закрытие процедуры свободной таможенной зоны"
                Case Else
                    tbPR_DU.Text = DT.Rows(0)("PR_DU").ToString.Trim
            End Select
        End If

        If IsDBNull(DT.Rows(0)("PR1_DU")) Then
            tbPR1_DU.Text = ""
        Else
            ' These codes are compared as two-character strings, so a stored "1" does not match
            ' "01" and is shown raw as "1".
            Select Case DT.Rows(0)("PR1_DU").ToString.Trim
                Case "00"
                    tbPR1_DU.Text = "00 – без завышения стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
                Case "01"
                    tbPR1_DU.Text = "01 – завышение стоимости ввозимых на территорию РФ товаров относительно их рыночной стоимости"
                Case Else
                    tbPR1_DU.Text = DT.Rows(0)("PR1_DU").ToString.Trim
            End Select
        End If


        If IsDBNull(DT.Rows(0)("G0121")) Then
            tbG0121.Text = ""
        Else
            tbG0121.Text = DT.Rows(0)("G0121").ToString
        End If
        ' The name is appended even when the code was DBNull. In that case the box reads " - "
        ' plus the name; for example, code "A1" with name "N" gives "A1 - N".
        If Not IsDBNull(DT.Rows(0)("G0121_NAME")) Then
            tbG0121.Text = tbG0121.Text + " - " + DT.Rows(0)("G0121_NAME").ToString
        End If

        If IsDBNull(DT.Rows(0)("G07")) Then
            tbG07.Text = ""
        Else
            tbG07.Text = DT.Rows(0)("G07").ToString
        End If
        If Not IsDBNull(DT.Rows(0)("G07_NAME")) Then
            tbG07.Text = tbG07.Text + " - " + DT.Rows(0)("G07_NAME").ToString
        End If

        If IsDBNull(DT.Rows(0)("G090")) Then
            tbG090.Text = ""
        Else
            tbG090.Text = DT.Rows(0)("G090").ToString
        End If

        If IsDBNull(DT.Rows(0)("G091")) Then
            tbG091.Text = ""
        Else
            tbG091.Text = DT.Rows(0)("G091").ToString
        End If

        If IsDBNull(DT.Rows(0)("G097")) Then
            tbG097.Text = ""
        Else
            tbG097.Text = DT.Rows(0)("G097").ToString
        End If

        If IsDBNull(DT.Rows(0)("G092")) Then
            tbG092.Text = ""
        Else
            tbG092.Text = DT.Rows(0)("G092").ToString
        End If


        If IsDBNull(DT.Rows(0)("G221")) Then
            tbG221.Text = ""
        Else
            tbG221.Text = DT.Rows(0)("G221").ToString
        End If
        ' The currency box follows the same code-plus-name pattern, but it takes its name from
        ' VAL_NAME.
        If Not IsDBNull(DT.Rows(0)("VAL_NAME")) Then
            tbG221.Text = tbG221.Text + " - " + DT.Rows(0)("VAL_NAME").ToString
        End If

        If IsDBNull(DT.Rows(0)("G222")) Then
            tbG222.Text = ""
        Else
            tbG222.Text = DT.Rows(0)("G222").ToString
        End If
        If IsDBNull(DT.Rows(0)("SUM_N")) Then
            tbSUM_N.Text = ""
        Else
            tbSUM_N.Text = DT.Rows(0)("SUM_N").ToString
        End If


        If IsDBNull(DT.Rows(0)("G28212")) Then
            tbG28212.Text = ""
        Else
            tbG28212.Text = DT.Rows(0)("G28212").ToString
        End If
        If Not IsDBNull(DT.Rows(0)("G28212_NAME")) Then
            tbG28212.Text = tbG28212.Text + " - " + DT.Rows(0)("G28212_NAME").ToString
        End If


        If IsDBNull(DT.Rows(0)("G28221")) Then
            tbG28221.Text = ""
        Else
            tbG28221.Text = DT.Rows(0)("G28221").ToString
        End If
        If Not IsDBNull(DT.Rows(0)("G28221_NAME")) Then
            tbG28221.Text = tbG28221.Text + " - " + DT.Rows(0)("G28221_NAME").ToString
        End If


        If IsDBNull(DT.Rows(0)("GD0")) Then
            tbGD0.Text = ""
        Else
            tbGD0.Text = DT.Rows(0)("GD0").ToString
        End If
        If Not IsDBNull(DT.Rows(0)("GD0_NAME")) Then
            tbGD0.Text = tbGD0.Text + " - " + DT.Rows(0)("GD0_NAME").ToString
        End If


        If IsDBNull(DT.Rows(0)("GD1")) Then
            tbGD1.Text = ""
        Else
            ' The value goes through CDate, so it must be a date or a convertible string; it is
            ' shown as day.month.year.
            tbGD1.Text = Format(CDate(DT.Rows(0)("GD1")), "dd.MM.yyyy")
        End If


        If IsDBNull(DT.Rows(0)("DEL_FLAG")) Then
            tbDEL_FLAG.Text = ""
        Else
            tbDEL_FLAG.Text = DT.Rows(0)("DEL_FLAG").ToString
        End If

        If IsDBNull(DT.Rows(0)("G40_LIST")) Then
            tbG40_LIST.Text = ""
        Else
            tbG40_LIST.Text = DT.Rows(0)("G40_LIST").ToString
        End If

        ' This shows the ID held by the form rather than a column from the result.
        tbGTD_ID.Text = GTD_ID

        ' Информация о загрузке

        If IsDBNull(DT.Rows(0)("D_LOAD")) Then
            tbD_LOAD.Text = ""
        Else
            ' Unlike GD1, the load moment keeps hours and minutes in 24-hour form.
            tbD_LOAD.Text = Format(CDate(DT.Rows(0)("D_LOAD")), "dd.MM.yyyy HH:mm")
        End If

        If IsDBNull(DT.Rows(0)("VBK_STATUS_TEXT")) Then
            tbVBK_STATUS_Text.Text = ""
        Else
            tbVBK_STATUS_Text.Text = DT.Rows(0)("VBK_STATUS_TEXT").ToString
        End If

        ' Called here, between the load details and the operator fields, so the grid is filled
        ' while FillFields is still running.
        ReadG44_Info()

        If IsDBNull(DT.Rows(0)("OPER")) Then
            tbOPER.Text = ""
        Else
            tbOPER.Text = DT.Rows(0)("OPER").ToString
        End If

        If IsDBNull(DT.Rows(0)("TEL_OPER")) Then
            tbTEL_OPER.Text = ""
        Else
            tbTEL_OPER.Text = DT.Rows(0)("TEL_OPER").ToString
        End If

        ' There is no DBNull check here: DBNull.ToString gives an empty string, which falls to
        ' Case Else and leaves the box empty. The value is not trimmed, so "00 " would also fall
        ' through and be shown raw.
        Select Case DT.Rows(0)("PR_265FZ").ToString
            Case "00"
                tbPR_265FZ.Text = "00 – в ДТ отсутствуют информация о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 ст.2 265-ФЗ"
            Case "01"
                tbPR_265FZ.Text = "01 – наличие в ДТ информации о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 ч.4 ст.2 265-ФЗ"
            Case "02"
                tbPR_265FZ.Text = "02 – наличие в ДТ информации о товарах, включенных в ТН ВЭД под кодами, указанными в п.2 ч.4 ст.2 265-ФЗ"
            Case "12"
                tbPR_265FZ.Text = "12 – наличие в ДТ информации о товарах, включенных в ТН ВЭД под кодами, указанными в п.1 и п.2 ч.4 ст.2 265-ФЗ"
            Case Else
                tbPR_265FZ.Text = DT.Rows(0)("PR_265FZ").ToString
        End Select
        ' These four sums rely on the same DBNull-to-empty-string conversion. They are shown
        ' unformatted, as ToString renders them.
        tbSUM1_265FZ.Text = DT.Rows(0)("SUM1_265FZ").ToString
        tbSUM1_N_265FZ.Text = DT.Rows(0)("SUM1_N_265FZ").ToString
        tbSUM2_265FZ.Text = DT.Rows(0)("SUM2_265FZ").ToString
        tbSUM2_N_265FZ.Text = DT.Rows(0)("SUM2_N_265FZ").ToString
    End Sub

End Class
