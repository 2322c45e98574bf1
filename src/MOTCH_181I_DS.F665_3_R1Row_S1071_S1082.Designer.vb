Partial Public Class MOTCH_181I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class F665_3_R1_PRINT_SELECTRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1071_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1071_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1071_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1071_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1071_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1071_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1071_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1071_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1071_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1071_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1071_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1071_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1071_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1071_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1071_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1071_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1071_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1071_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1071_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1071_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1071_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1071_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1071_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1071_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1072_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1072_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1072_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1072_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1072_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1072_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1072_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1072_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1072_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1072_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1072_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1072_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1072_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1072_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1072_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1072_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1072_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1072_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1072_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1072_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1072_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1072_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1072_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1072_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1073_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1073_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1073_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1073_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1073_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1073_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1073_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1073_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1073_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1073_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1073_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1073_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1073_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1073_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1073_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1073_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1073_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1073_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1073_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1073_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1073_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1073_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1073_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1073_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1080_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1080_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1080_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1080_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1080_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1080_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1080_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1080_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1080_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1080_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1080_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1080_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1080_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1080_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1080_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1080_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1080_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1080_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1080_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1080_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1080_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1080_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1080_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1080_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1081_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1081_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1081_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1081_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1081_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1081_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1081_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1081_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1081_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1081_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1081_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1081_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1081_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1081_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1081_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1081_4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1081_5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1081_5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1081_5' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1081_5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1081_6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1081_6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1081_6' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1081_6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1082_1() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1082_1Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1082_1' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1082_1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1082_2() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1082_2Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1082_2' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1082_2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1082_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1082_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1082_3' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1082_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1082_4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableF665_3_R1_PRINT_SELECT.S1082_4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'S1082_4' в таблице 'F665_3_R1_PRINT_SELECT' равно DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableF665_3_R1_PRINT_SELECT.S1082_4Column) = value
            End Set
        End Property
        
    End Class
    
End Class
