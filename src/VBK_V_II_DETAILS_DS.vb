' Exposes each column of one PS_SELECT_BY_ID row as a typed property, reading and writing the
' DataRow indexer through the column objects held by the row's table reference,
' tablePS_SELECT_BY_ID. Each getter converts the boxed cell with CType. Most getters wrap the
' InvalidCastException that a DBNull cell causes in a StrongTypingException naming the column, but
' DOG_ID, DOG_NPP, N_KONTR and D_KONTR let the raw cast error escape. Setters assign straight into
' the row, so DataRow change tracking, column events and type checks run on every write. Before
' reading a column that may be empty, test it with DataRow.IsNull, because no getter returns a
' default.
Option Strict Off
Option Explicit On

Partial Public Class VBK_V_II_DETAILS_DS
    Inherits Global.System.Data.DataSet

    Partial Public Class PS_SELECT_BY_IDRow
        Inherits Global.System.Data.DataRow

        ''' <summary>
        ''' CITY shows the pattern that every wrapped String column below repeats: the getter
        ''' returns the stored text or throws, never Nothing, and the setter overwrites the value in
        ''' place. DebuggerNonUserCode makes the debugger step over these accessors when Just My
        ''' Code is on, so a break lands in the caller.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property CITY() As String
            Get
                ' The Try covers only the conversion. An exception raised by the indexer itself is
                ' not an InvalidCastException and passes out unchanged. For example, reading a
                ' deleted row throws DeletedRowInaccessibleException.
                Try
                    ' Indexing by the DataColumn object skips a name lookup. It reads the row's
                    ' default version: the proposed value while the row is inside BeginEdit, and
                    ' the current value otherwise. CType on a DBNull cell raises
                    ' InvalidCastException, which is the case the Catch handles.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.CITYColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' The original cast error is kept as InnerException, so a handler can still
                    ' see which conversion failed. The Russian message says the value for column
                    ' CITY in table PS_SELECT_BY_ID is DBNull. Each wrapped getter repeats this
                    ' text with its own column name, so a new property must put that name in both
                    ' the indexer and the message.
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'CITY' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Assigning through the indexer fires ColumnChanging and ColumnChanged and marks
                ' an Unchanged row as Modified. The column may coerce or reject the value: a
                ' read-only column throws ReadOnlyException, and text over a MaxLength set on the
                ' column throws ArgumentException.
                Me(Me.tablePS_SELECT_BY_ID.CITYColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' PUNKT behaves exactly like CITY, as do STREET, HOUSE, KORPUS and OFFICE after it. Text
        ''' joined from several of these needs a DBNull check on each column, because one empty part
        ''' makes its getter throw rather than yield an empty string.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property PUNKT() As String
            Get
                Try
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.PUNKTColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PUNKT' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.PUNKTColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property STREET() As String
            Get
                Try
                    ' The text comes back exactly as stored, with no trimming or checking.
                    ' Surrounding spaces survive, and an empty string is a real value, distinct
                    ' from DBNull.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.STREETColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'STREET' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.STREETColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property HOUSE() As String
            Get
                Try
                    ' A non-null HOUSE such as "12A" is returned as the same string. Only the
                    ' DBNull case reaches the Catch below.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.HOUSEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'HOUSE' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.HOUSEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property KORPUS() As String
            Get
                Try
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.KORPUSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KORPUS' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writing an empty string stores a non-null value; it does not restore the DBNull
                ' state. After KORPUS = "", IsNull on this column returns False and the getter
                ' returns "".
                Me(Me.tablePS_SELECT_BY_ID.KORPUSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property OFFICE() As String
            Get
                Try
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.OFFICEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'OFFICE' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' OFFICE is overwritten on every assignment, even when the new text equals the
                ' old. The change events still fire and the row state still moves to Modified.
                Me(Me.tablePS_SELECT_BY_ID.OFFICEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property VID_USLUG() As String
            Get
                Try
                    ' VID_USLUG is read the same way as the other String columns. CType on a
                    ' stored String only unboxes the reference, so no formatting is applied.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.VID_USLUGColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VID_USLUG' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.VID_USLUGColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property MIGRATE_SURROGAT_P() As String
            Get
                Try
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.MIGRATE_SURROGAT_PColumn), String)
                Catch e As Global.System.InvalidCastException
                    ' The message literal is split with & only for line length. Once joined, it
                    ' has the same form as the single-line messages of the other getters.
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MIGRATE_SURROGAT_P' в таблице 'PS_SELECT_BY_ID' равно " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.MIGRATE_SURROGAT_PColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property MIGRATE_SURROGAT_K() As String
            Get
                Try
                    ' MIGRATE_SURROGAT_K is read independently of MIGRATE_SURROGAT_P. Either may
                    ' be DBNull while the other holds text, so each needs its own null test.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.MIGRATE_SURROGAT_KColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MIGRATE_SURROGAT_K' в таблице 'PS_SELECT_BY_ID' равно " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.MIGRATE_SURROGAT_KColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' UNI_ID is a Guid, a value type. Its getter can only return a real Guid or throw, and its
        ''' setter can never write DBNull. To clear the cell, assign DBNull.Value through the row
        ''' indexer directly.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property UNI_ID() As Global.System.Guid
            Get
                Try
                    ' CType unboxes the Guid stored in the cell. The returned Guid is a copy, so
                    ' changing it does not touch the row.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.UNI_IDColumn), Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UNI_ID' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Global.System.Guid)
                Me(Me.tablePS_SELECT_BY_ID.UNI_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property EVENTKOR() As String
            Get
                Try
                    ' EVENTKOR follows the same wrapped String pattern. A caller comparing it with
                    ' a constant must first rule out DBNull, or the comparison never runs because
                    ' the getter throws.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.EVENTKORColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'EVENTKOR' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.EVENTKORColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' Date columns come back as System.DateTime with the time of day and Kind that were
        ''' stored. The getter adds no conversion, so 23:59 written on a day reads back as 23:59 on
        ''' that same day.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D_CLOSE_DR() As Date
            Get
                Try
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.D_CLOSE_DRColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_CLOSE_DR' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePS_SELECT_BY_ID.D_CLOSE_DRColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property SALDO_SUMK_DR() As Decimal
            Get
                Try
                    ' If the column stores Decimal, the boxed value is returned unchanged, scale
                    ' included: 100.50 written reads back as 100.50, not 100.5.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.SALDO_SUMK_DRColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SALDO_SUMK_DR' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tablePS_SELECT_BY_ID.SALDO_SUMK_DRColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property SALDO_VALK_DR() As String
            Get
                Try
                    ' SALDO_VALK_DR is wrapped separately from SALDO_SUMK_DR. Either cell may be
                    ' DBNull while the other holds a value, so reading both needs two null tests.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.SALDO_VALK_DRColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SALDO_VALK_DR' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.SALDO_VALK_DRColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D_PRED() As Date
            Get
                Try
                    ' D_PRED has no fallback date for an empty cell. The getter throws rather than
                    ' returning Date.MinValue, so comparing with MinValue cannot detect emptiness.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.D_PREDColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_PRED' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePS_SELECT_BY_ID.D_PREDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D_UNLOAD_SELNEZO() As Date
            Get
                Try
                    ' A null D_UNLOAD_SELNEZO throws on read, so "not yet unloaded" must be detected
                    ' by a DBNull test, not by comparing dates.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.D_UNLOAD_SELNEZOColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UNLOAD_SELNEZO' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                ' Assigning a Date fills the cell. No property path returns it to the empty state
                ' that the DBNull test described above relies on.
                Me(Me.tablePS_SELECT_BY_ID.D_UNLOAD_SELNEZOColumn) = value
            End Set
        End Property

        ''' <summary>
        ''' DOG_ID has no Try, so a DBNull cell surfaces as a plain InvalidCastException rather than
        ''' a StrongTypingException. Code that catches only StrongTypingException to detect empty
        ''' cells will miss this column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property DOG_ID() As Integer
            Get
                ' A stored Integer is simply unboxed: 12345 written by the setter reads back as
                ' 12345.
                Return CType(Me(Me.tablePS_SELECT_BY_ID.DOG_IDColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePS_SELECT_BY_ID.DOG_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property DOG_NPP() As Integer
            Get
                ' DOG_NPP reads the same unwrapped way as DOG_ID. The two are fetched separately,
                ' and neither accessor checks the other.
                Return CType(Me(Me.tablePS_SELECT_BY_ID.DOG_NPPColumn), Integer)
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePS_SELECT_BY_ID.DOG_NPPColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property F2_R62_G3_DATE___F2_R8_3_G3_DATE() As Date
            Get
                Try
                    ' The property keeps the column name exactly, triple underscore included, and
                    ' the indexer uses the column object with that same name. Renaming must keep
                    ' them matched.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F2_R62_G3_DATE___F2_R8_3_G3_DATEColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R62_G3_DATE___F2_R8_3_G3_DATE' в таблице 'PS_SELECT_BY_ID'" & _
                            " равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePS_SELECT_BY_ID.F2_R62_G3_DATE___F2_R8_3_G3_DATEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property PR_CLOSE() As String
            Get
                Try
                    ' PR_CLOSE is returned as stored text. Any meaning given to particular values
                    ' is decided by callers, not here.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.PR_CLOSEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_CLOSE' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.PR_CLOSEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D_REC_SEND_FTS() As Date
            Get
                Try
                    ' D_REC_SEND_FTS and PRIM_REC_SEND_FTS are independent columns. Setting one
                    ' leaves the other untouched, including its DBNull state.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.D_REC_SEND_FTSColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_REC_SEND_FTS' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePS_SELECT_BY_ID.D_REC_SEND_FTSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property PRIM_REC_SEND_FTS() As String
            Get
                Try
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.PRIM_REC_SEND_FTSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_REC_SEND_FTS' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.PRIM_REC_SEND_FTSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property TYPE_DOC_PRED() As String
            Get
                Try
                    ' TYPE_DOC_PRED is paired in name with DATE_DOC_PRED, but each property reads
                    ' only its own column and fails on its own DBNull.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.TYPE_DOC_PREDColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE_DOC_PRED' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.TYPE_DOC_PREDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property DATE_DOC_PRED() As Date
            Get
                Try
                    ' Like the other Date getters, this one returns the full stored DateTime. Code
                    ' that needs only the date part must strip the time itself.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.DATE_DOC_PREDColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DATE_DOC_PRED' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePS_SELECT_BY_ID.DATE_DOC_PREDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property TYPE_PS_NAPRAV() As String
            Get
                Try
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.TYPE_PS_NAPRAVColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'TYPE_PS_NAPRAV' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.TYPE_PS_NAPRAVColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property DATE_PS_NAPRAV() As Date
            Get
                Try
                    ' DATE_PS_NAPRAV throws on an empty cell in the same way as TYPE_PS_NAPRAV
                    ' above. Test both with IsNull when either may be missing.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.DATE_PS_NAPRAVColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DATE_PS_NAPRAV' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePS_SELECT_BY_ID.DATE_PS_NAPRAVColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property F2_R8_2() As String
            Get
                Try
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F2_R8_2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R8_2' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.F2_R8_2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property F2_R9_1_1() As String
            Get
                Try
                    ' F2_R9_1_1 and F2_R9_1_2 are separate columns. An empty cell in one does not
                    ' make the other's getter throw.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F2_R9_1_1Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R9_1_1' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.F2_R9_1_1Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property F2_R9_1_2() As String
            Get
                Try
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F2_R9_1_2Column), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F2_R9_1_2' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.F2_R9_1_2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D_OFORM_PEREVOD() As Date
            Get
                Try
                    ' D_OFORM_PEREVOD is written by value. The DateTime passed in is copied into
                    ' the cell, so later changes to the caller's variable do not reach the row.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.D_OFORM_PEREVODColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_OFORM_PEREVOD' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tablePS_SELECT_BY_ID.D_OFORM_PEREVODColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property F1_VBK_R7_2_1_PRIZ() As String
            Get
                Try
                    ' F1_VBK_R7_2_1_PRIZ returns text, so code that treats it as a flag must
                    ' compare strings. The getter does not turn it into a Boolean.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F1_VBK_R7_2_1_PRIZColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_VBK_R7_2_1_PRIZ' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.F1_VBK_R7_2_1_PRIZColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property F1_VBK_R7_2_2_DAYS() As Integer
            Get
                Try
                    ' Unlike DOG_ID and DOG_NPP, this Integer column is wrapped, so a DBNull cell
                    ' gives StrongTypingException. A stored 0 is a real value: writing 0 and
                    ' reading it back returns 0 without error.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.F1_VBK_R7_2_2_DAYSColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F1_VBK_R7_2_2_DAYS' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tablePS_SELECT_BY_ID.F1_VBK_R7_2_2_DAYSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property NAMEB_OFORM() As String
            Get
                Try
                    ' NAMEB_OFORM is the last wrapped String getter. N_KONTR below reads a String
                    ' the unwrapped way.
                    Return CType(Me(Me.tablePS_SELECT_BY_ID.NAMEB_OFORMColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMEB_OFORM' в таблице 'PS_SELECT_BY_ID' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.NAMEB_OFORMColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property N_KONTR() As String
            Get
                ' N_KONTR is the only String getter without a Try, so a DBNull cell throws the raw
                ' InvalidCastException from CType. Callers expecting StrongTypingException, as
                ' from the other String columns, must handle this one separately.
                Return CType(Me(Me.tablePS_SELECT_BY_ID.N_KONTRColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tablePS_SELECT_BY_ID.N_KONTRColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D_KONTR() As Date
            Get
                ' D_KONTR is also read without a Try. Together with DOG_ID, DOG_NPP and N_KONTR,
                ' these four are the only getters here whose failure is not wrapped.
                Return CType(Me(Me.tablePS_SELECT_BY_ID.D_KONTRColumn), Date)
            End Get
            Set(ByVal value As Date)
                ' Setting N_KONTR and D_KONTR one after the other raises two ColumnChanged events.
                ' Wrapping both assignments in BeginEdit and EndEdit holds them as one proposed
                ' edit until EndEdit commits it.
                Me(Me.tablePS_SELECT_BY_ID.D_KONTRColumn) = value
            End Set
        End Property

    End Class

End Class
