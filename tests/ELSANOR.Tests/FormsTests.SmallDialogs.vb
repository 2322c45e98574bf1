' The program's missing forms that rest on its common modules (Common, VK).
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

End Class
