Option Strict Off
Option Explicit On

Partial Class DSetSELNEZO
    Inherits Global.System.Data.DataSet

    Partial Public Class U_SPR_CONFIRMDataTable
        Inherits Global.System.Data.TypedTableBase(Of U_SPR_CONFIRMRow)

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property PRIM_VBK_GR12Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPRIM_VBK_GR12
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property KOR_GTDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnKOR_GTD
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property PR_911Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_911
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property N_KORColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnN_KOR
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property D_SPR_PREVColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnD_SPR_PREV
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property PR_NEVOZVRColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_NEVOZVR
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public ReadOnly Property PR_PROC_PLATColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_PROC_PLAT
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"), _
         Global.System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As U_SPR_CONFIRMRow
            Get
                Return CType(Me.Rows(index), U_SPR_CONFIRMRow)
            End Get
        End Property

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event U_SPR_CONFIRMRowChanging As U_SPR_CONFIRMRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event U_SPR_CONFIRMRowChanged As U_SPR_CONFIRMRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event U_SPR_CONFIRMRowDeleting As U_SPR_CONFIRMRowChangeEventHandler

        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Event U_SPR_CONFIRMRowDeleted As U_SPR_CONFIRMRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Overloads Sub AddU_SPR_CONFIRMRow(ByVal row As U_SPR_CONFIRMRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Overloads Function AddU_SPR_CONFIRMRow(ByVal SELECT_FLAG As Boolean, ByVal PS_ID As Integer, ByVal SPR_ID As Integer, ByVal D_PRED As Date, ByVal NPP As Integer, ByVal KODD As String, ByVal DIRECTION As String, ByVal D_DOC As Date, ByVal N_GTD As String, ByVal VALP As String, ByVal SUMP As Decimal, ByVal VALK As String, ByVal SUMK As Decimal, ByVal D_PRED_BANK As Date, ByVal PS__N_PS As String, ByVal KOR As String, ByVal KKURS As Decimal, ByVal DKOR As Date, ByVal TYPE As String, ByVal PRIM As String, ByVal UPOLNOMR__FIO_R1 As String, ByVal UPOLNOMR__DOL_R1 As String, ByVal UPOLNOMR__PRIM_R1 As String, ByVal UPOLNOMR__FIO_R2 As String, ByVal UPOLNOMR__DOL_R2 As String, ByVal UPOLNOMR__PRIM_R2 As String, ByVal UPOLNOMB__FIO As String, ByVal UPOLNOMB__DOL As String, ByVal UPOLNOMB__N_PECH As String, ByVal UPOLNOMB__PRIM As String, ByVal UNI_ID As System.Guid, ByVal PS__UNI_ID As System.Guid, ByVal PRIZ_138 As String, ByVal PRIZ_POST As String, ByVal D_OZHID As Date, ByVal KODS As String, ByVal PRIM_VBK As String, ByVal D_IZM_FOR_KOR As Date, ByVal SUMP_OZHID As Decimal, ByVal SUMK_OZHID As Decimal, ByVal PR_N_RAZDEL_VBK As String, ByVal PR_NOT_SALDO As String, ByVal PRIM_VBK_GR12 As String, ByVal KOR_GTD As String, ByVal PR_911 As String, ByVal N_KOR As Integer, ByVal D_SPR_PREV As Date, ByVal PR_NEVOZVR As String, ByVal PR_PROC_PLAT As String) As U_SPR_CONFIRMRow
            Dim rowU_SPR_CONFIRMRow As U_SPR_CONFIRMRow = CType(Me.NewRow, U_SPR_CONFIRMRow)
            Dim columnValuesArray() As Object = New Object() {SELECT_FLAG, PS_ID, SPR_ID, D_PRED, NPP, KODD, DIRECTION, D_DOC, N_GTD, VALP, SUMP, VALK, SUMK, D_PRED_BANK, PS__N_PS, KOR, KKURS, DKOR, TYPE, PRIM, UPOLNOMR__FIO_R1, UPOLNOMR__DOL_R1, UPOLNOMR__PRIM_R1, UPOLNOMR__FIO_R2, UPOLNOMR__DOL_R2, UPOLNOMR__PRIM_R2, UPOLNOMB__FIO, UPOLNOMB__DOL, UPOLNOMB__N_PECH, UPOLNOMB__PRIM, UNI_ID, PS__UNI_ID, PRIZ_138, PRIZ_POST, D_OZHID, KODS, PRIM_VBK, D_IZM_FOR_KOR, SUMP_OZHID, SUMK_OZHID, PR_N_RAZDEL_VBK, PR_NOT_SALDO, PRIM_VBK_GR12, KOR_GTD, PR_911, N_KOR, D_SPR_PREV, PR_NEVOZVR, PR_PROC_PLAT}
            rowU_SPR_CONFIRMRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowU_SPR_CONFIRMRow)
            Return rowU_SPR_CONFIRMRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As U_SPR_CONFIRMDataTable = CType(MyBase.Clone, U_SPR_CONFIRMDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New U_SPR_CONFIRMDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Friend Sub InitVars()
            Me.columnSELECT_FLAG = MyBase.Columns("SELECT_FLAG")
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnSPR_ID = MyBase.Columns("SPR_ID")
            Me.columnD_PRED = MyBase.Columns("D_PRED")
            Me.columnNPP = MyBase.Columns("NPP")
            Me.columnKODD = MyBase.Columns("KODD")
            Me.columnDIRECTION = MyBase.Columns("DIRECTION")
            Me.columnD_DOC = MyBase.Columns("D_DOC")
            Me.columnN_GTD = MyBase.Columns("N_GTD")
            Me.columnVALP = MyBase.Columns("VALP")
            Me.columnSUMP = MyBase.Columns("SUMP")
            Me.columnVALK = MyBase.Columns("VALK")
            Me.columnSUMK = MyBase.Columns("SUMK")
            Me.columnD_PRED_BANK = MyBase.Columns("D_PRED_BANK")
            Me.columnPS__N_PS = MyBase.Columns("PS__N_PS")
            Me.columnKOR = MyBase.Columns("KOR")
            Me.columnKKURS = MyBase.Columns("KKURS")
            Me.columnDKOR = MyBase.Columns("DKOR")
            Me.columnTYPE = MyBase.Columns("TYPE")
            Me.columnPRIM = MyBase.Columns("PRIM")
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
            Me.columnPRIZ_POST = MyBase.Columns("PRIZ_POST")
            Me.columnD_OZHID = MyBase.Columns("D_OZHID")
            Me.columnKODS = MyBase.Columns("KODS")
            Me.columnPRIM_VBK = MyBase.Columns("PRIM_VBK")
            Me.columnD_IZM_FOR_KOR = MyBase.Columns("D_IZM_FOR_KOR")
            Me.columnSUMP_OZHID = MyBase.Columns("SUMP_OZHID")
            Me.columnSUMK_OZHID = MyBase.Columns("SUMK_OZHID")
            Me.columnPR_N_RAZDEL_VBK = MyBase.Columns("PR_N_RAZDEL_VBK")
            Me.columnPR_NOT_SALDO = MyBase.Columns("PR_NOT_SALDO")
            Me.columnPRIM_VBK_GR12 = MyBase.Columns("PRIM_VBK_GR12")
            Me.columnKOR_GTD = MyBase.Columns("KOR_GTD")
            Me.columnPR_911 = MyBase.Columns("PR_911")
            Me.columnN_KOR = MyBase.Columns("N_KOR")
            Me.columnD_SPR_PREV = MyBase.Columns("D_SPR_PREV")
            Me.columnPR_NEVOZVR = MyBase.Columns("PR_NEVOZVR")
            Me.columnPR_PROC_PLAT = MyBase.Columns("PR_PROC_PLAT")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Private Sub InitClass()
            Me.columnSELECT_FLAG = New Global.System.Data.DataColumn("SELECT_FLAG", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSELECT_FLAG)
            Me.columnPS_ID = New Global.System.Data.DataColumn("PS_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPS_ID)
            Me.columnSPR_ID = New Global.System.Data.DataColumn("SPR_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSPR_ID)
            Me.columnD_PRED = New Global.System.Data.DataColumn("D_PRED", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_PRED)
            Me.columnNPP = New Global.System.Data.DataColumn("NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP)
            Me.columnKODD = New Global.System.Data.DataColumn("KODD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODD)
            Me.columnDIRECTION = New Global.System.Data.DataColumn("DIRECTION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDIRECTION)
            Me.columnD_DOC = New Global.System.Data.DataColumn("D_DOC", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_DOC)
            Me.columnN_GTD = New Global.System.Data.DataColumn("N_GTD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_GTD)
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
            Me.columnKOR = New Global.System.Data.DataColumn("KOR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKOR)
            Me.columnKKURS = New Global.System.Data.DataColumn("KKURS", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKKURS)
            Me.columnDKOR = New Global.System.Data.DataColumn("DKOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDKOR)
            Me.columnTYPE = New Global.System.Data.DataColumn("TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE)
            Me.columnPRIM = New Global.System.Data.DataColumn("PRIM", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM)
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
            Me.columnPRIZ_POST = New Global.System.Data.DataColumn("PRIZ_POST", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_POST)
            Me.columnD_OZHID = New Global.System.Data.DataColumn("D_OZHID", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_OZHID)
            Me.columnKODS = New Global.System.Data.DataColumn("KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS)
            Me.columnPRIM_VBK = New Global.System.Data.DataColumn("PRIM_VBK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_VBK)
            Me.columnD_IZM_FOR_KOR = New Global.System.Data.DataColumn("D_IZM_FOR_KOR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_IZM_FOR_KOR)
            Me.columnSUMP_OZHID = New Global.System.Data.DataColumn("SUMP_OZHID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMP_OZHID)
            Me.columnSUMK_OZHID = New Global.System.Data.DataColumn("SUMK_OZHID", GetType(Decimal), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSUMK_OZHID)
            Me.columnPR_N_RAZDEL_VBK = New Global.System.Data.DataColumn("PR_N_RAZDEL_VBK", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_N_RAZDEL_VBK)
            Me.columnPR_NOT_SALDO = New Global.System.Data.DataColumn("PR_NOT_SALDO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_NOT_SALDO)
            Me.columnPRIM_VBK_GR12 = New Global.System.Data.DataColumn("PRIM_VBK_GR12", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIM_VBK_GR12)
            Me.columnKOR_GTD = New Global.System.Data.DataColumn("KOR_GTD", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKOR_GTD)
            Me.columnPR_911 = New Global.System.Data.DataColumn("PR_911", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_911)
            Me.columnN_KOR = New Global.System.Data.DataColumn("N_KOR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnN_KOR)
            Me.columnD_SPR_PREV = New Global.System.Data.DataColumn("D_SPR_PREV", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnD_SPR_PREV)
            Me.columnPR_NEVOZVR = New Global.System.Data.DataColumn("PR_NEVOZVR", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_NEVOZVR)
            Me.columnPR_PROC_PLAT = New Global.System.Data.DataColumn("PR_PROC_PLAT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_PROC_PLAT)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Public Function NewU_SPR_CONFIRMRow() As U_SPR_CONFIRMRow
            Return CType(Me.NewRow, U_SPR_CONFIRMRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New U_SPR_CONFIRMRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(U_SPR_CONFIRMRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.U_SPR_CONFIRMRowChangedEvent) Is Nothing) Then
                RaiseEvent U_SPR_CONFIRMRowChanged(Me, New U_SPR_CONFIRMRowChangeEvent(CType(e.Row, U_SPR_CONFIRMRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.U_SPR_CONFIRMRowChangingEvent) Is Nothing) Then
                RaiseEvent U_SPR_CONFIRMRowChanging(Me, New U_SPR_CONFIRMRowChangeEvent(CType(e.Row, U_SPR_CONFIRMRow), e.Action))
            End If
        End Sub

    End Class

End Class
