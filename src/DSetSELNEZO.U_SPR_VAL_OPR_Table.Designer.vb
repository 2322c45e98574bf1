Option Strict Off
Option Explicit On

Partial Public Class DSetSELNEZO
    Inherits Global.System.Data.DataSet
    
    Partial Public Class U_SPR_VAL_OPRDataTable
        Inherits Global.System.Data.TypedTableBase(Of U_SPR_VAL_OPRRow)
        
        Private columnSELECT_FLAG As Global.System.Data.DataColumn
        
        Private columnSPR_ID As Global.System.Data.DataColumn
        
        Private columnD_PRED As Global.System.Data.DataColumn
        
        Private columnNPP As Global.System.Data.DataColumn
        
        Private columnN_UVED As Global.System.Data.DataColumn
        
        Private columnSCHET__N_SCHET As Global.System.Data.DataColumn
        
        Private columnD_SPR As Global.System.Data.DataColumn
        
        Private columnDIRECTION As Global.System.Data.DataColumn
        
        Private columnKODOP As Global.System.Data.DataColumn
        
        Private columnVALP As Global.System.Data.DataColumn
        
        Private columnSUMP As Global.System.Data.DataColumn
        
        Private columnVALK As Global.System.Data.DataColumn
        
        Private columnSUMK As Global.System.Data.DataColumn
        
        Private columnD_PRED_BANK As Global.System.Data.DataColumn
        
        Private columnPS__N_PS As Global.System.Data.DataColumn
        
        Private columnD_ZA As Global.System.Data.DataColumn
        
        Private columnN_ZA As Global.System.Data.DataColumn
        
        Private columnKKURS As Global.System.Data.DataColumn
        
        Private columnDKOR As Global.System.Data.DataColumn
        
        Private columnPRIM As Global.System.Data.DataColumn
        
        Private columnSCHET__KODV As Global.System.Data.DataColumn
        
        Private columnSCHET__D_OPEN As Global.System.Data.DataColumn
        
        Private columnSCHET__PRIM As Global.System.Data.DataColumn
        
        Private columnSCHET__TYPE_SCHET_ID As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR__FIO_R1 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR__DOL_R1 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR__PRIM_R1 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR__FIO_R2 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR__DOL_R2 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMR__PRIM_R2 As Global.System.Data.DataColumn
        
        Private columnUPOLNOMB__FIO As Global.System.Data.DataColumn
        
        Private columnUPOLNOMB__DOL As Global.System.Data.DataColumn
        
        Private columnUPOLNOMB__N_PECH As Global.System.Data.DataColumn
        
        Private columnUPOLNOMB__PRIM As Global.System.Data.DataColumn
        
        Private columnUNI_ID As Global.System.Data.DataColumn
        
        Private columnPS__UNI_ID As Global.System.Data.DataColumn
        
        Private columnPRIZ_138 As Global.System.Data.DataColumn
        
        Private columnKODS_IN_BANK As Global.System.Data.DataColumn
        
        Private columnKOR As Global.System.Data.DataColumn
        
        Private columnD_UVED As Global.System.Data.DataColumn
        
        Private columnN_DOG As Global.System.Data.DataColumn
        
        Private columnD_DOG As Global.System.Data.DataColumn
        
        Private columnD_OZHID As Global.System.Data.DataColumn
        
        Private columnD_IZM_FOR_KOR As Global.System.Data.DataColumn
        
        Private columnD_SPR_DR_BANK As Global.System.Data.DataColumn
        
        Private columnN_KOR As Global.System.Data.DataColumn
        
        Private columnD_AVANS As Global.System.Data.DataColumn
        
        Private columnPR_PRED_DOC As Global.System.Data.DataColumn
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event U_SPR_VAL_OPRRowDeleting As U_SPR_VAL_OPRRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event U_SPR_VAL_OPRRowDeleted As U_SPR_VAL_OPRRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddU_SPR_VAL_OPRRow(ByVal row As U_SPR_VAL_OPRRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddU_SPR_VAL_OPRRow( _
                    ByVal SELECT_FLAG As Boolean,  _
                    ByVal SPR_ID As Integer,  _
                    ByVal D_PRED As Date,  _
                    ByVal NPP As Integer,  _
                    ByVal N_UVED As String,  _
                    ByVal SCHET__N_SCHET As String,  _
                    ByVal D_SPR As Date,  _
                    ByVal DIRECTION As String,  _
                    ByVal KODOP As String,  _
                    ByVal VALP As String,  _
                    ByVal SUMP As Decimal,  _
                    ByVal VALK As String,  _
                    ByVal SUMK As Decimal,  _
                    ByVal D_PRED_BANK As Date,  _
                    ByVal PS__N_PS As String,  _
                    ByVal D_ZA As Date,  _
                    ByVal N_ZA As String,  _
                    ByVal KKURS As Decimal,  _
                    ByVal DKOR As Date,  _
                    ByVal PRIM As String,  _
                    ByVal SCHET__KODV As String,  _
                    ByVal SCHET__D_OPEN As Date,  _
                    ByVal SCHET__PRIM As String,  _
                    ByVal SCHET__TYPE_SCHET_ID As Integer,  _
                    ByVal UPOLNOMR__FIO_R1 As String,  _
                    ByVal UPOLNOMR__DOL_R1 As String,  _
                    ByVal UPOLNOMR__PRIM_R1 As String,  _
                    ByVal UPOLNOMR__FIO_R2 As String,  _
                    ByVal UPOLNOMR__DOL_R2 As String,  _
                    ByVal UPOLNOMR__PRIM_R2 As String,  _
                    ByVal UPOLNOMB__FIO As String,  _
                    ByVal UPOLNOMB__DOL As String,  _
                    ByVal UPOLNOMB__N_PECH As String,  _
                    ByVal UPOLNOMB__PRIM As String,  _
                    ByVal UNI_ID As Global.System.Guid,  _
                    ByVal PS__UNI_ID As Global.System.Guid,  _
                    ByVal PRIZ_138 As String,  _
                    ByVal KODS_IN_BANK As String,  _
                    ByVal KOR As String,  _
                    ByVal D_UVED As Date,  _
                    ByVal N_DOG As String,  _
                    ByVal D_DOG As Date,  _
                    ByVal D_OZHID As Date,  _
                    ByVal D_IZM_FOR_KOR As Date,  _
                    ByVal D_SPR_DR_BANK As Date,  _
                    ByVal N_KOR As Integer,  _
                    ByVal D_AVANS As Date,  _
                    ByVal PR_PRED_DOC As String) As U_SPR_VAL_OPRRow
            Dim rowU_SPR_VAL_OPRRow As U_SPR_VAL_OPRRow = CType(Me.NewRow,U_SPR_VAL_OPRRow)
            Dim columnValuesArray() As Object = New Object() {SELECT_FLAG, SPR_ID, D_PRED, NPP, N_UVED, SCHET__N_SCHET, D_SPR, DIRECTION, KODOP, VALP, SUMP, VALK, SUMK, D_PRED_BANK, PS__N_PS, D_ZA, N_ZA, KKURS, DKOR, PRIM, SCHET__KODV, SCHET__D_OPEN, SCHET__PRIM, SCHET__TYPE_SCHET_ID, UPOLNOMR__FIO_R1, UPOLNOMR__DOL_R1, UPOLNOMR__PRIM_R1, UPOLNOMR__FIO_R2, UPOLNOMR__DOL_R2, UPOLNOMR__PRIM_R2, UPOLNOMB__FIO, UPOLNOMB__DOL, UPOLNOMB__N_PECH, UPOLNOMB__PRIM, UNI_ID, PS__UNI_ID, PRIZ_138, KODS_IN_BANK, KOR, D_UVED, N_DOG, D_DOG, D_OZHID, D_IZM_FOR_KOR, D_SPR_DR_BANK, N_KOR, D_AVANS, PR_PRED_DOC}
            rowU_SPR_VAL_OPRRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowU_SPR_VAL_OPRRow)
            Return rowU_SPR_VAL_OPRRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As U_SPR_VAL_OPRDataTable = CType(MyBase.Clone,U_SPR_VAL_OPRDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New U_SPR_VAL_OPRDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnSELECT_FLAG = MyBase.Columns("SELECT_FLAG")
            Me.columnSPR_ID = MyBase.Columns("SPR_ID")
            Me.columnD_PRED = MyBase.Columns("D_PRED")
            Me.columnNPP = MyBase.Columns("NPP")
            Me.columnN_UVED = MyBase.Columns("N_UVED")
            Me.columnSCHET__N_SCHET = MyBase.Columns("SCHET__N_SCHET")
            Me.columnD_SPR = MyBase.Columns("D_SPR")
            Me.columnDIRECTION = MyBase.Columns("DIRECTION")
            Me.columnKODOP = MyBase.Columns("KODOP")
            Me.columnVALP = MyBase.Columns("VALP")
            Me.columnSUMP = MyBase.Columns("SUMP")
            Me.columnVALK = MyBase.Columns("VALK")
            Me.columnSUMK = MyBase.Columns("SUMK")
            Me.columnD_PRED_BANK = MyBase.Columns("D_PRED_BANK")
            Me.columnPS__N_PS = MyBase.Columns("PS__N_PS")
            Me.columnD_ZA = MyBase.Columns("D_ZA")
            Me.columnN_ZA = MyBase.Columns("N_ZA")
            Me.columnKKURS = MyBase.Columns("KKURS")
            Me.columnDKOR = MyBase.Columns("DKOR")
            Me.columnPRIM = MyBase.Columns("PRIM")
            Me.columnSCHET__KODV = MyBase.Columns("SCHET__KODV")
            Me.columnSCHET__D_OPEN = MyBase.Columns("SCHET__D_OPEN")
            Me.columnSCHET__PRIM = MyBase.Columns("SCHET__PRIM")
            Me.columnSCHET__TYPE_SCHET_ID = MyBase.Columns("SCHET__TYPE_SCHET_ID")
            Me.columnUPOLNOMR__FIO_R1 = MyBase.Columns("UPOLNOMR__FIO_R1")
            Me.columnUPOLNOMR__DOL_R1 = MyBase.Columns("UPOLNOMR__DOL_R1")
            Me.columnUPOLNOMR__PRIM_R1 = MyBase.Columns("UPOLNOMR__PRIM_R1")
            Me.columnUPOLNOMR__FIO_R2 = MyBase.Columns("UPOLNOMR__FIO_R2")
            Me.columnUPOLNOMR__DOL_R2 = MyBase.Columns("UPOLNOMR__DOL_R2")
            Me.columnUPOLNOMR__PRIM_R2 = MyBase.Columns("UPOLNOMR__PRIM_R2")
            Me.columnUPOLNOMB__FIO = MyBase.Columns("UPOLNOMB__FIO")
            Me.columnUPOLNOMB__DOL = MyBase.Columns("UPOLNOMB__DOL")
            Me.columnUPOLNOMB__N_PECH = MyBase.Columns("UPOLNOMB__N_PECH")
            Me.columnUPOLNOMB__PRIM = MyBase.Columns("UPOLNOMB__PRIM")
            Me.columnUNI_ID = MyBase.Columns("UNI_ID")
            Me.columnPS__UNI_ID = MyBase.Columns("PS__UNI_ID")
            Me.columnPRIZ_138 = MyBase.Columns("PRIZ_138")
            Me.columnKODS_IN_BANK = MyBase.Columns("KODS_IN_BANK")
            Me.columnKOR = MyBase.Columns("KOR")
            Me.columnD_UVED = MyBase.Columns("D_UVED")
            Me.columnN_DOG = MyBase.Columns("N_DOG")
            Me.columnD_DOG = MyBase.Columns("D_DOG")
            Me.columnD_OZHID = MyBase.Columns("D_OZHID")
            Me.columnD_IZM_FOR_KOR = MyBase.Columns("D_IZM_FOR_KOR")
            Me.columnD_SPR_DR_BANK = MyBase.Columns("D_SPR_DR_BANK")
            Me.columnN_KOR = MyBase.Columns("N_KOR")
            Me.columnD_AVANS = MyBase.Columns("D_AVANS")
            Me.columnPR_PRED_DOC = MyBase.Columns("PR_PRED_DOC")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnSELECT_FLAG = New Global.System.Data.DataColumn("SELECT_FLAG", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSELECT_FLAG)
            Me.columnSPR_ID = New Global.System.Data.DataColumn("SPR_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPR_ID)
            Me.columnD_PRED = New Global.System.Data.DataColumn("D_PRED", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED)
            Me.columnNPP = New Global.System.Data.DataColumn("NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP)
            Me.columnN_UVED = New Global.System.Data.DataColumn("N_UVED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_UVED)
            Me.columnSCHET__N_SCHET = New Global.System.Data.DataColumn("SCHET__N_SCHET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCHET__N_SCHET)
            Me.columnD_SPR = New Global.System.Data.DataColumn("D_SPR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_SPR)
            Me.columnDIRECTION = New Global.System.Data.DataColumn("DIRECTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIRECTION)
            Me.columnKODOP = New Global.System.Data.DataColumn("KODOP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODOP)
            Me.columnVALP = New Global.System.Data.DataColumn("VALP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALP)
            Me.columnSUMP = New Global.System.Data.DataColumn("SUMP", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMP)
            Me.columnVALK = New Global.System.Data.DataColumn("VALK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVALK)
            Me.columnSUMK = New Global.System.Data.DataColumn("SUMK", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK)
            Me.columnD_PRED_BANK = New Global.System.Data.DataColumn("D_PRED_BANK", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED_BANK)
            Me.columnPS__N_PS = New Global.System.Data.DataColumn("PS__N_PS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS__N_PS)
            Me.columnD_ZA = New Global.System.Data.DataColumn("D_ZA", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_ZA)
            Me.columnN_ZA = New Global.System.Data.DataColumn("N_ZA", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_ZA)
            Me.columnKKURS = New Global.System.Data.DataColumn("KKURS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKKURS)
            Me.columnDKOR = New Global.System.Data.DataColumn("DKOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDKOR)
            Me.columnPRIM = New Global.System.Data.DataColumn("PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM)
            Me.columnSCHET__KODV = New Global.System.Data.DataColumn("SCHET__KODV", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCHET__KODV)
            Me.columnSCHET__D_OPEN = New Global.System.Data.DataColumn("SCHET__D_OPEN", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCHET__D_OPEN)
            Me.columnSCHET__PRIM = New Global.System.Data.DataColumn("SCHET__PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCHET__PRIM)
            Me.columnSCHET__TYPE_SCHET_ID = New Global.System.Data.DataColumn("SCHET__TYPE_SCHET_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSCHET__TYPE_SCHET_ID)
            Me.columnUPOLNOMR__FIO_R1 = New Global.System.Data.DataColumn("UPOLNOMR__FIO_R1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPOLNOMR__FIO_R1)
            Me.columnUPOLNOMR__DOL_R1 = New Global.System.Data.DataColumn("UPOLNOMR__DOL_R1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPOLNOMR__DOL_R1)
            Me.columnUPOLNOMR__PRIM_R1 = New Global.System.Data.DataColumn("UPOLNOMR__PRIM_R1", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPOLNOMR__PRIM_R1)
            Me.columnUPOLNOMR__FIO_R2 = New Global.System.Data.DataColumn("UPOLNOMR__FIO_R2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPOLNOMR__FIO_R2)
            Me.columnUPOLNOMR__DOL_R2 = New Global.System.Data.DataColumn("UPOLNOMR__DOL_R2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPOLNOMR__DOL_R2)
            Me.columnUPOLNOMR__PRIM_R2 = New Global.System.Data.DataColumn("UPOLNOMR__PRIM_R2", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPOLNOMR__PRIM_R2)
            Me.columnUPOLNOMB__FIO = New Global.System.Data.DataColumn("UPOLNOMB__FIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPOLNOMB__FIO)
            Me.columnUPOLNOMB__DOL = New Global.System.Data.DataColumn("UPOLNOMB__DOL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPOLNOMB__DOL)
            Me.columnUPOLNOMB__N_PECH = New Global.System.Data.DataColumn("UPOLNOMB__N_PECH", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPOLNOMB__N_PECH)
            Me.columnUPOLNOMB__PRIM = New Global.System.Data.DataColumn("UPOLNOMB__PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUPOLNOMB__PRIM)
            Me.columnUNI_ID = New Global.System.Data.DataColumn("UNI_ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUNI_ID)
            Me.columnPS__UNI_ID = New Global.System.Data.DataColumn("PS__UNI_ID", GetType(Global.System.Guid), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS__UNI_ID)
            Me.columnPRIZ_138 = New Global.System.Data.DataColumn("PRIZ_138", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_138)
            Me.columnKODS_IN_BANK = New Global.System.Data.DataColumn("KODS_IN_BANK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS_IN_BANK)
            Me.columnKOR = New Global.System.Data.DataColumn("KOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKOR)
            Me.columnD_UVED = New Global.System.Data.DataColumn("D_UVED", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_UVED)
            Me.columnN_DOG = New Global.System.Data.DataColumn("N_DOG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_DOG)
            Me.columnD_DOG = New Global.System.Data.DataColumn("D_DOG", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_DOG)
            Me.columnD_OZHID = New Global.System.Data.DataColumn("D_OZHID", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_OZHID)
            Me.columnD_IZM_FOR_KOR = New Global.System.Data.DataColumn("D_IZM_FOR_KOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_IZM_FOR_KOR)
            Me.columnD_SPR_DR_BANK = New Global.System.Data.DataColumn("D_SPR_DR_BANK", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_SPR_DR_BANK)
            Me.columnN_KOR = New Global.System.Data.DataColumn("N_KOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_KOR)
            Me.columnD_AVANS = New Global.System.Data.DataColumn("D_AVANS", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_AVANS)
            Me.columnPR_PRED_DOC = New Global.System.Data.DataColumn("PR_PRED_DOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_PRED_DOC)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewU_SPR_VAL_OPRRow() As U_SPR_VAL_OPRRow
            Return CType(Me.NewRow,U_SPR_VAL_OPRRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New U_SPR_VAL_OPRRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(U_SPR_VAL_OPRRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.U_SPR_VAL_OPRRowChangedEvent) Is Nothing) Then
                RaiseEvent U_SPR_VAL_OPRRowChanged(Me, New U_SPR_VAL_OPRRowChangeEvent(CType(e.Row,U_SPR_VAL_OPRRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.U_SPR_VAL_OPRRowChangingEvent) Is Nothing) Then
                RaiseEvent U_SPR_VAL_OPRRowChanging(Me, New U_SPR_VAL_OPRRowChangeEvent(CType(e.Row,U_SPR_VAL_OPRRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.U_SPR_VAL_OPRRowDeletedEvent) Is Nothing) Then
                RaiseEvent U_SPR_VAL_OPRRowDeleted(Me, New U_SPR_VAL_OPRRowChangeEvent(CType(e.Row,U_SPR_VAL_OPRRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.U_SPR_VAL_OPRRowDeletingEvent) Is Nothing) Then
                RaiseEvent U_SPR_VAL_OPRRowDeleting(Me, New U_SPR_VAL_OPRRowChangeEvent(CType(e.Row,U_SPR_VAL_OPRRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveU_SPR_VAL_OPRRow(ByVal row As U_SPR_VAL_OPRRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As DSetSELNEZO = New DSetSELNEZO()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "U_SPR_VAL_OPRDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
End Class
