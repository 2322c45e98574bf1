Partial Public Class MOTCH_181I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class F665_3_R1_PRINT_SELECTRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1082_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1082_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1082_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1082_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1082_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1082_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1082_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1082_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1083_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1083_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1083_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1083_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1083_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1083_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1083_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1083_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1083_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1083_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1083_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1083_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1083_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1083_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1083_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1083_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1083_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1083_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1083_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1083_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1083_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1083_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1083_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1083_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1090_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1090_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1090_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1090_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1090_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1090_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1090_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1090_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1090_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1090_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1090_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1090_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1090_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1090_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1090_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1090_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1090_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1090_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1090_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1090_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1090_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1090_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1090_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1090_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1100_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1100_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1100_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1100_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1100_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1100_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1100_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1100_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1100_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1100_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1100_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1100_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1100_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1100_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1100_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1100_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1100_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1100_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1100_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1100_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1100_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1100_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1100_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1100_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1110_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1110_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1110_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1110_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1110_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1110_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1110_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1110_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1110_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1110_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1110_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1110_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1110_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1110_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1110_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1110_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1110_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1110_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1110_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1110_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1110_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1110_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1110_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1110_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1120_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1120_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1120_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1120_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1120_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1120_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1120_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1120_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1120_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1120_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1120_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1120_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1120_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1120_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1120_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1120_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1120_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1120_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1120_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1120_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1120_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1120_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1120_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1120_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1130_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1130_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1130_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1130_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1130_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1130_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1130_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1130_2Column) = value
            End Set
        End Property
        
    End Class
    
End Class
