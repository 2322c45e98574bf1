Option Strict Off
Option Explicit On

Partial Public Class CONFIRM_DOC_OTCHET_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class SPR_CONFIRM_SELECT_PD_OTCHETDataTable
        Inherits Global.System.Data.TypedTableBase(Of SPR_CONFIRM_SELECT_PD_OTCHETRow)
        
        Private columnRESIDENT_ID As Global.System.Data.DataColumn
        
        Private columnNAMER As Global.System.Data.DataColumn
        
        Private columnNAMEP As Global.System.Data.DataColumn
        
        Private columnPD_ID As Global.System.Data.DataColumn
        
        Private columnPS_ID As Global.System.Data.DataColumn
        
        Private columnDOG_ID As Global.System.Data.DataColumn
        
        Private columnDOG_NPP As Global.System.Data.DataColumn
        
        Private columnSPR_ID As Global.System.Data.DataColumn
        
        Private columnNPP As Global.System.Data.DataColumn
        
        Private columnD_PRED As Global.System.Data.DataColumn
        
        Private columnD_PRED_BANK As Global.System.Data.DataColumn
        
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
        
        Private columnN_KOR As Global.System.Data.DataColumn
        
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
        
        Private columnPR_DU As Global.System.Data.DataColumn
        
        Private columnPR1_DU As Global.System.Data.DataColumn
        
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
        Public ReadOnly Property PR_DUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR_DU
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public ReadOnly Property PR1_DUColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPR1_DU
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As SPR_CONFIRM_SELECT_PD_OTCHETRow
            Get
                Return CType(Me.Rows(index),SPR_CONFIRM_SELECT_PD_OTCHETRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SPR_CONFIRM_SELECT_PD_OTCHETRowChanging As SPR_CONFIRM_SELECT_PD_OTCHETRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SPR_CONFIRM_SELECT_PD_OTCHETRowChanged As SPR_CONFIRM_SELECT_PD_OTCHETRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SPR_CONFIRM_SELECT_PD_OTCHETRowDeleting As SPR_CONFIRM_SELECT_PD_OTCHETRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event SPR_CONFIRM_SELECT_PD_OTCHETRowDeleted As SPR_CONFIRM_SELECT_PD_OTCHETRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddSPR_CONFIRM_SELECT_PD_OTCHETRow(ByVal row As SPR_CONFIRM_SELECT_PD_OTCHETRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddSPR_CONFIRM_SELECT_PD_OTCHETRow( _
                    ByVal RESIDENT_ID As Integer,  _
                    ByVal NAMER As String,  _
                    ByVal NAMEP As String,  _
                    ByVal PD_ID As Integer,  _
                    ByVal PS_ID As Integer,  _
                    ByVal DOG_ID As Integer,  _
                    ByVal DOG_NPP As Integer,  _
                    ByVal SPR_ID As Integer,  _
                    ByVal NPP As Integer,  _
                    ByVal D_PRED As Date,  _
                    ByVal D_PRED_BANK As Date,  _
                    ByVal D_DOC As Date,  _
                    ByVal KODD As String,  _
                    ByVal DIRECTION As String,  _
                    ByVal N_GTD As String,  _
                    ByVal VALP As String,  _
                    ByVal SUMP As Decimal,  _
                    ByVal VALK As String,  _
                    ByVal SUMK As Decimal,  _
                    ByVal SUMK_RASP As Integer,  _
                    ByVal SUMK_OSTATOK As Integer,  _
                    ByVal VID_KONTR As String,  _
                    ByVal N_KONTR As String,  _
                    ByVal D_KONTR As Date,  _
                    ByVal N_DOPSOGL As String,  _
                    ByVal D_DOPSOGL As Date,  _
                    ByVal D_END As Date,  _
                    ByVal N_PS As String,  _
                    ByVal D_PS As Date,  _
                    ByVal D_CLOSE As Date,  _
                    ByVal O_CLOSE As String,  _
                    ByVal KKURS As Decimal,  _
                    ByVal KOR As String,  _
                    ByVal N_KOR As Integer,  _
                    ByVal TYPE As String,  _
                    ByVal PRIM As String,  _
                    ByVal KONTR_SROK As String,  _
                    ByVal PR_NOT_CALC As String,  _
                    ByVal TYPE_DR_PS As String,  _
                    ByVal PR_CLOSE As String,  _
                    ByVal FIO_BANK As String,  _
                    ByVal DOL_BANK As String,  _
                    ByVal FIO_RES_1 As String,  _
                    ByVal DOL_RES_1 As String,  _
                    ByVal FIO_RES_2 As String,  _
                    ByVal DOL_RES_2 As String,  _
                    ByVal D_LOAD As Date,  _
                    ByVal D_AUTHORISE As Date,  _
                    ByVal SPR_ID_SELNEZO As Integer,  _
                    ByVal NPP_SELNEZO As Integer,  _
                    ByVal UNI_ID As System.Guid,  _
                    ByVal PR_DU As String,  _
                    ByVal PR1_DU As String) As SPR_CONFIRM_SELECT_PD_OTCHETRow
            Dim rowSPR_CONFIRM_SELECT_PD_OTCHETRow As SPR_CONFIRM_SELECT_PD_OTCHETRow = CType(Me.NewRow,SPR_CONFIRM_SELECT_PD_OTCHETRow)
            Dim columnValuesArray() As Object = New Object() {RESIDENT_ID, NAMER, NAMEP, PD_ID, PS_ID, DOG_ID, DOG_NPP, SPR_ID, NPP, D_PRED, D_PRED_BANK, D_DOC, KODD, DIRECTION, N_GTD, VALP, SUMP, VALK, SUMK, SUMK_RASP, SUMK_OSTATOK, VID_KONTR, N_KONTR, D_KONTR, N_DOPSOGL, D_DOPSOGL, D_END, N_PS, D_PS, D_CLOSE, O_CLOSE, KKURS, KOR, N_KOR, TYPE, PRIM, KONTR_SROK, PR_NOT_CALC, TYPE_DR_PS, PR_CLOSE, FIO_BANK, DOL_BANK, FIO_RES_1, DOL_RES_1, FIO_RES_2, DOL_RES_2, D_LOAD, D_AUTHORISE, SPR_ID_SELNEZO, NPP_SELNEZO, UNI_ID, PR_DU, PR1_DU}
            rowSPR_CONFIRM_SELECT_PD_OTCHETRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowSPR_CONFIRM_SELECT_PD_OTCHETRow)
            Return rowSPR_CONFIRM_SELECT_PD_OTCHETRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As SPR_CONFIRM_SELECT_PD_OTCHETDataTable = CType(MyBase.Clone,SPR_CONFIRM_SELECT_PD_OTCHETDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New SPR_CONFIRM_SELECT_PD_OTCHETDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnRESIDENT_ID = MyBase.Columns("RESIDENT_ID")
            Me.columnNAMER = MyBase.Columns("NAMER")
            Me.columnNAMEP = MyBase.Columns("NAMEP")
            Me.columnPD_ID = MyBase.Columns("PD_ID")
            Me.columnPS_ID = MyBase.Columns("PS_ID")
            Me.columnDOG_ID = MyBase.Columns("DOG_ID")
            Me.columnDOG_NPP = MyBase.Columns("DOG_NPP")
            Me.columnSPR_ID = MyBase.Columns("SPR_ID")
            Me.columnNPP = MyBase.Columns("NPP")
            Me.columnD_PRED = MyBase.Columns("D_PRED")
            Me.columnD_PRED_BANK = MyBase.Columns("D_PRED_BANK")
            Me.columnD_DOC = MyBase.Columns("D_DOC")
            Me.columnKODD = MyBase.Columns("KODD")
            Me.columnDIRECTION = MyBase.Columns("DIRECTION")
            Me.columnN_GTD = MyBase.Columns("N_GTD")
            Me.columnVALP = MyBase.Columns("VALP")
            Me.columnSUMP = MyBase.Columns("SUMP")
            Me.columnVALK = MyBase.Columns("VALK")
            Me.columnSUMK = MyBase.Columns("SUMK")
            Me.columnSUMK_RASP = MyBase.Columns("SUMK_RASP")
            Me.columnSUMK_OSTATOK = MyBase.Columns("SUMK_OSTATOK")
            Me.columnVID_KONTR = MyBase.Columns("VID_KONTR")
            Me.columnN_KONTR = MyBase.Columns("N_KONTR")
            Me.columnD_KONTR = MyBase.Columns("D_KONTR")
            Me.columnN_DOPSOGL = MyBase.Columns("N_DOPSOGL")
            Me.columnD_DOPSOGL = MyBase.Columns("D_DOPSOGL")
            Me.columnD_END = MyBase.Columns("D_END")
            Me.columnN_PS = MyBase.Columns("N_PS")
            Me.columnD_PS = MyBase.Columns("D_PS")
            Me.columnD_CLOSE = MyBase.Columns("D_CLOSE")
            Me.columnO_CLOSE = MyBase.Columns("O_CLOSE")
            Me.columnKKURS = MyBase.Columns("KKURS")
            Me.columnKOR = MyBase.Columns("KOR")
            Me.columnN_KOR = MyBase.Columns("N_KOR")
            Me.columnTYPE = MyBase.Columns("TYPE")
            Me.columnPRIM = MyBase.Columns("PRIM")
            Me.columnKONTR_SROK = MyBase.Columns("KONTR_SROK")
            Me.columnPR_NOT_CALC = MyBase.Columns("PR_NOT_CALC")
            Me.columnTYPE_DR_PS = MyBase.Columns("TYPE_DR_PS")
            Me.columnPR_CLOSE = MyBase.Columns("PR_CLOSE")
            Me.columnFIO_BANK = MyBase.Columns("FIO_BANK")
            Me.columnDOL_BANK = MyBase.Columns("DOL_BANK")
            Me.columnFIO_RES_1 = MyBase.Columns("FIO_RES_1")
            Me.columnDOL_RES_1 = MyBase.Columns("DOL_RES_1")
            Me.columnFIO_RES_2 = MyBase.Columns("FIO_RES_2")
            Me.columnDOL_RES_2 = MyBase.Columns("DOL_RES_2")
            Me.columnD_LOAD = MyBase.Columns("D_LOAD")
            Me.columnD_AUTHORISE = MyBase.Columns("D_AUTHORISE")
            Me.columnSPR_ID_SELNEZO = MyBase.Columns("SPR_ID_SELNEZO")
            Me.columnNPP_SELNEZO = MyBase.Columns("NPP_SELNEZO")
            Me.columnUNI_ID = MyBase.Columns("UNI_ID")
            Me.columnPR_DU = MyBase.Columns("PR_DU")
            Me.columnPR1_DU = MyBase.Columns("PR1_DU")
        End Sub
        
    End Class
    
End Class
