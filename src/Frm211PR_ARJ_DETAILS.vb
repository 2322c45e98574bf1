' Shows the details of one archive row handed in from another grid, and lists that archive's
' electronic messages. The constructor stores the row, which the Load handler then reads to fill
' the header boxes and to pass ARJ_ID to FillGrid. FillGrid runs the stored procedure PR211_SELECT
' and puts the result into gridDoc. Moving the current cell updates the counter and name labels
' and enables the reply button. The click handler writes the stored reply bytes to a temp file and
' opens it in a viewer.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms.DialogResult
Imports System.IO
Imports System.Text
Imports BCCAS
Public Class Frm211PR_ARJ_DETAILS
    Private ArjRow As DataGridViewRow
    Sub New(datarow As DataGridViewRow)
        InitializeComponent()
        ArjRow = datarow
    End Sub
    Private Sub Frm211PR_ARJ_DETAILS_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        tbDATE_F.Text = ArjRow.Cells("ARJ_D_CREATE").FormattedValue
        ' Characters 13 and 14 of the file name are read as a number, so CInt drops a leading zero
        ' ("07" shows as "7"); a name shorter than 14 characters throws here.
        tbNUM_F.Text = CInt(ArjRow.Cells("ARJ_FILENAME").FormattedValue.ToString.Substring(12, 2))

        tbFileName.Text = ArjRow.Cells("ARJ_FILENAME").FormattedValue
        tbFilePath.Text = ArjRow.Cells("ARJ_PATH").FormattedValue

        FillGrid(ArjRow.Cells("ARJ_ID").FormattedValue)
    End Sub
    Private Sub FillGrid(ARJ_ID As String)
        Dim tmpDBTable As New DataTable
        Try
            LbCount.Text = ""

            ' Bank and archive ids are sent as parameters, not joined into the SQL text.
            Dim cmd As New SqlDataAdapter("EXECUTE PR211_SELECT " & _
                                          " @BANK_ID              = @BANK_ID" & _
                                          ",  @ARJ_ID               = @ARJ_ID", gConString)
            cmd.SelectCommand.Parameters.AddWithValue("@BANK_ID", gBANK_ID.ToString)
            cmd.SelectCommand.Parameters.AddWithValue("@ARJ_ID", ARJ_ID)
            cmd.SelectCommand.CommandTimeout = gCommandTimeout
            cmd.Fill(tmpDBTable)

            gridDoc.UpdateDataSource(tmpDBTable)
        Catch ex As Exception
            ' On failure only a message is shown, and the grid is not given new data.
            Message.Error("Ошибка при отборе информации об ЭС.", "")
        Finally
            ' Runs on success and on failure alike.
            gConString.Close()
        End Try
    End Sub

    Private Sub gridDoc_CurrentCellChanged(sender As Object, e As EventArgs) Handles gridDoc.CurrentCellChanged
        ' CurrentRow is Nothing when the grid has no rows.
        If gridDoc.CurrentRow Is Nothing Then
            LbCount.Text = "0"
            LbNAMER.Text = ""
        Else
            LbCount.Text = (gridDoc.CurrentRow.Index + 1).ToString & " / " & gridDoc.RowCount.ToString()
            LbNAMER.Text = gridDoc.CurrentRow.Cells("NAMER").FormattedValue
            ' The reply button is usable only when the row holds reply bytes.
            If Not IsDBNull(gridDoc.CurrentRow.Cells("FNS_REPLY").Value) Then
                btnShowReply.Enabled = True
            Else
                btnShowReply.Enabled = False
            End If
        End If
    End Sub
    Private Sub btnShowReply_Click(sender As Object, e As EventArgs) Handles btnShowReply.Click
        If Not IsDBNull(gridDoc.CurrentRow.Cells("FNS_REPLY").Value) Then
            Dim pl As Long
            Dim s1 As String = ""
            Dim bFile() As Byte
            Dim fs As FileStream
            bFile = gridDoc.CurrentRow.Cells("FNS_REPLY").Value

            ' UBound gives the last index, so bytes 0..99 give a length of 100.
            pl = UBound(bFile) + 1    ' длинa переменной массива в байтах 
            ' The message file name keeps everything after its first four characters, prefixed
            ' ZAS1 for reply type "1" and ZAE1 otherwise, so "ABCD123" becomes "ZAS1123.txt".
            s1 = SpecialDirectory.CreateTempFile(IIf(gridDoc.CurrentRow.Cells("FNS_REPLY_TYPE").FormattedValue.ToString = "1",
                                                     "ZAS1" & gridDoc.CurrentRow.Cells("ES_FILENAME").FormattedValue.ToString.Substring(4, gridDoc.CurrentRow.Cells("ES_FILENAME").FormattedValue.ToString.Length - 4) & ".txt",
                                                     "ZAE1" & gridDoc.CurrentRow.Cells("ES_FILENAME").FormattedValue.ToString.Substring(4, gridDoc.CurrentRow.Cells("ES_FILENAME").FormattedValue.ToString.Length - 4) & ".txt"))
            fs = New FileStream(s1, FileMode.OpenOrCreate, FileAccess.Write)
            Try
                fs.Write(bFile, 0, pl)

            Catch objException As IOException
                Message.Error("Ошибка при записи файла на диск." & vbCrLf & objException.Message & vbCrLf & objException.Source.ToString, "")
                ' A failed write stops here, so nothing is converted or shown.
                Exit Sub
            Finally
                fs.Close()
            End Try

            If Message.Question("Открыть файл в кодировке по умолчанию для данного ПК?", "", True) = Yes Then
                ' The text is re-encoded from code page 866 to the system default; if the user
                ' declines, the file keeps the stored bytes.
                Dim A As String = File.ReadAllText(s1, Encoding.GetEncoding(866))
                File.WriteAllText(s1, A, Encoding.Default)
            End If

            If s1.Trim.Length > 0 Then VK.ShowByViewerFromReestr(s1.Trim, Me.Handle, False)
        End If

    End Sub
End Class
