Option Strict Off
Option Explicit On

Partial Public Class PS_Contract_138I_DS
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub PS_SELECT_PRINTRowChangeEventHandler(ByVal sender As Object, ByVal e As PS_SELECT_PRINTRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub PS_PEREVOD_SELECTRowChangeEventHandler(ByVal sender As Object, ByVal e As PS_PEREVOD_SELECTRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub PS_MOD_SELECT_PRINT_138IRowChangeEventHandler(ByVal sender As Object, ByVal e As PS_MOD_SELECT_PRINT_138IRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub IN_PART_SELECT_BY_PSRowChangeEventHandler(ByVal sender As Object, ByVal e As IN_PART_SELECT_BY_PSRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Class PS_MOD_SELECT_PRINT_138IRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PS_MOD_SELECT_PRINT_138IRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As PS_MOD_SELECT_PRINT_138IRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As PS_MOD_SELECT_PRINT_138IRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
Namespace PS_Contract_138I_DSTableAdapters
    
    '''<summary>
    '''Represents the connection and commands used to retrieve and save data.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true),  _
     Global.System.ComponentModel.DataObjectAttribute(true),  _
     Global.System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner"& _ 
        ", Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter")>  _
    Public Class PS_SELECT_PRINTTableAdapter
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
            tableMapping.DataSetTable = "PS_SELECT_PRINT"
            tableMapping.ColumnMappings.Add("NAMEB", "NAMEB")
            tableMapping.ColumnMappings.Add("NAMEB_S", "NAMEB_S")
            tableMapping.ColumnMappings.Add("BANK_ID", "BANK_ID")
            tableMapping.ColumnMappings.Add("RESIDENT_ID", "RESIDENT_ID")
            tableMapping.ColumnMappings.Add("PS_ID", "PS_ID")
            tableMapping.ColumnMappings.Add("N_PS", "N_PS")
            tableMapping.ColumnMappings.Add("DKOR", "DKOR")
            tableMapping.ColumnMappings.Add("N_PS_OLD", "N_PS_OLD")
            tableMapping.ColumnMappings.Add("N_PS_DR", "N_PS_DR")
            tableMapping.ColumnMappings.Add("D_CLOSE", "D_CLOSE")
            tableMapping.ColumnMappings.Add("O_CLOSE", "O_CLOSE")
            tableMapping.ColumnMappings.Add("F2_R61_G1___F2_R8_1_G1", "F2_R61_G1___F2_R8_1_G1")
            tableMapping.ColumnMappings.Add("F2_R61_G2___F2_R8_1_G2", "F2_R61_G2___F2_R8_1_G2")
            tableMapping.ColumnMappings.Add("F2_R61_G3___F2_R8_1_G3", "F2_R61_G3___F2_R8_1_G3")
            tableMapping.ColumnMappings.Add("F2_R61_G4___F2_R8_1_G4", "F2_R61_G4___F2_R8_1_G4")
            tableMapping.ColumnMappings.Add("F2_R62_G1___F2_R8_3_G1", "F2_R62_G1___F2_R8_3_G1")
            tableMapping.ColumnMappings.Add("F2_R62_G2___F2_R8_3_G2", "F2_R62_G2___F2_R8_3_G2")
            tableMapping.ColumnMappings.Add("F2_R63_USL", "F2_R63_USL")
            tableMapping.ColumnMappings.Add("F2_R64_USL", "F2_R64_USL")
            tableMapping.ColumnMappings.Add("F2_R65_MFK", "F2_R65_MFK")
            tableMapping.ColumnMappings.Add("F2_R65_EBRR", "F2_R65_EBRR")
            tableMapping.ColumnMappings.Add("F2_R65_MB", "F2_R65_MB")
            tableMapping.ColumnMappings.Add("F2_R65_DMFO", "F2_R65_DMFO")
            tableMapping.ColumnMappings.Add("F2_R65_KRED", "F2_R65_KRED")
            tableMapping.ColumnMappings.Add("F2_R66_INVEST___F2_R9_3_INVEST", "F2_R66_INVEST___F2_R9_3_INVEST")
            tableMapping.ColumnMappings.Add("F2_R67_SUM___F2_R9_4_SUM", "F2_R67_SUM___F2_R9_4_SUM")
            tableMapping.ColumnMappings.Add("UPOLNOMR_ID1", "UPOLNOMR_ID1")
            tableMapping.ColumnMappings.Add("D_UPOLNOMR1", "D_UPOLNOMR1")
            tableMapping.ColumnMappings.Add("UPOLNOMR_ID2", "UPOLNOMR_ID2")
            tableMapping.ColumnMappings.Add("D_UPOLNOMR2", "D_UPOLNOMR2")
            tableMapping.ColumnMappings.Add("UPOLNOMB_ID", "UPOLNOMB_ID")
            tableMapping.ColumnMappings.Add("D_UPOLNOMB", "D_UPOLNOMB")
            tableMapping.ColumnMappings.Add("DEL_FLAG", "DEL_FLAG")
            tableMapping.ColumnMappings.Add("PRIM", "PRIM")
            tableMapping.ColumnMappings.Add("D_PS", "D_PS")
            tableMapping.ColumnMappings.Add("F1_R61_USL", "F1_R61_USL")
            tableMapping.ColumnMappings.Add("F1_R62_SROK", "F1_R62_SROK")
            tableMapping.ColumnMappings.Add("F1_R63_D_LIST2", "F1_R63_D_LIST2")
            tableMapping.ColumnMappings.Add("D_LOAD", "D_LOAD")
            tableMapping.ColumnMappings.Add("D_AUTHORISE", "D_AUTHORISE")
            tableMapping.ColumnMappings.Add("NAMER", "NAMER")
            tableMapping.ColumnMappings.Add("INN", "INN")
            tableMapping.ColumnMappings.Add("KPP", "KPP")
            tableMapping.ColumnMappings.Add("OGRN", "OGRN")
            tableMapping.ColumnMappings.Add("DGR", "DGR")
            tableMapping.ColumnMappings.Add("SUB", "SUB")
            tableMapping.ColumnMappings.Add("REGION", "REGION")
            tableMapping.ColumnMappings.Add("CITY", "CITY")
            tableMapping.ColumnMappings.Add("PUNKT", "PUNKT")
            tableMapping.ColumnMappings.Add("STREET", "STREET")
            tableMapping.ColumnMappings.Add("HOUSE", "HOUSE")
            tableMapping.ColumnMappings.Add("KORPUS", "KORPUS")
            tableMapping.ColumnMappings.Add("OFFICE", "OFFICE")
            tableMapping.ColumnMappings.Add("VID_USLUG", "VID_USLUG")
            tableMapping.ColumnMappings.Add("MIGRATE_SURROGAT_P", "MIGRATE_SURROGAT_P")
            tableMapping.ColumnMappings.Add("MIGRATE_SURROGAT_K", "MIGRATE_SURROGAT_K")
            tableMapping.ColumnMappings.Add("UNI_ID", "UNI_ID")
            tableMapping.ColumnMappings.Add("EVENTKOR", "EVENTKOR")
            tableMapping.ColumnMappings.Add("D_CLOSE_DR", "D_CLOSE_DR")
            tableMapping.ColumnMappings.Add("SALDO_SUMK_DR", "SALDO_SUMK_DR")
            tableMapping.ColumnMappings.Add("SALDO_VALK_DR", "SALDO_VALK_DR")
            tableMapping.ColumnMappings.Add("D_PRED", "D_PRED")
            tableMapping.ColumnMappings.Add("D_UNLOAD_SELNEZO", "D_UNLOAD_SELNEZO")
            tableMapping.ColumnMappings.Add("DOG_ID", "DOG_ID")
            tableMapping.ColumnMappings.Add("DOG_NPP", "DOG_NPP")
            tableMapping.ColumnMappings.Add("F2_R62_G3_DATE___F2_R8_3_G3_DATE", "F2_R62_G3_DATE___F2_R8_3_G3_DATE")
            tableMapping.ColumnMappings.Add("PR_CLOSE", "PR_CLOSE")
            tableMapping.ColumnMappings.Add("D_REC_SEND_FTS", "D_REC_SEND_FTS")
            tableMapping.ColumnMappings.Add("PRIM_REC_SEND_FTS", "PRIM_REC_SEND_FTS")
            tableMapping.ColumnMappings.Add("TYPE_DOC_PRED", "TYPE_DOC_PRED")
            tableMapping.ColumnMappings.Add("DATE_DOC_PRED", "DATE_DOC_PRED")
            tableMapping.ColumnMappings.Add("TYPE_PS_NAPRAV", "TYPE_PS_NAPRAV")
            tableMapping.ColumnMappings.Add("DATE_PS_NAPRAV", "DATE_PS_NAPRAV")
            tableMapping.ColumnMappings.Add("F2_R8_2", "F2_R8_2")
            tableMapping.ColumnMappings.Add("F2_R9_1_1", "F2_R9_1_1")
            tableMapping.ColumnMappings.Add("F2_R9_1_2", "F2_R9_1_2")
            tableMapping.ColumnMappings.Add("D_OFORM_PEREVOD", "D_OFORM_PEREVOD")
            tableMapping.ColumnMappings.Add("F1_VBK_R7_2_1_PRIZ", "F1_VBK_R7_2_1_PRIZ")
            tableMapping.ColumnMappings.Add("F1_VBK_R7_2_2_DAYS", "F1_VBK_R7_2_2_DAYS")
            tableMapping.ColumnMappings.Add("NAMEB_OFORM", "NAMEB_OFORM")
            tableMapping.ColumnMappings.Add("PRIZ_138", "PRIZ_138")
            tableMapping.ColumnMappings.Add("N_RAZR", "N_RAZR")
            tableMapping.ColumnMappings.Add("D_RAZR", "D_RAZR")
            tableMapping.ColumnMappings.Add("VALK_RAZR", "VALK_RAZR")
            tableMapping.ColumnMappings.Add("SUMK_RAZR", "SUMK_RAZR")
            tableMapping.ColumnMappings.Add("D_END_RAZR", "D_END_RAZR")
            tableMapping.ColumnMappings.Add("SRC_LOAD", "SRC_LOAD")
            tableMapping.ColumnMappings.Add("PRIZ_NOT_USE", "PRIZ_NOT_USE")
            tableMapping.ColumnMappings.Add("D_PRED_PROJECT_DOG", "D_PRED_PROJECT_DOG")
            tableMapping.ColumnMappings.Add("D_PRED_SIGNED_DOG", "D_PRED_SIGNED_DOG")
            tableMapping.ColumnMappings.Add("TYPE_LOAD", "TYPE_LOAD")
            tableMapping.ColumnMappings.Add("U_ISB_ID", "U_ISB_ID")
            tableMapping.ColumnMappings.Add("PR_SALDO", "PR_SALDO")
            tableMapping.ColumnMappings.Add("P_NAMER", "P_NAMER")
            tableMapping.ColumnMappings.Add("P_SUB", "P_SUB")
            tableMapping.ColumnMappings.Add("P_REGION", "P_REGION")
            tableMapping.ColumnMappings.Add("P_CITY", "P_CITY")
            tableMapping.ColumnMappings.Add("P_PUNKT", "P_PUNKT")
            tableMapping.ColumnMappings.Add("P_STREET", "P_STREET")
            tableMapping.ColumnMappings.Add("P_HOUSE", "P_HOUSE")
            tableMapping.ColumnMappings.Add("P_KORPUS", "P_KORPUS")
            tableMapping.ColumnMappings.Add("P_OFFICE", "P_OFFICE")
            tableMapping.ColumnMappings.Add("P_OGRN", "P_OGRN")
            tableMapping.ColumnMappings.Add("P_DGR", "P_DGR")
            tableMapping.ColumnMappings.Add("P_INN", "P_INN")
            tableMapping.ColumnMappings.Add("P_KPP", "P_KPP")
            tableMapping.ColumnMappings.Add("P_DOCUMENT_NUMBER", "P_DOCUMENT_NUMBER")
            tableMapping.ColumnMappings.Add("P_DOCUMENT_DATE", "P_DOCUMENT_DATE")
            tableMapping.ColumnMappings.Add("F1_7_2_KOD_DAYS", "F1_7_2_KOD_DAYS")
            tableMapping.ColumnMappings.Add("MIGRATE_NOMER_IZM", "MIGRATE_NOMER_IZM")
            tableMapping.ColumnMappings.Add("P_PRIZ_CREDITOR", "P_PRIZ_CREDITOR")
            tableMapping.ColumnMappings.Add("BANK_ID1", "BANK_ID1")
            tableMapping.ColumnMappings.Add("RESIDENT_ID1", "RESIDENT_ID1")
            tableMapping.ColumnMappings.Add("DOG_ID1", "DOG_ID1")
            tableMapping.ColumnMappings.Add("DOG_NPP1", "DOG_NPP1")
            tableMapping.ColumnMappings.Add("PARTNER_ID", "PARTNER_ID")
            tableMapping.ColumnMappings.Add("IN_PART_BANK_ID", "IN_PART_BANK_ID")
            tableMapping.ColumnMappings.Add("VID_KONTR", "VID_KONTR")
            tableMapping.ColumnMappings.Add("N_KONTR", "N_KONTR")
            tableMapping.ColumnMappings.Add("D_KONTR", "D_KONTR")
            tableMapping.ColumnMappings.Add("N_DOPSOGL", "N_DOPSOGL")
            tableMapping.ColumnMappings.Add("D_DOPSOGL", "D_DOPSOGL")
            tableMapping.ColumnMappings.Add("KVALK", "KVALK")
            tableMapping.ColumnMappings.Add("SUMK", "SUMK")
            tableMapping.ColumnMappings.Add("D_BEGIN", "D_BEGIN")
            tableMapping.ColumnMappings.Add("D_END", "D_END")
            tableMapping.ColumnMappings.Add("R3_G7", "R3_G7")
            tableMapping.ColumnMappings.Add("F1_R3_G8", "F1_R3_G8")
            tableMapping.ColumnMappings.Add("F1_R3_G9", "F1_R3_G9")
            tableMapping.ColumnMappings.Add("F1_R3_G10", "F1_R3_G10")
            tableMapping.ColumnMappings.Add("F2_R3_G8", "F2_R3_G8")
            tableMapping.ColumnMappings.Add("F2_R3_G9", "F2_R3_G9")
            tableMapping.ColumnMappings.Add("F2_R3_G10___F2_R3_1_G9", "F2_R3_G10___F2_R3_1_G9")
            tableMapping.ColumnMappings.Add("VID_USLUG1", "VID_USLUG1")
            tableMapping.ColumnMappings.Add("KONTR_SROK", "KONTR_SROK")
            tableMapping.ColumnMappings.Add("PRIM1", "PRIM1")
            tableMapping.ColumnMappings.Add("PRIM_PREDMET", "PRIM_PREDMET")
            tableMapping.ColumnMappings.Add("PRIM_FIO_OTV", "PRIM_FIO_OTV")
            tableMapping.ColumnMappings.Add("D_LOAD1", "D_LOAD1")
            tableMapping.ColumnMappings.Add("D_UNLOAD_SELNEZO1", "D_UNLOAD_SELNEZO1")
            tableMapping.ColumnMappings.Add("CHECK_321P", "CHECK_321P")
            tableMapping.ColumnMappings.Add("UNI_ID1", "UNI_ID1")
            tableMapping.ColumnMappings.Add("DKOR1", "DKOR1")
            tableMapping.ColumnMappings.Add("MIGRATE_SURROGAT_P1", "MIGRATE_SURROGAT_P1")
            tableMapping.ColumnMappings.Add("MIGRATE_SURROGAT_K1", "MIGRATE_SURROGAT_K1")
            tableMapping.ColumnMappings.Add("DEL_FLAG1", "DEL_FLAG1")
            tableMapping.ColumnMappings.Add("PR_CLOSE1", "PR_CLOSE1")
            tableMapping.ColumnMappings.Add("U_ISB_ID1", "U_ISB_ID1")
            tableMapping.ColumnMappings.Add("D_AUTHORISE1", "D_AUTHORISE1")
            tableMapping.ColumnMappings.Add("PRIZ_PROLONG", "PRIZ_PROLONG")
            tableMapping.ColumnMappings.Add("COMMON_GUID", "COMMON_GUID")
            tableMapping.ColumnMappings.Add("D_BEGIN_FIRST", "D_BEGIN_FIRST")
            tableMapping.ColumnMappings.Add("NAMEV", "NAMEV")
            tableMapping.ColumnMappings.Add("FIO", "FIO")
            tableMapping.ColumnMappings.Add("DOL", "DOL")
            tableMapping.ColumnMappings.Add("FIO_1", "FIO_1")
            tableMapping.ColumnMappings.Add("DOL_1", "DOL_1")
            tableMapping.ColumnMappings.Add("FIO_2", "FIO_2")
            tableMapping.ColumnMappings.Add("DOL_2", "DOL_2")
            tableMapping.ColumnMappings.Add("TELEX", "TELEX")
            tableMapping.ColumnMappings.Add("P_PRIZ_CREDITOR_PRINT", "P_PRIZ_CREDITOR_PRINT")
            tableMapping.ColumnMappings.Add("P_NAMER_PRINT", "P_NAMER_PRINT")
            tableMapping.ColumnMappings.Add("P_SUB_PRINT", "P_SUB_PRINT")
            tableMapping.ColumnMappings.Add("P_REGION_PRINT", "P_REGION_PRINT")
            tableMapping.ColumnMappings.Add("P_CITY_PRINT", "P_CITY_PRINT")
            tableMapping.ColumnMappings.Add("P_PUNKT_PRINT", "P_PUNKT_PRINT")
            tableMapping.ColumnMappings.Add("P_STREET_PRINT", "P_STREET_PRINT")
            tableMapping.ColumnMappings.Add("P_HOUSE_PRINT", "P_HOUSE_PRINT")
            tableMapping.ColumnMappings.Add("P_KORPUS_PRINT", "P_KORPUS_PRINT")
            tableMapping.ColumnMappings.Add("P_OFFICE_PRINT", "P_OFFICE_PRINT")
            tableMapping.ColumnMappings.Add("P_OGRN_PRINT", "P_OGRN_PRINT")
            tableMapping.ColumnMappings.Add("P_DGR_PRINT", "P_DGR_PRINT")
            tableMapping.ColumnMappings.Add("P_INN_PRINT", "P_INN_PRINT")
            tableMapping.ColumnMappings.Add("P_KPP_PRINT", "P_KPP_PRINT")
            tableMapping.ColumnMappings.Add("P_DOCUMENT_NUMBER_PRINT", "P_DOCUMENT_NUMBER_PRINT")
            tableMapping.ColumnMappings.Add("P_DOCUMENT_DATE_PRINT", "P_DOCUMENT_DATE_PRINT")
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
            Me._commandCollection(0).CommandText = "dbo.PS_SELECT_PRINT"
            Me._commandCollection(0).CommandType = Global.System.Data.CommandType.StoredProcedure
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RETURN_VALUE", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.ReturnValue, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@BANK_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@RESIDENT_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New Global.System.Data.SqlClient.SqlParameter("@PS_ID", Global.System.Data.SqlDbType.Int, 4, Global.System.Data.ParameterDirection.Input, 10, 0, Nothing, Global.System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         Global.System.ComponentModel.DataObjectMethodAttribute(Global.System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As PS_Contract_138I_DS.PS_SELECT_PRINTDataTable, ByVal BANK_ID As Global.System.Nullable(Of Integer), ByVal RESIDENT_ID As Global.System.Nullable(Of Integer), ByVal PS_ID As Global.System.Nullable(Of Integer)) As Integer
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
            If (PS_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(PS_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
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
        Public Overloads Overridable Function GetData(ByVal BANK_ID As Global.System.Nullable(Of Integer), ByVal RESIDENT_ID As Global.System.Nullable(Of Integer), ByVal PS_ID As Global.System.Nullable(Of Integer)) As PS_Contract_138I_DS.PS_SELECT_PRINTDataTable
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
            If (PS_ID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(PS_ID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            Dim dataTable As PS_Contract_138I_DS.PS_SELECT_PRINTDataTable = New PS_Contract_138I_DS.PS_SELECT_PRINTDataTable()
            Me.Adapter.Fill(dataTable)
            Return dataTable
        End Function
    End Class
End Namespace
