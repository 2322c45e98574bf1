' Group 1 of notes/jobs.md: application and navigation, through the main window's own menu handlers; and the
' program's start path (Program.Main up to a loaded main window).
Imports System.Data.SqlClient
Imports System.Reflection
Imports BCCAS.Data

''' <summary>
''' Answers the program's modal windows while a job runs: a window of an awaited type is handed to its step (fill
''' it, press its button) and closed if still open; any other modal window (message boxes) is closed, or answered
''' «Да» when Yes is set, and its text kept in Texts. A step's exception is kept and thrown again on Dispose.
''' </summary>
Friend Class ModalAnswers
    Implements IDisposable
    Public ReadOnly Texts As New List(Of String)
    ''' <summary>Answer questions «Да» (OK where there is no «Да») instead of closing them.</summary>
    Public Property Yes As Boolean
    Private ReadOnly steps As New Dictionary(Of Type, Action(Of Form))
    Private ReadOnly seen As New HashSet(Of Form)
    Private ReadOnly left As New HashSet(Of Type)
    Private ReadOnly errors As New List(Of Exception)
    Private WithEvents ticker As New Timer With {.Interval = 100}

    Public Sub New()
        ticker.Start()
    End Sub

    Public Function Answer(Of T As Form)(stepOn As Action(Of T)) As ModalAnswers
        steps(GetType(T)) = Sub(f) stepOn(DirectCast(f, T))
        Return Me
    End Function

    ''' <summary>Leaves the dialogs of that type to the program, which closes them itself (a progress window at its work's
    ''' end); waited for in a loop of its own, the window disposed there would leave Mono's modal loop running.</summary>
    Public Function Leave(Of T As Form)() As ModalAnswers
        left.Add(GetType(T))
        Return Me
    End Function

    Private Sub Tick(sender As Object, e As EventArgs) Handles ticker.Tick
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Modal OrElse Not f.Visible OrElse seen.Contains(f) Then Continue For
            seen.Add(f)
            If left.Contains(f.GetType()) Then Continue For
            Dim stepOn As Action(Of Form) = Nothing
            If steps.TryGetValue(f.GetType(), stepOn) Then
                ' Run after this tick returns: a timer does not tick again while its handler runs, and the step's
                ' own message boxes and dialogs must be answered too.
                Dim dialog = f
                dialog.BeginInvoke(Sub()
                                       Try
                                           stepOn(dialog)
                                       Catch ex As Exception
                                           errors.Add(ex)
                                       End Try
                                       If Not dialog.IsDisposed AndAlso dialog.Visible Then dialog.Close()
                                   End Sub)
                Continue For
            Else
                Texts.Add(f.Text & ": " & TextOf(f))
                If Yes Then
                    Dim buttons = f.Controls.OfType(Of Button)().ToList()
                    Dim answer = If(buttons.FirstOrDefault(Function(b) b.DialogResult = DialogResult.Yes OrElse b.Text.Replace("&", "") = "Yes" OrElse b.Text.Replace("&", "") = "Да"),
                                    buttons.FirstOrDefault(Function(b) b.DialogResult = DialogResult.OK OrElse b.Text = "OK"))
                    If answer IsNot Nothing Then answer.PerformClick()
                End If
            End If
            If Not f.IsDisposed AndAlso f.Visible Then f.Close()
        Next
    End Sub

    ''' <summary>A message box's text: every text field and label of the box.</summary>
    Private Shared Function TextOf(f As Form) As String
        Dim parts As New List(Of String)
        Dim t = f.GetType()
        While t IsNot GetType(Form)
            For Each fi In t.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly)
                If fi.FieldType Is GetType(String) Then parts.Add(CStr(fi.GetValue(f)))
            Next
            t = t.BaseType
        End While
        For Each c As Control In f.Controls
            parts.Add(c.Text)
        Next
        Return String.Join(" ", parts.Where(Function(s) Not String.IsNullOrEmpty(s)))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Stop()
        ticker.Dispose()
        If errors.Count > 0 Then Throw New AggregateException(errors)
    End Sub
End Class

''' <summary>The program's own private handlers and fields, reached as the menu reaches them.</summary>
Friend Module Jobs
    Public Sub Run(target As Object, name As String, ParamArray args As Object())
        Dim m = target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        Try
            m.Invoke(target, If(args.Length = 0 AndAlso m.GetParameters().Length = 2, New Object() {Nothing, EventArgs.Empty}, args))
        Catch ex As TargetInvocationException
            Throw ex.InnerException
        End Try
    End Sub

    ''' <summary>A new main window as the program makes it (Program.Main: the settings first), its debug window as Load makes it.</summary>
    Public Function MainWindow() As FrmMainNew
        ReadBCCASSET()
        ' «Что нового» counts as read, so Load does not open it (the start test checks it).
        BCCAS.Current.Inifile.Write("ReadWhatsNew_" & BCCAS.Current.Application.MainVersion, 1)
        FFrmMain = New FrmMainNew()
        FFrmMain.FFrmDebug = New FrmDebug()
        Return FFrmMain
    End Function

    ''' <summary>Shows the main window, answering what its Load opens (the informer's messages).</summary>
    Public Sub ShowMain(main As FrmMainNew)
        Using answers As New ModalAnswers()
            main.Show()
            Dim until = Date.Now.AddMilliseconds(500)
            While Date.Now < until
                Application.DoEvents()
            End While
        End Using
    End Sub

    Public Sub CloseMainWindow()
        If FFrmMain IsNot Nothing Then
            For Each child In FFrmMain.MdiChildren
                child.Dispose()
            Next
            FFrmMain.Dispose()
        End If
        FFrmMain = Nothing
        FFrmSearch = Nothing
    End Sub

    ''' <summary>Runs a step as an auditor (read-only): the signed-in user gets the auditor flag, restored after.</summary>
    Public Sub AsAuditor(action As System.Action)
        Dim audit = GetType(BCCAS.Security.User).GetField("Audit", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim user = BCCAS.Current.User, signed = audit.GetValue(user)
        audit.SetValue(user, True)
        Try
            action()
        Finally
            audit.SetValue(user, signed)
        End Try
    End Sub

    ''' <summary>The rows of a journal window's list (its DS).</summary>
    Public Function DsRows(f As Form) As List(Of DataRow)
        Return CType(f.GetType().GetField("DS", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), DataSet).Tables(0).Rows.Cast(Of DataRow).ToList()
    End Function

    Public Function Rows(connection As String, procedure As String, ParamArray values As Object()) As DataTable
        Using con As New SqlConnection(connection)
            con.Open()
            Dim cmd As New SqlCommand(procedure, con) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.AddWithValue("@BANK_ID", 1)
            For i As Integer = 0 To values.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
            Next
            Dim dt As New DataTable
            Using r = cmd.ExecuteReader()
                dt.Load(r)
            End Using
            Return dt
        End Using
    End Function

    Public Function Insert(connection As String, procedure As String, key As String, ParamArray values As Object()) As Integer
        Using con As New SqlConnection(connection)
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

    ''' <summary>A client as its card (FrmRESIDENT) saves it; the name the lists show is the database's.</summary>
    Public Function SavedClient(connection As String, name As String) As Integer
        Return Insert(connection, "RESIDENTS_INSERT", "@RESIDENT_ID", "@TELEX", "", "@TYPE", "U", "@PR_REZ", "R", "@NAMER", name, "@NAMER_S", "",
                      "@INN", "", "@KSTR", "643", "@UID", BCCAS.Current.User.UID)
    End Function
End Module

<Collection("Database")>
Public Class Jobs01_ApplicationTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ' Start: Program.Main reads the settings, makes the main window and runs it; Load fills the status bar and the
    ' informer, and shows «Что нового» once per main version (1.10).
    <Fact>
    Public Sub Start_MainWindowLoadsWithServerAndDatabase()
        BCCAS.Current.Inifile.Write("ReadWhatsNew_" & BCCAS.Current.Application.MainVersion, 0)
        Dim whatsNewShown = False
        Using answers = New ModalAnswers().Answer(Of FrmWhatsNew)(Sub(f) whatsNewShown = True)
            Try
                Assert.NotEqual(16, ReadBCCASSET())
                FFrmMain = New FrmMainNew()
                FFrmMain.Show()
                Dim until = Date.Now.AddSeconds(5)
                While Not whatsNewShown AndAlso Date.Now < until
                    Application.DoEvents()
                End While
                Assert.Equal("Сервер: " & db.Server & "     База данных: " & DatabaseFixture.DataBase, FFrmMain.lbSqlConnection.Text)
                Assert.Equal(gBankName, FFrmMain.lbBankName.Text)
                Assert.NotNull(FFrmMain.FFrmDebug)
                Assert.True(whatsNewShown)
                Assert.Equal(1, BCCAS.Current.Inifile.ReadInt("ReadWhatsNew_" & BCCAS.Current.Application.MainVersion, 0))
            Finally
                CloseMainWindow()
            End Try
        End Using
    End Sub

    ' 1.2 The client chosen in the main window's «Клиент Банка» combo becomes current.
    <Fact>
    Public Sub PickWorkingContext_ClientComboSelectsTheClient()
        Dim first = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Альфа»", "@NAMER_FOR_LIST", "ООО «Альфа»")
        Dim second = Insert(db.ConnectionString(), "RESIDENTS_INSERT", "@RESIDENT_ID", "@NAMER", "ООО «Бета»", "@NAMER_FOR_LIST", "ООО «Бета»")
        Dim main = MainWindow()
        Try
            FrmMDI_RESIDENTS.RefreshResidents(RowSelect.Down, first)
            MDI.SelectDocument(MDI.MDIForm.Residents)
            Assert.Equal(first, MDI.CurrentID.RESIDENT_ID)
            main.cmbResidents.SelectedValue = second
            Run(main, "cmbResidents_SelectionChangeCommitted")
            Assert.Equal(second, MDI.CurrentID.RESIDENT_ID)
        Finally
            CloseMainWindow()
        End Try
    End Sub

    ' 1.2, 3.3 A group whose member is chosen in its editor: chosen in the main window's «Группа», «Клиенты Банка» lists
    ' only its member («Все Клиенты Банка» all again); a client's card names only the groups the client is in.
    <Fact>
    Public Sub PickWorkingContext_GroupComboNarrowsTheClients()
        Dim tag = Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim alfa = SavedClient(db.ConnectionString(), "ООО Альфа " & tag), beta = SavedClient(db.ConnectionString(), "ООО Бета " & tag)
        Dim cards As New List(Of String)
        Dim main = MainWindow()
        Try
            ShowMain(main)
            Using answers = New ModalAnswers().Answer(Of FrmEDIT_GROUP)(
                Sub(f)
                    f.tbGROUP_NAME.Text = "Импортёры " & tag
                    f.gridResidents.ChooseRow(f.gridResidents.GetFirstRowIndex(New PrimaryKey From {{"RESIDENT_ID", beta}}, 0), True)
                    f.btnSave.PerformClick()
                End Sub)
                Run(main, "mnuGroups_Click")
                DirectCast(main.GetMDIForm(MDI.MDIForm.Groups), MDI.IMDI).Add()
            End Using
            Dim listed = Function(group As String)
                             main.cmbGroups.SelectedIndex = main.cmbGroups.FindStringExact(group)
                             Run(main, "cmbGroups_SelectionChangeCommitted")
                             Return main.cmbResidents.Items.Cast(Of DataRowView).Select(Function(r) CInt(r("RESIDENT_ID"))).ToList()
                         End Function
            Assert.Equal({beta}, listed("Импортёры " & tag))
            Assert.Contains(alfa, listed("Все Клиенты Банка"))
            Run(main, "mnuResidents_Click")
            Dim register = DirectCast(main.GetMDIForm(MDI.MDIForm.Residents), FrmMDI_RESIDENTS)
            Using answers = New ModalAnswers().Answer(Of FrmRESIDENT)(Sub(f) cards.Add(f.tbGroups.Text))
                For Each id In {alfa, beta}
                    register.GridResidents.SetCurrentRow(New PrimaryKey From {{"RESIDENT_ID", id}})
                    register.Edit()
                Next
            End Using
        Finally
            CloseMainWindow()
        End Try
        Assert.Equal({"", "Импортёры " & tag}, cards)
    End Sub

    ' 1.5 Файл → Расчёт дат: one working day after a Friday is the next Monday (a fraction of a day adds none);
    ' working days between two dates.
    <Fact>
    Public Sub DateCalculator_AddsAndCountsWorkingDays()
        Dim main = MainWindow()
        Dim added As Date, fraction As Date, between As String = Nothing
        Using answers = New ModalAnswers().Answer(Of FrmTimerCalc)(
            Sub(f)
                f.RBWorkDays1.Checked = True
                f.DateTimePicker4.Value = New Date(2026, 12, 11)
                f.TextBox1.Text = "1"
                added = f.DateTimePicker3.Value.Date
                f.TextBox1.Text = "1,5"
                fraction = f.DateTimePicker3.Value.Date
                f.RBWorkDays.Checked = True
                f.DateTimePicker2.Value = New Date(2026, 12, 11)
                f.DateTimePicker1.Value = New Date(2026, 12, 18)
                between = f.Label1.Text
            End Sub)
            Try
                Run(main, "mnuCalcDate_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Empty(answers.Texts)
        End Using
        Assert.Equal(New Date(2026, 12, 14), added)
        Assert.Equal(New Date(2026, 12, 11), fraction)
        Assert.Equal("5", between)
    End Sub

    ' 1.6 Файл → Приложения АСВКБ: the companion programs lie beside the programme (stubs/Apps), so their items are
    ' enabled; «Генератор запросов» starts Query.exe with the signed-in user's arguments.
    <Fact>
    Public Sub CompanionApplications_AreEnabledAndStartedWithTheUsersArguments()
        Dim main = MainWindow()
        Dim queries = Running("Query.exe")
        Using answers As New ModalAnswers()
            Try
                Run(main, "CheckBCCASAppExists")
                Assert.True({main.mnuVK, main.mnuNSI, main.mnuQuery, main.mnuJobs}.All(Function(m) m.Enabled))
                Run(main, "mnuQuery_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Empty(answers.Texts)
        End Using
        Assert.Equal(BCCAS.Current.User.MakeCommandLineArgs(), String.Join(" ", Started("Query.exe", queries)))
    End Sub

    ' 1.8 Файл → Выход asks first; any answer but «Да» leaves the programme running and nothing saved.
    <Fact>
    Public Sub Exit_AsksAndStaysWhenNotConfirmed()
        Dim main = MainWindow()
        Using answers As New ModalAnswers()
            Try
                ShowMain(main)
                main.Width = 777
                Run(main, "mnuExit_Click")
                Assert.True(main.Visible)
                Assert.NotEqual("777", sStartWight)
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("Вы действительно хотите выйти из приложения"))
        End Using
    End Sub

    ' 1.9 Справка → Содержание: without the help file beside the programme the user is told where it was looked for.
    <Fact>
    Public Sub Help_MissingHelpFileIsReported()
        Dim main = MainWindow()
        Using answers As New ModalAnswers()
            Try
                Run(main, "mnuHelp_Click")
            Finally
                CloseMainWindow()
            End Try
            Assert.Contains(answers.Texts, Function(t) t.Contains("Не найден файл помощи"))
        End Using
    End Sub

End Class
