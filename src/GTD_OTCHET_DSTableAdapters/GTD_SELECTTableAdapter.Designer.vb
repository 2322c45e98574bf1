Namespace GTD_OTCHET_DSTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class GTD_SELECTTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        Private WithEvents _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _connection As Global.System.Data.SqlClient.SqlConnection
        
        Private _transaction As Global.System.Data.SqlClient.SqlTransaction
        
        Private _commandCollection() As Global.System.Data.SqlClient.SqlCommand
        
        Private _clearBeforeFill As Boolean
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.ClearBeforeFill = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Friend ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Property Connection() As Global.System.Data.SqlClient.SqlConnection
            Get
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                Me._connection = value
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),Global.System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Property Transaction() As Global.System.Data.SqlClient.SqlTransaction
            Get
                Return Me._transaction
            End Get
            Set
                Me._transaction = value
                Dim i As Integer = 0
                Do While (i < Me.CommandCollection.Length)
                    Me.CommandCollection(i).Transaction = Me._transaction
                    i = (i + 1)
                Loop
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.DeleteCommand) Is Nothing)) Then
                    Me.Adapter.DeleteCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.InsertCommand) Is Nothing)) Then
                    Me.Adapter.InsertCommand.Transaction = Me._transaction
                End If
                If ((Not (Me.Adapter) Is Nothing)  _
                            AndAlso (Not (Me.Adapter.UpdateCommand) Is Nothing)) Then
                    Me.Adapter.UpdateCommand.Transaction = Me._transaction
                End If
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As Global.System.Data.SqlClient.SqlCommand()
            Get
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitAdapter()
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter()
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "GTD_SELECT"
            tableMapping.ColumnMappings.Add("BANK_ID", "BANK_ID")
            tableMapping.ColumnMappings.Add("GTD_ID", "GTD_ID")
            tableMapping.ColumnMappings.Add("RESIDENT_ID", "RESIDENT_ID")
            tableMapping.ColumnMappings.Add("PS_ID", "PS_ID")
            tableMapping.ColumnMappings.Add("PD_ID", "PD_ID")
            tableMapping.ColumnMappings.Add("ND", "ND")
            tableMapping.ColumnMappings.Add("N_PC", "N_PC")
            tableMapping.ColumnMappings.Add("G011", "G011")
            tableMapping.ColumnMappings.Add("G0121", "G0121")
            tableMapping.ColumnMappings.Add("G07", "G07")
            tableMapping.ColumnMappings.Add("G090", "G090")
            tableMapping.ColumnMappings.Add("G091", "G091")
            tableMapping.ColumnMappings.Add("G097", "G097")
            tableMapping.ColumnMappings.Add("G092", "G092")
            tableMapping.ColumnMappings.Add("G221", "G221")
            tableMapping.ColumnMappings.Add("G222", "G222")
            tableMapping.ColumnMappings.Add("G28221", "G28221")
            tableMapping.ColumnMappings.Add("G28212", "G28212")
            tableMapping.ColumnMappings.Add("GD0", "GD0")
            tableMapping.ColumnMappings.Add("GD1", "GD1")
            tableMapping.ColumnMappings.Add("DEL_FLAG", "DEL_FLAG")
            tableMapping.ColumnMappings.Add("DKOR", "DKOR")
            tableMapping.ColumnMappings.Add("OPER", "OPER")
            tableMapping.ColumnMappings.Add("TEL_OPER", "TEL_OPER")
            tableMapping.ColumnMappings.Add("D_LOAD", "D_LOAD")
            tableMapping.ColumnMappings.Add("PD_VBK_ID", "PD_VBK_ID")
            tableMapping.ColumnMappings.Add("VBK_STATUS", "VBK_STATUS")
            tableMapping.ColumnMappings.Add("SUM_N", "SUM_N")
            tableMapping.ColumnMappings.Add("PR_DU", "PR_DU")
            tableMapping.ColumnMappings.Add("PR1_DU", "PR1_DU")
            tableMapping.ColumnMappings.Add("UID", "UID")
            tableMapping.ColumnMappings.Add("UID_LOGIN", "UID_LOGIN")
            tableMapping.ColumnMappings.Add("UID_NAME", "UID_NAME")
            tableMapping.ColumnMappings.Add("PR_265FZ", "PR_265FZ")
            tableMapping.ColumnMappings.Add("SUM1_265FZ", "SUM1_265FZ")
            tableMapping.ColumnMappings.Add("SUM1_N_265FZ", "SUM1_N_265FZ")
            tableMapping.ColumnMappings.Add("SUM2_265FZ", "SUM2_265FZ")
            tableMapping.ColumnMappings.Add("SUM2_N_265FZ", "SUM2_N_265FZ")
            tableMapping.ColumnMappings.Add("KOD", "KOD")
            tableMapping.ColumnMappings.Add("GD0_NAME", "GD0_NAME")
            tableMapping.ColumnMappings.Add("NAMER", "NAMER")
            tableMapping.ColumnMappings.Add("VID_KONTR", "VID_KONTR")
            tableMapping.ColumnMappings.Add("N_KONTR", "N_KONTR")
            tableMapping.ColumnMappings.Add("D_KONTR", "D_KONTR")
            tableMapping.ColumnMappings.Add("N_DOPSOGL", "N_DOPSOGL")
            tableMapping.ColumnMappings.Add("D_DOPSOGL", "D_DOPSOGL")
            tableMapping.ColumnMappings.Add("D_END", "D_END")
            tableMapping.ColumnMappings.Add("N_PS", "N_PS")
            tableMapping.ColumnMappings.Add("D_PS", "D_PS")
            tableMapping.ColumnMappings.Add("D_CLOSE", "D_CLOSE")
            tableMapping.ColumnMappings.Add("O_CLOSE", "O_CLOSE")
            tableMapping.ColumnMappings.Add("SPR_ID", "SPR_ID")
            tableMapping.ColumnMappings.Add("NPP", "NPP")
            tableMapping.ColumnMappings.Add("BANK_ID1", "BANK_ID1")
            tableMapping.ColumnMappings.Add("GTD_ID1", "GTD_ID1")
            tableMapping.ColumnMappings.Add("GTD_G44_ID", "GTD_G44_ID")
            tableMapping.ColumnMappings.Add("G441", "G441")
            tableMapping.ColumnMappings.Add("G442", "G442")
            tableMapping.ColumnMappings.Add("G443", "G443")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection()
            Me._connection.ConnectionString = Global.ELSANOR.My.MySettings.Default.BCC_2240ConnectionString
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand()
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "dbo.GTD_SELECT"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.StoredProcedure
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RETURN_VALUE", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.ReturnValue, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BANK_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RESIDENT_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GTD_ID", Global.System.Data.SqlDbType.[Char], 12, Global.System.Data.ParameterDirection.Input, 0, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PS_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PD_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DEL_FLAG", Global.System.Data.SqlDbType.[Char], 1, Global.System.Data.ParameterDirection.Input, 0, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@D_LOAD_BEG", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 16, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@D_LOAD_END", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 16, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@NSET", Global.System.Data.SqlDbType.[Char], 3, Global.System.Data.ParameterDirection.Input, 0, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PR1_DU", Global.System.Data.SqlDbType.[Char], 1, Global.System.Data.ParameterDirection.Input, 0, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GROUP_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GD1_BEG", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 16, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@GD1_END", Global.System.Data.SqlDbType.SmallDateTime, 4, Global.System.Data.ParameterDirection.Input, 16, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As GTD_OTCHET_DS.GTD_SELECTDataTable, ByVal BANK_ID As Global.System.Nullable(Of Integer), ByVal RESIDENT_ID As Global.System.Nullable(Of Integer), ByVal GTD_ID As String, ByVal PS_ID As Global.System.Nullable(Of Integer), ByVal PD_ID As Global.System.Nullable(Of Integer), ByVal DEL_FLAG As String, ByVal D_LOAD_BEG As Global.System.Nullable(Of Date), ByVal D_LOAD_END As Global.System.Nullable(Of Date), ByVal NSET As String, ByVal PR1_DU As String, ByVal GROUP_ID As Global.System.Nullable(Of Integer), ByVal GD1_BEG As Global.System.Nullable(Of Date), ByVal GD1_END As Global.System.Nullable(Of Date)) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (BANK_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(BANK_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (RESIDENT_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(RESIDENT_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (GTD_ID Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(GTD_ID,String)
            End If
            If (PS_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(PS_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (PD_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(PD_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (DEL_FLAG Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(DEL_FLAG,String)
            End If
            If (D_LOAD_BEG.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(7).Value = CType(D_LOAD_BEG.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (D_LOAD_END.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(8).Value = CType(D_LOAD_END.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (NSET Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(9).Value = CType(NSET,String)
            End If
            If (PR1_DU Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(10).Value = CType(PR1_DU,String)
            End If
            If (GROUP_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(11).Value = CType(GROUP_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (GD1_BEG.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(12).Value = CType(GD1_BEG.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (GD1_END.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(13).Value = CType(GD1_END.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal BANK_ID As Global.System.Nullable(Of Integer), ByVal RESIDENT_ID As Global.System.Nullable(Of Integer), ByVal GTD_ID As String, ByVal PS_ID As Global.System.Nullable(Of Integer), ByVal PD_ID As Global.System.Nullable(Of Integer), ByVal DEL_FLAG As String, ByVal D_LOAD_BEG As Global.System.Nullable(Of Date), ByVal D_LOAD_END As Global.System.Nullable(Of Date), ByVal NSET As String, ByVal PR1_DU As String, ByVal GROUP_ID As Global.System.Nullable(Of Integer), ByVal GD1_BEG As Global.System.Nullable(Of Date), ByVal GD1_END As Global.System.Nullable(Of Date)) As GTD_OTCHET_DS.GTD_SELECTDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (BANK_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(BANK_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (RESIDENT_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(RESIDENT_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (GTD_ID Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(GTD_ID,String)
            End If
            If (PS_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(PS_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (PD_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(PD_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (DEL_FLAG Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(6).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(DEL_FLAG,String)
            End If
            If (D_LOAD_BEG.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(7).Value = CType(D_LOAD_BEG.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (D_LOAD_END.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(8).Value = CType(D_LOAD_END.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (NSET Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(9).Value = CType(NSET,String)
            End If
            If (PR1_DU Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(10).Value = CType(PR1_DU,String)
            End If
            If (GROUP_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(11).Value = CType(GROUP_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(11).Value = Global.System.DBNull.Value
            End If
            If (GD1_BEG.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(12).Value = CType(GD1_BEG.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(12).Value = Global.System.DBNull.Value
            End If
            If (GD1_END.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(13).Value = CType(GD1_END.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As GTD_OTCHET_DS.GTD_SELECTDataTable = New GTD_OTCHET_DS.GTD_SELECTDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
