Option Strict Off
Option Explicit On

Partial Public Class WARN_173_19_1_3_OSN_DELAILS_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PS_SELECT_BY_IDRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_PUNKT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_PUNKTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_PUNKT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_STREET"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_HOUSE"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_KORPUS"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_OFFICE"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_OGRN"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_DGR"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_INN"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_KPP"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_DOCUMENT_NUMBER"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_DOCUMENT_DATE"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_PRIZ_CREDITOR_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_NAMER_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_SUB_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_REGION_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_CITY_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_PUNKT_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_STREET_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_HOUSE_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_KORPUS_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_OFFICE_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_OGRN_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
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
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_DGR_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_DGR_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_INN_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_INN_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_INN_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_INN_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_KPP_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_KPP_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_KPP_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_KPP_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_DOCUMENT_NUMBER_PRINT() As String
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_DOCUMENT_NUMBER_PRINTColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_DOCUMENT_NUMBER_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_DOCUMENT_NUMBER_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property P_DOCUMENT_DATE_PRINT() As Date
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.P_DOCUMENT_DATE_PRINTColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"P_DOCUMENT_DATE_PRINT"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.P_DOCUMENT_DATE_PRINTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property F1_7_2_KOD_DAYS() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F1_7_2_KOD_DAYSColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца "&Global.Microsoft.VisualBasic.ChrW(39)&"F1_7_2_KOD_DAYS"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" в таблице "&Global.Microsoft.VisualBasic.ChrW(39)&"PS_SELECT_BY_ID"& _ 
                            Global.Microsoft.VisualBasic.ChrW(39)&" равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePS_SELECT_BY_ID.F1_7_2_KOD_DAYSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsIS_CONTRACTNull() As Boolean
            Return Me.IsNull(Me.tablePS_SELECT_BY_ID.IS_CONTRACTColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetIS_CONTRACTNull()
            Me(Me.tablePS_SELECT_BY_ID.IS_CONTRACTColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsD_PSNull() As Boolean
            Return Me.IsNull(Me.tablePS_SELECT_BY_ID.D_PSColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetD_PSNull()
            Me(Me.tablePS_SELECT_BY_ID.D_PSColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsN_PS_OLDNull() As Boolean
            Return Me.IsNull(Me.tablePS_SELECT_BY_ID.N_PS_OLDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetN_PS_OLDNull()
            Me(Me.tablePS_SELECT_BY_ID.N_PS_OLDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsN_PS_DRNull() As Boolean
            Return Me.IsNull(Me.tablePS_SELECT_BY_ID.N_PS_DRColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetN_PS_DRNull()
            Me(Me.tablePS_SELECT_BY_ID.N_PS_DRColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsN_PS_MODNull() As Boolean
            Return Me.IsNull(Me.tablePS_SELECT_BY_ID.N_PS_MODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetN_PS_MODNull()
            Me(Me.tablePS_SELECT_BY_ID.N_PS_MODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsD_PS_MODNull() As Boolean
            Return Me.IsNull(Me.tablePS_SELECT_BY_ID.D_PS_MODColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetD_PS_MODNull()
            Me(Me.tablePS_SELECT_BY_ID.D_PS_MODColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsD_CLOSENull() As Boolean
            Return Me.IsNull(Me.tablePS_SELECT_BY_ID.D_CLOSEColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub SetD_CLOSENull()
            Me(Me.tablePS_SELECT_BY_ID.D_CLOSEColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function IsO_CLOSENull() As Boolean
            Return Me.IsNull(Me.tablePS_SELECT_BY_ID.O_CLOSEColumn)
        End Function
        
    End Class
    
End Class
