Option Strict Off
Option Explicit On

Partial Public Class DOGOVOR_KR_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DOGOVOR_SELECT_LIST_PSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UNLOAD_SELNEZO() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_UNLOAD_SELNEZOColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UNLOAD_SELNEZO' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_UNLOAD_SELNEZOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOG_ID() As Integer
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.DOG_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.DOG_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOG_NPP() As Integer
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.DOG_NPPColumn),Integer)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.DOG_NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R62_G3_DATE___F2_R8_3_G3_DATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.F2_R62_G3_DATE___F2_R8_3_G3_DATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R62_G3_DATE___F2_R8_3_G3_DATE' в таблице 'DOGOVOR_SELE"& _ 
                            "CT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.F2_R62_G3_DATE___F2_R8_3_G3_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_CLOSE() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.PR_CLOSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_CLOSE' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.PR_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_REC_SEND_FTS() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_REC_SEND_FTSColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_REC_SEND_FTS' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_REC_SEND_FTSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_REC_SEND_FTS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.PRIM_REC_SEND_FTSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_REC_SEND_FTS' в таблице 'DOGOVOR_SELECT_LIST_PS' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.PRIM_REC_SEND_FTSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TYPE_DOC_PRED() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.TYPE_DOC_PREDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE_DOC_PRED' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.TYPE_DOC_PREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DATE_DOC_PRED() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.DATE_DOC_PREDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DATE_DOC_PRED' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.DATE_DOC_PREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TYPE_PS_NAPRAV() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.TYPE_PS_NAPRAVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE_PS_NAPRAV' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.TYPE_PS_NAPRAVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DATE_PS_NAPRAV() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.DATE_PS_NAPRAVColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DATE_PS_NAPRAV' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.DATE_PS_NAPRAVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R8_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.F2_R8_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R8_2' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.F2_R8_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R9_1_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.F2_R9_1_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R9_1_1' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.F2_R9_1_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R9_1_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.F2_R9_1_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R9_1_2' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.F2_R9_1_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_OFORM_PEREVOD() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_OFORM_PEREVODColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_OFORM_PEREVOD' в таблице 'DOGOVOR_SELECT_LIST_PS' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_OFORM_PEREVODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_VBK_R7_2_1_PRIZ() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.F1_VBK_R7_2_1_PRIZColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_VBK_R7_2_1_PRIZ' в таблице 'DOGOVOR_SELECT_LIST_PS' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.F1_VBK_R7_2_1_PRIZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_VBK_R7_2_2_DAYS() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.F1_VBK_R7_2_2_DAYSColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_VBK_R7_2_2_DAYS' в таблице 'DOGOVOR_SELECT_LIST_PS' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.F1_VBK_R7_2_2_DAYSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEB_OFORM() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.NAMEB_OFORMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEB_OFORM' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.NAMEB_OFORMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_138() As String
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.PRIZ_138Column),String)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.PRIZ_138Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_RAZR() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.N_RAZRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_RAZR' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.N_RAZRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_RAZR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_RAZRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_RAZR' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_RAZRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK_RAZR() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.VALK_RAZRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALK_RAZR' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.VALK_RAZRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK_RAZR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.SUMK_RAZRColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK_RAZR' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.SUMK_RAZRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_END_RAZR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_END_RAZRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_END_RAZR' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_END_RAZRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SRC_LOAD() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.SRC_LOADColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SRC_LOAD' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.SRC_LOADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_NOT_USE() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.PRIZ_NOT_USEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_NOT_USE' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.PRIZ_NOT_USEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_PROJECT_DOG() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_PRED_PROJECT_DOGColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_PROJECT_DOG' в таблице 'DOGOVOR_SELECT_LIST_PS' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_PRED_PROJECT_DOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_SIGNED_DOG() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_PRED_SIGNED_DOGColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_SIGNED_DOG' в таблице 'DOGOVOR_SELECT_LIST_PS' равн"& _ 
                            "о DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.D_PRED_SIGNED_DOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TYPE_LOAD() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.TYPE_LOADColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE_LOAD' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.TYPE_LOADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property U_ISB_ID() As String
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.U_ISB_IDColumn),String)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.U_ISB_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_SALDO() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.PR_SALDOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_SALDO' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.PR_SALDOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_NAMER() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.P_NAMERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_NAMER' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.P_NAMERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_SUB() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.P_SUBColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_SUB' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.P_SUBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_REGION() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_PS.P_REGIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_REGION' в таблице 'DOGOVOR_SELECT_LIST_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_PS.P_REGIONColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
