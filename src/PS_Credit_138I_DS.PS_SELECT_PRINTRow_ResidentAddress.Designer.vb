Option Strict Off
Option Explicit On

Partial Public Class PS_Credit_138I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PS_SELECT_PRINTRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR_ID2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.UPOLNOMR_ID2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR_ID2' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.UPOLNOMR_ID2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UPOLNOMR2() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_UPOLNOMR2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMR2' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_UPOLNOMR2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.UPOLNOMB_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB_ID' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.UPOLNOMB_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UPOLNOMB() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_UPOLNOMBColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMB' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_UPOLNOMBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DEL_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.DEL_FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DEL_FLAG' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.DEL_FLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PS() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_PSColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PS' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R61_USL() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F1_R61_USLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R61_USL' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F1_R61_USLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R62_SROK() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F1_R62_SROKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R62_SROK' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F1_R62_SROKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R63_D_LIST2() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F1_R63_D_LIST2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R63_D_LIST2' в таблице 'PS_SELECT_PRINT' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F1_R63_D_LIST2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_LOAD() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_LOADColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_LOAD' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_LOADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_AUTHORISE() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_AUTHORISEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_AUTHORISE' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_AUTHORISEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMER() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.NAMERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMER' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.NAMERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property INN() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.INNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'INN' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.INNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KPP() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.KPPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KPP' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.KPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OGRN() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.OGRNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'OGRN' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.OGRNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DGR() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.DGRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DGR' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.DGRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property _SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUB' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property _REGION() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.REGIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'REGION' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.REGIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CITY() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.CITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'CITY' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.CITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PUNKT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.PUNKTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PUNKT' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.PUNKTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property STREET() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.STREETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'STREET' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.STREETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property HOUSE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.HOUSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'HOUSE' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.HOUSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KORPUS() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.KORPUSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KORPUS' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.KORPUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OFFICE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.OFFICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'OFFICE' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.OFFICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VID_USLUG() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.VID_USLUGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VID_USLUG' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.VID_USLUGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MIGRATE_SURROGAT_P() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.MIGRATE_SURROGAT_PColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MIGRATE_SURROGAT_P' в таблице 'PS_SELECT_PRINT' равн"& _ 
                            "о DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.MIGRATE_SURROGAT_PColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MIGRATE_SURROGAT_K() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.MIGRATE_SURROGAT_KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MIGRATE_SURROGAT_K' в таблице 'PS_SELECT_PRINT' равн"& _ 
                            "о DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.MIGRATE_SURROGAT_KColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UNI_ID' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EVENTKOR() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.EVENTKORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'EVENTKOR' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.EVENTKORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_CLOSE_DR() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_CLOSE_DRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_CLOSE_DR' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_CLOSE_DRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SALDO_SUMK_DR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.SALDO_SUMK_DRColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SALDO_SUMK_DR' в таблице 'PS_SELECT_PRINT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.SALDO_SUMK_DRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SALDO_VALK_DR() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.SALDO_VALK_DRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SALDO_VALK_DR' в таблице 'PS_SELECT_PRINT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.SALDO_VALK_DRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_PREDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED' в таблице 'PS_SELECT_PRINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_PREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UNLOAD_SELNEZO() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_UNLOAD_SELNEZOColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UNLOAD_SELNEZO' в таблице 'PS_SELECT_PRINT' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_UNLOAD_SELNEZOColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
