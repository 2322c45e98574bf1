' What the job tests of groups 5-10 (documents registers) share: rows seeded the way the program's edit forms
' save them, rows read back the way the program reads them, the main window with a current client, and the
' user's answers to the program's message boxes.
Imports System.Data.SqlClient
Imports System.Reflection

Public Class DocumentJobs
    Implements IDisposable

    Private ReadOnly db As DatabaseFixture
    Public ReadOnly ResidentID As Integer
    ''' <summary>The texts of the message boxes the program showed, in order.</summary>
    Public ReadOnly Messages As New List(Of String)

    ''' <summary>A new client (with an account) made current in a new main window.</summary>
    Public Sub New(db As DatabaseFixture)
        Me.db = db
        ResidentID = Insert("RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Документы»")
        Insert("SCHET_INSERT", "@SCHET_ID", "@RESIDENT_ID", ResidentID, "@N_SCHET", "40702840000000000001")
        FFrmMain = New FrmMainNew()
        FFrmMain.FFrmDebug = New FrmDebug()
        FrmMDI_RESIDENTS.RefreshResidents(BCCAS.Data.RowSelect.Down, ResidentID)
        MDI.SelectDocument(MDI.MDIForm.Residents)
        Assert.Equal(ResidentID, MDI.CurrentID.RESIDENT_ID)
    End Sub

    ''' <summary>A row saved as the program's edit forms save it; the key comes back in the OUTPUT parameter.</summary>
    Public Function Insert(procedure As String, key As String, ParamArray values As Object()) As Integer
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

    ''' <summary>The rows a procedure answers, read as the program reads them.</summary>
    Public Function Rows(procedure As String, ParamArray values As Object()) As DataTable
        Using con As New SqlConnection(db.ConnectionString())
            con.Open()
            Dim cmd As New SqlCommand(procedure, con) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.AddWithValue("@BANK_ID", 1)
            For i As Integer = 0 To values.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
            Next
            Dim t As New DataTable
            Using r = cmd.ExecuteReader()
                t.Load(r)
            End Using
            Return t
        End Using
    End Function

    ''' <summary>
    ''' The list window of a register, opened as the menu opens it, on the rows seeded since the client was chosen
    ''' (the main window's lists are reread as after an edit). The test's main window is never shown, so the
    ''' window's load is raised as showing it would.
    ''' </summary>
    Public Function Open(Of T As Form)(form As MDI.MDIForm) As T
        MDI.EditDocument(form)
        FFrmMain.OpenMDIForm(form)
        Dim frm = DirectCast(FFrmMain.GetMDIForm(form), T)
        GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {EventArgs.Empty})
        MDI.EditDocument(form)
        Return frm
    End Function

    ''' <summary>
    ''' Runs a step of the program; each message box it shows is answered with the given button (the first
    ''' answer for the first box, the last one for any later box) and its text kept in Messages.
    ''' </summary>
    Public Sub Answering(work As System.Action, ParamArray answers As DialogResult())
        Driving(Of Form)(work, Nothing, answers)
    End Sub

    ''' <summary>As Answering; the dialog of type T the step opens is handed once to drive (the user's input).</summary>
    Public Sub Driving(Of T As Form)(work As System.Action, drive As System.Action(Of T), ParamArray answers As DialogResult())
        Dim n = 0
        Dim driven = False
        Using closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick,
                Sub()
                    For Each f In Application.OpenForms.Cast(Of Form).ToList()
                        If drive IsNot Nothing AndAlso Not driven AndAlso TypeOf f Is T AndAlso f.Visible Then
                            driven = True
                            drive(DirectCast(f, T))
                        ElseIf f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                            Dim textField = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                            Messages.Add(If(textField IsNot Nothing, CStr(textField.GetValue(f)), f.Text))
                            Dim answer = If(answers.Length = 0, DialogResult.OK, answers(Math.Min(n, answers.Length - 1)))
                            n += 1
                            f.DialogResult = answer
                        End If
                    Next
                End Sub
            closer.Start()
            work()
        End Using
    End Sub

    ''' <summary>Calls a private handler of a form as its control's event would.</summary>
    Public Shared Sub Handler(target As Object, name As String, ParamArray args As Object())
        target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        FFrmMain.Dispose()
        FFrmMain = Nothing
    End Sub

End Class
