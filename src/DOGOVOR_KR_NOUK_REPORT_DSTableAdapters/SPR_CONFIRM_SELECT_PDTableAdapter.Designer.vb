Namespace DOGOVOR_KR_NOUK_REPORT_DSTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class SPR_CONFIRM_SELECT_PDTableAdapter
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
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "SPR_CONFIRM_SELECT_PD"
            tableMapping.ColumnMappings.Add("SELECT_FLAG", "SELECT_FLAG")
            tableMapping.ColumnMappings.Add("RESIDENT_ID", "RESIDENT_ID")
            tableMapping.ColumnMappings.Add("PD_ID", "PD_ID")
            tableMapping.ColumnMappings.Add("PS_ID", "PS_ID")
            tableMapping.ColumnMappings.Add("DOG_ID", "DOG_ID")
            tableMapping.ColumnMappings.Add("DOG_NPP", "DOG_NPP")
            tableMapping.ColumnMappings.Add("SPR_ID", "SPR_ID")
            tableMapping.ColumnMappings.Add("NPP", "NPP")
            tableMapping.ColumnMappings.Add("D_PRED", "D_PRED")
            tableMapping.ColumnMappings.Add("D_PRED_BANK", "D_PRED_BANK")
            tableMapping.ColumnMappings.Add("D_ACCEPT", "D_ACCEPT")
            tableMapping.ColumnMappings.Add("D_DOC", "D_DOC")
            tableMapping.ColumnMappings.Add("KODD", "KODD")
            tableMapping.ColumnMappings.Add("DIRECTION", "DIRECTION")
            tableMapping.ColumnMappings.Add("N_GTD", "N_GTD")
            tableMapping.ColumnMappings.Add("VALP", "VALP")
            tableMapping.ColumnMappings.Add("SUMP", "SUMP")
            tableMapping.ColumnMappings.Add("VALK", "VALK")
            tableMapping.ColumnMappings.Add("SUMK", "SUMK")
            tableMapping.ColumnMappings.Add("SUMK_RASP", "SUMK_RASP")
            tableMapping.ColumnMappings.Add("SUMK_OSTATOK", "SUMK_OSTATOK")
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
            tableMapping.ColumnMappings.Add("KKURS", "KKURS")
            tableMapping.ColumnMappings.Add("KOR", "KOR")
            tableMapping.ColumnMappings.Add("TYPE", "TYPE")
            tableMapping.ColumnMappings.Add("PRIM", "PRIM")
            tableMapping.ColumnMappings.Add("KONTR_SROK", "KONTR_SROK")
            tableMapping.ColumnMappings.Add("PR_NOT_CALC", "PR_NOT_CALC")
            tableMapping.ColumnMappings.Add("TYPE_DR_PS", "TYPE_DR_PS")
            tableMapping.ColumnMappings.Add("PR_CLOSE", "PR_CLOSE")
            tableMapping.ColumnMappings.Add("FIO_BANK", "FIO_BANK")
            tableMapping.ColumnMappings.Add("DOL_BANK", "DOL_BANK")
            tableMapping.ColumnMappings.Add("FIO_RES_1", "FIO_RES_1")
            tableMapping.ColumnMappings.Add("DOL_RES_1", "DOL_RES_1")
            tableMapping.ColumnMappings.Add("FIO_RES_2", "FIO_RES_2")
            tableMapping.ColumnMappings.Add("DOL_RES_2", "DOL_RES_2")
            tableMapping.ColumnMappings.Add("D_LOAD", "D_LOAD")
            tableMapping.ColumnMappings.Add("D_AUTHORISE", "D_AUTHORISE")
            tableMapping.ColumnMappings.Add("SPR_ID_SELNEZO", "SPR_ID_SELNEZO")
            tableMapping.ColumnMappings.Add("NPP_SELNEZO", "NPP_SELNEZO")
            tableMapping.ColumnMappings.Add("UNI_ID", "UNI_ID")
            tableMapping.ColumnMappings.Add("PRIZ_138", "PRIZ_138")
            tableMapping.ColumnMappings.Add("PRIZ_POST", "PRIZ_POST")
            tableMapping.ColumnMappings.Add("D_OZHID", "D_OZHID")
            tableMapping.ColumnMappings.Add("KODS", "KODS")
            tableMapping.ColumnMappings.Add("D_IZM_FOR_KOR", "D_IZM_FOR_KOR")
            tableMapping.ColumnMappings.Add("NPP_VBK", "NPP_VBK")
            tableMapping.ColumnMappings.Add("SUMP_OZHID", "SUMP_OZHID")
            tableMapping.ColumnMappings.Add("SUMK_OZHID", "SUMK_OZHID")
            tableMapping.ColumnMappings.Add("PR_N_RAZDEL_VBK", "PR_N_RAZDEL_VBK")
            tableMapping.ColumnMappings.Add("LAST_D_LOAD_GTD", "LAST_D_LOAD_GTD")
            tableMapping.ColumnMappings.Add("PRIM_VBK_GR12", "PRIM_VBK_GR12")
            tableMapping.ColumnMappings.Add("PR_NOT_SALDO", "PR_NOT_SALDO")
            tableMapping.ColumnMappings.Add("KOR_GTD", "KOR_GTD")
            tableMapping.ColumnMappings.Add("PR_911", "PR_911")
            tableMapping.ColumnMappings.Add("PR_134", "PR_134")
            tableMapping.ColumnMappings.Add("GTD_ID", "GTD_ID")
            tableMapping.ColumnMappings.Add("D_PRED_TAX", "D_PRED_TAX")
            tableMapping.ColumnMappings.Add("D_TAX", "D_TAX")
            tableMapping.ColumnMappings.Add("D_VVOZ_TOV", "D_VVOZ_TOV")
            tableMapping.ColumnMappings.Add("D_PRED_STAT", "D_PRED_STAT")
            tableMapping.ColumnMappings.Add("PR_PDT", "PR_PDT")
            tableMapping.ColumnMappings.Add("PR_PERERAB", "PR_PERERAB")
            tableMapping.ColumnMappings.Add("N_KOR", "N_KOR")
            tableMapping.ColumnMappings.Add("N_KOR_GTD", "N_KOR_GTD")
            tableMapping.ColumnMappings.Add("SPR_GUID", "SPR_GUID")
            tableMapping.ColumnMappings.Add("U_ISB_ID", "U_ISB_ID")
            tableMapping.ColumnMappings.Add("D_SPR_PREV", "D_SPR_PREV")
            tableMapping.ColumnMappings.Add("PRIM_VBK", "PRIM_VBK")
            tableMapping.ColumnMappings.Add("VEKSEL", "VEKSEL")
            tableMapping.ColumnMappings.Add("PR_PROC_PLAT", "PR_PROC_PLAT")
            tableMapping.ColumnMappings.Add("PR_NEVOZVR", "PR_NEVOZVR")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitConnection()
            Me._connection = New Global.System.Data.SqlClient.SqlConnection
            Me._connection.ConnectionString = Global.ELSANOR.My.MySettings.Default.FENTARO_2240ConnectionString
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitCommandCollection()
            Me._commandCollection = New Global.System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New Global.System.Data.SqlClient.SqlCommand
            Me._commandCollection(0).Connection = Me.Connection
            Me._commandCollection(0).CommandText = "dbo.SPR_CONFIRM_SELECT_PD"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.StoredProcedure
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RETURN_VALUE", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.ReturnValue, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BANK_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RESIDENT_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DOG_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@DOG_NPP", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PS_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@SPR_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FLAG_NO_PS", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FLAG_NO_SPR", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@VID_KONTR", Global.System.Data.SqlDbType.VarChar, 3, Global.System.Data.ParameterDirection.Input, 0, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@FLAG_RASPRED", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As DOGOVOR_KR_NOUK_REPORT_DS.SPR_CONFIRM_SELECT_PDDataTable, ByVal BANK_ID As Global.System.Nullable(Of Integer), ByVal RESIDENT_ID As Global.System.Nullable(Of Integer), ByVal DOG_ID As Global.System.Nullable(Of Integer), ByVal DOG_NPP As Global.System.Nullable(Of Integer), ByVal PS_ID As Global.System.Nullable(Of Integer), ByVal SPR_ID As Global.System.Nullable(Of Integer), ByVal FLAG_NO_PS As Global.System.Nullable(Of Integer), ByVal FLAG_NO_SPR As Global.System.Nullable(Of Integer), ByVal VID_KONTR As String, ByVal FLAG_RASPRED As Global.System.Nullable(Of Integer)) As Integer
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
            If (PS_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(PS_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (SPR_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(SPR_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (FLAG_NO_PS.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(7).Value = CType(FLAG_NO_PS.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (FLAG_NO_SPR.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(8).Value = CType(FLAG_NO_SPR.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (VID_KONTR Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(9).Value = CType(VID_KONTR,String)
            End If
            If (FLAG_RASPRED.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(10).Value = CType(FLAG_RASPRED.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(10).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function GetData(ByVal BANK_ID As Global.System.Nullable(Of Integer), ByVal RESIDENT_ID As Global.System.Nullable(Of Integer), ByVal DOG_ID As Global.System.Nullable(Of Integer), ByVal DOG_NPP As Global.System.Nullable(Of Integer), ByVal PS_ID As Global.System.Nullable(Of Integer), ByVal SPR_ID As Global.System.Nullable(Of Integer), ByVal FLAG_NO_PS As Global.System.Nullable(Of Integer), ByVal FLAG_NO_SPR As Global.System.Nullable(Of Integer), ByVal VID_KONTR As String, ByVal FLAG_RASPRED As Global.System.Nullable(Of Integer)) As DOGOVOR_KR_NOUK_REPORT_DS.SPR_CONFIRM_SELECT_PDDataTable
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
            If (PS_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(PS_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = Global.System.DBNull.Value
            End If
            If (SPR_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(SPR_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (FLAG_NO_PS.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(7).Value = CType(FLAG_NO_PS.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (FLAG_NO_SPR.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(8).Value = CType(FLAG_NO_SPR.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (VID_KONTR Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(9).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(9).Value = CType(VID_KONTR,String)
            End If
            If (FLAG_RASPRED.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(10).Value = CType(FLAG_RASPRED.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(10).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As DOGOVOR_KR_NOUK_REPORT_DS.SPR_CONFIRM_SELECT_PDDataTable = New DOGOVOR_KR_NOUK_REPORT_DS.SPR_CONFIRM_SELECT_PDDataTable
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class

End Namespace
