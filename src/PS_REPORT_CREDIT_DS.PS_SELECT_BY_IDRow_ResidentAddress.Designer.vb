Option Strict Off
Option Explicit On

Partial Public Class PS_REPORT_CREDIT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PS_SELECT_BY_IDRow
        Inherits Global.System.Data.DataRow
        
        Private tablePS_SELECT_BY_ID As PS_SELECT_BY_IDDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_MFK() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F2_R65_MFKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R65_MFK' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.F2_R65_MFKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_EBRR() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F2_R65_EBRRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R65_EBRR' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.F2_R65_EBRRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_MB() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F2_R65_MBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R65_MB' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.F2_R65_MBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_DMFO() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F2_R65_DMFOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R65_DMFO' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.F2_R65_DMFOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_KRED() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F2_R65_KREDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R65_KRED' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.F2_R65_KREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R66_INVEST___F2_R9_3_INVEST() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F2_R66_INVEST___F2_R9_3_INVESTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R66_INVEST___F2_R9_3_INVEST' в таблице 'PS_SELECT_BY_ID' ра"& _ 
                            "вно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.F2_R66_INVEST___F2_R9_3_INVESTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R67_SUM___F2_R9_4_SUM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F2_R67_SUM___F2_R9_4_SUMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R67_SUM___F2_R9_4_SUM' в таблице 'PS_SELECT_BY_ID' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.F2_R67_SUM___F2_R9_4_SUMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR_ID1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.UPOLNOMR_ID1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR_ID1' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.UPOLNOMR_ID1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UPOLNOMR1() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.D_UPOLNOMR1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMR1' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.D_UPOLNOMR1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR_ID2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.UPOLNOMR_ID2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR_ID2' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.UPOLNOMR_ID2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UPOLNOMR2() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.D_UPOLNOMR2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMR2' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.D_UPOLNOMR2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.UPOLNOMB_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB_ID' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.UPOLNOMB_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UPOLNOMB() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.D_UPOLNOMBColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMB' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.D_UPOLNOMBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DEL_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.DEL_FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DEL_FLAG' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.DEL_FLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R61_USL() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F1_R61_USLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R61_USL' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.F1_R61_USLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R62_SROK() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F1_R62_SROKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R62_SROK' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.F1_R62_SROKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R63_D_LIST2() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F1_R63_D_LIST2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R63_D_LIST2' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.F1_R63_D_LIST2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_LOAD() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.D_LOADColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_LOAD' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.D_LOADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_AUTHORISE() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.D_AUTHORISEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_AUTHORISE' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.D_AUTHORISEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMER() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.NAMERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMER' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.NAMERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property INN() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.INNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'INN' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.INNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KPP() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.KPPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KPP' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.KPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OGRN() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.OGRNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'OGRN' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.OGRNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DGR() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.DGRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DGR' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.DGRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property _SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUB' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property _REGION() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.REGIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'REGION' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.REGIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CITY() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.CITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'CITY' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.CITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PUNKT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.PUNKTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PUNKT' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.PUNKTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property STREET() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.STREETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'STREET' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.STREETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property HOUSE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.HOUSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'HOUSE' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.HOUSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KORPUS() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.KORPUSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KORPUS' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.KORPUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OFFICE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.OFFICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'OFFICE' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.OFFICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VID_USLUG() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.VID_USLUGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VID_USLUG' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.VID_USLUGColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
