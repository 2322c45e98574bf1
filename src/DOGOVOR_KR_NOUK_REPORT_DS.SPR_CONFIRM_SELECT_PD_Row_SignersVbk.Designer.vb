Option Strict Off
Option Explicit On

Partial Public Class DOGOVOR_KR_NOUK_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SPR_CONFIRM_SELECT_PDRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_CLOSE() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_CLOSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_CLOSE' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FIO_BANK() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.FIO_BANKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO_BANK' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.FIO_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOL_BANK() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.DOL_BANKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOL_BANK' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.DOL_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FIO_RES_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.FIO_RES_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO_RES_1' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.FIO_RES_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOL_RES_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.DOL_RES_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOL_RES_1' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.DOL_RES_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FIO_RES_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.FIO_RES_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO_RES_2' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.FIO_RES_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOL_RES_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.DOL_RES_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOL_RES_2' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.DOL_RES_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_LOAD() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_LOADColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_LOAD' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_LOADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_AUTHORISE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_AUTHORISEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_AUTHORISE' в таблице 'SPR_CONFIRM_SELECT_PD' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_AUTHORISEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SPR_ID_SELNEZO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.SPR_ID_SELNEZOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SPR_ID_SELNEZO' в таблице 'SPR_CONFIRM_SELECT_PD' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.SPR_ID_SELNEZOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP_SELNEZO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.NPP_SELNEZOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NPP_SELNEZO' в таблице 'SPR_CONFIRM_SELECT_PD' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.NPP_SELNEZOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UNI_ID' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_138() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PRIZ_138Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_138' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PRIZ_138Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_POST() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PRIZ_POSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_POST' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PRIZ_POSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_OZHID() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_OZHIDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_OZHID' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_OZHIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODS() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.KODSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODS' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.KODSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_IZM_FOR_KOR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_IZM_FOR_KORColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_IZM_FOR_KOR' в таблице 'SPR_CONFIRM_SELECT_PD' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_IZM_FOR_KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP_VBK() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.NPP_VBKColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NPP_VBK' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.NPP_VBKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMP_OZHID() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.SUMP_OZHIDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMP_OZHID' в таблице 'SPR_CONFIRM_SELECT_PD' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.SUMP_OZHIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK_OZHID() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.SUMK_OZHIDColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK_OZHID' в таблице 'SPR_CONFIRM_SELECT_PD' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.SUMK_OZHIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_N_RAZDEL_VBK() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_N_RAZDEL_VBKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_N_RAZDEL_VBK' в таблице 'SPR_CONFIRM_SELECT_PD' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_N_RAZDEL_VBKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property LAST_D_LOAD_GTD() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.LAST_D_LOAD_GTDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'LAST_D_LOAD_GTD' в таблице 'SPR_CONFIRM_SELECT_PD' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.LAST_D_LOAD_GTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_VBK_GR12() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PRIM_VBK_GR12Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_VBK_GR12' в таблице 'SPR_CONFIRM_SELECT_PD' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PRIM_VBK_GR12Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_NOT_SALDO() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_NOT_SALDOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_NOT_SALDO' в таблице 'SPR_CONFIRM_SELECT_PD' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_NOT_SALDOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KOR_GTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.KOR_GTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KOR_GTD' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.KOR_GTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_911() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_911Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_911' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_911Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_134() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_134Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_134' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_134Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property GTD_ID() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.GTD_IDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'GTD_ID' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.GTD_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_TAX() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_PRED_TAXColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_TAX' в таблице 'SPR_CONFIRM_SELECT_PD' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_PRED_TAXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_TAX() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_TAXColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_TAX' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_TAXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_VVOZ_TOV() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_VVOZ_TOVColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_VVOZ_TOV' в таблице 'SPR_CONFIRM_SELECT_PD' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_VVOZ_TOVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_STAT() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_PRED_STATColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_STAT' в таблице 'SPR_CONFIRM_SELECT_PD' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_PRED_STATColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_PDT() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_PDTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_PDT' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_PDTColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
