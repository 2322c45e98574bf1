Option Strict Off
Option Explicit On

Partial Public Class DOGOVOR_KR_NOUK_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub DOGOVOR_SELECT_LIST_OPLATARowChangeEventHandler(ByVal sender As Object, ByVal e As DOGOVOR_SELECT_LIST_OPLATARowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub SPR_CONFIRM_SELECT_PDRowChangeEventHandler(ByVal sender As Object, ByVal e As SPR_CONFIRM_SELECT_PDRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub DOGOVOR_LIST_ZADOLRowChangeEventHandler(ByVal sender As Object, ByVal e As DOGOVOR_LIST_ZADOLRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Delegate Sub DOGOVOR_SELECT_BY_IDRowChangeEventHandler(ByVal sender As Object, ByVal e As DOGOVOR_SELECT_BY_IDRowChangeEvent)
    
    Partial Public Class DOGOVOR_SELECT_LIST_OPLATADataTable
        Inherits Global.System.Data.TypedTableBase(Of DOGOVOR_SELECT_LIST_OPLATARow)
        
        Private columnBANK_ID As Global.System.Data.DataColumn
        
        Private columnRESIDENT_ID As Global.System.Data.DataColumn
        
        Private columnOPL_ID As Global.System.Data.DataColumn
        
        Private columnDIRECTION As Global.System.Data.DataColumn
        
        Private columnSCHET_ID As Global.System.Data.DataColumn
        
        Private columnKODOP As Global.System.Data.DataColumn
        
        Private columnVALP As Global.System.Data.DataColumn
        
        Private columnSUMP As Global.System.Data.DataColumn
        
        Private columnVALK As Global.System.Data.DataColumn
        
        Private columnSUMK As Global.System.Data.DataColumn
        
        Private columnKKURS As Global.System.Data.DataColumn
        
        Private columnKODS As Global.System.Data.DataColumn
        
        Private columnPS_ID As Global.System.Data.DataColumn
        
        Private columnN_PS_OLD As Global.System.Data.DataColumn
        
        Private columnD_PLAT As Global.System.Data.DataColumn
        
        Private columnN_PLAT As Global.System.Data.DataColumn
        
        Private columnD_REFER As Global.System.Data.DataColumn
        
        Private columnN_REFER As Global.System.Data.DataColumn
        
        Private columnN_KONTR As Global.System.Data.DataColumn
        
        Private columnPRIZ_OUT As Global.System.Data.DataColumn
        
        Private columnPRIM As Global.System.Data.DataColumn
        
        Private columnDKOR As Global.System.Data.DataColumn
        
        Private columnDEL_FLAG As Global.System.Data.DataColumn
        
        Private columnTYPE As Global.System.Data.DataColumn
        
        Private columnTYPE_99010 As Global.System.Data.DataColumn
        
        Private columnKODS_IN_BANK As Global.System.Data.DataColumn
        
        Private columnNPP As Global.System.Data.DataColumn
        
        Private columnPARTNER_ID As Global.System.Data.DataColumn
        
        Private columnIN_PART_BANK_ID As Global.System.Data.DataColumn
        
        Private columnD_LOAD As Global.System.Data.DataColumn
        
        Private columnD_AUTHORISE As Global.System.Data.DataColumn
        
        Private columnD_VAL As Global.System.Data.DataColumn
        
        Private columnKOD_VAL As Global.System.Data.DataColumn
        
        Private columnSUM_VAL As Global.System.Data.DataColumn
        
        Private columnVID_USLUG As Global.System.Data.DataColumn
        
        Private columnVID_DIRECTION As Global.System.Data.DataColumn
        
        Private columnPRIM_USLUG As Global.System.Data.DataColumn
        
        Private columnPRIM_BANK As Global.System.Data.DataColumn
        
        Private columnU_ISB_ID As Global.System.Data.DataColumn
        
        Private columnD_REFER_FIRST As Global.System.Data.DataColumn
        
        Private columnDIRECTION_FIRST As Global.System.Data.DataColumn
        
        Private columnBIK_UPOLNOMB As Global.System.Data.DataColumn
        
        Private columnD_SPR_PRED As Global.System.Data.DataColumn
        
        Private columnMIGRATE_SURROGAT As Global.System.Data.DataColumn
        
        Private columnMIGRATE_SURROGAT_N As Global.System.Data.DataColumn
        
        Private columnUNI_ID As Global.System.Data.DataColumn
        
        Private columnBUILD_NAME_USLUG As Global.System.Data.DataColumn
        
        Private columnBUILD_PLACE_USLUG As Global.System.Data.DataColumn
        
        Private columnKOD_IO_USLUG As Global.System.Data.DataColumn
        
        Private columnD_UNLOAD_SELNEZO As Global.System.Data.DataColumn
        
        Private columnDOG_ID As Global.System.Data.DataColumn
        
        Private columnDOG_NPP As Global.System.Data.DataColumn
        
        Private columnKONTR_SROK As Global.System.Data.DataColumn
        
        Private columnPR_CLOSE As Global.System.Data.DataColumn
        
        Private columnPRIM_IN_PART_BANK_USLUG As Global.System.Data.DataColumn
        
        Private columnF402_KODOP As Global.System.Data.DataColumn
        
        Private columnPRIM_KODS As Global.System.Data.DataColumn
        
        Private columnPRIM_GOAL As Global.System.Data.DataColumn
        
        Private columnNPP_VBK As Global.System.Data.DataColumn
        
        Private columnD_OZHID As Global.System.Data.DataColumn
        
        Private columnKOR As Global.System.Data.DataColumn
        
        Private columnPRIZ_138 As Global.System.Data.DataColumn
        
        Private columnVALS As Global.System.Data.DataColumn
        
        Private columnSUMS As Global.System.Data.DataColumn
        
        Private columnD_IZM_FOR_KOR As Global.System.Data.DataColumn
        
        Private columnD_SPR_DR_BANK As Global.System.Data.DataColumn
        
        Private columnD_KONTR As Global.System.Data.DataColumn
        
        Private columnPRIZ_FIX As Global.System.Data.DataColumn
        
        Private columnFIO_OPER As Global.System.Data.DataColumn
        
        Private columnD_ACCEPT As Global.System.Data.DataColumn
        
        Private columnPRIZ_BCARD As Global.System.Data.DataColumn
        
        Private columnPRIM_KODS_DOLG As Global.System.Data.DataColumn
        
        Private columnPRIM_INN_DOLG As Global.System.Data.DataColumn
        
        Private columnPRIM_NAME_DOLG As Global.System.Data.DataColumn
        
        Private columnN_KOR As Global.System.Data.DataColumn
        
        Private columnD_AVANS As Global.System.Data.DataColumn
        
        Private columnKODOP_FIRST As Global.System.Data.DataColumn
        
        Private columnPR_NO_DOCUMENTS As Global.System.Data.DataColumn
        
        Private columnPR_PRED_DOC As Global.System.Data.DataColumn
        
        Private columnVALP_BAK As Global.System.Data.DataColumn
        
        Private columnSUMP_BAK As Global.System.Data.DataColumn
        
        Private columnPRIZ_REASON_KOR As Global.System.Data.DataColumn
        
        Private columnPLAT_GUID As Global.System.Data.DataColumn
        
        Private columnD_VAL_PROD As Global.System.Data.DataColumn
        
        Private columnSUM_VAL_PROD As Global.System.Data.DataColumn
        
        Private columnCOUNT_DAYS_VAL_PROD As Global.System.Data.DataColumn
        
        Private columnPERCENT_VAL_PROD As Global.System.Data.DataColumn
        
        Private columnNOT_VAL_PROD As Global.System.Data.DataColumn
        
        Private columnN_SCHET As Global.System.Data.DataColumn
        
        Private columnKODV As Global.System.Data.DataColumn
        
        Private columnN_PS As Global.System.Data.DataColumn
        
        Private columnD_PS As Global.System.Data.DataColumn
        
        Private columnN_KONTR_DOG As Global.System.Data.DataColumn
        
        Private columnD_KONTR_DOG As Global.System.Data.DataColumn
        
        Private columnN_DOPSOGL As Global.System.Data.DataColumn
        
        Private columnD_DOPSOGL As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DOGOVOR_SELECT_LIST_OPLATA"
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
        Public ReadOnly Property RESIDENT_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRESIDENT_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DIRECTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRECTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VALPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUMPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VALKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUMKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KKURSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKKURS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KODSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKODS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_KONTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_KONTR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYPE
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
        Public ReadOnly Property PARTNER_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPARTNER_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property IN_PART_BANK_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIN_PART_BANK_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_LOADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_LOAD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_AUTHORISEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_AUTHORISE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DIRECTION_FIRSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRECTION_FIRST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property BIK_UPOLNOMBColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBIK_UPOLNOMB
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_SPR_PREDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_SPR_PRED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MIGRATE_SURROGATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMIGRATE_SURROGAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property MIGRATE_SURROGAT_NColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMIGRATE_SURROGAT_N
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UNI_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNI_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property BUILD_NAME_USLUGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBUILD_NAME_USLUG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property BUILD_PLACE_USLUGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBUILD_PLACE_USLUG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KOD_IO_USLUGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKOD_IO_USLUG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_UNLOAD_SELNEZOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_UNLOAD_SELNEZO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DOG_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOG_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DOG_NPPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOG_NPP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KONTR_SROKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKONTR_SROK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PR_CLOSEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_CLOSE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIM_IN_PART_BANK_USLUGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIM_IN_PART_BANK_USLUG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F402_KODOPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF402_KODOP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIM_KODSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIM_KODS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIM_GOALColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIM_GOAL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NPP_VBKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNPP_VBK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_OZHIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_OZHID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIZ_138Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIZ_138
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VALSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUMSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_IZM_FOR_KORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_IZM_FOR_KOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_SPR_DR_BANKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_SPR_DR_BANK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_KONTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_KONTR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIZ_FIXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIZ_FIX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FIO_OPERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIO_OPER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_ACCEPTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_ACCEPT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIZ_BCARDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIZ_BCARD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIM_KODS_DOLGColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIM_KODS_DOLG
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_DOPSOGLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_DOPSOGL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_DOPSOGLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_DOPSOGL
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DOGOVOR_SELECT_LIST_OPLATARow
            Get
                Return CType(Me.Rows(index),DOGOVOR_SELECT_LIST_OPLATARow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_SELECT_LIST_OPLATARowChanging As DOGOVOR_SELECT_LIST_OPLATARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_SELECT_LIST_OPLATARowChanged As DOGOVOR_SELECT_LIST_OPLATARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_SELECT_LIST_OPLATARowDeleting As DOGOVOR_SELECT_LIST_OPLATARowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_SELECT_LIST_OPLATARowDeleted As DOGOVOR_SELECT_LIST_OPLATARowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DOGOVOR_SELECT_LIST_OPLATADataTable = CType(MyBase.Clone,DOGOVOR_SELECT_LIST_OPLATADataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DOGOVOR_SELECT_LIST_OPLATADataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent DOGOVOR_SELECT_LIST_OPLATARowChanged(Me, New DOGOVOR_SELECT_LIST_OPLATARowChangeEvent(CType(e.Row,DOGOVOR_SELECT_LIST_OPLATARow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent DOGOVOR_SELECT_LIST_OPLATARowChanging(Me, New DOGOVOR_SELECT_LIST_OPLATARowChangeEvent(CType(e.Row,DOGOVOR_SELECT_LIST_OPLATARow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent DOGOVOR_SELECT_LIST_OPLATARowDeleted(Me, New DOGOVOR_SELECT_LIST_OPLATARowChangeEvent(CType(e.Row,DOGOVOR_SELECT_LIST_OPLATARow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent DOGOVOR_SELECT_LIST_OPLATARowDeleting(Me, New DOGOVOR_SELECT_LIST_OPLATARowChangeEvent(CType(e.Row,DOGOVOR_SELECT_LIST_OPLATARow), e.Action))
        End Sub
    End Class
    
    Partial Public Class DOGOVOR_SELECT_LIST_OPLATARow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDOGOVOR_SELECT_LIST_OPLATA = CType(Me.Table,DOGOVOR_SELECT_LIST_OPLATADataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Partial Public Class DOGOVOR_SELECT_LIST_OPLATARowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DOGOVOR_SELECT_LIST_OPLATARow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As DOGOVOR_SELECT_LIST_OPLATARow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As DOGOVOR_SELECT_LIST_OPLATARow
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
    
    Partial Public Class SPR_CONFIRM_SELECT_PDDataTable
        Inherits Global.System.Data.TypedTableBase(Of SPR_CONFIRM_SELECT_PDRow)
        
        Private columnSELECT_FLAG As Global.System.Data.DataColumn
        
        Private columnRESIDENT_ID As Global.System.Data.DataColumn
        
        Private columnPD_ID As Global.System.Data.DataColumn
        
        Private columnPS_ID As Global.System.Data.DataColumn
        
        Private columnDOG_ID As Global.System.Data.DataColumn
        
        Private columnDOG_NPP As Global.System.Data.DataColumn
        
        Private columnSPR_ID As Global.System.Data.DataColumn
        
        Private columnNPP As Global.System.Data.DataColumn
        
        Private columnD_PRED As Global.System.Data.DataColumn
        
        Private columnD_PRED_BANK As Global.System.Data.DataColumn
        
        Private columnD_ACCEPT As Global.System.Data.DataColumn
        
        Private columnD_DOC As Global.System.Data.DataColumn
        
        Private columnKODD As Global.System.Data.DataColumn
        
        Private columnDIRECTION As Global.System.Data.DataColumn
        
        Private columnN_GTD As Global.System.Data.DataColumn
        
        Private columnVALP As Global.System.Data.DataColumn
        
        Private columnSUMP As Global.System.Data.DataColumn
        
        Private columnVALK As Global.System.Data.DataColumn
        
        Private columnSUMK As Global.System.Data.DataColumn
        
        Private columnSUMK_RASP As Global.System.Data.DataColumn
        
        Private columnSUMK_OSTATOK As Global.System.Data.DataColumn
        
        Private columnVID_KONTR As Global.System.Data.DataColumn
        
        Private columnN_KONTR As Global.System.Data.DataColumn
        
        Private columnD_KONTR As Global.System.Data.DataColumn
        
        Private columnN_DOPSOGL As Global.System.Data.DataColumn
        
        Private columnD_DOPSOGL As Global.System.Data.DataColumn
        
        Private columnD_END As Global.System.Data.DataColumn
        
        Private columnN_PS As Global.System.Data.DataColumn
        
        Private columnD_PS As Global.System.Data.DataColumn
        
        Private columnD_CLOSE As Global.System.Data.DataColumn
        
        Private columnO_CLOSE As Global.System.Data.DataColumn
        
        Private columnKKURS As Global.System.Data.DataColumn
        
        Private columnKOR As Global.System.Data.DataColumn
        
        Private columnTYPE As Global.System.Data.DataColumn
        
        Private columnPRIM As Global.System.Data.DataColumn
        
        Private columnKONTR_SROK As Global.System.Data.DataColumn
        
        Private columnPR_NOT_CALC As Global.System.Data.DataColumn
        
        Private columnTYPE_DR_PS As Global.System.Data.DataColumn
        
        Private columnPR_CLOSE As Global.System.Data.DataColumn
        
        Private columnFIO_BANK As Global.System.Data.DataColumn
        
        Private columnDOL_BANK As Global.System.Data.DataColumn
        
        Private columnFIO_RES_1 As Global.System.Data.DataColumn
        
        Private columnDOL_RES_1 As Global.System.Data.DataColumn
        
        Private columnFIO_RES_2 As Global.System.Data.DataColumn
        
        Private columnDOL_RES_2 As Global.System.Data.DataColumn
        
        Private columnD_LOAD As Global.System.Data.DataColumn
        
        Private columnD_AUTHORISE As Global.System.Data.DataColumn
        
        Private columnSPR_ID_SELNEZO As Global.System.Data.DataColumn
        
        Private columnNPP_SELNEZO As Global.System.Data.DataColumn
        
        Private columnUNI_ID As Global.System.Data.DataColumn
        
        Private columnPRIZ_138 As Global.System.Data.DataColumn
        
        Private columnPRIZ_POST As Global.System.Data.DataColumn
        
        Private columnD_OZHID As Global.System.Data.DataColumn
        
        Private columnKODS As Global.System.Data.DataColumn
        
        Private columnD_IZM_FOR_KOR As Global.System.Data.DataColumn
        
        Private columnNPP_VBK As Global.System.Data.DataColumn
        
        Private columnSUMP_OZHID As Global.System.Data.DataColumn
        
        Private columnSUMK_OZHID As Global.System.Data.DataColumn
        
        Private columnPR_N_RAZDEL_VBK As Global.System.Data.DataColumn
        
        Private columnLAST_D_LOAD_GTD As Global.System.Data.DataColumn
        
        Private columnPRIM_VBK_GR12 As Global.System.Data.DataColumn
        
        Private columnPR_NOT_SALDO As Global.System.Data.DataColumn
        
        Private columnKOR_GTD As Global.System.Data.DataColumn
        
        Private columnPR_911 As Global.System.Data.DataColumn
        
        Private columnPR_134 As Global.System.Data.DataColumn
        
        Private columnGTD_ID As Global.System.Data.DataColumn
        
        Private columnD_PRED_TAX As Global.System.Data.DataColumn
        
        Private columnD_TAX As Global.System.Data.DataColumn
        
        Private columnD_VVOZ_TOV As Global.System.Data.DataColumn
        
        Private columnD_PRED_STAT As Global.System.Data.DataColumn
        
        Private columnPR_PDT As Global.System.Data.DataColumn
        
        Private columnPR_PERERAB As Global.System.Data.DataColumn
        
        Private columnN_KOR As Global.System.Data.DataColumn
        
        Private columnN_KOR_GTD As Global.System.Data.DataColumn
        
        Private columnSPR_GUID As Global.System.Data.DataColumn
        
        Private columnU_ISB_ID As Global.System.Data.DataColumn
        
        Private columnD_SPR_PREV As Global.System.Data.DataColumn
        
        Private columnPRIM_VBK As Global.System.Data.DataColumn
        
        Private columnVEKSEL As Global.System.Data.DataColumn
        
        Private columnPR_PROC_PLAT As Global.System.Data.DataColumn
        
        Private columnPR_NEVOZVR As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "SPR_CONFIRM_SELECT_PD"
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
        Public ReadOnly Property RESIDENT_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRESIDENT_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DOG_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOG_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DOG_NPPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOG_NPP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SPR_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSPR_ID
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
        Public ReadOnly Property D_PREDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PRED
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_PRED_BANKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PRED_BANK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_ACCEPTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_ACCEPT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_DOCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_DOC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KODDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKODD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DIRECTIONColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDIRECTION
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_GTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_GTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VALPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUMPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VALKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVALK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUMKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUMK_RASPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMK_RASP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUMK_OSTATOKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMK_OSTATOK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VID_KONTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVID_KONTR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_KONTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_KONTR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_KONTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_KONTR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_DOPSOGLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_DOPSOGL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_DOPSOGLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_DOPSOGL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_ENDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_END
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_CLOSEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_CLOSE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property O_CLOSEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnO_CLOSE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KKURSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKKURS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TYPEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYPE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KONTR_SROKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKONTR_SROK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PR_NOT_CALCColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_NOT_CALC
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property TYPE_DR_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnTYPE_DR_PS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PR_CLOSEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_CLOSE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FIO_BANKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIO_BANK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DOL_BANKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOL_BANK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FIO_RES_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIO_RES_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DOL_RES_1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOL_RES_1
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property FIO_RES_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnFIO_RES_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DOL_RES_2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOL_RES_2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_LOADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_LOAD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_AUTHORISEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_AUTHORISE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SPR_ID_SELNEZOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSPR_ID_SELNEZO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NPP_SELNEZOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNPP_SELNEZO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UNI_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNI_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIZ_138Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIZ_138
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIZ_POSTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIZ_POST
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_OZHIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_OZHID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KODSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKODS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_IZM_FOR_KORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_IZM_FOR_KOR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NPP_VBKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNPP_VBK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUMP_OZHIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMP_OZHID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUMK_OZHIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMK_OZHID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PR_N_RAZDEL_VBKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_N_RAZDEL_VBK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property LAST_D_LOAD_GTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLAST_D_LOAD_GTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIM_VBK_GR12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIM_VBK_GR12
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PR_NOT_SALDOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_NOT_SALDO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KOR_GTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKOR_GTD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PR_911Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_911
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PR_134Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_134
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property GTD_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGTD_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_PRED_TAXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PRED_TAX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_TAXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_TAX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_VVOZ_TOVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_VVOZ_TOV
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_PRED_STATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PRED_STAT
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PR_PDTColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_PDT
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As SPR_CONFIRM_SELECT_PDRow
            Get
                Return CType(Me.Rows(index),SPR_CONFIRM_SELECT_PDRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SPR_CONFIRM_SELECT_PDRowChanging As SPR_CONFIRM_SELECT_PDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SPR_CONFIRM_SELECT_PDRowChanged As SPR_CONFIRM_SELECT_PDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SPR_CONFIRM_SELECT_PDRowDeleting As SPR_CONFIRM_SELECT_PDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SPR_CONFIRM_SELECT_PDRowDeleted As SPR_CONFIRM_SELECT_PDRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SPR_CONFIRM_SELECT_PDDataTable = CType(MyBase.Clone,SPR_CONFIRM_SELECT_PDDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SPR_CONFIRM_SELECT_PDDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent SPR_CONFIRM_SELECT_PDRowDeleted(Me, New SPR_CONFIRM_SELECT_PDRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_PDRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent SPR_CONFIRM_SELECT_PDRowDeleting(Me, New SPR_CONFIRM_SELECT_PDRowChangeEvent(CType(e.Row,SPR_CONFIRM_SELECT_PDRow), e.Action))
        End Sub
    End Class
    
    Partial Public Class SPR_CONFIRM_SELECT_PDRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSPR_CONFIRM_SELECT_PD = CType(Me.Table,SPR_CONFIRM_SELECT_PDDataTable)
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Partial Public Class SPR_CONFIRM_SELECT_PDRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As SPR_CONFIRM_SELECT_PDRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As SPR_CONFIRM_SELECT_PDRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As SPR_CONFIRM_SELECT_PDRow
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
    
    Partial Public Class DOGOVOR_LIST_ZADOLDataTable
        Inherits Global.System.Data.TypedTableBase(Of DOGOVOR_LIST_ZADOLRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DOGOVOR_LIST_ZADOL"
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
        Public ReadOnly Property DOG_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOG_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NAMERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NAMER_SColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMER_S
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NAMEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMEP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_KONTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_KONTR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_KONTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_KONTR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_ENDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_END
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KVALKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVALK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VID_KONTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVID_KONTR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_R7_3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_R7_3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_R7_3_DATEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_R7_3_DATE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_IZM_VALK_PLUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IZM_VALK_PLUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_IZM_VALK_MINUSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_IZM_VALK_MINUS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_OPL_G3Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_OPL_G3
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_OPL_G4Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_OPL_G4
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_PD_G5Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PD_G5
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_PD_G6Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_PD_G6
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUM_ZADOLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUM_ZADOL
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DOGOVOR_LIST_ZADOLRow
            Get
                Return CType(Me.Rows(index),DOGOVOR_LIST_ZADOLRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DOGOVOR_LIST_ZADOLDataTable = CType(MyBase.Clone,DOGOVOR_LIST_ZADOLDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DOGOVOR_LIST_ZADOLDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnDOG_ID = MyBase.Columns("DOG_ID")
            Me.columnNAMER = MyBase.Columns("NAMER")
            Me.columnNAMER_S = MyBase.Columns("NAMER_S")
            Me.columnNAMEP = MyBase.Columns("NAMEP")
            Me.columnN_KONTR = MyBase.Columns("N_KONTR")
            Me.columnD_KONTR = MyBase.Columns("D_KONTR")
            Me.columnD_END = MyBase.Columns("D_END")
            Me.columnKVALK = MyBase.Columns("KVALK")
            Me.columnVID_KONTR = MyBase.Columns("VID_KONTR")
            Me.columnSUM_R7_3 = MyBase.Columns("SUM_R7_3")
            Me.columnSUM_R7_3_DATE = MyBase.Columns("SUM_R7_3_DATE")
            Me.columnSUM_IZM_VALK_PLUS = MyBase.Columns("SUM_IZM_VALK_PLUS")
            Me.columnSUM_IZM_VALK_MINUS = MyBase.Columns("SUM_IZM_VALK_MINUS")
            Me.columnSUM_OPL_G3 = MyBase.Columns("SUM_OPL_G3")
            Me.columnSUM_OPL_G4 = MyBase.Columns("SUM_OPL_G4")
            Me.columnSUM_PD_G5 = MyBase.Columns("SUM_PD_G5")
            Me.columnSUM_PD_G6 = MyBase.Columns("SUM_PD_G6")
            Me.columnSUM_ZADOL = MyBase.Columns("SUM_ZADOL")
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class DOGOVOR_LIST_ZADOLRow
        Inherits Global.System.Data.DataRow
        
        Private tableDOGOVOR_LIST_ZADOL As DOGOVOR_LIST_ZADOLDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableDOGOVOR_LIST_ZADOL = CType(Me.Table,DOGOVOR_LIST_ZADOLDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property DOG_ID() As Integer
            Get
                Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.DOG_IDColumn),Integer)
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.DOG_IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMER() As String
            Get
                Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.NAMERColumn),String)
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.NAMERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMER_S() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.NAMER_SColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'NAMER_S' в таблице 'DOGOVOR_LIST_ZADOL' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.NAMER_SColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property NAMEP() As String
            Get
                Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.NAMEPColumn),String)
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.NAMEPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property N_KONTR() As String
            Get
                Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.N_KONTRColumn),String)
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.N_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_KONTR() As Date
            Get
                Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.D_KONTRColumn),Date)
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.D_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property D_END() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.D_ENDColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'D_END' в таблице 'DOGOVOR_LIST_ZADOL' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.D_ENDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property KVALK() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.KVALKColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'KVALK' в таблице 'DOGOVOR_LIST_ZADOL' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.KVALKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property VID_KONTR() As String
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.VID_KONTRColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'VID_KONTR' в таблице 'DOGOVOR_LIST_ZADOL' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.VID_KONTRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_R7_3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_R7_3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_R7_3' в таблице 'DOGOVOR_LIST_ZADOL' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_R7_3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_R7_3_DATE() As Date
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_R7_3_DATEColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_R7_3_DATE' в таблице 'DOGOVOR_LIST_ZADOL' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_R7_3_DATEColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_IZM_VALK_PLUS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_IZM_VALK_PLUSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_IZM_VALK_PLUS' в таблице 'DOGOVOR_LIST_ZADOL' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_IZM_VALK_PLUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_IZM_VALK_MINUS() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_IZM_VALK_MINUSColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_IZM_VALK_MINUS' в таблице 'DOGOVOR_LIST_ZADOL' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_IZM_VALK_MINUSColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_OPL_G3() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_OPL_G3Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_OPL_G3' в таблице 'DOGOVOR_LIST_ZADOL' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_OPL_G3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_OPL_G4() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_OPL_G4Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_OPL_G4' в таблице 'DOGOVOR_LIST_ZADOL' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_OPL_G4Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_PD_G5() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_PD_G5Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_PD_G5' в таблице 'DOGOVOR_LIST_ZADOL' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_PD_G5Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_PD_G6() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_PD_G6Column),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_PD_G6' в таблице 'DOGOVOR_LIST_ZADOL' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_PD_G6Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property SUM_ZADOL() As Decimal
            Get
                Try 
                    Return CType(Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_ZADOLColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Значение для столбца 'SUM_ZADOL' в таблице 'DOGOVOR_LIST_ZADOL' равно DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableDOGOVOR_LIST_ZADOL.SUM_ZADOLColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Partial Public Class DOGOVOR_LIST_ZADOLRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DOGOVOR_LIST_ZADOLRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As DOGOVOR_LIST_ZADOLRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As DOGOVOR_LIST_ZADOLRow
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
    
    Partial Public Class DOGOVOR_SELECT_BY_IDDataTable
        Inherits Global.System.Data.TypedTableBase(Of DOGOVOR_SELECT_BY_IDRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "DOGOVOR_SELECT_BY_ID"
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
        Public ReadOnly Property NAMEVIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMEVID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property BANK_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBANK_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property RESIDENT_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRESIDENT_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DOG_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOG_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property DOG_NPPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDOG_NPP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PARTNER_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPARTNER_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property IN_PART_BANK_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIN_PART_BANK_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property VID_KONTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVID_KONTR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_KONTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_KONTR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_KONTRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_KONTR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_DOPSOGLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_DOPSOGL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_DOPSOGLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_DOPSOGL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KVALKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKVALK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property SUMKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSUMK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_BEGINColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_BEGIN
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_ENDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_END
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property R3_G7Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnR3_G7
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F1_R3_G8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF1_R3_G8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F1_R3_G9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF1_R3_G9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F1_R3_G10Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF1_R3_G10
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R3_G8Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R3_G8
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F2_R3_G9Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnF2_R3_G9
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KONTR_SROKColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKONTR_SROK
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PRIMColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIM
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_LOADColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_LOAD
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_UNLOAD_SELNEZOColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_UNLOAD_SELNEZO
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property UNI_IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUNI_ID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PR_CLOSEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_CLOSE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_AUTHORISEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_AUTHORISE
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NAMEPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMEP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property KODSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKODS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property NAMERColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNAMER
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property N_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_PS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_PSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_PS
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property D_CLOSEColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_CLOSE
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As DOGOVOR_SELECT_BY_IDRow
            Get
                Return CType(Me.Rows(index),DOGOVOR_SELECT_BY_IDRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DOGOVOR_SELECT_BY_IDDataTable = CType(MyBase.Clone,DOGOVOR_SELECT_BY_IDDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DOGOVOR_SELECT_BY_IDDataTable()
        End Function
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Partial Public Class DOGOVOR_SELECT_BY_IDRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As DOGOVOR_SELECT_BY_IDRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub New(ByVal row As DOGOVOR_SELECT_BY_IDRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property Row() As DOGOVOR_SELECT_BY_IDRow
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
