Imports System.IO
Imports ELSANOR

' The program's own parts that were missing and rest on Common, VK and Frm321P.

' At start ReadBCCASSET first reads the working folders (ReadTunerPath, table TUNER_PATH): with the database out of
' reach it stops with 16 and reads no setting of the file.
<Collection("Database")>
Public Class GapsStartTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    <Fact>
    Public Sub StartStopsWithoutReadingSettingsWhenTheWorkingFoldersCannotBeRead()
        Dim server As String = Environment.GetEnvironmentVariable("BCCAS_SERVER")
        Environment.SetEnvironmentVariable("BCCAS_SERVER", "127.0.0.1,1")
        Try
            Common.gPathIExplorer = "before"
            ' The program's own error box about the unreachable database is closed so that the run goes on.
            Using closer As New Timer With {.Interval = 1000}
                AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form).ToList().ForEach(Sub(f) f.Close())
                closer.Start()
                Assert.Equal(16, Common.ReadBCCASSET())
            End Using
            Assert.Equal("before", Common.gPathIExplorer)
        Finally
            Environment.SetEnvironmentVariable("BCCAS_SERVER", server)
        End Try
        ' With the database back, the folders are read and the settings follow.
        Assert.Equal(0, Common.ReadTunerPath())
    End Sub

End Class

' The 321-П register of sent operations made again as a DBF file («Повторное формирование DBF-файла ОЭС»),
' against the database stand-in: the operation written earlier comes back as one record with the action chosen.
<Collection("Database")>
Public Class GapsDbfTests
    Private ReadOnly db As DatabaseFixture

    Public Sub New(db As DatabaseFixture)
        Me.db = db
    End Sub

    <Fact>
    Public Sub SentOperationIsWrittenAgainAsADbfRecordWithTheChosenAction()
        Dim id As Integer
        Using con As New SqlClient.SqlConnection(db.ConnectionString())
            con.Open()
            Dim cmd As New SqlClient.SqlCommand("EXECUTE ZAPROS_KFM_ALL_INSERT @BANK_ID = 1, @RESIDENT_ID = 1, @NUMB_P = 7, @VO = '6001', @CURREN = '840', @SUM = 1500.25, @SUME = 1500.25, @DATA = @DATA, @PRIM = 'Оплата по контракту', @ZAPROS_KFM_ALL_ID = 0", con)
            cmd.Parameters.AddWithValue("@DATA", #2024-01-10#)
            Using r = cmd.ExecuteReader()
                r.Read()
                id = CInt(r("ZAPROS_KFM_ALL_ID"))
            End Using
        End Using

        Dim folder As String = Path.Combine(Path.GetTempPath(), "ELSANOR_DBF_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        TSGrids.MakeTSForGrid("Frm321P_SEND")
        Using frm As New Frm321P
            frm.TxtFilePath.Text = folder
            frm.TxtDATE_Z.Text = "15.01.2024"
            frm.TxtNUM_Z.Text = "1"
            frm.TxtFileName.Text = "REP00001.011"
            ' The sent list as Frm321P shows it: its table style from the grid layout, one row.
            Dim dt As New DataTable("KFM_SEND")
            For k As Integer = 0 To UBound(TSGrids.gGridFrm321P_SEND) - 1
                If TSGrids.gGridFrm321P_SEND(k).MappingName IsNot Nothing Then dt.Columns.Add(TSGrids.gGridFrm321P_SEND(k).MappingName)
            Next
            TSGrids.SetTSForGrids("Frm321P_SEND", "KFM_SEND", Frm321P.FTS_SEND, Frm321P.FTS_SENDColumnsCount, TSGrids.gGridFrm321P_SEND, False)
            Dim row As DataRow = dt.NewRow()
            row("ZAPROS_KFM_ALL_ID") = id.ToString
            dt.Rows.Add(row)
            frm.GridSend.TableStyles.Clear()
            frm.GridSend.TableStyles.Add(Frm321P.FTS_SEND)
            frm.GridSend.DataSource = dt
            frm.CreateControl()
            Frm321P.sACTION = "2"

            ' An error box would stop the run: it is closed and the test fails on the result.
            Using closer As New Timer With {.Interval = 2000}
                AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f IsNot frm).ToList().ForEach(Sub(f) f.Close())
                closer.Start()
                Dim rc = GetType(Frm321P).GetMethod("MakeRepDBFFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)
                Assert.Equal(0, rc)
            End Using
        End Using

        Dim bytes As Byte() = File.ReadAllBytes(Path.Combine(folder, "REP00001.011"))
        Assert.Equal(3, bytes(0))                                   ' dBASE III
        Assert.Equal(1, BitConverter.ToInt32(bytes, 4))             ' one record
        Dim headerLen As Integer = BitConverter.ToUInt16(bytes, 8)
        Dim record As String = Text.Encoding.GetEncoding(866).GetString(bytes, headerLen, BitConverter.ToUInt16(bytes, 10))
        Assert.Equal("2", record.Substring(1, 1))                   ' ACTION: correction
        Assert.Equal("7", record.Substring(2, 10).Trim())           ' NUMB_P
        Assert.Equal("20240115", record.Substring(12, 8))           ' DATE_P
        Assert.Contains("Оплата по контракту", record)
        Directory.Delete(folder, True)
    End Sub

End Class
