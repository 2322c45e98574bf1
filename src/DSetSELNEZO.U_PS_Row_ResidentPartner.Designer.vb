Option Strict Off
Option Explicit On

Partial Public Class DSetSELNEZO
    Inherits Global.System.Data.DataSet
    
    Partial Public Class U_PSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS_MOD() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.N_PS_MODColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "N_PS_MOD"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.N_PS_MODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R61_G1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R61_G1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R61_G1"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R61_G1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R61_G2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R61_G2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R61_G2"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R61_G2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R61_G3() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R61_G3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R61_G3"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R61_G3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R61_G4() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R61_G4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R61_G4"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R61_G4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R62_G1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R62_G1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R62_G1"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R62_G1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R62_G2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R62_G2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R62_G2"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R62_G2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R63_USL() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R63_USLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R63_USL"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R63_USLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R64_USL() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R64_USLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R64_USL"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R64_USLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_MFK() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R65_MFKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R65_MFK"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R65_MFKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_EBRR() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R65_EBRRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R65_EBRR"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R65_EBRRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_MB() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R65_MBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R65_MB"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R65_MBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_DMFO() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R65_DMFOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R65_DMFO"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R65_DMFOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R65_KRED() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R65_KREDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R65_KRED"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R65_KREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R66_INVEST() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R66_INVESTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R66_INVEST"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R66_INVESTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R67_SUM() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R67_SUMColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F2_R67_SUM"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R67_SUMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R61_USL() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F1_R61_USLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F1_R61_USL"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F1_R61_USLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R62_SROK() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F1_R62_SROKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F1_R62_SROK"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F1_R62_SROKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R63_D_LIST2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F1_R63_D_LIST2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "F1_R63_D_LIST2"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F1_R63_D_LIST2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMER() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.NAMERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "NAMER"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.NAMERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property INN() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.INNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "INN"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.INNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KPP() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.KPPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "KPP"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.KPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OGRN() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.OGRNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "OGRN"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.OGRNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DGR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.DGRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "DGR"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.DGRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property _SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "SUB"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property _REGION() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.REGIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "REGION"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.REGIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CITY() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.CITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "CITY"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.CITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PUNKT() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.PUNKTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "PUNKT"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.PUNKTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property STREET() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.STREETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "STREET"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.STREETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property HOUSE() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.HOUSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "HOUSE"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.HOUSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KORPUS() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.KORPUSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "KORPUS"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.KORPUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OFFICE() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.OFFICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "OFFICE"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.OFFICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VID_USLUG() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.VID_USLUGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "VID_USLUG"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.VID_USLUGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOGOVOR__PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.DOGOVOR__PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "DOGOVOR__PRIM"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.DOGOVOR__PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IN_PART__NAMEP() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.IN_PART__NAMEPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "IN_PART__NAMEP"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.IN_PART__NAMEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IN_PART__KODS() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.IN_PART__KODSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "IN_PART__KODS"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.IN_PART__KODSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OKSMT__NAMES() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.OKSMT__NAMESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "OKSMT__NAMES"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.OKSMT__NAMESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IN_PART__INN() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.IN_PART__INNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца '"& _ 
                            "IN_PART__INN"& _ 
                            "' в таблице '"& _ 
                            "U_PS"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.IN_PART__INNColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
