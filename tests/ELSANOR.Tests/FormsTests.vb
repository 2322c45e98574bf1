' The program's missing forms, written from their callers, opened from their callers' code paths as the program opens them (shown
' without blocking and driven through their buttons), against the database stand-in.
Imports System.Data.SqlClient
Imports System.IO

<Collection("Database")>
Public Class FormsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    Private Function Query(sql As String) As DataTable
        Using con As New SqlConnection(db.ConnectionString()), da As New SqlDataAdapter(sql, con)
            Dim dt As New DataTable
            da.Fill(dt)
            Return dt
        End Using
    End Function

    ' Contract card, button «+» next to the kind of contract: the bank's own kind is added to the directory
    ' and handed back for the card to select it.
    <Fact>
    Public Sub VidKontrAdd_AddsTheBanksOwnKind()
        Using frm As New FrmVID_KONTR_ADD
            frm.Show()
            frm.tbNAMEVID.Text = "Договор комиссии"
            frm.btnAdd.PerformClick()
            Assert.False(frm.Visible)
            Assert.NotEqual("", frm.NewVID_KONTR)
        End Using
        Dim kinds = Query("EXECUTE VID_KONTR_SELECT @TYPE = 3")
        Assert.Contains(kinds.Rows.Cast(Of DataRow), Function(r) r("NAMEVID").ToString = "Договор комиссии")
    End Sub

End Class
