' The forms of issue #7 whose code waits for the program's common modules (Common, VK) to compile: brought into
' the test build together with them (see the test project's list).
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class FormsTests

    ' Message boxes the forms raise are closed as the user would close them, so no test blocks.
    Private Shared Function BoxCloser(ParamArray keep As Form()) As Timer
        Dim t As New Timer With {.Interval = 500}
        AddHandler t.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) Not keep.Contains(f)).ToList().ForEach(Sub(f) f.Close())
        t.Start()
        Return t
    End Function

    Private Function Insert(procedure As String, key As String, ParamArray values As Object()) As Integer
        Using con As New SqlConnection(db.ConnectionString())
            con.Open()
            Dim cmd As New SqlCommand(procedure, con) With {.CommandType = CommandType.StoredProcedure}
            For i As Integer = 0 To values.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
            Next
            cmd.Parameters.Add(key, SqlDbType.Int).Direction = ParameterDirection.Output
            cmd.ExecuteNonQuery()
            Return CInt(cmd.Parameters(key).Value)
        End Using
    End Function

    ' Service menu «Рабочие каталоги»: the form shows the folders in use and keeps the edited ones.
    <Fact>
    Public Sub TunerDir_ShowsAndKeepsTheWorkFolders()
        Dim before = Path.GetTempPath()
        Dim after = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "ELSANOR_" & Guid.NewGuid().ToString("N"))).FullName
        gPathTemp = before
        Using frm As New FrmTunerDir
            frm.Show()
            Assert.Equal(before, frm.tbPathTemp.Text)
            frm.tbPathTemp.Text = after
            Using BoxCloser(frm)
                frm.btnSavePathDir.PerformClick()
            End Using
        End Using
        Assert.Equal(after, gPathTemp)
    End Sub

    ' Service menu, signatures in the VBK «Да»: the signatory is kept for the VBK print and in the settings file.
    <Fact>
    Public Sub PodpisVBK_KeepsTheSignatory()
        Using frm As New FrmPodpisVBK
            frm.Show()
            frm.tbDOL.Text = "Начальник отдела"
            frm.tbFIO.Text = "Иванов И.И."
            frm.btnSave.PerformClick()
        End Using
        Assert.Equal("Иванов И.И.", sFIOVBK)
        Assert.Equal("Начальник отдела", GetPrivateIni(gAppName, "DOLVBK", gBCCASSETFileName).Trim)
    End Sub

    ' Violation card, button «...» at the norm: the list of norms offers the stored ones and hands the chosen one back.
    <Fact>
    Public Sub ListTypesViolations_HandsBackTheChosenNorm()
        Dim norm As String
        Using con As New SqlConnection(db.ConnectionString())
            con.Open()
            Dim cmd As New SqlCommand("TYPES_VIOLATIONS_INSERT", con) With {.CommandType = CommandType.StoredProcedure}
            cmd.Parameters.AddWithValue("@N_ACCEPT_AKT", "181-И")
            cmd.Parameters.AddWithValue("@D_ACCEPT_AKT", New Date(2017, 8, 16))
            cmd.Parameters.AddWithValue("@N_PUNKT", "8.8")
            cmd.Parameters.AddWithValue("@NAME_REGULATORY_ACT", "Инструкция")
            cmd.Parameters.AddWithValue("@VIOLATION_TYPE", 0)
            Using r = cmd.ExecuteReader()
                r.Read()
                norm = r("VIOLATION_TYPE").ToString.Trim
            End Using
        End Using
        Using frm As New Frm4498U_List_TYPES_VIOLATIONS("", "", "", norm, True)
            frm.Show()
            Assert.Equal(norm, frm.GridList.CurrentRow.Cells("VIOLATION_TYPE").Value.ToString.Trim)
            frm.BtnSelect.PerformClick()
            Assert.True(frm.IsSelect)
            Assert.Equal("181-И", frm.pN_ACCEPT_AKT)
            Assert.Equal("8.8", frm.pN_PUNKT)
            Assert.Equal("16.08.2017", frm.pD_ACCEPT_AKT)
        End Using
    End Sub

    ' 4498-U archive journal, «Прием ИЭС»: an IES of a folder is stored against the archive it names.
    <Fact>
    Public Sub EsKvit_StoresTheIesOfItsArchive()
        Dim arj = Insert("U4498_ARHOS_INSERT", "@ARJ_ID", "@BANK_ID", 1, "@ARJ_FILENAME", "AO0001_0000_20240101_001.ARJ")
        Dim regnb = BCCAS.Current.Bank.REGNB.Trim
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "IES_" & Guid.NewGuid().ToString("N"))).FullName
        File.WriteAllText(Path.Combine(folder, "UV_1.xml"),
            "<UV><IDNOR>" & regnb.Substring(0, 4) & "_" & regnb.Substring(5, 4) & "</IDNOR><ARH>AO0001_0000_20240101_001.ARJ</ARH>" &
            "<REZ_ARH>Архивный файл не принят</REZ_ARH><DATE_UV>10.01.2024</DATE_UV><TIME_UV>12:00:00</TIME_UV><OPER>Петров</OPER><TEL_OPER>1</TEL_OPER></UV>")
        Using frm As New Frm4498U_ES_KVIT
            frm.Show()
            frm.tbPathToKVIT.Text = folder
            frm.btnSelect.PerformClick()
            Assert.Equal(1, frm.GridDoc.RowCount)
            Assert.Equal(1, frm.SaveKvitok())
            Assert.Equal("Не принят", frm.GridDoc.Rows(0).Cells("RESULT").Value)
        End Using
        Dim stored = Query("EXECUTE U4498_ARHOS_SELECT @BANK_ID = 1").Rows.Cast(Of DataRow).Single(Function(r) CInt(r("ARJ_ID")) = arj)
        Assert.Equal("2", stored("KVIT_REZ_ARH").ToString)
        Assert.Equal("Петров", stored("KVIT_OPER").ToString)
    End Sub

End Class
