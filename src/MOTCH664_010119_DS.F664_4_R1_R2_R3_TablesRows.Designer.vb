Option Strict Off
Option Explicit On

Partial Public Class MOTCH664_010119_DS
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub F664_4_R3_PRINT_SELECTRowChangeEventHandler(ByVal sender As Object, ByVal e As F664_4_R3_PRINT_SELECTRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub F664_4_R1_PRINT_SELECTRowChangeEventHandler(ByVal sender As Object, ByVal e As F664_4_R1_PRINT_SELECTRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub F664_4_R2_PRINT_SELECTRowChangeEventHandler(ByVal sender As Object, ByVal e As F664_4_R2_PRINT_SELECTRowChangeEvent)
    
    Partial Public Class F664_4_R3_PRINT_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of F664_4_R3_PRINT_SELECTRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "F664_4_R3_PRINT_SELECT"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property BANK_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANK_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property YEARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYEAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MONTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_DECColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_DEC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NPPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNPP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KODOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKODOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KVAL_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVAL_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KVAL_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVAL_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KVAL_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVAL_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NAMEV_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMEV_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NAMEV_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMEV_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NAMEV_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMEV_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_IN_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IN_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_IN_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IN_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_IN_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IN_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_OUT_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_OUT_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_OUT_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_OUT_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_OUT_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_OUT_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TOTAL_SUM_IN_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_SUM_IN_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TOTAL_SUM_IN_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_SUM_IN_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TOTAL_SUM_IN_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_SUM_IN_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TOTAL_SUM_OUT_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_SUM_OUT_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TOTAL_SUM_OUT_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_SUM_OUT_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TOTAL_SUM_OUT_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_SUM_OUT_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class F664_4_R3_PRINT_SELECTRow
        Inherits Global.System.Data.DataRow
        
        Private tableF664_4_R3_PRINT_SELECT As F664_4_R3_PRINT_SELECTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableF664_4_R3_PRINT_SELECT = CType(Me.Table,F664_4_R3_PRINT_SELECTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BANK_ID() As Integer
            Get
                Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.BANK_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.BANK_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property YEAR() As String
            Get
                Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.YEARColumn),String)
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.YEARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MONTH() As String
            Get
                Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.MONTHColumn),String)
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.MONTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_DEC() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.N_DECColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_DEC' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.N_DECColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP() As Integer
            Get
                Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.NPPColumn),Integer)
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.KODOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODOP' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.KODOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KVAL_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.KVAL_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KVAL_1' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.KVAL_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KVAL_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.KVAL_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KVAL_2' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.KVAL_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KVAL_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.KVAL_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KVAL_3' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.KVAL_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEV_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.NAMEV_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEV_1' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.NAMEV_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEV_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.NAMEV_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEV_2' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.NAMEV_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEV_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.NAMEV_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEV_3' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.NAMEV_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_IN_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.SUM_IN_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_IN_1' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.SUM_IN_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_IN_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.SUM_IN_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_IN_2' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.SUM_IN_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_IN_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.SUM_IN_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_IN_3' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.SUM_IN_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_OUT_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.SUM_OUT_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_OUT_1' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.SUM_OUT_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_OUT_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.SUM_OUT_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_OUT_2' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.SUM_OUT_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_OUT_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.SUM_OUT_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_OUT_3' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.SUM_OUT_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TOTAL_SUM_IN_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.TOTAL_SUM_IN_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TOTAL_SUM_IN_1' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.TOTAL_SUM_IN_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TOTAL_SUM_IN_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.TOTAL_SUM_IN_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TOTAL_SUM_IN_2' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.TOTAL_SUM_IN_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TOTAL_SUM_IN_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.TOTAL_SUM_IN_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TOTAL_SUM_IN_3' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.TOTAL_SUM_IN_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TOTAL_SUM_OUT_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.TOTAL_SUM_OUT_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TOTAL_SUM_OUT_1' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.TOTAL_SUM_OUT_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TOTAL_SUM_OUT_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.TOTAL_SUM_OUT_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TOTAL_SUM_OUT_2' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.TOTAL_SUM_OUT_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TOTAL_SUM_OUT_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.TOTAL_SUM_OUT_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TOTAL_SUM_OUT_3' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.TOTAL_SUM_OUT_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.UIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UID' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UID_LOGIN() As String
            Get
                Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.UID_LOGINColumn),String)
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.UID_LOGINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UID_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R3_PRINT_SELECT.UID_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UID_NAME' в таблице 'F664_4_R3_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R3_PRINT_SELECT.UID_NAMEColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Partial Public Class F664_4_R3_PRINT_SELECTRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As F664_4_R3_PRINT_SELECTRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As F664_4_R3_PRINT_SELECTRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As F664_4_R3_PRINT_SELECTRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    Partial Public Class F664_4_R1_PRINT_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of F664_4_R1_PRINT_SELECTRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "F664_4_R1_PRINT_SELECT"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property BANK_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANK_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property YEARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnYEAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MONTHColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMONTH
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_DECColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_DEC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NPPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNPP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KODOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKODOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KVAL_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVAL_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KVAL_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVAL_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KVAL_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVAL_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NAMEV_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMEV_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NAMEV_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMEV_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NAMEV_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMEV_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_IN_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IN_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_IN_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IN_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_IN_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IN_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_OUT_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_OUT_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_OUT_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_OUT_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_OUT_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_OUT_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TOTAL_SUM_IN_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_SUM_IN_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TOTAL_SUM_IN_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_SUM_IN_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TOTAL_SUM_IN_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_SUM_IN_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TOTAL_SUM_OUT_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_SUM_OUT_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TOTAL_SUM_OUT_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_SUM_OUT_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TOTAL_SUM_OUT_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnTOTAL_SUM_OUT_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property REST_BEGIN_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnREST_BEGIN_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property REST_BEGIN_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnREST_BEGIN_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property REST_BEGIN_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnREST_BEGIN_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property REST_END_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnREST_END_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property REST_END_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnREST_END_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property REST_END_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnREST_END_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UID_LOGINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID_LOGIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UID_NAMEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUID_NAME
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property cntR1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncntR1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property cntR2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncntR2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property cntR3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncntR3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property cntR4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncntR4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property cntR51Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncntR51
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property cntR52Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncntR52
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property cntR61Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncntR61
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property cntR62Column() As Global.System.Data.DataColumn
            Get
                Return Me.columncntR62
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As F664_4_R1_PRINT_SELECTRow
            Get
                Return CType(Me.Rows(index),F664_4_R1_PRINT_SELECTRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F664_4_R1_PRINT_SELECTRowChanging As F664_4_R1_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F664_4_R1_PRINT_SELECTRowChanged As F664_4_R1_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F664_4_R1_PRINT_SELECTRowDeleting As F664_4_R1_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F664_4_R1_PRINT_SELECTRowDeleted As F664_4_R1_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As F664_4_R1_PRINT_SELECTDataTable = CType(MyBase.Clone,F664_4_R1_PRINT_SELECTDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New F664_4_R1_PRINT_SELECTDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBANK_ID = MyBase.Columns("BANK_ID")
            Me.columnYEAR = MyBase.Columns("YEAR")
            Me.columnMONTH = MyBase.Columns("MONTH")
            Me.columnN_DEC = MyBase.Columns("N_DEC")
            Me.columnNPP = MyBase.Columns("NPP")
            Me.columnKODOP = MyBase.Columns("KODOP")
            Me.columnKVAL_1 = MyBase.Columns("KVAL_1")
            Me.columnKVAL_2 = MyBase.Columns("KVAL_2")
            Me.columnKVAL_3 = MyBase.Columns("KVAL_3")
            Me.columnNAMEV_1 = MyBase.Columns("NAMEV_1")
            Me.columnNAMEV_2 = MyBase.Columns("NAMEV_2")
            Me.columnNAMEV_3 = MyBase.Columns("NAMEV_3")
            Me.columnSUM_IN_1 = MyBase.Columns("SUM_IN_1")
            Me.columnSUM_IN_2 = MyBase.Columns("SUM_IN_2")
            Me.columnSUM_IN_3 = MyBase.Columns("SUM_IN_3")
            Me.columnSUM_OUT_1 = MyBase.Columns("SUM_OUT_1")
            Me.columnSUM_OUT_2 = MyBase.Columns("SUM_OUT_2")
            Me.columnSUM_OUT_3 = MyBase.Columns("SUM_OUT_3")
            Me.columnTOTAL_SUM_IN_1 = MyBase.Columns("TOTAL_SUM_IN_1")
            Me.columnTOTAL_SUM_IN_2 = MyBase.Columns("TOTAL_SUM_IN_2")
            Me.columnTOTAL_SUM_IN_3 = MyBase.Columns("TOTAL_SUM_IN_3")
            Me.columnTOTAL_SUM_OUT_1 = MyBase.Columns("TOTAL_SUM_OUT_1")
            Me.columnTOTAL_SUM_OUT_2 = MyBase.Columns("TOTAL_SUM_OUT_2")
            Me.columnTOTAL_SUM_OUT_3 = MyBase.Columns("TOTAL_SUM_OUT_3")
            Me.columnREST_BEGIN_1 = MyBase.Columns("REST_BEGIN_1")
            Me.columnREST_BEGIN_2 = MyBase.Columns("REST_BEGIN_2")
            Me.columnREST_BEGIN_3 = MyBase.Columns("REST_BEGIN_3")
            Me.columnREST_END_1 = MyBase.Columns("REST_END_1")
            Me.columnREST_END_2 = MyBase.Columns("REST_END_2")
            Me.columnREST_END_3 = MyBase.Columns("REST_END_3")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnUID_LOGIN = MyBase.Columns("UID_LOGIN")
            Me.columnUID_NAME = MyBase.Columns("UID_NAME")
            Me.columncntR1 = MyBase.Columns("cntR1")
            Me.columncntR2 = MyBase.Columns("cntR2")
            Me.columncntR3 = MyBase.Columns("cntR3")
            Me.columncntR4 = MyBase.Columns("cntR4")
            Me.columncntR51 = MyBase.Columns("cntR51")
            Me.columncntR52 = MyBase.Columns("cntR52")
            Me.columncntR61 = MyBase.Columns("cntR61")
            Me.columncntR62 = MyBase.Columns("cntR62")
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class F664_4_R1_PRINT_SELECTRow
        Inherits Global.System.Data.DataRow
        
        Private tableF664_4_R1_PRINT_SELECT As F664_4_R1_PRINT_SELECTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableF664_4_R1_PRINT_SELECT = CType(Me.Table,F664_4_R1_PRINT_SELECTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BANK_ID() As Integer
            Get
                Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.BANK_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.BANK_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property YEAR() As String
            Get
                Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.YEARColumn),String)
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.YEARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MONTH() As String
            Get
                Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.MONTHColumn),String)
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.MONTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_DEC() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.N_DECColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_DEC' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.N_DECColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NPP() As Integer
            Get
                Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.NPPColumn),Integer)
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.NPPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.KODOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODOP' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.KODOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KVAL_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.KVAL_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KVAL_1' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.KVAL_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KVAL_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.KVAL_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KVAL_2' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.KVAL_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KVAL_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.KVAL_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KVAL_3' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.KVAL_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEV_1() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.NAMEV_1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEV_1' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.NAMEV_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEV_2() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.NAMEV_2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEV_2' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.NAMEV_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEV_3() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.NAMEV_3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEV_3' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.NAMEV_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_IN_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.SUM_IN_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_IN_1' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.SUM_IN_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_IN_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.SUM_IN_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_IN_2' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.SUM_IN_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_IN_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.SUM_IN_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_IN_3' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.SUM_IN_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_OUT_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.SUM_OUT_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_OUT_1' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.SUM_OUT_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_OUT_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.SUM_OUT_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_OUT_2' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.SUM_OUT_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_OUT_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.SUM_OUT_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_OUT_3' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.SUM_OUT_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TOTAL_SUM_IN_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.TOTAL_SUM_IN_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TOTAL_SUM_IN_1' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.TOTAL_SUM_IN_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TOTAL_SUM_IN_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.TOTAL_SUM_IN_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TOTAL_SUM_IN_2' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.TOTAL_SUM_IN_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TOTAL_SUM_IN_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.TOTAL_SUM_IN_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TOTAL_SUM_IN_3' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.TOTAL_SUM_IN_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TOTAL_SUM_OUT_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.TOTAL_SUM_OUT_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TOTAL_SUM_OUT_1' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.TOTAL_SUM_OUT_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TOTAL_SUM_OUT_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.TOTAL_SUM_OUT_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TOTAL_SUM_OUT_2' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.TOTAL_SUM_OUT_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property TOTAL_SUM_OUT_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.TOTAL_SUM_OUT_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TOTAL_SUM_OUT_3' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.TOTAL_SUM_OUT_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property REST_BEGIN_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.REST_BEGIN_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'REST_BEGIN_1' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.REST_BEGIN_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property REST_BEGIN_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.REST_BEGIN_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'REST_BEGIN_2' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.REST_BEGIN_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property REST_BEGIN_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.REST_BEGIN_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'REST_BEGIN_3' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.REST_BEGIN_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property REST_END_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.REST_END_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'REST_END_1' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.REST_END_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property REST_END_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.REST_END_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'REST_END_2' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.REST_END_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property REST_END_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.REST_END_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'REST_END_3' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.REST_END_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.UIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UID' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UID_LOGIN() As String
            Get
                Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.UID_LOGINColumn),String)
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.UID_LOGINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UID_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.UID_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UID_NAME' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.UID_NAMEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property cntR1() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.cntR1Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'cntR1' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.cntR1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property cntR2() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.cntR2Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'cntR2' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.cntR2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property cntR3() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.cntR3Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'cntR3' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.cntR3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property cntR4() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.cntR4Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'cntR4' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.cntR4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property cntR51() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.cntR51Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'cntR51' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.cntR51Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property cntR52() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.cntR52Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'cntR52' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.cntR52Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property cntR61() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.cntR61Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'cntR61' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.cntR61Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property cntR62() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R1_PRINT_SELECT.cntR62Column),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'cntR62' в таблице 'F664_4_R1_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R1_PRINT_SELECT.cntR62Column) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Partial Public Class F664_4_R1_PRINT_SELECTRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As F664_4_R1_PRINT_SELECTRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As F664_4_R1_PRINT_SELECTRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As F664_4_R1_PRINT_SELECTRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    Partial Public Class F664_4_R2_PRINT_SELECTDataTable
        Inherits Global.System.Data.TypedTableBase(Of F664_4_R2_PRINT_SELECTRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F664_4_R2_PRINT_SELECTRowDeleting As F664_4_R2_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event F664_4_R2_PRINT_SELECTRowDeleted As F664_4_R2_PRINT_SELECTRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As F664_4_R2_PRINT_SELECTDataTable = CType(MyBase.Clone,F664_4_R2_PRINT_SELECTDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New F664_4_R2_PRINT_SELECTDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBANK_ID = MyBase.Columns("BANK_ID")
            Me.columnYEAR = MyBase.Columns("YEAR")
            Me.columnMONTH = MyBase.Columns("MONTH")
            Me.columnN_DEC = MyBase.Columns("N_DEC")
            Me.columnKSTR = MyBase.Columns("KSTR")
            Me.columnKVAL = MyBase.Columns("KVAL")
            Me.columnNAMES = MyBase.Columns("NAMES")
            Me.columnKODOP = MyBase.Columns("KODOP")
            Me.columnSUM_IN = MyBase.Columns("SUM_IN")
            Me.columnSUM_OUT = MyBase.Columns("SUM_OUT")
            Me.columnUID = MyBase.Columns("UID")
            Me.columnUID_LOGIN = MyBase.Columns("UID_LOGIN")
            Me.columnUID_NAME = MyBase.Columns("UID_NAME")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnBANK_ID = New Global.System.Data.DataColumn("BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANK_ID)
            Me.columnYEAR = New Global.System.Data.DataColumn("YEAR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnYEAR)
            Me.columnMONTH = New Global.System.Data.DataColumn("MONTH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMONTH)
            Me.columnN_DEC = New Global.System.Data.DataColumn("N_DEC", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_DEC)
            Me.columnKSTR = New Global.System.Data.DataColumn("KSTR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKSTR)
            Me.columnKVAL = New Global.System.Data.DataColumn("KVAL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKVAL)
            Me.columnNAMES = New Global.System.Data.DataColumn("NAMES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMES)
            Me.columnKODOP = New Global.System.Data.DataColumn("KODOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODOP)
            Me.columnSUM_IN = New Global.System.Data.DataColumn("SUM_IN", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_IN)
            Me.columnSUM_OUT = New Global.System.Data.DataColumn("SUM_OUT", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUM_OUT)
            Me.columnUID = New Global.System.Data.DataColumn("UID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID)
            Me.columnUID_LOGIN = New Global.System.Data.DataColumn("UID_LOGIN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID_LOGIN)
            Me.columnUID_NAME = New Global.System.Data.DataColumn("UID_NAME", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUID_NAME)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New F664_4_R2_PRINT_SELECTRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(F664_4_R2_PRINT_SELECTRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent F664_4_R2_PRINT_SELECTRowChanged(Me, New F664_4_R2_PRINT_SELECTRowChangeEvent(CType(e.Row,F664_4_R2_PRINT_SELECTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent F664_4_R2_PRINT_SELECTRowChanging(Me, New F664_4_R2_PRINT_SELECTRowChangeEvent(CType(e.Row,F664_4_R2_PRINT_SELECTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent F664_4_R2_PRINT_SELECTRowDeleted(Me, New F664_4_R2_PRINT_SELECTRowChangeEvent(CType(e.Row,F664_4_R2_PRINT_SELECTRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent F664_4_R2_PRINT_SELECTRowDeleting(Me, New F664_4_R2_PRINT_SELECTRowChangeEvent(CType(e.Row,F664_4_R2_PRINT_SELECTRow), e.Action))
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class F664_4_R2_PRINT_SELECTRow
        Inherits Global.System.Data.DataRow
        
        Private tableF664_4_R2_PRINT_SELECT As F664_4_R2_PRINT_SELECTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableF664_4_R2_PRINT_SELECT = CType(Me.Table,F664_4_R2_PRINT_SELECTDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property BANK_ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R2_PRINT_SELECT.BANK_IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'BANK_ID' в таблице 'F664_4_R2_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R2_PRINT_SELECT.BANK_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property YEAR() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R2_PRINT_SELECT.YEARColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'YEAR' в таблице 'F664_4_R2_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R2_PRINT_SELECT.YEARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property MONTH() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R2_PRINT_SELECT.MONTHColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MONTH' в таблице 'F664_4_R2_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R2_PRINT_SELECT.MONTHColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_DEC() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R2_PRINT_SELECT.N_DECColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_DEC' в таблице 'F664_4_R2_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R2_PRINT_SELECT.N_DECColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KSTR() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R2_PRINT_SELECT.KSTRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KSTR' в таблице 'F664_4_R2_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R2_PRINT_SELECT.KSTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KVAL() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R2_PRINT_SELECT.KVALColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KVAL' в таблице 'F664_4_R2_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R2_PRINT_SELECT.KVALColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMES() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R2_PRINT_SELECT.NAMESColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMES' в таблице 'F664_4_R2_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R2_PRINT_SELECT.NAMESColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KODOP() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R2_PRINT_SELECT.KODOPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KODOP' в таблице 'F664_4_R2_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R2_PRINT_SELECT.KODOPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_IN() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R2_PRINT_SELECT.SUM_INColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_IN' в таблице 'F664_4_R2_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R2_PRINT_SELECT.SUM_INColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_OUT() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R2_PRINT_SELECT.SUM_OUTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_OUT' в таблице 'F664_4_R2_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R2_PRINT_SELECT.SUM_OUTColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R2_PRINT_SELECT.UIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UID' в таблице 'F664_4_R2_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R2_PRINT_SELECT.UIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UID_LOGIN() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R2_PRINT_SELECT.UID_LOGINColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UID_LOGIN' в таблице 'F664_4_R2_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R2_PRINT_SELECT.UID_LOGINColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property UID_NAME() As String
            Get
                Try 
                    Return CType(Me(Me.tableF664_4_R2_PRINT_SELECT.UID_NAMEColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UID_NAME' в таблице 'F664_4_R2_PRINT_SELECT' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableF664_4_R2_PRINT_SELECT.UID_NAMEColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Partial Public Class F664_4_R2_PRINT_SELECTRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As F664_4_R2_PRINT_SELECTRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As F664_4_R2_PRINT_SELECTRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As F664_4_R2_PRINT_SELECTRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
