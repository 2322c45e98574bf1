' 1.3: the document search by a client group, through the search window the menu opens.

<Collection("Database")>
Public Class Jobs01_SearchJournalsTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    ''' <summary>A group of one client, as the group editor (FrmEDIT_GROUP) saves it and its member.</summary>
    Private Shared Function GroupOf(jobs As DocumentJobs, client As Integer) As Integer
        Dim group = jobs.Insert("RESIDENTS_GROUP_INSERT", "@GROUP_ID", "@UID", BCCAS.Current.User.UID, "@GROUP_NAME", "Поиск " & Guid.NewGuid().ToString("N").Substring(0, 8),
                                "@GROUP_DESCRIPTION", DBNull.Value, "@GROUP_PUBLIC", 1, "@GROUP_CONTROL", 0, "@GROUP_RESIDENTS", 0)
        jobs.Rows("RESIDENTS_GROUPS_INSERT", "@GROUP_ID", group, "@RESIDENT_ID", client)
        Return group
    End Function

    ' 1.3 Файл → Поиск документов, «Группа Клиентов» on the tabs of contracts, UK, PD and payments: the group of the
    ' client finds that client's documents only; the group of a client without documents finds none; the UK number and
    ' date ranges narrow the group's.
    <Fact>
    Public Sub GlobalSearch_FindsTheDocumentsOfTheGroupsMembersOnly()
        Using jobs As New DocumentJobs(db)
            Dim ps = jobs.RegisterUK()
            jobs.AddDocument(ps, "ГТД-Группа", "10")
            Dim payment = jobs.AddPayment("30")
            Dim mine = GroupOf(jobs, jobs.ResidentID)
            Dim theirs = GroupOf(jobs, SavedClient(db.ConnectionString(), "ООО «Без документов»"))
            Dim found As New List(Of String), names As New List(Of String)
            Using answers As New ModalAnswers()
                Run(FFrmMain, "mnuFind_Click")
                Dim search = FFrmSearch
                Try
                    For Each t In {Tuple.Create(search.tabDogovor, search.btnFindDogovor, CType(search.GridDogovor, DataGridView), "DOGOVOR_RESIDENT_ID", "DOGOVOR_NAMER"),
                                   Tuple.Create(search.tabUK, search.btnFindPS, CType(search.GridUK, DataGridView), "PS_RESIDENT_ID", "PS_NAMER"),
                                   Tuple.Create(search.tabPD, search.btnFindPD, CType(search.GridPD, DataGridView), "PD_RESIDENT_ID", "PD_NAMER_FOR_LIST"),
                                   Tuple.Create(search.tabOplata, search.btnFindOplata, CType(search.GridOplata, DataGridView), "OPL_RESIDENT_ID", "OPL_NAMER_FOR_LIST")}
                        For Each group In {mine, theirs}
                            search.tabGlobalSearch.SelectedTab = t.Item1
                            search.cmbGroups.SelectedValue = group
                            t.Item2.PerformClick()
                            Dim clients = t.Item3.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells(t.Item4).Value)).Distinct()
                            found.Add(t.Item1.Name & ": " & String.Join(",", clients))
                            ' The client's name in each found row (its list name).
                            names.AddRange(t.Item3.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(If(r.Cells(t.Item5).Value, "")).Trim()))
                        Next
                    Next
                    ' Of the group, the UK by its number (the bank's parts prefilled), the contract of 10.01.2024 and the payment
                    ' of 04.03.2024 by ranges of dates shown with «указать диапазон».
                    search.cmbGroups.SelectedValue = mine
                    Dim parts = CStr(jobs.Rows("PS_SELECT_BY_ID", "@PS_ID", ps).Rows(0)("N_PS")).Split("/"c)
                    Assert.Equal({parts(1), parts(2)}, {search.tbRegN1.Text, search.tbRegN2.Text})
                    search.tbN_PS.Text = parts(0)
                    Run(search, "linkRangeD_KONTR_LinkClicked", search.linkRangeD_KONTR, Nothing)
                    search.tbD_KONTR.Text = "01.01.2024" : search.tbD_KONTR_END.Text = "31.01.2024"
                    Run(search, "linkRangeD_REFER_LinkClicked", search.linkRangeD_REFER, Nothing)
                    search.tbD_REFER.Text = "01.03.2024" : search.tbD_REFER_END.Text = "31.03.2024"
                    For Each t In {Tuple.Create(search.tabUK, search.btnFindPS, CType(search.GridUK, DataGridView), "PS_ID"),
                                   Tuple.Create(search.tabDogovor, search.btnFindDogovor, CType(search.GridDogovor, DataGridView), "DOG_ID"),
                                   Tuple.Create(search.tabOplata, search.btnFindOplata, CType(search.GridOplata, DataGridView), "OPL_ID")}
                        search.tabGlobalSearch.SelectedTab = t.Item1
                        t.Item2.PerformClick()
                        found.Add(t.Item1.Name & ": " & String.Join(",", t.Item3.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(t.Item4).Value))))
                    Next
                Finally
                    search.Close()
                End Try
            End Using
            Dim own = CStr(jobs.ResidentID)
            Dim contract = CStr(jobs.Rows("PS_SELECT_BY_ID", "@PS_ID", ps).Rows(0)("DOG_ID"))
            Assert.Equal({"tabDogovor: " & own, "tabDogovor: ", "tabUK: " & own, "tabUK: ", "tabPD: " & own, "tabPD: ", "tabOplata: " & own, "tabOplata: ",
                          "tabUK: " & ps, "tabDogovor: " & contract, "tabOplata: " & payment}, found)
            Assert.Equal({CStr(Rows(db.ConnectionString(), "RESIDENTS_SELECT_BY_ID", "@RESIDENT_ID", jobs.ResidentID).Rows(0)("NAMER")).Trim()}, names.Distinct())
        End Using
    End Sub

End Class
