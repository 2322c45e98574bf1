' The document-window layer (module MDI) as the main window joins it: list windows opened through
' FrmMainNew.OpenMDIForm, a client chosen in the clients list, CurrentID and the dependent accounts list following.
Imports System.Data.SqlClient
Imports BCCAS.Data

<Collection("Database")>
Public Class MdiTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' A row saved as the program's edit forms save it; the key comes back in the OUTPUT parameter.
    Private Function Insert(procedure As String, key As String, ParamArray values As Object()) As Integer
        Using con As New SqlConnection(db.ConnectionString())
            con.Open()
            Dim cmd As New SqlCommand(procedure, con) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.AddWithValue("@BANK_ID", 1)
            For i As Integer = 0 To values.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
            Next
            cmd.Parameters.Add(key, SqlDbType.Int).Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Return CInt(cmd.Parameters(key).Value)
        End Using
    End Function

    <Fact>
    Public Sub ChosenClient_BecomesCurrentAndItsAccountsAreListed()
        Dim first = Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Первый»", "@NAMER_FOR_LIST", "ООО «Первый»")
        Dim second = Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Второй»", "@NAMER_FOR_LIST", "ООО «Второй»")
        Dim firstAccount = Insert("SCHET_INSERT", "@SCHET_ID", "@RESIDENT_ID", first, "@N_SCHET", "40702810000000000001")
        Dim secondAccount = Insert("SCHET_INSERT", "@SCHET_ID", "@RESIDENT_ID", second, "@N_SCHET", "40702810000000000002")

        ShowMain(MainWindow())
        Try
            ' The main window's client list, on the first client, then the two list windows.
            FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, first)
            FFrmMain.OpenMDIForm(MDI.MDIForm.Residents)
            FFrmMain.OpenMDIForm(MDI.MDIForm.Scheta)
            Assert.Equal(first, MDI.CurrentID.RESIDENT_ID)
            Assert.Equal(firstAccount, MDI.CurrentID.SCHET_ID)

            ' The user moves to the second client: the grid's row change selects the document.
            Dim residents = DirectCast(FFrmMain.GetMDIForm(MDI.MDIForm.Residents), FrmMDI_RESIDENTS)
            residents.GridResidents.SetCurrentRow(New PrimaryKey From {{"RESIDENT_ID", second}})
            MDI.SelectDocument(MDI.MDIForm.Residents)

            Assert.Equal(second, MDI.CurrentID.RESIDENT_ID)
            Assert.Equal("ООО «Второй»", MDI.CurrentID.RESIDENT_NAME)
            Assert.Equal(secondAccount, MDI.CurrentID.SCHET_ID)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    <Fact>
    Public Sub ListWindow_IsFoundByItsType()
        FFrmMain = New FrmMainNew()
        FFrmMain.FFrmDebug = New FrmDebug()
        Try
            FFrmMain.OpenMDIForm(MDI.MDIForm.Scheta)
            Dim accounts = FFrmMain.GetMDIForm(MDI.MDIForm.Scheta)
            Assert.IsType(Of FrmMDI_SCHET)(accounts)
            Assert.Equal(MDI.MDIForm.Scheta, MDI.GetMDIFormType(accounts))
            Assert.Null(FFrmMain.GetMDIForm(MDI.MDIForm.UK))
        Finally
            FFrmMain.Dispose()
            FFrmMain = Nothing
        End Try
    End Sub

    ' The foreign accounts window asked for by its type opens as its menu item opens it.
    <Fact>
    Public Sub ForeignAccountsWindow_IsOpenedByItsType()
        Dim shown = False
        ShowMain(MainWindow())
        Try
            Using answers = New ModalAnswers().Answer(Of FrmZARUBEZH_SCHET)(Sub(f) shown = True)
                FFrmMain.OpenMDIForm(MDI.MDIForm.ZarubezhScheta)
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.True(shown)
    End Sub

End Class
