Option Strict Off
Option Explicit On

Partial Public Class PS_Credit_138I_DS
    Inherits Global.System.Data.DataSet
    
    Partial Public Class IN_PART_SELECT_BY_PSDataTable
        Inherits Global.System.Data.TypedTableBase(Of IN_PART_SELECT_BY_PSRow)
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event IN_PART_SELECT_BY_PSRowChanged As IN_PART_SELECT_BY_PSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event IN_PART_SELECT_BY_PSRowDeleting As IN_PART_SELECT_BY_PSRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Event IN_PART_SELECT_BY_PSRowDeleted As IN_PART_SELECT_BY_PSRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Sub AddIN_PART_SELECT_BY_PSRow(ByVal row As IN_PART_SELECT_BY_PSRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overloads Function AddIN_PART_SELECT_BY_PSRow( _
                    ByVal NPP As Integer,  _
                    ByVal BANK_ID As Integer,  _
                    ByVal RESIDENT_ID As Integer,  _
                    ByVal PARTNER_ID As Integer,  _
                    ByVal NAMEP As String,  _
                    ByVal KODS As String,  _
                    ByVal INN As String,  _
                    ByVal ADRES As String,  _
                    ByVal TYPE As String,  _
                    ByVal _REGION As String,  _
                    ByVal PUNKT As String,  _
                    ByVal STREET As String,  _
                    ByVal HOUSE As String,  _
                    ByVal KORPUS As String,  _
                    ByVal OFFICE As String,  _
                    ByVal OGRNIP As String,  _
                    ByVal KIO As String,  _
                    ByVal OKATO As String,  _
                    ByVal DGR As Date,  _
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
                    ByVal DEL_FLAG As String,  _
                    ByVal PR_CLOSE As String,  _
                    ByVal PRIZ_AFFILIATED As String,  _
                    ByVal NAMES As String,  _
                    ByVal NAME_TYPE As String) As IN_PART_SELECT_BY_PSRow
            Dim rowIN_PART_SELECT_BY_PSRow As IN_PART_SELECT_BY_PSRow = CType(Me.NewRow,IN_PART_SELECT_BY_PSRow)
            Dim columnValuesArray() As Object = New Object() {NPP, BANK_ID, RESIDENT_ID, PARTNER_ID, NAMEP, KODS, INN, ADRES, TYPE, _REGION, PUNKT, STREET, HOUSE, KORPUS, OFFICE, OGRNIP, KIO, OKATO, DGR, OKPO, OKATO_LOC, CHECK321P, KODCN0, ADRESS_R0, ADRESS_G0, ADRESS_U0, ADRESS_D0, ADRESS_K0, ADRESS_O0, KD0, SD0, VD01, VD02, VD03, VD04, VD05, VD06, VD07, MC_01, MC_02, MC_03, GR0, BP_0, DEL_FLAG, PR_CLOSE, PRIZ_AFFILIATED, NAMES, NAME_TYPE}
            rowIN_PART_SELECT_BY_PSRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowIN_PART_SELECT_BY_PSRow)
            Return rowIN_PART_SELECT_BY_PSRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As IN_PART_SELECT_BY_PSDataTable = CType(MyBase.Clone,IN_PART_SELECT_BY_PSDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New IN_PART_SELECT_BY_PSDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnNPP = MyBase.Columns("NPP")
            Me.columnBANK_ID = MyBase.Columns("BANK_ID")
            Me.columnRESIDENT_ID = MyBase.Columns("RESIDENT_ID")
            Me.columnPARTNER_ID = MyBase.Columns("PARTNER_ID")
            Me.columnNAMEP = MyBase.Columns("NAMEP")
            Me.columnKODS = MyBase.Columns("KODS")
            Me.columnINN = MyBase.Columns("INN")
            Me.columnADRES = MyBase.Columns("ADRES")
            Me.columnTYPE = MyBase.Columns("TYPE")
            Me.columnREGION = MyBase.Columns("REGION")
            Me.columnPUNKT = MyBase.Columns("PUNKT")
            Me.columnSTREET = MyBase.Columns("STREET")
            Me.columnHOUSE = MyBase.Columns("HOUSE")
            Me.columnKORPUS = MyBase.Columns("KORPUS")
            Me.columnOFFICE = MyBase.Columns("OFFICE")
            Me.columnOGRNIP = MyBase.Columns("OGRNIP")
            Me.columnKIO = MyBase.Columns("KIO")
            Me.columnOKATO = MyBase.Columns("OKATO")
            Me.columnDGR = MyBase.Columns("DGR")
            Me.columnOKPO = MyBase.Columns("OKPO")
            Me.columnOKATO_LOC = MyBase.Columns("OKATO_LOC")
            Me.columnCHECK321P = MyBase.Columns("CHECK321P")
            Me.columnKODCN0 = MyBase.Columns("KODCN0")
            Me.columnADRESS_R0 = MyBase.Columns("ADRESS_R0")
            Me.columnADRESS_G0 = MyBase.Columns("ADRESS_G0")
            Me.columnADRESS_U0 = MyBase.Columns("ADRESS_U0")
            Me.columnADRESS_D0 = MyBase.Columns("ADRESS_D0")
            Me.columnADRESS_K0 = MyBase.Columns("ADRESS_K0")
            Me.columnADRESS_O0 = MyBase.Columns("ADRESS_O0")
            Me.columnKD0 = MyBase.Columns("KD0")
            Me.columnSD0 = MyBase.Columns("SD0")
            Me.columnVD01 = MyBase.Columns("VD01")
            Me.columnVD02 = MyBase.Columns("VD02")
            Me.columnVD03 = MyBase.Columns("VD03")
            Me.columnVD04 = MyBase.Columns("VD04")
            Me.columnVD05 = MyBase.Columns("VD05")
            Me.columnVD06 = MyBase.Columns("VD06")
            Me.columnVD07 = MyBase.Columns("VD07")
            Me.columnMC_01 = MyBase.Columns("MC_01")
            Me.columnMC_02 = MyBase.Columns("MC_02")
            Me.columnMC_03 = MyBase.Columns("MC_03")
            Me.columnGR0 = MyBase.Columns("GR0")
            Me.columnBP_0 = MyBase.Columns("BP_0")
            Me.columnDEL_FLAG = MyBase.Columns("DEL_FLAG")
            Me.columnPR_CLOSE = MyBase.Columns("PR_CLOSE")
            Me.columnPRIZ_AFFILIATED = MyBase.Columns("PRIZ_AFFILIATED")
            Me.columnNAMES = MyBase.Columns("NAMES")
            Me.columnNAME_TYPE = MyBase.Columns("NAME_TYPE")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Private Sub InitClass()
            Me.columnNPP = New Global.System.Data.DataColumn("NPP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNPP)
            Me.columnBANK_ID = New Global.System.Data.DataColumn("BANK_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBANK_ID)
            Me.columnRESIDENT_ID = New Global.System.Data.DataColumn("RESIDENT_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRESIDENT_ID)
            Me.columnPARTNER_ID = New Global.System.Data.DataColumn("PARTNER_ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPARTNER_ID)
            Me.columnNAMEP = New Global.System.Data.DataColumn("NAMEP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMEP)
            Me.columnKODS = New Global.System.Data.DataColumn("KODS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODS)
            Me.columnINN = New Global.System.Data.DataColumn("INN", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnINN)
            Me.columnADRES = New Global.System.Data.DataColumn("ADRES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRES)
            Me.columnTYPE = New Global.System.Data.DataColumn("TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTYPE)
            Me.columnREGION = New Global.System.Data.DataColumn("REGION", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.columnREGION.ExtendedProperties.Add("Generator_ColumnPropNameInTable", "REGIONColumn")
            Me.columnREGION.ExtendedProperties.Add("Generator_ColumnVarNameInTable", "columnREGION")
            Me.columnREGION.ExtendedProperties.Add("Generator_UserColumnName", "REGION")
            MyBase.Columns.Add(Me.columnREGION)
            Me.columnPUNKT = New Global.System.Data.DataColumn("PUNKT", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPUNKT)
            Me.columnSTREET = New Global.System.Data.DataColumn("STREET", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSTREET)
            Me.columnHOUSE = New Global.System.Data.DataColumn("HOUSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHOUSE)
            Me.columnKORPUS = New Global.System.Data.DataColumn("KORPUS", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKORPUS)
            Me.columnOFFICE = New Global.System.Data.DataColumn("OFFICE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOFFICE)
            Me.columnOGRNIP = New Global.System.Data.DataColumn("OGRNIP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOGRNIP)
            Me.columnKIO = New Global.System.Data.DataColumn("KIO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKIO)
            Me.columnOKATO = New Global.System.Data.DataColumn("OKATO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOKATO)
            Me.columnDGR = New Global.System.Data.DataColumn("DGR", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDGR)
            Me.columnOKPO = New Global.System.Data.DataColumn("OKPO", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOKPO)
            Me.columnOKATO_LOC = New Global.System.Data.DataColumn("OKATO_LOC", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOKATO_LOC)
            Me.columnCHECK321P = New Global.System.Data.DataColumn("CHECK321P", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCHECK321P)
            Me.columnKODCN0 = New Global.System.Data.DataColumn("KODCN0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKODCN0)
            Me.columnADRESS_R0 = New Global.System.Data.DataColumn("ADRESS_R0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRESS_R0)
            Me.columnADRESS_G0 = New Global.System.Data.DataColumn("ADRESS_G0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRESS_G0)
            Me.columnADRESS_U0 = New Global.System.Data.DataColumn("ADRESS_U0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRESS_U0)
            Me.columnADRESS_D0 = New Global.System.Data.DataColumn("ADRESS_D0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRESS_D0)
            Me.columnADRESS_K0 = New Global.System.Data.DataColumn("ADRESS_K0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRESS_K0)
            Me.columnADRESS_O0 = New Global.System.Data.DataColumn("ADRESS_O0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnADRESS_O0)
            Me.columnKD0 = New Global.System.Data.DataColumn("KD0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnKD0)
            Me.columnSD0 = New Global.System.Data.DataColumn("SD0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSD0)
            Me.columnVD01 = New Global.System.Data.DataColumn("VD01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD01)
            Me.columnVD02 = New Global.System.Data.DataColumn("VD02", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD02)
            Me.columnVD03 = New Global.System.Data.DataColumn("VD03", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD03)
            Me.columnVD04 = New Global.System.Data.DataColumn("VD04", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD04)
            Me.columnVD05 = New Global.System.Data.DataColumn("VD05", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD05)
            Me.columnVD06 = New Global.System.Data.DataColumn("VD06", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD06)
            Me.columnVD07 = New Global.System.Data.DataColumn("VD07", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVD07)
            Me.columnMC_01 = New Global.System.Data.DataColumn("MC_01", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMC_01)
            Me.columnMC_02 = New Global.System.Data.DataColumn("MC_02", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMC_02)
            Me.columnMC_03 = New Global.System.Data.DataColumn("MC_03", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMC_03)
            Me.columnGR0 = New Global.System.Data.DataColumn("GR0", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGR0)
            Me.columnBP_0 = New Global.System.Data.DataColumn("BP_0", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBP_0)
            Me.columnDEL_FLAG = New Global.System.Data.DataColumn("DEL_FLAG", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDEL_FLAG)
            Me.columnPR_CLOSE = New Global.System.Data.DataColumn("PR_CLOSE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPR_CLOSE)
            Me.columnPRIZ_AFFILIATED = New Global.System.Data.DataColumn("PRIZ_AFFILIATED", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPRIZ_AFFILIATED)
            Me.columnNAMES = New Global.System.Data.DataColumn("NAMES", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAMES)
            Me.columnNAME_TYPE = New Global.System.Data.DataColumn("NAME_TYPE", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNAME_TYPE)
            Me.columnNPP.ReadOnly = true
            Me.columnBANK_ID.ReadOnly = true
            Me.columnRESIDENT_ID.ReadOnly = true
            Me.columnPARTNER_ID.ReadOnly = true
            Me.columnNAMEP.ReadOnly = true
            Me.columnNAMEP.MaxLength = 300
            Me.columnKODS.ReadOnly = true
            Me.columnKODS.MaxLength = 3
            Me.columnINN.ReadOnly = true
            Me.columnINN.MaxLength = 12
            Me.columnADRES.ReadOnly = true
            Me.columnADRES.MaxLength = 300
            Me.columnTYPE.ReadOnly = true
            Me.columnTYPE.MaxLength = 1
            Me.columnREGION.ReadOnly = true
            Me.columnREGION.MaxLength = 40
            Me.columnPUNKT.ReadOnly = true
            Me.columnPUNKT.MaxLength = 40
            Me.columnSTREET.ReadOnly = true
            Me.columnSTREET.MaxLength = 40
            Me.columnHOUSE.ReadOnly = true
            Me.columnHOUSE.MaxLength = 7
            Me.columnKORPUS.ReadOnly = true
            Me.columnKORPUS.MaxLength = 7
            Me.columnOFFICE.ReadOnly = true
            Me.columnOFFICE.MaxLength = 7
            Me.columnOGRNIP.ReadOnly = true
            Me.columnOGRNIP.MaxLength = 20
            Me.columnKIO.ReadOnly = true
            Me.columnKIO.MaxLength = 5
            Me.columnOKATO.ReadOnly = true
            Me.columnOKATO.MaxLength = 2
            Me.columnDGR.ReadOnly = true
            Me.columnOKPO.ReadOnly = true
            Me.columnOKPO.MaxLength = 10
            Me.columnOKATO_LOC.ReadOnly = true
            Me.columnOKATO_LOC.MaxLength = 2
            Me.columnCHECK321P.ReadOnly = true
            Me.columnCHECK321P.MaxLength = 1
            Me.columnKODCN0.ReadOnly = true
            Me.columnKODCN0.MaxLength = 3
            Me.columnADRESS_R0.ReadOnly = true
            Me.columnADRESS_R0.MaxLength = 40
            Me.columnADRESS_G0.ReadOnly = true
            Me.columnADRESS_G0.MaxLength = 40
            Me.columnADRESS_U0.ReadOnly = true
            Me.columnADRESS_U0.MaxLength = 40
            Me.columnADRESS_D0.ReadOnly = true
            Me.columnADRESS_D0.MaxLength = 7
            Me.columnADRESS_K0.ReadOnly = true
            Me.columnADRESS_K0.MaxLength = 7
            Me.columnADRESS_O0.ReadOnly = true
            Me.columnADRESS_O0.MaxLength = 7
            Me.columnKD0.ReadOnly = true
            Me.columnKD0.MaxLength = 2
            Me.columnSD0.ReadOnly = true
            Me.columnSD0.MaxLength = 20
            Me.columnVD01.ReadOnly = true
            Me.columnVD01.MaxLength = 13
            Me.columnVD02.ReadOnly = true
            Me.columnVD02.MaxLength = 254
            Me.columnVD03.ReadOnly = true
            Me.columnVD04.ReadOnly = true
            Me.columnVD04.MaxLength = 2
            Me.columnVD05.ReadOnly = true
            Me.columnVD05.MaxLength = 30
            Me.columnVD06.ReadOnly = true
            Me.columnVD07.ReadOnly = true
            Me.columnMC_01.ReadOnly = true
            Me.columnMC_01.MaxLength = 15
            Me.columnMC_02.ReadOnly = true
            Me.columnMC_03.ReadOnly = true
            Me.columnGR0.ReadOnly = true
            Me.columnBP_0.ReadOnly = true
            Me.columnBP_0.MaxLength = 254
            Me.columnDEL_FLAG.ReadOnly = true
            Me.columnDEL_FLAG.MaxLength = 1
            Me.columnPR_CLOSE.ReadOnly = true
            Me.columnPR_CLOSE.MaxLength = 1
            Me.columnPRIZ_AFFILIATED.ReadOnly = true
            Me.columnPRIZ_AFFILIATED.MaxLength = 1
            Me.columnNAMES.ReadOnly = true
            Me.columnNAMES.MaxLength = 250
            Me.columnNAME_TYPE.ReadOnly = true
            Me.columnNAME_TYPE.MaxLength = 100
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Function NewIN_PART_SELECT_BY_PSRow() As IN_PART_SELECT_BY_PSRow
            Return CType(Me.NewRow,IN_PART_SELECT_BY_PSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New IN_PART_SELECT_BY_PSRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(IN_PART_SELECT_BY_PSRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.IN_PART_SELECT_BY_PSRowChangedEvent) Is Nothing) Then
                RaiseEvent IN_PART_SELECT_BY_PSRowChanged(Me, New IN_PART_SELECT_BY_PSRowChangeEvent(CType(e.Row,IN_PART_SELECT_BY_PSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.IN_PART_SELECT_BY_PSRowChangingEvent) Is Nothing) Then
                RaiseEvent IN_PART_SELECT_BY_PSRowChanging(Me, New IN_PART_SELECT_BY_PSRowChangeEvent(CType(e.Row,IN_PART_SELECT_BY_PSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.IN_PART_SELECT_BY_PSRowDeletedEvent) Is Nothing) Then
                RaiseEvent IN_PART_SELECT_BY_PSRowDeleted(Me, New IN_PART_SELECT_BY_PSRowChangeEvent(CType(e.Row,IN_PART_SELECT_BY_PSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.IN_PART_SELECT_BY_PSRowDeletingEvent) Is Nothing) Then
                RaiseEvent IN_PART_SELECT_BY_PSRowDeleting(Me, New IN_PART_SELECT_BY_PSRowChangeEvent(CType(e.Row,IN_PART_SELECT_BY_PSRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Sub RemoveIN_PART_SELECT_BY_PSRow(ByVal row As IN_PART_SELECT_BY_PSRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
