Partial Public Class VBK_V_I_DETAILS_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PS_SELECT_BY_IDRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_138() As String
            Get
                Return CType(Me(Me.tablePS_SELECT_BY_ID.PRIZ_138Column),String)
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.PRIZ_138Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_NOT_USE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.PRIZ_NOT_USEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_NOT_USE' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.PRIZ_NOT_USEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_PROJECT_DOG() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.D_PRED_PROJECT_DOGColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_PROJECT_DOG' в таблице 'PS_SELECT_BY_ID' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.D_PRED_PROJECT_DOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_SIGNED_DOG() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.D_PRED_SIGNED_DOGColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_SIGNED_DOG' в таблице 'PS_SELECT_BY_ID' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.D_PRED_SIGNED_DOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS_INN() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.PS_INNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS_INN' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.PS_INNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_SALDO() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.PR_SALDOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_SALDO' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.PR_SALDOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property U_ISB_ID() As String
            Get
                Return CType(Me(Me.tablePS_SELECT_BY_ID.U_ISB_IDColumn),String)
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.U_ISB_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_PRIZ_CREDITOR() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_PRIZ_CREDITORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_PRIZ_CREDITOR' в таблице 'PS_SELECT_BY_ID' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_PRIZ_CREDITORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_NAMER() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_NAMERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_NAMER' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_NAMERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_SUB' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_REGION() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_REGIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_REGION' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_REGIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_CITY() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_CITYColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_CITY' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_CITYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_PUNKT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_PUNKTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_PUNKT' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_PUNKTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_STREET() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_STREETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_STREET' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_STREETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_HOUSE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_HOUSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_HOUSE' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_HOUSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_KORPUS() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_KORPUSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_KORPUS' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_KORPUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_OFFICE() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_OFFICEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_OFFICE' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_OFFICEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_OGRN() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_OGRNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_OGRN' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_OGRNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_DGR() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_DGRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_DGR' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_DGRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_INN() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_INNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_INN' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_INNColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_KPP() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_KPPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_KPP' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_KPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_DOCUMENT_NUMBER() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_DOCUMENT_NUMBERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_DOCUMENT_NUMBER' в таблице 'PS_SELECT_BY_ID' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_DOCUMENT_NUMBERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_DOCUMENT_DATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_DOCUMENT_DATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_DOCUMENT_DATE' в таблице 'PS_SELECT_BY_ID' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_DOCUMENT_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_PRIZ_CREDITOR_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_PRIZ_CREDITOR_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_PRIZ_CREDITOR_PRINT' в таблице 'PS_SELECT_BY_ID' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_PRIZ_CREDITOR_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_NAMER_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_NAMER_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_NAMER_PRINT' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_NAMER_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_SUB_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_SUB_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_SUB_PRINT' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_SUB_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_REGION_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_REGION_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_REGION_PRINT' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_REGION_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_CITY_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_CITY_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_CITY_PRINT' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_CITY_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_PUNKT_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_PUNKT_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_PUNKT_PRINT' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_PUNKT_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_STREET_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_STREET_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_STREET_PRINT' в таблице 'PS_SELECT_BY_ID' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_STREET_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_HOUSE_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_HOUSE_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_HOUSE_PRINT' в таблице 'PS_SELECT_BY_ID' равно DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_HOUSE_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_KORPUS_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_KORPUS_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_KORPUS_PRINT' в таблице 'PS_SELECT_BY_ID' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_KORPUS_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_OFFICE_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_OFFICE_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_OFFICE_PRINT' в таблице 'PS_SELECT_BY_ID' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_OFFICE_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_OGRN_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_OGRN_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_OGRN_PRINT' в таблице 'PS_SELECT_BY_ID' равно DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_OGRN_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_DGR_PRINT() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_DGR_PRINTColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_DGR_PRINT' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_DGR_PRINTColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
