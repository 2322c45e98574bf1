Namespace DOGOVOR_REPORT_DSTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class DOGOVOR_SELECT_LIST_OPLATATableAdapter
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
            tableMapping.DataSetTable = "DOGOVOR_SELECT_LIST_OPLATA"
            tableMapping.ColumnMappings.Add("BANK_ID", "BANK_ID")
            tableMapping.ColumnMappings.Add("RESIDENT_ID", "RESIDENT_ID")
            tableMapping.ColumnMappings.Add("OPL_ID", "OPL_ID")
            tableMapping.ColumnMappings.Add("DIRECTION", "DIRECTION")
            tableMapping.ColumnMappings.Add("SCHET_ID", "SCHET_ID")
            tableMapping.ColumnMappings.Add("KODOP", "KODOP")
            tableMapping.ColumnMappings.Add("VALP", "VALP")
            tableMapping.ColumnMappings.Add("SUMP", "SUMP")
            tableMapping.ColumnMappings.Add("VALK", "VALK")
            tableMapping.ColumnMappings.Add("SUMK", "SUMK")
            tableMapping.ColumnMappings.Add("KKURS", "KKURS")
            tableMapping.ColumnMappings.Add("KODS", "KODS")
            tableMapping.ColumnMappings.Add("PS_ID", "PS_ID")
            tableMapping.ColumnMappings.Add("N_PS_OLD", "N_PS_OLD")
            tableMapping.ColumnMappings.Add("D_PLAT", "D_PLAT")
            tableMapping.ColumnMappings.Add("N_PLAT", "N_PLAT")
            tableMapping.ColumnMappings.Add("D_REFER", "D_REFER")
            tableMapping.ColumnMappings.Add("N_REFER", "N_REFER")
            tableMapping.ColumnMappings.Add("N_KONTR", "N_KONTR")
            tableMapping.ColumnMappings.Add("PRIZ_OUT", "PRIZ_OUT")
            tableMapping.ColumnMappings.Add("PRIM", "PRIM")
            tableMapping.ColumnMappings.Add("DKOR", "DKOR")
            tableMapping.ColumnMappings.Add("DEL_FLAG", "DEL_FLAG")
            tableMapping.ColumnMappings.Add("TYPE", "TYPE")
            tableMapping.ColumnMappings.Add("TYPE_99010", "TYPE_99010")
            tableMapping.ColumnMappings.Add("KODS_IN_BANK", "KODS_IN_BANK")
            tableMapping.ColumnMappings.Add("NPP", "NPP")
            tableMapping.ColumnMappings.Add("PARTNER_ID", "PARTNER_ID")
            tableMapping.ColumnMappings.Add("IN_PART_BANK_ID", "IN_PART_BANK_ID")
            tableMapping.ColumnMappings.Add("D_LOAD", "D_LOAD")
            tableMapping.ColumnMappings.Add("D_AUTHORISE", "D_AUTHORISE")
            tableMapping.ColumnMappings.Add("D_VAL", "D_VAL")
            tableMapping.ColumnMappings.Add("KOD_VAL", "KOD_VAL")
            tableMapping.ColumnMappings.Add("SUM_VAL", "SUM_VAL")
            tableMapping.ColumnMappings.Add("VID_USLUG", "VID_USLUG")
            tableMapping.ColumnMappings.Add("VID_DIRECTION", "VID_DIRECTION")
            tableMapping.ColumnMappings.Add("PRIM_USLUG", "PRIM_USLUG")
            tableMapping.ColumnMappings.Add("PRIM_BANK", "PRIM_BANK")
            tableMapping.ColumnMappings.Add("U_ISB_ID", "U_ISB_ID")
            tableMapping.ColumnMappings.Add("D_REFER_FIRST", "D_REFER_FIRST")
            tableMapping.ColumnMappings.Add("DIRECTION_FIRST", "DIRECTION_FIRST")
            tableMapping.ColumnMappings.Add("BIK_UPOLNOMB", "BIK_UPOLNOMB")
            tableMapping.ColumnMappings.Add("D_SPR_PRED", "D_SPR_PRED")
            tableMapping.ColumnMappings.Add("MIGRATE_SURROGAT", "MIGRATE_SURROGAT")
            tableMapping.ColumnMappings.Add("MIGRATE_SURROGAT_N", "MIGRATE_SURROGAT_N")
            tableMapping.ColumnMappings.Add("UNI_ID", "UNI_ID")
            tableMapping.ColumnMappings.Add("BUILD_NAME_USLUG", "BUILD_NAME_USLUG")
            tableMapping.ColumnMappings.Add("BUILD_PLACE_USLUG", "BUILD_PLACE_USLUG")
            tableMapping.ColumnMappings.Add("KOD_IO_USLUG", "KOD_IO_USLUG")
            tableMapping.ColumnMappings.Add("D_UNLOAD_SELNEZO", "D_UNLOAD_SELNEZO")
            tableMapping.ColumnMappings.Add("DOG_ID", "DOG_ID")
            tableMapping.ColumnMappings.Add("DOG_NPP", "DOG_NPP")
            tableMapping.ColumnMappings.Add("KONTR_SROK", "KONTR_SROK")
            tableMapping.ColumnMappings.Add("PR_CLOSE", "PR_CLOSE")
            tableMapping.ColumnMappings.Add("PRIM_IN_PART_BANK_USLUG", "PRIM_IN_PART_BANK_USLUG")
            tableMapping.ColumnMappings.Add("F402_KODOP", "F402_KODOP")
            tableMapping.ColumnMappings.Add("PRIM_KODS", "PRIM_KODS")
            tableMapping.ColumnMappings.Add("PRIM_GOAL", "PRIM_GOAL")
            tableMapping.ColumnMappings.Add("NPP_VBK", "NPP_VBK")
            tableMapping.ColumnMappings.Add("D_OZHID", "D_OZHID")
            tableMapping.ColumnMappings.Add("KOR", "KOR")
            tableMapping.ColumnMappings.Add("PRIZ_138", "PRIZ_138")
            tableMapping.ColumnMappings.Add("VALS", "VALS")
            tableMapping.ColumnMappings.Add("SUMS", "SUMS")
            tableMapping.ColumnMappings.Add("D_IZM_FOR_KOR", "D_IZM_FOR_KOR")
            tableMapping.ColumnMappings.Add("D_SPR_DR_BANK", "D_SPR_DR_BANK")
            tableMapping.ColumnMappings.Add("D_KONTR", "D_KONTR")
            tableMapping.ColumnMappings.Add("PRIZ_FIX", "PRIZ_FIX")
            tableMapping.ColumnMappings.Add("FIO_OPER", "FIO_OPER")
            tableMapping.ColumnMappings.Add("D_ACCEPT", "D_ACCEPT")
            tableMapping.ColumnMappings.Add("PRIZ_BCARD", "PRIZ_BCARD")
            tableMapping.ColumnMappings.Add("PRIM_KODS_DOLG", "PRIM_KODS_DOLG")
            tableMapping.ColumnMappings.Add("PRIM_INN_DOLG", "PRIM_INN_DOLG")
            tableMapping.ColumnMappings.Add("PRIM_NAME_DOLG", "PRIM_NAME_DOLG")
            tableMapping.ColumnMappings.Add("N_KOR", "N_KOR")
            tableMapping.ColumnMappings.Add("D_AVANS", "D_AVANS")
            tableMapping.ColumnMappings.Add("KODOP_FIRST", "KODOP_FIRST")
            tableMapping.ColumnMappings.Add("PR_NO_DOCUMENTS", "PR_NO_DOCUMENTS")
            tableMapping.ColumnMappings.Add("PR_PRED_DOC", "PR_PRED_DOC")
            tableMapping.ColumnMappings.Add("VALP_BAK", "VALP_BAK")
            tableMapping.ColumnMappings.Add("SUMP_BAK", "SUMP_BAK")
            tableMapping.ColumnMappings.Add("PRIZ_REASON_KOR", "PRIZ_REASON_KOR")
            tableMapping.ColumnMappings.Add("PLAT_GUID", "PLAT_GUID")
            tableMapping.ColumnMappings.Add("D_VAL_PROD", "D_VAL_PROD")
            tableMapping.ColumnMappings.Add("SUM_VAL_PROD", "SUM_VAL_PROD")
            tableMapping.ColumnMappings.Add("COUNT_DAYS_VAL_PROD", "COUNT_DAYS_VAL_PROD")
            tableMapping.ColumnMappings.Add("PERCENT_VAL_PROD", "PERCENT_VAL_PROD")
            tableMapping.ColumnMappings.Add("NOT_VAL_PROD", "NOT_VAL_PROD")
            tableMapping.ColumnMappings.Add("N_SCHET", "N_SCHET")
            tableMapping.ColumnMappings.Add("KODV", "KODV")
            tableMapping.ColumnMappings.Add("N_PS", "N_PS")
            tableMapping.ColumnMappings.Add("D_PS", "D_PS")
            tableMapping.ColumnMappings.Add("N_KONTR_DOG", "N_KONTR_DOG")
            tableMapping.ColumnMappings.Add("D_KONTR_DOG", "D_KONTR_DOG")
            tableMapping.ColumnMappings.Add("N_DOPSOGL", "N_DOPSOGL")
            tableMapping.ColumnMappings.Add("D_DOPSOGL", "D_DOPSOGL")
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
            Me._commandCollection(0).CommandText = "dbo.DOGOVOR_SELECT_LIST_OPLATA"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.StoredProcedure
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RETURN_VALUE", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.ReturnValue, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BANK_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RESIDENT_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DOG_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DOG_NPP", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@TYPE", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DOGOVOR_REPORT_DS.DOGOVOR_SELECT_LIST_OPLATADataTable, ByVal BANK_ID As Global.System.Nullable(Of Integer), ByVal RESIDENT_ID As Global.System.Nullable(Of Integer), ByVal DOG_ID As Global.System.Nullable(Of Integer), ByVal DOG_NPP As Global.System.Nullable(Of Integer), ByVal TYPE As Global.System.Nullable(Of Integer)) As Integer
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
            If (DOG_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(DOG_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (DOG_NPP.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(DOG_NPP.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (TYPE.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(TYPE.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function GetData(ByVal BANK_ID As Global.System.Nullable(Of Integer), ByVal RESIDENT_ID As Global.System.Nullable(Of Integer), ByVal DOG_ID As Global.System.Nullable(Of Integer), ByVal DOG_NPP As Global.System.Nullable(Of Integer), ByVal TYPE As Global.System.Nullable(Of Integer)) As DOGOVOR_REPORT_DS.DOGOVOR_SELECT_LIST_OPLATADataTable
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
            If (DOG_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(DOG_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (DOG_NPP.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(DOG_NPP.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            End If
            If (TYPE.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(TYPE.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As DOGOVOR_REPORT_DS.DOGOVOR_SELECT_LIST_OPLATADataTable = New DOGOVOR_REPORT_DS.DOGOVOR_SELECT_LIST_OPLATADataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
    
End Namespace
