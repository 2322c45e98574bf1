' The database the program talks to, through System.Data.SqlClient as the program calls it.
Imports System.Data.SqlClient

''' <summary>
''' Shares the database collection, so no other class in it inserts rows while these tests expect
''' consecutive keys.
''' </summary>
<Collection("Database")>
Public Class SqlServerTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' As FrmRESIDENT.Save.vb saves a new client: the key comes back in an OUTPUT parameter.
    Private Function InsertResident(con As SqlConnection, tx As SqlTransaction, name As String) As Integer
        ' A tx of Nothing runs the procedure outside any transaction; otherwise the procedure is
        ' enlisted in tx.
        Dim cmd As New SqlCommand("RESIDENTS_INSERT", con, tx) With {.CommandType = CommandType.StoredProcedure}
        cmd.Parameters.AddWithValue("@BANK_ID", 1)
        ' Sent as an empty string and can be changed by the procedure, since the direction is
        ' InputOutput.
        cmd.Parameters.Add(New SqlParameter("@TELEX", SqlDbType.VarChar, 40) With {.Value = "", .Direction = ParameterDirection.InputOutput})
        cmd.Parameters.Add("@RESIDENT_ID", SqlDbType.Int).Direction = ParameterDirection.Output
        cmd.Parameters.AddWithValue("@NAMER", name)
        cmd.Parameters.AddWithValue("@DGREG", New Date(2020, 3, 4))
        cmd.Parameters.Add("@ERROR_MSG", SqlDbType.VarChar, 4000).Direction = ParameterDirection.Output
        ' Whatever its name, a ReturnValue parameter receives the procedure's RETURN code, which
        ' must be 0.
        cmd.Parameters.Add("@RC", SqlDbType.Int).Direction = ParameterDirection.ReturnValue
        cmd.ExecuteNonQuery()
        Assert.Equal(0, cmd.Parameters("@RC").Value)
        Assert.Equal("", cmd.Parameters("@ERROR_MSG").Value)
        ' The output values are filled only after ExecuteNonQuery completes. The Object value is
        ' converted implicitly to Integer.
        Return cmd.Parameters("@RESIDENT_ID").Value
    End Function

    ' As VK.DuplicatesExcelAndErrors.vb reads a client back: parameterised EXECUTE text filled into a DataSet.
    Private Function SelectResident(con As SqlConnection, id As Integer) As DataTable
        Dim ds As New DataSet
        ' In "@BANK_ID = @BANK_ID", the left name is the procedure's parameter and the right one
        ' is the batch variable supplied by the SqlParameters below.
        Dim da As New SqlDataAdapter("EXECUTE RESIDENTS_SELECT_BY_ID @BANK_ID = @BANK_ID, @RESIDENT_ID = @RESIDENT_ID, @NSET = @NSET", con)
        da.SelectCommand.Parameters.AddWithValue("@BANK_ID", 1)
        da.SelectCommand.Parameters.AddWithValue("@RESIDENT_ID", id)
        da.SelectCommand.Parameters.AddWithValue("@NSET", "")
        da.Fill(ds)
        ' Only the procedure's first result set is read.
        Return ds.Tables(0)
    End Function

    <Fact>
    Public Sub InsertedClient_IsReadBackByItsNewKey()
        Using con As New SqlConnection(db.ConnectionString())
            con.Open()
            Dim first = InsertResident(con, Nothing, "ООО «Первый»")
            Dim second = InsertResident(con, Nothing, "ООО «Второй»")
            ' The key grows by exactly one between two inserts made back to back on the same
            ' connection.
            Assert.Equal(first + 1, second)
            Dim dt = SelectResident(con, second)
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal("ООО «Второй»", dt.Rows(0)("NAMER"))
            Assert.Equal(New Date(2020, 3, 4), dt.Rows(0)("DGREG"))
            ' For this client, the list name equals the saved name.
            Assert.True(dt.Columns.Contains("NAMER_FOR_LIST"))
            Assert.Equal("ООО «Второй»", dt.Rows(0)("NAMER_FOR_LIST"))
        End Using
    End Sub

    ' As VK.PassportReadsAndTunerData.vb adds working days: a scalar function in SELECT text; Friday 11.12.2026 + 1 is Monday.
    <Fact>
    Public Sub WorkingDayFunction_SkipsTheWeekend()
        Using con As New SqlConnection(db.ConnectionString())
            Dim ds As New DataSet
            ' The unseparated yyyymmdd literal is read the same way whatever the server's language
            ' and date format settings.
            Dim da As New SqlDataAdapter("SELECT [dbo].[DATE_ADD_WORK_DAYS] ( 1, @WORK_DAYS_COUNT, '20261211' ) AS  DATE_END", con)
            da.SelectCommand.Parameters.AddWithValue("@WORK_DAYS_COUNT", 1)
            da.Fill(ds)
            ' One working day after a Friday is the following Monday, so the weekend is skipped.
            Assert.Equal(New Date(2026, 12, 14), ds.Tables(0).Rows(0)("DATE_END"))
        End Using
    End Sub

    ' As FrmUK_Credit.SaveUkInfo.vb saves: a client-side transaction, rolled back on an error.
    <Fact>
    Public Sub RolledBackInsert_IsGone()
        Using con As New SqlConnection(db.ConnectionString())
            con.Open()
            Dim tx = con.BeginTransaction()
            ' The insert runs inside the transaction and still returns a key.
            Dim id = InsertResident(con, tx, "ООО «Откат»")
            tx.Rollback()
            ' The same connection, read after the rollback, no longer finds any row for that key.
            Assert.Equal(0, SelectResident(con, id).Rows.Count)
        End Using
    End Sub

End Class
