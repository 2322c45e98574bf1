Partial Public Class DOGOVOR_KR_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DOGOVOR_SELECT_LIST_PSRow
        Inherits Global.System.Data.DataRow
        
        Private tableDOGOVOR_SELECT_LIST_PS As DOGOVOR_SELECT_LIST_PSDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UPOLNOMR2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_UPOLNOMR2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMR2' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_UPOLNOMR2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.UPOLNOMB_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB_ID' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.UPOLNOMB_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UPOLNOMB() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_UPOLNOMBColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMB' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_UPOLNOMBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DEL_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.DEL_FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DEL_FLAG' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.DEL_FLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PS() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_PSColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PS' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R61_USL() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.F1_R61_USLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R61_USL' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.F1_R61_USLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R62_SROK() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.F1_R62_SROKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R62_SROK' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.F1_R62_SROKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_R63_D_LIST2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.F1_R63_D_LIST2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_R63_D_LIST2' в таблице 'DOGOVOR_SELECT_LIST_PS' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.F1_R63_D_LIST2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_LOAD() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_LOADColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_LOAD' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_LOADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_AUTHORISE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_AUTHORISEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_AUTHORISE' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_AUTHORISEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMER() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.NAMERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMER' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.NAMERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property INN() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.INNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'INN' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.INNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KPP() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.KPPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KPP' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.KPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OGRN() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.OGRNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'OGRN' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.OGRNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DGR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.DGRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DGR' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.DGRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property _SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUB' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property _REGION() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.REGIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'REGION' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.REGIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property CITY() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.CITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'CITY' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.CITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PUNKT() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.PUNKTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PUNKT' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.PUNKTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property STREET() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.STREETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'STREET' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.STREETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property HOUSE() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.HOUSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'HOUSE' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.HOUSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KORPUS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.KORPUSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KORPUS' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.KORPUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property OFFICE() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.OFFICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'OFFICE' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.OFFICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VID_USLUG() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.VID_USLUGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VID_USLUG' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.VID_USLUGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MIGRATE_SURROGAT_P() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.MIGRATE_SURROGAT_PColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MIGRATE_SURROGAT_P' в таблице 'DOGOVOR_SELECT_LIST_PS' р"& _ 
                            "авно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.MIGRATE_SURROGAT_PColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MIGRATE_SURROGAT_K() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.MIGRATE_SURROGAT_KColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MIGRATE_SURROGAT_K' в таблице 'DOGOVOR_SELECT_LIST_PS' р"& _ 
                            "авно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.MIGRATE_SURROGAT_KColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UNI_ID' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EVENTKOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.EVENTKORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'EVENTKOR' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.EVENTKORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_CLOSE_DR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_CLOSE_DRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_CLOSE_DR' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_CLOSE_DRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SALDO_SUMK_DR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.SALDO_SUMK_DRColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SALDO_SUMK_DR' в таблице 'DOGOVOR_SELECT_LIST_PS' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.SALDO_SUMK_DRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SALDO_VALK_DR() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.SALDO_VALK_DRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SALDO_VALK_DR' в таблице 'DOGOVOR_SELECT_LIST_PS' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.SALDO_VALK_DRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_PREDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_PREDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
