Option Strict Off
Option Explicit On

Partial Public Class MOTCH_181I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class F665_3_R1_PRINT_SELECTRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1021_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1021_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1021_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1021_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1021_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1021_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1021_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1021_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1021_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1021_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1021_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1021_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1021_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1021_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1021_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1021_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1030_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1030_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1030_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1030_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1030_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1030_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1030_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1030_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1030_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1030_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1030_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1030_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1030_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1030_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1030_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1030_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1030_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1030_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1030_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1030_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1030_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1030_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1030_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1030_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1040_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1040_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1040_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1040_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1040_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1040_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1040_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1040_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1040_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1040_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1040_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1040_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1040_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1040_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1040_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1040_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1040_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1040_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1040_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1040_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1040_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1040_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1040_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1040_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1050_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1050_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1050_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1050_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1050_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1050_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1050_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1050_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1050_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1050_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1050_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1050_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1050_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1050_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1050_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1050_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1050_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1050_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1050_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1050_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1050_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1050_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1050_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1050_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1060_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1060_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1060_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1060_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1060_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1060_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1060_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1060_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1060_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1060_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1060_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1060_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1060_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1060_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1060_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1060_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1060_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1060_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1060_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1060_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1060_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1060_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1060_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1060_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1070_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1070_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1070_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1070_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1070_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1070_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1070_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1070_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1070_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1070_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1070_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1070_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1070_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1070_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1070_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1070_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1070_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1070_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1070_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1070_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1070_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1070_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1070_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1070_6Column) = value
            End Set
        End Property
        
    End Class
    
End Class
