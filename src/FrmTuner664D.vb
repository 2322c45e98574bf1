' Dialog for adding or correcting one currency row of the form 664 setup (currency code, opening
' balance and account type) and saving it through the F664_TUNER_INSERT or F664_TUNER_UPDATE
' stored procedure. Tuner664Add picks the mode on load. In edit mode the fields are filled from
' the current row of FrmTuner664.FGrid, and the original code and type are kept as the key of the
' row being replaced. After a save with result 0 the parent grid is reloaded and the saved row is
' selected again. The account type applies only to code "643"; other codes keep it blank and
' disabled.
Imports ELSANOR.GLOBAL
Imports System.Data.SqlClient

Public Class FrmTuner664D
    ''' <summary>
    ''' Currency code and account type as they were when editing began. They are sent to the update
    ''' procedure to find the existing row, and they are reset after each successful save so that a
    ''' second save goes to the row as renamed.
    ''' </summary>
    Dim KVAL_ORIGINAL As String
    Dim TypeSchet_ORIGINAL As String
    Dim sYear, sMonth As String

    Sub New(ByVal pYear As String, ByVal pMonth As String)
        InitializeComponent()
        sYear = pYear
        sMonth = pMonth
    End Sub


    Private Sub FrmTuner664D_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Marks a carriage-return keypress as handled so it gets no further processing; Enter
        ' moves focus through the KeyDown handlers instead.
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbVALK_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbKVAL.KeyDown
        ' Enter order: code, then balance, then type when it is enabled, and back to code.
        If e.KeyCode = Keys.Enter Then tbREST.Focus()
    End Sub

    Private Sub tbrest_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbREST.TextChanged
        ' Filters the balance text on every change; the helper's name suggests a minus sign is
        ' kept, and btnSave_Click rejects negative values separately.
        Common.FiltrInputSumMinus(Me.tbREST)
    End Sub

    Private Sub tbrest_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbREST.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cmbTypeSchet.Enabled = True Then
                cmbTypeSchet.Focus()
            Else
                tbKVAL.Focus()
            End If
        End If
    End Sub

    Private Sub tbrest_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbREST.LostFocus
        ' Reformats the balance once focus leaves; the "N3" in the name suggests three decimal
        ' places.
        Common.FormatInputSumN3(Me.tbREST)
    End Sub

    Private Sub FrmTuner664D_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmbTypeSchet.Items.Clear()
        ' Index 0 is the blank item. FillFields and tbKVAL_LostFocus select it to mean "no account
        ' type".
        cmbTypeSchet.Items.Add("")
        cmbTypeSchet.Items.Add("БН")
        ' The third item depends on the reporting period: its first day is compared with a fixed
        ' cutoff day, and periods before the cutoff get "ЮФ" instead of "ЮН".
        If Common.FormatDateForEqual("01." & Tuner664_Month & "." & Tuner664_Year) < Common.FormatDateForEqual("01.10.2012") Then
            cmbTypeSchet.Items.Add("ЮФ")
        Else
            cmbTypeSchet.Items.Add("ЮН")
        End If

        If Tuner664Add Then
            Me.Text = "Добавление информации"
            btnSave.Text = "Добавить"
            GroupBox1.Text = "Информация для добавления"
        Else
            Me.Text = "Коррекция информации"
            btnSave.Text = "Записать"
            GroupBox1.Text = "Информация для коррекции"
            FillFields()
            ' Captured after FillFields so the originals match the grid row exactly as it was
            ' loaded.
            KVAL_ORIGINAL = tbKVAL.Text.Trim
            TypeSchet_ORIGINAL = cmbTypeSchet.Text.Trim
        End If
    End Sub

    Private Sub FillFields()
        ' Grid columns 0, 2 and 3 of the current row hold code, balance and type; a DBNull cell
        ' becomes an empty string.
        tbKVAL.Text = IIf(IsDBNull(FrmTuner664.FGrid.Item(FrmTuner664.FGrid.CurrentRowIndex, 0)), "", FrmTuner664.FGrid.Item(FrmTuner664.FGrid.CurrentRowIndex, 0)).ToString
        tbREST.Text = IIf(IsDBNull(FrmTuner664.FGrid.Item(FrmTuner664.FGrid.CurrentRowIndex, 2)), "", FrmTuner664.FGrid.Item(FrmTuner664.FGrid.CurrentRowIndex, 2)).ToString
        ' A null type in the grid means the row has no type, so the combo stays blank and locked,
        ' just as tbKVAL_LostFocus leaves it for codes other than 643.
        If IsDBNull(FrmTuner664.FGrid.Item(FrmTuner664.FGrid.CurrentRowIndex, 3)) Then
            cmbTypeSchet.SelectedIndex = 0
            cmbTypeSchet.Enabled = False
        Else
            cmbTypeSchet.Enabled = True
            cmbTypeSchet.Text = FrmTuner664.FGrid.Item(FrmTuner664.FGrid.CurrentRowIndex, 3)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim rc As Integer
        Dim tds As New DataSet

        If tbKVAL.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует код валюты.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbKVAL.Focus()
            Exit Sub
        End If

        ' The account type is required only for code "643"; for other codes it may stay blank.
        If tbKVAL.Text.Trim = "643" And cmbTypeSchet.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует вид счёта.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            cmbTypeSchet.Focus()
            Exit Sub
        End If

        If tbREST.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствуют остатки на начало отчётного периода.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
            tbREST.Focus()
            Exit Sub
        Else
            Try
                ' A negative balance is rejected. For example, "-5,000" fails here while "0"
                ' passes.
                If CDbl(tbREST.Text) < 0 Then
                    Beep()
                    MsgBox("Некорректное значение.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                    tbREST.Focus()
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
        End If

        Dim TYPE_SCHET As Object
        ' A blank type is sent as DBNull so the procedure receives NULL, not an empty string.
        If cmbTypeSchet.Text.Trim.Length > 0 Then TYPE_SCHET = cmbTypeSchet.Text.Trim Else TYPE_SCHET = DBNull.Value

        If Tuner664Add Then
            Try
                ' Bank id, year and month are placed directly in the command text, the last two as
                ' quoted literals. Code, balance and type are bound as parameters.
                Dim sda As New SqlDataAdapter("EXECUTE F664_TUNER_INSERT" & _
                      "  @BANK_ID       = " & CStr(Common.gBANK_ID) & _
                      ",  @YEAR          = '" & Tuner664_Year & "'" & _
                      ",  @MONTH         = '" & Tuner664_Month & "'" & _
                      ",  @KVAL          = @KVAL" & _
                      ",  @REST_BEGIN    = @REST_BEGIN" & _
                      ",  @TYPE_SCHET    = @TYPE_SCHET" & _
                      ",  @RC            = 0", Common.gConString)
                sda.SelectCommand.Parameters.AddWithValue("@KVAL", tbKVAL.Text.Trim)
                ' The balance text goes through FormatSumForSQL and is then parsed with the
                ' invariant culture, where the period is the decimal separator, so the parameter
                ' is a Decimal whatever the user's locale.
                sda.SelectCommand.Parameters.AddWithValue("@REST_BEGIN", Decimal.Parse(Common.FormatSumForSQL(tbREST.Text.Trim), System.Globalization.CultureInfo.InvariantCulture))
                sda.SelectCommand.Parameters.AddWithValue("@TYPE_SCHET", TYPE_SCHET)

                sda.SelectCommand.CommandTimeout = Common.gCommandTimeout
                sda.Fill(tds)
                ' The procedure returns its status as column RC of the first row of the first
                ' result set.
                rc = Convert.ToInt32(tds.Tables(0).Rows(0)("RC"))
                ' 0 = success, 10 = general failure, 30 = the code already has a record, 40 = the
                ' code is not in the reference list. Other values show no message.
                Select Case rc
                    Case 0
                        FrmTuner664.FillTunerGrid()
                        ' After the reload, the new row is located by code and type so it is
                        ' selected in the parent grid.
                        FrmTuner664.SearchInTunerGrid(tbKVAL.Text.Trim, cmbTypeSchet.Text.Trim)
                        KVAL_ORIGINAL = tbKVAL.Text.Trim
                        TypeSchet_ORIGINAL = cmbTypeSchet.Text.Trim
                        MsgBox("Информация добавлена в базу данных.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    Case 10
                        Common.MsgError("Ошибка при добавлении информации.", Me.Text)
                    Case 30
                        Common.MsgError("Дублирование информации." & vbCrLf & "Для данного кода валюты уже есть запись в базе данных." & vbCrLf & "Информация не внесена в базу данных.", Me.Text)
                    Case 40
                        Common.MsgError("Кода валюты нет в справочнике." & vbCrLf & "Информация не внесена в базу данных.", Me.Text)
                End Select
            Catch ex As Exception
                Common.MsgError("Ошибка при добавлении информации." & vbCrLf & ex.ToString, Me.Text)
            Finally
                Common.gConString.Close()
            End Try

        Else

            Try
                Dim sda As New SqlDataAdapter("EXECUTE F664_TUNER_UPDATE" & _
                      "  @BANK_ID              = " & CStr(Common.gBANK_ID) & _
                      ",  @YEAR                 = '" & Tuner664_Year & "'" & _
                      ",  @MONTH                = '" & Tuner664_Month & "'" & _
                      ",  @KVAL                 = @KVAL" & _
                      ",  @KVAL_ORIGINAL        = @KVAL_ORIGINAL" & _
                      ",  @REST_BEGIN           = @REST_BEGIN" & _
                      ",  @TYPE_SCHET           = @TYPE_SCHET" & _
                      ",  @TYPE_SCHET_ORIGINAL  = @TYPE_SCHET_ORIGINAL" & _
                      ", " & _
                      " @RC            = 0", Common.gConString)
                sda.SelectCommand.Parameters.AddWithValue("@KVAL", tbKVAL.Text.Trim)
                ' The original key lets the procedure find the row even when the user has changed
                ' the code or type, e.g. original "840" with new "978".
                sda.SelectCommand.Parameters.AddWithValue("@KVAL_ORIGINAL", KVAL_ORIGINAL)
                sda.SelectCommand.Parameters.AddWithValue("@REST_BEGIN", Decimal.Parse(Common.FormatSumForSQL(tbREST.Text.Trim), System.Globalization.CultureInfo.InvariantCulture))
                sda.SelectCommand.Parameters.AddWithValue("@TYPE_SCHET", TYPE_SCHET)
                ' A blank original type is sent as DBNull, in line with TYPE_SCHET, so a row
                ' stored with NULL type can be matched.
                sda.SelectCommand.Parameters.AddWithValue("@TYPE_SCHET_ORIGINAL", IIf(TypeSchet_ORIGINAL.Trim.Length = 0, DBNull.Value, TypeSchet_ORIGINAL.Trim))

                sda.SelectCommand.CommandTimeout = Common.gCommandTimeout
                sda.Fill(tds)
                rc = Convert.ToInt32(tds.Tables(0).Rows(0)("RC"))
                Select Case rc
                    Case 0
                        FrmTuner664.FillTunerGrid()
                        FrmTuner664.SearchInTunerGrid(tbKVAL.Text.Trim, cmbTypeSchet.Text.Trim)
                        KVAL_ORIGINAL = tbKVAL.Text.Trim
                        ' The originals move to the saved values so that a later save in this
                        ' dialog updates the same row.
                        TypeSchet_ORIGINAL = cmbTypeSchet.Text.Trim
                        MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
                    Case 10
                        Common.MsgError("Ошибка при коррекции информации.", Me.Text)
                    Case 30
                        Common.MsgError("Дублирование информации." & vbCrLf & "Для данного кода валюты уже есть запись в базе данных." & vbCrLf & "Информация не внесена в базу данных.", Me.Text)
                    Case 40
                        Common.MsgError("Кода валюты нет в справочнике." & vbCrLf & "Изменения не внесены в базу данных.", Me.Text)
                End Select
            Catch ex As Exception
                Common.MsgError("Ошибка при коррекции информации." & vbCrLf & ex.ToString, Me.Text)
            Finally
                Common.gConString.Close()
            End Try
        End If
    End Sub

    Private Sub cmbTypeSchet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbTypeSchet.KeyDown
        If e.KeyCode = Keys.Enter Then tbKVAL.Focus()
    End Sub

    Private Sub cmbTypeSchet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbTypeSchet.KeyPress
        If CStr(e.KeyChar) = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub tbKVAL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbKVAL.LostFocus
        ' A blank code leaves the combo unchanged. "643" unlocks it. Any other code, e.g. "840",
        ' resets it to the blank item and locks it, so no type is saved for that code.
        If tbKVAL.Text.Trim.Length > 0 Then
            If tbKVAL.Text.Trim = "643" Then
                cmbTypeSchet.Enabled = True
            Else
                cmbTypeSchet.SelectedIndex = 0
                cmbTypeSchet.Enabled = False
            End If
        End If
    End Sub


    Private Sub tbKVAL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbKVAL.TextChanged

    End Sub
End Class
