Option Strict Off
Option Explicit On

Partial Public Class DSetSELNEZO
    Inherits Global.System.Data.DataSet
    
    Partial Public Class U_PSRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IN_PART__ADRES() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.IN_PART__ADRESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'IN_PART__ADRES' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.IN_PART__ADRESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property IN_PART__TYPE() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.IN_PART__TYPEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'IN_PART__TYPE' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.IN_PART__TYPEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UPOLNOMR1() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.D_UPOLNOMR1Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMR1' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.D_UPOLNOMR1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__FIO_R1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.UPOLNOMR__FIO_R1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__FIO_R1' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.UPOLNOMR__FIO_R1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__DOL_R1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.UPOLNOMR__DOL_R1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__DOL_R1' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.UPOLNOMR__DOL_R1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__PRIM_R1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.UPOLNOMR__PRIM_R1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__PRIM_R1' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.UPOLNOMR__PRIM_R1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UPOLNOMR2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.D_UPOLNOMR2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMR2' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.D_UPOLNOMR2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__FIO_R2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.UPOLNOMR__FIO_R2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__FIO_R2' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.UPOLNOMR__FIO_R2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__DOL_R2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.UPOLNOMR__DOL_R2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__DOL_R2' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.UPOLNOMR__DOL_R2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMR__PRIM_R2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.UPOLNOMR__PRIM_R2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMR__PRIM_R2' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.UPOLNOMR__PRIM_R2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_UPOLNOMB() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.D_UPOLNOMBColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UPOLNOMB' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.D_UPOLNOMBColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__FIO() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.UPOLNOMB__FIOColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__FIO' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.UPOLNOMB__FIOColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__DOL() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.UPOLNOMB__DOLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__DOL' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.UPOLNOMB__DOLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__N_PECH() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.UPOLNOMB__N_PECHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__N_PECH' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.UPOLNOMB__N_PECHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UPOLNOMB__PRIM() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.UPOLNOMB__PRIMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UPOLNOMB__PRIM' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.UPOLNOMB__PRIMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UNI_ID() As Global.System.Guid
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.UNI_IDColumn),Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UNI_ID' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.UNI_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R62_G3_DATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R62_G3_DATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R62_G3_DATE' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R62_G3_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.D_PREDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.D_PREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_PRED_PEREOF() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.D_PRED_PEREOFColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_PEREOF' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.D_PRED_PEREOFColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PRIZ_138() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.PRIZ_138Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_138' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.PRIZ_138Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEB_OFORM() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.NAMEB_OFORMColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEB_OFORM' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.NAMEB_OFORMColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TYPE_DOC_PRED() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.TYPE_DOC_PREDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE_DOC_PRED' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.TYPE_DOC_PREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DATE_DOC_PRED() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.DATE_DOC_PREDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DATE_DOC_PRED' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.DATE_DOC_PREDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TYPE_PS_NAPRAV() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.TYPE_PS_NAPRAVColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE_PS_NAPRAV' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.TYPE_PS_NAPRAVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DATE_PS_NAPRAV() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.DATE_PS_NAPRAVColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DATE_PS_NAPRAV' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.DATE_PS_NAPRAVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R8_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R8_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R8_2' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R8_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R9_1_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R9_1_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R9_1_1' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R9_1_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F2_R9_1_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F2_R9_1_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R9_1_2' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F2_R9_1_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_OFORM_PEREVOD() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.D_OFORM_PEREVODColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_OFORM_PEREVOD' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.D_OFORM_PEREVODColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_VBK_R7_2_1_PRIZ() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F1_VBK_R7_2_1_PRIZColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_VBK_R7_2_1_PRIZ' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F1_VBK_R7_2_1_PRIZColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_VBK_R7_2_2_DAYS() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.F1_VBK_R7_2_2_DAYSColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_VBK_R7_2_2_DAYS' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.F1_VBK_R7_2_2_DAYSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_RAZR() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.N_RAZRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_RAZR' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.N_RAZRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_RAZR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.D_RAZRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_RAZR' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.D_RAZRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VALK_RAZR() As String
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.VALK_RAZRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALK_RAZR' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.VALK_RAZRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUMK_RAZR() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.SUMK_RAZRColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK_RAZR' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.SUMK_RAZRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_END_RAZR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableU_PS.D_END_RAZRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_END_RAZR' в таблице 'U_PS' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableU_PS.D_END_RAZRColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
