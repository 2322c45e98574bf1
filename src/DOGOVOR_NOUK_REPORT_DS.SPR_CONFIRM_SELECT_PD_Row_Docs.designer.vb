Option Strict Off
Option Explicit On

Partial Public Class DOGOVOR_NOUK_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SPR_CONFIRM_SELECT_PDRow
        Inherits Global.System.Data.DataRow
        
        Private tableSPR_CONFIRM_SELECT_PD As SPR_CONFIRM_SELECT_PDDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property RESIDENT_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.RESIDENT_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'RESIDENT_ID' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.RESIDENT_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PD_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PD_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PD_ID' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PD_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PS_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PS_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PS_ID' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PS_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOG_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.DOG_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOG_ID' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.DOG_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOG_NPP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.DOG_NPPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOG_NPP' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.DOG_NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SPR_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.SPR_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SPR_ID' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.SPR_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.NPPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NPP' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_PREDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_PREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_BANK() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_PRED_BANKColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_BANK' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_PRED_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_ACCEPT() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_ACCEPTColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_ACCEPT' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_ACCEPTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_DOC() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_DOCColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_DOC' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_DOCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODD() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.KODDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODD' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.KODDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DIRECTION() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.DIRECTIONColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DIRECTION' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.DIRECTIONColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_GTD() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.N_GTDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_GTD' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.N_GTDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALP() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.VALPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALP' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.VALPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.SUMPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMP' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.SUMPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.VALKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALK' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.VALKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.SUMKColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.SUMKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK_RASP() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.SUMK_RASPColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK_RASP' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.SUMK_RASPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK_OSTATOK() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.SUMK_OSTATOKColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK_OSTATOK' в таблице 'SPR_CONFIRM_SELECT_PD' равно D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.SUMK_OSTATOKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VID_KONTR() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.VID_KONTRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VID_KONTR' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.VID_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KONTR() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.N_KONTRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_KONTR' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.N_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_KONTR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_KONTRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_KONTR' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_DOPSOGL() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.N_DOPSOGLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_DOPSOGL' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.N_DOPSOGLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_DOPSOGL() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_DOPSOGLColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_DOPSOGL' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_DOPSOGLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_END() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_ENDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_END' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_ENDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_PS() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.N_PSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_PS' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.N_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PS() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_PSColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PS' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_CLOSE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_CLOSEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_CLOSE' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property O_CLOSE() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.O_CLOSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'O_CLOSE' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.O_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KKURS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.KKURSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KKURS' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.KKURSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KOR() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.KORColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KOR' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.KORColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PRIMColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
