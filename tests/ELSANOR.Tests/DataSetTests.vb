' The typed DataSet a report is laid out on takes the table its report path builds.
Public Class DataSetTests

    ' FrmReportViewer.Print_MOTCH665_181I runs dbo.F665_3_R1_PRINT_SELECT, names the result after the procedure and
    ' hands it to the report MOTCH_181I, which binds it by table name to MOTCH_181I_DS.
    <Fact>
    Public Sub Motch181iDs_TakesTheReportTableByName_AndReadsItTyped()
        Dim dt As New DataTable()
        dt.Columns.Add("BANK_ID", GetType(Integer))
        dt.Columns.Add("YEAR", GetType(String))
        dt.Columns.Add("MONTH", GetType(String))
        dt.Columns.Add("NPP", GetType(Integer))
        dt.Columns.Add("UID_LOGIN", GetType(String))
        dt.Columns.Add("VALK_1", GetType(String))
        dt.Rows.Add(1, "2024", "03", 7, "oper", "840")
        dt.TableName = "F665_3_R1_PRINT_SELECT"

        Dim ds As New ELSANOR.MOTCH_181I_DS()
        ds.Merge(dt)

        Assert.Equal(1, ds.F665_3_R1_PRINT_SELECT.Count)
        Assert.Equal(7, ds.F665_3_R1_PRINT_SELECT(0).NPP)
        Assert.Equal("840", ds.F665_3_R1_PRINT_SELECT(0).VALK_1)
    End Sub

End Class
