Partial Public Class PS_Credit_138I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class IN_PART_SELECT_BY_PSRow
        Inherits Global.System.Data.DataRow
        
        Private tableIN_PART_SELECT_BY_PS As IN_PART_SELECT_BY_PSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property _REGION() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.REGIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'REGION' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.REGIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PUNKT() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.PUNKTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PUNKT' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.PUNKTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property STREET() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.STREETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'STREET' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.STREETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property HOUSE() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.HOUSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'HOUSE' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.HOUSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KORPUS() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.KORPUSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KORPUS' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.KORPUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OFFICE() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.OFFICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'OFFICE' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.OFFICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OGRNIP() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.OGRNIPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'OGRNIP' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.OGRNIPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KIO() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.KIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KIO' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.KIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OKATO() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.OKATOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'OKATO' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.OKATOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DGR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.DGRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DGR' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.DGRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OKPO() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.OKPOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'OKPO' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.OKPOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OKATO_LOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.OKATO_LOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'OKATO_LOC' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.OKATO_LOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CHECK321P() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.CHECK321PColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'CHECK321P' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.CHECK321PColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODCN0() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.KODCN0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODCN0' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.KODCN0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ADRESS_R0() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.ADRESS_R0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'ADRESS_R0' в таблице 'IN_PART_SELECT_BY_PS' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.ADRESS_R0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ADRESS_G0() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.ADRESS_G0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'ADRESS_G0' в таблице 'IN_PART_SELECT_BY_PS' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.ADRESS_G0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ADRESS_U0() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.ADRESS_U0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'ADRESS_U0' в таблице 'IN_PART_SELECT_BY_PS' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.ADRESS_U0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ADRESS_D0() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.ADRESS_D0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'ADRESS_D0' в таблице 'IN_PART_SELECT_BY_PS' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.ADRESS_D0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ADRESS_K0() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.ADRESS_K0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'ADRESS_K0' в таблице 'IN_PART_SELECT_BY_PS' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.ADRESS_K0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property ADRESS_O0() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.ADRESS_O0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'ADRESS_O0' в таблице 'IN_PART_SELECT_BY_PS' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.ADRESS_O0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KD0() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.KD0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KD0' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.KD0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SD0() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.SD0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SD0' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.SD0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VD01() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.VD01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VD01' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.VD01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VD02() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.VD02Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VD02' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.VD02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VD03() As Date
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.VD03Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VD03' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.VD03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VD04() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.VD04Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VD04' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.VD04Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VD05() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.VD05Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VD05' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.VD05Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VD06() As Date
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.VD06Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VD06' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.VD06Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VD07() As Date
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.VD07Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VD07' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.VD07Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MC_01() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.MC_01Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MC_01' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.MC_01Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MC_02() As Date
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.MC_02Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MC_02' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.MC_02Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MC_03() As Date
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.MC_03Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MC_03' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.MC_03Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property GR0() As Date
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.GR0Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'GR0' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.GR0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BP_0() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.BP_0Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'BP_0' в таблице 'IN_PART_SELECT_BY_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.BP_0Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DEL_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.tableIN_PART_SELECT_BY_PS.DEL_FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DEL_FLAG' в таблице 'IN_PART_SELECT_BY_PS' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableIN_PART_SELECT_BY_PS.DEL_FLAGColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
