Option Strict Off
Option Explicit On

Partial Public Class MOTCH_181I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class F665_3_R2_PRINT_SELECTRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2071_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2071_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2071_3' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2071_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2071_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2071_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2071_4' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2071_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2071_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2071_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2071_5' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2071_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2071_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2071_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2071_6' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2071_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2072_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2072_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2072_1' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2072_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2072_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2072_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2072_2' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2072_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2072_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2072_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2072_3' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2072_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2072_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2072_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2072_4' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2072_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2072_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2072_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2072_5' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2072_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2072_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2072_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2072_6' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2072_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2073_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2073_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2073_1' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2073_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2073_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2073_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2073_2' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2073_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2073_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2073_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2073_3' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2073_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2073_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2073_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2073_4' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2073_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2073_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2073_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2073_5' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2073_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2073_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2073_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2073_6' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2073_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2080_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2080_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2080_1' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2080_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2080_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2080_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2080_2' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2080_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2080_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2080_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2080_3' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2080_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2080_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2080_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2080_4' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2080_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2080_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2080_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2080_5' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2080_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2080_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2080_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2080_6' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2080_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2090_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2090_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2090_1' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2090_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2090_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2090_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2090_2' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2090_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2090_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2090_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2090_3' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2090_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2090_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2090_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2090_4' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2090_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2090_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2090_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2090_5' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2090_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2090_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2090_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2090_6' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2090_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2100_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2100_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2100_1' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2100_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2100_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2100_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2100_2' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2100_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2100_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2100_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2100_3' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2100_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2100_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2100_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2100_4' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2100_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2100_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2100_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2100_5' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2100_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2100_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2100_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2100_6' в таблице 'F665_3_R2_PRINT_SELECT' равно DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2100_6Column) = value
            End Set
        End Property
        
    End Class
    
End Class
