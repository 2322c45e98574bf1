Option Strict Off
Option Explicit On

Partial Public Class PS_Credit_138I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PS_SELECT_PRINTRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_LOAD1() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_LOAD1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_LOAD1' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_LOAD1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UNLOAD_SELNEZO1() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_UNLOAD_SELNEZO1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UNLOAD_SELNEZO1' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_UNLOAD_SELNEZO1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CHECK_321P() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.CHECK_321PColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'CHECK_321P' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.CHECK_321PColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UNI_ID1() As System.Guid
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.UNI_ID1Column),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UNI_ID1' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.UNI_ID1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DKOR1() As Date
            Get
                Return CType(Me(Me.tablePS_SELECT_PRINT.DKOR1Column),Date)
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.DKOR1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MIGRATE_SURROGAT_P1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.MIGRATE_SURROGAT_P1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MIGRATE_SURROGAT_P1' в таблице 'PS_SELECT_PRINT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.MIGRATE_SURROGAT_P1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MIGRATE_SURROGAT_K1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.MIGRATE_SURROGAT_K1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MIGRATE_SURROGAT_K1' в таблице 'PS_SELECT_PRINT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.MIGRATE_SURROGAT_K1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DEL_FLAG1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.DEL_FLAG1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DEL_FLAG1' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.DEL_FLAG1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_CLOSE1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.PR_CLOSE1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_CLOSE1' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.PR_CLOSE1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property U_ISB_ID1() As String
            Get
                Return CType(Me(Me.tablePS_SELECT_PRINT.U_ISB_ID1Column),String)
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.U_ISB_ID1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_AUTHORISE1() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_AUTHORISE1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_AUTHORISE1' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_AUTHORISE1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_PROLONG() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.PRIZ_PROLONGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_PROLONG' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.PRIZ_PROLONGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property COMMON_GUID() As String
            Get
                Return CType(Me(Me.tablePS_SELECT_PRINT.COMMON_GUIDColumn),String)
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.COMMON_GUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_BEGIN_FIRST() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_BEGIN_FIRSTColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_BEGIN_FIRST' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_BEGIN_FIRSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEV() As String
            Get
                Return CType(Me(Me.tablePS_SELECT_PRINT.NAMEVColumn),String)
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.NAMEVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FIO() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.FIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.FIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOL() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.DOLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOL' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.DOLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FIO_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.FIO_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO_1' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.FIO_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOL_1() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.DOL_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOL_1' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.DOL_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FIO_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.FIO_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO_2' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.FIO_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOL_2() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.DOL_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOL_2' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.DOL_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TELEX() As String
            Get
                Return CType(Me(Me.tablePS_SELECT_PRINT.TELEXColumn),String)
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.TELEXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_PRIZ_CREDITOR_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_PRIZ_CREDITOR_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_PRIZ_CREDITOR_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_PRIZ_CREDITOR_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_NAMER_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_NAMER_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_NAMER_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_NAMER_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_SUB_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_SUB_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_SUB_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_SUB_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_REGION_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_REGION_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_REGION_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_REGION_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_CITY_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_CITY_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_CITY_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_CITY_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_PUNKT_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_PUNKT_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_PUNKT_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_PUNKT_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_STREET_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_STREET_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_STREET_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_STREET_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_HOUSE_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_HOUSE_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_HOUSE_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_HOUSE_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_KORPUS_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_KORPUS_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_KORPUS_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_KORPUS_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_OFFICE_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_OFFICE_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_OFFICE_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_OFFICE_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_OGRN_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_OGRN_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_OGRN_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_OGRN_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_DGR_PRINT() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_DGR_PRINTColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_DGR_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_DGR_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_INN_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_INN_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_INN_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_INN_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_KPP_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.P_KPP_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_KPP_PRINT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.P_KPP_PRINTColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
