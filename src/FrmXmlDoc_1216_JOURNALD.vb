''' <summary>
''' A form that shows one archive file's header and the list of items it contains. It loads both for
''' the ID given to the constructor, from two stored procedures filtered by the current bank. A
''' receipt for the archive, or for the selected grid row, can be opened from bytes stored in the
''' database, which are written to a temp file first, or else from a file path. The grid's legend
''' and row-colour function are set before any data is loaded. RefreshStatus runs after the grid
''' data is set and on every current-cell change, so the row counter and the row receipt button
''' follow the selection.
''' </summary>
Public Class FrmXmlDoc_1216_JOURNALD

    ''' <summary>
    ''' Built by Fill_ARJ from the KVIT_FILEPATH and KVIT_FILENAME columns. It is opened when
    ''' arjKVIT stays Nothing, and otherwise only supplies the temp file's name.
    ''' </summary>
    Private arjKVIT_FilePath As String = ""
    ''' <summary>
    ''' Stays Nothing when the KVIT column is DBNull, which sends OpenKVIT to the file path instead.
    ''' </summary>
    Private arjKVIT() As Byte = Nothing

    Public Sub New(ByVal ARJ_ID As Integer)
        InitializeComponent()

        ' The legend captions must pair with the three colours GetRowColor can return.
        Dim dict As New Dictionary(Of Color, String)
        dict.Add(Color.Black, "Сведения подтверждены")
        dict.Add(Color.Red, "Сведения не подтверждены / ВБК отсутствует в ДФМиВК / ВБК не соответствует формату и структуре")
        dict.Add(Color.Green, "Заключение не получено")

        gridVBK.Legend = dict
        ' The colour comes from the formatted text of KVIT_REZ_ES: "0" gives black, an empty
        ' string gives green, and any other text, such as "1", gives red.
        gridVBK.GetRowColor = Function(index As Integer) As Color
                                  Select Case gridVBK.Item("KVIT_REZ_ES", index).FormattedValue
                                      Case "0"
                                          Return Color.Black
                                      Case ""
                                          Return Color.Green
                                      Case Else
                                          Return Color.Red
                                  End Select
                              End Function

        Fill_ARJ(ARJ_ID)
        Fill_VBK(ARJ_ID)

        Common.SetLabelsBold(Me)

    End Sub

    Private Sub Fill_ARJ(ByVal ARJ_ID As Integer)
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("XML_VBK_ZAPROS_DFMVK_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@ARJ_ID", ARJ_ID)

        Dim res = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If res.Status = BCCAS.Security.ExecuteCommandStatus.Successfully Then
            ' Only the first returned row is read. With no rows a warning is shown, the fields
            ' stay blank and btnKVIT_ARJ keeps its designer state.
            If res.DT.Rows.Count > 0 Then
                With res.DT.Rows(0)
                    dateDATE_F.Text = Format(.Item("DATE_F"), "dd.MM.yyyy")
                    tbNUM_ARJ.Text = .Item("NUM_ARJ")
                    tbARJ_FILENAME.Text = .Item("ARJ_FILENAME")
                    tbARJ_FILEPATH.Text = .Item("ARJ_FILEPATH")
                    tbVBK_PATH.Text = .Item("VBK_PATH")
                    tbArjStatus.Text = .Item("ARJ_STATUS")

                    If Not IsDBNull(.Item("KVIT")) Then arjKVIT = .Item("KVIT")
                    ' ToString turns DBNull into an empty string. Two empty parts combine to "",
                    ' and File.Exists("") is False.
                    arjKVIT_FilePath = IO.Path.Combine(.Item("KVIT_FILEPATH").ToString, .Item("KVIT_FILENAME").ToString)

                    ' The archive receipt button appears only for this status text. It is enabled
                    ' when the bytes are stored or the file exists on disk.
                    If tbArjStatus.Text = "Не принят" Then
                        btnKVIT_ARJ.Visible = True
                        btnKVIT_ARJ.Enabled = (arjKVIT IsNot Nothing) OrElse System.IO.File.Exists(arjKVIT_FilePath)
                    End If

                End With
            Else
                BCCAS.Message.Warning("Сведения об архивном файле не обнаружены.", Me.Text)
            End If
        Else
            BCCAS.Message.Error("Ошибка при получении сведений об архивном файле.", res.Error, Me.Text)
        End If
    End Sub

    Private Sub Fill_VBK(ByVal ARJ_ID As Integer)
        Dim cmd = BCCAS.Current.Sql.NewSqlCommand("XML_VBK_ZAPROS_DFMVK_DETAILS_SELECT", CommandType.StoredProcedure)
        cmd.Parameters.AddWithValue("@BANK_ID", BCCAS.Current.Bank.ID)
        cmd.Parameters.AddWithValue("@ARJ_ID", ARJ_ID)

        Dim res = BCCAS.Security.Sql.ExecuteQuery(cmd)
        If res.Status = BCCAS.Security.ExecuteCommandStatus.Successfully Then
            gridVBK.UpdateDataSource(res.DT)

            RefreshStatus()
        Else
            ' An empty table leaves the grid with no current row, so RefreshStatus shows a count
            ' of 0 and disables btnKVIT_VBK.
            gridVBK.UpdateDataSource(New DataTable)

            RefreshStatus()

            BCCAS.Message.Error("Ошибка при получении списка ВБК, включенных в архивный файл.", res.Error, Me.Text)
        End If
    End Sub

    Private Sub RefreshStatus()
        If gridVBK.CurrentRow Is Nothing Then
            txtCount.Text = "0"
            txtN_PS.Text = ""
            btnKVIT_VBK.Enabled = False
        Else
            With gridVBK.CurrentRow
                ' Index is zero-based, so the third of 10 rows shows "3 / 10".
                txtCount.Text = .Index + 1 & " / " & gridVBK.RowCount
                txtN_PS.Text = .Cells("VBK_N_PS").Value
                Dim kvit As Object = .Cells("KVIT").Value
                Dim kvitFilePath As String = System.IO.Path.Combine(CType(.Cells("KVIT_FILEPATH").FormattedValue, String),
                                                           CType(.Cells("KVIT_FILENAME").FormattedValue, String))
                ' Uses the same rule as the archive button: stored bytes, or else an existing
                ' file.
                btnKVIT_VBK.Enabled = (Not IsDBNull(kvit)) OrElse System.IO.File.Exists(kvitFilePath)
            End With
        End If
    End Sub

    Private Sub gridVBK_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridVBK.CurrentCellChanged
        RefreshStatus()
    End Sub

    ''' <summary>
    ''' Stored bytes take priority over the path. They go to a temp file named after localPath's
    ''' file name. If CreateTempFile returns an empty name, the method returns with no message.
    ''' Without bytes, a missing file gives a warning and an empty path returns silently.
    ''' </summary>
    Private Sub OpenKVIT(ByRef data() As Byte, ByVal localPath As String)
        If data IsNot Nothing Then
            Dim tmpFileName As String = BCCAS.SpecialDirectory.CreateTempFile(System.IO.Path.GetFileName(localPath))
            ' Length converts to Boolean here, so any non-zero length counts as True.
            If tmpFileName.Length Then
                Try
                    ' A failed write or a failing viewer call both land in the same error message.
                    System.IO.File.WriteAllBytes(tmpFileName, data)
                    VK.ShowByViewerFromReestr(tmpFileName, Me.Handle, False)
                Catch ex As Exception
                    BCCAS.Message.Error("Ошибка при записи файла " & System.IO.Path.GetFileName(localPath) & " в каталог для временных файлов (" & tmpFileName & ").", ex, Me.Text)
                End Try
            Else
                Return
            End If

        Else
            If Not String.IsNullOrEmpty(localPath) Then
                If System.IO.File.Exists(localPath) Then
                    VK.ShowByViewerFromReestr(localPath, Me.Handle, False)
                Else
                    BCCAS.Message.Warning("Файл " & localPath & " не найден.", Me.Text)
                End If
            Else
                Return
            End If
        End If
    End Sub

    Private Sub btnKVIT_ARJ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVIT_ARJ.Click
        OpenKVIT(arjKVIT, arjKVIT_FilePath)
    End Sub

    Private Sub btnKVIT_VBK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKVIT_VBK.Click
        ' This relies on a current row, which exists whenever RefreshStatus has enabled the
        ' button.
        With gridVBK.CurrentRow
            Dim kvit() As Byte = Nothing
            ' DBNull leaves kvit as Nothing, so OpenKVIT falls back to the row's file path.
            If Not IsDBNull(.Cells("KVIT").Value) Then
                kvit = .Cells("KVIT").Value
            End If
            Dim kvitFilePath As String = System.IO.Path.Combine(CType(.Cells("KVIT_FILEPATH").FormattedValue, String),
                                                                CType(.Cells("KVIT_FILENAME").FormattedValue, String))
            OpenKVIT(kvit, kvitFilePath)
        End With
    End Sub

    Private Sub gridVBK_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles gridVBK.CellDoubleClick
        ' A double-click follows the button's enabled state, so it does nothing when the current
        ' row has neither bytes nor a file.
        If btnKVIT_VBK.Enabled Then
            btnKVIT_VBK_Click(btnKVIT_VBK, EventArgs.Empty)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
