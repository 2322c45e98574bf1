Option Strict Off
Option Explicit On

Partial Public Class PS_Contract_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PS_SELECT_PRINTRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_DMFO() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R65_DMFOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R65_DMFO' в таблице 'PS_SELECT_PRINT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R65_DMFOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_KRED() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R65_KREDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R65_KRED' в таблице 'PS_SELECT_PRINT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R65_KREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R66_INVEST___F2_R9_3_INVEST() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R66_INVEST___F2_R9_3_INVESTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R66_INVEST___F2_R9_3_INVEST' в таблице 'PS_SELECT_P"& _ 
                            "RINT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R66_INVEST___F2_R9_3_INVESTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R67_SUM___F2_R9_4_SUM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.F2_R67_SUM___F2_R9_4_SUMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R67_SUM___F2_R9_4_SUM' в таблице 'PS_SELECT_PRINT' "& _ 
                            "равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.F2_R67_SUM___F2_R9_4_SUMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR_ID1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.UPOLNOMR_ID1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR_ID1' в таблице 'PS_SELECT_PRINT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.UPOLNOMR_ID1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UPOLNOMR1() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.D_UPOLNOMR1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMR1' в таблице 'PS_SELECT_PRINT' равно DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.D_UPOLNOMR1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR_ID2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_PRINT.UPOLNOMR_ID2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR_ID2' в таблице 'PS_SELECT_PRINT' равно DBNull"& _ 
                            ".", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMR2' в таблице 'PS_SELECT_PRINT' равно DBNull."& _ 
                            "", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB_ID' в таблице 'PS_SELECT_PRINT' равно DBNull"& _ 
                            ".", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMB' в таблице 'PS_SELECT_PRINT' равно DBNull."& _ 
                            "", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R63_D_LIST2' в таблице 'PS_SELECT_PRINT' равно DBNu"& _ 
                            "ll.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_AUTHORISE' в таблице 'PS_SELECT_PRINT' равно DBNull"& _ 
                            ".", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MIGRATE_SURROGAT_P' в таблице 'PS_SELECT_PRINT' равно D"& _ 
                            "BNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MIGRATE_SURROGAT_K' в таблице 'PS_SELECT_PRINT' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_PRINT.MIGRATE_SURROGAT_KColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
