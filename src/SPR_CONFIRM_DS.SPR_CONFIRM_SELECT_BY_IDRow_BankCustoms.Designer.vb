Option Strict Off
Option Explicit On

Partial Public Class SPR_CONFIRM_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SPR_CONFIRM_SELECT_BY_IDRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODS() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.KODSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODS' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.KODSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP_VBK() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.NPP_VBKColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NPP_VBK' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.NPP_VBKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_IZM_FOR_KOR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_IZM_FOR_KORColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_IZM_FOR_KOR' в таблице 'SPR_CONFIRM_SELECT_BY_ID' р"& _ 
                            "авно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_IZM_FOR_KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_ACCEPT() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_ACCEPTColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_ACCEPT' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_ACCEPTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEB() As String
            Get
                Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.NAMEBColumn),String)
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.NAMEBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEB_S() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.NAMEB_SColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEB_S' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.NAMEB_SColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEB_B() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.NAMEB_BColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEB_B' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.NAMEB_BColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMER() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.NAMERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMER' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.NAMERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS() As String
            Get
                Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.N_PSColumn),String)
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.N_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMER_B() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.NAMER_BColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMER_B' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.NAMER_BColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMP_OZHID() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.SUMP_OZHIDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMP_OZHID' в таблице 'SPR_CONFIRM_SELECT_BY_ID' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.SUMP_OZHIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK_OZHID() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.SUMK_OZHIDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK_OZHID' в таблице 'SPR_CONFIRM_SELECT_BY_ID' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.SUMK_OZHIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_N_RAZDEL_VBK() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_N_RAZDEL_VBKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_N_RAZDEL_VBK' в таблице 'SPR_CONFIRM_SELECT_BY_ID"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_N_RAZDEL_VBKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property LAST_D_LOAD_GTD() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.LAST_D_LOAD_GTDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'LAST_D_LOAD_GTD' в таблице 'SPR_CONFIRM_SELECT_BY_ID"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.LAST_D_LOAD_GTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_VBK_GR12() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PRIM_VBK_GR12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_VBK_GR12' в таблице 'SPR_CONFIRM_SELECT_BY_ID' ра"& _ 
                            "вно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PRIM_VBK_GR12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_NOT_SALDO() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_NOT_SALDOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_NOT_SALDO' в таблице 'SPR_CONFIRM_SELECT_BY_ID' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_NOT_SALDOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KOR_GTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.KOR_GTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KOR_GTD' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.KOR_GTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_911() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_911Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_911' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_911Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_134() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_134Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_134' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_134Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property GTD_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.GTD_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'GTD_ID' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.GTD_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_TAX() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_PRED_TAXColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_TAX' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_PRED_TAXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_TAX() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_TAXColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_TAX' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_TAXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_VVOZ_TOV() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_VVOZ_TOVColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_VVOZ_TOV' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_VVOZ_TOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_STAT() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_PRED_STATColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_STAT' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равн"& _ 
                            "о DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_PRED_STATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_PDT() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_PDTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_PDT' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_PDTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_PERERAB() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_PERERABColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_PERERAB' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_PERERABColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KOR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.N_KORColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KOR' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.N_KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KOR_GTD() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.N_KOR_GTDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KOR_GTD' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.N_KOR_GTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SPR_GUID() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.SPR_GUIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SPR_GUID' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.SPR_GUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property U_ISB_ID() As String
            Get
                Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.U_ISB_IDColumn),String)
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.U_ISB_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_SPR_PREV() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_SPR_PREVColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_SPR_PREV' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.D_SPR_PREVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_DT() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_DTColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_DT' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PR_DTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_VBK() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PRIM_VBKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_VBK' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.PRIM_VBKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VEKSEL() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.VEKSELColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VEKSEL' в таблице 'SPR_CONFIRM_SELECT_BY_ID' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_BY_ID.VEKSELColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
