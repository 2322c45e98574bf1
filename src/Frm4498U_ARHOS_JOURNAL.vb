' Keeps a journal of archive files: it lists them from the database, shows the stored receipt
' notice for the selected one, and saves or clears that notice. FillGrid runs the
' U4498_ARHOS_SELECT procedure with the filter fields and keeps a copy of the result in DS. Each
' change of current row runs FillFieldsCurFile, which fills the edit panel and writes any stored
' notice bytes to a temp file. The user may instead pick an XML notice from disk, and
' AutoFillStatusARH and GetValueFromXML read its tags into the panel. Save4498U and
' DeleteKVITFromDB call U4498_ARHOS_KVIT_UPDATE and reload the grid on success, with the path in
' strFULLNAME_FILE_FOR_DB shared between these steps. Audit users get delete and save disabled
' after every state change that could enable them.
Option Explicit On


Imports System.IO
Imports System.IO.IsolatedStorage
Imports BCCAS.Data
Imports BCCAS.Security
Imports BCCAS.Convert.Date
Imports BCCAS.DateTime
Imports BCCAS.Convert
Imports BCCAS
Imports BCCAS.Crypto
Imports ELSANOR.Frm4498U_ES
Imports System.Data.SqlClient
Imports System.Web
Imports System.Xml
Imports BCCAS.ARM2_FILE_PROTOCOL_EVENT
Imports System.ComponentModel
Imports System.Text


Public Class Frm4498U_ARHOS_JOURNAL


#Region "0. Переменные"

    Private ts As New DataGridTableStyle                         'Стиль для таблицы
    Private tsColumnsCount As Integer = 0                        'Переменная, хранящая количество определяемых пользователем столбцов
    ''' <summary>
    ''' Set by FillGrid to the grid's row count after each load. It decides whether edit, delete and
    ''' save are enabled, and whether btnKVITOK_Click reloads with the current row.
    ''' </summary>
    Private GridDocCount As Integer = 0                          'Количество строк в гриде GridDoc
    Private CurrentColumn As Integer                             'Номер текущей колонки в гриде

    ''' <summary>
    ''' Set by FillFieldsCurFile to the ARJ_ID of the current row, or to 0 when there is no current
    ''' row.
    ''' </summary>
    Private CurrentARJ_ID As Integer
    ''' <summary>
    ''' Holds a copy of the last U4498_ARHOS_SELECT result. CurRowInDS searches it by ARJ_ID, and
    ''' FillFieldsCurFile reads the KVIT bytes from it rather than from the grid.
    ''' </summary>
    Private DS As DataSet = New DataSet
    ''' <summary>
    ''' Temp path of the last notice written from the database, opened by btnShowReplyInDB_Click.
    ''' FillFieldsCurFile sets it but never clears it, so it keeps the previous value when the new
    ''' row has no stored notice.
    ''' </summary>
    Private strFULLNAME_FILE_FROM_DB_TEMP As String = ""
    ''' <summary>
    ''' Path whose bytes Save4498U reads, checks and sends as the notice. Check_UVED sets it from
    ''' tbReplyFile, FillFieldsCurFile clears it and then sets it to the temp copy of a stored
    ''' notice, if any, and DeleteKVITFromDB clears it; otherwise it keeps its last value.
    ''' </summary>
    Private strFULLNAME_FILE_FOR_DB As String = ""

#End Region


#Region "1. Подключение форм"

    Private Sub Frm4498_JOURNAL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Index 0 is a blank entry meaning "no status filter". FillGrid maps indices 1 to 3 to the
        ' codes 0, 1 and 2.
        cmbPR_KVITOK_USL.Items.Clear()
        cmbPR_KVITOK_USL.Items.Add("")
        cmbPR_KVITOK_USL.Items.Add("Отправлен")
        cmbPR_KVITOK_USL.Items.Add("Принят")
        cmbPR_KVITOK_USL.Items.Add("Не принят")
        cmbPR_KVITOK_USL.SelectedIndex = 0

        ' This combo has no blank entry, so the selected index equals the stored status code (0, 1
        ' or 2). btnSave_Click and FillFieldsCurFile both rely on this order.
        cmbPR_KVITOK.Items.Clear()
        cmbPR_KVITOK.Items.Add("Отправлен")
        cmbPR_KVITOK.Items.Add("Принят")
        cmbPR_KVITOK.Items.Add("Не принят")

        ' These start disabled. The TextChanged handlers for tbReplyFile and LblImageInDB, and
        ' FillGrid, enable them once a row or a file is available.
        btnShowReply.Enabled = False
        btnDelReplyInDB.Enabled = False
        btnShowReplyInDB.Enabled = False

        btnEdit.Enabled = False
        btnDel.Enabled = False
        btnSave.Enabled = False

        Dim mLegend As New Dictionary(Of Color, String)
        mLegend.Add(Color.Black, "Архивный файл принят")
        mLegend.Add(Color.Red, "Архивный файл не принят")
        mLegend.Add(Color.Green, "Архивный файл отправлен")
        GridDoc.Legend = mLegend
        ' Row colour follows KVIT_REZ_ARH: NULL and "0" are green, "2" is red and any other value is black.
        ' These colours must match the legend keys above.
        GridDoc.GetRowColor = Function(index As Integer)
                                  Dim RowColor As Color
                                  If IsDBNull(GridDoc.Item("KVIT_REZ_ARH", index).Value) OrElse GridDoc.Item("KVIT_REZ_ARH", index).FormattedValue.ToString = "0" Then
                                      RowColor = Color.Green
                                  ElseIf GridDoc.Item("KVIT_REZ_ARH", index).FormattedValue.ToString = "2" Then
                                      RowColor = Color.Red
                                  Else
                                      RowColor = Color.Black
                                  End If
                                  Return RowColor
                              End Function

        ' Passing 0 means no row is reselected by key, and False suppresses the "nothing found"
        ' message on an empty first load.
        FillGrid(0, False)

        ' Runs after FillGrid so that the audit restriction overrides the buttons FillGrid has
        ' just enabled.
        If BCCAS.Current.User.IsAUDIT = True Then
            btnDelReplyInDB.Enabled = False
            btnSave.Enabled = False
        End If

        tbNUM_F_BEG.Select()
        Call SetLabelsBold(Me)

    End Sub

    ''' <summary>
    ''' Validates the filter ranges before a search. Each range is checked only when both of its
    ''' ends are filled. For example, numbers 5 and 3 are rejected with focus on the start field,
    ''' while 5 and an empty end pass. Dates are compared through their FormatDateForEqual values.
    ''' </summary>
    Private Function CheckUslOtbora() As Boolean
        Dim Flg As Boolean = False

        If tbNUM_F_BEG.Text.Trim.Length <> 0 And tbNUM_F_END.Text.Trim.Length <> 0 Then

            If CInt(tbNUM_F_BEG.Text.Trim) > CInt(tbNUM_F_END.Text.Trim) Then
                Beep()
                MsgBox("Неверный диапазон Порядкового номера архивного файла за день.", MsgBoxStyle.Exclamation, Me.Text)
                tbNUM_F_BEG.Focus()
                Return Flg
            End If

        End If

        If tbDATE_F_BEG.Text.Trim.Length <> 0 And tbDATE_F_END.Text.Trim.Length <> 0 Then

            If FormatDateForEqual(tbDATE_F_BEG.Text) > FormatDateForEqual(tbDATE_F_END.Text) Then
                Beep()
                MsgBox("Неверный диапазон дат.", MsgBoxStyle.Exclamation, Me.Text)
                tbDATE_F_BEG.Focus()
                Return Flg
            End If

        End If

        Return True

    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region "2. Процедуры"

#Region "2.1. Процедуры модуля - Списки архивных файлов ЭС"

    ''' <summary>
    ''' Reloads the grid with the current filter. pID &gt; 0 reselects the row with that ARJ_ID
    ''' after the reload. pFlagShowMsg controls whether an empty result is reported to the user.
    ''' </summary>
    Private Sub FillGrid(ByVal pID As Integer, ByVal pFlagShowMsg As Boolean)

        ' Clears the panel first, so that values from the old row do not remain if the query fails
        ' or returns no rows.
        ClearFieldsCurFile()

        Try

            Dim RC As Integer
            GridDocCount = 0

            Dim pp_KVIT As String = ""
            ' Maps the filter index to a status code string with the quote characters included.
            ' For example, index 2 ("Принят") sends '1' with the quotes. Index 0 leaves the string
            ' empty, which becomes DBNull.
            Select Case cmbPR_KVITOK_USL.SelectedIndex
                Case 1
                    pp_KVIT = "'0'"
                Case 2
                    pp_KVIT = "'1'"
                Case 3
                    pp_KVIT = "'2'"
            End Select

            ' The checkboxes are sent as 1 when checked and as NULL otherwise, never as 0.
            Dim pFlag_MINUS_CHECK As String = ""
            If chkSTATUS_MINUS_CHECK.Checked = True Then
                pFlag_MINUS_CHECK = "1"
            End If

            Dim pFlag_NULL As String = ""
            If chkSTATUS_NULL.Checked = True Then
                pFlag_NULL = "1"
            End If

            Dim Cmd As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("dbo.U4498_ARHOS_SELECT", CommandType.StoredProcedure)
            With Cmd.Parameters

                .AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
                ' An empty bound is sent as DBNull, so only the filled ends of a range restrict
                ' the search. Dates are parsed in dd.MM.yyyy format.
                .AddWithValue("@NUM_F_BEG", If(tbNUM_F_BEG.Text.Trim.Length > 0, CInt(tbNUM_F_BEG.Text), DBNull.Value))
                .AddWithValue("@NUM_F_END", If(tbNUM_F_END.Text.Trim.Length > 0, CInt(tbNUM_F_END.Text), DBNull.Value))
                .AddWithValue("@DATE_F_BEG", If(tbDATE_F_BEG.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_F_BEG.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@DATE_F_END", If(tbDATE_F_END.Text.Trim.Length > 0, BCCAS.Convert.Date.FromString(tbDATE_F_END.Text.Trim, "dd.MM.yyyy"), DBNull.Value))
                .AddWithValue("@KVIT_REZ_ARH", If(pp_KVIT.Trim.Length > 0, pp_KVIT, DBNull.Value))
                .AddWithValue("@STATUS_MINUS_CHECK", If(pFlag_MINUS_CHECK.Trim.Length > 0, CInt(pFlag_MINUS_CHECK), DBNull.Value))
                .AddWithValue("@STATUS_NULL", If(pFlag_NULL.Trim.Length > 0, CInt(pFlag_NULL), DBNull.Value))

            End With
            Dim EQI = BCCAS.Security.Sql.ExecuteQuery(Cmd)
            If EQI.Status <> ExecuteCommandStatus.OK Then
                BCCAS.Message.Error("Произошла ошибка при считывании информации из базы данных.", EQI.Error, Me.Text)
                Exit Sub
            End If

            ' Replaces the table in DS with a copy of the result, which CurRowInDS and
            ' FillFieldsCurFile then index by ARJ_ID.
            DS.Clear()
            DS.Tables.Clear()
            DS.Tables.Add(EQI.DT.Copy())

            ' Reselects by the ARJ_ID primary key only when pID is positive; otherwise no key is
            ' given.
            GridDoc.UpdateDataSource(
             EQI.DT,
             RowSelect.ByPrimaryKeys,
             If(pID <= 0, Nothing, New PrimaryKey From {{"ARJ_ID", pID}}),
             UpdateSettings.ColumnsAndRows
            )

            GridDocCount = GridDoc.RowCount

            ' Must run after the grid update so that the panel reflects the newly current row.
            FillFieldsCurFile()

        Catch ex As Exception
            ' Exit Sub inside the Try still runs the Finally block, but it skips the button
            ' updates below. Those buttons therefore keep their previous state after an error.
            BCCAS.Message.Error("Ошибка при выполнении хранимой процедуры U4498_ARHOS_SELECT.", ex, Me.Text)
            Exit Sub

        Finally
            gConString.Close()
        End Try

        ' Edit, delete and save are enabled only when the result has rows. The "nothing found"
        ' message appears only for user-initiated searches.
        If GridDocCount > 0 Then
            btnEdit.Enabled = True
            btnDel.Enabled = True
            btnSave.Enabled = True
        Else
            btnEdit.Enabled = False
            btnDel.Enabled = False
            btnSave.Enabled = False
            If pFlagShowMsg = True Then
                MsgBox("По заданным условиям отбора данных не найдено.", MsgBoxStyle.Information, Me.Text)
            End If
        End If

        ' Applied last so that audit users never get delete or save, whatever the row count.
        If BCCAS.Current.User.IsAUDIT = True Then
            btnDelReplyInDB.Enabled = False
            btnDel.Enabled = False
            btnSave.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The "minus check" flag is offered only with the "Принят" filter (index 2). For any other
    ''' filter it is unchecked as well as disabled, so FillGrid sends NULL for it.
    ''' </summary>
    Private Sub cmbPR_KVITOK_USL_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPR_KVITOK_USL.SelectedIndexChanged
        If cmbPR_KVITOK_USL.SelectedIndex = 2 Then
            chkSTATUS_MINUS_CHECK.Enabled = True
        Else
            chkSTATUS_MINUS_CHECK.Checked = False
            chkSTATUS_MINUS_CHECK.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A search that fails range validation leaves the grid unchanged, but edit and delete stay
    ''' disabled.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        btnEdit.Enabled = False
        btnDel.Enabled = False
        If CheckUslOtbora() = True Then
            FillGrid(0, True)
        End If
    End Sub

    ''' <summary>
    ''' Resets every filter to "no restriction" and reruns the search through the same path as the
    ''' Select button.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        tbNUM_F_BEG.Text = ""
        tbNUM_F_END.Text = ""
        tbDATE_F_BEG.Text = ""
        tbDATE_F_END.Text = ""
        cmbPR_KVITOK_USL.SelectedIndex = 0
        chkSTATUS_MINUS_CHECK.Checked = False
        chkSTATUS_NULL.Checked = False
        btnSelect_Click(sender, e)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        View_ARJ_Details()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, deletes the current row through Frm4498U_ES.DeleteARJ_Info, and
    ''' reloads without reselecting a row. It does nothing when there is no current row.
    ''' </summary>
    Private Sub Del_ARJ()

        If GridDoc.CurrentRowIndex < 0 Then Exit Sub

        If BCCAS.Message.Question("Вы действительно хотите удалить текущий архивный файл из Журнала регистрации?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        Frm4498U_ES.DeleteARJ_Info(CInt(GridDoc.CurrentRow.Cells("ARJ_ID").FormattedValue))

        FillGrid(0, False)

    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Del_ARJ()
    End Sub

    ''' <summary>
    ''' Passes the current ARJ_ID through shared fields on the details form, since that form reads
    ''' saveARJ_ID itself. The grid reloads and reselects the row only if the dialog sets
    ''' saveFlag_Update_OK.
    ''' </summary>
    Private Sub View_ARJ_Details()

        If GridDoc.CurrentRowIndex < 0 Then Exit Sub

        Frm4498U_ARHOS_JOURNAL_DETAILS.saveARJ_ID = GridDoc.CurrentRow.Cells("ARJ_ID").FormattedValue.ToString
        Frm4498U_ARHOS_JOURNAL_DETAILS.saveFlag_Update_OK = False
        Dim F As New Frm4498U_ARHOS_JOURNAL_DETAILS
        F.ShowDialog()

        If Frm4498U_ARHOS_JOURNAL_DETAILS.saveFlag_Update_OK = True Then
            FillGrid(CInt(Frm4498U_ARHOS_JOURNAL_DETAILS.saveARJ_ID), True)
        End If

    End Sub
#End Region

#Region "4. Сохранение КВИТОК в БД"

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' If the status combo has no selection (index -1), the text "NULL" is what reaches
        ' Save4498U.
        Dim PR_KVITOK As String = "NULL"

        If Check() = False Then Exit Sub

        Select Case cmbPR_KVITOK.SelectedIndex
            Case 0
                PR_KVITOK = "0"
            Case 1
                PR_KVITOK = "1"
            Case 2
                PR_KVITOK = "2"
        End Select

        Save4498U(PR_KVITOK)

    End Sub

    ''' <summary>
    ''' Requires a send date that is not earlier than the DATE_F value of the current row. For
    ''' example, a send date one day before DATE_F is rejected and focus moves to tbDATE_O.
    ''' </summary>
    Private Function Check() As Boolean
        Dim Flg As Boolean = False

        If tbDATE_O.Text.Trim.Length = 0 Then
            Beep()
            MsgBox("Отсутствует Дата отправления файла.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Return Flg
        End If

        If FormatDateForEqual(GridDoc.CurrentRow.Cells("DATE_F").FormattedValue.ToString) > FormatDateForEqual(tbDATE_O.Text.Trim) Then
            Beep()
            MsgBox("Дата отправления файла не должна быть ранее даты формирования.", MsgBoxStyle.Exclamation, Me.Text)
            tbDATE_O.Focus()
            Return Flg
        End If

        Return True
    End Function

    ''' <summary>
    ''' Saves the status, the remark and optionally a notice file for the current row. When a notice
    ''' path is set, the file bytes are read and its IDNOR and ARH tags must match the bank and the
    ''' row before anything is written. RC 0 means success, 10 means an update error and 15 means
    ''' the row is missing.
    ''' </summary>
    Private Sub Save4498U(ByVal pPR_KVITOK As String)

        Dim pVal_IDNOR As String = ""
        Dim pVal_ARH As String = ""
        Dim pVal_DATE_UV As String = ""
        Dim pVal_TIME_UV As String = ""
        Dim pVal_OPER As String = ""
        Dim pVal_TEL_OPER As String = ""

        Dim pPiecesOfFile(0) As Byte

        ' Check_UVED may replace strFULLNAME_FILE_FOR_DB with the file chosen in tbReplyFile.
        ' Otherwise the path set by FillFieldsCurFile, such as the temp copy of a stored notice,
        ' is used.
        If Check_UVED() = False Then Exit Sub

        ' With no notice path, the file read and the tag checks are skipped, and only the status
        ' and remark are sent.
        If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then

            Dim pFileStr As New FileStream(strFULLNAME_FILE_FOR_DB.Trim, FileMode.OpenOrCreate, FileAccess.Read)
            ReDim pPiecesOfFile(CType(pFileStr.Length, Integer))
            Try
                pFileStr.Read(pPiecesOfFile, 0, CType(pFileStr.Length, Integer))
            Catch ex1 As IOException
                pPiecesOfFile = Nothing
                MsgError("Ошибка при чтении файла ИЭС:" & vbNewLine & strFULLNAME_FILE_FOR_DB.Trim & vbNewLine & ex1.Message & vbNewLine & ex1.Source.ToString, "Чтение файла ИЭС.")
                Exit Sub
            Finally
                pFileStr.Close()
            End Try

            ' Доступ к значениям тэгов
            Try
                pVal_IDNOR = GetValueFromXML(strFULLNAME_FILE_FOR_DB.Trim, "IDNOR")
                pVal_ARH = GetValueFromXML(strFULLNAME_FILE_FOR_DB.Trim, "ARH")
                pVal_DATE_UV = GetValueFromXML(strFULLNAME_FILE_FOR_DB.Trim, "DATE_UV")
                pVal_TIME_UV = GetValueFromXML(strFULLNAME_FILE_FOR_DB.Trim, "TIME_UV")
                pVal_OPER = GetValueFromXML(strFULLNAME_FILE_FOR_DB.Trim, "OPER")
                pVal_TEL_OPER = GetValueFromXML(strFULLNAME_FILE_FOR_DB.Trim, "TEL_OPER")
            Catch ex As IOException
                MsgError("Ошибка при чтении информации из файла ИЭС:" & vbNewLine & strFULLNAME_FILE_FOR_DB.Trim & vbNewLine & ex.Message & vbNewLine & ex.Source.ToString, "Чтение файла ИЭС.")
                Exit Sub
            End Try

            ' The expected IDNOR is characters 0–3 of REGNB, then "_", then characters 5–8, which
            ' needs at least nine characters. For example, a REGNB of 123456789 gives 1234_6789.
            ' The IDNOR from the file is upper-cased before the comparison.
            If pVal_IDNOR.Trim.ToUpper <> BCCAS.Current.Bank.REGNB.Trim.Substring(0, 4) & "_" & BCCAS.Current.Bank.REGNB.Trim.Substring(5, 4) Then
                MsgBox("Идентификатор уполномоченного банка (филиала уполномоченного банка), сформировавшего архивный файл, " & _
                       "указанный в ИЭС, не соответствует регистрационному / порядковому номеру банка (филиала уполномоченного банка)." & vbCrLf & vbCrLf & _
                       "Идентификатор уполномоченного банка (филиала уполномоченного банка) в ИЭC:" & vbCrLf & pVal_IDNOR.Trim & vbCrLf & vbCrLf & _
                       "Регистрационный / порядковый номер банка (филиала уполномоченного банка):" & vbCrLf & BCCAS.Current.Bank.REGNB.Trim & vbCrLf & vbCrLf & _
                       "Сохранение информации ИЭС о принятии (об отказе в принятии) архивного файла отклонено.", _
                       MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            ' The ARH tag must name the archive file of the current row. The comparison is
            ' case-insensitive after trimming.
            If pVal_ARH.Trim.ToUpper <> GridDoc.CurrentRow.Cells("ARJ_FILENAME").FormattedValue.ToString.Trim.ToUpper Then
                MsgBox("Имя архивного файла в ИЭС не соответствует имени архивного файла в текущей строке списка архивных файлов." & vbCrLf & vbCrLf & _
                       "Имя архивного файла в ИЭC:" & vbCrLf & pVal_ARH.Trim & vbCrLf & vbCrLf & _
                       "Имя архивного файла в текущей строке списка архивных файлов:" & vbCrLf & GridDoc.CurrentRow.Cells("ARJ_FILENAME").FormattedValue.ToString.Trim & vbCrLf & vbCrLf & _
                       "Сохранение информации ИЭС о принятии (об отказе в принятии) архивного файла отклонено.", _
                       MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

        End If


        Dim RC As Integer

        Try
            ' The shared connection is opened explicitly here and closed in the Finally block,
            ' whatever the outcome.
            gConString.Open()
            Dim comUVED_UPD As New SqlClient.SqlCommand
            With comUVED_UPD
                .CommandType = CommandType.StoredProcedure
                .CommandText = "U4498_ARHOS_KVIT_UPDATE"
                .Connection = gConString
                ' @RC is an output parameter, and its value after execution selects the branch
                ' below.
                .Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
                .Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", gBANK_ID))
                .Parameters.Add(New SqlClient.SqlParameter("@ARJ_ID", CInt(GridDoc.CurrentRow.Cells("ARJ_ID").FormattedValue)))
                .Parameters.Add(New SqlClient.SqlParameter("@KVIT_REZ_ARH", pPR_KVITOK))

                ' The file bytes, name, folder and tag values are sent only when there is a notice
                ' path. @KVIT_DATE is added only when DATE_UV has 10 characters and TIME_UV has 8,
                ' the lengths of dd.MM.yyyy and HH:mm:ss.
                If strFULLNAME_FILE_FOR_DB.Trim.Length > 0 Then
                    .Parameters.Add(New SqlClient.SqlParameter("@KVIT", pPiecesOfFile))
                    .Parameters.Add(New SqlClient.SqlParameter("@KVIT_FILENAME", Path.GetFileName(strFULLNAME_FILE_FOR_DB.Trim)))
                    .Parameters.Add(New SqlClient.SqlParameter("@KVIT_FILEPATH", Path.GetDirectoryName(strFULLNAME_FILE_FOR_DB.Trim)))
                    If pVal_DATE_UV.Trim.Length = 10 And pVal_TIME_UV.Trim.Length = 8 Then
                        .Parameters.Add(New SqlClient.SqlParameter("@KVIT_DATE", Convert_DD_MM_YYYY_HH_MM_SS_To_Date(pVal_DATE_UV & " " & pVal_TIME_UV)))
                    End If
                    ' Empty operator and phone tags are stored as NULL rather than as empty
                    ' strings.
                    .Parameters.Add(New SqlClient.SqlParameter("@KVIT_OPER", IIf(pVal_OPER.Trim.Length = 0, DBNull.Value, pVal_OPER.Trim)))
                    .Parameters.Add(New SqlClient.SqlParameter("@KVIT_TEL_OPER", IIf(pVal_TEL_OPER.Trim.Length = 0, DBNull.Value, pVal_TEL_OPER.Trim)))
                End If

                .Parameters.Add(New SqlClient.SqlParameter("@PRIM", IIf(tbPRIM.Text.Trim.Length = 0, DBNull.Value, tbPRIM.Text.Trim)))

                .ExecuteNonQuery()
            End With

            RC = CType(comUVED_UPD.Parameters("@RC").Value, Integer)

            Select Case RC
                Case 10
                    MsgError("Ошибка при обновлении информации ИЭС о принятии (об отказе в принятии) архивного файла.", Me.Text)
                    Exit Sub

                Case 15
                    MsgError("Архивный файл не найден в базе данных. Обновите список архивных файлов.", Me.Text)
                    Exit Sub

                Case 0
                    ' Reloads and reselects the saved row before the success message, so the panel
                    ' shows the stored values.
                    FillGrid(CInt(GridDoc.CurrentRow.Cells("ARJ_ID").FormattedValue), False)

                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
            End Select


        Catch ex As Exception
            MsgError("Ошибка при обновлении информации ИЭС о принятии (об отказе в принятии) архивного файла в таблице U4498_ARHOS." & vbNewLine & ex.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Fills the edit panel from the current grid row and resets the notice path. If the row has
    ''' stored KVIT bytes, it writes them to a temp file and points both path fields at it.
    ''' </summary>
    Private Sub FillFieldsCurFile()

        CurrentARJ_ID = 0

        tbReplyFile.Text = ""
        ' Resetting the path here stops a file chosen for one row from being saved against another
        ' row.
        strFULLNAME_FILE_FOR_DB = ""
        If GridDoc.CurrentRowIndex >= 0 Then
            CurrentARJ_ID = CInt(GridDoc.CurrentRow.Cells("ARJ_ID").FormattedValue)

            ' A NULL status shows as index 0 ("Отправлен"), the same as code 0, which matches the
            ' green legend colour.
            If IsDBNull(GridDoc.CurrentRow.Cells("KVIT_REZ_ARH").Value) = False Then
                Select Case GridDoc.CurrentRow.Cells("KVIT_REZ_ARH").FormattedValue.ToString
                    Case "0"
                        cmbPR_KVITOK.SelectedIndex = 0
                    Case "1"
                        cmbPR_KVITOK.SelectedIndex = 1
                    Case "2"
                        cmbPR_KVITOK.SelectedIndex = 2
                End Select
            Else
                cmbPR_KVITOK.SelectedIndex = 0
            End If

            tbPRIM.Text = GridDoc.CurrentRow.Cells("PRIM").FormattedValue.ToString
            tbDATE_O.Text = GridDoc.CurrentRow.Cells("DATE_O").FormattedValue.ToString

            If IsDBNull(GridDoc.CurrentRow.Cells("KVIT_DATE").Value) = True Then
                tbD_REPLY.Text = ""
            Else
                tbD_REPLY.Text = Format(GridDoc.CurrentRow.Cells("KVIT_DATE").Value, "dd.MM.yyyy")
            End If

            ' KVIT is read from the DS copy, located by ARJ_ID through CurRowInDS, not from the
            ' grid cells.
            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc.CurrentRow.Cells("ARJ_ID").FormattedValue))("KVIT")) = True Then
                LblImageInDB.Text = ""
            Else
                LblImageInDB.Text = "В базе данных есть файл с извещением: "
                If IsDBNull(GridDoc.CurrentRow.Cells("KVIT_FILENAME").Value) = True Then
                    LblImageInDB.Text &= "<без имени>.txt"
                Else
                    LblImageInDB.Text &= GridDoc.CurrentRow.Cells("KVIT_FILENAME").FormattedValue.ToString
                End If
            End If

            If IsDBNull(DS.Tables(0).Rows(CurRowInDS(GridDoc.CurrentRow.Cells("ARJ_ID").FormattedValue))("KVIT")) = False Then
                '..... Формирование временного файла на диске из поля базы данных
                Dim ln_Image As Long
                Dim FileFromDB As String = ""
                Dim Buf() As Byte

                Buf = CType(DS.Tables(0).Rows(CurRowInDS(GridDoc.CurrentRow.Cells("ARJ_ID").FormattedValue))("KVIT"), Byte())
                ln_Image = UBound(Buf)
                ' The temp file is named after KVIT_FILENAME. An empty returned path skips the
                ' write and leaves strFULLNAME_FILE_FOR_DB empty.
                FileFromDB = BCCAS.SpecialDirectory.CreateTempFile(GridDoc.CurrentRow.Cells("KVIT_FILENAME").FormattedValue.ToString)

                If FileFromDB.Length <> 0 Then
                    Dim FS As FileStream = New FileStream(FileFromDB, FileMode.OpenOrCreate, FileAccess.Write)
                    Try
                        FS.Write(Buf, 0, CType(ln_Image, Integer))
                    Catch a As IOException
                        MsgError("Ошибка при записи файла на диск. " & vbCrLf & a.Message & vbCrLf & a.Source.ToString, "Сообщение об ошибке")
                        Exit Sub
                    Finally
                        FS.Close()
                    End Try
                    ' Pointing both fields at the temp copy means Save4498U resends the stored
                    ' notice unless the user picks another file.
                    strFULLNAME_FILE_FROM_DB_TEMP = FileFromDB
                    strFULLNAME_FILE_FOR_DB = FileFromDB
                End If
            End If

        Else
            ' With no current row, only the visible fields are cleared. CurrentARJ_ID and the
            ' notice path were already reset above.
            ClearFieldsCurFile()
        End If

    End Sub

    ''' <summary>
    ''' Empties the visible edit fields only. It does not touch the path fields or CurrentARJ_ID.
    ''' </summary>
    Private Sub ClearFieldsCurFile()

        tbPRIM.Text = ""
        ' Index -1 leaves the status combo with no selection. A save in this state sends the text
        ' "NULL" as the status.
        cmbPR_KVITOK.SelectedIndex = -1
        tbDATE_O.Text = ""

        tbD_REPLY.Text = ""
        tbReplyFile.Text = ""
        LblImageInDB.Text = ""

    End Sub

    ''' <summary>
    ''' Opens the receipt form modally, then reloads the grid. The current row is reselected only if
    ''' the grid had rows, because CurrentRow is read for its ARJ_ID.
    ''' </summary>
    Private Sub btnKVITOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVITOK.Click

        Dim F As New Frm4498U_ES_KVIT
        F.ShowDialog()

        If GridDocCount > 0 Then FillGrid(CInt(GridDoc.CurrentRow.Cells("ARJ_ID").FormattedValue), False)

    End Sub
#End Region


#End Region

#Region "3. Обработчики"

#Region "3.1. Обработчики модуля - Списки архивных файлов ЭС"

    Private Sub cmbReply_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbPR_KVITOK_USL.KeyDown
        ' Enter skips the minus-check box when it is disabled, which happens whenever the status
        ' filter is not "Принят".
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            If chkSTATUS_MINUS_CHECK.Enabled = True Then
                chkSTATUS_MINUS_CHECK.Focus()
            Else
                chkSTATUS_NULL.Focus()
            End If
        End If
    End Sub

    Private Sub txtD_DOC_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Перемещение на следующий контрол
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_DOC_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbDATE_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Перемещение на следующий контрол
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_BANK_BEG_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_BEG.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Перемещение на следующий контрол
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub txtD_PRED_BANK_END_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbNUM_F_END.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Перемещение на следующий контрол
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub ChkSTATUS_MINUS_CHECK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkSTATUS_MINUS_CHECK.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Перемещение на следующий контрол
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' The date boxes are filtered on every keystroke and formatted when they lose focus.
    ''' </summary>
    Private Sub tbDATE_F_BEG_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.LostFocus
        Common.FormatInputDate(Me.tbDATE_F_BEG, True)
    End Sub

    Private Sub tbDATE_F_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_F_BEG.TextChanged
        Common.FiltrInputDate(Me.tbDATE_F_BEG)
    End Sub

    Private Sub tbDATE_F_END_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.LostFocus
        Common.FormatInputDate(Me.tbDATE_F_END, True)
    End Sub

    Private Sub tbDATE_F_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDATE_F_END.TextChanged
        Common.FiltrInputDate(Me.tbDATE_F_END)
    End Sub

    Private Sub tbNUM_F_BEG_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNUM_F_BEG.TextChanged
        Common.FiltrInputNumber(Me.tbNUM_F_BEG)
    End Sub

    Private Sub tbNUM_F_END_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNUM_F_END.TextChanged
        Common.FiltrInputNumber(Me.tbNUM_F_END)
    End Sub
#End Region

#Region "4. Сохранение КВИТОК в БД"

    Private Sub tbDATE_O_KeyDown(sender As Object, e As KeyEventArgs) Handles tbDATE_O.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Перемещение на следующий контрол
            SelectNextControl(CType(sender, Control), True, True, True, True)
        End If
    End Sub

    Private Sub tbDATE_O_TextChanged(sender As Object, e As EventArgs) Handles tbDATE_O.TextChanged
        Common.FiltrInputDate(Me.tbDATE_O)
    End Sub

    Private Sub tbDATE_O_LostFocus(sender As Object, e As EventArgs) Handles tbDATE_O.LostFocus
        Common.FormatInputDate(Me.tbDATE_O, True)
    End Sub

#End Region

#End Region

    Private Sub chkSTATUS_NULL_KeyDown(sender As Object, e As KeyEventArgs) Handles chkSTATUS_NULL.KeyDown
        ' Enter on the last filter control wraps focus back to the first filter field.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            tbNUM_F_BEG.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shows the month picker with the current text. An empty result keeps the old date; the other
    ''' two picker handlers below do the same.
    ''' </summary>
    Private Sub btnMonth_DATE_F_BEG_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_F_BEG.Click
        Dim sDate As String = tbDATE_F_BEG.Text.Trim
        Dim FrmM As New FrmMonth(sDate, False)
        FrmM.ShowDialog()
        tbDATE_F_BEG.Text = IIf(FrmM.sDate.Trim.Length > 0, FrmM.sDate.Trim, tbDATE_F_BEG.Text)
        FrmM.Dispose()
    End Sub

    Private Sub btnMonth_DATE_F_END_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_F_END.Click
        Dim sDate As String = tbDATE_F_END.Text.Trim
        Dim FrmM As New FrmMonth(sDate, False)
        FrmM.ShowDialog()
        tbDATE_F_END.Text = IIf(FrmM.sDate.Trim.Length > 0, FrmM.sDate.Trim, tbDATE_F_END.Text)
        FrmM.Dispose()
    End Sub

    Private Sub btnMonth_DATE_O_Click(sender As Object, e As EventArgs) Handles btnMonth_DATE_O.Click
        Dim sDate As String = tbDATE_O.Text.Trim
        Dim FrmM As New FrmMonth(sDate, False)
        FrmM.ShowDialog()
        tbDATE_O.Text = IIf(FrmM.sDate.Trim.Length > 0, FrmM.sDate.Trim, tbDATE_O.Text)
        FrmM.Dispose()
    End Sub

#Region "5. Выбор файла ИЭС с диска"

    ''' <summary>
    ''' Builds the file dialog filter. With a current row, the first entry is the notice name
    ''' expected for that archive: "UV" plus the file name up to its first dot, plus ".XML". For
    ''' example, ABC.zip gives UVABC.XML. The name needs a dot, or Substring fails.
    ''' </summary>
    Private Sub BtnFolderBrowser_Click(sender As Object, e As EventArgs) Handles BtnFolderBrowser.Click

        Dim sFileExt As String = ""
        Dim FileName As String = ""
        Dim UV_FileName As String = ""

        If GridDoc.CurrentRowIndex >= 0 Then
            FileName = GridDoc.CurrentRow.Cells("ARJ_FILENAME").FormattedValue.ToString
            UV_FileName = "UV" & FileName.Substring(0, FileName.IndexOf("."))
            sFileExt = "ИЭС на архивный файл (" & UV_FileName & ".XML)|" & UV_FileName & ".XML|" & _
                       "ИЭС (UVARHOS*.*)|UVARHOS*.*|" & _
                       "XML-файлы (*.XML)|*.XML|" & _
                       "Все файлы (*.*)|*.*"
        Else
            sFileExt = "Все ИЭС (UVARHOS*.*)|UVARHOS*.*|" & _
                       "XML-файлы (*.XML)|*.XML|" & _
                       "Все файлы (*.*)|*.*"
        End If

        OpenFileDialog1.Title = "Выбор файла ИЭС о принятии (об отказе в принятии) архивного файла"
        OpenFileDialog1.Filter = sFileExt


        ' The configured notice folder is used as the start folder only if it exists on disk.
        If Common.gPathToARJ_ES4498U_IZV.ToString.Trim.Length > 0 Then
            If System.IO.Directory.Exists(Common.gPathToARJ_ES4498U_IZV.ToString) Then OpenFileDialog1.InitialDirectory = Common.gPathToARJ_ES4498U_IZV.ToString
        End If

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            If OpenFileDialog1.FileName.Trim.Length > 0 Then
                ' Setting the text also runs tbReplyFile_TextChanged, which enables the view
                ' button when the file exists.
                tbReplyFile.Text = OpenFileDialog1.FileName.Trim
                AutoFillStatusARH(tbReplyFile.Text)
            End If

        End If

        OpenFileDialog1.Dispose()

    End Sub

    ''' <summary>
    ''' Prefills the status and reply date from the REZ_ARH and DATE_UV tags of the chosen notice.
    ''' The status combo is left unchanged when REZ_ARH matches neither phrase.
    ''' </summary>
    Private Sub AutoFillStatusARH(ByVal FullPathToUved As String)

        Dim Val_REZ_ARH As String
        Dim Val_DATE_UV As String

        Val_REZ_ARH = ""
        ' Доступ к значениям тэгов
        Val_REZ_ARH = GetValueFromXML(FullPathToUved, "REZ_ARH")
        If Val_REZ_ARH.Trim.Length >= 0 Then
            ' "не принят" is tested first because it contains "принят". Text containing "не
            ' принят" selects index 2, and any other text containing "принят" selects index 1.
            If Val_REZ_ARH.Trim.IndexOf("не принят") >= 0 Then
                cmbPR_KVITOK.SelectedIndex = 2
            ElseIf Val_REZ_ARH.Trim.IndexOf("принят") >= 0 Then
                cmbPR_KVITOK.SelectedIndex = 1
            End If
        End If

        Val_DATE_UV = ""
        Val_DATE_UV = GetValueFromXML(FullPathToUved, "DATE_UV")
        If Val_DATE_UV.Trim.Length > 0 Then
            ' The date is shown only if CheckDatDDMMYYYY accepts it. It is written to tbD_REPLY
            ' through SetDotForDate.
            If CheckDatDDMMYYYY(Val_DATE_UV) = True Then
                tbD_REPLY.Text = Common.SetDotForDate(Val_DATE_UV)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the trimmed text of the element Tag directly under the root element UV. It returns
    ''' an empty string, after showing a message, when the file cannot be read or the element is
    ''' missing.
    ''' </summary>
    Private Function GetValueFromXML(ByVal XmlFile As String, ByVal Tag As String) As String
        Dim XmlDS As New DataSet
        Dim doc As New XmlDocument()
        GetValueFromXML = ""
        Try
            ' Чтение схемы xml-файла
            XmlDS.ReadXmlSchema(XmlFile)
            ' Чтение тела xml-файла в Dataset
            XmlDS.ReadXml(XmlFile)
            doc.Load(XmlFile)
        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать XML-файл " & XmlFile & vbNewLine & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            XmlDS.Clear()
            Exit Function
        End Try

        ' Получение значения элемента XML-файла
        Dim Node As XmlNode
        Try
            Node = doc.SelectSingleNode("UV/" & Tag)
            If Node Is Nothing Then
                MsgBox("Ошибка! Не найден тэг <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
            Else
                ' REZ_ARH and DATE_UV must not be empty: an empty value gives a message and an
                ' empty result. DATE_UV also passes through ChangeSepDateToDot. Other tags return
                ' their text even when it is empty, without a message.
                Select Case Tag
                    Case "REZ_ARH"
                        If Node.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = Node.InnerText.Trim
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If

                    Case "DATE_UV"
                        If Node.InnerText.Trim.Length > 0 Then
                            GetValueFromXML = ChangeSepDateToDot(Node.InnerText.Trim)
                        Else
                            MsgBox("Ошибка! отсутствует значение в обязательном для заполнения тэге <" & Tag & "> в файле " & XmlFile & ".", MsgBoxStyle.Exclamation, "Сообщение об ошибке")
                        End If
                    Case Else
                        GetValueFromXML = Node.InnerText.Trim
                End Select
            End If

        Catch ex As Exception
            MsgBox("Ошибка! Невозможно прочитать выбранный XML-файл." & vbNewLine & ex.Message.ToString, MsgBoxStyle.Exclamation, "Сообщение об ошибке")
        End Try
    End Function

    ''' <summary>
    ''' Linear search of DS for the row index with the given ARJ_ID. If no row matches, the function
    ''' returns 0, the Integer default, which is the first row.
    ''' </summary>
    Private Function CurRowInDS(ByVal ARJ_ID As Integer) As Integer
        For i As Integer = 0 To DS.Tables(0).Rows.Count - 1
            If DS.Tables(0).Rows(i)("ARJ_ID") = ARJ_ID Then
                CurRowInDS = i
                Exit For
            End If
        Next
    End Function

    Private Sub btnShowReply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReply.Click
        ' Opens the file chosen on disk, not the stored copy.
        ShowByViewerFromReestr(tbReplyFile.Text.Trim, Me.Handle, False)
    End Sub

    Private Sub btnShowReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReplyInDB.Click
        ' Opens the temp copy written by FillFieldsCurFile. Nothing happens before any stored
        ' notice has been written.
        If strFULLNAME_FILE_FROM_DB_TEMP.Trim.Length > 0 Then ShowByViewerFromReestr(strFULLNAME_FILE_FROM_DB_TEMP.Trim, Me.Handle, False)
    End Sub

    Private Sub btnDelReplyInDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelReplyInDB.Click
        If BCCAS.Message.Question("Вы действительно хотите удалить информацию ИЭС о принятии (об отказе в принятии) архивного файла ?", Me.Text, True) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        DeleteKVITFromDB()
    End Sub

    Private Sub DeleteKVITFromDB()
        Dim RC As Integer

        Try
            gConString.Open()
            Dim comUVED_UPD As New SqlClient.SqlCommand
            With comUVED_UPD
                .CommandType = CommandType.StoredProcedure
                .CommandText = "U4498_ARHOS_KVIT_UPDATE"
                .Connection = gConString
                .Parameters.Add(New SqlClient.SqlParameter("@RC", SqlDbType.Int, 4, ParameterDirection.Output, False, CType(10, Byte), CType(0, Byte), "", DataRowVersion.Current, Nothing))
                .Parameters.Add(New SqlClient.SqlParameter("@BANK_ID", gBANK_ID))
                .Parameters.Add(New SqlClient.SqlParameter("@ARJ_ID", CInt(GridDoc.CurrentRow.Cells("ARJ_ID").FormattedValue)))
            End With

            comUVED_UPD.ExecuteNonQuery()
            RC = CType(comUVED_UPD.Parameters("@RC").Value, Integer)

            Select Case RC
                Case 10
                    MsgError("Ошибка при удалении информации ИЭС о принятии (об отказе в принятии) архивного файла.", Me.Text)
                    Exit Sub

                Case 15
                    MsgError("Архивный файл не найден в базе данных. Обновите список архивных файлов.", Me.Text)
                    Exit Sub

                Case 0
                    FillGrid(CInt(GridDoc.CurrentRow.Cells("ARJ_ID").FormattedValue), False)
                    ' Cleared after FillGrid, which runs FillFieldsCurFile and may set the path
                    ' again, so a later save sends no notice file.
                    strFULLNAME_FILE_FOR_DB = ""
                    MsgBox("Изменения внесены в базу данных.", MsgBoxStyle.Information, Me.Text)
            End Select

        Catch ex As Exception
            MsgError("Ошибка при удалении информации ИЭС о принятии (об отказе в принятии) архивного файла в таблице U4498_ARHOS." & vbNewLine & ex.Message.ToString, "Сообщение об ошибке")
            Exit Sub
        Finally
            gConString.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns False only when tbReplyFile names a file that does not exist. An empty box returns
    ''' True and leaves strFULLNAME_FILE_FOR_DB as it was, possibly pointing at the temp copy of a
    ''' stored notice.
    ''' </summary>
    Private Function Check_UVED() As Boolean

        If tbReplyFile.Text.Trim.Length > 0 Then
            If System.IO.File.Exists(tbReplyFile.Text.Trim) = False Then
                Beep()
                MsgBox("Указанный файл с уведомлением о принятии/непринятии архивного файла не найден.", MsgBoxStyle.Exclamation, Me.Text)
                BtnFolderBrowser.Focus()
                Return False
            Else
                strFULLNAME_FILE_FOR_DB = tbReplyFile.Text.Trim
            End If
        End If

        Return True
    End Function

#End Region

    Private Sub tbReplyFile_TextChanged(sender As Object, e As EventArgs) Handles tbReplyFile.TextChanged
        ' The view button is enabled only while the box holds the path of an existing file.
        btnShowReply.Enabled = False
        If tbReplyFile.Text.Trim.Length > 0 Then
            If System.IO.File.Exists(tbReplyFile.Text.Trim) = True Then btnShowReply.Enabled = True
        End If
    End Sub

    Private Sub LblImageInDB_TextChanged(sender As Object, e As EventArgs) Handles LblImageInDB.TextChanged
        ' LblImageInDB is non-empty exactly when FillFieldsCurFile found stored KVIT bytes, so the
        ' label drives the buttons for the stored notice. Audit users can view the stored notice
        ' but not delete it.
        If LblImageInDB.Text.Trim.Length > 0 Then
            btnShowReplyInDB.Enabled = True
            btnDelReplyInDB.Enabled = Not BCCAS.Current.User.IsAUDIT
        Else
            btnShowReplyInDB.Enabled = False
            btnDelReplyInDB.Enabled = False
        End If
    End Sub

    Private Sub tbD_REPLY_KeyDown(sender As Object, e As KeyEventArgs) Handles tbD_REPLY.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' Enter on the reply date jumps straight to the status combo.
            cmbPR_KVITOK.Focus()
        End If
    End Sub

    Private Sub tbD_REPLY_LostFocus(sender As Object, e As EventArgs) Handles tbD_REPLY.LostFocus
        Common.FormatInputDate(Me.tbD_REPLY, True)
    End Sub

    Private Sub tbD_REPLY_TextChanged(sender As Object, e As EventArgs) Handles tbD_REPLY.TextChanged
        Common.FiltrInputDate(Me.tbD_REPLY)
    End Sub

    Private Sub GridDoc_CurrentCellChanged(sender As Object, e As EventArgs) Handles GridDoc.CurrentCellChanged
        ' Every change of current cell refills the panel. When the row has a stored notice, this
        ' also writes a new temp file.
        FillFieldsCurFile()
    End Sub

    Private Sub GridDoc_DoubleClick(sender As Object, e As EventArgs) Handles GridDoc.DoubleClick
        View_ARJ_Details()
    End Sub

    Private Sub DocumentsContextMenu_Opening(sender As Object, e As CancelEventArgs) Handles DocumentsContextMenu.Opening
        ' Edit and delete need a current row, and delete stays disabled for audit users.
        MnuEdit.Enabled = False
        MnuDel.Enabled = False

        If GridDoc.CurrentRowIndex >= 0 Then
            MnuEdit.Enabled = True
            MnuDel.Enabled = True
        End If

        If BCCAS.Current.User.IsAUDIT = True Then
            MnuDel.Enabled = False
        End If

    End Sub

    Private Sub DocumentsContextMenu_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles DocumentsContextMenu.ItemClicked
        ' The menu is hidden unless the clicked item opens a submenu. Items are then dispatched by
        ' control Name, and the receipt item reuses the btnKVITOK handler through PerformClick.
        If Not TypeOf e.ClickedItem Is ToolStripMenuItem OrElse Not CType(e.ClickedItem, ToolStripMenuItem).HasDropDownItems Then
            DocumentsContextMenu.Hide()
        End If

        Select Case e.ClickedItem.Name
            Case MnuEdit.Name
                View_ARJ_Details()
                Return
            Case MnuDel.Name
                Del_ARJ()
                Return
            Case MnuKvitok.Name
                Me.btnKVITOK.PerformClick()
                Return
        End Select
    End Sub
End Class
