Option Strict Off
Option Explicit On

Partial Public Class CONFIRM_DOC_OTCHET_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SPR_CONFIRM_SELECT_PD_OTCHETRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.PS_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS_ID' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.PS_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOG_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.DOG_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOG_ID' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.DOG_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOG_NPP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.DOG_NPPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOG_NPP' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.DOG_NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SPR_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.SPR_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SPR_ID' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.SPR_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.NPPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NPP' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_PREDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_PREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_BANK() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_PRED_BANKColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_BANK' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' рав"& _ 
                            "но DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_PRED_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_DOC() As Date
            Get
                Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_DOCColumn),Date)
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODD() As String
            Get
                Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.KODDColumn),String)
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.KODDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DIRECTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.DIRECTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DIRECTION' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.DIRECTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_GTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.N_GTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_GTD' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.N_GTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALP() As String
            Get
                Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.VALPColumn),String)
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.VALPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMP() As Decimal
            Get
                Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.SUMPColumn),Decimal)
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.SUMPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK() As String
            Get
                Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.VALKColumn),String)
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.VALKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK() As Decimal
            Get
                Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.SUMKColumn),Decimal)
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.SUMKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK_RASP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.SUMK_RASPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK_RASP' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.SUMK_RASPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK_OSTATOK() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.SUMK_OSTATOKColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK_OSTATOK' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' ра"& _ 
                            "вно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.SUMK_OSTATOKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VID_KONTR() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.VID_KONTRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VID_KONTR' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.VID_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KONTR() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.N_KONTRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KONTR' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.N_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_KONTR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_KONTRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_KONTR' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_DOPSOGL() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.N_DOPSOGLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_DOPSOGL' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.N_DOPSOGLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_DOPSOGL() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_DOPSOGLColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_DOPSOGL' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_DOPSOGLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_END() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_ENDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_END' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_ENDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.N_PSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PS' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.N_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PS() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_PSColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PS' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_CLOSE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_CLOSEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_CLOSE' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.D_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property O_CLOSE() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.O_CLOSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'O_CLOSE' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.O_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KKURS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.KKURSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KKURS' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.KKURSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.KORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KOR' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KOR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.N_KORColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KOR' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.N_KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KONTR_SROK() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.KONTR_SROKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KONTR_SROK' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равн"& _ 
                            "о DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.KONTR_SROKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_NOT_CALC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.PR_NOT_CALCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_NOT_CALC' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' ра"& _ 
                            "вно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.PR_NOT_CALCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TYPE_DR_PS() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.TYPE_DR_PSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE_DR_PS' в таблице 'SPR_CONFIRM_SELECT_PD_OTCHET' равно"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD_OTCHET.TYPE_DR_PSColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
