' Edits one electronic-document stamp for the current bank: its name, colour, four print flags
' (PS, VBK, SPD, SVO) and an ordered list of text lines, each with a font. The constructor fills
' the header from a grid row, or leaves it empty for a new stamp. Load reads the lines into
' gridStamp. Every change to the lines (add, edit, remove, reorder) or to the colour rebuilds the
' preview through CreateStamp. Nothing is written to the database until Save: it first stores the
' header, then deletes and re-inserts all lines in grid order.
Imports System.Data.SqlClient

Public Class FrmPrintES

    ''' <summary>
    ''' Zero means the stamp is not stored yet, so Save inserts it. A positive value means Save
    ''' updates it. After a successful insert it holds the new id.
    ''' </summary>
    Private ES_ID As Integer = 0

    ''' <summary>
    ''' With no row the form opens in add mode. Otherwise it copies the stamp's name, colour and
    ''' flags from the caller's grid row, which must have the columns ES_ID, ES_NAME, ES_COLOR and
    ''' PRINT_PS through PRINT_SVO.
    ''' </summary>
    Sub New(Optional ByVal row As DataGridViewRow = Nothing)
        InitializeComponent()
        If (row Is Nothing) Then
            Me.Text = "Добавление штампа электронного документа"
            Me.btnSave.Text = "Добавить"
            ES_ID = 0
        Else
            Me.Text = "Коррекция штампа электронного документа"
            Me.btnSave.Text = "Сохранить"
            ES_ID = CInt(row.Cells("ES_ID").Value)
            Me.tbES_NAME.Text = row.Cells("ES_NAME").Value.ToString
            ' ES_COLOR holds a signed ARGB integer as text, the same form Save writes with
            ' ToArgb.ToString.
            Me.picColor.BackColor = Color.FromArgb(CInt(row.Cells("ES_COLOR").Value.ToString))

            ' A flag is set only when its cell holds exactly "*". Any other value, including an
            ' empty one, leaves the box unchecked.
            Me.chkPS.Checked = IIf(row.Cells("PRINT_PS").Value.ToString = "*", True, False)
            Me.chkVBK.Checked = IIf(row.Cells("PRINT_VBK").Value.ToString = "*", True, False)
            Me.chkSPD.Checked = IIf(row.Cells("PRINT_SPD").Value.ToString = "*", True, False)
            Me.chkSVO.Checked = IIf(row.Cells("PRINT_SVO").Value.ToString = "*", True, False)
        End If
    End Sub

    ''' <summary>
    ''' Maps the display date format held in a CUR_DATE line's text to a .NET custom format. The
    ''' separators are quoted so they print as literal characters; an unquoted "/" would print the
    ''' culture's own date separator. For example, "ДД/ММ/ГГГГ" gives "dd'/'MM'/'yyyy", which prints
    ''' 05/03/2024 on any culture. An unknown format gives "", and Date.ToString("") falls back to
    ''' the general format.
    ''' </summary>
    Public Shared Function GetDateFormat(ByVal sFormat As String) As String

        Select Case sFormat
            Case "ДД.ММ.ГГГГ"
                Return "dd'.'MM'.'yyyy"
            Case "ДД/ММ/ГГГГ"
                Return "dd'/'MM'/'yyyy"
            Case "ДД ММММ ГГГГ"
                Return "dd' 'MMMM' 'yyyy"
            Case "Д ММММ ГГГГ"
                Return "d' 'MMMM' 'yyyy"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Loads the stored lines of this stamp for the current bank into the grid. A failed read shows
    ''' the error and leaves the grid as it was.
    ''' </summary>
    Private Sub FillGridStampInfo()
        Dim query As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("TUNER_PRINT_ES_DETAILS_SELECT", CommandType.StoredProcedure)

        query.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        query.Parameters.AddWithValue("@ES_ID", Me.ES_ID)

        Dim res As BCCAS.Security.ExecuteQueryInfo = BCCAS.Security.Sql.ExecuteQuery(query)

        If res.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            gridStamp.UpdateDataSource(res.DT)
        Else
            BCCAS.Message.Information("Произошла ошибка при чтении информации о штампе электронного документа:", res.Error.Message, "")
        End If
    End Sub

    ''' <summary>
    ''' The grid must be filled before CreateStamp, because the preview is built only from the grid
    ''' rows.
    ''' </summary>
    Private Sub FrmPrintES_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.FillGridStampInfo()
        Me.CreateStamp()
    End Sub

    ''' <summary>
    ''' Double-clicking a row does the same as the Edit button, but without the reminder message.
    ''' </summary>
    Private Sub gridStamp_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridStamp.CellDoubleClick
        If (gridStamp.CurrentRow IsNot Nothing) Then

            Dim FontOfStr As Font = New Font(gridStamp.CurrentRow.Cells("FONT_NAME").Value.ToString,
                                             CSng(gridStamp.CurrentRow.Cells("FONT_SIZE").Value),
                                             CType([Enum].Parse(GetType(FontStyle), [Enum].Parse(GetType(FontStyle), gridStamp.CurrentRow.Cells("FONT_STYLE").Value.ToString)), FontStyle))
            ' The dialog opens pre-filled with the row's font, text and type. A non-Nothing
            ' FontOfStr afterwards is taken as confirmation. Otherwise the row is left unchanged.
            Dim dlg As FrmPrintESAddStr = New FrmPrintESAddStr(FontOfStr, gridStamp.CurrentRow.Cells("STR_TEXT").Value.ToString, gridStamp.CurrentRow.Cells("STR_TYPE").Value.ToString)
            dlg.ShowDialog()
            Dim row As Dictionary(Of String, Object)

            If (dlg.FontOfStr IsNot Nothing) Then

                row = New Dictionary(Of String, Object)
                row.Add("STR_ID", Me.GET_NEXT_STR_ID)
                row.Add("STR_TYPE", dlg.TypeOfStr)
                row.Add("STR_TYPE_NAME", dlg.TypeNameOfStr)
                row.Add("STR_TEXT", dlg.TextOfStr)
                row.Add("FONT_NAME", dlg.FontOfStr.Name)
                row.Add("FONT_SIZE", dlg.FontOfStr.Size)
                row.Add("FONT_STYLE", dlg.FontOfStr.Style)

                gridStamp.EditRow(gridStamp.CurrentRow.Index, row)
            End If
            dlg.Dispose()
            ' The preview is rebuilt even when the dialog was cancelled.
            Me.CreateStamp()
        End If
    End Sub

    ' Handle CurrentCellChanged to enable/disable buttons
    Private Sub gridStamp_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridStamp.CurrentCellChanged

        ' Up and Down are disabled at the ends of the list. With a single row, index 0 takes the
        ' first branch and RowCount > 1 is false, so both stay disabled. With three rows and the
        ' last row current, Down is off and Up is on.
        If (gridStamp.CurrentRow Is Nothing) Then
            bEdit.Enabled = False
            bRemove.Enabled = False
            bUp.Enabled = False
            bDown.Enabled = False
        Else
            bEdit.Enabled = True
            bRemove.Enabled = True
            Dim CurRowInd As Integer = gridStamp.CurrentRow.Index
            If (CurRowInd = 0) Then
                bUp.Enabled = False
                bDown.Enabled = (gridStamp.RowCount > 1)
            ElseIf (CurRowInd = gridStamp.RowCount - 1) Then
                bDown.Enabled = False
                bUp.Enabled = (gridStamp.RowCount > 1)
            Else
                bUp.Enabled = True
                bDown.Enabled = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns one more than the largest STR_ID in the grid, or 1 when the grid is empty. For
    ''' example, ids 1, 4 and 2 give 5. Gaps left by removed rows are not reused.
    ''' </summary>
    Private Function GET_NEXT_STR_ID() As Integer
        'ищем NEXT_STR_ID
        Dim NEXT_STR_ID As Integer = 1
        If (gridStamp.RowCount > 0) Then
            ' Each STR_ID cell must hold a value that Integer.Parse accepts, or the call throws.
            NEXT_STR_ID = (From r As DataGridViewRow In gridStamp.Rows.Cast(Of DataGridViewRow)() Select Integer.Parse(r.Cells("STR_ID").Value)).Max + 1
        End If
        Return NEXT_STR_ID
    End Function

    ' Construct stamb bitmap
    Private Sub CreateStamp()
        ' The previous image is kept and disposed only after picStamp has its new image (or
        ' Nothing), so the PictureBox never shows a disposed image.
        Dim oldImage As Image = picStamp.Image
        If (gridStamp.Rows.Count > 0) Then
            ' The colour goes to the stamp as its ARGB integer text, the same form that is stored
            ' in ES_COLOR.
            Dim esStamp = New Stamp(3, picColor.BackColor.ToArgb.ToString)
            Dim curDateFormat As String, t As String = ""
            Dim fonts As New List(Of Font)
            For Each r As DataGridViewRow In gridStamp.Rows
                ' Some line types are replaced when the preview is drawn: CUR_DATE with today's
                ' date in the line's format, NAMEB_S and NAMEB_F with the bank's short and trade
                ' names. Any other type prints its stored text.
                Select Case r.Cells("STR_TYPE").Value.ToString
                    Case "CUR_DATE"
                        curDateFormat = GetDateFormat(r.Cells("STR_TEXT").Value.ToString)
                        t = Date.Now.ToString(curDateFormat)
                    Case "NAMEB_S"
                        t = BCCAS.Current.Bank.ShortName
                    Case "NAMEB_F"
                        t = BCCAS.Current.Bank.TradeName
                    Case Else
                        t = r.Cells("STR_TEXT").Value.ToString
                End Select
                Dim rowFont As New Font(r.Cells("FONT_NAME").Value.ToString,
                                          CSng(r.Cells("FONT_SIZE").Value),
                                          CType([Enum].Parse(GetType(FontStyle),
                                              [Enum].Parse(GetType(FontStyle), r.Cells("FONT_STYLE").Value.ToString)), FontStyle))
                ' The fonts are collected so they can be disposed only after CreateImage has drawn
                ' with them.
                fonts.Add(rowFont)
                esStamp.AddText(t, rowFont)
            Next
            picStamp.Image = esStamp.CreateImage
            For Each f As Font In fonts
                f.Dispose()
            Next
        Else
            picStamp.Image = Nothing
        End If
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the line dialog empty, and appends a row only if the dialog returns a font. The new
    ''' row gets the next free STR_ID.
    ''' </summary>
    Private Sub bAdd_Click(sender As Object, e As EventArgs) Handles bAdd.Click
        Dim dlg As FrmPrintESAddStr = New FrmPrintESAddStr(Nothing, "", "")
        dlg.ShowDialog()
        Dim row As Dictionary(Of String, Object)
        If (dlg.FontOfStr IsNot Nothing) Then
            row = New Dictionary(Of String, Object)
            row.Add("STR_ID", Me.GET_NEXT_STR_ID)
            row.Add("STR_TYPE", dlg.TypeOfStr)
            row.Add("STR_TYPE_NAME", dlg.TypeNameOfStr)
            row.Add("STR_TEXT", dlg.TextOfStr)
            row.Add("FONT_NAME", dlg.FontOfStr.Name)
            row.Add("FONT_SIZE", dlg.FontOfStr.Size)
            row.Add("FONT_STYLE", dlg.FontOfStr.Style)

            gridStamp.AddRow(row)
        End If
        dlg.Dispose()
        Me.CreateStamp()
    End Sub

    Private Sub bRemove_Click(sender As Object, e As EventArgs) Handles bRemove.Click
        If (gridStamp.CurrentRow IsNot Nothing) Then

            gridStamp.RemoveCurrentRow()
            Me.CreateStamp()
        End If
    End Sub

    ''' <summary>
    ''' This relies on Up being enabled only when a current row exists and is not the first row, as
    ''' set in gridStamp_CurrentCellChanged.
    ''' </summary>
    Private Sub bUp_Click(sender As Object, e As EventArgs) Handles bUp.Click
        gridStamp.RowUp(gridStamp.CurrentRow.Index)
        Me.CreateStamp()
    End Sub

    ''' <summary>
    ''' This relies on Down being enabled only when a current row exists and is not the last row.
    ''' </summary>
    Private Sub bDown_Click(sender As Object, e As EventArgs) Handles bDown.Click
        gridStamp.RowDown(gridStamp.CurrentRow.Index)
        Me.CreateStamp()
    End Sub

    Private Sub bEdit_Click(sender As Object, e As EventArgs) Handles bEdit.Click
        If (gridStamp.CurrentRow IsNot Nothing) Then

            Dim FontOfStr As Font = New Font(gridStamp.CurrentRow.Cells("FONT_NAME").Value.ToString,
                                             CSng(gridStamp.CurrentRow.Cells("FONT_SIZE").Value),
                                             CType([Enum].Parse(GetType(FontStyle), [Enum].Parse(GetType(FontStyle), gridStamp.CurrentRow.Cells("FONT_STYLE").Value.ToString)), FontStyle))
            Dim dlg As FrmPrintESAddStr = New FrmPrintESAddStr(FontOfStr, gridStamp.CurrentRow.Cells("STR_TEXT").Value.ToString, gridStamp.CurrentRow.Cells("STR_TYPE").Value.ToString)
            dlg.ShowDialog()
            Dim row As Dictionary(Of String, Object)

            If (dlg.FontOfStr IsNot Nothing) Then

                row = New Dictionary(Of String, Object)
                row.Add("STR_ID", Me.GET_NEXT_STR_ID)
                row.Add("STR_TYPE", dlg.TypeOfStr)
                row.Add("STR_TYPE_NAME", dlg.TypeNameOfStr)
                row.Add("STR_TEXT", dlg.TextOfStr)
                row.Add("FONT_NAME", dlg.FontOfStr.Name)
                row.Add("FONT_SIZE", dlg.FontOfStr.Size)
                row.Add("FONT_STYLE", dlg.FontOfStr.Style)

                gridStamp.EditRow(gridStamp.CurrentRow.Index, row)
            End If
            dlg.Dispose()
            Me.CreateStamp()
            ' The change is only in the grid at this point. It reaches the database only through
            ' btnSave_Click, which re-inserts every row.
            BCCAS.Message.Information("Для сохранения скорректированной информации о строках штампа нажмите кнопку ""Сохранить"".", Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Inserts one line of the stamp for the current bank under Me.ES_ID. Because it uses the
    ''' field, it must be called only after the header has been saved and ES_ID is positive. Returns
    ''' False after showing the database error.
    ''' </summary>
    Private Function TUNER_PRINT_ES_DETAILS_INSERT(ByVal STR_ID As Integer, ByVal STR_TYPE As String, ByVal STR_TEXT As String, ByVal FONT_NAME As String, ByVal FONT_SIZE As Double, ByVal FONT_STYLE As String) As Boolean
        Dim query As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("TUNER_PRINT_ES_DETAILS_INSERT", CommandType.StoredProcedure)

        query.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        query.Parameters.AddWithValue("@ES_ID", Me.ES_ID)
        query.Parameters.AddWithValue("@STR_TYPE", STR_TYPE)
        query.Parameters.AddWithValue("@STR_TEXT", STR_TEXT)
        query.Parameters.AddWithValue("@FONT_NAME", FONT_NAME)
        query.Parameters.AddWithValue("@FONT_SIZE", FONT_SIZE)
        query.Parameters.AddWithValue("@FONT_STYLE", FONT_STYLE)

        Dim res As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(query)

        If res.Status = BCCAS.Security.ExecuteCommandStatus.OK Then
            Return True
        End If

        BCCAS.Message.Information("Произошла ошибка при добавлении информации о строке штампа электронного документа:", res.Error.Message, "")
        Return False
    End Function

    ' Обновление данных о типовом штампе электронного документа
    Private Function TUNER_PRINT_ES_UPDATE(ByVal ES_NAME As String, ByVal ES_COLOR As String, ByVal DocType As String) As Boolean
        Dim query As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("TUNER_PRINT_ES_UPDATE", CommandType.StoredProcedure)

        query.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        query.Parameters.AddWithValue("@ES_ID", Me.ES_ID)
        query.Parameters.AddWithValue("@ES_NAME", ES_NAME)
        query.Parameters.AddWithValue("@ES_COLOR", ES_COLOR)
        query.Parameters.AddWithValue("@PRINT_PS", IIf(DocType.Substring(0, 1) = "1", "*", DBNull.Value))
        query.Parameters.AddWithValue("@PRINT_VBK", IIf(DocType.Substring(1, 1) = "1", "*", DBNull.Value))
        query.Parameters.AddWithValue("@PRINT_SPD", IIf(DocType.Substring(2, 1) = "1", "*", DBNull.Value))
        query.Parameters.AddWithValue("@PRINT_SVO", IIf(DocType.Substring(3, 1) = "1", "*", DBNull.Value))
        query.Parameters.Add("@ERROR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output

        Dim res As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(query)

        If (res.Status = BCCAS.Security.ExecuteCommandStatus.OK) Then
            If (res.ReturnValue = 0) Then
                Return True
            Else
                BCCAS.Message.Information("Произошла ошибка при обновлении информации о штампе электронного документа:", query.Parameters("@ERROR_MSG").Value, "")
            End If

        Else
            BCCAS.Message.Information("Произошла ошибка при обновлении информации о штампе электронного документа:", res.Error.Message, "")
        End If
        Return False
    End Function

    ' Добавление данных о типовом штампе электронного документа
    Private Function TUNER_PRINT_ES_INSERT(ByVal ES_NAME As String, ByVal ES_COLOR As String, ByVal DocType As String) As Integer
        Dim ES_ID As Integer
        Dim query As SqlCommand = BCCAS.Current.Sql.NewSqlCommand("TUNER_PRINT_ES_INSERT", CommandType.StoredProcedure)

        query.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        query.Parameters.Add("@ES_ID", SqlDbType.Int).Direction = ParameterDirection.Output
        query.Parameters.Add("@ERROR_MSG", SqlDbType.VarChar, 1000).Direction = ParameterDirection.Output

        query.Parameters.AddWithValue("@ES_NAME", ES_NAME)
        query.Parameters.AddWithValue("@ES_COLOR", ES_COLOR)
        query.Parameters.AddWithValue("@PRINT_PS", IIf(DocType.Substring(0, 1) = "1", "*", DBNull.Value))
        query.Parameters.AddWithValue("@PRINT_VBK", IIf(DocType.Substring(1, 1) = "1", "*", DBNull.Value))
        query.Parameters.AddWithValue("@PRINT_SPD", IIf(DocType.Substring(2, 1) = "1", "*", DBNull.Value))
        query.Parameters.AddWithValue("@PRINT_SVO", IIf(DocType.Substring(3, 1) = "1", "*", DBNull.Value))

        Dim res As BCCAS.Security.ExecuteInfo = BCCAS.Security.Sql.ExecuteCommand(query)

        If (res.Status = BCCAS.Security.ExecuteCommandStatus.OK) Then
            If (res.ReturnValue = 0) Then
                ES_ID = query.Parameters("@ES_ID").Value
            Else
                BCCAS.Message.Information("Произошла ошибка при добавлении информации о штампе электронного документа:", query.Parameters("@ERROR_MSG").Value, "")
                ES_ID = 0
            End If
        Else
            BCCAS.Message.Information("Произошла ошибка при добавлении информации о штампе электронного документа:", res.Error.Message, "")
            ES_ID = 0
        End If
        Return ES_ID
    End Function

    ' Проверка на обязательные поля
    Private Function check() As Boolean
        If (Me.tbES_NAME.Text.Trim.Length = 0) Then
            BCCAS.Message.Information("Укажите наименование для штампа.", Me.Text)
            Me.tbES_NAME.Focus()
            check = False
        Else

            If (gridStamp.RowCount = 0) Then
                BCCAS.Message.Information("В штампе должна присутствовать хотя бы одна строка.", Me.Text)
                Me.bAdd.Focus()
                check = False
            Else
                check = True
            End If
        End If
    End Function

    ' сохранение данных по шаблону для печати
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click

        If (check()) Then

            ' Packs the four check boxes into flag characters in the order PS, VBK, SPD, SVO. For
            ' example, with only PS and SPD checked the result is "1010".
            Dim DocType As String = IIf(Me.chkPS.Checked, "1", "0") & IIf(Me.chkVBK.Checked, "1", "0") & IIf(Me.chkSPD.Checked, "1", "0") & IIf(Me.chkSVO.Checked, "1", "0")

            If Me.ES_ID > 0 Then

                If Not Me.TUNER_PRINT_ES_UPDATE(Me.tbES_NAME.Text, Me.picColor.BackColor.ToArgb.ToString, DocType) Then
                    Exit Sub
                End If
            Else
                ' Storing the new id right away means that if a later step fails, the next click
                ' of Save takes the update path and does not insert the header again.
                Me.ES_ID = Me.TUNER_PRINT_ES_INSERT(Me.tbES_NAME.Text, Me.picColor.BackColor.ToArgb.ToString, DocType)
                If (Me.ES_ID = 0) Then
                    Exit Sub
                End If
            End If

            ' All stored lines are deleted and then re-inserted, so the stored order follows the
            ' current grid order. If one insert fails, the loop stops, and the lines inserted
            ' before it remain stored. The form stays open in that case.
            If FrmPrintImage.TUNER_PRINT_ES_DETAILS_DELETE(Me.ES_ID) Then
                For Each r As DataGridViewRow In gridStamp.Rows
                    If Not Me.TUNER_PRINT_ES_DETAILS_INSERT(r.Index, r.Cells("STR_TYPE").Value.ToString, r.Cells("STR_TEXT").Value.ToString, r.Cells("FONT_NAME").Value.ToString, r.Cells("FONT_SIZE").Value, r.Cells("FONT_STYLE").Value.ToString) Then
                        Exit Sub
                    End If
                Next

                BCCAS.Message.Information("Информация о штампе электронного документа сохранена.", "")
                Me.Close()
            End If

        End If
    End Sub

    ''' <summary>
    ''' The preview is redrawn even when the colour dialog is cancelled.
    ''' </summary>
    Private Sub btnSelColor_Click(sender As Object, e As EventArgs) Handles btnSelColor.Click
        Dim dlg As New ColorDialog
        dlg.Color = Me.picColor.BackColor
        If dlg.ShowDialog = DialogResult.OK Then
            Me.picColor.BackColor = dlg.Color
        End If
        Me.CreateStamp()
    End Sub

    ''' <summary>
    ''' Writes the preview image to a file. Two checks come first. A CUR_DATE line asks for
    ''' confirmation, because the saved file keeps today's date fixed; the question is asked once
    ''' for each such line. A line of type UPOLNOMB_FIO or UPOLNOMB_DOL blocks saving completely.
    ''' </summary>
    Private Sub btnSaveStamp_Click(sender As Object, e As EventArgs) Handles btnSaveStamp.Click
        If (gridStamp.RowCount <> 0) Then
            For Each r As DataGridViewRow In gridStamp.Rows
                Select Case r.Cells("STR_TYPE").FormattedValue
                    Case "CUR_DATE"
                        If (BCCAS.Message.Question("Динамический штамп содержит информацию о текущей дате.", "Продолжить сохранение штампа на файловой системе?", "Сохранение штампа", False) = System.Windows.Forms.DialogResult.No) Then
                            Exit Sub
                        End If
                    Case "UPOLNOMB_FIO", "UPOLNOMB_DOL"
                        BCCAS.Message.Information("Динамический штамп содержит информацию об уполномоченном лице Банка.", "Сохранение штампа на файловой системе невозможно.", "Сохранение штампа")
                        Exit Sub
                End Select
            Next
            ' The stamp name is suggested as the file name. AddExtension adds ".bmp" when the user
            ' types no extension.
            Me.sfdSaveStamp.FileName = Me.tbES_NAME.Text
            Me.sfdSaveStamp.AddExtension = True
            Me.sfdSaveStamp.DefaultExt = "bmp"
            Me.sfdSaveStamp.OverwritePrompt = True
            Me.sfdSaveStamp.CheckPathExists = True
            Me.sfdSaveStamp.ShowHelp = True
            Me.sfdSaveStamp.Filter = "Bitmap (.bmp)|*.bmp|JPEG (.jpeg)|*.jpeg|JPG (.jpg)|*.jpg|PNG (.png)|*.png"
            If (Me.sfdSaveStamp.ShowDialog() = DialogResult.OK) Then
                Try
                    ' Image.Save is given only a file name, with no explicit format.
                    Me.picStamp.Image.Save(Me.sfdSaveStamp.FileName)
                Catch ex As Exception
                    BCCAS.Message.Error("Произошла ошибка при сохранении штампа на файловой системе.", ex, "Сохранение штампа")
                    Exit Sub
                End Try
                BCCAS.Message.Information("На файловой системе создан файл со штампом: " + Me.sfdSaveStamp.FileName + " .", "Сохранение штампа")
            End If
        End If
    End Sub

End Class
