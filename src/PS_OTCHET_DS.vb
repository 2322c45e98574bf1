' Gives typed access to the columns of rows in the OTCHET_PS table of a DataSet-derived class.
' Each property reads or writes one cell of the current DataRow, using the column object held by
' the row's table. Reads convert the stored Object with CType to String, Date, Integer or Decimal.
' Most getters catch the InvalidCastException raised when a cell holds DBNull and rethrow it as a
' StrongTypingException, whose Russian message names the column and the table. PRIZ_138 and
' U_ISB_ID read without that wrapping, and setters pass values straight to the DataRow indexer.
Partial Class PS_OTCHET_DS
    Inherits DataSet

    Partial Public Class OTCHET_PSRow
        Inherits DataRow

		''' <summary>
		''' Gets or sets column F2_R9_1_1 as a String. It shows the pattern repeated below: index
		''' the row by column object, cast the result, and rethrow a failed cast as
		''' StrongTypingException.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property F2_R9_1_1() As String
			Get
				' The Try is there only for the cast, because CType of DBNull.Value to String
				' raises InvalidCastException rather than returning Nothing.
				Try 
					Return CType(Me(Me.tableOTCHET_PS.F2_R9_1_1Column),String)
				Catch e As Global.System.InvalidCastException
					' The message says the value of column F2_R9_1_1 in table OTCHET_PS is DBNull.
					' The caught InvalidCastException is kept as the inner exception.
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R9_1_1' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				' The assignment goes through the DataRow indexer, which converts the value to the
				' column's DataType and records the change in the row's versions. A value that
				' cannot be converted fails inside the indexer, not in this setter.
				Me(Me.tableOTCHET_PS.F2_R9_1_1Column) = value
			End Set
		End Property
        
		''' <summary>
		''' Same guarded String pattern as F2_R9_1_1, for a separate column; setting one never
		''' touches the other.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property F2_R9_1_2() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.F2_R9_1_2Column),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R9_1_2' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.F2_R9_1_2Column) = value
			End Set
		End Property
        
		''' <summary>
		''' D_OFORM_PEREVOD is a Date, a value type, so the getter cannot return Nothing for an
		''' empty cell. Callers must test the cell with the row's IsNull before reading, or catch
		''' StrongTypingException.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property D_OFORM_PEREVOD() As Date
			Get
				Try 
					' CType on an Object holding DBNull.Value fails with InvalidCastException,
					' which the Catch turns into the typed exception.
					Return CType(Me(Me.tableOTCHET_PS.D_OFORM_PEREVODColumn),Date)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_OFORM_PEREVOD' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.D_OFORM_PEREVODColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' F1_VBK_R7_2_1_PRIZ is returned exactly as the row holds it, with no trimming or
		''' validation in the getter.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property F1_VBK_R7_2_1_PRIZ() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.F1_VBK_R7_2_1_PRIZColumn),String)
				Catch e As Global.System.InvalidCastException
					' The message literal is split with & _ only for line length; both pieces join
					' into one message naming this column and table.
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_VBK_R7_2_1_PRIZ' в таблице 'OTCHET_PS' равно DB"& _ 
							"Null.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.F1_VBK_R7_2_1_PRIZColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' F1_VBK_R7_2_2_DAYS reads as Integer. As with every non-String property here, an empty
		''' cell surfaces only as an exception, never as a default such as 0.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property F1_VBK_R7_2_2_DAYS() As Integer
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.F1_VBK_R7_2_2_DAYSColumn),Integer)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_VBK_R7_2_2_DAYS' в таблице 'OTCHET_PS' равно DBN"& _ 
							"ull.", e)
				End Try
			End Get
			Set
				' The setter writes a boxed Integer. Whether it suits the column's declared type
				' is checked by the DataRow indexer, not here.
				Me(Me.tableOTCHET_PS.F1_VBK_R7_2_2_DAYSColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' NAMEB_OFORM uses the same guarded String pattern. Assigning it replaces the current
		''' value, while the DataRow keeps the original version until its changes are accepted.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property NAMEB_OFORM() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.NAMEB_OFORMColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEB_OFORM' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.NAMEB_OFORMColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' PRIZ_138 has no Try around its cast, so a DBNull cell raises a plain
		''' InvalidCastException instead of the StrongTypingException the neighbouring getters
		''' throw. A Catch for StrongTypingException alone does not catch it.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property PRIZ_138() As String
			Get
				' The cast result is returned directly; nothing defaults or converts the value
				' beforehand.
				Return CType(Me(Me.tableOTCHET_PS.PRIZ_138Column),String)
			End Get
			Set
				Me(Me.tableOTCHET_PS.PRIZ_138Column) = value
			End Set
		End Property
        
		''' <summary>
		''' N_RAZR, D_RAZR, VALK_RAZR, SUMK_RAZR and D_END_RAZR are separate columns with
		''' independent accessors. No property checks one against another, for example D_END_RAZR
		''' against D_RAZR.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property N_RAZR() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.N_RAZRColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'N_RAZR' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.N_RAZRColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' D_RAZR reads as Date and throws StrongTypingException on an empty cell, since Date has
		''' no null value to return.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property D_RAZR() As Date
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.D_RAZRColumn),Date)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_RAZR' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.D_RAZRColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' VALK_RAZR is a String column read with the same DBNull guard.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property VALK_RAZR() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.VALK_RAZRColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VALK_RAZR' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.VALK_RAZRColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' SUMK_RAZR is the only Decimal property here. Decimal keeps exact base-10 digits, so
		''' amounts come back without binary floating-point rounding.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property SUMK_RAZR() As Decimal
			Get
				Try 
					' An empty SUMK_RAZR cell raises StrongTypingException rather than reading as
					' zero. A total over many rows must therefore check each cell with IsNull, or
					' catch the exception.
					Return CType(Me(Me.tableOTCHET_PS.SUMK_RAZRColumn),Decimal)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUMK_RAZR' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.SUMK_RAZRColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' D_END_RAZR reads as Date, with the same DBNull-to-StrongTypingException translation.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property D_END_RAZR() As Date
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.D_END_RAZRColumn),Date)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_END_RAZR' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.D_END_RAZRColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' SRC_LOAD returns the stored String unchanged and throws StrongTypingException when the
		''' cell is DBNull.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property SRC_LOAD() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.SRC_LOADColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SRC_LOAD' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.SRC_LOADColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' PRIZ_NOT_USE is an ordinary String accessor; nothing in this class reads it to decide
		''' anything.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property PRIZ_NOT_USE() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.PRIZ_NOT_USEColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIZ_NOT_USE' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.PRIZ_NOT_USEColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' D_PRED_PROJECT_DOG and D_PRED_SIGNED_DOG are independent Date columns, and their
		''' accessors impose no order between the two dates.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property D_PRED_PROJECT_DOG() As Date
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.D_PRED_PROJECT_DOGColumn),Date)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_PROJECT_DOG' в таблице 'OTCHET_PS' равно DBNu"& _ 
							"ll.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.D_PRED_PROJECT_DOGColumn) = value
			End Set
		End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property D_PRED_SIGNED_DOG() As Date
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.D_PRED_SIGNED_DOGColumn),Date)
				Catch e As Global.System.InvalidCastException
					' Same split-literal message as above, naming D_PRED_SIGNED_DOG.
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED_SIGNED_DOG' в таблице 'OTCHET_PS' равно DBNu"& _ 
							"ll.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.D_PRED_SIGNED_DOGColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' TYPE_LOAD reads as Integer; an empty cell throws instead of returning a default.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property TYPE_LOAD() As Integer
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.TYPE_LOADColumn),Integer)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE_LOAD' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.TYPE_LOADColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' U_ISB_ID, like PRIZ_138, uses a bare cast with no Try, so DBNull surfaces directly as
		''' InvalidCastException.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property U_ISB_ID() As String
			Get
				Return CType(Me(Me.tableOTCHET_PS.U_ISB_IDColumn),String)
			End Get
			Set
				Me(Me.tableOTCHET_PS.U_ISB_IDColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' PR_SALDO is read and written as a String, with the standard DBNull guard on read.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property PR_SALDO() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.PR_SALDOColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_SALDO' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.PR_SALDOColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' The properties from P_NAMER through P_DOCUMENT_DATE each map one column. All are Strings
		''' except P_DGR and P_DOCUMENT_DATE, which are Dates, and every one of them wraps a failed
		''' cast in StrongTypingException.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_NAMER() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_NAMERColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_NAMER' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_NAMERColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' P_SUB follows the same guarded String pattern.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_SUB() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_SUBColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_SUB' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_SUBColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' P_REGION, P_CITY and P_PUNKT are separate String cells; no accessor combines them or
		''' fills one from another.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_REGION() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_REGIONColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_REGION' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_REGIONColumn) = value
			End Set
		End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_CITY() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_CITYColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_CITY' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_CITYColumn) = value
			End Set
		End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_PUNKT() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_PUNKTColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_PUNKT' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_PUNKTColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' P_STREET, P_HOUSE, P_KORPUS and P_OFFICE are each read and set on their own. Building a
		''' full address from them is left to the caller.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_STREET() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_STREETColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_STREET' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_STREETColumn) = value
			End Set
		End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_HOUSE() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_HOUSEColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_HOUSE' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_HOUSEColumn) = value
			End Set
		End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_KORPUS() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_KORPUSColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_KORPUS' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_KORPUSColumn) = value
			End Set
		End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_OFFICE() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_OFFICEColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_OFFICE' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_OFFICEColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' P_OGRN, P_INN and P_KPP are Strings, and the accessors apply no format or length check;
		''' whatever the row holds is returned unchanged.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_OGRN() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_OGRNColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_OGRN' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_OGRNColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' P_DGR is one of the two Dates among the P_ columns, so an empty cell here can only
		''' throw.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_DGR() As Date
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_DGRColumn),Date)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_DGR' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_DGRColumn) = value
			End Set
		End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_INN() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_INNColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_INN' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_INNColumn) = value
			End Set
		End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_KPP() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_KPPColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_KPP' в таблице 'OTCHET_PS' равно DBNull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_KPPColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' P_DOCUMENT_NUMBER and P_DOCUMENT_DATE sit in separate cells, and setting one leaves the
		''' other as it was.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_DOCUMENT_NUMBER() As String
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_DOCUMENT_NUMBERColumn),String)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_DOCUMENT_NUMBER' в таблице 'OTCHET_PS' равно DBN"& _ 
							"ull.", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_DOCUMENT_NUMBERColumn) = value
			End Set
		End Property
        
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property P_DOCUMENT_DATE() As Date
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.P_DOCUMENT_DATEColumn),Date)
				Catch e As Global.System.InvalidCastException
					' The split literal rebuilds the usual DBNull message for P_DOCUMENT_DATE.
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'P_DOCUMENT_DATE' в таблице 'OTCHET_PS' равно DBNull"& _ 
							".", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.P_DOCUMENT_DATEColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' F1_7_2_KOD_DAYS reads as Integer, with an empty cell raising StrongTypingException.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property F1_7_2_KOD_DAYS() As Integer
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.F1_7_2_KOD_DAYSColumn),Integer)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_7_2_KOD_DAYS' в таблице 'OTCHET_PS' равно DBNull."& _ 
							"", e)
				End Try
			End Get
			Set
				Me(Me.tableOTCHET_PS.F1_7_2_KOD_DAYSColumn) = value
			End Set
		End Property
        
		''' <summary>
		''' MIGRATE_NOMER_IZM reads as Integer, guarded the same way as the other Integer columns.
		''' </summary>
		<Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
		Public Property MIGRATE_NOMER_IZM() As Integer
			Get
				Try 
					Return CType(Me(Me.tableOTCHET_PS.MIGRATE_NOMER_IZMColumn),Integer)
				Catch e As Global.System.InvalidCastException
					Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MIGRATE_NOMER_IZM' в таблице 'OTCHET_PS' равно DBNu"& _ 
							"ll.", e)
				End Try
			End Get
			Set
				' Each setter here writes only its own column. Unless the caller brackets several
				' assignments with the row's BeginEdit and EndEdit, each assignment is applied to
				' the row on its own.
				Me(Me.tableOTCHET_PS.MIGRATE_NOMER_IZMColumn) = value
			End Set
		End Property
        
    End Class

    
End Class
