Partial Public Class VBK_CONTRACT_138I_181I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class PS_SELECT_BY_IDDataTable
        Inherits Global.System.Data.TypedTableBase(Of PS_SELECT_BY_IDRow)
        
        Private columnF1_7_2_KOD_DAYS As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property F1_7_2_KOD_DAYSColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnF1_7_2_KOD_DAYS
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As PS_SELECT_BY_IDRow
            Get
                Return CType(Me.Rows(index),PS_SELECT_BY_IDRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_BY_IDRowChanging As PS_SELECT_BY_IDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_BY_IDRowChanged As PS_SELECT_BY_IDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_BY_IDRowDeleting As PS_SELECT_BY_IDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event PS_SELECT_BY_IDRowDeleted As PS_SELECT_BY_IDRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddPS_SELECT_BY_IDRow(ByVal row As PS_SELECT_BY_IDRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddPS_SELECT_BY_IDRow( _
                    ByVal BANK_ID As Integer,  _
                    ByVal RESIDENT_ID As Integer,  _
                    ByVal PS_ID As Integer,  _
                    ByVal PARTNER_ID As Integer,  _
                    ByVal N_PS As String,  _
                    ByVal IS_CONTRACT As Integer,  _
                    ByVal D_PS As Date,  _
                    ByVal DKOR As Date,  _
                    ByVal N_PS_OLD As String,  _
                    ByVal N_PS_DR As String,  _
                    ByVal N_PS_MOD As Integer,  _
                    ByVal D_PS_MOD As Date,  _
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
                    ByVal N_KONTR As String,  _
                    ByVal D_KONTR As Date,  _
                    ByVal N_DOPSOGL As String,  _
                    ByVal D_DOPSOGL As Date,  _
                    ByVal KVALK As String,  _
                    ByVal SUMK As Decimal,  _
                    ByVal DOGOVOR_SUMK_CR As String,  _
                    ByVal D_BEGIN As Date,  _
                    ByVal D_BEGIN_FIRST As Date,  _
                    ByVal D_END As Date,  _
                    ByVal R3_G7 As Decimal,  _
                    ByVal F1_R3_G8 As String,  _
                    ByVal F1_R3_G9 As String,  _
                    ByVal F1_R3_G10 As String,  _
                    ByVal F2_R3_G8 As Decimal,  _
                    ByVal F2_R3_G9 As String,  _
                    ByVal F2_R3_G10___F2_R3_1_G9 As String,  _
                    ByVal CHECK_321P As String,  _
                    ByVal BANK_ID1 As Integer,  _
                    ByVal RESIDENT_ID1 As Integer,  _
                    ByVal PARTNER_ID1 As Integer,  _
                    ByVal NAMEP As String,  _
                    ByVal KODS As String,  _
                    ByVal INN1 As String,  _
                    ByVal ADRES As String,  _
                    ByVal [TYPE] As String,  _
                    ByVal REGION1 As String,  _
                    ByVal PUNKT1 As String,  _
                    ByVal STREET1 As String,  _
                    ByVal HOUSE1 As String,  _
                    ByVal KORPUS1 As String,  _
                    ByVal OFFICE1 As String,  _
                    ByVal OGRNIP As String,  _
                    ByVal KIO As String,  _
                    ByVal OKATO As String,  _
                    ByVal DGR1 As Date,  _
                    ByVal OKPO As String,  _
                    ByVal OKATO_LOC As String,  _
                    ByVal CHECK321P As String,  _
                    ByVal KODCN0 As String,  _
                    ByVal ADRESS_R0 As String,  _
                    ByVal ADRESS_G0 As String,  _
                    ByVal ADRESS_U0 As String,  _
                    ByVal ADRESS_D0 As String,  _
                    ByVal ADRESS_K0 As String,  _
                    ByVal ADRESS_O0 As String,  _
                    ByVal KD0 As String,  _
                    ByVal SD0 As String,  _
                    ByVal VD01 As String,  _
                    ByVal VD02 As String,  _
                    ByVal VD03 As Date,  _
                    ByVal VD04 As String,  _
                    ByVal VD05 As String,  _
                    ByVal VD06 As Date,  _
                    ByVal VD07 As Date,  _
                    ByVal MC_01 As String,  _
                    ByVal MC_02 As Date,  _
                    ByVal MC_03 As Date,  _
                    ByVal GR0 As Date,  _
                    ByVal BP_0 As String,  _
                    ByVal DEL_FLAG1 As String,  _
                    ByVal PR_CLOSE1 As String,  _
                    ByVal PRIZ_AFFILIATED As String,  _
                    ByVal DKOR1 As Date,  _
                    ByVal NAMES As String,  _
                    ByVal TELEX As String,  _
                    ByVal VALK_00130 As String,  _
                    ByVal SUMK_00130 As Decimal,  _
                    ByVal N_PS_MOD_LAST As Integer,  _
                    ByVal D_PS_MOD_LAST As Date,  _
                    ByVal D_SIGN_PEREOF_LAST As Date,  _
                    ByVal D_PRED_PEREOF_LAST As Date,  _
                    ByVal N_DOC_PEREOF_LAST As String,  _
                    ByVal N_RAZR As String,  _
                    ByVal D_RAZR As Date,  _
                    ByVal VALK_RAZR As String,  _
                    ByVal SUMK_RAZR As Decimal,  _
                    ByVal D_END_RAZR As Date,  _
                    ByVal PRIZ_138 As String,  _
                    ByVal PRIZ_NOT_USE As String,  _
                    ByVal D_PRED_PROJECT_DOG As Date,  _
                    ByVal D_PRED_SIGNED_DOG As Date,  _
                    ByVal PS_INN As String,  _
                    ByVal PR_SALDO As String,  _
                    ByVal U_ISB_ID As String,  _
                    ByVal P_PRIZ_CREDITOR As String,  _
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
                    ByVal F1_7_2_KOD_DAYS As Integer) As PS_SELECT_BY_IDRow
            Dim rowPS_SELECT_BY_IDRow As PS_SELECT_BY_IDRow = CType(Me.NewRow,PS_SELECT_BY_IDRow)
            Dim columnValuesArray() As Object = New Object() {BANK_ID, RESIDENT_ID, PS_ID, PARTNER_ID, N_PS, IS_CONTRACT, D_PS, DKOR, N_PS_OLD, N_PS_DR, N_PS_MOD, D_PS_MOD, D_CLOSE, O_CLOSE, F2_R61_G1___F2_R8_1_G1, F2_R61_G2___F2_R8_1_G2, F2_R61_G3___F2_R8_1_G3, F2_R61_G4___F2_R8_1_G4, F2_R62_G1___F2_R8_3_G1, F2_R62_G2___F2_R8_3_G2, F2_R63_USL, F2_R64_USL, F2_R65_MFK, F2_R65_EBRR, F2_R65_MB, F2_R65_DMFO, F2_R65_KRED, F2_R66_INVEST___F2_R9_3_INVEST, F2_R67_SUM___F2_R9_4_SUM, UPOLNOMR_ID1, D_UPOLNOMR1, UPOLNOMR_ID2, D_UPOLNOMR2, UPOLNOMB_ID, D_UPOLNOMB, DEL_FLAG, PRIM, F1_R61_USL, F1_R62_SROK, F1_R63_D_LIST2, D_LOAD, D_AUTHORISE, NAMER, INN, KPP, OGRN, DGR, _SUB, _REGION, CITY, PUNKT, STREET, HOUSE, KORPUS, OFFICE, VID_USLUG, MIGRATE_SURROGAT_P, MIGRATE_SURROGAT_K, UNI_ID, EVENTKOR, D_CLOSE_DR, SALDO_SUMK_DR, SALDO_VALK_DR, D_PRED, D_UNLOAD_SELNEZO, DOG_ID, DOG_NPP, F2_R62_G3_DATE___F2_R8_3_G3_DATE, PR_CLOSE, D_REC_SEND_FTS, PRIM_REC_SEND_FTS, TYPE_DOC_PRED, DATE_DOC_PRED, TYPE_PS_NAPRAV, DATE_PS_NAPRAV, F2_R8_2, F2_R9_1_1, F2_R9_1_2, D_OFORM_PEREVOD, F1_VBK_R7_2_1_PRIZ, F1_VBK_R7_2_2_DAYS, NAMEB_OFORM, N_KONTR, D_KONTR, N_DOPSOGL, D_DOPSOGL, KVALK, SUMK, DOGOVOR_SUMK_CR, D_BEGIN, D_BEGIN_FIRST, D_END, R3_G7, F1_R3_G8, F1_R3_G9, F1_R3_G10, F2_R3_G8, F2_R3_G9, F2_R3_G10___F2_R3_1_G9, CHECK_321P, BANK_ID1, RESIDENT_ID1, PARTNER_ID1, NAMEP, KODS, INN1, ADRES, [TYPE], REGION1, PUNKT1, STREET1, HOUSE1, KORPUS1, OFFICE1, OGRNIP, KIO, OKATO, DGR1, OKPO, OKATO_LOC, CHECK321P, KODCN0, ADRESS_R0, ADRESS_G0, ADRESS_U0, ADRESS_D0, ADRESS_K0, ADRESS_O0, KD0, SD0, VD01, VD02, VD03, VD04, VD05, VD06, VD07, MC_01, MC_02, MC_03, GR0, BP_0, DEL_FLAG1, PR_CLOSE1, PRIZ_AFFILIATED, DKOR1, NAMES, TELEX, VALK_00130, SUMK_00130, N_PS_MOD_LAST, D_PS_MOD_LAST, D_SIGN_PEREOF_LAST, D_PRED_PEREOF_LAST, N_DOC_PEREOF_LAST, N_RAZR, D_RAZR, VALK_RAZR, SUMK_RAZR, D_END_RAZR, PRIZ_138, PRIZ_NOT_USE, D_PRED_PROJECT_DOG, D_PRED_SIGNED_DOG, PS_INN, PR_SALDO, U_ISB_ID, P_PRIZ_CREDITOR, P_NAMER, P_SUB, P_REGION, P_CITY, P_PUNKT, P_STREET, P_HOUSE, P_KORPUS, P_OFFICE, P_OGRN, P_DGR, P_INN, P_KPP, P_DOCUMENT_NUMBER, P_DOCUMENT_DATE, P_PRIZ_CREDITOR_PRINT, P_NAMER_PRINT, P_SUB_PRINT, P_REGION_PRINT, P_CITY_PRINT, P_PUNKT_PRINT, P_STREET_PRINT, P_HOUSE_PRINT, P_KORPUS_PRINT, P_OFFICE_PRINT, P_OGRN_PRINT, P_DGR_PRINT, P_INN_PRINT, P_KPP_PRINT, P_DOCUMENT_NUMBER_PRINT, P_DOCUMENT_DATE_PRINT, F1_7_2_KOD_DAYS}
            rowPS_SELECT_BY_IDRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowPS_SELECT_BY_IDRow)
            Return rowPS_SELECT_BY_IDRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As PS_SELECT_BY_IDDataTable = CType(MyBase.Clone,PS_SELECT_BY_IDDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PS_SELECT_BY_IDDataTable()
        End Function
        
    End Class
    
End Class
