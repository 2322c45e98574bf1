Partial Public Class SPR_VAL_OPR_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SPR_VAL_OPR_SELECT_BY_IDRow
        Inherits Global.System.Data.DataRow
        
        Private tableSPR_VAL_OPR_SELECT_BY_ID As SPR_VAL_OPR_SELECT_BY_IDDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_ZA() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.N_ZAColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_ZA' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.N_ZAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK() As Decimal
            Get
                Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.SUMKColumn),Decimal)
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.SUMKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KKURS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.KKURSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KKURS' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNull.",e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.KKURSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DKOR() As Date
            Get
                Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.DKORColumn),Date)
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.DKORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DEL_FLAG() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.DEL_FLAGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DEL_FLAG' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.DEL_FLAGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK() As String
            Get
                Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.VALKColumn),String)
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.VALKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_SCHET() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.N_SCHETColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_SCHET' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.N_SCHETColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.N_PSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PS' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.N_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_BANK() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_PRED_BANKColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_BANK' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_PRED_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FIO_BANK() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.FIO_BANKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO_BANK' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNu" &
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.FIO_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOL_BANK() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.DOL_BANKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOL_BANK' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNu" &
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.DOL_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FIO_RES_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.FIO_RES_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO_RES_1' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DB" &
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.FIO_RES_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOL_RES_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.DOL_RES_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOL_RES_1' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DB" &
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.DOL_RES_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FIO_RES_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.FIO_RES_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO_RES_2' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DB" &
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.FIO_RES_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOL_RES_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.DOL_RES_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOL_RES_2' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DB" &
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.DOL_RES_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_LOAD() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_LOADColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_LOAD' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNul" &
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_LOADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_AUTHORISE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_AUTHORISEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_AUTHORISE' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно D" &
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_AUTHORISEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SPR_ID_SELNEZO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.SPR_ID_SELNEZOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SPR_ID_SELNEZO' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно" &
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.SPR_ID_SELNEZOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP_SELNEZO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.NPP_SELNEZOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NPP_SELNEZO' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DB" &
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.NPP_SELNEZOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UNI_ID() As Guid
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.UNI_IDColumn),Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UNI_ID' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNu" &
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_CLOSE() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.PR_CLOSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_CLOSE' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBN" &
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.PR_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_138() As String
            Get
                Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.PRIZ_138Column),String)
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.PRIZ_138Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODS_IN_BANK() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.KODS_IN_BANKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODS_IN_BANK' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно " &
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.KODS_IN_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.KORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KOR' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_OZHID() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_OZHIDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_OZHID' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNu" &
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_OZHIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_IZM_FOR_KOR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_IZM_FOR_KORColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_IZM_FOR_KOR' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равн" &
                            "о DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_IZM_FOR_KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_SPR_DR_BANK() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_SPR_DR_BANKColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_SPR_DR_BANK' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно" &
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_SPR_DR_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UVED() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_UVEDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UVED' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNul" &
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_UVEDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_DOG() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.N_DOGColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_DOG' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNull" &
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.N_DOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_DOG() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_DOGColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_DOG' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNull" &
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_DOGColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_ACCEPT() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_ACCEPTColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_ACCEPT' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBN" &
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.D_ACCEPTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_BCARD() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.PRIZ_BCARDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_BCARD' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно D" &
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.PRIZ_BCARDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KOR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.N_KORColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KOR' в таблице 'SPR_VAL_OPR_SELECT_BY_ID' равно DBNul" &
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_VAL_OPR_SELECT_BY_ID.N_KORColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
