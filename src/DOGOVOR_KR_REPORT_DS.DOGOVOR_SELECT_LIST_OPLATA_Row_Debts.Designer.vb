Partial Public Class DOGOVOR_KR_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DOGOVOR_SELECT_LIST_OPLATARow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_138() As String
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIZ_138Column),String)
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIZ_138Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.VALSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALS' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.VALSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.SUMSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMS' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.SUMSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_IZM_FOR_KOR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_IZM_FOR_KORColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_IZM_FOR_KOR' в таблице 'DOGOVOR_SELECT_LIST_OPLATA'"& _ 
                            " равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_IZM_FOR_KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_SPR_DR_BANK() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_SPR_DR_BANKColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_SPR_DR_BANK' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' р"& _ 
                            "авно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_SPR_DR_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_KONTR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_KONTRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_KONTR' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_FIX() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIZ_FIXColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_FIX' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIZ_FIXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FIO_OPER() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.FIO_OPERColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO_OPER' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.FIO_OPERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_ACCEPT() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_ACCEPTColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_ACCEPT' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_ACCEPTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_BCARD() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIZ_BCARDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_BCARD' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIZ_BCARDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_KODS_DOLG() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_KODS_DOLGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_KODS_DOLG' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' "& _ 
                            "равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_KODS_DOLGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_INN_DOLG() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_INN_DOLGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_INN_DOLG' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' "& _ 
                            "равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_INN_DOLGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_NAME_DOLG() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_NAME_DOLGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_NAME_DOLG' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' "& _ 
                            "равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_NAME_DOLGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KOR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.N_KORColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KOR' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.N_KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_AVANS() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_AVANSColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_AVANS' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_AVANSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODOP_FIRST() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KODOP_FIRSTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODOP_FIRST' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KODOP_FIRSTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_NO_DOCUMENTS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PR_NO_DOCUMENTSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_NO_DOCUMENTS' в таблице 'DOGOVOR_SELECT_LIST_OPLATA"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PR_NO_DOCUMENTSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_PRED_DOC() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PR_PRED_DOCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_PRED_DOC' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PR_PRED_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALP_BAK() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.VALP_BAKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALP_BAK' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.VALP_BAKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMP_BAK() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.SUMP_BAKColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMP_BAK' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.SUMP_BAKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_REASON_KOR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIZ_REASON_KORColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_REASON_KOR' в таблице 'DOGOVOR_SELECT_LIST_OPLATA"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIZ_REASON_KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PLAT_GUID() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PLAT_GUIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PLAT_GUID' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PLAT_GUIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_VAL_PROD() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_VAL_PRODColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_VAL_PROD' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_VAL_PRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_VAL_PROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.SUM_VAL_PRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_VAL_PROD' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.SUM_VAL_PRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property COUNT_DAYS_VAL_PROD() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.COUNT_DAYS_VAL_PRODColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'COUNT_DAYS_VAL_PROD' в таблице 'DOGOVOR_SELECT_LIST_OP"& _ 
                            "LATA' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.COUNT_DAYS_VAL_PRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PERCENT_VAL_PROD() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PERCENT_VAL_PRODColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PERCENT_VAL_PROD' в таблице 'DOGOVOR_SELECT_LIST_OPLATA"& _ 
                            "' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PERCENT_VAL_PRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NOT_VAL_PROD() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.NOT_VAL_PRODColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NOT_VAL_PROD' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' ра"& _ 
                            "вно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.NOT_VAL_PRODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_SCHET() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.N_SCHETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_SCHET' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.N_SCHETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODV() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KODVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODV' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KODVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.N_PSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PS' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.N_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PS() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_PSColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PS' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KONTR_DOG() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.N_KONTR_DOGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KONTR_DOG' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' ра"& _ 
                            "вно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.N_KONTR_DOGColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
