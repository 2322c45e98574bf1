Option Strict Off
Option Explicit On

Partial Public Class OPLATA_OTCHET_ADVANCE_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class OTCHET_OPLATA_ADVANCEDataTable
        Inherits Global.System.Data.TypedTableBase(Of OTCHET_OPLATA_ADVANCERow)
        
        Private columnNAMER As Global.System.Data.DataColumn
        
        Private columnN_PS As Global.System.Data.DataColumn
        
        Private columnN_KONTR_DOGOVOR As Global.System.Data.DataColumn
        
        Private columnN_DOPSOGL As Global.System.Data.DataColumn
        
        Private columnN_SCHET As Global.System.Data.DataColumn
        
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
        
        Private columnKONTR_SROK_DATA As Global.System.Data.DataColumn
        
        Private columnKONTR_SROK_DAY As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function AddOTCHET_OPLATA_ADVANCERow( _
                    NAMER As String,  _
                    N_PS As String,  _
                    N_KONTR_DOGOVOR As String,  _
                    N_DOPSOGL As String,  _
                    N_SCHET As String,  _
                    BANK_ID As Integer,  _
                    RESIDENT_ID As Integer,  _
                    OPL_ID As Integer,  _
                    DIRECTION As String,  _
                    SCHET_ID As Integer,  _
                    KODOP As String,  _
                    VALP As String,  _
                    SUMP As Decimal,  _
                    VALK As String,  _
                    SUMK As Decimal,  _
                    KKURS As Decimal,  _
                    KODS As String,  _
                    PS_ID As Integer,  _
                    N_PS_OLD As String,  _
                    D_PLAT As Date,  _
                    N_PLAT As String,  _
                    D_REFER As Date,  _
                    N_REFER As String,  _
                    N_KONTR As String,  _
                    PRIZ_OUT As String,  _
                    PRIM As String,  _
                    DKOR As Date,  _
                    DEL_FLAG As String,  _
                    TYPE As String,  _
                    TYPE_99010 As String,  _
                    KODS_IN_BANK As String,  _
                    NPP As Integer,  _
                    PARTNER_ID As Integer,  _
                    IN_PART_BANK_ID As Integer,  _
                    D_LOAD As Date,  _
                    D_AUTHORISE As Date,  _
                    D_VAL As Date,  _
                    KOD_VAL As String,  _
                    SUM_VAL As Decimal,  _
                    VID_USLUG As String,  _
                    VID_DIRECTION As String,  _
                    PRIM_USLUG As String,  _
                    PRIM_BANK As String,  _
                    U_ISB_ID As String,  _
                    D_REFER_FIRST As Date,  _
                    DIRECTION_FIRST As String,  _
                    BIK_UPOLNOMB As String,  _
                    D_SPR_PRED As Date,  _
                    MIGRATE_SURROGAT As String,  _
                    MIGRATE_SURROGAT_N As String,  _
                    UNI_ID As Global.System.Guid,  _
                    BUILD_NAME_USLUG As String,  _
                    BUILD_PLACE_USLUG As String,  _
                    KOD_IO_USLUG As String,  _
                    D_UNLOAD_SELNEZO As Date,  _
                    DOG_ID As Integer,  _
                    DOG_NPP As Integer,  _
                    KONTR_SROK As String,  _
                    PR_CLOSE As String,  _
                    PRIM_IN_PART_BANK_USLUG As String,  _
                    F402_KODOP As String,  _
                    PRIM_KODS As String,  _
                    PRIM_GOAL As String,  _
                    NPP_VBK As Integer,  _
                    D_OZHID As Date,  _
                    KOR As String,  _
                    PRIZ_138 As String,  _
                    VALS As String,  _
                    SUMS As Decimal,  _
                    D_IZM_FOR_KOR As Date,  _
                    D_SPR_DR_BANK As Date,  _
                    D_KONTR As Date,  _
                    PRIZ_FIX As String,  _
                    FIO_OPER As String,  _
                    D_ACCEPT As Date,  _
                    PRIZ_BCARD As String,  _
                    PRIM_KODS_DOLG As String,  _
                    PRIM_INN_DOLG As String,  _
                    PRIM_NAME_DOLG As String,  _
                    N_KOR As Integer,  _
                    D_AVANS As Date,  _
                    KODOP_FIRST As String,  _
                    PR_NO_DOCUMENTS As String,  _
                    PR_PRED_DOC As String,  _
                    VALP_BAK As String,  _
                    SUMP_BAK As Decimal,  _
                    PRIZ_REASON_KOR As Integer,  _
                    PLAT_GUID As String,  _
                    D_VAL_PROD As Date,  _
                    SUM_VAL_PROD As Decimal,  _
                    COUNT_DAYS_VAL_PROD As Integer,  _
                    PERCENT_VAL_PROD As Decimal,  _
                    NOT_VAL_PROD As Integer,  _
                    KONTR_SROK_DATA As Date,  _
                    KONTR_SROK_DAY As String) As OTCHET_OPLATA_ADVANCERow
            Dim rowOTCHET_OPLATA_ADVANCERow As OTCHET_OPLATA_ADVANCERow = CType(Me.NewRow,OTCHET_OPLATA_ADVANCERow)
            Dim columnValuesArray() As Object = New Object() {NAMER, N_PS, N_KONTR_DOGOVOR, N_DOPSOGL, N_SCHET, BANK_ID, RESIDENT_ID, OPL_ID, DIRECTION, SCHET_ID, KODOP, VALP, SUMP, VALK, SUMK, KKURS, KODS, PS_ID, N_PS_OLD, D_PLAT, N_PLAT, D_REFER, N_REFER, N_KONTR, PRIZ_OUT, PRIM, DKOR, DEL_FLAG, TYPE, TYPE_99010, KODS_IN_BANK, NPP, PARTNER_ID, IN_PART_BANK_ID, D_LOAD, D_AUTHORISE, D_VAL, KOD_VAL, SUM_VAL, VID_USLUG, VID_DIRECTION, PRIM_USLUG, PRIM_BANK, U_ISB_ID, D_REFER_FIRST, DIRECTION_FIRST, BIK_UPOLNOMB, D_SPR_PRED, MIGRATE_SURROGAT, MIGRATE_SURROGAT_N, UNI_ID, BUILD_NAME_USLUG, BUILD_PLACE_USLUG, KOD_IO_USLUG, D_UNLOAD_SELNEZO, DOG_ID, DOG_NPP, KONTR_SROK, PR_CLOSE, PRIM_IN_PART_BANK_USLUG, F402_KODOP, PRIM_KODS, PRIM_GOAL, NPP_VBK, D_OZHID, KOR, PRIZ_138, VALS, SUMS, D_IZM_FOR_KOR, D_SPR_DR_BANK, D_KONTR, PRIZ_FIX, FIO_OPER, D_ACCEPT, PRIZ_BCARD, PRIM_KODS_DOLG, PRIM_INN_DOLG, PRIM_NAME_DOLG, N_KOR, D_AVANS, KODOP_FIRST, PR_NO_DOCUMENTS, PR_PRED_DOC, VALP_BAK, SUMP_BAK, PRIZ_REASON_KOR, PLAT_GUID, D_VAL_PROD, SUM_VAL_PROD, COUNT_DAYS_VAL_PROD, PERCENT_VAL_PROD, NOT_VAL_PROD, KONTR_SROK_DATA, KONTR_SROK_DAY}
            rowOTCHET_OPLATA_ADVANCERow.ItemArray = columnValuesArray
            Me.Rows.Add(rowOTCHET_OPLATA_ADVANCERow)
            Return rowOTCHET_OPLATA_ADVANCERow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByBANK_IDRESIDENT_IDOPL_ID(BANK_ID As Integer, RESIDENT_ID As Integer, OPL_ID As Integer) As OTCHET_OPLATA_ADVANCERow
            Return CType(Me.Rows.Find(New Object() {BANK_ID, RESIDENT_ID, OPL_ID}),OTCHET_OPLATA_ADVANCERow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As OTCHET_OPLATA_ADVANCEDataTable = CType(MyBase.Clone,OTCHET_OPLATA_ADVANCEDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New OTCHET_OPLATA_ADVANCEDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNAMER = MyBase.Columns("NAMER")
            Me.columnN_PS = MyBase.Columns("N_PS")
            Me.columnN_KONTR_DOGOVOR = MyBase.Columns("N_KONTR_DOGOVOR")
            Me.columnN_DOPSOGL = MyBase.Columns("N_DOPSOGL")
            Me.columnN_SCHET = MyBase.Columns("N_SCHET")
            Me.columnBANK_ID = MyBase.Columns("BANK_ID")
            Me.columnRESIDENT_ID = MyBase.Columns("RESIDENT_ID")
            Me.columnOPL_ID = MyBase.Columns("OPL_ID")
            Me.columnDIRECTION = MyBase.Columns("DIRECTION")
            Me.columnSCHET_ID = MyBase.Columns("SCHET_ID")
            Me.columnKODOP = MyBase.Columns("KODOP")
            Me.columnVALP = MyBase.Columns("VALP")
            Me.columnSUMP = MyBase.Columns("SUMP")
            Me.columnVALK = MyBase.Columns("VALK")
            Me.columnSUMK = MyBase.Columns("SUMK")
            Me.columnKKURS = MyBase.Columns("KKURS")
            Me.columnKODS = MyBase.Columns("KODS")
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnN_PS_OLD = MyBase.Columns("N_PS_OLD")
            Me.columnD_PLAT = MyBase.Columns("D_PLAT")
            Me.columnN_PLAT = MyBase.Columns("N_PLAT")
            Me.columnD_REFER = MyBase.Columns("D_REFER")
            Me.columnN_REFER = MyBase.Columns("N_REFER")
            Me.columnN_KONTR = MyBase.Columns("N_KONTR")
            Me.columnPRIZ_OUT = MyBase.Columns("PRIZ_OUT")
            Me.columnPRIM = MyBase.Columns("PRIM")
            Me.columnDKOR = MyBase.Columns("DKOR")
            Me.columnDEL_FLAG = MyBase.Columns("DEL_FLAG")
            Me.columnTYPE = MyBase.Columns("TYPE")
            Me.columnTYPE_99010 = MyBase.Columns("TYPE_99010")
            Me.columnKODS_IN_BANK = MyBase.Columns("KODS_IN_BANK")
            Me.columnNPP = MyBase.Columns("NPP")
            Me.columnPARTNER_ID = MyBase.Columns("PARTNER_ID")
            Me.columnIN_PART_BANK_ID = MyBase.Columns("IN_PART_BANK_ID")
            Me.columnD_LOAD = MyBase.Columns("D_LOAD")
            Me.columnD_AUTHORISE = MyBase.Columns("D_AUTHORISE")
            Me.columnD_VAL = MyBase.Columns("D_VAL")
            Me.columnKOD_VAL = MyBase.Columns("KOD_VAL")
            Me.columnSUM_VAL = MyBase.Columns("SUM_VAL")
            Me.columnVID_USLUG = MyBase.Columns("VID_USLUG")
            Me.columnVID_DIRECTION = MyBase.Columns("VID_DIRECTION")
            Me.columnPRIM_USLUG = MyBase.Columns("PRIM_USLUG")
            Me.columnPRIM_BANK = MyBase.Columns("PRIM_BANK")
            Me.columnU_ISB_ID = MyBase.Columns("U_ISB_ID")
            Me.columnD_REFER_FIRST = MyBase.Columns("D_REFER_FIRST")
            Me.columnDIRECTION_FIRST = MyBase.Columns("DIRECTION_FIRST")
            Me.columnBIK_UPOLNOMB = MyBase.Columns("BIK_UPOLNOMB")
            Me.columnD_SPR_PRED = MyBase.Columns("D_SPR_PRED")
            Me.columnMIGRATE_SURROGAT = MyBase.Columns("MIGRATE_SURROGAT")
            Me.columnMIGRATE_SURROGAT_N = MyBase.Columns("MIGRATE_SURROGAT_N")
            Me.columnUNI_ID = MyBase.Columns("UNI_ID")
            Me.columnBUILD_NAME_USLUG = MyBase.Columns("BUILD_NAME_USLUG")
            Me.columnBUILD_PLACE_USLUG = MyBase.Columns("BUILD_PLACE_USLUG")
            Me.columnKOD_IO_USLUG = MyBase.Columns("KOD_IO_USLUG")
            Me.columnD_UNLOAD_SELNEZO = MyBase.Columns("D_UNLOAD_SELNEZO")
            Me.columnDOG_ID = MyBase.Columns("DOG_ID")
            Me.columnDOG_NPP = MyBase.Columns("DOG_NPP")
            Me.columnKONTR_SROK = MyBase.Columns("KONTR_SROK")
            Me.columnPR_CLOSE = MyBase.Columns("PR_CLOSE")
            Me.columnPRIM_IN_PART_BANK_USLUG = MyBase.Columns("PRIM_IN_PART_BANK_USLUG")
            Me.columnF402_KODOP = MyBase.Columns("F402_KODOP")
            Me.columnPRIM_KODS = MyBase.Columns("PRIM_KODS")
            Me.columnPRIM_GOAL = MyBase.Columns("PRIM_GOAL")
            Me.columnNPP_VBK = MyBase.Columns("NPP_VBK")
            Me.columnD_OZHID = MyBase.Columns("D_OZHID")
            Me.columnKOR = MyBase.Columns("KOR")
            Me.columnPRIZ_138 = MyBase.Columns("PRIZ_138")
            Me.columnVALS = MyBase.Columns("VALS")
            Me.columnSUMS = MyBase.Columns("SUMS")
            Me.columnD_IZM_FOR_KOR = MyBase.Columns("D_IZM_FOR_KOR")
            Me.columnD_SPR_DR_BANK = MyBase.Columns("D_SPR_DR_BANK")
            Me.columnD_KONTR = MyBase.Columns("D_KONTR")
            Me.columnPRIZ_FIX = MyBase.Columns("PRIZ_FIX")
            Me.columnFIO_OPER = MyBase.Columns("FIO_OPER")
            Me.columnD_ACCEPT = MyBase.Columns("D_ACCEPT")
            Me.columnPRIZ_BCARD = MyBase.Columns("PRIZ_BCARD")
            Me.columnPRIM_KODS_DOLG = MyBase.Columns("PRIM_KODS_DOLG")
            Me.columnPRIM_INN_DOLG = MyBase.Columns("PRIM_INN_DOLG")
            Me.columnPRIM_NAME_DOLG = MyBase.Columns("PRIM_NAME_DOLG")
            Me.columnN_KOR = MyBase.Columns("N_KOR")
            Me.columnD_AVANS = MyBase.Columns("D_AVANS")
            Me.columnKODOP_FIRST = MyBase.Columns("KODOP_FIRST")
            Me.columnPR_NO_DOCUMENTS = MyBase.Columns("PR_NO_DOCUMENTS")
            Me.columnPR_PRED_DOC = MyBase.Columns("PR_PRED_DOC")
            Me.columnVALP_BAK = MyBase.Columns("VALP_BAK")
            Me.columnSUMP_BAK = MyBase.Columns("SUMP_BAK")
            Me.columnPRIZ_REASON_KOR = MyBase.Columns("PRIZ_REASON_KOR")
            Me.columnPLAT_GUID = MyBase.Columns("PLAT_GUID")
            Me.columnD_VAL_PROD = MyBase.Columns("D_VAL_PROD")
            Me.columnSUM_VAL_PROD = MyBase.Columns("SUM_VAL_PROD")
            Me.columnCOUNT_DAYS_VAL_PROD = MyBase.Columns("COUNT_DAYS_VAL_PROD")
            Me.columnPERCENT_VAL_PROD = MyBase.Columns("PERCENT_VAL_PROD")
            Me.columnNOT_VAL_PROD = MyBase.Columns("NOT_VAL_PROD")
            Me.columnKONTR_SROK_DATA = MyBase.Columns("KONTR_SROK_DATA")
            Me.columnKONTR_SROK_DAY = MyBase.Columns("KONTR_SROK_DAY")
        End Sub
        
    End Class
    
End Class
