Option Strict Off
Option Explicit On

Partial Public Class DOGOVOR_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DOGOVOR_SELECT_LIST_OPLATARow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KOD_IO_USLUG() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KOD_IO_USLUGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KOD_IO_USLUG' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KOD_IO_USLUGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UNLOAD_SELNEZO() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_UNLOAD_SELNEZOColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UNLOAD_SELNEZO' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_UNLOAD_SELNEZOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOG_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.DOG_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOG_ID' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.DOG_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOG_NPP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.DOG_NPPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOG_NPP' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.DOG_NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KONTR_SROK() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KONTR_SROKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KONTR_SROK' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KONTR_SROKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_CLOSE() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PR_CLOSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_CLOSE' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PR_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_IN_PART_BANK_USLUG() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_IN_PART_BANK_USLUGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_IN_PART_BANK_USLUG' в таблице 'DOGOVOR_SELECT_LIST_OP"& _ 
                            "LATA' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_IN_PART_BANK_USLUGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F402_KODOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.F402_KODOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F402_KODOP' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.F402_KODOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_KODS() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_KODSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_KODS' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_KODSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM_GOAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_GOALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_GOAL' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_GOALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP_VBK() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.NPP_VBKColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NPP_VBK' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.NPP_VBKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_OZHID() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_OZHIDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_OZHID' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_OZHIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KOR' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KORColumn) = value
            End Set
        End Property
        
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALS' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMS' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_IZM_FOR_KOR' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно "& _ 
                            "DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_SPR_DR_BANK' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно "& _ 
                            "DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_KONTR' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNul"& _ 
                            "l.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_FIX' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNu"& _ 
                            "ll.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO_OPER' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBN"& _ 
                            "ull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_ACCEPT' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBN"& _ 
                            "ull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_BCARD' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно D"& _ 
                            "BNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_KODS_DOLG' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равн"& _ 
                            "о DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_INN_DOLG' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно "& _ 
                            "DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_NAME_DOLG' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно"& _ 
                            " DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KOR' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_AVANS' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNul"& _ 
                            "l.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODOP_FIRST' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DB"& _ 
                            "Null.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_NO_DOCUMENTS' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно"& _ 
                            " DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_PRED_DOC' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно D"& _ 
                            "BNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALP_BAK' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.VALP_BAKColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
