' The program's own grid rules as they run through the platform's grid (the BCCAS stand-in), against the database stand-in.
Imports System.Data.SqlClient

<Collection("Database")>
Public Class BccasTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Sub InsertBik(con As SqlConnection, kod As String, name As String)
        Dim cmd As New SqlCommand("BIK_INSERT", con) With {.CommandType = CommandType.StoredProcedure}
        cmd.Parameters.AddWithValue("@KOD", kod)
        cmd.Parameters.AddWithValue("@REGNB", "1")
        cmd.Parameters.AddWithValue("@NAMEB", name)
        cmd.Parameters.AddWithValue("@NAMEB_S", name)
        cmd.ExecuteNonQuery()
    End Sub

    ' FrmSWIFT opens the BIK directory on the code it is given (RowSelect.FirstCode with the key), and keeps Select
    ' enabled only while the filter typed by the user leaves rows in the grid.
    <Fact>
    Public Sub BikDirectory_OpensOnGivenCode_AndSelectFollowsFilter()
        Using con As New SqlConnection(db.ConnectionString())
            con.Open()
            InsertBik(con, "044525101", "Первый банк")
            InsertBik(con, "044525202", "Второй банк")
        End Using

        Using frm As New FrmSWIFT(FrmSWIFT.ReferenceType.BIK, " 044525202 ")
            Assert.True(frm.GridBIK.RowCount >= 2)
            Assert.Equal("044525202", CStr(frm.GridBIK.CurrentRow.Cells("BIK_KOD").Value))
            Assert.True(frm.btnSelect.Enabled)

            frm.tbFilter.Text = "Нет такого банка"
            Assert.Equal(0, frm.GridBIK.RowCount)
            Assert.False(frm.btnSelect.Enabled)

            frm.tbFilter.Text = "Второй"
            Assert.Equal(1, frm.GridBIK.RowCount)
            Assert.True(frm.btnSelect.Enabled)
        End Using
    End Sub

End Class
