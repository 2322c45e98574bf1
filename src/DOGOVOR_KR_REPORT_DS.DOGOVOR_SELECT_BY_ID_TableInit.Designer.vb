Option Strict Off
Option Explicit On

Partial Public Class DOGOVOR_KR_REPORT_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class DOGOVOR_SELECT_BY_IDDataTable
        Inherits Global.System.Data.TypedTableBase(Of DOGOVOR_SELECT_BY_IDRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_SELECT_BY_IDRowDeleting As DOGOVOR_SELECT_BY_IDRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event DOGOVOR_SELECT_BY_IDRowDeleted As DOGOVOR_SELECT_BY_IDRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddDOGOVOR_SELECT_BY_IDRow(ByVal row As DOGOVOR_SELECT_BY_IDRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddDOGOVOR_SELECT_BY_IDRow( _
                    ByVal NAMEVID As String,  _
                    ByVal BANK_ID As Integer,  _
                    ByVal RESIDENT_ID As Integer,  _
                    ByVal DOG_ID As Integer,  _
                    ByVal DOG_NPP As Integer,  _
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
                    ByVal VID_USLUG As String,  _
                    ByVal KONTR_SROK As String,  _
                    ByVal PRIM As String,  _
                    ByVal PRIM_PREDMET As String,  _
                    ByVal PRIM_FIO_OTV As String,  _
                    ByVal D_LOAD As Date,  _
                    ByVal D_UNLOAD_SELNEZO As Date,  _
                    ByVal CHECK_321P As String,  _
                    ByVal UNI_ID As System.Guid,  _
                    ByVal DKOR As Date,  _
                    ByVal MIGRATE_SURROGAT_P As String,  _
                    ByVal MIGRATE_SURROGAT_K As String,  _
                    ByVal DEL_FLAG As String,  _
                    ByVal PR_CLOSE As String,  _
                    ByVal U_ISB_ID As String,  _
                    ByVal D_AUTHORISE As Date,  _
                    ByVal PRIZ_PROLONG As String,  _
                    ByVal COMMON_GUID As String,  _
                    ByVal NAMEV As String,  _
                    ByVal NAMEP As String,  _
                    ByVal KODS As String,  _
                    ByVal IN_PART_KODS As String,  _
                    ByVal PARTNER_ID1 As Integer,  _
                    ByVal NAMER As String,  _
                    ByVal NAMEB As String,  _
                    ByVal KODS1 As String,  _
                    ByVal PS_ID As Integer,  _
                    ByVal N_PS As String,  _
                    ByVal D_PS As Date,  _
                    ByVal D_CLOSE As Date,  _
                    ByVal PR_LAST As Integer,  _
                    ByVal PR_READY_SELECT As Integer,  _
                    ByVal PR_PS_CLOSE As Integer,  _
                    ByVal PR_CLOSE1 As String) As DOGOVOR_SELECT_BY_IDRow
            Dim rowDOGOVOR_SELECT_BY_IDRow As DOGOVOR_SELECT_BY_IDRow = CType(Me.NewRow,DOGOVOR_SELECT_BY_IDRow)
            Dim columnValuesArray() As Object = New Object() {NAMEVID, BANK_ID, RESIDENT_ID, DOG_ID, DOG_NPP, PARTNER_ID, IN_PART_BANK_ID, VID_KONTR, N_KONTR, D_KONTR, N_DOPSOGL, D_DOPSOGL, KVALK, SUMK, D_BEGIN, D_END, R3_G7, F1_R3_G8, F1_R3_G9, F1_R3_G10, F2_R3_G8, F2_R3_G9, F2_R3_G10___F2_R3_1_G9, VID_USLUG, KONTR_SROK, PRIM, PRIM_PREDMET, PRIM_FIO_OTV, D_LOAD, D_UNLOAD_SELNEZO, CHECK_321P, UNI_ID, DKOR, MIGRATE_SURROGAT_P, MIGRATE_SURROGAT_K, DEL_FLAG, PR_CLOSE, U_ISB_ID, D_AUTHORISE, PRIZ_PROLONG, COMMON_GUID, NAMEV, NAMEP, KODS, IN_PART_KODS, PARTNER_ID1, NAMER, NAMEB, KODS1, PS_ID, N_PS, D_PS, D_CLOSE, PR_LAST, PR_READY_SELECT, PR_PS_CLOSE, PR_CLOSE1}
            rowDOGOVOR_SELECT_BY_IDRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowDOGOVOR_SELECT_BY_IDRow)
            Return rowDOGOVOR_SELECT_BY_IDRow
        End Function
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNAMEVID = Me.Columns("NAMEVID")
            Me.columnBANK_ID = Me.Columns("BANK_ID")
            Me.columnRESIDENT_ID = Me.Columns("RESIDENT_ID")
            Me.columnDOG_ID = Me.Columns("DOG_ID")
            Me.columnDOG_NPP = Me.Columns("DOG_NPP")
            Me.columnPARTNER_ID = Me.Columns("PARTNER_ID")
            Me.columnIN_PART_BANK_ID = Me.Columns("IN_PART_BANK_ID")
            Me.columnVID_KONTR = Me.Columns("VID_KONTR")
            Me.columnN_KONTR = Me.Columns("N_KONTR")
            Me.columnD_KONTR = Me.Columns("D_KONTR")
            Me.columnN_DOPSOGL = Me.Columns("N_DOPSOGL")
            Me.columnD_DOPSOGL = Me.Columns("D_DOPSOGL")
            Me.columnKVALK = Me.Columns("KVALK")
            Me.columnSUMK = Me.Columns("SUMK")
            Me.columnD_BEGIN = Me.Columns("D_BEGIN")
            Me.columnD_END = Me.Columns("D_END")
            Me.columnR3_G7 = Me.Columns("R3_G7")
            Me.columnF1_R3_G8 = Me.Columns("F1_R3_G8")
            Me.columnF1_R3_G9 = Me.Columns("F1_R3_G9")
            Me.columnF1_R3_G10 = Me.Columns("F1_R3_G10")
            Me.columnF2_R3_G8 = Me.Columns("F2_R3_G8")
            Me.columnF2_R3_G9 = Me.Columns("F2_R3_G9")
            Me.columnF2_R3_G10___F2_R3_1_G9 = Me.Columns("F2_R3_G10___F2_R3_1_G9")
            Me.columnVID_USLUG = Me.Columns("VID_USLUG")
            Me.columnKONTR_SROK = Me.Columns("KONTR_SROK")
            Me.columnPRIM = Me.Columns("PRIM")
            Me.columnPRIM_PREDMET = Me.Columns("PRIM_PREDMET")
            Me.columnPRIM_FIO_OTV = Me.Columns("PRIM_FIO_OTV")
            Me.columnD_LOAD = Me.Columns("D_LOAD")
            Me.columnD_UNLOAD_SELNEZO = Me.Columns("D_UNLOAD_SELNEZO")
            Me.columnCHECK_321P = Me.Columns("CHECK_321P")
            Me.columnUNI_ID = Me.Columns("UNI_ID")
            Me.columnDKOR = Me.Columns("DKOR")
            Me.columnMIGRATE_SURROGAT_P = Me.Columns("MIGRATE_SURROGAT_P")
            Me.columnMIGRATE_SURROGAT_K = Me.Columns("MIGRATE_SURROGAT_K")
            Me.columnDEL_FLAG = Me.Columns("DEL_FLAG")
            Me.columnPR_CLOSE = Me.Columns("PR_CLOSE")
            Me.columnU_ISB_ID = Me.Columns("U_ISB_ID")
            Me.columnD_AUTHORISE = Me.Columns("D_AUTHORISE")
            Me.columnPRIZ_PROLONG = Me.Columns("PRIZ_PROLONG")
            Me.columnCOMMON_GUID = Me.Columns("COMMON_GUID")
            Me.columnNAMEV = Me.Columns("NAMEV")
            Me.columnNAMEP = Me.Columns("NAMEP")
            Me.columnKODS = Me.Columns("KODS")
            Me.columnIN_PART_KODS = Me.Columns("IN_PART_KODS")
            Me.columnPARTNER_ID1 = Me.Columns("PARTNER_ID1")
            Me.columnNAMER = Me.Columns("NAMER")
            Me.columnNAMEB = Me.Columns("NAMEB")
            Me.columnKODS1 = Me.Columns("KODS1")
            Me.columnPS_ID = Me.Columns("PS_ID")
            Me.columnN_PS = Me.Columns("N_PS")
            Me.columnD_PS = Me.Columns("D_PS")
            Me.columnD_CLOSE = Me.Columns("D_CLOSE")
            Me.columnPR_LAST = Me.Columns("PR_LAST")
            Me.columnPR_READY_SELECT = Me.Columns("PR_READY_SELECT")
            Me.columnPR_PS_CLOSE = Me.Columns("PR_PS_CLOSE")
            Me.columnPR_CLOSE1 = Me.Columns("PR_CLOSE1")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNAMEVID = New Global.System.Data.DataColumn("NAMEVID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNAMEVID)
            Me.columnBANK_ID = New Global.System.Data.DataColumn("BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnBANK_ID)
            Me.columnRESIDENT_ID = New Global.System.Data.DataColumn("RESIDENT_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnRESIDENT_ID)
            Me.columnDOG_ID = New Global.System.Data.DataColumn("DOG_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDOG_ID)
            Me.columnDOG_NPP = New Global.System.Data.DataColumn("DOG_NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDOG_NPP)
            Me.columnPARTNER_ID = New Global.System.Data.DataColumn("PARTNER_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPARTNER_ID)
            Me.columnIN_PART_BANK_ID = New Global.System.Data.DataColumn("IN_PART_BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnIN_PART_BANK_ID)
            Me.columnVID_KONTR = New Global.System.Data.DataColumn("VID_KONTR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnVID_KONTR)
            Me.columnN_KONTR = New Global.System.Data.DataColumn("N_KONTR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnN_KONTR)
            Me.columnD_KONTR = New Global.System.Data.DataColumn("D_KONTR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnD_KONTR)
            Me.columnN_DOPSOGL = New Global.System.Data.DataColumn("N_DOPSOGL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnN_DOPSOGL)
            Me.columnD_DOPSOGL = New Global.System.Data.DataColumn("D_DOPSOGL", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnD_DOPSOGL)
            Me.columnKVALK = New Global.System.Data.DataColumn("KVALK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnKVALK)
            Me.columnSUMK = New Global.System.Data.DataColumn("SUMK", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnSUMK)
            Me.columnD_BEGIN = New Global.System.Data.DataColumn("D_BEGIN", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnD_BEGIN)
            Me.columnD_END = New Global.System.Data.DataColumn("D_END", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnD_END)
            Me.columnR3_G7 = New Global.System.Data.DataColumn("R3_G7", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnR3_G7)
            Me.columnF1_R3_G8 = New Global.System.Data.DataColumn("F1_R3_G8", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnF1_R3_G8)
            Me.columnF1_R3_G9 = New Global.System.Data.DataColumn("F1_R3_G9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnF1_R3_G9)
            Me.columnF1_R3_G10 = New Global.System.Data.DataColumn("F1_R3_G10", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnF1_R3_G10)
            Me.columnF2_R3_G8 = New Global.System.Data.DataColumn("F2_R3_G8", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnF2_R3_G8)
            Me.columnF2_R3_G9 = New Global.System.Data.DataColumn("F2_R3_G9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnF2_R3_G9)
            Me.columnF2_R3_G10___F2_R3_1_G9 = New Global.System.Data.DataColumn("F2_R3_G10___F2_R3_1_G9", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnF2_R3_G10___F2_R3_1_G9)
            Me.columnVID_USLUG = New Global.System.Data.DataColumn("VID_USLUG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnVID_USLUG)
            Me.columnKONTR_SROK = New Global.System.Data.DataColumn("KONTR_SROK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnKONTR_SROK)
            Me.columnPRIM = New Global.System.Data.DataColumn("PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPRIM)
            Me.columnPRIM_PREDMET = New Global.System.Data.DataColumn("PRIM_PREDMET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPRIM_PREDMET)
            Me.columnPRIM_FIO_OTV = New Global.System.Data.DataColumn("PRIM_FIO_OTV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPRIM_FIO_OTV)
            Me.columnD_LOAD = New Global.System.Data.DataColumn("D_LOAD", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnD_LOAD)
            Me.columnD_UNLOAD_SELNEZO = New Global.System.Data.DataColumn("D_UNLOAD_SELNEZO", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnD_UNLOAD_SELNEZO)
            Me.columnCHECK_321P = New Global.System.Data.DataColumn("CHECK_321P", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCHECK_321P)
            Me.columnUNI_ID = New Global.System.Data.DataColumn("UNI_ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnUNI_ID)
            Me.columnDKOR = New Global.System.Data.DataColumn("DKOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDKOR)
            Me.columnMIGRATE_SURROGAT_P = New Global.System.Data.DataColumn("MIGRATE_SURROGAT_P", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnMIGRATE_SURROGAT_P)
            Me.columnMIGRATE_SURROGAT_K = New Global.System.Data.DataColumn("MIGRATE_SURROGAT_K", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnMIGRATE_SURROGAT_K)
            Me.columnDEL_FLAG = New Global.System.Data.DataColumn("DEL_FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnDEL_FLAG)
            Me.columnPR_CLOSE = New Global.System.Data.DataColumn("PR_CLOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPR_CLOSE)
            Me.columnU_ISB_ID = New Global.System.Data.DataColumn("U_ISB_ID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnU_ISB_ID)
            Me.columnD_AUTHORISE = New Global.System.Data.DataColumn("D_AUTHORISE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnD_AUTHORISE)
            Me.columnPRIZ_PROLONG = New Global.System.Data.DataColumn("PRIZ_PROLONG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPRIZ_PROLONG)
            Me.columnCOMMON_GUID = New Global.System.Data.DataColumn("COMMON_GUID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnCOMMON_GUID)
            Me.columnNAMEV = New Global.System.Data.DataColumn("NAMEV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNAMEV)
            Me.columnNAMEP = New Global.System.Data.DataColumn("NAMEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNAMEP)
            Me.columnKODS = New Global.System.Data.DataColumn("KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnKODS)
            Me.columnIN_PART_KODS = New Global.System.Data.DataColumn("IN_PART_KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnIN_PART_KODS)
            Me.columnPARTNER_ID1 = New Global.System.Data.DataColumn("PARTNER_ID1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPARTNER_ID1)
            Me.columnNAMER = New Global.System.Data.DataColumn("NAMER", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNAMER)
            Me.columnNAMEB = New Global.System.Data.DataColumn("NAMEB", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnNAMEB)
            Me.columnKODS1 = New Global.System.Data.DataColumn("KODS1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnKODS1)
            Me.columnPS_ID = New Global.System.Data.DataColumn("PS_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPS_ID)
            Me.columnN_PS = New Global.System.Data.DataColumn("N_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnN_PS)
            Me.columnD_PS = New Global.System.Data.DataColumn("D_PS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnD_PS)
            Me.columnD_CLOSE = New Global.System.Data.DataColumn("D_CLOSE", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnD_CLOSE)
            Me.columnPR_LAST = New Global.System.Data.DataColumn("PR_LAST", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPR_LAST)
            Me.columnPR_READY_SELECT = New Global.System.Data.DataColumn("PR_READY_SELECT", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPR_READY_SELECT)
            Me.columnPR_PS_CLOSE = New Global.System.Data.DataColumn("PR_PS_CLOSE", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPR_PS_CLOSE)
            Me.columnPR_CLOSE1 = New Global.System.Data.DataColumn("PR_CLOSE1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnPR_CLOSE1)
            Me.columnNAMEVID.ReadOnly = true
            Me.columnNAMEVID.MaxLength = 504
            Me.columnBANK_ID.AllowDBNull = false
            Me.columnRESIDENT_ID.AllowDBNull = false
            Me.columnDOG_ID.AllowDBNull = false
            Me.columnDOG_NPP.AllowDBNull = false
            Me.columnPARTNER_ID.AllowDBNull = false
            Me.columnVID_KONTR.AllowDBNull = false
            Me.columnVID_KONTR.MaxLength = 3
            Me.columnN_KONTR.AllowDBNull = false
            Me.columnN_KONTR.MaxLength = 100
            Me.columnD_KONTR.AllowDBNull = false
            Me.columnN_DOPSOGL.MaxLength = 100
            Me.columnKVALK.AllowDBNull = false
            Me.columnKVALK.MaxLength = 3
            Me.columnSUMK.AllowDBNull = false
            Me.columnF1_R3_G8.MaxLength = 1
            Me.columnF1_R3_G9.MaxLength = 1
            Me.columnF1_R3_G10.MaxLength = 1
            Me.columnF2_R3_G9.MaxLength = 1
            Me.columnF2_R3_G10___F2_R3_1_G9.MaxLength = 1
            Me.columnVID_USLUG.MaxLength = 7
            Me.columnKONTR_SROK.MaxLength = 4
            Me.columnPRIM.MaxLength = 2000
            Me.columnPRIM_PREDMET.MaxLength = 200
            Me.columnPRIM_FIO_OTV.MaxLength = 100
            Me.columnCHECK_321P.MaxLength = 1
            Me.columnDKOR.AllowDBNull = false
            Me.columnMIGRATE_SURROGAT_P.MaxLength = 25
            Me.columnMIGRATE_SURROGAT_K.MaxLength = 25
            Me.columnDEL_FLAG.MaxLength = 1
            Me.columnPR_CLOSE.MaxLength = 1
            Me.columnU_ISB_ID.AllowDBNull = false
            Me.columnU_ISB_ID.MaxLength = 40
            Me.columnPRIZ_PROLONG.MaxLength = 1
            Me.columnCOMMON_GUID.AllowDBNull = false
            Me.columnCOMMON_GUID.MaxLength = 40
            Me.columnNAMEV.AllowDBNull = false
            Me.columnNAMEV.MaxLength = 100
            Me.columnNAMEP.AllowDBNull = false
            Me.columnNAMEP.MaxLength = 300
            Me.columnKODS.AllowDBNull = false
            Me.columnKODS.MaxLength = 3
            Me.columnIN_PART_KODS.AllowDBNull = false
            Me.columnIN_PART_KODS.MaxLength = 3
            Me.columnPARTNER_ID1.AllowDBNull = false
            Me.columnNAMER.AllowDBNull = false
            Me.columnNAMER.MaxLength = 300
            Me.columnNAMEB.MaxLength = 300
            Me.columnKODS1.MaxLength = 3
            Me.columnN_PS.MaxLength = 22
            Me.columnPR_LAST.ReadOnly = true
            Me.columnPR_READY_SELECT.ReadOnly = true
            Me.columnPR_PS_CLOSE.ReadOnly = true
            Me.columnPR_CLOSE1.MaxLength = 1
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewDOGOVOR_SELECT_BY_IDRow() As DOGOVOR_SELECT_BY_IDRow
            Return CType(Me.NewRow,DOGOVOR_SELECT_BY_IDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New DOGOVOR_SELECT_BY_IDRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(DOGOVOR_SELECT_BY_IDRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.DOGOVOR_SELECT_BY_IDRowChangedEvent) Is Nothing) Then
                RaiseEvent DOGOVOR_SELECT_BY_IDRowChanged(Me, New DOGOVOR_SELECT_BY_IDRowChangeEvent(CType(e.Row,DOGOVOR_SELECT_BY_IDRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.DOGOVOR_SELECT_BY_IDRowChangingEvent) Is Nothing) Then
                RaiseEvent DOGOVOR_SELECT_BY_IDRowChanging(Me, New DOGOVOR_SELECT_BY_IDRowChangeEvent(CType(e.Row,DOGOVOR_SELECT_BY_IDRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
