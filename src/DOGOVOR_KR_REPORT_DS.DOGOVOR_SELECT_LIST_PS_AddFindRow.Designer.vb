Partial Public Class DOGOVOR_KR_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DOGOVOR_SELECT_LIST_PSDataTable
        Inherits Global.System.Data.TypedTableBase(Of DOGOVOR_SELECT_LIST_PSRow)
        
        Private columnBANK_ID As Global.System.Data.DataColumn
        
        Private columnRESIDENT_ID As Global.System.Data.DataColumn
        
        Private columnPS_ID As Global.System.Data.DataColumn
        
        Private columnN_PS As Global.System.Data.DataColumn
        
        Private columnDKOR As Global.System.Data.DataColumn
        
        Private columnN_PS_OLD As Global.System.Data.DataColumn
        
        Private columnN_PS_DR As Global.System.Data.DataColumn
        
        Private columnD_CLOSE As Global.System.Data.DataColumn
        
        Private columnO_CLOSE As Global.System.Data.DataColumn
        
        Private columnF2_R61_G1___F2_R8_1_G1 As Global.System.Data.DataColumn
        
        Private columnF2_R61_G2___F2_R8_1_G2 As Global.System.Data.DataColumn
        
        Private columnF2_R61_G3___F2_R8_1_G3 As Global.System.Data.DataColumn
        
        Private columnF2_R61_G4___F2_R8_1_G4 As Global.System.Data.DataColumn
        
        Private columnF2_R62_G1___F2_R8_3_G1 As Global.System.Data.DataColumn
        
        Private columnF2_R62_G2___F2_R8_3_G2 As Global.System.Data.DataColumn
        
        Private columnF2_R63_USL As Global.System.Data.DataColumn
        
        Private columnF2_R64_USL As Global.System.Data.DataColumn
        
        Private columnF2_R65_MFK As Global.System.Data.DataColumn
        
        Private columnF2_R65_EBRR As Global.System.Data.DataColumn
        
        Private columnF2_R65_MB As Global.System.Data.DataColumn
        
        Private columnF2_R65_DMFO As Global.System.Data.DataColumn
        
        Private columnF2_R65_KRED As Global.System.Data.DataColumn
        
        Private columnF2_R66_INVEST___F2_R9_3_INVEST As Global.System.Data.DataColumn
        
        Private columnF2_R67_SUM___F2_R9_4_SUM As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR_ID1 As Global.System.Data.DataColumn
        
        Private columnD_UPOLNOMR1 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR_ID2 As Global.System.Data.DataColumn
        
        Private columnD_UPOLNOMR2 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMB_ID As Global.System.Data.DataColumn
        
        Private columnD_UPOLNOMB As Global.System.Data.DataColumn
        
        Private columnDEL_FLAG As Global.System.Data.DataColumn
        
        Private columnPRIM As Global.System.Data.DataColumn
        
        Private columnD_PS As Global.System.Data.DataColumn
        
        Private columnF1_R61_USL As Global.System.Data.DataColumn
        
        Private columnF1_R62_SROK As Global.System.Data.DataColumn
        
        Private columnF1_R63_D_LIST2 As Global.System.Data.DataColumn
        
        Private columnD_LOAD As Global.System.Data.DataColumn
        
        Private columnD_AUTHORISE As Global.System.Data.DataColumn
        
        Private columnNAMER As Global.System.Data.DataColumn
        
        Private columnINN As Global.System.Data.DataColumn
        
        Private columnKPP As Global.System.Data.DataColumn
        
        Private columnOGRN As Global.System.Data.DataColumn
        
        Private columnDGR As Global.System.Data.DataColumn
        
        Private columnSUB As Global.System.Data.DataColumn
        
        Private columnREGION As Global.System.Data.DataColumn
        
        Private columnCITY As Global.System.Data.DataColumn
        
        Private columnPUNKT As Global.System.Data.DataColumn
        
        Private columnSTREET As Global.System.Data.DataColumn
        
        Private columnHOUSE As Global.System.Data.DataColumn
        
        Private columnKORPUS As Global.System.Data.DataColumn
        
        Private columnOFFICE As Global.System.Data.DataColumn
        
        Private columnVID_USLUG As Global.System.Data.DataColumn
        
        Private columnMIGRATE_SURROGAT_P As Global.System.Data.DataColumn
        
        Private columnMIGRATE_SURROGAT_K As Global.System.Data.DataColumn
        
        Private columnUNI_ID As Global.System.Data.DataColumn
        
        Private columnEVENTKOR As Global.System.Data.DataColumn
        
        Private columnD_CLOSE_DR As Global.System.Data.DataColumn
        
        Private columnSALDO_SUMK_DR As Global.System.Data.DataColumn
        
        Private columnSALDO_VALK_DR As Global.System.Data.DataColumn
        
        Private columnD_PRED As Global.System.Data.DataColumn
        
        Private columnD_UNLOAD_SELNEZO As Global.System.Data.DataColumn
        
        Private columnDOG_ID As Global.System.Data.DataColumn
        
        Private columnDOG_NPP As Global.System.Data.DataColumn
        
        Private columnF2_R62_G3_DATE___F2_R8_3_G3_DATE As Global.System.Data.DataColumn
        
        Private columnPR_CLOSE As Global.System.Data.DataColumn
        
        Private columnD_REC_SEND_FTS As Global.System.Data.DataColumn
        
        Private columnPRIM_REC_SEND_FTS As Global.System.Data.DataColumn
        
        Private columnTYPE_DOC_PRED As Global.System.Data.DataColumn
        
        Private columnDATE_DOC_PRED As Global.System.Data.DataColumn
        
        Private columnTYPE_PS_NAPRAV As Global.System.Data.DataColumn
        
        Private columnDATE_PS_NAPRAV As Global.System.Data.DataColumn
        
        Private columnF2_R8_2 As Global.System.Data.DataColumn
        
        Private columnF2_R9_1_1 As Global.System.Data.DataColumn
        
        Private columnF2_R9_1_2 As Global.System.Data.DataColumn
        
        Private columnD_OFORM_PEREVOD As Global.System.Data.DataColumn
        
        Private columnF1_VBK_R7_2_1_PRIZ As Global.System.Data.DataColumn
        
        Private columnF1_VBK_R7_2_2_DAYS As Global.System.Data.DataColumn
        
        Private columnNAMEB_OFORM As Global.System.Data.DataColumn
        
        Private columnPRIZ_138 As Global.System.Data.DataColumn
        
        Private columnN_RAZR As Global.System.Data.DataColumn
        
        Private columnD_RAZR As Global.System.Data.DataColumn
        
        Private columnVALK_RAZR As Global.System.Data.DataColumn
        
        Private columnSUMK_RAZR As Global.System.Data.DataColumn
        
        Private columnD_END_RAZR As Global.System.Data.DataColumn
        
        Private columnSRC_LOAD As Global.System.Data.DataColumn
        
        Private columnPRIZ_NOT_USE As Global.System.Data.DataColumn
        
        Private columnD_PRED_PROJECT_DOG As Global.System.Data.DataColumn
        
        Private columnD_PRED_SIGNED_DOG As Global.System.Data.DataColumn
        
        Private columnTYPE_LOAD As Global.System.Data.DataColumn
        
        Private columnU_ISB_ID As Global.System.Data.DataColumn
        
        Private columnPR_SALDO As Global.System.Data.DataColumn
        
        Private columnP_NAMER As Global.System.Data.DataColumn
        
        Private columnP_SUB As Global.System.Data.DataColumn
        
        Private columnP_REGION As Global.System.Data.DataColumn
        
        Private columnP_CITY As Global.System.Data.DataColumn
        
        Private columnP_PUNKT As Global.System.Data.DataColumn
        
        Private columnP_STREET As Global.System.Data.DataColumn
        
        Private columnP_HOUSE As Global.System.Data.DataColumn
        
        Private columnP_KORPUS As Global.System.Data.DataColumn
        
        Private columnP_OFFICE As Global.System.Data.DataColumn
        
        Private columnP_OGRN As Global.System.Data.DataColumn
        
        Private columnP_DGR As Global.System.Data.DataColumn
        
        Private columnP_INN As Global.System.Data.DataColumn
        
        Private columnP_KPP As Global.System.Data.DataColumn
        
        Private columnP_DOCUMENT_NUMBER As Global.System.Data.DataColumn
        
        Private columnP_DOCUMENT_DATE As Global.System.Data.DataColumn
        
        Private columnF1_7_2_KOD_DAYS As Global.System.Data.DataColumn
        
        Private columnMIGRATE_NOMER_IZM As Global.System.Data.DataColumn
        
        Private columnP_PRIZ_CREDITOR As Global.System.Data.DataColumn
        
        Private columnN_KONTR_DOG As Global.System.Data.DataColumn
        
        Private columnD_KONTR_DOG As Global.System.Data.DataColumn
        
        Private columnKVALK_DOG As Global.System.Data.DataColumn
        
        Private columnSUMK_DOG As Global.System.Data.DataColumn
        
        Private columnD_END_DOG As Global.System.Data.DataColumn
        
        Private columnR3_G7_DOG As Global.System.Data.DataColumn
        
        Private columnVID_USLUG_DOG As Global.System.Data.DataColumn
        
        Private columnNAMEP As Global.System.Data.DataColumn
        
        Private columnKODS As Global.System.Data.DataColumn
        
        Private columnN_PS_MOD As Global.System.Data.DataColumn
        
        Private columnD_PS_MOD As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_SELECT_LIST_PSRowDeleting As DOGOVOR_SELECT_LIST_PSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_SELECT_LIST_PSRowDeleted As DOGOVOR_SELECT_LIST_PSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddDOGOVOR_SELECT_LIST_PSRow(ByVal row As DOGOVOR_SELECT_LIST_PSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddDOGOVOR_SELECT_LIST_PSRow( _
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
                    ByVal UNI_ID As Global.System.Guid,  _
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
                    ByVal N_KONTR_DOG As String,  _
                    ByVal D_KONTR_DOG As Date,  _
                    ByVal KVALK_DOG As String,  _
                    ByVal SUMK_DOG As Decimal,  _
                    ByVal D_END_DOG As Date,  _
                    ByVal R3_G7_DOG As Decimal,  _
                    ByVal VID_USLUG_DOG As String,  _
                    ByVal NAMEP As String,  _
                    ByVal KODS As String,  _
                    ByVal N_PS_MOD As Integer,  _
                    ByVal D_PS_MOD As Date) As DOGOVOR_SELECT_LIST_PSRow
            Dim rowDOGOVOR_SELECT_LIST_PSRow As DOGOVOR_SELECT_LIST_PSRow = CType(Me.NewRow,DOGOVOR_SELECT_LIST_PSRow)
            Dim columnValuesArray() As Object = New Object() {BANK_ID, RESIDENT_ID, PS_ID, N_PS, DKOR, N_PS_OLD, N_PS_DR, D_CLOSE, O_CLOSE, F2_R61_G1___F2_R8_1_G1, F2_R61_G2___F2_R8_1_G2, F2_R61_G3___F2_R8_1_G3, F2_R61_G4___F2_R8_1_G4, F2_R62_G1___F2_R8_3_G1, F2_R62_G2___F2_R8_3_G2, F2_R63_USL, F2_R64_USL, F2_R65_MFK, F2_R65_EBRR, F2_R65_MB, F2_R65_DMFO, F2_R65_KRED, F2_R66_INVEST___F2_R9_3_INVEST, F2_R67_SUM___F2_R9_4_SUM, UPOLNOMR_ID1, D_UPOLNOMR1, UPOLNOMR_ID2, D_UPOLNOMR2, UPOLNOMB_ID, D_UPOLNOMB, DEL_FLAG, PRIM, D_PS, F1_R61_USL, F1_R62_SROK, F1_R63_D_LIST2, D_LOAD, D_AUTHORISE, NAMER, INN, KPP, OGRN, DGR, _SUB, _REGION, CITY, PUNKT, STREET, HOUSE, KORPUS, OFFICE, VID_USLUG, MIGRATE_SURROGAT_P, MIGRATE_SURROGAT_K, UNI_ID, EVENTKOR, D_CLOSE_DR, SALDO_SUMK_DR, SALDO_VALK_DR, D_PRED, D_UNLOAD_SELNEZO, DOG_ID, DOG_NPP, F2_R62_G3_DATE___F2_R8_3_G3_DATE, PR_CLOSE, D_REC_SEND_FTS, PRIM_REC_SEND_FTS, TYPE_DOC_PRED, DATE_DOC_PRED, TYPE_PS_NAPRAV, DATE_PS_NAPRAV, F2_R8_2, F2_R9_1_1, F2_R9_1_2, D_OFORM_PEREVOD, F1_VBK_R7_2_1_PRIZ, F1_VBK_R7_2_2_DAYS, NAMEB_OFORM, PRIZ_138, N_RAZR, D_RAZR, VALK_RAZR, SUMK_RAZR, D_END_RAZR, SRC_LOAD, PRIZ_NOT_USE, D_PRED_PROJECT_DOG, D_PRED_SIGNED_DOG, TYPE_LOAD, U_ISB_ID, PR_SALDO, P_NAMER, P_SUB, P_REGION, P_CITY, P_PUNKT, P_STREET, P_HOUSE, P_KORPUS, P_OFFICE, P_OGRN, P_DGR, P_INN, P_KPP, P_DOCUMENT_NUMBER, P_DOCUMENT_DATE, F1_7_2_KOD_DAYS, MIGRATE_NOMER_IZM, P_PRIZ_CREDITOR, N_KONTR_DOG, D_KONTR_DOG, KVALK_DOG, SUMK_DOG, D_END_DOG, R3_G7_DOG, VID_USLUG_DOG, NAMEP, KODS, N_PS_MOD, D_PS_MOD}
            rowDOGOVOR_SELECT_LIST_PSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDOGOVOR_SELECT_LIST_PSRow)
            Return rowDOGOVOR_SELECT_LIST_PSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function FindByBANK_IDRESIDENT_IDPS_ID(ByVal BANK_ID As Integer, ByVal RESIDENT_ID As Integer, ByVal PS_ID As Integer) As DOGOVOR_SELECT_LIST_PSRow
            Return CType(Me.Rows.Find(New Object() {BANK_ID, RESIDENT_ID, PS_ID}),DOGOVOR_SELECT_LIST_PSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As DOGOVOR_SELECT_LIST_PSDataTable = CType(MyBase.Clone,DOGOVOR_SELECT_LIST_PSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New DOGOVOR_SELECT_LIST_PSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnBANK_ID = MyBase.Columns("BANK_ID")
            Me.columnRESIDENT_ID = MyBase.Columns("RESIDENT_ID")
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnN_PS = MyBase.Columns("N_PS")
            Me.columnDKOR = MyBase.Columns("DKOR")
            Me.columnN_PS_OLD = MyBase.Columns("N_PS_OLD")
            Me.columnN_PS_DR = MyBase.Columns("N_PS_DR")
            Me.columnD_CLOSE = MyBase.Columns("D_CLOSE")
            Me.columnO_CLOSE = MyBase.Columns("O_CLOSE")
            Me.columnF2_R61_G1___F2_R8_1_G1 = MyBase.Columns("F2_R61_G1___F2_R8_1_G1")
            Me.columnF2_R61_G2___F2_R8_1_G2 = MyBase.Columns("F2_R61_G2___F2_R8_1_G2")
            Me.columnF2_R61_G3___F2_R8_1_G3 = MyBase.Columns("F2_R61_G3___F2_R8_1_G3")
            Me.columnF2_R61_G4___F2_R8_1_G4 = MyBase.Columns("F2_R61_G4___F2_R8_1_G4")
            Me.columnF2_R62_G1___F2_R8_3_G1 = MyBase.Columns("F2_R62_G1___F2_R8_3_G1")
            Me.columnF2_R62_G2___F2_R8_3_G2 = MyBase.Columns("F2_R62_G2___F2_R8_3_G2")
            Me.columnF2_R63_USL = MyBase.Columns("F2_R63_USL")
            Me.columnF2_R64_USL = MyBase.Columns("F2_R64_USL")
            Me.columnF2_R65_MFK = MyBase.Columns("F2_R65_MFK")
            Me.columnF2_R65_EBRR = MyBase.Columns("F2_R65_EBRR")
            Me.columnF2_R65_MB = MyBase.Columns("F2_R65_MB")
            Me.columnF2_R65_DMFO = MyBase.Columns("F2_R65_DMFO")
            Me.columnF2_R65_KRED = MyBase.Columns("F2_R65_KRED")
            Me.columnF2_R66_INVEST___F2_R9_3_INVEST = MyBase.Columns("F2_R66_INVEST___F2_R9_3_INVEST")
            Me.columnF2_R67_SUM___F2_R9_4_SUM = MyBase.Columns("F2_R67_SUM___F2_R9_4_SUM")
            Me.columnUPOLNOMR_ID1 = MyBase.Columns("UPOLNOMR_ID1")
            Me.columnD_UPOLNOMR1 = MyBase.Columns("D_UPOLNOMR1")
            Me.columnUPOLNOMR_ID2 = MyBase.Columns("UPOLNOMR_ID2")
            Me.columnD_UPOLNOMR2 = MyBase.Columns("D_UPOLNOMR2")
            Me.columnUPOLNOMB_ID = MyBase.Columns("UPOLNOMB_ID")
            Me.columnD_UPOLNOMB = MyBase.Columns("D_UPOLNOMB")
            Me.columnDEL_FLAG = MyBase.Columns("DEL_FLAG")
            Me.columnPRIM = MyBase.Columns("PRIM")
            Me.columnD_PS = MyBase.Columns("D_PS")
            Me.columnF1_R61_USL = MyBase.Columns("F1_R61_USL")
            Me.columnF1_R62_SROK = MyBase.Columns("F1_R62_SROK")
            Me.columnF1_R63_D_LIST2 = MyBase.Columns("F1_R63_D_LIST2")
            Me.columnD_LOAD = MyBase.Columns("D_LOAD")
            Me.columnD_AUTHORISE = MyBase.Columns("D_AUTHORISE")
            Me.columnNAMER = MyBase.Columns("NAMER")
            Me.columnINN = MyBase.Columns("INN")
            Me.columnKPP = MyBase.Columns("KPP")
            Me.columnOGRN = MyBase.Columns("OGRN")
            Me.columnDGR = MyBase.Columns("DGR")
            Me.columnSUB = MyBase.Columns("SUB")
            Me.columnREGION = MyBase.Columns("REGION")
            Me.columnCITY = MyBase.Columns("CITY")
            Me.columnPUNKT = MyBase.Columns("PUNKT")
            Me.columnSTREET = MyBase.Columns("STREET")
            Me.columnHOUSE = MyBase.Columns("HOUSE")
            Me.columnKORPUS = MyBase.Columns("KORPUS")
            Me.columnOFFICE = MyBase.Columns("OFFICE")
            Me.columnVID_USLUG = MyBase.Columns("VID_USLUG")
            Me.columnMIGRATE_SURROGAT_P = MyBase.Columns("MIGRATE_SURROGAT_P")
            Me.columnMIGRATE_SURROGAT_K = MyBase.Columns("MIGRATE_SURROGAT_K")
            Me.columnUNI_ID = MyBase.Columns("UNI_ID")
            Me.columnEVENTKOR = MyBase.Columns("EVENTKOR")
            Me.columnD_CLOSE_DR = MyBase.Columns("D_CLOSE_DR")
            Me.columnSALDO_SUMK_DR = MyBase.Columns("SALDO_SUMK_DR")
            Me.columnSALDO_VALK_DR = MyBase.Columns("SALDO_VALK_DR")
            Me.columnD_PRED = MyBase.Columns("D_PRED")
            Me.columnD_UNLOAD_SELNEZO = MyBase.Columns("D_UNLOAD_SELNEZO")
            Me.columnDOG_ID = MyBase.Columns("DOG_ID")
            Me.columnDOG_NPP = MyBase.Columns("DOG_NPP")
            Me.columnF2_R62_G3_DATE___F2_R8_3_G3_DATE = MyBase.Columns("F2_R62_G3_DATE___F2_R8_3_G3_DATE")
            Me.columnPR_CLOSE = MyBase.Columns("PR_CLOSE")
            Me.columnD_REC_SEND_FTS = MyBase.Columns("D_REC_SEND_FTS")
            Me.columnPRIM_REC_SEND_FTS = MyBase.Columns("PRIM_REC_SEND_FTS")
            Me.columnTYPE_DOC_PRED = MyBase.Columns("TYPE_DOC_PRED")
            Me.columnDATE_DOC_PRED = MyBase.Columns("DATE_DOC_PRED")
            Me.columnTYPE_PS_NAPRAV = MyBase.Columns("TYPE_PS_NAPRAV")
            Me.columnDATE_PS_NAPRAV = MyBase.Columns("DATE_PS_NAPRAV")
            Me.columnF2_R8_2 = MyBase.Columns("F2_R8_2")
            Me.columnF2_R9_1_1 = MyBase.Columns("F2_R9_1_1")
            Me.columnF2_R9_1_2 = MyBase.Columns("F2_R9_1_2")
            Me.columnD_OFORM_PEREVOD = MyBase.Columns("D_OFORM_PEREVOD")
            Me.columnF1_VBK_R7_2_1_PRIZ = MyBase.Columns("F1_VBK_R7_2_1_PRIZ")
            Me.columnF1_VBK_R7_2_2_DAYS = MyBase.Columns("F1_VBK_R7_2_2_DAYS")
            Me.columnNAMEB_OFORM = MyBase.Columns("NAMEB_OFORM")
            Me.columnPRIZ_138 = MyBase.Columns("PRIZ_138")
            Me.columnN_RAZR = MyBase.Columns("N_RAZR")
            Me.columnD_RAZR = MyBase.Columns("D_RAZR")
            Me.columnVALK_RAZR = MyBase.Columns("VALK_RAZR")
            Me.columnSUMK_RAZR = MyBase.Columns("SUMK_RAZR")
            Me.columnD_END_RAZR = MyBase.Columns("D_END_RAZR")
            Me.columnSRC_LOAD = MyBase.Columns("SRC_LOAD")
            Me.columnPRIZ_NOT_USE = MyBase.Columns("PRIZ_NOT_USE")
            Me.columnD_PRED_PROJECT_DOG = MyBase.Columns("D_PRED_PROJECT_DOG")
            Me.columnD_PRED_SIGNED_DOG = MyBase.Columns("D_PRED_SIGNED_DOG")
            Me.columnTYPE_LOAD = MyBase.Columns("TYPE_LOAD")
            Me.columnU_ISB_ID = MyBase.Columns("U_ISB_ID")
            Me.columnPR_SALDO = MyBase.Columns("PR_SALDO")
            Me.columnP_NAMER = MyBase.Columns("P_NAMER")
            Me.columnP_SUB = MyBase.Columns("P_SUB")
            Me.columnP_REGION = MyBase.Columns("P_REGION")
            Me.columnP_CITY = MyBase.Columns("P_CITY")
            Me.columnP_PUNKT = MyBase.Columns("P_PUNKT")
            Me.columnP_STREET = MyBase.Columns("P_STREET")
            Me.columnP_HOUSE = MyBase.Columns("P_HOUSE")
            Me.columnP_KORPUS = MyBase.Columns("P_KORPUS")
            Me.columnP_OFFICE = MyBase.Columns("P_OFFICE")
            Me.columnP_OGRN = MyBase.Columns("P_OGRN")
            Me.columnP_DGR = MyBase.Columns("P_DGR")
            Me.columnP_INN = MyBase.Columns("P_INN")
            Me.columnP_KPP = MyBase.Columns("P_KPP")
            Me.columnP_DOCUMENT_NUMBER = MyBase.Columns("P_DOCUMENT_NUMBER")
            Me.columnP_DOCUMENT_DATE = MyBase.Columns("P_DOCUMENT_DATE")
            Me.columnF1_7_2_KOD_DAYS = MyBase.Columns("F1_7_2_KOD_DAYS")
            Me.columnMIGRATE_NOMER_IZM = MyBase.Columns("MIGRATE_NOMER_IZM")
            Me.columnP_PRIZ_CREDITOR = MyBase.Columns("P_PRIZ_CREDITOR")
            Me.columnN_KONTR_DOG = MyBase.Columns("N_KONTR_DOG")
            Me.columnD_KONTR_DOG = MyBase.Columns("D_KONTR_DOG")
            Me.columnKVALK_DOG = MyBase.Columns("KVALK_DOG")
            Me.columnSUMK_DOG = MyBase.Columns("SUMK_DOG")
            Me.columnD_END_DOG = MyBase.Columns("D_END_DOG")
            Me.columnR3_G7_DOG = MyBase.Columns("R3_G7_DOG")
            Me.columnVID_USLUG_DOG = MyBase.Columns("VID_USLUG_DOG")
            Me.columnNAMEP = MyBase.Columns("NAMEP")
            Me.columnKODS = MyBase.Columns("KODS")
            Me.columnN_PS_MOD = MyBase.Columns("N_PS_MOD")
            Me.columnD_PS_MOD = MyBase.Columns("D_PS_MOD")
        End Sub
        
    End Class
    
End Class
