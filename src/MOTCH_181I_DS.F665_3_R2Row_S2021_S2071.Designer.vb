Option Strict Off
Option Explicit On

Partial Public Class MOTCH_181I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class F665_3_R2_PRINT_SELECTRow
        Inherits Global.System.Data.DataRow
        
        Private tableF665_3_R2_PRINT_SELECT As F665_3_R2_PRINT_SELECTDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2021_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2021_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2021_5' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2021_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2021_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2021_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2021_6' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2021_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2030_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2030_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2030_1' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2030_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2030_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2030_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2030_2' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2030_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2030_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2030_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2030_3' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2030_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2030_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2030_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2030_4' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2030_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2030_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2030_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2030_5' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2030_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2030_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2030_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2030_6' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2030_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2040_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2040_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2040_1' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2040_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2040_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2040_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2040_2' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2040_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2040_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2040_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2040_3' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2040_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2040_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2040_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2040_4' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2040_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2040_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2040_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2040_5' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2040_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2040_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2040_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2040_6' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2040_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2050_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2050_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2050_1' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2050_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2050_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2050_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2050_2' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2050_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2050_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2050_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2050_3' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2050_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2050_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2050_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2050_4' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2050_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2050_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2050_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2050_5' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2050_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2050_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2050_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2050_6' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2050_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2060_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2060_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2060_1' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2060_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2060_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2060_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2060_2' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2060_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2060_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2060_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2060_3' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2060_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2060_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2060_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2060_4' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2060_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2060_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2060_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2060_5' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2060_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2060_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2060_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2060_6' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2060_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2070_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2070_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2070_1' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2070_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2070_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2070_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2070_2' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2070_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2070_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2070_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2070_3' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2070_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2070_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2070_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2070_4' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2070_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2070_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2070_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2070_5' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2070_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2070_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2070_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2070_6' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2070_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2071_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2071_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2071_1' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2071_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2071_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R2_PRINT_SELECT.S2071_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S2071_2' в таблице 'F665_3_R2_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R2_PRINT_SELECT.S2071_2Column) = value
            End Set
        End Property
        
    End Class
    
End Class
