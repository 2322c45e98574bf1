Option Strict Off
Option Explicit On

Partial Public Class DOGOVOR_KR_REPORT_DS
    Inherits Global.System.Data.DataSet

    Partial Public Class DOGOVOR_SELECT_LIST_OPLATARow
        Inherits Global.System.Data.DataRow

        Private tableDOGOVOR_SELECT_LIST_OPLATA As DOGOVOR_SELECT_LIST_OPLATADataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D_LOAD() As Date
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_LOADColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_LOAD' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_LOADColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D_AUTHORISE() As Date
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_AUTHORISEColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_AUTHORISE' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_AUTHORISEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D_VAL() As Date
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_VALColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_VAL' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_VALColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property KOD_VAL() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KOD_VALColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KOD_VAL' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KOD_VALColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property SUM_VAL() As Decimal
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.SUM_VALColumn), Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_VAL' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Decimal)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.SUM_VALColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property VID_USLUG() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.VID_USLUGColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VID_USLUG' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.VID_USLUGColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property VID_DIRECTION() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.VID_DIRECTIONColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VID_DIRECTION' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' рав" & _
                            "но DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.VID_DIRECTIONColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property PRIM_USLUG() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_USLUGColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_USLUG' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно D" & _
                            "BNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_USLUGColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property PRIM_BANK() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_BANKColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_BANK' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_BANKColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property U_ISB_ID() As String
            Get
                Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.U_ISB_IDColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.U_ISB_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D_REFER_FIRST() As Date
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_REFER_FIRSTColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_REFER_FIRST' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно" & _
                            " DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_REFER_FIRSTColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property DIRECTION_FIRST() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.DIRECTION_FIRSTColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DIRECTION_FIRST' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' ра" & _
                            "вно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.DIRECTION_FIRSTColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property BIK_UPOLNOMB() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.BIK_UPOLNOMBColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'BIK_UPOLNOMB' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.BIK_UPOLNOMBColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D_SPR_PRED() As Date
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_SPR_PREDColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_SPR_PRED' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_SPR_PREDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property MIGRATE_SURROGAT() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.MIGRATE_SURROGATColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MIGRATE_SURROGAT' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' ра" & _
                            "вно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.MIGRATE_SURROGATColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property MIGRATE_SURROGAT_N() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.MIGRATE_SURROGAT_NColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'MIGRATE_SURROGAT_N' в таблице 'DOGOVOR_SELECT_LIST_OPLATA'" & _
                            " равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.MIGRATE_SURROGAT_NColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property UNI_ID() As Global.System.Guid
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.UNI_IDColumn), Global.System.Guid)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'UNI_ID' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNull." & _
                            "", e)
                End Try
            End Get
            Set(ByVal value As Global.System.Guid)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.UNI_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property BUILD_NAME_USLUG() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.BUILD_NAME_USLUGColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'BUILD_NAME_USLUG' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' ра" & _
                            "вно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.BUILD_NAME_USLUGColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property BUILD_PLACE_USLUG() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.BUILD_PLACE_USLUGColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'BUILD_PLACE_USLUG' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' р" & _
                            "авно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.BUILD_PLACE_USLUGColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property KOD_IO_USLUG() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KOD_IO_USLUGColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KOD_IO_USLUG' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно " & _
                            "DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KOD_IO_USLUGColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D_UNLOAD_SELNEZO() As Date
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_UNLOAD_SELNEZOColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_UNLOAD_SELNEZO' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равн" & _
                            "о DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_UNLOAD_SELNEZOColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property DOG_ID() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.DOG_IDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOG_ID' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNul" & _
                            "l.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.DOG_IDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property DOG_NPP() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.DOG_NPPColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'DOG_NPP' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.DOG_NPPColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property KONTR_SROK() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KONTR_SROKColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KONTR_SROK' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно D" & _
                            "BNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KONTR_SROKColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property PR_CLOSE() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PR_CLOSEColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PR_CLOSE' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PR_CLOSEColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property PRIM_IN_PART_BANK_USLUG() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_IN_PART_BANK_USLUGColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_IN_PART_BANK_USLUG' в таблице 'DOGOVOR_SELECT_LIST_OP" & _
                            "LATA' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_IN_PART_BANK_USLUGColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property F402_KODOP() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.F402_KODOPColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'F402_KODOP' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.F402_KODOPColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property PRIM_KODS() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_KODSColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_KODS' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBN" & _
                            "ull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_KODSColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property PRIM_GOAL() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_GOALColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'PRIM_GOAL' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DB" & _
                            "Null.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.PRIM_GOALColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property NPP_VBK() As Integer
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.NPP_VBKColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NPP_VBK' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.NPP_VBKColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property D_OZHID() As Date
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_OZHIDColumn), Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_OZHID' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As Date)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.D_OZHIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Property KOR() As String
            Get
                Try
                    Return CType(Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KORColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KOR' в таблице 'DOGOVOR_SELECT_LIST_OPLATA' равно DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tableDOGOVOR_SELECT_LIST_OPLATA.KORColumn) = value
            End Set
        End Property

    End Class

End Class
