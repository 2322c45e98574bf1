Option Strict Off
Option Explicit On

Partial Public Class DOGOVOR_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SPR_CONFIRM_SELECT_PDRow
        Inherits Global.System.Data.DataRow
        
        Private tableSPR_CONFIRM_SELECT_PD As SPR_CONFIRM_SELECT_PDDataTable
        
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK_RASP' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull"& _ 
                            ".", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_KONTR' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_CLOSE' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNul"& _ 
                            "l.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'O_CLOSE' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNul"& _ 
                            "l.", e)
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KONTR_SROK() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.KONTR_SROKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KONTR_SROK' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.KONTR_SROKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_NOT_CALC() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_NOT_CALCColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_NOT_CALC' в таблице 'SPR_CONFIRM_SELECT_PD' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_NOT_CALCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TYPE_DR_PS() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.TYPE_DR_PSColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE_DR_PS' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.TYPE_DR_PSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PR_CLOSE() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_CLOSEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_CLOSE' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PR_CLOSEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FIO_BANK() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.FIO_BANKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO_BANK' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.FIO_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOL_BANK() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.DOL_BANKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOL_BANK' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.DOL_BANKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FIO_RES_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.FIO_RES_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO_RES_1' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.FIO_RES_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOL_RES_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.DOL_RES_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOL_RES_1' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.DOL_RES_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property FIO_RES_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.FIO_RES_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'FIO_RES_2' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.FIO_RES_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOL_RES_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.DOL_RES_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOL_RES_2' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.DOL_RES_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_LOAD() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_LOADColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_LOAD' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_LOADColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_AUTHORISE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.D_AUTHORISEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_AUTHORISE' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.D_AUTHORISEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SPR_ID_SELNEZO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.SPR_ID_SELNEZOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SPR_ID_SELNEZO' в таблице 'SPR_CONFIRM_SELECT_PD' равно "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.SPR_ID_SELNEZOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP_SELNEZO() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.NPP_SELNEZOColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NPP_SELNEZO' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.NPP_SELNEZOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UNI_ID' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_138() As String
            Get
                Try 
                    Return CType(Me(Me.tableSPR_CONFIRM_SELECT_PD.PRIZ_138Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_138' в таблице 'SPR_CONFIRM_SELECT_PD' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableSPR_CONFIRM_SELECT_PD.PRIZ_138Column) = value
            End Set
        End Property
        
    End Class
    
End Class
