Option Strict Off
Option Explicit On

Partial Public Class VBK_KREDIT_138I_181I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PS_SELECT_PRINTDataTable
        Inherits Global.System.Data.TypedTableBase(Of PS_SELECT_PRINTRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_PRINTRowChanged As PS_SELECT_PRINTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_PRINTRowDeleting As PS_SELECT_PRINTRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_PRINTRowDeleted As PS_SELECT_PRINTRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddPS_SELECT_PRINTRow(ByVal row As PS_SELECT_PRINTRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddPS_SELECT_PRINTRow( _
                    ByVal NAMEB As String,  _
                    ByVal NAMEB_S As String,  _
                    ByVal BANK_ID As Integer,  _
                    ByVal RESIDENT_ID As Integer,  _
                    ByVal PS_ID As Integer,  _
                    ByVal N_PS As String,  _
                    ByVal DKOR As Date,  _
                    ByVal N_PS_OLD As String,  _
                    ByVal N_PS_DR As String,  _
                    ByVal D_CLOSE As Date,  _
                    ByVal O_CLOSE As String,  _
                    ByVal F2_R61_G1___F2_R8_1_G1 As String,  _
                    ByVal F2_R61_G2___F2_R8_1_G2 As String,  _
                    ByVal F2_R61_G3___F2_R8_1_G3 As String,  _
                    ByVal F2_R61_G4___F2_R8_1_G4 As String,  _
                    ByVal F2_R62_G1___F2_R8_3_G1 As String,  _
                    ByVal F2_R62_G2___F2_R8_3_G2 As Decimal,  _
                    ByVal F2_R63_USL As String,  _
                    ByVal F2_R64_USL As String,  _
                    ByVal F2_R65_MFK As String,  _
                    ByVal F2_R65_EBRR As String,  _
                    ByVal F2_R65_MB As String,  _
                    ByVal F2_R65_DMFO As String,  _
                    ByVal F2_R65_KRED As String,  _
                    ByVal F2_R66_INVEST___F2_R9_3_INVEST As String,  _
                    ByVal F2_R67_SUM___F2_R9_4_SUM As Decimal,  _
                    ByVal UPOLNOMR_ID1 As Integer,  _
                    ByVal D_UPOLNOMR1 As Date,  _
                    ByVal UPOLNOMR_ID2 As Integer,  _
                    ByVal D_UPOLNOMR2 As Date,  _
                    ByVal UPOLNOMB_ID As Integer,  _
                    ByVal D_UPOLNOMB As Date,  _
                    ByVal DEL_FLAG As String,  _
                    ByVal PRIM As String,  _
                    ByVal D_PS As Date,  _
                    ByVal F1_R61_USL As String,  _
                    ByVal F1_R62_SROK As String,  _
                    ByVal F1_R63_D_LIST2 As Date,  _
                    ByVal D_LOAD As Date,  _
                    ByVal D_AUTHORISE As Date,  _
                    ByVal NAMER As String,  _
                    ByVal INN As String,  _
                    ByVal KPP As String,  _
                    ByVal OGRN As String,  _
                    ByVal DGR As Date,  _
                    ByVal _SUB As String,  _
                    ByVal _REGION As String,  _
                    ByVal CITY As String,  _
                    ByVal PUNKT As String,  _
                    ByVal STREET As String,  _
                    ByVal HOUSE As String,  _
                    ByVal KORPUS As String,  _
                    ByVal OFFICE As String,  _
                    ByVal VID_USLUG As String,  _
                    ByVal MIGRATE_SURROGAT_P As String,  _
                    ByVal MIGRATE_SURROGAT_K As String,  _
                    ByVal UNI_ID As System.Guid,  _
                    ByVal EVENTKOR As String,  _
                    ByVal D_CLOSE_DR As Date,  _
                    ByVal SALDO_SUMK_DR As Decimal,  _
                    ByVal SALDO_VALK_DR As String,  _
                    ByVal D_PRED As Date,  _
                    ByVal D_UNLOAD_SELNEZO As Date,  _
                    ByVal DOG_ID As Integer,  _
                    ByVal DOG_NPP As Integer,  _
                    ByVal F2_R62_G3_DATE___F2_R8_3_G3_DATE As Date,  _
                    ByVal PR_CLOSE As String,  _
                    ByVal D_REC_SEND_FTS As Date,  _
                    ByVal PRIM_REC_SEND_FTS As String,  _
                    ByVal TYPE_DOC_PRED As String,  _
                    ByVal DATE_DOC_PRED As Date,  _
                    ByVal TYPE_PS_NAPRAV As String,  _
                    ByVal DATE_PS_NAPRAV As Date,  _
                    ByVal F2_R8_2 As String,  _
                    ByVal F2_R9_1_1 As String,  _
                    ByVal F2_R9_1_2 As String,  _
                    ByVal D_OFORM_PEREVOD As Date,  _
                    ByVal F1_VBK_R7_2_1_PRIZ As String,  _
                    ByVal F1_VBK_R7_2_2_DAYS As Integer,  _
                    ByVal NAMEB_OFORM As String,  _
                    ByVal PRIZ_138 As String,  _
                    ByVal N_RAZR As String,  _
                    ByVal D_RAZR As Date,  _
                    ByVal VALK_RAZR As String,  _
                    ByVal SUMK_RAZR As Decimal,  _
                    ByVal D_END_RAZR As Date,  _
                    ByVal SRC_LOAD As String,  _
                    ByVal PRIZ_NOT_USE As String,  _
                    ByVal D_PRED_PROJECT_DOG As Date,  _
                    ByVal D_PRED_SIGNED_DOG As Date,  _
                    ByVal TYPE_LOAD As Integer,  _
                    ByVal U_ISB_ID As String,  _
                    ByVal PR_SALDO As String,  _
                    ByVal P_NAMER As String,  _
                    ByVal P_SUB As String,  _
                    ByVal P_REGION As String,  _
                    ByVal P_CITY As String,  _
                    ByVal P_PUNKT As String,  _
                    ByVal P_STREET As String,  _
                    ByVal P_HOUSE As String,  _
                    ByVal P_KORPUS As String,  _
                    ByVal P_OFFICE As String,  _
                    ByVal P_OGRN As String,  _
                    ByVal P_DGR As Date,  _
                    ByVal P_INN As String,  _
                    ByVal P_KPP As String,  _
                    ByVal P_DOCUMENT_NUMBER As String,  _
                    ByVal P_DOCUMENT_DATE As Date,  _
                    ByVal F1_7_2_KOD_DAYS As Integer,  _
                    ByVal MIGRATE_NOMER_IZM As Integer,  _
                    ByVal P_PRIZ_CREDITOR As String,  _
                    ByVal DKOR_VBK As Date,  _
                    ByVal P_KODS As String,  _
                    ByVal INITIAL_DEBT_KOD As Integer,  _
                    ByVal INITIAL_DEBT_REGNB As String,  _
                    ByVal INITIAL_DEBT_N_PS As String,  _
                    ByVal BANK_ID1 As Integer,  _
                    ByVal RESIDENT_ID1 As Integer,  _
                    ByVal DOG_ID1 As Integer,  _
                    ByVal DOG_NPP1 As Integer,  _
                    ByVal PARTNER_ID As Integer,  _
                    ByVal IN_PART_BANK_ID As Integer,  _
                    ByVal VID_KONTR As String,  _
                    ByVal N_KONTR As String,  _
                    ByVal D_KONTR As Date,  _
                    ByVal N_DOPSOGL As String,  _
                    ByVal D_DOPSOGL As Date,  _
                    ByVal KVALK As String,  _
                    ByVal SUMK As Decimal,  _
                    ByVal D_BEGIN As Date,  _
                    ByVal D_END As Date,  _
                    ByVal R3_G7 As Decimal,  _
                    ByVal F1_R3_G8 As String,  _
                    ByVal F1_R3_G9 As String,  _
                    ByVal F1_R3_G10 As String,  _
                    ByVal F2_R3_G8 As Decimal,  _
                    ByVal F2_R3_G9 As String,  _
                    ByVal F2_R3_G10___F2_R3_1_G9 As String,  _
                    ByVal VID_USLUG1 As String,  _
                    ByVal KONTR_SROK As String,  _
                    ByVal PRIM1 As String,  _
                    ByVal PRIM_PREDMET As String,  _
                    ByVal PRIM_FIO_OTV As String,  _
                    ByVal D_LOAD1 As Date,  _
                    ByVal D_UNLOAD_SELNEZO1 As Date,  _
                    ByVal CHECK_321P As String,  _
                    ByVal UNI_ID1 As System.Guid,  _
                    ByVal DKOR1 As Date,  _
                    ByVal MIGRATE_SURROGAT_P1 As String,  _
                    ByVal MIGRATE_SURROGAT_K1 As String,  _
                    ByVal DEL_FLAG1 As String,  _
                    ByVal PR_CLOSE1 As String,  _
                    ByVal U_ISB_ID1 As String,  _
                    ByVal D_AUTHORISE1 As Date,  _
                    ByVal PRIZ_PROLONG As String,  _
                    ByVal COMMON_GUID As String,  _
                    ByVal D_BEGIN_FIRST As Date,  _
                    ByVal NAMEV As String,  _
                    ByVal FIO As String,  _
                    ByVal DOL As String,  _
                    ByVal FIO_1 As String,  _
                    ByVal DOL_1 As String,  _
                    ByVal FIO_2 As String,  _
                    ByVal DOL_2 As String,  _
                    ByVal TELEX As String,  _
                    ByVal P_PRIZ_CREDITOR_PRINT As String,  _
                    ByVal P_NAMER_PRINT As String,  _
                    ByVal P_SUB_PRINT As String,  _
                    ByVal P_REGION_PRINT As String,  _
                    ByVal P_CITY_PRINT As String,  _
                    ByVal P_PUNKT_PRINT As String,  _
                    ByVal P_STREET_PRINT As String,  _
                    ByVal P_HOUSE_PRINT As String,  _
                    ByVal P_KORPUS_PRINT As String,  _
                    ByVal P_OFFICE_PRINT As String,  _
                    ByVal P_OGRN_PRINT As String,  _
                    ByVal P_DGR_PRINT As Date,  _
                    ByVal P_INN_PRINT As String,  _
                    ByVal P_KPP_PRINT As String,  _
                    ByVal P_DOCUMENT_NUMBER_PRINT As String,  _
                    ByVal P_DOCUMENT_DATE_PRINT As Date,  _
                    ByVal P_KODS_PRINT As String,  _
                    ByVal DOGOVOR_SUMK_CR As String) As PS_SELECT_PRINTRow
            Dim rowPS_SELECT_PRINTRow As PS_SELECT_PRINTRow = CType(Me.NewRow,PS_SELECT_PRINTRow)
            Dim columnValuesArray() As Object = New Object() {NAMEB, NAMEB_S, BANK_ID, RESIDENT_ID, PS_ID, N_PS, DKOR, N_PS_OLD, N_PS_DR, D_CLOSE, O_CLOSE, F2_R61_G1___F2_R8_1_G1, F2_R61_G2___F2_R8_1_G2, F2_R61_G3___F2_R8_1_G3, F2_R61_G4___F2_R8_1_G4, F2_R62_G1___F2_R8_3_G1, F2_R62_G2___F2_R8_3_G2, F2_R63_USL, F2_R64_USL, F2_R65_MFK, F2_R65_EBRR, F2_R65_MB, F2_R65_DMFO, F2_R65_KRED, F2_R66_INVEST___F2_R9_3_INVEST, F2_R67_SUM___F2_R9_4_SUM, UPOLNOMR_ID1, D_UPOLNOMR1, UPOLNOMR_ID2, D_UPOLNOMR2, UPOLNOMB_ID, D_UPOLNOMB, DEL_FLAG, PRIM, D_PS, F1_R61_USL, F1_R62_SROK, F1_R63_D_LIST2, D_LOAD, D_AUTHORISE, NAMER, INN, KPP, OGRN, DGR, _SUB, _REGION, CITY, PUNKT, STREET, HOUSE, KORPUS, OFFICE, VID_USLUG, MIGRATE_SURROGAT_P, MIGRATE_SURROGAT_K, UNI_ID, EVENTKOR, D_CLOSE_DR, SALDO_SUMK_DR, SALDO_VALK_DR, D_PRED, D_UNLOAD_SELNEZO, DOG_ID, DOG_NPP, F2_R62_G3_DATE___F2_R8_3_G3_DATE, PR_CLOSE, D_REC_SEND_FTS, PRIM_REC_SEND_FTS, TYPE_DOC_PRED, DATE_DOC_PRED, TYPE_PS_NAPRAV, DATE_PS_NAPRAV, F2_R8_2, F2_R9_1_1, F2_R9_1_2, D_OFORM_PEREVOD, F1_VBK_R7_2_1_PRIZ, F1_VBK_R7_2_2_DAYS, NAMEB_OFORM, PRIZ_138, N_RAZR, D_RAZR, VALK_RAZR, SUMK_RAZR, D_END_RAZR, SRC_LOAD, PRIZ_NOT_USE, D_PRED_PROJECT_DOG, D_PRED_SIGNED_DOG, TYPE_LOAD, U_ISB_ID, PR_SALDO, P_NAMER, P_SUB, P_REGION, P_CITY, P_PUNKT, P_STREET, P_HOUSE, P_KORPUS, P_OFFICE, P_OGRN, P_DGR, P_INN, P_KPP, P_DOCUMENT_NUMBER, P_DOCUMENT_DATE, F1_7_2_KOD_DAYS, MIGRATE_NOMER_IZM, P_PRIZ_CREDITOR, DKOR_VBK, P_KODS, INITIAL_DEBT_KOD, INITIAL_DEBT_REGNB, INITIAL_DEBT_N_PS, BANK_ID1, RESIDENT_ID1, DOG_ID1, DOG_NPP1, PARTNER_ID, IN_PART_BANK_ID, VID_KONTR, N_KONTR, D_KONTR, N_DOPSOGL, D_DOPSOGL, KVALK, SUMK, D_BEGIN, D_END, R3_G7, F1_R3_G8, F1_R3_G9, F1_R3_G10, F2_R3_G8, F2_R3_G9, F2_R3_G10___F2_R3_1_G9, VID_USLUG1, KONTR_SROK, PRIM1, PRIM_PREDMET, PRIM_FIO_OTV, D_LOAD1, D_UNLOAD_SELNEZO1, CHECK_321P, UNI_ID1, DKOR1, MIGRATE_SURROGAT_P1, MIGRATE_SURROGAT_K1, DEL_FLAG1, PR_CLOSE1, U_ISB_ID1, D_AUTHORISE1, PRIZ_PROLONG, COMMON_GUID, D_BEGIN_FIRST, NAMEV, FIO, DOL, FIO_1, DOL_1, FIO_2, DOL_2, TELEX, P_PRIZ_CREDITOR_PRINT, P_NAMER_PRINT, P_SUB_PRINT, P_REGION_PRINT, P_CITY_PRINT, P_PUNKT_PRINT, P_STREET_PRINT, P_HOUSE_PRINT, P_KORPUS_PRINT, P_OFFICE_PRINT, P_OGRN_PRINT, P_DGR_PRINT, P_INN_PRINT, P_KPP_PRINT, P_DOCUMENT_NUMBER_PRINT, P_DOCUMENT_DATE_PRINT, P_KODS_PRINT, DOGOVOR_SUMK_CR}
            rowPS_SELECT_PRINTRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPS_SELECT_PRINTRow)
            Return rowPS_SELECT_PRINTRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PS_SELECT_PRINTDataTable = CType(MyBase.Clone,PS_SELECT_PRINTDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PS_SELECT_PRINTDataTable()
        End Function
        
    End Class
    
End Class
