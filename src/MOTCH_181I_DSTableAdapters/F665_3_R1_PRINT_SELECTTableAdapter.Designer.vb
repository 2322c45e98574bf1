Option Strict Off
Option Explicit On

Namespace MOTCH_181I_DSTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class F665_3_R1_PRINT_SELECTTableAdapter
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
            tableMapping.DataSetTable = "F665_3_R1_PRINT_SELECT"
            tableMapping.ColumnMappings.Add("BANK_ID", "BANK_ID")
            tableMapping.ColumnMappings.Add("YEAR", "YEAR")
            tableMapping.ColumnMappings.Add("MONTH", "MONTH")
            tableMapping.ColumnMappings.Add("NPP", "NPP")
            tableMapping.ColumnMappings.Add("VALK_1", "VALK_1")
            tableMapping.ColumnMappings.Add("VALK_2", "VALK_2")
            tableMapping.ColumnMappings.Add("VALK_3", "VALK_3")
            tableMapping.ColumnMappings.Add("VALK_4", "VALK_4")
            tableMapping.ColumnMappings.Add("VALK_5", "VALK_5")
            tableMapping.ColumnMappings.Add("VALK_6", "VALK_6")
            tableMapping.ColumnMappings.Add("NAMEV_1", "NAMEV_1")
            tableMapping.ColumnMappings.Add("NAMEV_2", "NAMEV_2")
            tableMapping.ColumnMappings.Add("NAMEV_3", "NAMEV_3")
            tableMapping.ColumnMappings.Add("NAMEV_4", "NAMEV_4")
            tableMapping.ColumnMappings.Add("NAMEV_5", "NAMEV_5")
            tableMapping.ColumnMappings.Add("NAMEV_6", "NAMEV_6")
            tableMapping.ColumnMappings.Add("S1010_1", "S1010_1")
            tableMapping.ColumnMappings.Add("S1010_2", "S1010_2")
            tableMapping.ColumnMappings.Add("S1010_3", "S1010_3")
            tableMapping.ColumnMappings.Add("S1010_4", "S1010_4")
            tableMapping.ColumnMappings.Add("S1010_5", "S1010_5")
            tableMapping.ColumnMappings.Add("S1010_6", "S1010_6")
            tableMapping.ColumnMappings.Add("S1020_1", "S1020_1")
            tableMapping.ColumnMappings.Add("S1020_2", "S1020_2")
            tableMapping.ColumnMappings.Add("S1020_3", "S1020_3")
            tableMapping.ColumnMappings.Add("S1020_4", "S1020_4")
            tableMapping.ColumnMappings.Add("S1020_5", "S1020_5")
            tableMapping.ColumnMappings.Add("S1020_6", "S1020_6")
            tableMapping.ColumnMappings.Add("S1021_1", "S1021_1")
            tableMapping.ColumnMappings.Add("S1021_2", "S1021_2")
            tableMapping.ColumnMappings.Add("S1021_3", "S1021_3")
            tableMapping.ColumnMappings.Add("S1021_4", "S1021_4")
            tableMapping.ColumnMappings.Add("S1021_5", "S1021_5")
            tableMapping.ColumnMappings.Add("S1021_6", "S1021_6")
            tableMapping.ColumnMappings.Add("S1030_1", "S1030_1")
            tableMapping.ColumnMappings.Add("S1030_2", "S1030_2")
            tableMapping.ColumnMappings.Add("S1030_3", "S1030_3")
            tableMapping.ColumnMappings.Add("S1030_4", "S1030_4")
            tableMapping.ColumnMappings.Add("S1030_5", "S1030_5")
            tableMapping.ColumnMappings.Add("S1030_6", "S1030_6")
            tableMapping.ColumnMappings.Add("S1040_1", "S1040_1")
            tableMapping.ColumnMappings.Add("S1040_2", "S1040_2")
            tableMapping.ColumnMappings.Add("S1040_3", "S1040_3")
            tableMapping.ColumnMappings.Add("S1040_4", "S1040_4")
            tableMapping.ColumnMappings.Add("S1040_5", "S1040_5")
            tableMapping.ColumnMappings.Add("S1040_6", "S1040_6")
            tableMapping.ColumnMappings.Add("S1050_1", "S1050_1")
            tableMapping.ColumnMappings.Add("S1050_2", "S1050_2")
            tableMapping.ColumnMappings.Add("S1050_3", "S1050_3")
            tableMapping.ColumnMappings.Add("S1050_4", "S1050_4")
            tableMapping.ColumnMappings.Add("S1050_5", "S1050_5")
            tableMapping.ColumnMappings.Add("S1050_6", "S1050_6")
            tableMapping.ColumnMappings.Add("S1060_1", "S1060_1")
            tableMapping.ColumnMappings.Add("S1060_2", "S1060_2")
            tableMapping.ColumnMappings.Add("S1060_3", "S1060_3")
            tableMapping.ColumnMappings.Add("S1060_4", "S1060_4")
            tableMapping.ColumnMappings.Add("S1060_5", "S1060_5")
            tableMapping.ColumnMappings.Add("S1060_6", "S1060_6")
            tableMapping.ColumnMappings.Add("S1070_1", "S1070_1")
            tableMapping.ColumnMappings.Add("S1070_2", "S1070_2")
            tableMapping.ColumnMappings.Add("S1070_3", "S1070_3")
            tableMapping.ColumnMappings.Add("S1070_4", "S1070_4")
            tableMapping.ColumnMappings.Add("S1070_5", "S1070_5")
            tableMapping.ColumnMappings.Add("S1070_6", "S1070_6")
            tableMapping.ColumnMappings.Add("S1071_1", "S1071_1")
            tableMapping.ColumnMappings.Add("S1071_2", "S1071_2")
            tableMapping.ColumnMappings.Add("S1071_3", "S1071_3")
            tableMapping.ColumnMappings.Add("S1071_4", "S1071_4")
            tableMapping.ColumnMappings.Add("S1071_5", "S1071_5")
            tableMapping.ColumnMappings.Add("S1071_6", "S1071_6")
            tableMapping.ColumnMappings.Add("S1072_1", "S1072_1")
            tableMapping.ColumnMappings.Add("S1072_2", "S1072_2")
            tableMapping.ColumnMappings.Add("S1072_3", "S1072_3")
            tableMapping.ColumnMappings.Add("S1072_4", "S1072_4")
            tableMapping.ColumnMappings.Add("S1072_5", "S1072_5")
            tableMapping.ColumnMappings.Add("S1072_6", "S1072_6")
            tableMapping.ColumnMappings.Add("S1073_1", "S1073_1")
            tableMapping.ColumnMappings.Add("S1073_2", "S1073_2")
            tableMapping.ColumnMappings.Add("S1073_3", "S1073_3")
            tableMapping.ColumnMappings.Add("S1073_4", "S1073_4")
            tableMapping.ColumnMappings.Add("S1073_5", "S1073_5")
            tableMapping.ColumnMappings.Add("S1073_6", "S1073_6")
            tableMapping.ColumnMappings.Add("S1080_1", "S1080_1")
            tableMapping.ColumnMappings.Add("S1080_2", "S1080_2")
            tableMapping.ColumnMappings.Add("S1080_3", "S1080_3")
            tableMapping.ColumnMappings.Add("S1080_4", "S1080_4")
            tableMapping.ColumnMappings.Add("S1080_5", "S1080_5")
            tableMapping.ColumnMappings.Add("S1080_6", "S1080_6")
            tableMapping.ColumnMappings.Add("S1081_1", "S1081_1")
            tableMapping.ColumnMappings.Add("S1081_2", "S1081_2")
            tableMapping.ColumnMappings.Add("S1081_3", "S1081_3")
            tableMapping.ColumnMappings.Add("S1081_4", "S1081_4")
            tableMapping.ColumnMappings.Add("S1081_5", "S1081_5")
            tableMapping.ColumnMappings.Add("S1081_6", "S1081_6")
            tableMapping.ColumnMappings.Add("S1082_1", "S1082_1")
            tableMapping.ColumnMappings.Add("S1082_2", "S1082_2")
            tableMapping.ColumnMappings.Add("S1082_3", "S1082_3")
            tableMapping.ColumnMappings.Add("S1082_4", "S1082_4")
            tableMapping.ColumnMappings.Add("S1082_5", "S1082_5")
            tableMapping.ColumnMappings.Add("S1082_6", "S1082_6")
            tableMapping.ColumnMappings.Add("S1083_1", "S1083_1")
            tableMapping.ColumnMappings.Add("S1083_2", "S1083_2")
            tableMapping.ColumnMappings.Add("S1083_3", "S1083_3")
            tableMapping.ColumnMappings.Add("S1083_4", "S1083_4")
            tableMapping.ColumnMappings.Add("S1083_5", "S1083_5")
            tableMapping.ColumnMappings.Add("S1083_6", "S1083_6")
            tableMapping.ColumnMappings.Add("S1090_1", "S1090_1")
            tableMapping.ColumnMappings.Add("S1090_2", "S1090_2")
            tableMapping.ColumnMappings.Add("S1090_3", "S1090_3")
            tableMapping.ColumnMappings.Add("S1090_4", "S1090_4")
            tableMapping.ColumnMappings.Add("S1090_5", "S1090_5")
            tableMapping.ColumnMappings.Add("S1090_6", "S1090_6")
            tableMapping.ColumnMappings.Add("S1100_1", "S1100_1")
            tableMapping.ColumnMappings.Add("S1100_2", "S1100_2")
            tableMapping.ColumnMappings.Add("S1100_3", "S1100_3")
            tableMapping.ColumnMappings.Add("S1100_4", "S1100_4")
            tableMapping.ColumnMappings.Add("S1100_5", "S1100_5")
            tableMapping.ColumnMappings.Add("S1100_6", "S1100_6")
            tableMapping.ColumnMappings.Add("S1110_1", "S1110_1")
            tableMapping.ColumnMappings.Add("S1110_2", "S1110_2")
            tableMapping.ColumnMappings.Add("S1110_3", "S1110_3")
            tableMapping.ColumnMappings.Add("S1110_4", "S1110_4")
            tableMapping.ColumnMappings.Add("S1110_5", "S1110_5")
            tableMapping.ColumnMappings.Add("S1110_6", "S1110_6")
            tableMapping.ColumnMappings.Add("S1120_1", "S1120_1")
            tableMapping.ColumnMappings.Add("S1120_2", "S1120_2")
            tableMapping.ColumnMappings.Add("S1120_3", "S1120_3")
            tableMapping.ColumnMappings.Add("S1120_4", "S1120_4")
            tableMapping.ColumnMappings.Add("S1120_5", "S1120_5")
            tableMapping.ColumnMappings.Add("S1120_6", "S1120_6")
            tableMapping.ColumnMappings.Add("S1130_1", "S1130_1")
            tableMapping.ColumnMappings.Add("S1130_2", "S1130_2")
            tableMapping.ColumnMappings.Add("S1130_3", "S1130_3")
            tableMapping.ColumnMappings.Add("S1130_4", "S1130_4")
            tableMapping.ColumnMappings.Add("S1130_5", "S1130_5")
            tableMapping.ColumnMappings.Add("S1130_6", "S1130_6")
            tableMapping.ColumnMappings.Add("S1131_1", "S1131_1")
            tableMapping.ColumnMappings.Add("S1131_2", "S1131_2")
            tableMapping.ColumnMappings.Add("S1131_3", "S1131_3")
            tableMapping.ColumnMappings.Add("S1131_4", "S1131_4")
            tableMapping.ColumnMappings.Add("S1131_5", "S1131_5")
            tableMapping.ColumnMappings.Add("S1131_6", "S1131_6")
            tableMapping.ColumnMappings.Add("S1132_1", "S1132_1")
            tableMapping.ColumnMappings.Add("S1132_2", "S1132_2")
            tableMapping.ColumnMappings.Add("S1132_3", "S1132_3")
            tableMapping.ColumnMappings.Add("S1132_4", "S1132_4")
            tableMapping.ColumnMappings.Add("S1132_5", "S1132_5")
            tableMapping.ColumnMappings.Add("S1132_6", "S1132_6")
            tableMapping.ColumnMappings.Add("UID", "UID")
            tableMapping.ColumnMappings.Add("UID_LOGIN", "UID_LOGIN")
            tableMapping.ColumnMappings.Add("UID_NAME", "UID_NAME")
            tableMapping.ColumnMappings.Add("cntR1", "cntR1")
            tableMapping.ColumnMappings.Add("cntR2", "cntR2")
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
            Me._commandCollection(0).CommandText = "dbo.F665_3_R1_PRINT_SELECT"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.StoredProcedure
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RETURN_VALUE", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.ReturnValue, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BANK_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@UID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@YEAR", Global.System.Data.SqlDbType.Char, 4, Global.System.Data.ParameterDirection.Input, 0, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@MONTH", Global.System.Data.SqlDbType.Char, 2, Global.System.Data.ParameterDirection.Input, 0, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As MOTCH_181I_DS.F665_3_R1_PRINT_SELECTDataTable, ByVal BANK_ID As Global.System.Nullable(Of Integer), ByVal UID As Global.System.Nullable(Of Integer), ByVal YEAR As String, ByVal MONTH As String) As Integer
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (BANK_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(BANK_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (UID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(UID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (YEAR Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(YEAR,String)
            End If
            If (MONTH Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(MONTH,String)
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
        Public Overloads Overridable Function GetData(ByVal BANK_ID As Global.System.Nullable(Of Integer), ByVal UID As Global.System.Nullable(Of Integer), ByVal YEAR As String, ByVal MONTH As String) As MOTCH_181I_DS.F665_3_R1_PRINT_SELECTDataTable
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            If (BANK_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(BANK_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            End If
            If (UID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(UID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (YEAR Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(YEAR,String)
            End If
            If (MONTH Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(MONTH,String)
            End If
            Dim dataTable As MOTCH_181I_DS.F665_3_R1_PRINT_SELECTDataTable = New MOTCH_181I_DS.F665_3_R1_PRINT_SELECTDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
